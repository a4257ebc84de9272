Partial Class formGel
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    ''' <summary>
    ''' Creates the controls declared in formGel.vb, formGel.Designer.vb and formGel.2.designer.vb.
    ''' formGel_Load lays out the panels, so only the controls inside them are placed here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTipGel = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerHighlight = New System.Windows.Forms.Timer(Me.components)
        Me.TimerScrollGel = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMemoryGel = New System.Windows.Forms.Timer(Me.components)
        Me.mnuGel = New System.Windows.Forms.MenuStrip()
        Me.tbrGel = New System.Windows.Forms.ToolStrip()
        Me.mnuGelOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelCopySegment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelDeleteSegment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelDeleteAllSegments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelAlignSegments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSlideSegments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelDrawingMethod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelLaneCloneDrawingSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSegmentCloneDrawingSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGelMWCalculationMethod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSegmentLabelPositions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelHideShowSegmentLabels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGelExpandGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSetScreenColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelCurrentSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGelCopyScreenImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSaveGelData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSaveIntensityCalibrationData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSaveSegmentPositions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelLoadSegmentPositions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAlignLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAlignRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAlignTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAlignBottom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAlignWidth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAlignHeight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelStandardDrawingMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelCloneDrawingMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAdjustNumberOfLanes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAdjustHorizontalSpacingOfLanes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAdjustNumberOfSegmentColumns = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAdjustNumberOfSegmentRows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAdjustHorizontalSpacingOfSegment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelAdjustVerticalSpacingOfSegments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelPropToLogMW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelPropToMW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelPropTo1LogMW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelPropTo1MW = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonDensityResolve = New System.Windows.Forms.Button()
        Me.ButtonDensityCopyScreen = New System.Windows.Forms.Button()
        Me.ButtonDensitySaveXY = New System.Windows.Forms.Button()
        Me.ButtonResultsSaveClip = New System.Windows.Forms.Button()
        Me.ButtonResultsBack = New System.Windows.Forms.Button()
        Me.ButtonResultsMW = New System.Windows.Forms.Button()
        Me.ButtonResultsConcent = New System.Windows.Forms.Button()
        Me.ButtonResultsNormalize = New System.Windows.Forms.Button()
        Me.ButtonResultsExpand = New System.Windows.Forms.Button()
        Me.ButtonResultsSaveFile = New System.Windows.Forms.Button()
        Me.ArrayLabelSegBox = New System.Windows.Forms.Label()
        Me.LabelGelToolsDrawMessage = New System.Windows.Forms.Label()
        Me.PanelDensityMain = New System.Windows.Forms.Panel()
        Me.LabelPictureBoxGelMain0 = New System.Windows.Forms.Label()
        Me.LabelPanelDensityMain0 = New System.Windows.Forms.Label()
        Me.PanelDensitySide = New System.Windows.Forms.Panel()
        Me.LabelPanelDensitySide0 = New System.Windows.Forms.Label()
        Me.LabelDum1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ArrayRectangleShapeSegBox = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ArrayOvalShapeSegBox = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ArrayLineShapeSegBox = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PanelACGT = New System.Windows.Forms.Panel()
        Me.LabelPanelACGT0 = New System.Windows.Forms.Label()
        Me.ArrayRectangleShapeDensitySide = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ArrayLabelDensitySide = New System.Windows.Forms.Label()
        Me.LabelDum2 = New System.Windows.Forms.Label()
        Me.PanelDensityBottom = New System.Windows.Forms.Panel()
        Me.LabelPanelDensityBottom0 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ArrayRectangleShapeDensityBottom = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ArrayRectangleShapeDensityDragBox2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ArrayRectangleShapeDensityDragBox1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ArrayLineShapeDensityBaseline = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ArrayLabelDensityPeakName = New System.Windows.Forms.Label()
        Me.ArrayLabelDensityPeakArea = New System.Windows.Forms.Label()
        Me.ArrayLineShapeDensityDragVertical2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ArrayLineShapeDensityDragVertical1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LabelDensityYmax = New System.Windows.Forms.Label()
        Me.LabelDensityYmin = New System.Windows.Forms.Label()
        Me.LabelDensityXmax = New System.Windows.Forms.Label()
        Me.LabelDensityXmin = New System.Windows.Forms.Label()
        Me.PictureBoxDensityLabel = New System.Windows.Forms.PictureBox()
        Me.PictureBoxConcentrationLabel = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMolWeightLabel = New System.Windows.Forms.PictureBox()
        Me.PictureBoxCalibrationCurveLegend = New System.Windows.Forms.PictureBox()
        Me.LabelCalibrationCurveFX = New System.Windows.Forms.Label()
        Me.LabelCalibrationCurveY = New System.Windows.Forms.Label()
        Me.LabelCalibrationCurveX = New System.Windows.Forms.Label()
        Me.ButtonGelMessageMainHelp = New System.Windows.Forms.Button()
        Me.LeftPosition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopPosition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WidthValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeightValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelNumericUpDownCloneFrom = New System.Windows.Forms.Label()
        Me.LineShapeDistance = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ButtonDistanceClose = New System.Windows.Forms.Button()
        Me.GridGelDataTemp = New System.Windows.Forms.DataGridView()
        Me.Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrGelSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RectangleShapeBackground = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ButtonDensityHelp = New System.Windows.Forms.Button()
        Me.ButtonResultsHelp = New System.Windows.Forms.Button()
        Me.PixelTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concentration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YPosition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RelMobility = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MolWeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PixelTotalPct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SegmentSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SegmentSizePct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxPixel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgPixel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineShapeRelMobYStart = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShapeRelMobYTracking = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.mnuGelHideShowYPositionLines = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelSetDigitizingSpeed = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrGelSpeed1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelSpeed0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelGelMessageResults = New System.Windows.Forms.Panel()
        Me.LabelGelMessageResults = New System.Windows.Forms.Label()
        Me.PictureBoxDensityMain = New System.Windows.Forms.PictureBox()
        Me.LabelDensityTitleArea = New System.Windows.Forms.Label()
        Me.LabelDensityTitlePeak = New System.Windows.Forms.Label()
        Me.PictureBoxDensityAreaLabels = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDensityPeakLabels = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDensityBottom = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDensitySide = New System.Windows.Forms.PictureBox()
        Me.PictureBoxACGT = New System.Windows.Forms.PictureBox()
        Me.ImageDemoMouseCursor = New System.Windows.Forms.PictureBox()
        Me.RectangleShapeTutorial4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShapeTutorial3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShapeTutorial2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShapeTutorial1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.mnusubGelLabelPositionInside = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelLabelPositionLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelLabelPositionRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelToFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelAnalysisHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelExitToMainMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelToClipboard = New System.Windows.Forms.ToolStripButton()
        Me.tbrGelToFile = New System.Windows.Forms.ToolStripButton()
        Me.tbrGelSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGelLoadSegmentPositions = New System.Windows.Forms.ToolStripButton()
        Me.tbrGelSaveSegmentPositions = New System.Windows.Forms.ToolStripButton()
        Me.tbrGelSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGelCopySegment = New System.Windows.Forms.ToolStripButton()
        Me.tbrGelDeleteSegment = New System.Windows.Forms.ToolStripButton()
        Me.tbrGelSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGelAnalysisHelp = New System.Windows.Forms.ToolStripButton()
        Me.mnuGelCustomerSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGelDpi = New System.Windows.Forms.ToolStripButton()
        Me.OpenImageDialogGel = New DTI.ImageMan.Winforms.OpenImageDialog()
        Me.PanelGelMain = New System.Windows.Forms.Panel()
        Me.PictureBoxGelMain = New System.Windows.Forms.PictureBox()
        Me.PanelGelShape1 = New System.Windows.Forms.Panel()
        Me.LinepbGelIMVert = New System.Windows.Forms.PictureBox()
        Me.LinepbGelIMHoriz = New System.Windows.Forms.PictureBox()
        Me.ImagemanGelMain = New DTI.ImageMan.Winforms.Viewer()
        Me.PanelGelStatusBkg = New System.Windows.Forms.Panel()
        Me.PictureBoxGelModeArrow = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGelMode = New System.Windows.Forms.PictureBox()
        Me.ButtonGelAnalyze = New System.Windows.Forms.Button()
        Me.PanelGelMessageMain = New System.Windows.Forms.Panel()
        Me.LabelGelCrosshairColor = New System.Windows.Forms.Label()
        Me.LabelGelCrosshairCoor = New System.Windows.Forms.Label()
        Me.LabelGelMessageMain = New System.Windows.Forms.Label()
        Me.PanelGelToolsDensity = New System.Windows.Forms.Panel()
        Me.GridGelSetup = New System.Windows.Forms.DataGridView()
        Me.GridGelResults = New System.Windows.Forms.DataGridView()
        Me.mnuGelSetMainImageView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelView1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelView2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelView4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelView8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelView100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSep1b = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusubGelView0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGelSetDigitizingSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelSpeed1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGelSpeed0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelSetMainImageView = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrGelView1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelView2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelView4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelView8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelView100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelSep1a = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGelView0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelDeleteAllSegments = New System.Windows.Forms.ToolStripButton()
        Me.PanelGelToolsDraw = New System.Windows.Forms.Panel()
        Me.LabelCloneVert = New System.Windows.Forms.Label()
        Me.LabelCloneHoriz = New System.Windows.Forms.Label()
        Me.LabelCloneFrom = New System.Windows.Forms.Label()
        Me.NumericUpDownCloneVert = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCloneHoriz = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCloneFrom = New System.Windows.Forms.NumericUpDown()
        Me.RadioButtonDrawClone = New System.Windows.Forms.RadioButton()
        Me.PanelGelToolsResults = New System.Windows.Forms.Panel()
        Me.RadioButtonDrawStandard = New System.Windows.Forms.RadioButton()
        Me.mnuGelDistanceMeasuringTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrGelDistanceMeasuringTool = New System.Windows.Forms.ToolStripButton()
        Me.tbrGelSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanelGelToolsDistance = New System.Windows.Forms.Panel()
        Me.ComboBoxDistanceUnit = New System.Windows.Forms.ComboBox()
        Me.LabelDistanceUnit1 = New System.Windows.Forms.Label()
        Me.LabelDistanceUnit2 = New System.Windows.Forms.Label()
        Me.LabelDistanceZ = New System.Windows.Forms.Label()
        Me.LabelDistanceY = New System.Windows.Forms.Label()
        Me.LabelDistanceX = New System.Windows.Forms.Label()
        Me.LabelDistanceZValue = New System.Windows.Forms.Label()
        Me.LabelDistanceYValue = New System.Windows.Forms.Label()
        Me.LabelDistanceXValue = New System.Windows.Forms.Label()
        Me.ButtonDistanceCopy = New System.Windows.Forms.Button()
        Me.ButtonDistanceUnits = New System.Windows.Forms.Button()
        Me.mnuGelSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LabelDensityLane = New System.Windows.Forms.Label()
        Me.LabelDensityLaneNumber = New System.Windows.Forms.Label()
        Me.ButtonDensityStep = New System.Windows.Forms.Button()
        Me.ImageDensityStep = New System.Windows.Forms.PictureBox()
        Me.ImageDensityUndo = New System.Windows.Forms.PictureBox()
        Me.ButtonDensityQuantify = New System.Windows.Forms.Button()
        Me.ImageDensityContinue = New System.Windows.Forms.PictureBox()
        Me.ImageDensityQuantify = New System.Windows.Forms.PictureBox()
        Me.ButtonDensityDelete = New System.Windows.Forms.Button()
        Me.ButtonDensityAdd = New System.Windows.Forms.Button()
        Me.ButtonDensityBaseline = New System.Windows.Forms.Button()
        Me.ButtonDensityFind = New System.Windows.Forms.Button()
        Me.mnuGel.SuspendLayout()
        Me.tbrGel.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuGel, tbrGel
        '
        Me.mnuGel.Name = "mnuGel"
        Me.mnuGel.Location = New System.Drawing.Point(0, 0)
        Me.tbrGel.Name = "tbrGel"
        Me.tbrGel.Location = New System.Drawing.Point(0, 24)
        Me.tbrGel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        '
        Me.mnuGelOptions.Name = "mnuGelOptions"
        Me.mnuGelOptions.Text = "&Options"
        Me.mnuGelCopySegment.Name = "mnuGelCopySegment"
        Me.mnuGelCopySegment.Text = "&Copy Current Segment"
        Me.mnuGelCopySegment.Image = My.Resources.mnuIconCopySegment
        Me.mnuGelDeleteSegment.Name = "mnuGelDeleteSegment"
        Me.mnuGelDeleteSegment.Text = "&Delete Current Segment"
        Me.mnuGelDeleteSegment.Image = My.Resources.mnuIconDeleteSegment
        Me.mnuGelDeleteAllSegments.Name = "mnuGelDeleteAllSegments"
        Me.mnuGelDeleteAllSegments.Text = "Dele&te All Segments"
        Me.mnuGelDeleteAllSegments.Image = My.Resources.mnuIconDeleteAllSegments
        Me.mnuGelSlideSegments.Name = "mnuGelSlideSegments"
        Me.mnuGelSlideSegments.Text = "Slid&e All Segments..."
        Me.mnuGelSlideSegments.Image = My.Resources.mnuIconSlideGel
        Me.mnuGelAlignSegments.Name = "mnuGelAlignSegments"
        Me.mnuGelAlignSegments.Text = "&Align Segments"
        Me.mnusubGelAlignLeft.Name = "mnusubGelAlignLeft"
        Me.mnusubGelAlignLeft.Text = "Align &Left Edges"
        Me.mnusubGelAlignLeft.Image = My.Resources.mnuIconSegLeft
        Me.mnusubGelAlignRight.Name = "mnusubGelAlignRight"
        Me.mnusubGelAlignRight.Text = "Align &Right Edges"
        Me.mnusubGelAlignRight.Image = My.Resources.mnuIconSegRight
        Me.mnusubGelAlignTop.Name = "mnusubGelAlignTop"
        Me.mnusubGelAlignTop.Text = "Align &Top Edges"
        Me.mnusubGelAlignTop.Image = My.Resources.mnuIconSegTop
        Me.mnusubGelAlignBottom.Name = "mnusubGelAlignBottom"
        Me.mnusubGelAlignBottom.Text = "Align &Bottom Edges"
        Me.mnusubGelAlignBottom.Image = My.Resources.mnuIconSegBottom
        Me.mnusubGelAlignWidth.Name = "mnusubGelAlignWidth"
        Me.mnusubGelAlignWidth.Text = "Same &Width"
        Me.mnusubGelAlignWidth.Image = My.Resources.mnuIconSegWidth
        Me.mnusubGelAlignHeight.Name = "mnusubGelAlignHeight"
        Me.mnusubGelAlignHeight.Text = "Same &Height"
        Me.mnusubGelAlignHeight.Image = My.Resources.mnuIconSegHeight
        Me.mnuGelAlignSegments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelAlignLeft, Me.mnusubGelAlignRight, Me.mnusubGelAlignTop, Me.mnusubGelAlignBottom, Me.mnusubGelAlignWidth, Me.mnusubGelAlignHeight})
        Me.mnuGelSep1.Name = "mnuGelSep1"
        Me.mnuGelDrawingMethod.Name = "mnuGelDrawingMethod"
        Me.mnuGelDrawingMethod.Text = "Segment Dra&wing Method"
        Me.mnusubGelStandardDrawingMode.Name = "mnusubGelStandardDrawingMode"
        Me.mnusubGelStandardDrawingMode.Text = "&Standard (Draw One)"
        Me.mnusubGelStandardDrawingMode.Image = My.Resources.mnuIconDrawStandard
        Me.mnusubGelCloneDrawingMode.Name = "mnusubGelCloneDrawingMode"
        Me.mnusubGelCloneDrawingMode.Text = "&Clone (Draw All)"
        Me.mnusubGelCloneDrawingMode.Image = My.Resources.mnuIconDrawClone
        Me.mnuGelDrawingMethod.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelStandardDrawingMode, Me.mnusubGelCloneDrawingMode})
        Me.mnuGelLaneCloneDrawingSettings.Name = "mnuGelLaneCloneDrawingSettings"
        Me.mnuGelLaneCloneDrawingSettings.Text = "Lane Clone Drawing Settings"
        Me.mnusubGelAdjustNumberOfLanes.Name = "mnusubGelAdjustNumberOfLanes"
        Me.mnusubGelAdjustNumberOfLanes.Text = "Adjust Number of Lanes..."
        Me.mnusubGelAdjustNumberOfLanes.Image = My.Resources.mnuIconAdjNumLanes
        Me.mnusubGelAdjustHorizontalSpacingOfLanes.Name = "mnusubGelAdjustHorizontalSpacingOfLanes"
        Me.mnusubGelAdjustHorizontalSpacingOfLanes.Text = "Adjust Horizontal Spacing of Lanes..."
        Me.mnusubGelAdjustHorizontalSpacingOfLanes.Image = My.Resources.mnuIconAdjHoriz
        Me.mnuGelLaneCloneDrawingSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelAdjustNumberOfLanes, Me.mnusubGelAdjustHorizontalSpacingOfLanes})
        Me.mnuGelSegmentCloneDrawingSettings.Name = "mnuGelSegmentCloneDrawingSettings"
        Me.mnuGelSegmentCloneDrawingSettings.Text = "Segment Clone Drawing Settings"
        Me.mnusubGelAdjustNumberOfSegmentColumns.Name = "mnusubGelAdjustNumberOfSegmentColumns"
        Me.mnusubGelAdjustNumberOfSegmentColumns.Text = "Adjust Number of Columns..."
        Me.mnusubGelAdjustNumberOfSegmentColumns.Image = My.Resources.mnuIconAdjNumCols
        Me.mnusubGelAdjustNumberOfSegmentRows.Name = "mnusubGelAdjustNumberOfSegmentRows"
        Me.mnusubGelAdjustNumberOfSegmentRows.Text = "Adjust Number of Rows..."
        Me.mnusubGelAdjustNumberOfSegmentRows.Image = My.Resources.mnuIconAdjNumRows
        Me.mnusubGelAdjustHorizontalSpacingOfSegment.Name = "mnusubGelAdjustHorizontalSpacingOfSegment"
        Me.mnusubGelAdjustHorizontalSpacingOfSegment.Text = "Adjust Horizontal Spacing..."
        Me.mnusubGelAdjustHorizontalSpacingOfSegment.Image = My.Resources.mnuIconAdjHoriz
        Me.mnusubGelAdjustVerticalSpacingOfSegments.Name = "mnusubGelAdjustVerticalSpacingOfSegments"
        Me.mnusubGelAdjustVerticalSpacingOfSegments.Text = "Adjust Vertical Spacing..."
        Me.mnusubGelAdjustVerticalSpacingOfSegments.Image = My.Resources.mnuIconAdjVert
        Me.mnuGelSegmentCloneDrawingSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelAdjustNumberOfSegmentColumns, Me.mnusubGelAdjustNumberOfSegmentRows, Me.mnusubGelAdjustHorizontalSpacingOfSegment, Me.mnusubGelAdjustVerticalSpacingOfSegments})
        Me.mnuGelSetDigitizingSpeed.Name = "mnuGelSetDigitizingSpeed"
        Me.mnuGelSetDigitizingSpeed.Text = "Set Digitizing &Speed"
        Me.mnuGelSetDigitizingSpeed.Image = My.Resources.mnuIconSpeedGauge1
        Me.mnusubGelSpeed1.Name = "mnusubGelSpeed1"
        Me.mnusubGelSpeed1.Text = "Show Digitizing"
        Me.mnusubGelSpeed1.Image = My.Resources.mnuIconSpeedGauge1
        Me.mnusubGelSpeed0.Name = "mnusubGelSpeed0"
        Me.mnusubGelSpeed0.Text = "Maximum Speed (Hide Digitizing)"
        Me.mnusubGelSpeed0.Image = My.Resources.mnuIconSpeedGauge0
        Me.mnuGelSetDigitizingSpeed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelSpeed1, Me.mnusubGelSpeed0})
        Me.mnuGelSetMainImageView.Name = "mnuGelSetMainImageView"
        Me.mnuGelSetMainImageView.Text = "Set Main Image &View"
        Me.mnuGelSetMainImageView.Image = My.Resources.mnuIconView
        Me.mnusubGelView1.Name = "mnusubGelView1"
        Me.mnusubGelView1.Text = "Maintain Aspect Ratio (&1x Zoom)"
        Me.mnusubGelView1.Image = My.Resources.mnuIconZoom1
        Me.mnusubGelView2.Name = "mnusubGelView2"
        Me.mnusubGelView2.Text = "Maintain Aspect Ratio (&2x Zoom)"
        Me.mnusubGelView2.Image = My.Resources.mnuIconZoom2
        Me.mnusubGelView4.Name = "mnusubGelView4"
        Me.mnusubGelView4.Text = "Maintain Aspect Ratio (&4x Zoom)"
        Me.mnusubGelView4.Image = My.Resources.mnuIconZoom4
        Me.mnusubGelView8.Name = "mnusubGelView8"
        Me.mnusubGelView8.Text = "Maintain Aspect Ratio (&8x Zoom)"
        Me.mnusubGelView8.Image = My.Resources.mnuIconZoom8
        Me.mnusubGelView100.Name = "mnusubGelView100"
        Me.mnusubGelView100.Text = "Maintain Aspect Ratio (100% View)"
        Me.mnusubGelView100.Image = My.Resources.mnuIconZoom100
        Me.mnuGelSep1b.Name = "mnuGelSep1b"
        Me.mnusubGelView0.Name = "mnusubGelView0"
        Me.mnusubGelView0.Text = "Stretch to Fit"
        Me.mnusubGelView0.Image = My.Resources.mnuIconZoom0
        Me.mnuGelSetMainImageView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelView1, Me.mnusubGelView2, Me.mnusubGelView4, Me.mnusubGelView8, Me.mnusubGelView100, Me.mnuGelSep1b, Me.mnusubGelView0})
        Me.mnuGelSep2.Name = "mnuGelSep2"
        Me.mnuGelMWCalculationMethod.Name = "mnuGelMWCalculationMethod"
        Me.mnuGelMWCalculationMethod.Text = "&Molecular Weight Calculation Method"
        Me.mnusubGelPropToLogMW.Name = "mnusubGelPropToLogMW"
        Me.mnusubGelPropToLogMW.Text = "Rel. Mobility Proportional to Log(MW)"
        Me.mnusubGelPropToMW.Name = "mnusubGelPropToMW"
        Me.mnusubGelPropToMW.Text = "Rel. Mobility Proportional to MW"
        Me.mnusubGelPropTo1LogMW.Name = "mnusubGelPropTo1LogMW"
        Me.mnusubGelPropTo1LogMW.Text = "Rel. Mobility Proportional to 1/Log(MW)"
        Me.mnusubGelPropTo1MW.Name = "mnusubGelPropTo1MW"
        Me.mnusubGelPropTo1MW.Text = "Rel. Mobility Proportional to 1/MW"
        Me.mnuGelMWCalculationMethod.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelPropToLogMW, Me.mnusubGelPropToMW, Me.mnusubGelPropTo1LogMW, Me.mnusubGelPropTo1MW})
        Me.mnuGelSegmentLabelPositions.Name = "mnuGelSegmentLabelPositions"
        Me.mnuGelSegmentLabelPositions.Text = "Segment Label &Positions"
        Me.mnusubGelLabelPositionInside.Name = "mnusubGelLabelPositionInside"
        Me.mnusubGelLabelPositionInside.Text = "&Inside"
        Me.mnusubGelLabelPositionInside.Image = My.Resources.mnuIconLabelIn
        Me.mnusubGelLabelPositionLeft.Name = "mnusubGelLabelPositionLeft"
        Me.mnusubGelLabelPositionLeft.Text = "&Left"
        Me.mnusubGelLabelPositionLeft.Image = My.Resources.mnuIconLabelLeft
        Me.mnusubGelLabelPositionRight.Name = "mnusubGelLabelPositionRight"
        Me.mnusubGelLabelPositionRight.Text = "&Right"
        Me.mnusubGelLabelPositionRight.Image = My.Resources.mnuIconLabelRight
        Me.mnuGelSegmentLabelPositions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelLabelPositionInside, Me.mnusubGelLabelPositionLeft, Me.mnusubGelLabelPositionRight})
        Me.mnuGelHideShowSegmentLabels.Name = "mnuGelHideShowSegmentLabels"
        Me.mnuGelHideShowSegmentLabels.Text = "&Hide Segment Labels"
        Me.mnuGelHideShowSegmentLabels.Image = My.Resources.mnuIconShowHide
        Me.mnuGelHideShowYPositionLines.Name = "mnuGelHideShowYPositionLines"
        Me.mnuGelHideShowYPositionLines.Text = "Hide &Y Position Lines"
        Me.mnuGelHideShowYPositionLines.Image = My.Resources.mnuIconShowHide
        Me.mnuGelSep3.Name = "mnuGelSep3"
        Me.mnuGelExpandGrid.Name = "mnuGelExpandGrid"
        Me.mnuGelExpandGrid.Text = "E&xpand Results Grid"
        Me.mnuGelExpandGrid.Image = My.Resources.mnuIconGridExpand
        Me.mnuGelDistanceMeasuringTool.Name = "mnuGelDistanceMeasuringTool"
        Me.mnuGelDistanceMeasuringTool.Text = "Distance Measuring Tool"
        Me.mnuGelDistanceMeasuringTool.Image = My.Resources.mnuIconRuler
        Me.mnuGelSetScreenColors.Name = "mnuGelSetScreenColors"
        Me.mnuGelSetScreenColors.Text = "Set Screen &Colors..."
        Me.mnuGelSetScreenColors.Image = My.Resources.mnuIconColors
        Me.mnuGelCurrentSettings.Name = "mnuGelCurrentSettings"
        Me.mnuGelCurrentSettings.Text = "Current Settings and Image &Info..."
        Me.mnuGelCurrentSettings.Image = My.Resources.mnuIconInfo
        Me.mnuGelSep4.Name = "mnuGelSep4"
        Me.mnuGelCopyScreenImage.Name = "mnuGelCopyScreenImage"
        Me.mnuGelCopyScreenImage.Text = "Copy Screen Image to Clipboard"
        Me.mnuGelCopyScreenImage.Image = My.Resources.mnuIconSaveScreen
        Me.mnuGelSep5.Name = "mnuGelSep5"
        Me.mnuGelSaveIntensityCalibrationData.Name = "mnuGelSaveIntensityCalibrationData"
        Me.mnuGelSaveIntensityCalibrationData.Text = "Save Intensity Calibration Data..."
        Me.mnuGelSaveIntensityCalibrationData.Image = My.Resources.mnuIconSaveIntensity
        Me.mnuGelSaveSegmentPositions.Name = "mnuGelSaveSegmentPositions"
        Me.mnuGelSaveSegmentPositions.Text = "Sa&ve Segment Positions..."
        Me.mnuGelSaveSegmentPositions.Image = My.Resources.mnuIconSaveSegPos
        Me.mnuGelLoadSegmentPositions.Name = "mnuGelLoadSegmentPositions"
        Me.mnuGelLoadSegmentPositions.Text = "&Load Segment Positions..."
        Me.mnuGelLoadSegmentPositions.Image = My.Resources.mnuIconOpenSegPos
        Me.mnuGelOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGelCopySegment, Me.mnuGelDeleteSegment, Me.mnuGelDeleteAllSegments, Me.mnuGelSlideSegments, Me.mnuGelAlignSegments, Me.mnuGelSep1, Me.mnuGelDrawingMethod, Me.mnuGelLaneCloneDrawingSettings, Me.mnuGelSegmentCloneDrawingSettings, Me.mnuGelSetDigitizingSpeed, Me.mnuGelSetMainImageView, Me.mnuGelSep2, Me.mnuGelMWCalculationMethod, Me.mnuGelSegmentLabelPositions, Me.mnuGelHideShowSegmentLabels, Me.mnuGelHideShowYPositionLines, Me.mnuGelSep3, Me.mnuGelExpandGrid, Me.mnuGelDistanceMeasuringTool, Me.mnuGelSetScreenColors, Me.mnuGelCurrentSettings, Me.mnuGelSep4, Me.mnuGelCopyScreenImage, Me.mnuGelSep5, Me.mnuGelSaveIntensityCalibrationData, Me.mnuGelSaveSegmentPositions, Me.mnuGelLoadSegmentPositions})
        Me.mnuGelSaveGelData.Name = "mnuGelSaveGelData"
        Me.mnuGelSaveGelData.Text = "&Save Gel Data"
        Me.mnusubGelToClipboard.Name = "mnusubGelToClipboard"
        Me.mnusubGelToClipboard.Text = "To &Clipboard"
        Me.mnusubGelToClipboard.Image = My.Resources.mnuIconCopy
        Me.mnusubGelToFile.Name = "mnusubGelToFile"
        Me.mnusubGelToFile.Text = "To &File..."
        Me.mnusubGelToFile.Image = My.Resources.mnuIconSave
        Me.mnuGelSaveGelData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGelToClipboard, Me.mnusubGelToFile})
        Me.mnuGelHelp.Name = "mnuGelHelp"
        Me.mnuGelHelp.Text = "&Help"
        Me.mnuGelAnalysisHelp.Name = "mnuGelAnalysisHelp"
        Me.mnuGelAnalysisHelp.Text = "Gel Analysis &Help"
        Me.mnuGelAnalysisHelp.Image = My.Resources.mnuIconHelp
        Me.mnuGelCustomerSupport.Name = "mnuGelCustomerSupport"
        Me.mnuGelCustomerSupport.Text = "&Customer Support"
        Me.mnuGelCustomerSupport.Image = My.Resources.mnuIconCustomer
        Me.mnuGelHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGelAnalysisHelp, Me.mnuGelCustomerSupport})
        Me.mnuGelExit.Name = "mnuGelExit"
        Me.mnuGelExit.Text = "E&xit"
        Me.mnuGelExitToMainMenu.Name = "mnuGelExitToMainMenu"
        Me.mnuGelExitToMainMenu.Text = "Exit to &Main Menu"
        Me.mnuGelExitToMainMenu.Image = My.Resources.mnuIconMain
        Me.mnuGelExit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGelExitToMainMenu})
        Me.mnuGel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGelOptions, Me.mnuGelSaveGelData, Me.mnuGelHelp, Me.mnuGelExit})
        Me.tbrGelToClipboard.Name = "tbrGelToClipboard"
        Me.tbrGelToClipboard.Text = "Save Gel Data to Clipboard"
        Me.tbrGelToClipboard.Image = My.Resources.mnuIconCopy
        Me.tbrGelToClipboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelToFile.Name = "tbrGelToFile"
        Me.tbrGelToFile.Text = "Save Gel Data to File"
        Me.tbrGelToFile.Image = My.Resources.mnuIconSave
        Me.tbrGelToFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelSep1.Name = "tbrGelSep1"
        Me.tbrGelLoadSegmentPositions.Name = "tbrGelLoadSegmentPositions"
        Me.tbrGelLoadSegmentPositions.Text = "Load Segment Positions"
        Me.tbrGelLoadSegmentPositions.Image = My.Resources.mnuIconOpenSegPos
        Me.tbrGelLoadSegmentPositions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelSaveSegmentPositions.Name = "tbrGelSaveSegmentPositions"
        Me.tbrGelSaveSegmentPositions.Text = "Save Segment Positions"
        Me.tbrGelSaveSegmentPositions.Image = My.Resources.mnuIconSaveSegPos
        Me.tbrGelSaveSegmentPositions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelSep2.Name = "tbrGelSep2"
        Me.tbrGelSetDigitizingSpeed.Name = "tbrGelSetDigitizingSpeed"
        Me.tbrGelSetDigitizingSpeed.Text = "Set Digitizing Speed"
        Me.tbrGelSetDigitizingSpeed.Image = My.Resources.mnuIconSpeedGauge1
        Me.tbrGelSetDigitizingSpeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelSpeed1.Name = "tbrGelSpeed1"
        Me.tbrGelSpeed1.Text = "Show Digitizing"
        Me.tbrGelSpeed1.Image = My.Resources.mnuIconSpeedGauge1
        Me.tbrGelSpeed0.Name = "tbrGelSpeed0"
        Me.tbrGelSpeed0.Text = "Maximum Speed (Hide Digitizing)"
        Me.tbrGelSpeed0.Image = My.Resources.mnuIconSpeedGauge0
        Me.tbrGelSetDigitizingSpeed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrGelSpeed1, Me.tbrGelSpeed0})
        Me.tbrGelSetMainImageView.Name = "tbrGelSetMainImageView"
        Me.tbrGelSetMainImageView.Text = "Set Main Image View"
        Me.tbrGelSetMainImageView.Image = My.Resources.mnuIconView
        Me.tbrGelSetMainImageView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelView1.Name = "tbrGelView1"
        Me.tbrGelView1.Text = "Maintain Aspect Ratio (1x Zoom)"
        Me.tbrGelView1.Image = My.Resources.mnuIconZoom1
        Me.tbrGelView2.Name = "tbrGelView2"
        Me.tbrGelView2.Text = "Maintain Aspect Ratio (2x Zoom)"
        Me.tbrGelView2.Image = My.Resources.mnuIconZoom2
        Me.tbrGelView4.Name = "tbrGelView4"
        Me.tbrGelView4.Text = "Maintain Aspect Ratio (4x Zoom)"
        Me.tbrGelView4.Image = My.Resources.mnuIconZoom4
        Me.tbrGelView8.Name = "tbrGelView8"
        Me.tbrGelView8.Text = "Maintain Aspect Ratio (8x Zoom)"
        Me.tbrGelView8.Image = My.Resources.mnuIconZoom8
        Me.tbrGelView100.Name = "tbrGelView100"
        Me.tbrGelView100.Text = "Maintain Aspect Ratio (100% View)"
        Me.tbrGelView100.Image = My.Resources.mnuIconZoom100
        Me.tbrGelSep1a.Name = "tbrGelSep1a"
        Me.tbrGelView0.Name = "tbrGelView0"
        Me.tbrGelView0.Text = "Stretch to Fit"
        Me.tbrGelView0.Image = My.Resources.mnuIconZoom0
        Me.tbrGelSetMainImageView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrGelView1, Me.tbrGelView2, Me.tbrGelView4, Me.tbrGelView8, Me.tbrGelView100, Me.tbrGelSep1a, Me.tbrGelView0})
        Me.tbrGelSep3.Name = "tbrGelSep3"
        Me.tbrGelCopySegment.Name = "tbrGelCopySegment"
        Me.tbrGelCopySegment.Text = "Copy Current Segment"
        Me.tbrGelCopySegment.Image = My.Resources.mnuIconCopySegment
        Me.tbrGelCopySegment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelDeleteSegment.Name = "tbrGelDeleteSegment"
        Me.tbrGelDeleteSegment.Text = "Delete Current Segment"
        Me.tbrGelDeleteSegment.Image = My.Resources.mnuIconDeleteSegment
        Me.tbrGelDeleteSegment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelDeleteAllSegments.Name = "tbrGelDeleteAllSegments"
        Me.tbrGelDeleteAllSegments.Text = "Delete All Segments"
        Me.tbrGelDeleteAllSegments.Image = My.Resources.mnuIconDeleteAllSegments
        Me.tbrGelDeleteAllSegments.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelSep5.Name = "tbrGelSep5"
        Me.tbrGelDistanceMeasuringTool.Name = "tbrGelDistanceMeasuringTool"
        Me.tbrGelDistanceMeasuringTool.Text = "Distance Measuring Tool"
        Me.tbrGelDistanceMeasuringTool.Image = My.Resources.mnuIconRuler
        Me.tbrGelDistanceMeasuringTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelSep4.Name = "tbrGelSep4"
        Me.tbrGelAnalysisHelp.Name = "tbrGelAnalysisHelp"
        Me.tbrGelAnalysisHelp.Text = "Gel Analysis Help"
        Me.tbrGelAnalysisHelp.Image = My.Resources.mnuIconHelp
        Me.tbrGelAnalysisHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGelDpi.Name = "tbrGelDpi"
        Me.tbrGelDpi.Text = "Display Settings"
        Me.tbrGelDpi.Image = My.Resources.mnuIconDpi
        Me.tbrGelDpi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrGelToClipboard, Me.tbrGelToFile, Me.tbrGelSep1, Me.tbrGelLoadSegmentPositions, Me.tbrGelSaveSegmentPositions, Me.tbrGelSep2, Me.tbrGelSetDigitizingSpeed, Me.tbrGelSetMainImageView, Me.tbrGelSep3, Me.tbrGelCopySegment, Me.tbrGelDeleteSegment, Me.tbrGelDeleteAllSegments, Me.tbrGelSep5, Me.tbrGelDistanceMeasuringTool, Me.tbrGelSep4, Me.tbrGelAnalysisHelp, Me.tbrGelDpi})
        '
        'Timers
        '
        Me.TimerHighlight.Interval = 500
        Me.TimerScrollGel.Interval = 50
        Me.TimerMemoryGel.Interval = 100
        '
        'OpenImageDialogGel
        '
        Me.OpenImageDialogGel.Title = "Open Image File to Analyze"
        '
        'PanelGelMain: PictureBoxGelMain (shapes, segment labels, tutorial cursor)
        '
        Me.PanelGelMain.Name = "PanelGelMain"
        Me.PanelGelMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelGelMain.BackColor = System.Drawing.Color.Gray
        Me.PanelGelMain.Size = New System.Drawing.Size(797, 541)
        Me.PanelGelMain.Controls.Add(Me.PictureBoxGelMain)
        Me.PanelGelMain.Controls.Add(Me.LabelPictureBoxGelMain0)
        Me.PictureBoxGelMain.Name = "PictureBoxGelMain"
        Me.PictureBoxGelMain.BackColor = System.Drawing.Color.White
        Me.PictureBoxGelMain.Size = New System.Drawing.Size(793, 537)
        Me.PictureBoxGelMain.Controls.Add(Me.ImageDemoMouseCursor)
        Me.PictureBoxGelMain.Controls.Add(Me.ArrayLabelSegBox)
        Me.PictureBoxGelMain.Controls.Add(Me.ShapeContainer1)
        Me.LabelPictureBoxGelMain0.Name = "LabelPictureBoxGelMain0"
        Me.LabelPictureBoxGelMain0.Visible = False
        Me.ArrayLabelSegBox.Name = "ArrayLabelSegBox"
        Me.ArrayLabelSegBox.AutoSize = True
        Me.ArrayLabelSegBox.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.ArrayLabelSegBox.ForeColor = System.Drawing.Color.Black
        Me.ArrayLabelSegBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ArrayLabelSegBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ArrayLabelSegBox.Visible = False
        Me.ImageDemoMouseCursor.Name = "ImageDemoMouseCursor"
        Me.ImageDemoMouseCursor.BackColor = System.Drawing.Color.Transparent
        Me.ImageDemoMouseCursor.Enabled = False
        Me.ImageDemoMouseCursor.Image = My.Resources.demoMouseCursor
        Me.ImageDemoMouseCursor.Size = New System.Drawing.Size(19, 26)
        Me.ImageDemoMouseCursor.TabStop = False
        Me.ImageDemoMouseCursor.Visible = False
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ArrayRectangleShapeSegBox.Visible = False
        Me.ArrayOvalShapeSegBox.Visible = False
        Me.ArrayLineShapeSegBox.Visible = False
        Me.ArrayRectangleShapeSegBox.Parent = Me.ShapeContainer1
        Me.ArrayOvalShapeSegBox.Parent = Me.ShapeContainer1
        Me.ArrayLineShapeSegBox.Parent = Me.ShapeContainer1
        Me.LineShapeDistance.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShapeDistance.Visible = False
        Me.LineShapeDistance.Enabled = False
        Me.LineShapeRelMobYStart.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShapeRelMobYStart.Visible = False
        Me.LineShapeRelMobYStart.Enabled = False
        Me.LineShapeRelMobYTracking.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShapeRelMobYTracking.Visible = False
        Me.LineShapeRelMobYTracking.Enabled = False
        Me.RectangleShapeBackground.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.RectangleShapeBackground.Visible = False
        Me.RectangleShapeBackground.Enabled = False
        Me.RectangleShapeTutorial1.Visible = False
        Me.RectangleShapeTutorial1.Enabled = False
        Me.RectangleShapeTutorial2.Visible = False
        Me.RectangleShapeTutorial2.Enabled = False
        Me.RectangleShapeTutorial3.Visible = False
        Me.RectangleShapeTutorial3.Enabled = False
        Me.RectangleShapeTutorial4.Visible = False
        Me.RectangleShapeTutorial4.Enabled = False
        '
        'PanelGelShape1: magnifier with its crosshair lines
        '
        Me.PanelGelShape1.Name = "PanelGelShape1"
        Me.PanelGelShape1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelGelShape1.Size = New System.Drawing.Size(198, 198)
        Me.PanelGelShape1.Controls.Add(Me.LinepbGelIMHoriz)
        Me.PanelGelShape1.Controls.Add(Me.LinepbGelIMVert)
        Me.PanelGelShape1.Controls.Add(Me.ImagemanGelMain)
        Me.ImagemanGelMain.Name = "ImagemanGelMain"
        Me.ImagemanGelMain.Size = New System.Drawing.Size(190, 190)
        Me.LinepbGelIMHoriz.Name = "LinepbGelIMHoriz"
        Me.LinepbGelIMHoriz.Size = New System.Drawing.Size(190, 1)
        Me.LinepbGelIMVert.Name = "LinepbGelIMVert"
        Me.LinepbGelIMVert.Size = New System.Drawing.Size(1, 190)
        '
        'GridGelSetup: one row per box, columns Left, Top, Width, Height (1-based column numbers in EditSegmentValues)
        '
        Me.GridGelSetup.Name = "GridGelSetup"
        Me.GridGelSetup.AllowUserToAddRows = False
        Me.GridGelSetup.AllowUserToDeleteRows = False
        Me.GridGelSetup.AllowUserToResizeRows = False
        Me.GridGelSetup.ReadOnly = True
        Me.GridGelSetup.MultiSelect = False
        Me.GridGelSetup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGelSetup.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GridGelSetup.RowHeadersWidth = 60
        Me.GridGelSetup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LeftPosition, Me.TopPosition, Me.WidthValue, Me.HeightValue})
        Me.LeftPosition.Name = "LeftPosition"
        Me.LeftPosition.HeaderText = "Left"
        Me.TopPosition.Name = "TopPosition"
        Me.TopPosition.HeaderText = "Top"
        Me.WidthValue.Name = "WidthValue"
        Me.WidthValue.HeaderText = "Width"
        Me.HeightValue.Name = "HeightValue"
        Me.HeightValue.HeaderText = "Height"
        For Each colSetup As System.Windows.Forms.DataGridViewColumn In Me.GridGelSetup.Columns
            colSetup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Next
        '
        'GridGelResults: columns in the order of the iResultsColumn* indexes (formGel.2.vb)
        '
        Me.GridGelResults.Name = "GridGelResults"
        Me.GridGelResults.AllowUserToAddRows = False
        Me.GridGelResults.AllowUserToDeleteRows = False
        Me.GridGelResults.AllowUserToResizeRows = False
        Me.GridGelResults.ReadOnly = True
        Me.GridGelResults.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GridGelResults.Visible = False
        Me.GridGelResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PixelTotal, Me.Concentration, Me.YPosition, Me.RelMobility, Me.MolWeight, Me.PixelTotalPct, Me.SegmentSize, Me.SegmentSizePct, Me.MaxPixel, Me.AvgPixel})
        Me.PixelTotal.Name = "PixelTotal"
        Me.PixelTotal.HeaderText = "Pixel Total"
        Me.Concentration.Name = "Concentration"
        Me.Concentration.HeaderText = "Concentration"
        Me.YPosition.Name = "YPosition"
        Me.YPosition.HeaderText = "Y Position"
        Me.RelMobility.Name = "RelMobility"
        Me.RelMobility.HeaderText = "Rel Mobility"
        Me.MolWeight.Name = "MolWeight"
        Me.MolWeight.HeaderText = "Mol Weight"
        Me.PixelTotalPct.Name = "PixelTotalPct"
        Me.PixelTotalPct.HeaderText = "Pixel Total %"
        Me.SegmentSize.Name = "SegmentSize"
        Me.SegmentSize.HeaderText = "Size"
        Me.SegmentSizePct.Name = "SegmentSizePct"
        Me.SegmentSizePct.HeaderText = "Size %"
        Me.MaxPixel.Name = "MaxPixel"
        Me.MaxPixel.HeaderText = "Max Pixel"
        Me.AvgPixel.Name = "AvgPixel"
        Me.AvgPixel.HeaderText = "Avg Pixel"
        For Each colResults As System.Windows.Forms.DataGridViewColumn In Me.GridGelResults.Columns
            colResults.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Next
        '
        'GridGelDataTemp: hidden, one row of four cells copied to the clipboard
        '
        Me.GridGelDataTemp.Name = "GridGelDataTemp"
        Me.GridGelDataTemp.AllowUserToAddRows = False
        Me.GridGelDataTemp.RowHeadersVisible = False
        Me.GridGelDataTemp.ColumnHeadersVisible = False
        Me.GridGelDataTemp.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.GridGelDataTemp.Visible = False
        Me.GridGelDataTemp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Title, Me.XValue, Me.YValue, Me.ZValue})
        Me.Title.Name = "Title"
        Me.XValue.Name = "XValue"
        Me.XValue.HeaderText = "X:"
        Me.YValue.Name = "YValue"
        Me.YValue.HeaderText = "Y:"
        Me.ZValue.Name = "ZValue"
        Me.ZValue.HeaderText = "Z:"
        '
        'PanelGelStatusBkg: mode picture and scan direction arrow
        '
        Me.PanelGelStatusBkg.Name = "PanelGelStatusBkg"
        Me.PanelGelStatusBkg.BackColor = System.Drawing.Color.White
        Me.PanelGelStatusBkg.Controls.Add(Me.PictureBoxGelModeArrow)
        Me.PanelGelStatusBkg.Controls.Add(Me.PictureBoxGelMode)
        Me.PictureBoxGelMode.Name = "PictureBoxGelMode"
        Me.PictureBoxGelMode.Location = New System.Drawing.Point(2, 1)
        Me.PictureBoxGelMode.Size = New System.Drawing.Size(150, 30)
        Me.PictureBoxGelMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxGelModeArrow.Name = "PictureBoxGelModeArrow"
        Me.PictureBoxGelModeArrow.Location = New System.Drawing.Point(160, 1)
        Me.PictureBoxGelModeArrow.Size = New System.Drawing.Size(30, 30)
        Me.PictureBoxGelModeArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        '
        'ButtonGelAnalyze
        '
        Me.ButtonGelAnalyze.Name = "ButtonGelAnalyze"
        Me.ButtonGelAnalyze.Text = "Analyze"
        Me.ButtonGelAnalyze.Image = My.Resources.mnuIconAnalyze
        Me.ButtonGelAnalyze.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonGelAnalyze.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'PanelGelMessageMain: message, crosshair readout and help button
        '
        Me.PanelGelMessageMain.Name = "PanelGelMessageMain"
        Me.PanelGelMessageMain.BackColor = System.Drawing.Color.White
        Me.PanelGelMessageMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelGelMessageMain.Controls.Add(Me.ButtonGelMessageMainHelp)
        Me.PanelGelMessageMain.Controls.Add(Me.LabelGelCrosshairColor)
        Me.PanelGelMessageMain.Controls.Add(Me.LabelGelCrosshairCoor)
        Me.PanelGelMessageMain.Controls.Add(Me.LabelGelMessageMain)
        Me.LabelGelMessageMain.Name = "LabelGelMessageMain"
        Me.LabelGelMessageMain.Location = New System.Drawing.Point(4, 4)
        Me.LabelGelMessageMain.Size = New System.Drawing.Size(560, 60)
        Me.LabelGelMessageMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LabelGelCrosshairCoor.Name = "LabelGelCrosshairCoor"
        Me.LabelGelCrosshairCoor.Location = New System.Drawing.Point(570, 4)
        Me.LabelGelCrosshairCoor.Size = New System.Drawing.Size(180, 20)
        Me.LabelGelCrosshairCoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LabelGelCrosshairColor.Name = "LabelGelCrosshairColor"
        Me.LabelGelCrosshairColor.AutoSize = True
        Me.LabelGelCrosshairColor.Text = "█"
        Me.LabelGelCrosshairColor.Location = New System.Drawing.Point(746, 2)
        Me.LabelGelCrosshairColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonGelMessageMainHelp.Name = "ButtonGelMessageMainHelp"
        Me.ButtonGelMessageMainHelp.Image = My.Resources.mnuIconHelp
        Me.ButtonGelMessageMainHelp.Location = New System.Drawing.Point(760, 36)
        Me.ButtonGelMessageMainHelp.Size = New System.Drawing.Size(28, 28)
        Me.ButtonGelMessageMainHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'PanelGelToolsDraw: drawing method and clone settings
        '
        Me.PanelGelToolsDraw.Name = "PanelGelToolsDraw"
        Me.PanelGelToolsDraw.BackgroundImage = My.Resources.gelToolsBkg
        Me.PanelGelToolsDraw.Visible = False
        Me.PanelGelToolsDraw.Controls.Add(Me.RadioButtonDrawStandard)
        Me.PanelGelToolsDraw.Controls.Add(Me.RadioButtonDrawClone)
        Me.PanelGelToolsDraw.Controls.Add(Me.LabelCloneFrom)
        Me.PanelGelToolsDraw.Controls.Add(Me.NumericUpDownCloneFrom)
        Me.PanelGelToolsDraw.Controls.Add(Me.LabelNumericUpDownCloneFrom)
        Me.PanelGelToolsDraw.Controls.Add(Me.LabelCloneHoriz)
        Me.PanelGelToolsDraw.Controls.Add(Me.NumericUpDownCloneHoriz)
        Me.PanelGelToolsDraw.Controls.Add(Me.LabelCloneVert)
        Me.PanelGelToolsDraw.Controls.Add(Me.NumericUpDownCloneVert)
        Me.PanelGelToolsDraw.Controls.Add(Me.LabelGelToolsDrawMessage)
        Me.RadioButtonDrawStandard.Name = "RadioButtonDrawStandard"
        Me.RadioButtonDrawStandard.Text = "Standard"
        Me.RadioButtonDrawStandard.Location = New System.Drawing.Point(4, 6)
        Me.RadioButtonDrawStandard.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonDrawStandard.BackColor = System.Drawing.Color.Transparent
        Me.RadioButtonDrawClone.Name = "RadioButtonDrawClone"
        Me.RadioButtonDrawClone.Text = "Clone"
        Me.RadioButtonDrawClone.Location = New System.Drawing.Point(86, 6)
        Me.RadioButtonDrawClone.Size = New System.Drawing.Size(64, 20)
        Me.RadioButtonDrawClone.BackColor = System.Drawing.Color.Transparent
        Me.LabelCloneFrom.Name = "LabelCloneFrom"
        Me.LabelCloneFrom.Text = "From:"
        Me.LabelCloneFrom.Location = New System.Drawing.Point(156, 8)
        Me.LabelCloneFrom.Size = New System.Drawing.Size(40, 18)
        Me.LabelCloneFrom.BackColor = System.Drawing.Color.Transparent
        Me.NumericUpDownCloneFrom.Name = "NumericUpDownCloneFrom"
        Me.NumericUpDownCloneFrom.Location = New System.Drawing.Point(198, 5)
        Me.NumericUpDownCloneFrom.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDownCloneFrom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCloneFrom.Maximum = New Decimal(New Integer() {iGelMaxNum, 0, 0, 0})
        Me.NumericUpDownCloneFrom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LabelNumericUpDownCloneFrom.Name = "LabelNumericUpDownCloneFrom"
        Me.LabelNumericUpDownCloneFrom.Location = New System.Drawing.Point(250, 8)
        Me.LabelNumericUpDownCloneFrom.Size = New System.Drawing.Size(60, 18)
        Me.LabelNumericUpDownCloneFrom.BackColor = System.Drawing.Color.Transparent
        Me.LabelCloneHoriz.Name = "LabelCloneHoriz"
        Me.LabelCloneHoriz.Text = "Columns:"
        Me.LabelCloneHoriz.Location = New System.Drawing.Point(316, 8)
        Me.LabelCloneHoriz.Size = New System.Drawing.Size(58, 18)
        Me.LabelCloneHoriz.BackColor = System.Drawing.Color.Transparent
        Me.NumericUpDownCloneHoriz.Name = "NumericUpDownCloneHoriz"
        Me.NumericUpDownCloneHoriz.Location = New System.Drawing.Point(376, 5)
        Me.NumericUpDownCloneHoriz.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDownCloneHoriz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCloneHoriz.Maximum = New Decimal(New Integer() {iGelMaxNum, 0, 0, 0})
        Me.LabelCloneVert.Name = "LabelCloneVert"
        Me.LabelCloneVert.Text = "Rows:"
        Me.LabelCloneVert.Location = New System.Drawing.Point(432, 8)
        Me.LabelCloneVert.Size = New System.Drawing.Size(40, 18)
        Me.LabelCloneVert.BackColor = System.Drawing.Color.Transparent
        Me.NumericUpDownCloneVert.Name = "NumericUpDownCloneVert"
        Me.NumericUpDownCloneVert.Location = New System.Drawing.Point(474, 5)
        Me.NumericUpDownCloneVert.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDownCloneVert.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCloneVert.Maximum = New Decimal(New Integer() {iGelMaxNum, 0, 0, 0})
        Me.LabelGelToolsDrawMessage.Name = "LabelGelToolsDrawMessage"
        Me.LabelGelToolsDrawMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelGelToolsDrawMessage.BackColor = System.Drawing.Color.Transparent
        '
        'PanelGelToolsDistance: distance measuring tool
        '
        Me.PanelGelToolsDistance.Name = "PanelGelToolsDistance"
        Me.PanelGelToolsDistance.BackgroundImage = My.Resources.gelToolsBkg
        Me.PanelGelToolsDistance.Visible = False
        Me.PanelGelToolsDistance.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelDistanceUnit1, Me.ComboBoxDistanceUnit, Me.LabelDistanceUnit2, Me.LabelDistanceX, Me.LabelDistanceXValue, Me.LabelDistanceY, Me.LabelDistanceYValue, Me.LabelDistanceZ, Me.LabelDistanceZValue, Me.ButtonDistanceUnits, Me.ButtonDistanceCopy, Me.ButtonDistanceClose})
        Me.LabelDistanceUnit1.Name = "LabelDistanceUnit1"
        Me.LabelDistanceUnit1.Text = "Units:"
        Me.LabelDistanceUnit1.Location = New System.Drawing.Point(4, 8)
        Me.LabelDistanceUnit1.Size = New System.Drawing.Size(40, 18)
        Me.ComboBoxDistanceUnit.Name = "ComboBoxDistanceUnit"
        Me.ComboBoxDistanceUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDistanceUnit.Items.AddRange(New Object() {"Pixels", "Inches", "cm"})
        Me.ComboBoxDistanceUnit.Location = New System.Drawing.Point(46, 5)
        Me.ComboBoxDistanceUnit.Size = New System.Drawing.Size(70, 21)
        Me.LabelDistanceUnit2.Name = "LabelDistanceUnit2"
        Me.LabelDistanceUnit2.Location = New System.Drawing.Point(120, 8)
        Me.LabelDistanceUnit2.Size = New System.Drawing.Size(170, 18)
        Me.LabelDistanceX.Name = "LabelDistanceX"
        Me.LabelDistanceX.Text = "X:"
        Me.LabelDistanceX.Location = New System.Drawing.Point(292, 8)
        Me.LabelDistanceX.Size = New System.Drawing.Size(18, 18)
        Me.LabelDistanceXValue.Name = "LabelDistanceXValue"
        Me.LabelDistanceXValue.Text = "0"
        Me.LabelDistanceXValue.Location = New System.Drawing.Point(310, 8)
        Me.LabelDistanceXValue.Size = New System.Drawing.Size(70, 18)
        Me.LabelDistanceY.Name = "LabelDistanceY"
        Me.LabelDistanceY.Text = "Y:"
        Me.LabelDistanceY.Location = New System.Drawing.Point(382, 8)
        Me.LabelDistanceY.Size = New System.Drawing.Size(18, 18)
        Me.LabelDistanceYValue.Name = "LabelDistanceYValue"
        Me.LabelDistanceYValue.Text = "0"
        Me.LabelDistanceYValue.Location = New System.Drawing.Point(400, 8)
        Me.LabelDistanceYValue.Size = New System.Drawing.Size(70, 18)
        Me.LabelDistanceZ.Name = "LabelDistanceZ"
        Me.LabelDistanceZ.Text = "Distance:"
        Me.LabelDistanceZ.Location = New System.Drawing.Point(472, 8)
        Me.LabelDistanceZ.Size = New System.Drawing.Size(56, 18)
        Me.LabelDistanceZValue.Name = "LabelDistanceZValue"
        Me.LabelDistanceZValue.Text = "0"
        Me.LabelDistanceZValue.Location = New System.Drawing.Point(530, 8)
        Me.LabelDistanceZValue.Size = New System.Drawing.Size(80, 18)
        Me.ButtonDistanceUnits.Name = "ButtonDistanceUnits"
        Me.ButtonDistanceUnits.Visible = False
        Me.ButtonDistanceCopy.Name = "ButtonDistanceCopy"
        Me.ButtonDistanceCopy.Text = "Copy"
        Me.ButtonDistanceCopy.Location = New System.Drawing.Point(614, 4)
        Me.ButtonDistanceCopy.Size = New System.Drawing.Size(60, 24)
        Me.ButtonDistanceClose.Name = "ButtonDistanceClose"
        Me.ButtonDistanceClose.Text = "Close"
        Me.ButtonDistanceClose.Location = New System.Drawing.Point(678, 4)
        Me.ButtonDistanceClose.Size = New System.Drawing.Size(60, 24)
        '
        'PanelGelToolsDensity: density profile buttons; the ImageDensity* holders keep one image object each
        '
        Me.PanelGelToolsDensity.Name = "PanelGelToolsDensity"
        Me.PanelGelToolsDensity.BackgroundImage = My.Resources.gelToolsBkg
        Me.PanelGelToolsDensity.Visible = False
        Me.PanelGelToolsDensity.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelDensityLane, Me.LabelDensityLaneNumber, Me.ButtonDensityStep, Me.ButtonDensityQuantify, Me.ButtonDensityFind, Me.ButtonDensityBaseline, Me.ButtonDensityAdd, Me.ButtonDensityDelete, Me.ButtonDensityResolve, Me.ButtonDensityCopyScreen, Me.ButtonDensitySaveXY, Me.ButtonDensityHelp, Me.ImageDensityStep, Me.ImageDensityUndo, Me.ImageDensityQuantify, Me.ImageDensityContinue})
        Me.LabelDensityLane.Name = "LabelDensityLane"
        Me.LabelDensityLane.Text = "Lane"
        Me.LabelDensityLane.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDensityLane.Location = New System.Drawing.Point(2, 4)
        Me.LabelDensityLane.Size = New System.Drawing.Size(50, 20)
        Me.LabelDensityLaneNumber.Name = "LabelDensityLaneNumber"
        Me.LabelDensityLaneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDensityLaneNumber.Location = New System.Drawing.Point(2, 26)
        Me.LabelDensityLaneNumber.Size = New System.Drawing.Size(50, 30)
        Me.LabelDensityLaneNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ImageDensityStep.Name = "ImageDensityStep"
        Me.ImageDensityStep.Image = My.Resources.btnGelDensityStep
        Me.ImageDensityStep.Visible = False
        Me.ImageDensityUndo.Name = "ImageDensityUndo"
        Me.ImageDensityUndo.Image = My.Resources.btnGelDensityUndo
        Me.ImageDensityUndo.Visible = False
        Me.ImageDensityQuantify.Name = "ImageDensityQuantify"
        Me.ImageDensityQuantify.Image = My.Resources.btnGelDensityQuantify
        Me.ImageDensityQuantify.Visible = False
        Me.ImageDensityContinue.Name = "ImageDensityContinue"
        Me.ImageDensityContinue.Image = My.Resources.btnGelDensityContinue
        Me.ImageDensityContinue.Visible = False
        Me.ButtonDensityStep.Name = "ButtonDensityStep"
        Me.ButtonDensityStep.Location = New System.Drawing.Point(54, 2)
        Me.ButtonDensityStep.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityQuantify.Name = "ButtonDensityQuantify"
        Me.ButtonDensityQuantify.Location = New System.Drawing.Point(108, 2)
        Me.ButtonDensityQuantify.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityFind.Name = "ButtonDensityFind"
        Me.ButtonDensityFind.Image = My.Resources.btnGelDensityFind
        Me.ButtonDensityFind.Location = New System.Drawing.Point(162, 2)
        Me.ButtonDensityFind.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityBaseline.Name = "ButtonDensityBaseline"
        Me.ButtonDensityBaseline.Image = My.Resources.btnGelDensityBaseline
        Me.ButtonDensityBaseline.Location = New System.Drawing.Point(216, 2)
        Me.ButtonDensityBaseline.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityAdd.Name = "ButtonDensityAdd"
        Me.ButtonDensityAdd.Image = My.Resources.btnGelDensityAdd
        Me.ButtonDensityAdd.Location = New System.Drawing.Point(270, 2)
        Me.ButtonDensityAdd.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityDelete.Name = "ButtonDensityDelete"
        Me.ButtonDensityDelete.Image = My.Resources.btnGelDensityDelete
        Me.ButtonDensityDelete.Location = New System.Drawing.Point(324, 2)
        Me.ButtonDensityDelete.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityResolve.Name = "ButtonDensityResolve"
        Me.ButtonDensityResolve.Image = My.Resources.btnGelDensityResolve
        Me.ButtonDensityResolve.Location = New System.Drawing.Point(378, 2)
        Me.ButtonDensityResolve.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityCopyScreen.Name = "ButtonDensityCopyScreen"
        Me.ButtonDensityCopyScreen.Image = My.Resources.btnGelDensityCopyScreen
        Me.ButtonDensityCopyScreen.Location = New System.Drawing.Point(432, 2)
        Me.ButtonDensityCopyScreen.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensitySaveXY.Name = "ButtonDensitySaveXY"
        Me.ButtonDensitySaveXY.Image = My.Resources.btnGelDensitySaveXY
        Me.ButtonDensitySaveXY.Location = New System.Drawing.Point(486, 2)
        Me.ButtonDensitySaveXY.Size = New System.Drawing.Size(52, 60)
        Me.ButtonDensityHelp.Name = "ButtonDensityHelp"
        Me.ButtonDensityHelp.Image = My.Resources.mnuIconHelp
        Me.ButtonDensityHelp.Location = New System.Drawing.Point(540, 2)
        Me.ButtonDensityHelp.Size = New System.Drawing.Size(40, 60)
        '
        'PanelGelToolsResults: results buttons
        '
        Me.PanelGelToolsResults.Name = "PanelGelToolsResults"
        Me.PanelGelToolsResults.BackgroundImage = My.Resources.gelToolsBkg
        Me.PanelGelToolsResults.Visible = False
        Me.PanelGelToolsResults.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonResultsSaveClip, Me.ButtonResultsSaveFile, Me.ButtonResultsExpand, Me.ButtonResultsNormalize, Me.ButtonResultsConcent, Me.ButtonResultsMW, Me.ButtonResultsBack, Me.ButtonResultsHelp})
        Me.ButtonResultsSaveClip.Name = "ButtonResultsSaveClip"
        Me.ButtonResultsSaveClip.Image = My.Resources.btnGelResultsSaveClip
        Me.ButtonResultsSaveClip.Location = New System.Drawing.Point(2, 1)
        Me.ButtonResultsSaveClip.Size = New System.Drawing.Size(76, 30)
        Me.ButtonResultsSaveFile.Name = "ButtonResultsSaveFile"
        Me.ButtonResultsSaveFile.Image = My.Resources.btnGelResultsSaveFile
        Me.ButtonResultsSaveFile.Location = New System.Drawing.Point(80, 1)
        Me.ButtonResultsSaveFile.Size = New System.Drawing.Size(76, 30)
        Me.ButtonResultsExpand.Name = "ButtonResultsExpand"
        Me.ButtonResultsExpand.Image = My.Resources.btnGelResultsExpand
        Me.ButtonResultsExpand.Location = New System.Drawing.Point(158, 1)
        Me.ButtonResultsExpand.Size = New System.Drawing.Size(76, 30)
        Me.ButtonResultsNormalize.Name = "ButtonResultsNormalize"
        Me.ButtonResultsNormalize.Image = My.Resources.btnGelResultsNormalize
        Me.ButtonResultsNormalize.Location = New System.Drawing.Point(236, 1)
        Me.ButtonResultsNormalize.Size = New System.Drawing.Size(76, 30)
        Me.ButtonResultsConcent.Name = "ButtonResultsConcent"
        Me.ButtonResultsConcent.Image = My.Resources.btnGelResultsConcent
        Me.ButtonResultsConcent.Location = New System.Drawing.Point(314, 1)
        Me.ButtonResultsConcent.Size = New System.Drawing.Size(76, 30)
        Me.ButtonResultsMW.Name = "ButtonResultsMW"
        Me.ButtonResultsMW.Image = My.Resources.btnGelResultsMW
        Me.ButtonResultsMW.Location = New System.Drawing.Point(392, 1)
        Me.ButtonResultsMW.Size = New System.Drawing.Size(76, 30)
        Me.ButtonResultsBack.Name = "ButtonResultsBack"
        Me.ButtonResultsBack.Image = My.Resources.btnGelResultsBack
        Me.ButtonResultsBack.Location = New System.Drawing.Point(470, 1)
        Me.ButtonResultsBack.Size = New System.Drawing.Size(76, 30)
        Me.ButtonResultsHelp.Name = "ButtonResultsHelp"
        Me.ButtonResultsHelp.Image = My.Resources.mnuIconHelp
        Me.ButtonResultsHelp.Location = New System.Drawing.Point(548, 1)
        Me.ButtonResultsHelp.Size = New System.Drawing.Size(40, 30)
        '
        'PanelDensityMain: density profile graph with its titles, axis labels and peak rows
        '
        Me.PanelDensityMain.Name = "PanelDensityMain"
        Me.PanelDensityMain.BackColor = System.Drawing.Color.White
        Me.PanelDensityMain.Visible = False
        Me.PanelDensityMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBoxDensityMain, Me.PictureBoxDensityLabel, Me.PictureBoxConcentrationLabel, Me.PictureBoxMolWeightLabel, Me.PictureBoxCalibrationCurveLegend, Me.LabelCalibrationCurveFX, Me.LabelCalibrationCurveX, Me.LabelCalibrationCurveY, Me.LabelDensityXmin, Me.LabelDensityXmax, Me.LabelDensityYmin, Me.LabelDensityYmax, Me.LabelDensityTitlePeak, Me.LabelDensityTitleArea, Me.PictureBoxDensityPeakLabels, Me.PictureBoxDensityAreaLabels, Me.LabelPanelDensityMain0, Me.LabelDum1})
        Me.PictureBoxDensityMain.Name = "PictureBoxDensityMain"
        Me.PictureBoxDensityMain.BackColor = System.Drawing.Color.White
        ' The graph and the rows under it follow the panel's bottom edge, which the density view
        ' raises above its toolbar.
        Me.PictureBoxDensityMain.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.PictureBoxDensityMain.Controls.Add(Me.ShapeContainer2)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ArrayLineShapeDensityBaseline.Visible = False
        Me.ArrayLineShapeDensityDragVertical1.Visible = False
        Me.ArrayLineShapeDensityDragVertical2.Visible = False
        Me.ArrayRectangleShapeDensityDragBox1.Visible = False
        Me.ArrayRectangleShapeDensityDragBox2.Visible = False
        Me.ArrayRectangleShapeDensityDragBox1.Size = New System.Drawing.Size(7, 7)
        Me.ArrayRectangleShapeDensityDragBox2.Size = New System.Drawing.Size(7, 7)
        Me.ArrayLineShapeDensityBaseline.Parent = Me.ShapeContainer2
        Me.ArrayLineShapeDensityDragVertical1.Parent = Me.ShapeContainer2
        Me.ArrayLineShapeDensityDragVertical2.Parent = Me.ShapeContainer2
        Me.ArrayRectangleShapeDensityDragBox1.Parent = Me.ShapeContainer2
        Me.ArrayRectangleShapeDensityDragBox2.Parent = Me.ShapeContainer2
        Me.PictureBoxDensityLabel.Name = "PictureBoxDensityLabel"
        Me.PictureBoxDensityLabel.Size = New System.Drawing.Size(700, 24)
        Me.PictureBoxDensityLabel.BackgroundImage = My.Resources.gelDensityLabel
        Me.PictureBoxDensityLabel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxConcentrationLabel.Name = "PictureBoxConcentrationLabel"
        Me.PictureBoxConcentrationLabel.Size = New System.Drawing.Size(700, 24)
        Me.PictureBoxConcentrationLabel.BackgroundImage = My.Resources.gelConcentrationLabel
        Me.PictureBoxConcentrationLabel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxConcentrationLabel.Visible = False
        Me.PictureBoxMolWeightLabel.Name = "PictureBoxMolWeightLabel"
        Me.PictureBoxMolWeightLabel.Size = New System.Drawing.Size(700, 24)
        Me.PictureBoxMolWeightLabel.BackgroundImage = My.Resources.gelMolWeightLabel
        Me.PictureBoxMolWeightLabel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxMolWeightLabel.Visible = False
        Me.PictureBoxCalibrationCurveLegend.Name = "PictureBoxCalibrationCurveLegend"
        Me.PictureBoxCalibrationCurveLegend.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.PictureBoxCalibrationCurveLegend.Size = New System.Drawing.Size(700, 20)
        Me.PictureBoxCalibrationCurveLegend.BackgroundImage = My.Resources.gelCalibrationLabel
        Me.PictureBoxCalibrationCurveLegend.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxCalibrationCurveLegend.Visible = False
        Me.LabelCalibrationCurveFX.Name = "LabelCalibrationCurveFX"
        Me.LabelCalibrationCurveFX.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelCalibrationCurveFX.Size = New System.Drawing.Size(700, 20)
        Me.LabelCalibrationCurveFX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCalibrationCurveFX.Visible = False
        Me.LabelCalibrationCurveX.Name = "LabelCalibrationCurveX"
        Me.LabelCalibrationCurveX.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelCalibrationCurveX.Size = New System.Drawing.Size(400, 16)
        Me.LabelCalibrationCurveX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCalibrationCurveX.Visible = False
        Me.LabelCalibrationCurveY.Name = "LabelCalibrationCurveY"
        Me.LabelCalibrationCurveY.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelCalibrationCurveY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCalibrationCurveY.Visible = False
        Me.LabelDensityXmin.Name = "LabelDensityXmin"
        Me.LabelDensityXmin.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelDensityXmax.Name = "LabelDensityXmax"
        Me.LabelDensityXmax.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelDensityXmax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelDensityYmin.Name = "LabelDensityYmin"
        Me.LabelDensityYmin.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelDensityYmin.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.LabelDensityYmax.Name = "LabelDensityYmax"
        Me.LabelDensityYmax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelDensityTitlePeak.Name = "LabelDensityTitlePeak"
        Me.LabelDensityTitlePeak.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelDensityTitlePeak.Text = "Peak"
        Me.LabelDensityTitlePeak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelDensityTitleArea.Name = "LabelDensityTitleArea"
        Me.LabelDensityTitleArea.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LabelDensityTitleArea.Text = "Area"
        Me.LabelDensityTitleArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PictureBoxDensityPeakLabels.Name = "PictureBoxDensityPeakLabels"
        Me.PictureBoxDensityPeakLabels.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.PictureBoxDensityPeakLabels.Controls.Add(Me.ArrayLabelDensityPeakName)
        Me.PictureBoxDensityAreaLabels.Name = "PictureBoxDensityAreaLabels"
        Me.PictureBoxDensityAreaLabels.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.PictureBoxDensityAreaLabels.Controls.Add(Me.ArrayLabelDensityPeakArea)
        Me.ArrayLabelDensityPeakName.Name = "ArrayLabelDensityPeakName"
        Me.ArrayLabelDensityPeakName.AutoSize = True
        Me.ArrayLabelDensityPeakName.BackColor = System.Drawing.Color.White
        Me.ArrayLabelDensityPeakName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ArrayLabelDensityPeakName.Visible = False
        Me.ArrayLabelDensityPeakArea.Name = "ArrayLabelDensityPeakArea"
        Me.ArrayLabelDensityPeakArea.AutoSize = True
        Me.ArrayLabelDensityPeakArea.BackColor = System.Drawing.Color.White
        Me.ArrayLabelDensityPeakArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ArrayLabelDensityPeakArea.Visible = False
        Me.LabelPanelDensityMain0.Name = "LabelPanelDensityMain0"
        Me.LabelPanelDensityMain0.Visible = False
        Me.LabelDum1.Name = "LabelDum1"
        Me.LabelDum1.Visible = False
        '
        'PanelDensitySide: lane profile beside the graph
        '
        Me.PanelDensitySide.Name = "PanelDensitySide"
        Me.PanelDensitySide.BackColor = System.Drawing.Color.White
        Me.PanelDensitySide.Visible = False
        Me.PanelDensitySide.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBoxDensitySide, Me.LabelPanelDensitySide0, Me.LabelDum2})
        Me.PictureBoxDensitySide.Name = "PictureBoxDensitySide"
        Me.PictureBoxDensitySide.BackColor = System.Drawing.Color.White
        Me.PictureBoxDensitySide.Controls.Add(Me.ArrayLabelDensitySide)
        Me.PictureBoxDensitySide.Controls.Add(Me.ShapeContainer4)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ArrayRectangleShapeDensitySide.Visible = False
        Me.ArrayRectangleShapeDensitySide.Parent = Me.ShapeContainer4
        Me.ArrayLabelDensitySide.Name = "ArrayLabelDensitySide"
        Me.ArrayLabelDensitySide.AutoSize = True
        Me.ArrayLabelDensitySide.BackColor = System.Drawing.Color.White
        Me.ArrayLabelDensitySide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ArrayLabelDensitySide.Visible = False
        Me.LabelPanelDensitySide0.Name = "LabelPanelDensitySide0"
        Me.LabelPanelDensitySide0.Visible = False
        Me.LabelDum2.Name = "LabelDum2"
        Me.LabelDum2.Visible = False
        '
        'PanelDensityBottom: lane strip under the graph
        '
        Me.PanelDensityBottom.Name = "PanelDensityBottom"
        Me.PanelDensityBottom.BackColor = System.Drawing.Color.White
        Me.PanelDensityBottom.Visible = False
        Me.PanelDensityBottom.Controls.Add(Me.PictureBoxDensityBottom)
        Me.PanelDensityBottom.Controls.Add(Me.LabelPanelDensityBottom0)
        Me.PictureBoxDensityBottom.Name = "PictureBoxDensityBottom"
        Me.PictureBoxDensityBottom.BackColor = System.Drawing.Color.White
        Me.PictureBoxDensityBottom.Controls.Add(Me.ShapeContainer3)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ArrayRectangleShapeDensityBottom.Visible = False
        Me.ArrayRectangleShapeDensityBottom.Parent = Me.ShapeContainer3
        Me.LabelPanelDensityBottom0.Name = "LabelPanelDensityBottom0"
        Me.LabelPanelDensityBottom0.Visible = False
        '
        'PanelGelMessageResults
        '
        Me.PanelGelMessageResults.Name = "PanelGelMessageResults"
        Me.PanelGelMessageResults.BackColor = System.Drawing.Color.White
        Me.PanelGelMessageResults.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelGelMessageResults.Visible = False
        Me.PanelGelMessageResults.Controls.Add(Me.LabelGelMessageResults)
        Me.LabelGelMessageResults.Name = "LabelGelMessageResults"
        Me.LabelGelMessageResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelGelMessageResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        '
        'PanelACGT: ACGT sequence picture
        '
        Me.PanelACGT.Name = "PanelACGT"
        Me.PanelACGT.BackColor = System.Drawing.Color.White
        Me.PanelACGT.Visible = False
        Me.PanelACGT.Controls.Add(Me.PictureBoxACGT)
        Me.PanelACGT.Controls.Add(Me.LabelPanelACGT0)
        Me.PictureBoxACGT.Name = "PictureBoxACGT"
        Me.PictureBoxACGT.BackColor = System.Drawing.Color.White
        Me.LabelPanelACGT0.Name = "LabelPanelACGT0"
        Me.LabelPanelACGT0.Visible = False
        '
        'formGel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.PanelGelMain)
        Me.Controls.Add(Me.PanelGelShape1)
        Me.Controls.Add(Me.GridGelSetup)
        Me.Controls.Add(Me.PanelGelStatusBkg)
        Me.Controls.Add(Me.ButtonGelAnalyze)
        Me.Controls.Add(Me.PanelGelMessageMain)
        Me.Controls.Add(Me.PanelGelToolsDraw)
        Me.Controls.Add(Me.PanelGelToolsDistance)
        Me.Controls.Add(Me.PanelGelToolsDensity)
        Me.Controls.Add(Me.PanelGelToolsResults)
        Me.Controls.Add(Me.PanelDensityMain)
        Me.Controls.Add(Me.PanelDensitySide)
        Me.Controls.Add(Me.PanelDensityBottom)
        Me.Controls.Add(Me.PanelGelMessageResults)
        Me.Controls.Add(Me.PanelACGT)
        Me.Controls.Add(Me.GridGelResults)
        Me.Controls.Add(Me.GridGelDataTemp)
        Me.Controls.Add(Me.tbrGel)
        Me.Controls.Add(Me.mnuGel)
        Me.MainMenuStrip = Me.mnuGel
        Me.Icon = My.Resources.iconGel
        Me.KeyPreview = True
        Me.Name = "formGel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = ""
        Me.mnuGel.ResumeLayout(False)
        Me.mnuGel.PerformLayout()
        Me.tbrGel.ResumeLayout(False)
        Me.tbrGel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
