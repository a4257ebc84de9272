Partial Class formGraph
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuGraphHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphGraphingHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphCustomerSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphExitToDigitizingScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphExitToMainMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTipGraph As System.Windows.Forms.ToolTip
    Friend WithEvents PanelGraphMain As System.Windows.Forms.Panel
    Friend WithEvents LabelGraphYmax As System.Windows.Forms.Label
    Friend WithEvents LabelGraphYmin As System.Windows.Forms.Label
    Friend WithEvents LabelGraphXmin As System.Windows.Forms.Label
    Friend WithEvents LabelGraphXmax As System.Windows.Forms.Label
    Friend WithEvents PanelGraphButtonsMain As System.Windows.Forms.Panel
    Friend WithEvents GridGraphData As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelGraphMessage As System.Windows.Forms.Panel
    Friend WithEvents LabelGraphMessage As System.Windows.Forms.Label
    Friend WithEvents PanelGraphButtonsGrid As System.Windows.Forms.Panel
    Friend WithEvents PanelGraphButtonsCursor As System.Windows.Forms.Panel
    Friend WithEvents ButtonGraphLeast As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphDerivative As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphSmooth As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphAdjust As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphArea As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphExpand As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphSort As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphErase As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphInsert As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphArrowRBig As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphArrowRSmall As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphArrowLSmall As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphArrowLBig As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphRC As System.Windows.Forms.Button
    Friend WithEvents ButtonGraphLC As System.Windows.Forms.Button
    Friend WithEvents LabelGraphLeast As System.Windows.Forms.Label
    Friend WithEvents LabelGraphDerivative As System.Windows.Forms.Label
    Friend WithEvents LabelGraphSmooth As System.Windows.Forms.Label
End Class
