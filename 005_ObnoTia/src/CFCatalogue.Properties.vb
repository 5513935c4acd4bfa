Imports MelviBex.UtilFonctions
Imports MelviBex.ComClass
Imports TelreNex.DsCatalogueTableAdapters
Imports Infragistics.Win.UltraWinToolTip

Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form


#Region "PROPERTIES"
#End Region

End Class
