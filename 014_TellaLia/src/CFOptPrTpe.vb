' Options form for "Options Préfabrication Pe". On first show it loads settings from the
' current-user registry section SSPRFPE into its check boxes and text fields, and it edits three
' bound lists (GridTpe, GridManchons, GridUnions) held in its own dataset Ds_AcDatas. A caller
' fills that dataset through DataSet_Datas, which merges rows in, and edits go back out only
' through the DataUpdated event that UpdateDatas raises with the changed rows. Binding and list
' events set DataChanged, which drives BtnAppliquer and the save prompt on close; after a
' successful OK or Apply the flag is clear, so closing does not prompt. Option Compare Text makes
' the = string tests here, such as button names and empty-cell checks, case-insensitive.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


Public Class CFOptPrTpe

#Region "Declaration des variables et des propriétés privées"

    ''' <summary>
    ''' Set only at the end of a successful Form_Shown; Form_Load reads it to skip its setup once
    ''' the instance has been initialised.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    ''' <summary>
    ''' Only stored and returned through FormShowMode; nothing shown in this class reads it for its
    ''' own behaviour.
    ''' </summary>
    Private m_FormShowMode As MelviBex.frmShowMode
    ''' <summary>
    ''' Support root and library root, read in Form_Shown before GetRegValues, which uses them as
    ''' the two bases for resolving the Manchon and Union folders.
    ''' </summary>
    Private m_SupportPath As String
    Private m_DirBiblio As String
    ''' <summary>
    ''' Resolved folders written by GetRegValues and shown in ChpDirManchon and ChpDirUnion; the
    ''' values saved back to the registry come from those fields' text, not from these fields.
    ''' </summary>
    Private m_DirManchon As String
    Private m_DirUnion As String
    ''' <summary>
    ''' Registry section under HKEY_CURRENT_USER for this form; it holds the same text as the
    ''' literal "SSPRFPE" used further down, so both spellings address one section.
    ''' </summary>
    Private m_CurNetRegSection As String = "SSPRFPE"
    ''' <summary>
    ''' Application folder, used as the base when the label file name is converted to and from its
    ''' ".." prefixed form, and as the fallback start folder of the label file dialog.
    ''' </summary>
    Private m_AppPath As String
    Private m_BiblioPath As String
    ''' <summary>
    ''' Start folder for the label file dialog; defaults to the support root, follows the folder of
    ''' each file picked, and is kept only in memory because SetRegValues does not write it.
    ''' </summary>
    Private m_DefPathSymbole As String
    ''' <summary>
    ''' Label drawing name, normally kept in prefixed form such as "..\SSEtiEuPe.dwg"; the initial
    ''' value is replaced by GetRegValues when the form is shown.
    ''' </summary>
    Private m_EtiquetteName As String = "SSEtiquette.dwg"
    ''' <summary>
    ''' Prefix token standing for a base folder in stored paths; it is given to both folder fields,
    ''' to Path.Combine in GetRegValues and to every CsFileFolder conversion call.
    ''' </summary>
    Private Const FD_PREFIXNAME As String = ".."

    Private m_DataLoaded As Boolean
    Private m_DataUpdated As Boolean
    ''' <summary>
    ''' Unsaved-edit flag behind the DataChanged property; set by binding and list events, cleared
    ''' at the end of Form_Shown, after a successful UpdateDatas or after a Yes in DataModified.
    ''' </summary>
    Private m_DataChanged As Boolean
    Private m_CnDatas As OleDb.OleDbConnection

    ''' <summary>Evénement sur Mise à jour de la base de données</summary>
    Public Event DataUpdated(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)

#End Region

