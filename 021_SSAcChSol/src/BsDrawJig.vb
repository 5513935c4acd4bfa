' Interactive AutoCAD jig: the user drags a rectangle with two clicks and sees a preview inside it
' of a polyline path with its total length. The path is made of evenly spaced serpentine or spiral
' loops, optionally preceded by outer border loops. DoIt calls Editor.Drag repeatedly, which
' drives Sampler (reading the cursor and keywords) and WorldDraw (rebuilding and drawing the
' path). A keyword ends the drag; DoIt then edits the shared settings fields and drags again.
' WorldDraw computes the usable size, checks it with CtrlArguments, builds local points with a
' border (Bse) builder followed by an inner (Bsi) builder, and lets SetTransformPoints mirror,
' offset, translate and map them into the current UCS. The border builders must run first because
' they set m_StartPointBsi, m_BsiWidth and m_BsiHeight, which the inner builders read; Option
' Compare Text makes the keyword Select Case matches case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices

''' <summary>
'''  Classe JigCadre 
''' </summary>
''' <remarks></remarks>
Public Class BsDrawJig
    Inherits DrawJig

#Region "Membres privés"

    ''' <summary>
    ''' Becomes True only when the second corner is clicked; Cancel and an empty Enter set it False,
    ''' and an AutoCAD runtime exception leaves it at its previous value.
    ''' </summary>
    Private m_Success As Boolean
    ''' <summary>
    ''' Inner and outer styles; WorldDraw branches on both, and within DoIt only the Style dialog
    ''' changes them.
    ''' </summary>
    Private m_BsiStyle As BsiStyle = BsiStyle.Horizontal        'Style du Bsi
    Private m_BseStyle As BseStyle = BseStyle.Standard_H        'Style du Bse
    ''' <summary>
    ''' Latest cursor position accepted by Sampler, already converted to UCS coordinates; WorldDraw
    ''' treats it as the corner opposite m_points(0) and as the anchor of the length text.
    ''' </summary>
    Private m_point As Point3d                                  'Point courant du rectangle
    Private m_RotateMiddlePoint As Point3d                      'Point pour la rotation
    ''' <summary>
    ''' Clicked corners in UCS coordinates: empty until the first click, one point while the
    ''' rectangle is dragged, and two points end DoIt; the Pointdebase keyword and the FirstPoint
    ''' setter clear it so the next click restarts the rectangle.
    ''' </summary>
    Private m_points As Point3dCollection = New Point3dCollection 'Point du cadre
    ''' <summary>
    ''' Polyline handed to the drawing, rebuilt on every WorldDraw: it holds local points while the
    ''' builders fill it and world points once SetTransformPoints replaces it.
    ''' </summary>
    Private m_Vertices As Point3dCollection = New Point3dCollection
    ''' <summary>
    ''' Outer and inner halves of the colimasson spiral; GetPointBsiColimasson clears both, fills
    ''' them ring by ring and joins them with the inner half reversed.
    ''' </summary>
    Private m_eVertices As Point3dCollection = New Point3dCollection
    Private m_iVertices As Point3dCollection = New Point3dCollection
    ''' <summary>
    ''' Inside WorldDraw these first hold the signed corner-to-cursor extent, whose signs give the
    ''' orientation, and then its absolute value minus twice the wall distance, which the border
    ''' builders read as the full working size.
    ''' </summary>
    Private m_Height As Double
    Private m_Width As Double
    ''' <summary>
    ''' Size left for the inner loops; WorldDraw resets them to m_Width and m_Height each frame and
    ''' the border builders shrink them to the part their outer loops leave free.
    ''' </summary>
    Private m_BsiHeight As Double
    Private m_BsiWidth As Double
    ''' <summary>
    ''' Number of completed out-and-back passes, reset by WorldDraw and incremented by the
    ''' serpentine builders, both border and inner.
    ''' </summary>
    Private m_NbBoucle As Integer
    Private m_NbBoucleExt As Integer
    Private m_NbBordExt As Integer
    ''' <summary>
    ''' Spacing between inner loops and between outer loops, stored multiplied by m_ScaleFactor; the
    ''' public properties convert to and from the unscaled value.
    ''' </summary>
    Private m_EcartZoneInt As Double
    Private m_EcartZoneExt As Double
    ''' <summary>
    ''' Inset kept free on every side of the dragged rectangle; WorldDraw subtracts it twice from
    ''' each dimension, SetTransformPoints adds it back as an offset, and a value of zero also hides
    ''' the wall outline.
    ''' </summary>
    Private m_DistanceMur As Double
    ''' <summary>
    ''' ACI colour of the preview path, set by the Style dialog or the cOuleur keyword, which
    ''' accepts 0 to 256.
    ''' </summary>
    Private m_BsColorIndex As Short                             'Ids de la couleur
    Private m_LayerColorIndex As Short                          'Ids du calque
    ''' <summary>
    ''' Length limit compared with GetLTotale results, both to stop loop generation and to choose
    ''' which label WorldDraw draws; the Lmax property reads and writes it without the scale
    ''' conversion the spacing properties apply.
    ''' </summary>
    Private m_Lmax As Double
    ''' <summary>
    ''' Diameter chosen at the Diamètre keyword, which accepts only 11, 16, 18, 20 or 25.
    ''' </summary>
    Private m_Diamètre As Double
    Private m_LBoucleInt As Double
    Private m_LBoucleExt As Double
    ''' <summary>
    ''' Length of the last drawn path, set by SetTransformPoints from the final points and shown as
    ''' text by WorldDraw.
    ''' </summary>
    Private m_LTotale As Double

    ''' <summary>
    ''' Drawing units of the working database, read in the constructor and handed to the Style
    ''' dialog.
    ''' </summary>
    Private m_InsUnits As UnitsValue                            'unites de grandeur du cadre de travail
    ''' <summary>
    ''' Multiplier applied to every internal distance, ten times the value from GetScaleFactor;
    ''' properties such as EcartZoneInt divide by it when reading and multiply when writing.
    ''' </summary>
    Private m_ScaleFactor As Double

    ''' <summary>
    ''' Quadrant of the cursor relative to the first corner, from GetOrientation; selects the sign
    ''' flips in SetTransformPoints and the text offsets in WorldDraw.
    ''' </summary>
    Private m_Orientation As BsOrientation                      'Orientation
    ''' <summary>
    ''' Selects the mirror MirrorPoints applies to the local path; Sud_Ouest keeps the points as
    ''' built.
    ''' </summary>
    Private m_InOrientation As BsInOrientation = BsInOrientation.Sud_Ouest 'Orientation du Bsi
    ''' <summary>
    ''' Local point where the inner loops begin; WorldDraw resets it to the origin each frame and
    ''' the border builders move it past their outer loops.
    ''' </summary>
    Private m_StartPointBsi As Point3d                          'Point depart de la Bsi

    Private m_style As Autodesk.AutoCAD.GraphicsInterface.TextStyle 'Style de Texte

    ''' <summary>
    ''' Matrix from the current UCS to world coordinates; Sampler applies its inverse to cursor
    ''' points and every drawn point is mapped back through it.
    ''' </summary>
    Private m_ucs As Matrix3d                                   'systeme de coordonnees courant
    Private m_plane As Plane                                    'plan de travail

    ''' <summary>
    ''' Dialog instance created once and shown again for each Style keyword; DoIt loads it from the
    ''' fields before showing it and copies values back only on OK.
    ''' </summary>
    Private ObjBsiStyle As CFBsiStyle = New CFBsiStyle          'Propriétés de la Bsi

    'Limite
    Private MinHeight As Double
    ''' <summary>
    ''' Validation limits, all set in the constructor as multiples of m_ScaleFactor; CtrlArguments
    ''' and the keyword prompts in DoIt compare against them.
    ''' </summary>
    Private MinWidth As Double
    Private MinLmax As Double
    Private MaxLmax As Double
    Private MinEcartZoneInt As Double
    Private MaxEcartZoneInt As Double
    Private MinEcartZoneExt As Double
    Private MaxEcartZoneExt As Double

    ''' <summary>
    ''' Count limits, not scaled; MaxNbBoucleExt caps the value accepted at the Nbext prompt.
    ''' </summary>
    Private MaxNbBoucleExt As Integer
    Private MaxNbBordExt As Integer

    ''' <summary>
    ''' Text position relative to the cursor, in units later multiplied by m_ScaleFactor; WorldDraw
    ''' picks them from the orientation so the label sits beyond the cursor corner.
    ''' </summary>
    Private OffsetText_X As Double
    Private OffsetText_Y As Double

    'Catalogue 
    Private ObjBwArticle As CsBwArticle                         'Article de Cable ou Tube

#End Region

    ''' <summary>
    ''' Constructeur par defaut
    ''' </summary>
    ''' <param name="ucs">Système de coordonnee courant</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ucs As Matrix3d)
        ' The scale factor must be set first because every default distance, limit and the text
        ' height below are multiples of it; if m_ScaleFactor is 10, the inner spacing starts at
        ' 250, the outer spacing at 100 and the wall distance at 200.
        m_ScaleFactor = LorbeNia.CsAcFunctions.GetScaleFactor() * 10
        m_InsUnits = HostApplicationServices.WorkingDatabase.Insunits

        m_Height = 0
        m_Width = 0

        m_EcartZoneInt = 25 * m_ScaleFactor
        m_EcartZoneExt = 10 * m_ScaleFactor
        m_DistanceMur = 20 * m_ScaleFactor
        m_Lmax = 80 * m_ScaleFactor
        ' One border and two outer loops by default, so a border builder has points to draw as
        ' soon as an outer style is active.
        m_NbBordExt = 1
        m_NbBoucleExt = 2

        'Taille du text 
        m_style = New Autodesk.AutoCAD.GraphicsInterface.TextStyle()
        ' Text style for the length label, sized in scaled units like the geometry.
        m_style.Font = New Autodesk.AutoCAD.GraphicsInterface.FontDescriptor("Arial", False, False, 0, 0)
        m_style.TextSize = 25 * m_ScaleFactor
        m_style.Backward = False

        'Système de coordonnees courant
        m_ucs = ucs

        'definition du plan de travail
        Dim origin As Point3d = New Point3d(0.0, 0.0, 0.0)
        Dim normal As Vector3d = New Vector3d(0.0, 0.0, 1.0)
        ' The Z axis is mapped through the UCS so the plane lies perpendicular to the current UCS
        ' Z axis, through the world origin.
        normal = normal.TransformBy(ucs)

        m_plane = New Plane(origin, normal)

        'Limite 
        MinHeight = 100 * m_ScaleFactor
        ' Limits used by CtrlArguments and the keyword prompts: after the wall inset the area must
        ' be at least 100 by 100 unscaled units, inner spacing lies between 10 and 100, and outer
        ' spacing between 10 and 25.
        MinWidth = 100 * m_ScaleFactor
        MinLmax = 0.5 * m_ScaleFactor
        MaxLmax = 100 * m_ScaleFactor
        MinEcartZoneInt = 10 * m_ScaleFactor
        MaxEcartZoneInt = 100 * m_ScaleFactor
        MinEcartZoneExt = 10 * m_ScaleFactor
        MaxEcartZoneExt = 25 * m_ScaleFactor

        MaxNbBoucleExt = 10
        MaxNbBordExt = 2

    End Sub

