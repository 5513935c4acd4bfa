' Holds the data of one percement block reference in the active AutoCAD drawing: its dimensions,
' SIA type, article and pricing fields, style flags and the handles of the block and its label.
' Layer names and colours are read from the current user's registry key SSPERCEMENT and used to
' create three layers. Data flows in from the block's xrecord (CsAcPerXrecord.GetXrdPerInfos) and
' its dynamic properties. It flows back out through UpdatePerInfos, which rebuilds a PerInfosItem,
' stores it in the xrecord and refreshes the label attributes. UpdatePerInfos needs m_PrPerBlock,
' so it only works after the ObjectId constructor or after PerBlockReference is set. Option
' Compare Text makes every string comparison here, including Select Case, case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports SSAcShared.CsAcFunctions
Imports MelviBex
Imports SSAcShared.CsGeomUtils
Imports SSAcShared.CsObjectId
Imports SSAcShared.CsLayers
Imports System.Windows.Forms

Public Class CsAcPercementInfos
    ''' <summary>
    ''' Creates an instance with no block attached: it loads the scale factor and registry layer
    ''' settings, then creates the three layers, so m_PrPerBlock stays Nothing.
    ''' </summary>
    Public Sub New()
        m_ScaleFactor = GetScaleFactor()
        GetPerLayers()
        SetPerLayers()
    End Sub

    ''' <summary>
    ''' Loads the data of an existing block; unlike the parameterless constructor it does not call
    ''' SetPerLayers, so the layers are not created here.
    ''' </summary>
    Public Sub New(ByVal PerObjectId As ObjectId)
        m_ScaleFactor = GetScaleFactor()
        GetPerLayers()
        GetPerInfosItem(PerObjectId)
    End Sub

