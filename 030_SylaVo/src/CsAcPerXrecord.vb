Option Compare Text

Imports System.Globalization
Imports Autodesk.AutoCAD.DatabaseServices
Imports LorbeNia

''' <summary>
''' An opening's data (PerInfosItem) on its block reference, in the symbol Xrecord SS_SYM_XRECORD:
''' the common symbol slots (0 application, 1 version, 2-4 group/module/macro, 40 object type,
''' 42-47 references, tariff, article, designation, label text, 50/52 symbol path and name,
''' 61 length, 62 quantity, 64 opening handle) as CsSymInformations lays them out, so that the
''' symbol tools recognise the opening, and the opening's own values from slot 100 on.
''' </summary>
Public Class CsAcPerXrecord
    Private Const XRD_NAME As String = "SS_SYM_XRECORD"
    Private Const PER_FIRST As Integer = 100

    Public Shared Function SetXrdPerInfos(ByVal ObjId As ObjectId, ByVal Item As PerInfosItem) As Boolean
        Dim Data As New ArrayList
        For i As Integer = 0 To PER_FIRST + 15
            Data.Add("")
        Next
        With Item
            Data(0) = .AppName : Data(1) = .AppVersion : Data(2) = .AppGroupe : Data(3) = .AppModule : Data(4) = .AppMacro
            Data(40) = .ObjectType : Data(42) = Str(.NbReference) : Data(43) = .Tarif : Data(45) = .NoArticle
            Data(46) = .Désignation : Data(47) = .TexteEti : Data(50) = .SymbolePath : Data(52) = .SymboleName
            Data(61) = Str(.Longueur) : Data(62) = Str(.Qte) : Data(64) = Str(.HandlePer)
            Dim Per As Object() = {.BaseName, Str(.HandleEti), Str(.Diamètre), Str(.Largeur), Str(.Hauteur), Str(CInt(.TypePer)), .TypeSIA, .Style,
                                   .Genre, .GenreDimension, Str(.RefSolValue), .RefSolTexte, .PrefixRefSol, Str(.StyleColor), Str(.StyleSIA)}
            For i As Integer = 0 To Per.Length - 1
                Data(PER_FIRST + i) = If(Per(i), "")
            Next
        End With
        Return CsXrecord.SetXrecord(XRD_NAME, ObjId, Data)
    End Function

    ''' <summary>The opening's data, or Nothing when the block holds no opening record.</summary>
    Public Shared Function GetXrdPerInfos(ByVal ObjId As ObjectId) As PerInfosItem
        Dim Data As ArrayList = CsXrecord.GetXrecord(XRD_NAME, ObjId)
        If Data.Count < PER_FIRST + 15 Then Return Nothing
        Dim Item As New PerInfosItem
        With Item
            .AppName = Data(0) : .AppVersion = Data(1) : .AppGroupe = Data(2) : .AppModule = Data(3) : .AppMacro = Data(4)
            .ObjectType = Data(40) : .NbReference = CInt(Num(Data(42))) : .Tarif = Data(43) : .NoArticle = Data(45)
            .Désignation = Data(46) : .TexteEti = Data(47) : .SymbolePath = Data(50) : .SymboleName = Data(52)
            .Longueur = Num(Data(61)) : .Qte = Num(Data(62)) : .HandlePer = CLng(Num(Data(64)))
            .BaseName = Data(PER_FIRST) : .HandleEti = CLng(Num(Data(PER_FIRST + 1))) : .Diamètre = Num(Data(PER_FIRST + 2))
            .Largeur = Num(Data(PER_FIRST + 3)) : .Hauteur = Num(Data(PER_FIRST + 4)) : .TypePer = CType(CInt(Num(Data(PER_FIRST + 5))), TypePer)
            .TypeSIA = Data(PER_FIRST + 6) : .Style = Data(PER_FIRST + 7) : .Genre = Data(PER_FIRST + 8) : .GenreDimension = Data(PER_FIRST + 9)
            .RefSolValue = Num(Data(PER_FIRST + 10)) : .RefSolTexte = Data(PER_FIRST + 11) : .PrefixRefSol = Data(PER_FIRST + 12)
            .StyleColor = (Data(PER_FIRST + 13) = Boolean.TrueString) : .StyleSIA = (Data(PER_FIRST + 14) = Boolean.TrueString)
        End With
        Return Item
    End Function

    Private Shared Function Str(ByVal Value As Object) As String
        Return Convert.ToString(Value, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Num(ByVal Value As String) As Double
        Dim Result As Double
        Double.TryParse(Value, NumberStyles.Float, CultureInfo.InvariantCulture, Result)
        Return Result
    End Function
End Class
