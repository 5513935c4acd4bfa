Imports System.Drawing
Imports MelviBex

Public Class MelviBexTests

    ''' <summary>
    ''' Section where the round-trip tests write their values; each test uses a GUID-based name and
    ''' deletes what it wrote.
    ''' </summary>
    Private Const TEST_SECTION As String = "SSSUITETESTS"

    <Fact>
    Public Sub Registre_SetThenGet_RoundTripsStringDwordBool()
        ' The GUID keeps the names unique, and the suffixes S, D and B name the string, DWORD and
        ' Boolean values.
        Dim Name As String = "T" & Guid.NewGuid().ToString("N")
        Try
            Assert.True(CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "S", "Valeur é"))
            Assert.Equal("Valeur é", CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "S", "def"))
            ' CurrentUser and HKCU appear here in place of HKEY_CURRENT_USER; the round trip only
            ' passes if all of them reach the same hive.
            Assert.True(CsRegistre.SetRegDWORD(RegRootKey.CurrentUser, TEST_SECTION, Name & "D", 42))
            Assert.Equal(42, CsRegistre.GetRegDWORD(RegRootKey.HKCU, TEST_SECTION, Name & "D", 7))
            Assert.True(CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "B", True))
            Assert.True(CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "B", False))
            Assert.True(CsRegistre.ExistValue(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "S"))
        Finally
            ' Runs even when an assertion fails, so no test value stays in the hive.
            CsRegistre.DeleteRegValue(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "S")
            CsRegistre.DeleteRegValue(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "D")
            CsRegistre.DeleteRegValue(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name & "B")
        End Try
    End Sub

    <Fact>
    Public Sub Registre_MissingValue_GivesDefault()
        Dim Name As String = "Missing" & Guid.NewGuid().ToString("N")
        ' A name that was never written: each getter returns the default passed in.
        Assert.Equal("def", CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name, "def"))
        Assert.Equal(7, CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name, 7))
        Assert.False(CsRegistre.ExistValue(RegRootKey.HKEY_CURRENT_USER, TEST_SECTION, Name))
    End Sub

    ''' <summary>CreateRegKey under a full parent path is True when it creates the subkey and False when the subkey exists.</summary>
    <Fact>
    Public Sub Registre_CreateRegKey_IsFalseForAnExistingKey()
        Dim Name As String = "K" & Guid.NewGuid().ToString("N")
        Dim Parent As String = CsRegistre.GetRegAppRacine(RegRootKey.HKEY_CURRENT_USER)
        Try
            ' The first call creates the key; the second finds it already there and returns False.
            Assert.True(CsRegistre.CreateRegKey(RegRootKey.HKEY_CURRENT_USER, Parent, Name))
            Assert.False(CsRegistre.CreateRegKey(RegRootKey.HKEY_CURRENT_USER, Parent, Name))
        Finally
            CsRegistre.DeleteRegSubKey(RegRootKey.HKEY_CURRENT_USER, Parent, Name)
        End Try
    End Sub

    <Fact>
    Public Sub Registre_RegKeyCombine_CollapsesDoubledSeparator()
        ' The result has a single backslash before SSLAYERS, even where the joined parts both
        ' bring one.
        Assert.Equal("SOFTWARE\SELRILIN\SELREVEL\SSLAYERS", CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELREVEL_KEYNAME, "SSLAYERS"))
        ' Twelve characters become three groups of four joined by dashes, while a three-character
        ' key is returned as it is.
        Assert.Equal("ABCD-1234-EFGH", CsRegistre.FormatKey("ABCD1234EFGH"))
        Assert.Equal("ABC", CsRegistre.FormatKey("ABC"))
    End Sub

    <Fact>
    Public Sub FileFolder_PrefixAndPath_AreInverse()
        ' The prefix .. stands for the base C:\Sup\, so ..\Data becomes C:\Sup\Data without a
        ' doubled backslash.
        Assert.Equal("C:\Sup\Data", CsFileFolder.SubsPrefixToPath("..\Data", "C:\Sup\", ".."))
        ' The inverse: the base at the start of the path is replaced by the prefix.
        Assert.Equal("..\Data", CsFileFolder.SubsPathToPrefix("C:\Sup\Data", "C:\Sup", ".."))
        ' A path outside the base, or without the prefix, is returned unchanged.
        Assert.Equal("D:\Autre\Data", CsFileFolder.SubsPathToPrefix("D:\Autre\Data", "C:\Sup", ".."))
        ' C:\SupData begins with the text C:\Sup but not with that folder, so it is not rewritten.
        Assert.Equal("C:\SupData", CsFileFolder.SubsPathToPrefix("C:\SupData", "C:\Sup", ".."))
        Assert.Equal("C:\Abs", CsFileFolder.SubsPrefixToPath("C:\Abs", "C:\Sup", ".."))
    End Sub

    <Fact>
    Public Sub FileFolder_DirSep_AddAndRemove()
        Assert.Equal("C:\A\", CsFileFolder.AddDirSep("C:\A"))
        Assert.Equal("C:\A\", CsFileFolder.AddDirSep("C:\A\"))
        ' Both trailing backslashes are removed.
        Assert.Equal("C:\A", CsFileFolder.RemoveDirSep("C:\A\\"))
        Assert.Equal("\Sub", CsFileFolder.AddStartDirSep("Sub"))
        Assert.Equal("Sub\X", CsFileFolder.RemoveStartDirSep("\Sub\X"))
    End Sub

    <Fact>
    Public Sub FileFolder_DataPath_FollowsLocalSupportSetting()
        Dim Sup As String = Path.Combine(Path.GetTempPath(), "SuiteSup" & Guid.NewGuid().ToString("N"))
        Dim Names() As String = {"CkLocal", "AppSupportLocal", "DataDir", "BiblioDir"}
        Dim Saved As New Dictionary(Of String, Boolean)
        For Each N In Names
            Saved(N) = CsRegistre.ExistValue(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, N)
        Next
        ' The test only runs on a user hive that holds none of these values, so nothing is overwritten.
        If Saved.Values.Any(Function(v) v) Then Return
        Try
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, "CkLocal", True)
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, "AppSupportLocal", Sup)
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, "DataDir", "..\Data")
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, "BiblioDir", "D:\Biblio")
            ' With CkLocal true, the support path is AppSupportLocal, and the .. in DataDir is
            ' resolved against it.
            Assert.Equal(Sup, CsFileFolder.GetCurrentSupportPath())
            Assert.Equal(Sup & "\Data", CsFileFolder.GetDataPath())
            Assert.Equal("D:\Biblio", CsFileFolder.GetBiblioPath())
            ' A folder under the library path comes back with .. in place of D:\Biblio.
            Assert.Equal("..\Pompes", CsFileFolder.FormatBiblioFolderPath("D:\Biblio\Pompes"))
        Finally
            ' All four values are deleted, since the guard above made sure none existed before.
            For Each N In Names
                CsRegistre.DeleteRegValue(RegRootKey.HKEY_CURRENT_USER, CsRegistre.REG_SECTION_APPLICATION, N)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub AcColor_Swatch_HasColourCentreAndBlackBorder()
        Dim Bmp As Bitmap = CsAcColor.GetColorBitmap(1)
        ' The centre pixel 8,8 has the system colour of index 1, pixel 15,5 on the right edge is
        ' black, and pixel 3,6 is gray.
        Assert.Equal(CsAcColor.ACIToSysColor(1).ToArgb(), Bmp.GetPixel(8, 8).ToArgb())
        Assert.Equal(Color.Black.ToArgb(), Bmp.GetPixel(15, 5).ToArgb())
        Assert.Equal(Color.Gray.ToArgb(), Bmp.GetPixel(3, 6).ToArgb())
    End Sub

    <Fact>
    Public Sub AcColor_LineWeight_BandIsCentred()
        ' Weight 50 on a 16-pixel height gives a 3-pixel band on rows 6..8.
        Dim Bmp As Bitmap = CsAcColor.GetLineWeightBitmap(50, 20, 16)
        ' Rows 5 and 9, just above and below the band, stay white.
        Assert.Equal(Color.White.ToArgb(), Bmp.GetPixel(10, 5).ToArgb())
        Assert.Equal(Color.Black.ToArgb(), Bmp.GetPixel(10, 6).ToArgb())
        Assert.Equal(Color.Black.ToArgb(), Bmp.GetPixel(10, 8).ToArgb())
        Assert.Equal(Color.White.ToArgb(), Bmp.GetPixel(10, 9).ToArgb())
    End Sub

    <Fact>
    Public Sub AcColor_ColorToString_NamesAndNumbers()
        ' Colour 1 has a name, -1 gives a special text, and 42, which has no name, comes back as
        ' its digits.
        Assert.Equal("Rouge", CsAcColor.ColorToString(1))
        Assert.Equal("DUCALQUE", CsAcColor.ColorToString(-1))
        Assert.Equal("42", CsAcColor.ColorToString(42))
    End Sub

    <Fact>
    Public Sub StringConverter_EmptyAndNumeric()
        ' The second argument is returned for empty text, and Nothing in ConvertToShort also gives
        ' the second argument.
        Assert.Equal(12, CsStringConverter.ConvertToInteger("12", -1, -2))
        Assert.Equal(-1, CsStringConverter.ConvertToInteger("", -1, -2))
        Assert.Equal(5S, CsStringConverter.ConvertToShort(Nothing, 5S, 6S))
        ' DBNull gives the default, while any other value passes through unchanged.
        Assert.Equal(3, CsStringConverter.ConvertDBNull(Of Integer)(DBNull.Value, 3))
        Assert.Equal("x", CsStringConverter.ConvertDBNull(Of String)("x", "y"))
    End Sub

    <Fact>
    Public Sub StringConverter_NumericTextWithFractionOrHexPrefix_Converts()
        ' IsNumeric accepts these texts, so they convert rather than throw.
        Assert.Equal(12, CsStringConverter.ConvertToInteger("12.0", -1, -2))
        ' &H10 is hexadecimal for 16.
        Assert.Equal(16L, CsStringConverter.ConvertToLong("&H10", -1L, -2L))
        Assert.Equal(3S, CsStringConverter.ConvertToShort("3.0", -1S, -2S))
    End Sub

    <Fact>
    Public Sub LayerColl_FindsByNameIgnoringCase_AndSorts()
        Dim Coll As New LayerColl
        Coll.add(New LayerItem With {.LayerName = "Walls", .AliasName = "MUR"})
        Coll.add(New LayerItem With {.LayerName = "Axes", .AliasName = "AXE"})
        ' Key ignores case on the layer name, and KeyAlias does the same on the alias.
        Assert.Same(Coll(0), Coll.Key("WALLS"))
        Assert.Same(Coll(1), Coll.KeyAlias("axe"))
        Assert.Null(Coll.Key("Doors"))
        ' After sorting, Axes comes before Walls.
        Coll.Sort(New LayersSort(False))
        Assert.Equal("Axes", Coll(0).LayerName)
    End Sub
End Class
