Imports System.Windows.Forms
Imports MelviBex
Imports JallaVan

''' <summary>007_JallaVan: the elbow dialog reads and keeps its dimensions and options in HKCU SSCONSTRUCTION.</summary>
Public Class JallaVanTests

    ''' <summary>The saved dimensions come back as the dialog's properties; Appliquer stores the options.</summary>
    <Fact>
    Public Sub Coude_ReadsItsSizesAndStoresItsOptions()
        Const Section As String = CFCoude.REGNET_SECTION_V_COUDE
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "Diamètre", 125)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "Angle", 45)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptMarques", False)
        Using Closer As New Timer With {.Interval = 100}, Frm As New CFCoude
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F IsNot Frm AndAlso F.Modal).ToList()
                                            Box.DialogResult = DialogResult.OK
                                        Next
                                    End Sub
            Closer.Start()
            Frm.Show()
            Application.DoEvents()
            Assert.Equal(125.0, Frm.Diamètre)
            Assert.Equal(45.0, Frm.Angle)
            Assert.False(Frm.OptMarques)

            CType(Frm.Controls.Find("ChkMarques", True)(0), CheckBox).Checked = True
            RenteNorTests.Click(Frm.Controls.Find("BtnAppliquer", True)(0))
            Closer.Stop()
            Assert.True(Frm.OptMarques)
            Assert.True(CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, Section, "OptMarques", False))
            Assert.Equal(125.0, CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "Diamètre", 0))
            Frm.Close()
        End Using
    End Sub

    ''' <summary>The reducer dialog opens with a saved offset A below -D (the slider's bottom, then a smaller D): its
    ''' Load ends, the slider at 0 and A kept.</summary>
    <Fact>
    Public Sub Reduction_OpensWithAnOffsetBelowMinusD()
        Const Section As String = CFReduction.REGNET_SECTION_V_COUDE
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "Diamètre", 100)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "A", -110)
        Using Boxes = SelrevelTestData.AnswerBoxes(DialogResult.OK), Frm As New CFReduction
            Frm.Show()
            Application.DoEvents()
            Assert.False(Frm.IsDisposed)
            Dim Bar = CType(Frm.Controls.Find("TrackBar", True)(0), Infragistics.Win.UltraWinEditors.UltraTrackBar)
            Assert.Equal(-100, Bar.MinValue)
            Assert.Equal(0, Bar.Value)
            Assert.Equal(-110.0, Frm.A)
            Frm.Close()
        End Using
    End Sub

    ''' <summary>In the tee dialog's dimension grid, an H0 equal to the edited row's own X1 + X3 is accepted, whatever
    ''' X1 and X3 the dialog's fields hold.</summary>
    <Fact>
    Public Sub Embranchement_GridChecksH0AgainstItsOwnRow()
        Const Section As String = CFEmbranchement.REGNET_SECTION_V_COUDE
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "X1", 90)
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, Section, "X3", 180)
        Dim Table As New TelreNex.DsAcDatas.mCsl_CotesDataTable
        Dim Row = Table.NewmCsl_CotesRow()
        Row("Catégorie") = "TE" : Row("Materiel") = "M" : Row("Type") = "T" : Row("NoArticle") = "1"
        Row("X1") = 30.0 : Row("X3") = 20.0 : Row("H0") = 40.0
        Table.Rows.Add(Row)
        Using Boxes = SelrevelTestData.AnswerBoxes(DialogResult.OK), Frm As New CFEmbranchement
            Frm.Show()
            Application.DoEvents()
            Dim Grid = CType(Frm.Controls.Find("GridCotes", True)(0), Infragistics.Win.UltraWinGrid.UltraGrid)
            Grid.DataSource = Table
            Grid.Rows(0).Cells("H0").Value = 50.0
            Assert.Equal(50.0, CDbl(Row("H0")))
            Frm.Close()
        End Using
    End Sub
End Class
