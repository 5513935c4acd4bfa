' Reads, looks up, activates, rescales and restyles the dimension styles of the working drawing,
' and exposes two AutoCAD commands: one prints every style name, the other recolors all styles and
' redraws. Each helper starts its own transaction on the working database, walks the DimStyleTable
' record by record and either collects, matches or edits the records. Name matching with = is
' case-insensitive because of Option Compare Text. Runtime exceptions are caught, and the caller
' gets a default result (empty list, ObjectId.Null, Nothing, False) or a short message. Writers
' commit once after the whole loop, so a failure midway leaves every style unchanged.
Option Compare Text

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors

Public Class CsDimStyle


#Region "Cmd"

    '' Cmd Global Show DimStyles
    <Autodesk.AutoCAD.Runtime.CommandMethodAttribute("SSDIMSTYLE")>
    Public Sub CmdDimStyle()
        ' Messages go to the command line of the active document, each name on a new line.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' An error inside GetLstDimStyle yields an empty or partial list, so this loop may print
        ' nothing.
        Dim LstDimSt As ArrayList = GetLstDimStyle()
        Dim I As Integer
        For I = 0 To LstDimSt.Count - 1
            Ed.WriteMessage(vbCrLf & LstDimSt(I).ToString)
        Next
    End Sub

    ' Set Dimstyle 2 Color
    <Autodesk.AutoCAD.Runtime.CommandMethodAttribute("SSDIMSTYLESETCOLOR")>
    Public Sub CmdSetColorDimStyle()
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' True makes ModDimColor print one line per style. Regen follows so that existing
        ' dimensions redraw with the new style colors.
        ModDimColor(True)
        Ed.Regen()
    End Sub

#End Region

