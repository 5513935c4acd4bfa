' Provides the code of a dialog that edits the drawing's configuration and the name of an XML
' configuration file. The properties are plain pass-throughs to backing fields, and the designer
' does not serialize them. When the form is first shown, it fills the text style and font combos,
' reads the XML file path from the HKCU registry section, copies the fields into the controls and
' then calls GetTexteStyle. OK runs GetValues to copy the controls back into the fields and hides
' the form, so the caller can still read the properties. The text editors share an undo value in
' Tag that failed validation falls back to. Option Compare Text makes every = and Select Case
' string test in this file case-insensitive, but not method calls such as EndsWith.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Partial Public Class CFAcDwgConfigure
    Inherits System.Windows.Forms.Form

#Region "DECLARATION"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Hidden keeps the designer from writing this value into generated initialization code, so it
    ''' is set only at run time. SetValues copies it into CbQTEXTMODE as a zero-based index, and
    ''' GetValues reads it back from the selected item's value.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property QTEXTMODE As Integer
        Get
            Return Me.m_QTEXTMODE
        End Get
        Set(Value As Integer)
            Me.m_QTEXTMODE = Value
        End Set
    End Property

    ''' <summary>
    ''' Set before showing the form, this value becomes the selected index of CbMIRRTEXT in
    ''' SetValues, so it must be a valid index for that combo.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property MIRRTEXT As Integer
        Get
            Return Me.m_MIRRTEXT
        End Get
        Set(Value As Integer)
            Me.m_MIRRTEXT = Value
        End Set
    End Property

    ''' <summary>
    ''' SetValues shows this value with two decimals, and GetValues parses it back with CDbl, so
    ''' precision beyond two decimals is lost after a round trip through OK.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property TEXTQLTY As Double
        Get
            Return Me.m_TEXTQLTY
        End Get
        Set(Value As Double)
            Me.m_TEXTQLTY = Value
        End Set
    End Property


    ''' <summary>
    ''' InitListText replaces this list when the form is first shown, so a list assigned earlier is
    ''' overwritten.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property TextStyles As ArrayList
        Get
            Return Me.m_TextStyles
        End Get
        Set(Value As ArrayList)
            Me.m_TextStyles = Value
        End Set
    End Property

    ''' <summary>
    ''' InitListText passes this name to CbTextStylesSelectItem together with the literal
    ''' "STANDARD", after filling the style combo.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property CurTextStyle As String
        Get
            Return Me.m_CurTextStyle
        End Get
        Set(Value As String)
            Me.m_CurTextStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' InitListText replaces this list on first show with the result of GetAllFonts. Its entries
    ''' may be FontFamily objects or other objects.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property PoliceNames As ArrayList
        Get
            Return Me.m_PoliceNames
        End Get
        Set(Value As ArrayList)
            Me.m_PoliceNames = Value
        End Set
    End Property

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property CurPoliceName As String
        Get
            Return Me.m_CurPoliceName
        End Get
        Set(Value As String)
            Me.m_CurPoliceName = Value
        End Set
    End Property

    ''' <summary>
    ''' Pass-through to m_PoliceStyle. Nothing in this file reads or writes the field.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property PoliceStyle As Integer
        Get
            Return Me.m_PoliceStyle
        End Get
        Set(Value As Integer)
            Me.m_PoliceStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Pass-through to m_TextStyleItem. GetValues calls SetTexteStyleItem as its last step, after
    ''' every other field has been read.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property TextStyle As LorbeNia.TextStyleItem
        Get
            Return Me.m_TextStyleItem
        End Get
        Set(Value As LorbeNia.TextStyleItem)
            Me.m_TextStyleItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds both combos from scratch. Clear runs first so a repeated call does not duplicate
    ''' items.
    ''' </summary>
    Private Sub InitListText()
        Me.m_TextStyles = LorbeNia.CsTextStyle.GetLstTextStyle()
        With CbTextStyles
            .Clear()
            For I As Integer = 0 To Me.m_TextStyles.Count - 1
                ' Each style item stores its list index as DataValue and its ToString text as the
                ' display text. For example, the third style gets data value 2.
                .Items.Add(I, Me.m_TextStyles(I).ToString)
            Next
        End With
        ' This runs after the combo is filled, so the style name can only be matched against items
        ' that already exist.
        CbTextStylesSelectItem(Me.m_CurTextStyle, "STANDARD")


        Me.m_PoliceNames = LorbeNia.CsTextStyle.GetAllFonts()

        With CbPoliceNames
            .Clear()
            Dim FoFa As FontFamily
            Dim It As Integer

            If Me.m_PoliceNames.Count > 0 Then
                For It = 0 To Me.m_PoliceNames.Count - 1
                    ' FontFamily entries are shown by their Name. Any other entry is shown by
                    ' ToString. In both cases the original object is kept as the item's DataValue.
                    If TypeOf Me.m_PoliceNames(It) Is FontFamily Then
                        FoFa = CType(Me.m_PoliceNames(It), FontFamily)
                        .Items.Add(Me.m_PoliceNames(It), FoFa.Name)
                    Else
                        .Items.Add(Me.m_PoliceNames(It), Me.m_PoliceNames(It).ToString)
                    End If
                Next
            End If

            ' Picks an icon from the display text. A name ending in ".shx" gets image 1 and every
            ' other name gets image 0, so ImageList_Fonts needs at least two images. EndsWith is a
            ' method call, so Option Compare Text does not make this test case-insensitive.
            For It = 0 To .Items.Count - 1
                If .Items.Item(It).DisplayText.EndsWith(".shx") Then
                    .Items.Item(It).Appearance.Image = Me.ImageList_Fonts.Images.Item(1)
                Else
                    .Items.Item(It).Appearance.Image = Me.ImageList_Fonts.Images.Item(0)
                End If
            Next
        End With
    End Sub

