' Defines an AutoCAD command that reads a set of drawing system variables into a settings dialog,
' shows the dialog modally and writes the values back on OK. Point-valued variables (GRIDUNIT,
' SNAPUNIT, LIMMIN, LIMMAX, INSBASE) are split into separate X, Y and Z properties on the way in
' and rebuilt into Point2d or Point3d on the way out. The order is fixed: read every variable,
' show the dialog, then write only when the result is OK and the model space is current. The write
' also creates or updates the text style edited in the dialog and queues a regeneration.
' ConfigureItem is a plain property bag with the same variable fields plus some font-related ones.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry

Imports windowsApp = System.Windows.Forms.Application

Imports accadApp = Autodesk.AutoCAD.ApplicationServices.Application

Imports SSAcShared.CsAcFunctions
Imports SSAcShared.CsTextStyle
Imports SSAcTools.CsAcAppTools
Imports System.Windows.Forms

''' <summary>
''' Holds the command entry point only; all editable state lives on the dialog instance created
''' inside the command.
''' </summary>
Public Class CsAcConfigure

    ''' <summary>
    ''' Registered as SSCONFIGURE; the whole read, edit and write cycle happens inside one call, and
    ''' nothing is kept between calls.
    ''' </summary>
    <CommandMethod("SSCONFIGURE")>
    Public Sub SSConfigure()
        'Spécifie le point d'entrée de l'application
        'Lors du chargement par la boite de dialogue
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Unlocked Then
            Exit Sub
        End If
        'Récupère le facteur d'échelle
        Call LorbeNia.CsAcFunctions.GetScaleFactor()
        'Création du modèle de données
        Using WithConfigure As New CFAcDwgConfigure
        ' The two locals are reused for each point-valued variable, since each one is unpacked
        ' right after it is read.
        Dim pt3d As Point3d
        Dim pt2d As Point2d
        With WithConfigure
            'Extrait les variables système
            .ATTDIA = accadApp.GetSystemVariable("ATTDIA")
            .CMDDIA = accadApp.GetSystemVariable("CMDDIA")
            .FILEDIA = accadApp.GetSystemVariable("FILEDIA")
            .COORDS = accadApp.GetSystemVariable("COORDS")
            .LUNITS = accadApp.GetSystemVariable("LUNITS")
            .AUNITS = accadApp.GetSystemVariable("AUNITS")
            .LUPREC = accadApp.GetSystemVariable("LUPREC")
            .AUPREC = accadApp.GetSystemVariable("AUPREC")
            ' Example: GRIDUNIT (10,10) gives GRIDUNITX = 10 and GRIDUNITY = 10. The dialog can
            ' then edit each axis on its own, and the pair is rebuilt when the values are written.
            pt2d = CType(accadApp.GetSystemVariable("GRIDUNIT"), Point2d)
            .GRIDUNITX = pt2d.X
            .GRIDUNITY = pt2d.Y
            pt2d = CType(accadApp.GetSystemVariable("SNAPUNIT"), Point2d)
            .SNAPUNITX = pt2d.X
            .SNAPUNITY = pt2d.Y
            pt2d = CType(accadApp.GetSystemVariable("LIMMIN"), Point2d)
            .LIMMINX = pt2d.X
            .LIMMINY = pt2d.Y
            pt2d = CType(accadApp.GetSystemVariable("LIMMAX"), Point2d)
            .LIMMAXX = pt2d.X
            .LIMMAXY = pt2d.Y
            ' INSBASE is a 3D point, so it keeps a Z component that the 2D grid, snap and limit
            ' values do not have.
            pt3d = CType(accadApp.GetSystemVariable("INSBASE"), Point3d)
            .INSBASEX = pt3d.X
            .INSBASEY = pt3d.Y
            .INSBASEZ = pt3d.Z
            .LTSCALE = accadApp.GetSystemVariable("LTSCALE")
            .PDMODE = accadApp.GetSystemVariable("PDMODE")
            .PDSIZE = accadApp.GetSystemVariable("PDSIZE")
            .TEXTFILL = accadApp.GetSystemVariable("TEXTFILL")
            .QTEXTMODE = accadApp.GetSystemVariable("QTEXTMODE")
            .MIRRTEXT = accadApp.GetSystemVariable("MIRRTEXT")
            .TEXTQLTY = accadApp.GetSystemVariable("TEXTQLTY")
            ' Only the name of the current text style is read here. The style definition itself is
            ' handled through the dialog's TextStyle property when the values are applied.
            .CurTextStyle = accadApp.GetSystemVariable("TEXTSTYLE")

            ' ShowModalDialog blocks until the form closes, so the DialogResult tested next is the
            ' one the user chose.
            accadApp.ShowModalDialog(CType(WithConfigure, System.Windows.Forms.Form))
            ' Any result other than OK leaves the drawing unchanged, and the dialog's edited
            ' values are discarded with the form.
            If .DialogResult = DialogResult.OK Then
                Try
                    ' Values are applied only while the model space is current; otherwise the
                    ' warning below is shown and no variable is written.
                    If LorbeNia.CsAcFunctions.IsModelSpace() Then
                        accadApp.SetSystemVariable("ATTDIA", .ATTDIA)
                        accadApp.SetSystemVariable("CMDDIA", .CMDDIA)
                        accadApp.SetSystemVariable("FILEDIA", .FILEDIA)
                        accadApp.SetSystemVariable("COORDS", .COORDS)
                        accadApp.SetSystemVariable("LUNITS", .LUNITS)
                        accadApp.SetSystemVariable("AUNITS", .AUNITS)
                        accadApp.SetSystemVariable("LUPREC", .LUPREC)
                        accadApp.SetSystemVariable("AUPREC", .AUPREC)
                        ' Rebuilds the point from the two edited axes. Following the earlier
                        ' example, if X is changed to 5 the grid becomes Point2d(5,10).
                        accadApp.SetSystemVariable("GRIDUNIT", _
                                                    New Point2d(.GRIDUNITX, .GRIDUNITY))

                        accadApp.SetSystemVariable("SNAPUNIT", _
                                                    New Point2d(.SNAPUNITX, .SNAPUNITY))
                        accadApp.SetSystemVariable("LIMMIN", _
                                                    New Point2d(.LIMMINX, .LIMMINY))
                        accadApp.SetSystemVariable("LIMMAX", _
                                                    New Point2d(.LIMMAXX, .LIMMAXY))
                        ' The three INSBASE components are recombined into one Point3d, in the
                        ' same X, Y, Z order in which they were read.
                        accadApp.SetSystemVariable("INSBASE", _
                                                    New Point3d(.INSBASEX, .INSBASEY, .INSBASEZ))
                        accadApp.SetSystemVariable("PDMODE", .PDMODE)
                        accadApp.SetSystemVariable("PDSIZE", .PDSIZE)
                        accadApp.SetSystemVariable("LTSCALE", .LTSCALE)
                        accadApp.SetSystemVariable("TEXTFILL", .TEXTFILL)
                        accadApp.SetSystemVariable("QTEXTMODE", .QTEXTMODE)
                        accadApp.SetSystemVariable("MIRRTEXT", .MIRRTEXT)
                        accadApp.SetSystemVariable("TEXTQLTY", .TEXTQLTY)
                        ' TEXTSTYLE is set before the style from the dialog is created or updated,
                        ' so this line uses whatever name CurTextStyle holds at that moment.
                        accadApp.SetSystemVariable("TEXTSTYLE", .CurTextStyle)
                        ' The existence check chooses between updating the named style and
                        ' creating it, so the same dialog path works for a new style name or an
                        ' existing one.
                        If LorbeNia.CsTextStyle.ExistTextStyle(.TextStyle.Name) Then
                            LorbeNia.CsTextStyle.SetTextStyle(.TextStyle, True)
                        Else
                            LorbeNia.CsTextStyle.CreateTextStyle(.TextStyle, True)
                        End If
                        ' SendStringToExecute queues the command instead of running it at once, so
                        ' the regen happens after this command returns. The trailing space acts as
                        ' Enter, and the last argument keeps the command from being echoed.
                        accadApp.DocumentManager.MdiActiveDocument.SendStringToExecute _
                                                                                    ("_Regen ", True, False, False)
                    Else
                        ' This branch is reached with OK pressed but outside the model space, so
                        ' the user's edits are lost when the form is disposed.
                        MessageBox.Show("Vous pouvez appliquer les valeurs que dans l'espace objet !.", _
                                        "Applique les Variables Système au dessin", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' Only AutoCAD runtime exceptions are caught here. A failure part way through
                    ' the writes leaves the variables already set in place, and the message shows
                    ' the runtime's own text after a blank line.
                    MessageBox.Show("Une Erreur c'est produite lors de l'enregistrement des Variables Système !." & vbCrLf & vbCrLf & ex.Message, _
                                    "Enregistre les Variables Système", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        End With
        End Using

    End Sub

End Class

''' <summary>
''' Plain holder with one backing field per exposed value. Every property simply gets or sets its
''' field, with no checks or conversion.
''' </summary>
Public Class ConfigureItem
    ''' <summary>
    ''' The integer fields store mode and precision variables taken as whole numbers, and the Double
    ''' fields below store lengths, scales and point components.
    ''' </summary>
    Dim m_ATTDIA As Integer
    Dim m_CMDDIA As Integer
    Dim m_FILEDIA As Integer
    Dim m_COORDS As Integer
    Dim m_LUNITS As Integer
    Dim m_AUNITS As Integer
    Dim m_LUPREC As Integer
    Dim m_AUPREC As Integer
    ''' <summary>
    ''' Each point variable is kept as separate scalar fields (X/Y, plus Z for INSBASE), matching
    ''' the way the command splits and rebuilds Point2d and Point3d values.
    ''' </summary>
    Dim m_GRIDUNITX As Double
    Dim m_GRIDUNITY As Double
    Dim m_SNAPUNITX As Double
    Dim m_SNAPUNITY As Double
    Dim m_LIMMINX As Double
    Dim m_LIMMINY As Double
    Dim m_LIMMAXX As Double
    Dim m_LIMMAXY As Double
    Dim m_INSBASEX As Double
    Dim m_INSBASEY As Double
    Dim m_INSBASEZ As Double
    Dim m_LTSCALE As Double
    Dim m_PDMODE As Integer
    Dim m_PDSIZE As Double
    Dim m_TEXTFILL As Integer
    Dim m_QTEXTMODE As Integer
    Dim m_MIRRTEXT As Integer
    ''' <summary>
    ''' TEXTQLTY is stored as Double, unlike the other text mode values, which are stored as
    ''' Integer.
    ''' </summary>
    Dim m_TEXTQLTY As Double
    ''' <summary>
    ''' Holds the text style name as a string, the same form in which the command reads and writes
    ''' TEXTSTYLE.
    ''' </summary>
    Dim m_CurTextStyle As String
    ''' <summary>
    ''' These font-related fields (name, file, style flag) have no counterpart among the system
    ''' variables that the command reads or writes.
    ''' </summary>
    Dim m_CurPoliceName As String
    Dim m_CurFileName As String
    Dim m_PoliceStyle As Integer
    ''' <summary>
    ''' Object reference to a style description. It is Nothing until assigned, so callers that read
    ''' its members must set it first.
    ''' </summary>
    Dim m_TextStyleItem As LorbeNia.TextStyleItem

    Public Property ATTDIA() As Integer
        Get
            Return m_ATTDIA
        End Get
        Set(ByVal value As Integer)
            m_ATTDIA = value
        End Set
    End Property

    Public Property CMDDIA() As Integer
        Get
            Return m_CMDDIA
        End Get
        Set(ByVal value As Integer)
            m_CMDDIA = value
        End Set
    End Property

    Public Property FILEDIA() As Integer
        Get
            Return m_FILEDIA
        End Get
        Set(ByVal value As Integer)
            m_FILEDIA = value
        End Set
    End Property

    Public Property COORDS() As Integer
        Get
            Return m_COORDS
        End Get
        Set(ByVal value As Integer)
            m_COORDS = value
        End Set
    End Property

    Public Property LUNITS() As Integer
        Get
            Return m_LUNITS
        End Get
        Set(ByVal value As Integer)
            m_LUNITS = value
        End Set
    End Property

    Public Property AUNITS() As Integer
        Get
            Return m_AUNITS
        End Get
        Set(ByVal value As Integer)
            m_AUNITS = value
        End Set
    End Property

    Public Property LUPREC() As Integer
        Get
            Return m_LUPREC
        End Get
        Set(ByVal value As Integer)
            m_LUPREC = value
        End Set
    End Property

    Public Property AUPREC() As Integer
        Get
            Return m_AUPREC
        End Get
        Set(ByVal value As Integer)
            m_AUPREC = value
        End Set
    End Property

    Public Property GRIDUNITX() As Double
        Get
            Return m_GRIDUNITX
        End Get
        Set(ByVal value As Double)
            m_GRIDUNITX = value
        End Set
    End Property

    Public Property GRIDUNITY() As Double
        Get
            Return m_GRIDUNITY
        End Get
        Set(ByVal value As Double)
            m_GRIDUNITY = value
        End Set
    End Property

    Public Property SNAPUNITX() As Double
        Get
            Return m_SNAPUNITX
        End Get
        Set(ByVal value As Double)
            m_SNAPUNITX = value
        End Set
    End Property

    Public Property SNAPUNITY() As Double
        Get
            Return m_SNAPUNITY
        End Get
        Set(ByVal value As Double)
            m_SNAPUNITY = value
        End Set
    End Property

    Public Property LIMMINX() As Double
        Get
            Return m_LIMMINX
        End Get
        Set(ByVal value As Double)
            m_LIMMINX = value
        End Set
    End Property

    Public Property LIMMINY() As Double
        Get
            Return m_LIMMINY
        End Get
        Set(ByVal value As Double)
            m_LIMMINY = value
        End Set
    End Property

    Public Property LIMMAXX() As Double
        Get
            Return m_LIMMAXX
        End Get
        Set(ByVal value As Double)
            m_LIMMAXX = value
        End Set
    End Property

    Public Property LIMMAXY() As Double
        Get
            Return m_LIMMAXY
        End Get
        Set(ByVal value As Double)
            m_LIMMAXY = value
        End Set
    End Property

    Public Property INSBASEX() As Double
        Get
            Return m_INSBASEX
        End Get
        Set(ByVal value As Double)
            m_INSBASEX = value
        End Set
    End Property

    Public Property INSBASEY() As Double
        Get
            Return m_INSBASEY
        End Get
        Set(ByVal value As Double)
            m_INSBASEY = value
        End Set
    End Property

    Public Property INSBASEZ() As Double
        Get
            Return m_INSBASEZ
        End Get
        Set(ByVal value As Double)
            m_INSBASEZ = value
        End Set
    End Property

    Public Property LTSCALE() As Double
        Get
            Return m_LTSCALE
        End Get
        Set(ByVal value As Double)
            m_LTSCALE = value
        End Set
    End Property

    Public Property PDMODE() As Integer
        Get
            Return m_PDMODE
        End Get
        Set(ByVal value As Integer)
            m_PDMODE = value
        End Set
    End Property

    Public Property PDSIZE() As Double
        Get
            Return m_PDSIZE
        End Get
        Set(ByVal value As Double)
            m_PDSIZE = value
        End Set
    End Property

    Public Property TEXTFILL() As Integer
        Get
            Return m_TEXTFILL
        End Get
        Set(ByVal value As Integer)
            m_TEXTFILL = value
        End Set
    End Property

    Public Property QTEXTMODE() As Integer
        Get
            Return m_QTEXTMODE
        End Get
        Set(ByVal value As Integer)
            m_QTEXTMODE = value
        End Set
    End Property

    Public Property MIRRTEXT() As Integer
        Get
            Return m_MIRRTEXT
        End Get
        Set(ByVal value As Integer)
            m_MIRRTEXT = value
        End Set
    End Property

    Public Property TEXTQLTY() As Double
        Get
            Return m_TEXTQLTY
        End Get
        Set(ByVal value As Double)
            m_TEXTQLTY = value
        End Set
    End Property

    Public Property CurTextStyle() As String
        Get
            Return m_CurTextStyle
        End Get
        Set(ByVal value As String)
            m_CurTextStyle = value
        End Set
    End Property

    Public Property CurPoliceName() As String
        Get
            Return m_CurPoliceName
        End Get
        Set(ByVal value As String)
            m_CurPoliceName = value
        End Set
    End Property

    Public Property CurFileName() As String
        Get
            Return m_CurFileName
        End Get
        Set(ByVal value As String)
            m_CurFileName = value
        End Set
    End Property

    Public Property PoliceStyle() As Integer
        Get
            Return m_PoliceStyle
        End Get
        Set(ByVal value As Integer)
            m_PoliceStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Returns and stores the same object reference, so changes made through the returned item are
    ''' seen by every holder of that reference.
    ''' </summary>
    Public Property TextStyle() As LorbeNia.TextStyleItem
        Get
            Return m_TextStyleItem
        End Get
        Set(ByVal value As LorbeNia.TextStyleItem)
            m_TextStyleItem = value
        End Set
    End Property

End Class
