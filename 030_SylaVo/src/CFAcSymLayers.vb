' Dialog that lets the user turn five layer groups on or off. The caller fills five On flags and
' five Exist flags before showing it and reads them back afterwards. When the form is shown, it
' loads checkbox states from the current user's SSYMLAYERS registry section, then pushes the flags
' onto the Ck boxes and uses the Exist flags to enable or disable them. The Cdk boxes hold a saved
' default set, which the Default button copies onto the Ck boxes. OK and Apply write both sets to
' the registry and copy the boxes back into the flags, and Apply also raises Appliquer.
Option Compare Text
Option Explicit On
#Region "Imports"
Imports Microsoft.VisualBasic
Imports Autodesk.AutoCAD.DatabaseServices
Imports MelviBex
#End Region


Public Class CFAcSymLayers
#Region "Déclarations des variables"
  ''' <summary>
  ''' Raised only by the Apply button, after the flags have been refreshed from the boxes, so a
  ''' handler can read the On properties through sender.
  ''' </summary>
  Public Event Appliquer(ByVal sender As Object)

  ''' <summary>
  ''' Checked state wanted for each group; read by SetValues when the form is shown and rewritten by
  ''' GetValues on OK or Apply.
  ''' </summary>
  Private m_LayerAxeOn As Boolean
  Private m_LayerCotesOn As Boolean
  Private m_LayerMarquesOn As Boolean
  Private m_LayerTextesOn As Boolean
  Private m_LayerPtsOn As Boolean

  ''' <summary>
  ''' Whether each group can be changed; SetValues maps these to the boxes' Enabled state, so a
  ''' False here leaves that box disabled while it still shows its On value.
  ''' </summary>
  Private m_LayerAxeExist As Boolean
  Private m_LayerCotesExist As Boolean
  Private m_LayerMarquesExist As Boolean
  Private m_LayerTextesExist As Boolean
  Private m_LayerPtsExist As Boolean

  Public Property LayerAxeOn() As Boolean
    Get
      Return m_LayerAxeOn
    End Get
    Set(ByVal Value As Boolean)
      m_LayerAxeOn = Value
    End Set
  End Property

  Public Property LayerCotesOn() As Boolean
    Get
      Return m_LayerCotesOn
    End Get
    Set(ByVal Value As Boolean)
      m_LayerCotesOn = Value
    End Set
  End Property
  Public Property LayerMarquesOn() As Boolean
    Get
      Return m_LayerMarquesOn
    End Get
    Set(ByVal Value As Boolean)
      m_LayerMarquesOn = Value
    End Set
  End Property
  Public Property LayerTextesOn() As Boolean
    Get
      Return m_LayerTextesOn
    End Get
    Set(ByVal Value As Boolean)
      m_LayerTextesOn = Value
    End Set
  End Property
  Public Property LayerPtsOn() As Boolean
    Get
      Return m_LayerPtsOn
    End Get
    Set(ByVal Value As Boolean)
      m_LayerPtsOn = Value
    End Set
  End Property
  Public Property LayerAxeExist() As Boolean
    Get
      Return m_LayerAxeExist
    End Get
    Set(ByVal Value As Boolean)
      m_LayerAxeExist = Value
    End Set
  End Property

  Public Property LayerCotesExist() As Boolean
    Get
      Return m_LayerCotesExist
    End Get
    Set(ByVal Value As Boolean)
      m_LayerCotesExist = Value
    End Set
  End Property
  Public Property LayerMarquesExist() As Boolean
    Get
      Return m_LayerMarquesExist
    End Get
    Set(ByVal Value As Boolean)
      m_LayerMarquesExist = Value
    End Set
  End Property
  Public Property LayerTextesExist() As Boolean
    Get
      Return m_LayerTextesExist
    End Get
    Set(ByVal Value As Boolean)
      m_LayerTextesExist = Value
    End Set
  End Property
  Public Property LayerPtsExist() As Boolean
    Get
      Return m_LayerPtsExist
    End Get
    Set(ByVal Value As Boolean)
      m_LayerPtsExist = Value
    End Set
  End Property

#End Region

