<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSplash))
        Me.TimerGifSplash = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxSplashDemoAnim = New System.Windows.Forms.PictureBox()
        Me.PanelSplashAbout = New System.Windows.Forms.Panel()
        Me.LabelSplashAbout2 = New System.Windows.Forms.Label()
        Me.LabelSplashAbout1 = New System.Windows.Forms.Label()
        Me.LabelSplashAbout3 = New System.Windows.Forms.Label()
        Me.PictureBoxSplashAbout = New System.Windows.Forms.PictureBox()
        Me.PanelSplashRegistration = New System.Windows.Forms.Panel()
        Me.TextBoxSplashRegistration3 = New System.Windows.Forms.TextBox()
        Me.TextBoxSplashRegistration2 = New System.Windows.Forms.TextBox()
        Me.TextBoxSplashRegistration1 = New System.Windows.Forms.TextBox()
        Me.PictureBoxSplashRegistration = New System.Windows.Forms.PictureBox()
        Me.PanelSplashDemoPage2 = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashDemoPage2 = New System.Windows.Forms.PictureBox()
        Me.PanelSplashDemoPage3 = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashDemoPage3 = New System.Windows.Forms.PictureBox()
        Me.PanelSplashDemoOrdering = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashDemoOrdering = New System.Windows.Forms.PictureBox()
        Me.PanelSplashHelp = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashHelp = New System.Windows.Forms.PictureBox()
        Me.PanelSplashOther = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashOther = New System.Windows.Forms.PictureBox()
        Me.PanelSplashRegCard = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashRegCard = New System.Windows.Forms.PictureBox()
        Me.PanelSplashCust = New System.Windows.Forms.Panel()
        Me.LabelSplashCust1 = New System.Windows.Forms.Label()
        Me.PictureBoxSplashCust = New System.Windows.Forms.PictureBox()
        Me.PanelSplashStartup = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashStartupHelp = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSplashStartupBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSplashStartupBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSplashStartupBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonSplashStartup3 = New System.Windows.Forms.Button()
        Me.ButtonSplashStartup2 = New System.Windows.Forms.Button()
        Me.ButtonSplashStartup1 = New System.Windows.Forms.Button()
        Me.PictureBoxSplashStartupCheck3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSplashStartupCheck2 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxSplashStartup = New System.Windows.Forms.CheckBox()
        Me.PictureBoxSplashStartupCheck1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSplashStartup = New System.Windows.Forms.PictureBox()
        Me.LabelSize = New System.Windows.Forms.Label()
        Me.PanelSplashScan = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashScan = New System.Windows.Forms.PictureBox()
        Me.PanelSplashAdjust = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashAdjust = New System.Windows.Forms.PictureBox()
        Me.PanelSplashRotate = New System.Windows.Forms.Panel()
        Me.PictureBoxSplashGelRotate = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxSplashDemoAnim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashAbout.SuspendLayout()
        CType(Me.PictureBoxSplashAbout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashRegistration.SuspendLayout()
        CType(Me.PictureBoxSplashRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashDemoPage2.SuspendLayout()
        CType(Me.PictureBoxSplashDemoPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashDemoPage3.SuspendLayout()
        CType(Me.PictureBoxSplashDemoPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashDemoOrdering.SuspendLayout()
        CType(Me.PictureBoxSplashDemoOrdering, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashHelp.SuspendLayout()
        CType(Me.PictureBoxSplashHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashOther.SuspendLayout()
        CType(Me.PictureBoxSplashOther, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashRegCard.SuspendLayout()
        CType(Me.PictureBoxSplashRegCard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashCust.SuspendLayout()
        CType(Me.PictureBoxSplashCust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashStartup.SuspendLayout()
        CType(Me.PictureBoxSplashStartupHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSplashStartupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSplashStartupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSplashStartupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSplashStartupCheck3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSplashStartupCheck2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSplashStartupCheck1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSplashStartup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashScan.SuspendLayout()
        CType(Me.PictureBoxSplashScan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashAdjust.SuspendLayout()
        CType(Me.PictureBoxSplashAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSplashRotate.SuspendLayout()
        CType(Me.PictureBoxSplashGelRotate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerGifSplash
        '
        Me.TimerGifSplash.Interval = 25
        '
        'PictureBoxSplashDemoAnim
        '
        Me.PictureBoxSplashDemoAnim.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashDemoAnim.Image = Global.unscanit_7.My.Resources.Resources.splashDemoAnimUsi
        Me.PictureBoxSplashDemoAnim.Location = New System.Drawing.Point(15, 78)
        Me.PictureBoxSplashDemoAnim.Name = "PictureBoxSplashDemoAnim"
        Me.PictureBoxSplashDemoAnim.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashDemoAnim.TabIndex = 14
        Me.PictureBoxSplashDemoAnim.TabStop = False
        Me.PictureBoxSplashDemoAnim.Visible = False
        '
        'PanelSplashAbout
        '
        Me.PanelSplashAbout.BackColor = System.Drawing.SystemColors.Control
        Me.PanelSplashAbout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashAbout.Controls.Add(Me.LabelSplashAbout2)
        Me.PanelSplashAbout.Controls.Add(Me.LabelSplashAbout1)
        Me.PanelSplashAbout.Controls.Add(Me.LabelSplashAbout3)
        Me.PanelSplashAbout.Controls.Add(Me.PictureBoxSplashAbout)
        Me.PanelSplashAbout.Location = New System.Drawing.Point(98, 78)
        Me.PanelSplashAbout.Name = "PanelSplashAbout"
        Me.PanelSplashAbout.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashAbout.TabIndex = 1
        Me.PanelSplashAbout.Visible = False
        '
        'LabelSplashAbout2
        '
        Me.LabelSplashAbout2.BackColor = System.Drawing.Color.Transparent
        Me.LabelSplashAbout2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSplashAbout2.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelSplashAbout2.Location = New System.Drawing.Point(316, 193)
        Me.LabelSplashAbout2.Name = "LabelSplashAbout2"
        Me.LabelSplashAbout2.Size = New System.Drawing.Size(208, 17)
        Me.LabelSplashAbout2.TabIndex = 1
        Me.LabelSplashAbout2.Text = "Example Company, Inc."
        Me.LabelSplashAbout2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelSplashAbout2.Visible = False
        '
        'LabelSplashAbout1
        '
        Me.LabelSplashAbout1.BackColor = System.Drawing.Color.Transparent
        Me.LabelSplashAbout1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSplashAbout1.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelSplashAbout1.Location = New System.Drawing.Point(449, 156)
        Me.LabelSplashAbout1.Name = "LabelSplashAbout1"
        Me.LabelSplashAbout1.Size = New System.Drawing.Size(75, 15)
        Me.LabelSplashAbout1.TabIndex = 0
        Me.LabelSplashAbout1.Text = "W-1000"
        Me.LabelSplashAbout1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelSplashAbout1.Visible = False
        '
        'LabelSplashAbout3
        '
        Me.LabelSplashAbout3.BackColor = System.Drawing.Color.Transparent
        Me.LabelSplashAbout3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSplashAbout3.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelSplashAbout3.Location = New System.Drawing.Point(309, 230)
        Me.LabelSplashAbout3.Name = "LabelSplashAbout3"
        Me.LabelSplashAbout3.Size = New System.Drawing.Size(220, 15)
        Me.LabelSplashAbout3.TabIndex = 2
        Me.LabelSplashAbout3.Text = "Single License | Standard"
        Me.LabelSplashAbout3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelSplashAbout3.Visible = False
        '
        'PictureBoxSplashAbout
        '
        Me.PictureBoxSplashAbout.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashUnscanit
        Me.PictureBoxSplashAbout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashAbout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashAbout.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashAbout.Name = "PictureBoxSplashAbout"
        Me.PictureBoxSplashAbout.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashAbout.TabIndex = 3
        Me.PictureBoxSplashAbout.TabStop = False
        '
        'PanelSplashRegistration
        '
        Me.PanelSplashRegistration.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashRegistration.Controls.Add(Me.TextBoxSplashRegistration3)
        Me.PanelSplashRegistration.Controls.Add(Me.TextBoxSplashRegistration2)
        Me.PanelSplashRegistration.Controls.Add(Me.TextBoxSplashRegistration1)
        Me.PanelSplashRegistration.Controls.Add(Me.PictureBoxSplashRegistration)
        Me.PanelSplashRegistration.Location = New System.Drawing.Point(184, 78)
        Me.PanelSplashRegistration.Name = "PanelSplashRegistration"
        Me.PanelSplashRegistration.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashRegistration.TabIndex = 2
        Me.PanelSplashRegistration.Visible = False
        '
        'TextBoxSplashRegistration3
        '
        Me.TextBoxSplashRegistration3.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBoxSplashRegistration3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSplashRegistration3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.TextBoxSplashRegistration3.Location = New System.Drawing.Point(343, 271)
        Me.TextBoxSplashRegistration3.MaxLength = 30
        Me.TextBoxSplashRegistration3.Name = "TextBoxSplashRegistration3"
        Me.TextBoxSplashRegistration3.Size = New System.Drawing.Size(185, 21)
        Me.TextBoxSplashRegistration3.TabIndex = 2
        Me.TextBoxSplashRegistration3.Text = "Name"
        Me.TextBoxSplashRegistration3.Visible = False
        '
        'TextBoxSplashRegistration2
        '
        Me.TextBoxSplashRegistration2.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBoxSplashRegistration2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSplashRegistration2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.TextBoxSplashRegistration2.Location = New System.Drawing.Point(343, 230)
        Me.TextBoxSplashRegistration2.Name = "TextBoxSplashRegistration2"
        Me.TextBoxSplashRegistration2.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxSplashRegistration2.TabIndex = 1
        Me.TextBoxSplashRegistration2.Text = "R-12345678"
        Me.TextBoxSplashRegistration2.Visible = False
        '
        'TextBoxSplashRegistration1
        '
        Me.TextBoxSplashRegistration1.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBoxSplashRegistration1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSplashRegistration1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.TextBoxSplashRegistration1.Location = New System.Drawing.Point(343, 186)
        Me.TextBoxSplashRegistration1.MaxLength = 6
        Me.TextBoxSplashRegistration1.Name = "TextBoxSplashRegistration1"
        Me.TextBoxSplashRegistration1.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxSplashRegistration1.TabIndex = 0
        Me.TextBoxSplashRegistration1.Text = "W-1000"
        Me.TextBoxSplashRegistration1.Visible = False
        '
        'PictureBoxSplashRegistration
        '
        Me.PictureBoxSplashRegistration.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashRegUsi
        Me.PictureBoxSplashRegistration.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashRegistration.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashRegistration.Name = "PictureBoxSplashRegistration"
        Me.PictureBoxSplashRegistration.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashRegistration.TabIndex = 4
        Me.PictureBoxSplashRegistration.TabStop = False
        '
        'PanelSplashDemoPage2
        '
        Me.PanelSplashDemoPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashDemoPage2.Controls.Add(Me.PictureBoxSplashDemoPage2)
        Me.PanelSplashDemoPage2.Location = New System.Drawing.Point(270, 78)
        Me.PanelSplashDemoPage2.Name = "PanelSplashDemoPage2"
        Me.PanelSplashDemoPage2.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashDemoPage2.TabIndex = 3
        Me.PanelSplashDemoPage2.Visible = False
        '
        'PictureBoxSplashDemoPage2
        '
        Me.PictureBoxSplashDemoPage2.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashDemoPage2Usi
        Me.PictureBoxSplashDemoPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashDemoPage2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashDemoPage2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashDemoPage2.Name = "PictureBoxSplashDemoPage2"
        Me.PictureBoxSplashDemoPage2.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashDemoPage2.TabIndex = 4
        Me.PictureBoxSplashDemoPage2.TabStop = False
        '
        'PanelSplashDemoPage3
        '
        Me.PanelSplashDemoPage3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashDemoPage3.Controls.Add(Me.PictureBoxSplashDemoPage3)
        Me.PanelSplashDemoPage3.Location = New System.Drawing.Point(356, 78)
        Me.PanelSplashDemoPage3.Name = "PanelSplashDemoPage3"
        Me.PanelSplashDemoPage3.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashDemoPage3.TabIndex = 4
        Me.PanelSplashDemoPage3.Visible = False
        '
        'PictureBoxSplashDemoPage3
        '
        Me.PictureBoxSplashDemoPage3.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashDemoPage3Usi
        Me.PictureBoxSplashDemoPage3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashDemoPage3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashDemoPage3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashDemoPage3.Name = "PictureBoxSplashDemoPage3"
        Me.PictureBoxSplashDemoPage3.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashDemoPage3.TabIndex = 4
        Me.PictureBoxSplashDemoPage3.TabStop = False
        '
        'PanelSplashDemoOrdering
        '
        Me.PanelSplashDemoOrdering.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashDemoOrdering.Controls.Add(Me.PictureBoxSplashDemoOrdering)
        Me.PanelSplashDemoOrdering.Location = New System.Drawing.Point(12, 159)
        Me.PanelSplashDemoOrdering.Name = "PanelSplashDemoOrdering"
        Me.PanelSplashDemoOrdering.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashDemoOrdering.TabIndex = 5
        Me.PanelSplashDemoOrdering.Visible = False
        '
        'PictureBoxSplashDemoOrdering
        '
        Me.PictureBoxSplashDemoOrdering.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashDemoOrderingUsi
        Me.PictureBoxSplashDemoOrdering.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashDemoOrdering.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashDemoOrdering.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashDemoOrdering.Name = "PictureBoxSplashDemoOrdering"
        Me.PictureBoxSplashDemoOrdering.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashDemoOrdering.TabIndex = 4
        Me.PictureBoxSplashDemoOrdering.TabStop = False
        '
        'PanelSplashHelp
        '
        Me.PanelSplashHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashHelp.Controls.Add(Me.PictureBoxSplashHelp)
        Me.PanelSplashHelp.Location = New System.Drawing.Point(98, 159)
        Me.PanelSplashHelp.Name = "PanelSplashHelp"
        Me.PanelSplashHelp.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashHelp.TabIndex = 6
        Me.PanelSplashHelp.Visible = False
        '
        'PictureBoxSplashHelp
        '
        Me.PictureBoxSplashHelp.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashHelp
        Me.PictureBoxSplashHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashHelp.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashHelp.Name = "PictureBoxSplashHelp"
        Me.PictureBoxSplashHelp.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashHelp.TabIndex = 4
        Me.PictureBoxSplashHelp.TabStop = False
        '
        'PanelSplashOther
        '
        Me.PanelSplashOther.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashOther.Controls.Add(Me.PictureBoxSplashOther)
        Me.PanelSplashOther.Location = New System.Drawing.Point(184, 159)
        Me.PanelSplashOther.Name = "PanelSplashOther"
        Me.PanelSplashOther.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashOther.TabIndex = 7
        Me.PanelSplashOther.Visible = False
        '
        'PictureBoxSplashOther
        '
        Me.PictureBoxSplashOther.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashOther
        Me.PictureBoxSplashOther.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashOther.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashOther.Name = "PictureBoxSplashOther"
        Me.PictureBoxSplashOther.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashOther.TabIndex = 4
        Me.PictureBoxSplashOther.TabStop = False
        '
        'PanelSplashRegCard
        '
        Me.PanelSplashRegCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashRegCard.Controls.Add(Me.PictureBoxSplashRegCard)
        Me.PanelSplashRegCard.Location = New System.Drawing.Point(270, 159)
        Me.PanelSplashRegCard.Name = "PanelSplashRegCard"
        Me.PanelSplashRegCard.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashRegCard.TabIndex = 8
        Me.PanelSplashRegCard.Visible = False
        '
        'PictureBoxSplashRegCard
        '
        Me.PictureBoxSplashRegCard.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashRegCard
        Me.PictureBoxSplashRegCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashRegCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashRegCard.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashRegCard.Name = "PictureBoxSplashRegCard"
        Me.PictureBoxSplashRegCard.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashRegCard.TabIndex = 4
        Me.PictureBoxSplashRegCard.TabStop = False
        '
        'PanelSplashCust
        '
        Me.PanelSplashCust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashCust.Controls.Add(Me.LabelSplashCust1)
        Me.PanelSplashCust.Controls.Add(Me.PictureBoxSplashCust)
        Me.PanelSplashCust.Location = New System.Drawing.Point(356, 159)
        Me.PanelSplashCust.Name = "PanelSplashCust"
        Me.PanelSplashCust.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashCust.TabIndex = 9
        Me.PanelSplashCust.Visible = False
        '
        'LabelSplashCust1
        '
        Me.LabelSplashCust1.BackColor = System.Drawing.Color.Transparent
        Me.LabelSplashCust1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSplashCust1.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelSplashCust1.Location = New System.Drawing.Point(451, 155)
        Me.LabelSplashCust1.Name = "LabelSplashCust1"
        Me.LabelSplashCust1.Size = New System.Drawing.Size(75, 15)
        Me.LabelSplashCust1.TabIndex = 0
        Me.LabelSplashCust1.Text = "W-1000"
        Me.LabelSplashCust1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelSplashCust1.Visible = False
        '
        'PictureBoxSplashCust
        '
        Me.PictureBoxSplashCust.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashUnscanit
        Me.PictureBoxSplashCust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashCust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashCust.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashCust.Name = "PictureBoxSplashCust"
        Me.PictureBoxSplashCust.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashCust.TabIndex = 4
        Me.PictureBoxSplashCust.TabStop = False
        '
        'PanelSplashStartup
        '
        Me.PanelSplashStartup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartupHelp)
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartupBox3)
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartupBox2)
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartupBox1)
        Me.PanelSplashStartup.Controls.Add(Me.ButtonSplashStartup3)
        Me.PanelSplashStartup.Controls.Add(Me.ButtonSplashStartup2)
        Me.PanelSplashStartup.Controls.Add(Me.ButtonSplashStartup1)
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartupCheck3)
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartupCheck2)
        Me.PanelSplashStartup.Controls.Add(Me.CheckBoxSplashStartup)
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartupCheck1)
        Me.PanelSplashStartup.Controls.Add(Me.PictureBoxSplashStartup)
        Me.PanelSplashStartup.Location = New System.Drawing.Point(270, 245)
        Me.PanelSplashStartup.Name = "PanelSplashStartup"
        Me.PanelSplashStartup.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashStartup.TabIndex = 12
        Me.PanelSplashStartup.Visible = False
        '
        'PictureBoxSplashStartupHelp
        '
        Me.PictureBoxSplashStartupHelp.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxSplashStartupHelp.Image = Global.unscanit_7.My.Resources.Resources.mnuIconHelp
        Me.PictureBoxSplashStartupHelp.Location = New System.Drawing.Point(426, 123)
        Me.PictureBoxSplashStartupHelp.Name = "PictureBoxSplashStartupHelp"
        Me.PictureBoxSplashStartupHelp.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxSplashStartupHelp.TabIndex = 10
        Me.PictureBoxSplashStartupHelp.TabStop = False
        Me.PictureBoxSplashStartupHelp.Visible = False
        '
        'PictureBoxSplashStartupBox3
        '
        Me.PictureBoxSplashStartupBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxSplashStartupBox3.Location = New System.Drawing.Point(450, 209)
        Me.PictureBoxSplashStartupBox3.Name = "PictureBoxSplashStartupBox3"
        Me.PictureBoxSplashStartupBox3.Size = New System.Drawing.Size(183, 61)
        Me.PictureBoxSplashStartupBox3.TabIndex = 9
        Me.PictureBoxSplashStartupBox3.TabStop = False
        Me.PictureBoxSplashStartupBox3.Visible = False
        '
        'PictureBoxSplashStartupBox2
        '
        Me.PictureBoxSplashStartupBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxSplashStartupBox2.Location = New System.Drawing.Point(450, 123)
        Me.PictureBoxSplashStartupBox2.Name = "PictureBoxSplashStartupBox2"
        Me.PictureBoxSplashStartupBox2.Size = New System.Drawing.Size(275, 61)
        Me.PictureBoxSplashStartupBox2.TabIndex = 8
        Me.PictureBoxSplashStartupBox2.TabStop = False
        Me.PictureBoxSplashStartupBox2.Visible = False
        '
        'PictureBoxSplashStartupBox1
        '
        Me.PictureBoxSplashStartupBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxSplashStartupBox1.Location = New System.Drawing.Point(450, 37)
        Me.PictureBoxSplashStartupBox1.Name = "PictureBoxSplashStartupBox1"
        Me.PictureBoxSplashStartupBox1.Size = New System.Drawing.Size(241, 61)
        Me.PictureBoxSplashStartupBox1.TabIndex = 7
        Me.PictureBoxSplashStartupBox1.TabStop = False
        Me.PictureBoxSplashStartupBox1.Visible = False
        '
        'ButtonSplashStartup3
        '
        Me.ButtonSplashStartup3.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.ButtonSplashStartup3.Image = Global.unscanit_7.My.Resources.Resources.splashStartupButtonUsi
        Me.ButtonSplashStartup3.Location = New System.Drawing.Point(69, 205)
        Me.ButtonSplashStartup3.Name = "ButtonSplashStartup3"
        Me.ButtonSplashStartup3.Size = New System.Drawing.Size(100, 74)
        Me.ButtonSplashStartup3.TabIndex = 2
        Me.ButtonSplashStartup3.UseVisualStyleBackColor = False
        Me.ButtonSplashStartup3.Visible = False
        '
        'ButtonSplashStartup2
        '
        Me.ButtonSplashStartup2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.ButtonSplashStartup2.Image = Global.unscanit_7.My.Resources.Resources.splashStartupButtonLoad
        Me.ButtonSplashStartup2.Location = New System.Drawing.Point(68, 119)
        Me.ButtonSplashStartup2.Name = "ButtonSplashStartup2"
        Me.ButtonSplashStartup2.Size = New System.Drawing.Size(100, 74)
        Me.ButtonSplashStartup2.TabIndex = 1
        Me.ButtonSplashStartup2.UseVisualStyleBackColor = False
        Me.ButtonSplashStartup2.Visible = False
        '
        'ButtonSplashStartup1
        '
        Me.ButtonSplashStartup1.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.ButtonSplashStartup1.FlatAppearance.BorderSize = 0
        Me.ButtonSplashStartup1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSplashStartup1.Image = Global.unscanit_7.My.Resources.Resources.splashStartupButtonXY
        Me.ButtonSplashStartup1.Location = New System.Drawing.Point(68, 31)
        Me.ButtonSplashStartup1.Name = "ButtonSplashStartup1"
        Me.ButtonSplashStartup1.Size = New System.Drawing.Size(100, 74)
        Me.ButtonSplashStartup1.TabIndex = 0
        Me.ButtonSplashStartup1.Tag = ""
        Me.ButtonSplashStartup1.UseVisualStyleBackColor = False
        Me.ButtonSplashStartup1.Visible = False
        '
        'PictureBoxSplashStartupCheck3
        '
        Me.PictureBoxSplashStartupCheck3.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxSplashStartupCheck3.Enabled = False
        Me.PictureBoxSplashStartupCheck3.Image = Global.unscanit_7.My.Resources.Resources.splashStartupCheck3
        Me.PictureBoxSplashStartupCheck3.Location = New System.Drawing.Point(172, 219)
        Me.PictureBoxSplashStartupCheck3.Name = "PictureBoxSplashStartupCheck3"
        Me.PictureBoxSplashStartupCheck3.Size = New System.Drawing.Size(45, 45)
        Me.PictureBoxSplashStartupCheck3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxSplashStartupCheck3.TabIndex = 5
        Me.PictureBoxSplashStartupCheck3.TabStop = False
        Me.PictureBoxSplashStartupCheck3.Visible = False
        '
        'PictureBoxSplashStartupCheck2
        '
        Me.PictureBoxSplashStartupCheck2.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxSplashStartupCheck2.Enabled = False
        Me.PictureBoxSplashStartupCheck2.Image = Global.unscanit_7.My.Resources.Resources.splashStartupCheck2
        Me.PictureBoxSplashStartupCheck2.Location = New System.Drawing.Point(172, 131)
        Me.PictureBoxSplashStartupCheck2.Name = "PictureBoxSplashStartupCheck2"
        Me.PictureBoxSplashStartupCheck2.Size = New System.Drawing.Size(45, 45)
        Me.PictureBoxSplashStartupCheck2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxSplashStartupCheck2.TabIndex = 4
        Me.PictureBoxSplashStartupCheck2.TabStop = False
        Me.PictureBoxSplashStartupCheck2.Visible = False
        '
        'CheckBoxSplashStartup
        '
        Me.CheckBoxSplashStartup.AutoSize = True
        Me.CheckBoxSplashStartup.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxSplashStartup.Location = New System.Drawing.Point(295, 279)
        Me.CheckBoxSplashStartup.Name = "CheckBoxSplashStartup"
        Me.CheckBoxSplashStartup.Size = New System.Drawing.Size(239, 17)
        Me.CheckBoxSplashStartup.TabIndex = 3
        Me.CheckBoxSplashStartup.Text = "                                                                       "
        Me.CheckBoxSplashStartup.UseVisualStyleBackColor = False
        Me.CheckBoxSplashStartup.Visible = False
        '
        'PictureBoxSplashStartupCheck1
        '
        Me.PictureBoxSplashStartupCheck1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxSplashStartupCheck1.Enabled = False
        Me.PictureBoxSplashStartupCheck1.Image = Global.unscanit_7.My.Resources.Resources.splashStartupCheck1
        Me.PictureBoxSplashStartupCheck1.Location = New System.Drawing.Point(172, 43)
        Me.PictureBoxSplashStartupCheck1.Name = "PictureBoxSplashStartupCheck1"
        Me.PictureBoxSplashStartupCheck1.Size = New System.Drawing.Size(45, 45)
        Me.PictureBoxSplashStartupCheck1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxSplashStartupCheck1.TabIndex = 1
        Me.PictureBoxSplashStartupCheck1.TabStop = False
        Me.PictureBoxSplashStartupCheck1.Visible = False
        '
        'PictureBoxSplashStartup
        '
        Me.PictureBoxSplashStartup.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashStartupUsi
        Me.PictureBoxSplashStartup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashStartup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashStartup.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashStartup.Name = "PictureBoxSplashStartup"
        Me.PictureBoxSplashStartup.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashStartup.TabIndex = 6
        Me.PictureBoxSplashStartup.TabStop = False
        '
        'LabelSize
        '
        Me.LabelSize.AutoSize = True
        Me.LabelSize.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.LabelSize.Location = New System.Drawing.Point(0, 0)
        Me.LabelSize.Name = "LabelSize"
        Me.LabelSize.Size = New System.Drawing.Size(138, 26)
        Me.LabelSize.TabIndex = 0
        Me.LabelSize.Text = "550 x 330 (required)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Panels behind Pictureboxes"
        Me.LabelSize.Visible = False
        '
        'PanelSplashScan
        '
        Me.PanelSplashScan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashScan.Controls.Add(Me.PictureBoxSplashScan)
        Me.PanelSplashScan.Location = New System.Drawing.Point(12, 245)
        Me.PanelSplashScan.Name = "PanelSplashScan"
        Me.PanelSplashScan.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashScan.TabIndex = 10
        Me.PanelSplashScan.Visible = False
        '
        'PictureBoxSplashScan
        '
        Me.PictureBoxSplashScan.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashScanUsi
        Me.PictureBoxSplashScan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashScan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashScan.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashScan.Name = "PictureBoxSplashScan"
        Me.PictureBoxSplashScan.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashScan.TabIndex = 4
        Me.PictureBoxSplashScan.TabStop = False
        '
        'PanelSplashAdjust
        '
        Me.PanelSplashAdjust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashAdjust.Controls.Add(Me.PictureBoxSplashAdjust)
        Me.PanelSplashAdjust.Location = New System.Drawing.Point(98, 245)
        Me.PanelSplashAdjust.Name = "PanelSplashAdjust"
        Me.PanelSplashAdjust.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashAdjust.TabIndex = 11
        Me.PanelSplashAdjust.Visible = False
        '
        'PictureBoxSplashAdjust
        '
        Me.PictureBoxSplashAdjust.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashAdjust
        Me.PictureBoxSplashAdjust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashAdjust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashAdjust.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashAdjust.Name = "PictureBoxSplashAdjust"
        Me.PictureBoxSplashAdjust.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashAdjust.TabIndex = 4
        Me.PictureBoxSplashAdjust.TabStop = False
        '
        'PanelSplashRotate
        '
        Me.PanelSplashRotate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelSplashRotate.Controls.Add(Me.PictureBoxSplashGelRotate)
        Me.PanelSplashRotate.Location = New System.Drawing.Point(184, 245)
        Me.PanelSplashRotate.Name = "PanelSplashRotate"
        Me.PanelSplashRotate.Size = New System.Drawing.Size(80, 80)
        Me.PanelSplashRotate.TabIndex = 15
        Me.PanelSplashRotate.Visible = False
        '
        'PictureBoxSplashGelRotate
        '
        Me.PictureBoxSplashGelRotate.BackgroundImage = Global.unscanit_7.My.Resources.Resources.splashGelRotate
        Me.PictureBoxSplashGelRotate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxSplashGelRotate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxSplashGelRotate.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxSplashGelRotate.Name = "PictureBoxSplashGelRotate"
        Me.PictureBoxSplashGelRotate.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxSplashGelRotate.TabIndex = 4
        Me.PictureBoxSplashGelRotate.TabStop = False
        '
        'formSplash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(550, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelSplashRotate)
        Me.Controls.Add(Me.PanelSplashAdjust)
        Me.Controls.Add(Me.PanelSplashScan)
        Me.Controls.Add(Me.LabelSize)
        Me.Controls.Add(Me.PanelSplashRegCard)
        Me.Controls.Add(Me.PanelSplashOther)
        Me.Controls.Add(Me.PanelSplashHelp)
        Me.Controls.Add(Me.PanelSplashDemoOrdering)
        Me.Controls.Add(Me.PanelSplashDemoPage3)
        Me.Controls.Add(Me.PanelSplashDemoPage2)
        Me.Controls.Add(Me.PictureBoxSplashDemoAnim)
        Me.Controls.Add(Me.PanelSplashAbout)
        Me.Controls.Add(Me.PanelSplashRegistration)
        Me.Controls.Add(Me.PanelSplashCust)
        Me.Controls.Add(Me.PanelSplashStartup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBoxSplashDemoAnim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashAbout.ResumeLayout(False)
        CType(Me.PictureBoxSplashAbout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashRegistration.ResumeLayout(False)
        Me.PanelSplashRegistration.PerformLayout()
        CType(Me.PictureBoxSplashRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashDemoPage2.ResumeLayout(False)
        CType(Me.PictureBoxSplashDemoPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashDemoPage3.ResumeLayout(False)
        CType(Me.PictureBoxSplashDemoPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashDemoOrdering.ResumeLayout(False)
        CType(Me.PictureBoxSplashDemoOrdering, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashHelp.ResumeLayout(False)
        CType(Me.PictureBoxSplashHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashOther.ResumeLayout(False)
        CType(Me.PictureBoxSplashOther, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashRegCard.ResumeLayout(False)
        CType(Me.PictureBoxSplashRegCard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashCust.ResumeLayout(False)
        CType(Me.PictureBoxSplashCust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashStartup.ResumeLayout(False)
        Me.PanelSplashStartup.PerformLayout()
        CType(Me.PictureBoxSplashStartupHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSplashStartupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSplashStartupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSplashStartupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSplashStartupCheck3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSplashStartupCheck2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSplashStartupCheck1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSplashStartup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashScan.ResumeLayout(False)
        CType(Me.PictureBoxSplashScan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashAdjust.ResumeLayout(False)
        CType(Me.PictureBoxSplashAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSplashRotate.ResumeLayout(False)
        CType(Me.PictureBoxSplashGelRotate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimerGifSplash As System.Windows.Forms.Timer
    Friend WithEvents PictureBoxSplashDemoAnim As System.Windows.Forms.PictureBox
    Friend WithEvents PanelSplashAbout As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashRegistration As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashDemoPage2 As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashDemoPage3 As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashDemoOrdering As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashHelp As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashOther As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashRegCard As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashCust As System.Windows.Forms.Panel
    Friend WithEvents LabelSplashAbout3 As System.Windows.Forms.Label
    Friend WithEvents LabelSplashAbout2 As System.Windows.Forms.Label
    Friend WithEvents LabelSplashAbout1 As System.Windows.Forms.Label
    Friend WithEvents LabelSplashCust1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSplashRegistration3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSplashRegistration2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSplashRegistration1 As System.Windows.Forms.TextBox
    Friend WithEvents PanelSplashStartup As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxSplashStartup As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBoxSplashStartupCheck1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelSize As System.Windows.Forms.Label
    Friend WithEvents PictureBoxSplashStartupCheck3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashStartupCheck2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSplashStartup1 As System.Windows.Forms.Button
    Friend WithEvents ButtonSplashStartup3 As System.Windows.Forms.Button
    Friend WithEvents PanelSplashScan As System.Windows.Forms.Panel
    Friend WithEvents PanelSplashAdjust As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxSplashAbout As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashRegistration As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashDemoPage2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashDemoPage3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashDemoOrdering As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashHelp As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashOther As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashRegCard As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashCust As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashScan As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashAdjust As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashStartup As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSplashStartup2 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxSplashStartupBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashStartupBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashStartupBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelSplashRotate As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxSplashGelRotate As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSplashStartupHelp As System.Windows.Forms.PictureBox
End Class
