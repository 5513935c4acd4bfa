' Two commands let the user inspect and apply linetypes. SSLISTFILESLT prints each linetype item
' that GetLineTypeFile returns. SSLINETYPESET asks for a linetype name and resolves it to an
' ObjectId, mapping the by-layer and by-block aliases and otherwise finding or loading the
' linetype by name. With objects preselected it applies the linetype and a scale to them; with
' nothing preselected it hands the ID to SetCurLineTypeId. The last name and scale used are
' written to the registry section SSLINETYPE and read back as prompt defaults on the next run, and
' Option Compare Text makes the alias Select Case ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput


Imports LorbeNia
Imports SSAcShared.CsLineType
Imports MelviBex.CsRegistre
Imports CsAcAppUtils.AcLicence

Public Class CsAcPickSetLineType

    ''' <summary>
    ''' Registry section holding the DefLtName and DefLtScale values that carry the prompt defaults
    ''' from one run of SSLINETYPESET to the next.
    ''' </summary>
    Public Const REGNET_SECTION_SSLINETYPE As String = "SSLINETYPE"
    ''' <summary>
    ''' Passed as the extra argument when DefLtName is read to build the default for the name
    ''' prompt.
    ''' </summary>
    Public Const SSDEFLTAXE As String = "SSAXE"

    <CommandMethod("SSLISTFILESLT")> Public Sub ListFilesTypeLine()
        If CsAcAppUtils.AcLicence.IsValidLicence() Then
            Dim cDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim oEditor As Editor = cDoc.Editor
            Dim ltColl As LineTypeColl = GetLineTypeFile()
            ' An empty collection prints nothing; otherwise each item prints its name, its source
            ' file and its definition text on separate lines.
            If ltColl.Count > 0 Then
                Dim ltItem As LineTypeItem
                For Each ltItem In ltColl
                    oEditor.WriteMessage(vbNewLine & "Nom : " & ltItem.LtName & " > Fichier : " & ltItem.FileName & vbNewLine & ltItem.Definition & vbNewLine)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' The UsePickSet flag is what lets SelectImplied below see objects chosen before the command
    ''' started.
    ''' </summary>
    <CommandMethod("SSLINETYPESET", CommandFlags.UsePickSet Or CommandFlags.Redraw)> Public Sub LayerSetOn()
        If CsAcAppUtils.AcLicence.IsValidLicence() Then
            Dim cDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim oEditor As Editor = cDoc.Editor
            Dim cAcDb As Database = HostApplicationServices.WorkingDatabase
            Dim CancelCmd As Boolean
            Dim IsByBlOrByLa As Boolean
            Dim LtName As String
            Dim dScale As Double
            Dim LtId As ObjectId
            Try
                ' dScale starts at 1, so a scale prompt that ends with a status other than OK,
                ' Cancel or Error leaves the entities at scale 1.
                LtName = "" : dScale = 1
                '-----Lt Name
                Dim pStrOptions As New PromptStringOptions(vbNewLine & "Nom du Type de ligne : ")
                pStrOptions.AllowSpaces = True
                ' The name stored under DefLtName becomes the default, so pressing Enter reuses
                ' the last linetype.
                pStrOptions.DefaultValue = GetRegSZ(MelviBex.RegRootKey.key_LOCAL_MACHINE, REGNET_SECTION_SSLINETYPE, "DefLtName", SSDEFLTAXE, False)
                pStrOptions.UseDefaultValue = True
                Dim pStrResult As PromptResult = oEditor.GetString(pStrOptions)
                Select Case pStrResult.Status
                    Case PromptStatus.OK
                        LtName = pStrResult.StringResult
                        ' Quotes and surrounding spaces are stripped, so an input of "bylayer"
                        ' typed with quotes becomes bylayer, which the case-insensitive Select
                        ' Case maps to DUCALQUE and the database's ByLayer linetype.
                        LtName = LtName.Replace("""", "").Trim
                        Select Case LtName
                            Case "L", "C", "BYLAYER", "_BYLAYER", "DUCALQUE", "_DUCALQUE"
                                LtName = "DUCALQUE"
                                IsByBlOrByLa = True : LtId = cAcDb.ByLayerLinetype
                            Case "B", "B", "BYBLOCK", "_BYBLOCK", "DUBLOC", "_DUBLOC"
                                LtName = "DUBLOC"
                                IsByBlOrByLa = True : LtId = cAcDb.ByBlockLinetype
                            Case Else
                                IsByBlOrByLa = False
                        End Select
                    ' Any other status, such as None, leaves LtName empty, and that is reported as
                    ' *Error LtName* below.
                    Case PromptStatus.Cancel, PromptStatus.Error
                        CancelCmd = True
                End Select
                If Not CancelCmd Then
                    If LtName <> ""
                        If Not IsByBlOrByLa Then
                            ' A named linetype is first looked up as it stands, and LoadLineType
                            ' is tried only when that ID is invalid; if the ID is still invalid,
                            ' the command stops with a not-found message.
                            LtId = ExistLineType(LtName, False)
                            If Not LtId.IsValid Then
                                LtId = LoadLineType(LtName, "")
                                If Not LtId.IsValid Then
                                    CancelCmd = True
                                    oEditor.WriteMessage("Type de ligne : <" & LtName & "> Non Trouvé")
                                End If
                            End If
                        End If
                    Else
                        oEditor.WriteMessage("*Error LtName*") : CancelCmd = True
                    End If
                End If
                If Not CancelCmd Then
                    Dim SetResult As PromptSelectionResult = oEditor.SelectImplied()
                    ' Error here means no pickfirst selection existed, so no entity is changed and
                    ' no scale is asked for; only the name default is saved.
                    If SetResult.Status = PromptStatus.Error Then
                        SetCurLineTypeId(LtId)
                        SetRegSZ(MelviBex.RegRootKey.key_LOCAL_MACHINE, REGNET_SECTION_SSLINETYPE, "DefLtName", LtName, False)
                    End If
                    If SetResult.Status = PromptStatus.OK Then
                        Dim pDblOptions As New PromptDoubleOptions(vbNewLine & "Echelle du Type de ligne: ")
                        pDblOptions.DefaultValue = GetRegDouble(MelviBex.RegRootKey.key_LOCAL_MACHINE, REGNET_SECTION_SSLINETYPE, "DefLtScale", 1, False)
                        ' Zero and negative values are refused at the prompt, so dScale is always
                        ' positive when entities are changed.
                        pDblOptions.UseDefaultValue = True : pDblOptions.AllowZero = False : pDblOptions.AllowNegative = False : pDblOptions.AllowNone = True
                        Dim pDblResult As PromptDoubleResult = oEditor.GetDouble(pDblOptions)
                        Select Case pDblResult.Status
                            Case PromptStatus.OK : dScale = pDblResult.Value
                            Case PromptStatus.Cancel, PromptStatus.Error
                                CancelCmd = True
                        End Select
                        If Not CancelCmd Then
                            ' All entities are changed in one transaction, so an exception on any
                            ' one of them aborts the whole batch. The registry defaults are left
                            ' untouched in that case because they are written only after Commit.
                            Dim cTransAc As Transaction = cDoc.TransactionManager.StartTransaction
                            Try
                                Dim AcObjId As ObjectId
                                For Each AcObjId In SetResult.Value.GetObjectIds()
                                    Dim AcEntity As Entity = CType(cTransAc.GetObject(AcObjId, OpenMode.ForWrite), Entity)
                                    AcEntity.LinetypeId = LtId
                                    AcEntity.LinetypeScale = dScale
                                Next
                                cTransAc.Commit()
                                SetRegSZ(MelviBex.RegRootKey.key_LOCAL_MACHINE, REGNET_SECTION_SSLINETYPE, "DefLtName", LtName, False)
                                SetRegDouble(MelviBex.RegRootKey.key_LOCAL_MACHINE, REGNET_SECTION_SSLINETYPE, "DefLtScale", dScale, False)
                            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                oEditor.WriteMessage(ex.Message)
                                cTransAc.Abort()
                            Finally
                                cTransAc.Dispose()
                            End Try
                        End If
                    End If
                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' Catches AutoCAD exceptions from the prompts and the linetype lookup; other
                ' exception types are not caught here.
                oEditor.WriteMessage(ex.Message)
            End Try
        End If
    End Sub

End Class
