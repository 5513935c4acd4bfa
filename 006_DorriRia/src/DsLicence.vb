' Whenever a licence row changes and its Echeance column is empty, it is set to the current date
' and time.
Partial Class DsLicence
    Partial Class TblLicenceDataTable

        Private Sub TblLicenceDataTable_TblLicenceRowChanged(ByVal sender As System.Object, ByVal e As DsLicence.TblLicenceRowChangeEvent) Handles Me.TblLicenceRowChanged
            ' Only DBNull is replaced, so an Echeance that already has a value is never
            ' overwritten.
            If IsDBNull(e.Row("Echeance")) Then e.Row("Echeance") = Date.Now
        End Sub


    End Class

End Class