#Region "Membres privés"
    ''' <summary>
    ''' Divisor for the length-type dynamic properties read in GetPerInfosItem; both constructors
    ''' replace the default 1 with GetScaleFactor() before any read.
    ''' </summary>
    Private m_ScaleFactor As Double = 1
    ''' <summary>
    ''' Replaced by a new instance on each MajPerInfosItem or SetPerInfosItem call; after
    ''' GetPerInfosItem it is the item read from the xrecord itself.
    ''' </summary>
    Private m_PerInfosItem As PerInfosItem
    Private m_Diamètre As Double
    Private m_Longueur As Double
    Private m_Largeur As Double
    Private m_Hauteur As Double
    ''' <summary>
    ''' Stays None until read from the xrecord or derived from m_TypeSIA in MajPerInfosItem.
    ''' </summary>
    Private m_TypePer As TypePer = SylaVo.TypePer.None
    Private m_TypeSIA As String
    ''' <summary>
    ''' Opened ForRead inside the GetPerInfosItem transaction; after that transaction ends,
    ''' UpdatePerInfos only uses its ObjectId.
    ''' </summary>
    Private m_PrPerBlock As BlockReference
    Private m_BaseName As String
    Private m_Tarif As String
    Private m_NoArticle As String
    Private m_Désignation As String
    Private m_Qte As Double = 1
    ''' <summary>
    ''' Handles are kept as Long, and 0 means no linked label or block; AsEtiquette sets m_HandleEti
    ''' back to 0 when the handle no longer resolves.
    ''' </summary>
    Private m_HandleEti As Long = 0
    Private m_HandlePer As Long = 0
    Private m_Style As String
    Private m_Genre As String
    Private m_GenreDim As String
    Private m_RefSolValue As Double
    Private m_RefSolText As String
    Private m_PrefixRefSol As String
    ''' <summary>
    ''' These names and colours are filled by GetPerLayers from the registry and consumed by
    ''' SetPerLayers.
    ''' </summary>
    Private m_LayerNamePer As String
    Private m_LayerNameEti_Eu As String
    Private m_LayerNameCot_Eu As String
    Private m_LayerColorPer As Int16
    Private m_LayerColorEti As Int16
    Private m_LayerColorCot As Int16
    Private m_StyleColor As Boolean = True
    Private m_StyleSIA As Boolean = True
#End Region

#Region "Membres publics"
    ''' <summary>
    ''' Changing this after construction only affects later GetPerInfosItem calls; values already
    ''' read are not rescaled.
    ''' </summary>
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_ScaleFactor = Value
        End Set
    End Property

    Public Property PerInfosItem() As PerInfosItem
        Get
            Return m_PerInfosItem
        End Get
        Set(ByVal Value As PerInfosItem)
            m_PerInfosItem = Value
        End Set
    End Property

    Public Property Diamètre() As Double
        Get
            Return m_Diamètre
        End Get
        Set(ByVal Value As Double)
            m_Diamètre = Value
        End Set
    End Property

    Public Property Longueur() As Double
        Get
            Return m_Longueur
        End Get
        Set(ByVal Value As Double)
            m_Longueur = Value
        End Set
    End Property

    Public Property Largeur() As Double
        Get
            Return m_Largeur
        End Get
        Set(ByVal Value As Double)
            m_Largeur = Value
        End Set
    End Property

    Public Property Hauteur() As Double
        Get
            Return m_Hauteur
        End Get
        Set(ByVal Value As Double)
            m_Hauteur = Value
        End Set
    End Property


    Public Property TypePer() As TypePer
        Get
            Return m_TypePer
        End Get
        Set(ByVal Value As TypePer)
            m_TypePer = Value
        End Set
    End Property

    Public Property TypeSIA() As String
        Get
            Return m_TypeSIA
        End Get
        Set(ByVal Value As String)
            m_TypeSIA = Value
        End Set
    End Property

    Public Property Style() As String
        Get
            Return m_Style
        End Get
        Set(ByVal Value As String)
            m_Style = Value
        End Set
    End Property

    Public Property HandleEti() As Long
        Get
            Return m_HandleEti
        End Get
        Set(ByVal Value As Long)
            m_HandleEti = Value
        End Set
    End Property

    Public Property HandlePer() As Long
        Get
            Return m_HandlePer
        End Get
        Set(ByVal Value As Long)
            m_HandlePer = Value
        End Set
    End Property

    Public Property Genre() As String
        Get
            Return m_Genre
        End Get
        Set(ByVal Value As String)
            m_Genre = Value
        End Set
    End Property

    Public Property GenreDimension() As String
        Get
            Return m_GenreDim
        End Get
        Set(ByVal Value As String)
            m_GenreDim = Value
        End Set
    End Property

    Public Property RefSolValue() As Double
        Get
            Return m_RefSolValue
        End Get
        Set(ByVal Value As Double)
            m_RefSolValue = Value
        End Set
    End Property

    Public Property RefSolTexte() As String
        Get
            Return m_RefSolText
        End Get
        Set(ByVal Value As String)
            m_RefSolText = Value
        End Set
    End Property

    Public Property PrefixRefSol() As String
        Get
            Return m_PrefixRefSol
        End Get
        Set(ByVal Value As String)
            m_PrefixRefSol = Value
        End Set
    End Property

    ''' <summary>
    ''' UpdatePerInfos dereferences this reference, so it must be non-Nothing before that call.
    ''' </summary>
    Public Property PerBlockReference() As BlockReference
        Get
            Return m_PrPerBlock
        End Get
        Set(ByVal Value As BlockReference)
            m_PrPerBlock = Value
        End Set
    End Property

    Public Property BaseName() As String
        Get
            Return m_BaseName
        End Get
        Set(ByVal Value As String)
            m_BaseName = Value
        End Set
    End Property

    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property

    Public Property NoArticle() As String
        Get
            Return m_NoArticle
        End Get
        Set(ByVal Value As String)
            m_NoArticle = Value
        End Set
    End Property

    Public Property Désignation() As String
        Get
            Return m_Désignation
        End Get
        Set(ByVal Value As String)
            m_Désignation = Value
        End Set
    End Property

    Public Property Qte() As Double
        Get
            Return m_Qte
        End Get
        Set(ByVal Value As Double)
            m_Qte = Value
        End Set
    End Property

    Public Property LayerNamePer() As String
        Get
            Return m_LayerNamePer
        End Get
        Set(ByVal Value As String)
            m_LayerNamePer = Value
        End Set
    End Property

    Public Property LayerColorPer() As Int16
        Get
            Return m_LayerColorPer
        End Get
        Set(ByVal Value As Int16)
            m_LayerColorPer = Value
        End Set
    End Property

    Public Property LayerNameEti_Eu() As String
        Get
            Return m_LayerNameEti_Eu
        End Get
        Set(ByVal Value As String)
            m_LayerNameEti_Eu = Value
        End Set
    End Property

    Public Property LayerColorEti() As Int16
        Get
            Return m_LayerColorEti
        End Get
        Set(ByVal Value As Int16)
            m_LayerColorEti = Value
        End Set
    End Property

    Public Property LayerNameCot_Eu() As String
        Get
            Return m_LayerNameCot_Eu
        End Get
        Set(ByVal Value As String)
            m_LayerNameCot_Eu = Value
        End Set
    End Property

    Public Property LayerColorCot() As Int16
        Get
            Return m_LayerColorCot
        End Get
        Set(ByVal Value As Int16)
            m_LayerColorCot = Value
        End Set
    End Property


    Public Property StyleColor() As Boolean
        Get
            Return m_StyleColor
        End Get
        Set(ByVal Value As Boolean)
            m_StyleColor = Value
        End Set
    End Property

    Public Property StyleSIA() As Boolean
        Get
            Return m_StyleSIA
        End Get
        Set(ByVal Value As Boolean)
            m_StyleSIA = Value
        End Set
    End Property
