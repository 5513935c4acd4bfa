' Provides AutoCAD commands that freeze or thaw five fixed symbol layers, flip a layer named by
' the user, and isolate or switch off layers by the prefix "SS". Each command first checks the
' licence and returns silently when the check yields False, then hands the per-layer work to
' LayerFrozenNotFrozen, LayerOnFlip, LayerFrozenFlip or IsolLayers and regenerates the drawing.
' The dialog command loads each layer's current state into the shared form, shows it modally and
' writes back only on OK. The form's Appliquer event applies the same values without closing it.
' One registry section holds the default states and the last layer name typed. Text comparison
' mode makes the string tests in this file case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports SSAcShared.CsLayers
Imports SylaVo.CsAcAppUtils
Imports MelviBex
Imports MelviBex.CsRegistre

''' <summary>
''' The form is created once with the class and held WithEvents so that its Appliquer event reaches
''' the handler at the end. Every run of SSYMLAYDLG reuses that instance and overwrites its Exist
''' and On properties before showing it.
''' </summary>
Public Class CsAcSymLayers
    'Instanciations
    Private WithEvents ObjCFAcSymLayers As New CFAcSymLayers

    'Déclarations des constantes
    Public Const DEF_LAYERNAME_AXES As String = "SSYM_AXES"
    Public Const DEF_LAYERNAME_COTE As String = "SSYM_COTE"
    Public Const DEF_LAYERNAME_MARQUES As String = "SSYM_MARQUES"
    Public Const DEF_LAYERNAME_TEXTE As String = "SSYM_TEXTE"
    Public Const DEF_LAYERNAME_REFPOINTS As String = "SSYM_REFPOINTS"

    'Déclarations des constantes de registre
    Public Const REGNET_SECTION_SSYMLAYERS As String = "SSYMLAYERS"


    ''' <summary>
    ''' The transaction only reads the layer table to fill the form. It stays open while the dialog
    ''' is shown and is committed after any changes the user confirms.
    ''' </summary>
    <CommandMethod("SSYMLAYDLG")> Public Sub SymLayDlg()
        If AcLicence.IsValidLicence() = Not True Then Exit Sub

        Dim AcObjId As ObjectId
        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcTrans As Transaction = AcDb.TransactionManager.StartTransaction()
        Dim AcTblLayers As LayerTable = AcTrans.GetObject(AcDb.LayerTableId, OpenMode.ForRead)

        Try
            With ObjCFAcSymLayers
                ' Each of the five blocks follows the same rule. A missing layer is reported as
                ' not existing and off. A present layer is on exactly when it is not frozen, so a
                ' thawed layer that is turned off still counts as on. Example: SSYM_AXES exists
                ' and is frozen, which gives LayerAxeExist True and LayerAxeOn False.
                If AcTblLayers.Has(DEF_LAYERNAME_AXES) Then
                    AcObjId = AcTblLayers.Item(DEF_LAYERNAME_AXES)
                    Dim AcLayerTblRec As LayerTableRecord = AcTrans.GetObject(AcObjId, OpenMode.ForRead, True)

                    .LayerAxeExist = True
                    .LayerAxeOn = Not AcLayerTblRec.IsFrozen
                Else
                    .LayerAxeExist = False
                    .LayerAxeOn = False
                End If

                If AcTblLayers.Has(DEF_LAYERNAME_COTE) Then
                    AcObjId = AcTblLayers.Item(DEF_LAYERNAME_COTE)
                    Dim AcLayerTblRec As LayerTableRecord = AcTrans.GetObject(AcObjId, OpenMode.ForRead, True)

                    .LayerCotesExist = True
                    .LayerCotesOn = Not AcLayerTblRec.IsFrozen
                Else
                    .LayerCotesExist = False
                    .LayerCotesOn = False
                End If

                If AcTblLayers.Has(DEF_LAYERNAME_MARQUES) Then
                    AcObjId = AcTblLayers.Item(DEF_LAYERNAME_MARQUES)
                    Dim AcLayerTblRec As LayerTableRecord = AcTrans.GetObject(AcObjId, OpenMode.ForRead, True)

                    .LayerMarquesExist = True
                    .LayerMarquesOn = Not AcLayerTblRec.IsFrozen
                Else
                    .LayerMarquesExist = False
                    .LayerMarquesOn = False
                End If

                If AcTblLayers.Has(DEF_LAYERNAME_TEXTE) Then
                    AcObjId = AcTblLayers.Item(DEF_LAYERNAME_TEXTE)
                    Dim AcLayerTblRec As LayerTableRecord = AcTrans.GetObject(AcObjId, OpenMode.ForRead, True)

                    .LayerTextesExist = True
                    .LayerTextesOn = Not AcLayerTblRec.IsFrozen
                Else
                    .LayerTextesExist = False
                    .LayerTextesOn = False
                End If

                If AcTblLayers.Has(DEF_LAYERNAME_REFPOINTS) Then
                    AcObjId = AcTblLayers.Item(DEF_LAYERNAME_REFPOINTS)
                    Dim AcLayerTblRec As LayerTableRecord = AcTrans.GetObject(AcObjId, OpenMode.ForRead, True)

                    .LayerPtsExist = True
                    .LayerPtsOn = Not AcLayerTblRec.IsFrozen
                Else
                    .LayerPtsExist = False
                    .LayerPtsOn = False
                End If

                ' The call blocks until the form closes. The form's DialogResult and On properties
                ' are read afterwards, so they must still hold the user's choices when it returns.
                Application.ShowModalDialog(ObjCFAcSymLayers)

                'Si OK pour mise à jour
                If .DialogResult = System.Windows.Forms.DialogResult.OK Then
                    ' Each layer receives the negation of its "on" flag. For example, LayerCotesOn
                    ' = True passes False. The same five calls are repeated in the Appliquer
                    ' handler, so the two places must be changed together.
                    LayerFrozenNotFrozen(DEF_LAYERNAME_AXES, Not .LayerAxeOn, True)
                    LayerFrozenNotFrozen(DEF_LAYERNAME_COTE, Not .LayerCotesOn, True)
                    LayerFrozenNotFrozen(DEF_LAYERNAME_MARQUES, Not .LayerMarquesOn, True)
                    LayerFrozenNotFrozen(DEF_LAYERNAME_TEXTE, Not .LayerTextesOn, True)
                    LayerFrozenNotFrozen(DEF_LAYERNAME_REFPOINTS, Not .LayerPtsOn, True)
                    AcEd.Regen()
                End If
            End With

            ' Commit is reached on Cancel as well. Nothing was modified through this transaction,
            ' so committing only ends the read.
            AcTrans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here. Any other exception skips Abort,
            ' but the Finally block still disposes the transaction.
            AcTrans.Abort()
            AcEd.WriteMessage("*Error SSYMLAYDLG*")
        Finally
            If AcTrans IsNot Nothing Then AcTrans.Dispose()
        End Try
    End Sub

    <CommandMethod("SSYMLAYDEF")> Public Sub SymLayDef()
        If AcLicence.IsValidLicence() = Not True Then Exit Sub

        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' Reads the default "on" state of each layer from HKEY_CURRENT_USER. When no value is
            ' stored, only the axes layer defaults to on (True), and the other four default to off
            ' (False), so the layer is passed True and ends up frozen.
            LayerFrozenNotFrozen(DEF_LAYERNAME_AXES, Not GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_SSYMLAYERS, "DefLayerAxeOn", True), True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_COTE, Not GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_SSYMLAYERS, "DefLayerCotesOn", False), True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_MARQUES, Not GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_SSYMLAYERS, "DefLayerMarquesOn", False), True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_TEXTE, Not GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_SSYMLAYERS, "DefLayerTextesOn", False), True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_REFPOINTS, Not GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_SSYMLAYERS, "DefLayerPtsOn", False), True)

            AcEd.Regen()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage("*Error SSYMDEFLAYERS*")
        End Try
    End Sub

    <CommandMethod("SSYMLAYON")> Public Sub SymLayOn()
        If AcLicence.IsValidLicence() = Not True Then Exit Sub

        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' False is passed for every layer. The other commands pass the negation of an "on"
            ' flag in this position, so False here brings all five layers to the same state as the
            ' dialog does when every box is checked.
            LayerFrozenNotFrozen(DEF_LAYERNAME_AXES, False, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_COTE, False, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_MARQUES, False, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_TEXTE, False, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_REFPOINTS, False, True)

            AcEd.Regen()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage("*Error SSYMDEFLAYERS*")
        End Try
    End Sub

    <CommandMethod("SSFLIPLAYERON")> Public Sub FlipLayerOn()
        If AcLicence.IsValidLicence() = Not True Then Exit Sub

        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            Dim PSTR As PromptStringOptions = New Autodesk.AutoCAD.EditorInput.PromptStringOptions(vbCrLf & "Nom du Calque ")
            PSTR.UseDefaultValue = True
            ' The prompt's default is the last name stored by this command under
            ' HKEY_LOCAL_MACHINE, so pressing Enter reuses it. With nothing stored the default is
            ' empty, and an empty answer is ignored below.
            PSTR.DefaultValue = GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, REGNET_SECTION_SSYMLAYERS, "DefLayerFlipOn", String.Empty, False)
            Dim Resultat As PromptResult = AcEd.GetString(PSTR)

            Select Case Resultat.Status
                Case PromptStatus.OK
                    ' Any status other than OK, such as a cancel, falls through the Select and
                    ' does nothing. Under Option Compare Text this test is a text-mode comparison.
                    If Resultat.StringResult <> String.Empty Then 'Si la string à un Nom 
                        LayerOnFlip(Resultat.StringResult)
                        ' The name is remembered only after LayerOnFlip has returned without an
                        ' AutoCAD exception. A failed flip leaves the previous default in place.
                        SetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, REGNET_SECTION_SSYMLAYERS, "DefLayerFlipOn", Resultat.StringResult, False)
                        AcEd.Regen()
                    End If
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage("*Error SSFLIPLAYERON*")
        End Try
    End Sub

    <CommandMethod("SSFLIPLAYERFROZEN")> Public Sub FlipLayerFrozen()
        If AcLicence.IsValidLicence() = Not True Then Exit Sub

        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            Dim PSTR As PromptStringOptions = New Autodesk.AutoCAD.EditorInput.PromptStringOptions(vbCrLf & "Nom du Calque ")
            PSTR.UseDefaultValue = True
            ' Works like SSFLIPLAYERON but keeps its own remembered name, so each flip command
            ' offers the layer last used with it.
            PSTR.DefaultValue = GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, REGNET_SECTION_SSYMLAYERS, "DefLayerFlipFrozen", String.Empty, False)
            Dim Resultat As PromptResult = AcEd.GetString(PSTR)

            Select Case Resultat.Status
                Case PromptStatus.OK
                    If Resultat.StringResult <> String.Empty Then 'Si la string à un Nom 
                        LayerFrozenFlip(Resultat.StringResult)
                        SetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, REGNET_SECTION_SSYMLAYERS, "DefLayerFlipFrozen", Resultat.StringResult, False)
                        AcEd.Regen()
                    End If
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage("*Error SSFLIPLAYERFROZEN*")
        End Try
    End Sub

    <CommandMethod("SSLyIsol")> Public Sub SSLayerIsol()
        If AcLicence.IsValidLicence() = Not True Then Exit Sub

        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' Both SSLyIsol and SSLAYOFF call IsolLayers with the prefix "SS". They differ only in
            ' the Boolean argument: False here and True in SSLAYOFF.
            IsolLayers("SS", False)
            AcEd.Regen()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage("*Error SSLAYERISOL*")
        End Try
    End Sub

    <CommandMethod("SSLAYOFF")> Public Sub SSLayerOff()
        If AcLicence.IsValidLicence() = Not True Then Exit Sub

        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try
            IsolLayers("SS", True)
            AcEd.Regen()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage("*Error SSLAYEROFF*")
        End Try
    End Sub


    ''' <summary>
    ''' Raised by the form while it is still open. It applies the current check boxes immediately,
    ''' using the same five calls as the OK path. It has no try block and no transaction, so an
    ''' exception from LayerFrozenNotFrozen propagates back into the form's event raise.
    ''' </summary>
    Private Sub ObjCFAcSymLayers_Appliquer(sender As Object) Handles ObjCFAcSymLayers.Appliquer
        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        With ObjCFAcSymLayers
            LayerFrozenNotFrozen(DEF_LAYERNAME_AXES, Not .LayerAxeOn, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_COTE, Not .LayerCotesOn, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_MARQUES, Not .LayerMarquesOn, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_TEXTE, Not .LayerTextesOn, True)
            LayerFrozenNotFrozen(DEF_LAYERNAME_REFPOINTS, Not .LayerPtsOn, True)
        End With

        AcEd.Regen()

    End Sub
End Class
