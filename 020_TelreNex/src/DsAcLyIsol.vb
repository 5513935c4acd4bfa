' Fills default values into each new row of LyIsol_GroupeNameDataTable and
' LyIsol_LayersNameDataTable when NewRow raises TableNewRow, before the row is added, so callers
' can still overwrite them. Both handlers set the same five fields the same way.
Imports MelviBex

Partial Class DsAcLyIsol

    Partial Public Class LyIsol_GroupeNameDataTable
        '////////////////////// Evènement
        Private Sub LyIsol_GroupeNameDataTable_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow
            e.Row("DoNotDelete") = False
            e.Row("DoNotModify") = False
            e.Row("Modified") = Date.Now()
            ' Id is a new GUID as uppercase text, so each row gets a distinct key.
            e.Row("Id") = Guid.NewGuid().ToString.ToUpper
            ' Owner is read from the Ident value under Licence\SELREVEL in the local-machine
            ' registry, once for every new row.
            e.Row("Owner") = CsRegistre.GetXRegSZ(RegRootKey.LOCAL_MACHINE, "Licence\SELREVEL", "Ident", String.Empty)
        End Sub
    End Class

    Partial Public Class LyIsol_LayersNameDataTable
        '////////////////////// Evènement
        Private Sub LyIsol_LayersNameDataTable_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow
            e.Row("DoNotDelete") = False
            e.Row("DoNotModify") = False
            ' Modified holds the local time the row was created.
            e.Row("Modified") = Date.Now()
            e.Row("Id") = Guid.NewGuid().ToString.ToUpper
            e.Row("Owner") = CsRegistre.GetXRegSZ(RegRootKey.LOCAL_MACHINE, "Licence\SELREVEL", "Ident", String.Empty)
        End Sub
    End Class
End Class
