' Written from their use: the dialogs declare locals of these types (never assigned or used),
' whose own source is missing.
''' <summary>A scrollable message box (declared, unused, in the grids' delete and add handlers).</summary>
Public Class MessageBoxScrollable
End Class
''' <summary>A folder-type entry (declared, unused, in the folder-type grid handlers).</summary>
Public Class PlotFolderType
End Class
''' <summary>A filter-key entry (declared, unused, in the filter-key grid handlers).</summary>
Public Class PlotFilterKeyType
End Class
