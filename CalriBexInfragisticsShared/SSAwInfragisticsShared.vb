' The suite's shared grid helpers under their other namespace name (SSAwInfragisticsShared): the
' same helpers as CalriBexInfragisticsShared, which its callers use.
Namespace SSAwInfragisticsShared

    ''' <summary>Standard look of the suite's grids (CalriBexInfragisticsShared.CsApparence).</summary>
    Public Class CsApparence
        Inherits CalriBexInfragisticsShared.CsApparence
        ''' <summary>Tint style of the folder-type lists (022).</summary>
        Public Const ApparenceFolder As Integer = 1
    End Class

    ''' <summary>French texts of the grid's filter lists (CalriBexInfragisticsShared.CsGridRessources).</summary>
    Public Class CsGridRessources
        Inherits CalriBexInfragisticsShared.CsGridRessources
    End Class

End Namespace
