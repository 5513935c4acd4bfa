''' <summary>
''' Constants give fixed folder names, the PDF plotter configuration file name and the names of two
''' data files.
''' </summary>
Public Class CsSharedDeclaration
	Public Const SUB_PATH_DWG_TEST As String = "BELRIRIX\Chassis Test"
	Public Const SUB_PATH_PDF_TEST As String = "PDF"
	Public Const PATH_PLOTTING_TEMP As String = "AcPlotting"
	Public Const PLOT_PDFDEVICE_NAME As String = "DWG To PDF.pc3"

	Public Const PLOT_FILTERKEY_TYPE_DATAFILENAME As String = "PlotFiltrerKeyTypes.dat"
	Public Const PLOT_FOLDERS_TYPE_DATAFILENAME As String = "PlotFoldersTypes.dat"
End Class

''' <summary>
''' Explicit values keep each member's integer fixed, even if the members are reordered.
''' </summary>
Public Enum SelectLayoutToPlot
	Dialog = 0
	Selected = 1
	Alls = 2
End Enum
