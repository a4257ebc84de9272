' Lays out and fills the options panel of the XY setup form, keyed on the shared value
' iXYScanModeValue (1 to 10), which chooses which group boxes appear. XYSetupOptionsLayout places
' the chosen boxes in two columns, a left one at x 8 and a right one at x 296, then sets the panel
' height and puts the OK, Cancel and Default buttons on one row below them. SetOptionButtons
' copies several shared settings into Temp variables and corrects some shared settings for the
' current digitizing mode and grid filter. It then checks the radio buttons that match the stored
' values, and last calls SetOptionsTextEnabled, which enables or disables the text boxes that go
' with particular choices. Both routines read and write module-level state (the iXY variables,
' cDigMode) and send any runtime error to GeneralErrorHandler after naming themselves in
' cLocation.
Partial Public Class formXYSetup
    Inherits System.Windows.Forms.Form

#Region "Form Layout"

    ''' <summary>
    ''' Each mode block positions its group boxes and sets them Visible; nothing here ever sets a
    ''' box to hidden, so a box not named for the current mode keeps whatever visibility it had
    ''' before. For a mode value outside 1 to 10 only the tab order, the panel width and the button
    ''' Left positions are changed.
    ''' </summary>
    Private Sub XYSetupOptionsLayout()
        On Error GoTo ErrorHandler

        ' The three buttons take tab stops 0 to 2 so they come first; the group boxes are numbered
        ' from 3 in reading order, left column top to bottom, then right column top to bottom.
        ButtonXYSetupOptionsOK.TabIndex = 0 : ButtonXYSetupOptionsCancel.TabIndex = 1 : ButtonXYSetupOptionsDefault.TabIndex = 2 'Set TabIndexes
        ' Width and button Left positions are the same for every mode; the buttons sit 89 pixels
        ' apart, and each mode block below sets only their shared Top.
        PanelXYSetupOptions.Width = 578 : ButtonXYSetupOptionsOK.Left = 306 : ButtonXYSetupOptionsCancel.Left = 395 : ButtonXYSetupOptionsDefault.Left = 484

        ' Mode 1 layout: Image View, Color Type, Scale and Grid Line in the left column at tops 8,
        ' 68, 162 and 256; four line-related boxes on the right; buttons at 300 in a 352-high
        ' panel.
        If iXYScanModeValue = 1 Then
            PanelXYSetupOptions.Height = 352
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxGridLine.Left = 8 : GroupBoxGridLine.Top = 256 : GroupBoxGridLine.Visible = True : GroupBoxGridLine.TabIndex = 6
            GroupBoxLineSide.Left = 296 : GroupBoxLineSide.Top = 8 : GroupBoxLineSide.Visible = True : GroupBoxLineSide.TabIndex = 7
            GroupBoxLineDirection.Left = 296 : GroupBoxLineDirection.Top = 102 : GroupBoxLineDirection.Visible = True : GroupBoxLineDirection.TabIndex = 8
            GroupBoxLineAlgorithm.Left = 296 : GroupBoxLineAlgorithm.Top = 162 : GroupBoxLineAlgorithm.Visible = True : GroupBoxLineAlgorithm.TabIndex = 9
            GroupBoxXYSpeed.Left = 296 : GroupBoxXYSpeed.Top = 222 : GroupBoxXYSpeed.Visible = True : GroupBoxXYSpeed.TabIndex = 10
            ButtonXYSetupOptionsOK.Top = 300 : ButtonXYSetupOptionsCancel.Top = 300 : ButtonXYSetupOptionsDefault.Top = 300
        End If

        ' Mode 2 puts the MultiLine box at the top of the right column and moves each later
        ' right-hand box down by 77 (8 to 85, 102 to 179, 162 to 239, 222 to 299), which is why
        ' the panel grows to 396 and the buttons drop to 363.
        If iXYScanModeValue = 2 Then
            PanelXYSetupOptions.Height = 396
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxGridLine.Left = 8 : GroupBoxGridLine.Top = 256 : GroupBoxGridLine.Visible = True : GroupBoxGridLine.TabIndex = 6
            GroupBoxMultiLine.Left = 296 : GroupBoxMultiLine.Top = 8 : GroupBoxMultiLine.Visible = True : GroupBoxMultiLine.TabIndex = 7
            GroupBoxLineSide.Left = 296 : GroupBoxLineSide.Top = 85 : GroupBoxLineSide.Visible = True : GroupBoxLineSide.TabIndex = 8
            GroupBoxLineDirection.Left = 296 : GroupBoxLineDirection.Top = 179 : GroupBoxLineDirection.Visible = True : GroupBoxLineDirection.TabIndex = 9
            GroupBoxLineAlgorithm.Left = 296 : GroupBoxLineAlgorithm.Top = 239 : GroupBoxLineAlgorithm.Visible = True : GroupBoxLineAlgorithm.TabIndex = 10
            GroupBoxXYSpeed.Left = 296 : GroupBoxXYSpeed.Top = 299 : GroupBoxXYSpeed.Visible = True : GroupBoxXYSpeed.TabIndex = 11
            ButtonXYSetupOptionsOK.Top = 363 : ButtonXYSetupOptionsCancel.Top = 363 : ButtonXYSetupOptionsDefault.Top = 363
        End If

        ' Mode 3 swaps Line Side and Line Direction for the Cyclic Follow and Cyclic Reversal
        ' boxes at the same tops, so panel height and button row match mode 1.
        If iXYScanModeValue = 3 Then
            PanelXYSetupOptions.Height = 352
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxGridLine.Left = 8 : GroupBoxGridLine.Top = 256 : GroupBoxGridLine.Visible = True : GroupBoxGridLine.TabIndex = 6
            GroupBoxCyclicFollow.Left = 296 : GroupBoxCyclicFollow.Top = 8 : GroupBoxCyclicFollow.Visible = True : GroupBoxCyclicFollow.TabIndex = 7
            GroupBoxCyclicReversal.Left = 296 : GroupBoxCyclicReversal.Top = 102 : GroupBoxCyclicReversal.Visible = True : GroupBoxCyclicReversal.TabIndex = 8
            GroupBoxLineAlgorithm.Left = 296 : GroupBoxLineAlgorithm.Top = 162 : GroupBoxLineAlgorithm.Visible = True : GroupBoxLineAlgorithm.TabIndex = 9
            GroupBoxXYSpeed.Left = 296 : GroupBoxXYSpeed.Top = 222 : GroupBoxXYSpeed.Visible = True : GroupBoxXYSpeed.TabIndex = 10
            ButtonXYSetupOptionsOK.Top = 300 : ButtonXYSetupOptionsCancel.Top = 300 : ButtonXYSetupOptionsDefault.Top = 300
        End If

        ' Mode 4 starts its right column with Bar Type, which is shorter than Line Side: Line
        ' Direction starts at 85 instead of 102, Speed ends higher at 205, and the buttons sit at
        ' 291 while the panel stays 352 high.
        If iXYScanModeValue = 4 Then
            PanelXYSetupOptions.Height = 352
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxGridLine.Left = 8 : GroupBoxGridLine.Top = 256 : GroupBoxGridLine.Visible = True : GroupBoxGridLine.TabIndex = 6
            GroupBoxBarType.Left = 296 : GroupBoxBarType.Top = 8 : GroupBoxBarType.Visible = True : GroupBoxBarType.TabIndex = 7
            GroupBoxLineDirection.Left = 296 : GroupBoxLineDirection.Top = 85 : GroupBoxLineDirection.Visible = True : GroupBoxLineDirection.TabIndex = 8
            GroupBoxLineAlgorithm.Left = 296 : GroupBoxLineAlgorithm.Top = 145 : GroupBoxLineAlgorithm.Visible = True : GroupBoxLineAlgorithm.TabIndex = 9
            GroupBoxXYSpeed.Left = 296 : GroupBoxXYSpeed.Top = 205 : GroupBoxXYSpeed.Visible = True : GroupBoxXYSpeed.TabIndex = 10
            ButtonXYSetupOptionsOK.Top = 291 : ButtonXYSetupOptionsCancel.Top = 291 : ButtonXYSetupOptionsDefault.Top = 291
        End If

        ' Mode 5 is the mode 2 layout with the Dashed Method box in the slot that MultiLine takes
        ' in mode 2.
        If iXYScanModeValue = 5 Then
            PanelXYSetupOptions.Height = 396
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxGridLine.Left = 8 : GroupBoxGridLine.Top = 256 : GroupBoxGridLine.Visible = True : GroupBoxGridLine.TabIndex = 6
            GroupBoxDashedMethod.Left = 296 : GroupBoxDashedMethod.Top = 8 : GroupBoxDashedMethod.Visible = True : GroupBoxDashedMethod.TabIndex = 7
            GroupBoxLineSide.Left = 296 : GroupBoxLineSide.Top = 85 : GroupBoxLineSide.Visible = True : GroupBoxLineSide.TabIndex = 8
            GroupBoxLineDirection.Left = 296 : GroupBoxLineDirection.Top = 179 : GroupBoxLineDirection.Visible = True : GroupBoxLineDirection.TabIndex = 9
            GroupBoxLineAlgorithm.Left = 296 : GroupBoxLineAlgorithm.Top = 239 : GroupBoxLineAlgorithm.Visible = True : GroupBoxLineAlgorithm.TabIndex = 10
            GroupBoxXYSpeed.Left = 296 : GroupBoxXYSpeed.Top = 299 : GroupBoxXYSpeed.Visible = True : GroupBoxXYSpeed.TabIndex = 11
            ButtonXYSetupOptionsOK.Top = 363 : ButtonXYSetupOptionsCancel.Top = 363 : ButtonXYSetupOptionsDefault.Top = 363
        End If

        ' Mode 6 shows the Contour Follow and Contour Method boxes; Contour Method is taller,
        ' which pushes Algorithm to 179, Speed to 239 and the buttons to 308.
        If iXYScanModeValue = 6 Then
            PanelXYSetupOptions.Height = 352
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxGridLine.Left = 8 : GroupBoxGridLine.Top = 256 : GroupBoxGridLine.Visible = True : GroupBoxGridLine.TabIndex = 6
            GroupBoxContourFollow.Left = 296 : GroupBoxContourFollow.Top = 8 : GroupBoxContourFollow.Visible = True : GroupBoxContourFollow.TabIndex = 7
            GroupBoxContourMethod.Left = 296 : GroupBoxContourMethod.Top = 102 : GroupBoxContourMethod.Visible = True : GroupBoxContourMethod.TabIndex = 8
            GroupBoxLineAlgorithm.Left = 296 : GroupBoxLineAlgorithm.Top = 179 : GroupBoxLineAlgorithm.Visible = True : GroupBoxLineAlgorithm.TabIndex = 9
            GroupBoxXYSpeed.Left = 296 : GroupBoxXYSpeed.Top = 239 : GroupBoxXYSpeed.Visible = True : GroupBoxXYSpeed.TabIndex = 10
            ButtonXYSetupOptionsOK.Top = 308 : ButtonXYSetupOptionsCancel.Top = 308 : ButtonXYSetupOptionsDefault.Top = 308
        End If

        ' Modes 7 and 8 share one layout with no Grid Line box, so the left column ends at Scale;
        ' the panel is reduced to 258 and the buttons move up to 194.
        If iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            PanelXYSetupOptions.Height = 258
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxRasterDirection.Left = 296 : GroupBoxRasterDirection.Top = 8 : GroupBoxRasterDirection.Visible = True : GroupBoxRasterDirection.TabIndex = 6
            GroupBoxXYSpeed.Left = 296 : GroupBoxXYSpeed.Top = 102 : GroupBoxXYSpeed.Visible = True : GroupBoxXYSpeed.TabIndex = 7
            ButtonXYSetupOptionsOK.Top = 194 : ButtonXYSetupOptionsCancel.Top = 194 : ButtonXYSetupOptionsDefault.Top = 194
        End If

        ' Mode 9 uses the same frame as modes 7 and 8 but fills the right column with the Manual
        ' Method and Manual Auto X boxes.
        If iXYScanModeValue = 9 Then
            PanelXYSetupOptions.Height = 258
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxScale.Left = 8 : GroupBoxScale.Top = 162 : GroupBoxScale.Visible = True : GroupBoxScale.TabIndex = 5
            GroupBoxManualMethod.Left = 296 : GroupBoxManualMethod.Top = 8 : GroupBoxManualMethod.Visible = True : GroupBoxManualMethod.TabIndex = 6
            GroupBoxManualAutoX.Left = 296 : GroupBoxManualAutoX.Top = 102 : GroupBoxManualAutoX.Visible = True : GroupBoxManualAutoX.TabIndex = 7
            ButtonXYSetupOptionsOK.Top = 194 : ButtonXYSetupOptionsCancel.Top = 194 : ButtonXYSetupOptionsDefault.Top = 194
        End If

        ' Mode 10 has only two boxes per column and no Scale box, giving the smallest panel (199)
        ' with the buttons at 166.
        If iXYScanModeValue = 10 Then
            PanelXYSetupOptions.Height = 199
            GroupBoxXYMainImageView.Left = 8 : GroupBoxXYMainImageView.Top = 8 : GroupBoxXYMainImageView.Visible = True : GroupBoxXYMainImageView.TabIndex = 3
            GroupBoxXYColorType.Left = 8 : GroupBoxXYColorType.Top = 68 : GroupBoxXYColorType.Visible = True : GroupBoxXYColorType.TabIndex = 4
            GroupBoxManualMethod.Left = 296 : GroupBoxManualMethod.Top = 8 : GroupBoxManualMethod.Visible = True : GroupBoxManualMethod.TabIndex = 5
            GroupBoxAngleUnits.Left = 296 : GroupBoxAngleUnits.Top = 102 : GroupBoxAngleUnits.Visible = True : GroupBoxAngleUnits.TabIndex = 6
            ButtonXYSetupOptionsOK.Top = 166 : ButtonXYSetupOptionsCancel.Top = 166 : ButtonXYSetupOptionsDefault.Top = 166
        End If

        ' Leaves before the handler label so that a normal run does not fall through into the
        ' error path.
        Exit Sub

