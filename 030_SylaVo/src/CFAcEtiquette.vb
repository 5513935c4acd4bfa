' Runs a dialog for editing label settings (text, text height, landing gap, dogleg length, arrow
' size, line type, memorise/hidden/framed flags) and for building the label text from an object
' type and a Débit value. On Shown, the calibration and object-type tables are loaded into memory,
' registry values are read into the members, and the members are pushed into the fields. Ok and
' Appliquer read the fields back into the members and write them to the registry. Picking a row or
' validating the Débit field looks up the calibration table to compose ChpTexte. Option Compare
' Text makes the name tests in the Select Case blocks ignore case.
Option Compare Text

Imports MelviBex.CsRegistre
Imports MelviBex.RegRootKey
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Public Class CFAcEtiquette
    '--Connexion à la bases de données
    Private CnDatas As TelreNex.CsDatasOleDbConnection

    '--DataAdatpters et datatables réglage et Materiel
    Private daCalibrage As New TelreNex.DsAcDatasTableAdapters.Prp_CalibrageTableAdapter
    Private TblCalibrage As New TelreNex.DsAcDatas.Prp_CalibrageDataTable

    Private daObjectType As New TelreNex.DsAcDatasTableAdapters.Prp_ObjectTypeTableAdapter
    Private TblObjectType As New TelreNex.DsAcDatas.Prp_ObjectTypeDataTable

    ''' <summary>
    ''' Set by SetTexte from the selected object-type row and used as the TypeName filter in
    ''' GetDiamètre.
    ''' </summary>
    Private m_CurTypeName As String = ""
    ''' <summary>
    ''' Written by GetDiamètre when a calibration row matches; it keeps its previous value when no
    ''' row matches, and SetTexte copies it into ChpDiamètre.
    ''' </summary>
    Private m_Diamètre As String
    Private m_Prefix As String
    Private m_UR As String
    Private m_Texte As String = ""

    Private m_TextRemember As Boolean
    Private m_EnableFrameText As Boolean
    Private m_EnableCacheText As Boolean

    Private m_TextHeight As Double
    Private m_LandingGap As Double
    Private m_DoglegLength As Double
    Private m_ArrowSize As Double

    Private m_LTypeSpline As Boolean

    ''' <summary>
    ''' Registry values are multiplied by this factor when read and field values are divided by it
    ''' when saved, so it must be set before the form is shown. With a factor of 2 and a stored
    ''' HauteurTexte of 50, the field shows 100; saving 100 stores 50 again.
    ''' </summary>
    Private m_ScaleFactor As Double = 1

#Region " Propriétés "
    Public Property Texte() As String
        Get
            Return m_Texte
        End Get
        Set(ByVal Value As String)
            m_Texte = Value
        End Set
    End Property

    Public Property TextRemember() As Boolean
        Get
            Return m_TextRemember
        End Get
        Set(ByVal Value As Boolean)
            m_TextRemember = Value
        End Set
    End Property

    Public Property TextHeight() As Double
        Get
            Return m_TextHeight
        End Get
        Set(ByVal Value As Double)
            m_TextHeight = Value
        End Set
    End Property
    Public Property ArrowSize() As Double
        Get
            Return m_ArrowSize
        End Get
        Set(ByVal Value As Double)
            m_ArrowSize = Value
        End Set
    End Property
    Public Property LandingGap() As Double
        Get
            Return m_LandingGap
        End Get
        Set(ByVal Value As Double)
            m_LandingGap = Value
        End Set
    End Property
    Public Property DoglegLength() As Double
        Get
            Return m_DoglegLength
        End Get
        Set(ByVal Value As Double)
            m_DoglegLength = Value
        End Set
    End Property

    Public Property EnableFrameText() As Boolean
        Get
            Return m_EnableFrameText
        End Get
        Set(ByVal Value As Boolean)
            m_EnableFrameText = Value
        End Set
    End Property

    Public Property EnableCacheText() As Boolean
        Get
            Return m_EnableCacheText
        End Get
        Set(ByVal Value As Boolean)
            m_EnableCacheText = Value
        End Set
    End Property

    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_ScaleFactor = Value
        End Set
    End Property

    Public Property LTypeSpline() As Boolean
        Get
            Return m_LTypeSpline
        End Get
        Set(ByVal Value As Boolean)
            m_LTypeSpline = Value
        End Set
    End Property
#End Region

#Region " Form "
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'pour l'instant rien
    End Sub

    ''' <summary>
    ''' The order of the calls matters. SetDatas fills CbObjectType before GetRegValues selects the
    ''' stored row index, and GetValues shows members that GetRegValues has just scaled. The
    ''' CheckedChanged call comes last so that OptCalibrage overrides the enabled states set by
    ''' SetDatas.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Lets pending messages, such as the first paint, run before the database is read.
        Application.DoEvents()

        '-------------------------------------------------------
        'Initialise la connexion aux datas et ajout de datas
        '-------------------------------------------------------
        SetDatas()

        '--------------------------------
        'lecture et affectation des reg
        '--------------------------------
        GetRegValues()

        '-----------------------------------
        'affectation des valeurs aux champs
        '-----------------------------------
        GetValues()

        '---------------------------
        'initialisation des champs
        '---------------------------
        OptCalibrage_CheckedChanged(Me, Nothing)

        'place le focus correctement
        GrpCalibrage.Select()
        ' Moves focus, within GrpCalibrage, to the next tab-stop control after ChpTexte, wrapping
        ' round if needed.
        GrpCalibrage.SelectNextControl(ChpTexte, True, True, False, True)
    End Sub
