' Keeps the digitizing form's menus and toolbar in step with a set of shared integer settings, and
' handles the clicks that change those settings. Each handler stores a new value, may redraw
' through PBSetIconLayout, DrawSetupGrid and PBDrawMain in that order, and ends by calling
' XYMenuCheck. XYMenuCheck first wipes every check mark through XYMenuClear and XYToolClear, then
' checks the item that matches each stored value, so a handler never has to uncheck the previous
' choice itself. Errors in the guarded routines are sent to GeneralErrorHandler after cLocation is
' set to the routine's name.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Rebuilds all check marks from the stored settings. A value that matches no branch leaves its
	''' group with nothing checked. For example, iXYViewType = 3 checks no view item and leaves the
	''' parent view images as they were. Enabled and Visible states are not reset by the clear step,
	''' so any group not matched here keeps its earlier Enabled state.
	''' </summary>
	Private Sub XYMenuCheck()
		' On any runtime error, control jumps to CheckErr and every update after the failing line
		' is skipped.
		On Error GoTo CheckErr

        'Clear all Menus
        XYMenuClear(mnuXY)

        'Clear all Tools
        XYToolClear(tbrXY)

        'Remove DPI button if system DPI=96
        If bSystemDpiFlag = False Then tbrXYDpi.Visible = False

		'Turn menu item on by comparing values to stored program setting values

		'Point Assignment Methods
		If iXYPointMethod = 1 And iXYLineSide = 1 Then
			' Point method 1 takes its meaning from the line side. Method 1 with a side other than
			' 1 or 2 checks neither of these items.
			mnusubXYUpperSurfaceOfLine.Checked = True
		End If
		If iXYPointMethod = 1 And iXYLineSide = 2 Then
			mnusubXYLowerSurfaceOfLine.Checked = True
		End If
		' Methods 2 and 3 are checked whatever the line side is.
		If iXYPointMethod = 2 Then
			mnusubXYVariableSurfaceOfLine.Checked = True
		End If
		If iXYPointMethod = 3 Then
			mnusubXYBothSurfacesMidLine.Checked = True
		End If

		'Manual Digitizing Methods
		If iXYManualMethod = 1 Then
			' Methods 1 and 2 disable the color and search window items and enable auto
			' increments. Method 3 reverses all three. Because these are Enabled states that the
			' clear step leaves alone, an unmatched method value keeps whatever was set last.
			mnusubXYCrosshairPositionSinglePointClick.Checked = True
            mnuXYSetDataLineColor.Enabled = False
            mnuXYSetSymbolSearchWindowSize.Enabled = False
            mnuXYAutomaticXIncrements.Enabled = True
		End If
		If iXYManualMethod = 2 Then
			mnusubXYCrosshairPositionMultiPointDrag.Checked = True
            mnuXYSetDataLineColor.Enabled = False
            mnuXYSetSymbolSearchWindowSize.Enabled = False
            mnuXYAutomaticXIncrements.Enabled = True
		End If
		If iXYManualMethod = 3 Then
			mnusubXYCenterOfGravitySymbol.Checked = True
            mnuXYSetDataLineColor.Enabled = True
            mnuXYSetSymbolSearchWindowSize.Enabled = True
            mnuXYAutomaticXIncrements.Enabled = False
		End If

		'Bar Profile
		If iXYPointMethod = 1 And iXYLineSide = 1 Then
			' This uses the same tests as the point assignment group, so one stored pair checks a
			' point item and a bar item together. Method 3 has no bar item, so with method 3 no
			' bar item is checked.
			mnusubXYUpwardBars.Checked = True
		End If
		If iXYPointMethod = 1 And iXYLineSide = 2 Then
			mnusubXYDownwardBars.Checked = True
		End If
		If iXYPointMethod = 2 Then
			mnusubXYUpAndDownBars.Checked = True
		End If

		'Line Side
		If iXYLineSide = 1 Then
            ' Line side and direction appear in both the menu and the toolbar, so both are checked
            ' to keep them in step.
            mnusubXYFollowUpperSurfaceOfLine.Checked = True
            tbrXYFollowUpperSurfaceOfLine.Checked = True
		End If
		If iXYLineSide = 2 Then
            mnusubXYFollowLowerSurfaceOfLine.Checked = True
            tbrXYFollowLowerSurfaceOfLine.Checked = True
		End If

		'Line Direction
		If iXYLineDirection = 1 Then
            mnusubXYLeftToRight.Checked = True
            tbrXYLeftToRight.Checked = True
		End If
		If iXYLineDirection = 2 Then
            mnusubXYRightToLeft.Checked = True
            tbrXYRightToLeft.Checked = True
		End If

		'Auto Increments
		If iXYAutoIncrements = 1 Then
			' Only 1 and 2 are recognized here. Any other value leaves both increment items
			' unchecked.
			mnusubXYIncrementsON.Checked = True
		End If
		If iXYAutoIncrements = 2 Then
			mnusubXYIncrementsOFF.Checked = True
		End If

		'Scanner Units
		If iXYResolution = 1 Then
            ' Values 1 through 10 map one to one onto the scanner unit items. A value outside 1–10
            ' leaves none checked.
            mnusubXYScannerUnit1.Checked = True
		End If
		If iXYResolution = 2 Then
            mnusubXYScannerUnit2.Checked = True
		End If
		If iXYResolution = 3 Then
            mnusubXYScannerUnit3.Checked = True
		End If
		If iXYResolution = 4 Then
            mnusubXYScannerUnit4.Checked = True
		End If
		If iXYResolution = 5 Then
            mnusubXYScannerUnit5.Checked = True
		End If
		If iXYResolution = 6 Then
            mnusubXYScannerUnit6.Checked = True
		End If
		If iXYResolution = 7 Then
            mnusubXYScannerUnit7.Checked = True
		End If
		If iXYResolution = 8 Then
            mnusubXYScannerUnit8.Checked = True
		End If
		If iXYResolution = 9 Then
            mnusubXYScannerUnit9.Checked = True
		End If
		If iXYResolution = 10 Then
            mnusubXYScannerUnit10.Checked = True
		End If

		'Digitizing Speed
		If iXYSpeed = 0 Then
            ' Besides checking the chosen speed, the chosen sub-item's image is copied onto the
            ' parent menu and toolbar items, so each parent shows the current speed. For example,
            ' iXYSpeed = 3 gives both parents the Speed3 images.
            mnusubXYSpeed0.Checked = True
            tbrXYSpeed0.Checked = True
            mnuXYSetDigitizingSpeed.Image = mnusubXYSpeed0.Image
            tbrXYSetDigitizingSpeed.Image = tbrXYSpeed0.Image
		End If
		If iXYSpeed = 1 Then
            mnusubXYSpeed1.Checked = True
            tbrXYSpeed1.Checked = True
            mnuXYSetDigitizingSpeed.Image = mnusubXYSpeed1.Image
            tbrXYSetDigitizingSpeed.Image = tbrXYSpeed1.Image
		End If
		If iXYSpeed = 2 Then
            mnusubXYSpeed2.Checked = True
            tbrXYSpeed2.Checked = True
            mnuXYSetDigitizingSpeed.Image = mnusubXYSpeed2.Image
            tbrXYSetDigitizingSpeed.Image = tbrXYSpeed2.Image
		End If
		If iXYSpeed = 3 Then
            mnusubXYSpeed3.Checked = True
            tbrXYSpeed3.Checked = True
            mnuXYSetDigitizingSpeed.Image = mnusubXYSpeed3.Image
            tbrXYSetDigitizingSpeed.Image = tbrXYSpeed3.Image
		End If
		If iXYSpeed = 4 Then
            mnusubXYSpeed4.Checked = True
            tbrXYSpeed4.Checked = True
            mnuXYSetDigitizingSpeed.Image = mnusubXYSpeed4.Image
            tbrXYSetDigitizingSpeed.Image = tbrXYSpeed4.Image
		End If
		If iXYSpeed = 5 Then
            mnusubXYSpeed5.Checked = True
            tbrXYSpeed5.Checked = True
            mnuXYSetDigitizingSpeed.Image = mnusubXYSpeed5.Image
            tbrXYSetDigitizingSpeed.Image = tbrXYSpeed5.Image
		End If

		'Main Image View Type
		If iXYViewType = 1 Then
            ' View types are not contiguous: 1, 2, 4, 8, 100 and -1. The value -1, stored by
            ' mnuXYView0_Click, maps to the View0 items. As with speed, the chosen image is copied
            ' onto the parent items.
            mnusubXYView1.Checked = True
            tbrXYView1.Checked = True
            mnuXYSetMainImageView.Image = mnusubXYView1.Image
            tbrXYSetMainImageView.Image = tbrXYView1.Image
		End If
		If iXYViewType = 2 Then
            mnusubXYView2.Checked = True
            tbrXYView2.Checked = True
            mnuXYSetMainImageView.Image = mnusubXYView2.Image
            tbrXYSetMainImageView.Image = tbrXYView2.Image
		End If
		If iXYViewType = 4 Then
            mnusubXYView4.Checked = True
            tbrXYView4.Checked = True
            mnuXYSetMainImageView.Image = mnusubXYView4.Image
            tbrXYSetMainImageView.Image = tbrXYView4.Image
		End If
        If iXYViewType = 8 Then
            mnusubXYView8.Checked = True
            tbrXYView8.Checked = True
            mnuXYSetMainImageView.Image = mnusubXYView8.Image
            tbrXYSetMainImageView.Image = tbrXYView8.Image
        End If
        If iXYViewType = 100 Then
            mnusubXYView100.Checked = True
            tbrXYView100.Checked = True
            mnuXYSetMainImageView.Image = mnusubXYView100.Image
            tbrXYSetMainImageView.Image = tbrXYView100.Image
        End If
		If iXYViewType = -1 Then
            mnusubXYView0.Checked = True
            tbrXYView0.Checked = True
            mnuXYSetMainImageView.Image = mnusubXYView0.Image
            tbrXYSetMainImageView.Image = tbrXYView0.Image
		End If

		'Eraser Sizes
		If iEraserSizeW = 5 And iEraserSizeH = 5 Then mnusubXYEraser5.Checked = True
		If iEraserSizeW = 10 And iEraserSizeH = 10 Then mnusubXYEraser10.Checked = True
		If iEraserSizeW = 25 And iEraserSizeH = 25 Then mnusubXYEraser25.Checked = True
		If iEraserSizeW = 50 And iEraserSizeH = 50 Then mnusubXYEraser50.Checked = True
		If iEraserSizeW = 100 And iEraserSizeH = 100 Then mnusubXYEraser100.Checked = True
		' This must run after the five preset tests above. For example, W = 10 and H = 20 match no
		' preset, so Custom is checked.
		If Not mnusubXYEraser5.Checked And Not mnusubXYEraser10.Checked And Not mnusubXYEraser25.Checked And Not mnusubXYEraser50.Checked And Not mnusubXYEraser100.Checked Then mnusubXYEraserCustom.Checked = True

        'Put proper xy arrow on form
        DrawDirectionalArrow()

		'Main Menu (file)

        'ClipBoard
		If iXYNum = 0 Then
            ' With no points counted, the save, export, clear, adjust, exit-to-graph and shift
            ' commands are disabled. A negative iXYNum matches neither block and leaves these
            ' states unchanged.
            mnuXYSaveCurrentxyData.Enabled = False
            tbrXYToClipboard.Enabled = False
            tbrXYToFile.Enabled = False
            mnusubXYToClipboard.Enabled = False
            mnusubXYToFile.Enabled = False

            'Clear and Exit
            mnuXYClearCurrentxyData.Enabled = False
            tbrXYClearCurrentxyData.Enabled = False
            mnuXYAdjust.Enabled = False
            tbrXYAdjust.Enabled = False
            mnuXYExitToGraphingScreen.Enabled = False
            tbrXYShift.Enabled = False
        End If
        ' The positive case re-enables the same commands, except the shift button, which this
        ' block does not touch.
        If iXYNum > 0 Then
            mnuXYSaveCurrentxyData.Enabled = True
            tbrXYToClipboard.Enabled = True
            tbrXYToFile.Enabled = True
            mnusubXYToClipboard.Enabled = True
            mnusubXYToFile.Enabled = True
            mnuXYClearCurrentxyData.Enabled = True
            tbrXYClearCurrentxyData.Enabled = True
            mnuXYAdjust.Enabled = True
            tbrXYAdjust.Enabled = True
            mnuXYExitToGraphingScreen.Enabled = True
        End If

		'Normal Mode
		If iAutoExitFlag = 0 Then
            ' This block runs after the iXYNum blocks so it can override them. When sPolarVar(7)
            ' is 1, exit-to-graph is hidden and its shortcut removed, even though the block above
            ' may just have enabled it.
            If sPolarVar(7) = 1 Then
                mnuXYExitToGraphingScreen.Visible = False
                mnuXYExitToGraphingScreen.Enabled = False
                mnuXYExitToGraphingScreen.ShortcutKeys = Keys.None
            End If
            ' The exit-to-graph item is shown again only when there are points and sPolarVar(7) is
            ' not 1.
            If iXYNum > 0 And sPolarVar(7) <> 1 Then
                mnuXYExitToGraphingScreen.Visible = True
                mnuXYExitToGraphingScreen.Enabled = True
            End If
            ' In normal mode Ctrl+X goes to exit-to-main-menu and the auto mode item is hidden
            ' with no shortcut, so only one visible item holds Ctrl+X.
            mnuXYExitToMainMenu.Visible = True
            mnuXYExitToMainMenu.Enabled = True
            'Auto Mode
            mnuXYExitAutoMode.Visible = False
            mnuXYExitAutoMode.Enabled = False
            'Shortcuts
            mnuXYExitAutoMode.ShortcutKeys = Keys.None
            If sPolarVar(7) <> 1 Then
                mnuXYExitToGraphingScreen.ShortcutKeys = CType((Keys.Control Or Keys.G), System.Windows.Forms.Keys)
            End If
            mnuXYExitToMainMenu.ShortcutKeys = CType((Keys.Control Or Keys.X), System.Windows.Forms.Keys)
        End If

		'Auto Mode
		If iAutoExitFlag = 1 Then
			' In auto mode both normal exits are hidden and lose their shortcuts, and Ctrl+X moves
			' to the auto mode exit. An iAutoExitFlag other than 0 or 1 changes none of these
			' items.
			mnuXYExitToGraphingScreen.Visible = False
			mnuXYExitToGraphingScreen.Enabled = False
			mnuXYExitToMainMenu.Visible = False
			mnuXYExitToMainMenu.Enabled = False
			mnuXYExitAutoMode.Visible = True
			mnuXYExitAutoMode.Enabled = True
			'Shortcuts
			mnuXYExitToGraphingScreen.ShortcutKeys = Keys.None
			mnuXYExitToMainMenu.ShortcutKeys = Keys.None
			mnuXYExitAutoMode.ShortcutKeys = CType((Keys.Control Or Keys.X), System.Windows.Forms.Keys)
		End If

		' Keeps normal flow from falling into the error handler.
		Exit Sub


