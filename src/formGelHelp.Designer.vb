Partial Class formGelHelp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formGelHelp))
        Me.mnuHelpGel = New System.Windows.Forms.MenuStrip
        Me.mnuHelpGelSegmentHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSegmentShapes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDrawingSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelHighlightingSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelChangingSegmentCoordinates = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelCopyingSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDeletingSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelAligningSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelSavingSegmentPositions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelLoadingSegmentPositions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep2a = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelDefiningBackground = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDensityProfileHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDensityProfileScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelDensityProfileGeneral = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDensityProfilePeaks = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDensityProfileBaselines = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelQuantifyPeaksContinue = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelBackupUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelAddPeak = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDeletePeak = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelAutoFind = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelBaseline = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelResolvePeaks = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSavexy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSaveImage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelOptionsHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelCopyCurrentSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDeleteCurrentSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDeleteAllSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSlideAllSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelAlignSegments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelDrawingMethod = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSegmentCloneDrawingSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelMWCalculationMethod = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSegmentLabelPositions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelHideShowSegmentLabels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelSetDigitizingSpeed = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSetMainImageView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelDistanceMeasuringTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelHideShowYPositionLines = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelExpandReduceResultsGrid = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSetScreenColors = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelCurrentSettingsAndImageInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelCopyScreenImage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelSaveGelData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSaveSegmentPositions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelLoadSegmentPositions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSaveIntensityCalibrationData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelResultsHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelAnalyzingGels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelExperimental = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelObtainingTheImage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSoftwareAnalysis = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelResultsGrid = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelResultsGridDataDefinitions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSegmentLabels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelCalibratingConcentrationValues = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelCalibratingMolecularWeightValues = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelCalibratingRelativeMobilityValues = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelEditingYPositionValues = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelNormalize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelConcentrationCurve = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelMolecularWeightCurve = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelGoBack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGelSep14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpGelHelpfulAnalysisHints = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelHelpMode = New System.Windows.Forms.Panel
        Me.LabelHelpModeSize = New System.Windows.Forms.Label
        Me.ButtonHelpMode = New System.Windows.Forms.Button
        Me.LabelHelpMode3 = New System.Windows.Forms.Label
        Me.LabelHelpMode2 = New System.Windows.Forms.Label
        Me.PictureBoxHelpMode = New System.Windows.Forms.PictureBox
        Me.LabelHelpMode1 = New System.Windows.Forms.Label
        Me.PanelHelpOptions = New System.Windows.Forms.Panel
        Me.LabelHelpOptionsSize = New System.Windows.Forms.Label
        Me.ButtonHelpOptions = New System.Windows.Forms.Button
        Me.LabelHelpOptions2 = New System.Windows.Forms.Label
        Me.PictureBoxHelpOptions = New System.Windows.Forms.PictureBox
        Me.LabelHelpOptions1 = New System.Windows.Forms.Label
        Me.PanelHelpGeneral = New System.Windows.Forms.Panel
        Me.LabelHelpGeneralSize = New System.Windows.Forms.Label
        Me.ButtonHelpGeneral = New System.Windows.Forms.Button
        Me.LabelHelpGeneral2 = New System.Windows.Forms.Label
        Me.PictureBoxHelpGeneral = New System.Windows.Forms.PictureBox
        Me.LabelHelpGeneral1 = New System.Windows.Forms.Label
        Me.mnuHelpGel.SuspendLayout()
        Me.PanelHelpMode.SuspendLayout()
        CType(Me.PictureBoxHelpMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHelpOptions.SuspendLayout()
        CType(Me.PictureBoxHelpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHelpGeneral.SuspendLayout()
        CType(Me.PictureBoxHelpGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuHelpGel
        '
        Me.mnuHelpGel.BackgroundImage = My.Resources.Resources.mnubkg
        Me.mnuHelpGel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mnuHelpGel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGelSegmentHelp, Me.mnuHelpGelDensityProfileHelp, Me.mnuHelpGelOptionsHelp, Me.mnuHelpGelResultsHelp})
        Me.mnuHelpGel.Location = New System.Drawing.Point(0, 0)
        Me.mnuHelpGel.Name = "mnuHelpGel"
        Me.mnuHelpGel.Size = New System.Drawing.Size(794, 24)
        Me.mnuHelpGel.TabIndex = 0
        Me.mnuHelpGel.Text = "MenuStrip1"
        '
        'mnuHelpGelSegmentHelp
        '
        Me.mnuHelpGelSegmentHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGelSegmentShapes, Me.mnuHelpGelDrawingSegments, Me.mnuHelpGelHighlightingSegments, Me.mnuHelpGelChangingSegmentCoordinates, Me.mnuHelpGelSep1, Me.mnuHelpGelCopyingSegments, Me.mnuHelpGelDeletingSegments, Me.mnuHelpGelAligningSegments, Me.mnuHelpGelSep2, Me.mnuHelpGelSavingSegmentPositions, Me.mnuHelpGelLoadingSegmentPositions, Me.mnuHelpGelSep2a, Me.mnuHelpGelDefiningBackground})
        Me.mnuHelpGelSegmentHelp.Name = "mnuHelpGelSegmentHelp"
        Me.mnuHelpGelSegmentHelp.Size = New System.Drawing.Size(124, 20)
        Me.mnuHelpGelSegmentHelp.Text = "Lane/Segment &Help"
        '
        'mnuHelpGelSegmentShapes
        '
        Me.mnuHelpGelSegmentShapes.Name = "mnuHelpGelSegmentShapes"
        Me.mnuHelpGelSegmentShapes.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelSegmentShapes.Text = "Lane/Segment Sha&pes"
        '
        'mnuHelpGelDrawingSegments
        '
        Me.mnuHelpGelDrawingSegments.Name = "mnuHelpGelDrawingSegments"
        Me.mnuHelpGelDrawingSegments.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelDrawingSegments.Text = "&Drawing Lanes/Segments"
        '
        'mnuHelpGelHighlightingSegments
        '
        Me.mnuHelpGelHighlightingSegments.Name = "mnuHelpGelHighlightingSegments"
        Me.mnuHelpGelHighlightingSegments.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelHighlightingSegments.Text = "&Highlighting Lanes/Segments"
        '
        'mnuHelpGelChangingSegmentCoordinates
        '
        Me.mnuHelpGelChangingSegmentCoordinates.Name = "mnuHelpGelChangingSegmentCoordinates"
        Me.mnuHelpGelChangingSegmentCoordinates.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelChangingSegmentCoordinates.Text = "Cha&nging Lane/Segment Coordinates"
        '
        'mnuHelpGelSep1
        '
        Me.mnuHelpGelSep1.Name = "mnuHelpGelSep1"
        Me.mnuHelpGelSep1.Size = New System.Drawing.Size(270, 6)
        '
        'mnuHelpGelCopyingSegments
        '
        Me.mnuHelpGelCopyingSegments.Name = "mnuHelpGelCopyingSegments"
        Me.mnuHelpGelCopyingSegments.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelCopyingSegments.Text = "C&opying Lanes/Segments"
        '
        'mnuHelpGelDeletingSegments
        '
        Me.mnuHelpGelDeletingSegments.Name = "mnuHelpGelDeletingSegments"
        Me.mnuHelpGelDeletingSegments.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelDeletingSegments.Text = "D&eleting Lanes/Segments"
        '
        'mnuHelpGelAligningSegments
        '
        Me.mnuHelpGelAligningSegments.Name = "mnuHelpGelAligningSegments"
        Me.mnuHelpGelAligningSegments.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelAligningSegments.Text = "&Aligning Lanes/Segments"
        '
        'mnuHelpGelSep2
        '
        Me.mnuHelpGelSep2.Name = "mnuHelpGelSep2"
        Me.mnuHelpGelSep2.Size = New System.Drawing.Size(270, 6)
        '
        'mnuHelpGelSavingSegmentPositions
        '
        Me.mnuHelpGelSavingSegmentPositions.Name = "mnuHelpGelSavingSegmentPositions"
        Me.mnuHelpGelSavingSegmentPositions.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelSavingSegmentPositions.Text = "&Saving Lane/Segment Positions"
        '
        'mnuHelpGelLoadingSegmentPositions
        '
        Me.mnuHelpGelLoadingSegmentPositions.Name = "mnuHelpGelLoadingSegmentPositions"
        Me.mnuHelpGelLoadingSegmentPositions.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelLoadingSegmentPositions.Text = "&Loading Lane/Segment Positions"
        '
        'mnuHelpGelSep2a
        '
        Me.mnuHelpGelSep2a.Name = "mnuHelpGelSep2a"
        Me.mnuHelpGelSep2a.Size = New System.Drawing.Size(270, 6)
        '
        'mnuHelpGelDefiningBackground
        '
        Me.mnuHelpGelDefiningBackground.Name = "mnuHelpGelDefiningBackground"
        Me.mnuHelpGelDefiningBackground.Size = New System.Drawing.Size(273, 22)
        Me.mnuHelpGelDefiningBackground.Text = "Defining Background"
        '
        'mnuHelpGelDensityProfileHelp
        '
        Me.mnuHelpGelDensityProfileHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGelDensityProfileScreen, Me.mnuHelpGelSep3, Me.mnuHelpGelDensityProfileGeneral, Me.mnuHelpGelDensityProfilePeaks, Me.mnuHelpGelDensityProfileBaselines, Me.mnuHelpGelSep4, Me.mnuHelpGelQuantifyPeaksContinue, Me.mnuHelpGelBackupUndo, Me.mnuHelpGelSep5, Me.mnuHelpGelAddPeak, Me.mnuHelpGelDeletePeak, Me.mnuHelpGelAutoFind, Me.mnuHelpGelBaseline, Me.mnuHelpGelResolvePeaks, Me.mnuHelpGelSavexy, Me.mnuHelpGelSaveImage})
        Me.mnuHelpGelDensityProfileHelp.Name = "mnuHelpGelDensityProfileHelp"
        Me.mnuHelpGelDensityProfileHelp.Size = New System.Drawing.Size(123, 20)
        Me.mnuHelpGelDensityProfileHelp.Text = "&Density Profile Help"
        '
        'mnuHelpGelDensityProfileScreen
        '
        Me.mnuHelpGelDensityProfileScreen.Name = "mnuHelpGelDensityProfileScreen"
        Me.mnuHelpGelDensityProfileScreen.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelDensityProfileScreen.Text = "Density Profile &Screen"
        '
        'mnuHelpGelSep3
        '
        Me.mnuHelpGelSep3.Name = "mnuHelpGelSep3"
        Me.mnuHelpGelSep3.Size = New System.Drawing.Size(242, 6)
        '
        'mnuHelpGelDensityProfileGeneral
        '
        Me.mnuHelpGelDensityProfileGeneral.Name = "mnuHelpGelDensityProfileGeneral"
        Me.mnuHelpGelDensityProfileGeneral.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelDensityProfileGeneral.Text = "Density Profile  |  &General"
        '
        'mnuHelpGelDensityProfilePeaks
        '
        Me.mnuHelpGelDensityProfilePeaks.Name = "mnuHelpGelDensityProfilePeaks"
        Me.mnuHelpGelDensityProfilePeaks.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelDensityProfilePeaks.Text = "Density Profile  |  &Peaks"
        '
        'mnuHelpGelDensityProfileBaselines
        '
        Me.mnuHelpGelDensityProfileBaselines.Name = "mnuHelpGelDensityProfileBaselines"
        Me.mnuHelpGelDensityProfileBaselines.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelDensityProfileBaselines.Text = "Density Profile  |  &Baselines"
        '
        'mnuHelpGelSep4
        '
        Me.mnuHelpGelSep4.Name = "mnuHelpGelSep4"
        Me.mnuHelpGelSep4.Size = New System.Drawing.Size(242, 6)
        '
        'mnuHelpGelQuantifyPeaksContinue
        '
        Me.mnuHelpGelQuantifyPeaksContinue.Name = "mnuHelpGelQuantifyPeaksContinue"
        Me.mnuHelpGelQuantifyPeaksContinue.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelQuantifyPeaksContinue.Text = "&Quantify Peaks / Continue"
        '
        'mnuHelpGelBackupUndo
        '
        Me.mnuHelpGelBackupUndo.Name = "mnuHelpGelBackupUndo"
        Me.mnuHelpGelBackupUndo.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelBackupUndo.Text = "Step Back / &Undo"
        '
        'mnuHelpGelSep5
        '
        Me.mnuHelpGelSep5.Name = "mnuHelpGelSep5"
        Me.mnuHelpGelSep5.Size = New System.Drawing.Size(242, 6)
        '
        'mnuHelpGelAddPeak
        '
        Me.mnuHelpGelAddPeak.Name = "mnuHelpGelAddPeak"
        Me.mnuHelpGelAddPeak.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelAddPeak.Text = "&Add Peak"
        '
        'mnuHelpGelDeletePeak
        '
        Me.mnuHelpGelDeletePeak.Name = "mnuHelpGelDeletePeak"
        Me.mnuHelpGelDeletePeak.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelDeletePeak.Text = "&Delete Peak"
        '
        'mnuHelpGelAutoFind
        '
        Me.mnuHelpGelAutoFind.Name = "mnuHelpGelAutoFind"
        Me.mnuHelpGelAutoFind.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelAutoFind.Text = "Auto &Find"
        '
        'mnuHelpGelBaseline
        '
        Me.mnuHelpGelBaseline.Name = "mnuHelpGelBaseline"
        Me.mnuHelpGelBaseline.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelBaseline.Text = "Set Base&line"
        '
        'mnuHelpGelResolvePeaks
        '
        Me.mnuHelpGelResolvePeaks.Name = "mnuHelpGelResolvePeaks"
        Me.mnuHelpGelResolvePeaks.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelResolvePeaks.Text = "&Resolve Peaks"
        '
        'mnuHelpGelSavexy
        '
        Me.mnuHelpGelSavexy.Name = "mnuHelpGelSavexy"
        Me.mnuHelpGelSavexy.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelSavexy.Text = "Save Density Profile as (&x,y) Data"
        '
        'mnuHelpGelSaveImage
        '
        Me.mnuHelpGelSaveImage.Name = "mnuHelpGelSaveImage"
        Me.mnuHelpGelSaveImage.Size = New System.Drawing.Size(245, 22)
        Me.mnuHelpGelSaveImage.Text = "Copy Screen &Image to Clipboard"
        '
        'mnuHelpGelOptionsHelp
        '
        Me.mnuHelpGelOptionsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGelCopyCurrentSegments, Me.mnuHelpGelDeleteCurrentSegments, Me.mnuHelpGelDeleteAllSegments, Me.mnuHelpGelSlideAllSegments, Me.mnuHelpGelAlignSegments, Me.mnuHelpGelSep6, Me.mnuHelpGelDrawingMethod, Me.mnuHelpGelSegmentCloneDrawingSettings, Me.mnuHelpGelSep7, Me.mnuHelpGelMWCalculationMethod, Me.mnuHelpGelSegmentLabelPositions, Me.mnuHelpGelHideShowSegmentLabels, Me.mnuHelpGelSep8, Me.mnuHelpGelSetDigitizingSpeed, Me.mnuHelpGelSetMainImageView, Me.mnuHelpGelDistanceMeasuringTool, Me.mnuHelpGelHideShowYPositionLines, Me.mnuHelpGelExpandReduceResultsGrid, Me.mnuHelpGelSetScreenColors, Me.mnuHelpGelCurrentSettingsAndImageInfo, Me.mnuHelpGelSep9, Me.mnuHelpGelCopyScreenImage, Me.mnuHelpGelSep10, Me.mnuHelpGelSaveGelData, Me.mnuHelpGelSaveSegmentPositions, Me.mnuHelpGelLoadSegmentPositions, Me.mnuHelpGelSaveIntensityCalibrationData})
        Me.mnuHelpGelOptionsHelp.Name = "mnuHelpGelOptionsHelp"
        Me.mnuHelpGelOptionsHelp.Size = New System.Drawing.Size(89, 20)
        Me.mnuHelpGelOptionsHelp.Text = "&Options Help"
        '
        'mnuHelpGelCopyCurrentSegments
        '
        Me.mnuHelpGelCopyCurrentSegments.Name = "mnuHelpGelCopyCurrentSegments"
        Me.mnuHelpGelCopyCurrentSegments.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelCopyCurrentSegments.Text = "&Copy Current Lane/Segment"
        '
        'mnuHelpGelDeleteCurrentSegments
        '
        Me.mnuHelpGelDeleteCurrentSegments.Name = "mnuHelpGelDeleteCurrentSegments"
        Me.mnuHelpGelDeleteCurrentSegments.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelDeleteCurrentSegments.Text = "&Delete Current Lane/Segment"
        '
        'mnuHelpGelDeleteAllSegments
        '
        Me.mnuHelpGelDeleteAllSegments.Name = "mnuHelpGelDeleteAllSegments"
        Me.mnuHelpGelDeleteAllSegments.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelDeleteAllSegments.Text = "Dele&te All Lanes/Segments"
        '
        'mnuHelpGelSlideAllSegments
        '
        Me.mnuHelpGelSlideAllSegments.Name = "mnuHelpGelSlideAllSegments"
        Me.mnuHelpGelSlideAllSegments.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSlideAllSegments.Text = "Slid&e All Lanes/Segments"
        '
        'mnuHelpGelAlignSegments
        '
        Me.mnuHelpGelAlignSegments.Name = "mnuHelpGelAlignSegments"
        Me.mnuHelpGelAlignSegments.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelAlignSegments.Text = "&Align Lanes/Segments"
        '
        'mnuHelpGelSep6
        '
        Me.mnuHelpGelSep6.Name = "mnuHelpGelSep6"
        Me.mnuHelpGelSep6.Size = New System.Drawing.Size(296, 6)
        '
        'mnuHelpGelDrawingMethod
        '
        Me.mnuHelpGelDrawingMethod.Name = "mnuHelpGelDrawingMethod"
        Me.mnuHelpGelDrawingMethod.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelDrawingMethod.Text = "Lane/Segment Dra&wing Method"
        '
        'mnuHelpGelSegmentCloneDrawingSettings
        '
        Me.mnuHelpGelSegmentCloneDrawingSettings.Name = "mnuHelpGelSegmentCloneDrawingSettings"
        Me.mnuHelpGelSegmentCloneDrawingSettings.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSegmentCloneDrawingSettings.Text = "Lane/Segment Clo&ne Drawing Settings"
        '
        'mnuHelpGelSep7
        '
        Me.mnuHelpGelSep7.Name = "mnuHelpGelSep7"
        Me.mnuHelpGelSep7.Size = New System.Drawing.Size(296, 6)
        '
        'mnuHelpGelMWCalculationMethod
        '
        Me.mnuHelpGelMWCalculationMethod.Name = "mnuHelpGelMWCalculationMethod"
        Me.mnuHelpGelMWCalculationMethod.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelMWCalculationMethod.Text = "MW Calc&ulation Method"
        '
        'mnuHelpGelSegmentLabelPositions
        '
        Me.mnuHelpGelSegmentLabelPositions.Name = "mnuHelpGelSegmentLabelPositions"
        Me.mnuHelpGelSegmentLabelPositions.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSegmentLabelPositions.Text = "Lane/Segment Label &Positions"
        '
        'mnuHelpGelHideShowSegmentLabels
        '
        Me.mnuHelpGelHideShowSegmentLabels.Name = "mnuHelpGelHideShowSegmentLabels"
        Me.mnuHelpGelHideShowSegmentLabels.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelHideShowSegmentLabels.Text = "&Hide/Show Lane/Segment Segment Labels"
        '
        'mnuHelpGelSep8
        '
        Me.mnuHelpGelSep8.Name = "mnuHelpGelSep8"
        Me.mnuHelpGelSep8.Size = New System.Drawing.Size(296, 6)
        '
        'mnuHelpGelSetDigitizingSpeed
        '
        Me.mnuHelpGelSetDigitizingSpeed.Name = "mnuHelpGelSetDigitizingSpeed"
        Me.mnuHelpGelSetDigitizingSpeed.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSetDigitizingSpeed.Text = "Set Digitizing S&peed"
        '
        'mnuHelpGelSetMainImageView
        '
        Me.mnuHelpGelSetMainImageView.Name = "mnuHelpGelSetMainImageView"
        Me.mnuHelpGelSetMainImageView.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSetMainImageView.Text = "Set Main Image View"
        '
        'mnuHelpGelDistanceMeasuringTool
        '
        Me.mnuHelpGelDistanceMeasuringTool.Name = "mnuHelpGelDistanceMeasuringTool"
        Me.mnuHelpGelDistanceMeasuringTool.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelDistanceMeasuringTool.Text = "Distance Measuring Tool"
        '
        'mnuHelpGelHideShowYPositionLines
        '
        Me.mnuHelpGelHideShowYPositionLines.Name = "mnuHelpGelHideShowYPositionLines"
        Me.mnuHelpGelHideShowYPositionLines.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelHideShowYPositionLines.Text = "Hide/Show Y Position Lines"
        '
        'mnuHelpGelExpandReduceResultsGrid
        '
        Me.mnuHelpGelExpandReduceResultsGrid.Name = "mnuHelpGelExpandReduceResultsGrid"
        Me.mnuHelpGelExpandReduceResultsGrid.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelExpandReduceResultsGrid.Text = "Expand/Reduce Results &Grid"
        '
        'mnuHelpGelSetScreenColors
        '
        Me.mnuHelpGelSetScreenColors.Name = "mnuHelpGelSetScreenColors"
        Me.mnuHelpGelSetScreenColors.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSetScreenColors.Text = "Set Sc&reen Colors"
        '
        'mnuHelpGelCurrentSettingsAndImageInfo
        '
        Me.mnuHelpGelCurrentSettingsAndImageInfo.Name = "mnuHelpGelCurrentSettingsAndImageInfo"
        Me.mnuHelpGelCurrentSettingsAndImageInfo.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelCurrentSettingsAndImageInfo.Text = "Current Settings and Image &Info"
        '
        'mnuHelpGelSep9
        '
        Me.mnuHelpGelSep9.Name = "mnuHelpGelSep9"
        Me.mnuHelpGelSep9.Size = New System.Drawing.Size(296, 6)
        '
        'mnuHelpGelCopyScreenImage
        '
        Me.mnuHelpGelCopyScreenImage.Name = "mnuHelpGelCopyScreenImage"
        Me.mnuHelpGelCopyScreenImage.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelCopyScreenImage.Text = "Copy Screen I&mage to Clipboard"
        '
        'mnuHelpGelSep10
        '
        Me.mnuHelpGelSep10.Name = "mnuHelpGelSep10"
        Me.mnuHelpGelSep10.Size = New System.Drawing.Size(296, 6)
        '
        'mnuHelpGelSaveGelData
        '
        Me.mnuHelpGelSaveGelData.Name = "mnuHelpGelSaveGelData"
        Me.mnuHelpGelSaveGelData.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSaveGelData.Text = "&Save Gel Data"
        '
        'mnuHelpGelSaveSegmentPositions
        '
        Me.mnuHelpGelSaveSegmentPositions.Name = "mnuHelpGelSaveSegmentPositions"
        Me.mnuHelpGelSaveSegmentPositions.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSaveSegmentPositions.Text = "Sa&ve Lane/Segment Positions"
        '
        'mnuHelpGelLoadSegmentPositions
        '
        Me.mnuHelpGelLoadSegmentPositions.Name = "mnuHelpGelLoadSegmentPositions"
        Me.mnuHelpGelLoadSegmentPositions.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelLoadSegmentPositions.Text = "&Load Lane/Segment Positions"
        '
        'mnuHelpGelSaveIntensityCalibrationData
        '
        Me.mnuHelpGelSaveIntensityCalibrationData.Name = "mnuHelpGelSaveIntensityCalibrationData"
        Me.mnuHelpGelSaveIntensityCalibrationData.Size = New System.Drawing.Size(299, 22)
        Me.mnuHelpGelSaveIntensityCalibrationData.Text = "Save Intensit&y Calibration Data"
        '
        'mnuHelpGelResultsHelp
        '
        Me.mnuHelpGelResultsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGelAnalyzingGels, Me.mnuHelpGelExperimental, Me.mnuHelpGelObtainingTheImage, Me.mnuHelpGelSoftwareAnalysis, Me.mnuHelpGelSep11, Me.mnuHelpGelResultsGrid, Me.mnuHelpGelResultsGridDataDefinitions, Me.mnuHelpGelSegmentLabels, Me.mnuHelpGelSep12, Me.mnuHelpGelCalibratingConcentrationValues, Me.mnuHelpGelCalibratingMolecularWeightValues, Me.mnuHelpGelCalibratingRelativeMobilityValues, Me.mnuHelpGelEditingYPositionValues, Me.mnuHelpGelSep13, Me.mnuHelpGelNormalize, Me.mnuHelpGelConcentrationCurve, Me.mnuHelpGelMolecularWeightCurve, Me.mnuHelpGelGoBack, Me.mnuHelpGelSep14, Me.mnuHelpGelHelpfulAnalysisHints})
        Me.mnuHelpGelResultsHelp.Name = "mnuHelpGelResultsHelp"
        Me.mnuHelpGelResultsHelp.Size = New System.Drawing.Size(84, 20)
        Me.mnuHelpGelResultsHelp.Text = "&Results Help"
        '
        'mnuHelpGelAnalyzingGels
        '
        Me.mnuHelpGelAnalyzingGels.Name = "mnuHelpGelAnalyzingGels"
        Me.mnuHelpGelAnalyzingGels.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelAnalyzingGels.Text = "Analyzing &Gels"
        '
        'mnuHelpGelExperimental
        '
        Me.mnuHelpGelExperimental.Name = "mnuHelpGelExperimental"
        Me.mnuHelpGelExperimental.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelExperimental.Text = "     &Experimental"
        '
        'mnuHelpGelObtainingTheImage
        '
        Me.mnuHelpGelObtainingTheImage.Name = "mnuHelpGelObtainingTheImage"
        Me.mnuHelpGelObtainingTheImage.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelObtainingTheImage.Text = "     &Obtaining the Image"
        '
        'mnuHelpGelSoftwareAnalysis
        '
        Me.mnuHelpGelSoftwareAnalysis.Name = "mnuHelpGelSoftwareAnalysis"
        Me.mnuHelpGelSoftwareAnalysis.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelSoftwareAnalysis.Text = "     &Software Analysis"
        '
        'mnuHelpGelSep11
        '
        Me.mnuHelpGelSep11.Name = "mnuHelpGelSep11"
        Me.mnuHelpGelSep11.Size = New System.Drawing.Size(263, 6)
        '
        'mnuHelpGelResultsGrid
        '
        Me.mnuHelpGelResultsGrid.Name = "mnuHelpGelResultsGrid"
        Me.mnuHelpGelResultsGrid.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelResultsGrid.Text = "&Results Grid"
        '
        'mnuHelpGelResultsGridDataDefinitions
        '
        Me.mnuHelpGelResultsGridDataDefinitions.Name = "mnuHelpGelResultsGridDataDefinitions"
        Me.mnuHelpGelResultsGridDataDefinitions.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelResultsGridDataDefinitions.Text = "Results Grid Data &Definitions"
        '
        'mnuHelpGelSegmentLabels
        '
        Me.mnuHelpGelSegmentLabels.Name = "mnuHelpGelSegmentLabels"
        Me.mnuHelpGelSegmentLabels.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelSegmentLabels.Text = "Segment La&bels"
        '
        'mnuHelpGelSep12
        '
        Me.mnuHelpGelSep12.Name = "mnuHelpGelSep12"
        Me.mnuHelpGelSep12.Size = New System.Drawing.Size(263, 6)
        '
        'mnuHelpGelCalibratingConcentrationValues
        '
        Me.mnuHelpGelCalibratingConcentrationValues.Name = "mnuHelpGelCalibratingConcentrationValues"
        Me.mnuHelpGelCalibratingConcentrationValues.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelCalibratingConcentrationValues.Text = "Calibrating &Concentration Values"
        '
        'mnuHelpGelCalibratingMolecularWeightValues
        '
        Me.mnuHelpGelCalibratingMolecularWeightValues.Name = "mnuHelpGelCalibratingMolecularWeightValues"
        Me.mnuHelpGelCalibratingMolecularWeightValues.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelCalibratingMolecularWeightValues.Text = "Calibrating Molecular &Weight Values"
        '
        'mnuHelpGelCalibratingRelativeMobilityValues
        '
        Me.mnuHelpGelCalibratingRelativeMobilityValues.Name = "mnuHelpGelCalibratingRelativeMobilityValues"
        Me.mnuHelpGelCalibratingRelativeMobilityValues.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelCalibratingRelativeMobilityValues.Text = "Calibrating Relative &Mobility Values"
        '
        'mnuHelpGelEditingYPositionValues
        '
        Me.mnuHelpGelEditingYPositionValues.Name = "mnuHelpGelEditingYPositionValues"
        Me.mnuHelpGelEditingYPositionValues.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelEditingYPositionValues.Text = "Editing &Y Position Values"
        '
        'mnuHelpGelSep13
        '
        Me.mnuHelpGelSep13.Name = "mnuHelpGelSep13"
        Me.mnuHelpGelSep13.Size = New System.Drawing.Size(263, 6)
        '
        'mnuHelpGelNormalize
        '
        Me.mnuHelpGelNormalize.Name = "mnuHelpGelNormalize"
        Me.mnuHelpGelNormalize.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelNormalize.Text = "Normali&ze"
        '
        'mnuHelpGelConcentrationCurve
        '
        Me.mnuHelpGelConcentrationCurve.Name = "mnuHelpGelConcentrationCurve"
        Me.mnuHelpGelConcentrationCurve.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelConcentrationCurve.Text = "Co&ncentration Curve"
        '
        'mnuHelpGelMolecularWeightCurve
        '
        Me.mnuHelpGelMolecularWeightCurve.Name = "mnuHelpGelMolecularWeightCurve"
        Me.mnuHelpGelMolecularWeightCurve.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelMolecularWeightCurve.Text = "Mo&lecular Weight Curve"
        '
        'mnuHelpGelGoBack
        '
        Me.mnuHelpGelGoBack.Name = "mnuHelpGelGoBack"
        Me.mnuHelpGelGoBack.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelGoBack.Text = "Go Bac&k"
        '
        'mnuHelpGelSep14
        '
        Me.mnuHelpGelSep14.Name = "mnuHelpGelSep14"
        Me.mnuHelpGelSep14.Size = New System.Drawing.Size(263, 6)
        '
        'mnuHelpGelHelpfulAnalysisHints
        '
        Me.mnuHelpGelHelpfulAnalysisHints.Name = "mnuHelpGelHelpfulAnalysisHints"
        Me.mnuHelpGelHelpfulAnalysisHints.Size = New System.Drawing.Size(266, 22)
        Me.mnuHelpGelHelpfulAnalysisHints.Text = "&Helpful Analysis Hints"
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
        Me.PanelHelpMode.Location = New System.Drawing.Point(12, 39)
        Me.PanelHelpMode.Name = "PanelHelpMode"
        Me.PanelHelpMode.Size = New System.Drawing.Size(80, 80)
        Me.PanelHelpMode.TabIndex = 1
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
        Me.LabelHelpModeSize.Text = "496 x 400"
        Me.LabelHelpModeSize.Visible = False
        '
        'ButtonHelpMode
        '
        Me.ButtonHelpMode.Location = New System.Drawing.Point(412, 372)
        Me.ButtonHelpMode.Name = "ButtonHelpMode"
        Me.ButtonHelpMode.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHelpMode.TabIndex = 1
        Me.ButtonHelpMode.Text = "Close"
        Me.ButtonHelpMode.UseVisualStyleBackColor = True
        '
        'LabelHelpMode3
        '
        Me.LabelHelpMode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpMode3.ForeColor = System.Drawing.Color.Maroon
        Me.LabelHelpMode3.Location = New System.Drawing.Point(197, 30)
        Me.LabelHelpMode3.Name = "LabelHelpMode3"
        Me.LabelHelpMode3.Size = New System.Drawing.Size(296, 94)
        Me.LabelHelpMode3.TabIndex = 2
        Me.LabelHelpMode3.Text = "Sample Text"
        Me.LabelHelpMode3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelHelpMode2
        '
        Me.LabelHelpMode2.BackColor = System.Drawing.Color.White
        Me.LabelHelpMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpMode2.ForeColor = System.Drawing.Color.Navy
        Me.LabelHelpMode2.Location = New System.Drawing.Point(3, 141)
        Me.LabelHelpMode2.Name = "LabelHelpMode2"
        Me.LabelHelpMode2.Size = New System.Drawing.Size(490, 225)
        Me.LabelHelpMode2.TabIndex = 4
        Me.LabelHelpMode2.Text = "Sample Text"
        '
        'PictureBoxHelpMode
        '
        Me.PictureBoxHelpMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxHelpMode.Location = New System.Drawing.Point(55, 30)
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
        Me.LabelHelpMode1.Size = New System.Drawing.Size(224, 18)
        Me.LabelHelpMode1.TabIndex = 3
        Me.LabelHelpMode1.Text = "Sample Text (Mode)"
        Me.LabelHelpMode1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelHelpOptions
        '
        Me.PanelHelpOptions.BackColor = System.Drawing.Color.White
        Me.PanelHelpOptions.Controls.Add(Me.LabelHelpOptionsSize)
        Me.PanelHelpOptions.Controls.Add(Me.ButtonHelpOptions)
        Me.PanelHelpOptions.Controls.Add(Me.LabelHelpOptions2)
        Me.PanelHelpOptions.Controls.Add(Me.PictureBoxHelpOptions)
        Me.PanelHelpOptions.Controls.Add(Me.LabelHelpOptions1)
        Me.PanelHelpOptions.Location = New System.Drawing.Point(107, 39)
        Me.PanelHelpOptions.Name = "PanelHelpOptions"
        Me.PanelHelpOptions.Size = New System.Drawing.Size(80, 80)
        Me.PanelHelpOptions.TabIndex = 2
        Me.PanelHelpOptions.Visible = False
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
        Me.ButtonHelpOptions.Location = New System.Drawing.Point(516, 435)
        Me.ButtonHelpOptions.Name = "ButtonHelpOptions"
        Me.ButtonHelpOptions.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHelpOptions.TabIndex = 1
        Me.ButtonHelpOptions.Text = "Close"
        Me.ButtonHelpOptions.UseVisualStyleBackColor = True
        '
        'LabelHelpOptions2
        '
        Me.LabelHelpOptions2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelpOptions2.ForeColor = System.Drawing.Color.Navy
        Me.LabelHelpOptions2.Location = New System.Drawing.Point(188, 35)
        Me.LabelHelpOptions2.Name = "LabelHelpOptions2"
        Me.LabelHelpOptions2.Size = New System.Drawing.Size(403, 398)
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
        Me.LabelHelpOptions1.TabIndex = 3
        Me.LabelHelpOptions1.Text = "Sample Text (Options Help)"
        Me.LabelHelpOptions1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelHelpGeneral
        '
        Me.PanelHelpGeneral.BackColor = System.Drawing.Color.White
        Me.PanelHelpGeneral.Controls.Add(Me.LabelHelpGeneralSize)
        Me.PanelHelpGeneral.Controls.Add(Me.ButtonHelpGeneral)
        Me.PanelHelpGeneral.Controls.Add(Me.LabelHelpGeneral2)
        Me.PanelHelpGeneral.Controls.Add(Me.PictureBoxHelpGeneral)
        Me.PanelHelpGeneral.Controls.Add(Me.LabelHelpGeneral1)
        Me.PanelHelpGeneral.Location = New System.Drawing.Point(209, 39)
        Me.PanelHelpGeneral.Name = "PanelHelpGeneral"
        Me.PanelHelpGeneral.Size = New System.Drawing.Size(80, 80)
        Me.PanelHelpGeneral.TabIndex = 3
        Me.PanelHelpGeneral.Visible = False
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
        Me.ButtonHelpGeneral.TabIndex = 1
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
        Me.LabelHelpGeneral1.TabIndex = 3
        Me.LabelHelpGeneral1.Text = "Select Help Menu Above"
        Me.LabelHelpGeneral1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'formGelHelp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.PanelHelpGeneral)
        Me.Controls.Add(Me.PanelHelpOptions)
        Me.Controls.Add(Me.PanelHelpMode)
        Me.Controls.Add(Me.mnuHelpGel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuHelpGel
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formGelHelp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gel Analysis Help"
        Me.mnuHelpGel.ResumeLayout(False)
        Me.mnuHelpGel.PerformLayout()
        Me.PanelHelpMode.ResumeLayout(False)
        Me.PanelHelpMode.PerformLayout()
        CType(Me.PictureBoxHelpMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHelpOptions.ResumeLayout(False)
        Me.PanelHelpOptions.PerformLayout()
        CType(Me.PictureBoxHelpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHelpGeneral.ResumeLayout(False)
        Me.PanelHelpGeneral.PerformLayout()
        CType(Me.PictureBoxHelpGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
