' A user control showing a label and a folder path with a browse button. FolderSubPath,
' RootFolderPath and LabelContent are dependency properties with the defaults C:\, C:\ and "...".
' IsValidPath and FolderInputPath are plain field-backed properties. The button opens the picker
' at FolderInputPath and writes the result into FolderSubPath.
Option Compare Text

Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports MelviBex

''' <summary>
''' Logique d'interaction pour LabelFolderPathUserControl.xaml
''' </summary>
Partial Public Class LabelFolderPath

    Public Property FolderSubPath() As String
        Get
            ' ToString on the stored value throws if the property was set to Nothing; the C:\
            ' default avoids this only while the property is unset.
            Return GetValue(FolderSubPathProperty).ToString()
        End Get
        Set(ByVal value As String)
            SetValue(FolderSubPathProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Unlike FolderPath in CheckBoxFolderPath, this registration does not bind two-way by default,
    ''' so a binding must request TwoWay for a browsed path to reach its source.
    ''' </summary>
    Public Shared ReadOnly FolderSubPathProperty As DependencyProperty =
        DependencyProperty.Register("FolderSubPath", GetType(String), GetType(LabelFolderPath), New PropertyMetadata("C:\"))

    Public Property RootFolderPath() As String
        Get
            Return GetValue(RootFolderPathProperty).ToString()
        End Get
        Set(ByVal value As String)
            SetValue(RootFolderPathProperty, value)
        End Set
    End Property
    Public Shared ReadOnly RootFolderPathProperty As DependencyProperty =
        DependencyProperty.Register("RootFolderPath", GetType(String), GetType(LabelFolderPath), New PropertyMetadata("C:\"))

    Public Property LabelContent() As String
        Get
            Return GetValue(LabelContentProperty).ToString()
        End Get
        Set(ByVal value As String)
            SetValue(LabelContentProperty, value)
        End Set
    End Property
    Public Shared ReadOnly LabelContentProperty As DependencyProperty =
        DependencyProperty.Register("LabelContent", GetType(String), GetType(LabelFolderPath), New PropertyMetadata("..."))

    Public ReadOnly Property DisplayedImagePath As String
        Get
            Return "/SSWpfPreference;component/Images/Find.png"
        End Get
    End Property

    ''' <summary>
    ''' Plain CLR properties cannot be binding targets and raise no change notification, unlike the
    ''' dependency properties above.
    ''' </summary>
    Private m_IsValidPath As Boolean
    Public Property IsValidPath() As Boolean
        Get
            Return m_IsValidPath
        End Get
        Set(ByVal value As Boolean)
            m_IsValidPath = value
        End Set
    End Property
    Private m_FolderInputPath As String
    Public Property FolderInputPath() As String
        Get
            Return m_FolderInputPath
        End Get
        Set(ByVal value As String)
            m_FolderInputPath = value
        End Set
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

        ' FolderInputPath starts as Nothing, which compares equal to String.Empty, so the picker
        ' then gets an empty start path.
        If Me.FolderInputPath <> String.Empty Then
            sValueInputPath = Me.FolderInputPath
        End If

        sOutputPath = MelviBex.CsFileFolder.FindPath(bPathISValid, sTitleMsg, sValueInputPath)

        If bPathISValid = False Then
            Me.FolderSubPath = sOutputPath
        End If


    End Sub

End Class
