' Keeps the piercing options form's working state in private fields and moves it between the
' form's controls and the HKEY_CURRENT_USER key SSPERCEMENT. Registry reads fill the fields, the
' fields are pushed into controls, and user edits on the transparency and color controls update
' the fields. SetRegValues and SetEtiRegValues then write the fields back. The label settings go
' through GetEtiValues and then SetEtiValues, which needs m_PercementPath and m_SupportPath set
' first. The two transparency controls share one flag so each can mirror the other without
' looping.
Option Compare Text

Imports AcAp = Autodesk.AutoCAD.ApplicationServices.Application
Imports AcWinF = Autodesk.AutoCAD.Windows
Imports AcDb = Autodesk.AutoCAD.DatabaseServices
Imports AcEd = Autodesk.AutoCAD.EditorInput
Imports AcGe = Autodesk.AutoCAD.Geometry
Imports MelviBex
Imports MelviBex.CsRegistre
Imports Autodesk.Windows
Imports SSAcShared.CsAcColorExtensions
Imports SSAcShared.CsBlocks
Imports SSAcShared.CsBlockTransparence
Imports MelviBex.CsFwFile
Imports MelviBex.CsAcColor
Imports System.IO
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors

Partial Public Class CFAcPercement
   Inherits System.Windows.Forms.Form

#Region "Declarations Module"

   ''' <summary>
   ''' Until this is True the transparency handler ignores value changes, so filling the controls
   ''' during load does not overwrite the transparency fields.
   ''' </summary>
   Private FormLoaded As Boolean

   ''' <summary>
   ''' Folder searched second for label drawings when the file is not found under m_PercementPath.
   ''' </summary>
   Private m_SupportPath As String
   Private m_PercementPath As String
   Private m_FileDefaut As String

   Private m_OptInsBase As Boolean
   ''' <summary>
   ''' Saved to the registry as a DWORD, so its values must stay within the integer range of
   ''' CsAcPercement.PtInsertPoint.
   ''' </summary>
   Private m_InsertPoint As CsAcPercement.PtInsertPoint
   Private m_OptSIA As Boolean
   Private m_OptColor As Boolean
   ''' <summary>
   ''' Written on every save, unlike the horizontal and vertical levels below, which are saved one
   ''' at a time according to the selected tab.
   ''' </summary>
   Private m_TransparencyDefault As Short
   Private m_Transparency_H As Short
   Private m_Transparency_V As Short
   ''' <summary>
   ''' Chooses which of m_Transparency_H or m_Transparency_V the shared transparency controls edit;
   ''' any other value leaves both untouched.
   ''' </summary>
   Private m_TypePer As TypePer
   Private m_OptTypeH As Integer
   Private m_OptTypeV As Integer
   Private m_TabTypeIndex As Integer
   Private m_CbPboxIndex As Integer
   Private m_Genre As String
   Private m_GenreDim As String
   Private m_DefRefSol As String
   Private m_RefSolValue As Double
   Private m_RefSolText As String
   Private m_PrefixRefSol As String
   Private m_OptHVLayers As Boolean
   Private m_OptSetColor As Boolean
   Private m_OptInsLayerPer As Boolean
   Private m_OptInsLayerEti As Boolean

   ''' <summary>
   ''' Shared layer settings, used by the horizontal color labels when m_OptHVLayers is False.
   ''' </summary>
   Private m_LayerNamePer_HV As String
   Private m_LayerNameEti_HV As String
   Private m_LayerNameCot_HV As String
   Private m_LayerColorPer_HV As Short
   Private m_LayerColorEti_HV As Short
   Private m_LayerColorCot_HV As Short

   ''' <summary>
   ''' Horizontal layer settings, used by the horizontal color labels only when m_OptHVLayers is
   ''' True.
   ''' </summary>
   Private m_LayerNamePer_H As String
   Private m_LayerNameEti_H As String
   Private m_LayerNameCot_H As String
   Private m_LayerColorPer_H As Short
   Private m_LayerColorEti_H As Short
   Private m_LayerColorCot_H As Short


   ''' <summary>
   ''' Vertical layer settings, which the vertical color labels read and write whatever
   ''' m_OptHVLayers holds.
   ''' </summary>
   Private m_LayerNamePer_V As String
   Private m_LayerNameEti_V As String
   Private m_LayerNameCot_V As String
   Private m_LayerColorPer_V As Short
   Private m_LayerColorEti_V As Short
   Private m_LayerColorCot_V As Short

   Private m_AliasNamePer As String
   Private m_AliasNameEti As String
   Private m_AliasNameCot As String
   Private m_AliasNamePer_HV As String
   Private m_AliasNameEti_HV As String
   Private m_AliasNameCot_HV As String
   Private m_AliasNamePer_H As String
   Private m_AliasNameEti_H As String
   Private m_AliasNameCot_H As String
   Private m_AliasNamePer_V As String
   Private m_AliasNameEti_V As String
   Private m_AliasNameCot_V As String

   Private m_StyleTMIndex As Integer

   ''' <summary>
   ''' Piercing dimensions saved as doubles under the keys Longueur, Largeur, Hauteur, DiamTM,
   ''' LongueurTM, DiamPBOX and LongueurPBOX.
   ''' </summary>
   Private m_HldLongueur As Double
   Private m_HldLargeur As Double
   Private m_HldHauteur As Double
   Private m_HldDiamPbox As Double
   Private m_HldLongueurPbox As Double
   Private m_HldDiamTM As Double
   Private m_HldLongueurTM As Double

   Private m_OptInsEtiquette As Boolean
   Private m_EtiScale As Double
   Private m_EtiArrowSize As Double
   Private m_EtiBreakSize As Double
   Private m_EtiDoglegLength As Double
   Private m_EtiLandingGap As Double
   Private m_EtiTextHeight As Double
   ''' <summary>
   ''' True while the transparency handler is writing into the partner control, so the ValueChanged
   ''' event that write raises returns at once.
   ''' </summary>
   Private m_EnabledTranparencyEvents As Boolean

   ''' <summary>
   ''' Label file names as stored in the registry; the block names are derived from them in
   ''' GetEtiValues.
   ''' </summary>
   Private m_EtiFileName_H As String
   Private m_EtiFileName_V As String
   Private m_EtiBlockName_H As String
   Private m_EtiBlockName_V As String

   ''' <summary>
   ''' Full paths of the label drawings, resolved in SetEtiValues from the piercing folder or,
   ''' failing that, the support folder.
   ''' </summary>
   Private m_DwgEtiFileName_H As String
   Private m_DwgEtiFileName_V As String
   ''' <summary>
   ''' Read from the registry key OptInsEtiquette and pushed into the OptInsEtiquette check box by
   ''' SetEtiValues.
   ''' </summary>
   Private m_EtiquetteInsert As Boolean

