' Handles the OK, Cancel and Default buttons of the XY setup dialog, moving option values between
' its controls and the shared iXY… variables. OK checks each visible text box against its range,
' resets a bad box to its last stored value and keeps the dialog open, then copies every box into
' the variables and closes. Default asks for confirmation, then resets the common options and only
' the group that belongs to the current iXYScanModeValue, writing each value to both variable and
' control. Runtime errors in OK and Default go to a label that records cLocation before calling
' GeneralErrorHandler.
#Region "  "

Partial Public Class formXYSetup
    Inherits System.Windows.Forms.Form

    Private Sub ButtonXYSetupOptionsOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonXYSetupOptionsOK.Click

        '*****************************************************************************************************
        ' Description: Process the set-up selections after the OK button is clicked
        ' Assumptions: none
        ' Parameters: none
        ' Returns: none
        '*****************************************************************************************************

        On Error GoTo ErrorHandler

        '##### Check for input errors
        If GroupBoxXYColorType.Visible = True And _
            (IsNumeric(TextBoxColorType.Text) = False Or _
            myCInt(TextBoxColorType.Text) < 1 Or _
            myCInt(TextBoxColorType.Text) > 100) Then
            '#####
            MessageBox.Show("Grayscale Intensity Range must be between 1 and 100.", _
                            "Grayscale Intensity Range", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Puts back the last accepted range, so an early exit leaves the box valid and the
            ' dialog open for another try.
            TextBoxColorType.Text = iXYGrayScaleRange
            Exit Sub
        End If

        ' VB's And/Or evaluate every operand, so myCInt runs on the text even when IsNumeric is
        ' False; a hidden group's box is not checked at all.
        If GroupBoxGridLine.Visible = True And _
            (IsNumeric(TextBoxGridLine.Text) = False Or _
             myCInt(TextBoxGridLine.Text) < 10 Or _
             myCInt(TextBoxGridLine.Text) > 250) Then
            '#####
            MessageBox.Show("Horizontal/Vertical Grid Line Filter Range must be between 10 and 250.", _
                            "Horizontal/Vertical Filter Range", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Same restore-and-stay pattern as the grayscale check.
            TextBoxGridLine.Text = iXYGridFilterRange
            Exit Sub
        End If

        ' The value must fit within half of both image dimensions; for an 800x600 image the limits
        ' are 400 and 300, so 350 fails on the height half.
        If GroupBoxDashedMethod.Visible = True And (IsNumeric(TextBoxDashedMethod.Text) = False Or _
                    myCInt(TextBoxDashedMethod.Text) < 1 Or _
                    myCInt(TextBoxDashedMethod.Text) > myCInt(iImageWidth / 2) Or _
                    myCInt(TextBoxDashedMethod.Text) > myCInt(iImageHeight / 2)) Then
            '#####
            If iImageWidth >= iImageHeight Then
                ' Only one of the two messages fires, and it quotes the smaller half, the real
                ' upper bound: 300 in the 800x600 case.
                MessageBox.Show("Dashed/Dotted Vertical Search Window must be between 1 and " & CStr(myCInt(iImageHeight / 2)) & ".", _
                                "Vertical Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            If iImageWidth < iImageHeight Then
                MessageBox.Show("Dashed/Dotted Vertical Search Window must be between 1 and " & CStr(myCInt(iImageWidth / 2)) & ".", _
                                "Vertical Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            ' Restores the last accepted dashed window value.
            TextBoxDashedMethod.Text = iXYDashedVertWindow
            Exit Sub
        End If

        ' Contour shares the half-image limit and the iXYDashedVertWindow variable with the dashed
        ' check, so a rejected value is reset from that shared field.
        If GroupBoxContourMethod.Visible = True And (IsNumeric(TextBoxContourMethod.Text) = False Or _
                    myCInt(TextBoxContourMethod.Text) < 1 Or _
                    myCInt(TextBoxContourMethod.Text) > myCInt(iImageWidth / 2) Or _
                    myCInt(TextBoxContourMethod.Text) > myCInt(iImageHeight / 2)) Then
            '#####
            If iImageWidth >= iImageHeight Then
                MessageBox.Show("Contour Vertical Search Window must be between 1 and " & CStr(myCInt(iImageHeight / 2)) & ".", _
                                "Vertical Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            If iImageWidth < iImageHeight Then
                MessageBox.Show("Contour Vertical Search Window must be between 1 and " & CStr(myCInt(iImageWidth / 2)) & ".", _
                                "Vertical Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            TextBoxContourMethod.Text = iXYDashedVertWindow
            Exit Sub
        End If

        ' The symbol search size uses the same half-of-the-smaller-dimension limit but is stored
        ' in iXYManualSearchSize.
        If GroupBoxManualMethod.Visible = True And (IsNumeric(TextBoxManualMethod.Text) = False Or _
                    myCInt(TextBoxManualMethod.Text) < 1 Or _
                    myCInt(TextBoxManualMethod.Text) > myCInt(iImageWidth / 2) Or _
                    myCInt(TextBoxManualMethod.Text) > myCInt(iImageHeight / 2)) Then
            '#####
            If iImageWidth >= iImageHeight Then
                MessageBox.Show("Symbol Search Window must be between 1 and " & CStr(myCInt(iImageHeight / 2)) & ".", _
                                "Symbol Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            If iImageWidth < iImageHeight Then
                MessageBox.Show("Symbol Search Window must be between 1 and " & CStr(myCInt(iImageWidth / 2)) & ".", _
                                "Symbol Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            TextBoxManualMethod.Text = iXYManualSearchSize
            Exit Sub
        End If

        ' Mode 2 is the overlap search; the warning appears only when both a non-default
        ' multi-line setting and a non-default grid filter are selected. Cancel here returns with
        ' nothing saved, while OK goes on to save.
        If GroupBoxMultiLine.Visible = True Then
            If iXYScanModeValue = 2 And iXYMultiLine <> 1 And (iXYGridFilter <> 1) Then
                iMessageButton = MessageBox.Show("Caution: Using an Overlap Search and a Grid Line Filter can result in problems following the data line.", _
                                             "Filter Conflict", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                If iMessageButton = vbCancel Then
                    Exit Sub
                Else
                End If
            End If
        End If

        '##### Update Options from Setup Form
        iXYGrayScaleRange = myCInt(TextBoxColorType.Text)
        iXYGridFilterRange = myCInt(TextBoxGridLine.Text)
        ' Modes 5 and 6 both feed iXYDashedVertWindow, each from its own text box, so only the
        ' current mode's box is saved.
        If iXYScanModeValue = 5 Then
            '#####
            iXYDashedVertWindow = myCInt(TextBoxDashedMethod.Text)
        End If
        If iXYScanModeValue = 6 Then
            '#####
            iXYDashedVertWindow = myCInt(TextBoxContourMethod.Text)
        End If
        iXYManualSearchSize = myCInt(TextBoxManualMethod.Text)
        ' With the grid line group hidden, the filter is forced back to its first option so no
        ' hidden setting stays active.
        If GroupBoxGridLine.Visible = False Then iXYGridFilter = 1

        ' Values are saved before closing; unlike Cancel, OK leaves iCancelFlag untouched.
        CloseFormXYSetup()
        Exit Sub

' Records the handler name in cLocation before GeneralErrorHandler runs.
ErrorHandler:
        cLocation = "formXYSetup: ButtonXYSetupOptionsOK_Click"
        GeneralErrorHandler()

    End Sub

    Private Sub ButtonXYSetupOptionsCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonXYSetupOptionsCancel.Click

        '*****************************************************************************************************
        ' Description: Escape from the XY Setup screen
        ' Assumptions: none
        ' Parameters: none
        ' Returns: none
        '*****************************************************************************************************

        iCancelFlag = 1
        CloseFormXYSetup()

    End Sub

    Private Sub ButtonXYSetupOptionsDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonXYSetupOptionsDefault.Click

        '*****************************************************************************************************
        ' Description: Restore setup options to default values
        ' Assumptions: none
        ' Parameters: none
        ' Returns: none
        '*****************************************************************************************************

        On Error GoTo ErrorHandler

        '##### Centralize common and proceed with Y-Axis options
        iMessageButton = MessageBox.Show("Restore Default Options?", "Default Options", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        ' Cancel here leaves every option and control as it was.
        If iMessageButton = vbCancel Then Exit Sub

        '##### Set View Radio Button 
        iXYViewType = 1
        RadioButtonXYMainImageView1.Checked = True

        '##### Gray Scale
        RadioButtonColorType1.Checked = True
        ' Calls the option click handler directly so whatever it does for a user click also runs
        ' for the restored choice.
        RadioButtonXYOptions_Click(RadioButtonColorType1, System.EventArgs.Empty)
        ' Each default is written to the variable first and then shown in its control, so both
        ' agree without pressing OK.
        iXYGrayScaleRange = 25
        TextBoxColorType.Text = CStr(iXYGrayScaleRange)

        '##### Scale type
        iXYScaleType = 1
        RadioButtonScale1.Checked = True
        '##### Center line of data Line
        iXYPointMethod = 1
        '##### Data Line Side
        iXYLineSide = 1
        RadioButtonLineSide1.Checked = True
        '##### Line Direction
        iXYLineDirection = 1
        RadioButtonLineDirection1.Checked = True
        '##### Grid Line filter
        iXYGridFilter = 1
        RadioButtonGridLine1.Checked = True
        iXYGridFilterRange = 25
        TextBoxGridLine.Text = CStr(iXYGridFilterRange)

        '##### Line Algorithm
        RadioButtonLineSide4.Enabled = True
        GroupBoxLineAlgorithm.Enabled = True
        iXYLineAlgorithm = 1
        RadioButtonLineAlgorithm1.Checked = True
        '##### Speed
        iXYSpeed = 2
        RadioButtonXYSpeed2.Checked = True

        ' From here on, only the current scan mode's group is reset; options of other modes keep
        ' their current values.
        If iXYScanModeValue = 2 Then
            '##### Overlap Search
            iXYMultiLine = 1
            RadioButtonMultiLine1.Checked = True
        End If

        ' In cyclic mode, line side and direction are reset again along with the cyclic follow and
        ' reversal options.
        If iXYScanModeValue = 3 Then
            '##### Cylic Follow/Reversal
            iXYCyclicMode = 1
            iXYLineSide = 1
            iXYLineDirection = 1
            RadioButtonCyclicFollow1.Checked = True
            iXYCyclicReverse = 1
            RadioButtonCyclicReversal1.Checked = True
        End If

        If iXYScanModeValue = 4 Then
            '##### Bar Type
            iXYPointMethod = 1
            iXYLineSide = 1
            RadioButtonBarType1.Checked = True
        End If

        ' The dashed window default of 25 is shown in the dashed box; mode 6 below writes the same
        ' variable to the contour box.
        If iXYScanModeValue = 5 Then
            '##### Dashed Method
            iXYDashedMethod = 1
            RadioButtonDashedMethod1.Checked = True
            iXYDashedVertWindow = 25
            TextBoxDashedMethod.Text = CStr(iXYDashedVertWindow)
        End If

        If iXYScanModeValue = 6 Then
            '##### Contour Method
            iXYCyclicMode = 1
            iXYLineSide = 1
            iXYLineDirection = 1
            RadioButtonContourFollow1.Checked = True
            iXYDashedMethod = 1
            RadioButtonContourMethod1.Checked = True
            iXYDashedVertWindow = 25
            TextBoxContourMethod.Text = CStr(iXYDashedVertWindow)
        End If

        ' Raster modes 7 and 8 share one direction group.
        If iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            '##### Raster Direction
            iXYLineDirection = 1
            iXYLineSide = 1
            RadioButtonRasterDirection1.Checked = True
        End If

        If iXYScanModeValue = 9 Then
            '##### Manual Method
            iXYManualMethod = 1
            RadioButtonManualMethod1.Checked = True
            '##### Auto Increments
            iXYAutoIncrements = 1
            RadioButtonManualAutoX1.Checked = True
            iXYManualSearchSize = 25
            TextBoxManualMethod.Text = CStr(iXYManualSearchSize)
        End If

        ' Mode 10 resets the manual method and search size like mode 9, but sets angle units
        ' instead of auto increments.
        If iXYScanModeValue = 10 Then
            '##### Angle/Distance Units
            iXYAngleUnits = 1
            RadioButtonAngleUnits1.Checked = True
            '##### Manual Method
            iXYManualMethod = 1
            RadioButtonManualMethod1.Checked = True
            iXYManualSearchSize = 25
            TextBoxManualMethod.Text = CStr(iXYManualSearchSize)
        End If

        ' Runs after all values are set, so it sees the final defaults.
        SetOptionsTextEnabled()
        Exit Sub

ErrorHandler:
        ' Marks this handler as the error location before the shared handler runs.
        cLocation = "formXYSetup: ButtonXYSetupOptionsDefault_Click"
        GeneralErrorHandler()

    End Sub


End Class

#End Region
