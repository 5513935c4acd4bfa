' Fills the symbol grid of the insertion form with the .dwg drawings of a folder, attaches article
' designations from pIns_Reference_Article, and drives the category buttons that pick the current
' symbol family. DwgFilesList is the central loader: it reads the file names, builds one
' Pins_ListInsert row per file, filters rows through AsCriteria and the FilterFile mode, then sets
' button states, the header caption and row icons. Dropping .dwg files on the grid copies them
' into m_FilePath and reloads the list, and hovering over rows swaps the thumbnail and status
' text. The category buttons share m_CurCFC, which BtnCFC writes and SetLblCFC reads back. Option
' Compare Text makes every string =, <>, Select Case and Replace default in this file
' case-insensitive.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports MelviBex.BlocsLib
Imports MelviBex.CsFileFolder
Imports MelviBex.NativeMvtLib
Imports MelviBex.SysDiag
Imports MelviBex.SSGfxLib
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinGrid
Imports MelviBex
Imports MelviBex.CadLib
Imports TelreNex
Imports MelviBex.Win32Lib
Imports TelreNex.DsPinsert.pIns_Reference_ArticleDataTable
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports BellaRel
Imports CalriBexInfragisticsShared
Imports GaldaNex

Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

#Region " Fonctions Test : Symboles List"
    ''' <summary>
    ''' Rebuilds the grid from scratch. GetRef adds designations from the reference table,
    ''' AdvancedFiltre switches the source from the current material folder to m_StartPath with
    ''' m_FiltreFile, and fFilter keeps all rows, only rows without a reference, or only rows with
    ''' one. Errors are shown in a message box rather than raised, and the Finally block still
    ''' updates the grid header and buttons.
    ''' </summary>
    Private Sub DwgFilesList(ByVal GetRef As Boolean, ByVal AdvancedFiltre As Boolean, Optional ByVal fFilter As FilterFile = FilterFile.AllRef)
        ' Returns before anything is cleared, so while events are disabled the grid keeps its
        ' previous content.
        If DisabledEvents = True Then Exit Sub
        Dim FilesInFolder() As String = {}
        ClearGridFiles()
        LblDésignation.Text = ""

        ' The action buttons stay disabled until the Finally block finds at least one row in the
        ' grid.
        BtnInsertSym.Enabled = False
        BtnOpenDwg.Enabled = False
        BtnReference.Enabled = False
        Try
            ' Without a material folder nothing is read, and the grid is left empty with the
            ' "Aucun Symboles" caption.
            If ChpDirMateriel.Text <> "" Then
                Dim StrFolder As String = GetFolderPath()
                Dim StrFullFolderPath As String = GetFullFolderPath(StrFolder)
                Dim FiltreSymbole As String = GetFilterSymbole()

                StatusBar.Panels("Status").Text = ""
                If AdvancedFiltre = True Then
                    ' The advanced search needs both a non-empty file filter and an existing start
                    ' folder. If either is missing, FilesInFolder stays an empty array and no rows
                    ' are built.
                    If (m_FiltreFile <> "") AndAlso Directory.Exists(m_StartPath) Then
                        StatusBar.Panels("Status").Text = m_StartPath
                        FilesInFolder = MelviBex.CsFileFolder.GetSubFiles(m_StartPath, m_FiltreFile)
                    End If
                Else
                    'On vérifie que le répertoire existe
                    If Directory.Exists(StrFullFolderPath) Then
                        StatusBar.Panels("Status").Text = StrFullFolderPath
                        ' Only drawings whose names start with the symbol prefix are listed. For
                        ' example, a prefix of "AB" gives the pattern "AB*.dwg".
                        FilesInFolder = Directory.GetFiles(StrFullFolderPath, FiltreSymbole & "*.dwg")
                    End If
                End If

                ' Guards against a Nothing result from GetSubFiles as well as an empty folder.
                If FilesInFolder IsNot Nothing AndAlso FilesInFolder.Length > 0 Then
                    Dim rowPins_ListInsert As DsPinsert.Pins_ListInsertRow
                    Dim DwgRowAsRef() As DataRow

                    Dim Where As String = String.Empty
                    Dim DwgName As String = String.Empty
                    Dim FullFolderPath As String = String.Empty
                    Dim DynBlockName As String = String.Empty
                    Dim Désignation As String = String.Empty

                    For i = 0 To FilesInFolder.Length - 1
                        rowPins_ListInsert = Ds_Pinsert.Pins_ListInsert.NewRow()
                        With rowPins_ListInsert
                            ' IndexList is the position in the file array, not in the grid. Rows
                            ' that are filtered out leave gaps, so with files 0,1,2 where file 1
                            ' is skipped, the grid holds indexes 0 and 2.
                            .IndexList = i

                            ' Only the extension is lower-cased and the name keeps its case. For
                            ' example, "C:\Sym\ABVanne.DWG" becomes "C:\Sym\ABVanne.dwg".
                            FullFolderPath = System.IO.Path.ChangeExtension(FilesInFolder(i), Path.GetExtension(FilesInFolder(i)).ToLower)
                            .FullFolderPath = FullFolderPath

                            If FiltreSymbole.Length > 0 Then
                                ' The display name drops every occurrence of the prefix, compared
                                ' without case. With prefix "AB", "ABVanne" is shown as "Vanne".
                                .Files = Replace(Path.GetFileNameWithoutExtension(FullFolderPath), FiltreSymbole, "", 1, -1, CompareMethod.Text)
                            Else
                                .Files = Path.GetFileNameWithoutExtension(FullFolderPath)
                            End If
                            DwgName = Path.GetFileName(FullFolderPath)

                            .FolderPath = StrFolder
                            .DwgName = DwgName

                            DynBlockName = GetDynBlocName(StrFolder, DwgName)
                            .DynBlockName = DynBlockName
                            ' A row counts as dynamic exactly when GetDynBlocName returned a
                            ' non-empty block name.
                            .IsDynamic = DynBlockName <> String.Empty

                            Désignation = String.Empty

                            AsOptionsInsert(StrFolder, DwgName)
                            Dim AsRef As Boolean = False
                            If GetRef = True Then
                                'cherche une référence dans la table pIns_Reference_Article.
                                Where = "FolderPath='" & Replace(StrFolder, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "'"
                                ' Sorting by NoPrincipal descending puts the row with the highest
                                ' NoPrincipal first, and that first row alone supplies Dimension
                                ' and TexteEti.
                                DwgRowAsRef = CType(Ds_Pinsert.pIns_Reference_Article.Select(Where, "NoPrincipal DESC"), DsPinsert.pIns_Reference_ArticleRow())
                                If DwgRowAsRef.Length > 0 Then
                                    For j = 0 To DwgRowAsRef.Length - 1
                                        If j <> 0 Then Désignation &= vbCrLf
                                        ' All matching designations are joined with line breaks.
                                        ' For example, rows "Vanne" and "Robinet" give "Vanne"
                                        ' CRLF "Robinet", and a Dimension of "DN20" then makes the
                                        ' last line "Robinet / DN20".
                                        Désignation &= DwgRowAsRef(j)("Désignation").ToString
                                    Next
                                    Dim Dimension As String = DwgRowAsRef(0)("Dimension").ToString
                                    Dim TexteEti As String = DwgRowAsRef(0)("TexteEti").ToString

                                    If Dimension <> "" Then Désignation = (Désignation & " / " & Dimension).Trim

                                    If TexteEti = "" Then
                                        ' The local Désignation, without the label text, is what
                                        ' AsCriteria tests later. The stored column adds the
                                        ' "Texte Etiquette" part after a blank line.
                                        .Désignation = Désignation
                                    Else
                                        .Désignation = Désignation & vbCrLf & vbCrLf & "Texte Etiquette : " & TexteEti
                                    End If

                                    .AsRef = True
                                    AsRef = True
                                Else
                                    .Désignation = String.Empty
                                    .AsRef = False
                                    AsRef = False
                                End If
                            Else
                                .Désignation = ""
                                .AsRef = False
                                AsRef = False
                            End If

                            ' An empty or "*" first filter means no text criteria, so only the
                            ' FilterFile mode decides whether the row is added.
                            If ChpFiltre1.Text = "" Or ChpFiltre1.Text = "*" Then
                                Select Case fFilter
                                    Case FilterFile.AllRef
                                        Ds_Pinsert.Pins_ListInsert.Rows.Add(rowPins_ListInsert)
                                    Case FilterFile.NoRef
                                        ' Continue For skips adding the row to the table. The
                                        ' built row is simply discarded, not deleted from the
                                        ' table.
                                        If AsRef Then Continue For
                                        Ds_Pinsert.Pins_ListInsert.Rows.Add(rowPins_ListInsert)
                                    Case FilterFile.AsRef
                                        If Not AsRef Then Continue For
                                        Ds_Pinsert.Pins_ListInsert.Rows.Add(rowPins_ListInsert)
                                End Select
                            Else
                                ' With a text filter active, a row without any designation never
                                ' passes. When GetRef is False the designation is always empty, so
                                ' no files are listed in that case.
                                If Désignation.Trim.Length > 0 Then
                                    If AsCriteria(Désignation) = True Then
                                        Select Case fFilter
                                            Case FilterFile.AllRef
                                                Ds_Pinsert.Pins_ListInsert.Rows.Add(rowPins_ListInsert)
                                            Case FilterFile.NoRef
                                                If AsRef Then Continue For
                                                Ds_Pinsert.Pins_ListInsert.Rows.Add(rowPins_ListInsert)
                                            Case FilterFile.AsRef
                                                If Not AsRef Then Continue For
                                                Ds_Pinsert.Pins_ListInsert.Rows.Add(rowPins_ListInsert)

                                        End Select
                                    End If
                                End If
                            End If


                        End With
                    Next i
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DwgFilesList", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This block also runs after an exception, so the buttons and header reflect
            ' whatever rows were added before the failure.
            ImgThumbail.Appearance.Image = Nothing

            With GridFiles.DisplayLayout.Bands(0)
                If GridFiles.Rows.Count <= 0 Then

                    .Columns("Files").Header.Caption = "Aucun Symboles"
                Else
                    ' Insertion is offered only when the form was shown modally. Opening and
                    ' referencing work in every show mode.
                    BtnInsertSym.Enabled = (m_FormShowMode = frmShowMode.Modal)
                    BtnOpenDwg.Enabled = True
                    BtnReference.Enabled = True

                    ' Selecting the first row gives the hot-track restore code an active row to
                    ' fall back to.
                    GridFiles.Rows(0).Selected = True

                    If ChpFiltre1.Text = "" Or ChpFiltre1.Text = "*" Then
                        .Columns("Files").Header.Caption = CStr(GridFiles.Rows.Count) & " Symboles"
                    Else
                        .Columns("Files").Header.Caption = CStr(GridFiles.Rows.Count) & " Symboles Filtrés"
                    End If

                    For i = 0 To GridFiles.Rows.Count - 1
                        Dim Items As UltraGridRow = GridFiles.Rows(i)
                        If GetRef Then
                            If CBool(Items.Cells("AsRef").Value) = True Then
                                ' Image index 19 of ImglSymbole marks rows that have at least one
                                ' article reference. Icons are shown only when references were
                                ' looked up.
                                Items.Cells("Files").Appearance.Image = ImglSymbole.Images(19)
                            Else
                                Items.Cells("Files").Appearance.Image = Nothing
                            End If
                        Else
                            Items.Cells("Files").Appearance.Image = Nothing
                        End If
                    Next
                End If

            End With
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns True when pIns_Opt_ListInsert holds an option row for this folder and drawing. The
    ''' Where clause is escaped the same way as in DwgFilesList, and an empty table returns False
    ''' without running Select.
    ''' </summary>
    Private Function AsOptionsInsert(ByVal FolderPath As String, ByVal DwgName As String) As Boolean
        Dim Where As String = "FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "'"
        If Ds_Pinsert.pIns_Opt_ListInsert.Rows.Count > 0 Then
            Dim rowFiles() As DsPinsert.pIns_Opt_ListInsertRow = CType(Ds_Pinsert.pIns_Opt_ListInsert.Select(Where), DsPinsert.pIns_Opt_ListInsertRow())
            Return rowFiles.Length > 0
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads the dynamic block name from the current option row m_CurOptListInsertRow, not from the
    ''' arguments. It returns an empty string when there is no current row, when the row is not
    ''' dynamic, or when reading the row throws.
    ''' </summary>
    Private Function IsDynamic(ByVal FolderPath As String, ByVal DwgName As String) As String
        Dim StrDbBloc As String = String.Empty
        If m_CurOptListInsertRow Is Nothing = False Then
            Try
                If m_CurOptListInsertRow.IsDynamic = True Then
                    If m_CurOptListInsertRow.DynBlockName = "" Then
                        StrDbBloc = String.Empty
                    Else
                        StrDbBloc = m_CurOptListInsertRow.DynBlockName
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        Return StrDbBloc
    End Function

    ''' <summary>
    ''' The three filter boxes are combined with AND, and the semicolon-separated terms inside one
    ''' box with OR. Matching is a lower-case substring test. For example, ChpFiltre1
    ''' "vanne;robinet" with ChpFiltre2 "dn20" accepts "Vanne / DN20" and rejects "Vanne / DN25".
    ''' </summary>
    Private Function AsCriteria(ByVal StrDésignation As String) As Boolean
        Dim result As Boolean = False
        Dim i As Integer, tmp() As String

        StrDésignation = StrDésignation.Trim.ToLower

        ' The first box must hold real criteria for any match. If it is empty or "*", result stays
        ' False and the later boxes are never tested.
        If ChpFiltre1.Text <> "" And ChpFiltre1.Text <> "*" Then
            tmp = Split(ChpFiltre1.Text, ";", , CompareMethod.Text)
            If tmp.Length > 0 Then
                For i = 0 To tmp.Length - 1
                    ' A term longer than the designation cannot be a substring, so it is skipped.
                    ' An empty term, such as the one a trailing ";" leaves, matches any non-empty
                    ' designation because IndexOf("") returns 0.
                    If StrDésignation.Length >= tmp(i).Length And StrDésignation.Length > 0 Then
                        If StrDésignation.IndexOf(tmp(i).ToLower) > -1 Then
                            result = True
                        End If
                    End If
                Next
            End If
        End If

        If result = True Then
            '2 ème Critère
            If ChpFiltre2.Text <> "" And ChpFiltre2.Text <> "*" Then
                ' Resetting to False makes this box a required condition. An empty or "*" second
                ' box leaves the result from the first box unchanged.
                result = False
                tmp = Split(ChpFiltre2.Text, ";", , CompareMethod.Text)
                If tmp.Length > 0 Then
                    For i = 0 To tmp.Length - 1
                        If StrDésignation.Length >= tmp(i).Length And StrDésignation.Length > 0 Then
                            If StrDésignation.IndexOf(tmp(i).ToLower) > -1 Then
                                result = True
                            End If
                        End If
                    Next
                End If
            End If
        End If

        If result = True Then
            '3 ème Critère
            If ChpFiltre3.Text <> "" And ChpFiltre3.Text <> "*" Then
                ' Same rule for the third box: it can only narrow the match kept from the first
                ' two boxes.
                result = False
                tmp = Split(ChpFiltre3.Text, ";", , CompareMethod.Text)
                If tmp.Length > 0 Then
                    For i = 0 To tmp.Length - 1
                        If StrDésignation.Length >= tmp(i).Length And StrDésignation.Length > 0 Then
                            If StrDésignation.IndexOf(tmp(i).ToLower) > -1 Then
                                result = True
                            End If
                        End If
                    Next
                End If
            End If
        End If

        Return result
    End Function

    Private Sub GridFiles_DragOver(sender As Object, e As DragEventArgs) Handles GridFiles.DragOver
        ' Move is always accepted here. DragDrop checks the content itself and ignores anything
        ' that is not an existing .dwg file.
        e.Effect = DragDropEffects.Move
        ' Get the grid.
        Dim grid As UltraGrid = TryCast(sender, UltraGrid)

        ' Get the y value of the drop position by converting the pt we get from 
        ' the DragEventArgs to client coordinates.

        Dim clientPt As Point = grid.PointToClient(New Point(e.X, e.Y))
        ' A 20-pixel band at the top and bottom edges scrolls the grid one line per DragOver
        ' event, so off-screen rows can be reached while dragging.
        If clientPt.Y < 20 Then
            ' Scroll up.
            GridFiles.ActiveRowScrollRegion.Scroll(RowScrollAction.LineUp)
        ElseIf clientPt.Y > grid.Height - 20 Then
            ' Scroll down.
            GridFiles.ActiveRowScrollRegion.Scroll(RowScrollAction.LineDown)
        End If
    End Sub

    ''' <summary>
    ''' Copies each dropped .dwg file into the catalog folder m_FilePath and then reloads the list.
    ''' Files that already sit in that folder are skipped, and non-.dwg or missing paths are
    ''' ignored.
    ''' </summary>
    Private Sub GridFiles_DragDrop(sender As Object, e As DragEventArgs) Handles GridFiles.DragDrop
        Dim tragetCatalogPath As String = m_FilePath
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim CurFile, NewFile As String
            Dim Files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            For Each CurFile In Files
                If File.Exists(CurFile) AndAlso Path.GetExtension(CurFile).ToLower = ".dwg" Then ' et si c'est un fichier DWG

                    Dim parentfolder As String = Path.GetDirectoryName(CurFile)
                    Dim DwgFileName As String = Path.GetFileName(CurFile)
                    NewFile = tragetCatalogPath & "\" & Path.GetFileName(CurFile)
                    ' The folder comparison is case-insensitive under Option Compare Text, so
                    ' "C:\Sym" and "c:\sym" count as the same folder and no copy is made.
                    If parentfolder <> m_FilePath Then

                        If File.Exists(NewFile) Then
                            ' The default button is No, so pressing Enter keeps the existing file
                            ' and nothing is copied.
                            If MessageBox.Show("Le fichier <" & NewFile & "> existe déjà !." & vbCrLf & "Voulez-vous le remplacer ?.", "Copy", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                                Try
                                    ' A failed copy is reported and the loop carries on with the
                                    ' next file.
                                    File.Copy(CurFile, NewFile, True)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message, "Copy", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            End If
                        Else
                            Try
                                File.Copy(CurFile, NewFile)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message, "Copy", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If

                    End If
                End If
            Next

            ' The reload keeps the current reference setting but always uses the plain folder
            ' listing with the default AllRef mode, even if an advanced search was shown before
            ' the drop.
            DwgFilesList(m_GetRef, False)

        End If
    End Sub

    Private Sub GridFiles_MouseEnterElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles GridFiles.MouseEnterElement
        Dim element As UIElement = e.Element
        EnableHotTrack(element)
    End Sub

    Private Sub GridFiles_MouseLeaveElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles GridFiles.MouseLeaveElement
        Dim element As UIElement = e.Element
        DisableHotTrack(element)
    End Sub

    ''' <summary>
    ''' When the pointer enters a row, that row's path goes to the status bar and its drawing
    ''' thumbnail to the preview. Other element types, such as cells or headers, are ignored.
    ''' </summary>
    Private Sub EnableHotTrack(ByRef element As Infragistics.Win.UIElement)

        ' check to see if element is of type RowUIElement
        If TypeOf element Is Infragistics.Win.UltraWinGrid.RowUIElement Then

            ' get the row of the element
            Dim row As UltraGridRow = CType(element.GetContext(GetType(UltraGridRow)), Infragistics.Win.UltraWinGrid.UltraGridRow)
            Dim FullFolderPath As String = row.Cells("FullFolderPath").Text
            StatusBar.Panels("Status").Text = FullFolderPath
            ImgThumbail.Appearance.Image = ObjDwgThumbnail.GetDwgThumbnail(FullFolderPath, False)
        End If

    End Sub


    ''' <summary>
    ''' When the pointer leaves a row, the status bar and preview return to the grid's active row
    ''' rather than to the row just left. This relies on an active row existing, which DwgFilesList
    ''' sets by selecting the first row.
    ''' </summary>
    Private Sub DisableHotTrack(ByRef element As Infragistics.Win.UIElement)

        If TypeOf element Is Infragistics.Win.UltraWinGrid.RowUIElement Then

            ' get the row of the element
            Dim row As UltraGridRow = CType(element.GetContext(GetType(UltraGridRow)), Infragistics.Win.UltraWinGrid.UltraGridRow)

            Dim FullFolderPath As String = GridFiles.ActiveRow.Cells("FullFolderPath").Text
            StatusBar.Panels("Status").Text = FullFolderPath
            ImgThumbail.Appearance.Image = ObjDwgThumbnail.GetDwgThumbnail(FullFolderPath, False)


        End If

    End Sub

    ''' <summary>
    ''' When the pointer leaves a category button, the hover label is undone by showing the saved
    ''' category from m_CurCFC again.
    ''' </summary>
    Private Sub BtnCFC_MouseLeave(sender As Object, e As EventArgs) Handles _
        BtnSS_C.MouseLeave, BtnSS_V.MouseLeave, BtnSS_S.MouseLeave, BtnSS_E.MouseLeave, _
        BtnSS_O.MouseLeave, BtnSS_T.MouseLeave

        Dim BtnCFC As UltraButton = CType(sender, UltraButton)
        SetLblCFC()
    End Sub

    ''' <summary>
    ''' Maps the stored category code to its label with a transparent background. Any code other
    ''' than the six listed, including an empty one, leaves the label unchanged.
    ''' </summary>
    Private Sub SetLblCFC()
        Select Case m_CurCFC
            Case "SS_C"
                'Chauffage
                LblCFC.Text = "CHAUFFAGE"
                LblCFC.BackColor = Color.Transparent
            Case "SS_V"
                'Ventilation
                LblCFC.Text = "VENTILATION"
                LblCFC.BackColor = Color.Transparent
            Case "SS_S"
                'Sanitaires
                LblCFC.Text = "SANITAIRE"
                LblCFC.BackColor = Color.Transparent
            Case "SS_E"
                'Electricité
                LblCFC.Text = "ELECTRICITE"
                LblCFC.BackColor = Color.Transparent
            Case "SS_O"
                'Divers autres symboles
                LblCFC.Text = "DIVERS"
                LblCFC.BackColor = Color.Transparent
            Case "*"
                'Tous
                LblCFC.Text = "TOUS"
                LblCFC.BackColor = Color.Transparent
        End Select
    End Sub

    ''' <summary>
    ''' Shows a preview of the category under the pointer, coloured with that button's hot-track
    ''' colour, without changing m_CurCFC. The choice is based on the control name, not its Tag.
    ''' </summary>
    Private Sub BtnCFC_MouseHover(sender As Object, e As EventArgs) Handles _
        BtnSS_C.MouseHover, BtnSS_V.MouseHover, BtnSS_S.MouseHover, BtnSS_E.MouseHover, _
        BtnSS_O.MouseHover, BtnSS_T.MouseHover

        Dim BtnCFC As UltraButton = CType(sender, UltraButton), BntName As String = BtnCFC.Name

        Select Case BntName
            Case "BtnSS_C"
                LblCFC.Text = "CHAUFFAGE"
                LblCFC.BackColor = BtnSS_C.HotTrackAppearance.BackColor
            Case "BtnSS_V"
                LblCFC.Text = "VENTILATION"
                LblCFC.BackColor = BtnSS_V.HotTrackAppearance.BackColor
            Case "BtnSS_S"
                LblCFC.Text = "SANITAIRE"
                LblCFC.BackColor = BtnSS_S.HotTrackAppearance.BackColor
            Case "BtnSS_E"
                LblCFC.Text = "ELECTRICITE"
                LblCFC.BackColor = BtnSS_E.HotTrackAppearance.BackColor
            Case "BtnSS_O"
                LblCFC.Text = "DIVERS"
                LblCFC.BackColor = BtnSS_O.HotTrackAppearance.BackColor
            Case "BtnSS_T"
                LblCFC.Text = "TOUS"
                LblCFC.BackColor = BtnSS_T.HotTrackAppearance.BackColor
        End Select
    End Sub

    ''' <summary>
    ''' The order matters: SetRegValues runs while m_CurCFC still holds the old category, then
    ''' BtnCFC switches the category, and SetCFCMateriel runs for the new one. The button's Tag is
    ''' passed as the category to compare against.
    ''' </summary>
    Private Sub BtnCFC_Click(sender As Object, e As EventArgs) Handles _
        BtnSS_C.Click, BtnSS_V.Click, BtnSS_S.Click, BtnSS_E.Click, _
        BtnSS_O.Click, BtnSS_T.Click

        Dim ClickedBtn As UltraButton = CType(sender, UltraButton)

        SetRegValues()
        BtnCFC(ClickedBtn.Name, CStr(ClickedBtn.Tag), False)
        SetCFCMateriel()
    End Sub

    ''' <summary>
    ''' Does nothing except refresh the label when HldCFC equals the current category. Otherwise it
    ''' resets all six buttons and highlights the one named by BtnName. Update set to True also
    ''' reloads the registry values with GetRegValues after the switch.
    ''' </summary>
    Private Sub BtnCFC(ByVal BtnName As String, ByVal HldCFC As String, ByVal Update As Boolean)

        If m_CurCFC <> HldCFC Then
            Try
                With BtnSS_C
                    ' Each button gets back its default image from ImglSymbole at a fixed index
                    ' and loses its background colour before one button is highlighted again.
                    .Appearance.Image = ImglSymbole.Images(5)
                    .Appearance.BackColor = Nothing
                End With

                With BtnSS_V
                    .Appearance.Image = ImglSymbole.Images(17)
                    .Appearance.BackColor = Nothing
                End With

                With BtnSS_S
                    .Appearance.Image = ImglSymbole.Images(14)
                    .Appearance.BackColor = Nothing
                End With

                With BtnSS_E
                    .Appearance.Image = ImglSymbole.Images(11)
                    .Appearance.BackColor = Nothing
                End With

                With BtnSS_O
                    .Appearance.Image = ImglSymbole.Images(2)
                    .Appearance.BackColor = Nothing
                End With

                With BtnSS_T
                    .Appearance.Image = ImglSymbole.Images(8)
                    .Appearance.BackColor = Nothing
                End With

            Catch ex As Exception
                MessageBox.Show(ex.Message, "BtnCFC", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The button name, not HldCFC, decides the new m_CurCFC value. For example, "BtnSS_T"
            ' stores "*", which SetLblCFC shows as "TOUS".
            Select Case BtnName
                Case "BtnSS_C"
                    m_CurCFC = "SS_C"

                    With BtnSS_C

                        ' The selected button stays highlighted by copying its hot-track image and
                        ' colour into its normal appearance.
                        .Appearance.Image = .HotTrackAppearance.Image
                        .Appearance.BackColor = .HotTrackAppearance.BackColor
                    End With

                Case "BtnSS_V"
                    m_CurCFC = "SS_V"
                    With BtnSS_V
                        .Appearance.Image = .HotTrackAppearance.Image
                        .Appearance.BackColor = .HotTrackAppearance.BackColor
                    End With

                Case "BtnSS_S"
                    m_CurCFC = "SS_S"
                    With BtnSS_S
                        .Appearance.Image = .HotTrackAppearance.Image
                        .Appearance.BackColor = .HotTrackAppearance.BackColor
                    End With

                Case "BtnSS_E"
                    m_CurCFC = "SS_E"

                    With BtnSS_E
                        .Appearance.Image = .HotTrackAppearance.Image
                        .Appearance.BackColor = .HotTrackAppearance.BackColor
                    End With

                Case "BtnSS_O"
                    m_CurCFC = "SS_O"

                    With BtnSS_O
                        .Appearance.Image = .HotTrackAppearance.Image
                        .Appearance.BackColor = .HotTrackAppearance.BackColor
                    End With

                Case "BtnSS_T"
                    m_CurCFC = "*"

                    With BtnSS_T
                        .Appearance.Image = .HotTrackAppearance.Image
                        .Appearance.BackColor = .HotTrackAppearance.BackColor
                    End With

            End Select
            If Update = True Then GetRegValues()
        End If

        ' Runs even when the category did not change, so the label always matches m_CurCFC.
        SetLblCFC()

    End Sub


End Class
