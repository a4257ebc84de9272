Partial Class formXY
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formXY))
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mnuXY = New System.Windows.Forms.MenuStrip()
        Me.mnuXYOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYPointAssignmentMethod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYUpperSurfaceOfLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYLowerSurfaceOfLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYVariableSurfaceOfLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYBothSurfacesMidLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYManualPointAssignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYCrosshairPositionSinglePointClick = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYCrosshairPositionMultiPointDrag = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYCenterOfGravitySymbol = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYBarGraphType = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYUpwardBars = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYDownwardBars = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYUpAndDownBars = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYLineFollowSide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYFollowUpperSurfaceOfLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYFollowLowerSurfaceOfLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYLineFollowDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYAutomaticXIncrements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYIncrementsON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYIncrementsOFF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYChangeLineSideAndDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYClearPauseBars = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuXYSetDigitizingSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYSpeed1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYSpeed2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYSpeed3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYSpeed4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYSpeed5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep1a = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusubXYSpeed0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSetMainImageView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYView1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYView2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYView4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYView8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYView100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep1b = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusubXYView0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSetDigitizingResolution = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYScannerUnit10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSetDataEraserSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYEraser5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYEraser10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYEraser25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYEraser50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYEraser100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep1c = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusubXYEraserCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSetVerticalSearchWindowSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSetSymbolSearchWindowSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSetDataLineColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuXYSetScreenColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYRelocateSetupIcons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSlideAllAxisSetupIcons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYCurrentSettingsAndImageInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuXYCopyScreenImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuXYAdjust = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSaveCurrentxyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubXYToFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYClearCurrentxyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuXYSaveAxisSetupParameters = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYLoadAxisSetupParameters = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYDeletePoint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYPause = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYPauseAutomaticDigitizing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYDigitizingHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYCustomerSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYExitToGraphingScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYExitToMainMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXYExitAutoMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXY = New System.Windows.Forms.ToolStrip()
        Me.tbrXYToClipboard = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYToFile = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYClearCurrentxyData = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYAdjust = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYShift = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrXYFollowUpperSurfaceOfLine = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYFollowLowerSurfaceOfLine = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYLeftToRight = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYRightToLeft = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrXYSetDigitizingSpeed = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrXYSpeed1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSpeed2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSpeed3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSpeed4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSpeed5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSep1a = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrXYSpeed0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSetMainImageView = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrXYView1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYView2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYView4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYView8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYView100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSep1b = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrXYView0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrXYSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrXYDeletePoint = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYPauseAutomaticDigitizing = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrXYDigitizingHelp = New System.Windows.Forms.ToolStripButton()
        Me.tbrXYDpi = New System.Windows.Forms.ToolStripButton()
        Me.OpenImageDialogXY = New DTI.ImageMan.Winforms.OpenImageDialog()
        Me.ButtonXYDigitize = New System.Windows.Forms.Button()
        Me.PanelXYStatusBkg = New System.Windows.Forms.Panel()
        Me.PictureBoxXYModeArrow = New System.Windows.Forms.PictureBox()
        Me.PictureBoxXYMode = New System.Windows.Forms.PictureBox()
        Me.PanelXYMessageMain = New System.Windows.Forms.Panel()
        Me.ButtonXYAdd = New System.Windows.Forms.Button()
        Me.LabelXYCrosshairColor = New System.Windows.Forms.Label()
        Me.LabelXYCrosshairCoor = New System.Windows.Forms.Label()
        Me.LabelXYMessageMain = New System.Windows.Forms.Label()
        Me.ButtonXYErase = New System.Windows.Forms.Button()
        Me.IconYmax = New System.Windows.Forms.PictureBox()
        Me.GridXYData = New System.Windows.Forms.DataGridView()
        Me.XValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridXYSetup = New System.Windows.Forms.DataGridView()
        Me.XPos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YPos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XYValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelXYMain = New System.Windows.Forms.Panel()
        Me.ImageDemoMouseCursor = New System.Windows.Forms.PictureBox()
        Me.PanelXYCurrentValues = New System.Windows.Forms.Panel()
        Me.LabelXYMessageOther = New System.Windows.Forms.Label()
        Me.LabelXYCurrentY = New System.Windows.Forms.Label()
        Me.LabelXYCurrentStatus = New System.Windows.Forms.Label()
        Me.LabelXYCurrentX = New System.Windows.Forms.Label()
        Me.LabelXYCurrentN = New System.Windows.Forms.Label()
        Me.LabelXYCurrentTitleY = New System.Windows.Forms.Label()
        Me.LabelXYCurrentTitleX = New System.Windows.Forms.Label()
        Me.LabelXYCurrentTitleN = New System.Windows.Forms.Label()
        Me.LabelXYCurrentTitleStatus = New System.Windows.Forms.Label()
        Me.ImageSemiAuto = New System.Windows.Forms.PictureBox()
        Me.ShapeEraserBox = New System.Windows.Forms.PictureBox()
        Me.IconYmin = New System.Windows.Forms.PictureBox()
        Me.ImageDemoArrow = New System.Windows.Forms.PictureBox()
        Me.ShapeSymbolSearch = New System.Windows.Forms.PictureBox()
        Me.LinepbXYPBHorizShow = New System.Windows.Forms.PictureBox()
        Me.LinepbXYPBVertShow = New System.Windows.Forms.PictureBox()
        Me.LinepbXYPBVert = New System.Windows.Forms.PictureBox()
        Me.LinepbXYPBHoriz = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar0 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar1 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar2 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar3 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar4 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar5 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar6 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar7 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar8 = New System.Windows.Forms.PictureBox()
        Me.IconPauseBar9 = New System.Windows.Forms.PictureBox()
        Me.IconXmax = New System.Windows.Forms.PictureBox()
        Me.IconDivider = New System.Windows.Forms.PictureBox()
        Me.IconXmin = New System.Windows.Forms.PictureBox()
        Me.IconGrid = New System.Windows.Forms.PictureBox()
        Me.IconRTheta1 = New System.Windows.Forms.PictureBox()
        Me.IconRTheta2 = New System.Windows.Forms.PictureBox()
        Me.IconLLeft = New System.Windows.Forms.PictureBox()
        Me.IconULim = New System.Windows.Forms.PictureBox()
        Me.IconFlatGrid = New System.Windows.Forms.PictureBox()
        Me.IconEnd = New System.Windows.Forms.PictureBox()
        Me.IconData = New System.Windows.Forms.PictureBox()
        Me.IconOrigin = New System.Windows.Forms.PictureBox()
        Me.IconLLim = New System.Windows.Forms.PictureBox()
        Me.IconURight = New System.Windows.Forms.PictureBox()
        Me.IconBegin = New System.Windows.Forms.PictureBox()
        Me.IconFlat = New System.Windows.Forms.PictureBox()
        Me.IconColor = New System.Windows.Forms.PictureBox()
        Me.ImageErase = New System.Windows.Forms.PictureBox()
        Me.ImageEraseStop = New System.Windows.Forms.PictureBox()
        Me.ImageAdd = New System.Windows.Forms.PictureBox()
        Me.ImageAddStop = New System.Windows.Forms.PictureBox()
        Me.ImageShift = New System.Windows.Forms.PictureBox()
        Me.ImageShiftStop = New System.Windows.Forms.PictureBox()
        Me.ShapeShiftBox = New System.Windows.Forms.PictureBox()
        Me.PictureBoxXYMain = New System.Windows.Forms.PictureBox()
        Me.ToolTipXY = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerDemoXY = New System.Windows.Forms.Timer(Me.components)
        Me.PanelXYShape1 = New System.Windows.Forms.Panel()
        Me.LinepbXYIMVert = New System.Windows.Forms.PictureBox()
        Me.LinepbXYIMHoriz = New System.Windows.Forms.PictureBox()
        Me.ImagemanXYMain = New DTI.ImageMan.Winforms.Viewer()
        Me.TimerScrollXY = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMemoryXY = New System.Windows.Forms.Timer(Me.components)
        Me.mnuXY.SuspendLayout
        Me.tbrXY.SuspendLayout
        Me.PanelXYStatusBkg.SuspendLayout
        CType(Me.PictureBoxXYModeArrow,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBoxXYMode,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelXYMessageMain.SuspendLayout
        CType(Me.IconYmax,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridXYData,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridXYSetup,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelXYMain.SuspendLayout
        CType(Me.ImageDemoMouseCursor,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelXYCurrentValues.SuspendLayout
        CType(Me.ImageSemiAuto,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ShapeEraserBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconYmin,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImageDemoArrow,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ShapeSymbolSearch,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.LinepbXYPBHorizShow,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.LinepbXYPBVertShow,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.LinepbXYPBVert,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.LinepbXYPBHoriz,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar0,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconPauseBar9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconXmax,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconDivider,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconXmin,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconGrid,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconRTheta1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconRTheta2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconLLeft,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconULim,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconFlatGrid,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconEnd,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconData,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconOrigin,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconLLim,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconURight,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconBegin,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconFlat,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.IconColor,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImageErase,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImageEraseStop,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImageAdd,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImageAddStop,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImageShift,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImageShiftStop,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ShapeShiftBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBoxXYMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelXYShape1.SuspendLayout
        CType(Me.LinepbXYIMVert,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.LinepbXYIMHoriz,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'mnuXY
        '
        Me.mnuXY.BackgroundImage = My.Resources.Resources.mnubkg
        Me.mnuXY.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mnuXY.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuXYOptions, Me.mnuXYDelete, Me.mnuXYPause, Me.mnuXYHelp, Me.mnuXYExit})
        Me.mnuXY.Location = New System.Drawing.Point(0,0)
        Me.mnuXY.Name = "mnuXY"
        Me.mnuXY.Size = New System.Drawing.Size(784,24)
        Me.mnuXY.TabIndex = 0
        Me.mnuXY.Text = "XY Menu"
        '
        'mnuXYOptions
        '
        Me.mnuXYOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuXYPointAssignmentMethod, Me.mnuXYManualPointAssignment, Me.mnuXYBarGraphType, Me.mnuXYLineFollowSide, Me.mnuXYLineFollowDirection, Me.mnuXYAutomaticXIncrements, Me.mnuXYChangeLineSideAndDirection, Me.mnuXYClearPauseBars, Me.mnuXYSep1, Me.mnuXYSetDigitizingSpeed, Me.mnuXYSetMainImageView, Me.mnuXYSetDigitizingResolution, Me.mnuXYSetDataEraserSize, Me.mnuXYSetVerticalSearchWindowSize, Me.mnuXYSetSymbolSearchWindowSize, Me.mnuXYSetDataLineColor, Me.mnuXYSep2, Me.mnuXYSetScreenColors, Me.mnuXYRelocateSetupIcons, Me.mnuXYSlideAllAxisSetupIcons, Me.mnuXYCurrentSettingsAndImageInfo, Me.mnuXYSep3, Me.mnuXYCopyScreenImage, Me.mnuXYSep4, Me.mnuXYAdjust, Me.mnuXYSaveCurrentxyData, Me.mnuXYClearCurrentxyData, Me.mnuXYSep5, Me.mnuXYSaveAxisSetupParameters, Me.mnuXYLoadAxisSetupParameters})
        Me.mnuXYOptions.Name = "mnuXYOptions"
        Me.mnuXYOptions.Size = New System.Drawing.Size(61,20)
        Me.mnuXYOptions.Text = "&Options"
        '
        'mnuXYPointAssignmentMethod
        '
        Me.mnuXYPointAssignmentMethod.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYUpperSurfaceOfLine, Me.mnusubXYLowerSurfaceOfLine, Me.mnusubXYVariableSurfaceOfLine, Me.mnusubXYBothSurfacesMidLine})
        Me.mnuXYPointAssignmentMethod.Name = "mnuXYPointAssignmentMethod"
        Me.mnuXYPointAssignmentMethod.Size = New System.Drawing.Size(294,22)
        Me.mnuXYPointAssignmentMethod.Text = "Point Assignment Met&hod"
        '
        'mnusubXYUpperSurfaceOfLine
        '
        Me.mnusubXYUpperSurfaceOfLine.Image = CType(resources.GetObject("mnusubXYUpperSurfaceOfLine.Image"),System.Drawing.Image)
        Me.mnusubXYUpperSurfaceOfLine.Name = "mnusubXYUpperSurfaceOfLine"
        Me.mnusubXYUpperSurfaceOfLine.Size = New System.Drawing.Size(202,22)
        Me.mnusubXYUpperSurfaceOfLine.Text = "&Upper Surface of Line"
        '
        'mnusubXYLowerSurfaceOfLine
        '
        Me.mnusubXYLowerSurfaceOfLine.Image = CType(resources.GetObject("mnusubXYLowerSurfaceOfLine.Image"),System.Drawing.Image)
        Me.mnusubXYLowerSurfaceOfLine.Name = "mnusubXYLowerSurfaceOfLine"
        Me.mnusubXYLowerSurfaceOfLine.Size = New System.Drawing.Size(202,22)
        Me.mnusubXYLowerSurfaceOfLine.Text = "&Lower Surface of Line"
        '
        'mnusubXYVariableSurfaceOfLine
        '
        Me.mnusubXYVariableSurfaceOfLine.Image = CType(resources.GetObject("mnusubXYVariableSurfaceOfLine.Image"),System.Drawing.Image)
        Me.mnusubXYVariableSurfaceOfLine.Name = "mnusubXYVariableSurfaceOfLine"
        Me.mnusubXYVariableSurfaceOfLine.Size = New System.Drawing.Size(202,22)
        Me.mnusubXYVariableSurfaceOfLine.Text = "&Variable Surface of Line"
        '
        'mnusubXYBothSurfacesMidLine
        '
        Me.mnusubXYBothSurfacesMidLine.Image = CType(resources.GetObject("mnusubXYBothSurfacesMidLine.Image"),System.Drawing.Image)
        Me.mnusubXYBothSurfacesMidLine.Name = "mnusubXYBothSurfacesMidLine"
        Me.mnusubXYBothSurfacesMidLine.Size = New System.Drawing.Size(202,22)
        Me.mnusubXYBothSurfacesMidLine.Text = "&Both Surfaces (mid-line)"
        '
        'mnuXYManualPointAssignment
        '
        Me.mnuXYManualPointAssignment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYCrosshairPositionSinglePointClick, Me.mnusubXYCrosshairPositionMultiPointDrag, Me.mnusubXYCenterOfGravitySymbol})
        Me.mnuXYManualPointAssignment.Name = "mnuXYManualPointAssignment"
        Me.mnuXYManualPointAssignment.Size = New System.Drawing.Size(294,22)
        Me.mnuXYManualPointAssignment.Text = "&Manual Point Assignment"
        '
        'mnusubXYCrosshairPositionSinglePointClick
        '
        Me.mnusubXYCrosshairPositionSinglePointClick.Image = CType(resources.GetObject("mnusubXYCrosshairPositionSinglePointClick.Image"),System.Drawing.Image)
        Me.mnusubXYCrosshairPositionSinglePointClick.Name = "mnusubXYCrosshairPositionSinglePointClick"
        Me.mnusubXYCrosshairPositionSinglePointClick.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E),System.Windows.Forms.Keys)
        Me.mnusubXYCrosshairPositionSinglePointClick.Size = New System.Drawing.Size(313,22)
        Me.mnusubXYCrosshairPositionSinglePointClick.Text = "Cross&hair Position (&single point click)"
        '
        'mnusubXYCrosshairPositionMultiPointDrag
        '
        Me.mnusubXYCrosshairPositionMultiPointDrag.Image = CType(resources.GetObject("mnusubXYCrosshairPositionMultiPointDrag.Image"),System.Drawing.Image)
        Me.mnusubXYCrosshairPositionMultiPointDrag.Name = "mnusubXYCrosshairPositionMultiPointDrag"
        Me.mnusubXYCrosshairPositionMultiPointDrag.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M),System.Windows.Forms.Keys)
        Me.mnusubXYCrosshairPositionMultiPointDrag.Size = New System.Drawing.Size(313,22)
        Me.mnusubXYCrosshairPositionMultiPointDrag.Text = "Crosshair Position (&multi-point drag)"
        '
        'mnusubXYCenterOfGravitySymbol
        '
        Me.mnusubXYCenterOfGravitySymbol.Image = CType(resources.GetObject("mnusubXYCenterOfGravitySymbol.Image"),System.Drawing.Image)
        Me.mnusubXYCenterOfGravitySymbol.Name = "mnusubXYCenterOfGravitySymbol"
        Me.mnusubXYCenterOfGravitySymbol.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y),System.Windows.Forms.Keys)
        Me.mnusubXYCenterOfGravitySymbol.Size = New System.Drawing.Size(313,22)
        Me.mnusubXYCenterOfGravitySymbol.Text = "Center of Gravit&y (symbol)"
        '
        'mnuXYBarGraphType
        '
        Me.mnuXYBarGraphType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYUpwardBars, Me.mnusubXYDownwardBars, Me.mnusubXYUpAndDownBars})
        Me.mnuXYBarGraphType.Name = "mnuXYBarGraphType"
        Me.mnuXYBarGraphType.Size = New System.Drawing.Size(294,22)
        Me.mnuXYBarGraphType.Text = "Bar Graph T&ype"
        '
        'mnusubXYUpwardBars
        '
        Me.mnusubXYUpwardBars.Image = CType(resources.GetObject("mnusubXYUpwardBars.Image"),System.Drawing.Image)
        Me.mnusubXYUpwardBars.Name = "mnusubXYUpwardBars"
        Me.mnusubXYUpwardBars.Size = New System.Drawing.Size(171,22)
        Me.mnusubXYUpwardBars.Text = "&Upward Bars"
        '
        'mnusubXYDownwardBars
        '
        Me.mnusubXYDownwardBars.Image = CType(resources.GetObject("mnusubXYDownwardBars.Image"),System.Drawing.Image)
        Me.mnusubXYDownwardBars.Name = "mnusubXYDownwardBars"
        Me.mnusubXYDownwardBars.Size = New System.Drawing.Size(171,22)
        Me.mnusubXYDownwardBars.Text = "&Downward Bars"
        '
        'mnusubXYUpAndDownBars
        '
        Me.mnusubXYUpAndDownBars.Image = CType(resources.GetObject("mnusubXYUpAndDownBars.Image"),System.Drawing.Image)
        Me.mnusubXYUpAndDownBars.Name = "mnusubXYUpAndDownBars"
        Me.mnusubXYUpAndDownBars.Size = New System.Drawing.Size(171,22)
        Me.mnusubXYUpAndDownBars.Text = "Up &and Down Bars"
        '
        'mnuXYLineFollowSide
        '
        Me.mnuXYLineFollowSide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYFollowUpperSurfaceOfLine, Me.mnusubXYFollowLowerSurfaceOfLine})
        Me.mnuXYLineFollowSide.Name = "mnuXYLineFollowSide"
        Me.mnuXYLineFollowSide.Size = New System.Drawing.Size(294,22)
        Me.mnuXYLineFollowSide.Text = "Li&ne Follow Side"
        '
        'mnusubXYFollowUpperSurfaceOfLine
        '
        Me.mnusubXYFollowUpperSurfaceOfLine.Image = CType(resources.GetObject("mnusubXYFollowUpperSurfaceOfLine.Image"),System.Drawing.Image)
        Me.mnusubXYFollowUpperSurfaceOfLine.Name = "mnusubXYFollowUpperSurfaceOfLine"
        Me.mnusubXYFollowUpperSurfaceOfLine.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T),System.Windows.Forms.Keys)
        Me.mnusubXYFollowUpperSurfaceOfLine.Size = New System.Drawing.Size(266,22)
        Me.mnusubXYFollowUpperSurfaceOfLine.Text = "Follow &Upper Surface of Line"
        '
        'mnusubXYFollowLowerSurfaceOfLine
        '
        Me.mnusubXYFollowLowerSurfaceOfLine.Image = CType(resources.GetObject("mnusubXYFollowLowerSurfaceOfLine.Image"),System.Drawing.Image)
        Me.mnusubXYFollowLowerSurfaceOfLine.Name = "mnusubXYFollowLowerSurfaceOfLine"
        Me.mnusubXYFollowLowerSurfaceOfLine.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B),System.Windows.Forms.Keys)
        Me.mnusubXYFollowLowerSurfaceOfLine.Size = New System.Drawing.Size(266,22)
        Me.mnusubXYFollowLowerSurfaceOfLine.Text = "Follow &Lower Surface of Line"
        '
        'mnuXYLineFollowDirection
        '
        Me.mnuXYLineFollowDirection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYLeftToRight, Me.mnusubXYRightToLeft})
        Me.mnuXYLineFollowDirection.Name = "mnuXYLineFollowDirection"
        Me.mnuXYLineFollowDirection.Size = New System.Drawing.Size(294,22)
        Me.mnuXYLineFollowDirection.Text = "Line &Follow Direction"
        '
        'mnusubXYLeftToRight
        '
        Me.mnusubXYLeftToRight.Image = CType(resources.GetObject("mnusubXYLeftToRight.Image"),System.Drawing.Image)
        Me.mnusubXYLeftToRight.Name = "mnusubXYLeftToRight"
        Me.mnusubXYLeftToRight.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L),System.Windows.Forms.Keys)
        Me.mnusubXYLeftToRight.Size = New System.Drawing.Size(180,22)
        Me.mnusubXYLeftToRight.Text = "&Left to Right"
        '
        'mnusubXYRightToLeft
        '
        Me.mnusubXYRightToLeft.Image = CType(resources.GetObject("mnusubXYRightToLeft.Image"),System.Drawing.Image)
        Me.mnusubXYRightToLeft.Name = "mnusubXYRightToLeft"
        Me.mnusubXYRightToLeft.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R),System.Windows.Forms.Keys)
        Me.mnusubXYRightToLeft.Size = New System.Drawing.Size(180,22)
        Me.mnusubXYRightToLeft.Text = "&Right to Left"
        '
        'mnuXYAutomaticXIncrements
        '
        Me.mnuXYAutomaticXIncrements.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYIncrementsON, Me.mnusubXYIncrementsOFF})
        Me.mnuXYAutomaticXIncrements.Name = "mnuXYAutomaticXIncrements"
        Me.mnuXYAutomaticXIncrements.Size = New System.Drawing.Size(294,22)
        Me.mnuXYAutomaticXIncrements.Text = "A&utomatic X Increments"
        '
        'mnusubXYIncrementsON
        '
        Me.mnusubXYIncrementsON.Image = CType(resources.GetObject("mnusubXYIncrementsON.Image"),System.Drawing.Image)
        Me.mnusubXYIncrementsON.Name = "mnusubXYIncrementsON"
        Me.mnusubXYIncrementsON.Size = New System.Drawing.Size(157,22)
        Me.mnusubXYIncrementsON.Text = "Increments O&N"
        '
        'mnusubXYIncrementsOFF
        '
        Me.mnusubXYIncrementsOFF.Image = CType(resources.GetObject("mnusubXYIncrementsOFF.Image"),System.Drawing.Image)
        Me.mnusubXYIncrementsOFF.Name = "mnusubXYIncrementsOFF"
        Me.mnusubXYIncrementsOFF.Size = New System.Drawing.Size(157,22)
        Me.mnusubXYIncrementsOFF.Text = "Increments O&FF"
        '
        'mnuXYChangeLineSideAndDirection
        '
        Me.mnuXYChangeLineSideAndDirection.Image = CType(resources.GetObject("mnuXYChangeLineSideAndDirection.Image"),System.Drawing.Image)
        Me.mnuXYChangeLineSideAndDirection.Name = "mnuXYChangeLineSideAndDirection"
        Me.mnuXYChangeLineSideAndDirection.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K),System.Windows.Forms.Keys)
        Me.mnuXYChangeLineSideAndDirection.Size = New System.Drawing.Size(294,22)
        Me.mnuXYChangeLineSideAndDirection.Text = "Change Line Side and &Direction"
        '
        'mnuXYClearPauseBars
        '
        Me.mnuXYClearPauseBars.Image = CType(resources.GetObject("mnuXYClearPauseBars.Image"),System.Drawing.Image)
        Me.mnuXYClearPauseBars.Name = "mnuXYClearPauseBars"
        Me.mnuXYClearPauseBars.Size = New System.Drawing.Size(294,22)
        Me.mnuXYClearPauseBars.Text = "Clear Pause &Bars"
        '
        'mnuXYSep1
        '
        Me.mnuXYSep1.Name = "mnuXYSep1"
        Me.mnuXYSep1.Size = New System.Drawing.Size(291,6)
        '
        'mnuXYSetDigitizingSpeed
        '
        Me.mnuXYSetDigitizingSpeed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYSpeed1, Me.mnusubXYSpeed2, Me.mnusubXYSpeed3, Me.mnusubXYSpeed4, Me.mnusubXYSpeed5, Me.mnuXYSep1a, Me.mnusubXYSpeed0})
        Me.mnuXYSetDigitizingSpeed.Image = CType(resources.GetObject("mnuXYSetDigitizingSpeed.Image"),System.Drawing.Image)
        Me.mnuXYSetDigitizingSpeed.Name = "mnuXYSetDigitizingSpeed"
        Me.mnuXYSetDigitizingSpeed.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetDigitizingSpeed.Text = "Set Digitizin&g Speed"
        '
        'mnusubXYSpeed1
        '
        Me.mnusubXYSpeed1.Image = CType(resources.GetObject("mnusubXYSpeed1.Image"),System.Drawing.Image)
        Me.mnusubXYSpeed1.Name = "mnusubXYSpeed1"
        Me.mnusubXYSpeed1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1),System.Windows.Forms.Keys)
        Me.mnusubXYSpeed1.Size = New System.Drawing.Size(167,22)
        Me.mnusubXYSpeed1.Text = "&1   (fast)"
        '
        'mnusubXYSpeed2
        '
        Me.mnusubXYSpeed2.Image = CType(resources.GetObject("mnusubXYSpeed2.Image"),System.Drawing.Image)
        Me.mnusubXYSpeed2.Name = "mnusubXYSpeed2"
        Me.mnusubXYSpeed2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2),System.Windows.Forms.Keys)
        Me.mnusubXYSpeed2.Size = New System.Drawing.Size(167,22)
        Me.mnusubXYSpeed2.Text = "&2"
        '
        'mnusubXYSpeed3
        '
        Me.mnusubXYSpeed3.Image = CType(resources.GetObject("mnusubXYSpeed3.Image"),System.Drawing.Image)
        Me.mnusubXYSpeed3.Name = "mnusubXYSpeed3"
        Me.mnusubXYSpeed3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3),System.Windows.Forms.Keys)
        Me.mnusubXYSpeed3.Size = New System.Drawing.Size(167,22)
        Me.mnusubXYSpeed3.Text = "&3"
        '
        'mnusubXYSpeed4
        '
        Me.mnusubXYSpeed4.Image = CType(resources.GetObject("mnusubXYSpeed4.Image"),System.Drawing.Image)
        Me.mnusubXYSpeed4.Name = "mnusubXYSpeed4"
        Me.mnusubXYSpeed4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4),System.Windows.Forms.Keys)
        Me.mnusubXYSpeed4.Size = New System.Drawing.Size(167,22)
        Me.mnusubXYSpeed4.Text = "&4"
        '
        'mnusubXYSpeed5
        '
        Me.mnusubXYSpeed5.Image = CType(resources.GetObject("mnusubXYSpeed5.Image"),System.Drawing.Image)
        Me.mnusubXYSpeed5.Name = "mnusubXYSpeed5"
        Me.mnusubXYSpeed5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5),System.Windows.Forms.Keys)
        Me.mnusubXYSpeed5.Size = New System.Drawing.Size(167,22)
        Me.mnusubXYSpeed5.Text = "&5   (slow)"
        '
        'mnuXYSep1a
        '
        Me.mnuXYSep1a.Name = "mnuXYSep1a"
        Me.mnuXYSep1a.Size = New System.Drawing.Size(164,6)
        '
        'mnusubXYSpeed0
        '
        Me.mnusubXYSpeed0.Image = My.Resources.Resources.mnuIconSpeedGauge0
        Me.mnusubXYSpeed0.Name = "mnusubXYSpeed0"
        Me.mnusubXYSpeed0.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10),System.Windows.Forms.Keys)
        Me.mnusubXYSpeed0.Size = New System.Drawing.Size(167,22)
        Me.mnusubXYSpeed0.Text = "&Turbo"
        '
        'mnuXYSetMainImageView
        '
        Me.mnuXYSetMainImageView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYView1, Me.mnusubXYView2, Me.mnusubXYView4, Me.mnusubXYView8, Me.mnusubXYView100, Me.mnuXYSep1b, Me.mnusubXYView0})
        Me.mnuXYSetMainImageView.Image = My.Resources.Resources.mnuIconZoom1
        Me.mnuXYSetMainImageView.Name = "mnuXYSetMainImageView"
        Me.mnuXYSetMainImageView.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetMainImageView.Text = "Set Main Image &View"
        '
        'mnusubXYView1
        '
        Me.mnusubXYView1.Image = CType(resources.GetObject("mnusubXYView1.Image"),System.Drawing.Image)
        Me.mnusubXYView1.Name = "mnusubXYView1"
        Me.mnusubXYView1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1),System.Windows.Forms.Keys)
        Me.mnusubXYView1.Size = New System.Drawing.Size(301,22)
        Me.mnusubXYView1.Text = "Maintain Aspect Ratio  |  &1x Zoom"
        '
        'mnusubXYView2
        '
        Me.mnusubXYView2.Image = CType(resources.GetObject("mnusubXYView2.Image"),System.Drawing.Image)
        Me.mnusubXYView2.Name = "mnusubXYView2"
        Me.mnusubXYView2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2),System.Windows.Forms.Keys)
        Me.mnusubXYView2.Size = New System.Drawing.Size(301,22)
        Me.mnusubXYView2.Text = "Maintain Aspect Ratio  |  &2x Zoom"
        '
        'mnusubXYView4
        '
        Me.mnusubXYView4.Image = CType(resources.GetObject("mnusubXYView4.Image"),System.Drawing.Image)
        Me.mnusubXYView4.Name = "mnusubXYView4"
        Me.mnusubXYView4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4),System.Windows.Forms.Keys)
        Me.mnusubXYView4.Size = New System.Drawing.Size(301,22)
        Me.mnusubXYView4.Text = "Maintain Aspect Ratio  |  &4x Zoom"
        '
        'mnusubXYView8
        '
        Me.mnusubXYView8.Image = CType(resources.GetObject("mnusubXYView8.Image"),System.Drawing.Image)
        Me.mnusubXYView8.Name = "mnusubXYView8"
        Me.mnusubXYView8.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8),System.Windows.Forms.Keys)
        Me.mnusubXYView8.Size = New System.Drawing.Size(301,22)
        Me.mnusubXYView8.Text = "Maintain Aspect Ratio  |  &8x Zoom"
        '
        'mnusubXYView100
        '
        Me.mnusubXYView100.Image = My.Resources.Resources.mnuIconZoom100
        Me.mnusubXYView100.Name = "mnusubXYView100"
        Me.mnusubXYView100.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0),System.Windows.Forms.Keys)
        Me.mnusubXYView100.Size = New System.Drawing.Size(301,22)
        Me.mnusubXYView100.Text = "Maintain Aspect Ratio  |  10&0% View"
        '
        'mnuXYSep1b
        '
        Me.mnuXYSep1b.Name = "mnuXYSep1b"
        Me.mnuXYSep1b.Size = New System.Drawing.Size(298,6)
        '
        'mnusubXYView0
        '
        Me.mnusubXYView0.Image = CType(resources.GetObject("mnusubXYView0.Image"),System.Drawing.Image)
        Me.mnusubXYView0.Name = "mnusubXYView0"
        Me.mnusubXYView0.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F),System.Windows.Forms.Keys)
        Me.mnusubXYView0.Size = New System.Drawing.Size(301,22)
        Me.mnusubXYView0.Text = "Stretch to &Fit"
        '
        'mnuXYSetDigitizingResolution
        '
        Me.mnuXYSetDigitizingResolution.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYScannerUnit1, Me.mnusubXYScannerUnit2, Me.mnusubXYScannerUnit3, Me.mnusubXYScannerUnit4, Me.mnusubXYScannerUnit5, Me.mnusubXYScannerUnit6, Me.mnusubXYScannerUnit7, Me.mnusubXYScannerUnit8, Me.mnusubXYScannerUnit9, Me.mnusubXYScannerUnit10})
        Me.mnuXYSetDigitizingResolution.Name = "mnuXYSetDigitizingResolution"
        Me.mnuXYSetDigitizingResolution.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetDigitizingResolution.Text = "Set Digitizing &Resolution"
        '
        'mnusubXYScannerUnit1
        '
        Me.mnusubXYScannerUnit1.Image = CType(resources.GetObject("mnusubXYScannerUnit1.Image"),System.Drawing.Image)
        Me.mnusubXYScannerUnit1.Name = "mnusubXYScannerUnit1"
        Me.mnusubXYScannerUnit1.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit1.Text = "  &1 Scanner Unit"
        '
        'mnusubXYScannerUnit2
        '
        Me.mnusubXYScannerUnit2.Name = "mnusubXYScannerUnit2"
        Me.mnusubXYScannerUnit2.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit2.Text = "  &2 Scanner Units"
        '
        'mnusubXYScannerUnit3
        '
        Me.mnusubXYScannerUnit3.Name = "mnusubXYScannerUnit3"
        Me.mnusubXYScannerUnit3.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit3.Text = "  &3 Scanner Units"
        '
        'mnusubXYScannerUnit4
        '
        Me.mnusubXYScannerUnit4.Name = "mnusubXYScannerUnit4"
        Me.mnusubXYScannerUnit4.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit4.Text = "  &4 Scanner Units"
        '
        'mnusubXYScannerUnit5
        '
        Me.mnusubXYScannerUnit5.Name = "mnusubXYScannerUnit5"
        Me.mnusubXYScannerUnit5.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit5.Text = "  &5 Scanner Units"
        '
        'mnusubXYScannerUnit6
        '
        Me.mnusubXYScannerUnit6.Name = "mnusubXYScannerUnit6"
        Me.mnusubXYScannerUnit6.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit6.Text = "  &6 Scanner Units"
        '
        'mnusubXYScannerUnit7
        '
        Me.mnusubXYScannerUnit7.Name = "mnusubXYScannerUnit7"
        Me.mnusubXYScannerUnit7.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit7.Text = "  &7 Scanner Units"
        '
        'mnusubXYScannerUnit8
        '
        Me.mnusubXYScannerUnit8.Name = "mnusubXYScannerUnit8"
        Me.mnusubXYScannerUnit8.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit8.Text = "  &8 Scanner Units"
        '
        'mnusubXYScannerUnit9
        '
        Me.mnusubXYScannerUnit9.Name = "mnusubXYScannerUnit9"
        Me.mnusubXYScannerUnit9.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit9.Text = "  &9 Scanner Units"
        '
        'mnusubXYScannerUnit10
        '
        Me.mnusubXYScannerUnit10.Image = CType(resources.GetObject("mnusubXYScannerUnit10.Image"),System.Drawing.Image)
        Me.mnusubXYScannerUnit10.Name = "mnusubXYScannerUnit10"
        Me.mnusubXYScannerUnit10.Size = New System.Drawing.Size(161,22)
        Me.mnusubXYScannerUnit10.Text = "1&0 Scanner Units"
        '
        'mnuXYSetDataEraserSize
        '
        Me.mnuXYSetDataEraserSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYEraser5, Me.mnusubXYEraser10, Me.mnusubXYEraser25, Me.mnusubXYEraser50, Me.mnusubXYEraser100, Me.mnuXYSep1c, Me.mnusubXYEraserCustom})
        Me.mnuXYSetDataEraserSize.Name = "mnuXYSetDataEraserSize"
        Me.mnuXYSetDataEraserSize.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetDataEraserSize.Text = "Set Data &Eraser and Data Shifter Size"
        '
        'mnusubXYEraser5
        '
        Me.mnusubXYEraser5.Image = My.Resources.Resources.mnuIconErase
        Me.mnusubXYEraser5.Name = "mnusubXYEraser5"
        Me.mnusubXYEraser5.Size = New System.Drawing.Size(121,22)
        Me.mnusubXYEraser5.Text = "    &5 x 5"
        '
        'mnusubXYEraser10
        '
        Me.mnusubXYEraser10.Name = "mnusubXYEraser10"
        Me.mnusubXYEraser10.Size = New System.Drawing.Size(121,22)
        Me.mnusubXYEraser10.Text = "  &10 x 10"
        '
        'mnusubXYEraser25
        '
        Me.mnusubXYEraser25.Name = "mnusubXYEraser25"
        Me.mnusubXYEraser25.Size = New System.Drawing.Size(121,22)
        Me.mnusubXYEraser25.Text = "  &25 x 25"
        '
        'mnusubXYEraser50
        '
        Me.mnusubXYEraser50.Name = "mnusubXYEraser50"
        Me.mnusubXYEraser50.Size = New System.Drawing.Size(121,22)
        Me.mnusubXYEraser50.Text = "  5&0 x 5&0"
        '
        'mnusubXYEraser100
        '
        Me.mnusubXYEraser100.Image = My.Resources.Resources.mnuIconEraseBig
        Me.mnusubXYEraser100.Name = "mnusubXYEraser100"
        Me.mnusubXYEraser100.Size = New System.Drawing.Size(121,22)
        Me.mnusubXYEraser100.Text = "100 &x 100"
        '
        'mnuXYSep1c
        '
        Me.mnuXYSep1c.Name = "mnuXYSep1c"
        Me.mnuXYSep1c.Size = New System.Drawing.Size(118,6)
        '
        'mnusubXYEraserCustom
        '
        Me.mnusubXYEraserCustom.Image = My.Resources.Resources.mnuIconEraseCustom
        Me.mnusubXYEraserCustom.Name = "mnusubXYEraserCustom"
        Me.mnusubXYEraserCustom.Size = New System.Drawing.Size(121,22)
        Me.mnusubXYEraserCustom.Text = "&Custom"
        '
        'mnuXYSetVerticalSearchWindowSize
        '
        Me.mnuXYSetVerticalSearchWindowSize.Image = CType(resources.GetObject("mnuXYSetVerticalSearchWindowSize.Image"),System.Drawing.Image)
        Me.mnuXYSetVerticalSearchWindowSize.Name = "mnuXYSetVerticalSearchWindowSize"
        Me.mnuXYSetVerticalSearchWindowSize.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W),System.Windows.Forms.Keys)
        Me.mnuXYSetVerticalSearchWindowSize.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetVerticalSearchWindowSize.Text = "Set Vertical Search &Window Size..."
        '
        'mnuXYSetSymbolSearchWindowSize
        '
        Me.mnuXYSetSymbolSearchWindowSize.Image = CType(resources.GetObject("mnuXYSetSymbolSearchWindowSize.Image"),System.Drawing.Image)
        Me.mnuXYSetSymbolSearchWindowSize.Name = "mnuXYSetSymbolSearchWindowSize"
        Me.mnuXYSetSymbolSearchWindowSize.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetSymbolSearchWindowSize.Text = "Set Symbol Search Window Si&ze..."
        '
        'mnuXYSetDataLineColor
        '
        Me.mnuXYSetDataLineColor.Image = CType(resources.GetObject("mnuXYSetDataLineColor.Image"),System.Drawing.Image)
        Me.mnuXYSetDataLineColor.Name = "mnuXYSetDataLineColor"
        Me.mnuXYSetDataLineColor.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetDataLineColor.Text = "Se&t Data Line Color..."
        '
        'mnuXYSep2
        '
        Me.mnuXYSep2.Name = "mnuXYSep2"
        Me.mnuXYSep2.Size = New System.Drawing.Size(291,6)
        '
        'mnuXYSetScreenColors
        '
        Me.mnuXYSetScreenColors.Image = CType(resources.GetObject("mnuXYSetScreenColors.Image"),System.Drawing.Image)
        Me.mnuXYSetScreenColors.Name = "mnuXYSetScreenColors"
        Me.mnuXYSetScreenColors.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSetScreenColors.Text = "Set Screen C&olors..."
        '
        'mnuXYRelocateSetupIcons
        '
        Me.mnuXYRelocateSetupIcons.Image = My.Resources.Resources.mnuIconRelocate
        Me.mnuXYRelocateSetupIcons.Name = "mnuXYRelocateSetupIcons"
        Me.mnuXYRelocateSetupIcons.Size = New System.Drawing.Size(294,22)
        Me.mnuXYRelocateSetupIcons.Text = "Relocate Setup Icons..."
        Me.mnuXYRelocateSetupIcons.Visible = false
        '
        'mnuXYSlideAllAxisSetupIcons
        '
        Me.mnuXYSlideAllAxisSetupIcons.Image = My.Resources.Resources.mnuIconSlideXY
        Me.mnuXYSlideAllAxisSetupIcons.Name = "mnuXYSlideAllAxisSetupIcons"
        Me.mnuXYSlideAllAxisSetupIcons.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N),System.Windows.Forms.Keys)
        Me.mnuXYSlideAllAxisSetupIcons.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSlideAllAxisSetupIcons.Text = "Sli&de All Axis Setup Icons..."
        '
        'mnuXYCurrentSettingsAndImageInfo
        '
        Me.mnuXYCurrentSettingsAndImageInfo.Image = CType(resources.GetObject("mnuXYCurrentSettingsAndImageInfo.Image"),System.Drawing.Image)
        Me.mnuXYCurrentSettingsAndImageInfo.Name = "mnuXYCurrentSettingsAndImageInfo"
        Me.mnuXYCurrentSettingsAndImageInfo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I),System.Windows.Forms.Keys)
        Me.mnuXYCurrentSettingsAndImageInfo.Size = New System.Drawing.Size(294,22)
        Me.mnuXYCurrentSettingsAndImageInfo.Text = "Current Settings and Image &Info..."
        '
        'mnuXYSep3
        '
        Me.mnuXYSep3.Name = "mnuXYSep3"
        Me.mnuXYSep3.Size = New System.Drawing.Size(291,6)
        '
        'mnuXYCopyScreenImage
        '
        Me.mnuXYCopyScreenImage.Image = CType(resources.GetObject("mnuXYCopyScreenImage.Image"),System.Drawing.Image)
        Me.mnuXYCopyScreenImage.Name = "mnuXYCopyScreenImage"
        Me.mnuXYCopyScreenImage.Size = New System.Drawing.Size(294,22)
        Me.mnuXYCopyScreenImage.Text = "Copy Screen Ima&ge to Clipboard"
        '
        'mnuXYSep4
        '
        Me.mnuXYSep4.Name = "mnuXYSep4"
        Me.mnuXYSep4.Size = New System.Drawing.Size(291,6)
        '
        'mnuXYAdjust
        '
        Me.mnuXYAdjust.Image = My.Resources.Resources.mnuIconAdjustX
        Me.mnuXYAdjust.Name = "mnuXYAdjust"
        Me.mnuXYAdjust.Size = New System.Drawing.Size(294,22)
        Me.mnuXYAdjust.Text = "&Adjust X Data Spacing..."
        '
        'mnuXYSaveCurrentxyData
        '
        Me.mnuXYSaveCurrentxyData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubXYToClipboard, Me.mnusubXYToFile})
        Me.mnuXYSaveCurrentxyData.Image = My.Resources.Resources.mnuIconSave
        Me.mnuXYSaveCurrentxyData.Name = "mnuXYSaveCurrentxyData"
        Me.mnuXYSaveCurrentxyData.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSaveCurrentxyData.Text = "&Save Current (x,y) Data"
        '
        'mnusubXYToClipboard
        '
        Me.mnusubXYToClipboard.Image = CType(resources.GetObject("mnusubXYToClipboard.Image"),System.Drawing.Image)
        Me.mnusubXYToClipboard.Name = "mnusubXYToClipboard"
        Me.mnusubXYToClipboard.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C),System.Windows.Forms.Keys)
        Me.mnusubXYToClipboard.Size = New System.Drawing.Size(191,22)
        Me.mnusubXYToClipboard.Text = "to &Clipboard..."
        '
        'mnusubXYToFile
        '
        Me.mnusubXYToFile.Image = CType(resources.GetObject("mnusubXYToFile.Image"),System.Drawing.Image)
        Me.mnusubXYToFile.Name = "mnusubXYToFile"
        Me.mnusubXYToFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S),System.Windows.Forms.Keys)
        Me.mnusubXYToFile.Size = New System.Drawing.Size(191,22)
        Me.mnusubXYToFile.Text = "to &File..."
        '
        'mnuXYClearCurrentxyData
        '
        Me.mnuXYClearCurrentxyData.Image = CType(resources.GetObject("mnuXYClearCurrentxyData.Image"),System.Drawing.Image)
        Me.mnuXYClearCurrentxyData.Name = "mnuXYClearCurrentxyData"
        Me.mnuXYClearCurrentxyData.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D),System.Windows.Forms.Keys)
        Me.mnuXYClearCurrentxyData.Size = New System.Drawing.Size(294,22)
        Me.mnuXYClearCurrentxyData.Text = "&Clear Current (x,y) Data"
        '
        'mnuXYSep5
        '
        Me.mnuXYSep5.Name = "mnuXYSep5"
        Me.mnuXYSep5.Size = New System.Drawing.Size(291,6)
        '
        'mnuXYSaveAxisSetupParameters
        '
        Me.mnuXYSaveAxisSetupParameters.Image = CType(resources.GetObject("mnuXYSaveAxisSetupParameters.Image"),System.Drawing.Image)
        Me.mnuXYSaveAxisSetupParameters.Name = "mnuXYSaveAxisSetupParameters"
        Me.mnuXYSaveAxisSetupParameters.Size = New System.Drawing.Size(294,22)
        Me.mnuXYSaveAxisSetupParameters.Text = "Save A&xis Setup Parameters..."
        '
        'mnuXYLoadAxisSetupParameters
        '
        Me.mnuXYLoadAxisSetupParameters.Image = CType(resources.GetObject("mnuXYLoadAxisSetupParameters.Image"),System.Drawing.Image)
        Me.mnuXYLoadAxisSetupParameters.Name = "mnuXYLoadAxisSetupParameters"
        Me.mnuXYLoadAxisSetupParameters.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A),System.Windows.Forms.Keys)
        Me.mnuXYLoadAxisSetupParameters.Size = New System.Drawing.Size(294,22)
        Me.mnuXYLoadAxisSetupParameters.Text = "&Load Axis Setup Parameters..."
        '
        'mnuXYDelete
        '
        Me.mnuXYDelete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuXYDeletePoint})
        Me.mnuXYDelete.Name = "mnuXYDelete"
        Me.mnuXYDelete.Size = New System.Drawing.Size(52,20)
        Me.mnuXYDelete.Text = "&Delete"
        '
        'mnuXYDeletePoint
        '
        Me.mnuXYDeletePoint.Image = CType(resources.GetObject("mnuXYDeletePoint.Image"),System.Drawing.Image)
        Me.mnuXYDeletePoint.Name = "mnuXYDeletePoint"
        Me.mnuXYDeletePoint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z),System.Windows.Forms.Keys)
        Me.mnuXYDeletePoint.Size = New System.Drawing.Size(284,22)
        Me.mnuXYDeletePoint.Text = "&Delete Preceding Digitized Point"
        '
        'mnuXYPause
        '
        Me.mnuXYPause.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuXYPauseAutomaticDigitizing})
        Me.mnuXYPause.Name = "mnuXYPause"
        Me.mnuXYPause.Size = New System.Drawing.Size(50,20)
        Me.mnuXYPause.Text = "&Pause"
        '
        'mnuXYPauseAutomaticDigitizing
        '
        Me.mnuXYPauseAutomaticDigitizing.Image = CType(resources.GetObject("mnuXYPauseAutomaticDigitizing.Image"),System.Drawing.Image)
        Me.mnuXYPauseAutomaticDigitizing.Name = "mnuXYPauseAutomaticDigitizing"
        Me.mnuXYPauseAutomaticDigitizing.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P),System.Windows.Forms.Keys)
        Me.mnuXYPauseAutomaticDigitizing.Size = New System.Drawing.Size(393,22)
        Me.mnuXYPauseAutomaticDigitizing.Text = "&Pause Automatic Digitizing | Switch to Manual Mode"
        '
        'mnuXYHelp
        '
        Me.mnuXYHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuXYDigitizingHelp, Me.mnuXYCustomerSupport})
        Me.mnuXYHelp.Name = "mnuXYHelp"
        Me.mnuXYHelp.Size = New System.Drawing.Size(44,20)
        Me.mnuXYHelp.Text = "&Help"
        '
        'mnuXYDigitizingHelp
        '
        Me.mnuXYDigitizingHelp.Image = CType(resources.GetObject("mnuXYDigitizingHelp.Image"),System.Drawing.Image)
        Me.mnuXYDigitizingHelp.Name = "mnuXYDigitizingHelp"
        Me.mnuXYDigitizingHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuXYDigitizingHelp.Size = New System.Drawing.Size(205,22)
        Me.mnuXYDigitizingHelp.Text = "(x,y) Digitizing &Help..."
        '
        'mnuXYCustomerSupport
        '
        Me.mnuXYCustomerSupport.Image = CType(resources.GetObject("mnuXYCustomerSupport.Image"),System.Drawing.Image)
        Me.mnuXYCustomerSupport.Name = "mnuXYCustomerSupport"
        Me.mnuXYCustomerSupport.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuXYCustomerSupport.Size = New System.Drawing.Size(205,22)
        Me.mnuXYCustomerSupport.Text = "&Customer Support..."
        '
        'mnuXYExit
        '
        Me.mnuXYExit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuXYExitToGraphingScreen, Me.mnuXYExitToMainMenu, Me.mnuXYExitAutoMode})
        Me.mnuXYExit.Name = "mnuXYExit"
        Me.mnuXYExit.Size = New System.Drawing.Size(37,20)
        Me.mnuXYExit.Text = "E&xit"
        '
        'mnuXYExitToGraphingScreen
        '
        Me.mnuXYExitToGraphingScreen.Image = My.Resources.Resources.mnuIconGraph
        Me.mnuXYExitToGraphingScreen.Name = "mnuXYExitToGraphingScreen"
        Me.mnuXYExitToGraphingScreen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G),System.Windows.Forms.Keys)
        Me.mnuXYExitToGraphingScreen.Size = New System.Drawing.Size(317,22)
        Me.mnuXYExitToGraphingScreen.Text = "Exit Digitizing... go to &Graphing Screen"
        '
        'mnuXYExitToMainMenu
        '
        Me.mnuXYExitToMainMenu.Image = My.Resources.Resources.mnuIconMain
        Me.mnuXYExitToMainMenu.Name = "mnuXYExitToMainMenu"
        Me.mnuXYExitToMainMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X),System.Windows.Forms.Keys)
        Me.mnuXYExitToMainMenu.Size = New System.Drawing.Size(317,22)
        Me.mnuXYExitToMainMenu.Text = "E&xit Digitizing... go to Main Menu"
        '
        'mnuXYExitAutoMode
        '
        Me.mnuXYExitAutoMode.Image = My.Resources.Resources.mnuIconExit
        Me.mnuXYExitAutoMode.Name = "mnuXYExitAutoMode"
        Me.mnuXYExitAutoMode.Size = New System.Drawing.Size(317,22)
        Me.mnuXYExitAutoMode.Text = "E&xit Automatic Mode"
        '
        'tbrXY
        '
        Me.tbrXY.BackgroundImage = My.Resources.Resources.tbrbkg
        Me.tbrXY.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tbrXY.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbrXY.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrXYToClipboard, Me.tbrXYToFile, Me.tbrXYClearCurrentxyData, Me.tbrXYAdjust, Me.tbrXYShift, Me.tbrXYSep1, Me.tbrXYFollowUpperSurfaceOfLine, Me.tbrXYFollowLowerSurfaceOfLine, Me.tbrXYLeftToRight, Me.tbrXYRightToLeft, Me.tbrXYSep2, Me.tbrXYSetDigitizingSpeed, Me.tbrXYSetMainImageView, Me.tbrXYSep3, Me.tbrXYDeletePoint, Me.tbrXYPauseAutomaticDigitizing, Me.tbrXYSep4, Me.tbrXYDigitizingHelp, Me.tbrXYDpi})
        Me.tbrXY.Location = New System.Drawing.Point(0,24)
        Me.tbrXY.Name = "tbrXY"
        Me.tbrXY.Size = New System.Drawing.Size(784,25)
        Me.tbrXY.TabIndex = 1
        Me.tbrXY.Text = "XY Toolbar"
        '
        'tbrXYToClipboard
        '
        Me.tbrXYToClipboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYToClipboard.Image = CType(resources.GetObject("tbrXYToClipboard.Image"),System.Drawing.Image)
        Me.tbrXYToClipboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYToClipboard.Name = "tbrXYToClipboard"
        Me.tbrXYToClipboard.Size = New System.Drawing.Size(23,22)
        Me.tbrXYToClipboard.Text = "Copy (x,y) Data to Clipboard"
        '
        'tbrXYToFile
        '
        Me.tbrXYToFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYToFile.Image = CType(resources.GetObject("tbrXYToFile.Image"),System.Drawing.Image)
        Me.tbrXYToFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYToFile.Name = "tbrXYToFile"
        Me.tbrXYToFile.Size = New System.Drawing.Size(23,22)
        Me.tbrXYToFile.Text = "Save (x,y) Data"
        '
        'tbrXYClearCurrentxyData
        '
        Me.tbrXYClearCurrentxyData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYClearCurrentxyData.Image = My.Resources.Resources.mnuIconClear
        Me.tbrXYClearCurrentxyData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYClearCurrentxyData.Name = "tbrXYClearCurrentxyData"
        Me.tbrXYClearCurrentxyData.Size = New System.Drawing.Size(23,22)
        Me.tbrXYClearCurrentxyData.Text = "Clear Current (x,y) Data"
        '
        'tbrXYAdjust
        '
        Me.tbrXYAdjust.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYAdjust.Image = My.Resources.Resources.mnuIconAdjustX
        Me.tbrXYAdjust.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYAdjust.Name = "tbrXYAdjust"
        Me.tbrXYAdjust.Size = New System.Drawing.Size(23,22)
        Me.tbrXYAdjust.Text = "Adjust X Data Spacing"
        '
        'tbrXYShift
        '
        Me.tbrXYShift.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYShift.Image = My.Resources.Resources.mnuIconShift
        Me.tbrXYShift.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYShift.Name = "tbrXYShift"
        Me.tbrXYShift.Size = New System.Drawing.Size(23,22)
        Me.tbrXYShift.Text = "Shift Data Vertically"
        '
        'tbrXYSep1
        '
        Me.tbrXYSep1.Name = "tbrXYSep1"
        Me.tbrXYSep1.Size = New System.Drawing.Size(6,25)
        '
        'tbrXYFollowUpperSurfaceOfLine
        '
        Me.tbrXYFollowUpperSurfaceOfLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYFollowUpperSurfaceOfLine.Image = CType(resources.GetObject("tbrXYFollowUpperSurfaceOfLine.Image"),System.Drawing.Image)
        Me.tbrXYFollowUpperSurfaceOfLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYFollowUpperSurfaceOfLine.Name = "tbrXYFollowUpperSurfaceOfLine"
        Me.tbrXYFollowUpperSurfaceOfLine.Size = New System.Drawing.Size(23,22)
        Me.tbrXYFollowUpperSurfaceOfLine.Text = "Follow Upper Surface of Line"
        '
        'tbrXYFollowLowerSurfaceOfLine
        '
        Me.tbrXYFollowLowerSurfaceOfLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYFollowLowerSurfaceOfLine.Image = CType(resources.GetObject("tbrXYFollowLowerSurfaceOfLine.Image"),System.Drawing.Image)
        Me.tbrXYFollowLowerSurfaceOfLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYFollowLowerSurfaceOfLine.Name = "tbrXYFollowLowerSurfaceOfLine"
        Me.tbrXYFollowLowerSurfaceOfLine.Size = New System.Drawing.Size(23,22)
        Me.tbrXYFollowLowerSurfaceOfLine.Text = "Follow Lower Surface of Line"
        '
        'tbrXYLeftToRight
        '
        Me.tbrXYLeftToRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYLeftToRight.Image = CType(resources.GetObject("tbrXYLeftToRight.Image"),System.Drawing.Image)
        Me.tbrXYLeftToRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYLeftToRight.Name = "tbrXYLeftToRight"
        Me.tbrXYLeftToRight.Size = New System.Drawing.Size(23,22)
        Me.tbrXYLeftToRight.Text = "Follow Line Left to Right"
        '
        'tbrXYRightToLeft
        '
        Me.tbrXYRightToLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYRightToLeft.Image = CType(resources.GetObject("tbrXYRightToLeft.Image"),System.Drawing.Image)
        Me.tbrXYRightToLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYRightToLeft.Name = "tbrXYRightToLeft"
        Me.tbrXYRightToLeft.Size = New System.Drawing.Size(23,22)
        Me.tbrXYRightToLeft.Text = "Follow Line Right to Left"
        '
        'tbrXYSep2
        '
        Me.tbrXYSep2.Name = "tbrXYSep2"
        Me.tbrXYSep2.Size = New System.Drawing.Size(6,25)
        '
        'tbrXYSetDigitizingSpeed
        '
        Me.tbrXYSetDigitizingSpeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYSetDigitizingSpeed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrXYSpeed1, Me.tbrXYSpeed2, Me.tbrXYSpeed3, Me.tbrXYSpeed4, Me.tbrXYSpeed5, Me.tbrXYSep1a, Me.tbrXYSpeed0})
        Me.tbrXYSetDigitizingSpeed.Image = CType(resources.GetObject("tbrXYSetDigitizingSpeed.Image"),System.Drawing.Image)
        Me.tbrXYSetDigitizingSpeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYSetDigitizingSpeed.Name = "tbrXYSetDigitizingSpeed"
        Me.tbrXYSetDigitizingSpeed.Size = New System.Drawing.Size(29,22)
        Me.tbrXYSetDigitizingSpeed.Text = "Digitizing Speed"
        '
        'tbrXYSpeed1
        '
        Me.tbrXYSpeed1.Image = CType(resources.GetObject("tbrXYSpeed1.Image"),System.Drawing.Image)
        Me.tbrXYSpeed1.Name = "tbrXYSpeed1"
        Me.tbrXYSpeed1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1),System.Windows.Forms.Keys)
        Me.tbrXYSpeed1.Size = New System.Drawing.Size(167,22)
        Me.tbrXYSpeed1.Text = "&1   (fast)"
        '
        'tbrXYSpeed2
        '
        Me.tbrXYSpeed2.Image = CType(resources.GetObject("tbrXYSpeed2.Image"),System.Drawing.Image)
        Me.tbrXYSpeed2.Name = "tbrXYSpeed2"
        Me.tbrXYSpeed2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2),System.Windows.Forms.Keys)
        Me.tbrXYSpeed2.Size = New System.Drawing.Size(167,22)
        Me.tbrXYSpeed2.Text = "&2"
        '
        'tbrXYSpeed3
        '
        Me.tbrXYSpeed3.Image = CType(resources.GetObject("tbrXYSpeed3.Image"),System.Drawing.Image)
        Me.tbrXYSpeed3.Name = "tbrXYSpeed3"
        Me.tbrXYSpeed3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3),System.Windows.Forms.Keys)
        Me.tbrXYSpeed3.Size = New System.Drawing.Size(167,22)
        Me.tbrXYSpeed3.Text = "&3"
        '
        'tbrXYSpeed4
        '
        Me.tbrXYSpeed4.Image = CType(resources.GetObject("tbrXYSpeed4.Image"),System.Drawing.Image)
        Me.tbrXYSpeed4.Name = "tbrXYSpeed4"
        Me.tbrXYSpeed4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4),System.Windows.Forms.Keys)
        Me.tbrXYSpeed4.Size = New System.Drawing.Size(167,22)
        Me.tbrXYSpeed4.Text = "&4"
        '
        'tbrXYSpeed5
        '
        Me.tbrXYSpeed5.Image = CType(resources.GetObject("tbrXYSpeed5.Image"),System.Drawing.Image)
        Me.tbrXYSpeed5.Name = "tbrXYSpeed5"
        Me.tbrXYSpeed5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5),System.Windows.Forms.Keys)
        Me.tbrXYSpeed5.Size = New System.Drawing.Size(167,22)
        Me.tbrXYSpeed5.Text = "&5   (slow)"
        '
        'tbrXYSep1a
        '
        Me.tbrXYSep1a.Name = "tbrXYSep1a"
        Me.tbrXYSep1a.Size = New System.Drawing.Size(164,6)
        '
        'tbrXYSpeed0
        '
        Me.tbrXYSpeed0.Image = My.Resources.Resources.mnuIconSpeedGauge0
        Me.tbrXYSpeed0.Name = "tbrXYSpeed0"
        Me.tbrXYSpeed0.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10),System.Windows.Forms.Keys)
        Me.tbrXYSpeed0.Size = New System.Drawing.Size(167,22)
        Me.tbrXYSpeed0.Text = "&Turbo"
        '
        'tbrXYSetMainImageView
        '
        Me.tbrXYSetMainImageView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYSetMainImageView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrXYView1, Me.tbrXYView2, Me.tbrXYView4, Me.tbrXYView8, Me.tbrXYView100, Me.tbrXYSep1b, Me.tbrXYView0})
        Me.tbrXYSetMainImageView.Image = My.Resources.Resources.mnuIconZoom1
        Me.tbrXYSetMainImageView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYSetMainImageView.Name = "tbrXYSetMainImageView"
        Me.tbrXYSetMainImageView.Size = New System.Drawing.Size(29,22)
        Me.tbrXYSetMainImageView.Text = "Main Image View"
        '
        'tbrXYView1
        '
        Me.tbrXYView1.Image = CType(resources.GetObject("tbrXYView1.Image"),System.Drawing.Image)
        Me.tbrXYView1.Name = "tbrXYView1"
        Me.tbrXYView1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1),System.Windows.Forms.Keys)
        Me.tbrXYView1.Size = New System.Drawing.Size(301,22)
        Me.tbrXYView1.Text = "Maintain Aspect Ratio  |  &1x Zoom"
        '
        'tbrXYView2
        '
        Me.tbrXYView2.Image = CType(resources.GetObject("tbrXYView2.Image"),System.Drawing.Image)
        Me.tbrXYView2.Name = "tbrXYView2"
        Me.tbrXYView2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2),System.Windows.Forms.Keys)
        Me.tbrXYView2.Size = New System.Drawing.Size(301,22)
        Me.tbrXYView2.Text = "Maintain Aspect Ratio  |  &2x Zoom"
        '
        'tbrXYView4
        '
        Me.tbrXYView4.Image = CType(resources.GetObject("tbrXYView4.Image"),System.Drawing.Image)
        Me.tbrXYView4.Name = "tbrXYView4"
        Me.tbrXYView4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4),System.Windows.Forms.Keys)
        Me.tbrXYView4.Size = New System.Drawing.Size(301,22)
        Me.tbrXYView4.Text = "Maintain Aspect Ratio  |  &4x Zoom"
        '
        'tbrXYView8
        '
        Me.tbrXYView8.Image = CType(resources.GetObject("tbrXYView8.Image"),System.Drawing.Image)
        Me.tbrXYView8.Name = "tbrXYView8"
        Me.tbrXYView8.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8),System.Windows.Forms.Keys)
        Me.tbrXYView8.Size = New System.Drawing.Size(301,22)
        Me.tbrXYView8.Text = "Maintain Aspect Ratio  |  &8x Zoom"
        '
        'tbrXYView100
        '
        Me.tbrXYView100.Image = My.Resources.Resources.mnuIconZoom100
        Me.tbrXYView100.Name = "tbrXYView100"
        Me.tbrXYView100.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0),System.Windows.Forms.Keys)
        Me.tbrXYView100.Size = New System.Drawing.Size(301,22)
        Me.tbrXYView100.Text = "Maintain Aspect Ratio  |  10&0% View"
        '
        'tbrXYSep1b
        '
        Me.tbrXYSep1b.Name = "tbrXYSep1b"
        Me.tbrXYSep1b.Size = New System.Drawing.Size(298,6)
        '
        'tbrXYView0
        '
        Me.tbrXYView0.Image = CType(resources.GetObject("tbrXYView0.Image"),System.Drawing.Image)
        Me.tbrXYView0.Name = "tbrXYView0"
        Me.tbrXYView0.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F),System.Windows.Forms.Keys)
        Me.tbrXYView0.Size = New System.Drawing.Size(301,22)
        Me.tbrXYView0.Text = "Stretch to &Fit"
        '
        'tbrXYSep3
        '
        Me.tbrXYSep3.Name = "tbrXYSep3"
        Me.tbrXYSep3.Size = New System.Drawing.Size(6,25)
        '
        'tbrXYDeletePoint
        '
        Me.tbrXYDeletePoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYDeletePoint.Image = CType(resources.GetObject("tbrXYDeletePoint.Image"),System.Drawing.Image)
        Me.tbrXYDeletePoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYDeletePoint.Name = "tbrXYDeletePoint"
        Me.tbrXYDeletePoint.Size = New System.Drawing.Size(23,22)
        Me.tbrXYDeletePoint.Text = "Delete Preceding Digitized Point"
        '
        'tbrXYPauseAutomaticDigitizing
        '
        Me.tbrXYPauseAutomaticDigitizing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYPauseAutomaticDigitizing.Image = CType(resources.GetObject("tbrXYPauseAutomaticDigitizing.Image"),System.Drawing.Image)
        Me.tbrXYPauseAutomaticDigitizing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYPauseAutomaticDigitizing.Name = "tbrXYPauseAutomaticDigitizing"
        Me.tbrXYPauseAutomaticDigitizing.Size = New System.Drawing.Size(23,22)
        Me.tbrXYPauseAutomaticDigitizing.Text = "Pause Automatic Digitizing | Switch to Manual Mode"
        '
        'tbrXYSep4
        '
        Me.tbrXYSep4.Name = "tbrXYSep4"
        Me.tbrXYSep4.Size = New System.Drawing.Size(6,25)
        '
        'tbrXYDigitizingHelp
        '
        Me.tbrXYDigitizingHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYDigitizingHelp.Image = CType(resources.GetObject("tbrXYDigitizingHelp.Image"),System.Drawing.Image)
        Me.tbrXYDigitizingHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYDigitizingHelp.Name = "tbrXYDigitizingHelp"
        Me.tbrXYDigitizingHelp.Size = New System.Drawing.Size(23,22)
        Me.tbrXYDigitizingHelp.Text = "(x,y) Digitizing Help"
        '
        'tbrXYDpi
        '
        Me.tbrXYDpi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrXYDpi.Image = My.Resources.Resources.mnuIconDpi
        Me.tbrXYDpi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrXYDpi.Name = "tbrXYDpi"
        Me.tbrXYDpi.Size = New System.Drawing.Size(23,22)
        Me.tbrXYDpi.Text = "System Display dpi Warning"
        '
        'OpenImageDialogXY
        '
        Me.OpenImageDialogXY.AddExtension = false
        Me.OpenImageDialogXY.CheckFileExists = false
        Me.OpenImageDialogXY.CheckPathExists = false
        Me.OpenImageDialogXY.DefaultExt = Nothing
        Me.OpenImageDialogXY.FileName = ""
        Me.OpenImageDialogXY.Filter = ""
        Me.OpenImageDialogXY.FilterIndex = 0
        Me.OpenImageDialogXY.InitialDirectory = Nothing
        Me.OpenImageDialogXY.MultiSelect = false
        Me.OpenImageDialogXY.ReadOnlyChecked = false
        Me.OpenImageDialogXY.RestoreDirectory = false
        Me.OpenImageDialogXY.ShowHelp = false
        Me.OpenImageDialogXY.ShowReadOnly = true
        Me.OpenImageDialogXY.Tag = Nothing
        Me.OpenImageDialogXY.Title = Nothing
        Me.OpenImageDialogXY.ValidateNames = true
        '
        'ButtonXYDigitize
        '
        Me.ButtonXYDigitize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ButtonXYDigitize.Location = New System.Drawing.Point(585, 490)
        Me.ButtonXYDigitize.Name = "ButtonXYDigitize"
        Me.ButtonXYDigitize.Size = New System.Drawing.Size(198, 71)
        Me.ButtonXYDigitize.TabIndex = 3
        Me.ButtonXYDigitize.Text = "Digitize"
        Me.ButtonXYDigitize.UseVisualStyleBackColor = True
        '
        'PanelXYStatusBkg
        '
        Me.PanelXYStatusBkg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PanelXYStatusBkg.BackColor = System.Drawing.Color.FromArgb(CType(CType(191,Byte),Integer), CType(CType(191,Byte),Integer), CType(CType(191,Byte),Integer))
        Me.PanelXYStatusBkg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelXYStatusBkg.Controls.Add(Me.PictureBoxXYModeArrow)
        Me.PanelXYStatusBkg.Controls.Add(Me.PictureBoxXYMode)
        Me.PanelXYStatusBkg.Location = New System.Drawing.Point(585, 438)
        Me.PanelXYStatusBkg.Name = "PanelXYStatusBkg"
        Me.PanelXYStatusBkg.Size = New System.Drawing.Size(198, 50)
        Me.PanelXYStatusBkg.TabIndex = 7
        '
        'PictureBoxXYModeArrow
        '
        Me.PictureBoxXYModeArrow.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxXYModeArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYModeArrow.Location = New System.Drawing.Point(8, 0)
        Me.PictureBoxXYModeArrow.Name = "PictureBoxXYModeArrow"
        Me.PictureBoxXYModeArrow.Size = New System.Drawing.Size(52, 48)
        Me.PictureBoxXYModeArrow.TabIndex = 1
        Me.PictureBoxXYModeArrow.TabStop = false
        Me.PictureBoxXYModeArrow.Visible = false
        '
        'PictureBoxXYMode
        '
        Me.PictureBoxXYMode.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxXYMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxXYMode.Location = New System.Drawing.Point(66, 0)
        Me.PictureBoxXYMode.Name = "PictureBoxXYMode"
        Me.PictureBoxXYMode.Size = New System.Drawing.Size(64, 48)
        Me.PictureBoxXYMode.TabIndex = 0
        Me.PictureBoxXYMode.TabStop = false
        Me.PictureBoxXYMode.Visible = false
        '
        'PanelXYMessageMain
        '
        Me.PanelXYMessageMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PanelXYMessageMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelXYMessageMain.Controls.Add(Me.ButtonXYAdd)
        Me.PanelXYMessageMain.Controls.Add(Me.LabelXYCrosshairColor)
        Me.PanelXYMessageMain.Controls.Add(Me.LabelXYCrosshairCoor)
        Me.PanelXYMessageMain.Controls.Add(Me.LabelXYMessageMain)
        Me.PanelXYMessageMain.Location = New System.Drawing.Point(1, 490)
        Me.PanelXYMessageMain.Name = "PanelXYMessageMain"
        Me.PanelXYMessageMain.Size = New System.Drawing.Size(582, 71)
        Me.PanelXYMessageMain.TabIndex = 8
        Me.PanelXYMessageMain.Visible = false
        '
        'ButtonXYAdd
        '
        Me.ButtonXYAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ButtonXYAdd.FlatAppearance.BorderSize = 0
        Me.ButtonXYAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYAdd.Image = My.Resources.Resources.btnXYAdd
        Me.ButtonXYAdd.Location = New System.Drawing.Point(527, 39)
        Me.ButtonXYAdd.Name = "ButtonXYAdd"
        Me.ButtonXYAdd.Size = New System.Drawing.Size(50, 30)
        Me.ButtonXYAdd.TabIndex = 4
        Me.ButtonXYAdd.TabStop = false
        Me.ButtonXYAdd.UseVisualStyleBackColor = True
        Me.ButtonXYAdd.Visible = false
        '
        'LabelXYCrosshairColor
        '
        Me.LabelXYCrosshairColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.LabelXYCrosshairColor.AutoSize = true
        Me.LabelXYCrosshairColor.BackColor = System.Drawing.Color.Transparent
        Me.LabelXYCrosshairColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCrosshairColor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelXYCrosshairColor.Location = New System.Drawing.Point(58, 46)
        Me.LabelXYCrosshairColor.Name = "LabelXYCrosshairColor"
        Me.LabelXYCrosshairColor.Size = New System.Drawing.Size(23, 29)
        Me.LabelXYCrosshairColor.TabIndex = 2
        Me.LabelXYCrosshairColor.Text = "•"
        Me.LabelXYCrosshairColor.Visible = false
        '
        'LabelXYCrosshairCoor
        '
        Me.LabelXYCrosshairCoor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.LabelXYCrosshairCoor.AutoSize = true
        Me.LabelXYCrosshairCoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCrosshairCoor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelXYCrosshairCoor.Location = New System.Drawing.Point(0, 53)
        Me.LabelXYCrosshairCoor.Name = "LabelXYCrosshairCoor"
        Me.LabelXYCrosshairCoor.Size = New System.Drawing.Size(60, 13)
        Me.LabelXYCrosshairCoor.TabIndex = 1
        Me.LabelXYCrosshairCoor.Text = "(x,y)  | color"
        Me.LabelXYCrosshairCoor.Visible = false
        '
        'LabelXYMessageMain
        '
        Me.LabelXYMessageMain.BackColor = System.Drawing.SystemColors.Control
        Me.LabelXYMessageMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelXYMessageMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYMessageMain.Location = New System.Drawing.Point(0, 0)
        Me.LabelXYMessageMain.Name = "LabelXYMessageMain"
        Me.LabelXYMessageMain.Size = New System.Drawing.Size(580, 69)
        Me.LabelXYMessageMain.TabIndex = 0
        Me.LabelXYMessageMain.Text = "LabelXYMessageMain" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(inside PanelXYMessageMain)"
        Me.LabelXYMessageMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelXYMessageMain.Visible = false
        '
        'ButtonXYErase
        '
        Me.ButtonXYErase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ButtonXYErase.FlatAppearance.BorderSize = 0
        Me.ButtonXYErase.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYErase.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonXYErase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonXYErase.Image = My.Resources.Resources.btnXYErase
        Me.ButtonXYErase.Location = New System.Drawing.Point(40, 39)
        Me.ButtonXYErase.Name = "ButtonXYErase"
        Me.ButtonXYErase.Size = New System.Drawing.Size(50, 30)
        Me.ButtonXYErase.TabIndex = 4
        Me.ButtonXYErase.TabStop = false
        Me.ButtonXYErase.UseVisualStyleBackColor = True
        Me.ButtonXYErase.Visible = false
        '
        'IconYmax
        '
        Me.IconYmax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconYmax.BackColor = System.Drawing.Color.Transparent
        Me.IconYmax.Image = CType(resources.GetObject("IconYmax.Image"),System.Drawing.Image)
        Me.IconYmax.Location = New System.Drawing.Point(134, 394)
        Me.IconYmax.Name = "IconYmax"
        Me.IconYmax.Size = New System.Drawing.Size(45, 45)
        Me.IconYmax.TabIndex = 3
        Me.IconYmax.TabStop = false
        Me.IconYmax.Tag = ""
        Me.IconYmax.Visible = false
        '
        'GridXYData
        '
        Me.GridXYData.AllowUserToAddRows = false
        Me.GridXYData.AllowUserToDeleteRows = false
        Me.GridXYData.AllowUserToResizeColumns = false
        Me.GridXYData.AllowUserToResizeRows = false
        Me.GridXYData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GridXYData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridXYData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.GridXYData.ColumnHeadersHeight = 20
        Me.GridXYData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridXYData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XValue, Me.YValue})
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridXYData.DefaultCellStyle = DataGridViewCellStyle41
        Me.GridXYData.Location = New System.Drawing.Point(600, 280)
        Me.GridXYData.MultiSelect = false
        Me.GridXYData.Name = "GridXYData"
        Me.GridXYData.ReadOnly = true
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridXYData.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.GridXYData.RowHeadersWidth = 52
        Me.GridXYData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridXYData.RowTemplate.Height = 16
        Me.GridXYData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridXYData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridXYData.Size = New System.Drawing.Size(198, 186)
        Me.GridXYData.TabIndex = 6
        Me.GridXYData.TabStop = false
        Me.GridXYData.Visible = false
        '
        'XValue
        '
        Me.XValue.HeaderText = "X:"
        Me.XValue.Name = "XValue"
        Me.XValue.ReadOnly = true
        Me.XValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.XValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XValue.ToolTipText = "X Value"
        Me.XValue.Width = 72
        '
        'YValue
        '
        Me.YValue.HeaderText = "Y:"
        Me.YValue.Name = "YValue"
        Me.YValue.ReadOnly = true
        Me.YValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.YValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YValue.ToolTipText = "Y Value"
        Me.YValue.Width = 72
        '
        'GridXYSetup
        '
        Me.GridXYSetup.AllowUserToAddRows = false
        Me.GridXYSetup.AllowUserToDeleteRows = false
        Me.GridXYSetup.AllowUserToResizeColumns = false
        Me.GridXYSetup.AllowUserToResizeRows = false
        Me.GridXYSetup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GridXYSetup.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridXYSetup.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridXYSetup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.GridXYSetup.ColumnHeadersHeight = 20
        Me.GridXYSetup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridXYSetup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XPos, Me.YPos, Me.XYValue})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridXYSetup.DefaultCellStyle = DataGridViewCellStyle31
        Me.GridXYSetup.Location = New System.Drawing.Point(585, 250)
        Me.GridXYSetup.MultiSelect = false
        Me.GridXYSetup.Name = "GridXYSetup"
        Me.GridXYSetup.ReadOnly = true
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridXYSetup.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.GridXYSetup.RowHeadersWidth = 64
        Me.GridXYSetup.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridXYSetup.RowTemplate.Height = 14
        Me.GridXYSetup.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridXYSetup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridXYSetup.Size = New System.Drawing.Size(198, 186)
        Me.GridXYSetup.TabIndex = 5
        Me.GridXYSetup.TabStop = false
        '
        'XPos
        '
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XPos.DefaultCellStyle = DataGridViewCellStyle33
        Me.XPos.HeaderText = "X Pos"
        Me.XPos.Name = "XPos"
        Me.XPos.ReadOnly = true
        Me.XPos.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.XPos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XPos.ToolTipText = "X Position"
        Me.XPos.Width = 35
        '
        'YPos
        '
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.YPos.DefaultCellStyle = DataGridViewCellStyle34
        Me.YPos.HeaderText = "Y Pos"
        Me.YPos.Name = "YPos"
        Me.YPos.ReadOnly = true
        Me.YPos.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.YPos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YPos.ToolTipText = "Y Position"
        Me.YPos.Width = 35
        '
        'XYValue
        '
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XYValue.DefaultCellStyle = DataGridViewCellStyle35
        Me.XYValue.HeaderText = "Value"
        Me.XYValue.Name = "XYValue"
        Me.XYValue.ReadOnly = true
        Me.XYValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.XYValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XYValue.ToolTipText = "Value"
        Me.XYValue.Width = 63
        '
        'PanelXYMain
        '
        Me.PanelXYMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PanelXYMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150,Byte),Integer), CType(CType(180,Byte),Integer), CType(CType(200,Byte),Integer))
        Me.PanelXYMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelXYMain.Controls.Add(Me.ImageDemoMouseCursor)
        Me.PanelXYMain.Controls.Add(Me.PanelXYCurrentValues)
        Me.PanelXYMain.Controls.Add(Me.ImageSemiAuto)
        Me.PanelXYMain.Controls.Add(Me.ShapeEraserBox)
        Me.PanelXYMain.Controls.Add(Me.IconYmax)
        Me.PanelXYMain.Controls.Add(Me.IconYmin)
        Me.PanelXYMain.Controls.Add(Me.ImageDemoArrow)
        Me.PanelXYMain.Controls.Add(Me.ShapeSymbolSearch)
        Me.PanelXYMain.Controls.Add(Me.LinepbXYPBHorizShow)
        Me.PanelXYMain.Controls.Add(Me.LinepbXYPBVertShow)
        Me.PanelXYMain.Controls.Add(Me.LinepbXYPBVert)
        Me.PanelXYMain.Controls.Add(Me.LinepbXYPBHoriz)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar0)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar1)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar2)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar3)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar4)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar5)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar6)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar7)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar8)
        Me.PanelXYMain.Controls.Add(Me.IconPauseBar9)
        Me.PanelXYMain.Controls.Add(Me.IconXmax)
        Me.PanelXYMain.Controls.Add(Me.IconDivider)
        Me.PanelXYMain.Controls.Add(Me.IconXmin)
        Me.PanelXYMain.Controls.Add(Me.IconGrid)
        Me.PanelXYMain.Controls.Add(Me.IconRTheta1)
        Me.PanelXYMain.Controls.Add(Me.IconRTheta2)
        Me.PanelXYMain.Controls.Add(Me.IconLLeft)
        Me.PanelXYMain.Controls.Add(Me.IconULim)
        Me.PanelXYMain.Controls.Add(Me.IconFlatGrid)
        Me.PanelXYMain.Controls.Add(Me.IconEnd)
        Me.PanelXYMain.Controls.Add(Me.IconData)
        Me.PanelXYMain.Controls.Add(Me.IconOrigin)
        Me.PanelXYMain.Controls.Add(Me.IconLLim)
        Me.PanelXYMain.Controls.Add(Me.IconURight)
        Me.PanelXYMain.Controls.Add(Me.IconBegin)
        Me.PanelXYMain.Controls.Add(Me.IconFlat)
        Me.PanelXYMain.Controls.Add(Me.IconColor)
        Me.PanelXYMain.Controls.Add(Me.ImageErase)
        Me.PanelXYMain.Controls.Add(Me.ImageEraseStop)
        Me.PanelXYMain.Controls.Add(Me.ImageAdd)
        Me.PanelXYMain.Controls.Add(Me.ImageAddStop)
        Me.PanelXYMain.Controls.Add(Me.ImageShift)
        Me.PanelXYMain.Controls.Add(Me.ImageShiftStop)
        Me.PanelXYMain.Controls.Add(Me.ShapeShiftBox)
        Me.PanelXYMain.Controls.Add(Me.PictureBoxXYMain)
        Me.PanelXYMain.Location = New System.Drawing.Point(0, 49)
        Me.PanelXYMain.Name = "PanelXYMain"
        Me.PanelXYMain.Size = New System.Drawing.Size(583, 439)
        Me.PanelXYMain.TabIndex = 2
        Me.PanelXYMain.Visible = false
        '
        'ImageDemoMouseCursor
        '
        Me.ImageDemoMouseCursor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageDemoMouseCursor.BackColor = System.Drawing.Color.Transparent
        Me.ImageDemoMouseCursor.Enabled = false
        Me.ImageDemoMouseCursor.Image = My.Resources.Resources.demoMouseCursor
        Me.ImageDemoMouseCursor.Location = New System.Drawing.Point(440, 363)
        Me.ImageDemoMouseCursor.Name = "ImageDemoMouseCursor"
        Me.ImageDemoMouseCursor.Size = New System.Drawing.Size(19, 26)
        Me.ImageDemoMouseCursor.TabIndex = 47
        Me.ImageDemoMouseCursor.TabStop = false
        Me.ImageDemoMouseCursor.Visible = false
        '
        'PanelXYCurrentValues
        '
        Me.PanelXYCurrentValues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PanelXYCurrentValues.BackColor = System.Drawing.SystemColors.Control
        Me.PanelXYCurrentValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelXYCurrentValues.Controls.Add(Me.ButtonXYErase)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYMessageOther)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentY)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentStatus)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentX)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentN)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentTitleY)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentTitleX)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentTitleN)
        Me.PanelXYCurrentValues.Controls.Add(Me.LabelXYCurrentTitleStatus)
        Me.PanelXYCurrentValues.Location = New System.Drawing.Point(2, 315)
        Me.PanelXYCurrentValues.Name = "PanelXYCurrentValues"
        Me.PanelXYCurrentValues.Size = New System.Drawing.Size(92, 71)
        Me.PanelXYCurrentValues.TabIndex = 0
        Me.PanelXYCurrentValues.Visible = false
        '
        'LabelXYMessageOther
        '
        Me.LabelXYMessageOther.BackColor = System.Drawing.SystemColors.Control
        Me.LabelXYMessageOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYMessageOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelXYMessageOther.Location = New System.Drawing.Point(337, 2)
        Me.LabelXYMessageOther.Name = "LabelXYMessageOther"
        Me.LabelXYMessageOther.Size = New System.Drawing.Size(198, 65)
        Me.LabelXYMessageOther.TabIndex = 9
        Me.LabelXYMessageOther.Text = "Other Message"
        Me.LabelXYMessageOther.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelXYMessageOther.Visible = false
        '
        'LabelXYCurrentY
        '
        Me.LabelXYCurrentY.BackColor = System.Drawing.Color.White
        Me.LabelXYCurrentY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelXYCurrentY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentY.Location = New System.Drawing.Point(227, 38)
        Me.LabelXYCurrentY.Name = "LabelXYCurrentY"
        Me.LabelXYCurrentY.Size = New System.Drawing.Size(104, 22)
        Me.LabelXYCurrentY.TabIndex = 8
        Me.LabelXYCurrentY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelXYCurrentStatus
        '
        Me.LabelXYCurrentStatus.BackColor = System.Drawing.SystemColors.Control
        Me.LabelXYCurrentStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentStatus.Location = New System.Drawing.Point(51, 7)
        Me.LabelXYCurrentStatus.Name = "LabelXYCurrentStatus"
        Me.LabelXYCurrentStatus.Size = New System.Drawing.Size(290, 22)
        Me.LabelXYCurrentStatus.TabIndex = 1
        Me.LabelXYCurrentStatus.Text = ">>> Contour Lower Limit... Dir/Side Changed >>>"
        Me.LabelXYCurrentStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelXYCurrentX
        '
        Me.LabelXYCurrentX.BackColor = System.Drawing.Color.White
        Me.LabelXYCurrentX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelXYCurrentX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentX.Location = New System.Drawing.Point(100, 38)
        Me.LabelXYCurrentX.Name = "LabelXYCurrentX"
        Me.LabelXYCurrentX.Size = New System.Drawing.Size(104, 22)
        Me.LabelXYCurrentX.TabIndex = 6
        Me.LabelXYCurrentX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelXYCurrentN
        '
        Me.LabelXYCurrentN.BackColor = System.Drawing.Color.White
        Me.LabelXYCurrentN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelXYCurrentN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentN.Location = New System.Drawing.Point(21, 38)
        Me.LabelXYCurrentN.Name = "LabelXYCurrentN"
        Me.LabelXYCurrentN.Size = New System.Drawing.Size(56, 22)
        Me.LabelXYCurrentN.TabIndex = 3
        Me.LabelXYCurrentN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelXYCurrentTitleY
        '
        Me.LabelXYCurrentTitleY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentTitleY.Location = New System.Drawing.Point(209, 38)
        Me.LabelXYCurrentTitleY.Name = "LabelXYCurrentTitleY"
        Me.LabelXYCurrentTitleY.Size = New System.Drawing.Size(22, 22)
        Me.LabelXYCurrentTitleY.TabIndex = 7
        Me.LabelXYCurrentTitleY.Text = "Y:"
        Me.LabelXYCurrentTitleY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelXYCurrentTitleX
        '
        Me.LabelXYCurrentTitleX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentTitleX.Location = New System.Drawing.Point(83, 38)
        Me.LabelXYCurrentTitleX.Name = "LabelXYCurrentTitleX"
        Me.LabelXYCurrentTitleX.Size = New System.Drawing.Size(22, 22)
        Me.LabelXYCurrentTitleX.TabIndex = 5
        Me.LabelXYCurrentTitleX.Text = "X:"
        Me.LabelXYCurrentTitleX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelXYCurrentTitleN
        '
        Me.LabelXYCurrentTitleN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentTitleN.Location = New System.Drawing.Point(2, 38)
        Me.LabelXYCurrentTitleN.Name = "LabelXYCurrentTitleN"
        Me.LabelXYCurrentTitleN.Size = New System.Drawing.Size(22, 22)
        Me.LabelXYCurrentTitleN.TabIndex = 2
        Me.LabelXYCurrentTitleN.Text = "N:"
        Me.LabelXYCurrentTitleN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelXYCurrentTitleStatus
        '
        Me.LabelXYCurrentTitleStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelXYCurrentTitleStatus.Location = New System.Drawing.Point(2, 7)
        Me.LabelXYCurrentTitleStatus.Name = "LabelXYCurrentTitleStatus"
        Me.LabelXYCurrentTitleStatus.Size = New System.Drawing.Size(50, 22)
        Me.LabelXYCurrentTitleStatus.TabIndex = 0
        Me.LabelXYCurrentTitleStatus.Text = "Status:"
        Me.LabelXYCurrentTitleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageSemiAuto
        '
        Me.ImageSemiAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageSemiAuto.BackColor = System.Drawing.Color.Transparent
        Me.ImageSemiAuto.Enabled = false
        Me.ImageSemiAuto.Image = My.Resources.Resources.semiArrow1
        Me.ImageSemiAuto.Location = New System.Drawing.Point(309, 323)
        Me.ImageSemiAuto.Name = "ImageSemiAuto"
        Me.ImageSemiAuto.Size = New System.Drawing.Size(16, 16)
        Me.ImageSemiAuto.TabIndex = 41
        Me.ImageSemiAuto.TabStop = false
        Me.ImageSemiAuto.Visible = false
        '
        'ShapeEraserBox
        '
        Me.ShapeEraserBox.BackColor = System.Drawing.Color.Transparent
        Me.ShapeEraserBox.BackgroundImage = My.Resources.Resources.xyEraserBox
        Me.ShapeEraserBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShapeEraserBox.Enabled = false
        Me.ShapeEraserBox.Location = New System.Drawing.Point(257, 370)
        Me.ShapeEraserBox.Name = "ShapeEraserBox"
        Me.ShapeEraserBox.Size = New System.Drawing.Size(25, 25)
        Me.ShapeEraserBox.TabIndex = 38
        Me.ShapeEraserBox.TabStop = false
        Me.ShapeEraserBox.Visible = false
        '
        'IconYmin
        '
        Me.IconYmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconYmin.BackColor = System.Drawing.Color.Transparent
        Me.IconYmin.Image = CType(resources.GetObject("IconYmin.Image"),System.Drawing.Image)
        Me.IconYmin.Location = New System.Drawing.Point(118, 394)
        Me.IconYmin.Name = "IconYmin"
        Me.IconYmin.Size = New System.Drawing.Size(45, 45)
        Me.IconYmin.TabIndex = 2
        Me.IconYmin.TabStop = false
        Me.IconYmin.Tag = ""
        Me.IconYmin.Visible = false
        '
        'ImageDemoArrow
        '
        Me.ImageDemoArrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageDemoArrow.BackColor = System.Drawing.Color.Transparent
        Me.ImageDemoArrow.Enabled = false
        Me.ImageDemoArrow.Image = My.Resources.Resources.demoArrow
        Me.ImageDemoArrow.Location = New System.Drawing.Point(288, 346)
        Me.ImageDemoArrow.Name = "ImageDemoArrow"
        Me.ImageDemoArrow.Size = New System.Drawing.Size(38, 45)
        Me.ImageDemoArrow.TabIndex = 37
        Me.ImageDemoArrow.TabStop = false
        Me.ImageDemoArrow.Visible = false
        '
        'ShapeSymbolSearch
        '
        Me.ShapeSymbolSearch.BackColor = System.Drawing.Color.Transparent
        Me.ShapeSymbolSearch.BackgroundImage = CType(resources.GetObject("ShapeSymbolSearch.BackgroundImage"),System.Drawing.Image)
        Me.ShapeSymbolSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShapeSymbolSearch.Enabled = false
        Me.ShapeSymbolSearch.Location = New System.Drawing.Point(226, 370)
        Me.ShapeSymbolSearch.Name = "ShapeSymbolSearch"
        Me.ShapeSymbolSearch.Size = New System.Drawing.Size(25, 25)
        Me.ShapeSymbolSearch.TabIndex = 36
        Me.ShapeSymbolSearch.TabStop = false
        Me.ShapeSymbolSearch.Visible = false
        '
        'LinepbXYPBHorizShow
        '
        Me.LinepbXYPBHorizShow.BackColor = System.Drawing.Color.Red
        Me.LinepbXYPBHorizShow.Enabled = false
        Me.LinepbXYPBHorizShow.Location = New System.Drawing.Point(199, 379)
        Me.LinepbXYPBHorizShow.Name = "LinepbXYPBHorizShow"
        Me.LinepbXYPBHorizShow.Size = New System.Drawing.Size(21, 3)
        Me.LinepbXYPBHorizShow.TabIndex = 35
        Me.LinepbXYPBHorizShow.TabStop = false
        Me.LinepbXYPBHorizShow.Visible = false
        '
        'LinepbXYPBVertShow
        '
        Me.LinepbXYPBVertShow.BackColor = System.Drawing.Color.Red
        Me.LinepbXYPBVertShow.Enabled = false
        Me.LinepbXYPBVertShow.Location = New System.Drawing.Point(208, 370)
        Me.LinepbXYPBVertShow.Name = "LinepbXYPBVertShow"
        Me.LinepbXYPBVertShow.Size = New System.Drawing.Size(3, 21)
        Me.LinepbXYPBVertShow.TabIndex = 34
        Me.LinepbXYPBVertShow.TabStop = false
        Me.LinepbXYPBVertShow.Visible = false
        '
        'LinepbXYPBVert
        '
        Me.LinepbXYPBVert.BackColor = System.Drawing.Color.Red
        Me.LinepbXYPBVert.Enabled = false
        Me.LinepbXYPBVert.Location = New System.Drawing.Point(183, 369)
        Me.LinepbXYPBVert.Name = "LinepbXYPBVert"
        Me.LinepbXYPBVert.Size = New System.Drawing.Size(1, 21)
        Me.LinepbXYPBVert.TabIndex = 33
        Me.LinepbXYPBVert.TabStop = false
        Me.LinepbXYPBVert.Visible = false
        '
        'LinepbXYPBHoriz
        '
        Me.LinepbXYPBHoriz.BackColor = System.Drawing.Color.Red
        Me.LinepbXYPBHoriz.Enabled = false
        Me.LinepbXYPBHoriz.Location = New System.Drawing.Point(173, 379)
        Me.LinepbXYPBHoriz.Name = "LinepbXYPBHoriz"
        Me.LinepbXYPBHoriz.Size = New System.Drawing.Size(21, 1)
        Me.LinepbXYPBHoriz.TabIndex = 32
        Me.LinepbXYPBHoriz.TabStop = false
        Me.LinepbXYPBHoriz.Visible = false
        '
        'IconPauseBar0
        '
        Me.IconPauseBar0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar0.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar0.Image = CType(resources.GetObject("IconPauseBar0.Image"),System.Drawing.Image)
        Me.IconPauseBar0.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar0.Name = "IconPauseBar0"
        Me.IconPauseBar0.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar0.TabIndex = 27
        Me.IconPauseBar0.TabStop = false
        Me.IconPauseBar0.Tag = ""
        Me.IconPauseBar0.Visible = false
        '
        'IconPauseBar1
        '
        Me.IconPauseBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar1.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar1.Image = CType(resources.GetObject("IconPauseBar1.Image"),System.Drawing.Image)
        Me.IconPauseBar1.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar1.Name = "IconPauseBar1"
        Me.IconPauseBar1.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar1.TabIndex = 26
        Me.IconPauseBar1.TabStop = false
        Me.IconPauseBar1.Tag = ""
        Me.IconPauseBar1.Visible = false
        '
        'IconPauseBar2
        '
        Me.IconPauseBar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar2.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar2.Image = CType(resources.GetObject("IconPauseBar2.Image"),System.Drawing.Image)
        Me.IconPauseBar2.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar2.Name = "IconPauseBar2"
        Me.IconPauseBar2.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar2.TabIndex = 25
        Me.IconPauseBar2.TabStop = false
        Me.IconPauseBar2.Tag = ""
        Me.IconPauseBar2.Visible = false
        '
        'IconPauseBar3
        '
        Me.IconPauseBar3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar3.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar3.Image = CType(resources.GetObject("IconPauseBar3.Image"),System.Drawing.Image)
        Me.IconPauseBar3.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar3.Name = "IconPauseBar3"
        Me.IconPauseBar3.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar3.TabIndex = 24
        Me.IconPauseBar3.TabStop = false
        Me.IconPauseBar3.Tag = ""
        Me.IconPauseBar3.Visible = false
        '
        'IconPauseBar4
        '
        Me.IconPauseBar4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar4.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar4.Image = CType(resources.GetObject("IconPauseBar4.Image"),System.Drawing.Image)
        Me.IconPauseBar4.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar4.Name = "IconPauseBar4"
        Me.IconPauseBar4.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar4.TabIndex = 23
        Me.IconPauseBar4.TabStop = false
        Me.IconPauseBar4.Tag = ""
        Me.IconPauseBar4.Visible = false
        '
        'IconPauseBar5
        '
        Me.IconPauseBar5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar5.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar5.Image = CType(resources.GetObject("IconPauseBar5.Image"),System.Drawing.Image)
        Me.IconPauseBar5.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar5.Name = "IconPauseBar5"
        Me.IconPauseBar5.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar5.TabIndex = 22
        Me.IconPauseBar5.TabStop = false
        Me.IconPauseBar5.Tag = ""
        Me.IconPauseBar5.Visible = false
        '
        'IconPauseBar6
        '
        Me.IconPauseBar6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar6.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar6.Image = CType(resources.GetObject("IconPauseBar6.Image"),System.Drawing.Image)
        Me.IconPauseBar6.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar6.Name = "IconPauseBar6"
        Me.IconPauseBar6.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar6.TabIndex = 21
        Me.IconPauseBar6.TabStop = false
        Me.IconPauseBar6.Tag = ""
        Me.IconPauseBar6.Visible = false
        '
        'IconPauseBar7
        '
        Me.IconPauseBar7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar7.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar7.Image = CType(resources.GetObject("IconPauseBar7.Image"),System.Drawing.Image)
        Me.IconPauseBar7.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar7.Name = "IconPauseBar7"
        Me.IconPauseBar7.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar7.TabIndex = 20
        Me.IconPauseBar7.TabStop = false
        Me.IconPauseBar7.Tag = ""
        Me.IconPauseBar7.Visible = false
        '
        'IconPauseBar8
        '
        Me.IconPauseBar8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar8.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar8.Image = CType(resources.GetObject("IconPauseBar8.Image"),System.Drawing.Image)
        Me.IconPauseBar8.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar8.Name = "IconPauseBar8"
        Me.IconPauseBar8.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar8.TabIndex = 19
        Me.IconPauseBar8.TabStop = false
        Me.IconPauseBar8.Tag = ""
        Me.IconPauseBar8.Visible = false
        '
        'IconPauseBar9
        '
        Me.IconPauseBar9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconPauseBar9.BackColor = System.Drawing.Color.Transparent
        Me.IconPauseBar9.Image = CType(resources.GetObject("IconPauseBar9.Image"),System.Drawing.Image)
        Me.IconPauseBar9.Location = New System.Drawing.Point(502, 394)
        Me.IconPauseBar9.Name = "IconPauseBar9"
        Me.IconPauseBar9.Size = New System.Drawing.Size(27, 45)
        Me.IconPauseBar9.TabIndex = 17
        Me.IconPauseBar9.TabStop = false
        Me.IconPauseBar9.Tag = ""
        Me.IconPauseBar9.Visible = false
        '
        'IconXmax
        '
        Me.IconXmax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconXmax.BackColor = System.Drawing.Color.Transparent
        Me.IconXmax.Image = CType(resources.GetObject("IconXmax.Image"),System.Drawing.Image)
        Me.IconXmax.Location = New System.Drawing.Point(102, 394)
        Me.IconXmax.Name = "IconXmax"
        Me.IconXmax.Size = New System.Drawing.Size(45, 45)
        Me.IconXmax.TabIndex = 1
        Me.IconXmax.TabStop = false
        Me.IconXmax.Tag = ""
        Me.IconXmax.Visible = false
        '
        'IconDivider
        '
        Me.IconDivider.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconDivider.BackColor = System.Drawing.Color.Transparent
        Me.IconDivider.Image = CType(resources.GetObject("IconDivider.Image"),System.Drawing.Image)
        Me.IconDivider.Location = New System.Drawing.Point(532, 406)
        Me.IconDivider.Name = "IconDivider"
        Me.IconDivider.Size = New System.Drawing.Size(45, 21)
        Me.IconDivider.TabIndex = 18
        Me.IconDivider.TabStop = false
        Me.IconDivider.Tag = ""
        Me.IconDivider.Visible = false
        '
        'IconXmin
        '
        Me.IconXmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconXmin.BackColor = System.Drawing.Color.Transparent
        Me.IconXmin.Image = CType(resources.GetObject("IconXmin.Image"),System.Drawing.Image)
        Me.IconXmin.Location = New System.Drawing.Point(91, 394)
        Me.IconXmin.Name = "IconXmin"
        Me.IconXmin.Size = New System.Drawing.Size(45, 45)
        Me.IconXmin.TabIndex = 0
        Me.IconXmin.TabStop = false
        Me.IconXmin.Tag = ""
        Me.IconXmin.Visible = false
        '
        'IconGrid
        '
        Me.IconGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconGrid.BackColor = System.Drawing.Color.Transparent
        Me.IconGrid.Image = CType(resources.GetObject("IconGrid.Image"),System.Drawing.Image)
        Me.IconGrid.Location = New System.Drawing.Point(38, 392)
        Me.IconGrid.Name = "IconGrid"
        Me.IconGrid.Size = New System.Drawing.Size(45, 45)
        Me.IconGrid.TabIndex = 8
        Me.IconGrid.TabStop = false
        Me.IconGrid.Tag = ""
        Me.IconGrid.Visible = false
        '
        'IconRTheta1
        '
        Me.IconRTheta1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconRTheta1.BackColor = System.Drawing.Color.Transparent
        Me.IconRTheta1.Image = CType(resources.GetObject("IconRTheta1.Image"),System.Drawing.Image)
        Me.IconRTheta1.Location = New System.Drawing.Point(207, 394)
        Me.IconRTheta1.Name = "IconRTheta1"
        Me.IconRTheta1.Size = New System.Drawing.Size(45, 45)
        Me.IconRTheta1.TabIndex = 5
        Me.IconRTheta1.TabStop = false
        Me.IconRTheta1.Tag = ""
        Me.IconRTheta1.Visible = false
        '
        'IconRTheta2
        '
        Me.IconRTheta2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconRTheta2.BackColor = System.Drawing.Color.Transparent
        Me.IconRTheta2.Image = CType(resources.GetObject("IconRTheta2.Image"),System.Drawing.Image)
        Me.IconRTheta2.Location = New System.Drawing.Point(219, 394)
        Me.IconRTheta2.Name = "IconRTheta2"
        Me.IconRTheta2.Size = New System.Drawing.Size(45, 45)
        Me.IconRTheta2.TabIndex = 28
        Me.IconRTheta2.TabStop = false
        Me.IconRTheta2.Tag = ""
        Me.IconRTheta2.Visible = false
        '
        'IconLLeft
        '
        Me.IconLLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconLLeft.BackColor = System.Drawing.Color.Transparent
        Me.IconLLeft.Image = CType(resources.GetObject("IconLLeft.Image"),System.Drawing.Image)
        Me.IconLLeft.Location = New System.Drawing.Point(375, 395)
        Me.IconLLeft.Name = "IconLLeft"
        Me.IconLLeft.Size = New System.Drawing.Size(45, 45)
        Me.IconLLeft.TabIndex = 13
        Me.IconLLeft.TabStop = false
        Me.IconLLeft.Tag = ""
        Me.IconLLeft.Visible = false
        '
        'IconULim
        '
        Me.IconULim.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconULim.BackColor = System.Drawing.Color.Transparent
        Me.IconULim.Image = CType(resources.GetObject("IconULim.Image"),System.Drawing.Image)
        Me.IconULim.Location = New System.Drawing.Point(263, 397)
        Me.IconULim.Name = "IconULim"
        Me.IconULim.Size = New System.Drawing.Size(45, 32)
        Me.IconULim.TabIndex = 9
        Me.IconULim.TabStop = false
        Me.IconULim.Tag = ""
        Me.IconULim.Visible = false
        '
        'IconFlatGrid
        '
        Me.IconFlatGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconFlatGrid.BackColor = System.Drawing.Color.Transparent
        Me.IconFlatGrid.Image = CType(resources.GetObject("IconFlatGrid.Image"),System.Drawing.Image)
        Me.IconFlatGrid.Location = New System.Drawing.Point(336, 405)
        Me.IconFlatGrid.Name = "IconFlatGrid"
        Me.IconFlatGrid.Size = New System.Drawing.Size(45, 32)
        Me.IconFlatGrid.TabIndex = 12
        Me.IconFlatGrid.TabStop = false
        Me.IconFlatGrid.Tag = ""
        Me.IconFlatGrid.Visible = false
        '
        'IconEnd
        '
        Me.IconEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconEnd.BackColor = System.Drawing.Color.Transparent
        Me.IconEnd.Image = CType(resources.GetObject("IconEnd.Image"),System.Drawing.Image)
        Me.IconEnd.Location = New System.Drawing.Point(460, 394)
        Me.IconEnd.Name = "IconEnd"
        Me.IconEnd.Size = New System.Drawing.Size(45, 45)
        Me.IconEnd.TabIndex = 16
        Me.IconEnd.TabStop = false
        Me.IconEnd.Tag = ""
        Me.IconEnd.Visible = false
        '
        'IconData
        '
        Me.IconData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconData.BackColor = System.Drawing.Color.Transparent
        Me.IconData.Image = CType(resources.GetObject("IconData.Image"),System.Drawing.Image)
        Me.IconData.Location = New System.Drawing.Point(21, 393)
        Me.IconData.Name = "IconData"
        Me.IconData.Size = New System.Drawing.Size(45, 45)
        Me.IconData.TabIndex = 7
        Me.IconData.TabStop = false
        Me.IconData.Tag = ""
        Me.IconData.Visible = false
        '
        'IconOrigin
        '
        Me.IconOrigin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconOrigin.BackColor = System.Drawing.Color.Transparent
        Me.IconOrigin.Image = CType(resources.GetObject("IconOrigin.Image"),System.Drawing.Image)
        Me.IconOrigin.Location = New System.Drawing.Point(193, 394)
        Me.IconOrigin.Name = "IconOrigin"
        Me.IconOrigin.Size = New System.Drawing.Size(45, 45)
        Me.IconOrigin.TabIndex = 4
        Me.IconOrigin.TabStop = false
        Me.IconOrigin.Tag = ""
        Me.IconOrigin.Visible = false
        '
        'IconLLim
        '
        Me.IconLLim.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconLLim.BackColor = System.Drawing.Color.Transparent
        Me.IconLLim.Image = CType(resources.GetObject("IconLLim.Image"),System.Drawing.Image)
        Me.IconLLim.Location = New System.Drawing.Point(280, 407)
        Me.IconLLim.Name = "IconLLim"
        Me.IconLLim.Size = New System.Drawing.Size(45, 32)
        Me.IconLLim.TabIndex = 10
        Me.IconLLim.TabStop = false
        Me.IconLLim.Tag = ""
        Me.IconLLim.Visible = false
        '
        'IconURight
        '
        Me.IconURight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconURight.BackColor = System.Drawing.Color.Transparent
        Me.IconURight.Image = CType(resources.GetObject("IconURight.Image"),System.Drawing.Image)
        Me.IconURight.Location = New System.Drawing.Point(396, 394)
        Me.IconURight.Name = "IconURight"
        Me.IconURight.Size = New System.Drawing.Size(45, 45)
        Me.IconURight.TabIndex = 14
        Me.IconURight.TabStop = false
        Me.IconURight.Tag = ""
        Me.IconURight.Visible = false
        '
        'IconBegin
        '
        Me.IconBegin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconBegin.BackColor = System.Drawing.Color.Transparent
        Me.IconBegin.Image = CType(resources.GetObject("IconBegin.Image"),System.Drawing.Image)
        Me.IconBegin.Location = New System.Drawing.Point(443, 393)
        Me.IconBegin.Name = "IconBegin"
        Me.IconBegin.Size = New System.Drawing.Size(45, 45)
        Me.IconBegin.TabIndex = 15
        Me.IconBegin.TabStop = false
        Me.IconBegin.Tag = ""
        Me.IconBegin.Visible = false
        '
        'IconFlat
        '
        Me.IconFlat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconFlat.BackColor = System.Drawing.Color.Transparent
        Me.IconFlat.Image = CType(resources.GetObject("IconFlat.Image"),System.Drawing.Image)
        Me.IconFlat.Location = New System.Drawing.Point(320, 395)
        Me.IconFlat.Name = "IconFlat"
        Me.IconFlat.Size = New System.Drawing.Size(45, 32)
        Me.IconFlat.TabIndex = 11
        Me.IconFlat.TabStop = false
        Me.IconFlat.Tag = ""
        Me.IconFlat.Visible = false
        '
        'IconColor
        '
        Me.IconColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.IconColor.BackColor = System.Drawing.Color.Transparent
        Me.IconColor.Image = CType(resources.GetObject("IconColor.Image"),System.Drawing.Image)
        Me.IconColor.Location = New System.Drawing.Point(6, 392)
        Me.IconColor.Name = "IconColor"
        Me.IconColor.Size = New System.Drawing.Size(45, 45)
        Me.IconColor.TabIndex = 6
        Me.IconColor.TabStop = false
        Me.IconColor.Tag = ""
        Me.IconColor.Visible = false
        '
        'ImageErase
        '
        Me.ImageErase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageErase.BackColor = System.Drawing.Color.Transparent
        Me.ImageErase.Enabled = false
        Me.ImageErase.Image = My.Resources.Resources.btnXYErase
        Me.ImageErase.Location = New System.Drawing.Point(331, 326)
        Me.ImageErase.Name = "ImageErase"
        Me.ImageErase.Size = New System.Drawing.Size(50, 30)
        Me.ImageErase.TabIndex = 39
        Me.ImageErase.TabStop = false
        Me.ImageErase.Visible = false
        '
        'ImageEraseStop
        '
        Me.ImageEraseStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageEraseStop.BackColor = System.Drawing.Color.Transparent
        Me.ImageEraseStop.Enabled = false
        Me.ImageEraseStop.Image = My.Resources.Resources.btnXYEraseStop
        Me.ImageEraseStop.Location = New System.Drawing.Point(331, 359)
        Me.ImageEraseStop.Name = "ImageEraseStop"
        Me.ImageEraseStop.Size = New System.Drawing.Size(50, 30)
        Me.ImageEraseStop.TabIndex = 40
        Me.ImageEraseStop.TabStop = false
        Me.ImageEraseStop.Visible = false
        '
        'ImageAdd
        '
        Me.ImageAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageAdd.BackColor = System.Drawing.Color.Transparent
        Me.ImageAdd.Enabled = false
        Me.ImageAdd.Image = My.Resources.Resources.btnXYAdd
        Me.ImageAdd.Location = New System.Drawing.Point(387, 326)
        Me.ImageAdd.Name = "ImageAdd"
        Me.ImageAdd.Size = New System.Drawing.Size(50, 30)
        Me.ImageAdd.TabIndex = 42
        Me.ImageAdd.TabStop = false
        Me.ImageAdd.Visible = false
        '
        'ImageAddStop
        '
        Me.ImageAddStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageAddStop.BackColor = System.Drawing.Color.Transparent
        Me.ImageAddStop.Enabled = false
        Me.ImageAddStop.Image = My.Resources.Resources.btnXYAddStop
        Me.ImageAddStop.Location = New System.Drawing.Point(387, 358)
        Me.ImageAddStop.Name = "ImageAddStop"
        Me.ImageAddStop.Size = New System.Drawing.Size(50, 30)
        Me.ImageAddStop.TabIndex = 43
        Me.ImageAddStop.TabStop = false
        Me.ImageAddStop.Visible = false
        '
        'ImageShift
        '
        Me.ImageShift.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageShift.BackColor = System.Drawing.Color.Transparent
        Me.ImageShift.Enabled = false
        Me.ImageShift.Image = My.Resources.Resources.mnuIconShift
        Me.ImageShift.Location = New System.Drawing.Point(443, 323)
        Me.ImageShift.Name = "ImageShift"
        Me.ImageShift.Size = New System.Drawing.Size(16, 16)
        Me.ImageShift.TabIndex = 44
        Me.ImageShift.TabStop = false
        Me.ImageShift.Visible = false
        '
        'ImageShiftStop
        '
        Me.ImageShiftStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ImageShiftStop.BackColor = System.Drawing.Color.Transparent
        Me.ImageShiftStop.Enabled = false
        Me.ImageShiftStop.Image = My.Resources.Resources.mnuIconShiftStop
        Me.ImageShiftStop.Location = New System.Drawing.Point(443, 345)
        Me.ImageShiftStop.Name = "ImageShiftStop"
        Me.ImageShiftStop.Size = New System.Drawing.Size(16, 16)
        Me.ImageShiftStop.TabIndex = 45
        Me.ImageShiftStop.TabStop = false
        Me.ImageShiftStop.Visible = false
        '
        'ShapeShiftBox
        '
        Me.ShapeShiftBox.BackColor = System.Drawing.Color.Transparent
        Me.ShapeShiftBox.BackgroundImage = My.Resources.Resources.xyShiftBox
        Me.ShapeShiftBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShapeShiftBox.Enabled = false
        Me.ShapeShiftBox.Location = New System.Drawing.Point(257, 339)
        Me.ShapeShiftBox.Name = "ShapeShiftBox"
        Me.ShapeShiftBox.Size = New System.Drawing.Size(25, 25)
        Me.ShapeShiftBox.TabIndex = 46
        Me.ShapeShiftBox.TabStop = false
        Me.ShapeShiftBox.Visible = false
        '
        'PictureBoxXYMain
        '
        Me.PictureBoxXYMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150,Byte),Integer), CType(CType(180,Byte),Integer), CType(CType(200,Byte),Integer))
        Me.PictureBoxXYMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxXYMain.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxXYMain.Name = "PictureBoxXYMain"
        Me.PictureBoxXYMain.Size = New System.Drawing.Size(583, 439)
        Me.PictureBoxXYMain.TabIndex = 0
        Me.PictureBoxXYMain.TabStop = false
        '
        'TimerDemoXY
        '
        Me.TimerDemoXY.Interval = 1000
        '
        'PanelXYShape1
        '
        Me.PanelXYShape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PanelXYShape1.BackgroundImage = CType(resources.GetObject("PanelXYShape1.BackgroundImage"),System.Drawing.Image)
        Me.PanelXYShape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelXYShape1.Controls.Add(Me.LinepbXYIMVert)
        Me.PanelXYShape1.Controls.Add(Me.LinepbXYIMHoriz)
        Me.PanelXYShape1.Controls.Add(Me.ImagemanXYMain)
        Me.PanelXYShape1.Location = New System.Drawing.Point(585, 49)
        Me.PanelXYShape1.Name = "PanelXYShape1"
        Me.PanelXYShape1.Size = New System.Drawing.Size(198, 198)
        Me.PanelXYShape1.TabIndex = 4
        '
        'LinepbXYIMVert
        '
        Me.LinepbXYIMVert.BackColor = System.Drawing.Color.Red
        Me.LinepbXYIMVert.Enabled = false
        Me.LinepbXYIMVert.Location = New System.Drawing.Point(98, 4)
        Me.LinepbXYIMVert.Name = "LinepbXYIMVert"
        Me.LinepbXYIMVert.Size = New System.Drawing.Size(1, 190)
        Me.LinepbXYIMVert.TabIndex = 2
        Me.LinepbXYIMVert.TabStop = false
        '
        'LinepbXYIMHoriz
        '
        Me.LinepbXYIMHoriz.BackColor = System.Drawing.Color.Red
        Me.LinepbXYIMHoriz.Enabled = false
        Me.LinepbXYIMHoriz.Location = New System.Drawing.Point(4, 98)
        Me.LinepbXYIMHoriz.Name = "LinepbXYIMHoriz"
        Me.LinepbXYIMHoriz.Size = New System.Drawing.Size(190, 1)
        Me.LinepbXYIMHoriz.TabIndex = 1
        Me.LinepbXYIMHoriz.TabStop = false
        '
        'ImagemanXYMain
        '
        Me.ImagemanXYMain.AdjustVerticalResolution = false
        Me.ImagemanXYMain.AntialiasDisplay = false
        Me.ImagemanXYMain.AsyncLoad = false
        Me.ImagemanXYMain.AutoCenter = true
        Me.ImagemanXYMain.AutoRefresh = true
        Me.ImagemanXYMain.AutoScaleMode = CType(0,DTI.ImageMan.Winforms.ScaleMode)
        Me.ImagemanXYMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150,Byte),Integer), CType(CType(180,Byte),Integer), CType(CType(200,Byte),Integer))
        Me.ImagemanXYMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ImagemanXYMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImagemanXYMain.Cursor = System.Windows.Forms.Cursors.No
        Me.ImagemanXYMain.LeftButtonBehavior = CType(0,DTI.ImageMan.Winforms.MouseFunctions)
        Me.ImagemanXYMain.Location = New System.Drawing.Point(4, 4)
        Me.ImagemanXYMain.MouseWheelBehavior = CType(0,DTI.ImageMan.Winforms.MouseWheelBehaviors)
        Me.ImagemanXYMain.MouseWheelScrollDelta = 5
        Me.ImagemanXYMain.MouseZoomPercentage = 10
        Me.ImagemanXYMain.Name = "ImagemanXYMain"
        Me.ImagemanXYMain.RightButtonBehavior = CType(0,DTI.ImageMan.Winforms.MouseFunctions)
        Me.ImagemanXYMain.ScaleMouseEventCoordinates = false
        Me.ImagemanXYMain.ScrollableOrigin = New System.Drawing.Point(0, 0)
        Me.ImagemanXYMain.ScrollableRegion = New System.Drawing.Size(0, 0)
        Me.ImagemanXYMain.Scrollbars = CType(0,DTI.ImageMan.Winforms.Scrollbars)
        Me.ImagemanXYMain.ScrollOnMouseWheel = false
        Me.ImagemanXYMain.Size = New System.Drawing.Size(190, 190)
        Me.ImagemanXYMain.TabIndex = 0
        Me.ImagemanXYMain.TabStop = false
        Me.ImagemanXYMain.ZoomLevel = 100!
        '
        'TimerScrollXY
        '
        Me.TimerScrollXY.Interval = 10
        '
        'formXY
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.ButtonXYDigitize)
        Me.Controls.Add(Me.PanelXYStatusBkg)
        Me.Controls.Add(Me.PanelXYMessageMain)
        Me.Controls.Add(Me.PanelXYShape1)
        Me.Controls.Add(Me.GridXYData)
        Me.Controls.Add(Me.GridXYSetup)
        Me.Controls.Add(Me.tbrXY)
        Me.Controls.Add(Me.mnuXY)
        Me.Controls.Add(Me.PanelXYMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MainMenuStrip = Me.mnuXY
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "formXY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UN-SCAN-IT [Digitize (x,y)]"
        Me.mnuXY.ResumeLayout(false)
        Me.mnuXY.PerformLayout
        Me.tbrXY.ResumeLayout(false)
        Me.tbrXY.PerformLayout
        Me.PanelXYStatusBkg.ResumeLayout(false)
        CType(Me.PictureBoxXYModeArrow,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBoxXYMode,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelXYMessageMain.ResumeLayout(false)
        Me.PanelXYMessageMain.PerformLayout
        CType(Me.IconYmax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridXYData,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridXYSetup,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelXYMain.ResumeLayout(false)
        CType(Me.ImageDemoMouseCursor,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelXYCurrentValues.ResumeLayout(false)
        CType(Me.ImageSemiAuto,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ShapeEraserBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconYmin,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ImageDemoArrow,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ShapeSymbolSearch,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.LinepbXYPBHorizShow,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.LinepbXYPBVertShow,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.LinepbXYPBVert,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.LinepbXYPBHoriz,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar0,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconPauseBar9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconXmax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconDivider,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconXmin,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconGrid,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconRTheta1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconRTheta2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconLLeft,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconULim,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconFlatGrid,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconEnd,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconData,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.IconOrigin,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.IconLLim,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.IconURight,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.IconBegin,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.IconFlat,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.IconColor,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.ImageErase,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.ImageEraseStop,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.ImageAdd,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.ImageAddStop,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.ImageShift,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.ImageShiftStop,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.ShapeShiftBox,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.PictureBoxXYMain,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelXYShape1.ResumeLayout(false)
        CType (Me.LinepbXYIMVert,System.ComponentModel.ISupportInitialize).EndInit
        CType (Me.LinepbXYIMHoriz,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents OpenImageDialogXY As DTI.ImageMan.Winforms.OpenImageDialog
    Friend WithEvents mnuXY As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuXYOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYPointAssignmentMethod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYUpperSurfaceOfLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYLowerSurfaceOfLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYVariableSurfaceOfLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYBothSurfacesMidLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYManualPointAssignment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYCrosshairPositionSinglePointClick As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYCrosshairPositionMultiPointDrag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYCenterOfGravitySymbol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYBarGraphType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYUpwardBars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYDownwardBars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYUpAndDownBars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYLineFollowSide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYFollowUpperSurfaceOfLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYFollowLowerSurfaceOfLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYLineFollowDirection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYAutomaticXIncrements As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYIncrementsON As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYIncrementsOFF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYChangeLineSideAndDirection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYClearPauseBars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuXYSetDigitizingSpeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYSpeed1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYSpeed2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYSpeed3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYSpeed4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYSpeed5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep1a As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnusubXYSpeed0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSetMainImageView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYView1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYView2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYView4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYView8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYView100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep1b As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnusubXYView0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSetDigitizingResolution As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYScannerUnit10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSetDataEraserSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYEraser5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYEraser10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYEraser25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYEraser50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYEraser100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep1c As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnusubXYEraserCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSetVerticalSearchWindowSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSetSymbolSearchWindowSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSetDataLineColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuXYSetScreenColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYRelocateSetupIcons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSlideAllAxisSetupIcons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYCurrentSettingsAndImageInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuXYCopyScreenImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuXYAdjust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSaveCurrentxyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYToClipboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubXYToFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYClearCurrentxyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuXYSaveAxisSetupParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYLoadAxisSetupParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYDeletePoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYPause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYPauseAutomaticDigitizing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYDigitizingHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYCustomerSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYExitToGraphingScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYExitToMainMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXYExitAutoMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXY As System.Windows.Forms.ToolStrip
    Friend WithEvents tbrXYToClipboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYToFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYClearCurrentxyData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYAdjust As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYShift As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrXYFollowUpperSurfaceOfLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYFollowLowerSurfaceOfLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYLeftToRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYRightToLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrXYSetDigitizingSpeed As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrXYSpeed1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSpeed2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSpeed3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSpeed4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSpeed5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSep1a As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrXYSpeed0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSetMainImageView As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrXYView1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYView2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYView4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYView8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYView100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSep1b As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrXYView0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrXYSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrXYDeletePoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYPauseAutomaticDigitizing As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrXYDigitizingHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrXYDpi As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelXYStatusBkg As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxXYModeArrow As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxXYMode As System.Windows.Forms.PictureBox
    Friend WithEvents PanelXYMessageMain As System.Windows.Forms.Panel
    Friend WithEvents ButtonXYAdd As System.Windows.Forms.Button
    Friend WithEvents LabelXYCrosshairColor As System.Windows.Forms.Label
    Friend WithEvents LabelXYCrosshairCoor As System.Windows.Forms.Label
    Friend WithEvents LabelXYMessageMain As System.Windows.Forms.Label
    Friend WithEvents ButtonXYErase As System.Windows.Forms.Button
    Friend WithEvents IconYmax As System.Windows.Forms.PictureBox
    Friend WithEvents GridXYData As System.Windows.Forms.DataGridView
    Friend WithEvents XValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GridXYSetup As System.Windows.Forms.DataGridView
    Friend WithEvents XPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XYValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonXYDigitize As System.Windows.Forms.Button
    Friend WithEvents PanelXYMain As System.Windows.Forms.Panel
    Friend WithEvents ImageDemoMouseCursor As System.Windows.Forms.PictureBox
    Friend WithEvents PanelXYCurrentValues As System.Windows.Forms.Panel
    Friend WithEvents LabelXYMessageOther As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentY As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentStatus As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentX As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentN As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentTitleY As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentTitleX As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentTitleN As System.Windows.Forms.Label
    Friend WithEvents LabelXYCurrentTitleStatus As System.Windows.Forms.Label
    Friend WithEvents ImageSemiAuto As System.Windows.Forms.PictureBox
    Friend WithEvents ShapeEraserBox As System.Windows.Forms.PictureBox
    Friend WithEvents IconYmin As System.Windows.Forms.PictureBox
    Friend WithEvents ImageDemoArrow As System.Windows.Forms.PictureBox
    Friend WithEvents ShapeSymbolSearch As System.Windows.Forms.PictureBox
    Friend WithEvents LinepbXYPBHorizShow As System.Windows.Forms.PictureBox
    Friend WithEvents LinepbXYPBVertShow As System.Windows.Forms.PictureBox
    Friend WithEvents LinepbXYPBVert As System.Windows.Forms.PictureBox
    Friend WithEvents LinepbXYPBHoriz As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar0 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar1 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar2 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar3 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar4 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar5 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar6 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar7 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar8 As System.Windows.Forms.PictureBox
    Friend WithEvents IconPauseBar9 As System.Windows.Forms.PictureBox
    Friend WithEvents IconXmax As System.Windows.Forms.PictureBox
    Friend WithEvents IconDivider As System.Windows.Forms.PictureBox
    Friend WithEvents IconXmin As System.Windows.Forms.PictureBox
    Friend WithEvents IconGrid As System.Windows.Forms.PictureBox
    Friend WithEvents IconRTheta1 As System.Windows.Forms.PictureBox
    Friend WithEvents IconRTheta2 As System.Windows.Forms.PictureBox
    Friend WithEvents IconLLeft As System.Windows.Forms.PictureBox
    Friend WithEvents IconULim As System.Windows.Forms.PictureBox
    Friend WithEvents IconFlatGrid As System.Windows.Forms.PictureBox
    Friend WithEvents IconEnd As System.Windows.Forms.PictureBox
    Friend WithEvents IconData As System.Windows.Forms.PictureBox
    Friend WithEvents IconOrigin As System.Windows.Forms.PictureBox
    Friend WithEvents IconLLim As System.Windows.Forms.PictureBox
    Friend WithEvents IconURight As System.Windows.Forms.PictureBox
    Friend WithEvents IconBegin As System.Windows.Forms.PictureBox
    Friend WithEvents IconFlat As System.Windows.Forms.PictureBox
    Friend WithEvents IconColor As System.Windows.Forms.PictureBox
    Friend WithEvents ImageErase As System.Windows.Forms.PictureBox
    Friend WithEvents ImageEraseStop As System.Windows.Forms.PictureBox
    Friend WithEvents ImageAdd As System.Windows.Forms.PictureBox
    Friend WithEvents ImageAddStop As System.Windows.Forms.PictureBox
    Friend WithEvents ImageShift As System.Windows.Forms.PictureBox
    Friend WithEvents ImageShiftStop As System.Windows.Forms.PictureBox
    Friend WithEvents ShapeShiftBox As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxXYMain As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTipXY As System.Windows.Forms.ToolTip
    Friend WithEvents TimerDemoXY As System.Windows.Forms.Timer
    Friend WithEvents PanelXYShape1 As System.Windows.Forms.Panel
    Friend WithEvents LinepbXYIMVert As System.Windows.Forms.PictureBox
    Friend WithEvents LinepbXYIMHoriz As System.Windows.Forms.PictureBox
    Friend WithEvents ImagemanXYMain As DTI.ImageMan.Winforms.Viewer
    Friend WithEvents TimerScrollXY As System.Windows.Forms.Timer
    Friend WithEvents TimerMemoryXY As System.Windows.Forms.Timer

End Class
