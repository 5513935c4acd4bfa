-- The tube type that 027's SSOBJECT/SSOBJECTS offer by default (TypeName "TUBE PEX SSIGE", object type
-- SSTBPEX, as its PEX commands write them) with the four PEX diameters of SSPEXSET16/20/25/32; the
-- object types that SSUPDOBJECT selects.
INSERT INTO [Prp_ObjectsTypes] ([ObjectType]) VALUES ('SSTBPEX');
INSERT INTO [Prp_ObjectType] ([TypeName], [ObjectType], [Prefix], [FirstDiamètre], [Unité], [Tarif]) VALUES ('TUBE PEX SSIGE', 'SSTBPEX', 'PEX', '16', 'm', 'SSCVSE');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '16', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '20', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '25', 0, '');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('TUBE PEX SSIGE', '32', 0, '');
-- The rest of the built-in list of object types (010 CsSymObjectsTypes.GetDefTypesObjects), which this table
-- replaces once it has a row, and the tube types of 027's PE, PE Silent and stainless commands (TypeName and
-- ObjectType as CsPe/CsPes/CsInox write them, the diameters of SSPE56..200, SSPES56..160 and SSINOX15..54, the
-- tariff of the default catalogue, the article numbers of the PE pipes of PrpEuTpe.sql).
INSERT INTO [Prp_ObjectsTypes] ([ObjectType]) VALUES ('SSBWSOL'), ('SSTBACGALV'), ('SSTBCUIVRE'), ('SSTBEUPE'), ('SSTBEUPESILENT'), ('SSTBINOX');
INSERT INTO [Prp_ObjectType] ([TypeName], [ObjectType], [Prefix], [FirstDiamètre], [Unité], [Tarif]) VALUES
    ('TUBE EU PE', 'SSTBEUPE', 'PE', '56', 'm', 'SELREVEL'),
    ('TUBE EU PE SILENT', 'SSTBEUPESILENT', 'PES', '56', 'm', 'SELREVEL'),
    ('TUBE INOX SSIGE', 'SSTBINOX', 'INOX', '15', 'm', 'SELREVEL');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES
    ('TUBE EU PE', '56', 0, ''), ('TUBE EU PE', '63', 0, ''), ('TUBE EU PE', '75', 0, ''), ('TUBE EU PE', '90', 0, ''),
    ('TUBE EU PE', '110', 0, '363.110'), ('TUBE EU PE', '125', 0, '363.125'), ('TUBE EU PE', '160', 0, ''), ('TUBE EU PE', '200', 0, ''),
    ('TUBE EU PE SILENT', '56', 0, ''), ('TUBE EU PE SILENT', '63', 0, ''), ('TUBE EU PE SILENT', '75', 0, ''), ('TUBE EU PE SILENT', '90', 0, ''),
    ('TUBE EU PE SILENT', '110', 0, '310.110'), ('TUBE EU PE SILENT', '125', 0, ''), ('TUBE EU PE SILENT', '135', 0, ''), ('TUBE EU PE SILENT', '160', 0, ''),
    ('TUBE INOX SSIGE', '15', 0, ''), ('TUBE INOX SSIGE', '18', 0, ''), ('TUBE INOX SSIGE', '22', 0, ''), ('TUBE INOX SSIGE', '28', 0, ''),
    ('TUBE INOX SSIGE', '35', 0, ''), ('TUBE INOX SSIGE', '42', 0, ''), ('TUBE INOX SSIGE', '54', 0, '');
-- The tube type of 021's underfloor-heating loops (TypeName and object type as SSCHBWSOL writes them), which its
-- defaults screen and its loops look up: the tariff of the default catalogue (SSCVSE.sql), the diameters 11/16/20
-- and the article numbers the loops default to.
INSERT INTO [Prp_ObjectType] ([TypeName], [ObjectType], [Prefix], [FirstDiamètre], [Unité], [Tarif]) VALUES ('PEMD', 'SSBWSOL', 'PEMD', '16', 'm', 'SELREVEL');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('PEMD', '11', 0, 'PEMD11');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('PEMD', '16', 0, 'PEMD16');
INSERT INTO [Prp_Calibrage] ([TypeName], [Diamètre], [Débit], [NoArticle]) VALUES ('PEMD', '20', 0, 'PEMD20');
