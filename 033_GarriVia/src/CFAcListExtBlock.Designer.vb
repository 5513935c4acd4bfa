<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcListExtBlock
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcListExtBlock))
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("DwgFileName")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Date")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Position")
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.Lw = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.BtnActualise = New Infragistics.Win.Misc.UltraButton()
        CType(Me.Lw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(381, 320)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(108, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Fermer"
        '
        'Lw
        '
        Me.Lw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lw.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.Lw.ItemSettings.DefaultImage = CType(resources.GetObject("Lw.ItemSettings.DefaultImage"), System.Drawing.Image)
        Me.Lw.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.Single
        Me.Lw.Location = New System.Drawing.Point(5, 5)
        Me.Lw.MainColumn.AllowSizing = Infragistics.Win.DefaultableBoolean.[False]
        Me.Lw.MainColumn.DataType = GetType(String)
        Me.Lw.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        Me.Lw.MainColumn.Text = "Nom du bloc"
        Me.Lw.MainColumn.VisiblePositionInDetailsView = 0
        Me.Lw.MainColumn.Width = 200
        Me.Lw.Name = "Lw"
        Me.Lw.Size = New System.Drawing.Size(484, 309)
        UltraListViewSubItemColumn1.DataType = GetType(String)
        UltraListViewSubItemColumn1.Key = "DwgFileName"
        UltraListViewSubItemColumn1.Text = "Nom du Fichier"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn1.Width = 200
        UltraListViewSubItemColumn2.AllowSizing = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn2.DataType = GetType(Date)
        UltraListViewSubItemColumn2.Format = "dd.MM.yyyy"
        UltraListViewSubItemColumn2.Key = "Date"
        UltraListViewSubItemColumn2.Text = "Date"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn2.Width = 100
        UltraListViewSubItemColumn3.DataType = GetType(Integer)
        UltraListViewSubItemColumn3.Key = "Position"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 2
        Me.Lw.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
        Me.Lw.TabIndex = 2
        Me.Lw.Text = "Liste des Blocs"
        Me.Lw.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.Lw.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeFirstColumn
        Me.Lw.ViewSettingsDetails.FullRowSelect = True
        Me.Lw.ViewSettingsDetails.ImageList = Me.ImageList1
        Me.Lw.ViewSettingsDetails.ImageSize = New System.Drawing.Size(32, 32)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Dynamic.ico")
        Me.ImageList1.Images.SetKeyName(1, "Block.ico")
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 358)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.CursorPosition
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Button
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Button
        UltraStatusPanel3.Key = "ProgressBar"
        Appearance1.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel3.ProgressBarInfo.Appearance = Appearance1
        UltraStatusPanel3.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Marquee
        UltraStatusPanel3.ProgressBarInfo.Value = 50
        UltraStatusPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel3.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3})
        Me.StatusBar.Size = New System.Drawing.Size(492, 23)
        Me.StatusBar.TabIndex = 34
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'BtnActualise
        '
        Me.BtnActualise.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnActualise.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013
        Me.BtnActualise.Location = New System.Drawing.Point(267, 320)
        Me.BtnActualise.Name = "BtnActualise"
        Me.BtnActualise.Size = New System.Drawing.Size(108, 32)
        Me.BtnActualise.TabIndex = 35
        Me.BtnActualise.Text = "&Actualise"
        '
        'CFAcListExtBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(492, 381)
        Me.Controls.Add(Me.BtnActualise)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Lw)
        Me.Controls.Add(Me.BtnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "CFAcListExtBlock"
        Me.Text = " Liste des Blocs dans un fichier externe"
        CType(Me.Lw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lw As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents BtnActualise As Infragistics.Win.Misc.UltraButton
End Class