#End Region

   ' Evenement changement de valeur de la transparence courante
   Private Sub TrbCurrent_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpTransparencyCurrent.ValueChanged, TrbTransparencyCurrent.ValueChanged
      ' test si le formulaire est charge
      If Not (FormLoaded) Then Exit Sub
      ' A set flag means this call came from the handler's own write to the other control, so it
      ' must not run again.
      If m_EnabledTranparencyEvents Then
         Exit Sub
      End If


      ' test si le controle appelant
      Dim LeControl = CType(sender, Control)

      ' The Finally clause clears the flag even if a cast or assignment throws, so later user
      ' edits are not ignored for good.
      Try
         ' passage par le textbox
         If TypeOf LeControl Is UltraNumericEditor Then

            ' empeche de reentrer dans cet evenement
            m_EnabledTranparencyEvents = True


            ' The numeric editor is the source here: its value is cast to Short, stored for the
            ' current piercing type, and copied to the track bar.
            Select Case m_TypePer
               Case TypePer.Vertical
                  m_Transparency_V = CType(ChpTransparencyCurrent.Value, Short)
                  TrbTransparencyCurrent.Value = m_Transparency_V
               Case TypePer.Horizontal
                  m_Transparency_H = CType(ChpTransparencyCurrent.Value, Short)
                  TrbTransparencyCurrent.Value = m_Transparency_H
            End Select

            ' empeche de reentrer dans cet evenement
            m_EnabledTranparencyEvents = False

         Else
            ' empeche de reentrer dans cet evenement
            m_EnabledTranparencyEvents = True

            ' The track bar is the source here; its value is stored and copied back to the numeric
            ' editor, the mirror of the branch above.
            Select Case m_TypePer
               Case TypePer.Vertical
                  m_Transparency_V = CType(TrbTransparencyCurrent.Value, Short)
                  ChpTransparencyCurrent.Value = m_Transparency_V
               Case TypePer.Horizontal
                  m_Transparency_H = CType(TrbTransparencyCurrent.Value, Short)
                  ChpTransparencyCurrent.Value = m_Transparency_H
            End Select

            ' empeche de reentrer dans cet evenement
            m_EnabledTranparencyEvents = False

         End If

      Catch ex As Exception
         ' Errors are only shown to the user; the transparency field may already hold the new
         ' value while the partner control does not.
         MessageBox.Show(ex.Message)
      Finally
         m_EnabledTranparencyEvents = False
      End Try


   End Sub

   ' Evenement clique du bouton Set Transparency
   Private Sub BtnSetTransparency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSetTransparency.Click

      ' The same TransparencyDefault value is applied to both the horizontal and the vertical
      ' block names.
      ModTransRefBlock("SSPERDYN_H", TransparencyDefault)
      ModTransRefBlock("SSPERDYN_V", TransparencyDefault)

   End Sub

   ''' <summary>
   ''' Each registry value has a default, so a first run without saved settings still gets
   ''' SSPERHETI.dwg, SSPERVETI.dwg and label insertion off.
   ''' </summary>
   Private Sub GetEtiValues()
      m_EtiFileName_H = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_H", "SSPERHETI.dwg", False)
      ' Block names are derived from the file names, so the file and block fields stay in step
      ' whenever the file name is read.
      m_EtiBlockName_H = m_EtiFileName_H.RemoveDwgExtention
      m_EtiFileName_V = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_V", "SSPERVETI.dwg", False)
      m_EtiBlockName_V = m_EtiFileName_V.RemoveDwgExtention
      ' The same OptInsEtiquette key is also written by SetRegValues from m_OptInsEtiquette.
      m_EtiquetteInsert = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsEtiquette", False)
   End Sub

   ''' <summary>
   ''' Must run after GetEtiValues and after both folder fields are set, because it resolves paths
   ''' from m_PercementPath and m_SupportPath.
   ''' </summary>
   Private Sub SetEtiValues()
      OptInsEtiquette.Checked = m_EtiquetteInsert
      ChpEtiquette_Eti_H.Text = m_EtiFileName_H
      ChpEtiquette_Eti_V.Text = m_EtiFileName_V

      ' Both paths are first looked up in the piercing folder.
      m_DwgEtiFileName_H = GetDwgFile(m_PercementPath, m_EtiFileName_H)
      m_DwgEtiFileName_V = GetDwgFile(m_PercementPath, m_EtiFileName_V)
      ' If the horizontal drawing is missing there, the support folder path is used. It is not
      ' checked again, so the thumbnail may be built from a path that does not exist.
      If Not (File.Exists(m_DwgEtiFileName_H)) Then m_DwgEtiFileName_H = GetDwgFile(m_SupportPath, m_EtiFileName_H)

      GetThumbnailEti_H()
      ' The vertical path is resolved the same way, just before its thumbnail is built.
      If Not (File.Exists(m_DwgEtiFileName_V)) Then m_DwgEtiFileName_V = GetDwgFile(m_SupportPath, m_EtiFileName_V)

      GetThumbnailEti_V()
      SetChpEtiFileName()
   End Sub

   ''' <summary>
   ''' The label folder is saved as the current piercing path, so a later load looks for the label
   ''' drawings there.
   ''' </summary>
   Private Sub SetEtiRegValues()
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiquettePath", m_PercementPath, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_H", m_EtiFileName_H, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_V", m_EtiFileName_V, False)
      ' The check box state is saved, not m_EtiquetteInsert. Because SetRegValues writes the same
      ' key from m_OptInsEtiquette, whichever method runs last decides the stored value.
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsEtiquette", OptInsEtiquette.Checked, False)
   End Sub

   ''' <summary>
   ''' Edits the six layer colors; nothing changes while OptUseCadNorm is checked. Label names are
   ''' compared case-insensitively because of Option Compare Text.
   ''' </summary>
   Private Sub GetColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblColorCot_H.Click, LblColorEti_H.Click, LblColorPer_H.Click, LblColorCot_V.Click, LblColorEti_V.Click, LblColorPer_V.Click

      If OptUseCadNorm.Checked Then Exit Sub

      Dim LeObj As Label = CType(sender, Label)
      Dim LeColor As Short

      ' The current color seeds the dialog. For example, with m_OptHVLayers False a click on
      ' LblColorPer_H opens on m_LayerColorPer_HV.
      Select Case LeObj.Name
         Case "LblColorPer_H"
            LeColor = GetDlgColor(If(m_OptHVLayers, m_LayerColorPer_H, m_LayerColorPer_HV))
         Case "LblColorEti_H"
            LeColor = GetDlgColor(If(m_OptHVLayers, m_LayerColorEti_H, m_LayerColorEti_HV))
         Case "LblColorCot_H"
            LeColor = GetDlgColor(If(m_OptHVLayers, m_LayerColorCot_H, m_LayerColorCot_HV))
         ' Vertical labels always read their own _V fields, whether or not separate layers are
         ' enabled.
         Case "LblColorPer_V"
            LeColor = GetDlgColor(m_LayerColorPer_V)
         Case "LblColorEti_V"
            LeColor = GetDlgColor(m_LayerColorEti_V)
         Case "LblColorCot_V"
            LeColor = GetDlgColor(m_LayerColorCot_V)
         Case Else
            Exit Sub
      End Select

      ' A value of -1 means the dialog gave no usable index, so the stored color and label are
      ' left as they were.
      If LeColor = -1 Then Exit Sub

      ' The write target mirrors the read above: separate _H fields in horizontal/vertical mode,
      ' otherwise the shared _HV fields.
      If m_OptHVLayers Then
         Select Case LeObj.Name
            Case "LblColorPer_H"
               m_LayerColorPer_H = LeColor
               LblColorPer_H.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorEti_H"
               m_LayerColorEti_H = LeColor
               LblColorEti_H.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorCot_H"
               m_LayerColorCot_H = LeColor
               LblColorCot_H.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorPer_V"
               m_LayerColorPer_V = LeColor
               LblColorPer_V.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorEti_V"
               m_LayerColorEti_V = LeColor
               LblColorEti_V.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorCot_V"
               m_LayerColorCot_V = LeColor
               LblColorCot_V.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case Else
               Exit Sub
         End Select
      Else
         ' In shared mode the horizontal labels store into the _HV fields, while the vertical
         ' labels still store into their _V fields.
         Select Case LeObj.Name
            Case "LblColorPer_H"
               m_LayerColorPer_HV = LeColor
               LblColorPer_H.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorEti_H"
               m_LayerColorEti_HV = LeColor
               LblColorEti_H.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorCot_H"
               m_LayerColorCot_HV = LeColor
               LblColorCot_H.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            ' This branch repeats the vertical assignments from separate mode, so vertical colors
            ' behave the same in both modes.
            Case "LblColorPer_V"
               m_LayerColorPer_V = LeColor
               LblColorPer_V.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorEti_V"
               m_LayerColorEti_V = LeColor
               LblColorEti_V.BackColor = ACIToSysColor(LeColor)
               Exit Sub
            Case "LblColorCot_V"
               m_LayerColorCot_V = LeColor
               LblColorCot_V.BackColor = ACIToSysColor(LeColor)
            Case Else
               Exit Sub
         End Select
      End If
   End Sub

   ' Appelle la boite de dialogue des couleurs
   Private Function GetDlgColor(ByVal ACIColor As Short) As Short

      ' The AutoCAD color dialog is limited to the ACI tab, with ByBlock and ByLayer hidden, so
      ' the result is a plain ACI index.
      Dim LeCofd As New AcWinF.ColorDialog
      ' Stays -1 if the dialog throws, which callers treat as "keep the current color".
      Dim LaColor As Short = -1

      Try
         With LeCofd
            .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, ACIColor)
            .IncludeByBlockByLayer = False
            .SetDialogTabs(AcWinF.ColorDialog.ColorTabs.ACITab)
            .ShowDialog()

            ' An index of 0 (ByBlock in ACI) is mapped to -1, so it is never stored as a layer
            ' color.
            If .Color.ColorIndex <> 0 Then
               LaColor = .Color.ColorIndex
            Else
               LaColor = -1
            End If

         End With

      Catch ex As Exception
         MessageBox.Show(ex.Message)
      End Try

      ' The dialog result is not checked, so closing the dialog without a choice returns the seed
      ' color unless that color is 0.
      Return LaColor

   End Function

   ''' <summary>
   ''' This writes every option to HKEY_CURRENT_USER, where GetRegValues and the commands read them.
   ''' Most values come from the m_ fields, so those must be updated from the controls before this
   ''' runs. OptUseCadNorm and the selected tab are read from the controls directly.
   ''' </summary>
   Private Sub SetRegValues()
      ' application percement
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Longueur", m_HldLongueur, False)
      ' Each value is written under its own name; these names must match the ones the reading code
      ' uses.
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Largeur", m_HldLargeur, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Hauteur", m_HldHauteur, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "DiamTM", m_HldDiamTM, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LongueurTM", m_HldLongueurTM, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "DiamPBOX", m_HldDiamPbox, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LongueurPBOX", m_HldLongueurPbox, False)

      ' definieme la version du bloque a inserer origine ou encombrement
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsBase", m_OptInsBase, False)
      ' The enum is stored as an integer DWORD and must be converted back to
      ' CsAcPercement.PtInsertPoint when read.
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "InsertPoint", m_InsertPoint, False)

      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptSIA", m_OptSIA, False)
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptColor", m_OptColor, False)
      ' TypePer is stored through its integer value, so reordering the enum members would change
      ' what stored settings mean.
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "TypePercement", CType(m_TypePer, Integer), False)

      ' definieme le niveau de transparence
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "TransparencyDefault", m_TransparencyDefault, False)


      ' Only the transparency of the active tab is saved: index 0 saves the horizontal level,
      ' index 1 the vertical one, and any other index saves neither.
      Select Case TabType.SelectedTab.Index
         Case 0
            SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Transparency_H", m_Transparency_H, False)
         Case 1
            SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Transparency_V", m_Transparency_V, False)
      End Select

      ' definition des genres
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptTypeH", m_OptTypeH, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptTypeV", m_OptTypeV, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "TabTypeIndex", m_TabTypeIndex, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PboxIndex", m_CbPboxIndex, False)


      ' definition des references de niveau
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Genre", m_Genre, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "GenreDim", m_GenreDim, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "DefReference", m_DefRefSol, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "RefSolValue", m_RefSolValue, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "RefSolText", m_RefSolText, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PrefixRefSol", m_PrefixRefSol, False)

      ' The same prefixed path is stored under both the SSAPPLICATION and SSPERCEMENT keys, so
      ' both readers see the same folder.
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "PercementDir", PathToPrefix(m_PercementPath), False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PercementDir", PathToPrefix(m_PercementPath), False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PercementFile", m_FileDefaut, False)

      ' definition des calques
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptHVLayers", m_OptHVLayers, False)
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptSetColor", m_OptSetColor, False)
      ' Read from the check box rather than a field, so it reflects the form as it is when this
      ' runs.
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptUseCadNorm", OptUseCadNorm.Checked, False)

      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsLayerPer", m_OptInsLayerPer, False)
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsLayerEti", m_OptInsLayerEti, False)

      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerPer_HV", m_LayerNamePer_HV, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_HV", m_LayerNameEti_HV, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerCot_HV", m_LayerNameCot_HV, False)

      ' Colors are ACI indexes kept as Short and written as DWORDs; GetColor never stores -1 or 0.
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorPer_HV", m_LayerColorPer_HV, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorEti_HV", m_LayerColorEti_HV, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorCot_HV", m_LayerColorCot_HV, False)

      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerPer_H", m_LayerNamePer_H, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_H", m_LayerNameEti_H, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerCot_H", m_LayerNameCot_H, False)

      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorPer_H", m_LayerColorPer_H, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorEti_H", m_LayerColorEti_H, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorCot_H", m_LayerColorCot_H, False)

      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerPer_V", m_LayerNamePer_V, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_V", m_LayerNameEti_V, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerCot_V", m_LayerNameCot_V, False)

      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorPer_V", m_LayerColorPer_V, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorEti_V", m_LayerColorEti_V, False)
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorCot_V", m_LayerColorCot_V, False)


      ' definition des layers
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer", m_AliasNamePer, False)
      ' The alias names have a general set and _HV, _H and _V sets, mirroring the layer name
      ' groups above.
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti", m_AliasNameEti, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot", m_AliasNameCot, False)

      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer_HV", m_AliasNamePer_HV, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_HV", m_AliasNameEti_HV, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot_HV", m_AliasNameCot_HV, False)

      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer_H", m_AliasNamePer_H, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_H", m_AliasNameEti_H, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot_H", m_AliasNameCot_H, False)

      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer_V", m_AliasNamePer_V, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_V", m_AliasNameEti_V, False)
      SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot_V", m_AliasNameCot_V, False)

      ' definition des Transformateurs de mesure
      SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "StyleTMIndex", m_StyleTMIndex, False)

      ' definition etiquette
      SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsEtiquette", m_OptInsEtiquette, False)
      ' Label leader geometry and text size are stored as doubles alongside the insertion flag
      ' above.
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiScale", m_EtiScale, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiArrowSize", m_EtiArrowSize, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiBreakSize", m_EtiBreakSize, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiDoglegLength", m_EtiDoglegLength, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiLandingGap", m_EtiLandingGap, False)
      SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiTextHeight", m_EtiTextHeight, False)

   End Sub

End Class
