-- Rows of the default catalogue SSCVSE.accdb (a copy of the template SSDBCAT.mdg, see SSDBCAT.sql):
-- its tarif "SELREVEL" (CsCatalogueOleDbServer.DEF_CATALOGUE_TARIF_NAME), which GetCatalogues
-- lists from the table "Article Tarifs".
INSERT INTO [Article Tarifs] ([Tarif], [Information], [NoTarif], [URL], [IdList], [IdYear])
VALUES ('SELREVEL', 'Catalogue SELREVEL', '', '', 0, 2025);
-- The articles of that tarif that the shipped rows name: the elbow of the symbol library (Symboles.sql) and the
-- PE pipes of the tube types (PrpObjectType.sql), each with its designation and a price (the gross price being the
-- net price times the material factor 1, as the catalogue's "Recalcule tous les Prix" computes it).
INSERT INTO [Article Texte] ([Tarif], [NoArticle], [Désignation], [Unité]) VALUES
    ('SELREVEL', '361.050', 'Coude 88.5° PE', ''),
    ('SELREVEL', '363.110', 'TUBE EU PE', 'm'),
    ('SELREVEL', '363.125', 'TUBE EU PE', 'm'),
    ('SELREVEL', '310.110', 'TUBE EU PE SILENT', 'm');
INSERT INTO [Article Prix] ([Tarif], [NoArticle], [EDV], [Dimension], [Unité], [PrixNet], [FacteurMatériel], [PrixBrut]) VALUES
    ('SELREVEL', '361.050', 0, 'DN50', '', 12.5, 1, 12.5),
    ('SELREVEL', '363.110', 0, '110', 'm', 18, 1, 18),
    ('SELREVEL', '363.125', 0, '125', 'm', 22, 1, 22),
    ('SELREVEL', '310.110', 0, '110', 'm', 31, 1, 31);
