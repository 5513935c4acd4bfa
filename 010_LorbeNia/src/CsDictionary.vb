' Defines the SSGETDIC command, which walks the drawing's named objects dictionary inside one
' transaction and prints each entry's key on its own line in the command window.
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Public Class CsDictionary

  <CommandMethod("SSGETDIC")>
  Public Sub ListDimStyle()

        Dim mAcDoc As ApplicationServices.Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = mAcDoc.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()
        Try
            ' False keeps an erased dictionary from being opened, and read access is enough
            ' because nothing is changed.
            Dim nod As DBDictionary = trans.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForRead, False)
            For Each nonde As DictionaryEntry In nod
                trans.GetObject(CType(nonde.Value, ObjectId), OpenMode.ForRead)
                ed.WriteMessage("Name = " + nonde.Key.ToString + vbNewLine)
            Next
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(ex.ToString)
        Finally
            ' Disposing in Finally ends the transaction even when an AutoCAD exception was caught
            ' before Commit.
            trans.Dispose()
        End Try
    End Sub

End Class
