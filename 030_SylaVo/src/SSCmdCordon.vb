' Registers three AutoCAD commands. Two of them wrap calls into the LorbeNia spline helpers: each
' reads the drafting system variables it is about to change, sets fixed values, calls the helper
' and then writes the saved values back, with SSPLINE first requiring a valid licence. The third
' places a DBText at the current UCS origin and lets the user drag it into place. The shared field
' mtLoc gives the drag callback its base point for that move.
Imports MelviBex
Imports LorbeNia

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class CsSpline

    ''' <summary>
    ''' Définir Spline pour ajuster un tube souple
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSTUBESOUPLE")> Public Sub CmdTubeSouple()
        ' Each system variable is read before anything is changed, so the user's settings can be
        ' written back once the spline helper returns; myOldLayer holds the OSMODE value despite
        ' its name.
        Dim Blipmode As Integer = CInt(GetSystemVariable("BLIPMODE"))
        Dim myOldLayer As Integer = CInt(GetSystemVariable("OSMODE"))
        Dim myOldAutoSnap As Integer = CInt(GetSystemVariable("AUTOSNAP"))
        Dim PolarStart As Double = CDbl(GetSystemVariable("POLARANG"))
        Dim AngPol As Integer = CInt(GetSystemVariable("POLARMODE"))
        Dim CoordOsnap As Integer = CInt(GetSystemVariable("OSNAPCOORD"))
        ' These fixed values are in effect only while CreateSpline runs.
        SetSystemVariable("BLIPMODE", 1)
        SetSystemVariable("OSMODE", 12)
        SetSystemVariable("AUTOSNAP", 7)
        SetSystemVariable("POLARANG", 0)
        SetSystemVariable("POLARMODE", 0)
        SetSystemVariable("OSNAPCOORD", 2)

        LorbeNia.CsSpline.CreateSpline()

        ' The six saved values are written back after CreateSpline returns, so the command leaves
        ' the drawing settings as it found them.
        SetSystemVariable("BLIPMODE", Blipmode)
        SetSystemVariable("OSMODE", myOldLayer)
        SetSystemVariable("AUTOSNAP", myOldAutoSnap)
        SetSystemVariable("POLARANG", PolarStart)
        SetSystemVariable("POLARMODE", AngPol)
        SetSystemVariable("OSNAPCOORD", CoordOsnap)
    End Sub

    ''' <summary>
    ''' Définir une Spline pour la CommandeSSPLINE
    ''' </summary>
    ''' <remarks></remarks>
    <CommandMethod("SSPLINE")> Public Sub CmdSpline()
        'Vérifier la licence
        If Not CsAcAppUtils.AcLicence.IsValidLicence() Then Exit Sub
        ' Only OSMODE is saved and changed here, and the licence check above runs first, so an
        ' invalid licence leaves the setting untouched.
        Dim myOldLayer As Integer = CInt(GetSystemVariable("OSMODE"))
        SetSystemVariable("OSMODE", 12)

        LorbeNia.CsSpline.SetSplineJig()

        SetSystemVariable("OSMODE", myOldLayer)
    End Sub

End Class


Public Class CsWcsText
    ''' <summary>
    ''' Base point of the drag in world coordinates: set to the current UCS origin in CreateText and
    ''' read by MyDragCallback to build each displacement.
    ''' </summary>
    Private mtLoc As Point3d = Point3d.Origin

    'Définir un texte en coordonnées universelles
    <CommandMethod("SSCreateText")> Public Sub CreateText()
        Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database

        ' The outer transaction keeps model space open for write through the whole drag; leaving
        ' the Using without Commit, as the early Exit Sub does, aborts it and with it the text
        ' appended by the nested transaction below.
        Using tr As Transaction = acCurDb.TransactionManager.StartTransaction()
            ' Obtenir l'enregistrement de la table ModelSpace
            Dim acBlkTbl As BlockTable
            acBlkTbl = TryCast(tr.GetObject(acCurDb.BlockTableId, OpenMode.ForRead), BlockTable)

            ' Ouvrir l'enregistrement ModelSpace pour écrire
            Dim acBlkTblRec As BlockTableRecord = Nothing
            acBlkTblRec = TryCast(tr.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)

            ' Créer un objet texte
            Dim acText As New DBText()

            Using tr2 As Transaction = acCurDb.TransactionManager.StartTransaction()
                acText.SetDatabaseDefaults()

                ' Configurer le texte, l'ajouter à la table de symboles de bloc
                acText.Position = New Point3d(0, 0, 0)
                acText.Height = 200
                acText.TextString = "Autodesk"
                acText.Rotation = 0

                acBlkTblRec.AppendEntity(acText)
                tr2.AddNewlyCreatedDBObject(acText, True)
                tr2.Commit()
            End Using

            'Définir l'origine
            acText.TransformBy(DocumentManager.MdiActiveDocument.Editor.CurrentUserCoordinateSystem)
            'Obtenir Wcs
            mtLoc = DocumentManager.MdiActiveDocument.Editor.CurrentUserCoordinateSystem.CoordinateSystem3d.Origin

            ' SelectLast returns the most recently created entity, the text just appended, so the
            ' drag previews and moves that entity.
            Dim pr As PromptSelectionResult = acDoc.Editor.SelectLast()
            Dim jigOpts As New PromptDragOptions(pr.Value, vbLf & "Pick point for text: ", AddressOf MyDragCallback)
            Dim pdr As PromptPointResult = acDoc.Editor.Drag(jigOpts)
            If pdr.Status <> PromptStatus.OK Then Exit Sub
            ' Example: with the UCS origin at world (100,50,0) and no rotation, picking UCS point
            ' (10,0,0) gives world (110,50,0) and a displacement of (10,0,0), so the text ends at
            ' (110,50,0).
            Dim mtNewLoc As Matrix3d = Matrix3d.Displacement(mtLoc.GetVectorTo(pdr.Value.TransformBy(DocumentManager.MdiActiveDocument.Editor.CurrentUserCoordinateSystem)))
            acText.TransformBy(mtNewLoc)

            ' Enregistrement des modifications apportées à la base
            tr.Commit()
        End Using
    End Sub

    ' Fonction de délégué
    Private Function MyDragCallback(ByVal ptUCS As Point3d, ByRef mat As Matrix3d) As SamplerStatus
        ' The drag passes the cursor in UCS coordinates; a point equal to mtLoc reports NoChange
        ' so the preview is not redrawn.
        If mtLoc = ptUCS Then
            Return SamplerStatus.NoChange
        Else
            ' Converting to world coordinates before taking the vector from mtLoc keeps the
            ' preview consistent with the final move computed in CreateText.
            Dim pt As Point3d = ptUCS.TransformBy(DocumentManager.MdiActiveDocument.Editor.CurrentUserCoordinateSystem)
            mat = Matrix3d.Displacement(mtLoc.GetVectorTo(pt))
            Return SamplerStatus.OK
        End If
    End Function

End Class
