''' --
''' --    Collection de bitmaps (une par index de couleur ACI, dans l'ordre d'ajout)
''' --
Public Class BitmapColl
    Inherits CollectionBase

    Public Sub [add](ByVal Bmp As Bitmap)
        Me.List.Add(Bmp)
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Bitmap
        Get
            Return CType(Me.List(index), Bitmap)
        End Get
    End Property
End Class