#Region "Private Shared"
    ''' <summary>
    ''' Collects style names in table order. If a Runtime exception escapes the loop, Using disposes
    ''' the uncommitted transaction and the names gathered so far are still returned.
    ''' </summary>
    Public Shared Function GetLstDimStyle() As ArrayList
        Dim LstDimSt As New ArrayList
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Try
            Using Trans
                Dim DimStyleTable As DimStyleTable = Trans.GetObject(Db.DimStyleTableId, OpenMode.ForRead)
                For Each DimStyleTableId As ObjectId In DimStyleTable
                    Dim DimStyleTableRecord As DimStyleTableRecord = Trans.GetObject(DimStyleTableId, OpenMode.ForRead, False)
                    LstDimSt.Add(DimStyleTableRecord.Name)
                Next
                Trans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception

        End Try
        Return LstDimSt
    End Function
    ''' <summary>
    ''' Scans every record without stopping early and keeps the id whose name equals StyleName,
    ''' ignoring case. Example: "standard" matches a style named "Standard". Returns ObjectId.Null
    ''' when nothing matches or a Runtime exception occurs.
    ''' </summary>
    Public Shared Function GetDimStyle(ByVal StyleName As String) As ObjectId
        Dim Id As ObjectId = ObjectId.Null
        Dim LstDimSt As New ArrayList
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Try
            Dim DimStyleTable As DimStyleTable = Trans.GetObject(Db.DimStyleTableId, OpenMode.ForRead)
            For Each DimStyleTableId As ObjectId In DimStyleTable
                Dim DimStyleTableRecord As DimStyleTableRecord = Trans.GetObject(DimStyleTableId, OpenMode.ForRead, False)
                If DimStyleTableRecord.Name = StyleName Then
                    Id = DimStyleTableRecord.ObjectId
                End If
            Next
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Abort discards the read and the Finally block then disposes the transaction on both
            ' paths.
            Trans.Abort()
        Finally
            If Trans IsNot Nothing Then
                Trans.Dispose()
            End If
        End Try
        Return Id
    End Function
    ''' <summary>
    ''' Same scan as GetDimStyle, but returns the matching record object itself, or Nothing when no
    ''' name matches.
    ''' </summary>
    Public Shared Function GetDimStyleTable(ByVal StyleName As String) As DimStyleTableRecord
        Dim DimStyleTableRec As DimStyleTableRecord = Nothing
        Dim LstDimSt As New ArrayList
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Try
            Dim DimStyleTable As DimStyleTable = Trans.GetObject(Db.DimStyleTableId, OpenMode.ForRead)
            For Each DimStyleTableId As ObjectId In DimStyleTable
                Dim DimStyleTableRecord As DimStyleTableRecord = Trans.GetObject(DimStyleTableId, OpenMode.ForRead, False)
                If DimStyleTableRecord.Name = StyleName Then
                    DimStyleTableRec = DimStyleTableRecord
                End If
            Next
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()
        Finally
            If Trans IsNot Nothing Then
                Trans.Dispose()
            End If
        End Try
        Return DimStyleTableRec
    End Function
    ''' <summary>
    ''' Makes a style current in two steps: SetDimstyleData copies the record's settings into the
    ''' database's current dimension variables, and Dimstyle points the database at the style.
    ''' Returns True only when the style was found and the transaction committed.
    ''' </summary>
    Public Shared Function SetCurDimStyle(ByVal StyleName As String) As Boolean
        Dim R As Boolean
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Try
            Dim Id As ObjectId = GetDimStyle(StyleName)
            ' ObjectId.Null is not valid, so an unknown name returns False without opening a
            ' second transaction.
            If (Id.IsValid = True And Id.IsErased = False) Then
                Using Trans As Transaction = Db.TransactionManager.StartTransaction
                    Db.SetDimstyleData(CType(Trans.GetObject(Id, OpenMode.ForRead), DimStyleTableRecord))
                    Db.Dimstyle = Id
                    Trans.Commit()
                End Using
                R = True
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("Error SetCurDimStyle")
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Unlike GetDimStyle, ArrayList.Contains compares with Equals, which is case-sensitive under
    ''' any Option Compare. Example: "standard" returns False for a style named "Standard". An empty
    ''' list also gives False.
    ''' </summary>
    Public Shared Function ExistDimStyle(ByVal StyleName As String) As Boolean
        Dim R As Boolean

        Dim LstDimSt As ArrayList = GetLstDimStyle()
        If LstDimSt.Count > 0 Then
            R = LstDimSt.Contains(StyleName)
        End If
        Return R
    End Function
    ''' <summary>
    ''' Turns an id into a display string using the caller's open transaction. Block, text style and
    ''' linetype records give their names. Any other object gives its runtime class name. Invalid or
    ''' erased ids give an empty string.
    ''' </summary>
    Public Shared Function GetDbObject(ByVal Trans As Transaction, ByVal ObjId As ObjectId) As String
        If ObjId.IsValid = True And ObjId.IsErased = False And ObjId.IsEffectivelyErased = False Then
            Dim DbObj As DBObject = Trans.GetObject(ObjId, OpenMode.ForRead)
            Dim ClassType As String = DbObj.GetRXClass.Name
            ' The class names are compared case-insensitively under Option Compare Text.
            Select Case ClassType
                Case "AcDbBlockTableRecord"
                    Dim BlockTableRecord As BlockTableRecord = DbObj
                    Return BlockTableRecord.Name
                Case "AcDbTextStyleTableRecord"
                    Dim TextStyleTableRecord As TextStyleTableRecord = DbObj
                    Return TextStyleTableRecord.Name
                Case "AcDbLinetypeTableRecord"
                    Dim LinetypeTableRecord As LinetypeTableRecord = DbObj
                    Return LinetypeTableRecord.Name
                Case Else
                    Return DbObj.GetRXClass.Name
            End Select
        Else
            Return String.Empty
        End If
    End Function
    ''' <summary>
    ''' Rescales every style by ScaleFactor, printing each name as it goes. ScaleFactor must be
    ''' nonzero because Dimlfac is divided by it.
    ''' </summary>
    Public Shared Sub ScaleDimStyles(ByVal ScaleFactor As Double)
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Try
            Using Trans
                Dim DimStyleTable As DimStyleTable = Trans.GetObject(Db.DimStyleTableId, OpenMode.ForWrite)
                For Each DimStyleTableId As ObjectId In DimStyleTable
                    Dim DimStyleTableRecord As DimStyleTableRecord = Trans.GetObject(DimStyleTableId, OpenMode.ForWrite)
                    Ed.WriteMessage(vbCrLf & DimStyleTableRecord.Name)
                    ' Flushes the message so progress shows while the loop is still running.
                    Ed.UpdateScreen()
                    With DimStyleTableRecord
                        ' A Dimscale of exactly 1 means sizes are stored unscaled, so the sizes
                        ' themselves are multiplied. Example with factor 2: Dimtxt 2.5 becomes 5.
                        ' Otherwise the overall Dimscale takes the factor. Example: Dimscale 10
                        ' becomes 20 and Dimlfac 1 becomes 0.5, so a length that doubled still
                        ' displays its old value.
                        If .Dimscale = 1 Then
                            .Dimasz = .Dimasz * ScaleFactor
                            .Dimcen = .Dimcen * ScaleFactor
                            .Dimexo = .Dimexo * ScaleFactor
                            .Dimgap = .Dimgap * ScaleFactor
                            .Dimdli = .Dimdli * ScaleFactor
                            .Dimtxt = .Dimtxt * ScaleFactor
                            .Dimfxlen = .Dimfxlen * ScaleFactor
                            .Dimdle = .Dimdle * ScaleFactor
                            .Dimexe = .Dimexe * ScaleFactor
                        Else
                            .Dimscale = .Dimscale * ScaleFactor
                            .Dimlfac = .Dimlfac / ScaleFactor
                        End If
                    End With
                Next
                Trans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("Error ScaleDimStyles")
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites every style with one fixed set of values, printing each name. It ends with
    ''' Dimscale and Dimlfac at 1, which undoes any earlier ScaleDimStyles change. Its color
    ''' assignments match ModDimColor.
    ''' </summary>
    Public Shared Sub SetDimStyle()
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Try
            Using Trans
                ' Reading the table is enough here, because the records are opened for write one
                ' by one and no record is added.
                Dim DimStyleTable As DimStyleTable = Trans.GetObject(Db.DimStyleTableId, OpenMode.ForRead)
                For Each DimStyleTableId As ObjectId In DimStyleTable
                    Dim DimStyleTableRecord As DimStyleTableRecord = Trans.GetObject(DimStyleTableId, OpenMode.ForWrite)

                    ' Index 256 with the ByLayer method makes the colored parts follow the
                    ' dimension's layer.
                    Dim ColArrowFill As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256)
                    Dim ColBackFill As Color = Color.FromColorIndex(ColorMethod.ByBlock, 0)

                    Ed.WriteMessage(vbCrLf & DimStyleTableRecord.Name)
                    Ed.UpdateScreen()
                    With DimStyleTableRecord
                        .Dimtmove = 2
                        .Dimatfit = 3
                        .Dimtoh = False
                        .Dimtih = False
                        .Dimtfill = 0
                        ''-- Rounding Behavior
                        .Dimrnd = 0.5
                        .Dimaltrnd = 0
                        ''-- Alternate Units
                        .Dimalt = False
                        ''-- Colors & Patterns
                        .Dimtfillclr = ColArrowFill
                        .Dimclrd = ColArrowFill
                        .Dimclre = ColArrowFill
                        .Dimclrt = ColArrowFill
                        ''-- Arrowheads
                        .Dimtm = 0
                        .Dimtp = 0
                        .Dimasz = 20
                        ''-- Symbole central
                        .Dimcen = 0
                        .Dimexo = 5
                        .Dimgap = 10
                        ''Tolerance
                        .Dimtol = False
                        .Dimtfac = 1
                        ''lineweight
                        .Dimlwe = LineWeight.ByBlock
                        .Dimlwd = LineWeight.ByBlock
                        .Dimdli = 10
                        .Dimlfac = 1
                        .Dimscale = 1
                        .Dimaltf = 1
                        .Dimsah = False
                        .Dimfrac = 0
                        .Dimaunit = 0
                        ' The jog angle is stored in radians, so 45 degrees is converted first.
                        .Dimjogang = MelviBex.CsAcFunctions.DegToRad(45)
                        ''Texte
                        .Dimtxt = 35
                        .DimfxlenOn = False
                        .Dimtofl = False
                        ''Limites
                        .Dimlim = False
                        .Dimfxlen = 1
                        .Dimsd1 = False
                        .Dimsd2 = False
                        .Dimsoxd = False
                        .Dimse1 = False
                        .Dimse2 = False
                        ''Texte & Fleche
                        .Dimtolj = 1
                        .Dimjust = 0
                        .Dimtad = 0
                        .Dimdle = 5
                        .Dimexe = 5
                        ''Unit
                        .Dimdec = 1
                        .Dimaltd = 2
                        .Dimadec = 0
                        .Dimtdec = 1
                        .Dimalttd = 2
                        .Dimapost = ""
                        .Dimpost = ""
                        .Dimazin = 0
                        .Dimtzin = 8
                        .Dimzin = 12
                        .Dimarcsym = 0
                        ' Sets a period as the decimal separator character.
                        .Dimdsep = "."c
                        .Dimtix = False
                        .Dimaltu = 2
                        .Dimlunit = 2
                        .Dimaltz = 8
                        .Dimalttz = 8
                    End With
                Next
                ' A single commit after the loop applies all styles together. An exception before
                ' this line leaves every style unchanged.
                Trans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("Error SetDimStyle")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the text fill, dimension line, extension line and text colors of every style to
    ''' ByLayer. ShowMessage only controls the per-style progress line.
    ''' </summary>
    Public Shared Sub ModDimColor(ByVal ShowMessage As Boolean)
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Try
            Using Trans
                Dim DimStyleTable As DimStyleTable = Trans.GetObject(Db.DimStyleTableId, OpenMode.ForWrite)
                For Each DimStyleTableId As ObjectId In DimStyleTable
                    Dim DimStyleTableRecord As DimStyleTableRecord = Trans.GetObject(DimStyleTableId, OpenMode.ForWrite)
                    Dim ColArrowFill As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256)
                    Dim ColBackFill As Color = Color.FromColorIndex(ColorMethod.ByBlock, 0)
                    If ShowMessage = True Then Ed.WriteMessage(vbCrLf & DimStyleTableRecord.Name & ": Couleur modifiée...")
                    With DimStyleTableRecord
                        ''-- Colors & Patterns
                        .Dimtfillclr = ColArrowFill
                        .Dimclrd = ColArrowFill
                        .Dimclre = ColArrowFill
                        .Dimclrt = ColArrowFill
                    End With
                Next
                Trans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("Error SetDimColor")
        End Try
    End Sub

    ''' <summary>
    ''' Recolors only the styles whose ids are passed, using the same four colors. Each id must open
    ''' as a DimStyleTableRecord. A Nothing or empty collection skips the loop and commits an empty
    ''' transaction.
    ''' </summary>
    Public Shared Sub ModDimColor(ByVal ObjIds As ObjectIdCollection)
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Dim DimStId As ObjectId

        Try
            If Not IsNothing(ObjIds) AndAlso ObjIds.Count > 0 Then
                For Each Id As ObjectId In ObjIds
                    DimStId = Id
                    Dim DimStyleTableRecord As DimStyleTableRecord = Trans.GetObject(DimStId, OpenMode.ForWrite)
                    Dim ColArrowFill As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256)
                    Dim ColBackFill As Color = Color.FromColorIndex(ColorMethod.ByBlock, 0)
                    With DimStyleTableRecord
                        ''-- Colors & Patterns
                        .Dimtfillclr = ColArrowFill
                        .Dimclrd = ColArrowFill
                        .Dimclre = ColArrowFill
                        .Dimclrt = ColArrowFill
                    End With
                Next
            End If
            ' The commit runs even when no ids were given, so the transaction always ends normally
            ' on the success path.
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("Error SetDimColor")
        Finally
            ' Disposing without a prior commit, such as after a caught exception, discards any
            ' edits already made.
            If Trans IsNot Nothing Then Trans.Dispose()
        End Try
    End Sub
#End Region

End Class
