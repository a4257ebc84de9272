Partial Class formXYSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the controls of the four pages (mode, sample image, demo passcode and options).
    ''' Each page panel stays hidden until its Show* routine shows it; the callers size the
    ''' picture pages from their BackgroundImage before the dialog shows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelXYSetupMode = New System.Windows.Forms.Panel()
        Me.PictureBoxXYSetupModeHighlight = New System.Windows.Forms.PictureBox()
        Me.PictureBoxXYSetupModeUnderline = New System.Windows.Forms.PictureBox()
        Me.ButtonXYSetupModeCancel = New System.Windows.Forms.Button()
        Me.ButtonXYSetupModeOK = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode10 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode9 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode8 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode7 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode6 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode5 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode4 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode3 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode2 = New System.Windows.Forms.Button()
        Me.ButtonXYSetupMode1 = New System.Windows.Forms.Button()
        Me.PictureBoxXYSetupMode = New System.Windows.Forms.PictureBox()
        Me.PanelXYDemoSetup = New System.Windows.Forms.Panel()
        Me.PictureBoxXYDemoSetupHighlight = New System.Windows.Forms.PictureBox()
        Me.PictureBoxXYDemoSetupUnderline = New System.Windows.Forms.PictureBox()
        Me.ButtonXYDemoSetupCancel = New System.Windows.Forms.Button()
        Me.ButtonXYDemoSetupOK = New System.Windows.Forms.Button()
        Me.ButtonXYDemoSetup6 = New System.Windows.Forms.Button()
        Me.ButtonXYDemoSetup5 = New System.Windows.Forms.Button()
        Me.ButtonXYDemoSetup4 = New System.Windows.Forms.Button()
        Me.ButtonXYDemoSetup3 = New System.Windows.Forms.Button()
        Me.ButtonXYDemoSetup2 = New System.Windows.Forms.Button()
        Me.ButtonXYDemoSetup1 = New System.Windows.Forms.Button()
        Me.PictureBoxXYDemoSetup = New System.Windows.Forms.PictureBox()
        Me.PanelDemoPasscode = New System.Windows.Forms.Panel()
        Me.ButtonDemoPasscodeCancel = New System.Windows.Forms.Button()
        Me.ButtonDemoPasscodeOK = New System.Windows.Forms.Button()
        Me.TextBoxDemoPasscode = New System.Windows.Forms.TextBox()
        Me.TextBoxDemoImagecode = New System.Windows.Forms.TextBox()
        Me.PictureBoxDemoPasscode = New System.Windows.Forms.PictureBox()
        Me.PanelXYSetupOptions = New System.Windows.Forms.Panel()
        Me.ButtonXYSetupOptionsDefault = New System.Windows.Forms.Button()
        Me.ButtonXYSetupOptionsCancel = New System.Windows.Forms.Button()
        Me.ButtonXYSetupOptionsOK = New System.Windows.Forms.Button()
        Me.GroupBoxXYMainImageView = New System.Windows.Forms.GroupBox()
        Me.ButtonXYMainImageViewHelp = New System.Windows.Forms.Button()
        Me.RadioButtonXYMainImageView1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonXYMainImageView2 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxXYColorType = New System.Windows.Forms.GroupBox()
        Me.ButtonXYColorTypeHelp = New System.Windows.Forms.Button()
        Me.RadioButtonColorType1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonColorType2 = New System.Windows.Forms.RadioButton()
        Me.LabelColorType = New System.Windows.Forms.Label()
        Me.TextBoxColorType = New System.Windows.Forms.TextBox()
        Me.RadioButtonColorType3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonColorType4 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxScale = New System.Windows.Forms.GroupBox()
        Me.ButtonScaleHelp = New System.Windows.Forms.Button()
        Me.RadioButtonScale1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonScale2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonScale3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonScale4 = New System.Windows.Forms.RadioButton()
        Me.ButtonScaleHelpTimeDate = New System.Windows.Forms.Button()
        Me.GroupBoxGridLine = New System.Windows.Forms.GroupBox()
        Me.ButtonGridLineHelp = New System.Windows.Forms.Button()
        Me.RadioButtonGridLine1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGridLine2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGridLine3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGridLine4 = New System.Windows.Forms.RadioButton()
        Me.LabelGridLine = New System.Windows.Forms.Label()
        Me.TextBoxGridLine = New System.Windows.Forms.TextBox()
        Me.GroupBoxLineSide = New System.Windows.Forms.GroupBox()
        Me.ButtonLineSideHelp = New System.Windows.Forms.Button()
        Me.RadioButtonLineSide1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLineSide2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLineSide3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLineSide4 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxLineDirection = New System.Windows.Forms.GroupBox()
        Me.ButtonLineDirectionHelp = New System.Windows.Forms.Button()
        Me.RadioButtonLineDirection1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLineDirection2 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxLineAlgorithm = New System.Windows.Forms.GroupBox()
        Me.ButtonLineAlgorithmHelp = New System.Windows.Forms.Button()
        Me.RadioButtonLineAlgorithm1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLineAlgorithm2 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxXYSpeed = New System.Windows.Forms.GroupBox()
        Me.ButtonXYSpeedHelp = New System.Windows.Forms.Button()
        Me.LabelSpeed1 = New System.Windows.Forms.Label()
        Me.RadioButtonXYSpeed1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonXYSpeed2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonXYSpeed3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonXYSpeed4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonXYSpeed5 = New System.Windows.Forms.RadioButton()
        Me.LabelSpeed2 = New System.Windows.Forms.Label()
        Me.RadioButtonXYSpeed0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxMultiLine = New System.Windows.Forms.GroupBox()
        Me.ButtonMultiLineHelp = New System.Windows.Forms.Button()
        Me.RadioButtonMultiLine1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMultiLine2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMultiLine3 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxCyclicFollow = New System.Windows.Forms.GroupBox()
        Me.ButtonCyclicFollowHelp = New System.Windows.Forms.Button()
        Me.RadioButtonCyclicFollow1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCyclicFollow2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCyclicFollow3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCyclicFollow4 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxCyclicReversal = New System.Windows.Forms.GroupBox()
        Me.ButtonCyclicReversalHelp = New System.Windows.Forms.Button()
        Me.RadioButtonCyclicReversal1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCyclicReversal2 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxBarType = New System.Windows.Forms.GroupBox()
        Me.ButtonBarTypeHelp = New System.Windows.Forms.Button()
        Me.RadioButtonBarType1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBarType2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBarType3 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxDashedMethod = New System.Windows.Forms.GroupBox()
        Me.ButtonDashedMethodHelp = New System.Windows.Forms.Button()
        Me.RadioButtonDashedMethod1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDashedMethod2 = New System.Windows.Forms.RadioButton()
        Me.LabelDashedMethod = New System.Windows.Forms.Label()
        Me.TextBoxDashedMethod = New System.Windows.Forms.TextBox()
        Me.GroupBoxContourFollow = New System.Windows.Forms.GroupBox()
        Me.ButtonContourFollowHelp = New System.Windows.Forms.Button()
        Me.RadioButtonContourFollow1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonContourFollow2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonContourFollow3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonContourFollow4 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxContourMethod = New System.Windows.Forms.GroupBox()
        Me.ButtonContourMethodHelp = New System.Windows.Forms.Button()
        Me.RadioButtonContourMethod1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonContourMethod2 = New System.Windows.Forms.RadioButton()
        Me.LabelContourMethod = New System.Windows.Forms.Label()
        Me.TextBoxContourMethod = New System.Windows.Forms.TextBox()
        Me.GroupBoxRasterDirection = New System.Windows.Forms.GroupBox()
        Me.ButtonRasterDirectionHelp = New System.Windows.Forms.Button()
        Me.RadioButtonRasterDirection1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRasterDirection2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRasterDirection3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRasterDirection4 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxManualMethod = New System.Windows.Forms.GroupBox()
        Me.ButtonManualMethodHelp = New System.Windows.Forms.Button()
        Me.RadioButtonManualMethod1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonManualMethod2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonManualMethod3 = New System.Windows.Forms.RadioButton()
        Me.LabelManualMethod = New System.Windows.Forms.Label()
        Me.TextBoxManualMethod = New System.Windows.Forms.TextBox()
        Me.GroupBoxManualAutoX = New System.Windows.Forms.GroupBox()
        Me.ButtonManualAutoXHelp = New System.Windows.Forms.Button()
        Me.RadioButtonManualAutoX1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonManualAutoX2 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxAngleUnits = New System.Windows.Forms.GroupBox()
        Me.ButtonAngleUnits = New System.Windows.Forms.Button()
        Me.RadioButtonAngleUnits1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAngleUnits2 = New System.Windows.Forms.RadioButton()
        Me.TimerHighlightXY = New System.Windows.Forms.Timer(Me.components)
        Me.PanelXYSetupMode.SuspendLayout()
        Me.PanelXYDemoSetup.SuspendLayout()
        Me.PanelDemoPasscode.SuspendLayout()
        Me.PanelXYSetupOptions.SuspendLayout()
        CType(Me.PictureBoxXYSetupModeHighlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYSetupModeUnderline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYSetupMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYDemoSetupHighlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYDemoSetupUnderline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYDemoSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDemoPasscode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxXYMainImageView.SuspendLayout()
        Me.GroupBoxXYColorType.SuspendLayout()
        Me.GroupBoxScale.SuspendLayout()
        Me.GroupBoxGridLine.SuspendLayout()
        Me.GroupBoxLineSide.SuspendLayout()
        Me.GroupBoxLineDirection.SuspendLayout()
        Me.GroupBoxLineAlgorithm.SuspendLayout()
        Me.GroupBoxXYSpeed.SuspendLayout()
        Me.GroupBoxMultiLine.SuspendLayout()
        Me.GroupBoxCyclicFollow.SuspendLayout()
        Me.GroupBoxCyclicReversal.SuspendLayout()
        Me.GroupBoxBarType.SuspendLayout()
        Me.GroupBoxDashedMethod.SuspendLayout()
        Me.GroupBoxContourFollow.SuspendLayout()
        Me.GroupBoxContourMethod.SuspendLayout()
        Me.GroupBoxRasterDirection.SuspendLayout()
        Me.GroupBoxManualMethod.SuspendLayout()
        Me.GroupBoxManualAutoX.SuspendLayout()
        Me.GroupBoxAngleUnits.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelXYSetupMode
        '
        Me.PanelXYSetupMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYSetupMode.Controls.Add(Me.PictureBoxXYSetupModeHighlight)
        Me.PanelXYSetupMode.Controls.Add(Me.PictureBoxXYSetupModeUnderline)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupModeCancel)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupModeOK)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode10)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode9)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode8)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode7)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode6)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode5)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode4)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode3)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode2)
        Me.PanelXYSetupMode.Controls.Add(Me.ButtonXYSetupMode1)
        Me.PanelXYSetupMode.Controls.Add(Me.PictureBoxXYSetupMode)
        Me.PanelXYSetupMode.Location = New System.Drawing.Point(12, 40)
        Me.PanelXYSetupMode.Name = "PanelXYSetupMode"
        Me.PanelXYSetupMode.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYSetupMode.TabIndex = 0
        Me.PanelXYSetupMode.Visible = False
        '
        'PictureBoxXYSetupModeHighlight
        '
        Me.PictureBoxXYSetupModeHighlight.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxXYSetupModeHighlight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYSetupModeHighlight.Enabled = False
        Me.PictureBoxXYSetupModeHighlight.Image = My.Resources.Resources.SetupModeHighlight
        Me.PictureBoxXYSetupModeHighlight.Location = New System.Drawing.Point(11, 22)
        Me.PictureBoxXYSetupModeHighlight.Name = "PictureBoxXYSetupModeHighlight"
        Me.PictureBoxXYSetupModeHighlight.Size = New System.Drawing.Size(157, 122)
        Me.PictureBoxXYSetupModeHighlight.TabIndex = 1
        Me.PictureBoxXYSetupModeHighlight.TabStop = False
        Me.PictureBoxXYSetupModeHighlight.Visible = False
        '
        'PictureBoxXYSetupModeUnderline
        '
        Me.PictureBoxXYSetupModeUnderline.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxXYSetupModeUnderline.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYSetupModeUnderline.Enabled = False
        Me.PictureBoxXYSetupModeUnderline.Image = My.Resources.Resources.SetupModeUnderline
        Me.PictureBoxXYSetupModeUnderline.Location = New System.Drawing.Point(7, 175)
        Me.PictureBoxXYSetupModeUnderline.Name = "PictureBoxXYSetupModeUnderline"
        Me.PictureBoxXYSetupModeUnderline.Size = New System.Drawing.Size(167, 9)
        Me.PictureBoxXYSetupModeUnderline.TabIndex = 3
        Me.PictureBoxXYSetupModeUnderline.TabStop = False
        Me.PictureBoxXYSetupModeUnderline.Visible = False
        '
        'ButtonXYSetupModeCancel
        '
        Me.ButtonXYSetupModeCancel.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupModeCancel.BackgroundImage = My.Resources.Resources.xySetupModeButtonCancel
        Me.ButtonXYSetupModeCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonXYSetupModeCancel.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupModeCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupModeCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupModeCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupModeCancel.Location = New System.Drawing.Point(587, 491)
        Me.ButtonXYSetupModeCancel.Name = "ButtonXYSetupModeCancel"
        Me.ButtonXYSetupModeCancel.Size = New System.Drawing.Size(105, 49)
        Me.ButtonXYSetupModeCancel.TabIndex = 1
        Me.ButtonXYSetupModeCancel.UseVisualStyleBackColor = False
        Me.ButtonXYSetupModeCancel.Visible = False
        '
        'ButtonXYSetupModeOK
        '
        Me.ButtonXYSetupModeOK.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupModeOK.BackgroundImage = My.Resources.Resources.xySetupModeButtonOK
        Me.ButtonXYSetupModeOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonXYSetupModeOK.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupModeOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupModeOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupModeOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupModeOK.Location = New System.Drawing.Point(481, 491)
        Me.ButtonXYSetupModeOK.Name = "ButtonXYSetupModeOK"
        Me.ButtonXYSetupModeOK.Size = New System.Drawing.Size(105, 49)
        Me.ButtonXYSetupModeOK.TabIndex = 0
        Me.ButtonXYSetupModeOK.UseVisualStyleBackColor = False
        Me.ButtonXYSetupModeOK.Visible = False
        '
        'ButtonXYSetupMode10
        '
        Me.ButtonXYSetupMode10.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode10.BackgroundImage = My.Resources.Resources.xySetupModeButton10
        Me.ButtonXYSetupMode10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode10.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode10.Location = New System.Drawing.Point(201, 401)
        Me.ButtonXYSetupMode10.Name = "ButtonXYSetupMode10"
        Me.ButtonXYSetupMode10.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode10.TabIndex = 11
        Me.ButtonXYSetupMode10.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode10.Visible = False
        '
        'ButtonXYSetupMode9
        '
        Me.ButtonXYSetupMode9.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode9.BackgroundImage = My.Resources.Resources.xySetupModeButton9
        Me.ButtonXYSetupMode9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode9.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode9.Location = New System.Drawing.Point(25, 401)
        Me.ButtonXYSetupMode9.Name = "ButtonXYSetupMode9"
        Me.ButtonXYSetupMode9.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode9.TabIndex = 10
        Me.ButtonXYSetupMode9.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode9.Visible = False
        '
        'ButtonXYSetupMode8
        '
        Me.ButtonXYSetupMode8.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode8.BackgroundImage = My.Resources.Resources.xySetupModeButton8
        Me.ButtonXYSetupMode8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode8.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode8.Location = New System.Drawing.Point(553, 222)
        Me.ButtonXYSetupMode8.Name = "ButtonXYSetupMode8"
        Me.ButtonXYSetupMode8.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode8.TabIndex = 9
        Me.ButtonXYSetupMode8.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode8.Visible = False
        '
        'ButtonXYSetupMode7
        '
        Me.ButtonXYSetupMode7.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode7.BackgroundImage = My.Resources.Resources.xySetupModeButton7
        Me.ButtonXYSetupMode7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode7.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode7.Location = New System.Drawing.Point(377, 222)
        Me.ButtonXYSetupMode7.Name = "ButtonXYSetupMode7"
        Me.ButtonXYSetupMode7.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode7.TabIndex = 8
        Me.ButtonXYSetupMode7.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode7.Visible = False
        '
        'ButtonXYSetupMode6
        '
        Me.ButtonXYSetupMode6.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode6.BackgroundImage = My.Resources.Resources.xySetupModeButton6
        Me.ButtonXYSetupMode6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode6.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode6.Location = New System.Drawing.Point(201, 222)
        Me.ButtonXYSetupMode6.Name = "ButtonXYSetupMode6"
        Me.ButtonXYSetupMode6.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode6.TabIndex = 7
        Me.ButtonXYSetupMode6.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode6.Visible = False
        '
        'ButtonXYSetupMode5
        '
        Me.ButtonXYSetupMode5.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode5.BackgroundImage = My.Resources.Resources.xySetupModeButton5
        Me.ButtonXYSetupMode5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode5.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode5.Location = New System.Drawing.Point(25, 222)
        Me.ButtonXYSetupMode5.Name = "ButtonXYSetupMode5"
        Me.ButtonXYSetupMode5.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode5.TabIndex = 6
        Me.ButtonXYSetupMode5.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode5.Visible = False
        '
        'ButtonXYSetupMode4
        '
        Me.ButtonXYSetupMode4.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode4.BackgroundImage = My.Resources.Resources.xySetupModeButton4
        Me.ButtonXYSetupMode4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode4.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode4.Location = New System.Drawing.Point(553, 36)
        Me.ButtonXYSetupMode4.Name = "ButtonXYSetupMode4"
        Me.ButtonXYSetupMode4.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode4.TabIndex = 5
        Me.ButtonXYSetupMode4.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode4.Visible = False
        '
        'ButtonXYSetupMode3
        '
        Me.ButtonXYSetupMode3.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode3.BackgroundImage = My.Resources.Resources.xySetupModeButton3
        Me.ButtonXYSetupMode3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode3.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode3.Location = New System.Drawing.Point(377, 36)
        Me.ButtonXYSetupMode3.Name = "ButtonXYSetupMode3"
        Me.ButtonXYSetupMode3.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode3.TabIndex = 4
        Me.ButtonXYSetupMode3.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode3.Visible = False
        '
        'ButtonXYSetupMode2
        '
        Me.ButtonXYSetupMode2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode2.BackgroundImage = My.Resources.Resources.xySetupModeButton2
        Me.ButtonXYSetupMode2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode2.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode2.Location = New System.Drawing.Point(201, 36)
        Me.ButtonXYSetupMode2.Name = "ButtonXYSetupMode2"
        Me.ButtonXYSetupMode2.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode2.TabIndex = 3
        Me.ButtonXYSetupMode2.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode2.Visible = False
        '
        'ButtonXYSetupMode1
        '
        Me.ButtonXYSetupMode1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode1.BackgroundImage = My.Resources.Resources.xySetupModeButton1
        Me.ButtonXYSetupMode1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYSetupMode1.FlatAppearance.BorderSize = 0
        Me.ButtonXYSetupMode1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSetupMode1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSetupMode1.Location = New System.Drawing.Point(25, 36)
        Me.ButtonXYSetupMode1.Name = "ButtonXYSetupMode1"
        Me.ButtonXYSetupMode1.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYSetupMode1.TabIndex = 2
        Me.ButtonXYSetupMode1.UseVisualStyleBackColor = False
        Me.ButtonXYSetupMode1.Visible = False
        '
        'PictureBoxXYSetupMode
        '
        Me.PictureBoxXYSetupMode.BackgroundImage = My.Resources.Resources.xySetupMode
        Me.PictureBoxXYSetupMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYSetupMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxXYSetupMode.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxXYSetupMode.Name = "PictureBoxXYSetupMode"
        Me.PictureBoxXYSetupMode.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxXYSetupMode.TabIndex = 14
        Me.PictureBoxXYSetupMode.TabStop = False
        '
        'PanelXYDemoSetup
        '
        Me.PanelXYDemoSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYDemoSetup.Controls.Add(Me.PictureBoxXYDemoSetupHighlight)
        Me.PanelXYDemoSetup.Controls.Add(Me.PictureBoxXYDemoSetupUnderline)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetupCancel)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetupOK)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetup6)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetup5)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetup4)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetup3)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetup2)
        Me.PanelXYDemoSetup.Controls.Add(Me.ButtonXYDemoSetup1)
        Me.PanelXYDemoSetup.Controls.Add(Me.PictureBoxXYDemoSetup)
        Me.PanelXYDemoSetup.Location = New System.Drawing.Point(103, 40)
        Me.PanelXYDemoSetup.Name = "PanelXYDemoSetup"
        Me.PanelXYDemoSetup.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYDemoSetup.TabIndex = 1
        Me.PanelXYDemoSetup.Visible = False
        '
        'PictureBoxXYDemoSetupHighlight
        '
        Me.PictureBoxXYDemoSetupHighlight.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxXYDemoSetupHighlight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYDemoSetupHighlight.Enabled = False
        Me.PictureBoxXYDemoSetupHighlight.Image = My.Resources.Resources.SetupModeHighlight
        Me.PictureBoxXYDemoSetupHighlight.Location = New System.Drawing.Point(276, 22)
        Me.PictureBoxXYDemoSetupHighlight.Name = "PictureBoxXYDemoSetupHighlight"
        Me.PictureBoxXYDemoSetupHighlight.Size = New System.Drawing.Size(157, 122)
        Me.PictureBoxXYDemoSetupHighlight.TabIndex = 1
        Me.PictureBoxXYDemoSetupHighlight.TabStop = False
        Me.PictureBoxXYDemoSetupHighlight.Visible = False
        '
        'PictureBoxXYDemoSetupUnderline
        '
        Me.PictureBoxXYDemoSetupUnderline.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxXYDemoSetupUnderline.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYDemoSetupUnderline.Enabled = False
        Me.PictureBoxXYDemoSetupUnderline.Image = My.Resources.Resources.SetupModeUnderline
        Me.PictureBoxXYDemoSetupUnderline.Location = New System.Drawing.Point(272, 142)
        Me.PictureBoxXYDemoSetupUnderline.Name = "PictureBoxXYDemoSetupUnderline"
        Me.PictureBoxXYDemoSetupUnderline.Size = New System.Drawing.Size(167, 9)
        Me.PictureBoxXYDemoSetupUnderline.TabIndex = 3
        Me.PictureBoxXYDemoSetupUnderline.TabStop = False
        Me.PictureBoxXYDemoSetupUnderline.Visible = False
        '
        'ButtonXYDemoSetupCancel
        '
        Me.ButtonXYDemoSetupCancel.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetupCancel.BackgroundImage = My.Resources.Resources.demoSetupButtonCancel
        Me.ButtonXYDemoSetupCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonXYDemoSetupCancel.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetupCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetupCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetupCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetupCancel.Location = New System.Drawing.Point(576, 484)
        Me.ButtonXYDemoSetupCancel.Name = "ButtonXYDemoSetupCancel"
        Me.ButtonXYDemoSetupCancel.Size = New System.Drawing.Size(105, 49)
        Me.ButtonXYDemoSetupCancel.TabIndex = 1
        Me.ButtonXYDemoSetupCancel.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetupCancel.Visible = False
        '
        'ButtonXYDemoSetupOK
        '
        Me.ButtonXYDemoSetupOK.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetupOK.BackgroundImage = My.Resources.Resources.demoSetupButtonOK
        Me.ButtonXYDemoSetupOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonXYDemoSetupOK.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetupOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetupOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetupOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetupOK.Location = New System.Drawing.Point(469, 484)
        Me.ButtonXYDemoSetupOK.Name = "ButtonXYDemoSetupOK"
        Me.ButtonXYDemoSetupOK.Size = New System.Drawing.Size(105, 49)
        Me.ButtonXYDemoSetupOK.TabIndex = 0
        Me.ButtonXYDemoSetupOK.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetupOK.Visible = False
        '
        'ButtonXYDemoSetup6
        '
        Me.ButtonXYDemoSetup6.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup6.BackgroundImage = My.Resources.Resources.xyDemoSetupButton6
        Me.ButtonXYDemoSetup6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYDemoSetup6.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetup6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetup6.Location = New System.Drawing.Point(290, 388)
        Me.ButtonXYDemoSetup6.Name = "ButtonXYDemoSetup6"
        Me.ButtonXYDemoSetup6.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYDemoSetup6.TabIndex = 7
        Me.ButtonXYDemoSetup6.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetup6.Visible = False
        '
        'ButtonXYDemoSetup5
        '
        Me.ButtonXYDemoSetup5.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup5.BackgroundImage = My.Resources.Resources.xyDemoSetupButton5
        Me.ButtonXYDemoSetup5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYDemoSetup5.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetup5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetup5.Location = New System.Drawing.Point(496, 302)
        Me.ButtonXYDemoSetup5.Name = "ButtonXYDemoSetup5"
        Me.ButtonXYDemoSetup5.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYDemoSetup5.TabIndex = 6
        Me.ButtonXYDemoSetup5.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetup5.Visible = False
        '
        'ButtonXYDemoSetup4
        '
        Me.ButtonXYDemoSetup4.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup4.BackgroundImage = My.Resources.Resources.xyDemoSetupButton4
        Me.ButtonXYDemoSetup4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYDemoSetup4.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetup4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetup4.Location = New System.Drawing.Point(76, 302)
        Me.ButtonXYDemoSetup4.Name = "ButtonXYDemoSetup4"
        Me.ButtonXYDemoSetup4.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYDemoSetup4.TabIndex = 5
        Me.ButtonXYDemoSetup4.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetup4.Visible = False
        '
        'ButtonXYDemoSetup3
        '
        Me.ButtonXYDemoSetup3.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup3.BackgroundImage = My.Resources.Resources.xyDemoSetupButton3
        Me.ButtonXYDemoSetup3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYDemoSetup3.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetup3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetup3.Location = New System.Drawing.Point(496, 122)
        Me.ButtonXYDemoSetup3.Name = "ButtonXYDemoSetup3"
        Me.ButtonXYDemoSetup3.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYDemoSetup3.TabIndex = 4
        Me.ButtonXYDemoSetup3.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetup3.Visible = False
        '
        'ButtonXYDemoSetup2
        '
        Me.ButtonXYDemoSetup2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup2.BackgroundImage = My.Resources.Resources.xyDemoSetupButton2
        Me.ButtonXYDemoSetup2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYDemoSetup2.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetup2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetup2.Location = New System.Drawing.Point(76, 122)
        Me.ButtonXYDemoSetup2.Name = "ButtonXYDemoSetup2"
        Me.ButtonXYDemoSetup2.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYDemoSetup2.TabIndex = 3
        Me.ButtonXYDemoSetup2.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetup2.Visible = False
        '
        'ButtonXYDemoSetup1
        '
        Me.ButtonXYDemoSetup1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup1.BackgroundImage = My.Resources.Resources.xyDemoSetupButton1
        Me.ButtonXYDemoSetup1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonXYDemoSetup1.FlatAppearance.BorderSize = 0
        Me.ButtonXYDemoSetup1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYDemoSetup1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYDemoSetup1.Location = New System.Drawing.Point(290, 36)
        Me.ButtonXYDemoSetup1.Name = "ButtonXYDemoSetup1"
        Me.ButtonXYDemoSetup1.Size = New System.Drawing.Size(129, 94)
        Me.ButtonXYDemoSetup1.TabIndex = 2
        Me.ButtonXYDemoSetup1.UseVisualStyleBackColor = False
        Me.ButtonXYDemoSetup1.Visible = False
        '
        'PictureBoxXYDemoSetup
        '
        Me.PictureBoxXYDemoSetup.BackgroundImage = My.Resources.Resources.xyDemoSetup
        Me.PictureBoxXYDemoSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYDemoSetup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxXYDemoSetup.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxXYDemoSetup.Name = "PictureBoxXYDemoSetup"
        Me.PictureBoxXYDemoSetup.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxXYDemoSetup.TabIndex = 10
        Me.PictureBoxXYDemoSetup.TabStop = False
        '
        'PanelDemoPasscode
        '
        Me.PanelDemoPasscode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelDemoPasscode.Controls.Add(Me.ButtonDemoPasscodeCancel)
        Me.PanelDemoPasscode.Controls.Add(Me.ButtonDemoPasscodeOK)
        Me.PanelDemoPasscode.Controls.Add(Me.TextBoxDemoPasscode)
        Me.PanelDemoPasscode.Controls.Add(Me.TextBoxDemoImagecode)
        Me.PanelDemoPasscode.Controls.Add(Me.PictureBoxDemoPasscode)
        Me.PanelDemoPasscode.Location = New System.Drawing.Point(195, 40)
        Me.PanelDemoPasscode.Name = "PanelDemoPasscode"
        Me.PanelDemoPasscode.Size = New System.Drawing.Size(80, 80)
        Me.PanelDemoPasscode.TabIndex = 2
        Me.PanelDemoPasscode.Visible = False
        '
        'ButtonDemoPasscodeCancel
        '
        Me.ButtonDemoPasscodeCancel.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDemoPasscodeCancel.BackgroundImage = My.Resources.Resources.demoPasscodeButtonCancel
        Me.ButtonDemoPasscodeCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonDemoPasscodeCancel.FlatAppearance.BorderSize = 0
        Me.ButtonDemoPasscodeCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonDemoPasscodeCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonDemoPasscodeCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDemoPasscodeCancel.Location = New System.Drawing.Point(576, 484)
        Me.ButtonDemoPasscodeCancel.Name = "ButtonDemoPasscodeCancel"
        Me.ButtonDemoPasscodeCancel.Size = New System.Drawing.Size(105, 49)
        Me.ButtonDemoPasscodeCancel.TabIndex = 3
        Me.ButtonDemoPasscodeCancel.UseVisualStyleBackColor = False
        Me.ButtonDemoPasscodeCancel.Visible = False
        '
        'ButtonDemoPasscodeOK
        '
        Me.ButtonDemoPasscodeOK.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDemoPasscodeOK.BackgroundImage = My.Resources.Resources.demoPasscodeButtonOK
        Me.ButtonDemoPasscodeOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonDemoPasscodeOK.FlatAppearance.BorderSize = 0
        Me.ButtonDemoPasscodeOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonDemoPasscodeOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonDemoPasscodeOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDemoPasscodeOK.Location = New System.Drawing.Point(469, 484)
        Me.ButtonDemoPasscodeOK.Name = "ButtonDemoPasscodeOK"
        Me.ButtonDemoPasscodeOK.Size = New System.Drawing.Size(105, 49)
        Me.ButtonDemoPasscodeOK.TabIndex = 2
        Me.ButtonDemoPasscodeOK.UseVisualStyleBackColor = False
        Me.ButtonDemoPasscodeOK.Visible = False
        '
        'TextBoxDemoPasscode
        '
        Me.TextBoxDemoPasscode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDemoPasscode.Location = New System.Drawing.Point(250, 330)
        Me.TextBoxDemoPasscode.MaxLength = 30
        Me.TextBoxDemoPasscode.Name = "TextBoxDemoPasscode"
        Me.TextBoxDemoPasscode.Size = New System.Drawing.Size(200, 26)
        Me.TextBoxDemoPasscode.TabIndex = 1
        Me.TextBoxDemoPasscode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxDemoImagecode
        '
        Me.TextBoxDemoImagecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDemoImagecode.Location = New System.Drawing.Point(250, 250)
        Me.TextBoxDemoImagecode.MaxLength = 30
        Me.TextBoxDemoImagecode.Name = "TextBoxDemoImagecode"
        Me.TextBoxDemoImagecode.Size = New System.Drawing.Size(200, 26)
        Me.TextBoxDemoImagecode.TabIndex = 0
        Me.TextBoxDemoImagecode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBoxDemoPasscode
        '
        Me.PictureBoxDemoPasscode.BackgroundImage = My.Resources.Resources.demoPasscode
        Me.PictureBoxDemoPasscode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxDemoPasscode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxDemoPasscode.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxDemoPasscode.Name = "PictureBoxDemoPasscode"
        Me.PictureBoxDemoPasscode.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxDemoPasscode.TabIndex = 4
        Me.PictureBoxDemoPasscode.TabStop = False
        '
        'PanelXYSetupOptions
        '
        Me.PanelXYSetupOptions.BackColor = System.Drawing.SystemColors.Control
        Me.PanelXYSetupOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYSetupOptions.Controls.Add(Me.ButtonXYSetupOptionsDefault)
        Me.PanelXYSetupOptions.Controls.Add(Me.ButtonXYSetupOptionsCancel)
        Me.PanelXYSetupOptions.Controls.Add(Me.ButtonXYSetupOptionsOK)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxAngleUnits)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxManualAutoX)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxManualMethod)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxRasterDirection)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxContourMethod)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxContourFollow)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxDashedMethod)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxBarType)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxCyclicReversal)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxCyclicFollow)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxMultiLine)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxXYSpeed)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxLineAlgorithm)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxLineDirection)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxLineSide)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxGridLine)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxScale)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxXYColorType)
        Me.PanelXYSetupOptions.Controls.Add(Me.GroupBoxXYMainImageView)
        Me.PanelXYSetupOptions.Location = New System.Drawing.Point(287, 40)
        Me.PanelXYSetupOptions.Name = "PanelXYSetupOptions"
        Me.PanelXYSetupOptions.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYSetupOptions.TabIndex = 3
        Me.PanelXYSetupOptions.Visible = False
        '
        'ButtonXYSetupOptionsDefault
        '
        Me.ButtonXYSetupOptionsDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonXYSetupOptionsDefault.Location = New System.Drawing.Point(484, 300)
        Me.ButtonXYSetupOptionsDefault.Name = "ButtonXYSetupOptionsDefault"
        Me.ButtonXYSetupOptionsDefault.Size = New System.Drawing.Size(83, 25)
        Me.ButtonXYSetupOptionsDefault.TabIndex = 2
        Me.ButtonXYSetupOptionsDefault.Text = "Default"
        Me.ButtonXYSetupOptionsDefault.UseVisualStyleBackColor = True
        '
        'ButtonXYSetupOptionsCancel
        '
        Me.ButtonXYSetupOptionsCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonXYSetupOptionsCancel.Location = New System.Drawing.Point(395, 300)
        Me.ButtonXYSetupOptionsCancel.Name = "ButtonXYSetupOptionsCancel"
        Me.ButtonXYSetupOptionsCancel.Size = New System.Drawing.Size(83, 25)
        Me.ButtonXYSetupOptionsCancel.TabIndex = 1
        Me.ButtonXYSetupOptionsCancel.Text = "Cancel"
        Me.ButtonXYSetupOptionsCancel.UseVisualStyleBackColor = True
        '
        'ButtonXYSetupOptionsOK
        '
        Me.ButtonXYSetupOptionsOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonXYSetupOptionsOK.Location = New System.Drawing.Point(306, 300)
        Me.ButtonXYSetupOptionsOK.Name = "ButtonXYSetupOptionsOK"
        Me.ButtonXYSetupOptionsOK.Size = New System.Drawing.Size(83, 25)
        Me.ButtonXYSetupOptionsOK.TabIndex = 0
        Me.ButtonXYSetupOptionsOK.Text = "OK"
        Me.ButtonXYSetupOptionsOK.UseVisualStyleBackColor = True
        '
        'GroupBoxXYMainImageView
        '
        Me.GroupBoxXYMainImageView.Controls.Add(Me.RadioButtonXYMainImageView2)
        Me.GroupBoxXYMainImageView.Controls.Add(Me.RadioButtonXYMainImageView1)
        Me.GroupBoxXYMainImageView.Controls.Add(Me.ButtonXYMainImageViewHelp)
        Me.GroupBoxXYMainImageView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxXYMainImageView.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYMainImageView.Location = New System.Drawing.Point(8, 8)
        Me.GroupBoxXYMainImageView.Name = "GroupBoxXYMainImageView"
        Me.GroupBoxXYMainImageView.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxXYMainImageView.TabIndex = 3
        Me.GroupBoxXYMainImageView.TabStop = False
        Me.GroupBoxXYMainImageView.Text = "Main Image View"
        Me.GroupBoxXYMainImageView.Visible = False
        '
        'ButtonXYMainImageViewHelp
        '
        Me.ButtonXYMainImageViewHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYMainImageViewHelp.FlatAppearance.BorderSize = 0
        Me.ButtonXYMainImageViewHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYMainImageViewHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYMainImageViewHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYMainImageViewHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonXYMainImageViewHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonXYMainImageViewHelp.Name = "ButtonXYMainImageViewHelp"
        Me.ButtonXYMainImageViewHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonXYMainImageViewHelp.TabIndex = 2
        Me.ButtonXYMainImageViewHelp.TabStop = False
        Me.ButtonXYMainImageViewHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonXYMainImageView1
        '
        Me.RadioButtonXYMainImageView1.AutoSize = True
        Me.RadioButtonXYMainImageView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYMainImageView1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYMainImageView1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonXYMainImageView1.Name = "RadioButtonXYMainImageView1"
        Me.RadioButtonXYMainImageView1.Size = New System.Drawing.Size(141, 17)
        Me.RadioButtonXYMainImageView1.TabIndex = 0
        Me.RadioButtonXYMainImageView1.TabStop = True
        Me.RadioButtonXYMainImageView1.Text = "Maintain Aspect Ratio"
        Me.RadioButtonXYMainImageView1.UseVisualStyleBackColor = True
        '
        'RadioButtonXYMainImageView2
        '
        Me.RadioButtonXYMainImageView2.AutoSize = True
        Me.RadioButtonXYMainImageView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYMainImageView2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYMainImageView2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonXYMainImageView2.Name = "RadioButtonXYMainImageView2"
        Me.RadioButtonXYMainImageView2.Size = New System.Drawing.Size(99, 17)
        Me.RadioButtonXYMainImageView2.TabIndex = 1
        Me.RadioButtonXYMainImageView2.TabStop = True
        Me.RadioButtonXYMainImageView2.Text = "Stretch to Fit"
        Me.RadioButtonXYMainImageView2.UseVisualStyleBackColor = True
        '
        'GroupBoxXYColorType
        '
        Me.GroupBoxXYColorType.Controls.Add(Me.RadioButtonColorType4)
        Me.GroupBoxXYColorType.Controls.Add(Me.RadioButtonColorType3)
        Me.GroupBoxXYColorType.Controls.Add(Me.TextBoxColorType)
        Me.GroupBoxXYColorType.Controls.Add(Me.LabelColorType)
        Me.GroupBoxXYColorType.Controls.Add(Me.RadioButtonColorType2)
        Me.GroupBoxXYColorType.Controls.Add(Me.RadioButtonColorType1)
        Me.GroupBoxXYColorType.Controls.Add(Me.ButtonXYColorTypeHelp)
        Me.GroupBoxXYColorType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxXYColorType.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYColorType.Location = New System.Drawing.Point(8, 68)
        Me.GroupBoxXYColorType.Name = "GroupBoxXYColorType"
        Me.GroupBoxXYColorType.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxXYColorType.TabIndex = 4
        Me.GroupBoxXYColorType.TabStop = False
        Me.GroupBoxXYColorType.Text = "Color Type"
        Me.GroupBoxXYColorType.Visible = False
        '
        'ButtonXYColorTypeHelp
        '
        Me.ButtonXYColorTypeHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYColorTypeHelp.FlatAppearance.BorderSize = 0
        Me.ButtonXYColorTypeHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYColorTypeHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYColorTypeHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYColorTypeHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonXYColorTypeHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonXYColorTypeHelp.Name = "ButtonXYColorTypeHelp"
        Me.ButtonXYColorTypeHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonXYColorTypeHelp.TabIndex = 6
        Me.ButtonXYColorTypeHelp.TabStop = False
        Me.ButtonXYColorTypeHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonColorType1
        '
        Me.RadioButtonColorType1.AutoSize = True
        Me.RadioButtonColorType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonColorType1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonColorType1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonColorType1.Name = "RadioButtonColorType1"
        Me.RadioButtonColorType1.Size = New System.Drawing.Size(171, 17)
        Me.RadioButtonColorType1.TabIndex = 0
        Me.RadioButtonColorType1.TabStop = True
        Me.RadioButtonColorType1.Text = "Black and White (Line Art)"
        Me.RadioButtonColorType1.UseVisualStyleBackColor = True
        '
        'RadioButtonColorType2
        '
        Me.RadioButtonColorType2.AutoSize = True
        Me.RadioButtonColorType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonColorType2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonColorType2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonColorType2.Name = "RadioButtonColorType2"
        Me.RadioButtonColorType2.Size = New System.Drawing.Size(69, 17)
        Me.RadioButtonColorType2.TabIndex = 1
        Me.RadioButtonColorType2.TabStop = True
        Me.RadioButtonColorType2.Text = "Grayscale"
        Me.RadioButtonColorType2.UseVisualStyleBackColor = True
        '
        'LabelColorType
        '
        Me.LabelColorType.AutoSize = True
        Me.LabelColorType.Enabled = False
        Me.LabelColorType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelColorType.ForeColor = System.Drawing.Color.Navy
        Me.LabelColorType.Location = New System.Drawing.Point(130, 35)
        Me.LabelColorType.Name = "LabelColorType"
        Me.LabelColorType.Size = New System.Drawing.Size(80, 13)
        Me.LabelColorType.TabIndex = 2
        Me.LabelColorType.Text = "Range (1 - 100):"
        '
        'TextBoxColorType
        '
        Me.TextBoxColorType.Enabled = False
        Me.TextBoxColorType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxColorType.Location = New System.Drawing.Point(238, 31)
        Me.TextBoxColorType.Name = "TextBoxColorType"
        Me.TextBoxColorType.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxColorType.TabIndex = 3
        Me.TextBoxColorType.Text = "25"
        '
        'RadioButtonColorType3
        '
        Me.RadioButtonColorType3.AutoSize = True
        Me.RadioButtonColorType3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonColorType3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonColorType3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonColorType3.Name = "RadioButtonColorType3"
        Me.RadioButtonColorType3.Size = New System.Drawing.Size(45, 17)
        Me.RadioButtonColorType3.TabIndex = 4
        Me.RadioButtonColorType3.TabStop = True
        Me.RadioButtonColorType3.Text = "Color"
        Me.RadioButtonColorType3.UseVisualStyleBackColor = True
        '
        'RadioButtonColorType4
        '
        Me.RadioButtonColorType4.AutoSize = True
        Me.RadioButtonColorType4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonColorType4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonColorType4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonColorType4.Name = "RadioButtonColorType4"
        Me.RadioButtonColorType4.Size = New System.Drawing.Size(195, 17)
        Me.RadioButtonColorType4.TabIndex = 5
        Me.RadioButtonColorType4.TabStop = True
        Me.RadioButtonColorType4.Text = "Digitize All Except Background"
        Me.RadioButtonColorType4.UseVisualStyleBackColor = True
        '
        'GroupBoxScale
        '
        Me.GroupBoxScale.Controls.Add(Me.ButtonScaleHelpTimeDate)
        Me.GroupBoxScale.Controls.Add(Me.RadioButtonScale4)
        Me.GroupBoxScale.Controls.Add(Me.RadioButtonScale3)
        Me.GroupBoxScale.Controls.Add(Me.RadioButtonScale2)
        Me.GroupBoxScale.Controls.Add(Me.RadioButtonScale1)
        Me.GroupBoxScale.Controls.Add(Me.ButtonScaleHelp)
        Me.GroupBoxScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxScale.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxScale.Location = New System.Drawing.Point(8, 162)
        Me.GroupBoxScale.Name = "GroupBoxScale"
        Me.GroupBoxScale.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxScale.TabIndex = 5
        Me.GroupBoxScale.TabStop = False
        Me.GroupBoxScale.Text = "Scale"
        Me.GroupBoxScale.Visible = False
        '
        'ButtonScaleHelp
        '
        Me.ButtonScaleHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonScaleHelp.FlatAppearance.BorderSize = 0
        Me.ButtonScaleHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonScaleHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonScaleHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonScaleHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonScaleHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonScaleHelp.Name = "ButtonScaleHelp"
        Me.ButtonScaleHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonScaleHelp.TabIndex = 5
        Me.ButtonScaleHelp.TabStop = False
        Me.ButtonScaleHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonScale1
        '
        Me.RadioButtonScale1.AutoSize = True
        Me.RadioButtonScale1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonScale1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonScale1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonScale1.Name = "RadioButtonScale1"
        Me.RadioButtonScale1.Size = New System.Drawing.Size(51, 17)
        Me.RadioButtonScale1.TabIndex = 0
        Me.RadioButtonScale1.TabStop = True
        Me.RadioButtonScale1.Text = "Linear"
        Me.RadioButtonScale1.UseVisualStyleBackColor = True
        '
        'RadioButtonScale2
        '
        Me.RadioButtonScale2.AutoSize = True
        Me.RadioButtonScale2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonScale2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonScale2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonScale2.Name = "RadioButtonScale2"
        Me.RadioButtonScale2.Size = New System.Drawing.Size(129, 17)
        Me.RadioButtonScale2.TabIndex = 1
        Me.RadioButtonScale2.TabStop = True
        Me.RadioButtonScale2.Text = "Semi-Log (X-Linear)"
        Me.RadioButtonScale2.UseVisualStyleBackColor = True
        '
        'RadioButtonScale3
        '
        Me.RadioButtonScale3.AutoSize = True
        Me.RadioButtonScale3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonScale3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonScale3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonScale3.Name = "RadioButtonScale3"
        Me.RadioButtonScale3.Size = New System.Drawing.Size(129, 17)
        Me.RadioButtonScale3.TabIndex = 2
        Me.RadioButtonScale3.TabStop = True
        Me.RadioButtonScale3.Text = "Semi-Log (Y-Linear)"
        Me.RadioButtonScale3.UseVisualStyleBackColor = True
        '
        'RadioButtonScale4
        '
        Me.RadioButtonScale4.AutoSize = True
        Me.RadioButtonScale4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonScale4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonScale4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonScale4.Name = "RadioButtonScale4"
        Me.RadioButtonScale4.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonScale4.TabIndex = 3
        Me.RadioButtonScale4.TabStop = True
        Me.RadioButtonScale4.Text = "Log-Log"
        Me.RadioButtonScale4.UseVisualStyleBackColor = True
        '
        'ButtonScaleHelpTimeDate
        '
        Me.ButtonScaleHelpTimeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScaleHelpTimeDate.ForeColor = System.Drawing.Color.Navy
        Me.ButtonScaleHelpTimeDate.Location = New System.Drawing.Point(160, 64)
        Me.ButtonScaleHelpTimeDate.Name = "ButtonScaleHelpTimeDate"
        Me.ButtonScaleHelpTimeDate.Size = New System.Drawing.Size(117, 20)
        Me.ButtonScaleHelpTimeDate.TabIndex = 4
        Me.ButtonScaleHelpTimeDate.TabStop = False
        Me.ButtonScaleHelpTimeDate.Text = "Time/Date Scales"
        Me.ButtonScaleHelpTimeDate.UseVisualStyleBackColor = True
        '
        'GroupBoxGridLine
        '
        Me.GroupBoxGridLine.Controls.Add(Me.TextBoxGridLine)
        Me.GroupBoxGridLine.Controls.Add(Me.LabelGridLine)
        Me.GroupBoxGridLine.Controls.Add(Me.RadioButtonGridLine4)
        Me.GroupBoxGridLine.Controls.Add(Me.RadioButtonGridLine3)
        Me.GroupBoxGridLine.Controls.Add(Me.RadioButtonGridLine2)
        Me.GroupBoxGridLine.Controls.Add(Me.RadioButtonGridLine1)
        Me.GroupBoxGridLine.Controls.Add(Me.ButtonGridLineHelp)
        Me.GroupBoxGridLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxGridLine.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGridLine.Location = New System.Drawing.Point(8, 256)
        Me.GroupBoxGridLine.Name = "GroupBoxGridLine"
        Me.GroupBoxGridLine.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxGridLine.TabIndex = 6
        Me.GroupBoxGridLine.TabStop = False
        Me.GroupBoxGridLine.Text = "Grid Line Filter"
        Me.GroupBoxGridLine.Visible = False
        '
        'ButtonGridLineHelp
        '
        Me.ButtonGridLineHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGridLineHelp.FlatAppearance.BorderSize = 0
        Me.ButtonGridLineHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGridLineHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGridLineHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGridLineHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonGridLineHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonGridLineHelp.Name = "ButtonGridLineHelp"
        Me.ButtonGridLineHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonGridLineHelp.TabIndex = 6
        Me.ButtonGridLineHelp.TabStop = False
        Me.ButtonGridLineHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonGridLine1
        '
        Me.RadioButtonGridLine1.AutoSize = True
        Me.RadioButtonGridLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGridLine1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGridLine1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGridLine1.Name = "RadioButtonGridLine1"
        Me.RadioButtonGridLine1.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonGridLine1.TabIndex = 0
        Me.RadioButtonGridLine1.TabStop = True
        Me.RadioButtonGridLine1.Text = "None"
        Me.RadioButtonGridLine1.UseVisualStyleBackColor = True
        '
        'RadioButtonGridLine2
        '
        Me.RadioButtonGridLine2.AutoSize = True
        Me.RadioButtonGridLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGridLine2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGridLine2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGridLine2.Name = "RadioButtonGridLine2"
        Me.RadioButtonGridLine2.Size = New System.Drawing.Size(171, 17)
        Me.RadioButtonGridLine2.TabIndex = 1
        Me.RadioButtonGridLine2.TabStop = True
        Me.RadioButtonGridLine2.Text = "Line Intensity (Grayscale)"
        Me.RadioButtonGridLine2.UseVisualStyleBackColor = True
        '
        'RadioButtonGridLine3
        '
        Me.RadioButtonGridLine3.AutoSize = True
        Me.RadioButtonGridLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGridLine3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGridLine3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonGridLine3.Name = "RadioButtonGridLine3"
        Me.RadioButtonGridLine3.Size = New System.Drawing.Size(99, 17)
        Me.RadioButtonGridLine3.TabIndex = 2
        Me.RadioButtonGridLine3.TabStop = True
        Me.RadioButtonGridLine3.Text = "Line Thickness"
        Me.RadioButtonGridLine3.UseVisualStyleBackColor = True
        '
        'RadioButtonGridLine4
        '
        Me.RadioButtonGridLine4.AutoSize = True
        Me.RadioButtonGridLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGridLine4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGridLine4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonGridLine4.Name = "RadioButtonGridLine4"
        Me.RadioButtonGridLine4.Size = New System.Drawing.Size(117, 17)
        Me.RadioButtonGridLine4.TabIndex = 3
        Me.RadioButtonGridLine4.TabStop = True
        Me.RadioButtonGridLine4.Text = "Horiz/Vert Filter"
        Me.RadioButtonGridLine4.UseVisualStyleBackColor = True
        '
        'LabelGridLine
        '
        Me.LabelGridLine.AutoSize = True
        Me.LabelGridLine.Enabled = False
        Me.LabelGridLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGridLine.ForeColor = System.Drawing.Color.Navy
        Me.LabelGridLine.Location = New System.Drawing.Point(130, 69)
        Me.LabelGridLine.Name = "LabelGridLine"
        Me.LabelGridLine.Size = New System.Drawing.Size(85, 13)
        Me.LabelGridLine.TabIndex = 4
        Me.LabelGridLine.Text = "Range (10 - 250):"
        '
        'TextBoxGridLine
        '
        Me.TextBoxGridLine.Enabled = False
        Me.TextBoxGridLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGridLine.Location = New System.Drawing.Point(238, 65)
        Me.TextBoxGridLine.Name = "TextBoxGridLine"
        Me.TextBoxGridLine.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxGridLine.TabIndex = 5
        Me.TextBoxGridLine.Text = "25"
        '
        'GroupBoxLineSide
        '
        Me.GroupBoxLineSide.Controls.Add(Me.RadioButtonLineSide4)
        Me.GroupBoxLineSide.Controls.Add(Me.RadioButtonLineSide3)
        Me.GroupBoxLineSide.Controls.Add(Me.RadioButtonLineSide2)
        Me.GroupBoxLineSide.Controls.Add(Me.RadioButtonLineSide1)
        Me.GroupBoxLineSide.Controls.Add(Me.ButtonLineSideHelp)
        Me.GroupBoxLineSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLineSide.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxLineSide.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxLineSide.Name = "GroupBoxLineSide"
        Me.GroupBoxLineSide.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxLineSide.TabIndex = 7
        Me.GroupBoxLineSide.TabStop = False
        Me.GroupBoxLineSide.Text = "Line Side | Point Assignment"
        Me.GroupBoxLineSide.Visible = False
        '
        'ButtonLineSideHelp
        '
        Me.ButtonLineSideHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLineSideHelp.FlatAppearance.BorderSize = 0
        Me.ButtonLineSideHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonLineSideHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonLineSideHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLineSideHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonLineSideHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonLineSideHelp.Name = "ButtonLineSideHelp"
        Me.ButtonLineSideHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonLineSideHelp.TabIndex = 4
        Me.ButtonLineSideHelp.TabStop = False
        Me.ButtonLineSideHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonLineSide1
        '
        Me.RadioButtonLineSide1.AutoSize = True
        Me.RadioButtonLineSide1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineSide1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineSide1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonLineSide1.Name = "RadioButtonLineSide1"
        Me.RadioButtonLineSide1.Size = New System.Drawing.Size(141, 17)
        Me.RadioButtonLineSide1.TabIndex = 0
        Me.RadioButtonLineSide1.TabStop = True
        Me.RadioButtonLineSide1.Text = "Upper Surface of Line"
        Me.RadioButtonLineSide1.UseVisualStyleBackColor = True
        '
        'RadioButtonLineSide2
        '
        Me.RadioButtonLineSide2.AutoSize = True
        Me.RadioButtonLineSide2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineSide2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineSide2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonLineSide2.Name = "RadioButtonLineSide2"
        Me.RadioButtonLineSide2.Size = New System.Drawing.Size(141, 17)
        Me.RadioButtonLineSide2.TabIndex = 1
        Me.RadioButtonLineSide2.TabStop = True
        Me.RadioButtonLineSide2.Text = "Lower Surface of Line"
        Me.RadioButtonLineSide2.UseVisualStyleBackColor = True
        '
        'RadioButtonLineSide3
        '
        Me.RadioButtonLineSide3.AutoSize = True
        Me.RadioButtonLineSide3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineSide3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineSide3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonLineSide3.Name = "RadioButtonLineSide3"
        Me.RadioButtonLineSide3.Size = New System.Drawing.Size(159, 17)
        Me.RadioButtonLineSide3.TabIndex = 2
        Me.RadioButtonLineSide3.TabStop = True
        Me.RadioButtonLineSide3.Text = "Variable Surface of Line"
        Me.RadioButtonLineSide3.UseVisualStyleBackColor = True
        '
        'RadioButtonLineSide4
        '
        Me.RadioButtonLineSide4.AutoSize = True
        Me.RadioButtonLineSide4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineSide4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineSide4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonLineSide4.Name = "RadioButtonLineSide4"
        Me.RadioButtonLineSide4.Size = New System.Drawing.Size(159, 17)
        Me.RadioButtonLineSide4.TabIndex = 3
        Me.RadioButtonLineSide4.TabStop = True
        Me.RadioButtonLineSide4.Text = "Both Surfaces (Mid-Line)"
        Me.RadioButtonLineSide4.UseVisualStyleBackColor = True
        '
        'GroupBoxLineDirection
        '
        Me.GroupBoxLineDirection.Controls.Add(Me.RadioButtonLineDirection2)
        Me.GroupBoxLineDirection.Controls.Add(Me.RadioButtonLineDirection1)
        Me.GroupBoxLineDirection.Controls.Add(Me.ButtonLineDirectionHelp)
        Me.GroupBoxLineDirection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLineDirection.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxLineDirection.Location = New System.Drawing.Point(296, 102)
        Me.GroupBoxLineDirection.Name = "GroupBoxLineDirection"
        Me.GroupBoxLineDirection.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxLineDirection.TabIndex = 8
        Me.GroupBoxLineDirection.TabStop = False
        Me.GroupBoxLineDirection.Text = "Line Follow Direction"
        Me.GroupBoxLineDirection.Visible = False
        '
        'ButtonLineDirectionHelp
        '
        Me.ButtonLineDirectionHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLineDirectionHelp.FlatAppearance.BorderSize = 0
        Me.ButtonLineDirectionHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonLineDirectionHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonLineDirectionHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLineDirectionHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonLineDirectionHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonLineDirectionHelp.Name = "ButtonLineDirectionHelp"
        Me.ButtonLineDirectionHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonLineDirectionHelp.TabIndex = 2
        Me.ButtonLineDirectionHelp.TabStop = False
        Me.ButtonLineDirectionHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonLineDirection1
        '
        Me.RadioButtonLineDirection1.AutoSize = True
        Me.RadioButtonLineDirection1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineDirection1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineDirection1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonLineDirection1.Name = "RadioButtonLineDirection1"
        Me.RadioButtonLineDirection1.Size = New System.Drawing.Size(141, 17)
        Me.RadioButtonLineDirection1.TabIndex = 0
        Me.RadioButtonLineDirection1.TabStop = True
        Me.RadioButtonLineDirection1.Text = ">>> Left to Right >>>"
        Me.RadioButtonLineDirection1.UseVisualStyleBackColor = True
        '
        'RadioButtonLineDirection2
        '
        Me.RadioButtonLineDirection2.AutoSize = True
        Me.RadioButtonLineDirection2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineDirection2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineDirection2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonLineDirection2.Name = "RadioButtonLineDirection2"
        Me.RadioButtonLineDirection2.Size = New System.Drawing.Size(141, 17)
        Me.RadioButtonLineDirection2.TabIndex = 1
        Me.RadioButtonLineDirection2.TabStop = True
        Me.RadioButtonLineDirection2.Text = "<<< Right to Left <<<"
        Me.RadioButtonLineDirection2.UseVisualStyleBackColor = True
        '
        'GroupBoxLineAlgorithm
        '
        Me.GroupBoxLineAlgorithm.Controls.Add(Me.RadioButtonLineAlgorithm2)
        Me.GroupBoxLineAlgorithm.Controls.Add(Me.RadioButtonLineAlgorithm1)
        Me.GroupBoxLineAlgorithm.Controls.Add(Me.ButtonLineAlgorithmHelp)
        Me.GroupBoxLineAlgorithm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLineAlgorithm.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxLineAlgorithm.Location = New System.Drawing.Point(296, 162)
        Me.GroupBoxLineAlgorithm.Name = "GroupBoxLineAlgorithm"
        Me.GroupBoxLineAlgorithm.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxLineAlgorithm.TabIndex = 9
        Me.GroupBoxLineAlgorithm.TabStop = False
        Me.GroupBoxLineAlgorithm.Text = "Line Follow Algorithm"
        Me.GroupBoxLineAlgorithm.Visible = False
        '
        'ButtonLineAlgorithmHelp
        '
        Me.ButtonLineAlgorithmHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLineAlgorithmHelp.FlatAppearance.BorderSize = 0
        Me.ButtonLineAlgorithmHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonLineAlgorithmHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonLineAlgorithmHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLineAlgorithmHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonLineAlgorithmHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonLineAlgorithmHelp.Name = "ButtonLineAlgorithmHelp"
        Me.ButtonLineAlgorithmHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonLineAlgorithmHelp.TabIndex = 2
        Me.ButtonLineAlgorithmHelp.TabStop = False
        Me.ButtonLineAlgorithmHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonLineAlgorithm1
        '
        Me.RadioButtonLineAlgorithm1.AutoSize = True
        Me.RadioButtonLineAlgorithm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineAlgorithm1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineAlgorithm1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonLineAlgorithm1.Name = "RadioButtonLineAlgorithm1"
        Me.RadioButtonLineAlgorithm1.Size = New System.Drawing.Size(51, 17)
        Me.RadioButtonLineAlgorithm1.TabIndex = 0
        Me.RadioButtonLineAlgorithm1.TabStop = True
        Me.RadioButtonLineAlgorithm1.Text = "Sloped"
        Me.RadioButtonLineAlgorithm1.UseVisualStyleBackColor = True
        '
        'RadioButtonLineAlgorithm2
        '
        Me.RadioButtonLineAlgorithm2.AutoSize = True
        Me.RadioButtonLineAlgorithm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLineAlgorithm2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonLineAlgorithm2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonLineAlgorithm2.Name = "RadioButtonLineAlgorithm2"
        Me.RadioButtonLineAlgorithm2.Size = New System.Drawing.Size(75, 17)
        Me.RadioButtonLineAlgorithm2.TabIndex = 1
        Me.RadioButtonLineAlgorithm2.TabStop = True
        Me.RadioButtonLineAlgorithm2.Text = "Non-Sloped"
        Me.RadioButtonLineAlgorithm2.UseVisualStyleBackColor = True
        '
        'GroupBoxXYSpeed
        '
        Me.GroupBoxXYSpeed.Controls.Add(Me.RadioButtonXYSpeed0)
        Me.GroupBoxXYSpeed.Controls.Add(Me.LabelSpeed2)
        Me.GroupBoxXYSpeed.Controls.Add(Me.RadioButtonXYSpeed5)
        Me.GroupBoxXYSpeed.Controls.Add(Me.RadioButtonXYSpeed4)
        Me.GroupBoxXYSpeed.Controls.Add(Me.RadioButtonXYSpeed3)
        Me.GroupBoxXYSpeed.Controls.Add(Me.RadioButtonXYSpeed2)
        Me.GroupBoxXYSpeed.Controls.Add(Me.RadioButtonXYSpeed1)
        Me.GroupBoxXYSpeed.Controls.Add(Me.LabelSpeed1)
        Me.GroupBoxXYSpeed.Controls.Add(Me.ButtonXYSpeedHelp)
        Me.GroupBoxXYSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxXYSpeed.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYSpeed.Location = New System.Drawing.Point(296, 222)
        Me.GroupBoxXYSpeed.Name = "GroupBoxXYSpeed"
        Me.GroupBoxXYSpeed.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxXYSpeed.TabIndex = 10
        Me.GroupBoxXYSpeed.TabStop = False
        Me.GroupBoxXYSpeed.Text = "Digitizing Speed"
        Me.GroupBoxXYSpeed.Visible = False
        '
        'ButtonXYSpeedHelp
        '
        Me.ButtonXYSpeedHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSpeedHelp.FlatAppearance.BorderSize = 0
        Me.ButtonXYSpeedHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSpeedHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYSpeedHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYSpeedHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonXYSpeedHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonXYSpeedHelp.Name = "ButtonXYSpeedHelp"
        Me.ButtonXYSpeedHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonXYSpeedHelp.TabIndex = 8
        Me.ButtonXYSpeedHelp.TabStop = False
        Me.ButtonXYSpeedHelp.UseVisualStyleBackColor = False
        '
        'LabelSpeed1
        '
        Me.LabelSpeed1.AutoSize = True
        Me.LabelSpeed1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSpeed1.ForeColor = System.Drawing.Color.Navy
        Me.LabelSpeed1.Location = New System.Drawing.Point(6, 18)
        Me.LabelSpeed1.Name = "LabelSpeed1"
        Me.LabelSpeed1.Size = New System.Drawing.Size(20, 13)
        Me.LabelSpeed1.TabIndex = 0
        Me.LabelSpeed1.Text = "Fast"
        '
        'RadioButtonXYSpeed1
        '
        Me.RadioButtonXYSpeed1.AutoSize = True
        Me.RadioButtonXYSpeed1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYSpeed1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYSpeed1.Location = New System.Drawing.Point(40, 16)
        Me.RadioButtonXYSpeed1.Name = "RadioButtonXYSpeed1"
        Me.RadioButtonXYSpeed1.Size = New System.Drawing.Size(30, 17)
        Me.RadioButtonXYSpeed1.TabIndex = 1
        Me.RadioButtonXYSpeed1.TabStop = True
        Me.RadioButtonXYSpeed1.Text = "1"
        Me.RadioButtonXYSpeed1.UseVisualStyleBackColor = True
        '
        'RadioButtonXYSpeed2
        '
        Me.RadioButtonXYSpeed2.AutoSize = True
        Me.RadioButtonXYSpeed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYSpeed2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYSpeed2.Location = New System.Drawing.Point(80, 16)
        Me.RadioButtonXYSpeed2.Name = "RadioButtonXYSpeed2"
        Me.RadioButtonXYSpeed2.Size = New System.Drawing.Size(30, 17)
        Me.RadioButtonXYSpeed2.TabIndex = 2
        Me.RadioButtonXYSpeed2.TabStop = True
        Me.RadioButtonXYSpeed2.Text = "2"
        Me.RadioButtonXYSpeed2.UseVisualStyleBackColor = True
        '
        'RadioButtonXYSpeed3
        '
        Me.RadioButtonXYSpeed3.AutoSize = True
        Me.RadioButtonXYSpeed3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYSpeed3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYSpeed3.Location = New System.Drawing.Point(120, 16)
        Me.RadioButtonXYSpeed3.Name = "RadioButtonXYSpeed3"
        Me.RadioButtonXYSpeed3.Size = New System.Drawing.Size(30, 17)
        Me.RadioButtonXYSpeed3.TabIndex = 3
        Me.RadioButtonXYSpeed3.TabStop = True
        Me.RadioButtonXYSpeed3.Text = "3"
        Me.RadioButtonXYSpeed3.UseVisualStyleBackColor = True
        '
        'RadioButtonXYSpeed4
        '
        Me.RadioButtonXYSpeed4.AutoSize = True
        Me.RadioButtonXYSpeed4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYSpeed4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYSpeed4.Location = New System.Drawing.Point(160, 16)
        Me.RadioButtonXYSpeed4.Name = "RadioButtonXYSpeed4"
        Me.RadioButtonXYSpeed4.Size = New System.Drawing.Size(30, 17)
        Me.RadioButtonXYSpeed4.TabIndex = 4
        Me.RadioButtonXYSpeed4.TabStop = True
        Me.RadioButtonXYSpeed4.Text = "4"
        Me.RadioButtonXYSpeed4.UseVisualStyleBackColor = True
        '
        'RadioButtonXYSpeed5
        '
        Me.RadioButtonXYSpeed5.AutoSize = True
        Me.RadioButtonXYSpeed5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYSpeed5.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYSpeed5.Location = New System.Drawing.Point(200, 16)
        Me.RadioButtonXYSpeed5.Name = "RadioButtonXYSpeed5"
        Me.RadioButtonXYSpeed5.Size = New System.Drawing.Size(30, 17)
        Me.RadioButtonXYSpeed5.TabIndex = 5
        Me.RadioButtonXYSpeed5.TabStop = True
        Me.RadioButtonXYSpeed5.Text = "5"
        Me.RadioButtonXYSpeed5.UseVisualStyleBackColor = True
        '
        'LabelSpeed2
        '
        Me.LabelSpeed2.AutoSize = True
        Me.LabelSpeed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSpeed2.ForeColor = System.Drawing.Color.Navy
        Me.LabelSpeed2.Location = New System.Drawing.Point(238, 18)
        Me.LabelSpeed2.Name = "LabelSpeed2"
        Me.LabelSpeed2.Size = New System.Drawing.Size(20, 13)
        Me.LabelSpeed2.TabIndex = 6
        Me.LabelSpeed2.Text = "Slow"
        '
        'RadioButtonXYSpeed0
        '
        Me.RadioButtonXYSpeed0.AutoSize = True
        Me.RadioButtonXYSpeed0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonXYSpeed0.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYSpeed0.Location = New System.Drawing.Point(40, 33)
        Me.RadioButtonXYSpeed0.Name = "RadioButtonXYSpeed0"
        Me.RadioButtonXYSpeed0.Size = New System.Drawing.Size(45, 17)
        Me.RadioButtonXYSpeed0.TabIndex = 7
        Me.RadioButtonXYSpeed0.TabStop = True
        Me.RadioButtonXYSpeed0.Text = "Turbo"
        Me.RadioButtonXYSpeed0.UseVisualStyleBackColor = True
        '
        'GroupBoxMultiLine
        '
        Me.GroupBoxMultiLine.Controls.Add(Me.RadioButtonMultiLine3)
        Me.GroupBoxMultiLine.Controls.Add(Me.RadioButtonMultiLine2)
        Me.GroupBoxMultiLine.Controls.Add(Me.RadioButtonMultiLine1)
        Me.GroupBoxMultiLine.Controls.Add(Me.ButtonMultiLineHelp)
        Me.GroupBoxMultiLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMultiLine.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxMultiLine.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxMultiLine.Name = "GroupBoxMultiLine"
        Me.GroupBoxMultiLine.Size = New System.Drawing.Size(280, 71)
        Me.GroupBoxMultiLine.TabIndex = 11
        Me.GroupBoxMultiLine.TabStop = False
        Me.GroupBoxMultiLine.Text = "Multi-line Method"
        Me.GroupBoxMultiLine.Visible = False
        '
        'ButtonMultiLineHelp
        '
        Me.ButtonMultiLineHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMultiLineHelp.FlatAppearance.BorderSize = 0
        Me.ButtonMultiLineHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonMultiLineHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonMultiLineHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMultiLineHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonMultiLineHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonMultiLineHelp.Name = "ButtonMultiLineHelp"
        Me.ButtonMultiLineHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonMultiLineHelp.TabIndex = 3
        Me.ButtonMultiLineHelp.TabStop = False
        Me.ButtonMultiLineHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonMultiLine1
        '
        Me.RadioButtonMultiLine1.AutoSize = True
        Me.RadioButtonMultiLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonMultiLine1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonMultiLine1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonMultiLine1.Name = "RadioButtonMultiLine1"
        Me.RadioButtonMultiLine1.Size = New System.Drawing.Size(117, 17)
        Me.RadioButtonMultiLine1.TabIndex = 0
        Me.RadioButtonMultiLine1.TabStop = True
        Me.RadioButtonMultiLine1.Text = "Manual Pause Bars"
        Me.RadioButtonMultiLine1.UseVisualStyleBackColor = True
        '
        'RadioButtonMultiLine2
        '
        Me.RadioButtonMultiLine2.AutoSize = True
        Me.RadioButtonMultiLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonMultiLine2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonMultiLine2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonMultiLine2.Name = "RadioButtonMultiLine2"
        Me.RadioButtonMultiLine2.Size = New System.Drawing.Size(195, 17)
        Me.RadioButtonMultiLine2.TabIndex = 1
        Me.RadioButtonMultiLine2.TabStop = True
        Me.RadioButtonMultiLine2.Text = "Overlap Search With Auto Pause"
        Me.RadioButtonMultiLine2.UseVisualStyleBackColor = True
        '
        'RadioButtonMultiLine3
        '
        Me.RadioButtonMultiLine3.AutoSize = True
        Me.RadioButtonMultiLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonMultiLine3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonMultiLine3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonMultiLine3.Name = "RadioButtonMultiLine3"
        Me.RadioButtonMultiLine3.Size = New System.Drawing.Size(213, 17)
        Me.RadioButtonMultiLine3.TabIndex = 2
        Me.RadioButtonMultiLine3.TabStop = True
        Me.RadioButtonMultiLine3.Text = "Overlap Search With Auto Continue"
        Me.RadioButtonMultiLine3.UseVisualStyleBackColor = True
        '
        'GroupBoxCyclicFollow
        '
        Me.GroupBoxCyclicFollow.Controls.Add(Me.RadioButtonCyclicFollow4)
        Me.GroupBoxCyclicFollow.Controls.Add(Me.RadioButtonCyclicFollow3)
        Me.GroupBoxCyclicFollow.Controls.Add(Me.RadioButtonCyclicFollow2)
        Me.GroupBoxCyclicFollow.Controls.Add(Me.RadioButtonCyclicFollow1)
        Me.GroupBoxCyclicFollow.Controls.Add(Me.ButtonCyclicFollowHelp)
        Me.GroupBoxCyclicFollow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCyclicFollow.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxCyclicFollow.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxCyclicFollow.Name = "GroupBoxCyclicFollow"
        Me.GroupBoxCyclicFollow.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxCyclicFollow.TabIndex = 12
        Me.GroupBoxCyclicFollow.TabStop = False
        Me.GroupBoxCyclicFollow.Text = "Cyclic Line Follow Mode"
        Me.GroupBoxCyclicFollow.Visible = False
        '
        'ButtonCyclicFollowHelp
        '
        Me.ButtonCyclicFollowHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonCyclicFollowHelp.FlatAppearance.BorderSize = 0
        Me.ButtonCyclicFollowHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCyclicFollowHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCyclicFollowHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCyclicFollowHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonCyclicFollowHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonCyclicFollowHelp.Name = "ButtonCyclicFollowHelp"
        Me.ButtonCyclicFollowHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonCyclicFollowHelp.TabIndex = 4
        Me.ButtonCyclicFollowHelp.TabStop = False
        Me.ButtonCyclicFollowHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonCyclicFollow1
        '
        Me.RadioButtonCyclicFollow1.AutoSize = True
        Me.RadioButtonCyclicFollow1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCyclicFollow1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonCyclicFollow1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonCyclicFollow1.Name = "RadioButtonCyclicFollow1"
        Me.RadioButtonCyclicFollow1.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonCyclicFollow1.TabIndex = 0
        Me.RadioButtonCyclicFollow1.TabStop = True
        Me.RadioButtonCyclicFollow1.Text = "Upper >>> Left to Right >>> then Reverse"
        Me.RadioButtonCyclicFollow1.UseVisualStyleBackColor = True
        '
        'RadioButtonCyclicFollow2
        '
        Me.RadioButtonCyclicFollow2.AutoSize = True
        Me.RadioButtonCyclicFollow2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCyclicFollow2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonCyclicFollow2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonCyclicFollow2.Name = "RadioButtonCyclicFollow2"
        Me.RadioButtonCyclicFollow2.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonCyclicFollow2.TabIndex = 1
        Me.RadioButtonCyclicFollow2.TabStop = True
        Me.RadioButtonCyclicFollow2.Text = "Upper <<< Right to Left <<< then Reverse"
        Me.RadioButtonCyclicFollow2.UseVisualStyleBackColor = True
        '
        'RadioButtonCyclicFollow3
        '
        Me.RadioButtonCyclicFollow3.AutoSize = True
        Me.RadioButtonCyclicFollow3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCyclicFollow3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonCyclicFollow3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonCyclicFollow3.Name = "RadioButtonCyclicFollow3"
        Me.RadioButtonCyclicFollow3.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonCyclicFollow3.TabIndex = 2
        Me.RadioButtonCyclicFollow3.TabStop = True
        Me.RadioButtonCyclicFollow3.Text = "Lower >>> Left to Right >>> then Reverse"
        Me.RadioButtonCyclicFollow3.UseVisualStyleBackColor = True
        '
        'RadioButtonCyclicFollow4
        '
        Me.RadioButtonCyclicFollow4.AutoSize = True
        Me.RadioButtonCyclicFollow4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCyclicFollow4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonCyclicFollow4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonCyclicFollow4.Name = "RadioButtonCyclicFollow4"
        Me.RadioButtonCyclicFollow4.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonCyclicFollow4.TabIndex = 3
        Me.RadioButtonCyclicFollow4.TabStop = True
        Me.RadioButtonCyclicFollow4.Text = "Lower <<< Right to Left <<< then Reverse"
        Me.RadioButtonCyclicFollow4.UseVisualStyleBackColor = True
        '
        'GroupBoxCyclicReversal
        '
        Me.GroupBoxCyclicReversal.Controls.Add(Me.RadioButtonCyclicReversal2)
        Me.GroupBoxCyclicReversal.Controls.Add(Me.RadioButtonCyclicReversal1)
        Me.GroupBoxCyclicReversal.Controls.Add(Me.ButtonCyclicReversalHelp)
        Me.GroupBoxCyclicReversal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCyclicReversal.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxCyclicReversal.Location = New System.Drawing.Point(296, 102)
        Me.GroupBoxCyclicReversal.Name = "GroupBoxCyclicReversal"
        Me.GroupBoxCyclicReversal.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxCyclicReversal.TabIndex = 13
        Me.GroupBoxCyclicReversal.TabStop = False
        Me.GroupBoxCyclicReversal.Text = "Cyclic Reversal Method"
        Me.GroupBoxCyclicReversal.Visible = False
        '
        'ButtonCyclicReversalHelp
        '
        Me.ButtonCyclicReversalHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonCyclicReversalHelp.FlatAppearance.BorderSize = 0
        Me.ButtonCyclicReversalHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCyclicReversalHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCyclicReversalHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCyclicReversalHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonCyclicReversalHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonCyclicReversalHelp.Name = "ButtonCyclicReversalHelp"
        Me.ButtonCyclicReversalHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonCyclicReversalHelp.TabIndex = 2
        Me.ButtonCyclicReversalHelp.TabStop = False
        Me.ButtonCyclicReversalHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonCyclicReversal1
        '
        Me.RadioButtonCyclicReversal1.AutoSize = True
        Me.RadioButtonCyclicReversal1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCyclicReversal1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonCyclicReversal1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonCyclicReversal1.Name = "RadioButtonCyclicReversal1"
        Me.RadioButtonCyclicReversal1.Size = New System.Drawing.Size(219, 17)
        Me.RadioButtonCyclicReversal1.TabIndex = 0
        Me.RadioButtonCyclicReversal1.TabStop = True
        Me.RadioButtonCyclicReversal1.Text = "Auto Reversal at Turn Around Point"
        Me.RadioButtonCyclicReversal1.UseVisualStyleBackColor = True
        '
        'RadioButtonCyclicReversal2
        '
        Me.RadioButtonCyclicReversal2.AutoSize = True
        Me.RadioButtonCyclicReversal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCyclicReversal2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonCyclicReversal2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonCyclicReversal2.Name = "RadioButtonCyclicReversal2"
        Me.RadioButtonCyclicReversal2.Size = New System.Drawing.Size(171, 17)
        Me.RadioButtonCyclicReversal2.TabIndex = 1
        Me.RadioButtonCyclicReversal2.TabStop = True
        Me.RadioButtonCyclicReversal2.Text = "Pause at Turn Around Point"
        Me.RadioButtonCyclicReversal2.UseVisualStyleBackColor = True
        '
        'GroupBoxBarType
        '
        Me.GroupBoxBarType.Controls.Add(Me.RadioButtonBarType3)
        Me.GroupBoxBarType.Controls.Add(Me.RadioButtonBarType2)
        Me.GroupBoxBarType.Controls.Add(Me.RadioButtonBarType1)
        Me.GroupBoxBarType.Controls.Add(Me.ButtonBarTypeHelp)
        Me.GroupBoxBarType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBarType.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxBarType.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxBarType.Name = "GroupBoxBarType"
        Me.GroupBoxBarType.Size = New System.Drawing.Size(280, 71)
        Me.GroupBoxBarType.TabIndex = 14
        Me.GroupBoxBarType.TabStop = False
        Me.GroupBoxBarType.Text = "Bar Graph Type"
        Me.GroupBoxBarType.Visible = False
        '
        'ButtonBarTypeHelp
        '
        Me.ButtonBarTypeHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBarTypeHelp.FlatAppearance.BorderSize = 0
        Me.ButtonBarTypeHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonBarTypeHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonBarTypeHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBarTypeHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonBarTypeHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonBarTypeHelp.Name = "ButtonBarTypeHelp"
        Me.ButtonBarTypeHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonBarTypeHelp.TabIndex = 3
        Me.ButtonBarTypeHelp.TabStop = False
        Me.ButtonBarTypeHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonBarType1
        '
        Me.RadioButtonBarType1.AutoSize = True
        Me.RadioButtonBarType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBarType1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBarType1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonBarType1.Name = "RadioButtonBarType1"
        Me.RadioButtonBarType1.Size = New System.Drawing.Size(81, 17)
        Me.RadioButtonBarType1.TabIndex = 0
        Me.RadioButtonBarType1.TabStop = True
        Me.RadioButtonBarType1.Text = "Upward Bars"
        Me.RadioButtonBarType1.UseVisualStyleBackColor = True
        '
        'RadioButtonBarType2
        '
        Me.RadioButtonBarType2.AutoSize = True
        Me.RadioButtonBarType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBarType2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBarType2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonBarType2.Name = "RadioButtonBarType2"
        Me.RadioButtonBarType2.Size = New System.Drawing.Size(93, 17)
        Me.RadioButtonBarType2.TabIndex = 1
        Me.RadioButtonBarType2.TabStop = True
        Me.RadioButtonBarType2.Text = "Downward Bars"
        Me.RadioButtonBarType2.UseVisualStyleBackColor = True
        '
        'RadioButtonBarType3
        '
        Me.RadioButtonBarType3.AutoSize = True
        Me.RadioButtonBarType3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonBarType3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonBarType3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonBarType3.Name = "RadioButtonBarType3"
        Me.RadioButtonBarType3.Size = New System.Drawing.Size(111, 17)
        Me.RadioButtonBarType3.TabIndex = 2
        Me.RadioButtonBarType3.TabStop = True
        Me.RadioButtonBarType3.Text = "Up and Down Bars"
        Me.RadioButtonBarType3.UseVisualStyleBackColor = True
        '
        'GroupBoxDashedMethod
        '
        Me.GroupBoxDashedMethod.Controls.Add(Me.TextBoxDashedMethod)
        Me.GroupBoxDashedMethod.Controls.Add(Me.LabelDashedMethod)
        Me.GroupBoxDashedMethod.Controls.Add(Me.RadioButtonDashedMethod2)
        Me.GroupBoxDashedMethod.Controls.Add(Me.RadioButtonDashedMethod1)
        Me.GroupBoxDashedMethod.Controls.Add(Me.ButtonDashedMethodHelp)
        Me.GroupBoxDashedMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDashedMethod.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxDashedMethod.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxDashedMethod.Name = "GroupBoxDashedMethod"
        Me.GroupBoxDashedMethod.Size = New System.Drawing.Size(280, 71)
        Me.GroupBoxDashedMethod.TabIndex = 15
        Me.GroupBoxDashedMethod.TabStop = False
        Me.GroupBoxDashedMethod.Text = "Dashed/Dotted Line Follow Method"
        Me.GroupBoxDashedMethod.Visible = False
        '
        'ButtonDashedMethodHelp
        '
        Me.ButtonDashedMethodHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDashedMethodHelp.FlatAppearance.BorderSize = 0
        Me.ButtonDashedMethodHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonDashedMethodHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonDashedMethodHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDashedMethodHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonDashedMethodHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonDashedMethodHelp.Name = "ButtonDashedMethodHelp"
        Me.ButtonDashedMethodHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonDashedMethodHelp.TabIndex = 4
        Me.ButtonDashedMethodHelp.TabStop = False
        Me.ButtonDashedMethodHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonDashedMethod1
        '
        Me.RadioButtonDashedMethod1.AutoSize = True
        Me.RadioButtonDashedMethod1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDashedMethod1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonDashedMethod1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonDashedMethod1.Name = "RadioButtonDashedMethod1"
        Me.RadioButtonDashedMethod1.Size = New System.Drawing.Size(279, 17)
        Me.RadioButtonDashedMethod1.TabIndex = 0
        Me.RadioButtonDashedMethod1.TabStop = True
        Me.RadioButtonDashedMethod1.Text = "Semi-Automatic - Interactive Vertical Limits"
        Me.RadioButtonDashedMethod1.UseVisualStyleBackColor = True
        '
        'RadioButtonDashedMethod2
        '
        Me.RadioButtonDashedMethod2.AutoSize = True
        Me.RadioButtonDashedMethod2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDashedMethod2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonDashedMethod2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonDashedMethod2.Name = "RadioButtonDashedMethod2"
        Me.RadioButtonDashedMethod2.Size = New System.Drawing.Size(273, 17)
        Me.RadioButtonDashedMethod2.TabIndex = 1
        Me.RadioButtonDashedMethod2.TabStop = True
        Me.RadioButtonDashedMethod2.Text = "Automatic - Auto Estimating Vertical Limits"
        Me.RadioButtonDashedMethod2.UseVisualStyleBackColor = True
        '
        'LabelDashedMethod
        '
        Me.LabelDashedMethod.AutoSize = True
        Me.LabelDashedMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDashedMethod.ForeColor = System.Drawing.Color.Navy
        Me.LabelDashedMethod.Location = New System.Drawing.Point(60, 52)
        Me.LabelDashedMethod.Name = "LabelDashedMethod"
        Me.LabelDashedMethod.Size = New System.Drawing.Size(160, 13)
        Me.LabelDashedMethod.TabIndex = 2
        Me.LabelDashedMethod.Text = "Vertical Search Window (Pixels):"
        '
        'TextBoxDashedMethod
        '
        Me.TextBoxDashedMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDashedMethod.Location = New System.Drawing.Point(238, 48)
        Me.TextBoxDashedMethod.Name = "TextBoxDashedMethod"
        Me.TextBoxDashedMethod.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxDashedMethod.TabIndex = 3
        Me.TextBoxDashedMethod.Text = "25"
        '
        'GroupBoxContourFollow
        '
        Me.GroupBoxContourFollow.Controls.Add(Me.RadioButtonContourFollow4)
        Me.GroupBoxContourFollow.Controls.Add(Me.RadioButtonContourFollow3)
        Me.GroupBoxContourFollow.Controls.Add(Me.RadioButtonContourFollow2)
        Me.GroupBoxContourFollow.Controls.Add(Me.RadioButtonContourFollow1)
        Me.GroupBoxContourFollow.Controls.Add(Me.ButtonContourFollowHelp)
        Me.GroupBoxContourFollow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxContourFollow.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxContourFollow.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxContourFollow.Name = "GroupBoxContourFollow"
        Me.GroupBoxContourFollow.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxContourFollow.TabIndex = 16
        Me.GroupBoxContourFollow.TabStop = False
        Me.GroupBoxContourFollow.Text = "Contour Line Follow Start"
        Me.GroupBoxContourFollow.Visible = False
        '
        'ButtonContourFollowHelp
        '
        Me.ButtonContourFollowHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonContourFollowHelp.FlatAppearance.BorderSize = 0
        Me.ButtonContourFollowHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonContourFollowHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonContourFollowHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonContourFollowHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonContourFollowHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonContourFollowHelp.Name = "ButtonContourFollowHelp"
        Me.ButtonContourFollowHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonContourFollowHelp.TabIndex = 4
        Me.ButtonContourFollowHelp.TabStop = False
        Me.ButtonContourFollowHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonContourFollow1
        '
        Me.RadioButtonContourFollow1.AutoSize = True
        Me.RadioButtonContourFollow1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContourFollow1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonContourFollow1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonContourFollow1.Name = "RadioButtonContourFollow1"
        Me.RadioButtonContourFollow1.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonContourFollow1.TabIndex = 0
        Me.RadioButtonContourFollow1.TabStop = True
        Me.RadioButtonContourFollow1.Text = "Upper >>> Left to Right >>> then Reverse"
        Me.RadioButtonContourFollow1.UseVisualStyleBackColor = True
        '
        'RadioButtonContourFollow2
        '
        Me.RadioButtonContourFollow2.AutoSize = True
        Me.RadioButtonContourFollow2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContourFollow2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonContourFollow2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonContourFollow2.Name = "RadioButtonContourFollow2"
        Me.RadioButtonContourFollow2.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonContourFollow2.TabIndex = 1
        Me.RadioButtonContourFollow2.TabStop = True
        Me.RadioButtonContourFollow2.Text = "Upper <<< Right to Left <<< then Reverse"
        Me.RadioButtonContourFollow2.UseVisualStyleBackColor = True
        '
        'RadioButtonContourFollow3
        '
        Me.RadioButtonContourFollow3.AutoSize = True
        Me.RadioButtonContourFollow3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContourFollow3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonContourFollow3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonContourFollow3.Name = "RadioButtonContourFollow3"
        Me.RadioButtonContourFollow3.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonContourFollow3.TabIndex = 2
        Me.RadioButtonContourFollow3.TabStop = True
        Me.RadioButtonContourFollow3.Text = "Lower >>> Left to Right >>> then Reverse"
        Me.RadioButtonContourFollow3.UseVisualStyleBackColor = True
        '
        'RadioButtonContourFollow4
        '
        Me.RadioButtonContourFollow4.AutoSize = True
        Me.RadioButtonContourFollow4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContourFollow4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonContourFollow4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonContourFollow4.Name = "RadioButtonContourFollow4"
        Me.RadioButtonContourFollow4.Size = New System.Drawing.Size(255, 17)
        Me.RadioButtonContourFollow4.TabIndex = 3
        Me.RadioButtonContourFollow4.TabStop = True
        Me.RadioButtonContourFollow4.Text = "Lower <<< Right to Left <<< then Reverse"
        Me.RadioButtonContourFollow4.UseVisualStyleBackColor = True
        '
        'GroupBoxContourMethod
        '
        Me.GroupBoxContourMethod.Controls.Add(Me.TextBoxContourMethod)
        Me.GroupBoxContourMethod.Controls.Add(Me.LabelContourMethod)
        Me.GroupBoxContourMethod.Controls.Add(Me.RadioButtonContourMethod2)
        Me.GroupBoxContourMethod.Controls.Add(Me.RadioButtonContourMethod1)
        Me.GroupBoxContourMethod.Controls.Add(Me.ButtonContourMethodHelp)
        Me.GroupBoxContourMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxContourMethod.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxContourMethod.Location = New System.Drawing.Point(296, 102)
        Me.GroupBoxContourMethod.Name = "GroupBoxContourMethod"
        Me.GroupBoxContourMethod.Size = New System.Drawing.Size(280, 71)
        Me.GroupBoxContourMethod.TabIndex = 17
        Me.GroupBoxContourMethod.TabStop = False
        Me.GroupBoxContourMethod.Text = "Contour Line Follow Method"
        Me.GroupBoxContourMethod.Visible = False
        '
        'ButtonContourMethodHelp
        '
        Me.ButtonContourMethodHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonContourMethodHelp.FlatAppearance.BorderSize = 0
        Me.ButtonContourMethodHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonContourMethodHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonContourMethodHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonContourMethodHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonContourMethodHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonContourMethodHelp.Name = "ButtonContourMethodHelp"
        Me.ButtonContourMethodHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonContourMethodHelp.TabIndex = 4
        Me.ButtonContourMethodHelp.TabStop = False
        Me.ButtonContourMethodHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonContourMethod1
        '
        Me.RadioButtonContourMethod1.AutoSize = True
        Me.RadioButtonContourMethod1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContourMethod1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonContourMethod1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonContourMethod1.Name = "RadioButtonContourMethod1"
        Me.RadioButtonContourMethod1.Size = New System.Drawing.Size(279, 17)
        Me.RadioButtonContourMethod1.TabIndex = 0
        Me.RadioButtonContourMethod1.TabStop = True
        Me.RadioButtonContourMethod1.Text = "Semi-Automatic - Interactive Vertical Limits"
        Me.RadioButtonContourMethod1.UseVisualStyleBackColor = True
        '
        'RadioButtonContourMethod2
        '
        Me.RadioButtonContourMethod2.AutoSize = True
        Me.RadioButtonContourMethod2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonContourMethod2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonContourMethod2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonContourMethod2.Name = "RadioButtonContourMethod2"
        Me.RadioButtonContourMethod2.Size = New System.Drawing.Size(243, 17)
        Me.RadioButtonContourMethod2.TabIndex = 1
        Me.RadioButtonContourMethod2.TabStop = True
        Me.RadioButtonContourMethod2.Text = "Auto Estimating Limits with Auto Pause"
        Me.RadioButtonContourMethod2.UseVisualStyleBackColor = True
        '
        'LabelContourMethod
        '
        Me.LabelContourMethod.AutoSize = True
        Me.LabelContourMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelContourMethod.ForeColor = System.Drawing.Color.Navy
        Me.LabelContourMethod.Location = New System.Drawing.Point(60, 52)
        Me.LabelContourMethod.Name = "LabelContourMethod"
        Me.LabelContourMethod.Size = New System.Drawing.Size(160, 13)
        Me.LabelContourMethod.TabIndex = 2
        Me.LabelContourMethod.Text = "Vertical Search Window (Pixels):"
        '
        'TextBoxContourMethod
        '
        Me.TextBoxContourMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxContourMethod.Location = New System.Drawing.Point(238, 48)
        Me.TextBoxContourMethod.Name = "TextBoxContourMethod"
        Me.TextBoxContourMethod.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxContourMethod.TabIndex = 3
        Me.TextBoxContourMethod.Text = "25"
        '
        'GroupBoxRasterDirection
        '
        Me.GroupBoxRasterDirection.Controls.Add(Me.RadioButtonRasterDirection4)
        Me.GroupBoxRasterDirection.Controls.Add(Me.RadioButtonRasterDirection3)
        Me.GroupBoxRasterDirection.Controls.Add(Me.RadioButtonRasterDirection2)
        Me.GroupBoxRasterDirection.Controls.Add(Me.RadioButtonRasterDirection1)
        Me.GroupBoxRasterDirection.Controls.Add(Me.ButtonRasterDirectionHelp)
        Me.GroupBoxRasterDirection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxRasterDirection.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxRasterDirection.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxRasterDirection.Name = "GroupBoxRasterDirection"
        Me.GroupBoxRasterDirection.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxRasterDirection.TabIndex = 18
        Me.GroupBoxRasterDirection.TabStop = False
        Me.GroupBoxRasterDirection.Text = "Raster Scan Direction"
        Me.GroupBoxRasterDirection.Visible = False
        '
        'ButtonRasterDirectionHelp
        '
        Me.ButtonRasterDirectionHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonRasterDirectionHelp.FlatAppearance.BorderSize = 0
        Me.ButtonRasterDirectionHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonRasterDirectionHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonRasterDirectionHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRasterDirectionHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonRasterDirectionHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonRasterDirectionHelp.Name = "ButtonRasterDirectionHelp"
        Me.ButtonRasterDirectionHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonRasterDirectionHelp.TabIndex = 4
        Me.ButtonRasterDirectionHelp.TabStop = False
        Me.ButtonRasterDirectionHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonRasterDirection1
        '
        Me.RadioButtonRasterDirection1.AutoSize = True
        Me.RadioButtonRasterDirection1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonRasterDirection1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonRasterDirection1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonRasterDirection1.Name = "RadioButtonRasterDirection1"
        Me.RadioButtonRasterDirection1.Size = New System.Drawing.Size(249, 17)
        Me.RadioButtonRasterDirection1.TabIndex = 0
        Me.RadioButtonRasterDirection1.TabStop = True
        Me.RadioButtonRasterDirection1.Text = "Lower Left Corner to Upper Right Corner"
        Me.RadioButtonRasterDirection1.UseVisualStyleBackColor = True
        '
        'RadioButtonRasterDirection2
        '
        Me.RadioButtonRasterDirection2.AutoSize = True
        Me.RadioButtonRasterDirection2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonRasterDirection2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonRasterDirection2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonRasterDirection2.Name = "RadioButtonRasterDirection2"
        Me.RadioButtonRasterDirection2.Size = New System.Drawing.Size(249, 17)
        Me.RadioButtonRasterDirection2.TabIndex = 1
        Me.RadioButtonRasterDirection2.TabStop = True
        Me.RadioButtonRasterDirection2.Text = "Upper Left Corner to Lower Right Corner"
        Me.RadioButtonRasterDirection2.UseVisualStyleBackColor = True
        '
        'RadioButtonRasterDirection3
        '
        Me.RadioButtonRasterDirection3.AutoSize = True
        Me.RadioButtonRasterDirection3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonRasterDirection3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonRasterDirection3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonRasterDirection3.Name = "RadioButtonRasterDirection3"
        Me.RadioButtonRasterDirection3.Size = New System.Drawing.Size(249, 17)
        Me.RadioButtonRasterDirection3.TabIndex = 2
        Me.RadioButtonRasterDirection3.TabStop = True
        Me.RadioButtonRasterDirection3.Text = "Lower Right Corner to Upper Left Corner"
        Me.RadioButtonRasterDirection3.UseVisualStyleBackColor = True
        '
        'RadioButtonRasterDirection4
        '
        Me.RadioButtonRasterDirection4.AutoSize = True
        Me.RadioButtonRasterDirection4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonRasterDirection4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonRasterDirection4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonRasterDirection4.Name = "RadioButtonRasterDirection4"
        Me.RadioButtonRasterDirection4.Size = New System.Drawing.Size(249, 17)
        Me.RadioButtonRasterDirection4.TabIndex = 3
        Me.RadioButtonRasterDirection4.TabStop = True
        Me.RadioButtonRasterDirection4.Text = "Upper Right Corner to Lower Left Corner"
        Me.RadioButtonRasterDirection4.UseVisualStyleBackColor = True
        '
        'GroupBoxManualMethod
        '
        Me.GroupBoxManualMethod.Controls.Add(Me.TextBoxManualMethod)
        Me.GroupBoxManualMethod.Controls.Add(Me.LabelManualMethod)
        Me.GroupBoxManualMethod.Controls.Add(Me.RadioButtonManualMethod3)
        Me.GroupBoxManualMethod.Controls.Add(Me.RadioButtonManualMethod2)
        Me.GroupBoxManualMethod.Controls.Add(Me.RadioButtonManualMethod1)
        Me.GroupBoxManualMethod.Controls.Add(Me.ButtonManualMethodHelp)
        Me.GroupBoxManualMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxManualMethod.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxManualMethod.Location = New System.Drawing.Point(296, 8)
        Me.GroupBoxManualMethod.Name = "GroupBoxManualMethod"
        Me.GroupBoxManualMethod.Size = New System.Drawing.Size(280, 88)
        Me.GroupBoxManualMethod.TabIndex = 19
        Me.GroupBoxManualMethod.TabStop = False
        Me.GroupBoxManualMethod.Text = "Manual Point Assignment Method"
        Me.GroupBoxManualMethod.Visible = False
        '
        'ButtonManualMethodHelp
        '
        Me.ButtonManualMethodHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonManualMethodHelp.FlatAppearance.BorderSize = 0
        Me.ButtonManualMethodHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonManualMethodHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonManualMethodHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonManualMethodHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonManualMethodHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonManualMethodHelp.Name = "ButtonManualMethodHelp"
        Me.ButtonManualMethodHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonManualMethodHelp.TabIndex = 5
        Me.ButtonManualMethodHelp.TabStop = False
        Me.ButtonManualMethodHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonManualMethod1
        '
        Me.RadioButtonManualMethod1.AutoSize = True
        Me.RadioButtonManualMethod1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonManualMethod1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonManualMethod1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonManualMethod1.Name = "RadioButtonManualMethod1"
        Me.RadioButtonManualMethod1.Size = New System.Drawing.Size(249, 17)
        Me.RadioButtonManualMethod1.TabIndex = 0
        Me.RadioButtonManualMethod1.TabStop = True
        Me.RadioButtonManualMethod1.Text = "Crosshair Position (Single Point Click)"
        Me.RadioButtonManualMethod1.UseVisualStyleBackColor = True
        '
        'RadioButtonManualMethod2
        '
        Me.RadioButtonManualMethod2.AutoSize = True
        Me.RadioButtonManualMethod2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonManualMethod2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonManualMethod2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonManualMethod2.Name = "RadioButtonManualMethod2"
        Me.RadioButtonManualMethod2.Size = New System.Drawing.Size(237, 17)
        Me.RadioButtonManualMethod2.TabIndex = 1
        Me.RadioButtonManualMethod2.TabStop = True
        Me.RadioButtonManualMethod2.Text = "Crosshair Position (Multi-Point Drag)"
        Me.RadioButtonManualMethod2.UseVisualStyleBackColor = True
        '
        'RadioButtonManualMethod3
        '
        Me.RadioButtonManualMethod3.AutoSize = True
        Me.RadioButtonManualMethod3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonManualMethod3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonManualMethod3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonManualMethod3.Name = "RadioButtonManualMethod3"
        Me.RadioButtonManualMethod3.Size = New System.Drawing.Size(171, 17)
        Me.RadioButtonManualMethod3.TabIndex = 2
        Me.RadioButtonManualMethod3.TabStop = True
        Me.RadioButtonManualMethod3.Text = "Center of Gravity (Symbol)"
        Me.RadioButtonManualMethod3.UseVisualStyleBackColor = True
        '
        'LabelManualMethod
        '
        Me.LabelManualMethod.AutoSize = True
        Me.LabelManualMethod.Enabled = False
        Me.LabelManualMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelManualMethod.ForeColor = System.Drawing.Color.Navy
        Me.LabelManualMethod.Location = New System.Drawing.Point(60, 69)
        Me.LabelManualMethod.Name = "LabelManualMethod"
        Me.LabelManualMethod.Size = New System.Drawing.Size(150, 13)
        Me.LabelManualMethod.TabIndex = 3
        Me.LabelManualMethod.Text = "Symbol Search Window (Pixels):"
        '
        'TextBoxManualMethod
        '
        Me.TextBoxManualMethod.Enabled = False
        Me.TextBoxManualMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxManualMethod.Location = New System.Drawing.Point(238, 65)
        Me.TextBoxManualMethod.Name = "TextBoxManualMethod"
        Me.TextBoxManualMethod.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxManualMethod.TabIndex = 4
        Me.TextBoxManualMethod.Text = "25"
        '
        'GroupBoxManualAutoX
        '
        Me.GroupBoxManualAutoX.Controls.Add(Me.RadioButtonManualAutoX2)
        Me.GroupBoxManualAutoX.Controls.Add(Me.RadioButtonManualAutoX1)
        Me.GroupBoxManualAutoX.Controls.Add(Me.ButtonManualAutoXHelp)
        Me.GroupBoxManualAutoX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxManualAutoX.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxManualAutoX.Location = New System.Drawing.Point(296, 102)
        Me.GroupBoxManualAutoX.Name = "GroupBoxManualAutoX"
        Me.GroupBoxManualAutoX.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxManualAutoX.TabIndex = 20
        Me.GroupBoxManualAutoX.TabStop = False
        Me.GroupBoxManualAutoX.Text = "Automatic X Increments"
        Me.GroupBoxManualAutoX.Visible = False
        '
        'ButtonManualAutoXHelp
        '
        Me.ButtonManualAutoXHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonManualAutoXHelp.FlatAppearance.BorderSize = 0
        Me.ButtonManualAutoXHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonManualAutoXHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonManualAutoXHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonManualAutoXHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonManualAutoXHelp.Location = New System.Drawing.Point(263, 0)
        Me.ButtonManualAutoXHelp.Name = "ButtonManualAutoXHelp"
        Me.ButtonManualAutoXHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonManualAutoXHelp.TabIndex = 2
        Me.ButtonManualAutoXHelp.TabStop = False
        Me.ButtonManualAutoXHelp.UseVisualStyleBackColor = False
        '
        'RadioButtonManualAutoX1
        '
        Me.RadioButtonManualAutoX1.AutoSize = True
        Me.RadioButtonManualAutoX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonManualAutoX1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonManualAutoX1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonManualAutoX1.Name = "RadioButtonManualAutoX1"
        Me.RadioButtonManualAutoX1.Size = New System.Drawing.Size(30, 17)
        Me.RadioButtonManualAutoX1.TabIndex = 0
        Me.RadioButtonManualAutoX1.TabStop = True
        Me.RadioButtonManualAutoX1.Text = "On"
        Me.RadioButtonManualAutoX1.UseVisualStyleBackColor = True
        '
        'RadioButtonManualAutoX2
        '
        Me.RadioButtonManualAutoX2.AutoSize = True
        Me.RadioButtonManualAutoX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonManualAutoX2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonManualAutoX2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonManualAutoX2.Name = "RadioButtonManualAutoX2"
        Me.RadioButtonManualAutoX2.Size = New System.Drawing.Size(33, 17)
        Me.RadioButtonManualAutoX2.TabIndex = 1
        Me.RadioButtonManualAutoX2.TabStop = True
        Me.RadioButtonManualAutoX2.Text = "Off"
        Me.RadioButtonManualAutoX2.UseVisualStyleBackColor = True
        '
        'GroupBoxAngleUnits
        '
        Me.GroupBoxAngleUnits.Controls.Add(Me.RadioButtonAngleUnits2)
        Me.GroupBoxAngleUnits.Controls.Add(Me.RadioButtonAngleUnits1)
        Me.GroupBoxAngleUnits.Controls.Add(Me.ButtonAngleUnits)
        Me.GroupBoxAngleUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAngleUnits.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxAngleUnits.Location = New System.Drawing.Point(296, 102)
        Me.GroupBoxAngleUnits.Name = "GroupBoxAngleUnits"
        Me.GroupBoxAngleUnits.Size = New System.Drawing.Size(280, 54)
        Me.GroupBoxAngleUnits.TabIndex = 21
        Me.GroupBoxAngleUnits.TabStop = False
        Me.GroupBoxAngleUnits.Text = "Angle Units"
        Me.GroupBoxAngleUnits.Visible = False
        '
        'ButtonAngleUnits
        '
        Me.ButtonAngleUnits.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAngleUnits.FlatAppearance.BorderSize = 0
        Me.ButtonAngleUnits.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonAngleUnits.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonAngleUnits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAngleUnits.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonAngleUnits.Location = New System.Drawing.Point(263, 0)
        Me.ButtonAngleUnits.Name = "ButtonAngleUnits"
        Me.ButtonAngleUnits.Size = New System.Drawing.Size(17, 17)
        Me.ButtonAngleUnits.TabIndex = 2
        Me.ButtonAngleUnits.TabStop = False
        Me.ButtonAngleUnits.UseVisualStyleBackColor = False
        '
        'RadioButtonAngleUnits1
        '
        Me.RadioButtonAngleUnits1.AutoSize = True
        Me.RadioButtonAngleUnits1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonAngleUnits1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonAngleUnits1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonAngleUnits1.Name = "RadioButtonAngleUnits1"
        Me.RadioButtonAngleUnits1.Size = New System.Drawing.Size(105, 17)
        Me.RadioButtonAngleUnits1.TabIndex = 0
        Me.RadioButtonAngleUnits1.TabStop = True
        Me.RadioButtonAngleUnits1.Text = "Degrees (0-360)"
        Me.RadioButtonAngleUnits1.UseVisualStyleBackColor = True
        '
        'RadioButtonAngleUnits2
        '
        Me.RadioButtonAngleUnits2.AutoSize = True
        Me.RadioButtonAngleUnits2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonAngleUnits2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonAngleUnits2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonAngleUnits2.Name = "RadioButtonAngleUnits2"
        Me.RadioButtonAngleUnits2.Size = New System.Drawing.Size(105, 17)
        Me.RadioButtonAngleUnits2.TabIndex = 1
        Me.RadioButtonAngleUnits2.TabStop = True
        Me.RadioButtonAngleUnits2.Text = "Radians (0-2pi)"
        Me.RadioButtonAngleUnits2.UseVisualStyleBackColor = True
        '
        'TimerHighlightXY
        '
        Me.TimerHighlightXY.Interval = 500
        '
        'formXYSetup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.PanelXYSetupOptions)
        Me.Controls.Add(Me.PanelDemoPasscode)
        Me.Controls.Add(Me.PanelXYDemoSetup)
        Me.Controls.Add(Me.PanelXYSetupMode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formXYSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelXYSetupMode.ResumeLayout(False)
        Me.PanelXYDemoSetup.ResumeLayout(False)
        Me.PanelDemoPasscode.ResumeLayout(False)
        Me.PanelDemoPasscode.PerformLayout()
        Me.PanelXYSetupOptions.ResumeLayout(False)
        CType(Me.PictureBoxXYSetupModeHighlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYSetupModeUnderline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYSetupMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYDemoSetupHighlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYDemoSetupUnderline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYDemoSetup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDemoPasscode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxXYMainImageView.ResumeLayout(False)
        Me.GroupBoxXYMainImageView.PerformLayout()
        Me.GroupBoxXYColorType.ResumeLayout(False)
        Me.GroupBoxXYColorType.PerformLayout()
        Me.GroupBoxScale.ResumeLayout(False)
        Me.GroupBoxScale.PerformLayout()
        Me.GroupBoxGridLine.ResumeLayout(False)
        Me.GroupBoxGridLine.PerformLayout()
        Me.GroupBoxLineSide.ResumeLayout(False)
        Me.GroupBoxLineSide.PerformLayout()
        Me.GroupBoxLineDirection.ResumeLayout(False)
        Me.GroupBoxLineDirection.PerformLayout()
        Me.GroupBoxLineAlgorithm.ResumeLayout(False)
        Me.GroupBoxLineAlgorithm.PerformLayout()
        Me.GroupBoxXYSpeed.ResumeLayout(False)
        Me.GroupBoxXYSpeed.PerformLayout()
        Me.GroupBoxMultiLine.ResumeLayout(False)
        Me.GroupBoxMultiLine.PerformLayout()
        Me.GroupBoxCyclicFollow.ResumeLayout(False)
        Me.GroupBoxCyclicFollow.PerformLayout()
        Me.GroupBoxCyclicReversal.ResumeLayout(False)
        Me.GroupBoxCyclicReversal.PerformLayout()
        Me.GroupBoxBarType.ResumeLayout(False)
        Me.GroupBoxBarType.PerformLayout()
        Me.GroupBoxDashedMethod.ResumeLayout(False)
        Me.GroupBoxDashedMethod.PerformLayout()
        Me.GroupBoxContourFollow.ResumeLayout(False)
        Me.GroupBoxContourFollow.PerformLayout()
        Me.GroupBoxContourMethod.ResumeLayout(False)
        Me.GroupBoxContourMethod.PerformLayout()
        Me.GroupBoxRasterDirection.ResumeLayout(False)
        Me.GroupBoxRasterDirection.PerformLayout()
        Me.GroupBoxManualMethod.ResumeLayout(False)
        Me.GroupBoxManualMethod.PerformLayout()
        Me.GroupBoxManualAutoX.ResumeLayout(False)
        Me.GroupBoxManualAutoX.PerformLayout()
        Me.GroupBoxAngleUnits.ResumeLayout(False)
        Me.GroupBoxAngleUnits.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