#Region "Private"

    ''' <summary>Evénement sur Fermeture Form Options EU</summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim dr As DialogResult

        ' Only two close paths can save: a programmatic close (CloseReason.None) with DialogResult
        ' OK, and a user close with DialogResult None or OK. Every other reason, such as shutdown,
        ' MDI parent or owner closing, closes without prompting, and pending edits are not passed
        ' on through DataUpdated.
        Select Case e.CloseReason
            Case CloseReason.None
                Select Case DialogResult
                    Case System.Windows.Forms.DialogResult.None

                    Case System.Windows.Forms.DialogResult.OK
                        Me.DataModified()

                    Case System.Windows.Forms.DialogResult.Cancel

                    Case System.Windows.Forms.DialogResult.Abort

                    Case System.Windows.Forms.DialogResult.Retry

                    Case Else

                End Select

            Case CloseReason.WindowsShutDown

            Case CloseReason.MdiFormClosing

            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.FormOwnerClosing

            Case CloseReason.UserClosing
                ' The numeric cases are DialogResult.None (0) and OK (1), so closing with the
                ' window's close box before any result is set still asks whether to save; Cancel
                ' (2) and the other results close silently.
                Select Case Me.DialogResult
                    Case 0, 1
                        Me.DataModified()
                End Select

        End Select

    End Sub

    ''' <summary>Evénement sur Chargement Form Options EU</summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Prevents rerunning setup on an instance whose Form_Shown has finished; the first Load
        ' always runs the block below because m_FormLoaded starts False.
        If m_FormLoaded Then
            Exit Sub
        End If

        Me.Text = "  Options Préfabrication Pe"
        SSAwInfragisticsShared.CsGridRessources.SetResourceFrench()

        ' Both folder fields get the ".." token and the library root as the folder it stands for;
        ' BtnDirClick assigns the same pair again before each browse.
        Me.ChpDirManchon.PrefixFolderName = FD_PREFIXNAME
        Me.ChpDirUnion.PrefixFolderName = FD_PREFIXNAME
        Me.ChpDirManchon.PrefixFolder = MelviBex.CsFileFolder.GetBiblioPath
        Me.ChpDirUnion.PrefixFolder = MelviBex.CsFileFolder.GetBiblioPath

    End Sub

    ''' <summary>Evénement Lors de l'affichage de la Form Options EU</summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim FormLoaded As Boolean = False
        Try

            ' Lets pending window messages, such as painting, run before the registry and folder
            ' reads below.
            Application.DoEvents()

            FormLoaded = m_FormLoaded

            ' These three paths must be set before GetRegValues, which resolves the Manchon and
            ' Union folders against m_DirBiblio first and m_SupportPath second.
            m_SupportPath = MelviBex.CsFileFolder.GetRacineSupportFolderPath
            m_DirBiblio = MelviBex.CsFileFolder.GetBiblioPath
            m_AppPath = MelviBex.CsFileFolder.GetAppPath
            Me.GetRegValues()

            Application.DoEvents()

            ' Resets the edit flag, and through the property disables BtnAppliquer, so values just
            ' placed in the controls are not counted as user edits; only then is the instance
            ' marked as initialised.
            Me.DataChanged = False
            m_FormLoaded = True

        Catch Ex As Exception

            ' On any failure the message is shown and m_FormLoaded stays False; the form stays
            ' open with whatever values were set before the error.
            MessageBox.Show("Erreur lors de l'initialisation des Options EU !." & ControlChars.NewLine & _
                            Ex.Message, "Initialise les options EU", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

        End Try

    End Sub

#End Region

#Region "Properties"


    Public Property EtiquetteFileName() As String
        Get
            ' Returns the stored label name expanded with m_AppPath as the folder for the ".."
            ' token; m_AppPath is filled in Form_Shown, so a read before the form is shown uses an
            ' unset base.
            Return MelviBex.CsFileFolder.SubsPrefixToFile(m_EtiquetteName, m_AppPath, FD_PREFIXNAME)
        End Get

        Set(ByVal Value As String)
            ' Stores the incoming path in prefixed form relative to m_AppPath, the same conversion
            ' BtnFileDialogue applies; ChpEtiquette is not updated here.
            m_EtiquetteName = MelviBex.CsFileFolder.SubsFileToPrefix(Value, m_AppPath, FD_PREFIXNAME)
        End Set
    End Property

    Public Property FormShowMode() As MelviBex.frmShowMode
        Get
            Return m_FormShowMode

        End Get
        Set(ByVal Value As MelviBex.frmShowMode)
            m_FormShowMode = Value
        End Set
    End Property

    Public Property DataSet_Datas() As TelreNex.DsAcDatas
        Get
            ' Returns the form's own dataset, including grid edits that UpdateDatas has not yet
            ' accepted.
            Return Ds_AcDatas
        End Get
        Set(ByVal Value As TelreNex.DsAcDatas)
            ' The caller's dataset is not kept: LoadDatas clears Ds_AcDatas and merges the rows
            ' in, so grid edits change only the form's copy and reach the caller through
            ' DataUpdated.
            LoadDatas(Value)
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>Set des Valeurs du registre </summary>
    Private Sub SetRegValues()
        ' Mirrors GetRegValues key by key: check boxes become BOOL values and text fields are
        ' stored as raw strings without validation, so whatever ChpSoudure, ChpEchEtiq or
        ' ChpNoTroncon hold is read back verbatim next time.
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptNoTroncon", Me.OptNoTroncon.Checked, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptPTS", Me.OptPTS.Checked, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptPente", Me.OptPente.Checked, False)

        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "SoudurePe", Me.ChpSoudure.Text, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "EchelleEti", Me.ChpEchEtiq.Text, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "NoTroncon", Me.ChpNoTroncon.Text, False)

        Dim Pente As String = Me.ChpPente.Text.Replace("%", "").Trim
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "Pente", Pente, False)
        ' The same stripped text is both stored and converted, e.g. "2.00 %" is stored as "2.00"
        ' and DefTpePente becomes 2. Text that is not a number in the current culture leaves
        ' DefTpePente as it was.
        If IsNumeric(Pente) Then CsAppEuPe.DefTpePente = CDbl(Pente)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "DistanceCote", Me.ChpDistanceCote.Text, False)
        ' The check box is stored as the integer value of PrTpeWiewCote rather than as a BOOL,
        ' which is the form GetRegValues expects when it casts the DWORD back to the enum.
        If Me.OptViewCote.Checked Then
            MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptViewCote", CType(PrTpeWiewCote.COT_Z, Int32), False)
        Else
            MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptViewCote", CType(PrTpeWiewCote.NO_COT_Z, Int32), False)
        End If

        ' From here the literal "SSPRFPE" is used, the same section as m_CurNetRegSection.
        ' m_EtiquetteName is written in whatever form it holds: prefixed after the file button, or
        ' raw text after ChpEtiquette_Validated.
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "ManchonDir", Me.ChpDirManchon.Text, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "UnionDir", Me.ChpDirUnion.Text, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "EtiquetteName", m_EtiquetteName, False)

        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "OptInsertEti", OptInsertEti.Checked, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "OptPointEti", OptPointEti.Checked, False)

    End Sub

    ''' <summary>Get des Valeurs du registre </summary>
    Private Sub GetRegValues()
        Dim ChpVal As String
        Dim DefaulValue As String
        Dim LocalFolder As String
        Dim RegFolder As String

        ' Defaults apply when a key is absent: OptPTS on, the two other options off, texts "5",
        ' "3", "1" and "2", distance "5", and the view option NO_COT_Z.
        Me.OptPTS.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptPTS", True)
        Me.OptNoTroncon.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptNoTroncon", False)
        Me.OptPente.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptPente", False)

        Me.ChpSoudure.Text = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "SoudurePe", "5", False)
        Me.ChpEchEtiq.Text = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "EchelleEti", "3", False)
        Me.ChpNoTroncon.Text = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "NoTroncon", "1", False)
        Me.ChpPente.Text = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "Pente", "2", False)
        ' Overwritten by the later EtiquetteName read, which uses the same section and default, so
        ' only that second read decides the label name.
        m_EtiquetteName = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "EtiquetteName", "SSEtiEuPe.dwg", False)
        Me.ChpDistanceCote.Text = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "DistanceCote", "5", False)
        ' A stored number matching neither COT_Z nor NO_COT_Z falls through the Select and leaves
        ' OptViewCote.Checked unchanged.
        Dim ViewCote As PrTpeWiewCote = CType(MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.Hkey_Current_User, m_CurNetRegSection, "OptViewCote", CInt(PrTpeWiewCote.NO_COT_Z), False), PrTpeWiewCote)
        Select Case ViewCote
            Case PrTpeWiewCote.COT_Z
                Me.OptViewCote.Checked = True
            Case PrTpeWiewCote.NO_COT_Z
                Me.OptViewCote.Checked = False
        End Select
        ' Relative default shared by the Manchon and Union folders when their keys are absent; the
        ' leading ".." is the FD_PREFIXNAME token.
        DefaulValue = "..\Sanitaire\Geberit Pe\"
        ChpVal = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "ManchonDir", DefaulValue, False)
        ' Resolution tries the library root first; if no folder exists there, the same stored
        ' value is resolved against the support root, and that second result is shown even when it
        ' does not exist either.
        m_DirManchon = MelviBex.CsFileFolder.SubsPrefixToPath(ChpVal, m_DirBiblio, FD_PREFIXNAME)
        If Not System.IO.Directory.Exists(m_DirManchon) Then
            m_DirManchon = MelviBex.CsFileFolder.SubsPrefixToPath(ChpVal, m_SupportPath, FD_PREFIXNAME)
        End If
        Me.ChpDirManchon.Text = m_DirManchon

        ' Same two-step resolution as for the Manchon folder, with the same default.
        ChpVal = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "UnionDir", DefaulValue, False)
        m_DirUnion = MelviBex.CsFileFolder.SubsPrefixToPath(ChpVal, m_DirBiblio, FD_PREFIXNAME)
        If Not System.IO.Directory.Exists(m_DirUnion) Then
            m_DirUnion = MelviBex.CsFileFolder.SubsPrefixToPath(ChpVal, m_SupportPath, FD_PREFIXNAME)
        End If
        Me.ChpDirUnion.Text = m_DirUnion

        Me.OptInsertEti.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "OptInsertEti", True)
        Me.OptPointEti.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "OptPointEti", False)
        m_EtiquetteName = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "EtiquetteName", "SSEtiEuPe.dwg", False)
        ' Normalises the name to prefixed form. Example: a stored "SSEtiEuPe.dwg" does not start
        ' with "..", so Path.Combine gives "..\SSEtiEuPe.dwg", which is shown and kept. An
        ' absolute name such as "C:\x.dwg" comes back unchanged, because a rooted second argument
        ' replaces the first in Path.Combine.
        If m_EtiquetteName.StartsWith(FD_PREFIXNAME) Then
            Me.ChpEtiquette.Text = m_EtiquetteName
        Else
            m_EtiquetteName = System.IO.Path.Combine(FD_PREFIXNAME, m_EtiquetteName)
            Me.ChpEtiquette.Text = m_EtiquetteName
        End If
        ' Default is the support root; BtnFileDialogue falls back to m_AppPath when this folder
        ' does not exist.
        m_DefPathSymbole = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.Hkey_Current_User, "SSPRFPE", "DefPathSymbole", MelviBex.CsFileFolder.GetRacineSupportFolderPath, False)
    End Sub

    ''' <summary>Détecte une sortie OK ou Application avec modif des Datas </summary>
    Private Sub DataModified()
        ' No prompt when nothing has changed, which is the case after a successful OK or Apply
        ' because UpdateDatas clears the flag.
        If Not Me.DataChanged Then
            Exit Sub
        End If

        Dim Result As DialogResult
        ' Yes is the default button; answering No leaves DataChanged set, and the form still
        ' closes because Form_Closing never cancels.
        Result = MessageBox.Show("Des Modifications ont été apportées aux Listes des Options EU !." & ControlChars.NewLine & _
                                 "Voulez-vous les sauvegardées ?.", "Options EU", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        Select Case Result
            Case System.Windows.Forms.DialogResult.Yes
                ' The flag is cleared here whatever UpdateDatas returns; UpdateDatas itself clears
                ' it only on success.
                Me.UpdateDatas()
                Me.DataChanged = False
        End Select
    End Sub

    ''' <summary> Get ou set si les datas sont modifier </summary>
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            ' Every change of the flag is mirrored in BtnAppliquer, which is enabled only while
            ' edits are pending; the comparison avoids reassigning Enabled when it already
            ' matches.
            m_DataChanged = Value

            If Me.BtnAppliquer.Enabled <> m_DataChanged Then
                Me.BtnAppliquer.Enabled = m_DataChanged
            End If
        End Set
    End Property


    ''' <summary>Evénement DataSource vers Controles </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsPrpTpe.BindingComplete, BdsPrpManchons.BindingComplete, BdsPrpUnions.BindingComplete

        ' Only a successful write from a control into the data source counts as an edit, and only
        ' when the control's BindingContext is not read-only; transfers from source to control
        ' never set the flag.
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate Then
            If e.BindingCompleteState = BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly Then
                Me.DataChanged = True
            End If
        End If

        ' Any unsuccessful binding, in either direction, shows the error text, whether or not the
        ' flag was set.
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("PartNumberBinding: " & e.ErrorText)
        End If

    End Sub

    ''' <summary>Evénement change Datas BindingSource </summary>
    Private Sub Bds_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsPrpTpe.ListChanged, BdsPrpManchons.ListChanged, BdsPrpUnions.ListChanged
        Dim BindingS As BindingSource = CType(sender, BindingSource)

        ' Additions, edits, deletions and moves in any of the three lists set the flag; other
        ' change types, such as Reset, do not.
        Select Case e.ListChangedType
            Case System.ComponentModel.ListChangedType.ItemAdded
                Me.DataChanged = True

            Case System.ComponentModel.ListChangedType.ItemChanged
                Me.DataChanged = True

            Case System.ComponentModel.ListChangedType.ItemDeleted
                Me.DataChanged = True

            Case System.ComponentModel.ListChangedType.ItemMoved
                Me.DataChanged = True

        End Select

        Select Case BindingS.DataMember
            Case "BdsElevation"
        End Select
        ' Captions are refreshed for all three grids whichever source raised the event, using each
        ' grid's current row count; with three union rows the caption reads "Unions PE (3)".
        Me.GridManchons.Text = "Manchons électriques PE (" & Me.GridManchons.Rows.Count.ToString & ")"
        Me.GridUnions.Text = "Unions PE (" & Me.GridUnions.Rows.Count.ToString & ")"
        Me.GridTpe.Text = "Liste des diamètres PE (" & Me.GridTpe.Rows.Count.ToString & ")"
    End Sub


    ''' <summary>Evénement Clique Boutons </summary>
    Private Sub BtnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnAppliquer.Click, BtnOk.Click
        Dim Action As String
        ' The action is chosen by the sender's Name, compared case-insensitively because of Option
        ' Compare Text.
        Action = CType(sender, Infragistics.Win.Misc.UltraButton).Name

        Select Case Action
            Case "BtnAnnuler"
            Case "BtnOk"
                ' OK and Apply run the same four steps in this order: SetPtsBlock, the registry
                ' write, the dataset update, and clearing CsAppEuPe.DatasPrTpe.
                Me.SetPtsBlock()
                Me.SetRegValues()
                Me.UpdateDatas()
                ' Sets the shared CsAppEuPe.DatasPrTpe to Nothing after every save attempt,
                ' whether or not UpdateDatas succeeded.
                CsAppEuPe.DatasPrTpe = Nothing
                Exit Sub
            Case "BtnAppliquer"
                Me.SetPtsBlock()
                Me.SetRegValues()
                Me.UpdateDatas()
                CsAppEuPe.DatasPrTpe = Nothing
        End Select

    End Sub

    ''' <summary>Evénement Clique Boutons de recherche de dossier </summary>
    Private Sub BtnDirClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDirManchon.Click, BtnDirUnion.Click


        Dim B As Infragistics.Win.Misc.UltraButton
        Dim DefaultPath As String
        Dim UserCancel As Boolean
        Dim NewFolder As String

        B = CType(sender, Infragistics.Win.Misc.UltraButton)
        ' The library root is both the browser's start folder and, in the field matching the
        ' button, the folder the ".." token stands for.
        DefaultPath = MelviBex.CsFileFolder.GetBiblioPath

        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnDirUnion"
                Me.ChpDirUnion.Select()
                Me.ChpDirUnion.PrefixFolder = DefaultPath
                Me.ChpDirUnion.PrefixFolderName = FD_PREFIXNAME
            Case "BtnDirManchon"
                Me.ChpDirManchon.Select()
                Me.ChpDirManchon.PrefixFolder = DefaultPath
                Me.ChpDirManchon.PrefixFolderName = FD_PREFIXNAME
        End Select


        ' UserCancel starts as False; the field is written only when it is still False after
        ' FindPath returns, otherwise the previous text stays.
        NewFolder = MelviBex.CsFileFolder.FindPath(UserCancel, "Recherche un dossier", DefaultPath)
        If Not UserCancel Then
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "BtnDirUnion"
                    Me.ChpDirUnion.Text = NewFolder
                Case "BtnDirManchon"
                    Me.ChpDirManchon.Text = NewFolder
            End Select
        End If

    End Sub

    ''' <summary>Evénement Error on Validate sur les Dossier / Manchon Union </summary>
    Private Sub Dossier_ErrorOnValidate(ByVal sender As System.Object, _
                                        ByVal ErrorType As GaldaNex.TextBoxPlus.ErrorType, _
                                        ByVal ErrorValue As String, _
                                        ByRef SkipError As Boolean) Handles ChpDirManchon.ErrorOnValidate

        Dim Dossier As GaldaNex.TextBoxPlus
        ' Each error kind reported by the field gets its own message; only the missing-folder case
        ' offers a choice.
        Select Case ErrorType
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_DATE
                MessageBox.Show("Cette valeur doit être une Date !.", "Erreur de Saisie", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_NUM
                MessageBox.Show("Cette valeur doit être Numérique !.", "Erreur de Saisie", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_NUM_DECIMAL
                MessageBox.Show("Cette valeur doit être Numérique !.", "Erreur de Saisie", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_NUM_INT
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_VIDE
                MessageBox.Show("Valeur Vide interdite !.", "Erreur de Saisie", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_FILE_EXIST
                MessageBox.Show("Fichier n'existe pas !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_FOLDER_EXIST
                Dossier = CType(sender, GaldaNex.TextBoxPlus)
                If MessageBox.Show("Le dossier " & ErrorValue & " n'existe pas !.", Dossier.AccessibleDescription, MessageBoxButtons.OKCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Cancel Then
                    ' Cancel on the missing-folder message sets SkipError, the ByRef flag handed
                    ' back to the field; OK leaves it False. The message title is the field's
                    ' AccessibleDescription.
                    SkipError = True
                End If
                Dossier = Nothing
            Case GaldaNex.TextBoxPlus.ErrorType.ERR_NUM_DOUBLE
        End Select
    End Sub

    ''' <summary>
    ''' Called only from BtnClick, ahead of the registry and dataset writes.
    ''' </summary>
    Private Sub SetPtsBlock()
        LorbeNia.CsBlocks.GetBlockFile(MelviBex.CsFileFolder.GetRacineSupportFolderPath, _
                                         "SSRefPoint")

    End Sub


    Private Sub GridTpe_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridTpe.InitializeLayout

        Try
            ' Band columns are configured first; if the bound table lacks one of the keys used
            ' there, the exception is caught below and the remaining layout settings are skipped.
            Me.GridPeInitBand_0(e.Layout.Bands(0))
            ' Base caption without a count; Bds_ListChanged replaces it with one that includes the
            ' row count on the next list change.
            Me.GridTpe.Text = "Liste des diamètres PE"

            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            e.Layout.ViewStyle = ViewStyle.SingleBand

            With e.Layout.CaptionAppearance
                ' Dark grey (64, 64, 64) fading vertically to Gray; only this grid gets a custom
                ' caption gradient.
                .BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
                .BackColor2 = System.Drawing.Color.Gray
                .BackGradientStyle = GradientStyle.Vertical
            End With

            ' Applied after the local settings, so where it sets the same properties as above, its
            ' values remain.
            SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)

        Catch ex As Exception

            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.NewLine & ex.Message, _
                    "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    Private Sub GridPeInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        '-- Intitialise la band
        GridBand.HeaderVisible = False
        ' The band header is hidden, so this caption and these colours are set but not displayed;
        ' the grid caption (Text) is what the user sees.
        With GridBand
            .Header.Caption = "Liste des diamètres PE"
            .Header.Appearance.BackColor = Color.FromArgb(255, 192, 168)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 224, 192)
        End With

        '-- Colonne Diamètre
        With GridBand.Columns("Diamètre")
            .Hidden = False
            .Header.Caption = "Diamètre"
            ' In this grid every column is editable on click, diameter included, unlike the
            ' Manchon and Union grids.
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 75
            ' Values a row gets when created from the add-row template at the bottom: diameter 56,
            ' empty article number, and welding values 5, 4 and 4 in the next columns.
            .DefaultCellValue = 56
        End With

        '-- Colonne NoArticle
        With GridBand.Columns("NoArticle")
            .Hidden = False
            .Header.Caption = "No Article"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 75
            .DefaultCellValue = ""
        End With

        '-- Colonne SoudureMirroir
        With GridBand.Columns("SoudureMirroir")
            .Hidden = False
            .Header.Caption = "Soudure Mirroir"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 50
            .DefaultCellValue = 5
        End With

        '-- Colonne SoudureManchon
        With GridBand.Columns("SoudureManchon")
            .Hidden = False
            .Header.Caption = "Soudure Manchon"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 50
            .DefaultCellValue = 4
        End With

        '-- Colonne SoudureUnion
        With GridBand.Columns("SoudureUnion")
            .Hidden = False
            .Header.Caption = "Soudure Union"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 50
            .DefaultCellValue = 4
        End With

        ' Row deletion and adding through the bottom template are both allowed; each reaches the
        ' binding source and sets DataChanged through Bds_ListChanged.
        With GridBand.Override
            'Autorise le "delete"
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True
            'Autorise l'ajout de lignes
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
            'Autorise le filtrage de lignes
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            'Format des lignes
            .RowSizing = RowSizing.AutoFree
            ' Rows resize to their content, capped at 5 lines of text.
            .RowSizingAutoMaxLines = 5
            '-- Colonne des indicateurs de sélections
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
            'Paramètres de la ligne du bas 
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[Default]
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(255, 224, 192)
            .TemplateAddRowAppearance.BorderColor = Color.Red
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
            'Appearance du Add New Row
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            'Position de la ligne du bas
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = 2
            'Affiche les séparateurs de ligne
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.ActiveRowAppearance Or _
                                   Infragistics.Win.UltraWinGrid.SpecialRowSeparator.RowIndicator
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        End With


    End Sub

    Private Sub GridManchon_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridManchons.InitializeLayout

        Try
            ' Same structure as GridTpe_InitializeLayout, without the caption gradient; a failing
            ' band setup skips the rest.
            Me.GridManchonInitBand_0(e.Layout.Bands(0))
            Me.GridManchons.Text = "Manchons électriques PE"

            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            e.Layout.ViewStyle = ViewStyle.SingleBand

            SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)

        Catch ex As Exception

            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.NewLine & ex.Message, _
                    "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    Private Sub GridManchonInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        '-- Intitialise la band
        GridBand.HeaderVisible = False

        With GridBand
            .Header.Caption = "Manchons associés"
            .Header.Appearance.BackColor = Color.FromArgb(255, 128, 255)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 192, 255)
        End With

        '-- Colonne Diamètre
        With GridBand.Columns("Diamètre")
            .Hidden = False
            .Header.Caption = "Diamètre"
            ' Diameter cannot be typed in this grid: the cell only activates and a click selects
            ' the row, so a new row keeps the default 56 here.
            .CellActivation = Activation.ActivateOnly
            .CellClickAction = CellClickAction.RowSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 75
            .DefaultCellValue = 56
        End With

        '-- Colonne NoArticle
        With GridBand.Columns("NoArticle")
            .Hidden = False
            .Header.Caption = "No Article"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.CellSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 75
            .DefaultCellValue = ""
        End With

        '-- Colonne DwgName
        With GridBand.Columns("DwgName")
            .Hidden = False
            .Header.Caption = "Nom du fichier dwg"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.CellSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Override

            'Autorise le "delete"
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True

            'Autorise l'ajout de lignes
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom

            'Autorise le filtrage de lignes
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            'Format des lignes
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5

            '-- Colonne des indicateurs de sélections
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            'Paramètres de la ligne du bas 
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[Default]
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(255, 224, 192)
            .TemplateAddRowAppearance.BorderColor = Color.Red
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText

            'Appearance du Add New Row
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue

            'Position de la ligne du bas
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = 2

            'Affiche les séparateurs de ligne
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.ActiveRowAppearance Or _
                                   Infragistics.Win.UltraWinGrid.SpecialRowSeparator.RowIndicator

            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center

        End With


    End Sub

    Private Sub GridManchon_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridManchons.BeforeRowsDeleted
        Dim Result As DialogResult

        ' Turns off the grid's built-in prompt so only the message below is shown; the default
        ' button is No, so pressing Enter keeps the rows.
        e.DisplayPromptMsg = False

        Result = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & _
                                 " Enregistrement(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                 MessageBoxDefaultButton.Button2)
        If Result = Windows.Forms.DialogResult.Yes Then
            Dim lignes As UltraGridRow()
            lignes = e.Rows
        End If
        ' Only an explicit No cancels; Yes lets the deletion proceed, after which Bds_ListChanged
        ' sets DataChanged.
        If System.Windows.Forms.DialogResult.No = Result Then
            e.Cancel = True
        End If

    End Sub


    Private Sub GridManchon_BeforeCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridManchons.BeforeCellUpdate
        ' A Nothing value passes unchecked. A DBNull value gives "" from ToString, so clearing the
        ' cell is refused just like typing an empty string, and the cell keeps its previous
        ' diameter.
        If Not e.NewValue Is Nothing Then
            Select Case e.Cell.Column.Key
                Case "Diamètre"
                    If e.NewValue.ToString = "" Then
                        e.Cancel = True
                    End If

            End Select
        End If
    End Sub

    Private Sub GridManchon_AfterCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridManchons.AfterCellUpdate


        Select Case e.Cell.Column.Key
            Case Else

        End Select


    End Sub

    Private Sub GridManchon_AfterSelectChange(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridManchons.AfterSelectChange


        With Me.GridManchons

            If .Rows.Count > 0 Then
                Select Case .Selected.Rows.Count

                End Select
            End If

        End With


    End Sub

    Private Sub GridUnion_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridUnions.InitializeLayout


        Try
            ' Configures the Union grid like the Manchon grid, with the same columns, defaults and
            ' override settings.
            Me.GridUnionInitBand_0(e.Layout.Bands(0))
            Me.GridUnions.Text = "Unions PE"

            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            e.Layout.ViewStyle = ViewStyle.SingleBand

            SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)

        Catch ex As Exception

            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.NewLine & ex.Message, _
                    "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


    End Sub

    Private Sub GridUnionInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        '-- Intitialise la band
        GridBand.HeaderVisible = False

        With GridBand
            .Header.Caption = "Manchons associés"
            .Header.Appearance.BackColor = Color.FromArgb(255, 128, 255)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 192, 255)
        End With

        '-- Colonne Diamètre
        With GridBand.Columns("Diamètre")
            .Hidden = False
            .Header.Caption = "Diamètre"
            .CellActivation = Activation.ActivateOnly
            .CellClickAction = CellClickAction.RowSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 75
            .DefaultCellValue = 56
        End With

        '-- Colonne NoArticle
        With GridBand.Columns("NoArticle")
            .Hidden = False
            .Header.Caption = "No Article"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.CellSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 75
            .DefaultCellValue = ""
        End With

        '-- Colonne DwgName
        With GridBand.Columns("DwgName")
            .Hidden = False
            .Header.Caption = "Nom du fichier dwg"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.CellSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Override

            'Autorise le "delete"
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True

            'Autorise l'ajout de lignes
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom

            'Autorise le filtrage de lignes
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            'Format des lignes
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5

            '-- Colonne des indicateurs de sélections
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            'Paramètres de la ligne du bas 
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[Default]
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(255, 224, 192)
            .TemplateAddRowAppearance.BorderColor = Color.Red
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText

            'Appearance du Add New Row
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue

            'Position de la ligne du bas
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = 2

            'Affiche les séparateurs de ligne
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.ActiveRowAppearance Or _
                                   Infragistics.Win.UltraWinGrid.SpecialRowSeparator.RowIndicator

            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center

        End With


    End Sub

    Private Sub GridUnion_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridUnions.BeforeRowsDeleted
        Dim Result As DialogResult

        ' Same confirmation as GridManchon_BeforeRowsDeleted: built-in prompt off, own question
        ' with No as default, cancel on No.
        e.DisplayPromptMsg = False

        Result = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & _
                                 " Enregistrement(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                 MessageBoxDefaultButton.Button2)
        If Result = Windows.Forms.DialogResult.Yes Then
            Dim lignes As UltraGridRow()
            lignes = e.Rows
        End If
        If System.Windows.Forms.DialogResult.No = Result Then
            e.Cancel = True
        End If

    End Sub


    Private Sub GridUnion_BeforeCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridUnions.BeforeCellUpdate
        ' Same rule as in the Manchon grid: an empty or DBNull diameter is refused and Nothing is
        ' let through.
        If Not e.NewValue Is Nothing Then
            Select Case e.Cell.Column.Key
                Case "Diamètre"
                    If e.NewValue.ToString = "" Then
                        e.Cancel = True
                    End If

            End Select
        End If
    End Sub

    Private Sub GridUnion_AfterCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridUnions.AfterCellUpdate


        Select Case e.Cell.Column.Key
            Case Else

        End Select


    End Sub

    Private Sub GridUnion_AfterSelectChange(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridUnions.AfterSelectChange


        With Me.GridUnions

            If .Rows.Count > 0 Then
                Select Case .Selected.Rows.Count

                End Select
            End If

        End With

    End Sub

    ''' <summary>Evénement Clique Bouton Etiquette </summary>
    Private Sub BtnFileDialogue(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEtiquette.Click
        Dim B As Infragistics.Win.Misc.UltraButton
        Dim IniPath As String
        Dim Filtre As String

        Dim PathAndFile As String
        Dim OFile As OpenFileDialog

        B = CType(sender, Infragistics.Win.Misc.UltraButton)

        ' REMARQUE : dans cet exemple, ON NE VERIFIE PAS que les noms de chemin sont valides.

        OFile = New OpenFileDialog

        Filtre = ("dwg files (*.dwg)|*.dwg|All files (*.*)|*.*")

        With OFile

            ' Starts in the folder of the last picked label file when it still exists, otherwise
            ' in the application folder.
            If System.IO.Directory.Exists(m_DefPathSymbole) Then
                .InitialDirectory = m_DefPathSymbole
            Else
                .InitialDirectory = m_AppPath
            End If


            .Filter = Filtre
            .FilterIndex = 1

            ' Restores the process's current directory after the dialog closes, so browsing does
            ' not change it for other relative-path code.
            .RestoreDirectory = True

            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                PathAndFile = .FileName

                Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                    Case "BtnEtiquette"
                        ' Stores the picked file relative to m_AppPath with the ".." token, shows
                        ' that form, and remembers its folder for the next opening of the dialog
                        ' in this session.
                        m_EtiquetteName = MelviBex.CsFileFolder.SubsFileToPrefix(.FileName, m_AppPath, FD_PREFIXNAME)
                        Me.ChpEtiquette.Text = m_EtiquetteName
                        m_DefPathSymbole = System.IO.Path.GetDirectoryName(.FileName)
                End Select

            End If

        End With

    End Sub


    Private Sub ChpEtiquette_Validated(sender As Object, e As System.EventArgs)

        ' Copies the typed text without prefix conversion, so SetRegValues saves exactly what was
        ' typed; GetRegValues adds the ".." prefix later only if it is missing.
        m_EtiquetteName = Me.ChpEtiquette.Text
    End Sub


    ''' <summary>Sub Load les dataset datas</summary>
    Private Function LoadDatas(ByVal DataSet As TelreNex.DsAcDatas) As Boolean
        Dim boRet As Boolean

        Try

            ' Clearing before the merge replaces the current rows rather than adding to them; if
            ' Merge throws, the message is shown, the function returns False and the cleared rows
            ' stay cleared.
            Me.Ds_AcDatas.Clear()
            Me.Ds_AcDatas.Merge(DataSet)
            boRet = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Options PE !." & ControlChars.NewLine & _
                        ex.Message, "LoadDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' True only when Clear and Merge both complete; the DataSet_Datas setter ignores this
        ' result.
        Return boRet
    End Function


    Private Function UpdateDatas() As Boolean
        Dim boRet As Boolean

        Dim e As TelreNex.UpdateDataEndEventArgs = New TelreNex.UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)

        ' Commits edits still pending in the bound controls to Ds_AcDatas; without this, a cell
        ' being edited when OK or Apply is pressed would be missed by HasChanges.
        Me.BdsPrpTpe.EndEdit()
        Me.BdsPrpManchons.EndEdit()
        Me.BdsPrpUnions.EndEdit()

        Try
            ' With no changes, nothing is raised and the function still succeeds, clearing
            ' DataChanged.
            If Me.Ds_AcDatas.HasChanges() Then

                ' GetChanges copies only the added, modified and deleted rows, so subscribers
                ' receive a delta rather than the full lists.
                Dim ds As TelreNex.DsAcDatas = CType(Me.Ds_AcDatas.GetChanges(), TelreNex.DsAcDatas)
                If Not ds Is Nothing Then
                    ' Rows carrying errors block the update: no event is raised, nothing is
                    ' accepted and the changes stay pending in Ds_AcDatas.
                    If ds.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des Options PE !.", "UpdateDbDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.UpdateError = True
                    Else
                        e.DataSetChange = ds
                        ' Subscribers receive the delta in DataSetChange and report failure by
                        ' setting UpdateError on the same arguments object, which is read right
                        ' after the event returns.
                        RaiseEvent DataUpdated(Me, e)
                        If Not e.UpdateError Then
                            ' AcceptChanges marks every row unchanged, so the next HasChanges is
                            ' False and the same edits are not sent twice; on a reported error the
                            ' changes stay pending for a later attempt.
                            Me.Ds_AcDatas.AcceptChanges()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Options PE !." & ControlChars.NewLine & _
                        ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True

        End Try

        ' Any error, whether from row errors, a subscriber or an exception, leaves DataChanged set
        ' and returns False; otherwise the flag is cleared, which disables BtnAppliquer.
        If e.UpdateError Then
            MessageBox.Show("Erreur lors de l'enregistrement des Options PE !.", "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            boRet = True
            Me.DataChanged = False
        End If

        Return boRet
    End Function

#End Region

End Class
