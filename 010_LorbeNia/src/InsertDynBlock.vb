' Provides transparent point-entry commands and two helper types for placing a block
' interactively. Each command prompts for picked points, derives a coordinate and sends it as
' typed text to the command waiting for a point. CsInsertDynBlockJig drags one BlockReference
' through the phase held in InsProcess: cursor placement, rotation about the placement point, or a
' mirrored flip. The Mirror phase reads BlkTemp's scale factors, so BlkTemp must be set before
' that phase is dragged. CsInsertOptions only carries insertion settings with defaults. Option
' Compare Text makes string comparisons, such as the keyword Select Case, case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports MelviBex
Imports System.Globalization

Public Class CsCmdTranparent

	''' <summary>
	''' Transparent lets this run inside another command's point prompt; the midpoint reaches that
	''' prompt only as text. Example: picks (0,0,0) and (10,4,2) send "5,2,1".
	''' </summary>
	<CommandMethod("SSMIDPOINT_3D", CommandFlags.Transparent)>
	Public Sub CmdMidPoint3D()

		Dim WorkingDb As Database = HostApplicationServices.WorkingDatabase
		Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim P1, P2 As Point3d

		Dim Ptopt As New PromptPointOptions(vbCrLf & "Spécifiez le premier point :")

		Dim Ptres As PromptPointResult = ed.GetPoint(Ptopt)

		' Any status other than OK ends quietly, sends nothing, and leaves the outer prompt
		' waiting.
		If Ptres.Status <> PromptStatus.OK Then Exit Sub
		P1 = Ptres.Value

		'--- Deuxième point
		Ptopt.Message = vbCrLf & "Spécifiez le second point :"
		Ptres = ed.GetPoint(Ptopt)
		If Ptres.Status <> PromptStatus.OK Then Exit Sub
		P2 = Ptres.Value

		Dim Coord As Array
		Coord = P2.ToArray()
		' The trailing vbCr submits the string as if typed; the last argument echoes it on the
		' command line.
		Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute(MidPoint3D(P1, P2) & vbCr, False, False, True)
	End Sub

	''' <summary>
	''' Same flow as SSMIDPOINT_3D, but only the X,Y pair is sent. Example: (0,0,5) and (10,4,9)
	''' send "5,2".
	''' </summary>
	<CommandMethod("SSMIDPOINT_2D", CommandFlags.Transparent)>
	Public Sub CmdMidPoint2D()

		Dim WorkingDb As Database = HostApplicationServices.WorkingDatabase
		Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim P1, P2 As Point3d

		Dim Ptopt As New PromptPointOptions(vbCrLf & "Spécifiez le premier point :")

		Dim Ptres As PromptPointResult = ed.GetPoint(Ptopt)

		If Ptres.Status <> PromptStatus.OK Then Exit Sub
		P1 = Ptres.Value

		'--- Deuxième point
		Ptopt.Message = vbCrLf & "Spécifiez le second point :"
		Ptres = ed.GetPoint(Ptopt)
		If Ptres.Status <> PromptStatus.OK Then Exit Sub
		P2 = Ptres.Value

		Dim Coord As Array
		Coord = P2.ToArray()
		Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute(MidPoint2D(P1, P2) & vbCr, False, False, True)
	End Sub

	''' <summary>
	''' Adds X and Y offsets to a picked base point and keeps the base Z. Example: base (100,50,0)
	''' with offsets 20 and -5 sends "120,45,0". The offsets entered are remembered in the
	''' current-user registry for next time.
	''' </summary>
	<CommandMethod("SSREFPOINT", CommandFlags.Transparent)>
	Public Sub CmdRefPoint()

		Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim P1 As Point3d

		Dim Ptopt As New PromptPointOptions(vbCrLf & "Spécifiez le point de référence")
		Dim Ptres As PromptPointResult = ed.GetPoint(Ptopt)

		If Ptres.Status <> PromptStatus.OK Then Exit Sub
		P1 = Ptres.Value

		'--- Lecture de la derniere coordonnée X du point de reference
		Dim DeltaX As Double = CsRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSREFPOINT", "RefPointx", 0, False)

		'--- Decalage en X
		Dim Rtdouble As PromptDoubleResult
		Dim ptdouble As New PromptDoubleOptions(vbCrLf & "Décalage en X")
		ptdouble.UseDefaultValue = True
		ptdouble.AllowNegative = True
		ptdouble.AllowZero = True
		ptdouble.AllowNone = True
		ptdouble.DefaultValue = DeltaX

		Rtdouble = ed.GetDouble(ptdouble)
		' Statuses not listed here leave DeltaX at the stored value and continue to the Y prompt.
		Select Case Rtdouble.Status
			Case PromptStatus.Cancel, PromptStatus.None, PromptStatus.Error
				Exit Sub
			Case PromptStatus.OK
				DeltaX = Rtdouble.Value
		End Select

		'--- Lecture de la derniere coordonnée Y du point de reference
		Dim DeltaY As Double = CsRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSREFPOINT", "RefPointy", 0, False)

		'--- Decalage en Y
		ptdouble.Message = vbCrLf & "Décalage en Y"
		ptdouble.DefaultValue = DeltaY
		Rtdouble = ed.GetDouble(ptdouble)

		' The offsets are written only after both prompts succeed, so cancelling at Y keeps the
		' previous stored X.
		Select Case Rtdouble.Status
			Case PromptStatus.Cancel, PromptStatus.None, PromptStatus.Error
				Exit Sub
			Case PromptStatus.OK
				DeltaY = Rtdouble.Value

				'--- Ecriture des coordonnees dans la base de registre
				CsRegistre.SetRegDouble(RegRootKey.CurrentUser, "SSREFPOINT", "RefPointx", DeltaX, False)
				CsRegistre.SetRegDouble(RegRootKey.CurrentUser, "SSREFPOINT", "RefPointy", DeltaY, False)

				' InvariantCulture forces "." as the decimal mark, so it cannot clash with the
				' comma separating the coordinates.
				Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute((P1.X + DeltaX).ToString(CultureInfo.InvariantCulture) & "," & (P1.Y + DeltaY).ToString(CultureInfo.InvariantCulture) & "," & P1.Z.ToString(CultureInfo.InvariantCulture) & vbCr, False, False, True)
		End Select
	End Sub

	''' <summary>
	''' Builds a point from X of the first pick, Y of the second and Z of the first. Example:
	''' (3,8,1) then (7,2,0) sends "3,2,1".
	''' </summary>
	<CommandMethod("SSXYPOINT", CommandFlags.Transparent)>
	Public Sub CmdXYPoint()

		Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
		Dim P1, P2 As Point3d

		Dim Ptopt As New PromptPointOptions(vbCrLf & "Spécifiez une référence de point en X :")
		Dim Ptres As PromptPointResult = ed.GetPoint(Ptopt)

		If Ptres.Status <> PromptStatus.OK Then Exit Sub
		P1 = Ptres.Value

		Ptopt.Message = vbCrLf & "Spécifiez une référence de point en Y :"
		Ptres = ed.GetPoint(Ptopt)

		If Ptres.Status <> PromptStatus.OK Then Exit Sub
		P2 = Ptres.Value

		Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute(P1.X.ToString(CultureInfo.InvariantCulture) & "," & P2.Y.ToString(CultureInfo.InvariantCulture) & "," & P1.Z.ToString(CultureInfo.InvariantCulture) & vbCr, False, False, True)
	End Sub

	''' <summary>
	''' Averages each axis and formats with InvariantCulture. Example: (2,4,6) and (4,8,10) give
	''' "3,6,8".
	''' </summary>
	Private Function MidPoint3D(ByVal Pt1 As Point3d, ByVal Pt2 As Point3d) As String

		Dim Point As String = ""

		Try
			Dim lngPtX As Double = Pt2.X + Pt1.X
			Dim lngPtY As Double = Pt2.Y + Pt1.Y
			Dim lngPtZ As Double = Pt2.Z + Pt1.Z

			Point = (lngPtX / 2).ToString(CultureInfo.InvariantCulture) _
			  & "," & (lngPtY / 2).ToString(CultureInfo.InvariantCulture) _
			  & "," & (lngPtZ / 2).ToString(CultureInfo.InvariantCulture)

		Catch ex As Autodesk.AutoCAD.Runtime.Exception
		End Try

		Return Point
	End Function

	''' <summary>
	''' Like MidPoint3D but returns only "x,y"; Z of both points is ignored.
	''' </summary>
	Private Function MidPoint2D(ByVal Pt1 As Point3d, ByVal Pt2 As Point3d) As String

		Dim Point As String = ""

		Try
			Dim lngPtX As Double = Pt2.X + Pt1.X
			Dim lngPtY As Double = Pt2.Y + Pt1.Y

			Point = (lngPtX / 2).ToString(CultureInfo.InvariantCulture) _
			  & "," & (lngPtY / 2).ToString(CultureInfo.InvariantCulture)

		Catch ex As Autodesk.AutoCAD.Runtime.Exception
		End Try

		Return Point
	End Function