#End Region

#Region "Gestion Fiche"

#Region "Form_Load"
    ''' <summary>
    ''' The empty Load handler leaves all initialization to Shown, which runs after the form is
    ''' visible.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Shown fires only the first time the form is displayed. Hiding the form on OK and showing it
    ''' again does not reload the lists or the fields.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Lets the form paint before the registry reads and the list building that follow.
        Application.DoEvents()

        Me.m_ScaleFactor = LorbeNia.CsAcFunctions.GetScaleFactor

        ' affichage de l'unite de dessin dans le titre de la fenetre
        Dim ACDWG_DB As Autodesk.AutoCAD.DatabaseServices.Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Uv As Autodesk.AutoCAD.DatabaseServices.UnitsValue = ACDWG_DB.Insunits
        ' ToString on the UnitsValue enum gives the member name, for example "Millimeters", which
        ' is then placed in the window title.
        Dim StrUv As String = Uv.ToString()

        Me.Text = " Configure le Dessin ( Unité de dessin : " & StrUv & " )"

        ' The order matters: the lists are filled first, then the file path is read, then the
        ' fields are pushed into the controls, and finally GetTexteStyle runs.
        InitListText()
        GetRegValues()
        SetValues()
        GetTexteStyle()
    End Sub
#End Region

#Region "Register"

    ''' <summary>
    ''' Registry section under HKCU with two values: "FileName" holds the path of the configuration
    ''' XML file and "FileDir" holds the last folder chosen in the file dialog.
    ''' </summary>
    Public Const REGNET_SECTION_CONFIGURE As String = "SSCONFIGURE"

    Public Const DEF_CONFIGURE_FILENAME As String = "DwgCfgDefault.xml"
    Public Const DEF_CONFIGURE_DIRNAME As String = "XmlConfigure"

    ''' <summary>
    ''' Resolves the configuration file path and makes sure its folder exists. Example: if the
    ''' registry has no value, s is "DwgCfgDefault.xml", GetDirectoryName returns "", and s becomes
    ''' the support path plus "\XmlConfigure" plus the separator added by AddDirSep, followed by
    ''' "DwgCfgDefault.xml".
    ''' </summary>
    Private Sub GetRegValues()
        Dim s As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser,
                                                      REGNET_SECTION_CONFIGURE,
                                                      "FileName",
                                                      DEF_CONFIGURE_FILENAME,
                                                      False)

        m_DirXmlConfigue = IO.Path.GetDirectoryName(s)
        ' VB string equality treats Nothing as equal to "". A path with no directory part
        ' therefore takes this branch whether GetDirectoryName returns "" or Nothing.
        If m_DirXmlConfigue = "" Then
            m_DirXmlConfigue = MelviBex.CsFileFolder.AddDirSep(MelviBex.CsFileFolder.GetCurrentSupportPath & "\" & DEF_CONFIGURE_DIRNAME)

            s = m_DirXmlConfigue & s
        End If

        ' This creates whichever folder was resolved, whether it came from the stored path or from
        ' the default support folder.
        If Not IO.Directory.Exists(m_DirXmlConfigue) Then
            IO.Directory.CreateDirectory(m_DirXmlConfigue)
        End If

        ChpFileXML.Text = s
    End Sub


    ' defini une valeur sz pour une clef de registre dans
    ' la SSConfigure/Section_Key
    Private Sub SetRegValues()
        MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser,
                                    REGNET_SECTION_CONFIGURE,
                                    "FileName",
                                    ChpFileXML.Text,
                                    False)
    End Sub

