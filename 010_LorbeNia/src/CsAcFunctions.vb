' Provides helpers that work on the working database: formatting a number as hexadecimal text,
' reading the factor from millimeters to the drawing's insertion units, scaling every model space
' entity, and telling whether model space is current with TILEMODE on. SetScaleFactor and
' IsModelSpace each open, commit or abort, and dispose their own transaction.
Option Compare Text
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports System.Windows.Forms
Public Class CsAcFunctions
    Inherits MelviBex.CsAcFunctions
    ''' <summary>
    ''' Uses .NET hexadecimal formatting with no prefix or padding, e.g. 255 gives "FF"; a negative
    ''' value gives its 64-bit two's complement, so -1 gives sixteen F characters.
    ''' </summary>
    Public Shared Function Decimal2Hex(Dec As Long) As String
        Return Dec.ToString("X")
    End Function
    Public Shared Function GetScaleFactor() As Double
        ' Define variable and object.

        Dim ScaleFactor As Double = 1
        Dim DrawingUnit As UnitsValue
        Dim DbUnit As Database

        ' Return default 1.0 when drawing units are unspecified.

        Try
            ' Get the drawing units.
            DbUnit = HostApplicationServices.WorkingDatabase
            DrawingUnit = DbUnit.Insunits

            ' Get the conversion factor from millimeters to the drawing units.
            DrawingUnit.ToString()
            ' Zero is the unitless INSUNITS value, so no conversion is tried; otherwise, e.g.
            ' meters give 0.001, since 1 mm is 0.001 m.
            If DrawingUnit = 0 Then Return 1.0
            ScaleFactor = UnitsConverter.GetConversionFactor(UnitsValue.Millimeters, DrawingUnit)
            ' Return the conversion factor or 1.0 on error.
        Catch
            ScaleFactor = 1.0
        Finally

        End Try
        Return ScaleFactor
    End Function
    Public Shared Function SetScaleFactor(ByVal ScaleFactor As Double) As Integer

        ' Define object and variable.
        CsLayers.LockLayers(False)
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor()
        Dim db As Database = HostApplicationServices.WorkingDatabase

        Dim trans As Transaction = db.TransactionManager.StartTransaction
        Dim Ents As New ObjectIdCollection
        Dim Cnt As Integer = 0
        ' Begin transaction.
        Try
            Dim btb As BlockTable = DirectCast(trans.GetObject(db.BlockTableId, OpenMode.ForWrite), BlockTable)

            Dim btr As BlockTableRecord = DirectCast(trans.GetObject(btb(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)
            Dim Entite As ObjectId
            ' Ids are collected first and transformed in a second loop, so the record is not
            ' changed while it is being enumerated.
            For Each Entite In btr

                Ents.Add(Entite)

            Next
            ed.WriteMessage(vbCrLf & "Nombre d'entité(s): " & Ents.Count.ToString)
            ed.UpdateScreen()
            ' Scale the selection.
            For Each Entite In Ents
                ' Scaling is about the world origin: with factor 2 a point at (10,5,0) moves to
                ' (20,10,0).
                DirectCast(trans.GetObject(Entite, OpenMode.ForWrite, False), Entity).
                    TransformBy(Matrix3d.Scaling(ScaleFactor, New Point3d(0, 0, 0)))
                Cnt += 1
            Next
            trans.Commit()
        Catch ex As System.Exception
            ed.WriteMessage("SetScaleFactor ***Error***")
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
        Return Cnt
    End Function

    Public Shared Function IsModelSpace() As Boolean
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor()
        Dim db As Database = HostApplicationServices.WorkingDatabase

        Dim trans As Transaction = db.TransactionManager.StartTransaction()
        Try
            ' Get the current space.
            Dim idRecord As ObjectId = db.CurrentSpaceId
            Dim btr As BlockTableRecord = DirectCast(trans.GetObject(idRecord, OpenMode.ForRead, False), BlockTableRecord)

            ' Get the tilemode value.
            Dim tileMode As Integer = CInt(Core.Application.GetSystemVariable("TILEMODE"))

            ' Determine the current space.
            If btr.Name = "*MODEL_SPACE" And tileMode = 1 Then

                ' "IsModelSpace" is True.
                IsModelSpace = True
            End If
            trans.Commit()
        Catch ex As System.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
        Return IsModelSpace
    End Function
End Class
