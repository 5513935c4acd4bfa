-- Rows of the PE pipe tables (014 TellaLia: welds by diameter, sleeve and union articles and their drawings).
INSERT INTO [Prp_EuTpe] ([Diamètre], [NoArticle], [SoudureMirroir], [SoudureManchon], [SoudureUnion]) VALUES (110, '363.110', 5, 3, 4);
INSERT INTO [Prp_EuTpe] ([Diamètre], [NoArticle], [SoudureMirroir], [SoudureManchon], [SoudureUnion]) VALUES (125, '363.125', 5, 3, 4);
INSERT INTO [Prp_EUTpeManchon] ([Diamètre], [NoArticle], [DwgName]) VALUES (110, '371.110', 'SSMPE110');
INSERT INTO [Prp_EUTpeManchon] ([Diamètre], [NoArticle], [DwgName]) VALUES (125, '371.125', 'SSMPE125');
INSERT INTO [Prp_EuTpeUnion] ([Diamètre], [NoArticle], [DwgName]) VALUES (110, '372.110', 'SSUPE110');
INSERT INTO [Prp_EuTpeUnion] ([Diamètre], [NoArticle], [DwgName]) VALUES (125, '372.125', 'SSUPE125');
INSERT INTO [Prp_EuTpeSilent] ([Diamètre], [NoArticle], [SoudureMirroir], [SoudureManchon], [SoudureUnion]) VALUES (110, '310.110', 6, 3, 4);
INSERT INTO [Prp_EUTpeSilentManchon] ([Diamètre], [NoArticle], [DwgName]) VALUES (110, '371.111', 'SSMPE110');
INSERT INTO [Prp_EuTpeSilentUnion] ([Diamètre], [NoArticle], [DwgName]) VALUES (110, '372.111', 'SSUPE110');
