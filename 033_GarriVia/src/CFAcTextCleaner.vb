' A dialog in which the user picks a text style, a font (a TrueType family or an .shx file), a
' font style and a text height, and the result is packed into the TextStyleItem exposed by
' TextStyle. Load resets the text settings and creates a fresh item. Shown fills the style and
' font lists, reads the current style's font from the drawing and preselects it. The two
' SelectionChanged handlers keep the m_Cur* font fields in step with the lists and tick
' CkChangeTextStyle, and OK copies everything into the item before closing. Option Compare Text
' makes every "=" string test in this file case-insensitive, but the String.EndsWith calls stay
' case-sensitive.
Option Compare Text

#Region "Imports directives"
Imports Infragistics.Win

Imports System.IO
Imports System.Drawing.Text

Imports SSAcShared.CsStrings
Imports SSAcShared.CsCollections

Imports MelviBex.CsForms
Imports MelviBex.CsAcFunctions

#End Region

#Region "CFAcTextCleaner Class"
Public Class CFAcTextCleaner
    Inherits Form

    ' Property
    ' référence blocks
    Private m_OptRefBlocks As Boolean = True
    ''' <summary>
    ''' Hidden keeps the designer from writing these runtime-only values into the generated
    ''' InitializeComponent code; the same attribute is used on every public property below.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModRefBlocks() As Boolean
        Get
            ModRefBlocks = m_OptRefBlocks
        End Get
        Set(ByVal value As Boolean)
            m_OptRefBlocks = value
        End Set
    End Property

    ' objets
    Private m_OptEntity As Boolean = True
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ModEntity() As Boolean
        Get
            ModEntity = m_OptEntity
        End Get
        Set(ByVal value As Boolean)
            m_OptEntity = value
        End Set
    End Property
    ' facteur d'echelle automatique
    Private m_ScaleFactor As Double
    ' objets
    Private m_OptAllDrawing As Boolean

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property OptAllDrawing() As Boolean
        Get
            OptAllDrawing = m_OptAllDrawing
        End Get
        Set(ByVal value As Boolean)
            m_OptAllDrawing = value
        End Set
    End Property

    '''''''''''''''''''''
    ' Collection d'id
    '''''''''''''''''''''
    Private m_ObjectIdColl As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ObjectIdColl() As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Get
            ObjectIdColl = m_ObjectIdColl
        End Get
        Set(ByVal value As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection)
            m_ObjectIdColl = value
        End Set
    End Property


    ''' <summary>
    ''' Filled by InitListText; each CbTextStyles item stores its position in this list as its
    ''' DataValue.
    ''' </summary>
    Private m_TextStyles As ArrayList
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property TextStyles() As ArrayList
        Get
            TextStyles = m_TextStyles
        End Get
        Set(ByVal value As ArrayList)
            m_TextStyles = value
        End Set
    End Property

    ''' <summary>
    ''' Used as the style to preselect when the lists are first filled, so it must be set through
    ''' CurTextStyle before the form is shown; later it is overwritten by
    ''' CbTextStyles_SelectionChanged and SetTexteStyleItem.
    ''' </summary>
    Private m_CurTextStyle As String
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property CurTextStyle() As String
        Get
            CurTextStyle = m_CurTextStyle
        End Get
        Set(ByVal value As String)
            m_CurTextStyle = value
        End Set
    End Property

    ''' <summary>
    ''' May hold FontFamily objects and other entries; InitListText shows a family by its Name and
    ''' any other entry by its ToString.
    ''' </summary>
    Private m_PoliceNames As ArrayList
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property PoliceNames() As ArrayList
        Get
            PoliceNames = m_PoliceNames
        End Get
        Set(ByVal value As ArrayList)
            m_PoliceNames = value
        End Set
    End Property

    Private m_CurPoliceName As String
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property CurPoliceName() As String
        Get
            CurPoliceName = m_CurPoliceName
        End Get
        Set(ByVal value As String)
            m_CurPoliceName = value
        End Set
    End Property


    ' nom du fichier (caracteres ttf, shx..)
    Private m_CurFileName As String

    ' caractère ttf
    Private m_CurTypeFace As String

    ''' <summary>
    ''' Copied from the drawing's style by GetTexteStyle and blanked whenever a new font is picked.
    ''' </summary>
    Private m_CurBigFontFileName As String
    ''' <summary>
    ''' Bit set where FontStyle.Bold = 1 and Italic = 2, so bold italic is 3; the same number
    ''' doubles as the CbPoliceStyle index, whose entries carry DataValues 0 to 3.
    ''' </summary>
    Private m_PoliceStyle As Integer

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property PoliceStyle() As Integer
        Get
            PoliceStyle = m_PoliceStyle
        End Get
        Set(ByVal value As Integer)
            m_PoliceStyle = value
        End Set
    End Property

    ' Defini les données du style de texte a modifier
    Private m_TextHeigth As Double
    ''' <summary>
    ''' Reverse and reflet are mirrored into m_TextFlagBits as bits &amp;H4 and &amp;H2 by
    ''' SetTexteStyleItem and decoded back by GetTexteStyleItem.
    ''' </summary>
    Private m_TextReverse As Boolean
    Private m_TextReflet As Boolean
    Private m_TextVertical As Boolean
    Private m_TextExpand As Double
    Private m_TextAngle As Double
    Private m_TextFlagBits As Byte

    ''' <summary>
    ''' Load replaces this with a new item, so an item assigned through TextStyle before the form
    ''' loads is discarded.
    ''' </summary>
    Private m_TextStyleItem As LorbeNia.TextStyleItem
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property TextStyle() As LorbeNia.TextStyleItem
        Get
            TextStyle = m_TextStyleItem
        End Get
        Set(ByVal value As LorbeNia.TextStyleItem)
            m_TextStyleItem = value
        End Set
    End Property

    Private m_ChangeTextStyle As Boolean
    Public ReadOnly Property ChangetextStyle() As Boolean
        Get
            ' Reads the checkbox directly, so it reports whatever the user last left ticked after
            ' setup.
            ChangetextStyle = CkChangeTextStyle.Checked
        End Get
    End Property


    ' Gestion du chargement
    ' true si la forme est chargée
    Private m_FormLoaded As Boolean

    ' initialisation
    Public Sub CFAcTextCleaner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' initialisation
        m_TextHeigth = 0.0
        m_TextReverse = False
        m_TextReflet = False
        m_TextVertical = False
        m_TextExpand = 1.0
        m_TextAngle = 0.0

        ' nouvel élément
        m_TextStyleItem = New LorbeNia.TextStyleItem
        m_ChangeTextStyle = False

        ' La forme est maintenant chargée
        m_FormLoaded = True
    End Sub
    ''' <summary>
    ''' Runs after Load, once the form is visible; the order below matters because GetTexteStyle
    ''' selects items that InitListText must already have added.
    ''' </summary>
    Private Sub CFAcTextCleaner_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Force la mise a jour des controles
        Application.DoEvents()

        ' facteur d'echelle automatique
        m_ScaleFactor = LorbeNia.CsAcFunctions.GetScaleFactor()
        Dim zbd As String = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.Insunits.ToString
        Me.Text = " Nettoyer les Textes"

        ' récupére à partir de la BDD
        InitListText()

        ' récupére à partir de la BDD
        GetRegValues()

        ' remet les données lues dans le tableau
        SetValues()


        ' initialise les contrôles avec les valeurs actuellees des textes
        ' Style de texte courant
        GetTexteStyle()

        ' On ne change pas le style du texte
        CkChangeTextStyle.Checked = False

    End Sub

#Region "CFAcTextCleaner control events"

    ''' <summary>
    ''' CDbl raises an exception on empty or non-numeric text, before SetTexteStyleItem or Close can
    ''' run; it also follows the current culture's decimal separator.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' defini une textstyleitem à partir du contrôle
        m_TextHeigth = CDbl(ChpTextSize.Text)

        ' réactualise les données et remet à jour la bdd
        SetTexteStyleItem()
        ' Closes only after the item holds the new values.
        Close()

    End Sub

    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        Close()
    End Sub
