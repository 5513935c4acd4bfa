' Stands in for the shared Infragistics grid helper library under its other namespace name
' (SSAwInfragisticsShared): the same helpers as CalriBexInfragisticsShared, which its callers use.
Namespace SSAwInfragisticsShared

    ''' <summary>Standard look of the suite's grids (CalriBexInfragisticsShared.CsApparence).</summary>
    Public Class CsApparence
        Inherits CalriBexInfragisticsShared.CsApparence
    End Class

    ''' <summary>French texts of the grid's filter lists (CalriBexInfragisticsShared.CsGridRessources).</summary>
    Public Class CsGridRessources
        Inherits CalriBexInfragisticsShared.CsGridRessources
    End Class

End Namespace
