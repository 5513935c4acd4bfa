' Places and maintains a pipe drawn as the dynamic block SSDYNTUPE between two weld points, with
' optional sleeve blocks at either end, and stores the pipe's data in an xrecord. For a new pipe,
' InsertTpe runs these steps in order: GetPointsSoudure for the points, PE types, weld types and
' diameter; optionally GetPente; then SetTuyauTpe, SetUnionTpe and SetTpeInfosItem. Each step
' passes its results to the next through the m_ fields, not through arguments. For an existing
' pipe, the second constructor reloads those fields from the block, its xrecord and its point
' markers, so that SetTuyauTpe, UpdateTpeUnion and UpdateTpeInfos can redraw and rewrite it.
' Handles of the pipe, label and sleeves are kept as Long values where 0 means none, and Option
' Compare Text makes the string Select Case tests on dynamic property names case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports LorbeNia
Imports SSAcShared.CsGeometrie
Imports GarriVia
Imports MelviBex



''' <summary>
''' One instance carries one pipe through its steps. Apart from what each step overwrites, nothing
''' is reset between calls: SetTuyauTpe zeroes the handles and GetPointsSoudure resets the diameter,
''' but the m_EuTpeIds cache persists for the life of the object.
''' </summary>
Public Class CsEuTpeInsert


    ''' <summary>
    ''' Snapshot of the pipe's stored data. SetTpeInfosItem builds it and GetTpeInfosItem reads it
    ''' from the xrecord. InsertTpe clears it to Nothing before a new placement, and UpdateTpeInfos
    ''' writes it to the drawing only when it is not Nothing.
    ''' </summary>
    Private m_TpeInfosItem As TpeInfosItem ' Donnéee Tpe

    ''' <summary>
    ''' Weld points come either from a picked part's point data (its UCS position) or from the point
    ''' prompt. SetTuyauTpe may swap the two points, together with their weld types, depending on
    ''' the angle from the first to the second.
    ''' </summary>
    Private m_PtSoudure1 As Point3d
    Private m_PtSoudure2 As Point3d
    Private m_MidPoint As Point3d
    ''' <summary>
    ''' Starts at 110, but GetPointsSoudure sets it to -1 as an unknown marker. It is then resolved
    ''' from the picked parts or by GetDiamètre, and a value still at -1 or 0 cancels the placement.
    ''' </summary>
    Private m_Diamètre As Double = 110.0
    ''' <summary>
    ''' Pipe length after any slope correction. It feeds the quantity, the length and the midpoint
    ''' stored by SetTpeInfosItem, and it equals m_L1 when no slope is applied.
    ''' </summary>
    Private m_Longueur As Double
    Private m_NoTroncon As Integer
    ''' <summary>
    ''' Value written to the block's L1 dynamic property: the straight span between the weld points
    ''' plus the allowance at each end, as computed in SetTuyauTpe.
    ''' </summary>
    Private m_L1 As Double
    Private m_AngleRadian As Double
    Private m_AngleDegres As Double
    ''' <summary>
    ''' Per-end length allowances from CsEuTpeUtils.GetSoudure. SetTuyauTpe sets them from each
    ''' end's weld type; SetUnionTpe overwrites them with the sleeve value, negated when UnionOnTpe
    ''' is True.
    ''' </summary>
    Private m_Soudure1 As Double
    Private m_Soudure2 As Double

    Private m_PrTpeBlock As BlockReference
    ''' <summary>
    ''' Sleeve block references, either loaded by GetUnionTpe from the stored handles or created by
    ''' SetUnionTpe. SetUnionTpe erases whichever of them is set before it places new ones.
    ''' </summary>
    Private m_PrMpeBlock1 As BlockReference
    Private m_PrUpeBlock1 As BlockReference
    Private m_PrMpeBlock2 As BlockReference
    Private m_PrUpeBlock2 As BlockReference

    ''' <summary>
    ''' Long handle values, with 0 meaning no entity. SetTuyauTpe zeroes the label and sleeve
    ''' handles; SetUnionTpe fills the sleeve handles again for each sleeve it actually draws.
    ''' </summary>
    Private m_HandleEti As Long = 0
    Private m_HandleTpe As Long = 0
    Private m_HandleUn1 As Long = 0
    Private m_HandleUn2 As Long = 0

    Private m_TypePe As EuPeTypePe = EuPeTypePe.Pe
    ''' <summary>
    ''' When True, GetPointsSoudure postpones the choice of pipe material until both ends are known
    ''' and derives it from them or from a dialog. When False, it compares each end with m_TypePe as
    ''' soon as that end is picked.
    ''' </summary>
    Private m_TypePeAuto As Boolean
    Private m_TypePeSoudure1 As EuPeTypePe = EuPeTypePe.Pe
    Private m_TypePeSoudure2 As EuPeTypePe = EuPeTypePe.Pe
    ''' <summary>
    ''' Both ends start as Mirroir. In automatic mode with two picked ends of the same material,
    ''' these starting values are the ones SetTuyauTpe uses, because no weld type is asked in that
    ''' path.
    ''' </summary>
    Private m_TypeSoudure1 As EuPeTypeSoudure = EuPeTypeSoudure.Mirroir
    Private m_TypeSoudure2 As EuPeTypeSoudure = EuPeTypeSoudure.Mirroir

    Private m_CadNormEuLayers As CsAcCadNormEu
    ''' <summary>
    ''' Read from the OptPente registry value in InsertTpe. When it is set, GetPente fills m_Pente
    ''' and SetTuyauTpe lengthens m_Longueur by the slope.
    ''' </summary>
    Private m_OptPente As Boolean
    Private m_Pente As Double

    Public Const DEF_MIRROIR_SOUDURE As Double = 5.0
    Public Const DEF_MANCHON_SOUDURE As Double = 3.0
    Public Const DEF_UNION_SOUDURE As Double = 4.0

    ''' <summary>
    ''' Display settings read from the registry in InsertTpe, with defaults 1 and "30". SetTuyauTpe
    ''' writes them into the block's COTE and DCOTE dynamic properties.
    ''' </summary>
    Private m_ViewCote As PrTpeWiewCote
    Private m_DistanceCote As Double
    Private InsManchon1 As Boolean
    Private InsManchon2 As Boolean

    ''' <summary>
    ''' Cache of SSDYNTUPE block ids used for section numbering. GetNoTroncon fills it when it is
    ''' empty, GetLastNoTroncon and ExistNoTroncon replace it, and SetTuyauTpe adds each new pipe to
    ''' it.
    ''' </summary>
    Private m_EuTpeIds As ObjectIdCollection
    Private m_ScaleFactor As Double

#Region " Constructeurs "

    '***************************************
    ' New Constructeur Propriétés par défaut
    '***************************************
    Public Sub New(PrfType As PrfType)

        ' Tests si Exists BlockReference de la base *.mdb sinon Création
        SetDatasPrTpe()

        ' Echelle de traçage
        m_ScaleFactor = LorbeNia.CsAcFunctions.GetScaleFactor()

    End Sub

    '***************************************
    ' New Constructeur Propriétés par défaut
    '***************************************
    Public Sub New(TpeObjectId As ObjectId, PrfType As PrfType)

        ' Tests si Exists BlockReference de la base *.mdb sinon Création
        SetDatasPrTpe()

        ' Récupération des datas attachés au Tpe existant
        ' from table EuPeXrdTpe (soudures, id blocks ...)
        ' Pour redéfinir le dimension d'un tuyau
        ' siliencieusement (Utilisé dans SSCONTOUR)
        GetTpeInfosItem(TpeObjectId)

        ' Mise à jour des points de soudure
        MajTpeInfos(TpeObjectId)

        ' Récupération des datas de l'Union si existe (voir SetUnionTpe)
        GetUnionTpe()

        ' Echelle de traçage
        m_ScaleFactor = LorbeNia.CsAcFunctions.GetScaleFactor()

    End Sub

#End Region

#Region " Propriétés "

    '*******************************************
    ' Propriété InfosItem
    '*******************************************
    Public Property TpeInfosItem As TpeInfosItem
        Get
            Return m_TpeInfosItem
        End Get
        Set(ByVal value As TpeInfosItem)
            m_TpeInfosItem = value
        End Set
    End Property

    '*******************************************
    ' Propriété Position Points de Soudure 1
    '*******************************************
    Public Property PtSoudure1 As Point3d
        Get
            Return m_PtSoudure1
        End Get
        Set(ByVal value As Point3d)
            m_PtSoudure1 = value

        End Set
    End Property

    '*******************************************
    ' Propriété Position Points de Soudure 2
    '*******************************************
    Public Property PtSoudure2 As Point3d
        Get
            Return m_PtSoudure2
        End Get
        Set(ByVal value As Point3d)
            m_PtSoudure2 = value

        End Set
    End Property

    '*********************************
    ' Propriété Position Point Milieu
    '*********************************
    Public Property MidPoint As Point3d
        Get
            Return m_MidPoint
        End Get
        Set(ByVal value As Point3d)
            m_MidPoint = value

        End Set
    End Property

    '***************************
    ' Propriété Diamètre
    '***************************
    Public Property Diamètre As Double
        Get
            Return m_Diamètre
        End Get
        Set(ByVal value As Double)
            m_Diamètre = value
        End Set
    End Property

    '***************************
    ' Propriété Longueur
    '***************************
    Public Property Longueur As Double
        Get
            Return m_Longueur
        End Get
        Set(ByVal value As Double)
            m_Longueur = value
        End Set
    End Property

    '***************************
    ' Propriété NbTroncon
    '***************************
    Public Property NoTroncon As Integer
        Get
            Return m_NoTroncon
        End Get
        Set(ByVal value As Integer)
            m_NoTroncon = value
        End Set
    End Property

    '***************************
    ' Propriété L1
    '***************************
    Public Property L1 As Double
        Get
            Return m_L1
        End Get
        Set(ByVal value As Double)
            m_L1 = value
        End Set
    End Property

    '**************************************
    ' Propriété Angle de la ligne en Radian
    '**************************************
    Public Property AngleRadian As Double
        Get
            Return m_AngleRadian
        End Get
        Set(ByVal value As Double)
            m_AngleRadian = value

        End Set
    End Property

    '*****************************************
    ' Propriété TypePe
    '*****************************************
    Public Property TypePe() As EuPeTypePe
        Get
            Return m_TypePe
        End Get
        Set(ByVal value As EuPeTypePe)
            m_TypePe = value
        End Set
    End Property

    '*****************************************
    ' Propriété TypePe Auto
    '*****************************************
    Public Property TypePeAuto() As Boolean
        Get
            Return m_TypePeAuto
        End Get
        Set
            m_TypePeAuto = Value
        End Set
    End Property

    '*****************************************
    ' Propriété TypePe Soudure1
    '*****************************************
    Public Property TypePeSoudure1() As EuPeTypePe
        Get
            Return m_TypePeSoudure1
        End Get
        Set
            m_TypePeSoudure1 = Value
        End Set
    End Property

    '*****************************************
    ' Propriété TypePe Soudure2
    '*****************************************
    Public Property TypePeSoudure2() As EuPeTypePe
        Get
            Return m_TypePeSoudure2
        End Get
        Set
            m_TypePeSoudure2 = Value
        End Set
    End Property

    '*****************************************
    ' Propriété Type de la soudure 1
    '*****************************************
    Public Property TypeSoudure1() As EuPeTypeSoudure
        Get
            Return m_TypeSoudure1
        End Get
        Set(ByVal value As EuPeTypeSoudure)
            m_TypeSoudure1 = value
        End Set
    End Property

    '*****************************************
    ' Propriété Type de la soudure 2
    '*****************************************
    Public Property TypeSoudure2() As EuPeTypeSoudure
        Get
            Return m_TypeSoudure2
        End Get
        Set(ByVal value As EuPeTypeSoudure)
            m_TypeSoudure2 = value
        End Set
    End Property

    '*****************************************
    ' Propriété Angle du Tuyau En Degres
    '*****************************************
    Public Property AngleDegres() As Double
        Get
            Return m_AngleDegres
        End Get
        Set(ByVal value As Double)
            m_AngleDegres = value
        End Set
    End Property

    '*****************************************
    ' Propriété Blkock Trapezoidal
    '*****************************************
    Public Property PrTpeBlock() As Autodesk.AutoCAD.DatabaseServices.BlockReference
        Get
            ' Set by SetTuyauTpe or GetTpeInfosItem. SetUnionTpe copies its layer onto the sleeves
            ' and UpdateTpeInfos saves data against its ObjectId, so both need it set first.
            Return m_PrTpeBlock
        End Get
        Set(ByVal value As Autodesk.AutoCAD.DatabaseServices.BlockReference)
            m_PrTpeBlock = value
        End Set
    End Property

    '**********************************
    ' Propriété LayersNames du Cad-Norm
    '**********************************
    Public Property CadNormEuLayers As CsAcCadNormEu
        Get
            ' Must be assigned before InsertTpe, which calls Refresh on it, and before
            ' SetTuyauTpe, which reads LayerNameTpe from it.
            Return m_CadNormEuLayers
        End Get

        Set(ByVal value As CsAcCadNormEu)
            m_CadNormEuLayers = value
        End Set
    End Property

    '*****************************************
    ' Propriété Handle Pts Etiquette
    '*****************************************
    Public Property HandleEti() As Long
        Get
            Return m_HandleEti
        End Get
        Set(ByVal value As Long)
            m_HandleEti = value
        End Set
    End Property

    '*****************************************
    ' Propriété Handle Pts Trapezoidal
    '*****************************************
    Public Property HandleTpe() As Long
        Get
            Return m_HandleTpe
        End Get
        Set(ByVal value As Long)
            m_HandleTpe = value
        End Set
    End Property

    '*****************************************
    ' Propriété Handle Blocks Union 1
    '*****************************************
    Public Property HandleUn1() As Long
        Get
            Return m_HandleUn1
        End Get
        Set(ByVal value As Long)
            m_HandleUn1 = value
        End Set
    End Property

    '*****************************************
    ' Propriété Handle Blocks Union 2
    '*****************************************
    Public Property HandleUn2() As Long
        Get
            Return m_HandleUn2
        End Get
        Set(ByVal value As Long)
            m_HandleUn2 = value
        End Set
    End Property

    '*****************************************
    ' Propriété EuTpeIds
    '*****************************************
    Public Property EuTpeIdsColl As ObjectIdCollection
        Get
            Return m_EuTpeIds
        End Get
        Set
            ' Replacing the collection changes what GetNoTroncon counts. A non-empty collection is
            ' used as given, without relisting the drawing.
            m_EuTpeIds = value
        End Set
    End Property

    '*****************************************
    ' Propriété Echelle de traçage
    '*****************************************
    Public Property ScaleUnits() As Double
        Get
            ' The constructors set this from GetScaleFactor. SetTpeInfosItem divides m_Longueur by
            ' it and stores it in the item as ScaleUnits.
            Return m_ScaleFactor
        End Get
        Set
            m_ScaleFactor = value
        End Set
    End Property

#End Region

    '***********************************
    ' InsertTpe - Pose du symbole Trapézoidal
    '***********************************
    Public Function InsertTpe() As Boolean

        ' Variables
        Dim PrfCancel As Boolean

        ' Pour vue sur la Position des Cotes importées dans le Dwg
        m_ViewCote = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "OptViewCote", 1, False)

        ' Récupeartion de la distance entre l'axe du tuyau et la cote
        m_DistanceCote = CONVERT.ToDouble(MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "DistanceCote", "30", False))

        ' Tests si nouveau layer à créer
        m_CadNormEuLayers.Refresh(False)

        Try

            ' Cleared so that a cancelled or failed placement leaves no item from an earlier pipe;
            ' SetTpeInfosItem builds a new one only after every step has succeeded.
            TpeInfosItem = Nothing

            ' Id of the SSDYNTUPE block definition. The whole placement runs only when this
            ' definition exists and is not erased, because SetTuyauTpe inserts references to it.
            Dim TpeObjectId As ObjectId = CsBlocks.GetBlockId("SSDYNTUPE")

            If TpeObjectId.IsValid And Not TpeObjectId.IsErased And Not TpeObjectId.IsEffectivelyErased Then

                ' Fills both weld points, the materials, the weld types and the diameter. A True
                ' result means the user cancelled or the input was rejected, and each later step
                ' is then skipped.
                PrfCancel = GetPointsSoudure()

                ' On insère les données d'un tuyau en Pente
                If Not PrfCancel Then
                    ' The slope prompt is asked only after both points and a diameter have been
                    ' accepted.
                    m_OptPente = MelviBex.CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "OptPente", False)
                    If m_OptPente Then
                        GetPente(vbCrLf & "Spécifiez une Pente /")
                    End If
                End If

                ' Mise en place du Tuyau et des Unions si Existe ou pas
                If Not PrfCancel Then
                    ' The pipe is placed first because it may swap the ends and their weld types,
                    ' it resets the sleeve handles that SetUnionTpe then fills, and SetUnionTpe
                    ' takes its layer from m_PrTpeBlock.
                    PrfCancel = SetTuyauTpe(TpeObjectId, True)
                    If Not PrfCancel Then
                        PrfCancel = SetUnionTpe(True)
                    End If
                End If

                ' Affectation des Xdatas
                If Not PrfCancel Then
                    ' Captures the final fields into m_TpeInfosItem; this method does not write
                    ' that item into the drawing.
                    SetTpeInfosItem()
                End If

            End If

        Catch eInsertTpe As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("InsertTpe Error" & vbCrLf & vbCrLf & eInsertTpe.Message, "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The cancel flag is inverted, so True means the placement went through.
        Return Not PrfCancel

    End Function

    '******************
    ' GetDiamètre
    '******************
    Public Function GetDiamètre(Prompt As String) As Boolean

        ' Variables
        Dim PrfCancel As Boolean

        ' On recupère la base de donnée courante AutoCAD
        Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase

        ' On recupère l'éditor AutoCAD
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Démarre la création d'une transaction
        Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

        Try

            ' Demande du diamètre
            Dim StrOptions As New PromptDoubleOptions(vbCrLf & Prompt & " : ")
            ' Only a positive number is accepted and empty input is refused. The prompt proposes
            ' the last diameter kept in CsAppEuPe.DefTpeDiamètre, so pressing Enter reuses it.
            StrOptions.AllowArbitraryInput = False
            StrOptions.AllowNegative = False
            StrOptions.AllowNone = False
            StrOptions.AllowZero = False
            StrOptions.UseDefaultValue = True
            StrOptions.DefaultValue = CsAppEuPe.DefTpeDiamètre

            Dim StrResult As PromptDoubleResult = Ed.GetDouble(StrOptions)
            ' Statuses other than Cancel and OK fall through, leaving m_Diamètre unchanged and the
            ' result False.
            Select Case StrResult.Status

                ' On annule
                Case PromptStatus.Cancel
                    PrfCancel = True
                   
                ' On continue
                Case PromptStatus.OK
                    m_Diamètre = StrResult.Value
                    ' Saved as the shared default, so the next prompt, in this or another
                    ' instance, proposes the same diameter.
                    CsAppEuPe.DefTpeDiamètre = m_Diamètre

            End Select

            ' Commit Transaction
            Tr.Commit()

        Catch eGetDiamètre As Autodesk.AutoCAD.Runtime.Exception

            MessageBox.Show("GetDiamètre Error" & vbCrLf & eGetDiamètre.Message, "SSINSTPE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The transaction opens no objects here; aborting it only closes it before the cancel
            ' is reported.
            Tr.Abort()
            PrfCancel = True

        Finally

            ' Libère les ressources
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If

        End Try

        ' True means cancelled, the same convention used by GetPente and GetPointsSoudure.
        Return PrfCancel

    End Function

    '************
    ' GetPente
    '************
    Public Function GetPente(Prompt As String) As Boolean

        ' Variables
        Dim PrfCancel As Boolean

        ' On recupère la base de donnée courante AutoCAD
        Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase

        ' On recupère l'éditor AutoCAD
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor


        ' Démarre la création d'une transaction
        Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

        Try

            ' Demande de la pente
            Dim StrOptions As New PromptDoubleOptions(vbCrLf & Prompt & " : ")
            ' Same rules as the diameter prompt: only a positive slope is accepted, and the
            ' default comes from CsAppEuPe.DefTpePente.
            StrOptions.AllowArbitraryInput = False
            StrOptions.AllowNegative = False
            StrOptions.AllowNone = False
            StrOptions.AllowZero = False

            StrOptions.UseDefaultValue = True
            StrOptions.DefaultValue = CsAppEuPe.DefTpePente

            Dim StrResult As PromptDoubleResult = Ed.GetDouble(StrOptions)
            Select Case StrResult.Status

                ' On annule
                Case PromptStatus.Cancel

                    PrfCancel = True

                ' On continue
                Case PromptStatus.OK

                    ' The slope is kept as a percentage for SetTuyauTpe. For example, 2 adds a
                    ' rise of 2 per 100 units of length before the length is recomputed.
                    m_Pente = StrResult.Value
                    CsAppEuPe.DefTpePente = m_Pente

            End Select

            ' Commit Transaction
            Tr.Commit()

        Catch eGetPente As Autodesk.AutoCAD.Runtime.Exception

            MessageBox.Show("GetPente Error" & vbCrLf & eGetPente.Message, "SSINSTPE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Tr.Abort()
            PrfCancel = True

        Finally

            ' Libère les ressources
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If

        End Try

        Return PrfCancel

    End Function

    '****************************
    ' Recupération des points de Soudure
    '****************************
    Public Function GetPointsSoudure() As Boolean

        ' Variables
        Dim PrfCancel As Boolean
        Dim PrfCancelPoint As Boolean

        ' On recupère la base de donnée courante AutoCAD
        Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase

        ' On recupère l'éditor AutoCAD
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Démarre la création d'une transaction
        Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

        Dim Dia As Double = 0
        Dim Dia2 As Double = 0

        ' SNAPMODE is saved and forced off during picking, then restored after the Try block, so
        ' it is also restored when a caught runtime exception ends the picking early.
        Dim SnapMode As Integer = CInt(Application.GetSystemVariable("SNAPMODE"))
        Application.SetSystemVariable("SNAPMODE", 0)

        ' -1 marks the diameter as unknown. Below it is replaced by a diameter read from the
        ' picked parts or typed by the user; if it stays -1 or 0, the method cancels.
        m_Diamètre = -1.0

        Try

            ' Récupération Point Soudure K1
            If Not PrfCancel Then

                ' Each end's material defaults to the pipe's material until a picked part reports
                ' another one.
                m_TypePeSoudure1 = m_TypePe
                ' With OptPTS on (default True), the user may pick an existing part whose point
                ' data supplies the position, the material and possibly a diameter. If the option
                ' is off or nothing is picked, the plain point prompt below is used instead.
                If MelviBex.CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "OptPTS", True) Then

                    Dim Message As String = vbCrLf & "Sélectionnez une pièce ou un objet / ou <RETURN> pour un point de soudure : "
                    Dim PtsClassPt As New CsPts(Message)

                    PtsClassPt.GetPtsPoint()
                    If PtsClassPt.AsPts Then

                        m_TypePeSoudure1 = PtsClassPt.PtsTypePe
                        m_PtSoudure1 = PtsClassPt.PtsUcsPosition
                        ' The picked position is echoed to the command line with two decimals.
                        Ed.WriteMessage(vbCrLf & "Point de soudure : " & CsGeometrie.Point3dToString(m_PtSoudure1, 2))

                        ' In manual mode each end is checked right away. The same material asks
                        ' the weld type; a different material asks whether to put a sleeve, and a
                        ' refusal falls back to asking the weld type.
                        If Not m_TypePeAuto Then
                            If m_TypePe.Equals(m_TypePeSoudure1) Then
                                m_TypeSoudure1 = CsEuTpeUtils.GetTypeSoudure("1")
                            Else
                                If SetErrorTypePe(m_TypePe, m_TypePeSoudure1, "1") Then
                                    m_TypeSoudure1 = EuPeTypeSoudure.Manchon
                                Else
                                    m_TypeSoudure1 = CsEuTpeUtils.GetTypeSoudure("1")
                                End If
                            End If
                        End If

                        ' Diameter of the picked part, kept in Dia for the comparison made once
                        ' both ends are known.
                        If PtsClassPt.AsInformations Then
                            Dia = PtsClassPt.PtsItem.Diamètre
                            Ed.WriteMessage(vbCrLf & "Diamètre : " & Dia.ToString)
                        End If

                    Else
                        PrfCancelPoint = True

                    End If

                    PtsClassPt = Nothing

                Else
                    PrfCancelPoint = True

                End If

                ' Ancienne méthode pas de type de PE
                If PrfCancelPoint Then

                    ' Fallback path: a bare point carries no material, so the end keeps m_TypePe
                    ' and the weld type is always asked. Choosing Canceled in that prompt stops
                    ' the command.
                    Dim PointOptions1 As New PromptPointOptions(vbCrLf & "Spécifiez le premier point de soudure : ")
                    ' AllowNone lets Enter return status None. That status matches neither case
                    ' below, so it neither sets the point nor cancels.
                    PointOptions1.AllowNone = True
                    Dim PointResult1 As PromptPointResult = Ed.GetPoint(PointOptions1)

                    Select Case PointResult1.Status

                        Case PromptStatus.OK

                            m_PtSoudure1 = New Point3d(PointResult1.Value.X, PointResult1.Value.Y, PointResult1.Value.Z)

                            m_TypeSoudure1 = CsEuTpeUtils.GetTypeSoudure("1")
                            If m_TypeSoudure1 = EuPeTypeSoudure.Canceled Then PrfCancel = True

                        Case PromptStatus.Cancel

                            PrfCancel = True

                    End Select

                End If

            End If

            ' Récupération Point Soudure K2
            PrfCancelPoint = False

            ' The second end repeats the first end's steps and runs only when the first end was
            ' not cancelled.
            If Not PrfCancel Then

                m_TypePeSoudure2 = m_TypePe
                If MelviBex.CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPRFPE", "OptPTS", True) Then

                    Dim Message As String = vbCrLf & "Sélectionnez une pièce ou un objet / ou <RETURN> pour un point de soudure : "
                    Dim PtsClassPt As New CsPts(Message)

                    PtsClassPt.GetPtsPoint()
                    If PtsClassPt.AsPts Then

                        m_TypePeSoudure2 = PtsClassPt.PtsTypePe
                        m_PtSoudure2 = PtsClassPt.PtsUcsPosition
                        Ed.WriteMessage(vbCrLf & "Point de soudure : " & CsGeometrie.Point3dToString(m_PtSoudure2, 2))

                        If Not m_TypePeAuto Then
                            If m_TypePe.Equals(m_TypePeSoudure2) Then
                                m_TypeSoudure2 = CsEuTpeUtils.GetTypeSoudure("2")
                            Else
                                If SetErrorTypePe(m_TypePe, m_TypePeSoudure2, "2") Then
                                    m_TypeSoudure2 = EuPeTypeSoudure.Manchon
                                Else
                                    m_TypeSoudure2 = CsEuTpeUtils.GetTypeSoudure("2")
                                End If
                            End If
                        End If

                        ' Diameter of the second picked part, compared with Dia after the material
                        ' checks.
                        If PtsClassPt.AsInformations Then
                            Dia2 = PtsClassPt.PtsItem.Diamètre
                            Ed.WriteMessage(vbCrLf & "Diamètre : " & Dia2.ToString)
                        End If


                    Else
                        PrfCancelPoint = True

                    End If

                    PtsClassPt = Nothing

                Else
                    PrfCancelPoint = True

                End If

                ' Ancienne méthode pas de type de PE
                If PrfCancelPoint Then

                    Dim PointOptions2 As New PromptPointOptions(vbCrLf & "Spécifiez le second point de soudure : ")
                    PointOptions2.AllowNone = True
                    Dim PointResult2 As PromptPointResult = Ed.GetPoint(PointOptions2)

                    Select Case PointResult2.Status

                        Case PromptStatus.OK

                            m_PtSoudure2 = New Point3d(PointResult2.Value.X, PointResult2.Value.Y, PointResult2.Value.Z)

                            m_TypeSoudure2 = CsEuTpeUtils.GetTypeSoudure("2")
                            m_TypePeSoudure2 = m_TypePe
                            If m_TypeSoudure2 = EuPeTypeSoudure.Canceled Then PrfCancel = True

                        Case PromptStatus.Cancel

                            PrfCancel = True

                    End Select

                End If

            End If

            ' ------------------------------------------------------------------
            ' dialog de saisie du type de matériaux à inserer si éléments mixte
            ' type de material & genre d'union
            ' ------------------------------------------------------------------
            If m_TypePeAuto And Not PrfCancel Then

                ' In automatic mode, ends of the same material give the pipe that material
                ' directly. Their weld types are not asked here and keep the values set so far.
                If m_TypePeSoudure1.Equals(m_TypePeSoudure2) Then
                    m_TypePe = m_TypePeSoudure1
                Else

                    ' The ends differ, so the dialog shows both materials and its TypePe1 becomes
                    ' the pipe material. Closing the dialog in any way other than OK cancels.
                    Dim FormOptTypePe As New CFOptTypePe
                    FormOptTypePe.TypePe1 = m_TypePeSoudure1
                    FormOptTypePe.TypePe2 = m_TypePeSoudure2
                    FormOptTypePe.Title = String.Empty
                    FormOptTypePe.ShowDialog()

                    If FormOptTypePe.DialogResult = DialogResult.OK Then

                        m_TypePe = FormOptTypePe.TypePe1

                    Else
                        PrfCancel = True

                    End If

                    ' Test entre types de soudure et le type de tuyau
                    ' pour updtae TypeSoudure if necessary
                    If Not PrfCancel Then
                        ' Each end is rechecked against the chosen material. A matching end is
                        ' asked its weld type unless it is already Mirroir; a mismatching end
                        ' becomes a sleeve only if the user accepts, and a refusal keeps its
                        ' current weld type.
                        If m_TypePe.Equals(m_TypePeSoudure2) Then
                            If m_TypeSoudure2 <> EuPeTypeSoudure.Mirroir Then
                                m_TypeSoudure2 = CsEuTpeUtils.GetTypeSoudure("2")
                            End If
                        Else
                            If SetErrorTypePe(m_TypePe, m_TypePeSoudure2, "2") Then
                                m_TypeSoudure2 = EuPeTypeSoudure.Manchon
                            End If
                        End If

                        If m_TypePe.Equals(m_TypePeSoudure1) Then
                            If m_TypeSoudure1 <> EuPeTypeSoudure.Mirroir Then
                                m_TypeSoudure1 = CsEuTpeUtils.GetTypeSoudure("1")
                            End If
                        Else
                            If SetErrorTypePe(m_TypePe, m_TypePeSoudure1, "1") Then
                                m_TypeSoudure1 = EuPeTypeSoudure.Manchon
                            End If
                        End If
                    End If

                    FormOptTypePe = Nothing

                End If

            End If

            If Not PrfCancel Then

                ' Both points must have the same Z to two decimals. For example, Z values of 0.004
                ' and 0.001 both round to 0.00 and pass, while 0.00 and 0.01 stop the command.
                If Math.Round(m_PtSoudure1.Z, 2) = Math.Round(m_PtSoudure2.Z, 2) Then

                    ' test entre les point si identique 
                    If m_PtSoudure1.Equals(m_PtSoudure2) Then

                        MessageBox.Show("SSINSERTUPE Error" & vbCrLf & vbCrLf & "Points identiques !.", "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        PrfCancel = True

                    End If

                    ' Récup diametre ( 2 point coche avec info diam)
                    If Dia > 0 And Dia2 > 0 Then
                        ' Diameter resolution: two equal diameters are kept (110 and 110 give
                        ' 110). Two different ones (110 and 125) show the warning and leave -1, so
                        ' the user is asked. Only one known (0 and 110) gives that one, and none
                        ' known gives -1 and a prompt.
                        If Dia = Dia2 Then
                            m_Diamètre = Dia
                        Else
                            m_Diamètre = -1
                            MessageBox.Show("SSINSERTUPE Error" & vbCrLf & vbCrLf & "Diamètre non identiques !." & vbCrLf & vbCrLf & "Diamètre 1 = " & Dia.ToString & vbCrLf & "Diamètre 2 = " & Dia2.ToString, "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    ElseIf Dia = 0 And Dia2 = 0 Then
                        m_Diamètre = -1
                    Else
                        If Dia = 0 And Dia2 > 0 Then m_Diamètre = Dia2
                        If Dia > 0 And Dia2 = 0 Then m_Diamètre = Dia
                    End If

                    ' Demande saisie diamètre 
                    If m_Diamètre = -1 And Not PrfCancel Then

                        ' GetDiamètre's cancel flag becomes this method's flag; a valid entry
                        ' replaces the -1.
                        PrfCancel = GetDiamètre(vbCrLf & "Spécifiez un diamètre /")

                    End If

                Else

                    ' Any Z difference at two decimals ends the command here, before the diameter
                    ' is resolved.
                    MessageBox.Show("Erreur de Position Z" & vbCrLf & vbCrLf & "la Position Z des pièces ne sont pas identiques !." & vbCrLf & "Vérifiez dans votre dessin  que les pièces soient à la même Position Z !.", "SSINSERTUPE Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    PrfCancel = True

                End If

            End If

            ' Verif Diamètre ok
            If Diamètre = -1.0 Or Diamètre = 0.0 Then
                ' This check runs whatever path came before, so a diameter still at -1 (after the
                ' Z check failed or the diameter prompt was cancelled) or at 0 sets the cancel
                ' flag here.
                PrfCancel = True
            Else
                ' The accepted diameter becomes the shared default proposed by later diameter
                ' prompts.
                CsAppEuPe.DefTpeDiamètre = m_Diamètre
            End If

            ' Commit Transaction
            Tr.Commit()

        Catch eGetPointsSoudure As Autodesk.AutoCAD.Runtime.Exception

            MessageBox.Show("GetPointsSoudure Error" & vbCrLf & vbCrLf & eGetPointsSoudure.Message, "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Tr.Abort()
            PrfCancel = True

        Finally

            ' Libère les ressources
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If

        End Try

        ' Restores the snap mode saved at the start before the cancel flag is returned.
        Application.SetSystemVariable("SNAPMODE", SnapMode)
        Return PrfCancel

    End Function

    '********************************
    ' Test si Type de PE incompatible
    '********************************
    Private Function SetErrorTypePe(TypePe As EuPeTypePe, SoudureTypePe As EuPeTypePe, NoSoudure As String) As Boolean

        Dim Message As String = String.Empty

        ' Builds the question for the pipe and end material pair. The pairs listed below each ask
        ' whether an electric sleeve should go on the weld named by NoSoudure.
        Select Case TypePe

            Case EuPeTypePe.Pe

                Select Case SoudureTypePe

                    Case EuPeTypePe.None
                        Message = "Vous voulez souder un Tuyau PE sur un élément Inconnu !." & vbCrLf & "Voulez-vous un Manchon électrique sur la soudure > " & NoSoudure & " ?."
                    Case EuPeTypePe.PeSilent
                        Message = "Vous voulez souder un Tuyau PE sur une Pièce ou un Tuyau PE SILENT !." & vbCrLf & "Voulez-vous un Manchon électrique sur la soudure > " & NoSoudure & " ?."
                End Select

            Case EuPeTypePe.PeSilent

                Select Case SoudureTypePe

                    Case EuPeTypePe.None
                        Message = "Vous voulez souder un Tuyau PE SILENT sur un élément Inconnu !." & vbCrLf & "Voulez-vous un Manchon électrique sur la soudure > " & NoSoudure & " ?."
                    Case EuPeTypePe.Pe
                        Message = "Vous voulez souder un Tuyau PE SILENT sur une Pièce ou un Tuyau PE !." & vbCrLf & "Voulez-vous un Manchon électrique sur la soudure > " & NoSoudure & " ?."
                End Select

            Case EuPeTypePe.None

                Select Case SoudureTypePe

                    Case EuPeTypePe.None
                        Message = "Vous voulez souder un élément Inconnu sur un élément Inconnu !." & vbCrLf & "Voulez-vous un Manchon électrique sur la soudure > " & NoSoudure & " ?."
                    Case EuPeTypePe.Pe
                        Message = "Vous voulez souder un élément Inconnu sur une Pièce ou un Tuyau PE !." & vbCrLf & "Voulez-vous un Manchon électrique sur la soudure > " & NoSoudure & " ?."
                    Case EuPeTypePe.PeSilent
                        Message = "Vous voulez souder un élément Inconnu sur une Pièce ou un Tuyau PE SILENT !." & vbCrLf & "Voulez-vous un Manchon électrique sur la soudure > " & NoSoudure & " ?."
                End Select

        End Select

        ' Only a Yes answer returns True. Any other answer reaches End Function, which returns the
        ' default False, and callers then keep or ask the weld type.
        If MessageBox.Show(Message, "Matériel incompatible", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            Return True
        End If

    End Function

    '*****************
    ' GetDemiLongueur
    '*****************
    Private Function GetDemiLongueur(ByVal EndPoint As Point3d, ByVal Soudure As Double) As Double

        ' Distance from the current m_MidPoint to the given end, plus the weld allowance. For
        ' example, a midpoint 500 units from the end and an allowance of 5 give 505. DistanceTo
        ' never returns a negative value, so Math.Abs leaves it unchanged.
        Dim ValeurAosProj As Double = MidPoint.DistanceTo(EndPoint)

        Return Math.Abs(ValeurAosProj) + Soudure

    End Function

    '********************************
    ' GetUnionTpe - Récupération des Manchons aux points de soudures
    '********************************
    Public Function GetUnionTpe() As Boolean

        ' Variables
        Dim PrfCancel As Boolean

        ' On récupère une référence vers la base de données courante
        Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase

        ' On récupère l'éditeur courant.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' On démarre la transaction.
        Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

        Try

            ' Geometrie / Soudure & géréer objectId utilisé après transaction
            ' Condition si la propriétés existe
            Dim IduEnCours As ObjectId

            ' The sleeve handles come from GetTpeInfosItem. A handle whose entity is gone is
            ' zeroed and its weld type set to None, so SetUnionTpe will neither erase nor redraw a
            ' sleeve at that end.
            If m_HandleUn1 <> 0 Then
                IduEnCours = CsObjectId.HandleToObjectId(m_HandleUn1)
                If IduEnCours.IsValid And Not IduEnCours.IsErased And Not IduEnCours.IsEffectivelyErased Then
                    ' Opened only to keep the reference. SetUnionTpe reopens it for write, by
                    ' ObjectId, in its own transaction.
                    m_PrMpeBlock1 = Tr.GetObject(IduEnCours, OpenMode.ForRead)
                Else
                    m_HandleUn1 = 0
                    m_TypeSoudure1 = EuPeTypeSoudure.None
                End If
            End If

            If m_HandleUn2 <> 0 Then
                IduEnCours = CsObjectId.HandleToObjectId(m_HandleUn2)
                If IduEnCours.IsValid And Not IduEnCours.IsErased And Not IduEnCours.IsEffectivelyErased Then
                    m_PrMpeBlock2 = Tr.GetObject(IduEnCours, OpenMode.ForRead)
                Else
                    m_HandleUn2 = 0
                    m_TypeSoudure2 = EuPeTypeSoudure.None
                End If
            End If

            ' Commit Transaction
            Tr.Commit()


        Catch eSetUnionTpe As Autodesk.AutoCAD.Runtime.Exception

            MessageBox.Show("SetUnionTpe Error" & vbCrLf & vbCrLf & eSetUnionTpe.Message, "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Tr.Abort()

        Finally

            ' Libère les ressources
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If

        End Try

        ' PrfCancel is never set in this method, so the result is False even after an error
        ' message.
        Return PrfCancel

    End Function

    '********************************
    ' SetUnionTpe - Pose du Manchon & UPE aux points de soudures
    '********************************
    Public Function SetUnionTpe(UnionOnTpe As Boolean) As Boolean

        ' Variables
        Dim PrfCancel As Boolean

        ' On récupère une référence vers la base de données courante
        Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase

        ' On récupère l'éditeur courant.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' On démarre la transaction.
        Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

        ' fast scaling factor
        Dim ScaleFactor As Double = LorbeNia.CsAcFunctions.GetScaleFactor()

        Try

            ' On ouvre la table des blocks
            Dim BlkTbl As BlockTable = Tr.GetObject(CurrentDb.BlockTableId, OpenMode.ForWrite, True)

            ' On cast le block "Model Space" en Block Table Record
            Dim BlkTblRcd As BlockTableRecord = Tr.GetObject(BlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True)

            ' On supprime les Unions existantes
            If Not m_PrMpeBlock1 Is Nothing Then

                ' The old sleeves are erased first, so redrawing never leaves duplicates. The
                ' references in m_PrMpeBlock1/2 point to erased entities until they are replaced
                ' below.
                Dim IdMpe1 As Entity
                IdMpe1 = Tr.GetObject(m_PrMpeBlock1.ObjectId, OpenMode.ForWrite, False)
                IdMpe1.Erase()

            End If

            If Not m_PrMpeBlock2 Is Nothing Then

                Dim IdMpe2 As Entity
                IdMpe2 = Tr.GetObject(m_PrMpeBlock2.ObjectId, OpenMode.ForWrite, False)
                IdMpe2.Erase()

            End If

            ' On remet à 0 les Handles
            m_HandleUn1 = 0
            ' Both handles are cleared so that an end which is no longer a sleeve ends with handle
            ' 0 in the stored data.
            m_HandleUn2 = 0

            ' Geometrie / Soudure 
            If m_TypeSoudure1 = EuPeTypeSoudure.Manchon Then

                ' CsEuTpeUnion finds the sleeve block for this diameter and material. When
                ' BlockFound is False nothing is drawn and the handle stays 0.
                Dim EuUnTpe As New CsEuTpeUnion(m_Diamètre, m_TypePe)

                m_Soudure1 = CsEuTpeUtils.GetSoudure(m_Diamètre, m_TypePe, EuPeTypeSoudure.Manchon)
                ' When UnionOnTpe is True the allowance is negated, which flips the sleeve's
                ' offset. With a GetSoudure value of 4, the insertion point lies 2 units from the
                ' first weld point away from the second point, instead of 2 units toward it.
                If UnionOnTpe Then m_Soudure1 = m_Soudure1 * -1

                With EuUnTpe
                    If .BlockFound Then
                        ' The angle runs from this end toward the other, so each sleeve is offset
                        ' along the pipe from its own weld point. Both sleeves nonetheless take
                        ' the pipe's rotation, m_AngleRadian.
                        Dim AngleUnion As Double = CsGeometrie.GetAngle(m_PtSoudure1, m_PtSoudure2, AglResult.Radian)
                        Dim PtInsertion As Point3d = CsGeometrie.PolarPoint(m_PtSoudure1, m_Soudure1 / 2, AngleUnion)

                        m_PrMpeBlock1 = New BlockReference(PtInsertion, .BlockId)

                        With m_PrMpeBlock1
                            ' Takes the pipe's layer, so m_PrTpeBlock must already be set by
                            ' SetTuyauTpe or GetTpeInfosItem.
                            .Layer = m_PrTpeBlock.Layer
                            .Rotation = m_AngleRadian
                            ' Uses the scale read from GetScaleFactor at the start of this method,
                            ' not the pipe block's UnitFactor.
                            .ScaleFactors = New Scale3d(ScaleFactor)   ' 100 , 100 , 100
                            ' (BlockUnit is read-only: the block definition's units) .BlockUnit = UnitsValue.Millimeters        ' ScaleFactor Vaut 100 si Meters 
                        End With

                        BlkTblRcd.AppendEntity(m_PrMpeBlock1)
                        Tr.AddNewlyCreatedDBObject(m_PrMpeBlock1, True)
                        ' The handle reaches the pipe's xrecord through SetTpeInfosItem, while the
                        ' sleeve's own catalogue data go into its SS_SYM_XRECORD.
                        m_HandleUn1 = m_PrMpeBlock1.Handle.Value

                        ' Enregistrement des Xdatas
                        CsXrecord.SetXrecord("SS_SYM_XRECORD", m_PrMpeBlock1, CsSymInformations.SetInfosItem(.InfosItem))

                    End If
                End With

            End If

            ' Geometrie / Soudure 
            If m_TypeSoudure2 = EuPeTypeSoudure.Manchon Then
                Dim EuUnTpe As New CsEuTpeUnion(m_Diamètre, m_TypePe)

                ' The same sleeve allowance and sign rule as the first end, applied to the second
                ' weld point.
                m_Soudure2 = CsEuTpeUtils.GetSoudure(m_Diamètre, m_TypePe, EuPeTypeSoudure.Manchon)
                If UnionOnTpe Then m_Soudure2 = m_Soudure2 * -1

                With EuUnTpe

                    If .BlockFound Then

                        ' The angle runs from the second end toward the first, mirroring the first
                        ' sleeve's offset.
                        Dim AngleUnion As Double = CsGeometrie.GetAngle(m_PtSoudure2, m_PtSoudure1, AglResult.Radian)
                        Dim PtInsertion As Point3d = CsGeometrie.PolarPoint(m_PtSoudure2, m_Soudure2 / 2, AngleUnion)

                        m_PrMpeBlock2 = New BlockReference(PtInsertion, .BlockId)

                        With m_PrMpeBlock2
                            .Layer = m_PrTpeBlock.Layer
                            .Rotation = m_AngleRadian
                            .ScaleFactors = New Scale3d(ScaleFactor)  ' 100 , 100 , 100 (Saisie en centimètres)
                            ' (BlockUnit is read-only: the block definition's units) .BlockUnit = UnitsValue.Millimeters       ' ScaleFactor Vaut 100 si Meters 
                        End With

                        Dim Id As ObjectId = BlkTblRcd.AppendEntity(m_PrMpeBlock2)
                        Tr.AddNewlyCreatedDBObject(m_PrMpeBlock2, True)
                        Dim Blk As BlockReference = Tr.GetObject(Id, OpenMode.ForWrite, False)
                        m_HandleUn2 = m_PrMpeBlock2.Handle.Value

                        ' Enregistrement des Xdatas
                        CsXrecord.SetXrecord("SS_SYM_XRECORD", m_PrMpeBlock2, CsSymInformations.SetInfosItem(.InfosItem))

                    End If
                End With

            End If

            ' Commit Transaction
            Tr.Commit()

        Catch eSetUnionTpe As Autodesk.AutoCAD.Runtime.Exception

            MessageBox.Show("SetUnionTpe Error" & vbCrLf & vbCrLf & eSetUnionTpe.Message, "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Abort Transaction
            Tr.Abort()

            ' Reset Handles
            m_HandleUn1 = 0
            ' On failure the handles are cleared so that no half-created sleeve is recorded; the
            ' abort also undoes the erasures made above.
            m_HandleUn2 = 0

            PrfCancel = True

        Finally

            ' Libère les ressources
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If

        End Try

        ' On retourne le résultat
        Return PrfCancel

    End Function

    '********************************
    ' SetTuyauTpe - Insertion du tuyau
    '********************************
    Public Function SetTuyauTpe(ObjId As ObjectId, NewTpe As Boolean) As Boolean

        ' Variables
        Dim PrfCancel As Boolean

        ' On récupère une référence vers la base de données courante
        Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase

        ' On récupère l'éditeur courant.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' On démarre la transaction.
        Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

        Try

            ' Conversion de l'angle WCS en degrés
            Dim AgldegresWCS As Double = CsCoords.AngleOcsToWcs
            Dim TetaDegreesWCS As Double = CsGeometrie.RadianToDegré(AgldegresWCS)

            ' Position Points de soudres Tuyau
            m_AngleRadian = GetAngle(m_PtSoudure1, m_PtSoudure2, AglResult.Radian)
            ' The same two points give the angle in degrees, used to decide below whether the ends
            ' are swapped.
            m_AngleDegres = GetAngle(m_PtSoudure1, m_PtSoudure2, AglResult.Degres)

            ' Negative angles are shifted into 0 to 360, so -45 becomes 315 and is not swapped.
            If m_AngleDegres < 0 Then m_AngleDegres = m_AngleDegres + 360

            ' Rotation du Block si angle entre ]90..270]
            If m_AngleDegres > 90 And m_AngleDegres <= 270 Then

                ' For angles above 90 and up to 270, the points and weld types swap and the angles
                ' are recomputed from the new order. For example, going from (0,0) to (-100,0)
                ' gives 180°, and after the swap the angle is 0°.
                Dim Pt As Point3d = m_PtSoudure1
                m_PtSoudure1 = m_PtSoudure2
                m_PtSoudure2 = Pt

                Dim Soudure As EuPeTypeSoudure = m_TypeSoudure1
                m_TypeSoudure1 = m_TypeSoudure2
                m_TypeSoudure2 = Soudure

                ' After the swap the degree angle is not shifted back into 0 to 360; only the
                ' radian value is used for rotation and offsets.
                m_AngleRadian = GetAngle(m_PtSoudure1, m_PtSoudure2, AglResult.Radian)
                m_AngleDegres = GetAngle(m_PtSoudure1, m_PtSoudure2, AglResult.Degres)

            End If

            ' Soudures 
            m_Soudure1 = CsEuTpeUtils.GetSoudure(m_Diamètre, m_TypePe, m_TypeSoudure1)
            ' Allowances are read after the swap, so each one belongs to its own end's weld type.
            m_Soudure2 = CsEuTpeUtils.GetSoudure(m_Diamètre, m_TypePe, m_TypeSoudure2)

            ' Point Milieu
            m_MidPoint = CsGeometrie.MiddlePoint(PtSoudure1, PtSoudure2)

            ' Calcul Longueur du block
            m_L1 = Math.Abs(m_PtSoudure1.DistanceTo(m_PtSoudure2)) + m_Soudure1 + m_Soudure2

            ' On teste si L < 0
            If m_L1 < 0 Then

                ' m_L1 can only drop below 0 when the allowances are negative and together
                ' outweigh the span. For example, a span of 6 with allowances of -4 and -4 gives
                ' -2.
                MessageBox.Show("SetValuesTpe Error" & vbCrLf & vbCrLf & "Longueur trop petite !.", "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)

                PrfCancel = True

            Else

                ' On ouvre la table des blocks
                Dim BlkTbl As BlockTable = Tr.GetObject(CurrentDb.BlockTableId, OpenMode.ForWrite, True)

                ' On cast le block "Model Space" en Block Table Record
                Dim BlkTblRcd As BlockTableRecord = Tr.GetObject(BlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True)

                ' When NewTpe is True, a new reference to the definition ObjId is created at the
                ' first weld point. When it is False, ObjId is the existing pipe reference,
                ' reopened for write so it can be redrawn.
                If NewTpe = True Then

                    ' Création d'un nouveau block 
                    m_PrTpeBlock = New BlockReference(m_PtSoudure1, ObjId)

                    ' Scale Factor 100 et 1000 (mm et dm)
                    m_PrTpeBlock.ScaleFactors = New Scale3d(m_PrTpeBlock.UnitFactor)

                Else

                    ' An existing pipe keeps its scale and layer unless the CadNormEu layer exists
                    ' below.
                    m_PrTpeBlock = Tr.GetObject(ObjId, OpenMode.ForWrite, False)

                End If

                ' Propriétés  
                m_PrTpeBlock.Rotation = m_AngleRadian

                ' Calque du tuyau
                If CsLayers.ExistLayer(m_CadNormEuLayers.LayerNameTpe) Then
                    ' The CadNormEu layer is applied only when it exists in the drawing; otherwise
                    ' the layer is left as it is.
                    m_PrTpeBlock.Layer = m_CadNormEuLayers.LayerNameTpe
                End If

                ' Ajout du nouveau block dans l'espace objet
                If NewTpe Then
                    BlkTblRcd.AppendEntity(m_PrTpeBlock)
                    Tr.AddNewlyCreatedDBObject(m_PrTpeBlock, True)
                    ' A new reference is appended and drawn before its dynamic properties are set
                    ' below.
                    m_PrTpeBlock.Draw()
                End If

                Dim DynColl As DynamicBlockReferencePropertyCollection = m_PrTpeBlock.DynamicBlockReferencePropertyCollection

                For Each Dyn As Autodesk.AutoCAD.DatabaseServices.DynamicBlockReferenceProperty In DynColl
                    Select Case Dyn.PropertyName

                        Case "D1", "d1"
                            ' D1 receives the diameter as text, while L1 and DCOTE receive
                            ' numbers.
                            Dyn.Value = m_Diamètre.ToString
                        Case "L1", "l1"
                            Dyn.Value = m_L1
                        Case "COTE", "cote"
                            Dyn.Value = m_ViewCote.ToString
                        Case "DCOTE", "dcote"
                            ' DCOTE is half the diameter plus the registry distance, for example
                            ' 110 / 2 + 30 = 85.
                            Dyn.Value = m_Diamètre / 2 + m_DistanceCote
                    End Select
                Next

                ' Position
                m_PrTpeBlock.Position = CsGeometrie.PolarPoint(m_PtSoudure1, (m_Soudure1 * -1), m_AngleRadian)

                ' No Tronçon
                m_NoTroncon = GetNoTroncon()

                ' Longueur & point milieu 
                m_Longueur = m_L1
                ' With a slope, the length grows by the rise. For example, L = 1000 and slope 2
                ' give a rise of 20 and sqrt(1000000 + 400) ≈ 1000.2. Only m_Longueur changes; the
                ' block's L1 keeps the flat length.
                If m_OptPente Then
                    m_Longueur = Math.Sqrt((m_Longueur ^ 2) + (((m_Longueur / 100) * m_Pente) ^ 2))
                End If
                ' The midpoint is measured from the block's shifted position, half of m_Longueur
                ' along the pipe angle, so it includes any slope correction.
                m_MidPoint = CsGeometrie.PolarPoint(m_PrTpeBlock.Position, (m_Longueur / 2), m_AngleRadian)

                ' Enregistrement du Handle du tuyau
                m_HandleTpe = m_PrTpeBlock.ObjectId.Handle.Value

                ' Reset des handles eti et unions
                m_HandleEti = 0
                ' The label and sleeve handles are reset. InsertTpe's following SetUnionTpe call
                ' restores the sleeve handles, while the label handle stays 0.
                m_HandleUn1 = 0
                m_HandleUn2 = 0

                ' The new pipe is added to the cache so that later numbering in this instance sees
                ' it.
                m_EuTpeIds.Add(m_PrTpeBlock.ObjectId)

            End If

            ' Commit Transaction
            Tr.Commit()

        Catch eSetValuesTpe As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetValuesTpe Error" & vbCrLf & vbCrLf & eSetValuesTpe.Message, "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Abort Transaction
            Tr.Abort()
            PrfCancel = True
        Finally

            ' Libère les ressources
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If

        End Try

        ' On retourne le résultat
        Return PrfCancel

    End Function

    '********************************
    ' SetTpeProp - Initialisation des propriétés
    '********************************
    Private Function SetTupeProp(ByVal Blk As Autodesk.AutoCAD.DatabaseServices.BlockReference, PtSoudure1 As Point3d, PtSoudure2 As Point3d) As Boolean

        ' Sets Diamètre to a fixed 110 and Longueur to the straight distance between the two given
        ' points on the block passed in. The function has no Return, so it yields False.
        Dim Longueur As Double

        Try

            ' Longueur Traverse
            Longueur = Math.Abs(PtSoudure1.DistanceTo(PtSoudure2))

            ' On utilise l'objet DynamicBlockReferencePropertyCollection
            ' pour avoir la liste des propriétés dynamique du bloc
            Dim DynColl As DynamicBlockReferencePropertyCollection = Blk.DynamicBlockReferencePropertyCollection

            For Each Dyn As Autodesk.AutoCAD.DatabaseServices.DynamicBlockReferenceProperty In DynColl

                ' On parcours les propritées pour renseigner la valeur
                Select Case Dyn.PropertyName

                    Case "Diamètre", "diamètre"
                        ' A fixed value, independent of m_Diamètre.
                        Dyn.Value = 110.0
                    Case "Longueur", "longueur"
                        Dyn.Value = Longueur

                End Select

            Next

        Catch eSetTupeProp As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetTupeProp Error" & vbCrLf & vbCrLf & eSetTupeProp.Message, "SetTupeProp", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    '******************
    ' GetNoTroncon
    '******************
    Public Function GetNoTroncon() As Integer

        Dim ListNoTroncon As New ArrayList

        ' The cache is loaded from every SSDYNTUPE reference only when it is Nothing or empty;
        ' otherwise the cached ids are used as they are.
        If m_EuTpeIds Is Nothing Then
            m_EuTpeIds = CsBlocks.ListBlocks("SSDYNTUPE", True)
        Else
            If m_EuTpeIds.Count = 0 Then
                m_EuTpeIds = CsBlocks.ListBlocks("SSDYNTUPE", True)
            End If
        End If

        Try

            If m_EuTpeIds.Count > 0 Then

                Dim EuTpeId As ObjectId

                ' A copy is walked, so that removing an erased pipe below skips none.
                For Each EuTpeId In m_EuTpeIds.Cast(Of ObjectId)().ToArray()

                    If EuTpeId.IsValid And Not EuTpeId.IsErased And Not EuTpeId.IsEffectivelyErased Then

                        Dim TpeInfosItem As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(EuTpeId)

                        ' Sections numbered 0 or less are ignored.
                        If TpeInfosItem.NoTroncon > 0 Then
                            ListNoTroncon.Add(TpeInfosItem.NoTroncon)
                        End If

                    Else

                        m_EuTpeIds.Remove(EuTpeId)

                    End If

                Next

                ' After sorting, the last entry is the highest. For example, numbers 3, 7 and 1
                ' give 8, and when no pipe carries a number the result is 1.
                ListNoTroncon.Sort()

                If ListNoTroncon.Count > 0 Then
                    Return Convert.ToInt32(ListNoTroncon.Item(ListNoTroncon.Count - 1)) + 1
                Else
                    Return 1
                End If

            Else

                ' When the drawing has no pipe, the cache is cleared so that the next call lists
                ' the drawing again.
                m_EuTpeIds = Nothing
                Return 1

            End If

        Catch

            ' Any exception, including a failed xrecord read, falls back to section 1.
            Return 1

        End Try

    End Function

    '******************
    ' GetLastNoTroncon
    '******************
    Public Function GetLastNoTroncon(AppendedObjIds As ObjectIdCollection) As Integer

        Dim LastNoTroncon As Integer = 1
        Dim ListNoTroncon As New ArrayList

        ' Always relists the drawing and replaces the cache, then skips the pipes listed in
        ' AppendedObjIds. For example, with existing sections 2 and 5 and a new pipe numbered 6 in
        ' AppendedObjIds, the result is 6.
        m_EuTpeIds = CsBlocks.ListBlocks("SSDYNTUPE", True)

        Dim EuTpeId As ObjectId

        Try

            If m_EuTpeIds.Count > 0 Then

                For Each EuTpeId In m_EuTpeIds
                    If EuTpeId.IsValid And Not EuTpeId.IsErased And Not EuTpeId.IsEffectivelyErased Then
                        If Not AppendedObjIds.Contains(EuTpeId) Then
                            Dim TpeInfosItem As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(EuTpeId)
                            If TpeInfosItem.NoTroncon > 0 Then
                                ListNoTroncon.Add(TpeInfosItem.NoTroncon)
                            End If
                        End If
                    End If
                Next

                ListNoTroncon.Sort()

                If ListNoTroncon.Count > 0 Then
                    LastNoTroncon = Convert.ToInt32(ListNoTroncon.Item(ListNoTroncon.Count - 1)) + 1
                End If

            End If

        Catch

        End Try

        ' Errors are swallowed; the method returns what was computed, or 1 if nothing was.
        Return LastNoTroncon

    End Function

    Public Function ExistNoTroncon(NoTroncon As Integer) As Boolean

        ' Relists the drawing and replaces the cache. The loop does not stop at the first match,
        ' and the result is True when any live pipe's xrecord carries this section number.
        m_EuTpeIds = CsBlocks.ListBlocks("SSDYNTUPE", True)

        Dim ExistNo As Boolean

        Dim EuTpeId As ObjectId

        Try

            If m_EuTpeIds.Count > 0 Then

                For Each EuTpeId In m_EuTpeIds
                    If EuTpeId.IsValid And Not EuTpeId.IsErased And Not EuTpeId.IsEffectivelyErased Then

                        Dim TpeInfosItem As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(EuTpeId)
                        If TpeInfosItem.NoTroncon = NoTroncon Then
                            ExistNo = True
                        End If

                    End If
                Next

            End If

        Catch

        End Try

        Return ExistNo

    End Function

    '************************
    ' AsEtiquette - Propriétés
    '************************
    Public Function AsEtiquette() As Boolean

        Try

            ' Handle 0 means no label. A handle whose id is invalid or erased is zeroed, and the
            ' function then returns False through its default value.
            If m_HandleEti = 0 Then
                Return False
            Else

                Dim EtiId As ObjectId = CsObjectId.HandleToObjectId(m_HandleEti)
                ' Only IsErased is checked here, unlike the pipe checks, which also test
                ' IsEffectivelyErased.
                If EtiId.IsValid And Not EtiId.IsErased Then
                    Return True
                Else
                    m_HandleEti = 0
                End If

            End If

        Catch eAsEtiquette As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("AsEtiquette Error" & vbCrLf & eAsEtiquette.Message, "AsEtiquette", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function

#Region " Méthodes "

    '********************************
    ' Delete Etiquette
    '********************************
    Public Sub DeleteEtiquette()

        ' Only a label that AsEtiquette confirms is opened. It is erased and its handle cleared
        ' only when the entity is an MLeader; any other entity type is left in place and keeps its
        ' handle.
        If AsEtiquette() Then

            ' On démarre la transaction.
            Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase
            Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

            Try

                Dim EtiId As ObjectId = CsObjectId.HandleToObjectId(m_HandleEti)
                If EtiId.IsValid And Not EtiId.IsErased Then

                    Dim Eti As Entity = Tr.GetObject(EtiId, OpenMode.ForWrite, False)

                    If TypeOf (Eti) Is Autodesk.AutoCAD.DatabaseServices.MLeader Then

                        ' Erase
                        Eti.Erase()
                        m_HandleEti = 0

                    End If

                End If

                ' Commit Transaction
                Tr.Commit()

            Catch SetIdEuEtiquette As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("SetIdEuEtiquette Error" & vbCrLf & SetIdEuEtiquette.Message, "SetIdEuEtiquette", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Tr.Abort()
            Finally

                ' Libère les ressources
                If Not Tr Is Nothing Then
                    Tr.Dispose()
                End If

            End Try

        End If

    End Sub

    '**********************************
    ' Encapsulation des Xdatas dans une classe
    ' SetTpeInfosItem
    ' />--Stockage dans Xrecord
    '  
    '**********************************
    Public Sub SetTpeInfosItem()

        ' Pour le stockage des informations dans la Table ExtensionDictionary
        m_TpeInfosItem = New TpeInfosItem

        Try

            ' A new item is built on every call, so fields not set here keep the defaults of
            ' TpeInfosItem.
            With m_TpeInfosItem

                ' Préparation des datas attachés au symbole
                .AppName = "SELREVEL"
                .AppVersion = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "AppVersion", "", False)
                .AppGroupe = ""
                .AppModule = ""
                .AppMacro = ""

                Dim RegKeyTpe As String
                Dim RegKeyTipe As String

                ' Catalogue data come from a registry key per material, with built-in defaults.
                ' For None or Canceled they are left unset.
                Select Case m_TypePe

                    Case EuPeTypePe.Pe

                        RegKeyTpe = "SSTBEUPE"
                        RegKeyTipe = "SSTBEUPE\CATALOGUE"
                        .ObjectType = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTpe, "ObjectType", "SSTBEUPE", False)
                        .SymboleName = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTpe, "SymboleName", "SSDYNTUPE", False)
                        .SymbolePath = MelviBex.CsFileFolder.GetAppPath()
                        .NbReference = 0

                        .Tarif = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTipe, "Tarif", "GEBERIT PE", False)
                        ' The article number comes from the shared CsDatasPrTpe, which
                        ' SetDatasPrTpe creates in the constructor when it is missing.
                        .NoArticle = CsAppEuPe.DatasPrTpe.GetTpeNoArticle(m_Diamètre, "")
                        .Désignation = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTipe, "Désignation", "Tuyau PE en barre", False)

                    Case EuPeTypePe.PeSilent

                        RegKeyTpe = "SSTBEUPESILENT"
                        RegKeyTipe = "SSTBEUPESILENT\CATALOGUE"
                        .ObjectType = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTpe, "ObjectType", "SSTBEUPESILENT", False)
                        .SymboleName = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTpe, "SymboleName", "SSDYNTUPE", False)
                        .SymbolePath = MelviBex.CsFileFolder.GetAppPath()
                        .NbReference = 0

                        .Tarif = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTipe, "Tarif", "GEBERIT DISTRIBUTION", False)
                        .NoArticle = CsAppEuPe.DatasPrTpe.GetTpeSilentNoArticle(m_Diamètre, "")
                        .Désignation = MelviBex.CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, RegKeyTipe, "Désignation", "Tuyau PE-SILENT en barres", False)

                    Case EuPeTypePe.None

                    Case EuPeTypePe.Canceled

                End Select

                .Vue = MelviBex.TypeView.Front
                ' Quantity and length are converted from drawing units. With m_ScaleFactor 1 and
                ' m_Longueur 2500, Qte is 2.5 and Longueur 250; with factor 10 they are 0.25 and
                ' 25.
                .Qte = Math.Round(m_Longueur / (1000 * m_ScaleFactor), 3)
                .NoTroncon = m_NoTroncon
                .Longueur = Math.Round(m_Longueur / (10 * m_ScaleFactor), 3)
                .Diamètre = m_Diamètre

                ' Handles and weld data are copied as they stand after SetTuyauTpe and
                ' SetUnionTpe; GetTpeInfosItem reads them back on a later edit.
                .HandleEti = m_HandleEti
                .HandleTpe = m_HandleTpe
                .HandleUn1 = m_HandleUn1
                .HandleUn2 = m_HandleUn2

                .TypePe = m_TypePe
                .PtSoudure1 = m_PtSoudure1
                .TypeSoudure1 = m_TypeSoudure1
                .PtSoudure2 = m_PtSoudure2
                .TypeSoudure2 = m_TypeSoudure2

                .ScaleUnits = m_ScaleFactor

            End With

        Catch SetTpeInfos As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetTpeInfosItem Error" & vbCrLf & SetTpeInfos.Message, "SetTpeInfosItem", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

    '*****************************************
    ' Encapsulation des Xdatas dans une classe
    '*****************************************
    Public Sub GetTpeInfosItem(ByVal TpeObjectId As ObjectId)

        ' On récupère une référence vers la base de données courante
        Dim CurrentDb As Database = HostApplicationServices.WorkingDatabase

        ' On récupère l'éditeur courant.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' On démarre la transaction.
        Dim Tr As Transaction = CurrentDb.TransactionManager.StartTransaction()

        Try

            ' The pipe is opened for read and the reference is kept in m_PrTpeBlock after the
            ' transaction, for use by SetTuyauTpe, SetUnionTpe and UpdateTpeInfos.
            m_PrTpeBlock = Tr.GetObject(TpeObjectId, OpenMode.ForRead, False)

            Dim DynColl As DynamicBlockReferencePropertyCollection = m_PrTpeBlock.DynamicBlockReferencePropertyCollection

            For Each Dyn As Autodesk.AutoCAD.DatabaseServices.DynamicBlockReferenceProperty In DynColl

                Select Case Dyn.PropertyName

                    Case "Diamètre", "diamètre"
                        ' The diameter property is rounded to two decimals, then divided by
                        ' UnitFactor and rounded again. For example, 11000 with a UnitFactor of
                        ' 100 gives 110.
                        m_Diamètre = Math.Round(CONVERT.ToDouble(Dyn.Value), 2)
                        m_Diamètre = Math.Round(m_Diamètre / m_PrTpeBlock.UnitFactor, 2)

                    Case "L1", "l1"
                        ' L1 is taken as stored, without dividing by UnitFactor.
                        m_L1 = Math.Round(CONVERT.ToDouble(Dyn.Value), 2)

                End Select

            Next

            ' Angle de rotation du Block
            m_AngleRadian = m_PrTpeBlock.Rotation
            ' The angles are taken from the block's rotation, not recomputed from the weld points.
            m_AngleDegres = MelviBex.CsAcFunctions.RadToDeg(m_AngleRadian)

            Dim TpeInfosItem As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(TpeObjectId)

            With TpeInfosItem
                ' Weld points stored in the xrecord. MajTpeInfos, called next by the constructor,
                ' replaces them with the positions of the K1 and K2 markers.
                m_PtSoudure1 = .PtSoudure1
                m_PtSoudure2 = .PtSoudure2

                ' Longueur Totale du block
                m_Longueur = m_L1

                ' Récup du NoTronçon
                m_NoTroncon = .NoTroncon

                ' Point milieu
                m_MidPoint = CsGeometrie.PolarPoint(m_PrTpeBlock.Position, (m_Longueur / 2), m_AngleRadian)

                ' Id des pts Etiquette Trapèze et Unions
                m_HandleEti = .HandleEti
                ' These handles let GetUnionTpe find the sleeves and AsEtiquette find the label.
                m_HandleTpe = .HandleTpe
                m_HandleUn1 = .HandleUn1
                m_HandleUn2 = .HandleUn2

                ' Types PE et soudures
                m_TypePe = .TypePe
                m_TypeSoudure1 = .TypeSoudure1
                m_TypeSoudure2 = .TypeSoudure2

            End With

            ' The item read from the xrecord is kept as is; UpdateTpeInfos later replaces it with
            ' a freshly built one.
            m_TpeInfosItem = TpeInfosItem

            ' End Transaction
            Tr.Commit()

        Catch GetBlkSubEnt As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetBlkSubEnt Error" & vbCrLf & GetBlkSubEnt.Message, "GetBlkSubEnt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Abort Transaction
            Tr.Abort()
        Finally

            ' Libère les ressources
            If Not Tr Is Nothing Then
                Tr.Dispose()
            End If

        End Try

    End Sub

    '*****************************************
    ' Accés aux Classe Points - Enregistre Xrecord
    '*****************************************
    Private Sub MajTpeInfos(TpeObjectId As ObjectId)

        ' Reads the point markers attached to the pipe. K1 and K2 supply the weld points, and
        ' every marker, whatever its label, gets the pipe's diameter and material written back to
        ' its xrecord.
        Dim PtsClass As New CsPts(TpeObjectId, String.Empty)
        Dim LabelKey As String

        ' On acceder aux labels du dictionnary
        With PtsClass
            For Each PtsItem As PtsItem In .PtsColl

                LabelKey = PtsItem.Klabel

                Select Case PtsItem.Klabel

                    Case "K1"
                        m_PtSoudure1 = PtsItem.UcsPosition

                    Case "K2"
                        m_PtSoudure2 = PtsItem.UcsPosition

                End Select

                ' Affectation - Modification diamètre
                PtsItem.Diamètre = PtsClass.Diamètre

                ' Affectation - Modification type PE
                PtsItem.PtsTypePe = PtsClass.TpeInfoItem.TypePe

                ' Each marker's xrecord is rewritten even when its diameter and material are
                ' unchanged.
                PtsClass.SetXrdPts(PtsItem.PtsId, PtsItem)

            Next

        End With

    End Sub

    '*****************************************
    ' UpdateUnion
    '*****************************************
    Public Sub UpdateTpeUnion()
        ' Update EtiInfos
        SetUnionTpe(False)

    End Sub

    '*****************************************
    ' UpdateTpeInfos
    '*****************************************
    Public Sub UpdateTpeInfos()

        ' Needs m_PrTpeBlock from SetTuyauTpe or GetTpeInfosItem. It rebuilds the item, saves it
        ' in the pipe's extension dictionary, and then refreshes the label attributes when a label
        ' still exists.
        If m_PrTpeBlock.ObjectId.IsValid And Not m_PrTpeBlock.ObjectId.IsErased Then

            ' MAJ des données du Tpe
            SetTpeInfosItem()        ' Update EtiInfosItem

            ' Maj Datas ExtenDico
            If Not m_TpeInfosItem Is Nothing Then

                ' Enregistrement dans le Dico
                CsEuTpeXrecord.SetXrdTpeInfos(m_PrTpeBlock.ObjectId, m_TpeInfosItem)

                ' Update Etiquette
                If AsEtiquette() Then
                    ' The label attributes are refreshed from the same item that was just stored
                    ' on the pipe.
                    CsEuTpeEti.SetTpeAttributEti(CsObjectId.HandleToObjectId(m_HandleEti), m_TpeInfosItem)
                End If

            End If

        End If

    End Sub

#Region "Tests Datas Base de registre" '

    '*****************************************
    ' ModificationDatas
    '*****************************************
    Private Function SetDatasPrTpe() As Boolean

        Try

            ' Creates the shared catalogue data once. The result is True only when this call
            ' created them; otherwise the function ends without Return and yields False.
            If CsAppEuPe.DatasPrTpe Is Nothing Then
                CsAppEuPe.DatasPrTpe = New CsDatasPrTpe
                Return True
            End If

        Catch eSetDatasPrTpe As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'initilisation des Datas !." & vbCrLf & eSetDatasPrTpe.Message, "SetDatasPrTpe", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#End Region

End Class
