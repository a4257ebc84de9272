Partial Class formGelMessages
    Inherits System.Windows.Forms.Form

    'Windows Form Designer generated code

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formGelMessages))
        Me.LabelGelEditSegValues0 = New System.Windows.Forms.Label()
        Me.PanelGelEditSegValues = New System.Windows.Forms.Panel()
        Me.LabelGelEditSegValues5 = New System.Windows.Forms.Label()
        Me.TextBoxEditSegValues4 = New System.Windows.Forms.TextBox()
        Me.LabelGelEditSegValues4 = New System.Windows.Forms.Label()
        Me.TextBoxEditSegValues3 = New System.Windows.Forms.TextBox()
        Me.LabelGelEditSegValues3 = New System.Windows.Forms.Label()
        Me.TextBoxEditSegValues2 = New System.Windows.Forms.TextBox()
        Me.LabelGelEditSegValues2 = New System.Windows.Forms.Label()
        Me.ButtonGelEditSegValuesCancel = New System.Windows.Forms.Button()
        Me.ButtonGelEditSegValuesOK = New System.Windows.Forms.Button()
        Me.TextBoxEditSegValues1 = New System.Windows.Forms.TextBox()
        Me.TextBoxEditSegValuesName = New System.Windows.Forms.TextBox()
        Me.LabelGelEditSegValues1 = New System.Windows.Forms.Label()
        Me.LabelGelEditSegValuesName = New System.Windows.Forms.Label()
        Me.LabelGelEditSegValuesTitle = New System.Windows.Forms.Label()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.PanelGelSlideSegBoxes = New System.Windows.Forms.Panel()
        Me.LabelGelSlideSegBoxesTitle = New System.Windows.Forms.Label()
        Me.ButtonGelSlideSegBoxesDone = New System.Windows.Forms.Button()
        Me.LabelGelSlideSegBoxes0 = New System.Windows.Forms.Label()
        Me.LabelGelSetColors0 = New System.Windows.Forms.Label()
        Me.PanelGelSetColors = New System.Windows.Forms.Panel()
        Me.GroupBoxGelSetColors6 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxGelSetColors6a = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGelSetColors6 = New System.Windows.Forms.PictureBox()
        Me.PanelGelSetColorSample = New System.Windows.Forms.Panel()
        Me.LinepbGelSetColorPeak4 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorPeak3 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorPeak2 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorPeak1 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorBox2 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorBox1 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorBox4 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorBox3 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorCrosshair2 = New System.Windows.Forms.PictureBox()
        Me.LinepbGelSetColorCrosshair1 = New System.Windows.Forms.PictureBox()
        Me.GroupBoxGelSetColors5 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxGelSetColors5a = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGelSetColors5 = New System.Windows.Forms.PictureBox()
        Me.GroupBoxGelSetColors4 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxGelSetColors4a = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGelSetColors4 = New System.Windows.Forms.PictureBox()
        Me.LabelGelSetColors3 = New System.Windows.Forms.Label()
        Me.GroupBoxGelSetColors3 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxGelSetColors3a = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGelSetColors3 = New System.Windows.Forms.PictureBox()
        Me.ButtonGelSetColorsDefault = New System.Windows.Forms.Button()
        Me.ButtonGelSetColorsOK = New System.Windows.Forms.Button()
        Me.GroupBoxGelSetColors2 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxGelSetColors2a = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGelSetColors2 = New System.Windows.Forms.PictureBox()
        Me.GroupBoxGelSetColors1 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxGelSetColors1a = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGelSetColors1 = New System.Windows.Forms.PictureBox()
        Me.TimerSampleHighlight = New System.Windows.Forms.Timer(Me.components)
        Me.PanelGelSequenceName = New System.Windows.Forms.Panel()
        Me.ButtonGelSequenceNameT = New System.Windows.Forms.Button()
        Me.ButtonGelSequenceNameG = New System.Windows.Forms.Button()
        Me.ButtonGelSequenceNameC = New System.Windows.Forms.Button()
        Me.LabelGelSequenceNameTitle = New System.Windows.Forms.Label()
        Me.ButtonGelSequenceNameA = New System.Windows.Forms.Button()
        Me.LabelGelSequenceName0 = New System.Windows.Forms.Label()
        Me.PanelGelRelativeMobility = New System.Windows.Forms.Panel()
        Me.LabelGelRelativeMobilityRange = New System.Windows.Forms.Label()
        Me.TextBoxGelRelativeMobilityYTracking = New System.Windows.Forms.TextBox()
        Me.LabelGelRelativeMobilityYTracking = New System.Windows.Forms.Label()
        Me.ButtonGelRelativeMobilityReset = New System.Windows.Forms.Button()
        Me.ButtonGelRelativeMobilityOK = New System.Windows.Forms.Button()
        Me.TextBoxGelRelativeMobilityYStart = New System.Windows.Forms.TextBox()
        Me.LabelGelRelativeMobilityYStart = New System.Windows.Forms.Label()
        Me.LabelGelRelativeMobilityTitle = New System.Windows.Forms.Label()
        Me.LabelGelRelativeMobility = New System.Windows.Forms.Label()
        Me.LabelGelDensityAutoFind0 = New System.Windows.Forms.Label()
        Me.PanelGelDensityAutoFind = New System.Windows.Forms.Panel()
        Me.ButtonGelDensityAutoFindDefault = New System.Windows.Forms.Button()
        Me.GroupBoxGelDensityPeakWidth = New System.Windows.Forms.GroupBox()
        Me.TextBoxGelDensityAutoFind = New System.Windows.Forms.TextBox()
        Me.LabelGelDensityAutoFind3 = New System.Windows.Forms.Label()
        Me.ButtonGelDensityAutoFindHelp2 = New System.Windows.Forms.Button()
        Me.GroupBoxGelDensityThreshold = New System.Windows.Forms.GroupBox()
        Me.LabelGelDensityAutoFind2 = New System.Windows.Forms.Label()
        Me.LabelGelDensityAutoFind1 = New System.Windows.Forms.Label()
        Me.RadioButtonGelDensitySensitivity20 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity19 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity18 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity17 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity16 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity15 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity14 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity13 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity12 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity11 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity10 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity9 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity8 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity7 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity6 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity5 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity3 = New System.Windows.Forms.RadioButton()
        Me.ButtonGelDensityAutoFindHelp1 = New System.Windows.Forms.Button()
        Me.RadioButtonGelDensitySensitivity2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonGelDensitySensitivity1 = New System.Windows.Forms.RadioButton()
        Me.ButtonGelDensityAutoFindCancel = New System.Windows.Forms.Button()
        Me.ButtonGelDensityAutoFindOK = New System.Windows.Forms.Button()
        Me.LabelGelDensityAutoFindTitle = New System.Windows.Forms.Label()
        Me.PanelGelEditSegValues.SuspendLayout()
        Me.PanelGelSlideSegBoxes.SuspendLayout()
        Me.PanelGelSetColors.SuspendLayout()
        Me.GroupBoxGelSetColors6.SuspendLayout()
        CType(Me.PictureBoxGelSetColors6a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetColors6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGelSetColorSample.SuspendLayout()
        CType(Me.LinepbGelSetColorPeak4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorPeak3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorPeak2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorPeak1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorCrosshair2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinepbGelSetColorCrosshair1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGelSetColors5.SuspendLayout()
        CType(Me.PictureBoxGelSetColors5a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetColors5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGelSetColors4.SuspendLayout()
        CType(Me.PictureBoxGelSetColors4a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetColors4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGelSetColors3.SuspendLayout()
        CType(Me.PictureBoxGelSetColors3a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetColors3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGelSetColors2.SuspendLayout()
        CType(Me.PictureBoxGelSetColors2a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetColors2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGelSetColors1.SuspendLayout()
        CType(Me.PictureBoxGelSetColors1a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGelSetColors1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGelSequenceName.SuspendLayout()
        Me.PanelGelRelativeMobility.SuspendLayout()
        Me.PanelGelDensityAutoFind.SuspendLayout()
        Me.GroupBoxGelDensityPeakWidth.SuspendLayout()
        Me.GroupBoxGelDensityThreshold.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelGelEditSegValues0
        '
        Me.LabelGelEditSegValues0.AutoSize = True
        Me.LabelGelEditSegValues0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGelEditSegValues0.Location = New System.Drawing.Point(12, 9)
        Me.LabelGelEditSegValues0.Name = "LabelGelEditSegValues0"
        Me.LabelGelEditSegValues0.Size = New System.Drawing.Size(100, 26)
        Me.LabelGelEditSegValues0.TabIndex = 0
        Me.LabelGelEditSegValues0.Text = "GelEditSegValues" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "204,240 or 204,292"
        Me.LabelGelEditSegValues0.Visible = False
        '
        'PanelGelEditSegValues
        '
        Me.PanelGelEditSegValues.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelEditSegValues.Controls.Add(Me.LabelGelEditSegValues5)
        Me.PanelGelEditSegValues.Controls.Add(Me.TextBoxEditSegValues4)
        Me.PanelGelEditSegValues.Controls.Add(Me.LabelGelEditSegValues4)
        Me.PanelGelEditSegValues.Controls.Add(Me.TextBoxEditSegValues3)
        Me.PanelGelEditSegValues.Controls.Add(Me.LabelGelEditSegValues3)
        Me.PanelGelEditSegValues.Controls.Add(Me.TextBoxEditSegValues2)
        Me.PanelGelEditSegValues.Controls.Add(Me.LabelGelEditSegValues2)
        Me.PanelGelEditSegValues.Controls.Add(Me.ButtonGelEditSegValuesCancel)
        Me.PanelGelEditSegValues.Controls.Add(Me.ButtonGelEditSegValuesOK)
        Me.PanelGelEditSegValues.Controls.Add(Me.TextBoxEditSegValues1)
        Me.PanelGelEditSegValues.Controls.Add(Me.TextBoxEditSegValuesName)
        Me.PanelGelEditSegValues.Controls.Add(Me.LabelGelEditSegValues1)
        Me.PanelGelEditSegValues.Controls.Add(Me.LabelGelEditSegValuesName)
        Me.PanelGelEditSegValues.Controls.Add(Me.LabelGelEditSegValuesTitle)
        Me.PanelGelEditSegValues.Location = New System.Drawing.Point(15, 38)
        Me.PanelGelEditSegValues.Name = "PanelGelEditSegValues"
        Me.PanelGelEditSegValues.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelEditSegValues.TabIndex = 0
        Me.PanelGelEditSegValues.Visible = False
        '
        'LabelGelEditSegValues5
        '
        Me.LabelGelEditSegValues5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelEditSegValues5.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelEditSegValues5.Location = New System.Drawing.Point(1, 240)
        Me.LabelGelEditSegValues5.Name = "LabelGelEditSegValues5"
        Me.LabelGelEditSegValues5.Size = New System.Drawing.Size(202, 50)
        Me.LabelGelEditSegValues5.TabIndex = 13
        Me.LabelGelEditSegValues5.Text = "Clone Mode is Active:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Any L" & _
            "ocation and Size changes will be applied to all "
        '
        'TextBoxEditSegValues4
        '
        Me.TextBoxEditSegValues4.Location = New System.Drawing.Point(52, 169)
        Me.TextBoxEditSegValues4.Name = "TextBoxEditSegValues4"
        Me.TextBoxEditSegValues4.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxEditSegValues4.TabIndex = 6
        '
        'LabelGelEditSegValues4
        '
        Me.LabelGelEditSegValues4.AutoSize = True
        Me.LabelGelEditSegValues4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelEditSegValues4.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelEditSegValues4.Location = New System.Drawing.Point(6, 170)
        Me.LabelGelEditSegValues4.Name = "LabelGelEditSegValues4"
        Me.LabelGelEditSegValues4.Size = New System.Drawing.Size(46, 15)
        Me.LabelGelEditSegValues4.TabIndex = 11
        Me.LabelGelEditSegValues4.Text = "Height:"
        '
        'TextBoxEditSegValues3
        '
        Me.TextBoxEditSegValues3.Location = New System.Drawing.Point(52, 139)
        Me.TextBoxEditSegValues3.Name = "TextBoxEditSegValues3"
        Me.TextBoxEditSegValues3.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxEditSegValues3.TabIndex = 5
        '
        'LabelGelEditSegValues3
        '
        Me.LabelGelEditSegValues3.AutoSize = True
        Me.LabelGelEditSegValues3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelEditSegValues3.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelEditSegValues3.Location = New System.Drawing.Point(11, 140)
        Me.LabelGelEditSegValues3.Name = "LabelGelEditSegValues3"
        Me.LabelGelEditSegValues3.Size = New System.Drawing.Size(41, 15)
        Me.LabelGelEditSegValues3.TabIndex = 10
        Me.LabelGelEditSegValues3.Text = "Width:"
        '
        'TextBoxEditSegValues2
        '
        Me.TextBoxEditSegValues2.Location = New System.Drawing.Point(52, 109)
        Me.TextBoxEditSegValues2.Name = "TextBoxEditSegValues2"
        Me.TextBoxEditSegValues2.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxEditSegValues2.TabIndex = 4
        '
        'LabelGelEditSegValues2
        '
        Me.LabelGelEditSegValues2.AutoSize = True
        Me.LabelGelEditSegValues2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelEditSegValues2.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelEditSegValues2.Location = New System.Drawing.Point(21, 110)
        Me.LabelGelEditSegValues2.Name = "LabelGelEditSegValues2"
        Me.LabelGelEditSegValues2.Size = New System.Drawing.Size(31, 15)
        Me.LabelGelEditSegValues2.TabIndex = 9
        Me.LabelGelEditSegValues2.Text = "Top:"
        '
        'ButtonGelEditSegValuesCancel
        '
        Me.ButtonGelEditSegValuesCancel.Location = New System.Drawing.Point(106, 208)
        Me.ButtonGelEditSegValuesCancel.Name = "ButtonGelEditSegValuesCancel"
        Me.ButtonGelEditSegValuesCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelEditSegValuesCancel.TabIndex = 1
        Me.ButtonGelEditSegValuesCancel.Text = "Cancel"
        Me.ButtonGelEditSegValuesCancel.UseVisualStyleBackColor = True
        '
        'ButtonGelEditSegValuesOK
        '
        Me.ButtonGelEditSegValuesOK.Location = New System.Drawing.Point(22, 208)
        Me.ButtonGelEditSegValuesOK.Name = "ButtonGelEditSegValuesOK"
        Me.ButtonGelEditSegValuesOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelEditSegValuesOK.TabIndex = 0
        Me.ButtonGelEditSegValuesOK.Text = "OK"
        Me.ButtonGelEditSegValuesOK.UseVisualStyleBackColor = True
        '
        'TextBoxEditSegValues1
        '
        Me.TextBoxEditSegValues1.Location = New System.Drawing.Point(52, 79)
        Me.TextBoxEditSegValues1.Name = "TextBoxEditSegValues1"
        Me.TextBoxEditSegValues1.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxEditSegValues1.TabIndex = 3
        '
        'TextBoxEditSegValuesName
        '
        Me.TextBoxEditSegValuesName.Location = New System.Drawing.Point(52, 34)
        Me.TextBoxEditSegValuesName.Name = "TextBoxEditSegValuesName"
        Me.TextBoxEditSegValuesName.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxEditSegValuesName.TabIndex = 2
        '
        'LabelGelEditSegValues1
        '
        Me.LabelGelEditSegValues1.AutoSize = True
        Me.LabelGelEditSegValues1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelEditSegValues1.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelEditSegValues1.Location = New System.Drawing.Point(22, 80)
        Me.LabelGelEditSegValues1.Name = "LabelGelEditSegValues1"
        Me.LabelGelEditSegValues1.Size = New System.Drawing.Size(30, 15)
        Me.LabelGelEditSegValues1.TabIndex = 8
        Me.LabelGelEditSegValues1.Text = "Left:"
        '
        'LabelGelEditSegValuesName
        '
        Me.LabelGelEditSegValuesName.AutoSize = True
        Me.LabelGelEditSegValuesName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelEditSegValuesName.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelEditSegValuesName.Location = New System.Drawing.Point(8, 35)
        Me.LabelGelEditSegValuesName.Name = "LabelGelEditSegValuesName"
        Me.LabelGelEditSegValuesName.Size = New System.Drawing.Size(44, 15)
        Me.LabelGelEditSegValuesName.TabIndex = 7
        Me.LabelGelEditSegValuesName.Text = "Name:"
        '
        'LabelGelEditSegValuesTitle
        '
        Me.LabelGelEditSegValuesTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelEditSegValuesTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelEditSegValuesTitle.Location = New System.Drawing.Point(2, 4)
        Me.LabelGelEditSegValuesTitle.Name = "LabelGelEditSegValuesTitle"
        Me.LabelGelEditSegValuesTitle.Size = New System.Drawing.Size(198, 20)
        Me.LabelGelEditSegValuesTitle.TabIndex = 12
        Me.LabelGelEditSegValuesTitle.Text = "Edit Lane/Seg Values"
        Me.LabelGelEditSegValuesTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.ForeColor = System.Drawing.Color.Gray
        Me.Label0.Location = New System.Drawing.Point(631, 5)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(161, 13)
        Me.Label0.TabIndex = 6
        Me.Label0.Text = "Adjust Tab Order When Finished"
        Me.Label0.Visible = False
        '
        'PanelGelSlideSegBoxes
        '
        Me.PanelGelSlideSegBoxes.BackgroundImage = My.Resources.Resources.gelSlideSegBoxes
        Me.PanelGelSlideSegBoxes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelSlideSegBoxes.Controls.Add(Me.LabelGelSlideSegBoxesTitle)
        Me.PanelGelSlideSegBoxes.Controls.Add(Me.ButtonGelSlideSegBoxesDone)
        Me.PanelGelSlideSegBoxes.Location = New System.Drawing.Point(116, 38)
        Me.PanelGelSlideSegBoxes.Name = "PanelGelSlideSegBoxes"
        Me.PanelGelSlideSegBoxes.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelSlideSegBoxes.TabIndex = 1
        Me.PanelGelSlideSegBoxes.Visible = False
        '
        'LabelGelSlideSegBoxesTitle
        '
        Me.LabelGelSlideSegBoxesTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelSlideSegBoxesTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.LabelGelSlideSegBoxesTitle.Location = New System.Drawing.Point(9, 2)
        Me.LabelGelSlideSegBoxesTitle.Name = "LabelGelSlideSegBoxesTitle"
        Me.LabelGelSlideSegBoxesTitle.Size = New System.Drawing.Size(156, 33)
        Me.LabelGelSlideSegBoxesTitle.TabIndex = 1
        Me.LabelGelSlideSegBoxesTitle.Text = "Click Arrows to Slide" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All Lanes/Segments"
        Me.LabelGelSlideSegBoxesTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonGelSlideSegBoxesDone
        '
        Me.ButtonGelSlideSegBoxesDone.Location = New System.Drawing.Point(47, 189)
        Me.ButtonGelSlideSegBoxesDone.Name = "ButtonGelSlideSegBoxesDone"
        Me.ButtonGelSlideSegBoxesDone.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelSlideSegBoxesDone.TabIndex = 0
        Me.ButtonGelSlideSegBoxesDone.Text = "Done"
        Me.ButtonGelSlideSegBoxesDone.UseVisualStyleBackColor = True
        '
        'LabelGelSlideSegBoxes0
        '
        Me.LabelGelSlideSegBoxes0.AutoSize = True
        Me.LabelGelSlideSegBoxes0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGelSlideSegBoxes0.Location = New System.Drawing.Point(114, 9)
        Me.LabelGelSlideSegBoxes0.Name = "LabelGelSlideSegBoxes0"
        Me.LabelGelSlideSegBoxes0.Size = New System.Drawing.Size(94, 26)
        Me.LabelGelSlideSegBoxes0.TabIndex = 1
        Me.LabelGelSlideSegBoxes0.Text = "GelSlideSegBoxes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "172,215"
        Me.LabelGelSlideSegBoxes0.Visible = False
        '
        'LabelGelSetColors0
        '
        Me.LabelGelSetColors0.AutoSize = True
        Me.LabelGelSetColors0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGelSetColors0.Location = New System.Drawing.Point(221, 9)
        Me.LabelGelSetColors0.Name = "LabelGelSetColors0"
        Me.LabelGelSetColors0.Size = New System.Drawing.Size(68, 26)
        Me.LabelGelSetColors0.TabIndex = 2
        Me.LabelGelSetColors0.Text = "GelSetColors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "590,400"
        Me.LabelGelSetColors0.Visible = False
        '
        'PanelGelSetColors
        '
        Me.PanelGelSetColors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelSetColors.Controls.Add(Me.GroupBoxGelSetColors6)
        Me.PanelGelSetColors.Controls.Add(Me.PanelGelSetColorSample)
        Me.PanelGelSetColors.Controls.Add(Me.GroupBoxGelSetColors5)
        Me.PanelGelSetColors.Controls.Add(Me.GroupBoxGelSetColors4)
        Me.PanelGelSetColors.Controls.Add(Me.LabelGelSetColors3)
        Me.PanelGelSetColors.Controls.Add(Me.GroupBoxGelSetColors3)
        Me.PanelGelSetColors.Controls.Add(Me.ButtonGelSetColorsDefault)
        Me.PanelGelSetColors.Controls.Add(Me.ButtonGelSetColorsOK)
        Me.PanelGelSetColors.Controls.Add(Me.GroupBoxGelSetColors2)
        Me.PanelGelSetColors.Controls.Add(Me.GroupBoxGelSetColors1)
        Me.PanelGelSetColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelGelSetColors.Location = New System.Drawing.Point(224, 38)
        Me.PanelGelSetColors.Name = "PanelGelSetColors"
        Me.PanelGelSetColors.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelSetColors.TabIndex = 2
        Me.PanelGelSetColors.Visible = False
        '
        'GroupBoxGelSetColors6
        '
        Me.GroupBoxGelSetColors6.Controls.Add(Me.PictureBoxGelSetColors6a)
        Me.GroupBoxGelSetColors6.Controls.Add(Me.PictureBoxGelSetColors6)
        Me.GroupBoxGelSetColors6.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelSetColors6.Location = New System.Drawing.Point(10, 340)
        Me.GroupBoxGelSetColors6.Name = "GroupBoxGelSetColors6"
        Me.GroupBoxGelSetColors6.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGelSetColors6.TabIndex = 7
        Me.GroupBoxGelSetColors6.TabStop = False
        Me.GroupBoxGelSetColors6.Text = "Density Profile Peak Drag Color"
        '
        'PictureBoxGelSetColors6a
        '
        Me.PictureBoxGelSetColors6a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGelSetColors6a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGelSetColors6a.Name = "PictureBoxGelSetColors6a"
        Me.PictureBoxGelSetColors6a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGelSetColors6a.TabIndex = 6
        Me.PictureBoxGelSetColors6a.TabStop = False
        '
        'PictureBoxGelSetColors6
        '
        Me.PictureBoxGelSetColors6.BackgroundImage = My.Resources.Resources.gelMessageColors2
        Me.PictureBoxGelSetColors6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetColors6.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGelSetColors6.Name = "PictureBoxGelSetColors6"
        Me.PictureBoxGelSetColors6.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGelSetColors6.TabIndex = 4
        Me.PictureBoxGelSetColors6.TabStop = False
        '
        'PanelGelSetColorSample
        '
        Me.PanelGelSetColorSample.BackgroundImage = My.Resources.Resources.gelMessageColors
        Me.PanelGelSetColorSample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorPeak4)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorPeak3)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorPeak2)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorPeak1)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorBox2)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorBox1)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorBox4)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorBox3)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorCrosshair2)
        Me.PanelGelSetColorSample.Controls.Add(Me.LinepbGelSetColorCrosshair1)
        Me.PanelGelSetColorSample.Location = New System.Drawing.Point(325, 225)
        Me.PanelGelSetColorSample.Name = "PanelGelSetColorSample"
        Me.PanelGelSetColorSample.Size = New System.Drawing.Size(252, 152)
        Me.PanelGelSetColorSample.TabIndex = 15
        '
        'LinepbGelSetColorPeak4
        '
        Me.LinepbGelSetColorPeak4.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorPeak4.Enabled = False
        Me.LinepbGelSetColorPeak4.Location = New System.Drawing.Point(171, 145)
        Me.LinepbGelSetColorPeak4.Name = "LinepbGelSetColorPeak4"
        Me.LinepbGelSetColorPeak4.Size = New System.Drawing.Size(30, 2)
        Me.LinepbGelSetColorPeak4.TabIndex = 22
        Me.LinepbGelSetColorPeak4.TabStop = False
        '
        'LinepbGelSetColorPeak3
        '
        Me.LinepbGelSetColorPeak3.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorPeak3.Enabled = False
        Me.LinepbGelSetColorPeak3.Location = New System.Drawing.Point(138, 138)
        Me.LinepbGelSetColorPeak3.Name = "LinepbGelSetColorPeak3"
        Me.LinepbGelSetColorPeak3.Size = New System.Drawing.Size(21, 1)
        Me.LinepbGelSetColorPeak3.TabIndex = 21
        Me.LinepbGelSetColorPeak3.TabStop = False
        '
        'LinepbGelSetColorPeak2
        '
        Me.LinepbGelSetColorPeak2.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorPeak2.Enabled = False
        Me.LinepbGelSetColorPeak2.Location = New System.Drawing.Point(113, 141)
        Me.LinepbGelSetColorPeak2.Name = "LinepbGelSetColorPeak2"
        Me.LinepbGelSetColorPeak2.Size = New System.Drawing.Size(27, 1)
        Me.LinepbGelSetColorPeak2.TabIndex = 20
        Me.LinepbGelSetColorPeak2.TabStop = False
        '
        'LinepbGelSetColorPeak1
        '
        Me.LinepbGelSetColorPeak1.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorPeak1.Enabled = False
        Me.LinepbGelSetColorPeak1.Location = New System.Drawing.Point(67, 143)
        Me.LinepbGelSetColorPeak1.Name = "LinepbGelSetColorPeak1"
        Me.LinepbGelSetColorPeak1.Size = New System.Drawing.Size(38, 1)
        Me.LinepbGelSetColorPeak1.TabIndex = 19
        Me.LinepbGelSetColorPeak1.TabStop = False
        '
        'LinepbGelSetColorBox2
        '
        Me.LinepbGelSetColorBox2.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorBox2.Enabled = False
        Me.LinepbGelSetColorBox2.Location = New System.Drawing.Point(130, 9)
        Me.LinepbGelSetColorBox2.Name = "LinepbGelSetColorBox2"
        Me.LinepbGelSetColorBox2.Size = New System.Drawing.Size(1, 62)
        Me.LinepbGelSetColorBox2.TabIndex = 18
        Me.LinepbGelSetColorBox2.TabStop = False
        '
        'LinepbGelSetColorBox1
        '
        Me.LinepbGelSetColorBox1.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorBox1.Enabled = False
        Me.LinepbGelSetColorBox1.Location = New System.Drawing.Point(81, 9)
        Me.LinepbGelSetColorBox1.Name = "LinepbGelSetColorBox1"
        Me.LinepbGelSetColorBox1.Size = New System.Drawing.Size(1, 62)
        Me.LinepbGelSetColorBox1.TabIndex = 17
        Me.LinepbGelSetColorBox1.TabStop = False
        '
        'LinepbGelSetColorBox4
        '
        Me.LinepbGelSetColorBox4.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorBox4.Enabled = False
        Me.LinepbGelSetColorBox4.Location = New System.Drawing.Point(81, 70)
        Me.LinepbGelSetColorBox4.Name = "LinepbGelSetColorBox4"
        Me.LinepbGelSetColorBox4.Size = New System.Drawing.Size(50, 1)
        Me.LinepbGelSetColorBox4.TabIndex = 16
        Me.LinepbGelSetColorBox4.TabStop = False
        '
        'LinepbGelSetColorBox3
        '
        Me.LinepbGelSetColorBox3.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorBox3.Enabled = False
        Me.LinepbGelSetColorBox3.Location = New System.Drawing.Point(81, 9)
        Me.LinepbGelSetColorBox3.Name = "LinepbGelSetColorBox3"
        Me.LinepbGelSetColorBox3.Size = New System.Drawing.Size(50, 1)
        Me.LinepbGelSetColorBox3.TabIndex = 15
        Me.LinepbGelSetColorBox3.TabStop = False
        '
        'LinepbGelSetColorCrosshair2
        '
        Me.LinepbGelSetColorCrosshair2.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorCrosshair2.Enabled = False
        Me.LinepbGelSetColorCrosshair2.Location = New System.Drawing.Point(211, 4)
        Me.LinepbGelSetColorCrosshair2.Name = "LinepbGelSetColorCrosshair2"
        Me.LinepbGelSetColorCrosshair2.Size = New System.Drawing.Size(1, 72)
        Me.LinepbGelSetColorCrosshair2.TabIndex = 14
        Me.LinepbGelSetColorCrosshair2.TabStop = False
        '
        'LinepbGelSetColorCrosshair1
        '
        Me.LinepbGelSetColorCrosshair1.BackColor = System.Drawing.Color.Red
        Me.LinepbGelSetColorCrosshair1.Enabled = False
        Me.LinepbGelSetColorCrosshair1.Location = New System.Drawing.Point(177, 41)
        Me.LinepbGelSetColorCrosshair1.Name = "LinepbGelSetColorCrosshair1"
        Me.LinepbGelSetColorCrosshair1.Size = New System.Drawing.Size(69, 1)
        Me.LinepbGelSetColorCrosshair1.TabIndex = 13
        Me.LinepbGelSetColorCrosshair1.TabStop = False
        '
        'GroupBoxGelSetColors5
        '
        Me.GroupBoxGelSetColors5.Controls.Add(Me.PictureBoxGelSetColors5a)
        Me.GroupBoxGelSetColors5.Controls.Add(Me.PictureBoxGelSetColors5)
        Me.GroupBoxGelSetColors5.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelSetColors5.Location = New System.Drawing.Point(10, 275)
        Me.GroupBoxGelSetColors5.Name = "GroupBoxGelSetColors5"
        Me.GroupBoxGelSetColors5.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGelSetColors5.TabIndex = 6
        Me.GroupBoxGelSetColors5.TabStop = False
        Me.GroupBoxGelSetColors5.Text = "Density Profile Peak Color 2"
        '
        'PictureBoxGelSetColors5a
        '
        Me.PictureBoxGelSetColors5a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGelSetColors5a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGelSetColors5a.Name = "PictureBoxGelSetColors5a"
        Me.PictureBoxGelSetColors5a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGelSetColors5a.TabIndex = 6
        Me.PictureBoxGelSetColors5a.TabStop = False
        '
        'PictureBoxGelSetColors5
        '
        Me.PictureBoxGelSetColors5.BackgroundImage = My.Resources.Resources.gelMessageColors2
        Me.PictureBoxGelSetColors5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetColors5.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGelSetColors5.Name = "PictureBoxGelSetColors5"
        Me.PictureBoxGelSetColors5.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGelSetColors5.TabIndex = 4
        Me.PictureBoxGelSetColors5.TabStop = False
        '
        'GroupBoxGelSetColors4
        '
        Me.GroupBoxGelSetColors4.Controls.Add(Me.PictureBoxGelSetColors4a)
        Me.GroupBoxGelSetColors4.Controls.Add(Me.PictureBoxGelSetColors4)
        Me.GroupBoxGelSetColors4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelSetColors4.Location = New System.Drawing.Point(10, 210)
        Me.GroupBoxGelSetColors4.Name = "GroupBoxGelSetColors4"
        Me.GroupBoxGelSetColors4.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGelSetColors4.TabIndex = 5
        Me.GroupBoxGelSetColors4.TabStop = False
        Me.GroupBoxGelSetColors4.Text = "Density Profile Peak Color 1"
        '
        'PictureBoxGelSetColors4a
        '
        Me.PictureBoxGelSetColors4a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGelSetColors4a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGelSetColors4a.Name = "PictureBoxGelSetColors4a"
        Me.PictureBoxGelSetColors4a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGelSetColors4a.TabIndex = 6
        Me.PictureBoxGelSetColors4a.TabStop = False
        '
        'PictureBoxGelSetColors4
        '
        Me.PictureBoxGelSetColors4.BackgroundImage = My.Resources.Resources.gelMessageColors2
        Me.PictureBoxGelSetColors4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetColors4.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGelSetColors4.Name = "PictureBoxGelSetColors4"
        Me.PictureBoxGelSetColors4.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGelSetColors4.TabIndex = 4
        Me.PictureBoxGelSetColors4.TabStop = False
        '
        'LabelGelSetColors3
        '
        Me.LabelGelSetColors3.AutoSize = True
        Me.LabelGelSetColors3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelGelSetColors3.Location = New System.Drawing.Point(324, 205)
        Me.LabelGelSetColors3.Name = "LabelGelSetColors3"
        Me.LabelGelSetColors3.Size = New System.Drawing.Size(50, 15)
        Me.LabelGelSetColors3.TabIndex = 10
        Me.LabelGelSetColors3.Text = "Sample"
        '
        'GroupBoxGelSetColors3
        '
        Me.GroupBoxGelSetColors3.Controls.Add(Me.PictureBoxGelSetColors3a)
        Me.GroupBoxGelSetColors3.Controls.Add(Me.PictureBoxGelSetColors3)
        Me.GroupBoxGelSetColors3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelSetColors3.Location = New System.Drawing.Point(10, 145)
        Me.GroupBoxGelSetColors3.Name = "GroupBoxGelSetColors3"
        Me.GroupBoxGelSetColors3.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGelSetColors3.TabIndex = 4
        Me.GroupBoxGelSetColors3.TabStop = False
        Me.GroupBoxGelSetColors3.Text = "Segment Box Highlight Color"
        '
        'PictureBoxGelSetColors3a
        '
        Me.PictureBoxGelSetColors3a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGelSetColors3a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGelSetColors3a.Name = "PictureBoxGelSetColors3a"
        Me.PictureBoxGelSetColors3a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGelSetColors3a.TabIndex = 6
        Me.PictureBoxGelSetColors3a.TabStop = False
        '
        'PictureBoxGelSetColors3
        '
        Me.PictureBoxGelSetColors3.BackgroundImage = My.Resources.Resources.gelMessageColors2
        Me.PictureBoxGelSetColors3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetColors3.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGelSetColors3.Name = "PictureBoxGelSetColors3"
        Me.PictureBoxGelSetColors3.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGelSetColors3.TabIndex = 4
        Me.PictureBoxGelSetColors3.TabStop = False
        '
        'ButtonGelSetColorsDefault
        '
        Me.ButtonGelSetColorsDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ButtonGelSetColorsDefault.Location = New System.Drawing.Point(503, 45)
        Me.ButtonGelSetColorsDefault.Name = "ButtonGelSetColorsDefault"
        Me.ButtonGelSetColorsDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelSetColorsDefault.TabIndex = 1
        Me.ButtonGelSetColorsDefault.Text = "Default"
        Me.ButtonGelSetColorsDefault.UseVisualStyleBackColor = True
        '
        'ButtonGelSetColorsOK
        '
        Me.ButtonGelSetColorsOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ButtonGelSetColorsOK.Location = New System.Drawing.Point(503, 13)
        Me.ButtonGelSetColorsOK.Name = "ButtonGelSetColorsOK"
        Me.ButtonGelSetColorsOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelSetColorsOK.TabIndex = 0
        Me.ButtonGelSetColorsOK.Text = "OK"
        Me.ButtonGelSetColorsOK.UseVisualStyleBackColor = True
        '
        'GroupBoxGelSetColors2
        '
        Me.GroupBoxGelSetColors2.Controls.Add(Me.PictureBoxGelSetColors2a)
        Me.GroupBoxGelSetColors2.Controls.Add(Me.PictureBoxGelSetColors2)
        Me.GroupBoxGelSetColors2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelSetColors2.Location = New System.Drawing.Point(10, 80)
        Me.GroupBoxGelSetColors2.Name = "GroupBoxGelSetColors2"
        Me.GroupBoxGelSetColors2.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGelSetColors2.TabIndex = 3
        Me.GroupBoxGelSetColors2.TabStop = False
        Me.GroupBoxGelSetColors2.Text = "Segment Box Color"
        '
        'PictureBoxGelSetColors2a
        '
        Me.PictureBoxGelSetColors2a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGelSetColors2a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGelSetColors2a.Name = "PictureBoxGelSetColors2a"
        Me.PictureBoxGelSetColors2a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGelSetColors2a.TabIndex = 6
        Me.PictureBoxGelSetColors2a.TabStop = False
        '
        'PictureBoxGelSetColors2
        '
        Me.PictureBoxGelSetColors2.BackgroundImage = My.Resources.Resources.gelMessageColors2
        Me.PictureBoxGelSetColors2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetColors2.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGelSetColors2.Name = "PictureBoxGelSetColors2"
        Me.PictureBoxGelSetColors2.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGelSetColors2.TabIndex = 4
        Me.PictureBoxGelSetColors2.TabStop = False
        '
        'GroupBoxGelSetColors1
        '
        Me.GroupBoxGelSetColors1.Controls.Add(Me.PictureBoxGelSetColors1a)
        Me.GroupBoxGelSetColors1.Controls.Add(Me.PictureBoxGelSetColors1)
        Me.GroupBoxGelSetColors1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelSetColors1.Location = New System.Drawing.Point(10, 15)
        Me.GroupBoxGelSetColors1.Name = "GroupBoxGelSetColors1"
        Me.GroupBoxGelSetColors1.Size = New System.Drawing.Size(300, 53)
        Me.GroupBoxGelSetColors1.TabIndex = 2
        Me.GroupBoxGelSetColors1.TabStop = False
        Me.GroupBoxGelSetColors1.Text = "Crosshair Color"
        '
        'PictureBoxGelSetColors1a
        '
        Me.PictureBoxGelSetColors1a.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxGelSetColors1a.Location = New System.Drawing.Point(10, 39)
        Me.PictureBoxGelSetColors1a.Name = "PictureBoxGelSetColors1a"
        Me.PictureBoxGelSetColors1a.Size = New System.Drawing.Size(12, 2)
        Me.PictureBoxGelSetColors1a.TabIndex = 5
        Me.PictureBoxGelSetColors1a.TabStop = False
        '
        'PictureBoxGelSetColors1
        '
        Me.PictureBoxGelSetColors1.BackgroundImage = My.Resources.Resources.gelMessageColors2
        Me.PictureBoxGelSetColors1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxGelSetColors1.Location = New System.Drawing.Point(8, 19)
        Me.PictureBoxGelSetColors1.Name = "PictureBoxGelSetColors1"
        Me.PictureBoxGelSetColors1.Size = New System.Drawing.Size(288, 16)
        Me.PictureBoxGelSetColors1.TabIndex = 4
        Me.PictureBoxGelSetColors1.TabStop = False
        '
        'TimerSampleHighlight
        '
        Me.TimerSampleHighlight.Interval = 500
        '
        'PanelGelSequenceName
        '
        Me.PanelGelSequenceName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelSequenceName.Controls.Add(Me.ButtonGelSequenceNameT)
        Me.PanelGelSequenceName.Controls.Add(Me.ButtonGelSequenceNameG)
        Me.PanelGelSequenceName.Controls.Add(Me.ButtonGelSequenceNameC)
        Me.PanelGelSequenceName.Controls.Add(Me.LabelGelSequenceNameTitle)
        Me.PanelGelSequenceName.Controls.Add(Me.ButtonGelSequenceNameA)
        Me.PanelGelSequenceName.Location = New System.Drawing.Point(326, 38)
        Me.PanelGelSequenceName.Name = "PanelGelSequenceName"
        Me.PanelGelSequenceName.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelSequenceName.TabIndex = 3
        Me.PanelGelSequenceName.Visible = False
        '
        'ButtonGelSequenceNameT
        '
        Me.ButtonGelSequenceNameT.Location = New System.Drawing.Point(216, 28)
        Me.ButtonGelSequenceNameT.Name = "ButtonGelSequenceNameT"
        Me.ButtonGelSequenceNameT.Size = New System.Drawing.Size(50, 23)
        Me.ButtonGelSequenceNameT.TabIndex = 3
        Me.ButtonGelSequenceNameT.Text = "&T"
        Me.ButtonGelSequenceNameT.UseVisualStyleBackColor = True
        '
        'ButtonGelSequenceNameG
        '
        Me.ButtonGelSequenceNameG.Location = New System.Drawing.Point(148, 28)
        Me.ButtonGelSequenceNameG.Name = "ButtonGelSequenceNameG"
        Me.ButtonGelSequenceNameG.Size = New System.Drawing.Size(50, 23)
        Me.ButtonGelSequenceNameG.TabIndex = 2
        Me.ButtonGelSequenceNameG.Text = "&G"
        Me.ButtonGelSequenceNameG.UseVisualStyleBackColor = True
        '
        'ButtonGelSequenceNameC
        '
        Me.ButtonGelSequenceNameC.Location = New System.Drawing.Point(80, 28)
        Me.ButtonGelSequenceNameC.Name = "ButtonGelSequenceNameC"
        Me.ButtonGelSequenceNameC.Size = New System.Drawing.Size(50, 23)
        Me.ButtonGelSequenceNameC.TabIndex = 1
        Me.ButtonGelSequenceNameC.Text = "&C"
        Me.ButtonGelSequenceNameC.UseVisualStyleBackColor = True
        '
        'LabelGelSequenceNameTitle
        '
        Me.LabelGelSequenceNameTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelSequenceNameTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.LabelGelSequenceNameTitle.Location = New System.Drawing.Point(20, 2)
        Me.LabelGelSequenceNameTitle.Name = "LabelGelSequenceNameTitle"
        Me.LabelGelSequenceNameTitle.Size = New System.Drawing.Size(242, 20)
        Me.LabelGelSequenceNameTitle.TabIndex = 4
        Me.LabelGelSequenceNameTitle.Text = "Select Sequence Lane Name..."
        Me.LabelGelSequenceNameTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonGelSequenceNameA
        '
        Me.ButtonGelSequenceNameA.Location = New System.Drawing.Point(12, 28)
        Me.ButtonGelSequenceNameA.Name = "ButtonGelSequenceNameA"
        Me.ButtonGelSequenceNameA.Size = New System.Drawing.Size(50, 23)
        Me.ButtonGelSequenceNameA.TabIndex = 0
        Me.ButtonGelSequenceNameA.Text = "&A"
        Me.ButtonGelSequenceNameA.UseVisualStyleBackColor = True
        '
        'LabelGelSequenceName0
        '
        Me.LabelGelSequenceName0.AutoSize = True
        Me.LabelGelSequenceName0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGelSequenceName0.Location = New System.Drawing.Point(323, 9)
        Me.LabelGelSequenceName0.Name = "LabelGelSequenceName0"
        Me.LabelGelSequenceName0.Size = New System.Drawing.Size(100, 26)
        Me.LabelGelSequenceName0.TabIndex = 3
        Me.LabelGelSequenceName0.Text = "GelSequenceName" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "278,62"
        Me.LabelGelSequenceName0.Visible = False
        '
        'PanelGelRelativeMobility
        '
        Me.PanelGelRelativeMobility.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelRelativeMobility.Controls.Add(Me.LabelGelRelativeMobilityRange)
        Me.PanelGelRelativeMobility.Controls.Add(Me.TextBoxGelRelativeMobilityYTracking)
        Me.PanelGelRelativeMobility.Controls.Add(Me.LabelGelRelativeMobilityYTracking)
        Me.PanelGelRelativeMobility.Controls.Add(Me.ButtonGelRelativeMobilityReset)
        Me.PanelGelRelativeMobility.Controls.Add(Me.ButtonGelRelativeMobilityOK)
        Me.PanelGelRelativeMobility.Controls.Add(Me.TextBoxGelRelativeMobilityYStart)
        Me.PanelGelRelativeMobility.Controls.Add(Me.LabelGelRelativeMobilityYStart)
        Me.PanelGelRelativeMobility.Controls.Add(Me.LabelGelRelativeMobilityTitle)
        Me.PanelGelRelativeMobility.Location = New System.Drawing.Point(427, 38)
        Me.PanelGelRelativeMobility.Name = "PanelGelRelativeMobility"
        Me.PanelGelRelativeMobility.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelRelativeMobility.TabIndex = 4
        Me.PanelGelRelativeMobility.Visible = False
        '
        'LabelGelRelativeMobilityRange
        '
        Me.LabelGelRelativeMobilityRange.AutoSize = True
        Me.LabelGelRelativeMobilityRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelRelativeMobilityRange.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelRelativeMobilityRange.Location = New System.Drawing.Point(158, 93)
        Me.LabelGelRelativeMobilityRange.Name = "LabelGelRelativeMobilityRange"
        Me.LabelGelRelativeMobilityRange.Size = New System.Drawing.Size(47, 15)
        Me.LabelGelRelativeMobilityRange.TabIndex = 7
        Me.LabelGelRelativeMobilityRange.Text = "Range:"
        '
        'TextBoxGelRelativeMobilityYTracking
        '
        Me.TextBoxGelRelativeMobilityYTracking.Location = New System.Drawing.Point(159, 65)
        Me.TextBoxGelRelativeMobilityYTracking.Name = "TextBoxGelRelativeMobilityYTracking"
        Me.TextBoxGelRelativeMobilityYTracking.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxGelRelativeMobilityYTracking.TabIndex = 3
        '
        'LabelGelRelativeMobilityYTracking
        '
        Me.LabelGelRelativeMobilityYTracking.AutoSize = True
        Me.LabelGelRelativeMobilityYTracking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelRelativeMobilityYTracking.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelRelativeMobilityYTracking.Location = New System.Drawing.Point(16, 66)
        Me.LabelGelRelativeMobilityYTracking.Name = "LabelGelRelativeMobilityYTracking"
        Me.LabelGelRelativeMobilityYTracking.Size = New System.Drawing.Size(138, 15)
        Me.LabelGelRelativeMobilityYTracking.TabIndex = 5
        Me.LabelGelRelativeMobilityYTracking.Text = "Y Position: Tracking Dye"
        '
        'ButtonGelRelativeMobilityReset
        '
        Me.ButtonGelRelativeMobilityReset.Location = New System.Drawing.Point(223, 128)
        Me.ButtonGelRelativeMobilityReset.Name = "ButtonGelRelativeMobilityReset"
        Me.ButtonGelRelativeMobilityReset.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelRelativeMobilityReset.TabIndex = 1
        Me.ButtonGelRelativeMobilityReset.Text = "Reset"
        Me.ButtonGelRelativeMobilityReset.UseVisualStyleBackColor = True
        '
        'ButtonGelRelativeMobilityOK
        '
        Me.ButtonGelRelativeMobilityOK.Location = New System.Drawing.Point(139, 128)
        Me.ButtonGelRelativeMobilityOK.Name = "ButtonGelRelativeMobilityOK"
        Me.ButtonGelRelativeMobilityOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelRelativeMobilityOK.TabIndex = 0
        Me.ButtonGelRelativeMobilityOK.Text = "OK"
        Me.ButtonGelRelativeMobilityOK.UseVisualStyleBackColor = True
        '
        'TextBoxGelRelativeMobilityYStart
        '
        Me.TextBoxGelRelativeMobilityYStart.Location = New System.Drawing.Point(159, 35)
        Me.TextBoxGelRelativeMobilityYStart.Name = "TextBoxGelRelativeMobilityYStart"
        Me.TextBoxGelRelativeMobilityYStart.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxGelRelativeMobilityYStart.TabIndex = 2
        '
        'LabelGelRelativeMobilityYStart
        '
        Me.LabelGelRelativeMobilityYStart.AutoSize = True
        Me.LabelGelRelativeMobilityYStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelRelativeMobilityYStart.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelRelativeMobilityYStart.Location = New System.Drawing.Point(62, 36)
        Me.LabelGelRelativeMobilityYStart.Name = "LabelGelRelativeMobilityYStart"
        Me.LabelGelRelativeMobilityYStart.Size = New System.Drawing.Size(92, 15)
        Me.LabelGelRelativeMobilityYStart.TabIndex = 4
        Me.LabelGelRelativeMobilityYStart.Text = "Y Position: Start"
        '
        'LabelGelRelativeMobilityTitle
        '
        Me.LabelGelRelativeMobilityTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelRelativeMobilityTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelRelativeMobilityTitle.Location = New System.Drawing.Point(35, 4)
        Me.LabelGelRelativeMobilityTitle.Name = "LabelGelRelativeMobilityTitle"
        Me.LabelGelRelativeMobilityTitle.Size = New System.Drawing.Size(251, 20)
        Me.LabelGelRelativeMobilityTitle.TabIndex = 6
        Me.LabelGelRelativeMobilityTitle.Text = "Relative Mobility Calibration"
        Me.LabelGelRelativeMobilityTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelGelRelativeMobility
        '
        Me.LabelGelRelativeMobility.AutoSize = True
        Me.LabelGelRelativeMobility.ForeColor = System.Drawing.Color.Gray
        Me.LabelGelRelativeMobility.Location = New System.Drawing.Point(424, 9)
        Me.LabelGelRelativeMobility.Name = "LabelGelRelativeMobility"
        Me.LabelGelRelativeMobility.Size = New System.Drawing.Size(97, 26)
        Me.LabelGelRelativeMobility.TabIndex = 4
        Me.LabelGelRelativeMobility.Text = "GelRelativeMobility" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "323,160"
        Me.LabelGelRelativeMobility.Visible = False
        '
        'LabelGelDensityAutoFind0
        '
        Me.LabelGelDensityAutoFind0.AutoSize = True
        Me.LabelGelDensityAutoFind0.ForeColor = System.Drawing.Color.Gray
        Me.LabelGelDensityAutoFind0.Location = New System.Drawing.Point(12, 140)
        Me.LabelGelDensityAutoFind0.Name = "LabelGelDensityAutoFind0"
        Me.LabelGelDensityAutoFind0.Size = New System.Drawing.Size(100, 26)
        Me.LabelGelDensityAutoFind0.TabIndex = 7
        Me.LabelGelDensityAutoFind0.Text = "GelDensityAutoFind" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "470,262"
        Me.LabelGelDensityAutoFind0.Visible = False
        '
        'PanelGelDensityAutoFind
        '
        Me.PanelGelDensityAutoFind.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGelDensityAutoFind.Controls.Add(Me.ButtonGelDensityAutoFindDefault)
        Me.PanelGelDensityAutoFind.Controls.Add(Me.GroupBoxGelDensityPeakWidth)
        Me.PanelGelDensityAutoFind.Controls.Add(Me.GroupBoxGelDensityThreshold)
        Me.PanelGelDensityAutoFind.Controls.Add(Me.ButtonGelDensityAutoFindCancel)
        Me.PanelGelDensityAutoFind.Controls.Add(Me.ButtonGelDensityAutoFindOK)
        Me.PanelGelDensityAutoFind.Controls.Add(Me.LabelGelDensityAutoFindTitle)
        Me.PanelGelDensityAutoFind.Location = New System.Drawing.Point(12, 169)
        Me.PanelGelDensityAutoFind.Name = "PanelGelDensityAutoFind"
        Me.PanelGelDensityAutoFind.Size = New System.Drawing.Size(80, 80)
        Me.PanelGelDensityAutoFind.TabIndex = 5
        Me.PanelGelDensityAutoFind.Visible = False
        '
        'ButtonGelDensityAutoFindDefault
        '
        Me.ButtonGelDensityAutoFindDefault.Location = New System.Drawing.Point(384, 232)
        Me.ButtonGelDensityAutoFindDefault.Name = "ButtonGelDensityAutoFindDefault"
        Me.ButtonGelDensityAutoFindDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelDensityAutoFindDefault.TabIndex = 2
        Me.ButtonGelDensityAutoFindDefault.Text = "Default"
        Me.ButtonGelDensityAutoFindDefault.UseVisualStyleBackColor = True
        '
        'GroupBoxGelDensityPeakWidth
        '
        Me.GroupBoxGelDensityPeakWidth.Controls.Add(Me.TextBoxGelDensityAutoFind)
        Me.GroupBoxGelDensityPeakWidth.Controls.Add(Me.LabelGelDensityAutoFind3)
        Me.GroupBoxGelDensityPeakWidth.Controls.Add(Me.ButtonGelDensityAutoFindHelp2)
        Me.GroupBoxGelDensityPeakWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxGelDensityPeakWidth.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelDensityPeakWidth.Location = New System.Drawing.Point(247, 35)
        Me.GroupBoxGelDensityPeakWidth.Name = "GroupBoxGelDensityPeakWidth"
        Me.GroupBoxGelDensityPeakWidth.Size = New System.Drawing.Size(210, 75)
        Me.GroupBoxGelDensityPeakWidth.TabIndex = 4
        Me.GroupBoxGelDensityPeakWidth.TabStop = False
        Me.GroupBoxGelDensityPeakWidth.Text = "Peak Width Threshold"
        '
        'TextBoxGelDensityAutoFind
        '
        Me.TextBoxGelDensityAutoFind.Location = New System.Drawing.Point(163, 43)
        Me.TextBoxGelDensityAutoFind.Name = "TextBoxGelDensityAutoFind"
        Me.TextBoxGelDensityAutoFind.Size = New System.Drawing.Size(42, 21)
        Me.TextBoxGelDensityAutoFind.TabIndex = 0
        '
        'LabelGelDensityAutoFind3
        '
        Me.LabelGelDensityAutoFind3.AutoSize = True
        Me.LabelGelDensityAutoFind3.Location = New System.Drawing.Point(0, 45)
        Me.LabelGelDensityAutoFind3.Name = "LabelGelDensityAutoFind3"
        Me.LabelGelDensityAutoFind3.Size = New System.Drawing.Size(160, 15)
        Me.LabelGelDensityAutoFind3.TabIndex = 22
        Me.LabelGelDensityAutoFind3.Text = "Enter Minimum Peak Width:"
        '
        'ButtonGelDensityAutoFindHelp2
        '
        Me.ButtonGelDensityAutoFindHelp2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDensityAutoFindHelp2.FlatAppearance.BorderSize = 0
        Me.ButtonGelDensityAutoFindHelp2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDensityAutoFindHelp2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDensityAutoFindHelp2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDensityAutoFindHelp2.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonGelDensityAutoFindHelp2.Location = New System.Drawing.Point(181, 0)
        Me.ButtonGelDensityAutoFindHelp2.Name = "ButtonGelDensityAutoFindHelp2"
        Me.ButtonGelDensityAutoFindHelp2.Size = New System.Drawing.Size(17, 17)
        Me.ButtonGelDensityAutoFindHelp2.TabIndex = 2
        Me.ButtonGelDensityAutoFindHelp2.TabStop = False
        Me.ButtonGelDensityAutoFindHelp2.UseVisualStyleBackColor = False
        '
        'GroupBoxGelDensityThreshold
        '
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.LabelGelDensityAutoFind2)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.LabelGelDensityAutoFind1)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity20)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity19)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity18)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity17)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity16)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity15)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity14)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity13)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity12)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity11)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity10)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity9)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity8)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity7)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity6)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity5)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity4)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity3)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.ButtonGelDensityAutoFindHelp1)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity2)
        Me.GroupBoxGelDensityThreshold.Controls.Add(Me.RadioButtonGelDensitySensitivity1)
        Me.GroupBoxGelDensityThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxGelDensityThreshold.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxGelDensityThreshold.Location = New System.Drawing.Point(15, 35)
        Me.GroupBoxGelDensityThreshold.Name = "GroupBoxGelDensityThreshold"
        Me.GroupBoxGelDensityThreshold.Size = New System.Drawing.Size(198, 223)
        Me.GroupBoxGelDensityThreshold.TabIndex = 3
        Me.GroupBoxGelDensityThreshold.TabStop = False
        Me.GroupBoxGelDensityThreshold.Text = "Peak Sensitivity Threshold"
        '
        'LabelGelDensityAutoFind2
        '
        Me.LabelGelDensityAutoFind2.AutoSize = True
        Me.LabelGelDensityAutoFind2.Location = New System.Drawing.Point(132, 22)
        Me.LabelGelDensityAutoFind2.Name = "LabelGelDensityAutoFind2"
        Me.LabelGelDensityAutoFind2.Size = New System.Drawing.Size(60, 15)
        Me.LabelGelDensityAutoFind2.TabIndex = 22
        Me.LabelGelDensityAutoFind2.Text = "Method B"
        '
        'LabelGelDensityAutoFind1
        '
        Me.LabelGelDensityAutoFind1.AutoSize = True
        Me.LabelGelDensityAutoFind1.Location = New System.Drawing.Point(0, 22)
        Me.LabelGelDensityAutoFind1.Name = "LabelGelDensityAutoFind1"
        Me.LabelGelDensityAutoFind1.Size = New System.Drawing.Size(59, 15)
        Me.LabelGelDensityAutoFind1.TabIndex = 21
        Me.LabelGelDensityAutoFind1.Text = "Method A"
        '
        'RadioButtonGelDensitySensitivity20
        '
        Me.RadioButtonGelDensitySensitivity20.AutoSize = True
        Me.RadioButtonGelDensitySensitivity20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity20.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity20.Location = New System.Drawing.Point(135, 196)
        Me.RadioButtonGelDensitySensitivity20.Name = "RadioButtonGelDensitySensitivity20"
        Me.RadioButtonGelDensitySensitivity20.Size = New System.Drawing.Size(37, 17)
        Me.RadioButtonGelDensitySensitivity20.TabIndex = 20
        Me.RadioButtonGelDensitySensitivity20.TabStop = True
        Me.RadioButtonGelDensitySensitivity20.Text = "10"
        Me.RadioButtonGelDensitySensitivity20.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity19
        '
        Me.RadioButtonGelDensitySensitivity19.AutoSize = True
        Me.RadioButtonGelDensitySensitivity19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity19.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity19.Location = New System.Drawing.Point(135, 179)
        Me.RadioButtonGelDensitySensitivity19.Name = "RadioButtonGelDensitySensitivity19"
        Me.RadioButtonGelDensitySensitivity19.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity19.TabIndex = 19
        Me.RadioButtonGelDensitySensitivity19.TabStop = True
        Me.RadioButtonGelDensitySensitivity19.Text = "9"
        Me.RadioButtonGelDensitySensitivity19.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity18
        '
        Me.RadioButtonGelDensitySensitivity18.AutoSize = True
        Me.RadioButtonGelDensitySensitivity18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity18.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity18.Location = New System.Drawing.Point(135, 162)
        Me.RadioButtonGelDensitySensitivity18.Name = "RadioButtonGelDensitySensitivity18"
        Me.RadioButtonGelDensitySensitivity18.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity18.TabIndex = 18
        Me.RadioButtonGelDensitySensitivity18.TabStop = True
        Me.RadioButtonGelDensitySensitivity18.Text = "8"
        Me.RadioButtonGelDensitySensitivity18.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity17
        '
        Me.RadioButtonGelDensitySensitivity17.AutoSize = True
        Me.RadioButtonGelDensitySensitivity17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity17.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity17.Location = New System.Drawing.Point(135, 145)
        Me.RadioButtonGelDensitySensitivity17.Name = "RadioButtonGelDensitySensitivity17"
        Me.RadioButtonGelDensitySensitivity17.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity17.TabIndex = 17
        Me.RadioButtonGelDensitySensitivity17.TabStop = True
        Me.RadioButtonGelDensitySensitivity17.Text = "7"
        Me.RadioButtonGelDensitySensitivity17.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity16
        '
        Me.RadioButtonGelDensitySensitivity16.AutoSize = True
        Me.RadioButtonGelDensitySensitivity16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity16.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity16.Location = New System.Drawing.Point(135, 128)
        Me.RadioButtonGelDensitySensitivity16.Name = "RadioButtonGelDensitySensitivity16"
        Me.RadioButtonGelDensitySensitivity16.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity16.TabIndex = 16
        Me.RadioButtonGelDensitySensitivity16.TabStop = True
        Me.RadioButtonGelDensitySensitivity16.Text = "6"
        Me.RadioButtonGelDensitySensitivity16.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity15
        '
        Me.RadioButtonGelDensitySensitivity15.AutoSize = True
        Me.RadioButtonGelDensitySensitivity15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity15.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity15.Location = New System.Drawing.Point(135, 111)
        Me.RadioButtonGelDensitySensitivity15.Name = "RadioButtonGelDensitySensitivity15"
        Me.RadioButtonGelDensitySensitivity15.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity15.TabIndex = 15
        Me.RadioButtonGelDensitySensitivity15.TabStop = True
        Me.RadioButtonGelDensitySensitivity15.Text = "5"
        Me.RadioButtonGelDensitySensitivity15.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity14
        '
        Me.RadioButtonGelDensitySensitivity14.AutoSize = True
        Me.RadioButtonGelDensitySensitivity14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity14.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity14.Location = New System.Drawing.Point(135, 94)
        Me.RadioButtonGelDensitySensitivity14.Name = "RadioButtonGelDensitySensitivity14"
        Me.RadioButtonGelDensitySensitivity14.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity14.TabIndex = 14
        Me.RadioButtonGelDensitySensitivity14.TabStop = True
        Me.RadioButtonGelDensitySensitivity14.Text = "4"
        Me.RadioButtonGelDensitySensitivity14.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity13
        '
        Me.RadioButtonGelDensitySensitivity13.AutoSize = True
        Me.RadioButtonGelDensitySensitivity13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity13.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity13.Location = New System.Drawing.Point(135, 77)
        Me.RadioButtonGelDensitySensitivity13.Name = "RadioButtonGelDensitySensitivity13"
        Me.RadioButtonGelDensitySensitivity13.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity13.TabIndex = 13
        Me.RadioButtonGelDensitySensitivity13.TabStop = True
        Me.RadioButtonGelDensitySensitivity13.Text = "3"
        Me.RadioButtonGelDensitySensitivity13.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity12
        '
        Me.RadioButtonGelDensitySensitivity12.AutoSize = True
        Me.RadioButtonGelDensitySensitivity12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity12.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity12.Location = New System.Drawing.Point(135, 60)
        Me.RadioButtonGelDensitySensitivity12.Name = "RadioButtonGelDensitySensitivity12"
        Me.RadioButtonGelDensitySensitivity12.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity12.TabIndex = 12
        Me.RadioButtonGelDensitySensitivity12.TabStop = True
        Me.RadioButtonGelDensitySensitivity12.Text = "2"
        Me.RadioButtonGelDensitySensitivity12.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity11
        '
        Me.RadioButtonGelDensitySensitivity11.AutoSize = True
        Me.RadioButtonGelDensitySensitivity11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity11.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity11.Location = New System.Drawing.Point(135, 43)
        Me.RadioButtonGelDensitySensitivity11.Name = "RadioButtonGelDensitySensitivity11"
        Me.RadioButtonGelDensitySensitivity11.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity11.TabIndex = 11
        Me.RadioButtonGelDensitySensitivity11.TabStop = True
        Me.RadioButtonGelDensitySensitivity11.Text = "1"
        Me.RadioButtonGelDensitySensitivity11.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity10
        '
        Me.RadioButtonGelDensitySensitivity10.AutoSize = True
        Me.RadioButtonGelDensitySensitivity10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity10.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity10.Location = New System.Drawing.Point(3, 196)
        Me.RadioButtonGelDensitySensitivity10.Name = "RadioButtonGelDensitySensitivity10"
        Me.RadioButtonGelDensitySensitivity10.Size = New System.Drawing.Size(118, 17)
        Me.RadioButtonGelDensitySensitivity10.TabIndex = 10
        Me.RadioButtonGelDensitySensitivity10.TabStop = True
        Me.RadioButtonGelDensitySensitivity10.Text = "10     most sensitive"
        Me.RadioButtonGelDensitySensitivity10.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity9
        '
        Me.RadioButtonGelDensitySensitivity9.AutoSize = True
        Me.RadioButtonGelDensitySensitivity9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity9.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity9.Location = New System.Drawing.Point(3, 179)
        Me.RadioButtonGelDensitySensitivity9.Name = "RadioButtonGelDensitySensitivity9"
        Me.RadioButtonGelDensitySensitivity9.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity9.TabIndex = 9
        Me.RadioButtonGelDensitySensitivity9.TabStop = True
        Me.RadioButtonGelDensitySensitivity9.Text = "9"
        Me.RadioButtonGelDensitySensitivity9.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity8
        '
        Me.RadioButtonGelDensitySensitivity8.AutoSize = True
        Me.RadioButtonGelDensitySensitivity8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity8.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity8.Location = New System.Drawing.Point(3, 162)
        Me.RadioButtonGelDensitySensitivity8.Name = "RadioButtonGelDensitySensitivity8"
        Me.RadioButtonGelDensitySensitivity8.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity8.TabIndex = 8
        Me.RadioButtonGelDensitySensitivity8.TabStop = True
        Me.RadioButtonGelDensitySensitivity8.Text = "8"
        Me.RadioButtonGelDensitySensitivity8.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity7
        '
        Me.RadioButtonGelDensitySensitivity7.AutoSize = True
        Me.RadioButtonGelDensitySensitivity7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity7.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity7.Location = New System.Drawing.Point(3, 145)
        Me.RadioButtonGelDensitySensitivity7.Name = "RadioButtonGelDensitySensitivity7"
        Me.RadioButtonGelDensitySensitivity7.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity7.TabIndex = 7
        Me.RadioButtonGelDensitySensitivity7.TabStop = True
        Me.RadioButtonGelDensitySensitivity7.Text = "7"
        Me.RadioButtonGelDensitySensitivity7.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity6
        '
        Me.RadioButtonGelDensitySensitivity6.AutoSize = True
        Me.RadioButtonGelDensitySensitivity6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity6.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity6.Location = New System.Drawing.Point(3, 128)
        Me.RadioButtonGelDensitySensitivity6.Name = "RadioButtonGelDensitySensitivity6"
        Me.RadioButtonGelDensitySensitivity6.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity6.TabIndex = 6
        Me.RadioButtonGelDensitySensitivity6.TabStop = True
        Me.RadioButtonGelDensitySensitivity6.Text = "6"
        Me.RadioButtonGelDensitySensitivity6.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity5
        '
        Me.RadioButtonGelDensitySensitivity5.AutoSize = True
        Me.RadioButtonGelDensitySensitivity5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity5.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity5.Location = New System.Drawing.Point(3, 111)
        Me.RadioButtonGelDensitySensitivity5.Name = "RadioButtonGelDensitySensitivity5"
        Me.RadioButtonGelDensitySensitivity5.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity5.TabIndex = 5
        Me.RadioButtonGelDensitySensitivity5.TabStop = True
        Me.RadioButtonGelDensitySensitivity5.Text = "5"
        Me.RadioButtonGelDensitySensitivity5.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity4
        '
        Me.RadioButtonGelDensitySensitivity4.AutoSize = True
        Me.RadioButtonGelDensitySensitivity4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity4.Location = New System.Drawing.Point(3, 94)
        Me.RadioButtonGelDensitySensitivity4.Name = "RadioButtonGelDensitySensitivity4"
        Me.RadioButtonGelDensitySensitivity4.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity4.TabIndex = 4
        Me.RadioButtonGelDensitySensitivity4.TabStop = True
        Me.RadioButtonGelDensitySensitivity4.Text = "4"
        Me.RadioButtonGelDensitySensitivity4.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity3
        '
        Me.RadioButtonGelDensitySensitivity3.AutoSize = True
        Me.RadioButtonGelDensitySensitivity3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity3.Location = New System.Drawing.Point(3, 77)
        Me.RadioButtonGelDensitySensitivity3.Name = "RadioButtonGelDensitySensitivity3"
        Me.RadioButtonGelDensitySensitivity3.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity3.TabIndex = 3
        Me.RadioButtonGelDensitySensitivity3.TabStop = True
        Me.RadioButtonGelDensitySensitivity3.Text = "3"
        Me.RadioButtonGelDensitySensitivity3.UseVisualStyleBackColor = True
        '
        'ButtonGelDensityAutoFindHelp1
        '
        Me.ButtonGelDensityAutoFindHelp1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDensityAutoFindHelp1.FlatAppearance.BorderSize = 0
        Me.ButtonGelDensityAutoFindHelp1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDensityAutoFindHelp1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGelDensityAutoFindHelp1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGelDensityAutoFindHelp1.Image = My.Resources.Resources.mnuIconHelp
        Me.ButtonGelDensityAutoFindHelp1.Location = New System.Drawing.Point(181, 0)
        Me.ButtonGelDensityAutoFindHelp1.Name = "ButtonGelDensityAutoFindHelp1"
        Me.ButtonGelDensityAutoFindHelp1.Size = New System.Drawing.Size(17, 17)
        Me.ButtonGelDensityAutoFindHelp1.TabIndex = 2
        Me.ButtonGelDensityAutoFindHelp1.TabStop = False
        Me.ButtonGelDensityAutoFindHelp1.UseVisualStyleBackColor = False
        '
        'RadioButtonGelDensitySensitivity2
        '
        Me.RadioButtonGelDensitySensitivity2.AutoSize = True
        Me.RadioButtonGelDensitySensitivity2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity2.Location = New System.Drawing.Point(3, 60)
        Me.RadioButtonGelDensitySensitivity2.Name = "RadioButtonGelDensitySensitivity2"
        Me.RadioButtonGelDensitySensitivity2.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonGelDensitySensitivity2.TabIndex = 1
        Me.RadioButtonGelDensitySensitivity2.TabStop = True
        Me.RadioButtonGelDensitySensitivity2.Text = "2"
        Me.RadioButtonGelDensitySensitivity2.UseVisualStyleBackColor = True
        '
        'RadioButtonGelDensitySensitivity1
        '
        Me.RadioButtonGelDensitySensitivity1.AutoSize = True
        Me.RadioButtonGelDensitySensitivity1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonGelDensitySensitivity1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonGelDensitySensitivity1.Location = New System.Drawing.Point(3, 43)
        Me.RadioButtonGelDensitySensitivity1.Name = "RadioButtonGelDensitySensitivity1"
        Me.RadioButtonGelDensitySensitivity1.Size = New System.Drawing.Size(118, 17)
        Me.RadioButtonGelDensitySensitivity1.TabIndex = 0
        Me.RadioButtonGelDensitySensitivity1.TabStop = True
        Me.RadioButtonGelDensitySensitivity1.Text = "1       least sensitive"
        Me.RadioButtonGelDensitySensitivity1.UseVisualStyleBackColor = True
        '
        'ButtonGelDensityAutoFindCancel
        '
        Me.ButtonGelDensityAutoFindCancel.Location = New System.Drawing.Point(301, 232)
        Me.ButtonGelDensityAutoFindCancel.Name = "ButtonGelDensityAutoFindCancel"
        Me.ButtonGelDensityAutoFindCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelDensityAutoFindCancel.TabIndex = 1
        Me.ButtonGelDensityAutoFindCancel.Text = "Cancel"
        Me.ButtonGelDensityAutoFindCancel.UseVisualStyleBackColor = True
        '
        'ButtonGelDensityAutoFindOK
        '
        Me.ButtonGelDensityAutoFindOK.Location = New System.Drawing.Point(218, 232)
        Me.ButtonGelDensityAutoFindOK.Name = "ButtonGelDensityAutoFindOK"
        Me.ButtonGelDensityAutoFindOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonGelDensityAutoFindOK.TabIndex = 0
        Me.ButtonGelDensityAutoFindOK.Text = "OK"
        Me.ButtonGelDensityAutoFindOK.UseVisualStyleBackColor = True
        '
        'LabelGelDensityAutoFindTitle
        '
        Me.LabelGelDensityAutoFindTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGelDensityAutoFindTitle.ForeColor = System.Drawing.Color.Navy
        Me.LabelGelDensityAutoFindTitle.Location = New System.Drawing.Point(111, 2)
        Me.LabelGelDensityAutoFindTitle.Name = "LabelGelDensityAutoFindTitle"
        Me.LabelGelDensityAutoFindTitle.Size = New System.Drawing.Size(278, 20)
        Me.LabelGelDensityAutoFindTitle.TabIndex = 5
        Me.LabelGelDensityAutoFindTitle.Text = "Automatic Peak Find Settings"
        Me.LabelGelDensityAutoFindTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'formGelMessages
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.PanelGelDensityAutoFind)
        Me.Controls.Add(Me.LabelGelDensityAutoFind0)
        Me.Controls.Add(Me.LabelGelRelativeMobility)
        Me.Controls.Add(Me.PanelGelRelativeMobility)
        Me.Controls.Add(Me.PanelGelSequenceName)
        Me.Controls.Add(Me.LabelGelSequenceName0)
        Me.Controls.Add(Me.LabelGelSetColors0)
        Me.Controls.Add(Me.PanelGelSetColors)
        Me.Controls.Add(Me.PanelGelSlideSegBoxes)
        Me.Controls.Add(Me.LabelGelSlideSegBoxes0)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.LabelGelEditSegValues0)
        Me.Controls.Add(Me.PanelGelEditSegValues)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formGelMessages"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelGelEditSegValues.ResumeLayout(False)
        Me.PanelGelEditSegValues.PerformLayout()
        Me.PanelGelSlideSegBoxes.ResumeLayout(False)
        Me.PanelGelSetColors.ResumeLayout(False)
        Me.PanelGelSetColors.PerformLayout()
        Me.GroupBoxGelSetColors6.ResumeLayout(False)
        CType(Me.PictureBoxGelSetColors6a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetColors6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGelSetColorSample.ResumeLayout(False)
        CType(Me.LinepbGelSetColorPeak4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorPeak3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorPeak2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorPeak1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorCrosshair2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinepbGelSetColorCrosshair1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGelSetColors5.ResumeLayout(False)
        CType(Me.PictureBoxGelSetColors5a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetColors5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGelSetColors4.ResumeLayout(False)
        CType(Me.PictureBoxGelSetColors4a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetColors4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGelSetColors3.ResumeLayout(False)
        CType(Me.PictureBoxGelSetColors3a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetColors3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGelSetColors2.ResumeLayout(False)
        CType(Me.PictureBoxGelSetColors2a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetColors2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGelSetColors1.ResumeLayout(False)
        CType(Me.PictureBoxGelSetColors1a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGelSetColors1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGelSequenceName.ResumeLayout(False)
        Me.PanelGelRelativeMobility.ResumeLayout(False)
        Me.PanelGelRelativeMobility.PerformLayout()
        Me.PanelGelDensityAutoFind.ResumeLayout(False)
        Me.GroupBoxGelDensityPeakWidth.ResumeLayout(False)
        Me.GroupBoxGelDensityPeakWidth.PerformLayout()
        Me.GroupBoxGelDensityThreshold.ResumeLayout(False)
        Me.GroupBoxGelDensityThreshold.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