CheckErr: 
		' cLocation is set before the shared handler is called, because it reads this value to
		' report where the error happened.
		cLocation = "formXY: XYMenuCheck"
		GeneralErrorHandler()
		End Sub

	''' <summary>
	''' Unchecks top-level strip items whose type is exactly ToolStripButton. Types.Equals does not
	''' match subclasses or other item kinds such as drop-down buttons.
	''' </summary>
	Private Sub XYToolClear(ByVal myXYToolStrip As System.Windows.Forms.ToolStrip)
        Dim Dummy As Object
        For Each Dummy In myXYToolStrip.Items
            If Dummy.GetType().Equals(GetType(ToolStripButton)) Then
                Dim currentRadioButton As ToolStripButton = DirectCast(Dummy, ToolStripButton)
                currentRadioButton.Checked = False
            End If
        Next Dummy

        'Reset options
        tbrXYSpeed0.Checked = False
        tbrXYSpeed1.Checked = False
        tbrXYSpeed2.Checked = False
        tbrXYSpeed3.Checked = False
        tbrXYSpeed4.Checked = False
        tbrXYSpeed5.Checked = False
        tbrXYView1.Checked = False
        tbrXYView2.Checked = False
        tbrXYView4.Checked = False
        tbrXYView8.Checked = False
        tbrXYView100.Checked = False
        tbrXYView0.Checked = False
    End Sub

	''' <summary>
	''' Starts the recursive clear at each top-level menu. Because RootDummy is typed
	''' ToolStripMenuItem, every top-level item of the strip must be a ToolStripMenuItem, or the
	''' loop's cast fails. Top-level items are not unchecked themselves, only their descendants.
	''' </summary>
	Private Sub XYMenuClear(ByVal myXYMenu As System.Windows.Forms.MenuStrip)

		Dim RootDummy As ToolStripMenuItem
		For Each RootDummy In myXYMenu.Items
			XYMenuClearLevel1(RootDummy)
		Next RootDummy
	End Sub

	''' <summary>
	''' XYMenuClearLevel1 and XYMenuClearLevel2 call each other, so submenus of any depth are
	''' cleared. Only exact ToolStripMenuItem entries are unchecked and descended into, so
	''' separators and other item kinds are skipped.
	''' </summary>
	Private Sub XYMenuClearLevel1(ByVal myXYMenuLevel As System.Windows.Forms.ToolStripMenuItem)
        For Each Dummy In myXYMenuLevel.DropDownItems
            If Dummy.GetType().Equals(GetType(ToolStripMenuItem)) Then
                Dim currentRadioButton As ToolStripMenuItem = DirectCast(Dummy, ToolStripMenuItem)
                currentRadioButton.Checked = False
                ' The call works through late binding, which Option Strict Off allows.
                XYMenuClearLevel2(Dummy)
            End If
        Next Dummy
    End Sub

	''' <summary>
	''' This mirrors XYMenuClearLevel1 so that the pair can alternate down the menu tree.
	''' </summary>
	Private Sub XYMenuClearLevel2(ByVal myXYMenuLevel1 As System.Windows.Forms.ToolStripMenuItem)
        For Each Dummy In myXYMenuLevel1.DropDownItems
            If Dummy.GetType().Equals(GetType(ToolStripMenuItem)) Then
                Dim currentRadioButton As ToolStripMenuItem = DirectCast(Dummy, ToolStripMenuItem)
                currentRadioButton.Checked = False
                XYMenuClearLevel1(Dummy)
            End If
        Next Dummy
    End Sub

    ''' <summary>
    ''' Blocks while the form is minimized. It pumps messages every 10 ms so the window can be
    ''' restored, and it stops when the form is no longer minimized or iLocalExit becomes 1.
    ''' </summary>
    Private Sub TestFormSize()

        'If this main form is minimized - System will hang until form is no longer minimized
        On Error GoTo CheckErr

        If Me.WindowState = FormWindowState.Minimized Then
            ' The condition reduces to "minimized and iLocalExit <> 1". DoEvents can run other
            ' handlers while this loop is waiting.
            While Not (Me.WindowState <> FormWindowState.Minimized Or iLocalExit = 1)
                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While
        End If

        Exit Sub

CheckErr:
        cLocation = "formXY: TestFormSize"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Records the window state and placement only when iStartup = 1 and bSkipSub is False.
    ''' </summary>
    Private Sub CheckWindowSize()

        On Error GoTo CheckErr

        'If this form was just made from data recovery - skip it
        If bSkipSub Then Exit Sub

        If iStartup = 1 Then
            ' States map to 0 for normal, 1 for minimized and 2 for maximized.
            If Me.WindowState = FormWindowState.Normal Then iWindowState = 0
            If Me.WindowState = FormWindowState.Minimized Then iWindowState = 1
            If Me.WindowState = FormWindowState.Maximized Then iWindowState = 2

            'Get window placement
            If Me.WindowState = FormWindowState.Normal Then
                ' Bounds are taken only in the Normal state, so the stored placement stays the
                ' restored size rather than a minimized or maximized one.
                iWindowLeft = Me.Left
                iWindowTop = Me.Top
                iWindowWidth = Me.Width
                iWindowHeight = Me.Height
            End If
        End If

        Exit Sub