#Region "Properties"

    ''' <summary>
    ''' recupere la première vertice 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FirstPoint() As Point3d
        Get
            ' Needs at least one clicked or assigned point; returns the base corner in UCS
            ' coordinates.
            Return m_points.Item(0)
        End Get
        Set(ByVal Value As Point3d)
            ' Clearing first makes the assigned point the only corner, so the jig then asks
            ' directly for the second corner.
            m_points.Clear()
            m_points.Add(Value)
        End Set
    End Property

    ''' <summary>
    ''' Longueur Maximale de la boucle
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Lmax() As Double
        Get
            Return m_Lmax
        End Get
        Set(ByVal Value As Double)
            m_Lmax = Value
        End Set
    End Property

    ''' <summary>
    ''' Largeur en mètre
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property bWidth() As Double
        Get
            ' Read after the drag, m_Width holds the absolute width minus twice the wall distance;
            ' with a factor of 10 an internal 2600 returns 260.
            Return m_Width / m_ScaleFactor
        End Get
    End Property

    ''' <summary>
    ''' Hauteur en mètre
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property bHeight() As Double
        Get
            Return m_Height / m_ScaleFactor
        End Get
    End Property

    ''' <summary>
    ''' Ecartement des boucles intérieures en mètre 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EcartZoneInt() As Double
        Get
            ' Setting 25 with a factor of 10 stores 250 internally, and reading divides back to
            ' 25.
            Return m_EcartZoneInt / m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_EcartZoneInt = Value * m_ScaleFactor
        End Set
    End Property

    ''' <summary>
    ''' Ecartement des boucles extèrieures en mètre 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EcartZoneExt() As Double
        Get
            Return m_EcartZoneExt / m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_EcartZoneExt = Value * m_ScaleFactor
        End Set
    End Property

    ''' <summary>
    ''' Nombre des bords extèrieurs
    ''' </summary>
    ''' <remarks></remarks>
    Public Property NbBordExt() As Integer
        Get
            Return m_NbBordExt
        End Get
        Set(ByVal Value As Integer)
            m_NbBordExt = Value
        End Set
    End Property

    ''' <summary>
    ''' Distance au mur (en mètre)
    ''' Utiliser pour tracer la bsi a la limite du mur 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DistanceMur() As Double
        Get
            Return m_DistanceMur / m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_DistanceMur = Value * m_ScaleFactor
        End Set
    End Property

    ''' <summary>
    ''' Retourne le nombre de boucle 
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property NbBoucle() As Integer
        Get
            ' Count from the last WorldDraw frame, covering passes of both outer and inner
            ' serpentine loops.
            Return m_NbBoucle
        End Get
    End Property

    ''' <summary>
    ''' Retourne le nombre de boucle extèrieures
    ''' </summary>
    ''' <remarks></remarks>
    Public Property NbBoucleExt() As Integer
        Get
            Return m_NbBoucleExt
        End Get
        Set(ByVal Value As Integer)
            m_NbBoucleExt = Value
        End Set
    End Property

    ''' <summary>
    ''' Propriétés Interieure de la boucle en cadre
    ''' </summary>
    ''' <remarks></remarks>
    Public Property StyleBsInt() As BsiStyle
        Get
            Return m_BsiStyle
        End Get
        Set(ByVal Value As BsiStyle)
            m_BsiStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Propriétés Extérieurs de la boucle en cadre
    ''' </summary>
    ''' <remarks></remarks>
    Public Property StyleBsExt() As BseStyle
        Get
            Return m_BseStyle
        End Get
        Set(ByVal Value As BseStyle)
            m_BseStyle = Value
        End Set
    End Property


    ''' <summary>
    ''' Retourne les sommets (vertices) 
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property Vertices() As Point3dCollection
        Get
            ' Returns the collection last assigned by WorldDraw, whose points are already in world
            ' coordinates; after a frame whose arguments fail it is empty.
            Return m_Vertices
        End Get
    End Property

    ''' <summary>
    ''' Creation validé
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property Success() As Boolean
        Get
            Return m_Success
        End Get
    End Property

    ''' <summary>
    ''' recupere la couleur
    ''' </summary>
    ''' <remarks></remarks>
    Public Property BsColorIndex() As Short
        Get
            Return m_BsColorIndex
        End Get
        Set(ByVal Value As Short)
            m_BsColorIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' recupere l'ID du Calque 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LayerColorIndex() As Short
        Get
            Return m_LayerColorIndex
        End Get
        Set(ByVal Value As Short)
            m_LayerColorIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Diamètre de tube ou des câble
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Diamètre() As Double
        Get
            Return m_Diamètre
        End Get
        Set(ByVal Value As Double)
            m_Diamètre = Value
        End Set
    End Property

    ''' <summary>
    ''' Retourne l'article 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property BwArticle() As CsBwArticle
        Get
            Return ObjBwArticle
        End Get
        Set(ByVal value As CsBwArticle)
            ObjBwArticle = value
        End Set
    End Property

    ''' <summary>
    ''' Orientation intérieure de la Bsi
    ''' </summary>
    ''' <remarks></remarks>
    Public Property InOrientation() As BsInOrientation
        Get
            Return m_InOrientation
        End Get
        Set(ByVal Value As BsInOrientation)
            m_InOrientation = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Boucle principale de capture de la commande
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DoIt()

        Dim bDone As Boolean
        ' The active document's editor serves for the drag, the keyword prompts and the error
        ' messages.
        Dim Editor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim pr As PromptResult = Nothing

        ' Only AutoCAD runtime exceptions are caught; they end the loop with a message and leave
        ' m_Success unchanged.
        Try
            Do
                ' Drag runs Sampler and WorldDraw until the user clicks, types a keyword, presses
                ' Enter or cancels, then reports which of these happened in the result status.
                pr = Editor.Drag(Me)
                Dim acPrStat As PromptStatus = pr.Status

                ' Escape ends the command with no result.
                If acPrStat = PromptStatus.Cancel Then

                    bDone = True

                    m_Success = False

                ElseIf acPrStat = PromptStatus.Keyword Then

                    ' Vérifier l'option Rotation
                    Dim strKeyword As String = pr.StringResult

                    ' Each branch only changes settings; the Continue Do after this Select
                    ' restarts the drag, so the preview redraws with the new values while m_points
                    ' is kept.
                    Select Case strKeyword

                        '**********************************************************
                        '* Définir la Longueur Maximale de la boucle
                        '**********************************************************
                        Case "Lmax"

                            ' The default is the current internal value, so pressing Enter keeps
                            ' it; zero and negative input are refused by the prompt itself.
                            Dim pdo As PromptDoubleOptions = New PromptDoubleOptions(vbCrLf & "Longueur Maximale de la boucle")
                            pdo.AllowNegative = False
                            pdo.AllowNone = False
                            pdo.AllowZero = False
                            pdo.DefaultValue = m_Lmax
                            pdo.UseDefaultValue = True

                            Dim pres As PromptDoubleResult = Editor.GetDouble(pdo)
                            Select Case pres.Status
                                Case PromptStatus.Error
                                Case PromptStatus.None
                                Case PromptStatus.OK
                                    ' Values below MinLmax are raised to it instead of being
                                    ' refused.
                                    If pres.Value < MinLmax Then
                                        m_Lmax = MinLmax
                                    Else
                                        m_Lmax = pres.Value
                                    End If
                                Case PromptStatus.Cancel
                            End Select

                        '**********************************************************
                        '* Propriétés de l'objet
                        '**********************************************************
                        Case "Style"
                            ' The current settings are pushed into the dialog before it is shown,
                            ' so it opens with the values the preview uses.
                            With ObjBsiStyle
                                .StyleBsi = m_BsiStyle
                                .NbBordExt = m_NbBordExt
                                .BsColorIndex = m_BsColorIndex
                                .LayerColorIndex = m_LayerColorIndex
                                .InOrientation = m_InOrientation
                                .Lmax = m_Lmax
                                .ScaleFactor = m_ScaleFactor
                                .DistanceMur = m_DistanceMur
                                .InsUnits = m_InsUnits

                                .ShowDialog()

                                'réupération des valeurs
                                If .DialogResult = System.Windows.Forms.DialogResult.OK Then
                                    ' Values are copied back only on OK; cancelling the dialog
                                    ' leaves every field as it was.
                                    m_BsiStyle = .StyleBsi
                                    m_BseStyle = .StyleBse
                                    m_NbBordExt = .NbBordExt
                                    m_InOrientation = .InOrientation
                                    m_Lmax = .Lmax
                                    m_DistanceMur = .DistanceMur

                                    ' The border builders return no points when the outer loop
                                    ' count is zero, so enabling borders with a zero count resets
                                    ' the count to 2, the constructor default.
                                    If m_NbBordExt > 0 AndAlso m_NbBoucleExt = 0 Then
                                        m_NbBoucleExt = 2
                                    End If

                                    m_BsColorIndex = .BsColorIndex
                                End If
                            End With

                        '**********************************************************
                        '* Definir la Distance au Mur  
                        '**********************************************************
                        Case "distanceMur"

                            ' Zero is allowed here, which removes the inset and hides the wall
                            ' outline in WorldDraw; error, None and cancel keep the old value.
                            Dim pdo As PromptDoubleOptions = New PromptDoubleOptions(vbCrLf & "Distance au Mur")
                            pdo.AllowNegative = False
                            pdo.AllowNone = False
                            pdo.AllowZero = True
                            pdo.DefaultValue = m_DistanceMur
                            pdo.UseDefaultValue = True

                            Dim pres As PromptDoubleResult = Editor.GetDouble(pdo)
                            Select Case pres.Status
                                Case PromptStatus.Error
                                Case PromptStatus.None
                                Case PromptStatus.OK
                                    m_DistanceMur = pres.Value
                                Case PromptStatus.Cancel
                            End Select

                        '**********************************************************
                        '* Definir le nombre de Boucle Exterieurs
                        '**********************************************************
                        Case "Nbext"
                            ' Prompts for the outer loop count; the value is stored only if it
                            ' passes both checks below, otherwise the previous count stays.
                            Dim pio As PromptIntegerOptions = New PromptIntegerOptions(vbCrLf & "Nombre des boucles Extérieurs")
                            pio.AllowNegative = False
                            pio.AllowNone = False
                            pio.AllowZero = True
                            pio.DefaultValue = m_NbBoucleExt
                            pio.UseDefaultValue = True

                            Dim pires As PromptIntegerResult = Editor.GetInteger(pio)
                            Select Case pires.Status
                                Case PromptStatus.Error
                                Case PromptStatus.None
                                Case PromptStatus.OK
                                    Dim bError As Boolean = False
                                    ' Above MaxNbBoucleExt (10) the value is refused with a
                                    ' message box, and Exit Select leaves the status Select
                                    ' without storing it.
                                    If pires.Value > MaxNbBoucleExt Then
                                        System.Windows.Forms.MessageBox.Show("Valeur trop grande !.", "Nombre des boucles Extérieurs", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                                        bError = True
                                    End If
                                    If bError = True Then Exit Select
                                    'l'utilisateur peut pas entrer 0 si la valeur du NbBordExt > 0
                                    If m_NbBordExt > 0 And pires.Value = 0 Then
                                        System.Windows.Forms.MessageBox.Show("Valeur incorrect si le nombre de bords extérieurs est plus grand que 0 !.", "Nombre des boucles Extérieurs", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                                        Exit Select
                                    End If
                                    m_NbBoucleExt = pires.Value
                                Case PromptStatus.Cancel
                            End Select

                        '**********************************************************
                        '* Définir l'Ecartement des Boucles Exterieurs (en mètre)
                        '**********************************************************
                        Case "Ebext"
                            ' The prompt default is the scaled internal value, and typed input is
                            ' compared directly with the scaled limits MinEcartZoneExt and
                            ' MaxEcartZoneExt.
                            Dim pdo As PromptDoubleOptions = New PromptDoubleOptions(vbCrLf & "Ecartement des boucles Extérieurs")
                            pdo.AllowNegative = False
                            pdo.AllowNone = False
                            pdo.AllowZero = False
                            pdo.DefaultValue = m_EcartZoneExt
                            pdo.UseDefaultValue = True

                            Dim pres As PromptDoubleResult = Editor.GetDouble(pdo)
                            Select Case pres.Status
                                Case PromptStatus.Error
                                Case PromptStatus.None
                                Case PromptStatus.OK
                                    Dim bError As Boolean = False
                                    ' Both checks run before the single Exit Select, but since the
                                    ' minimum is below the maximum at most one message appears; an
                                    ' out-of-range value leaves the spacing unchanged.
                                    If pres.Value < MinEcartZoneExt Then
                                        System.Windows.Forms.MessageBox.Show("Valeur trop petite !.", "Ecartement des boucles Extérieurs", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                                        bError = True
                                    End If
                                    If pres.Value > MaxEcartZoneExt Then
                                        System.Windows.Forms.MessageBox.Show("Valeur trop grande !.", "Ecartement des boucles Extérieurs", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                                        bError = True
                                    End If
                                    If bError = True Then Exit Select
                                    m_EcartZoneExt = pres.Value
                                Case PromptStatus.Cancel
                            End Select

                        '**********************************************************
                        '* Définir l'Ecartement des boucles (en mètre)
                        '**********************************************************
                        Case "eCartboucle"
                            ' Same flow as Ebext, bounded by MinEcartZoneInt and MaxEcartZoneInt;
                            ' CtrlArguments additionally requires twice this spacing, four times
                            ' for colimasson, to fit in the width.
                            Dim pdo As PromptDoubleOptions = New PromptDoubleOptions(vbCrLf & "Ecartement des boucles")
                            pdo.AllowNegative = False
                            pdo.AllowNone = False
                            pdo.AllowZero = False
                            pdo.DefaultValue = m_EcartZoneInt
                            pdo.UseDefaultValue = True

                            Dim pres As PromptDoubleResult = Editor.GetDouble(pdo)
                            Select Case pres.Status
                                Case PromptStatus.Error
                                Case PromptStatus.None
                                Case PromptStatus.OK
                                    Dim bError As Boolean = False
                                    If pres.Value < MinEcartZoneInt Then
                                        System.Windows.Forms.MessageBox.Show("Valeur trop petite !.", "Ecartement des boucles", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                                        bError = True
                                    End If
                                    If pres.Value > MaxEcartZoneInt Then
                                        System.Windows.Forms.MessageBox.Show("Valeur trop grande !.", "Ecartement des boucles", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                                        bError = True
                                    End If
                                    If bError = True Then Exit Select
                                    m_EcartZoneInt = pres.Value
                                Case PromptStatus.Cancel
                            End Select

                        '**********************************************************
                        '* Définir la couleur du Bsi (ACI)
                        '**********************************************************
                        Case "cOuleur"
                            ' Only the ACI tab is offered, with ByBlock and ByLayer included.
                            Dim colorDlg As New Autodesk.AutoCAD.Windows.ColorDialog()
                            colorDlg.SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
                            colorDlg.IncludeByBlockByLayer = True
                            colorDlg.ShowDialog()

                            ' The colour is read from the dialog whenever it holds one; indexes 0
                            ' (ByBlock) through 256 (ByLayer) are stored.
                            If Not colorDlg.Color Is Nothing Then
                                If colorDlg.Color.ColorIndex >= 0 And colorDlg.Color.ColorIndex <= 256 Then
                                    m_BsColorIndex = colorDlg.Color.ColorIndex
                                End If
                            End If

                            colorDlg = Nothing

                        '**********************************************************
                        '* Sélectionner un point de base
                        '**********************************************************
                        Case "Pointdebase"
                            ' Emptying the corner list makes Sampler ask for the first corner
                            ' again, and WorldDraw draws nothing until it is clicked.
                            m_points.Clear()

                        '**********************************************************
                        '* Sélectionner le Diamètre de Tube
                        '**********************************************************
                        Case "Diamètre"
                            ' Starts from the current diameter truncated to an integer.
                            Dim tempD As Integer = CInt(m_Diamètre)

                            '**********************************************************
                            '* Cree les options Entier sur le ligne de commande pour saisir les diamètres de tube.
                            '* on accepte seulement 11,16,18,20,25 en entier.
                            '**********************************************************
                            Dim pio As New PromptIntegerOptions("")
                            ' Accepts either a typed integer or one of the keyword values; Enter
                            ' falls back to the default keyword 16.
                            pio.Message = vbCrLf + "Entrez un Diamètre ou "
                            pio.AllowZero = False
                            pio.AllowNegative = False
                            With pio
                                .Keywords.Add("11")
                                .Keywords.Add("16")
                                .Keywords.Add("18")
                                .Keywords.Add("20")
                                .Keywords.Add("25")
                                .Keywords.Default = "16"
                                .AllowNone = True
                            End With
                            '
                            ' Demande a l'utilisateur de faire une selection.
                            '
                            Dim pir As PromptIntegerResult = Editor.GetInteger(pio)
                            ' A keyword result carries the choice as text, and CInt is applied
                            ' only when that text contains a digit; otherwise the integer value of
                            ' the result is used.
                            If pir.Status = PromptStatus.Keyword Then
                                '
                                ' utilisate a tappe une valeur au clavier
                                '
                                If pir.StringResult.IndexOfAny("0123456789".ToCharArray()) <> -1 Then
                                    '
                                    ' un valeur entier a ete saisi par le clavier
                                    '
                                    tempD = CInt(pir.StringResult)
                                End If
                            Else
                                ' Une option dans le liste est selectionnée donc on utilisate cette valeur

                                tempD = pir.Value
                            End If
                            '
                            ' valider les valeurs
                            '
                            Select Case tempD
                                ' Only 11, 16, 18, 20 and 25 jump to Accept; any other value falls
                                ' through to the error message.
                                Case 11
                                    GoTo Accept
                                Case 16
                                    GoTo Accept
                                Case 18
                                    GoTo Accept
                                Case 20
                                    GoTo Accept
                                Case 25
                                    GoTo Accept
                            End Select

                            'Valeur non valide
                            Editor.WriteMessage(vbCrLf & "*Error* valeur invalide !.")
                            ' Continue Do skips the assignment at Accept and restarts the drag
                            ' with the diameter unchanged.
                            Continue Do
Accept:
                            'Accepter la valeur 
                            m_Diamètre = tempD

                    End Select

                    ' Every keyword branch ends here and returns to the drag without touching
                    ' m_points.
                    Continue Do

                ElseIf acPrStat = PromptStatus.OK Then
                    '**********************************************************
                    '* Enregistrer la Position 
                    '**********************************************************
                    'cliquer sur la souris
                    m_points.Add(m_point)

                    ' A click stores the cursor position already held in m_point; the second
                    ' stored point finishes with success, while the first only switches the prompt
                    ' to the second corner.
                    If m_points.Count = 2 Then
                        bDone = True

                        m_Success = True
                    End If

                ElseIf acPrStat = PromptStatus.None Then

                    ' Enter with no input ends the command without success, which is possible
                    ' because Sampler accepts a null response.
                    bDone = True

                    m_Success = False
                End If

            Loop While Not bDone

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Ici on gere les exceptions de AutoCAD
            Editor.WriteMessage(vbCrLf & "*Error*")
        End Try
    End Sub

    ''' <summary>
    ''' Sampler 
    ''' </summary>
    ''' <param name="prompts"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function Sampler(ByVal prompts As JigPrompts) As SamplerStatus

        ' Options are rebuilt on every call so the message and keyword list follow how many
        ' corners have been clicked.
        Dim jigOpts As JigPromptPointOptions = New JigPromptPointOptions
        ' NullResponseAccepted lets Enter end the drag with status None, which DoIt treats as
        ' abandoning the command; 3D coordinates may be typed.
        jigOpts.UserInputControls = (UserInputControls.Accept3dCoordinates Or UserInputControls.NullResponseAccepted)

        With jigOpts
            ' Before the first corner there are no keywords and no rubber band.
            If m_points.Count = 0 Then
                .Message = vbCrLf & "Spécifiez le premier coin: "
            Else
                'll y a un ou deux points, donc une rotation est possible
                'Définissez les mots clés et prompt pour le deuxieme point 
                .Message = vbCrLf & "Spécifiez le second coin ou "
                ' Each keyword name must match a Case both here and in DoIt, where the actual
                ' handling happens.
                .Keywords.Add("Style")
                .Keywords.Add("Diamètre")
                .Keywords.Add("Lmax")
                .Keywords.Add("distanceMur")
                .Keywords.Add("eCartboucle")
                .Keywords.Add("Nbext")
                .Keywords.Add("Ebext")
                .Keywords.Add("cOuleur")
                .Keywords.Add("Pointdebase")
                ' The rubber band starts from the last clicked corner.
                .BasePoint = m_points.Item(m_points.Count - 1)
                .UseBasePoint = True
            End If
        End With

        Dim pr As PromptPointResult = prompts.AcquirePoint(jigOpts)
        Dim acPrStat As PromptStatus = pr.Status

        If acPrStat = PromptStatus.Keyword Then
            Dim strKeyword As String = pr.StringResult

            ' Recognised keywords return OK so the drag ends and DoIt receives the keyword; any
            ' other text returns NoChange.
            Select Case strKeyword
                Case "Style"
                    Return SamplerStatus.OK
                Case "Diamètre"
                    Return SamplerStatus.OK
                Case "Lmax"
                    Return SamplerStatus.OK
                Case "distanceMur"
                    Return SamplerStatus.OK
                Case "eCartboucle"
                    Return SamplerStatus.OK
                Case "Nbext"
                    Return SamplerStatus.OK
                Case "Ebext"
                    Return SamplerStatus.OK
                Case "cOuleur"
                    Return SamplerStatus.OK
                Case "Pointdebase"
                    Return SamplerStatus.OK
            End Select

            Return SamplerStatus.NoChange

        ElseIf acPrStat = PromptStatus.OK Then

            ' The cursor point is converted from world to UCS coordinates so rectangle corners can
            ' be built by combining X and Y directly.
            Dim point As Point3d = pr.Value.TransformBy(m_ucs.Inverse()) 'Convert m_ucs

            ' Returning NoChange for an unchanged point spares a redraw; a new point is stored and
            ' OK makes the jig call WorldDraw.
            If point = m_point Then
                Return SamplerStatus.NoChange
            Else
                m_point = point
                Return SamplerStatus.OK
            End If

        Else

            ' Other statuses leave the preview as it is.
            Return SamplerStatus.NoChange
        End If

    End Function

    ''' <summary>
    ''' WorldDraw 
    ''' </summary>
    ''' <param name="draw"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function WorldDraw(ByVal draw As Autodesk.AutoCAD.GraphicsInterface.WorldDraw) As Boolean
        'tracé du rectangle
        If m_points.Count = 0 Then
            ' Nothing to preview before the first corner; returning True tells the jig that
            ' drawing is complete.
            Return True
        End If

        ' Closed outline of the dragged rectangle in UCS coordinates: the first corner, the mixed
        ' corner, the cursor, the other mixed corner and the first corner again.
        Dim rect As Point3dCollection = New Point3dCollection
        rect.Add(m_points(0))
        rect.Add(New Point3d(m_point.X, m_points(0).Y, 0.0))
        rect.Add(m_point)
        rect.Add(New Point3d(m_points(0).X, m_point.Y, 0.0))
        rect.Add(m_points(0))

        ' The wall outline is shown only when a wall distance is set, in ACI colour 5 without
        ' fill.
        If m_DistanceMur > 0 Then
            'Tracer la ligne des murs
            draw.SubEntityTraits.Color = 5S
            draw.SubEntityTraits.LineWeight = LineWeight.LineWeight000
            draw.SubEntityTraits.Thickness = 0
            draw.SubEntityTraits.FillType = Autodesk.AutoCAD.GraphicsInterface.FillType.FillNever
            ' The corners are in UCS coordinates, like the layout before SetTransformPoints.
            For i As Integer = 0 To rect.Count - 1
                ' Converted in place to world coordinates for drawing; rect is not read again
                ' afterwards.
                rect(i) = rect(i).TransformBy(m_ucs)
            Next
            draw.Geometry.Polyline(rect, Vector3d.ZAxis, New IntPtr(-1))
        End If

        'Ajuster la longeur et la hauteur selon la distance au mur 
        m_Width = m_point.X - m_points(0).X
        m_Height = m_point.Y - m_points(0).Y
        'Determine l'orientation du Bsi
        m_Orientation = GetOrientation()

        'affecter la hauteur et la largeur du Bsi réduite selon la distance au mur 
        m_Width = Math.Abs(m_Width) - m_DistanceMur * 2
        ' Then the absolute size minus the inset on both sides: with a wall distance of 200 the
        ' example above becomes 2600 by 1600.
        m_Height = Math.Abs(m_Height) - m_DistanceMur * 2
        '
        'Memoriser l'etat de m_Height et m_Width sans la distance au mur
        '
        m_BsiWidth = m_Width
        m_BsiHeight = m_Height
        '
        'Point de départ de la Bsi 
        '
        m_StartPointBsi = New Point3d(0, 0, 0)
        '
        'Point du milieu de la Bsi pour effectué la rotation
        '
        m_RotateMiddlePoint = LorbeNia.CsGeometrie.MiddlePoint(m_StartPointBsi, New Point3d(m_Width, m_Height, 0))

        ' Points and the loop counter start empty each frame; the builders append to the
        ' collection they receive and their result replaces m_Vertices.
        m_Vertices.Clear()
        m_NbBoucle = 0

        'Controle les parametres avant de calculer les vertices
        If CtrlArguments() Then
            'Les valeurs transmises ont les memes proprietés (signes +,-)
            'Starter le calcule des points de Bsi avec ou sans Bse 

            '**********************************************************
            '* Select Style du Bsi Interieur et Exterieur 
            '* Fonctions Pour traitement des points de la Bsi
            '**********************************************************
            Select Case m_BsiStyle

                '**********************************************************
                '* Select Style Horizontal ou Verticale 
                '**********************************************************
                Case BsiStyle.Horizontal, BsiStyle.Verticale

                    ' For serpentine inner styles the outer style picks the border builder; it is
                    ' evaluated first as the argument, setting m_StartPointBsi and the inner size
                    ' before the inner builder runs, and the inner points are appended after the
                    ' border points so both form one polyline.
                    Select Case m_BseStyle
                        Case BseStyle.Standard_H 'Standard Horizontal

                            ' Without borders the inner loops start at the origin and fill
                            ' m_Vertices directly.
                            If m_NbBordExt = 0 Then
                                'Dessinner juste la Bsi 
                                m_Vertices = GetPointBsiStd_EG(m_Vertices)
                            Else
                                'Dessine la Bsi avec la Bse standard Horizontal 

                                m_Vertices = GetPointBsiStd_EG(GetPointsBseStandard_H)
                            End If

                        ' Vertical outer styles leave the start at the right of the free area, so
                        ' the right-to-left builder GetPointBsiStd_ED follows them.
                        Case BseStyle.Standard_V 'Standard Vertical

                            If m_NbBordExt = 0 Then
                                'Dessinner juste la Bsi 
                                m_Vertices = GetPointBsiStd_EG(m_Vertices)
                            Else
                                'Dessine la Bsi avec la Bse standard Vertical 

                                m_Vertices = GetPointBsiStd_ED(GetPointsBseStandard_V)
                            End If

                        ' The colimasson outer styles have no zero-border test here; their
                        ' builders return no points and put the start at the origin when borders
                        ' or outer loops are zero.
                        Case BseStyle.Colimasson_H 'Colimasson Horizontal
                            'Dessine la Bsi avec la Bse Colimasson Horizontal 

                            m_Vertices = GetPointBsiStd_EG(GetPointsBseColimasson_H)

                        Case BseStyle.Colimasson_V 'Colimasson Vertical
                            'Dessine la Bsi avec la Bse Colimasson Vertical

                            m_Vertices = GetPointBsiStd_ED(GetPointsBseColimasson_V)

                    End Select

                '**********************************************************
                '* Select Style de Bsi Colimason 
                '**********************************************************
                Case BsiStyle.Colimasson
                    ' Dessiner une boucle style Colimasson
                    m_Vertices = GetPointBsiColimasson()

                '**********************************************************
                '* Aucune Style 
                '**********************************************************
                Case BsiStyle.None
                    ' With no inner style nothing but the optional wall outline is drawn and
                    ' m_Vertices stays empty.
                    Return True

            End Select

            'Remettre les vertices par rapport au systeme de coordonnee courant
            m_Vertices = SetTransformPoints(m_Vertices)

            ' The path is drawn with the chosen colour, a thickness of 5 scaled units and filling
            ' always on.
            draw.SubEntityTraits.Color = m_BsColorIndex
            draw.SubEntityTraits.LineWeight = LineWeight.LineWeight000
            draw.SubEntityTraits.Thickness = 5 * m_ScaleFactor
            draw.SubEntityTraits.FillType = Autodesk.AutoCAD.GraphicsInterface.FillType.FillAlways

            draw.Geometry.Polyline(m_Vertices, Vector3d.ZAxis, New IntPtr(-1))

            '**********************************************************
            '* Selectioner l'orientaiton Nord-Est Nord-Ouets Sud-Est Sud Ouest 
            '**********************************************************
            Select Case m_Orientation
                ' X offset is 10 for eastern and -130 for western quadrants, Y offset 10 for
                ' northern and -30 for southern ones, each later multiplied by the scale factor.
                Case BsOrientation.Nord_Est
                    OffsetText_X = 10
                    OffsetText_Y = 10
                Case BsOrientation.Nord_Ouest
                    OffsetText_X = -130
                    OffsetText_Y = 10
                Case BsOrientation.Sud_Est
                    OffsetText_X = 10
                    OffsetText_Y = -30
                Case BsOrientation.Sud_Ouest
                    OffsetText_X = -130
                    OffsetText_Y = -30
            End Select

            '
            'Afficher la longeur totale du Bsi et la longeur maximum autorisé 
            'Si elle atteint la longeur Max ou non
            '
            If m_LTotale < m_Lmax Then
                ' Below the limit the label is the length with one decimal and an m suffix, placed
                ' in UCS coordinates and mapped to world coordinates along the UCS X axis.
                draw.Geometry.Text( _
                                   New Point3d(m_point.X + OffsetText_X * m_ScaleFactor, m_point.Y + OffsetText_Y * m_ScaleFactor, 0.0).TransformBy(m_ucs), _
                                   New Vector3d(0.0, 0.0, 1.0).TransformBy(m_ucs), _
                                   New Vector3d(1.0, 0.0, 0.0).TransformBy(m_ucs), _
                                   String.Format("{0:0.0 m}", m_LTotale), _
                                   True, _
                                   m_style)
            Else
                ' Once the limit is reached the label reports the limit instead of the length.
                draw.Geometry.Text( _
                                   New Point3d(m_point.X + OffsetText_X * m_ScaleFactor, m_point.Y + OffsetText_Y * m_ScaleFactor, 0.0).TransformBy(m_ucs), _
                                   New Vector3d(0.0, 0.0, 1.0).TransformBy(m_ucs), _
                                   New Vector3d(1.0, 0.0, 0.0).TransformBy(m_ucs), _
                                   "Longueur Maximale de " & m_Lmax.ToString & "m atteinte", _
                                   True, _
                                   m_style)
            End If

        Else 'Entrer les Arguments Incorrecte on clear la liste des points
            ' Failed checks leave no path, so Vertices reads empty and only the wall outline
            ' shows.
            m_Vertices.Clear()

        End If

        ' True tells the jig that no viewport-specific drawing is needed.
        Return True
    End Function

    ''' <summary>
    ''' On calcule les points pour creeé une Bsi Standard l'axe de Y en negatif
    ''' </summary>
    ''' <param name="Vertices">Les points à calculer avant de les ajouter à la liste</param>
    ''' <returns>La liste de nouveau points pour tracer la Bsi</returns>
    ''' <remarks></remarks>
    Private Function GetPointBsiStandard(ByVal Vertices As Point3dCollection) As Point3dCollection

        ' Serpentine builder like GetPointBsiStd_ED but without the Lmax stop: horizontal passes
        ' climb from Y 0 and vertical passes run right to left from the right edge; every point is
        ' raised by m_StartPointBsi.Y and appended to the given collection, which is returned.
        Dim curPoint As Point3d

        'configuration de l'axe
        Dim twistX As Double = 0
        Dim twistY As Double = 0

        ' The first position is set one spacing before the first pass, so the first increment
        ' inside the loop lands on the first row or column.
        Select Case m_BsiStyle
            Case BsiStyle.Horizontal
                twistY = twistY - m_EcartZoneInt
            Case BsiStyle.Verticale
                twistX = twistX + m_EcartZoneInt + m_BsiWidth
        End Select

        Select Case m_BsiStyle
            Case BsiStyle.Horizontal
                ' Dessiner une boucle         Horizontale
                Do
                    ' Each loop iteration draws up to two passes, out along +X at one row and back
                    ' along -X at the next; a row is drawn only while strictly below m_BsiHeight.
                    twistY = twistY + m_EcartZoneInt
                    If twistY < m_BsiHeight Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistX = twistX + m_BsiWidth

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)
                    End If

                    twistY = twistY + m_EcartZoneInt
                    If twistY < m_BsiHeight Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistX = twistX - m_BsiWidth

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        ' The counter rises once per completed out-and-back pair.
                        m_NbBoucle += 1
                    End If

                Loop Until twistY > m_BsiHeight

            Case BsiStyle.Verticale
                ' Dessiner une boucle         Verticale
                Do
                    ' Columns step leftward by the spacing while X stays positive, alternating
                    ' upward and downward passes of height m_BsiHeight.
                    twistX = twistX - m_EcartZoneInt
                    If twistX > 0 Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistY = twistY + m_BsiHeight

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                    End If

                    twistX = twistX - m_EcartZoneInt
                    If twistX > 0 Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistY = twistY - m_BsiHeight

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        m_NbBoucle += 1
                    End If

                Loop Until twistX < 0

        End Select

        Return Vertices
    End Function


    ''' <summary>
    ''' On calcule les points pour creeé une Bsi Standard Verticale
    ''' </summary>
    ''' <param name="Vertices">Les points à calculer avant de les ajouter à la liste</param>
    ''' <returns>La liste de nouveau points pour tracer la Bsi</returns>
    ''' <remarks></remarks>
    Private Function GetPointBsiStd_EG(ByVal Vertices As Point3dCollection) As Point3dCollection

        ' Left-to-right serpentine from m_StartPointBsi: the horizontal style climbs in rows one
        ' spacing apart, the vertical style moves right in columns; points are appended to the
        ' given collection, which is returned.
        Dim curPoint As Point3d

        'configuration de l'axe
        Dim twistX As Double = m_StartPointBsi.X
        Dim twistY As Double = m_StartPointBsi.Y

        ' Backing off one spacing makes the first loop increment put the first pass exactly on the
        ' start point.
        Select Case m_BsiStyle
            Case BsiStyle.Horizontal
                twistY = twistY - m_EcartZoneInt
            Case BsiStyle.Verticale
                twistX = twistX - m_EcartZoneInt
        End Select

        Select Case m_BsiStyle
            Case BsiStyle.Horizontal
                '
                ' Dessiner une boucle    Horizontale
                '
                Do
                    ' Trace with start (0,0), spacing 250, width 2000 and height 1000: rows at Y
                    ' 0, 250, 500 and 750 give
                    ' (0,0),(2000,0),(2000,250),(0,250),(0,500),(2000,500),(2000,750),(0,750), two
                    ' loops are counted, and Y 1250 ends the loop.
                    twistY = twistY + m_EcartZoneInt
                    If twistY < m_BsiHeight Then

                        curPoint = New Point3d(twistX, twistY, 0)
                        Vertices.Add(curPoint)

                        ' twistX alternates between the start X and start X plus m_BsiWidth, so
                        ' each row runs opposite to the previous one.
                        twistX = twistX + m_BsiWidth

                        curPoint = New Point3d(twistX, twistY, 0)
                        Vertices.Add(curPoint)

                    End If

                    twistY = twistY + m_EcartZoneInt
                    If twistY < m_BsiHeight Then

                        curPoint = New Point3d(twistX, twistY, 0)
                        Vertices.Add(curPoint)

                        twistX = twistX - m_BsiWidth

                        curPoint = New Point3d(twistX, twistY, 0)
                        Vertices.Add(curPoint)

                        ' Generation also stops once the accumulated length of the given
                        ' collection, border points included, exceeds Lmax; this is checked after
                        ' each pair of passes.
                        m_NbBoucle += 1

                    End If
                Loop Until twistY > m_BsiHeight Or GetLTotale(Vertices) > Lmax

            Case BsiStyle.Verticale
                '
                ' Dessiner une boucle    Verticale
                '
                Do
                    ' Vertical passes use absolute Y values, from m_StartPointBsi.Y up to
                    ' m_BsiHeight and back, so here m_BsiHeight acts as the top coordinate rather
                    ' than a height above the start.
                    twistX = twistX + m_EcartZoneInt
                    If twistX < m_BsiWidth Then

                        curPoint = New Point3d(twistX, m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        curPoint = New Point3d(twistX, m_BsiHeight, 0)
                        Vertices.Add(curPoint)

                    End If

                    twistX = twistX + m_EcartZoneInt
                    If twistX < m_BsiWidth Then

                        curPoint = New Point3d(twistX, m_BsiHeight, 0)
                        Vertices.Add(curPoint)

                        curPoint = New Point3d(twistX, m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        m_NbBoucle += 1
                    End If
                Loop Until twistX > m_BsiWidth Or GetLTotale(Vertices) > Lmax

        End Select
        '
        ' la fin des points
        '
        Return Vertices

    End Function


    ''' <summary>
    ''' On calcule les points pour creeé une Bsi Standard Verticale
    ''' </summary>
    ''' <param name="Vertices">Les points à calculer avant de les ajouter à la liste</param>
    ''' <returns>La liste de nouveau points pour tracer la Bsi</returns>
    ''' <remarks></remarks>
    Private Function GetPointBsiStd_ED(ByVal Vertices As Point3dCollection) As Point3dCollection

        ' Right-to-left counterpart used after vertical outer styles: the horizontal branch starts
        ' at X 0 and raises every point by m_StartPointBsi.Y, and the vertical branch starts one
        ' spacing right of m_BsiWidth and steps left.
        Dim curPoint As Point3d

        'configuration de l'axe
        Dim twistX As Double = 0
        Dim twistY As Double = 0

        Select Case m_BsiStyle
            Case BsiStyle.Horizontal
                twistY = twistY - m_EcartZoneInt
            Case BsiStyle.Verticale
                ' Starting at m_BsiWidth plus one spacing puts the first column at m_BsiWidth,
                ' which the vertical border builders make equal to the start X; with width 1450
                ' and spacing 250 the columns fall at 1450, 1200, 950, 700, 450 and 200.
                twistX = twistX + m_EcartZoneInt + m_BsiWidth
        End Select

        Select Case m_BsiStyle
            Case BsiStyle.Horizontal
                ' Dessiner une boucle         Horizontale
                Do
                    twistY = twistY + m_EcartZoneInt
                    If twistY < m_BsiHeight Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistX = twistX + m_BsiWidth

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                    End If

                    twistY = twistY + m_EcartZoneInt
                    If twistY < m_BsiHeight Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistX = twistX - m_BsiWidth

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        m_NbBoucle += 1
                    End If

                Loop Until twistY > m_BsiHeight Or GetLTotale(Vertices) > Lmax

            Case BsiStyle.Verticale
                ' Dessiner une boucle         Verticale
                Do
                    twistX = twistX - m_EcartZoneInt
                    ' Only columns strictly right of X 0 are drawn; the loop ends once X goes
                    ' negative or the length exceeds Lmax.
                    If twistX > 0 Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistY = twistY + m_BsiHeight

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                    End If

                    twistX = twistX - m_EcartZoneInt
                    If twistX > 0 Then

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        twistY = twistY - m_BsiHeight

                        curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                        Vertices.Add(curPoint)

                        m_NbBoucle += 1
                    End If

                Loop Until twistX < 0 Or GetLTotale(Vertices) > Lmax

        End Select
        '
        ' la fin des points
        '
        Return Vertices

    End Function

    ''' <summary>
    ''' On calcule les points pour creeé une Bsi Colimasson
    ''' </summary>
    ''' <returns>La liste de nouveau points pour tracer la Bsi</returns>
    ''' <remarks></remarks>
    Private Function GetPointBsiColimasson() As Point3dCollection
        ' Local origin of the spiral; the outer rectangle spans m_Width by m_Height, the inset
        ' size computed in WorldDraw.
        Dim X As Double = 0
        Dim Y As Double = 0

        ' Both halves are rebuilt from scratch each frame.
        m_eVertices.Clear()
        m_iVertices.Clear()

        Dim varWidth As Double = m_Width
        Dim varHeight As Double = m_Height

        ' Rings of the outer half are two spacings apart, so the inner half runs midway between
        ' them, one spacing from each.
        Dim j As Double = m_EcartZoneInt * 2

        '
        'point de depart  possible
        '
        Dim point1 As Point3d = New Point3d(X, Y, 0)
        Dim point2 As Point3d = New Point3d(varWidth, Y, 0)
        Dim point3 As Point3d = New Point3d(varWidth, varHeight, 0)
        Dim point4 As Point3d = New Point3d(X, varHeight, 0)


        'Vecteurs du rectangle 
        Dim V1 As Vector3d = point1.GetVectorTo(point2)
        ' Side vectors of the rectangle; a new corner is kept only if the step to it points the
        ' same way as the matching side, which stops the spiral where it would fold back past the
        ' centre.
        Dim V2 As Vector3d = point2.GetVectorTo(point3)
        Dim V3 As Vector3d = point3.GetVectorTo(point4)
        Dim V4 As Vector3d = point4.GetVectorTo(point1)

        Dim OutBoundsRect As Boolean
        Dim isSameDirection As Boolean

        Dim Direction As String = String.Empty

        '
        ' memoriser les points externe du Bsi
        '
        m_eVertices.Add(point1)
        ' The full rectangle is the first ring: (0,0),(W,0),(W,H),(0,H).
        m_eVertices.Add(point2)
        m_eVertices.Add(point3)
        m_eVertices.Add(point4)
        '
        ' Sauter la première boucle (exterieur) 
        '
        point1 = New Point3d(X - j, Y, 0)
        ' point1 starts one ring outside so the first increment lands on (0, 2 spacings) on the
        ' left side; lastEpoint is the previous corner for the first distance check.
        Dim lastEpoint As Point3d = point4
        Dim lastiPoint As Point3d
        '
        ' Traiter les points intérieurs du Bsi 
        ' point par point 
        '
        Do

            ' recuperer le prochain point
            If OutBoundsRect = False Then

                ' Each corner moves diagonally inward by j per round; point1 rises along the left
                ' side.
                point1 = New Point3d(point1.X + j, point1.Y + j, 0)

                '"m_EcartZoneInt" Est autre chose que j 
                If m_eVertices.Count = 4 Then
                    ' The inner-half point sits one spacing below the new corner; on the first
                    ' round it stays on the left edge at X 0, afterwards it is also one spacing to
                    ' the left.
                    m_iVertices.Add(New Point3d(point1.X, point1.Y - m_EcartZoneInt, 0))
                Else
                    m_iVertices.Add(New Point3d(point1.X - m_EcartZoneInt, point1.Y - m_EcartZoneInt, 0))
                End If

                'Distance du point précédant au posant 
                'et si il est dans la meme direction du rectangle 
                Dim dist As Double = lastEpoint.DistanceTo(point1)
                ' The step from the previous top-left corner must point downward like V4 and be at
                ' least one spacing long.
                isSameDirection = V4.IsCodirectionalTo(lastEpoint.GetVectorTo(point1))

                'Verifier la longeur memoriser si elle est supperieur a "EcarzoneInt" 
                'et isSameDirection 
                If dist < m_EcartZoneInt Or isSameDirection = False Then
                    ' Once any check fails no further corner or round is processed, although the
                    ' inner point for that corner was already added and is used to close the
                    ' spiral.
                    OutBoundsRect = True
                Else
                    m_eVertices.Add(point1)
                    Direction = "NS"
                End If
            End If

            ' recuperer le prochain point
            If OutBoundsRect = False Then

                ' point2 moves left and up to give the next bottom side, checked against V1.
                point2 = New Point3d(point2.X - j, point2.Y + j, 0)
                m_iVertices.Add(New Point3d(point2.X + m_EcartZoneInt, point2.Y - m_EcartZoneInt, 0))

                'Vector du point précédant au posant 
                'et si il est dans la meme direction du rectangle 
                isSameDirection = V1.IsCodirectionalTo(point1.GetVectorTo(point2))

                'Verifier la longeur memoriser si elle est supperieur a "EcarzoneInt" 
                'et isSameDirection 
                If point1.DistanceTo(point2) < m_EcartZoneInt Or isSameDirection = False Then
                    OutBoundsRect = True
                Else
                    m_eVertices.Add(point2)
                    Direction = "OE"
                End If

            End If

            ' recuperer le prochain point
            If OutBoundsRect = False Then
                ' point3 moves left and down for the right side, checked against V2.
                point3 = New Point3d(point3.X - j, point3.Y - j, 0)
                m_iVertices.Add(New Point3d(point3.X + m_EcartZoneInt, point3.Y + m_EcartZoneInt, 0))

                isSameDirection = V2.IsCodirectionalTo(point2.GetVectorTo(point3))

                If point2.DistanceTo(point3) < m_EcartZoneInt Or isSameDirection = False Then
                    OutBoundsRect = True
                Else
                    m_eVertices.Add(point3)
                    Direction = "SN"
                End If
            End If

            ' recuperer le prochain point
            If OutBoundsRect = False Then
                ' point4 moves right and down for the top side, checked against V3; Direction
                ' records the side last accepted.
                point4 = New Point3d(point4.X + j, point4.Y - j, 0)
                m_iVertices.Add(New Point3d(point4.X - m_EcartZoneInt, point4.Y + m_EcartZoneInt, 0))

                isSameDirection = V3.IsCodirectionalTo(point3.GetVectorTo(point4))

                If point3.DistanceTo(point4) < m_EcartZoneInt Or isSameDirection = False Then
                    OutBoundsRect = True
                Else
                    m_eVertices.Add(point4)
                    Direction = "EO"
                End If
            End If

            ' The new top-left corner is the reference for the next round's first check; rounds
            ' also stop once both halves together exceed Lmax.
            lastEpoint = point4

        Loop Until OutBoundsRect Or GetLTotale(m_eVertices) + GetLTotale(m_iVertices) > Lmax

        '
        ' Recuperer la derniere et la prochaine boucle 
        ' choisir le point selon la derniere direction enregistrer  
        '
        lastEpoint = m_eVertices.Item(m_eVertices.Count - 1)
        ' Example with spacing 250, width 2000 and height 1500: outer corners
        ' (0,0),(2000,0),(2000,1500),(0,1500),(0,500),(1500,500),(1500,1000),(500,1000); the
        ' second round's point1 coincides with (500,1000) and fails, and its inner point (250,750)
        ' is the last inner point.
        lastiPoint = m_iVertices.Item(m_iVertices.Count - 1)

        ' A link point joins the two halves on the side last drawn; in the example Direction is
        ' EO, giving (500,750), after which the reversed inner half
        ' (250,750),(250,1250),(1750,1250),(1750,250),(0,250) leads back out to the left edge; an
        ' empty Direction adds no link.
        Select Case Direction

            ' After a vertical side the link keeps the last outer Y and takes the inner X.
            Case "NS", "SN" ' de haut  vers le mur
                ' O--->-  
                ' --- |
                ' --- v
                Dim p As New Point3d(lastiPoint.X, lastEpoint.Y, 0)
                m_eVertices.Add(p)

            ' After a horizontal side the link keeps the last outer X and takes the inner Y.
            Case "OE", "EO" ' de l'interieur vers l'exterieur gauche  vers la droite 
                ' |---- O
                ' v-----|
                Dim p As New Point3d(lastEpoint.X, lastiPoint.Y, 0)
                m_eVertices.Add(p)

        End Select

        '
        ' retourner le resultat 
        '
        Return AddPoints(m_eVertices, InversePoints(m_iVertices))


    End Function


    ''' <summary>
    ''' Traitement pour dessiner une Bse de Style Standard Orientation Horizontal 
    ''' </summary>
    ''' <remarks></remarks>
    Private Function GetPointsBseStandard_H() As Point3dCollection

        'Compteur des boucles exterieurs
        Dim i As Integer

        'Les points de la Bse autour de la Bsi 
        Dim t_vertices As New Point3dCollection

        'Memoriser les points 
        Dim curPoint As Point3d

        'Point Depart de la Bse
        Dim twistX As Double = 0
        ' Outer loops under the inner area: serpentine rows one outer spacing apart for one
        ' border, or L-shaped loops along the bottom and right edges for two borders; returns
        ' their points in a new collection and moves m_StartPointBsi, and for two borders also
        ' narrows m_BsiWidth.
        Dim twistY As Double = 0

        ' Nothing is drawn when either count is zero, and the inner loops then start at the
        ' origin.
        If m_NbBordExt > 0 And m_NbBoucleExt > 0 Then

            If m_NbBordExt = 0 Then Return t_vertices

            '
            'controle la valeur de m_NbBordExt
            '
            Select Case m_NbBordExt

                '**********************************************************
                '* Un Bord Exterieurs 
                '**********************************************************
                Case 1
                    '
                    'Avoir un ecart entre la Bsi et Bse
                    '
                    twistY = twistY - m_EcartZoneExt
                    '
                    'Recuperer les valeurs des boucles Exterieurs 
                    '
                    Do
                        ' With outer spacing 100 and two outer loops, rows fall at Y 0, 100, 200
                        ' and 300, each iteration drawing one out-and-back pair and returning
                        ' twistX to 0; the loop ends after m_NbBoucleExt iterations or at the top
                        ' of the area, and the inner rows then start one inner spacing above the
                        ' last outer row.
                        twistY = twistY + m_EcartZoneExt

                        If twistY < m_BsiHeight Then

                            curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                            t_vertices.Add(curPoint)

                            twistX = twistX + m_BsiWidth

                            curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                            t_vertices.Add(curPoint)
                        End If

                        twistY = twistY + m_EcartZoneExt

                        If twistY < m_BsiHeight Then

                            curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                            t_vertices.Add(curPoint)

                            twistX = twistX - m_BsiWidth

                            curPoint = New Point3d(twistX, twistY + m_StartPointBsi.Y, 0)
                            t_vertices.Add(curPoint)

                            m_NbBoucle += 1
                        End If

                        'Incremente Nombre des boucles exterieurs
                        i += 1
                        '
                        'Comparer si les valeur des boucles exterieurs sur horizontale 
                        'Ou List des points est superieurs ou egaux a la Longeur Max  si ">"
                        '
                    Loop Until twistY > m_BsiHeight Or i = m_NbBoucleExt Or GetLTotale(Vertices) > Lmax

                    '
                    'Enregistrer le Point de depart de la Bsi (2emer Boucle)
                    '
                    m_StartPointBsi = New Point3d(twistX, twistY + m_EcartZoneInt, 0)


                    '**********************************************************
                    '* Deux Bord Exterieurs 
                    '**********************************************************
                Case 2
                    'avoir une egalité entre la Bsi et Bse
                    If m_NbBordExt = 0 Then Return t_vertices

                    ' Two borders: each iteration runs along the bottom at twistY, up the right
                    ' side to m_BsiHeight, one outer spacing left, back down to twistY plus one
                    ' spacing and left to X 0, then moves both one more spacing inward.
                    twistX = m_BsiWidth
                    twistY = 0

                    ' With width 2000, height 1500, outer spacing 100 and two loops:
                    ' (0,0),(2000,0),(2000,1500),(1900,1500),(1900,100),(0,100), then
                    ' (0,200),(1800,200),(1800,1500),(1700,1500),(1700,300),(0,300), leaving
                    ' twistX 1600 and twistY 400.
                    Do
                        'Alignement du bsi avec la bse 
                        curPoint = New Point3d(0, twistY, 0)
                        t_vertices.Add(curPoint)

                        curPoint = New Point3d(twistX, twistY, 0)
                        t_vertices.Add(curPoint)

                        'Dessin mure du bas
                        curPoint = New Point3d(twistX, m_BsiHeight, 0)
                        t_vertices.Add(curPoint)
                        twistX = twistX - m_EcartZoneExt
                        curPoint = New Point3d(twistX, m_BsiHeight, 0)
                        t_vertices.Add(curPoint)

                        'Dessin mure droite
                        twistY = twistY + m_EcartZoneExt
                        curPoint = New Point3d(twistX, twistY, 0)
                        t_vertices.Add(curPoint)
                        'Alignement du bsi avec la bse 
                        curPoint = New Point3d(0, twistY, 0)
                        t_vertices.Add(curPoint)

                        twistX = twistX - m_EcartZoneExt
                        twistY = twistY + m_EcartZoneExt

                        'Incremente nombre des bords exterieurs
                        i += 1

                    Loop Until i = m_NbBoucleExt Or twistX < 0 Or twistY > m_BsiHeight Or GetLTotale(Vertices) > Lmax

                    ' With inner spacing 250 the example gives a start of (0,550) and an inner
                    ' width of 1450, so the inner loops keep exactly one inner spacing from the
                    ' last outer row at 300 and the last outer column at 1700.
                    m_StartPointBsi = New Point3d(0, twistY + m_EcartZoneInt - m_EcartZoneExt, 0)
                    m_BsiWidth = twistX + m_EcartZoneExt - m_EcartZoneInt


            End Select


        Else
            m_StartPointBsi = New Point3d(twistX, twistY, 0)
        End If

        Return t_vertices

    End Function

    ''' <summary>
    ''' Traitement pour dessiner une Bse de Style Standard Orientation Verticale 
    ''' </summary>
    ''' <remarks></remarks>
    Private Function GetPointsBseStandard_V() As Point3dCollection

        'Les points de la Bse autour de la Bsi 
        Dim t_vertices As New Point3dCollection

        'Point Depart de la Bse
        Dim twistX As Double = 0
        ' Outer loops on the right of the area: a base line along the bottom, then vertical
        ' columns stepping left by the outer spacing for one border, or columns joined by runs
        ' across the top for two borders; the inner size and start are then set to the free area
        ' left of them according to the inner style.
        Dim twistY As Double = 0

        If m_NbBordExt > 0 And m_NbBoucleExt > 0 Then

            '
            'controle la valeur de m_NbBordExt
            '
            Select Case m_NbBordExt

                '**********************************************************
                '* Un Bord Exterieurs 
                '**********************************************************
                Case 1
                    Dim twistYrect As Double = 0
                    ' Columns span from one inner spacing above the bottom up to the full height
                    ' m_Height.
                    Dim twistHrect As Double = m_Height - m_EcartZoneInt

                    t_vertices.Add(New Point3d(twistX, twistY, 0))

                    twistX = twistX + m_Width
                    t_vertices.Add(New Point3d(twistX, twistY, 0))
                    ' Starting one outer spacing past the right edge makes the first column land
                    ' on it.
                    twistX = twistX + m_EcartZoneExt
                    twistY = twistY + m_EcartZoneInt
                    '
                    'Avoir un ecart entre la Bsi et Bse
                    '
                    'Dessin de l'axe Vertical et Horizontal de la Bse
                    '
                    For i As Integer = 0 To m_NbBoucleExt - 1

                        ' With width 2000, height 1500, outer spacing 100, inner spacing 250 and
                        ' two loops, columns fall at 2000, 1900, 1800 and 1700 between Y 250 and
                        ' 1500, leaving twistX at 1700.
                        twistX = twistX - m_EcartZoneExt
                        t_vertices.Add(New Point3d(twistX, twistY, 0))
                        t_vertices.Add(New Point3d(twistX, twistY + twistHrect, 0))
                        twistX = twistX - m_EcartZoneExt
                        t_vertices.Add(New Point3d(twistX, twistY + twistHrect, 0))
                        t_vertices.Add(New Point3d(twistX, twistY, 0))

                    Next

                    'Recuperer les valeurs des boucles Exterieurs 
                    Select Case m_BsiStyle
                        ' For vertical inner loops the example gives a free width of 1700 minus
                        ' 250, that is 1450, a height of 1250, and the point (1450,250) where the
                        ' first inner column of GetPointBsiStd_ED begins.
                        Case BsiStyle.Verticale
                            m_BsiWidth = twistX - m_EcartZoneInt
                            m_BsiHeight = twistHrect
                            t_vertices.Add(New Point3d(twistX - m_EcartZoneInt, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(twistX - m_EcartZoneInt, m_EcartZoneInt, 0)

                        ' For horizontal inner loops a connecting point at (0, one inner spacing)
                        ' leads left along the bottom, the rows start at (0, two inner spacings),
                        ' and the height is m_Height minus two inner spacings.
                        Case BsiStyle.Horizontal
                            m_BsiWidth = twistX - m_EcartZoneInt
                            m_BsiHeight = twistHrect - m_EcartZoneInt
                            t_vertices.Add(New Point3d(0, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(0, m_EcartZoneInt * 2, 0)

                    End Select

                    '**********************************************************
                    '* Deux Bord Exterieurs 
                    '**********************************************************
                Case 2

                    ' Two borders: each column pair is joined across the top to X 0, and every
                    ' column lowers the top run by one outer spacing, nesting the runs along the
                    ' top edge.
                    Dim twistYrect As Double = 0
                    Dim twistHrect As Double = m_Height - m_EcartZoneInt

                    t_vertices.Add(New Point3d(twistX, twistY, 0))

                    twistX = twistX + m_Width
                    t_vertices.Add(New Point3d(twistX, twistY, 0))
                    twistX = twistX + m_EcartZoneExt
                    twistY = twistY + m_EcartZoneExt + m_EcartZoneInt
                    '
                    'Avoir un ecart entre la Bsi et Bse
                    '
                    'Dessin de l'axe Vertical et Horizontal de la Bse
                    '
                    For i As Integer = 0 To m_NbBoucleExt - 1

                        ' Same example with two borders:
                        ' (2000,250),(2000,1500),(0,1500),(0,1400),(1900,1400),(1900,250), then
                        ' (1800,250),(1800,1300),(0,1300),(0,1200),(1700,1200),(1700,250), ending
                        ' with twistX 1700 and twistY -50.
                        twistX = twistX - m_EcartZoneExt
                        twistY = twistY - m_EcartZoneExt
                        t_vertices.Add(New Point3d(twistX, m_EcartZoneInt, 0))
                        t_vertices.Add(New Point3d(twistX, twistY + twistHrect, 0))
                        ' twistYrect is zero here and serves as the X of the left end of each top
                        ' run.
                        t_vertices.Add(New Point3d(twistYrect, twistY + twistHrect, 0))
                        twistX = twistX - m_EcartZoneExt
                        twistY = twistY - m_EcartZoneExt
                        t_vertices.Add(New Point3d(twistYrect, twistY + twistHrect, 0))
                        t_vertices.Add(New Point3d(twistX, twistY + twistHrect, 0))
                        t_vertices.Add(New Point3d(twistX, m_EcartZoneInt, 0))

                    Next

                    'Recuperer les valeurs des boucles Exterieurs 
                    Select Case m_BsiStyle
                        ' The example gives a vertical inner area 1450 wide and 700 high from
                        ' (1450,250), so the inner columns stop one inner spacing below the lowest
                        ' top run at 1200.
                        Case BsiStyle.Verticale
                            m_BsiWidth = twistX - m_EcartZoneInt
                            m_BsiHeight = twistY + twistHrect - 2 * m_EcartZoneInt
                            t_vertices.Add(New Point3d(twistX - m_EcartZoneInt, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(twistX - m_EcartZoneInt, m_EcartZoneInt, 0)

                        ' Horizontal inner rows start at (0, two inner spacings), with the height
                        ' reduced by one inner spacing more than in the vertical case.
                        Case BsiStyle.Horizontal
                            m_BsiWidth = twistX - m_EcartZoneInt
                            m_BsiHeight = twistY + twistHrect - 3 * m_EcartZoneInt
                            t_vertices.Add(New Point3d(0, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(0, m_EcartZoneInt * 2, 0)

                    End Select

            End Select


        Else
            m_StartPointBsi = New Point3d(twistX, twistY, 0)
        End If

        Return t_vertices

    End Function


    ''' <summary>
    ''' Traitement pour dessiner une Bse de Style Colimasson Orientation Horizontal 
    ''' </summary>
    ''' <remarks></remarks>
    Private Function GetPointsBseColimasson_H() As Point3dCollection

        'Les points de la Bse autour de la Bsi 
        Dim t_vertices As New Point3dCollection


        ' Fixed border shapes instead of counted loops: the outer loop count only has to be
        ' positive, and its value does not change the shape.
        If m_NbBordExt > 0 And m_NbBoucleExt > 0 Then

            '
            'controle la valeur de m_NbBordExt
            '
            Select Case m_NbBordExt

                '**********************************************************
                '* Un Bord Exterieurs 
                '**********************************************************
                Case 1
                    ' One border: the bottom edge, then a band three outer spacings high coiled
                    ' once (up the right to 3e, left to X e, down to 2e, right to W - e, down to
                    ' e, left to X 0, up to 3e); the inner rows start one inner spacing above it,
                    ' and the inner width and height stay as WorldDraw set them.
                    t_vertices.Add(New Point3d(0, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, 3 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_EcartZoneExt, 3 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_EcartZoneExt, 2 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - m_EcartZoneExt, 2 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - m_EcartZoneExt, m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(0, m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(0, 3 * m_EcartZoneExt, 0))
                    'Start point of bsi
                    m_StartPointBsi = New Point3d(0, 3 * m_EcartZoneExt + m_EcartZoneInt, 0)

                    '**********************************************************
                    '* Deux Bord Exterieurs 
                    '**********************************************************
                Case 2
                    ' Two borders: the path also climbs the right side to m_Height and comes back
                    ' down a column three outer spacings in, so the inner width loses three outer
                    ' spacings and one inner spacing; with width 2000, outer 100 and inner 250 it
                    ' becomes 1450.
                    t_vertices.Add(New Point3d(0, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, m_Height, 0))
                    t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt, m_Height, 0))
                    t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt, 3 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_EcartZoneExt, 3 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_EcartZoneExt, 2 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 2 * m_EcartZoneExt, 2 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 2 * m_EcartZoneExt, m_Height - m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - m_EcartZoneExt, m_Height - m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - m_EcartZoneExt, m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(0, m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(0, 3 * m_EcartZoneExt, 0))

                    'Start point of bsi
                    m_StartPointBsi = New Point3d(0, 3 * m_EcartZoneExt + m_EcartZoneInt, 0)
                    'Girth of Bsi
                    m_BsiWidth = m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt

            End Select

        Else
            m_StartPointBsi = New Point3d(0, 0, 0)
        End If

        Return t_vertices

    End Function

    ''' <summary>
    ''' Traitement pour dessiner une Bse de Style Colimasson Orientation Verticale 
    ''' </summary>
    ''' <remarks></remarks>
    Private Function GetPointsBseColimasson_V() As Point3dCollection

        'Les points de la Bse autour de la Bsi 
        Dim t_vertices As New Point3dCollection

        ' Vertical counterpart with fixed border shapes along the right side, and for two borders
        ' also along the top; the inner size, start point and a connecting point are then set per
        ' inner style, as in GetPointsBseStandard_V.
        If m_NbBordExt > 0 And m_NbBoucleExt > 0 Then

            '
            'controle la valeur de m_NbBordExt
            '
            Select Case m_NbBordExt

                '**********************************************************
                '* Un Bord Exterieurs 
                '**********************************************************
                Case 1

                    ' One border: bottom edge, up the right side, then a band three outer spacings
                    ' wide coiled down and up, ending at (width minus one outer spacing, one inner
                    ' spacing).
                    t_vertices.Add(New Point3d(0, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, m_Height, 0))
                    t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt, m_Height, 0))
                    t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt, m_EcartZoneInt + m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 2 * m_EcartZoneExt, m_EcartZoneInt + m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 2 * m_EcartZoneExt, m_Height - m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 1 * m_EcartZoneExt, m_Height - m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 1 * m_EcartZoneExt, m_EcartZoneInt, 0))

                    ' Vertical inner columns start one inner spacing left of the band at (width -
                    ' 3 outer - inner, inner spacing); horizontal inner rows start at (0, two
                    ' inner spacings).
                    Select Case m_BsiStyle
                        Case BsiStyle.Verticale
                            m_BsiWidth = m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt
                            m_BsiHeight = m_Height - m_EcartZoneInt
                            t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt, m_EcartZoneInt, 0)
                        Case BsiStyle.Horizontal
                            m_BsiWidth = m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt
                            m_BsiHeight = m_Height - 2 * m_EcartZoneInt
                            t_vertices.Add(New Point3d(0, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(0, m_EcartZoneInt * 2, 0)
                    End Select


                    '**********************************************************
                    '* Deux Bord Exterieurs 
                    '**********************************************************
                Case 2

                    ' Two borders add a band three outer spacings deep along the top, so both
                    ' inner heights lose three outer spacings and one further inner spacing
                    ' compared with one border.
                    t_vertices.Add(New Point3d(0, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, 0, 0))
                    t_vertices.Add(New Point3d(m_Width, m_Height, 0))
                    t_vertices.Add(New Point3d(0, m_Height, 0))
                    t_vertices.Add(New Point3d(0, m_Height - 3 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt, m_Height - 3 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt, m_EcartZoneInt + m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 2 * m_EcartZoneExt, m_EcartZoneInt + m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 2 * m_EcartZoneExt, m_Height - 2 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_EcartZoneExt, m_Height - 2 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_EcartZoneExt, m_Height - 1 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 1 * m_EcartZoneExt, m_Height - 1 * m_EcartZoneExt, 0))
                    t_vertices.Add(New Point3d(m_Width - 1 * m_EcartZoneExt, m_EcartZoneInt, 0))

                    Select Case m_BsiStyle
                        Case BsiStyle.Verticale
                            m_BsiWidth = m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt
                            m_BsiHeight = m_Height - 2 * m_EcartZoneInt - 3 * m_EcartZoneExt
                            t_vertices.Add(New Point3d(m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt, m_EcartZoneInt, 0)
                        Case BsiStyle.Horizontal
                            m_BsiWidth = m_Width - 3 * m_EcartZoneExt - m_EcartZoneInt
                            m_BsiHeight = m_Height - 3 * m_EcartZoneInt - 3 * m_EcartZoneExt
                            t_vertices.Add(New Point3d(0, m_EcartZoneInt, 0))
                            m_StartPointBsi = New Point3d(0, m_EcartZoneInt * 2, 0)
                    End Select

            End Select
        Else
            m_StartPointBsi = New Point3d(0, 0, 0)
        End If

        Return t_vertices

    End Function

    ''' <summary>
    ''' Controle les Arguments
    ''' </summary>
    ''' <returns>True si il est valide sinon False</returns>
    ''' <remarks></remarks>
    Private Function CtrlArguments() As Boolean
        'Mettre CTRLargs a True si la procedure marche sans erreurs
        Dim ctrlArgs As Boolean = True
        ' Checks the inset size of the current frame: both sides must reach MinWidth and MinHeight
        ' and the inner spacing must lie within its limits.
        Select Case m_BsiStyle
            Case BsiStyle.Verticale, BsiStyle.Horizontal
                ' The width must also hold two spacings for a serpentine; with a factor of 10, a
                ' width of 2600 and spacing 250 passes as long as the height is at least 1000.
                ctrlArgs = m_Height >= MinHeight And m_Width >= MinWidth _
                And (m_EcartZoneInt >= MinEcartZoneInt And m_EcartZoneInt <= MaxEcartZoneInt) And (m_EcartZoneInt * 2) <= m_Width

            ' A spiral needs room for four spacings across.
            Case BsiStyle.Colimasson
                ctrlArgs = m_Height >= MinHeight And m_Width >= MinWidth _
                And (m_EcartZoneInt >= MinEcartZoneInt And m_EcartZoneInt <= MaxEcartZoneInt) And (m_EcartZoneInt * 4) <= m_Width
        End Select

        ' Any other style, such as None, keeps the initial True.
        CtrlArguments = ctrlArgs
    End Function

    ''' <summary>
    ''' Récuperer L'Orientation de la Bsi
    ''' </summary>
    ''' <remarks></remarks>
    Private Function GetOrientation() As BsOrientation
        ' Reads the signed extents, so it must run before WorldDraw replaces them with absolute
        ' values; a zero-size drag counts as Nord_Est.
        If m_Width = 0 And m_Height = 0 Then
            Return BsOrientation.Nord_Est
        End If
        ' Positive width means the cursor is right of the first corner and positive height means
        ' above it, in UCS directions.
        If m_Width > 0 And m_Height > 0 Then
            Return BsOrientation.Nord_Est
        End If
        If m_Width < 0 And m_Height > 0 Then
            Return BsOrientation.Nord_Ouest
        End If
        If m_Width < 0 And m_Height < 0 Then
            Return BsOrientation.Sud_Ouest
        End If
        ' When exactly one extent is zero no branch matches and the function returns the enum's
        ' default value.
        If m_Width > 0 And m_Height < 0 Then
            Return BsOrientation.Sud_Est
        End If
    End Function

    Private Sub SetBsiSize()

    End Sub

    ''' <summary>
    ''' Récupere la longeur de la Bsi 
    ''' </summary>
    ''' <param name="Vertices">Les points de la Bsi à calculer</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetLTotale(ByVal Vertices As Point3dCollection) As Double

        Dim m_Length As Double

        ' Sums consecutive segment lengths; fewer than two points give 0.
        For i As Integer = 0 To Vertices.Count - 2

            m_Length = m_Length + Vertices(i).DistanceTo(Vertices(i + 1))

        Next
        ' The sum is divided by 100 times the scale factor: with a factor of 10, a path 2000 units
        ' long reports 2.
        m_Length = m_Length / (100 * m_ScaleFactor)

        Return m_Length

    End Function

    ''' <summary>
    ''' Faire la bonne conversion du Bsi 
    ''' Inverser et translater les points 
    ''' </summary>
    ''' <param name="Vertices"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SetTransformPoints(ByVal Vertices As Point3dCollection) As Point3dCollection

        'Translation d'un point vers nouveau point donné  First.. (ou last) 

        Dim m_Translation As Matrix3d
        ' Builds a new collection of world points from the local ones.
        Dim rectBsi As Point3dCollection = New Point3dCollection
        Dim point As Point3d


        ' Sign multipliers that flip the local path into the quadrant the cursor was dragged to.
        Dim rx As Integer = 1                                                               'Direction en x
        Dim ry As Integer = 1                                                               'Direction en y
        ' The translation below moves local points, which are built from the origin, onto the
        ' first clicked corner.
        Dim point3d_Zero As New Point3d(0, 0, 0)                                            'Origine des coordonnees

        '
        'Translation des points par rapport à 0
        '
        ' ici on fait la translation par rapport 
        ' au point de base choisi par l'utilisateur   (m_points(0))
        m_Translation = Matrix3d.Displacement(point3d_Zero.GetVectorTo(m_points(0)))         'Translation vers le point de base

        '
        'Appliquer la distance au mur sur chaque point du Bsi 
        '
        'Inverse sur les axe X et Y si besoin en multipliant par 1 ou -1 

        Vertices = MirrorPoints(Vertices)

        ' Runs after MirrorPoints: the mirror acts within the local rectangle, then these signs
        ' place that rectangle on the side of the first corner where the cursor is.
        Select Case m_Orientation
            Case BsOrientation.Nord_Est
                rx = 1
                ry = 1
            Case BsOrientation.Nord_Ouest
                rx = -1
                ry = 1
            Case BsOrientation.Sud_Est
                rx = 1
                ry = -1
            Case BsOrientation.Sud_Ouest
                rx = -1
                ry = -1
        End Select

        For Each vertex As Point3d In Vertices
            point = vertex
            ' Each point is shifted by the wall distance, sign-flipped, translated and mapped from
            ' UCS to world; for Nord_Ouest, wall 200 and first corner (5000,3000), local (100,50)
            ' becomes (-300,250) and then (4700,3250) before the UCS transform.
            rectBsi.Add((New Point3d((point.X + m_DistanceMur) * rx, (point.Y + m_DistanceMur) * ry, 0)).TransformBy(m_Translation).TransformBy(m_ucs))
        Next

        ' Length measured on the final points, border part included, for the label.
        m_LTotale = GetLTotale(rectBsi)

        Return rectBsi

    End Function

    ''' <summary>
    ''' Rotationne les vertices 
    ''' </summary>
    ''' <param name="Vertices">Les points de la Bsi à calculer</param>
    ''' <param name="Rotation">Angle en degres de 0° à 360°</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SetRotationPoints(ByVal Vertices As Point3dCollection, ByVal Rotation As Double) As Point3dCollection

        ' Rotates each point by the given angle in degrees about the Z axis through
        ' m_RotateMiddlePoint, the centre of the inner rectangle computed in WorldDraw, and
        ' returns a new collection.
        Dim point As Point3d
        Dim rectBsi As Point3dCollection = New Point3dCollection
        ' DegToRad turns the degrees into the radians Matrix3d.Rotation expects; each point's Z is
        ' dropped before rotating.
        Dim RMatrice As Matrix3d = Matrix3d.Rotation(MelviBex.CsAcFunctions.DegToRad(Rotation), Vector3d.ZAxis, m_RotateMiddlePoint)

        For Each vertex As Point3d In Vertices
            point = vertex
            rectBsi.Add((New Point3d(point.X, point.Y, 0)).TransformBy(RMatrice))
        Next

        Return rectBsi

    End Function


    ''' <summary>
    ''' Maps m_InOrientation to a mirror of the local points within the inset rectangle: Sud_Ouest
    ''' as built, Sud_Est left-right, Nord_Ouest bottom-top and Nord_Est both; a value matching none
    ''' of these yields an empty collection.
    ''' </summary>
    Private Function MirrorPoints(ByVal Vertices As Point3dCollection) As Point3dCollection
        Dim NewVert As Point3dCollection = New Point3dCollection

        Select Case m_InOrientation
            Case BsInOrientation.Sud_Ouest
                ' Sud_Ouest returns the same collection object, not a copy.
                NewVert = Vertices
            Case BsInOrientation.Sud_Est
                NewVert = MirrorPointsX(Vertices)
            Case BsInOrientation.Nord_Est
                NewVert = MirrorPointsXY(Vertices)
            Case BsInOrientation.Nord_Ouest
                NewVert = MirrorPointsY(Vertices)
        End Select

        Return NewVert
    End Function


    ''' <summary>
    ''' Reflects across the vertical line X = m_Width / 2, so X becomes m_Width - X: with width
    ''' 2600, (100,0) becomes (2500,0).
    ''' </summary>
    Private Function MirrorPointsX(ByVal Vertices As Point3dCollection) As Point3dCollection
        'Miroir gauche-droite
        Dim rectBsi As Point3dCollection = New Point3dCollection
        ' Three points define the plane X = m_Width / 2, parallel to the YZ plane.
        Dim mirrorPlane As Plane = New Plane( _
                                         New Point3d(m_Width / 2, 0, 0), _
                                         New Point3d(m_Width / 2, 1, 0), _
                                         New Point3d(m_Width / 2, 0, 1) _
                                         )
        Dim curPoint As Point3d

        For Each Point As Point3d In Vertices
            curPoint = Point
            rectBsi.Add(curPoint.Mirror(mirrorPlane))
        Next

        Return rectBsi
    End Function


    ''' <summary>
    ''' Reflects across Y = m_Height / 2, so Y becomes m_Height - Y.
    ''' </summary>
    Private Function MirrorPointsY(ByVal Vertices As Point3dCollection) As Point3dCollection
        'Miroir bas-haut
        Dim rectBsi As Point3dCollection = New Point3dCollection
        Dim mirrorPlane As Plane = New Plane( _
                                         New Point3d(0, m_Height / 2, 0), _
                                         New Point3d(1, m_Height / 2, 0), _
                                         New Point3d(0, m_Height / 2, 1) _
                                         )
        Dim curPoint As Point3d

        For Each Point As Point3d In Vertices
            curPoint = Point
            rectBsi.Add(curPoint.Mirror(mirrorPlane))
        Next

        Return rectBsi
    End Function


    ''' <summary>
    ''' Both reflections together amount to a half-turn about the rectangle's centre.
    ''' </summary>
    Private Function MirrorPointsXY(ByVal Vertices As Point3dCollection) As Point3dCollection
        Return MirrorPointsY(MirrorPointsX(Vertices))
    End Function


    ''' <summary>
    ''' Returns a new collection in reverse order; an empty input gives an empty result.
    ''' </summary>
    Private Function InversePoints(ByVal Points As Point3dCollection) As Point3dCollection
        Dim ReversePoints As Point3dCollection = New Point3dCollection
        If Points.Count > 0 Then
            For I As Integer = Points.Count - 1 To 0 Step -1
                ReversePoints.Add(Points(I))
            Next
        End If
        Return ReversePoints
    End Function


    ''' <summary>
    ''' Appends to and returns the first collection itself, so the caller's Points object is
    ''' changed.
    ''' </summary>
    Private Function AddPoints(ByVal Points As Point3dCollection, ByVal PointsToAdd As Point3dCollection) As Point3dCollection
        If PointsToAdd.Count > 0 Then
            For I As Integer = 0 To PointsToAdd.Count - 1
                Points.Add(PointsToAdd(I))
            Next
        End If
        Return Points
    End Function

End Class
