' Reads the settings of one profile family from the current user's registry and turns them into
' layer descriptions for AutoCAD. Each family has three layers: Tpe, Eti and Cot, each with a
' name, a colour index and, outside the Neutre family, an alias. GetTpeLayers_EU fills the name,
' colour and alias fields, plus the mode value, from the registry section of the selected PrfType,
' falling back to the constants declared below. SetTpeLayers_Eu then builds one of two LayerColl
' collections from those fields, chosen by the mode. The Refresh overloads repeat that
' read-then-build sequence and can pass the result to CsLayers.SetLayers. GetLayersIsol lists
' layer "0" plus the three current layer names.
Imports System.Data.OleDb
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports MelviBex
Imports LorbeNia

Public Class CsAcCadNormEu

#Region "Variables locales"
    ''' <summary>
    ''' Current layer names and colour indexes. GetTpeLayers_EU fills them from the registry; in the
    ''' non-Acad branch, SetTpeLayers_Eu then replaces them with the values resolved by
    ''' CsAcCadNormes.GetAliasLayer.
    ''' </summary>
    Private m_LayerNameTpe As String
    Private m_LayerNameEti As String
    Private m_LayerNameCot As String
    Private m_LayerColorTpe As Short
    Private m_LayerColorEti As Short
    Private m_LayerColorCot As Short

    ''' <summary>
    ''' Only the EU, EP, EG, VE and CH cases assign these aliases; the Neutre case leaves them as
    ''' they were, which is Nothing on a fresh instance. They are only read in the non-Acad branch
    ''' of SetTpeLayers_Eu, and Neutre always takes the Acad branch.
    ''' </summary>
    Private m_AliasNameTpe As String
    Private m_AliasNameEti As String
    Private m_AliasNameCot As String

    ''' <summary>
    ''' Selects the branch SetTpeLayers_Eu takes: exactly TypeCadNorm.Acad builds m_EuDwgLayerColl,
    ''' and any other value, including an integer cast from the registry that matches no member,
    ''' builds m_EuCadNormLayerColl.
    ''' </summary>
    Private m_PrfTypeCadNorm As TypeCadNorm

    ''' <summary>
    ''' In the Acad branch these instances are written in place and added to the collection, so the
    ''' collection and the LayerItem properties share them; the non-Acad branch replaces them with
    ''' the objects GetAliasLayer returns.
    ''' </summary>
    Private m_LayerItemTpe As New LayerItem
    Private m_LayerItemEti As New LayerItem
    Private m_LayerItemCot As New LayerItem

    Private m_PrfType As PrfType

    ''' <summary>
    ''' Only one of the two collections is cleared and rebuilt per SetTpeLayers_Eu call; the other
    ''' keeps whatever it held from an earlier call in the other mode.
    ''' </summary>
    Private m_EuDwgLayerColl As New LayerColl             'Collection des Layers du Dwg
    Private m_EuCadNormLayerColl As New LayerColl
    ''' <summary>
    ''' A single list reused by every GetLayersIsol call, so each call overwrites the contents of a
    ''' list returned earlier.
    ''' </summary>
    Private m_LayersIsol As New ArrayList
