' Written for the build: ConfigGridFilters (the grid filter settings of a shared grid library that is not
' in the tree); only the member the converter screen reads (CFAcLayersConverter.LayersAndContextMenu.vb: FilterRowPrompt).
Friend NotInheritable Class ConfigGridFilters
    ''' <summary>Text shown in an empty filter row of a grid.</summary>
    Public Const FilterDropDownPrompt As String = "Filtrer..."
End Class
