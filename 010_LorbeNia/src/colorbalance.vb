' Holds a record of a block's name, drawing file, dynamic flag and preview bitmap, plus a typed
' list of such records and shared AutoCAD colour helpers. CsColor turns an AutoCAD colour index
' into a System.Drawing colour or a 16×16 swatch bitmap, and writes colours onto entities of the
' working database. Each entity helper starts and disposes its own transaction, so callers need no
' open transaction. An AutoCAD exception during a write rolls back that change without telling the
' caller.
Imports System

Public Class BlockDefinitionItem

    Private m_DwgFileName As String
    Private m_BlockName As String
    Private m_IsDynamic As Boolean
    Private m_PreviewIcon As Bitmap
    Private m_AsPreviewIcon As Boolean
    Private m_DwgFileInfo As IO.FileInfo

    Public Sub New()
    End Sub

    Public Property DwgFileName() As String
        Get
            Return m_DwgFileName
        End Get
        Set(ByVal Value As String)
            m_DwgFileName = Value
        End Set
    End Property

    Public Property BlockName() As String
        Get
            Return m_BlockName
        End Get
        Set(ByVal Value As String)
            m_BlockName = Value
        End Set
    End Property

    Public Property IsDynamic() As Boolean
        Get
            Return m_IsDynamic
        End Get
        Set(ByVal Value As Boolean)
            m_IsDynamic = Value
        End Set
    End Property

    Public Property PreviewIcon() As Bitmap
        Get
            Return m_PreviewIcon
        End Get
        Set(ByVal Value As Bitmap)
            m_PreviewIcon = Value
        End Set
    End Property

    Public Property AsPreviewIcon() As Boolean
        Get
            Return m_AsPreviewIcon
        End Get
        Set(ByVal Value As Boolean)
            m_AsPreviewIcon = Value
        End Set
    End Property

    Public Property DwgFileInfo() As System.IO.FileInfo
        Get
            Return m_DwgFileInfo
        End Get
        Set(ByVal Value As System.IO.FileInfo)
            m_DwgFileInfo = Value
        End Set
    End Property
End Class
''' <summary>
''' Typed wrapper over CollectionBase, where Add returns the zero-based index the item lands at,
''' e.g. 0 for the first item added.
''' </summary>
Public Class BlockDefinitionColl
    Inherits CollectionBase
    Public Function Add(ByVal Item As BlockDefinitionItem) As Integer
        Return List.Add(Item)
    End Function
    Default Public ReadOnly Property Item(ByVal Index As Integer) As BlockDefinitionItem
        Get
            Dim RetVal As BlockDefinitionItem
            ' An index outside 0 to Count-1 makes the underlying list throw
            ' ArgumentOutOfRangeException.
            RetVal = CType(List(Index), BlockDefinitionItem)
            Return RetVal
        End Get
    End Property
End Class

