' The TableAdapters the suite names, one per table, over CsOleDbTableAdapter.

Namespace DsAcCadNormTableAdapters

    Partial Public Class CadNorm_AliasTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcCadNorm.CadNorm_AliasDataTable)
        ''' <summary>
        ''' The parameterless constructor does one thing: it passes the base class the name
        ''' "OleDbDataConnectionString". The table type is fixed by the generic argument,
        ''' DsAcCadNorm.CadNorm_AliasDataTable. The class is Partial, so any other part of it must
        ''' not declare a second parameterless New, or the merged class would not compile.
        ''' </summary>
        Public Sub New()
            ' In Visual Basic, MyBase.New must be the first statement of a constructor. All four
            ' CadNorm adapters in this namespace pass the same name, so they share whatever
            ' setting that name selects in the base class.
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class CadNorm_CategorieTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcCadNorm.CadNorm_CategorieDataTable)
        ''' <summary>
        ''' The class name must match its other partial part exactly. A different spelling would
        ''' declare a separate class instead of extending the existing one.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class CadNorm_GroupeTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcCadNorm.CadNorm_GroupeDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class CadNorm_Groupe_AliasTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcCadNorm.CadNorm_Groupe_AliasDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

End Namespace

Namespace DsAcDatasTableAdapters

    Partial Public Class Prp_CalibrageTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_CalibrageDataTable)
        ''' <summary>
        ''' Each DsAcDatas adapter pairs its class with the DataTable of the same name through the
        ''' type argument. If the adapter name and the generic argument are copied and only one of
        ''' them is edited, the adapter ends up bound to the wrong table type.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_EUTpeManchonTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_EUTpeManchonDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_EUTpeSilentManchonTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_EUTpeSilentManchonDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_ElevationTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_ElevationDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_EuTpeSilentTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_EuTpeSilentDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_EuTpeSilentUnionTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_EuTpeSilentUnionDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_EuTpeTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_EuTpeDataTable)
        ''' <summary>
        ''' Prp_EuTpe and Prp_EUTpeManchon differ in letter case, and both names are kept exactly as
        ''' the table classes spell them. Visual Basic identifiers are not case-sensitive, but the
        ''' two names still differ by the suffix.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_EuTpeUnionTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_EuTpeUnionDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_ObjectTypeTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_ObjectTypeDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class Prp_ObjectsTypesTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.Prp_ObjectsTypesDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class mCsl_CotesTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.mCsl_CotesDataTable)
        ''' <summary>
        ''' mCsl_Cotes and mRad_Cotes share the data connection name with the Prp tables in the same
        ''' DataSet.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class mRad_CotesTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcDatas.mRad_CotesDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

End Namespace

