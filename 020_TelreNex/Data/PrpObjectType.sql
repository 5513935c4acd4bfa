-- The tube type that 027's SSOBJECT/SSOBJECTS offer by default (TypeName "TUBE PEX SSIGE", object type
-- SSTBPEX, as its PEX commands write them) with the four PEX diameters of SSPEXSET16/20/25/32; the
-- object types that SSUPDOBJECT selects.
INSERT INTO [Prp_ObjectsTypes] ([ObjectType]) VALUES ('SSTBPEX');
INSERT INTO [Prp_ObjectType] ([TypeName], [ObjectType], [Prefix], [FirstDiamètre], [Unité], [Tarif]) VALUES ('TUBE PEX SSIGE', 'SSTBPEX', 'PEX', '16', 'm', 'SSCVSE');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '16', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '20', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '25', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '32', 0, '');
