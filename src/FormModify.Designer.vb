<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formModify
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formModify))
        Me.mnuModify = New System.Windows.Forms.MenuStrip()
        Me.mnuModifyFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifySave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifySep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuModifyRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyModify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyRotate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyRotateArbitrary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyRotate90CW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyRotate90CCW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyRotate180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusubModifyFlipHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyFlipVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyColorDepth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyCD1bitBW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyCD8bitGrayscale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyCD4bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyCD8bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyCD16bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyCD24bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyBrightness = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyBrightnessIncrease = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubModifyBrightnessDecrease = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyInvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyExitToMainMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModify = New System.Windows.Forms.ToolStrip()
        Me.tbrModifyOpen = New System.Windows.Forms.ToolStripButton()
        Me.tbrModifySave = New System.Windows.Forms.ToolStripButton()
        Me.tbrModifyRestore = New System.Windows.Forms.ToolStripButton()
        Me.tbrModifySep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrModifyRotate = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrModifyRotateArbitrary = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyRotate90CW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyRotate90CCW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyRotate180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifySep1a = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrModifyRotateFlipHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyRotateFlipVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyColorDepth = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrModifyCD1bitBW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyCD8bitGrayscale = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyCD4bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyCD8bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyCD16bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyCD24bitColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyBrightness = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbrModifyBrightnessIncrease = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyBrightnessDecrease = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrModifyInvert = New System.Windows.Forms.ToolStripButton()
        Me.tbrModifySep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrModifyHelp = New System.Windows.Forms.ToolStripButton()
        Me.PanelModifyInfo = New System.Windows.Forms.Panel()
        Me.LabelModifyImageInfo = New System.Windows.Forms.Label()
        Me.ImagemanModifyMain = New DTI.ImageMan.Winforms.Viewer()
        Me.OpenImageDialogModify = New DTI.ImageMan.Winforms.OpenImageDialog()
        Me.SaveFileDialogModify = New System.Windows.Forms.SaveFileDialog()
        Me.mnuModify.SuspendLayout()
        Me.tbrModify.SuspendLayout()
        Me.PanelModifyInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuModify
        '
        Me.mnuModify.BackColor = System.Drawing.SystemColors.Control
        Me.mnuModify.BackgroundImage = My.Resources.Resources.mnubkg
        Me.mnuModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mnuModify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModifyFile, Me.mnuModifyModify, Me.mnuModifyExit})
        Me.mnuModify.Location = New System.Drawing.Point(0, 0)
        Me.mnuModify.Name = "mnuModify"
        Me.mnuModify.Size = New System.Drawing.Size(784, 24)
        Me.mnuModify.TabIndex = 0
        Me.mnuModify.Text = "mnuModify"
        '
        'mnuModifyFile
        '
        Me.mnuModifyFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModifyOpen, Me.mnuModifySave, Me.mnuModifySep1, Me.mnuModifyRestore})
        Me.mnuModifyFile.Name = "mnuModifyFile"
        Me.mnuModifyFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuModifyFile.Text = "&File"
        '
        'mnuModifyOpen
        '
        Me.mnuModifyOpen.Image = My.Resources.Resources.mnuIconOpen
        Me.mnuModifyOpen.Name = "mnuModifyOpen"
        Me.mnuModifyOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuModifyOpen.Size = New System.Drawing.Size(213, 22)
        Me.mnuModifyOpen.Text = "&Open..."
        '
        'mnuModifySave
        '
        Me.mnuModifySave.Image = My.Resources.Resources.mnuIconSave
        Me.mnuModifySave.Name = "mnuModifySave"
        Me.mnuModifySave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuModifySave.Size = New System.Drawing.Size(213, 22)
        Me.mnuModifySave.Text = "&Save..."
        '
        'mnuModifySep1
        '
        Me.mnuModifySep1.Name = "mnuModifySep1"
        Me.mnuModifySep1.Size = New System.Drawing.Size(210, 6)
        '
        'mnuModifyRestore
        '
        Me.mnuModifyRestore.Image = My.Resources.Resources.mnuIconRestore
        Me.mnuModifyRestore.Name = "mnuModifyRestore"
        Me.mnuModifyRestore.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuModifyRestore.Size = New System.Drawing.Size(213, 22)
        Me.mnuModifyRestore.Text = "&Restore Original Image"
        '
        'mnuModifyModify
        '
        Me.mnuModifyModify.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModifyRotate, Me.mnuModifyColorDepth, Me.mnuModifyBrightness, Me.mnuModifyInvert})
        Me.mnuModifyModify.Name = "mnuModifyModify"
        Me.mnuModifyModify.Size = New System.Drawing.Size(57, 20)
        Me.mnuModifyModify.Text = "&Modify"
        '
        'mnuModifyRotate
        '
        Me.mnuModifyRotate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubModifyRotateArbitrary, Me.mnusubModifyRotate90CW, Me.mnusubModifyRotate90CCW, Me.mnusubModifyRotate180, Me.ToolStripSeparator1, Me.mnusubModifyFlipHorizontal, Me.mnusubModifyFlipVertical})
        Me.mnuModifyRotate.Image = My.Resources.Resources.mnuIconRotate
        Me.mnuModifyRotate.Name = "mnuModifyRotate"
        Me.mnuModifyRotate.Size = New System.Drawing.Size(141, 22)
        Me.mnuModifyRotate.Text = "&Rotate"
        '
        'mnusubModifyRotateArbitrary
        '
        Me.mnusubModifyRotateArbitrary.Name = "mnusubModifyRotateArbitrary"
        Me.mnusubModifyRotateArbitrary.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnusubModifyRotateArbitrary.Size = New System.Drawing.Size(228, 22)
        Me.mnusubModifyRotateArbitrary.Text = "&Arbitrary Degrees..."
        '
        'mnusubModifyRotate90CW
        '
        Me.mnusubModifyRotate90CW.Name = "mnusubModifyRotate90CW"
        Me.mnusubModifyRotate90CW.Size = New System.Drawing.Size(228, 22)
        Me.mnusubModifyRotate90CW.Text = "90 Degrees C&lockwise"
        '
        'mnusubModifyRotate90CCW
        '
        Me.mnusubModifyRotate90CCW.Name = "mnusubModifyRotate90CCW"
        Me.mnusubModifyRotate90CCW.Size = New System.Drawing.Size(228, 22)
        Me.mnusubModifyRotate90CCW.Text = "90 Degrees C&ounterclockwise"
        '
        'mnusubModifyRotate180
        '
        Me.mnusubModifyRotate180.Name = "mnusubModifyRotate180"
        Me.mnusubModifyRotate180.Size = New System.Drawing.Size(228, 22)
        Me.mnusubModifyRotate180.Text = "180 D&egrees"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'mnusubModifyFlipHorizontal
        '
        Me.mnusubModifyFlipHorizontal.Name = "mnusubModifyFlipHorizontal"
        Me.mnusubModifyFlipHorizontal.Size = New System.Drawing.Size(228, 22)
        Me.mnusubModifyFlipHorizontal.Text = "Flip &Horizontal"
        '
        'mnusubModifyFlipVertical
        '
        Me.mnusubModifyFlipVertical.Name = "mnusubModifyFlipVertical"
        Me.mnusubModifyFlipVertical.Size = New System.Drawing.Size(228, 22)
        Me.mnusubModifyFlipVertical.Text = "Flip &Vertical"
        '
        'mnuModifyColorDepth
        '
        Me.mnuModifyColorDepth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubModifyCD1bitBW, Me.mnusubModifyCD8bitGrayscale, Me.mnusubModifyCD4bitColor, Me.mnusubModifyCD8bitColor, Me.mnusubModifyCD16bitColor, Me.mnusubModifyCD24bitColor})
        Me.mnuModifyColorDepth.Image = My.Resources.Resources.mnuIconColorDepth
        Me.mnuModifyColorDepth.Name = "mnuModifyColorDepth"
        Me.mnuModifyColorDepth.Size = New System.Drawing.Size(141, 22)
        Me.mnuModifyColorDepth.Text = "&Color Depth"
        '
        'mnusubModifyCD1bitBW
        '
        Me.mnusubModifyCD1bitBW.Name = "mnusubModifyCD1bitBW"
        Me.mnusubModifyCD1bitBW.Size = New System.Drawing.Size(187, 22)
        Me.mnusubModifyCD1bitBW.Text = "1-bit &Black and White"
        '
        'mnusubModifyCD8bitGrayscale
        '
        Me.mnusubModifyCD8bitGrayscale.Name = "mnusubModifyCD8bitGrayscale"
        Me.mnusubModifyCD8bitGrayscale.Size = New System.Drawing.Size(187, 22)
        Me.mnusubModifyCD8bitGrayscale.Text = "8-bit &Grayscale"
        '
        'mnusubModifyCD4bitColor
        '
        Me.mnusubModifyCD4bitColor.Name = "mnusubModifyCD4bitColor"
        Me.mnusubModifyCD4bitColor.Size = New System.Drawing.Size(187, 22)
        Me.mnusubModifyCD4bitColor.Text = "&4-bit Color"
        '
        'mnusubModifyCD8bitColor
        '
        Me.mnusubModifyCD8bitColor.Name = "mnusubModifyCD8bitColor"
        Me.mnusubModifyCD8bitColor.Size = New System.Drawing.Size(187, 22)
        Me.mnusubModifyCD8bitColor.Text = "&8-bit Color"
        '
        'mnusubModifyCD16bitColor
        '
        Me.mnusubModifyCD16bitColor.Name = "mnusubModifyCD16bitColor"
        Me.mnusubModifyCD16bitColor.Size = New System.Drawing.Size(187, 22)
        Me.mnusubModifyCD16bitColor.Text = "&16-bit Color"
        '
        'mnusubModifyCD24bitColor
        '
        Me.mnusubModifyCD24bitColor.Name = "mnusubModifyCD24bitColor"
        Me.mnusubModifyCD24bitColor.Size = New System.Drawing.Size(187, 22)
        Me.mnusubModifyCD24bitColor.Text = "&24-bit Color"
        '
        'mnuModifyBrightness
        '
        Me.mnuModifyBrightness.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubModifyBrightnessIncrease, Me.mnusubModifyBrightnessDecrease})
        Me.mnuModifyBrightness.Image = My.Resources.Resources.mnuIconBrightness
        Me.mnuModifyBrightness.Name = "mnuModifyBrightness"
        Me.mnuModifyBrightness.Size = New System.Drawing.Size(141, 22)
        Me.mnuModifyBrightness.Text = "&Brightness"
        '
        'mnusubModifyBrightnessIncrease
        '
        Me.mnusubModifyBrightnessIncrease.Name = "mnusubModifyBrightnessIncrease"
        Me.mnusubModifyBrightnessIncrease.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.mnusubModifyBrightnessIncrease.Size = New System.Drawing.Size(244, 22)
        Me.mnusubModifyBrightnessIncrease.Text = "&Increase Brightness"
        '
        'mnusubModifyBrightnessDecrease
        '
        Me.mnusubModifyBrightnessDecrease.Name = "mnusubModifyBrightnessDecrease"
        Me.mnusubModifyBrightnessDecrease.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.mnusubModifyBrightnessDecrease.Size = New System.Drawing.Size(244, 22)
        Me.mnusubModifyBrightnessDecrease.Text = "&Decrease Brightness"
        '
        'mnuModifyInvert
        '
        Me.mnuModifyInvert.Image = My.Resources.Resources.mnuIconInvert
        Me.mnuModifyInvert.Name = "mnuModifyInvert"
        Me.mnuModifyInvert.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuModifyInvert.Size = New System.Drawing.Size(141, 22)
        Me.mnuModifyInvert.Text = "&Invert"
        '
        'mnuModifyExit
        '
        Me.mnuModifyExit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModifyExitToMainMenu})
        Me.mnuModifyExit.Name = "mnuModifyExit"
        Me.mnuModifyExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuModifyExit.Text = "E&xit"
        '
        'mnuModifyExitToMainMenu
        '
        Me.mnuModifyExitToMainMenu.Image = My.Resources.Resources.mnuIconMain
        Me.mnuModifyExitToMainMenu.Name = "mnuModifyExitToMainMenu"
        Me.mnuModifyExitToMainMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuModifyExitToMainMenu.Size = New System.Drawing.Size(314, 22)
        Me.mnuModifyExitToMainMenu.Text = "E&xit Modify Image... go to Main Menu"
        '
        'tbrModify
        '
        Me.tbrModify.BackgroundImage = My.Resources.Resources.tbrbkg
        Me.tbrModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tbrModify.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbrModify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrModifyOpen, Me.tbrModifySave, Me.tbrModifyRestore, Me.tbrModifySep1, Me.tbrModifyRotate, Me.tbrModifyColorDepth, Me.tbrModifyBrightness, Me.tbrModifyInvert, Me.tbrModifySep2, Me.tbrModifyHelp})
        Me.tbrModify.Location = New System.Drawing.Point(0, 24)
        Me.tbrModify.Name = "tbrModify"
        Me.tbrModify.Size = New System.Drawing.Size(784, 25)
        Me.tbrModify.TabIndex = 1
        Me.tbrModify.Text = "Modify Toolbar"
        '
        'tbrModifyOpen
        '
        Me.tbrModifyOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifyOpen.Image = My.Resources.Resources.mnuIconOpen
        Me.tbrModifyOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifyOpen.Name = "tbrModifyOpen"
        Me.tbrModifyOpen.Size = New System.Drawing.Size(23, 22)
        Me.tbrModifyOpen.Text = "Open Image File"
        '
        'tbrModifySave
        '
        Me.tbrModifySave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifySave.Image = My.Resources.Resources.mnuIconSave
        Me.tbrModifySave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifySave.Name = "tbrModifySave"
        Me.tbrModifySave.Size = New System.Drawing.Size(23, 22)
        Me.tbrModifySave.Text = "Save Image File"
        '
        'tbrModifyRestore
        '
        Me.tbrModifyRestore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifyRestore.Image = My.Resources.Resources.mnuIconRestore
        Me.tbrModifyRestore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifyRestore.Name = "tbrModifyRestore"
        Me.tbrModifyRestore.Size = New System.Drawing.Size(23, 22)
        Me.tbrModifyRestore.Text = "Restore Original Image"
        '
        'tbrModifySep1
        '
        Me.tbrModifySep1.Name = "tbrModifySep1"
        Me.tbrModifySep1.Size = New System.Drawing.Size(6, 25)
        '
        'tbrModifyRotate
        '
        Me.tbrModifyRotate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifyRotate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrModifyRotateArbitrary, Me.tbrModifyRotate90CW, Me.tbrModifyRotate90CCW, Me.tbrModifyRotate180, Me.tbrModifySep1a, Me.tbrModifyRotateFlipHorizontal, Me.tbrModifyRotateFlipVertical})
        Me.tbrModifyRotate.Image = My.Resources.Resources.mnuIconRotate
        Me.tbrModifyRotate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifyRotate.Name = "tbrModifyRotate"
        Me.tbrModifyRotate.Size = New System.Drawing.Size(29, 22)
        Me.tbrModifyRotate.Text = "Rotate Image"
        '
        'tbrModifyRotateArbitrary
        '
        Me.tbrModifyRotateArbitrary.Name = "tbrModifyRotateArbitrary"
        Me.tbrModifyRotateArbitrary.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tbrModifyRotateArbitrary.Size = New System.Drawing.Size(228, 22)
        Me.tbrModifyRotateArbitrary.Text = "&Arbitrary Degrees..."
        '
        'tbrModifyRotate90CW
        '
        Me.tbrModifyRotate90CW.Name = "tbrModifyRotate90CW"
        Me.tbrModifyRotate90CW.Size = New System.Drawing.Size(228, 22)
        Me.tbrModifyRotate90CW.Text = "90 Degrees C&lockwise"
        '
        'tbrModifyRotate90CCW
        '
        Me.tbrModifyRotate90CCW.Name = "tbrModifyRotate90CCW"
        Me.tbrModifyRotate90CCW.Size = New System.Drawing.Size(228, 22)
        Me.tbrModifyRotate90CCW.Text = "90 Degrees C&ounterclockwise"
        '
        'tbrModifyRotate180
        '
        Me.tbrModifyRotate180.Name = "tbrModifyRotate180"
        Me.tbrModifyRotate180.Size = New System.Drawing.Size(228, 22)
        Me.tbrModifyRotate180.Text = "180 D&egrees"
        '
        'tbrModifySep1a
        '
        Me.tbrModifySep1a.Name = "tbrModifySep1a"
        Me.tbrModifySep1a.Size = New System.Drawing.Size(225, 6)
        '
        'tbrModifyRotateFlipHorizontal
        '
        Me.tbrModifyRotateFlipHorizontal.Name = "tbrModifyRotateFlipHorizontal"
        Me.tbrModifyRotateFlipHorizontal.Size = New System.Drawing.Size(228, 22)
        Me.tbrModifyRotateFlipHorizontal.Text = "Flip &Horizontal"
        '
        'tbrModifyRotateFlipVertical
        '
        Me.tbrModifyRotateFlipVertical.Name = "tbrModifyRotateFlipVertical"
        Me.tbrModifyRotateFlipVertical.Size = New System.Drawing.Size(228, 22)
        Me.tbrModifyRotateFlipVertical.Text = "Flip &Vertical"
        '
        'tbrModifyColorDepth
        '
        Me.tbrModifyColorDepth.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifyColorDepth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrModifyCD1bitBW, Me.tbrModifyCD8bitGrayscale, Me.tbrModifyCD4bitColor, Me.tbrModifyCD8bitColor, Me.tbrModifyCD16bitColor, Me.tbrModifyCD24bitColor})
        Me.tbrModifyColorDepth.Image = My.Resources.Resources.mnuIconColorDepth
        Me.tbrModifyColorDepth.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifyColorDepth.Name = "tbrModifyColorDepth"
        Me.tbrModifyColorDepth.Size = New System.Drawing.Size(29, 22)
        Me.tbrModifyColorDepth.Text = "Change Color Depth"
        '
        'tbrModifyCD1bitBW
        '
        Me.tbrModifyCD1bitBW.Name = "tbrModifyCD1bitBW"
        Me.tbrModifyCD1bitBW.Size = New System.Drawing.Size(187, 22)
        Me.tbrModifyCD1bitBW.Text = "1-bit &Black and White"
        '
        'tbrModifyCD8bitGrayscale
        '
        Me.tbrModifyCD8bitGrayscale.Name = "tbrModifyCD8bitGrayscale"
        Me.tbrModifyCD8bitGrayscale.Size = New System.Drawing.Size(187, 22)
        Me.tbrModifyCD8bitGrayscale.Text = "8-bit &Grayscale"
        '
        'tbrModifyCD4bitColor
        '
        Me.tbrModifyCD4bitColor.Name = "tbrModifyCD4bitColor"
        Me.tbrModifyCD4bitColor.Size = New System.Drawing.Size(187, 22)
        Me.tbrModifyCD4bitColor.Text = "&4-bit Color"
        '
        'tbrModifyCD8bitColor
        '
        Me.tbrModifyCD8bitColor.Name = "tbrModifyCD8bitColor"
        Me.tbrModifyCD8bitColor.Size = New System.Drawing.Size(187, 22)
        Me.tbrModifyCD8bitColor.Text = "&8-bit Color"
        '
        'tbrModifyCD16bitColor
        '
        Me.tbrModifyCD16bitColor.Name = "tbrModifyCD16bitColor"
        Me.tbrModifyCD16bitColor.Size = New System.Drawing.Size(187, 22)
        Me.tbrModifyCD16bitColor.Text = "&16-bit Color"
        '
        'tbrModifyCD24bitColor
        '
        Me.tbrModifyCD24bitColor.Name = "tbrModifyCD24bitColor"
        Me.tbrModifyCD24bitColor.Size = New System.Drawing.Size(187, 22)
        Me.tbrModifyCD24bitColor.Text = "&24-bit Color"
        '
        'tbrModifyBrightness
        '
        Me.tbrModifyBrightness.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifyBrightness.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrModifyBrightnessIncrease, Me.tbrModifyBrightnessDecrease})
        Me.tbrModifyBrightness.Image = My.Resources.Resources.mnuIconBrightness
        Me.tbrModifyBrightness.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifyBrightness.Name = "tbrModifyBrightness"
        Me.tbrModifyBrightness.Size = New System.Drawing.Size(29, 22)
        Me.tbrModifyBrightness.Text = "Adjust Brightness"
        '
        'tbrModifyBrightnessIncrease
        '
        Me.tbrModifyBrightnessIncrease.Name = "tbrModifyBrightnessIncrease"
        Me.tbrModifyBrightnessIncrease.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.tbrModifyBrightnessIncrease.Size = New System.Drawing.Size(244, 22)
        Me.tbrModifyBrightnessIncrease.Text = "&Increase Brightness"
        '
        'tbrModifyBrightnessDecrease
        '
        Me.tbrModifyBrightnessDecrease.Name = "tbrModifyBrightnessDecrease"
        Me.tbrModifyBrightnessDecrease.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.tbrModifyBrightnessDecrease.Size = New System.Drawing.Size(244, 22)
        Me.tbrModifyBrightnessDecrease.Text = "&Decrease Brightness"
        '
        'tbrModifyInvert
        '
        Me.tbrModifyInvert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifyInvert.Image = My.Resources.Resources.mnuIconInvert
        Me.tbrModifyInvert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifyInvert.Name = "tbrModifyInvert"
        Me.tbrModifyInvert.Size = New System.Drawing.Size(23, 22)
        Me.tbrModifyInvert.Text = "Invert Image"
        '
        'tbrModifySep2
        '
        Me.tbrModifySep2.Name = "tbrModifySep2"
        Me.tbrModifySep2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrModifyHelp
        '
        Me.tbrModifyHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrModifyHelp.Image = My.Resources.Resources.mnuIconHelp
        Me.tbrModifyHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrModifyHelp.Name = "tbrModifyHelp"
        Me.tbrModifyHelp.Size = New System.Drawing.Size(23, 22)
        Me.tbrModifyHelp.Text = "Modify Image Help"
        '
        'PanelModifyInfo
        '
        Me.PanelModifyInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelModifyInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.PanelModifyInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelModifyInfo.Controls.Add(Me.LabelModifyImageInfo)
        Me.PanelModifyInfo.Location = New System.Drawing.Point(0, 538)
        Me.PanelModifyInfo.Name = "PanelModifyInfo"
        Me.PanelModifyInfo.Size = New System.Drawing.Size(784, 24)
        Me.PanelModifyInfo.TabIndex = 14
        '
        'LabelModifyImageInfo
        '
        Me.LabelModifyImageInfo.AutoSize = True
        Me.LabelModifyImageInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModifyImageInfo.ForeColor = System.Drawing.Color.White
        Me.LabelModifyImageInfo.Location = New System.Drawing.Point(1, 2)
        Me.LabelModifyImageInfo.Name = "LabelModifyImageInfo"
        Me.LabelModifyImageInfo.Size = New System.Drawing.Size(131, 15)
        Me.LabelModifyImageInfo.TabIndex = 8
        Me.LabelModifyImageInfo.Text = "Image: Bit Depth: Size:"
        '
        'ImagemanModifyMain
        '
        Me.ImagemanModifyMain.AdjustVerticalResolution = False
        Me.ImagemanModifyMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImagemanModifyMain.AntialiasDisplay = False
        Me.ImagemanModifyMain.AsyncLoad = False
        Me.ImagemanModifyMain.AutoCenter = True
        Me.ImagemanModifyMain.AutoRefresh = True
        Me.ImagemanModifyMain.AutoScaleMode = DTI.ImageMan.Winforms.ScaleMode.None
        Me.ImagemanModifyMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ImagemanModifyMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ImagemanModifyMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImagemanModifyMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImagemanModifyMain.LeftButtonBehavior = DTI.ImageMan.Winforms.MouseFunctions.None
        Me.ImagemanModifyMain.Location = New System.Drawing.Point(10, 60)
        Me.ImagemanModifyMain.MouseWheelBehavior = DTI.ImageMan.Winforms.MouseWheelBehaviors.None
        Me.ImagemanModifyMain.MouseWheelScrollDelta = 5
        Me.ImagemanModifyMain.MouseZoomPercentage = 10
        Me.ImagemanModifyMain.Name = "ImagemanModifyMain"
        Me.ImagemanModifyMain.RightButtonBehavior = DTI.ImageMan.Winforms.MouseFunctions.None
        Me.ImagemanModifyMain.ScaleMouseEventCoordinates = False
        Me.ImagemanModifyMain.ScrollableOrigin = New System.Drawing.Point(0, 0)
        Me.ImagemanModifyMain.ScrollableRegion = New System.Drawing.Size(0, 0)
        Me.ImagemanModifyMain.Scrollbars = DTI.ImageMan.Winforms.Scrollbars.None
        Me.ImagemanModifyMain.ScrollOnMouseWheel = False
        Me.ImagemanModifyMain.Size = New System.Drawing.Size(100, 100)
        Me.ImagemanModifyMain.TabIndex = 0
        Me.ImagemanModifyMain.TabStop = False
        Me.ImagemanModifyMain.ZoomLevel = 100.0!
        '
        'OpenImageDialogModify
        '
        Me.OpenImageDialogModify.AddExtension = False
        Me.OpenImageDialogModify.CheckFileExists = False
        Me.OpenImageDialogModify.CheckPathExists = False
        Me.OpenImageDialogModify.DefaultExt = Nothing
        Me.OpenImageDialogModify.FileName = ""
        Me.OpenImageDialogModify.Filter = ""
        Me.OpenImageDialogModify.FilterIndex = 0
        Me.OpenImageDialogModify.InitialDirectory = Nothing
        Me.OpenImageDialogModify.MultiSelect = False
        Me.OpenImageDialogModify.ReadOnlyChecked = False
        Me.OpenImageDialogModify.RestoreDirectory = False
        Me.OpenImageDialogModify.ShowHelp = False
        Me.OpenImageDialogModify.ShowReadOnly = True
        Me.OpenImageDialogModify.Tag = Nothing
        Me.OpenImageDialogModify.Title = Nothing
        Me.OpenImageDialogModify.ValidateNames = True
        '
        'formModify
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.ImagemanModifyMain)
        Me.Controls.Add(Me.PanelModifyInfo)
        Me.Controls.Add(Me.tbrModify)
        Me.Controls.Add(Me.mnuModify)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "formModify"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modify Image"
        Me.mnuModify.ResumeLayout(False)
        Me.mnuModify.PerformLayout()
        Me.tbrModify.ResumeLayout(False)
        Me.tbrModify.PerformLayout()
        Me.PanelModifyInfo.ResumeLayout(False)
        Me.PanelModifyInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuModify As System.Windows.Forms.MenuStrip
    Friend WithEvents tbrModify As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuModifyFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifyModify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifyOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifySave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifySep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuModifyRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifyExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifyExitToMainMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrModifySave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrModifyRestore As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrModifySep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrModifyInvert As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrModifySep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrModifyHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuModifyRotate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifyColorDepth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifyBrightness As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuModifyInvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyRotateArbitrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyRotate90CW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyRotate90CCW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyRotate180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnusubModifyFlipHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyFlipVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyCD1bitBW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyCD8bitGrayscale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyCD4bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyCD8bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyCD16bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyCD24bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyBrightnessIncrease As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubModifyBrightnessDecrease As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyRotate As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrModifyRotateArbitrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyRotate90CW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyRotate90CCW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyRotate180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifySep1a As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrModifyRotateFlipHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyRotateFlipVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyColorDepth As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrModifyCD1bitBW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyCD8bitGrayscale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyCD4bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyCD8bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyCD16bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyCD24bitColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyBrightness As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrModifyBrightnessIncrease As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrModifyBrightnessDecrease As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelModifyInfo As System.Windows.Forms.Panel
    Friend WithEvents LabelModifyImageInfo As System.Windows.Forms.Label
    Friend WithEvents ImagemanModifyMain As DTI.ImageMan.Winforms.Viewer
    Friend WithEvents OpenImageDialogModify As DTI.ImageMan.Winforms.OpenImageDialog
    Friend WithEvents SaveFileDialogModify As System.Windows.Forms.SaveFileDialog
End Class