#End Region

#Region "Values"
    ''' <summary>
    ''' Copies the fields into the controls. Most combos take the variable's value directly as a
    ''' zero-based index, so item order must match the variable's values.
    ''' </summary>
    Private Sub SetValues()
        ' Pour affciher la valeur dans la fenetre de configuration
        CbATTDIA.SelectedIndex = Me.m_ATTDIA
        CbCMDDIA.SelectedIndex = Me.m_CMDDIA
        CbFILEDIA.SelectedIndex = Me.m_FILEDIA
        CbCOORDS.SelectedIndex = Me.m_COORDS

        ' LUNITS is shifted by one: a value of 2 selects index 1, so the combo's first item stands
        ' for value 1.
        CbLUNITS.SelectedIndex = Me.m_LUNITS - 1
        CbAUNITS.SelectedIndex = Me.m_AUNITS
        ' 0 = Degres; 1 = Grades; 2 = Radians; 3 = Surveyor 's units
        CbLUPREC.SelectedIndex = Me.m_LUPREC
        CbAUPREC.SelectedIndex = Me.m_AUPREC

        ChpGRIDUNITX.Text = Me.m_GRIDUNITX.ToString
        ChpGRIDUNITY.Text = Me.m_GRIDUNITY.ToString

        ChpSNAPUNITX.Text = Me.m_SNAPUNITX.ToString
        ChpSNAPUNITY.Text = Me.m_SNAPUNITY.ToString

        ChpLIMMINX.Text = Me.m_LIMMINX.ToString
        ChpLIMMINY.Text = Me.m_LIMMINY.ToString

        ChpLIMMAXX.Text = Me.m_LIMMAXX.ToString
        ChpLIMMAXY.Text = Me.m_LIMMAXY.ToString

        ChpINSBASEX.Text = Me.m_INSBASEX.ToString
        ChpINSBASEY.Text = Me.m_INSBASEY.ToString
        ChpINSBASEZ.Text = Me.m_INSBASEZ.ToString

        ChpLTSCALE.Text = Me.m_LTSCALE.ToString

        ' Index 0 is the default when no item matches. The loop does not stop at a match, so if
        ' two items share the same data value, the last one is selected.
        CbPDMODE.SelectedIndex = 0

        For I As Integer = 0 To CbPDMODE.Items.Count - 1
            If CInt(CbPDMODE.Items(I).DataValue) = Me.m_PDMODE Then
                CbPDMODE.SelectedIndex = I
            End If

        Next

        ' The sign of PDSIZE chooses the mode option: 0 selects option 0 with no unit label, a
        ' positive value selects option 1 labelled "Unité", and a negative value selects option 2
        ' labelled "%".
        If Me.m_PDSIZE = 0 Then
            OptPDSIZE.CheckedIndex = 0
            LblPDSIZEUNIT.Text = ""
        End If

        If Me.m_PDSIZE > 0 Then
            LblPDSIZEUNIT.Text = "Unité"
            OptPDSIZE.CheckedIndex = 1
        End If

        If Me.m_PDSIZE < 0 Then
            LblPDSIZEUNIT.Text = "%"
            OptPDSIZE.CheckedIndex = 2
        End If

        ' le signe - dans la variable PDSIZE a juste pour rôle de indiquer une taille proportionnelle
        ' valeur dans % de la fenetre courante par rapport à la ligne de trace
        ' il faut donc la faire disparaitre au niveau de l'affichage
        Me.m_PDSIZE = Math.Abs(Me.m_PDSIZE)

        With ChpPDSIZE
            .Text = String.Format("{0:0.00}", Me.m_PDSIZE)
            ' Seeds Tag with the shown value so Chp_Validating can revert to it before the user
            ' ever enters edit mode.
            .Tag = Me.m_PDSIZE
        End With

        CbTEXTFILL.SelectedIndex = Me.m_TEXTFILL
        CbQTEXTMODE.SelectedIndex = Me.m_QTEXTMODE

        CbMIRRTEXT.SelectedIndex = Me.m_MIRRTEXT

        ChpTEXTQLTY.Text = String.Format("{0:0.00}", Me.m_TEXTQLTY)


    End Sub

    ''' <summary>
    ''' Reads the controls back into the fields. Combos are read through Value (the item's
    ''' DataValue), while SetValues writes SelectedIndex. A round trip only returns the same number
    ''' if each item's DataValue matches the value its position stands for, for example index + 1
    ''' for CbLUNITS.
    ''' </summary>
    Private Sub GetValues()
        'Récupération des valeurs dans la fenetre de configuration
        Me.m_ATTDIA = CInt(CbATTDIA.Value)
        Me.m_CMDDIA = CInt(CbCMDDIA.Value)
        Me.m_FILEDIA = CInt(CbFILEDIA.Value)
        Me.m_COORDS = CInt(CbCOORDS.Value)
        Me.m_LUNITS = CInt(CbLUNITS.Value)
        Me.m_AUNITS = CInt(CbAUNITS.Value)
        Me.m_LUPREC = CInt(CbLUPREC.Value)
        Me.m_AUPREC = CInt(CbAUPREC.Value)

        ' CDbl parses with the current culture and throws InvalidCastException on text that is not
        ' numeric. An exception here leaves the remaining fields unread, and Btn_Click then never
        ' hides the form.
        Me.m_GRIDUNITX = CDbl(ChpGRIDUNITX.Text)
        Me.m_GRIDUNITY = CDbl(ChpGRIDUNITY.Text)

        Me.m_SNAPUNITX = CDbl(ChpSNAPUNITX.Text)
        Me.m_SNAPUNITY = CDbl(ChpSNAPUNITY.Text)

        Me.m_LIMMINX = CDbl(ChpLIMMINX.Text)
        Me.m_LIMMINY = CDbl(ChpLIMMINY.Text)

        Me.m_LIMMAXX = CDbl(ChpLIMMAXX.Text)
        Me.m_LIMMAXY = CDbl(ChpLIMMAXY.Text)

        Me.m_INSBASEX = CDbl(ChpINSBASEX.Text)
        Me.m_INSBASEY = CDbl(ChpINSBASEY.Text)
        Me.m_INSBASEZ = CDbl(ChpINSBASEZ.Text)

        Me.m_LTSCALE = CDbl(ChpLTSCALE.Text)

        Me.m_PDMODE = CInt(CbPDMODE.Value)

        Me.m_PDSIZE = CDbl(ChpPDSIZE.Text)

        ' Rebuilds the signed PDSIZE from the option. Example: 5.00 with option 2 gives -5, option
        ' 1 gives 5, and option 0 forces 0 whatever the text says.
        If OptPDSIZE.CheckedIndex = 0 Then
            Me.m_PDSIZE = 0
        End If

        If OptPDSIZE.CheckedIndex = 1 Then
            Me.m_PDSIZE = Math.Abs(Me.m_PDSIZE)
        End If

        If OptPDSIZE.CheckedIndex = 2 Then
            Me.m_PDSIZE = Math.Abs(Me.m_PDSIZE) * -1
        End If

        Me.m_TEXTFILL = CInt(CbTEXTFILL.Value)
        Me.m_QTEXTMODE = CInt(CbQTEXTMODE.Value)

        Me.m_MIRRTEXT = CInt(CbMIRRTEXT.Value)

        Me.m_TEXTQLTY = CDbl(ChpTEXTQLTY.Text)

        Me.m_TextHeigth = CDbl(ChpTextSize.Text)

        ' Runs last, after every field has been read from the form.
        SetTexteStyleItem()

    End Sub


#End Region

#Region "ValueCHP"
    ''' <summary>
    ''' Shared by all numeric text editors. On entering edit mode it stores the current Value in Tag
    ''' as the last good value.
    ''' </summary>
    Private Sub ChpGRIDUNITX_BeforeEnterEditMode(sender As Object, e As CancelEventArgs) Handles ChpGRIDUNITX.BeforeEnterEditMode,
                                                                                                 ChpGRIDUNITY.BeforeEnterEditMode,
                                                                                                 ChpSNAPUNITX.BeforeEnterEditMode,
                                                                                                 ChpSNAPUNITY.BeforeEnterEditMode,
                                                                                                 ChpLIMMINX.BeforeEnterEditMode,
                                                                                                 ChpLIMMINY.BeforeEnterEditMode,
                                                                                                 ChpLIMMAXX.BeforeEnterEditMode,
                                                                                                 ChpLIMMAXY.BeforeEnterEditMode,
                                                                                                 ChpINSBASEX.BeforeEnterEditMode,
                                                                                                 ChpINSBASEY.BeforeEnterEditMode,
                                                                                                 ChpINSBASEZ.BeforeEnterEditMode,
                                                                                                 ChpLTSCALE.BeforeEnterEditMode,
                                                                                                 ChpPDSIZE.BeforeEnterEditMode,
                                                                                                 ChpTextExpension.BeforeEnterEditMode,
                                                                                                 ChpTextAngleOblique.BeforeEnterEditMode,
                                                                                                 ChpTEXTQLTY.BeforeEnterEditMode

        With CType(sender, UltraTextEditor)
            .Tag = .Value
        End With
    End Sub
    ''' <summary>
    ''' After validation succeeds, Tag takes the accepted value, so the next failed edit reverts to
    ''' this value instead of an older one.
    ''' </summary>
    Private Sub Chp_Validated(sender As Object, e As EventArgs) Handles ChpLIMMINX.Validated,
                                                                        ChpLIMMINY.Validated,
                                                                        ChpSNAPUNITX.Validated,
                                                                        ChpSNAPUNITY.Validated,
                                                                        ChpLIMMAXX.Validated,
                                                                        ChpLIMMAXY.Validated,
                                                                        ChpGRIDUNITX.Validated,
                                                                        ChpGRIDUNITY.Validated,
                                                                        ChpINSBASEY.Validated,
                                                                        ChpINSBASEX.Validated,
                                                                        ChpINSBASEZ.Validated,
                                                                        ChpLTSCALE.Validated,
                                                                        ChpPDSIZE.Validated,
                                                                        ChpTEXTQLTY.Validated,
                                                                        ChpTextExpension.Validated,
                                                                        ChpTextAngleOblique.Validated

        With CType(sender, UltraTextEditor)
            .Tag = .Value
        End With

    End Sub

    ''' <summary>
    ''' If HandleValidation returns False, the editor goes back to the value in Tag. Example: with
    ''' Tag 10 and "abc" typed, Value returns to 10.
    ''' </summary>
    Private Sub Chp_Validating(sender As Object, e As CancelEventArgs) Handles ChpSNAPUNITX.Validating,
                                                                               ChpSNAPUNITY.Validating,
                                                                               ChpLIMMINX.Validating,
                                                                               ChpLIMMINY.Validating,
                                                                               ChpLIMMAXX.Validating,
                                                                               ChpLIMMAXY.Validating,
                                                                               ChpGRIDUNITX.Validating,
                                                                               ChpGRIDUNITY.Validating,
                                                                               ChpINSBASEY.Validating,
                                                                               ChpINSBASEX.Validating,
                                                                               ChpINSBASEZ.Validating,
                                                                               ChpLTSCALE.Validating,
                                                                               ChpPDSIZE.Validating,
                                                                               ChpTEXTQLTY.Validating,
                                                                               ChpTextExpension.Validating,
                                                                               ChpTextAngleOblique.Validating

        With CType(sender, UltraTextEditor)

            ' An editor whose Tag was never set falls back to 0 when validation fails.
            If .Tag Is Nothing Then
                .Tag = 0
            End If

            If Not MelviBex.CsHandleValidation.HandleValidation(sender, e, .Text, .Value, True, True) Then
                .Value = .Tag
            End If
        End With

    End Sub
#End Region

#Region "BtnClick"
    ''' <summary>
    ''' Only BtnOk is wired to this handler. The name test is case-insensitive because of Option
    ''' Compare Text.
    ''' </summary>
    Private Sub Btn_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim Btn As UltraButton = CType(sender, UltraButton)
        If Btn.Name = "BtnOk" Then
            GetValues()
            ' Hide rather than Close keeps the form and its fields alive, so the caller can read
            ' the properties after the dialog ends.
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the configuration XML file. The chosen path goes into ChpFileXML, and its
    ''' folder is saved in the registry as "FileDir".
    ''' </summary>
    Private Sub BtnDirClick(sender As Object, e As EventArgs) Handles BtnDefCfg.Click
        Dim Btn As UltraButton = CType(sender, UltraButton)

        If Btn.Name = "BtnDefCfg" Then
            ChpFileXML.Select()
        End If

        With OpenFileDialog1
            ' GetRegValues always fills this directory on first show, so this branch only matters
            ' before the form has been shown. It reads "FileDir" and uses the default support
            ' folder if the stored folder does not exist.
            If m_DirXmlConfigue = "" Then
                Dim FolderDir As String = MelviBex.CsFileFolder.AddDirSep(Me.m_SupportPath) & MelviBex.CsFileFolder.AddDirSep(DEF_CONFIGURE_DIRNAME)

                Me.m_DirXmlConfigue = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser, REGNET_SECTION_CONFIGURE, "FileDir", FolderDir, False)
                If Not IO.Directory.Exists(Me.m_DirXmlConfigue) Then
                    Me.m_DirXmlConfigue = FolderDir
                End If
            End If

            ' Falls back to the support path when neither the resolved folder nor the default
            ' folder exists on disk.
            If IO.Directory.Exists(Me.m_DirXmlConfigue) Then
                .InitialDirectory = Me.m_DirXmlConfigue
            Else
                .InitialDirectory = Me.m_SupportPath
            End If
            .Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            .FilterIndex = 1
            ' Only the file name part of the current path is prefilled. The folder comes from
            ' InitialDirectory.
            .FileName = IO.Path.GetFileName(ChpFileXML.Text)

            If .ShowDialog() = DialogResult.OK Then
                If Btn.Name = "BtnDefCfg" Then
                    ' The new path is only shown in ChpFileXML here. "FileName" in the registry
                    ' changes only when Apply calls SetRegValues.
                    ChpFileXML.Text = .FileName

                    MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.HkeyCurrentUser,
                                   REGNET_SECTION_CONFIGURE,
                                   "FileDir",
                                   IO.Path.GetDirectoryName(.FileName),
                                   False)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Persists the configuration file path only. None of the drawing values edited in the form are
    ''' written by this handler.
    ''' </summary>
    Private Sub BtnAppliquer_Click(sender As Object, e As EventArgs) Handles BtnAppliquer.Click
        SetRegValues()
    End Sub

    ''' <summary>
    ''' Resets the insertion base text to zero. The editors' Tag values are left as they were, and
    ''' the fields change only when GetValues runs on OK.
    ''' </summary>
    Private Sub BtnClearInsBase_Click(sender As Object, e As EventArgs) Handles BtnClearInsBase.Click
        ChpINSBASEX.Text = "0.00"
        ChpINSBASEY.Text = "0.00"
        ChpINSBASEZ.Text = "0.00"

    End Sub
