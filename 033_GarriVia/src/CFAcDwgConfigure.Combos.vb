' Fills the configuration form's drop-down lists with the numeric values and French captions for a
' set of drawing settings: dialog behaviour, coordinate display, linear and angular units and
' precision, point style, point size, and text display. Two routines do the work, and as written
' they build exactly the same items, so calling either leaves the controls in the same state. Each
' combo is emptied first and then refilled in a fixed order, so the routines can be run again
' without stacking duplicates. The point-style list takes its icons by position from
' ImageList_Nodal, and the point-size option set must already hold three items, so both controls
' have to exist and be populated before either routine runs.
Imports System.Drawing.Imaging

#If Zcad Then
Imports ZwSoft.ZwCAD.Runtime
Imports ZwSoft.ZwCAD.ApplicationServices
Imports ZwSoft.ZwCAD.DatabaseServices
Imports ZwSoft.ZwCAD.Geometry
Imports ZwSoft.ZwCAD.EditorInput
Imports ZwSoft.ZwCAD.BoundaryRepresentation
Imports ACAD_DB = ZwSoft.ZwCAD.DatabaseServices
Imports ACAD_APP = ZwSoft.ZwCAD.ApplicationServices
Imports ZwSoft.ZwCAD.Colors
#Else
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.BoundaryRepresentation
Imports ACAD_DB = Autodesk.AutoCAD.DatabaseServices
Imports ACAD_APP = Autodesk.AutoCAD.ApplicationServices
#End If

Partial Public Class CFAcDwgConfigure
    Inherits System.Windows.Forms.Form


