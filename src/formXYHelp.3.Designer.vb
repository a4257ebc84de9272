Partial Class formXYHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuHelpXYLineFollowDirection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYAutomaticXIncrements As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYChangeLineSideAndDirection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYClearPauseBars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpXYAdjustXDataSpacing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSetDigitizingResolution As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSetDigitizingSpeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSetDataEraserSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSetVerticalSearchWindowSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSetSymbolSearchWindowSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSetDataLineColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpXYSetScreenColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSlideAllAxisSetupIcons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYCurrentSettingsAndImageInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpXYCopyScreenImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSaveCurrentxyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYClearCurrentxyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSaveAxisSetupParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYLoadAxisSetupParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelHelpGeneral As System.Windows.Forms.Panel
    Friend WithEvents LabelHelpGeneralSize As System.Windows.Forms.Label
    Friend WithEvents ButtonHelpGeneral As System.Windows.Forms.Button
    Friend WithEvents LabelHelpGeneral2 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxHelpGeneral As System.Windows.Forms.PictureBox
    Friend WithEvents LabelHelpGeneral1 As System.Windows.Forms.Label
    Friend WithEvents mnuHelpXYFlatSpotGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpXYSetMainImageView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpXYSep7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpXYRelocateSetupIcons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraph As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuHelpGraphButtonsHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphLeftCursorRightCursor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphCursorMovement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphEraseData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSortData As System.Windows.Forms.ToolStripMenuItem
End Class