#End Region

#Region " Gestion des paramètres multiconsultation "
    Private Sub GetRegValues()
        '-----------------------------------------------------------------
        'lecture des valeurs de registre
        '-----------------------------------------------------------------
        m_TextHeight = GetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "HauteurTexte", 50, False) * m_ScaleFactor
        ' Each length read here falls back to its default when the value is absent; the default is
        ' scaled too.
        m_LandingGap = GetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LandingGap", 10, False) * m_ScaleFactor
        m_DoglegLength = GetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "DoglegLength", 100, False) * m_ScaleFactor
        m_ArrowSize = GetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "ArrowSize", 50, False) * m_ScaleFactor

        m_LTypeSpline = GetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LTypeSpline", False)
        m_TextRemember = GetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TextRemember", True)
        m_EnableCacheText = GetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteCaché", True)
        m_EnableFrameText = GetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteEncadré", True)
        ' Setting Checked here raises OptCalibrage_CheckedChanged.
        OptCalibrage.Checked = GetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "OptCalibrage", False)

        ' Row index of the object type last saved by SetRegValues; 0 selects the first row.
        Dim TypeNameIndex As Integer = GetRegDWORD(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "MatérielIndex", 0, False)
        SetTypename(TypeNameIndex)
    End Sub

    Private Sub SetRegValues()
        SetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "HauteurTexte", m_TextHeight, False)
        SetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LandingGap", m_LandingGap, False)
        SetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "DoglegLength", m_DoglegLength, False)
        SetRegDouble(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "ArrowSize", m_ArrowSize, False)

        SetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "LTypeSpline", m_LTypeSpline, False)
        SetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TextRemember", m_TextRemember, False)
        SetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteCaché", m_EnableCacheText, False)
        SetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "TexteEncadré", m_EnableFrameText, False)
        SetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "OptCalibrage", OptCalibrage.Checked, False)

        ' When no row is selected, MatérielIndex is left as it was, so the next opening reselects
        ' the earlier row.
        If CbObjectType.SelectedRow IsNot Nothing Then
            Dim TypeNameIndex As Integer = CbObjectType.SelectedRow.Index
            SetRegDWORD(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "MatérielIndex", TypeNameIndex, False)
        End If
    End Sub
#End Region

