Imports System.ComponentModel.DataAnnotations

Namespace MVVM
''' <summary>An e-mail address, or nothing: an empty field passes (the address is optional).</summary>
Public Class CustomEmailAddressAttribute
    Inherits ValidationAttribute

    Public Overrides Function IsValid(value As Object) As Boolean
        Return String.IsNullOrEmpty(CStr(value)) OrElse New EmailAddressAttribute().IsValid(value)
    End Function
End Class

Public Enum ComparisonType
    EqualTo
End Enum

''' <summary>The property's value compared with another property of the same object.</summary>
Public Class ComparisonAttribute
    Inherits ValidationAttribute

    Private ReadOnly m_OtherProperty As String
    Private ReadOnly m_Type As ComparisonType

    Public Sub New(OtherProperty As String, Type As ComparisonType)
        m_OtherProperty = OtherProperty
        m_Type = Type
    End Sub

    Protected Overrides Function IsValid(value As Object, Context As ValidationContext) As ValidationResult
        Dim Other As Object = Context.ObjectType.GetProperty(m_OtherProperty).GetValue(Context.ObjectInstance)
        If CStr(value) = CStr(Other) Then Return ValidationResult.Success
        Return New ValidationResult(ErrorMessage)
    End Function
End Class
End Namespace
