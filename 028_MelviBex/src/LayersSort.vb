' Compares two LayerItem objects by LayerName without regard to case, for use by LayerColl.Sort.
Imports System
Imports System.Collections

''' --
''' --    Définition du tri par nom du layer
''' --
Public Class LayersSort
    Implements IComparer

    Private m_Desc As Boolean

    Public Sub New(ByVal Desc As Boolean)
        m_Desc = Desc
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' Descending order swaps the arguments, reversing the result. For example, "b" before "A"
        ' becomes the order in descending mode.
        If m_Desc Then
            Return New CaseInsensitiveComparer().Compare(CType(y, LayerItem).LayerName, CType(x, LayerItem).LayerName)
        Else
            Return New CaseInsensitiveComparer().Compare(CType(x, LayerItem).LayerName, CType(y, LayerItem).LayerName)
        End If

    End Function

End Class
