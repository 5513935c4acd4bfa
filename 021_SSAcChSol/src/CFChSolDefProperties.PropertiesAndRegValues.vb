' Holds option values for this form in private fields and exposes them through properties, some of
' which read or write the form's controls directly instead of a field. Values travel in one
' direction per method: GetRegValues fills fields and some checkboxes from the SSCHSOL registry
' key under HKEY_CURRENT_USER, SetValues copies fields into controls, and SetRegValues writes
' fields and checkbox states back. Both constructors take data sets and a connection from two
' OleDb data servers before calling SetDatas. Form_Shown needs the order registry read, then
' control fill, then layer list setup.
Imports System.IO

Imports MelviBex
Imports MelviBex.CsFileFolder
Imports MelviBex.CsAcColor
Imports MelviBex.CsAcLayer
Imports MelviBex.CsRegistre

Partial Public Class CFChSolDefProperties
	Inherits System.Windows.Forms.Form

	Public EnableEvents As Boolean = True
	''' <summary>
	''' Declared WithEvents so Handles clauses in this class can react to events of either server;
	''' each constructor assigns both before anything reads their data sets.
	''' </summary>
	Private WithEvents ObjCatalogueServer As TelreNex.CsCatalogueOleDbServer
    Private WithEvents ObjAcDatasServer As TelreNex.CsAcDatasOleDbServer

    ''' <summary>
    ''' Default loop length limit, replaced by the LongMax registry value in GetRegValues and
    ''' restored to 80 by SetDefautValues.
    ''' </summary>
    Private m_LongBoucleMax As Double = 80
    Private m_Surface As Double = 0
    ''' <summary>
    ''' These starting values match the defaults and fallbacks GetRegValues later passes to
    ''' CtrlValue, so the form shows the same numbers whether or not the registry holds a value.
    ''' </summary>
    Private m_EcartExt As Double = NbExt_Max
    ''' <summary>
    ''' The interior spacing starts from EcartExt_Max, not an interior constant, matching the
    ''' default and fallback used when EcartInt is read from the registry.
    ''' </summary>
    Private m_EcartInt As Double = EcartExt_Max
    Private m_DistanceMur As Double = NbExt_Max

    Private m_Reste As Double = 0


    Private m_Sens As Integer = 0

    ''' <summary>
    ''' Persisted as the DWORD NbBordExt with default 1.
    ''' </summary>
    Private m_NbBordExt As Integer = 1

    ''' <summary>
    ''' Field initializers run before the constructor body; Form_Load and SetDefautValues compute
    ''' both paths again.
    ''' </summary>
    Private m_AppPath As String = CsFileFolder.GetAppPath
    Private m_SupportPath As String = CsFileFolder.GetRacineSupportFolderPath

    Private m_TypeNames As List(Of String)

    Private m_MinWidth As Double = 100
    Private m_MinHeight As Double = 100

    ''' <summary>
    ''' Shown in ChpEcartAjust by SetValues but neither read nor written by the registry methods, so
    ''' it keeps EcartExt_Max unless SetDefautValues or other code changes it.
    ''' </summary>
    Private m_EcartIntAjust As Double = EcartExt_Max

    ''' <summary>
    ''' Later limited by GetRegValues to a range that depends on the exterior spacing.
    ''' </summary>
    Private m_Rayon As Double = 5

    ''' <summary>
    ''' Three layer collections that callers may replace as a whole through the properties below.
    ''' </summary>
    Private m_DwgLayerColl As New MelviBex.LayerColl
    Private m_StandardColl As New MelviBex.LayerColl
    Private m_CadNormLayerColl As New MelviBex.LayerColl

    ''' <summary>
    ''' ACI colour index for inserted items; SetValues treats 0 and 256 as special cases, and the
    ''' value is stored as the DWORD InsLayerColorIndex.
    ''' </summary>
    Private m_InsLayerColorIndex As Int16 = 40

    ''' <summary>
    ''' The setter also writes the enum name into LstEchelle, but the getter returns only the field,
    ''' so editing the list does not change this property.
    ''' </summary>
    Property InsUnits As SSInsUnits
        Get
            Return m_InsUnits
        End Get
        Set(value As SSInsUnits)
            m_InsUnits = value

            LstEchelle.Text = m_InsUnits.ToString
        End Set
    End Property

    Property ScaleFactor As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(value As Double)
            m_ScaleFactor = value
        End Set
    End Property

    Property DwgLayerColl As MelviBex.LayerColl
        Get
            Return m_DwgLayerColl
        End Get
        Set(value As MelviBex.LayerColl)
            m_DwgLayerColl = value
        End Set
    End Property

    Property StandardLayerColl As MelviBex.LayerColl
        Get
            Return m_StandardColl
        End Get
        Set(value As MelviBex.LayerColl)
            m_StandardColl = value
        End Set
    End Property

    Property CadNormLayerColl As MelviBex.LayerColl
        Get
            Return m_CadNormLayerColl
        End Get
        Set(value As MelviBex.LayerColl)
            m_CadNormLayerColl = value
        End Set
    End Property

    ''' <summary>
    ''' The getter overwrites the field on every read: the CbLayers text when OptInsToLayer is
    ''' checked, otherwise an empty string, so a value given to the setter is lost at the next read.
    ''' SetRegValues saves the field directly, so it stores whatever the last read or set left
    ''' there.
    ''' </summary>
    Property InsLayerName As String
        Get
            If OptInsToLayer.Checked Then m_InsLayerName = CbLayers.Text Else m_InsLayerName = String.Empty
            Return m_InsLayerName
        End Get
        Set(value As String)
            m_InsLayerName = value
        End Set
    End Property


    Property InsLayerColorIndex As Int16
        Get
            Return m_InsLayerColorIndex
        End Get
        Set(value As Int16)
            m_InsLayerColorIndex = value
        End Set
    End Property

    Property InsLayerItem As MelviBex.LayerItem
        Get
            Return m_InsLayerItem
        End Get
        Set(value As MelviBex.LayerItem)
            m_InsLayerItem = value
        End Set
    End Property

    Property InsAliasName As String
        Get
            Return m_InsAliasName
        End Get
        Set(value As String)
            m_InsAliasName = value
        End Set
    End Property

    Property InsCadNormLayerItem As MelviBex.LayerItem
        Get
            Return m_InsCadNormLayerItem
        End Get
        Set(value As MelviBex.LayerItem)
            m_InsCadNormLayerItem = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the checkbox itself, separate from m_UseCadNorm, which GetRegValues fills and
    ''' SetValues copies into the checkbox.
    ''' </summary>
    Property UseCadNorm As Boolean
        Get
            Return OptUseCadNorm.Checked
        End Get
        Set(value As Boolean)
            OptUseCadNorm.Checked = value
        End Set
    End Property

    Property DwgEtiFileName As String
        Get
            Return m_DwgEtiFileName
        End Get
        Set(value As String)
            m_DwgEtiFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Creates its own servers and takes the data sets and catalogue connection from them; SetDatas
    ''' runs last because it comes after all data sets are assigned.
    ''' </summary>
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        ObjAcDatasServer = New TelreNex.CsAcDatasOleDbServer(TelreNex.sTypeDatas.OleDb, False, True)
        ObjCatalogueServer = New TelreNex.CsCatalogueOleDbServer(False, True)
        Ds_AcDatas = ObjAcDatasServer.DataSetDatas
        Ds_AcLyIsol = ObjAcDatasServer.DataSetLyIsol
        Ds_Catalogue = ObjCatalogueServer.DataSetCatalogue

        CnCatalogue = ObjCatalogueServer.Connection

        SetDatas()

    End Sub

    ''' <summary>
    ''' Reuses servers supplied by the caller and, unlike the default constructor, sets m_DataShared
    ''' to True before SetDatas; Ds_Catalogue comes from the parameter, which is the same object
    ''' just stored in ObjCatalogueServer.
    ''' </summary>
    Sub New(AcDatasServer As TelreNex.CsAcDatasOleDbServer,
            CatalogueServer As TelreNex.CsCatalogueOleDbServer)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        ObjAcDatasServer = AcDatasServer
        ObjCatalogueServer = CatalogueServer

        Ds_AcDatas = ObjAcDatasServer.DataSetDatas
        Ds_AcLyIsol = ObjAcDatasServer.DataSetLyIsol
        Ds_Catalogue = CatalogueServer.DataSetCatalogue

        CnCatalogue = ObjCatalogueServer.Connection

        m_DataShared = True
        SetDatas()

    End Sub

    Property LocalName As String
        Get
            Return m_LocalName
        End Get
        Set(value As String)
            m_LocalName = value
        End Set
    End Property

    ''' <summary>
    ''' Loop number, read from the NoBoucle registry value with default 1.
    ''' </summary>
    Property NoBoucle As Integer
        Get
            Return m_NoBoucle
        End Get
        Set(value As Integer)
            m_NoBoucle = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 while OptZoneExt is unchecked, whatever was stored; the setter always stores.
    ''' Setting 15 with the box unchecked reads back 0, and checking the box later reads back 15.
    ''' </summary>
    Property EcartZoneExt As Double
        Get
            If OptZoneExt.Checked Then Return m_EcartExt Else Return 0
        End Get
        Set(value As Double)
            m_EcartExt = value
        End Set
    End Property

    Property ZoneExt As Boolean
        Get
            Return OptZoneExt.Checked
        End Get
        Set(value As Boolean)
            OptZoneExt.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike EcartZoneExt, no checkbox affects this value.
    ''' </summary>
    Property EcartZoneInt As Double
        Get
            Return m_EcartInt
        End Get
        Set(value As Double)
            m_EcartInt = value
        End Set
    End Property

    Property Surface As Double
        Get
            Return m_Surface
        End Get
        Set(value As Double)
            m_Surface = value
        End Set
    End Property

    Property Debit As Double
        Get
            Return m_Debit
        End Get
        Set(value As Double)
            m_Debit = value
        End Set
    End Property


    Property Reglage As Double
        Get
            Return m_Reglage
        End Get
        Set(value As Double)
            m_Reglage = value
        End Set
    End Property

    Property NoColonne As Integer
        Get
            Return m_NoColonne
        End Get
        Set(value As Integer)
            m_NoColonne = value
        End Set
    End Property

    Property NoCollecteur As Integer
        Get
            Return m_NoCollecteur
        End Get
        Set(value As Integer)
            m_NoCollecteur = value
        End Set
    End Property

    ''' <summary>
    ''' Maps to the label file name only; the resolved full drawing path is kept in DwgEtiFileName.
    ''' </summary>
    Property EtiquetteName As String
        Get
            Return m_EtiFileName
        End Get
        Set(value As String)
            m_EtiFileName = value
        End Set
    End Property
    Property EtiquetteInsert As Boolean
        Get
            Return m_EtiquetteInsert
        End Get
        Set(value As Boolean)
            m_EtiquetteInsert = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by OptArrondir, which GetRegValues loads and SetRegValues saves as OptArrondir.
    ''' </summary>
    Property Arrondir As Boolean
        Get
            Return OptArrondir.Checked
        End Get
        Set(value As Boolean)
            OptArrondir.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Read from the registry and limited by GetRegValues to at most half the exterior spacing
    ''' minus 1.
    ''' </summary>
    Property Rayon As Double
        Get
            Return m_Rayon
        End Get
        Set(value As Double)
            m_Rayon = value
        End Set
    End Property

    Property TypeName As String
        Get
            Return m_TypeName
        End Get
        Set(value As String)
            m_TypeName = value
        End Set
    End Property

    Property Tarif As String
        Get
            Return m_Tarif
        End Get
        Set(value As String)
            m_Tarif = value
        End Set
    End Property

    Property NoArticle As String
        Get
            Return m_NoArticle
        End Get
        Set(value As String)
            m_NoArticle = value
        End Set
    End Property
    ''' <summary>
    ''' Default 16 both in SetDefautValues and as the registry default; SetValues shows it in
    ''' LstDiametre.
    ''' </summary>
    Property Diametre As Double
        Get
            Return m_Diametre
        End Get
        Set(value As Double)
            m_Diametre = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as the LongueurDepart registry value with default 0, like LongueurFin below.
    ''' </summary>
    Public Property LongueurDepart As Double
        Get
            Return m_LongueurDepart
        End Get
        Set(value As Double)
            m_LongueurDepart = value
        End Set
    End Property

    Public Property LongueurFin As Double
        Get
            Return m_LongueurFin
        End Get
        Set(value As Double)
            m_LongueurFin = value
        End Set
    End Property

    ''' <summary>
    ''' Recomputes both paths when the form loads, after the field initializers have already set
    ''' them.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        m_AppPath = CsFileFolder.GetAppPath
        m_SupportPath = CsFileFolder.GetRacineSupportFolderPath
    End Sub

    ''' <summary>
    ''' DoEvents lets pending messages, such as painting, run before the registry reads and list
    ''' filling. GetRegValues must run before SetValues, which copies the loaded fields into
    ''' controls, and the layer list choice reads OptUseCadNorm after SetValues has set it from
    ''' m_UseCadNorm. FormLoaded is set only when every step succeeds; on an exception a message box
    ''' is shown and this method does not set it.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            Application.DoEvents()

            GetRegValues()

            SetValues()

            If OptUseCadNorm.Checked Then
                InitLstAliasCadNorm()
            Else
                InitLstLayers()
            End If
            MajCadNormLayers(False)

            MajStandardLayers(False)

            SetLstGroupe()
            ColorLstLayers()

            FormLoaded = True

        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation des Options EU !." & vbCrLf & ex.Message,
                            "Initialise les options EU",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Clears the ObjAwLayerIsol reference held on the application class.
    ''' </summary>
    Private Sub Form_Closed(sender As Object, e As EventArgs)
        SSAcChSol.SSAcChSolApp.ObjAwLayerIsol = Nothing
    End Sub

    ''' <summary>
    ''' Resets fields only, not controls, so SetValues must run afterwards to show the defaults. The
    ''' label drawing is looked for under the application path first, then under the support path if
    ''' no file exists there; m_EtiPathName stays the application path even after that fallback.
    ''' Checkbox options and layer names are not reset here.
    ''' </summary>
    Sub SetDefautValues()

        m_LongBoucleMax = 80           'M80 Mètres
        m_EcartExt = NbExt_Max
        m_EcartInt = EcartExt_Max
        m_EcartIntAjust = EcartExt_Max
        m_DistanceMur = NbExt_Max

        m_LocalName = "Local"
        m_NoBoucle = 1

        m_Debit = 0
        m_Reglage = 0

        m_NoColonne = 1
        m_NoCollecteur = 1
        m_NbBordExt = 1

        m_AppPath = CsFileFolder.GetAppPath
        m_SupportPath = CsFileFolder.GetRacineSupportFolderPath

        m_EtiPathName = m_AppPath
        m_EtiFileName = "SSEtiChSol_Standard"
        DwgEtiFileName = CsScharedChSol.GetDwgFile(m_EtiPathName, m_EtiFileName)
        If File.Exists(DwgEtiFileName) = False Then DwgEtiFileName = CsScharedChSol.GetDwgFile(m_SupportPath, m_EtiFileName)

        m_EtiquetteInsert = True

        m_Rayon = 5
        m_Diametre = 16

        m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormLayerName

    End Sub

    ''' <summary>
    ''' Saves every option under the SSCHSOL key in HKEY_CURRENT_USER. Numeric and text values come
    ''' from fields while the option flags come from the checkboxes, so the fields must already hold
    ''' the values from the controls before this runs.
    ''' </summary>
    Private Sub SetRegValues()

        ' Enregistre les paramètres dans la base de registre
        SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                 "EtiquettePath", m_EtiPathName, False)
        SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                 "EtiquetteName", m_EtiFileName, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "OptInsEtiquette", m_EtiquetteInsert, False)

        SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                 "LocalName", m_LocalName, False)
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                    "NoBoucle", m_NoBoucle, False)

        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                    "NoColonne", m_NoColonne, False)
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                    "NoCollecteur", m_NoCollecteur, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "DistanceMur", m_DistanceMur, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "EcartExt", m_EcartExt, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "EcartInt", m_EcartInt, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "LongMax", m_LongBoucleMax, False)

        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "NbBordExt", m_NbBordExt, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "Debit", m_Debit, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "Reglage", m_Reglage, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "OptAjuster", OptAjuster.Checked, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "OptAjustEcart", OptAjustEcart.Checked, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                    "OptZoneExt", OptZoneExt.Checked, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                 "OptArrondir", OptArrondir.Checked, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "Rayon", m_Rayon, False)

        ' The two style controls are saved from their current Value, converted with CInt to an
        ' integer for the DWORD.
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "StyleBsInt", CInt(OptBsiStyle.Value), False)

        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                  "StyleBsExt", CInt(OptBseStyle.Value), False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                     "LongueurDepart", m_LongueurDepart, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                    "LongueurFin", m_LongueurFin, False)

        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "Diametre", m_Diametre, False)

        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                    "InsLayerColorIndex", m_InsLayerColorIndex, False)

        SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "InsLayerName", m_InsLayerName, False)

        SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "InsAliasName", m_InsAliasName, False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                   "OptInsToLayer", OptInsToLayer.Checked, False)

        SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                 "LyIsolGroupeName", m_LyIsolGroupeName, False)

        ' Derived from the checkbox: checked gives CadNormLayerName, unchecked gives
        ' ColorLayerName, so a stored CadNormPlusLayerName is replaced on the next save. IIf
        ' returns Object, hence the CInt.
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL", "OptTypeCadNorm",
                    CInt(IIf(OptUseCadNorm.Checked, MelviBex.TypeCadNorm.CadNormLayerName, MelviBex.TypeCadNorm.ColorLayerName)), False)

        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL", "UseCadNorm", OptUseCadNorm.Checked, False)

    End Sub

    ''' <summary>
    ''' Each read passes the default used when the value is missing. The three spacing values also
    ''' go through CtrlValue with a minimum, a maximum and a fallback that match the field
    ''' initializers. Some results go straight into checkboxes and style controls rather than
    ''' fields.
    ''' </summary>
    Private Sub GetRegValues()

        ' Lit les paramètres dans la base de registre
        m_EtiPathName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                 "EtiquettePath", m_AppPath, False)

        m_EtiFileName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                 "EtiquetteName", "SSEtiChSol_Standard", False)

        m_EtiquetteInsert = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                       "OptInsEtiquette", False)

        m_LocalName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                               "LocalName", "Local", False)
        m_NoBoucle = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                 "NoBoucle", 1, False)

        m_NoColonne = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                  "NoColonne", 1, False)

        m_NoCollecteur = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                    "NoCollecteur", 1, False)

        ' NbExt_Max is both the registry default and the CtrlValue fallback for the wall distance.
        m_DistanceMur = CtrlValue(GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                               "DistanceMur", NbExt_Max, False), DistanceMur_Min, DistanceMur_Max, NbExt_Max)

        m_EcartExt = CtrlValue(GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                            "EcartExt", NbExt_Max, False), EcartExt_Min, EcartExt_Max, NbExt_Max)

        m_EcartInt = CtrlValue(GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                            "EcartInt", EcartExt_Max, False), EcartInt_Min, EcartInt_Max, EcartExt_Max)

        m_LongBoucleMax = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                       "LongMax", 80, False)

        m_NbBordExt = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                  "NbBordExt", 1, False)

        m_Debit = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                "Debit", 0, False)

        m_Reglage = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                 "Reglage", 0, False)

        OptAjuster.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                   "OptAjuster", False)

        OptAjustEcart.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                   "OptAjustEcart", True)

        OptZoneExt.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                        "OptZoneExt", False)

        OptArrondir.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                        "OptArrondir", False)

        ' Must come after m_EcartExt is read, since both the upper limit and the fallback are
        ' m_EcartExt / 2 - 1. With an exterior spacing of 20 they are 20 / 2 - 1 = 9; moving this
        ' line earlier would use the previous spacing.
        m_Rayon = CtrlValue(GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                        "Rayon", 5, False), Rayon_Min, m_EcartExt / 2 - 1, m_EcartExt / 2 - 1)

        ' Style defaults are 1 for the interior style and 2 for the exterior style, written
        ' straight into the controls.
        OptBsiStyle.Value = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                        "StyleBsInt", 1, False)

        OptBseStyle.Value = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                        "StyleBsExt", 2, False)


        m_LongueurDepart = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                        "LongueurDepart", 0, False)

        m_LongueurFin = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                "LongueurFin", 0, False)

        m_Diametre = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                   "Diametre", 16, False)

        m_InsLayerColorIndex = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                    "InsLayerColorIndex", 40, False)

        ' Layer name default "0"; the alias below defaults to CHA_SOL_BOUCLES.
        m_InsLayerName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL",
                                   "InsLayerName", "0", False)

        OptInsToLayer.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL", "OptInsToLayer", True)

        m_LyIsolGroupeName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL", "LyIsolGroupeName", "CHSOL", False)

        m_InsAliasName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL", "InsAliasName", "CHA_SOL_BOUCLES", False)

        ' Decides in SetValues whether CbLayers shows the layer name or the alias.
        m_TypeCadNorm = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL", "OptTypeCadNorm", MelviBex.TypeCadNorm.CadNormLayerName, False)

        ' SetRegValues writes this same checkbox state under both UseCadNorm and OptTypeCadNorm.
        m_UseCadNorm = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCHSOL", "UseCadNorm", True)

    End Sub

    ''' <summary>
    ''' Copies fields into controls without touching the registry. The label drawing path is
    ''' resolved with the same application-path then support-path fallback as SetDefautValues.
    ''' </summary>
    Private Sub SetValues()

        Console.WriteLine("SetValues")

        'Page1
        ChpEtiquette.Text = m_EtiFileName
        DwgEtiFileName = CsScharedChSol.GetDwgFile(m_EtiPathName, m_EtiFileName)
        If File.Exists(DwgEtiFileName) = False Then DwgEtiFileName = CsScharedChSol.GetDwgFile(m_SupportPath, m_EtiFileName)
        ' Both refresh calls run after DwgEtiFileName has been resolved.
        GetThumbnailEti()
        SetChpEtiFileName()
        OptInsEtiquette.Checked = m_EtiquetteInsert

        ChpLocalName.Text = m_LocalName : ChpNoBoucle.Value = m_NoBoucle
        ChpNoColonne.Value = m_NoColonne
        ChpNoCollecteur.Value = m_NoCollecteur

        ChpDistanceMur.Value = m_DistanceMur
        ChpEcartExt.Value = m_EcartExt
        ChpEcartInt.Value = m_EcartInt
        ChpLMax.Value = m_LongBoucleMax
        ChpNbBordExt.Value = m_NbBordExt
        ChpEcartAjust.Value = m_EcartIntAjust
        ChpSurface.Value = m_Surface
        ChpDebit.Value = m_Debit
        ChpReglage.Value = m_Reglage

        ChpRayon.Value = m_Rayon

        ChpLongdepart.Value = m_LongueurDepart
        ChpLongFin.Value = m_LongueurFin

        LstDiametre.Value = m_Diametre

        ' ColorLayerName shows the plain layer name, and both CadNorm variants show the alias; any
        ' other value leaves CbLayers text unchanged.
        Select Case m_TypeCadNorm

            Case MelviBex.TypeCadNorm.ColorLayerName
                CbLayers.Text = m_InsLayerName

            Case MelviBex.TypeCadNorm.CadNormLayerName
                CbLayers.Text = m_InsAliasName

            Case MelviBex.TypeCadNorm.CadNormPlusLayerName
                CbLayers.Text = m_InsAliasName

        End Select

        CbGrpIsol.Text = m_LyIsolGroupeName

        ' Set after CbLayers so Form_Shown can next read it to pick which layer list to build.
        OptUseCadNorm.Checked = m_UseCadNorm

        ' Index 0 shows DUBLOC and 256 shows DUCALQUE, both with the ACI 7 swatch; any other index
        ' shows its number and its own colour. The default 40 shows "40" with ACIToSysColor(40).
        Select Case m_InsLayerColorIndex

            Case 0
                ChpInsLayerColorIndex.Text = "DUBLOC"
                LblIndexColor.BackColor = ACIToSysColor(7)

            Case 256
                ChpInsLayerColorIndex.Text = "DUCALQUE"
                LblIndexColor.BackColor = ACIToSysColor(7)

            Case Else
                ChpInsLayerColorIndex.Text = m_InsLayerColorIndex.ToString
                LblIndexColor.BackColor = ACIToSysColor(m_InsLayerColorIndex)

        End Select

    End Sub
End Class
