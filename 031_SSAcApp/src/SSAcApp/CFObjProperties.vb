' Runs a dialog for editing one pipe object's properties: object type, start, end, horizontal and
' total lengths, connection units (UR), diameter and label options. The caller sets the fields
' through the properties, assigns PrpColl and merges lookup tables through DataSetAcDatas before
' showing. Form_Shown first applies any pending add or subtract of UR, then copies the fields into
' the controls, restores registry preferences and selects the object type. While the user edits,
' handlers recompute the total length and derive a diameter from the Prp_Calibrage flow table. OK
' copies the controls back into the fields and PrpColl, and saves preferences under
' SSOBJPROPERTIES and a per-type subkey; Option Compare Text makes every string "=" here
' case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports LorbeNia
Imports GaldaNex

Namespace SSAcApp
Public Class CFObjProperties

#Region " Variables locales et constantes "
    ''' <summary>
    ''' When editing an existing object, decides whether the label group opens expanded and enabled
    ''' in Form_Shown.
    ''' </summary>
    Private m_AsEtiquette As Boolean
    Private m_PrefixEtiquette As String
    Private m_IncludeUR As Boolean
    Private m_IdemLayer As Boolean
    Private m_LayerName As String
    Private m_NbObjSel As Integer
    ''' <summary>
    ''' Remark text saved by Btn_MouseHover just before the hover text replaces it; BtnClick puts it
    ''' back when Add or Remove UR is clicked.
    ''' </summary>
    Private HldRemarque As String
    ''' <summary>
    ''' Pending request read by Form_Shown. AddUR or RemoveUR there triggers the UR adjustment
    ''' prompt, and Form_Shown then resets it to None so the request is applied once.
    ''' </summary>
    Private m_BtnResult As ObpBtnResult
    ''' <summary>
    ''' Keyed property collection written by SetValues: 1 object type, 3 type name, 100 start, 101
    ''' end, 102 horizontal, 103 total, 104 UR, 105 diameter. Form_Shown reads its Count, so it must
    ''' be assigned before the form is shown.
    ''' </summary>
    Private m_PrpColl As LorbeNia.PropertiesColl
    Private m_PrpItem As LorbeNia.PropertiesItem
    Private m_IsNew As Boolean
    Private m_ObjectType As String
    Private m_TypeName As String
    Private m_LgDepart As Double
    Private m_LgFin As Double
    Private m_LgHorizontal As Double
    Private m_LgTotale As Double
    ''' <summary>
    ''' Before Form_Shown it holds the amount to add or subtract when a UR request is pending;
    ''' afterwards it holds the resulting UR.
    ''' </summary>
    Private m_UR As Double
    ''' <summary>
    ''' Selected diameter text, set either by picking a row in LstDiametre or by GetDiametre when UR
    ''' is validated; SetValues stores it under key 105.
    ''' </summary>
    Private m_Diametre As String
    Private m_FirstDiametre As String
    ''' <summary>
    ''' Flow of the selected type's first diameter, from MinDébit; GetDiametre raises any smaller
    ''' requested flow to this value, and 0 disables that floor.
    ''' </summary>
    Private m_MinDebit As Double
    Private m_IndexLDEPART As Integer
    Private m_IndexLFin As Integer
    Private m_Tarif As String
    Private m_NoArticle As String
    ''' <summary>
    ''' True only while Form_Shown fills the controls, so LstLongdépart_Event ignores the
    ''' SelectionChanged events that the filling raises.
    ''' </summary>
    Private EnabledList As Boolean
    Public Const SS_PROP_OBJTYPE As Integer = 1
    Public Const SS_PROP_CFC As Integer = 2
    Public Const SS_PROP_MATERIEL As Integer = 3
    ''' <summary>
    ''' Set in Form_Shown. Until then CbObjectType_RowSelected ignores selections, such as the row 0
    ''' selection made by InitList during Load.
    ''' </summary>
    Private FormLoaded As Boolean
    Private FormLoadError As Boolean
    Private m_DataSetAcDatas As TelreNex.DsAcDatas
    Private ObjImportData As TelreNex.CFImportDatas
    Private m_DataLoaded As Boolean
    Private m_DataChanged As Boolean
    Private m_DataUpdated As Boolean
    Private m_DataShared As Boolean

    Public Event DataUpdated(sender As Object, cDataSet As TelreNex.DsDatas)
#End Region

#Region " Properties "
    ''' <summary>
    ''' The setter also merges the value into Ds_AcDatas through SetDatas, which is the dataset the
    ''' lookups here query; the getter returns the assigned dataset, not Ds_AcDatas.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DataSetAcDatas() As TelreNex.DsAcDatas
        Get
            Return m_DataSetAcDatas
        End Get
        Set(ByVal value As TelreNex.DsAcDatas)
            m_DataSetAcDatas = value
            SetDatas(value)
        End Set
    End Property

    ''' <summary>
    ''' Must be non-null before the form is shown, because Form_Shown and GetValues read it
    ''' directly.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PrpColl() As LorbeNia.PropertiesColl
        Get
            Return m_PrpColl
        End Get
        Set(value As LorbeNia.PropertiesColl)
            m_PrpColl = value
        End Set
    End Property

    ''' <summary>
    ''' Changes the title, keeps the label group collapsed and disabled, and lets GetRegValues
    ''' restore held lengths and list indexes only for a new object.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property IsNew() As Boolean
        Get
            Return m_IsNew
        End Get
        Set(ByVal Value As Boolean)
            m_IsNew = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ObjectType() As String
        Get
            Return m_ObjectType
        End Get
        Set(ByVal Value As String)
            m_ObjectType = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property TypeName() As String
        Get
            Return m_TypeName
        End Get
        Set(ByVal Value As String)
            m_TypeName = Value
        End Set
    End Property

    ''' <summary>
    ''' Copied into ChpLongdépart by Form_Shown and read back from that control's Value by SetValues
    ''' on OK; LgFin, LgHorizontal and LgTotale follow the same route.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LgDepart() As Double
        Get
            Return m_LgDepart
        End Get
        Set(ByVal Value As Double)
            m_LgDepart = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LgFin() As Double
        Get
            Return m_LgFin
        End Get
        Set(ByVal Value As Double)
            m_LgFin = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LgHorizontal() As Double
        Get
            Return m_LgHorizontal
        End Get
        Set(ByVal Value As Double)
            m_LgHorizontal = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LgTotale() As Double
        Get
            Return m_LgTotale
        End Get
        Set(ByVal Value As Double)
            m_LgTotale = Value
        End Set
    End Property

    ''' <summary>
    ''' Written back from ChpUR on OK. Form_Shown can first replace it with the sum or difference
    ''' when a UR request is pending.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property UR() As Double
        Get
            Return m_UR
        End Get
        Set(ByVal Value As Double)
            m_UR = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Diamètre() As String
        Get
            Return m_Diametre
        End Get
        Set(ByVal Value As String)
            m_Diametre = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property FirstDiamètre() As String
        Get
            Return m_FirstDiametre
        End Get
        Set(ByVal Value As String)
            m_FirstDiametre = Value
        End Set
    End Property

    ''' <summary>
    ''' Add and Remove UR set this without closing the form; it is consumed the next time Form_Shown
    ''' runs.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property BtnResult() As ObpBtnResult
        Get
            Return m_BtnResult
        End Get
        Set(ByVal Value As ObpBtnResult)
            m_BtnResult = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property AsEtiquette() As Boolean
        Get
            Return m_AsEtiquette
        End Get
        Set(ByVal Value As Boolean)
            m_AsEtiquette = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Property Tarif() As String
        Get
            Dim sRetVal As String

            sRetVal = m_Tarif
            Return sRetVal
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Property NoArticle() As String
        Get
            Dim sRetVal As String

            sRetVal = m_NoArticle
            Return sRetVal
        End Get
        Set(ByVal Value As String)
            m_NoArticle = Value
        End Set
    End Property

    ''' <summary>
    ''' Applied to LstLongdépart.SelectedIndex at the end of Form_Shown. When PrpColl has items,
    ''' GetRegValues overwrites it first, either from the registry or with 0.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Property IndexLDEPART() As Integer
        Get
            Return m_IndexLDEPART
        End Get
        Set(ByVal Value As Integer)
            m_IndexLDEPART = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Property IndexLFin() As Integer
        Get
            Return m_IndexLFin
        End Get
        Set(ByVal Value As Integer)
            m_IndexLFin = Value
        End Set
    End Property

