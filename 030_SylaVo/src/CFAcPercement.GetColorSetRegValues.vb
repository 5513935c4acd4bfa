' Lets the user pick the drawing colors for drilling, label and dimension layers, and saves the
' form's settings to the current user's registry. Clicking any of the six color labels passes the
' label's current color to GetDlgColor, which opens the AutoCAD color dialog. The index it returns
' is written back to the field that was read and painted on the label. When m_OptHVLayers is off,
' the horizontal labels read and write the shared _HV fields instead of the _H fields.
' SetRegValues writes these fields and the other form options, mostly under the "SSPERCEMENT" key.
Option Compare Text

Imports MelviBex
Imports MelviBex.CsAcColor
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Windows

Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form

#Region "Get Color pour Cotation/Percement"
    ''' <summary>
    ''' Handles all six color labels, so sender is always one of them. With Option Compare Text, the
    ''' Select Case on its name ignores case.
    ''' </summary>
    Private Sub GetColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblColorPer_H.Click, LblColorEti_H.Click, LblColorCot_H.Click, LblColorPer_V.Click, LblColorEti_V.Click, LblColorCot_V.Click
        Dim lblColor As Label
        Dim NewColor As Short
        ' When the CAD norm option is checked, the colors are not editable, so the handler returns
        ' before any dialog opens.
        If OptUseCadNorm.Checked Then Exit Sub
        lblColor = sender
        Select Case lblColor.Name
            ' For the three _H labels, the seed color depends on m_OptHVLayers. For example, with
            ' the option off, clicking LblColorPer_H opens the dialog on m_LayerColorPer_HV rather
            ' than m_LayerColorPer_H.
            Case "LblColorPer_H" : NewColor = (GetDlgColor(If(m_OptHVLayers, m_LayerColorPer_H, m_LayerColorPer_HV)))
            Case "LblColorEti_H" : NewColor = (GetDlgColor(If(m_OptHVLayers, m_LayerColorEti_H, m_LayerColorEti_HV)))
            Case "LblColorCot_H" : NewColor = (GetDlgColor(If(m_OptHVLayers, m_LayerColorCot_H, m_LayerColorCot_HV)))
            ' Vertical labels always use their own _V fields, whatever m_OptHVLayers is.
            Case "LblColorPer_V" : NewColor = (GetDlgColor(m_LayerColorPer_V))
            Case "LblColorEti_V" : NewColor = (GetDlgColor(m_LayerColorEti_V))
            Case "LblColorCot_V" : NewColor = (GetDlgColor(m_LayerColorCot_V))
        End Select
        ' -1 from GetDlgColor means an exception or index 0, and in that case nothing is changed.
        If NewColor <> -1 Then
            ' The branch repeats the choice made when reading, so the value goes back into the
            ' same field it came from. The label is repainted through ACIToSysColor to match.
            If m_OptHVLayers Then
                Select Case lblColor.Name
                    Case "LblColorPer_H" : m_LayerColorPer_H = NewColor : LblColorPer_H.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorEti_H" : m_LayerColorEti_H = NewColor : LblColorEti_H.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorCot_H" : m_LayerColorCot_H = NewColor : LblColorCot_H.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorPer_V" : m_LayerColorPer_V = NewColor : LblColorPer_V.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorEti_V" : m_LayerColorEti_V = NewColor : LblColorEti_V.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorCot_V" : m_LayerColorCot_V = NewColor : LblColorCot_V.BackColor = ACIToSysColor(NewColor)
                End Select
            Else
                Select Case lblColor.Name
                    Case "LblColorPer_H" : m_LayerColorPer_HV = NewColor : LblColorPer_H.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorEti_H" : m_LayerColorEti_HV = NewColor : LblColorEti_H.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorCot_H" : m_LayerColorCot_HV = NewColor : LblColorCot_H.BackColor = ACIToSysColor(NewColor)
                    ' The _V cases are the same as in the other branch, so only the _H labels
                    ' behave differently between the two modes.
                    Case "LblColorPer_V" : m_LayerColorPer_V = NewColor : LblColorPer_V.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorEti_V" : m_LayerColorEti_V = NewColor : LblColorEti_V.BackColor = ACIToSysColor(NewColor)
                    Case "LblColorCot_V" : m_LayerColorCot_V = NewColor : LblColorCot_V.BackColor = ACIToSysColor(NewColor)
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the ACI index chosen in the AutoCAD color dialog, or -1 when the pick gives index 0
    ''' or the dialog throws.
    ''' </summary>
    Private Function GetDlgColor(ByVal ACIColor As Short) As Short
        Dim newColor As ColorDialog = New ColorDialog()
        ' The default is set before the Try, so the catch path returns -1 without assigning it
        ' again.
        GetDlgColor = -1
        Try
            With newColor

                .Color = Color.FromColorIndex(ColorMethod.ByAci, ACIColor)     '02-2013 : Op‚ration pour pallier à un PB de bug de l'assemblage .vb (Autocad bug for FindForm )
                ' Hides the ByBlock and ByLayer choices, so the user can only pick a plain index.
                .IncludeByBlockByLayer = False
                ' Only the ACI tab is shown, so the chosen color carries an index rather than true
                ' color or color book values.
                .SetDialogTabs(ColorDialog.ColorTabs.ACITab)
                ' The dialog's result is not checked, so the index is read from .Color however the
                ' dialog was closed.
                .ShowDialog()
                ' Index 0 is turned into -1, so the caller never stores it. For example, picking
                ' red gives 1 and that is returned, while 0 gives -1.
                If .Color.ColorIndex <> 0 Then GetDlgColor = .Color.ColorIndex Else GetDlgColor = -1
            End With
        Catch er As Exception
            ' The error is only shown to the user, and the function still returns -1.
            MessageBox.Show(er.Message)
        End Try
    End Function
