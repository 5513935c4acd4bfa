' Adds AutoCAD commands that draw diameter symbols in model space and insert named SSDI blocks
' scaled by a diameter. The drawn symbols are a full circle, a partial arc, or a half arc joined
' to an open rectangular outline of a given length, each crossed by two axis lines. Each drawing
' command reads its settings from the SSELEMENTS registry section and calls a Set function, which
' prompts for the values and a centre, creates the entities in one transaction and returns their
' ids. The command then passes those ids to AcRotate around the centre. The centre travels from
' the Set function to the command through the field m_cPoint, so the Set call must run before the
' rotation. Every value confirmed at a prompt is written back to the registry and offered as the
' default next time.
Option Compare Text

Imports System.Math

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Interop

Imports Selrevel.WPF.Licence.Manager

Imports LorbeNia
Imports SSAcShared.CsAcCmd

Imports MelviBex
Imports MelviBex.CsRegistre
Imports MelviBex.CsFileFolder


Public Class CsAcSymBlocks
	''' <summary>
	''' Registry section under HKCU where these commands remember their last diameter, length, axis
	''' factor and linetype scale.
	''' </summary>
	Private Const REG_SECTION_SSELEMENTS As String = "SSELEMENTS"

	''' <summary>
	''' Centre picked by the most recent SetDDiametre, Setdiametre or SetDCoude call; the command
	''' subs read it afterwards as the base point for AcRotate, so it only means something right
	''' after a successful Set call.
	''' </summary>
	Dim m_cPoint As Point3d

	''' <summary>
	''' Keyword that SSDI offers as its default; it is overwritten after each choice, so the next
	''' SSDI on this instance proposes the last type picked.
	''' </summary>
	Dim DefDiType As String = "Diamètre"

	''' <summary>
	''' Shows the options form modally through the AutoCAD application, so the editor waits until
	''' the form closes.
	''' </summary>
	<CommandMethod("SSDOPTION")>
	Public Sub SSDoptions()
		' Every command in this class returns at once, drawing nothing, while the licence status
		' is Demo.
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub

		Dim F As New CFAcOptElements
		Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(F)
		Dim Res = F.DialogResult
	End Sub

	<CommandMethod("SSDDIAMETRE")>
	Public Sub DDiametre()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub

		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor

		' Settings are stored as text and converted to Double on assignment; with nothing stored,
		' the arc covers 50 percent, the axes reach 1.2 times the radius and the SSAXE scale is
		' 0.1.
		Dim PercentArc As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDPercentArc", "50", False)
		Dim AxeFactor As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDAxeFactor", "1.2", False)
		Dim LinetypeScale As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDLtScale", "0.1", False)
		' An empty collection means the user cancelled or an AutoCAD error occurred, and the
		' rotation step below is skipped.
		Dim _cObjectIds As ObjectIdCollection = SetDDiametre(PercentArc, AxeFactor, LinetypeScale)
		If _cObjectIds IsNot Nothing AndAlso _cObjectIds.Count > 0 Then
			' SelectionSet.FromObjectIds needs an array, so the collection is copied element by
			' element into one with upper bound Count - 1.
			Dim VarObjectIds(_cObjectIds.Count - 1) As ObjectId
			For I As Integer = 0 To _cObjectIds.Count - 1
				VarObjectIds.SetValue(_cObjectIds(I), I)
			Next
			' m_cPoint was set inside SetDDiametre when the centre was picked, so the new arc and
			' axes are handed to AcRotate with that centre as base point.
			LorbeNia.CsAcCmd.AcRotate(SelectionSet.FromObjectIds(VarObjectIds), m_cPoint, 0, "Rotation", False, 1)
		End If
	End Sub

	''' <summary>
	''' Prompts for a diameter and a centre, then builds in model space an arc spanning PercentArc
	''' percent of a full turn on the left side of the centre, plus a vertical and a horizontal axis
	''' line through the centre; returns the three new ids in that order.
	''' </summary>
	Public Function SetDDiametre(PercentArc As Double, AxeFactor As Double, LinetypeScale As Double) As ObjectIdCollection
		Dim _oDb As Database = HostApplicationServices.WorkingDatabase
		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim _oTr As Transaction = _oDb.TransactionManager.StartTransaction
		' The last diameter is kept under DDiamètre, which SetDCoude also reads and writes, so
		' both commands share one default.
		Dim _DefaultDiamètre As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDiamètre", "100", False)
		Dim _ResDiamètre As PromptDoubleResult = GetReal("Spécifiez un diamètre /", _DefaultDiamètre)
		Dim _Diamètre As Double
		Dim _cPoint As Point3d
		Dim _cNormalVector As New Vector3d(0, 0, 1)

		Dim _cObjectIds As New ObjectIdCollection
		Try
			Select Case _ResDiamètre.Status
				Case PromptStatus.Cancel, PromptStatus.Error
				' Only OK continues; Cancel or Error leaves the collection empty, and the
				' transaction below is still committed with nothing added.
				Case PromptStatus.OK
				_DefaultDiamètre = _ResDiamètre.Value
				SetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDiamètre", _DefaultDiamètre.ToString, False)
				' _Diamètre holds the radius from here on: a diameter of 100 gives 50.
				_Diamètre = _DefaultDiamètre / 2
				Dim _oOptPtr As New PromptPointOptions(vbCrLf & "Spécifiez le centre du diamètre : ") With {.AllowNone = True}

				Dim _oResPtr As PromptPointResult = _oEd.GetPoint(_oOptPtr)
				' With AllowNone set, pressing Enter returns status None, which matches neither
				' case, so nothing is drawn.
				Select Case _oResPtr.Status
					Case PromptStatus.Cancel, PromptStatus.Error

					Case PromptStatus.OK
					_cPoint = _oResPtr.Value
					m_cPoint = _cPoint

					Dim _Start_arc, _End_arc As Double
					' The span End - Start equals 2π·PercentArc/100, centred on π: with 25, Start
					' is 0.75π and End 1.25π, a quarter turn on the left. Any value at or beyond 0
					' or 100 falls back to the half arc from π/2 to 3π/2, which 50 also gives.
					If PercentArc > 0 And PercentArc < 100 Then
						_Start_arc = PI - (PI / 100) * PercentArc
						_End_arc = (PI * 2) - _Start_arc
					Else
						_Start_arc = PI / 2
						_End_arc = (PI * 2) - _Start_arc
					End If
					Dim _cArc = New Arc(_cPoint, _cNormalVector, _Diamètre, _Start_arc, _End_arc)
					Dim _cStrPtUP, _cStrPtDN, _cStrPtLT, _cStrPtRT As Point3d
					_cStrPtUP = New Point3d(_cPoint.X, _cPoint.Y + (_Diamètre * AxeFactor), _cPoint.Z)
					_cStrPtDN = New Point3d(_cPoint.X, _cPoint.Y - (_Diamètre * AxeFactor), _cPoint.Z)
					_cStrPtRT = New Point3d(_cPoint.X + (_Diamètre * AxeFactor), _cPoint.Y, _cPoint.Z)
					_cStrPtLT = New Point3d(_cPoint.X - (_Diamètre * AxeFactor), _cPoint.Y, _cPoint.Z)

					Dim _cStrLine1 As Line = New Line(_cStrPtUP, _cStrPtDN)
					Dim _cStrLine2 As Line = New Line(_cStrPtRT, _cStrPtLT)

					' SSAXE is loaded from SELREVEL.lin only when the drawing lacks it; if
					' loading fails, the axes keep the default linetype.
					Dim IsLoadLtype As Boolean
					If CsLineType.ExistLinetype("SSAXE") Then
						IsLoadLtype = True
					Else
						If CsLineType.LoadLinetype("SSAXE", "SELREVEL.lin").IsValid Then
							IsLoadLtype = True
						End If
					End If
					' The linetype scale is only applied together with SSAXE; without it the axes
					' keep both the default linetype and the default scale.
					If IsLoadLtype Then
						_cStrLine1.Linetype = "SSAXE"
						_cStrLine1.LinetypeScale = LinetypeScale
						_cStrLine2.Linetype = "SSAXE"
						_cStrLine2.LinetypeScale = LinetypeScale
					End If

					' Entities always go into model space, whatever space is current; the table
					' and the record are both opened for write inside the same transaction.
					Dim _BlkTbl As BlockTable = _oTr.GetObject(_oDb.BlockTableId, OpenMode.ForWrite)
					Dim _BlkTblRcrd As BlockTableRecord = _oTr.GetObject(_BlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

					' AppendEntity returns each new id, and the ids are collected in creation
					' order so the caller can build its selection set from them.
					_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cArc))
					_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cStrLine1))
					_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cStrLine2))

					' Registering each entity with the transaction ties it to the commit below or
					' to the abort in the handler.
					_oTr.AddNewlyCreatedDBObject(_cArc, True)
					_oTr.AddNewlyCreatedDBObject(_cStrLine1, True)
					_oTr.AddNewlyCreatedDBObject(_cStrLine2, True)

				End Select
			End Select
			_oTr.Commit()
		Catch ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("SetDDiamètre Error" & vbCrLf & ex.Message, "SetDDiamètre", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			_oTr.Abort()
			_cObjectIds.Clear()
		Finally
			' Dispose runs on both paths, after Commit or after Abort.
			If _oTr IsNot Nothing Then _oTr.Dispose()
		End Try
		Return _cObjectIds
	End Function

	<CommandMethod("SSDIAMETRE")>
	Public Sub Diametre()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub

		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor

		' Uses its own keys DAxeFactor and DLtScale, so the full-circle settings stay independent
		' of those used by SSDDIAMETRE and SSDCOUDE.
		Dim AxeFactor As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DAxeFactor", "1.2", False)
		Dim LinetypeScale As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DLtScale", "0.1", False)
		Dim _cObjectIds As ObjectIdCollection = Setdiametre(AxeFactor, LinetypeScale)
		If _cObjectIds IsNot Nothing AndAlso _cObjectIds.Count > 0 Then
			Dim VarObjectIds(_cObjectIds.Count - 1) As ObjectId
			For I As Integer = 0 To _cObjectIds.Count - 1
				VarObjectIds.SetValue(_cObjectIds(I), I)
			Next
			' Same rotation step as SSDDIAMETRE, based on the centre that Setdiametre stored in
			' m_cPoint.
			LorbeNia.CsAcCmd.AcRotate(SelectionSet.FromObjectIds(VarObjectIds), m_cPoint, 0, "Rotation", False, 1)
		End If
	End Sub

	''' <summary>
	''' Same flow as SetDDiametre, but draws a full circle whose radius is half the diameter instead
	''' of an arc, and remembers the diameter under Diamètre; returns the circle, vertical axis and
	''' horizontal axis ids.
	''' </summary>
	Public Function Setdiametre(AxeFactor As Double, LinetypeScale As Double) As ObjectIdCollection
		Dim _oDb As Database = HostApplicationServices.WorkingDatabase
		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim _oTr As Transaction = _oDb.TransactionManager.StartTransaction
		Dim _DefaultDiamètre As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "Diamètre", "100", False)
		Dim _ResDiamètre As PromptDoubleResult = GetReal("Spécifiez un diamètre /", _DefaultDiamètre)
		Dim _Diamètre As Double
		Dim _cPoint As Point3d
		Dim _cNormalVector As New Vector3d(0, 0, 1)

		Dim _cObjectIds As New ObjectIdCollection
		Try
			Select Case _ResDiamètre.Status
				Case PromptStatus.Cancel, PromptStatus.Error
				Case PromptStatus.OK
				_DefaultDiamètre = _ResDiamètre.Value
				SetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "Diamètre", _DefaultDiamètre.ToString, False)
				_Diamètre = _DefaultDiamètre / 2
				Dim _oOptPtr As New PromptPointOptions(vbCrLf & "Spécifiez le centre du demi-diamètre : ") With {.AllowNone = True}

				Dim _oResPtr As PromptPointResult = _oEd.GetPoint(_oOptPtr)
				Select Case _oResPtr.Status
					Case PromptStatus.Cancel, PromptStatus.Error

					Case PromptStatus.OK
					_cPoint = _oResPtr.Value
					m_cPoint = _cPoint

					Dim _cCircle = New Circle(_cPoint, _cNormalVector, _Diamètre)
					Dim _cStrPtUP, _cStrPtDN, _cStrPtLT, _cStrPtRT As Point3d
					_cStrPtUP = New Point3d(_cPoint.X, _cPoint.Y + (_Diamètre * AxeFactor), _cPoint.Z)
					_cStrPtDN = New Point3d(_cPoint.X, _cPoint.Y - (_Diamètre * AxeFactor), _cPoint.Z)
					_cStrPtRT = New Point3d(_cPoint.X + (_Diamètre * AxeFactor), _cPoint.Y, _cPoint.Z)
					_cStrPtLT = New Point3d(_cPoint.X - (_Diamètre * AxeFactor), _cPoint.Y, _cPoint.Z)

					Dim _cStrLine1 As Line = New Line(_cStrPtUP, _cStrPtDN)
					Dim _cStrLine2 As Line = New Line(_cStrPtRT, _cStrPtLT)

					Dim IsLoadLtype As Boolean
					If CsLineType.ExistLinetype("SSAXE") Then
						IsLoadLtype = True
					Else
						If CsLineType.LoadLinetype("SSAXE", "SELREVEL.lin").IsValid Then
							IsLoadLtype = True
						End If
					End If
					' LinetypeScale from DLtScale is only set when SSAXE is assigned to the axes.
					If IsLoadLtype Then
						_cStrLine1.Linetype = "SSAXE"
						_cStrLine1.LinetypeScale = LinetypeScale
						_cStrLine2.Linetype = "SSAXE"
						_cStrLine2.LinetypeScale = LinetypeScale
					End If

					Dim _BlkTbl As BlockTable = _oTr.GetObject(_oDb.BlockTableId, OpenMode.ForWrite)
					Dim _BlkTblRcrd As BlockTableRecord = _oTr.GetObject(_BlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

					' The ids are collected in the order circle, vertical axis, horizontal axis.
					_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cCircle))
					_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cStrLine1))
					_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cStrLine2))

					_oTr.AddNewlyCreatedDBObject(_cCircle, True)
					_oTr.AddNewlyCreatedDBObject(_cStrLine1, True)
					_oTr.AddNewlyCreatedDBObject(_cStrLine2, True)

				End Select
			End Select
			_oTr.Commit()
		Catch ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("GetDiamètre Error" & vbCrLf & ex.Message, "GetDiamètre", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			_oTr.Abort()
			_cObjectIds.Clear()
		Finally
			If _oTr IsNot Nothing Then _oTr.Dispose()
		End Try
		Return _cObjectIds
	End Function

	<CommandMethod("SSDCOUDE")>
	Public Sub DCoude()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub

		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor

		' Reads the same DDAxeFactor and DDLtScale keys as SSDDIAMETRE, so changing them affects
		' both commands.
		Dim AxeFactor As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDAxeFactor", "1.2", False)
		Dim LinetypeScale As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDLtScale", "0.1", False)
		Dim _cObjectIds As ObjectIdCollection = SetDCoude(AxeFactor, LinetypeScale)
		If _cObjectIds IsNot Nothing AndAlso _cObjectIds.Count > 0 Then
			Dim VarObjectIds(_cObjectIds.Count - 1) As ObjectId
			For I As Integer = 0 To _cObjectIds.Count - 1
				VarObjectIds.SetValue(_cObjectIds(I), I)
			Next
			LorbeNia.CsAcCmd.AcRotate(SelectionSet.FromObjectIds(VarObjectIds), m_cPoint, 0, "Rotation", False, 1)
		End If
	End Sub

	''' <summary>
	''' Prompts for a diameter, a length and a centre, then draws a fixed half arc on the left of
	''' the centre, the two axes, and an open four-vertex polyline. The polyline leaves the arc's
	''' top end, runs Length to the right, drops one diameter and returns to the arc's bottom end.
	''' Returns the arc, axis and polyline ids.
	''' </summary>
	Public Function SetDCoude(AxeFactor As Double, LinetypeScale As Double) As ObjectIdCollection
		Dim _oDb As Database = HostApplicationServices.WorkingDatabase
		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim _oTr As Transaction = _oDb.TransactionManager.StartTransaction
		' Read with GetRegDouble, but written back as text with SetRegSZ under the same DDiamètre
		' key that SetDDiametre uses.
		Dim _DefaultDiamètre As Double = GetRegDouble(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDiamètre", 100, False)
		Dim _ResDiamètre As PromptDoubleResult = GetReal("Spécifiez un diamètre /", _DefaultDiamètre)
		Dim _Diamètre As Double
		Dim _cPoint As Point3d
		Dim _cNormalVector As New Vector3d(0, 0, 1)

		Dim _cObjectIds As New ObjectIdCollection
		Try
			Select Case _ResDiamètre.Status
				Case PromptStatus.Cancel, PromptStatus.Error
				Case PromptStatus.OK
				_DefaultDiamètre = _ResDiamètre.Value
				SetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DDiamètre", _DefaultDiamètre.ToString, False)
				_Diamètre = _DefaultDiamètre / 2
				' Length defaults to 100 and is stored under DCOUDE only after the user confirms
				' it.
				Dim _DefaultLength As Double = GetRegDouble(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DCOUDE", 100, False)
				Dim _ResLength As PromptDoubleResult = GetReal("Spécifiez une longueur /", _DefaultLength)

				' Each prompt sits inside the OK branch of the previous one, so cancelling the
				' length or the point stops before anything is drawn.
				Select Case _ResLength.Status
					Case PromptStatus.Cancel, PromptStatus.Error

					Case PromptStatus.OK
					_DefaultLength = _ResLength.Value
					SetRegDouble(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DCOUDE", _DefaultLength, False)

					Dim _oOptPtr As New PromptPointOptions(vbCrLf & "Spécifiez le centre du diamètre : ") With {.AllowNone = True}

					Dim _oResPtr As PromptPointResult = _oEd.GetPoint(_oOptPtr)
					Select Case _oResPtr.Status
						Case PromptStatus.Cancel, PromptStatus.Error

						Case PromptStatus.OK
						_cPoint = _oResPtr.Value
						m_cPoint = _cPoint

						' Start π/2 and end 3π/2 give the left half circle, so StartPoint is the
						' top (centre Y + radius) and EndPoint the bottom (centre Y − radius).
						Dim _Start_arc As Double = PI / 2
						Dim _End_arc As Double = (PI * 2) - _Start_arc
						Dim _cArc = New Arc(_cPoint, _cNormalVector, _Diamètre, _Start_arc, _End_arc)
						Dim _cStrPtUP, _cStrPtDN, _cStrPtLT, _cStrPtRT As Point3d
						_cStrPtUP = New Point3d(_cPoint.X, _cPoint.Y + (_Diamètre * AxeFactor), _cPoint.Z)
						_cStrPtDN = New Point3d(_cPoint.X, _cPoint.Y - (_Diamètre * AxeFactor), _cPoint.Z)
						' The horizontal axis ends Length to the right instead of at radius times
						' AxeFactor: with diameter 100, length 100 and factor 1.2 it runs from X +
						' 100 to X − 60.
						_cStrPtRT = New Point3d(_cPoint.X + _DefaultLength, _cPoint.Y, _cPoint.Z)
						_cStrPtLT = New Point3d(_cPoint.X - (_Diamètre * AxeFactor), _cPoint.Y, _cPoint.Z)

						Dim _cStrLine1 As Line = New Line(_cStrPtUP, _cStrPtDN)
						Dim _cStrLine2 As Line = New Line(_cStrPtRT, _cStrPtLT)

						Dim _cpBase As Polyline = New Polyline

						' Example with centre (0,0), diameter 100 and length 100: Pt0 (0,50), Pt1
						' (100,50), Pt2 (100,-50) since 50 − 100, Pt3 (0,-50). The polyline is not
						' closed; the arc completes the outline, and only the X and Y of the arc
						' points are used.
						Dim Pt0 As New Point2d(_cArc.StartPoint.X, _cArc.StartPoint.Y)
						Dim Pt1 As New Point2d(_cArc.StartPoint.X + _DefaultLength, _cArc.StartPoint.Y)
						Dim Pt2 As New Point2d(_cArc.StartPoint.X + _DefaultLength, _cArc.StartPoint.Y - _DefaultDiamètre)
						Dim Pt3 As New Point2d(_cArc.EndPoint.X, _cArc.EndPoint.Y)

						' Vertices are added at consecutive indexes with zero bulge and zero
						' widths, so every segment is straight.
						_cpBase.AddVertexAt(0, Pt0, 0.0, 0.0, 0.0)
						_cpBase.AddVertexAt(1, Pt1, 0.0, 0.0, 0.0)
						_cpBase.AddVertexAt(2, Pt2, 0.0, 0.0, 0.0)
						_cpBase.AddVertexAt(3, Pt3, 0.0, 0.0, 0.0)

						Dim IsLoadLtype As Boolean
						If CsLineType.ExistLinetype("SSAXE") Then
							IsLoadLtype = True
						Else
							If CsLineType.LoadLinetype("SSAXE", "SELREVEL.lin").IsValid Then
								IsLoadLtype = True
							End If
						End If
						' Only the two axis lines receive SSAXE; the polyline keeps the default
						' linetype.
						If IsLoadLtype Then
							_cStrLine1.Linetype = "SSAXE"
							_cStrLine1.LinetypeScale = LinetypeScale
							_cStrLine2.Linetype = "SSAXE"
							_cStrLine2.LinetypeScale = LinetypeScale
						End If

						Dim _BlkTbl As BlockTable = _oTr.GetObject(_oDb.BlockTableId, OpenMode.ForWrite)
						Dim _BlkTblRcrd As BlockTableRecord = _oTr.GetObject(_BlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

						_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cArc))
						_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cStrLine1))
						_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cStrLine2))
						' The polyline id is added last, after the arc and the axes.
						_cObjectIds.Add(_BlkTblRcrd.AppendEntity(_cpBase))

						_oTr.AddNewlyCreatedDBObject(_cArc, True)
						_oTr.AddNewlyCreatedDBObject(_cStrLine1, True)
						_oTr.AddNewlyCreatedDBObject(_cStrLine2, True)
						_oTr.AddNewlyCreatedDBObject(_cpBase, True)
					End Select
				End Select
			End Select
			_oTr.Commit()
		Catch ex As Autodesk.AutoCAD.Runtime.Exception
			' Aborting and clearing here makes DCoude skip the rotation, as in the other Set
			' functions.
			MessageBox.Show("SetDDiamètre Error" & vbCrLf & ex.Message, "SetDDiamètre", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			_oTr.Abort()
			_cObjectIds.Clear()
		Finally
			If _oTr IsNot Nothing Then _oTr.Dispose()
		End Try
		Return _cObjectIds
	End Function

	<CommandMethod("SSDI")>
	Public Sub SSDI()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub

		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor

		Dim _Diamètre As Double = GetRegSZ(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DIdiamètre", "100", False)

		'Type du diamètre 
		Dim TypeDiam As String = ""
		Try
			Dim Deconnect As Boolean
			' Capital letters in each keyword give the abbreviation the user may type, for example
			' DI for DIamètre_double and MO for MOntée_45, so these two keywords stay distinct
			' from Diamètre and Montée.
			Dim _oOptStr As New PromptKeywordOptions(vbCrLf & "Type de Diamètre : ")
			With _oOptStr
				.Keywords.Add("Diamètre")
				.Keywords.Add("DIamètre_double")
				.Keywords.Add("Montée")
				.Keywords.Add("MOntée_45")
				.Keywords.Add("Piquage")
				.Keywords.Add("Colonne")
				.Keywords.Default = DefDiType
				.AllowNone = True
			End With
			Dim _oRes As PromptResult = _oEd.GetKeywords(_oOptStr)
			Select Case _oRes.Status
				Case PromptStatus.Cancel
					Deconnect = True
				Case PromptStatus.OK
					Dim _Value As String = _oRes.StringResult
					' Select Case True tests each comparison in order, and Option Compare Text
					' makes the tests case-insensitive. Diamètre maps to SSDI0, Piquage to SSDI1,
					' Montée to SSDI2, Colonne to SSDI3, DIamètre_double to SSDI4 and MOntée_45 to
					' SSDI5, the same names the SSDI_0 to SSDI_5 commands use.
					Select Case True
						Case _Value = "Diamètre"
						DefDiType = "Diamètre"
						TypeDiam = "SSDI0"
						Case _Value = "Montée"
						DefDiType = "Montée"
						TypeDiam = "SSDI2"
						Case _Value = "Piquage"
						DefDiType = "Piquage"
						TypeDiam = "SSDI1"
						Case _Value = "Colonne"
						DefDiType = "Colonne"
						TypeDiam = "SSDI3"
						Case _Value = "DIamètre_double"
						DefDiType = "DIamètre_double"
						TypeDiam = "SSDI4"
						Case _Value = "MOntée_45"
						DefDiType = "MOntée_45"
						TypeDiam = "SSDI5"
					End Select
					' Reached only on OK; a cancelled keyword prompt inserts nothing.
					SetSSDI(TypeDiam)
			End Select
		Catch ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("SSDI Error" & vbCrLf & ex.Message, "SSDI", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

	''' <summary>
	''' Direct commands that skip the keyword prompt: SSDI_n inserts the block SSDIn.
	''' </summary>
	<CommandMethod("SSDI_0")>
	Public Sub SSDI_0()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub
		SetSSDI("SSDI0")
	End Sub

	<CommandMethod("SSDI_1")>
	Public Sub SSDI_1()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub
		SetSSDI("SSDI1")
	End Sub

	<CommandMethod("SSDI_2")>
	Public Sub SSDI_2()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub
		SetSSDI("SSDI2")
	End Sub

	<CommandMethod("SSDI_3")>
	Public Sub SSDI_3()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub
		SetSSDI("SSDI3")
	End Sub

	<CommandMethod("SSDI_4")>
	Public Sub SSDI_4()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub
		SetSSDI("SSDI4")
	End Sub

	<CommandMethod("SSDI_5")>
	Public Sub SSDI_5()
		If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.Demo) Then Exit Sub
		SetSSDI("SSDI5")
	End Sub

	''' <summary>
	''' Finds the named block definition, prompts for a diameter and inserts the block through
	''' CsInsertDynBlock, with that diameter as scale factor.
	''' </summary>
	Private Sub SetSSDI(BlocName As String)
		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor

		' The default diameter comes from DIdiamètre, 100 when nothing is stored.
		Dim DefDiam As Double = GetRegDouble(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DIdiamètre", 100, False)
		Dim _PathBlockFolder As String = GetCurrentSupportPath()

		Try
			Dim _NewBloc As Boolean = False
			' The drawing's own definition is tried first, and GetBlockFile searches the current
			' support path only if that definition is missing or erased. _NewBloc ends up True
			' whenever either lookup yields a valid, non-erased id.
			Dim _IDBlock As ObjectId = CsBlocks.GetBlockId(BlocName)
			If _IDBlock.IsValid And Not _IDBlock.IsErased Then
				_NewBloc = True
			Else
				_IDBlock = CsBlocks.GetBlockFile(_PathBlockFolder, BlocName)
				If _IDBlock.IsValid And Not _IDBlock.IsErased Then
					_NewBloc = True
				Else
					' When no definition is found, a message goes to the command line and no
					' diameter prompt follows.
					_oEd.WriteMessage(vbCrLf & "*Error* " & BlocName & " pas trouvé !.")
				End If
			End If

			If _NewBloc Then
				Dim _ResDiamètre As PromptDoubleResult = GetReal(vbCrLf & "Spécifiez un diamètre /", DefDiam)
				Select Case _ResDiamètre.Status
					Case PromptStatus.Cancel, PromptStatus.Error
					Case PromptStatus.OK
					' The value is saved before insertion, so it becomes the next default even if
					' the insertion is then cancelled.
					SetRegDouble(RegRootKey.HKCU, REG_SECTION_SSELEMENTS, "DIdiamètre", _ResDiamètre.Value, False)
					' The diameter becomes the insertion scale: entering 250 scales the block by
					' 250. Rotation is enabled, mirroring and exploding are off, the layer name is
					' empty, and EnabledPosZ comes from the SSINSERT section, false when unset.
					Dim _cOptInsert As New CsInsertOptions("", BlocName) With {.LayerName = "", .ScaleFactor = _ResDiamètre.Value, .Rotate = True, .Mirror = False,
					.Explode = False, .EnabledPosZ = GetRegBOOL(RegRootKey.HKCU, "SSINSERT", "EnabledPositionZ", False)}
					CsInsertDynBlock.InsertDynBlock(_cOptInsert)
				End Select
			End If
		Catch ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("SetSSDI Error" & vbCrLf & ex.Message, "SetSSDI", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try
	End Sub

	''' <summary>
	''' Prompts for a strictly positive number with DefValue offered as default and returns the raw
	''' result, leaving callers to act on its Status; returns Nothing if an AutoCAD runtime
	''' exception is raised.
	''' </summary>
	Public Function GetReal(ByVal Prompt As String, ByVal DefValue As Double) As PromptDoubleResult
		Dim _oDb As Database = HostApplicationServices.WorkingDatabase
		Dim _oEd As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim _oTr As Transaction = _oDb.TransactionManager.StartTransaction
		Dim _oRes As PromptDoubleResult = Nothing

		Try
			Dim _oOpt As New PromptDoubleOptions(vbCrLf & Prompt & " : ")
			With _oOpt
				' Text, negative values and zero are refused, so an OK result always carries a
				' value greater than zero.
				.AllowArbitraryInput = False
				.AllowNegative = False
				.AllowNone = False
				.AllowZero = False
				.UseDefaultValue = True
				.DefaultValue = DefValue
			End With
			_oRes = _oEd.GetDouble(_oOpt)
			Select Case _oRes.Status
				Case PromptStatus.Cancel, PromptStatus.Error
				Case PromptStatus.OK
			End Select
			_oTr.Commit()
		Catch ex As Autodesk.AutoCAD.Runtime.Exception
			MessageBox.Show("GetReal Error" & vbCrLf & ex.Message, "GetReal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			_oTr.Abort()
			Return Nothing
		Finally
			If _oTr IsNot Nothing Then _oTr.Dispose()
		End Try
		Return _oRes
	End Function
End Class