#End Region

#Region " Méthodes "
    ''' <summary>
    ''' Fills both label choice combos with 0 = "Non" and 1 = "Oui"; NullText shows "Oui" while
    ''' nothing is selected. GetRegValues later picks the stored index, which defaults to 1.
    ''' </summary>
    Private Sub InitList()
        Dim pComboUR As UltraWinEditors.UltraComboEditor = Me.LstUR_ETI

        pComboUR.Items.Clear()
        pComboUR.Items.Add(0, "Non")
        pComboUR.Items.Add(1, "Oui")
        CType(pComboUR, TextEditorControlBase).NullText = "Oui"

        Dim pComboDiam As UltraWinEditors.UltraComboEditor = Me.LstDiamètre_ETI

        pComboDiam.Items.Clear()
        pComboDiam.Items.Add(0, "Non")
        pComboDiam.Items.Add(1, "Oui")
        CType(pComboDiam, TextEditorControlBase).NullText = "Oui"

        ' This selection does not update any fields, because FormLoaded is still False during
        ' Load.
        If CbObjectType.Rows.Count > 0 Then CbObjectType.Rows(0).Selected = True
    End Sub

    ''' <summary>
    ''' InitList runs before InitGroupe, and InitGroupe attaches the expand handlers only after it
    ''' has measured the groups.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitList()
        InitGroupe()
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim sMsg As String
        Dim dVal As Double

        ' Lets the form finish painting before any confirmation box appears.
        Application.DoEvents()
        FormLoaded = True
        ' The count message is built only for a pending add or remove request and is used just
        ' below.
        Select Case m_BtnResult
            Case ObpBtnResult.AddUR, ObpBtnResult.RemoveUR
                If m_NbObjSel = 1 Then
                    sMsg = m_NbObjSel.ToString & " Tube Inox sélectionné"
                Else
                    sMsg = m_NbObjSel.ToString & " Tubes Inox sélectionnés"
                End If
                If m_IdemLayer Then sMsg = sMsg & " dans le Calque " & m_LayerName
        End Select

        Select Case m_BtnResult
            Case ObpBtnResult.AddUR
                ' Nothing is asked when the amount is 0. Example: ChpUR "12" with m_UR 5 gives 17
                ' on add and 7 on subtract; with m_UR 20, a subtract gives -8, which is clamped to
                ' 0.
                If m_UR > 0 Then
                    If MessageBox.Show(sMsg & vbCrLf & "Voulez-vous Additionner les unités de Raccordement ?.", "Sélection de tubes Inox", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        dVal = CDbl(ChpUR.Text) + m_UR
                        Me.ChpUR.Text = dVal.ToString
                        m_UR = dVal
                    End If
                End If

            Case ObpBtnResult.RemoveUR
                If m_UR > 0 Then
                    If MessageBox.Show(sMsg & vbCrLf & "Voulez-vous Soustraire les unités de Raccordement ?.", "Sélection de tubes Inox", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        dVal = CDbl(ChpUR.Text) - m_UR
                        If dVal < 0.0 Then dVal = 0.0
                        Me.ChpUR.Text = dVal.ToString
                        m_UR = dVal
                    End If
                End If
        End Select

        ' Cleared before the fill so that a later Shown does not repeat the adjustment.
        m_BtnResult = ObpBtnResult.None
        Try
            ' Suppresses the length list handler while the fields and list indexes are set below.
            EnabledList = True
            ' Shows the caller's lengths, UR, tariff and article number.
            GetValues()
            ' With properties present, GetRegValues may replace the start and end lengths with
            ' held values, so both texts are written again. The total is rebuilt from horizontal +
            ' start + end instead of using LgTotale; for example 2 + 0.5 + 0.3 gives 2.8.
            If m_PrpColl.Count > 0 Then
                Me.ChpLongdépart.Select()
                Me.ChpLongdépart.SelectAll()
                GetRegValues()
                Me.ChpLongdépart.Text = m_LgDepart.ToString()
                Me.ChpLongFin.Text = m_LgFin.ToString()
                Me.ChpLongTotal.Text = (m_LgHorizontal + m_LgDepart + m_LgFin).ToString()
                SetObjectType()
                If Not m_IsNew Then
                    If m_AsEtiquette Then
                        Me.GrpEtiquette.Expanded = True
                        Me.GrpEtiquette.Enabled = True
                    Else
                        Me.GrpEtiquette.Expanded = False
                        Me.GrpEtiquette.Enabled = False
                    End If
                    Me.Text = " Propriétés d'un tube (Edit)"
                Else
                    Me.GrpEtiquette.Expanded = False
                    Me.GrpEtiquette.Enabled = False
                    Me.Text = " Propriétés d'un tube (Nouvelle)"
                End If
            Else
                ' An empty collection gets only the type selection, with no registry restore and
                ' no label group setup.
                SetObjectType()
            End If
            Me.LstLongdépart.SelectedIndex = m_IndexLDEPART
            Me.LstLongFin.SelectedIndex = m_IndexLFin
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation du Module : CFObjProperties_Shown" & vbCrLf & ex.Message, "Erreur d'initialisation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Always restores list events, and turns the length list handler back on for the user.
            EnabledList = False
            Me.LstDiametre.EventManager.AllEventsEnabled = True
            Me.CbObjectType.EventManager.AllEventsEnabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Every value shown comes from the fields, not from the retrieved collection items, so the
    ''' caller must set the properties beforehand.
    ''' </summary>
    Private Sub GetValues()
        m_PrpItem = m_PrpColl.Item(100)
        Me.ChpLongdépart.Text = m_LgDepart.ToString()

        m_PrpItem = m_PrpColl.Item(101)
        Me.ChpLongFin.Text = m_LgFin.ToString()

        m_PrpItem = m_PrpColl.Item(102)
        Me.ChpLongHorizontal.Text = m_LgHorizontal.ToString()

        m_PrpItem = m_PrpColl.Item(103)
        Me.ChpLongTotal.Text = m_LgTotale.ToString()

        m_PrpItem = m_PrpColl.Item(104)
        Me.ChpUR.Text = m_UR.ToString()

        StatusBar.Panels("Tarif").Text = m_Tarif
        StatusBar.Panels("NoArticle").Text = m_NoArticle

    End Sub

    ''' <summary>
    ''' Order matters: the control values are read into the fields first, then those fields are
    ''' stored in the collection, and SetRegValues later saves the same fields.
    ''' </summary>
    Private Sub SetValues()
        m_PrpColl.Item(1).Data = m_ObjectType
        m_PrpColl.Item(3).Data = m_TypeName

        m_LgDepart = ChpLongdépart.Value
        m_LgFin = ChpLongFin.Value
        m_LgHorizontal = ChpLongHorizontal.Value
        m_LgTotale = ChpLongTotal.Value
        m_UR = ChpUR.Value

        m_PrpColl.Item(100).Data = m_LgDepart
        m_PrpColl.Item(101).Data = m_LgFin
        m_PrpColl.Item(102).Data = m_LgHorizontal
        m_PrpColl.Item(103).Data = m_LgTotale
        m_PrpColl.Item(104).Data = m_UR
        m_PrpColl.Item(105).Data = m_Diametre
    End Sub

    ''' <summary>
    ''' Saves two levels of preferences. The SSOBJPROPERTIES key holds the last type, the option
    ''' boxes and the length texts; a subkey per object type holds lengths, label choices, UR,
    ''' diameter text and prefix.
    ''' </summary>
    Private Sub SetRegValues()
        '-SSOBJPROPERTIES
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "ObjectType", m_ObjectType, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "TypeName", m_TypeName, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "OptHoldValues", Me.OptHoldValues.Checked, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "OptIdemLayer", Me.OptIdemLayer.Checked, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "LDEPART", Me.ChpLongdépart.Text, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "LFIN", Me.ChpLongFin.Text, False)

        '-SSOBJPROPERTIES\ObjectType
        Dim KeyName As String = IO.Path.Combine("SSOBJPROPERTIES", m_ObjectType)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.CurrentUser, KeyName, "LDEPART", m_LgDepart, False)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.CurrentUser, KeyName, "LFIN", m_LgFin, False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.CurrentUser, KeyName, "IncludeUR", Me.LstUR_ETI.SelectedIndex, False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.CurrentUser, KeyName, "IncludeDiam", Me.LstDiamètre_ETI.SelectedIndex, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.CurrentUser, KeyName, "UR", Me.ChpUR.Text, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.CurrentUser, KeyName, "DIEXT", Me.LstDiametre.Text, False)
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.CurrentUser, KeyName, "Prefixe", Me.ChpPrefixe_ETI.Text, False)
        ' List indexes are stored only for new objects, which matches GetRegValues restoring them
        ' only when IsNew is set.
        If Me.IsNew Then
            MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.CurrentUser, KeyName, "IndexLDEPART", Me.LstLongdépart.SelectedIndex, False)
            MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.CurrentUser, KeyName, "IndexLFIN", Me.LstLongFin.SelectedIndex, False)
        End If
    End Sub

    ''' <summary>
    ''' The subkey comes from the current m_ObjectType, so the type must be set before this runs.
    ''' </summary>
    Private Sub GetRegValues()
        Dim Keyname As String = IO.Path.Combine("SSOBJPROPERTIES", m_ObjectType)

        '-SSOBJPROPERTIES
        Me.OptHoldValues.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "OptHoldValues", False)
        Me.OptIdemLayer.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.CurrentUser, "SSOBJPROPERTIES", "OptIdemLayer", True)

        '-SSOBJPROPERTIES\ObjectType
        Me.LstUR_ETI.SelectedIndex = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.CurrentUser, Keyname, "IncludeUR", 1, False)
        Me.LstDiamètre_ETI.SelectedIndex = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.CurrentUser, Keyname, "IncludeDiam", 1, False)

        ' Held lengths and indexes are restored only for a new object with the hold option on;
        ' otherwise both indexes reset to 0 and the caller's lengths stay.
        If Me.IsNew And Me.OptHoldValues.Checked Then
            m_LgDepart = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.CurrentUser, Keyname, "LDEPART", 0.0, False)
            m_LgFin = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.CurrentUser, Keyname, "LFIN", 0.0, False)
            m_IndexLDEPART = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.CurrentUser, Keyname, "IndexLDEPART", 0, False)
            m_IndexLFin = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.CurrentUser, Keyname, "IndexLFIN", 0, False)

            ' A stored index is kept only if it falls within the items present at this moment and
            ' its text is not empty (VB treats Nothing as "" here). Example: a stored 7 with 5
            ' items becomes 0.
            If m_IndexLDEPART < 0 OrElse m_IndexLDEPART >= Me.LstLongdépart.Items.Count OrElse Me.LstLongdépart.Items(m_IndexLDEPART).ToString() = Nothing Then m_IndexLDEPART = 0
            If m_IndexLFin < 0 OrElse m_IndexLFin >= Me.LstLongFin.Items.Count OrElse Me.LstLongFin.Items(m_IndexLFin).ToString() = Nothing Then m_IndexLFin = 0
        Else
            m_IndexLDEPART = 0
            m_IndexLFin = 0

        End If

    End Sub

    ''' <summary>
    ''' Looks up the columns by name, so a column missing from the bound data throws and ends in the
    ''' message box. Only Diamètre (full width) and Débit are visible; TypeName and NoArticle stay
    ''' hidden but still provide cell values.
    ''' </summary>
    Private Sub LstDiamètre_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles LstDiametre.InitializeLayout
        Try
            Dim Band As UltraGridBand = e.Layout.Bands(0)

            ' Display the column headers
            Band.ColHeadersVisible = True
            Band.HeaderVisible = False

            ' Change the caption
            Dim pColumn As UltraGridColumn = e.Layout.Bands(0).Columns("TypeName")

            pColumn.Hidden = True
            pColumn.Header.Caption = "TypeName"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = 100

            pColumn = e.Layout.Bands(0).Columns("Diamètre")
            pColumn.Hidden = False
            pColumn.Header.Caption = "Diamètre"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = Me.LstDiametre.Width

            pColumn = e.Layout.Bands(0).Columns("Débit")
            pColumn.Hidden = False
            pColumn.Header.Caption = "Débit"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = 50

            pColumn = e.Layout.Bands(0).Columns("NoArticle")
            pColumn.Hidden = True
            pColumn.Header.Caption = "NoArticle"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = 50

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation de la Liste Diamètre" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Events are disabled during the scan and re-enabled just before a match is selected, so only
    ''' a matching row raises RowSelected. Rows that are filtered out are skipped, every match is
    ''' selected and the scan does not stop, and the result is False when nothing matches.
    ''' </summary>
    Private Function SelectDiametre_() As Boolean
        Me.LstDiametre.EventManager.AllEventsEnabled = False
        If Me.LstDiametre.Rows.Count > 0 Then
            Dim row As UltraGridRow

            For Each row In LstDiametre.Rows
                If row.IsFilteredOut = False Then
                    If row.Cells("Diamètre").Text = Me.m_Diametre Then
                        Me.LstDiametre.EventManager.AllEventsEnabled = True
                        row.Selected = True
                        SelectDiametre_ = True
                    End If
                End If
            Next
        End If
        Me.LstDiametre.EventManager.AllEventsEnabled = True
    End Function

    Private Sub LstDiamètre_Enter(sender As Object, e As EventArgs) Handles LstDiametre.Enter
        Me.LblRemarque.Text = "Diamètre extérieur du tube"
    End Sub

    ''' <summary>
    ''' Only TypeName is visible. The hidden ObjectType, Prefix, FirstDiamètre and Tarif columns
    ''' supply the values read in CbObjectType_RowSelected, so they must exist.
    ''' </summary>
    Private Sub CbObjectType_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles CbObjectType.InitializeLayout
        Try
            Dim Band As UltraGridBand = e.Layout.Bands(0)

            Band.ColHeadersVisible = False
            Band.HeaderVisible = False

            ' Change the caption
            Dim pColumn As UltraGridColumn = e.Layout.Bands(0).Columns("ObjectType")

            pColumn.Hidden = True
            pColumn.Header.Caption = "ObjectType"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = 100

            pColumn = e.Layout.Bands(0).Columns("TypeName")
            pColumn.Hidden = False
            pColumn.Header.Caption = "TypeName"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = CbObjectType.Width

            pColumn = e.Layout.Bands(0).Columns("Prefix")
            pColumn.Hidden = True
            pColumn.Header.Caption = "Prefix"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = 100

            pColumn = e.Layout.Bands(0).Columns("FirstDiamètre")
            pColumn.Hidden = True
            pColumn.Header.Caption = "FirstDiamètre"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = 100

            pColumn = e.Layout.Bands(0).Columns("Tarif")
            pColumn.Hidden = True
            pColumn.Header.Caption = "Tarif"
            pColumn.CellClickAction = CellClickAction.RowSelect
            pColumn.AllowRowFiltering = DefaultableBoolean.[False]
            pColumn.Width = 100

            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation de la Liste ObjectType" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each call adds equality conditions to the existing ones without clearing them.
    ''' </summary>
    Private Sub SetFilterObjectType()
        Me.CbObjectType.Rows.ColumnFilters("ObjectType").FilterConditions.Add(FilterComparisionOperator.Equals, m_ObjectType)
        Me.CbObjectType.Rows.ColumnFilters("TypeName").FilterConditions.Add(FilterComparisionOperator.Equals, m_TypeName)
    End Sub

    ''' <summary>
    ''' Matches on TypeName only, without case, and also copies the row's prefix into the label
    ''' field. The selection raises RowSelected, which refreshes the type fields once FormLoaded is
    ''' set; the result is False when no row matches.
    ''' </summary>
    Private Function SelectObjectType() As Boolean
        If CbObjectType.Rows.Count > 0 Then
            Dim row As UltraGridRow

            For Each row In Me.CbObjectType.Rows
                If row.Cells("TypeName").Text = Me.m_TypeName Then
                    row.Selected = True
                    ChpPrefixe_ETI.Text = row.Cells("Prefix").Text
                    SelectObjectType = True
                End If
            Next
        End If
    End Function

    Private Sub CbObjectType_Enter(sender As Object, e As EventArgs) Handles CbObjectType.Enter
        LblRemarque.Text = "Diamètre extérieur du tube"
    End Sub

    Private Sub CbMatérielMatériel_EditorButtonClick(sender As Object, e As UltraWinEditors.EditorButtonEventArgs) Handles CbObjectType.EditorButtonClick
    End Sub

    ''' <summary>
    ''' Rebuilds both length lists from Prp_Elevation. A "*Autre*" entry with value 0 is put first
    ''' unless the table has its own. A missing or empty table disables both lists and leaves only
    ''' "*Autre*".
    ''' </summary>
    Private Sub SetLstElevation()
        LstLongdépart.Items.Clear()
        LstLongFin.Items.Clear()

        If Me.Ds_AcDatas.Prp_Elevation Is Nothing Then
            Me.LstLongdépart.Enabled = False
            Me.LstLongFin.Enabled = False
            Me.LstLongdépart.Items.Add(0, "*Autre*")
            Me.LstLongFin.Items.Add(0, "*Autre*")
            Exit Sub
        End If

        Me.LstLongdépart.Enabled = True
        Me.LstLongFin.Enabled = True

        Dim pElevRow As TelreNex.DsAcDatas.Prp_ElevationRow
        Dim bFound As Boolean

        ' Example: rows "1.0" and "1.5" give the items *Autre* (0), 1.0 and 1.5; the chosen item's
        ' DataValue later becomes the length text.
        If Me.Ds_AcDatas.Prp_Elevation.Rows.Count > 0 Then
            For Each pElevRow In Me.Ds_AcDatas.Prp_Elevation.Rows
                If pElevRow.DisplayTexte = "*Autre*" Then
                    bFound = True
                End If
            Next
            If Not bFound Then
                LstLongdépart.Items.Add(0, "*Autre*")
                LstLongFin.Items.Add(0, "*Autre*")
            End If

            For Each pElevRow In Me.Ds_AcDatas.Prp_Elevation.Rows
                LstLongdépart.Items.Add(pElevRow.DataValue, pElevRow.DisplayTexte)
                LstLongFin.Items.Add(pElevRow.DataValue, pElevRow.DisplayTexte)
            Next

        Else
            Me.LstLongdépart.Enabled = False
            Me.LstLongFin.Enabled = False
            Me.LstLongdépart.Items.Add(0, "*Autre*")
            Me.LstLongFin.Items.Add(0, "*Autre*")

        End If
    End Sub

    ''' <summary>
    ''' Opens the elevation dialog modally. On OK both lists are rebuilt, and index 0 is selected in
    ''' each, which through LstLongdépart_Event resets both lengths to that item's value.
    ''' </summary>
    Private Sub LstElevation_EditorButtonClick(sender As Object, e As UltraWinEditors.EditorButtonEventArgs) Handles LstLongFin.EditorButtonClick, LstLongdépart.EditorButtonClick
        Dim pForm As New SylaVo.CFAcElevation
        Dim FormElev As Form = CType(pForm, Form)
        Dim iRowIndex As Integer = Me.CbObjectType.SelectedRow.Index

        FormElev.ShowDialog()
        Select Case FormElev.DialogResult
            Case DialogResult.OK
                SetLstElevation()
                Me.LstLongdépart.SelectedIndex = 0
                Me.LstLongFin.SelectedIndex = 0
            Case DialogResult.Cancel
        End Select
        pForm.Dispose()

    End Sub

    ''' <summary>
    ''' Re-totals the lengths only when all three texts are filled; CDbl parses them with the
    ''' current culture. A validated UR other than "" or "0" re-derives m_Diametre, which SetValues
    ''' stores, without changing the diameter list display.
    ''' </summary>
    Private Sub Chp_Validated(sender As Object, e As EventArgs) Handles ChpLongFin.Validated, ChpLongdépart.Validated, ChpLongHorizontal.Validated, ChpUR.Validated
        Dim ctlName As String = CType(sender, TextBoxPlus).Name

        If ctlName = "ChpLongdépart" OrElse ctlName = "ChpLongFin" OrElse ctlName = "ChpLongHorizontal" Then
            If Me.ChpLongdépart.Text = "" Or Me.ChpLongFin.Text = "" Or Me.ChpLongHorizontal.Text = "" Then Exit Sub
            Dim tmplgTotal As Double = CDbl(Me.ChpLongdépart.Text) + CDbl(Me.ChpLongFin.Text) + CDbl(Me.ChpLongHorizontal.Text)
            Me.ChpLongTotal.Text = tmplgTotal.ToString()
        ElseIf ctlName = "ChpUR" Then
            If Me.ChpUR.Text <> "0" And Me.ChpUR.Text <> "" Then
                m_Diametre = GetDiametre(m_TypeName, CDbl(Me.ChpUR.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The hint is also stored in the label's Tag, because Btn_MouseLeave restores the remark from
    ''' Tag.
    ''' </summary>
    Private Sub LstHover(sender As Object, e As System.EventArgs) Handles LstUR_ETI.Enter, LstDiamètre_ETI.Enter
        Dim ctlName As String = CType(sender, UltraWinEditors.UltraComboEditor).Name
        If ctlName = "LstUR_ETI" Then
            Me.LblRemarque.Text = "Unité de raccordement à utiliser pour l'étiquette"
        ElseIf ctlName = "LstDiamètre_ETI" Then
            Me.LblRemarque.Text = "Diamètre extérieur à utiliser pour l'étiquette"
        End If
        Me.LblRemarque.Tag = Me.LblRemarque.Text
    End Sub

    ''' <summary>
    ''' Like LstHover, stores the hint in Tag so it can be restored after a button hover.
    ''' </summary>
    Private Sub ChpHover(sender As Object, e As System.EventArgs) Handles ChpLongdépart.Enter, ChpLongFin.Enter, ChpLongHorizontal.Enter, ChpLongTotal.Enter, ChpUR.Enter, ChpPrefixe_ETI.Enter
        Dim ctlName As String = CType(sender, TextBoxPlus).Name
        If ctlName = "ChpLongdépart" Then
            Me.LblRemarque.Text = "Longueur de départ"
        ElseIf ctlName = "ChpLongFin" Then
            Me.LblRemarque.Text = "Longueur de Fin"
        ElseIf ctlName = "ChpLongHorizontal" Then
            Me.LblRemarque.Text = "Longueur Horizontal"
        ElseIf ctlName = "ChpLongTotal" Then
            Me.LblRemarque.Text = "Longueur Totale"
        ElseIf ctlName = "ChpUR" Then
            Me.LblRemarque.Text = "Unité de raccordement du tronçon"
        ElseIf ctlName = "LstDiamètre" Then
            Me.LblRemarque.Text = "Diamètre extérieur du tube"
        ElseIf ctlName = "ChpPrefixe_ETI" Then
            Me.LblRemarque.Text = "Préfixe à utiliser pour l'étiquette"
        End If
        Me.LblRemarque.Tag = Me.LblRemarque.Text
    End Sub

    ''' <summary>
    ''' Only the visible text is cleared; Tag keeps the last hint.
    ''' </summary>
    Private Sub ChpLeave(sender As Object, e As System.EventArgs) Handles ChpLongdépart.Leave, ChpLongFin.Leave, ChpLongHorizontal.Leave, ChpLongTotal.Leave, ChpUR.Leave
        Me.LblRemarque.Text = ""
    End Sub

    ''' <summary>
    ''' Measures each group expanded and collapsed to get the height each one adds. For example, 200
    ''' expanded and 20 collapsed gives 180. Both groups end expanded, and the handlers are attached
    ''' last so the measuring toggles do not resize the form.
    ''' </summary>
    Private Sub InitGroupe()
        Dim iHeightProp As Integer
        Dim iHeightSend As Integer
        Dim iCtrlHeight As Integer
        Dim iCtrlTop As Integer

        GrpProperties.Expanded = True
        GrpEtiquette.Expanded = True
        iHeightProp = GrpProperties.Height
        iHeightSend = GrpEtiquette.Height

        GrpProperties.Expanded = False
        GrpEtiquette.Expanded = False
        iCtrlHeight = GrpProperties.Height
        iCtrlTop = GrpEtiquette.Height

        Me.HeightPropertiesDiff = iHeightProp - iCtrlHeight
        Me.HeightEtiquetteDiff = iHeightSend - iCtrlTop

        GrpProperties.Expanded = True
        GrpEtiquette.Expanded = True

        AddHandler GrpProperties.ExpandedStateChanged, AddressOf OnGroupBoxExpandedStateChanged
        AddHandler GrpEtiquette.ExpandedStateChanged, AddressOf OnGroupBoxExpandedStateChanged
    End Sub

    Private HeightPropertiesDiff As Integer
    Private HeightEtiquetteDiff As Integer
    ''' <summary>
    ''' Collapsing shrinks the form by the group's stored difference and moves up every direct child
    ''' control whose top is below the group; expanding does the opposite. Form_Shown collapsing the
    ''' label group therefore shrinks the form too.
    ''' </summary>
    Private Sub OnGroupBoxExpandedStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctlGrp As UltraExpandableGroupBox = CType(sender, UltraExpandableGroupBox)
        If ctlGrp Is Nothing Then Exit Sub
        Dim iHeighDiff As Integer
        Dim pControl As Control
        If ctlGrp Is GrpProperties Then
            iHeighDiff = HeightPropertiesDiff
        Else
            iHeighDiff = HeightEtiquetteDiff
        End If

        If Not ctlGrp.Expanded Then iHeighDiff = iHeighDiff * -1
        Me.Height = Me.Height + iHeighDiff
        For Each pControl In Me.Controls
            If ctlGrp.Location.Y < pControl.Location.Y Then pControl.Location = New Point(pControl.Location.X, pControl.Location.Y + iHeighDiff)
        Next

    End Sub

    ''' <summary>
    ''' Cancel closes without writing anything back. OK calls SetValues before SetRegValues, so the
    ''' registry gets the values just read from the controls. Add and Remove UR only record the
    ''' request, reset the selection count and take the layer option, and the form stays open.
    ''' </summary>
    Private Sub BtnClick(sender As Object, e As EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAddUR.Click, BtnRemoveUR.Click
        Dim ctlName As String = CType(sender, UltraButton).Name
        If ctlName = "BtnAnnuler" Then
            m_BtnResult = ObpBtnResult.None
            Me.Close()

        ElseIf ctlName = "BtnOk" Then
            m_BtnResult = ObpBtnResult.None
            SetValues()
            SetRegValues()
            Me.Close()

        ElseIf ctlName = "BtnAddUR" Then
            m_NbObjSel = 0
            m_BtnResult = ObpBtnResult.AddUR
            m_IdemLayer = Me.OptIdemLayer.Checked
            m_LayerName = ""
            Me.LblRemarque.Text = Me.HldRemarque
            Me.ChpUR.Select()

        ElseIf ctlName = "BtnRemoveUR" Then
            m_NbObjSel = 0
            m_BtnResult = ObpBtnResult.RemoveUR
            m_IdemLayer = Me.OptIdemLayer.Checked
            m_LayerName = ""
            Me.LblRemarque.Text = Me.HldRemarque
            Me.ChpUR.Select()
        End If
    End Sub

    ''' <summary>
    ''' Restores the hint from Tag, which the Enter handlers set, not from HldRemarque.
    ''' </summary>
    Private Sub Btn_MouseLeave(sender As Object, e As EventArgs) Handles BtnAddUR.MouseLeave, BtnRemoveUR.MouseLeave
        Dim tmpBtn As UltraButton = CType(sender, UltraButton)
        Me.LblRemarque.Text = CStr(LblRemarque.Tag)
    End Sub

    ''' <summary>
    ''' Saves the current remark so a click on Add or Remove UR can bring it back.
    ''' </summary>
    Private Sub Btn_MouseHover(sender As Object, e As EventArgs) Handles BtnAddUR.MouseHover, BtnRemoveUR.MouseHover
        Dim tmpBtn As UltraButton = CType(sender, UltraButton)
        Me.HldRemarque = Me.LblRemarque.Text
        Dim ctlName As String = tmpBtn.Name
        If ctlName = "BtnAddUR" Then
            Me.LblRemarque.Text = "Additionne des unitées de raccordements en sélectionnant des Tubes Inox"
        ElseIf ctlName = "BtnRemoveUR" Then
            Me.LblRemarque.Text = "Soustrait des unitées de raccordements en sélectionnant des Tubes Inox"
        End If
    End Sub

    ''' <summary>
    ''' Ignored until Form_Shown sets FormLoaded. It copies the type's hidden columns into the
    ''' fields, computes the flow floor from the first diameter, shows the current diameter or else
    ''' the first one, and rebuilds the length lists. The article number is left unchanged.
    ''' </summary>
    Private Sub CbObjectType_RowSelected(sender As Object, e As RowSelectedEventArgs) Handles CbObjectType.RowSelected
        If Me.FormLoaded Then
            If Not e.Row Is Nothing Then
                Me.m_ObjectType = e.Row.Cells("ObjectType").Text
                Me.m_TypeName = e.Row.Cells("TypeName").Text
                Me.m_Tarif = e.Row.Cells("Tarif").Text
                Me.m_PrefixEtiquette = e.Row.Cells("Prefix").Text
                Me.m_FirstDiametre = e.Row.Cells("FirstDiamètre").Text
                m_MinDebit = MinDébit(m_TypeName, Me.m_FirstDiametre)
                Me.ChpPrefixe_ETI.Text = Me.m_PrefixEtiquette
                Me.LstDiametre.Enabled = (Me.LstDiametre.Rows.Count > 0)
                If Me.LstDiametre.Rows.Count > 0 Then
                    If Me.m_Diametre <> String.Empty Then
                        Me.LstDiametre.Text = Me.m_Diametre
                    ElseIf Me.m_FirstDiametre <> String.Empty Then
                        Me.LstDiametre.Text = Me.m_FirstDiametre
                    End If
                End If
                SetLstElevation()
                StatusBar.Panels("Tarif").Text = m_Tarif
                StatusBar.Panels("NoArticle").Text = m_NoArticle
            End If
        End If
    End Sub

    ''' <summary>
    ''' The article number and diameter come from the chosen row; the tariff shown is still the
    ''' object type's.
    ''' </summary>
    Private Sub LstDiamètre_RowSelected(sender As Object, e As RowSelectedEventArgs) Handles LstDiametre.RowSelected
        If e.Row IsNot Nothing Then
            m_NoArticle = e.Row.Cells("NoArticle").Text
            m_Diametre = e.Row.Cells("Diamètre").Text
            StatusBar.Panels("Tarif").Text = m_Tarif
            StatusBar.Panels("NoArticle").Text = m_NoArticle
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus forward to the next tab stop, wrapping at the end.
    ''' </summary>
    Private Sub Uce_KeyDown(sender As Object, e As KeyEventArgs) Handles LstLongdépart.KeyDown, LstLongFin.KeyDown
        Dim UltraCmb As UltraWinEditors.UltraComboEditor = CType(sender, UltraWinEditors.UltraComboEditor)
        If e.KeyCode = Keys.Enter Then
            Dim ctlName As String = UltraCmb.Name
            If ctlName = "LstLongdépart" Then
                Me.SelectNextControl(LstLongdépart, True, True, True, True)
            ElseIf ctlName = "LstLongFin" Then
                Me.SelectNextControl(LstLongFin, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub Ucb_KeyDown(sender As Object, e As KeyEventArgs) Handles LstDiametre.KeyDown
        Dim UltraCmb As UltraWinGrid.UltraCombo = CType(sender, UltraWinGrid.UltraCombo)
        If e.KeyCode = Keys.Enter Then
            Dim ctlName As String = UltraCmb.Name
            If ctlName = "CbObjectType" Then
                Me.SelectNextControl(CbObjectType, True, True, True, True)
            ElseIf ctlName = "LstDiametre" Then
                Me.SelectNextControl(LstDiametre, True, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen item's value into the matching length field and re-totals as Chp_Validated
    ''' does. Example: picking "*Autre*" sets the field to "0", so start 0 + end 0.3 + horizontal 2
    ''' gives 2.3.
    ''' </summary>
    Private Sub LstLongdépart_Event(sender As Object, e As EventArgs) Handles LstLongdépart.SelectionChanged, LstLongFin.SelectionChanged
        If EnabledList Then Exit Sub
        Dim cName As String = CType(sender, UltraWinEditors.UltraComboEditor).Name
        If cName = "LstLongdépart" Then
            Me.ChpLongdépart.Text = CType(LstLongdépart.Value, String)
        ElseIf cName = "LstLongFin" Then
            Me.ChpLongFin.Text = CType(LstLongFin.Value, String)
        End If

        If Me.ChpLongdépart.Text = "" Or Me.ChpLongFin.Text = "" Or Me.ChpLongHorizontal.Text = "" Then Exit Sub
        Dim tmplgTotal As Double = CDbl(Me.ChpLongdépart.Text) + CDbl(Me.ChpLongFin.Text) + CDbl(Me.ChpLongHorizontal.Text)
        Me.ChpLongTotal.Text = tmplgTotal.ToString()

    End Sub

    ''' <summary>
    ''' Returns the diameter of the first row for this type, sorted by ascending flow, whose Débit
    ''' is at least the requested flow. Example: flows 1, 2 and 4 with a request of 2.5 give the row
    ''' with 4; a request above 4 gives "". A zero or negative flow returns "", and an exception
    ''' leaves "".
    ''' </summary>
    Private Function GetDiametre(TypeName As String, Débit As Double) As String
        Dim Diametre As String = ""

        If Débit > 0.0 Then
            ' Raises the flow to the type's minimum first; a request of 1 with a floor of 3 is
            ' looked up as 3.
            If m_MinDebit > 0.0 AndAlso Débit < m_MinDebit Then Débit = m_MinDebit
            Try
                If Me.Ds_AcDatas.Prp_Calibrage.Rows.Count > 0 Then
                    ' Single quotes are doubled so the name stays one literal in the filter
                    ' expression.
                    Dim sWhere As String = "TypeName='" & Replace(TypeName, "'", "''") & "'"
                    Dim sSort As String = "Débit ASC"
                    Dim listRows() As DataRow = Me.Ds_AcDatas.Prp_Calibrage.Select(sWhere, sSort)
                    If listRows.Length > 0 Then
                        For i As Integer = 0 To listRows.GetUpperBound(0)
                            Dim dVal As Double = CDbl(listRows(i).Item("Débit"))
                            If Débit <= dVal Then
                                Diametre = listRows(i).Item("Diamètre").ToString
                                Exit For
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception

            End Try
        End If

        Return Diametre
    End Function

    ''' <summary>
    ''' Returns the Débit of the first calibrage row matching both type and diameter, or 0 when none
    ''' matches or the query throws; GetDiametre treats 0 as no floor.
    ''' </summary>
    Private Function MinDébit(TypeName As String, Diamètre As String) As Double
        Dim pDebit As Double = 0.0

        Try
            If Me.Ds_AcDatas.Prp_Calibrage.Rows.Count > 0 Then
                Dim sWhere As String = "TypeName='" & Replace(TypeName, "'", "''") & "' And Diamètre='" & Replace(Diamètre, "'", "''") & "'"
                Dim listRows() As DataRow = Me.Ds_AcDatas.Prp_Calibrage.Select(sWhere)
                If listRows.Length > 0 Then
                    pDebit = CDbl(listRows(0).Item("Débit"))
                End If
            End If
        Catch ex As Exception
            pDebit = 0.0
        End Try

        Return pDebit
    End Function

    ''' <summary>
    ''' Public entry point that discards whether a row matched.
    ''' </summary>
    Public Sub SetObjectType()
        SelectObjectType()
    End Sub

    ''' <summary>
    ''' Does nothing when the (ObjectType, TypeName) pair is found by primary key. Otherwise it
    ''' takes the first TypeName of the same object type, and an object type with no rows leaves
    ''' m_TypeName unchanged. Find with two values needs a two-column primary key, and any throw
    ''' clears m_TypeName.
    ''' </summary>
    Public Sub GetFirstObjectType()
        Try
            If Not Me.Ds_AcDatas.Prp_ObjectType Is Nothing Then
                If Me.Ds_AcDatas.Prp_ObjectType.Count > 0 Then
                    Dim aprimkeys(1) As Object

                    aprimkeys(0) = Me.m_ObjectType
                    aprimkeys(1) = Me.m_TypeName
                    If Me.Ds_AcDatas.Prp_ObjectType.Rows.Find(aprimkeys) Is Nothing Then
                        Dim sWhere As String = "ObjectType='" & Replace(Me.m_ObjectType, "'", "''") & "'"
                        Dim pRows() As DataRow = Me.Ds_AcDatas.Prp_ObjectType.Select(sWhere)
                        If pRows Is Nothing Then
                            Me.m_TypeName = ""
                        Else
                            If pRows.Length > 0 Then
                                Me.m_TypeName = pRows(0).Item("TypeName").ToString()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Me.m_TypeName = ""
        End Try
    End Sub

    ''' <summary>
    ''' Prefers the FirstDiamètre of the selected type row when it has this TypeName, and otherwise the first Diamètre from
    ''' Prp_Calibrage in ascending order. With no selected row, the exception is swallowed and "" is
    ''' returned.
    ''' </summary>
    Public Function GetFirstDiamètre(ObjectType As String, TypeName As String) As String
        Dim Diamètre As String = String.Empty

        Try
            ' Both text comparisons ignore case under Option Compare Text.
            If CbObjectType.SelectedRow.Cells("FirstDiamètre").Text = "" OrElse CbObjectType.SelectedRow.Cells("TypeName").Text <> TypeName Then
                If Me.Ds_AcDatas.Prp_Calibrage IsNot Nothing Then
                    If Me.Ds_AcDatas.Prp_Calibrage.Count > 0 Then

                        '-Recherche le Diamètre
                        Dim sWhere As String = "TypeName='" & Replace(TypeName, "'", "''") & "'"
                        Dim listRows() As DataRow = Me.Ds_AcDatas.Prp_Calibrage.Select(sWhere, "Diamètre ASC")
                        If Not listRows Is Nothing Then
                            If listRows.Length > 0 Then
                                Diamètre = listRows(0).Item("Diamètre").ToString
                            End If
                        End If
                    End If
                End If
            Else
                Diamètre = CbObjectType.SelectedRow.Cells("FirstDiamètre").Text
            End If
        Catch ex As Exception

        End Try

        Return Diamètre
    End Function

    ''' <summary>
    ''' Ctrl+Alt+L only processes pending messages.
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.Alt And e.Control Then
            Select Case e.KeyCode
                Case Keys.L
                    Application.DoEvents()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' DataSet.Merge updates rows that match by primary key and adds the others, so assigning the
    ''' same data again does not duplicate keyed rows. A failure shows a message and returns False.
    ''' </summary>
    Private Function SetDatas(DataSet As TelreNex.DsAcDatas) As Boolean
        Try
            Ds_AcDatas.Merge(DataSet)
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' True when at least one Prp_ObjectType row has this object type; a missing or empty table, or
    ''' a throw, gives False.
    ''' </summary>
    Public Function ExistObjectType(ObjectType As String) As Boolean
        Dim bRetVal As Boolean = False
        Try
            If Not Me.Ds_AcDatas.Prp_ObjectType Is Nothing Then
                If Me.Ds_AcDatas.Prp_ObjectType.Count > 0 Then
                    Dim sFilter As String = "ObjectType='" & Replace(ObjectType, "'", "''") & "'"
                    Dim listRows() As DataRow = Me.Ds_AcDatas.Prp_ObjectType.Select(sFilter)
                    If listRows IsNot Nothing AndAlso listRows.Length > 0 Then
                        bRetVal = True
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

        Return bRetVal
    End Function

    ''' <summary>
    ''' An empty name returns Nothing without a lookup. The first row with this TypeName is
    ''' returned whatever the primary key, and a throw returns Nothing.
    ''' </summary>
    Public Function GetTypeName(TypeName As String) As TelreNex.DsAcDatas.Prp_ObjectTypeRow
        Dim pRetVal As TelreNex.DsAcDatas.Prp_ObjectTypeRow = Nothing

        Try
            If TypeName <> "" Then
                If Not Me.Ds_AcDatas.Prp_ObjectType Is Nothing Then
                    If Me.Ds_AcDatas.Prp_ObjectType.Count > 0 Then
                        Dim pRows() As DataRow = Me.Ds_AcDatas.Prp_ObjectType.Select("TypeName='" & Replace(TypeName, "'", "''") & "'")
                        If pRows.Length > 0 Then pRetVal = CType(pRows(0), TelreNex.DsAcDatas.Prp_ObjectTypeRow)
                    End If
                End If
            End If

        Catch ex As Exception
            pRetVal = Nothing
        End Try

        Return pRetVal
    End Function

    Private Sub OptHoldValues_CheckedChanged(sender As Object, e As EventArgs) Handles OptHoldValues.CheckedChanged
        Dim bChecked As Boolean = Me.OptHoldValues.Checked
    End Sub

#End Region

End Class
End Namespace
