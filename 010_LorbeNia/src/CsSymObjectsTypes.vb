' Supplies the list of object type names: either a fixed built-in list, or the ObjectType column
' of the Prp_ObjectsTypes table when the database connection is valid and the table has rows. The
' connection, table adapter and data table are shared fields, so every call reuses the same table
' instance.
Imports TelreNex.DsAcDatas
Imports TelreNex.DsAcDatasTableAdapters
Imports TelreNex

Public Class CsSymObjectsTypes
    Private Shared CnDatas As CsDatasOleDbConnection
    Private Shared DaObjectsTypes As New Prp_ObjectsTypesTableAdapter
    Private Shared TlbObjectsTypes As New Prp_ObjectsTypesDataTable

    Public Shared Function GetDefTypesObjects() As ArrayList
        GetDefTypesObjects = New ArrayList
        GetDefTypesObjects.Add("SSBWSOL")
        GetDefTypesObjects.Add("SSTBACGALV")
        GetDefTypesObjects.Add("SSTBCUIVRE")
        GetDefTypesObjects.Add("SSTBEUPE")
        GetDefTypesObjects.Add("SSTBEUPESILENT")
        GetDefTypesObjects.Add("SSTBINOX")
        GetDefTypesObjects.Add("SSTBPEX")
    End Function


    Public Shared Function GetTypesObjects() As ArrayList
        ' The defaults are returned unchanged when the database is invalid, the table is empty or
        ' an error occurs before Clear. An error after Clear can leave a partial list.
        GetTypesObjects = GetDefTypesObjects()
        Try
            CnDatas = New CsDatasOleDbConnection(True)
            If CnDatas.DataBaseIsValid Then
                DaObjectsTypes.Fill(TlbObjectsTypes)
                If TlbObjectsTypes.Rows.Count > 0 Then
                    GetTypesObjects.Clear()
                    Dim objectstypesRow As Prp_ObjectsTypesRow
                    For Each objectstypesRow In TlbObjectsTypes
                        GetTypesObjects.Add(objectstypesRow.ObjectType)
                    Next
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Concat("Erreur de datas" & vbCrLf & vbCrLf & ex.Message), "GetTypesObjects", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the connection only when the database is valid and the connection is still
            ' open.
            If CnDatas.DataBaseIsValid AndAlso CnDatas.Connection.State = ConnectionState.Open Then
                CnDatas.Connection.Close()
            End If
        End Try
    End Function


End Class
