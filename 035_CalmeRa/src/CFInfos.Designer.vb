Imports Infragistics.Win
Imports Infragistics.Win.Misc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFInfos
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
        Dim Appearance1 As Appearance = New Appearance
        Dim Appearance5 As Appearance = New Appearance
        Dim Appearance4 As Appearance = New Appearance
        Dim Appearance6 As Appearance = New Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFInfos))
        Me.GrpAcad = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblSerialNumber = New System.Windows.Forms.Label()
        Me.LblRelease = New System.Windows.Forms.Label()
        Me.LblProductName = New System.Windows.Forms.Label()
        Me.LblAcadLocation = New System.Windows.Forms.Label()
        Me.LblIDApplication = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.ChpSerialNumber = New System.Windows.Forms.TextBox()
        Me.ChpRelease = New System.Windows.Forms.TextBox()
        Me.ChpProductName = New System.Windows.Forms.TextBox()
        Me.ChpAcadLocation = New System.Windows.Forms.TextBox()
        Me.LstIDApplication = New System.Windows.Forms.ComboBox()
        Me.LstVersion = New System.Windows.Forms.ComboBox()
        Me.ChpIDApplication = New System.Windows.Forms.TextBox()
        Me.ChpVersion = New System.Windows.Forms.TextBox()
        Me.GrpSSCVSE = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ChpDateExpiration = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChpTypeCodeLicence = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChpTypeLicence = New System.Windows.Forms.TextBox()
        Me.LblSSVersion = New System.Windows.Forms.Label()
        Me.LblPathSELREVEL = New System.Windows.Forms.Label()
        Me.ChpSSVersion = New System.Windows.Forms.TextBox()
        Me.ChpPathSELREVEL = New System.Windows.Forms.TextBox()
        Me.BtnLitInfo = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        CType(Me.GrpAcad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAcad.SuspendLayout()
        CType(Me.GrpSSCVSE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSSCVSE.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpAcad
        '
        Me.GrpAcad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpAcad.ContentAreaAppearance = Appearance1
        Me.GrpAcad.Controls.Add(Me.LblSerialNumber)
        Me.GrpAcad.Controls.Add(Me.LblRelease)
        Me.GrpAcad.Controls.Add(Me.LblProductName)
        Me.GrpAcad.Controls.Add(Me.LblAcadLocation)
        Me.GrpAcad.Controls.Add(Me.LblIDApplication)
        Me.GrpAcad.Controls.Add(Me.LblVersion)
        Me.GrpAcad.Controls.Add(Me.ChpSerialNumber)
        Me.GrpAcad.Controls.Add(Me.ChpRelease)
        Me.GrpAcad.Controls.Add(Me.ChpProductName)
        Me.GrpAcad.Controls.Add(Me.ChpAcadLocation)
        Me.GrpAcad.Controls.Add(Me.LstIDApplication)
        Me.GrpAcad.Controls.Add(Me.LstVersion)
        Me.GrpAcad.Controls.Add(Me.ChpIDApplication)
        Me.GrpAcad.Controls.Add(Me.ChpVersion)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance5.BackGradientStyle = CType(22, Infragistics.Win.GradientStyle)
        Me.GrpAcad.HeaderAppearance = Appearance5
        Me.GrpAcad.Location = New System.Drawing.Point(6, 6)
        Me.GrpAcad.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpAcad.Name = "GrpAcad"
        Me.GrpAcad.Size = New System.Drawing.Size(460, 193)
        Me.GrpAcad.TabIndex = 2
        Me.GrpAcad.Text = "Informations Autocad"
        Me.GrpAcad.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblSerialNumber
        '
        Me.LblSerialNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSerialNumber.BackColor = System.Drawing.Color.Transparent
        Me.LblSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSerialNumber.Location = New System.Drawing.Point(6, 167)
        Me.LblSerialNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblSerialNumber.Name = "LblSerialNumber"
        Me.LblSerialNumber.Size = New System.Drawing.Size(121, 18)
        Me.LblSerialNumber.TabIndex = 12
        Me.LblSerialNumber.Text = "SerialNumber"
        '
        'LblRelease
        '
        Me.LblRelease.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblRelease.BackColor = System.Drawing.Color.Transparent
        Me.LblRelease.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRelease.Location = New System.Drawing.Point(6, 140)
        Me.LblRelease.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblRelease.Name = "LblRelease"
        Me.LblRelease.Size = New System.Drawing.Size(121, 18)
        Me.LblRelease.TabIndex = 10
        Me.LblRelease.Text = "Release"
        '
        'LblProductName
        '
        Me.LblProductName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblProductName.BackColor = System.Drawing.Color.Transparent
        Me.LblProductName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProductName.Location = New System.Drawing.Point(6, 112)
        Me.LblProductName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblProductName.Name = "LblProductName"
        Me.LblProductName.Size = New System.Drawing.Size(121, 18)
        Me.LblProductName.TabIndex = 8
        Me.LblProductName.Text = "ProductName"
        '
        'LblAcadLocation
        '
        Me.LblAcadLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblAcadLocation.BackColor = System.Drawing.Color.Transparent
        Me.LblAcadLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAcadLocation.Location = New System.Drawing.Point(6, 84)
        Me.LblAcadLocation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAcadLocation.Name = "LblAcadLocation"
        Me.LblAcadLocation.Size = New System.Drawing.Size(121, 18)
        Me.LblAcadLocation.TabIndex = 6
        Me.LblAcadLocation.Text = "Location"
        '
        'LblIDApplication
        '
        Me.LblIDApplication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblIDApplication.BackColor = System.Drawing.Color.Transparent
        Me.LblIDApplication.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIDApplication.Location = New System.Drawing.Point(6, 57)
        Me.LblIDApplication.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblIDApplication.Name = "LblIDApplication"
        Me.LblIDApplication.Size = New System.Drawing.Size(121, 18)
        Me.LblIDApplication.TabIndex = 3
        Me.LblIDApplication.Text = "Id Application"
        '
        'LblVersion
        '
        Me.LblVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersion.Location = New System.Drawing.Point(6, 29)
        Me.LblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(121, 18)
        Me.LblVersion.TabIndex = 0
        Me.LblVersion.Text = "Version"
        '
        'ChpSerialNumber
        '
        Me.ChpSerialNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpSerialNumber.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpSerialNumber.Location = New System.Drawing.Point(132, 163)
        Me.ChpSerialNumber.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpSerialNumber.Name = "ChpSerialNumber"
        Me.ChpSerialNumber.ReadOnly = True
        Me.ChpSerialNumber.Size = New System.Drawing.Size(321, 20)
        Me.ChpSerialNumber.TabIndex = 13
        '
        'ChpRelease
        '
        Me.ChpRelease.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpRelease.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpRelease.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpRelease.Location = New System.Drawing.Point(132, 135)
        Me.ChpRelease.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpRelease.Name = "ChpRelease"
        Me.ChpRelease.ReadOnly = True
        Me.ChpRelease.Size = New System.Drawing.Size(321, 20)
        Me.ChpRelease.TabIndex = 11
        '
        'ChpProductName
        '
        Me.ChpProductName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpProductName.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpProductName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpProductName.Location = New System.Drawing.Point(132, 107)
        Me.ChpProductName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpProductName.Name = "ChpProductName"
        Me.ChpProductName.ReadOnly = True
        Me.ChpProductName.Size = New System.Drawing.Size(321, 20)
        Me.ChpProductName.TabIndex = 9
        '
        'ChpAcadLocation
        '
        Me.ChpAcadLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpAcadLocation.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpAcadLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpAcadLocation.Location = New System.Drawing.Point(132, 80)
        Me.ChpAcadLocation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpAcadLocation.Name = "ChpAcadLocation"
        Me.ChpAcadLocation.ReadOnly = True
        Me.ChpAcadLocation.Size = New System.Drawing.Size(321, 20)
        Me.ChpAcadLocation.TabIndex = 7
        '
        'LstIDApplication
        '
        Me.LstIDApplication.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstIDApplication.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstIDApplication.Location = New System.Drawing.Point(300, 52)
        Me.LstIDApplication.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LstIDApplication.Name = "LstIDApplication"
        Me.LstIDApplication.Size = New System.Drawing.Size(153, 21)
        Me.LstIDApplication.TabIndex = 5
        Me.LstIDApplication.Visible = False
        '
        'LstVersion
        '
        Me.LstVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstVersion.Location = New System.Drawing.Point(300, 24)
        Me.LstVersion.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LstVersion.Name = "LstVersion"
        Me.LstVersion.Size = New System.Drawing.Size(153, 21)
        Me.LstVersion.TabIndex = 2
        Me.LstVersion.Visible = False
        '
        'ChpIDApplication
        '
        Me.ChpIDApplication.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpIDApplication.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpIDApplication.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpIDApplication.Location = New System.Drawing.Point(132, 52)
        Me.ChpIDApplication.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpIDApplication.Name = "ChpIDApplication"
        Me.ChpIDApplication.ReadOnly = True
        Me.ChpIDApplication.Size = New System.Drawing.Size(153, 20)
        Me.ChpIDApplication.TabIndex = 4
        '
        'ChpVersion
        '
        Me.ChpVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpVersion.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpVersion.Location = New System.Drawing.Point(132, 24)
        Me.ChpVersion.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpVersion.Name = "ChpVersion"
        Me.ChpVersion.ReadOnly = True
        Me.ChpVersion.Size = New System.Drawing.Size(153, 20)
        Me.ChpVersion.TabIndex = 1
        '
        'GrpSSCVSE
        '
        Me.GrpSSCVSE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.GrpSSCVSE.ContentAreaAppearance = Appearance4
        Me.GrpSSCVSE.Controls.Add(Me.Label3)
        Me.GrpSSCVSE.Controls.Add(Me.ChpDateExpiration)
        Me.GrpSSCVSE.Controls.Add(Me.Label2)
        Me.GrpSSCVSE.Controls.Add(Me.ChpTypeCodeLicence)
        Me.GrpSSCVSE.Controls.Add(Me.Label1)
        Me.GrpSSCVSE.Controls.Add(Me.ChpTypeLicence)
        Me.GrpSSCVSE.Controls.Add(Me.LblSSVersion)
        Me.GrpSSCVSE.Controls.Add(Me.LblPathSELREVEL)
        Me.GrpSSCVSE.Controls.Add(Me.ChpSSVersion)
        Me.GrpSSCVSE.Controls.Add(Me.ChpPathSELREVEL)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance6.BackGradientStyle = CType(22, Infragistics.Win.GradientStyle)
        Me.GrpSSCVSE.HeaderAppearance = Appearance6
        Me.GrpSSCVSE.Location = New System.Drawing.Point(6, 205)
        Me.GrpSSCVSE.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpSSCVSE.Name = "GrpSSCVSE"
        Me.GrpSSCVSE.Size = New System.Drawing.Size(460, 172)
        Me.GrpSSCVSE.TabIndex = 3
        Me.GrpSSCVSE.Text = "Informations SELREVEL"
        Me.GrpSSCVSE.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 147)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Date d'expiration"
        '
        'ChpDateExpiration
        '
        Me.ChpDateExpiration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDateExpiration.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpDateExpiration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpDateExpiration.Location = New System.Drawing.Point(132, 142)
        Me.ChpDateExpiration.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpDateExpiration.Name = "ChpDateExpiration"
        Me.ChpDateExpiration.ReadOnly = True
        Me.ChpDateExpiration.Size = New System.Drawing.Size(153, 20)
        Me.ChpDateExpiration.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 117)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Type Licence"
        '
        'ChpTypeCodeLicence
        '
        Me.ChpTypeCodeLicence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpTypeCodeLicence.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpTypeCodeLicence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpTypeCodeLicence.Location = New System.Drawing.Point(132, 112)
        Me.ChpTypeCodeLicence.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpTypeCodeLicence.Name = "ChpTypeCodeLicence"
        Me.ChpTypeCodeLicence.ReadOnly = True
        Me.ChpTypeCodeLicence.Size = New System.Drawing.Size(153, 20)
        Me.ChpTypeCodeLicence.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 87)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Licence"
        '
        'ChpTypeLicence
        '
        Me.ChpTypeLicence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpTypeLicence.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpTypeLicence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpTypeLicence.Location = New System.Drawing.Point(132, 82)
        Me.ChpTypeLicence.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpTypeLicence.Name = "ChpTypeLicence"
        Me.ChpTypeLicence.ReadOnly = True
        Me.ChpTypeLicence.Size = New System.Drawing.Size(153, 20)
        Me.ChpTypeLicence.TabIndex = 5
        '
        'LblSSVersion
        '
        Me.LblSSVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSSVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblSSVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSSVersion.Location = New System.Drawing.Point(6, 57)
        Me.LblSSVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblSSVersion.Name = "LblSSVersion"
        Me.LblSSVersion.Size = New System.Drawing.Size(121, 18)
        Me.LblSSVersion.TabIndex = 2
        Me.LblSSVersion.Text = "Version"
        '
        'LblPathSELREVEL
        '
        Me.LblPathSELREVEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblPathSELREVEL.BackColor = System.Drawing.Color.Transparent
        Me.LblPathSELREVEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPathSELREVEL.Location = New System.Drawing.Point(6, 29)
        Me.LblPathSELREVEL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPathSELREVEL.Name = "LblPathSELREVEL"
        Me.LblPathSELREVEL.Size = New System.Drawing.Size(121, 18)
        Me.LblPathSELREVEL.TabIndex = 0
        Me.LblPathSELREVEL.Text = "Location"
        '
        'ChpSSVersion
        '
        Me.ChpSSVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpSSVersion.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpSSVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpSSVersion.Location = New System.Drawing.Point(132, 52)
        Me.ChpSSVersion.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpSSVersion.Name = "ChpSSVersion"
        Me.ChpSSVersion.ReadOnly = True
        Me.ChpSSVersion.Size = New System.Drawing.Size(153, 20)
        Me.ChpSSVersion.TabIndex = 3
        '
        'ChpPathSELREVEL
        '
        Me.ChpPathSELREVEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPathSELREVEL.BackColor = System.Drawing.Color.Gainsboro
        Me.ChpPathSELREVEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpPathSELREVEL.Location = New System.Drawing.Point(132, 24)
        Me.ChpPathSELREVEL.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpPathSELREVEL.Name = "ChpPathSELREVEL"
        Me.ChpPathSELREVEL.ReadOnly = True
        Me.ChpPathSELREVEL.Size = New System.Drawing.Size(321, 20)
        Me.ChpPathSELREVEL.TabIndex = 1
        '
        'BtnLitInfo
        '
        Me.BtnLitInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnLitInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2000ButtonSquareOverlapping
        Me.BtnLitInfo.Location = New System.Drawing.Point(6, 384)
        Me.BtnLitInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnLitInfo.Name = "BtnLitInfo"
        Me.BtnLitInfo.Size = New System.Drawing.Size(117, 29)
        Me.BtnLitInfo.TabIndex = 1
        Me.BtnLitInfo.Text = "Lit Infos"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2000ButtonSquareOverlapping
        Me.BtnOk.Location = New System.Drawing.Point(349, 384)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(117, 29)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'CFInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(471, 421)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnLitInfo)
        Me.Controls.Add(Me.GrpSSCVSE)
        Me.Controls.Add(Me.GrpAcad)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(487, 459)
        Me.Name = "CFInfos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Infos Autocad & SELREVEL"
        CType(Me.GrpAcad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAcad.ResumeLayout(False)
        Me.GrpAcad.PerformLayout()
        CType(Me.GrpSSCVSE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSSCVSE.ResumeLayout(False)
        Me.GrpSSCVSE.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrpAcad As UltraGroupBox
    Friend WithEvents GrpSSCVSE As UltraGroupBox
    Friend WithEvents BtnLitInfo As UltraButton
    Friend WithEvents LblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents LblRelease As System.Windows.Forms.Label
    Friend WithEvents LblProductName As System.Windows.Forms.Label
    Friend WithEvents LblAcadLocation As System.Windows.Forms.Label
    Friend WithEvents LblIDApplication As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents ChpSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents ChpRelease As System.Windows.Forms.TextBox
    Friend WithEvents ChpProductName As System.Windows.Forms.TextBox
    Friend WithEvents ChpAcadLocation As System.Windows.Forms.TextBox
    Friend WithEvents LstIDApplication As System.Windows.Forms.ComboBox
    Friend WithEvents LstVersion As System.Windows.Forms.ComboBox
    Friend WithEvents ChpIDApplication As System.Windows.Forms.TextBox
    Friend WithEvents ChpVersion As System.Windows.Forms.TextBox
    Friend WithEvents LblSSVersion As System.Windows.Forms.Label
    Friend WithEvents LblPathSELREVEL As System.Windows.Forms.Label
    Friend WithEvents ChpSSVersion As System.Windows.Forms.TextBox
    Friend WithEvents ChpPathSELREVEL As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As UltraButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChpDateExpiration As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChpTypeCodeLicence As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChpTypeLicence As System.Windows.Forms.TextBox
End Class
