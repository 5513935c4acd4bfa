' Last piece of the typed DataSet DsDatas: the row-change delegates, the end of
' sMat_DebitageRowChangeEvent and the sMat_DebitageRegroupeRowChangeEvent class.

Partial Public Class DsDatas

    Public Delegate Sub sMat_EnteteRowChangeEventHandler(ByVal sender As Object, ByVal e As sMat_EnteteRowChangeEvent)
    Public Delegate Sub sMat_ReferenceRowChangeEventHandler(ByVal sender As Object, ByVal e As sMat_ReferenceRowChangeEvent)
    Public Delegate Sub sMat_MaterielRowChangeEventHandler(ByVal sender As Object, ByVal e As sMat_MaterielRowChangeEvent)
    Public Delegate Sub sMat_PrefabricationRowChangeEventHandler(ByVal sender As Object, ByVal e As sMat_PrefabricationRowChangeEvent)
    Public Delegate Sub sMat_DebitageRowChangeEventHandler(ByVal sender As Object, ByVal e As sMat_DebitageRowChangeEvent)
    Public Delegate Sub sMat_DebitageRegroupeRowChangeEventHandler(ByVal sender As Object, ByVal e As sMat_DebitageRegroupeRowChangeEvent)
    Public Delegate Sub sCom_ClientRowChangeEventHandler(ByVal sender As Object, ByVal e As sCom_ClientRowChangeEvent)
    Public Delegate Sub sCom_ContactRowChangeEventHandler(ByVal sender As Object, ByVal e As sCom_ContactRowChangeEvent)
    Public Delegate Sub sCom_ObjetRowChangeEventHandler(ByVal sender As Object, ByVal e As sCom_ObjetRowChangeEvent)
    Public Delegate Sub sCom_CodePostalRowChangeEventHandler(ByVal sender As Object, ByVal e As sCom_CodePostalRowChangeEvent)
    Public Delegate Sub sCom_EtiquetteRowChangeEventHandler(ByVal sender As Object, ByVal e As sCom_EtiquetteRowChangeEvent)
    Public Delegate Sub sCom_Etiquette_CatégorieRowChangeEventHandler(ByVal sender As Object, ByVal e As sCom_Etiquette_CatégorieRowChangeEvent)
    Public Delegate Sub sCom_CodePaysRowChangeEventHandler(ByVal sender As Object, ByVal e As sCom_CodePaysRowChangeEvent)

    Partial Public Class sMat_DebitageRowChangeEvent
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class sMat_DebitageRegroupeRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As sMat_DebitageRegroupeRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As sMat_DebitageRegroupeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As sMat_DebitageRegroupeRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