#End Region

#Region "Méthodes Publics"
    ''' <summary>
    ''' Reuses a single LayerItem for all three layers, changing name and colour between the
    ''' CreateLayer calls. Each block reassigns all six properties, so nothing from the previous
    ''' layer carries over. Colours are AutoCAD colour indexes taken from GetPerLayers, so that
    ''' method must run first or the names are Nothing and the colours 0.
    ''' </summary>
    Public Sub SetPerLayers()
        Dim NewLayer As LayerItem = New MelviBex.LayerItem
        'Création du calque Percement
        With NewLayer
            .LayerName = m_LayerNamePer '"SSPERCEMENT_H"
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorPer
            .LineType = "Continuous"
            LorbeNia.CsLayers.CreateLayer(NewLayer, False, True)
            'Création du calque des Etiquettes
            .LayerName = m_LayerNameEti_Eu '"SSPERCEMENT_H_ETI"
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorEti
            .LineType = "Continuous"
            LorbeNia.CsLayers.CreateLayer(NewLayer, False, True)
            'Création du calque des Dimentions
            .LayerName = m_LayerNameCot_Eu '"SSPERCEMENT_H_COT"
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorCot
            .LineType = "Continuous"
            LorbeNia.CsLayers.CreateLayer(NewLayer, False, True)
        End With
    End Sub

    ''' <summary>
    ''' Reads the three layer names and colours from the current user's SSPERCEMENT registry key,
    ''' using value names ending in _H. The literal after each value name is passed as the default.
    ''' Convert.ToInt16 throws OverflowException for a stored DWORD above 32767, and nothing here
    ''' catches it.
    ''' </summary>
    Public Sub GetPerLayers()
        m_LayerNamePer = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSPERCEMENT", "LayerNamePer_H", "SSPERCEMENT_H", False) '"SSPERCEMENT_H"
        m_LayerNameEti_Eu = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSPERCEMENT", "LayerNameEti_Eu_H", "SSPERCEMENT_H_ETI", False) '"SSPERCEMENT_H_ETI"
        m_LayerNameCot_Eu = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSPERCEMENT", "LayerNameCot_Eu_H", "SSPERCEMENT_H_COT", False) '"SSPERCEMENT_H_COT"
        m_LayerColorPer = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.CURRENT_USER, "SSPERCEMENT", "LayerColorPer_H", 50, False)) '50
        m_LayerColorEti = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.CURRENT_USER, "SSPERCEMENT", "LayerColorEti_H", 1, False)) '1
        m_LayerColorCot = Convert.ToInt16(CsRegistre.GetRegDWORD(RegRootKey.CURRENT_USER, "SSPERCEMENT", "LayerColorCot_H", 1, False)) '1
    End Sub

    ''' <summary>
    ''' Returns True only when m_HandleEti is non-zero and resolves to a valid object that is not
    ''' erased; the function result starts as False. A stale handle is cleared so later calls return
    ''' at once. If HandleToObjectId raises an AutoCAD exception, a warning is shown and False is
    ''' returned, but the handle is kept.
    ''' </summary>
    Public Function AsEtiquette() As Boolean
        Dim EtiPerObjId As ObjectId
        Try
            If m_HandleEti = 0 Then
                AsEtiquette = False
                Exit Function
            End If
            EtiPerObjId = HandleToObjectId(m_HandleEti)
            If EtiPerObjId.IsValid And Not (EtiPerObjId.IsErased) Then AsEtiquette = True
            If Not AsEtiquette Then
                m_HandleEti = 0
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("AsEtiquette Error" + vbCrLf + ex.Message, "AsEtiquette", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            AsEtiquette = False
        End Try
    End Function

    ''' <summary>
    ''' Erases the label only when AsEtiquette confirms it exists and the entity is an MLeader. Any
    ''' other entity type is left in place and its handle kept. The transaction is committed even
    ''' when nothing was erased, and an AutoCAD exception aborts it.
    ''' </summary>
    Public Sub DeleteEtiquette()
        Dim EtiPerObjId As ObjectId
        If AsEtiquette Then
            Dim acTrans As Transaction
            acTrans = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                EtiPerObjId = HandleToObjectId(m_HandleEti)
                If EtiPerObjId.IsValid And Not (EtiPerObjId.IsErased) Then
                    Dim EtiEnt As Entity
                    ' The entity must be opened ForWrite for Erase to succeed.
                    EtiEnt = acTrans.GetObject(EtiPerObjId, OpenMode.ForWrite, False)
                    If TypeOf (EtiEnt) Is MLeader Then
                        EtiEnt.Erase()
                        m_HandleEti = 0
                    End If
                End If
                acTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("SetIdEuEtiquette Error" + vbCrLf + ex.Message, "SetIdEuEtiquette", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                acTrans.Abort()
            Finally
                If (Not acTrans Is Nothing) Then acTrans.Dispose()
            End Try
        End If
    End Sub

    '** Priver
    Private Sub SetPerInfosItem()
        ' Copies the fields into a fresh PerInfosItem without rounding or deriving TypePer and
        ' GenreDimension. Unlike MajPerInfosItem, it does not assign HandlePer.
        m_PerInfosItem = New PerInfosItem
        Try
            With m_PerInfosItem
                .AppName = "SELREVEL"
                ' The application version is read from the registry on every call, with an empty
                ' string as the default.
                .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.String, String.Empty.ToString).ToString
                .AppGroupe = ""
                .AppModule = ""
                .AppMacro = ""
                .ObjectType = "SSPERCEMENT"
                .SymboleName = ""
                .SymbolePath = ""
                .NbReference = 0

                .BaseName = m_BaseName
                .Tarif = m_Tarif
                .NoArticle = m_NoArticle
                .Désignation = m_Désignation
                .Qte = m_Qte
                .HandleEti = m_HandleEti
                .TypePer = m_TypePer
                .TypeSIA = m_TypeSIA
                .Longueur = m_Longueur
                .Largeur = m_Largeur
                .Hauteur = m_Hauteur
                .Diamètre = m_Diamètre
                .Style = m_Style
                .Genre = m_Genre
                .GenreDimension = m_GenreDim
                .RefSolValue = m_RefSolValue
                .RefSolTexte = m_RefSolText
                .PrefixRefSol = m_PrefixRefSol
                .StyleColor = m_StyleColor
                .StyleSIA = m_StyleSIA
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SePerrInfosItem Error" + vbCrLf + ex.Message, "SePerrInfosItem", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Rounds the four dimensions in the fields themselves, so later reads see the rounded values.
    ''' It then derives m_TypePer and m_GenreDim from m_TypeSIA and copies everything into a new
    ''' PerInfosItem. Math.Round defaults to round-half-to-even, so 800.5 becomes 800 and 801.5
    ''' becomes 802.
    ''' </summary>
    Private Sub MajPerInfosItem()
        m_PerInfosItem = New PerInfosItem
        Try
            With m_PerInfosItem
                m_Longueur = Math.Round(m_Longueur, 0)
                m_Largeur = Math.Round(m_Largeur, 0)
                m_Hauteur = Math.Round(m_Hauteur, 0)
                m_Diamètre = Math.Round(m_Diamètre, 0)

                ' Because of Option Compare Text, "od" matches as well as "OD". A TypeSIA outside
                ' these cases leaves m_TypePer and m_GenreDim as they were.
                Select Case m_TypeSIA
                    Case "OD", "ED", "OS", "ES", "OF", "EF"
                        m_TypePer = SylaVo.TypePer.Horizontal
                        ' Rectangular horizontal openings show length and width divided by 10 with
                        ' a cm suffix; for OD with Longueur 1200 and Largeur 600 this gives "OD
                        ' 120/60cm". ToString uses the current culture, so a fractional result
                        ' takes that culture's decimal separator.
                        m_GenreDim = m_TypeSIA + " " + (m_Longueur / 10).ToString + "/" + (m_Largeur / 10).ToString + "cm"
                    Case "OP", "EP"
                        m_TypePer = SylaVo.TypePer.Vertical
                        ' Vertical rectangular openings use Hauteur instead of Largeur, e.g. EP
                        ' with 900 and 2100 gives "EP 90/210cm".
                        m_GenreDim = m_TypeSIA + " " + (m_Longueur / 10).ToString + "/" + (m_Hauteur / 10).ToString + "cm"
                    Case "TM", "TD", "TS", "TF"
                        m_TypePer = SylaVo.TypePer.Horizontal
                        ' Round types keep the diameter unscaled with an mm suffix, e.g. TD with
                        ' 125 gives "TD 125mm".
                        m_GenreDim = m_TypeSIA + " " + m_Diamètre.ToString + "mm"
                    Case "TP"
                        m_TypePer = SylaVo.TypePer.Vertical
                        m_GenreDim = m_TypeSIA + " " + m_Diamètre.ToString + "mm"
                    Case "PBOX_H"
                        m_TypePer = SylaVo.TypePer.Horizontal
                        ' PBOX labels drop the _H or _V suffix, so both variants read "PBOX
                        ' <diameter>mm".
                        m_GenreDim = "PBOX " + m_Diamètre.ToString + "mm"
                    Case "PBOX_V"
                        m_TypePer = SylaVo.TypePer.Vertical
                        m_GenreDim = "PBOX " + m_Diamètre.ToString + "mm"
                End Select

                .AppName = "SELREVEL"
                .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.String, String.Empty.ToString).ToString
                .AppGroupe = ""
                .AppModule = ""
                .AppMacro = ""
                .ObjectType = "SSPERCEMENT"
                .SymboleName = ""
                .SymbolePath = ""
                .NbReference = 0

                .BaseName = m_BaseName
                .Tarif = m_Tarif
                .NoArticle = m_NoArticle
                .Désignation = m_Désignation
                .Qte = m_Qte
                .HandleEti = m_HandleEti
                .HandlePer = m_HandlePer
                .TypePer = m_TypePer
                .TypeSIA = m_TypeSIA
                .Longueur = m_Longueur
                .Largeur = m_Largeur
                .Hauteur = m_Hauteur
                .Diamètre = m_Diamètre
                .Style = m_Style
                .Genre = m_Genre
                .GenreDimension = m_GenreDim
                .RefSolValue = m_RefSolValue
                .RefSolTexte = m_RefSolText
                .PrefixRefSol = m_PrefixRefSol
                .StyleColor = m_StyleColor
                .StyleSIA = m_StyleSIA
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SePerrInfosItem Error" + vbCrLf + ex.Message, "SePerrInfosItem", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' First copies the stored values from the block's xrecord. It then overrides length, width,
    ''' diameter and Style with the dynamic block properties, so the drawn geometry wins over stored
    ''' values. BaseName, Tarif, NoArticle, Désignation and Qte are not taken from the stored item
    ''' and keep their current field values. The transaction is only read from, but it is still
    ''' committed.
    ''' </summary>
    Public Sub GetPerInfosItem(ByVal PerObjectId As ObjectId)
        Dim acCurDb As Database
        Dim acDoc As Document
        Dim acEd As Editor
        Dim PerInfo As PerInfosItem

        acCurDb = HostApplicationServices.WorkingDatabase
        acDoc = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        acEd = acDoc.Editor

        Dim acTrans As Transaction
        acTrans = acCurDb.TransactionManager.StartTransaction()
        Try
            PerInfo = CsAcPerXrecord.GetXrdPerInfos(PerObjectId)
            With PerInfo
                m_Longueur = .Longueur
                m_Largeur = .Largeur
                m_Hauteur = .Hauteur
                m_Diamètre = .Diamètre
                m_TypePer = .TypePer
                m_TypeSIA = .TypeSIA
                m_HandlePer = .HandlePer
                m_HandleEti = .HandleEti
                m_Genre = .Genre
                m_GenreDim = .GenreDimension
                m_RefSolValue = .RefSolValue
                m_RefSolText = .RefSolTexte
                m_PrefixRefSol = .PrefixRefSol
                m_StyleColor = .StyleColor
                m_StyleSIA = .StyleSIA
                m_PerInfosItem = PerInfo

                ' The object is assigned to a BlockReference field, so PerObjectId must refer to a
                ' block reference.
                m_PrPerBlock = acTrans.GetObject(PerObjectId, OpenMode.ForRead, False)
                Dim BasDynBlkRefPropColl As DynamicBlockReferencePropertyCollection
                BasDynBlkRefPropColl = m_PrPerBlock.DynamicBlockReferencePropertyCollection
                ' Hauteur has no case here and therefore keeps the xrecord value. When several
                ' properties map to the same field, the last one in the collection wins.
                For Each prp As DynamicBlockReferenceProperty In BasDynBlkRefPropColl
                    Select Case prp.PropertyName
                        Case "Longueur"
                            ' Dynamic lengths are divided by the scale factor; a Longueur property
                            ' of 2400 with ScaleFactor 2 gives 1200.
                            m_Longueur = Convert.ToDouble(prp.Value) / m_ScaleFactor
                        Case "Largeur"
                            m_Largeur = Convert.ToDouble(prp.Value) / m_ScaleFactor
                        ' The second label covers a property name written without the accent. Only
                        ' PBOX_H keeps the raw diameter, while PBOX_V and all other types are
                        ' divided by the scale factor.
                        Case "Diamètre", "diametre"
                            If m_TypeSIA = "PBOX_H" Then
                                m_Diamètre = Convert.ToDouble(prp.Value)
                            Else
                                m_Diamètre = Convert.ToDouble(prp.Value) / m_ScaleFactor
                            End If
                        Case "Rayon"
                            ' A radius is doubled before scaling: Rayon 50 with ScaleFactor 1
                            ' gives a diameter of 100.
                            m_Diamètre = Convert.ToDouble(prp.Value) * 2 / m_ScaleFactor
                        Case "Style"
                            m_Style = prp.Value.ToString
                    End Select
                Next prp
            End With

            acTrans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetBlkSubEnt Error" + vbCrLf + ex.Message, "GetBlkSubEnt", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            acTrans.Abort()
        Finally
            If (Not acTrans Is Nothing) Then acTrans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item from the fields, then writes it to the block's xrecord. It pushes the item
    ''' to the label attributes only if the label still exists. The HandleEti written to the xrecord
    ''' is the value before AsEtiquette runs, because MajPerInfosItem copies it first.
    ''' </summary>
    Public Sub UpdatePerInfos()
        If m_PrPerBlock.ObjectId.IsValid And Not m_PrPerBlock.ObjectId.IsErased Then
            Call MajPerInfosItem()
            ' MajPerInfosItem assigns m_PerInfosItem before its Try, so this test passes even if
            ' filling the item failed partway.
            If m_PerInfosItem IsNot Nothing Then
                CsAcPerXrecord.SetXrdPerInfos(m_PrPerBlock.ObjectId, m_PerInfosItem)
                If AsEtiquette() Then CsAcPercementEti.SetPerAttributEti(HandleToObjectId(m_HandleEti), m_PerInfosItem)
            End If
        End If
    End Sub
#End Region

End Class
