' Turns enum values into display text and declares the enums used to describe catalogue kinds,
' data source kinds and the outcomes of control, clear and import operations. GetEnumDescription
' reads a member's Description attribute, so only the import enums yield French text, while the
' others fall back to their member names.
Imports System.ComponentModel

Module EnumExtention
    Public Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String
        ' The value must match a declared member name, since the field is looked up by the text
        ' ToString returns.
        Dim fi As System.Reflection.FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())
        ' Filtering by DescriptionAttribute makes the returned array castable to
        ' DescriptionAttribute().
        Dim attr() As DescriptionAttribute = DirectCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())
        ' Only the first attribute is used, e.g. ImportDataResult.ErrorImport gives "Erreur
        ' d'importation".
        If attr.Length > 0 Then
            Return attr(0).Description
        Else
            ' With no attribute the name is returned, e.g. CtrlDataResult.Success gives "Success".
            Return EnumConstant.ToString()
        End If
    End Function
End Module

Public Enum TypeCatalogue
    Catalogue
    Tarif
End Enum

Public Enum sTypeDatas
    None
    OleDb
    Xml
End Enum

#Region " Enum Export Db"
''' <summary>
''' Members are numbered from zero in declaration order, so None is 0 here and in every enum below.
''' </summary>
Public Enum CtrlDataResult
    None
    Success
    NotDbSource
    NotDataSource
    ErrorDatasource
    ErrorDbSource
    ErrorControle
    ErrorUnknow
    ErrorVersionDbSource
End Enum

Public Enum ClearDataResult
    None
    Success
    NotDbSource
    NotDbCible
    NotDataSource
    NotDataCible
    ErrorDatasource
    ErrorDataCible
    ErrorDbSource
    ErrorDbCible
    ErrorClear
    ErrorUnknow
    ErrorVersionDbSource
    ErrorDbIdems
End Enum

''' <summary>
''' ClearDataError holds only failure codes, with no Success or Not* members.
''' </summary>
Public Enum ClearDataError
    None
    ErrorDataSource
    ErrorDataCible
    ErrorDbSource
    ErrorDbCible
    ErrorClear
    ErrorUnknow
    ErrorVersionDbSource
End Enum

Public Enum ImportDataResult
    <Description("Aucun")> None
    <Description("Importation succès")> Success
    <Description("Aucun fichier data source")> NotDbSource
    <Description("Aucun fichier data cible")> NotDbCible
    <Description("Aucune data source")> NotDataSource
    <Description("Aucune data cible")> NotDataCible
    <Description("Erreur data source")> ErrorDatasource
    <Description("Erreur data cible")> ErrorDataCible
    <Description("Erreur data base source")> ErrorDbSource
    <Description("Erreur data base cible")> ErrorDbCible
    <Description("Erreur d'importation")> ErrorImport
    <Description("Erreur inconnue")> ErrorUnknow
    <Description("Erreur de version de la base de donnée")> ErrorVersionDbSource
    <Description("Erreur dbsource idem db cible")> ErrorDbIdems
End Enum

''' <summary>
''' ImportDataError has no Success or Not* members, unlike ImportDataResult, and no ErrorDbIdems.
''' </summary>
Public Enum ImportDataError
    <Description("Aucun")> None
    <Description("Erreur de datas source")> ErrorDataSource
    <Description("Erreur de datas cible")> ErrorDataCible
    <Description("Erreur data base source")> ErrorDbSource
    <Description("Erreur data base cible")> ErrorDbCible
    <Description("Erreur d'importation")> ErrorImport
    <Description("Erreur inconnue")> ErrorUnknow
    <Description("Erreur de version de la base de donnée")> ErrorVersionDbSource
End Enum

#End Region
