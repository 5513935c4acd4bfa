Option Compare Text

Imports System.Windows.Forms

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Windows

Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices

Imports System.Exception
Imports System.Reflection

Imports System.ComponentModel

Imports System.Type
Imports System.String
Imports System.Data.OleDb

Imports MelviBex.CsRegistre
Imports MelviBex.RegRootKey
Imports MelviBex.TypeAddin
Imports MelviBex.CsDlgFile

Imports TelreNex
Imports LorbeNia
Imports Selrevel.WPF.Licence.Manager
Imports MelviBex

<Assembly: ExtensionApplication(GetType(GarriVia.CsAcAppTools))>
Public Class CsAcAppTools
    Implements IExtensionApplication

    Public Shared AcLicenceManager As CsLicenceManager
    Public Shared m_TypeLicence As TypeLicence
    Public Shared ObjCadNormEuLayers As CsAcCadNormEu
    Public WithEvents LyIsolPane, LyIsolXrefPane As Autodesk.AutoCAD.Windows.Pane
    Public Shared m_LyIsolFlag, m_LyIsolXrefFlag As Boolean
    Friend Shared WithEvents ObjAcDatasServer As CsAcDatasOleDbServer
    Friend Shared AcDatasLoaded As Boolean

    Friend Shared CnData As OleDbConnection
    Friend Shared CnCatalogue As OleDbConnection

    Friend Shared DwgDataSetCadNorm As New DsAcCadNorm
    Public Shared ArrayAttribute As New ArrayList() ' Variable pour récupérer la liste des attribut
    Public Shared ReadOnly NotLayoutsNames() As String = {"Présentation1", "Présentation2", "A4"}

    Friend Shared ObjCadNormXrd As New CsAcCadNormXrd

    Public Sub Initialize() Implements IExtensionApplication.Initialize
        ' Initialize requires an active document. This line sits outside the Try, so the catch
        ' below can write to the same editor.
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Ed.WriteMessage(vbCrLf & "SSDwgCleanTools.NET for Autocad Copyright © 2002-2026 SELRILIN SA")
        Try
            Dim lcTypeLicence As TypeLicence = CsRegistre.GetXRegDWORD(RegRootKey.LocalMachine, "Licence\SELREVEL", "TypeLicence", 2)
            Dim lcShowNagScreen As Boolean = False
            Dim lcHaveLicenceReader As Boolean = True
            Dim lcIsLicenceReader As Boolean = False
            Dim lcHaveDemoKey As Boolean = False
            ' The licence manager is created before any document or database handler is
            ' attached.
            AcLicenceManager = New CsLicenceManager(TypeAddin.AcTools, lcTypeLicence, lcHaveLicenceReader, lcShowNagScreen, lcIsLicenceReader, lcHaveDemoKey)
            ' Instance methods are attached here, so the document manager keeps this instance
            ' referenced for the session. DocumentActivated is Shared and needs no instance.
            AddHandler AcApp.DocumentManager.DocumentCreated, AddressOf Me.DocumentCreated
            AddHandler AcApp.DocumentManager.DocumentToBeDestroyed, AddressOf Me.DocumentToBeDestroyed
            AddHandler AcApp.DocumentManager.DocumentDestroyed, AddressOf Me.DocumentDestroyed
            AddHandler AcApp.DocumentManager.DocumentActivated, AddressOf CsAcAppTools.DocumentActivated

            CsRegistre.SetXRegBOOL(RegRootKey.LocalMachine, "Licence\SELREVEL", "ShowEvalVersionMsg", True)

            ' Both flags must be read before InitLyIsolPane, which builds each pane's style
            ' and text from them.
            If CsRegistre.GetRegBOOL(RegRootKey.LocalMachine, "SSLAYERISOL", "LyIsolXrefFlag", True) Then m_LyIsolXrefFlag = True Else m_LyIsolXrefFlag = False
            If CsRegistre.GetRegBOOL(RegRootKey.LocalMachine, "SSLAYERISOL", "LyIsolFlag", False) Then m_LyIsolFlag = True Else m_LyIsolFlag = False

            m_TypeLicence = GetTypeLicence()

            InitLyIsolPane()
            CsXrdVariable.CtrlGoodVars(True)

            ' AcDatasLoaded is False only when InitDbDatas caught an AutoCAD runtime
            ' exception. An invalid database still yields True.
            AcDatasLoaded = InitDbDatas()

            ' Only the document open at load is wired here. Documents opened later get the
            ' same handlers through DocumentCreated.
            AddAppEvents(AcApp.DocumentManager.MdiActiveDocument)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "SSDwgCleanTools Initialize Modul *Error*")
            MessageBox.Show("Erreur lors de l'initialisation du module SSDwgCleanTools.NET" & vbCrLf & ex.Message, "Initalise le module SSDwgCleanTools.NET", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate

    End Sub

    ''' <summary>
    ''' Created on first access with PrfType.Neutre, then the same instance is returned on every
    ''' later call.
    ''' </summary>
    Public Shared ReadOnly Property CadNormEU As CsAcCadNormEu
        Get
            If ObjCadNormEuLayers Is Nothing Then ObjCadNormEuLayers = New CsAcCadNormEu(PrfType.Neutre)
            Return ObjCadNormEuLayers
        End Get
    End Property

    Public Shared Function InitDbDatas() As Boolean
        Dim blnSuccess As Boolean
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Try
            Ed.WriteMessage(vbCrLf & "Chargement des datas...")
            ' The shared server is fetched once. FillAllDatas runs only for a valid database
            ' not yet loaded, so repeated calls do not reload it.
            If ObjAcDatasServer Is Nothing Then ObjAcDatasServer = CsAcDatasOleDbServer.SharedAcDatasServer
            If ObjAcDatasServer.DataBaseIsValid And Not ObjAcDatasServer.DatasLoaded Then ObjAcDatasServer.FillAllDatas(True)
            blnSuccess = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas !." & vbCrLf & ex.Message, "InitDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return blnSuccess
        End Try
        Return blnSuccess
    End Function

    ''' <summary>
    ''' Rebuilds DwgDataSetCadNorm for the active drawing. If the drawing holds no CadNorm data,
    ''' it is written, stamped with the server's database version, and the layers are synced.
    ''' Otherwise the stored data is merged in.
    ''' </summary>
    Public Shared Function LoadDwgDatasCadNorm(ShowMessage As Boolean) As Boolean
        Dim blnSuccess As Boolean
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim acDwg As Document = AcApp.DocumentManager.MdiActiveDocument
        Try
            With ObjCadNormXrd
                ' The dataset is cleared first, so it never keeps rows from the previously
                ' active drawing.
                DwgDataSetCadNorm.Clear()
                If Not .AsXrdCadNorm() Then
                    If ShowMessage Then
                        Ed.WriteMessage(vbCrLf & "Initialise les Datas de CadNorm..." & vbCrLf)
                        Ed.UpdateScreen()
                    End If
                    ' Relies on ObjAcDatasServer having been assigned by InitDbDatas; without it the load stops and reports failure.
                    If CsAcAppTools.ObjAcDatasServer Is Nothing Then Exit Try
                    .VersionDataBase = CsAcAppTools.ObjAcDatasServer.VersionDataBase
                    .WriteXrdCadNorm(DwgDataSetCadNorm)
                    If ShowMessage Then
                        Ed.WriteMessage(vbCrLf & "Synchronise les Calques de CadNorm..." & vbCrLf)
                        Ed.UpdateScreen()
                    End If
                    CsAcCadNormes.SyncDbLayersCadNorm()
                Else
                    If ShowMessage Then
                        Ed.WriteMessage(vbCrLf & "Lecture des Datas de CadNorm..." & vbCrLf)
                        Ed.UpdateScreen()
                    End If
                    DwgDataSetCadNorm.Merge(ObjCadNormXrd.ReadXrdCadNorm())
                End If
                ' All rows are marked unchanged, so only edits made after loading count as
                ' pending changes.
                DwgDataSetCadNorm.AcceptChanges()
            End With
            blnSuccess = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas de CadNorm !." & vbCrLf & ex.Message, "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' After a caught exception both messages appear: first the one with the exception
        ' text, then this generic one.
        If Not blnSuccess Then
            Ed.WriteMessage(vbCrLf & "InitDatasCadNorm Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas de CadNorm!.", "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return blnSuccess
    End Function

    Private Sub InitLyIsolPane()
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim ObjStatusBarPs As PaneCollection = AcApp.StatusBar.Panes
            Dim ObjStatusBarP As Pane
            For Each ObjStatusBarP In ObjStatusBarPs
            Next
            Dim fPane As Integer, fI As Boolean
            ' Every pane is checked, so if several read "SC" the last match decides the
            ' position. Option Compare Text makes this comparison case-insensitive.
            For i As Integer = 0 To ObjStatusBarPs.Count - 1
                If ObjStatusBarPs(i).Text = "SC" Then
                    fPane = i + 1
                    fI = True
                End If
            Next
            LyIsolPane = New Pane()
            With LyIsolPane
                ' Normal style with a leading asterisk means the flag is on. PopOut without
                ' the asterisk means off. The mouse handlers read Style to find the current
                ' state, so style and flag must stay in step.
                .Style = IIf(m_LyIsolFlag, PaneStyles.Normal, PaneStyles.PopOut)
                .Text = IIf(m_LyIsolFlag, " *LY ", " LY ").ToString
                .ToolTipText = "Isole le groupe de calque(s) / *Cache le groupe de calque(s)"
            End With
            LyIsolXrefPane = New Pane()
            With LyIsolXrefPane
                .Style = IIf(m_LyIsolXrefFlag, PaneStyles.Normal, PaneStyles.PopOut)
                .Text = IIf(m_LyIsolXrefFlag, " *XREF_LY ", " XREF_LY ").ToString
                .ToolTipText = "Exclure les références externes dans l'isolation de Calques"
            End With
            ' Example: if "SC" is at index 4, LY goes to 5 and XREF_LY to 6, right after it.
            ' Without an "SC" pane both are appended at the end, in the same order.
            If fI Then
                AcApp.StatusBar.Panes.Insert(fPane, LyIsolPane)
                AcApp.StatusBar.Panes.Insert(fPane + 1, LyIsolXrefPane)
            Else
                AcApp.StatusBar.Panes.Add(LyIsolPane)
                AcApp.StatusBar.Panes.Add(LyIsolXrefPane)
            End If

            AcApp.StatusBar.Update()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Error InitLyIsolPane*")
        End Try
    End Sub

    Private Sub LyIsolPane_MouseDown(sender As Object, e As Autodesk.AutoCAD.Windows.StatusBarMouseDownEventArgs) Handles LyIsolPane.MouseDown
        Dim acP As Pane = sender
        ' The state comes from the pane's Style, not from m_LyIsolFlag. A pane in any other
        ' style keeps the flag as it was, and that value is still written to the registry.
        If acP.Style = PaneStyles.PopOut Then
            acP.Style = PaneStyles.Normal : acP.Text = " *LY " : m_LyIsolFlag = True
        ElseIf acP.Style = PaneStyles.Normal Then
            acP.Style = PaneStyles.PopOut : acP.Text = " LY " : m_LyIsolFlag = False
        End If
        CsRegistre.SetRegBOOL(RegRootKey.LocalMachine, "SSLAYERISOL", "LyIsolFlag", m_LyIsolFlag, False)
    End Sub

    Private Sub LyIsolXrefPane_MouseDown(sender As Object, e As Autodesk.AutoCAD.Windows.StatusBarMouseDownEventArgs) Handles LyIsolXrefPane.MouseDown
        Dim acP As Pane = sender
        ' Same toggle rule as the LY pane, applied to the xref flag.
        If acP.Style = PaneStyles.PopOut Then
            acP.Style = PaneStyles.Normal : acP.Text = " *XREF_LY " : m_LyIsolXrefFlag = True
        ElseIf acP.Style = PaneStyles.Normal Then
            acP.Style = PaneStyles.PopOut : acP.Text = " XREF_LY " : m_LyIsolXrefFlag = False
        End If
        CsRegistre.SetRegBOOL(RegRootKey.LocalMachine, "SSLAYERISOL", "LyIsolXrefFlag", m_LyIsolXrefFlag, False)
    End Sub

#Region "EVENEMENTS"
    ''' <summary>
    ''' Progress text from the data server is echoed to the active document's command line.
    ''' </summary>
    Private Shared Sub ObjAcDatasServer_DataLoad(sender As Object, MsgLoading As String) Handles ObjAcDatasServer.DataLoad
        AcApp.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & MsgLoading)
    End Sub

    Private Sub AddAppEvents(doc As Document)
        'Application events...
        If doc Is Nothing Then doc = AcApp.DocumentManager.MdiActiveDocument
        Dim wb As Database = doc.Database
        ' The handlers go to the database of the given document, and the command handlers to
        ' that document.
        AddHandler wb.ObjectAppended, New Autodesk.AutoCAD.DatabaseServices.ObjectEventHandler(AddressOf Me.ObjectAppended)
        AddHandler wb.ObjectOpenedForModify, New Autodesk.AutoCAD.DatabaseServices.ObjectEventHandler(AddressOf Me.ObjOpenedForMod)
        AddHandler wb.ObjectModified, New Autodesk.AutoCAD.DatabaseServices.ObjectEventHandler(AddressOf Me.ObjModified)
        'Command events...
        AddHandler doc.CommandWillStart, New Autodesk.AutoCAD.ApplicationServices.CommandEventHandler(AddressOf Me.CmdWillStart)
        AddHandler doc.CommandEnded, New Autodesk.AutoCAD.ApplicationServices.CommandEventHandler(AddressOf Me.CmdEnded)
        AddHandler doc.CommandCancelled, New Autodesk.AutoCAD.ApplicationServices.CommandEventHandler(AddressOf Me.CmdCancelled)
        AddHandler doc.UnknownCommand, New Autodesk.AutoCAD.ApplicationServices.UnknownCommandEventHandler(AddressOf Me.CmdUnknownCommand)
        AddHandler doc.LispWillStart, New Autodesk.AutoCAD.ApplicationServices.LispWillStartEventHandler(AddressOf Me.CmdLispWillStart)
        AddHandler doc.LispEnded, New EventHandler(AddressOf Me.CmdLispEnded)
        AddHandler doc.LispCancelled, New EventHandler(AddressOf Me.CmdLispCancelled)
    End Sub

    Private Sub ObjectAppended(o As Object, e As Autodesk.AutoCAD.DatabaseServices.ObjectEventArgs)
    End Sub
    Sub ObjOpenedForMod(ByVal o As Object, ByVal e As Autodesk.AutoCAD.DatabaseServices.ObjectEventArgs)
    End Sub
    Public Sub ObjModified(sender As Object, e As Autodesk.AutoCAD.DatabaseServices.ObjectEventArgs)
    End Sub
