' Sets defaults on each new row of two typed data tables via their TableNewRow events: both flags
' false, Modified to local time, a fresh uppercase GUID as Id, Owner from a registry lookup;
' callers may overwrite them after NewRow.
Partial Class DsAcLyConvert
    Partial Class CadNorm_LyConvertDataTable

        Private Sub CadNorm_LyConvertDataTable_TableNewRow(sender As Object, e As System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow

            e.Row.Item("DoNotDelete") = False
            e.Row.Item("DoNotModify") = False
            e.Row.Item("Modified") = Date.Now
            ' The default GUID format gives 36 characters with hyphens; ToUpper keeps Id casing
            ' uniform.
            e.Row.Item("Id") = Guid.NewGuid.ToString.ToUpper
            e.Row.Item("Owner") = MelviBex.CsRegistre.GetXRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Ident", String.Empty)

        End Sub

    End Class
    Partial Class CadNorm_LyConvert_ModelDataTable

        Private Sub CadNorm_LyConvert_ModelDataTable_TableNewRow(sender As Object, e As System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow

            e.Row.Item("DoNotDelete") = False
            e.Row.Item("DoNotModify") = False
            e.Row.Item("Modified") = Date.Now
            ' These are the same defaults as the other table's, so rows from both tables get the
            ' same initial values.
            e.Row.Item("Id") = Guid.NewGuid.ToString.ToUpper
            e.Row.Item("Owner") = MelviBex.CsRegistre.GetXRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Ident", String.Empty)

        End Sub

    End Class
End Class
