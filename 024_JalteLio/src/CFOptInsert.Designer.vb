<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFOptInsert
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButtonLayers As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Layers")
        Me.CkInsToLayer = New System.Windows.Forms.CheckBox()
        Me.CkRotate = New System.Windows.Forms.CheckBox()
        Me.CkMirror = New System.Windows.Forms.CheckBox()
        Me.CkMove = New System.Windows.Forms.CheckBox()
        Me.CkMoveRef = New System.Windows.Forms.CheckBox()
        Me.CkExplode = New System.Windows.Forms.CheckBox()
        Me.CkPTSmode = New System.Windows.Forms.CheckBox()
        Me.CkOsmode = New System.Windows.Forms.CheckBox()
        Me.CkPolarAng = New System.Windows.Forms.CheckBox()
        Me.CkSoudure = New System.Windows.Forms.CheckBox()
        Me.ChpXRef = New System.Windows.Forms.NumericUpDown()
        Me.ChpYRef = New System.Windows.Forms.NumericUpDown()
        Me.ChpOSMODE = New System.Windows.Forms.NumericUpDown()
        Me.ChpPOLARANG = New System.Windows.Forms.NumericUpDown()
        Me.LblXRef = New System.Windows.Forms.Label()
        Me.LblYRef = New System.Windows.Forms.Label()
        Me.CbInsItemName = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        CType(Me.ChpXRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpYRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpOSMODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPOLARANG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CkInsToLayer
        '
        Me.CkInsToLayer.Location = New System.Drawing.Point(10, 12)
        Me.CkInsToLayer.Name = "CkInsToLayer"
        Me.CkInsToLayer.Size = New System.Drawing.Size(200, 22)
        Me.CkInsToLayer.TabIndex = 0
        Me.CkInsToLayer.Text = "Insérer sur le calque"
        Me.CbInsItemName.ButtonsRight.Add(EditorButtonLayers)
        Me.CbInsItemName.Enabled = False
        '
        'CbInsItemName
        '
        Me.CbInsItemName.Location = New System.Drawing.Point(30, 38)
        Me.CbInsItemName.Name = "CbInsItemName"
        Me.CbInsItemName.Size = New System.Drawing.Size(300, 22)
        Me.CbInsItemName.TabIndex = 1
        '
        'CkRotate
        '
        Me.CkRotate.Location = New System.Drawing.Point(10, 72)
        Me.CkRotate.Name = "CkRotate"
        Me.CkRotate.Size = New System.Drawing.Size(230, 22)
        Me.CkRotate.TabIndex = 2
        Me.CkRotate.Text = "Rotation"
        '
        'CkMirror
        '
        Me.CkMirror.Location = New System.Drawing.Point(10, 96)
        Me.CkMirror.Name = "CkMirror"
        Me.CkMirror.Size = New System.Drawing.Size(230, 22)
        Me.CkMirror.TabIndex = 3
        Me.CkMirror.Text = "Miroir"
        '
        'CkMove
        '
        Me.CkMove.Location = New System.Drawing.Point(10, 120)
        Me.CkMove.Name = "CkMove"
        Me.CkMove.Size = New System.Drawing.Size(230, 22)
        Me.CkMove.TabIndex = 4
        Me.CkMove.Text = "Déplacer"
        '
        'CkMoveRef
        '
        Me.CkMoveRef.Location = New System.Drawing.Point(10, 144)
        Me.CkMoveRef.Name = "CkMoveRef"
        Me.CkMoveRef.Size = New System.Drawing.Size(230, 22)
        Me.CkMoveRef.TabIndex = 5
        Me.CkMoveRef.Text = "Déplacer au point de référence"
        '
        'CkExplode
        '
        Me.CkExplode.Location = New System.Drawing.Point(10, 220)
        Me.CkExplode.Name = "CkExplode"
        Me.CkExplode.Size = New System.Drawing.Size(230, 22)
        Me.CkExplode.TabIndex = 6
        Me.CkExplode.Text = "Décomposer"
        '
        'CkPTSmode
        '
        Me.CkPTSmode.Location = New System.Drawing.Point(10, 244)
        Me.CkPTSmode.Name = "CkPTSmode"
        Me.CkPTSmode.Size = New System.Drawing.Size(230, 22)
        Me.CkPTSmode.TabIndex = 7
        Me.CkPTSmode.Text = "Mode points (PTSMODE)"
        '
        'CkOsmode
        '
        Me.CkOsmode.Location = New System.Drawing.Point(10, 268)
        Me.CkOsmode.Name = "CkOsmode"
        Me.CkOsmode.Size = New System.Drawing.Size(230, 22)
        Me.CkOsmode.TabIndex = 8
        Me.CkOsmode.Text = "Accrochage objet (OSMODE) :"
        '
        'CkPolarAng
        '
        Me.CkPolarAng.Location = New System.Drawing.Point(10, 292)
        Me.CkPolarAng.Name = "CkPolarAng"
        Me.CkPolarAng.Size = New System.Drawing.Size(230, 22)
        Me.CkPolarAng.TabIndex = 9
        Me.CkPolarAng.Text = "Angle polaire (POLARANG) :"
        '
        'CkSoudure
        '
        Me.CkSoudure.Location = New System.Drawing.Point(10, 316)
        Me.CkSoudure.Name = "CkSoudure"
        Me.CkSoudure.Size = New System.Drawing.Size(230, 22)
        Me.CkSoudure.TabIndex = 10
        Me.CkSoudure.Text = "Soudure"
        '
        'LblXRef
        '
        Me.LblXRef.Location = New System.Drawing.Point(30, 170)
        Me.LblXRef.Name = "LblXRef"
        Me.LblXRef.Size = New System.Drawing.Size(160, 20)
        Me.LblXRef.TabIndex = 11
        Me.LblXRef.Text = "X référence :"
        '
        'LblYRef
        '
        Me.LblYRef.Location = New System.Drawing.Point(30, 194)
        Me.LblYRef.Name = "LblYRef"
        Me.LblYRef.Size = New System.Drawing.Size(160, 20)
        Me.LblYRef.TabIndex = 12
        Me.LblYRef.Text = "Y référence :"
        Me.ChpXRef.DecimalPlaces = 3
        Me.ChpXRef.Minimum = New Decimal(-100000)
        Me.ChpXRef.Maximum = New Decimal(100000)
        '
        'ChpXRef
        '
        Me.ChpXRef.Location = New System.Drawing.Point(200, 168)
        Me.ChpXRef.Name = "ChpXRef"
        Me.ChpXRef.Size = New System.Drawing.Size(110, 22)
        Me.ChpXRef.TabIndex = 13
        Me.ChpYRef.DecimalPlaces = 3
        Me.ChpYRef.Minimum = New Decimal(-100000)
        Me.ChpYRef.Maximum = New Decimal(100000)
        '
        'ChpYRef
        '
        Me.ChpYRef.Location = New System.Drawing.Point(200, 192)
        Me.ChpYRef.Name = "ChpYRef"
        Me.ChpYRef.Size = New System.Drawing.Size(110, 22)
        Me.ChpYRef.TabIndex = 14
        Me.ChpOSMODE.DecimalPlaces = 0
        Me.ChpOSMODE.Minimum = New Decimal(0)
        Me.ChpOSMODE.Maximum = New Decimal(32767)
        '
        'ChpOSMODE
        '
        Me.ChpOSMODE.Location = New System.Drawing.Point(240, 266)
        Me.ChpOSMODE.Name = "ChpOSMODE"
        Me.ChpOSMODE.Size = New System.Drawing.Size(110, 22)
        Me.ChpOSMODE.TabIndex = 15
        Me.ChpPOLARANG.DecimalPlaces = 2
        Me.ChpPOLARANG.Minimum = New Decimal(0)
        Me.ChpPOLARANG.Maximum = New Decimal(360)
        '
        'ChpPOLARANG
        '
        Me.ChpPOLARANG.Location = New System.Drawing.Point(240, 290)
        Me.ChpPOLARANG.Name = "ChpPOLARANG"
        Me.ChpPOLARANG.Size = New System.Drawing.Size(110, 22)
        Me.ChpPOLARANG.TabIndex = 16
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.None
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(160, 352)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(80, 26)
        Me.BtnOk.TabIndex = 17
        Me.BtnOk.Text = "OK"
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(250, 352)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(80, 26)
        Me.BtnCancel.TabIndex = 18
        Me.BtnCancel.Text = "Annuler"
        '
        'CFOptInsert
        '
        Me.AcceptButton = Me.BtnOk
        Me.CancelButton = Me.BtnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 388)
        Me.Controls.Add(Me.CkInsToLayer)
        Me.Controls.Add(Me.CkRotate)
        Me.Controls.Add(Me.CkMirror)
        Me.Controls.Add(Me.CkMove)
        Me.Controls.Add(Me.CkMoveRef)
        Me.Controls.Add(Me.CkExplode)
        Me.Controls.Add(Me.CkPTSmode)
        Me.Controls.Add(Me.CkOsmode)
        Me.Controls.Add(Me.CkPolarAng)
        Me.Controls.Add(Me.CkSoudure)
        Me.Controls.Add(Me.ChpXRef)
        Me.Controls.Add(Me.ChpYRef)
        Me.Controls.Add(Me.ChpOSMODE)
        Me.Controls.Add(Me.ChpPOLARANG)
        Me.Controls.Add(Me.LblXRef)
        Me.Controls.Add(Me.LblYRef)
        Me.Controls.Add(Me.CbInsItemName)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFOptInsert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options d'insertion de Symbole"
        CType(Me.ChpXRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpYRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpOSMODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpPOLARANG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CkInsToLayer As System.Windows.Forms.CheckBox
    Friend WithEvents CkRotate As System.Windows.Forms.CheckBox
    Friend WithEvents CkMirror As System.Windows.Forms.CheckBox
    Friend WithEvents CkMove As System.Windows.Forms.CheckBox
    Friend WithEvents CkMoveRef As System.Windows.Forms.CheckBox
    Friend WithEvents CkExplode As System.Windows.Forms.CheckBox
    Friend WithEvents CkPTSmode As System.Windows.Forms.CheckBox
    Friend WithEvents CkOsmode As System.Windows.Forms.CheckBox
    Friend WithEvents CkPolarAng As System.Windows.Forms.CheckBox
    Friend WithEvents CkSoudure As System.Windows.Forms.CheckBox
    Friend WithEvents ChpXRef As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChpYRef As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChpOSMODE As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChpPOLARANG As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblXRef As System.Windows.Forms.Label
    Friend WithEvents LblYRef As System.Windows.Forms.Label
    Friend WithEvents CbInsItemName As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
