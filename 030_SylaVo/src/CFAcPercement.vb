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

    Friend WithEvents TrbTransparencyDefault As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents ChpTransparencyDefault As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents BtnSetTransparency As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ChpTransparencyCurrent As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents TrbTransparencyCurrent As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents TrbTransparency As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents OptUseCadNorm As CheckBox
    Friend WithEvents GrpLayersList As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnLayersListDefaut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnLayerListRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpOpt_Eti_H As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnOpenFile_Eti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOpenFolder_Eti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PbxDwg_Eti_H As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents ChpEtiquette_Eti_H As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnFileDialogue_Eti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents GrpOptInsertEti As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpOpt_Eti_V As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnOpenFile_Eti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOpenFolder_Eti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PbxDwg_Eti_V As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents ChpEtiquette_Eti_V As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnFileDialogue_Eti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpFilePercement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDirPercement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnAppliquerEti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquerEti_H As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnMajEti_V As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnMajEti_H As Infragistics.Win.Misc.UltraButton

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Boolean fields in this class, these flags included, start as False until assigned. A test
    ''' made before the load code sets them therefore reads False.
    ''' </summary>
    Private FormLoaded As Boolean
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
    Private m_SupportPath As String                                     ' Dossier des plans de percement (short path)
    Private m_SupportPathFull As String                                 ' Dossier des plans de percement (full path)
    Private m_PercementPath As String                                   ' Chemin du dwg de percement
    Private m_PercementPathShort As String                              ' Chemin du dwg de percement
    Private m_FileDefaut As String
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
    Private m_OptInsBase As Boolean                                     ' Insertion du point de base
    Private m_InsertPoint As CsAcPercement.PtInsertPoint                ' Position du point d'insertion

    Private m_OptSIA As Boolean
    Private m_OptColor As Boolean

    Private m_OptCombiné As Boolean                                     ' Type de percement combiné H+V

    ''' <summary>
    ''' Transparency values are held as Short, so narrowing an Integer or Double outside -32768 to
    ''' 32767 throws OverflowException rather than wrapping. A Double is rounded to the nearest even
    ''' value on conversion, so 45.5 becomes 46 and 44.5 becomes 44.
    ''' </summary>
    Private m_TransparencyDefault As Short                                 ' Transparence par défaut
    Private m_TransparencyCurrent As Short                                 ' Transparence courante
    Private m_Transparency_H As Short                                   ' Transparence percement horizontal
    Private m_Transparency_V As Short                                   ' Transparence percement vertical

    Private m_TypeSIA As String
    Private m_OptTypeH As Integer
    Private m_OptTypeV As Integer
    Private m_TabTypeIndex As Integer

    Private m_CbPboxIndex As Integer

    Private m_Genre As String                       ' Nom du genre (CR, SO, DA, CL, ...)
    Private m_GenreDim As String                    ' Dimension du genre (ex: Ø10)
    Private m_DefRefSol As String                   ' Reference du sol (ex: Simple combustion ou Double combustion)
    Private m_RefSolValue As Double                 ' Valeur de la reference du sol (ex: 125)
    Private m_RefSolText As String                  ' Texte de la reference du sol (ex: mm)
    Private m_PrefixRefSol As String                ' Prefixe du sol horizontal (ex: F)

    Private m_OptHVLayers As Boolean                ' Layers spécifiques par type de percement
    Private m_OptSetColor As Boolean                ' Force la couleur globale du layer quel que soit le type de percement
    Private m_OptInsLayerPer As Boolean             ' Insérer Layer Perimètre
    Private m_OptInsLayerEti As Boolean             ' Insérer Layer étiquette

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

    Private m_LayerNamePer_HV As String                ' Traces du percement
    Private m_LayerNameEti_HV As String                ' Etiquette
    Private m_LayerNameCot_HV As String                ' Cotes

    Private m_LayerColorPer_HV As Short
    Private m_LayerColorEti_HV As Short
    Private m_LayerColorCot_HV As Short

    Private m_LayerNamePer_H As String                ' Traces du percement
    Private m_LayerNameEti_H As String                ' Etiquette
    Private m_LayerNameCot_H As String                ' Cotes

    Private m_LayerColorPer_H As Short
    Private m_LayerColorEti_H As Short
    Private m_LayerColorCot_H As Short

    Private m_LayerNamePer_V As String                ' Traces du percement
    Private m_LayerNameEti_V As String                ' Etiquette
    Private m_LayerNameCot_V As String                ' Cotes

    Private m_LayerColorPer_V As Short
    Private m_LayerColorEti_V As Short
    Private m_LayerColorCot_V As Short

    Private m_CadNormLayerColl As MelviBex.LayerColl

    Private m_AliasNamePer As String                ' Traces du percement
    Private m_AliasNameEti As String                ' Etiquette
    Private m_AliasNameCot As String                ' Cotes

    Private m_AliasNamePer_HV As String                ' Traces du percement
    Private m_AliasNameEti_HV As String                ' Etiquette
    Private m_AliasNameCot_HV As String                ' Cotes

    Private m_AliasNamePer_H As String                ' Traces du percement
    Private m_AliasNameEti_H As String                ' Etiquette
    Private m_AliasNameCot_H As String                ' Cotes

    Private m_AliasNamePer_V As String                ' Traces du percement
    Private m_AliasNameEti_V As String                ' Etiquette
    Private m_AliasNameCot_V As String                ' Cotes

    Private m_CadNormItemPer As LayerItem           ' Layer CadNormPer
    Private m_CadNormItemEti As LayerItem           ' Layer CadNormEti
    Private m_CadNormItemCot As LayerItem           ' Layer CadNormCot

    Private m_Style As String
    Private m_StyleTMIndex As Integer               ' Index de la clef du style du TM (BASE 16 BLANC)
    Private m_HldLongueur As Double
    Private m_HldLargeur As Double
    Private m_HldHauteur As Double
    Private m_HldDiamPbox As Double
    Private m_HldLongueurPbox As Double
    Private m_HldDiamTM As Double
    Private m_HldLongueurTM As Double
    Private m_HldInsertPoint As CsAcPercement.PtInsertPoint

    Private m_UrlPBOX As String
    Private m_UrlSIA As String

    Private m_OptInsEtiquette As Boolean                ' Insérer Etiquette
    Private m_EtiquetteInsert As Boolean
    Private m_EtiScale As Double                        ' Echelle globale des éléments d'annotation
    Private m_EtiArrowSize As Double                    ' Longueur de la flèche
    Private m_EtiBreakSize As Double                    ' Longueur totale des pare-bufs
    Private m_EtiDoglegLength As Double                 ' Longueur de la jambe des multilignes
    Private m_EtiLandingGap As Double                   ' Gap
    Private m_EtiTextHeight As Double                   ' Hauteur du texte
    Private m_EtiFileName_H As String
    Private m_EtiFileName_V As String
    Private m_EtiBlockName_H As String
    Private m_EtiBlockName_V As String
    Private m_DwgEtiFileName_H As String
    Private m_DwgEtiFileName_V As String
    Private m_BtnResult As PbtnResult
    Private m_EnabledEvents As Boolean
    Private m_EnabledTranparencyEvents As Boolean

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
    Public Event RefreshLayersList As RefreshLayersListEventHandler
#End Region

End Class
