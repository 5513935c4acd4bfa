' Shows a modal dialog where the user picks one VersionItem from a list and confirms or cancels.
' The constructor sets the title and status text from the licence type and makes the window its
' own DataContext, so XAML bindings read MainTitle, DataVersion and SelectedVersionItem. The
' caller fills DataVersion, shows the dialog, and reads SelectedVersionItem after OK sets
' DialogResult to True.
Imports System
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

Imports MelviBex

Imports Selrevel.Win.FtpUtils.Datas

Partial Public Class DlgVersionDownload
    Inherits Window
    Implements INotifyPropertyChanged

    Private m_MainTitle As String
    Private m_DataVersion As ObservableCollection(Of VersionItem)
    Private m_SelectedVersionItem As VersionItem
    Public Sub New(ByVal eTypeLicence As TypeLicence)
        InitializeComponent()

        ' Only SELREVEL and DWG_Cleantools set texts; any other licence type leaves MainTitle
        ' Nothing and StatusText unchanged.
        Select Case eTypeLicence
            Case TypeLicence.SELREVEL
                MainTitle = Selrevel.WPF.FtpUpdate.Resources.Resources.Dlg_Version_SELREVEL_MainTitle
                StatusText.Text = Selrevel.WPF.FtpUpdate.Resources.Resources.Dlg_Version_SELREVEL_Status

            Case TypeLicence.DWG_Cleantools
                MainTitle = Selrevel.WPF.FtpUpdate.Resources.Resources.Dlg_Version_DWG_MainTitle
                StatusText.Text = Selrevel.WPF.FtpUpdate.Resources.Resources.Dlg_Version_DWG_Status

        End Select

        ' With the window as its own DataContext, bindings resolve against the properties below
        ' and refresh when PropertyChanged is raised.
        Me.DataContext = Me

    End Sub
    Public Property MainTitle As String
        Get
            Return (Me.m_MainTitle)
        End Get
        Set(value As String)
            Me.m_MainTitle = value
            Me.NotifyPropertyChanged("MainTitle")
        End Set
    End Property

    Public Property DataVersion() As ObservableCollection(Of VersionItem)
        Get
            Return Me.m_DataVersion
        End Get
        Set(ByVal value As ObservableCollection(Of VersionItem))
            Me.m_DataVersion = value
            Me.NotifyPropertyChanged("DataVersion")
        End Set
    End Property

    Public Property SelectedVersionItem As VersionItem
        Get
            Return Me.m_SelectedVersionItem
        End Get
        Set(value As VersionItem)
            Me.m_SelectedVersionItem = value
            Me.NotifyPropertyChanged("SelectedVersionItem")
        End Set
    End Property
    Private Sub BtnCancel_click(sender As Object, e As RoutedEventArgs)
        ' Closing without setting DialogResult makes ShowDialog return False.
        Me.Close()
    End Sub

    Private Sub BtnOk_click(sender As Object, e As RoutedEventArgs)
        ' Setting DialogResult on a modal window already closes it.
        Me.DialogResult = True
        Me.Close()
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropertyName))
    End Sub

    Private Sub LbVersion_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        ' An empty selection gives Nothing; the value goes to the backing field, so no
        ' PropertyChanged is raised here.
        Dim item As VersionItem = CType(CType(sender, ComboBox).SelectedItem(), VersionItem)
        m_SelectedVersionItem = item
    End Sub

    Private Sub Window_Loaded(sender As Object, e As RoutedEventArgs)
        Dim il As Boolean = LbVersion.HasItems
        ' Preselects the first version, which also raises SelectionChanged and fills
        ' SelectedVersionItem before any user action.
        LbVersion.SelectedIndex = 0
    End Sub
End Class