Public Class CsColor

    ''' <summary>
    ''' Paints layers in order, each overwriting the last: a Control-coloured background, a white
    ''' well, edge lines, then the colour square on top.
    ''' </summary>
    Private Shared Function GetColorBitmap(ByVal ColorIndex As Integer) As System.Drawing.Bitmap
        Dim RetBitmap As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To RetBitmap.Height - 1
            For j = 0 To RetBitmap.Width - 1
                ' SetPixel takes (x, y), so i is the column here; the Height/Width bounds match
                ' only because the bitmap is square.
                RetBitmap.SetPixel(i, j, Drawing.Color.FromName("Control"))
            Next
        Next

        For i = 3 To RetBitmap.Height - 4
            For j = 3 To RetBitmap.Width - 4
                RetBitmap.SetPixel(i, j, Drawing.Color.White)
            Next
        Next
        ' Column and row 0 turn white, column and row 15 black, and column and row 3 gray (pixels
        ' 3 to 12), giving light top-left and dark bottom-right edges.
        For j = 0 To 14
            RetBitmap.SetPixel(0, j, Drawing.Color.White)
        Next
        For j = 0 To 15
            RetBitmap.SetPixel(15, j, Drawing.Color.Black)
        Next
        For j = 3 To 12
            RetBitmap.SetPixel(3, j, Drawing.Color.Gray)
        Next

        For i = 0 To 14
            RetBitmap.SetPixel(i, 0, Drawing.Color.White)
        Next
        For i = 0 To 15
            RetBitmap.SetPixel(i, 15, Drawing.Color.Black)
        Next
        For i = 3 To 12
            RetBitmap.SetPixel(i, 3, Drawing.Color.Gray)
        Next

        ' Only pixels 4 to 11 on each axis, an 8×8 square, get the index colour, leaving white at
        ' 12 and the gray line at 3 around it.
        For i = 4 To RetBitmap.Height - 5
            For j = 4 To RetBitmap.Width - 5
                RetBitmap.SetPixel(i, j, MelviBex.CsAcColor.ACIToSysColor(ColorIndex))
            Next
        Next
        Return RetBitmap
    End Function

    Public Shared Function AciToColor(ByVal AcColorIndex As Short) As Drawing.Color
        Try

            ' In ACI, 0 means ByBlock, so it and 7 are remapped to 250 and 255 before the lookup;
            ' every other index is looked up as given.
            If AcColorIndex = 7 Then
                AcColorIndex = 255
            End If
            If AcColorIndex = 0 Then
                AcColorIndex = 250
            End If
            ' Convert.ToByte throws OverflowException for values below 0 or above 255, which lands
            ' in the Catch and yields white.
            Dim acClr As Integer = Autodesk.AutoCAD.Colors.EntityColor.LookUpRgb(Convert.ToByte(AcColorIndex))
            ' The looked-up value packs red in bits 16 to 23, green in 8 to 15 and blue in 0 to 7,
            ' so &HFF8000 unpacks to red 255, green 128, blue 0.
            Dim argb As Long = acClr >> 16
            Dim arbg As Long = (acClr And &HFF00L) >> 8
            Dim aCbr As Long = acClr And &HFFL
            Return Drawing.Color.FromArgb (Convert.ToInt32(argb), Convert.ToInt32(arbg), Convert.ToInt32(aCbr))

        Catch ex As Exception
            ' Any failure shows a modal message box and falls back to white, so callers always get
            ' a colour back.
            MessageBox.Show ("AciToColor Error" & vbNewLine & ex.Message, "AciToColor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Drawing.Color.White
        End Try
    End Function

    ''' <summary>
    ''' Sets an entity's colour index (027 labels: ByLayer). Same pattern as CsLineType.SetEntLineTypeId.
    ''' </summary>
    Public Shared Sub SetEntColor(ByVal ObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId, ByVal ColorIndex As AcColorIndex)
        ' The transaction comes from the working database, so ObjId must belong to it, and Using
        ' disposes it on every exit path.
        Using AcTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Try
                ' With False, an erased entity makes GetObject throw; the Catch then aborts and
                ' the colour stays unchanged.
                Dim AcEnt As Autodesk.AutoCAD.DatabaseServices.Entity = AcTrans.GetObject(ObjId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite, False)
                AcEnt.ColorIndex = ColorIndex
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                ' Only AutoCAD runtime exceptions are caught; any other exception propagates, and
                ' disposing the uncommitted transaction discards the change.
                AcTrans.Abort()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Gives the target entity the source entity's colour (027 labels take their object's colour),
    ''' as CsLineType.SetEntLTypeIdToLTypeId does for the line type.
    ''' </summary>
    Public Shared Sub SetEntColorToColor(ByVal ObjIdSource As Autodesk.AutoCAD.DatabaseServices.ObjectId, ByVal ObjIdCible As Autodesk.AutoCAD.DatabaseServices.ObjectId)
        Using AcTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Try
                ' The target is opened for write and the source only for read. Copying the Color
                ' object carries its method too, so a ByLayer source leaves the target ByLayer
                ' rather than set to the layer's current colour.
                Dim AcEntCible As Autodesk.AutoCAD.DatabaseServices.Entity = AcTrans.GetObject(ObjIdCible, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite, False)
                Dim AcEntSource As Autodesk.AutoCAD.DatabaseServices.Entity = AcTrans.GetObject(ObjIdSource, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead, False)
                AcEntCible.Color = AcEntSource.Color
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
            End Try
        End Using
    End Sub
End Class