#End Region

    ''' <summary>
    ''' The Neutre case of GetTpeLayers_EU takes its defaults from the _EU constants, not from these
    ''' PRF_EU_* values.
    ''' </summary>
    Public Const DEF_PRTPE_LAYERNAME_TPE As String = "PRF_EU_TPE"
    Public Const DEF_PRTPE_LAYERNAME_ETI As String = "PRF_EU_ETI"
    Public Const DEF_PRTPE_LAYERNAME_COT As String = "PRF_EU_COT"
    Public Const DEF_PRTPE_LAYERCOLOR_TPE As Short = 34
    Public Const DEF_PRTPE_LAYERCOLOR_ETI As Short = 7
    Public Const DEF_PRTPE_LAYERCOLOR_COT As Short = 1
    Public Const DEF_PRTPE_EN_GROUPE_ISOL As String = "PRFNEUTRE"

    '###################################################################################################################
    '###############################################  PROFILE EU  ######################################################
    '###################################################################################################################
    '========================== PROFILE EU ==========================
    Public Const REGNET_SECTION_EUPE As String = "SSEUPE"
    ''' <summary>
    ''' Each profile block holds the registry section name, three default layer names, three default
    ''' aliases, three default colour indexes, and a group name. The defaults apply when the
    ''' registry supplies no value; for example, EP starts with colours 150, 12 and 84 for Tpe, Eti
    ''' and Cot.
    ''' </summary>
    Public Const DEF_PRTPE_LAYERNAME_TPE_EU As String = "EU_INCOS_TPE"
    Public Const DEF_PRTPE_LAYERNAME_ETI_EU As String = "EU_INCOS_ETI"
    Public Const DEF_PRTPE_LAYERNAME_COT_EU As String = "EU_INCOS_COT"
    Public Const DEF_PRTPE_ALIASNAME_TPE_EU As String = "SAN_EU_INCOS_TPE"
    Public Const DEF_PRTPE_ALIASNAME_ETI_EU As String = "SAN_EU_INCOS_ETI"
    Public Const DEF_PRTPE_ALIASNAME_COT_EU As String = "SAN_EU_INCOS_COT"
    Public Const DEF_PRTPE_LAYERCOLOR_TPE_EU As Short = 34
    Public Const DEF_PRTPE_LAYERCOLOR_ETI_EU As Short = 7
    Public Const DEF_PRTPE_LAYERCOLOR_COT_EU As Short = 1
    Public Const DEF_PRTPE_EU_GROUPE_ISOL As String = "PRFEU"

    '===================================================================================================================
    '###############################################  PROFILE EP  ######################################################
    '===================================================================================================================
    '========================== PROFILE EP ==========================
    Public Const REGNET_SECTION_EPPE As String = "SSEPPE"
    Public Const DEF_PRTPE_LAYERNAME_TPE_EP As String = "EP_INCOS_TPE"
    Public Const DEF_PRTPE_LAYERNAME_ETI_EP As String = "EP_INCOS_ETI"
    Public Const DEF_PRTPE_LAYERNAME_COT_EP As String = "EP_INCOS_COT"
    Public Const DEF_PRTPE_ALIASNAME_TPE_EP As String = "SAN_EP_INCOS_TPE"
    Public Const DEF_PRTPE_ALIASNAME_ETI_EP As String = "SAN_EP_INCOS_ETI"
    Public Const DEF_PRTPE_ALIASNAME_COT_EP As String = "SAN_EP_INCOS_COT"
    Public Const DEF_PRTPE_LAYERCOLOR_TPE_EP As Short = 150
    Public Const DEF_PRTPE_LAYERCOLOR_ETI_EP As Short = 12
    Public Const DEF_PRTPE_LAYERCOLOR_COT_EP As Short = 84
    Public Const DEF_PRTPE_EP_GROUPE_ISOL As String = "PRFEP"

    '###################################################################################################################
    '###############################################  PROFILE EG  ######################################################
    '###################################################################################################################
    '========================== PROFILE EG ==========================
    Public Const REGNET_SECTION_EGPE As String = "SSEGPE"
    Public Const DEF_PRTPE_LAYERNAME_TPE_EG As String = "EG_INCOS_TPE"
    Public Const DEF_PRTPE_LAYERNAME_ETI_EG As String = "EG_INCOS_ETI"
    ''' <summary>
    ''' The EG and VE Cot defaults end in "_COTE", while the EU and EP ones end in "_COT".
    ''' </summary>
    Public Const DEF_PRTPE_LAYERNAME_COT_EG As String = "EG_INCOS_COTE"
    Public Const DEF_PRTPE_ALIASNAME_TPE_EG As String = "SAN_EG_INCOS_TPE"
    Public Const DEF_PRTPE_ALIASNAME_ETI_EG As String = "SAN_EG_INCOS_ETI"
    Public Const DEF_PRTPE_ALIASNAME_COT_EG As String = "SAN_EG_INCOS_COT"
    Public Const DEF_PRTPE_LAYERCOLOR_TPE_EG As Short = 42
    Public Const DEF_PRTPE_LAYERCOLOR_ETI_EG As Short = 5
    Public Const DEF_PRTPE_LAYERCOLOR_COT_EG As Short = 6
    Public Const DEF_PRTPE_EG_GROUPE_ISOL As String = "PRFEG"

    '###################################################################################################################
    '###############################################  PROFILE VE  ######################################################
    '###################################################################################################################
    '========================== PROFILE VE ==========================
    Public Const REGNET_SECTION_VEPE As String = "SSVEPE"
    Public Const DEF_PRTPE_LAYERNAME_TPE_VE As String = "VE_INCOS_TPE"
    Public Const DEF_PRTPE_LAYERNAME_ETI_VE As String = "VE_INCOS_ETI"
    Public Const DEF_PRTPE_LAYERNAME_COT_VE As String = "VE_INCOS_COTE"
    Public Const DEF_PRTPE_ALIASNAME_TPE_VE As String = "SAN_VE_INCOS_TPE"
    Public Const DEF_PRTPE_ALIASNAME_ETI_VE As String = "SAN_VE_INCOS_ETI"
    Public Const DEF_PRTPE_ALIASNAME_COT_VE As String = "SAN_VE_INCOS_COT"
    Public Const DEF_PRTPE_LAYERCOLOR_TPE_VE As Short = 160
    Public Const DEF_PRTPE_LAYERCOLOR_ETI_VE As Short = 7
    Public Const DEF_PRTPE_LAYERCOLOR_COT_VE As Short = 1
    Public Const DEF_PRTPE_VE_GROUPE_ISOL As String = "PRFVE"

    '###################################################################################################################
    '###############################################  PROFILE BRIROREN (PRF)  ###############################################
    '###################################################################################################################
    '========================== PRFTP ==========================
    Public Const REGNET_SECTION_PCTPRFPE As String = "PCTEUPE"
    ''' <summary>
    ''' The CH profile is stored under its own section, PCTEUPE, and its Tpe default layer name is
    ''' also repeated literally in the CH case of GetTpeLayers_EU.
    ''' </summary>
    Public Const DEF_PRTPE_LAYERNAME_TPE_CH As String = "BRIROREN_CHASSIS_EU"
    Public Const DEF_PRTPE_LAYERNAME_ETI_CH As String = "BRIROREN_CHASSIS_EU_ETI"
    Public Const DEF_PRTPE_LAYERNAME_COT_CH As String = "BRIROREN_CHASSIS_EU_COTE"
    Public Const DEF_PRTPE_ALIASNAME_TPE_CH As String = "PCTCH_EU_TPE"
    Public Const DEF_PRTPE_ALIASNAME_ETI_CH As String = "PCTCH_EU_ETI"
    Public Const DEF_PRTPE_ALIASNAME_COT_CH As String = "PCTCH_EU_COT"
    Public Const DEF_PRTPE_LAYERCOLOR_TPE_CH As Short = 32
    Public Const DEF_PRTPE_LAYERCOLOR_ETI_CH As Short = 7
    Public Const DEF_PRTPE_LAYERCOLOR_COT_CH As Short = 1
    Public Const DEF_PRTPE_CH_GROUPE_ISOL As String = "BRIROREN_CHASSIS_EU"

    '*********************************************************************************************************
    '************************************** Propriétés publiques *********************************************
    '*********************************************************************************************************

#Region "Propriétés publiques"

    ''' <summary>
    ''' Leaves names and aliases as Nothing, colours at 0 and both collections empty. The caller
    ''' must set PrfType and call a Refresh overload before using the layer values.
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' Sets the profile type, reads the registry, and builds the collection for the resulting mode,
    ''' all within construction.
    ''' </summary>
    Sub New(PrfType As PrfType)
        MyBase.New
        m_PrfType = PrfType
        ' This EUPE-section value, which defaults to Acad, survives only if PrfType matches none
        ' of GetTpeLayers_EU's cases; every listed case assigns m_PrfTypeCadNorm itself.
        m_PrfTypeCadNorm = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "OptTypeCadNorm", TypeCadNorm.Acad, False), TypeCadNorm)
        ' GetTpeLayers_EU must run before SetTpeLayers_Eu, because the latter consumes the fields
        ' the former fills.
        GetTpeLayers_EU(PrfType)
        SetTpeLayers_Eu()
    End Sub


    ''' <summary>
    ''' Setting PrfType alone rereads nothing; the new value is used at the next Refresh() or
    ''' Refresh(MajColor).
    ''' </summary>
    Public Property PrfType() As PrfType
        Get
            Return m_PrfType
        End Get
        Set(ByVal Value As PrfType)
            m_PrfType = Value
        End Set
    End Property

    ''' <summary>
    ''' A value set here lasts until the next GetTpeLayers_EU call, since every listed case
    ''' overwrites it. Calling SetTpeLayers_Eu directly after setting it switches branches without
    ''' rereading the registry.
    ''' </summary>
    Public Property PrfTypeCadNorm() As TypeCadNorm
        Get
            Return m_PrfTypeCadNorm
        End Get
        Set(ByVal Value As TypeCadNorm)
            m_PrfTypeCadNorm = Value
        End Set
    End Property


    ''' <summary>
    ''' Filled only while the mode is Acad, with the three reused LayerItem instances in the order
    ''' Tpe, Eti, Cot.
    ''' </summary>
    Public Property EuDwgLayerColl() As LayerColl
        Get
            Return m_EuDwgLayerColl
        End Get
        Set(ByVal Value As LayerColl)
            m_EuDwgLayerColl = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled only while the mode is not Acad, with the three items returned by GetAliasLayer in
    ''' the order Tpe, Eti, Cot.
    ''' </summary>
    Public Property EuCadNormLayerColl() As LayerColl
        Get
            Return m_EuCadNormLayerColl
        End Get
        Set(ByVal Value As LayerColl)
            m_EuCadNormLayerColl = Value
        End Set
    End Property


    ''' <summary>
    ''' An item assigned here is written in place and added by the Acad branch of SetTpeLayers_Eu,
    ''' but discarded and replaced by the non-Acad branch.
    ''' </summary>
    Public Property LayerItemTpe() As LayerItem
        Get
            Return m_LayerItemTpe
        End Get
        Set(ByVal Value As LayerItem)
            m_LayerItemTpe = Value
        End Set
    End Property

    Public Property LayerItemEti() As LayerItem
        Get
            Return m_LayerItemEti
        End Get
        Set(ByVal Value As LayerItem)
            m_LayerItemEti = Value
        End Set
    End Property

    Public Property LayerItemCot() As LayerItem
        Get
            Return m_LayerItemCot
        End Get
        Set(ByVal Value As LayerItem)
            m_LayerItemCot = Value
        End Set
    End Property

    ''' <summary>
    ''' The alias values are passed to CsAcCadNormes.GetAliasLayer in the non-Acad branch; Refresh
    ''' overwrites them from the registry for every case except Neutre.
    ''' </summary>
    Public Property AliasNameTpe() As String
        Get
            AliasNameTpe = m_AliasNameTpe
        End Get
        Set(ByVal Value As String)
            m_AliasNameTpe = Value
        End Set
    End Property

    Public Property AliasNameEti() As String
        Get
            AliasNameEti = m_AliasNameEti
        End Get
        Set(ByVal Value As String)
            m_AliasNameEti = Value
        End Set
    End Property

    Public Property AliasNameCot() As String
        Get
            AliasNameCot = m_AliasNameCot
        End Get
        Set(ByVal Value As String)
            m_AliasNameCot = Value
        End Set
    End Property

    '***************************************************************************************************
    '*                      Layer du Tpe (Pliage)
    '***************************************************************************************************
    Public Property LayerNameTpe() As String
        Get
            ' Changing a name or colour through these properties does not touch the collections
            ' until SetTpeLayers_Eu runs, and any Refresh overload first overwrites them with
            ' registry values.
            LayerNameTpe = m_LayerNameTpe
        End Get
        Set(ByVal Value As String)
            m_LayerNameTpe = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as Short because every registry colour passes through Convert.ToInt16 before it is
    ''' stored here.
    ''' </summary>
    Public Property LayerColorTpe() As Short
        Get
            LayerColorTpe = m_LayerColorTpe
        End Get
        Set(ByVal Value As Short)
            m_LayerColorTpe = Value
        End Set
    End Property

    '***************************************************************************************************
    '*                      Layer des Etiquettes de texte
    '***************************************************************************************************
    Public Property LayerNameEti() As String
        Get
            LayerNameEti = m_LayerNameEti
        End Get
        Set(ByVal Value As String)
            m_LayerNameEti = Value
        End Set
    End Property

    Public Property LayerColorEti() As Short
        Get
            LayerColorEti = m_LayerColorEti
        End Get
        Set(ByVal Value As Short)
            m_LayerColorEti = Value
        End Set
    End Property

    '***************************************************************************************************
    '*                      Layer des Cotations
    '***************************************************************************************************
    Public Property LayerNameCot() As String
        Get
            LayerNameCot = m_LayerNameCot
        End Get
        Set(ByVal Value As String)
            m_LayerNameCot = Value
        End Set
    End Property

    Public Property LayerColorCot() As Short
        Get
            LayerColorCot = m_LayerColorCot
        End Get
        Set(ByVal Value As Short)
            m_LayerColorCot = Value
        End Set
    End Property

#End Region

    '*********************************************************************************************************
    '*                           Rafraichir les infos de la famille des profiles
    '*********************************************************************************************************

    Public Sub Refresh()
        ' Rereads the registry for the stored profile type and rebuilds the layer collection
        ' without pushing anything to the drawing.
        GetTpeLayers_EU(m_PrfType)
        SetTpeLayers_Eu()
    End Sub

    '*********************************************************************************************************
    '*                           Rafraichir les infos de la famille des profiles
    '*********************************************************************************************************
    Public Sub Refresh(ByVal MajColor As Boolean)
        ' The fields are reread and the collection rebuilt first, so SetLayers receives the
        ' current registry values rather than stale ones.
        GetTpeLayers_EU(m_PrfType)
        SetTpeLayers_Eu()
        ' EuDwgLayerColl is applied in Acad mode, EuCadNormLayerColl in any other mode.
        CsLayers.SetLayers(If(m_PrfTypeCadNorm = TypeCadNorm.Acad, m_EuDwgLayerColl, m_EuCadNormLayerColl), MajColor)
    End Sub

    '*********************************************************************************************************
    '*                           Rafraichir les infos de la famille des profiles
    '*********************************************************************************************************
    Public Sub Refresh(ByVal PrfType As PrfType, ByVal MajColor As Boolean)
        ' The new type is stored before the reread, so later Refresh() and Refresh(MajColor) calls
        ' keep using it.
        m_PrfType = PrfType
        GetTpeLayers_EU(m_PrfType)
        SetTpeLayers_Eu()
        CsLayers.SetLayers(If(m_PrfTypeCadNorm = TypeCadNorm.Acad, m_EuDwgLayerColl, m_EuCadNormLayerColl), MajColor)
    End Sub

    '*******************************************************************************************************************
    '*******************************************************************************************************************
    '*    Affectation des propriétés 'Name & Color' et 'Alias' du Layer du Tpe                                         *
    '*******************************************************************************************************************

    Private Sub GetTpeLayers_EU(ByVal PrfType As PrfType)
        ' A value that matches no Case leaves every field, including the mode, as it was.
        Select Case PrfType
            ' Neutre forces the Acad mode and reads the _Eu-named keys from the SSPRFPE section,
            ' falling back to the EU defaults. For example, with nothing stored there, the names
            ' become EU_INCOS_TPE, EU_INCOS_ETI and EU_INCOS_COT, with colours 34, 7 and 1.
            Case GarriVia.PrfType.Neutre
                Me.m_PrfTypeCadNorm = TypeCadNorm.Acad

                Me.m_LayerNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "LayerNameTpe_Eu", DEF_PRTPE_LAYERNAME_TPE_EU, False)
                Me.m_LayerNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "LayerNameEti_Eu", DEF_PRTPE_LAYERNAME_ETI_EU, False)
                Me.m_LayerNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "LayerNameCot_Eu", DEF_PRTPE_LAYERNAME_COT_EU, False)

                ' Convert.ToInt16 throws an OverflowException if a stored DWORD lies outside
                ' -32768..32767, so one bad registry colour aborts the whole refresh.
                Me.m_LayerColorTpe = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "LayerColorTpe_Eu", DEF_PRTPE_LAYERCOLOR_TPE_EU, False))
                Me.m_LayerColorEti = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "LayerColorEti_Eu", DEF_PRTPE_LAYERCOLOR_ETI_EU, False))
                Me.m_LayerColorCot = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "LayerColorCot_Eu", DEF_PRTPE_LAYERCOLOR_COT_EU, False))

            Case GarriVia.PrfType.EU
                ' Unlike the constructor's read, the families from here on default to
                ' TypeCadNorm.Eu when no mode is stored, so they normally take the alias branch of
                ' SetTpeLayers_Eu.
                Me.m_PrfTypeCadNorm = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "OptTypeCadNorm", TypeCadNorm.Eu, False), TypeCadNorm)

                Me.m_LayerNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "LayerNameTpe_Eu", DEF_PRTPE_LAYERNAME_TPE_EU, False)
                Me.m_LayerNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "LayerNameEti_Eu", DEF_PRTPE_LAYERNAME_ETI_EU, False)
                Me.m_LayerNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "LayerNameCot_Eu", DEF_PRTPE_LAYERNAME_COT_EU, False)

                Me.m_LayerColorTpe = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "LayerColorTpe_Eu", DEF_PRTPE_LAYERCOLOR_TPE_EU, False))
                Me.m_LayerColorEti = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "LayerColorEti_Eu", DEF_PRTPE_LAYERCOLOR_ETI_EU, False))
                Me.m_LayerColorCot = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "LayerColorCot_Eu", DEF_PRTPE_LAYERCOLOR_COT_EU, False))

                ' The alias reads pass True as the last argument, where the name, colour and mode
                ' reads pass False.
                Me.m_AliasNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "AliasNameTpe_Eu", DEF_PRTPE_ALIASNAME_TPE_EU, True)
                Me.m_AliasNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "AliasNameEti_Eu", DEF_PRTPE_ALIASNAME_ETI_EU, True)
                Me.m_AliasNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EUPE, "AliasNameCot_Eu", DEF_PRTPE_ALIASNAME_COT_EU, True)

            Case GarriVia.PrfType.EP
                Me.m_PrfTypeCadNorm = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "OptTypeCadNorm", TypeCadNorm.Eu, False), TypeCadNorm)

                Me.m_LayerNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "LayerNameTpe_Ep", DEF_PRTPE_LAYERNAME_TPE_EP, False)
                Me.m_LayerNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "LayerNameEti_Ep", DEF_PRTPE_LAYERNAME_ETI_EP, False)
                Me.m_LayerNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "LayerNameCot_Ep", DEF_PRTPE_LAYERNAME_COT_EP, False)

                Me.m_LayerColorTpe = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "LayerColorTpe_Ep", DEF_PRTPE_LAYERCOLOR_TPE_EP, False))
                Me.m_LayerColorEti = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "LayerColorEti_Ep", DEF_PRTPE_LAYERCOLOR_ETI_EP, False))
                Me.m_LayerColorCot = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "LayerColorCot_Ep", DEF_PRTPE_LAYERCOLOR_COT_EP, False))

                Me.m_AliasNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "AliasNameTpe_Ep", DEF_PRTPE_ALIASNAME_TPE_EP, True)
                Me.m_AliasNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "AliasNameEti_Ep", DEF_PRTPE_ALIASNAME_ETI_EP, True)
                Me.m_AliasNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EPPE, "AliasNameCot_Ep", DEF_PRTPE_ALIASNAME_COT_EP, True)

            Case GarriVia.PrfType.EG
                Me.m_PrfTypeCadNorm = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "OptTypeCadNorm", TypeCadNorm.Eu, False), TypeCadNorm)

                Me.m_LayerNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "LayerNameTpe_Eg", DEF_PRTPE_LAYERNAME_TPE_EG, False)
                Me.m_LayerNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "LayerNameEti_Eg", DEF_PRTPE_LAYERNAME_ETI_EG, False)
                Me.m_LayerNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "LayerNameCot_Eg", DEF_PRTPE_LAYERNAME_COT_EG, False)

                Me.m_LayerColorTpe = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "LayerColorTpe_Eg", DEF_PRTPE_LAYERCOLOR_TPE_EG, False))
                Me.m_LayerColorEti = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "LayerColorEti_Eg", DEF_PRTPE_LAYERCOLOR_ETI_EG, False))
                Me.m_LayerColorCot = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "LayerColorCot_Eg", DEF_PRTPE_LAYERCOLOR_COT_EG, False))

                Me.m_AliasNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "AliasNameTpe_Eg", DEF_PRTPE_ALIASNAME_TPE_EG, True)
                Me.m_AliasNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "AliasNameEti_Eg", DEF_PRTPE_ALIASNAME_ETI_EG, True)
                Me.m_AliasNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_EGPE, "AliasNameCot_Eg", DEF_PRTPE_ALIASNAME_COT_EG, True)

            ' The VE case reads keys ending in "_Eg", such as LayerNameTpe_Eg, from the SSVEPE
            ' section; values written for VE must use those key names.
            Case GarriVia.PrfType.VE
                Me.m_PrfTypeCadNorm = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "OptTypeCadNorm", TypeCadNorm.Eu, False), TypeCadNorm)

                Me.m_LayerNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "LayerNameTpe_Eg", DEF_PRTPE_LAYERNAME_TPE_VE, False)
                Me.m_LayerNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "LayerNameEti_Eg", DEF_PRTPE_LAYERNAME_ETI_VE, False)
                Me.m_LayerNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "LayerNameCot_Eg", DEF_PRTPE_LAYERNAME_COT_VE, False)

                Me.m_LayerColorTpe = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "LayerColorTpe_Eg", DEF_PRTPE_LAYERCOLOR_TPE_VE, False))
                Me.m_LayerColorEti = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "LayerColorEti_Eg", DEF_PRTPE_LAYERCOLOR_ETI_VE, False))
                Me.m_LayerColorCot = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "LayerColorCot_Eg", DEF_PRTPE_LAYERCOLOR_COT_VE, False))

                Me.m_AliasNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "AliasNameTpe_Eg", DEF_PRTPE_ALIASNAME_TPE_VE, True)
                Me.m_AliasNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "AliasNameEti_Eg", DEF_PRTPE_ALIASNAME_ETI_VE, True)
                Me.m_AliasNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_VEPE, "AliasNameCot_Eg", DEF_PRTPE_ALIASNAME_COT_VE, True)

            ' The CH keys use a lower-case "_ch" suffix under the PCTEUPE section.
            Case GarriVia.PrfType.CH
                Me.m_PrfTypeCadNorm = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "OptTypeCadNorm", TypeCadNorm.Eu, False), TypeCadNorm)

                Me.m_LayerNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "LayerNameTpe_ch", "BRIROREN_CHASSIS_EU", False)
                Me.m_LayerNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "LayerNameEti_ch", DEF_PRTPE_LAYERNAME_ETI_CH, False)
                Me.m_LayerNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "LayerNameCot_ch", DEF_PRTPE_LAYERNAME_COT_CH, False)

                Me.m_LayerColorTpe = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "LayerColorTpe_ch", DEF_PRTPE_LAYERCOLOR_TPE_CH, False))
                Me.m_LayerColorEti = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "LayerColorEti_ch", DEF_PRTPE_LAYERCOLOR_ETI_CH, False))
                Me.m_LayerColorCot = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "LayerColorCot_ch", DEF_PRTPE_LAYERCOLOR_COT_CH, False))

                Me.m_AliasNameTpe = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "AliasNameTpe_ch", DEF_PRTPE_ALIASNAME_TPE_CH, True)
                Me.m_AliasNameEti = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "AliasNameEti_ch", DEF_PRTPE_ALIASNAME_ETI_CH, True)
                Me.m_AliasNameCot = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_PCTPRFPE, "AliasNameCot_ch", DEF_PRTPE_ALIASNAME_COT_CH, True)
        End Select
    End Sub


    ''' <summary>
    ''' Builds the collection matching the current mode from the current fields. It can be called
    ''' directly after changing properties, but it never reads the registry itself.
    ''' </summary>
    Public Sub SetTpeLayers_Eu()
        If m_PrfTypeCadNorm = TypeCadNorm.Acad Then
            ' Clearing first keeps repeated calls from stacking duplicates, because the same three
            ' item instances are added again each time.
            m_EuDwgLayerColl.Clear()
            With m_LayerItemTpe
                .LayerName = m_LayerNameTpe
                .ColorIndex = m_LayerColorTpe
            End With
            ' The item is added by reference, so a later write through LayerItemTpe or a later
            ' call also changes the entry already in the collection.
            m_EuDwgLayerColl.add(m_LayerItemTpe)

            With m_LayerItemEti
                .LayerName = m_LayerNameEti
                .ColorIndex = m_LayerColorEti
            End With
            m_EuDwgLayerColl.add(m_LayerItemEti)

            With m_LayerItemCot
                .LayerName = m_LayerNameCot
                .ColorIndex = m_LayerColorCot
            End With
            m_EuDwgLayerColl.add(m_LayerItemCot)

        Else
            ' Each layer is resolved from its alias, name and colour by
            ' CsAcCadNormes.GetAliasLayer, always with TypeCadNorm.Eu, whatever non-Acad value the
            ' mode holds.
            m_EuCadNormLayerColl.Clear()
            '=========================== Le type du Profil  ===========================
            m_LayerItemTpe = CsAcCadNormes.GetAliasLayer(Me.m_AliasNameTpe, Me.m_LayerNameTpe, Me.m_LayerColorTpe, TypeCadNorm.Eu, False)
            m_EuCadNormLayerColl.add(m_LayerItemTpe)

            ' Copying the resolved name and colour back keeps the LayerName and LayerColor
            ' properties, and GetLayersIsol, consistent with what the collection contains.
            Me.m_LayerNameTpe = m_LayerItemTpe.LayerName
            Me.m_LayerColorTpe = m_LayerItemTpe.ColorIndex

            '=========================== Les Etiquettes de texte  ===========================
            m_LayerItemEti = CsAcCadNormes.GetAliasLayer(Me.m_AliasNameEti, Me.m_LayerNameEti, Me.m_LayerColorEti, TypeCadNorm.Eu, False)
            m_EuCadNormLayerColl.add(m_LayerItemEti)

            Me.m_LayerNameEti = m_LayerItemEti.LayerName
            Me.m_LayerColorEti = m_LayerItemEti.ColorIndex
            '=========================== Les Cotations  ===========================
            m_LayerItemCot = CsAcCadNormes.GetAliasLayer(Me.m_AliasNameCot, Me.m_LayerNameCot, Me.m_LayerColorCot, TypeCadNorm.Eu, False)
            m_EuCadNormLayerColl.add(m_LayerItemCot)

            Me.m_LayerNameCot = m_LayerItemCot.LayerName
            Me.m_LayerColorCot = m_LayerItemCot.ColorIndex
        End If
    End Sub

    ''' <summary>
    ''' Uses the names currently held in the fields and does not reread the registry, so a Refresh
    ''' is needed first for them to match PrfType. The argument is not compared with m_PrfType: any
    ''' listed type returns the same three current names.
    ''' </summary>
    Public Function GetLayersIsol(ByVal PrfType As PrfType) As ArrayList
        m_LayersIsol.Clear()
        With m_LayersIsol
            ' Layer "0" is always the first entry, so the list has four entries for a listed type
            ' and only "0" for an unlisted one. For example, after a Neutre refresh with nothing
            ' stored in the registry, the list is "0", EU_INCOS_TPE, EU_INCOS_ETI, EU_INCOS_COT.
            .Add("0")
            Select Case PrfType
                Case GarriVia.PrfType.Neutre
                    .Add(m_LayerNameTpe)
                    .Add(m_LayerNameEti)
                    .Add(m_LayerNameCot)

                Case GarriVia.PrfType.EU
                    .Add(m_LayerNameTpe)
                    .Add(m_LayerNameEti)
                    .Add(m_LayerNameCot)

                Case GarriVia.PrfType.EP
                    .Add(m_LayerNameTpe)
                    .Add(m_LayerNameEti)
                    .Add(m_LayerNameCot)

                Case GarriVia.PrfType.EG
                    .Add(m_LayerNameTpe)
                    .Add(m_LayerNameEti)
                    .Add(m_LayerNameCot)

                Case GarriVia.PrfType.VE
                    .Add(m_LayerNameTpe)
                    .Add(m_LayerNameEti)
                    .Add(m_LayerNameCot)

                Case GarriVia.PrfType.CH
                    .Add(m_LayerNameTpe)
                    .Add(m_LayerNameEti)
                    .Add(m_LayerNameCot)
            End Select
        End With
        ' The caller receives the class's shared list, not a copy, so the next call clears and
        ' refills the list it is holding.
        GetLayersIsol = m_LayersIsol
    End Function
End Class
