' Validation attribute that rejects a property whose value matches another named property on the
' same object, reading that property by reflection through the validation context.
Imports System.ComponentModel.DataAnnotations

Public Class NotEqualAttribute : Inherits ValidationAttribute

    Private Property OtherPropertyName As String
    Public Sub New(ByVal otherProperty As String)
        MyBase.New()
        OtherPropertyName = otherProperty
    End Sub

    Public Overrides ReadOnly Property RequiresValidationContext As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides Function IsValid(ByVal value As Object, ByVal validationContext As ValidationContext) As ValidationResult
        ' The named property is looked up on the validated instance's type.
        Dim vFieldTwoValue = validationContext.ObjectType.GetProperty(OtherPropertyName).GetValue(validationContext.ObjectInstance)
        Dim vReturn  As ValidationResult

        ' Values are compared as strings, so the integer 5 and the text "5" count as equal, and
        ' two Nothing values are also equal.
        If String.Equals(value?.ToString(), vFieldTwoValue?.ToString()) Then
            Dim vMessage = $"{validationContext.MemberName} should not be equal to {OtherPropertyName}."
            vReturn = New ValidationResult(vMessage)
        else
            vReturn = ValidationResult.Success
        End If

        return vReturn
    End Function

End Class
