' Declares only the private fields of the partial class CFAcDwgConfigure: drawing settings named
' after AutoCAD system variables, text style and font state, a directory string and a scale
' factor.
Imports System
Imports Autodesk.AutoCAD.Interop
Imports acadApp = Autodesk.AutoCAD.ApplicationServices.Application
Imports Microsoft.VisualBasic.Logging
Imports System.Drawing
#Region "Imports Autodesk"
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices

#End Region


Partial Public Class CFAcDwgConfigure

#Region "Attributs variables"
    Private m_ATTDIA As Integer
    Private m_CMDDIA As Integer
    Private m_FILEDIA As Integer
    Private m_COORDS As Integer

    ''' <summary>
    ''' Unit and precision settings are Integer, while grid, snap, limits and insertion base are
    ''' Double values split per axis, with a Z component only for the insertion base.
    ''' </summary>
    Private m_LUNITS As Integer
    Private m_AUNITS As Integer
    Private m_LUPREC As Integer
    Private m_AUPREC As Integer
    Private m_GRIDUNITX As Double
    Private m_GRIDUNITY As Double
    Private m_SNAPUNITX As Double
    Private m_SNAPUNITY As Double
    Private m_LIMMINX As Double
    Private m_LIMMINY As Double
    Private m_LIMMAXX As Double
    Private m_LIMMAXY As Double
    Private m_INSBASEX As Double
    Private m_INSBASEY As Double
    Private m_INSBASEZ As Double
    Private m_LTSCALE As Double
    Private m_PDMODE As Integer
    Private m_PDSIZE As Double

    Private m_TEXTFILL As Integer
    Private m_QTEXTMODE As Integer
    Private m_MIRRTEXT As Integer
    Private m_TEXTQLTY As Double

    ''' <summary>
    ''' Both lists are untyped ArrayList fields, so entries come back as Object and must be cast
    ''' when read.
    ''' </summary>
    Private m_TextStyles As ArrayList
    Private m_CurTextStyle As String
    Private m_PoliceNames As ArrayList
    Private m_CurPoliceName As String
    Private m_CurFileName As String
    Private m_CurTypeFace As String
    Private m_CurBigFontFileName As String
    Private m_PoliceStyle As Integer

    ''' <summary>
    ''' Height, width factor and angle are Double; the three direction flags are Boolean alongside a
    ''' separate Byte of flag bits.
    ''' </summary>
    Private m_TextHeigth As Double
    Private m_TextReverse As Boolean
    Private m_TextReflet As Boolean
    Private m_TextVertical As Boolean
    Private m_TextExpand As Double
    Private m_TextAngle As Double
    Private m_TextFlagBits As Byte

    Private m_TextStyleItem As LorbeNia.TextStyleItem

#End Region

    Private m_DirXmlConfigue As String
    Private m_ScaleFactor As Double


End Class
