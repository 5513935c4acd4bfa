' Shows the price lists a catalogue server knows about in a grid, lets the user pick one, and
' exposes the picked row through read-only properties. When the form is shown, it restores its
' size from the current user's registry and fills the grid from the server, creating a server if
' none was assigned. OK, Apply and a row double-click all call SetValues, which saves the window
' size and copies the selected row into the fields. OK and double-click then hide the form so the
' caller can read the results; Option Compare Text makes string comparisons, such as the
' button-name match, ignore case.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports TelreNex

Public Class CFCatalogueList
#Region " variables "
    Private m_Tarif As String
    Public ReadOnly Property Tarif() As String
        Get
            Return m_Tarif
        End Get
    End Property
    Private m_Information As String
    Public ReadOnly Property Information() As String
        Get
            Return m_Information
        End Get
    End Property
    Private m_DataBaseName As String
    Public ReadOnly Property DataBaseName() As String
        Get
            Return m_DataBaseName
        End Get
    End Property
    Private m_DataBasePath As String
    Public ReadOnly Property DataBasePath() As String
        Get
            Return m_DataBasePath
        End Get
    End Property
    ''' <summary>
    ''' Becomes True only when SetValues finds at least one selected row, so callers should check it
    ''' before using the other values.
    ''' </summary>
    Private m_Selected As Boolean
    Public ReadOnly Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
    End Property

    Private IntInit As Boolean = False

    Private m_DirSSAc As String
    Private m_DirCatalogue As String
    Private m_DbCatalogueServer As CsCatalogueOleDbServer
    Private m_DbCatalogueName As String
    Private m_DbCatalogueVersion As String

    Private TblArticleInfos As New DsCatalogue.Article_TarifsDataTable
    Private DaArticleInfos As New DsCatalogueTableAdapters.Article_TarifsTableAdapter

    Private FdRegistre As New MelviBex.CsRegistre
    Private FdFolder As New MelviBex.CsFileFolder
#End Region
#Region " Properties "
    ''' <summary>
    ''' Assign this before showing the form to reuse an existing server; if it is left empty,
    ''' SetDatas creates one on first show.
    ''' </summary>
    Public Property CatalogueServer() As CsCatalogueOleDbServer
        Get
            Return m_DbCatalogueServer
        End Get
        Set(ByVal Value As CsCatalogueOleDbServer)
            m_DbCatalogueServer = Value
        End Set
    End Property
#End Region
#Region " evènements "
    Private Sub CFCatalogue_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The form is hidden rather than closed, so it can be shown again; resetting here means
        ' only a later double-click sets OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.None
        Call GetRegValues()
        Call SetDatas()
    End Sub
#End Region
#Region " évènements Buttons "
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BtnOk.Click, BtnAnnuler.Click, BtnAppliquer.Click

        With CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Dispatch is by control name. Annuler hides without saving, so the previous pick
            ' stays readable; Appliquer saves but keeps the dialog open.
            Select Case .Name
                Case "BtnOk"
                    Call SetValues()
                    Me.Hide()
                Case "BtnAnnuler"
                    Me.Hide()
                Case "BtnAppliquer" : Call SetValues()
            End Select
        End With

    End Sub
