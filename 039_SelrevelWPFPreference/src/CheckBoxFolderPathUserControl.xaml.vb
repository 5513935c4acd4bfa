' A user control pairing a check box with a folder path and a browse button. The path, the
' check-box text and the checked state are dependency properties for binding. FolderPath binds
' two-way by default, so a path picked through the button flows back to its bound source without
' the binding asking for it.
Option Compare Text

Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports MelviBex

''' <summary>
''' Logique d'interaction pour CheckBoxFolderPathUserControl.xaml
''' </summary>
Partial Public Class CheckBoxFolderPath

    Public Property FolderPath() As String
        Get
            Return CStr(GetValue(FolderPathProperty))
        End Get
        Set(ByVal value As String)
            SetValue(FolderPathProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' No default value is given, so FolderPath starts as Nothing until it is set or bound.
    ''' </summary>
    Public Shared ReadOnly FolderPathProperty As DependencyProperty =
        DependencyProperty.Register("FolderPath", GetType(String), GetType(CheckBoxFolderPath),
        New FrameworkPropertyMetadata() With {.BindsTwoWayByDefault = True})   'ici la propriete BindsTwoWayByDefault = True signifie que les datas sont transmises dans les deux sens parent->child et child->parent

    Public Property CkeckBoxContent() As String
        Get
            Return CStr(GetValue(CkeckBoxContentProperty))
        End Get
        Set(ByVal value As String)
            SetValue(CkeckBoxContentProperty, value)
        End Set
    End Property
    Public Shared ReadOnly CkeckBoxContentProperty As DependencyProperty =
        DependencyProperty.Register("CkeckBoxContent", GetType(String), GetType(CheckBoxFolderPath), New PropertyMetadata("..."))

    Public Property CkeckBoxIsChecked() As Boolean
        Get
            Return CBool(GetValue(CkeckBoxIsCheckedProperty))
        End Get
        Set(ByVal value As Boolean)
            SetValue(CkeckBoxIsCheckedProperty, value)
        End Set
    End Property
    Public Shared ReadOnly CkeckBoxIsCheckedProperty As DependencyProperty =
        DependencyProperty.Register("CkeckBoxIsChecked", GetType(Boolean), GetType(CheckBoxFolderPath), New PropertyMetadata(False))

    ''' <summary>
    ''' A fixed pack URI to an image resource in the SSWpfPreference assembly.
    ''' </summary>
    Public ReadOnly Property DisplayedImagePath As String
        Get
            Return "/SSWpfPreference;component/Images/Find.png"
        End Get
    End Property

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    ' Evènements
    Private Sub BtnFindPath_Click(sender As Object, e As RoutedEventArgs)

        Dim sTitleMsg As String = "Recherche de Dossiers SELREVEL"
        Dim bPathISValid As Boolean = False
        Dim sOutputPath As String
        Dim sValueInputPath As String = String.Empty

        ' In Visual Basic a Nothing string compares equal to String.Empty, so an unset FolderPath
        ' leaves the picker's start path empty.
        If Me.FolderPath <> String.Empty Then
            sValueInputPath = Me.FolderPath
        End If

        sOutputPath = MelviBex.CsFileFolder.FindPath(bPathISValid, sTitleMsg, sValueInputPath)

        ' FolderPath is replaced only when bPathISValid is False after the FindPath call.
        If bPathISValid = False Then
            Me.FolderPath = sOutputPath
        End If

    End Sub

    Private Function SubstituePath(ByVal sPath As String, ByVal sPathSubs As String) As String
        Dim sRetour As String = sPath
        ' Only a leading ..\ triggers substitution, but Replace then swaps every ..\ in the path.
        ' The separator is consumed, so ..\Data with C:\Sup\ gives C:\Sup\Data, while C:\Sup gives
        ' C:\SupData. A Nothing sPath throws.
        If sPath.StartsWith("..\") Then
            sRetour = sPath.Replace("..\", sPathSubs)
        End If
        Return sRetour
    End Function

End Class
