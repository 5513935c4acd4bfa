Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Reflection
Imports System.Windows.Input

' The MVVM bases that the view models of the licence (038) and preferences (039) programs inherit
' and that the first commit lacks. They sit in Selrevel.WPF, which encloses both programs'
' namespaces; 039 compiles this same file.
Namespace Global.Selrevel.WPF

''' <summary>
''' Base of a bindable item: raises PropertyChanged, and checks each property against its
''' validation attributes for the views (IDataErrorInfo).
''' </summary>
Public MustInherit Class ViewBase(Of T)
    Implements INotifyPropertyChanged, IDataErrorInfo

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private m_ErrorCount As Integer

    Protected Sub NotifyPropertyChanged(PropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropertyName))
    End Sub

    ''' <summary>The messages of one property's failing validation attributes, "" when it passes.</summary>
    Default Public ReadOnly Property Item(ColumnName As String) As String Implements IDataErrorInfo.Item
        Get
            Dim Message As String = ValidateProperty(ColumnName)
            Dim Count As Integer = CountErrors()
            If Count <> m_ErrorCount Then
                m_ErrorCount = Count
                NotifyPropertyChanged("ErrorCount")
            End If
            Return Message
        End Get
    End Property

    ''' <summary>The messages of every failing property, one a line; "" when all pass.</summary>
    Public ReadOnly Property [Error] As String Implements IDataErrorInfo.Error
        Get
            Return String.Join(Environment.NewLine, ValidatedProperties().Select(Function(P) ValidateProperty(P.Name)).Where(Function(M) M <> ""))
        End Get
    End Property

    ''' <summary>How many properties fail their validation attributes now.</summary>
    Public ReadOnly Property ErrorCount As Integer
        Get
            Return CountErrors()
        End Get
    End Property

    Private Function CountErrors() As Integer
        Return ValidatedProperties().Count(Function(P) ValidateProperty(P.Name) <> "")
    End Function

    Private Function ValidatedProperties() As IEnumerable(Of PropertyInfo)
        Return [GetType]().GetProperties().Where(Function(P) P.GetIndexParameters().Length = 0 AndAlso P.IsDefined(GetType(ValidationAttribute), True))
    End Function

    Private Function ValidateProperty(PropertyName As String) As String
        Dim Prop As PropertyInfo = [GetType]().GetProperty(PropertyName)
        If Prop Is Nothing OrElse Prop.GetIndexParameters().Length > 0 Then Return String.Empty
        Dim Results As New List(Of ValidationResult)
        Validator.TryValidateProperty(Prop.GetValue(Me), New ValidationContext(Me) With {.MemberName = PropertyName}, Results)
        Return String.Join(Environment.NewLine, Results.Select(Function(R) R.ErrorMessage))
    End Function
End Class

''' <summary>A command that runs an action, enabled while its predicate allows it.</summary>
Public Class RelayCommand
    Implements ICommand

    Private ReadOnly m_Execute As Action(Of Object)
    Private ReadOnly m_CanExecute As Predicate(Of Object)

    Public Sub New(Execute As Action(Of Object), Optional CanExecute As Predicate(Of Object) = Nothing)
        m_Execute = Execute
        m_CanExecute = CanExecute
    End Sub

    ''' <summary>The views ask again when WPF's CommandManager suggests it (looked up by name, so
    ''' that this class loads where WPF is absent).</summary>
    Public Custom Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged
        AddHandler(value As EventHandler)
            RequerySuggested()?.AddEventHandler(Nothing, value)
        End AddHandler
        RemoveHandler(value As EventHandler)
            RequerySuggested()?.RemoveEventHandler(Nothing, value)
        End RemoveHandler
        RaiseEvent(sender As Object, e As EventArgs)
        End RaiseEvent
    End Event

    Private Shared Function RequerySuggested() As EventInfo
        Return Type.GetType("System.Windows.Input.CommandManager, PresentationCore, Version=4.0.0.0, Culture=neutral, PublicKeyToken=31bf3856ad364e35", False)?.GetEvent("RequerySuggested")
    End Function

    Public Function CanExecute(Parameter As Object) As Boolean Implements ICommand.CanExecute
        Return m_CanExecute Is Nothing OrElse m_CanExecute(Parameter)
    End Function

    Public Sub Execute(Parameter As Object) Implements ICommand.Execute
        m_Execute(Parameter)
    End Sub
End Class

''' <summary>Copies and compares two objects property by property, matching the names.</summary>
Public Class CopyPropertiesByName
    Private Shared Function Pairs(Target As Object, Source As Object) As IEnumerable(Of PropertyInfo())
        Return From S In Source.GetType().GetProperties()
               Where S.CanRead AndAlso S.GetIndexParameters().Length = 0
               Let D = Target.GetType().GetProperty(S.Name)
               Where D IsNot Nothing AndAlso D.CanRead AndAlso D.GetIndexParameters().Length = 0
               Select {D, S}
    End Function

    ''' <summary>Gives Target the value of each writable property that Source has under the same name.</summary>
    Public Shared Sub DeepCopy(Target As Object, Source As Object)
        For Each P In Pairs(Target, Source).Where(Function(X) X(0).CanWrite)
            P(0).SetValue(Target, P(1).GetValue(Source))
        Next
    End Sub

    ''' <summary>True when a property of the same name holds another value in the two objects
    ''' (its callers take the result as "the data has changed").</summary>
    Public Shared Function EqualPropertiesByName(Of T1, T2)(First As T1, Second As T2) As Boolean
        Return Pairs(First, Second).Any(Function(P) Not Object.Equals(P(0).GetValue(First), P(1).GetValue(Second)))
    End Function
End Class

End Namespace
