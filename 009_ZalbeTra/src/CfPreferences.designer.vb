Imports Infragistics.Win.Misc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFPreferences
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFPreferences))
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpSupport = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDirCatalogues = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDirPercement = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDirBibliothèque = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDirDatas = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnDirCatalogues = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDirPercement = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDirBibliothèque = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDirDatas = New Infragistics.Win.Misc.UltraButton()
        Me.LblDirCatalogues = New System.Windows.Forms.Label()
        Me.OptDossierSELREVEL = New System.Windows.Forms.CheckBox()
        Me.LblDirPercement = New System.Windows.Forms.Label()
        Me.LblDirBibliothèque = New System.Windows.Forms.Label()
        Me.LblDirData = New System.Windows.Forms.Label()
        Me.GrpDossiers = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDirReseau = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDirLocal = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CkReseau = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CkLocal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnDirReseau = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDirLocal = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.OptLoadMnu = New System.Windows.Forms.CheckBox()
        Me.LblLangue = New Infragistics.Win.Misc.UltraLabel()
        Me.LstLangue = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblInsUnits = New Infragistics.Win.Misc.UltraLabel()
        Me.LstInsUnits = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ChpDataBaseVersion = New System.Windows.Forms.TextBox()
        Me.LblDataBaseVersion = New System.Windows.Forms.Label()
        Me.ChpDataBaseOledbProvider = New System.Windows.Forms.TextBox()
        Me.ChpDataBaseFolder = New System.Windows.Forms.TextBox()
        Me.LblDataBaseOledbProvider = New System.Windows.Forms.Label()
        Me.LblDataBaseFolder = New System.Windows.Forms.Label()
        Me.ChpInfoDataBase = New System.Windows.Forms.TextBox()
        Me.LblInfoDataBase = New System.Windows.Forms.Label()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.TabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.TbMain = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDefault = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.GrpSupport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSupport.SuspendLayout()
        CType(Me.ChpDirCatalogues, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDirPercement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDirBibliothèque, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDirDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDossiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDossiers.SuspendLayout()
        CType(Me.ChpDirReseau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDirLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkReseau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.LstLangue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.LstInsUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GrpSupport)
        Me.UltraTabPageControl2.Controls.Add(Me.GrpDossiers)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(445, 245)
        '
        'GrpSupport
        '
        Me.GrpSupport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpSupport.ContentAreaAppearance = Appearance1
        Me.GrpSupport.Controls.Add(Me.ChpDirCatalogues)
        Me.GrpSupport.Controls.Add(Me.ChpDirPercement)
        Me.GrpSupport.Controls.Add(Me.ChpDirBibliothèque)
        Me.GrpSupport.Controls.Add(Me.ChpDirDatas)
        Me.GrpSupport.Controls.Add(Me.BtnDirCatalogues)
        Me.GrpSupport.Controls.Add(Me.BtnDirPercement)
        Me.GrpSupport.Controls.Add(Me.BtnDirBibliothèque)
        Me.GrpSupport.Controls.Add(Me.BtnDirDatas)
        Me.GrpSupport.Controls.Add(Me.LblDirCatalogues)
        Me.GrpSupport.Controls.Add(Me.OptDossierSELREVEL)
        Me.GrpSupport.Controls.Add(Me.LblDirPercement)
        Me.GrpSupport.Controls.Add(Me.LblDirBibliothèque)
        Me.GrpSupport.Controls.Add(Me.LblDirData)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpSupport.HeaderAppearance = Appearance2
        Me.GrpSupport.Location = New System.Drawing.Point(5, 89)
        Me.GrpSupport.Name = "GrpSupport"
        Me.GrpSupport.Size = New System.Drawing.Size(434, 149)
        Me.GrpSupport.TabIndex = 38
        Me.GrpSupport.Text = "Sous-dossiers support"
        Me.GrpSupport.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpDirCatalogues
        '
        Me.ChpDirCatalogues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Me.ChpDirCatalogues.Appearance = Appearance3
        Me.ChpDirCatalogues.BackColor = System.Drawing.Color.White
        Me.ChpDirCatalogues.Location = New System.Drawing.Point(89, 120)
        Me.ChpDirCatalogues.Name = "ChpDirCatalogues"
        Me.ChpDirCatalogues.ReadOnly = True
        Me.ChpDirCatalogues.Size = New System.Drawing.Size(309, 21)
        Me.ChpDirCatalogues.TabIndex = 52
        '
        'ChpDirPercement
        '
        Me.ChpDirPercement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Me.ChpDirPercement.Appearance = Appearance4
        Me.ChpDirPercement.BackColor = System.Drawing.Color.White
        Me.ChpDirPercement.Location = New System.Drawing.Point(89, 96)
        Me.ChpDirPercement.Name = "ChpDirPercement"
        Me.ChpDirPercement.ReadOnly = True
        Me.ChpDirPercement.Size = New System.Drawing.Size(309, 21)
        Me.ChpDirPercement.TabIndex = 51
        '
        'ChpDirBibliothèque
        '
        Me.ChpDirBibliothèque.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Me.ChpDirBibliothèque.Appearance = Appearance5
        Me.ChpDirBibliothèque.BackColor = System.Drawing.Color.White
        Me.ChpDirBibliothèque.Location = New System.Drawing.Point(89, 71)
        Me.ChpDirBibliothèque.Name = "ChpDirBibliothèque"
        Me.ChpDirBibliothèque.ReadOnly = True
        Me.ChpDirBibliothèque.Size = New System.Drawing.Size(309, 21)
        Me.ChpDirBibliothèque.TabIndex = 50
        '
        'ChpDirDatas
        '
        Me.ChpDirDatas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Me.ChpDirDatas.Appearance = Appearance6
        Me.ChpDirDatas.BackColor = System.Drawing.Color.White
        Me.ChpDirDatas.Location = New System.Drawing.Point(89, 47)
        Me.ChpDirDatas.Name = "ChpDirDatas"
        Me.ChpDirDatas.ReadOnly = True
        Me.ChpDirDatas.Size = New System.Drawing.Size(309, 21)
        Me.ChpDirDatas.TabIndex = 49
        '
        'BtnDirCatalogues
        '
        Me.BtnDirCatalogues.AcceptsFocus = False
        Me.BtnDirCatalogues.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirCatalogues.Appearance = Appearance7
        Me.BtnDirCatalogues.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDirCatalogues.Location = New System.Drawing.Point(405, 120)
        Me.BtnDirCatalogues.Name = "BtnDirCatalogues"
        Me.BtnDirCatalogues.Size = New System.Drawing.Size(24, 20)
        Me.BtnDirCatalogues.TabIndex = 48
        '
        'BtnDirPercement
        '
        Me.BtnDirPercement.AcceptsFocus = False
        Me.BtnDirPercement.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirPercement.Appearance = Appearance8
        Me.BtnDirPercement.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDirPercement.Location = New System.Drawing.Point(405, 96)
        Me.BtnDirPercement.Name = "BtnDirPercement"
        Me.BtnDirPercement.Size = New System.Drawing.Size(24, 20)
        Me.BtnDirPercement.TabIndex = 47
        '
        'BtnDirBibliothèque
        '
        Me.BtnDirBibliothèque.AcceptsFocus = False
        Me.BtnDirBibliothèque.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirBibliothèque.Appearance = Appearance9
        Me.BtnDirBibliothèque.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDirBibliothèque.Location = New System.Drawing.Point(405, 72)
        Me.BtnDirBibliothèque.Name = "BtnDirBibliothèque"
        Me.BtnDirBibliothèque.Size = New System.Drawing.Size(25, 20)
        Me.BtnDirBibliothèque.TabIndex = 46
        '
        'BtnDirDatas
        '
        Me.BtnDirDatas.AcceptsFocus = False
        Me.BtnDirDatas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirDatas.Appearance = Appearance10
        Me.BtnDirDatas.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDirDatas.Location = New System.Drawing.Point(405, 48)
        Me.BtnDirDatas.Name = "BtnDirDatas"
        Me.BtnDirDatas.Size = New System.Drawing.Size(24, 20)
        Me.BtnDirDatas.TabIndex = 45
        '
        'LblDirCatalogues
        '
        Me.LblDirCatalogues.BackColor = System.Drawing.Color.Transparent
        Me.LblDirCatalogues.Location = New System.Drawing.Point(5, 120)
        Me.LblDirCatalogues.Name = "LblDirCatalogues"
        Me.LblDirCatalogues.Size = New System.Drawing.Size(78, 18)
        Me.LblDirCatalogues.TabIndex = 43
        Me.LblDirCatalogues.Text = "Catalogues"
        Me.LblDirCatalogues.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptDossierSELREVEL
        '
        Me.OptDossierSELREVEL.BackColor = System.Drawing.Color.Transparent
        Me.OptDossierSELREVEL.Checked = True
        Me.OptDossierSELREVEL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptDossierSELREVEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptDossierSELREVEL.Location = New System.Drawing.Point(8, 21)
        Me.OptDossierSELREVEL.Name = "OptDossierSELREVEL"
        Me.OptDossierSELREVEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptDossierSELREVEL.Size = New System.Drawing.Size(376, 21)
        Me.OptDossierSELREVEL.TabIndex = 33
        Me.OptDossierSELREVEL.TabStop = False
        Me.OptDossierSELREVEL.Text = "Rechercher à partir du dossier support SELREVEL"
        Me.OptDossierSELREVEL.UseVisualStyleBackColor = False
        '
        'LblDirPercement
        '
        Me.LblDirPercement.BackColor = System.Drawing.Color.Transparent
        Me.LblDirPercement.Location = New System.Drawing.Point(5, 96)
        Me.LblDirPercement.Name = "LblDirPercement"
        Me.LblDirPercement.Size = New System.Drawing.Size(78, 18)
        Me.LblDirPercement.TabIndex = 41
        Me.LblDirPercement.Text = "Percements"
        Me.LblDirPercement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDirBibliothèque
        '
        Me.LblDirBibliothèque.BackColor = System.Drawing.Color.Transparent
        Me.LblDirBibliothèque.Location = New System.Drawing.Point(5, 72)
        Me.LblDirBibliothèque.Name = "LblDirBibliothèque"
        Me.LblDirBibliothèque.Size = New System.Drawing.Size(78, 18)
        Me.LblDirBibliothèque.TabIndex = 39
        Me.LblDirBibliothèque.Text = "Bibliothèque"
        Me.LblDirBibliothèque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDirData
        '
        Me.LblDirData.BackColor = System.Drawing.Color.Transparent
        Me.LblDirData.Location = New System.Drawing.Point(5, 48)
        Me.LblDirData.Name = "LblDirData"
        Me.LblDirData.Size = New System.Drawing.Size(78, 18)
        Me.LblDirData.TabIndex = 37
        Me.LblDirData.Text = "Datas"
        Me.LblDirData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpDossiers
        '
        Me.GrpDossiers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpDossiers.ContentAreaAppearance = Appearance11
        Me.GrpDossiers.Controls.Add(Me.ChpDirReseau)
        Me.GrpDossiers.Controls.Add(Me.ChpDirLocal)
        Me.GrpDossiers.Controls.Add(Me.CkReseau)
        Me.GrpDossiers.Controls.Add(Me.CkLocal)
        Me.GrpDossiers.Controls.Add(Me.BtnDirReseau)
        Me.GrpDossiers.Controls.Add(Me.BtnDirLocal)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.Gray
        Appearance12.BackGradientStyle = CType(35, Infragistics.Win.GradientStyle)
        Appearance12.ForeColor = System.Drawing.Color.White
        Me.GrpDossiers.HeaderAppearance = Appearance12
        Me.GrpDossiers.Location = New System.Drawing.Point(5, 5)
        Me.GrpDossiers.Name = "GrpDossiers"
        Me.GrpDossiers.Size = New System.Drawing.Size(434, 78)
        Me.GrpDossiers.TabIndex = 37
        Me.GrpDossiers.Text = "Dossier support SELREVEL"
        Me.GrpDossiers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpDirReseau
        '
        Me.ChpDirReseau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Me.ChpDirReseau.Appearance = Appearance13
        Me.ChpDirReseau.BackColor = System.Drawing.Color.White
        Me.ChpDirReseau.Location = New System.Drawing.Point(89, 50)
        Me.ChpDirReseau.Name = "ChpDirReseau"
        Me.ChpDirReseau.ReadOnly = True
        Me.ChpDirReseau.Size = New System.Drawing.Size(309, 21)
        Me.ChpDirReseau.TabIndex = 43
        '
        'ChpDirLocal
        '
        Me.ChpDirLocal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Me.ChpDirLocal.Appearance = Appearance14
        Me.ChpDirLocal.BackColor = System.Drawing.Color.White
        Me.ChpDirLocal.Location = New System.Drawing.Point(89, 23)
        Me.ChpDirLocal.Name = "ChpDirLocal"
        Me.ChpDirLocal.ReadOnly = True
        Me.ChpDirLocal.Size = New System.Drawing.Size(309, 21)
        Me.ChpDirLocal.TabIndex = 42
        '
        'CkReseau
        '
        Me.CkReseau.BackColor = System.Drawing.Color.Transparent
        Me.CkReseau.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkReseau.Location = New System.Drawing.Point(5, 50)
        Me.CkReseau.Name = "CkReseau"
        Me.CkReseau.Size = New System.Drawing.Size(78, 20)
        Me.CkReseau.TabIndex = 41
        Me.CkReseau.Text = "Réseau"
        '
        'CkLocal
        '
        Me.CkLocal.BackColor = System.Drawing.Color.Transparent
        Me.CkLocal.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkLocal.Location = New System.Drawing.Point(5, 25)
        Me.CkLocal.Name = "CkLocal"
        Me.CkLocal.Size = New System.Drawing.Size(78, 19)
        Me.CkLocal.TabIndex = 40
        Me.CkLocal.Text = "Local"
        '
        'BtnDirReseau
        '
        Me.BtnDirReseau.AcceptsFocus = False
        Me.BtnDirReseau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirReseau.Appearance = Appearance15
        Me.BtnDirReseau.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDirReseau.Location = New System.Drawing.Point(405, 50)
        Me.BtnDirReseau.Name = "BtnDirReseau"
        Me.BtnDirReseau.Size = New System.Drawing.Size(24, 20)
        Me.BtnDirReseau.TabIndex = 39
        '
        'BtnDirLocal
        '
        Me.BtnDirLocal.AcceptsFocus = False
        Me.BtnDirLocal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirLocal.Appearance = Appearance16
        Me.BtnDirLocal.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDirLocal.Location = New System.Drawing.Point(405, 24)
        Me.BtnDirLocal.Name = "BtnDirLocal"
        Me.BtnDirLocal.Size = New System.Drawing.Size(24, 20)
        Me.BtnDirLocal.TabIndex = 36
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.OptLoadMnu)
        Me.UltraTabPageControl1.Controls.Add(Me.LblLangue)
        Me.UltraTabPageControl1.Controls.Add(Me.LstLangue)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(445, 245)
        '
        'OptLoadMnu
        '
        Me.OptLoadMnu.BackColor = System.Drawing.Color.Transparent
        Me.OptLoadMnu.Checked = True
        Me.OptLoadMnu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptLoadMnu.Enabled = False
        Me.OptLoadMnu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptLoadMnu.Location = New System.Drawing.Point(8, 36)
        Me.OptLoadMnu.Name = "OptLoadMnu"
        Me.OptLoadMnu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptLoadMnu.Size = New System.Drawing.Size(395, 21)
        Me.OptLoadMnu.TabIndex = 8
        Me.OptLoadMnu.TabStop = False
        Me.OptLoadMnu.Text = "Charge le menu correspondant à la langue"
        Me.OptLoadMnu.UseVisualStyleBackColor = False
        '
        'LblLangue
        '
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblLangue.Appearance = Appearance17
        Me.LblLangue.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLangue.Location = New System.Drawing.Point(8, 8)
        Me.LblLangue.Name = "LblLangue"
        Me.LblLangue.Size = New System.Drawing.Size(165, 22)
        Me.LblLangue.TabIndex = 1
        Me.LblLangue.Text = "Langue"
        '
        'LstLangue
        '
        Me.LstLangue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstLangue.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstLangue.Enabled = False
        UltraValueListItem7.DataValue = CType(0, Short)
        UltraValueListItem7.DisplayText = "Not Language"
        Me.LstLangue.Items.AddRange(New Infragistics.Win.ValueListItem() {UltraValueListItem7})
        Me.LstLangue.Location = New System.Drawing.Point(279, 10)
        Me.LstLangue.Name = "LstLangue"
        Me.LstLangue.Size = New System.Drawing.Size(160, 21)
        Me.LstLangue.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.LblInsUnits)
        Me.UltraTabPageControl3.Controls.Add(Me.LstInsUnits)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(445, 245)
        '
        'LblInsUnits
        '
        Appearance18.TextVAlignAsString = "Middle"
        Me.LblInsUnits.Appearance = Appearance18
        Me.LblInsUnits.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblInsUnits.Location = New System.Drawing.Point(8, 8)
        Me.LblInsUnits.Name = "LblInsUnits"
        Me.LblInsUnits.Size = New System.Drawing.Size(229, 22)
        Me.LblInsUnits.TabIndex = 5
        Me.LblInsUnits.Text = "Echelle / Unité du dessin par défaut"
        '
        'LstInsUnits
        '
        Me.LstInsUnits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstInsUnits.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstInsUnits.Location = New System.Drawing.Point(279, 8)
        Me.LstInsUnits.Name = "LstInsUnits"
        Me.LstInsUnits.Size = New System.Drawing.Size(160, 21)
        Me.LstInsUnits.TabIndex = 4
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.ChpDataBaseVersion)
        Me.UltraTabPageControl4.Controls.Add(Me.LblDataBaseVersion)
        Me.UltraTabPageControl4.Controls.Add(Me.ChpDataBaseOledbProvider)
        Me.UltraTabPageControl4.Controls.Add(Me.ChpDataBaseFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.LblDataBaseOledbProvider)
        Me.UltraTabPageControl4.Controls.Add(Me.LblDataBaseFolder)
        Me.UltraTabPageControl4.Controls.Add(Me.ChpInfoDataBase)
        Me.UltraTabPageControl4.Controls.Add(Me.LblInfoDataBase)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(445, 245)
        '
        'ChpDataBaseVersion
        '
        Me.ChpDataBaseVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDataBaseVersion.BackColor = System.Drawing.Color.White
        Me.ChpDataBaseVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChpDataBaseVersion.Location = New System.Drawing.Point(100, 109)
        Me.ChpDataBaseVersion.Name = "ChpDataBaseVersion"
        Me.ChpDataBaseVersion.ReadOnly = True
        Me.ChpDataBaseVersion.Size = New System.Drawing.Size(340, 20)
        Me.ChpDataBaseVersion.TabIndex = 7
        '
        'LblDataBaseVersion
        '
        Me.LblDataBaseVersion.AutoSize = True
        Me.LblDataBaseVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblDataBaseVersion.Location = New System.Drawing.Point(4, 111)
        Me.LblDataBaseVersion.Name = "LblDataBaseVersion"
        Me.LblDataBaseVersion.Size = New System.Drawing.Size(42, 13)
        Me.LblDataBaseVersion.TabIndex = 6
        Me.LblDataBaseVersion.Text = "Version"
        '
        'ChpDataBaseOledbProvider
        '
        Me.ChpDataBaseOledbProvider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDataBaseOledbProvider.BackColor = System.Drawing.Color.White
        Me.ChpDataBaseOledbProvider.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChpDataBaseOledbProvider.Location = New System.Drawing.Point(100, 84)
        Me.ChpDataBaseOledbProvider.Name = "ChpDataBaseOledbProvider"
        Me.ChpDataBaseOledbProvider.ReadOnly = True
        Me.ChpDataBaseOledbProvider.Size = New System.Drawing.Size(340, 20)
        Me.ChpDataBaseOledbProvider.TabIndex = 5
        '
        'ChpDataBaseFolder
        '
        Me.ChpDataBaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDataBaseFolder.BackColor = System.Drawing.Color.White
        Me.ChpDataBaseFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChpDataBaseFolder.Location = New System.Drawing.Point(100, 59)
        Me.ChpDataBaseFolder.Name = "ChpDataBaseFolder"
        Me.ChpDataBaseFolder.ReadOnly = True
        Me.ChpDataBaseFolder.Size = New System.Drawing.Size(340, 20)
        Me.ChpDataBaseFolder.TabIndex = 4
        '
        'LblDataBaseOledbProvider
        '
        Me.LblDataBaseOledbProvider.AutoSize = True
        Me.LblDataBaseOledbProvider.BackColor = System.Drawing.Color.Transparent
        Me.LblDataBaseOledbProvider.Location = New System.Drawing.Point(4, 86)
        Me.LblDataBaseOledbProvider.Name = "LblDataBaseOledbProvider"
        Me.LblDataBaseOledbProvider.Size = New System.Drawing.Size(74, 13)
        Me.LblDataBaseOledbProvider.TabIndex = 3
        Me.LblDataBaseOledbProvider.Text = "OledbProvider"
        '
        'LblDataBaseFolder
        '
        Me.LblDataBaseFolder.AutoSize = True
        Me.LblDataBaseFolder.BackColor = System.Drawing.Color.Transparent
        Me.LblDataBaseFolder.Location = New System.Drawing.Point(4, 61)
        Me.LblDataBaseFolder.Name = "LblDataBaseFolder"
        Me.LblDataBaseFolder.Size = New System.Drawing.Size(42, 13)
        Me.LblDataBaseFolder.TabIndex = 2
        Me.LblDataBaseFolder.Text = "Dossier"
        '
        'ChpInfoDataBase
        '
        Me.ChpInfoDataBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpInfoDataBase.BackColor = System.Drawing.Color.White
        Me.ChpInfoDataBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChpInfoDataBase.Location = New System.Drawing.Point(4, 30)
        Me.ChpInfoDataBase.Name = "ChpInfoDataBase"
        Me.ChpInfoDataBase.ReadOnly = True
        Me.ChpInfoDataBase.Size = New System.Drawing.Size(436, 20)
        Me.ChpInfoDataBase.TabIndex = 1
        Me.ChpInfoDataBase.Text = "..."
        '
        'LblInfoDataBase
        '
        Me.LblInfoDataBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblInfoDataBase.BackColor = System.Drawing.Color.Transparent
        Me.LblInfoDataBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInfoDataBase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblInfoDataBase.Location = New System.Drawing.Point(4, 10)
        Me.LblInfoDataBase.Name = "LblInfoDataBase"
        Me.LblInfoDataBase.Size = New System.Drawing.Size(436, 18)
        Me.LblInfoDataBase.TabIndex = 0
        Me.LblInfoDataBase.Text = "Information de connection de la base donnée SELREVEL"
        Me.LblInfoDataBase.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(4, 283)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 5
        Me.BtnAnnuler.Text = "&Annuler"
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(357, 283)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "O&k"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TabMain
        '
        Me.TabMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabMain.Controls.Add(Me.TbMain)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl1)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl2)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl3)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl4)
        Me.TabMain.Location = New System.Drawing.Point(4, 6)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SharedControlsPage = Me.TbMain
        Me.TabMain.Size = New System.Drawing.Size(449, 271)
        Me.TabMain.TabIndex = 6
        UltraTab1.Key = "Folders"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Dossiers"
        UltraTab2.Key = "Language"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Language"
        UltraTab2.Visible = False
        UltraTab3.Key = "InsUnits"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Echelle / Unité"
        UltraTab4.Key = "DataBaseInfo"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Info DataBase"
        UltraTab4.ToolTipText = "Information de connection de la base de données SELREVEL"
        Me.TabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.TabMain.ViewStyle = CType(1, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'TbMain
        '
        Me.TbMain.Location = New System.Drawing.Point(-10000, -10000)
        Me.TbMain.Name = "TbMain"
        Me.TbMain.Size = New System.Drawing.Size(445, 245)
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAppliquer.Enabled = False
        Me.BtnAppliquer.Location = New System.Drawing.Point(255, 283)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 7
        Me.BtnAppliquer.Text = "A&ppliquer"
        Me.BtnAppliquer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnDefault
        '
        Me.BtnDefault.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDefault.Location = New System.Drawing.Point(106, 283)
        Me.BtnDefault.Name = "BtnDefault"
        Me.BtnDefault.Size = New System.Drawing.Size(96, 32)
        Me.BtnDefault.TabIndex = 8
        Me.BtnDefault.Text = "&Défaut"
        Me.BtnDefault.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CFPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(458, 322)
        Me.Controls.Add(Me.BtnDefault)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(688, 361)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(474, 361)
        Me.Name = "CFPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Préférences SELREVEL"
        Me.TopMost = True
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.GrpSupport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSupport.ResumeLayout(False)
        Me.GrpSupport.PerformLayout()
        CType(Me.ChpDirCatalogues, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDirPercement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDirBibliothèque, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDirDatas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDossiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDossiers.ResumeLayout(False)
        Me.GrpDossiers.PerformLayout()
        CType(Me.ChpDirReseau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDirLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkReseau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkLocal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.LstLangue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.LstInsUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As UltraButton
    Friend WithEvents BtnOk As UltraButton
    Friend WithEvents TabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents TbMain As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LstLangue As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblLangue As Infragistics.Win.Misc.UltraLabel
    Public WithEvents OptLoadMnu As CheckBox
    Friend WithEvents BtnAppliquer As UltraButton
    Friend WithEvents GrpDossiers As UltraGroupBox
    Friend WithEvents GrpSupport As UltraGroupBox
    Friend WithEvents BtnDirCatalogues As UltraButton
    Friend WithEvents BtnDirPercement As UltraButton
    Friend WithEvents BtnDirBibliothèque As UltraButton
    Friend WithEvents BtnDirDatas As UltraButton
    Friend WithEvents LblDirCatalogues As Label
    Friend WithEvents LblDirPercement As Label
    Friend WithEvents LblDirBibliothèque As Label
    Friend WithEvents LblDirData As Label
    Friend WithEvents BtnDirReseau As UltraButton
    Friend WithEvents BtnDirLocal As UltraButton
    Public WithEvents OptDossierSELREVEL As CheckBox
    Friend WithEvents CkReseau As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CkLocal As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblInsUnits As UltraLabel
    Friend WithEvents LstInsUnits As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnDefault As UltraButton
    Friend WithEvents ChpDirCatalogues As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDirPercement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDirBibliothèque As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDirDatas As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDirReseau As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDirLocal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblInfoDataBase As Label
    Friend WithEvents ChpInfoDataBase As TextBox
    Friend WithEvents ChpDataBaseFolder As TextBox
    Friend WithEvents LblDataBaseOledbProvider As Label
    Friend WithEvents LblDataBaseFolder As Label
    Friend WithEvents ChpDataBaseVersion As TextBox
    Friend WithEvents LblDataBaseVersion As Label
    Friend WithEvents ChpDataBaseOledbProvider As TextBox
End Class