Namespace DsAcLyConvertTableAdapters

    Partial Public Class CadNorm_LyConvertTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcLyConvert.CadNorm_LyConvertDataTable)
        ''' <summary>
        ''' Both LyConvert adapters pass the data connection name, like the DsAcCadNorm and
        ''' DsAcDatas adapters.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class CadNorm_LyConvert_ModelTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcLyConvert.CadNorm_LyConvert_ModelDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

End Namespace

Namespace DsAcLyIsolTableAdapters

    Partial Public Class LyIsol_GroupeNameTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcLyIsol.LyIsol_GroupeNameDataTable)
        ''' <summary>
        ''' The LyIsol adapters also use "OleDbDataConnectionString".
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class LyIsol_LayersNameTableAdapter
        Inherits CsOleDbTableAdapter(Of DsAcLyIsol.LyIsol_LayersNameDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

End Namespace

Namespace DsCatalogueTableAdapters

    Partial Public Class Article_DimensionTableAdapter
        Inherits CsOleDbTableAdapter(Of DsCatalogue.Article_DimensionDataTable)
        ''' <summary>
        ''' The DsCatalogue adapters are the only ones in this file that pass
        ''' "OleDbCatalogueConnectionString". Every adapter in the other namespaces passes the data
        ''' name. Switching a catalogue adapter to the data name would give it the same name as all
        ''' the others.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbCatalogueConnectionString")
        End Sub
    End Class

    Partial Public Class Article_PrixTableAdapter
        Inherits CsOleDbTableAdapter(Of DsCatalogue.Article_PrixDataTable)
        ''' <summary>
        ''' Each of the seven catalogue adapters repeats the catalogue name literally. A rename has
        ''' to be applied to every one of them.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbCatalogueConnectionString")
        End Sub
    End Class

    Partial Public Class Article_TabellesTableAdapter
        Inherits CsOleDbTableAdapter(Of DsCatalogue.Article_TabellesDataTable)
        Public Sub New()
            MyBase.New("OleDbCatalogueConnectionString")
        End Sub
    End Class

    Partial Public Class Article_TarifsTableAdapter
        Inherits CsOleDbTableAdapter(Of DsCatalogue.Article_TarifsDataTable)
        Public Sub New()
            MyBase.New("OleDbCatalogueConnectionString")
        End Sub
    End Class

    Partial Public Class Article_Tarifs_SettingsTableAdapter
        Inherits CsOleDbTableAdapter(Of DsCatalogue.Article_Tarifs_SettingsDataTable)
        Public Sub New()
            MyBase.New("OleDbCatalogueConnectionString")
        End Sub
    End Class

    Partial Public Class Article_TexteTableAdapter
        Inherits CsOleDbTableAdapter(Of DsCatalogue.Article_TexteDataTable)
        Public Sub New()
            MyBase.New("OleDbCatalogueConnectionString")
        End Sub
    End Class

    Partial Public Class Article_UnitéTableAdapter
        Inherits CsOleDbTableAdapter(Of DsCatalogue.Article_UnitéDataTable)
        ''' <summary>
        ''' The identifier contains an accented letter. It must stay byte-for-byte the same as the
        ''' DataTable's name, or the partial merge and the type argument no longer line up.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbCatalogueConnectionString")
        End Sub
    End Class

End Namespace

Namespace DsDatasTableAdapters

    Partial Public Class sCom_ClientTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sCom_ClientDataTable)
        ''' <summary>
        ''' The DsDatas adapters cover both the sCom and sMat tables. All of them pass the data
        ''' connection name.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sCom_CodePaysTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sCom_CodePaysDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sCom_CodePostalTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sCom_CodePostalDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sCom_ContactTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sCom_ContactDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sCom_EtiquetteTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sCom_EtiquetteDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sCom_Etiquette_CatégorieTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sCom_Etiquette_CatégorieDataTable)
        ''' <summary>
        ''' This is another accented identifier, kept exactly as the DataTable is named.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sCom_ObjetTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sCom_ObjetDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sMat_DebitageTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sMat_DebitageDataTable)
        ''' <summary>
        ''' The sMat adapters follow the same pattern as the sCom adapters. Only the DataTable type
        ''' argument differs between them.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sMat_EnteteTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sMat_EnteteDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sMat_MaterielTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sMat_MaterielDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sMat_PrefabricationTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sMat_PrefabricationDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class sMat_ReferenceTableAdapter
        Inherits CsOleDbTableAdapter(Of DsDatas.sMat_ReferenceDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

End Namespace

Namespace DsPinsertTableAdapters

    Partial Public Class pIns_MaterielTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_MaterielDataTable)
        ''' <summary>
        ''' The DsPinsert adapters pass the data connection name, not the catalogue one, even though
        ''' pIns_Reference_Article deals with articles.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class pIns_Opt_ListInsertTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_Opt_ListInsertDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class pIns_Opt_MaterielTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_Opt_MaterielDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class pIns_Opt_TypeSymboleTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_Opt_TypeSymboleDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class pIns_Opt_TypeTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_Opt_TypeDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class pIns_Reference_ArticleTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_Reference_ArticleDataTable)
        ''' <summary>
        ''' Only the generic argument ties this adapter to pIns_Reference_ArticleDataTable. The
        ''' constructor argument is identical to its neighbours'.
        ''' </summary>
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class pIns_TypeSymboleTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_TypeSymboleDataTable)
        Public Sub New()
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

    Partial Public Class pIns_TypeTableAdapter
        Inherits CsOleDbTableAdapter(Of DsPinsert.pIns_TypeDataTable)
        Public Sub New()
            ' This is the last constructor in the file. Like every one above it, it takes no
            ' parameters and forwards only the connection name, so any per-adapter setup would
            ' have to go into another partial part or into the base class.
            MyBase.New("OleDbDataConnectionString")
        End Sub
    End Class

End Namespace
