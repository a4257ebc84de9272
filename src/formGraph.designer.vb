Partial Class formGraph
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formGraph))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbrGraph = New System.Windows.Forms.ToolStrip()
        Me.tbrGraphToClipboard = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphToFile = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGraphDrawPoints = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphDrawLines = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphDrawPointsAndLines = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGraphScale = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphAdjust = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGraphUndoMostRecentPointDelete = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGraphSetGraphColors = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrGraphGraphingHelp = New System.Windows.Forms.ToolStripButton()
        Me.tbrGraphDpi = New System.Windows.Forms.ToolStripButton()
        Me.mnuGraph = New System.Windows.Forms.MenuStrip()
        Me.mnuGraphOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphUndoMostRecentPointDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGraphDrawPoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphDrawLines = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphDrawPointsAndLines = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGraphCursor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphCursorLC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphCursorRC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGraphXDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphXLowToHigh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphXHighToLow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphYDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphYLowToHigh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphYHighToLow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphScale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphAdjust = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGraphSetGraphColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSetDataEraserSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphEraser5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphEraser10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphEraser25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphEraser50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphEraser100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSep3a = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusubGraphEraserCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphEditInsertMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphKeyboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphMouse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphTemporaryFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphAddCurrentDataPoint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphClearTemporaryData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphCopyTemporaryData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGraphCopyScreenImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphSep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGraphSavexyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubGraphToFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphLoadxyData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphGraphingHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphCustomerSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphExitToDigitizingScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphExitToMainMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTipGraph = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonGraphLeast = New System.Windows.Forms.Button()
        Me.ButtonGraphDerivative = New System.Windows.Forms.Button()
        Me.ButtonGraphSmooth = New System.Windows.Forms.Button()
        Me.ButtonGraphAdjust = New System.Windows.Forms.Button()
        Me.ButtonGraphArea = New System.Windows.Forms.Button()
        Me.ButtonGraphExpand = New System.Windows.Forms.Button()
        Me.ButtonGraphSort = New System.Windows.Forms.Button()
        Me.ButtonGraphErase = New System.Windows.Forms.Button()
        Me.ButtonGraphDelete = New System.Windows.Forms.Button()
        Me.ButtonGraphInsert = New System.Windows.Forms.Button()
        Me.ButtonGraphEdit = New System.Windows.Forms.Button()
        Me.ButtonGraphRC = New System.Windows.Forms.Button()
        Me.ButtonGraphLC = New System.Windows.Forms.Button()
        Me.PanelGraphMain = New System.Windows.Forms.Panel()
        Me.ShapeGraphEraserBox = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGraphRC = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGraphLC = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGraphMain = New System.Windows.Forms.PictureBox()
        Me.LabelGraphYmax = New System.Windows.Forms.Label()
        Me.LabelGraphYmin = New System.Windows.Forms.Label()
        Me.LabelGraphXmin = New System.Windows.Forms.Label()
        Me.LabelGraphXmax = New System.Windows.Forms.Label()
        Me.PanelGraphButtonsMain = New System.Windows.Forms.Panel()
        Me.LabelGraphLeast = New System.Windows.Forms.Label()
        Me.LabelGraphDerivative = New System.Windows.Forms.Label()
        Me.LabelGraphSmooth = New System.Windows.Forms.Label()
        Me.LabelGraphAdjust = New System.Windows.Forms.Label()
        Me.LabelGraphArea = New System.Windows.Forms.Label()
        Me.LabelGraphExpand = New System.Windows.Forms.Label()
        Me.LabelGraphSort = New System.Windows.Forms.Label()
        Me.LabelGraphErase = New System.Windows.Forms.Label()
        Me.GridGraphData = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelGraphMessage = New System.Windows.Forms.Panel()
        Me.LabelGraphMessage = New System.Windows.Forms.Label()
        Me.PanelGraphButtonsGrid = New System.Windows.Forms.Panel()
        Me.LabelGraphDelete = New System.Windows.Forms.Label()
        Me.LabelGraphInsert = New System.Windows.Forms.Label()
        Me.LabelGraphEdit = New System.Windows.Forms.Label()
        Me.PanelGraphButtonsCursor = New System.Windows.Forms.Panel()
        Me.ButtonGraphArrowRBig = New System.Windows.Forms.Button()
        Me.ButtonGraphArrowRSmall = New System.Windows.Forms.Button()
        Me.ButtonGraphArrowLSmall = New System.Windows.Forms.Button()
        Me.ButtonGraphArrowLBig = New System.Windows.Forms.Button()
        Me.TimerCursorGraph = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSkipGraph = New System.Windows.Forms.Timer(Me.components)
        Me.GridGraphDataTemp = New System.Windows.Forms.DataGridView()
        Me.XValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrGraph.SuspendLayout()
        Me.mnuGraph.SuspendLayout()
        Me.PanelGraphMain.SuspendLayout()
        CType(Me.ShapeGraphEraserBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphRC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphLC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGraphMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGraphButtonsMain.SuspendLayout()
        CType(Me.GridGraphData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGraphMessage.SuspendLayout()
        Me.PanelGraphButtonsGrid.SuspendLayout()
        Me.PanelGraphButtonsCursor.SuspendLayout()
        CType(Me.GridGraphDataTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGraph
        '
        Me.tbrGraph.BackgroundImage = My.Resources.Resources.tbrbkg
        Me.tbrGraph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tbrGraph.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbrGraph.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrGraphToClipboard, Me.tbrGraphToFile, Me.tbrGraphSep1, Me.tbrGraphDrawPoints, Me.tbrGraphDrawLines, Me.tbrGraphDrawPointsAndLines, Me.tbrGraphSep2, Me.tbrGraphScale, Me.tbrGraphAdjust, Me.tbrGraphSep3, Me.tbrGraphUndoMostRecentPointDelete, Me.tbrGraphSep4, Me.tbrGraphSetGraphColors, Me.tbrGraphSep5, Me.tbrGraphGraphingHelp, Me.tbrGraphDpi})
        Me.tbrGraph.Location = New System.Drawing.Point(0, 24)
        Me.tbrGraph.Name = "tbrGraph"
        Me.tbrGraph.Size = New System.Drawing.Size(784, 25)
        Me.tbrGraph.TabIndex = 1
        Me.tbrGraph.Text = "Graph Toolbar"
        '
        'tbrGraphToClipboard
        '
        Me.tbrGraphToClipboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphToClipboard.Image = CType(resources.GetObject("tbrGraphToClipboard.Image"), System.Drawing.Image)
        Me.tbrGraphToClipboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphToClipboard.Name = "tbrGraphToClipboard"
        Me.tbrGraphToClipboard.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphToClipboard.Text = "Copy (x,y) Data to Clipboard"
        '
        'tbrGraphToFile
        '
        Me.tbrGraphToFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphToFile.Image = CType(resources.GetObject("tbrGraphToFile.Image"), System.Drawing.Image)
        Me.tbrGraphToFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphToFile.Name = "tbrGraphToFile"
        Me.tbrGraphToFile.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphToFile.Text = "Save (x,y) Data"
        '
        'tbrGraphSep1
        '
        Me.tbrGraphSep1.Name = "tbrGraphSep1"
        Me.tbrGraphSep1.Size = New System.Drawing.Size(6, 25)
        '
        'tbrGraphDrawPoints
        '
        Me.tbrGraphDrawPoints.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphDrawPoints.Image = My.Resources.Resources.mnuIconDrawPoints
        Me.tbrGraphDrawPoints.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphDrawPoints.Name = "tbrGraphDrawPoints"
        Me.tbrGraphDrawPoints.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphDrawPoints.Text = "Draw Points"
        '
        'tbrGraphDrawLines
        '
        Me.tbrGraphDrawLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphDrawLines.Image = My.Resources.Resources.mnuIconDrawLines
        Me.tbrGraphDrawLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphDrawLines.Name = "tbrGraphDrawLines"
        Me.tbrGraphDrawLines.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphDrawLines.Text = "Draw Lines"
        '
        'tbrGraphDrawPointsAndLines
        '
        Me.tbrGraphDrawPointsAndLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphDrawPointsAndLines.Image = My.Resources.Resources.mnuIconDrawPointsLines
        Me.tbrGraphDrawPointsAndLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphDrawPointsAndLines.Name = "tbrGraphDrawPointsAndLines"
        Me.tbrGraphDrawPointsAndLines.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphDrawPointsAndLines.Text = "Draw Points and Lines"
        '
        'tbrGraphSep2
        '
        Me.tbrGraphSep2.Name = "tbrGraphSep2"
        Me.tbrGraphSep2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrGraphScale
        '
        Me.tbrGraphScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphScale.Image = My.Resources.Resources.mnuIconScale1
        Me.tbrGraphScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphScale.Name = "tbrGraphScale"
        Me.tbrGraphScale.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphScale.Text = "Set Scale"
        '
        'tbrGraphAdjust
        '
        Me.tbrGraphAdjust.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphAdjust.Image = My.Resources.Resources.mnuIconAdjustX
        Me.tbrGraphAdjust.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphAdjust.Name = "tbrGraphAdjust"
        Me.tbrGraphAdjust.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphAdjust.Text = "Adjust X Data Spacing"
        '
        'tbrGraphSep3
        '
        Me.tbrGraphSep3.Name = "tbrGraphSep3"
        Me.tbrGraphSep3.Size = New System.Drawing.Size(6, 25)
        '
        'tbrGraphUndoMostRecentPointDelete
        '
        Me.tbrGraphUndoMostRecentPointDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphUndoMostRecentPointDelete.Image = My.Resources.Resources.mnuIconRestore
        Me.tbrGraphUndoMostRecentPointDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphUndoMostRecentPointDelete.Name = "tbrGraphUndoMostRecentPointDelete"
        Me.tbrGraphUndoMostRecentPointDelete.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphUndoMostRecentPointDelete.Text = "Undo Most Recent Point Delete"
        '
        'tbrGraphSep4
        '
        Me.tbrGraphSep4.Name = "tbrGraphSep4"
        Me.tbrGraphSep4.Size = New System.Drawing.Size(6, 25)
        '
        'tbrGraphSetGraphColors
        '
        Me.tbrGraphSetGraphColors.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphSetGraphColors.Image = My.Resources.Resources.mnuIconColors
        Me.tbrGraphSetGraphColors.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphSetGraphColors.Name = "tbrGraphSetGraphColors"
        Me.tbrGraphSetGraphColors.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphSetGraphColors.Text = "Set Graph Colors"
        '
        'tbrGraphSep5
        '
        Me.tbrGraphSep5.Name = "tbrGraphSep5"
        Me.tbrGraphSep5.Size = New System.Drawing.Size(6, 25)
        '
        'tbrGraphGraphingHelp
        '
        Me.tbrGraphGraphingHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphGraphingHelp.Image = CType(resources.GetObject("tbrGraphGraphingHelp.Image"), System.Drawing.Image)
        Me.tbrGraphGraphingHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphGraphingHelp.Name = "tbrGraphGraphingHelp"
        Me.tbrGraphGraphingHelp.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphGraphingHelp.Text = "Graphing Help"
        '
        'tbrGraphDpi
        '
        Me.tbrGraphDpi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrGraphDpi.Image = My.Resources.Resources.mnuIconDpi
        Me.tbrGraphDpi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrGraphDpi.Name = "tbrGraphDpi"
        Me.tbrGraphDpi.Size = New System.Drawing.Size(23, 22)
        Me.tbrGraphDpi.Text = "System Display dpi Warning"
        '
        'mnuGraph
        '
        Me.mnuGraph.BackgroundImage = My.Resources.Resources.mnubkg
        Me.mnuGraph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mnuGraph.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraphOptions, Me.mnuGraphHelp, Me.mnuGraphExit})
        Me.mnuGraph.Location = New System.Drawing.Point(0, 0)
        Me.mnuGraph.Name = "mnuGraph"
        Me.mnuGraph.Size = New System.Drawing.Size(784, 24)
        Me.mnuGraph.TabIndex = 0
        Me.mnuGraph.Text = "Graph Menu"
        '
        'mnuGraphOptions
        '
        Me.mnuGraphOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraphUndoMostRecentPointDelete, Me.mnuGraphSep1, Me.mnuGraphDrawPoints, Me.mnuGraphDrawLines, Me.mnuGraphDrawPointsAndLines, Me.mnuGraphSep2, Me.mnuGraphCursor, Me.mnuGraphSep3, Me.mnuGraphXDirection, Me.mnuGraphYDirection, Me.mnuGraphScale, Me.mnuGraphAdjust, Me.mnuGraphSep4, Me.mnuGraphSetGraphColors, Me.mnuGraphSetDataEraserSize, Me.mnuGraphEditInsertMode, Me.mnuGraphTemporaryFile, Me.mnuGraphSep5, Me.mnuGraphCopyScreenImage, Me.mnuGraphSep6, Me.mnuGraphSavexyData, Me.mnuGraphLoadxyData})
        Me.mnuGraphOptions.Name = "mnuGraphOptions"
        Me.mnuGraphOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuGraphOptions.Text = "&Options"
        '
        'mnuGraphUndoMostRecentPointDelete
        '
        Me.mnuGraphUndoMostRecentPointDelete.Image = CType(resources.GetObject("mnuGraphUndoMostRecentPointDelete.Image"), System.Drawing.Image)
        Me.mnuGraphUndoMostRecentPointDelete.Name = "mnuGraphUndoMostRecentPointDelete"
        Me.mnuGraphUndoMostRecentPointDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuGraphUndoMostRecentPointDelete.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphUndoMostRecentPointDelete.Text = "&Undo Most Recent Point Delete"
        '
        'mnuGraphSep1
        '
        Me.mnuGraphSep1.Name = "mnuGraphSep1"
        Me.mnuGraphSep1.Size = New System.Drawing.Size(277, 6)
        '
        'mnuGraphDrawPoints
        '
        Me.mnuGraphDrawPoints.Image = My.Resources.Resources.mnuIconDrawPoints
        Me.mnuGraphDrawPoints.Name = "mnuGraphDrawPoints"
        Me.mnuGraphDrawPoints.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuGraphDrawPoints.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphDrawPoints.Text = "Draw P&oints"
        '
        'mnuGraphDrawLines
        '
        Me.mnuGraphDrawLines.Image = My.Resources.Resources.mnuIconDrawLines
        Me.mnuGraphDrawLines.Name = "mnuGraphDrawLines"
        Me.mnuGraphDrawLines.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuGraphDrawLines.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphDrawLines.Text = "Draw Li&nes"
        '
        'mnuGraphDrawPointsAndLines
        '
        Me.mnuGraphDrawPointsAndLines.Image = My.Resources.Resources.mnuIconDrawPointsLines
        Me.mnuGraphDrawPointsAndLines.Name = "mnuGraphDrawPointsAndLines"
        Me.mnuGraphDrawPointsAndLines.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuGraphDrawPointsAndLines.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphDrawPointsAndLines.Text = "Dra&w Points and Lines"
        '
        'mnuGraphSep2
        '
        Me.mnuGraphSep2.Name = "mnuGraphSep2"
        Me.mnuGraphSep2.Size = New System.Drawing.Size(277, 6)
        '
        'mnuGraphCursor
        '
        Me.mnuGraphCursor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGraphCursorLC, Me.mnusubGraphCursorRC})
        Me.mnuGraphCursor.Name = "mnuGraphCursor"
        Me.mnuGraphCursor.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphCursor.Text = "Select C&ursor"
        '
        'mnusubGraphCursorLC
        '
        Me.mnusubGraphCursorLC.Image = My.Resources.Resources.mnuIconCursorL
        Me.mnusubGraphCursorLC.Name = "mnusubGraphCursorLC"
        Me.mnusubGraphCursorLC.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.mnusubGraphCursorLC.Size = New System.Drawing.Size(180, 22)
        Me.mnusubGraphCursorLC.Text = "&Left Cursor"
        '
        'mnusubGraphCursorRC
        '
        Me.mnusubGraphCursorRC.Image = My.Resources.Resources.mnuIconCursorR
        Me.mnusubGraphCursorRC.Name = "mnusubGraphCursorRC"
        Me.mnusubGraphCursorRC.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.mnusubGraphCursorRC.Size = New System.Drawing.Size(180, 22)
        Me.mnusubGraphCursorRC.Text = "&Right Cursor"
        '
        'mnuGraphSep3
        '
        Me.mnuGraphSep3.Name = "mnuGraphSep3"
        Me.mnuGraphSep3.Size = New System.Drawing.Size(277, 6)
        '
        'mnuGraphXDirection
        '
        Me.mnuGraphXDirection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGraphXLowToHigh, Me.mnusubGraphXHighToLow})
        Me.mnuGraphXDirection.Name = "mnuGraphXDirection"
        Me.mnuGraphXDirection.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphXDirection.Text = "&X Direction"
        '
        'mnusubGraphXLowToHigh
        '
        Me.mnusubGraphXLowToHigh.Image = My.Resources.Resources.mnuIconLowtoHighX
        Me.mnusubGraphXLowToHigh.Name = "mnusubGraphXLowToHigh"
        Me.mnusubGraphXLowToHigh.Size = New System.Drawing.Size(139, 22)
        Me.mnusubGraphXLowToHigh.Text = "&Low to High"
        '
        'mnusubGraphXHighToLow
        '
        Me.mnusubGraphXHighToLow.Image = My.Resources.Resources.mnuIconHightoLowX
        Me.mnusubGraphXHighToLow.Name = "mnusubGraphXHighToLow"
        Me.mnusubGraphXHighToLow.Size = New System.Drawing.Size(139, 22)
        Me.mnusubGraphXHighToLow.Text = "&High to Low"
        '
        'mnuGraphYDirection
        '
        Me.mnuGraphYDirection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGraphYLowToHigh, Me.mnusubGraphYHighToLow})
        Me.mnuGraphYDirection.Name = "mnuGraphYDirection"
        Me.mnuGraphYDirection.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphYDirection.Text = "&Y Direction"
        '
        'mnusubGraphYLowToHigh
        '
        Me.mnusubGraphYLowToHigh.Image = My.Resources.Resources.mnuIconLowtoHighY
        Me.mnusubGraphYLowToHigh.Name = "mnusubGraphYLowToHigh"
        Me.mnusubGraphYLowToHigh.Size = New System.Drawing.Size(139, 22)
        Me.mnusubGraphYLowToHigh.Text = "&Low to High"
        '
        'mnusubGraphYHighToLow
        '
        Me.mnusubGraphYHighToLow.Image = My.Resources.Resources.mnuIconHightoLowY
        Me.mnusubGraphYHighToLow.Name = "mnusubGraphYHighToLow"
        Me.mnusubGraphYHighToLow.Size = New System.Drawing.Size(139, 22)
        Me.mnusubGraphYHighToLow.Text = "&High to Low"
        '
        'mnuGraphScale
        '
        Me.mnuGraphScale.Image = My.Resources.Resources.mnuIconScale1
        Me.mnuGraphScale.Name = "mnuGraphScale"
        Me.mnuGraphScale.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphScale.Text = "Se&t Scale..."
        '
        'mnuGraphAdjust
        '
        Me.mnuGraphAdjust.Image = My.Resources.Resources.mnuIconAdjustX
        Me.mnuGraphAdjust.Name = "mnuGraphAdjust"
        Me.mnuGraphAdjust.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphAdjust.Text = "&Adjust X Data Spacing..."
        '
        'mnuGraphSep4
        '
        Me.mnuGraphSep4.Name = "mnuGraphSep4"
        Me.mnuGraphSep4.Size = New System.Drawing.Size(277, 6)
        '
        'mnuGraphSetGraphColors
        '
        Me.mnuGraphSetGraphColors.Image = CType(resources.GetObject("mnuGraphSetGraphColors.Image"), System.Drawing.Image)
        Me.mnuGraphSetGraphColors.Name = "mnuGraphSetGraphColors"
        Me.mnuGraphSetGraphColors.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphSetGraphColors.Text = "Set Graph &Colors..."
        '
        'mnuGraphSetDataEraserSize
        '
        Me.mnuGraphSetDataEraserSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGraphEraser5, Me.mnusubGraphEraser10, Me.mnusubGraphEraser25, Me.mnusubGraphEraser50, Me.mnusubGraphEraser100, Me.mnuGraphSep3a, Me.mnusubGraphEraserCustom})
        Me.mnuGraphSetDataEraserSize.Name = "mnuGraphSetDataEraserSize"
        Me.mnuGraphSetDataEraserSize.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphSetDataEraserSize.Text = "Set Data &Eraser and Data Shifter Size"
        '
        'mnusubGraphEraser5
        '
        Me.mnusubGraphEraser5.Image = My.Resources.Resources.mnuIconErase
        Me.mnusubGraphEraser5.Name = "mnusubGraphEraser5"
        Me.mnusubGraphEraser5.Size = New System.Drawing.Size(121, 22)
        Me.mnusubGraphEraser5.Text = "    &5 x 5 "
        '
        'mnusubGraphEraser10
        '
        Me.mnusubGraphEraser10.Name = "mnusubGraphEraser10"
        Me.mnusubGraphEraser10.Size = New System.Drawing.Size(121, 22)
        Me.mnusubGraphEraser10.Text = "  &10 x 10"
        '
        'mnusubGraphEraser25
        '
        Me.mnusubGraphEraser25.Name = "mnusubGraphEraser25"
        Me.mnusubGraphEraser25.Size = New System.Drawing.Size(121, 22)
        Me.mnusubGraphEraser25.Text = "  &25 x 25"
        '
        'mnusubGraphEraser50
        '
        Me.mnusubGraphEraser50.Name = "mnusubGraphEraser50"
        Me.mnusubGraphEraser50.Size = New System.Drawing.Size(121, 22)
        Me.mnusubGraphEraser50.Text = "  5&0 x 50"
        '
        'mnusubGraphEraser100
        '
        Me.mnusubGraphEraser100.Image = My.Resources.Resources.mnuIconEraseBig
        Me.mnusubGraphEraser100.Name = "mnusubGraphEraser100"
        Me.mnusubGraphEraser100.Size = New System.Drawing.Size(121, 22)
        Me.mnusubGraphEraser100.Text = "100 &x 100"
        '
        'mnuGraphSep3a
        '
        Me.mnuGraphSep3a.Name = "mnuGraphSep3a"
        Me.mnuGraphSep3a.Size = New System.Drawing.Size(118, 6)
        '
        'mnusubGraphEraserCustom
        '
        Me.mnusubGraphEraserCustom.Image = My.Resources.Resources.mnuIconEraseCustom
        Me.mnusubGraphEraserCustom.Name = "mnusubGraphEraserCustom"
        Me.mnusubGraphEraserCustom.Size = New System.Drawing.Size(121, 22)
        Me.mnusubGraphEraserCustom.Text = "Custom"
        '
        'mnuGraphEditInsertMode
        '
        Me.mnuGraphEditInsertMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGraphKeyboard, Me.mnusubGraphMouse})
        Me.mnuGraphEditInsertMode.Name = "mnuGraphEditInsertMode"
        Me.mnuGraphEditInsertMode.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphEditInsertMode.Text = "Edit/&Insert Mode"
        '
        'mnusubGraphKeyboard
        '
        Me.mnusubGraphKeyboard.Image = CType(resources.GetObject("mnusubGraphKeyboard.Image"), System.Drawing.Image)
        Me.mnusubGraphKeyboard.Name = "mnusubGraphKeyboard"
        Me.mnusubGraphKeyboard.Size = New System.Drawing.Size(124, 22)
        Me.mnusubGraphKeyboard.Text = "&Keyboard"
        '
        'mnusubGraphMouse
        '
        Me.mnusubGraphMouse.Image = CType(resources.GetObject("mnusubGraphMouse.Image"), System.Drawing.Image)
        Me.mnusubGraphMouse.Name = "mnusubGraphMouse"
        Me.mnusubGraphMouse.Size = New System.Drawing.Size(124, 22)
        Me.mnusubGraphMouse.Text = "&Mouse"
        '
        'mnuGraphTemporaryFile
        '
        Me.mnuGraphTemporaryFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGraphAddCurrentDataPoint, Me.mnusubGraphClearTemporaryData, Me.mnusubGraphCopyTemporaryData})
        Me.mnuGraphTemporaryFile.Name = "mnuGraphTemporaryFile"
        Me.mnuGraphTemporaryFile.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphTemporaryFile.Text = "Temporary &File"
        '
        'mnusubGraphAddCurrentDataPoint
        '
        Me.mnusubGraphAddCurrentDataPoint.Image = CType(resources.GetObject("mnusubGraphAddCurrentDataPoint.Image"), System.Drawing.Image)
        Me.mnusubGraphAddCurrentDataPoint.Name = "mnusubGraphAddCurrentDataPoint"
        Me.mnusubGraphAddCurrentDataPoint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnusubGraphAddCurrentDataPoint.Size = New System.Drawing.Size(259, 22)
        Me.mnusubGraphAddCurrentDataPoint.Text = "&Add Current Data Point"
        '
        'mnusubGraphClearTemporaryData
        '
        Me.mnusubGraphClearTemporaryData.Image = CType(resources.GetObject("mnusubGraphClearTemporaryData.Image"), System.Drawing.Image)
        Me.mnusubGraphClearTemporaryData.Name = "mnusubGraphClearTemporaryData"
        Me.mnusubGraphClearTemporaryData.Size = New System.Drawing.Size(259, 22)
        Me.mnusubGraphClearTemporaryData.Text = "Cl&ear Temporary Data"
        '
        'mnusubGraphCopyTemporaryData
        '
        Me.mnusubGraphCopyTemporaryData.Image = My.Resources.Resources.mnuIconCopy
        Me.mnusubGraphCopyTemporaryData.Name = "mnusubGraphCopyTemporaryData"
        Me.mnusubGraphCopyTemporaryData.Size = New System.Drawing.Size(259, 22)
        Me.mnusubGraphCopyTemporaryData.Text = "&Copy Temporary Data to Clipboard"
        '
        'mnuGraphSep5
        '
        Me.mnuGraphSep5.Name = "mnuGraphSep5"
        Me.mnuGraphSep5.Size = New System.Drawing.Size(277, 6)
        '
        'mnuGraphCopyScreenImage
        '
        Me.mnuGraphCopyScreenImage.Image = My.Resources.Resources.mnuIconSaveScreen
        Me.mnuGraphCopyScreenImage.Name = "mnuGraphCopyScreenImage"
        Me.mnuGraphCopyScreenImage.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphCopyScreenImage.Text = "Copy Screen Ima&ge to Clipboard"
        '
        'mnuGraphSep6
        '
        Me.mnuGraphSep6.Name = "mnuGraphSep6"
        Me.mnuGraphSep6.Size = New System.Drawing.Size(277, 6)
        '
        'mnuGraphSavexyData
        '
        Me.mnuGraphSavexyData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubGraphToClipboard, Me.mnusubGraphToFile})
        Me.mnuGraphSavexyData.Image = My.Resources.Resources.mnuIconSave
        Me.mnuGraphSavexyData.Name = "mnuGraphSavexyData"
        Me.mnuGraphSavexyData.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphSavexyData.Text = "&Save (x,y) Data"
        '
        'mnusubGraphToClipboard
        '
        Me.mnusubGraphToClipboard.Image = CType(resources.GetObject("mnusubGraphToClipboard.Image"), System.Drawing.Image)
        Me.mnusubGraphToClipboard.Name = "mnusubGraphToClipboard"
        Me.mnusubGraphToClipboard.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnusubGraphToClipboard.Size = New System.Drawing.Size(191, 22)
        Me.mnusubGraphToClipboard.Text = "to &Clipboard..."
        '
        'mnusubGraphToFile
        '
        Me.mnusubGraphToFile.Image = CType(resources.GetObject("mnusubGraphToFile.Image"), System.Drawing.Image)
        Me.mnusubGraphToFile.Name = "mnusubGraphToFile"
        Me.mnusubGraphToFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnusubGraphToFile.Size = New System.Drawing.Size(191, 22)
        Me.mnusubGraphToFile.Text = "to &File..."
        '
        'mnuGraphLoadxyData
        '
        Me.mnuGraphLoadxyData.Image = CType(resources.GetObject("mnuGraphLoadxyData.Image"), System.Drawing.Image)
        Me.mnuGraphLoadxyData.Name = "mnuGraphLoadxyData"
        Me.mnuGraphLoadxyData.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuGraphLoadxyData.Size = New System.Drawing.Size(280, 22)
        Me.mnuGraphLoadxyData.Text = "&Load (x,y) Data..."
        '
        'mnuGraphHelp
        '
        Me.mnuGraphHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraphGraphingHelp, Me.mnuGraphCustomerSupport})
        Me.mnuGraphHelp.Name = "mnuGraphHelp"
        Me.mnuGraphHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuGraphHelp.Text = "&Help"
        '
        'mnuGraphGraphingHelp
        '
        Me.mnuGraphGraphingHelp.Image = CType(resources.GetObject("mnuGraphGraphingHelp.Image"), System.Drawing.Image)
        Me.mnuGraphGraphingHelp.Name = "mnuGraphGraphingHelp"
        Me.mnuGraphGraphingHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuGraphGraphingHelp.Size = New System.Drawing.Size(199, 22)
        Me.mnuGraphGraphingHelp.Text = "Graphing &Help..."
        '
        'mnuGraphCustomerSupport
        '
        Me.mnuGraphCustomerSupport.Image = CType(resources.GetObject("mnuGraphCustomerSupport.Image"), System.Drawing.Image)
        Me.mnuGraphCustomerSupport.Name = "mnuGraphCustomerSupport"
        Me.mnuGraphCustomerSupport.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuGraphCustomerSupport.Size = New System.Drawing.Size(199, 22)
        Me.mnuGraphCustomerSupport.Text = "&Customer Support..."
        '
        'mnuGraphExit
        '
        Me.mnuGraphExit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraphExitToDigitizingScreen, Me.mnuGraphExitToMainMenu})
        Me.mnuGraphExit.Name = "mnuGraphExit"
        Me.mnuGraphExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuGraphExit.Text = "E&xit"
        '
        'mnuGraphExitToDigitizingScreen
        '
        Me.mnuGraphExitToDigitizingScreen.Image = My.Resources.Resources.mnuIconDigitize
        Me.mnuGraphExitToDigitizingScreen.Name = "mnuGraphExitToDigitizingScreen"
        Me.mnuGraphExitToDigitizingScreen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuGraphExitToDigitizingScreen.Size = New System.Drawing.Size(318, 22)
        Me.mnuGraphExitToDigitizingScreen.Text = "Exit Graph... return to &Digitizing Screen"
        '
        'mnuGraphExitToMainMenu
        '
        Me.mnuGraphExitToMainMenu.Image = My.Resources.Resources.mnuIconMain
        Me.mnuGraphExitToMainMenu.Name = "mnuGraphExitToMainMenu"
        Me.mnuGraphExitToMainMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuGraphExitToMainMenu.Size = New System.Drawing.Size(318, 22)
        Me.mnuGraphExitToMainMenu.Text = "E&xit Graph... return to Main Menu"
        '
        'ButtonGraphLeast
        '
        Me.ButtonGraphLeast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphLeast.FlatAppearance.BorderSize = 0
        Me.ButtonGraphLeast.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphLeast.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphLeast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphLeast.Image = My.Resources.Resources.btnGraphLeast
        Me.ButtonGraphLeast.Location = New System.Drawing.Point(513, 1)
        Me.ButtonGraphLeast.Name = "ButtonGraphLeast"
        Me.ButtonGraphLeast.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphLeast.TabIndex = 40
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphLeast, "Calculate Least Squares Data Fit")
        Me.ButtonGraphLeast.UseVisualStyleBackColor = True
        '
        'ButtonGraphDerivative
        '
        Me.ButtonGraphDerivative.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphDerivative.FlatAppearance.BorderSize = 0
        Me.ButtonGraphDerivative.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphDerivative.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphDerivative.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphDerivative.Image = My.Resources.Resources.btnGraphDerivative
        Me.ButtonGraphDerivative.Location = New System.Drawing.Point(441, 1)
        Me.ButtonGraphDerivative.Name = "ButtonGraphDerivative"
        Me.ButtonGraphDerivative.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphDerivative.TabIndex = 39
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphDerivative, "Calculate Derivative Data")
        Me.ButtonGraphDerivative.UseVisualStyleBackColor = True
        '
        'ButtonGraphSmooth
        '
        Me.ButtonGraphSmooth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphSmooth.FlatAppearance.BorderSize = 0
        Me.ButtonGraphSmooth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphSmooth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphSmooth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphSmooth.Image = My.Resources.Resources.btnGraphSmooth
        Me.ButtonGraphSmooth.Location = New System.Drawing.Point(369, 1)
        Me.ButtonGraphSmooth.Name = "ButtonGraphSmooth"
        Me.ButtonGraphSmooth.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphSmooth.TabIndex = 38
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphSmooth, "Smooth Data")
        Me.ButtonGraphSmooth.UseVisualStyleBackColor = True
        '
        'ButtonGraphAdjust
        '
        Me.ButtonGraphAdjust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphAdjust.FlatAppearance.BorderSize = 0
        Me.ButtonGraphAdjust.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphAdjust.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphAdjust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphAdjust.Image = My.Resources.Resources.btnGraphAdjust
        Me.ButtonGraphAdjust.Location = New System.Drawing.Point(297, 1)
        Me.ButtonGraphAdjust.Name = "ButtonGraphAdjust"
        Me.ButtonGraphAdjust.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphAdjust.TabIndex = 37
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphAdjust, "Adjust X Data Spacing")
        Me.ButtonGraphAdjust.UseVisualStyleBackColor = True
        '
        'ButtonGraphArea
        '
        Me.ButtonGraphArea.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphArea.FlatAppearance.BorderSize = 0
        Me.ButtonGraphArea.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArea.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphArea.Image = My.Resources.Resources.btnGraphArea
        Me.ButtonGraphArea.Location = New System.Drawing.Point(225, 1)
        Me.ButtonGraphArea.Name = "ButtonGraphArea"
        Me.ButtonGraphArea.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphArea.TabIndex = 36
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphArea, "Integrate Area Between Cursors")
        Me.ButtonGraphArea.UseVisualStyleBackColor = True
        '
        'ButtonGraphExpand
        '
        Me.ButtonGraphExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphExpand.FlatAppearance.BorderSize = 0
        Me.ButtonGraphExpand.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphExpand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphExpand.Image = My.Resources.Resources.btnGraphExpand
        Me.ButtonGraphExpand.Location = New System.Drawing.Point(153, 1)
        Me.ButtonGraphExpand.Name = "ButtonGraphExpand"
        Me.ButtonGraphExpand.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphExpand.TabIndex = 35
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphExpand, "Expand Cursor Region  or Right Click for Full Scale")
        Me.ButtonGraphExpand.UseVisualStyleBackColor = True
        '
        'ButtonGraphSort
        '
        Me.ButtonGraphSort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphSort.FlatAppearance.BorderSize = 0
        Me.ButtonGraphSort.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphSort.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphSort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphSort.Image = My.Resources.Resources.btnGraphSort
        Me.ButtonGraphSort.Location = New System.Drawing.Point(81, 1)
        Me.ButtonGraphSort.Name = "ButtonGraphSort"
        Me.ButtonGraphSort.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphSort.TabIndex = 34
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphSort, "Sort X Data")
        Me.ButtonGraphSort.UseVisualStyleBackColor = True
        '
        'ButtonGraphErase
        '
        Me.ButtonGraphErase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphErase.FlatAppearance.BorderSize = 0
        Me.ButtonGraphErase.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphErase.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphErase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphErase.Image = My.Resources.Resources.btnGraphErase
        Me.ButtonGraphErase.Location = New System.Drawing.Point(9, 1)
        Me.ButtonGraphErase.Name = "ButtonGraphErase"
        Me.ButtonGraphErase.Size = New System.Drawing.Size(50, 51)
        Me.ButtonGraphErase.TabIndex = 33
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphErase, "Erase Data Points")
        Me.ButtonGraphErase.UseVisualStyleBackColor = True
        '
        'ButtonGraphDelete
        '
        Me.ButtonGraphDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphDelete.FlatAppearance.BorderSize = 0
        Me.ButtonGraphDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphDelete.Image = My.Resources.Resources.btnGraphDelete
        Me.ButtonGraphDelete.Location = New System.Drawing.Point(146, 1)
        Me.ButtonGraphDelete.Name = "ButtonGraphDelete"
        Me.ButtonGraphDelete.Size = New System.Drawing.Size(40, 41)
        Me.ButtonGraphDelete.TabIndex = 36
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphDelete, "Delete Selected Data Point")
        Me.ButtonGraphDelete.UseVisualStyleBackColor = True
        '
        'ButtonGraphInsert
        '
        Me.ButtonGraphInsert.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphInsert.FlatAppearance.BorderSize = 0
        Me.ButtonGraphInsert.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphInsert.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphInsert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphInsert.Image = My.Resources.Resources.btnGraphInsert
        Me.ButtonGraphInsert.Location = New System.Drawing.Point(80, 1)
        Me.ButtonGraphInsert.Name = "ButtonGraphInsert"
        Me.ButtonGraphInsert.Size = New System.Drawing.Size(40, 41)
        Me.ButtonGraphInsert.TabIndex = 35
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphInsert, "Insert New Data Point")
        Me.ButtonGraphInsert.UseVisualStyleBackColor = True
        '
        'ButtonGraphEdit
        '
        Me.ButtonGraphEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphEdit.FlatAppearance.BorderSize = 0
        Me.ButtonGraphEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphEdit.Image = My.Resources.Resources.btnGraphEdit
        Me.ButtonGraphEdit.Location = New System.Drawing.Point(13, 1)
        Me.ButtonGraphEdit.Name = "ButtonGraphEdit"
        Me.ButtonGraphEdit.Size = New System.Drawing.Size(40, 41)
        Me.ButtonGraphEdit.TabIndex = 34
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphEdit, "Edit Selected Data Point")
        Me.ButtonGraphEdit.UseVisualStyleBackColor = True
        '
        'ButtonGraphRC
        '
        Me.ButtonGraphRC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphRC.FlatAppearance.BorderSize = 0
        Me.ButtonGraphRC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphRC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphRC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphRC.Image = My.Resources.Resources.btnGraphRCOff
        Me.ButtonGraphRC.Location = New System.Drawing.Point(188, 1)
        Me.ButtonGraphRC.Name = "ButtonGraphRC"
        Me.ButtonGraphRC.Size = New System.Drawing.Size(40, 41)
        Me.ButtonGraphRC.TabIndex = 36
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphRC, "Select Right Cursor")
        Me.ButtonGraphRC.UseVisualStyleBackColor = True
        '
        'ButtonGraphLC
        '
        Me.ButtonGraphLC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphLC.FlatAppearance.BorderSize = 0
        Me.ButtonGraphLC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphLC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphLC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphLC.Image = My.Resources.Resources.btnGraphLCOff
        Me.ButtonGraphLC.Location = New System.Drawing.Point(3, 1)
        Me.ButtonGraphLC.Name = "ButtonGraphLC"
        Me.ButtonGraphLC.Size = New System.Drawing.Size(40, 41)
        Me.ButtonGraphLC.TabIndex = 35
        Me.ToolTipGraph.SetToolTip(Me.ButtonGraphLC, "Select Left Cursor")
        Me.ButtonGraphLC.UseVisualStyleBackColor = True
        '
        'PanelGraphMain
        '
        Me.PanelGraphMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelGraphMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PanelGraphMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphMain.Controls.Add(Me.ShapeGraphEraserBox)
        Me.PanelGraphMain.Controls.Add(Me.PictureBoxGraphRC)
        Me.PanelGraphMain.Controls.Add(Me.PictureBoxGraphLC)
        Me.PanelGraphMain.Controls.Add(Me.PictureBoxGraphMain)
        Me.PanelGraphMain.Location = New System.Drawing.Point(207, 55)
        Me.PanelGraphMain.Name = "PanelGraphMain"
        Me.PanelGraphMain.Size = New System.Drawing.Size(573, 384)
        Me.PanelGraphMain.TabIndex = 11
        '
        'ShapeGraphEraserBox
        '
        Me.ShapeGraphEraserBox.BackColor = System.Drawing.Color.Transparent
        Me.ShapeGraphEraserBox.BackgroundImage = My.Resources.Resources.xyEraserBox
        Me.ShapeGraphEraserBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShapeGraphEraserBox.Enabled = False
        Me.ShapeGraphEraserBox.Location = New System.Drawing.Point(6, 327)
        Me.ShapeGraphEraserBox.Name = "ShapeGraphEraserBox"
        Me.ShapeGraphEraserBox.Size = New System.Drawing.Size(25, 25)
        Me.ShapeGraphEraserBox.TabIndex = 39
        Me.ShapeGraphEraserBox.TabStop = False
        Me.ShapeGraphEraserBox.Visible = False
        '
        'PictureBoxGraphRC
        '
        Me.PictureBoxGraphRC.BackColor = System.Drawing.Color.Red
        Me.PictureBoxGraphRC.Enabled = False
        Me.PictureBoxGraphRC.Location = New System.Drawing.Point(561, 358)
        Me.PictureBoxGraphRC.Name = "PictureBoxGraphRC"
        Me.PictureBoxGraphRC.Size = New System.Drawing.Size(1, 20)
        Me.PictureBoxGraphRC.TabIndex = 8
        Me.PictureBoxGraphRC.TabStop = False
        Me.PictureBoxGraphRC.Visible = False
        '
        'PictureBoxGraphLC
        '
        Me.PictureBoxGraphLC.BackColor = System.Drawing.Color.Red
        Me.PictureBoxGraphLC.Enabled = False
        Me.PictureBoxGraphLC.Location = New System.Drawing.Point(10, 358)
        Me.PictureBoxGraphLC.Name = "PictureBoxGraphLC"
        Me.PictureBoxGraphLC.Size = New System.Drawing.Size(1, 20)
        Me.PictureBoxGraphLC.TabIndex = 7
        Me.PictureBoxGraphLC.TabStop = False
        Me.PictureBoxGraphLC.Visible = False
        '
        'PictureBoxGraphMain
        '
        Me.PictureBoxGraphMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBoxGraphMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxGraphMain.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxGraphMain.Name = "PictureBoxGraphMain"
        Me.PictureBoxGraphMain.Size = New System.Drawing.Size(573, 384)
        Me.PictureBoxGraphMain.TabIndex = 6
        Me.PictureBoxGraphMain.TabStop = False
        '
        'LabelGraphYmax
        '
        Me.LabelGraphYmax.Location = New System.Drawing.Point(116, 52)
        Me.LabelGraphYmax.Name = "LabelGraphYmax"
        Me.LabelGraphYmax.Size = New System.Drawing.Size(85, 16)
        Me.LabelGraphYmax.TabIndex = 9
        Me.LabelGraphYmax.Text = "Y Max"
        Me.LabelGraphYmax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelGraphYmin
        '
        Me.LabelGraphYmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelGraphYmin.Location = New System.Drawing.Point(116, 423)
        Me.LabelGraphYmin.Name = "LabelGraphYmin"
        Me.LabelGraphYmin.Size = New System.Drawing.Size(85, 16)
        Me.LabelGraphYmin.TabIndex = 10
        Me.LabelGraphYmin.Text = "Y Min"
        Me.LabelGraphYmin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelGraphXmin
        '
        Me.LabelGraphXmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelGraphXmin.Location = New System.Drawing.Point(205, 443)
        Me.LabelGraphXmin.Name = "LabelGraphXmin"
        Me.LabelGraphXmin.Size = New System.Drawing.Size(85, 16)
        Me.LabelGraphXmin.TabIndex = 7
        Me.LabelGraphXmin.Text = "X Min"
        Me.LabelGraphXmin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGraphXmax
        '
        Me.LabelGraphXmax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelGraphXmax.Location = New System.Drawing.Point(692, 443)
        Me.LabelGraphXmax.Name = "LabelGraphXmax"
        Me.LabelGraphXmax.Size = New System.Drawing.Size(85, 16)
        Me.LabelGraphXmax.TabIndex = 8
        Me.LabelGraphXmax.Text = "X Max"
        Me.LabelGraphXmax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelGraphButtonsMain
        '
        Me.PanelGraphButtonsMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelGraphButtonsMain.BackColor = System.Drawing.SystemColors.Control
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphLeast)
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphDerivative)
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphSmooth)
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphAdjust)
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphArea)
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphExpand)
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphSort)
        Me.PanelGraphButtonsMain.Controls.Add(Me.LabelGraphErase)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphLeast)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphDerivative)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphSmooth)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphAdjust)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphArea)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphExpand)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphSort)
        Me.PanelGraphButtonsMain.Controls.Add(Me.ButtonGraphErase)
        Me.PanelGraphButtonsMain.Location = New System.Drawing.Point(207, 490)
        Me.PanelGraphButtonsMain.Name = "PanelGraphButtonsMain"
        Me.PanelGraphButtonsMain.Size = New System.Drawing.Size(573, 67)
        Me.PanelGraphButtonsMain.TabIndex = 5
        '
        'LabelGraphLeast
        '
        Me.LabelGraphLeast.AutoSize = True
        Me.LabelGraphLeast.Location = New System.Drawing.Point(498, 52)
        Me.LabelGraphLeast.Name = "LabelGraphLeast"
        Me.LabelGraphLeast.Size = New System.Drawing.Size(75, 13)
        Me.LabelGraphLeast.TabIndex = 48
        Me.LabelGraphLeast.Text = "Least Squares"
        '
        'LabelGraphDerivative
        '
        Me.LabelGraphDerivative.AutoSize = True
        Me.LabelGraphDerivative.Location = New System.Drawing.Point(437, 52)
        Me.LabelGraphDerivative.Name = "LabelGraphDerivative"
        Me.LabelGraphDerivative.Size = New System.Drawing.Size(55, 13)
        Me.LabelGraphDerivative.TabIndex = 47
        Me.LabelGraphDerivative.Text = "Derivative"
        '
        'LabelGraphSmooth
        '
        Me.LabelGraphSmooth.AutoSize = True
        Me.LabelGraphSmooth.Location = New System.Drawing.Point(371, 52)
        Me.LabelGraphSmooth.Name = "LabelGraphSmooth"
        Me.LabelGraphSmooth.Size = New System.Drawing.Size(43, 13)
        Me.LabelGraphSmooth.TabIndex = 46
        Me.LabelGraphSmooth.Text = "Smooth"
        '
        'LabelGraphAdjust
        '
        Me.LabelGraphAdjust.AutoSize = True
        Me.LabelGraphAdjust.Location = New System.Drawing.Point(281, 52)
        Me.LabelGraphAdjust.Name = "LabelGraphAdjust"
        Me.LabelGraphAdjust.Size = New System.Drawing.Size(78, 13)
        Me.LabelGraphAdjust.TabIndex = 45
        Me.LabelGraphAdjust.Text = "Adjust Spacing"
        '
        'LabelGraphArea
        '
        Me.LabelGraphArea.AutoSize = True
        Me.LabelGraphArea.Location = New System.Drawing.Point(234, 52)
        Me.LabelGraphArea.Name = "LabelGraphArea"
        Me.LabelGraphArea.Size = New System.Drawing.Size(29, 13)
        Me.LabelGraphArea.TabIndex = 44
        Me.LabelGraphArea.Text = "Area"
        '
        'LabelGraphExpand
        '
        Me.LabelGraphExpand.AutoSize = True
        Me.LabelGraphExpand.Location = New System.Drawing.Point(155, 52)
        Me.LabelGraphExpand.Name = "LabelGraphExpand"
        Me.LabelGraphExpand.Size = New System.Drawing.Size(43, 13)
        Me.LabelGraphExpand.TabIndex = 43
        Me.LabelGraphExpand.Text = "Expand"
        '
        'LabelGraphSort
        '
        Me.LabelGraphSort.AutoSize = True
        Me.LabelGraphSort.Location = New System.Drawing.Point(78, 52)
        Me.LabelGraphSort.Name = "LabelGraphSort"
        Me.LabelGraphSort.Size = New System.Drawing.Size(52, 13)
        Me.LabelGraphSort.TabIndex = 42
        Me.LabelGraphSort.Text = "Sort Data"
        '
        'LabelGraphErase
        '
        Me.LabelGraphErase.AutoSize = True
        Me.LabelGraphErase.Location = New System.Drawing.Point(2, 52)
        Me.LabelGraphErase.Name = "LabelGraphErase"
        Me.LabelGraphErase.Size = New System.Drawing.Size(60, 13)
        Me.LabelGraphErase.TabIndex = 41
        Me.LabelGraphErase.Text = "Erase Data"
        '
        'GridGraphData
        '
        Me.GridGraphData.AllowUserToAddRows = False
        Me.GridGraphData.AllowUserToDeleteRows = False
        Me.GridGraphData.AllowUserToResizeColumns = False
        Me.GridGraphData.AllowUserToResizeRows = False
        Me.GridGraphData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GridGraphData.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridGraphData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGraphData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.GridGraphData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridGraphData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridGraphData.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridGraphData.Location = New System.Drawing.Point(3, 77)
        Me.GridGraphData.MultiSelect = False
        Me.GridGraphData.Name = "GridGraphData"
        Me.GridGraphData.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridGraphData.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.GridGraphData.RowHeadersWidth = 45
        Me.GridGraphData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridGraphData.RowTemplate.Height = 16
        Me.GridGraphData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridGraphData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGraphData.Size = New System.Drawing.Size(200, 277)
        Me.GridGraphData.TabIndex = 2
        Me.GridGraphData.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "X:"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.ToolTipText = "X Value"
        Me.DataGridViewTextBoxColumn1.Width = 76
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Y:"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Y Value"
        Me.DataGridViewTextBoxColumn2.Width = 76
        '
        'PanelGraphMessage
        '
        Me.PanelGraphMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelGraphMessage.BackgroundImage = My.Resources.Resources.graphMessage
        Me.PanelGraphMessage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelGraphMessage.Controls.Add(Me.LabelGraphMessage)
        Me.PanelGraphMessage.Location = New System.Drawing.Point(3, 459)
        Me.PanelGraphMessage.Name = "PanelGraphMessage"
        Me.PanelGraphMessage.Size = New System.Drawing.Size(205, 105)
        Me.PanelGraphMessage.TabIndex = 17
        '
        'LabelGraphMessage
        '
        Me.LabelGraphMessage.BackColor = System.Drawing.Color.Transparent
        Me.LabelGraphMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelGraphMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGraphMessage.ForeColor = System.Drawing.Color.White
        Me.LabelGraphMessage.Location = New System.Drawing.Point(0, 0)
        Me.LabelGraphMessage.Name = "LabelGraphMessage"
        Me.LabelGraphMessage.Size = New System.Drawing.Size(205, 105)
        Me.LabelGraphMessage.TabIndex = 0
        Me.LabelGraphMessage.Text = "Message Text:"
        Me.LabelGraphMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelGraphButtonsGrid
        '
        Me.PanelGraphButtonsGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelGraphButtonsGrid.BackColor = System.Drawing.SystemColors.Control
        Me.PanelGraphButtonsGrid.Controls.Add(Me.LabelGraphDelete)
        Me.PanelGraphButtonsGrid.Controls.Add(Me.LabelGraphInsert)
        Me.PanelGraphButtonsGrid.Controls.Add(Me.LabelGraphEdit)
        Me.PanelGraphButtonsGrid.Controls.Add(Me.ButtonGraphDelete)
        Me.PanelGraphButtonsGrid.Controls.Add(Me.ButtonGraphInsert)
        Me.PanelGraphButtonsGrid.Controls.Add(Me.ButtonGraphEdit)
        Me.PanelGraphButtonsGrid.Location = New System.Drawing.Point(3, 358)
        Me.PanelGraphButtonsGrid.Name = "PanelGraphButtonsGrid"
        Me.PanelGraphButtonsGrid.Size = New System.Drawing.Size(200, 57)
        Me.PanelGraphButtonsGrid.TabIndex = 3
        '
        'LabelGraphDelete
        '
        Me.LabelGraphDelete.AutoSize = True
        Me.LabelGraphDelete.Location = New System.Drawing.Point(146, 42)
        Me.LabelGraphDelete.Name = "LabelGraphDelete"
        Me.LabelGraphDelete.Size = New System.Drawing.Size(38, 13)
        Me.LabelGraphDelete.TabIndex = 44
        Me.LabelGraphDelete.Text = "Delete"
        '
        'LabelGraphInsert
        '
        Me.LabelGraphInsert.AutoSize = True
        Me.LabelGraphInsert.Location = New System.Drawing.Point(83, 42)
        Me.LabelGraphInsert.Name = "LabelGraphInsert"
        Me.LabelGraphInsert.Size = New System.Drawing.Size(33, 13)
        Me.LabelGraphInsert.TabIndex = 43
        Me.LabelGraphInsert.Text = "Insert"
        '
        'LabelGraphEdit
        '
        Me.LabelGraphEdit.AutoSize = True
        Me.LabelGraphEdit.Location = New System.Drawing.Point(20, 42)
        Me.LabelGraphEdit.Name = "LabelGraphEdit"
        Me.LabelGraphEdit.Size = New System.Drawing.Size(25, 13)
        Me.LabelGraphEdit.TabIndex = 42
        Me.LabelGraphEdit.Text = "Edit"
        '
        'PanelGraphButtonsCursor
        '
        Me.PanelGraphButtonsCursor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelGraphButtonsCursor.BackColor = System.Drawing.SystemColors.Control
        Me.PanelGraphButtonsCursor.Controls.Add(Me.ButtonGraphArrowRBig)
        Me.PanelGraphButtonsCursor.Controls.Add(Me.ButtonGraphArrowRSmall)
        Me.PanelGraphButtonsCursor.Controls.Add(Me.ButtonGraphArrowLSmall)
        Me.PanelGraphButtonsCursor.Controls.Add(Me.ButtonGraphArrowLBig)
        Me.PanelGraphButtonsCursor.Controls.Add(Me.ButtonGraphRC)
        Me.PanelGraphButtonsCursor.Controls.Add(Me.ButtonGraphLC)
        Me.PanelGraphButtonsCursor.Location = New System.Drawing.Point(379, 441)
        Me.PanelGraphButtonsCursor.Name = "PanelGraphButtonsCursor"
        Me.PanelGraphButtonsCursor.Size = New System.Drawing.Size(229, 43)
        Me.PanelGraphButtonsCursor.TabIndex = 6
        '
        'ButtonGraphArrowRBig
        '
        Me.ButtonGraphArrowRBig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphArrowRBig.FlatAppearance.BorderSize = 0
        Me.ButtonGraphArrowRBig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowRBig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowRBig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphArrowRBig.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGraphArrowRBig.Location = New System.Drawing.Point(148, 3)
        Me.ButtonGraphArrowRBig.Name = "ButtonGraphArrowRBig"
        Me.ButtonGraphArrowRBig.Size = New System.Drawing.Size(35, 35)
        Me.ButtonGraphArrowRBig.TabIndex = 40
        Me.ButtonGraphArrowRBig.Text = ">>"
        Me.ButtonGraphArrowRBig.UseVisualStyleBackColor = True
        '
        'ButtonGraphArrowRSmall
        '
        Me.ButtonGraphArrowRSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphArrowRSmall.FlatAppearance.BorderSize = 0
        Me.ButtonGraphArrowRSmall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowRSmall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowRSmall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphArrowRSmall.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGraphArrowRSmall.Location = New System.Drawing.Point(118, 3)
        Me.ButtonGraphArrowRSmall.Name = "ButtonGraphArrowRSmall"
        Me.ButtonGraphArrowRSmall.Size = New System.Drawing.Size(25, 35)
        Me.ButtonGraphArrowRSmall.TabIndex = 39
        Me.ButtonGraphArrowRSmall.Text = ">"
        Me.ButtonGraphArrowRSmall.UseVisualStyleBackColor = True
        '
        'ButtonGraphArrowLSmall
        '
        Me.ButtonGraphArrowLSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphArrowLSmall.FlatAppearance.BorderSize = 0
        Me.ButtonGraphArrowLSmall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowLSmall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowLSmall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphArrowLSmall.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGraphArrowLSmall.Location = New System.Drawing.Point(88, 3)
        Me.ButtonGraphArrowLSmall.Name = "ButtonGraphArrowLSmall"
        Me.ButtonGraphArrowLSmall.Size = New System.Drawing.Size(25, 35)
        Me.ButtonGraphArrowLSmall.TabIndex = 38
        Me.ButtonGraphArrowLSmall.Text = "<"
        Me.ButtonGraphArrowLSmall.UseVisualStyleBackColor = True
        '
        'ButtonGraphArrowLBig
        '
        Me.ButtonGraphArrowLBig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonGraphArrowLBig.FlatAppearance.BorderSize = 0
        Me.ButtonGraphArrowLBig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowLBig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGraphArrowLBig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGraphArrowLBig.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGraphArrowLBig.Location = New System.Drawing.Point(48, 3)
        Me.ButtonGraphArrowLBig.Name = "ButtonGraphArrowLBig"
        Me.ButtonGraphArrowLBig.Size = New System.Drawing.Size(35, 35)
        Me.ButtonGraphArrowLBig.TabIndex = 37
        Me.ButtonGraphArrowLBig.Text = "<<"
        Me.ButtonGraphArrowLBig.UseVisualStyleBackColor = True
        '
        'TimerCursorGraph
        '
        Me.TimerCursorGraph.Enabled = True
        Me.TimerCursorGraph.Interval = 500
        '
        'GridGraphDataTemp
        '
        Me.GridGraphDataTemp.AllowUserToAddRows = False
        Me.GridGraphDataTemp.AllowUserToDeleteRows = False
        Me.GridGraphDataTemp.AllowUserToResizeColumns = False
        Me.GridGraphDataTemp.AllowUserToResizeRows = False
        Me.GridGraphDataTemp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridGraphDataTemp.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGraphDataTemp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GridGraphDataTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridGraphDataTemp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XValue, Me.YValue})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridGraphDataTemp.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridGraphDataTemp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GridGraphDataTemp.Location = New System.Drawing.Point(3, 423)
        Me.GridGraphDataTemp.Name = "GridGraphDataTemp"
        Me.GridGraphDataTemp.ReadOnly = True
        Me.GridGraphDataTemp.RowHeadersWidth = 25
        Me.GridGraphDataTemp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridGraphDataTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGraphDataTemp.Size = New System.Drawing.Size(84, 35)
        Me.GridGraphDataTemp.TabIndex = 4
        Me.GridGraphDataTemp.Visible = False
        '
        'XValue
        '
        Me.XValue.HeaderText = "X:"
        Me.XValue.Name = "XValue"
        Me.XValue.ReadOnly = True
        Me.XValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.XValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XValue.ToolTipText = "X Value"
        '
        'YValue
        '
        Me.YValue.HeaderText = "Y:"
        Me.YValue.Name = "YValue"
        Me.YValue.ReadOnly = True
        Me.YValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.YValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YValue.ToolTipText = "Y Value"
        '
        'formGraph
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.GridGraphDataTemp)
        Me.Controls.Add(Me.PanelGraphButtonsCursor)
        Me.Controls.Add(Me.PanelGraphButtonsGrid)
        Me.Controls.Add(Me.PanelGraphMessage)
        Me.Controls.Add(Me.GridGraphData)
        Me.Controls.Add(Me.PanelGraphButtonsMain)
        Me.Controls.Add(Me.LabelGraphXmax)
        Me.Controls.Add(Me.LabelGraphXmin)
        Me.Controls.Add(Me.LabelGraphYmin)
        Me.Controls.Add(Me.LabelGraphYmax)
        Me.Controls.Add(Me.tbrGraph)
        Me.Controls.Add(Me.mnuGraph)
        Me.Controls.Add(Me.PanelGraphMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuGraph
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "formGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UN-SCAN-IT [Graph (x,y)]"
        Me.tbrGraph.ResumeLayout(False)
        Me.tbrGraph.PerformLayout()
        Me.mnuGraph.ResumeLayout(False)
        Me.mnuGraph.PerformLayout()
        Me.PanelGraphMain.ResumeLayout(False)
        CType(Me.ShapeGraphEraserBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphRC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphLC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGraphMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGraphButtonsMain.ResumeLayout(False)
        Me.PanelGraphButtonsMain.PerformLayout()
        CType(Me.GridGraphData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGraphMessage.ResumeLayout(False)
        Me.PanelGraphButtonsGrid.ResumeLayout(False)
        Me.PanelGraphButtonsGrid.PerformLayout()
        Me.PanelGraphButtonsCursor.ResumeLayout(False)
        CType(Me.GridGraphDataTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
