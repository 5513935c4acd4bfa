Imports MelviBex.CsAcFunctions

Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors

Partial Public Class CsDimStyle

    ' Command to list dimstyle infos
    <CommandMethod("LISTDIMSTYLE")>
    Public Sub ListDimStyle()
        ' Messages go to the active document's command line, while the styles are read from the
        ' working database. The two are the same drawing unless the working database has been
        ' switched.
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        ' Every object below is opened through this one transaction, so none of them stays open
        ' after it. The Finally block disposes it on every path.
        Dim trans As Transaction = db.TransactionManager.StartTransaction

        Try
            Dim DimStyleTable As DimStyleTable = trans.GetObject(db.DimStyleTableId, OpenMode.ForRead)
            Dim DimStyleId As ObjectId

            ' Each entry of the table is only an ObjectId, and it must be opened before its
            ' settings can be read.
            For Each DimStyleId In DimStyleTable
                Dim DimStyleTableRecord As DimStyleTableRecord = trans.GetObject(DimStyleId, OpenMode.ForRead)
                ' The style name is printed first as a header for the lines that follow it.
                ed.WriteMessage(vbCrLf + DimStyleTableRecord.Name)

                With DimStyleTableRecord
                    ed.WriteMessage(vbCrLf + "Ajuster: Mouvement du texte : " + .Dimtmove.ToString)
                    ed.WriteMessage(vbCrLf + "Ajuster: texte et flèche : " + .Dimatfit.ToString)
                    ed.WriteMessage(vbCrLf + "Alignement extérieur du texte : " + .Dimtoh.ToString)
                    ed.WriteMessage(vbCrLf + "Alignement interne du texte : " + .Dimtih.ToString)
                    ed.WriteMessage(vbCrLf + "Arrière-plan texte activé : " + .Dimtfill.ToString)
                    ed.WriteMessage(vbCrLf + "Arrondi : " + .Dimrnd.ToString)
                    ed.WriteMessage(vbCrLf + "Arrondi alt. : " + .Dimaltrnd.ToString)
                    ed.WriteMessage(vbCrLf + "Changer les unités : " + .Dimalt.ToString)
                    ed.WriteMessage(vbCrLf + "Couleur de l'arrière-plan texte : " + .Dimtfillclr.ColorNameForDisplay)
                    ed.WriteMessage(vbCrLf + "Couleur de la ligne de cote : " + .Dimclrd.ColorNameForDisplay)
                    ed.WriteMessage(vbCrLf + "Couleur de la ligne de prolongement : " + .Dimclre.ColorNameForDisplay)
                    ed.WriteMessage(vbCrLf + "Couleur du texte : " + .Dimclrt.ColorNameForDisplay)
                    ed.WriteMessage(vbCrLf + "Dev. tol. inférieure : " + .Dimtm.ToString)
                    ed.WriteMessage(vbCrLf + "Dev. tol. supérieure : " + .Dimtp.ToString)
                    ed.WriteMessage(vbCrLf + "Dimension de la flèche : " + .Dimasz.ToString)
                    ed.WriteMessage(vbCrLf + "Dimension de la marque centrale : " + .Dimcen.ToString)
                    ed.WriteMessage(vbCrLf + "Décalage de la ligne de prolongement : " + .Dimexo.ToString)
                    ed.WriteMessage(vbCrLf + "Décalage du texte : " + .Dimgap.ToString)
                    ed.WriteMessage(vbCrLf + "Déviation de la tolérance : " + .Dimtol.ToString)
                    ed.WriteMessage(vbCrLf + "Echelle de facteur du texte de tolérance : " + .Dimtfac.ToString)
                    ed.WriteMessage(vbCrLf + "Epaisseur de la ligne d'attache : " + .Dimlwe.ToString)
                    ed.WriteMessage(vbCrLf + "Epaisseur de la ligne de cote : " + .Dimlwd.ToString)
                    ed.WriteMessage(vbCrLf + "Espacement de la ligne de cote : " + .Dimdli.ToString)
                    ed.WriteMessage(vbCrLf + "Facteur de l'échelle de la mesure : " + .Dimlfac.ToString)
                    ed.WriteMessage(vbCrLf + "Facteur de l'échelle globale : " + .Dimscale.ToString)
                    ed.WriteMessage(vbCrLf + "Facteur de l'échelle alt. : " + .Dimaltf.ToString)
                    ' Arrowheads, text style and linetypes are held as ObjectIds, so they go
                    ' through GetDbObject with the open transaction rather than ToString.
                    ed.WriteMessage(vbCrLf + "Flèche : " + GetDbObject(trans, .Dimblk))
                    ed.WriteMessage(vbCrLf + "Flèche 1 : " + GetDbObject(trans, .Dimblk1))
                    ed.WriteMessage(vbCrLf + "Flèche 2 : " + GetDbObject(trans, .Dimblk2))
                    ed.WriteMessage(vbCrLf + "Flèche de ligne de repère : " + GetDbObject(trans, .Dimldrblk))
                    ed.WriteMessage(vbCrLf + "Flèches de séparation : " + .Dimsah.ToString)
                    ed.WriteMessage(vbCrLf + "Format de fractio : " + .Dimfrac.ToString)
                    ed.WriteMessage(vbCrLf + "Format de l'angle : " + .Dimaunit.ToString)
                    ed.WriteMessage(vbCrLf + "Grand angle de raccourcissement de cote de rayon : " + .Dimjogang.ToString)
                    ed.WriteMessage(vbCrLf + "Hauteur du texte : " + .Dimtxt.ToString)
                    ed.WriteMessage(vbCrLf + "Ligne d'attache fixe activée : " + .DimfxlenOn.ToString)
                    ed.WriteMessage(vbCrLf + "Ligne de cote forcée : " + .Dimtofl.ToString)
                    ed.WriteMessage(vbCrLf + "Limites de tolérance : " + .Dimlim.ToString)
                    ed.WriteMessage(vbCrLf + "Longueur de ligne d'attache fixe : " + .Dimfxlen.ToString)
                    ed.WriteMessage(vbCrLf + "Pas de ligne de cote 1 : " + .Dimsd1.ToString)
                    ed.WriteMessage(vbCrLf + "Pas de ligne de cote 2 : " + .Dimsd2.ToString)
                    ed.WriteMessage(vbCrLf + "Pas de ligne de cote à l'extérieur : " + .Dimsoxd.ToString)
                    ed.WriteMessage(vbCrLf + "Pas de ligne de prolongement 1 : " + .Dimse1.ToString)
                    ed.WriteMessage(vbCrLf + "Pas de ligne de prolongement 2 : " + .Dimse2.ToString)
                    ed.WriteMessage(vbCrLf + "Position de la tolérance vert. : " + .Dimtolj.ToString)
                    ed.WriteMessage(vbCrLf + "Position du texte hor. : " + .Dimjust.ToString)
                    ed.WriteMessage(vbCrLf + "Position du texte vert. : " + .Dimtad.ToString)
                    ed.WriteMessage(vbCrLf + "Prolongement de la ligne de cote : " + .Dimdle.ToString)
                    ed.WriteMessage(vbCrLf + "Prolongement de la ligne de prolongement : " + .Dimexe.ToString)
                    ed.WriteMessage(vbCrLf + "Précision : " + .Dimdec.ToString)
                    ed.WriteMessage(vbCrLf + "Précision alt. : " + .Dimaltd.ToString)
                    ed.WriteMessage(vbCrLf + "Précision de l'angle : " + .Dimadec.ToString)
                    ed.WriteMessage(vbCrLf + "Précision de la tolérance : " + .Dimtdec.ToString)
                    ed.WriteMessage(vbCrLf + "Précision tol. alt. : " + .Dimalttd.ToString)
                    ed.WriteMessage(vbCrLf + "Préfixe et suffixe alt. : " + .Dimapost.ToString)
                    ed.WriteMessage(vbCrLf + "Préfixe et suffixe du texte : " + .Dimpost.ToString)
                    ed.WriteMessage(vbCrLf + "Style de texte : " + GetDbObject(trans, .Dimtxsty))
                    ed.WriteMessage(vbCrLf + "Suppression 0 de l'angle : " + .Dimazin.ToString)
                    ed.WriteMessage(vbCrLf + "Suppression des zéros de la tolérance : " + .Dimtzin.ToString)
                    ed.WriteMessage(vbCrLf + "Suppression zéro : " + .Dimzin.ToString)
                    ed.WriteMessage(vbCrLf + "Symbole de longueur de l'arc : " + .Dimarcsym.ToString)
                    ed.WriteMessage(vbCrLf + "Séparateur des décimales : " + .Dimdsep.ToString)
                    ed.WriteMessage(vbCrLf + "Texte à l'intérieur : " + .Dimtix.ToString)
                    ed.WriteMessage(vbCrLf + "Type de ligne d'attache 1 : " + GetDbObject(trans, .Dimltex1))
                    ed.WriteMessage(vbCrLf + "Type de ligne de cote : " + GetDbObject(trans, .Dimltype))
                    ed.WriteMessage(vbCrLf + "Type ligne de l'attache 2 : " + GetDbObject(trans, .Dimltex2))
                    ed.WriteMessage(vbCrLf + "Unités alt. : " + .Dimaltu.ToString)
                    ed.WriteMessage(vbCrLf + "Unités de longueur : " + .Dimlunit.ToString)
                    ed.WriteMessage(vbCrLf + "Zéros alt. : " + .Dimaltz.ToString)
                    ed.WriteMessage(vbCrLf + "Zéros tol. alt. : " + .Dimalttz.ToString)
                End With

            Next

            ' Commit even though nothing changed. In AutoCAD, ending a read-only transaction by
            ' commit is cheaper than letting it abort.
            trans.Commit()
        Catch ex As Exception
            ' Any failure stops the listing partway. Lines already printed stay on screen, and the
            ' exception detail is not shown.
            ed.WriteMessage("Error ListDimStyle")
        Finally
            ' Disposing without a prior Commit aborts the transaction.
            trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies one fixed set of dimension variables to every style in the working database. The
    ''' sizes are in drawing units, for example text 35 units high and arrows 20.
    ''' </summary>
    Private Sub SetDimStyle()
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction

        Try
            Dim DimStyleTable As DimStyleTable = trans.GetObject(db.DimStyleTableId, OpenMode.ForRead)
            Dim DimStyleId As ObjectId

            For Each DimStyleId In DimStyleTable
                Dim DimStyleTableRecord As DimStyleTableRecord = trans.GetObject(DimStyleId, OpenMode.ForWrite)

                With DimStyleTableRecord
                    ' ACI index 256 is the ByLayer colour, so dimension lines and text take the
                    ' colour of their layer.
                    Dim ByLayerColor As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256)

                    ed.WriteMessage(vbCrLf + .Name)
                    .Dimtmove = 2                               'AJUSTEMENT: Mouvement de texte  (= DIMTMOVE=2)
                    .Dimatfit = 3                               'AJUSTEMENT: Ajuste texte et flèches (= DIMATFIT=3)
                    .Dimtoh = False                             'TEXT: Alignement extérieur (= DIMTOH=0)
                    .Dimtih = False                             'TEXT: Alignement intérieur (= DIMTIH=0)
                    ' With Dimtfill at 0 there is no text background, so the fill colour set below
                    ' only shows once Dimtfill is 2.
                    .Dimtfill = 0                               'TEXT: Arrière-plan activé (= DIMTFILL=0 -> Plus petit)
                    ' Measurements round to the nearest 0.5 before display. Example: 12.34 becomes
                    ' 12.5, and 12.1 becomes 12.0.
                    .Dimrnd = 0.5                               'UNITE PRIM: Dimrnd : Arrondi : (= DIMRND=0.5) - inherited from UNITE PRIM / UNITE ALT
                    .Dimaltrnd = 0.0                            'UNITE ALT: (Dimaltrnd = 0)              : remplace  dimrnd  / * OBSOLETE in 2021
                    ' While Dimalt is False, the alternate-unit settings below (Dimaltf, Dimaltd,
                    ' Dimaltu, Dimaltz, Dimalttz, Dimalttd, Dimapost) are stored but not drawn.
                    .Dimalt = False                             'UNITE ALT: Changer les unités ? (= DIMALT=0)
                    .Dimtfillclr = ByLayerColor                 'TEXT: Couleur de l'arrière-plan du texte : .Dimtfillclr.ColorNameForDisplay
                    .Dimclrd = ByLayerColor                     'LIGNE: Couleur de la ligne de cote : .Dimclrd.ColorNameForDisplay
                    .Dimclre = ByLayerColor                     'LIGNE: Couleur de la ligne de prolongement : .Dimclre.ColorNameForDisplay
                    .Dimclrt = ByLayerColor                     'TEXT: Couleur du texte : .Dimclrt.ColorNameForDisplay
                    .Dimtm = 0.0                                'TOLERANCE: Précision dév tol infer : (= DIMDEC=0)
                    .Dimtp = 0.0                                'TOLERANCE: Précision dév tol supé : (= DIMDEC=0)
                    .Dimasz = 20.0                              'Dimension de la flèche : (= DIMDSIZE=0.1)
                    .Dimcen = 0.0                               'Ligne: Dimension du centre
                    .Dimexo = 5.0                               'Ligne: Décalage de la ligne de cote : (= DIMEXO=0.0625)
                    .Dimgap = 10.0                              'Text: Décalage du texte au dessins : (= DIMGAP=0.625)
                    ' While both Dimtol and Dimlim are False, no tolerance is drawn, so Dimtm,
                    ' Dimtp, Dimtfac, Dimtolj, Dimtdec and Dimtzin have no visible effect.
                    .Dimtol = False                             'TOLERANCE: Déviation de la tolérance : (= DIMTOL=0)
                    .Dimtfac = 1.0                              'TOLERANCE: Echelle de facteur du texte de tolérance : (= DIMTFAC=1)
                    .Dimlwe = LineWeight.ByBlock                'LIGNE: Epaisseur de la ligne d'attache (= DIMLWE=-2)
                    .Dimlwd = LineWeight.ByBlock                'LIGNE: Epaisseur de la ligne de cote (= DIMLWD=-2)
                    .Dimdli = 10.0                              'LIGNE: Espacement de la ligne de cote : (= DIMDLI=0.380)
                    .Dimlfac = 1.0                              'UNITE PRIM: Facteur de l'échelle de la mesure : (= DIMLFAC=1)
                    ' With Dimscale at 1, the sizes set here are used as they are, with no scale
                    ' factor applied.
                    .Dimscale = 1.0                             'Echelle globale (= DIMSCALE=1)
                    .Dimaltf = 1.0                              'ALT: Facteur d'échelle des dimensions : (= DIMALTF=25.4)
                    .Dimsah = False                             'FLECHE: Flèches de séparation? (= DIMSAH=0)
                    .Dimfrac = 0                                'UNITE PRIM: Format de la fraction (= DIMFRAC=0) (horizontal)
                    .Dimaunit = 0                               'UNITE PRIM: Format de l'angle (= DIMAUNIT=0)
                    .Dimjogang = MelviBex.CsAcFunctions.DegToRad(45)  'RAC COTE: = DIMJOGANG =45°  * ATTENTION : Db stocké en radian : (= DIMJOGANG=0.785398163397448)
                    .Dimtxt = 35.0                              'TEXT: Hauteur du texte : (= DIMTXT=2)
                    ' While this is False, the fixed extension length of 1.0 set below is ignored.
                    .DimfxlenOn = False                         'LIGNE: Activation de la longueur d'attache fixe :
                    .Dimtofl = False                            'LIGNE: Forcer ligne de cote : (= DIMTOFL=0)
                    .Dimlim = False                             'TOLERANCE: Limites de tolérance : (= DIMLIM =0)
                    .Dimfxlen = 1.0                             'LIGNE: Longueur fixe de la ligne d'attache : (= DIMFXL=0.380)
                    .Dimsd1 = False                             'LIGNE: Masquer prmiere ligne de cote : (= DIMSD1=0)
                    .Dimsd2 = False                             'LIGNE: Masquer deuxieme ligne de cote : (= DIMSD2=0)
                    .Dimsoxd = False                            'LIGNE: Masquer lignes de cote à I'extérieu : (= DIMSOXD=0)
                    .Dimse1 = False                             'LIGNE: Masquer premiere ligne de lignes de prolongement : (= DIMSE1=0)
                    .Dimse2 = False                             'LIGNE: Masquer deuximeme ligne de lignes de prolongement : (= DIMSE2=0)
                    .Dimtolj = 1                                'TOLERANCE: Position de la tolérance (= DIMTOLJ=1)
                    .Dimjust = 0                                'TEXT: Position du texte horizontal : justifié sur la ligne d'attache : (= DIMJUST=0)
                    .Dimtad = 0                                 'TEXT: Emplacement du texte vertical: centré par rapport à la ligne de cote : (= DIMTAD=0)
                    .Dimdle = 5.0                               'LIGNE: Prolongement ligne de cote : (= DIMDLE=0.125)
                    .Dimexe = 5.0                               'LIGNE: Prolongement de la ligne de prolongement : (= DIMEXE=0.0937)
                    .Dimdec = 1                                 'UNITE PRIM: Précision : (= DIMDEC=4 décimales)
                    .Dimaltd = 2                                'UNITE ALT: Précision alt : (= DIMALTD=2)
                    .Dimadec = 0                                'UNITE PRIM: Précision de l'angle (plage : 0 - 4, Dimadec : 0 ) (= DIMADEC)
                    .Dimtdec = 1                                'TOLERANCE: Précision de la tolérance
                    .Dimalttd = 2                               'ALT: Précision de la tolérance : (= DIMALTTD=4)
                    .Dimapost = ""                              'UNITE ALT: Préfixe et suffixe alt
                    .Dimpost = ""                               'UNITE PRIM: Préfixe et suffixe
                    .Dimazin = 0                                'UNITE PRIM: Suppression 0 de l'angle (= DIMAZIN=0 - signifie aucune suppression Zero)
                    ' Value 8 suppresses trailing zeros only. With Dimtdec 1, a tolerance of 1.0
                    ' shows as "1", and 0.5 keeps its leading zero.
                    .Dimtzin = 8                                'TOLERANCE: Valeur de tolérance par défaut avec ou sans suppression des zéros
                    ' Value 12 combines 4 (leading zeros) and 8 (trailing zeros). With Dimdec 1,
                    ' 0.5 shows as ".5" and 12.0 shows as "12".
                    .Dimzin = 12                                'UNITE PRIM: Suppression de zéros pour longueurs et tolérances par defaut
                    .Dimarcsym = 0                              'TEXT: Placement du symbole de longueur de l'arc (no symbol) : (= DIMARCSYM=0 - sans symbol)
                    ' Dimdsep is a Char, hence the c suffix; only one character can be the
                    ' separator.
                    .Dimdsep = "."c                             'UNITE PRIM: Séparateur des décimales : (= DIMDSEP = 46)  /  matches with .Dimpost = ""
                    .Dimtix = False                             'TEXT: Texte à l'intérieur. Placer le texte entre les lignes de prolongement
                    .Dimaltu = 2                                'UNITE ALT: Unités d'affichage : Pouces Décimal (= DIMALTU=2)
                    .Dimlunit = 2                               'UNITE PRIM: Unités de longueur : (= DIMLUNIT=2)  : 2: Décimal (= DIMLUNIT=2)
                    .Dimaltz = 8                                'UNITE ALT: Suppression 0 alt (= DIMALTZ)
                    .Dimalttz = 8                               'UNITE ALT: Suppression zéros de la tolérance
                End With
            Next
            trans.Commit()
        Catch ex As Exception
            ed.WriteMessage("Error ListDimStyle")
        Finally
            trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the fill, dimension-line, extension-line and text colours of every dimension style in
    ''' the working database to ByLayer. Other settings are left as they are.
    ''' </summary>
    Public Shared Sub ModDimColor()
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction

        Try
            Dim DimStyleTable As DimStyleTable = trans.GetObject(db.DimStyleTableId, OpenMode.ForWrite)
            Dim DimStyleId As ObjectId

            For Each DimStyleId In DimStyleTable
                ' Opened for write because its four colour properties are assigned below.
                Dim DimStyleTableRecord As DimStyleTableRecord = trans.GetObject(DimStyleId, OpenMode.ForWrite)

                With DimStyleTableRecord
                    ' Set all Colors ByLayer
                    Dim ByLayerColor As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256)
                    .Dimtfillclr = ByLayerColor                         'TEXT: Couleur de l'arrière-plan du texte : .Dimtfillclr.ColorNameForDisplay
                    .Dimclrd = ByLayerColor                             'LIGNE: Couleur de la ligne de cote : .Dimclrd.ColorNameForDisplay
                    .Dimclre = ByLayerColor                             'LIGNE: Couleur de la ligne de prolongement : .Dimclre.ColorNameForDisplay
                    .Dimclrt = ByLayerColor                             'TEXT: Couleur du texte : .Dimclrt.ColorNameForDisplay
                End With
            Next
            ' The commit comes only after every style is updated. A failure on any style leaves
            ' all of them unchanged, because the transaction is then disposed without committing.
            trans.Commit()
        Catch ex As Exception
            ' The exception detail is not shown, only this fixed message.
            ed.WriteMessage("Error SetDimColor")
        Finally
            trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same colour reset as the overload without parameters, but only for the styles whose ids are
    ''' passed in. Each id must refer to a dimension style record.
    ''' </summary>
    Public Shared Sub ModDimColor(ObjIds As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection)
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction

        Try
            ' On Nothing or an empty collection, the loop is skipped and an empty transaction is
            ' committed, so no style changes.
            If Not ObjIds Is Nothing Then
                If ObjIds.Count > 0 Then
                    Dim ObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                    For Each ObjId In ObjIds
                        ' An id of any other object kind fails on this assignment. Control then
                        ' goes to the Catch, and every style is left unchanged.
                        Dim DimStyleTableRecord As DimStyleTableRecord = trans.GetObject(ObjId, OpenMode.ForWrite)
                        With DimStyleTableRecord
                            ' Set all Colors ByLayer
                            Dim ByLayerColor As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256)
                            .Dimtfillclr = ByLayerColor                         'TEXT: Couleur de l'arrière-plan du texte : .Dimtfillclr.ColorNameForDisplay
                            .Dimclrd = ByLayerColor                             'LIGNE: Couleur de la ligne de cote : .Dimclrd.ColorNameForDisplay
                            .Dimclre = ByLayerColor                             'LIGNE: Couleur de la ligne de prolongement : .Dimclre.ColorNameForDisplay
                            .Dimclrt = ByLayerColor                             'TEXT: Couleur du texte : .Dimclrt.ColorNameForDisplay
                        End With
                    Next
                End If
            End If
            ' All listed styles change together or none do, as in the overload without parameters.
            trans.Commit()
        Catch ex As Exception
            ed.WriteMessage("Error SetDimColor")
        Finally
            trans.Dispose()
        End Try
    End Sub
End Class
