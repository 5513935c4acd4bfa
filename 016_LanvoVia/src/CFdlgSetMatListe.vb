''' <summary>
''' A dialog that asks whether an action applies to all list elements or only the selected ones,
''' restoring the last choice from the current user's registry on load and saving it when OK is
''' clicked.
''' </summary>
Public Class CFdlgSetMatListe
#Region "Constantes"
    ''' <summary>
    ''' Registry section shared by the load and save steps, which both use the value name
    ''' "OptSetListe".
    ''' </summary>
    Private Const REG_SECTION_MATERIEL As String = "SSMATERIEL"
#End Region

#Region "Initialisation de variables constantes"
    Private ReadOnly FdRegistre As MelviBex.CsRegistre = New MelviBex.CsRegistre()
#End Region

#Region "Constructeur"
    Sub New()
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
    End Sub
#End Region

#Region "Procedures"
    Private Sub CFdlgSetMatListe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DialogResult = System.Windows.Forms.DialogResult.None

        Me.OptSetListe.Items.Clear()

        ' Items are added in this order so that a stored index of 0 checks the first option and 1
        ' the second; with no stored value, the default 0 checks "all elements".
        Me.OptSetListe.Items.Add(0, "Tous les élements de la liste")
        Me.OptSetListe.Items.Add(1, "Seulement les élements sélectionnés")

        Me.OptSetListe.ItemSpacingVertical = 5

        ' récupére les données dans les registres

        Me.OptSetListe.CheckedIndex = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.Hkcu,
                                                                     REG_SECTION_MATERIEL, "OptSetListe", 0, False)

    End Sub


    ''' <summary>
    ''' The choice is written only here, so closing the dialog any other way keeps the previously
    ''' stored index for the next load.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' enregistre  les données dans les registres

        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.Hkcu, REG_SECTION_MATERIEL,
                                       "OptSetListe", Me.OptSetListe.CheckedIndex, False)
    End Sub

#End Region

End Class
