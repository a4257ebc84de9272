' Handles part of the XY setup screen: entering polar (r, Theta) values for dropped setup icons,
' switching every setup icon between its normal and greyed-out image, and showing two modal panels
' of formXYMessages. DSInputScalePolar uses pbSender (the icon just moved) and the stored pixel
' positions of the Origin and the two RTheta icons. It rejects coincident placements, then prompts
' for r and Theta and writes the pair into column 2 of GridXYSetup. DSBarConvert and DSAccept size
' a panel, set cMessagePage, show the form modally and dispose it. Each error handler sets
' cLocation to its routine's name before calling GeneralErrorHandler.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Y position above 0 is how this routine tells that an icon has been placed. Setting both
    ''' coordinates back to 0 undoes the placement of whichever icon pbSender names, while the icon
    ''' it collided with keeps its position.
    ''' </summary>
    Private Sub DSInputScalePolar()

        On Error GoTo ErrorHandler

        If bTutorialFlag Then formTutorial.Visible = False

        ' Cleared first so that, if no InputBox branch below runs (for example, the sender's
        ' position is 0, 0), the empty-input test at the r prompt exits the routine.
        cInput = ""
        ' Conflicts are only tested when both icons have been placed. Only an exact pixel match on
        ' both X and Y counts as the same location.
        If iYPosOrigin > 0 And iYPosRTheta1 > 0 Then
            If pbSender Is IconOrigin And (iXPosOrigin = iXPosRTheta1 And iYPosOrigin = iYPosRTheta1) Then
                MessageBox.Show("The (r, " & Chr(216) & ") location cannot be the same as the Origin location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                iXPosOrigin = 0
                iYPosOrigin = 0
                Exit Sub
            ElseIf pbSender Is IconRTheta1 And (iXPosOrigin = iXPosRTheta1 And iYPosOrigin = iYPosRTheta1) Then
                MessageBox.Show("The (r, " & Chr(216) & ") location cannot be the same as the Origin location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                iXPosRTheta1 = 0
                iYPosRTheta1 = 0
                Exit Sub
            End If
        End If
        If iYPosOrigin > 0 And iYPosRTheta2 > 0 Then
            If pbSender Is IconOrigin And (iXPosOrigin = iXPosRTheta2 And iYPosOrigin = iYPosRTheta2) Then
                MessageBox.Show("The (r, " & Chr(216) & ") location cannot be the same as the Origin location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                iXPosOrigin = 0
                iYPosOrigin = 0
                Exit Sub
            ElseIf pbSender Is IconRTheta2 And (iXPosOrigin = iXPosRTheta2 And iYPosOrigin = iYPosRTheta2) Then
                MessageBox.Show("The (r, " & Chr(216) & ") location cannot be the same as the Origin location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                iXPosRTheta2 = 0
                iYPosRTheta2 = 0
                Exit Sub
            End If
        End If
        ' The two polar points may not coincide either. Only the point that was just moved is
        ' cleared.
        If iYPosRTheta1 > 0 And iYPosRTheta2 > 0 Then
            If pbSender Is IconRTheta1 And (iXPosRTheta1 = iXPosRTheta2 And iYPosRTheta1 = iYPosRTheta2) Then
                MessageBox.Show("This (r, " & Chr(216) & ") location cannot be the same as the other (r, " & Chr(216) & ") location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                iXPosRTheta1 = 0
                iYPosRTheta1 = 0
                Exit Sub
            ElseIf pbSender Is IconRTheta2 And (iXPosRTheta1 = iXPosRTheta2 And iYPosRTheta1 = iYPosRTheta2) Then
                MessageBox.Show("This (r, " & Chr(216) & ") location cannot be the same as the other (r, " & Chr(216) & ") location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                iXPosRTheta2 = 0
                iYPosRTheta2 = 0
                Exit Sub
            End If
        End If
        ' The Origin has no values to enter, so once it has passed the conflict checks there is
        ' nothing more to do.
        If pbSender Is IconOrigin Then Exit Sub

' Every rejected entry below jumps back here, so the user is prompted again until they give a
' valid r or cancel.
Ask4Rvalue:
        If (pbSender Is IconRTheta1 And (iXPosRTheta1 <> 0 Or iYPosRTheta1 <> 0)) Then
            ' When the cell already holds text, such as a previous "(r, Theta)" pair, it is
            ' replaced with the stored r so the InputBox default shows a bare number. An empty
            ' cell stays empty on first entry. Because the cell has now been overwritten,
            ' cancelling leaves it showing just r, and the stored values are kept.
            If GridXYSetup.Item(2, iIconRTheta1Row - 1).Value <> "" Then GridXYSetup.Item(2, iIconRTheta1Row - 1).Value = CStr(sXValRTheta1)
            cInput = InputBox("Enter the value of r (distance from Origin)...", "Enter/Edit Polar Setup Values", Me.GridXYSetup.Item(2, iIconRTheta1Row - 1).Value)
        End If
        If (pbSender Is IconRTheta2 And (iXPosRTheta2 <> 0 Or iYPosRTheta2 <> 0)) Then
            If GridXYSetup.Item(2, iIconRTheta2Row - 1).Value <> "" Then GridXYSetup.Item(2, iIconRTheta2Row - 1).Value = CStr(sXValRTheta2)
            cInput = InputBox("Enter the value of r (distance from Origin)...", "Enter/Edit Polar Setup Values", Me.GridXYSetup.Item(2, iIconRTheta2Row - 1).Value)
        End If
        ' InputBox returns an empty string on Cancel. If the grid cell is still empty, the point
        ' was never given values, so its position and both values are reset to 0 and the icon
        ' counts as unplaced.
        If Trim(cInput) = "" Then
            If pbSender Is IconRTheta1 And GridXYSetup.Item(2, iIconRTheta1Row - 1).Value = "" Then
                iXPosRTheta1 = 0
                iYPosRTheta1 = 0
                sXValRTheta1 = 0
                sYValRTheta1 = 0
            End If
            If pbSender Is IconRTheta2 And GridXYSetup.Item(2, iIconRTheta2Row - 1).Value = "" Then
                iXPosRTheta2 = 0
                iYPosRTheta2 = 0
                sXValRTheta2 = 0
                sYValRTheta2 = 0
            End If
            Exit Sub
        End If
        If Not IsNumeric(cInput) Then
            MessageBox.Show("The value entered must only contain numeric data.", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Ask4Rvalue
        End If
        ' iNumberFormat 0 expects a period as the decimal mark and 1 expects a comma. Input
        ' containing the other convention's separator is rejected before it is converted by
        ' myCSng.
        If iNumberFormat = 0 And cInput.Contains(",") Then
            MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbNewLine & vbNewLine & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GoTo Ask4Rvalue
        End If
        If iNumberFormat = 1 And cInput.Contains(".") Then
            MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbNewLine & vbNewLine & "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GoTo Ask4Rvalue
        End If
        ' r must be strictly positive: an entry of 0 or -2 is rejected and asked for again, while
        ' 0.5 is accepted.
        If (myCSng(cInput) <= 0) Then
            MessageBox.Show("The r value must be greater than 0.", "r Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Ask4Rvalue
        End If
        ' r is stored in the point's X-value field; Theta goes into the Y-value field below.
        If pbSender Is IconRTheta1 Then
            sXValRTheta1 = myCSng(cInput)
        End If
        If pbSender Is IconRTheta2 Then
            sXValRTheta2 = myCSng(cInput)
        End If

' cInput is reset here so the r just accepted cannot pass the empty-input test of the Theta
' prompt.
Ask4Thetavalue:
        cInput = ""
        If (pbSender Is IconRTheta1 And (iXPosRTheta1 <> 0 Or iYPosRTheta1 <> 0)) Then
            ' Same default-value trick as for r: a non-empty cell (now holding r) is replaced with
            ' the stored Theta before prompting.
            If GridXYSetup.Item(2, iIconRTheta1Row - 1).Value <> "" Then GridXYSetup.Item(2, iIconRTheta1Row - 1).Value = CStr(sYValRTheta1)
            ' iXYAngleUnits 1 selects degrees and 2 selects radians. For any other value, cMessage
            ' keeps whatever text it last held.
            If iXYAngleUnits = 1 Then cMessage = "Enter the value of Theta (angle from Origin)..." & vbNewLine & vbNewLine & "Degrees: 0 - 360"
            If iXYAngleUnits = 2 Then cMessage = "Enter the value of Theta (angle from Origin)..." & vbNewLine & vbNewLine & "Radians: 0 - 6.283185"
            cInput = InputBox(cMessage, "Enter/Edit Polar Setup Values", Me.GridXYSetup.Item(2, iIconRTheta1Row - 1).Value)
        End If
        If (pbSender Is IconRTheta2 And (iXPosRTheta2 <> 0 Or iYPosRTheta2 <> 0)) Then
            If GridXYSetup.Item(2, iIconRTheta2Row - 1).Value <> "" Then GridXYSetup.Item(2, iIconRTheta2Row - 1).Value = CStr(sYValRTheta2)
            If iXYAngleUnits = 1 Then cMessage = "Enter the value of Theta (angle from Origin)..." & vbNewLine & vbNewLine & "Degrees: 0 - 360"
            If iXYAngleUnits = 2 Then cMessage = "Enter the value of Theta (angle from Origin)..." & vbNewLine & vbNewLine & "Radians: 0 - 6.283185"
            cInput = InputBox(cMessage, "Enter/Edit Polar Setup Values", Me.GridXYSetup.Item(2, iIconRTheta2Row - 1).Value)
        End If
        ' Cancelling at the Theta prompt on a first entry (empty cell) clears the point
        ' completely, including the r accepted above. When editing, the cell is not empty, so the
        ' old Theta is kept but the new r has already been stored.
        If Trim(cInput) = "" Then
            If pbSender Is IconRTheta1 And GridXYSetup.Item(2, iIconRTheta1Row - 1).Value = "" Then
                iXPosRTheta1 = 0
                iYPosRTheta1 = 0
                sXValRTheta1 = 0
                sYValRTheta1 = 0
            End If
            If pbSender Is IconRTheta2 And GridXYSetup.Item(2, iIconRTheta2Row - 1).Value = "" Then
                iXPosRTheta2 = 0
                iYPosRTheta2 = 0
                sXValRTheta2 = 0
                sYValRTheta2 = 0
            End If
            Exit Sub
        End If
        If Not IsNumeric(cInput) Then
            MessageBox.Show("The value entered must only contain numeric data.", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Ask4Thetavalue
        End If
        If iNumberFormat = 0 And cInput.Contains(",") Then
            MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbNewLine & vbNewLine & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GoTo Ask4Thetavalue
        End If
        If iNumberFormat = 1 And cInput.Contains(".") Then
            MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbNewLine & vbNewLine & "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GoTo Ask4Thetavalue
        End If
        ' The accepted range is 0 inclusive up to a full turn exclusive. In degrees, 0 and 359.9
        ' pass but 360 fails. In radians, 6.28 passes but 6.3 fails.
        If myCSng(cInput) < 0 Then
            MessageBox.Show("The Theta value must be greater than or equal to 0 (all angle values are positive).", "Theta Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Ask4Thetavalue
        End If
        If iXYAngleUnits = 1 And myCSng(cInput) >= 360 Then
            MessageBox.Show("The Theta value must be less than 360 degrees.", "Theta Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Ask4Thetavalue
        End If
        If iXYAngleUnits = 2 And myCSng(cInput) >= 6.283185 Then
            MessageBox.Show("The Theta value must be less than 2 pi (6.283185) radians.", "Theta Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Ask4Thetavalue
        End If
        ' Once both values are valid, the cell shows them as a pair, e.g. r = 5 and Theta = 30
        ' become "(5, 30)". Trim converts each Single to text in the current number format.
        If pbSender Is IconRTheta1 Then
            sYValRTheta1 = myCSng(cInput)
            GridXYSetup.Item(2, iIconRTheta1Row - 1).Value = "(" & Trim(sXValRTheta1) & ", " & Trim(sYValRTheta1) & ")"
        End If
        If pbSender Is IconRTheta2 Then
            sYValRTheta2 = myCSng(cInput)
            GridXYSetup.Item(2, iIconRTheta2Row - 1).Value = "(" & Trim(sXValRTheta2) & ", " & Trim(sYValRTheta2) & ")"
        End If

        ' Keeps normal completion from running into the error handler.
        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSInputScalePolar"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Disables every setup icon and swaps in the alternate image ending in 2. When iXYScanModeType
    ''' is 2, the ULim and LLim icons are disabled but keep their current image. The pause bars and
    ''' divider, which DSIconEnable re-enables, are left as they are here. The relocate menu item is
    ''' shown only while the icons are disabled.
    ''' </summary>
    Private Sub DSIconDisable()
        mnuXYSlideAllAxisSetupIcons.Enabled = False
        IconColor.Enabled = False
        IconColor.Image = My.Resources.Resources.xySetupIconColor2
        IconData.Enabled = False
        IconData.Image = My.Resources.Resources.xySetupIconData2
        IconGrid.Enabled = False
        IconGrid.Image = My.Resources.Resources.xySetupIconGrid2
        IconXmin.Enabled = False
        IconXmin.Image = My.Resources.Resources.xySetupIconXmin2
        IconXmax.Enabled = False
        IconXmax.Image = My.Resources.Resources.xySetupIconXmax2
        IconYmin.Enabled = False
        IconYmin.Image = My.Resources.Resources.xySetupIconYmin2
        IconYmax.Enabled = False
        IconYmax.Image = My.Resources.Resources.xySetupIconYmax2
        IconOrigin.Enabled = False
        IconOrigin.Image = My.Resources.Resources.xySetupIconOrigin2
        IconRTheta1.Enabled = False
        IconRTheta1.Image = My.Resources.Resources.xySetupIconRTheta2
        IconRTheta2.Enabled = False
        IconRTheta2.Image = My.Resources.Resources.xySetupIconRTheta2
        IconULim.Enabled = False
        ' The image swap is skipped only in scan mode type 2; the Enabled change above applies in
        ' every mode.
        If iXYScanModeType <> 2 Then IconULim.Image = My.Resources.Resources.xySetupIconULim2
        IconLLim.Enabled = False
        If iXYScanModeType <> 2 Then IconLLim.Image = My.Resources.Resources.xySetupIconLLim2
        IconFlat.Enabled = False
        IconFlat.Image = My.Resources.Resources.xySetupIconFlat2
        IconFlatGrid.Enabled = False
        IconFlatGrid.Image = My.Resources.Resources.xySetupIconFlatGrid2
        IconLLeft.Enabled = False
        IconLLeft.Image = My.Resources.Resources.xySetupIconLLeft2
        IconURight.Enabled = False
        IconURight.Image = My.Resources.Resources.xySetupIconURight2
        IconBegin.Enabled = False
        IconBegin.Image = My.Resources.Resources.xySetupIconBegin2
        IconEnd.Enabled = False
        IconEnd.Image = My.Resources.Resources.xySetupIconEnd2

        mnuXYRelocateSetupIcons.Visible = True

    End Sub

    ''' <summary>
    ''' Reverses DSIconDisable: re-enables each icon and restores its normal image. Unlike the
    ''' disable routine, ULim and LLim get their normal image whatever the scan mode, and the ten
    ''' pause bars and the divider are also enabled.
    ''' </summary>
    Private Sub DSIconEnable()
        mnuXYSlideAllAxisSetupIcons.Enabled = True
        IconColor.Enabled = True
        IconColor.Image = My.Resources.Resources.xySetupIconColor
        IconData.Enabled = True
        IconData.Image = My.Resources.Resources.xySetupIconData
        IconGrid.Enabled = True
        IconGrid.Image = My.Resources.Resources.xySetupIconGrid
        IconXmin.Enabled = True
        IconXmin.Image = My.Resources.Resources.xySetupIconXmin
        IconXmax.Enabled = True
        IconXmax.Image = My.Resources.Resources.xySetupIconXmax
        IconYmin.Enabled = True
        IconYmin.Image = My.Resources.Resources.xySetupIconYmin
        IconYmax.Enabled = True
        IconYmax.Image = My.Resources.Resources.xySetupIconYmax
        IconOrigin.Enabled = True
        IconOrigin.Image = My.Resources.Resources.xySetupIconOrigin
        IconRTheta1.Enabled = True
        IconRTheta1.Image = My.Resources.Resources.xySetupIconRTheta
        IconRTheta2.Enabled = True
        IconRTheta2.Image = My.Resources.Resources.xySetupIconRTheta
        IconULim.Enabled = True
        IconULim.Image = My.Resources.Resources.xySetupIconULim
        IconLLim.Enabled = True
        IconLLim.Image = My.Resources.Resources.xySetupIconLLim
        IconFlat.Enabled = True
        IconFlat.Image = My.Resources.Resources.xySetupIconFlat
        IconFlatGrid.Enabled = True
        IconFlatGrid.Image = My.Resources.Resources.xySetupIconFlatGrid
        IconLLeft.Enabled = True
        IconLLeft.Image = My.Resources.Resources.xySetupIconLLeft
        IconURight.Enabled = True
        IconURight.Image = My.Resources.Resources.xySetupIconURight
        IconBegin.Enabled = True
        IconBegin.Image = My.Resources.Resources.xySetupIconBegin
        IconEnd.Enabled = True
        IconEnd.Image = My.Resources.Resources.xySetupIconEnd
        IconPauseBar0.Enabled = True
        IconPauseBar1.Enabled = True
        IconPauseBar2.Enabled = True
        IconPauseBar3.Enabled = True
        IconPauseBar4.Enabled = True
        IconPauseBar5.Enabled = True
        IconPauseBar6.Enabled = True
        IconPauseBar7.Enabled = True
        IconPauseBar8.Enabled = True
        IconPauseBar9.Enabled = True
        IconDivider.Enabled = True

        ' Hidden again so the relocate option appears only while the icons are disabled.
        mnuXYRelocateSetupIcons.Visible = False

    End Sub

    ''' <summary>
    ''' The dialog is sized from the panel: width = 250 + iClientFixedSingleWidth + 4, and the same
    ''' for height with 349. Placing the panel at 3, 3 uses 3 of the 4 extra pixels as the left and
    ''' top margin, leaving 1 on the right and bottom inside the client allowance.
    ''' </summary>
    Private Sub DSBarConvert()

        On Error GoTo ErrorHandler

        With My.Forms.formXYMessages.PanelXYBar
            .Size = New System.Drawing.Size(250, 349)
        End With
        My.Forms.formXYMessages.Width = My.Forms.formXYMessages.PanelXYBar.Width + iClientFixedSingleWidth + 4
        My.Forms.formXYMessages.Height = My.Forms.formXYMessages.PanelXYBar.Height + iClientFixedSingleHeight + 4
        My.Forms.formXYMessages.PanelXYBar.Left = 3
        My.Forms.formXYMessages.PanelXYBar.Top = 3

        ' cMessagePage names the panel to show and must be set before ShowDialog. ShowDialog
        ' blocks until the dialog closes. Disposing it means the next My.Forms.formXYMessages
        ' access creates a fresh instance, so each call sizes the panel again from scratch.
        cMessagePage = "XYBar"
        My.Forms.formXYMessages.ShowDialog()
        My.Forms.formXYMessages.Dispose()
        ' Lets pending window messages, such as repaints of this form, be processed after the
        ' dialog closes.
        Application.DoEvents()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSBarConvert"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' TestFormSize runs before the dialog is shown, and the tutorial window is hidden so it does
    ''' not sit over the modal panel.
    ''' </summary>
    Private Sub DSAccept()
        On Error GoTo ErrorHandler

        TestFormSize()

        If bTutorialFlag Then formTutorial.Visible = False

        ' Same sizing scheme as DSBarConvert: the form is the 395 by 435 panel plus the client
        ' border allowance plus 4 pixels, with the panel at 3, 3.
        With My.Forms.formXYMessages.PanelXYAccept
            .Size = New System.Drawing.Size(395, 435)
        End With
        My.Forms.formXYMessages.Width = My.Forms.formXYMessages.PanelXYAccept.Width + iClientFixedSingleWidth + 4
        My.Forms.formXYMessages.Height = My.Forms.formXYMessages.PanelXYAccept.Height + iClientFixedSingleHeight + 4
        My.Forms.formXYMessages.PanelXYAccept.Left = 3
        My.Forms.formXYMessages.PanelXYAccept.Top = 3

        cMessagePage = "XYAccept"
        My.Forms.formXYMessages.ShowDialog()
        My.Forms.formXYMessages.Dispose()

        Application.DoEvents()

        ' iXYAccept is read only after the dialog has closed. Values 1 and 3 move the tutorial to
        ' its "XYSave" message and 2 hides the tutorial window. Any other value leaves it hidden
        ' from the start of this routine.
        If bTutorialFlag Then
            If iXYAccept = 1 Or iXYAccept = 3 Then My.Forms.formFloating.ShowTutorialMessageXY("XYSave")
            If iXYAccept = 2 Then formTutorial.Visible = False
        End If

        Exit Sub

' cLocation tells GeneralErrorHandler which routine failed. The same pattern ends
' DSInputScalePolar and DSBarConvert.
ErrorHandler:
        cLocation = "formXY: DSAccept"
        GeneralErrorHandler()
    End Sub

End Class