#Region "Gestion des formulaires (Load, Shown)"
  Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
  End Sub
  ''' <summary>
  ''' DoEvents processes pending window messages before the boxes are filled. GetRegValues must run
  ''' before SetValues: SetValues then overwrites the Ck boxes with the caller's flags, so the
  ''' registry read decides only the Cdk default boxes.
  ''' </summary>
  Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
    Application.DoEvents()
    GetRegValues()
    SetValues()
  End Sub
#End Region

#Region "Gestion des valeurs par défaut"
#Region "Gestion de la Base de registre"
  ''' <summary>
  ''' Writes both the current and the default set under the same section, with the default keys
  ''' prefixed Def, so the next GetRegValues reads what the user last confirmed.
  ''' </summary>
  Private Sub SetRegValues()
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerAxeOn", CkAxes.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerCotesOn", CkCotes.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerMarquesOn", CkMarques.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerTextesOn", CkTextes.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerPtsOn", CkPts.Checked, False)

    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerAxeOn", CdkAxes.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerCotesOn", CdkCotes.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerMarquesOn", CdkMarques.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerTextesOn", CdkTextes.Checked, False)
    CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerPtsOn", CdkPts.Checked, False)
  End Sub
  ''' <summary>
  ''' Reads the ten keys written by SetRegValues; only the two axis keys are read with True as the
  ''' last argument, the rest with False.
  ''' </summary>
  Private Sub GetRegValues()
    CkAxes.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerAxeOn", True)
    CkCotes.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerCotesOn", False)
    CkMarques.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerMarquesOn", False)
    CkTextes.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerTextesOn", False)
    CkPts.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "LayerPtsOn", False)

    CdkAxes.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerAxeOn", True)
    CdkCotes.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerCotesOn", False)
    CdkMarques.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerMarquesOn", False)
    CdkTextes.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerTextesOn", False)
    CdkPts.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSYMLAYERS", "DefLayerPtsOn", False)
  End Sub
#End Region
#End Region

#Region "Gestion des boutons (d'appel aux méthodes)"
  ''' <summary>
  ''' Copies the default set onto the current boxes; nothing is stored until OK or Apply.
  ''' </summary>
  Private Sub SetDefaut()
    CkAxes.Checked = CdkAxes.Checked
    CkCotes.Checked = CdkCotes.Checked
    CkMarques.Checked = CdkMarques.Checked
    CkTextes.Checked = CdkTextes.Checked
    CkPts.Checked = CdkPts.Checked

  End Sub
  Private Sub SetAllsOn()
    CkAxes.Checked = True
    CkCotes.Checked = True
    CkMarques.Checked = True
    CkTextes.Checked = True
    CkPts.Checked = True
  End Sub
  ''' <summary>
  ''' Checked is changed even on disabled boxes, so a group whose Exist flag is False is cleared
  ''' here too.
  ''' </summary>
  Private Sub SetAllsOff()
    CkAxes.Checked = False
    CkCotes.Checked = False
    CkMarques.Checked = False
    CkTextes.Checked = False
    CkPts.Checked = False
  End Sub
  Private Sub SetValues()
    CkAxes.Checked = m_LayerAxeOn
    CkCotes.Checked = m_LayerCotesOn
    CkMarques.Checked = m_LayerMarquesOn
    CkTextes.Checked = m_LayerTextesOn
    CkPts.Checked = m_LayerPtsOn

    CkAxes.Enabled = m_LayerAxeExist
    CkCotes.Enabled = m_LayerCotesExist
    CkMarques.Enabled = m_LayerMarquesExist
    CkTextes.Enabled = m_LayerTextesExist
    CkPts.Enabled = m_LayerPtsExist
  End Sub
  ''' <summary>
  ''' In this class Enabled is set only by SetValues, so the Exist flags normally come back
  ''' unchanged. Example: LayerPtsExist False and LayerPtsOn True show CkPts checked and greyed;
  ''' after All off and OK, LayerPtsOn reads False and LayerPtsExist stays False.
  ''' </summary>
  Private Sub GetValues()
    m_LayerAxeOn = CkAxes.Checked
    m_LayerCotesOn = CkCotes.Checked
    m_LayerMarquesOn = CkMarques.Checked
    m_LayerTextesOn = CkTextes.Checked
    m_LayerPtsOn = CkPts.Checked

    m_LayerAxeExist = CkAxes.Enabled
    m_LayerCotesExist = CkCotes.Enabled
    m_LayerMarquesExist = CkMarques.Enabled
    m_LayerTextesExist = CkTextes.Enabled
    m_LayerPtsExist = CkPts.Enabled
  End Sub
  Private Sub BtnEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click, _
                                                                                 BtnDefault.Click, BtnAllsOn.Click, BtnAllsOff.Click, _
                                                                                 BtnAppliquer.Click
    Dim oBtnName As String
    ' The cast expects every handled sender to be an Infragistics UltraButton; the control's name,
    ' not the instance, picks the branch.
    oBtnName = CType(sender, Infragistics.Win.Misc.UltraButton).Name
    ' Option Compare Text makes these name matches case-insensitive.
    Select Case oBtnName
      ' Cancel changes nothing here, so the flags keep the values the caller set.
      Case "BtnAnnuler"
        'Rien
      Case "BtnOk"
        ' Both calls only read the boxes, so their order does not change the stored registry
        ' values or the flags.
        SetRegValues()
        GetValues()

      Case "BtnAppliquer"
        SetRegValues()
        GetValues()
        ' Raised after GetValues so listeners see the updated flags.
        RaiseEvent Appliquer(Me)

      Case "BtnAllsOn"        : SetAllsOn()
      Case "BtnAllsOff"       : SetAllsOff()
      Case "BtnDefault"       : SetDefaut()
    End Select
  End Sub
#End Region

End Class