#Region " Gestion des champs "
    Private Sub GetValues()
        ' After Shown, the members hold scaled values, while SetValues stores unscaled ones, so
        ' after Ok or Appliquer the public properties return the unscaled values.
        ChpTexte.Text = m_Texte
        ChpTextHeight.Text = m_TextHeight.ToString
        ChpLandingGap.Text = m_LandingGap.ToString
        ChpDoglegLength.Text = m_DoglegLength.ToString
        ChpArrowSize.Text = m_ArrowSize.ToString

        LTypePline.Checked = m_LTypeSpline
        OptMemorise.Checked = m_TextRemember
        OptCache.Checked = m_EnableCacheText
        OptFrame.Checked = m_EnableFrameText
        ' Keeps OptCalibrage checked only if it is already checked and the registry value is also
        ' true.
        OptCalibrage.Checked = OptCalibrage.Checked AndAlso GetRegBOOL(HKEY_CURRENT_USER, "SSYMBOLE\ETIQUETTE", "OptCalibrage", False)
    End Sub

    ''' <summary>
    ''' CDbl throws if a numeric field holds text that cannot be converted; nothing here catches it.
    ''' </summary>
    Private Sub SetValues()
        m_Texte = ChpTexte.Text
        ' Division by m_ScaleFactor reverses the multiplication in GetRegValues, so the registry
        ' always holds unscaled lengths.
        m_TextHeight = CDbl(ChpTextHeight.Text) / m_ScaleFactor
        m_LandingGap = CDbl(ChpLandingGap.Text) / m_ScaleFactor
        m_DoglegLength = CDbl(ChpDoglegLength.Text) / m_ScaleFactor
        m_ArrowSize = CDbl(ChpArrowSize.Text) / m_ScaleFactor

        m_LTypeSpline = LTypePline.Checked
        m_TextRemember = OptMemorise.Checked

        m_EnableFrameText = OptFrame.Checked
        m_EnableCacheText = OptCache.Checked
    End Sub
#End Region

#Region " Gestion des events "
    ''' <summary>
    ''' Ok and Appliquer do the same work here; Annuler saves nothing, leaving the members and the
    ''' registry unchanged.
    ''' </summary>
    Private Sub BtnEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnAnnuler"
            Case "BtnOk"
                SetValues()
                SetRegValues()
            Case "BtnAppliquer"
                SetValues()
                SetRegValues()
        End Select
    End Sub

    Private Sub ChpDébit_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpDébit.OnValidated, ChpDoglegLength.OnValidated, ChpTextHeight.OnValidated, ChpLandingGap.OnValidated, ChpArrowSize.OnValidated
        ' A negative value sets Cancel on the event arguments, so the TextBoxPlus control can
        ' reject the entry.
        If Convert.ToDouble(CType(sender, GaldaNex.TextBoxPlus).Text) < 0 Then
            MessageBox.Show("Valeur négative interdite !.", "Erreur de valeur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' ChpDébit goes through the full calibration lookup. Manual edits of the prefix or diameter
    ''' rebuild the text directly, without a lookup. With prefix A, diameter 20 and Débit 5, the
    ''' text becomes "A 20(5UR)". That branch writes the literal UR, not the m_UR unit from the row.
    ''' </summary>
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpDiamètre.Validated, ChpMatTxt.Validated, ChpDébit.Validated

        Select Case CType(sender, GaldaNex.TextBoxPlus).Name
            Case "ChpDébit"
                SetTexte()
            Case "ChpMatTxt", "ChpDiamètre"
                m_Prefix = ChpMatTxt.Text
                m_Diamètre = ChpDiamètre.Text

                ' When Débit is zero, the bracketed part is left out.
                If CDbl(ChpDébit.Text) <> 0 Then
                    ChpTexte.Text = m_Prefix & " " & m_Diamètre & "(" & ChpDébit.Text & "UR)"
                Else
                    ChpTexte.Text = m_Prefix & " " & m_Diamètre
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reads the selected object type and, for a non-zero Débit, asks GetDiamètre for the label
    ''' text. GetDiamètre also updates m_Diamètre, which is then shown in ChpDiamètre.
    ''' </summary>
    Private Sub SetTexte()
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Row = CbObjectType.SelectedRow

        '-------------------------
        'Teste si le row est nul
        '-------------------------
        If Row Is Nothing Then
            ' Without a selected row, both helper fields are cleared and ChpTexte is left
            ' untouched.
            ChpDiamètre.Text = ""
            ChpMatTxt.Text = ""
            Exit Sub
        End If

        '------------------------------------------
        'récupère les données de la ligne active
        '------------------------------------------
        CbObjectType.ActiveRow = Row
        m_CurTypeName = Row.Cells("TypeName").Text
        m_Prefix = Row.Cells("Prefix").Text
        m_UR = Row.Cells("Unité").Text

        '------------------------------------
        'récupère le nom du torique en texte
        '------------------------------------
        If CDbl(ChpDébit.Text) <> 0 Then
            ' GetDiamètre returns an empty string when no calibration row covers the Débit, and
            ' ChpTexte is cleared in that case.
            ChpTexte.Text = GetDiamètre(m_CurTypeName, CDbl(ChpDébit.Text))
            ChpMatTxt.Text = m_Prefix
            ChpDiamètre.Text = m_Diamètre
        Else
            ' With a zero Débit, ChpTexte keeps its current text and only the helper fields are
            ' cleared.
            ChpMatTxt.Text = ""
            ChpDiamètre.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Also called directly with Nothing from Form_Shown and SetTypename to sync the enabled state
    ''' of the four calibration controls with the option.
    ''' </summary>
    Private Sub OptCalibrage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptCalibrage.CheckedChanged
        '----------------------------------------------
        'Modifie l'état d'accessibilité de la zone de saisie du calibrage
        '----------------------------------------------
        CbObjectType.Enabled = OptCalibrage.Checked
        ChpDébit.Enabled = OptCalibrage.Checked
        ChpMatTxt.Enabled = OptCalibrage.Checked
        ChpDiamètre.Enabled = OptCalibrage.Checked
    End Sub

    Private Sub LTypeLine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LTypeLine.CheckedChanged
        ' Sets m_LTypeSpline to the opposite of LTypeLine; GetValues and SetValues use LTypePline
        ' for the same member.
        m_LTypeSpline = Not LTypeLine.Checked
    End Sub
