' Handles window-level behaviour of the gel analysis form: picking the distance unit, keeping the
' menus and toolstrip in step with the current analysis stage, setting zoom and scroll properties,
' checking whether the image is a negative, and recording window geometry. All of it reads and
' writes shared state such as iGelProgressFlag, iGelViewType, iGelSpeed and iWindowState, so
' changing a field's meaning affects other forms and modules. Resize hands off to ResizeEnd when
' the window state changes. ResizeEnd and Move both reach CheckWindowSize, which first waits in
' TestFormSize until the window is no longer minimized. GelMenuCheck clears every check mark
' through GelMenuClear and GelToolClear before it sets new ones, so it must run in that order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class formGel
	Inherits System.Windows.Forms.Form

#Region "Toolstrip Items"
	''' <summary>
	''' The button does no work of its own; the DPI warning text and logic belong to the main form.
	''' </summary>
	Private Sub tbrGelDpi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrGelDpi.Click
		formMain.DisplayDpiWarning()
	End Sub
#End Region
	''' <summary>
	''' Both distance readouts are reset to "0" so a value measured in the old unit is never shown
	''' under the new one.
	''' </summary>
	Private Sub ComboBoxDistanceUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDistanceUnit.SelectedIndexChanged
		LabelDistanceXValue.Text = "0"
		LabelDistanceYValue.Text = "0"
		LabelDistanceZValue.Text = "0"
		' The combo index is zero-based and the unit code is one-based, so index 0 gives unit 1,
		' which has no resolution suffix, and indexes 1 and 2 give units 2 and 3, which show the
		' image resolution.
		iGelDistanceUnit = ComboBoxDistanceUnit.SelectedIndex + 1
		If iGelDistanceUnit = 1 Then LabelDistanceUnit2.Text = ""
		If (iGelDistanceUnit = 2 Or iGelDistanceUnit = 3) Then LabelDistanceUnit2.Text = "@ " & myCInt(ImagemanGelMain.Images.CurrentImage.Resolution.X) & " x " & myCInt(ImagemanGelMain.Images.CurrentImage.Resolution.Y) & " pixels/inch"
		LabelDistanceUnit1.Focus()
		' With the measuring tool active, a non-pixel unit needs a positive resolution on both
		' axes; if either is zero or negative the unit falls back to 1. Setting SelectedIndex back
		' to 0 raises this handler again, and that nested run finds unit 1 and skips this block.
		If bDistanceMeasureFlag And iGelDistanceUnit > 1 And (ImagemanGelMain.Images.CurrentImage.Resolution.X <= 0.0! Or ImagemanGelMain.Images.CurrentImage.Resolution.Y <= 0.0!) Then
			System.Windows.Forms.MessageBox.Show("Unable to extract dpi settings from image. Distance measuring units can only be set to Pixels", "DPI Setting", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
			iGelDistanceUnit = 1
			ComboBoxDistanceUnit.SelectedIndex = iGelDistanceUnit - 1
		End If
		' Runs on every path, including after the fallback to unit 1, so the line is always
		' redrawn in the unit now in force.
		DrawDistanceLine()
	End Sub

	Private Sub formGel_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
		'this is used to check just the form to make sure it's not minimized - this does not scale it or test the main image
		CheckWindowSize()
	End Sub
	''' <summary>
	''' In stage 10 with scan mode 1 the picture is redrawn on every resize step, before the check
	''' on whether the form is shown. ResizeEnd is raised by WinForms only after a drag-resize or
	''' move, so a change of WindowState such as maximize or restore is sent there by hand when it
	''' differs from the state last stored.
	''' </summary>
	Private Sub formGel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
		If iGelProgressFlag = 10 And iGelScanMode = 1 Then PBDrawMain()
		ResizeGridGelResults()
		If iFormGelShown = 0 Then Exit Sub
		If Not CInt(Me.WindowState) = iTestWindowStateRef Then formGel_ResizeEnd(Nothing, System.EventArgs.Empty)
	End Sub
	''' <summary>
	''' Does the post-resize work only when the window is visible and the picture box has a usable
	''' area.
	''' </summary>
	Private Sub formGel_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
		On Error GoTo ErrorHandler
		If iFormGelShown = 0 Then Exit Sub
		'it is important that the next two lines are in the order below due to the test for minimized window
		CheckWindowSize()
		' A minimized window or a zero-size client area, for example a picture box 0 pixels high,
		' leaves the memory timer and the stored state untouched.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Or PictureBoxGelMain.ClientSize.Width = 0 Or PictureBoxGelMain.ClientSize.Height = 0 Then Exit Sub
		TimerMemoryGel.Enabled = True
		' Storing the state here means Resize forwards to this handler only on the next real
		' change of state, not on every resize step.
		iTestWindowStateRef = CInt(Me.WindowState)
		If bTutorialFlag Then DSSetFormTutorialLocation()
		Exit Sub
ErrorHandler:
		cLocation = "formGel: formGel_ResizeEnd"
		Call GeneralErrorHandler()
		Exit Sub
	End Sub
	''' <summary>
	''' Rebuilds menu and toolstrip state from scratch. It first clears every check mark and
	''' disables every stage-dependent item, then enables items according to the stage in
	''' iGelProgressFlag (0, 10, 20 or 30), and finally checks the items that match the current
	''' settings. Any other stage value leaves all of those items disabled.
	''' </summary>
	Private Sub GelMenuCheck()
		On Error GoTo ErrorHandler
		GelMenuClear(mnuGel)
		GelToolClear(tbrGel)
		If Not bSystemDpiFlag Then tbrGelDpi.Visible = False
		' The label and position items use "Segment" in stage 30 but cGelModeText1 otherwise; the
		' copy, delete and load items always use cGelModeText1.
		Dim cTmp5 As String = cGelModeText1
		If iGelProgressFlag = 30 Then cTmp5 = "Segment"
		mnuGelCopySegment.Text = "&Copy Current " & cGelModeText1
		tbrGelCopySegment.Text = "Copy Current " & cGelModeText1
		mnuGelDeleteSegment.Text = "&Delete Current " & cGelModeText1
		tbrGelDeleteSegment.Text = "Delete Current " & cGelModeText1
		mnuGelDeleteAllSegments.Text = "Dele&te All " & cGelModeText2
		tbrGelDeleteAllSegments.Text = "Delete All " & cGelModeText2
		mnuGelSlideSegments.Text = "Slid&e All " & cGelModeText2 & "..."
		mnuGelAlignSegments.Text = "&Align " & cGelModeText2
		mnuGelDrawingMethod.Text = cGelModeText1 & " Dra&wing Method"
		mnuGelSegmentLabelPositions.Text = cTmp5 & " Label &Positions"
		If Not bHideSegLabel Then
			mnuGelHideShowSegmentLabels.Text = "&Hide " & cTmp5 & " Labels"
		Else
			mnuGelHideShowSegmentLabels.Text = "S&how " & cTmp5 & " Labels"
		End If
		If Not bHideYPosition Then
			mnuGelHideShowYPositionLines.Text = "Hide &Y Position Lines"
		Else
			mnuGelHideShowYPositionLines.Text = "Show &Y Position Lines"
		End If
		mnuGelSaveSegmentPositions.Text = "Sa&ve " & cTmp5 & " Positions..."
		tbrGelSaveSegmentPositions.Text = "Save " & cTmp5 & " Positions"
		mnuGelLoadSegmentPositions.Text = "&Load " & cGelModeText1 & " Positions..."
		tbrGelLoadSegmentPositions.Text = "Load " & cGelModeText1 & " Positions"
		' Everything the stages can turn on is disabled first, so each stage block only lists what
		' it allows. The intensity calibration item is hidden instead of disabled.
		mnuGelCopySegment.Enabled = False
		tbrGelCopySegment.Enabled = False
		mnuGelDeleteSegment.Enabled = False
		tbrGelDeleteSegment.Enabled = False
		mnuGelDeleteAllSegments.Enabled = False
		tbrGelDeleteAllSegments.Enabled = False
		mnuGelSlideSegments.Enabled = False
		mnuGelAlignSegments.Enabled = False
		mnuGelDrawingMethod.Enabled = False
		mnusubGelStandardDrawingMode.Enabled = False
		mnusubGelCloneDrawingMode.Enabled = False
		mnuGelLaneCloneDrawingSettings.Enabled = False
		mnusubGelAdjustNumberOfLanes.Enabled = False
		mnusubGelAdjustHorizontalSpacingOfLanes.Enabled = False
		mnuGelSegmentCloneDrawingSettings.Enabled = False
		mnusubGelAdjustNumberOfSegmentColumns.Enabled = False
		mnusubGelAdjustNumberOfSegmentRows.Enabled = False
		mnusubGelAdjustHorizontalSpacingOfSegment.Enabled = False
		mnusubGelAdjustVerticalSpacingOfSegments.Enabled = False
		mnuGelMWCalculationMethod.Enabled = False
		mnuGelSegmentLabelPositions.Enabled = False
		mnuGelHideShowSegmentLabels.Enabled = False
		mnuGelSetDigitizingSpeed.Enabled = False
		mnusubGelSpeed1.Enabled = False
		mnusubGelSpeed0.Enabled = False
		mnuGelSetMainImageView.Enabled = False
		tbrGelSetMainImageView.Enabled = False
		mnusubGelView1.Enabled = False
		mnusubGelView2.Enabled = False
		mnusubGelView4.Enabled = False
		mnusubGelView8.Enabled = False
		mnusubGelView100.Enabled = False
		mnusubGelView0.Enabled = False
		mnuGelDistanceMeasuringTool.Enabled = False
		tbrGelDistanceMeasuringTool.Enabled = False
		mnuGelExpandGrid.Enabled = False
		mnuGelSetScreenColors.Enabled = False
		mnuGelCurrentSettings.Enabled = False
		mnuGelCopyScreenImage.Enabled = False
		mnuGelSaveGelData.Enabled = False
		tbrGelToClipboard.Enabled = False
		tbrGelToFile.Enabled = False
		mnusubGelToClipboard.Enabled = False
		mnusubGelToFile.Enabled = False
		mnuGelSaveSegmentPositions.Enabled = False
		tbrGelSaveSegmentPositions.Enabled = False
		mnuGelLoadSegmentPositions.Enabled = False
		tbrGelLoadSegmentPositions.Enabled = False
		mnuGelSaveIntensityCalibrationData.Visible = False
		mnuGelAnalysisHelp.Enabled = False
		tbrGelAnalysisHelp.Enabled = False
		mnuGelCustomerSupport.Enabled = False
		' In stage 0 the clone settings items appear only with draw method 2: lane clone for scan
		' mode 1, segment clone for scan modes 2 or 3.
		If iGelProgressFlag = 0 Then
			mnuGelLaneCloneDrawingSettings.Visible = False
			mnuGelSegmentCloneDrawingSettings.Visible = False
			mnuGelMWCalculationMethod.Visible = False
			mnuGelHideShowYPositionLines.Visible = False
			mnuGelExpandGrid.Visible = False
			mnuGelSep2.Visible = True
			mnuGelSep2.Visible = True
			mnuGelCopySegment.Visible = True
			mnuGelDeleteSegment.Visible = True
			mnuGelDeleteAllSegments.Visible = True
			mnuGelSlideSegments.Visible = True
			mnuGelAlignSegments.Visible = True
			mnuGelDrawingMethod.Visible = True
			mnuGelSetDigitizingSpeed.Visible = True
			mnuGelSaveSegmentPositions.Visible = True
			mnuGelLoadSegmentPositions.Visible = True
			If iGelBackCorrection = 5 Or iGelBackCorrection = 6 Then mnuGelSaveIntensityCalibrationData.Visible = True
			If iGelScanMode = 1 And iGelDrawMethod = 2 Then mnuGelLaneCloneDrawingSettings.Visible = True
			If (iGelScanMode = 2 Or iGelScanMode = 3) And iGelDrawMethod = 2 Then mnuGelSegmentCloneDrawingSettings.Visible = True
			mnuGelDrawingMethod.Enabled = True
			mnusubGelStandardDrawingMode.Enabled = True
			mnusubGelCloneDrawingMode.Enabled = True
			If iGelScanMode = 1 Then
				mnuGelLaneCloneDrawingSettings.Enabled = True
				mnusubGelAdjustNumberOfLanes.Enabled = True
				mnusubGelAdjustHorizontalSpacingOfLanes.Enabled = True
			End If
			If iGelScanMode = 2 Or iGelScanMode = 3 Then
				mnuGelSegmentCloneDrawingSettings.Enabled = True
				mnusubGelAdjustNumberOfSegmentColumns.Enabled = True
				mnusubGelAdjustNumberOfSegmentRows.Enabled = True
				mnusubGelAdjustHorizontalSpacingOfSegment.Enabled = True
				mnusubGelAdjustVerticalSpacingOfSegments.Enabled = True
			End If
			mnuGelMWCalculationMethod.Enabled = True
			mnuGelSegmentLabelPositions.Enabled = True
			mnuGelHideShowSegmentLabels.Enabled = True
			mnuGelSetDigitizingSpeed.Enabled = True
			mnusubGelSpeed1.Enabled = True
			mnusubGelSpeed0.Enabled = True
			mnuGelSetMainImageView.Enabled = True
			tbrGelSetMainImageView.Enabled = True
			mnusubGelView1.Enabled = True
			mnusubGelView2.Enabled = True
			mnusubGelView4.Enabled = True
			mnusubGelView8.Enabled = True
			mnusubGelView100.Enabled = True
			mnusubGelView0.Enabled = True
			mnuGelDistanceMeasuringTool.Enabled = True
			tbrGelDistanceMeasuringTool.Enabled = True
			mnuGelSetScreenColors.Enabled = True
			mnuGelCurrentSettings.Enabled = True
			mnuGelCopyScreenImage.Enabled = True
			mnuGelLoadSegmentPositions.Enabled = True
			tbrGelLoadSegmentPositions.Enabled = True
			If iGelBackCorrection = 5 Or iGelBackCorrection = 6 Then mnuGelSaveIntensityCalibrationData.Visible = True
			mnuGelAnalysisHelp.Enabled = True
			tbrGelAnalysisHelp.Enabled = True
			mnuGelCustomerSupport.Enabled = True
			' Items that act on existing segments need at least one. With iGelNum = 0, copy,
			' delete, slide, align and save positions stay disabled, while load positions is still
			' enabled.
			If iGelNum > 0 Then
				mnuGelCopySegment.Enabled = True
				tbrGelCopySegment.Enabled = True
				mnuGelDeleteSegment.Enabled = True
				tbrGelDeleteSegment.Enabled = True
				mnuGelDeleteAllSegments.Enabled = True
				tbrGelDeleteAllSegments.Enabled = True
				mnuGelSlideSegments.Enabled = True
				mnuGelAlignSegments.Enabled = True
				mnuGelSaveSegmentPositions.Enabled = True
				tbrGelSaveSegmentPositions.Enabled = True
				If iGelBackCorrection = 5 Or iGelBackCorrection = 6 Then mnuGelSaveIntensityCalibrationData.Visible = True
			End If
		End If
		' Stage 10 opens only the digitizing speed choice; every other item keeps the disabled
		' state set above.
		If iGelProgressFlag = 10 Then
			mnuGelSetDigitizingSpeed.Visible = True
			mnuGelSetDigitizingSpeed.Enabled = True
			mnusubGelSpeed1.Enabled = True
			mnusubGelSpeed0.Enabled = True
		End If
		' Stage 20 allows only display, settings, screen copy and help items.
		If iGelProgressFlag = 20 Then
			mnuGelSetScreenColors.Enabled = True
			mnuGelCurrentSettings.Enabled = True
			mnuGelCopyScreenImage.Enabled = True
			mnuGelAnalysisHelp.Enabled = True
			tbrGelAnalysisHelp.Enabled = True
			mnuGelCustomerSupport.Enabled = True
		End If
		' Stage 30 hides the segment-editing items and instead shows and enables the results items
		' such as the MW method, Y position lines, expand grid and saving gel data.
		If iGelProgressFlag = 30 Then
			mnuGelMWCalculationMethod.Visible = True
			mnuGelHideShowYPositionLines.Visible = True
			mnuGelExpandGrid.Visible = True
			mnuGelSep2.Visible = False
			mnuGelSep2.Visible = False
			mnuGelCopySegment.Visible = False
			tbrGelCopySegment.Enabled = False
			mnuGelDeleteSegment.Visible = False
			tbrGelDeleteSegment.Enabled = False
			mnuGelDeleteAllSegments.Visible = False
			tbrGelDeleteAllSegments.Enabled = False
			mnuGelSlideSegments.Visible = False
			mnuGelAlignSegments.Visible = False
			mnuGelDrawingMethod.Visible = False
			mnuGelLaneCloneDrawingSettings.Visible = False
			mnuGelSegmentCloneDrawingSettings.Visible = False
			mnuGelSetDigitizingSpeed.Visible = False
			mnuGelSaveSegmentPositions.Visible = False
			tbrGelSaveSegmentPositions.Enabled = False
			mnuGelLoadSegmentPositions.Visible = False
			tbrGelLoadSegmentPositions.Enabled = False
			mnuGelSaveIntensityCalibrationData.Visible = False
			mnuGelMWCalculationMethod.Enabled = True
			mnuGelSegmentLabelPositions.Enabled = True
			mnuGelHideShowSegmentLabels.Enabled = True
			mnuGelSetMainImageView.Enabled = True
			tbrGelSetMainImageView.Enabled = True
			mnusubGelView1.Enabled = True
			mnusubGelView2.Enabled = True
			mnusubGelView4.Enabled = True
			mnusubGelView8.Enabled = True
			mnusubGelView100.Enabled = True
			mnusubGelView0.Enabled = True
			mnuGelDistanceMeasuringTool.Enabled = True
			tbrGelDistanceMeasuringTool.Enabled = True
			mnuGelExpandGrid.Enabled = True
			mnuGelSetScreenColors.Enabled = True
			mnuGelCurrentSettings.Enabled = True
			mnuGelCopyScreenImage.Enabled = True
			mnuGelSaveGelData.Enabled = True
			tbrGelToClipboard.Enabled = True
			tbrGelToFile.Enabled = True
			mnusubGelToClipboard.Enabled = True
			mnusubGelToFile.Enabled = True
			mnuGelAnalysisHelp.Enabled = True
			tbrGelAnalysisHelp.Enabled = True
			mnuGelCustomerSupport.Enabled = True
		End If
		'Now make the appropropriate sub menu checked as well as toolstrip button if there
		'DrawingMethod
		If iGelDrawMethod = 1 Then mnusubGelStandardDrawingMode.Checked = True
		' All checks were cleared at the top, so a setting value outside the listed cases leaves
		' its whole group unchecked; this holds for the drawing method, MW method, label position,
		' speed and view groups alike.
		If iGelDrawMethod = 2 Then mnusubGelCloneDrawingMode.Checked = True
		'MW Check
		If iMWCalcMethod = 1 Then mnusubGelPropToLogMW.Checked = True
		If iMWCalcMethod = 2 Then mnusubGelPropToMW.Checked = True
		If iMWCalcMethod = 3 Then mnusubGelPropTo1LogMW.Checked = True
		If iMWCalcMethod = 4 Then mnusubGelPropTo1MW.Checked = True
		'Label Positions
		If iGelLabelPositions = 1 Then mnusubGelLabelPositionInside.Checked = True
		If iGelLabelPositions = 2 Then mnusubGelLabelPositionLeft.Checked = True
		If iGelLabelPositions = 3 Then mnusubGelLabelPositionRight.Checked = True
		'Digitizing speed
		If iGelSpeed = 0 Then
			mnusubGelSpeed0.Checked = True
			tbrGelSpeed0.Checked = True
			' The chosen item's image is copied onto the parent menu item and the toolstrip
			' drop-down, so the parent shows the current choice.
			mnuGelSetDigitizingSpeed.Image = mnusubGelSpeed0.Image
			tbrGelSetDigitizingSpeed.Image = tbrGelSpeed0.Image
		End If
		If iGelSpeed = 1 Then
			mnusubGelSpeed1.Checked = True
			tbrGelSpeed1.Checked = True
			mnuGelSetDigitizingSpeed.Image = mnusubGelSpeed1.Image
			tbrGelSetDigitizingSpeed.Image = tbrGelSpeed1.Image
		End If
		'image view
		If iGelViewType = 1 Then
			mnusubGelView1.Checked = True
			tbrGelView1.Checked = True
			mnuGelSetMainImageView.Image = mnusubGelView1.Image
			tbrGelSetMainImageView.Image = tbrGelView1.Image
		End If
		If iGelViewType = 2 Then
			mnusubGelView2.Checked = True
			tbrGelView2.Checked = True
			mnuGelSetMainImageView.Image = mnusubGelView2.Image
			tbrGelSetMainImageView.Image = tbrGelView2.Image
		End If
		If iGelViewType = 4 Then
			mnusubGelView4.Checked = True
			tbrGelView4.Checked = True
			mnuGelSetMainImageView.Image = mnusubGelView4.Image
			tbrGelSetMainImageView.Image = tbrGelView4.Image
		End If
		If iGelViewType = 8 Then
			mnusubGelView8.Checked = True
			tbrGelView8.Checked = True
			mnuGelSetMainImageView.Image = mnusubGelView8.Image
			tbrGelSetMainImageView.Image = tbrGelView8.Image
		End If
		If iGelViewType = 100 Then
			mnusubGelView100.Checked = True
			tbrGelView100.Checked = True
			mnuGelSetMainImageView.Image = mnusubGelView100.Image
			tbrGelSetMainImageView.Image = tbrGelView100.Image
		End If
		' View type -1 maps to the items named 0; SetZoomProperties treats -1 as fit-to-window.
		If iGelViewType = -1 Then
			mnusubGelView0.Checked = True
			tbrGelView0.Checked = True
			mnuGelSetMainImageView.Image = mnusubGelView0.Image
			tbrGelSetMainImageView.Image = tbrGelView0.Image
		End If
		Exit Sub
ErrorHandler:
		cLocation = "formGel: GelMenuCheck"
		Call GeneralErrorHandler()
		Exit Sub
	End Sub
	''' <summary>
	''' Only items whose runtime type is exactly ToolStripButton are unchecked, because
	''' GetType.Equals does not match derived types. The loop sees only the strip's top-level Items,
	''' so entries nested under drop-downs are not reached by it.
	''' </summary>
	Private Sub GelToolClear(ByVal myGelToolStrip As System.Windows.Forms.ToolStrip)
		Dim _StripItem As Object
		For Each _StripItem In myGelToolStrip.Items
			If _StripItem.GetType.Equals(GetType(System.Windows.Forms.ToolStripButton)) Then
				Dim _Button As System.Windows.Forms.ToolStripButton = CType(_StripItem, System.Windows.Forms.ToolStripButton)
				_Button.Checked = False
			End If
		Next
		'need to do this because sub images are a set
		tbrGelSpeed0.Checked = False
		tbrGelSpeed1.Checked = False
		tbrGelView1.Checked = False
		tbrGelView2.Checked = False
		tbrGelView4.Checked = False
		tbrGelView8.Checked = False
		tbrGelView100.Checked = False
		tbrGelView0.Checked = False
	End Sub
	''' <summary>
	''' The loop variable is typed ToolStripMenuItem, so every top-level item must be one or the
	''' implicit cast throws; any error surfaces in the caller's handler.
	''' </summary>
	Private Sub GelMenuClear(ByVal myGelMenu As System.Windows.Forms.MenuStrip)
		Dim iTester As System.Windows.Forms.ToolStripMenuItem
		For Each iTester In myGelMenu.Items
			GelMenuClearLevel1(iTester)
		Next
	End Sub
	''' <summary>
	''' This method and GelMenuClearLevel2 call each other, so check marks are cleared at every
	''' depth. Recursion ends at items with no drop-down entries, and separators or other item types
	''' are skipped.
	''' </summary>
	Private Sub GelMenuClearLevel1(ByVal myGelMenuLevel As System.Windows.Forms.ToolStripMenuItem)
		Dim iTester As Object
		For Each iTester In myGelMenuLevel.DropDownItems
			If iTester.GetType.Equals(GetType(System.Windows.Forms.ToolStripMenuItem)) Then
				Dim _MenuItem As System.Windows.Forms.ToolStripMenuItem = CType(iTester, System.Windows.Forms.ToolStripMenuItem)
				_MenuItem.Checked = False
				GelMenuClearLevel2(iTester)
			End If
		Next
	End Sub
	''' <summary>
	''' Mirror of GelMenuClearLevel1, used for the alternate levels of the same recursion.
	''' </summary>
	Private Sub GelMenuClearLevel2(ByVal myGelMenuLevel1 As System.Windows.Forms.ToolStripMenuItem)
		Dim iTester As Object
		For Each iTester In myGelMenuLevel1.DropDownItems
			If iTester.GetType.Equals(GetType(System.Windows.Forms.ToolStripMenuItem)) Then
				Dim _MenuItem As System.Windows.Forms.ToolStripMenuItem = CType(iTester, System.Windows.Forms.ToolStripMenuItem)
				_MenuItem.Checked = False
				GelMenuClearLevel1(iTester)
			End If
		Next
	End Sub
	''' <summary>
	''' Maps the view type to layout. -1 docks the picture to fill the panel without scrolling. 1
	''' undocks it with scrolling off. Values above 1 (for example 4) undock it, turn AutoScroll on
	''' and reset both scroll positions to the origin. Values of 0 or below -1 change neither
	''' AutoScroll nor the scroll position, only the dock.
	''' </summary>
	Private Sub SetZoomProperties()
		If iGelViewType = -1 Then
			PanelGelMain.AutoScroll = False
			PictureBoxGelMain.Dock = System.Windows.Forms.DockStyle.Fill
		Else
			If iGelViewType = 1 Then PanelGelMain.AutoScroll = False
			If iGelViewType > 1 Then PanelGelMain.AutoScroll = True
			PictureBoxGelMain.Dock = System.Windows.Forms.DockStyle.None
			PanelGelMain.HorizontalScroll.Value = 0
			PanelGelMain.VerticalScroll.Value = 0
		End If
	End Sub
	''' <summary>
	''' Blocks the caller while the form is minimized, pumping messages and sleeping 10 ms per pass.
	''' The loop ends once the window is restored or iLocalExit becomes 1. Other event handlers can
	''' run inside DoEvents during the wait.
	''' </summary>
	Private Sub TestFormSize()
		On Error GoTo ErrorHandler
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			Do While Not (Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Or iLocalExit = 1)
				System.Windows.Forms.Application.DoEvents()
				Threading.Thread.Sleep(10)
			Loop
		End If
		Exit Sub
ErrorHandler:
		cLocation = "formGel: TestFormSize"
		Call GeneralErrorHandler()
		Exit Sub
	End Sub
	''' <summary>
	''' Classifies the image as normal (1) or negative (2) by sampling pixels along a line from the
	''' top-left toward the bottom-right. During sampling the flags are set so that IMGetPixel reads
	''' the image as a positive background sample.
	''' </summary>
	Private Sub TestNegative()
		On Error GoTo ErrorHandler
		Dim j, iNeg As Integer
		iNeg = 0
		Call TestFormSize()
		iGelTestNegative = 1
		bSetBackgroundFlag = True
		iGelNegative = 1
		ImagemanGelMain.Refresh()
		'We'll assume that the backgrounds quite bright and sample 2% of pixels transversing upper image
		For j = 1 To iImageWidth Step System.Math.Max(1, CInt(iImageWidth / 25))
			' The sample point moves down in proportion to how far it has moved across, then
			' shifts into the centred coordinates that IMGetPixel reads from iTXA and iTYA.
			iTXA = j - imScaleLeft - iIMWidthHalf
			iTYA = CInt(j / iImageWidth * iImageHeight) - imScaleTop - iIMHeightHalf
			Call IMGetPixel()
			' The brightness threshold depends on the optical mode: above 175 for mode 1 and above
			' 128 for mode 2.
			If iGelOptical = 1 And sGPA > 175.0! Then iNeg = iNeg + 1
			If iGelOptical = 2 And sGPA > 128.0! Then iNeg = iNeg + 1
		Next j
		' The shared coordinates go back to 0 so later callers of IMGetPixel do not reuse the last
		' sample point.
		iTXA = 0
		iTYA = 0
		' More than 13 bright samples, a little over half of the 25 in the example, marks the
		' image as a negative.
		If iNeg > 13 Then
			iGelNegative = 2
		Else
			iGelNegative = 1
		End If
		iGelTestNegative = 0
		bSetBackgroundFlag = False
		Exit Sub
ErrorHandler:
		cLocation = "formGel: TestNegative"
		Call GeneralErrorHandler()
		Exit Sub
	End Sub
	''' <summary>
	''' Records window state and bounds only during startup (iStartup = 1), and does nothing while
	''' bSkipSub is set.
	''' </summary>
	Private Sub CheckWindowSize()
		On Error GoTo ErrorHandler
		If bSkipSub Then Exit Sub
		' The minimized wait comes first, so the state recorded below is normally Normal or
		' Maximized. Minimized is recorded only if iLocalExit ended the wait.
		Call TestFormSize()
		If iStartup = 1 Then
			If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then iWindowState = 0
			If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then iWindowState = 1
			If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then iWindowState = 2
			' Bounds are saved only in the Normal state, so maximized bounds never overwrite the
			' stored restore size.
			If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
				iWindowLeft = Me.Left
				iWindowTop = Me.Top
				iWindowWidth = Me.Width
				iWindowHeight = Me.Height
			End If
		End If
		Exit Sub
ErrorHandler:
		cLocation = "formGel: CheckWindowSize"
		Call GeneralErrorHandler()
		Exit Sub
	End Sub
End Class