#End Region

#Region "Evenement MouseHoverLeave"
    Private Sub Cb_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbPDMODE.MouseHover, CbPoliceNames.MouseHover,
                                                                                          CbQTEXTMODE.MouseHover, CbTEXTFILL.MouseHover,
                                                                                          CbTextStyles.MouseHover, CbFILEDIA.MouseHover,
                                                                                          CbCMDDIA.MouseHover, CbATTDIA.MouseHover,
                                                                                          CbAUPREC.MouseHover, CbLUPREC.MouseHover,
                                                                                          CbAUNITS.MouseHover, CbLUNITS.MouseHover,
                                                                                          CbCOORDS.MouseHover, CbMIRRTEXT.MouseHover
        ' Shows French help text for the combo under the mouse. A combo name with no Case here
        ' leaves the label unchanged.
        Select Case CType(sender, UltraComboEditor).Name
            Case "CbATTDIA"
                LblRemarques.Text = "ATTDIA : Détermine si la commande INSERER utilise une boîte de dialogue pour la saisie de la valeur d'attribut."
            Case "CbCMDDIA"
                LblRemarques.Text = "CMDDIA : Détermine si certaines commandes utilise une boîte de dialogue."
            Case "CbFILEDIA"
                LblRemarques.Text = "FILEDIA : Supprime l'affichage des boîtes de dialogue de fichiers."
            Case "CbCOORDS"
                LblRemarques.Text = "COORDS : Détermine le moment où les coordonnées sont mises à jour sur la ligne d'état."
            Case "CbLUNITS"
                LblRemarques.Text = "LUNITS : Définit les unités linéaires."
            Case "CbAUNITS"
                LblRemarques.Text = "AUNITS : Définit les unités des angles."
            Case "CbLUPREC"
                LblRemarques.Text = "LUPREC : Définit le nombre de décimales affichées pour toutes les unités linéaires en lecture seule, ainsi que pour toutes les unités linéaires modifiables dont la précision est inférieure ou égale à la valeur de LUPREC. Pour les autres unités pouvant être modifiées, la précision réelle s'affiche. LUPREC n'a aucune incidence sur la précision d'affichage du texte de cote."
            Case "CbAUPREC"
                LblRemarques.Text = "AUPREC : Définit le nombre de décimales des unités angulaires en lecture seule affichées sur la ligne d'état et des unités angulaires modifiables dont la précision est inférieure ou égale à la valeur AUPREC courante. Pour les unités angulaires modifiables dont la précision est supérieure ou égale à la valeur AUPREC courante, la précision réelle est affichée. AUPREC ne modifie pas la précision de l'affichage du texte de cotation."
            Case "CbPDMODE"
                LblRemarques.Text = "PDMODE : Gère l'affichage des objets point."
            Case "CbTEXTFILL"
                LblRemarques.Text = "TEXTFILL : Gère le remplissage des polices TrueType au cours du traçage et du rendu."
            Case "CbQTEXTMODE"
                LblRemarques.Text = "QTEXTMODE : Contrôle l'affichage du texte."
            Case "CbMIRRTEXT"
                LblRemarques.Text = "MIRRTEXT : Gère la façon dont la commande MIROIR reflète le texte."
            Case "CbTextStyles"
                LblRemarques.Text = "Définit le nom du style de texte courant."
            Case "CbPoliceNames"
                LblRemarques.Text = "Indique le nom de famille de polices correspondant à toutes les polices TrueType enregistrées et à toutes les polices compilées (SHX) AutoCAD figurant dans le dossier des polices d'AutoCAD (Fonts). Lorsque vous sélectionnez un nom dans cette liste, AutoCAD recherche le fichier correspondant à la police choisie. Les définitions de caractères du fichier sont chargées automatiquement, à moins que le fichier ne soit déjà utilisé par un autre style de texte. Vous pouvez définir plusieurs styles utilisant la même police"
        End Select

    End Sub
    Private Sub Cb_MouseLeave(sender As Object, e As EventArgs) Handles CbPDMODE.MouseLeave, CbPoliceNames.MouseLeave,
                                                                          CbQTEXTMODE.MouseLeave, CbTEXTFILL.MouseLeave,
                                                                          CbTextStyles.MouseLeave, CbFILEDIA.MouseLeave,
                                                                          CbCMDDIA.MouseLeave, CbATTDIA.MouseLeave,
                                                                          CbAUPREC.MouseLeave, CbLUPREC.MouseLeave,
                                                                          CbAUNITS.MouseLeave, CbLUNITS.MouseLeave,
                                                                          CbCOORDS.MouseLeave, CbMIRRTEXT.MouseLeave
        ' Clears the help text so it does not stay visible after the mouse leaves the combo.
        LblRemarques.Text = ""

    End Sub

#End Region

#End Region

End Class
