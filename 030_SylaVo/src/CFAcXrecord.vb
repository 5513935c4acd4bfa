' Drives a dialog that lists dictionary names, the values of the record chosen for the selected
' object, and a list of labelled properties. Callers fill these lists through AddDict, AddXrecord
' and AddProperties. Picking a dictionary row fetches that dictionary's values for SelId and
' reloads the value list. Every button hides the form. The entity-select button sets a flag, and
' the next time the form is shown that flag clears the result and auto-selects the first
' dictionary. The options control whether the grid shows values or properties, and whether
' reserved or unlabelled properties are hidden.
Option Compare Text
Imports Autodesk.AutoCAD.DatabaseServices
Imports Infragistics.Win
Imports LorbeNia
Public Class CFAcXrecord
    Private m_SelId As ObjectId
    ''' <summary>
    ''' Set only by BtnSelEntity and cleared on the next Shown event, so the auto-selection runs
    ''' once per selection request.
    ''' </summary>
    Private m_Select As Boolean
    ''' <summary>
    ''' Kept so SetProperties can rebuild the list when an option changes. AddProperties must run
    ''' before anything that calls SetProperties.
    ''' </summary>
    Private m_iCollProperties As PropertiesColl


    Public Property SelId() As ObjectId
        Get
            Return m_SelId
        End Get
        Set(ByVal Value As ObjectId)
            m_SelId = Value
        End Set
    End Property

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Application.DoEvents()
        ' Unchecking here raises the option handler, which rebinds the grid to the record values
        ' each time the form appears.
        OptProperties.Checked = False
        OptProperties.Enabled = False
        OptAllProperties.Enabled = False
        If m_Select Then
            m_Select = False
            Me.DialogResult = Windows.Forms.DialogResult.None
            If LstDictionary.Rows.Count > 0 Then
                ' Selecting the row raises AfterSelectChange, which loads that dictionary's values
                ' before the options are enabled.
                LstDictionary.Rows(0).Selected = True
                If DsProperties.Rows.Count > 0 Then
                    OptProperties.Enabled = True
                    OptAllProperties.Enabled = True
                End If
            End If
        End If
    End Sub

    Public Sub AddDict(ByVal iCollDict As ArrayList)

        Dim iInd As Integer

        DsDictionary.Rows.Clear()
        If iCollDict.Count > 0 Then
            For iInd = 0 To iCollDict.Count - 1
                ' Each name goes into the first column of a new row; an empty list just leaves the
                ' grid cleared.
                DsDictionary.Rows.Add()(0) = iCollDict(iInd)
            Next
        End If
    End Sub
    Public Sub AddXrecord(ByVal iCollXrecord As ArrayList)
        '-----------------------------------------------------------------------
        ' At least a value. All of Them.
        '-----------------------------------------------------------------------
        Dim iInd As Integer
        Dim SDRow As UltraWinDataSource.UltraDataRow

        DsXrecord.Rows.Clear()
        If iCollXrecord.Count > 0 Then
            For iInd = 0 To iCollXrecord.Count - 1
                SDRow = DsXrecord.Rows.Add()
                ' Index is the zero-based position, so {"A", 5} becomes rows (0, "A") and (1, 5).
                SDRow("Index") = iInd
                SDRow("Value") = iCollXrecord(iInd)
            Next
        End If
    End Sub

    Public Sub AddProperties(ByVal iCollProperties As PropertiesColl)

        m_iCollProperties = iCollProperties

        SetProperties()

    End Sub
    Private Sub SetProperties()
        Dim iInd As Integer
        Dim SDRow As UltraWinDataSource.UltraDataRow
        Dim sFormat As String

        DsProperties.Rows.Clear()

        If m_iCollProperties.Count > 0 Then
            ' With all properties requested, every entry is listed. Otherwise entries whose label
            ' is empty or "RESERVED" are skipped, and Option Compare Text makes "reserved" match
            ' too.
            If OptAllProperties.Checked Then
                For iInd = 0 To m_iCollProperties.Count - 1
                    SDRow = DsProperties.Rows.Add()
                    SDRow("Label") = m_iCollProperties(iInd).Label
                    If m_iCollProperties(iInd).DataFormat = "" Then
                        SDRow("Data") = m_iCollProperties(iInd).Data
                    Else
                        ' A non-empty format goes to String.Format, so "{0:F2}" with 3.14159 gives
                        ' "3.14".
                        SDRow("Data") = String.Format(m_iCollProperties(iInd).DataFormat, m_iCollProperties(iInd).Data)
                    End If
                Next
            Else
                For iInd = 0 To m_iCollProperties.Count - 1
                    If m_iCollProperties(iInd).Label = "" Or m_iCollProperties(iInd).Label = "RESERVED" Then
                    Else
                        SDRow = DsProperties.Rows.Add()
                        sFormat = m_iCollProperties(iInd).DataFormat
                        SDRow("Label") = m_iCollProperties(iInd).Label
                        If sFormat = "" Then
                            SDRow("Data") = m_iCollProperties(iInd).Data
                        Else
                            SDRow("Data") = String.Format(m_iCollProperties(iInd).DataFormat, m_iCollProperties(iInd).Data)
                        End If
                    End If
                Next
            End If
        End If

    End Sub


    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnSelEntity.Click, BtnOk.Click
        ' Select Case compares names under Option Compare Text, so letter case does not matter.
        Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOk"
                ' Do Nothing
            Case "BtnAnnuler"
                ' Do Nothing
            Case "BtnSelEntity"
                m_Select = True
        End Select
        ' Every button closes the dialog the same way; only m_Select tells the caller's flow that
        ' an entity pick was asked for.
        Me.Hide()
    End Sub

    Private Sub LstDictionary_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles LstDictionary.AfterSelectChange
        Dim iRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim iColl As ArrayList

        If Not LstDictionary.Selected.Rows Is Nothing Then
            If LstDictionary.Selected.Rows.Count > 0 Then
                iRow = LstDictionary.Selected.Rows(0)
                LstDictionary.ActiveRow = iRow
                ' The "DictName" cell text and the stored SelId select which record values replace
                ' the current list.
                iColl = CsXrecord.GetXrecord(iRow.Cells("DictName").Text, m_SelId)
                AddXrecord(iColl)
            End If
        End If
    End Sub

    Private Sub OptProperties_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptProperties.CheckedChanged, OptAllProperties.CheckedChanged
        '-----------------------------------------------------------------------
        ' At Least a property
        '-----------------------------------------------------------------------
        If OptProperties.Checked Then
            ' The grid switches to properties only when there are rows to show; otherwise it keeps
            ' its current binding.
            If DsProperties.Rows.Count > 0 Then
                SetProperties()
                LstXrecord.DataSource = DsProperties
            End If
        Else
            LstXrecord.DataSource = DsXrecord
        End If
    End Sub
End Class
