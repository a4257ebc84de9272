' Converts graph data values to pixel rows, keeps the menu and toolbar check marks in step with
' the current settings, and fills the data grid from the parallel 1-based arrays sXTT and sYTT. It
' also tests how the X data are ordered, tracks the window state, and handles the Erase, Sort,
' arrow, Expand and Area buttons. These routines share form-level state: scale, direction and
' cursor settings, the cursor indices iLCP and iRCP, and the mode flags iEraseFlag, iAreaFlag and
' iGraphSkipFlag. GraphMenuCheck depends on clearing every check mark before setting any, and the
' Area button checks X ordering through TestSortStatus before it calculates.
Option Strict Off
Option Explicit On

Partial Public Class formGraph
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Maps a Y value to a pixel row in PictureBoxGraphMain, where row 0 is the top: sGraphYmin
	''' lands at Height - iFrame1 and sGraphYmax at iFrame2 - iFrame1. Scale types 1 and 3 are
	''' linear in Y; types 2 and 4 are logarithmic. Example: Height 400, iFrame1 20, iFrame2 40,
	''' range 0 to 10 and Y 5 give 400 - CInt(0.5 * 360) - 20 = 200.
	''' </summary>
	Private Function GSGetYP(ByVal mySingleY As Single) As Integer
		
		'CATCH 0403
		
		If iGraphScaleType = 1 Or iGraphScaleType = 3 Then
			'Linear
			GSGetYP = PictureBoxGraphMain.ClientSize.Height - CInt((mySingleY - sGraphYmin) / (sGraphYmax - sGraphYmin) * (PictureBoxGraphMain.ClientSize.Height - iFrame2)) - iFrame1
			Exit Function
		ElseIf iGraphScaleType = 2 Or iGraphScaleType = 4 Then
			'Logarithmic
			GSGetYP = PictureBoxGraphMain.ClientSize.Height - CInt((Math.Log(mySingleY) - Math.Log(sGraphYmin)) / (Math.Log(sGraphYmax) - Math.Log(sGraphYmin)) * (PictureBoxGraphMain.ClientSize.Height - iFrame2)) - iFrame1
			Exit Function
		End If
		
		' Any other scale type maps every value to row 0.
		GSGetYP = 0
	End Function
	
	''' <summary>
	''' Locks the three top-level menus while Area mode shows its result; GraphMenuOn reverses it.
	''' </summary>
	Private Sub GraphMenuOff()
		mnuGraphOptions.Enabled = False
		mnuGraphHelp.Enabled = False
		mnuGraphExit.Enabled = False
	End Sub
	
	Private Sub GraphMenuOn()
		mnuGraphOptions.Enabled = True
		mnuGraphHelp.Enabled = True
		mnuGraphExit.Enabled = True
	End Sub
	
	''' <summary>
	''' Uncheck everything first, so that at most one option in each group ends up checked.
	''' </summary>
	Private Sub GraphMenuCheck()
		'CATCH 0355
		
		On Error GoTo modErrorHandler
		
		Call GraphMenuClear(mnuGraph)
		Call GraphToolClear(tbrGraph)
		' Hides the DPI button when bSystemDpiFlag is False; nothing here shows it again.
		If bSystemDpiFlag = False Then
			tbrGraphDpi.Visible = False
		End If
		If iGraphType = 1 Then
			mnuGraphDrawPoints.Checked = True
			tbrGraphDrawPoints.Checked = True
		End If
		If iGraphType = 2 Then
			mnuGraphDrawLines.Checked = True
			tbrGraphDrawLines.Checked = True
		End If
		If iGraphType = 3 Then
			mnuGraphDrawPointsAndLines.Checked = True
			tbrGraphDrawPointsAndLines.Checked = True
		End If
		' The cursor buttons swap their on and off images; a value other than 1 or 2 leaves the
		' images as they were.
		If iGraphCursor = 1 Then
			mnusubGraphCursorLC.Checked = True
			ButtonGraphLC.Image = My.Resources.btnGraphLCOn
			ButtonGraphRC.Image = My.Resources.btnGraphRCOff
		End If
		If iGraphCursor = 2 Then
			mnusubGraphCursorRC.Checked = True
			ButtonGraphLC.Image = My.Resources.btnGraphLCOff
			ButtonGraphRC.Image = My.Resources.btnGraphRCOn
		End If
		' Scale type 1 gets the plain caption, while types 2 to 4 add a "Currently:" suffix naming
		' the active scale.
		If iGraphScaleType = 1 Then
			mnuGraphScale.Image = My.Resources.mnuIconScale1
			tbrGraphScale.Image = My.Resources.mnuIconScale1
			mnuGraphScale.Text = "Se&t Scale"
			tbrGraphScale.ToolTipText = "Set Scale"
		End If
		If iGraphScaleType = 2 Then
			mnuGraphScale.Image = My.Resources.mnuIconScale2
			tbrGraphScale.Image = My.Resources.mnuIconScale2
			mnuGraphScale.Text = "Se&t Scale | Currently: Semi-Log (x-linear)"
			tbrGraphScale.ToolTipText = "Set Scale | Currently: Semi-Log (x-linear)"
		End If
		If iGraphScaleType = 3 Then
			mnuGraphScale.Image = My.Resources.mnuIconScale3
			tbrGraphScale.Image = My.Resources.mnuIconScale3
			mnuGraphScale.Text = "Se&t Scale | Currently: Semi-Log (y-linear)"
			tbrGraphScale.ToolTipText = "Set Scale | Currently: Semi-Log (y-linear)"
		End If
		If iGraphScaleType = 4 Then
			mnuGraphScale.Image = My.Resources.mnuIconScale4
			tbrGraphScale.Image = My.Resources.mnuIconScale4
			mnuGraphScale.Text = "Se&t Scale | Currently: Log-Log"
			tbrGraphScale.ToolTipText = "Set Scale | Currently: Log-Log"
		End If
		If iGraphDirectionX = 1 Then
			mnusubGraphXLowToHigh.Checked = True
		End If
		If iGraphDirectionX = 2 Then
			mnusubGraphXHighToLow.Checked = True
		End If
		If iGraphDirectionY = 1 Then
			mnusubGraphYLowToHigh.Checked = True
		End If
		If iGraphDirectionY = 2 Then
			mnusubGraphYHighToLow.Checked = True
		End If
		' A preset is checked only when width and height both equal its size. For example, 10 by
		' 25 matches no preset.
		If iEraserSizeW = 5 And iEraserSizeH = 5 Then
			mnusubGraphEraser5.Checked = True
		End If
		If iEraserSizeW = 10 And iEraserSizeH = 10 Then
			mnusubGraphEraser10.Checked = True
		End If
		If iEraserSizeW = 25 And iEraserSizeH = 25 Then
			mnusubGraphEraser25.Checked = True
		End If
		If iEraserSizeW = 50 And iEraserSizeH = 50 Then
			mnusubGraphEraser50.Checked = True
		End If
		If iEraserSizeW = 100 And iEraserSizeH = 100 Then
			mnusubGraphEraser100.Checked = True
		End If
		' This relies on the clearing step above: if no preset matched, Custom is checked.
		If mnusubGraphEraser5.Checked = False And mnusubGraphEraser10.Checked = False And mnusubGraphEraser25.Checked = False And mnusubGraphEraser50.Checked = False And mnusubGraphEraser100.Checked = False Then
			mnusubGraphEraserCustom.Checked = True
		End If
		If iGraphInsertMode = 1 Then
			mnusubGraphKeyboard.Checked = True
		End If
		If iGraphInsertMode = 2 Then
			mnusubGraphMouse.Checked = True
		End If
		Exit Sub
		
