' Drives the symbol insertion form's life cycle and its per-item insertion options. Load restores
' the saved window size and fits it into an MDI client. Shown reads registry settings, selects a
' materiel row and fills the insertion-item combo. Closing saves settings and asks whether to save
' modified lists. The BindingSource handler keeps m_CurCFC and m_CurMateriel current, and these
' name the registry subkey that GetInsItemUse reads and SetInsItemUse writes, so a row change must
' come before either call. Option Compare Text makes every string comparison here
' case-insensitive, such as tab keys and URL checks.
Option Compare Text

Imports System.Data.Odbc
Imports Infragistics.Win.UltraWinToolBars
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.FormattedLinkLabel

Imports MelviBex
Imports CalriBexInfragisticsShared

Imports TelreNex
Imports TelreNex.DsAcCadNorm
Imports TelreNex.DsPinsert
Imports TelreNex.DsPinsertTableAdapters

Imports BellaRel
Imports ObnoTia

Imports GaldaNex
Imports GaldaNex.TextBoxPlus

Partial Public Class CFInsertSym
    Inherits Form

#Region " --------- Les Methodes Forms ------------- "

#Region " ======== Form Load / Shown / Closing / Closed ========== "

    ''' <summary>
    ''' The body runs only while m_FormLoaded is False, and Form_Shown sets it only after a
    ''' successful start, so a later Load event does nothing. On an error it sets m_FormLoadError
    ''' and shows a status message instead of rethrowing.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not m_FormLoaded Then 'Form_Load pas appeler
            Try

                ' Form_ResizeEnd saves these sizes; the MinimumSize values are passed as the
                ' defaults for the first run.
                Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "Height", MinimumSize.Height, False)
                Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "Width", MinimumSize.Width, False)

                ' Only an MDI child is moved to the origin and shrunk to fit the client area.
                ' Example: client width 800, saved width 1000 and minimum width 600 give a width
                ' of 795; with a client width of 500, which is below 600, the width becomes 600
                ' and is wider than the client.
                If TypeOf Parent Is MdiClient Then
                    Location = New Point(0, 0)
                    Dim XMdi As Integer = Parent.ClientSize.Width
                    Dim YMdi As Integer = Parent.ClientSize.Height
                    If Width > XMdi Then 'Verifie si la Width  est plus Grande que la taille Cliente Mdi
                        If XMdi < MinimumSize.Width Then
                            Width = MinimumSize.Width
                        Else
                            Width = XMdi - 5
                        End If
                    End If
                    If Height > YMdi Then 'Verifie si la Height  est plus Grande que la taille Cliente Mdi
                        If YMdi < MinimumSize.Height Then
                            Height = MinimumSize.Height
                        Else
                            Height = YMdi - 2
                        End If
                    End If
                End If

                CsGridRessources.SetResourceFrench()

                'initialise les états par défaut des groupes Developée 
                InitExpendedGroupe()

                'Initialise Les ToolTip Grid
                ObjToolTipGridType = New ToolTipGridSym(GridType, UltraToolTipManager1)
                ' Both helpers share UltraToolTipManager1, and each is disposed in Form_Closed.
                ' For each grid, one registry flag (default True) turns grid, header, row and cell
                ' tooltips on or off together.
                ObjToolTipGridTypeSym = New ToolTipGridSym(GridTypeSymbole, UltraToolTipManager1)
                With ObjToolTipGridType
                    Dim ToolTip As Boolean = CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT\ToolTips", "LstType", True)
                    .EnabledGrid = ToolTip
                    .EnabledHeader = ToolTip
                    .EnabledRow = ToolTip
                    .EnabledCell = ToolTip
                End With
                With ObjToolTipGridTypeSym
                    Dim ToolTip As Boolean = CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT\ToolTips", "LstTypeSymbole", True)
                    .EnabledGrid = ToolTip
                    .EnabledHeader = ToolTip
                    .EnabledRow = ToolTip
                    .EnabledCell = ToolTip
                End With

                'Initialize The ProgressBar
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    .Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
                    With .FillAppearance
                        .BackColor = Color.FromArgb(0, 192, 0)
                        .BackColor2 = Color.FromArgb(192, 255, 192)
                        .BackGradientStyle = GradientStyle.GlassTop20Bright
                    End With
                End With
                StatusBar.Panels("Status").Text = ""

                'Initialize The ProgressBar
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            Catch ex As Exception
                ' The form stays open after this error and the user only gets the message and the
                ' status text.
                MessageBox.Show("Erreur lors de l'ouverture de la gestion de Symboles" & vbCrLf & ex.Message, "Form_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
                m_FormLoadError = True
                StatusBar.Panels("Status").Text = "Erreur lors de l'ouverture de la gestion de Symboles..."
            End Try
        End If
    End Sub

    ''' <summary>
    ''' DataChanged is set True here to turn the LED red during start-up, and the Finally block sets
    ''' it back to False so loading does not count as an edit. Insert and Souder start enabled only
    ''' in select mode; BdsMateriel_CurrentChanged re-checks Souder for each row.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DataChanged = True
        TabEnabled = False
        BtnInsertSym.Enabled = m_FormShowMode = frmShowMode.ShowSelectMode
        BtnSouder.Enabled = m_FormShowMode = frmShowMode.ShowSelectMode
        'Wait For Form Load True
        Application.DoEvents()
        ' Without loaded data no initialisation happens, and the tabs stay disabled.
        If m_DataLoaded Then
            Try
                ' Set so that handlers checking DisabledEvents ignore the moves made by code
                ' below; it is cleared again before the file lists load and once more in Finally.
                DisabledEvents = True
                'Récupération des valeurs Registres
                GetRegValues()
                '---> utiliser l'evenement Bding_CurrentChanged
                If Not m_FormLoaded Then
                    'Movelast pour afficher le dernier CFC
                    BdsMateriel.MoveLast()
                End If

                '--- OPTION D'INSERTION
                'Se déplace sur l'Élement en cours dans les Datas pinsert et coche dans la griCFC
                SetCFCMateriel()

                'remet le contôl des change a zero pour la combo CbInsItemName
                m_cTypeList = cTypeList.None     'None To cTypeList

                '-----Set Insert DComboBox Item Objects
                ' 05/02/2008 Changement de la combo CbInsItemName par un ValueList
                GetInsItemUse()

                'Value Text Selon les parametres Check 
                If CkInsToLayer.Checked Then
                    ' Same display rule as in GetInsItemUse and the check handlers: with
                    ' CkInsToLayer checked, show the chosen layer or the alias's layer; otherwise
                    ' show the current-layer placeholder.
                    Select Case InsItemUse
                        Case cTypeList.LayerName
                            ChpInsLayerName.Text = LayerInsItemName
                        Case cTypeList.AliasName
                            ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
                    End Select
                Else
                    ChpInsLayerName.Text = "- Calque courant -"
                End If

                ' Cleared here so events raised while the file lists load are handled normally.
                DisabledEvents = False

                '------ Set Les Datas de File  -----
                DwgFilesList(m_GetRef, False, FilterFile.AllRef)
                ' AcFilesList Update
                AcFileList_Load()

                'Set Tooltips Grid
                GridResize(GridTypeSymbole)

                Application.DoEvents()

                ' The title shows where the data came from.
                Text = "Gestionnaire de Symboles / Datas dans > " & m_DataSource

                ' Set only on success; it gates Form_Load's body and both CheckedValueChanged
                ' handlers.
                m_FormLoaded = True
            Catch exp As Exception
                MessageBox.Show("Une Erreur c'est produite lors de l'initialisation de la gestion de Symboles !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Sub inside Catch still runs Finally, so the tabs are re-enabled and
                ' DataChanged is cleared, but m_FormLoaded stays False.
                Exit Sub
            Finally
                DisabledEvents = False
                DataChanged = False
                TabEnabled = True
            End Try
        Else
            ' No data was loaded, so the LED shows no changes and the tabs stay locked.
            DataChanged = False
            TabEnabled = False
        End If
    End Sub

    ''' <summary>
    ''' Grid and file-grid events are switched off first so that closing does not fire their
    ''' handlers; they are switched back on below if the close is cancelled.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'retire events
        SetEventsGrids(False)
        GridFiles.EventManager.AllEventsEnabled = False
        ' on Set DialogResult Close User
        Select Case e.CloseReason
            ' User close (title-bar button, Alt+F4): DialogResult becomes Abort and settings are
            ' saved. An answer of Cancel to the save prompt, or a failed save, keeps the form
            ' open.
            Case CloseReason.UserClosing
                'Toggle The Button Quitter In the Main Form
                e.Cancel = False 'True = Keeps from closing

                'Sauvegarde des Valeurs normaux du Formulaire dans Regitre
                DialogResult = DialogResult.Abort 'DialogResult de fermeture cause userClose
                SetRegValues()
                If DataModified() = DialogResult.Cancel Then e.Cancel = True
            ' A close started by code, such as setting DialogResult from a button. Only OK saves
            ' the settings and prompts about unsaved lists; every other result closes without
            ' doing either.
            Case CloseReason.None
                Select Case DialogResult

                    Case DialogResult.None
                    Case DialogResult.OK    'DialogResult OK
                        SetRegValues()
                        If DataModified() = DialogResult.Cancel Then e.Cancel = True
                    Case DialogResult.Cancel    'DialogResult Cancel
                    Case DialogResult.Abort     'DialogResult de fermeture cause userClose
                    Case DialogResult.Retry
                    Case Else
                End Select
        End Select
        ' The close was vetoed, so the events switched off above are restored for the still-open
        ' form.
        If e.Cancel Then
            SetEventsGrids(True)
            GridFiles.EventManager.AllEventsEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' The helpers are released through IDisposable once the form is gone.
    ''' </summary>
    Private Sub Form_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ObjToolTipGridType IsNot Nothing Then CType(ObjToolTipGridType, IDisposable).Dispose()
        If ObjToolTipGridTypeSym IsNot Nothing Then CType(ObjToolTipGridTypeSym, IDisposable).Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Saves the size that Form_Load reads back. FilterSymbole stays at 100 and TypeSymbole gets
    ''' the grid width minus 120; for example a grid 500 wide gives TypeSymbole 380.
    ''' </summary>
    Private Sub Form_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        'Enregistre la taille de la fenetre
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "Width", Width, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "Height", Height, False)
        With GridTypeSymbole
            .DisplayLayout.Bands(0).Columns("FilterSymbole").Width = 100
            .DisplayLayout.Bands(0).Columns("TypeSymbole").Width = .Width - 120
        End With
    End Sub

    ' Function pour vérifier si les données on étaient change depuis le dernier enrengistrement
    ' MsgBox YesNoCancel aux retours
    ' YES retoure Mise a jours des tables Systeme et Link
    ' Cancel Ne ferme pas le formulaire
    Private Function DataModified() As DialogResult
        'selon modification Panel(LedCaption)
        If DataChanged Then
            ' When DataChanged is False, nothing is assigned and the function returns
            ' DialogResult.None (value 0), so closing goes on. Button3 (Cancel) is the default. No
            ' returns No and leaves DataChanged True.
            DataModified = MessageBox.Show("Des Modifications ont été apportées aux Listes !." & vbCrLf & "Voulez-vous les sauvegardées ?.", "Listes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            If DataModified = DialogResult.Yes Then
                ' A failed UpdateDatas is turned into Cancel so the caller keeps the form open,
                ' with DataChanged still set.
                If UpdateDatas() Then
                    DataChanged = False
                Else
                    DataModified = DialogResult.Cancel
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Keys are compared without regard to case. The toolbar shows only on the Dossiers tab, and an
    ''' unknown key leaves its visibility unchanged.
    ''' </summary>
    Private Sub Tab_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles Tab.SelectedTabChanged
        Dim tabs As UltraTab = e.Tab
        Select Case tabs.Key
            Case "Symboles", "Options"
                ToolbarManager.Visible = False
            Case "Dossiers"
                ToolbarManager.Visible = True
        End Select
    End Sub

    'Lecture et Ecriture dans la Registre de L'utilisateur depuis le GridCFC
    Private Sub GetInsItemUse()
        Dim Msg As String = "GetInsItemUse"
        System.Console.WriteLine(Msg)
        ' Set so that changing the check boxes below does not run their CheckedValueChanged
        ' handlers, which would write back to the registry mid-read. The flag is cleared after the
        ' Try, so this also happens after a caught error.
        ValueChangedDisabledEvents = True
        Try
            ' One subkey per CFC and materiel; for example CFC "A" and materiel "B" give
            ' "SSINSERT\A\B". BdsMateriel_CurrentChanged must set both fields first.
            Dim SubKey As String = "SSINSERT\" & m_CurCFC & "\" & m_CurMateriel
            ' If a value is missing, the default passed is used: InsItemUse 0, InsToLayer False,
            ' layer "0", alias "- Aucun -".
            InsItemUse = CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "InsItemUse", 0, False)
            InsToLayer = CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "InsToLayer", False)
            LayerInsItemName = CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "LayerInsItemName", "0", False)
            CadNormInsItemName = CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "CadNormInsItemName", "- Aucun -", False)

            '----- Set Insert DComboBox Item Objects
            'CkInsItemUse (Alias) CheckState en fonction des données de la ligne Inser
            CkInsItemUse.Checked = InsItemUse = cTypeList.AliasName
            '----- CkInsToLayer
            CkInsToLayer.Checked = InsToLayer
            ' The list is rebuilt only when the list type differs from the one loaded last or has
            ' been reset to None, as Form_Shown does. Two materiels both using LayerName therefore
            ' keep the same list and only change the selected value.
            If m_cTypeList <> InsItemUse Or m_cTypeList = cTypeList.None Then
                'Récupération du ComboBox Item
                CbInsItemName.Items.Clear()
                Select Case InsItemUse
                    Case cTypeList.LayerName
                        CbInsItemName.ValueList = GetLstLayers(False)
                        CbInsItemName.MaxDropDownItems = 30
                        'charge et selectionne le calque courant si n'est encore charge
                        ChpInsLayerName.Text = InsLayerName

                    Case cTypeList.AliasName
                        CbInsItemName.ValueList = GetLstAlias()
                        CbInsItemName.MaxDropDownItems = 30
                        ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
                End Select

                m_cTypeList = InsItemUse 'InsItemUse To cTypeList
            End If
            ' If nothing is selected after a rebuild, the first entry is selected before the
            ' stored name is applied below.
            If CbInsItemName.SelectedIndex = -1 Then CbInsItemName.SelectedIndex = 0
            '----- Set value textbox cbo Item to Calque name ou Alias Name
            Select Case InsItemUse
                Case cTypeList.LayerName 'LayerName
                    CbInsItemName.Value = LayerInsItemName
                Case cTypeList.AliasName 'AliasName
                    'charge et selectionne le calque correspondant a CadNorm si n'est encore charge
                    CbInsItemName.Value = CadNormInsItemName
            End Select

            'Value Text Selon les parametres Check 
            If InsToLayer Then
                ' Same display rule as in Form_Shown.
                Select Case InsItemUse
                    Case cTypeList.LayerName
                        'charge et selectionne le calque courant si n'est encore charge
                        ChpInsLayerName.Text = LayerInsItemName
                    Case cTypeList.AliasName
                        'charge et selectionne le calque correspondant a CadNorm si n'est encore charge
                        ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
                End Select
            Else
                ChpInsLayerName.Text = "- Calque courant -"
            End If
        Catch exp As Exception
            ' An error here leaves the controls partly filled but does not stop the caller.
            MessageBox.Show(exp.Message, "Erreur SetInsItemUse", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ValueChangedDisabledEvents = False
    End Sub

    ''' <summary>
    ''' Reads the state of the controls and writes it to the current materiel's subkey. InsLayerName
    ''' is computed from the stored name before that name is replaced by the combo text. For
    ''' example, with "L1" stored and "L2" picked, InsLayerName is saved as "L1" and
    ''' LayerInsItemName as "L2".
    ''' </summary>
    Private Sub SetInsItemUse()
        Dim SubKey As String = "SSINSERT\" & m_CurCFC & "\" & m_CurMateriel
        ' A checked box means AliasName, otherwise LayerName, so None is never stored from here.
        ' IIf evaluates both branches, and CInt converts the boxed result.
        InsItemUse = CInt(IIf(CkInsItemUse.Checked, cTypeList.AliasName, cTypeList.LayerName))
        InsToLayer = CkInsToLayer.Checked
        'Récupère les resultats selon la valeur de InsItemUse
        Select Case InsItemUse
            Case cTypeList.LayerName
                InsLayerName = LayerInsItemName
                LayerInsItemName = CbInsItemName.Text
                CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "InsLayerName", InsLayerName, False)
                CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "LayerInsItemName", LayerInsItemName, False)
            Case cTypeList.AliasName
                InsLayerName = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
                CadNormInsItemName = CbInsItemName.Text
                CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "InsLayerName", InsLayerName, False)
                CsRegistre.SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "CadNormInsItemName", CadNormInsItemName, False)
        End Select
        'A la fin tu modifies ta cle dans la registre... ;-)
        CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "InsItemUse", CInt(InsItemUse), False)
        ' The type and the to-layer flag are written after the name values.
        CsRegistre.SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, SubKey, "InsToLayer", InsToLayer, False)
    End Sub

    ''' <summary>
    ''' Handles the Validated event of both check boxes, so leaving either one stores the options.
    ''' Unlike the CheckedValueChanged handlers, it is not gated by ValueChangedDisabledEvents or
    ''' m_FormLoaded.
    ''' </summary>
    Private Sub CkInsItemUse_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkInsToLayer.Validated, CkInsItemUse.Validated
        Dim Msg As String = "CkInsItemUse_Validated.Validated"
        System.Console.WriteLine(Msg)
        ' stocke la Selection 
        SetInsItemUse()
        'Value Text Selon les parametres Check 
        If CkInsToLayer.Checked Then
            Select Case InsItemUse
                Case cTypeList.LayerName
                    ChpInsLayerName.Text = LayerInsItemName
                Case cTypeList.AliasName
                    ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
            End Select
        Else
            ChpInsLayerName.Text = "- Calque courant -"
        End If
    End Sub

    ''' <summary>
    ''' Runs only when focus leaves the combo, so a new choice is stored then, not when it is
    ''' picked.
    ''' </summary>
    Private Sub CbInsItemName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbInsItemName.Validated
        Dim Msg As String = "CbInsItemName_Validated"
        System.Console.WriteLine(Msg)
        ' stocke la Selection 
        SetInsItemUse()
        'Value Text Selon les parametres Check 
        If CkInsToLayer.Checked Then
            Select Case InsItemUse
                Case cTypeList.LayerName
                    ChpInsLayerName.Text = LayerInsItemName
                Case cTypeList.AliasName
                    ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
            End Select
        Else
            ChpInsLayerName.Text = "- Calque courant -"
        End If
    End Sub

    Private Sub CkInsToLayer_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkInsToLayer.CheckedValueChanged
        ' Ignored while GetInsItemUse fills the controls, and until Form_Shown has finished.
        If ValueChangedDisabledEvents Or Not m_FormLoaded Then Exit Sub
        Dim Msg As String = "CkInsToLayer_CheckedValueChanged"
        System.Console.WriteLine(Msg)
        ' stocke la Selection 
        SetInsItemUse()

        'Value Text Selon les parametres Check 
        If CkInsToLayer.Checked Then
            Select Case InsItemUse
                Case cTypeList.LayerName
                    ChpInsLayerName.Text = LayerInsItemName
                Case cTypeList.AliasName
                    ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
            End Select
        Else
            ChpInsLayerName.Text = "- Calque courant -"
        End If
    End Sub

    Private Sub CkInsItemUse_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkInsItemUse.CheckedValueChanged
        ' Same gate as CkInsToLayer_CheckedValueChanged.
        If ValueChangedDisabledEvents Or Not m_FormLoaded Then Exit Sub
        Dim Msg As String = "CkInsItemUse_CheckedValueChanged"
        System.Console.WriteLine(Msg)
        ' Unlike GetInsItemUse, this always rebuilds the list. The saved name is selected again;
        ' if nothing gets selected, index 0 is picked, so SetInsItemUse stores the first entry as
        ' the new name. For aliases that entry is "- Aucun -".
        InsItemUse = CInt(IIf(CkInsItemUse.Checked, cTypeList.AliasName, cTypeList.LayerName))
        '----- Charge les settings du nouvel Item
        'Récupération du ComboBox Item 
        CbInsItemName.Items.Clear()
        ' GetLstLayers(False) raises no event; it rebuilds the list from the layers already held
        ' in m_LayerColl.
        Select Case InsItemUse
            Case cTypeList.LayerName
                'Chargement de La ComboBox CbInsItem (Layers)
                CbInsItemName.ValueList = GetLstLayers(False)
                CbInsItemName.MaxDropDownItems = 30
                'charge et selectionne le calque courant si n'est encore charge
                ChpInsLayerName.Text = InsLayerName

            Case cTypeList.AliasName
                'Chargement de La ComboBox CbInsItem (Alias)
                CbInsItemName.ValueList = GetLstAlias()
                CbInsItemName.MaxDropDownItems = 30
                ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
        End Select

        Select Case InsItemUse
            Case cTypeList.LayerName
                CbInsItemName.Value = LayerInsItemName
            Case cTypeList.AliasName
                CbInsItemName.Value = CadNormInsItemName
        End Select
        'Recupère l'information que la combo vien d'etre bien charger 
        If CbInsItemName.SelectedIndex = -1 Then CbInsItemName.SelectedIndex = 0
        ' Recording the loaded type lets the next GetInsItemUse for the same type skip a rebuild.
        m_cTypeList = InsItemUse 'InsItemUse To cTypeList 

        ' stocke la Selection 
        SetInsItemUse()

        'Value Text Selon les parametres Check 
        If CkInsToLayer.Checked Then
            'Récupère les valeurs.....
            Select Case InsItemUse
                Case cTypeList.LayerName
                    ChpInsLayerName.Text = LayerInsItemName
                Case cTypeList.AliasName
                    ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
            End Select
        Else
            ChpInsLayerName.Text = "- Calque courant -"
        End If
    End Sub

#Region " Gestion Liste de Calques "

    'Event
    Public Function GetLstLayers(ByVal Refresh As Boolean) As ValueList
        ' With Refresh True, the LayersList event gets m_LayerColl; the collection is read only
        ' after the handlers return.
        If Refresh Then RaiseEvent LayersList(Me, m_LayerColl)

        ' An empty list is returned when no collection is held or when an error is caught. For
        ' each layer, the display text and the data value are both the layer name, with an image
        ' made from its color index.
        GetLstLayers = New ValueList
        Try
            'Remplissage du ComboBox Item
            If m_LayerColl Is Nothing Then Exit Function
            For Each CurLayer As LayerItem In m_LayerColl
                GetLstLayers.ValueListItems.Add(CurLayer.LayerName, CurLayer.LayerName).Appearance.Image = CsAcColor.GetColorBitmap(CurLayer.ColorIndex)
            Next
        Catch exp As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de la liste des Calques !.", "Error LstLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function

#End Region

#Region " Remplissage ComboBox CbInsItemName"

    ''' <summary>
    ''' Raises CadNormList on every call before reading Ds_CadNorm. There is no Try block, so
    ''' exceptions reach the caller, for example the Catch in GetInsItemUse.
    ''' </summary>
    Public Function GetLstAlias() As ValueList
        'Ouveture du dataset Cadnorm
        Dim LstAlias As New ValueList
        RaiseEvent CadNormList(Me, Ds_CadNorm)
        'Remplissage du ComboBox Item
        Dim CadnormAliasItem As New ValueListItem
        ' The fixed first entry matches the default CadNormInsItemName in GetInsItemUse, so a
        ' missing registry value selects it.
        LstAlias.ValueListItems.Add("- Aucun -", "- Aucun -").Appearance.Image = CsAcColor.GetColorBitmap(7)
        For Each Cadnormrow As DsAcCadNorm.CadNorm_AliasRow In Ds_CadNorm.CadNorm_Alias
            LstAlias.ValueListItems.Add(Cadnormrow.AliasName, Cadnormrow.AliasName).Appearance.Image = CsAcColor.GetColorBitmap(Cadnormrow.ColorIndex)
        Next
        Return LstAlias
    End Function

#End Region

#Region " Gestion du bouton de liste CbInsitemname  "

    ' Action Button Combo Table de Calque
    Private Sub CbLayers_EditorButtonClick(ByVal sender As Object, ByVal e As EditorButtonEventArgs) _
Handles CbInsItemName.EditorButtonClick
        ' The refresh button reloads the layers from their source (Refresh True); the alias list
        ' re-raises CadNormList anyway. The CadNorm key has no action.
        Select Case e.Button.Key
            Case "InsItemRefresh" 'Rafraichit la Liste des Calques dans la Combo
                Select Case InsItemUse
                    Case cTypeList.LayerName 'repeuple la combo box avec les calques
                        CbInsItemName.ValueList = GetLstLayers(True)
                        CbInsItemName.MaxDropDownItems = 30
                        'charge et selectionne le calque courant si n'est encore charge
                        ChpInsLayerName.Text = InsLayerName

                    Case cTypeList.AliasName 'Repeuple la combo box avec les Alias CadNorme
                        CbInsItemName.ValueList = GetLstAlias()
                        CbInsItemName.MaxDropDownItems = 30
                        ChpInsLayerName.Text = GetDbAliasLayer(CadNormInsItemName, "0", 7, TypeCadNorm.None).LayerName
                End Select

            Case "CadNorm" 'Appele la gestion des cadnorm

        End Select
    End Sub

    ''' <summary>
    ''' The returned list is not used; the call refreshes m_LayerColl, which is then handed to the
    ''' options dialog so it can rebuild its own layer list.
    ''' </summary>
    Private Sub CFInsertSym_BtnLayers(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ObjCFOptInsert.ActualiseLayers
        'Rafraichit la liste des Layers
        GetLstLayers(True)
        With ObjCFOptInsert
            .LayerColl = m_LayerColl
            'Mise a Jour de la Combo de CTE dialogue
            .MajLstLayers()
        End With
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Setting it colours the BindingLed panel red (changes pending) or lime. BindingComplete sets
    ''' it True and DataModified clears it after a successful save.
    ''' </summary>
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal value As Boolean)
            m_DataChanged = value
            If m_DataChanged Then
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
            Else
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            End If
            Dim SaveEnabled As Boolean = BtnSave.Enabled
            If m_DataChanged Then
            Else
            End If
        End Set
    End Property

    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsMateriel.BindingComplete
        ' Only a successful push into the data source from a binding whose BindingContext is not
        ' read-only counts as a change.
        If (e.BindingCompleteContext = System.Windows.Forms.BindingCompleteContext.DataSourceUpdate AndAlso (e.BindingCompleteState = System.Windows.Forms.BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly)) Then
            DataChanged = True
        End If
        ' Any binding operation that does not succeed shows its error text.
        If (e.BindingCompleteState <> System.Windows.Forms.BindingCompleteState.Success) Then
            MessageBox.Show("partNumberBinding: " & e.ErrorText)
        End If
    End Sub

#Region " Gestion des données "

    ''' <summary>
    ''' One handler for six binding sources, chosen by DataMember. Example: moving to another
    ''' materiel sets m_CurCFC and m_CurMateriel, then GetInsItemUse loads that materiel's insertion
    ''' options from its own subkey.
    ''' </summary>
    Private Sub BdsMateriel_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsMateriel.CurrentChanged, BdsType.CurrentChanged, BdsTypeSymbole.CurrentChanged, BdsMaterielToOptions.CurrentChanged, BdsTypeToOptions.CurrentChanged, BdsTypeSymboleToOptions.CurrentChanged
        Dim Bds As BindingSource = CType(sender, BindingSource)
        System.Console.WriteLine("BdsMateriel CurrentChanged : " & Bds.DataMember)

        ' The link is cleared first and set again at the end from m_CurLinkUrl. Only the materiel
        ' and type members change that URL, so other sources keep showing the last one.
        LinkLabel.Value = Nothing
        Try
            If Bds.Count > 0 Then
                Select Case Bds.DataMember
                    Case "pIns_Materiel"
                        Dim CurMaterielRowView As DataRowView = CType(Bds.Current, DataRowView)
                        If Not CurMaterielRowView Is Nothing Then
                            m_CurMaterielRow = CType(CurMaterielRowView.Row, pIns_MaterielRow)
                            With m_CurMaterielRow
                                m_CurCFC = .CFC
                                m_CurMateriel = .Materiel
                                m_CurLinkUrl = .URL
                            End With
                            ' Souder needs both a welding materiel and select mode.
                            BtnSouder.Enabled = m_CurMaterielRow.IsSoudure And m_FormShowMode = frmShowMode.ShowSelectMode
                            'enable btns select si soudure
                            'Actualisation Du Grid d'Option
                            SetNewOptMateriel()
                        End If
                        ' Called outside the null check, so with no current row it reloads the
                        ' options for the previous keys.
                        GetInsItemUse()
                    Case "pIns_MaterielToType"
                        Dim CurTypeRowView As DataRowView = CType(BdsType.Current, DataRowView)
                        If Not CurTypeRowView Is Nothing Then
                            m_CurTypeRow = CType(CurTypeRowView.Row, pIns_TypeRow)

                            ' The type's URL wins; an empty one falls back to the materiel's URL,
                            ' and that is empty too when the materiel has none. Example: type ""
                            ' and materiel "x" give "x".
                            If m_CurTypeRow.URL <> String.Empty Then
                                m_CurLinkUrl = m_CurTypeRow.URL
                            Else
                                If m_CurMaterielRow.URL = String.Empty Then
                                    m_CurLinkUrl = String.Empty
                                Else
                                    m_CurLinkUrl = m_CurMaterielRow.URL
                                End If
                            End If

                        End If
                    Case "pIns_TypeToTypeSymbole"
                        Dim CurTypeSymboleRowView As DataRowView = CType(BdsTypeSymbole.Current, DataRowView)
                        If Not CurTypeSymboleRowView Is Nothing Then
                            m_CurTypeSymboleRow = CType(CurTypeSymboleRowView.Row, pIns_TypeSymboleRow)
                        End If
                    Case "pIns_MaterielToOptions"
                        Dim CurOptMaterielRow As DataRowView = CType(BdsMaterielToOptions.Current, DataRowView)
                        If Not CurOptMaterielRow Is Nothing Then
                            m_CurOptMaterielRow = CType(CurOptMaterielRow.Row, pIns_Opt_MaterielRow)
                        End If
                    Case "pIns_TypeToOptions"
                        Dim Optrow As DataRowView = CType(BdsTypeToOptions.Current, DataRowView)
                        If Not Optrow Is Nothing Then m_CurOptTypeRow = CType(Optrow.Row, pIns_Opt_TypeRow)
                    Case "pIns_TypeSymboleToOptions"
                        Dim Optrow As DataRowView = CType(BdsTypeSymboleToOptions.Current, DataRowView)
                        If Not Optrow Is Nothing Then m_CurOptTypeSymboleRow = CType(Optrow.Row, pIns_Opt_TypeSymboleRow)
                End Select

            End If

            LinkLabel.Value = m_CurLinkUrl
        Catch exp As Exception
            ' An error here leaves the link label cleared.
            MessageBox.Show("Erreur : " & vbCrLf & exp.Message, "Binding_PositionChanged Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Bds_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsMateriel.PositionChanged, BdsType.PositionChanged, BdsTypeSymbole.PositionChanged, BdsMaterielToOptions.PositionChanged, BdsTypeToOptions.PositionChanged, BdsTypeSymboleToOptions.PositionChanged
        Dim Bds As BindingSource = CType(sender, BindingSource)
    End Sub

#End Region

End Class
