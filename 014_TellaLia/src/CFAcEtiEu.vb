' Lists SSDYNTUPE blocks from an AutoCAD selection in the DsEtiquette data source. The select
' button sets a flag and hides the form, and OK and Cancel only hide it. SelObjIds must hold the
' picked object ids before the form is shown again. On that next Shown event the flag is cleared,
' and for a non-empty selection SetLstEuTepe rebuilds the rows inside one transaction. Option
' Compare Text makes the = and Select Case string tests here case-insensitive.
Option Compare Text

#Region "Imports"
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
#End Region ' Imports

Public Class CFAcEtiEu

#Region "Variables"
    Private m_SelObjIds As ObjectIdCollection
    ''' <summary>
    ''' Only BtnSelect sets this flag, and the next Shown event consumes it once, so reshowing after
    ''' OK or Cancel does not rebuild the list.
    ''' </summary>
    Private m_Select As Boolean
#End Region ' Variables

#Region "Propriétés"
    Public Property SelObjIds As ObjectIdCollection
        Get
            Return m_SelObjIds
        End Get
        Set(value As ObjectIdCollection)
            m_SelObjIds = value
        End Set
    End Property
#End Region ' Propriétés

#Region "Procedures & Fonctions"
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Lets pending window messages, such as painting, run before the list is filled.
        System.Windows.Forms.Application.DoEvents()
        ' Boutons de sélection
        ' ********************
        If m_Select = True Then
            m_Select = False
            ' Resetting the result to None keeps the reshown form open until a button is pressed
            ' again.
            Me.DialogResult = Windows.Forms.DialogResult.None
            ' A missing or empty selection leaves the grid as it was.
            If m_SelObjIds Is Nothing Then Exit Sub
            If m_SelObjIds.Count <= 0 Then Exit Sub
            SetLstEuTepe()
            Exit Sub
        End If
    End Sub
    Private Sub Btn_Click(sender As Object, e As EventArgs) _
    Handles BtnOk.Click, BtnSelect.Click, BtnAnnuler.Click
        ' The buttons are told apart by their Name, and the cast throws if the sender is not an
        ' UltraButton.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnSelect" ' Bouton sélection des tronçons à modifier
                ' ***********************************************************
                m_Select = True
            Case "BtnOk" ' Bouton valide var Ok
                ' **********************************
            Case "BtnAnnuler" ' Bouton valide var Annuler
                ' *********************************************
        End Select
        ' Every button hides the form rather than closing it, so its fields, including the flag,
        ' survive until it is shown again.
        Me.Hide()
    End Sub

    ' ====================================================================================================
    ' Liste des tronçons Tuyaux et tubes avec information EcEuProjet1
    ' TellaLia.CFAcEtiEu.SetLstEuTepe()
    ' ====================================================================================================
    Private Sub SetLstEuTepe()
        Dim oEditor As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim oTr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Try
            If m_SelObjIds IsNot Nothing Then
                ' Objet par objet
                ' ***************
                DsEtiquette.Rows.Clear()
                For Each oObjId As ObjectId In m_SelObjIds
                    ' L'objet est un Bloc ("BlockReference")
                    ' **************************************
                    If TypeOf CType(oTr.GetObject(oObjId, OpenMode.ForRead, False), Entity) Is BlockReference Then
                        Dim oBlkRef As BlockReference = oTr.GetObject(oObjId, OpenMode.ForRead, False)
                        ' DynamicBlockTableRecord resolves a dynamic block instance to its named
                        ' definition rather than its anonymous one, so the name test below can
                        ' match SSDYNTUPE.
                        Dim oBlkTblRcd As BlockTableRecord = oTr.GetObject(oBlkRef.DynamicBlockTableRecord, OpenMode.ForRead, False)
                        ' Le Bloc est un Tuyau Pe (SSDYNTUPE)
                        ' ***************************************
                        If Not oBlkTblRcd.Name.StartsWith("*") Then
                            If oBlkTblRcd.Name = "SSDYNTUPE" Then
                                Dim ArrXrec As ArrayList = LorbeNia.CsXrecord.GetXrecord("SS_SYM_XRECORD", oObjId)
                                Dim TpeInfos As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(oObjId)
                                ' Lecture des informations du Bloc
                                ' ********************************
                                If ArrXrec.Count > 0 Then
                                    Dim LstRow As Infragistics.Win.UltraWinDataSource.UltraDataRow = Me.DsEtiquette.Rows.Add()
                                    ' Numéro du tronçon
                                    ' *****************
                                    LstRow("No Troncon") = TpeInfos.NoTroncon
                                    ' The length is rounded to two decimals, so 12.3456 becomes
                                    ' 12.35.
                                    LstRow("Longueur") = Math.Round(TpeInfos.Longueur, 2)
                                    ' A handle of 0 (none) leaves the cell blank.
                                    If TpeInfos.HandleTpe <> 0 Then
                                        LstRow("IdTube") = TpeInfos.HandleTpe
                                    End If
                                    If TpeInfos.HandleEti <> 0 Then
                                        LstRow("IdEtiquette") = TpeInfos.HandleEti
                                        Dim oIdEu As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(TpeInfos.HandleEti)
                                        If oIdEu.IsValid And Not oIdEu.IsErased Then
                                            If TypeOf CType(oTr.GetObject(oIdEu, OpenMode.ForRead, False), Entity) Is BlockReference Then
                                                Dim oBlkRefEu As BlockReference = oTr.GetObject(oIdEu, OpenMode.ForRead, False)
                                                Dim oBlkTblRcdEu As BlockTableRecord = oTr.GetObject(oBlkRefEu.BlockTableRecord, OpenMode.ForRead, False)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' Nothing is modified, so committing only ends the read transaction.
            oTr.Commit()
        Catch ex As System.Exception
            ' Every failure gives the same message, without its details.
            oEditor.WriteMessage("Error SetLstEuTepe")
        Finally
            ' Disposing in Finally ends the transaction on both the success and failure paths.
            oTr.Dispose()
        End Try
    End Sub
#End Region ' Procedures et Fonctions

End Class