modErrorHandler:
		cLocation = "formGraph: GraphMenuCheck"
		GeneralErrorHandler()
	End Sub

	''' <summary>
	''' Unchecks toolbar items whose runtime type is exactly ToolStripButton. The exact GetType
	''' comparison means subclasses are not matched.
	''' </summary>
	Private Sub GraphToolClear(ByVal myGraphToolStrip As ToolStrip)
		'CATCH 0372
		
		Dim myToolbarItem
		Dim myToolbarButton As ToolStripButton
		
		For Each myToolbarItem In myGraphToolStrip.Items
			If myToolbarItem.GetType.Equals(GetType(ToolStripButton)) = True Then
				myToolbarButton = myToolbarItem
				myToolbarButton.Checked = False
			End If
		Next
		
	End Sub
	
	''' <summary>
	''' The loop variable is typed ToolStripMenuItem, so each top-level item of the strip is
	''' expected to be one.
	''' </summary>
	Private Sub GraphMenuClear(ByVal myGraphMenu As MenuStrip)
		'CATCH 0373
		
		Dim myMenuItem As ToolStripMenuItem
		
		For Each myMenuItem In myGraphMenu.Items
			Call GraphMenuClearLevel1(myMenuItem)
		Next
		
	End Sub

	''' <summary>
	''' GraphMenuClearLevel1 and GraphMenuClearLevel2 call each other, so unchecking reaches any
	''' depth of submenu. Separators and other item types are skipped along with their children.
	''' </summary>
	Private Sub GraphMenuClearLevel1(ByVal myGraphMenuLevel As ToolStripMenuItem)
		'CATCH 0374
		
		Dim myMenuItem
		Dim myMenuItem2 As ToolStripMenuItem
		
		For Each myMenuItem In myGraphMenuLevel.DropDownItems
			If myMenuItem.GetType.Equals(GetType(ToolStripMenuItem)) = True Then
				myMenuItem2 = myMenuItem
				myMenuItem2.Checked = False
				Call GraphMenuClearLevel2(CType(myMenuItem, ToolStripMenuItem))
			End If
		Next
		
	End Sub

	Private Sub GraphMenuClearLevel2(ByVal myGraphMenuLevel1 As ToolStripMenuItem)
		'CATCH 0375
		
		Dim myMenuItem
		Dim myMenuItem2 As ToolStripMenuItem
		
		For Each myMenuItem In myGraphMenuLevel1.DropDownItems
			If myMenuItem.GetType.Equals(GetType(ToolStripMenuItem)) = True Then
				myMenuItem2 = myMenuItem
				myMenuItem2.Checked = False
				Call GraphMenuClearLevel1(CType(myMenuItem, ToolStripMenuItem))
			End If
		Next
		
	End Sub
	
	''' <summary>
	''' Writes array entry n into grid row n - 1 and labels that row's header with n.
	''' </summary>
	Private Sub DrawGraphDataGrid()
		'CATCH 0393
		
		'Enter the information to the Data Values worksheet
		
		'iGraphSkipFlag mainly prevents problems with procedures in the formGraph_SelectionChanged and the formGraph_CellValueChanged
		'events, such as when a specific point should not change.
		
		On Error GoTo modErrorHandler
		
		Dim iCounter As Integer
		
		' Every normal exit below sets iGraphSkipFlag back to 0.
		iGraphSkipFlag = 1 'Skip the formGraph_CellValueChanged event until the formGraph_CellValueChanged event is no longer needed.
		
		' With no points, the grid is just emptied and no cursor is redrawn.
		If iXYNum = 0 Then
			GridGraphData.Rows.Clear()
			iGraphSkipFlag = 0
			Exit Sub
		End If
		
		Me.Cursor = Cursors.WaitCursor
		
		GridGraphData.Rows.Clear()
		GridGraphData.RowCount = iXYNum
		
		GridGraphData.Select()
		
		For iCounter = 1 To iXYNum
			
			GridGraphData.Rows(iCounter - 1).HeaderCell.Value = CStr(iCounter)
			
			GridGraphData.Item(0, iCounter - 1).Value = CStr(sXTT(iCounter))
			GridGraphData.Item(1, iCounter - 1).Value = CStr(sYTT(iCounter))
			
			' When iLocalExit is 1, the loop stops early and the remaining rows stay blank. The
			' selection and cursor steps below still run.
			If iLocalExit = 1 Then
				Exit For
			End If
			
		Next
		
		GridGraphData.ClearSelection()
		
		' The cursor is redrawn only after all rows are filled, because ClearSelection would
		' otherwise undo its selection.
		If iGraphCursor = 1 Then
			Call PBLCOn()
		End If
		
		If iGraphCursor = 2 Then
			Call PBRCOn()
		End If
		
		iGraphSkipFlag = 0
		
		Me.Cursor = Cursors.Default
		Exit Sub
		
modErrorHandler:
		cLocation = "formGraph: DrawGraphDataGrid"
		GeneralErrorHandler()
	End Sub

	''' <summary>
	''' Sets iGraphSortXFlag from adjacent pairs. iUp marks a step down (X greater than the next
	''' value) and iDown marks a step up. Example: X = 1, 2, 3 sets only iDown, which gives 1
	''' (increasing). Equal neighbours set neither flag, so 1, 1, 2 also counts as increasing. With
	''' zero or one point, or all X values equal, the flag stays 0.
	''' </summary>
	Private Sub TestSortStatus()
		'CATCH 0280
		
		'Assume none is in order
		
		Dim iCounter As Integer
		Dim iUp As Integer
		Dim iDown As Integer
		
		iUp = 0
		iDown = 0
		
		iGraphSortXFlag = 0
		
		For iCounter = 1 To iXYNum - 1
			If sXTT(iCounter) > sXTT(iCounter + 1) Then
				iUp = 1
			End If
			If sXTT(iCounter) < sXTT(iCounter + 1) Then
				iDown = 1
			End If
			' Once both directions are seen the data count as scattered, so the remaining pairs
			' need not be checked.
			If iUp = 1 And iDown = 1 Then
				Exit For
			End If
		Next
		
		'0 = all the same
		'1 = increasing
		'2 = decreasing
		'3 = scattered
		
		If iUp = 0 And iDown = 1 Then
			iGraphSortXFlag = 1
		End If
		If iUp = 1 And iDown = 0 Then
			iGraphSortXFlag = 2
		End If
		If iUp = 1 And iDown = 1 Then
			iGraphSortXFlag = 3
		End If
		
	End Sub
	
	''' <summary>
	''' While the form is minimized, waits in a loop that pumps messages with DoEvents and sleeps 10
	''' ms, until the form is restored or iLocalExit becomes 1. Other event handlers can run during
	''' the wait.
	''' </summary>
	Private Sub TestFormSize()
		'CATCH 0433
		
		On Error GoTo modErrorHandler
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			Do Until Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Or iLocalExit = 1
				System.Windows.Forms.Application.DoEvents()
				System.Threading.Thread.Sleep(10)
			Loop
		End If
		Exit Sub
		
