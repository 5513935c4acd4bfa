-- Rows of the default catalogue SSCVSE.accdb (a copy of the template SSDBCAT.mdg, see SSDBCAT.sql):
-- its tarif "SELREVEL" (CsCatalogueOleDbServer.DEF_CATALOGUE_TARIF_NAME), which GetCatalogues
-- lists from the table "Article Tarifs".
INSERT INTO [Article Tarifs] ([Tarif], [Information], [NoTarif], [URL], [IdList], [IdYear])
VALUES ('SELREVEL', 'Catalogue SELREVEL', '', '', 0, 2025);
