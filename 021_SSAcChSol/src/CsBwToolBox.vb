' Provides helpers for an AutoCAD plug-in that lays out loops of PEMD pipe. CsBwArticle reads
' object-type and calibrage tables through a TelreNex data server and looks up a tariff and
' article number for a diameter. BwPropertiesItem loads per-loop settings from the SSCHSOL
' registry key and clamps the spacing and radius values into fixed ranges. CsInsertBlock places a
' block at a picked point, loading its definition from a DWG file when the drawing lacks it, and
' gives the reference its own attributes. CsLayerLock keeps one shared snapshot of layer lock
' states, so LayersLock must be paired with a later LayersUnLock; because of Option Compare Text,
' string "=" comparisons in this file ignore case.
Option Compare Text

Imports System
Imports System.Collections
Imports System.Linq
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

''' <summary>
''' Both tables are filled once in the constructor, and the PEMD rows are cached then; later lookups
''' filter the same data set again and never refill it.
''' </summary>
Public Class CsBwArticle
    ''' <summary>
    ''' Stays Nothing if filling fails; every lookup then returns Nothing or False instead of
    ''' throwing.
    ''' </summary>
    Private m_DsAcData As TelreNex.DsAcDatas
    Private m_DatasServer As TelreNex.CsAcDatasOleDbServer
    Private m_ObjectTypeRows() As TelreNex.DsAcDatas.Prp_ObjectTypeRow
    Private m_CalibrageRows() As TelreNex.DsAcDatas.Prp_CalibrageRow
    Private m_Tarif As String
    Private m_NoArticle As String
    Private m_Diamètre As Integer

    Public Sub New()
        ' The server is created outside the Try, so an exception from this constructor call
        ' reaches the caller rather than the message box.
        m_DatasServer = New TelreNex.CsAcDatasOleDbServer(TelreNex.sTypeDatas.OleDb, False, True)
        Try
            ' Both tables are filled before DataSetDatas is read, so the cached arrays see both.
            ' On an exception the message box is shown and both row arrays stay Nothing.
            m_DatasServer.FillPrpObjectType(True)
            m_DatasServer.FillPrpCalibrage(True)
            m_DsAcData = m_DatasServer.DataSetDatas
            If m_DsAcData IsNot Nothing Then
                m_ObjectTypeRows = ListObjectType()
                m_CalibrageRows = ListCalibrage()
            End If
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors de l'initialisation du module CsBwArticle !." & vbCrLf & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the array cached at construction: Nothing when the data set or table was empty, else
    ''' every PEMD row, possibly none.
    ''' </summary>
    Public ReadOnly Property ObjectTypeRows() As TelreNex.DsAcDatas.Prp_ObjectTypeRow()
        Get
            Return m_ObjectTypeRows
        End Get
    End Property

    Public ReadOnly Property CalibrageRows() As TelreNex.DsAcDatas.Prp_CalibrageRow()
        Get
            Return m_CalibrageRows
        End Get
    End Property

    Public Property Diamètre() As Integer
        Get
            Return m_Diamètre
        End Get
        Set(ByVal Value As Integer)
            m_Diamètre = Value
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

    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property

    ''' <summary>
    ''' DataTable.Select returns every row whose TypeName is PEMD, as an empty array when none
    ''' match; Nothing is returned only when there is no data set or the table is empty.
    ''' </summary>
    Private Function ListObjectType() As TelreNex.DsAcDatas.Prp_ObjectTypeRow()
        Dim objTypeRows() As TelreNex.DsAcDatas.Prp_ObjectTypeRow = Nothing
        If m_DsAcData IsNot Nothing AndAlso m_DsAcData.Prp_ObjectType.Count > 0 Then
            Dim stFilter As String = "TypeName ='PEMD'"
            objTypeRows = m_DsAcData.Prp_ObjectType.Select(stFilter)
        End If
        Return objTypeRows
    End Function

    Private Function ListCalibrage() As TelreNex.DsAcDatas.Prp_CalibrageRow()
        Dim CalibrageRows() As TelreNex.DsAcDatas.Prp_CalibrageRow = Nothing
        If m_DsAcData IsNot Nothing AndAlso m_DsAcData.Prp_Calibrage.Count > 0 Then
            Dim stFilter As String = "TypeName ='PEMD'"
            CalibrageRows = m_DsAcData.Prp_Calibrage.Select(stFilter)
        End If
        Return CalibrageRows
    End Function

    ''' <summary>
    ''' Returns False, the Boolean default, when there is no calibrage data. Otherwise it goes
    ''' through GetCalibrage, so a check also overwrites Diamètre, and where rows are found, Tarif
    ''' and NoArticle.
    ''' </summary>
    Public Function ExistDiamètre(ByVal Diamètre As Integer) As Boolean
        If m_DsAcData IsNot Nothing AndAlso m_DsAcData.Prp_Calibrage.Count > 0 Then
            Return GetCalibrage(Diamètre) IsNot Nothing
        End If
    End Function

    ''' <summary>
    ''' Looks up the first PEMD calibrage row for a diameter and records Tarif and NoArticle as side
    ''' results that the properties expose afterwards.
    ''' </summary>
    Public Function GetCalibrage(ByVal Diamètre As Integer) As TelreNex.DsAcDatas.Prp_CalibrageRow
        Dim drCalibrage As TelreNex.DsAcDatas.Prp_CalibrageRow = Nothing
        ' Diamètre is stored even when no row matches.
        m_Diamètre = Diamètre
        If m_DsAcData IsNot Nothing Then
            If m_DsAcData.Prp_ObjectType.Count > 0 Then
                Dim stFilter As String = "TypeName ='" & "PEMD" & "'"
                Dim drArticle() As TelreNex.DsAcDatas.Prp_ObjectTypeRow = m_DsAcData.Prp_ObjectType.Select(stFilter)
                ' The tariff comes from the first PEMD object-type row; with none, Tarif keeps its
                ' earlier value.
                If drArticle.Length > 0 Then
                    m_Tarif = drArticle(0).Tarif
                End If
            End If
            If m_DsAcData.Prp_Calibrage.Count > 0 Then
                ' A diameter of 16 gives the filter TypeName ='PEMD' And Diamètre ='16'. The first
                ' matching row wins; with no match the result is Nothing and NoArticle keeps its
                ' earlier value.
                Dim stFilter As String = "TypeName ='" & "PEMD" & "' And Diamètre ='" & Diamètre.ToString & "'"
                Dim drCalibrages() As TelreNex.DsAcDatas.Prp_CalibrageRow = m_DsAcData.Prp_Calibrage.Select(stFilter)
                If drCalibrages.Length > 0 Then
                    drCalibrage = drCalibrages(0)
                    m_NoArticle = drCalibrage.NoArticle
                End If
            End If
        End If
        Return drCalibrage
    End Function
End Class

''' <summary>
''' Holds the settings of one loop; the constructor loads them from the SSCHSOL key under the
''' current user, while the property setters accept any value unchecked.
''' </summary>
Public Class BwPropertiesItem
    Private m_TypeName As String
    Private m_Tarif As String
    Private m_NoArticle As String
    Private m_Diamètre As Double
    Private m_InsLayerName As String

    ''' <summary>
    ''' These starting values give EcartExt 10, EcartInt 25, EcartIntAjust 25 and DistanceMur 10
    ''' before the constructor replaces them with registry values.
    ''' </summary>
    Private m_LongBoucleMax As Double = 80
    Private m_EcartExt As Double = NbExt_Max
    Private m_EcartInt As Double = EcartExt_Max
    Private m_EcartIntAjust As Double = EcartExt_Max
    Private m_DistanceMur As Double = NbExt_Max
    Private m_NbBordExt As Integer = 1
    Private m_NbBoucleExt As Integer 'nbre de boucle entre réservoir et première boucle

    Private m_LocalName As String 'Nom du local
    Private m_NoBoucle As Integer
    Private m_Debit As Double
    Private m_Reglage As Double
    Private m_NoColonne As Integer
    Private m_NoCollecteur As Integer
    Private m_Surface As Double = 0
    Private m_Longueur As Double
    Private m_LongueurDépart As Double
    Private m_LongueurFin As Double
    Private m_AdjustLzone As Double
    Private m_AdjustValue As Double
    Private m_AdjustMinValue As Double
    Private m_EtiquetteName As String
    Private m_EtiquetteInsert As Boolean
    Private m_Arrondir As Boolean
    Private m_Rayon As Double

    ''' <summary>
    ''' The limits are applied only once, in the constructor, through CtrlValue.
    ''' </summary>
    Private Const DistanceMur_Min As Double = 5
    Private Const DistanceMur_Max As Double = 50
    Private Const EcartInt_Min As Double = 5
    Private Const EcartInt_Max As Double = 50
    Private Const EcartExt_Min As Double = 5
    Private Const EcartExt_Max As Double = 25
    Private Const NbExt_Min As Double = 0
    Private Const NbExt_Max As Double = 10
    Private Const Rayon_Min As Double = 1

    Public Sub New()
        ' Each read passes a fallback such as PEMD or 16 alongside the value name.
        m_TypeName = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "TypeName", "PEMD", False)
        m_Tarif = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "Tarif", "SELREVEL", False)
        m_NoArticle = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "NoArticle", "PEMD16", False)
        m_Diamètre = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "Diametre", 16, False)
        m_InsLayerName = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "InsLayerName", "0", False)

        m_LongBoucleMax = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "LongMax", 80, False)
        m_EcartExt = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "EcartExt", NbExt_Max, False)
        m_EcartInt = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "EcartInt", EcartExt_Max, False)
        m_EcartIntAjust = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "EcartIntAjust", EcartExt_Max, False)
        m_DistanceMur = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "DistanceMur", NbExt_Max, False)
        m_NbBordExt = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "NbBordExt", 1, False)
        m_NbBoucleExt = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "NbBoucleExt", 2, False)

        ' An out-of-range stored value is replaced: DistanceMur must lie in 5 to 50, else 10;
        ' EcartExt in 5 to 25, else 10; EcartInt in 5 to 50, else 25. A stored EcartExt of 30
        ' becomes 10. EcartIntAjust, LongMax and the counts are not range-checked.
        m_DistanceMur = CtrlValue(m_DistanceMur, DistanceMur_Min, DistanceMur_Max, NbExt_Max)
        m_EcartExt = CtrlValue(m_EcartExt, EcartInt_Min, EcartExt_Max, NbExt_Max)
        m_EcartInt = CtrlValue(m_EcartInt, EcartInt_Min, EcartInt_Max, EcartExt_Max)

        m_LongBoucleMax = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "LongMax", 80, False)
        m_NbBordExt = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "NbBordExt", 1, False)

        m_LocalName = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "LocalName", "Local", False)
        m_NoBoucle = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "NoBoucle", 1, False)
        m_Debit = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "Debit", 0, False)
        m_Reglage = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "Reglage", 0, False)
        m_NoColonne = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "NoColonne", 1, False)
        m_NoCollecteur = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "NoCollecteur", 1, False)
        ' Surface and Longueur are not read from the registry; they start at 0 for each new item.
        m_Surface = 0
        m_Longueur = 0
        m_LongueurDépart = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "LongueurDepart", 0, False)
        m_LongueurFin = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "LongueurFin", 0, False)

        m_AdjustLzone = 0
        m_AdjustValue = 0
        m_AdjustMinValue = 0
        m_EtiquetteName = CsScharedChSol.GetChSolEtiFileName()
        m_EtiquetteInsert = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "OptInsEtiquette", False)
        m_Arrondir = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "OptArrondir", False)
        m_Rayon = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HkeyCurrentUser, "SSCHSOL", "Rayon", 5, False)
        ' The upper bound depends on the already checked EcartExt, so this line must stay after
        ' the EcartExt check. With EcartExt 10 the range is 1 to 4, and the fallback radius of 5
        ' becomes 4; with EcartExt 5 the bound is 1.5.
        m_Rayon = CtrlValue(m_Rayon, Rayon_Min, m_EcartExt / 2 - 1, m_EcartExt / 2 - 1)

    End Sub

    ''' <summary>
    ''' Bounds are inclusive and both tests use the original Value: (3, 5, 50, 10) gives 10, while
    ''' (50, 5, 50, 10) keeps 50.
    ''' </summary>
    Private Function CtrlValue(ByVal Value As Double, ByVal MinValue As Double, ByVal MaxValue As Double, ByVal DefValue As Double) As Double
        CtrlValue = Value
        If Value < MinValue Then CtrlValue = DefValue
        If Value > MaxValue Then CtrlValue = DefValue
    End Function

    Public Property TypeName() As String
        Get
            Return m_TypeName
        End Get
        Set(ByVal Value As String)
            m_TypeName = Value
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

    Public Property Diamètre() As Double
        Get
            Return m_Diamètre
        End Get
        Set(ByVal Value As Double)
            m_Diamètre = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the field loaded from the registry value InsLayerName, whose fallback is
    ''' "0".
    ''' </summary>
    Public Property InsItemName() As String
        Get
            Return m_InsLayerName
        End Get
        Set(ByVal Value As String)
            m_InsLayerName = Value
        End Set
    End Property

    Public Property LongMax() As Double
        Get
            Return m_LongBoucleMax
        End Get
        Set(ByVal Value As Double)
            m_LongBoucleMax = Value
        End Set
    End Property

    Public Property EcartZoneExt() As Double
        Get
            Return m_EcartExt
        End Get
        Set(ByVal Value As Double)
            m_EcartExt = Value
        End Set
    End Property

    Public Property EcartZoneInt() As Double
        Get
            Return m_EcartInt
        End Get
        Set(ByVal Value As Double)
            m_EcartInt = Value
        End Set
    End Property

    Public Property EcartZoneIntAdjust() As Double
        Get
            Return m_EcartIntAjust
        End Get
        Set(ByVal Value As Double)
            m_EcartIntAjust = Value
        End Set
    End Property

    Public Property DistanceMur() As Double
        Get
            Return m_DistanceMur
        End Get
        Set(ByVal Value As Double)
            m_DistanceMur = Value
        End Set
    End Property

    Public Property NbBordExt() As Integer
        Get
            Return m_NbBordExt
        End Get
        Set(ByVal Value As Integer)
            m_NbBordExt = Value
        End Set
    End Property

    Public Property NbBoucleExt() As Integer
        Get
            Return m_NbBoucleExt
        End Get
        Set(ByVal Value As Integer)
            m_NbBoucleExt = Value
        End Set
    End Property

    Public Property LocalName() As String
        Get
            Return m_LocalName
        End Get
        Set(ByVal Value As String)
            m_LocalName = Value
        End Set
    End Property

    Public Property NoBoucle() As Integer
        Get
            Return m_NoBoucle
        End Get
        Set(ByVal Value As Integer)
            m_NoBoucle = Value
        End Set
    End Property

    Public Property Débit() As Double
        Get
            Return m_Debit
        End Get
        Set(ByVal Value As Double)
            m_Debit = Value
        End Set
    End Property

    Public Property Réglage() As Double
        Get
            Return m_Reglage
        End Get
        Set(ByVal Value As Double)
            m_Reglage = Value
        End Set
    End Property

    Public Property NoColonne() As Integer
        Get
            Return m_NoColonne
        End Get
        Set(ByVal Value As Integer)
            m_NoColonne = Value
        End Set
    End Property

    Public Property NoCollecteur() As Integer
        Get
            Return m_NoCollecteur
        End Get
        Set(ByVal Value As Integer)
            m_NoCollecteur = Value
        End Set
    End Property

    Public Property Surface() As Double
        Get
            Return m_Surface
        End Get
        Set(ByVal Value As Double)
            m_Surface = Value
        End Set
    End Property

    Public Property EtiquetteName() As String
        Get
            Return m_EtiquetteName
        End Get
        Set(ByVal Value As String)
            m_EtiquetteName = Value
        End Set
    End Property

    Public Property EtiquetteInsert() As Boolean
        Get
            Return m_EtiquetteInsert
        End Get
        Set(ByVal Value As Boolean)
            m_EtiquetteInsert = Value
        End Set
    End Property

    Public Property Rayon() As Double
        Get
            Return m_Rayon
        End Get
        Set(ByVal Value As Double)
            m_Rayon = Value
        End Set
    End Property

    Public Property Arrondir() As Boolean
        Get
            Return m_Arrondir
        End Get
        Set(ByVal Value As Boolean)
            m_Arrondir = Value
        End Set
    End Property

    Public Property Longueur() As Double
        Get
            Return m_Longueur
        End Get
        Set(ByVal Value As Double)
            m_Longueur = Value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read from the three stored lengths: 72.5 + 3 + 2 gives 77.5.
    ''' </summary>
    Public ReadOnly Property LongueurTotale() As Double
        Get
            LongueurTotale = m_Longueur + m_LongueurDépart + m_LongueurFin
        End Get
    End Property

    Public Property LongueurDépart() As Double
        Get
            Return m_LongueurDépart
        End Get
        Set(ByVal Value As Double)
            m_LongueurDépart = Value
        End Set
    End Property

    Public Property LongueurFin() As Double
        Get
            Return m_LongueurFin
        End Get
        Set(ByVal Value As Double)
            m_LongueurFin = Value
        End Set
    End Property

End Class

Public Class CsInsertBlock
    ''' <summary>
    ''' Returns the ObjectId of the new block reference, or the null ObjectId when loading fails,
    ''' the prompt is cancelled or any other exception occurs.
    ''' </summary>
    Public Function InsertBlk(ByVal StrMessage As String, ByVal StrBlocPath As String, ByVal StrBlocName As String, ByVal BlkScale As Double) As ObjectId
        Dim BlkObjectId As ObjectId
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        ' The transaction is disposed in Finally and committed only at the end, so the new
        ' reference and its attributes persist only on the successful path.
        Dim tr As Transaction = db.TransactionManager.StartTransaction
        Dim InsScale As Scale3d = New Scale3d(BlkScale)
        ' The UCS is captured before prompting and later maps the picked point into world
        ' coordinates.
        Dim UcsMatrix As Matrix3d = ed.CurrentUserCoordinateSystem
        Try
            Dim blkTbl As BlockTable
            ' Model space is opened for write because the new reference is appended to it.
            blkTbl = tr.GetObject(db.BlockTableId, OpenMode.ForRead)
            Dim blkTblRec As BlockTableRecord
            blkTblRec = tr.GetObject(blkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

            Dim BlockName As String = StrBlocName
            If blkTbl.Has(BlockName) Then
                BlkObjectId = blkTbl.Item(BlockName)
                ' A name still in the table but whose definition is invalid or erased is reloaded
                ' from file like a missing one.
                If BlkObjectId.IsValid And (Not BlkObjectId.IsErased) Then
                    BlkObjectId = tr.GetObject(BlkObjectId, OpenMode.ForRead).Id
                Else
                    Using sourceDb As Database = New Database(False, True)
                        Try
                            ' An empty path from GetDwgBloc makes the read fail, ending in the
                            ' message below and a null id.
                            sourceDb.ReadDwgFile(GetDwgBloc(StrBlocPath, BlockName), FileOpenMode.OpenForReadAndReadShare, True, DBNull.Value.ToString)
                            ' Database.Insert copies the side drawing into a block definition
                            ' named BlockName in the current drawing and returns its id.
                            BlkObjectId = db.Insert(BlockName, sourceDb, False)
                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            MessageBox.Show("fail to read <" & StrBlocName & "> file and insert in current database ")
                            Return Nothing
                        End Try
                    End Using
                End If
            Else
                Using sourceDb As Database = New Database(False, True)
                    Try
                        sourceDb.ReadDwgFile(GetDwgBloc(StrBlocPath, BlockName), FileOpenMode.OpenForReadAndReadShare, True, DBNull.Value.ToString)
                        BlkObjectId = db.Insert(BlockName, sourceDb, False)
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        MessageBox.Show("fail to read <" & StrBlocName & "> file and insert in current database ")
                        Return Nothing
                    End Try
                End Using
            End If

            ' Prompt for the block position
            Dim ppo As PromptPointOptions = New PromptPointOptions(StrMessage)

            ' Any status other than OK, such as the user pressing Esc, returns the null id without
            ' placing anything.
            Dim ppr As PromptPointResult = ed.GetPoint(ppo)
            If ppr.Status <> PromptStatus.OK Then
                Return Nothing
            End If
            Dim ptCurved As Point3d = ppr.Value
            ' GetPoint answers in the current UCS while a BlockReference position is in world
            ' coordinates. With the UCS origin moved to (100,0,0), a pick at (5,5,0) lands at
            ' (105,5,0).
            Dim ptCurvedSansUCS As Point3d = ptCurved.TransformBy(UcsMatrix)

            Dim acBlkRef As BlockReference
            ' The reference gets the uniform scale and no rotation.
            acBlkRef = New BlockReference(ptCurvedSansUCS, BlkObjectId)
            acBlkRef.ScaleFactors = InsScale
            blkTblRec.AppendEntity(acBlkRef)
            tr.AddNewlyCreatedDBObject(acBlkRef, True)

            ' Attribute references are created from the definition's attribute definitions;
            ' without them the inserted reference would carry no attributes.
            Dim blkTblSourceRec As BlockTableRecord = tr.GetObject(BlkObjectId, OpenMode.ForRead)
            Dim id As ObjectId
            For Each id In blkTblSourceRec
                Dim ent As Entity = tr.GetObject(id, OpenMode.ForRead)

                If (TypeOf (ent) Is AttributeDefinition) Then
                    Dim attDef As AttributeDefinition = CType(ent, AttributeDefinition)
                    Dim attRef As AttributeReference = New AttributeReference
                    ' SetAttributeFromBlock copies the definition's settings; the lines below then
                    ' set position, text and size explicitly.
                    attRef.SetAttributeFromBlock(attDef, acBlkRef.BlockTransform)
                    ' Position is the definition position mapped through the block transform, so
                    ' the base point of the definition is taken into account. Block at (100,50)
                    ' with base point (0,0), an offset of (2,3) and scale 10 gives (120,80). The
                    ' block reference is never rotated, so rotation is not applied to the offset.
                    Dim OriPt As Point3d = attDef.Position.TransformBy(acBlkRef.BlockTransform)
                    attRef.Position = OriPt
                    attRef.Rotation = attDef.Rotation
                    attRef.Tag = attDef.Tag
                    attRef.TextString = attDef.TextString
                    ' Text height follows the block scale: a 2.5 definition at scale 10 gives 25.
                    attRef.Height = attDef.Height * BlkScale
                    attRef.FieldLength = attDef.FieldLength
                    ' The attribute must be owned by the reference before it is registered with
                    ' the transaction.
                    acBlkRef.AttributeCollection.AppendAttribute(attRef)

                    tr.AddNewlyCreatedDBObject(attRef, True)
                End If
            Next

            tr.Commit()
            Return acBlkRef.ObjectId
        Catch ex As System.Exception
            ' Err.Description holds the message of the caught exception.
            MessageBox.Show(Err.Description)
            Return Nothing
        Finally
            If tr IsNot Nothing Then tr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds the full DWG path for a block name and returns an empty string when that file does
    ''' not exist.
    ''' </summary>
    Private Function GetDwgBloc(ByVal StrBlocPath As String, ByVal StrBlocName As String) As String
        Try
            ' EndsWith is not affected by Option Compare Text, so the case is ignored explicitly.
            If Not (StrBlocName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase)) Then StrBlocName = StrBlocName & ".dwg"
            ' A name Vanne becomes Vanne.dwg, while Vanne.DWG is kept as given, and is then joined
            ' to the folder returned by AddDirSep.
            StrBlocPath = MelviBex.CsFileFolder.AddDirSep(StrBlocPath) & StrBlocName
            If IO.File.Exists(StrBlocPath) Then Return StrBlocPath
            Return String.Empty
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return String.Empty
        End Try
    End Function

End Class

''' <summary>
''' All state is shared, so one snapshot of layer locks exists at a time for the whole session.
''' </summary>
Public Class CsLayerLock
    ''' <summary>
    ''' Holds one AcLayer (name and lock state) per layer as it was at snapshot time; an empty list
    ''' means no snapshot is waiting to be restored.
    ''' </summary>
    Public Shared LayerLockArray As New ArrayList
    ''' <summary>
    ''' Saves the lock state of every layer, then leaves only LayerName unlocked so edits go to that
    ''' layer alone.
    ''' </summary>
    Public Shared Sub LayersLock(ByVal LayerName As String, ByVal Clear As Boolean)
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction
        Try
            ' Clear discards a pending snapshot so a new one is taken. With Clear False and a
            ' snapshot pending, no layer is changed and the transaction is just committed.
            If Clear Then LayerLockArray.Clear()
            Dim tblLayer As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForWrite)
            If tblLayer IsNot Nothing Then
                If LayerLockArray.Count = 0 Then
                    For Each ObjId As ObjectId In tblLayer
                        If ObjId.IsValid And Not ObjId.IsErased Then
                            Dim AcLayer As New AcLayer
                            Dim lTblRc As LayerTableRecord = tr.GetObject(ObjId, OpenMode.ForWrite)
                            If lTblRc IsNot Nothing Then
                                AcLayer.Name = lTblRc.Name
                                AcLayer.Lock = lTblRc.IsLocked
                                LayerLockArray.Add(AcLayer)
                                ' Under Option Compare Text the match ignores case, so murs
                                ' matches MURS; a name matching no layer leaves every layer
                                ' locked.
                                If lTblRc.Name = LayerName Then lTblRc.IsLocked = False Else lTblRc.IsLocked = True
                            End If
                        End If
                    Next ' next layer
                End If
                ' The commit is reached only when the layer table opened; an AutoCAD exception
                ' skips it, and the transaction is then disposed uncommitted.
                tr.Commit()
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(ex.Message, "LayersLock Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If tr IsNot Nothing Then tr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Restores the lock state saved by LayersLock, then clears the snapshot.
    ''' </summary>
    Public Shared Sub LayersUnLock()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction
        Try
            Dim tblLyr As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForWrite, False, False)
            If tblLyr IsNot Nothing Then
                If LayerLockArray.Count > 0 Then
                    Dim objIdLayer As ObjectId
                    For i As Integer = 0 To (LayerLockArray.Count - 1)
                        Dim AcLayer As AcLayer = CType(LayerLockArray.Item(i), AcLayer)
                        ' Layers are found again by their saved names.
                        objIdLayer = tblLyr.Item(AcLayer.Name)
                        If objIdLayer.IsValid And Not objIdLayer.IsErased Then
                            Dim ltblRec As LayerTableRecord = tr.GetObject(objIdLayer, OpenMode.ForWrite)
                            ltblRec.IsLocked = AcLayer.Lock
                        End If
                    Next
                    ' Clearing makes the next LayersLock take a fresh snapshot even when called
                    ' with Clear False.
                    LayerLockArray.Clear()
                End If
                tr.Commit()
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(ex.Message, "LayersUnLock Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If tr IsNot Nothing Then tr.Dispose()
        End Try
    End Sub

End Class
