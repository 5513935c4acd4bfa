<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFOptPrTpe
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraWinGrid_Prp_EuTpe_Band_0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Prp_EuTpe", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SoudureMirroir")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SoudureManchon")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SoudureUnion")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraWinGrid_Prp_EUTpeManchon_Band_0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Prp_EUTpeManchon", -1)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DwgName")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraWinGrid_Prp_EuTpeUnion_Band_0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Prp_EuTpeUnion", -1)
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DwgName")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpEtiquette = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpEtiquette = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.OptPointEti = New System.Windows.Forms.CheckBox
        Me.OptInsertEti = New System.Windows.Forms.CheckBox
        Me.BtnEtiquette = New Infragistics.Win.Misc.UltraButton
        Me.GrpITP = New Infragistics.Win.Misc.UltraGroupBox
        Me.LblDistanceCote = New System.Windows.Forms.Label
        Me.ChpDistanceCote = New GaldaNex.TextBoxPlus
        Me.OptViewCote = New System.Windows.Forms.CheckBox
        Me.OptPente = New System.Windows.Forms.CheckBox
        Me.OptPTS = New System.Windows.Forms.CheckBox
        Me.OptNoTroncon = New System.Windows.Forms.CheckBox
        Me.GrpTP = New Infragistics.Win.Misc.UltraGroupBox
        Me.LblSoudure = New System.Windows.Forms.Label
        Me.ChpPente = New GaldaNex.TextBoxPlus
        Me.ChpNoTroncon = New GaldaNex.TextBoxPlus
        Me.LblNoTroncon = New System.Windows.Forms.Label
        Me.ChpEchEtiq = New GaldaNex.TextBoxPlus
        Me.LblEchEtiq = New System.Windows.Forms.Label
        Me.ChpSoudure = New GaldaNex.TextBoxPlus
        Me.LblPente = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GridTpe = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsPrpTpe = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcDatas = New TelreNex.DsAcDatas
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpDossiers = New Infragistics.Win.Misc.UltraGroupBox
        Me.GridManchons = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsPrpManchons = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnDirManchon = New Infragistics.Win.Misc.UltraButton
        Me.ChpDirManchon = New GaldaNex.TextBoxPlus
        Me.LblDirManchon = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.GridUnions = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsPrpUnions = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnDirUnion = New Infragistics.Win.Misc.UltraButton
        Me.ChpDirUnion = New GaldaNex.TextBoxPlus
        Me.LblDirUnion = New System.Windows.Forms.Label
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEtiquette.SuspendLayout()
        CType(Me.ChpEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpITP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpITP.SuspendLayout()
        CType(Me.GrpTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTP.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.GridTpe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsPrpTpe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.GrpDossiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDossiers.SuspendLayout()
        CType(Me.GridManchons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsPrpManchons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.GridUnions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsPrpUnions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpEtiquette)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpITP)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpTP)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(520, 376)
        '
        'GrpEtiquette
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpEtiquette.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpEtiquette.ContentAreaAppearance = Appearance2
        Me.GrpEtiquette.Controls.Add(Me.ChpEtiquette)
        Me.GrpEtiquette.Controls.Add(Me.OptPointEti)
        Me.GrpEtiquette.Controls.Add(Me.OptInsertEti)
        Me.GrpEtiquette.Controls.Add(Me.BtnEtiquette)
        Me.GrpEtiquette.Location = New System.Drawing.Point(4, 268)
        Me.GrpEtiquette.Name = "GrpEtiquette"
        Me.GrpEtiquette.Size = New System.Drawing.Size(512, 103)
        Me.GrpEtiquette.TabIndex = 12
        Me.GrpEtiquette.Text = "Etiquette"
        Me.GrpEtiquette.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpEtiquette
        '
        Me.ChpEtiquette.Location = New System.Drawing.Point(11, 29)
        Me.ChpEtiquette.Name = "ChpEtiquette"
        Me.ChpEtiquette.Size = New System.Drawing.Size(457, 21)
        Me.ChpEtiquette.TabIndex = 38
        '
        'OptPointEti
        '
        Me.OptPointEti.Location = New System.Drawing.Point(11, 79)
        Me.OptPointEti.Name = "OptPointEti"
        Me.OptPointEti.Size = New System.Drawing.Size(487, 20)
        Me.OptPointEti.TabIndex = 37
        Me.OptPointEti.Text = "Spécifier le point d'insertion de la ligne de repère de l'étiquette"
        '
        'OptInsertEti
        '
        Me.OptInsertEti.Location = New System.Drawing.Point(11, 53)
        Me.OptInsertEti.Name = "OptInsertEti"
        Me.OptInsertEti.Size = New System.Drawing.Size(487, 20)
        Me.OptInsertEti.TabIndex = 36
        Me.OptInsertEti.Text = "Insèrer l'étiquette"
        '
        'BtnEtiquette
        '
        Me.BtnEtiquette.AcceptsFocus = False
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnEtiquette.Appearance = Appearance3
        Me.BtnEtiquette.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005AnchorTab
        Me.BtnEtiquette.Location = New System.Drawing.Point(474, 30)
        Me.BtnEtiquette.Name = "BtnEtiquette"
        Me.BtnEtiquette.ShowFocusRect = False
        Me.BtnEtiquette.Size = New System.Drawing.Size(24, 20)
        Me.BtnEtiquette.TabIndex = 35
        '
        'GrpITP
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.GrpITP.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.GrpITP.ContentAreaAppearance = Appearance5
        Me.GrpITP.Controls.Add(Me.LblDistanceCote)
        Me.GrpITP.Controls.Add(Me.ChpDistanceCote)
        Me.GrpITP.Controls.Add(Me.OptViewCote)
        Me.GrpITP.Controls.Add(Me.OptPente)
        Me.GrpITP.Controls.Add(Me.OptPTS)
        Me.GrpITP.Controls.Add(Me.OptNoTroncon)
        Me.GrpITP.Location = New System.Drawing.Point(4, 132)
        Me.GrpITP.Name = "GrpITP"
        Me.GrpITP.Size = New System.Drawing.Size(512, 130)
        Me.GrpITP.TabIndex = 1
        Me.GrpITP.Text = "Insertion d'un Tuyau Pe"
        Me.GrpITP.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblDistanceCote
        '
        Me.LblDistanceCote.BackColor = System.Drawing.Color.Transparent
        Me.LblDistanceCote.Location = New System.Drawing.Point(306, 99)
        Me.LblDistanceCote.Name = "LblDistanceCote"
        Me.LblDistanceCote.Size = New System.Drawing.Size(112, 20)
        Me.LblDistanceCote.TabIndex = 12
        Me.LblDistanceCote.Text = "Distance de la cote"
        Me.LblDistanceCote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDistanceCote
        '
        Me.ChpDistanceCote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDistanceCote.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDistanceCote.CustomNumFormat = "{0:0.00}"
        Me.ChpDistanceCote.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDistanceCote.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDistanceCote.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDistanceCote.FileFolder = Nothing
        Me.ChpDistanceCote.Format = GaldaNex.TextBoxPlus.FormatType.NUM
        Me.ChpDistanceCote.FormatNumType = GaldaNex.TextBoxPlus.NumType.DOUBLE
        Me.ChpDistanceCote.FullfilePath = Nothing
        Me.ChpDistanceCote.FullFolderPath = Nothing
        Me.ChpDistanceCote.Location = New System.Drawing.Point(422, 99)
        Me.ChpDistanceCote.Name = "ChpDistanceCote"
        Me.ChpDistanceCote.PrefixFolder = Nothing
        Me.ChpDistanceCote.PrefixFolderName = Nothing
        Me.ChpDistanceCote.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDistanceCote.Size = New System.Drawing.Size(84, 20)
        Me.ChpDistanceCote.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDistanceCote.TabIndex = 13
        Me.ChpDistanceCote.Text = "5.00"
        Me.ChpDistanceCote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDistanceCote.TextHold = "5.00"
        Me.ChpDistanceCote.Value = New Decimal(New Integer() {500, 0, 0, 131072})
        '
        'OptViewCote
        '
        Me.OptViewCote.Location = New System.Drawing.Point(7, 99)
        Me.OptViewCote.Name = "OptViewCote"
        Me.OptViewCote.Size = New System.Drawing.Size(248, 20)
        Me.OptViewCote.TabIndex = 11
        Me.OptViewCote.Text = "Cote L visible"
        '
        'OptPente
        '
        Me.OptPente.Location = New System.Drawing.Point(7, 73)
        Me.OptPente.Name = "OptPente"
        Me.OptPente.Size = New System.Drawing.Size(500, 20)
        Me.OptPente.TabIndex = 10
        Me.OptPente.Text = "Demander la pente"
        '
        'OptPTS
        '
        Me.OptPTS.Location = New System.Drawing.Point(7, 47)
        Me.OptPTS.Name = "OptPTS"
        Me.OptPTS.Size = New System.Drawing.Size(500, 20)
        Me.OptPTS.TabIndex = 9
        Me.OptPTS.Text = "Active l'accrochage PTS (Points de soudure)"
        '
        'OptNoTroncon
        '
        Me.OptNoTroncon.Location = New System.Drawing.Point(7, 21)
        Me.OptNoTroncon.Name = "OptNoTroncon"
        Me.OptNoTroncon.Size = New System.Drawing.Size(500, 20)
        Me.OptNoTroncon.TabIndex = 8
        Me.OptNoTroncon.Text = "Demander le No de tronçon lors de l'insertion du tuyau"
        '
        'GrpTP
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.GrpTP.Appearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.GrpTP.ContentAreaAppearance = Appearance7
        Me.GrpTP.Controls.Add(Me.LblSoudure)
        Me.GrpTP.Controls.Add(Me.ChpPente)
        Me.GrpTP.Controls.Add(Me.ChpNoTroncon)
        Me.GrpTP.Controls.Add(Me.LblNoTroncon)
        Me.GrpTP.Controls.Add(Me.ChpEchEtiq)
        Me.GrpTP.Controls.Add(Me.LblEchEtiq)
        Me.GrpTP.Controls.Add(Me.ChpSoudure)
        Me.GrpTP.Controls.Add(Me.LblPente)
        Me.GrpTP.Location = New System.Drawing.Point(4, 4)
        Me.GrpTP.Name = "GrpTP"
        Me.GrpTP.Size = New System.Drawing.Size(512, 124)
        Me.GrpTP.TabIndex = 0
        Me.GrpTP.Text = "Tuyau et pièces par défaut"
        Me.GrpTP.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblSoudure
        '
        Me.LblSoudure.BackColor = System.Drawing.Color.Transparent
        Me.LblSoudure.Location = New System.Drawing.Point(8, 24)
        Me.LblSoudure.Name = "LblSoudure"
        Me.LblSoudure.Size = New System.Drawing.Size(112, 20)
        Me.LblSoudure.TabIndex = 0
        Me.LblSoudure.Text = "Soudure"
        Me.LblSoudure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpPente
        '
        Me.ChpPente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPente.BackColor = System.Drawing.SystemColors.Window
        Me.ChpPente.CustomNumFormat = "{0:0.00}"
        Me.ChpPente.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpPente.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpPente.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpPente.FileFolder = Nothing
        Me.ChpPente.Format = GaldaNex.TextBoxPlus.FormatType.PERCENT
        Me.ChpPente.FormatNumType = GaldaNex.TextBoxPlus.NumType.DOUBLE
        Me.ChpPente.FullfilePath = Nothing
        Me.ChpPente.FullFolderPath = Nothing
        Me.ChpPente.Location = New System.Drawing.Point(124, 96)
        Me.ChpPente.Name = "ChpPente"
        Me.ChpPente.PrefixFolder = Nothing
        Me.ChpPente.PrefixFolderName = Nothing
        Me.ChpPente.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpPente.Size = New System.Drawing.Size(84, 20)
        Me.ChpPente.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpPente.TabIndex = 7
        Me.ChpPente.Text = "0.00"
        Me.ChpPente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpPente.TextHold = "0.00"
        Me.ChpPente.Value = CType(0, Double)
        '
        'ChpNoTroncon
        '
        Me.ChpNoTroncon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNoTroncon.BackColor = System.Drawing.SystemColors.Window
        Me.ChpNoTroncon.CustomNumFormat = ""
        Me.ChpNoTroncon.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpNoTroncon.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpNoTroncon.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpNoTroncon.FileFolder = Nothing
        Me.ChpNoTroncon.Format = GaldaNex.TextBoxPlus.FormatType.NUM
        Me.ChpNoTroncon.FormatNumType = GaldaNex.TextBoxPlus.NumType.NtInt
        Me.ChpNoTroncon.FullfilePath = Nothing
        Me.ChpNoTroncon.FullFolderPath = Nothing
        Me.ChpNoTroncon.Location = New System.Drawing.Point(124, 72)
        Me.ChpNoTroncon.Name = "ChpNoTroncon"
        Me.ChpNoTroncon.PrefixFolder = Nothing
        Me.ChpNoTroncon.PrefixFolderName = Nothing
        Me.ChpNoTroncon.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpNoTroncon.Size = New System.Drawing.Size(84, 20)
        Me.ChpNoTroncon.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpNoTroncon.TabIndex = 5
        Me.ChpNoTroncon.Text = "1"
        Me.ChpNoTroncon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpNoTroncon.TextHold = "1"
        Me.ChpNoTroncon.Value = CType(1, Integer)
        '
        'LblNoTroncon
        '
        Me.LblNoTroncon.BackColor = System.Drawing.Color.Transparent
        Me.LblNoTroncon.Location = New System.Drawing.Point(8, 72)
        Me.LblNoTroncon.Name = "LblNoTroncon"
        Me.LblNoTroncon.Size = New System.Drawing.Size(112, 20)
        Me.LblNoTroncon.TabIndex = 4
        Me.LblNoTroncon.Text = "Début No Troncon"
        Me.LblNoTroncon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpEchEtiq
        '
        Me.ChpEchEtiq.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpEchEtiq.BackColor = System.Drawing.SystemColors.Window
        Me.ChpEchEtiq.CustomNumFormat = "{0:0.00}"
        Me.ChpEchEtiq.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpEchEtiq.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpEchEtiq.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpEchEtiq.FileFolder = Nothing
        Me.ChpEchEtiq.Format = GaldaNex.TextBoxPlus.FormatType.NUM
        Me.ChpEchEtiq.FormatNumType = GaldaNex.TextBoxPlus.NumType.DOUBLE
        Me.ChpEchEtiq.FullfilePath = Nothing
        Me.ChpEchEtiq.FullFolderPath = Nothing
        Me.ChpEchEtiq.Location = New System.Drawing.Point(124, 48)
        Me.ChpEchEtiq.Name = "ChpEchEtiq"
        Me.ChpEchEtiq.PrefixFolder = Nothing
        Me.ChpEchEtiq.PrefixFolderName = Nothing
        Me.ChpEchEtiq.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpEchEtiq.Size = New System.Drawing.Size(84, 20)
        Me.ChpEchEtiq.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpEchEtiq.TabIndex = 3
        Me.ChpEchEtiq.Text = "2.00"
        Me.ChpEchEtiq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpEchEtiq.TextHold = "2.00"
        Me.ChpEchEtiq.Value = New Decimal(New Integer() {200, 0, 0, 131072})
        '
        'LblEchEtiq
        '
        Me.LblEchEtiq.BackColor = System.Drawing.Color.Transparent
        Me.LblEchEtiq.Location = New System.Drawing.Point(8, 48)
        Me.LblEchEtiq.Name = "LblEchEtiq"
        Me.LblEchEtiq.Size = New System.Drawing.Size(112, 20)
        Me.LblEchEtiq.TabIndex = 2
        Me.LblEchEtiq.Text = "Echelle étiquette"
        Me.LblEchEtiq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpSoudure
        '
        Me.ChpSoudure.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpSoudure.BackColor = System.Drawing.SystemColors.Window
        Me.ChpSoudure.CustomNumFormat = "{0:0.00}"
        Me.ChpSoudure.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpSoudure.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpSoudure.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpSoudure.FileFolder = Nothing
        Me.ChpSoudure.Format = GaldaNex.TextBoxPlus.FormatType.NUM
        Me.ChpSoudure.FormatNumType = GaldaNex.TextBoxPlus.NumType.DOUBLE
        Me.ChpSoudure.FullfilePath = Nothing
        Me.ChpSoudure.FullFolderPath = Nothing
        Me.ChpSoudure.Location = New System.Drawing.Point(124, 24)
        Me.ChpSoudure.Name = "ChpSoudure"
        Me.ChpSoudure.PrefixFolder = Nothing
        Me.ChpSoudure.PrefixFolderName = Nothing
        Me.ChpSoudure.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpSoudure.Size = New System.Drawing.Size(84, 20)
        Me.ChpSoudure.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpSoudure.TabIndex = 1
        Me.ChpSoudure.Text = "5.00"
        Me.ChpSoudure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpSoudure.TextHold = "5.00"
        Me.ChpSoudure.Value = New Decimal(New Integer() {500, 0, 0, 131072})
        '
        'LblPente
        '
        Me.LblPente.BackColor = System.Drawing.Color.Transparent
        Me.LblPente.Location = New System.Drawing.Point(8, 96)
        Me.LblPente.Name = "LblPente"
        Me.LblPente.Size = New System.Drawing.Size(112, 20)
        Me.LblPente.TabIndex = 6
        Me.LblPente.Text = "Pente"
        Me.LblPente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GridTpe)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(520, 376)
        '
        'GridTpe
        '
        Me.GridTpe.DataSource = Me.BdsPrpTpe
        Me.GridTpe.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraWinGrid_Prp_EuTpe_Band_0.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        Me.GridTpe.DisplayLayout.BandsSerializer.Add(UltraWinGrid_Prp_EuTpe_Band_0)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.Gray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.GridTpe.DisplayLayout.CaptionAppearance = Appearance10
        Me.GridTpe.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridTpe.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridTpe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTpe.Location = New System.Drawing.Point(0, 0)
        Me.GridTpe.Name = "GridTpe"
        Me.GridTpe.Size = New System.Drawing.Size(520, 376)
        Me.GridTpe.TabIndex = 43
        Me.GridTpe.Text = "Liste des diamètres PE"
        Me.GridTpe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BdsPrpTpe
        '
        Me.BdsPrpTpe.DataMember = "Prp_EuTpe"
        Me.BdsPrpTpe.DataSource = Me.Ds_AcDatas
        '
        'Ds_AcDatas
        '
        Me.Ds_AcDatas.DataSetName = "DsAcDatas"
        Me.Ds_AcDatas.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.GrpDossiers)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(520, 376)
        '
        'GrpDossiers
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.GrpDossiers.Appearance = Appearance8
        Me.GrpDossiers.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Far
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.GrpDossiers.ContentAreaAppearance = Appearance9
        Me.GrpDossiers.Controls.Add(Me.GridManchons)
        Me.GrpDossiers.Controls.Add(Me.BtnDirManchon)
        Me.GrpDossiers.Controls.Add(Me.ChpDirManchon)
        Me.GrpDossiers.Controls.Add(Me.LblDirManchon)
        Me.GrpDossiers.Location = New System.Drawing.Point(4, 4)
        Me.GrpDossiers.Name = "GrpDossiers"
        Me.GrpDossiers.Size = New System.Drawing.Size(512, 369)
        Me.GrpDossiers.TabIndex = 2
        Me.GrpDossiers.Text = "Dossier / Références"
        Me.GrpDossiers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'GridManchons
        '
        Me.GridManchons.DataSource = Me.BdsPrpManchons
        Me.GridManchons.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn6.Header.VisiblePosition = 0
        UltraGridColumn7.Header.VisiblePosition = 1
        UltraGridColumn8.Header.VisiblePosition = 2
        UltraWinGrid_Prp_EUTpeManchon_Band_0.Columns.AddRange(New Object() {UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        Me.GridManchons.DisplayLayout.BandsSerializer.Add(UltraWinGrid_Prp_EUTpeManchon_Band_0)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GridManchons.DisplayLayout.CaptionAppearance = Appearance13
        Me.GridManchons.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridManchons.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridManchons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridManchons.Location = New System.Drawing.Point(6, 51)
        Me.GridManchons.Name = "GridManchons"
        Me.GridManchons.Size = New System.Drawing.Size(501, 313)
        Me.GridManchons.TabIndex = 42
        Me.GridManchons.Text = "Manchons électriques PE"
        Me.GridManchons.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BdsPrpManchons
        '
        Me.BdsPrpManchons.DataMember = "Prp_EUTpeManchon"
        Me.BdsPrpManchons.DataSource = Me.Ds_AcDatas
        '
        'BtnDirManchon
        '
        Me.BtnDirManchon.AcceptsFocus = False
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirManchon.Appearance = Appearance11
        Me.BtnDirManchon.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005AnchorTab
        Me.BtnDirManchon.Location = New System.Drawing.Point(482, 25)
        Me.BtnDirManchon.Name = "BtnDirManchon"
        Me.BtnDirManchon.Size = New System.Drawing.Size(24, 20)
        Me.BtnDirManchon.TabIndex = 41
        '
        'ChpDirManchon
        '
        Me.ChpDirManchon.AccessibleDescription = "Dossier Manchons PE"
        Me.ChpDirManchon.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDirManchon.CustomNumFormat = Nothing
        Me.ChpDirManchon.EnabledBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ChpDirManchon.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpDirManchon.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpDirManchon.FileFolder = Nothing
        Me.ChpDirManchon.Format = GaldaNex.TextBoxPlus.FormatType.FOLDER
        Me.ChpDirManchon.FormatNumType = GaldaNex.TextBoxPlus.NumType.NONE
        Me.ChpDirManchon.FullfilePath = Nothing
        Me.ChpDirManchon.FullFolderPath = Nothing
        Me.ChpDirManchon.Location = New System.Drawing.Point(94, 25)
        Me.ChpDirManchon.Name = "ChpDirManchon"
        Me.ChpDirManchon.PrefixFolder = Nothing
        Me.ChpDirManchon.PrefixFolderName = Nothing
        Me.ChpDirManchon.ReadOnlyBackColor = System.Drawing.Color.Red
        Me.ChpDirManchon.Size = New System.Drawing.Size(382, 20)
        Me.ChpDirManchon.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDirManchon.TabIndex = 40
        Me.ChpDirManchon.Text = "C:\"
        Me.ChpDirManchon.TextHold = "C:\"
        Me.ChpDirManchon.Value = Nothing
        '
        'LblDirManchon
        '
        Me.LblDirManchon.BackColor = System.Drawing.Color.Transparent
        Me.LblDirManchon.Location = New System.Drawing.Point(10, 25)
        Me.LblDirManchon.Name = "LblDirManchon"
        Me.LblDirManchon.Size = New System.Drawing.Size(78, 18)
        Me.LblDirManchon.TabIndex = 39
        Me.LblDirManchon.Text = "Dossier"
        Me.LblDirManchon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(520, 376)
        '
        'UltraGroupBox2
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.Appearance = Appearance12
        Me.UltraGroupBox2.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Far
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance14
        Me.UltraGroupBox2.Controls.Add(Me.GridUnions)
        Me.UltraGroupBox2.Controls.Add(Me.BtnDirUnion)
        Me.UltraGroupBox2.Controls.Add(Me.ChpDirUnion)
        Me.UltraGroupBox2.Controls.Add(Me.LblDirUnion)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(512, 369)
        Me.UltraGroupBox2.TabIndex = 3
        Me.UltraGroupBox2.Text = "Dossier / Références"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'GridUnions
        '
        Me.GridUnions.DataSource = Me.BdsPrpUnions
        Me.GridUnions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn9.Header.VisiblePosition = 0
        UltraGridColumn10.Header.VisiblePosition = 1
        UltraGridColumn11.Header.VisiblePosition = 2
        UltraWinGrid_Prp_EuTpeUnion_Band_0.Columns.AddRange(New Object() {UltraGridColumn9, UltraGridColumn10, UltraGridColumn11})
        Me.GridUnions.DisplayLayout.BandsSerializer.Add(UltraWinGrid_Prp_EuTpeUnion_Band_0)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GridUnions.DisplayLayout.CaptionAppearance = Appearance16
        Me.GridUnions.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridUnions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridUnions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridUnions.Location = New System.Drawing.Point(6, 51)
        Me.GridUnions.Name = "GridUnions"
        Me.GridUnions.Size = New System.Drawing.Size(501, 313)
        Me.GridUnions.TabIndex = 43
        Me.GridUnions.Text = "Unions PE"
        Me.GridUnions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BdsPrpUnions
        '
        Me.BdsPrpUnions.DataMember = "Prp_EuTpeUnion"
        Me.BdsPrpUnions.DataSource = Me.Ds_AcDatas
        '
        'BtnDirUnion
        '
        Me.BtnDirUnion.AcceptsFocus = False
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirUnion.Appearance = Appearance15
        Me.BtnDirUnion.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005AnchorTab
        Me.BtnDirUnion.Location = New System.Drawing.Point(482, 25)
        Me.BtnDirUnion.Name = "BtnDirUnion"
        Me.BtnDirUnion.Size = New System.Drawing.Size(24, 20)
        Me.BtnDirUnion.TabIndex = 41
        '
        'ChpDirUnion
        '
        Me.ChpDirUnion.AccessibleDescription = "Dossier Union PE"
        Me.ChpDirUnion.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDirUnion.CustomNumFormat = Nothing
        Me.ChpDirUnion.EnabledBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ChpDirUnion.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpDirUnion.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpDirUnion.FileFolder = Nothing
        Me.ChpDirUnion.Format = GaldaNex.TextBoxPlus.FormatType.FOLDER
        Me.ChpDirUnion.FormatNumType = GaldaNex.TextBoxPlus.NumType.NONE
        Me.ChpDirUnion.FullfilePath = Nothing
        Me.ChpDirUnion.FullFolderPath = Nothing
        Me.ChpDirUnion.Location = New System.Drawing.Point(94, 25)
        Me.ChpDirUnion.Name = "ChpDirUnion"
        Me.ChpDirUnion.PrefixFolder = Nothing
        Me.ChpDirUnion.PrefixFolderName = Nothing
        Me.ChpDirUnion.ReadOnlyBackColor = System.Drawing.Color.Red
        Me.ChpDirUnion.Size = New System.Drawing.Size(382, 20)
        Me.ChpDirUnion.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDirUnion.TabIndex = 40
        Me.ChpDirUnion.Text = "C:\"
        Me.ChpDirUnion.TextHold = "C:\"
        Me.ChpDirUnion.Value = Nothing
        '
        'LblDirUnion
        '
        Me.LblDirUnion.BackColor = System.Drawing.Color.Transparent
        Me.LblDirUnion.Location = New System.Drawing.Point(10, 25)
        Me.LblDirUnion.Name = "LblDirUnion"
        Me.LblDirUnion.Size = New System.Drawing.Size(78, 18)
        Me.LblDirUnion.TabIndex = 39
        Me.LblDirUnion.Text = "Dossier"
        Me.LblDirUnion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005AnchorTab
        Me.BtnAppliquer.Location = New System.Drawing.Point(331, 411)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 6
        Me.BtnAppliquer.Text = "A&ppliquer"
        '
        'Tab
        '
        Me.Tab.BackColorInternal = System.Drawing.Color.Transparent
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab.Controls.Add(Me.UltraTabPageControl4)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(5, 5)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(524, 402)
        Me.Tab.TabIndex = 4
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Options"
        UltraTab2.Key = "TuyauPe"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Tuyau Pe"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Manchons"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Unions"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(520, 376)
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005AnchorTab
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 411)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 7
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005AnchorTab
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(433, 411)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 5
        Me.BtnOk.Text = "O&k"
        '
        'CFOptPrTpe
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(534, 447)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFOptPrTpe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Options Préfabrication Pe"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEtiquette.ResumeLayout(False)
        Me.GrpEtiquette.PerformLayout()
        CType(Me.ChpEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpITP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpITP.ResumeLayout(False)
        Me.GrpITP.PerformLayout()
        CType(Me.GrpTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTP.ResumeLayout(False)
        Me.GrpTP.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.GridTpe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsPrpTpe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.GrpDossiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDossiers.ResumeLayout(False)
        Me.GrpDossiers.PerformLayout()
        CType(Me.GridManchons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsPrpManchons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.GridUnions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsPrpUnions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpITP As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPente As System.Windows.Forms.CheckBox
    Friend WithEvents OptPTS As System.Windows.Forms.CheckBox
    Friend WithEvents OptNoTroncon As System.Windows.Forms.CheckBox
    Friend WithEvents GrpTP As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblSoudure As System.Windows.Forms.Label
    Friend WithEvents ChpPente As GaldaNex.TextBoxPlus
    Friend WithEvents ChpNoTroncon As GaldaNex.TextBoxPlus
    Friend WithEvents LblNoTroncon As System.Windows.Forms.Label
    Friend WithEvents ChpEchEtiq As GaldaNex.TextBoxPlus
    Friend WithEvents LblEchEtiq As System.Windows.Forms.Label
    Friend WithEvents ChpSoudure As GaldaNex.TextBoxPlus
    Friend WithEvents LblPente As System.Windows.Forms.Label
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDistanceCote As System.Windows.Forms.Label
    Friend WithEvents ChpDistanceCote As GaldaNex.TextBoxPlus
    Friend WithEvents OptViewCote As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpDossiers As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnDirManchon As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDirManchon As GaldaNex.TextBoxPlus
    Friend WithEvents LblDirManchon As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnDirUnion As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDirUnion As GaldaNex.TextBoxPlus
    Friend WithEvents LblDirUnion As System.Windows.Forms.Label
    Friend WithEvents GridManchons As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Ds_AcDatas As TelreNex.DsAcDatas
    Friend WithEvents GridUnions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GrpEtiquette As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpEtiquette As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents OptPointEti As System.Windows.Forms.CheckBox
    Friend WithEvents OptInsertEti As System.Windows.Forms.CheckBox
    Friend WithEvents BtnEtiquette As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BdsPrpTpe As System.Windows.Forms.BindingSource
    Friend WithEvents BdsPrpManchons As System.Windows.Forms.BindingSource
    Friend WithEvents BdsPrpUnions As System.Windows.Forms.BindingSource
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GridTpe As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
