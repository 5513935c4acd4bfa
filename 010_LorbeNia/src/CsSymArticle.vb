''' <summary>
''' Reads article rows for a drawing through the one shared pinsert server and copies them into
''' MelviBex items.
''' </summary>
Public Class CsSymArticle
    ''' <summary>
    ''' Every instance reuses the SharedPinsertServer object rather than creating a server of its
    ''' own.
    ''' </summary>
    Dim ObjPinsertOleDbServer As TelreNex.CsPinsertOleDbServer = TelreNex.CsPinsertOleDbServer.SharedPinsertServer
    ''' <summary>
    ''' Converts each row returned for the folder and drawing into a ReferenceItem, in the order of
    ''' the array. Nothing or an empty array yields an empty collection. Any exception shows a
    ''' message box and returns the items added so far.
    ''' </summary>
    Public Function GetArticleReferences(ByVal FolderPath As String, ByVal DwgName As String) As MelviBex.ReferenceColl
        Dim oRefColl As New MelviBex.ReferenceColl
        Try
            Dim ArticleReferences() As TelreNex.DsPinsert.pIns_Reference_ArticleRow
            ArticleReferences = Me.ObjPinsertOleDbServer.GetArticleReferences(FolderPath, DwgName)
            If Not ArticleReferences Is Nothing Then
                If ArticleReferences.Length > 0 Then
                    Dim oReference As TelreNex.DsPinsert.pIns_Reference_ArticleRow
                    Dim ReferenceItem As MelviBex.ReferenceItem
                    For Each oReference In ArticleReferences
                        ReferenceItem = New MelviBex.ReferenceItem
                        ReferenceItem.Tarif = oReference.Tarif
                        ReferenceItem.NoArticle = oReference.NoArticle
                        ReferenceItem.Désignation = oReference.Désignation
                        ' A Qte value that CDbl cannot convert throws, which ends the loop with
                        ' the earlier rows kept in the collection.
                        ReferenceItem.Qte = CDbl(oReference.Qte)
                        ReferenceItem.NoPrincipal = oReference.NoPrincipal
                        oRefColl.Add(ReferenceItem)
                    Next
                End If
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "GetArticleReferences", Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Try
        Return oRefColl
    End Function

    ''' <summary>
    ''' Reads only the first matching row through GetFirstArticleReferences and copies four of its
    ''' fields; NoPrincipal is not copied here. On an exception a message box is shown and the item
    ''' is returned with whatever fields were already set.
    ''' </summary>
    Public Function GetArticleInformations(ByVal FolderPath As String, ByVal DwgName As String) As MelviBex.InformationItem
        Dim ArticleInformations As New MelviBex.InformationItem
        Try
            Dim ObjRowArticle As TelreNex.DsPinsert.pIns_Reference_ArticleRow
            ObjRowArticle = Me.ObjPinsertOleDbServer.GetFirstArticleReferences(FolderPath, DwgName)
            ' Nothing selects the fixed defaults below, so callers always receive a filled item
            ' unless an exception interrupts.
            If Not ObjRowArticle Is Nothing Then
                ArticleInformations.Tarif = ObjRowArticle.Tarif
                ArticleInformations.NoArticle = ObjRowArticle.NoArticle
                ArticleInformations.Désignation = ObjRowArticle.Désignation
                ArticleInformations.Qte = CDbl(ObjRowArticle.Qte)
            Else
                ' With no row, fixed defaults are returned: tariff SELREVEL, article 999.999, empty
                ' designation, quantity 1.
                ArticleInformations.Tarif = "SELREVEL"
                ArticleInformations.NoArticle = "999.999"
                ArticleInformations.Désignation = ""
                ArticleInformations.Qte = 1
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "GetArticleInformations", Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Try
        Return ArticleInformations
    End Function

End Class
