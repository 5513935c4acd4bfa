' Options dialog for the label-drawing settings, kept in the current user's registry under section
' SSCHSOL. On Load, the unit list is filled, GetValues reads the registry and SetValues copies the
' values into the controls and resolves the label drawing's full path. On Shown, that path is used
' to preview the drawing's thumbnail and colour the name field. OK and BtnOpenFile both write
' SCALE through CsXrdVariable and save the settings; OK returns DialogResult.OK and BtnOpenFile
' returns Retry. Cancel saves nothing. Option Compare Text makes the name and string comparisons
' below case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime

Imports LorbeNia
Imports GarriVia
Imports MelviBex
Imports RenteNor

Public Class CFChSolOptions

    Private Xrd As New CsXrdVariable

    Private m_EtiquetteInsert As Boolean
    Private m_OptArrondir As Boolean
    ''' <summary>
    ''' Kept within 1 to 50 by CtrlValue; 5 replaces any value out of that range.
    ''' </summary>
    Private m_Rayon As Double = 5

    Private m_AppPath As String = CsFileFolder.GetAppPath
    Private m_SupportPath As String = CsFileFolder.GetRacineSupportFolderPath
    Private m_EtiPathName As String
    Private m_EtiFileName As String
    Private m_DwgEtiFileName As String
    Private Const REG_SECTION_CHSOL As String = "SSCHSOL"

    ''' <summary>
    ''' Used both as the unit value and as the index into LstEchelle, in both directions (Load and
    ''' LstChanged).
    ''' </summary>
    Private m_InsUnits As SSInsUnits = SSInsUnits.Milimeter

#Region "Form"

    Private Sub CFChSolOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            With LstEchelle
                .Items.Clear()
                .Items.Insert(0, "Sans Unité")
                .Items.Insert(1, "Pouces")
                .Items.Insert(2, "Pieds")
                .Items.Insert(3, "Miles")
                .Items.Insert(4, "Millimètres")
                .Items.Insert(5, "Centimètres")
                .Items.Insert(6, "Mètres")
                ' Because this runs before Show, a value set through InsUnits by the caller
                ' decides the initial selection.
                .SelectedIndex = m_InsUnits
            End With

            ' Valeurs par défaut
            GetValues()
            ' SetValues reads the fields that GetValues fills, so GetValues must run first.
            SetValues()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Init", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Relies on DwgEtiFileName, which SetValues resolved during Load.
        GetThumbnailEti()
        SetChpEtiFileName()
        Application.DoEvents()

    End Sub
#End Region

    Public Property InsUnits() As SSInsUnits
        Get
            Return m_InsUnits
        End Get
        Set(ByVal value As SSInsUnits)
            m_InsUnits = value
            ' The field is stored directly, but the list is addressed by the enum's name as text,
            ' not by its index.
            LstEchelle.Text = m_InsUnits.ToString()
        End Set
    End Property

    Public Property DwgEtiFileName() As String
        Get
            Return m_DwgEtiFileName
        End Get
        Set(ByVal value As String)
            m_DwgEtiFileName = value
        End Set
    End Property

    ' Récupération des valeurs par défaut
    Private Sub GetValues()
        m_AppPath = CsFileFolder.GetAppPath()
        m_SupportPath = CsFileFolder.GetRacineSupportFolderPath()

        ' Without a saved entry, the folder defaults to the application path and the name defaults
        ' to SSEtiChSol_Standard.
        m_EtiPathName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "EtiquettePath", m_AppPath, False)
        m_EtiFileName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "EtiquetteName", "SSEtiChSol_Standard", False)

        m_EtiquetteInsert = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "OptInsEtiquette", False)
        m_OptArrondir = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "OptArrondir", False)
        ' A stored 0 or 60 comes back as 5, while 12.5 is kept.
        m_Rayon = CtrlValue(CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "Rayon", 5, False), 1, 50, 5)
    End Sub

    Private Sub SetValues()
        ChpEtiquette.Text = m_EtiFileName
        OptInsEtiquette.Checked = m_EtiquetteInsert
        OptArrondir.Checked = m_OptArrondir
        ChpRayon.Text = m_Rayon.ToString

        ' The full path is built by CsScharedChSol.GetDwgFile from the saved folder and name.
        DwgEtiFileName = CsScharedChSol.GetDwgFile(m_EtiPathName, m_EtiFileName)

        ' Si fichier introuvable dans le path / paramétrage, recherche 
        ' par rapport au path support
        If Not File.Exists(DwgEtiFileName) Then
            DwgEtiFileName = CsScharedChSol.GetDwgFile(m_SupportPath, m_EtiFileName)
        End If

    End Sub

    ' Modification des valeurs de la base de registre
    Private Sub SetRegValues()
        Dim Rayon As Double
        ' Text that does not parse leaves the previous m_Rayon unchanged. Text such as 75 parses
        ' but is out of range, so it becomes 5.
        If Double.TryParse(ChpRayon.Text, Rayon) Then m_Rayon = CtrlValue(Rayon, 1, 50, 5)

        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "EtiquettePath", m_EtiPathName, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "EtiquetteName", m_EtiFileName, False)

        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "OptInsEtiquette", Me.OptInsEtiquette.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "OptArrondir", Me.OptArrondir.Checked, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CHSOL, "Rayon", m_Rayon.ToString, False)
    End Sub

    ' Contrôle des valeurs
    Private Function CtrlValue(ByVal Value As Double, _
        ByVal MinValue As Double, ByVal MaxValue As Double, ByVal DefValue As Double) As Double
        Dim RtnValue As Double

        RtnValue = Value

        ' Contrôle des valeurs
        If Value < MinValue Then RtnValue = DefValue
        If Value > MaxValue Then RtnValue = DefValue

        ' Renvoi valeur de control
        CtrlValue = RtnValue
    End Function

    ''' <summary>
    ''' Shared by OK and Cancel and dispatched on the control's name.
    ''' </summary>
    Private Sub Btn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        Select Case Btn.Name
            Case "BtnOk"
                Me.DialogResult = DialogResult.OK
                ' SSetVar returns Nothing on failure instead of throwing, so SetRegValues still
                ' runs.
                SSetVar("SCALE", Me.m_InsUnits)
                SetRegValues()

            Case "BtnAnnuler"
                Me.DialogResult = DialogResult.Cancel
        End Select

        Me.Close()
    End Sub

    ' Renvoi le nom du fichier des étiquettes par une dialogue
    Private Sub BtnFileDialogue(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEtiquette.Click
        Dim OpenFileDialog As OpenFileDialog
        Dim BtnSender As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        Dim FilterText As String

        OpenFileDialog = New OpenFileDialog

        FilterText = "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"

        With OpenFileDialog
            ' The dialog always starts at C:\, not at the current label folder.
            .InitialDirectory = "C:\"
            .Filter = FilterText
            .FilterIndex = 1
            .RestoreDirectory = True

            If .ShowDialog() = DialogResult.OK Then
                If BtnSender.Name = "BtnEtiquette" Then
                    DwgEtiFileName = .FileName
                    ' The folder and name are stored separately, in the same form that GetValues
                    ' reads and SetRegValues writes.
                    m_EtiFileName = Path.GetFileNameWithoutExtension(.FileName)
                    m_EtiPathName = Path.GetDirectoryName(.FileName)

                    ChpEtiquette.Text = m_EtiFileName

                    GetThumbnailEti()
                    SetChpEtiFileName()
                End If

            End If
        End With
    End Sub

    ' Ouvrir l'emplacement
    Private Sub BtnOpenFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpenFolder.Click
        System.Diagnostics.Process.Start("explorer.exe", m_EtiPathName)
    End Sub

    ' Ouvrir le fichier
    Private Sub BtnOpenFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpenFile.Click
        ' The settings are saved exactly as for OK; only the Retry result tells the caller which
        ' button closed the dialog.
        Me.DialogResult = DialogResult.Retry
        SSetVar("SCALE", Me.m_InsUnits)
        SetRegValues()
        Me.Close()
    End Sub

    ' Change la valeur de m_InsUnits
    Private Sub LstChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstEchelle.SelectedIndexChanged
        ' The raw index is stored as the unit value; it is -1 when nothing is selected.
        m_InsUnits = LstEchelle.SelectedIndex
    End Sub

    ' Renvoi du bitmap du dessin étiquette
    Private Sub GetThumbnailEti()
        Dim DwgFile As Database

        ' Only an empty path is caught here. A path to a missing file reaches the Catch and shows
        ' a message.
        If DwgEtiFileName = "" Then
            PbxDwg.Image = Nothing
            Exit Sub
        End If

        DwgFile = New Database

        Try
            ' The file is opened with shared read access, so a drawing that is already open
            ' elsewhere can still be read.
            DwgFile.ReadDwgFile(DwgEtiFileName, FileOpenMode.OpenForReadAndAllShare, True, DBNull.Value.ToString)
            Dim bmNew As Bitmap = DwgFile.ThumbnailBitmap

            PbxDwg.Image = bmNew
        Catch ex As Exception
            MessageBox.Show("fail to read <" + DwgEtiFileName + ">")
        Finally
            ' The Database is disposed whether or not the read succeeded.
            DwgFile.Dispose()
        End Try

    End Sub

#Region "Gestion des variables AutoCad"

    Public Function SSGetVar(ByVal VarName As String) As Object
        Try
            ' The name is upper-cased, and any failure returns Nothing.
            SSGetVar = CsXrdVariable.GetVar(VarName.ToUpper).Value
        Catch ex As Exception
            SSGetVar = Nothing
        End Try

    End Function

    Public Function SSetVar(ByVal VarName As String, ByVal Value As Object) As Object
        Try
            SSetVar = CsXrdVariable.SetVar(VarName.ToUpper, Value).Value
        Catch ex As Exception
            SSetVar = Nothing
        End Try

    End Function

#End Region

#Region "Utilities"
    Private Sub SetChpEtiFileName()
        ' The field is green with the full path as its tooltip when the file exists, and red
        ' otherwise. BtnOpenFile, and so the Retry exit, is only enabled for an existing file.
        If System.IO.File.Exists(DwgEtiFileName) Then
            ChpEtiquette.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
            ToolTip.SetToolTip(ChpEtiquette, DwgEtiFileName)
            BtnOpenFile.Enabled = True
        Else
            ChpEtiquette.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            ToolTip.SetToolTip(ChpEtiquette, "Fichier introuvable")
            BtnOpenFile.Enabled = False
        End If

    End Sub
#End Region

End Class
