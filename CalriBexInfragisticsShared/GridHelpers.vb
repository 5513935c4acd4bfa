' The suite's shared grid helpers (CalriBexInfragisticsShared), written from their callers: the
' appearance, French strings, column-state and window-position helpers the screens call.
Imports System.IO
Imports System.Xml.Serialization
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace CalriBexInfragisticsShared

    ''' <summary>Standard look of the suite's grids; Style picks the alternate-row tint.</summary>
    Public Class CsApparence
        Private Shared ReadOnly Tints As Color() = {Color.FromArgb(235, 242, 250), Color.FromArgb(240, 250, 235), Color.FromArgb(250, 245, 230)}

        Public Shared Sub SetGridAppearance(ByVal Layout As UltraGridLayout, ByVal Style As Integer, Optional ByVal AllowGroupBy As Boolean = False)
            With Layout.Override
                .RowAlternateAppearance = New Infragistics.Win.Appearance()
                .RowAlternateAppearance.BackColor = Tints(Math.Abs(Style) Mod Tints.Length)
            End With
            Layout.GroupByBox.Hidden = If(AllowGroupBy, DefaultableBoolean.False, DefaultableBoolean.True)
        End Sub
    End Class

    ''' <summary>Tint styles of CsApparence.SetGridAppearance named by the lists that use them.</summary>
    Public Enum GridApparenceColor
        MaterielList = 0
    End Enum

    ''' <summary>French texts of the grid's filter lists.</summary>
    Public Class CsGridRessources
        Public Shared Sub SetResourceFrench()
            Dim rc As Infragistics.Shared.ResourceCustomizer = Infragistics.Win.UltraWinGrid.Resources.Customizer
            Dim Texts As String() = {"RowFilterDropDownAllItem", "(Tous)", "RowFilterDropDownBlanksItem", "(Vide)",
                                     "RowFilterDropDownNonBlanksItem", "(NonVide)", "RowFilterDropDownCustomItem", "(Personnalisé)",
                                     "RowFilterLogicalOperator_And", "(Et)", "RowFilterLogicalOperator_Or", "(Ou)"}
            For i As Integer = 0 To Texts.Length - 1 Step 2
                rc.SetCustomizedString(Texts(i), Texts(i + 1))
            Next
        End Sub
    End Class

    ''' <summary>One column's saved state.</summary>
    Public Class ItemPropColumn
        Public Property ColumnName As String
        Public Property ColumnHidden As Boolean
        Public Property ColumnWidth As Integer
    End Class

    ''' <summary>Saves and reads the hidden/width state of a band's columns as an XML file.</summary>
    Public Class CsGridSerialize
        Public Shared Sub GridColumnSerialize(ByVal Band As UltraGridBand, ByVal FileName As String)
            Dim Items As New List(Of ItemPropColumn)
            For Each Col As UltraGridColumn In Band.Columns
                Items.Add(New ItemPropColumn With {.ColumnName = Col.Key, .ColumnHidden = Col.Hidden, .ColumnWidth = Col.Width})
            Next
            Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            Using Writer As New StreamWriter(FileName)
                Call New XmlSerializer(GetType(List(Of ItemPropColumn))).Serialize(Writer, Items)
            End Using
        End Sub

        Public Shared Function GridColumnDeSerialize(ByVal FileName As String) As List(Of ItemPropColumn)
            Using Reader As New StreamReader(FileName)
                Return CType(New XmlSerializer(GetType(List(Of ItemPropColumn))).Deserialize(Reader), List(Of ItemPropColumn))
            End Using
        End Function
    End Class

    ''' <summary>Window placement.</summary>
    Public Class CsWindows
        ''' <summary>Centres the window on the screen it is on, kept inside the working area.</summary>
        Public Shared Sub SetWnPositionScreen(ByVal Wn As Form)
            Dim Area As Rectangle = Screen.FromControl(Wn).WorkingArea
            Wn.Width = Math.Min(Wn.Width, Area.Width)
            Wn.Height = Math.Min(Wn.Height, Area.Height)
            Wn.Location = New Point(Area.Left + (Area.Width - Wn.Width) \ 2, Area.Top + (Area.Height - Wn.Height) \ 2)
        End Sub
    End Class

End Namespace