#Region "-  COMBOS"

  ''' <summary>
  ''' Rebuilds every list on the form from scratch; its item order and values match InitLgList line
  ''' for line, so a change made to one list here must be copied there or the two will fill the form
  ''' differently.
  ''' </summary>
  Private Sub InitNoLgList()

    '********************************************************************************
    '                               TEXTES
    '********************************************************************************

    '------------------------------ COMBO : ATTDIA  -------------------------------
    With Me.CbATTDIA
      ' Clearing first keeps repeated calls idempotent: without it each call would append a second
      ' copy of the two entries.
      .Clear()
      ' The first argument is the numeric setting value and the second the caption; each caption
      ' repeats the value in parentheses so the user sees the raw number alongside its meaning.
      .Items.Add(0, "(0) Affiche les messages sur la ligne de commande")
      .Items.Add(1, "(1) Utilise une boîte de dialogue")
    End With

    '------------------------------ COMBO : CMDDIA  -------------------------------
    With Me.CbCMDDIA
      .Clear()
      .Items.Add(0, "(0) Affiche les messages sur la ligne de commande.")
      .Items.Add(1, "(1) Utilise une boîte de dialogue")
    End With

    '------------------------------ COMBO : FILEDIA -------------------------------
    With Me.CbFILEDIA
      .Clear()
      .Items.Add(0, "(0) N'affiche pas les boîtes de dialogue d'accès aux fichiers")
      .Items.Add(1, "(1) Affiche les boîtes de dialogue d'accès aux fichiers.")
    End With

    '-------------------------------- COMBO : COORDS ------------------------------
    With Me.CbCOORDS
      ' Values here run 0 to 2 with no gaps, so the item position and the stored value coincide.
      .Clear()
      .Items.Add(0, "(0) Pointage")
      .Items.Add(1, "(1) Absolue")
      .Items.Add(2, "(2) Distance > Angle")
    End With

    '-------------------------------- COMBO : LUNITS ------------------------------
    With Me.CbLUNITS
      .Clear()
      ' This list starts at 1, not 0, so the first item's position (0) differs from its value (1);
      ' anything reading the selection must use the stored value, not the index.
      .Items.Add(1, "(1) Scientifiques")
      .Items.Add(2, "(2) Décimales")
      .Items.Add(3, "(3) D'ingénierie")
      .Items.Add(4, "(4) Architecturales")
      .Items.Add(5, "(5) Fractionnaires")
    End With

    '-------------------------------- COMBO : LUPREC ------------------------------
    With Me.CbLUPREC
      ' Precision values 0 to 6 give the number of decimal places, shown by the sample caption,
      ' e.g. value 3 displays as 0.000.
      .Clear()
      .Items.Add(0, "(0) 0")
      .Items.Add(1, "(1) 0.0")
      .Items.Add(2, "(2) 0.00")
      .Items.Add(3, "(3) 0.000")
      .Items.Add(4, "(4) 0.0000")
      .Items.Add(5, "(5) 0.00000")
      .Items.Add(6, "(6) 0.000000")
    End With

    '-------------------------------- COMBO : AUNITS ------------------------------
    With Me.CbAUNITS
      .Clear()
      .Items.Add(0, "(0) Degrés décimaux")
      .Items.Add(1, "(1) Degrés/minutes/secondes")
      .Items.Add(2, "(2) Grades")
      .Items.Add(3, "(3) Radians")
      .Items.Add(4, "(4) Unités géodésiques")
    End With

    '-------------------------------- COMBO : AUPREC ------------------------------
    With Me.CbAUPREC
      .Clear()
      .Items.Add(0, "(0) 0")
      .Items.Add(1, "(1) 0.0")
      .Items.Add(2, "(2) 0.00")
      .Items.Add(3, "(3) 0.000")
      .Items.Add(4, "(4) 0.0000")
      .Items.Add(5, "(5) 0.00000")
      .Items.Add(6, "(6) 0.000000")
    End With

    '-------------------------------- COMBO : PDMODE ------------------------------
    With Me.CbPDMODE
      ' The twenty values are a base style 0 to 4 plus an offset of 0, 32, 64 or 96, e.g. 35 is 32
      ' + 3 and 100 is 96 + 4, which is why the list jumps from 4 to 32.
      .Clear()
      .Items.Add(0, "(0)")
      .Items.Add(1, "(1)")
      .Items.Add(2, "(2)")
      .Items.Add(3, "(3)")
      .Items.Add(4, "(4)")
      .Items.Add(32, "(32)")
      .Items.Add(33, "(33)")
      .Items.Add(34, "(34)")
      .Items.Add(35, "(35)")
      .Items.Add(36, "(36)")
      .Items.Add(64, "(64)")
      .Items.Add(65, "(65)")
      .Items.Add(66, "(66)")
      .Items.Add(67, "(67)")
      .Items.Add(68, "(68)")
      .Items.Add(96, "(96)")
      .Items.Add(97, "(97)")
      .Items.Add(98, "(98)")
      .Items.Add(99, "(99)")
      .Items.Add(100, "(100)")
      ' Icons are matched to items by position, not by value, so ImageList_Nodal must hold at
      ' least twenty images in this same order; with fewer images the lookup fails, and a
      ' reordered list shows the wrong icon against a value.
      For Idx As Integer = 0 To .Items.Count - 1
        .Items(Idx).Appearance.Image = Me.ImageList_Nodal.Images(Idx)
      Next
    End With

    '-------------------------------- COMBO : PDSIZE ------------------------------
    With Me.OptPDSIZE
      ' Unlike the combos, this option set is not cleared or rebuilt; only the captions of its
      ' three existing items are replaced, so it must already contain at least three items.
      .Items(0).DisplayText = "5 % de la hauteur de la zone de dessin"
      .Items(1).DisplayText = "Spécifie une taille absolue"
      .Items(2).DisplayText = "Spécifie un pourcentage de la taille de la fenêtre"
      ' Index 1 selects the absolute-size option as the default each time the lists are
      ' initialised, overriding any earlier choice on the control.
      .CheckedIndex = 1
    End With

    '-------------------------------- COMBO : TEXTFILL ------------------------------
    With Me.CbTEXTFILL
      ' Two-state lists from here on map 0 and 1 directly to the two captions, so position and
      ' value are equal.
      .Clear()
      .Items.Add(0, "(0) Affiche le texte en contour")
      .Items.Add(1, "(1) Affiche le texte en images pleines")
    End With

    '-------------------------------- COMBO : QTEXTMODE ------------------------------
    With Me.CbQTEXTMODE
      .Clear()
      .Items.Add(0, "(0) Désactive le mode Texte rapide et affiche les caractères")
      .Items.Add(1, "(1) Active le mode Texte rapide et affiche une boîte à la place du texte")
    End With

    '-------------------------------- COMBO : MIRRTEXT ------------------------------
    With Me.CbMIRRTEXT
      .Clear()
      .Items.Add(0, "(0) Conserve la direction du texte")
      .Items.Add(1, "(1) Reflète le texte")
    End With
  End Sub

  ''' <summary>
  ''' Produces the same items, values and default selection as InitNoLgList; it can be called
  ''' instead of that routine without changing what the form shows.
  ''' </summary>
  Private Sub InitLgList()
    '********************************************************************************
    '                               TEXTES
    '********************************************************************************

    '------------------------------ COMBO : ATTDIA  -------------------------------
    With Me.CbATTDIA
      ' Cleared before filling for the same reason as in InitNoLgList, so switching between the
      ' two routines never leaves leftover entries.
      .Clear()
      .Items.Add(0, "(0) Affiche les messages sur la ligne de commande")
      .Items.Add(1, "(1) Utilise une boîte de dialogue")
    End With

    '------------------------------ COMBO : CMDDIA  -------------------------------
    With Me.CbCMDDIA
      .Clear()
      .Items.Add(0, "(0) Affiche les messages sur la ligne de commande.")
      .Items.Add(1, "(1) Utilise une boîte de dialogue")
    End With

    '------------------------------ COMBO : FILEDIA -------------------------------
    With Me.CbFILEDIA
      .Clear()
      .Items.Add(0, "(0) N'affiche pas les boîtes de dialogue d'accès aux fichiers")
      .Items.Add(1, "(1) Affiche les boîtes de dialogue d'accès aux fichiers.")
    End With

    '-------------------------------- COMBO : COORDS ------------------------------
    With Me.CbCOORDS
      .Clear()
      .Items.Add(0, "(0) Pointage")
      .Items.Add(1, "(1) Absolue")
      .Items.Add(2, "(2) Distance > Angle")
    End With

    '-------------------------------- COMBO : LUNITS ------------------------------
    With Me.CbLUNITS
      .Clear()
      ' As in the other routine, the units list begins at value 1, so index and value are offset
      ' by one throughout.
      .Items.Add(1, "(1) Scientifiques")
      .Items.Add(2, "(2) Décimales")
      .Items.Add(3, "(3) D'ingénierie")
      .Items.Add(4, "(4) Architecturales")
      .Items.Add(5, "(5) Fractionnaires")
    End With

    '-------------------------------- COMBO : LUPREC ------------------------------
    With Me.CbLUPREC
      .Clear()
      .Items.Add(0, "(0) 0")
      .Items.Add(1, "(1) 0.0")
      .Items.Add(2, "(2) 0.00")
      .Items.Add(3, "(3) 0.000")
      .Items.Add(4, "(4) 0.0000")
      .Items.Add(5, "(5) 0.00000")
      .Items.Add(6, "(6) 0.000000")
    End With

    '-------------------------------- COMBO : AUNITS ------------------------------
    With Me.CbAUNITS
      .Clear()
      .Items.Add(0, "(0) Degrés décimaux")
      .Items.Add(1, "(1) Degrés/minutes/secondes")
      .Items.Add(2, "(2) Grades")
      .Items.Add(3, "(3) Radians")
      .Items.Add(4, "(4) Unités géodésiques")
    End With

    '-------------------------------- COMBO : AUPREC ------------------------------
    With Me.CbAUPREC
      .Clear()
      .Items.Add(0, "(0) 0")
      .Items.Add(1, "(1) 0.0")
      .Items.Add(2, "(2) 0.00")
      .Items.Add(3, "(3) 0.000")
      .Items.Add(4, "(4) 0.0000")
      .Items.Add(5, "(5) 0.00000")
      .Items.Add(6, "(6) 0.000000")
    End With

    '-------------------------------- COMBO : PDMODE ------------------------------
    With Me.CbPDMODE
      .Clear()
      ' Value and icon order must stay aligned with ImageList_Nodal exactly as in InitNoLgList,
      ' because the loop below assigns images by index.
      .Items.Add(0, "(0)")
      .Items.Add(1, "(1)")
      .Items.Add(2, "(2)")
      .Items.Add(3, "(3)")
      .Items.Add(4, "(4)")
      .Items.Add(32, "(32)")
      .Items.Add(33, "(33)")
      .Items.Add(34, "(34)")
      .Items.Add(35, "(35)")
      .Items.Add(36, "(36)")
      .Items.Add(64, "(64)")
      .Items.Add(65, "(65)")
      .Items.Add(66, "(66)")
      .Items.Add(67, "(67)")
      .Items.Add(68, "(68)")
      .Items.Add(96, "(96)")
      .Items.Add(97, "(97)")
      .Items.Add(98, "(98)")
      .Items.Add(99, "(99)")
      .Items.Add(100, "(100)")
      ' Walks the items just added, so the count here is twenty; adding a value without adding a
      ' matching image breaks this loop.
      For Idx As Integer = 0 To .Items.Count - 1
        .Items(Idx).Appearance.Image = Me.ImageList_Nodal.Images(Idx)
      Next
    End With

    '-------------------------------- COMBO : PDSIZE ------------------------------
    With Me.OptPDSIZE
      ' Relies on the three option items already existing; only their text changes here.
      .Items(0).DisplayText = "5 % de la hauteur de la zone de dessin"

      .Items(1).DisplayText = "Spécifie une taille absolue"

      .Items(2).DisplayText = "Spécifie un pourcentage de la taille de la fenêtre"
      ' Resets the default to the absolute-size option, matching InitNoLgList.
      .CheckedIndex = 1
    End With

    '-------------------------------- COMBO : TEXTFILL ------------------------------
    With Me.CbTEXTFILL
      .Clear()
      .Items.Add(0, "(0) Affiche le texte en contour")
      .Items.Add(1, "(1) Affiche le texte en images pleines")
    End With

    '-------------------------------- COMBO : QTEXTMODE ------------------------------
    With Me.CbQTEXTMODE
      .Clear()
      .Items.Add(0, "(0) Désactive le mode Texte rapide et affiche les caractères")
      .Items.Add(1, "(1) Active le mode Texte rapide et affiche une boîte à la place du texte")
    End With

    '-------------------------------- COMBO : MIRRTEXT ------------------------------
    With Me.CbMIRRTEXT
      ' Last list filled; 0 keeps text direction when mirrored and 1 mirrors it, as the captions
      ' state.
      .Clear()
      .Items.Add(0, "(0) Conserve la direction du texte")
      .Items.Add(1, "(1) Reflète le texte")
    End With
  End Sub

#End Region

End Class
