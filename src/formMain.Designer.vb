Partial Class formMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMain))
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuMainFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainAdjust = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSep3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainClear = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSep4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainScanModify = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusubMainScan = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusubMainModify = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSep5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainAnalyze = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainAnalyzeGel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainDigitize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainDigitizeGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainDigitizeReturn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainGraphGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainHelpHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainCustomerSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSep6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainShowStartup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainOtherProducts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainSep8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainHelpLicenseKey = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.tbrMain = New System.Windows.Forms.ToolStrip
        Me.tbrMainCopy = New System.Windows.Forms.ToolStripButton
        Me.tbrMainSave = New System.Windows.Forms.ToolStripButton
        Me.tbrMainSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrMainAnalyzeGel = New System.Windows.Forms.ToolStripButton
        Me.tbrMainSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrMainDigitizeGraph = New System.Windows.Forms.ToolStripButton
        Me.tbrMainDigitizeReturn = New System.Windows.Forms.ToolStripButton
        Me.tbrMainSep3 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrMainGraphGraph = New System.Windows.Forms.ToolStripButton
        Me.tbrMainSep4 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrMainDpi = New System.Windows.Forms.ToolStripButton
        Me.tbrMainWp = New System.Windows.Forms.ToolStripButton
        Me.GroupBoxMainProductKey = New System.Windows.Forms.GroupBox
        Me.RadioButtonMainProductKeyUsigAnnual = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainProductKeyUsiAnnual = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainProductKeyDemoGel = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainProductKeyDemoXY = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainProductKeyUsig = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainProductKeyUsi = New System.Windows.Forms.RadioButton
        Me.GroupBoxMainBypass = New System.Windows.Forms.GroupBox
        Me.RadioButtonMainBypass3 = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainBypass2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainBypass1 = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainBypass0 = New System.Windows.Forms.RadioButton
        Me.GroupBoxMainOS = New System.Windows.Forms.GroupBox
        Me.RadioButtonMainOSMac = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainOSWin = New System.Windows.Forms.RadioButton
        Me.PanelMainDemoInst = New System.Windows.Forms.Panel
        Me.PictureBoxMainDemoInst = New System.Windows.Forms.PictureBox
        Me.GroupBoxSampleData = New System.Windows.Forms.GroupBox
        Me.RadioButtonMainSampleDataGel = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainSampleDataPolar = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainSampleDataXY = New System.Windows.Forms.RadioButton
        Me.RadioButtonMainSampleDataNone = New System.Windows.Forms.RadioButton
        Me.GroupBoxResetSettings = New System.Windows.Forms.GroupBox
        Me.RadioButtonResetOn = New System.Windows.Forms.RadioButton
        Me.RadioButtonResetOff = New System.Windows.Forms.RadioButton
        Me.mnuMain.SuspendLayout()
        Me.tbrMain.SuspendLayout()
        Me.GroupBoxMainProductKey.SuspendLayout()
        Me.GroupBoxMainBypass.SuspendLayout()
        Me.GroupBoxMainOS.SuspendLayout()
        Me.PanelMainDemoInst.SuspendLayout()
        CType(Me.PictureBoxMainDemoInst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSampleData.SuspendLayout()
        Me.GroupBoxResetSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.BackgroundImage = CType(resources.GetObject("mnuMain.BackgroundImage"), System.Drawing.Image)
        Me.mnuMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainFile, Me.mnuMainAnalyze, Me.mnuMainDigitize, Me.mnuMainGraph, Me.mnuMainHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(784, 24)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "Main Menu"
        '
        'mnuMainFile
        '
        Me.mnuMainFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainPaste, Me.mnuMainLoad, Me.mnuMainSep1, Me.mnuMainView, Me.mnuMainAdjust, Me.mnuMainSep2, Me.mnuMainCopy, Me.mnuMainSave, Me.mnuMainSep3, Me.mnuMainClear, Me.mnuMainPrint, Me.mnuMainRestore, Me.mnuMainSep4, Me.mnuMainScanModify, Me.mnuMainSep5, Me.mnuMainExit})
        Me.mnuMainFile.Name = "mnuMainFile"
        Me.mnuMainFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuMainFile.Text = "&File"
        '
        'mnuMainPaste
        '
        Me.mnuMainPaste.Image = My.Resources.Resources.mnuIconPaste
        Me.mnuMainPaste.Name = "mnuMainPaste"
        Me.mnuMainPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuMainPaste.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainPaste.Text = "&Paste (x,y) Data from Clipboard..."
        '
        'mnuMainLoad
        '
        Me.mnuMainLoad.Image = CType(resources.GetObject("mnuMainLoad.Image"), System.Drawing.Image)
        Me.mnuMainLoad.Name = "mnuMainLoad"
        Me.mnuMainLoad.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuMainLoad.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainLoad.Text = "&Load (x,y) Data..."
        '
        'mnuMainSep1
        '
        Me.mnuMainSep1.Name = "mnuMainSep1"
        Me.mnuMainSep1.Size = New System.Drawing.Size(285, 6)
        '
        'mnuMainView
        '
        Me.mnuMainView.Image = My.Resources.Resources.mnuIconView
        Me.mnuMainView.Name = "mnuMainView"
        Me.mnuMainView.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainView.Text = "&View Data Values..."
        '
        'mnuMainAdjust
        '
        Me.mnuMainAdjust.Image = My.Resources.Resources.mnuIconAdjustX
        Me.mnuMainAdjust.Name = "mnuMainAdjust"
        Me.mnuMainAdjust.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainAdjust.Text = "&Adjust X Data Spacing..."
        '
        'mnuMainSep2
        '
        Me.mnuMainSep2.Name = "mnuMainSep2"
        Me.mnuMainSep2.Size = New System.Drawing.Size(285, 6)
        '
        'mnuMainCopy
        '
        Me.mnuMainCopy.Image = My.Resources.Resources.mnuIconCopy
        Me.mnuMainCopy.Name = "mnuMainCopy"
        Me.mnuMainCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuMainCopy.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainCopy.Text = "&Copy Data to Clipboard..."
        '
        'mnuMainSave
        '
        Me.mnuMainSave.Image = CType(resources.GetObject("mnuMainSave.Image"), System.Drawing.Image)
        Me.mnuMainSave.Name = "mnuMainSave"
        Me.mnuMainSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuMainSave.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainSave.Text = "&Save Data..."
        '
        'mnuMainSep3
        '
        Me.mnuMainSep3.Name = "mnuMainSep3"
        Me.mnuMainSep3.Size = New System.Drawing.Size(285, 6)
        '
        'mnuMainClear
        '
        Me.mnuMainClear.Image = My.Resources.Resources.mnuIconClear
        Me.mnuMainClear.Name = "mnuMainClear"
        Me.mnuMainClear.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainClear.Text = "Cl&ear Data"
        '
        'mnuMainPrint
        '
        Me.mnuMainPrint.Image = My.Resources.Resources.mnuIconPrint
        Me.mnuMainPrint.Name = "mnuMainPrint"
        Me.mnuMainPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuMainPrint.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainPrint.Text = "&Print Data..."
        '
        'mnuMainRestore
        '
        Me.mnuMainRestore.Image = CType(resources.GetObject("mnuMainRestore.Image"), System.Drawing.Image)
        Me.mnuMainRestore.Name = "mnuMainRestore"
        Me.mnuMainRestore.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainRestore.Text = "&Restore All Default Settings"
        '
        'mnuMainSep4
        '
        Me.mnuMainSep4.Name = "mnuMainSep4"
        Me.mnuMainSep4.Size = New System.Drawing.Size(285, 6)
        '
        'mnuMainScanModify
        '
        Me.mnuMainScanModify.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubMainScan, Me.mnusubMainModify})
        Me.mnuMainScanModify.Image = My.Resources.Resources.mnuIconScan
        Me.mnuMainScanModify.Name = "mnuMainScanModify"
        Me.mnuMainScanModify.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainScanModify.Text = "Scan / Modify Image"
        '
        'mnusubMainScan
        '
        Me.mnusubMainScan.Image = My.Resources.Resources.mnuIconScan
        Me.mnusubMainScan.Name = "mnusubMainScan"
        Me.mnusubMainScan.Size = New System.Drawing.Size(202, 22)
        Me.mnusubMainScan.Text = "&Scan Image..."
        '
        'mnusubMainModify
        '
        Me.mnusubMainModify.Image = My.Resources.Resources.mnuIconModify
        Me.mnusubMainModify.Name = "mnusubMainModify"
        Me.mnusubMainModify.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnusubMainModify.Size = New System.Drawing.Size(202, 22)
        Me.mnusubMainModify.Text = "&Modify Image..."
        '
        'mnuMainSep5
        '
        Me.mnuMainSep5.Name = "mnuMainSep5"
        Me.mnuMainSep5.Size = New System.Drawing.Size(285, 6)
        '
        'mnuMainExit
        '
        Me.mnuMainExit.Name = "mnuMainExit"
        Me.mnuMainExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuMainExit.Size = New System.Drawing.Size(288, 22)
        Me.mnuMainExit.Text = "E&xit"
        '
        'mnuMainAnalyze
        '
        Me.mnuMainAnalyze.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainAnalyzeGel})
        Me.mnuMainAnalyze.Name = "mnuMainAnalyze"
        Me.mnuMainAnalyze.Size = New System.Drawing.Size(80, 20)
        Me.mnuMainAnalyze.Text = "&Analyze Gel"
        '
        'mnuMainAnalyzeGel
        '
        Me.mnuMainAnalyzeGel.Image = My.Resources.Resources.mnuIconAnalyze
        Me.mnuMainAnalyzeGel.Name = "mnuMainAnalyzeGel"
        Me.mnuMainAnalyzeGel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuMainAnalyzeGel.Size = New System.Drawing.Size(222, 22)
        Me.mnuMainAnalyzeGel.Text = "&Analyze Gel Image..."
        '
        'mnuMainDigitize
        '
        Me.mnuMainDigitize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainDigitizeGraph, Me.mnuMainDigitizeReturn})
        Me.mnuMainDigitize.Name = "mnuMainDigitize"
        Me.mnuMainDigitize.Size = New System.Drawing.Size(93, 20)
        Me.mnuMainDigitize.Text = "&Digitize Graph"
        '
        'mnuMainDigitizeGraph
        '
        Me.mnuMainDigitizeGraph.Image = My.Resources.Resources.mnuIconDigitize
        Me.mnuMainDigitizeGraph.Name = "mnuMainDigitizeGraph"
        Me.mnuMainDigitizeGraph.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuMainDigitizeGraph.Size = New System.Drawing.Size(312, 22)
        Me.mnuMainDigitizeGraph.Text = "&Digitize (x,y) Graph Image..."
        '
        'mnuMainDigitizeReturn
        '
        Me.mnuMainDigitizeReturn.Image = My.Resources.Resources.mnuIconReturn
        Me.mnuMainDigitizeReturn.Name = "mnuMainDigitizeReturn"
        Me.mnuMainDigitizeReturn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuMainDigitizeReturn.Size = New System.Drawing.Size(312, 22)
        Me.mnuMainDigitizeReturn.Text = "&Return to Current (x,y) Graph Image..."
        '
        'mnuMainGraph
        '
        Me.mnuMainGraph.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainGraphGraph})
        Me.mnuMainGraph.Name = "mnuMainGraph"
        Me.mnuMainGraph.Size = New System.Drawing.Size(78, 20)
        Me.mnuMainGraph.Text = "&Graph Data"
        '
        'mnuMainGraphGraph
        '
        Me.mnuMainGraphGraph.Image = My.Resources.Resources.mnuIconGraph
        Me.mnuMainGraphGraph.Name = "mnuMainGraphGraph"
        Me.mnuMainGraphGraph.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuMainGraphGraph.Size = New System.Drawing.Size(258, 22)
        Me.mnuMainGraphGraph.Text = "&Graph / Modify (x,y) Data..."
        '
        'mnuMainHelp
        '
        Me.mnuMainHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainHelpHelp, Me.mnuMainCustomerSupport, Me.mnuMainSep6, Me.mnuMainShowStartup, Me.mnuMainOtherProducts, Me.mnuMainSep8, Me.mnuMainHelpLicenseKey, Me.mnuMainAbout})
        Me.mnuMainHelp.Name = "mnuMainHelp"
        Me.mnuMainHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuMainHelp.Text = "&Help"
        '
        'mnuMainHelpHelp
        '
        Me.mnuMainHelpHelp.Image = CType(resources.GetObject("mnuMainHelpHelp.Image"), System.Drawing.Image)
        Me.mnuMainHelpHelp.Name = "mnuMainHelpHelp"
        Me.mnuMainHelpHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuMainHelpHelp.Size = New System.Drawing.Size(199, 22)
        Me.mnuMainHelpHelp.Text = "&Help..."
        '
        'mnuMainCustomerSupport
        '
        Me.mnuMainCustomerSupport.Image = My.Resources.Resources.mnuIconCustomer
        Me.mnuMainCustomerSupport.Name = "mnuMainCustomerSupport"
        Me.mnuMainCustomerSupport.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuMainCustomerSupport.Size = New System.Drawing.Size(199, 22)
        Me.mnuMainCustomerSupport.Text = "&Customer Support..."
        '
        'mnuMainSep6
        '
        Me.mnuMainSep6.Name = "mnuMainSep6"
        Me.mnuMainSep6.Size = New System.Drawing.Size(196, 6)
        '
        'mnuMainShowStartup
        '
        Me.mnuMainShowStartup.Name = "mnuMainShowStartup"
        Me.mnuMainShowStartup.Size = New System.Drawing.Size(199, 22)
        Me.mnuMainShowStartup.Text = "&Show Startup Screen"
        '
        'mnuMainOtherProducts
        '
        Me.mnuMainOtherProducts.Name = "mnuMainOtherProducts"
        Me.mnuMainOtherProducts.Size = New System.Drawing.Size(199, 22)
        Me.mnuMainOtherProducts.Text = "&Other Products"
        '
        'mnuMainSep8
        '
        Me.mnuMainSep8.Name = "mnuMainSep8"
        Me.mnuMainSep8.Size = New System.Drawing.Size(196, 6)
        '
        'mnuMainHelpLicenseKey
        '
        Me.mnuMainHelpLicenseKey.Image = My.Resources.Resources.mnuIconKey
        Me.mnuMainHelpLicenseKey.Name = "mnuMainHelpLicenseKey"
        Me.mnuMainHelpLicenseKey.Size = New System.Drawing.Size(199, 22)
        Me.mnuMainHelpLicenseKey.Text = "Annual License &Key"
        Me.mnuMainHelpLicenseKey.Visible = False
        '
        'mnuMainAbout
        '
        Me.mnuMainAbout.Name = "mnuMainAbout"
        Me.mnuMainAbout.Size = New System.Drawing.Size(199, 22)
        Me.mnuMainAbout.Text = "&About UN-SCAN-IT"
        '
        'tbrMain
        '
        Me.tbrMain.BackgroundImage = CType(resources.GetObject("tbrMain.BackgroundImage"), System.Drawing.Image)
        Me.tbrMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tbrMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrMainCopy, Me.tbrMainSave, Me.tbrMainSep1, Me.tbrMainAnalyzeGel, Me.tbrMainSep2, Me.tbrMainDigitizeGraph, Me.tbrMainDigitizeReturn, Me.tbrMainSep3, Me.tbrMainGraphGraph, Me.tbrMainSep4, Me.tbrMainDpi, Me.tbrMainWp})
        Me.tbrMain.Location = New System.Drawing.Point(0, 24)
        Me.tbrMain.Name = "tbrMain"
        Me.tbrMain.Size = New System.Drawing.Size(784, 25)
        Me.tbrMain.TabIndex = 1
        Me.tbrMain.Text = "Main Toolbar"
        '
        'tbrMainCopy
        '
        Me.tbrMainCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainCopy.Image = My.Resources.Resources.mnuIconCopy
        Me.tbrMainCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainCopy.Name = "tbrMainCopy"
        Me.tbrMainCopy.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainCopy.Text = "Copy Data to Clipboard"
        '
        'tbrMainSave
        '
        Me.tbrMainSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainSave.Image = CType(resources.GetObject("tbrMainSave.Image"), System.Drawing.Image)
        Me.tbrMainSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainSave.Name = "tbrMainSave"
        Me.tbrMainSave.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainSave.Text = "Save Data"
        '
        'tbrMainSep1
        '
        Me.tbrMainSep1.Name = "tbrMainSep1"
        Me.tbrMainSep1.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainAnalyzeGel
        '
        Me.tbrMainAnalyzeGel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainAnalyzeGel.Image = My.Resources.Resources.mnuIconAnalyze
        Me.tbrMainAnalyzeGel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainAnalyzeGel.Name = "tbrMainAnalyzeGel"
        Me.tbrMainAnalyzeGel.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainAnalyzeGel.Text = "Analyze Gel Image"
        '
        'tbrMainSep2
        '
        Me.tbrMainSep2.Name = "tbrMainSep2"
        Me.tbrMainSep2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainDigitizeGraph
        '
        Me.tbrMainDigitizeGraph.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainDigitizeGraph.Image = My.Resources.Resources.mnuIconDigitize
        Me.tbrMainDigitizeGraph.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainDigitizeGraph.Name = "tbrMainDigitizeGraph"
        Me.tbrMainDigitizeGraph.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainDigitizeGraph.Text = "Digitize (x,y) Graph Image"
        '
        'tbrMainDigitizeReturn
        '
        Me.tbrMainDigitizeReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainDigitizeReturn.Image = My.Resources.Resources.mnuIconReturn
        Me.tbrMainDigitizeReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainDigitizeReturn.Name = "tbrMainDigitizeReturn"
        Me.tbrMainDigitizeReturn.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainDigitizeReturn.Text = "Return to Current (x,y) Graph Image"
        '
        'tbrMainSep3
        '
        Me.tbrMainSep3.Name = "tbrMainSep3"
        Me.tbrMainSep3.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainGraphGraph
        '
        Me.tbrMainGraphGraph.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainGraphGraph.Image = My.Resources.Resources.mnuIconGraph
        Me.tbrMainGraphGraph.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainGraphGraph.Name = "tbrMainGraphGraph"
        Me.tbrMainGraphGraph.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainGraphGraph.Text = "Graph / Modify (x,y) Data"
        '
        'tbrMainSep4
        '
        Me.tbrMainSep4.Name = "tbrMainSep4"
        Me.tbrMainSep4.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainDpi
        '
        Me.tbrMainDpi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainDpi.Image = My.Resources.Resources.mnuIconDpi
        Me.tbrMainDpi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainDpi.Name = "tbrMainDpi"
        Me.tbrMainDpi.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainDpi.Text = "System Display dpi Warning"
        '
        'tbrMainWp
        '
        Me.tbrMainWp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainWp.Image = My.Resources.Resources.mnuIconWp
        Me.tbrMainWp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainWp.Name = "tbrMainWp"
        Me.tbrMainWp.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainWp.Text = "Write Privileges Warning"
        '
        'GroupBoxMainProductKey
        '
        Me.GroupBoxMainProductKey.Controls.Add(Me.RadioButtonMainProductKeyUsigAnnual)
        Me.GroupBoxMainProductKey.Controls.Add(Me.RadioButtonMainProductKeyUsiAnnual)
        Me.GroupBoxMainProductKey.Controls.Add(Me.RadioButtonMainProductKeyDemoGel)
        Me.GroupBoxMainProductKey.Controls.Add(Me.RadioButtonMainProductKeyDemoXY)
        Me.GroupBoxMainProductKey.Controls.Add(Me.RadioButtonMainProductKeyUsig)
        Me.GroupBoxMainProductKey.Controls.Add(Me.RadioButtonMainProductKeyUsi)
        Me.GroupBoxMainProductKey.Location = New System.Drawing.Point(559, 52)
        Me.GroupBoxMainProductKey.Name = "GroupBoxMainProductKey"
        Me.GroupBoxMainProductKey.Size = New System.Drawing.Size(211, 138)
        Me.GroupBoxMainProductKey.TabIndex = 1
        Me.GroupBoxMainProductKey.TabStop = False
        Me.GroupBoxMainProductKey.Text = "Product: cProductKey | cProductName"
        Me.GroupBoxMainProductKey.Visible = False
        '
        'RadioButtonMainProductKeyUsigAnnual
        '
        Me.RadioButtonMainProductKeyUsigAnnual.AutoSize = True
        Me.RadioButtonMainProductKeyUsigAnnual.Location = New System.Drawing.Point(15, 79)
        Me.RadioButtonMainProductKeyUsigAnnual.Name = "RadioButtonMainProductKeyUsigAnnual"
        Me.RadioButtonMainProductKeyUsigAnnual.Size = New System.Drawing.Size(145, 17)
        Me.RadioButtonMainProductKeyUsigAnnual.TabIndex = 5
        Me.RadioButtonMainProductKeyUsigAnnual.Text = "UN-SCAN-IT gel (Annual)"
        Me.RadioButtonMainProductKeyUsigAnnual.UseVisualStyleBackColor = True
        '
        'RadioButtonMainProductKeyUsiAnnual
        '
        Me.RadioButtonMainProductKeyUsiAnnual.AutoSize = True
        Me.RadioButtonMainProductKeyUsiAnnual.Location = New System.Drawing.Point(15, 59)
        Me.RadioButtonMainProductKeyUsiAnnual.Name = "RadioButtonMainProductKeyUsiAnnual"
        Me.RadioButtonMainProductKeyUsiAnnual.Size = New System.Drawing.Size(128, 17)
        Me.RadioButtonMainProductKeyUsiAnnual.TabIndex = 4
        Me.RadioButtonMainProductKeyUsiAnnual.Text = "UN-SCAN-IT (Annual)"
        Me.RadioButtonMainProductKeyUsiAnnual.UseVisualStyleBackColor = True
        '
        'RadioButtonMainProductKeyDemoGel
        '
        Me.RadioButtonMainProductKeyDemoGel.AutoSize = True
        Me.RadioButtonMainProductKeyDemoGel.Location = New System.Drawing.Point(15, 119)
        Me.RadioButtonMainProductKeyDemoGel.Name = "RadioButtonMainProductKeyDemoGel"
        Me.RadioButtonMainProductKeyDemoGel.Size = New System.Drawing.Size(77, 17)
        Me.RadioButtonMainProductKeyDemoGel.TabIndex = 3
        Me.RadioButtonMainProductKeyDemoGel.Text = "Demo | Gel"
        Me.RadioButtonMainProductKeyDemoGel.UseVisualStyleBackColor = True
        '
        'RadioButtonMainProductKeyDemoXY
        '
        Me.RadioButtonMainProductKeyDemoXY.AutoSize = True
        Me.RadioButtonMainProductKeyDemoXY.Checked = True
        Me.RadioButtonMainProductKeyDemoXY.Location = New System.Drawing.Point(15, 99)
        Me.RadioButtonMainProductKeyDemoXY.Name = "RadioButtonMainProductKeyDemoXY"
        Me.RadioButtonMainProductKeyDemoXY.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonMainProductKeyDemoXY.TabIndex = 2
        Me.RadioButtonMainProductKeyDemoXY.TabStop = True
        Me.RadioButtonMainProductKeyDemoXY.Text = "Demo | xy"
        Me.RadioButtonMainProductKeyDemoXY.UseVisualStyleBackColor = True
        '
        'RadioButtonMainProductKeyUsig
        '
        Me.RadioButtonMainProductKeyUsig.AutoSize = True
        Me.RadioButtonMainProductKeyUsig.Location = New System.Drawing.Point(15, 39)
        Me.RadioButtonMainProductKeyUsig.Name = "RadioButtonMainProductKeyUsig"
        Me.RadioButtonMainProductKeyUsig.Size = New System.Drawing.Size(103, 17)
        Me.RadioButtonMainProductKeyUsig.TabIndex = 1
        Me.RadioButtonMainProductKeyUsig.Text = "UN-SCAN-IT gel"
        Me.RadioButtonMainProductKeyUsig.UseVisualStyleBackColor = True
        '
        'RadioButtonMainProductKeyUsi
        '
        Me.RadioButtonMainProductKeyUsi.AutoSize = True
        Me.RadioButtonMainProductKeyUsi.Location = New System.Drawing.Point(15, 19)
        Me.RadioButtonMainProductKeyUsi.Name = "RadioButtonMainProductKeyUsi"
        Me.RadioButtonMainProductKeyUsi.Size = New System.Drawing.Size(86, 17)
        Me.RadioButtonMainProductKeyUsi.TabIndex = 0
        Me.RadioButtonMainProductKeyUsi.Text = "UN-SCAN-IT"
        Me.RadioButtonMainProductKeyUsi.UseVisualStyleBackColor = True
        '
        'GroupBoxMainBypass
        '
        Me.GroupBoxMainBypass.Controls.Add(Me.RadioButtonMainBypass3)
        Me.GroupBoxMainBypass.Controls.Add(Me.RadioButtonMainBypass2)
        Me.GroupBoxMainBypass.Controls.Add(Me.RadioButtonMainBypass1)
        Me.GroupBoxMainBypass.Controls.Add(Me.RadioButtonMainBypass0)
        Me.GroupBoxMainBypass.Location = New System.Drawing.Point(559, 374)
        Me.GroupBoxMainBypass.Name = "GroupBoxMainBypass"
        Me.GroupBoxMainBypass.Size = New System.Drawing.Size(211, 65)
        Me.GroupBoxMainBypass.TabIndex = 4
        Me.GroupBoxMainBypass.TabStop = False
        Me.GroupBoxMainBypass.Text = "iBypass (Default = Off)"
        Me.GroupBoxMainBypass.Visible = False
        '
        'RadioButtonMainBypass3
        '
        Me.RadioButtonMainBypass3.AutoSize = True
        Me.RadioButtonMainBypass3.Location = New System.Drawing.Point(89, 39)
        Me.RadioButtonMainBypass3.Name = "RadioButtonMainBypass3"
        Me.RadioButtonMainBypass3.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonMainBypass3.TabIndex = 3
        Me.RadioButtonMainBypass3.Text = "On  |  3"
        Me.RadioButtonMainBypass3.UseVisualStyleBackColor = True
        '
        'RadioButtonMainBypass2
        '
        Me.RadioButtonMainBypass2.AutoSize = True
        Me.RadioButtonMainBypass2.Location = New System.Drawing.Point(89, 19)
        Me.RadioButtonMainBypass2.Name = "RadioButtonMainBypass2"
        Me.RadioButtonMainBypass2.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonMainBypass2.TabIndex = 2
        Me.RadioButtonMainBypass2.Text = "On  |  2"
        Me.RadioButtonMainBypass2.UseVisualStyleBackColor = True
        '
        'RadioButtonMainBypass1
        '
        Me.RadioButtonMainBypass1.AutoSize = True
        Me.RadioButtonMainBypass1.Location = New System.Drawing.Point(15, 39)
        Me.RadioButtonMainBypass1.Name = "RadioButtonMainBypass1"
        Me.RadioButtonMainBypass1.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonMainBypass1.TabIndex = 1
        Me.RadioButtonMainBypass1.Text = "On  |  1"
        Me.RadioButtonMainBypass1.UseVisualStyleBackColor = True
        '
        'RadioButtonMainBypass0
        '
        Me.RadioButtonMainBypass0.AutoSize = True
        Me.RadioButtonMainBypass0.Checked = True
        Me.RadioButtonMainBypass0.Location = New System.Drawing.Point(15, 19)
        Me.RadioButtonMainBypass0.Name = "RadioButtonMainBypass0"
        Me.RadioButtonMainBypass0.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonMainBypass0.TabIndex = 0
        Me.RadioButtonMainBypass0.TabStop = True
        Me.RadioButtonMainBypass0.Text = "Off  |  0"
        Me.RadioButtonMainBypass0.UseVisualStyleBackColor = True
        '
        'GroupBoxMainOS
        '
        Me.GroupBoxMainOS.Controls.Add(Me.RadioButtonMainOSMac)
        Me.GroupBoxMainOS.Controls.Add(Me.RadioButtonMainOSWin)
        Me.GroupBoxMainOS.Location = New System.Drawing.Point(559, 268)
        Me.GroupBoxMainOS.Name = "GroupBoxMainOS"
        Me.GroupBoxMainOS.Size = New System.Drawing.Size(211, 63)
        Me.GroupBoxMainOS.TabIndex = 3
        Me.GroupBoxMainOS.TabStop = False
        Me.GroupBoxMainOS.Text = "OS: cOSKey"
        Me.GroupBoxMainOS.Visible = False
        '
        'RadioButtonMainOSMac
        '
        Me.RadioButtonMainOSMac.AutoSize = True
        Me.RadioButtonMainOSMac.Location = New System.Drawing.Point(15, 39)
        Me.RadioButtonMainOSMac.Name = "RadioButtonMainOSMac"
        Me.RadioButtonMainOSMac.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonMainOSMac.TabIndex = 1
        Me.RadioButtonMainOSMac.Text = "Mac"
        Me.RadioButtonMainOSMac.UseVisualStyleBackColor = True
        '
        'RadioButtonMainOSWin
        '
        Me.RadioButtonMainOSWin.AutoSize = True
        Me.RadioButtonMainOSWin.Checked = True
        Me.RadioButtonMainOSWin.Location = New System.Drawing.Point(15, 19)
        Me.RadioButtonMainOSWin.Name = "RadioButtonMainOSWin"
        Me.RadioButtonMainOSWin.Size = New System.Drawing.Size(44, 17)
        Me.RadioButtonMainOSWin.TabIndex = 0
        Me.RadioButtonMainOSWin.TabStop = True
        Me.RadioButtonMainOSWin.Text = "Win"
        Me.RadioButtonMainOSWin.UseVisualStyleBackColor = True
        '
        'PanelMainDemoInst
        '
        Me.PanelMainDemoInst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelMainDemoInst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelMainDemoInst.Controls.Add(Me.PictureBoxMainDemoInst)
        Me.PanelMainDemoInst.Location = New System.Drawing.Point(2, 480)
        Me.PanelMainDemoInst.Name = "PanelMainDemoInst"
        Me.PanelMainDemoInst.Size = New System.Drawing.Size(80, 80)
        Me.PanelMainDemoInst.TabIndex = 0
        Me.PanelMainDemoInst.Visible = False
        '
        'PictureBoxMainDemoInst
        '
        Me.PictureBoxMainDemoInst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxMainDemoInst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxMainDemoInst.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxMainDemoInst.Name = "PictureBoxMainDemoInst"
        Me.PictureBoxMainDemoInst.Size = New System.Drawing.Size(80, 80)
        Me.PictureBoxMainDemoInst.TabIndex = 12
        Me.PictureBoxMainDemoInst.TabStop = False
        '
        'GroupBoxSampleData
        '
        Me.GroupBoxSampleData.Controls.Add(Me.RadioButtonMainSampleDataGel)
        Me.GroupBoxSampleData.Controls.Add(Me.RadioButtonMainSampleDataPolar)
        Me.GroupBoxSampleData.Controls.Add(Me.RadioButtonMainSampleDataXY)
        Me.GroupBoxSampleData.Controls.Add(Me.RadioButtonMainSampleDataNone)
        Me.GroupBoxSampleData.Location = New System.Drawing.Point(559, 445)
        Me.GroupBoxSampleData.Name = "GroupBoxSampleData"
        Me.GroupBoxSampleData.Size = New System.Drawing.Size(211, 68)
        Me.GroupBoxSampleData.TabIndex = 5
        Me.GroupBoxSampleData.TabStop = False
        Me.GroupBoxSampleData.Text = "Sample Data: cSampleDataType"
        Me.GroupBoxSampleData.Visible = False
        '
        'RadioButtonMainSampleDataGel
        '
        Me.RadioButtonMainSampleDataGel.AutoSize = True
        Me.RadioButtonMainSampleDataGel.Location = New System.Drawing.Point(89, 42)
        Me.RadioButtonMainSampleDataGel.Name = "RadioButtonMainSampleDataGel"
        Me.RadioButtonMainSampleDataGel.Size = New System.Drawing.Size(41, 17)
        Me.RadioButtonMainSampleDataGel.TabIndex = 3
        Me.RadioButtonMainSampleDataGel.Text = "Gel"
        Me.RadioButtonMainSampleDataGel.UseVisualStyleBackColor = True
        '
        'RadioButtonMainSampleDataPolar
        '
        Me.RadioButtonMainSampleDataPolar.AutoSize = True
        Me.RadioButtonMainSampleDataPolar.Location = New System.Drawing.Point(89, 19)
        Me.RadioButtonMainSampleDataPolar.Name = "RadioButtonMainSampleDataPolar"
        Me.RadioButtonMainSampleDataPolar.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonMainSampleDataPolar.TabIndex = 2
        Me.RadioButtonMainSampleDataPolar.Text = "Polar"
        Me.RadioButtonMainSampleDataPolar.UseVisualStyleBackColor = True
        '
        'RadioButtonMainSampleDataXY
        '
        Me.RadioButtonMainSampleDataXY.AutoSize = True
        Me.RadioButtonMainSampleDataXY.Location = New System.Drawing.Point(15, 39)
        Me.RadioButtonMainSampleDataXY.Name = "RadioButtonMainSampleDataXY"
        Me.RadioButtonMainSampleDataXY.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonMainSampleDataXY.TabIndex = 1
        Me.RadioButtonMainSampleDataXY.Text = "XY"
        Me.RadioButtonMainSampleDataXY.UseVisualStyleBackColor = True
        '
        'RadioButtonMainSampleDataNone
        '
        Me.RadioButtonMainSampleDataNone.AutoSize = True
        Me.RadioButtonMainSampleDataNone.Checked = True
        Me.RadioButtonMainSampleDataNone.Location = New System.Drawing.Point(15, 19)
        Me.RadioButtonMainSampleDataNone.Name = "RadioButtonMainSampleDataNone"
        Me.RadioButtonMainSampleDataNone.Size = New System.Drawing.Size(51, 17)
        Me.RadioButtonMainSampleDataNone.TabIndex = 0
        Me.RadioButtonMainSampleDataNone.TabStop = True
        Me.RadioButtonMainSampleDataNone.Text = "None"
        Me.RadioButtonMainSampleDataNone.UseVisualStyleBackColor = True
        '
        'GroupBoxResetSettings
        '
        Me.GroupBoxResetSettings.Controls.Add(Me.RadioButtonResetOn)
        Me.GroupBoxResetSettings.Controls.Add(Me.RadioButtonResetOff)
        Me.GroupBoxResetSettings.Location = New System.Drawing.Point(559, 199)
        Me.GroupBoxResetSettings.Name = "GroupBoxResetSettings"
        Me.GroupBoxResetSettings.Size = New System.Drawing.Size(211, 63)
        Me.GroupBoxResetSettings.TabIndex = 2
        Me.GroupBoxResetSettings.TabStop = False
        Me.GroupBoxResetSettings.Text = "Settings: Reset"
        Me.GroupBoxResetSettings.Visible = False
        '
        'RadioButtonResetOn
        '
        Me.RadioButtonResetOn.AutoSize = True
        Me.RadioButtonResetOn.Location = New System.Drawing.Point(15, 39)
        Me.RadioButtonResetOn.Name = "RadioButtonResetOn"
        Me.RadioButtonResetOn.Size = New System.Drawing.Size(64, 17)
        Me.RadioButtonResetOn.TabIndex = 1
        Me.RadioButtonResetOn.Text = "On | Exit"
        Me.RadioButtonResetOn.UseVisualStyleBackColor = True
        '
        'RadioButtonResetOff
        '
        Me.RadioButtonResetOff.AutoSize = True
        Me.RadioButtonResetOff.Checked = True
        Me.RadioButtonResetOff.Location = New System.Drawing.Point(15, 19)
        Me.RadioButtonResetOff.Name = "RadioButtonResetOff"
        Me.RadioButtonResetOff.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonResetOff.TabIndex = 0
        Me.RadioButtonResetOff.TabStop = True
        Me.RadioButtonResetOff.Text = "Off"
        Me.RadioButtonResetOff.UseVisualStyleBackColor = True
        '
        'formMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.GroupBoxResetSettings)
        Me.Controls.Add(Me.GroupBoxSampleData)
        Me.Controls.Add(Me.PanelMainDemoInst)
        Me.Controls.Add(Me.GroupBoxMainOS)
        Me.Controls.Add(Me.GroupBoxMainBypass)
        Me.Controls.Add(Me.GroupBoxMainProductKey)
        Me.Controls.Add(Me.tbrMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "formMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "UN-SCAN-IT"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tbrMain.ResumeLayout(False)
        Me.tbrMain.PerformLayout()
        Me.GroupBoxMainProductKey.ResumeLayout(False)
        Me.GroupBoxMainProductKey.PerformLayout()
        Me.GroupBoxMainBypass.ResumeLayout(False)
        Me.GroupBoxMainBypass.PerformLayout()
        Me.GroupBoxMainOS.ResumeLayout(False)
        Me.GroupBoxMainOS.PerformLayout()
        Me.PanelMainDemoInst.ResumeLayout(False)
        CType(Me.PictureBoxMainDemoInst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSampleData.ResumeLayout(False)
        Me.GroupBoxSampleData.PerformLayout()
        Me.GroupBoxResetSettings.ResumeLayout(False)
        Me.GroupBoxResetSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
