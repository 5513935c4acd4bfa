' Drives the catalogue form's lifecycle and holds its public state. Load runs one-time setup and
' leaves the load controls disabled. Shown applies dialog mode, clears filters, selects the
' current tariff, re-enables the controls and finally sets m_FormLoaded. Both handlers read
' m_FormLoaded, so setup steps run only until one Shown pass succeeds. Closing stores the window
' size and, for accepted closes, the tariff and grid column state, then calls DataModified.
Imports CalriBexTextEditor
Imports TelreNex.DsCatalogue
Imports System.Data.OleDb
Imports MelviBex
Imports TelreNex
Imports CalriBexInfragisticsShared

Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The string fields start empty rather than Nothing. The layout file name is joined to the
    ''' application folder, and AddDirSep supplies the separator between them.
    ''' </summary>
    Public Sub New()
        m_BaseName = String.Empty
        m_Tarif = String.Empty
        m_NoArticle = String.Empty
        m_CurNoArticle = String.Empty
        m_Désignation = String.Empty
        m_Libellé = String.Empty
        m_Unité = String.Empty
        DlgUnité = New CFDlgUnité()
        DlgDimension = New CFDlgDimension()
        DisplayLayoutFile = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath()) & "GridDlyCatTexte.xml"
        InitializeComponent()
    End Sub

    Private WithEvents ObjCatalogue As CFCatalogue
    Public Event DataUpdated As DataUpdatedEventHandler
    Public Event LoadCatalogue As LoadCatalogueEventHandler

    Public Property DataSet_Catalogue() As DsCatalogue
        Get
            Return Ds_Catalogue
        End Get
        Set(ByVal value As DsCatalogue)
            ' The setter stores nothing itself; it hands the dataset to LoadDatas, and the getter
            ' returns Ds_Catalogue.
            LoadDatas(value)
        End Set
    End Property

    Public Property ModeDialogue() As Boolean
        Get
            Return m_ModeDialogue
        End Get
        Set(ByVal value As Boolean)
            m_ModeDialogue = value
        End Set
    End Property

    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal value As String)
            m_Tarif = value
        End Set
    End Property

    Public Property NoArticle() As String
        Get
            Return m_NoArticle
        End Get
        Set(ByVal value As String)
            m_NoArticle = value
        End Set
    End Property

    Public Property Désignation() As String
        Get
            Return m_Désignation
        End Get
        Set(ByVal value As String)
            m_Désignation = value
        End Set
    End Property

    Public Property Libellé() As String
        Get
            Return m_Libellé
        End Get
        Set(ByVal value As String)
            m_Libellé = value
        End Set
    End Property

    Public Property Unité() As String
        Get
            Return m_Unité
        End Get
        Set(ByVal value As String)
            m_Unité = value
        End Set
    End Property

    Public Property FormShowMode() As frmShowMode
        Get
            Return m_FormShowMode
        End Get
        Set(ByVal value As frmShowMode)
            m_FormShowMode = value
        End Set
    End Property

#Region "Utilitaires"

    ''' <summary>
    ''' Everything is written under the LOCAL_MACHINE key SSCATALOGUE. GetRegValues reads back only
    ''' Height and Width, not Tarif.
    ''' </summary>
    Private Sub SetRegValues()

        CsRegistre.SetRegDWORD(RegRootKey.LOCAL_MACHINE, "SSCATALOGUE", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.LOCAL_MACHINE, "SSCATALOGUE", "Width", Me.Width, False)

        CsRegistre.SetRegSZ(RegRootKey.LOCAL_MACHINE, "SSCATALOGUE", "Tarif", m_Tarif, False)

        SaveGridsColumnsState()

    End Sub

    Private Sub GetRegValues()

        ' When a value is missing, the form's MinimumSize is used as the default.
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.LOCAL_MACHINE, "SSCATALOGUE", "Height", MinimumSize.Height, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.LOCAL_MACHINE, "SSCATALOGUE", "Width", MinimumSize.Width, False)

    End Sub

#End Region