#End Region

#Region "CFAcTextCleaner Regristry functions"

    Private Sub GetRegValues()

    End Sub

    Private Sub SetValues()

    End Sub


    Private Sub InitListText()
        ' liste des styles de tex
        m_TextStyles = LorbeNia.CsTextStyle.GetLstTextStyle()

        ' init la liste des styles de texte
        With Me.CbTextStyles
            ' remet a jout la liste
            .Clear()
            ' Item DataValue is the index i, and DisplayText is the style name.
            For i As Integer = 0 To m_TextStyles.Count - 1
                .Items.Add(i, m_TextStyles(i).ToString)
            Next i
        End With

        ' positionne dans le style original
        CbTextStylesSelectItem(m_CurTextStyle, "STANDARD")

        ' Each item keeps the original list entry as its DataValue, which
        ' CbPoliceNames_SelectionChanged later type-tests for FontFamily.
        m_PoliceNames = LorbeNia.CsTextStyle.GetAllFonts
        With Me.CbPoliceNames
            Dim fntfamily As FontFamily

            ' remet a jout la liste
            .Clear()
            If m_PoliceNames.Count > 0 Then
                For i As Integer = 0 To m_PoliceNames.Count - 1
                    If TypeOf m_PoliceNames.Item(i) Is FontFamily Then

                        fntfamily = CType(m_PoliceNames.Item(i), FontFamily)
                        .Items.Add(m_PoliceNames.Item(i), fntfamily.Name)
                    Else
                        .Items.Add(m_PoliceNames.Item(i), m_PoliceNames(i).ToString)
                    End If
                Next i
            End If
            ' affecte une image 
            For i As Integer = 0 To .Items.Count - 1
                ' Display text ending in ".shx" gets image 1 and every other font gets image 0; an
                ' upper-case ".SHX" would not match.
                If .Items(i).DisplayText.EndsWith(".shx") Then
                    .Items(i).Appearance.Image = Me.ImageList_Fonts.Images(1)
                Else
                    .Items(i).Appearance.Image = Me.ImageList_Fonts.Images(0)
                End If
            Next i
        End With

    End Sub

    ''' <summary>
    ''' Scans by DisplayText, case-insensitively, and remembers the fallback item on the way. If
    ''' sItem is missing the whole list is scanned, so the fallback is found wherever it sits. If
    ''' neither name exists, the combo is disabled and keeps its previous selection.
    ''' </summary>
    Private Sub CbPoliceNamesSelectItem(ByVal sItem As String, ByVal NoFoundSelect As String)
        Dim foundItem As Boolean
        Dim objToFind As Infragistics.Win.ValueListItem = Nothing
        Dim oItem As Infragistics.Win.ValueListItem

        For Each oItem In Me.CbPoliceNames.Items

            ' On stocke le nom spécifique si nécessaire
            If oItem.DisplayText = NoFoundSelect Then objToFind = oItem

            If oItem.DisplayText = sItem Then
                Me.CbPoliceNames.SelectedItem = oItem
                ' on a trouvé l'objet, on quitte
                foundItem = True
                Exit For
            End If
        Next

        Me.CbPoliceNames.Enabled = True
        ' si on a pas trouvé, on sélectionne l'objet par défaut
        If Not foundItem Then
            If Not objToFind Is Nothing Then
                Me.CbPoliceNames.SelectedItem = objToFind
            Else
                Me.CbPoliceNames.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same search as CbPoliceNamesSelectItem. For example, with m_CurTextStyle "Titre" absent and
    ''' an item "Standard" present, "Standard" is selected because "=" ignores case here.
    ''' </summary>
    Private Sub CbTextStylesSelectItem(ByVal sItem As String, ByVal NoFoundSelect As String)
        Dim foundItem As Boolean
        Dim objToFind As Infragistics.Win.ValueListItem = Nothing
        Dim oItem As Infragistics.Win.ValueListItem

        For Each oItem In Me.CbTextStyles.Items

            ' On stocke le nom spécifique si nécessaire
            If oItem.DisplayText = NoFoundSelect Then objToFind = oItem

            If oItem.DisplayText = sItem Then
                Me.CbTextStyles.SelectedItem = oItem
                ' on a trouvé l'objet, on quitte
                foundItem = True
                Exit For
            End If
        Next

        Me.CbTextStyles.Enabled = True
        ' si on a pas trouvé, on sélectionne l'objet par défaut
        If Not foundItem Then
            If Not objToFind Is Nothing Then
                Me.CbTextStyles.SelectedItem = objToFind
            Else
                Me.CbTextStyles.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the current style from the drawing and derives the font fields. A file name with no
    ''' extension and an empty TrueType typeface is treated as a shape file; for example "txt"
    ''' becomes "txt.shx".
    ''' </summary>
    Private Sub GetTexteStyle()
        Dim txtsty As Autodesk.AutoCAD.DatabaseServices.TextStyleTableRecord
        Dim fntdesc As Autodesk.AutoCAD.GraphicsInterface.FontDescriptor

        ' récupére le style de texte courant
        txtsty = LorbeNia.CsTextStyle.GetTextStyle(m_CurTextStyle)

        m_CurFileName = txtsty.FileName
        If Path.GetExtension(m_CurFileName) = "" And txtsty.Font.TypeFace = "" Then
            m_CurFileName += ".shx"
        End If

        ' defini la font
        fntdesc = txtsty.Font

        ' force le nom du style mais uniquement au démarrage
        If m_CurFileName.EndsWith(".shx") Then
            m_CurPoliceName = m_CurFileName
            m_CurTypeFace = ""
            m_CurBigFontFileName = txtsty.BigFontFileName

            ' active ou desactive le controlpoliceStyle
            ' et rempli le style
            Me.CbPoliceStyle.Enabled = False
            Me.CbPoliceStyle.Items.Clear()

        Else

            Dim lPoliceStyle As Integer = 0

            ' ttf
            m_CurPoliceName = fntdesc.TypeFace

            m_CurTypeFace = fntdesc.TypeFace

            m_CurBigFontFileName = txtsty.BigFontFileName

            ' test si bold
            If fntdesc.Bold Then
                ' Builds the style number from the descriptor; for example Bold and Italic give 1
                ' Or 2 = 3.
                lPoliceStyle = lPoliceStyle Or FontStyle.Bold
            End If

            ' test si Italic
            If fntdesc.Italic Then
                lPoliceStyle = lPoliceStyle Or FontStyle.Italic
            End If

            ' garde le style
            Me.m_PoliceStyle = lPoliceStyle
        End If

        ' positionne dans le style original
        CbPoliceNamesSelectItem(m_CurPoliceName, "ARIAL")

        ' remplit le police style
        If Me.CbPoliceStyle.Items.Count > Me.m_PoliceStyle Then
            Me.CbPoliceStyle.SelectedIndex = Me.m_PoliceStyle
        Else
            Me.CbPoliceStyle.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Copies the dialog state into m_TextStyleItem; called only from BtnOk_Click.
    ''' </summary>
    Private Sub SetTexteStyleItem()
        ' police
        m_CurTextStyle = ConvertNullString(Me.CbTextStyles.Text, "STANDARD")
        m_CurPoliceName = Me.CbPoliceNames.Text
        ' Prefers the selected item's DataValue (0 to 3) and falls back to SelectedIndex when
        ' nothing is selected.
        m_PoliceStyle = If(Me.CbPoliceStyle.SelectedItem Is Nothing, Me.CbPoliceStyle.SelectedIndex, CInt(Me.CbPoliceStyle.SelectedItem.DataValue))

        ' contrôles
        m_TextHeigth = CDbl(Me.ChpTextSize.Text)

        ' reverse
        If m_TextReverse Then
            m_TextFlagBits = m_TextFlagBits Or &H4
        Else
            ' &HFB clears only bit &H4; for example flags 6 with reverse off become 6 And &HFB =
            ' 2.
            m_TextFlagBits = m_TextFlagBits And &HFB
        End If

        ' reflet
        If m_TextReflet Then
            m_TextFlagBits = m_TextFlagBits Or &H2
        Else
            ' &HFD clears only bit &H2, so the other flag bits survive.
            m_TextFlagBits = m_TextFlagBits And &HFD
        End If

        ' stockage des valeurs
        With m_TextStyleItem
            .Name = m_CurTextStyle
            .FileName = m_CurFileName

            .BigFontFileName = m_CurBigFontFileName
            .FlagBits = m_TextFlagBits

            .IsVertical = m_TextVertical
            .ObliquingAngle = m_TextAngle
            .TextSize = m_TextHeigth
            .XScale = m_TextExpand

            ' recupére les infos du font
            If m_CurPoliceName.EndsWith(".shx") Then
                .IsShapeFile = False
                .PriorSize = 20.0
                .TypeFace = ""
                .Bold = False
                .Italic = False
                .CharacterSet = 0
                .PitchAndFamily = 0
            Else
                .IsShapeFile = False
                .PriorSize = 20.0
                .TypeFace = m_CurTypeFace
                .Bold = CBool(IIf((m_PoliceStyle And &H1) = &H1, True, False))
                .Italic = CBool(IIf((m_PoliceStyle And &H2) = &H2, True, False))
                .CharacterSet = 0
                .PitchAndFamily = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Substitutes DefautValue when Value is empty or Nothing; otherwise Value is returned
    ''' unchanged.
    ''' </summary>
    Private Function ConvertNullString(ByVal Value As String, ByVal DefautValue As String) As String
        If Value = String.Empty Then
            Value = DefautValue
        End If
        Return Value
    End Function

    ''' <summary>
    ''' Reverse of SetTexteStyleItem: loads the fields and controls from m_TextStyleItem.
    ''' </summary>
    Private Sub GetTexteStyleItem()
        ' recupére les données du texte passé en parmaètre
        With Me.m_TextStyleItem
            m_CurTextStyle = ConvertNullString(.Name, "STANDARD")
            m_CurFileName = .FileName
            m_CurBigFontFileName = .BigFontFileName

            m_TextFlagBits = .FlagBits

            m_TextVertical = .IsVertical
            ' After this read m_TextAngle holds degrees, as converted by RadToDeg.
            m_TextAngle = RadToDeg(.ObliquingAngle)
            m_TextHeigth = .TextSize
            m_TextExpand = .XScale

            ' Decodes the same bits SetTexteStyleItem writes: flags 6 give reverse and reflet both
            ' True.
            m_TextReverse = CBool(IIf((m_TextFlagBits And &H4) = &H4, True, False))
            m_TextReflet = CBool(IIf((m_TextFlagBits And &H2) = &H2, True, False))

        End With
        ' initialise la police (enleve le .ttf si nécessaire
        If m_CurFileName.EndsWith("shx") Then
            m_CurPoliceName = m_CurFileName
        Else
            m_CurPoliceName = m_CurFileName.Replace(".ttf", "")
        End If

        ' initialise les controles
        Me.CbTextStyles.Text = m_CurTextStyle
        CbPoliceNamesSelectItem(m_CurPoliceName, "ARIAL")

        ' remplit le police style
        If Me.CbPoliceStyle.Items.Count > Me.m_PoliceStyle Then
            Me.CbPoliceStyle.SelectedIndex = Me.m_PoliceStyle
        Else
            Me.CbPoliceStyle.SelectedIndex = 0
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the style choices for the newly picked font and updates the font fields that
    ''' SetTexteStyleItem stores.
    ''' </summary>
    Private Sub CbPoliceNames_SelectionChanged(sender As Object, e As EventArgs) Handles CbPoliceNames.SelectionChanged
        Dim obj As Object

        With Me.CbPoliceStyle
            .Items.Clear()

            If TypeOf Me.CbPoliceNames.SelectedItem.DataValue Is FontFamily Then
                obj = Me.CbPoliceNames.SelectedItem.DataValue
                Dim fmm As FontFamily = CType(obj, FontFamily)

                ' les différents style
                Dim StdStyle As Boolean
                Dim BoldStyle As Boolean
                Dim ItalicStyle As Boolean
                Dim StrikeStyleStyle As Boolean
                Dim UnderlineStyle As Boolean

                StdStyle = fmm.IsStyleAvailable(FontStyle.Regular)
                BoldStyle = fmm.IsStyleAvailable(FontStyle.Bold)
                ItalicStyle = fmm.IsStyleAvailable(FontStyle.Italic)
                StrikeStyleStyle = fmm.IsStyleAvailable(FontStyle.Strikeout)
                UnderlineStyle = fmm.IsStyleAvailable(FontStyle.Underline)

                ' DataValues 0 to 3 match the style bits (Bold 1, Italic 2). Only styles the
                ' family supports are added, so list positions can differ from the DataValues.
                If StdStyle Then .Items.Add(0, "Standard")
                If BoldStyle Then .Items.Add(1, "Gras")
                If ItalicStyle Then .Items.Add(2, "Italique")
                If BoldStyle And ItalicStyle Then .Items.Add(3, "Gras Italique")

                m_CurPoliceName = fmm.Name
                ' The file name is built from the family name, for example "Arial" gives
                ' "Arial.ttf".
                m_CurFileName = fmm.Name + ".ttf"
                m_CurBigFontFileName = ""
                m_CurTypeFace = fmm.Name
            Else
                ' For non-FontFamily entries, such as .shx files, the entry text serves as name
                ' and file name, and the typeface is blank.
                m_CurPoliceName = Me.CbPoliceNames.SelectedItem.DataValue.ToString
                m_CurFileName = m_CurPoliceName
                m_CurBigFontFileName = ""
                m_CurTypeFace = ""
            End If
            .SelectedIndex = 0
        End With

        ' Must be a ttf font
        Me.CbPoliceStyle.Enabled = Not Me.CbPoliceNames.Text.EndsWith(".shx")
        Me.CkChangeTextStyle.Checked = True

    End Sub

    ''' <summary>
    ''' A missing selection falls back to "Standard"; any change ticks the change box so
    ''' ChangetextStyle reports it.
    ''' </summary>
    Private Sub CbTextStyles_SelectionChanged(sender As Object, e As EventArgs) Handles CbTextStyles.SelectionChanged
        If Me.CbTextStyles.SelectedItem Is Nothing Then
            m_CurTextStyle = "Standard"
        Else
            m_CurTextStyle = Me.CbTextStyles.SelectedItem.DisplayText
        End If
        Me.CkChangeTextStyle.Checked = True
    End Sub


End Class


#End Region
