' Edits one tube object's properties in a form: start, end, horizontal and total lengths, a UR
' value, object type and diameter, and label options. It works from a PropertiesColl and a
' DsAcDatas data set that is merged into the form's own Ds_AcDatas. The caller sets the public
' properties, PrpColl and DataSetAcDatas before showing the form. Form_Load builds the fixed lists
' and measures the group boxes; Form_Shown fills the fields, applies registry defaults and selects
' the object type row, and that row's RowSelected handler refreshes tariff, prefix, diameter and
' elevation lists. OK writes the fields back into PrpColl and saves choices to the registry, and
' the Add/Remove UR buttons set BtnResult so the next Shown merges m_UR into the UR field.
Option Compare Text

Imports MelviBex.CsRegistre
Imports TelreNex
Imports LorbeNia
Imports SylaVo

Namespace SSAcApp
''' <summary>
''' Its state lives in the m_ fields, which the public properties expose unchanged; the controls are
''' filled from these fields on Shown and read back into them only when OK is clicked.
''' </summary>
Public Class CFObjProperties
    Inherits System.Windows.Forms.Form

#Region "Declarations des Variables"

    Private m_AsEtiquette As Boolean
    Private m_PrefixEtiquette As String
    Private m_IncludeUR As Boolean
    Private m_IdemLayer As Boolean
    Private m_LayerName As String
    ''' <summary>
    ''' Count shown in the Add/Remove UR prompt; the button handlers reset it to 0.
    ''' </summary>
    Private m_NbObjSel As Integer
    Private HldRemarque As String
    ''' <summary>
    ''' Set to AddUR or RemoveUR by the matching button; Form_Shown acts on it once and then resets
    ''' it to None.
    ''' </summary>
    Private m_BtnResult As ObpBtnResult
    Private m_PrpColl As PropertiesColl
    Private m_PrpItem As PropertiesItem
    Private m_IsNew As Boolean
    Private m_ObjectType As String
    Private m_TypeName As String
    Private m_LgDepart As Double
    Private m_LgFin As Double
    Private m_LgHorizontal As Double
    Private m_LgTotale As Double
    Private m_UR As Double
    Private m_Diametre As String
    Private m_FirstDiametre As String
    ''' <summary>
    ''' Lowest Débit for the current type and first diameter, from MinDébit; GetDiametre raises any
    ''' smaller flow to this value, and 0 turns that clamp off.
    ''' </summary>
    Private m_MinDebit As Double
    Private m_IndexLDEPART As Integer
    Private m_IndexLFin As Integer
    Private m_Tarif As String
    Private m_NoArticle As String
    ''' <summary>
    ''' While True, LstLongdépart_Event returns at once, so setting list indexes in code does not
    ''' overwrite the length fields.
    ''' </summary>
    Private EnabledList As Boolean

    ''' <summary>
    ''' Key of the PropertiesColl entry that SetValues fills with the object type.
    ''' </summary>
    Public Const SS_PROP_OBJTYPE As Integer = 1
    Public Const SS_PROP_CFC As Integer = 2
    Public Const SS_PROP_MATERIEL As Integer = 3

    ''' <summary>
    ''' Stays False until Form_Shown runs, so row selections made during Load (InitList selects row
    ''' 0) are ignored by CbObjectType_RowSelected.
    ''' </summary>
    Private FormLoaded As Boolean
    Private FormLoadError As Boolean
    Private m_DataSetAcDatas As DsAcDatas
    Private ObjImportData As CFImportDatas

    Private m_DataLoaded As Boolean
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean
    Private m_DataShared As Boolean
    Public Event DataUpdated(ByVal sender As Object, ByVal cDataSet As DsDatas)
    ''' <summary>
    ''' Height gained when a group box expands, measured once by InitGroupe and added to or taken
    ''' from the form height on each toggle.
    ''' </summary>
    Private HeightPropertiesDiff As Integer
    Private HeightEtiquetteDiff As Integer
#End Region

#Region " Accesseurs de Proprietie "

    ''' <summary>
    ''' The setter also merges the given set into Ds_AcDatas through SetDatas, so each assignment
    ''' adds rows to what is already there; the getter returns only the last set assigned.
    ''' </summary>
    Public Property DataSetAcDatas() As DsAcDatas
        Get
            Return m_DataSetAcDatas
        End Get
        Set(ByVal Value As DsAcDatas)
            m_DataSetAcDatas = Value
            SetDatas(Value)
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form is shown: Form_Shown reads its Count and GetValues reads keys
    ''' 100 to 104; SetValues writes keys 1, 3 and 100 to 105.
    ''' </summary>
    Public Property PrpColl() As LorbeNia.PropertiesColl
        Get
            Return m_PrpColl
        End Get
        Set(ByVal Value As LorbeNia.PropertiesColl)
            m_PrpColl = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the window title, whether the label group can open, and whether remembered lengths
    ''' and list indexes are read from and saved to the registry.
    ''' </summary>
    Public Property IsNew() As Boolean
        Get
            Return m_IsNew
        End Get
        Set(ByVal Value As Boolean)
            m_IsNew = Value
        End Set
    End Property

    ''' <summary>
    ''' Also names the per-type registry subkey under SSOBJPROPERTIES that GetRegValues and
    ''' SetRegValues use.
    ''' </summary>
    Public Property ObjectType() As String
        Get
            Return m_ObjectType
        End Get
        Set(ByVal Value As String)
            m_ObjectType = Value
        End Set
    End Property

    Public Property TypeName() As String
        Get
            Return m_TypeName
        End Get
        Set(ByVal Value As String)
            m_TypeName = Value
        End Set
    End Property

    ''' <summary>
    ''' The length properties keep the caller's values until OK, when SetValues replaces them with
    ''' the field contents; for a new object with OptHoldValues checked, GetRegValues may replace
    ''' LgDepart and LgFin first.
    ''' </summary>
    Public Property LgDepart() As Double
        Get
            Return m_LgDepart
        End Get
        Set(ByVal Value As Double)
            m_LgDepart = Value
        End Set
    End Property

    Public Property LgFin() As Double
        Get
            Return m_LgFin
        End Get
        Set(ByVal Value As Double)
            m_LgFin = Value
        End Set
    End Property

    Public Property LgHorizontal() As Double
        Get
            Return m_LgHorizontal
        End Get
        Set(ByVal Value As Double)
            m_LgHorizontal = Value
        End Set
    End Property

    Public Property LgTotale() As Double
        Get
            Return m_LgTotale
        End Get
        Set(ByVal Value As Double)
            m_LgTotale = Value
        End Set
    End Property

    ''' <summary>
    ''' Form_Shown may add this value to the UR field or take it away, and then stores the result
    ''' back here.
    ''' </summary>
    Public Property UR() As Double
        Get
            Return m_UR
        End Get
        Set(ByVal Value As Double)
            m_UR = Value
        End Set
    End Property

    ''' <summary>
    ''' Replaced whenever a diameter row is selected, or by GetDiametre when the UR field is
    ''' validated with a nonzero value.
    ''' </summary>
    Public Property Diamètre() As String
        Get
            Return m_Diametre
        End Get
        Set(ByVal Value As String)
            m_Diametre = Value
        End Set
    End Property
    Public Property FirstDiamètre() As String
        Get
            Return m_FirstDiametre
        End Get
        Set(ByVal Value As String)
            m_FirstDiametre = Value
        End Set
    End Property


    ''' <summary>
    ''' The caller can read this after the form closes; OK and Cancel both leave it as None.
    ''' </summary>
    Public Property BtnResult() As ObpBtnResult
        Get
            Return m_BtnResult
        End Get
        Set(ByVal Value As ObpBtnResult)
            m_BtnResult = Value
        End Set
    End Property

    ''' <summary>
    ''' For an existing object, True opens and enables the label group in Form_Shown; for a new
    ''' object the group always starts closed.
    ''' </summary>
    Public Property AsEtiquette() As Boolean
        Get
            Return m_AsEtiquette
        End Get
        Set(ByVal Value As Boolean)
            m_AsEtiquette = Value
        End Set
    End Property

    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property

    Public Property NoArticle() As String
        Get
            Return m_NoArticle
        End Get
        Set(ByVal Value As String)
            m_NoArticle = Value
        End Set
    End Property

    ''' <summary>
    ''' Applied to LstLongdépart at the end of Form_Shown; GetRegValues sets it to 0 or to a
    ''' remembered index, so the caller's value is replaced whenever the property collection is not
    ''' empty.
    ''' </summary>
    Public Property IndexLDEPART() As Integer
        Get
            Return m_IndexLDEPART
        End Get
        Set(ByVal Value As Integer)
            m_IndexLDEPART = Value
        End Set
    End Property

    Public Property IndexLFin() As Integer
        Get
            Return m_IndexLFin
        End Get
        Set(ByVal Value As Integer)
            m_IndexLFin = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Items 0 "Non" and 1 "Oui" match the SelectedIndex values that SetRegValues stores as
    ''' IncludeUR and IncludeDiam, whose read default of 1 means "Oui".
    ''' </summary>
    Private Sub InitList()
        ' Initialisation de l'Etiquette UR
        With LstUR_ETI
            .Items.Clear()
            .Items.Add(0, "Non")
            .Items.Add(1, "Oui")
            .NullText = "Oui"
        End With

        ' Initialisation de l'Etiquette Diamètre
        With LstDiamètre_ETI
            .Items.Clear()
            .Items.Add(0, "Non")
            .Items.Add(1, "Oui")
            .NullText = "Oui"
        End With

        ' Sélectionner le premier éléments de la liste ObjectType
        If Me.CbObjectType.Rows.Count > 0 Then
            ' FormLoaded is still False at this point, so this selection does not run the
            ' RowSelected logic.
            Me.CbObjectType.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' InitList runs before InitGroupe, and InitGroupe measures the groups before any
    ''' ExpandedStateChanged handler is attached.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitList()
        InitGroupe()
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim strInfoSup As String
        Dim route As DialogResult
        ' Lets pending paint messages run so the form is drawn before any message box or field
        ' loading.
        Application.DoEvents()
        FormLoaded = True
        ' Without a pending Add/Remove UR request, the prompt is skipped and only the field
        ' loading runs.
        If m_BtnResult = ObpBtnResult.None Then GoTo SuiteInitProperties

        ' S'il y a une ou plusieurs UR à ajouter ou soustraire du tube inox
        If m_NbObjSel = 1 Then
            strInfoSup = m_NbObjSel.ToString & " Tube Inox sélectionné"
        Else
            strInfoSup = m_NbObjSel.ToString & " Tubes Inox sélectionnés"
        End If
        If m_IdemLayer Then strInfoSup = strInfoSup & " dans le Calque " & m_LayerName
        Select Case m_BtnResult
            Case ObpBtnResult.AddUR
                ' Example: UR field 3 and m_UR 5 with Yes gives 8 in the field and in m_UR.
                If m_UR > 0 Then
                    route = MessageBox.Show(strInfoSup & ControlChars.CrLf & "Voulez-vous Additionner les unités de Raccordement ?.", "Sélection de tubes Inox", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If route = DialogResult.Yes Then
                        Dim ioResult As Double = CDbl(Me.ChpUR.Text) + m_UR
                        Me.ChpUR.Text = ioResult.ToString
                        m_UR = ioResult
                    End If
                End If
            Case ObpBtnResult.RemoveUR
                If m_UR > 0 Then
                    route = MessageBox.Show(strInfoSup & ControlChars.CrLf & "Voulez-vous Soustraire les unités de Raccordement ?.", "Sélection de tubes Inox", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If route = DialogResult.Yes Then
                        ' Example: UR field 3 and m_UR 5 gives -2, which is clamped to 0, so the
                        ' field never shows a negative value.
                        Dim ioResult As Double = CDbl(Me.ChpUR.Text) - m_UR
                        If ioResult < 0 Then ioResult = 0
                        Me.ChpUR.Text = ioResult.ToString
                        m_UR = ioResult
                    End If
                End If
        End Select
SuiteInitProperties:
        ' Cleared so that a later Shown does not prompt again for the same request.
        m_BtnResult = ObpBtnResult.None
        Try
            ' Désactive la mise à jour des listes
            EnabledList = True
            ' Chargement des propriétés
            GetValues()
            ' With an empty collection, only the object type is selected; lengths, registry values
            ' and the label group are left as they are.
            If m_PrpColl.Count > 0 Then
                ' Affecter le focus au chp Longueur de départ
                Me.ChpLongdépart.Select()
                Me.ChpLongdépart.SelectAll()

                ' Charger (si il y a) les valeurs du registre
                GetRegValues()
                Me.ChpLongdépart.Text = m_LgDepart.ToString
                Me.ChpLongFin.Text = m_LgFin.ToString
                ' The total is rebuilt from the fields rather than taken from LgTotale: horizontal
                ' 10, start 1.5, end 0.5 gives 12.
                Me.ChpLongTotal.Text = (m_LgHorizontal + m_LgDepart + m_LgFin).ToString

                ' Sélection de l'objet dans la liste
                SetObjectType()
                ' Afficher l'Etiquette
                If Not m_IsNew Then
                    If m_AsEtiquette Then
                        GrpEtiquette.Expanded = True
                        GrpEtiquette.Enabled = True
                    Else
                        GrpEtiquette.Expanded = False
                        GrpEtiquette.Enabled = False
                    End If
                    Me.Text = " Propriétés d'un tube (Edit)"
                Else
                    GrpEtiquette.Expanded = False
                    GrpEtiquette.Enabled = False
                    Me.Text = " Propriétés d'un tube (Nouvelle)"
                End If
            Else
                ' Sélection de l'objet dans la liste
                SetObjectType()
            End If
            ' These run while EnabledList is True, so the length fields keep the values written
            ' above instead of the list values.
            LstLongdépart.SelectedIndex = m_IndexLDEPART
            LstLongFin.SelectedIndex = m_IndexLFin
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation du Module : CFObjProperties_Shown" & ControlChars.CrLf & ex.Message, "Erreur d'initialisation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Réactive la mise à jour des listes
            EnabledList = False
            Me.LstDiametre.EventManager.AllEventsEnabled = True
            Me.CbObjectType.EventManager.AllEventsEnabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills the length and UR fields and the status bar from the m_ fields; the fetched collection
    ''' items are not used for display, and m_PrpItem ends holding the key 104 entry.
    ''' </summary>
    Private Sub GetValues()
        m_PrpItem = m_PrpColl.Item(100)
        Me.ChpLongdépart.Text = m_LgDepart.ToString
        m_PrpItem = m_PrpColl.Item(101)
        Me.ChpLongFin.Text = m_LgFin.ToString
        m_PrpItem = m_PrpColl.Item(102)
        Me.ChpLongHorizontal.Text = m_LgHorizontal.ToString
        m_PrpItem = m_PrpColl.Item(103)
        Me.ChpLongTotal.Text = m_LgTotale.ToString
        m_PrpItem = m_PrpColl.Item(104)
        Me.ChpUR.Text = m_UR.ToString

        StatusBar.Panels("Tarif").Text = m_Tarif
        StatusBar.Panels("NoArticle").Text = m_NoArticle
    End Sub

    ''' <summary>
    ''' Reads the fields' Value through CDbl into the m_ fields, then writes key 1 (object type),
    ''' key 3 (type name) and keys 100 to 105 (lengths, UR, diameter) into the property collection.
    ''' </summary>
    Private Sub SetValues()
        m_PrpColl.Item(CFObjProperties.SS_PROP_OBJTYPE).Data = m_ObjectType
        m_PrpColl.Item(3).Data = m_TypeName
        m_LgDepart = CDbl(Me.ChpLongdépart.Value)
        m_LgFin = CDbl(Me.ChpLongFin.Value)
        m_LgHorizontal = CDbl(Me.ChpLongHorizontal.Value)
        m_LgTotale = CDbl(Me.ChpLongTotal.Value)
        m_UR = CDbl(Me.ChpUR.Value)

        m_PrpColl.Item(100).Data = m_LgDepart
        m_PrpColl.Item(101).Data = m_LgFin
        m_PrpColl.Item(102).Data = m_LgHorizontal
        m_PrpColl.Item(103).Data = m_LgTotale
        m_PrpColl.Item(104).Data = m_UR
        m_PrpColl.Item(105).Data = m_Diametre
    End Sub

    ''' <summary>
    ''' Global choices go under SSOBJPROPERTIES and per-type values under a subkey built by
    ''' Path.Combine, e.g. object type "T1" gives "SSOBJPROPERTIES\T1" on Windows. Must run after
    ''' SetValues because it stores m_LgDepart and m_LgFin.
    ''' </summary>
    Private Sub SetRegValues()
        ' Sauvegarder les dernières valeurs de l'Obje Type et la valeur de OptHoldValue
        SetRegSZ(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "ObjectType", m_ObjectType, False)
        SetRegSZ(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "TypeName", m_TypeName, False)
        SetRegBOOL(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "OptHoldValues", Me.OptHoldValues.Checked, False)
        SetRegBOOL(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "OptIdemLayer", Me.OptIdemLayer.Checked, False)
        ' Sauvegarder les longueurs des dernières valeurs de l'Objet dans l'Utilisateur
        SetRegSZ(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "LDEPART", Me.ChpLongdépart.Text, False)
        SetRegSZ(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "LFIN", Me.ChpLongFin.Text, False)

        ' Sauvegarder les longueurs des dernières valeurs de l'Objet Type Selectionné dans l'Utilisateur
        Dim SubName As String = System.IO.Path.Combine("SSOBJPROPERTIES", m_ObjectType)
        SetRegDouble(MelviBex.RegRootKey.SsAcProjet, SubName, "LDEPART", m_LgDepart, False)
        SetRegDouble(MelviBex.RegRootKey.SsAcProjet, SubName, "LFIN", m_LgFin, False)
        SetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IncludeUR", Me.LstUR_ETI.SelectedIndex, False)
        SetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IncludeDiam", Me.LstDiamètre_ETI.SelectedIndex, False)
        SetRegSZ(MelviBex.RegRootKey.SsAcProjet, SubName, "UR", Me.ChpUR.Text, False)
        SetRegSZ(MelviBex.RegRootKey.SsAcProjet, SubName, "DIEXT", Me.LstDiametre.Text, False)
        SetRegSZ(MelviBex.RegRootKey.SsAcProjet, SubName, "Prefixe", Me.ChpPrefixe_ETI.Text, False)
        ' List indexes are saved only for new objects, matching GetRegValues, which reads them
        ' only when IsNew is set.
        If IsNew Then
            SetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IndexLDEPART", Me.LstLongdépart.SelectedIndex, False)
            SetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IndexLFIN", Me.LstLongFin.SelectedIndex, False)
        End If
    End Sub
    ''' <summary>
    ''' Defaults when a value is absent: OptHoldValues False, OptIdemLayer True, both label lists
    ''' index 1 ("Oui"), lengths 0 and indexes 0.
    ''' </summary>
    Private Sub GetRegValues()
        ' Récupérer les valeurs de l'Objet Type Selectionné dans l'Utilisateur
        Dim SubName As String = System.IO.Path.Combine("SSOBJPROPERTIES", m_ObjectType)
        Me.OptHoldValues.Checked = GetRegBOOL(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "OptHoldValues", False)
        Me.OptIdemLayer.Checked = GetRegBOOL(MelviBex.RegRootKey.SsAcProjet, "SSOBJPROPERTIES", "OptIdemLayer", True)

        Me.LstUR_ETI.SelectedIndex = GetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IncludeUR", 1, False)
        Me.LstDiamètre_ETI.SelectedIndex = GetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IncludeDiam", 1, False)
        ' Remembered lengths and indexes apply only to a new object with OptHoldValues checked;
        ' otherwise both indexes go back to 0 and the lengths stay as given.
        If IsNew = True And Me.OptHoldValues.Checked = True Then
            ' Récupérer les longueurs des dernières valeurs de l'Objet Type Selectionné dans l'Utilisateur
            m_LgDepart = GetRegDouble(MelviBex.RegRootKey.SsAcProjet, SubName, "LDEPART", 0, False)
            m_LgFin = GetRegDouble(MelviBex.RegRootKey.SsAcProjet, SubName, "LFIN", 0, False)
            ' Récupérer l'Index des longueurs des dernières valeurs de l'Objet Type Selectionné dans l'Utilisateur
            m_IndexLDEPART = GetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IndexLDEPART", 0, False)
            m_IndexLFin = GetRegDWORD(MelviBex.RegRootKey.SsAcProjet, SubName, "IndexLFIN", 0, False)
            ' Checks the stored index against the list as it is at this moment: stored 5 with a
            ' 3-item list, or an item whose text is empty, resets it to 0.
            If m_IndexLDEPART >= Me.LstLongdépart.Items.Count OrElse Me.LstLongdépart.Items(m_IndexLDEPART).ToString = Nothing Then m_IndexLDEPART = 0
            If m_IndexLFin >= Me.LstLongFin.Items.Count OrElse Me.LstLongFin.Items(m_IndexLFin).ToString = Nothing Then m_IndexLFin = 0
        Else
            m_IndexLDEPART = 0
            m_IndexLFin = 0
        End If
    End Sub


#Region "LstDiamètre; le TypeName de l'Object Type courrant"
    ''' <summary>
    ''' The data source bound to LstDiametre must have the columns TypeName, Diamètre, Débit and
    ''' NoArticle; a missing column throws and is reported in a message box, leaving later columns
    ''' unset. Only Diamètre and Débit are visible.
    ''' </summary>
    Private Sub LstDiamètre_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles LstDiametre.InitializeLayout
        Try
            With e.Layout.Bands(0)
                .ColHeadersVisible = True
                .HeaderVisible = False
            End With
            With e.Layout.Bands(0).Columns("TypeName")
                .Hidden = True
                .Header.Caption = "TypeName"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 100
            End With
            With e.Layout.Bands(0).Columns("Diamètre")
                .Hidden = False
                .Header.Caption = "Diamètre"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = Me.LstDiametre.Width
            End With
            With e.Layout.Bands(0).Columns("Débit")
                .Hidden = False
                .Header.Caption = "Débit"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 50
            End With
            With e.Layout.Bands(0).Columns("NoArticle")
                .Hidden = True
                .Header.Caption = "NoArticle"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 50
            End With
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation de la Liste Diamètre" & ControlChars.CrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Scans rows that are not filtered out and selects each one whose Diamètre equals m_Diametre,
    ''' case-insensitively under Option Compare Text; returns True if any row matched.
    ''' </summary>
    Private Function SelectDiametre_() As Boolean
        Dim ioRtn As Boolean
        Me.LstDiametre.EventManager.AllEventsEnabled = False
        If Me.LstDiametre.Rows.Count > 0 Then
            Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
            For Each Row In LstDiametre.Rows
                If Row.IsFilteredOut = False Then
                    If Row.Cells("Diamètre").Text = Me.m_Diametre Then
                        ' Events are turned back on just before the row is selected, so
                        ' RowSelected runs for a match and updates m_NoArticle.
                        Me.LstDiametre.EventManager.AllEventsEnabled = True
                        Row.Selected = True
                        ioRtn = True
                    End If
                End If
            Next
        End If
        Me.LstDiametre.EventManager.AllEventsEnabled = True
        Return ioRtn
    End Function

    Private Sub LstDiamètre_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDiametre.Enter
        LblRemarque.Text = "Diamètre extérieur du tube"
    End Sub

#End Region

#Region "CbObjectType; ObjectTypeName de l'Object Type courrant"
    ''' <summary>
    ''' The bound source must have the columns ObjectType, TypeName, Prefix, FirstDiamètre and
    ''' Tarif; only TypeName is shown, and it is resized to fit the control.
    ''' </summary>
    Private Sub CbObjectType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbObjectType.InitializeLayout
        Try
            With e.Layout.Bands(0)
                .ColHeadersVisible = False
                .HeaderVisible = False
            End With
            With e.Layout.Bands(0).Columns("ObjectType")
                .Hidden = True
                .Header.Caption = "ObjectType"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 100
            End With
            With e.Layout.Bands(0).Columns("TypeName")
                .Hidden = False
                .Header.Caption = "TypeName"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = Me.CbObjectType.Width
            End With
            With e.Layout.Bands(0).Columns("Prefix")
                .Hidden = True
                .Header.Caption = "Prefix"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 100
            End With
            With e.Layout.Bands(0).Columns("FirstDiamètre")
                .Hidden = True
                .Header.Caption = "FirstDiamètre"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 100
            End With
            With e.Layout.Bands(0).Columns("Tarif")
                .Hidden = True
                .Header.Caption = "Tarif"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 100
            End With
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation de la Liste ObjectType" & ControlChars.CrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each call adds another Equals condition to the ObjectType and TypeName column filters
    ''' instead of replacing the earlier ones.
    ''' </summary>
    Private Sub SetFilterObjectType()
        ' Sélection du filtre sur les matériels
        CbObjectType.Rows.ColumnFilters("ObjectType").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, m_ObjectType)
        CbObjectType.Rows.ColumnFilters("TypeName").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, m_TypeName)
    End Sub

    ''' <summary>
    ''' Matches on TypeName only, case-insensitively; every matching row is selected and its Prefix
    ''' copied, so with duplicates the last match's prefix stays. Returns False when no row matches.
    ''' </summary>
    Private Function SelectObjectType() As Boolean
        Dim ioRtn As Boolean
        If Me.CbObjectType.Rows.Count > 0 Then
            Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
            For Each Row In Me.CbObjectType.Rows
                If Row.Cells("TypeName").Text = m_TypeName Then
                    Row.Selected = True
                    ChpPrefixe_ETI.Text = Row.Cells("Prefix").Text
                    ioRtn = True
                End If
            Next
        End If
        Return ioRtn
    End Function

    Private Sub CbObjectType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbObjectType.Enter
        LblRemarque.Text = "Diamètre extérieur du tube"
    End Sub

    Private Sub CbMatérielMatériel_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CbObjectType.EditorButtonClick

    End Sub

#End Region

#Region "Initialisation de la liste des Elevations (LstLongdépart et LstLongFin)"
    ''' <summary>
    ''' Rebuilds both elevation lists from Prp_Elevation. When the table is missing or empty, both
    ''' lists are disabled and hold only "*Autre*" with value 0.
    ''' </summary>
    Private Sub SetLstElevation()
        LstLongdépart.Items.Clear()
        LstLongFin.Items.Clear()
        If Ds_AcDatas.Prp_Elevation Is Nothing Then
            LstLongdépart.Enabled = False
            LstLongFin.Enabled = False
            LstLongdépart.Items.Add(0, "*Autre*")
            LstLongFin.Items.Add(0, "*Autre*")
        Else
            LstLongdépart.Enabled = True
            LstLongFin.Enabled = True
            If Ds_AcDatas.Prp_Elevation.Rows.Count > 0 Then
                Dim Row As DsAcDatas.Prp_ElevationRow
                Dim blÀutre As Boolean
                For Each Row In Ds_AcDatas.Prp_Elevation.Rows
                    If Row.DisplayTexte = "*Autre*" Then blÀutre = True
                Next
                ' "*Autre*" with value 0 goes first unless the table already has a row with that
                ' text (compared case-insensitively), so it appears exactly once.
                If blÀutre = False Then
                    LstLongdépart.Items.Add(0, "*Autre*")
                    LstLongFin.Items.Add(0, "*Autre*")
                End If
                For Each Row In Ds_AcDatas.Prp_Elevation.Rows
                    LstLongdépart.Items.Add(Row.DataValue, Row.DisplayTexte)
                    LstLongFin.Items.Add(Row.DataValue, Row.DisplayTexte)
                Next
            Else
                LstLongdépart.Enabled = False
                LstLongFin.Enabled = False
                LstLongdépart.Items.Add(0, "*Autre*")
                LstLongFin.Items.Add(0, "*Autre*")
            End If
        End If
    End Sub
#End Region

#Region "Selectionner une Elevation depuis la liste de CbObjectType"
    ''' <summary>
    ''' Opens CFAcElevation modally; on OK the elevation lists are rebuilt from Ds_AcDatas and both
    ''' are set back to their first item.
    ''' </summary>
    Private Sub LstElevation_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles LstLongdépart.EditorButtonClick, LstLongFin.EditorButtonClick
        Dim CFAcElevation As New CFAcElevation
        With CFAcElevation
            Dim Row As Integer = Me.CbObjectType.SelectedRow.Index
            .ShowDialog()
            Select Case .DialogResult
                Case DialogResult.OK
                    SetLstElevation()
                    Me.LstLongdépart.SelectedIndex = 0
                    Me.LstLongFin.SelectedIndex = 0
                Case DialogResult.Cancel
            End Select

        End With
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        CFAcElevation.Dispose()

    End Sub

#End Region

#Region "Valider les Chp de la mise à jour des propriétés"
    ''' <summary>
    ''' Runs after a length or UR field has been validated, keeping the total and the diameter in
    ''' step with what was typed.
    ''' </summary>
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpLongdépart.Validated, ChpLongFin.Validated, ChpUR.Validated
        Dim ChpProp As GaldaNex.TextBoxPlus = sender
        Select Case ChpProp.Name
            ' Si le Chp ChpLongdépart.Validated, ChpLongFin.Validated
            Case "ChpLongdépart", "ChpLongFin"
                ' The total is recomputed only when all three fields are numeric: start 2, end 1
                ' and horizontal 7 give 10; otherwise the old total stays.
                If IsNumeric(Me.ChpLongdépart.Text) AndAlso IsNumeric(Me.ChpLongFin.Text) AndAlso IsNumeric(Me.ChpLongHorizontal.Text) Then
                    Dim ioRtn As Double = CDbl(Me.ChpLongdépart.Text) + CDbl(Me.ChpLongFin.Text) + CDbl(Me.ChpLongHorizontal.Text)
                    Me.ChpLongTotal.Text = ioRtn.ToString
                End If
            Case "ChpUR"
                ' An empty or "0" UR leaves m_Diametre alone; otherwise GetDiametre picks a
                ' diameter, and the diameter list's displayed text is not changed here.
                If Me.ChpUR.Text <> "0" And Me.ChpUR.Text <> "" Then
                    m_Diametre = GetDiametre(m_TypeName, CDbl(ChpUR.Text))
                End If
        End Select
    End Sub
#End Region

#Region "Evènement Mouse Hover & Leave"

    ' #Region "Lst; Afficher une info-bulle dans le LblRemarque"
    Private Sub LstHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstUR_ETI.Enter, LstDiamètre_ETI.Enter
        Dim LstCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor = sender
        Select Case LstCombo.Name
            Case "LstUR_ETI"
                Me.LblRemarque.Text = "Unité de raccordement à utiliser pour l'étiquette"
            Case "LstDiamètre_ETI"
                Me.LblRemarque.Text = "Diamètre extérieur à utiliser pour l'étiquette"
        End Select
        ' The Tag keeps this hint so Btn_MouseLeave can put it back after a button hover.
        Me.LblRemarque.Tag = Me.LblRemarque.Text
    End Sub
    ' #End Region

    ' #Region "Chp; Afficher une info-bulle dans le LblRemarque"
    Private Sub ChpHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpLongdépart.Enter, ChpLongFin.Enter, ChpLongHorizontal.Enter _
                                                                                 , ChpLongTotal.Enter, ChpUR.Enter, ChpPrefixe_ETI.Enter
        Dim Chp As GaldaNex.TextBoxPlus = sender
        Select Case Chp.Name
            Case "ChpLongdépart"
                Me.LblRemarque.Text = "Longueur de départ"
            Case "ChpLongFin"
                Me.LblRemarque.Text = "Longueur de Fin"
            Case "ChpLongHorizontal"
                Me.LblRemarque.Text = "Longueur Horizontal"
            Case "ChpLongTotal"
                Me.LblRemarque.Text = "Longueur Totale"
            Case "ChpUR"
                Me.LblRemarque.Text = "Unité de raccordement du tronçon"
            Case "LstDiamètre"
                Me.LblRemarque.Text = "Diamètre extérieur du tube"
            Case "ChpPrefixe_ETI"
                Me.LblRemarque.Text = "Préfixe à utiliser pour l'étiquette"
        End Select
        ' Same Tag hint as in LstHover; ChpLeave clears the label text but not the Tag.
        Me.LblRemarque.Tag = Me.LblRemarque.Text
    End Sub

    Private Sub ChpLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpLongdépart.Leave, ChpLongFin.Leave, ChpLongHorizontal.Leave _
                                                                                 , ChpLongTotal.Leave, ChpUR.Leave
        LblRemarque.Text = ""
    End Sub
    ' #End Region


#End Region

#Region "Initialisation des Groupes d'Etiquette "
    ''' <summary>
    ''' Measures each group expanded and then collapsed to get the height change, and leaves both
    ''' expanded. The handlers are attached last, so these toggles do not resize the form, while
    ''' later toggles (such as Form_Shown closing the label group) do.
    ''' </summary>
    Private Sub InitGroupe()
        ' Sauvegarde la valeur de la hauteur max des Groupes
        GrpProperties.Expanded = True
        GrpEtiquette.Expanded = True
        Dim HPropMax As Integer = GrpProperties.Height
        Dim HEtiqMax As Integer = GrpEtiquette.Height
        ' Sauvegarde la valeur de la hauteur min des Groupes
        GrpProperties.Expanded = False
        GrpEtiquette.Expanded = False
        Dim HPropMin As Integer = GrpProperties.Height
        Dim HEtiqMin As Integer = GrpEtiquette.Height

        ' Calcule la différence de hauteur
        HeightPropertiesDiff = HPropMax - HPropMin
        HeightEtiquetteDiff = HEtiqMax - HEtiqMin

        ' Remet les groupes en état original before event
        GrpProperties.Expanded = True
        GrpEtiquette.Expanded = True

        ' Ajoute un event
        AddHandler GrpProperties.ExpandedStateChanged, AddressOf OnGroupBoxExpandedStateChanged
        AddHandler GrpEtiquette.ExpandedStateChanged, AddressOf OnGroupBoxExpandedStateChanged

    End Sub


    ''' <summary>
    ''' Grows or shrinks the form by the stored height difference of the toggled group and moves the
    ''' controls below it by the same amount.
    ''' </summary>
    Private Sub OnGroupBoxExpandedStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim GrpBox As Infragistics.Win.Misc.UltraExpandableGroupBox = sender
        If GrpBox Is Nothing Then Exit Sub
        Dim ioRtn As Integer
        ' Déterminer que c'est un Grp Propriétés ou Etiquette;
        ' puis en fonction le soustraire ou l'additionner à la hauteur actuelle de la forme
        If GrpBox Is GrpProperties Then
            ioRtn = HeightPropertiesDiff
        Else
            ioRtn = HeightEtiquetteDiff
        End If
        ' Example: expanded height 200 and collapsed 30 give a difference of 170; collapsing
        ' shrinks the form by 170 and moves the controls below up by 170.
        If GrpBox.Expanded = False Then ioRtn *= -1

        Me.Height += ioRtn

        Dim Ctrl As Control
        For Each Ctrl In Me.Controls
            ' Only controls whose top is below the group's top move; the group itself and the
            ' controls above it stay in place.
            If GrpBox.Location.Y < Ctrl.Location.Y Then
                Ctrl.Location = New Point(Ctrl.Location.X, Ctrl.Location.Y + ioRtn)
            End If
        Next

    End Sub
#End Region

#Region "Clic des boutons"
#Region "Btn; Afficher une info-bulle dans le LblRemarque"
    ''' <summary>
    ''' OK must call SetValues before SetRegValues, since the registry values are taken from the m_
    ''' fields that SetValues refreshes. Add/Remove UR do not close the form; they record the
    ''' request in m_BtnResult and restore the hint saved on hover.
    ''' </summary>
    Private Sub BtnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAddUR.Click, BtnRemoveUR.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = sender
        Select Case Btn.Name
            Case "BtnAnnuler"
                m_BtnResult = ObpBtnResult.None
                Me.Close()
            Case "BtnOk"
                m_BtnResult = ObpBtnResult.None
                SetValues()
                SetRegValues()
                Me.Close()
            Case "BtnAddUR"
                m_NbObjSel = 0
                m_BtnResult = ObpBtnResult.AddUR
                m_IdemLayer = OptIdemLayer.Checked
                m_LayerName = ""
                LblRemarque.Text = HldRemarque
                Me.ChpUR.Select()
            Case "BtnRemoveUR"
                m_NbObjSel = 0
                m_BtnResult = ObpBtnResult.RemoveUR
                m_IdemLayer = OptIdemLayer.Checked
                m_LayerName = ""
                LblRemarque.Text = HldRemarque
                Me.ChpUR.Select()
        End Select
    End Sub

    ''' <summary>
    ''' Restores the field or list hint kept in the label's Tag, not the HldRemarque text.
    ''' </summary>
    Private Sub Btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddUR.MouseLeave, BtnRemoveUR.MouseLeave
        Dim Btn As Infragistics.Win.Misc.UltraButton = sender
        LblRemarque.Text = LblRemarque.Tag
    End Sub

    ''' <summary>
    ''' Saves the current hint in HldRemarque, which BtnClick puts back when one of these buttons is
    ''' clicked.
    ''' </summary>
    Private Sub Btn_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddUR.MouseHover, BtnRemoveUR.MouseHover
        Dim Btn As Infragistics.Win.Misc.UltraButton = sender
        HldRemarque = LblRemarque.Text
        Select Case Btn.Name
            Case "BtnAddUR"
                LblRemarque.Text = "Additionne des unitées de raccordements en sélectionnant des Tubes Inox"
            Case "BtnRemoveUR"
                LblRemarque.Text = "Soustrait des unitées de raccordements en sélectionnant des Tubes Inox"
        End Select
    End Sub
#End Region
#End Region

#Region "Selectionner un ObjectType depuis la liste de CbObjectType"
    ''' <summary>
    ''' Copies the selected type's ObjectType, TypeName, Tarif, Prefix and FirstDiamètre, then
    ''' derives the minimum flow, sets the diameter text and rebuilds the elevation lists.
    ''' </summary>
    Private Sub CbObjectType_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CbObjectType.RowSelected
        If FormLoaded = False Then Exit Sub
        If Not e.Row Is Nothing Then
            m_ObjectType = e.Row.Cells("ObjectType").Text
            m_TypeName = e.Row.Cells("TypeName").Text
            m_Tarif = e.Row.Cells("Tarif").Text
            m_PrefixEtiquette = e.Row.Cells("Prefix").Text
            m_FirstDiametre = e.Row.Cells("FirstDiamètre").Text
            ' The minimum flow depends on the type's first diameter, not the current one, and
            ' GetDiametre later uses it as its lower limit.
            m_MinDebit = MinDébit(m_TypeName, m_FirstDiametre)
            ChpPrefixe_ETI.Text = m_PrefixEtiquette

            ' The diameter list is enabled only when it has rows, and its text is set to the
            ' current diameter, or to the type's first diameter when there is none yet.
            Me.LstDiametre.Enabled = Me.LstDiametre.Rows.Count > 0
            If Me.LstDiametre.Rows.Count > 0 Then
                If m_Diametre <> String.Empty Then
                    LstDiametre.Text = m_Diametre
                Else
                    If m_FirstDiametre <> String.Empty Then LstDiametre.Text = m_FirstDiametre
                End If
            End If
            SetLstElevation()
            StatusBar.Panels("Tarif").Text = m_Tarif
            ' m_NoArticle still comes from the last diameter row selected; changing the type does
            ' not clear it.
            StatusBar.Panels("NoArticle").Text = m_NoArticle
        End If
    End Sub
    ''' <summary>
    ''' Keeps the article number and diameter of the selected diameter row and shows them with the
    ''' current tariff in the status bar.
    ''' </summary>
    Private Sub LstDiamètre_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles LstDiametre.RowSelected
        If Not e.Row Is Nothing Then
            m_NoArticle = e.Row.Cells("NoArticle").Text
            m_Diametre = e.Row.Cells("Diamètre").Text
            StatusBar.Panels("Tarif").Text = m_Tarif
            StatusBar.Panels("NoArticle").Text = m_NoArticle
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab-stop control, wrapping at the end and entering nested
    ''' containers.
    ''' </summary>
    Private Sub Uce_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstLongdépart.KeyDown, LstLongFin.KeyDown
        Dim Lst As Infragistics.Win.UltraWinEditors.UltraComboEditor = sender
        If e.KeyCode = Keys.Enter Then
            Select Case Lst.Name
                Case "LstLongdépart"
                    Me.SelectNextControl(LstLongdépart, True, True, True, True)
                Case "LstLongFin"
                    Me.SelectNextControl(LstLongFin, True, True, True, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Attached only to LstDiametre, so Enter moves focus from the diameter list to the next tab
    ''' stop.
    ''' </summary>
    Private Sub Ucb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstDiametre.KeyDown
        Dim Lst As Infragistics.Win.UltraWinGrid.UltraCombo = sender
        If e.KeyCode = Keys.Enter Then
            Select Case Lst.Name
                Case "CbObjectType"
                    Me.SelectNextControl(CbObjectType, True, True, True, True)
                Case "LstDiametre"
                    Me.SelectNextControl(LstDiametre, True, True, True, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen elevation value into the matching length field, then recomputes the total
    ''' when none of the three length fields is empty.
    ''' </summary>
    Private Sub LstLongdépart_Event(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstLongdépart.SelectionChanged, LstLongFin.SelectionChanged
        If EnabledList = True Then Exit Sub
        Dim Lst As Infragistics.Win.UltraWinEditors.UltraComboEditor = sender
        Select Case Lst.Name
            Case "LstLongdépart"
                ChpLongdépart.Text = LstLongdépart.Value
            Case "LstLongFin"
                ChpLongFin.Text = LstLongFin.Value
        End Select

        If Not (ChpLongdépart.Text = "" Or ChpLongFin.Text = "" Or ChpLongHorizontal.Text = "") Then
            ' Example: start 1.2, end 0.8 and horizontal 5 give a total of 7.
            Dim ioRtn As Double = CDbl(ChpLongdépart.Text) + CDbl(ChpLongFin.Text) + CDbl(ChpLongHorizontal.Text)
            ChpLongTotal.Text = ioRtn.ToString
        End If
    End Sub
#End Region


    ' Retourne le Diamètre le plus petit pour le débit
    Private Function GetDiametre(ByVal TypeName As String, ByVal Débit As Double) As String
        ' Returns the first Prp_Calibrage row for TypeName, in ascending Débit order, whose Débit
        ' is at least the requested flow. Example: flow 0.8 with a minimum of 1.2 becomes 1.2, and
        ' rows at 1.0, 2.0 and 3.5 return the 2.0 row's Diamètre. A zero or negative flow, no row
        ' or an error returns "".
        Dim ioRtn As String = ""
        If Débit > 0 Then

            ' Si le Débit et inférieur au Débit Min;Fixer le Débit U U Min
            If m_MinDebit > 0 Then
                If Débit < m_MinDebit Then Débit = m_MinDebit
            End If

            Try
                With Me.Ds_AcDatas
                    If .Prp_Calibrage.Rows.Count > 0 Then
                        Dim rows() As DataRow
                        ' Single quotes are doubled for the DataTable filter syntax, e.g. A'B
                        ' becomes TypeName='A''B'.
                        Dim rowFilters As String = "TypeName='" & Replace(TypeName, "'", "''") & "'"
                        Dim rowSort As String = "Débit ASC"
                        rows = .Prp_Calibrage.Select(rowFilters, rowSort)
                        If rows.Length > 0 Then
                            Dim n As Integer
                            For n = 0 To rows.GetUpperBound(0)
                                Dim ioDebit As Double
                                ioDebit = rows(n).Item("Débit")
                                If Débit <= ioDebit Then
                                    ioRtn = rows(n).Item("Diamètre").ToString
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End With
            Catch ex As Exception
            End Try

        End If
        Return ioRtn
    End Function

    ''' <summary>
    ''' Returns the Débit of the first Prp_Calibrage row matching both type and diameter; no match
    ''' or any error returns 0, which turns off the clamp in GetDiametre.
    ''' </summary>
    Private Function MinDébit(ByVal TypeName As String, ByVal Diamètre As String) As Double
        Dim ioRtn As Double = 0
        Try
            If Me.Ds_AcDatas.Prp_Calibrage.Rows.Count > 0 Then
                Dim rows() As DataRow
                Dim rowFilters As String = "TypeName='" & Replace(TypeName, "'", "''") & "' And Diamètre='" & Replace(Diamètre, "'", "''") & "'"
                rows = Me.Ds_AcDatas.Prp_Calibrage.Select(rowFilters)
                If rows.Length > 0 Then ioRtn = CDbl(rows(0).Item("Débit"))
            End If
        Catch ex As Exception
            ioRtn = 0
        End Try
        Return ioRtn
    End Function

#Region "Fonction Objecttype"


    ''' <summary>
    ''' Selects the row for the current m_TypeName; the prefix and RowSelected updates follow from
    ''' SelectObjectType.
    ''' </summary>
    Public Sub SetObjectType()
        ' Sélection de l'objet dans la liste
        SelectObjectType()

    End Sub

    ''' <summary>
    ''' Keeps m_TypeName when the (ObjectType, TypeName) pair is found by primary key; otherwise
    ''' takes the first TypeName listed for m_ObjectType, and leaves it unchanged if there is none.
    ''' The two-value Find needs a two-column primary key in that order, and any error clears
    ''' m_TypeName.
    ''' </summary>
    Public Sub GetFirstObjectType()
        Try
            If Not Ds_AcDatas.Prp_ObjectType Is Nothing Then
                If Ds_AcDatas.Prp_ObjectType.Count > 0 Then
                    Dim findTheseVals(1) As Object 'Objet Tableau
                    findTheseVals(0) = m_ObjectType    ' Valeur Primaire
                    findTheseVals(1) = m_TypeName    ' Valeur Secondaire
                    Dim foundRow As DataRow = Ds_AcDatas.Prp_ObjectType.Rows.Find(findTheseVals)
                    If foundRow Is Nothing Then
                        Dim rows() As DataRow
                        Dim rowFilters As String = "ObjectType='" & Replace(m_ObjectType, "'", "''") & "'"
                        rows = Me.Ds_AcDatas.Prp_ObjectType.Select(rowFilters)
                        If rows Is Nothing Then
                            m_TypeName = ""
                        Else
                            If rows.Length > 0 Then
                                m_TypeName = rows(0).Item("TypeName").ToString
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            m_TypeName = ""
        End Try
    End Sub

    ''' <summary>
    ''' Uses the selected type row's FirstDiamètre when it is not empty and that row has the given
    ''' TypeName; otherwise returns the lowest Diamètre from Prp_Calibrage for TypeName in the
    ''' column's ascending sort order. It returns an empty string when nothing is found or on any
    ''' error, such as no selected row.
    ''' </summary>
    Public Function GetFirstDiamètre(ByVal ObjectType As String, ByVal TypeName As String) As String
        Dim RetFirstDiametre As String = String.Empty
        Try
            If Me.CbObjectType.SelectedRow.Cells("FirstDiamètre").Text = "" OrElse Me.CbObjectType.SelectedRow.Cells("TypeName").Text <> TypeName Then
                Dim dau As DsAcDatas.Prp_CalibrageDataTable = Ds_AcDatas.Prp_Calibrage
                If Not dau Is Nothing Then
                    If dau.Count > 0 Then
                        Dim rows() As DataRow
                        Dim rowFilters As String = "TypeName='" & Replace(TypeName, "'", "''") & "'"
                        Dim rowSort As String = "Diamètre ASC"
                        rows = dau.Select(rowFilters, rowSort)
                        If Not rows Is Nothing Then
                            If rows.Length > 0 Then
                                Return rows(0).Item("Diamètre").ToString
                            End If
                        End If
                    End If
                End If
            Else
                Return Me.CbObjectType.SelectedRow.Cells("FirstDiamètre").Text
            End If
        Catch ex As Exception

        End Try
        Return RetFirstDiametre
    End Function

    ''' <summary>
    ''' Ctrl+Alt+L only processes pending window messages; other keys do nothing.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Alt = True And e.Control = True Then
            Select Case e.KeyCode
                Case Keys.L
                    Application.DoEvents()
                Case Else
            End Select
        End If
    End Sub

#End Region

#Region " Fonction de gestion des données "

    ' Initialiser les données
    Private Function SetDatas(ByVal DataSet As DsAcDatas) As Boolean
        ' Merges the given set into the form's Ds_AcDatas and returns True; on failure it shows
        ' the error and returns the Boolean default, False.
        Try
            Ds_AcDatas.Merge(DataSet)
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & ControlChars.CrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' True when Prp_ObjectType has at least one row with this ObjectType; a missing or empty
    ''' table, or an error, gives False.
    ''' </summary>
    Public Function ExistObjectType(ByVal ObjectType As String) As Boolean
        Dim ioRtn As Boolean = False
        Try
            If Not Ds_AcDatas.Prp_ObjectType Is Nothing Then
                If Ds_AcDatas.Prp_ObjectType.Count > 0 Then
                    Dim rows() As DataRow
                    Dim rowFilters As String = "ObjectType='" & Replace(ObjectType, "'", "''") & "'"
                    rows = Me.Ds_AcDatas.Prp_ObjectType.Select(rowFilters)
                    If Not rows Is Nothing Then
                        If rows.Length > 0 Then
                            ioRtn = True
                            Exit Try
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        Return ioRtn
    End Function

    ''' <summary>
    ''' Looks the name up by primary key with a single value and returns that row; an empty name, a
    ''' missing or empty table, no match, or a lookup error returns Nothing.
    ''' </summary>
    Public Function GetTypeName(ByVal TypeName As String) As DsAcDatas.Prp_ObjectTypeRow
        Dim ioRtn As DsAcDatas.Prp_ObjectTypeRow = Nothing
        Try
            If TypeName <> "" Then
                If Not Ds_AcDatas.Prp_ObjectType Is Nothing Then
                    If Ds_AcDatas.Prp_ObjectType.Count > 0 Then
                        Dim foundRow As DataRow = Ds_AcDatas.Prp_ObjectType.Rows.Find(TypeName)
                        ioRtn = foundRow
                    End If
                End If
            End If
        Catch ex As Exception
            ioRtn = Nothing
        End Try
        Return ioRtn
    End Function

    Private Sub OptHoldValues_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptHoldValues.CheckedChanged
        Dim ioRtn As Boolean = OptHoldValues.Checked

    End Sub
#End Region
End Class
End Namespace
