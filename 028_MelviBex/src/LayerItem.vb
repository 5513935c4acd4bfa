''' --
''' --    Définition d'un élément de la collection Layer (LayerColl): un calque et ses propriétés
''' --
Public Class LayerItem
    ''' <summary>
    ''' String properties start empty rather than Nothing, so an unset item compares and
    ''' concatenates without null checks.
    ''' </summary>
    Public Property LayerName As String = String.Empty
    Public Property LayerNewName As String = String.Empty
    Public Property AliasName As String = String.Empty
    Public Property CadNormName As String = String.Empty
    Public Property ColorIndex As Short
    Public Property ColorBitmap As Bitmap
    Public Property LineType As String = String.Empty
    Public Property LineWeight As Integer
    Public Property Lock As Boolean
    ''' <summary>
    ''' LayerOn starts True, while Lock and Freeze start False, so a new item describes a visible,
    ''' unlocked, thawed layer.
    ''' </summary>
    Public Property LayerOn As Boolean = True
    Public Property Freeze As Boolean
    Public Property Description As String = String.Empty
    Public Property Handle As Long
End Class
