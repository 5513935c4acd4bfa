-- The tube type that 027's SSOBJECT/SSOBJECTS offer by default (TypeName "TUBE PEX SSIGE", object type
-- SSTBPEX, as its PEX commands write them) with the four PEX diameters of SSPEXSET16/20/25/32; the
-- object types that SSUPDOBJECT selects.
INSERT INTO [Prp_ObjectsTypes] ([ObjectType]) VALUES ('SSTBPEX');
INSERT INTO [Prp_ObjectType] ([TypeName], [ObjectType], [Prefix], [FirstDiamètre], [Unité], [Tarif]) VALUES ('TUBE PEX SSIGE', 'SSTBPEX', 'PEX', '16', 'm', 'SSCVSE');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '16', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '20', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '25', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '32', 0, '');
-- The tube type of 021's underfloor-heating loops (TypeName and object type as SSCHBWSOL writes them), which its
-- defaults screen and its loops look up: the tariff of the default catalogue (SSCVSE.sql), the diameters 11/16/20
-- and the article numbers the loops default to.
INSERT INTO [Prp_ObjectsTypes] ([ObjectType]) VALUES ('SSBWSOL');
INSERT INTO [Prp_ObjectType] ([TypeName], [ObjectType], [Prefix], [FirstDiamètre], [Unité], [Tarif]) VALUES ('PEMD', 'SSBWSOL', 'PEMD', '16', 'm', 'SELREVEL');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('PEMD', '11', 0, 'PEMD11');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('PEMD', '16', 0, 'PEMD16');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('PEMD', '20', 0, 'PEMD20');
