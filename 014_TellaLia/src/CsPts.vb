' Finds the visible SSRefPoint block references nested in a chosen block, reads the six-value
' Xrecord stored under SS_PTS_XRECORD on each one, and exposes the first one after sorting through
' read-only properties. GetPtsPoint asks the user for a block and a pick point and then calls
' GetAllPts. GetAllPts walks the block definition, calls GetXrdPts and GetKcValue for each point,
' sorts the PtsItem objects with PtsSort into PtsColl and copies the first item into the class
' fields. SetPtsPoint, SetDlgPtsPoint and Update write the Xrecord back through SetXrdPts: the
' first two after a prompt or dialog, Update from fields left by an earlier read. GetXrdPts
' overwrites m_PtsItem, m_AsInformations, m_AsUnion and m_UnionId on every call, so reading
' another point changes what the properties report; Option Compare Text makes the name tests and
' the Select Case on property names case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports LorbeNia
Imports SSAcShared.CsGeometrie
Imports MelviBex
Imports MelviBex.CsAcFunctions

''' <summary>
''' One instance holds the result of the last read: after GetAllPts, most m_ fields describe the
''' first point in the sorted PtsColl, not the last point visited in the loop.
''' </summary>
Public Class CsPts

    ' Private Var
    Private m_CmdMessage As String
    ''' <summary>
    ''' Set to True when GetAllPts finds an invalid block or fails, when GetPtsPoint throws, or when
    ''' the diameter prompt in SetPtsPoint is cancelled; only SetPtsPoint sets it back to False,
    ''' before its prompt.
    ''' </summary>
    Private m_Canceled As Boolean

    Private m_Block As BlockReference
    Private m_BlockId As ObjectId
    Private m_BlockName As String
    Private m_BlockPosition As Point3d
    Private m_BlockAngle As Double
    Private m_BlockScale As Scale3d
    ''' <summary>
    ''' True when the dynamic block name equals SSDYNTUPE, compared without regard to case; it
    ''' switches the diameter source in GetAllPts to the block's own Diamètre property.
    ''' </summary>
    Private m_IsTpe As Boolean
    Private m_TpeInfoItem As TpeInfosItem

    ''' <summary>
    ''' ClearVar empties this collection in place and GetAllPts then replaces it with a new one, so
    ''' a caller that kept the old PtsIdCol sees it emptied.
    ''' </summary>
    Private m_PtsIdCol As New ObjectIdCollection
    Private m_PtsItem As PtsItem
    ''' <summary>
    ''' Cleared only inside GetAllPts when the block id is valid; ClearVar leaves it alone, so after
    ''' an invalid block it still holds the items of the previous call.
    ''' </summary>
    Private m_PtsColl As New PtsColl
    ''' <summary>
    ''' Compared with Nothing in GetAllPts, which for a Point3d means the origin (0,0,0); a point at
    ''' exactly the origin is therefore replaced by the block position.
    ''' </summary>
    Private m_PikedPoint As Point3d
    ''' <summary>
    ''' Distance from the point's transformed position to m_PikedPoint; written per point in the
    ''' loop, then from the first sorted item.
    ''' </summary>
    Private m_DistancePickPoint As Double

    Private m_PtsId As ObjectId
    Private m_PtsName As String
    Private m_PtsTypePe As EuPeTypePe
    Private m_PtsPosition As Point3d
    Private m_PtsUcsPosition As Point3d
    Private m_PtsOthoPosition As Point3d
    Private m_PtsDistanceOrigin As Double
    Private m_PtsAngleOrigin As Double
    ''' <summary>
    ''' After GetAllPts this comes from the block's Diamètre dynamic property for SSDYNTUPE blocks,
    ''' and from the first point's Xrecord otherwise.
    ''' </summary>
    Private m_Diamètre As Double
    Private m_Angle As Double

    ''' <summary>
    ''' Becomes True as soon as one visible SSRefPoint is found; ClearVar resets it.
    ''' </summary>
    Private m_AsPts As Boolean
    ''' <summary>
    ''' True only when the last GetXrdPts call found a record whose first value is a Real.
    ''' </summary>
    Private m_AsInformations As Boolean
    Private m_Klabel As String
    ''' <summary>
    ''' Inside the GetAllPts loop this is the stored value times UnitFactor and is used only for the
    ''' zero test; afterwards it is overwritten with the first item's unscaled Kvalue.
    ''' </summary>
    Private m_Kvalue As Double
    Private m_KcValue As Double
    ''' <summary>
    ''' Set by GetKcValue from the Origin dynamic property, or to the point's position when the
    ''' scaled Kvalue is zero; otherwise it keeps whatever value it had before.
    ''' </summary>
    Private m_KOrigin As Point3d
    Private m_UnionId As ObjectId
    Private m_AsUnion As Boolean
    Private m_IsEtiCoupe As Boolean
    ''' <summary>
    ''' Read once when the instance is built, so a later change to LUPREC does not affect the
    ''' rounding in GetAllPts for this instance.
    ''' </summary>
    Private m_Luprec As Integer = CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("LUPREC"))

    ''' <summary>
    ''' Registry section under CurrentUser that holds the default Diamètre string and TypePe DWORD
    ''' used by SetDlgPtsPoint.
    ''' </summary>
    Public Const REGNET_SECTION_PTS As String = "SSPTS"

    ' Xrecord
    Private Xr As New CsXrecord
    ''' <summary>
    ''' Key of the Xrecord in each point entity's extension dictionary; SetXrdPts and GetXrdPts must
    ''' use the same key.
    ''' </summary>
    Public Const XRD_PTS_NAME As String = "SS_PTS_XRECORD"

    ''' <summary>
    ''' Leaves m_CmdMessage as Nothing, so GetPtsPoint then passes Nothing as the selection prompt.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' The message is used only as the selection prompt in GetPtsPoint.
    ''' </summary>
    Public Sub New(ByVal CmdMessage As String)

        ' initialisations
        m_CmdMessage = CmdMessage
    End Sub

    ''' <summary>
    ''' Constructeur avec BlkObjectId et CmdMessage
    ''' </summary>
    Public Sub New(ByVal BlkObjectId As ObjectId, ByVal CmdMessage As String)

        ' initialisations
        m_BlockId = BlkObjectId

        ' Reads the points right away with the picked point at the origin, which GetAllPts
        ' replaces by the block position, so distances are measured from the insertion point.
        If m_BlockId.IsValid = True And Not m_BlockId.IsErased Then
            m_PikedPoint = New Point3d
            Call GetAllPts()
        End If
    End Sub

#Region "&Propriétées &Publiques &Lecture &Seule"
    ' Propriétées Publiques en Lecture seule

    ''' <summary> 
    ''' Récupération de la propriété Canceled
    ''' </summary> 
    Public ReadOnly Property Canceled() As Boolean
        Get
            Canceled = m_Canceled
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété Block
    ''' </summary> 
    Public ReadOnly Property Block() As BlockReference
        Get
            Block = m_Block
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété BlockId
    ''' </summary> 
    Public ReadOnly Property BlockId() As ObjectId
        Get
            BlockId = m_BlockId
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété BlockName
    ''' </summary> 
    Public ReadOnly Property BlockName() As String
        Get
            BlockName = m_BlockName
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété BlockPosition
    ''' </summary> 
    Public ReadOnly Property BlockPosition() As Point3d
        Get
            BlockPosition = m_BlockPosition
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsItem
    ''' </summary> 
    Public ReadOnly Property PtsItem() As PtsItem
        Get
            PtsItem = m_PtsItem
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsColl
    ''' </summary> 
    Public ReadOnly Property PtsColl() As PtsColl
        Get
            PtsColl = m_PtsColl
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsIdCol
    ''' </summary> 
    Public ReadOnly Property PtsIdCol() As ObjectIdCollection
        Get
            PtsIdCol = m_PtsIdCol
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsId
    ''' </summary> 
    Public ReadOnly Property PtsId() As ObjectId
        Get
            PtsId = m_PtsId
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsName
    ''' </summary> 
    Public ReadOnly Property PtsName() As String
        Get
            PtsName = m_PtsName
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsTypePe
    ''' </summary> 
    Public ReadOnly Property PtsTypePe() As EuPeTypePe
        Get
            PtsTypePe = m_PtsTypePe
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PikedPoint
    ''' </summary> 
    Public ReadOnly Property PikedPoint() As Point3d
        Get
            PikedPoint = m_PikedPoint
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsPosition
    ''' </summary> 
    Public ReadOnly Property PtsPosition() As Point3d
        Get
            PtsPosition = m_PtsPosition
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsUcsPosition
    ''' </summary> 
    Public ReadOnly Property PtsUcsPosition() As Point3d
        Get
            PtsUcsPosition = m_PtsUcsPosition
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsOthoPosition
    ''' </summary> 
    Public ReadOnly Property PtsOthoPosition() As Point3d
        Get
            PtsOthoPosition = m_PtsOthoPosition
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsDistanceOrigin
    ''' </summary> 
    Public ReadOnly Property PtsDistanceOrigin() As Double
        Get
            PtsDistanceOrigin = m_PtsDistanceOrigin
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété PtsAngleOrigin
    ''' </summary> 
    Public ReadOnly Property PtsAngleOrigin() As Double
        Get
            PtsAngleOrigin = m_PtsAngleOrigin
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété Diamètre
    ''' </summary> 
    Public ReadOnly Property Diamètre() As Double
        Get
            Diamètre = m_Diamètre
        End Get
    End Property

    ''' <summary>
    ''' Writable, but GetAllPts overwrites it for every point and again from the first sorted item.
    ''' </summary>
    Public Property Angle() As Double
        Get
            Angle = m_Angle
        End Get
        Set(ByVal value As Double)
            m_Angle = value
        End Set
    End Property

    ''' <summary> 
    ''' Récupération de la propriété AsPts
    ''' </summary> 
    Public ReadOnly Property AsPts() As Boolean
        Get
            AsPts = m_AsPts
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété AsInformations
    ''' </summary> 
    Public ReadOnly Property AsInformations() As Boolean
        Get
            AsInformations = m_AsInformations
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété DistancePickPoint
    ''' </summary> 
    Public ReadOnly Property DistancePickPoint() As Double
        Get
            DistancePickPoint = m_DistancePickPoint
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété Klabel
    ''' </summary> 
    Public ReadOnly Property Klabel() As String
        Get
            Klabel = m_Klabel
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété Kvalue
    ''' </summary> 
    Public ReadOnly Property Kvalue() As Double
        Get
            Kvalue = m_Kvalue
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété KcValue
    ''' </summary> 
    Public ReadOnly Property KcValue() As Double
        Get
            KcValue = m_KcValue
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété KOrigin
    ''' </summary> 
    Public ReadOnly Property KOrigin() As Point3d
        Get
            KOrigin = m_KOrigin
        End Get
    End Property

    ''' <summary> 
    ''' Récupération et Exécution de la propriété UnionId
    ''' </summary> 
    Public Property UnionId() As ObjectId
        Get
            UnionId = m_UnionId
        End Get

        Set(ByVal value As ObjectId)
            ' Setting this only changes the field; Update copies it into m_PtsItem and writes the
            ' Xrecord.
            m_UnionId = value
        End Set
    End Property

    ''' <summary> 
    ''' Récupération et Exécution de la propriété AsUnion
    ''' </summary> 
    Public Property AsUnion() As Boolean
        Get
            AsUnion = m_AsUnion
        End Get

        Set(ByVal value As Boolean)
            ' Like UnionId, this value reaches the drawing only through Update.
            m_AsUnion = value
        End Set
    End Property

    ''' <summary> 
    ''' Récupération et Exécution de la propriété de l'element Coupes
    ''' </summary> 
    Public Property IsEtiCoupe() As Boolean
        Get
            IsEtiCoupe = m_IsEtiCoupe
        End Get

        Set(ByVal value As Boolean)
            m_IsEtiCoupe = value
        End Set
    End Property

    ''' <summary> 
    ''' Récupération de la propriété IsTpe
    ''' </summary> 
    Public ReadOnly Property IsTpe() As Boolean
        Get
            IsTpe = m_IsTpe
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété Echelle du Block Point
    ''' </summary> 
    Public ReadOnly Property BlockScale() As Scale3d
        Get
            BlockScale = m_BlockScale
        End Get
    End Property

    ''' <summary> 
    ''' Récupération de la propriété TpeInfosItem
    ''' </summary> 
    Public ReadOnly Property TpeInfoItem() As TpeInfosItem
        Get
            TpeInfoItem = m_TpeInfoItem
        End Get
    End Property

#End Region

#Region "&Procédures &Publiques"

    ''' <summary>
    ''' Writes the six values of ItemPts into the point's extension dictionary in its own
    ''' transaction and returns True on commit; it returns False for an invalid or erased id, or
    ''' after showing the error.
    ''' </summary>
    Public Function SetXrdPts(ByVal PtsObjId As ObjectId, ByVal ItemPts As PtsItem) As Boolean

        ' IsEffectivelyErased also catches an entity whose owner was erased, which IsErased alone
        ' does not report.
        If PtsObjId.IsValid And Not PtsObjId.IsErased And Not PtsObjId.IsEffectivelyErased Then

            Using tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
                Try

                    ' Création de l'Xrecord et enregistrement
                    Dim Pts As Entity = DirectCast(tr.GetObject(PtsObjId, OpenMode.ForWrite, False), Entity)

                    ' The record is read back by position in GetXrdPts. Index 0 is the diameter as
                    ' Real, 1 is Klabel as Text, 2 is Kvalue as Real, 3 is the type as Int32, 4 is
                    ' AsUnion as Int32 and 5 is UnionId as a soft pointer. Any change here must keep
                    ' that order.
                    Dim ValuesArray As New ResultBuffer(New TypedValue() {New TypedValue(CInt(DxfCode.Real), ItemPts.Diamètre) _
                                                                      , New TypedValue(CInt(DxfCode.Text), ItemPts.Klabel) _
                                                                      , New TypedValue(CInt(DxfCode.Real), ItemPts.Kvalue) _
                                                                      , New TypedValue(CInt(DxfCode.Int32), Convert.ToInt32(ItemPts.PtsTypePe)) _
                                                                      , New TypedValue(CInt(DxfCode.Int32), Convert.ToInt32(ItemPts.AsUnion)) _
                                                                      , New TypedValue(CInt(DxfCode.SoftPointerId), ItemPts.UnionId)})

                    ' Création de l'Xrecord
                    Dim Xr As New Xrecord With {.Data = ValuesArray}

                    ' If the Xdata holder doesn't exist, create it
                    If Pts.ExtensionDictionary.IsValid = False Then
                        ' Needs the entity open for write, which the ForWrite GetObject above
                        ' provides.
                        Pts.CreateExtensionDictionary()
                    End If

                    ' Enregistrement de l'Xrecord
                    DirectCast(tr.GetObject(Pts.ExtensionDictionary, OpenMode.ForWrite, True), DBDictionary).SetAt(XRD_PTS_NAME, Xr)

                    ' SetAt replaces any earlier Xrecord under the same key; the new Xrecord must
                    ' then be added to the transaction, or it is not kept with it.
                    tr.AddNewlyCreatedDBObject(Xr, True)

                    ' If anything above throws, the Using block disposes the transaction without
                    ' committing, so nothing is written.
                    tr.Commit()
                    SetXrdPts = True

                Catch ex As Exception
                    ' The error is shown in a modal message box, so this call can stop and wait
                    ' for the user.
                    Call MessageBox.Show("Erreur lors de l'insertion des Informations !." & vbCrLf & ex.Message, "SetXrdPts", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SetXrdPts = False
                End Try
            End Using

        Else
            SetXrdPts = False
        End If

    End Function
    ''' <summary>
    ''' Récupération de l'Xrdpts du Block Point
    ''' </summary>
    Public Function GetXrdPts(ByVal PtsObjId As ObjectId) As PtsItem


        ' Returns m_PtsItem itself, the same object the field points to, after filling it from the
        ' Xrecord; the reset below runs before any check, so an unreadable point leaves the fields
        ' at their empty state.
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Using Tr As Transaction = Db.TransactionManager.StartTransaction

            ' Init des variables
            m_PtsItem = New PtsItem
            ' A new PtsItem each call matters because GetAllPts keeps every returned item in
            ' SortPts; reusing one object would make all entries the same point.
            m_AsInformations = False
            m_UnionId = ObjectId.Null
            m_AsUnion = False


            Try

                ' For an invalid or erased id the fresh PtsItem is returned as created, with
                ' m_AsInformations False.
                If PtsObjId.IsValid And Not PtsObjId.IsErased Then

                    Dim Pts As Entity = DirectCast(Tr.GetObject(PtsObjId, OpenMode.ForRead, False), Entity)

                    ' Without an extension dictionary there is no record, and the item is returned
                    ' unfilled.
                    If Pts.ExtensionDictionary.IsValid = True Then

                        ' Accès au dictionnaire
                        Dim PtsDico As DBDictionary = DirectCast(Tr.GetObject(Pts.ExtensionDictionary, OpenMode.ForRead, False), DBDictionary)
                        ' Checked first because GetAt on a missing key throws instead of returning
                        ' a null id.
                        If CsXrecord.ExistDictionary(PtsDico, XRD_PTS_NAME) = True Then
                            Dim PtsXr As Xrecord = DirectCast(Tr.GetObject(PtsDico.GetAt(XRD_PTS_NAME), OpenMode.ForRead), Xrecord)

                            If Not PtsXr.Data Is Nothing Then
                                Dim PtsInfos() As TypedValue = PtsXr.Data.AsArray

                                ' An Xrecord with no values is treated the same as a missing one.
                                If PtsInfos.Length > 0 Then
                                    Try

                                        ' A record counts as valid only if its first value is a
                                        ' Real. With two values only the diameter is read. Klabel
                                        ' and Kvalue need at least three values, the type needs
                                        ' four and the union six, so shorter records fall back to
                                        ' empty, zero and None.
                                        If PtsInfos(0).TypeCode = CInt(DxfCode.Real) Then
                                            m_PtsItem.Diamètre = CType(PtsInfos(0).Value, Double)
                                            m_PtsItem.Klabel = ""
                                            m_PtsItem.Kvalue = 0
                                            m_PtsItem.PtsTypePe = EuPeTypePe.None
                                            If PtsInfos.Length > 2 Then
                                                m_PtsItem.Klabel = CType(PtsInfos(1).Value, String)
                                                m_PtsItem.Kvalue = CType(PtsInfos(2).Value, Double)
                                                If PtsInfos.Length > 3 Then
                                                    ' The type is stored as Int32 by SetXrdPts and is
                                                    ' converted straight to EuPeTypePe without a range
                                                    ' check.
                                                    m_PtsItem.PtsTypePe = CType(PtsInfos(3).Value, EuPeTypePe)
                                                End If
                                                If PtsInfos.Length > 5 Then
                                                    ' SetXrdPts stores True as 1 and False as 0, so any
                                                    ' non-zero value reads back as True.
                                                    m_PtsItem.AsUnion = CType(PtsInfos(4).Value, Int32) <> 0
                                                    m_PtsItem.UnionId = CType(PtsInfos(5).Value, ObjectId)
                                                    ' Copied to the class fields so that Update, if
                                                    ' called next, writes the same union back unless the
                                                    ' caller changed it.
                                                    m_AsUnion = m_PtsItem.AsUnion
                                                    m_UnionId = m_PtsItem.UnionId
                                                End If
                                            End If
                                            m_AsInformations = True
                                        Else
                                            m_PtsItem.Diamètre = 0
                                            m_PtsItem.Klabel = ""
                                            m_PtsItem.Kvalue = 0
                                            m_PtsItem.PtsTypePe = EuPeTypePe.None
                                            m_AsInformations = False
                                        End If
                                    Catch
                                        ' A value of an unexpected type makes a cast fail; the
                                        ' diameter, label, value and type fall back to empty
                                        ' values, while union values already assigned on the item
                                        ' stay.
                                        m_PtsItem.Diamètre = 0
                                        m_PtsItem.Klabel = ""
                                        m_PtsItem.Kvalue = 0
                                        m_PtsItem.PtsTypePe = EuPeTypePe.None
                                        m_AsInformations = False
                                    End Try
                                End If
                            End If
                        End If
                    End If
                Else
                    m_AsInformations = False
                End If
                Tr.Commit()

            Catch ex As Exception
                ' Errors outside the value parsing, such as a failed GetObject, show a message and
                ' leave m_AsInformations False.
                Call MessageBox.Show("GetXrdPts Error" & vbCrLf & ex.Message, "GetXrdPts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Tr.Abort()
                m_AsInformations = False
            End Try
        End Using

        Return m_PtsItem

    End Function

    ''' <summary>
    ''' Returns the stored Kvalue scaled by UnitFactor minus the current value of the dynamic
    ''' property named by Klabel; for example Kvalue 500, UnitFactor 1 and a property value of 480
    ''' give 20. It returns 0 when no property matches or on error.
    ''' </summary>
    Private Function GetKcValue(ByVal Blk As BlockReference, ByVal ItemPts As PtsItem, ByVal NewMtx As Matrix3d) As Double

        Try
            Dim Pt As Point3d
            Dim DynBlocProp As DynamicBlockReferencePropertyCollection = Blk.DynamicBlockReferencePropertyCollection
            Dim DBPV As DynamicBlockReferenceProperty
            Dim OkPtOrgine As Boolean
            For Each DBPV In DynBlocProp
                Select Case DBPV.PropertyName
                    Case ItemPts.Klabel
                        ' Property names are matched without regard to case because of Option
                        ' Compare Text.
                        GetKcValue = (ItemPts.Kvalue * CType(Blk.UnitFactor, Double)) - CType(DBPV.Value, Double)
                        OkPtOrgine = True

                    ' Origin is used only when it comes after the Klabel property in the
                    ' collection; if it comes first, OkPtOrgine is still False and m_KOrigin is
                    ' not changed.
                    Case "Origin"

                        If TypeOf DBPV.Value Is Point3d And OkPtOrgine Then
                            ' The Origin value is in block-definition coordinates; NewMtx carries
                            ' it into the same space as the point positions computed in GetAllPts.
                            m_KOrigin = CType(DBPV.Value, Point3d).TransformBy(NewMtx)
                            OkPtOrgine = False
                        End If

                End Select
            Next
        Catch ex As Exception
            ' On error m_KOrigin keeps any value already set in this call or earlier.
            GetKcValue = 0
        End Try

    End Function

    ''' <summary>
    ''' Resets only the selection fields; PtsColl, PtsItem, Block, Canceled and the diameter and K
    ''' fields keep their last values.
    ''' </summary>
    Private Sub ClearVar()
        ' Varaibles
        m_PtsId = Nothing
        m_BlockName = ""
        m_BlockPosition = Nothing

        m_PtsIdCol.Clear()

        m_PtsId = Nothing
        m_PtsName = ""

        m_PtsPosition = Nothing

        m_AsPts = False

    End Sub

    ''' <summary>
    ''' Reads m_BlockId, fills PtsIdCol and PtsColl, and returns the first sorted point's position;
    ''' the same value is stored in m_PtsUcsPosition after the transaction closes.
    ''' </summary>
    Public Function GetAllPts() As Point3d

        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Using Tr As Transaction = Db.TransactionManager.StartTransaction
            ClearVar()

            Try
                If m_BlockId.IsValid = True And Not m_BlockId.IsErased Then

                    Dim BlkRef As BlockReference = DirectCast(Tr.GetObject(m_BlockId, OpenMode.ForRead, False), BlockReference)
                    Dim BtRecord As BlockTableRecord = DirectCast(Tr.GetObject(BlkRef.BlockTableRecord, OpenMode.ForRead, False), BlockTableRecord)
                    Dim SortPts As New ArrayList()

                    m_Block = BlkRef
                    ' The dynamic block name is used, so an anonymous dynamic block still matches
                    ' SSDYNTUPE.
                    m_BlockName = CsDynBlocks.GetDynBlocName(BlkRef)
                    m_IsTpe = m_BlockName = "SSDYNTUPE"
                    m_BlockPosition = BlkRef.Position
                    m_BlockAngle = RadToDeg(BlkRef.Rotation)

                    m_PtsIdCol = New ObjectIdCollection
                    m_PtsColl.Clear()

                    Dim DiamètreTpe As Double
                    ' For SSDYNTUPE blocks the diameter comes from the block, not from the points,
                    ' and is applied to m_Diamètre after sorting.
                    If IsTpe = True Then
                        m_TpeInfoItem = CsEuTpeXrecord.GetXrdTpeInfos(m_BlockId)
                        Dim DynBlocProp As DynamicBlockReferencePropertyCollection = BlkRef.DynamicBlockReferencePropertyCollection
                        Dim DBPV As DynamicBlockReferenceProperty
                        For Each DBPV In DynBlocProp
                            Select Case DBPV.PropertyName
                                Case "Diamètre"

                                    DiamètreTpe = Convert.ToDouble(DBPV.Value)
                                    ' Rounded to LUPREC digits before scaling, for example 110.004
                                    ' with LUPREC 2 gives 110.00, and with UnitFactor 1000 this
                                    ' becomes 0.11.
                                    DiamètreTpe = Math.Round(DiamètreTpe, m_Luprec) / BlkRef.UnitFactor

                                Case "L1"
                                    Dim L1 As Double = Convert.ToDouble(DBPV.Value)
                            End Select
                        Next
                    Else
                        m_TpeInfoItem = Nothing
                    End If

                    ' The loop variable is the m_PtsId field itself, so after the loop it holds
                    ' the last entity id in the definition until the first sorted point's id
                    ' replaces it.
                    For Each m_PtsId In BtRecord
                        Dim BlkPts As Entity = DirectCast(Tr.GetObject(m_PtsId, OpenMode.ForRead, False), Entity)

                        If TypeOf BlkPts Is BlockReference Then

                            Dim OriginePt As New Point3d(0, 0, 0)
                            Dim BlkPtsRef As BlockReference = DirectCast(Tr.GetObject(m_PtsId, OpenMode.ForRead, False), BlockReference)
                            Dim BtrPtsRef As BlockTableRecord = DirectCast(Tr.GetObject(BlkPtsRef.BlockTableRecord, OpenMode.ForRead, False), BlockTableRecord)
                            ' Only visible nested references of SSRefPoint count; hidden ones are
                            ' skipped entirely and are not added to PtsIdCol.
                            If BtrPtsRef.Name = "SSRefPoint" Then
                                If BlkPtsRef.Visible Then
                                    m_AsPts = True
                                    m_PtsIdCol.Add(m_PtsId)
                                    m_PtsName = BtrPtsRef.Name

                                    ' This call also resets m_AsUnion and m_UnionId, which the
                                    ' next lines then copy from the item again.
                                    m_PtsItem = Me.GetXrdPts(m_PtsId)
                                    m_PtsTypePe = m_PtsItem.PtsTypePe

                                    m_Kvalue = m_PtsItem.Kvalue * BlkRef.UnitFactor

                                    m_AsUnion = m_PtsItem.AsUnion
                                    m_UnionId = m_PtsItem.UnionId

                                    ' Premultiplying by the identity leaves BlockTransform
                                    ' unchanged, so MTrans maps definition coordinates of the
                                    ' outer block into the space that holds the block.
                                    Dim MTrans As Matrix3d = BlkRef.BlockTransform.PreMultiplyBy(Matrix3d.Identity)

                                    m_PtsUcsPosition = BlkPtsRef.Position.TransformBy(MTrans)

                                    m_KcValue = GetKcValue(BlkRef, m_PtsItem, MTrans)
                                    ' With no K value the point's own transformed position serves
                                    ' as the K origin.
                                    If m_Kvalue = 0 Then
                                        m_KOrigin = m_PtsUcsPosition
                                    End If

                                    ' Only the first point can take this branch in one call, since
                                    ' the assignment makes the field non-zero for the rest of the
                                    ' loop unless the block sits at the origin.
                                    If m_PikedPoint = Nothing Then m_PikedPoint = BlkRef.Position
                                    m_DistancePickPoint = Math.Abs(m_PtsUcsPosition.DistanceTo(m_PikedPoint))

                                    ' Distance and angle are measured in block-definition
                                    ' coordinates from the definition origin, not from the
                                    ' transformed position.
                                    m_PtsDistanceOrigin = Math.Abs(OriginePt.DistanceTo(BlkPtsRef.Position))
                                    m_PtsAngleOrigin = GetAngle(OriginePt, BlkPtsRef.Position, AglResult.Degres)
                                    m_Angle = GetPtsAngle(BlkPtsRef, BlkRef)
                                    Dim AngleOrigin As Double = GetAngle(OriginePt, BlkPtsRef.Position, AglResult.Degres)
                                    Dim AngleAbsolut As Double = Math.Round(m_Angle - AngleOrigin, m_Luprec)

                                    ' Diameter, label, value and union already come from
                                    ' GetXrdPts; this block adds the geometric values computed for
                                    ' this point.
                                    With m_PtsItem
                                        ' Informations
                                        .BlockId = BlkRef.ObjectId
                                        .BlockName = m_BlockName
                                        .BlockPosition = m_BlockPosition
                                        ' Informations
                                        .UcsPosition = m_PtsUcsPosition
                                        .OthoPosition = m_PtsOthoPosition
                                        .PtsId = m_PtsId
                                        .AngleOrigin = m_PtsAngleOrigin
                                        .DistancePickPoint = m_DistancePickPoint
                                        .DistanceOrigin = m_PtsDistanceOrigin
                                        .Angle = m_Angle

                                        ' Variables
                                        .KcValue = m_KcValue
                                        .KOrigin = m_KOrigin
                                        .PtsTypePe = m_PtsTypePe
                                        SortPts.Add(m_PtsItem)
                                    End With

                                End If
                            End If
                        End If
                    Next

                    ' When no visible point is found, the fields keep the ClearVar values,
                    ' m_Canceled is not set and the function returns the default Point3d, the
                    ' origin.
                    If SortPts.Count > 0 Then
                        ' Tri par Ordre de Proximitée des Pts par rapport au Point Cliqué
                        Dim comparer As New PtsSort(False)
                        SortPts.Sort(comparer)

                        For i As Integer = 0 To SortPts.Count - 1
                            ' PtsColl receives the items in the sorted order, so item 0 is the one
                            ' copied below.
                            m_PtsColl.add(CType(SortPts(i), PtsItem))
                        Next

                        ' After sorting, the first item is the nearest point. The class fields
                        ' below are copied from it, so the read-only properties describe that
                        ' point.
                        ' GetXrdPts sets m_AsInformations from the point it reads: the nearest one is read again.
                        Me.GetXrdPts(m_PtsColl.Item(0).PtsId)
                        ' The GetXrdPts call above replaced m_PtsItem with a new item holding only
                        ' the Xrecord values, so the full item from PtsColl is put back here.
                        m_PtsItem = m_PtsColl.Item(0)

                        Dim PtsItemOrderByDistance As PtsItem = m_PtsItem
                        With PtsItemOrderByDistance
                            ' The function's result is the first item's transformed position.
                            GetAllPts = .UcsPosition
                            m_DistancePickPoint = .DistancePickPoint
                            m_PtsUcsPosition = .UcsPosition
                            m_PtsOthoPosition = .OthoPosition
                            m_PtsAngleOrigin = .AngleOrigin
                            m_Angle = .Angle
                            ' The TPE diameter replaces the Xrecord diameter only in the class
                            ' field; the items in PtsColl keep their own values.
                            If IsTpe Then
                                m_Diamètre = DiamètreTpe
                            Else
                                m_Diamètre = .Diamètre
                            End If

                            m_Klabel = .Klabel
                            ' This overwrites the scaled value used in the loop with the item's
                            ' stored, unscaled Kvalue.
                            m_Kvalue = .Kvalue
                            m_KcValue = .KcValue
                            m_KOrigin = .KOrigin
                            m_PtsId = .PtsId
                            m_PtsTypePe = .PtsTypePe
                        End With
                    End If

                Else
                    ' An invalid block id marks the read as cancelled and returns the origin.
                    Call ClearVar()
                    m_Canceled = True
                    GetAllPts = Nothing
                End If
                Tr.Commit()

            Catch ex As Exception
                ' The catch shows the error, discards the partial state through ClearVar and marks
                ' the call cancelled.
                Call MessageBox.Show("GetPtsPoint Error" & vbCrLf & ex.Message, "GetPtsPoint", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Tr.Abort()
                ClearVar()
                m_Canceled = True
                GetAllPts = Nothing
            End Try

        End Using
        ' Mémorisation des points
        m_PtsUcsPosition = GetAllPts

    End Function

    ''' <summary>
    ''' Turns the point's rotation in radians into an angle in degrees inside the outer block,
    ''' taking the signs of both blocks' scale factors into account; for example rotation 0.5 rad,
    ''' outer rotation 0 and outer X scale negative give π − 0.5 ≈ 2.64 rad, about 151.35 degrees
    ''' before GetAngleAdjust.
    ''' </summary>
    Public Function GetPtsAngle(ByVal PtsBlk As BlockReference, ByVal Blk As BlockReference) As Double

        Dim PtsAngleRadian As Double = PtsBlk.Rotation

        ' A mirrored point adds half a turn, for example π/2 becomes 3π/2.
        If PtsBlk.ScaleFactors.X < 0 Then PtsAngleRadian = PtsBlk.Rotation + Math.PI

        ' X et Y Positifs
        If Blk.ScaleFactors.X > 0 And Blk.ScaleFactors.Y > 0 Then
            GetPtsAngle = GetAngleAdjust(RadToDeg(PtsAngleRadian + Blk.Rotation))
        End If

        ' X Négatif et Y Positifs
        If Blk.ScaleFactors.X < 0 And Blk.ScaleFactors.Y > 0 Then
            GetPtsAngle = GetAngleAdjust(RadToDeg(Math.PI - PtsAngleRadian + Blk.Rotation))
        End If

        ' X Positif Et Y Négatif
        If Blk.ScaleFactors.X > 0 And Blk.ScaleFactors.Y < 0 Then
            ' A negative Y scale reflects the angle about the X axis, which gives 2π minus the
            ' angle, plus the outer rotation.
            GetPtsAngle = GetAngleAdjust(RadToDeg(2 * Math.PI - PtsAngleRadian + Blk.Rotation))
        End If

        ' X Négatif et Y Négatifs
        If Blk.ScaleFactors.X < 0 And Blk.ScaleFactors.Y < 0 Then
            ' When both X and Y scales are negative, only the last assignment counts, and it adds
            ' half a turn to the point's rotation. If either scale factor is exactly zero, none
            ' of the four cases matches and the result is 0.
            GetPtsAngle = Math.PI - PtsAngleRadian
            GetPtsAngle = 2 * Math.PI - m_Angle
            GetPtsAngle = GetAngleAdjust(RadToDeg(Math.PI + PtsAngleRadian + Blk.Rotation))
        End If

    End Function

    ''' <summary>
    ''' Returns the picked point in UCS, not the found point's position; read PtsColl or
    ''' PtsUcsPosition for that.
    ''' </summary>
    Public Function GetPtsPoint() As Point3d

        ' Remise à Zéro
        Call ClearVar()

        Try

            ' Uses the message given to the constructor as the prompt; the picked point is taken
            ' from CsGetEntity after the selection.
            m_BlockId = CsGetEntity.SelectBlock(m_CmdMessage, "")

            If m_BlockId.IsValid = True And Not m_BlockId.IsErased Then
                m_PikedPoint = CsGetEntity.PikedPoint
                ' Transformation du Point du Monde en Système courant
                m_PikedPoint = CsCoords.WcsToUcs(m_PikedPoint)

                Call GetAllPts()

                GetPtsPoint = m_PikedPoint
            Else
                ' An empty selection returns the origin without setting m_Canceled, so callers
                ' must check the return value or BlockId.
                m_PikedPoint = Nothing
                GetPtsPoint = Nothing
            End If

        Catch ex As Exception
            Call MessageBox.Show("GetPtsPoint Error" & vbCrLf & ex.Message, "GetPtsPoint", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Call ClearVar()
            m_Canceled = True

            m_PikedPoint = Nothing
            GetPtsPoint = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Lets the user pick one SSRefPoint and enter its diameter, then writes the record; it returns
    ''' True unless an exception occurs, even when the object is rejected or the prompt is
    ''' cancelled.
    ''' </summary>
    Public Function SetPtsPoint() As Boolean

        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction

        ' Used only if the prompt ends with a status other than OK or Cancel; Enter gives OK with
        ' the default value.
        Dim Diamètre As Double = 110

        Try

            m_PtsId = CsGetEntity.SelectBlock("Sélectionnez un Point de soudure", "")
            If m_PtsId.IsValid And Not m_PtsId.IsErased Then

                Dim BlkRef As BlockReference = DirectCast(Tr.GetObject(m_PtsId, OpenMode.ForWrite, False), BlockReference)
                Dim BlkTabRec As BlockTableRecord = DirectCast(Tr.GetObject(BlkRef.BlockTableRecord, OpenMode.ForRead, False), BlockTableRecord)

                m_BlockName = BlkTabRec.Name
                m_BlockPosition = BlkRef.Position

                ' The name is tested on the block table record directly, without dynamic-name
                ' lookup, and without regard to case.
                If m_BlockName = "SSRefPoint" Then

                    ' Diamètre du point
                    Dim PDD As New PromptDoubleOptions(vbNewLine & "Diamètre : ")
                    With PDD
                        .AllowArbitraryInput = False
                        .AllowNegative = False
                        .AllowNone = False
                        .AllowZero = False
                        .UseDefaultValue = True
                        .DefaultValue = CsAppEuPe.DefTpeDiamètre
                    End With
                    Dim PDR As PromptDoubleResult = Ed.GetDouble(PDD)
                    m_Canceled = False
                    Select Case PDR.Status
                        Case PromptStatus.Cancel
                            m_Canceled = True
                        Case PromptStatus.OK
                            Diamètre = PDR.Value
                            ' The entered value becomes the default for the next prompt.
                            CsAppEuPe.DefTpeDiamètre = Diamètre
                    End Select

                    If Not m_Canceled Then

                        ' Only the diameter is set, so the stored label, value, type and union are
                        ' replaced by a new PtsItem's defaults; UcsPosition is not part of the
                        ' stored record.
                        Dim ItemPts As New PtsItem
                        With ItemPts
                            .Diamètre = Diamètre

                            .UcsPosition = BlkRef.Position
                        End With

                        ' SetXrdPts starts a nested transaction inside Tr; its commit becomes
                        ' final only when Tr commits, and an abort of Tr undoes it.
                        Call SetXrdPts(m_PtsId, ItemPts)

                    End If
                Else
                    MessageBox.Show("Cet Objet n'est pas un Point de soudure !.", "Sélectionne un Point de soudure", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Else
                MessageBox.Show("Cet Objet n'est pas un Point de soudure !.", "Sélectionne un Point de soudure", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Tr.Commit()
            SetPtsPoint = True

        Catch ex As Exception
            Call MessageBox.Show("SetPtsPoint Error" & vbCrLf & ex.Message, "SetPtsPoint", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Tr.Abort()
            SetPtsPoint = False
        Finally
            Tr.Dispose()

        End Try

    End Function
    ''' <summary>
    ''' Writes the current union fields into m_PtsItem and saves the whole item on m_PtsId, which
    ''' after GetAllPts is the first sorted point; with an invalid id SetXrdPts returns False and
    ''' nothing happens.
    ''' </summary>
    Public Sub Update()
        If m_PtsItem IsNot Nothing Then
            With m_PtsItem
                .AsUnion = m_AsUnion
                .UnionId = m_UnionId
            End With
            Call SetXrdPts(m_PtsId, m_PtsItem)
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick one SSRefPoint, edits its record in the CFPts dialog and saves it with
    ''' new registry defaults on OK; it returns True unless an exception occurs.
    ''' </summary>
    Public Function SetDlgPtsPoint() As Boolean

        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction

        Try
            m_PtsId = CsGetEntity.SelectBlock("Sélectionnez un Point de soudure", "")

            If m_PtsId.IsValid And Not m_PtsId.IsErased Then

                Dim BlkRef As BlockReference = DirectCast(Tr.GetObject(m_PtsId, OpenMode.ForWrite, False), BlockReference)
                Dim BlkTabRec As BlockTableRecord = DirectCast(Tr.GetObject(BlkRef.BlockTableRecord, OpenMode.ForRead, False), BlockTableRecord)

                m_BlockName = BlkTabRec.Name
                m_BlockPosition = BlkRef.Position

                If m_BlockName = "SSRefPoint" Then

                    ' Fills m_PtsItem and m_AsInformations for the selected point; m_PtsItem is
                    ' never Nothing after this call, because GetXrdPts always creates a new item.
                    GetXrdPts(m_PtsId)

                    If m_PtsItem IsNot Nothing Then

                        ' Points with no valid record start from the registry defaults; the
                        ' diameter string is parsed with the current culture, the same culture
                        ' CStr uses when saving it.
                        If Not m_AsInformations Then
                            With m_PtsItem
                                .Diamètre = CType(CsRegistre.GetRegSZ(RegRootKey.CurrentUser, REGNET_SECTION_PTS, "Diamètre", "0", False), Double)
                                .Klabel = ""
                                .Kvalue = 0
                                .PtsTypePe = CType(CsRegistre.GetRegDWORD(RegRootKey.CurrentUser, REGNET_SECTION_PTS, "TypePe", 0, False), EuPeTypePe)
                            End With
                        End If

                        Dim DlgPts As New CFPts
                        With DlgPts
                            .PtsItem = m_PtsItem
                            ' The dialog is shown again after each Retry and after any result
                            ' other than OK or Cancel, with PtsItem already updated by the
                            ' distance just measured.
                            Do
                                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(DlgPts)
                                Select Case .DialogResult
                                    Case DialogResult.OK

                                    Case DialogResult.Retry

                                        ' The measured distance goes into the diameter or the
                                        ' Kvalue, depending on the dialog's SelectPickedValue.
                                        Dim UcsPts As New PromptDistanceOptions("Distance, Spécifiez le premier Point:" & vbCrLf)
                                        Dim DR As PromptDoubleResult = Ed.GetDistance(UcsPts)

                                        Select Case DR.Status

                                            Case PromptStatus.Cancel
                                                ' The dialog is told of the cancelled pick through
                                                ' SelectPickedCanceled, and the item is left
                                                ' unchanged.
                                                .SelectPickedCanceled = True
                                            Case PromptStatus.OK
                                                Select Case .SelectPickedValue
                                                    Case PtsPickedValue.Diamètre
                                                        .PtsItem.Diamètre = DR.Value
                                                    Case PtsPickedValue.Kvalue
                                                        .PtsItem.Kvalue = DR.Value
                                                End Select
                                        End Select
                                        If DR.Status = PromptStatus.OK Then
                                            Select Case .SelectPickedValue

                                                Case PtsPickedValue.Diamètre
                                                    .PtsItem.Diamètre = DR.Value
                                                Case PtsPickedValue.Kvalue
                                                    .PtsItem.Kvalue = DR.Value
                                            End Select
                                        End If

                                End Select
                            Loop Until (.DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel)

                            ' Cancel leaves both the drawing and the registry untouched.
                            If .DialogResult = DialogResult.OK Then
                                Call SetXrdPts(m_PtsId, .PtsItem)

                                Call CsRegistre.SetRegSZ(RegRootKey.CurrentUser, REGNET_SECTION_PTS, "Diamètre", CStr(.PtsItem.Diamètre), False)
                                ' The saved diameter and type become the defaults for the next
                                ' point that has no record.
                                Call CsRegistre.SetRegDWORD(RegRootKey.CurrentUser, REGNET_SECTION_PTS, "TypePe", CInt(.PtsItem.PtsTypePe), False)
                            End If
                        End With
                    End If
                Else
                    MessageBox.Show("Cet Objet n'est pas un Point de soudure !.", "Sélectionne un Point de soudure", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Else
                MessageBox.Show("Cet Objet n'est pas un Point de soudure !.", "Sélectionne un Point de soudure", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            ' The transaction is committed even when the object is rejected; the writes themselves
            ' happen in SetXrdPts's nested transaction.
            Tr.Commit()
            SetDlgPtsPoint = True

        Catch ex As Exception
            Call MessageBox.Show("SetPtsPoint Error" & vbCrLf & ex.Message, "SetPtsPoint", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Tr.Abort()
            SetDlgPtsPoint = False
        Finally
            Tr.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Transformation du Point du Monde en Système courant
    ''' </summary> 
    Public Function WcsTo_Ucs(ByVal pInWcs As Point3d) As Point3d

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        ' Applies the inverse of the current UCS matrix; for example, with the UCS origin at
        ' (10,0,0) and no rotation, WCS (15,2,0) becomes (5,2,0).
        Dim pInUcs As Point3d = pInWcs.TransformBy(Ed.CurrentUserCoordinateSystem.Inverse())
        ' Echoes the result on the command line with default number formatting on every call.
        Ed.WriteMessage(vbCrLf & "USCPoint : " & pInUcs.X.ToString + "," + pInUcs.Y.ToString + "," + pInUcs.Z.ToString)

        WcsTo_Ucs = pInUcs

    End Function

#End Region

End Class
