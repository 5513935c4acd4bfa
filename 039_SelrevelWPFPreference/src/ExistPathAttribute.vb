' Checks that a property's value names an existing directory. The value is tested as a string, and
' Nothing becomes an empty string, which never exists. A failure carries ErrorMessage, or a fixed
' French text when no message was given.
Imports System
Imports System.IO
Imports System.Windows
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Imports Selrevel.WPF.Preference.MVVM
Imports System.Reflection.Metadata
Imports System.Windows.Automation.Peers

Public Class ExistPathAttribute : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides ReadOnly Property RequiresValidationContext As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Directory.Exists resolves a relative value against the process's current directory. The cast
    ''' to ViewModel throws InvalidCastException when the validated object is another type, which is
    ''' why a validation context is required.
    ''' </summary>
    Protected Overrides Function IsValid(value As Object, validationContext As ValidationContext) As ValidationResult

        Dim Model = DirectCast(validationContext.ObjectInstance, ViewModel)

        Dim fileName As String = If(value IsNot Nothing, value.ToString(), String.Empty)

        If (Not Directory.Exists(fileName)) Then
            Return New ValidationResult(Me.GetErrorMessage(validationContext))
        End If

        Return ValidationResult.Success

    End Function

    Private Function GetErrorMessage(validationContext As ValidationContext) As String
        If String.IsNullOrEmpty(Me.ErrorMessage) Then
            Return "Pas de message"
        End If
        Return Me.ErrorMessage
    End Function

End Class
