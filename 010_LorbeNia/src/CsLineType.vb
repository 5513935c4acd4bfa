' Manages the linetypes of the working AutoCAD drawing. It lists them with preview bitmaps, turns
' a name into a linetype record id, sets the current linetype and its scale, assigns linetypes to
' entities and adjusts the global linetype scale. SetLineTypeName is the main entry: it maps
' ByLayer/ByBlock aliases, otherwise tries ExistLineType, then LoadLineType, which can call
' GetLineTypeFile and GetFileLinesTypes to find the .lin file that defines the name. Most database
' methods open their own transaction on the working database and catch only AutoCAD runtime
' exceptions, returning ObjectId.Null or leaving the drawing unchanged. Option Compare Text makes
' the Select Case and = string tests case-insensitive.
Option Compare Text
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports System.Drawing.Color
Imports MelviBex
Imports System.IO

Imports System.Drawing
Imports SSAcAppInterop
Imports SSAcAppInterop.SSAcInterop

Public Class CsLineType

    ''' <summary>
    ''' Command that prints one line per entry of GetLstLineType; that function also echoes each
    ''' name while it builds the list, so every linetype shows up in both passes.
    ''' </summary>
    <CommandMethod("SSLISTLINETYPE")> _
    Public Sub CmdListLineType()
        Dim Ed As Editor
        Dim i As Integer

        Ed = Application.DocumentManager.MdiActiveDocument.Editor

        Dim LtColl As ArrayList = GetLstLineType()
        For i = 0 To LtColl.Count - 1
            Ed.WriteMessage(vbCrLf & LtColl.Item(i).ToString)
        Next i
    End Sub
    '
    ' Return a LineType ObjectId Of LtName
    ' LtName = L ou LayerByLayer , C Or CurrentlayerByLayer, B ou BlockByBlock
    ' Else retruen Null
    Public Shared Function SetLineTypeName(ByVal LtName As String) As ObjectId
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor
        Dim GetByLayerOrByBlock As Boolean

        Ed = Application.DocumentManager.MdiActiveDocument.Editor
        ' Starts as Null, so an empty name or a failed lookup and load returns Null to the caller.
        SetLineTypeName = ObjectId.Null
        Select Case LtName
            ' Because of Option Compare Text, "l" or "bylayer" also match; "C" maps to ByLayer as
            ' well. LtName is overwritten with a non-empty value so the empty-name error below is
            ' skipped.
            Case "L", "C", "BYLAYER", "_BYLAYER", "DUCALQUE", "_DUCALQUE"
                LtName = "DUCALQUE"
                GetByLayerOrByBlock = True
                SetLineTypeName = AcDb.ByLayerLinetype
            ' ByBlock aliases return the database's ByBlock linetype id without any table lookup.
            Case "B", "B", "BYBLOCK", "_BYBLOCK", "DUBLOC", "_DUBLOC"
                LtName = "DUBLOC"
                GetByLayerOrByBlock = True
                SetLineTypeName = AcDb.ByBlockLinetype
            Case Else
                GetByLayerOrByBlock = False
        End Select
        'si nom <> ""
        If Not LtName = "" Then
            ' Only real linetype names are searched: first in the drawing's table without changing
            ' CELTYPE, then loaded from a .lin file found by searching the support folders.
            If Not GetByLayerOrByBlock Then
                ' recherche du type de ligne
                SetLineTypeName = ExistLineType(LtName, False)
                If Not SetLineTypeName.IsValid Then
                    SetLineTypeName = LoadLineType(LtName, "")
                    '
                    If Not SetLineTypeName.IsValid Then
                        Ed.WriteMessage("Type de ligne : <" & LtName & "> Non Trouvé")
                    End If
                End If
            End If
        Else
            ' Reached only for an empty name, since the alias branches always set LtName to a
            ' non-empty value.
            Ed.WriteMessage("*Error LtName*")
        End If
    End Function
    '
    'Chargement du type de ligne trouvé si ce dernier non trouvè dans Layout
    Public Shared Function LoadLineType(ByVal LineTypeName As String, Optional ByVal LineTypeFile As String = "") As ObjectId
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim LtFound As Boolean
        Dim LtypId As ObjectId = ObjectId.Null
        Dim TransMgr As TransactionManager
        Dim AcTrans As Transaction
        Dim LtTable As LinetypeTable
        ''
        Dim strSearchFile As String = CsFileFolder.GetRacineSupportFolderPath
        Try
            '
            'recherche du fichier lin si non renseigné
            If LineTypeFile = "" Then
                'recherche du contenu
                Dim LineColl As LineTypeColl = GetLineTypeFile()
                ' The collection holds every "*NAME" header from every .lin file in the AutoCAD
                ' support path; a match supplies the path of the file that defined the name.
                If LineColl.Count > 0 Then
                    Dim LineItem As LineTypeItem = Nothing
                    LineItem = LineColl.Key(LineTypeName)
                    If LineItem IsNot Nothing Then
                        LineTypeFile = LineItem.FileName
                        LtFound = True
                    End If
                End If
            Else
                ' Checked without regard to case, so "Std" becomes "Std.lin" while "Std.LIN" is
                ' left as is.
                If Not LineTypeFile.EndsWith(".lin", StringComparison.OrdinalIgnoreCase) Then
                    LineTypeFile = LineTypeFile & ".lin"
                End If

                ' Search order is the root support folder, then the application path; if neither
                ' holds the file, LtFound stays False.
                If File.Exists(Path.Combine(strSearchFile, LineTypeFile)) Then
                    LineTypeFile = Path.Combine(strSearchFile, LineTypeFile)
                    LtFound = True
                Else
                    If File.Exists(Path.Combine(CsFileFolder.GetAppPath, LineTypeFile)) Then
                        LineTypeFile = Path.Combine(CsFileFolder.GetAppPath, LineTypeFile)
                        LtFound = True
                    End If
                End If
            End If

            If LtFound Then
                TransMgr = AcDb.TransactionManager
                AcTrans = TransMgr.StartTransaction

                Using AcTrans
                    Try
                        ' Any AutoCAD exception here aborts the transaction and leaves the result
                        ' at its default Null.
                        AcDb.LoadLineTypeFile(LineTypeName, LineTypeFile)
                        LtTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                        ' The table is read after the load to get the id of the record the load
                        ' created.
                        If LtTable.Has(LineTypeName) Then
                            LoadLineType = LtTable.Item(LineTypeName)
                        End If
                        AcTrans.Commit()
                    Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                        AcTrans.Abort()
                    End Try
                End Using
            Else
                ' When no file was given and no support file defines the name, LineTypeFile is
                ' still empty, so the message and dialog show a blank file name.
                Ed.WriteMessage(vbCrLf & "*Error* Fichier : " & LineTypeFile)

                MessageBox.Show("Le fichier " & LineTypeFile & " n'existe pas !." & vbNewLine &
                                  "Veuillez contrôler les dossiers support SELREVEL !.", "Fichier Type de ligne ",
                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch Aex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught; file-system exceptions from the search
            ' reach the caller.
            LoadLineType = ObjectId.Null
        End Try
    End Function
    '
    'Verifie la présence du type de ligne dans Layout
    Public Shared Function ExistLineType(ByVal LineTypeName As String) As Boolean
        ' Read-only existence test by name; an AutoCAD error is reported as False.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction()
        Using AcTrans
            Try
                Dim LtTable As LinetypeTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                ExistLineType = LtTable.Has(LineTypeName)
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                ExistLineType = False
            End Try
        End Using
    End Function
    '
    'Verifie la présence du type de ligne dans Layout et retourne l'objectID
    Public Shared Function ExistLineType(ByVal LineTypeName As String, ByVal SetCurrentLineType As Boolean) As ObjectId
        ' Returns the record id by name, or Null when absent; with SetCurrentLineType it also
        ' makes that record current (CELTYPE). The table is opened with openErased set to True.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction()
        Using AcTrans
            Try
                Dim LtTable As LinetypeTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead, True)
                If LtTable.Has(LineTypeName) Then
                    ExistLineType = LtTable.Item(LineTypeName)
                    If SetCurrentLineType Then AcDb.Celtype = ExistLineType
                End If
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                ExistLineType = ObjectId.Null
            End Try
        End Using
    End Function
    '
    'Renvoie objectId du type de ligne si présent
    Public Shared Function SetCurLineTypeId(ByVal LineTypeId As ObjectId) As ObjectId
        ' Makes the given id current only if it is a record of the linetype table; otherwise
        ' CELTYPE is unchanged and Null is returned.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction

        Using AcTrans
            Try
                Dim LtTable As LinetypeTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                If LtTable.Has(LineTypeId) Then
                    AcDb.Celtype = LineTypeId
                    SetCurLineTypeId = LineTypeId
                End If
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                SetCurLineTypeId = ObjectId.Null
            End Try
        End Using
    End Function
    '
    'Renvoie objectId du type de ligne si présent avec echelle
    Public Shared Function SetCurLineTypeId(ByVal LineTypeId As ObjectId,
                                            ByVal LtScale As Double) As ObjectId
        ' Same as the single-argument overload, but also sets CELTSCALE; both change only when the
        ' id is in the table.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction

        Using AcTrans
            Try
                Dim LtTable As LinetypeTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                If LtTable.Has(LineTypeId) Then
                    AcDb.Celtype = LineTypeId
                    AcDb.Celtscale = LtScale
                    SetCurLineTypeId = LineTypeId
                End If
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                SetCurLineTypeId = ObjectId.Null
            End Try
        End Using
    End Function
    '
    'Renvoie objectId du type de ligne si présent
    Public Shared Function SetCurLineTypeName(ByVal LineTypeName As String) As ObjectId
        ' Looks up the name, makes it current and returns its id; an absent name leaves CELTYPE
        ' unchanged and returns Null.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction

        Using AcTrans
            Try
                Dim LtTable As LinetypeTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                If LtTable.Has(LineTypeName) Then
                    SetCurLineTypeName = LtTable.Item(LineTypeName)
                    AcDb.Celtype = SetCurLineTypeName
                End If
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                SetCurLineTypeName = ObjectId.Null
            End Try
        End Using
    End Function
    '
    'Renvoie objectId du type de ligne si présent
    Public Shared Function SetCurLineTypeName(ByVal LineTypeName As String,
                                              ByVal LtScale As Double) As ObjectId
        ' Name-based variant that also sets CELTSCALE, only when the name is found.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction

        Using AcTrans
            Try
                Dim LtTable As LinetypeTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                If LtTable.Has(LineTypeName) Then
                    SetCurLineTypeName = LtTable.Item(LineTypeName)
                    AcDb.Celtype = SetCurLineTypeName
                    AcDb.Celtscale = LtScale
                End If
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                SetCurLineTypeName = ObjectId.Null
            End Try
        End Using
    End Function
    '
    'Lecture du type de ligne et renvoie de l'objectid
    Public Shared Function GetLineType(ByVal LineTypeName As String) As ObjectId
        ' A found name returns from inside the Using, so the read-only transaction is disposed
        ' without Commit; an absent name commits and falls through to return the default Null.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction()

        Using AcTrans
            Try
                Dim LtTable As LinetypeTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                If LtTable.Has(LineTypeName) Then Return LtTable.Item(LineTypeName)
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
                Return ObjectId.Null
            End Try
        End Using
    End Function
    '
    'lecture du type de ligne et recup du nom
    Public Shared Function GetLineTypeName(ByVal LineTypeId As ObjectId) As String
        ' Empty string is the result for an invalid or erased id, or when reading the record
        ' fails.
        GetLineTypeName = String.Empty
        Using AcTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                If LineTypeId.IsValid And LineTypeId.IsErased = False Then
                    Dim LtTableRec As LinetypeTableRecord = AcTrans.GetObject(LineTypeId, OpenMode.ForRead)
                    GetLineTypeName = LtTableRec.Name
                End If
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
            End Try
        End Using
    End Function
    '
    'renvoie un arraylist de classe AcLstlinetype
    Public Shared Function GetLstLineType() As ArrayList
        ' Builds one AcLstLineType entry per linetype record, pairing its name with a 66x11
        ' preview drawn black on white.
        Dim AcDb As Database
        Dim Ed As Editor
        Dim LtColl As New ArrayList
        Dim AcLtItem As AcLstLineType
        Dim TransMgr As TransactionManager
        Dim AcTrans As Transaction
        Dim SymTable As SymbolTable
        'Obtenir Collection
        AcDb = HostApplicationServices.WorkingDatabase
        Ed = Application.DocumentManager.MdiActiveDocument.Editor
        TransMgr = AcDb.TransactionManager
        AcTrans = TransMgr.StartTransaction()

        Using AcTrans
            Try
                'Obtenir la table des types de ligne
                SymTable = AcTrans.GetObject(AcDb.LinetypeTableId, OpenMode.ForRead)
                'Lecture de la table
                If Not SymTable Is Nothing Then
                    For Each LtId As ObjectId In SymTable
                        AcTrans.GetObject(LtId, OpenMode.ForRead)
                        Dim LtTableRecord As LinetypeTableRecord
                        LtTableRecord = AcTrans.GetObject(LtId, OpenMode.ForRead)
                        If Not LtTableRecord Is Nothing Then
                            Ed.WriteMessage(vbCrLf & "LineType Name : " & LtTableRecord.Name)
                            AcLtItem.Name = LtTableRecord.Name
                            ' White and Black come from the imported System.Drawing.Color members.
                            AcLtItem.Image = GetLtBitmap(LtTableRecord, White, Black)
                            LtColl.Add(AcLtItem)
                        End If
                    Next LtId
                End If
                AcTrans.Commit()
                GetLstLineType = LtColl
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
                ' On an AutoCAD error the entries gathered so far are still returned.
                GetLstLineType = LtColl
            End Try
        End Using
    End Function
    '
    Public Shared Function GetLtBitmap(ByVal Ltr As LinetypeTableRecord,
                                      ByVal BackColor As Color,
                                      ByVal DascheColor As Color) As Bitmap
        ' 66x11 preview; the pattern is drawn on row 5, the middle of rows 0 to 10.
        Dim LtBmp As New Bitmap(66, 11)
        Dim x, y As Integer
        Dim il As Integer
        Dim endPos As Integer, BeginPos As Integer
        Dim dPattLen As Double
        Dim iDashLen As Integer
        Dim dCurDash As Double

        ' Fills every pixel with the background before anything is drawn.
        For x = 0 To LtBmp.Width - 1
            For y = 0 To LtBmp.Height - 1
                LtBmp.SetPixel(x, y, BackColor)
            Next y
        Next x

        'dessin du trait continu

        If Ltr.NumDashes = 0 Or Ltr.PatternLength = 0 Then
            ' No dashes or a zero pattern length is drawn as a solid line across the full width.
            For x = 0 To LtBmp.Width - 1
                LtBmp.SetPixel(x, 5, DascheColor)
            Next x
            Return LtBmp
        End If

        ' calcul du coefficient
        Dim TCount As Integer = 0
        'Calcules des Tract
        For il = 0 To Ltr.NumDashes - 1
            If Ltr.DashLengthAt(il) = 0 Then TCount += 1
        Next il

        'dessin du type de ligne
        BeginPos = 0    'debut du tract
        endPos = 0      'fin du tract

        ' Picks a pixels-per-unit factor: a pattern length that is an exact multiple of 0.125 uses
        ' the larger factor. For example, 0.5 gives remainder 0, so the factor is 29.333.
        If System.Math.IEEERemainder(Ltr.PatternLength, 0.125) = 0 Then
            dPattLen = 29.333333333333332
        Else
            dPattLen = 1.1548556430446195
        End If

        ' dessin du motif

        il = 0
        ' Walks the dash list repeatedly, wrapping the index back to 0, until an element's end
        ' reaches the last column (65). Each element moves at least one pixel and is clamped, so
        ' the loop always ends.
        Do

            ' Positive values are drawn segments, zero is a dot and negative values are gaps.
            dCurDash = Ltr.DashLengthAt(il)

            'dCurDash>0 ---> segment
            'dCurDash=0 ----> point
            'dCurDash<0 -----> esapce

            'si segment
            If dCurDash > 0 Then
                ' Assigning a Double to an Integer rounds to the nearest value. With factor 29.333
                ' and a dash of 0.25, 7.33 becomes 7, so columns BeginPos to BeginPos+7 (8 pixels)
                ' are drawn; a result of 0 still advances one pixel.
                iDashLen = dPattLen * dCurDash
                '
                endPos = IIf(iDashLen = 0, BeginPos + 1, BeginPos + iDashLen)
                '
                If endPos >= LtBmp.Width Then endPos = LtBmp.Width - 1
                '
                For x = BeginPos To endPos
                    LtBmp.SetPixel(x, 5, DascheColor)
                Next x
            End If

            'si espace
            If dCurDash < 0 Then
                ' A gap moves the end position by its scaled length without drawing.
                iDashLen = dPattLen * Math.Abs(dCurDash)
                '
                endPos = IIf(iDashLen = 0, BeginPos + 1, BeginPos + iDashLen)
                '
                If endPos >= LtBmp.Width Then endPos = LtBmp.Width - 1
            End If

            'si point
            If dCurDash = 0 Then
                ' A dot draws two pixels, BeginPos and the next one, clamped to the edge.
                endPos = BeginPos + 1
                If endPos >= LtBmp.Width Then endPos = LtBmp.Width - 1
                '
                For x = BeginPos To endPos
                    LtBmp.SetPixel(x, 5, DascheColor)
                Next x
            End If
            ' The next element starts at the column where this one ended, so neighbouring elements
            ' share a column.
            BeginPos = endPos
            il += 1
            ' controle du depassement
            If il = Ltr.NumDashes Then il = 0
        Loop While endPos <> LtBmp.Width - 1


        Return LtBmp

    End Function
    '
    Public Shared Sub SetEntLineTypeId(ByVal ObjId As ObjectId, ByVal LineTypeId As ObjectId)
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction
        Using AcTrans
            Try
                ' The entity is opened for write and openErased is False; an AutoCAD exception
                ' aborts, so the entity keeps its linetype.
                Dim AcEnt As Entity = AcTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                AcEnt.LinetypeId = LineTypeId
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
            End Try
        End Using

    End Sub
    '
    '
    Public Shared Sub SetEntLineTypeId(ByVal ObjIds As ObjectIdCollection, ByVal LineTypeId As ObjectId)
        ' All or nothing: one failing id aborts the single transaction, so none of the entities is
        ' changed.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction

        Using AcTrans
            Try
                For Each o As ObjectId In ObjIds
                    Dim AcEnt As Entity = AcTrans.GetObject(o, OpenMode.ForWrite, False)
                    AcEnt.LinetypeId = LineTypeId
                Next
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
            End Try
        End Using
    End Sub
    '
    '
    Public Shared Sub SetEntLineTypeId(ByVal LineTypeId As ObjectId)
        ' Gives every entity in model space the given linetype in one transaction; a single
        ' failure aborts and leaves model space unchanged.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction

        Using AcTrans
            Try
                Dim BlockTable As BlockTable = AcTrans.GetObject(AcDb.BlockTableId, OpenMode.ForWrite)
                Dim ModelSpace As BlockTableRecord = AcTrans.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                For Each AcObjId As ObjectId In ModelSpace
                    Dim AcEnt As Entity = AcTrans.GetObject(AcObjId, OpenMode.ForWrite, False)
                    AcEnt.LinetypeId = LineTypeId
                Next
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
            End Try
        End Using
    End Sub
    '
    '
    Public Shared Sub SetEntLTypeIdToLTypeId(ByVal ObjIdSource As ObjectId, ByVal ObjIdCible As ObjectId)
        ' Copies the linetype id of the source entity onto the target entity.
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim TransMgr As TransactionManager = AcDb.TransactionManager
        Dim AcTrans As Transaction = TransMgr.StartTransaction
        Using AcTrans
            Try
                Dim AcEntCible As Entity = AcTrans.GetObject(ObjIdCible, OpenMode.ForWrite, False)
                Dim AcEntSource As Entity = AcTrans.GetObject(ObjIdSource, OpenMode.ForRead, False)
                ' The source entity is only read.
                AcEntCible.LinetypeId = AcEntSource.LinetypeId
                AcTrans.Commit()
            Catch Aex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
            End Try
        End Using
    End Sub
    '
    ' Get Lines Types from AutoCad Support Folder
    Public Shared Function GetLineTypeFile() As LineTypeColl
        ' Splits the AutoCAD support path on ";" and collects linetype headers from every *.lin
        ' file of each existing folder. Empty or missing entries fail Directory.Exists and are
        ' skipped.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim LineTypeColl As New LineTypeColl
        Dim strFolderSupport As String
        Dim arrlinFolderSupport As String()
        Dim SelectedChar As Char() = (";").ToCharArray()
        ' Folders AutoCad Support folders
        strFolderSupport = CsAcApplication.GetAcadSupportPath()
        arrlinFolderSupport = strFolderSupport.Split(SelectedChar)
        Try
            'recherche dans tous les dossier support
            If Not arrlinFolderSupport.Length = 0 Then
                For itr As Integer = 0 To arrlinFolderSupport.Length - 1
                    If Not Directory.Exists(arrlinFolderSupport(itr)) Then Continue For
                    Dim ListeLineTypeFiles As String() = Directory.GetFiles(arrlinFolderSupport(itr), "*.lin")
                    If Not ListeLineTypeFiles.Length = 0 Then
                        For Each StrFilelin As String In ListeLineTypeFiles
                            GetFileLinesTypes(LineTypeColl, StrFilelin)
                        Next
                    End If
                Next
            End If
        Catch Aex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD exceptions are caught; I/O errors from Directory.GetFiles or file
            ' reading reach the caller.
            Ed.WriteMessage("*Error GetLineTypeFile*")
        End Try

        Return LineTypeColl

    End Function
    '
    '
    Public Shared Function GetFileLinesTypes(ByRef LtColl As LineTypeColl, ByVal FileName As String) As LineTypeColl
        ' The reader is created before the Try, so a failure to open the file is not covered by
        ' the Finally and reaches the caller.
        Dim SR As StreamReader = New StreamReader(FileName)
        Dim Line As String
        Dim SelectedChar As Char() = (",").ToCharArray()
        Dim Tabine As String()
        Dim LineTypeItem As LineTypeItem

        Try
            ' LtColl is ByRef, so a Nothing argument is replaced and the caller receives the new
            ' collection.
            If LtColl Is Nothing Then LtColl = New LineTypeColl
            Do
                Line = SR.ReadLine()
                If Line IsNot Nothing Then
                    ' Only header lines starting with "*" are kept; pattern lines such as
                    ' "A,.5,-.25" are skipped.
                    If Line.StartsWith("*") Then
                        LineTypeItem = New LineTypeItem
                        ' For "*DASHED,Dashed __ __", LtName is "DASHED" and Definition is "Dashed
                        ' __ __"; a description that contains commas keeps only its text up to the
                        ' first comma.
                        Tabine = Line.Split(SelectedChar)
                        LineTypeItem.FileName = FileName
                        LineTypeItem.LtName = Tabine(0).Substring(1)
                        LineTypeItem.Definition = If(Tabine.Length > 1, Tabine(1), String.Empty)
                        LtColl.add(LineTypeItem)
                    End If
                End If
            Loop Until Line Is Nothing

        Catch Aex As Autodesk.AutoCAD.Runtime.Exception
        Finally
            SR.Close()
        End Try
        Return LtColl
    End Function
    '
#Region " Gestion de l'echelle des types de ligne "
    Public Shared Function GetEchelleGlobale() As Double
        ' Global linetype scale (LTSCALE) of the working drawing.
        Return HostApplicationServices.WorkingDatabase.Ltscale
    End Function
    '
    Public Shared Sub SetEchelleGlobale(ByVal EchLtp As Double)
        Try
            ' A value the database rejects with an AutoCAD exception is ignored, leaving LTSCALE
            ' unchanged.
            HostApplicationServices.WorkingDatabase.Ltscale = EchLtp
        Catch Aex As Autodesk.AutoCAD.Runtime.Exception
            'on ne fait rien
        End Try
    End Sub
    '
    Public Shared Sub ScaleLtGlobaleScale(ByVal ScaleFactor As Double)
        Try
            Dim AcDb As Database = HostApplicationServices.WorkingDatabase
            Dim LtpScale As Double = AcDb.Ltscale
            ' Scales relative to the current value: LTSCALE 2 with factor 0.5 gives 1.
            AcDb.Ltscale = LtpScale * ScaleFactor
        Catch Aex As Autodesk.AutoCAD.Runtime.Exception
            'on ne fait rien
        End Try
    End Sub
#End Region
End Class
