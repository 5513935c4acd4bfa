' Drives the licence window for the SELREVEL add-in: it loads licence data through
' CsLicenceManager, shows its status and title, and lets the user save, close, fetch codes from
' the server or prepare a licence-request mail. The constructor builds the manager, takes its
' DataLicence as the current item, keeps a by-name snapshot in DataLicenceCompare and then sets
' IsInitialized; only after that do the two PropertyChanged handlers react. Edits to the current
' item flow through DataLicenceCurrent_PropertyChanged into Update or into the DataChanged flag,
' which gates ApplyCommand. Manager messages arrive through a shared event and are appended to
' StatusMessage. Option Compare Text makes every = and <> on strings in this file
' case-insensitive.
Option Compare Text

Imports Microsoft.Win32
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Input
Imports System.Xml.Serialization
Imports EASendMail
Imports FluentFTP
Imports Selrevel.Win.FtpUtils.DataSet
Imports Infragistics.Windows.Editors
Imports MelviBex
Imports Selrevel.Win.FtpUtils
Imports Selrevel.Win.FtpUtils.Outlook
Imports Selrevel.WPF.Licence.DataSet
Imports Selrevel.WPF.Licence.Manager
Imports Selrevel.WPF.Licence.Extension

Namespace MVVM
    ''' <summary>
    ''' Used as the DataContext of the licence window; the Close and About commands find their
    ''' window by searching the open windows for the one whose DataContext is this instance.
    ''' </summary>
    Public Class ViewModel
        Inherits ViewBase(Of ViewModel)

        ''' <summary>
        ''' Created once in the constructor and never reassigned in this class; status, mail body,
        ''' registry reload and server lookup all go through it, and CanAbout only tests that it is
        ''' set.
        ''' </summary>
        Private WithEvents m_ObjLicenceManager As CsLicenceManager ' manipulation des licences
        Private m_ObjFtpConnect As FtpClient

        Private m_Title As String
        Private m_SelectedIndexTypeLicence As Integer

        Private m_SelectedIndexTypeCodeLicence As Integer
        Private m_DateEcheance As DateTime
        Private m_IsOutlookInstalled As Boolean
        Private m_AsInternetConnection As Boolean
        Private m_UseSmtpMail As Boolean
        Private m_ExistDataRegistre As Boolean
        Private m_ExistDataFile As Boolean
        Private m_ExistDataServer As Boolean
        ''' <summary>
        ''' Starts Hidden and is not changed here, so debug-only elements bound to it stay hidden
        ''' unless something else sets it.
        ''' </summary>
        Property IsDebug As Visibility = Visibility.Hidden ' visibilité des éléments pour debug
        ''' <summary>
        ''' Plain auto property that raises no PropertyChanged; CanApply reads it each time the
        ''' Apply command is queried, and Apply and Close both depend on it.
        ''' </summary>
        Public Property DataChanged As Boolean
        ''' <summary>
        ''' Set True only as the last constructor step; both PropertyChanged handlers ignore every
        ''' event until then, so the property sets made during setup do not trigger a reload or an
        ''' Update.
        ''' </summary>
        Public Property IsInitialized As Boolean
        ' add property for datas binding
        Private m_Ident As String
        Private m_IdentHold As String
        Private m_IdentValid As Boolean
        Private m_FormatWithSpace As Boolean
        Private m_JustLookRegistre As Boolean
        Private m_Status As String
        Private m_StatusMessage As String
        Private m_StatusLicenceMessage As String
        Private m_StatusLicence As LicStatus ' statut de la licence
        Private m_EmailRemarqueMessage As String ' message d'informations pour la demande de licence
        Private m_EmailFileAttachement As String ' nom du fichier attaché
        Private m_EmailBodyMessage As String ' corps du message d'informations pour la demande de licence
        Private m_LicenceXmlFile As String ' nom du fichier de licence XML
        Private m_MailServerName As String ' nom du serveur de courrier
        Private m_MailServerType As String ' type du serveur de courrier
        Private m_SuffixTitle As String
        Private m_DataLicenceServer As DataLicenceItem
        Private m_DataLicenceFile As DataLicenceItem
        Private m_DataLicenceRegistre As DataLicenceItem
        ''' <summary>
        ''' Declared WithEvents, so each assignment through DataLicenceCurrent moves
        ''' DataLicenceCurrent_PropertyChanged onto the new item; items replaced from the registry
        ''' or the server are therefore tracked the same way as the first one.
        ''' </summary>
        Private WithEvents m_DataLicenceCurrent As DataLicenceItem

        ''' <summary>
        ''' Reference copy of the licence data, filled with DeepCopy at construction and again after
        ''' a successful Apply; Update and DataLicenceCurrent_PropertyChanged compare it by property
        ''' name with DataLicenceCurrent to set DataChanged.
        ''' </summary>
        Private Property DataLicenceCompare As DataLicenceItem

        Private m_AsDatasFromServeur As Boolean
        Private m_AsDatasFromRegistre As Boolean
        Private m_AsDatasFromFile As Boolean

        Private m_LicenceRow As DsLicence.TblLicenceRow
        Private m_IdentRow As DsVersionIdents.TblIdentRow
        Private m_CodesRow As DsVersionIdents.TblCodesRow

        Private m_DsLicence As DsLicence = New DsLicence

        Private m_DataListTypeLicence As List(Of String)
        Private m_DataListTypeCodeLicence As List(Of String)
        Private m_SmtpConnectTypeItems As List(Of ConnectTypeData)
        Private m_ListSmtpPort As List(Of Integer)


        ''' <summary>
        ''' Starts as an empty string rather than Nothing, so a binding reads "" until MsgApply is
        ''' set.
        ''' </summary>
        Private m_MsgApply As String = String.Empty

        ''' <summary>
        ''' The order matters: lists and manager first, then the current item, commands and mail
        ''' settings, then the snapshot and Update, and IsInitialized last, so no handler fires on
        ''' half-built state.
        ''' </summary>
        Public Sub New()
            ' CsLicenceManager.MessageEvent is raised on the type, not on an instance, and the
            ' handler is attached before the manager exists so that messages raised while it is
            ' being constructed already reach Status and StatusMessage.
            AddHandler CsLicenceManager.MessageEvent, AddressOf LicenceManager_MessageEvent
            InitDataListBox(TypeAddin.SELREVEL, TypeLicence.SELREVEL)

            Const OpenServer As Boolean = False
            Const CheckDataXml As Boolean = True
            Const CheckDataRegist As Boolean = True
            ' JustLookRegistre is still at its default False here because nothing has set it yet;
            ' the server is not opened at startup, while both the XML data and the registry data
            ' are checked.
            m_ObjLicenceManager = New CsLicenceManager(TypeAddin.SELREVEL, TypeLicence.SELREVEL, CheckDataXml, CheckDataRegist, OpenServer, JustLookRegistre)
            ' initial data for licence
            DataLicenceCurrent = ObjLicenceManager.DataLicence
            ' add property for datas binding
            InitRelayCommand()
            InitSmtpConnection()
            InitDiverseValues()

            ' var time licence
            DataLicenceCompare = New DataLicenceItem
            ' Taken after DataLicenceCurrent is set and before Update, so the first Update
            ' compares the loaded data with its own snapshot.
            CopyPropertiesByName.DeepCopy(DataLicenceCompare, DataLicenceCurrent)
            ' Runs while IsInitialized is still False, so the PropertyChanged events raised by
            ' Update are ignored by both handlers.
            Update()
            IsInitialized = True
        End Sub

        ''' <summary>
        ''' Called from the constructor with SELREVEL, which gives a four-entry licence list and a
        ''' two-entry code list; the TypeLicence argument does not affect which lists are built.
        ''' </summary>
        Private Sub InitDataListBox(TypeAddin As TypeAddin, TypeLicence As TypeLicence)

            ' Only GRAVITY and SELREVEL fill the lists; any other TypeAddin leaves both lists
            ' Nothing. Index 0 is "Aucune" in every list.
            Select Case TypeAddin
                Case TypeAddin.GRAVITY
                    DataListTypeLicence = New List(Of String) From {
                        "Aucune",
                        "Gravity",
                        "PcTech"
                    }
                    DataListTypeCodeLicence = New List(Of String) From {
                        "Aucune",
                        "Location"
                    }
                Case TypeAddin.SELREVEL
                    DataListTypeLicence = New List(Of String) From {
                        "Aucune",
                        "SELREVEL",
                        "DwgCleanTools",
                        "PcTech"
                    }
                    DataListTypeCodeLicence = New List(Of String) From {
                        "Aucune",
                        "Location"
                    }
            End Select
        End Sub

        ''' <summary>
        ''' Only records whether the registry key and the XML file exist and prepares the mail
        ''' remark; it reads no licence values itself.
        ''' </summary>
        Private Sub InitDiverseValues()
            ' registre
            ExistDataRegistre = CsRegistre.ExistFullKey(RegRootKey.CurrentUser, "SOFTWARE\SELRILIN\Licence\SELREVEL")
            ' file
            Dim LicenceXmlFile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SELRILIN\GRAVITY", "Licence.xml")
            ExistDataFile = File.Exists(LicenceXmlFile)
            ' Under Option Compare Text a Nothing IdentHold also equals String.Empty, so the
            ' remark is set only when an old ident is really present; otherwise
            ' EmailRemarqueMessage stays Nothing.
            If DataLicenceCurrent.IdentHold <> String.Empty Then
                m_EmailRemarqueMessage = $"Ancien Ident : {DataLicenceCurrent.IdentHold.FormatKey("-")}"
            End If
        End Sub

        ''' <summary>
        ''' Each command pairs an action with its Can function further down; every action catches
        ''' every exception and ends without a message, so a failed action leaves Status and
        ''' StatusMessage as they were.
        ''' </summary>
        Private Sub InitRelayCommand()
            ' initial relay command
            m_ApplyCmd = New RelayCommand(Sub(Parameter)
                                              Try
                                                  ' SaveLicence reports success as a Boolean; only a
                                                  ' True result updates the snapshot and clears
                                                  ' DataChanged, while a False result just shows the
                                                  ' error text and leaves Apply enabled.
                                                  If ApplyService.SaveLicence(DataLicenceCurrent, True) Then
                                                      Status = Resources.Resources.Lic_MsgSaveValues_Text
                                                      SetStatusMessage(Resources.Resources.Lic_MsgSaveValues_Text, False)
                                                      ' Re-syncing the snapshot after a save makes later
                                                      ' comparisons start from the saved state, and
                                                      ' DataChanged = False disables Apply until the next
                                                      ' edit.
                                                      CopyPropertiesByName.DeepCopy(DataLicenceCompare, DataLicenceCurrent)
                                                      DataChanged = False
                                                  Else
                                                      Status = Resources.Resources.Lic_MsgSaveValuesError_Text
                                                      SetStatusMessage(Resources.Resources.Lic_MsgSaveValuesError_Text, False)
                                                  End If
                                              Catch ex As Exception
                                              End Try
                                          End Sub,
                                           AddressOf Me.CanApply)
            ' Close saves silently when DataChanged is set, ignores the save result, then closes
            ' the window that is bound to this view model.
            m_CloseCmd = New RelayCommand(Sub(Parameter)
                                              Try
                                                  ' save if value changed
                                                  If DataChanged Then
                                                      ApplyService.SaveLicence(DataLicenceCurrent, True)
                                                  End If

                                                  ' Single throws when no open window, or more than
                                                  ' one, has this instance as DataContext; the Catch
                                                  ' then ends the command and the window stays open.
                                                  Dim CurrentWindow As Window = System.Windows.Application.Current.Windows.Cast(Of Window)().Single(Function(w) w.DataContext Is Me)
                                                  CurrentWindow.Close()
                                              Catch ex As Exception
                                              End Try
                                          End Sub,
                                           AddressOf Me.CanClose)
            m_CancelCmd = New RelayCommand(Sub(Parameter)
                                               Try
                                                   ' Cancel expects the window itself as its parameter
                                                   ' and closes it without saving; a parameter that is
                                                   ' not a Window makes DirectCast throw, and nothing
                                                   ' closes.
                                                   DirectCast(Parameter, Window).Close()
                                               Catch ex As Exception
                                               End Try
                                           End Sub,
                                           AddressOf Me.CanCancel)
            m_AboutCmd = New RelayCommand(Sub(Parameter)
                                              Try
                                                  Dim CurrentWindow As Window = System.Windows.Application.Current.Windows.Cast(Of Window)().Single(Function(w) w.DataContext Is Me)
                                                  ' The About dialog gets the same window lookup as
                                                  ' Close and the shared licence manager.
                                                  ApplyService.About(CurrentWindow, m_ObjLicenceManager)
                                              Catch ex As Exception
                                              End Try
                                          End Sub,
                                           AddressOf Me.CanAbout)
            ' The parameter is the ItemCollection of the tab control; the action selects the item
            ' at index 3, the fourth tab. A Nothing parameter does nothing, and a collection with
            ' fewer than four items throws inside the Try.
            m_EmailCmd = New RelayCommand(Sub(Parameter As System.Windows.Controls.ItemCollection)
                                              Try
                                                  ' Show the Server TabItem
                                                  If Parameter IsNot Nothing Then CType(Parameter(3), System.Windows.Controls.TabItem).IsSelected = True
                                              Catch ex As Exception
                                              End Try
                                          End Sub,
                                           AddressOf Me.CanEmail)
            m_CopyMailMsgCommand = New RelayCommand(Sub(Parameter)
                                                        Try
                                                            ' Reading EmailBodyMessage rebuilds the body from
                                                            ' the manager at this moment, so the copy includes
                                                            ' the current remark text.
                                                            Dim MailMsg As String = EmailBodyMessage
                                                            ' copy to clipboard
                                                            System.Windows.Forms.Clipboard.Clear()
                                                            ' Clipboard.SetText throws for a null or empty
                                                            ' string, so an empty body leaves the clipboard
                                                            ' cleared and ends in the Catch.
                                                            System.Windows.Forms.Clipboard.SetText(MailMsg)
                                                        Catch ex As Exception
                                                        End Try
                                                    End Sub,
                                                    AddressOf Me.CanCopyMailMsgCommand)
            m_SendEmailCmd = New RelayCommand(Sub(Parameter)
                                                  Try
                                                      Dim MailMsg As String = EmailBodyMessage
                                                      Dim FileAttachement As String = EmailFileAttachement
                                                      ' An empty body sends nothing; otherwise the body,
                                                      ' the attachment path, the current licence item and
                                                      ' UseSmtpMail are all handed to ApplyService, which
                                                      ' chooses how the request goes out.
                                                      If MailMsg <> String.Empty Then
                                                          ApplyService.SendMailRequestCode(MailMsg, FileAttachement, DataLicenceCurrent, UseSmtpMail)
                                                      End If
                                                  Catch ex As Exception
                                                  End Try
                                              End Sub,
                                                   AddressOf Me.CanSendEmail)
            m_FindMailFileAttachementCmd = New RelayCommand(Sub(Parameter)
                                                                Try
                                                                    ' Parameter.ToString throws when the parameter is
                                                                    ' Nothing, which the Catch absorbs.
                                                                    Dim FileAttachement As String = Parameter.ToString
                                                                    ' The picker is opened only when the parameter text
                                                                    ' is empty; with Option Compare Text both this test
                                                                    ' and the comparison below ignore case, so a
                                                                    ' returned name that differs only in case is not
                                                                    ' taken.
                                                                    If FileAttachement = String.Empty Then
                                                                        Dim FileName As String = ApplyService.GetFileAttachement(FileAttachement)
                                                                        If FileName <> FileAttachement Then
                                                                            EmailFileAttachement = FileName
                                                                            Parameter = EmailFileAttachement
                                                                        End If
                                                                    End If
                                                                Catch ex As Exception
                                                                End Try
                                                            End Sub,
                                           AddressOf Me.CanFindMailFileAttachement)
            m_ServerCmd = New RelayCommand(Sub(Parameter)
                                               Try
                                                   ' The parameter must be the MainLicence window; its
                                                   ' status tab is selected first so the messages
                                                   ' raised during the server lookup are visible as
                                                   ' they are appended.
                                                   Dim mwin As MainLicence = DirectCast(Parameter, MainLicence)
                                                   ' Show the Server TabItem
                                                   mwin.TabStatusMessage.IsSelected = True
                                                   ' The lookup fills the manager's DataLicence, and
                                                   ' the next line rebinds the view (and the WithEvents
                                                   ' handler) to that item.
                                                   ObjLicenceManager.GetDataLicenceFromServeur()
                                                   DataLicenceCurrent = ObjLicenceManager.DataLicence
                                                   If ObjLicenceManager.ServerIdentDetected Then
                                                       ' Saved with False instead of the True used by Apply
                                                       ' and Close; Update then recomputes status, title
                                                       ' and DataChanged for the server data, while the
                                                       ' snapshot is not refreshed here.
                                                       ApplyService.SaveLicence(DataLicenceCurrent, False)
                                                       Update()
                                                       System.Windows.Forms.MessageBox.Show(Resources.Resources.Lic_MsgCodesUpdatedAndSaved_Text, Resources.Resources.Lic_MsgCodesUpdated_Caption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                                                   Else
                                                       System.Windows.Forms.MessageBox.Show($"{Resources.Resources.Lic_MsgServerLicenceNotFound_Text}{vbCrLf}{Resources.Resources.Lic_MsgServerLicenceNotFound_Text1}", Resources.Resources.Lic_MsgServerLicenceNotFound_Caption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                                                   End If
                                               Catch ex As Exception
                                               End Try
                                           End Sub,
                                           AddressOf Me.CanServer)
            ' Update only re-reads status and title from the manager; it reloads no data.
            m_RefreshIdentCmd = New RelayCommand(Sub(Parameter)
                                                     Try
                                                         Update()
                                                     Catch ex As Exception
                                                     End Try
                                                 End Sub,
                                               AddressOf Me.CanRefreshIdent)
            m_ClearMessageCmd = New RelayCommand(Sub(Parameter)
                                                     Try
                                                         ' Setting an empty string lets the next
                                                         ' SetStatusMessage start a fresh log instead of
                                                         ' appending to the old one.
                                                         StatusMessage = String.Empty
                                                     Catch ex As Exception
                                                     End Try
                                                 End Sub,
                                               AddressOf Me.CanClearMessage)
            m_IdentMouseDoubleClickCommand = New RelayCommand(Sub(Parameter)
                                                                  Try
                                                                      ' The double-click handler hands the whole manager
                                                                      ' to ApplyService.InfoLicence.
                                                                      ApplyService.InfoLicence(ObjLicenceManager)
                                                                  Catch ex As Exception
                                                                  End Try
                                                              End Sub,
                                               AddressOf Me.CanIdentMouseDoubleClick)
        End Sub

        ''' <summary>
        ''' Outlook presence and internet access are measured once here; nothing in this class
        ''' refreshes them, so the Can functions that read them keep the startup result.
        ''' </summary>
        Private Sub InitSmtpConnection()
            'Load SmtpConnectTypeItems from enum SmtpConnectType
            Dim SmtpConnectTypeValues As List(Of SmtpConnectType) = [Enum].GetValues(GetType(SmtpConnectType)).Cast(Of SmtpConnectType)().ToList
            SmtpConnectTypeItems = New List(Of ConnectTypeData)
            IsOutlookInstalled = CsOutlookMail.OutlookInstalled()
            AsInternetConnection = Utils.CsLicenceUtils.CheckForInternetConnection()

            For I = 0 To SmtpConnectTypeValues.Count - 1
                ' Text is looked up by the loop index I, not by the enum value, so it names the
                ' right member only while SmtpConnectType values run 0, 1, 2 … in declaration
                ' order.
                SmtpConnectTypeItems.Add(New ConnectTypeData With {.Index = I,
                    .Value = SmtpConnectTypeValues(I),
                                        .Text = [Enum].GetName(GetType(SmtpConnectType), I)})
            Next
            ' These are the standard SMTP ports: 25 for relay, 465 for implicit TLS and 587 for
            ' submission.
            ListSmtpPort = New List(Of Integer) From {25, 465, 587}
            ' SMTP becomes the default route only when Outlook is missing; with Outlook installed
            ' UseSmtpMail starts False.
            UseSmtpMail = Not IsOutlookInstalled
        End Sub

        Public Property SmtpConnectTypeItems As List(Of ConnectTypeData)
            Get
                Return m_SmtpConnectTypeItems
            End Get
            Set(value As List(Of ConnectTypeData))
                m_SmtpConnectTypeItems = value
            End Set
        End Property

        Public Property ListSmtpPort As List(Of Integer)
            Get
                Return m_ListSmtpPort
            End Get
            Set(value As List(Of Integer))
                m_ListSmtpPort = value
            End Set
        End Property

        Public Property Title As String
            Get
                Return m_Title
            End Get
            Set(ByVal value As String)
                m_Title = value
                NotifyPropertyChanged("Title")
            End Set
        End Property

        Public Property SelectedIndexTypeLicence As Integer
            Get
                Return m_SelectedIndexTypeLicence
            End Get
            Set(ByVal value As Integer)
                m_SelectedIndexTypeLicence = value
                NotifyPropertyChanged("SelectedIndexTypeLicence")
            End Set
        End Property

        Public Property SelectedIndexTypeCodeLicence As Integer
            Get
                Return m_SelectedIndexTypeCodeLicence
            End Get
            Set(ByVal value As Integer)
                m_SelectedIndexTypeCodeLicence = value
                NotifyPropertyChanged("SelectedIndexTypeCodeLicence")
            End Set
        End Property

        Public Property DateEcheance As DateTime
            Get
                Return m_DateEcheance
            End Get
            Set(ByVal value As DateTime)
                m_DateEcheance = value
                NotifyPropertyChanged("DateEcheance")
            End Set
        End Property

        ''' <summary>
        ''' Set once in InitSmtpConnection and read by CanSendEmail.
        ''' </summary>
        Public Property IsOutlookInstalled As Boolean
            Get
                Return m_IsOutlookInstalled
            End Get
            Set(value As Boolean)
                m_IsOutlookInstalled = value
                NotifyPropertyChanged("IsOutlookInstalled")
            End Set
        End Property

        ''' <summary>
        ''' Set once in InitSmtpConnection and read by CanSendEmail, CanSendSmtpEmail and CanServer.
        ''' </summary>
        Public Property AsInternetConnection As Boolean
            Get
                Return m_AsInternetConnection
            End Get
            Set(value As Boolean)
                m_AsInternetConnection = value
                NotifyPropertyChanged("AsInternetConnection")
            End Set
        End Property

        ''' <summary>
        ''' Passed as-is to SendMailRequestCode when the send command runs.
        ''' </summary>
        Public Property UseSmtpMail As Boolean
            Get
                Return m_UseSmtpMail
            End Get
            Set(value As Boolean)
                m_UseSmtpMail = value
                NotifyPropertyChanged("UseSmtpMail")
            End Set
        End Property
        ''' <summary>
        ''' indicator if exist datas in registre
        ''' </summary>
        ''' <returns></returns>
        Public Property ExistDataRegistre As Boolean
            Get
                Return m_ExistDataRegistre
            End Get
            Set(value As Boolean)
                m_ExistDataRegistre = value
                NotifyPropertyChanged("ExistDataRegistre")
            End Set
        End Property
        ''' <summary>
        ''' indicator if exist datas in file
        ''' </summary>
        ''' <returns></returns>
        Public Property ExistDataFile As Boolean
            Get
                Return m_ExistDataFile
            End Get
            Set(value As Boolean)
                m_ExistDataFile = value
                NotifyPropertyChanged("ExistDataFile")
            End Set
        End Property
        ''' <summary>
        ''' indicator if exist datas on server
        ''' </summary>
        ''' <returns></returns>
        Public Property ExistDataServer As Boolean
            Get
                Return m_ExistDataServer
            End Get
            Set(value As Boolean)
                m_ExistDataServer = value
                NotifyPropertyChanged("ExistDataServer")
            End Set
        End Property
        ''' <summary>
        ''' objet de gestion des licences
        ''' </summary>
        ''' <returns></returns>
        Public ReadOnly Property ObjLicenceManager As CsLicenceManager
            Get
                Return m_ObjLicenceManager
            End Get
        End Property

        Public Property DataListTypeLicence As List(Of String)
            Get
                Return m_DataListTypeLicence
            End Get
            Set(ByVal value As List(Of String))
                m_DataListTypeLicence = value
                NotifyPropertyChanged("DataListTypeLicence")
            End Set
        End Property

        Public Property DataListTypeCodeLicence As List(Of String)
            Get
                Return m_DataListTypeCodeLicence
            End Get
            Set(ByVal value As List(Of String))
                m_DataListTypeCodeLicence = value
                NotifyPropertyChanged("DataListTypeCodeLicence")
            End Set
        End Property

        Public ReadOnly Property AsDatasFromServeur As Boolean
            Get
                Return m_AsDatasFromServeur
            End Get
        End Property

        Public ReadOnly Property AsDatasFromRegistre As Boolean
            Get
                Return m_AsDatasFromRegistre
            End Get
        End Property

        Public ReadOnly Property AsDatasFromFile As Boolean
            Get
                Return m_AsDatasFromFile
            End Get
        End Property

        Public Property LicenceXmlFile As String
            Get
                Return m_LicenceXmlFile
            End Get
            Set(value As String)
                m_LicenceXmlFile = value
                NotifyPropertyChanged("LicenceXmlFile")
            End Set
        End Property

        Public Property MailServerName As String
            Get
                Return m_MailServerName
            End Get
            Set(value As String)
                m_MailServerName = value
                NotifyPropertyChanged("MailServerName")
            End Set
        End Property

        Public Property MailServerType As String
            Get
                Return m_MailServerType
            End Get
            Set(value As String)
                m_MailServerType = value
                NotifyPropertyChanged("MailServerType")
            End Set
        End Property

        Public Property SuffixTitle As String
            Get
                Return m_SuffixTitle
            End Get
            Set(value As String)
                m_SuffixTitle = value
                NotifyPropertyChanged("SuffixTitle")
            End Set
        End Property

        Public Property LicenceRow As DsLicence.TblLicenceRow
            Get
                Return m_LicenceRow
            End Get
            Set(value As DsLicence.TblLicenceRow)
                m_LicenceRow = value
                NotifyPropertyChanged("LicenceRow")
            End Set
        End Property

        Public Property IdentRow As DsVersionIdents.TblIdentRow
            Get
                Return m_IdentRow
            End Get
            Set(value As DsVersionIdents.TblIdentRow)
                m_IdentRow = value
                NotifyPropertyChanged("IdentRow")
            End Set
        End Property

        Public Property CodesRow As DsVersionIdents.TblCodesRow
            Get
                Return m_CodesRow
            End Get
            Set(value As DsVersionIdents.TblCodesRow)
                m_CodesRow = value
                NotifyPropertyChanged("CodesRow")
            End Set
        End Property

        Public Property DataLicenceServer As DataLicenceItem
            Get
                Return m_DataLicenceServer
            End Get
            Set(value As DataLicenceItem)
                m_DataLicenceServer = value
                NotifyPropertyChanged("DataLicenceServer")
            End Set
        End Property

        Public Property DataLicenceFile As DataLicenceItem
            Get
                Return m_DataLicenceFile
            End Get
            Set(value As DataLicenceItem)
                m_DataLicenceFile = value
                NotifyPropertyChanged("DataLicenceFile")
            End Set
        End Property

        Public Property DataLicenceRegistre As DataLicenceItem
            Get
                Return m_DataLicenceRegistre
            End Get
            Set(value As DataLicenceItem)
                m_DataLicenceRegistre = value
                NotifyPropertyChanged("DataLicenceRegistre")
            End Set
        End Property

        ''' <summary>
        ''' Assigning here raises "DataLicenceCurrent", which ViewModel_PropertyChanged receives but
        ''' leaves unhandled; recomputing DataChanged is left to the caller's Update.
        ''' </summary>
        Public Property DataLicenceCurrent As DataLicenceItem
            Get
                Return m_DataLicenceCurrent
            End Get
            Set(value As DataLicenceItem)
                m_DataLicenceCurrent = value
                NotifyPropertyChanged("DataLicenceCurrent")
            End Set
        End Property

        Public Property Status As String
            Get
                Return m_Status
            End Get
            Set(value As String)
                m_Status = value
                NotifyPropertyChanged("Status")
            End Set
        End Property

        Public Property StatusLicence As LicStatus
            Get
                Return m_StatusLicence
            End Get
            Set(value As LicStatus)
                m_StatusLicence = value
                NotifyPropertyChanged("StatusLicence")
            End Set
        End Property

        Public Property StatusMessage As String
            Get
                Return m_StatusMessage
            End Get
            Set(value As String)
                m_StatusMessage = value
                NotifyPropertyChanged("StatusMessage")
            End Set
        End Property

        Public Property StatusLicenceMessage As String
            Get
                Return m_StatusLicenceMessage
            End Get
            Set(value As String)
                m_StatusLicenceMessage = value
                NotifyPropertyChanged("StatusLicenceMessage")
            End Set
        End Property

        ''' <summary>
        ''' Changing this after initialisation makes ViewModel_PropertyChanged reload the data from
        ''' the registry; during the constructor the value is only passed to the manager.
        ''' </summary>
        Public Property JustLookRegistre As Boolean
            Get
                Return m_JustLookRegistre
            End Get
            Set(value As Boolean)
                m_JustLookRegistre = value
                NotifyPropertyChanged("JustLookRegistre")
            End Set
        End Property

        Public Property FormatWithSpace As Boolean
            Get
                Return m_FormatWithSpace
            End Get
            Set(value As Boolean)
                m_FormatWithSpace = value
                NotifyPropertyChanged("FormatWithSpace")
            End Set
        End Property

        Public Property EmailRemarqueMessage As String
            Get
                Return m_EmailRemarqueMessage
            End Get
            Set(value As String)
                m_EmailRemarqueMessage = value
                NotifyPropertyChanged("EmailRemarqueMessage")
            End Set
        End Property

        Public Property EmailFileAttachement As String
            Get
                Return m_EmailFileAttachement
            End Get
            Set(value As String)
                m_EmailFileAttachement = value
                NotifyPropertyChanged("EmailFileAttachement")
            End Set
        End Property
        ' le message pour la demande de licence
        Public ReadOnly Property EmailBodyMessage As String
            Get
                m_EmailBodyMessage = m_ObjLicenceManager.GetMailBody(EmailRemarqueMessage)
                Return m_EmailBodyMessage
            End Get
        End Property

        ''' <summary>
        ''' Sender is not checked, so messages raised by any CsLicenceManager instance are written
        ''' to this view model's Status and log.
        ''' </summary>
        Private Sub LicenceManager_MessageEvent(sender As Object, e As LicenceMessageEventArgs)
            Status = e.Message
            SetStatusMessage(e.Message)
        End Sub

        ''' <summary>
        ''' Appends one line per message; for example "A" then "B" with Clear False gives "A" &amp;
        ''' vbCrLf &amp; "B" &amp; vbCrLf, while Clear True first empties the log so only the new
        ''' line remains.
        ''' </summary>
        Private Sub SetStatusMessage(Msg As String, Optional Clear As Boolean = False)
            If Clear Then
                StatusMessage = String.Empty
            End If
            StatusMessage &= Msg & vbCrLf
        End Sub

        ''' <summary>
        ''' Reads EmailRequestCode for the current user and falls back to the built-in address both
        ''' when the value is missing (via the default argument) and when it is stored as an empty
        ''' string.
        ''' </summary>
        Private Function GetSendTo() As String
            Dim SendTo As String = CsRegistre.GetRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "EmailRequestCode", "support@licence.example", False)
            If SendTo = String.Empty Then SendTo = "support@licence.example"
            Return SendTo
        End Function
        ''' <summary>
        ''' update of all datas
        ''' </summary>
        ''' <remarks>no datachanged</remarks>
        Public Sub Update()
            ' set status licence
            StatusLicence = ObjLicenceManager.GetValidLicence
            StatusLicenceMessage = ObjLicenceManager.MsgLicenceStatus
            ' set title licence
            Title = Resources.Resources.Lic_Licence & $" ({DataLicenceCurrent.TypeProvenance.ToString})"
            ' This overwrites the title set on the line above, so the view shows this form. With
            ' provenance License_None it ends in "SELREVEL NET (License_None)". Title raises
            ' PropertyChanged twice per Update.
            Title = $"{Resources.Resources.Lic_Licence} {TypeAddin.SELREVEL.ToString & " NET"} ({DataLicenceCurrent.TypeProvenance.ToString})"
            ' var time licence

            DataChanged = CopyPropertiesByName.EqualPropertiesByName(Of DataLicenceItem, DataLicenceItem)(DataLicenceCompare, DataLicenceCurrent) Or DataLicenceCurrent.TypeProvenance = TypeDataProvenance.License_None
        End Sub

        ''' <summary>
        ''' binding of MsgApply property
        ''' </summary>
        ''' <returns></returns>
        Public Property MsgApply As String
            Get
                Return m_MsgApply
            End Get
            Set(ByVal value As String)
                m_MsgApply = value
                NotifyPropertyChanged("MsgApply")
            End Set
        End Property

#Region "Command"
        ' binding of apply command
        Private m_ApplyCmd As ICommand = Nothing
        ''' <summary>
        ''' Exposed read-only; the instance is created in InitRelayCommand.
        ''' </summary>
        Public ReadOnly Property ApplyCommand() As ICommand
            Get
                Return m_ApplyCmd
            End Get
        End Property
        ' can apply if value changed (DataChanged = True)
        Public Function CanApply(Parameter As Object) As Boolean
            ' A current item with any validation error blocks Apply even when DataChanged is set.
            Return DataLicenceCurrent.ErrorCount = 0 AndAlso DataChanged
        End Function

        ' binding of close command
        Private m_CloseCmd As ICommand = Nothing
        Public ReadOnly Property CloseCommand() As ICommand
            Get
                Return m_CloseCmd
            End Get
        End Property
        ' can close if no error
        Public Function CanClose(Parameter As Object) As Boolean
            ' Reads the field directly; Close ignores DataChanged in this check and saves pending
            ' changes in its action.
            Return m_DataLicenceCurrent.ErrorCount = 0
        End Function

        ' binding of cancel command
        Private m_CancelCmd As ICommand = Nothing
        Public ReadOnly Property CancelCommand() As ICommand
            Get
                Return m_CancelCmd
            End Get
        End Property
        ' can cancel always
        Public Function CanCancel(Parameter As Object) As Boolean
            Return True
        End Function

        ' binding of about command
        Private m_AboutCmd As ICommand = Nothing
        Public ReadOnly Property AboutCommand() As ICommand
            Get
                Return m_AboutCmd
            End Get
        End Property
        ' can about if licence manager exists
        Public Function CanAbout(Parameter As Object) As Boolean
            ' False only if the manager was never created.
            Return m_ObjLicenceManager IsNot Nothing
        End Function

        ' binding of email command
        Private m_EmailCmd As ICommand = Nothing
        Public ReadOnly Property EmailCommand() As ICommand
            Get
                Return m_EmailCmd
            End Get
        End Property
        ' can send message
        Public Function CanEmail(Parameter As Object) As Boolean
            Return True
        End Function
        ' copy le texte du corps du message dans le clipboard
        Private m_CopyMailMsgCommand As ICommand = Nothing
        Public ReadOnly Property CopyMailMsgCommand() As ICommand
            Get
                Return m_CopyMailMsgCommand
            End Get
        End Property
        ' can copy message
        Public Function CanCopyMailMsgCommand(Parameter As Object) As Boolean
            ' CBool(Nothing) is False, so without a parameter copying is allowed; a bound True
            ' disables it, and a parameter that cannot convert to Boolean throws.
            Return Not CBool(Parameter)
        End Function
        ' binding to send email command
        Private m_SendEmailCmd As ICommand = Nothing
        Public ReadOnly Property SendEmailCommand() As ICommand
            Get
                Return m_SendEmailCmd
            End Get
        End Property
        ' can send message
        Public Function CanSendEmail(Parameter As Object) As Boolean
            ' Both conditions come from the startup checks; And evaluates both sides, and the
            ' result disables sending when Outlook is absent even if UseSmtpMail is set.
            Return IsOutlookInstalled And AsInternetConnection
        End Function
        ' binding to send smtp email command
        Private m_SendSmtpEmailCmd As ICommand = Nothing
        Public ReadOnly Property SendSmtpEmailCommand() As ICommand
            Get
                Return m_SendSmtpEmailCmd
            End Get
        End Property
        ' can send message
        Public Function CanSendSmtpEmail(Parameter As Object) As Boolean
            ' Depends only on the internet check made at startup.
            Return AsInternetConnection
        End Function

#End Region

        Private m_ServerCmd As ICommand = Nothing
        ''' <summary>
        ''' binding of server command
        ''' </summary>
        Public ReadOnly Property ServerCommand() As ICommand
            Get
                Return m_ServerCmd
            End Get
        End Property
        ''' <summary>
        ''' can get informations from server if have internet connection
        ''' </summary>
        Public Function CanServer(Parameter As Object) As Boolean
            ' Uses the startup internet check; a connection that appears later does not enable
            ' this command.
            Return AsInternetConnection
        End Function

        ' Find File attachement
        Private m_FindMailFileAttachementCmd As ICommand = Nothing
        Public ReadOnly Property FindMailFileAttachementCommand() As ICommand
            Get
                Return m_FindMailFileAttachementCmd
            End Get
        End Property

        ''' <summary>
        ''' Always True, so the picker can be requested at any time; the action itself opens it only
        ''' for an empty path.
        ''' </summary>
        Public Function CanFindMailFileAttachement(Parameter As Object) As Boolean
            ' possibility to seach file attachement
            Return True
        End Function

        Private disposedValue As Boolean

        Private m_RefreshIdentCmd As ICommand = Nothing
        ''' <summary>
        ''' binding of refresh ident command
        ''' </summary>
        Public ReadOnly Property RefreshIdentCommand() As ICommand
            Get
                Return m_RefreshIdentCmd
            End Get
        End Property

        Public Function CanRefreshIdent(Parameter As Object) As Boolean
            Return True
        End Function

        Private m_ClearMessageCmd As ICommand = Nothing
        ''' <summary>
        ''' binding of clear message command
        ''' </summary>
        Public ReadOnly Property ClearMessageCommand() As ICommand
            Get
                Return m_ClearMessageCmd
            End Get
        End Property

        Public Function CanClearMessage(Parameter As Object) As Boolean
            Return True
        End Function

        Private m_IdentMouseDoubleClickCommand As ICommand = Nothing
        ''' <summary>
        ''' binding to ident double click command
        ''' </summary>
        Public ReadOnly Property IdentMouseDoubleClickCommand() As ICommand
            Get
                Return m_IdentMouseDoubleClickCommand
            End Get
        End Property

        Public Function CanIdentMouseDoubleClick(Parameter As Object) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Listens to this view model's own PropertyChanged; it reacts to JustLookRegistre only
        ''' after IsInitialized, so the constructor's settings never trigger a reload.
        ''' </summary>
        Private Sub ViewModel_PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles MyBase.PropertyChanged
            If IsInitialized Then
                Select Case e.PropertyName
                    Case "JustLookRegistre"
                        ' The manager reloads from the registry with the new flag, the view
                        ' rebinds to the manager's item, and Update recomputes status, title and
                        ' DataChanged.
                        m_ObjLicenceManager.DataFromRegistre(JustLookRegistre)
                        DataLicenceCurrent = ObjLicenceManager.DataLicence
                        Update()
                    ' Listed so this notification is recognised but deliberately does nothing.
                    Case "DataLicenceCurrent"
                End Select
            End If
        End Sub

        ''' <summary>
        ''' Events from the current licence item are sorted into three reactions: ErrorCount is
        ''' ignored, fields that affect validity call Update, and every other field only recomputes
        ''' DataChanged.
        ''' </summary>
        Private Sub DataLicenceCurrent_PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles m_DataLicenceCurrent.PropertyChanged
            If IsInitialized Then
                Select Case e.PropertyName
                    ' Ignored here; CanApply and CanClose read ErrorCount directly when the
                    ' commands are queried.
                    Case "ErrorCount"
                    Case "TypeLicence", "TypeCodeLicence", "DateEcheance"
                        Update()
                    ' A change in any of the five key parts can alter the manager's validity
                    ' result, so the full Update runs.
                    Case "Key_1", "Key_2", "Key_3", "Key_4", "Key_5"
                        Update()
                    ' Edits that cannot change licence status only refresh the Apply gate, using
                    ' the same rule as Update, including the forced True for License_None
                    ' provenance.
                    Case Else
                        ' verification if licence is changed
                        DataChanged = CopyPropertiesByName.EqualPropertiesByName(Of DataLicenceItem, DataLicenceItem)(DataLicenceCompare, DataLicenceCurrent) Or DataLicenceCurrent.TypeProvenance = TypeDataProvenance.License_None
                End Select
            End If
        End Sub
    End Class
End Namespace