#End Region

#Region "CbObjectType Layout"
    Private Sub CbMatériel_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles _
     CbObjectType.InitializeLayout
        ' Only band 0 is configured; TypeName is made visible and sized, and the other columns
        ' keep the grid's defaults.
        Dim Band As UltraGridBand = e.Layout.Bands.Item(0)
        With Band
            ' With the band header hidden, the caption and colours below take effect only if the
            ' header is shown again.
            .HeaderVisible = False
            .Header.Caption = "Liste Matériaux"
            .Header.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 128, 255)
            .Header.Appearance.BackColor2 = System.Drawing.Color.FromArgb(255, 192, 255)

            Dim Colonne As UltraGridColumn = .Columns("TypeName")
            Colonne.Hidden = False
            Colonne.Header.Caption = "Nom du Type"
            ' Sizes the column to the combo width less 20; ExtendLastColumn then stretches the
            ' last column to fill the remaining width.
            Colonne.Width = Me.CbObjectType.Width - 20

        End With

        e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn

    End Sub

    Private Sub CbMatériel_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles _
        CbObjectType.RowSelected

        '--------------------------------------------------
        'valide cela permet de récupérer le contenu du row
        '--------------------------------------------------
        SetTexte()
    End Sub

    Private Sub CbMatérielMatériel_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles _
        CbObjectType.EditorButtonClick

        'pour l'instant rien
    End Sub

    ''' <summary>
    ''' Selects the row saved in the registry. If the index is outside the rows, the calibration
    ''' option is turned off and its controls are disabled. With no rows at all, nothing changes,
    ''' and SetDatas has already disabled the controls.
    ''' </summary>
    Private Sub SetTypename(ByVal CbIndex As Integer)
        '---------------------------------------------------------------
        'Positionnement à l'index stocké dans le registre sur Materiel
        '---------------------------------------------------------------
        If CbObjectType.Rows.Count > 0 Then
            ' With 3 rows, indexes 0 to 2 are selected and index 3 falls to the Else branch.
            If CbIndex >= 0 AndAlso CbObjectType.Rows.Count > CbIndex Then
                CbObjectType.Rows(CbIndex).Selected = True
            Else
                OptCalibrage.Checked = False
                OptCalibrage_CheckedChanged(Me, Nothing)
            End If
        End If
    End Sub

#End Region

#Region "Datas"
    Private Sub SetDatas()
        Try
            ' Builds the connection object; the table adapters fill the tables only when the base
            ' is reported valid.
            CnDatas = New TelreNex.CsDatasOleDbConnection(True)

            With CnDatas
                '----------------------------------
                'Test si la base est Ok pour datas
                '----------------------------------
                If .DataBaseIsValid Then
                    ' Both tables stay in memory after the connection is closed; GetDiamètre
                    ' searches TblCalibrage with no further database access.
                    daCalibrage.Fill(TblCalibrage)
                    daObjectType.Fill(TblObjectType)

                    CbObjectType.DisplayMember = "TypeName"
                    CbObjectType.DataMember = ""
                    ' DataMember is cleared before DataSource is set so that the combo binds
                    ' directly to the object-type table.
                    CbObjectType.DataSource = TblObjectType

                    If TblObjectType.Rows.Count > 0 Then
                        CbObjectType.Enabled = True

                        ChpDébit.Enabled = True
                        ChpDiamètre.Enabled = True
                        ChpMatTxt.Enabled = True

                        '------------------------------------------------
                        ' Mise à 1 de la sélection du container sélectionné
                        '------------------------------------------------
                        CbObjectType.Rows(0).Selected = True

                    Else
                        '-------------------------------------------------
                        ' Mise à inactif de la sélection des mouvements
                        '-------------------------------------------------
                        CbObjectType.Enabled = False

                        ChpDébit.Enabled = False
                        ChpDiamètre.Enabled = False
                        ChpMatTxt.Enabled = False

                    End If
                End If

            End With

        Catch expError As Exception
            '------------------------------
            'Problème lors de l'exécution
            '------------------------------
            MessageBox.Show("Erreur de datas" & vbCrLf & vbCrLf & expError.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            '-------------------------------------------------------------------
            'ferme la connexion quoi qu'il se passe
            '-------------------------------------------------------------------
            If CnDatas IsNot Nothing AndAlso CnDatas.DataBaseIsValid Then
                If CnDatas.Connection.State = ConnectionState.Open Then
                    CnDatas.Connection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text for the first calibration row of the type, by ascending Débit, whose Débit
    ''' is at least the requested one. With rows at 10, 20 and 40, a request of 15 picks the 20 row
    ''' and a request of 50 returns an empty string. Any exception also yields an empty string.
    ''' </summary>
    Private Function GetDiamètre(ByVal TypeName As String, ByVal Débit As Double) As String
        GetDiamètre = ""

        Try

            Dim Rows() As DataRow
            Dim strFind As String
            Dim strSort As String
            Dim i As Integer
            Dim _DebitCalibrage As Double

            If TblCalibrage.Rows.Count > 0 Then
                '------------------------------------
                'Chaine de recherche de la référence
                '------------------------------------
                strFind = "TypeName='" & TypeName.Replace("'", "''") & "'"
                '------------------------------------
                'Chaine de trie dans l'ordre croissant
                '------------------------------------
                strSort = "Débit ASC"

                '---------------------------------------------
                'récupère la description dans la table référence
                '---------------------------------------------
                Rows = TblCalibrage.Select(strFind, strSort)
                If Rows.Length > 0 Then
                    For i = 0 To Rows.GetUpperBound(0)
                        _DebitCalibrage = CDbl(Rows(i).Item("Débit"))
                        If Débit <= _DebitCalibrage Then
                            m_Diamètre = Rows(i).Item("Diamètre").ToString
                            ' Result format is prefix, space, diameter, then the requested Débit
                            ' and the unit from the selected row in brackets.
                            GetDiamètre = m_Prefix & " " & m_Diamètre & "(" & Débit.ToString & m_UR & ")"
                            Exit For
                        End If
                    Next i
                End If

            End If
        Catch ex As Exception
            'pour l'instant rien
        End Try

    End Function
#End Region

End Class
