Partial Class formXYHelp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formXYHelp))
        Me.PanelHelpMode = New System.Windows.Forms.Panel()
        Me.LabelHelpModeSize = New System.Windows.Forms.Label()
        Me.ButtonHelpMode = New System.Windows.Forms.Button()
        Me.LabelHelpMode3 = New System.Windows.Forms.Label()
        Me.LabelHelpMode2 = New System.Windows.Forms.Label()
        Me.PictureBoxHelpMode = New System.Windows.Forms.PictureBox()
        Me.LabelHelpMode1 = New System.Windows.Forms.Label()
        Me.PanelHelpOptions = New System.Windows.Forms.Panel()
        Me.ButtonHelpOptionsTimeDate = New System.Windows.Forms.Button()
        Me.LabelHelpOptionsSize = New System.Windows.Forms.Label()
        Me.ButtonHelpOptions = New System.Windows.Forms.Button()
        Me.LabelHelpOptions2 = New System.Windows.Forms.Label()
        Me.PictureBoxHelpOptions = New System.Windows.Forms.PictureBox()
        Me.LabelHelpOptions1 = New System.Windows.Forms.Label()
        Me.mnuHelpXY = New System.Windows.Forms.MenuStrip()
        Me.mnuHelpXYSetupHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYDraggingIcons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYCrosshairMovement = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpXYDataLineColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYGridLineColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLowestXAxisTickMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYHighestXAxisTickMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLowestYAxisTickMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYHighestYAxisTickMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYPolarOriginLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYPolarrthetaLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpXYTiltedGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpXYUpperVerticalLimit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLowerVerticalLimit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYFlatSpot = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYFlatSpotGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLowerLeftCorner = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYUpperRightCorner = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYBeginTheScan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYEndTheScan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYPauseBars = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLineSideDivider = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYOptionsHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYPointAssignmentMethod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYManualPointAssignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYBarGraphType = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLineFollowSide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLineFollowDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYAutomaticXIncrements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYChangeLineSideAndDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYClearPauseBars = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpXYSetDigitizingSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSetMainImageView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSetDigitizingResolution = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSetDataEraserSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSetVerticalSearchWindowSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSetSymbolSearchWindowSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSetDataLineColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpXYSetScreenColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYRelocateSetupIcons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSlideAllAxisSetupIcons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYCurrentSettingsAndImageInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpXYCopyScreenImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSep7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpXYAdjustXDataSpacing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSaveCurrentxyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYClearCurrentxyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYSaveAxisSetupParameters = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYLoadAxisSetupParameters = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYDigitizingHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYDigitizingData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYHelpfulDigitizingHints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpXYAccuracyOfDigitizedData = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelHelpGeneral = New System.Windows.Forms.Panel()
        Me.ButtonHelpGeneralTimeDate = New System.Windows.Forms.Button()
        Me.LabelHelpGeneralSize = New System.Windows.Forms.Label()
        Me.ButtonHelpGeneral = New System.Windows.Forms.Button()
        Me.LabelHelpGeneral2 = New System.Windows.Forms.Label()
        Me.PictureBoxHelpGeneral = New System.Windows.Forms.PictureBox()
        Me.LabelHelpGeneral1 = New System.Windows.Forms.Label()
        Me.mnuHelpGraph = New System.Windows.Forms.MenuStrip()
        Me.mnuHelpGraphOptionsHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphUndoMostRecentPointDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphDrawPoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphDrawLines = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphDrawPointsAndLines = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphCursor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphXDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphYDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphScale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphAdjustXDataSpacing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphSetScreenColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSetDataEraserSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphEditInsertMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphTemporaryFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphCopyScreenImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphSavexyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphLoadxyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphButtonsHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphLeftCursorRightCursor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphCursorMovement = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSep8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpGraphEraseData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSortData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphExpand = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphAdjustXSpacing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphSmooth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphDerivative = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGraphLeastSquares = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelHelpMode.SuspendLayout()
        CType(Me.PictureBoxHelpMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHelpOptions.SuspendLayout()
        CType(Me.PictureBoxHelpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuHelpXY.SuspendLayout()
        Me.PanelHelpGeneral.SuspendLayout()
        CType(Me.PictureBoxHelpGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuHelpGraph.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHelpMode
        '
        Me.PanelHelpMode.BackColor = System.Drawing.Color.White
        Me.PanelHelpMode.Controls.Add(Me.LabelHelpModeSize)
        Me.PanelHelpMode.Controls.Add(Me.ButtonHelpMode)
        Me.PanelHelpMode.Controls.Add(Me.LabelHelpMode3)
        Me.PanelHelpMode.Controls.Add(Me.LabelHelpMode2)
        Me.PanelHelpMode.Controls.Add(Me.PictureBoxHelpMode)
        Me.PanelHelpMode.Controls.Add(Me.LabelHelpMode1)
        Me.PanelHelpMode.Location = New System.Drawing.Point(12, 60)
        Me.PanelHelpMode.Name = "PanelHelpMode"
        Me.PanelHelpMode.Size = New System.Drawing.Size(80, 80)
        Me.PanelHelpMode.TabIndex = 0
        Me.PanelHelpMode.Visible = False
        '
        'LabelHelpModeSize
        '
        Me.LabelHelpModeSize.AutoSize = True
        Me.LabelHelpModeSize.BackColor = System.Drawing.Color.White
        Me.LabelHelpModeSize.Location = New System.Drawing.Point(0, 0)
        Me.LabelHelpModeSize.Name = "LabelHelpModeSize"
        Me.LabelHelpModeSize.Size = New System.Drawing.Size(54, 13)
        Me.LabelHelpModeSize.TabIndex = 0
        Me.LabelHelpModeSize.Text = "496 x 280"
        Me.LabelHelpModeSize.Visible = False
        '
        'ButtonHelpMode
        '
        Me.ButtonHelpMode.Location = New System.Drawing.Point(412, 252)
        Me.ButtonHelpMode.Name = "ButtonHelpMode"
        Me.ButtonHelpMode.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHelpMode.TabIndex = 0
        Me.ButtonHelpMode.Text = "Close"
        Me.ButtonHelpMode.UseVisualStyleBackColor = True
        '
        'LabelHelpMode3
        '
        Me.LabelHelpMode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpMode3.ForeColor = System.Drawing.Color.Maroon
        Me.LabelHelpMode3.Location = New System.Drawing.Point(197, 20)
        Me.LabelHelpMode3.Name = "LabelHelpMode3"
        Me.LabelHelpMode3.Size = New System.Drawing.Size(296, 115)
        Me.LabelHelpMode3.TabIndex = 2
        Me.LabelHelpMode3.Text = "Sample Text"
        '
        'LabelHelpMode2
        '
        Me.LabelHelpMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpMode2.ForeColor = System.Drawing.Color.Navy
        Me.LabelHelpMode2.Location = New System.Drawing.Point(3, 141)
        Me.LabelHelpMode2.Name = "LabelHelpMode2"
        Me.LabelHelpMode2.Size = New System.Drawing.Size(490, 105)
        Me.LabelHelpMode2.TabIndex = 3
        Me.LabelHelpMode2.Text = "Sample Text"
        '
        'PictureBoxHelpMode
        '
        Me.PictureBoxHelpMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxHelpMode.Location = New System.Drawing.Point(34, 30)
        Me.PictureBoxHelpMode.Name = "PictureBoxHelpMode"
        Me.PictureBoxHelpMode.Size = New System.Drawing.Size(129, 94)
        Me.PictureBoxHelpMode.TabIndex = 1
        Me.PictureBoxHelpMode.TabStop = False
        '
        'LabelHelpMode1
        '
        Me.LabelHelpMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpMode1.ForeColor = System.Drawing.Color.Teal
        Me.LabelHelpMode1.Location = New System.Drawing.Point(9, 8)
        Me.LabelHelpMode1.Name = "LabelHelpMode1"
        Me.LabelHelpMode1.Size = New System.Drawing.Size(182, 18)
        Me.LabelHelpMode1.TabIndex = 1
        Me.LabelHelpMode1.Text = "Sample Text (Mode Help)"
        Me.LabelHelpMode1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelHelpOptions
        '
        Me.PanelHelpOptions.BackColor = System.Drawing.Color.White
        Me.PanelHelpOptions.Controls.Add(Me.ButtonHelpOptionsTimeDate)
        Me.PanelHelpOptions.Controls.Add(Me.LabelHelpOptionsSize)
        Me.PanelHelpOptions.Controls.Add(Me.ButtonHelpOptions)
        Me.PanelHelpOptions.Controls.Add(Me.LabelHelpOptions2)
        Me.PanelHelpOptions.Controls.Add(Me.PictureBoxHelpOptions)
        Me.PanelHelpOptions.Controls.Add(Me.LabelHelpOptions1)
        Me.PanelHelpOptions.Location = New System.Drawing.Point(111, 60)
        Me.PanelHelpOptions.Name = "PanelHelpOptions"
        Me.PanelHelpOptions.Size = New System.Drawing.Size(80, 80)
        Me.PanelHelpOptions.TabIndex = 1
        Me.PanelHelpOptions.Visible = False
        '
        'ButtonHelpOptionsTimeDate
        '
        Me.ButtonHelpOptionsTimeDate.Image = My.Resources.Resources.timeDate
        Me.ButtonHelpOptionsTimeDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonHelpOptionsTimeDate.Location = New System.Drawing.Point(191, 83)
        Me.ButtonHelpOptionsTimeDate.Name = "ButtonHelpOptionsTimeDate"
        Me.ButtonHelpOptionsTimeDate.Size = New System.Drawing.Size(106, 27)
        Me.ButtonHelpOptionsTimeDate.TabIndex = 3
        Me.ButtonHelpOptionsTimeDate.TabStop = False
        Me.ButtonHelpOptionsTimeDate.Text = "Scales Help"
        Me.ButtonHelpOptionsTimeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonHelpOptionsTimeDate.UseVisualStyleBackColor = True
        Me.ButtonHelpOptionsTimeDate.Visible = False
        '
        'LabelHelpOptionsSize
        '
        Me.LabelHelpOptionsSize.AutoSize = True
        Me.LabelHelpOptionsSize.BackColor = System.Drawing.Color.White
        Me.LabelHelpOptionsSize.Location = New System.Drawing.Point(0, 0)
        Me.LabelHelpOptionsSize.Name = "LabelHelpOptionsSize"
        Me.LabelHelpOptionsSize.Size = New System.Drawing.Size(54, 13)
        Me.LabelHelpOptionsSize.TabIndex = 0
        Me.LabelHelpOptionsSize.Text = "600 x 465"
        Me.LabelHelpOptionsSize.Visible = False
        '
        'ButtonHelpOptions
        '
        Me.ButtonHelpOptions.Location = New System.Drawing.Point(516, 438)
        Me.ButtonHelpOptions.Name = "ButtonHelpOptions"
        Me.ButtonHelpOptions.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHelpOptions.TabIndex = 0
        Me.ButtonHelpOptions.Text = "Close"
        Me.ButtonHelpOptions.UseVisualStyleBackColor = True
        '
        'LabelHelpOptions2
        '
        Me.LabelHelpOptions2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpOptions2.ForeColor = System.Drawing.Color.Navy
        Me.LabelHelpOptions2.Location = New System.Drawing.Point(188, 35)
        Me.LabelHelpOptions2.Name = "LabelHelpOptions2"
        Me.LabelHelpOptions2.Size = New System.Drawing.Size(403, 405)
        Me.LabelHelpOptions2.TabIndex = 2
        Me.LabelHelpOptions2.Text = "Sample Text"
        '
        'PictureBoxHelpOptions
        '
        Me.PictureBoxHelpOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxHelpOptions.Location = New System.Drawing.Point(12, 35)
        Me.PictureBoxHelpOptions.Name = "PictureBoxHelpOptions"
        Me.PictureBoxHelpOptions.Size = New System.Drawing.Size(170, 400)
        Me.PictureBoxHelpOptions.TabIndex = 1
        Me.PictureBoxHelpOptions.TabStop = False
        '
        'LabelHelpOptions1
        '
        Me.LabelHelpOptions1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpOptions1.ForeColor = System.Drawing.Color.Teal
        Me.LabelHelpOptions1.Location = New System.Drawing.Point(9, 8)
        Me.LabelHelpOptions1.Name = "LabelHelpOptions1"
        Me.LabelHelpOptions1.Size = New System.Drawing.Size(582, 18)
        Me.LabelHelpOptions1.TabIndex = 1
        Me.LabelHelpOptions1.Text = "Sample Text (Options Help)"
        Me.LabelHelpOptions1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mnuHelpXY
        '
        Me.mnuHelpXY.BackgroundImage = My.Resources.Resources.mnubkg
        Me.mnuHelpXY.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mnuHelpXY.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpXYSetupHelp, Me.mnuHelpXYOptionsHelp, Me.mnuHelpXYDigitizingHelp})
        Me.mnuHelpXY.Location = New System.Drawing.Point(0, 0)
        Me.mnuHelpXY.Name = "mnuHelpXY"
        Me.mnuHelpXY.Size = New System.Drawing.Size(794, 24)
        Me.mnuHelpXY.TabIndex = 0
        Me.mnuHelpXY.Text = "MenuStrip1"
        '
        'mnuHelpXYSetupHelp
        '
        Me.mnuHelpXYSetupHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpXYDraggingIcons, Me.mnuHelpXYCrosshairMovement, Me.mnuHelpXYSep1, Me.mnuHelpXYDataLineColor, Me.mnuHelpXYGridLineColor, Me.mnuHelpXYLowestXAxisTickMark, Me.mnuHelpXYHighestXAxisTickMark, Me.mnuHelpXYLowestYAxisTickMark, Me.mnuHelpXYHighestYAxisTickMark, Me.mnuHelpXYPolarOriginLocation, Me.mnuHelpXYPolarrthetaLocation, Me.mnuHelpXYSep2, Me.mnuHelpXYTiltedGraph, Me.mnuHelpXYSep3, Me.mnuHelpXYUpperVerticalLimit, Me.mnuHelpXYLowerVerticalLimit, Me.mnuHelpXYFlatSpot, Me.mnuHelpXYFlatSpotGrid, Me.mnuHelpXYLowerLeftCorner, Me.mnuHelpXYUpperRightCorner, Me.mnuHelpXYBeginTheScan, Me.mnuHelpXYEndTheScan, Me.mnuHelpXYPauseBars, Me.mnuHelpXYLineSideDivider})
        Me.mnuHelpXYSetupHelp.Name = "mnuHelpXYSetupHelp"
        Me.mnuHelpXYSetupHelp.Size = New System.Drawing.Size(77, 20)
        Me.mnuHelpXYSetupHelp.Text = "&Setup Help"
        '
        'mnuHelpXYDraggingIcons
        '
        Me.mnuHelpXYDraggingIcons.Image = My.Resources.Resources.xyHelpDraggingMnu
        Me.mnuHelpXYDraggingIcons.Name = "mnuHelpXYDraggingIcons"
        Me.mnuHelpXYDraggingIcons.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYDraggingIcons.Text = "&Dragging Icons"
        Me.mnuHelpXYDraggingIcons.Visible = False
        '
        'mnuHelpXYCrosshairMovement
        '
        Me.mnuHelpXYCrosshairMovement.Image = My.Resources.Resources.xyHelpCrosshairMnu
        Me.mnuHelpXYCrosshairMovement.Name = "mnuHelpXYCrosshairMovement"
        Me.mnuHelpXYCrosshairMovement.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYCrosshairMovement.Text = "&Crosshair Movement"
        Me.mnuHelpXYCrosshairMovement.Visible = False
        '
        'mnuHelpXYSep1
        '
        Me.mnuHelpXYSep1.Name = "mnuHelpXYSep1"
        Me.mnuHelpXYSep1.Size = New System.Drawing.Size(201, 6)
        '
        'mnuHelpXYDataLineColor
        '
        Me.mnuHelpXYDataLineColor.Image = My.Resources.Resources.xySetupIconColor
        Me.mnuHelpXYDataLineColor.Name = "mnuHelpXYDataLineColor"
        Me.mnuHelpXYDataLineColor.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYDataLineColor.Text = "D&ata Line Color"
        Me.mnuHelpXYDataLineColor.Visible = False
        '
        'mnuHelpXYGridLineColor
        '
        Me.mnuHelpXYGridLineColor.Image = My.Resources.Resources.xySetupIconGrid
        Me.mnuHelpXYGridLineColor.Name = "mnuHelpXYGridLineColor"
        Me.mnuHelpXYGridLineColor.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYGridLineColor.Text = "&Grid Line Color"
        Me.mnuHelpXYGridLineColor.Visible = False
        '
        'mnuHelpXYLowestXAxisTickMark
        '
        Me.mnuHelpXYLowestXAxisTickMark.Image = My.Resources.Resources.xySetupIconXmin
        Me.mnuHelpXYLowestXAxisTickMark.Name = "mnuHelpXYLowestXAxisTickMark"
        Me.mnuHelpXYLowestXAxisTickMark.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYLowestXAxisTickMark.Text = "Lo&west X Axis Tick Mark"
        Me.mnuHelpXYLowestXAxisTickMark.Visible = False
        '
        'mnuHelpXYHighestXAxisTickMark
        '
        Me.mnuHelpXYHighestXAxisTickMark.Image = My.Resources.Resources.xySetupIconXmax
        Me.mnuHelpXYHighestXAxisTickMark.Name = "mnuHelpXYHighestXAxisTickMark"
        Me.mnuHelpXYHighestXAxisTickMark.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYHighestXAxisTickMark.Text = "&Highest X Axis Tick Mark"
        Me.mnuHelpXYHighestXAxisTickMark.Visible = False
        '
        'mnuHelpXYLowestYAxisTickMark
        '
        Me.mnuHelpXYLowestYAxisTickMark.Image = My.Resources.Resources.xySetupIconYmin
        Me.mnuHelpXYLowestYAxisTickMark.Name = "mnuHelpXYLowestYAxisTickMark"
        Me.mnuHelpXYLowestYAxisTickMark.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYLowestYAxisTickMark.Text = "L&owest Y Axis Tick Mark"
        Me.mnuHelpXYLowestYAxisTickMark.Visible = False
        '
        'mnuHelpXYHighestYAxisTickMark
        '
        Me.mnuHelpXYHighestYAxisTickMark.Image = My.Resources.Resources.xySetupIconYmax
        Me.mnuHelpXYHighestYAxisTickMark.Name = "mnuHelpXYHighestYAxisTickMark"
        Me.mnuHelpXYHighestYAxisTickMark.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYHighestYAxisTickMark.Text = "Highest &Y Axis Tick Mark"
        Me.mnuHelpXYHighestYAxisTickMark.Visible = False
        '
        'mnuHelpXYPolarOriginLocation
        '
        Me.mnuHelpXYPolarOriginLocation.Image = My.Resources.Resources.xySetupIconOrigin
        Me.mnuHelpXYPolarOriginLocation.Name = "mnuHelpXYPolarOriginLocation"
        Me.mnuHelpXYPolarOriginLocation.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYPolarOriginLocation.Text = "&Polar Origin Location"
        Me.mnuHelpXYPolarOriginLocation.Visible = False
        '
        'mnuHelpXYPolarrthetaLocation
        '
        Me.mnuHelpXYPolarrthetaLocation.Image = My.Resources.Resources.xySetupIconRTheta
        Me.mnuHelpXYPolarrthetaLocation.Name = "mnuHelpXYPolarrthetaLocation"
        Me.mnuHelpXYPolarrthetaLocation.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYPolarrthetaLocation.Text = "Polar (&r, Ø) Location"
        Me.mnuHelpXYPolarrthetaLocation.Visible = False
        '
        'mnuHelpXYSep2
        '
        Me.mnuHelpXYSep2.Name = "mnuHelpXYSep2"
        Me.mnuHelpXYSep2.Size = New System.Drawing.Size(201, 6)
        '
        'mnuHelpXYTiltedGraph
        '
        Me.mnuHelpXYTiltedGraph.Image = My.Resources.Resources.xyHelpTiltMnu
        Me.mnuHelpXYTiltedGraph.Name = "mnuHelpXYTiltedGraph"
        Me.mnuHelpXYTiltedGraph.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYTiltedGraph.Text = "&Tilted Graph"
        Me.mnuHelpXYTiltedGraph.Visible = False
        '
        'mnuHelpXYSep3
        '
        Me.mnuHelpXYSep3.Name = "mnuHelpXYSep3"
        Me.mnuHelpXYSep3.Size = New System.Drawing.Size(201, 6)
        '
        'mnuHelpXYUpperVerticalLimit
        '
        Me.mnuHelpXYUpperVerticalLimit.Image = My.Resources.Resources.xySetupIconULim
        Me.mnuHelpXYUpperVerticalLimit.Name = "mnuHelpXYUpperVerticalLimit"
        Me.mnuHelpXYUpperVerticalLimit.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYUpperVerticalLimit.Text = "Upper Vertical Li&mit"
        Me.mnuHelpXYUpperVerticalLimit.Visible = False
        '
        'mnuHelpXYLowerVerticalLimit
        '
        Me.mnuHelpXYLowerVerticalLimit.Image = My.Resources.Resources.xySetupIconLLim
        Me.mnuHelpXYLowerVerticalLimit.Name = "mnuHelpXYLowerVerticalLimit"
        Me.mnuHelpXYLowerVerticalLimit.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYLowerVerticalLimit.Text = "Lower Vertical L&imit"
        Me.mnuHelpXYLowerVerticalLimit.Visible = False
        '
        'mnuHelpXYFlatSpot
        '
        Me.mnuHelpXYFlatSpot.Image = My.Resources.Resources.xySetupIconFlat
        Me.mnuHelpXYFlatSpot.Name = "mnuHelpXYFlatSpot"
        Me.mnuHelpXYFlatSpot.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYFlatSpot.Text = "&Flat Spot"
        Me.mnuHelpXYFlatSpot.Visible = False
        '
        'mnuHelpXYFlatSpotGrid
        '
        Me.mnuHelpXYFlatSpotGrid.Image = My.Resources.Resources.xySetupIconFlatGrid
        Me.mnuHelpXYFlatSpotGrid.Name = "mnuHelpXYFlatSpotGrid"
        Me.mnuHelpXYFlatSpotGrid.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYFlatSpotGrid.Text = "Flat Sp&ot Grid"
        Me.mnuHelpXYFlatSpotGrid.Visible = False
        '
        'mnuHelpXYLowerLeftCorner
        '
        Me.mnuHelpXYLowerLeftCorner.Image = My.Resources.Resources.xySetupIconLLeft
        Me.mnuHelpXYLowerLeftCorner.Name = "mnuHelpXYLowerLeftCorner"
        Me.mnuHelpXYLowerLeftCorner.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYLowerLeftCorner.Text = "&Lower Left Corner"
        Me.mnuHelpXYLowerLeftCorner.Visible = False
        '
        'mnuHelpXYUpperRightCorner
        '
        Me.mnuHelpXYUpperRightCorner.Image = My.Resources.Resources.xySetupIconURight
        Me.mnuHelpXYUpperRightCorner.Name = "mnuHelpXYUpperRightCorner"
        Me.mnuHelpXYUpperRightCorner.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYUpperRightCorner.Text = "&Upper Right Corner"
        Me.mnuHelpXYUpperRightCorner.Visible = False
        '
        'mnuHelpXYBeginTheScan
        '
        Me.mnuHelpXYBeginTheScan.Image = My.Resources.Resources.xySetupIconBegin
        Me.mnuHelpXYBeginTheScan.Name = "mnuHelpXYBeginTheScan"
        Me.mnuHelpXYBeginTheScan.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYBeginTheScan.Text = "Begi&n Digitizing"
        Me.mnuHelpXYBeginTheScan.Visible = False
        '
        'mnuHelpXYEndTheScan
        '
        Me.mnuHelpXYEndTheScan.Image = My.Resources.Resources.xySetupIconEnd
        Me.mnuHelpXYEndTheScan.Name = "mnuHelpXYEndTheScan"
        Me.mnuHelpXYEndTheScan.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYEndTheScan.Text = "&End Digitizing"
        Me.mnuHelpXYEndTheScan.Visible = False
        '
        'mnuHelpXYPauseBars
        '
        Me.mnuHelpXYPauseBars.Image = My.Resources.Resources.xySetupIconPause
        Me.mnuHelpXYPauseBars.Name = "mnuHelpXYPauseBars"
        Me.mnuHelpXYPauseBars.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYPauseBars.Text = "Pause &Bars"
        Me.mnuHelpXYPauseBars.Visible = False
        '
        'mnuHelpXYLineSideDivider
        '
        Me.mnuHelpXYLineSideDivider.Image = My.Resources.Resources.xySetupIconDivider
        Me.mnuHelpXYLineSideDivider.Name = "mnuHelpXYLineSideDivider"
        Me.mnuHelpXYLineSideDivider.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpXYLineSideDivider.Text = "Line Side Di&vider"
        Me.mnuHelpXYLineSideDivider.Visible = False
        '
        'mnuHelpXYOptionsHelp
        '
        Me.mnuHelpXYOptionsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpXYPointAssignmentMethod, Me.mnuHelpXYManualPointAssignment, Me.mnuHelpXYBarGraphType, Me.mnuHelpXYLineFollowSide, Me.mnuHelpXYLineFollowDirection, Me.mnuHelpXYAutomaticXIncrements, Me.mnuHelpXYChangeLineSideAndDirection, Me.mnuHelpXYClearPauseBars, Me.mnuHelpXYSep4, Me.mnuHelpXYSetDigitizingSpeed, Me.mnuHelpXYSetMainImageView, Me.mnuHelpXYSetDigitizingResolution, Me.mnuHelpXYSetDataEraserSize, Me.mnuHelpXYSetVerticalSearchWindowSize, Me.mnuHelpXYSetSymbolSearchWindowSize, Me.mnuHelpXYSetDataLineColor, Me.mnuHelpXYSep5, Me.mnuHelpXYSetScreenColors, Me.mnuHelpXYRelocateSetupIcons, Me.mnuHelpXYSlideAllAxisSetupIcons, Me.mnuHelpXYCurrentSettingsAndImageInfo, Me.mnuHelpXYSep6, Me.mnuHelpXYCopyScreenImage, Me.mnuHelpXYSep7, Me.mnuHelpXYAdjustXDataSpacing, Me.mnuHelpXYSaveCurrentxyData, Me.mnuHelpXYClearCurrentxyData, Me.mnuHelpXYSaveAxisSetupParameters, Me.mnuHelpXYLoadAxisSetupParameters})
        Me.mnuHelpXYOptionsHelp.Name = "mnuHelpXYOptionsHelp"
        Me.mnuHelpXYOptionsHelp.Size = New System.Drawing.Size(89, 20)
        Me.mnuHelpXYOptionsHelp.Text = "&Options Help"
        '
        'mnuHelpXYPointAssignmentMethod
        '
        Me.mnuHelpXYPointAssignmentMethod.Image = My.Resources.Resources.mnuIconPAMVariable
        Me.mnuHelpXYPointAssignmentMethod.Name = "mnuHelpXYPointAssignmentMethod"
        Me.mnuHelpXYPointAssignmentMethod.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYPointAssignmentMethod.Text = "Point Assignment Met&hod"
        Me.mnuHelpXYPointAssignmentMethod.Visible = False
        '
        'mnuHelpXYManualPointAssignment
        '
        Me.mnuHelpXYManualPointAssignment.Image = My.Resources.Resources.mnuIconCrossGravity
        Me.mnuHelpXYManualPointAssignment.Name = "mnuHelpXYManualPointAssignment"
        Me.mnuHelpXYManualPointAssignment.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYManualPointAssignment.Text = "&Manual Point Assignment"
        Me.mnuHelpXYManualPointAssignment.Visible = False
        '
        'mnuHelpXYBarGraphType
        '
        Me.mnuHelpXYBarGraphType.Image = My.Resources.Resources.mnuIconBarUpDown
        Me.mnuHelpXYBarGraphType.Name = "mnuHelpXYBarGraphType"
        Me.mnuHelpXYBarGraphType.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYBarGraphType.Text = "&Bar Graph Type"
        Me.mnuHelpXYBarGraphType.Visible = False
        '
        'mnuHelpXYLineFollowSide
        '
        Me.mnuHelpXYLineFollowSide.Image = My.Resources.Resources.mnuIconPAMUpper
        Me.mnuHelpXYLineFollowSide.Name = "mnuHelpXYLineFollowSide"
        Me.mnuHelpXYLineFollowSide.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYLineFollowSide.Text = "Li&ne Follow Side"
        Me.mnuHelpXYLineFollowSide.Visible = False
        '
        'mnuHelpXYLineFollowDirection
        '
        Me.mnuHelpXYLineFollowDirection.Image = My.Resources.Resources.mnuIconDirLeft
        Me.mnuHelpXYLineFollowDirection.Name = "mnuHelpXYLineFollowDirection"
        Me.mnuHelpXYLineFollowDirection.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYLineFollowDirection.Text = "Line &Follow Direction"
        Me.mnuHelpXYLineFollowDirection.Visible = False
        '
        'mnuHelpXYAutomaticXIncrements
        '
        Me.mnuHelpXYAutomaticXIncrements.Image = My.Resources.Resources.mnuIconIncrOn
        Me.mnuHelpXYAutomaticXIncrements.Name = "mnuHelpXYAutomaticXIncrements"
        Me.mnuHelpXYAutomaticXIncrements.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYAutomaticXIncrements.Text = "A&utomatic X Increments"
        Me.mnuHelpXYAutomaticXIncrements.Visible = False
        '
        'mnuHelpXYChangeLineSideAndDirection
        '
        Me.mnuHelpXYChangeLineSideAndDirection.Image = My.Resources.Resources.mnuIconChangeDirSide
        Me.mnuHelpXYChangeLineSideAndDirection.Name = "mnuHelpXYChangeLineSideAndDirection"
        Me.mnuHelpXYChangeLineSideAndDirection.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYChangeLineSideAndDirection.Text = "Change Line Side and &Direction"
        Me.mnuHelpXYChangeLineSideAndDirection.Visible = False
        '
        'mnuHelpXYClearPauseBars
        '
        Me.mnuHelpXYClearPauseBars.Image = My.Resources.Resources.mnuIconClearPause
        Me.mnuHelpXYClearPauseBars.Name = "mnuHelpXYClearPauseBars"
        Me.mnuHelpXYClearPauseBars.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYClearPauseBars.Text = "Clear Pause Bars"
        Me.mnuHelpXYClearPauseBars.Visible = False
        '
        'mnuHelpXYSep4
        '
        Me.mnuHelpXYSep4.Name = "mnuHelpXYSep4"
        Me.mnuHelpXYSep4.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpXYSetDigitizingSpeed
        '
        Me.mnuHelpXYSetDigitizingSpeed.Image = My.Resources.Resources.mnuIconSpeedGauge2
        Me.mnuHelpXYSetDigitizingSpeed.Name = "mnuHelpXYSetDigitizingSpeed"
        Me.mnuHelpXYSetDigitizingSpeed.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetDigitizingSpeed.Text = "Set Di&gitizing Speed"
        Me.mnuHelpXYSetDigitizingSpeed.Visible = False
        '
        'mnuHelpXYSetMainImageView
        '
        Me.mnuHelpXYSetMainImageView.Image = My.Resources.Resources.mnuIconZoom1
        Me.mnuHelpXYSetMainImageView.Name = "mnuHelpXYSetMainImageView"
        Me.mnuHelpXYSetMainImageView.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetMainImageView.Text = "Set Main Image &View"
        Me.mnuHelpXYSetMainImageView.Visible = False
        '
        'mnuHelpXYSetDigitizingResolution
        '
        Me.mnuHelpXYSetDigitizingResolution.Image = My.Resources.Resources.mnuIconResol1
        Me.mnuHelpXYSetDigitizingResolution.Name = "mnuHelpXYSetDigitizingResolution"
        Me.mnuHelpXYSetDigitizingResolution.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetDigitizingResolution.Text = "Set Digitizing &Resolution"
        Me.mnuHelpXYSetDigitizingResolution.Visible = False
        '
        'mnuHelpXYSetDataEraserSize
        '
        Me.mnuHelpXYSetDataEraserSize.Image = My.Resources.Resources.mnuIconErase
        Me.mnuHelpXYSetDataEraserSize.Name = "mnuHelpXYSetDataEraserSize"
        Me.mnuHelpXYSetDataEraserSize.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetDataEraserSize.Text = "Set Data &Eraser and Data Shifter Size"
        Me.mnuHelpXYSetDataEraserSize.Visible = False
        '
        'mnuHelpXYSetVerticalSearchWindowSize
        '
        Me.mnuHelpXYSetVerticalSearchWindowSize.Image = My.Resources.Resources.mnuIconVertSearch
        Me.mnuHelpXYSetVerticalSearchWindowSize.Name = "mnuHelpXYSetVerticalSearchWindowSize"
        Me.mnuHelpXYSetVerticalSearchWindowSize.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetVerticalSearchWindowSize.Text = "Set Vertical Search &Window Size"
        Me.mnuHelpXYSetVerticalSearchWindowSize.Visible = False
        '
        'mnuHelpXYSetSymbolSearchWindowSize
        '
        Me.mnuHelpXYSetSymbolSearchWindowSize.Image = My.Resources.Resources.mnuIconCrossGravity
        Me.mnuHelpXYSetSymbolSearchWindowSize.Name = "mnuHelpXYSetSymbolSearchWindowSize"
        Me.mnuHelpXYSetSymbolSearchWindowSize.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetSymbolSearchWindowSize.Text = "Set Symbol Search Window Si&ze"
        Me.mnuHelpXYSetSymbolSearchWindowSize.Visible = False
        '
        'mnuHelpXYSetDataLineColor
        '
        Me.mnuHelpXYSetDataLineColor.Image = My.Resources.Resources.mnuIconLineColor
        Me.mnuHelpXYSetDataLineColor.Name = "mnuHelpXYSetDataLineColor"
        Me.mnuHelpXYSetDataLineColor.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetDataLineColor.Text = "Se&t Data Line Color"
        Me.mnuHelpXYSetDataLineColor.Visible = False
        '
        'mnuHelpXYSep5
        '
        Me.mnuHelpXYSep5.Name = "mnuHelpXYSep5"
        Me.mnuHelpXYSep5.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpXYSetScreenColors
        '
        Me.mnuHelpXYSetScreenColors.Image = My.Resources.Resources.mnuIconColors
        Me.mnuHelpXYSetScreenColors.Name = "mnuHelpXYSetScreenColors"
        Me.mnuHelpXYSetScreenColors.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSetScreenColors.Text = "Set Screen C&olors"
        Me.mnuHelpXYSetScreenColors.Visible = False
        '
        'mnuHelpXYRelocateSetupIcons
        '
        Me.mnuHelpXYRelocateSetupIcons.Image = My.Resources.Resources.mnuIconRelocate
        Me.mnuHelpXYRelocateSetupIcons.Name = "mnuHelpXYRelocateSetupIcons"
        Me.mnuHelpXYRelocateSetupIcons.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYRelocateSetupIcons.Text = "Relocate Setup Icons"
        Me.mnuHelpXYRelocateSetupIcons.Visible = False
        '
        'mnuHelpXYSlideAllAxisSetupIcons
        '
        Me.mnuHelpXYSlideAllAxisSetupIcons.Image = My.Resources.Resources.mnuIconSlideXY
        Me.mnuHelpXYSlideAllAxisSetupIcons.Name = "mnuHelpXYSlideAllAxisSetupIcons"
        Me.mnuHelpXYSlideAllAxisSetupIcons.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSlideAllAxisSetupIcons.Text = "Slide All Axis Setu&p Icons"
        Me.mnuHelpXYSlideAllAxisSetupIcons.Visible = False
        '
        'mnuHelpXYCurrentSettingsAndImageInfo
        '
        Me.mnuHelpXYCurrentSettingsAndImageInfo.Image = My.Resources.Resources.mnuIconInfo
        Me.mnuHelpXYCurrentSettingsAndImageInfo.Name = "mnuHelpXYCurrentSettingsAndImageInfo"
        Me.mnuHelpXYCurrentSettingsAndImageInfo.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYCurrentSettingsAndImageInfo.Text = "Current Settings and &Image Info"
        Me.mnuHelpXYCurrentSettingsAndImageInfo.Visible = False
        '
        'mnuHelpXYSep6
        '
        Me.mnuHelpXYSep6.Name = "mnuHelpXYSep6"
        Me.mnuHelpXYSep6.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpXYCopyScreenImage
        '
        Me.mnuHelpXYCopyScreenImage.Image = My.Resources.Resources.mnuIconSaveScreen
        Me.mnuHelpXYCopyScreenImage.Name = "mnuHelpXYCopyScreenImage"
        Me.mnuHelpXYCopyScreenImage.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYCopyScreenImage.Text = "Copy Screen Ima&ge to Clipboard"
        Me.mnuHelpXYCopyScreenImage.Visible = False
        '
        'mnuHelpXYSep7
        '
        Me.mnuHelpXYSep7.Name = "mnuHelpXYSep7"
        Me.mnuHelpXYSep7.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpXYAdjustXDataSpacing
        '
        Me.mnuHelpXYAdjustXDataSpacing.Image = My.Resources.Resources.mnuIconAdjustX
        Me.mnuHelpXYAdjustXDataSpacing.Name = "mnuHelpXYAdjustXDataSpacing"
        Me.mnuHelpXYAdjustXDataSpacing.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYAdjustXDataSpacing.Text = "&Adjust X Data Spacing"
        Me.mnuHelpXYAdjustXDataSpacing.Visible = False
        '
        'mnuHelpXYSaveCurrentxyData
        '
        Me.mnuHelpXYSaveCurrentxyData.Image = My.Resources.Resources.mnuIconSave
        Me.mnuHelpXYSaveCurrentxyData.Name = "mnuHelpXYSaveCurrentxyData"
        Me.mnuHelpXYSaveCurrentxyData.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSaveCurrentxyData.Text = "Save Current (x,&y) Data"
        Me.mnuHelpXYSaveCurrentxyData.Visible = False
        '
        'mnuHelpXYClearCurrentxyData
        '
        Me.mnuHelpXYClearCurrentxyData.Image = My.Resources.Resources.mnuIconClear
        Me.mnuHelpXYClearCurrentxyData.Name = "mnuHelpXYClearCurrentxyData"
        Me.mnuHelpXYClearCurrentxyData.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYClearCurrentxyData.Text = "&Clear Current (x,y) Data"
        Me.mnuHelpXYClearCurrentxyData.Visible = False
        '
        'mnuHelpXYSaveAxisSetupParameters
        '
        Me.mnuHelpXYSaveAxisSetupParameters.Image = My.Resources.Resources.mnuIconSaveAxis
        Me.mnuHelpXYSaveAxisSetupParameters.Name = "mnuHelpXYSaveAxisSetupParameters"
        Me.mnuHelpXYSaveAxisSetupParameters.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYSaveAxisSetupParameters.Text = "Save A&xis Setup Parameters"
        Me.mnuHelpXYSaveAxisSetupParameters.Visible = False
        '
        'mnuHelpXYLoadAxisSetupParameters
        '
        Me.mnuHelpXYLoadAxisSetupParameters.Image = My.Resources.Resources.mnuIconOpenAxis
        Me.mnuHelpXYLoadAxisSetupParameters.Name = "mnuHelpXYLoadAxisSetupParameters"
        Me.mnuHelpXYLoadAxisSetupParameters.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpXYLoadAxisSetupParameters.Text = "&Load Axis Setup Parameters"
        Me.mnuHelpXYLoadAxisSetupParameters.Visible = False
        '
        'mnuHelpXYDigitizingHelp
        '
        Me.mnuHelpXYDigitizingHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpXYDigitizingData, Me.mnuHelpXYHelpfulDigitizingHints, Me.mnuHelpXYAccuracyOfDigitizedData})
        Me.mnuHelpXYDigitizingHelp.Name = "mnuHelpXYDigitizingHelp"
        Me.mnuHelpXYDigitizingHelp.Size = New System.Drawing.Size(97, 20)
        Me.mnuHelpXYDigitizingHelp.Text = "&Digitizing Help"
        '
        'mnuHelpXYDigitizingData
        '
        Me.mnuHelpXYDigitizingData.Image = My.Resources.Resources.xyHelpDigitizeMnu
        Me.mnuHelpXYDigitizingData.Name = "mnuHelpXYDigitizingData"
        Me.mnuHelpXYDigitizingData.Size = New System.Drawing.Size(213, 22)
        Me.mnuHelpXYDigitizingData.Text = "&Digitizing Data"
        Me.mnuHelpXYDigitizingData.Visible = False
        '
        'mnuHelpXYHelpfulDigitizingHints
        '
        Me.mnuHelpXYHelpfulDigitizingHints.Image = My.Resources.Resources.xyHelpHintsMnu
        Me.mnuHelpXYHelpfulDigitizingHints.Name = "mnuHelpXYHelpfulDigitizingHints"
        Me.mnuHelpXYHelpfulDigitizingHints.Size = New System.Drawing.Size(213, 22)
        Me.mnuHelpXYHelpfulDigitizingHints.Text = "&Helpful Digitizing Hints"
        Me.mnuHelpXYHelpfulDigitizingHints.Visible = False
        '
        'mnuHelpXYAccuracyOfDigitizedData
        '
        Me.mnuHelpXYAccuracyOfDigitizedData.Image = My.Resources.Resources.xyHelpAccuracyMnu
        Me.mnuHelpXYAccuracyOfDigitizedData.Name = "mnuHelpXYAccuracyOfDigitizedData"
        Me.mnuHelpXYAccuracyOfDigitizedData.Size = New System.Drawing.Size(213, 22)
        Me.mnuHelpXYAccuracyOfDigitizedData.Text = "&Accuracy of Digitized Data"
        Me.mnuHelpXYAccuracyOfDigitizedData.Visible = False
        '
        'PanelHelpGeneral
        '
        Me.PanelHelpGeneral.BackColor = System.Drawing.Color.White
        Me.PanelHelpGeneral.Controls.Add(Me.ButtonHelpGeneralTimeDate)
        Me.PanelHelpGeneral.Controls.Add(Me.LabelHelpGeneralSize)
        Me.PanelHelpGeneral.Controls.Add(Me.ButtonHelpGeneral)
        Me.PanelHelpGeneral.Controls.Add(Me.LabelHelpGeneral2)
        Me.PanelHelpGeneral.Controls.Add(Me.PictureBoxHelpGeneral)
        Me.PanelHelpGeneral.Controls.Add(Me.LabelHelpGeneral1)
        Me.PanelHelpGeneral.Location = New System.Drawing.Point(209, 60)
        Me.PanelHelpGeneral.Name = "PanelHelpGeneral"
        Me.PanelHelpGeneral.Size = New System.Drawing.Size(80, 80)
        Me.PanelHelpGeneral.TabIndex = 4
        Me.PanelHelpGeneral.Visible = False
        '
        'ButtonHelpGeneralTimeDate
        '
        Me.ButtonHelpGeneralTimeDate.Image = My.Resources.Resources.timeDate
        Me.ButtonHelpGeneralTimeDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonHelpGeneralTimeDate.Location = New System.Drawing.Point(191, 200)
        Me.ButtonHelpGeneralTimeDate.Name = "ButtonHelpGeneralTimeDate"
        Me.ButtonHelpGeneralTimeDate.Size = New System.Drawing.Size(106, 27)
        Me.ButtonHelpGeneralTimeDate.TabIndex = 5
        Me.ButtonHelpGeneralTimeDate.TabStop = False
        Me.ButtonHelpGeneralTimeDate.Text = "Scales Help"
        Me.ButtonHelpGeneralTimeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonHelpGeneralTimeDate.UseVisualStyleBackColor = True
        Me.ButtonHelpGeneralTimeDate.Visible = False
        '
        'LabelHelpGeneralSize
        '
        Me.LabelHelpGeneralSize.AutoSize = True
        Me.LabelHelpGeneralSize.BackColor = System.Drawing.Color.White
        Me.LabelHelpGeneralSize.Location = New System.Drawing.Point(0, 0)
        Me.LabelHelpGeneralSize.Name = "LabelHelpGeneralSize"
        Me.LabelHelpGeneralSize.Size = New System.Drawing.Size(54, 13)
        Me.LabelHelpGeneralSize.TabIndex = 0
        Me.LabelHelpGeneralSize.Text = "600 x 465"
        Me.LabelHelpGeneralSize.Visible = False
        '
        'ButtonHelpGeneral
        '
        Me.ButtonHelpGeneral.Location = New System.Drawing.Point(516, 435)
        Me.ButtonHelpGeneral.Name = "ButtonHelpGeneral"
        Me.ButtonHelpGeneral.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHelpGeneral.TabIndex = 0
        Me.ButtonHelpGeneral.Text = "Close"
        Me.ButtonHelpGeneral.UseVisualStyleBackColor = True
        '
        'LabelHelpGeneral2
        '
        Me.LabelHelpGeneral2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpGeneral2.ForeColor = System.Drawing.Color.Navy
        Me.LabelHelpGeneral2.Location = New System.Drawing.Point(188, 35)
        Me.LabelHelpGeneral2.Name = "LabelHelpGeneral2"
        Me.LabelHelpGeneral2.Size = New System.Drawing.Size(403, 387)
        Me.LabelHelpGeneral2.TabIndex = 2
        Me.LabelHelpGeneral2.Text = "Sample Text"
        '
        'PictureBoxHelpGeneral
        '
        Me.PictureBoxHelpGeneral.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxHelpGeneral.Location = New System.Drawing.Point(12, 35)
        Me.PictureBoxHelpGeneral.Name = "PictureBoxHelpGeneral"
        Me.PictureBoxHelpGeneral.Size = New System.Drawing.Size(170, 400)
        Me.PictureBoxHelpGeneral.TabIndex = 1
        Me.PictureBoxHelpGeneral.TabStop = False
        '
        'LabelHelpGeneral1
        '
        Me.LabelHelpGeneral1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpGeneral1.ForeColor = System.Drawing.Color.Teal
        Me.LabelHelpGeneral1.Location = New System.Drawing.Point(9, 8)
        Me.LabelHelpGeneral1.Name = "LabelHelpGeneral1"
        Me.LabelHelpGeneral1.Size = New System.Drawing.Size(582, 18)
        Me.LabelHelpGeneral1.TabIndex = 1
        Me.LabelHelpGeneral1.Text = "Select Help Menu Above"
        Me.LabelHelpGeneral1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mnuHelpGraph
        '
        Me.mnuHelpGraph.BackgroundImage = My.Resources.Resources.mnubkg
        Me.mnuHelpGraph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mnuHelpGraph.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGraphOptionsHelp, Me.mnuHelpGraphButtonsHelp})
        Me.mnuHelpGraph.Location = New System.Drawing.Point(0, 24)
        Me.mnuHelpGraph.Name = "mnuHelpGraph"
        Me.mnuHelpGraph.Size = New System.Drawing.Size(794, 24)
        Me.mnuHelpGraph.TabIndex = 1
        Me.mnuHelpGraph.Text = "MenuStrip1"
        '
        'mnuHelpGraphOptionsHelp
        '
        Me.mnuHelpGraphOptionsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGraphUndoMostRecentPointDelete, Me.mnuHelpGraphSep1, Me.mnuHelpGraphDrawPoints, Me.mnuHelpGraphDrawLines, Me.mnuHelpGraphDrawPointsAndLines, Me.mnuHelpGraphSep2, Me.mnuHelpGraphCursor, Me.mnuHelpGraphSep3, Me.mnuHelpGraphXDirection, Me.mnuHelpGraphYDirection, Me.mnuHelpGraphScale, Me.mnuHelpGraphAdjustXDataSpacing, Me.mnuHelpGraphSep4, Me.mnuHelpGraphSetScreenColors, Me.mnuHelpGraphSetDataEraserSize, Me.mnuHelpGraphEditInsertMode, Me.mnuHelpGraphTemporaryFile, Me.mnuHelpGraphSep5, Me.mnuHelpGraphCopyScreenImage, Me.mnuHelpGraphSep6, Me.mnuHelpGraphSavexyData, Me.mnuHelpGraphLoadxyData})
        Me.mnuHelpGraphOptionsHelp.Name = "mnuHelpGraphOptionsHelp"
        Me.mnuHelpGraphOptionsHelp.Size = New System.Drawing.Size(89, 20)
        Me.mnuHelpGraphOptionsHelp.Text = "&Options Help"
        '
        'mnuHelpGraphUndoMostRecentPointDelete
        '
        Me.mnuHelpGraphUndoMostRecentPointDelete.Image = My.Resources.Resources.mnuIconRestore
        Me.mnuHelpGraphUndoMostRecentPointDelete.Name = "mnuHelpGraphUndoMostRecentPointDelete"
        Me.mnuHelpGraphUndoMostRecentPointDelete.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphUndoMostRecentPointDelete.Text = "&Undo Most Recent Point Delete"
        '
        'mnuHelpGraphSep1
        '
        Me.mnuHelpGraphSep1.Name = "mnuHelpGraphSep1"
        Me.mnuHelpGraphSep1.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpGraphDrawPoints
        '
        Me.mnuHelpGraphDrawPoints.Image = My.Resources.Resources.mnuIconDrawPoints
        Me.mnuHelpGraphDrawPoints.Name = "mnuHelpGraphDrawPoints"
        Me.mnuHelpGraphDrawPoints.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphDrawPoints.Text = "Draw &Points"
        '
        'mnuHelpGraphDrawLines
        '
        Me.mnuHelpGraphDrawLines.Image = My.Resources.Resources.mnuIconDrawLines
        Me.mnuHelpGraphDrawLines.Name = "mnuHelpGraphDrawLines"
        Me.mnuHelpGraphDrawLines.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphDrawLines.Text = "Draw &Lines"
        '
        'mnuHelpGraphDrawPointsAndLines
        '
        Me.mnuHelpGraphDrawPointsAndLines.Image = My.Resources.Resources.mnuIconDrawPointsLines
        Me.mnuHelpGraphDrawPointsAndLines.Name = "mnuHelpGraphDrawPointsAndLines"
        Me.mnuHelpGraphDrawPointsAndLines.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphDrawPointsAndLines.Text = "Dra&w Points and Lines"
        '
        'mnuHelpGraphSep2
        '
        Me.mnuHelpGraphSep2.Name = "mnuHelpGraphSep2"
        Me.mnuHelpGraphSep2.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpGraphCursor
        '
        Me.mnuHelpGraphCursor.Image = My.Resources.Resources.mnuIconCursorL
        Me.mnuHelpGraphCursor.Name = "mnuHelpGraphCursor"
        Me.mnuHelpGraphCursor.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphCursor.Text = "Select C&ursor"
        '
        'mnuHelpGraphSep3
        '
        Me.mnuHelpGraphSep3.Name = "mnuHelpGraphSep3"
        Me.mnuHelpGraphSep3.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpGraphXDirection
        '
        Me.mnuHelpGraphXDirection.Image = My.Resources.Resources.mnuIconLowtoHighX
        Me.mnuHelpGraphXDirection.Name = "mnuHelpGraphXDirection"
        Me.mnuHelpGraphXDirection.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphXDirection.Text = "&X Direction"
        '
        'mnuHelpGraphYDirection
        '
        Me.mnuHelpGraphYDirection.Image = My.Resources.Resources.mnuIconLowtoHighY
        Me.mnuHelpGraphYDirection.Name = "mnuHelpGraphYDirection"
        Me.mnuHelpGraphYDirection.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphYDirection.Text = "&Y Direction"
        '
        'mnuHelpGraphScale
        '
        Me.mnuHelpGraphScale.Image = My.Resources.Resources.mnuIconScale1
        Me.mnuHelpGraphScale.Name = "mnuHelpGraphScale"
        Me.mnuHelpGraphScale.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphScale.Text = "Se&t Scale"
        '
        'mnuHelpGraphAdjustXDataSpacing
        '
        Me.mnuHelpGraphAdjustXDataSpacing.Image = My.Resources.Resources.mnuIconAdjustX
        Me.mnuHelpGraphAdjustXDataSpacing.Name = "mnuHelpGraphAdjustXDataSpacing"
        Me.mnuHelpGraphAdjustXDataSpacing.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphAdjustXDataSpacing.Text = "&Adjust X Data Spacing"
        '
        'mnuHelpGraphSep4
        '
        Me.mnuHelpGraphSep4.Name = "mnuHelpGraphSep4"
        Me.mnuHelpGraphSep4.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpGraphSetScreenColors
        '
        Me.mnuHelpGraphSetScreenColors.Image = My.Resources.Resources.mnuIconColors
        Me.mnuHelpGraphSetScreenColors.Name = "mnuHelpGraphSetScreenColors"
        Me.mnuHelpGraphSetScreenColors.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphSetScreenColors.Text = "Set Graph &Colors"
        '
        'mnuHelpGraphSetDataEraserSize
        '
        Me.mnuHelpGraphSetDataEraserSize.Image = My.Resources.Resources.mnuIconErase
        Me.mnuHelpGraphSetDataEraserSize.Name = "mnuHelpGraphSetDataEraserSize"
        Me.mnuHelpGraphSetDataEraserSize.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphSetDataEraserSize.Text = "Set Data &Eraser and Data Shifter Size"
        '
        'mnuHelpGraphEditInsertMode
        '
        Me.mnuHelpGraphEditInsertMode.Image = My.Resources.Resources.mnuIconKeyboard
        Me.mnuHelpGraphEditInsertMode.Name = "mnuHelpGraphEditInsertMode"
        Me.mnuHelpGraphEditInsertMode.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphEditInsertMode.Text = "Edit/&Insert Mode"
        '
        'mnuHelpGraphTemporaryFile
        '
        Me.mnuHelpGraphTemporaryFile.Image = My.Resources.Resources.mnuIconCopy
        Me.mnuHelpGraphTemporaryFile.Name = "mnuHelpGraphTemporaryFile"
        Me.mnuHelpGraphTemporaryFile.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphTemporaryFile.Text = "&Temporary File"
        '
        'mnuHelpGraphSep5
        '
        Me.mnuHelpGraphSep5.Name = "mnuHelpGraphSep5"
        Me.mnuHelpGraphSep5.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpGraphCopyScreenImage
        '
        Me.mnuHelpGraphCopyScreenImage.Image = My.Resources.Resources.mnuIconSaveScreen
        Me.mnuHelpGraphCopyScreenImage.Name = "mnuHelpGraphCopyScreenImage"
        Me.mnuHelpGraphCopyScreenImage.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphCopyScreenImage.Text = "Copy Screen Ima&ge to Clipboard"
        '
        'mnuHelpGraphSep6
        '
        Me.mnuHelpGraphSep6.Name = "mnuHelpGraphSep6"
        Me.mnuHelpGraphSep6.Size = New System.Drawing.Size(258, 6)
        '
        'mnuHelpGraphSavexyData
        '
        Me.mnuHelpGraphSavexyData.Image = My.Resources.Resources.mnuIconSave
        Me.mnuHelpGraphSavexyData.Name = "mnuHelpGraphSavexyData"
        Me.mnuHelpGraphSavexyData.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphSavexyData.Text = "Sa&ve (x,y) Data"
        '
        'mnuHelpGraphLoadxyData
        '
        Me.mnuHelpGraphLoadxyData.Image = My.Resources.Resources.mnuIconOpen
        Me.mnuHelpGraphLoadxyData.Name = "mnuHelpGraphLoadxyData"
        Me.mnuHelpGraphLoadxyData.Size = New System.Drawing.Size(261, 22)
        Me.mnuHelpGraphLoadxyData.Text = "L&oad (x,y) Data"
        '
        'mnuHelpGraphButtonsHelp
        '
        Me.mnuHelpGraphButtonsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGraphLeftCursorRightCursor, Me.mnuHelpGraphCursorMovement, Me.mnuHelpGraphSep7, Me.mnuHelpGraphEdit, Me.mnuHelpGraphInsert, Me.mnuHelpGraphDelete, Me.mnuHelpGraphSep8, Me.mnuHelpGraphEraseData, Me.mnuHelpGraphSortData, Me.mnuHelpGraphExpand, Me.mnuHelpGraphArea, Me.mnuHelpGraphAdjustXSpacing, Me.mnuHelpGraphSmooth, Me.mnuHelpGraphDerivative, Me.mnuHelpGraphLeastSquares})
        Me.mnuHelpGraphButtonsHelp.Name = "mnuHelpGraphButtonsHelp"
        Me.mnuHelpGraphButtonsHelp.Size = New System.Drawing.Size(88, 20)
        Me.mnuHelpGraphButtonsHelp.Text = "&Buttons Help"
        '
        'mnuHelpGraphLeftCursorRightCursor
        '
        Me.mnuHelpGraphLeftCursorRightCursor.Image = My.Resources.Resources.mnuIconCursorLR
        Me.mnuHelpGraphLeftCursorRightCursor.Name = "mnuHelpGraphLeftCursorRightCursor"
        Me.mnuHelpGraphLeftCursorRightCursor.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphLeftCursorRightCursor.Text = "&Left Cursor / Right Cursor"
        '
        'mnuHelpGraphCursorMovement
        '
        Me.mnuHelpGraphCursorMovement.Image = My.Resources.Resources.mnuIconCursorMove
        Me.mnuHelpGraphCursorMovement.Name = "mnuHelpGraphCursorMovement"
        Me.mnuHelpGraphCursorMovement.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphCursorMovement.Text = "&Cursor Movement"
        '
        'mnuHelpGraphSep7
        '
        Me.mnuHelpGraphSep7.Name = "mnuHelpGraphSep7"
        Me.mnuHelpGraphSep7.Size = New System.Drawing.Size(206, 6)
        '
        'mnuHelpGraphEdit
        '
        Me.mnuHelpGraphEdit.Image = My.Resources.Resources.btnGraphEdit
        Me.mnuHelpGraphEdit.Name = "mnuHelpGraphEdit"
        Me.mnuHelpGraphEdit.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphEdit.Text = "&Edit"
        '
        'mnuHelpGraphInsert
        '
        Me.mnuHelpGraphInsert.Image = My.Resources.Resources.btnGraphInsert
        Me.mnuHelpGraphInsert.Name = "mnuHelpGraphInsert"
        Me.mnuHelpGraphInsert.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphInsert.Text = "&Insert"
        '
        'mnuHelpGraphDelete
        '
        Me.mnuHelpGraphDelete.Image = My.Resources.Resources.btnGraphDelete
        Me.mnuHelpGraphDelete.Name = "mnuHelpGraphDelete"
        Me.mnuHelpGraphDelete.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphDelete.Text = "&Delete"
        '
        'mnuHelpGraphSep8
        '
        Me.mnuHelpGraphSep8.Name = "mnuHelpGraphSep8"
        Me.mnuHelpGraphSep8.Size = New System.Drawing.Size(206, 6)
        '
        'mnuHelpGraphEraseData
        '
        Me.mnuHelpGraphEraseData.Image = My.Resources.Resources.btnGraphErase
        Me.mnuHelpGraphEraseData.Name = "mnuHelpGraphEraseData"
        Me.mnuHelpGraphEraseData.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphEraseData.Text = "E&rase Data"
        '
        'mnuHelpGraphSortData
        '
        Me.mnuHelpGraphSortData.Image = My.Resources.Resources.btnGraphSort
        Me.mnuHelpGraphSortData.Name = "mnuHelpGraphSortData"
        Me.mnuHelpGraphSortData.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphSortData.Text = "&Sort Data"
        '
        'mnuHelpGraphExpand
        '
        Me.mnuHelpGraphExpand.Image = My.Resources.Resources.btnGraphExpand
        Me.mnuHelpGraphExpand.Name = "mnuHelpGraphExpand"
        Me.mnuHelpGraphExpand.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphExpand.Text = "Ex&pand"
        '
        'mnuHelpGraphArea
        '
        Me.mnuHelpGraphArea.Image = My.Resources.Resources.btnGraphArea
        Me.mnuHelpGraphArea.Name = "mnuHelpGraphArea"
        Me.mnuHelpGraphArea.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphArea.Text = "&Area"
        '
        'mnuHelpGraphAdjustXSpacing
        '
        Me.mnuHelpGraphAdjustXSpacing.Image = My.Resources.Resources.btnGraphAdjust
        Me.mnuHelpGraphAdjustXSpacing.Name = "mnuHelpGraphAdjustXSpacing"
        Me.mnuHelpGraphAdjustXSpacing.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphAdjustXSpacing.Text = "Adjust &X Data Spacing"
        '
        'mnuHelpGraphSmooth
        '
        Me.mnuHelpGraphSmooth.Image = My.Resources.Resources.btnGraphSmooth
        Me.mnuHelpGraphSmooth.Name = "mnuHelpGraphSmooth"
        Me.mnuHelpGraphSmooth.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphSmooth.Text = "S&mooth"
        '
        'mnuHelpGraphDerivative
        '
        Me.mnuHelpGraphDerivative.Image = My.Resources.Resources.btnGraphDerivative
        Me.mnuHelpGraphDerivative.Name = "mnuHelpGraphDerivative"
        Me.mnuHelpGraphDerivative.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphDerivative.Text = "Deri&vative"
        '
        'mnuHelpGraphLeastSquares
        '
        Me.mnuHelpGraphLeastSquares.Image = My.Resources.Resources.btnGraphLeast
        Me.mnuHelpGraphLeastSquares.Name = "mnuHelpGraphLeastSquares"
        Me.mnuHelpGraphLeastSquares.Size = New System.Drawing.Size(209, 22)
        Me.mnuHelpGraphLeastSquares.Text = "Least S&quares"
        '
        'formXYHelp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.mnuHelpGraph)
        Me.Controls.Add(Me.PanelHelpGeneral)
        Me.Controls.Add(Me.mnuHelpXY)
        Me.Controls.Add(Me.PanelHelpOptions)
        Me.Controls.Add(Me.PanelHelpMode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formXYHelp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Graph Digitizing and Graphing Help"
        Me.PanelHelpMode.ResumeLayout(False)
        Me.PanelHelpMode.PerformLayout()
        CType(Me.PictureBoxHelpMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHelpOptions.ResumeLayout(False)
        Me.PanelHelpOptions.PerformLayout()
        CType(Me.PictureBoxHelpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuHelpXY.ResumeLayout(False)
        Me.mnuHelpXY.PerformLayout()
        Me.PanelHelpGeneral.ResumeLayout(False)
        Me.PanelHelpGeneral.PerformLayout()
        CType(Me.PictureBoxHelpGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuHelpGraph.ResumeLayout(False)
        Me.mnuHelpGraph.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
