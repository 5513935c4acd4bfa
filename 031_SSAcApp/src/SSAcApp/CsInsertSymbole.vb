' Provides the AutoCAD commands that insert library symbols into the active drawing, replace
' picked blocks, and copy or paste symbol information between objects. The symbols are internal or
' dynamic blocks taken from external drawings. Most inserts start in the CFInsertSym form: its
' BtnInsert event stores the block name and options in Shared fields, loads the block definition,
' and queues SSINSERT. SSINSERT later reads that state, changes OSMODE, POLARANG and ANGBASE for
' the placement, inserts the block and restores the variables. Every field is Shared, so all
' instances share the queued block, the last options and the copied information. Option Compare
' Text makes every string comparison in this class case-insensitive, including file names,
' keywords and button names.
Option Compare Text

Imports System.IO
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports MelviBex
Imports LorbeNia
Imports JalteLio
Imports TelreNex

Namespace SSAcApp
Partial Public Class CsInsertSymbole

    ''' <summary>
    ''' Registry section under the current-user root that holds the insert options and the last CFC
    ''' and material choices. It also serves as the caption of several message boxes. Combined with
    ''' a CFC code it names per-CFC subsections, such as SSINSERT\SS_C.
    ''' </summary>
    Public Const REG_SECTION_INSERTSYM As String = "SSINSERT"
    ''' <summary>
    ''' Name of the block that SSINSERT inserts. It is set by the form's insert event, by
    ''' SSINSERTEXT and by SSINSERTSRCEENSYM, and it stays set after the insert, so running SSINSERT
    ''' again repeats the last block. While it is empty, SSINSERT only shows a warning.
    ''' </summary>
    Private Shared InsBlockName As String

    Public Shared AppendedObjIds As New ObjectIdCollection
    Private Shared m_InsertCanceled As Boolean
    ''' <summary>
    ''' Set by the insert event when the pressed button is named BtnSouder. SSINSERT then ignores
    ''' the stored rotate, mirror and explode choices and, after inserting, queues SSOUDUREMIRR.
    ''' </summary>
    Private Shared m_BtnSouder As Boolean
    ''' <summary>
    ''' Reference offsets copied from the insert event and saved with the insert options on the
    ''' block definition.
    ''' </summary>
    Private Shared m_XRef, m_YRef As Double
    Private Shared m_InsertMsg, m_RotateMsg, m_MirrorMsg, m_MoveMsg As String
    ''' <summary>
    ''' Symbol information shared between commands. It is filled by the insert event, SSCOPYINFOS,
    ''' SSINSERTSRCEENSYM and SetInfosInsertedBlock, and it is written onto objects by SSPASTEINFOS.
    ''' </summary>
    Private Shared InsInformations As InformationItem
    Private Shared InsReference As ReferenceColl
    ''' <summary>
    ''' Properties copied by SSCOPYINFOS. When this is not Nothing, SSPASTEINFOS pastes properties
    ''' and recomputed lengths instead of information only.
    ''' </summary>
    Private Shared ObjProperties As PropertiesColl
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever form instance is assigned
    ''' here. Assigning Nothing when the form closes detaches them, and SSINSERTSYM builds a new
    ''' form only while this is Nothing.
    ''' </summary>
    Public Shared WithEvents ObjCFInsertSym As CFInsertSym

    Public Sub AddAppEvents(ByVal doc As Document)
        Try
            ' The handler is attached to the database of doc, or of the active document. Each call
            ' adds one more subscription.
            AddHandler If(doc, Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument).Database.ObjectAppended, New ObjectEventHandler(AddressOf ObjectAppended)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught, as in every Catch of this class;
            ' exceptions of other types propagate to the caller.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Defaults for the SSINSERT options. The insert event and SSINSERTSRCEENSYM overwrite them,
    ''' and because they are Shared the new values persist for later commands.
    ''' </summary>
    Private Shared m_Rotate As Boolean = True
    Private Shared m_Mirror As Boolean = True
    Private Shared m_Move As Boolean = False
    Private Shared m_MoveRefSym As Boolean = False
    Private Shared m_Explode As Boolean = False
    Private Shared m_InsToLayer As Boolean = True
    ''' <summary>
    ''' Layer used by SSINSERT. When alias mode resolves a layer, SSINSERT replaces this value
    ''' itself, so the next insert starts from that layer.
    ''' </summary>
    Private Shared m_InsLayerName As String = "0"
    ''' <summary>
    ''' When this equals AliasName, SSINSERT treats m_InsItemName as an alias and looks it up in the
    ''' CAD norms to choose the layer and colour.
    ''' </summary>
    Private Shared m_InsItemUse As cTypeList = cTypeList.LayerName
    Private Shared m_InsItemName As String = String.Empty
    Private Shared m_LayerIndexColor As Short = 256
    Private Shared m_LayerSetColor As Boolean = False

    ''' <summary>
    ''' Values of OSMODE, POLARANG and ANGBASE captured before a command changes them and written
    ''' back afterwards. SSINSERTEXT and SSINSERT share these same fields.
    ''' </summary>
    Public Shared InsHldOsmode As Integer
    Public Shared InsHldPolarAng As Double
    Public Shared InsHldAngBase As Double

    Public Shared InsertArgs As InsertEventArgs

    ''' <summary>
    ''' Whether SSINSERT overrides OSMODE and POLARANG, and with which values. POLARANG is kept in
    ''' degrees here and converted to radians when it is set. The insert event replaces all four
    ''' values with those from the form.
    ''' </summary>
    Private Shared m_AcOsmode As Boolean = True
    Private Shared m_OSMODE As Integer = 4133
    Private Shared m_AcPolarAng As Boolean = True
    Private Shared m_POLARANG As Double = 90

    Private Shared m_AcPTSmode As Boolean = False

    ''' <summary>
    ''' Backs the Shared field that SSINSERT reads, so setting it on any instance changes the next
    ''' insert.
    ''' </summary>
    Public Property InsItemUse() As cTypeList
        Get
            InsItemUse = m_InsItemUse
        End Get
        Set(ByVal value As cTypeList)
            m_InsItemUse = value
        End Set
    End Property

    Public Property InsItemName() As String
        Get
            InsItemName = m_InsItemName
        End Get
        Set(ByVal value As String)
            m_InsItemName = value
        End Set
    End Property

    Public Shared AcVarsRestore As Boolean

    Public Shared Last3DPoint As Autodesk.AutoCAD.Geometry.Point3d
    Public Shared Last2DPoint As Autodesk.AutoCAD.Geometry.Point3d
    Public Shared LastObjectId As Autodesk.AutoCAD.DatabaseServices.ObjectId

    Private Shared bInsObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId = Autodesk.AutoCAD.DatabaseServices.ObjectId.Null   ' ID de l'objet inséré
    Private Shared bInsHexHandle As String = ""       ' Handle en hexa de l'objet inséré        
    Private Shared Blk3dPoint As String = "0,0,0"  ' point min 3d du dernier bloc inséré
    Private Shared Blk2dPoint As String = "0,0,0"   ' point min 2d du dernier bloc inséré

    Public Property Rotate() As Boolean
        Get
            Rotate = m_Rotate
        End Get
        Set(ByVal Value As Boolean)
            m_Rotate = Value
        End Set
    End Property


    Public Property Mirror() As Boolean
        Get
            Mirror = m_Mirror
        End Get
        Set(ByVal Value As Boolean)
            m_Mirror = Value
        End Set
    End Property
    Public Property Move() As Boolean
        Get
            Move = m_Move
        End Get
        Set(ByVal Value As Boolean)
            m_Move = Value
        End Set
    End Property
    Public Property InsertMsg() As String
        Get
            InsertMsg = m_InsertMsg
        End Get
        Set(ByVal Value As String)
            m_InsertMsg = Value
        End Set
    End Property
    Public Property RotateMsg() As String
        Get
            RotateMsg = m_RotateMsg
        End Get
        Set(ByVal Value As String)
            m_RotateMsg = Value
        End Set
    End Property
    Public Property MirrorMsg() As String
        Get
            MirrorMsg = m_MirrorMsg
        End Get
        Set(ByVal Value As String)
            m_MirrorMsg = Value
        End Set
    End Property

    Public Property MoveMsg() As String
        Get
            MoveMsg = m_MoveMsg
        End Get
        Set(ByVal Value As String)
            m_MoveMsg = Value
        End Set
    End Property

    Public Property Explode() As Boolean
        Get
            Explode = m_Explode
        End Get
        Set(ByVal Value As Boolean)
            m_Explode = Value
        End Set
    End Property


    ' Retourne une valeur indiquant si une insertion à été annulée
    Public ReadOnly Property InsertCanceled() As Boolean
        Get
            InsertCanceled = m_InsertCanceled
        End Get
    End Property

    Public Property InsToLayer() As Boolean
        Get
            InsToLayer = m_InsToLayer
        End Get
        Set(ByVal Value As Boolean)
            m_InsToLayer = Value
        End Set
    End Property

    Public Property InsLayerName() As String
        Get
            InsLayerName = m_InsLayerName
        End Get
        Set(ByVal Value As String)
            m_InsLayerName = Value
        End Set
    End Property

    ' Determine la valeur du calque ou sera inserer un objet
    Public Property LayerIndexColor() As Short
        Get
            LayerIndexColor = m_LayerIndexColor
        End Get
        Set(ByVal Value As Short)
            ' Only values 1 to 254 are kept; anything else, including 0, 255 and the field's own
            ' default of 256, is stored as 7. For example, setting 3 keeps 3, while setting 256
            ' stores 7. The insert event and SSINSERTSRCEENSYM write the field directly, so this
            ' range check does not apply to them.
            If Value > 0 And Value < 255 Then
                m_LayerIndexColor = Value
            Else
                m_LayerIndexColor = 7
            End If
        End Set
    End Property


    ' Determine si on affecte une couleur côté calque
    Public Property LayerSetColor() As Boolean
        Get
            LayerSetColor = m_LayerSetColor
        End Get
        Set(ByVal Value As Boolean)
            m_LayerSetColor = Value
        End Set
    End Property


    ' Pour récupérér l'information des coordonnées
    Private Sub PromptedForAngle(ByVal sender As Object, ByVal e As Autodesk.AutoCAD.EditorInput.PromptDoubleResultEventArgs)

    End Sub


    ' Demande une rotation
    Private Sub PromptingForAngle(ByVal sender As Object, ByVal e As Autodesk.AutoCAD.EditorInput.PromptAngleOptionsEventArgs)
    End Sub


    'AutoCAD Command which: User gives a dwg and inserts it as a block
    'Be careful when you insert a block in which another block is nested ( even if one or both blocks are blocks of xrefs )
    'Then ensure that you export it before inserting, so all nested blocks will also be exported; otherwise, run-time AutoCAD fatal error  can occur

    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINSERTEXT")> Public Sub InsertExt()
        ' ActiveDoc
        If CsApplication.AcLicenceManager.LicenceStatus <> Selrevel.WPF.Licence.Manager.LicStatus.Expired Then

            ' SSINSERTEXT asks in turn for a drawing file, a block name inside it and a scale. A
            ' cancel or error at any prompt sets CmdCanCeled, which skips every later step, so
            ' nothing in the drawing or system variables changes.
            Dim AcEditor As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim CmdCanCeled As Boolean

            Try

                ' ###################################################################################################
                ' Initialisations
                Dim dwgName As String = ""
                Dim Bloc As String = ""
                Dim path As String = ""
                Dim file As String = ""
                Dim dynblo As String = ""
                ' Drawing scale factor; the scale typed later is multiplied by it.
                Dim ScaleFactor As Double = LorbeNia.CsAcFunctions.GetScaleFactor

                ' ---------------------------------------------------------------------------------------------------
                ' Demande du nom du fichier dwg à insérer avec gestion des cancels
                Dim PrStOptions As PromptStringOptions = New PromptStringOptions(vbCrLf & "Nom du Fichier") With {
                    .AllowSpaces = True
                }

                ' Cancel and Error both abort. A status other than these and OK leaves dwgName
                ' empty, which later ends the command without action.
                Dim stResult As PromptResult = AcEditor.GetString(PrStOptions)
                Select Case stResult.Status
                Case PromptStatus.Cancel, PromptStatus.Error
                    CmdCanCeled = True
                Case PromptStatus.OK
                    dwgName = stResult.StringResult
                    ' Quotes are stripped and spaces trimmed, so a path pasted with surrounding
                    ' quotes still resolves. AllowSpaces above is what lets a path containing
                    ' spaces be typed at all.
                    dwgName = dwgName.Replace("""", "").Trim
                    dwgName = MelviBex.CsFileFolder.SubsFullPathFileBiblio(MelviBex.CsFileFolder.ConvertPath(dwgName))
                End Select

                ' ---------------------------------------------------------------------------------------------------
                ' Demande du bloc à insérer dans le dwg avec gestion des cancels
                If Not CmdCanCeled Then
                    PrStOptions = New PromptStringOptions(vbCrLf & "Nom du Bloc interne ou dynamique") With {
                        .AllowSpaces = True
                    }

                    Dim dbResult As PromptResult = AcEditor.GetString(PrStOptions)
                    Select Case dbResult.Status
                    Case PromptStatus.Cancel, PromptStatus.Error
                        CmdCanCeled = True
                    Case PromptStatus.OK
                        Bloc = dbResult.StringResult
                        ' The block name is cleaned the same way. It may name an internal block or
                        ' a dynamic block, and it is passed to GetBlocExt as it stands.
                        Bloc = Bloc.Replace("""", "").Trim
                    End Select
                End If
                ' #######################################################################################################
                ' #######################################################################################################
                ' Demande du facteur d'échelle avec gestion des cancels et default valeur de CsAcFunctions.GetScaleFactor
                If Not CmdCanCeled Then
                    Dim prScaleOptions As New PromptDoubleOptions(vbCrLf & "Spécifiez une Echelle")
                    ' The prompt itself refuses zero, negative and empty answers, so the typed
                    ' scale is always positive. Pressing Enter takes the default of 1.
                    prScaleOptions.AllowArbitraryInput = False
                    prScaleOptions.AllowNegative = False
                    prScaleOptions.AllowNone = False
                    prScaleOptions.AllowZero = False
                    prScaleOptions.UseDefaultValue = True
                    prScaleOptions.DefaultValue = 1

                    Dim prScaleReult As PromptDoubleResult = AcEditor.GetDouble(prScaleOptions)
                    Select Case prScaleReult.Status
                    Case PromptStatus.Cancel
                        CmdCanCeled = True
                    Case PromptStatus.OK
                        ' The typed value multiplies the drawing scale. With a drawing factor of
                        ' 50 and an answer of 2 the block is inserted at 100, while the default 1
                        ' keeps 50. Only Cancel aborts here; any other non-OK status keeps the
                        ' drawing factor.
                        ScaleFactor = prScaleReult.Value * ScaleFactor
                    End Select
                End If

                ' #######################################################################################################
                ' #######################################################################################################
                If Not CmdCanCeled Then
                    ' An empty file name ends the command without any message.
                    If dwgName <> "" Then
                        Try
                            ' The current OSMODE, POLARANG and ANGBASE are saved before being
                            ' overwritten. The Finally block below writes them back whether the
                            ' insert succeeds or not.
                            InsHldOsmode = CType(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("OSMODE"), Integer)
                            InsHldPolarAng = CType(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("POLARANG"), Double)
                            InsHldAngBase = CType(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("ANGBASE"), Double)
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("OSMODE", 4133)
                            ' POLARANG is set in radians, hence the conversion of 45 degrees.
                            ' ANGBASE is set to 0, so angles picked during the insert are measured
                            ' from the X axis.
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("POLARANG", MelviBex.CsAcFunctions.DegToRad(45))
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("ANGBASE", 0)

                            ' Récupère path chemin 
                            path = System.IO.Path.GetDirectoryName(dwgName)
                            ' A bare file name has no directory, so the current support path is
                            ' used as the folder. The file name alone is then taken from the typed
                            ' text.
                            If path = String.Empty Then
                                path = MelviBex.CsFileFolder.GetCurrentSupportPath()

                            End If

                            ' Récupère fichier dwg
                            file = System.IO.Path.GetFileName(dwgName)

                            ' Récupère du nom du bloc dans le dwg
                            dynblo = Bloc

                            ' Bloc, c'est où que l'on récupèra le nom du bloc à insérer
                            InsBlockName = LorbeNia.CsBlocks.GetBlocExt(path, file, dynblo, True)

                            ' GetBlocExt supplies the name to insert, which is kept in the Shared
                            ' InsBlockName, so a later SSINSERT inserts the same block again. An
                            ' empty result ends the command without inserting.
                            If InsBlockName <> "" Then
                                ' s'il existe un bloc dynamique ou un bloc dans le dwg, 
                                ' ensuite on l'insert dans la base de données
                                Dim InsertOption As LorbeNia.CsInsertOptions = New LorbeNia.CsInsertOptions(String.Empty, InsBlockName)

                                ' Unlike SSINSERT, this path always allows rotation, never mirrors
                                ' or explodes, and takes its layer from CsXrecord.LayerName rather
                                ' than from the stored insert options.
                                With InsertOption
                                    .LayerName = LorbeNia.CsXrecord.LayerName
                                    .ScaleFactor = ScaleFactor
                                    .Rotate = True
                                    .Mirror = False
                                    .Explode = False
                                    ' Whether the Z position may be picked comes from the
                                    ' EnabledPositionZ registry value, which is read again for
                                    ' every insert.
                                    .EnabledPosZ = MelviBex.CsRegistre.GetRegBOOL(RegRootKey.CU, REG_SECTION_INSERTSYM, "EnabledPositionZ")
                                End With
                                ' The returned reference is not kept, so unlike SSINSERT no symbol
                                ' information is copied onto it.
                                LorbeNia.CsInsertDynBlock.InsertDynBlock(InsertOption)
                            End If
                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            ' The error is only reported on the command line; the Finally block
                            ' still restores the three variables.
                            AcEditor.WriteMessage(vbCrLf & "*Error SSINSERTEXT*")
                        Finally
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("OSMODE", InsHldOsmode)
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("POLARANG", InsHldPolarAng)
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("ANGBASE", InsHldAngBase)

                        End Try
                    End If
                End If

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' Catches runtime errors raised outside the inner block, such as those from the
                ' prompts.
                AcEditor.WriteMessage(vbCrLf & "*Error SSINSERTEXT*")
            End Try
        End If
    End Sub

    ' Procedure d'insertion
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINSERT")> Public Sub CmdInsert()
        ' ActiveDoc
        If CsApplication.AcLicenceManager.LicenceStatus <> Selrevel.WPF.Licence.Manager.LicStatus.Expired Then

            ' SSINSERT does not prompt for a block. It consumes the state prepared elsewhere:
            ' InsBlockName and the option fields set by the form's insert event (which queues this
            ' command), by SSINSERTEXT or by SSINSERTSRCEENSYM.
            Dim AcEditor As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

            ' This becomes True only once the three variables are captured, so the Catch never
            ' writes back values left over from an earlier command.
            Dim VarsSaved As Boolean = False
            Try
                If InsBlockName = "" Then
                    ' With no block queued, the command shows a message and changes nothing.
                    MessageBox.Show("AUCUN NOM DE BLOC DANS LA FILE D'ATTENTE", REG_SECTION_INSERTSYM)
                Else
                    Dim ScaleFactor As Double = LorbeNia.CsAcFunctions.GetScaleFactor()
                    ' Sauvegarde la valeur des var de AutoCAD
                    ' à fin de les restaurer en fin de commande
                    InsHldOsmode = CType(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("OSMODE"), Integer)
                    InsHldPolarAng = CType(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("POLARANG"), Double)
                    InsHldAngBase = CType(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("ANGBASE"), Double)

                    VarsSaved = True

                    ' Maj des system variables qui concernent l'insertion des symboles
                    ' pour l'insertion des symboles
                    If m_AcOsmode Then
                        ' OSMODE and POLARANG are changed only when the form enabled them, using
                        ' the values it supplied. ANGBASE is always forced to 0.
                        Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("OSMODE", m_OSMODE)
                    End If
                    If m_AcPolarAng Then
                        Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("POLARANG", MelviBex.CsAcFunctions.DegToRad(m_POLARANG))
                    End If
                    ' S'il y a une rotation on force l'ANGBASE à 0
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("ANGBASE", 0)

                    ' Initialisaton des options communes
                    Dim InsertOption As LorbeNia.CsInsertOptions = New LorbeNia.CsInsertOptions(String.Empty, InsBlockName)

                    ' A weld insert ignores the stored rotate, mirror and explode options:
                    ' rotation is allowed, and mirroring and exploding are off.
                    If m_BtnSouder Then
                        With InsertOption
                            ' échelle de base
                            .ScaleFactor = ScaleFactor
                            .Rotate = True
                            .Mirror = False
                            .Explode = False
                        End With
                    Else
                        With InsertOption
                            ' échelle de base
                            .ScaleFactor = ScaleFactor
                            .Rotate = m_Rotate
                            .Mirror = m_Mirror
                            .Explode = m_Explode
                        End With
                    End If


                    ' These values are replaced by the alias layer when it already exists or
                    ' was created.
                    InsertOption.LayerName = m_InsLayerName
                    InsertOption.LayerIndexColor = m_LayerIndexColor
                    ' Insert the block
                    Dim insertBlk As BlockReference
                    ' In alias mode, GetAliasLayer resolves the alias in m_InsItemName, and is
                    ' also given "0", 7 and TypeCadNorm.Tous. If the resulting layer exists or can
                    ' be created, it replaces both the option values and the Shared m_InsLayerName
                    ' and m_LayerIndexColor. Otherwise the layer set above is kept.
                    If m_InsItemUse = cTypeList.AliasName Then
                        Dim myLay As LayerItem = GarriVia.CsAcCadNormes.GetAliasLayer(m_InsItemName, "0", 7, TypeCadNorm.Tous)
                        ' OrElse skips creating the layer when it already exists.
                        If LorbeNia.CsLayers.ExistLayer(myLay.LayerName) OrElse LorbeNia.CsLayers.CreateLayer(myLay, True).IsValid Then
                            m_InsLayerName = myLay.LayerName
                            m_LayerIndexColor = myLay.ColorIndex
                            InsertOption.LayerName = m_InsLayerName
                            InsertOption.LayerIndexColor = m_LayerIndexColor
                        End If
                    ElseIf InsLayerName <> String.Empty Then
                        ' Outside alias mode, a named layer that is missing is created on, thawed
                        ' and unlocked, with a Continuous linetype and the chosen colour. An
                        ' existing layer is left as it is, colour included, and an empty name
                        ' creates nothing.
                        If Not LorbeNia.CsLayers.ExistLayer(InsLayerName) Then
                            LorbeNia.CsLayers.CreateLayer(New LayerItem With {
                                    .LayerName = InsertOption.LayerName,
                                    .Freeze = False,
                                    .LayerOn = True,
                                    .[Lock] = False,
                                    .ColorIndex = InsertOption.LayerIndexColor,
                                    .LineType = "Continuous",
                                    .ColorBitmap = Nothing
                                }, True)
                        End If
                    End If

                    InsertOption.EnabledPosZ = MelviBex.CsRegistre.GetRegBOOL(RegRootKey.CU, REG_SECTION_INSERTSYM, "EnabledPositionZ")

                    ' The returned reference drives the follow-up steps. When it is Nothing, both
                    ' exploding and information copying are skipped.
                    insertBlk = LorbeNia.CsInsertDynBlock.InsertDynBlock(InsertOption)
                    If insertBlk IsNot Nothing Then
                        ' When Explode is on, the reference is exploded onto the current layer and
                        ' no information is copied. Otherwise the information stored on the block
                        ' definition is copied onto the new reference.
                        If InsertOption.Explode Then
                            Dim CurLayName As String = LorbeNia.CsLayers.GetCurLayerName
                            If CsBlocks.ExplodeBlock(insertBlk, CurLayName, False) = True Then
                                ' On n'applique plus le traitement si le
                                ' bloc est explosé à l'insertion
                            End If
                        Else ' Le bloc n'est pas explosé à l'insertion
                            SetInfosInsertedBlock(insertBlk)
                        End If

                    End If

                    ' Restaure les variables d'environnement AutoCAD
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("OSMODE", InsHldOsmode)
                    ' The variables are restored before the weld command is queued, so that
                    ' command, which runs after this one ends, starts with the user's own
                    ' settings.
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("POLARANG", InsHldPolarAng)
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("ANGBASE", InsHldAngBase)

                    ' S'il y a un bouton souder son complément est inséré
                    If m_BtnSouder And (insertBlk IsNot Nothing) Then
                        ' The weld follow-up is queued only when the inserted reference points to
                        ' a block definition that is valid and not erased.
                        If insertBlk.BlockId.IsValid And Not insertBlk.BlockId.IsErased Then
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_SSOUDUREMIRR" & vbCr, False, False, True)
                        End If
                    End If

                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                AcEditor.WriteMessage(vbCrLf & "*SSINSERT Error*")
                ' Variables are written back only if they had been captured; an error before that
                ' point leaves them untouched.
                If VarsSaved Then
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("OSMODE", InsHldOsmode)
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("POLARANG", InsHldPolarAng)
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("ANGBASE", InsHldAngBase)
                End If
                MessageBox.Show("Une Erreur c'est produite lors de l'insertion d'un symbole !." & vbCrLf & ex.Message, REG_SECTION_INSERTSYM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ' Procedure d'insertion par les boîtes
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINSERTSYM")> Public Sub CmdInsertSym()
        ' ActiveDoc
        ' À cet, l'utilisateur a le choix du type de table à insérer
        If CsApplication.AcLicenceManager.LicenceStatus <> Selrevel.WPF.Licence.Manager.LicStatus.Expired Then

            ' Création des variables de travail
            Dim AcEditor As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

            ' Connaitre le type de table à afficher dans les menus
            Dim CurCFC As String = MelviBex.CsRegistre.GetRegSZ(RegRootKey.CU, REG_SECTION_INSERTSYM, "CurCFC", "SS_S")

            ' Connaitre le matériel à afficher en premier dans les menus
            Dim CurSection As String = Path.Combine(REG_SECTION_INSERTSYM, CurCFC)
            ' The material default is read from the subsection of the CFC stored in the registry,
            ' before the user picks a CFC. Choosing another CFC therefore still offers the
            ' previous subsection's material. When nothing is stored, the defaults are SS_S and a
            ' fixed material name.
            Dim CurMateriel As String = MelviBex.CsRegistre.GetRegSZ(RegRootKey.CU, CurSection, "CurMateriel", "GEBERIT PE")

            ' Demander à l'utilisateur sur quel table et sur que matériel il veut travailler
            Dim PrKeyOpt As New PromptKeywordOptions(vbCrLf & "CFC : ")
            ' Each keyword except Defaut maps to a CFC code below. Defaut, Enter (allowed by
            ' AllowNone) or Cancel keep the code read from the registry. For example, answering
            ' Chauffage gives SS_C, and the material is then saved under SSINSERT\SS_C.
            PrKeyOpt.Keywords.Add("Chauffage")
            PrKeyOpt.Keywords.Add("Ventilation")
            PrKeyOpt.Keywords.Add("Sanitaire")
            PrKeyOpt.Keywords.Add("Electricité")
            PrKeyOpt.Keywords.Add("Defaut")
            PrKeyOpt.Keywords.Default = "Defaut"
            PrKeyOpt.AllowNone = True

            Dim stResult As PromptResult = AcEditor.GetKeywords(PrKeyOpt)
            Select Case stResult.Status
            Case PromptStatus.OK
                Select Case stResult.StringResult
                Case "Chauffage"
                    CurCFC = "SS_C"
                Case "Ventilation"
                    CurCFC = "SS_V"
                Case "Sanitaire"
                    CurCFC = "SS_S"
                Case "Electricité"
                    CurCFC = "SS_E"
                End Select

            End Select

            ' Because AllowSpaces is False, the answer ends at the first space. Pressing Enter
            ' returns the default, which is the current material.
            Dim KeyStrOpt As New PromptStringOptions("Matériel : ") With {
                .AllowSpaces = False,
                .DefaultValue = CurMateriel,
                .UseDefaultValue = True
            }
            Dim KeyStrReult As PromptResult = AcEditor.GetString(KeyStrOpt)
            Select Case KeyStrReult.Status
            Case PromptStatus.OK
                ' A non-empty answer is saved as both LastSelected and CurMateriel under the
                ' chosen CFC's subsection. The CFC code itself is not written to the registry
                ' here; it is only passed to the form.
                If KeyStrReult.StringResult <> "" Then
                    CurMateriel = KeyStrReult.StringResult
                    CurSection = Path.Combine(REG_SECTION_INSERTSYM, CurCFC)
                    MelviBex.CsRegistre.SetRegSZ(RegRootKey.CU, CurSection, "LastSelected", CurMateriel)
                    MelviBex.CsRegistre.SetRegSZ(RegRootKey.CU, CurSection, "CurMateriel", CurMateriel)
                End If
            End Select

            Try
                ' Only one form exists at a time. The first call builds it from the server
                ' datasets, the CFC, the view options stored in the registry and the current
                ' layers, then shows it modeless. Later calls only switch its CFC and make it
                ' visible again.
                If ObjCFInsertSym Is Nothing Then
                    ObjCFInsertSym = New CFInsertSym()
                    With ObjCFInsertSym
                        .DataSet_Datas = SSAcApp.CsApplication.ObjPinsertServer.DataSetPinsert
                        .DataSource = SSAcApp.CsApplication.ObjPinsertServer.Connection.DataSource
                        .DataSet_CadNorm = SSAcApp.CsApplication.ObjAcDatasServer.DataSetCadNorm
                        .Tarif = SSAcApp.CsApplication.ObjCatalogueServer.Tarif
                        .DataSourceCatalogue = SSAcApp.CsApplication.ObjCatalogueServer.Connection.DataSource
                        .CFC = CurCFC
                        ' When the registry values are missing, the view falls back to NormalView
                        ' and the show mode to 0.
                        .Vue = CType(MelviBex.CsRegistre.GetRegDWORD(RegRootKey.CU, REG_SECTION_INSERTSYM, "CurVue", TypeView.NormalView), MelviBex.TypeView)
                        .ShowMode = CType(MelviBex.CsRegistre.GetRegDWORD(RegRootKey.CU, REG_SECTION_INSERTSYM, "OptFloatWindow", 0), JalteLio.ShowModes)
                        .FormShowMode = frmShowMode.AllView
                        .HandleDoc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Window.Handle
                        ' The layer list is captured when the form is created; SetLstLayers and
                        ' the LayersList event refresh it later.
                        .LayerColl = LorbeNia.CsLayers.LstLayers()
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(ObjCFInsertSym)
                        ' ShowModelessDialog does not wait for the form to close, so this check
                        ' runs while the form is still open.
                        Select Case .DialogResult
                        Case DialogResult.None
                        Case DialogResult.OK
                        Case DialogResult.Cancel
                        End Select
                    End With
                Else
                    ' RefreshCFC receives the newly chosen code; the material saved above reaches
                    ' the form only through the registry.
                    ObjCFInsertSym.RefreshCFC(CurCFC)
                    ObjCFInsertSym.Visible = True
                End If


            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                AcEditor.WriteMessage(vbCrLf & "*SSINSERTSYM Error*")
                MessageBox.Show("Une Erreur c'est produite lors de l'ouverture de la gestion de symboles!." & vbCrLf & ex.Message, "SSINSERTSYM", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ' Procedure d'insertion d'un objet de type bloc en recopiant 
    ' les propriétés d'un bloc sélectionné à l'écran
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINSERTSRCEENSYM")> Public Sub CmdInsertScreenSym()
        ' ActiveDoc
        If CsApplication.AcLicenceManager.LicenceStatus <> Selrevel.WPF.Licence.Manager.LicStatus.Expired Then

            Dim acTrans As Transaction
            ' The transaction is started before the Try and owned by the Using block, which
            ' disposes it. It is committed only when no runtime exception escapes the block.
            acTrans = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                Using acTrans
                    ' *************
                    Dim BlockId As ObjectId = LorbeNia.CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un objet SELREVEL ou un bloc : ") 'ID du bloc en cours d'utilisation
                    ' *************
                    If BlockId <> ObjectId.Null Then

                        ' *************
                        ' Pour connaitre le contenu du bloc sélectionné 
                        InsInformations = LorbeNia.CsSymInformations.GetXrdInformations(BlockId)
                        ' The picked object's information and references are loaded into the
                        ' Shared fields, replacing whatever SSCOPYINFOS or the form had stored
                        ' there.
                        If InsInformations IsNot Nothing Then
                            InsReference = LorbeNia.CsSymReference.GetCollReference(BlockId)
                            If InsReference IsNot Nothing Then
                                Dim cpt As Integer = InsReference.Count
                            End If
                        End If

                        ' Only a block reference leads to an insert; any other entity is just read
                        ' and then released.
                        Dim acBlkRef As Entity = acTrans.GetObject(BlockId, OpenMode.ForRead)
                        If TypeOf acBlkRef Is BlockReference Then

                            ' *************
                            ' Récupère le bloc dynamique pour l'insertion si insert dynamique
                            Dim InsBlkRef As BlockReference
                            InsBlkRef = acBlkRef
                            Dim blCurTable As BlockTableRecord = acTrans.GetObject(InsBlkRef.BlockTableRecord, OpenMode.ForRead)
                            Dim blCurName As String
                            blCurName = blCurTable.Name
                            ' For a dynamic or anonymous definition, the name comes from
                            ' GetDynBlocName instead. This way the insert uses the named block
                            ' rather than the anonymous record that a modified dynamic block
                            ' reference points to.
                            If blCurTable.IsDynamicBlock = True Or blCurTable.IsAnonymous = True Then
                                blCurName = LorbeNia.CsDynBlocks.GetDynBlocName(InsBlkRef)
                            End If
                            Dim DynBlkProperties As DynBlockPropertyColl = Nothing
                            ' The current values of every dynamic property except Origin are
                            ' copied, so the new block starts in the same state. When there are no
                            ' dynamic properties, the collection stays Nothing.
                            If InsBlkRef.IsDynamicBlock = True AndAlso InsBlkRef.DynamicBlockReferencePropertyCollection.Count > 0 Then

                                DynBlkProperties = New DynBlockPropertyColl
                                ' On boucle dans la collection 
                                For Each DynBlkProp As DynamicBlockReferenceProperty In InsBlkRef.DynamicBlockReferencePropertyCollection
                                    ' Properties created with blockParameters.
                                    If DynBlkProp.PropertyName = "Origin" Then
                                    Else
                                        ' Récupère toutes les propriétés du bloc 
                                        ' autres que "Origin"
                                        Dim DynBlkProperty As DynBlockProperty = New DynBlockProperty With {
                                            .PropertyName = DynBlkProp.PropertyName,
                                            .Value = DynBlkProp.Value
                                        }
                                        DynBlkProperties.Add(DynBlkProperty)

                                    End If
                                Next
                            End If
                            ' *************
                            ' Récupère les caractéristiques du bloc sélectionné
                            m_Mirror = True
                            ' These Shared options persist after this command, so a later SSINSERT
                            ' also moves and rotates, and mirrors unless the weld flag is set.
                            m_Move = True
                            m_Rotate = True

                            ' LAYER NAME ET INDEX de InsBlkRef
                            m_InsLayerName = CType(InsBlkRef, Entity).Layer
                            m_InsToLayer = True
                            ' The picked entity's own colour index is used, which is 256 when the
                            ' entity is ByLayer. The field is written directly, so the 1–254 check
                            ' of LayerIndexColor does not apply.
                            m_LayerIndexColor = CShort(CType(InsBlkRef, Entity).ColorIndex)
                            m_LayerSetColor = True

                            AcVarsRestore = False        ' La Les variables d'environnement AutoCAD ne seront pas restaurées 
                            Dim ScaleFactor As Double = LorbeNia.CsAcFunctions.GetScaleFactor

                            ' *************
                            ' Insert the block
                            Dim InsertOption As LorbeNia.CsInsertOptions = New LorbeNia.CsInsertOptions(String.Empty, blCurName)
                            ' Only the absolute X scale of the picked reference is used. A
                            ' reference scaled -2 in X gives a scale of 2, and its Y and Z factors
                            ' are ignored.
                            With InsertOption
                                .DynBlockPropertyColl = DynBlkProperties
                                .LayerName = m_InsLayerName
                                ' The new block takes the scale of the picked reference, not
                                ' the drawing scale factor.
                                .ScaleFactor = Math.Abs(InsBlkRef.ScaleFactors.X)
                                .Rotate = True
                                .Mirror = True
                                .Explode = False
                            End With

                            InsertOption.EnabledPosZ = MelviBex.CsRegistre.GetRegBOOL(RegRootKey.CU, REG_SECTION_INSERTSYM, "EnabledPositionZ")
                            Dim insertBlk As BlockReference = LorbeNia.CsInsertDynBlock.InsertDynBlock(InsertOption)
                            If insertBlk IsNot Nothing Then
                                ' The new reference receives the information stored on its block
                                ' definition, and the resolved name becomes the block that
                                ' SSINSERT repeats.
                                SetInfosInsertedBlock(insertBlk)
                            End If
                            ' *************
                            InsBlockName = blCurName
                        End If
                        ' *************
                        acBlkRef.Dispose()
                    End If
                    ' *************
                    acTrans.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Une Erreur c'est produite lors de l'insertion d'un symbole !." & vbCrLf & ex.Message, "SSINSERTSRCEENSYM", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub


    ' Procedure de remplacement d'un bloc à l'écran 
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSREPLACESYM", Autodesk.AutoCAD.Runtime.CommandFlags.UsePickSet)> Public Sub ReplaceSym()
        ' ActiveDoc
        If CsApplication.AcLicenceManager.LicenceStatus <> Selrevel.WPF.Licence.Manager.LicStatus.Expired Then

            ' With the UsePickSet flag, objects selected before the command are available through
            ' SelectImplied. Without such objects, the user picks one object instead.
            Dim AcEditor As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim acTrans As Transaction
            Dim ObjBlocYes As Boolean

            acTrans = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction

            Try
                Using acTrans
                    Dim DocSetImp As Autodesk.AutoCAD.EditorInput.PromptSelectionResult = AcEditor.SelectImplied()

                    ' When SelectImplied returns status -5001, the user is prompted to pick a
                    ' single object. With any other status, the pickfirst set is cleared, and its
                    ' ids remain available in DocSetImp.
                    If DocSetImp.Status = -5001 Then
                        Dim PrSSetOpt As New PromptSelectionOptions

                        PrSSetOpt.SingleOnly = True
                        PrSSetOpt.MessageForAdding = vbLf & "Sélectionnez un objet SELREVEL ou un bloc : "

                        DocSetImp = AcEditor.GetSelection(PrSSetOpt)

                    Else
                        ' Il y a des objets sélectionnés
                        Dim IdArray() As Autodesk.AutoCAD.DatabaseServices.ObjectId = Nothing
                        AcEditor.SetImpliedSelection(IdArray)
                    End If
                    ' Objects are processed only when the selection status equals 5100. Each one
                    ' is opened for write in the same transaction, so all the replacements are
                    ' committed together.
                    If DocSetImp.Status = 5100 Then
                        Dim IdArray() As Autodesk.AutoCAD.DatabaseServices.ObjectId = DocSetImp.Value.GetObjectIds
                        For Each CurID As Autodesk.AutoCAD.DatabaseServices.ObjectId In IdArray
                            Dim acBlkRef As Autodesk.AutoCAD.DatabaseServices.Entity = acTrans.GetObject(CurID, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite)
                            If TypeOf acBlkRef Is BlockReference Then
                                Dim InsBlkRef As BlockReference
                                InsBlkRef = acBlkRef
                                ' Le bloc remplace le bloc sélectionné
                                ObjBlocYes = True
                                ' Every block reference in the selection is replaced with rotation
                                ' and mirroring enabled; entities that are not blocks are skipped.
                                Dim objReplaceInfo As New LorbeNia.CsReplaceOptions
                                objReplaceInfo.Rotate = True
                                objReplaceInfo.Mirror = True
                                LorbeNia.CsBlockReplace.ReplaceBlock(objReplaceInfo, InsBlkRef)
                                InsBlkRef.Draw()
                            End If
                            acBlkRef.Dispose()
                        Next
                        ' The warning appears only when no block reference was found. Other
                        ' selected objects are ignored without a message.
                        If ObjBlocYes = False Then
                            MessageBox.Show("Aucun bloc dans la sélection !.", "Replace des symboles", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                    ' *************
                    acTrans.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                AcEditor.WriteMessage(vbCrLf & "*Erreur* ReplaceSym")
            End Try
        End If
    End Sub


    ' Procedure de copie des infos d'un objet sélectioné à l'écran ( Entités SELREVEL )
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSCOPYINFOS")> Public Shared Sub CopyInfos()
        ' ActiveDoc
        If CsApplication.AcLicenceManager.LicenceStatus <> Selrevel.WPF.Licence.Manager.LicStatus.Expired Then

            ' SSCOPYINFOS works as a clipboard: it fills InsInformations and ObjProperties from
            ' one picked object for SSPASTEINFOS to use. Both are cleared first, so an object
            ' without information leaves nothing to paste.
            Dim ObjId As ObjectId = LorbeNia.CsGetEntity.GetEntity(vbCrLf & "Sélectionnez un Objet : ")
            If ObjId <> ObjectId.Null Then
                ObjProperties = Nothing
                InsInformations = Nothing
                InsInformations = CsSymInformations.GetInformations(ObjId)
                If InsInformations Is Nothing Then
                    ' On ne copie rien
                    ' Pas d'information
                    System.Windows.Forms.MessageBox.Show("Cette Objet ne contient pas d'informations !.", "Informations SELREVEL", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' Récupère les références du symbole
                Dim ReferenceColl As ReferenceColl = CsSymReference.GetCollReference(ObjId)
                ' References are attached to the copied information only when at least one exists;
                ' otherwise the information is kept as it was read.
                If ReferenceColl IsNot Nothing Then
                    If ReferenceColl.Count > 0 Then
                        InsInformations.Reference = ReferenceColl
                    End If
                End If

                ' Récupère les propriétés du symbole
                Dim objSymProperties As New CsSymProperties
                ' Properties are kept only when AsProperties reports them. Otherwise ObjProperties
                ' stays Nothing, and a paste copies the information alone.
                If objSymProperties.AsProperties(ObjId) Then
                    ObjProperties = objSymProperties.GetAt(ObjId)
                    Dim cpt As Integer = ObjProperties.Count
                End If
            End If
        End If
    End Sub

    <Autodesk.AutoCAD.Runtime.CommandMethod("SSPASTEINFOS")> Public Shared Sub PasteInfos()
        ' ActiveDoc
        If CsApplication.AcLicenceManager.LicenceStatus <> Selrevel.WPF.Licence.Manager.LicStatus.Expired Then

            ' The paste is refused only when both clipboards are empty; either one alone is
            ' enough.
            If ObjProperties Is Nothing And InsInformations Is Nothing Then
                ' On ne colle pas 
                ' Pas d'information
                System.Windows.Forms.MessageBox.Show("Aucune information à coller !.", "Informations SELREVEL", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim ObjId As ObjectId
            Try
                ' Sélection des objets à copier les propriétés
                Dim SelObjs As ObjectIdCollection = New ObjectIdCollection
                ' The selection comes back as a new ObjectIdCollection, which replaces the empty
                ' collection created above.
                SelObjs = LorbeNia.CsGetEntity.GetSelection(vbCrLf + "Sélectionnez des Objets : ")


                ' Properties mode, handled for each selected object in turn. The copied properties
                ' are written and the object's lengths recomputed. If information was also copied,
                ' its quantity and length fields are refreshed from that object's new properties,
                ' then the old information is cleared and the new one written.
                If ObjProperties IsNot Nothing Then
                    For Each ObjId In SelObjs
                        ' Met à jour les propriétés du symbole
                        Dim objSymProperties As New CsSymProperties
                        objSymProperties.SetAt(ObjId, ObjProperties)

                        ' Créer l'entité SELREVEL et mets à jour ses longueurs
                        Dim objObjProperties As New CsObjProperties
                        objObjProperties.MajLength(ObjId, True)

                        If InsInformations IsNot Nothing Then
                            Dim ItemProperties As PropertiesColl = objSymProperties.GetAt(ObjId)

                            ' InsInformations is the Shared copy and is changed in place. After a
                            ' paste it holds the lengths of the last object processed, and later
                            ' pastes start from those values.
                            With InsInformations
                                .Qte = ItemProperties.Item(cTypeList.Longueur).Data
                                .PrpLongueur = ItemProperties.Item(cTypeList.LongueurUnitaire).Data
                                .PrpLtotal = ItemProperties.Item(cTypeList.Longueur).Data
                            End With
                            ' The object's existing information is cleared before writing, so the
                            ' pasted information replaces it instead of being added to it.
                            LorbeNia.CsSymInformations.ClearInformation(ObjId, True)
                            LorbeNia.CsSymInformations.SetInformations(ObjId, InsInformations)
                        End If

                    Next
                    ' An information-only paste happens only when no properties were copied.
                    Exit Sub
                End If
                ' Collage uniquement des Informations
                If InsInformations IsNot Nothing Then
                    ' Each selected object receives the same information, unchanged.
                    For Each ObjId In SelObjs
                        LorbeNia.CsSymInformations.SetInformations(ObjId, InsInformations)
                    Next
                    Exit Sub
                End If

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur lors du collage des informations !." & vbCrLf & ex.Message, "SSPASTEINFOS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        End If
    End Sub

    ' Opens a .dwg file from any given path
    ' Only one instance of each .dwg file can be opened at a time
    Private Shared Sub ObjCFInsertSym_OpenDwg(ByVal sender As Object, ByVal e As CFInsertSym.DwgExplorerEventArgs) _
        Handles ObjCFInsertSym.OpenDwg
        ' Opens every file selected in the form's explorer and zooms each opened drawing while it
        ' is locked. Files that are missing or already open are skipped, because OpenDwgFile
        ' returns Nothing for them.
        Dim ItemsSelecteds As List(Of System.IO.FileInfo)
        Try
            ItemsSelecteds = e.ItemsSelected
            For Each FileItem As System.IO.FileInfo In ItemsSelecteds
                Dim openDoc As Document = OpenDwgFile(FileItem.FullName)
                If openDoc IsNot Nothing Then
                    ' Lock the new document
                    Dim docLock As DocumentLock = openDoc.LockDocument()
                    CsZoom.ZoomExtents()
                    CsZoom.ZoomScale()
                    ' When finished, unlock the document
                    docLock.Dispose()
                End If
            Next
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Open Dwg File Error :" + vbCrLf + vbCrLf + ex.Message, "Open Dwg File", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Opens a .dwg file from any given path
    ' Only one instance of each .dwg file can be opened at a time
    Private Shared Function OpenDwgFile(ByVal DwgName As String) As Document
        Dim openDoc As Document = Nothing
        Dim OpenDocColl As DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager
        Try
            ' A path that does not exist returns Nothing without any message.
            If System.IO.File.Exists(DwgName) Then

                ' Check to see if we have already opened for place in document manager
                For Each aDoc As Document In OpenDocColl
                    ' Names are compared case-insensitively because of Option Compare Text, so a
                    ' drawing already open under a different letter case is not opened again. In
                    ' that case the function returns Nothing rather than the already open
                    ' document.
                    If aDoc.Name = DwgName Then
                        Return Nothing
                    End If
                Next

                ' Add the document to the Document Manager
                ' param 1 = path and filename of the .dwg file
                openDoc = OpenDocColl.Open(DwgName, False)
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Open Dwg File Error :" + vbCrLf + vbCrLf + ex.Message, "Open Dwg File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
        Return openDoc
    End Function

    'CFInsertSym 
    Private Shared Sub ObjCFInsertSym_BtnInsert(ByVal sender As Object, ByVal e As InsertEventArgs) Handles ObjCFInsertSym.BtnInsert
        ' Handles the form's insert button. It either opens drawings, or loads the selected block
        ' definition into the active drawing, stores the chosen options in the Shared fields and
        ' queues SSINSERT, which performs the placement after this handler returns.
        Dim OpenDocColl As DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager
        Dim OpenDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcEditor As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' The active document is locked because the form is modeless and this handler changes
            ' the database outside a command.
            Using doclock As DocumentLock = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.LockDocument()
                ' The path is the folder, passed through AddDirSep, followed by the file name. If
                ' no file exists there, the handler ends without opening or inserting anything.
                Dim strFullPath As String = MelviBex.CsFileFolder.AddDirSep(e.FilePath) + e.FileName
                If strFullPath = "" Then
                Else
                    If Not File.Exists(strFullPath) Then
                    Else
                        ' Récupère le calque courant
                        Dim Curlayer As String = LorbeNia.CsLayers.GetCurLayerName()

                        ' Met à jour la ligne de commande
                        Dim FolderName As String = e.FilePath
                        Dim FileDwgName As String = e.FileName
                        Dim DynBlocName As String = e.DynBlockName
                        Dim IsDynamic As Boolean = e.IsDynamic

                        Dim BlkIdReturn As ObjectId
                        Dim QueueInsert As Boolean = True

                        ' OpenDwg mode opens drawings instead of inserting and changes none of the
                        ' insert state. With several files selected, they are opened one by one
                        ' and the loop stops at the first runtime error. Otherwise only the file
                        ' built above is opened.
                        If e.OpenDwg Then
                            '****************************************************************************************
                            ' Ouverture d'un ou plusieurs fichiers dwg
                            If e.SelectedDwgFiles.Count > 1 Then
                                Try
                                    For Each FileDwg As String In e.SelectedDwgFiles
                                        OpenDocColl.Open(FileDwg, False)
                                    Next
                                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try

                            Else
                                OpenDocColl.Open(strFullPath, False)
                            End If
                            '****************************************************************************************
                        Else
                            ' Insert mode: every option from the form is copied into the Shared
                            ' fields that SSINSERT reads later.
                            InsInformations = e.SymInformations
                            InsReference = e.InsReferences
                            ' Récupère les infos pour l'insertion 'SSINSERTSYM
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
                            m_InsToLayer = e.InsToLayer
                            ' Positionne le calque
                            ' si on veut inserer le symbole 
                            ' sur le calque du dwg à insérer
                            ' sinon, sur le calque courant
                            If m_InsToLayer Then
                                m_InsLayerName = e.InsLayerName
                            Else
                                m_InsLayerName = Curlayer
                            End If
                            m_InsItemUse = e.InsItemUse
                            m_InsItemName = e.InsItemName
                            ' The colour is read from the chosen layer through GetLayerIndexColor,
                            ' with 7 as its second argument. It is written straight to the field,
                            ' so the 1–254 check of LayerIndexColor is not applied.
                            m_LayerIndexColor = LorbeNia.CsLayers.GetLayerIndexColor(m_InsLayerName, 7)
                            m_LayerSetColor = True
                            m_Explode = e.Explode
                            ' Sauvegarde des infos d'insertion dans l'Xrecord
                            Dim InsOptionsItem As New InsOptionsItem
                            ' The same options are bundled so they can be stored with the block
                            ' definition when the form requests it through AsInformations.
                            With InsOptionsItem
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
                            ' Récupère le nom du bloc à insérer
                            If DynBlocName = "" Then
                                ' C'est un bloc interne  "Recup ID"
                                BlkIdReturn = LorbeNia.CsBlocks.GetBlockFile(FolderName, FileDwgName)
                                ' For an internal block, the name to insert is the file name
                                ' without its extension, so vanne.dwg gives vanne. If the
                                ' definition is not valid, QueueInsert becomes False, nothing is
                                ' inserted, and InsBlockName keeps its previous value.
                                If BlkIdReturn.IsValid And Not BlkIdReturn.IsErased Then
                                    ' Dans AutoCAD, un bloc interne ne peut pas
                                    ' avoir d'information, donc le nom du bloc sera
                                    ' le nom du dwg
                                    InsBlockName = System.IO.Path.GetFileNameWithoutExtension(e.FileName)
                                    ' Information and insert options are stored on the block
                                    ' definition; SetInfosInsertedBlock later copies that
                                    ' information onto each inserted reference.
                                    If e.AsInformations Then
                                        ' Sauvegarde en mode objet des informations
                                        LorbeNia.CsSymInformations.SetInformations(BlkIdReturn, InsInformations)
                                        ' Sauvegarde en mode XRecord des options d'insertion
                                        CsInsertOptions.SetInsOptions(BlkIdReturn, InsOptionsItem)

                                    End If
                                Else
                                    QueueInsert = False
                                End If
                            Else
                                ' C'est un bloc dynamique "Recup ID
                                BlkIdReturn = LorbeNia.CsDynBlocks.GetDynBlocExt(FolderName, FileDwgName, DynBlocName, False, True)
                                If BlkIdReturn.IsValid And Not BlkIdReturn.IsErased Then
                                    ' A dynamic block keeps the name entered in the form, and its
                                    ' information is stored on its definition in the same way.
                                    InsBlockName = DynBlocName
                                    ' Sauvegarde des infos du symboles
                                    ' dans un Xrecord
                                    If e.AsInformations Then
                                        ' Sauvegarde en mode objet des informations
                                        LorbeNia.CsSymInformations.SetInformations(BlkIdReturn, InsInformations)
                                        ' Sauvegarde en mode XRecord des options d'insertion
                                        CsInsertOptions.SetInsOptions(BlkIdReturn, InsOptionsItem)

                                    End If
                                End If
                                ' SSINSERT is queued only when the dynamic definition was
                                ' found.
                                QueueInsert = BlkIdReturn.IsValid And Not BlkIdReturn.IsErased
                            End If
                            ' The button name is compared without regard to case. Any other button
                            ' clears the weld flag, so a previous weld insert does not carry over.
                            If e.BtnName = "BtnSouder" Then
                                ' On active m_BtnSouder pour que la
                                ' commande insertion s'exécute même si elle
                                ' est déjà active 
                                m_BtnSouder = True
                            Else
                                m_BtnSouder = False
                            End If
                            ' ensuite on, lance l'insert
                            If QueueInsert Then
                                ' SendStringToExecute only queues the command. It runs after this
                                ' handler has returned and the lock is released, and it reads the
                                ' fields set above.
                                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_SSINSERT" & vbCr, False, False, True)
                            End If
                        End If
                    End If
                End If
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEditor.WriteMessage(vbCrLf & "*Error InsertSym*")
        End Try
    End Sub

    ' CFInsertSym closing form
    Private Shared Sub ObjCFInsertSym_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles ObjCFInsertSym.FormClosing

        ' Form closing, check WHY the form can be closed
        Dim FormClosingReason As CloseReason = e.CloseReason
        Select Case FormClosingReason
        Case CloseReason.None

        ' Only a close by the user resets these values; a close for another reason, such as the
        ' owner closing, keeps them. The CurMateriel written here goes to the SSINSERT section
        ' itself, whereas SSINSERTSYM reads it from the per-CFC subsection.
        Case CloseReason.UserClosing
            MelviBex.CsRegistre.SetRegSZ(RegRootKey.CU, REG_SECTION_INSERTSYM, "CurCFC", "SS_S")
            MelviBex.CsRegistre.SetRegSZ(RegRootKey.CU, REG_SECTION_INSERTSYM, "CurMateriel", String.Empty)
            MelviBex.CsRegistre.SetRegSZ(RegRootKey.CU, REG_SECTION_INSERTSYM, "CurType", String.Empty)
            MelviBex.CsRegistre.SetRegSZ(RegRootKey.CU, REG_SECTION_INSERTSYM, "CurTypeSymbole", String.Empty)

        Case CloseReason.FormOwnerClosing

        End Select
    End Sub


    ' CFInsertSym Closed and free form 
    Private Shared Sub ObjCFInsertSym_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles ObjCFInsertSym.FormClosed
        ' Clearing the field detaches the WithEvents handlers and lets the next SSINSERTSYM build
        ' a new form.
        ObjCFInsertSym = Nothing
    End Sub


    ''' <summary>
    ''' Saves list edits made in the form. The changed rows are merged into the server dataset,
    ''' UpdateAllsDatas writes them, and the outcome plus the counts of added, deleted and modified
    ''' rows are returned to the form through the event arguments.
    ''' </summary>
    Private Shared Sub ObjCFInsertSym_DataUpdated(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs) Handles ObjCFInsertSym.DataUpdated
        Try
            ' MAJ des DS aussi bien chez le client, que chez le serveur
            CsApplication.ObjPinsertServer.DataSetPinsert.Merge(e.DataSetChange)
            Dim myUpdateDataEndStatus As UpdateDataEndStatus = CsApplication.ObjPinsertServer.UpdateAllsDatas
            If myUpdateDataEndStatus.UpdateError Then
                ' Il y a eu une erreur dans le processus de mise à jour des datas
                e.UpdateError = True
            Else
                e.UpdateError = False
            End If
            e.DatasAdded = myUpdateDataEndStatus.DatasAdded
            e.DatasDeleted = myUpdateDataEndStatus.DatasDeleted
            e.DatasModified = myUpdateDataEndStatus.DatasModified

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de symboles !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A runtime error is reported to the form as a failed update.
            e.UpdateError = True
        End Try
    End Sub


    ' Recopie les informations de la définition du bloc
    ' sur la référence de bloc insérée
    Private Shared Function SetInfosInsertedBlock(ByVal RefBlock As BlockReference) As Boolean
        ' Copies the information stored on a block definition onto a newly inserted reference,
        ' tagged with that reference's handle. Returns True when the transaction completes. On a
        ' caught error it writes a message and reaches the end without a Return, so the result is
        ' False.
        Dim AcEditor As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction
        acTrans = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Try
            Using acTrans
                ' *************
                ' Récupère le bloc dynamique pour l'insertion si insert dynamique
                Dim BlockRec As BlockTableRecord
                ' A dynamic reference can point to an anonymous record, so the dynamic base
                ' definition is read instead; that is where the insert event stores the
                ' information.
                If RefBlock.IsDynamicBlock Then
                    BlockRec = acTrans.GetObject(RefBlock.DynamicBlockTableRecord, OpenMode.ForRead)
                Else
                    BlockRec = acTrans.GetObject(RefBlock.BlockTableRecord, OpenMode.ForRead)
                End If
                ' A definition without an extension dictionary holds no information, so nothing is
                ' copied and the function still returns True.
                If BlockRec.ExtensionDictionary.IsValid Then
                    ' Read Dictionary
                    InsInformations = LorbeNia.CsSymInformations.GetInformations(BlockRec.ObjectId)
                    If InsInformations IsNot Nothing Then
                        ' This read overwrites the Shared InsInformations, so after an insert it
                        ' holds the last inserted symbol's information together with that
                        ' reference's handle.
                        InsInformations.Handle = RefBlock.ObjectId.Handle.Value
                        LorbeNia.CsSymInformations.SetInformations(RefBlock.ObjectId, InsInformations)
                    End If
                End If
                ' *************
                acTrans.Commit()
            End Using
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEditor.WriteMessage(vbCrLf & "*Error SetInfosInsertedBlock*")
        End Try

    End Function


    ' Procedure pour mise à jour du calque dans lequel le
    ' bloc est inséré. Ceci nécessaire pour la gestion des blocs dynamiques
    Private Sub SetLayer()
        ' *************
        ' Ajuste le calque où le symbole est inséré
        If m_InsLayerName <> "" Then
            ' The insertion layer is created or reused first. The object in bInsObjId is moved
            ' onto it only when CreateLayer returns a valid id, and an empty layer name does
            ' nothing.
            If CsLayers.CreateLayer(New LayerItem With {.LayerName = m_InsLayerName, .ColorIndex = m_LayerIndexColor,
                                       .Freeze = False, .LayerOn = True, .Lock = False}, False).IsValid Then
                ' *************
                Dim acTrans As Transaction
                acTrans = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction

                Dim acBlkRef As Entity = acTrans.GetObject(bInsObjId, OpenMode.ForWrite)
                ' A runtime error while changing the layer is swallowed before the commit, so the
                ' object keeps its previous layer.
                Try
                    Using acTrans
                        acBlkRef.Layer = m_InsLayerName
                        acTrans.Commit()
                    End Using
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' Sends the drawing's current layer list to the form when it is open; otherwise it does
    ''' nothing.
    ''' </summary>
    Public Sub SetLstLayers()
        If ObjCFInsertSym IsNot Nothing Then
            ObjCFInsertSym.LayerColl = LorbeNia.CsLayers.LstLayers()
        End If
    End Sub

    ''' <summary>
    ''' Fills the form's dynamic block list from the drawing file named in FullFolderPath. An empty
    ''' or missing path leaves the list unchanged.
    ''' </summary>
    Private Shared Sub ObjCFInsertSym_DynBlockList(sender As Object, e As DynBlockListEventArgs) Handles ObjCFInsertSym.DynBlockList
        If e.FullFolderPath = "" Then
        Else
            If Not File.Exists(e.FullFolderPath) Then
            Else
                Try
                    ObjCFInsertSym.ListDynBlock = LorbeNia.CsDynBlocks.GetListDynBloc(e.FullFolderPath)
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    MessageBox.Show("Erreur lors de la lecture des blocs dynamiques !." & vbCrLf & ex.Message, "DynBlockList", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form passes its own collection, which is emptied and refilled in place with the
    ''' drawing's layers, so the form sees the result without a return value.
    ''' </summary>
    Private Shared Sub ObjInsertSym_LayersList(ByVal sender As Object, ByVal e As LayerColl) Handles ObjCFInsertSym.LayersList
        e.Clear()
        For Each layer As LayerItem In LorbeNia.CsLayers.LstLayers()
            e.add(layer)
        Next
    End Sub

    ''' <summary>
    ''' CAD norm aliases follow the same pattern: the form's dataset is cleared, then the server's
    ''' CAD norm dataset is merged into it.
    ''' </summary>
    Private Shared Sub ObjInsertSym_CadNormList(ByVal sender As Object, ByVal e As TelreNex.DsAcCadNorm) Handles ObjCFInsertSym.CadNormList
        Try
            e.Clear()
            e.Merge(SSAcApp.CsApplication.ObjAcDatasServer.DataSetCadNorm)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de la mise à jour des Alias de Cadnorm !." & vbCrLf & ex.Message, "CadNormList", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
End Namespace
