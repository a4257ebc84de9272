Partial Class formGelSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formGelSetup))
        Me.PanelGelSetupMode = New System.Windows.Forms.Panel()
        Me.PictureBoxGelSetupModeHighlight = New System.Windows.Forms.PictureBox()
        Me.ButtonGelSetupModeCancel = New System.Windows.Forms.Button()
        Me.ButtonGelSetupModeOK = New System.Windows.Forms.Button()
        Me.ButtonGelSetupMode3n = New System.Windows.Forms.Button()
        Me.ButtonGelSetupMode3p = New System.Windows.Forms.Button()
        Me.ButtonGelSetupMode2n = New System.Windows.Forms.Button()
        Me.ButtonGelSetupMode2p = New System.Windows.Forms.Button()
        Me.PictureBoxGelSetupModeUnderline = New System.Windows.Forms.PictureBox()
        Me.ButtonGelSetupMode1n = New System.Windows.Forms.Button()
        Me.ButtonGelSetupMode1p = New System.Windows.Forms.Button()
        Me.PictureBoxGelSetupMode = New System.Windows.Forms.PictureBox()
        Me.PanelGelDemoSetup = New System.Windows.Forms.Panel()
        Me.PictureBoxGelDemoSetupHighlight = New System.Windows.Forms.PictureBox()
        Me.ButtonGelDemoSetupCancel = New System.Windows.Forms.Button()
        Me.ButtonGelDemoSetupOK = New System.Windows.Forms.Button()
        Me.ButtonGelDemoSetup4 = New System.Windows.Forms.Button()
        Me.ButtonGelDemoSetup3 = New System.Windows.Forms.Button()
        Me.PictureBoxGelDemoSetupUnderline = New System.Windows.Forms.PictureBox()
        Me.ButtonGelDemoSetup2 = New System.Windows.Forms.Button()
        Me.ButtonGelDemoSetup1 = New System.Windows.Forms.Button()
        Me.PictureBoxGelDemoSetup = New System.Windows.Forms.PictureBox()
        Me.PanelGelSetupOptions = New System.Windows.Forms.Panel()
        Me.GroupBoxSegmentLineType = New System.Windows.Forms.GroupBox()
        Me.RadioButtonSegmentLineType3 = New System.Windows.Forms.RadioButton()
        Me.ButtonSegmentLineTypeHelp = New System.Windows.Forms.Button()
        Me.RadioButtonSegmentLineType2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSegmentLineType1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSegmentDrawing = New System.Windows.Forms.GroupBox()
        Me.TextBoxSegmentDrawing3 = New System.Windows.Forms.TextBox()
        Me.TextBoxSegmentDrawing4 = New System.Windows.Forms.TextBox()
        Me.LabelSegmentDrawing4 = New System.Windows.Forms.Label()
        Me.LabelSegmentDrawing3 = New System.Windows.Forms.Label()
        Me.TextBoxSegmentDrawing1 = New System.Windows.Forms.TextBox()
        Me.TextBoxSegmentDrawing2 = New System.Windows.Forms.TextBox()
        Me.LabelSegmentDrawing2 = New System.Windows.Forms.Label()
        Me.LabelSegmentDrawing1 = New System.Windows.Forms.Label()
        Me.ButtonSegmentDrawingHelp = New System.Windows.Forms.Button()
        Me.RadioButtonSegmentDrawing2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSegmentDrawing1 = New System.Windows.Forms.RadioButton()
        Me.ButtonGelSetupOptionsDefault = New System.Windows.Forms.Button()
        Me.ButtonGelSetupOptionsCancel = New System.Windows.Forms.Button()
        Me.GroupBoxScanDirection = New System.Windows.Forms.GroupBox()
        Me.ButtonGelRotate = New System.Windows.Forms.Button()
        Me.ButtonScanDirectionHelp = New System.Windows.Forms.Button()
        Me.LabelGelRotate = New System.Windows.Forms.Label()
        Me.RadioButtonScanDirection2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonScanDirection1 = New System.Windows.Forms.RadioButton()
        Me.ButtonGelSetupOptionsOK = New System.Windows.Forms.Button()
        Me.GroupBoxSaturationChecking = New System.Windows.Forms.GroupBox()
        Me.ButtonSaturationCheckingHelp = New System.Windows.Forms.Button()
        Me.RadioButtonSaturationChecking2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSaturationChecking1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSequenceMode = New System.Windows.Forms.GroupBox()
        Me.ButtonACGTSequenceModeHelp = New System.Windows.Forms.Button()
        Me.RadioButtonSequenceMode2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSequenceMode1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxLaneWidth = New System.Windows.Forms.GroupBox()
        Me.ButtonLaneWidthHelp = New System.Windows.Forms.Button()
        Me.RadioButtonLaneWidth2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLaneWidth1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxGelSpeed = New System.Windows.Forms.GroupBox()
        Me.RadioButtonGelSpeed0 = New System.Windows.Forms.RadioButton()
        Me.ButtonGelSpeedHelp = New System.Windows.Forms.Button()
        Me.RadioButtonGelSpeed1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxLaneDrawing = New System.Windows.Forms.GroupBox()
        Me.TextBoxLaneDrawing1 = New System.Windows.Forms.TextBox()
        Me.TextBoxLaneDrawing2 = New System.Windows.Forms.TextBox()
        Me.LabelLaneDrawing2 = New System.Windows.Forms.Label()
        Me.LabelLaneDrawing1 = New System.Windows.Forms.Label()
        Me.ButtonLaneDrawingHelp = New System.Windows.Forms.Button()
        Me.RadioButtonLaneDrawing2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLaneDrawing1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxOpticalIntensity = New System.Windows.Forms.GroupBox()
        Me.ButtonOpticalIntensityHelp = New System.Windows.Forms.Button()
        Me.RadioButtonOpticalIntensity2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOpticalIntensity1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxBackground = New System.Windows.Forms.GroupBox()
        Me.LabelBackground2 = New System.Windows.Forms.Label()
        Me.LabelBackground1 = New System.Windows.Forms.Label()
        Me.RadioButtonBackground7 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBackground6 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBackground5 = New System.Windows.Forms.RadioButton()
        Me.ButtonBackgroundCorrectionHelp = New System.Windows.Forms.Button()
        Me.RadioButtonBackground4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBackground3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBackground2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBackground1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxGelColorMode = New System.Windows.Forms.GroupBox()
        Me.TextBoxColorMode = New System.Windows.Forms.TextBox()
        Me.LabelColorMode = New System.Windows.Forms.Label()
        Me.ButtonGelColorModeHelp = New System.Windows.Forms.Button()
        Me.RadioButtonColorMode2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonColorMode1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxGelMainImageView = New System.Windows.Forms.GroupBox()
        Me.ButtonGelMainImageViewHelp = New System.Windows.Forms.Button()
        Me.RadioButtonGelMainImageView2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelMainImageView1 = New System.Windows.Forms.RadioButton()
        Me.TimerHighlightGel = New System.Windows.Forms.Timer(Me.components)
        Me.PanelGelSetupMode.SuspendLayout()
        CType(Me.PictureBoxGelSetupModeHighlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetupModeUnderline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetupMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGelDemoSetup.SuspendLayout()
        CType(Me.PictureBoxGelDemoSetupHighlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelDemoSetupUnderline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelDemoSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGelSetupOptions.SuspendLayout()
        Me.GroupBoxSegmentLineType.SuspendLayout()
        Me.GroupBoxSegmentDrawing.SuspendLayout()
        Me.GroupBoxScanDirection.SuspendLayout()
        Me.GroupBoxSaturationChecking.SuspendLayout()
        Me.GroupBoxSequenceMode.SuspendLayout()
        Me.GroupBoxLaneWidth.SuspendLayout()
        Me.GroupBoxGelSpeed.SuspendLayout()
        Me.GroupBoxLaneDrawing.SuspendLayout()
        Me.GroupBoxOpticalIntensity.SuspendLayout()
        Me.GroupBoxBackground.SuspendLayout()
        Me.GroupBoxGelColorMode.SuspendLayout()
        Me.GroupBoxGelMainImageView.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelGelSetupMode
        '
        Me.PanelGelSetupMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelSetupMode.Controls.Add(Me.PictureBoxGelSetupModeHighlight)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupModeCancel)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupModeOK)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupMode3n)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupMode3p)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupMode2n)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupMode2p)
        Me.PanelGelSetupMode.Controls.Add(Me.PictureBoxGelSetupModeUnderline)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupMode1n)
        Me.PanelGelSetupMode.Controls.Add(Me.ButtonGelSetupMode1p)
        Me.PanelGelSetupMode.Controls.Add(Me.PictureBoxGelSetupMode)
        Me.PanelGelSetupMode.Location = New System.Drawing.Point(12, 40)
        Me.PanelGelSetupMode.Name = "PanelGelSetupMode"
        Me.PanelGelSetupMode.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelSetupMode.TabIndex = 0
        Me.PanelGelSetupMode.Visible = False
        '
        'PictureBoxGelSetupModeHighlight
        '
        Me.PictureBoxGelSetupModeHighlight.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxGelSetupModeHighlight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetupModeHighlight.Enabled = False
        Me.PictureBoxGelSetupModeHighlight.Image = My.Resources.Resources.SetupModeHighlight
        Me.PictureBoxGelSetupModeHighlight.Location = New System.Drawing.Point(213, 426)
        Me.PictureBoxGelSetupModeHighlight.Name = "PictureBoxGelSetupModeHighlight"
        Me.PictureBoxGelSetupModeHighlight.Size = New System.Drawing.Size(157, 122)
        Me.PictureBoxGelSetupModeHighlight.TabIndex = 1
        Me.PictureBoxGelSetupModeHighlight.TabStop = False
        Me.PictureBoxGelSetupModeHighlight.Visible = False
        '
        'ButtonGelSetupModeCancel
        '
        Me.ButtonGelSetupModeCancel.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupModeCancel.BackgroundImage = My.Resources.Resources.gelSetupModeButtonCancel
        Me.ButtonGelSetupModeCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonGelSetupModeCancel.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupModeCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupModeCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupModeCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupModeCancel.Location = New System.Drawing.Point(587, 491)
        Me.ButtonGelSetupModeCancel.Name = "ButtonGelSetupModeCancel"
        Me.ButtonGelSetupModeCancel.Size = New System.Drawing.Size(105, 49)
        Me.ButtonGelSetupModeCancel.TabIndex = 1
        Me.ButtonGelSetupModeCancel.UseVisualStyleBackColor = False
        Me.ButtonGelSetupModeCancel.Visible = False
        '
        'ButtonGelSetupModeOK
        '
        Me.ButtonGelSetupModeOK.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupModeOK.BackgroundImage = My.Resources.Resources.gelSetupModeButtonOK
        Me.ButtonGelSetupModeOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonGelSetupModeOK.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupModeOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupModeOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupModeOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupModeOK.Location = New System.Drawing.Point(481, 491)
        Me.ButtonGelSetupModeOK.Name = "ButtonGelSetupModeOK"
        Me.ButtonGelSetupModeOK.Size = New System.Drawing.Size(105, 49)
        Me.ButtonGelSetupModeOK.TabIndex = 0
        Me.ButtonGelSetupModeOK.UseVisualStyleBackColor = False
        Me.ButtonGelSetupModeOK.Visible = False
        '
        'ButtonGelSetupMode3n
        '
        Me.ButtonGelSetupMode3n.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode3n.BackgroundImage = My.Resources.Resources.gelSetupModeButton3n
        Me.ButtonGelSetupMode3n.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelSetupMode3n.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupMode3n.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode3n.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode3n.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupMode3n.Location = New System.Drawing.Point(519, 313)
        Me.ButtonGelSetupMode3n.Name = "ButtonGelSetupMode3n"
        Me.ButtonGelSetupMode3n.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelSetupMode3n.TabIndex = 7
        Me.ButtonGelSetupMode3n.UseVisualStyleBackColor = False
        Me.ButtonGelSetupMode3n.Visible = False
        '
        'ButtonGelSetupMode3p
        '
        Me.ButtonGelSetupMode3p.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode3p.BackgroundImage = My.Resources.Resources.gelSetupModeButton3p
        Me.ButtonGelSetupMode3p.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelSetupMode3p.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupMode3p.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode3p.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode3p.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupMode3p.Location = New System.Drawing.Point(519, 140)
        Me.ButtonGelSetupMode3p.Name = "ButtonGelSetupMode3p"
        Me.ButtonGelSetupMode3p.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelSetupMode3p.TabIndex = 6
        Me.ButtonGelSetupMode3p.UseVisualStyleBackColor = False
        Me.ButtonGelSetupMode3p.Visible = False
        '
        'ButtonGelSetupMode2n
        '
        Me.ButtonGelSetupMode2n.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode2n.BackgroundImage = My.Resources.Resources.gelSetupModeButton2n
        Me.ButtonGelSetupMode2n.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelSetupMode2n.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupMode2n.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode2n.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode2n.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupMode2n.Location = New System.Drawing.Point(286, 313)
        Me.ButtonGelSetupMode2n.Name = "ButtonGelSetupMode2n"
        Me.ButtonGelSetupMode2n.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelSetupMode2n.TabIndex = 5
        Me.ButtonGelSetupMode2n.UseVisualStyleBackColor = False
        Me.ButtonGelSetupMode2n.Visible = False
        '
        'ButtonGelSetupMode2p
        '
        Me.ButtonGelSetupMode2p.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode2p.BackgroundImage = My.Resources.Resources.gelSetupModeButton2p
        Me.ButtonGelSetupMode2p.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelSetupMode2p.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupMode2p.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode2p.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode2p.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupMode2p.Location = New System.Drawing.Point(286, 140)
        Me.ButtonGelSetupMode2p.Name = "ButtonGelSetupMode2p"
        Me.ButtonGelSetupMode2p.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelSetupMode2p.TabIndex = 4
        Me.ButtonGelSetupMode2p.UseVisualStyleBackColor = False
        Me.ButtonGelSetupMode2p.Visible = False
        '
        'PictureBoxGelSetupModeUnderline
        '
        Me.PictureBoxGelSetupModeUnderline.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxGelSetupModeUnderline.Enabled = False
        Me.PictureBoxGelSetupModeUnderline.Image = My.Resources.Resources.SetupModeUnderline
        Me.PictureBoxGelSetupModeUnderline.Location = New System.Drawing.Point(31, 265)
        Me.PictureBoxGelSetupModeUnderline.Name = "PictureBoxGelSetupModeUnderline"
        Me.PictureBoxGelSetupModeUnderline.Size = New System.Drawing.Size(167, 9)
        Me.PictureBoxGelSetupModeUnderline.TabIndex = 3
        Me.PictureBoxGelSetupModeUnderline.TabStop = False
        Me.PictureBoxGelSetupModeUnderline.Visible = False
        '
        'ButtonGelSetupMode1n
        '
        Me.ButtonGelSetupMode1n.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode1n.BackgroundImage = My.Resources.Resources.gelSetupModeButton1n
        Me.ButtonGelSetupMode1n.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelSetupMode1n.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupMode1n.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode1n.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode1n.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupMode1n.Location = New System.Drawing.Point(53, 313)
        Me.ButtonGelSetupMode1n.Name = "ButtonGelSetupMode1n"
        Me.ButtonGelSetupMode1n.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelSetupMode1n.TabIndex = 3
        Me.ButtonGelSetupMode1n.UseVisualStyleBackColor = False
        Me.ButtonGelSetupMode1n.Visible = False
        '
        'ButtonGelSetupMode1p
        '
        Me.ButtonGelSetupMode1p.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode1p.BackgroundImage = My.Resources.Resources.gelSetupModeButton1p
        Me.ButtonGelSetupMode1p.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonGelSetupMode1p.FlatAppearance.BorderSize = 0
        Me.ButtonGelSetupMode1p.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode1p.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSetupMode1p.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSetupMode1p.Location = New System.Drawing.Point(53, 140)
        Me.ButtonGelSetupMode1p.Name = "ButtonGelSetupMode1p"
        Me.ButtonGelSetupMode1p.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelSetupMode1p.TabIndex = 2
        Me.ButtonGelSetupMode1p.UseVisualStyleBackColor = False
        Me.ButtonGelSetupMode1p.Visible = False
        '
        'PictureBoxGelSetupMode
        '
        Me.PictureBoxGelSetupMode.BackgroundImage = My.Resources.Resources.gelSetupMode
        Me.PictureBoxGelSetupMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetupMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxGelSetupMode.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxGelSetupMode.Name = "PictureBoxGelSetupMode"
        Me.PictureBoxGelSetupMode.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxGelSetupMode.TabIndex = 12
        Me.PictureBoxGelSetupMode.TabStop = False
        '
        'PanelGelDemoSetup
        '
        Me.PanelGelDemoSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelDemoSetup.Controls.Add(Me.PictureBoxGelDemoSetupHighlight)
        Me.PanelGelDemoSetup.Controls.Add(Me.ButtonGelDemoSetupCancel)
        Me.PanelGelDemoSetup.Controls.Add(Me.ButtonGelDemoSetupOK)
        Me.PanelGelDemoSetup.Controls.Add(Me.ButtonGelDemoSetup4)
        Me.PanelGelDemoSetup.Controls.Add(Me.ButtonGelDemoSetup3)
        Me.PanelGelDemoSetup.Controls.Add(Me.PictureBoxGelDemoSetupUnderline)
        Me.PanelGelDemoSetup.Controls.Add(Me.ButtonGelDemoSetup2)
        Me.PanelGelDemoSetup.Controls.Add(Me.ButtonGelDemoSetup1)
        Me.PanelGelDemoSetup.Controls.Add(Me.PictureBoxGelDemoSetup)
        Me.PanelGelDemoSetup.Location = New System.Drawing.Point(103, 40)
        Me.PanelGelDemoSetup.Name = "PanelGelDemoSetup"
        Me.PanelGelDemoSetup.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelDemoSetup.TabIndex = 1
        Me.PanelGelDemoSetup.Visible = False
        '
        'PictureBoxGelDemoSetupHighlight
        '
        Me.PictureBoxGelDemoSetupHighlight.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxGelDemoSetupHighlight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelDemoSetupHighlight.Enabled = False
        Me.PictureBoxGelDemoSetupHighlight.Image = My.Resources.Resources.SetupModeHighlight
        Me.PictureBoxGelDemoSetupHighlight.Location = New System.Drawing.Point(541, 3)
        Me.PictureBoxGelDemoSetupHighlight.Name = "PictureBoxGelDemoSetupHighlight"
        Me.PictureBoxGelDemoSetupHighlight.Size = New System.Drawing.Size(157, 122)
        Me.PictureBoxGelDemoSetupHighlight.TabIndex = 1
        Me.PictureBoxGelDemoSetupHighlight.TabStop = False
        Me.PictureBoxGelDemoSetupHighlight.Visible = False
        '
        'ButtonGelDemoSetupCancel
        '
        Me.ButtonGelDemoSetupCancel.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetupCancel.BackgroundImage = My.Resources.Resources.demoSetupButtonCancel
        Me.ButtonGelDemoSetupCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonGelDemoSetupCancel.FlatAppearance.BorderSize = 0
        Me.ButtonGelDemoSetupCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetupCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetupCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDemoSetupCancel.Location = New System.Drawing.Point(576, 484)
        Me.ButtonGelDemoSetupCancel.Name = "ButtonGelDemoSetupCancel"
        Me.ButtonGelDemoSetupCancel.Size = New System.Drawing.Size(105, 49)
        Me.ButtonGelDemoSetupCancel.TabIndex = 1
        Me.ButtonGelDemoSetupCancel.UseVisualStyleBackColor = False
        Me.ButtonGelDemoSetupCancel.Visible = False
        '
        'ButtonGelDemoSetupOK
        '
        Me.ButtonGelDemoSetupOK.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetupOK.BackgroundImage = My.Resources.Resources.demoSetupButtonOK
        Me.ButtonGelDemoSetupOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonGelDemoSetupOK.FlatAppearance.BorderSize = 0
        Me.ButtonGelDemoSetupOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetupOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetupOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDemoSetupOK.Location = New System.Drawing.Point(469, 484)
        Me.ButtonGelDemoSetupOK.Name = "ButtonGelDemoSetupOK"
        Me.ButtonGelDemoSetupOK.Size = New System.Drawing.Size(105, 49)
        Me.ButtonGelDemoSetupOK.TabIndex = 0
        Me.ButtonGelDemoSetupOK.UseVisualStyleBackColor = False
        Me.ButtonGelDemoSetupOK.Visible = False
        '
        'ButtonGelDemoSetup4
        '
        Me.ButtonGelDemoSetup4.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup4.BackgroundImage = My.Resources.Resources.gelDemoSetupButton4
        Me.ButtonGelDemoSetup4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelDemoSetup4.FlatAppearance.BorderSize = 0
        Me.ButtonGelDemoSetup4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDemoSetup4.Location = New System.Drawing.Point(286, 392)
        Me.ButtonGelDemoSetup4.Name = "ButtonGelDemoSetup4"
        Me.ButtonGelDemoSetup4.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelDemoSetup4.TabIndex = 5
        Me.ButtonGelDemoSetup4.UseVisualStyleBackColor = False
        Me.ButtonGelDemoSetup4.Visible = False
        '
        'ButtonGelDemoSetup3
        '
        Me.ButtonGelDemoSetup3.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup3.BackgroundImage = My.Resources.Resources.gelDemoSetupButton3
        Me.ButtonGelDemoSetup3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelDemoSetup3.FlatAppearance.BorderSize = 0
        Me.ButtonGelDemoSetup3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDemoSetup3.Location = New System.Drawing.Point(496, 227)
        Me.ButtonGelDemoSetup3.Name = "ButtonGelDemoSetup3"
        Me.ButtonGelDemoSetup3.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelDemoSetup3.TabIndex = 4
        Me.ButtonGelDemoSetup3.UseVisualStyleBackColor = False
        Me.ButtonGelDemoSetup3.Visible = False
        '
        'PictureBoxGelDemoSetupUnderline
        '
        Me.PictureBoxGelDemoSetupUnderline.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxGelDemoSetupUnderline.Enabled = False
        Me.PictureBoxGelDemoSetupUnderline.Image = My.Resources.Resources.SetupModeUnderline
        Me.PictureBoxGelDemoSetupUnderline.Location = New System.Drawing.Point(268, 162)
        Me.PictureBoxGelDemoSetupUnderline.Name = "PictureBoxGelDemoSetupUnderline"
        Me.PictureBoxGelDemoSetupUnderline.Size = New System.Drawing.Size(167, 9)
        Me.PictureBoxGelDemoSetupUnderline.TabIndex = 3
        Me.PictureBoxGelDemoSetupUnderline.TabStop = False
        Me.PictureBoxGelDemoSetupUnderline.Visible = False
        '
        'ButtonGelDemoSetup2
        '
        Me.ButtonGelDemoSetup2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup2.BackgroundImage = My.Resources.Resources.gelDemoSetupButton2
        Me.ButtonGelDemoSetup2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGelDemoSetup2.FlatAppearance.BorderSize = 0
        Me.ButtonGelDemoSetup2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDemoSetup2.Location = New System.Drawing.Point(76, 227)
        Me.ButtonGelDemoSetup2.Name = "ButtonGelDemoSetup2"
        Me.ButtonGelDemoSetup2.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelDemoSetup2.TabIndex = 3
        Me.ButtonGelDemoSetup2.UseVisualStyleBackColor = False
        Me.ButtonGelDemoSetup2.Visible = False
        '
        'ButtonGelDemoSetup1
        '
        Me.ButtonGelDemoSetup1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup1.BackgroundImage = My.Resources.Resources.gelDemoSetupButton1
        Me.ButtonGelDemoSetup1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonGelDemoSetup1.FlatAppearance.BorderSize = 0
        Me.ButtonGelDemoSetup1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDemoSetup1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDemoSetup1.Location = New System.Drawing.Point(286, 57)
        Me.ButtonGelDemoSetup1.Name = "ButtonGelDemoSetup1"
        Me.ButtonGelDemoSetup1.Size = New System.Drawing.Size(129, 94)
        Me.ButtonGelDemoSetup1.TabIndex = 2
        Me.ButtonGelDemoSetup1.UseVisualStyleBackColor = False
        Me.ButtonGelDemoSetup1.Visible = False
        '
        'PictureBoxGelDemoSetup
        '
        Me.PictureBoxGelDemoSetup.BackgroundImage = My.Resources.Resources.gelDemoSetup
        Me.PictureBoxGelDemoSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelDemoSetup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxGelDemoSetup.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxGelDemoSetup.Name = "PictureBoxGelDemoSetup"
        Me.PictureBoxGelDemoSetup.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxGelDemoSetup.TabIndex = 8
        Me.PictureBoxGelDemoSetup.TabStop = False
        '
        'PanelGelSetupOptions
        '
        Me.PanelGelSetupOptions.BackColor = System.Drawing.SystemColors.Control
        Me.PanelGelSetupOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxSegmentLineType)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxSegmentDrawing)
        Me.PanelGelSetupOptions.Controls.Add(Me.ButtonGelSetupOptionsDefault)
        Me.PanelGelSetupOptions.Controls.Add(Me.ButtonGelSetupOptionsCancel)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxScanDirection)
        Me.PanelGelSetupOptions.Controls.Add(Me.ButtonGelSetupOptionsOK)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxSaturationChecking)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxSequenceMode)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxLaneWidth)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxGelSpeed)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxLaneDrawing)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxOpticalIntensity)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxBackground)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxGelColorMode)
        Me.PanelGelSetupOptions.Controls.Add(Me.GroupBoxGelMainImageView)
        Me.PanelGelSetupOptions.Location = New System.Drawing.Point(195, 40)
        Me.PanelGelSetupOptions.Name = "PanelGelSetupOptions"
        Me.PanelGelSetupOptions.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelSetupOptions.TabIndex = 2
        Me.PanelGelSetupOptions.Visible = False
        '
        'GroupBoxSegmentLineType
        '
        Me.GroupBoxSegmentLineType.Controls.Add(Me.RadioButtonSegmentLineType3)
        Me.GroupBoxSegmentLineType.Controls.Add(Me.ButtonSegmentLineTypeHelp)
        Me.GroupBoxSegmentLineType.Controls.Add(Me.RadioButtonSegmentLineType2)
        Me.GroupBoxSegmentLineType.Controls.Add(Me.RadioButtonSegmentLineType1)
        Me.GroupBoxSegmentLineType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSegmentLineType.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxSegmentLineType.Location = New System.Drawing.Point(300, 254)
        Me.GroupBoxSegmentLineType.Name = "GroupBoxSegmentLineType"
        Me.GroupBoxSegmentLineType.Size = New System.Drawing.Size(280, 71)
        Me.GroupBoxSegmentLineType.TabIndex = 11
        Me.GroupBoxSegmentLineType.TabStop = False
        Me.GroupBoxSegmentLineType.Text = "Lane/Segment Box Line Type"
        Me.GroupBoxSegmentLineType.Visible = False
        '
        'RadioButtonSegmentLineType3
        '
        Me.RadioButtonSegmentLineType3.AutoSize = True
        Me.RadioButtonSegmentLineType3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSegmentLineType3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSegmentLineType3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonSegmentLineType3.Name = "RadioButtonSegmentLineType3"
        Me.RadioButtonSegmentLineType3.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonSegmentLineType3.TabIndex = 2
        Me.RadioButtonSegmentLineType3.TabStop = True
        Me.RadioButtonSegmentLineType3.Text = "Dotted"
        Me.RadioButtonSegmentLineType3.UseVisualStyleBackColor = True
        '
        'ButtonSegmentLineTypeHelp
        '
        Me.ButtonSegmentLineTypeHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSegmentLineTypeHelp.FlatAppearance.BorderSize = 0
        Me.ButtonSegmentLineTypeHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSegmentLineTypeHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonSegmentLineTypeHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSegmentLineTypeHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonSegmentLineTypeHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonSegmentLineTypeHelp.Name = "ButtonSegmentLineTypeHelp"
        Me.ButtonSegmentLineTypeHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonSegmentLineTypeHelp.TabIndex = 3
        Me.ButtonSegmentLineTypeHelp.TabStop = False
        Me.ButtonSegmentLineTypeHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonSegmentLineType2
        '
        Me.RadioButtonSegmentLineType2.AutoSize = True
        Me.RadioButtonSegmentLineType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSegmentLineType2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSegmentLineType2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonSegmentLineType2.Name = "RadioButtonSegmentLineType2"
        Me.RadioButtonSegmentLineType2.Size = New System.Drawing.Size(62, 17)
        Me.RadioButtonSegmentLineType2.TabIndex = 1
        Me.RadioButtonSegmentLineType2.TabStop = True
        Me.RadioButtonSegmentLineType2.Text = "Dashed"
        Me.RadioButtonSegmentLineType2.UseVisualStyleBackColor = True
        '
        'RadioButtonSegmentLineType1
        '
        Me.RadioButtonSegmentLineType1.AutoSize = True
        Me.RadioButtonSegmentLineType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSegmentLineType1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSegmentLineType1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonSegmentLineType1.Name = "RadioButtonSegmentLineType1"
        Me.RadioButtonSegmentLineType1.Size = New System.Drawing.Size(48, 17)
        Me.RadioButtonSegmentLineType1.TabIndex = 0
        Me.RadioButtonSegmentLineType1.TabStop = True
        Me.RadioButtonSegmentLineType1.Text = "Solid"
        Me.RadioButtonSegmentLineType1.UseVisualStyleBackColor = True
        '
        'GroupBoxSegmentDrawing
        '
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.TextBoxSegmentDrawing3)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.TextBoxSegmentDrawing4)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.LabelSegmentDrawing4)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.LabelSegmentDrawing3)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.TextBoxSegmentDrawing1)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.TextBoxSegmentDrawing2)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.LabelSegmentDrawing2)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.LabelSegmentDrawing1)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.ButtonSegmentDrawingHelp)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.RadioButtonSegmentDrawing2)
        Me.GroupBoxSegmentDrawing.Controls.Add(Me.RadioButtonSegmentDrawing1)
        Me.GroupBoxSegmentDrawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSegmentDrawing.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxSegmentDrawing.Location = New System.Drawing.Point(300, 87)
        Me.GroupBoxSegmentDrawing.Name = "GroupBoxSegmentDrawing"
        Me.GroupBoxSegmentDrawing.Size = New System.Drawing.Size(280, 95)
        Me.GroupBoxSegmentDrawing.TabIndex = 9
        Me.GroupBoxSegmentDrawing.TabStop = False
        Me.GroupBoxSegmentDrawing.Text = "Segment Drawing Method"
        Me.GroupBoxSegmentDrawing.Visible = False
        '
        'TextBoxSegmentDrawing3
        '
        Me.TextBoxSegmentDrawing3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSegmentDrawing3.Location = New System.Drawing.Point(67, 72)
        Me.TextBoxSegmentDrawing3.Name = "TextBoxSegmentDrawing3"
        Me.TextBoxSegmentDrawing3.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxSegmentDrawing3.TabIndex = 7
        Me.TextBoxSegmentDrawing3.Text = "0"
        '
        'TextBoxSegmentDrawing4
        '
        Me.TextBoxSegmentDrawing4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSegmentDrawing4.Location = New System.Drawing.Point(242, 72)
        Me.TextBoxSegmentDrawing4.Name = "TextBoxSegmentDrawing4"
        Me.TextBoxSegmentDrawing4.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxSegmentDrawing4.TabIndex = 9
        Me.TextBoxSegmentDrawing4.Text = "0"
        '
        'LabelSegmentDrawing4
        '
        Me.LabelSegmentDrawing4.AutoSize = True
        Me.LabelSegmentDrawing4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSegmentDrawing4.ForeColor = System.Drawing.Color.Navy
        Me.LabelSegmentDrawing4.Location = New System.Drawing.Point(120, 76)
        Me.LabelSegmentDrawing4.Name = "LabelSegmentDrawing4"
        Me.LabelSegmentDrawing4.Size = New System.Drawing.Size(123, 13)
        Me.LabelSegmentDrawing4.TabIndex = 8
        Me.LabelSegmentDrawing4.Text = "Vertical Spacing (Pixels):"
        '
        'LabelSegmentDrawing3
        '
        Me.LabelSegmentDrawing3.AutoSize = True
        Me.LabelSegmentDrawing3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSegmentDrawing3.ForeColor = System.Drawing.Color.Navy
        Me.LabelSegmentDrawing3.Location = New System.Drawing.Point(30, 76)
        Me.LabelSegmentDrawing3.Name = "LabelSegmentDrawing3"
        Me.LabelSegmentDrawing3.Size = New System.Drawing.Size(37, 13)
        Me.LabelSegmentDrawing3.TabIndex = 6
        Me.LabelSegmentDrawing3.Text = "Rows:"
        '
        'TextBoxSegmentDrawing1
        '
        Me.TextBoxSegmentDrawing1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSegmentDrawing1.Location = New System.Drawing.Point(67, 49)
        Me.TextBoxSegmentDrawing1.Name = "TextBoxSegmentDrawing1"
        Me.TextBoxSegmentDrawing1.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxSegmentDrawing1.TabIndex = 3
        Me.TextBoxSegmentDrawing1.Text = "0"
        '
        'TextBoxSegmentDrawing2
        '
        Me.TextBoxSegmentDrawing2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSegmentDrawing2.Location = New System.Drawing.Point(242, 49)
        Me.TextBoxSegmentDrawing2.Name = "TextBoxSegmentDrawing2"
        Me.TextBoxSegmentDrawing2.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxSegmentDrawing2.TabIndex = 5
        Me.TextBoxSegmentDrawing2.Text = "0"
        '
        'LabelSegmentDrawing2
        '
        Me.LabelSegmentDrawing2.AutoSize = True
        Me.LabelSegmentDrawing2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSegmentDrawing2.ForeColor = System.Drawing.Color.Navy
        Me.LabelSegmentDrawing2.Location = New System.Drawing.Point(109, 53)
        Me.LabelSegmentDrawing2.Name = "LabelSegmentDrawing2"
        Me.LabelSegmentDrawing2.Size = New System.Drawing.Size(135, 13)
        Me.LabelSegmentDrawing2.TabIndex = 4
        Me.LabelSegmentDrawing2.Text = "Horizontal Spacing (Pixels):"
        '
        'LabelSegmentDrawing1
        '
        Me.LabelSegmentDrawing1.AutoSize = True
        Me.LabelSegmentDrawing1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSegmentDrawing1.ForeColor = System.Drawing.Color.Navy
        Me.LabelSegmentDrawing1.Location = New System.Drawing.Point(37, 53)
        Me.LabelSegmentDrawing1.Name = "LabelSegmentDrawing1"
        Me.LabelSegmentDrawing1.Size = New System.Drawing.Size(30, 13)
        Me.LabelSegmentDrawing1.TabIndex = 2
        Me.LabelSegmentDrawing1.Text = "Cols:"
        '
        'ButtonSegmentDrawingHelp
        '
        Me.ButtonSegmentDrawingHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSegmentDrawingHelp.FlatAppearance.BorderSize = 0
        Me.ButtonSegmentDrawingHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSegmentDrawingHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonSegmentDrawingHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSegmentDrawingHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonSegmentDrawingHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonSegmentDrawingHelp.Name = "ButtonSegmentDrawingHelp"
        Me.ButtonSegmentDrawingHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonSegmentDrawingHelp.TabIndex = 6
        Me.ButtonSegmentDrawingHelp.TabStop = False
        Me.ButtonSegmentDrawingHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonSegmentDrawing2
        '
        Me.RadioButtonSegmentDrawing2.AutoSize = True
        Me.RadioButtonSegmentDrawing2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSegmentDrawing2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSegmentDrawing2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonSegmentDrawing2.Name = "RadioButtonSegmentDrawing2"
        Me.RadioButtonSegmentDrawing2.Size = New System.Drawing.Size(124, 17)
        Me.RadioButtonSegmentDrawing2.TabIndex = 1
        Me.RadioButtonSegmentDrawing2.TabStop = True
        Me.RadioButtonSegmentDrawing2.Text = "Clone Drawing Mode"
        Me.RadioButtonSegmentDrawing2.UseVisualStyleBackColor = True
        '
        'RadioButtonSegmentDrawing1
        '
        Me.RadioButtonSegmentDrawing1.AutoSize = True
        Me.RadioButtonSegmentDrawing1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSegmentDrawing1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSegmentDrawing1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonSegmentDrawing1.Name = "RadioButtonSegmentDrawing1"
        Me.RadioButtonSegmentDrawing1.Size = New System.Drawing.Size(140, 17)
        Me.RadioButtonSegmentDrawing1.TabIndex = 0
        Me.RadioButtonSegmentDrawing1.TabStop = True
        Me.RadioButtonSegmentDrawing1.Text = "Standard Drawing Mode"
        Me.RadioButtonSegmentDrawing1.UseVisualStyleBackColor = True
        '
        'ButtonGelSetupOptionsDefault
        '
        Me.ButtonGelSetupOptionsDefault.Location = New System.Drawing.Point(788, 74)
        Me.ButtonGelSetupOptionsDefault.Name = "ButtonGelSetupOptionsDefault"
        Me.ButtonGelSetupOptionsDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelSetupOptionsDefault.TabIndex = 2
        Me.ButtonGelSetupOptionsDefault.Text = "Default"
        Me.ButtonGelSetupOptionsDefault.UseVisualStyleBackColor = True
        '
        'ButtonGelSetupOptionsCancel
        '
        Me.ButtonGelSetupOptionsCancel.Location = New System.Drawing.Point(697, 73)
        Me.ButtonGelSetupOptionsCancel.Name = "ButtonGelSetupOptionsCancel"
        Me.ButtonGelSetupOptionsCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelSetupOptionsCancel.TabIndex = 1
        Me.ButtonGelSetupOptionsCancel.Text = "Cancel"
        Me.ButtonGelSetupOptionsCancel.UseVisualStyleBackColor = True
        '
        'GroupBoxScanDirection
        '
        Me.GroupBoxScanDirection.Controls.Add(Me.ButtonGelRotate)
        Me.GroupBoxScanDirection.Controls.Add(Me.ButtonScanDirectionHelp)
        Me.GroupBoxScanDirection.Controls.Add(Me.LabelGelRotate)
        Me.GroupBoxScanDirection.Controls.Add(Me.RadioButtonScanDirection2)
        Me.GroupBoxScanDirection.Controls.Add(Me.RadioButtonScanDirection1)
        Me.GroupBoxScanDirection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxScanDirection.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxScanDirection.Location = New System.Drawing.Point(8, 390)
        Me.GroupBoxScanDirection.Name = "GroupBoxScanDirection"
        Me.GroupBoxScanDirection.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxScanDirection.TabIndex = 7
        Me.GroupBoxScanDirection.TabStop = False
        Me.GroupBoxScanDirection.Text = "Scan Direction"
        Me.GroupBoxScanDirection.Visible = False
        '
        'ButtonGelRotate
        '
        Me.ButtonGelRotate.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelRotate.FlatAppearance.BorderSize = 0
        Me.ButtonGelRotate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelRotate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelRotate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelRotate.Image = My.Resources.Resources.gelSetupRotate
        Me.ButtonGelRotate.Location = New System.Drawing.Point(187, 34)
        Me.ButtonGelRotate.Name = "ButtonGelRotate"
        Me.ButtonGelRotate.Size = New System.Drawing.Size(17, 17)
        Me.ButtonGelRotate.TabIndex = 3
        Me.ButtonGelRotate.TabStop = False
        Me.ButtonGelRotate.UseVisualStyleBackColor = False
        '
        'ButtonScanDirectionHelp
        '
        Me.ButtonScanDirectionHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonScanDirectionHelp.FlatAppearance.BorderSize = 0
        Me.ButtonScanDirectionHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonScanDirectionHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonScanDirectionHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonScanDirectionHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonScanDirectionHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonScanDirectionHelp.Name = "ButtonScanDirectionHelp"
        Me.ButtonScanDirectionHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonScanDirectionHelp.TabIndex = 4
        Me.ButtonScanDirectionHelp.TabStop = False
        Me.ButtonScanDirectionHelp.UseVisualStyleBackColor = False
        '
        'LabelGelRotate
        '
        Me.LabelGelRotate.AutoSize = True
        Me.LabelGelRotate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelRotate.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelGelRotate.Location = New System.Drawing.Point(206, 36)
        Me.LabelGelRotate.Name = "LabelGelRotate"
        Me.LabelGelRotate.Size = New System.Drawing.Size(71, 13)
        Me.LabelGelRotate.TabIndex = 3
        Me.LabelGelRotate.Text = "Rotate Image"
        '
        'RadioButtonScanDirection2
        '
        Me.RadioButtonScanDirection2.AutoSize = True
        Me.RadioButtonScanDirection2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonScanDirection2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonScanDirection2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonScanDirection2.Name = "RadioButtonScanDirection2"
        Me.RadioButtonScanDirection2.Size = New System.Drawing.Size(92, 17)
        Me.RadioButtonScanDirection2.TabIndex = 1
        Me.RadioButtonScanDirection2.TabStop = True
        Me.RadioButtonScanDirection2.Text = "Bottom to Top"
        Me.RadioButtonScanDirection2.UseVisualStyleBackColor = True
        '
        'RadioButtonScanDirection1
        '
        Me.RadioButtonScanDirection1.AutoSize = True
        Me.RadioButtonScanDirection1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonScanDirection1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonScanDirection1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonScanDirection1.Name = "RadioButtonScanDirection1"
        Me.RadioButtonScanDirection1.Size = New System.Drawing.Size(92, 17)
        Me.RadioButtonScanDirection1.TabIndex = 0
        Me.RadioButtonScanDirection1.TabStop = True
        Me.RadioButtonScanDirection1.Text = "Top to Bottom"
        Me.RadioButtonScanDirection1.UseVisualStyleBackColor = True
        '
        'ButtonGelSetupOptionsOK
        '
        Me.ButtonGelSetupOptionsOK.Location = New System.Drawing.Point(603, 73)
        Me.ButtonGelSetupOptionsOK.Name = "ButtonGelSetupOptionsOK"
        Me.ButtonGelSetupOptionsOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelSetupOptionsOK.TabIndex = 0
        Me.ButtonGelSetupOptionsOK.Text = "OK"
        Me.ButtonGelSetupOptionsOK.UseVisualStyleBackColor = True
        '
        'GroupBoxSaturationChecking
        '
        Me.GroupBoxSaturationChecking.Controls.Add(Me.ButtonSaturationCheckingHelp)
        Me.GroupBoxSaturationChecking.Controls.Add(Me.RadioButtonSaturationChecking2)
        Me.GroupBoxSaturationChecking.Controls.Add(Me.RadioButtonSaturationChecking1)
        Me.GroupBoxSaturationChecking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSaturationChecking.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxSaturationChecking.Location = New System.Drawing.Point(300, 331)
        Me.GroupBoxSaturationChecking.Name = "GroupBoxSaturationChecking"
        Me.GroupBoxSaturationChecking.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxSaturationChecking.TabIndex = 12
        Me.GroupBoxSaturationChecking.TabStop = False
        Me.GroupBoxSaturationChecking.Text = "Saturation Checking"
        Me.GroupBoxSaturationChecking.Visible = False
        '
        'ButtonSaturationCheckingHelp
        '
        Me.ButtonSaturationCheckingHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSaturationCheckingHelp.FlatAppearance.BorderSize = 0
        Me.ButtonSaturationCheckingHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSaturationCheckingHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonSaturationCheckingHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSaturationCheckingHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonSaturationCheckingHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonSaturationCheckingHelp.Name = "ButtonSaturationCheckingHelp"
        Me.ButtonSaturationCheckingHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonSaturationCheckingHelp.TabIndex = 2
        Me.ButtonSaturationCheckingHelp.TabStop = False
        Me.ButtonSaturationCheckingHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonSaturationChecking2
        '
        Me.RadioButtonSaturationChecking2.AutoSize = True
        Me.RadioButtonSaturationChecking2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSaturationChecking2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSaturationChecking2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonSaturationChecking2.Name = "RadioButtonSaturationChecking2"
        Me.RadioButtonSaturationChecking2.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonSaturationChecking2.TabIndex = 1
        Me.RadioButtonSaturationChecking2.TabStop = True
        Me.RadioButtonSaturationChecking2.Text = "On"
        Me.RadioButtonSaturationChecking2.UseVisualStyleBackColor = True
        '
        'RadioButtonSaturationChecking1
        '
        Me.RadioButtonSaturationChecking1.AutoSize = True
        Me.RadioButtonSaturationChecking1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSaturationChecking1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSaturationChecking1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonSaturationChecking1.Name = "RadioButtonSaturationChecking1"
        Me.RadioButtonSaturationChecking1.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonSaturationChecking1.TabIndex = 0
        Me.RadioButtonSaturationChecking1.TabStop = True
        Me.RadioButtonSaturationChecking1.Text = "Off"
        Me.RadioButtonSaturationChecking1.UseVisualStyleBackColor = True
        '
        'GroupBoxSequenceMode
        '
        Me.GroupBoxSequenceMode.Controls.Add(Me.ButtonACGTSequenceModeHelp)
        Me.GroupBoxSequenceMode.Controls.Add(Me.RadioButtonSequenceMode2)
        Me.GroupBoxSequenceMode.Controls.Add(Me.RadioButtonSequenceMode1)
        Me.GroupBoxSequenceMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSequenceMode.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxSequenceMode.Location = New System.Drawing.Point(300, 398)
        Me.GroupBoxSequenceMode.Name = "GroupBoxSequenceMode"
        Me.GroupBoxSequenceMode.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxSequenceMode.TabIndex = 13
        Me.GroupBoxSequenceMode.TabStop = False
        Me.GroupBoxSequenceMode.Text = "ACGT Sequence Mode"
        Me.GroupBoxSequenceMode.Visible = False
        '
        'ButtonACGTSequenceModeHelp
        '
        Me.ButtonACGTSequenceModeHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonACGTSequenceModeHelp.FlatAppearance.BorderSize = 0
        Me.ButtonACGTSequenceModeHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonACGTSequenceModeHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonACGTSequenceModeHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonACGTSequenceModeHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonACGTSequenceModeHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonACGTSequenceModeHelp.Name = "ButtonACGTSequenceModeHelp"
        Me.ButtonACGTSequenceModeHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonACGTSequenceModeHelp.TabIndex = 2
        Me.ButtonACGTSequenceModeHelp.TabStop = False
        Me.ButtonACGTSequenceModeHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonSequenceMode2
        '
        Me.RadioButtonSequenceMode2.AutoSize = True
        Me.RadioButtonSequenceMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSequenceMode2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSequenceMode2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonSequenceMode2.Name = "RadioButtonSequenceMode2"
        Me.RadioButtonSequenceMode2.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonSequenceMode2.TabIndex = 1
        Me.RadioButtonSequenceMode2.TabStop = True
        Me.RadioButtonSequenceMode2.Text = "On"
        Me.RadioButtonSequenceMode2.UseVisualStyleBackColor = True
        '
        'RadioButtonSequenceMode1
        '
        Me.RadioButtonSequenceMode1.AutoSize = True
        Me.RadioButtonSequenceMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSequenceMode1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonSequenceMode1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonSequenceMode1.Name = "RadioButtonSequenceMode1"
        Me.RadioButtonSequenceMode1.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonSequenceMode1.TabIndex = 0
        Me.RadioButtonSequenceMode1.TabStop = True
        Me.RadioButtonSequenceMode1.Text = "Off"
        Me.RadioButtonSequenceMode1.UseVisualStyleBackColor = True
        '
        'GroupBoxLaneWidth
        '
        Me.GroupBoxLaneWidth.Controls.Add(Me.ButtonLaneWidthHelp)
        Me.GroupBoxLaneWidth.Controls.Add(Me.RadioButtonLaneWidth2)
        Me.GroupBoxLaneWidth.Controls.Add(Me.RadioButtonLaneWidth1)
        Me.GroupBoxLaneWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLaneWidth.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxLaneWidth.Location = New System.Drawing.Point(300, 194)
        Me.GroupBoxLaneWidth.Name = "GroupBoxLaneWidth"
        Me.GroupBoxLaneWidth.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxLaneWidth.TabIndex = 10
        Me.GroupBoxLaneWidth.TabStop = False
        Me.GroupBoxLaneWidth.Text = "Lane Width"
        Me.GroupBoxLaneWidth.Visible = False
        '
        'ButtonLaneWidthHelp
        '
        Me.ButtonLaneWidthHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLaneWidthHelp.FlatAppearance.BorderSize = 0
        Me.ButtonLaneWidthHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonLaneWidthHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonLaneWidthHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLaneWidthHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonLaneWidthHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonLaneWidthHelp.Name = "ButtonLaneWidthHelp"
        Me.ButtonLaneWidthHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonLaneWidthHelp.TabIndex = 2
        Me.ButtonLaneWidthHelp.TabStop = False
        Me.ButtonLaneWidthHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonLaneWidth2
        '
        Me.RadioButtonLaneWidth2.AutoSize = True
        Me.RadioButtonLaneWidth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLaneWidth2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLaneWidth2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonLaneWidth2.Name = "RadioButtonLaneWidth2"
        Me.RadioButtonLaneWidth2.Size = New System.Drawing.Size(79, 17)
        Me.RadioButtonLaneWidth2.TabIndex = 1
        Me.RadioButtonLaneWidth2.TabStop = True
        Me.RadioButtonLaneWidth2.Text = "Single Pixel"
        Me.RadioButtonLaneWidth2.UseVisualStyleBackColor = True
        '
        'RadioButtonLaneWidth1
        '
        Me.RadioButtonLaneWidth1.AutoSize = True
        Me.RadioButtonLaneWidth1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLaneWidth1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLaneWidth1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonLaneWidth1.Name = "RadioButtonLaneWidth1"
        Me.RadioButtonLaneWidth1.Size = New System.Drawing.Size(63, 17)
        Me.RadioButtonLaneWidth1.TabIndex = 0
        Me.RadioButtonLaneWidth1.TabStop = True
        Me.RadioButtonLaneWidth1.Text = "Variable"
        Me.RadioButtonLaneWidth1.UseVisualStyleBackColor = True
        '
        'GroupBoxGelSpeed
        '
        Me.GroupBoxGelSpeed.Controls.Add(Me.RadioButtonGelSpeed0)
        Me.GroupBoxGelSpeed.Controls.Add(Me.ButtonGelSpeedHelp)
        Me.GroupBoxGelSpeed.Controls.Add(Me.RadioButtonGelSpeed1)
        Me.GroupBoxGelSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxGelSpeed.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelSpeed.Location = New System.Drawing.Point(592, 8)
        Me.GroupBoxGelSpeed.Name = "GroupBoxGelSpeed"
        Me.GroupBoxGelSpeed.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxGelSpeed.TabIndex = 14
        Me.GroupBoxGelSpeed.TabStop = False
        Me.GroupBoxGelSpeed.Text = "Digitizing Speed"
        Me.GroupBoxGelSpeed.Visible = False
        '
        'RadioButtonGelSpeed0
        '
        Me.RadioButtonGelSpeed0.AutoSize = True
        Me.RadioButtonGelSpeed0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelSpeed0.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelSpeed0.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGelSpeed0.Name = "RadioButtonGelSpeed0"
        Me.RadioButtonGelSpeed0.Size = New System.Drawing.Size(53, 17)
        Me.RadioButtonGelSpeed0.TabIndex = 1
        Me.RadioButtonGelSpeed0.TabStop = True
        Me.RadioButtonGelSpeed0.Text = "Turbo"
        Me.RadioButtonGelSpeed0.UseVisualStyleBackColor = True
        '
        'ButtonGelSpeedHelp
        '
        Me.ButtonGelSpeedHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSpeedHelp.FlatAppearance.BorderSize = 0
        Me.ButtonGelSpeedHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSpeedHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelSpeedHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelSpeedHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonGelSpeedHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonGelSpeedHelp.Name = "ButtonGelSpeedHelp"
        Me.ButtonGelSpeedHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonGelSpeedHelp.TabIndex = 2
        Me.ButtonGelSpeedHelp.TabStop = False
        Me.ButtonGelSpeedHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonGelSpeed1
        '
        Me.RadioButtonGelSpeed1.AutoSize = True
        Me.RadioButtonGelSpeed1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelSpeed1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelSpeed1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGelSpeed1.Name = "RadioButtonGelSpeed1"
        Me.RadioButtonGelSpeed1.Size = New System.Drawing.Size(68, 17)
        Me.RadioButtonGelSpeed1.TabIndex = 0
        Me.RadioButtonGelSpeed1.TabStop = True
        Me.RadioButtonGelSpeed1.Text = "Standard"
        Me.RadioButtonGelSpeed1.UseVisualStyleBackColor = True
        '
        'GroupBoxLaneDrawing
        '
        Me.GroupBoxLaneDrawing.Controls.Add(Me.TextBoxLaneDrawing1)
        Me.GroupBoxLaneDrawing.Controls.Add(Me.TextBoxLaneDrawing2)
        Me.GroupBoxLaneDrawing.Controls.Add(Me.LabelLaneDrawing2)
        Me.GroupBoxLaneDrawing.Controls.Add(Me.LabelLaneDrawing1)
        Me.GroupBoxLaneDrawing.Controls.Add(Me.ButtonLaneDrawingHelp)
        Me.GroupBoxLaneDrawing.Controls.Add(Me.RadioButtonLaneDrawing2)
        Me.GroupBoxLaneDrawing.Controls.Add(Me.RadioButtonLaneDrawing1)
        Me.GroupBoxLaneDrawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLaneDrawing.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxLaneDrawing.Location = New System.Drawing.Point(300, 8)
        Me.GroupBoxLaneDrawing.Name = "GroupBoxLaneDrawing"
        Me.GroupBoxLaneDrawing.Size = New System.Drawing.Size(280, 71)
        Me.GroupBoxLaneDrawing.TabIndex = 8
        Me.GroupBoxLaneDrawing.TabStop = False
        Me.GroupBoxLaneDrawing.Text = "Lane Drawing Method"
        Me.GroupBoxLaneDrawing.Visible = False
        '
        'TextBoxLaneDrawing1
        '
        Me.TextBoxLaneDrawing1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLaneDrawing1.Location = New System.Drawing.Point(67, 49)
        Me.TextBoxLaneDrawing1.Name = "TextBoxLaneDrawing1"
        Me.TextBoxLaneDrawing1.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxLaneDrawing1.TabIndex = 3
        Me.TextBoxLaneDrawing1.Text = "0"
        '
        'TextBoxLaneDrawing2
        '
        Me.TextBoxLaneDrawing2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLaneDrawing2.Location = New System.Drawing.Point(242, 49)
        Me.TextBoxLaneDrawing2.Name = "TextBoxLaneDrawing2"
        Me.TextBoxLaneDrawing2.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxLaneDrawing2.TabIndex = 5
        Me.TextBoxLaneDrawing2.Text = "0"
        '
        'LabelLaneDrawing2
        '
        Me.LabelLaneDrawing2.AutoSize = True
        Me.LabelLaneDrawing2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLaneDrawing2.ForeColor = System.Drawing.Color.Navy
        Me.LabelLaneDrawing2.Location = New System.Drawing.Point(109, 53)
        Me.LabelLaneDrawing2.Name = "LabelLaneDrawing2"
        Me.LabelLaneDrawing2.Size = New System.Drawing.Size(135, 13)
        Me.LabelLaneDrawing2.TabIndex = 4
        Me.LabelLaneDrawing2.Text = "Horizontal Spacing (Pixels):"
        '
        'LabelLaneDrawing1
        '
        Me.LabelLaneDrawing1.AutoSize = True
        Me.LabelLaneDrawing1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLaneDrawing1.ForeColor = System.Drawing.Color.Navy
        Me.LabelLaneDrawing1.Location = New System.Drawing.Point(30, 53)
        Me.LabelLaneDrawing1.Name = "LabelLaneDrawing1"
        Me.LabelLaneDrawing1.Size = New System.Drawing.Size(39, 13)
        Me.LabelLaneDrawing1.TabIndex = 2
        Me.LabelLaneDrawing1.Text = "Lanes:"
        '
        'ButtonLaneDrawingHelp
        '
        Me.ButtonLaneDrawingHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLaneDrawingHelp.FlatAppearance.BorderSize = 0
        Me.ButtonLaneDrawingHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonLaneDrawingHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonLaneDrawingHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLaneDrawingHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonLaneDrawingHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonLaneDrawingHelp.Name = "ButtonLaneDrawingHelp"
        Me.ButtonLaneDrawingHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonLaneDrawingHelp.TabIndex = 6
        Me.ButtonLaneDrawingHelp.TabStop = False
        Me.ButtonLaneDrawingHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonLaneDrawing2
        '
        Me.RadioButtonLaneDrawing2.AutoSize = True
        Me.RadioButtonLaneDrawing2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLaneDrawing2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLaneDrawing2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonLaneDrawing2.Name = "RadioButtonLaneDrawing2"
        Me.RadioButtonLaneDrawing2.Size = New System.Drawing.Size(124, 17)
        Me.RadioButtonLaneDrawing2.TabIndex = 1
        Me.RadioButtonLaneDrawing2.TabStop = True
        Me.RadioButtonLaneDrawing2.Text = "Clone Drawing Mode"
        Me.RadioButtonLaneDrawing2.UseVisualStyleBackColor = True
        '
        'RadioButtonLaneDrawing1
        '
        Me.RadioButtonLaneDrawing1.AutoSize = True
        Me.RadioButtonLaneDrawing1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLaneDrawing1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLaneDrawing1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonLaneDrawing1.Name = "RadioButtonLaneDrawing1"
        Me.RadioButtonLaneDrawing1.Size = New System.Drawing.Size(140, 17)
        Me.RadioButtonLaneDrawing1.TabIndex = 0
        Me.RadioButtonLaneDrawing1.TabStop = True
        Me.RadioButtonLaneDrawing1.Text = "Standard Drawing Mode"
        Me.RadioButtonLaneDrawing1.UseVisualStyleBackColor = True
        '
        'GroupBoxOpticalIntensity
        '
        Me.GroupBoxOpticalIntensity.Controls.Add(Me.ButtonOpticalIntensityHelp)
        Me.GroupBoxOpticalIntensity.Controls.Add(Me.RadioButtonOpticalIntensity2)
        Me.GroupBoxOpticalIntensity.Controls.Add(Me.RadioButtonOpticalIntensity1)
        Me.GroupBoxOpticalIntensity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxOpticalIntensity.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxOpticalIntensity.Location = New System.Drawing.Point(8, 328)
        Me.GroupBoxOpticalIntensity.Name = "GroupBoxOpticalIntensity"
        Me.GroupBoxOpticalIntensity.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxOpticalIntensity.TabIndex = 6
        Me.GroupBoxOpticalIntensity.TabStop = False
        Me.GroupBoxOpticalIntensity.Text = "Optical Intensity Calculation"
        Me.GroupBoxOpticalIntensity.Visible = False
        '
        'ButtonOpticalIntensityHelp
        '
        Me.ButtonOpticalIntensityHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonOpticalIntensityHelp.FlatAppearance.BorderSize = 0
        Me.ButtonOpticalIntensityHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonOpticalIntensityHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonOpticalIntensityHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOpticalIntensityHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonOpticalIntensityHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonOpticalIntensityHelp.Name = "ButtonOpticalIntensityHelp"
        Me.ButtonOpticalIntensityHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonOpticalIntensityHelp.TabIndex = 2
        Me.ButtonOpticalIntensityHelp.TabStop = False
        Me.ButtonOpticalIntensityHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonOpticalIntensity2
        '
        Me.RadioButtonOpticalIntensity2.AutoSize = True
        Me.RadioButtonOpticalIntensity2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonOpticalIntensity2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonOpticalIntensity2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonOpticalIntensity2.Name = "RadioButtonOpticalIntensity2"
        Me.RadioButtonOpticalIntensity2.Size = New System.Drawing.Size(205, 17)
        Me.RadioButtonOpticalIntensity2.TabIndex = 1
        Me.RadioButtonOpticalIntensity2.TabStop = True
        Me.RadioButtonOpticalIntensity2.Text = "Logarithmic  (Film Transparency Scan)"
        Me.RadioButtonOpticalIntensity2.UseVisualStyleBackColor = True
        '
        'RadioButtonOpticalIntensity1
        '
        Me.RadioButtonOpticalIntensity1.AutoSize = True
        Me.RadioButtonOpticalIntensity1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonOpticalIntensity1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonOpticalIntensity1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonOpticalIntensity1.Name = "RadioButtonOpticalIntensity1"
        Me.RadioButtonOpticalIntensity1.Size = New System.Drawing.Size(188, 17)
        Me.RadioButtonOpticalIntensity1.TabIndex = 0
        Me.RadioButtonOpticalIntensity1.TabStop = True
        Me.RadioButtonOpticalIntensity1.Text = "Linear  (Standard Reflective Scan)"
        Me.RadioButtonOpticalIntensity1.UseVisualStyleBackColor = True
        '
        'GroupBoxBackground
        '
        Me.GroupBoxBackground.Controls.Add(Me.LabelBackground2)
        Me.GroupBoxBackground.Controls.Add(Me.LabelBackground1)
        Me.GroupBoxBackground.Controls.Add(Me.RadioButtonBackground7)
        Me.GroupBoxBackground.Controls.Add(Me.RadioButtonBackground6)
        Me.GroupBoxBackground.Controls.Add(Me.RadioButtonBackground5)
        Me.GroupBoxBackground.Controls.Add(Me.ButtonBackgroundCorrectionHelp)
        Me.GroupBoxBackground.Controls.Add(Me.RadioButtonBackground4)
        Me.GroupBoxBackground.Controls.Add(Me.RadioButtonBackground3)
        Me.GroupBoxBackground.Controls.Add(Me.RadioButtonBackground2)
        Me.GroupBoxBackground.Controls.Add(Me.RadioButtonBackground1)
        Me.GroupBoxBackground.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBackground.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxBackground.Location = New System.Drawing.Point(8, 137)
        Me.GroupBoxBackground.Name = "GroupBoxBackground"
        Me.GroupBoxBackground.Size = New System.Drawing.Size(280, 183)
        Me.GroupBoxBackground.TabIndex = 5
        Me.GroupBoxBackground.TabStop = False
        Me.GroupBoxBackground.Text = "Background Correction"
        Me.GroupBoxBackground.Visible = False
        '
        'LabelBackground2
        '
        Me.LabelBackground2.AutoSize = True
        Me.LabelBackground2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBackground2.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBackground2.Location = New System.Drawing.Point(1, 111)
        Me.LabelBackground2.Name = "LabelBackground2"
        Me.LabelBackground2.Size = New System.Drawing.Size(59, 13)
        Me.LabelBackground2.TabIndex = 5
        Me.LabelBackground2.Text = "Calibration:"
        '
        'LabelBackground1
        '
        Me.LabelBackground1.AutoSize = True
        Me.LabelBackground1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBackground1.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBackground1.Location = New System.Drawing.Point(1, 38)
        Me.LabelBackground1.Name = "LabelBackground1"
        Me.LabelBackground1.Size = New System.Drawing.Size(64, 13)
        Me.LabelBackground1.TabIndex = 1
        Me.LabelBackground1.Text = "Subtraction:"
        '
        'RadioButtonBackground7
        '
        Me.RadioButtonBackground7.AutoSize = True
        Me.RadioButtonBackground7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBackground7.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBackground7.Location = New System.Drawing.Point(18, 162)
        Me.RadioButtonBackground7.Name = "RadioButtonBackground7"
        Me.RadioButtonBackground7.Size = New System.Drawing.Size(177, 17)
        Me.RadioButtonBackground7.TabIndex = 8
        Me.RadioButtonBackground7.TabStop = True
        Me.RadioButtonBackground7.Text = "Load Previous Image Calibration"
        Me.RadioButtonBackground7.UseVisualStyleBackColor = True
        '
        'RadioButtonBackground6
        '
        Me.RadioButtonBackground6.AutoSize = True
        Me.RadioButtonBackground6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBackground6.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBackground6.Location = New System.Drawing.Point(18, 145)
        Me.RadioButtonBackground6.Name = "RadioButtonBackground6"
        Me.RadioButtonBackground6.Size = New System.Drawing.Size(134, 17)
        Me.RadioButtonBackground6.TabIndex = 7
        Me.RadioButtonBackground6.TabStop = True
        Me.RadioButtonBackground6.Text = "Calibrate Overall Image"
        Me.RadioButtonBackground6.UseVisualStyleBackColor = True
        '
        'RadioButtonBackground5
        '
        Me.RadioButtonBackground5.AutoSize = True
        Me.RadioButtonBackground5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBackground5.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBackground5.Location = New System.Drawing.Point(18, 128)
        Me.RadioButtonBackground5.Name = "RadioButtonBackground5"
        Me.RadioButtonBackground5.Size = New System.Drawing.Size(159, 17)
        Me.RadioButtonBackground5.TabIndex = 6
        Me.RadioButtonBackground5.TabStop = True
        Me.RadioButtonBackground5.Text = "Calibrate Image Background"
        Me.RadioButtonBackground5.UseVisualStyleBackColor = True
        '
        'ButtonBackgroundCorrectionHelp
        '
        Me.ButtonBackgroundCorrectionHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBackgroundCorrectionHelp.FlatAppearance.BorderSize = 0
        Me.ButtonBackgroundCorrectionHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonBackgroundCorrectionHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonBackgroundCorrectionHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBackgroundCorrectionHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonBackgroundCorrectionHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonBackgroundCorrectionHelp.Name = "ButtonBackgroundCorrectionHelp"
        Me.ButtonBackgroundCorrectionHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonBackgroundCorrectionHelp.TabIndex = 9
        Me.ButtonBackgroundCorrectionHelp.TabStop = False
        Me.ButtonBackgroundCorrectionHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonBackground4
        '
        Me.RadioButtonBackground4.AutoSize = True
        Me.RadioButtonBackground4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBackground4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBackground4.Location = New System.Drawing.Point(18, 89)
        Me.RadioButtonBackground4.Name = "RadioButtonBackground4"
        Me.RadioButtonBackground4.Size = New System.Drawing.Size(189, 17)
        Me.RadioButtonBackground4.TabIndex = 4
        Me.RadioButtonBackground4.TabStop = True
        Me.RadioButtonBackground4.Text = "Subtract Four Corners Interpolation"
        Me.RadioButtonBackground4.UseVisualStyleBackColor = True
        '
        'RadioButtonBackground3
        '
        Me.RadioButtonBackground3.AutoSize = True
        Me.RadioButtonBackground3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBackground3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBackground3.Location = New System.Drawing.Point(18, 72)
        Me.RadioButtonBackground3.Name = "RadioButtonBackground3"
        Me.RadioButtonBackground3.Size = New System.Drawing.Size(239, 17)
        Me.RadioButtonBackground3.TabIndex = 3
        Me.RadioButtonBackground3.TabStop = True
        Me.RadioButtonBackground3.Text = "Subtract Upper and Lower Edge Interpolation"
        Me.RadioButtonBackground3.UseVisualStyleBackColor = True
        '
        'RadioButtonBackground2
        '
        Me.RadioButtonBackground2.AutoSize = True
        Me.RadioButtonBackground2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBackground2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBackground2.Location = New System.Drawing.Point(18, 55)
        Me.RadioButtonBackground2.Name = "RadioButtonBackground2"
        Me.RadioButtonBackground2.Size = New System.Drawing.Size(225, 17)
        Me.RadioButtonBackground2.TabIndex = 2
        Me.RadioButtonBackground2.TabStop = True
        Me.RadioButtonBackground2.Text = "Subtract Single Region Background Value"
        Me.RadioButtonBackground2.UseVisualStyleBackColor = True
        '
        'RadioButtonBackground1
        '
        Me.RadioButtonBackground1.AutoSize = True
        Me.RadioButtonBackground1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBackground1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBackground1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonBackground1.Name = "RadioButtonBackground1"
        Me.RadioButtonBackground1.Size = New System.Drawing.Size(274, 17)
        Me.RadioButtonBackground1.TabIndex = 0
        Me.RadioButtonBackground1.TabStop = True
        Me.RadioButtonBackground1.Text = "Standard Mode (Density Profile Baseline Subtraction)"
        Me.RadioButtonBackground1.UseVisualStyleBackColor = True
        '
        'GroupBoxGelColorMode
        '
        Me.GroupBoxGelColorMode.Controls.Add(Me.TextBoxColorMode)
        Me.GroupBoxGelColorMode.Controls.Add(Me.LabelColorMode)
        Me.GroupBoxGelColorMode.Controls.Add(Me.ButtonGelColorModeHelp)
        Me.GroupBoxGelColorMode.Controls.Add(Me.RadioButtonColorMode2)
        Me.GroupBoxGelColorMode.Controls.Add(Me.RadioButtonColorMode1)
        Me.GroupBoxGelColorMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxGelColorMode.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelColorMode.Location = New System.Drawing.Point(8, 64)
        Me.GroupBoxGelColorMode.Name = "GroupBoxGelColorMode"
        Me.GroupBoxGelColorMode.Size = New System.Drawing.Size(280, 71)
        Me.GroupBoxGelColorMode.TabIndex = 4
        Me.GroupBoxGelColorMode.TabStop = False
        Me.GroupBoxGelColorMode.Text = "Color Mode"
        Me.GroupBoxGelColorMode.Visible = False
        '
        'TextBoxColorMode
        '
        Me.TextBoxColorMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxColorMode.Location = New System.Drawing.Point(195, 49)
        Me.TextBoxColorMode.Name = "TextBoxColorMode"
        Me.TextBoxColorMode.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxColorMode.TabIndex = 3
        Me.TextBoxColorMode.Text = "25"
        '
        'LabelColorMode
        '
        Me.LabelColorMode.AutoSize = True
        Me.LabelColorMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelColorMode.ForeColor = System.Drawing.Color.Navy
        Me.LabelColorMode.Location = New System.Drawing.Point(30, 53)
        Me.LabelColorMode.Name = "LabelColorMode"
        Me.LabelColorMode.Size = New System.Drawing.Size(166, 13)
        Me.LabelColorMode.TabIndex = 2
        Me.LabelColorMode.Text = "Single Color Hue Range (0 - 100):"
        '
        'ButtonGelColorModeHelp
        '
        Me.ButtonGelColorModeHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelColorModeHelp.FlatAppearance.BorderSize = 0
        Me.ButtonGelColorModeHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelColorModeHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelColorModeHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelColorModeHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonGelColorModeHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonGelColorModeHelp.Name = "ButtonGelColorModeHelp"
        Me.ButtonGelColorModeHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonGelColorModeHelp.TabIndex = 4
        Me.ButtonGelColorModeHelp.TabStop = False
        Me.ButtonGelColorModeHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonColorMode2
        '
        Me.RadioButtonColorMode2.AutoSize = True
        Me.RadioButtonColorMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonColorMode2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonColorMode2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonColorMode2.Name = "RadioButtonColorMode2"
        Me.RadioButtonColorMode2.Size = New System.Drawing.Size(116, 17)
        Me.RadioButtonColorMode2.TabIndex = 1
        Me.RadioButtonColorMode2.TabStop = True
        Me.RadioButtonColorMode2.Text = "HSB Color Intensity"
        Me.RadioButtonColorMode2.UseVisualStyleBackColor = True
        '
        'RadioButtonColorMode1
        '
        Me.RadioButtonColorMode1.AutoSize = True
        Me.RadioButtonColorMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonColorMode1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonColorMode1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonColorMode1.Name = "RadioButtonColorMode1"
        Me.RadioButtonColorMode1.Size = New System.Drawing.Size(114, 17)
        Me.RadioButtonColorMode1.TabIndex = 0
        Me.RadioButtonColorMode1.TabStop = True
        Me.RadioButtonColorMode1.Text = "Grayscale Intensity"
        Me.RadioButtonColorMode1.UseVisualStyleBackColor = True
        '
        'GroupBoxGelMainImageView
        '
        Me.GroupBoxGelMainImageView.Controls.Add(Me.ButtonGelMainImageViewHelp)
        Me.GroupBoxGelMainImageView.Controls.Add(Me.RadioButtonGelMainImageView2)
        Me.GroupBoxGelMainImageView.Controls.Add(Me.RadioButtonGelMainImageView1)
        Me.GroupBoxGelMainImageView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxGelMainImageView.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelMainImageView.Location = New System.Drawing.Point(8, 8)
        Me.GroupBoxGelMainImageView.Name = "GroupBoxGelMainImageView"
        Me.GroupBoxGelMainImageView.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxGelMainImageView.TabIndex = 3
        Me.GroupBoxGelMainImageView.TabStop = False
        Me.GroupBoxGelMainImageView.Text = "Main Image View"
        Me.GroupBoxGelMainImageView.Visible = False
        '
        'ButtonGelMainImageViewHelp
        '
        Me.ButtonGelMainImageViewHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelMainImageViewHelp.FlatAppearance.BorderSize = 0
        Me.ButtonGelMainImageViewHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelMainImageViewHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelMainImageViewHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelMainImageViewHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonGelMainImageViewHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonGelMainImageViewHelp.Name = "ButtonGelMainImageViewHelp"
        Me.ButtonGelMainImageViewHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonGelMainImageViewHelp.TabIndex = 2
        Me.ButtonGelMainImageViewHelp.TabStop = False
        Me.ButtonGelMainImageViewHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonGelMainImageView2
        '
        Me.RadioButtonGelMainImageView2.AutoSize = True
        Me.RadioButtonGelMainImageView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelMainImageView2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelMainImageView2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGelMainImageView2.Name = "RadioButtonGelMainImageView2"
        Me.RadioButtonGelMainImageView2.Size = New System.Drawing.Size(85, 17)
        Me.RadioButtonGelMainImageView2.TabIndex = 1
        Me.RadioButtonGelMainImageView2.TabStop = True
        Me.RadioButtonGelMainImageView2.Text = "Stretch to Fit"
        Me.RadioButtonGelMainImageView2.UseVisualStyleBackColor = True
        '
        'RadioButtonGelMainImageView1
        '
        Me.RadioButtonGelMainImageView1.AutoSize = True
        Me.RadioButtonGelMainImageView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelMainImageView1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelMainImageView1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGelMainImageView1.Name = "RadioButtonGelMainImageView1"
        Me.RadioButtonGelMainImageView1.Size = New System.Drawing.Size(129, 17)
        Me.RadioButtonGelMainImageView1.TabIndex = 0
        Me.RadioButtonGelMainImageView1.TabStop = True
        Me.RadioButtonGelMainImageView1.Text = "Maintain Aspect Ratio"
        Me.RadioButtonGelMainImageView1.UseVisualStyleBackColor = True
        '
        'TimerHighlightGel
        '
        Me.TimerHighlightGel.Interval = 1000
        '
        'formGelSetup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.PanelGelSetupOptions)
        Me.Controls.Add(Me.PanelGelDemoSetup)
        Me.Controls.Add(Me.PanelGelSetupMode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formGelSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelGelSetupMode.ResumeLayout(False)
        CType(Me.PictureBoxGelSetupModeHighlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetupModeUnderline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetupMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGelDemoSetup.ResumeLayout(False)
        CType(Me.PictureBoxGelDemoSetupHighlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelDemoSetupUnderline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelDemoSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGelSetupOptions.ResumeLayout(False)
        Me.GroupBoxSegmentLineType.ResumeLayout(False)
        Me.GroupBoxSegmentLineType.PerformLayout()
        Me.GroupBoxSegmentDrawing.ResumeLayout(False)
        Me.GroupBoxSegmentDrawing.PerformLayout()
        Me.GroupBoxScanDirection.ResumeLayout(False)
        Me.GroupBoxScanDirection.PerformLayout()
        Me.GroupBoxSaturationChecking.ResumeLayout(False)
        Me.GroupBoxSaturationChecking.PerformLayout()
        Me.GroupBoxSequenceMode.ResumeLayout(False)
        Me.GroupBoxSequenceMode.PerformLayout()
        Me.GroupBoxLaneWidth.ResumeLayout(False)
        Me.GroupBoxLaneWidth.PerformLayout()
        Me.GroupBoxGelSpeed.ResumeLayout(False)
        Me.GroupBoxGelSpeed.PerformLayout()
        Me.GroupBoxLaneDrawing.ResumeLayout(False)
        Me.GroupBoxLaneDrawing.PerformLayout()
        Me.GroupBoxOpticalIntensity.ResumeLayout(False)
        Me.GroupBoxOpticalIntensity.PerformLayout()
        Me.GroupBoxBackground.ResumeLayout(False)
        Me.GroupBoxBackground.PerformLayout()
        Me.GroupBoxGelColorMode.ResumeLayout(False)
        Me.GroupBoxGelColorMode.PerformLayout()
        Me.GroupBoxGelMainImageView.ResumeLayout(False)
        Me.GroupBoxGelMainImageView.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
