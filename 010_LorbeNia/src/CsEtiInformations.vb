Option Compare Text

Imports Autodesk.AutoCAD.DatabaseServices

''' <summary>
''' The link between a label (MLeader) and the object it labels, kept in an Xrecord of the label's
''' extension dictionary (SS_ETI_XRECORD): the label type and the two handles. The reactors that
''' relink copied labels read it back with GetAt.
''' </summary>
Public Class CsEtiInformations
    Public Const XRD_ETIINFOS_NAME As String = "SS_ETI_XRECORD"

    Public Property EtiType As SSEtiType = SSEtiType.None
    Public Property HandleEti As Long
    Public Property HandleObject As Long

    ''' <summary>Writes the link on the label; False for an invalid or erased id.</summary>
    Public Function SetAt(ByVal EtiId As ObjectId) As Boolean
        Return CsXrecord.SetXrecord(XRD_ETIINFOS_NAME, EtiId, New ArrayList From {CInt(EtiType).ToString, HandleEti.ToString, HandleObject.ToString})
    End Function

    ''' <summary>Reads the link of the label; False when the label holds none.</summary>
    Public Function GetAt(ByVal EtiId As ObjectId) As Boolean
        Dim Data As ArrayList = CsXrecord.GetXrecord(XRD_ETIINFOS_NAME, EtiId)
        If Data.Count < 3 Then Return False
        EtiType = CType(CInt(Data(0)), SSEtiType)
        HandleEti = CLng(Data(1))
        HandleObject = CLng(Data(2))
        Return True
    End Function
End Class
