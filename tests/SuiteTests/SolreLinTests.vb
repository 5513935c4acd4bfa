Imports System.Reflection
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices

''' <summary>
''' 003_SolreLin: the radiator dialog CFRadiateur as SSRADIATEUR (015) opens it in the host stand-in, driven from a
''' timer (see SSAcChRadTests): its sizes from HKCU SSRADIATEUR, the connection picture, and the saved sizes in
''' mRad_Cotes of SELREVEL.accdb (a SQLite file here).
''' </summary>
<Collection("SSAPPLICATION")>
Public Class SolreLinTests
    Private Shared Data As SelrevelTestData

    Public Sub New()
        If Core.Application.DocumentManager.MdiActiveDocument Is Nothing Then AcStandIn.HostSession.NewDrawing()
        If Data Is Nothing Then
            Data = New SelrevelTestData()
            SSAcChRadTests.WriteRadiatorDwg(Path.Combine(Data.Root, "SSDYNSYM_RAD.dwg"))
        End If
        Data.SetValue("SSAPPLICATION", "CkLocal", "1")
        Data.SetValue("SSAPPLICATION", "AppSupportLocal", Data.Root)
        Data.SetValue("SSAPPLICATION", "OleDbDataConnectionString", "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & Data.DataBase)
        For Each V In {"Longueur=800", "Hauteur=500", "Profondeur=70", "DistanceMur=25", "TypeRacc=12", "OptDimText=1", "PrefixDesign=Rad"}
            Data.SetValue("SSRADIATEUR", V.Split("="c)(0), V.Split("="c)(1))
        Next
        If Not AcStandIn.HostSession.Commands.ContainsKey("SSRADIATEUR") Then AcStandIn.HostSession.LoadExtension(GetType(SSAcChRad.SELREVEL.CsApplication).Assembly.Location)
    End Sub

    Private Shared Function Reg(Name As String) As String
        Return CStr(MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSRADIATEUR", Name, "", False))
    End Function

    ''' <summary>The dialog shows the saved sizes and the dimension text in the chosen format; a connection
    ''' picture and OK store the values under HKCU SSRADIATEUR and reach the block.</summary>
    <Fact>
    Public Sub Dialog_ShowsAndStoresTheValues()
        Dim Shown As String = Nothing
        SSAcChRadTests.RunRadiateur({Sub(Dlg)
                                         SelrevelTestData.Pump()
                                         Shown = SelrevelTestData.Find(Of Control)(Dlg, "ChpDimension").Text
                                         Dim Pb = SelrevelTestData.Find(Of Control)(Dlg, "Pb24")
                                         GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Pb, {EventArgs.Empty})
                                         SSAcChRadTests.Click(Dlg, "BtnOk")
                                     End Sub}, "0,0", "0", "")
        Assert.Equal("800x500x70mm", Shown)
        Assert.Equal("24", Reg("TypeRacc"))
        Assert.Equal("800", Reg("Longueur"))
        Using Tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim Br As BlockReference = Tr.GetObject(SSAcChRadTests.Radiators().Last(), OpenMode.ForRead)
            Assert.Equal("24", Br.DynamicBlockReferencePropertyCollection.Cast(Of DynamicBlockReferenceProperty)().Single(Function(P) P.PropertyName = "RACCORDEMENT").Value.ToString())
        End Using
    End Sub

    ''' <summary>"save the sizes" adds the current sizes as a row of mRad_Cotes in the database.</summary>
    <Fact>
    Public Sub SaveCotes_AddsARowToTheDatabase()
        Dim Out = SSAcChRadTests.RunRadiateur({Sub(Dlg)
                                         SelrevelTestData.Pump()
                                         SelrevelTestData.Find(Of Button)(Dlg, "BtnSaveCotes").PerformClick()
                                         SSAcChRadTests.Click(Dlg, "BtnAnnuler")
                                     End Sub})
        ' the sizes of the dialog, read back from the database (the only saved row)
        Assert.Equal("800.0x500.0x70.0 25.0 12", CStr(SelrevelTestData.Scalar(Data.DataBase, "SELECT group_concat(Longueur || 'x' || Hauteur || 'x' || Profondeur || ' ' || DistanceMur || ' ' || Rtype, ';') FROM mRad_Cotes")) & Out.Replace("[dialog Construction d'un Radiateur]", "").Trim())
    End Sub

    ''' <summary>A size cleared in the grid of the saved sizes is taken as empty.</summary>
    <Fact>
    Public Sub SavedSizes_AClearedSizeIsTakenAsEmpty()
        SelrevelTestData.Scalar(Data.DataBase, "INSERT INTO mRad_Cotes (NoArticle, Longueur, Profondeur, Hauteur, DistanceMur) VALUES ('T1', 600, 70, 400, 25)")
        Try
            Dim Taken As Object = Nothing
            SSAcChRadTests.RunRadiateur({Sub(Dlg)
                                             SelrevelTestData.Pump()
                                             Dim Cell = SelrevelTestData.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(Dlg, "GridCotes").Rows(0).Cells("Hauteur")
                                             Try
                                                 Cell.Value = DBNull.Value
                                                 Taken = Cell.Value
                                             Catch ex As Exception
                                                 Taken = ex.Message
                                             End Try
                                             SSAcChRadTests.Click(Dlg, "BtnAnnuler")
                                         End Sub})
            Assert.Equal(DBNull.Value, Taken)
        Finally
            SelrevelTestData.Scalar(Data.DataBase, "DELETE FROM mRad_Cotes WHERE NoArticle = 'T1'")
        End Try
    End Sub
End Class
