' Event handlers for a shared message form that backs several graph dialogs: scale limits, X-value
' adjustment, smoothing and derivative, least squares, and a few startup prompts. Radio-button
' clicks write the chosen option straight into shared variables such as iGraphScaleType,
' iGraphInterpolation, iGraphPriority and iGraphSmoothType. OK buttons check the text boxes in a
' fixed order and stop at the first failure with a message, leaving the form open. When the input
' passes, the parsed values are copied into shared sGraphMessage/iGraphMessage variables and
' iMessageReturnFlag1 is set before CloseFormXYMessages is called; Cancel sets the flag to 0. All
' numeric parsing goes through myCSng and myCInt, which return 0 instead of raising on bad input.
Imports System.math
Partial Public Class formXYMessages
    Inherits System.Windows.Forms.Form

#Region "Graph Scale Values"


	''' <summary>
	''' Accepts Semi-Log (X-Linear) only if every stored Y value (sYTT, indexes 1 to iXYNum) is
	''' above zero. With no points (iXYNum 0) the loop does not run and the change is accepted.
	''' </summary>
	Private Sub RadioButtonGraphScale2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphScale2.Click

		Dim iErrFlag As Single = 0
		Dim i As Integer

		For i = 1 To iXYNum
			If sYTT(i) <= 0 Then
				MessageBox.Show("The current data points in memory contains Y values that are less than or equal to zero." & vbNewLine & vbNewLine & "Scale Type cannot be changed to Semi-Log (X-Linear).", "Scale Type", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				' Clicking the radio button has already checked it, so the button matching the
				' unchanged iGraphScaleType is checked again. This puts the display back in line
				' with the stored scale type.
				If iGraphScaleType = 1 Then RadioButtonGraphScale1.Checked = True
				If iGraphScaleType = 2 Then RadioButtonGraphScale2.Checked = True
				If iGraphScaleType = 3 Then RadioButtonGraphScale3.Checked = True
				If iGraphScaleType = 4 Then RadioButtonGraphScale4.Checked = True
				' Exit For means the warning is shown once, at the first bad point, not once per
				' bad point.
				iErrFlag = 1
				Exit For
			End If
		Next

		If iErrFlag = 0 Then
			iGraphScaleType = 2
			RadioButtonGraphScale2.Checked = True
		End If

	End Sub
	''' <summary>
	''' Same pattern for Semi-Log (Y-Linear): it is refused if any stored X value (sXTT) is zero or
	''' negative.
	''' </summary>
	Private Sub RadioButtonGraphScale3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphScale3.Click

		Dim iErrFlag As Single = 0
		Dim i As Integer

		For i = 1 To iXYNum
			If sXTT(i) <= 0 Then
				MessageBox.Show("The current data points in memory contains X values that are less than or equal to zero." & vbNewLine & vbNewLine & "Scale Type cannot be changed to Semi-Log (Y-Linear)", "Scale Type", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				If iGraphScaleType = 1 Then RadioButtonGraphScale1.Checked = True
				If iGraphScaleType = 2 Then RadioButtonGraphScale2.Checked = True
				If iGraphScaleType = 3 Then RadioButtonGraphScale3.Checked = True
				If iGraphScaleType = 4 Then RadioButtonGraphScale4.Checked = True
				iErrFlag = 1
				Exit For
			End If
		Next

		If iErrFlag = 0 Then
			iGraphScaleType = 3
			RadioButtonGraphScale3.Checked = True
		End If

	End Sub
	''' <summary>
	''' Log-Log needs both coordinates of every point above zero, so a single point with X or Y of
	''' zero or less blocks the change.
	''' </summary>
	Private Sub RadioButtonGraphScale4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphScale4.Click

		Dim iErrFlag As Single = 0
		Dim i As Integer

		For i = 1 To iXYNum
			If sXTT(i) <= 0 Or sYTT(i) <= 0 Then
				MessageBox.Show("The current data points in memory contains X or Y values that are less than or equal to zero." & vbNewLine & vbNewLine & "Scale Type cannot be changed to Log-Log (X-Linear).", "Scale Type", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				If iGraphScaleType = 1 Then RadioButtonGraphScale1.Checked = True
				If iGraphScaleType = 2 Then RadioButtonGraphScale2.Checked = True
				If iGraphScaleType = 3 Then RadioButtonGraphScale3.Checked = True
				If iGraphScaleType = 4 Then RadioButtonGraphScale4.Checked = True
				iErrFlag = 1
				Exit For
			End If
		Next

		If iErrFlag = 0 Then
			iGraphScaleType = 4
			RadioButtonGraphScale4.Checked = True
		End If

	End Sub
	''' <summary>
	''' The checks run in order (empty, non-numeric, decimal separator, log positivity, direction)
	''' and only the first failure is reported. For example, X min 5 and X max 1 with
	''' iGraphDirectionX = 1 fails the Low to High check.
	''' </summary>
	Private Sub ButtonGraphScaleOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphScaleOK.Click

		'X and Y Min/Max
		If Trim(TextBoxScale1.Text) = "" Or Trim(TextBoxScale2.Text) = "" Or Trim(TextBoxScale3.Text) = "" Or Trim(TextBoxScale4.Text) = "" Then
			MessageBox.Show("A value must be entered for both X and Y.", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf Not IsNumeric(TextBoxScale1.Text) Or Not IsNumeric(TextBoxScale2.Text) Or Not IsNumeric(TextBoxScale3.Text) Or Not IsNumeric(TextBoxScale4.Text) Then
			MessageBox.Show("The values entered must only contain numeric data.", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		ElseIf iNumberFormat = 0 And (TextBoxScale1.Text.Contains(",") Or TextBoxScale2.Text.Contains(",") Or TextBoxScale3.Text.Contains(",") Or TextBoxScale4.Text.Contains(",")) Then
			MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbNewLine & vbNewLine & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iNumberFormat = 1 And (TextBoxScale1.Text.Contains(".") Or TextBoxScale2.Text.Contains(".") Or TextBoxScale3.Text.Contains(".") Or TextBoxScale4.Text.Contains(".")) Then
			MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbNewLine & vbNewLine & "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iGraphScaleType = 2 And (myCSng(TextBoxScale3.Text) <= 0 Or myCSng(TextBoxScale4.Text) <= 0) Then
			MessageBox.Show("The current graph Y scale is set to logarithmic." & vbNewLine & vbNewLine & "Y values must be greater than zero.", "Log Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iGraphScaleType = 3 And (myCSng(TextBoxScale1.Text) <= 0 Or myCSng(TextBoxScale2.Text) <= 0) Then
			MessageBox.Show("The current graph X scale is set to logarithmic." & vbNewLine & vbNewLine & "X values must be greater than zero.", "Log Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iGraphScaleType = 4 And (myCSng(TextBoxScale1.Text) <= 0 Or myCSng(TextBoxScale2.Text) <= 0 Or myCSng(TextBoxScale3.Text) <= 0 Or myCSng(TextBoxScale4.Text) <= 0) Then
			MessageBox.Show("The current graph X and Y scale are set to logarithmic." & vbNewLine & vbNewLine & "X values and Y values must be greater than zero.", "Log Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iGraphDirectionX = 1 And myCSng(TextBoxScale1.Text) >= myCSng(TextBoxScale2.Text) Then
			MessageBox.Show("The current X Direction is Low to High." & vbNewLine & vbNewLine & "The value for X min must be less than the value for X max.", "Graph Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iGraphDirectionX = 2 And myCSng(TextBoxScale1.Text) <= myCSng(TextBoxScale2.Text) Then
			MessageBox.Show("The current X Direction is High to Low." & vbNewLine & vbNewLine & "The value for X min must be greater than the value for X max.", "Graph Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iGraphDirectionY = 1 And myCSng(TextBoxScale3.Text) >= myCSng(TextBoxScale4.Text) Then
			MessageBox.Show("The current Y Direction is Low to High." & vbNewLine & vbNewLine & "The value for Y min must be less than the value for Y max.", "Graph Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iGraphDirectionY = 2 And myCSng(TextBoxScale3.Text) <= myCSng(TextBoxScale4.Text) Then
			MessageBox.Show("The current Y Direction is High to Low." & vbNewLine & vbNewLine & "The value for Y min must be greater than the value for Y max.", "Graph Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Else
			' Boxes 1 to 4 hold X min, X max, Y min and Y max. They are stored only after every
			' check has passed, and flag 1 marks the limits as accepted.
			sGraphMessageValueX1 = myCSng(TextBoxScale1.Text)
			sGraphMessageValueX2 = myCSng(TextBoxScale2.Text)
			sGraphMessageValueY1 = myCSng(TextBoxScale3.Text)
			sGraphMessageValueY2 = myCSng(TextBoxScale4.Text)
			iMessageReturnFlag1 = 1
			CloseFormXYMessages()
		End If

	End Sub
	Private Sub ButtonGraphScaleFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphScaleFull.Click

		' Flag 2 means "full scale". No limits are read from the text boxes in that case.
		iMessageReturnFlag1 = 2
		Me.CloseFormXYMessages()

	End Sub
	Private Sub ButtonGraphScaleCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphScaleCancel.Click

		iMessageReturnFlag1 = 0
		Me.CloseFormXYMessages()

	End Sub

#End Region

#Region "Graph Adjust Line"


	Private Sub RadioButtonGraphAdjust1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphAdjust1.Click

		iGraphInterpolation = 1

	End Sub
	Private Sub RadioButtonGraphAdjust2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphAdjust2.Click

		iGraphInterpolation = 2

	End Sub
	''' <summary>
	''' Priority 1 makes the X increment (box 3) the input and the point count (box 4) the derived
	''' value. Priority 2 swaps the roles, so only the input box is enabled.
	''' </summary>
	Private Sub RadioButtonGraphAdjust3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphAdjust3.Click

		iGraphPriority = 1
		TextBoxAdjust3.Enabled = True
		TextBoxAdjust4.Enabled = False

	End Sub
	Private Sub RadioButtonGraphAdjust4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphAdjust4.Click

		iGraphPriority = 2
		TextBoxAdjust3.Enabled = False
		TextBoxAdjust4.Enabled = True

	End Sub
	''' <summary>
	''' One handler for all four adjust boxes. It keeps the increment and the point count consistent
	''' with X Start and X End.
	''' </summary>
	Private Sub TextBoxAdjust_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
	TextBoxAdjust1.TextChanged, _
	TextBoxAdjust2.TextChanged, _
	TextBoxAdjust3.TextChanged, _
	TextBoxAdjust4.TextChanged

		On Error GoTo TextBoxAdjust_TextChanged_Error

		' Nothing is recomputed while iStartup is 0.
		If iStartup = 0 Then Exit Sub

		If iGraphPriority = 1 Then
			' myCSng turns non-numeric text into 0, so a box counts as filled only if it converts
			' to a non-zero value or is exactly "0". For example, "abc" gives 0 and is not "0", so
			' no recalculation happens.
			If (Not myCSng(TextBoxAdjust1.Text) = 0 Or TextBoxAdjust1.Text = "0") And _
			   (Not myCSng(TextBoxAdjust2.Text) = 0 Or TextBoxAdjust2.Text = "0") And _
			   (Not myCSng(TextBoxAdjust3.Text) = 0 Or TextBoxAdjust3.Text = "0") Then
				' Writing box 4 below raises TextChanged again on this same handler. The cached
				' sAdjustTemp values then match, so the second call changes nothing instead of
				' recomputing repeatedly.
				If sAdjustTemp1 <> myCSng(TextBoxAdjust1.Text) Or sAdjustTemp2 <> myCSng(TextBoxAdjust2.Text) Or sAdjustTemp3 <> myCSng(TextBoxAdjust3.Text) Then
					sAdjustTemp1 = myCSng(TextBoxAdjust1.Text)
					sAdjustTemp2 = myCSng(TextBoxAdjust2.Text)
					sAdjustTemp3 = myCSng(TextBoxAdjust3.Text)
					' The increment must be non-zero before dividing by it.
					If Not myCSng(TextBoxAdjust3.Text) = 0 Then
						' Number of points = (end - start) / increment + 1, rounded by CInt. Start
						' 0, end 10, increment 2.5 gives 4 + 1 = 5. An increment of 3 gives 3.33,
						' which rounds to 3, plus 1 = 4.
						TextBoxAdjust4.Text = CStr(CInt((myCSng(TextBoxAdjust2.Text) - myCSng(TextBoxAdjust1.Text)) / myCSng(TextBoxAdjust3.Text)) + 1)
					End If
				End If
			End If
		End If

		If iGraphPriority = 2 Then
			If (Not myCSng(TextBoxAdjust1.Text) = 0 Or TextBoxAdjust1.Text = "0") And _
			   (Not myCSng(TextBoxAdjust2.Text) = 0 Or TextBoxAdjust2.Text = "0") And _
			   myCSng(TextBoxAdjust4.Text) > 0 Then
				' Same re-entry guard as above, using sAdjustTemp4 for the point count. This is
				' needed because writing box 3 raises TextChanged again.
				If sAdjustTemp1 <> myCSng(TextBoxAdjust1.Text) Or sAdjustTemp2 <> myCSng(TextBoxAdjust2.Text) Or sAdjustTemp4 <> myCSng(TextBoxAdjust4.Text) Then
					sAdjustTemp1 = myCSng(TextBoxAdjust1.Text)
					sAdjustTemp2 = myCSng(TextBoxAdjust2.Text)
					sAdjustTemp4 = myCSng(TextBoxAdjust4.Text)
					If myCSng(TextBoxAdjust4.Text) > 1 Then
						' Increment = (end - start) / (points - 1). Start 0, end 10 with 5 points
						' gives 10 / 4 = 2.5. The check above for more than 1 point keeps the
						' divisor from being zero.
						TextBoxAdjust3.Text = CStr((myCSng(TextBoxAdjust2.Text) - myCSng(TextBoxAdjust1.Text)) / (myCInt(TextBoxAdjust4.Text) - 1))
					End If
				End If
			End If
		End If

		Exit Sub

' Any runtime error in the handler comes here. cLocation is set so GeneralErrorHandler can name
' this handler.
TextBoxAdjust_TextChanged_Error:

		cLocation = "formXYMessages: TextBoxAdjust_TextChanged"
		GeneralErrorHandler()

	End Sub
	Private Sub ButtonGraphAdjustOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphAdjustOK.Click

		' The new points are added to the iXYNum points already stored, and the total must fit in
		' iXYMaxNum. For example, 500 new plus 200 existing against a maximum of 600 is refused.
		' This runs before the empty and numeric checks, and myCInt gives 0 for blank or bad text.
		If myCInt(TextBoxAdjust4.Text) + iXYNum > iXYMaxNum Then
			MessageBox.Show("There will be too many data points in the adjusted data file. Choose a larger X Increment or different X Start and X End values.", "Adjust X Values", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		ElseIf Trim(TextBoxAdjust1.Text) = "" Or Trim(TextBoxAdjust2.Text) = "" Or Trim(TextBoxAdjust3.Text) = "" Or Trim(TextBoxAdjust4.Text) = "" Then
			MessageBox.Show("A value must be entered for X Start, X End, X Increments, and New # of Data Points.", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf Not IsNumeric(TextBoxAdjust1.Text) Or Not IsNumeric(TextBoxAdjust2.Text) Or Not IsNumeric(TextBoxAdjust3.Text) Or Not IsNumeric(TextBoxAdjust4.Text) Then
			MessageBox.Show("The values entered must only contain numeric data.", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		ElseIf iNumberFormat = 0 And (TextBoxAdjust1.Text.Contains(",") Or TextBoxAdjust2.Text.Contains(",") Or TextBoxAdjust3.Text.Contains(",") Or TextBoxAdjust4.Text.Contains(",")) Then
			MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbNewLine & vbNewLine & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf iNumberFormat = 1 And (TextBoxAdjust1.Text.Contains(".") Or TextBoxAdjust2.Text.Contains(".") Or TextBoxAdjust3.Text.Contains(".") Or TextBoxAdjust4.Text.Contains(".")) Then
			MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbNewLine & vbNewLine & "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf (iGraphScaleType = 3 Or iGraphScaleType = 4) And (myCSng(TextBoxAdjust1.Text) <= 0 Or myCSng(TextBoxAdjust2.Text) <= 0) Then
			MessageBox.Show("The current graph X scale is set to logarithmic." & vbNewLine & vbNewLine & "X Start and X End values must be greater than zero.", "Log Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf myCSng(TextBoxAdjust1.Text) < myCSng(LabelGraphAdjust2.Text) Then
			MessageBox.Show("The value for X Start must be greater than or equal to X min.", "X Value", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf myCSng(TextBoxAdjust2.Text) > myCSng(LabelGraphAdjust5.Text) Then
			MessageBox.Show("The value for X End must be less than or equal to X max.", "X Value", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf myCSng(TextBoxAdjust1.Text) = myCSng(TextBoxAdjust2.Text) Then
			MessageBox.Show("The value for X Start cannot equal the value for X End.", "X Value", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf myCSng(TextBoxAdjust3.Text) <= 0 Then
			MessageBox.Show("The value for X Increment must be greater than 0.", "X Increment", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf myCSng(TextBoxAdjust4.Text) <= 1 Then
			MessageBox.Show("The new number of data point must be greater than 1.", "Number of Points", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Else
			' Start, end, increment, count and the rounding choice (the combo's SelectedIndex) are
			' stored together, and flag 1 marks them as accepted.
			sGraphMessageValueX1 = myCSng(TextBoxAdjust1.Text)
			sGraphMessageValueX2 = myCSng(TextBoxAdjust2.Text)
			sGraphMessageValueStep = myCSng(TextBoxAdjust3.Text)
			iGraphMessageValueNum = myCInt(TextBoxAdjust4.Text)
			iGraphMessageRounding = ComboBoxGraphAdjust.SelectedIndex
			iMessageReturnFlag1 = 1
			CloseFormXYMessages()
		End If

	End Sub
	Private Sub ButtonGraphAdjustCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphAdjustCancel.Click

		iMessageReturnFlag1 = 0
		Me.CloseFormXYMessages()

	End Sub

#End Region

	
	
#Region "Graph Smooth and Derivative"

	Private Sub RadioButtonGraphSmoothDeriv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphSmoothDeriv1.Click

		iGraphSmoothType = 1

	End Sub
	Private Sub RadioButtonGraphSmoothDeriv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphSmoothDeriv2.Click

		iGraphSmoothType = 2

	End Sub
	Private Sub RadioButtonGraphSmoothDeriv3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphSmoothDeriv3.Click

		iGraphSmoothType = 3

	End Sub
	Private Sub RadioButtonGraphSmoothDeriv4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphSmoothDeriv4.Click

		iGraphDerivativeType = 1

	End Sub
	Private Sub RadioButtonGraphSmoothDeriv5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphSmoothDeriv5.Click

		iGraphDerivativeType = 2

	End Sub
	Private Sub RadioButtonGraphSmoothDeriv6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphSmoothDeriv6.Click

		iGraphDerivativeType = 3

	End Sub
	Private Sub RadioButtonGraphSmoothDeriv7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphSmoothDeriv7.Click

		iGraphDerivativeType = 4

	End Sub
	''' <summary>
	''' cSmoothChoice selects which rule applies. The combo index stands for the n-point size: an
	''' index below 1 is refused for smooth type 3, and below 3 for derivative type 4. An index of
	''' -1 (nothing selected) also fails both checks.
	''' </summary>
	Private Sub ButtonGraphSmoothDerivOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphSmoothDerivOK.Click

		If cSmoothChoice = "Smooth" And iGraphSmoothType = 3 And ComboBoxGraphSmoothDeriv.SelectedIndex < 1 Then
			MessageBox.Show("The n-Point Smoothing value must be greater than 5 for a Weighted Quartic Quintic Smooth.", "Smooth Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
		ElseIf cSmoothChoice = "Derivative" And iGraphDerivativeType = 4 And ComboBoxGraphSmoothDeriv.SelectedIndex < 3 Then
			MessageBox.Show("The n-Point Smoothing value must be greater than 9 for a 2nd Derivative Weighted Quadratic Cubic Smooth.", "Derivative Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Else
			' The combo's index is stored, not the number of points it shows.
			iGraphSmoothNumber = ComboBoxGraphSmoothDeriv.SelectedIndex
			iMessageReturnFlag1 = 1
			CloseFormXYMessages()
		End If

	End Sub
	Private Sub ButtonGraphSmoothDerivCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphSmoothDerivCancel.Click

		iMessageReturnFlag1 = 0
		Me.CloseFormXYMessages()

	End Sub

#End Region

	
#Region "Graph Least Squares"


	''' <summary>
	''' iGraphLeastFit takes the values 0, 1 and 2 for the three radio buttons. OK sends no other
	''' values back.
	''' </summary>
	Private Sub RadioButtonGraphLeast1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphLeast1.Click

		iGraphLeastFit = 0

	End Sub
	Private Sub RadioButtonGraphLeast2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphLeast2.Click

		iGraphLeastFit = 1

	End Sub
	Private Sub RadioButtonGraphLeast3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonGraphLeast3.Click

		iGraphLeastFit = 2

	End Sub
	Private Sub ButtonGraphLeastOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphLeastOK.Click

		iMessageReturnFlag1 = 1
		Me.CloseFormXYMessages()

	End Sub
	Private Sub ButtonGraphLeastCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphLeastCancel.Click

		iMessageReturnFlag1 = 0
		Me.CloseFormXYMessages()

	End Sub

#End Region

#Region "Main CD Copy Protection Input"

	''' <summary>
	''' Only the return flag differs between these two buttons: 1 for Retry and 0 for the other
	''' button.
	''' </summary>
	Private Sub ButtonMainCDRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMainCDRetry.Click

		iMessageReturnFlag1 = 1
		Me.CloseFormXYMessages()

	End Sub

	Private Sub ButtonMainCDByPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMainCDByPass.Click

		iMessageReturnFlag1 = 0
		Me.CloseFormXYMessages()

	End Sub

#End Region

#Region "Main Bypass Authorization Code"

	Private Sub ButtonMainBypassOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMainBypassOK.Click

		iMessageReturnFlag1 = 1
		' The text of TextBoxMainBypass2 is copied into cMainMessageValue3 only on OK, together
		' with flag 1. Cancel leaves cMainMessageValue3 untouched.
		cMainMessageValue3 = TextBoxMainBypass2.Text
		Me.CloseFormXYMessages()

	End Sub
	Private Sub ButtonMainBypassCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMainBypassCancel.Click

		iMessageReturnFlag1 = 0
		Me.CloseFormXYMessages()

	End Sub

#End Region

#Region "Startup OK"


	''' <summary>
	''' iMessageReturnFlag1 is not set here before the form closes.
	''' </summary>
	Private Sub ButtonStartupGraphHelpOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStartupGraphHelpOK.Click

		Me.CloseFormXYMessages()

	End Sub

#End Region

	
#Region "My Conversion Functions"

	'my CSng Function
	Private Function myCSng(ByVal myNumber As Object) As Single

		' A conversion error jumps to myCSngError, which returns 0 and shows the error text.
		On Error GoTo myCSngError

		' Non-numeric input returns 0 without any message. A 0 result can therefore mean either a
		' real zero or unusable text, which is why callers test for "0" separately.
		If IsNumeric(myNumber) Then
			myCSng = CSng(myNumber)
		Else
			myCSng = 0
		End If

		Exit Function

myCSngError:

		myCSng = 0
		' The message box caption is whatever cLocation currently holds. Err.Clear resets the
		' error state after the message is shown.
		If Err.Number Then
			cMessage = "A single precision conversion problem of type..." & vbNewLine & "   ' " & Err.Description & "'" & vbNewLine & vbNewLine & "occurred in module... " & vbNewLine & "   'formXYMessages: myCSng'" & vbNewLine & vbNewLine & vbNewLine & "Please contact customer support if this error persists:" & vbNewLine & vbNewLine & "Example Graph Software, Inc." & vbNewLine & "Tel: 1-555-010-0000 (U.S.A)" & vbNewLine & "E-mail: support@graphsoftware.example"
			MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
			Err.Clear()
		End If

	End Function

	'my CInt Function
	Private Function myCInt(ByVal myNumber As Object) As Integer

		On Error GoTo myCIntError

		If IsNumeric(myNumber) Then
			' The value is range-checked as a Single before CInt so that an out-of-range number
			' returns 0 instead of overflowing. For example, "3E10" passes IsNumeric but gives 0.
			If CSng(myNumber) > -2147483648.0! And CSng(myNumber) < 2147483647 Then
				' CInt rounds to the nearest integer, with halves going to the even neighbour, so
				' "2.5" gives 2 and "3.5" gives 4.
				myCInt = CInt(myNumber)
			Else
				myCInt = 0
			End If
		Else
			myCInt = 0
		End If

		Exit Function

myCIntError:

		myCInt = 0
		' Same error path as myCSng: 0 is returned, the error text is shown, and the error state
		' is cleared.
		If Err.Number Then
			cMessage = "An integer conversion problem of type..." & vbNewLine & "   ' " & Err.Description & "'" & vbNewLine & vbNewLine & "occurred in module... " & vbNewLine & "   'formXYMessages: myCInt'" & vbNewLine & vbNewLine & vbNewLine & "Please contact customer support if this error persists:" & vbNewLine & vbNewLine & "Example Graph Software, Inc." & vbNewLine & "Tel: 1-555-010-0000 (U.S.A)" & vbNewLine & "E-mail: support@graphsoftware.example"
			MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
			Err.Clear()
		End If

	End Function

#End Region

End Class