modErrorHandler:
		cLocation = "formGraph: TestFormSize"
		Call GeneralErrorHandler()
		
	End Sub
	
	''' <summary>
	''' Runs only when bSkipSub is False and iStartup is 1.
	''' </summary>
	Private Sub CheckWindowSize()
		
		On Error GoTo modErrorHandler
		
		If bSkipSub = True Then
			Exit Sub
		End If
		
		If iStartup <> 1 Then
			Exit Sub
		End If
		
		'CATCH 0005
		If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
			iWindowState = 0
		End If
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			iWindowState = 1
		End If
		If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
			iWindowState = 2
		End If
		
		'CATCH 0117
		If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
			iWindowLeft = Me.Left
			iWindowTop = Me.Top
			iWindowWidth = Me.Width
			iWindowHeight = Me.Height
		End If
		
		Exit Sub
		
modErrorHandler:
		cLocation = "formGraph: CheckWindowSize"
		Call GeneralErrorHandler()
		
	End Sub
	
	''' <summary>
	''' Toggles erase mode. The Static string is initialised only on the first call, so leaving
	''' erase mode always restores the label text from that first call.
	''' </summary>
	Private Sub ButtonGraphErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphErase.Click, LabelGraphErase.Click
		'CATCH 0644
		
		On Error GoTo modErrorHandler
		
		Static sLabelGraphMessageErase As String = LabelGraphMessage.Text
		
		' Leaving erase mode is still allowed after every point has been erased.
		If iXYNum = 0 And iEraseFlag = 0 Then
			System.Windows.Forms.MessageBox.Show("No data points currently in memory.", "No Data Points", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
			GridGraphData.Focus()
			Exit Sub
		End If
		
		If iEraseFlag = 0 Then
			
			'Turn on erase.
			ShapeGraphEraserBox.Left = -100
			ShapeGraphEraserBox.Visible = True
			
			PanelGraphButtonsMain.Enabled = False
			PanelGraphButtonsGrid.Enabled = False
			PanelGraphButtonsCursor.Enabled = False
			tbrGraph.Enabled = False
			LabelGraphMessage.Text = "Move the Erase Box Over the Points to Erase and Click the Left Mouse Button to Erase" & vbCrLf & "(Press Esc to Exit Erase Mode)"
			
			iEraseFlag = 1
			GridGraphData.Focus()
			Exit Sub
			
		End If
		
		If iEraseFlag = 1 Then
			
			'Turn off erase.  Restore the LabelGraphMessage.
			ShapeGraphEraserBox.Visible = False
			
			PanelGraphButtonsMain.Enabled = True
			PanelGraphButtonsGrid.Enabled = True
			PanelGraphButtonsCursor.Enabled = True
			tbrGraph.Enabled = True
			LabelGraphMessage.Text = sLabelGraphMessageErase
			
			iEraseFlag = 0
			GridGraphData.Focus()
			Exit Sub
			
		End If
		
		GridGraphData.Focus()
		Exit Sub
		
modErrorHandler:
		cLocation = "formGraph: ButtonGraphErase_Click"
		Call GeneralErrorHandler()
		
	End Sub
	
	Private Sub ButtonGraphSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphSort.Click, LabelGraphSort.Click
		Call GSSortXData(0, 0)
	End Sub
	
	''' <summary>
	''' Each arrow button sets the step iCursorMove (plus or minus 1 or 10) before
	''' PBMoveCursorKeyboard runs, then returns focus to the grid.
	''' </summary>
	Private Sub ButtonGraphArrowLBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphArrowLBig.Click
		iCursorMove = -10
		Call PBMoveCursorKeyboard()
		GridGraphData.Focus()
	End Sub
	
	Private Sub ButtonGraphArrowLSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphArrowLSmall.Click
		iCursorMove = -1
		Call PBMoveCursorKeyboard()
		GridGraphData.Focus()
	End Sub

	Private Sub ButtonGraphArrowRSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphArrowRSmall.Click
		iCursorMove = 1
		Call PBMoveCursorKeyboard()
		GridGraphData.Focus()
	End Sub

	Private Sub ButtonGraphArrowRBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphArrowRBig.Click
		iCursorMove = 10
		Call PBMoveCursorKeyboard()
		GridGraphData.Focus()
	End Sub
	
	''' <summary>
	''' Zooms to the span between the cursors. X limits come straight from the two cursor points,
	''' and Y limits from the extremes of Y over iLCP..iRCP. If iLCP is greater than iRCP, the loop
	''' does not run and only the endpoint values are used.
	''' </summary>
	Private Sub ButtonGraphExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphExpand.Click, LabelGraphExpand.Click
		'CATCH 0473
		
		Dim iCursor As Integer
		
		sGraphXmin = sXTT(iLCP)
		sGraphXmax = sXTT(iRCP)
		sGraphYmin = sYTT(iLCP)
		sGraphYmax = sYTT(iRCP)
		
		For iCursor = iLCP To iRCP
			If iGraphDirectionY = 1 Then
				If sYTT(iCursor) < sGraphYmin Then
					sGraphYmin = sYTT(iCursor)
				End If
				If sYTT(iCursor) > sGraphYmax Then
					sGraphYmax = sYTT(iCursor)
				End If
			End If
			' For reversed Y direction the comparisons flip, so sGraphYmin holds the largest
			' value. Example: Y values 3, 7, 5 give min 3 and max 7 for direction 1, but min 7 and
			' max 3 for direction 2.
			If iGraphDirectionY = 2 Then
				If sYTT(iCursor) > sGraphYmin Then
					sGraphYmin = sYTT(iCursor)
				End If
				If sYTT(iCursor) < sGraphYmax Then
					sGraphYmax = sYTT(iCursor)
				End If
			End If
		Next
		
		Call PBDrawGraphMain()
		
		If iGraphCursor = 1 Then
			Call PBLCOn()
		Else
			Call PBRCOn()
		End If
		
		GridGraphData.Focus()
		
	End Sub
	
	''' <summary>
	''' A right mouse button press resets the scale with GSDetermineMinMax(0) and redraws; other
	''' buttons fall through to the Click handler.
	''' </summary>
	Private Sub ButtonGraphExpand_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonGraphExpand.MouseDown
		
		'Reset button - to default settings
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			'reset scale to default settings
			Call GSDetermineMinMax(0)
			'redraw graph main in default scale format
			Call PBDrawGraphMain()
			GridGraphData.Focus()
			Exit Sub
		End If
		
	End Sub
	
	''' <summary>
	''' Toggles Area mode. The first press calculates the area between the data and the straight
	''' chord joining the two cursor points, shows it and highlights it. The second press restores
	''' the controls. The Static label text behaves as in the Erase handler.
	''' </summary>
	Private Sub ButtonGraphArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphArea.Click, LabelGraphArea.Click
		'CATCH 0618
		
		On Error GoTo modErrorHandler
		
		Static sLabelGraphMessageArea As String = LabelGraphMessage.Text
		
		Dim sXT1 As Single
		Dim sYT1 As Single
		Dim sYT2 As Single
		Dim sXT3 As Single
		Dim sYT3 As Single
		Dim sXV As Single
		Dim sYV As Single
		Dim sYT4 As Single
		
		Dim iCount As Integer
		Dim iCountCorrect As Integer
		
		If iAreaFlag = 0 Then
			
			' The X difference between the cursors, sXT3, is a divisor below, so equal X values
			' are rejected.
			If sXTT(iRCP) = sXTT(iLCP) Then
				System.Windows.Forms.MessageBox.Show("The two cursor points must have different X values to calculate the Area.", "Area", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
				GridGraphData.Focus()
				Exit Sub
			End If
			
			' Only scattered data (flag 3) prompt the user; the user can cancel by answering No.
			Call TestSortStatus()
			
			If iGraphSortXFlag = 3 Then
				iMessageButton = System.Windows.Forms.MessageBox.Show("The X axis data are not currently sorted, which may result in difficulties calculating the Area. The X Axis data can be sorted by selecting the Sort Data button." & vbCrLf & vbCrLf & "Do you want to continue?", "Data Sorting", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
				If iMessageButton = System.Windows.Forms.DialogResult.No Then
					Exit Sub
					
				End If
			End If
			
		End If
		
		If iAreaFlag = 0 Then
			
			'Calculate Area
			
			PanelGraphButtonsMain.Enabled = False
			PanelGraphButtonsGrid.Enabled = False
			PanelGraphButtonsCursor.Enabled = False
			
			PictureBoxGraphMain.Enabled = False
			
			GraphMenuOff()
			tbrGraph.Enabled = False
			LabelGraphMessage.Text = "Calculating Area" & vbCrLf & "(Press Esc to Exit Area Mode)"
			
			MinimizeBox = False
			MaximizeBox = False
			
			iAreaFlag = 1
			GridGraphData.Focus()
			
			Me.Cursor = Cursors.WaitCursor
			
			PictureBoxGraphLC.Visible = False
			PictureBoxGraphRC.Visible = False
			
			sTotalArea = 0
			
			' Each segment adds (average segment Y - chord Y at the segment midpoint) * segment
			' width. Example: points (0,0), (1,2), (2,0) have chord Y 0 and two segments of 1
			' each, for a total of 2.
			sYT3 = sYTT(iRCP) - sYTT(iLCP)
			sXT3 = sXTT(iRCP) - sXTT(iLCP)
			
			For iCount = iLCP To iRCP - 1
				sXT1 = (sXTT(iCount) + sXTT(iCount + 1)) / 2
				sYT2 = (sYTT(iCount) + sYTT(iCount + 1)) / 2
				sYT1 = (sXT1 - sXTT(iLCP)) / sXT3 * sYT3 + sYTT(iLCP)
				sXV = sXTT(iCount + 1) - sXTT(iCount)
				sYV = (sYT2 - sYT1) * sXV
				sTotalArea = sTotalArea + sYV
			Next
			
			' When X runs high to low, the segment widths are negative, so the sign is flipped.
			If iGraphDirectionX = 2 Then
				sTotalArea = -sTotalArea
			End If
			
			LabelGraphMessage.Text = "Area: " & CStr(sTotalArea) & vbCrLf & vbCrLf & "Press Space Bar to Store Area" & vbCrLf & "Value in Temporary File" & vbCrLf & "(Press Esc to Exit Area Mode)"
			
			' For each point, computes the chord Y (sYT4) and pixel positions for the point and
			' for the chord. Both rows are clamped into the frame before the highlight call.
			For iCountCorrect = iLCP To iRCP
				sYT4 = sYTT(iLCP) + (sXTT(iCountCorrect) - sXTT(iLCP)) / sXT3 * sYT3
				iXP = GSGetXP(sXTT(iCountCorrect))
				iXP2 = iXP
				iYP = GSGetYP(sYTT(iCountCorrect))
				iYP2 = GSGetYP(sYT4)
				
				If iYP > PictureBoxGraphMain.ClientSize.Height - iFrame1 Then
					iYP = PictureBoxGraphMain.ClientSize.Height - iFrame1
				End If
				
				If iYP < iFrame1 Then
					iYP = iFrame1
				End If
				
				If iYP2 > PictureBoxGraphMain.ClientSize.Height - iFrame1 Then
					iYP2 = PictureBoxGraphMain.ClientSize.Height - iFrame1
				End If
				
				If iYP2 < iFrame1 Then
					iYP2 = iFrame1
				End If
				
				'(there are two parts to the following statement
				If iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1 Or iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame2 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame2 Then
					Call PBDrawGraphLineHighlight()
				End If
				
				' iYP is recomputed without clamping, so points outside the frame are not drawn as
				' points.
				iXP = GSGetXP(sXTT(iCountCorrect))
				iYP = GSGetYP(sYTT(iCountCorrect))
				'(the following statement tests the point position only
				If iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1 Then
					Call PBDrawGraphPoint()
				End If
			Next
			
			Me.Cursor = Cursors.Default
			Exit Sub
			
		End If
		
		' The second press re-enables everything, clears sTotalArea, shows the cursor boxes again
		' and redraws the graph to remove the highlights.
		If iAreaFlag = 1 Then
			
			'Reset a runnning this sub to calculate Area
			
			PanelGraphButtonsMain.Enabled = True
			PanelGraphButtonsGrid.Enabled = True
			PanelGraphButtonsCursor.Enabled = True
			PictureBoxGraphMain.Enabled = True
			GraphMenuOn()
			tbrGraph.Enabled = True
			LabelGraphMessage.Text = sLabelGraphMessageArea
			MinimizeBox = True
			MaximizeBox = True
			
			iAreaFlag = 0
			sTotalArea = 0
			PictureBoxGraphLC.Visible = True
			PictureBoxGraphRC.Visible = True
			Call PBDrawGraphMain()
			GridGraphData.Focus()
			Exit Sub
			
		End If
		
		GridGraphData.Focus()
		Exit Sub
		
modErrorHandler:
		cLocation = "formGraph: ButtonGraphArea_Click"
		GeneralErrorHandler()
	End Sub
End Class
