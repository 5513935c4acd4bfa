Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinDataSource
Imports Microsoft.Win32
Imports System.ComponentModel
Imports MelviBex
Imports SSAcShared24r3
Imports SSAcTools24r3

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form

#Region "Déclarations"


    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Boolean fields in this class, these flags included, start as False until assigned. A test
    ''' made before the load code sets them therefore reads False.
    ''' </summary>
    Private FormLoadError As Boolean
    Private FormAcadShowMode As Boolean
    Private m_OpenDwg As Boolean
    ''' <summary>
    ''' String fields start as Nothing, not "". The VB = operator treats Nothing and "" as equal,
    ''' but calling a member such as Length or Trim on an unassigned field throws
    ''' NullReferenceException.
    ''' </summary>
    Private m_OpenDwgFileName As String
    Private m_MajStyleEti As Boolean
    Private m_AppPath As String                                         ' Chemin de l'application
    Private m_BiblioPath As String                                      ' Dossier de la bibliothèque
    Private m_SupportPathFull As String                                 ' Dossier des plans de percement (full path)
    Private m_PercementPathShort As String                              ' Chemin du dwg de percement
    Private m_PerInfosItem As PerInfosItem                              ' Informations sur le pecement 
    Private m_EditMode As Boolean
    ''' <summary>
    ''' Numeric fields start at 0 until assigned, so a length, width, height or diameter read before
    ''' assignment is 0.
    ''' </summary>
    Private m_Longueur As Double                                        ' Longueur du rectangle orienté N/S
    Private m_Largeur As Double                                         ' Largeur du rectangle orienté N/S
    Private m_Hauteur As Double
    Private m_Diametre As Double
    Private m_OptFenêtre As Boolean                                     ' Drawing at screen
    Private m_PtBaseX As Double                                         ' Coordonnée X du point de base
    Private m_PtBaseY As Double                                         ' Coordonnée Y du point de base
    Private m_PtBaseZ As Double                                         ' Coordonnée Z du point de base


    Private m_OptCombiné As Boolean                                     ' Type de percement combiné H+V

    ''' <summary>
    ''' Transparency values are held as Short, so narrowing an Integer or Double outside -32768 to
    ''' 32767 throws OverflowException rather than wrapping. A Double is rounded to the nearest even
    ''' value on conversion, so 45.5 becomes 46 and 44.5 becomes 44.
    ''' </summary>
    Private m_TransparencyCurrent As Short                                 ' Transparence courante

    Private m_TypeSIA As String




    Private m_LayerNamePer As String                ' Traces du percement
    Private m_LayerNameEti As String                ' Etiquette
    Private m_LayerNameCot As String                ' Cotes

    ''' <summary>
    ''' Layer colours follow the same Short range rule: an out-of-range Integer throws
    ''' OverflowException when narrowed. Each of the four colour sets (global, _HV, _H and _V) is
    ''' its own value field, so changing one set leaves the other three as they were.
    ''' </summary>
    Private m_LayerColorPer As Short
    Private m_LayerColorEti As Short
    Private m_LayerColorCot As Short







    Private m_CadNormLayerColl As MelviBex.LayerColl





    Private m_CadNormItemPer As LayerItem           ' Layer CadNormPer
    Private m_CadNormItemEti As LayerItem           ' Layer CadNormEti
    Private m_CadNormItemCot As LayerItem           ' Layer CadNormCot

    Private m_Style As String
    Private m_HldInsertPoint As CsAcPercement.PtInsertPoint

    Private m_UrlPBOX As String
    Private m_UrlSIA As String

    Private m_BtnResult As PbtnResult
    Private m_EnabledEvents As Boolean

    ' Constantes
    Const ScaleRectancle As Double = 0.8

    Private m_OptGenreEnEvents As Boolean

    'PBOX
    ''' <summary>
    ''' Private and fixed at compile time like the constant above. The value is two characters long.
    ''' </summary>
    Const FD_PREFIXNAME As String = ".."

    ''' <summary>
    ''' Raising this event with no handler attached does nothing, because RaiseEvent skips a Nothing
    ''' delegate. Attached handlers run one after another on the raising thread, so a slow handler
    ''' holds up this form until it returns.
    ''' </summary>
#End Region

End Class