#End Region

#Region "GetDocumentsActivated"
    ''' <summary>
    ''' Each new document gets its own command handlers, and CtrlGoodVars runs again for it.
    ''' </summary>
    Private Sub DocumentCreated(sender As Object, e As Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventArgs)
        AddAppEvents(e.Document)
        CsXrdVariable.CtrlGoodVars(True)
    End Sub
    Private Sub DocumentToBeDestroyed(sender As Object, e As Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventArgs)
    End Sub
    Private Sub DocumentDestroyed(sender As Object, e As Autodesk.AutoCAD.ApplicationServices.DocumentDestroyedEventArgs)
    End Sub

    ''' <summary>
    ''' Runs on every activation, including a switch back to a drawing already open, so the
    ''' CadNorm dataset is rebuilt each time. The check skips the case where no document is
    ''' active.
    ''' </summary>
    Public Shared Sub DocumentActivated(sender As Object, e As Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventArgs)
        If AcApp.DocumentManager.MdiActiveDocument IsNot Nothing Then
            Dim blnLoadDwgDatas As Boolean = LoadDwgDatasCadNorm(True)
        End If
    End Sub

#End Region
#Region "COMMANDES"

    Public Sub CmdWillStart(ByVal o As Object, ByVal e As Autodesk.AutoCAD.ApplicationServices.CommandEventArgs)
    End Sub
    Public Sub CmdEnded(ByVal o As Object, ByVal e As Autodesk.AutoCAD.ApplicationServices.CommandEventArgs)
    End Sub
    Public Sub CmdCancelled(ByVal o As Object, ByVal e As Autodesk.AutoCAD.ApplicationServices.CommandEventArgs)
    End Sub
    Public Sub CmdUnknownCommand(ByVal o As Object, ByVal e As Autodesk.AutoCAD.ApplicationServices.UnknownCommandEventArgs)
    End Sub
    Public Sub CmdLispWillStart(ByVal o As Object, ByVal e As Autodesk.AutoCAD.ApplicationServices.LispWillStartEventArgs)
    End Sub
    Public Sub CmdLispEnded(ByVal o As Object, ByVal e As EventArgs)
    End Sub
    Public Sub CmdLispCancelled(ByVal o As Object, ByVal e As EventArgs)
    End Sub

#End Region

End Class