#Region "Form.Events"

    Private Sub CFCatalogue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Once a Shown pass has succeeded, later Load events skip setup.
        If m_FormLoaded Then Exit Sub

        Try

            Me.Text = " Fichier Catalogue "

            CsGridRessources.SetResourceFrench()

            DeleteButton = BdnTarifToTexte.DeleteItem
            ' Both grids take the same location and size, so they occupy one area of the form.
            GridArticlePrix.Location = GridArticleTexte.Location
            GridArticlePrix.Size = GridArticleTexte.Size

            OptListe.CheckedIndex = 0
            SetOptListe()

            ' Events are switched off only while DataMember is cleared. They are back on before
            ' DataSource is assigned, so that assignment raises its events normally.
            CbTarif.EventManager.AllEventsEnabled = False
            CbTarif.DataMember = ""
            CbTarif.EventManager.AllEventsEnabled = True
            CbTarif.DataSource = Ds_Catalogue.TblListCatalogue

            ' The load controls stay disabled until Shown finishes its setup.
            EnableLoad(False)

            GetRegValues()

        Catch Ex As Exception
            MessageBox.Show("Erreur lors de l'ouverture de Gestion des Tarifs" & vbCrLf & _
                            Ex.Message, "CFCatalogue_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_FormLoadError = True
            StatusBar.Panels("Status").Text = "Erreur lors de l'ouverture de Gestion des Tarifs..."

        Finally
            ' The connection is closed whether setup succeeded or failed, but only if it exists
            ' and is open.
            If CnCatalogue IsNot Nothing AndAlso _
                CnCatalogue.State = ConnectionState.Open Then
                CnCatalogue.Close()
            End If
        End Try

    End Sub

    Private Sub CFCatalogue_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        StatusBar.Panels("Status").Text = ""

        Try

            ' Pending window messages are processed first, so the form is drawn before the longer
            ' work begins.
            Application.DoEvents()

            SetModeDialogue()

            ClearAllFilters()

            ' The grids are resized and the options group enabled only on the first successful
            ' show.
            If Not m_FormLoaded Then
                GridResize(GridArticleTexte)
                GridResize(GridArticlePrix)
                GrpOptions.Enabled = Not BdsTarifToSettings.IsBindingSuspended
            End If

            ' SetCurTarif runs before SetBdsTarif, which receives m_Tarif.
            SetCurTarif()
            SetBdsTarif(m_Tarif)

            ' A Position of -1 means the binding source has no current row, so the fields are
            ' disabled. Otherwise they are enabled only if ChpNoArticle is currently disabled.
            If BdsTarifToTexte.Position = -1 Then
                Chp_Enabled(False)
            Else
                If Not ChpNoArticle.Enabled Then Chp_Enabled(True)
            End If

            EnableLoad(True)

            StatusBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            StatusBar.Panels("Status").Text = ""
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0

            Me.Text = " Fichier Catalogue" & " > " & m_BaseName

            Application.DoEvents()

            ' These are the last steps. If anything earlier throws, m_FormLoaded stays False and
            ' the first-show steps run again on the next show.
            DataChanged = False
            m_FormLoaded = True

        Catch Ex As Exception
            MessageBox.Show("Erreur lors de du chargement des Catalogues de Tarifs" & vbCrLf & _
                            Ex.Message, "Affiche les Catalogues de Tarifs", MessageBoxButtons.OK, MessageBoxIcon.Error)
            EnableLoad(False)
            StatusBar.Panels("Status").Text = "Erreur lors du chargement des Catalogues de Tarifs..."

        End Try

    End Sub

    Private Sub CFCatalogue_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape cancels the edit only while a new record is pending; otherwise the key is ignored
        ' here.
        If e.KeyCode = Keys.Escape AndAlso NewRecord Then
            CancelEdit()
        End If

    End Sub

    Private Sub CFCatalogue_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The size is written on every close. The save branches below write it again through
        ' SetRegValues.
        CsRegistre.SetRegDWORD(RegRootKey.LOCAL_MACHINE, "SSCATALOGUE", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.LOCAL_MACHINE, "SSCATALOGUE", "Width", Me.Width, False)

        ' With CloseReason.None, saving happens only for DialogResult OK. With UserClosing, it
        ' happens for None or OK; for example, closing with the title-bar button leaves
        ' DialogResult at None and still saves. Every other close reason skips SetRegValues and
        ' DataModified.
        Select Case e.CloseReason
            Case CloseReason.None
                Select Case Me.DialogResult
                    Case DialogResult.OK
                        SetRegValues()
                        DataModified()
                    Case DialogResult.Cancel
                    Case DialogResult.Abort
                    Case DialogResult.Retry
                End Select
            Case CloseReason.UserClosing
                Select Case Me.DialogResult
                    Case DialogResult.None, DialogResult.OK
                        SetRegValues()
                        DataModified()
                End Select
        End Select
    End Sub

#End Region

End Class
