' Turns clicks on the setup form's option radio buttons into shared setting variables such as
' iXYColorType, iXYGridFilter, iXYPointMethod and iXYLineSide. It also checks the typed color-type
' and grid-filter values, opens the matching help page, and lays out the sample-image picker. A
' single click handler serves every option group and branches on which control raised the event.
' Some branches ask the user first and, on refusal, re-check the previously stored button and
' leave the setting as it was. Color type and grid filter depend on each other: the Line Intensity
' filter (2) forces grayscale color type (2), and iSkip marks the moment when the code itself
' checks the grayscale button. Each handler reports errors through GeneralErrorHandler after
' putting its own name in cLocation.
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs

Partial Public Class formXYSetup
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The stored value comes from which button raised Click, not from reading Checked, so every
	''' button listed here needs a branch below or its click changes nothing. After the main-view
	''' buttons, branches are tested in order in one If/ElseIf chain, so at most one setting group
	''' changes per click.
	''' </summary>
	Private Sub RadioButtonXYOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonXYMainImageView1.Click, RadioButtonXYMainImageView2.Click, _
RadioButtonColorType1.Click, RadioButtonColorType2.Click, RadioButtonColorType3.Click, RadioButtonColorType4.Click, _
RadioButtonScale1.Click, RadioButtonScale2.Click, RadioButtonScale3.Click, RadioButtonScale4.Click, _
RadioButtonLineSide1.Click, RadioButtonLineSide2.Click, RadioButtonLineSide3.Click, RadioButtonLineSide4.Click, _
RadioButtonLineDirection1.Click, RadioButtonLineDirection2.Click, _
RadioButtonGridLine1.Click, RadioButtonGridLine2.Click, RadioButtonGridLine3.Click, RadioButtonGridLine4.Click, _
RadioButtonLineAlgorithm1.Click, RadioButtonLineAlgorithm2.Click, _
RadioButtonXYSpeed0.Click, RadioButtonXYSpeed1.Click, RadioButtonXYSpeed2.Click, RadioButtonXYSpeed3.Click, RadioButtonXYSpeed4.Click, RadioButtonXYSpeed5.Click, _
RadioButtonMultiLine1.Click, RadioButtonMultiLine2.Click, RadioButtonMultiLine3.Click, _
RadioButtonCyclicFollow1.Click, RadioButtonCyclicFollow2.Click, RadioButtonCyclicFollow3.Click, RadioButtonCyclicFollow4.Click, _
RadioButtonCyclicReversal1.Click, RadioButtonCyclicReversal2.Click, _
RadioButtonBarType1.Click, RadioButtonBarType2.Click, RadioButtonBarType3.Click, _
RadioButtonDashedMethod1.Click, RadioButtonDashedMethod2.Click, _
RadioButtonContourMethod1.Click, RadioButtonContourMethod2.Click, _
RadioButtonContourFollow1.Click, RadioButtonContourFollow2.Click, RadioButtonContourFollow3.Click, RadioButtonContourFollow4.Click, _
RadioButtonRasterDirection1.Click, RadioButtonRasterDirection2.Click, RadioButtonRasterDirection3.Click, RadioButtonRasterDirection4.Click, _
RadioButtonManualMethod1.Click, RadioButtonManualMethod2.Click, RadioButtonManualMethod3.Click, _
RadioButtonManualAutoX1.Click, RadioButtonManualAutoX2.Click, _
RadioButtonAngleUnits1.Click, RadioButtonAngleUnits2.Click
		' Any runtime error in the handler jumps to ErrorHandler, which records this handler's
		' name before calling the shared error routine.
		On Error GoTo ErrorHandler
		
		' The main-view buttons return at once, so the color-type guard below never sees them.
		If sender Is RadioButtonXYMainImageView1 Then
			iXYViewType = 1
			Exit Sub
		ElseIf sender Is RadioButtonXYMainImageView2 Then 
			iXYViewType = - 1
			Exit Sub
		End If
		
        ' With the Line Intensity filter (2) active and grayscale (2) stored, any other color type
        ' is refused and the grayscale button is checked again. Clicking ColorType2 itself passes
        ' this test.
        If iXYGridFilter = 2 And iXYColorType = 2 And (sender Is RadioButtonColorType1 Or sender Is RadioButtonColorType3 Or sender Is RadioButtonColorType4) Then
            MessageBox.Show("Unable to change Color Type." & vbNewLine & vbNewLine & "The Line Intensity Grid Line Filter is currently selected and requires a Grayscale Image. Select a different Grid Line Filter (or None) if you want to change Color Type.", "Color Type", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RadioButtonColorType2.Checked = True
            RadioButtonColorType2.Focus()
            Exit Sub
        End If
		
		If sender Is RadioButtonColorType1 Then
			' Re-clicking the stored type while the options panel is shown does nothing, so the
			' conversion prompt is not repeated.
			If PanelXYSetupOptions.Visible And iXYColorType = 1 Then Exit Sub
			' Only in digitize mode "D" is the request compared with the image's own type in
			' iXYImageColorType. The messages treat 0 as unknown, 1 as line art, 2 as grayscale
			' and 3 as color. An image that is already line art (1) gets no prompt.
			If cDigMode = "D" Then
				'Warn user about color type
				If iXYImageColorType = 0 Or iXYImageColorType = 2 Or iXYImageColorType = 3 Then
					If iXYImageColorType = 0 Then
						iMessageButton = MessageBox.Show("The current image color type is unknown." & vbNewLine & vbNewLine & "Convert to Black and White (Line Art) for digitizing?", "Color Type Unknown", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
					End If
					If iXYImageColorType = 2 Then
						iMessageButton = MessageBox.Show("The current image is a Grayscale image." & vbNewLine & vbNewLine & "Convert to Black and White (Line Art) for digitizing?", "Color Type Alert", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
					End If
					If iXYImageColorType = 3 Then
						iMessageButton = MessageBox.Show("The current image is a Color image." & vbNewLine & vbNewLine & "Convert to Black and White (Line Art) for digitizing?", "Color Type Alert", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
					End If
					' Yes records the wanted conversion in iXYImageColorTypeTemp and falls through
					' to store color type 1.
					If iMessageButton = vbYes Then
						iXYImageColorTypeTemp = 1
					End If
					' No clears the pending conversion and re-checks the button for the stored
					' type, then returns before iXYColorType changes.
					If iMessageButton = vbNo Then
						iXYImageColorTypeTemp = 0
						If iXYColorType = 2 Then
							RadioButtonColorType2.Checked = True
							RadioButtonColorType2.Focus()
						End If
						If iXYColorType = 3 Then
							RadioButtonColorType3.Checked = True
							RadioButtonColorType3.Focus()
						End If
						If iXYColorType = 4 Then
							RadioButtonColorType4.Checked = True
							RadioButtonColorType4.Focus()
						End If
						Exit Sub
					End If
				End If
			End If
			iXYColorType = 1
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonColorType2 Then 
			' iSkip is 1 while the Line Intensity branch checks this button itself, so that path
			' returns here without prompting.
			If iSkip = 1 Or (PanelXYSetupOptions.Visible And iXYColorType = 2) Then Exit Sub
			If cDigMode = "D" Then
				'Warn user about color type
				If iXYImageColorType = 0 Or iXYImageColorType = 1 Or iXYImageColorType = 3 Then
					If iXYImageColorType = 0 Then
						iMessageButton = MessageBox.Show("The current image color type is unknown." & vbNewLine & vbNewLine & "Convert to Grayscale for digitizing?", "Color Type Unknown", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						If iMessageButton = vbYes Then
							iXYImageColorTypeTemp = 2
						End If
					End If
					' Line art cannot become grayscale, so only an OK box is shown, and the test
					' below treats that OK as a refusal.
					If iXYImageColorType = 1 Then
						iMessageButton = MessageBox.Show("The current image is a Black and White (Line Art) image." & vbNewLine & vbNewLine & "This image cannot be converted to Grayscale.", "Color Type Alert", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					End If
					If iXYImageColorType = 3 Then
						iMessageButton = MessageBox.Show("The current image is a Color image." & vbNewLine & vbNewLine & "Convert to Grayscale for digitizing?", "Color Type Alert", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						If iMessageButton = vbYes Then
							iXYImageColorTypeTemp = 2
						End If
					End If
					' And binds tighter than Or, so this reads (unknown or color, and No) or (line
					' art, and OK). For example, a line-art image (1) answered with OK restores
					' the old button and returns without storing 2.
					If (iXYImageColorType = 0 Or iXYImageColorType = 3) And iMessageButton = vbNo Or iXYImageColorType = 1 And iMessageButton = vbOK Then
						iXYImageColorTypeTemp = 0
						If iXYColorType = 1 Then
							RadioButtonColorType1.Checked = True
							RadioButtonColorType1.Focus()
						End If
						If iXYColorType = 3 Then
							RadioButtonColorType3.Checked = True
							RadioButtonColorType3.Focus()
						End If
						If iXYColorType = 4 Then
							RadioButtonColorType4.Checked = True
							RadioButtonColorType4.Focus()
						End If
						Exit Sub
					End If
				End If
			End If
			iXYColorType = 2
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonColorType3 Then 
			If PanelXYSetupOptions.Visible And iXYColorType = 3 Then Exit Sub
			If cDigMode = "D" Then
				'Warn user about color type
				If iXYImageColorType = 0 Or iXYImageColorType = 1 Or iXYImageColorType = 2 Then
					' Only an unknown image (0) can be converted to color. Line art (1) and
					' grayscale (2) get an OK-only notice and are refused by the test below.
					If iXYImageColorType = 0 Then
						iMessageButton = MessageBox.Show("The current image color type is unknown." & vbNewLine & vbNewLine & "Convert to Color for digitizing?", "Color Type Unknown", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						If iMessageButton = vbYes Then
							iXYImageColorTypeTemp = 3
						End If
					End If
					If iXYImageColorType = 1 Then
						iMessageButton = MessageBox.Show("The current image is a Black and White (Line Art) image." & vbNewLine & vbNewLine & "This image cannot be converted to Color.", "Color Type Alert", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					End If
					If iXYImageColorType = 2 Then
						iMessageButton = MessageBox.Show("The current image is a Grayscale image." & vbNewLine & vbNewLine & "This image cannot be converted to Color.", "Color Type Alert", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					End If
					' And binds tighter than Or here too: (unknown and No) or (line art or grayscale and OK).
					If iXYImageColorType = 0 And iMessageButton = vbNo Or (iXYImageColorType = 1 Or iXYImageColorType = 2) And iMessageButton = vbOK Then
						iXYImageColorTypeTemp = 0
						If iXYColorType = 1 Then
							RadioButtonColorType1.Checked = True
							RadioButtonColorType1.Focus()
						End If
						If iXYColorType = 2 Then
							RadioButtonColorType2.Checked = True
							RadioButtonColorType2.Focus()
						End If
						If iXYColorType = 4 Then
							RadioButtonColorType4.Checked = True
							RadioButtonColorType4.Focus()
						End If
						Exit Sub
					End If
				End If
			End If
			iXYColorType = 3
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonColorType4 Then 
			' Color type 4 is stored without any prompt or image check.
			iXYColorType = 4
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonScale1 Then 
			iXYScaleType = 1
		ElseIf sender Is RadioButtonScale2 Then 
			iXYScaleType = 2
		ElseIf sender Is RadioButtonScale3 Then 
			iXYScaleType = 3
		ElseIf sender Is RadioButtonScale4 Then 
			iXYScaleType = 4
		ElseIf sender Is RadioButtonLineSide1 Then 
			iXYPointMethod = 1
			iXYLineSide = 1
		ElseIf sender Is RadioButtonLineSide2 Then 
			iXYPointMethod = 1
			iXYLineSide = 2
		ElseIf sender Is RadioButtonLineSide3 Then 
			iXYPointMethod = 2
		ElseIf sender Is RadioButtonLineSide4 Then 
			' The mid-line caution appears only when switching from another point method while
			' iWarningTemp5 is 0. The flag is then set, so later switches skip the message.
			If iXYPointMethod <> 3 And iWarningTemp5 = 0 Then
				MessageBox.Show("Caution: Mid-Line only works well on graphs that do not have sharp peaks." & vbNewLine & vbNewLine & "This method will greatly reduce peak heights on graphs that have sharp peaks, due to the increasing line thickness near the maximum of sharp peaks.", "Mid-Line Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				iWarningTemp5 = 1
			End If
			iXYPointMethod = 3
		ElseIf sender Is RadioButtonLineDirection1 Then 
			iXYLineDirection = 1
		ElseIf sender Is RadioButtonLineDirection2 Then 
			iXYLineDirection = 2
		ElseIf sender Is RadioButtonGridLine1 Then 
			' Filter 1 re-enables the mid-line option and the line-algorithm group that filters 3
			' and 4 disable.
			iXYGridFilter = 1
			RadioButtonLineSide4.Enabled = True
			GroupBoxLineAlgorithm.Enabled = True
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonGridLine2 Then 
			If PanelXYSetupOptions.Visible And iXYGridFilter = 2 Then Exit Sub
			' Outside digitize mode "D" the filter is set without a warning. In digitize mode while
			' the form is hidden, this branch sets nothing, so iXYGridFilter keeps its old value.
			If cDigMode = "D" And Me.Visible Then
				'Warn user about color type
				If iXYImageColorType = 0 Or iXYImageColorType = 1 Or iXYImageColorType = 3 Then
					' An unknown (0) or color (3) image may be converted to grayscale for this
					' filter. Line art (1) cannot be.
					If iXYImageColorType = 0 Then
						iMessageButton = MessageBox.Show("The current image color type is unknown." & vbNewLine & vbNewLine & "Convert to Grayscale to use Line Intensity Filter?", "Grid Line Filter", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						If iMessageButton = vbYes Then
							iXYImageColorTypeTemp = 2
						End If
					End If
					If iXYImageColorType = 1 Then
						iMessageButton = MessageBox.Show("The current image is a Black and White (Line Art) image." & vbNewLine & vbNewLine & "This image cannot use the Line Intensity (Grayscale) Filter.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					End If
					If iXYImageColorType = 3 Then
						iMessageButton = MessageBox.Show("The current image is a Color image." & vbNewLine & vbNewLine & "Convert to Grayscale to use Line Intensity Filter?", "Grid Line Filter", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
						If iMessageButton = vbYes Then
							iXYImageColorTypeTemp = 2
						End If
					End If
					' On refusal the filter falls back to 1 and that button is checked, rather
					' than to whichever filter was stored before.
					If (iXYImageColorType = 0 Or iXYImageColorType = 3) And iMessageButton = vbNo Or iXYImageColorType = 1 And iMessageButton = vbOK Then
						iXYGridFilter = 1
						RadioButtonGridLine1.Checked = True
						RadioButtonGridLine1.Focus()
						Exit Sub
					End If
				End If
			End If
			' Reached outside digitize mode, or while visible after the prompt passed or none was
			' needed. Storing filter 2 also forces color type 2, because the filter needs
			' grayscale.
			If cDigMode <> "D" Or Me.Visible Then
				' iSkip brackets the programmatic check of the grayscale button so the ColorType2
				' branch returns at once if it runs. It is reset to 0 at the end so later user
				' clicks are handled normally.
				iSkip = 1
				iXYGridFilter = 2
				iXYColorType = 2
				RadioButtonColorType2.Checked = True
				RadioButtonLineSide4.Enabled = True
				GroupBoxLineAlgorithm.Enabled = True
				SetOptionsTextEnabled()
				iSkip = 0
			End If
		ElseIf sender Is RadioButtonGridLine3 Then 
			If PanelXYSetupOptions.Visible And iXYGridFilter = 3 Then Exit Sub
			' With color type 3 the filter is still applied; the note only explains when it may
			' misbehave.
			If iXYColorType = 3 Then
				MessageBox.Show("Note: The Line Thickness Grid Filter will not work properly if the grid lines are a different color than the data line." & vbNewLine & vbNewLine & "If the grid lines are a different color than the data line, then a Grid Line Filter may not be necessary. Select Grid Line Filter: None" & vbNewLine & vbNewLine & "If the grid lines are the same color as the data line, then change the Color Type. Select Color Type: Grayscale", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
			' Filter 3 disables the mid-line option and the algorithm group, forcing algorithm 2
			' with the group disabled.
			iXYGridFilter = 3
			RadioButtonLineSide4.Enabled = False
			iXYLineAlgorithm = 2
			RadioButtonLineAlgorithm2.Checked = True
			GroupBoxLineAlgorithm.Enabled = False
			SetOptionsTextEnabled()
			' A stored mid-line method (3) is no longer allowed, so it drops to point method 1,
			' side 1.
			If iXYPointMethod = 3 Then
				iXYPointMethod = 1
				iXYLineSide = 1
				RadioButtonLineSide1.Checked = True
				RadioButtonLineSide4.Enabled = False
			End If
		ElseIf sender Is RadioButtonGridLine4 Then 
			' Filter 4 disables mid-line but keeps the algorithm group usable.
			iXYGridFilter = 4
			RadioButtonLineSide4.Enabled = False
			GroupBoxLineAlgorithm.Enabled = True
			SetOptionsTextEnabled()
			' Only when mid-line was active does this branch also force algorithm 2 and disable
			' the group. So the group's state after choosing filter 4 depends on the earlier point
			' method.
			If iXYPointMethod = 3 Then
				iXYPointMethod = 1
				iXYLineSide = 1
				RadioButtonLineSide1.Checked = True
				RadioButtonLineSide4.Enabled = False
				iXYLineAlgorithm = 2
				RadioButtonLineAlgorithm2.Checked = True
				GroupBoxLineAlgorithm.Enabled = False
				SetOptionsTextEnabled()
			End If
		ElseIf sender Is RadioButtonLineAlgorithm1 Then 
			iXYLineAlgorithm = 1
		ElseIf sender Is RadioButtonLineAlgorithm2 Then 
			iXYLineAlgorithm = 2
		ElseIf sender Is RadioButtonXYSpeed0 Then 
			' The turbo warning is shown only while iWarningTemp6 is 0, and the flag is set after
			' it appears.
			If iWarningTemp6 = 0 Then
				MessageBox.Show("Turbo mode does not display the crosshair movement, digitized data points, or the data spreadsheet as the points are being digitized." & vbNewLine & vbNewLine & "This mode should only be used when maximum digitizing speed is required and no user interaction will occur.", "Turbo Mode", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				iWarningTemp6 = 1
			End If
			iXYSpeed = 0
		ElseIf sender Is RadioButtonXYSpeed1 Then 
			iXYSpeed = 1
		ElseIf sender Is RadioButtonXYSpeed2 Then 
			iXYSpeed = 2
		ElseIf sender Is RadioButtonXYSpeed3 Then 
			iXYSpeed = 3
		ElseIf sender Is RadioButtonXYSpeed4 Then 
			iXYSpeed = 4
		ElseIf sender Is RadioButtonXYSpeed5 Then 
			iXYSpeed = 5
		ElseIf sender Is RadioButtonMultiLine1 Then 
			iXYMultiLine = 1
		ElseIf sender Is RadioButtonMultiLine2 Then 
			iXYMultiLine = 2
		ElseIf sender Is RadioButtonMultiLine3 Then 
			iXYMultiLine = 3
		ElseIf sender Is RadioButtonCyclicFollow1 Then 
			' The four follow modes map to (side, direction) pairs: 1 gives (1,1), 2 gives (1,2),
			' 3 gives (2,1) and 4 gives (2,2).
			iXYCyclicMode = 1
			iXYLineSide = 1
			iXYLineDirection = 1
		ElseIf sender Is RadioButtonCyclicFollow2 Then 
			iXYCyclicMode = 2
			iXYLineSide = 1
			iXYLineDirection = 2
		ElseIf sender Is RadioButtonCyclicFollow3 Then 
			iXYCyclicMode = 3
			iXYLineSide = 2
			iXYLineDirection = 1
		ElseIf sender Is RadioButtonCyclicFollow4 Then 
			iXYCyclicMode = 4
			iXYLineSide = 2
			iXYLineDirection = 2
		ElseIf sender Is RadioButtonCyclicReversal1 Then 
			iXYCyclicReverse = 1
		ElseIf sender Is RadioButtonCyclicReversal2 Then 
			iXYCyclicReverse = 2
		ElseIf sender Is RadioButtonBarType1 Then 
			' Bar types reuse the point-method and side settings. Type 3 selects point method 2
			' with side 1.
			iXYPointMethod = 1
			iXYLineSide = 1
		ElseIf sender Is RadioButtonBarType2 Then 
			iXYPointMethod = 1
			iXYLineSide = 2
		ElseIf sender Is RadioButtonBarType3 Then 
			iXYPointMethod = 2
			iXYLineSide = 1
		ElseIf sender Is RadioButtonDashedMethod1 Then 
			' Dashed and contour method buttons both write iXYDashedMethod, so the two groups
			' share one setting.
			iXYDashedMethod = 1
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonDashedMethod2 Then 
			iXYDashedMethod = 2
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonContourFollow1 Then 
			' Contour follow writes the same three variables with the same mapping as cyclic
			' follow.
			iXYCyclicMode = 1
			iXYLineSide = 1
			iXYLineDirection = 1
		ElseIf sender Is RadioButtonContourFollow2 Then 
			iXYCyclicMode = 2
			iXYLineSide = 1
			iXYLineDirection = 2
		ElseIf sender Is RadioButtonContourFollow3 Then 
			iXYCyclicMode = 3
			iXYLineSide = 2
			iXYLineDirection = 1
		ElseIf sender Is RadioButtonContourFollow4 Then 
			iXYCyclicMode = 4
			iXYLineSide = 2
			iXYLineDirection = 2
		ElseIf sender Is RadioButtonContourMethod1 Then 
			iXYDashedMethod = 1
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonContourMethod2 Then 
			iXYDashedMethod = 2
			SetOptionsTextEnabled()
		ElseIf sender Is RadioButtonRasterDirection1 Then 
			' Raster direction changes the direction first. For example, button 2 gives direction
			' 1 with side 2, while cyclic follow 2 gives side 1 with direction 2.
			iXYLineDirection = 1
			iXYLineSide = 1
		ElseIf sender Is RadioButtonRasterDirection2 Then 
			iXYLineDirection = 1
			iXYLineSide = 2
		ElseIf sender Is RadioButtonRasterDirection3 Then 
			iXYLineDirection = 2
			iXYLineSide = 1
		ElseIf sender Is RadioButtonRasterDirection4 Then 
			iXYLineDirection = 2
			iXYLineSide = 2
		ElseIf sender Is RadioButtonManualMethod1 Then 
			' Manual method 1 is the only choice that lets the user pick the auto-X option.
			iXYManualMethod = 1
			SetOptionsTextEnabled()
			GroupBoxManualAutoX.Enabled = True
		ElseIf sender Is RadioButtonManualMethod2 Then 
			iXYManualMethod = 2
			SetOptionsTextEnabled()
			' Methods 2 and 3 force auto increments to 2, check that button and lock the group.
			iXYAutoIncrements = 2
			RadioButtonManualAutoX2.Checked = True
			GroupBoxManualAutoX.Enabled = False
		ElseIf sender Is RadioButtonManualMethod3 Then 
			iXYManualMethod = 3
			SetOptionsTextEnabled()
			iXYAutoIncrements = 2
			RadioButtonManualAutoX2.Checked = True
			GroupBoxManualAutoX.Enabled = False
		ElseIf sender Is RadioButtonManualAutoX1 Then 
			iXYAutoIncrements = 1
		ElseIf sender Is RadioButtonManualAutoX2 Then 
			iXYAutoIncrements = 2
		ElseIf sender Is RadioButtonAngleUnits1 Then 
			iXYAngleUnits = 1
		ElseIf sender Is RadioButtonAngleUnits2 Then 
			iXYAngleUnits = 2
		End If
		
		' Needed so the normal path does not fall into the error handler.
		Exit Sub
ErrorHandler: 
		cLocation = "formXYSetup: RadioButtonXYOptions_Click"
		GeneralErrorHandler()
	End Sub
	
	Private Sub TextBoxColorType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxColorType.Click
		TextBoxColorType.SelectAll()
	End Sub
	
	''' <summary>
	''' Checking is skipped while iStartup is 0, while the form is hidden and when the box is empty,
	''' so clearing the box to retype is allowed. Text that is not numeric, whose myCInt and myCSng
	''' results differ, or that lies outside 1 to 100 beeps and reverts to iXYGrayScaleRange. For
	''' example, typing "0" reverts at once.
	''' </summary>
	Private Sub TextBoxColorType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxColorType.TextChanged
		If iStartup = 0 Then Exit Sub
		If Me.Visible = True And Len(TextBoxColorType.Text) > 0 And (Not IsNumeric(TextBoxColorType.Text) Or myCInt(TextBoxColorType.Text) <> myCSng(TextBoxColorType.Text) Or myCInt(TextBoxColorType.Text) < 1 Or myCInt(TextBoxColorType.Text) > 100) Then
			Beep()
			TextBoxColorType.Text = CStr(iXYGrayScaleRange)
			TextBoxColorType.SelectAll()
		End If
	End Sub
	
	Private Sub TextBoxGridLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxGridLine.Click
		TextBoxGridLine.SelectAll()
	End Sub
	
	''' <summary>
	''' Length must exceed 1 before checking, so a single digit such as "5" can be typed on the way
	''' to "50". A value outside 10 to 250, such as "300", beeps and reverts to iXYGridFilterRange.
	''' </summary>
	Private Sub TextBoxGridLine_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxGridLine.TextChanged
		If iStartup = 0 Then Exit Sub
		If Me.Visible = True And Len(TextBoxGridLine.Text) > 1 And (Not IsNumeric(TextBoxGridLine.Text) Or myCInt(TextBoxGridLine.Text) <> myCSng(TextBoxGridLine.Text) Or myCInt(TextBoxGridLine.Text) < 10 Or myCInt(TextBoxGridLine.Text) > 250) Then
			Beep()
			TextBoxGridLine.Text = CStr(iXYGridFilterRange)
			TextBoxGridLine.SelectAll()
		End If
	End Sub
	
	''' <summary>
	''' Each help button maps to one page name in cHelpPage. The name is cleared first, so a sender
	''' with no match opens nothing.
	''' </summary>
	Private Sub ButtonXYSetupOptionsHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYMainImageViewHelp.Click, _
ButtonXYColorTypeHelp.Click, _
ButtonScaleHelp.Click, ButtonScaleHelpTimeDate.Click, _
ButtonLineSideHelp.Click, ButtonLineDirectionHelp.Click, ButtonGridLineHelp.Click, ButtonLineAlgorithmHelp.Click, _
ButtonXYSpeedHelp.Click, _
ButtonMultiLineHelp.Click, _
ButtonCyclicFollowHelp.Click, ButtonCyclicReversalHelp.Click, _
ButtonBarTypeHelp.Click, _
ButtonDashedMethodHelp.Click, _
ButtonContourFollowHelp.Click, ButtonContourMethodHelp.Click, _
ButtonRasterDirectionHelp.Click, _
ButtonManualMethodHelp.Click, ButtonManualAutoXHelp.Click, _
ButtonAngleUnits.Click
		On Error GoTo ErrorHandler
		
		cHelpPage = ""
		If sender Is ButtonXYMainImageViewHelp Then cHelpPage = "HelpOptionsXYMainImageView"
		If sender Is ButtonXYColorTypeHelp Then cHelpPage = "HelpOptionsColorType"
		If sender Is ButtonScaleHelp Then cHelpPage = "HelpOptionsScale"
		If sender Is ButtonScaleHelpTimeDate Then cHelpPage = "HelpOptionsScaleTimeDate"
		If sender Is ButtonLineSideHelp Then cHelpPage = "HelpOptionsLineSide"
		If sender Is ButtonLineDirectionHelp Then cHelpPage = "HelpOptionsLineDirection"
		If sender Is ButtonGridLineHelp Then cHelpPage = "HelpOptionsGridLine"
		If sender Is ButtonLineAlgorithmHelp Then cHelpPage = "HelpOptionsLineAlgorithm"
		If sender Is ButtonXYSpeedHelp Then cHelpPage = "HelpOptionsSpeed"
		If sender Is ButtonMultiLineHelp Then cHelpPage = "HelpOptionsMultiLine"
		If sender Is ButtonCyclicFollowHelp Then cHelpPage = "HelpOptionsCyclicFollow"
		If sender Is ButtonCyclicReversalHelp Then cHelpPage = "HelpOptionsCyclicReversal"
		If sender Is ButtonBarTypeHelp Then cHelpPage = "HelpOptionsBarType"
		If sender Is ButtonDashedMethodHelp Then cHelpPage = "HelpOptionsDashedMethod"
		If sender Is ButtonContourFollowHelp Then cHelpPage = "HelpOptionsContourFollow"
		If sender Is ButtonContourMethodHelp Then cHelpPage = "HelpOptionsContourMethod"
		If sender Is ButtonRasterDirectionHelp Then cHelpPage = "HelpOptionsRasterDirection"
		If sender Is ButtonManualMethodHelp Then cHelpPage = "HelpOptionsManualMethod"
		If sender Is ButtonManualAutoXHelp Then cHelpPage = "HelpOptionsManualAutoX"
		If sender Is ButtonAngleUnits Then cHelpPage = "HelpOptionAngleUnits"
		
		If cHelpPage <> "" Then
			formXYHelp.PanelHelpOptions.Width = 600
			formXYHelp.PanelHelpOptions.Height = 465
			' Adds the frame size, the gap between outer and client size, to the panel size so the
			' client area fits the 600 by 465 panel exactly. For example, a frame adding 16 pixels
			' of width gives Width 616.
			formXYHelp.Width = formXYHelp.PanelHelpOptions.Width + (formXYHelp.Width - formXYHelp.ClientSize.Width)
			formXYHelp.Height = formXYHelp.PanelHelpOptions.Height + (formXYHelp.Height - formXYHelp.ClientSize.Height)
			formXYHelp.PanelHelpOptions.Left = 0
			formXYHelp.PanelHelpOptions.Top = 0
			' Shown modally, so this handler waits until the help form closes and then disposes
			' it. DoEvents lets pending messages run before returning.
			formXYHelp.ShowDialog()
			formXYHelp.Dispose()
			System.Windows.Forms.Application.DoEvents()
		End If
		
		Exit Sub
ErrorHandler: 
		cLocation = "formXYSetup: ButtonXYSetupOptions_Click"
		GeneralErrorHandler()
	End Sub
	
	''' <summary>
	''' Switches the form into the sample-image picker. Enter and Escape are bound to its OK and
	''' Cancel buttons, and demo image 0 is treated as 1.
	''' </summary>
	Private Sub ShowXYDemoSetup()
		On Error GoTo ErrorHandler
		
		Me.AcceptButton = ButtonXYDemoSetupOK
		Me.CancelButton = ButtonXYDemoSetupCancel
		If iXYDemoImage = 0 Then iXYDemoImage = 1
		Me.Text = "Sample Graph Image"
		
		' The panel is placed at the client origin and DoEvents lets it paint before the choice
		' buttons and highlight images are shown.
		PanelXYDemoSetup.Left = 0
		PanelXYDemoSetup.Top = 0
		PanelXYDemoSetup.Visible = True
		System.Windows.Forms.Application.DoEvents()
		
		ButtonXYDemoSetup1.Visible = True
		ButtonXYDemoSetup2.Visible = True
		ButtonXYDemoSetup3.Visible = True
		ButtonXYDemoSetup4.Visible = True
		ButtonXYDemoSetup5.Visible = True
		ButtonXYDemoSetup6.Visible = True
		PictureBoxXYDemoSetupHighlight.Visible = True
		PictureBoxXYDemoSetupUnderline.Visible = True
		ButtonXYDemoSetupOK.Visible = True
		ButtonXYDemoSetupCancel.Visible = True
		
		' DemoButtonClick runs with iDemoButton set to the stored demo image, so the picker opens
		' on the current choice.
		iDemoButton = iXYDemoImage
		DemoButtonClick()
		
		Exit Sub
ErrorHandler: 
		cLocation = "formXYSetup: ShowXYDemoSetup"
		GeneralErrorHandler()
	End Sub
End Class
