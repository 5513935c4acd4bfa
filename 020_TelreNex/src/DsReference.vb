Option Strict On

Partial Class DsReference
    Partial Public Class TblEntityDataTable
    End Class
End Class
