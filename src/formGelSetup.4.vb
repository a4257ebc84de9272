' Handles the OK, Cancel and Default buttons, the option radio buttons and some numeric text boxes
' of the gel setup panel, keeping every choice in shared variables. Radio-button clicks go through
' one dispatcher that writes an option code straight into those variables. The numeric text boxes
' are checked only when OK is pressed, and are then copied into the lane (scan mode 1), segment
' (mode 2) or dot blot (mode 3) variables before the form closes. Color-mode choices depend on the
' image's color type, negative mode and one-time warning flags, so some paths prompt the user,
' revert a radio button or close the form with iCancelFlag set.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class formGelSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in stages, and any stage can stop the close. First comes the one-time logarithmic
    ''' warning, then the color/negative conflict, then range checks on each visible group box.
    ''' Stored values are written, and CloseFormGelSetup is called, only when every check passes. A
    ''' failed check restores the offending text box and leaves the form open so the user can
    ''' correct it.
    ''' </summary>
    Private Sub ButtonGelSetupOptionsOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupOptionsOK.Click

        '***************************************
        '* Setup Options OK
        '***************************************

        If iGelOptical = 2 And iWarningPerm2 = 0 Then
            ' The warning shows how the log formula stretches values near saturation. M = 128
            ' gives about 32, M = 250 gives about 180, and M = 254 gives 255, so a few measured
            ' levels at the top cover most of the assigned range.
            cMessage = "Logarithmic Optical Intensity Calculations can result in potentially large errors in the Assigned Pixel Values (A) as the Measured Pixel Values (M) approach saturation." & vbCrLf & vbCrLf & _
                    "Logarithmic Calculation Method: " & vbCrLf & vbCrLf & "A = Int(Log((255 - M) / 255) * (255 / Log(1 / 255))   where A = Assigned Pixel Value (0-255), M = Measured Pixel Value (0-255)" & vbCrLf & vbCrLf & _
                    "It is generally recommended that most gel images be analyzed using the Linear Optical Intensity Calculation method to minimize the possibility of large errors as the Measured Pixel Values (M) approach saturation (255)."
            ' Only this warning is shown on this press. The Else branch holds all validation and
            ' the close, so the user must press OK a second time to accept.
            Call MessageBox.Show(cMessage, "Optical Intensity Calculation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Setting iWarningPerm2 to 1 keeps this branch from running again, so the next OK
            ' press goes straight to validation.
            iWarningPerm2 = 1
        Else
            ' Checks for a color image that is not already marked for grayscale conversion
            ' (iGelImageColorModeTemp <> 2) while negative mode (iGelNegative = 2) is on. The
            ' answer resolves the conflict, and validation then goes on without leaving the
            ' handler.
            If iGelImageColorMode = 3 And iGelImageColorModeTemp <> 2 And iGelNegative = 2 Then
                'color image and negative image selected
                cMessage = "Color Images cannot be analyzed in Negative Image Mode. Only Grayscale Images can be analyzed in Negative Image Mode." & vbCrLf & vbCrLf & "Do you want to convert the Color Image to Grayscale?" & vbCrLf & vbCrLf & "Yes - Convert Image to Grayscale" & vbCrLf & "No - Switch to Positive Image Mode"
                ' Yes keeps negative mode and marks the image for grayscale conversion. No keeps
                ' color and switches to positive mode (iGelNegative = 1).
                iMessageButton = Windows.Forms.MessageBox.Show(cMessage, "Color Image Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iMessageButton = System.Windows.Forms.DialogResult.Yes Then
                    iGelImageColorModeTemp = 2
                    iGelColorMode = 2
                End If
                If iMessageButton = System.Windows.Forms.DialogResult.No Then
                    iGelNegative = 1
                End If
            End If
            ' The hue range is accepted only as a number from 0 to 100. On failure the box is
            ' reset to the stored iGelHSBRange, and the Else skips everything else, so the form
            ' stays open.
            If GroupBoxGelColorMode.Visible And (Not IsNumeric(TextBoxColorMode.Text) Or myCInt(TextBoxColorMode.Text) < 0 Or myCInt(TextBoxColorMode.Text) > 100) Then
                'single color hue tolerance
                Call MessageBox.Show("Single Color Hue Range must be between 0 and 100.", "Single Color Hue Range", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextBoxColorMode.Text = iGelHSBRange
            Else
                ' Lane settings are checked only while their group box is visible. Each check
                ' stops at its first failure with Exit Sub, so only one message appears per OK
                ' press.
                If GroupBoxLaneDrawing.Visible Then
                    'lane drawing options
                    If Not IsNumeric(TextBoxLaneDrawing1.Text) Or myCInt(TextBoxLaneDrawing1.Text) < 1 Or myCInt(TextBoxLaneDrawing1.Text) > 100 Then
                        Call MessageBox.Show("The Number of Lanes must be between 1 and 100.", "Number of Lanes", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Restores the last accepted lane count, so the spacing check below is
                        ' never reached with a bad count.
                        TextBoxLaneDrawing1.Text = iGelCloneLaneNumber
                        Exit Sub
                    End If
                    ' The upper limit on spacing is the image width in pixels, so the limit
                    ' changes with the loaded image.
                    If Not IsNumeric(TextBoxLaneDrawing2.Text) Or myCInt(TextBoxLaneDrawing2.Text) < 1 Or myCInt(TextBoxLaneDrawing2.Text) > iImageWidth Then
                        Call MessageBox.Show("The Horizontal Spacing (Pixels) must be between 1 and " & iImageWidth & ".", "Horizontal Spacing", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Suggests an even spacing of width / (lanes + 1). For example, a
                        ' 500-pixel image with 4 lanes gives 500 / 5 = 100. The lane count was
                        ' validated above, so the division is by at least 2.
                        TextBoxLaneDrawing2.Text = myCInt(iImageWidth / (myCInt(TextBoxLaneDrawing1.Text) + 1))
                        Exit Sub
                    End If
                End If

                ' The same four text boxes serve both segment (mode 2) and dot blot (mode 3)
                ' drawing. The restored value therefore comes from whichever set of clone
                ' variables matches iGelScanMode.
                If GroupBoxSegmentDrawing.Visible Then
                    'segment or dot blot drawing options
                    If Not IsNumeric(TextBoxSegmentDrawing1.Text) Or myCInt(TextBoxSegmentDrawing1.Text) < 1 Or myCInt(TextBoxSegmentDrawing1.Text) > 100 Then
                        Call MessageBox.Show("The Number of Columns must be between 1 and 100.", "Number of Columns", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If iGelScanMode = 2 Then
                            TextBoxSegmentDrawing1.Text = iGelCloneSegColNumber
                        End If
                        If iGelScanMode = 3 Then
                            TextBoxSegmentDrawing1.Text = iGelCloneDotColNumber
                        End If
                        Exit Sub
                    End If
                    ' Horizontal spacing is checked against the image width, with the column count
                    ' already validated above.
                    If Not IsNumeric(TextBoxSegmentDrawing2.Text) Or myCInt(TextBoxSegmentDrawing2.Text) < 1 Or myCInt(TextBoxSegmentDrawing2.Text) > iImageWidth Then
                        Call MessageBox.Show("The Horizontal Spacing (Pixels) must be between 1 and " & iImageWidth & ".", "Horizontal Spacing", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If iGelScanMode = 2 Then
                            TextBoxSegmentDrawing2.Text = iGelCloneSegHoriz
                        End If
                        If iGelScanMode = 3 Then
                            TextBoxSegmentDrawing2.Text = iGelCloneDotHoriz
                        End If
                        TextBoxSegmentDrawing2.Text = myCInt(iImageWidth / (myCInt(TextBoxSegmentDrawing1.Text) + 1))
                        Exit Sub
                    End If
                    ' Rows use the same 1 to 100 limit as columns and are restored from the
                    ' segment or dot blot row count.
                    If Not IsNumeric(TextBoxSegmentDrawing3.Text) Or myCInt(TextBoxSegmentDrawing3.Text) < 1 Or myCInt(TextBoxSegmentDrawing3.Text) > 100 Then
                        Call MessageBox.Show("The Number of Rows must be between 1 and 100.", "Number of Rows", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If iGelScanMode = 2 Then
                            TextBoxSegmentDrawing3.Text = iGelCloneSegRowNumber
                        End If
                        If iGelScanMode = 3 Then
                            TextBoxSegmentDrawing3.Text = iGelCloneDotRowNumber
                        End If
                        Exit Sub
                    End If
                    ' Vertical spacing is bounded by the image height. The suggested value is
                    ' height / (rows + 1); for example, a 400-pixel image with 1 row gives 200.
                    If Not IsNumeric(TextBoxSegmentDrawing4.Text) Or myCInt(TextBoxSegmentDrawing4.Text) < 1 Or myCInt(TextBoxSegmentDrawing4.Text) > iImageHeight Then
                        Call MessageBox.Show("The Vertical Spacing (Pixels) must be between 1 and " & iImageHeight & ".", "Vertical Spacing", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If iGelScanMode = 2 Then
                            TextBoxSegmentDrawing4.Text = iGelCloneSegVert
                        End If
                        If iGelScanMode = 3 Then
                            TextBoxSegmentDrawing4.Text = iGelCloneDotVert
                        End If
                        TextBoxSegmentDrawing4.Text = myCInt(iImageHeight / (myCInt(TextBoxSegmentDrawing3.Text) + 1))
                        Exit Sub
                    End If
                End If

                '**** Input Gel Options ****
                If GroupBoxGelColorMode.Visible = True Then
                    ' This point is reached only after every visible box passed its check, so each
                    ' conversion below works on text that is numeric and in range.
                    iGelHSBRange = myCInt(TextBoxColorMode.Text)
                End If

                If GroupBoxLaneDrawing.Visible = True Then
                    ' Lane count and horizontal spacing are saved together, and only while the
                    ' lane group box is shown.
                    iGelCloneLaneNumber = myCInt(TextBoxLaneDrawing1.Text)
                    iGelCloneLaneHoriz = myCInt(TextBoxLaneDrawing2.Text)
                End If

                ' iGelScanMode decides which set of variables receives the shared text boxes.
                ' Segment values never overwrite dot blot values, and dot blot values never
                ' overwrite segment values.
                If GroupBoxSegmentDrawing.Visible = True Then
                    'segment or dot blot drawing options
                    If iGelScanMode = 2 Then
                        iGelCloneSegColNumber = myCInt(TextBoxSegmentDrawing1.Text)
                        iGelCloneSegHoriz = myCInt(TextBoxSegmentDrawing2.Text)
                        iGelCloneSegRowNumber = myCInt(TextBoxSegmentDrawing3.Text)
                        iGelCloneSegVert = myCInt(TextBoxSegmentDrawing4.Text)
                    End If
                    If iGelScanMode = 3 Then
                        iGelCloneDotColNumber = myCInt(TextBoxSegmentDrawing1.Text)
                        iGelCloneDotHoriz = myCInt(TextBoxSegmentDrawing2.Text)
                        iGelCloneDotRowNumber = myCInt(TextBoxSegmentDrawing3.Text)
                        iGelCloneDotVert = myCInt(TextBoxSegmentDrawing4.Text)
                    End If
                End If

                ' iGelBackCorrection and iGelDrawMethod are the working values that the radio
                ' buttons change. Here they are copied into the slot for the current scan mode, so
                ' each mode keeps its own background correction and drawing method.
                If iGelScanMode = 1 Then
                    iGelBackCorrectionLane = iGelBackCorrection
                    iGelDrawMethodLane = iGelDrawMethod
                End If
                If iGelScanMode = 2 Then
                    iGelBackCorrectionSegment = iGelBackCorrection
                    iGelDrawMethodSegment = iGelDrawMethod
                End If
                If iGelScanMode = 3 Then
                    iGelBackCorrectionDotBlot = iGelBackCorrection
                    iGelDrawMethodDotBlot = iGelDrawMethod
                End If

                ' Segment and dot blot modes always save lane-width mode 1 and sequence mode 1.
                ' The Default handler likewise sets these two options only in lane mode.
                If iGelScanMode = 2 Or iGelScanMode = 3 Then
                    iGelLaneWidthMode = 1
                    iGelSequenceMode = 1
                End If


                'options exit code
                Call CloseFormGelSetup()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only sets iCancelFlag to 1 and closes, so text-box edits are not saved. Radio-button choices
    ''' were already written to the shared variables when clicked, and this handler does not change
    ''' them back.
    ''' </summary>
    Private Sub ButtonGelSetupOptionsCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupOptionsCancel.Click

        '***************************************
        '* Setup Options Cancel
        '***************************************

        iCancelFlag = 1
        Call CloseFormGelSetup()

    End Sub

    ''' <summary>
    ''' Resets options to fixed defaults after a confirmation, updating both the shared variables
    ''' and the matching controls. Some defaults depend on iGelScanMode, so only the controls that
    ''' apply to the current mode are touched.
    ''' </summary>
    Private Sub ButtonGelSetupOptionsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupOptionsDefault.Click

        '***************************************
        '* Setup Options Default
        '***************************************

        On Error GoTo ErrorHandler

        ' Cancel leaves every option and control as it was.
        iMessageButton = MessageBox.Show("Restore Default Options?", "Default Options", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If iMessageButton = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        '**** Default Gel Options ****
        iGelViewType = 1 'grayscale
        ' Setting Checked in code does not raise a Click event. Variables that the dispatcher
        ' would normally set are therefore assigned here directly, next to each control.
        RadioButtonGelMainImageView1.Checked = True
        RadioButtonColorMode1.Checked = True
        ' The dispatcher is called directly so that the grayscale branch runs its image-type
        ' checks, and any prompts, exactly as a real click would.
        RadioButtonGelOptions_Click(RadioButtonColorMode1, System.EventArgs.Empty)
        ' The default hue range is 25, inside the 0 to 100 range that OK and TextChanged enforce.
        iGelHSBRange = 25
        TextBoxColorMode.Text = iGelHSBRange
        ' Lane mode defaults to medium background correction (1). Segment and dot blot modes
        ' default to none (2).
        If iGelScanMode = 1 Then
            iGelBackCorrection = 1 'medium background correction
            RadioButtonBackground1.Checked = True
        End If
        If iGelScanMode = 2 Or iGelScanMode = 3 Then
            iGelBackCorrection = 2 'no background correction
            RadioButtonBackground2.Checked = True
        End If
        iGelOptical = 1 'linear optical intensity calculation
        RadioButtonOpticalIntensity1.Checked = True

        iGelScanDirection = 1 'left to right scanning direction
        RadioButtonScanDirection1.Checked = True

        If iGelScanMode = 1 Then
            'lane drawing
            iGelDrawMethod = 1
            RadioButtonLaneDrawing1.Checked = True

            ' The lane count is written to its variable at once, but the spacing goes only into
            ' the text box. The spacing reaches iGelCloneLaneHoriz only through a later OK. For
            ' example, width 600 with 4 lanes gives 600 / 5 = 120.
            iGelCloneLaneNumber = 4
            TextBoxLaneDrawing1.Text = iGelCloneLaneNumber
            TextBoxLaneDrawing2.Text = myCInt(iImageWidth / (myCInt(TextBoxLaneDrawing1.Text) + 1))
        End If

        ' Segment defaults are 4 columns and 1 row. With a 300-pixel height the vertical spacing
        ' becomes 300 / 2 = 150.
        If iGelScanMode = 2 Then
            'segment drawing
            iGelDrawMethod = 1
            RadioButtonSegmentDrawing1.Checked = True

            iGelCloneSegColNumber = 4
            TextBoxSegmentDrawing1.Text = iGelCloneSegColNumber
            TextBoxSegmentDrawing2.Text = myCInt(iImageWidth / (myCInt(TextBoxSegmentDrawing1.Text) + 1))
            iGelCloneSegRowNumber = 1
            TextBoxSegmentDrawing3.Text = iGelCloneSegRowNumber
            TextBoxSegmentDrawing4.Text = myCInt(iImageHeight / (myCInt(TextBoxSegmentDrawing3.Text) + 1))
        End If

        ' Dot blot defaults to drawing method 2 and a 4 by 4 grid. With a 300-pixel height the
        ' vertical spacing is 300 / 5 = 60.
        If iGelScanMode = 3 Then
            'dot blot drawing
            iGelDrawMethod = 2
            RadioButtonSegmentDrawing2.Checked = True

            iGelCloneDotColNumber = 4
            TextBoxSegmentDrawing1.Text = iGelCloneDotColNumber
            TextBoxSegmentDrawing2.Text = myCInt(iImageWidth / (myCInt(TextBoxSegmentDrawing1.Text) + 1))
            iGelCloneDotRowNumber = 4
            TextBoxSegmentDrawing3.Text = iGelCloneDotRowNumber
            TextBoxSegmentDrawing4.Text = myCInt(iImageHeight / (myCInt(TextBoxSegmentDrawing3.Text) + 1))
        End If

        If iGelScanMode = 1 Then
            iGelLaneWidthMode = 1 'precise
            RadioButtonLaneWidth1.Checked = True
        End If

        iGelLineType = 1 'complete lines
        RadioButtonSegmentLineType1.Checked = True

        iGelSatCheck = 1 'check for cloning lane boundaries intersect saturated pixels
        RadioButtonSaturationChecking1.Checked = True

        If iGelScanMode = 1 Then
            iGelSequenceMode = 1 'gel drawing sequence mode
            RadioButtonSequenceMode1.Checked = True
        End If

        iGelSpeed = 1 'turbo speed off
        RadioButtonGelSpeed1.Checked = True

        ' Called once after all radio buttons and text boxes hold their default values.
        Call SetOptionsTextEnabled()
        Exit Sub

' Records the handler name in cLocation before passing control to GeneralErrorHandler.
ErrorHandler: 'come here when error occurs
        cLocation = "formGelSetup: ButtonGelSetupOptionsDefault_Click"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' One handler serves every option radio button plus the rotate button and label. It finds the
    ''' control by comparing sender against each control reference. Most branches store a numeric
    ''' code and exit at once; the two color-mode branches also check the image's color type first.
    ''' </summary>
    Private Sub RadioButtonGelOptions_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles _
    RadioButtonBackground1.Click, RadioButtonBackground2.Click, _
    RadioButtonBackground3.Click, RadioButtonBackground4.Click, _
    RadioButtonBackground5.Click, RadioButtonBackground6.Click, _
    RadioButtonBackground7.Click, _
    RadioButtonColorMode1.Click, RadioButtonColorMode2.Click, _
    RadioButtonOpticalIntensity1.Click, RadioButtonOpticalIntensity2.Click, _
    RadioButtonScanDirection1.Click, RadioButtonScanDirection2.Click, _
    RadioButtonLaneDrawing1.Click, RadioButtonLaneDrawing2.Click, _
    RadioButtonSegmentDrawing1.Click, RadioButtonSegmentDrawing2.Click, _
    RadioButtonGelMainImageView1.Click, RadioButtonGelMainImageView2.Click, _
    RadioButtonLaneWidth1.Click, RadioButtonLaneWidth2.Click, _
    RadioButtonSegmentLineType1.Click, RadioButtonSegmentLineType2.Click, RadioButtonSegmentLineType3.Click, _
    RadioButtonSaturationChecking1.Click, RadioButtonSaturationChecking2.Click, _
    RadioButtonSequenceMode1.Click, RadioButtonSequenceMode2.Click, _
    RadioButtonGelSpeed1.Click, RadioButtonGelSpeed0.Click, _
    ButtonGelRotate.Click, LabelGelRotate.Click

        '***************************************
        '* Gel Options Click
        '***************************************

        On Error GoTo ErrorHandler

        '**** Gel Options ****
        If sender Is RadioButtonGelMainImageView1 Then
            ' View type 1 means grayscale and -1 means negative. The sign alone tells the two
            ' apart.
            iGelViewType = 1 'grayscale
            Exit Sub
        ElseIf sender Is RadioButtonGelMainImageView2 Then
            iGelViewType = -1 'negative
            Exit Sub
        ElseIf sender Is RadioButtonColorMode1 Then
            ' This button selects grayscale analysis (iGelColorMode = 2). The early exit keeps the
            ' prompts from repeating when the panel is open and grayscale is already chosen.
            bConvertToGrayFlag = False
            If PanelGelSetupOptions.Visible = True And iGelColorMode = 2 Then Exit Sub
            ' Image-type prompts are shown only when cDigMode is "G". In any other mode the branch
            ' goes straight to the negative-mode check and then selects grayscale.
            If cDigMode = "G" Then
                ' Color-type codes: 0 unknown, 1 monochrome, 2 grayscale, 3 color. For an unknown
                ' type, Yes marks the image for grayscale conversion and carries on. No moves the
                ' selection back to HSB color if that was the current mode and exits without
                ' changing iGelColorMode.
                If iGelImageColorMode = 0 Then
                    'color image does not have color type specified
                    '     0 unknown color type
                    '     1 monochrome
                    '     2 grayscale
                    '     3 color
                    iMessageButton = MessageBox.Show("The current image Color Type is unknown." & vbCrLf & vbCrLf & "Convert to Grayscale for analysis?", "Color Type Unknown", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If iMessageButton = System.Windows.Forms.DialogResult.Yes Then iGelImageColorModeTemp = 2
                    If iMessageButton = System.Windows.Forms.DialogResult.No Then
                        'don't convert to grayscale
                        iGelImageColorModeTemp = 0
                        If iGelColorMode = 3 Then
                            RadioButtonColorMode2.Checked = True
                            RadioButtonColorMode2.Focus()
                        End If
                        Exit Sub
                    End If
                ElseIf iGelImageColorMode = 1 Then
                    'monochrome image
                    iMessageButton = MessageBox.Show("The current image is a Black and White (line art) image." & vbCrLf & vbCrLf & "This image does not contain enough grayscale or color information to be analyzed. The original image must be saved in a Grayscale or Color format.", "Color Mode Alert", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    iGelImageColorModeTemp = 0
                    If iGelColorMode = 3 Then
                        RadioButtonColorMode2.Checked = True
                        RadioButtonColorMode2.Focus()
                    End If
                    iCancelFlag = 1
                    Call CloseFormGelSetup()
                    Exit Sub
                ElseIf iGelImageColorMode = 3 Then
                    'color image
                    If PanelGelSetupOptions.Visible = False And iWarningPerm1 = 0 Then
                        'ask user if they want to convert color image to grayscale
                        PanelGelSetupOptions.Visible = True
                        iMessageButton = MessageBox.Show("The current image is a Color image." & vbCrLf & vbCrLf & "Although you can analyze this image in HSB color mode to differentiate colors, gel images are generally analyzed as Grayscale images." & vbCrLf & vbCrLf & "Convert to Grayscale for analysis?", "Color Mode Alert", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If iMessageButton = System.Windows.Forms.DialogResult.Yes Then
                            iGelImageColorModeTemp = 2 'convert to grayscale
                            iGelColorMode = 2 'grayscale
                            RadioButtonColorMode2.Enabled = False
                            Call SetOptionButtons()
                        End If
                        If iMessageButton = System.Windows.Forms.DialogResult.No Then
                            'don't convert color image to grayscale
                            iGelImageColorModeTemp = 0
                            iGelColorMode = 3 'color
                            Call SetOptionButtons()
                            ' Declining once sets iWarningPerm1. That blocks the first-pass
                            ' prompt, while the shorter prompt below can still appear once the
                            ' panel is visible.
                            iWarningPerm1 = 1
                        End If
                        Exit Sub
                    ElseIf PanelGelSetupOptions.Visible = True And iGelColorMode <> 2 Then
                        'ask user if they want to convert color image to grayscale
                        iMessageButton = MessageBox.Show("The current image is a Color image." & vbCrLf & vbCrLf & "Convert to Grayscale for analysis?", "Color Mode Alert", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If iMessageButton = System.Windows.Forms.DialogResult.Yes Then
                            iGelImageColorModeTemp = 2 'convert to grayscale
                            iGelColorMode = 2 'grayscale
                            RadioButtonColorMode2.Enabled = False
                        End If
                        If iMessageButton = System.Windows.Forms.DialogResult.No Then
                            'don't convert color image to grayscale
                            iGelImageColorModeTemp = 0
                            If iGelColorMode = 3 Then
                                Call SetOptionButtons()
                            End If
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' The same color/negative conflict check as in the OK handler. Either answer exits
            ' right after the choice is recorded.
            If iGelImageColorMode = 3 And iGelImageColorModeTemp <> 2 And iGelNegative = 2 Then
                'color image and negative image selected
                iMessageButton = MessageBox.Show("Color images cannot be analyzed in Negative Image Mode. Only Grayscale images can be analyzed in Negative Image Mode." & vbCrLf & vbCrLf & "Do you want to convert the image to Grayscale?" & vbCrLf & vbCrLf & "Yes - Convert Current Image to Grayscale" & vbCrLf & "No - Switch to Positive Image Mode", "Color Image Negative Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iMessageButton = System.Windows.Forms.DialogResult.Yes Then
                    iGelImageColorModeTemp = 2
                    iGelColorMode = 2
                    RadioButtonColorMode2.Enabled = False
                End If
                If iMessageButton = System.Windows.Forms.DialogResult.No Then
                    iGelNegative = 1
                End If
                Exit Sub
            End If
            ' Reached only when no prompt ended the branch early. Grayscale becomes the working
            ' color mode.
            iGelColorMode = 2
            Call SetOptionsTextEnabled()
        ElseIf sender Is RadioButtonColorMode2 Then
            ' This button selects HSB color analysis (iGelColorMode = 3). Its checks mirror the
            ' grayscale branch, with color and grayscale swapped.
            bConvertToGrayFlag = False
            If PanelGelSetupOptions.Visible = True And iGelColorMode = 3 Then Exit Sub
            If cDigMode = "G" Then
                If iGelImageColorMode = 0 Then
                    'color image does not have color type specified
                    '     0 unknown color type
                    '     1 monochrome
                    '     2 grayscale
                    '     3 color
                    iMessageButton = MessageBox.Show("The current image Color Type is unknown." & vbCrLf & vbCrLf & "Convert to Color for analysis?", "Color Type Unknown", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If iMessageButton = System.Windows.Forms.DialogResult.Yes Then iGelImageColorModeTemp = 3
                    If iMessageButton = System.Windows.Forms.DialogResult.No Then
                        'don't convert to color
                        iGelImageColorModeTemp = 0
                        If iGelColorMode = 2 Then
                            RadioButtonColorMode1.Checked = True
                            RadioButtonColorMode1.Focus()
                        End If
                        Exit Sub
                    End If
                ElseIf iGelImageColorMode = 1 Then
                    'monochrome image
                    iMessageButton = MessageBox.Show("The current image is a Black and White (line art) image." & vbCrLf & vbCrLf & "This image does not contain enough grayscale or color information to be analyzed. The original image must be saved in a Grayscale or Color format.", "Color Mode Alert", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    iGelImageColorModeTemp = 0
                    If iGelColorMode = 2 Then
                        RadioButtonColorMode1.Checked = True
                        RadioButtonColorMode1.Focus()
                    End If
                    iCancelFlag = 1
                    Call CloseFormGelSetup()
                    Exit Sub
                ElseIf iGelImageColorMode = 2 Then
                    'grayscale image
                    iMessageButton = MessageBox.Show("The current image is a Grayscale image." & vbCrLf & vbCrLf & "This image cannot be analyzed in HSB Color Mode.", "Color Mode Alert", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    iGelImageColorModeTemp = 0
                    iGelColorMode = 2
                    RadioButtonColorMode1.Checked = True
                    RadioButtonColorMode1.Focus()
                    Exit Sub
                End If
            End If
            ' Reached only for color images, for unknown types the user agreed to treat as color,
            ' or when cDigMode is not "G".
            iGelColorMode = 3
            Call SetOptionsTextEnabled()

        ElseIf sender Is RadioButtonBackground1 Then
            'medium
            iGelBackCorrection = 1
            Exit Sub
        ElseIf sender Is RadioButtonBackground2 Then
            'none
            iGelBackCorrection = 2
            Exit Sub
        ElseIf sender Is RadioButtonBackground3 Then
            'dark
            iGelBackCorrection = 3
            Exit Sub
        ElseIf sender Is RadioButtonBackground4 Then
            'lighter than dark
            iGelBackCorrection = 4
            Exit Sub
        ElseIf sender Is RadioButtonBackground5 Then
            'darker than medium
            iGelBackCorrection = 5
            Exit Sub
        ElseIf sender Is RadioButtonBackground6 Then
            'light
            iGelBackCorrection = 6
            Exit Sub
        ElseIf sender Is RadioButtonBackground7 Then
            'lighter than normal
            iGelBackCorrection = 7
            Exit Sub

        ElseIf sender Is RadioButtonOpticalIntensity1 Then
            ' Code 2 selects the logarithmic calculation, which triggers the one-time warning on
            ' OK.
            iGelOptical = 1
            Exit Sub
        ElseIf sender Is RadioButtonOpticalIntensity2 Then
            iGelOptical = 2
            Exit Sub
        ElseIf sender Is RadioButtonScanDirection1 Then
            iGelScanDirection = 1
            Exit Sub
        ElseIf sender Is RadioButtonScanDirection2 Then
            iGelScanDirection = 2
            Exit Sub

        ElseIf sender Is RadioButtonLaneDrawing1 Then
            ' Lane and segment drawing buttons both write the same iGelDrawMethod. OK later copies
            ' this value into the slot for the current scan mode.
            iGelDrawMethod = 1
            Call SetOptionsTextEnabled()
            Exit Sub
        ElseIf sender Is RadioButtonLaneDrawing2 Then
            iGelDrawMethod = 2
            Call SetOptionsTextEnabled()
            Exit Sub

        ElseIf sender Is RadioButtonSegmentDrawing1 Then
            iGelDrawMethod = 1
            Call SetOptionsTextEnabled()
            Exit Sub
        ElseIf sender Is RadioButtonSegmentDrawing2 Then
            iGelDrawMethod = 2
            Call SetOptionsTextEnabled()
            Exit Sub

        ElseIf sender Is RadioButtonLaneWidth1 Then
            iGelLaneWidthMode = 1
            Exit Sub
        ElseIf sender Is RadioButtonLaneWidth2 Then
            iGelLaneWidthMode = 2
            Exit Sub
        ElseIf sender Is RadioButtonSegmentLineType1 Then
            iGelLineType = 1
            Exit Sub
        ElseIf sender Is RadioButtonSegmentLineType2 Then
            iGelLineType = 2
            Exit Sub
        ElseIf sender Is RadioButtonSegmentLineType3 Then
            iGelLineType = 3
            Exit Sub

        ElseIf sender Is RadioButtonSaturationChecking1 Then
            iGelSatCheck = 1
            Exit Sub
        ElseIf sender Is RadioButtonSaturationChecking2 Then
            iGelSatCheck = 2
            Exit Sub

        ElseIf sender Is RadioButtonSequenceMode1 Then
            iGelSequenceMode = 1
            Call SetOptionsTextEnabled()
            Exit Sub
        ElseIf sender Is RadioButtonSequenceMode2 Then
            iGelSequenceMode = 2
            Call SetOptionsTextEnabled()
            Exit Sub

        ElseIf sender Is RadioButtonGelSpeed1 Then
            iGelSpeed = 1
            Exit Sub
        ElseIf sender Is RadioButtonGelSpeed0 Then
            ' iWarningTemp14 limits the turbo-mode notice to one showing. iGelSpeed is set to 0
            ' whether or not the notice appears.
            If iWarningTemp14 = 0 Then
                MessageBox.Show("Turbo mode does not display the gel digitizing process as the image is being digitized.", "Turbo Mode", MessageBoxButtons.OK, MessageBoxIcon.Information)
                iWarningTemp14 = 1
            End If
            iGelSpeed = 0
            Exit Sub

        ElseIf sender Is ButtonGelRotate Or sender Is LabelGelRotate Then
            ' cSplashPage chooses the content formSplash shows. The form is shown modally and then
            ' disposed, so the next access through My.Forms creates a new instance.
            cSplashPage = "Rotate"
            My.Forms.formSplash.ShowDialog()
            My.Forms.formSplash.Dispose()
            ' Handles pending window messages after the modal dialog closes and before control
            ' returns.
            Application.DoEvents()
            Exit Sub
        End If

        Exit Sub

' Any error in the branches above ends here, with cLocation naming this handler for
' GeneralErrorHandler.
ErrorHandler: 'come here when error occurs
        cLocation = "formGelSetup: RadioButtonGelOptions_Click"
        Call GeneralErrorHandler()

    End Sub

    Private Sub TextBoxColorMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxColorMode.Click

        ' Selecting all the text on click lets a typed value replace the old one instead of adding
        ' to it.
        Call TextBoxColorMode.SelectAll()

    End Sub

    Private Sub TextBoxColorMode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxColorMode.TextChanged

        ' Changes are ignored while iStartup is 0, so text set during that time is never checked
        ' or reverted.
        If iStartup = 0 Then Exit Sub
        ' Empty text is allowed so the user can clear the box before typing. Text is rejected if
        ' it is not numeric, if its myCInt and myCSng values differ, or if it falls outside 0 to
        ' 100. A rejected entry beeps, goes back to iGelHSBRange, and is selected for retyping.
        If Me.Visible And Len(TextBoxColorMode.Text) > 0 And (Not IsNumeric(TextBoxColorMode.Text) Or myCInt(TextBoxColorMode.Text) <> myCSng(TextBoxColorMode.Text) Or myCInt(TextBoxColorMode.Text) < 0 Or myCInt(TextBoxColorMode.Text) > 100) Then
            Call Beep()
            TextBoxColorMode.Text = iGelHSBRange
            Call TextBoxColorMode.SelectAll()
        End If

    End Sub

    Private Sub TextBoxLaneDrawing1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLaneDrawing1.Click

        ' Selects the lane count text on click, as for the hue range box, so a new value replaces
        ' the old one.
        Call TextBoxLaneDrawing1.SelectAll()

    End Sub

End Class
