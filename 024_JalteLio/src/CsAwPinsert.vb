''' <summary>
''' Builds layer data for the user interface. A shared cache of 256 colour bitmaps is created on the
''' first call, and a layer collection is built that holds only layer "0" with colour index 1. An
''' Infragistics value list is then made from that collection, keyed and labelled by layer name,
''' with each item's image built from its colour index. A lookup for layer collections in LayerColl
''' and for value lists in Infragistics.Win.ValueList goes through these overloads, with the
''' parameterless one calling the two-argument one.
''' </summary>
Public Class CsAwPinsert
    Shared BitmapColl As MelviBex.BitmapColl
    Public Shared Function SetCollBitmap() As MelviBex.BitmapColl
        Dim CollBitmap As New MelviBex.BitmapColl()
        For Idx As Integer = 0 To 255
            CollBitmap.add(MelviBex.CsAcColor.GetColorBitmap(Idx))
        Next
        Return CollBitmap
    End Function

    Public Shared Function LstLayers(ByVal Desc As Boolean, ByVal XrefLayers As Boolean) As MelviBex.LayerColl
        Return LstLayers(Desc, XrefLayers, False)
    End Function
    Public Shared Function LstLayers(ByVal Desc As Boolean, ByVal XrefLayers As Boolean, ByVal HasAliasInDescription As Boolean) As MelviBex.LayerColl
        Dim LayerColl As New MelviBex.LayerColl
        Try
            If BitmapColl Is Nothing Then
                BitmapColl = SetCollBitmap()
            End If
            Dim NewLayerItem As New MelviBex.LayerItem
            With NewLayerItem
                .LayerName = "0"
                .ColorIndex = 1
                .ColorBitmap = BitmapColl(1)
                LayerColl.add(NewLayerItem)
            End With
        Catch Ex As Exception

        End Try
        Return LayerColl
    End Function

    Public Shared Function LstLayers() As Infragistics.Win.ValueList
        Dim vLst As New Infragistics.Win.ValueList
        Dim LayerColl As MelviBex.LayerColl
        LayerColl = LstLayers(False, False)
        Try
            If Not LayerColl Is Nothing Then
                For Each ObjLayers As MelviBex.LayerItem In LayerColl
                    vLst.ValueListItems.Add(ObjLayers.LayerName, ObjLayers.LayerName).Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(ObjLayers.ColorIndex)
                Next
            End If
        Catch E As Exception
            System.Windows.Forms.MessageBox.Show("Une Erreur c'est produite lors de l'obtension de la liste des Calques !.", "Error LstLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return vLst
    End Function

    Public Shared Function GetValueListAlias() As Infragistics.Win.ValueList
        Dim vLstAlias As New Infragistics.Win.ValueList
        Return vLstAlias
    End Function
End Class
