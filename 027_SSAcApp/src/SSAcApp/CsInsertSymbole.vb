' Provides AutoCAD commands that insert symbol blocks from drawing files, reinsert a copy of a
' picked block, replace selected blocks, and copy symbol information from one object to others,
' along with the event handlers of the CFInsertSym palette. Most state is held in Shared fields.
' The palette's BtnInsert handler loads the block definition, stores the layer, rotate, mirror and
' snap options and InsBlockName, and then queues SSINSERT, which reads those fields to do the
' insertion. In the same way, SSCOPYINFOS fills InsInformations and ObjProperties, and
' SSPASTEINFOS later writes them to the chosen objects. The two insert commands that change
' OSMODE, POLARANG and ANGBASE save the old values first and restore them in a Finally block.
' Option Compare Text makes every string "=" and Select Case comparison in this file
' case-insensitive, so "btnsouder" or a differently cased drawing path still matches.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Imports LorbeNia
Imports GarriVia
Imports MelviBex
Imports TelreNex
Imports JalteLio

Namespace SSAcApp
	''' <summary>
	''' The commands and handlers share data only through Shared fields, so a value set by one
	''' command or palette event is still there for later commands, whichever instance of the class
	''' AutoCAD uses to run them.
	''' </summary>
	Public Class CsInsertSymbole

		''' <summary>
		''' Registry section under HKEY_CURRENT_USER where this feature keeps its settings; it is
		''' also used as the caption of SSINSERT's message boxes.
		''' </summary>
		Public Const REG_SECTION_INSERTSYM As String = "SSINSERT"

		''' <summary>
		''' Block that SSINSERT inserts. The palette insert handler, SSINSERTEXT and
		''' SSINSERTSRCEENSYM set it. While it is Nothing or "", SSINSERT only shows a message,
		''' because in VB Nothing = "" is True.
		''' </summary>
		Private Shared InsBlockName As String
		Private Shared m_InsertCanceled As Boolean
		''' <summary>
		''' True when the last palette insert came from the button named "BtnSouder". SSINSERT then
		''' forces rotate on and mirror and explode off, and afterwards queues _SSOUDUREMIRR.
		''' </summary>
		Private Shared m_BtnSouder As Boolean
		Private Shared m_XRef As Double
		Private Shared m_YRef As Double
		Private Shared m_InsertMsg As String
		Private Shared m_RotateMsg As String
		Private Shared m_MirrorMsg As String
		Private Shared m_MoveMsg As String
		''' <summary>
		''' Shared symbol information. SSCOPYINFOS, the palette insert handler, SSINSERTSRCEENSYM
		''' and SetInfosInsertedBlock each replace it, so SSPASTEINFOS always pastes whichever of
		''' these ran last.
		''' </summary>
		Private Shared InsInformations As InformationItem
		Private Shared InsReference As ReferenceColl
		''' <summary>
		''' Properties captured by SSCOPYINFOS. When it is not Nothing, SSPASTEINFOS applies it to
		''' each target and also refreshes the quantity and length fields of InsInformations from
		''' that target.
		''' </summary>
		Private Shared ObjProperties As PropertiesColl

		''' <summary>
		''' The symbol palette. The Handles clauses below attach to whichever form is assigned here.
		''' It stays Nothing until SSINSERTSYM creates the form, and FormClosed sets it back to
		''' Nothing.
		''' </summary>
		Public Shared WithEvents ObjCFInsertSym As CFInsertSym

		Public Shared Last3DPoint As Point3d
		Public Shared Last2DPoint As Point3d
		Public Shared LastObjectId As ObjectId

		''' <summary>
		''' Set to False by SSINSERTSRCEENSYM.
		''' </summary>
		Public Shared AcVarsRestore As Boolean
		''' <summary>
		''' Holds the user's OSMODE, POLARANG and ANGBASE values. They are overwritten at the start
		''' of each SSINSERT or SSINSERTEXT run and written back in that command's Finally block.
		''' </summary>
		Public Shared InsHldOsmode As Integer
		Public Shared InsHldPolarAng As Double
		Public Shared InsHldAngBase As Double

		Public Shared InsertArgs As InsertEventArgs

		''' <summary>
		''' The handler is attached to the database of doc, or of the active document when doc is
		''' Nothing.
		''' </summary>
		Public Sub AddAppEvents(ByVal doc As Document)
			Dim Db As Database

			' Each call adds one more subscription, so repeated calls for the same database raise
			' ObjectAppended more than once; the Contains check there keeps any block reference id
			' from being stored twice.
			Try
				' Add "handlers" for all the events we want to care about
				Db = If(doc, Application.DocumentManager.MdiActiveDocument).Database

				' Is the most important one.
				' It's raised after the element has been added to the
				' database.

				AddHandler Db.ObjectAppended, AddressOf ObjectAppended

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show(Exp.ToString)
			End Try
		End Sub

		''' <summary>
		''' These properties wrap Shared fields. Setting one through any instance changes it for all
		''' instances and for the next SSINSERT run. Rotate and Mirror default to True; Move and
		''' Explode default to False.
		''' </summary>
		Private Shared m_Rotate As Boolean = True
		Public Property Rotate() As Boolean
			Get
				Return m_Rotate
			End Get
			Set(ByVal Value As Boolean)
				m_Rotate = Value
			End Set
		End Property

		Private Shared m_Mirror As Boolean = True
		Public Property Mirror() As Boolean
			Get
				Return m_Mirror
			End Get
			Set(ByVal Value As Boolean)
				m_Mirror = Value
			End Set
		End Property

		Private Shared m_Move As Boolean = False
		Public Property Move() As Boolean
			Get
				Return m_Move
			End Get
			Set(ByVal Value As Boolean)
				m_Move = Value
			End Set
		End Property

		Private Shared m_MoveRefSym As Boolean = False

		Public Property InsertMsg() As String
			Get
				Return m_InsertMsg
			End Get
			Set(ByVal Value As String)
				m_InsertMsg = Value
			End Set
		End Property

		Public Property RotateMsg() As String
			Get
				Return m_RotateMsg
			End Get
			Set(ByVal Value As String)
				m_RotateMsg = Value
			End Set
		End Property

		Public Property MirrorMsg() As String
			Get
				Return m_MirrorMsg
			End Get
			Set(ByVal Value As String)
				m_MirrorMsg = Value
			End Set
		End Property

		Public Property MoveMsg() As String
			Get
				Return m_MoveMsg
			End Get
			Set(ByVal Value As String)
				m_MoveMsg = Value
			End Set
		End Property

		Private Shared m_Explode As Boolean = False
		Public Property Explode() As Boolean
			Get
				Return m_Explode
			End Get
			Set(ByVal Value As Boolean)
				m_Explode = Value
			End Set
		End Property

		Public ReadOnly Property InsertCanceled() As Boolean
			Get
				Return m_InsertCanceled
			End Get
		End Property

		Private Shared m_InsToLayer As Boolean = True
		Public Property InsToLayer() As Boolean
			Get
				Return m_InsToLayer
			End Get
			Set(ByVal value As Boolean)
				m_InsToLayer = value
			End Set
		End Property

		''' <summary>
		''' Default target layer. SSINSERT creates it when it is missing, unless the layer comes
		''' from a CAD norm alias.
		''' </summary>
		Private Shared m_InsLayerName As String = "0"
		Public Property InsLayerName() As String
			Get
				Return m_InsLayerName
			End Get
			Set(ByVal Value As String)
				m_InsLayerName = Value
			End Set
		End Property

		''' <summary>
		''' Chooses SSINSERT's layer source: LayerName uses m_InsLayerName directly, while AliasName
		''' resolves the layer from the CAD norm alias named by m_InsItemName.
		''' </summary>
		Private Shared m_InsItemUse As cTypeList = cTypeList.LayerName
		Public Property InsItemUse() As cTypeList
			Get
				Return m_InsItemUse
			End Get
			Set(ByVal Value As cTypeList)
				m_InsItemUse = Value
			End Set
		End Property

		Private Shared m_InsItemName As String = String.Empty
		Public Property InsItemName() As String
			Get
				Return m_InsItemName
			End Get
			Set(ByVal Value As String)
				m_InsItemName = Value
			End Set
		End Property

		''' <summary>
		''' The 256 initial value can only come from this initializer or from direct field writes,
		''' because the setter below never stores it.
		''' </summary>
		Private Shared m_LayerIndexColor As Short = 256
		Public Property LayerIndexColor() As Short
			Get
				Return m_LayerIndexColor
			End Get
			Set(ByVal Value As Short)
				' Only values from 1 to 254 are kept; anything else becomes 7. For example, 0,
				' 255, 256 or 300 all give 7, and 30 stays 30.
				If Value > 0 And Value < 255 Then
					m_LayerIndexColor = Value
				Else
					m_LayerIndexColor = 7
				End If
			End Set
		End Property

		Private Shared m_LayerSetColor As Boolean = False
		Public Property LayerSetColor() As Boolean
			Get
				Return m_LayerSetColor
			End Get
			Set(ByVal Value As Boolean)
				m_LayerSetColor = Value
			End Set
		End Property

		''' <summary>
		''' Snap settings that SSINSERT applies. OSMODE is applied only when m_AcOsmode is True, and
		''' POLARANG only when m_AcPolarAng is True. m_POLARANG is in degrees and is converted to
		''' radians when applied. The palette insert handler replaces these defaults.
		''' </summary>
		Private Shared m_AcOsmode As Boolean = True
		Private Shared m_OSMODE As Integer = 4133
		Private Shared m_AcPolarAng As Boolean = True
		Private Shared m_POLARANG As Double = 90.0R
		Private Shared m_AcPTSmode As Boolean = False

		''' <summary>
		''' Entity that SetLayer moves onto m_InsLayerName.
		''' </summary>
		Private Shared bInsObjId As ObjectId = ObjectId.Null
		Private Shared bInsHexHandle As String = ""
		Private Shared Blk3dPoint As String = "0,0,0"
		Private Shared Blk2dPoint As String = "0,0,0"

		''' <summary>
		''' Ids of BlockReference objects appended to any database that AddAppEvents has hooked.
		''' This class only ever adds to the collection.
		''' </summary>
		Public Shared AppendedObjIds As New ObjectIdCollection
		Private Sub ObjectAppended(ByVal sender As Object, ByVal e As ObjectEventArgs)
			' Block references are recorded once each; the Contains test skips an id that is
			' already in the collection.
			If TypeOf e.DBObject Is BlockReference Then
				If Not AppendedObjIds.Contains(e.DBObject.ObjectId) Then
					Dim blkRef As BlockReference = CType(e.DBObject, BlockReference)
					AppendedObjIds.Add(e.DBObject.ObjectId)
				End If
			End If

			If TypeOf e.DBObject Is LayerTableRecord Then
				Dim acCurDoc As Document = Application.DocumentManager.MdiActiveDocument
				If acCurDoc.CommandInProgress = "" Then
					' Otherwise they do something like create a new["Unsaved Layer State"]
					If Application.DocumentManager.IsApplicationContext = True Then
						Return
					End If
					Dim lyrdef As LayerTableRecord = CType(e.DBObject, LayerTableRecord)
					If lyrdef.IsNewObject = False Then Return
				Else
					Return
				End If
			End If
		End Sub

		Private Sub PromptingForAngle(ByVal sender As Object, ByVal e As PromptAngleOptionsEventArgs)
		End Sub

		Private Sub PromptedForAngle(ByVal sender As Object, ByVal e As PromptDoubleResultEventArgs)
		End Sub

		' INSERT SYMBOLE  SS_INSERTSYM(  )
		<CommandMethod("SSINSERTEXT")>
		Public Sub InsertExt()

			Dim isCancel As Boolean

			' Every command in this class returns at once, without prompting, unless the licence
			' is valid.
			If Not CsApplication.AcLicence.IsValidLicence Then Return

			Dim acEde As Editor = Application.DocumentManager.MdiActiveDocument.Editor

			Try

				' You use a PromptStringOptions object to specify the
				' parameters of the prompt.

				Dim FullFilePath As String = ""
				Dim DynBlockName As String = ""
				Dim FolderPath As String = ""
				Dim FileName As String = ""
				Dim FilePath As String = ""
				' Starts as the drawing's scale factor; the scale typed by the user multiplies it.
				' For example, a drawing factor of 50 and a typed 2 give 100.
				Dim ScaleFactor As Double = (LorbeNia.CsAcFunctions.GetScaleFactor())

				Dim pStrOpts As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom du Fichier")

				' Allow the prompt to accept spaces
				' before calling GetString()
				pStrOpts.AllowSpaces = True

				Dim pStrRes As PromptResult = acEde.GetString(pStrOpts)

				' how did the user respond?
				Select Case pStrRes.Status

					' Cancel or Error stops every later prompt. None leaves FullFilePath empty,
					' and the insertion is then skipped without any message.
					Case PromptStatus.Cancel, PromptStatus.Error
						isCancel = True
					Case PromptStatus.None
						' Do nothing
					Case PromptStatus.OK
						' Removes double quotes so a quoted pasted path still works, trims it,
						' then converts it and substitutes the library part of the path.
						FullFilePath = pStrRes.StringResult.Replace(Chr(&H22), "").Trim
						FullFilePath = CsFileFolder.SubsFullPathFileBiblio(CsFileFolder.ConvertPath(FullFilePath))

					Case Else
						' Do nothing
				End Select

				If Not isCancel Then
					' You use a PromptStringOptions object to specify the
					' parameters of the prompt.
					Dim pStrOpts1 As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom du Bloc interne ou dynamique")

					' Allow the prompt to accept spaces
					' before calling GetString()
					pStrOpts1.AllowSpaces = True

					' Block name inside the file. An empty answer leaves DynBlockName as "", which
					' is passed on to GetBlocExt.
					Dim pStrRes1 As PromptResult = acEde.GetString(pStrOpts1)

					' how did the user respond?
					Select Case pStrRes1.Status
						Case PromptStatus.Cancel, PromptStatus.Error
							isCancel = True
						Case PromptStatus.None
							' Do nothing
						Case PromptStatus.OK
							DynBlockName = pStrRes1.StringResult.Replace(Chr(&H22), "").Trim

						Case Else
							' Do nothing
					End Select
				End If

				'   Spécifiez une Echelle : <1>:
				If Not isCancel Then

					Dim optDbl As Autodesk.AutoCAD.EditorInput.PromptDoubleOptions
					' Only positive, non-zero numbers are accepted, and 1.0 is offered as the
					' default, so taking the default keeps the drawing scale factor.
					optDbl = New Autodesk.AutoCAD.EditorInput.PromptDoubleOptions(vbCrLf & "Spécifiez une Echelle")
					With optDbl
						.AllowArbitraryInput = False
						.AllowNegative = False
						.AllowNone = False
						.AllowZero = False
						.UseDefaultValue = True
						.DefaultValue = 1.0R
					End With
					Dim resStatus As Autodesk.AutoCAD.EditorInput.PromptDoubleResult
					resStatus = acEde.GetDouble(optDbl)

					' Only Cancel stops here; an Error status falls to Case Else and the command
					' goes on.
					Select Case resStatus.Status
						Case PromptStatus.Cancel
							isCancel = True
						Case PromptStatus.None
							' Do nothing
						Case PromptStatus.OK
							ScaleFactor = resStatus.Value * ScaleFactor
						Case Else
							' Do nothing
					End Select
				End If

				If Not isCancel Then
					If Not FullFilePath = "" Then

						Try

							' Save User AutoCAD Env to be modified 
							InsHldOsmode = Application.GetSystemVariable("OSMODE")
							InsHldPolarAng = Application.GetSystemVariable("POLARANG")
							InsHldAngBase = Application.GetSystemVariable("ANGBASE")

							Application.SetSystemVariable("OSMODE", CInt(4133))
							' POLARANG is stored in radians, hence DegToRad; ANGBASE 0 puts zero
							' degrees along the positive X axis while the user picks.
							Application.SetSystemVariable("POLARANG", MelviBex.CsAcFunctions.DegToRad(45))
							Application.SetSystemVariable("ANGBASE", CInt(0))

							FolderPath = IO.Path.GetDirectoryName(FullFilePath)

							' A bare file name with no folder is looked up in the support root
							' folder.
							If FolderPath = String.Empty Then
								FolderPath = CsFileFolder.GetRacineSupportFolderPath
							End If

							FileName = IO.Path.GetFileName(FullFilePath)
							FilePath = DynBlockName
							' The block name typed earlier is passed as the third argument. An
							' empty result means the block could not be obtained, and nothing is
							' inserted.
							InsBlockName = CsBlocks.GetBlocExt(FolderPath, FileName, FilePath, True)

							If InsBlockName <> "" Then

								' instantiate insert objet
								Dim objInsOpt As New LorbeNia.CsInsertOptions("", InsBlockName)
								' In this command, rotate is fixed on and mirror and explode off.
								' The layer comes from CsXrecord, and the Z position option is
								' read from the registry, defaulting to False.
								With objInsOpt
									.LayerName = CsXrecord.LayerName
									.ScaleFactor = ScaleFactor
									.Rotate = True
									.Mirror = False
									.Explode = False
									.EnabledPosZ = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER,
																		 REG_SECTION_INSERTSYM,
																		 "EnabledPositionZ", False)
								End With

								Dim acBlkRef As BlockReference
								' Unlike SSINSERT, no symbol information is copied onto this
								' reference.
								acBlkRef = CsInsertDynBlock.InsertDynBlock(objInsOpt)

							End If

						Catch Exp As Autodesk.AutoCAD.Runtime.Exception
							acEde.WriteMessage(vbCrLf & "*Error SSINSERTEXT*")
						Finally
							' restore AutoCAD envs
							Application.SetSystemVariable("OSMODE", InsHldOsmode)
							Application.SetSystemVariable("POLARANG", InsHldPolarAng)
							Application.SetSystemVariable("ANGBASE", InsHldAngBase)
						End Try

					End If
				End If

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				acEde.WriteMessage(vbCrLf & "*Error SSINSERTEXT*")
			End Try

		End Sub

		<CommandMethod("SSINSERT")>
		Public Sub CmdInsert()

			If Not CsApplication.AcLicence.IsValidLicence Then Return

			Dim acEde As Editor = Application.DocumentManager.MdiActiveDocument.Editor

			Try

				' Nothing also counts as empty here, so a first run before any palette insert
				' reaches this message.
				If InsBlockName = "" Then

					MessageBox.Show("AUCUN NOM DE BLOC DANS LA FILE D'ATTENTE", REG_SECTION_INSERTSYM)

				Else

					Dim ScaleFactor As Double = (LorbeNia.CsAcFunctions.GetScaleFactor())
					' Saved before the inner Try so the Finally block always has values to
					' restore.
					InsHldOsmode = Application.GetSystemVariable("OSMODE")
					InsHldPolarAng = Application.GetSystemVariable("POLARANG")
					InsHldAngBase = Application.GetSystemVariable("ANGBASE")
					Dim acBlkRef As BlockReference = Nothing
					Try
					' Each snap change depends on its palette flag, while ANGBASE is always set to
					' 0 for the duration of the insertion.
					If m_AcOsmode Then Application.SetSystemVariable("OSMODE", CInt(m_OSMODE))
					If m_AcPolarAng Then Application.SetSystemVariable("POLARANG", MelviBex.CsAcFunctions.DegToRad(m_POLARANG))
					Application.SetSystemVariable("ANGBASE", CInt(0))

					Dim objInsOpt As New LorbeNia.CsInsertOptions("", InsBlockName)
					' The weld button ignores the palette's rotate, mirror and explode choices and
					' uses fixed ones.
					If m_BtnSouder Then
						With objInsOpt
							.ScaleFactor = ScaleFactor
							.Rotate = True
							.Mirror = False
							.Explode = False
						End With
					Else
						With objInsOpt
							.ScaleFactor = ScaleFactor
							.Rotate = m_Rotate
							.Mirror = m_Mirror
							.Explode = m_Explode
						End With
					End If

					' These are applied first and may be replaced just below when an alias layer
					' resolves.
					With objInsOpt
						.LayerName = m_InsLayerName
						.LayerIndexColor = m_LayerIndexColor
					End With

					' In alias mode the layer comes from the CAD norm alias, with "0" and colour 7
					' as defaults. The stored layer name and colour are replaced when that layer
					' exists or is newly created.
					If m_InsItemUse = cTypeList.AliasName Then

						' OrElse means CreateLayer runs only when the alias layer is missing. When
						' resolved, the shared name and colour are overwritten and stay in use for
						' later inserts.
						Dim Layer As LayerItem = CsAcCadNormes.GetAliasLayer(m_InsItemName, "0", 7, TypeCadNorm.Layer, False)
						If CsLayers.ExistLayer(Layer.LayerName) OrElse CsLayers.CreateLayer(Layer, True, False).IsValid Then
							m_InsLayerName = Layer.LayerName
							m_LayerIndexColor = Layer.ColorIndex
							With objInsOpt
								.LayerName = m_InsLayerName
								.LayerIndexColor = m_LayerIndexColor
							End With
						End If

					Else
						' In layer-name mode a missing layer is created with a Continuous linetype
						' and the option's colour. An empty name skips the check, and creation is
						' left out.
						If InsLayerName <> String.Empty Then
							If Not CsLayers.ExistLayer(InsLayerName) Then
								Dim Layer As New LayerItem
								With Layer
									.LayerName = objInsOpt.LayerName
									.Freeze = False
									.LayerOn = True
									.Lock = False
									.ColorIndex = objInsOpt.LayerIndexColor
									.LineType = "Continuous"
									.ColorBitmap = Nothing
								End With
								CsLayers.CreateLayer(Layer, True, False)
							End If
						End If
					End If

					' Same per-user registry switch as in the other insert commands, defaulting to
					' False.
					objInsOpt.EnabledPosZ = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER,
																 REG_SECTION_INSERTSYM,
																 "EnabledPositionZ", False)

					' A Nothing result skips both the explode step and the information step below.
					acBlkRef = CsInsertDynBlock.InsertDynBlock(objInsOpt)

					' objInsOpt.Explode must allways be false to set infos when insert
					If acBlkRef IsNot Nothing Then
						' Exploded pieces go to the current layer and no information is written.
						' Otherwise SetInfosInsertedBlock copies the definition's information onto
						' the new reference.
						If objInsOpt.Explode Then
							Dim LayerName As String = CsLayers.GetCurLayerName
							If CsBlocks.ExplodeBlock(acBlkRef, LayerName, False) Then

							End If
						Else
							SetInfosInsertedBlock(acBlkRef)
						End If
					End If

					Finally
					' restore AutoCAD envs
					Application.SetSystemVariable("OSMODE", InsHldOsmode)
					Application.SetSystemVariable("POLARANG", InsHldPolarAng)
					Application.SetSystemVariable("ANGBASE", InsHldAngBase)
					End Try

					' Souder
					If m_BtnSouder And acBlkRef IsNot Nothing Then
						If acBlkRef.BlockId.IsValid And Not acBlkRef.BlockId.IsErased Then
							Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_SSOUDUREMIRR" & Chr(13), False, False, True)
						End If
					End If

				End If

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				acEde.WriteMessage(vbCrLf & "*SSINSERT Error*")
				' Only AutoCAD runtime exceptions are caught here; they are reported both on the
				' command line and in a dialog.
				MessageBox.Show("Une Erreur c'est produite lors de l'insertion d'un symbole !." & vbCrLf & Exp.Message, REG_SECTION_INSERTSYM,
								MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

		End Sub

		<CommandMethod("SSINSERTSYM")>
		Public Sub CmdInsertSym()

			If Not CsApplication.AcLicence.IsValidLicence Then Return

			Dim acEde As Editor = Application.DocumentManager.MdiActiveDocument.Editor

			' Reads the last CFC code, defaulting to "SS_S". The material is then read from a
			' per-CFC subkey, for example SSINSERT\SS_S.
			Dim CurrentCFC As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER,
														REG_SECTION_INSERTSYM, "CurCFC", "SS_S", False)
			Dim CurrentUserKey = IO.Path.Combine(REG_SECTION_INSERTSYM, CurrentCFC)
			Dim CurrentMateriel As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, CurrentUserKey,
																"CurMateriel", "GEBERIT PE", False)

			' Each keyword maps to a CFC code; for example, "Ventilation" gives "SS_V". Defaut,
			' Enter and Cancel keep the registry value, and matching ignores case.
			Dim DlgKeys As New PromptKeywordOptions(vbCrLf + "CFC : ")
			DlgKeys.Keywords.Add("Chauffage")
			DlgKeys.Keywords.Add("Ventilation")
			DlgKeys.Keywords.Add("Sanitaire")
			DlgKeys.Keywords.Add("Electricité")
			DlgKeys.Keywords.Add("Defaut")
			DlgKeys.Keywords.Default = "Defaut"
			DlgKeys.AllowNone = True
			Dim DlgRes As PromptResult = acEde.GetKeywords(DlgKeys)
			Select Case DlgRes.Status
				Case PromptStatus.Cancel
				Case PromptStatus.None
				Case PromptStatus.OK
					Select Case DlgRes.StringResult
						Case "Chauffage"
							CurrentCFC = "SS_C"
						Case "Ventilation"
							CurrentCFC = "SS_V"
						Case "Sanitaire"
							CurrentCFC = "SS_S"
						Case "Electricité"
							CurrentCFC = "SS_E"
					End Select
			End Select

			' The material prompt rejects spaces and offers the stored material as its default.
			Dim PromptStrName As New PromptStringOptions("Matériel : ") With {
				.AllowSpaces = False,
				.DefaultValue = CurrentMateriel,
				.UseDefaultValue = True
			}
			Dim DlgResName As PromptResult = acEde.GetString(PromptStrName)
			Select Case DlgResName.Status
				Case PromptStatus.None
				Case PromptStatus.OK
					If DlgResName.StringResult <> "" Then

						CurrentMateriel = DlgResName.StringResult

						' Rebuilt because the keyword answer may have changed CurrentCFC. The
						' material is then saved under both LastSelected and CurMateriel for that
						' CFC. The chosen CFC code itself is not written back here.
						CurrentUserKey = IO.Path.Combine(REG_SECTION_INSERTSYM, CurrentCFC)

						CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER,
											CurrentUserKey, "LastSelected", CurrentMateriel, False)
						'              Nom de l'objet UserKey, Nom de l'Entrée , Valeur de l'Entrée 
						CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, CurrentUserKey,
											"CurMateriel", CurrentMateriel, False)
					End If
			End Select

			Try

				' Only one palette exists at a time. If it is already open, it is switched to the
				' chosen CFC and shown again instead of being created.
				If ObjCFInsertSym Is Nothing Then

					ObjCFInsertSym = New CFInsertSym()
					With ObjCFInsertSym
						.DataSet_Datas = CType(CsApplication.ObjPinsertServer.DataSetPinsert, DataSet)
						.DataSource = CsApplication.ObjPinsertServer.Connection.DataSource
						.DataSet_CadNorm = CsApplication.ObjAcDatasServer.DataSetCadNorm
						.Tarif = CsApplication.ObjCatalogueServer.Tarif
						.DataSourceCatalogue = CsApplication.ObjCatalogueServer.Connection.DataSource
						.CFC = CurrentCFC
						' The view and show mode come from registry DWORDs (defaults 2 and 0) cast
						' to the palette's enums.
						.Vue = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER,
																REG_SECTION_INSERTSYM, "CurVue",
																2, False), TypeView)
						.ShowMode = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER,
																REG_SECTION_INSERTSYM, "OptFloatWindow",
																0, False), ShowModes)
						.FormShowMode = frmShowMode.Modeless
						' Passes the active drawing window's handle and the current layer list to
						' the palette before it is shown.
						.HandleDoc = Application.DocumentManager.MdiActiveDocument.Window.Handle
						.LayerColl = CsLayers.LstLayers(False, False)

						' ShowModelessDialog returns at once, and later work is done through the
						' palette events handled below.
						Application.ShowModelessDialog(ObjCFInsertSym)

						Select Case .DialogResult
							Case DialogResult.None, DialogResult.Cancel
								' Nothing to do
							Case DialogResult.OK
								' Nothing to do
						End Select
					End With

				Else
					ObjCFInsertSym.RefreshCFC(CurrentCFC)
					ObjCFInsertSym.Visible = True
				End If

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				acEde.WriteMessage(vbCrLf & "*SSINSERTSYM Error*")
				MessageBox.Show("Une Erreur c'est produite lors de l'ouverture de la gestion de symboles!." & vbCrLf & Exp.Message, "SSINSERTSYM",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End Sub

		<CommandMethod("SSINSERTSRCEENSYM")>
		Public Sub CmdInsertScreenSym()

			If Not CsApplication.AcLicence.IsValidLicence Then Return

			' Picks a block, copies its name, dynamic properties, layer, colour and scale, and
			' inserts a new copy. It then sets InsBlockName so that a later SSINSERT repeats the
			' same block.
			Dim db As Database = HostApplicationServices.WorkingDatabase

			' Start a transaction
			Dim Tr As Transaction = db.TransactionManager.StartTransaction()

			Try

				Using Tr

					' Get Obj Entity
					Dim objId As ObjectId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un objet SELREVEL ou un bloc : ")
					' A null id, when nothing is picked, skips all work, and the transaction is
					' committed with no changes.
					If objId <> ObjectId.Null Then

						' Get XData in layer 0 
						InsInformations = CsSymInformations.GetXrdInformations(objId)
						If InsInformations IsNot Nothing Then
							InsReference = CsSymReference.GetCollReference(objId)
							If InsReference IsNot Nothing Then
								If InsReference.Count > 0 Then
								End If
							End If
						End If

						Dim acObj As Entity = Tr.GetObject(objId,
									  OpenMode.ForRead, False)

						' Entities that are not block references are read but nothing is inserted.
						If TypeOf acObj Is BlockReference Then

							Dim blRef As BlockReference = CType(acObj, BlockReference)

							Dim blkTbr As BlockTableRecord = Tr.GetObject(blRef.BlockTableRecord, OpenMode.ForRead, False)
							Dim BlockName As String = blkTbr.Name
							' A dynamic block reference can point to an anonymous definition whose
							' name is not the source block's name, so the name is resolved through
							' GetDynBlocName.
							If blkTbr.IsDynamicBlock Or blkTbr.IsAnonymous Then
								BlockName = CsDynBlocks.GetDynBlocName(blRef)
							End If

							' Get DynBlock Properties
							Dim DynPropColl As DynBlockPropertyColl = Nothing
							If blRef.IsDynamicBlock Then
								If blRef.DynamicBlockReferencePropertyCollection.Count > 0 Then
									DynPropColl = New DynBlockPropertyColl
									' Every dynamic property except Origin is copied by name and
									' value, so the new insert is given the same property values.
									For Each prop As DynamicBlockReferenceProperty In blRef.DynamicBlockReferencePropertyCollection
										' Do not include Origin property
										If prop.PropertyName <> "Origin" Then
											Dim DynProp As New DynBlockProperty
											With DynProp
												.PropertyName = prop.PropertyName
												.Value = prop.Value
											End With
											DynPropColl.Add(DynProp)
										End If
									Next
								End If
							End If

							' These shared flags stay set after this command and also apply to
							' later SSINSERT runs.
							m_Mirror = True
							m_Move = True
							m_Rotate = True

							' Get Layer
							m_InsLayerName = blRef.Layer
							m_InsToLayer = True
							' Written to the field directly, bypassing the LayerIndexColor clamp,
							' so a colour of 256 from the picked reference is kept.
							m_LayerIndexColor = blRef.ColorIndex
							m_LayerSetColor = True
							AcVarsRestore = False

							Dim ScaleFactor As Double = (LorbeNia.CsAcFunctions.GetScaleFactor())

							' instantiate insert objet
							Dim objInsOpt As New LorbeNia.CsInsertOptions("", BlockName)
							With objInsOpt
								.DynBlockPropertyColl = DynPropColl
								.LayerName = m_InsLayerName
								' The copy keeps the picked reference's scale instead of the
								' drawing scale factor.
								.ScaleFactor = Math.Abs(blRef.ScaleFactors.X)
								.Rotate = True
								.Mirror = True
								.Explode = False
							End With
							objInsOpt.EnabledPosZ = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER,
																		  REG_SECTION_INSERTSYM,
																		  "EnabledPositionZ", False)

							Dim acBlkRef As BlockReference = CsInsertDynBlock.InsertDynBlock(objInsOpt)

							' set infos for bloc insert
							If acBlkRef IsNot Nothing Then
								SetInfosInsertedBlock(acBlkRef)
							End If

							' Set only after a block reference was handled, so picking another
							' kind of entity leaves the queued block unchanged.
							InsBlockName = BlockName

						End If

						' Clean up ...
						acObj.Dispose()
					End If

					' Make the changes to the Database persistent
					Tr.Commit()

				End Using

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Une Erreur c'est produite lors de la copie d'un symbole !." & vbCrLf & Exp.Message, "SSINSERTSRCEENSYM",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

		End Sub

		''' <summary>
		''' UsePickSet lets objects selected before the command was started be used as its
		''' selection.
		''' </summary>
		<CommandMethod("SSREPLACESYM", CommandFlags.UsePickSet)>
		Public Sub ReplaceSym()

			If Not CsApplication.AcLicence.IsValidLicence Then Return

			Dim acEde As Editor = Application.DocumentManager.MdiActiveDocument.Editor
			Dim db As Database = HostApplicationServices.WorkingDatabase
			Dim Tr As Transaction = db.TransactionManager.StartTransaction()
			Dim RepOk As Boolean

			Try

				Using Tr

					Dim selectionRes As PromptSelectionResult = acEde.SelectImplied()

					' Error means no pre-selection exists, so the user is asked for a single
					' object. Otherwise the pre-selection is used and then cleared by passing
					' Nothing.
					If selectionRes.Status = PromptStatus.Error Then

						Dim selectOptions As New PromptSelectionOptions

						selectOptions.SingleOnly = True
						selectOptions.MessageForAdding = vbLf & "Sélectionnez un objet SELREVEL ou un bloc : "

						selectionRes = acEde.GetSelection(selectOptions)

					Else

						Dim oldImpliedSelection() As ObjectId = Nothing
						acEde.SetImpliedSelection(oldImpliedSelection)

					End If

					If selectionRes.Status = PromptStatus.OK Then

						Dim objIds() As ObjectId = selectionRes.Value.GetObjectIds()
						For Each objId As ObjectId In objIds

							' Each selected object is opened for write. Only block references are
							' replaced; other entities are just disposed.
							Dim acObj As Entity = CType(Tr.GetObject(objId, OpenMode.ForWrite, False), Entity)

							If TypeOf (acObj) Is BlockReference Then

								Dim blRef As BlockReference = CType(acObj, BlockReference)
								RepOk = True

								Dim objInsOpt As New CsReplaceOptions
								With objInsOpt
									.Rotate = True
									.Mirror = True
								End With
								' Replaces the block with rotate and mirror enabled, then redraws
								' the reference.
								CsBlockReplace.ReplaceBlock(objInsOpt, blRef)

								blRef.Draw()

							End If

							acObj.Dispose()
						Next

						' The warning appears only when the selection held no block reference at
						' all. The transaction is committed in either case.
						If Not RepOk Then
							MessageBox.Show("Aucun bloc dans la sélection !.", "Replace des symboles", MessageBoxButtons.OK, MessageBoxIcon.Warning)
						End If

					End If

					Tr.Commit()

				End Using

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception

				acEde.WriteMessage(vbCrLf & "*Erreur* ReplaceSym")

			End Try

		End Sub

		<CommandMethod("SSCOPYINFOS")>
		Public Shared Sub CopyInfos()

			If Not CsApplication.AcLicence.IsValidLicence Then Return

			' Get Obj Entity
			Dim objId As ObjectId = CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet : ")

			' When nothing is picked, the earlier copies stay untouched.
			If objId <> ObjectId.Null Then
				' Reset Copy objects
				ObjProperties = Nothing
				InsInformations = Nothing

				InsInformations = CsSymInformations.GetInformations(objId)

				' Get XData in layer 0 
				If InsInformations Is Nothing Then
					MessageBox.Show("Cette Objet ne contient pas d'informations !.", "Informations SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Return
				Else
					' Actualisation des Références
					Dim LstRef As ReferenceColl = CsSymReference.GetCollReference(objId)
					If LstRef IsNot Nothing Then
						If LstRef.Count > 0 Then
							InsInformations.Reference = LstRef
						End If
					End If
				End If

				' Get Objet Properties
				Dim ObjsProperties As New CsSymProperties
				' Properties are captured only when the object has them; otherwise SSPASTEINFOS
				' pastes information alone.
				Dim ObjProp As Boolean = ObjsProperties.AsProperties(objId)
				If ObjProp Then
					ObjProperties = ObjsProperties.GetAt(objId)
					If ObjProperties.Count > 0 Then
					End If
				End If

			End If

		End Sub

		<CommandMethod("SSPASTEINFOS")>
		Public Shared Sub PasteInfos()

			If Not CsApplication.AcLicence.IsValidLicence Then Return

			' The paste is refused only when neither properties nor information were copied.
			If ObjProperties Is Nothing And InsInformations Is Nothing Then
				MessageBox.Show("Aucune information à coller !.", "Informations SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return
			End If

			' Get Objs Entity
			Try
				Dim ObjEntity As New ObjectIdCollection
				ObjEntity = CsGetEntity.GetSelection(vbCrLf & "Sélectionnez des Objets : ")
				Dim objId As ObjectId

				' With properties present, each target gets them and its length is recalculated.
				' The quantity and length values read back from that target are then written into
				' the shared InsInformations before it is stored, so after the loop it holds the
				' last target's values.
				If ObjProperties IsNot Nothing Then
					For Each inId As ObjectId In ObjEntity
						objId = inId
						Dim objsProperties As New CsSymProperties
						objsProperties.SetAt(objId, ObjProperties)

						Dim objLgr As New CsObjProperties
						Call objLgr.MajLength(objId, True)

						If InsInformations IsNot Nothing Then

							Dim CurItem As PropertiesColl = objsProperties.GetAt(objId)
							With InsInformations
								.Qte = CurItem.Item(cSymbProp.QTE).Data
								.PrpLongueur = CurItem.Item(cSymbProp.PRP_LENGTH).Data
								.PrpLtotal = CurItem.Item(cSymbProp.PRP_LTOTAL).Data
							End With

							' Existing information is cleared first so nothing from the target's
							' earlier information remains alongside the new values.
							CsSymInformations.ClearInformation(objId, True)
							CsSymInformations.SetInformations(objId, InsInformations)

						End If

					Next
				Else
					' With information only, it is written to each target as is, without clearing
					' first.
					If InsInformations IsNot Nothing Then
						For Each inId As ObjectId In ObjEntity
							objId = inId
							CsSymInformations.SetInformations(objId, InsInformations)
						Next
					End If
				End If

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Erreur lors du collage des informations !." & vbCrLf & Exp.Message, "Informations SELREVEL",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

		End Sub

		''' <summary>
		''' Opens each drawing chosen in the palette's explorer and zooms it to extents and scale
		''' while its document is locked. Files that are missing or already open are skipped.
		''' </summary>
		Private Shared Sub ObjCFInsertSym_OpenDwg(sender As Object, e As CFInsertSym.DwgExplorerEventArgs) Handles ObjCFInsertSym.OpenDwg

			Try
				Dim itemsSel As List(Of IO.FileInfo) = e.ItemsSelected
				For Each item As IO.FileInfo In itemsSel
					Dim f As IO.FileInfo = item
					Dim ObjDoc As Document = OpenDwgFile(f.FullName)
					If ObjDoc IsNot Nothing Then
						Dim Lock As DocumentLock = ObjDoc.LockDocument
						CsZoom.ZoomExtents()
						CsZoom.ZoomScale()
						Lock.Dispose()
					End If
				Next
			Catch ex As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Open Dwg File Error :" & vbCrLf & vbCrLf & ex.Message, "Open Dwg File",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

		End Sub

		''' <summary>
		''' Returns Nothing when the file does not exist, when a document with the same name is
		''' already open (compared case-insensitively), or when opening throws. Open with False
		''' opens the drawing for writing.
		''' </summary>
		Private Shared Function OpenDwgFile(DwgName As String) As Document
			Dim acDoc As Document = Nothing

			Try
				If IO.File.Exists(DwgName) Then
					Dim docMgr As DocumentCollection = Application.DocumentManager
					Dim newDoc As Document
					For Each curDoc As Document In docMgr
						If curDoc.Name = DwgName Then
							Return Nothing
						End If
					Next
					newDoc = docMgr.Open(DwgName, False)
					acDoc = newDoc
				End If

			Catch ex As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Open Dwg File Error :" & vbCrLf & vbCrLf & ex.Message, "Open Dwg File",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
				acDoc = Nothing
			End Try

			Return acDoc

		End Function

		''' <summary>
		''' Runs from the modeless palette outside any command, hence the document lock. It either
		''' opens drawings or loads the chosen block and options into the shared fields, then queues
		''' _SSINSERT to do the insertion.
		''' </summary>
		Private Shared Sub ObjCFInsertSym_BtnInsert(sender As Object, e As InsertEventArgs) Handles ObjCFInsertSym.BtnInsert

			Dim docCol As DocumentCollection = Application.DocumentManager
			Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
			Dim acEde As Editor = Application.DocumentManager.MdiActiveDocument.Editor

			Try
				' Lock the current documents
				Using acDoc.LockDocument()

					Dim FullPath As String
					Dim curLayer As String

					' The insertion or opening goes ahead only when the combined folder and file
					' name points to an existing file.
					FullPath = CsFileFolder.AddDirSep(e.FilePath) & e.FileName
					If FullPath <> "" Then
						If IO.File.Exists(FullPath) Then

							' Captured first; it becomes the insertion layer when the palette's
							' insert-to-layer option is off.
							curLayer = CsLayers.GetCurLayerName

							Dim NewFilePath As String = e.FilePath
							Dim FileName As String = e.FileName
							Dim FilePath As String = e.DynBlockName
							Dim IsDynamic As Boolean = e.IsDynamic

							If e.OpenDwg Then

								' With several files selected, each is opened in turn. One Try
								' wraps the loop, so the first failure stops the remaining opens.
								If e.SelectedDwgFiles.Count > 1 Then
									Try
										For Each FileName In e.SelectedDwgFiles
											' Open ssock File
											docCol.Open(FileName, False)
										Next
									Catch Exp As Autodesk.AutoCAD.Runtime.Exception
										MessageBox.Show(Exp.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
									End Try
								Else
									' Open ssock File
									docCol.Open(FullPath, False)
								End If

							Else

								' Palette options are copied into the shared fields that SSINSERT
								' reads.
								InsInformations = e.SymInformations
								InsReference = e.InsReferences

								m_Rotate = e.RotateSym
								m_Mirror = e.MirrorSym
								m_Move = e.MoveSym
								m_MoveRefSym = e.MoveRefSym
								m_XRef = e.XRef
								m_YRef = e.YRef
								m_AcOsmode = e.AcOsmode
								m_OSMODE = e.OSMODE
								m_AcPolarAng = e.AcPolarAng
								m_POLARANG = e.POLARANG
								m_AcPTSmode = e.AcPTSmode

								' Layer Data
								m_InsToLayer = e.InsToLayer
								If m_InsToLayer Then
									m_InsLayerName = e.InsLayerName
								Else
									m_InsLayerName = curLayer
								End If
								m_InsItemUse = e.InsItemUse
								m_InsItemName = e.InsItemName
								' The colour comes from the chosen layer, with 7 as the fallback,
								' and is stored directly without the property's range check.
								m_LayerIndexColor = CsLayers.GetLayerIndexColor(m_InsLayerName, 7)
								m_LayerSetColor = True
								m_Explode = e.Explode


								' A copy of the insert options, stored on the block definition
								' together with the information when the palette supplies
								' information.
								Dim objItem As New InsOptionsItem
								With objItem
									.InsLayerName = m_InsLayerName
									.InsToLayer = m_InsToLayer
									.InsItemUse = m_InsItemUse
									.InsItemName = m_InsItemName
									.RotateSym = m_Rotate
									.MirrorSym = m_Mirror
									.MoveSym = m_Move
									.MoveRefSym = e.MoveRefSym
									.XRef = e.XRef
									.YRef = e.YRef
									.Explode = e.Explode
									.AcOsmode = e.AcOsmode
									.AcPTSmode = e.AcPTSmode
									.OSMODE = e.OSMODE
									.POLARANG = e.POLARANG
									.AcPolarAng = e.AcPolarAng
								End With

								Dim objId As ObjectId

								' With no block name, the whole file becomes the block, named
								' after the file without its extension; for example, WC.dwg gives
								' WC. Otherwise the named dynamic block inside the file is loaded
								' and that name is used.
								If FilePath = "" Then
									objId = CsBlocks.GetBlockFile(NewFilePath, FileName)
									If objId.IsValid And Not objId.IsErased Then
										InsBlockName = IO.Path.GetFileNameWithoutExtension(e.FileName)
										' setInfos
										If e.AsInformations Then
											CsSymInformations.SetInformations(objId, InsInformations)
											CsInsertOptions.SetInsOptions(objId, objItem)
										End If
									Else
										' Clearing the name on failure makes the queued SSINSERT
										' show its no-block message instead of inserting an older
										' block.
										InsBlockName = ""
									End If
								Else
									objId = CsDynBlocks.GetDynBlocExt(NewFilePath, FileName, FilePath, False, True)
									If objId.IsValid And Not objId.IsErased Then
										InsBlockName = FilePath
										' setInfos
										If e.AsInformations Then
											CsSymInformations.SetInformations(objId, InsInformations)
											CsInsertOptions.SetInsOptions(objId, objItem)
										End If
									Else
										InsBlockName = ""
									End If
								End If

								' Only the button named "BtnSouder" (compared ignoring case) makes
								' SSINSERT use the weld path. The insertion itself runs when the
								' queued SSINSERT executes after this handler returns.
								If e.BtnName = "BtnSouder" Then
									m_BtnSouder = True
								Else
									m_BtnSouder = False
								End If

								' Insert Symb
								Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_SSINSERT" & Chr(13), False, False, True)

							End If
						End If
					End If
				End Using

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				acEde.WriteMessage(vbCrLf & "*Error InsertSym*")
			End Try

		End Sub

		Private Shared Sub ObjCFInsertSym_FormClosing(sender As Object, e As FormClosingEventArgs) Handles ObjCFInsertSym.FormClosing
			' When the user closes the palette, the CFC is reset to "SS_S" and the material and
			' type entries at the section root are cleared; other close reasons keep them.
			Select Case e.CloseReason
				Case CloseReason.UserClosing
					CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_INSERTSYM, "CurCFC", "SS_S", False)
					CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_INSERTSYM, "CurMateriel", String.Empty, False)
					CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_INSERTSYM, "CurType", String.Empty, False)
					CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_INSERTSYM, "CurTypeSymbole", String.Empty, False)
				Case CloseReason.None
			End Select
		End Sub

		Private Shared Sub ObjCFInsertSym_FormClosed(sender As Object, e As FormClosedEventArgs) Handles ObjCFInsertSym.FormClosed

			' Clearing the reference makes the next SSINSERTSYM build a new palette instead of
			' trying to show this closed one.
			ObjCFInsertSym = Nothing

		End Sub

		''' <summary>
		''' Merges the palette's dataset changes into the server dataset and saves everything. The
		''' error flag and the added, deleted and modified counts go back through the event
		''' arguments; a caught exception sets the error flag as well.
		''' </summary>
		Private Shared Sub ObjCFInsertSym_DataUpdated(sender As Object, e As UpdateDataEndEventArgs) Handles ObjCFInsertSym.DataUpdated
			Try

				' Merge Change
				CsApplication.ObjPinsertServer.DataSetPinsert.Merge(e.DataSetChange)

				Dim updDataStatus As UpdateDataEndStatus = CsApplication.ObjPinsertServer.UpdateAllsDatas
				If updDataStatus.UpdateError Then
					e.UpdateError = True
				Else
					e.UpdateError = False
				End If
				e.DatasAdded = updDataStatus.DatasAdded
				e.DatasDeleted = updDataStatus.DatasDeleted
				e.DatasModified = updDataStatus.DatasModified

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Erreur lors de l'enregistrement des Listes de symboles !." & vbCrLf & Exp.Message, "UpdateDatas",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
				e.UpdateError = True
			End Try

		End Sub

		''' <summary>
		''' Reads the symbol information from the block definition, using the dynamic definition for
		''' dynamic references. It stamps the new reference's handle value into it and writes it
		''' onto the reference. The result is True whenever no exception occurs, even when no
		''' information was found.
		''' </summary>
		Private Shared Function SetInfosInsertedBlock(RefBlock As BlockReference) As Boolean

			Dim bResult As Boolean
			Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
			Dim db As Database = HostApplicationServices.WorkingDatabase

			' Start a transaction
			Dim Trans As Transaction = db.TransactionManager.StartTransaction()
			Try
				Using Trans
					' Get Bloc Informations 
					' test bloc is annonymous bloc
					Dim blTbr As BlockTableRecord
					If RefBlock.IsDynamicBlock Then
						blTbr = CType(Trans.GetObject(RefBlock.DynamicBlockTableRecord, OpenMode.ForRead, False), BlockTableRecord)
					Else
						blTbr = CType(Trans.GetObject(RefBlock.BlockTableRecord, OpenMode.ForRead, False), BlockTableRecord)
					End If

					' Only definitions that have an extension dictionary are read. The shared
					' InsInformations is replaced by what is found there.
					If blTbr.ExtensionDictionary.IsValid = True Then
						InsInformations = CsSymInformations.GetInformations(blTbr.ObjectId)
						If InsInformations IsNot Nothing Then
							With InsInformations
								.Handle = RefBlock.ObjectId.Handle.Value
							End With
							CsSymInformations.SetInformations(RefBlock.ObjectId, InsInformations)
						End If
					End If

					Trans.Commit()
				End Using
				bResult = True
			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				ed.WriteMessage(vbCrLf & "*Error SetInfosInsertedBlock*")
			End Try
			Return bResult

		End Function

		''' <summary>
		''' Creates or reuses the layer named by m_InsLayerName with the shared colour. When a valid
		''' layer id comes back, it moves the entity in bInsObjId onto that layer in its own
		''' transaction. An empty name does nothing.
		''' </summary>
		Private Sub SetLayer()

			' Create New Layer
			If m_InsLayerName <> "" Then
				Dim NewLayer As New LayerItem
				With NewLayer
					.LayerName = m_InsLayerName
					.ColorIndex = m_LayerIndexColor
					.Freeze = False
					.LayerOn = True
					.Lock = False
				End With

				' new layer 
				Dim NewUseLayer As ObjectId = CsLayers.CreateLayer(NewLayer, False, False)
				If NewUseLayer.IsValid Then
					Dim curDB As Database = HostApplicationServices.WorkingDatabase

					' Start a transaction
					Dim Trans As Transaction = curDB.TransactionManager.StartTransaction()
					' Get Item Entity
					Dim objEnt As Entity = CType(Trans.GetObject(bInsObjId,
															OpenMode.ForWrite, False), Entity)
					Try
						Using Trans
							' Set Entity Layer
							objEnt.Layer = m_InsLayerName
							' Make the changes to the Database persistent
							Trans.Commit()
						End Using
					Catch Exp As Autodesk.AutoCAD.Runtime.Exception
					End Try
				End If
			End If

		End Sub

		''' <summary>
		''' Pushes a fresh layer list to the palette when it is open; otherwise it does nothing.
		''' </summary>
		Public Sub SetLstLayers()
			If ObjCFInsertSym IsNot Nothing Then
				With ObjCFInsertSym
					.LayerColl = CsLayers.LstLayers(False, False)
				End With
			End If
		End Sub

		Private Shared Sub ObjCFInsertSym_DynBlockList(sender As Object, e As DynBlockListEventArgs) Handles ObjCFInsertSym.DynBlockList

			' The path must point to an existing file, whose dynamic blocks are then listed in the
			' palette.
			If e.FullFolderPath <> "" Then
				If IO.File.Exists(e.FullFolderPath) Then

					Try
						ObjCFInsertSym.ListDynBlock = CsDynBlocks.GetListDynBloc(e.FullFolderPath)

					Catch Exp As Autodesk.AutoCAD.Runtime.Exception
						MessageBox.Show("Erreur lors de la lecture des blocs dynamiques !." & vbCrLf & Exp.Message, "DynBlockList",
										MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try

				End If
			End If

		End Sub

		Private Shared Sub ObjInsertSym_LayersList(sender As Object, e As LayerColl) Handles ObjCFInsertSym.LayersList

			' The palette's collection is emptied and refilled, so it holds exactly the drawing's
			' current layers.
			e.Clear()

			For Each Layer As LayerItem In CsLayers.LstLayers(False, False)
				e.Add(Layer)
			Next

		End Sub

		Private Shared Sub ObjInsertSym_CadNormList(sender As Object, e As DsAcCadNorm) Handles ObjCFInsertSym.CadNormList

			' Clearing before the merge makes the palette's CAD norm data match the server dataset
			' rather than combining with old rows.
			Try
				' Merge Change
				e.Clear()
				e.Merge(CsApplication.ObjAcDatasServer.DataSetCadNorm)

			Catch Exp As Autodesk.AutoCAD.Runtime.Exception
				MessageBox.Show("Erreur lors de la mise à jour des Alias de Cadnorm !." & vbCrLf & Exp.Message, "CadNormList",
								MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

		End Sub

	End Class

End Namespace