End Class

''' <summary>
''' Drags the BlockReference passed to New. Sampler reads input for the current InsProcess and
''' Update applies it to the entity. A caller switches InsProcess between drags to chain placement,
''' rotation and mirroring on the same entity.
''' </summary>
Friend Class CsInsertDynBlockJig
	Inherits EntityJig

	Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

	''' <summary>
	''' m_ActualPoint is the last sampled cursor point; m_InsertPoint is that point minus m_Vector.
	''' </summary>
	Dim m_InsertPoint As Point3d
	Dim m_ActualPoint As Point3d
	Dim m_Vector As New Vector3d(0, 0, 0)
	Dim m_Layer As String = String.Empty
	Dim m_ScaleFactor As Double = 1
	Dim m_InsProcess As InsProcess
	Dim m_Refresh As Boolean
	Dim m_Angle As Double
	''' <summary>
	''' m_CurAngle holds the block rotation after the last Rotate update, so each update turns only
	''' by the difference from the newly sampled angle.
	''' </summary>
	Dim m_CurAngle As Double
	Dim m_rotationPoint As Point3d
	Dim m_ucs As Matrix3d
	Dim m_BlkTemp As BlockReference
	Dim m_CustumInsertMessage As String = "Spécifiez un point d'insertion"
	''' <summary>
	''' _ucsRot is added to every angle applied in the Rotate and Mirror phases.
	''' </summary>
	Protected _rot As Double
	Protected _ucsRot As Double

	Public Sub New(br As BlockReference, Vector As Vector3d)

		' On appelle explicitement l'EntityJig avec l'entité qui sera dragguée.
		MyBase.New(br)

		'Stocke notre point à la création
		m_InsertPoint = br.Position
		m_Vector = Vector

		' Set once at construction; later coordinate-system changes are not picked up by this jig.
		_ucsRot = CsCoords.AngleOcsToWcs()
		_rot = br.Rotation - _ucsRot


	End Sub

	''' <summary>
	''' Offset between cursor and block position. Example: cursor (10,10,0) with vector (2,1,0)
	''' places the block at (8,9,0).
	''' </summary>
	Public Property OffsetVector() As Vector3d
		Get
			Return m_Vector
		End Get
		Set(ByVal Value As Vector3d)
			m_Vector = Value
		End Set
	End Property

	Public Property InsProcess() As InsProcess
		Get
			Return m_InsProcess
		End Get
		Set(ByVal Value As InsProcess)
			m_InsProcess = Value
		End Set
	End Property

	Public Property CustumInsertMessage() As String
		Get
			Return m_CustumInsertMessage
		End Get
		Set(ByVal Value As String)
			m_CustumInsertMessage = Value
		End Set
	End Property

	Public Property Layer() As String
		Get
			Return m_Layer
		End Get
		Set(ByVal Value As String)
			m_Layer = Value
		End Set
	End Property

	''' <summary>
	''' Read only by the Mirror phase, which negates this reference's X scale.
	''' </summary>
	Public Property BlkTemp() As BlockReference
		Get
			Return m_BlkTemp
		End Get
		Set(ByVal Value As BlockReference)
			m_BlkTemp = Value
		End Set
	End Property

	Public Property ActualPoint() As Point3d
		Get
			Return m_ActualPoint
		End Get
		Set(ByVal Value As Point3d)
			m_ActualPoint = Value
		End Set
	End Property

	''' <summary>
	''' When True, Sampler returns OK without prompting, so a drag just reapplies the current state
	''' through Update.
	''' </summary>
	Public Property Refresh() As Boolean
		Get
			Return m_Refresh
		End Get
		Set(ByVal Value As Boolean)
			m_Refresh = Value
		End Set
	End Property

	Protected Overrides Function Sampler(prompts As JigPrompts) As SamplerStatus

		If m_Refresh Then Return SamplerStatus.OK
		Select Case m_InsProcess

			Case InsProcess.Insert

				Dim opt As New JigPromptPointOptions()
				' Enter is accepted, and 3D coordinates or other typed strings are allowed at the
				' insertion prompt.
				opt.UserInputControls = UserInputControls.NullResponseAccepted Or UserInputControls.NoZeroResponseAccepted Or UserInputControls.NoNegativeResponseAccepted Or UserInputControls.Accept3dCoordinates Or UserInputControls.AcceptOtherInputString
				opt.Message = vbCrLf & m_CustumInsertMessage & " ou "
				opt.Keywords.Add("Pointdebase", "Pointdebase", "Pointdebase", True, True)

				Dim res As PromptPointResult = prompts.AcquirePoint(opt)

				' The keyword is not acted on here; NoChange leaves the block where it is and the
				' Keyword status reaches the caller.
				If res.Status = PromptStatus.Keyword Then
					Select Case res.StringResult
						Case "Pointdebase"
					End Select
					Return SamplerStatus.NoChange

				ElseIf m_ActualPoint = res.Value Then
					Return SamplerStatus.NoChange
				End If

				m_ActualPoint = res.Value

			Case InsProcess.Rotate

				Dim ro As New JigPromptAngleOptions
				ro.Message = vbCrLf & "Spécifiez l'Angle de rotation ou <ESC> : "
				' The rubber-band angle is measured from the placement point, the same point
				' Update rotates about.
				ro.BasePoint = m_ActualPoint
				ro.UseBasePoint = True
				ro.UserInputControls = UserInputControls.NullResponseAccepted

				Dim Rt As PromptDoubleResult = prompts.AcquireAngle(ro)

				' Enter returns OK with m_Angle unchanged, ending the phase at the last previewed
				' angle.
				If Rt.Status = PromptStatus.None Then Return SamplerStatus.OK
				If Rt.Status = PromptStatus.OK Then
					If m_Angle = Rt.Value Then Return SamplerStatus.NoChange
					m_Angle = Rt.Value
				End If


			Case InsProcess.Mirror
				Dim ro As New JigPromptAngleOptions
				ro.Message = vbCrLf & "Spécifiez le point de symétrie ou <ESC> : "
				' The mirror angle is measured from the block's current position, not from the
				' cursor point.
				ro.BasePoint = CType(Entity, BlockReference).Position
				ro.UseBasePoint = True
				ro.UserInputControls = UserInputControls.NullResponseAccepted

				Dim Rt As PromptDoubleResult = prompts.AcquireAngle(ro)

				If Rt.Status = PromptStatus.None Then Return SamplerStatus.OK
				If Rt.Status = PromptStatus.OK Then
					If m_Angle = Rt.Value Then Return SamplerStatus.NoChange
					m_Angle = Rt.Value
				End If

		End Select

		Return SamplerStatus.OK
	End Function

	Protected Overrides Function Update() As Boolean
		Try

			Select Case m_InsProcess

				Case InsProcess.Insert

					' Moves the block so the cursor sits at the offset given by m_Vector from its
					' position.
					m_InsertPoint = m_ActualPoint.Subtract(m_Vector)
					CType(Entity, BlockReference).Position = m_InsertPoint

				Case InsProcess.Rotate
					' Incremental turn. Example with block rotation 0 and _ucsRot 0: a sampled 0.5
					' rad rotates by 0.5, m_CurAngle becomes 0.5, and a next sample of 0.7 rotates
					' by only 0.2.
					CType(Entity, BlockReference).TransformBy(Matrix3d.Rotation(m_Angle - m_CurAngle + _ucsRot, Vector3d.ZAxis, m_ActualPoint))
					m_CurAngle = CType(Entity, BlockReference).Rotation

				Case InsProcess.Mirror
					' The rotation is set absolutely each sample: the sampled angle plus half a
					' turn plus _ucsRot.
					CType(Entity, BlockReference).Rotation = m_Angle + Math.PI + _ucsRot
					' The X scale comes from BlkTemp rather than the dragged entity, so repeated
					' updates keep one flip instead of toggling it back. Example: BlkTemp scale
					' (1,1,1) gives (-1,1,1).
					Dim sc As New Scale3d(m_BlkTemp.ScaleFactors.X * -1, m_BlkTemp.ScaleFactors.Y, m_BlkTemp.ScaleFactors.Z)
					CType(Entity, BlockReference).ScaleFactors = sc


			End Select

		Catch ex As System.Exception
			Return False
		End Try

		Return True

	End Function

	''' <summary>
	''' Returns the jig's Entity, which is the BlockReference given to New with all applied changes.
	''' </summary>
	Public Function GetEntity() As Entity
		Return MyBase.Entity
	End Function

End Class

''' <summary>
''' Holds the settings for one block insertion. Both constructors run InitVar, so every option
''' starts at the same defaults and only the drawing and block names differ.
''' </summary>
Public Class CsInsertOptions

	Public Sub New()
		m_DwgName = String.Empty
		m_BlockName = String.Empty
		Call InitVar()
	End Sub

	Public Sub New(ByVal DwgName As String, ByVal BlockName As String)
		m_DwgName = DwgName
		m_BlockName = BlockName
		Call InitVar()
	End Sub

	Private Sub InitVar()
		m_InsertMessage = String.Empty
		m_StartPosition = New Point3d(0, 0, 0)
		m_PointBase = New Point3d(0, 0, 0)
		' The default scale is taken from CsAcFunctions.GetScaleFactor when the object is created,
		' not each time it is read.
		m_ScaleFactor = CsAcFunctions.GetScaleFactor()
		m_Rotation = 0
		m_LayerName = String.Empty
		' Colour index 7 is the default for the layer colour option.
		m_LayerIndexColor = 7
		' DynBlockAttributeColl is not set here and so starts as Nothing as well.
		m_DynBlockPropertyColl = Nothing
		' Rotation is enabled by default; mirroring, exploding and editable Z start disabled.
		m_Rotate = True
		m_Mirror = False
		m_Explode = False
		m_EnabledPosZ = False
	End Sub

	Private m_DwgName As String
	Public Property DwgName() As String
		Get
			Return m_DwgName
		End Get
		Set(ByVal Value As String)
			m_DwgName = Value
		End Set
	End Property

	Private m_BlockName As String
	Public Property BlockName() As String
		Get
			Return m_BlockName
		End Get
		Set(ByVal Value As String)
			m_BlockName = Value
		End Set
	End Property

	Private m_InsertMessage As String
	Public Property InsertMessage() As String
		Get
			Return m_InsertMessage
		End Get
		Set(ByVal Value As String)
			m_InsertMessage = Value
		End Set
	End Property

	Private m_StartPosition As Point3d
	Public Property StartPosition() As Point3d
		Get
			Return m_StartPosition
		End Get
		Set(ByVal Value As Point3d)
			m_StartPosition = Value
		End Set
	End Property

	Private m_PointBase As Point3d
	Public Property PointBase() As Point3d
		Get
			Return m_PointBase
		End Get
		Set(ByVal Value As Point3d)
			m_PointBase = Value
		End Set
	End Property

	Private m_ScaleFactor As Double
	Public Property ScaleFactor() As Double
		Get
			Return m_ScaleFactor
		End Get
		Set(ByVal Value As Double)
			m_ScaleFactor = Value
		End Set
	End Property

	Private m_Rotation As Double
	Public Property Rotation() As Double
		Get
			Return m_Rotation
		End Get
		Set(ByVal Value As Double)
			m_Rotation = Value
		End Set
	End Property

	Private m_LayerName As String
	Public Property LayerName() As String
		Get
			Return m_LayerName
		End Get
		Set(ByVal Value As String)
			m_LayerName = Value
		End Set
	End Property

	Private m_LayerIndexColor As Short
	Public Property LayerIndexColor() As Short
		Get
			Return m_LayerIndexColor
		End Get
		Set(ByVal Value As Short)
			m_LayerIndexColor = Value
		End Set
	End Property

	Private m_DynBlockPropertyColl As DynBlockPropertyColl
	Public Property DynBlockPropertyColl() As DynBlockPropertyColl
		Get
			Return m_DynBlockPropertyColl
		End Get
		Set(ByVal Value As DynBlockPropertyColl)
			m_DynBlockPropertyColl = Value
		End Set
	End Property

	Private m_DynBlockAttributeColl As DynBlockAttributeColl
	Public Property DynBlockAttributeColl() As DynBlockAttributeColl
		Get
			Return m_DynBlockAttributeColl
		End Get
		Set(ByVal Value As DynBlockAttributeColl)
			m_DynBlockAttributeColl = Value
		End Set
	End Property

	Private m_Rotate As Boolean
	Public Property Rotate() As Boolean
		Get
			Return m_Rotate
		End Get
		Set(ByVal Value As Boolean)
			m_Rotate = Value
		End Set
	End Property

	Private m_Mirror As Boolean
	Public Property Mirror() As Boolean
		Get
			Return m_Mirror
		End Get
		Set(ByVal Value As Boolean)
			m_Mirror = Value
		End Set
	End Property

	Private m_Explode As Boolean
	Public Property Explode() As Boolean
		Get
			Return m_Explode
		End Get
		Set(ByVal Value As Boolean)
			m_Explode = Value
		End Set
	End Property

	Private m_EnabledPosZ As Boolean
	Public Property EnabledPosZ() As Boolean
		Get
			Return m_EnabledPosZ
		End Get
		Set(ByVal Value As Boolean)
			m_EnabledPosZ = Value
		End Set
	End Property
End Class
