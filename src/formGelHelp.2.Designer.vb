Partial Class formGelHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuHelpGel As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuHelpGelSegmentHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSegmentShapes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDrawingSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelHighlightingSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelChangingSegmentCoordinates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGelCopyingSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDeletingSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelAligningSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGelSavingSegmentPositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelLoadingSegmentPositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDensityProfileHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDensityProfileScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGelDensityProfileGeneral As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDensityProfilePeaks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDensityProfileBaselines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGelQuantifyPeaksContinue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelBackupUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGelAddPeak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDeletePeak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelAutoFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelBaseline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSavexy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSaveImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelOptionsHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelCopyCurrentSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDeleteCurrentSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDeleteAllSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelAlignSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSlideAllSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGelDrawingMethod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSegmentCloneDrawingSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGelMWCalculationMethod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSegmentLabelPositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelHideShowSegmentLabels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelResultsHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep8 As System.Windows.Forms.ToolStripSeparator
End Class
