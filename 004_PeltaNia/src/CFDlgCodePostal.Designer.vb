<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFDlgCodePostal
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDlgCodePostal))
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Ville")
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxSetDefautUnité = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem
        Me.ListView = New Infragistics.Win.UltraWinListView.UltraListView
        Me.CtxMenuStrip.SuspendLayout()
        CType(Me.ListView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtxMenuStrip
        '
        Me.CtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxSetDefautUnité, Me.ToolStripSeparator1, Me.CtxSupprimer})
        Me.CtxMenuStrip.Name = "CtxMenuStrip"
        Me.CtxMenuStrip.Size = New System.Drawing.Size(194, 54)
        '
        'CtxSetDefautUnité
        '
        Me.CtxSetDefautUnité.Image = CType(resources.GetObject("CtxSetDefautUnité.Image"), System.Drawing.Image)
        Me.CtxSetDefautUnité.Name = "CtxSetDefautUnité"
        Me.CtxSetDefautUnité.Size = New System.Drawing.Size(193, 22)
        Me.CtxSetDefautUnité.Text = "Set les Unités par défaut"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(190, 6)
        '
        'CtxSupprimer
        '
        Me.CtxSupprimer.Image = CType(resources.GetObject("CtxSupprimer.Image"), System.Drawing.Image)
        Me.CtxSupprimer.Name = "CtxSupprimer"
        Me.CtxSupprimer.Size = New System.Drawing.Size(193, 22)
        Me.CtxSupprimer.Text = "Supprimer"
        '
        'ListView
        '
        Me.ListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ListView.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.ListView.ItemSettings.DefaultImage = My.Resources.Resources.ItemSelected
        Me.ListView.Location = New System.Drawing.Point(0, 0)
        Me.ListView.MainColumn.Key = "Cp"
        Me.ListView.MainColumn.Width = 100
        Me.ListView.Name = "ListView"
        Me.ListView.Size = New System.Drawing.Size(294, 175)
        UltraListViewSubItemColumn1.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn1.AllowSizing = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn1.Key = "Ville"
        UltraListViewSubItemColumn1.Width = 190
        Me.ListView.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1})
        Me.ListView.TabIndex = 1
        Me.ListView.Text = "ListView"
        Me.ListView.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.ListView.ViewSettingsDetails.AllowColumnMoving = False
        Me.ListView.ViewSettingsDetails.AllowColumnSizing = False
        Me.ListView.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.ListView.ViewSettingsDetails.FullRowSelect = True
        '
        'CFDlgCodePostal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(294, 175)
        Me.Controls.Add(Me.ListView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFDlgCodePostal"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sélectionnez dans la liste"
        Me.CtxMenuStrip.ResumeLayout(False)
        CType(Me.ListView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxSetDefautUnité As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView As Infragistics.Win.UltraWinListView.UltraListView
End Class