CheckErr:
        cLocation = "formXY: CheckWindowSize"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' Method 1 does not use a divider, so its position is zeroed and its icon hidden before the
    ''' layout and redraw. The menu sync comes last, after the drawing calls.
    ''' </summary>
    Private Sub mnuXYUpperSurfaceOfLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYUpperSurfaceOfLine.Click
        iXYPointMethod = 1
        iXYLineSide = 1
        iXPosDivider = 0
        iYPosDivider = 0
        ptIconDivider = ptInvisible
        IconDivider.Visible = False
        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYLowerSurfaceOfLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYLowerSurfaceOfLine.Click
        iXYPointMethod = 1
        iXYLineSide = 2
        iXPosDivider = 0
        iYPosDivider = 0
        ptIconDivider = ptInvisible
        IconDivider.Visible = False
        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub


    ''' <summary>
    ''' Unlike methods 1 and 3, this leaves iXPosDivider, iYPosDivider and the divider icon as they
    ''' are, so a divider placed earlier stays.
    ''' </summary>
    Private Sub mnuXYVariableSurfaceOfLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYVariableSurfaceOfLine.Click
        iXYPointMethod = 2
        iXYLineSide = 1
        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYBothSurfacesMidLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYBothSurfacesMidLine.Click
        ' Grid filters 3 and 4 cancel the change, and no setting is altered.
        If iXYGridFilter = 3 Or iXYGridFilter = 4 Then
            MessageBox.Show("Mid-Line Point Assignment does not work with the Line Thickness or Horiz/Vert Grid Filter." & vbCrLf & vbCrLf & "Point Assignment Method change Canceled!", "Point Assignment Method", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' The peak warning is shown only once, as long as iWarningTemp5 stays 1.
            If iWarningTemp5 = 0 Then
                MessageBox.Show("Mid-Line Point Assignment Method only works well on graphs that do not have sharp peaks." & vbCrLf & vbCrLf & "This method will greatly reduce peak heights on graphs that have sharp peaks...", "Point Assignment Method", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                iWarningTemp5 = 1
            End If
            ' iXYLineSide is not changed here, so the Follow upper or lower items stay checked
            ' according to the earlier side.
            iXYPointMethod = 3
            iXPosDivider = 0
            iYPosDivider = 0
            ptIconDivider = ptInvisible
            IconDivider.Visible = False
            PBSetIconLayout()
            DrawSetupGrid()
            PBDrawMain()
            XYMenuCheck()
        End If
    End Sub


    Private Sub mnuXYCrosshairPositionSinglePointClick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYCrosshairPositionSinglePointClick.Click
        ' Methods 1 and 2 hide the symbol search shape and the color icon and move ptIconColor to
        ' ptInvisible before the redraw.
        iXYManualMethod = 1

        'If CrosshairPositionSinglePointClick chosen then this forces search window to close.
        ShapeSymbolSearch.Visible = False
        IconColor.Visible = False
        ptIconColor = ptInvisible

        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYCrosshairPositionMultiPointDrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYCrosshairPositionMultiPointDrag.Click
        iXYManualMethod = 2

        'If CrosshairPositionMultiPointDrag chosen then this forces search window to close.
        ShapeSymbolSearch.Visible = False
        IconColor.Visible = False
        ptIconColor = ptInvisible

        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYCenterOfGravitySymbol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYCenterOfGravitySymbol.Click
        ' This sets the increment value to 2 without calling the increment handlers.
        iXYManualMethod = 3
        'CenterOfGravity Method only works with automatic xy increments - if CenterOfGravity Method is selected then
        '    auto increment is automatically turned on
        iXYAutoIncrements = 2
        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
        'Force Set Data Color to ON - if color not set yet
        If (iXYGridFilter <> 2 And iXPosColor = 0 And iYPosColor = 0) Or (iXYGridFilter = 2 And ((iXPosColor = 0 And iYPosColor = 0) Or (iXPosColorGrid = 0 And iYPosColorGrid = 0))) Then mnuXYSetDataLineColor_Click(Nothing, System.EventArgs.Empty)
        'Display search window
        If iAxisSetupCount > 5 Then ShapeSymbolSearch.Visible = True
        PBShowCrosshair()
    End Sub

    ''' <summary>
    ''' The bar handlers store the same values as the point assignment handlers, so they also move
    ''' the Point Assignment check. They hide the divider icon but keep iXPosDivider and
    ''' iYPosDivider.
    ''' </summary>
    Private Sub mnuXYUpwardBars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYUpwardBars.Click
        iXYPointMethod = 1
        iXYLineSide = 1
        IconDivider.Visible = False
        ptIconDivider = ptInvisible
        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYDownwardBars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYDownwardBars.Click
        iXYPointMethod = 1
        iXYLineSide = 2
        IconDivider.Visible = False
        ptIconDivider = ptInvisible
        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub

    ''' <summary>
    ''' This matches the variable surface handler and keeps any divider already placed.
    ''' </summary>
    Private Sub mnuXYUpAndDownBars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYUpAndDownBars.Click
        iXYPointMethod = 2
        iXYLineSide = 1
        PBSetIconLayout()
        DrawSetupGrid()
        PBDrawMain()
        XYMenuCheck()
    End Sub

    ''' <summary>
    ''' These line side and direction handlers serve both the menu and the toolbar. They only store
    ''' the value and resync the menus, with no redraw.
    ''' </summary>
    Private Sub mnuXYFollowUpperSurfaceOfLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYFollowUpperSurfaceOfLine.Click, tbrXYFollowUpperSurfaceOfLine.Click
        iXYLineSide = 1
        XYMenuCheck()
    End Sub

    Private Sub mnuXYFollowLowerSurfaceOfLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYFollowLowerSurfaceOfLine.Click, tbrXYFollowLowerSurfaceOfLine.Click
        iXYLineSide = 2
        XYMenuCheck()
    End Sub

    Private Sub mnuXYLeftToRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYLeftToRight.Click, tbrXYLeftToRight.Click
        iXYLineDirection = 1
        XYMenuCheck()
    End Sub

    Private Sub mnuXYRightToLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYRightToLeft.Click, tbrXYRightToLeft.Click
        iXYLineDirection = 2
        XYMenuCheck()
    End Sub

    ''' <summary>
    ''' Only the value and the menu checks change here, and no redraw runs.
    ''' </summary>
    Private Sub mnuXYIncrementsON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYIncrementsON.Click
        iXYAutoIncrements = 1
        XYMenuCheck()
    End Sub

    Private Sub mnuXYIncrementsOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYIncrementsOFF.Click
        iXYAutoIncrements = 2
        XYMenuCheck()
    End Sub

    ''' <summary>
    ''' Flips the direction and the line side together. Any value other than 1 becomes 1. For
    ''' example, 2 becomes 1, and 0 also becomes 1, and 1 becomes 2.
    ''' </summary>
    Private Sub mnuXYChangeLineSideAndDirection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYChangeLineSideAndDirection.Click
        'Change direction
        If iXYLineDirection = 1 Then
            iXYLineDirection = 2
        Else
            iXYLineDirection = 1
        End If
        'Change line side
        If iXYLineSide = 1 Then
            iXYLineSide = 2
        Else
            iXYLineSide = 1
        End If
        XYMenuCheck()
    End Sub

    Private Sub mnuXYClearPauseBars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYClearPauseBars.Click
        'Clear and return variables to 0
        Dim cnt As Integer
		' Clears all ten pause bar slots, indexes 0 to 9, and resets the count, so later code sees
		' no pause bars.
		For cnt = 0 To 9
			iXPosPauseBar(cnt) = 0
			iYPosPauseBar(cnt) = 0
		Next cnt
		iPauseBarNum = 0

		PBSetIconLayout()
		DrawSetupGrid()
		PBDrawMain()
		XYMenuCheck()
		End Sub

    Private Sub mnuXYAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYAdjust.Click, tbrXYAdjust.Click

		On Error GoTo CheckErr

        'This indicates that no x/y shift has been done
        iVariable = 0

        'Display Splash Adjust Page
        formSplash.PanelSplashAdjust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        ' cSplashPage selects the Adjust page and must be set before ShowDialog.
        cSplashPage = "Adjust"
        ' ShowDialog blocks until the splash closes. The form is then disposed, and DoEvents lets
        ' pending messages run before the flag is checked.
        formSplash.ShowDialog()
        formSplash.Dispose()

        Application.DoEvents()

        If iVariable = 1 Then
            'Reset variable 
            iVariable = 0

            'x/y positions were shifted, exit xy and return to graph
            'NOTE: This will cause the proper x/y units and shifted positions to be re-calculated
            mnuXYExitToGraphingScreen_Click(Nothing, System.EventArgs.Empty)

        End If

        Exit Sub

CheckErr:
			cLocation = "formXY: mnuXYAdjust_Click"
			GeneralErrorHandler()
	End Sub

    Private Sub mnuXYSpeed0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrXYSpeed0.Click, mnusubXYSpeed0.Click
        ' The turbo warning is shown only while iWarningTemp6 is 0, after which it is set to 1.
        If iWarningTemp6 = 0 Then
            MessageBox.Show("Turbo mode does not display the crosshair movement, digitized data points, or the data spreadsheet as the points are being digitized." & vbCrLf & vbCrLf & "This mode should only be used when maximum digitizing speed is required and no user interaction will occur.", "Turbo Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            iWarningTemp6 = 1
        End If
        iXYSpeed = 0
        XYMenuCheck()
    End Sub

    Private Sub mnuXYSpeed1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYSpeed1.Click, tbrXYSpeed1.Click
        iXYSpeed = 1
        XYMenuCheck()
    End Sub

    Private Sub mnuXYSpeed2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYSpeed2.Click, tbrXYSpeed2.Click
        iXYSpeed = 2
        XYMenuCheck()
    End Sub

    Private Sub mnuXYSpeed3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYSpeed3.Click, tbrXYSpeed3.Click
        iXYSpeed = 3
        XYMenuCheck()
    End Sub

    Private Sub mnuXYSpeed4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYSpeed4.Click, tbrXYSpeed4.Click
        iXYSpeed = 4
        XYMenuCheck()
    End Sub

    Private Sub mnuXYSpeed5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYSpeed5.Click, tbrXYSpeed5.Click
        iXYSpeed = 5
        XYMenuCheck()
    End Sub


    ''' <summary>
    ''' Views 1 and -1 always redraw and do not call PBSetScrollValues. Views 2, 4, 8 and 100 return
    ''' early when already selected and do update the scroll values.
    ''' </summary>
    Public Sub mnuXYView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrXYView1.Click, mnusubXYView1.Click
		iXYViewType = 1
		' SetZoomProperties runs right after the new view type is stored, ahead of the layout,
		' drawing and crosshair calls.
		SetZoomProperties()
		PBSetIconLayout()
		PBDrawMain()
		PBShowCrosshair()
		XYMenuCheck()
	End Sub

	Private Sub mnuXYView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrXYView2.Click, mnusubXYView2.Click
        If iXYViewType = 2 Then Exit Sub
        iXYViewType = 2
        SetZoomProperties()
        PBSetIconLayout()
        PBDrawMain()
        PBShowCrosshair()
        PBSetScrollValues()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrXYView4.Click, mnusubXYView4.Click
        If iXYViewType = 4 Then Exit Sub
        iXYViewType = 4
        SetZoomProperties()
        PBSetIconLayout()
        PBDrawMain()
        PBShowCrosshair()
        PBSetScrollValues()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYView8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrXYView8.Click, mnusubXYView8.Click
        If iXYViewType = 8 Then Exit Sub
        iXYViewType = 8
        SetZoomProperties()
        PBSetIconLayout()
        PBDrawMain()
        PBShowCrosshair()
        PBSetScrollValues()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYView100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYView100.Click, tbrXYView100.Click
        If iXYViewType = 100 Then Exit Sub
        iXYViewType = 100
        SetZoomProperties()
        PBSetIconLayout()
        PBDrawMain()
        PBShowCrosshair()
        PBSetScrollValues()
        XYMenuCheck()
    End Sub

    Private Sub mnuXYView0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrXYView0.Click, mnusubXYView0.Click
        ' The value -1 is what XYMenuCheck matches to the View0 items.
        iXYViewType = -1
        SetZoomProperties()
        PBSetIconLayout()
        PBDrawMain()
        PBShowCrosshair()
        XYMenuCheck()
    End Sub

    ''' <summary>
    ''' Scanner unit handlers only store a value from 1 to 10 and resync the menus.
    ''' </summary>
    Private Sub mnuXYScannerUnit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit1.Click
		iXYResolution = 1
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit2.Click
		iXYResolution = 2
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit3.Click
		iXYResolution = 3
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit4.Click
		iXYResolution = 4
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit5.Click
		iXYResolution = 5
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit6.Click
		iXYResolution = 6
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit7.Click
		iXYResolution = 7
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit8.Click
		iXYResolution = 8
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit9.Click
		iXYResolution = 9
		XYMenuCheck()
	End Sub

	Private Sub mnuXYScannerUnit10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYScannerUnit10.Click
		iXYResolution = 10
		XYMenuCheck()
	End Sub

	Private Sub mnuXYEraser5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYEraser5.Click
		' Width and height are set together so XYMenuCheck's square test checks the 5 preset.
		iEraserSizeW = 5
		iEraserSizeH = 5
        ' The eraser box, the shift box and the graph form's eraser box are all resized from the
        ' same values, so the three stay the same size.
        ShapeEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        ShapeShiftBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        formGraph.ShapeGraphEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        XYMenuCheck()
    End Sub

End Class
