Partial Class formXYMessages
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formXYMessages))
        Me.PanelXYSetColors = New System.Windows.Forms.Panel
        Me.LabelXYSetColors2 = New System.Windows.Forms.Label
        Me.ButtonXYSetColorsDefault = New System.Windows.Forms.Button
        Me.ButtonXYSetColorsOK = New System.Windows.Forms.Button
        Me.GroupBoxXYSetColors3 = New System.Windows.Forms.GroupBox
        Me.PictureBoxXYSetColors3a = New System.Windows.Forms.PictureBox
        Me.PictureBoxXYSetColors3 = New System.Windows.Forms.PictureBox
        Me.GroupBoxXYSetColors2 = New System.Windows.Forms.GroupBox
        Me.PictureBoxXYSetColors2a = New System.Windows.Forms.PictureBox
        Me.PictureBoxXYSetColors2 = New System.Windows.Forms.PictureBox
        Me.GroupBoxXYSetColors1 = New System.Windows.Forms.GroupBox
        Me.PictureBoxXYSetColors1a = New System.Windows.Forms.PictureBox
        Me.PictureBoxXYSetColors1 = New System.Windows.Forms.PictureBox
        Me.LabelXYSetColors1 = New System.Windows.Forms.Label
        Me.LinepbXYSetColors4 = New System.Windows.Forms.PictureBox
        Me.LinepbXYSetColors3 = New System.Windows.Forms.PictureBox
        Me.LinepbXYSetColors2 = New System.Windows.Forms.PictureBox
        Me.LinepbXYSetColors1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxXYSetColors = New System.Windows.Forms.PictureBox
        Me.LabelXYSetColors0 = New System.Windows.Forms.Label
        Me.LabelXYSlideIcons0 = New System.Windows.Forms.Label
        Me.PanelXYSlideIcons = New System.Windows.Forms.Panel
        Me.ButtonXYSlideIconsDone = New System.Windows.Forms.Button
        Me.PanelXYTilt = New System.Windows.Forms.Panel
        Me.ButtonXYTiltReturnHelp = New System.Windows.Forms.Button
        Me.ButtonXYTiltIgnoreHelp = New System.Windows.Forms.Button
        Me.ButtonXYTiltCorrectHelp = New System.Windows.Forms.Button
        Me.ButtonXYTiltReturn = New System.Windows.Forms.Button
        Me.ButtonXYTiltIgnore = New System.Windows.Forms.Button
        Me.ButtonXYTiltCorrect = New System.Windows.Forms.Button
        Me.LabelXYTilt1 = New System.Windows.Forms.Label
        Me.LabelXYTilt4 = New System.Windows.Forms.Label
        Me.LabelXYTilt3 = New System.Windows.Forms.Label
        Me.LabelXYTilt2 = New System.Windows.Forms.Label
        Me.PictureBoxXYTilt = New System.Windows.Forms.PictureBox
        Me.LabelXYTilt0 = New System.Windows.Forms.Label
        Me.PanelXYBar = New System.Windows.Forms.Panel
        Me.ButtonXYBarHelp = New System.Windows.Forms.Button
        Me.ButtonXYBarCancel = New System.Windows.Forms.Button
        Me.ButtonXYBarOK = New System.Windows.Forms.Button
        Me.GroupBoxXYBar3 = New System.Windows.Forms.GroupBox
        Me.TextBoxXYBar6 = New System.Windows.Forms.TextBox
        Me.LabelXYBar6 = New System.Windows.Forms.Label
        Me.RadioButtonXYBar6 = New System.Windows.Forms.RadioButton
        Me.RadioButtonXYBar5 = New System.Windows.Forms.RadioButton
        Me.GroupBoxXYBar2 = New System.Windows.Forms.GroupBox
        Me.TextBoxXYBar5 = New System.Windows.Forms.TextBox
        Me.LabelXYBar5 = New System.Windows.Forms.Label
        Me.RadioButtonXYBar4 = New System.Windows.Forms.RadioButton
        Me.RadioButtonXYBar3 = New System.Windows.Forms.RadioButton
        Me.GroupBoxXYBar1 = New System.Windows.Forms.GroupBox
        Me.TextBoxXYBar4 = New System.Windows.Forms.TextBox
        Me.LabelXYBar4 = New System.Windows.Forms.Label
        Me.RadioButtonXYBar2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonXYBar1 = New System.Windows.Forms.RadioButton
        Me.TextBoxXYBar3 = New System.Windows.Forms.TextBox
        Me.TextBoxXYBar2 = New System.Windows.Forms.TextBox
        Me.TextBoxXYBar1 = New System.Windows.Forms.TextBox
        Me.LabelXYBar3 = New System.Windows.Forms.Label
        Me.LabelXYBar2 = New System.Windows.Forms.Label
        Me.LabelXYBar1 = New System.Windows.Forms.Label
        Me.LabelXYBarTitle = New System.Windows.Forms.Label
        Me.LabelXYBar0 = New System.Windows.Forms.Label
        Me.PanelXYAccept = New System.Windows.Forms.Panel
        Me.LabelXYAccept3 = New System.Windows.Forms.Label
        Me.LabelXYAccept2 = New System.Windows.Forms.Label
        Me.LabelXYAccept1 = New System.Windows.Forms.Label
        Me.ButtonXYAccept3 = New System.Windows.Forms.Button
        Me.ButtonXYAccept2 = New System.Windows.Forms.Button
        Me.ButtonXYAccept1 = New System.Windows.Forms.Button
        Me.LabelXYAccept0 = New System.Windows.Forms.Label
        Me.LabelXYBeginEnd0 = New System.Windows.Forms.Label
        Me.PanelXYBeginEnd = New System.Windows.Forms.Panel
        Me.LabelXYBeginEnd3 = New System.Windows.Forms.Label
        Me.PictureBoxXYBeginEnd = New System.Windows.Forms.PictureBox
        Me.ButtonXYBeginEndDisable = New System.Windows.Forms.Button
        Me.ButtonXYBeginEndIgnore = New System.Windows.Forms.Button
        Me.ButtonXYBeginEndReturn = New System.Windows.Forms.Button
        Me.LabelXYBeginEnd1 = New System.Windows.Forms.Label
        Me.LabelXYBeginEnd2 = New System.Windows.Forms.Label
        Me.PanelGraphSetColors = New System.Windows.Forms.Panel
        Me.GroupBoxGraphSetColors6 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors6a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors6 = New System.Windows.Forms.PictureBox
        Me.GroupBoxGraphSetColors8 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors8a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors8 = New System.Windows.Forms.PictureBox
        Me.GroupBoxGraphSetColors5 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors5a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors5 = New System.Windows.Forms.PictureBox
        Me.GroupBoxGraphSetColors4 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors4a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors4 = New System.Windows.Forms.PictureBox
        Me.LabelGraphSetColors3 = New System.Windows.Forms.Label
        Me.PanelGraphSetColorsSample = New System.Windows.Forms.Panel
        Me.PictureBoxGraphSample2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSample1 = New System.Windows.Forms.PictureBox
        Me.LabelGraphSetColors2 = New System.Windows.Forms.Label
        Me.LabelGraphSetColors1 = New System.Windows.Forms.Label
        Me.GroupBoxGraphSetColors3 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors3a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors3 = New System.Windows.Forms.PictureBox
        Me.ButtonGraphSetColorsDefault = New System.Windows.Forms.Button
        Me.ButtonGraphSetColorsOK = New System.Windows.Forms.Button
        Me.GroupBoxGraphSetColors7 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors7a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors7 = New System.Windows.Forms.PictureBox
        Me.GroupBoxGraphSetColors2 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors2a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors2 = New System.Windows.Forms.PictureBox
        Me.GroupBoxGraphSetColors1 = New System.Windows.Forms.GroupBox
        Me.PictureBoxGraphSetColors1a = New System.Windows.Forms.PictureBox
        Me.PictureBoxGraphSetColors1 = New System.Windows.Forms.PictureBox
        Me.LabelGraphSetColors0 = New System.Windows.Forms.Label
        Me.PanelGraphInsertEdit = New System.Windows.Forms.Panel
        Me.ButtonGraphInsertEditCancel = New System.Windows.Forms.Button
        Me.ButtonGraphInsertEditOK = New System.Windows.Forms.Button
        Me.GroupBoxGraphInsertEdit = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphInsertEdit2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphInsertEdit1 = New System.Windows.Forms.RadioButton
        Me.TextBoxInsertEdit2 = New System.Windows.Forms.TextBox
        Me.TextBoxInsertEdit1 = New System.Windows.Forms.TextBox
        Me.LabelGraphInsertEdit2 = New System.Windows.Forms.Label
        Me.LabelGraphInsertEdit1 = New System.Windows.Forms.Label
        Me.LabelGraphInsertEditTitle = New System.Windows.Forms.Label
        Me.LabelGraphInsertEdit0 = New System.Windows.Forms.Label
        Me.PanelGraphSort = New System.Windows.Forms.Panel
        Me.ButtonGraphSortCancel = New System.Windows.Forms.Button
        Me.ButtonGraphSortOK = New System.Windows.Forms.Button
        Me.GroupBoxGraphSort = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphSort2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphSort1 = New System.Windows.Forms.RadioButton
        Me.LabelGraphSortTitle = New System.Windows.Forms.Label
        Me.LabelGraphSort0 = New System.Windows.Forms.Label
        Me.LabelGraphScale0 = New System.Windows.Forms.Label
        Me.PanelGraphScale = New System.Windows.Forms.Panel
        Me.TextBoxScale4 = New System.Windows.Forms.TextBox
        Me.TextBoxScale3 = New System.Windows.Forms.TextBox
        Me.LabelGraphScale4 = New System.Windows.Forms.Label
        Me.LabelGraphScale3 = New System.Windows.Forms.Label
        Me.ButtonGraphScaleFull = New System.Windows.Forms.Button
        Me.ButtonGraphScaleCancel = New System.Windows.Forms.Button
        Me.ButtonGraphScaleOK = New System.Windows.Forms.Button
        Me.GroupBoxGraphScale = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphScale4 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphScale3 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphScale2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphScale1 = New System.Windows.Forms.RadioButton
        Me.TextBoxScale2 = New System.Windows.Forms.TextBox
        Me.TextBoxScale1 = New System.Windows.Forms.TextBox
        Me.LabelGraphScale2 = New System.Windows.Forms.Label
        Me.LabelGraphScale1 = New System.Windows.Forms.Label
        Me.LabelGraphScaleTitle = New System.Windows.Forms.Label
        Me.LabelGraphAdjust0 = New System.Windows.Forms.Label
        Me.PanelGraphAdjust = New System.Windows.Forms.Panel
        Me.LabelGraphAdjust9 = New System.Windows.Forms.Label
        Me.ComboBoxGraphAdjust = New System.Windows.Forms.ComboBox
        Me.GroupBoxGraphAdjust2 = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphAdjust4 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphAdjust3 = New System.Windows.Forms.RadioButton
        Me.LabelGraphAdjust5 = New System.Windows.Forms.Label
        Me.LabelGraphAdjust2 = New System.Windows.Forms.Label
        Me.LabelGraphAdjust4 = New System.Windows.Forms.Label
        Me.LabelGraphAdjust1 = New System.Windows.Forms.Label
        Me.TextBoxAdjust4 = New System.Windows.Forms.TextBox
        Me.TextBoxAdjust3 = New System.Windows.Forms.TextBox
        Me.LabelGraphAdjust8 = New System.Windows.Forms.Label
        Me.LabelGraphAdjust7 = New System.Windows.Forms.Label
        Me.ButtonGraphAdjustCancel = New System.Windows.Forms.Button
        Me.ButtonGraphAdjustOK = New System.Windows.Forms.Button
        Me.GroupBoxGraphAdjust1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphAdjust2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphAdjust1 = New System.Windows.Forms.RadioButton
        Me.TextBoxAdjust2 = New System.Windows.Forms.TextBox
        Me.TextBoxAdjust1 = New System.Windows.Forms.TextBox
        Me.LabelGraphAdjust6 = New System.Windows.Forms.Label
        Me.LabelGraphAdjust3 = New System.Windows.Forms.Label
        Me.LabelGraphAdjustTitle = New System.Windows.Forms.Label
        Me.PanelGraphSmoothDeriv = New System.Windows.Forms.Panel
        Me.GroupBoxGraphSmoothDeriv2 = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphSmoothDeriv7 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphSmoothDeriv6 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphSmoothDeriv5 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphSmoothDeriv4 = New System.Windows.Forms.RadioButton
        Me.GroupBoxGraphSmoothDeriv1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphSmoothDeriv3 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphSmoothDeriv2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphSmoothDeriv1 = New System.Windows.Forms.RadioButton
        Me.LabelGraphSmoothDeriv1 = New System.Windows.Forms.Label
        Me.ComboBoxGraphSmoothDeriv = New System.Windows.Forms.ComboBox
        Me.ButtonGraphSmoothDerivCancel = New System.Windows.Forms.Button
        Me.ButtonGraphSmoothDerivOK = New System.Windows.Forms.Button
        Me.LabelGraphSmoothDerivTitle = New System.Windows.Forms.Label
        Me.LabelGraphSmoothDeriv0 = New System.Windows.Forms.Label
        Me.LabelGraphLeast0 = New System.Windows.Forms.Label
        Me.PanelGraphLeast = New System.Windows.Forms.Panel
        Me.ButtonGraphLeastCancel = New System.Windows.Forms.Button
        Me.ButtonGraphLeastOK = New System.Windows.Forms.Button
        Me.GroupBoxGraphLeast = New System.Windows.Forms.GroupBox
        Me.RadioButtonGraphLeast3 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphLeast2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonGraphLeast1 = New System.Windows.Forms.RadioButton
        Me.LabelGraphLeastTitle = New System.Windows.Forms.Label
        Me.PanelMainCD = New System.Windows.Forms.Panel
        Me.LabelMainCD = New System.Windows.Forms.Label
        Me.PictureBoxMainCD = New System.Windows.Forms.PictureBox
        Me.ButtonMainCDByPass = New System.Windows.Forms.Button
        Me.ButtonMainCDRetry = New System.Windows.Forms.Button
        Me.LabelMainCDTitle = New System.Windows.Forms.Label
        Me.LabelMainCD0 = New System.Windows.Forms.Label
        Me.LabelMainBypass0 = New System.Windows.Forms.Label
        Me.PanelMainBypass = New System.Windows.Forms.Panel
        Me.LabelMainBypass2 = New System.Windows.Forms.Label
        Me.LabelMainBypass6 = New System.Windows.Forms.Label
        Me.LabelMainBypass4 = New System.Windows.Forms.Label
        Me.LabelMainBypass5 = New System.Windows.Forms.Label
        Me.LabelMainBypass3 = New System.Windows.Forms.Label
        Me.TextBoxMainBypass2 = New System.Windows.Forms.TextBox
        Me.TextBoxMainBypass1 = New System.Windows.Forms.TextBox
        Me.LabelMainBypass1 = New System.Windows.Forms.Label
        Me.PictureBoxMainBypass = New System.Windows.Forms.PictureBox
        Me.ButtonMainBypassCancel = New System.Windows.Forms.Button
        Me.ButtonMainBypassOK = New System.Windows.Forms.Button
        Me.LabelMainBypassTitle = New System.Windows.Forms.Label
        Me.PanelStartupGraphHelp = New System.Windows.Forms.Panel
        Me.LabelStartupGraphHelp = New System.Windows.Forms.Label
        Me.PictureBoxStartupGraphHelp = New System.Windows.Forms.PictureBox
        Me.ButtonStartupGraphHelpOK = New System.Windows.Forms.Button
        Me.LabelStartupGraphHelpTitle = New System.Windows.Forms.Label
        Me.LabelStartupGraphHelp0 = New System.Windows.Forms.Label
        Me.LabelXYShowMe0 = New System.Windows.Forms.Label
        Me.PanelXYShowMe = New System.Windows.Forms.Panel
        Me.PictureBoxXYShowMe = New System.Windows.Forms.PictureBox
        Me.ButtonXYShowMeCancel = New System.Windows.Forms.Button
        Me.ButtonXYShowMeOK = New System.Windows.Forms.Button
        Me.LabelXYShowMe1 = New System.Windows.Forms.Label
        Me.LabelXYShowMe2 = New System.Windows.Forms.Label
        Me.PanelXYPassAccept = New System.Windows.Forms.Panel
        Me.ButtonXYPassAcceptOK = New System.Windows.Forms.Button
        Me.LabelXYPassAccept3 = New System.Windows.Forms.Label
        Me.PictureBoxXYPassAccept = New System.Windows.Forms.PictureBox
        Me.LabelXYPassAccept1 = New System.Windows.Forms.Label
        Me.LabelXYPassAccept2 = New System.Windows.Forms.Label
        Me.LabelXYPassAccept0 = New System.Windows.Forms.Label
        Me.PanelXYSetColors.SuspendLayout()
        Me.GroupBoxXYSetColors3.SuspendLayout()
        CType(Me.PictureBoxXYSetColors3a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYSetColors3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxXYSetColors2.SuspendLayout()
        CType(Me.PictureBoxXYSetColors2a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYSetColors2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxXYSetColors1.SuspendLayout()
        CType(Me.PictureBoxXYSetColors1a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYSetColors1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbXYSetColors4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbXYSetColors3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbXYSetColors2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbXYSetColors1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxXYSetColors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelXYSlideIcons.SuspendLayout()
        Me.PanelXYTilt.SuspendLayout()
        CType(Me.PictureBoxXYTilt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelXYBar.SuspendLayout()
        Me.GroupBoxXYBar3.SuspendLayout()
        Me.GroupBoxXYBar2.SuspendLayout()
        Me.GroupBoxXYBar1.SuspendLayout()
        Me.PanelXYAccept.SuspendLayout()
        Me.PanelXYBeginEnd.SuspendLayout()
        CType(Me.PictureBoxXYBeginEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGraphSetColors.SuspendLayout()
        Me.GroupBoxGraphSetColors6.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors6a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGraphSetColors8.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors8a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGraphSetColors5.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors5a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGraphSetColors4.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors4a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGraphSetColorsSample.SuspendLayout()
        CType(Me.PictureBoxGraphSample2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSample1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGraphSetColors3.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors3a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGraphSetColors7.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors7a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGraphSetColors2.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors2a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGraphSetColors1.SuspendLayout()
        CType(Me.PictureBoxGraphSetColors1a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphSetColors1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGraphInsertEdit.SuspendLayout()
        Me.GroupBoxGraphInsertEdit.SuspendLayout()
        Me.PanelGraphSort.SuspendLayout()
        Me.GroupBoxGraphSort.SuspendLayout()
        Me.PanelGraphScale.SuspendLayout()
        Me.GroupBoxGraphScale.SuspendLayout()
        Me.PanelGraphAdjust.SuspendLayout()
        Me.GroupBoxGraphAdjust2.SuspendLayout()
        Me.GroupBoxGraphAdjust1.SuspendLayout()
        Me.PanelGraphSmoothDeriv.SuspendLayout()
        Me.GroupBoxGraphSmoothDeriv2.SuspendLayout()
        Me.GroupBoxGraphSmoothDeriv1.SuspendLayout()
        Me.PanelGraphLeast.SuspendLayout()
        Me.GroupBoxGraphLeast.SuspendLayout()
        Me.PanelMainCD.SuspendLayout()
        CType(Me.PictureBoxMainCD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMainBypass.SuspendLayout()
        CType(Me.PictureBoxMainBypass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStartupGraphHelp.SuspendLayout()
        CType(Me.PictureBoxStartupGraphHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelXYShowMe.SuspendLayout()
        CType(Me.PictureBoxXYShowMe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelXYPassAccept.SuspendLayout()
        CType(Me.PictureBoxXYPassAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelXYSetColors
        '
        Me.PanelXYSetColors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYSetColors.Controls.Add(Me.LabelXYSetColors2)
        Me.PanelXYSetColors.Controls.Add(Me.ButtonXYSetColorsDefault)
        Me.PanelXYSetColors.Controls.Add(Me.ButtonXYSetColorsOK)
        Me.PanelXYSetColors.Controls.Add(Me.GroupBoxXYSetColors3)
        Me.PanelXYSetColors.Controls.Add(Me.GroupBoxXYSetColors2)
        Me.PanelXYSetColors.Controls.Add(Me.GroupBoxXYSetColors1)
        Me.PanelXYSetColors.Controls.Add(Me.LabelXYSetColors1)
        Me.PanelXYSetColors.Controls.Add(Me.LinepbXYSetColors4)
        Me.PanelXYSetColors.Controls.Add(Me.LinepbXYSetColors3)
        Me.PanelXYSetColors.Controls.Add(Me.LinepbXYSetColors2)
        Me.PanelXYSetColors.Controls.Add(Me.LinepbXYSetColors1)
        Me.PanelXYSetColors.Controls.Add(Me.PictureBoxXYSetColors)
        Me.PanelXYSetColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelXYSetColors.Location = New System.Drawing.Point(2, 34)
        Me.PanelXYSetColors.Name = "PanelXYSetColors"
        Me.PanelXYSetColors.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYSetColors.TabIndex = 0
        Me.PanelXYSetColors.Visible = False
        '
        'LabelXYSetColors2
        '
        Me.LabelXYSetColors2.AutoSize = True
        Me.LabelXYSetColors2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelXYSetColors2.Location = New System.Drawing.Point(14, 190)
        Me.LabelXYSetColors2.Name = "LabelXYSetColors2"
        Me.LabelXYSetColors2.Size = New System.Drawing.Size(50, 15)
        Me.LabelXYSetColors2.TabIndex = 5
        Me.LabelXYSetColors2.Text = "Sample"
        '
        'ButtonXYSetColorsDefault
        '
        Me.ButtonXYSetColorsDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ButtonXYSetColorsDefault.Location = New System.Drawing.Point(232, 154)
        Me.ButtonXYSetColorsDefault.Name = "ButtonXYSetColorsDefault"
        Me.ButtonXYSetColorsDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYSetColorsDefault.TabIndex = 1
        Me.ButtonXYSetColorsDefault.Text = "Default"
        Me.ButtonXYSetColorsDefault.UseVisualStyleBackColor = True
        '
        'ButtonXYSetColorsOK
        '
        Me.ButtonXYSetColorsOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ButtonXYSetColorsOK.Location = New System.Drawing.Point(232, 124)
        Me.ButtonXYSetColorsOK.Name = "ButtonXYSetColorsOK"
        Me.ButtonXYSetColorsOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYSetColorsOK.TabIndex = 0
        Me.ButtonXYSetColorsOK.Text = "OK"
        Me.ButtonXYSetColorsOK.UseVisualStyleBackColor = True
        '
        'GroupBoxXYSetColors3
        '
        Me.GroupBoxXYSetColors3.Controls.Add(Me.PictureBoxXYSetColors3a)
        Me.GroupBoxXYSetColors3.Controls.Add(Me.PictureBoxXYSetColors3)
        Me.GroupBoxXYSetColors3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYSetColors3.Location = New System.Drawing.Point(11, 124)
        Me.GroupBoxXYSetColors3.Name = "GroupBoxXYSetColors3"
        Me.GroupBoxXYSetColors3.Size = New System.Drawing.Size(195, 53)
        Me.GroupBoxXYSetColors3.TabIndex = 4
        Me.GroupBoxXYSetColors3.TabStop = False
        Me.GroupBoxXYSetColors3.Text = "Digitized Point Size"
        '
        'PictureBoxXYSetColors3a
        '
        Me.PictureBoxXYSetColors3a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxXYSetColors3a.Location = New System.Drawing.Point(12, 45)
        Me.PictureBoxXYSetColors3a.Name = "PictureBoxXYSetColors3a"
        Me.PictureBoxXYSetColors3a.Size = New System.Drawing.Size(10, 2)
        Me.PictureBoxXYSetColors3a.TabIndex = 7
        Me.PictureBoxXYSetColors3a.TabStop = False
        '
        'PictureBoxXYSetColors3
        '
        Me.PictureBoxXYSetColors3.BackgroundImage = My.Resources.Resources.xyMessageColors3
        Me.PictureBoxXYSetColors3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYSetColors3.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxXYSetColors3.Name = "PictureBoxXYSetColors3"
        Me.PictureBoxXYSetColors3.Size = New System.Drawing.Size(181, 26)
        Me.PictureBoxXYSetColors3.TabIndex = 6
        Me.PictureBoxXYSetColors3.TabStop = False
        '
        'GroupBoxXYSetColors2
        '
        Me.GroupBoxXYSetColors2.Controls.Add(Me.PictureBoxXYSetColors2a)
        Me.GroupBoxXYSetColors2.Controls.Add(Me.PictureBoxXYSetColors2)
        Me.GroupBoxXYSetColors2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYSetColors2.Location = New System.Drawing.Point(11, 65)
        Me.GroupBoxXYSetColors2.Name = "GroupBoxXYSetColors2"
        Me.GroupBoxXYSetColors2.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxXYSetColors2.TabIndex = 3
        Me.GroupBoxXYSetColors2.TabStop = False
        Me.GroupBoxXYSetColors2.Text = "Digitized Point Color"
        '
        'PictureBoxXYSetColors2a
        '
        Me.PictureBoxXYSetColors2a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxXYSetColors2a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxXYSetColors2a.Name = "PictureBoxXYSetColors2a"
        Me.PictureBoxXYSetColors2a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxXYSetColors2a.TabIndex = 6
        Me.PictureBoxXYSetColors2a.TabStop = False
        '
        'PictureBoxXYSetColors2
        '
        Me.PictureBoxXYSetColors2.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxXYSetColors2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYSetColors2.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxXYSetColors2.Name = "PictureBoxXYSetColors2"
        Me.PictureBoxXYSetColors2.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxXYSetColors2.TabIndex = 4
        Me.PictureBoxXYSetColors2.TabStop = False
        '
        'GroupBoxXYSetColors1
        '
        Me.GroupBoxXYSetColors1.Controls.Add(Me.PictureBoxXYSetColors1a)
        Me.GroupBoxXYSetColors1.Controls.Add(Me.PictureBoxXYSetColors1)
        Me.GroupBoxXYSetColors1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYSetColors1.Location = New System.Drawing.Point(11, 4)
        Me.GroupBoxXYSetColors1.Name = "GroupBoxXYSetColors1"
        Me.GroupBoxXYSetColors1.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxXYSetColors1.TabIndex = 2
        Me.GroupBoxXYSetColors1.TabStop = False
        Me.GroupBoxXYSetColors1.Text = "Crosshair Color"
        '
        'PictureBoxXYSetColors1a
        '
        Me.PictureBoxXYSetColors1a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxXYSetColors1a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxXYSetColors1a.Name = "PictureBoxXYSetColors1a"
        Me.PictureBoxXYSetColors1a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxXYSetColors1a.TabIndex = 5
        Me.PictureBoxXYSetColors1a.TabStop = False
        '
        'PictureBoxXYSetColors1
        '
        Me.PictureBoxXYSetColors1.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxXYSetColors1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYSetColors1.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxXYSetColors1.Name = "PictureBoxXYSetColors1"
        Me.PictureBoxXYSetColors1.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxXYSetColors1.TabIndex = 4
        Me.PictureBoxXYSetColors1.TabStop = False
        '
        'LabelXYSetColors1
        '
        Me.LabelXYSetColors1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelXYSetColors1.AutoSize = True
        Me.LabelXYSetColors1.BackColor = System.Drawing.Color.Transparent
        Me.LabelXYSetColors1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYSetColors1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelXYSetColors1.Location = New System.Drawing.Point(44, -32)
        Me.LabelXYSetColors1.Name = "LabelXYSetColors1"
        Me.LabelXYSetColors1.Size = New System.Drawing.Size(66, 25)
        Me.LabelXYSetColors1.TabIndex = 6
        Me.LabelXYSetColors1.Text = "• • • • •"
        '
        'LinepbXYSetColors4
        '
        Me.LinepbXYSetColors4.BackColor = System.Drawing.Color.Red
        Me.LinepbXYSetColors4.Enabled = False
        Me.LinepbXYSetColors4.Location = New System.Drawing.Point(59, 277)
        Me.LinepbXYSetColors4.Name = "LinepbXYSetColors4"
        Me.LinepbXYSetColors4.Size = New System.Drawing.Size(1, 20)
        Me.LinepbXYSetColors4.TabIndex = 10
        Me.LinepbXYSetColors4.TabStop = False
        '
        'LinepbXYSetColors3
        '
        Me.LinepbXYSetColors3.BackColor = System.Drawing.Color.Red
        Me.LinepbXYSetColors3.Enabled = False
        Me.LinepbXYSetColors3.Location = New System.Drawing.Point(49, 287)
        Me.LinepbXYSetColors3.Name = "LinepbXYSetColors3"
        Me.LinepbXYSetColors3.Size = New System.Drawing.Size(20, 1)
        Me.LinepbXYSetColors3.TabIndex = 9
        Me.LinepbXYSetColors3.TabStop = False
        '
        'LinepbXYSetColors2
        '
        Me.LinepbXYSetColors2.BackColor = System.Drawing.Color.Red
        Me.LinepbXYSetColors2.Enabled = False
        Me.LinepbXYSetColors2.Location = New System.Drawing.Point(243, 212)
        Me.LinepbXYSetColors2.Name = "LinepbXYSetColors2"
        Me.LinepbXYSetColors2.Size = New System.Drawing.Size(1, 126)
        Me.LinepbXYSetColors2.TabIndex = 8
        Me.LinepbXYSetColors2.TabStop = False
        '
        'LinepbXYSetColors1
        '
        Me.LinepbXYSetColors1.BackColor = System.Drawing.Color.Red
        Me.LinepbXYSetColors1.Enabled = False
        Me.LinepbXYSetColors1.Location = New System.Drawing.Point(181, 274)
        Me.LinepbXYSetColors1.Name = "LinepbXYSetColors1"
        Me.LinepbXYSetColors1.Size = New System.Drawing.Size(127, 1)
        Me.LinepbXYSetColors1.TabIndex = 7
        Me.LinepbXYSetColors1.TabStop = False
        '
        'PictureBoxXYSetColors
        '
        Me.PictureBoxXYSetColors.BackgroundImage = My.Resources.Resources.xyMessageColors
        Me.PictureBoxXYSetColors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYSetColors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxXYSetColors.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBoxXYSetColors.Location = New System.Drawing.Point(11, 208)
        Me.PictureBoxXYSetColors.Name = "PictureBoxXYSetColors"
        Me.PictureBoxXYSetColors.Size = New System.Drawing.Size(302, 134)
        Me.PictureBoxXYSetColors.TabIndex = 0
        Me.PictureBoxXYSetColors.TabStop = False
        '
        'LabelXYSetColors0
        '
        Me.LabelXYSetColors0.AutoSize = True
        Me.LabelXYSetColors0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYSetColors0.Location = New System.Drawing.Point(0, 5)
        Me.LabelXYSetColors0.Name = "LabelXYSetColors0"
        Me.LabelXYSetColors0.Size = New System.Drawing.Size(61, 26)
        Me.LabelXYSetColors0.TabIndex = 10
        Me.LabelXYSetColors0.Text = "XYSetColor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "323, 352"
        Me.LabelXYSetColors0.Visible = False
        '
        'LabelXYSlideIcons0
        '
        Me.LabelXYSlideIcons0.AutoSize = True
        Me.LabelXYSlideIcons0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYSlideIcons0.Location = New System.Drawing.Point(87, 5)
        Me.LabelXYSlideIcons0.Name = "LabelXYSlideIcons0"
        Me.LabelXYSlideIcons0.Size = New System.Drawing.Size(70, 26)
        Me.LabelXYSlideIcons0.TabIndex = 11
        Me.LabelXYSlideIcons0.Text = "XYSlideIcons" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "172,215"
        Me.LabelXYSlideIcons0.Visible = False
        '
        'PanelXYSlideIcons
        '
        Me.PanelXYSlideIcons.BackgroundImage = My.Resources.Resources.xySlideIcons
        Me.PanelXYSlideIcons.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYSlideIcons.Controls.Add(Me.ButtonXYSlideIconsDone)
        Me.PanelXYSlideIcons.Location = New System.Drawing.Point(90, 34)
        Me.PanelXYSlideIcons.Name = "PanelXYSlideIcons"
        Me.PanelXYSlideIcons.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYSlideIcons.TabIndex = 1
        Me.PanelXYSlideIcons.Visible = False
        '
        'ButtonXYSlideIconsDone
        '
        Me.ButtonXYSlideIconsDone.Location = New System.Drawing.Point(47, 189)
        Me.ButtonXYSlideIconsDone.Name = "ButtonXYSlideIconsDone"
        Me.ButtonXYSlideIconsDone.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYSlideIconsDone.TabIndex = 0
        Me.ButtonXYSlideIconsDone.Text = "Done"
        Me.ButtonXYSlideIconsDone.UseVisualStyleBackColor = True
        '
        'PanelXYTilt
        '
        Me.PanelXYTilt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYTilt.Controls.Add(Me.ButtonXYTiltReturnHelp)
        Me.PanelXYTilt.Controls.Add(Me.ButtonXYTiltIgnoreHelp)
        Me.PanelXYTilt.Controls.Add(Me.ButtonXYTiltCorrectHelp)
        Me.PanelXYTilt.Controls.Add(Me.ButtonXYTiltReturn)
        Me.PanelXYTilt.Controls.Add(Me.ButtonXYTiltIgnore)
        Me.PanelXYTilt.Controls.Add(Me.ButtonXYTiltCorrect)
        Me.PanelXYTilt.Controls.Add(Me.LabelXYTilt1)
        Me.PanelXYTilt.Controls.Add(Me.LabelXYTilt4)
        Me.PanelXYTilt.Controls.Add(Me.LabelXYTilt3)
        Me.PanelXYTilt.Controls.Add(Me.LabelXYTilt2)
        Me.PanelXYTilt.Controls.Add(Me.PictureBoxXYTilt)
        Me.PanelXYTilt.Location = New System.Drawing.Point(275, 34)
        Me.PanelXYTilt.Name = "PanelXYTilt"
        Me.PanelXYTilt.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYTilt.TabIndex = 3
        Me.PanelXYTilt.Visible = False
        '
        'ButtonXYTiltReturnHelp
        '
        Me.ButtonXYTiltReturnHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltReturnHelp.FlatAppearance.BorderSize = 0
        Me.ButtonXYTiltReturnHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltReturnHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltReturnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYTiltReturnHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonXYTiltReturnHelp.Location = New System.Drawing.Point(325, 431)
        Me.ButtonXYTiltReturnHelp.Name = "ButtonXYTiltReturnHelp"
        Me.ButtonXYTiltReturnHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonXYTiltReturnHelp.TabIndex = 5
        Me.ButtonXYTiltReturnHelp.TabStop = False
        Me.ButtonXYTiltReturnHelp.UseVisualStyleBackColor = False
        '
        'ButtonXYTiltIgnoreHelp
        '
        Me.ButtonXYTiltIgnoreHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltIgnoreHelp.FlatAppearance.BorderSize = 0
        Me.ButtonXYTiltIgnoreHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltIgnoreHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltIgnoreHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYTiltIgnoreHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonXYTiltIgnoreHelp.Location = New System.Drawing.Point(219, 431)
        Me.ButtonXYTiltIgnoreHelp.Name = "ButtonXYTiltIgnoreHelp"
        Me.ButtonXYTiltIgnoreHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonXYTiltIgnoreHelp.TabIndex = 4
        Me.ButtonXYTiltIgnoreHelp.TabStop = False
        Me.ButtonXYTiltIgnoreHelp.UseVisualStyleBackColor = False
        '
        'ButtonXYTiltCorrectHelp
        '
        Me.ButtonXYTiltCorrectHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltCorrectHelp.FlatAppearance.BorderSize = 0
        Me.ButtonXYTiltCorrectHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltCorrectHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYTiltCorrectHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYTiltCorrectHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonXYTiltCorrectHelp.Location = New System.Drawing.Point(114, 431)
        Me.ButtonXYTiltCorrectHelp.Name = "ButtonXYTiltCorrectHelp"
        Me.ButtonXYTiltCorrectHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonXYTiltCorrectHelp.TabIndex = 3
        Me.ButtonXYTiltCorrectHelp.TabStop = False
        Me.ButtonXYTiltCorrectHelp.UseVisualStyleBackColor = False
        '
        'ButtonXYTiltReturn
        '
        Me.ButtonXYTiltReturn.Location = New System.Drawing.Point(245, 417)
        Me.ButtonXYTiltReturn.Name = "ButtonXYTiltReturn"
        Me.ButtonXYTiltReturn.Size = New System.Drawing.Size(90, 23)
        Me.ButtonXYTiltReturn.TabIndex = 2
        Me.ButtonXYTiltReturn.Text = "Return to Setup"
        Me.ButtonXYTiltReturn.UseVisualStyleBackColor = True
        '
        'ButtonXYTiltIgnore
        '
        Me.ButtonXYTiltIgnore.Location = New System.Drawing.Point(140, 417)
        Me.ButtonXYTiltIgnore.Name = "ButtonXYTiltIgnore"
        Me.ButtonXYTiltIgnore.Size = New System.Drawing.Size(90, 23)
        Me.ButtonXYTiltIgnore.TabIndex = 1
        Me.ButtonXYTiltIgnore.Text = "Ignore Tilt"
        Me.ButtonXYTiltIgnore.UseVisualStyleBackColor = True
        '
        'ButtonXYTiltCorrect
        '
        Me.ButtonXYTiltCorrect.Location = New System.Drawing.Point(35, 416)
        Me.ButtonXYTiltCorrect.Name = "ButtonXYTiltCorrect"
        Me.ButtonXYTiltCorrect.Size = New System.Drawing.Size(90, 23)
        Me.ButtonXYTiltCorrect.TabIndex = 0
        Me.ButtonXYTiltCorrect.Text = "Correct for Tilt"
        Me.ButtonXYTiltCorrect.UseVisualStyleBackColor = True
        '
        'LabelXYTilt1
        '
        Me.LabelXYTilt1.AutoSize = True
        Me.LabelXYTilt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYTilt1.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYTilt1.Location = New System.Drawing.Point(125, 4)
        Me.LabelXYTilt1.Name = "LabelXYTilt1"
        Me.LabelXYTilt1.Size = New System.Drawing.Size(121, 20)
        Me.LabelXYTilt1.TabIndex = 6
        Me.LabelXYTilt1.Text = "Tilt Correction"
        '
        'LabelXYTilt4
        '
        Me.LabelXYTilt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYTilt4.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYTilt4.Location = New System.Drawing.Point(35, 366)
        Me.LabelXYTilt4.Name = "LabelXYTilt4"
        Me.LabelXYTilt4.Size = New System.Drawing.Size(300, 46)
        Me.LabelXYTilt4.TabIndex = 9
        Me.LabelXYTilt4.Text = "Tilt Dependent Message"
        Me.LabelXYTilt4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelXYTilt3
        '
        Me.LabelXYTilt3.BackColor = System.Drawing.Color.Transparent
        Me.LabelXYTilt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYTilt3.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYTilt3.Location = New System.Drawing.Point(116, 121)
        Me.LabelXYTilt3.Name = "LabelXYTilt3"
        Me.LabelXYTilt3.Size = New System.Drawing.Size(136, 23)
        Me.LabelXYTilt3.TabIndex = 8
        Me.LabelXYTilt3.Text = "1.23 degrees"
        Me.LabelXYTilt3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelXYTilt2
        '
        Me.LabelXYTilt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYTilt2.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYTilt2.Location = New System.Drawing.Point(35, 24)
        Me.LabelXYTilt2.Name = "LabelXYTilt2"
        Me.LabelXYTilt2.Size = New System.Drawing.Size(300, 36)
        Me.LabelXYTilt2.TabIndex = 7
        Me.LabelXYTilt2.Text = "The location of the Xmin and Xmax Icons indicate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the graph is tilted at an angle of..."
        Me.LabelXYTilt2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBoxXYTilt
        '
        Me.PictureBoxXYTilt.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxXYTilt.BackgroundImage = My.Resources.Resources.xyTilt
        Me.PictureBoxXYTilt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYTilt.Location = New System.Drawing.Point(35, 63)
        Me.PictureBoxXYTilt.Name = "PictureBoxXYTilt"
        Me.PictureBoxXYTilt.Size = New System.Drawing.Size(320, 300)
        Me.PictureBoxXYTilt.TabIndex = 0
        Me.PictureBoxXYTilt.TabStop = False
        '
        'LabelXYTilt0
        '
        Me.LabelXYTilt0.AutoSize = True
        Me.LabelXYTilt0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYTilt0.Location = New System.Drawing.Point(279, 5)
        Me.LabelXYTilt0.Name = "LabelXYTilt0"
        Me.LabelXYTilt0.Size = New System.Drawing.Size(46, 26)
        Me.LabelXYTilt0.TabIndex = 14
        Me.LabelXYTilt0.Text = "XYTilt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "371,449"
        Me.LabelXYTilt0.Visible = False
        '
        'PanelXYBar
        '
        Me.PanelXYBar.Controls.Add(Me.ButtonXYBarHelp)
        Me.PanelXYBar.Controls.Add(Me.ButtonXYBarCancel)
        Me.PanelXYBar.Controls.Add(Me.ButtonXYBarOK)
        Me.PanelXYBar.Controls.Add(Me.GroupBoxXYBar3)
        Me.PanelXYBar.Controls.Add(Me.GroupBoxXYBar2)
        Me.PanelXYBar.Controls.Add(Me.GroupBoxXYBar1)
        Me.PanelXYBar.Controls.Add(Me.TextBoxXYBar3)
        Me.PanelXYBar.Controls.Add(Me.TextBoxXYBar2)
        Me.PanelXYBar.Controls.Add(Me.TextBoxXYBar1)
        Me.PanelXYBar.Controls.Add(Me.LabelXYBar3)
        Me.PanelXYBar.Controls.Add(Me.LabelXYBar2)
        Me.PanelXYBar.Controls.Add(Me.LabelXYBar1)
        Me.PanelXYBar.Controls.Add(Me.LabelXYBarTitle)
        Me.PanelXYBar.Location = New System.Drawing.Point(370, 34)
        Me.PanelXYBar.Name = "PanelXYBar"
        Me.PanelXYBar.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYBar.TabIndex = 4
        Me.PanelXYBar.Visible = False
        '
        'ButtonXYBarHelp
        '
        Me.ButtonXYBarHelp.BackColor = System.Drawing.Color.Transparent
        Me.ButtonXYBarHelp.FlatAppearance.BorderSize = 0
        Me.ButtonXYBarHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYBarHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYBarHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYBarHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonXYBarHelp.Location = New System.Drawing.Point(230, 4)
        Me.ButtonXYBarHelp.Name = "ButtonXYBarHelp"
        Me.ButtonXYBarHelp.Size = New System.Drawing.Size(17, 17)
        Me.ButtonXYBarHelp.TabIndex = 12
        Me.ButtonXYBarHelp.TabStop = False
        Me.ButtonXYBarHelp.UseVisualStyleBackColor = False
        '
        'ButtonXYBarCancel
        '
        Me.ButtonXYBarCancel.Location = New System.Drawing.Point(165, 315)
        Me.ButtonXYBarCancel.Name = "ButtonXYBarCancel"
        Me.ButtonXYBarCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYBarCancel.TabIndex = 1
        Me.ButtonXYBarCancel.Text = "Cancel"
        Me.ButtonXYBarCancel.UseVisualStyleBackColor = True
        '
        'ButtonXYBarOK
        '
        Me.ButtonXYBarOK.Location = New System.Drawing.Point(78, 315)
        Me.ButtonXYBarOK.Name = "ButtonXYBarOK"
        Me.ButtonXYBarOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYBarOK.TabIndex = 0
        Me.ButtonXYBarOK.Text = "OK"
        Me.ButtonXYBarOK.UseVisualStyleBackColor = True
        '
        'GroupBoxXYBar3
        '
        Me.GroupBoxXYBar3.Controls.Add(Me.TextBoxXYBar6)
        Me.GroupBoxXYBar3.Controls.Add(Me.LabelXYBar6)
        Me.GroupBoxXYBar3.Controls.Add(Me.RadioButtonXYBar6)
        Me.GroupBoxXYBar3.Controls.Add(Me.RadioButtonXYBar5)
        Me.GroupBoxXYBar3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYBar3.Location = New System.Drawing.Point(8, 246)
        Me.GroupBoxXYBar3.Name = "GroupBoxXYBar3"
        Me.GroupBoxXYBar3.Size = New System.Drawing.Size(232, 54)
        Me.GroupBoxXYBar3.TabIndex = 10
        Me.GroupBoxXYBar3.TabStop = False
        Me.GroupBoxXYBar3.Text = "Eliminate Null Y Values"
        '
        'TextBoxXYBar6
        '
        Me.TextBoxXYBar6.Location = New System.Drawing.Point(130, 31)
        Me.TextBoxXYBar6.Name = "TextBoxXYBar6"
        Me.TextBoxXYBar6.Size = New System.Drawing.Size(96, 20)
        Me.TextBoxXYBar6.TabIndex = 3
        '
        'LabelXYBar6
        '
        Me.LabelXYBar6.AutoSize = True
        Me.LabelXYBar6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBar6.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBar6.Location = New System.Drawing.Point(63, 34)
        Me.LabelXYBar6.Name = "LabelXYBar6"
        Me.LabelXYBar6.Size = New System.Drawing.Size(65, 15)
        Me.LabelXYBar6.TabIndex = 2
        Me.LabelXYBar6.Text = "Threshold:"
        '
        'RadioButtonXYBar6
        '
        Me.RadioButtonXYBar6.AutoSize = True
        Me.RadioButtonXYBar6.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYBar6.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonXYBar6.Name = "RadioButtonXYBar6"
        Me.RadioButtonXYBar6.Size = New System.Drawing.Size(43, 17)
        Me.RadioButtonXYBar6.TabIndex = 1
        Me.RadioButtonXYBar6.TabStop = True
        Me.RadioButtonXYBar6.Text = "Yes"
        Me.RadioButtonXYBar6.UseVisualStyleBackColor = True
        '
        'RadioButtonXYBar5
        '
        Me.RadioButtonXYBar5.AutoSize = True
        Me.RadioButtonXYBar5.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYBar5.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonXYBar5.Name = "RadioButtonXYBar5"
        Me.RadioButtonXYBar5.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonXYBar5.TabIndex = 0
        Me.RadioButtonXYBar5.TabStop = True
        Me.RadioButtonXYBar5.Text = "No"
        Me.RadioButtonXYBar5.UseVisualStyleBackColor = True
        '
        'GroupBoxXYBar2
        '
        Me.GroupBoxXYBar2.Controls.Add(Me.TextBoxXYBar5)
        Me.GroupBoxXYBar2.Controls.Add(Me.LabelXYBar5)
        Me.GroupBoxXYBar2.Controls.Add(Me.RadioButtonXYBar4)
        Me.GroupBoxXYBar2.Controls.Add(Me.RadioButtonXYBar3)
        Me.GroupBoxXYBar2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYBar2.Location = New System.Drawing.Point(8, 188)
        Me.GroupBoxXYBar2.Name = "GroupBoxXYBar2"
        Me.GroupBoxXYBar2.Size = New System.Drawing.Size(232, 54)
        Me.GroupBoxXYBar2.TabIndex = 9
        Me.GroupBoxXYBar2.TabStop = False
        Me.GroupBoxXYBar2.Text = "Round Y Values"
        '
        'TextBoxXYBar5
        '
        Me.TextBoxXYBar5.Location = New System.Drawing.Point(130, 31)
        Me.TextBoxXYBar5.Name = "TextBoxXYBar5"
        Me.TextBoxXYBar5.Size = New System.Drawing.Size(96, 20)
        Me.TextBoxXYBar5.TabIndex = 3
        '
        'LabelXYBar5
        '
        Me.LabelXYBar5.AutoSize = True
        Me.LabelXYBar5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBar5.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBar5.Location = New System.Drawing.Point(73, 34)
        Me.LabelXYBar5.Name = "LabelXYBar5"
        Me.LabelXYBar5.Size = New System.Drawing.Size(53, 15)
        Me.LabelXYBar5.TabIndex = 2
        Me.LabelXYBar5.Text = "Nearest:"
        '
        'RadioButtonXYBar4
        '
        Me.RadioButtonXYBar4.AutoSize = True
        Me.RadioButtonXYBar4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYBar4.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonXYBar4.Name = "RadioButtonXYBar4"
        Me.RadioButtonXYBar4.Size = New System.Drawing.Size(43, 17)
        Me.RadioButtonXYBar4.TabIndex = 1
        Me.RadioButtonXYBar4.TabStop = True
        Me.RadioButtonXYBar4.Text = "Yes"
        Me.RadioButtonXYBar4.UseVisualStyleBackColor = True
        '
        'RadioButtonXYBar3
        '
        Me.RadioButtonXYBar3.AutoSize = True
        Me.RadioButtonXYBar3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYBar3.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonXYBar3.Name = "RadioButtonXYBar3"
        Me.RadioButtonXYBar3.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonXYBar3.TabIndex = 0
        Me.RadioButtonXYBar3.TabStop = True
        Me.RadioButtonXYBar3.Text = "No"
        Me.RadioButtonXYBar3.UseVisualStyleBackColor = True
        '
        'GroupBoxXYBar1
        '
        Me.GroupBoxXYBar1.Controls.Add(Me.TextBoxXYBar4)
        Me.GroupBoxXYBar1.Controls.Add(Me.LabelXYBar4)
        Me.GroupBoxXYBar1.Controls.Add(Me.RadioButtonXYBar2)
        Me.GroupBoxXYBar1.Controls.Add(Me.RadioButtonXYBar1)
        Me.GroupBoxXYBar1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxXYBar1.Location = New System.Drawing.Point(8, 130)
        Me.GroupBoxXYBar1.Name = "GroupBoxXYBar1"
        Me.GroupBoxXYBar1.Size = New System.Drawing.Size(232, 54)
        Me.GroupBoxXYBar1.TabIndex = 8
        Me.GroupBoxXYBar1.TabStop = False
        Me.GroupBoxXYBar1.Text = "Round X Values"
        '
        'TextBoxXYBar4
        '
        Me.TextBoxXYBar4.Location = New System.Drawing.Point(130, 31)
        Me.TextBoxXYBar4.Name = "TextBoxXYBar4"
        Me.TextBoxXYBar4.Size = New System.Drawing.Size(96, 20)
        Me.TextBoxXYBar4.TabIndex = 3
        '
        'LabelXYBar4
        '
        Me.LabelXYBar4.AutoSize = True
        Me.LabelXYBar4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBar4.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBar4.Location = New System.Drawing.Point(73, 34)
        Me.LabelXYBar4.Name = "LabelXYBar4"
        Me.LabelXYBar4.Size = New System.Drawing.Size(53, 15)
        Me.LabelXYBar4.TabIndex = 2
        Me.LabelXYBar4.Text = "Nearest:"
        '
        'RadioButtonXYBar2
        '
        Me.RadioButtonXYBar2.AutoSize = True
        Me.RadioButtonXYBar2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYBar2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonXYBar2.Name = "RadioButtonXYBar2"
        Me.RadioButtonXYBar2.Size = New System.Drawing.Size(43, 17)
        Me.RadioButtonXYBar2.TabIndex = 1
        Me.RadioButtonXYBar2.TabStop = True
        Me.RadioButtonXYBar2.Text = "Yes"
        Me.RadioButtonXYBar2.UseVisualStyleBackColor = True
        '
        'RadioButtonXYBar1
        '
        Me.RadioButtonXYBar1.AutoSize = True
        Me.RadioButtonXYBar1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonXYBar1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonXYBar1.Name = "RadioButtonXYBar1"
        Me.RadioButtonXYBar1.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonXYBar1.TabIndex = 0
        Me.RadioButtonXYBar1.TabStop = True
        Me.RadioButtonXYBar1.Text = "No"
        Me.RadioButtonXYBar1.UseVisualStyleBackColor = True
        '
        'TextBoxXYBar3
        '
        Me.TextBoxXYBar3.Location = New System.Drawing.Point(86, 88)
        Me.TextBoxXYBar3.Name = "TextBoxXYBar3"
        Me.TextBoxXYBar3.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxXYBar3.TabIndex = 7
        '
        'TextBoxXYBar2
        '
        Me.TextBoxXYBar2.Location = New System.Drawing.Point(54, 62)
        Me.TextBoxXYBar2.Name = "TextBoxXYBar2"
        Me.TextBoxXYBar2.Size = New System.Drawing.Size(182, 20)
        Me.TextBoxXYBar2.TabIndex = 5
        '
        'TextBoxXYBar1
        '
        Me.TextBoxXYBar1.Location = New System.Drawing.Point(54, 36)
        Me.TextBoxXYBar1.Name = "TextBoxXYBar1"
        Me.TextBoxXYBar1.Size = New System.Drawing.Size(182, 20)
        Me.TextBoxXYBar1.TabIndex = 3
        '
        'LabelXYBar3
        '
        Me.LabelXYBar3.AutoSize = True
        Me.LabelXYBar3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBar3.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBar3.Location = New System.Drawing.Point(7, 92)
        Me.LabelXYBar3.Name = "LabelXYBar3"
        Me.LabelXYBar3.Size = New System.Drawing.Size(76, 15)
        Me.LabelXYBar3.TabIndex = 6
        Me.LabelXYBar3.Text = "X Increment:"
        '
        'LabelXYBar2
        '
        Me.LabelXYBar2.AutoSize = True
        Me.LabelXYBar2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBar2.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBar2.Location = New System.Drawing.Point(7, 65)
        Me.LabelXYBar2.Name = "LabelXYBar2"
        Me.LabelXYBar2.Size = New System.Drawing.Size(46, 15)
        Me.LabelXYBar2.TabIndex = 4
        Me.LabelXYBar2.Text = "X Stop:"
        '
        'LabelXYBar1
        '
        Me.LabelXYBar1.AutoSize = True
        Me.LabelXYBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBar1.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBar1.Location = New System.Drawing.Point(7, 37)
        Me.LabelXYBar1.Name = "LabelXYBar1"
        Me.LabelXYBar1.Size = New System.Drawing.Size(46, 15)
        Me.LabelXYBar1.TabIndex = 2
        Me.LabelXYBar1.Text = "X Start:"
        '
        'LabelXYBarTitle
        '
        Me.LabelXYBarTitle.AutoSize = True
        Me.LabelXYBarTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBarTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBarTitle.Location = New System.Drawing.Point(34, 7)
        Me.LabelXYBarTitle.Name = "LabelXYBarTitle"
        Me.LabelXYBarTitle.Size = New System.Drawing.Size(186, 20)
        Me.LabelXYBarTitle.TabIndex = 11
        Me.LabelXYBarTitle.Text = "Bar Graph Conversion"
        '
        'LabelXYBar0
        '
        Me.LabelXYBar0.AutoSize = True
        Me.LabelXYBar0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYBar0.Location = New System.Drawing.Point(368, 5)
        Me.LabelXYBar0.Name = "LabelXYBar0"
        Me.LabelXYBar0.Size = New System.Drawing.Size(46, 26)
        Me.LabelXYBar0.TabIndex = 15
        Me.LabelXYBar0.Text = "XYBar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "250,349"
        Me.LabelXYBar0.Visible = False
        '
        'PanelXYAccept
        '
        Me.PanelXYAccept.Controls.Add(Me.LabelXYAccept3)
        Me.PanelXYAccept.Controls.Add(Me.LabelXYAccept2)
        Me.PanelXYAccept.Controls.Add(Me.LabelXYAccept1)
        Me.PanelXYAccept.Controls.Add(Me.ButtonXYAccept3)
        Me.PanelXYAccept.Controls.Add(Me.ButtonXYAccept2)
        Me.PanelXYAccept.Controls.Add(Me.ButtonXYAccept1)
        Me.PanelXYAccept.Location = New System.Drawing.Point(465, 34)
        Me.PanelXYAccept.Name = "PanelXYAccept"
        Me.PanelXYAccept.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYAccept.TabIndex = 5
        Me.PanelXYAccept.Visible = False
        '
        'LabelXYAccept3
        '
        Me.LabelXYAccept3.AutoSize = True
        Me.LabelXYAccept3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYAccept3.Location = New System.Drawing.Point(145, 346)
        Me.LabelXYAccept3.Name = "LabelXYAccept3"
        Me.LabelXYAccept3.Size = New System.Drawing.Size(247, 32)
        Me.LabelXYAccept3.TabIndex = 5
        Me.LabelXYAccept3.Text = "Do Not Accept These 99999 Data Points" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Return to Digiti" & _
            "zing Screen..."
        '
        'LabelXYAccept2
        '
        Me.LabelXYAccept2.AutoSize = True
        Me.LabelXYAccept2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYAccept2.Location = New System.Drawing.Point(145, 202)
        Me.LabelXYAccept2.Name = "LabelXYAccept2"
        Me.LabelXYAccept2.Size = New System.Drawing.Size(202, 32)
        Me.LabelXYAccept2.TabIndex = 4
        Me.LabelXYAccept2.Text = "Accept These 99999 Data Points" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Go To Graphing Screen.." & _
            "."
        '
        'LabelXYAccept1
        '
        Me.LabelXYAccept1.AutoSize = True
        Me.LabelXYAccept1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYAccept1.Location = New System.Drawing.Point(145, 57)
        Me.LabelXYAccept1.Name = "LabelXYAccept1"
        Me.LabelXYAccept1.Size = New System.Drawing.Size(202, 32)
        Me.LabelXYAccept1.TabIndex = 3
        Me.LabelXYAccept1.Text = "Accept These 99999 Data Points" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Return to Digiti" & _
            "zing Screen..."
        '
        'ButtonXYAccept3
        '
        Me.ButtonXYAccept3.BackgroundImage = My.Resources.Resources.btnXYAccept3
        Me.ButtonXYAccept3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonXYAccept3.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ButtonXYAccept3.FlatAppearance.BorderSize = 0
        Me.ButtonXYAccept3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAccept3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAccept3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYAccept3.Location = New System.Drawing.Point(10, 300)
        Me.ButtonXYAccept3.Name = "ButtonXYAccept3"
        Me.ButtonXYAccept3.Size = New System.Drawing.Size(125, 125)
        Me.ButtonXYAccept3.TabIndex = 2
        Me.ButtonXYAccept3.UseVisualStyleBackColor = True
        '
        'ButtonXYAccept2
        '
        Me.ButtonXYAccept2.BackgroundImage = My.Resources.Resources.btnXYAccept2
        Me.ButtonXYAccept2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonXYAccept2.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ButtonXYAccept2.FlatAppearance.BorderSize = 0
        Me.ButtonXYAccept2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAccept2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAccept2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYAccept2.Location = New System.Drawing.Point(10, 156)
        Me.ButtonXYAccept2.Name = "ButtonXYAccept2"
        Me.ButtonXYAccept2.Size = New System.Drawing.Size(125, 125)
        Me.ButtonXYAccept2.TabIndex = 1
        Me.ButtonXYAccept2.UseVisualStyleBackColor = True
        '
        'ButtonXYAccept1
        '
        Me.ButtonXYAccept1.BackgroundImage = My.Resources.Resources.btnXYAccept1
        Me.ButtonXYAccept1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonXYAccept1.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.ButtonXYAccept1.FlatAppearance.BorderSize = 0
        Me.ButtonXYAccept1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAccept1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAccept1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYAccept1.Location = New System.Drawing.Point(6, 11)
        Me.ButtonXYAccept1.Name = "ButtonXYAccept1"
        Me.ButtonXYAccept1.Size = New System.Drawing.Size(125, 125)
        Me.ButtonXYAccept1.TabIndex = 0
        Me.ButtonXYAccept1.UseVisualStyleBackColor = True
        '
        'LabelXYAccept0
        '
        Me.LabelXYAccept0.AutoSize = True
        Me.LabelXYAccept0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYAccept0.Location = New System.Drawing.Point(462, 5)
        Me.LabelXYAccept0.Name = "LabelXYAccept0"
        Me.LabelXYAccept0.Size = New System.Drawing.Size(55, 26)
        Me.LabelXYAccept0.TabIndex = 17
        Me.LabelXYAccept0.Text = "XYAccept" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "395,435"
        Me.LabelXYAccept0.Visible = False
        '
        'LabelXYBeginEnd0
        '
        Me.LabelXYBeginEnd0.AutoSize = True
        Me.LabelXYBeginEnd0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYBeginEnd0.Location = New System.Drawing.Point(184, 5)
        Me.LabelXYBeginEnd0.Name = "LabelXYBeginEnd0"
        Me.LabelXYBeginEnd0.Size = New System.Drawing.Size(67, 26)
        Me.LabelXYBeginEnd0.TabIndex = 18
        Me.LabelXYBeginEnd0.Text = "XYBeginEnd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "472, 456"
        Me.LabelXYBeginEnd0.Visible = False
        '
        'PanelXYBeginEnd
        '
        Me.PanelXYBeginEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYBeginEnd.Controls.Add(Me.LabelXYBeginEnd3)
        Me.PanelXYBeginEnd.Controls.Add(Me.PictureBoxXYBeginEnd)
        Me.PanelXYBeginEnd.Controls.Add(Me.ButtonXYBeginEndDisable)
        Me.PanelXYBeginEnd.Controls.Add(Me.ButtonXYBeginEndIgnore)
        Me.PanelXYBeginEnd.Controls.Add(Me.ButtonXYBeginEndReturn)
        Me.PanelXYBeginEnd.Controls.Add(Me.LabelXYBeginEnd1)
        Me.PanelXYBeginEnd.Controls.Add(Me.LabelXYBeginEnd2)
        Me.PanelXYBeginEnd.Location = New System.Drawing.Point(181, 34)
        Me.PanelXYBeginEnd.Name = "PanelXYBeginEnd"
        Me.PanelXYBeginEnd.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYBeginEnd.TabIndex = 2
        Me.PanelXYBeginEnd.Visible = False
        '
        'LabelXYBeginEnd3
        '
        Me.LabelXYBeginEnd3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBeginEnd3.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBeginEnd3.Location = New System.Drawing.Point(217, 69)
        Me.LabelXYBeginEnd3.Name = "LabelXYBeginEnd3"
        Me.LabelXYBeginEnd3.Size = New System.Drawing.Size(247, 348)
        Me.LabelXYBeginEnd3.TabIndex = 5
        Me.LabelXYBeginEnd3.Text = resources.GetString("LabelXYBeginEnd3.Text")
        '
        'PictureBoxXYBeginEnd
        '
        Me.PictureBoxXYBeginEnd.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxXYBeginEnd.BackgroundImage = My.Resources.Resources.xyBeginEnd
        Me.PictureBoxXYBeginEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYBeginEnd.Location = New System.Drawing.Point(8, 67)
        Me.PictureBoxXYBeginEnd.Name = "PictureBoxXYBeginEnd"
        Me.PictureBoxXYBeginEnd.Size = New System.Drawing.Size(200, 350)
        Me.PictureBoxXYBeginEnd.TabIndex = 0
        Me.PictureBoxXYBeginEnd.TabStop = False
        '
        'ButtonXYBeginEndDisable
        '
        Me.ButtonXYBeginEndDisable.Location = New System.Drawing.Point(299, 426)
        Me.ButtonXYBeginEndDisable.Name = "ButtonXYBeginEndDisable"
        Me.ButtonXYBeginEndDisable.Size = New System.Drawing.Size(95, 23)
        Me.ButtonXYBeginEndDisable.TabIndex = 2
        Me.ButtonXYBeginEndDisable.Text = "Disable Warning"
        Me.ButtonXYBeginEndDisable.UseVisualStyleBackColor = True
        '
        'ButtonXYBeginEndIgnore
        '
        Me.ButtonXYBeginEndIgnore.Location = New System.Drawing.Point(189, 426)
        Me.ButtonXYBeginEndIgnore.Name = "ButtonXYBeginEndIgnore"
        Me.ButtonXYBeginEndIgnore.Size = New System.Drawing.Size(95, 23)
        Me.ButtonXYBeginEndIgnore.TabIndex = 1
        Me.ButtonXYBeginEndIgnore.Text = "Ignore Warning"
        Me.ButtonXYBeginEndIgnore.UseVisualStyleBackColor = True
        '
        'ButtonXYBeginEndReturn
        '
        Me.ButtonXYBeginEndReturn.Location = New System.Drawing.Point(79, 426)
        Me.ButtonXYBeginEndReturn.Name = "ButtonXYBeginEndReturn"
        Me.ButtonXYBeginEndReturn.Size = New System.Drawing.Size(95, 23)
        Me.ButtonXYBeginEndReturn.TabIndex = 0
        Me.ButtonXYBeginEndReturn.Text = "Return to Setup"
        Me.ButtonXYBeginEndReturn.UseVisualStyleBackColor = True
        '
        'LabelXYBeginEnd1
        '
        Me.LabelXYBeginEnd1.AutoSize = True
        Me.LabelXYBeginEnd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBeginEnd1.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBeginEnd1.Location = New System.Drawing.Point(105, 4)
        Me.LabelXYBeginEnd1.Name = "LabelXYBeginEnd1"
        Me.LabelXYBeginEnd1.Size = New System.Drawing.Size(267, 20)
        Me.LabelXYBeginEnd1.TabIndex = 3
        Me.LabelXYBeginEnd1.Text = "Begin/End Vertical Axis Warning"
        '
        'LabelXYBeginEnd2
        '
        Me.LabelXYBeginEnd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYBeginEnd2.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYBeginEnd2.Location = New System.Drawing.Point(32, 25)
        Me.LabelXYBeginEnd2.Name = "LabelXYBeginEnd2"
        Me.LabelXYBeginEnd2.Size = New System.Drawing.Size(412, 40)
        Me.LabelXYBeginEnd2.TabIndex = 4
        Me.LabelXYBeginEnd2.Text = "It appears that the Begin Icon or End Icon may be located on a vertical axis line" & _
            ", which may interfere with automatic line following."
        Me.LabelXYBeginEnd2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelGraphSetColors
        '
        Me.PanelGraphSetColors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors6)
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors8)
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors5)
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors4)
        Me.PanelGraphSetColors.Controls.Add(Me.LabelGraphSetColors3)
        Me.PanelGraphSetColors.Controls.Add(Me.PanelGraphSetColorsSample)
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors3)
        Me.PanelGraphSetColors.Controls.Add(Me.ButtonGraphSetColorsDefault)
        Me.PanelGraphSetColors.Controls.Add(Me.ButtonGraphSetColorsOK)
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors7)
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors2)
        Me.PanelGraphSetColors.Controls.Add(Me.GroupBoxGraphSetColors1)
        Me.PanelGraphSetColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelGraphSetColors.Location = New System.Drawing.Point(3, 178)
        Me.PanelGraphSetColors.Name = "PanelGraphSetColors"
        Me.PanelGraphSetColors.Size = New System.Drawing.Size(80, 80)
        Me.PanelGraphSetColors.TabIndex = 6
        Me.PanelGraphSetColors.Visible = False
        '
        'GroupBoxGraphSetColors6
        '
        Me.GroupBoxGraphSetColors6.Controls.Add(Me.PictureBoxGraphSetColors6a)
        Me.GroupBoxGraphSetColors6.Controls.Add(Me.PictureBoxGraphSetColors6)
        Me.GroupBoxGraphSetColors6.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors6.Location = New System.Drawing.Point(10, 340)
        Me.GroupBoxGraphSetColors6.Name = "GroupBoxGraphSetColors6"
        Me.GroupBoxGraphSetColors6.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGraphSetColors6.TabIndex = 7
        Me.GroupBoxGraphSetColors6.TabStop = False
        Me.GroupBoxGraphSetColors6.Text = "Highlight Line Color"
        '
        'PictureBoxGraphSetColors6a
        '
        Me.PictureBoxGraphSetColors6a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors6a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGraphSetColors6a.Name = "PictureBoxGraphSetColors6a"
        Me.PictureBoxGraphSetColors6a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGraphSetColors6a.TabIndex = 6
        Me.PictureBoxGraphSetColors6a.TabStop = False
        '
        'PictureBoxGraphSetColors6
        '
        Me.PictureBoxGraphSetColors6.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxGraphSetColors6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors6.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors6.Name = "PictureBoxGraphSetColors6"
        Me.PictureBoxGraphSetColors6.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGraphSetColors6.TabIndex = 4
        Me.PictureBoxGraphSetColors6.TabStop = False
        '
        'GroupBoxGraphSetColors8
        '
        Me.GroupBoxGraphSetColors8.Controls.Add(Me.PictureBoxGraphSetColors8a)
        Me.GroupBoxGraphSetColors8.Controls.Add(Me.PictureBoxGraphSetColors8)
        Me.GroupBoxGraphSetColors8.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors8.Location = New System.Drawing.Point(315, 145)
        Me.GroupBoxGraphSetColors8.Name = "GroupBoxGraphSetColors8"
        Me.GroupBoxGraphSetColors8.Size = New System.Drawing.Size(195, 53)
        Me.GroupBoxGraphSetColors8.TabIndex = 9
        Me.GroupBoxGraphSetColors8.TabStop = False
        Me.GroupBoxGraphSetColors8.Text = "Data Line Size"
        '
        'PictureBoxGraphSetColors8a
        '
        Me.PictureBoxGraphSetColors8a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors8a.Location = New System.Drawing.Point(12, 45)
        Me.PictureBoxGraphSetColors8a.Name = "PictureBoxGraphSetColors8a"
        Me.PictureBoxGraphSetColors8a.Size = New System.Drawing.Size(10, 2)
        Me.PictureBoxGraphSetColors8a.TabIndex = 7
        Me.PictureBoxGraphSetColors8a.TabStop = False
        '
        'PictureBoxGraphSetColors8
        '
        Me.PictureBoxGraphSetColors8.BackgroundImage = My.Resources.Resources.xyMessageColors4
        Me.PictureBoxGraphSetColors8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors8.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors8.Name = "PictureBoxGraphSetColors8"
        Me.PictureBoxGraphSetColors8.Size = New System.Drawing.Size(181, 26)
        Me.PictureBoxGraphSetColors8.TabIndex = 6
        Me.PictureBoxGraphSetColors8.TabStop = False
        '
        'GroupBoxGraphSetColors5
        '
        Me.GroupBoxGraphSetColors5.Controls.Add(Me.PictureBoxGraphSetColors5a)
        Me.GroupBoxGraphSetColors5.Controls.Add(Me.PictureBoxGraphSetColors5)
        Me.GroupBoxGraphSetColors5.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors5.Location = New System.Drawing.Point(10, 275)
        Me.GroupBoxGraphSetColors5.Name = "GroupBoxGraphSetColors5"
        Me.GroupBoxGraphSetColors5.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGraphSetColors5.TabIndex = 6
        Me.GroupBoxGraphSetColors5.TabStop = False
        Me.GroupBoxGraphSetColors5.Text = "Highlight Point Color"
        '
        'PictureBoxGraphSetColors5a
        '
        Me.PictureBoxGraphSetColors5a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors5a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGraphSetColors5a.Name = "PictureBoxGraphSetColors5a"
        Me.PictureBoxGraphSetColors5a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGraphSetColors5a.TabIndex = 6
        Me.PictureBoxGraphSetColors5a.TabStop = False
        '
        'PictureBoxGraphSetColors5
        '
        Me.PictureBoxGraphSetColors5.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxGraphSetColors5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors5.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors5.Name = "PictureBoxGraphSetColors5"
        Me.PictureBoxGraphSetColors5.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGraphSetColors5.TabIndex = 4
        Me.PictureBoxGraphSetColors5.TabStop = False
        '
        'GroupBoxGraphSetColors4
        '
        Me.GroupBoxGraphSetColors4.Controls.Add(Me.PictureBoxGraphSetColors4a)
        Me.GroupBoxGraphSetColors4.Controls.Add(Me.PictureBoxGraphSetColors4)
        Me.GroupBoxGraphSetColors4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors4.Location = New System.Drawing.Point(10, 210)
        Me.GroupBoxGraphSetColors4.Name = "GroupBoxGraphSetColors4"
        Me.GroupBoxGraphSetColors4.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGraphSetColors4.TabIndex = 5
        Me.GroupBoxGraphSetColors4.TabStop = False
        Me.GroupBoxGraphSetColors4.Text = "Cursor Color"
        '
        'PictureBoxGraphSetColors4a
        '
        Me.PictureBoxGraphSetColors4a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors4a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGraphSetColors4a.Name = "PictureBoxGraphSetColors4a"
        Me.PictureBoxGraphSetColors4a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGraphSetColors4a.TabIndex = 6
        Me.PictureBoxGraphSetColors4a.TabStop = False
        '
        'PictureBoxGraphSetColors4
        '
        Me.PictureBoxGraphSetColors4.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxGraphSetColors4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors4.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors4.Name = "PictureBoxGraphSetColors4"
        Me.PictureBoxGraphSetColors4.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGraphSetColors4.TabIndex = 4
        Me.PictureBoxGraphSetColors4.TabStop = False
        '
        'LabelGraphSetColors3
        '
        Me.LabelGraphSetColors3.AutoSize = True
        Me.LabelGraphSetColors3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelGraphSetColors3.Location = New System.Drawing.Point(421, 207)
        Me.LabelGraphSetColors3.Name = "LabelGraphSetColors3"
        Me.LabelGraphSetColors3.Size = New System.Drawing.Size(50, 15)
        Me.LabelGraphSetColors3.TabIndex = 10
        Me.LabelGraphSetColors3.Text = "Sample"
        '
        'PanelGraphSetColorsSample
        '
        Me.PanelGraphSetColorsSample.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PanelGraphSetColorsSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelGraphSetColorsSample.Controls.Add(Me.PictureBoxGraphSample2)
        Me.PanelGraphSetColorsSample.Controls.Add(Me.PictureBoxGraphSample1)
        Me.PanelGraphSetColorsSample.Controls.Add(Me.LabelGraphSetColors2)
        Me.PanelGraphSetColorsSample.Controls.Add(Me.LabelGraphSetColors1)
        Me.PanelGraphSetColorsSample.Location = New System.Drawing.Point(424, 225)
        Me.PanelGraphSetColorsSample.Name = "PanelGraphSetColorsSample"
        Me.PanelGraphSetColorsSample.Size = New System.Drawing.Size(80, 95)
        Me.PanelGraphSetColorsSample.TabIndex = 11
        '
        'PictureBoxGraphSample2
        '
        Me.PictureBoxGraphSample2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBoxGraphSample2.Location = New System.Drawing.Point(39, 43)
        Me.PictureBoxGraphSample2.Name = "PictureBoxGraphSample2"
        Me.PictureBoxGraphSample2.Size = New System.Drawing.Size(2, 18)
        Me.PictureBoxGraphSample2.TabIndex = 43
        Me.PictureBoxGraphSample2.TabStop = False
        '
        'PictureBoxGraphSample1
        '
        Me.PictureBoxGraphSample1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBoxGraphSample1.Location = New System.Drawing.Point(24, 30)
        Me.PictureBoxGraphSample1.Name = "PictureBoxGraphSample1"
        Me.PictureBoxGraphSample1.Size = New System.Drawing.Size(30, 5)
        Me.PictureBoxGraphSample1.TabIndex = 42
        Me.PictureBoxGraphSample1.TabStop = False
        '
        'LabelGraphSetColors2
        '
        Me.LabelGraphSetColors2.BackColor = System.Drawing.Color.Transparent
        Me.LabelGraphSetColors2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphSetColors2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelGraphSetColors2.Location = New System.Drawing.Point(5, 63)
        Me.LabelGraphSetColors2.Name = "LabelGraphSetColors2"
        Me.LabelGraphSetColors2.Size = New System.Drawing.Size(73, 25)
        Me.LabelGraphSetColors2.TabIndex = 1
        Me.LabelGraphSetColors2.Text = "|||||||"
        Me.LabelGraphSetColors2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelGraphSetColors1
        '
        Me.LabelGraphSetColors1.BackColor = System.Drawing.Color.Transparent
        Me.LabelGraphSetColors1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphSetColors1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelGraphSetColors1.Location = New System.Drawing.Point(4, -7)
        Me.LabelGraphSetColors1.Name = "LabelGraphSetColors1"
        Me.LabelGraphSetColors1.Size = New System.Drawing.Size(75, 42)
        Me.LabelGraphSetColors1.TabIndex = 0
        Me.LabelGraphSetColors1.Text = "•"
        Me.LabelGraphSetColors1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxGraphSetColors3
        '
        Me.GroupBoxGraphSetColors3.Controls.Add(Me.PictureBoxGraphSetColors3a)
        Me.GroupBoxGraphSetColors3.Controls.Add(Me.PictureBoxGraphSetColors3)
        Me.GroupBoxGraphSetColors3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors3.Location = New System.Drawing.Point(10, 145)
        Me.GroupBoxGraphSetColors3.Name = "GroupBoxGraphSetColors3"
        Me.GroupBoxGraphSetColors3.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGraphSetColors3.TabIndex = 4
        Me.GroupBoxGraphSetColors3.TabStop = False
        Me.GroupBoxGraphSetColors3.Text = "Data Line Color"
        '
        'PictureBoxGraphSetColors3a
        '
        Me.PictureBoxGraphSetColors3a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors3a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGraphSetColors3a.Name = "PictureBoxGraphSetColors3a"
        Me.PictureBoxGraphSetColors3a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGraphSetColors3a.TabIndex = 6
        Me.PictureBoxGraphSetColors3a.TabStop = False
        '
        'PictureBoxGraphSetColors3
        '
        Me.PictureBoxGraphSetColors3.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxGraphSetColors3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors3.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors3.Name = "PictureBoxGraphSetColors3"
        Me.PictureBoxGraphSetColors3.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGraphSetColors3.TabIndex = 4
        Me.PictureBoxGraphSetColors3.TabStop = False
        '
        'ButtonGraphSetColorsDefault
        '
        Me.ButtonGraphSetColorsDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ButtonGraphSetColorsDefault.Location = New System.Drawing.Point(433, 42)
        Me.ButtonGraphSetColorsDefault.Name = "ButtonGraphSetColorsDefault"
        Me.ButtonGraphSetColorsDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphSetColorsDefault.TabIndex = 1
        Me.ButtonGraphSetColorsDefault.Text = "Default"
        Me.ButtonGraphSetColorsDefault.UseVisualStyleBackColor = True
        '
        'ButtonGraphSetColorsOK
        '
        Me.ButtonGraphSetColorsOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ButtonGraphSetColorsOK.Location = New System.Drawing.Point(433, 10)
        Me.ButtonGraphSetColorsOK.Name = "ButtonGraphSetColorsOK"
        Me.ButtonGraphSetColorsOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphSetColorsOK.TabIndex = 0
        Me.ButtonGraphSetColorsOK.Text = "OK"
        Me.ButtonGraphSetColorsOK.UseVisualStyleBackColor = True
        '
        'GroupBoxGraphSetColors7
        '
        Me.GroupBoxGraphSetColors7.Controls.Add(Me.PictureBoxGraphSetColors7a)
        Me.GroupBoxGraphSetColors7.Controls.Add(Me.PictureBoxGraphSetColors7)
        Me.GroupBoxGraphSetColors7.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors7.Location = New System.Drawing.Point(315, 80)
        Me.GroupBoxGraphSetColors7.Name = "GroupBoxGraphSetColors7"
        Me.GroupBoxGraphSetColors7.Size = New System.Drawing.Size(195, 53)
        Me.GroupBoxGraphSetColors7.TabIndex = 8
        Me.GroupBoxGraphSetColors7.TabStop = False
        Me.GroupBoxGraphSetColors7.Text = "Data Point Size"
        '
        'PictureBoxGraphSetColors7a
        '
        Me.PictureBoxGraphSetColors7a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors7a.Location = New System.Drawing.Point(12, 45)
        Me.PictureBoxGraphSetColors7a.Name = "PictureBoxGraphSetColors7a"
        Me.PictureBoxGraphSetColors7a.Size = New System.Drawing.Size(10, 2)
        Me.PictureBoxGraphSetColors7a.TabIndex = 7
        Me.PictureBoxGraphSetColors7a.TabStop = False
        '
        'PictureBoxGraphSetColors7
        '
        Me.PictureBoxGraphSetColors7.BackgroundImage = My.Resources.Resources.xyMessageColors3
        Me.PictureBoxGraphSetColors7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors7.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors7.Name = "PictureBoxGraphSetColors7"
        Me.PictureBoxGraphSetColors7.Size = New System.Drawing.Size(181, 26)
        Me.PictureBoxGraphSetColors7.TabIndex = 6
        Me.PictureBoxGraphSetColors7.TabStop = False
        '
        'GroupBoxGraphSetColors2
        '
        Me.GroupBoxGraphSetColors2.Controls.Add(Me.PictureBoxGraphSetColors2a)
        Me.GroupBoxGraphSetColors2.Controls.Add(Me.PictureBoxGraphSetColors2)
        Me.GroupBoxGraphSetColors2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors2.Location = New System.Drawing.Point(10, 80)
        Me.GroupBoxGraphSetColors2.Name = "GroupBoxGraphSetColors2"
        Me.GroupBoxGraphSetColors2.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGraphSetColors2.TabIndex = 3
        Me.GroupBoxGraphSetColors2.TabStop = False
        Me.GroupBoxGraphSetColors2.Text = "Data Point Color"
        '
        'PictureBoxGraphSetColors2a
        '
        Me.PictureBoxGraphSetColors2a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors2a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGraphSetColors2a.Name = "PictureBoxGraphSetColors2a"
        Me.PictureBoxGraphSetColors2a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGraphSetColors2a.TabIndex = 6
        Me.PictureBoxGraphSetColors2a.TabStop = False
        '
        'PictureBoxGraphSetColors2
        '
        Me.PictureBoxGraphSetColors2.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxGraphSetColors2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors2.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors2.Name = "PictureBoxGraphSetColors2"
        Me.PictureBoxGraphSetColors2.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGraphSetColors2.TabIndex = 4
        Me.PictureBoxGraphSetColors2.TabStop = False
        '
        'GroupBoxGraphSetColors1
        '
        Me.GroupBoxGraphSetColors1.Controls.Add(Me.PictureBoxGraphSetColors1a)
        Me.GroupBoxGraphSetColors1.Controls.Add(Me.PictureBoxGraphSetColors1)
        Me.GroupBoxGraphSetColors1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSetColors1.Location = New System.Drawing.Point(10, 15)
        Me.GroupBoxGraphSetColors1.Name = "GroupBoxGraphSetColors1"
        Me.GroupBoxGraphSetColors1.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGraphSetColors1.TabIndex = 2
        Me.GroupBoxGraphSetColors1.TabStop = False
        Me.GroupBoxGraphSetColors1.Text = "Background Color"
        '
        'PictureBoxGraphSetColors1a
        '
        Me.PictureBoxGraphSetColors1a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGraphSetColors1a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGraphSetColors1a.Name = "PictureBoxGraphSetColors1a"
        Me.PictureBoxGraphSetColors1a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGraphSetColors1a.TabIndex = 5
        Me.PictureBoxGraphSetColors1a.TabStop = False
        '
        'PictureBoxGraphSetColors1
        '
        Me.PictureBoxGraphSetColors1.BackgroundImage = My.Resources.Resources.xyMessageColors2
        Me.PictureBoxGraphSetColors1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGraphSetColors1.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGraphSetColors1.Name = "PictureBoxGraphSetColors1"
        Me.PictureBoxGraphSetColors1.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGraphSetColors1.TabIndex = 4
        Me.PictureBoxGraphSetColors1.TabStop = False
        '
        'LabelGraphSetColors0
        '
        Me.LabelGraphSetColors0.AutoSize = True
        Me.LabelGraphSetColors0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGraphSetColors0.Location = New System.Drawing.Point(2, 148)
        Me.LabelGraphSetColors0.Name = "LabelGraphSetColors0"
        Me.LabelGraphSetColors0.Size = New System.Drawing.Size(76, 26)
        Me.LabelGraphSetColors0.TabIndex = 40
        Me.LabelGraphSetColors0.Text = "GraphSetColor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "523,400"
        Me.LabelGraphSetColors0.Visible = False
        '
        'PanelGraphInsertEdit
        '
        Me.PanelGraphInsertEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphInsertEdit.Controls.Add(Me.ButtonGraphInsertEditCancel)
        Me.PanelGraphInsertEdit.Controls.Add(Me.ButtonGraphInsertEditOK)
        Me.PanelGraphInsertEdit.Controls.Add(Me.GroupBoxGraphInsertEdit)
        Me.PanelGraphInsertEdit.Controls.Add(Me.TextBoxInsertEdit2)
        Me.PanelGraphInsertEdit.Controls.Add(Me.TextBoxInsertEdit1)
        Me.PanelGraphInsertEdit.Controls.Add(Me.LabelGraphInsertEdit2)
        Me.PanelGraphInsertEdit.Controls.Add(Me.LabelGraphInsertEdit1)
        Me.PanelGraphInsertEdit.Controls.Add(Me.LabelGraphInsertEditTitle)
        Me.PanelGraphInsertEdit.Location = New System.Drawing.Point(90, 177)
        Me.PanelGraphInsertEdit.Name = "PanelGraphInsertEdit"
        Me.PanelGraphInsertEdit.Size = New System.Drawing.Size(80, 80)
        Me.PanelGraphInsertEdit.TabIndex = 7
        Me.PanelGraphInsertEdit.Visible = False
        '
        'ButtonGraphInsertEditCancel
        '
        Me.ButtonGraphInsertEditCancel.Location = New System.Drawing.Point(95, 158)
        Me.ButtonGraphInsertEditCancel.Name = "ButtonGraphInsertEditCancel"
        Me.ButtonGraphInsertEditCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphInsertEditCancel.TabIndex = 1
        Me.ButtonGraphInsertEditCancel.Text = "Cancel"
        Me.ButtonGraphInsertEditCancel.UseVisualStyleBackColor = True
        '
        'ButtonGraphInsertEditOK
        '
        Me.ButtonGraphInsertEditOK.Location = New System.Drawing.Point(11, 158)
        Me.ButtonGraphInsertEditOK.Name = "ButtonGraphInsertEditOK"
        Me.ButtonGraphInsertEditOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphInsertEditOK.TabIndex = 0
        Me.ButtonGraphInsertEditOK.Text = "OK"
        Me.ButtonGraphInsertEditOK.UseVisualStyleBackColor = True
        '
        'GroupBoxGraphInsertEdit
        '
        Me.GroupBoxGraphInsertEdit.Controls.Add(Me.RadioButtonGraphInsertEdit2)
        Me.GroupBoxGraphInsertEdit.Controls.Add(Me.RadioButtonGraphInsertEdit1)
        Me.GroupBoxGraphInsertEdit.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphInsertEdit.Location = New System.Drawing.Point(11, 90)
        Me.GroupBoxGraphInsertEdit.Name = "GroupBoxGraphInsertEdit"
        Me.GroupBoxGraphInsertEdit.Size = New System.Drawing.Size(159, 54)
        Me.GroupBoxGraphInsertEdit.TabIndex = 6
        Me.GroupBoxGraphInsertEdit.TabStop = False
        Me.GroupBoxGraphInsertEdit.Text = "Insert Mode"
        '
        'RadioButtonGraphInsertEdit2
        '
        Me.RadioButtonGraphInsertEdit2.AutoSize = True
        Me.RadioButtonGraphInsertEdit2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphInsertEdit2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphInsertEdit2.Name = "RadioButtonGraphInsertEdit2"
        Me.RadioButtonGraphInsertEdit2.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonGraphInsertEdit2.TabIndex = 1
        Me.RadioButtonGraphInsertEdit2.TabStop = True
        Me.RadioButtonGraphInsertEdit2.Text = "Mouse"
        Me.RadioButtonGraphInsertEdit2.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphInsertEdit1
        '
        Me.RadioButtonGraphInsertEdit1.AutoSize = True
        Me.RadioButtonGraphInsertEdit1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphInsertEdit1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphInsertEdit1.Name = "RadioButtonGraphInsertEdit1"
        Me.RadioButtonGraphInsertEdit1.Size = New System.Drawing.Size(70, 17)
        Me.RadioButtonGraphInsertEdit1.TabIndex = 0
        Me.RadioButtonGraphInsertEdit1.TabStop = True
        Me.RadioButtonGraphInsertEdit1.Text = "Keyboard"
        Me.RadioButtonGraphInsertEdit1.UseVisualStyleBackColor = True
        '
        'TextBoxInsertEdit2
        '
        Me.TextBoxInsertEdit2.Location = New System.Drawing.Point(28, 60)
        Me.TextBoxInsertEdit2.Name = "TextBoxInsertEdit2"
        Me.TextBoxInsertEdit2.Size = New System.Drawing.Size(142, 20)
        Me.TextBoxInsertEdit2.TabIndex = 5
        '
        'TextBoxInsertEdit1
        '
        Me.TextBoxInsertEdit1.Location = New System.Drawing.Point(28, 34)
        Me.TextBoxInsertEdit1.Name = "TextBoxInsertEdit1"
        Me.TextBoxInsertEdit1.Size = New System.Drawing.Size(142, 20)
        Me.TextBoxInsertEdit1.TabIndex = 3
        '
        'LabelGraphInsertEdit2
        '
        Me.LabelGraphInsertEdit2.AutoSize = True
        Me.LabelGraphInsertEdit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphInsertEdit2.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphInsertEdit2.Location = New System.Drawing.Point(8, 62)
        Me.LabelGraphInsertEdit2.Name = "LabelGraphInsertEdit2"
        Me.LabelGraphInsertEdit2.Size = New System.Drawing.Size(17, 15)
        Me.LabelGraphInsertEdit2.TabIndex = 4
        Me.LabelGraphInsertEdit2.Text = "Y:"
        '
        'LabelGraphInsertEdit1
        '
        Me.LabelGraphInsertEdit1.AutoSize = True
        Me.LabelGraphInsertEdit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphInsertEdit1.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphInsertEdit1.Location = New System.Drawing.Point(8, 35)
        Me.LabelGraphInsertEdit1.Name = "LabelGraphInsertEdit1"
        Me.LabelGraphInsertEdit1.Size = New System.Drawing.Size(18, 15)
        Me.LabelGraphInsertEdit1.TabIndex = 2
        Me.LabelGraphInsertEdit1.Text = "X:"
        '
        'LabelGraphInsertEditTitle
        '
        Me.LabelGraphInsertEditTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphInsertEditTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphInsertEditTitle.Location = New System.Drawing.Point(2, 4)
        Me.LabelGraphInsertEditTitle.Name = "LabelGraphInsertEditTitle"
        Me.LabelGraphInsertEditTitle.Size = New System.Drawing.Size(178, 20)
        Me.LabelGraphInsertEditTitle.TabIndex = 7
        Me.LabelGraphInsertEditTitle.Text = "Insert/Edit Point"
        Me.LabelGraphInsertEditTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelGraphInsertEdit0
        '
        Me.LabelGraphInsertEdit0.AutoSize = True
        Me.LabelGraphInsertEdit0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGraphInsertEdit0.Location = New System.Drawing.Point(87, 148)
        Me.LabelGraphInsertEdit0.Name = "LabelGraphInsertEdit0"
        Me.LabelGraphInsertEdit0.Size = New System.Drawing.Size(85, 26)
        Me.LabelGraphInsertEdit0.TabIndex = 41
        Me.LabelGraphInsertEdit0.Text = "GraphInsert/Edit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "182,190"
        Me.LabelGraphInsertEdit0.Visible = False
        '
        'PanelGraphSort
        '
        Me.PanelGraphSort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphSort.Controls.Add(Me.ButtonGraphSortCancel)
        Me.PanelGraphSort.Controls.Add(Me.ButtonGraphSortOK)
        Me.PanelGraphSort.Controls.Add(Me.GroupBoxGraphSort)
        Me.PanelGraphSort.Controls.Add(Me.LabelGraphSortTitle)
        Me.PanelGraphSort.Location = New System.Drawing.Point(180, 177)
        Me.PanelGraphSort.Name = "PanelGraphSort"
        Me.PanelGraphSort.Size = New System.Drawing.Size(80, 80)
        Me.PanelGraphSort.TabIndex = 8
        Me.PanelGraphSort.Visible = False
        '
        'ButtonGraphSortCancel
        '
        Me.ButtonGraphSortCancel.Location = New System.Drawing.Point(90, 96)
        Me.ButtonGraphSortCancel.Name = "ButtonGraphSortCancel"
        Me.ButtonGraphSortCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphSortCancel.TabIndex = 1
        Me.ButtonGraphSortCancel.Text = "Cancel"
        Me.ButtonGraphSortCancel.UseVisualStyleBackColor = True
        '
        'ButtonGraphSortOK
        '
        Me.ButtonGraphSortOK.Location = New System.Drawing.Point(6, 96)
        Me.ButtonGraphSortOK.Name = "ButtonGraphSortOK"
        Me.ButtonGraphSortOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphSortOK.TabIndex = 0
        Me.ButtonGraphSortOK.Text = "OK"
        Me.ButtonGraphSortOK.UseVisualStyleBackColor = True
        '
        'GroupBoxGraphSort
        '
        Me.GroupBoxGraphSort.Controls.Add(Me.RadioButtonGraphSort2)
        Me.GroupBoxGraphSort.Controls.Add(Me.RadioButtonGraphSort1)
        Me.GroupBoxGraphSort.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSort.Location = New System.Drawing.Point(8, 30)
        Me.GroupBoxGraphSort.Name = "GroupBoxGraphSort"
        Me.GroupBoxGraphSort.Size = New System.Drawing.Size(157, 54)
        Me.GroupBoxGraphSort.TabIndex = 2
        Me.GroupBoxGraphSort.TabStop = False
        Me.GroupBoxGraphSort.Text = "X Sort Order"
        '
        'RadioButtonGraphSort2
        '
        Me.RadioButtonGraphSort2.AutoSize = True
        Me.RadioButtonGraphSort2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSort2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphSort2.Name = "RadioButtonGraphSort2"
        Me.RadioButtonGraphSort2.Size = New System.Drawing.Size(82, 17)
        Me.RadioButtonGraphSort2.TabIndex = 1
        Me.RadioButtonGraphSort2.TabStop = True
        Me.RadioButtonGraphSort2.Text = "High to Low"
        Me.RadioButtonGraphSort2.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphSort1
        '
        Me.RadioButtonGraphSort1.AutoSize = True
        Me.RadioButtonGraphSort1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSort1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphSort1.Name = "RadioButtonGraphSort1"
        Me.RadioButtonGraphSort1.Size = New System.Drawing.Size(82, 17)
        Me.RadioButtonGraphSort1.TabIndex = 0
        Me.RadioButtonGraphSort1.TabStop = True
        Me.RadioButtonGraphSort1.Text = "Low to High"
        Me.RadioButtonGraphSort1.UseVisualStyleBackColor = True
        '
        'LabelGraphSortTitle
        '
        Me.LabelGraphSortTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphSortTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphSortTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelGraphSortTitle.Name = "LabelGraphSortTitle"
        Me.LabelGraphSortTitle.Size = New System.Drawing.Size(161, 20)
        Me.LabelGraphSortTitle.TabIndex = 3
        Me.LabelGraphSortTitle.Text = "Sort X Data"
        Me.LabelGraphSortTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelGraphSort0
        '
        Me.LabelGraphSort0.AutoSize = True
        Me.LabelGraphSort0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGraphSort0.Location = New System.Drawing.Point(177, 148)
        Me.LabelGraphSort0.Name = "LabelGraphSort0"
        Me.LabelGraphSort0.Size = New System.Drawing.Size(55, 26)
        Me.LabelGraphSort0.TabIndex = 45
        Me.LabelGraphSort0.Text = "GraphSort" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "172,128"
        Me.LabelGraphSort0.Visible = False
        '
        'LabelGraphScale0
        '
        Me.LabelGraphScale0.AutoSize = True
        Me.LabelGraphScale0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGraphScale0.Location = New System.Drawing.Point(273, 148)
        Me.LabelGraphScale0.Name = "LabelGraphScale0"
        Me.LabelGraphScale0.Size = New System.Drawing.Size(63, 26)
        Me.LabelGraphScale0.TabIndex = 46
        Me.LabelGraphScale0.Text = "GraphScale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "231,285"
        Me.LabelGraphScale0.Visible = False
        '
        'PanelGraphScale
        '
        Me.PanelGraphScale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphScale.Controls.Add(Me.TextBoxScale4)
        Me.PanelGraphScale.Controls.Add(Me.TextBoxScale3)
        Me.PanelGraphScale.Controls.Add(Me.LabelGraphScale4)
        Me.PanelGraphScale.Controls.Add(Me.LabelGraphScale3)
        Me.PanelGraphScale.Controls.Add(Me.ButtonGraphScaleFull)
        Me.PanelGraphScale.Controls.Add(Me.ButtonGraphScaleCancel)
        Me.PanelGraphScale.Controls.Add(Me.ButtonGraphScaleOK)
        Me.PanelGraphScale.Controls.Add(Me.GroupBoxGraphScale)
        Me.PanelGraphScale.Controls.Add(Me.TextBoxScale2)
        Me.PanelGraphScale.Controls.Add(Me.TextBoxScale1)
        Me.PanelGraphScale.Controls.Add(Me.LabelGraphScale2)
        Me.PanelGraphScale.Controls.Add(Me.LabelGraphScale1)
        Me.PanelGraphScale.Controls.Add(Me.LabelGraphScaleTitle)
        Me.PanelGraphScale.Location = New System.Drawing.Point(270, 177)
        Me.PanelGraphScale.Name = "PanelGraphScale"
        Me.PanelGraphScale.Size = New System.Drawing.Size(80, 80)
        Me.PanelGraphScale.TabIndex = 9
        Me.PanelGraphScale.Visible = False
        '
        'TextBoxScale4
        '
        Me.TextBoxScale4.Location = New System.Drawing.Point(54, 121)
        Me.TextBoxScale4.Name = "TextBoxScale4"
        Me.TextBoxScale4.Size = New System.Drawing.Size(165, 20)
        Me.TextBoxScale4.TabIndex = 11
        '
        'TextBoxScale3
        '
        Me.TextBoxScale3.Location = New System.Drawing.Point(54, 95)
        Me.TextBoxScale3.Name = "TextBoxScale3"
        Me.TextBoxScale3.Size = New System.Drawing.Size(165, 20)
        Me.TextBoxScale3.TabIndex = 9
        '
        'LabelGraphScale4
        '
        Me.LabelGraphScale4.AutoSize = True
        Me.LabelGraphScale4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphScale4.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphScale4.Location = New System.Drawing.Point(9, 123)
        Me.LabelGraphScale4.Name = "LabelGraphScale4"
        Me.LabelGraphScale4.Size = New System.Drawing.Size(44, 15)
        Me.LabelGraphScale4.TabIndex = 10
        Me.LabelGraphScale4.Text = "Y max:"
        '
        'LabelGraphScale3
        '
        Me.LabelGraphScale3.AutoSize = True
        Me.LabelGraphScale3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphScale3.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphScale3.Location = New System.Drawing.Point(9, 96)
        Me.LabelGraphScale3.Name = "LabelGraphScale3"
        Me.LabelGraphScale3.Size = New System.Drawing.Size(41, 15)
        Me.LabelGraphScale3.TabIndex = 8
        Me.LabelGraphScale3.Text = "Y min:"
        '
        'ButtonGraphScaleFull
        '
        Me.ButtonGraphScaleFull.Location = New System.Drawing.Point(83, 255)
        Me.ButtonGraphScaleFull.Name = "ButtonGraphScaleFull"
        Me.ButtonGraphScaleFull.Size = New System.Drawing.Size(65, 23)
        Me.ButtonGraphScaleFull.TabIndex = 2
        Me.ButtonGraphScaleFull.Text = "Full Scale"
        Me.ButtonGraphScaleFull.UseVisualStyleBackColor = True
        '
        'ButtonGraphScaleCancel
        '
        Me.ButtonGraphScaleCancel.Location = New System.Drawing.Point(154, 255)
        Me.ButtonGraphScaleCancel.Name = "ButtonGraphScaleCancel"
        Me.ButtonGraphScaleCancel.Size = New System.Drawing.Size(65, 23)
        Me.ButtonGraphScaleCancel.TabIndex = 3
        Me.ButtonGraphScaleCancel.Text = "Cancel"
        Me.ButtonGraphScaleCancel.UseVisualStyleBackColor = True
        '
        'ButtonGraphScaleOK
        '
        Me.ButtonGraphScaleOK.Location = New System.Drawing.Point(11, 255)
        Me.ButtonGraphScaleOK.Name = "ButtonGraphScaleOK"
        Me.ButtonGraphScaleOK.Size = New System.Drawing.Size(65, 23)
        Me.ButtonGraphScaleOK.TabIndex = 1
        Me.ButtonGraphScaleOK.Text = "OK"
        Me.ButtonGraphScaleOK.UseVisualStyleBackColor = True
        '
        'GroupBoxGraphScale
        '
        Me.GroupBoxGraphScale.Controls.Add(Me.RadioButtonGraphScale4)
        Me.GroupBoxGraphScale.Controls.Add(Me.RadioButtonGraphScale3)
        Me.GroupBoxGraphScale.Controls.Add(Me.RadioButtonGraphScale2)
        Me.GroupBoxGraphScale.Controls.Add(Me.RadioButtonGraphScale1)
        Me.GroupBoxGraphScale.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphScale.Location = New System.Drawing.Point(11, 156)
        Me.GroupBoxGraphScale.Name = "GroupBoxGraphScale"
        Me.GroupBoxGraphScale.Size = New System.Drawing.Size(208, 88)
        Me.GroupBoxGraphScale.TabIndex = 12
        Me.GroupBoxGraphScale.TabStop = False
        Me.GroupBoxGraphScale.Text = "Scale Type"
        '
        'RadioButtonGraphScale4
        '
        Me.RadioButtonGraphScale4.AutoSize = True
        Me.RadioButtonGraphScale4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphScale4.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonGraphScale4.Name = "RadioButtonGraphScale4"
        Me.RadioButtonGraphScale4.Size = New System.Drawing.Size(64, 17)
        Me.RadioButtonGraphScale4.TabIndex = 3
        Me.RadioButtonGraphScale4.TabStop = True
        Me.RadioButtonGraphScale4.Text = "Log-Log"
        Me.RadioButtonGraphScale4.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphScale3
        '
        Me.RadioButtonGraphScale3.AutoSize = True
        Me.RadioButtonGraphScale3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphScale3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonGraphScale3.Name = "RadioButtonGraphScale3"
        Me.RadioButtonGraphScale3.Size = New System.Drawing.Size(117, 17)
        Me.RadioButtonGraphScale3.TabIndex = 2
        Me.RadioButtonGraphScale3.TabStop = True
        Me.RadioButtonGraphScale3.Text = "Semi-Log (Y-Linear)"
        Me.RadioButtonGraphScale3.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphScale2
        '
        Me.RadioButtonGraphScale2.AutoSize = True
        Me.RadioButtonGraphScale2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphScale2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphScale2.Name = "RadioButtonGraphScale2"
        Me.RadioButtonGraphScale2.Size = New System.Drawing.Size(117, 17)
        Me.RadioButtonGraphScale2.TabIndex = 1
        Me.RadioButtonGraphScale2.TabStop = True
        Me.RadioButtonGraphScale2.Text = "Semi-Log (X-Linear)"
        Me.RadioButtonGraphScale2.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphScale1
        '
        Me.RadioButtonGraphScale1.AutoSize = True
        Me.RadioButtonGraphScale1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphScale1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphScale1.Name = "RadioButtonGraphScale1"
        Me.RadioButtonGraphScale1.Size = New System.Drawing.Size(54, 17)
        Me.RadioButtonGraphScale1.TabIndex = 0
        Me.RadioButtonGraphScale1.TabStop = True
        Me.RadioButtonGraphScale1.Text = "Linear"
        Me.RadioButtonGraphScale1.UseVisualStyleBackColor = True
        '
        'TextBoxScale2
        '
        Me.TextBoxScale2.Location = New System.Drawing.Point(53, 60)
        Me.TextBoxScale2.Name = "TextBoxScale2"
        Me.TextBoxScale2.Size = New System.Drawing.Size(166, 20)
        Me.TextBoxScale2.TabIndex = 7
        '
        'TextBoxScale1
        '
        Me.TextBoxScale1.Location = New System.Drawing.Point(53, 34)
        Me.TextBoxScale1.Name = "TextBoxScale1"
        Me.TextBoxScale1.Size = New System.Drawing.Size(166, 20)
        Me.TextBoxScale1.TabIndex = 5
        '
        'LabelGraphScale2
        '
        Me.LabelGraphScale2.AutoSize = True
        Me.LabelGraphScale2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphScale2.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphScale2.Location = New System.Drawing.Point(8, 62)
        Me.LabelGraphScale2.Name = "LabelGraphScale2"
        Me.LabelGraphScale2.Size = New System.Drawing.Size(45, 15)
        Me.LabelGraphScale2.TabIndex = 6
        Me.LabelGraphScale2.Text = "X max:"
        '
        'LabelGraphScale1
        '
        Me.LabelGraphScale1.AutoSize = True
        Me.LabelGraphScale1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphScale1.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphScale1.Location = New System.Drawing.Point(8, 35)
        Me.LabelGraphScale1.Name = "LabelGraphScale1"
        Me.LabelGraphScale1.Size = New System.Drawing.Size(42, 15)
        Me.LabelGraphScale1.TabIndex = 4
        Me.LabelGraphScale1.Text = "X min:"
        '
        'LabelGraphScaleTitle
        '
        Me.LabelGraphScaleTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphScaleTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphScaleTitle.Location = New System.Drawing.Point(2, 4)
        Me.LabelGraphScaleTitle.Name = "LabelGraphScaleTitle"
        Me.LabelGraphScaleTitle.Size = New System.Drawing.Size(226, 20)
        Me.LabelGraphScaleTitle.TabIndex = 0
        Me.LabelGraphScaleTitle.Text = "Set Scale"
        Me.LabelGraphScaleTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelGraphAdjust0
        '
        Me.LabelGraphAdjust0.AutoSize = True
        Me.LabelGraphAdjust0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGraphAdjust0.Location = New System.Drawing.Point(368, 148)
        Me.LabelGraphAdjust0.Name = "LabelGraphAdjust0"
        Me.LabelGraphAdjust0.Size = New System.Drawing.Size(65, 26)
        Me.LabelGraphAdjust0.TabIndex = 47
        Me.LabelGraphAdjust0.Text = "GraphAdjust" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "225,345"
        Me.LabelGraphAdjust0.Visible = False
        '
        'PanelGraphAdjust
        '
        Me.PanelGraphAdjust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust9)
        Me.PanelGraphAdjust.Controls.Add(Me.ComboBoxGraphAdjust)
        Me.PanelGraphAdjust.Controls.Add(Me.GroupBoxGraphAdjust2)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust5)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust2)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust4)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust1)
        Me.PanelGraphAdjust.Controls.Add(Me.TextBoxAdjust4)
        Me.PanelGraphAdjust.Controls.Add(Me.TextBoxAdjust3)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust8)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust7)
        Me.PanelGraphAdjust.Controls.Add(Me.ButtonGraphAdjustCancel)
        Me.PanelGraphAdjust.Controls.Add(Me.ButtonGraphAdjustOK)
        Me.PanelGraphAdjust.Controls.Add(Me.GroupBoxGraphAdjust1)
        Me.PanelGraphAdjust.Controls.Add(Me.TextBoxAdjust2)
        Me.PanelGraphAdjust.Controls.Add(Me.TextBoxAdjust1)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust6)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjust3)
        Me.PanelGraphAdjust.Controls.Add(Me.LabelGraphAdjustTitle)
        Me.PanelGraphAdjust.Location = New System.Drawing.Point(364, 177)
        Me.PanelGraphAdjust.Name = "PanelGraphAdjust"
        Me.PanelGraphAdjust.Size = New System.Drawing.Size(80, 80)
        Me.PanelGraphAdjust.TabIndex = 10
        Me.PanelGraphAdjust.Visible = False
        '
        'LabelGraphAdjust9
        '
        Me.LabelGraphAdjust9.AutoSize = True
        Me.LabelGraphAdjust9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust9.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphAdjust9.Location = New System.Drawing.Point(27, 296)
        Me.LabelGraphAdjust9.Name = "LabelGraphAdjust9"
        Me.LabelGraphAdjust9.Size = New System.Drawing.Size(72, 15)
        Me.LabelGraphAdjust9.TabIndex = 16
        Me.LabelGraphAdjust9.Text = "X Rounding"
        '
        'ComboBoxGraphAdjust
        '
        Me.ComboBoxGraphAdjust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGraphAdjust.FormattingEnabled = True
        Me.ComboBoxGraphAdjust.Items.AddRange(New Object() {"No X Rounding", "1 Decimal Place", "2 Decimal Places", "3 Decimal Places", "4 Decimal Places", "5 Decimal Places", "6 Decimal Places"})
        Me.ComboBoxGraphAdjust.Location = New System.Drawing.Point(8, 315)
        Me.ComboBoxGraphAdjust.Name = "ComboBoxGraphAdjust"
        Me.ComboBoxGraphAdjust.Size = New System.Drawing.Size(125, 21)
        Me.ComboBoxGraphAdjust.TabIndex = 17
        '
        'GroupBoxGraphAdjust2
        '
        Me.GroupBoxGraphAdjust2.Controls.Add(Me.RadioButtonGraphAdjust4)
        Me.GroupBoxGraphAdjust2.Controls.Add(Me.RadioButtonGraphAdjust3)
        Me.GroupBoxGraphAdjust2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphAdjust2.Location = New System.Drawing.Point(8, 236)
        Me.GroupBoxGraphAdjust2.Name = "GroupBoxGraphAdjust2"
        Me.GroupBoxGraphAdjust2.Size = New System.Drawing.Size(125, 54)
        Me.GroupBoxGraphAdjust2.TabIndex = 15
        Me.GroupBoxGraphAdjust2.TabStop = False
        Me.GroupBoxGraphAdjust2.Text = "Priority"
        '
        'RadioButtonGraphAdjust4
        '
        Me.RadioButtonGraphAdjust4.AutoSize = True
        Me.RadioButtonGraphAdjust4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphAdjust4.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphAdjust4.Name = "RadioButtonGraphAdjust4"
        Me.RadioButtonGraphAdjust4.Size = New System.Drawing.Size(106, 17)
        Me.RadioButtonGraphAdjust4.TabIndex = 1
        Me.RadioButtonGraphAdjust4.TabStop = True
        Me.RadioButtonGraphAdjust4.Text = "Number of Points"
        Me.RadioButtonGraphAdjust4.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphAdjust3
        '
        Me.RadioButtonGraphAdjust3.AutoSize = True
        Me.RadioButtonGraphAdjust3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphAdjust3.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphAdjust3.Name = "RadioButtonGraphAdjust3"
        Me.RadioButtonGraphAdjust3.Size = New System.Drawing.Size(87, 17)
        Me.RadioButtonGraphAdjust3.TabIndex = 0
        Me.RadioButtonGraphAdjust3.TabStop = True
        Me.RadioButtonGraphAdjust3.Text = "X Increments"
        Me.RadioButtonGraphAdjust3.UseVisualStyleBackColor = True
        '
        'LabelGraphAdjust5
        '
        Me.LabelGraphAdjust5.AutoSize = True
        Me.LabelGraphAdjust5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust5.ForeColor = System.Drawing.Color.DimGray
        Me.LabelGraphAdjust5.Location = New System.Drawing.Point(88, 83)
        Me.LabelGraphAdjust5.Name = "LabelGraphAdjust5"
        Me.LabelGraphAdjust5.Size = New System.Drawing.Size(13, 13)
        Me.LabelGraphAdjust5.TabIndex = 7
        Me.LabelGraphAdjust5.Text = "0"
        '
        'LabelGraphAdjust2
        '
        Me.LabelGraphAdjust2.AutoSize = True
        Me.LabelGraphAdjust2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust2.ForeColor = System.Drawing.Color.DimGray
        Me.LabelGraphAdjust2.Location = New System.Drawing.Point(87, 35)
        Me.LabelGraphAdjust2.Name = "LabelGraphAdjust2"
        Me.LabelGraphAdjust2.Size = New System.Drawing.Size(13, 13)
        Me.LabelGraphAdjust2.TabIndex = 3
        Me.LabelGraphAdjust2.Text = "0"
        '
        'LabelGraphAdjust4
        '
        Me.LabelGraphAdjust4.AutoSize = True
        Me.LabelGraphAdjust4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust4.ForeColor = System.Drawing.Color.DimGray
        Me.LabelGraphAdjust4.Location = New System.Drawing.Point(52, 83)
        Me.LabelGraphAdjust4.Name = "LabelGraphAdjust4"
        Me.LabelGraphAdjust4.Size = New System.Drawing.Size(39, 13)
        Me.LabelGraphAdjust4.TabIndex = 6
        Me.LabelGraphAdjust4.Text = "X max:"
        '
        'LabelGraphAdjust1
        '
        Me.LabelGraphAdjust1.AutoSize = True
        Me.LabelGraphAdjust1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust1.ForeColor = System.Drawing.Color.DimGray
        Me.LabelGraphAdjust1.Location = New System.Drawing.Point(52, 35)
        Me.LabelGraphAdjust1.Name = "LabelGraphAdjust1"
        Me.LabelGraphAdjust1.Size = New System.Drawing.Size(36, 13)
        Me.LabelGraphAdjust1.TabIndex = 2
        Me.LabelGraphAdjust1.Text = "X min:"
        '
        'TextBoxAdjust4
        '
        Me.TextBoxAdjust4.Location = New System.Drawing.Point(118, 147)
        Me.TextBoxAdjust4.Name = "TextBoxAdjust4"
        Me.TextBoxAdjust4.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxAdjust4.TabIndex = 13
        '
        'TextBoxAdjust3
        '
        Me.TextBoxAdjust3.Location = New System.Drawing.Point(8, 147)
        Me.TextBoxAdjust3.Name = "TextBoxAdjust3"
        Me.TextBoxAdjust3.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxAdjust3.TabIndex = 11
        '
        'LabelGraphAdjust8
        '
        Me.LabelGraphAdjust8.AutoSize = True
        Me.LabelGraphAdjust8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust8.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphAdjust8.Location = New System.Drawing.Point(122, 130)
        Me.LabelGraphAdjust8.Name = "LabelGraphAdjust8"
        Me.LabelGraphAdjust8.Size = New System.Drawing.Size(92, 15)
        Me.LabelGraphAdjust8.TabIndex = 12
        Me.LabelGraphAdjust8.Text = "New # of Points"
        '
        'LabelGraphAdjust7
        '
        Me.LabelGraphAdjust7.AutoSize = True
        Me.LabelGraphAdjust7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust7.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphAdjust7.Location = New System.Drawing.Point(18, 129)
        Me.LabelGraphAdjust7.Name = "LabelGraphAdjust7"
        Me.LabelGraphAdjust7.Size = New System.Drawing.Size(79, 15)
        Me.LabelGraphAdjust7.TabIndex = 10
        Me.LabelGraphAdjust7.Text = "X Increments"
        '
        'ButtonGraphAdjustCancel
        '
        Me.ButtonGraphAdjustCancel.Location = New System.Drawing.Point(141, 314)
        Me.ButtonGraphAdjustCancel.Name = "ButtonGraphAdjustCancel"
        Me.ButtonGraphAdjustCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphAdjustCancel.TabIndex = 1
        Me.ButtonGraphAdjustCancel.Text = "Cancel"
        Me.ButtonGraphAdjustCancel.UseVisualStyleBackColor = True
        '
        'ButtonGraphAdjustOK
        '
        Me.ButtonGraphAdjustOK.Location = New System.Drawing.Point(142, 285)
        Me.ButtonGraphAdjustOK.Name = "ButtonGraphAdjustOK"
        Me.ButtonGraphAdjustOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphAdjustOK.TabIndex = 0
        Me.ButtonGraphAdjustOK.Text = "OK"
        Me.ButtonGraphAdjustOK.UseVisualStyleBackColor = True
        '
        'GroupBoxGraphAdjust1
        '
        Me.GroupBoxGraphAdjust1.Controls.Add(Me.RadioButtonGraphAdjust2)
        Me.GroupBoxGraphAdjust1.Controls.Add(Me.RadioButtonGraphAdjust1)
        Me.GroupBoxGraphAdjust1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphAdjust1.Location = New System.Drawing.Point(8, 172)
        Me.GroupBoxGraphAdjust1.Name = "GroupBoxGraphAdjust1"
        Me.GroupBoxGraphAdjust1.Size = New System.Drawing.Size(125, 54)
        Me.GroupBoxGraphAdjust1.TabIndex = 14
        Me.GroupBoxGraphAdjust1.TabStop = False
        Me.GroupBoxGraphAdjust1.Text = "Interpolation Method"
        '
        'RadioButtonGraphAdjust2
        '
        Me.RadioButtonGraphAdjust2.AutoSize = True
        Me.RadioButtonGraphAdjust2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphAdjust2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphAdjust2.Name = "RadioButtonGraphAdjust2"
        Me.RadioButtonGraphAdjust2.Size = New System.Drawing.Size(54, 17)
        Me.RadioButtonGraphAdjust2.TabIndex = 1
        Me.RadioButtonGraphAdjust2.TabStop = True
        Me.RadioButtonGraphAdjust2.Text = "Linear"
        Me.RadioButtonGraphAdjust2.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphAdjust1
        '
        Me.RadioButtonGraphAdjust1.AutoSize = True
        Me.RadioButtonGraphAdjust1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphAdjust1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphAdjust1.Name = "RadioButtonGraphAdjust1"
        Me.RadioButtonGraphAdjust1.Size = New System.Drawing.Size(84, 17)
        Me.RadioButtonGraphAdjust1.TabIndex = 0
        Me.RadioButtonGraphAdjust1.TabStop = True
        Me.RadioButtonGraphAdjust1.Text = "Cubic Spline"
        Me.RadioButtonGraphAdjust1.UseVisualStyleBackColor = True
        '
        'TextBoxAdjust2
        '
        Me.TextBoxAdjust2.Location = New System.Drawing.Point(50, 98)
        Me.TextBoxAdjust2.Name = "TextBoxAdjust2"
        Me.TextBoxAdjust2.Size = New System.Drawing.Size(166, 20)
        Me.TextBoxAdjust2.TabIndex = 9
        '
        'TextBoxAdjust1
        '
        Me.TextBoxAdjust1.Location = New System.Drawing.Point(50, 50)
        Me.TextBoxAdjust1.Name = "TextBoxAdjust1"
        Me.TextBoxAdjust1.Size = New System.Drawing.Size(166, 20)
        Me.TextBoxAdjust1.TabIndex = 5
        '
        'LabelGraphAdjust6
        '
        Me.LabelGraphAdjust6.AutoSize = True
        Me.LabelGraphAdjust6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust6.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphAdjust6.Location = New System.Drawing.Point(5, 100)
        Me.LabelGraphAdjust6.Name = "LabelGraphAdjust6"
        Me.LabelGraphAdjust6.Size = New System.Drawing.Size(43, 15)
        Me.LabelGraphAdjust6.TabIndex = 8
        Me.LabelGraphAdjust6.Text = "X End:"
        '
        'LabelGraphAdjust3
        '
        Me.LabelGraphAdjust3.AutoSize = True
        Me.LabelGraphAdjust3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjust3.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphAdjust3.Location = New System.Drawing.Point(5, 51)
        Me.LabelGraphAdjust3.Name = "LabelGraphAdjust3"
        Me.LabelGraphAdjust3.Size = New System.Drawing.Size(46, 15)
        Me.LabelGraphAdjust3.TabIndex = 4
        Me.LabelGraphAdjust3.Text = "X Start:"
        '
        'LabelGraphAdjustTitle
        '
        Me.LabelGraphAdjustTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphAdjustTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphAdjustTitle.Location = New System.Drawing.Point(2, 4)
        Me.LabelGraphAdjustTitle.Name = "LabelGraphAdjustTitle"
        Me.LabelGraphAdjustTitle.Size = New System.Drawing.Size(220, 20)
        Me.LabelGraphAdjustTitle.TabIndex = 18
        Me.LabelGraphAdjustTitle.Text = "Adjust X Spacing"
        Me.LabelGraphAdjustTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelGraphSmoothDeriv
        '
        Me.PanelGraphSmoothDeriv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphSmoothDeriv.Controls.Add(Me.GroupBoxGraphSmoothDeriv2)
        Me.PanelGraphSmoothDeriv.Controls.Add(Me.GroupBoxGraphSmoothDeriv1)
        Me.PanelGraphSmoothDeriv.Controls.Add(Me.LabelGraphSmoothDeriv1)
        Me.PanelGraphSmoothDeriv.Controls.Add(Me.ComboBoxGraphSmoothDeriv)
        Me.PanelGraphSmoothDeriv.Controls.Add(Me.ButtonGraphSmoothDerivCancel)
        Me.PanelGraphSmoothDeriv.Controls.Add(Me.ButtonGraphSmoothDerivOK)
        Me.PanelGraphSmoothDeriv.Controls.Add(Me.LabelGraphSmoothDerivTitle)
        Me.PanelGraphSmoothDeriv.Location = New System.Drawing.Point(459, 177)
        Me.PanelGraphSmoothDeriv.Name = "PanelGraphSmoothDeriv"
        Me.PanelGraphSmoothDeriv.Size = New System.Drawing.Size(80, 80)
        Me.PanelGraphSmoothDeriv.TabIndex = 11
        Me.PanelGraphSmoothDeriv.Visible = False
        '
        'GroupBoxGraphSmoothDeriv2
        '
        Me.GroupBoxGraphSmoothDeriv2.Controls.Add(Me.RadioButtonGraphSmoothDeriv7)
        Me.GroupBoxGraphSmoothDeriv2.Controls.Add(Me.RadioButtonGraphSmoothDeriv6)
        Me.GroupBoxGraphSmoothDeriv2.Controls.Add(Me.RadioButtonGraphSmoothDeriv5)
        Me.GroupBoxGraphSmoothDeriv2.Controls.Add(Me.RadioButtonGraphSmoothDeriv4)
        Me.GroupBoxGraphSmoothDeriv2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSmoothDeriv2.Location = New System.Drawing.Point(8, 173)
        Me.GroupBoxGraphSmoothDeriv2.Name = "GroupBoxGraphSmoothDeriv2"
        Me.GroupBoxGraphSmoothDeriv2.Size = New System.Drawing.Size(265, 90)
        Me.GroupBoxGraphSmoothDeriv2.TabIndex = 5
        Me.GroupBoxGraphSmoothDeriv2.TabStop = False
        Me.GroupBoxGraphSmoothDeriv2.Text = "DerivativeType"
        '
        'RadioButtonGraphSmoothDeriv7
        '
        Me.RadioButtonGraphSmoothDeriv7.AutoSize = True
        Me.RadioButtonGraphSmoothDeriv7.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSmoothDeriv7.Location = New System.Drawing.Point(3, 67)
        Me.RadioButtonGraphSmoothDeriv7.Name = "RadioButtonGraphSmoothDeriv7"
        Me.RadioButtonGraphSmoothDeriv7.Size = New System.Drawing.Size(261, 17)
        Me.RadioButtonGraphSmoothDeriv7.TabIndex = 3
        Me.RadioButtonGraphSmoothDeriv7.TabStop = True
        Me.RadioButtonGraphSmoothDeriv7.Text = "2nd Derivative Weighted Quadratic Cubic Smooth"
        Me.RadioButtonGraphSmoothDeriv7.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphSmoothDeriv6
        '
        Me.RadioButtonGraphSmoothDeriv6.AutoSize = True
        Me.RadioButtonGraphSmoothDeriv6.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSmoothDeriv6.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonGraphSmoothDeriv6.Name = "RadioButtonGraphSmoothDeriv6"
        Me.RadioButtonGraphSmoothDeriv6.Size = New System.Drawing.Size(245, 17)
        Me.RadioButtonGraphSmoothDeriv6.TabIndex = 2
        Me.RadioButtonGraphSmoothDeriv6.TabStop = True
        Me.RadioButtonGraphSmoothDeriv6.Text = "1st Derivative Weighted Cubic Quartic Smooth"
        Me.RadioButtonGraphSmoothDeriv6.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphSmoothDeriv5
        '
        Me.RadioButtonGraphSmoothDeriv5.AutoSize = True
        Me.RadioButtonGraphSmoothDeriv5.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSmoothDeriv5.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphSmoothDeriv5.Name = "RadioButtonGraphSmoothDeriv5"
        Me.RadioButtonGraphSmoothDeriv5.Size = New System.Drawing.Size(227, 17)
        Me.RadioButtonGraphSmoothDeriv5.TabIndex = 1
        Me.RadioButtonGraphSmoothDeriv5.TabStop = True
        Me.RadioButtonGraphSmoothDeriv5.Text = "1st Derivative Weighted Quadratic Smooth"
        Me.RadioButtonGraphSmoothDeriv5.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphSmoothDeriv4
        '
        Me.RadioButtonGraphSmoothDeriv4.AutoSize = True
        Me.RadioButtonGraphSmoothDeriv4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSmoothDeriv4.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphSmoothDeriv4.Name = "RadioButtonGraphSmoothDeriv4"
        Me.RadioButtonGraphSmoothDeriv4.Size = New System.Drawing.Size(172, 17)
        Me.RadioButtonGraphSmoothDeriv4.TabIndex = 0
        Me.RadioButtonGraphSmoothDeriv4.TabStop = True
        Me.RadioButtonGraphSmoothDeriv4.Text = "Standard 1st Derivative (dy/dx)"
        Me.RadioButtonGraphSmoothDeriv4.UseVisualStyleBackColor = True
        '
        'GroupBoxGraphSmoothDeriv1
        '
        Me.GroupBoxGraphSmoothDeriv1.Controls.Add(Me.RadioButtonGraphSmoothDeriv3)
        Me.GroupBoxGraphSmoothDeriv1.Controls.Add(Me.RadioButtonGraphSmoothDeriv2)
        Me.GroupBoxGraphSmoothDeriv1.Controls.Add(Me.RadioButtonGraphSmoothDeriv1)
        Me.GroupBoxGraphSmoothDeriv1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphSmoothDeriv1.Location = New System.Drawing.Point(8, 84)
        Me.GroupBoxGraphSmoothDeriv1.Name = "GroupBoxGraphSmoothDeriv1"
        Me.GroupBoxGraphSmoothDeriv1.Size = New System.Drawing.Size(265, 73)
        Me.GroupBoxGraphSmoothDeriv1.TabIndex = 4
        Me.GroupBoxGraphSmoothDeriv1.TabStop = False
        Me.GroupBoxGraphSmoothDeriv1.Text = "Smooth Type"
        '
        'RadioButtonGraphSmoothDeriv3
        '
        Me.RadioButtonGraphSmoothDeriv3.AutoSize = True
        Me.RadioButtonGraphSmoothDeriv3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSmoothDeriv3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonGraphSmoothDeriv3.Name = "RadioButtonGraphSmoothDeriv3"
        Me.RadioButtonGraphSmoothDeriv3.Size = New System.Drawing.Size(183, 17)
        Me.RadioButtonGraphSmoothDeriv3.TabIndex = 2
        Me.RadioButtonGraphSmoothDeriv3.TabStop = True
        Me.RadioButtonGraphSmoothDeriv3.Text = "Weighted Quartic Quintic Smooth"
        Me.RadioButtonGraphSmoothDeriv3.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphSmoothDeriv2
        '
        Me.RadioButtonGraphSmoothDeriv2.AutoSize = True
        Me.RadioButtonGraphSmoothDeriv2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSmoothDeriv2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphSmoothDeriv2.Name = "RadioButtonGraphSmoothDeriv2"
        Me.RadioButtonGraphSmoothDeriv2.Size = New System.Drawing.Size(189, 17)
        Me.RadioButtonGraphSmoothDeriv2.TabIndex = 1
        Me.RadioButtonGraphSmoothDeriv2.TabStop = True
        Me.RadioButtonGraphSmoothDeriv2.Text = "Weighted Quadratic Cubic Smooth"
        Me.RadioButtonGraphSmoothDeriv2.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphSmoothDeriv1
        '
        Me.RadioButtonGraphSmoothDeriv1.AutoSize = True
        Me.RadioButtonGraphSmoothDeriv1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphSmoothDeriv1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphSmoothDeriv1.Name = "RadioButtonGraphSmoothDeriv1"
        Me.RadioButtonGraphSmoothDeriv1.Size = New System.Drawing.Size(143, 17)
        Me.RadioButtonGraphSmoothDeriv1.TabIndex = 0
        Me.RadioButtonGraphSmoothDeriv1.TabStop = True
        Me.RadioButtonGraphSmoothDeriv1.Text = "Standard n-Point Smooth"
        Me.RadioButtonGraphSmoothDeriv1.UseVisualStyleBackColor = True
        '
        'LabelGraphSmoothDeriv1
        '
        Me.LabelGraphSmoothDeriv1.AutoSize = True
        Me.LabelGraphSmoothDeriv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphSmoothDeriv1.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphSmoothDeriv1.Location = New System.Drawing.Point(11, 31)
        Me.LabelGraphSmoothDeriv1.Name = "LabelGraphSmoothDeriv1"
        Me.LabelGraphSmoothDeriv1.Size = New System.Drawing.Size(109, 15)
        Me.LabelGraphSmoothDeriv1.TabIndex = 2
        Me.LabelGraphSmoothDeriv1.Text = "n-Point Smoothing"
        '
        'ComboBoxGraphSmoothDeriv
        '
        Me.ComboBoxGraphSmoothDeriv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGraphSmoothDeriv.FormattingEnabled = True
        Me.ComboBoxGraphSmoothDeriv.Items.AddRange(New Object() {"5 Point", "7 Point", "9 Point", "11 Point", "13 Point", "15 Point", "17 Point", "19 Point", "21 Point", "23 Point", "25 Point"})
        Me.ComboBoxGraphSmoothDeriv.Location = New System.Drawing.Point(10, 49)
        Me.ComboBoxGraphSmoothDeriv.MaxDropDownItems = 11
        Me.ComboBoxGraphSmoothDeriv.Name = "ComboBoxGraphSmoothDeriv"
        Me.ComboBoxGraphSmoothDeriv.Size = New System.Drawing.Size(109, 21)
        Me.ComboBoxGraphSmoothDeriv.TabIndex = 3
        '
        'ButtonGraphSmoothDerivCancel
        '
        Me.ButtonGraphSmoothDerivCancel.Location = New System.Drawing.Point(197, 60)
        Me.ButtonGraphSmoothDerivCancel.Name = "ButtonGraphSmoothDerivCancel"
        Me.ButtonGraphSmoothDerivCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphSmoothDerivCancel.TabIndex = 1
        Me.ButtonGraphSmoothDerivCancel.Text = "Cancel"
        Me.ButtonGraphSmoothDerivCancel.UseVisualStyleBackColor = True
        '
        'ButtonGraphSmoothDerivOK
        '
        Me.ButtonGraphSmoothDerivOK.Location = New System.Drawing.Point(197, 32)
        Me.ButtonGraphSmoothDerivOK.Name = "ButtonGraphSmoothDerivOK"
        Me.ButtonGraphSmoothDerivOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphSmoothDerivOK.TabIndex = 0
        Me.ButtonGraphSmoothDerivOK.Text = "OK"
        Me.ButtonGraphSmoothDerivOK.UseVisualStyleBackColor = True
        '
        'LabelGraphSmoothDerivTitle
        '
        Me.LabelGraphSmoothDerivTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphSmoothDerivTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphSmoothDerivTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelGraphSmoothDerivTitle.Name = "LabelGraphSmoothDerivTitle"
        Me.LabelGraphSmoothDerivTitle.Size = New System.Drawing.Size(273, 20)
        Me.LabelGraphSmoothDerivTitle.TabIndex = 6
        Me.LabelGraphSmoothDerivTitle.Text = "Smooth/Derivative Data"
        Me.LabelGraphSmoothDerivTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelGraphSmoothDeriv0
        '
        Me.LabelGraphSmoothDeriv0.AutoSize = True
        Me.LabelGraphSmoothDeriv0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGraphSmoothDeriv0.Location = New System.Drawing.Point(456, 147)
        Me.LabelGraphSmoothDeriv0.Name = "LabelGraphSmoothDeriv0"
        Me.LabelGraphSmoothDeriv0.Size = New System.Drawing.Size(94, 26)
        Me.LabelGraphSmoothDeriv0.TabIndex = 48
        Me.LabelGraphSmoothDeriv0.Text = "GraphSmooth/Der" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "281,270"
        Me.LabelGraphSmoothDeriv0.Visible = False
        '
        'LabelGraphLeast0
        '
        Me.LabelGraphLeast0.AutoSize = True
        Me.LabelGraphLeast0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGraphLeast0.Location = New System.Drawing.Point(557, 148)
        Me.LabelGraphLeast0.Name = "LabelGraphLeast0"
        Me.LabelGraphLeast0.Size = New System.Drawing.Size(62, 26)
        Me.LabelGraphLeast0.TabIndex = 49
        Me.LabelGraphLeast0.Text = "GraphLeast" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "184,138"
        Me.LabelGraphLeast0.Visible = False
        '
        'PanelGraphLeast
        '
        Me.PanelGraphLeast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphLeast.Controls.Add(Me.ButtonGraphLeastCancel)
        Me.PanelGraphLeast.Controls.Add(Me.ButtonGraphLeastOK)
        Me.PanelGraphLeast.Controls.Add(Me.GroupBoxGraphLeast)
        Me.PanelGraphLeast.Controls.Add(Me.LabelGraphLeastTitle)
        Me.PanelGraphLeast.Location = New System.Drawing.Point(550, 177)
        Me.PanelGraphLeast.Name = "PanelGraphLeast"
        Me.PanelGraphLeast.Size = New System.Drawing.Size(80, 80)
        Me.PanelGraphLeast.TabIndex = 12
        Me.PanelGraphLeast.Visible = False
        '
        'ButtonGraphLeastCancel
        '
        Me.ButtonGraphLeastCancel.Location = New System.Drawing.Point(97, 108)
        Me.ButtonGraphLeastCancel.Name = "ButtonGraphLeastCancel"
        Me.ButtonGraphLeastCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphLeastCancel.TabIndex = 1
        Me.ButtonGraphLeastCancel.Text = "Cancel"
        Me.ButtonGraphLeastCancel.UseVisualStyleBackColor = True
        '
        'ButtonGraphLeastOK
        '
        Me.ButtonGraphLeastOK.Location = New System.Drawing.Point(13, 108)
        Me.ButtonGraphLeastOK.Name = "ButtonGraphLeastOK"
        Me.ButtonGraphLeastOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGraphLeastOK.TabIndex = 0
        Me.ButtonGraphLeastOK.Text = "OK"
        Me.ButtonGraphLeastOK.UseVisualStyleBackColor = True
        '
        'GroupBoxGraphLeast
        '
        Me.GroupBoxGraphLeast.Controls.Add(Me.RadioButtonGraphLeast3)
        Me.GroupBoxGraphLeast.Controls.Add(Me.RadioButtonGraphLeast2)
        Me.GroupBoxGraphLeast.Controls.Add(Me.RadioButtonGraphLeast1)
        Me.GroupBoxGraphLeast.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGraphLeast.Location = New System.Drawing.Point(8, 30)
        Me.GroupBoxGraphLeast.Name = "GroupBoxGraphLeast"
        Me.GroupBoxGraphLeast.Size = New System.Drawing.Size(168, 71)
        Me.GroupBoxGraphLeast.TabIndex = 2
        Me.GroupBoxGraphLeast.TabStop = False
        Me.GroupBoxGraphLeast.Text = "Fit Type"
        '
        'RadioButtonGraphLeast3
        '
        Me.RadioButtonGraphLeast3.AutoSize = True
        Me.RadioButtonGraphLeast3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphLeast3.Location = New System.Drawing.Point(3, 50)
        Me.RadioButtonGraphLeast3.Name = "RadioButtonGraphLeast3"
        Me.RadioButtonGraphLeast3.Size = New System.Drawing.Size(125, 17)
        Me.RadioButtonGraphLeast3.TabIndex = 2
        Me.RadioButtonGraphLeast3.TabStop = True
        Me.RadioButtonGraphLeast3.Text = "2nd Order Polynomial"
        Me.RadioButtonGraphLeast3.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphLeast2
        '
        Me.RadioButtonGraphLeast2.AutoSize = True
        Me.RadioButtonGraphLeast2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphLeast2.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonGraphLeast2.Name = "RadioButtonGraphLeast2"
        Me.RadioButtonGraphLeast2.Size = New System.Drawing.Size(121, 17)
        Me.RadioButtonGraphLeast2.TabIndex = 1
        Me.RadioButtonGraphLeast2.TabStop = True
        Me.RadioButtonGraphLeast2.Text = "1st Order Polynomial"
        Me.RadioButtonGraphLeast2.UseVisualStyleBackColor = True
        '
        'RadioButtonGraphLeast1
        '
        Me.RadioButtonGraphLeast1.AutoSize = True
        Me.RadioButtonGraphLeast1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGraphLeast1.Location = New System.Drawing.Point(3, 16)
        Me.RadioButtonGraphLeast1.Name = "RadioButtonGraphLeast1"
        Me.RadioButtonGraphLeast1.Size = New System.Drawing.Size(95, 17)
        Me.RadioButtonGraphLeast1.TabIndex = 0
        Me.RadioButtonGraphLeast1.TabStop = True
        Me.RadioButtonGraphLeast1.Text = "Average Value"
        Me.RadioButtonGraphLeast1.UseVisualStyleBackColor = True
        '
        'LabelGraphLeastTitle
        '
        Me.LabelGraphLeastTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphLeastTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGraphLeastTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelGraphLeastTitle.Name = "LabelGraphLeastTitle"
        Me.LabelGraphLeastTitle.Size = New System.Drawing.Size(172, 20)
        Me.LabelGraphLeastTitle.TabIndex = 3
        Me.LabelGraphLeastTitle.Text = "Least Squares Fit"
        Me.LabelGraphLeastTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelMainCD
        '
        Me.PanelMainCD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelMainCD.Controls.Add(Me.LabelMainCD)
        Me.PanelMainCD.Controls.Add(Me.PictureBoxMainCD)
        Me.PanelMainCD.Controls.Add(Me.ButtonMainCDByPass)
        Me.PanelMainCD.Controls.Add(Me.ButtonMainCDRetry)
        Me.PanelMainCD.Controls.Add(Me.LabelMainCDTitle)
        Me.PanelMainCD.Location = New System.Drawing.Point(3, 302)
        Me.PanelMainCD.Name = "PanelMainCD"
        Me.PanelMainCD.Size = New System.Drawing.Size(80, 80)
        Me.PanelMainCD.TabIndex = 13
        Me.PanelMainCD.Visible = False
        '
        'LabelMainCD
        '
        Me.LabelMainCD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainCD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMainCD.Location = New System.Drawing.Point(5, 30)
        Me.LabelMainCD.Name = "LabelMainCD"
        Me.LabelMainCD.Size = New System.Drawing.Size(314, 144)
        Me.LabelMainCD.TabIndex = 3
        Me.LabelMainCD.Text = resources.GetString("LabelMainCD.Text")
        '
        'PictureBoxMainCD
        '
        Me.PictureBoxMainCD.BackgroundImage = My.Resources.Resources.mainMessageCD
        Me.PictureBoxMainCD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxMainCD.Location = New System.Drawing.Point(342, 19)
        Me.PictureBoxMainCD.Name = "PictureBoxMainCD"
        Me.PictureBoxMainCD.Size = New System.Drawing.Size(119, 118)
        Me.PictureBoxMainCD.TabIndex = 5
        Me.PictureBoxMainCD.TabStop = False
        '
        'ButtonMainCDByPass
        '
        Me.ButtonMainCDByPass.Location = New System.Drawing.Point(406, 148)
        Me.ButtonMainCDByPass.Name = "ButtonMainCDByPass"
        Me.ButtonMainCDByPass.Size = New System.Drawing.Size(75, 23)
        Me.ButtonMainCDByPass.TabIndex = 1
        Me.ButtonMainCDByPass.Text = "Bypass CD"
        Me.ButtonMainCDByPass.UseVisualStyleBackColor = True
        '
        'ButtonMainCDRetry
        '
        Me.ButtonMainCDRetry.Location = New System.Drawing.Point(325, 148)
        Me.ButtonMainCDRetry.Name = "ButtonMainCDRetry"
        Me.ButtonMainCDRetry.Size = New System.Drawing.Size(75, 23)
        Me.ButtonMainCDRetry.TabIndex = 0
        Me.ButtonMainCDRetry.Text = "Retry CD"
        Me.ButtonMainCDRetry.UseVisualStyleBackColor = True
        '
        'LabelMainCDTitle
        '
        Me.LabelMainCDTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainCDTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelMainCDTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelMainCDTitle.Name = "LabelMainCDTitle"
        Me.LabelMainCDTitle.Size = New System.Drawing.Size(315, 20)
        Me.LabelMainCDTitle.TabIndex = 2
        Me.LabelMainCDTitle.Text = "Finalize Installation"
        Me.LabelMainCDTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelMainCD0
        '
        Me.LabelMainCD0.AutoSize = True
        Me.LabelMainCD0.ForeColor = System.Drawing.Color.Gray
        Me.LabelMainCD0.Location = New System.Drawing.Point(2, 273)
        Me.LabelMainCD0.Name = "LabelMainCD0"
        Me.LabelMainCD0.Size = New System.Drawing.Size(46, 26)
        Me.LabelMainCD0.TabIndex = 50
        Me.LabelMainCD0.Text = "MainCD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "498,178"
        Me.LabelMainCD0.Visible = False
        '
        'LabelMainBypass0
        '
        Me.LabelMainBypass0.AutoSize = True
        Me.LabelMainBypass0.ForeColor = System.Drawing.Color.Gray
        Me.LabelMainBypass0.Location = New System.Drawing.Point(93, 275)
        Me.LabelMainBypass0.Name = "LabelMainBypass0"
        Me.LabelMainBypass0.Size = New System.Drawing.Size(64, 26)
        Me.LabelMainBypass0.TabIndex = 51
        Me.LabelMainBypass0.Text = "MainBypass" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "532,226"
        Me.LabelMainBypass0.Visible = False
        '
        'PanelMainBypass
        '
        Me.PanelMainBypass.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelMainBypass.Controls.Add(Me.LabelMainBypass2)
        Me.PanelMainBypass.Controls.Add(Me.LabelMainBypass6)
        Me.PanelMainBypass.Controls.Add(Me.LabelMainBypass4)
        Me.PanelMainBypass.Controls.Add(Me.LabelMainBypass5)
        Me.PanelMainBypass.Controls.Add(Me.LabelMainBypass3)
        Me.PanelMainBypass.Controls.Add(Me.TextBoxMainBypass2)
        Me.PanelMainBypass.Controls.Add(Me.TextBoxMainBypass1)
        Me.PanelMainBypass.Controls.Add(Me.LabelMainBypass1)
        Me.PanelMainBypass.Controls.Add(Me.PictureBoxMainBypass)
        Me.PanelMainBypass.Controls.Add(Me.ButtonMainBypassCancel)
        Me.PanelMainBypass.Controls.Add(Me.ButtonMainBypassOK)
        Me.PanelMainBypass.Controls.Add(Me.LabelMainBypassTitle)
        Me.PanelMainBypass.Location = New System.Drawing.Point(93, 300)
        Me.PanelMainBypass.Name = "PanelMainBypass"
        Me.PanelMainBypass.Size = New System.Drawing.Size(80, 80)
        Me.PanelMainBypass.TabIndex = 14
        Me.PanelMainBypass.Visible = False
        '
        'LabelMainBypass2
        '
        Me.LabelMainBypass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainBypass2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMainBypass2.Location = New System.Drawing.Point(5, 168)
        Me.LabelMainBypass2.Name = "LabelMainBypass2"
        Me.LabelMainBypass2.Size = New System.Drawing.Size(232, 48)
        Me.LabelMainBypass2.TabIndex = 10
        Me.LabelMainBypass2.Text = "Contact Info"
        '
        'LabelMainBypass6
        '
        Me.LabelMainBypass6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainBypass6.Location = New System.Drawing.Point(203, 145)
        Me.LabelMainBypass6.Name = "LabelMainBypass6"
        Me.LabelMainBypass6.Size = New System.Drawing.Size(148, 20)
        Me.LabelMainBypass6.TabIndex = 6
        Me.LabelMainBypass6.Text = "Enter Password Here"
        Me.LabelMainBypass6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMainBypass4
        '
        Me.LabelMainBypass4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainBypass4.Location = New System.Drawing.Point(5, 145)
        Me.LabelMainBypass4.Name = "LabelMainBypass4"
        Me.LabelMainBypass4.Size = New System.Drawing.Size(178, 20)
        Me.LabelMainBypass4.TabIndex = 8
        Me.LabelMainBypass4.Text = "Contact Us with"
        Me.LabelMainBypass4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMainBypass5
        '
        Me.LabelMainBypass5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainBypass5.Location = New System.Drawing.Point(203, 101)
        Me.LabelMainBypass5.Name = "LabelMainBypass5"
        Me.LabelMainBypass5.Size = New System.Drawing.Size(148, 20)
        Me.LabelMainBypass5.TabIndex = 5
        Me.LabelMainBypass5.Text = "Password"
        Me.LabelMainBypass5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMainBypass3
        '
        Me.LabelMainBypass3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainBypass3.Location = New System.Drawing.Point(20, 101)
        Me.LabelMainBypass3.Name = "LabelMainBypass3"
        Me.LabelMainBypass3.Size = New System.Drawing.Size(148, 20)
        Me.LabelMainBypass3.TabIndex = 7
        Me.LabelMainBypass3.Text = "Bypass Code"
        Me.LabelMainBypass3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxMainBypass2
        '
        Me.TextBoxMainBypass2.BackColor = System.Drawing.Color.White
        Me.TextBoxMainBypass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMainBypass2.ForeColor = System.Drawing.Color.Black
        Me.TextBoxMainBypass2.Location = New System.Drawing.Point(203, 123)
        Me.TextBoxMainBypass2.Name = "TextBoxMainBypass2"
        Me.TextBoxMainBypass2.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxMainBypass2.TabIndex = 3
        Me.TextBoxMainBypass2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMainBypass1
        '
        Me.TextBoxMainBypass1.BackColor = System.Drawing.Color.LightGray
        Me.TextBoxMainBypass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMainBypass1.ForeColor = System.Drawing.Color.DimGray
        Me.TextBoxMainBypass1.Location = New System.Drawing.Point(20, 123)
        Me.TextBoxMainBypass1.Name = "TextBoxMainBypass1"
        Me.TextBoxMainBypass1.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxMainBypass1.TabIndex = 4
        Me.TextBoxMainBypass1.TabStop = False
        Me.TextBoxMainBypass1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelMainBypass1
        '
        Me.LabelMainBypass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainBypass1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMainBypass1.Location = New System.Drawing.Point(5, 30)
        Me.LabelMainBypass1.Name = "LabelMainBypass1"
        Me.LabelMainBypass1.Size = New System.Drawing.Size(358, 70)
        Me.LabelMainBypass1.TabIndex = 9
        Me.LabelMainBypass1.Text = "Bypass Text"
        '
        'PictureBoxMainBypass
        '
        Me.PictureBoxMainBypass.BackgroundImage = My.Resources.Resources.mainMessageCD2
        Me.PictureBoxMainBypass.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxMainBypass.Location = New System.Drawing.Point(385, 11)
        Me.PictureBoxMainBypass.Name = "PictureBoxMainBypass"
        Me.PictureBoxMainBypass.Size = New System.Drawing.Size(119, 118)
        Me.PictureBoxMainBypass.TabIndex = 5
        Me.PictureBoxMainBypass.TabStop = False
        '
        'ButtonMainBypassCancel
        '
        Me.ButtonMainBypassCancel.Location = New System.Drawing.Point(447, 196)
        Me.ButtonMainBypassCancel.Name = "ButtonMainBypassCancel"
        Me.ButtonMainBypassCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonMainBypassCancel.TabIndex = 2
        Me.ButtonMainBypassCancel.Text = "Cancel"
        Me.ButtonMainBypassCancel.UseVisualStyleBackColor = True
        '
        'ButtonMainBypassOK
        '
        Me.ButtonMainBypassOK.Location = New System.Drawing.Point(366, 196)
        Me.ButtonMainBypassOK.Name = "ButtonMainBypassOK"
        Me.ButtonMainBypassOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonMainBypassOK.TabIndex = 1
        Me.ButtonMainBypassOK.Text = "OK"
        Me.ButtonMainBypassOK.UseVisualStyleBackColor = True
        '
        'LabelMainBypassTitle
        '
        Me.LabelMainBypassTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainBypassTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelMainBypassTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelMainBypassTitle.Name = "LabelMainBypassTitle"
        Me.LabelMainBypassTitle.Size = New System.Drawing.Size(315, 20)
        Me.LabelMainBypassTitle.TabIndex = 0
        Me.LabelMainBypassTitle.Text = "Bypass Title"
        Me.LabelMainBypassTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelStartupGraphHelp
        '
        Me.PanelStartupGraphHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelStartupGraphHelp.Controls.Add(Me.LabelStartupGraphHelp)
        Me.PanelStartupGraphHelp.Controls.Add(Me.PictureBoxStartupGraphHelp)
        Me.PanelStartupGraphHelp.Controls.Add(Me.ButtonStartupGraphHelpOK)
        Me.PanelStartupGraphHelp.Controls.Add(Me.LabelStartupGraphHelpTitle)
        Me.PanelStartupGraphHelp.Location = New System.Drawing.Point(196, 300)
        Me.PanelStartupGraphHelp.Name = "PanelStartupGraphHelp"
        Me.PanelStartupGraphHelp.Size = New System.Drawing.Size(80, 80)
        Me.PanelStartupGraphHelp.TabIndex = 14
        Me.PanelStartupGraphHelp.Visible = False
        '
        'LabelStartupGraphHelp
        '
        Me.LabelStartupGraphHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStartupGraphHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelStartupGraphHelp.Location = New System.Drawing.Point(5, 27)
        Me.LabelStartupGraphHelp.Name = "LabelStartupGraphHelp"
        Me.LabelStartupGraphHelp.Size = New System.Drawing.Size(511, 81)
        Me.LabelStartupGraphHelp.TabIndex = 3
        Me.LabelStartupGraphHelp.Text = resources.GetString("LabelStartupGraphHelp.Text")
        '
        'PictureBoxStartupGraphHelp
        '
        Me.PictureBoxStartupGraphHelp.BackgroundImage = My.Resources.Resources.xySteps
        Me.PictureBoxStartupGraphHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxStartupGraphHelp.Location = New System.Drawing.Point(8, 117)
        Me.PictureBoxStartupGraphHelp.Name = "PictureBoxStartupGraphHelp"
        Me.PictureBoxStartupGraphHelp.Size = New System.Drawing.Size(500, 129)
        Me.PictureBoxStartupGraphHelp.TabIndex = 5
        Me.PictureBoxStartupGraphHelp.TabStop = False
        '
        'ButtonStartupGraphHelpOK
        '
        Me.ButtonStartupGraphHelpOK.Location = New System.Drawing.Point(436, 252)
        Me.ButtonStartupGraphHelpOK.Name = "ButtonStartupGraphHelpOK"
        Me.ButtonStartupGraphHelpOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonStartupGraphHelpOK.TabIndex = 0
        Me.ButtonStartupGraphHelpOK.Text = "OK"
        Me.ButtonStartupGraphHelpOK.UseVisualStyleBackColor = True
        '
        'LabelStartupGraphHelpTitle
        '
        Me.LabelStartupGraphHelpTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStartupGraphHelpTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelStartupGraphHelpTitle.Location = New System.Drawing.Point(4, 4)
        Me.LabelStartupGraphHelpTitle.Name = "LabelStartupGraphHelpTitle"
        Me.LabelStartupGraphHelpTitle.Size = New System.Drawing.Size(507, 20)
        Me.LabelStartupGraphHelpTitle.TabIndex = 2
        Me.LabelStartupGraphHelpTitle.Text = "Graph Digitizing"
        Me.LabelStartupGraphHelpTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelStartupGraphHelp0
        '
        Me.LabelStartupGraphHelp0.AutoSize = True
        Me.LabelStartupGraphHelp0.ForeColor = System.Drawing.Color.Gray
        Me.LabelStartupGraphHelp0.Location = New System.Drawing.Point(195, 272)
        Me.LabelStartupGraphHelp0.Name = "LabelStartupGraphHelp0"
        Me.LabelStartupGraphHelp0.Size = New System.Drawing.Size(98, 26)
        Me.LabelStartupGraphHelp0.TabIndex = 52
        Me.LabelStartupGraphHelp0.Text = "Startup Graph Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "517,280"
        Me.LabelStartupGraphHelp0.Visible = False
        '
        'LabelXYShowMe0
        '
        Me.LabelXYShowMe0.AutoSize = True
        Me.LabelXYShowMe0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYShowMe0.Location = New System.Drawing.Point(299, 273)
        Me.LabelXYShowMe0.Name = "LabelXYShowMe0"
        Me.LabelXYShowMe0.Size = New System.Drawing.Size(63, 26)
        Me.LabelXYShowMe0.TabIndex = 53
        Me.LabelXYShowMe0.Text = "XYShowMe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "473,259"
        Me.LabelXYShowMe0.Visible = False
        '
        'PanelXYShowMe
        '
        Me.PanelXYShowMe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYShowMe.Controls.Add(Me.PictureBoxXYShowMe)
        Me.PanelXYShowMe.Controls.Add(Me.ButtonXYShowMeCancel)
        Me.PanelXYShowMe.Controls.Add(Me.ButtonXYShowMeOK)
        Me.PanelXYShowMe.Controls.Add(Me.LabelXYShowMe1)
        Me.PanelXYShowMe.Controls.Add(Me.LabelXYShowMe2)
        Me.PanelXYShowMe.Location = New System.Drawing.Point(290, 300)
        Me.PanelXYShowMe.Name = "PanelXYShowMe"
        Me.PanelXYShowMe.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYShowMe.TabIndex = 15
        Me.PanelXYShowMe.Visible = False
        '
        'PictureBoxXYShowMe
        '
        Me.PictureBoxXYShowMe.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxXYShowMe.BackgroundImage = My.Resources.Resources.xyShowMe
        Me.PictureBoxXYShowMe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYShowMe.Location = New System.Drawing.Point(11, 67)
        Me.PictureBoxXYShowMe.Name = "PictureBoxXYShowMe"
        Me.PictureBoxXYShowMe.Size = New System.Drawing.Size(450, 150)
        Me.PictureBoxXYShowMe.TabIndex = 0
        Me.PictureBoxXYShowMe.TabStop = False
        '
        'ButtonXYShowMeCancel
        '
        Me.ButtonXYShowMeCancel.Location = New System.Drawing.Point(382, 228)
        Me.ButtonXYShowMeCancel.Name = "ButtonXYShowMeCancel"
        Me.ButtonXYShowMeCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYShowMeCancel.TabIndex = 1
        Me.ButtonXYShowMeCancel.Text = "Cancel"
        Me.ButtonXYShowMeCancel.UseVisualStyleBackColor = True
        '
        'ButtonXYShowMeOK
        '
        Me.ButtonXYShowMeOK.Location = New System.Drawing.Point(300, 228)
        Me.ButtonXYShowMeOK.Name = "ButtonXYShowMeOK"
        Me.ButtonXYShowMeOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYShowMeOK.TabIndex = 0
        Me.ButtonXYShowMeOK.Text = "OK"
        Me.ButtonXYShowMeOK.UseVisualStyleBackColor = True
        '
        'LabelXYShowMe1
        '
        Me.LabelXYShowMe1.AutoSize = True
        Me.LabelXYShowMe1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYShowMe1.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYShowMe1.Location = New System.Drawing.Point(195, 4)
        Me.LabelXYShowMe1.Name = "LabelXYShowMe1"
        Me.LabelXYShowMe1.Size = New System.Drawing.Size(82, 20)
        Me.LabelXYShowMe1.TabIndex = 2
        Me.LabelXYShowMe1.Text = "Show Me"
        '
        'LabelXYShowMe2
        '
        Me.LabelXYShowMe2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYShowMe2.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYShowMe2.Location = New System.Drawing.Point(30, 25)
        Me.LabelXYShowMe2.Name = "LabelXYShowMe2"
        Me.LabelXYShowMe2.Size = New System.Drawing.Size(412, 40)
        Me.LabelXYShowMe2.TabIndex = 3
        Me.LabelXYShowMe2.Text = "The Show Me feature will automatically place the Setup Icons on the sample image," & _
            " and enter the proper setup values."
        Me.LabelXYShowMe2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelXYPassAccept
        '
        Me.PanelXYPassAccept.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYPassAccept.Controls.Add(Me.ButtonXYPassAcceptOK)
        Me.PanelXYPassAccept.Controls.Add(Me.LabelXYPassAccept3)
        Me.PanelXYPassAccept.Controls.Add(Me.PictureBoxXYPassAccept)
        Me.PanelXYPassAccept.Controls.Add(Me.LabelXYPassAccept1)
        Me.PanelXYPassAccept.Controls.Add(Me.LabelXYPassAccept2)
        Me.PanelXYPassAccept.Location = New System.Drawing.Point(386, 302)
        Me.PanelXYPassAccept.Name = "PanelXYPassAccept"
        Me.PanelXYPassAccept.Size = New System.Drawing.Size(80, 80)
        Me.PanelXYPassAccept.TabIndex = 16
        Me.PanelXYPassAccept.Visible = False
        '
        'ButtonXYPassAcceptOK
        '
        Me.ButtonXYPassAcceptOK.Location = New System.Drawing.Point(673, 314)
        Me.ButtonXYPassAcceptOK.Name = "ButtonXYPassAcceptOK"
        Me.ButtonXYPassAcceptOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonXYPassAcceptOK.TabIndex = 0
        Me.ButtonXYPassAcceptOK.Text = "OK"
        Me.ButtonXYPassAcceptOK.UseVisualStyleBackColor = True
        '
        'LabelXYPassAccept3
        '
        Me.LabelXYPassAccept3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYPassAccept3.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYPassAccept3.Location = New System.Drawing.Point(214, 78)
        Me.LabelXYPassAccept3.Name = "LabelXYPassAccept3"
        Me.LabelXYPassAccept3.Size = New System.Drawing.Size(539, 263)
        Me.LabelXYPassAccept3.TabIndex = 3
        Me.LabelXYPassAccept3.Text = resources.GetString("LabelXYPassAccept3.Text")
        '
        'PictureBoxXYPassAccept
        '
        Me.PictureBoxXYPassAccept.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxXYPassAccept.BackgroundImage = My.Resources.Resources.xyPassAccept
        Me.PictureBoxXYPassAccept.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYPassAccept.Location = New System.Drawing.Point(7, 12)
        Me.PictureBoxXYPassAccept.Name = "PictureBoxXYPassAccept"
        Me.PictureBoxXYPassAccept.Size = New System.Drawing.Size(200, 328)
        Me.PictureBoxXYPassAccept.TabIndex = 0
        Me.PictureBoxXYPassAccept.TabStop = False
        '
        'LabelXYPassAccept1
        '
        Me.LabelXYPassAccept1.AutoSize = True
        Me.LabelXYPassAccept1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYPassAccept1.ForeColor = System.Drawing.Color.Navy
        Me.LabelXYPassAccept1.Location = New System.Drawing.Point(408, 14)
        Me.LabelXYPassAccept1.Name = "LabelXYPassAccept1"
        Me.LabelXYPassAccept1.Size = New System.Drawing.Size(168, 20)
        Me.LabelXYPassAccept1.TabIndex = 1
        Me.LabelXYPassAccept1.Text = "Passcode Accepted"
        '
        'LabelXYPassAccept2
        '
        Me.LabelXYPassAccept2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXYPassAccept2.ForeColor = System.Drawing.Color.Maroon
        Me.LabelXYPassAccept2.Location = New System.Drawing.Point(286, 36)
        Me.LabelXYPassAccept2.Name = "LabelXYPassAccept2"
        Me.LabelXYPassAccept2.Size = New System.Drawing.Size(412, 40)
        Me.LabelXYPassAccept2.TabIndex = 2
        Me.LabelXYPassAccept2.Text = "This Passcode works only for this sample image." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A Demo tutorial is available a" & _
            "t www.graphtools.example/demo2.htm"
        Me.LabelXYPassAccept2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelXYPassAccept0
        '
        Me.LabelXYPassAccept0.AutoSize = True
        Me.LabelXYPassAccept0.ForeColor = System.Drawing.Color.Gray
        Me.LabelXYPassAccept0.Location = New System.Drawing.Point(387, 273)
        Me.LabelXYPassAccept0.Name = "LabelXYPassAccept0"
        Me.LabelXYPassAccept0.Size = New System.Drawing.Size(78, 26)
        Me.LabelXYPassAccept0.TabIndex = 54
        Me.LabelXYPassAccept0.Text = "XYPassAccept" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "760,355"
        Me.LabelXYPassAccept0.Visible = False
        '
        'formXYMessages
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.LabelXYPassAccept0)
        Me.Controls.Add(Me.PanelXYPassAccept)
        Me.Controls.Add(Me.PanelXYShowMe)
        Me.Controls.Add(Me.LabelXYShowMe0)
        Me.Controls.Add(Me.LabelStartupGraphHelp0)
        Me.Controls.Add(Me.PanelStartupGraphHelp)
        Me.Controls.Add(Me.PanelMainBypass)
        Me.Controls.Add(Me.LabelMainBypass0)
        Me.Controls.Add(Me.LabelMainCD0)
        Me.Controls.Add(Me.PanelMainCD)
        Me.Controls.Add(Me.PanelGraphLeast)
        Me.Controls.Add(Me.LabelGraphLeast0)
        Me.Controls.Add(Me.LabelGraphSmoothDeriv0)
        Me.Controls.Add(Me.PanelGraphSmoothDeriv)
        Me.Controls.Add(Me.PanelGraphAdjust)
        Me.Controls.Add(Me.LabelGraphAdjust0)
        Me.Controls.Add(Me.PanelGraphScale)
        Me.Controls.Add(Me.LabelGraphScale0)
        Me.Controls.Add(Me.LabelGraphSort0)
        Me.Controls.Add(Me.PanelGraphSort)
        Me.Controls.Add(Me.LabelGraphInsertEdit0)
        Me.Controls.Add(Me.PanelGraphInsertEdit)
        Me.Controls.Add(Me.LabelGraphSetColors0)
        Me.Controls.Add(Me.PanelGraphSetColors)
        Me.Controls.Add(Me.PanelXYBeginEnd)
        Me.Controls.Add(Me.LabelXYBeginEnd0)
        Me.Controls.Add(Me.LabelXYAccept0)
        Me.Controls.Add(Me.PanelXYAccept)
        Me.Controls.Add(Me.LabelXYBar0)
        Me.Controls.Add(Me.PanelXYBar)
        Me.Controls.Add(Me.LabelXYTilt0)
        Me.Controls.Add(Me.PanelXYTilt)
        Me.Controls.Add(Me.PanelXYSlideIcons)
        Me.Controls.Add(Me.LabelXYSlideIcons0)
        Me.Controls.Add(Me.LabelXYSetColors0)
        Me.Controls.Add(Me.PanelXYSetColors)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formXYMessages"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelXYSetColors.ResumeLayout(False)
        Me.PanelXYSetColors.PerformLayout()
        Me.GroupBoxXYSetColors3.ResumeLayout(False)
        CType(Me.PictureBoxXYSetColors3a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYSetColors3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxXYSetColors2.ResumeLayout(False)
        CType(Me.PictureBoxXYSetColors2a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYSetColors2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxXYSetColors1.ResumeLayout(False)
        CType(Me.PictureBoxXYSetColors1a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYSetColors1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbXYSetColors4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbXYSetColors3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbXYSetColors2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbXYSetColors1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxXYSetColors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelXYSlideIcons.ResumeLayout(False)
        Me.PanelXYTilt.ResumeLayout(False)
        Me.PanelXYTilt.PerformLayout()
        CType(Me.PictureBoxXYTilt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelXYBar.ResumeLayout(False)
        Me.PanelXYBar.PerformLayout()
        Me.GroupBoxXYBar3.ResumeLayout(False)
        Me.GroupBoxXYBar3.PerformLayout()
        Me.GroupBoxXYBar2.ResumeLayout(False)
        Me.GroupBoxXYBar2.PerformLayout()
        Me.GroupBoxXYBar1.ResumeLayout(False)
        Me.GroupBoxXYBar1.PerformLayout()
        Me.PanelXYAccept.ResumeLayout(False)
        Me.PanelXYAccept.PerformLayout()
        Me.PanelXYBeginEnd.ResumeLayout(False)
        Me.PanelXYBeginEnd.PerformLayout()
        CType(Me.PictureBoxXYBeginEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGraphSetColors.ResumeLayout(False)
        Me.PanelGraphSetColors.PerformLayout()
        Me.GroupBoxGraphSetColors6.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors6a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGraphSetColors8.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors8a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGraphSetColors5.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors5a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGraphSetColors4.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors4a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGraphSetColorsSample.ResumeLayout(False)
        CType(Me.PictureBoxGraphSample2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSample1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGraphSetColors3.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors3a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGraphSetColors7.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors7a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGraphSetColors2.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors2a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGraphSetColors1.ResumeLayout(False)
        CType(Me.PictureBoxGraphSetColors1a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphSetColors1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGraphInsertEdit.ResumeLayout(False)
        Me.PanelGraphInsertEdit.PerformLayout()
        Me.GroupBoxGraphInsertEdit.ResumeLayout(False)
        Me.GroupBoxGraphInsertEdit.PerformLayout()
        Me.PanelGraphSort.ResumeLayout(False)
        Me.GroupBoxGraphSort.ResumeLayout(False)
        Me.GroupBoxGraphSort.PerformLayout()
        Me.PanelGraphScale.ResumeLayout(False)
        Me.PanelGraphScale.PerformLayout()
        Me.GroupBoxGraphScale.ResumeLayout(False)
        Me.GroupBoxGraphScale.PerformLayout()
        Me.PanelGraphAdjust.ResumeLayout(False)
        Me.PanelGraphAdjust.PerformLayout()
        Me.GroupBoxGraphAdjust2.ResumeLayout(False)
        Me.GroupBoxGraphAdjust2.PerformLayout()
        Me.GroupBoxGraphAdjust1.ResumeLayout(False)
        Me.GroupBoxGraphAdjust1.PerformLayout()
        Me.PanelGraphSmoothDeriv.ResumeLayout(False)
        Me.PanelGraphSmoothDeriv.PerformLayout()
        Me.GroupBoxGraphSmoothDeriv2.ResumeLayout(False)
        Me.GroupBoxGraphSmoothDeriv2.PerformLayout()
        Me.GroupBoxGraphSmoothDeriv1.ResumeLayout(False)
        Me.GroupBoxGraphSmoothDeriv1.PerformLayout()
        Me.PanelGraphLeast.ResumeLayout(False)
        Me.GroupBoxGraphLeast.ResumeLayout(False)
        Me.GroupBoxGraphLeast.PerformLayout()
        Me.PanelMainCD.ResumeLayout(False)
        CType(Me.PictureBoxMainCD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMainBypass.ResumeLayout(False)
        Me.PanelMainBypass.PerformLayout()
        CType(Me.PictureBoxMainBypass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStartupGraphHelp.ResumeLayout(False)
        CType(Me.PictureBoxStartupGraphHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelXYShowMe.ResumeLayout(False)
        Me.PanelXYShowMe.PerformLayout()
        CType(Me.PictureBoxXYShowMe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelXYPassAccept.ResumeLayout(False)
        Me.PanelXYPassAccept.PerformLayout()
        CType(Me.PictureBoxXYPassAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