#End Region

#Region "G‚n‚ral pour Cotation/Percement"
    ''' <summary>
    ''' Saves the current form state to HKEY_CURRENT_USER, one value per call, using the type helper
    ''' that matches each field: Double, BOOL, DWORD or SZ.
    ''' </summary>
    Private Sub SetRegValues()
        ' Opening sizes and the sleeve and box diameters and lengths are stored as doubles.
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Longueur", m_HldLongueur, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Largeur", m_HldLargeur, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Hauteur", m_HldHauteur, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "DiamTM", m_HldDiamTM, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LongueurTM", m_HldLongueurTM, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "DiamPBOX", m_HldDiamPbox, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LongueurPBOX", m_HldLongueurPbox, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsBase", m_OptInsBase, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "InsertPoint", m_InsertPoint, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptSIA", m_OptSIA, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptColor", m_OptColor, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "TypePercement", m_TypePer, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "TransparencyDefault", m_TransparencyDefault, False)
        ' Only the transparency of the selected tab is saved: index 0 writes Transparency_H and
        ' index 1 writes Transparency_V. Any other index writes neither.
        Select Case TabType.SelectedTab.Index
            Case 0 : CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Transparency_H", m_Transparency_H, False)
            Case 1 : CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Transparency_V", m_Transparency_V, False)
        End Select
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptTypeH", m_OptTypeH, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptTypeV", m_OptTypeV, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "TabTypeIndex", m_TabTypeIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PboxIndex", m_CbPboxIndex, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "Genre", m_Genre, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "GenreDim", m_GenreDim, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "DefReference", m_DefRefSol, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "RefSolValue", m_RefSolValue, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "RefSolText", m_RefSolText, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PrefixRefSol", m_PrefixRefSol, False)
        ' The drilling folder is written twice, under "SSAPPLICATION" and "SSPERCEMENT", both
        ' times through PathToPrefix.
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "PercementDir", PathToPrefix(m_PercementPath), False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PercementDir", PathToPrefix(m_PercementPath), False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "PercementFile", m_FileDefaut, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptHVLayers", m_OptHVLayers, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptSetColor", m_OptSetColor, False)
        ' This option is read straight from the checkbox, while the other options come from member
        ' fields.
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptUseCadNorm", Me.OptUseCadNorm.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsLayerPer", m_OptInsLayerPer, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsLayerEti", m_OptInsLayerEti, False)
        ' All three layer sets (HV, H and V) are saved whatever m_OptHVLayers is. Switching the
        ' option later keeps the set not in use.
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerPer_HV", m_LayerNamePer_HV, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_HV", m_LayerNameEti_HV, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerCot_HV", m_LayerNameCot_HV, False)
        ' The color fields are Short ACI indexes, saved as DWORD values.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorPer_HV", m_LayerColorPer_HV, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorEti_HV", m_LayerColorEti_HV, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorCot_HV", m_LayerColorCot_HV, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerPer_H", m_LayerNamePer_H, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_H", m_LayerNameEti_H, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerCot_H", m_LayerNameCot_H, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorPer_H", m_LayerColorPer_H, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorEti_H", m_LayerColorEti_H, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorCot_H", m_LayerColorCot_H, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerPer_V", m_LayerNamePer_V, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_V", m_LayerNameEti_V, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerCot_V", m_LayerNameCot_V, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorPer_V", m_LayerColorPer_V, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorEti_V", m_LayerColorEti_V, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerColorCot_V", m_LayerColorCot_V, False)
        ' The unsuffixed alias names are saved as well as the _HV, _H and _V sets.
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer", m_AliasNamePer, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti", m_AliasNameEti, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot", m_AliasNameCot, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer_HV", m_AliasNamePer_HV, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_HV", m_AliasNameEti_HV, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot_HV", m_AliasNameCot_HV, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer_H", m_AliasNamePer_H, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_H", m_AliasNameEti_H, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot_H", m_AliasNameCot_H, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNamePer_V", m_AliasNamePer_V, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_V", m_AliasNameEti_V, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameCot_V", m_AliasNameCot_V, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "StyleTMIndex", m_StyleTMIndex, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptInsEtiquette", m_OptInsEtiquette, False)
        ' The label settings are scale, arrow size, break size, dogleg length, landing gap and
        ' text height, all saved as doubles.
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiScale", m_EtiScale, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiArrowSize", m_EtiArrowSize, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiBreakSize", m_EtiBreakSize, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiDoglegLength", m_EtiDoglegLength, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiLandingGap", m_EtiLandingGap, False)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiTextHeight", m_EtiTextHeight, False)
    End Sub
#End Region

End Class