#End Region
#Region " evènements Grid Tarif "
    Private Sub GridTarif_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) _
        Handles GridTarif.DoubleClickRow

        Call SetValues()
        ' Setting OK lets a caller using ShowDialog tell a double-click pick from a plain
        ' dismissal.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub
    Private Sub GridTarif_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
        Handles GridTarif.InitializeLayout

        Dim Layout As Infragistics.Win.UltraWinGrid.UltraGridLayout = e.Layout
        Dim Band As UltraGridBand

        Layout.Appearance.BackColor = Color.FromName("ControlLight")

        ' The last column stretches to fill whatever width the grid has left.
        Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        Layout.Override.RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
        Layout.Override.RowAlternateAppearance.ForeColor = Color.Black

        Band = Layout.Bands(0)
        Band.ColHeaderLines = 1

        ' The second set of Tarif settings overrides the first, so the column ends up visible and
        ' 150 wide.
        Band.Columns("Tarif").Hidden = True
        Band.Columns("Tarif").Header.Caption = "Tarif"
        Band.Columns("Tarif").Width = 100
        Band.Columns("Tarif").Hidden = False
        Band.Columns("Tarif").Header.Caption = "Tarif"
        Band.Columns("Tarif").Width = 150
        Band.Columns("Information").Hidden = False
        Band.Columns("Information").Header.Caption = "Information"
        Band.Columns("Information").Width = 200
        Band.Columns("DataBaseName").Hidden = False
        Band.Columns("DataBaseName").Header.Caption = "Nom Database"
        Band.Columns("DataBaseName").Width = 300
        Band.Columns("NoTarif").Hidden = False
        Band.Columns("NoTarif").Header.Caption = "No Tarif"
        Band.Columns("NoTarif").Width = 100
        Band.Columns("URL").Hidden = False
        Band.Columns("URL").Header.Caption = "URL"
        Band.Columns("URL").Width = 100

        ' Preselecting the first row means SetValues has a row to read even if the user never
        ' clicks one.
        GridTarif.Selected.Rows.Clear()
        If (GridTarif.Rows.Count > 0) Then
            GridTarif.Rows(0).Selected = True
        End If

    End Sub
#End Region
#Region " procedures "

    Private Sub SetDatas()

        ' Any exception is swallowed, so a failing server leaves the grid unfilled with no
        ' message.
        Try

            If (m_DbCatalogueServer Is Nothing) Then
                m_DbCatalogueServer = New CsCatalogueOleDbServer(False, True)
            End If
            ' The list of price lists found by the server in the catalogue folder.
            Ds_Catalogue.TblListCatalogue.Merge(m_DbCatalogueServer.TblListCatalogue)

            ' The grid binds to the form's own dataset copy, filled by the Merge above, not to the
            ' server's table.
            GridTarif.SetDataBinding(Ds_Catalogue.TblListCatalogue, "")

            GridTarif.Selected.Rows.Clear()
            If (GridTarif.Rows.Count > 0) Then
                GridTarif.Rows(0).Selected = True
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SetRegValues()

        ' Sizes are stored as DWORDs under SSCATALOGUE in HKEY_CURRENT_USER, with the same value
        ' names GetRegValues reads.
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, _
                                       "SSCATALOGUE", _
                                       "LstTarifHeight", _
                                       Me.Height, _
                                       False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, _
                                       "SSCATALOGUE", _
                                       "LstTarifWidth", _
                                       Me.Width, _
                                       False)
    End Sub
    Private Sub GetRegValues()

        ' When a value is missing, 300 is used, so a first run opens at 300 by 300.
        Me.Height = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "LstTarifHeight", 300, False)
        Me.Width = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSCATALOGUE", "LstTarifWidth", 300, False)
    End Sub
    Private Sub SetValues()

        SetRegValues()

        ' Clearing first makes a call with no selection yield empty strings and Selected = False
        ' rather than an earlier pick.
        m_Tarif = ""
        m_Information = ""
        m_DataBaseName = ""
        m_DataBasePath = ""
        m_Selected = False

        If (GridTarif.Rows.Count > 0) Then
            If (GridTarif.Selected.Rows.Count > 0) Then
                Dim objRow As UltraGridRow
                ' Each selected row overwrites the fields, so with several rows selected the last
                ' one enumerated wins. Cells are read by row index from the top-level rows and
                ' return their displayed text.
                With GridTarif.Selected.Rows.GetEnumerator
                    While (.MoveNext)
                        objRow = .Current

                        m_Tarif = GridTarif.Rows(objRow.Index).Cells("Tarif").Text
                        m_Information = GridTarif.Rows(objRow.Index).Cells("Information").Text
                        m_DataBaseName = GridTarif.Rows(objRow.Index).Cells("DataBaseName").Text

                    End While
                End With
                ' Set once the selection count is positive, even if the copied cells are empty.
                m_Selected = True
            End If
        End If

    End Sub

#End Region

End Class
