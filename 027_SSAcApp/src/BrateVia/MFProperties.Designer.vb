Namespace BrateVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MFProperties
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraTextEditor2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor5 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt6 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt5 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt12 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt11 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt10 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt9 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt8 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt7 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt24 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt23 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt22 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt21 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt20 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt19 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt18 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt17 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt16 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt15 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt14 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt13 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Txt0 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lbl0 As Infragistics.Win.Misc.UltraLabel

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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Txt0 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl0 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt24 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl24 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt23 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl23 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt22 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl22 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt21 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl21 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt20 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl20 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt19 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl19 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt18 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl18 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt17 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl17 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt16 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl16 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt15 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl15 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt14 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl14 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt13 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl13 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt12 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl12 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt11 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl11 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt10 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt9 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl9 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt8 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl8 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt7 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl7 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt6 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.Txt1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lbl1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1.SuspendLayout()
        CType(Me.Txt0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Txt0)
        Me.Panel1.Controls.Add(Me.Lbl0)
        Me.Panel1.Controls.Add(Me.Txt24)
        Me.Panel1.Controls.Add(Me.Lbl24)
        Me.Panel1.Controls.Add(Me.Txt23)
        Me.Panel1.Controls.Add(Me.Lbl23)
        Me.Panel1.Controls.Add(Me.Txt22)
        Me.Panel1.Controls.Add(Me.Lbl22)
        Me.Panel1.Controls.Add(Me.Txt21)
        Me.Panel1.Controls.Add(Me.Lbl21)
        Me.Panel1.Controls.Add(Me.Txt20)
        Me.Panel1.Controls.Add(Me.Lbl20)
        Me.Panel1.Controls.Add(Me.Txt19)
        Me.Panel1.Controls.Add(Me.Lbl19)
        Me.Panel1.Controls.Add(Me.Txt18)
        Me.Panel1.Controls.Add(Me.Lbl18)
        Me.Panel1.Controls.Add(Me.Txt17)
        Me.Panel1.Controls.Add(Me.Lbl17)
        Me.Panel1.Controls.Add(Me.Txt16)
        Me.Panel1.Controls.Add(Me.Lbl16)
        Me.Panel1.Controls.Add(Me.Txt15)
        Me.Panel1.Controls.Add(Me.Lbl15)
        Me.Panel1.Controls.Add(Me.Txt14)
        Me.Panel1.Controls.Add(Me.Lbl14)
        Me.Panel1.Controls.Add(Me.Txt13)
        Me.Panel1.Controls.Add(Me.Lbl13)
        Me.Panel1.Controls.Add(Me.Txt12)
        Me.Panel1.Controls.Add(Me.Lbl12)
        Me.Panel1.Controls.Add(Me.Txt11)
        Me.Panel1.Controls.Add(Me.Lbl11)
        Me.Panel1.Controls.Add(Me.Txt10)
        Me.Panel1.Controls.Add(Me.Lbl10)
        Me.Panel1.Controls.Add(Me.Txt9)
        Me.Panel1.Controls.Add(Me.Lbl9)
        Me.Panel1.Controls.Add(Me.Txt8)
        Me.Panel1.Controls.Add(Me.Lbl8)
        Me.Panel1.Controls.Add(Me.Txt7)
        Me.Panel1.Controls.Add(Me.Lbl7)
        Me.Panel1.Controls.Add(Me.Txt6)
        Me.Panel1.Controls.Add(Me.Lbl6)
        Me.Panel1.Controls.Add(Me.Txt5)
        Me.Panel1.Controls.Add(Me.Lbl5)
        Me.Panel1.Controls.Add(Me.Txt4)
        Me.Panel1.Controls.Add(Me.Lbl4)
        Me.Panel1.Controls.Add(Me.Txt3)
        Me.Panel1.Controls.Add(Me.Lbl3)
        Me.Panel1.Controls.Add(Me.Txt2)
        Me.Panel1.Controls.Add(Me.Lbl2)
        Me.Panel1.Controls.Add(Me.LblTitle)
        Me.Panel1.Controls.Add(Me.Txt1)
        Me.Panel1.Controls.Add(Me.Lbl1)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(284, 528)
        Me.Panel1.TabIndex = 0
        '
        'Txt0
        '
        Me.Txt0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.Color.Gray
        Me.Txt0.Appearance = Appearance1
        Me.Txt0.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt0.Location = New System.Drawing.Point(176, 24)
        Me.Txt0.Multiline = True
        Me.Txt0.Name = "Txt0"
        Me.Txt0.ReadOnly = True
        Me.Txt0.Size = New System.Drawing.Size(104, 19)
        Me.Txt0.TabIndex = 50
        Me.Txt0.TabStop = False
        Me.Txt0.Visible = False
        '
        'Lbl0
        '
        Appearance2.BorderColor = System.Drawing.Color.Gray
        Appearance2.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl0.Appearance = Appearance2
        Me.Lbl0.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl0.Location = New System.Drawing.Point(30, 24)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.Size = New System.Drawing.Size(146, 19)
        Me.Lbl0.TabIndex = 49
        Me.Lbl0.Visible = False
        '
        'Txt24
        '
        Me.Txt24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.BorderColor = System.Drawing.Color.Gray
        Me.Txt24.Appearance = Appearance3
        Me.Txt24.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt24.Location = New System.Drawing.Point(176, 504)
        Me.Txt24.Name = "Txt24"
        Me.Txt24.ReadOnly = True
        Me.Txt24.Size = New System.Drawing.Size(104, 19)
        Me.Txt24.TabIndex = 48
        Me.Txt24.TabStop = False
        Me.Txt24.Visible = False
        '
        'Lbl24
        '
        Appearance4.BorderColor = System.Drawing.Color.Gray
        Appearance4.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl24.Appearance = Appearance4
        Me.Lbl24.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl24.Location = New System.Drawing.Point(30, 504)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.Size = New System.Drawing.Size(146, 19)
        Me.Lbl24.TabIndex = 47
        Me.Lbl24.Visible = False
        '
        'Txt23
        '
        Me.Txt23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.BorderColor = System.Drawing.Color.Gray
        Me.Txt23.Appearance = Appearance5
        Me.Txt23.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt23.Location = New System.Drawing.Point(176, 484)
        Me.Txt23.Name = "Txt23"
        Me.Txt23.ReadOnly = True
        Me.Txt23.Size = New System.Drawing.Size(104, 19)
        Me.Txt23.TabIndex = 46
        Me.Txt23.TabStop = False
        Me.Txt23.Visible = False
        '
        'Lbl23
        '
        Appearance6.BorderColor = System.Drawing.Color.Gray
        Appearance6.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl23.Appearance = Appearance6
        Me.Lbl23.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl23.Location = New System.Drawing.Point(30, 484)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.Size = New System.Drawing.Size(146, 19)
        Me.Lbl23.TabIndex = 45
        Me.Lbl23.Visible = False
        '
        'Txt22
        '
        Me.Txt22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.BorderColor = System.Drawing.Color.Gray
        Me.Txt22.Appearance = Appearance7
        Me.Txt22.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt22.Location = New System.Drawing.Point(176, 464)
        Me.Txt22.Name = "Txt22"
        Me.Txt22.ReadOnly = True
        Me.Txt22.Size = New System.Drawing.Size(104, 19)
        Me.Txt22.TabIndex = 44
        Me.Txt22.TabStop = False
        Me.Txt22.Visible = False
        '
        'Lbl22
        '
        Appearance8.BorderColor = System.Drawing.Color.Gray
        Appearance8.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl22.Appearance = Appearance8
        Me.Lbl22.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl22.Location = New System.Drawing.Point(30, 464)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.Size = New System.Drawing.Size(146, 19)
        Me.Lbl22.TabIndex = 43
        Me.Lbl22.Visible = False
        '
        'Txt21
        '
        Me.Txt21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Appearance9.BorderColor = System.Drawing.Color.Gray
        Me.Txt21.Appearance = Appearance9
        Me.Txt21.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt21.Location = New System.Drawing.Point(176, 444)
        Me.Txt21.Name = "Txt21"
        Me.Txt21.ReadOnly = True
        Me.Txt21.Size = New System.Drawing.Size(104, 19)
        Me.Txt21.TabIndex = 42
        Me.Txt21.TabStop = False
        Me.Txt21.Visible = False
        '
        'Lbl21
        '
        Appearance10.BorderColor = System.Drawing.Color.Gray
        Appearance10.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl21.Appearance = Appearance10
        Me.Lbl21.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl21.Location = New System.Drawing.Point(30, 444)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.Size = New System.Drawing.Size(146, 19)
        Me.Lbl21.TabIndex = 41
        Me.Lbl21.Visible = False
        '
        'Txt20
        '
        Me.Txt20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Gray
        Me.Txt20.Appearance = Appearance11
        Me.Txt20.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt20.Location = New System.Drawing.Point(176, 424)
        Me.Txt20.Name = "Txt20"
        Me.Txt20.ReadOnly = True
        Me.Txt20.Size = New System.Drawing.Size(104, 19)
        Me.Txt20.TabIndex = 40
        Me.Txt20.TabStop = False
        Me.Txt20.Visible = False
        '
        'Lbl20
        '
        Appearance12.BorderColor = System.Drawing.Color.Gray
        Appearance12.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl20.Appearance = Appearance12
        Me.Lbl20.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl20.Location = New System.Drawing.Point(30, 424)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.Size = New System.Drawing.Size(146, 19)
        Me.Lbl20.TabIndex = 39
        Me.Lbl20.Visible = False
        '
        'Txt19
        '
        Me.Txt19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.BorderColor = System.Drawing.Color.Gray
        Me.Txt19.Appearance = Appearance13
        Me.Txt19.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt19.Location = New System.Drawing.Point(176, 404)
        Me.Txt19.Name = "Txt19"
        Me.Txt19.ReadOnly = True
        Me.Txt19.Size = New System.Drawing.Size(104, 19)
        Me.Txt19.TabIndex = 38
        Me.Txt19.TabStop = False
        Me.Txt19.Visible = False
        '
        'Lbl19
        '
        Appearance14.BorderColor = System.Drawing.Color.Gray
        Appearance14.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl19.Appearance = Appearance14
        Me.Lbl19.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl19.Location = New System.Drawing.Point(30, 404)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.Size = New System.Drawing.Size(146, 19)
        Me.Lbl19.TabIndex = 37
        Me.Lbl19.Visible = False
        '
        'Txt18
        '
        Me.Txt18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.BorderColor = System.Drawing.Color.Gray
        Me.Txt18.Appearance = Appearance15
        Me.Txt18.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt18.Location = New System.Drawing.Point(176, 384)
        Me.Txt18.Name = "Txt18"
        Me.Txt18.ReadOnly = True
        Me.Txt18.Size = New System.Drawing.Size(104, 19)
        Me.Txt18.TabIndex = 36
        Me.Txt18.TabStop = False
        Me.Txt18.Visible = False
        '
        'Lbl18
        '
        Appearance16.BorderColor = System.Drawing.Color.Gray
        Appearance16.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl18.Appearance = Appearance16
        Me.Lbl18.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl18.Location = New System.Drawing.Point(30, 384)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.Size = New System.Drawing.Size(146, 19)
        Me.Lbl18.TabIndex = 35
        Me.Lbl18.Visible = False
        '
        'Txt17
        '
        Me.Txt17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Appearance17.BorderColor = System.Drawing.Color.Gray
        Me.Txt17.Appearance = Appearance17
        Me.Txt17.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt17.Location = New System.Drawing.Point(176, 364)
        Me.Txt17.Name = "Txt17"
        Me.Txt17.ReadOnly = True
        Me.Txt17.Size = New System.Drawing.Size(104, 19)
        Me.Txt17.TabIndex = 34
        Me.Txt17.TabStop = False
        Me.Txt17.Visible = False
        '
        'Lbl17
        '
        Appearance18.BorderColor = System.Drawing.Color.Gray
        Appearance18.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl17.Appearance = Appearance18
        Me.Lbl17.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl17.Location = New System.Drawing.Point(30, 364)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.Size = New System.Drawing.Size(146, 19)
        Me.Lbl17.TabIndex = 33
        Me.Lbl17.Visible = False
        '
        'Txt16
        '
        Me.Txt16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.BorderColor = System.Drawing.Color.Gray
        Me.Txt16.Appearance = Appearance19
        Me.Txt16.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt16.Location = New System.Drawing.Point(176, 344)
        Me.Txt16.Name = "Txt16"
        Me.Txt16.ReadOnly = True
        Me.Txt16.Size = New System.Drawing.Size(104, 19)
        Me.Txt16.TabIndex = 32
        Me.Txt16.TabStop = False
        Me.Txt16.Visible = False
        '
        'Lbl16
        '
        Appearance20.BorderColor = System.Drawing.Color.Gray
        Appearance20.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl16.Appearance = Appearance20
        Me.Lbl16.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl16.Location = New System.Drawing.Point(30, 344)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.Size = New System.Drawing.Size(146, 19)
        Me.Lbl16.TabIndex = 31
        Me.Lbl16.Visible = False
        '
        'Txt15
        '
        Me.Txt15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.BorderColor = System.Drawing.Color.Gray
        Me.Txt15.Appearance = Appearance21
        Me.Txt15.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt15.Location = New System.Drawing.Point(176, 324)
        Me.Txt15.Name = "Txt15"
        Me.Txt15.ReadOnly = True
        Me.Txt15.Size = New System.Drawing.Size(104, 19)
        Me.Txt15.TabIndex = 30
        Me.Txt15.TabStop = False
        Me.Txt15.Visible = False
        '
        'Lbl15
        '
        Appearance22.BorderColor = System.Drawing.Color.Gray
        Appearance22.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl15.Appearance = Appearance22
        Me.Lbl15.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl15.Location = New System.Drawing.Point(30, 324)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.Size = New System.Drawing.Size(146, 19)
        Me.Lbl15.TabIndex = 29
        Me.Lbl15.Visible = False
        '
        'Txt14
        '
        Me.Txt14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Appearance23.BorderColor = System.Drawing.Color.Gray
        Me.Txt14.Appearance = Appearance23
        Me.Txt14.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt14.Location = New System.Drawing.Point(176, 304)
        Me.Txt14.Name = "Txt14"
        Me.Txt14.ReadOnly = True
        Me.Txt14.Size = New System.Drawing.Size(104, 19)
        Me.Txt14.TabIndex = 28
        Me.Txt14.TabStop = False
        Me.Txt14.Visible = False
        '
        'Lbl14
        '
        Appearance24.BorderColor = System.Drawing.Color.Gray
        Appearance24.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl14.Appearance = Appearance24
        Me.Lbl14.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl14.Location = New System.Drawing.Point(30, 304)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.Size = New System.Drawing.Size(146, 19)
        Me.Lbl14.TabIndex = 27
        Me.Lbl14.Visible = False
        '
        'Txt13
        '
        Me.Txt13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.BorderColor = System.Drawing.Color.Gray
        Me.Txt13.Appearance = Appearance25
        Me.Txt13.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt13.Location = New System.Drawing.Point(176, 284)
        Me.Txt13.Name = "Txt13"
        Me.Txt13.ReadOnly = True
        Me.Txt13.Size = New System.Drawing.Size(104, 19)
        Me.Txt13.TabIndex = 26
        Me.Txt13.TabStop = False
        Me.Txt13.Visible = False
        '
        'Lbl13
        '
        Appearance26.BorderColor = System.Drawing.Color.Gray
        Appearance26.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl13.Appearance = Appearance26
        Me.Lbl13.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl13.Location = New System.Drawing.Point(30, 284)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.Size = New System.Drawing.Size(146, 19)
        Me.Lbl13.TabIndex = 25
        Me.Lbl13.Visible = False
        '
        'Txt12
        '
        Me.Txt12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.Color.Gray
        Me.Txt12.Appearance = Appearance27
        Me.Txt12.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt12.Location = New System.Drawing.Point(176, 264)
        Me.Txt12.Name = "Txt12"
        Me.Txt12.ReadOnly = True
        Me.Txt12.Size = New System.Drawing.Size(104, 19)
        Me.Txt12.TabIndex = 24
        Me.Txt12.TabStop = False
        Me.Txt12.Visible = False
        '
        'Lbl12
        '
        Appearance28.BorderColor = System.Drawing.Color.Gray
        Appearance28.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl12.Appearance = Appearance28
        Me.Lbl12.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl12.Location = New System.Drawing.Point(30, 264)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.Size = New System.Drawing.Size(146, 19)
        Me.Lbl12.TabIndex = 23
        Me.Lbl12.Visible = False
        '
        'Txt11
        '
        Me.Txt11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.BorderColor = System.Drawing.Color.Gray
        Me.Txt11.Appearance = Appearance29
        Me.Txt11.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt11.Location = New System.Drawing.Point(176, 244)
        Me.Txt11.Name = "Txt11"
        Me.Txt11.ReadOnly = True
        Me.Txt11.Size = New System.Drawing.Size(104, 19)
        Me.Txt11.TabIndex = 22
        Me.Txt11.TabStop = False
        Me.Txt11.Visible = False
        '
        'Lbl11
        '
        Appearance30.BorderColor = System.Drawing.Color.Gray
        Appearance30.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl11.Appearance = Appearance30
        Me.Lbl11.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl11.Location = New System.Drawing.Point(30, 244)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.Size = New System.Drawing.Size(146, 19)
        Me.Lbl11.TabIndex = 21
        Me.Lbl11.Visible = False
        '
        'Txt10
        '
        Me.Txt10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Appearance31.BorderColor = System.Drawing.Color.Gray
        Me.Txt10.Appearance = Appearance31
        Me.Txt10.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt10.Location = New System.Drawing.Point(176, 224)
        Me.Txt10.Name = "Txt10"
        Me.Txt10.ReadOnly = True
        Me.Txt10.Size = New System.Drawing.Size(104, 19)
        Me.Txt10.TabIndex = 20
        Me.Txt10.TabStop = False
        Me.Txt10.Visible = False
        '
        'Lbl10
        '
        Appearance32.BorderColor = System.Drawing.Color.Gray
        Appearance32.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl10.Appearance = Appearance32
        Me.Lbl10.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl10.Location = New System.Drawing.Point(30, 224)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.Size = New System.Drawing.Size(146, 19)
        Me.Lbl10.TabIndex = 19
        Me.Lbl10.Visible = False
        '
        'Txt9
        '
        Me.Txt9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Appearance33.BorderColor = System.Drawing.Color.Gray
        Me.Txt9.Appearance = Appearance33
        Me.Txt9.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt9.Location = New System.Drawing.Point(176, 204)
        Me.Txt9.Name = "Txt9"
        Me.Txt9.ReadOnly = True
        Me.Txt9.Size = New System.Drawing.Size(104, 19)
        Me.Txt9.TabIndex = 18
        Me.Txt9.TabStop = False
        Me.Txt9.Visible = False
        '
        'Lbl9
        '
        Appearance34.BorderColor = System.Drawing.Color.Gray
        Appearance34.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl9.Appearance = Appearance34
        Me.Lbl9.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl9.Location = New System.Drawing.Point(30, 204)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(146, 19)
        Me.Lbl9.TabIndex = 17
        Me.Lbl9.Visible = False
        '
        'Txt8
        '
        Me.Txt8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Appearance35.BorderColor = System.Drawing.Color.Gray
        Me.Txt8.Appearance = Appearance35
        Me.Txt8.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt8.Location = New System.Drawing.Point(176, 184)
        Me.Txt8.Name = "Txt8"
        Me.Txt8.ReadOnly = True
        Me.Txt8.Size = New System.Drawing.Size(104, 19)
        Me.Txt8.TabIndex = 16
        Me.Txt8.TabStop = False
        Me.Txt8.Visible = False
        '
        'Lbl8
        '
        Appearance36.BorderColor = System.Drawing.Color.Gray
        Appearance36.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl8.Appearance = Appearance36
        Me.Lbl8.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl8.Location = New System.Drawing.Point(30, 184)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(146, 19)
        Me.Lbl8.TabIndex = 15
        Me.Lbl8.Visible = False
        '
        'Txt7
        '
        Me.Txt7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.BorderColor = System.Drawing.Color.Gray
        Me.Txt7.Appearance = Appearance37
        Me.Txt7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt7.Location = New System.Drawing.Point(176, 164)
        Me.Txt7.Name = "Txt7"
        Me.Txt7.ReadOnly = True
        Me.Txt7.Size = New System.Drawing.Size(104, 19)
        Me.Txt7.TabIndex = 14
        Me.Txt7.TabStop = False
        Me.Txt7.Visible = False
        '
        'Lbl7
        '
        Appearance38.BorderColor = System.Drawing.Color.Gray
        Appearance38.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl7.Appearance = Appearance38
        Me.Lbl7.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl7.Location = New System.Drawing.Point(30, 164)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(146, 19)
        Me.Lbl7.TabIndex = 13
        Me.Lbl7.Visible = False
        '
        'Txt6
        '
        Me.Txt6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.BorderColor = System.Drawing.Color.Gray
        Me.Txt6.Appearance = Appearance39
        Me.Txt6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt6.Location = New System.Drawing.Point(176, 144)
        Me.Txt6.Name = "Txt6"
        Me.Txt6.ReadOnly = True
        Me.Txt6.Size = New System.Drawing.Size(104, 19)
        Me.Txt6.TabIndex = 12
        Me.Txt6.TabStop = False
        Me.Txt6.Visible = False
        '
        'Lbl6
        '
        Appearance40.BorderColor = System.Drawing.Color.Gray
        Appearance40.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl6.Appearance = Appearance40
        Me.Lbl6.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl6.Location = New System.Drawing.Point(30, 144)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(146, 19)
        Me.Lbl6.TabIndex = 11
        Me.Lbl6.Visible = False
        '
        'Txt5
        '
        Me.Txt5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.SystemColors.Window
        Appearance41.BorderColor = System.Drawing.Color.Gray
        Me.Txt5.Appearance = Appearance41
        Me.Txt5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt5.Location = New System.Drawing.Point(176, 124)
        Me.Txt5.Name = "Txt5"
        Me.Txt5.ReadOnly = True
        Me.Txt5.Size = New System.Drawing.Size(104, 19)
        Me.Txt5.TabIndex = 10
        Me.Txt5.TabStop = False
        Me.Txt5.Visible = False
        '
        'Lbl5
        '
        Appearance42.BorderColor = System.Drawing.Color.Gray
        Appearance42.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl5.Appearance = Appearance42
        Me.Lbl5.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl5.Location = New System.Drawing.Point(30, 124)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(146, 19)
        Me.Lbl5.TabIndex = 9
        Me.Lbl5.Visible = False
        '
        'Txt4
        '
        Me.Txt4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.SystemColors.Window
        Appearance43.BorderColor = System.Drawing.Color.Gray
        Me.Txt4.Appearance = Appearance43
        Me.Txt4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt4.Location = New System.Drawing.Point(176, 104)
        Me.Txt4.Name = "Txt4"
        Me.Txt4.ReadOnly = True
        Me.Txt4.Size = New System.Drawing.Size(104, 19)
        Me.Txt4.TabIndex = 8
        Me.Txt4.TabStop = False
        Me.Txt4.Visible = False
        '
        'Lbl4
        '
        Appearance44.BorderColor = System.Drawing.Color.Gray
        Appearance44.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl4.Appearance = Appearance44
        Me.Lbl4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl4.Location = New System.Drawing.Point(30, 104)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(146, 19)
        Me.Lbl4.TabIndex = 7
        Me.Lbl4.Visible = False
        '
        'Txt3
        '
        Me.Txt3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Appearance45.BorderColor = System.Drawing.Color.Gray
        Me.Txt3.Appearance = Appearance45
        Me.Txt3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt3.Location = New System.Drawing.Point(176, 84)
        Me.Txt3.Name = "Txt3"
        Me.Txt3.ReadOnly = True
        Me.Txt3.Size = New System.Drawing.Size(104, 19)
        Me.Txt3.TabIndex = 6
        Me.Txt3.TabStop = False
        Me.Txt3.Visible = False
        '
        'Lbl3
        '
        Appearance46.BorderColor = System.Drawing.Color.Gray
        Appearance46.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl3.Appearance = Appearance46
        Me.Lbl3.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl3.Location = New System.Drawing.Point(30, 84)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(146, 19)
        Me.Lbl3.TabIndex = 5
        Me.Lbl3.Visible = False
        '
        'Txt2
        '
        Me.Txt2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.SystemColors.Window
        Appearance47.BorderColor = System.Drawing.Color.Gray
        Me.Txt2.Appearance = Appearance47
        Me.Txt2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt2.Location = New System.Drawing.Point(176, 64)
        Me.Txt2.Name = "Txt2"
        Me.Txt2.ReadOnly = True
        Me.Txt2.Size = New System.Drawing.Size(104, 19)
        Me.Txt2.TabIndex = 4
        Me.Txt2.TabStop = False
        Me.Txt2.Visible = False
        '
        'Lbl2
        '
        Appearance48.BorderColor = System.Drawing.Color.Gray
        Appearance48.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl2.Appearance = Appearance48
        Me.Lbl2.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl2.Location = New System.Drawing.Point(30, 64)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(146, 19)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Visible = False
        '
        'LblTitle
        '
        Me.LblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.SystemColors.Control
        Appearance49.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance49.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance49.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.LblTitle.Appearance = Appearance49
        Me.LblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.LblTitle.Location = New System.Drawing.Point(1, 1)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(278, 20)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = " Properties"
        '
        'Txt1
        '
        Me.Txt1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor = System.Drawing.SystemColors.Window
        Appearance50.BorderColor = System.Drawing.Color.Gray
        Me.Txt1.Appearance = Appearance50
        Me.Txt1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt1.Location = New System.Drawing.Point(176, 44)
        Me.Txt1.Name = "Txt1"
        Me.Txt1.ReadOnly = True
        Me.Txt1.Size = New System.Drawing.Size(104, 19)
        Me.Txt1.TabIndex = 2
        Me.Txt1.TabStop = False
        Me.Txt1.Visible = False
        '
        'Lbl1
        '
        Appearance51.BorderColor = System.Drawing.Color.Gray
        Appearance51.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Lbl1.Appearance = Appearance51
        Me.Lbl1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Lbl1.Location = New System.Drawing.Point(30, 44)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(146, 19)
        Me.Lbl1.TabIndex = 1
        Me.Lbl1.Visible = False
        '
        'MFProperties
        '
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MFProperties"
        Me.Size = New System.Drawing.Size(300, 544)
        Me.Panel1.ResumeLayout(False)
        CType(Me.Txt0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