ErrorHandler:
        ' Any failing statement above jumps here; the routine name goes into the shared cLocation
        ' before control passes to GeneralErrorHandler.
        cLocation = "formXYSetup: XYSetupOptionsLayout" : GeneralErrorHandler()
    End Sub

#End Region

#Region "Option Buttons"

    ''' <summary>
    ''' Besides checking radio buttons, this routine can rewrite shared settings (iXYColorType,
    ''' iXYGridFilter, iXYPointMethod, iXYLineSide, iXYLineDirection, iXYLineAlgorithm,
    ''' iXYAutoIncrements). Those changes stay in effect after the form closes, whatever the Temp
    ''' copies hold.
    ''' </summary>
    Private Sub SetOptionButtons()
        On Error GoTo ErrorHandler

        ' The Temp snapshot is taken before any correction below, so it holds the values as they
        ' were on entry; for example iXYPointMethodTemp stays 3 even when grid filter 3 later
        ' resets iXYPointMethod to 1.
        iXYPointMethodTemp = iXYPointMethod : iXYLineSideTemp = iXYLineSide : iXYLineDirectionTemp = iXYLineDirection
        iXYLineAlgorithmTemp = iXYLineAlgorithm : iXYScaleTypeTemp = iXYScaleType

        'Set ColorType---------------------------------------------------------------------------
        If cDigMode = "D" And iXYColorType <> 4 Then
            ' In "D" mode, unless color type 4 is chosen, the color type follows the image's own
            ' color type, or 1 when that is 0. For example, a stored color type of 3 with image
            ' color type 2 becomes 2.
            If iXYImageColorType <> 0 Then iXYColorType = iXYImageColorType Else iXYColorType = 1
        End If

        ' A view type other than 1 or -1 leaves both view buttons unchanged.
        If iXYViewType = 1 Then RadioButtonXYMainImageView1.Checked = True
        If iXYViewType = -1 Then RadioButtonXYMainImageView2.Checked = True

        ' These lines only check a button; a value outside 1 to 4 leaves the previous selection in
        ' place.
        If iXYColorType = 1 Then RadioButtonColorType1.Checked = True
        If iXYColorType = 2 Then RadioButtonColorType2.Checked = True
        If iXYColorType = 3 Then RadioButtonColorType3.Checked = True
        If iXYColorType = 4 Then RadioButtonColorType4.Checked = True

        ' In a single-line If, every statement after Then runs only when the condition holds. An
        ' image color type of 1 disables color choices 2 and 3, and type 2 disables only choice 3;
        ' nothing here enables them again.
        If iXYImageColorType = 1 Then RadioButtonColorType2.Enabled = False : RadioButtonColorType3.Enabled = False
        If iXYImageColorType = 2 Then RadioButtonColorType3.Enabled = False

        ' The integer range is converted implicitly to text for the gray-scale range box.
        TextBoxColorType.Text = iXYGrayScaleRange
        '--------------------------------------------------------------------------- Set ColorType

        'Set Scale-------------------------------------------------------------------------------
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 _
          Or iXYScanModeValue = 6 Or iXYScanModeValue = 7 Or iXYScanModeValue = 8 Or iXYScanModeValue = 9 Then
            ' Modes 1 to 9 have a Scale box; mode 10 does not, so its scale buttons are not
            ' touched.
            If iXYScaleType = 1 Then RadioButtonScale1.Checked = True
            If iXYScaleType = 2 Then RadioButtonScale2.Checked = True
            If iXYScaleType = 3 Then RadioButtonScale3.Checked = True
            If iXYScaleType = 4 Then RadioButtonScale4.Checked = True
        End If
        '------------------------------------------------------------------------------ Set Scale

        'Set GridLine----------------------------------------------------------------------------
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 _
          Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then

            'Remove GridLine 2 method if cDigMode = "D" unless iXYImageColorType = 2
            If cDigMode = "D" And iXYGridFilter = 2 And iXYImageColorType <> 2 Then iXYGridFilter = 1

            ' Filters 1, 2 and 4 enable Line Side button 4 and the Algorithm box again, because
            ' filter 3 may have disabled them.
            If iXYGridFilter = 1 Then RadioButtonGridLine1.Checked = True : RadioButtonLineSide4.Enabled = True : GroupBoxLineAlgorithm.Enabled = True
            If iXYGridFilter = 2 Then RadioButtonGridLine2.Checked = True : RadioButtonLineSide4.Enabled = True : GroupBoxLineAlgorithm.Enabled = True

            If iXYGridFilter = 3 Then
                ' Grid filter 3 does not offer Line Side button 4. With any other point method the
                ' Algorithm box keeps its current Enabled state.
                RadioButtonGridLine3.Checked = True : RadioButtonLineSide4.Enabled = False

                'LineSide4 and Algorithm change is not retained by unscanit!
                If iXYPointMethod = 3 Then
                    ' Point method 3 is the value the Line Side section maps to button 4, so here
                    ' it is replaced with point method 1, side 1 and algorithm 2, and the
                    ' algorithm choice is locked. This runs before the Line Side and Algorithm
                    ' sections, which therefore show the corrected values.
                    iXYPointMethod = 1 : iXYLineSide = 1 : RadioButtonLineSide1.Checked = True : RadioButtonLineSide4.Enabled = False
                    iXYLineAlgorithm = 2 : RadioButtonLineAlgorithm2.Checked = True : GroupBoxLineAlgorithm.Enabled = False
                End If
            End If

            If iXYGridFilter = 4 Then RadioButtonGridLine4.Checked = True : RadioButtonLineSide4.Enabled = True : GroupBoxLineAlgorithm.Enabled = True

            ' CStr gives the text box the integer range as a string.
            TextBoxGridLine.Text = CStr(iXYGridFilterRange)
        End If
        '---------------------------------------------------------------------------- Set GridLine

        'Set LineSide----------------------------------------------------------------------------
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 5 Then
            ' Line Side buttons map from two settings: point method 1 with side 1 or 2 gives
            ' button 1 or 2, point method 2 gives button 3 and forces side 1, and point method 3
            ' gives button 4.
            If iXYPointMethod = 1 And iXYLineSide = 1 Then RadioButtonLineSide1.Checked = True
            If iXYPointMethod = 1 And iXYLineSide = 2 Then RadioButtonLineSide2.Checked = True
            If iXYPointMethod = 2 Then RadioButtonLineSide3.Checked = True : iXYLineSide = 1
            If iXYPointMethod = 3 Then RadioButtonLineSide4.Checked = True
        End If
        '---------------------------------------------------------------------------- Set LineSide

        'Set LineDirection-----------------------------------------------------------------------
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Then
            ' Mode 3 is left out of this section; it gets its direction from the cyclic mode
            ' below.
            If iXYLineDirection = 1 Then RadioButtonLineDirection1.Checked = True
            If iXYLineDirection = 2 Then RadioButtonLineDirection2.Checked = True
        End If
        '----------------------------------------------------------------------- Set LineDirection

        'Set LineAlgorithm-----------------------------------------------------------------------
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 _
          Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
            ' If grid filter 3 forced algorithm 2 above, this checks button 2 again, which has no
            ' further effect.
            If iXYLineAlgorithm = 1 Then RadioButtonLineAlgorithm1.Checked = True
            If iXYLineAlgorithm = 2 Then RadioButtonLineAlgorithm2.Checked = True
        End If
        '----------------------------------------------------------------------- Set LineAlgorithm

        'Set XYSpeed-----------------------------------------------------------------------------
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 _
          Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Or iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            ' Speed runs from 0 to 5 and applies to modes 1 to 8; modes 9 and 10 have no Speed
            ' box.
            If iXYSpeed = 0 Then RadioButtonXYSpeed0.Checked = True
            If iXYSpeed = 1 Then RadioButtonXYSpeed1.Checked = True
            If iXYSpeed = 2 Then RadioButtonXYSpeed2.Checked = True
            If iXYSpeed = 3 Then RadioButtonXYSpeed3.Checked = True
            If iXYSpeed = 4 Then RadioButtonXYSpeed4.Checked = True
            If iXYSpeed = 5 Then RadioButtonXYSpeed5.Checked = True
        End If
        '----------------------------------------------------------------------------- Set XYSpeed

        'Set MultiLine---------------------------------------------------------------------------
        If iXYScanModeValue = 2 Then
            ' MultiLine applies only to mode 2, the one layout that shows its box.
            If iXYMultiLine = 1 Then RadioButtonMultiLine1.Checked = True
            If iXYMultiLine = 2 Then RadioButtonMultiLine2.Checked = True
            If iXYMultiLine = 3 Then RadioButtonMultiLine3.Checked = True
        End If
        '--------------------------------------------------------------------------- Set MultiLine

        'Set CyclicFollow------------------------------------------------------------------------
        If iXYScanModeValue = 3 Then
            ' The cyclic mode encodes side and direction as mode = 2 × (side − 1) + direction; for
            ' example mode 3 sets side 2 and direction 1. These assignments overwrite the shared
            ' side and direction values.
            If iXYCyclicMode = 1 Then RadioButtonCyclicFollow1.Checked = True : iXYLineSide = 1 : iXYLineDirection = 1
            If iXYCyclicMode = 2 Then RadioButtonCyclicFollow2.Checked = True : iXYLineSide = 1 : iXYLineDirection = 2
            If iXYCyclicMode = 3 Then RadioButtonCyclicFollow3.Checked = True : iXYLineSide = 2 : iXYLineDirection = 1
            If iXYCyclicMode = 4 Then RadioButtonCyclicFollow4.Checked = True : iXYLineSide = 2 : iXYLineDirection = 2
            If iXYCyclicReverse = 1 Then RadioButtonCyclicReversal1.Checked = True
            If iXYCyclicReverse = 2 Then RadioButtonCyclicReversal2.Checked = True
        End If
        '------------------------------------------------------------------------ Set CyclicFollow

        'Set BarType-----------------------------------------------------------------------------
        If iXYScanModeValue = 4 Then
            ' Bar Type uses the Line Side mapping without a point-method-3 case; point method 2
            ' again forces side 1.
            If iXYPointMethod = 1 And iXYLineSide = 1 Then RadioButtonBarType1.Checked = True
            If iXYPointMethod = 1 And iXYLineSide = 2 Then RadioButtonBarType2.Checked = True
            If iXYPointMethod = 2 Then RadioButtonBarType3.Checked = True : iXYLineSide = 1
        End If
        '----------------------------------------------------------------------------- Set BarType

        'Set DashedMethod------------------------------------------------------------------------
        If iXYScanModeValue = 5 Then
            ' The dashed method and its vertical window are stored in shared variables that the
            ' contour section below also reads.
            If iXYDashedMethod = 1 Then RadioButtonDashedMethod1.Checked = True
            If iXYDashedMethod = 2 Then RadioButtonDashedMethod2.Checked = True
            TextBoxDashedMethod.Text = CStr(iXYDashedVertWindow)
        End If
        '------------------------------------------------------------------------ Set DashedMethod

        'Set ContourFollow-----------------------------------------------------------------------
        If iXYScanModeValue = 6 Then
            ' Contour mode reuses iXYCyclicMode, iXYDashedMethod and iXYDashedVertWindow, so
            ' contour, cyclic and dashed settings share stored values, and the same side and
            ' direction encoding as the cyclic section applies.
            If iXYCyclicMode = 1 Then RadioButtonContourFollow1.Checked = True : iXYLineSide = 1 : iXYLineDirection = 1
            If iXYCyclicMode = 2 Then RadioButtonContourFollow2.Checked = True : iXYLineSide = 1 : iXYLineDirection = 2
            If iXYCyclicMode = 3 Then RadioButtonContourFollow3.Checked = True : iXYLineSide = 2 : iXYLineDirection = 1
            If iXYCyclicMode = 4 Then RadioButtonContourFollow4.Checked = True : iXYLineSide = 2 : iXYLineDirection = 2
            If iXYDashedMethod = 1 Then RadioButtonContourMethod1.Checked = True
            If iXYDashedMethod = 2 Then RadioButtonContourMethod2.Checked = True
            TextBoxContourMethod.Text = CStr(iXYDashedVertWindow)
        End If
        '----------------------------------------------------------------------- Set ContourFollow

        'Set RasterDirection---------------------------------------------------------------------
        If iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            ' Raster buttons number as 2 × (direction − 1) + side; for example direction 2 with
            ' side 1 gives button 3. This order differs from the cyclic encoding above.
            If iXYLineDirection = 1 And iXYLineSide = 1 Then RadioButtonRasterDirection1.Checked = True
            If iXYLineDirection = 1 And iXYLineSide = 2 Then RadioButtonRasterDirection2.Checked = True
            If iXYLineDirection = 2 And iXYLineSide = 1 Then RadioButtonRasterDirection3.Checked = True
            If iXYLineDirection = 2 And iXYLineSide = 2 Then RadioButtonRasterDirection4.Checked = True

            ' These lines run after the direction-and-side mapping, so a point method of 2 or 3
            ' overrides it: setting a radio button's Checked clears the other buttons in the same
            ' container, so the later assignment wins.
            If iXYPointMethod = 2 Then RadioButtonRasterDirection3.Checked = True : iXYLineSide = 1
            If iXYPointMethod = 3 Then RadioButtonRasterDirection4.Checked = True
        End If
        '------------------------------------------------------------------------Set RasterDirection

        'Set ManualMethod------------------------------------------------------------------------
        If iXYScanModeValue = 9 Or iXYScanModeValue = 10 Then
            ' Manual methods 2 and 3 force auto increments to 2 and disable the Auto X box; method
            ' 1 does not enable that box again here.
            If iXYManualMethod = 1 Then RadioButtonManualMethod1.Checked = True
            If iXYManualMethod = 2 Then RadioButtonManualMethod2.Checked = True : iXYAutoIncrements = 2 : GroupBoxManualAutoX.Enabled = False
            If iXYManualMethod = 3 Then RadioButtonManualMethod3.Checked = True : iXYAutoIncrements = 2 : GroupBoxManualAutoX.Enabled = False
            ' The search size is shown as text and is editable only for manual method 3, which
            ' SetOptionsTextEnabled decides.
            TextBoxManualMethod.Text = CStr(iXYManualSearchSize)
        End If
        '------------------------------------------------------------------------ Set ManualMethod

        'Set ManualAutoX------------------------------------------------------------------------
        If iXYScanModeValue = 9 Then
            ' This runs after the forcing above, so manual methods 2 and 3 always show Auto X
            ' button 2 in mode 9.
            If iXYAutoIncrements = 1 Then RadioButtonManualAutoX1.Checked = True
            If iXYAutoIncrements = 2 Then RadioButtonManualAutoX2.Checked = True
        End If
        '------------------------------------------------------------------------ Set ManualAutoX

        'Set AngleUnits------------------------------------------------------------------------
        If iXYScanModeValue = 10 Then
            ' Angle units appear only in mode 10, the one layout that shows this box.
            If iXYAngleUnits = 1 Then RadioButtonAngleUnits1.Checked = True
            If iXYAngleUnits = 2 Then RadioButtonAngleUnits2.Checked = True
        End If
        '------------------------------------------------------------------------ Set AngleUnits

        'Call SetOptionsTextEnabled-----------------------------------------------------------------
        SetOptionsTextEnabled()

        ' SetOptionsTextEnabled runs first, once all values are corrected. In "R" mode the Scale,
        ' Color Type, Grid Line and Angle Units boxes and the Default button are then disabled, so
        ' they show the stored values but cannot be changed.
        If cDigMode = "R" Then
            GroupBoxScale.Enabled = False : GroupBoxXYColorType.Enabled = False
            GroupBoxGridLine.Enabled = False : GroupBoxAngleUnits.Enabled = False
            ButtonXYSetupOptionsDefault.Enabled = False
        End If

        ' Leaves before the handler label so that a normal run does not fall through into the
        ' error path.
        Exit Sub
ErrorHandler:
        ' The routine name goes into cLocation before control passes to the shared handler.
        cLocation = "formXYSetup: SetOptionButtons" : GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Enables each label and text box pair only for the choice that uses its number: color type 2
    ''' for the gray-scale range, grid filter 4 for the grid range, manual method 3 for the search
    ''' size. It has no handler of its own, so an error here rises to the caller's On Error handler.
    ''' </summary>
    Private Sub SetOptionsTextEnabled()
        Select Case iXYColorType
            Case 2 : LabelColorType.Enabled = True : TextBoxColorType.Enabled = True
            Case Else : LabelColorType.Enabled = False : TextBoxColorType.Enabled = False
        End Select

        Select Case iXYGridFilter
            Case 4 : LabelGridLine.Enabled = True : TextBoxGridLine.Enabled = True
            Case Else : LabelGridLine.Enabled = False : TextBoxGridLine.Enabled = False
        End Select

        Select Case iXYManualMethod
            Case 3 : LabelManualMethod.Enabled = True : TextBoxManualMethod.Enabled = True
            Case Else : LabelManualMethod.Enabled = False : TextBoxManualMethod.Enabled = False
        End Select
    End Sub

#End Region

End Class
