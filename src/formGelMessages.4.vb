' Event handlers for one dialog form that hosts several small panels: a color picker for
' crosshair, box and profile lines, lane-letter buttons, start and tracking-dye Y positions for
' relative mobility, and settings for automatic peak finding. Nothing is passed by parameter. The
' caller fills shared variables such as iMessageSendFlag1 and iMessageSendFlag3, and each panel
' writes its results to shared variables such as iMessageReturnFlag1/2, the color indices or the
' auto-find settings, then leaves through CloseFormGelMessages. Typed text is read through myCInt
' and myCSng, which turn text that is not numeric into 0 rather than raising an error, so range
' checks see 0 for bad input.
Partial Public Class formGelMessages
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accepting the segment-box panel only closes the form, because no value from that panel is
    ''' read here.
    ''' </summary>
    Private Sub ButtonGelSlideSegBoxesDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSlideSegBoxesDone.Click
        '--------------------
        'CLOSE THIS FORM
        '--------------------
        Call CloseFormGelMessages()
    End Sub

    ''' <summary>
    ''' Each palette strip is a row of swatches 18 pixels wide, so the click position gives the
    ''' swatch index. A click at X=40 gives Floor(40/18)=2.
    ''' </summary>
    Private Sub PictureBoxGelSetColors1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelSetColors1.MouseDown
        '--------------------
        'CROSSHAIR COLOR
        '--------------------
        iGelCrosshairColor = Math.Floor(e.X / 18)
        ' Moves the selection markers and recolors the sample lines so they show the new index at
        ' once.
        Call SetGelSetColors()
    End Sub
    ''' <summary>
    ''' Same 18-pixel swatch mapping as the crosshair strip, but it stores the normal box color.
    ''' </summary>
    Private Sub PictureBoxGelSetColors2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelSetColors2.MouseDown
        '--------------------
        'BOX COLOR
        '--------------------
        iGelBoxColor = Math.Floor(e.X / 18)
        ' Refreshing here also resets the sample box lines to the base color, whatever flash phase
        ' the timer was in.
        Call SetGelSetColors()
    End Sub
    ''' <summary>
    ''' This index is the alternate color that TimerSampleHighlight swaps in when the sample boxes
    ''' flash.
    ''' </summary>
    Private Sub PictureBoxGelSetColors3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelSetColors3.MouseDown
        '--------------------
        'BOX COLOR HIGHLIGHT
        '--------------------
        iGelBoxColorHighlight = Math.Floor(e.X / 18)
        ' Refresh so the marker on the highlight strip follows the click.
        Call SetGelSetColors()
    End Sub
    ''' <summary>
    ''' First profile color; SetGelSetColors applies it to two sample lines, Peak1 and Peak3.
    ''' </summary>
    Private Sub PictureBoxGelSetColors4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelSetColors4.MouseDown
        '--------------------
        'PROFILE COLOR
        '--------------------
        iGelProfileColor = Math.Floor(e.X / 18)
        ' Refresh markers and sample lines.
        Call SetGelSetColors()
    End Sub
    ''' <summary>
    ''' Second profile color; only sample line Peak2 uses it.
    ''' </summary>
    Private Sub PictureBoxGelSetColors5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelSetColors5.MouseDown
        '--------------------
        'PROFILE COLOR 2
        '--------------------
        iGelProfileColor2 = Math.Floor(e.X / 18)
        ' Refresh markers and sample lines.
        Call SetGelSetColors()
    End Sub
    ''' <summary>
    ''' Third profile color; only sample line Peak4 uses it.
    ''' </summary>
    Private Sub PictureBoxGelSetColors6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelSetColors6.MouseDown
        '--------------------
        'PROFILE COLOR 3
        '--------------------
        iGelProfileColor3 = Math.Floor(e.X / 18)
        ' Refresh markers and sample lines.
        Call SetGelSetColors()
    End Sub
    ''' <summary>
    ''' Places each marker over its chosen swatch and paints the sample lines from the six stored
    ''' indices, so the preview always matches the shared state. It is called after every change,
    ''' including the default reset.
    ''' </summary>
    Private Sub SetGelSetColors()
        '--------------------
        'SET COLORS
        '--------------------
        PictureBoxGelSetColors1a.Left = (iGelCrosshairColor * 18) + PictureBoxGelSetColors1.Left + 3
        ' Marker X = index*18 + strip Left + 3. For index 2 on a strip at Left 100 that gives
        ' 36+100+3 = 139, which sits 3 pixels inside the third swatch.
        PictureBoxGelSetColors2a.Left = (iGelBoxColor * 18) + PictureBoxGelSetColors2.Left + 3
        PictureBoxGelSetColors3a.Left = (iGelBoxColorHighlight * 18) + PictureBoxGelSetColors3.Left + 3
        PictureBoxGelSetColors4a.Left = (iGelProfileColor * 18) + PictureBoxGelSetColors4.Left + 3
        PictureBoxGelSetColors5a.Left = (iGelProfileColor2 * 18) + PictureBoxGelSetColors5.Left + 3
        PictureBoxGelSetColors6a.Left = (iGelProfileColor3 * 18) + PictureBoxGelSetColors6.Left + 3
        ' formMain.myQBColor converts a stored index into the Color given to each sample line.
        LinepbGelSetColorCrosshair1.BackColor = formMain.myQBColor(iGelCrosshairColor)
        LinepbGelSetColorCrosshair2.BackColor = formMain.myQBColor(iGelCrosshairColor)
        ' All four sides of the sample box take the base box color. The timer compares Box1
        ' against this color to decide which phase comes next.
        LinepbGelSetColorBox1.BackColor = formMain.myQBColor(iGelBoxColor)
        LinepbGelSetColorBox2.BackColor = formMain.myQBColor(iGelBoxColor)
        LinepbGelSetColorBox3.BackColor = formMain.myQBColor(iGelBoxColor)
        LinepbGelSetColorBox4.BackColor = formMain.myQBColor(iGelBoxColor)
        ' Peak1 and Peak3 share the first profile color, while Peak2 and Peak4 each show one of
        ' the other two profile colors.
        LinepbGelSetColorPeak1.BackColor = formMain.myQBColor(iGelProfileColor)
        LinepbGelSetColorPeak3.BackColor = formMain.myQBColor(iGelProfileColor)
        LinepbGelSetColorPeak2.BackColor = formMain.myQBColor(iGelProfileColor2)
        LinepbGelSetColorPeak4.BackColor = formMain.myQBColor(iGelProfileColor3)
    End Sub
    ''' <summary>
    ''' The colors are already stored in the shared variables on each click, so OK has nothing left
    ''' to commit and only closes the form.
    ''' </summary>
    Private Sub ButtonGelSetColorsOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetColorsOK.Click
        '--------------------
        'CLOSE THIS FORM
        '--------------------
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Restores fixed default indices for all six colors, then refreshes the preview.
    ''' </summary>
    Private Sub ButtonGelSetColorsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetColorsDefault.Click
        '--------------------
        'DEFAULT COLORS
        '--------------------
        iGelCrosshairColor = 12
        iGelBoxColor = 12
        iGelBoxColorHighlight = 4
        iGelProfileColor = 12
        iGelProfileColor2 = 13
        iGelProfileColor3 = 9
        ' Without this call the markers and sample lines would keep showing the old selection.
        Call SetGelSetColors()
    End Sub
    ''' <summary>
    ''' On each tick the four sample box lines toggle between the box color and the highlight color.
    ''' The current phase is read from Box1's color, so no separate flag is kept.
    ''' </summary>
    Private Sub TimerSampleHighlight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSampleHighlight.Tick
        '--------------------
        'FLASH HIGHLIGHT BOXES
        '--------------------
        If LinepbGelSetColorBox1.BackColor = formMain.myQBColor(iGelBoxColor) Then
            ' All four sides change together so the box flashes as one unit.
            LinepbGelSetColorBox1.BackColor = formMain.myQBColor(iGelBoxColorHighlight)
            LinepbGelSetColorBox2.BackColor = formMain.myQBColor(iGelBoxColorHighlight)
            LinepbGelSetColorBox3.BackColor = formMain.myQBColor(iGelBoxColorHighlight)
            LinepbGelSetColorBox4.BackColor = formMain.myQBColor(iGelBoxColorHighlight)
        Else
            ' Return to the base color for the other half of the flash cycle.
            LinepbGelSetColorBox1.BackColor = formMain.myQBColor(iGelBoxColor)
            LinepbGelSetColorBox2.BackColor = formMain.myQBColor(iGelBoxColor)
            LinepbGelSetColorBox3.BackColor = formMain.myQBColor(iGelBoxColor)
            LinepbGelSetColorBox4.BackColor = formMain.myQBColor(iGelBoxColor)
        End If
    End Sub
    ''' <summary>
    ''' The caller puts the segment index in iMessageSendFlag1 before showing the form. This button
    ''' stores the letter for that segment.
    ''' </summary>
    Private Sub ButtonGelSequenceNameA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSequenceNameA.Click
        '--------------------
        'ASSIGN LANE NAME "A"
        '--------------------
        cSegName(iMessageSendFlag1) = "A"
        ' The flag separates a segment that was given a letter from one left at its previous
        ' value.
        bSegName(iMessageSendFlag1) = True 'Segment Was Named

        'CLOSE THIS FORM
        iMessageReturnFlag1 = 1
        ' A return value of 1 tells the caller a letter was chosen. If the form is closed another
        ' way, this handler does not set it.
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Same as the A button, but it stores "C" for segment iMessageSendFlag1.
    ''' </summary>
    Private Sub ButtonGelSequenceNameC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSequenceNameC.Click
        '--------------------
        'ASSIGN LANE NAME "C"
        '--------------------
        cSegName(iMessageSendFlag1) = "C"
        ' Mark the segment as named.
        bSegName(iMessageSendFlag1) = True 'Segment Was Named

        'CLOSE THIS FORM
        iMessageReturnFlag1 = 1
        ' Return 1 so the caller knows a letter was assigned.
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Same as the A button, but it stores "G".
    ''' </summary>
    Private Sub ButtonGelSequenceNameG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSequenceNameG.Click
        '--------------------
        'ASSIGN LANE NAME "G"
        '--------------------
        cSegName(iMessageSendFlag1) = "G"
        ' Mark the segment as named.
        bSegName(iMessageSendFlag1) = True 'Segment Was Named

        'CLOSE THIS FORM
        iMessageReturnFlag1 = 1
        ' Return 1 so the caller knows a letter was assigned.
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Same as the A button, but it stores "T".
    ''' </summary>
    Private Sub ButtonGelSequenceNameT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSequenceNameT.Click
        '--------------------
        'ASSIGN LANE NAME "T"
        '--------------------
        cSegName(iMessageSendFlag1) = "T"
        ' Mark the segment as named.
        bSegName(iMessageSendFlag1) = True 'Segment Was Named

        'CLOSE THIS FORM
        iMessageReturnFlag1 = 1
        ' Return 1 so the caller knows a letter was assigned.
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Validates both Y positions, stores them in iMessageReturnFlag1/2, redraws the two horizontal
    ''' marker lines on formGel, and then checks their order before closing.
    ''' </summary>
    Private Sub ButtonGelRelativeMobilityOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelRelativeMobilityOK.Click
        '--------------------
        'Check for Data RULES
        '--------------------
        If TextBoxGelRelativeMobilityYStart.Text = "" Then TextBoxGelRelativeMobilityYStart.Text = "0"
        If TextBoxGelRelativeMobilityYTracking.Text = "" Then TextBoxGelRelativeMobilityYTracking.Text = "0"
        ' VB's Or does not short-circuit, so every test runs. myCInt returns 0 for text that is
        ' not numeric, so these calls do not throw. The text must be whole pixels from 0 to
        ' iImageHeight. "12.5" fails on the "." test and also because CInt gives 12 while CSng
        ' gives 12.5. "1,000" is rejected by the comma test.
        If TextBoxGelRelativeMobilityYStart.Text = "" _
                Or IsNumeric(TextBoxGelRelativeMobilityYStart.Text) = False _
                Or myCInt(TextBoxGelRelativeMobilityYStart.Text) < 0 _
                Or myCInt(TextBoxGelRelativeMobilityYStart.Text) > iImageHeight _
                Or myCInt(TextBoxGelRelativeMobilityYStart.Text) <> myCSng(TextBoxGelRelativeMobilityYStart.Text) _
                Or TextBoxGelRelativeMobilityYStart.Text.Contains(".") _
                Or TextBoxGelRelativeMobilityYStart.Text.Contains(",") _
                Or TextBoxGelRelativeMobilityYTracking.Text = "" _
                Or IsNumeric(TextBoxGelRelativeMobilityYTracking.Text) = False _
                Or myCInt(TextBoxGelRelativeMobilityYTracking.Text) < 0 _
                Or myCInt(TextBoxGelRelativeMobilityYTracking.Text) > iImageHeight _
                Or myCInt(TextBoxGelRelativeMobilityYTracking.Text) <> myCSng(TextBoxGelRelativeMobilityYTracking.Text) _
                Or TextBoxGelRelativeMobilityYTracking.Text.Contains(".") _
                Or TextBoxGelRelativeMobilityYTracking.Text.Contains(",") Then
            ' The dialog stays open so the user can correct the value.
            MessageBox.Show("The Start Y Position and Tracking Dye Y Position must be Integer values within the Range: 0 - " & iImageHeight, "Relative Mobility Positions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        '--------------------
        'CONTINUE
        '--------------------
        iMessageReturnFlag1 = myCInt(TextBoxGelRelativeMobilityYStart.Text)
        iMessageReturnFlag2 = myCInt(TextBoxGelRelativeMobilityYTracking.Text)
        '--------------------
        'UP
        '--------------------
        If iGelScanDirection = 1 Then
            ' When the panel shows the image at full height, rows map one to one.
            ' iMessageSendFlag3 is added as the vertical offset of the drawing area.
            If iPanelHeight = iImageHeight Then
                formGel.LineShapeRelMobYStart.Y1 = iMessageReturnFlag1 + iMessageSendFlag3
            Else
                ' Scaled mapping: imageHeight 1000, panelHeight 500, row 300 and offset 10 give
                ' Int(0.3*500)+10 = 160.
                formGel.LineShapeRelMobYStart.Y1 = Int(iMessageReturnFlag1 / iImageHeight * iPanelHeight) + iMessageSendFlag3
            End If
            If iPanelHeight = iImageHeight Then
                formGel.LineShapeRelMobYTracking.Y1 = iMessageReturnFlag2 + iMessageSendFlag3
            Else
                formGel.LineShapeRelMobYTracking.Y1 = Int(iMessageReturnFlag2 / iImageHeight * iPanelHeight) + iMessageSendFlag3
            End If
        End If
        '--------------------
        'DOWN
        '--------------------
        If iGelScanDirection = 2 Then
            If iPanelHeight = iImageHeight Then
                formGel.LineShapeRelMobYStart.Y1 = iImageHeight - iMessageReturnFlag1 + iMessageSendFlag3
            Else
                ' With the same numbers as above, Int((1000-300)/1000*500)+10 = 360.
                formGel.LineShapeRelMobYStart.Y1 = Int((iImageHeight - iMessageReturnFlag1) / iImageHeight * iPanelHeight) + iMessageSendFlag3
            End If
            If iPanelHeight = iImageHeight Then
                formGel.LineShapeRelMobYTracking.Y1 = iImageHeight - iMessageReturnFlag2 + iMessageSendFlag3
            Else
                formGel.LineShapeRelMobYTracking.Y1 = Int((iImageHeight - iMessageReturnFlag2) / iImageHeight * iPanelHeight) + iMessageSendFlag3
            End If
        End If
        ' Setting Y2 equal to Y1 keeps each marker horizontal.
        formGel.LineShapeRelMobYStart.Y2 = formGel.LineShapeRelMobYStart.Y1
        formGel.LineShapeRelMobYTracking.Y2 = formGel.LineShapeRelMobYTracking.Y1

        '--------------------
        'Check for DATA RULES
        '--------------------
        If iMessageReturnFlag1 <> 0 And (iMessageReturnFlag1 = iMessageReturnFlag2) Then
            ' By this point the lines have already moved and the return flags hold the typed
            ' values, even though the form stays open.
            MessageBox.Show("The Start Y Position and the Tracking Dye Y Position values Cannot be the same value.", "Relative Mobility Positions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf iMessageReturnFlag1 > iMessageReturnFlag2 Then
            MessageBox.Show("The Tracking Dye Y Position value must be greater than the Start Y Position value.", "Relative Mobility Positions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        '------------------------
        'CLOSE THIS FORMS WINDOW
        '------------------------
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Only the text changes here. The TextChanged handlers then move the marker lines to row 0.
    ''' </summary>
    Private Sub ButtonGelRelativeMobilityReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelRelativeMobilityReset.Click
        '--------------------
        'RESET
        '--------------------
        TextBoxGelRelativeMobilityYStart.Text = "0"
        TextBoxGelRelativeMobilityYTracking.Text = "0"
    End Sub
    ''' <summary>
    ''' Live preview: each edit of the start box moves the start marker on formGel before OK is
    ''' pressed.
    ''' </summary>
    Private Sub TextBoxGelRelativeMobilityYStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxGelRelativeMobilityYStart.TextChanged
        '--------------------
        'VALID DATA
        '--------------------
        If TextBoxGelRelativeMobilityYStart.Text = "" Then Exit Sub
        ' Text that is not numeric reads as 0 through myCInt, so it passes this test and draws the
        ' line at row 0.
        If myCInt(TextBoxGelRelativeMobilityYStart.Text) >= 0 And myCInt(TextBoxGelRelativeMobilityYStart.Text) <= iImageHeight Then
            ' The return flag is updated on each valid edit, not only when OK is pressed.
            iMessageReturnFlag1 = myCInt(TextBoxGelRelativeMobilityYStart.Text)

            '--------------------
            'POSITION BAR
            '--------------------
            formGel.LineShapeRelMobYStart.X1 = 0
            formGel.LineShapeRelMobYStart.X2 = formGel.PictureBoxGelMain.ClientSize.Width
            '--------------------
            'UP
            '--------------------
            If iGelScanDirection = 1 Then
                If iPanelHeight = iImageHeight Then
                    formGel.LineShapeRelMobYStart.Y1 = iMessageReturnFlag1 + iMessageSendFlag3
                Else
                    formGel.LineShapeRelMobYStart.Y1 = Int(iMessageReturnFlag1 / iImageHeight * iPanelHeight) + iMessageSendFlag3
                End If
            End If
            '--------------------
            'DOWN
            '--------------------
            If iGelScanDirection = 2 Then
                If iPanelHeight = iImageHeight Then
                    formGel.LineShapeRelMobYStart.Y1 = iImageHeight - iMessageReturnFlag1 + iMessageSendFlag3
                Else
                    formGel.LineShapeRelMobYStart.Y1 = Int((iImageHeight - iMessageReturnFlag1) / iImageHeight * iPanelHeight) + iMessageSendFlag3
                End If
            End If
            ' Keep the line horizontal, then show it. It may have been hidden by an earlier value
            ' that was out of range.
            formGel.LineShapeRelMobYStart.Y2 = formGel.LineShapeRelMobYStart.Y1
            formGel.LineShapeRelMobYStart.Visible = True
        End If
        '--------------------
        'INVALID DATA
        '--------------------
        If myCInt(TextBoxGelRelativeMobilityYStart.Text) < 0 Or myCInt(TextBoxGelRelativeMobilityYStart.Text) > iImageHeight Then
            formGel.LineShapeRelMobYStart.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Live preview for the tracking-dye marker, with the same rules as the start box.
    ''' </summary>
    Private Sub TextBoxGelRelativeMobilityYTracking_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxGelRelativeMobilityYTracking.TextChanged
        '--------------------
        'VALID DATA
        '--------------------
        If TextBoxGelRelativeMobilityYTracking.Text = "" Then Exit Sub
        ' Text that is not numeric reads as 0, so the line is drawn at row 0.
        If myCInt(TextBoxGelRelativeMobilityYTracking.Text) >= 0 And myCInt(TextBoxGelRelativeMobilityYTracking.Text) <= iImageHeight Then
            iMessageReturnFlag2 = myCInt(TextBoxGelRelativeMobilityYTracking.Text)

            '--------------------
            'POSITION BAR
            '--------------------
            formGel.LineShapeRelMobYTracking.X1 = -2
            formGel.LineShapeRelMobYTracking.X2 = formGel.PictureBoxGelMain.ClientSize.Width + 4
            '--------------------
            'UP
            '--------------------
            If iGelScanDirection = 1 Then
                If iPanelHeight = iImageHeight Then
                    formGel.LineShapeRelMobYTracking.Y1 = iMessageReturnFlag2 + iMessageSendFlag3
                Else
                    formGel.LineShapeRelMobYTracking.Y1 = Int(iMessageReturnFlag2 / iImageHeight * iPanelHeight) + iMessageSendFlag3
                End If
            End If
            '--------------------
            'DOWN
            '--------------------
            If iGelScanDirection = 2 Then
                If iPanelHeight = iImageHeight Then
                    formGel.LineShapeRelMobYTracking.Y1 = iImageHeight - iMessageReturnFlag2 + iMessageSendFlag3
                Else
                    formGel.LineShapeRelMobYTracking.Y1 = Int((iImageHeight - iMessageReturnFlag2) / iImageHeight * iPanelHeight) + iMessageSendFlag3
                End If
            End If
            ' Keep it horizontal and make it visible again.
            formGel.LineShapeRelMobYTracking.Y2 = formGel.LineShapeRelMobYTracking.Y1
            formGel.LineShapeRelMobYTracking.Visible = True
        End If
        '--------------------
        'INVALID DATA
        '--------------------
        If myCInt(TextBoxGelRelativeMobilityYTracking.Text) < 0 Or myCInt(TextBoxGelRelativeMobilityYTracking.Text) > iImageHeight Then
            formGel.LineShapeRelMobYTracking.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shows fixed help text about the sensitivity choices. No state changes.
    ''' </summary>
    Private Sub ButtonGelDensityAutoFindHelp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDensityAutoFindHelp1.Click
        '--------------------
        'HELP BUTTON 1
        '--------------------
        MessageBox.Show("Select the Peak Sensitivity Threshold that works best for Automatically finding the Peaks in the density profile." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Peaks can also be added, deleted, and repositioned Manually in the density profile screen.", "Peak Sensitivity Threshold", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Shows fixed help text about the minimum peak width. No state changes.
    ''' </summary>
    Private Sub ButtonGelDensityAutoFindHelp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDensityAutoFindHelp2.Click
        '--------------------
        'HELP BUTTON 2
        '--------------------
        MessageBox.Show("Select the Peak Width Threshold that works best for Automatically finding the Peaks in the density profile." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Setting the Minimum Peak Width correctly can help ignore (or find) small peaks in the density profile.", "Peak Width Threshold", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Validates the minimum peak width, converts the checked sensitivity button into a mode and a
    ''' threshold, and then returns 1 to signal that peak finding should go ahead.
    ''' </summary>
    Private Sub ButtonGelDensityAutoFindOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDensityAutoFindOK.Click
        '--------------------
        'Check for Data RULES
        '--------------------
        If myCInt(TextBoxGelDensityAutoFind.Text) <= 0 Or myCInt(TextBoxGelDensityAutoFind.Text) <> myCSng(TextBoxGelDensityAutoFind.Text) Or TextBoxGelDensityAutoFind.Text.Contains(".") Or TextBoxGelDensityAutoFind.Text.Contains(",") Then
            ' The form stays open and the shared settings are unchanged.
            MessageBox.Show("The Minimum Peak Width must contain only positive integer values greater than zero.", "Minimum Peak Width", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        '--------------------
        'CONTINUE
        '--------------------
        iGelAutoFindPeakWidth = CInt(TextBoxGelDensityAutoFind.Text)
        ' Each button sets a mode number and a threshold. If no button is checked, the previous
        ' mode and threshold are kept.
        If RadioButtonGelDensitySensitivity1.Checked Then iGelAutoFindMode = 1 : sGelAutoFindThresh = 0.25
        If RadioButtonGelDensitySensitivity2.Checked Then iGelAutoFindMode = 2 : sGelAutoFindThresh = 0.15
        If RadioButtonGelDensitySensitivity3.Checked Then iGelAutoFindMode = 3 : sGelAutoFindThresh = 0.1
        If RadioButtonGelDensitySensitivity4.Checked Then iGelAutoFindMode = 4 : sGelAutoFindThresh = 0.05
        If RadioButtonGelDensitySensitivity5.Checked Then iGelAutoFindMode = 5 : sGelAutoFindThresh = 0.022
        If RadioButtonGelDensitySensitivity6.Checked Then iGelAutoFindMode = 6 : sGelAutoFindThresh = 0.01
        If RadioButtonGelDensitySensitivity7.Checked Then iGelAutoFindMode = 7 : sGelAutoFindThresh = 0.006
        If RadioButtonGelDensitySensitivity8.Checked Then iGelAutoFindMode = 8 : sGelAutoFindThresh = 0.004
        If RadioButtonGelDensitySensitivity9.Checked Then iGelAutoFindMode = 9 : sGelAutoFindThresh = 0.002
        If RadioButtonGelDensitySensitivity10.Checked Then iGelAutoFindMode = 10 : sGelAutoFindThresh = 0.001
        ' Buttons 11-20 repeat the same threshold ladder as buttons 1-10, from 0.25 down to 0.001.
        ' Only iGelAutoFindMode tells the two groups apart.
        If RadioButtonGelDensitySensitivity11.Checked Then iGelAutoFindMode = 11 : sGelAutoFindThresh = 0.25
        If RadioButtonGelDensitySensitivity12.Checked Then iGelAutoFindMode = 12 : sGelAutoFindThresh = 0.15
        If RadioButtonGelDensitySensitivity13.Checked Then iGelAutoFindMode = 13 : sGelAutoFindThresh = 0.1
        If RadioButtonGelDensitySensitivity14.Checked Then iGelAutoFindMode = 14 : sGelAutoFindThresh = 0.05
        If RadioButtonGelDensitySensitivity15.Checked Then iGelAutoFindMode = 15 : sGelAutoFindThresh = 0.022
        If RadioButtonGelDensitySensitivity16.Checked Then iGelAutoFindMode = 16 : sGelAutoFindThresh = 0.01
        If RadioButtonGelDensitySensitivity17.Checked Then iGelAutoFindMode = 17 : sGelAutoFindThresh = 0.006
        If RadioButtonGelDensitySensitivity18.Checked Then iGelAutoFindMode = 18 : sGelAutoFindThresh = 0.004
        If RadioButtonGelDensitySensitivity19.Checked Then iGelAutoFindMode = 19 : sGelAutoFindThresh = 0.002
        If RadioButtonGelDensitySensitivity20.Checked Then iGelAutoFindMode = 20 : sGelAutoFindThresh = 0.001

        '------------------------
        'CLOSE THIS FORMS WINDOW
        '------------------------
        iMessageReturnFlag1 = 1 'Cancel = False
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Leaves the peak-width and sensitivity settings unchanged and reports cancellation through
    ''' the return flag.
    ''' </summary>
    Private Sub ButtonGelDensityAutoFindCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDensityAutoFindCancel.Click
        '-----------------------------
        'CANCEL AUTOMATICALLY FIND OF PEAKS
        '-----------------------------
        iMessageReturnFlag1 = 0 'Cancel = True

        '------------------------
        'CLOSE THIS FORMS WINDOW
        '------------------------
        Call CloseFormGelMessages()
    End Sub
    ''' <summary>
    ''' Only the controls are reset. The shared settings change when OK is pressed, which would then
    ''' give width 15, mode 5 and threshold 0.022.
    ''' </summary>
    Private Sub ButtonGelDensityAutoFindDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDensityAutoFindDefault.Click
        '--------------------
        'DEFAULT VALUES
        '--------------------
        TextBoxGelDensityAutoFind.Text = "15"
        RadioButtonGelDensitySensitivity5.Checked = True
    End Sub

    '--------------------
    'CONVERT A VALUE TO A SINGLE
    '--------------------
    Private Function myCSng(ByVal myNumber) As Single
        ' Legacy VB error handling sends any conversion error to the handler below, which returns
        ' 0.
        On Error GoTo ErrorHandler

        ' Text that is not numeric gives 0 rather than an error. Callers therefore cannot tell "0"
        ' apart from invalid text.
        If IsNumeric(myNumber) = True Then myCSng = CSng(myNumber) Else myCSng = 0
        Exit Function

        '--------------------
ErrorHandler:    'ERROR TRAP
        ' Any failure yields 0, so callers continue with that value after the user has been shown
        ' the error.
        myCSng = 0
        If Err.Number <> 0 Then
            cMessage = "A single precision conversion problem of type..." & Chr(13) & Chr(10) & "   ' " & Err.Description & "'" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "occurred in module... " & Chr(13) & Chr(10) & "   'formGelMessages: myCSng'" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Please contact customer support if this error persists:" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Example Imaging Co." & Chr(13) & Chr(10) & "Tel: 1-555-0100 (U.S.A)" & Chr(13) & Chr(10) & "E-mail: support@imaging.example"
            ' cLocation supplies the caption for the error box.
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
    End Function

    '--------------------
    'CONVERT A VALUE TO AN INTEGER
    '--------------------
    Private Function myCInt(ByVal myNumber) As Integer
        ' Same error trap as myCSng: on failure the result is 0.
        On Error GoTo ErrorHandler

        ' The range test is done in Single precision and keeps CInt from overflowing, since
        ' out-of-range input becomes 0. CInt rounds halves to even, so "2.5" gives 2 and "3.5"
        ' gives 4. That is why callers compare the result with myCSng to detect fractions.
        If IsNumeric(myNumber) = True AndAlso (CSng(myNumber) > -2147483647 And CSng(myNumber) < 2147483647) Then myCInt = CInt(myNumber) Else myCInt = 0
        Exit Function

        '--------------------
ErrorHandler:    'ERROR TRAP
        ' Return 0 on failure, consistent with the input that is not numeric.
        myCInt = 0
        If Err.Number <> 0 Then
            cMessage = "An integer conversion problem of type..." & Chr(13) & Chr(10) & "   ' " & Err.Description & "'" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "occurred in module... " & Chr(13) & Chr(10) & "   'formGelMessages: myCInt'" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Please contact customer support if this error persists:" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Example Imaging Co." & Chr(13) & Chr(10) & "Tel: 1-555-0100 (U.S.A)" & Chr(13) & Chr(10) & "E-mail: support@imaging.example"
            ' Show the error, then clear it so it does not leak into later handlers.
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
    End Function
End Class
