' Checks that a folder value exists, with one exception: a value starting with "..\" is first
' resolved against a support folder taken from the ViewModel being validated. The root is chosen
' on every call from LocalPath and stored in RootPath. Other values are tested as given, so
' absolute paths are checked directly.
Imports System
Imports System.IO
Imports System.Windows
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Imports Selrevel.WPF.Preference.MVVM

Public Class ExistSubPathAttribute : Inherits ValidationAttribute

    ''' <summary>
    ''' Overwritten on each IsValid call, so any value given where the attribute is applied is
    ''' replaced before use.
    ''' </summary>
    Public Property RootPath As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides ReadOnly Property RequiresValidationContext As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides Function IsValid(value As Object, validationContext As ValidationContext) As ValidationResult

        Dim Model = DirectCast(validationContext.ObjectInstance, ViewModel)

        ' A True LocalPath selects SupportReseau as the root and False selects SupportLocal. A
        ' Nothing root then becomes an empty string.
        If Model.LocalPath Then
            RootPath = Model.SupportReseau
        Else
            RootPath = Model.SupportLocal
        End If

        Dim BasePath As String = If(RootPath IsNot Nothing, RootPath, String.Empty)
        Dim TargetPath As String = If(value IsNot Nothing, value.ToString(), String.Empty)

        Dim DirectoryName As String = String.Empty
        ' Replace strips every "..\" occurrence, not just the leading one. For example, root
        ' "D:\Support" with "..\Data" tests "D:\Support\Data", and "..\..\X" tests "D:\Support\X".
        If TargetPath.StartsWith("..\") Then
            DirectoryName = Path.Combine(BasePath, TargetPath.Replace("..\", ""))

        Else
            DirectoryName = TargetPath
        End If

        If (Not Directory.Exists(DirectoryName)) Then
            Return New ValidationResult(Me.GetErrorMessage(validationContext))
        End If

        Return ValidationResult.Success

    End Function

    Private Function GetErrorMessage(validationContext As ValidationContext) As String
        If String.IsNullOrEmpty(Me.ErrorMessage) Then
            If String.IsNullOrEmpty(Me.ErrorMessageResourceName) Then
                ' Falls back to a generated text naming the member, or its display name, and the
                ' root chosen above. When a resource name is set, the base class resolves
                ' ErrorMessageString from it.
                Return String.Format("{0} can not be same as {1}.", If(validationContext.MemberName, validationContext.DisplayName), RootPath)
            End If
            Return Me.ErrorMessageString
        End If
        Return Me.ErrorMessage
    End Function

End Class
