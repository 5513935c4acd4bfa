Imports MelviBex.CslUnit
Imports System.Drawing
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

''' <summary>
''' Directe commande result
''' </summary>
Public Enum CmdResult
    ''' <summary>
    ''' Only eNone and eSuccess are positive; every other result is negative.
    ''' </summary>
    eNone = 5000

    eSuccess = 5100

    eError = -5001

    eCancel = -5002

    eRejected = -5003

    eFailed = -5004

    eKeyword = -5005

    eDirect = -5999
End Enum

Public Enum AcSelResult
    None = 0
    eSelect
    eCancel = 2
End Enum

Public Enum InsProcess
    Insert
    Rotate
    Mirror
    PointBase
    Ended
End Enum

Public Enum ReplaceProcess
    Replace
    Rotate
    Mirror
    PointBase
    Ended
End Enum

Public Enum AglResult
    Radian
    Radians = Radian
    Degres
    Degr = Degres
End Enum

''' <summary>
''' Values are implicit, 0 to 6 in declaration order, matching AutoCAD insertion-unit codes;
''' inserting or reordering members shifts them.
''' </summary>
Public Enum SSInsUnits
    None = 0
    Inches
    Feet
    Miles
    Milimeter
    Centimeter
    Meter

End Enum

Public Structure AcLstLineType
    Public Name As String
    Public Image As Bitmap
End Structure

Public Enum PickAglOptions
    Poind3D
    Lines
End Enum

''' <summary>
''' DataType gives the DXF group code under which Data is stored.
''' </summary>
Public Structure XrdProperty
    Public Label As String
    Public Data As Object
    Public DataType As DxfCode
    Public DataFormat As String
End Structure

Public Structure AcAttribute
    Public Tag As String
    Public Texte As String
End Structure

Public Enum SSobjectType
    None = 0
    SS_SYMBOLE
    SS_S_EUTUPE
    SS_S_EUTUSILENT
    SS_S_PCECOUPE
    SS_S_CSPROFIL
    SS_S_INOX
    SS_S_CUIVRE
    SS_S_PEX

End Enum

Public Enum SSEtiType
    None = 0
    ETI_EUTUPE
    ETI_EUTUSILENT
    ETI_PCECOUPE
    ETI_PERCEMENT
    ETI_OBJECT
    ' Other spellings used by callers (030 openings labels)
    Percument = ETI_PERCEMENT : PER = ETI_PERCEMENT : TypePercementEti = ETI_PERCEMENT
End Enum

#Region "Enum"
''' <summary>
''' Values are AutoCAD Color Index numbers; Short is needed because ByLayer is 256, outside the Byte
''' range.
''' </summary>
Public Enum AcColorIndex As Short
    '
    'Summary:
    '     Specifies ByBlock as the color.
    AcByBlock = 0
    '
    'Summary:
    '     Specifies red as the color.
    AcRed = 1
    '
    'Summary:
    '     Specifies yellow as the color.
    AcYellow = 2
    '
    'Summary:
    '     Specifies green as the color.
    AcGreen = 3
    '
    'Summary:
    '     Specifies cyan as the color.
    AcCyan = 4
    '
    'Summary:
    '     Specifies blue as the color.
    AcBlue = 5
    '
    'Summary:
    '     Specifies magenta as the color.
    AcMagenta = 6
    '
    'Summary:
    '     Specifies white as the color.
    AcWhite = 7
    '
    'Summary:
    '     Specifies ByLayer as the color.
    AcByLayer = 256
End Enum
#End Region
