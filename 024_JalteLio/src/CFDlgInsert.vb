' A dialog collects a name plus a second value whose meaning depends on the mode: a material name,
' a type name with a subfolder under the library path, a symbol type with a filter, or a new file
' name when renaming a symbol. The caller sets Mode, CurFolderPath, FileName, BlockName and
' FdBrowserCaption before showing the form. The Shown handler reads the mode to enable buttons and
' relabel fields, and it loads the library path that the folder helpers depend on. Validation
' handlers on the second field then normalise the entry: in Rename mode a .dwg name is checked for
' emptiness and for collisions on disk, and in Type mode the subfolder is checked and optionally
' created under the current folder. Option Compare Text makes the string = and <> tests here
' case-insensitive.
Option Compare Text

Imports MelviBex
Imports System.IO

Public Class CFDlgInsert

    ' =================================================================================
    ''' <summary>
    ''' constantes
    ''' </summary>
    Private Const REG_SECTION_APPLICATION As String = "SSAPPLICATION"

    ' =================================================================================
    ''' <summary>
    ''' Déclaration des variables.
    ''' </summary>
    Private m_DirSELREVEL As String
    ''' <summary>
    ''' Library root loaded in Shown; FormatFolderPath prefixes it to paths starting with \ or ..\,
    ''' so it stays Nothing until the form has been shown.
    ''' </summary>
    Private m_DirBiblio As String
    ''' <summary>
    ''' Base folder under which Type-mode subfolders are resolved, created and made relative; it may
    ''' be absolute or relative to m_DirBiblio.
    ''' </summary>
    Private m_CurFolderPath As String
    Private m_FdBrowserCaption As String
    ''' <summary>
    ''' In Rename mode this is concatenated directly with the new file name for the existence check,
    ''' e.g. "C:\Sym\" &amp; "B.dwg", so it must end with a separator.
    ''' </summary>
    Private m_FileName As String
    ''' <summary>
    ''' Original name in Rename mode; it is compared with the new name and restored into
    ''' ChpDialogue1 whenever validation is rejected.
    ''' </summary>
    Private m_BlockName As String
    ''' <summary>
    ''' Read in Shown and in the validation handlers to choose behaviour, so it has to be set before
    ''' the form is shown.
    ''' </summary>
    Private m_Mode As shMode
    Private m_URL As String

    ' =================================================================================
    ''' <summary>
    ''' Mode du Dialogue.
    ''' </summary>
    Public Enum shMode
        Matériel
        Type
        TypeSymbole
        Rename
    End Enum



    ' =================================================================================
    ''' <summary>
    ''' Titre du dialogue FolderBrowser (fr. Parcourir le dossier...).
    ''' </summary>
    Public Property FdBrowserCaption() As String
        Get
            Return m_FdBrowserCaption
        End Get
        Set(ByVal Value As String)
            m_FdBrowserCaption = Value
        End Set
    End Property


    ' =================================================================================
    ''' <summary>
    ''' Ancien Nom du Type (Mode Rename).
    ''' </summary>
    Public Property FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
        End Set
    End Property


    ' =================================================================================
    ''' <summary>
    ''' Ancien Nom du Symbole (Mode Rename).
    ''' </summary>
    Public Property BlockName() As String
        Get
            Return m_BlockName
        End Get
        Set(ByVal Value As String)
            m_BlockName = Value
        End Set
    End Property


    ' =================================================================================
    ''' <summary>
    ''' Mode du Dialogue.
    ''' </summary>
    Public Property Mode() As shMode
        Get
            ' Assigning to the property name sets the value returned by Get.
            Mode = m_Mode
        End Get
        Set(ByVal Value As shMode)
            m_Mode = Value
        End Set
    End Property


    ' =================================================================================
    ''' <summary>
    ''' Chemin Courant.
    ''' </summary>
    Public Property CurFolderPath() As String
        Get
            Return m_CurFolderPath
        End Get
        Set(ByVal Value As String)
            m_CurFolderPath = Value
        End Set
    End Property


    ' =================================================================================
    ''' <summary>
    ''' URL du Matériel.
    ''' </summary>
    Public Property URL() As String
        Get
            ' Reads the text box, not m_URL, so the value includes any edit the user made after
            ' the setter ran.
            Return ChpURL.Text
        End Get
        Set(ByVal Value As String)
            ChpURL.Text = Value
            m_URL = Value
        End Set
    End Property

    '----------------------------------------------------------------------------------------------------------
    Private Sub CFDialogue_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Paths are loaded here, not in the constructor, so the folder helpers only give full
        ' paths once the form is shown.
        Me.m_DirSELREVEL = CsFileFolder.GetAppPath
        Me.m_DirBiblio = CsFileFolder.GetBiblioPath
        Select Case m_Mode
            ' Only the upper-case button changes here; the labels, tooltip and ChpURL keep their
            ' designer state.
            Case shMode.Matériel
                BtnUpCase.Enabled = True
                BtnFolder.Enabled = False
            Case shMode.Type
                ChpURL.Enabled = True
                BtnUpCase.Enabled = True
                BtnFolder.Enabled = True
                LblDialogue.Text = "Nom du Type"
                LblDialogue1.Text = "Sous-dossier"
                ' The existing tooltip of ChpDialogue1 is fetched, its text changed, then
                ' reassigned.
                Dim ToolTip As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = UltraToolTipManager1.GetUltraToolTip(ChpDialogue1)
                ToolTip.ToolTipText = "Spécifiez ou sélectionnez un sous dossier..."
                UltraToolTipManager1.SetUltraToolTip(ChpDialogue1, ToolTip)
            Case shMode.TypeSymbole
                ChpURL.Enabled = False
                BtnUpCase.Enabled = True
                BtnFolder.Enabled = False
                LblDialogue.Text = "Nom du Type de Symbole"
                LblDialogue1.Text = "Filtre"
                Dim ToolTip As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = UltraToolTipManager1.GetUltraToolTip(ChpDialogue1)
                ToolTip.ToolTipText = "Spécifiez le Filtre du Type de Symbole.."
                UltraToolTipManager1.SetUltraToolTip(ChpDialogue1, ToolTip)
            Case shMode.Rename
                ChpURL.Enabled = False
                BtnUpCase.Enabled = False
                BtnFolder.Enabled = False
                ' The old name is shown read-only, so only ChpDialogue1 carries the new name.
                ChpDialogue.ReadOnly = True
                LblDialogue.Text = "Nom"
                LblDialogue1.Text = "Nouveau Nom"
                Dim ToolTip As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = UltraToolTipManager1.GetUltraToolTip(ChpDialogue1)
                ToolTip.ToolTipText = "Spécifiez le nouveau Nom du Symbole.."
                UltraToolTipManager1.SetUltraToolTip(ChpDialogue1, ToolTip)
        End Select
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    Private Sub ChpDialogue_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpDialogue.Validated
        Select Case m_Mode
            Case shMode.Matériel
                ' The text is upper-cased once the field has validated, so in Matériel mode the
                ' name ends up upper-case even without pressing BtnUpCase; other modes leave it as
                ' typed.
                ChpDialogue.Text = ChpDialogue.Text.ToUpper
            Case shMode.Type, shMode.TypeSymbole, shMode.Rename
        End Select
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    Private Sub ChpDialogue_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpDialogue1.Validating
        ' Although named after ChpDialogue, this handler is wired to ChpDialogue1 and acts only in
        ' Rename mode, while ChpDialogue1_Validating covers Type mode, so the two never both
        ' change the text.
        Select Case m_Mode
            Case shMode.Rename
                ' The .dwg extension is added before trimming, so blank input stays blank: "  "
                ' passes through FormatFile unchanged and trims to "", which triggers the
                ' empty-name error.
                ChpDialogue1.Text = FormatFile(ChpDialogue1.Text).Trim
                If ChpDialogue1.Text = "" Then
                    ' Spécifiez le Nom du Symbole...
                    MessageBox.Show("Ce Nom de Symbole ne peut pas être Vide !.", "Renommer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Cancelling keeps focus in the field, and the old name is put back so the
                    ' user restarts from a valid value.
                    e.Cancel = True
                    ChpDialogue1.Text = m_BlockName
                    Exit Sub
                End If
                ' Vérifie que le Nom du Symbole n'existe pas déjà...
                If (ChpDialogue1.Text <> m_BlockName) AndAlso File.Exists(m_FileName & ChpDialogue1.Text) Then
                    ' Under Option Compare Text a new name differing from BlockName only by case
                    ' counts as unchanged and skips the disk check; any other name is rejected if
                    ' FileName & name already exists.
                    MessageBox.Show("Ce Nom de Symbole existe déjà !.", "Renommer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    ChpDialogue1.Text = m_BlockName
                End If
        End Select
    End Sub


    '-----------------------------------------------------------------------------------------------------------
    Private Sub ChpDialogue1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpDialogue1.Validating
        Select Case m_Mode
            Case shMode.Type
                ' Blank subfolders are accepted without checks; a non-blank one is resolved and,
                ' if missing, offered for creation. The Boolean result is ignored, so validation
                ' is never cancelled here.
                If ChpDialogue1.Text <> "" Then ExistFolderPath(ChpDialogue1.Text, True)
        End Select
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    Private Sub BtnUpCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpCase.Click
        ChpDialogue.Text = ChpDialogue.Text.ToUpper
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    Private Sub BtnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolder.Click
        Dim bCancel As Boolean
        ' The browser starts in the current folder resolved against the library root.
        Dim FolderPathSpecified As String = FormatFolderPath(m_CurFolderPath)
        Dim FolderPath As String = String.Empty
        FolderPath = CsFileFolder.FindPath(bCancel, m_FdBrowserCaption, FolderPathSpecified)
        ' The chosen path is used only when bCancel is False after FindPath; otherwise the field
        ' is left untouched.
        If bCancel = False Then
            ' The resolved base is cut out of the chosen path to leave a relative subfolder, e.g.
            ' base "C:\Lib\Types" and choice "C:\Lib\Types\A" give "\A"; if the base does not
            ' occur in the choice, the path is kept unchanged.
            Dim SubFolderPath As String = FolderPath.Replace(FormatFolderPath(m_CurFolderPath), String.Empty)
            ChpDialogue1.Text = SubFolderPath
        End If
    End Sub

    ' =================================================================================
    ''' <summary>
    ''' Formatage du nom du fichier Symbole.
    ''' </summary>
    Private Function FormatFile(ByVal FileName As String) As String
        ' Ajoute l'extension ".dwg" si elle est absente.
        If FileName.Trim = String.Empty Then
            ' Blank names are returned as given, untrimmed, so the caller's Trim decides
            ' emptiness.
            Return FileName
        ElseIf FileName.EndsWith(".dwg") Then
            Return FileName
        Else
            ' e.g. "Pompe" becomes "Pompe.dwg", while "Pompe.dwg" is returned unchanged.
            Return FileName & ".dwg"
        End If
    End Function

    ' =================================================================================
    ''' <summary>
    ''' Si le sous-dossier existe rien ne se passe.
    ''' Si le sous-dossier n'existe pas, vérifier si l'utilisateur veut créer le sous-dossier(Réponse = Oui). 
    ''' Si OUI, créer le sous-dossier et afficher le nom du chemin entré dans la zone de saisie.
    ''' Sinon, rien ne se passe. 
    ''' </summary>
    ''' <param name="sFolderPath">Chemin du Dossier.</param>
    Private Function ExistFolderPath(ByVal sFolderPath As String, ByVal Msg As Boolean) As Boolean
        'Ajoute un caractère de séparation de Dossiers au début du Nom.
        sFolderPath = CsFileFolder.AddStartDirSep(sFolderPath).Trim
        Dim FolderPath As String = String.Empty
        ' e.g. CurFolderPath "\Types" and entry "Sub" give m_DirBiblio & "\Types" followed by the
        ' separator-prefixed entry.
        FolderPath = FormatFolderPath(m_CurFolderPath) & sFolderPath
        If Directory.Exists(FolderPath) Then
            ' The field is rewritten in normalised form so the stored value matches the folder
            ' that was checked.
            ChpDialogue1.Text = FormatSubFolderPath(sFolderPath)
            Return True
        Else
            ' With Msg False a missing folder just yields False, with no prompt and no creation.
            If Msg Then
                If MessageBox.Show("Le Sous-Dossier <" & sFolderPath & "> n'existe pas !." & vbCrLf & vbCrLf & _
                                "Voulez-vous le créer ?.", "Sous-Dossier", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    Try
                        Directory.CreateDirectory(FolderPath)
                        ChpDialogue1.Text = FormatSubFolderPath(sFolderPath)
                        Return True
                    Catch ex As Exception
                        ' On a creation failure the message is shown and the function falls
                        ' through to False, leaving the typed text in place.
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
            Return False
        End If
    End Function

    ' =================================================================================
    ''' <summary>
    ''' Formatage du "sFolderPath"
    ''' </summary>
    Private Function FormatFolderPath(ByVal FolderPath As String) As String
        FolderPath = FolderPath.Trim
        Dim sFolder As String = FolderPath
        If FolderPath <> String.Empty Then
            If FolderPath.StartsWith("\") Then
                ' e.g. "\Types" becomes m_DirBiblio & "\Types".
                sFolder = m_DirBiblio & FolderPath
            End If
            If FolderPath.StartsWith("..\") Then
                ' Every ".." is removed, so "..\Types" becomes m_DirBiblio & "\Types"; any other
                ' non-blank path, such as an absolute one, comes back trimmed but otherwise
                ' unchanged.
                sFolder = m_DirBiblio & FolderPath.Replace("..", String.Empty)
            End If
        End If
        Return sFolder
    End Function


    ' =================================================================================
    ''' <summary>
    ''' Formatage du "SubFolderPath"
    ''' </summary>
    Private Function FormatSubFolderPath(ByVal SubFolderPath As String) As String
        SubFolderPath = SubFolderPath.Trim
        Dim sFolder As String = SubFolderPath
        If SubFolderPath <> String.Empty Then
            'Ajoute un caractère de séparation de Dossiers au début du Nom.
            sFolder = CsFileFolder.AddStartDirSep(SubFolderPath)
            'Enlève le caractère de séparation de Dossiers à la fin du Nom.
            sFolder = CsFileFolder.RemoveEndDirSep(SubFolderPath)
        End If
        ' A blank input comes back as "" after Trim.
        Return sFolder
    End Function

End Class
