-- A small symbol library in SELREVEL.accdb (the pIns_ tables that the symbol browser of
-- 024_JalteLio reads): one materiel of the sanitary trade (CFC SS_S) with one type and one
-- symbol type, whose folder "..\Sanitaire\Coudes" lies under the library folder (registry
-- SSAPPLICATION BiblioDir). setup.sh runs this script after SELREVEL.sql and writes the two
-- drawings of that folder (Coude 88.5 DN50.dwg, Coude 45 DN50.dwg) with the CAD stand-in.
INSERT INTO [pIns_Materiel] ([CFC], [Materiel], [FolderPath], [InsItemName], [IsSoudure], [URL])
    VALUES ('SS_S', 'GEBERIT PE', '..\Sanitaire', '0', 1, '');
INSERT INTO [pIns_Type] ([CFC], [Materiel], [Type], [FolderPath], [URL])
    VALUES ('SS_S', 'GEBERIT PE', 'Coudes', 'Coudes', '');
INSERT INTO [pIns_TypeSymbole] ([CFC], [Materiel], [Type], [TypeSymbole], [FilterSymbole], [FolderPath], [URL])
    VALUES ('SS_S', 'GEBERIT PE', 'Coudes', 'Coudes PE', '', '', '');
INSERT INTO [pIns_Opt_ListInsert] ([FolderPath], [DwgName], [InsToLayer], [InsItemName], [DynBlockName], [IsSoudure], [IsDynamic],
    [OptRotate], [OptMirror], [OptMove], [OptMoveRef], [OptExplode], [XRef], [YRef], [OSMODE], [AUTOSNAP], [POLARANG],
    [POLARMODE], [OSNAPCOORD], [AcOsmode], [AcPTSmode], [AcPolarAng], [InsItemUse])
    VALUES ('..\Sanitaire\Coudes', 'Coude 88.5 DN50.dwg', 1, 'SAN_PE', '', 1, 0,
    1, 0, 0, 0, 0, 0, 0, 4133, 63, 45, 0, 0, 0, 0, 1, 0);
INSERT INTO [pIns_Reference_Article] ([FolderPath], [DwgName], [Tarif], [NoArticle], [Désignation], [Dimension], [TexteEti], [Qte], [NoPrincipal])
    VALUES ('..\Sanitaire\Coudes', 'Coude 88.5 DN50.dwg', 'SELREVEL', '361.050', 'Coude 88.5° PE', 'DN50', '', 1, 1);
