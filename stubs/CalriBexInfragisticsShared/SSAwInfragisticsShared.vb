' Stands in for the same grid helper library under its other name (namespace SSAwInfragisticsShared):
' the same classes, taken from CalriBexInfragisticsShared.
Namespace SSAwInfragisticsShared

    Public Class CsApparence
        Inherits CalriBexInfragisticsShared.CsApparence
    End Class

    Public Class CsGridRessources
        Inherits CalriBexInfragisticsShared.CsGridRessources
    End Class

End Namespace
