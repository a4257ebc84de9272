' Runs a multi-page dialog for the gel view. ShowGelMessage reads cMessagePage and shared values
' such as iMessageSendFlag1 to fill one panel, places it at the form's origin and shows it, or
' closes the form when no page was set up. On the edit page, OK validates the typed position and
' size, writes them back into the shared iGelBox edge arrays, sets iMessageReturnFlag1 to 1 and
' closes; Cancel sets it to 0 and closes. Each click on the slide page moves every box by 1 or 10
' pixels, and formGel then redraws the boxes. The remaining pages set radio buttons, formGel's
' calibration lines and letter buttons from shared settings.
Partial Public Class formGelMessages
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Case sets bGotPage only after its panel is set up. AcceptButton and CancelButton are
    ''' reassigned per page so that Enter and Escape reach that page's own buttons.
    ''' </summary>
    Private Sub ShowGelMessage()
        On Error GoTo ErrorHandler

        Dim bGotPage As Boolean
        bGotPage = False
        Dim iSeg As Integer

        Select Case cMessagePage

            'Display Gel Edit Seg Values Page
            '-----------------------------------------------------------------------------------------------------
            Case "GelEditSegValues"
                ' The name is loaded before the progress check. It is therefore set even when
                ' neither branch below runs and the form closes at the end.
                TextBoxEditSegValuesName.Text = cSegName(iMessageSendFlag1)

                ' Flag 30 also passes this test, so the name-only layout further down starts from
                ' this full layout and then hides parts of it. Width and height are shown as
                ' differences of the stored edges; for example, Left 100 and Right 150 give a
                ' Width of 50.
                If iGelProgressFlag = 0 Or iGelProgressFlag = 30 Then

                    Me.Icon = My.Resources.iconGel
                    Me.Text = "Edit " & cGelModeText1 & " Values"

                    LabelGelEditSegValuesTitle.Text = "Edit " & cGelModeText1 & " Values"
                    ' Appends to the text the label already holds rather than replacing it.
                    LabelGelEditSegValues5.Text = LabelGelEditSegValues5.Text & cGelModeText2 & "."
                    TextBoxEditSegValues1.Text = iGelBoxLeft(iMessageSendFlag1)
                    TextBoxEditSegValues2.Text = iGelBoxTop(iMessageSendFlag1)
                    TextBoxEditSegValues3.Text = iGelBoxRight(iMessageSendFlag1) - iGelBoxLeft(iMessageSendFlag1)
                    TextBoxEditSegValues4.Text = iGelBoxBottom(iMessageSendFlag1) - iGelBoxTop(iMessageSendFlag1)
                    PanelGelEditSegValues.Location = New System.Drawing.Point(0, 0)
                    PanelGelEditSegValues.Visible = True
                    Me.AcceptButton = ButtonGelEditSegValuesOK
                    Me.CancelButton = ButtonGelEditSegValuesCancel

                    ' In this mode the name box is disabled and shows a suffix. The OK handler
                    ' stores the name only when iGelSequenceMode is 1, so the suffixed text is
                    ' never saved. A focus request for the disabled name box is moved to the Left
                    ' box.
                    If iGelScanMode = 1 And iGelSequenceMode = 2 Then
                        LabelGelEditSegValuesName.Enabled = False
                        TextBoxEditSegValuesName.Enabled = False
                        TextBoxEditSegValuesName.Text = cSegName(iMessageSendFlag1) & "   (ACGT Mode)"
                        If iMessageSendFlag2 = 0 Then iMessageSendFlag2 = 1
                    End If

                    ' iMessageSendFlag2 picks the field that gets focus: 0 is the name, 1 to 4 are
                    ' Left, Top, Width and Height, and any other value sets no focus.
                    If iMessageSendFlag2 = 0 Then TextBoxEditSegValuesName.Focus()
                    If iMessageSendFlag2 = 1 Then TextBoxEditSegValues1.Focus()
                    If iMessageSendFlag2 = 2 Then TextBoxEditSegValues2.Focus()
                    If iMessageSendFlag2 = 3 Then TextBoxEditSegValues3.Focus()
                    If iMessageSendFlag2 = 4 Then TextBoxEditSegValues4.Focus()

                    bGotPage = True

                End If

                ' Name-only layout: the four numeric boxes are hidden and both buttons move up to
                ' top 75 to close the gap they leave.
                If iGelProgressFlag = 30 Then

                    Me.Text = "Edit Segment Name"
                    LabelGelEditSegValuesTitle.Text = "Edit Segment Name"

                    TextBoxEditSegValues1.Visible = False
                    TextBoxEditSegValues2.Visible = False
                    TextBoxEditSegValues3.Visible = False
                    TextBoxEditSegValues4.Visible = False

                    ButtonGelEditSegValuesOK.Top = 75
                    ButtonGelEditSegValuesCancel.Top = 75

                    PanelGelEditSegValues.Location = New System.Drawing.Point(0, 0)
                    PanelGelEditSegValues.Visible = True
                    Me.AcceptButton = ButtonGelEditSegValuesOK
                    Me.CancelButton = ButtonGelEditSegValuesCancel

                    TextBoxEditSegValuesName.Focus()

                    bGotPage = True

                End If

                'Display Slide Seg Boxes Page
                '-----------------------------------------------------------------------------------------------------
            Case "GelSlideSegBoxes"
                Me.Icon = My.Resources.iconGel
                Me.Text = "Slide All " & cGelModeText2
                LabelGelSlideSegBoxesTitle.Text = "Click Arrows to Slide All " & cGelModeText2

                PanelGelSlideSegBoxes.Location = New System.Drawing.Point(0, 0)
                PanelGelSlideSegBoxes.Visible = True
                ' Enter and Escape both map to the Done button. The actual sliding happens in this
                ' panel's MouseDown handler.
                Me.AcceptButton = ButtonGelSlideSegBoxesDone
                Me.CancelButton = ButtonGelSlideSegBoxesDone

                bGotPage = True

            Case "GelSetColors"

                Me.Icon = My.Resources.iconGel
                Me.Text = "Set Screen Colors"

                PanelGelSetColors.Location = New System.Drawing.Point(0, 0)
                GroupBoxGelSetColors2.Text = cGelModeText3 & " Box Color"
                GroupBoxGelSetColors3.Text = cGelModeText3 & " Box Highlight Color"
                ' SetGelSetColors runs before the panel becomes visible, so the page appears
                ' already filled in. The sample highlight timer is started only when this page
                ' opens.
                SetGelSetColors()
                PanelGelSetColors.Visible = True
                Me.AcceptButton = ButtonGelSetColorsOK
                Me.CancelButton = ButtonGelSetColorsOK
                TimerSampleHighlight.Enabled = True

                bGotPage = True

                'Display Gel Sequence Name
                '-----------------------------------------------------------------------------------------------------
            Case "GelSequenceName"

                Me.Icon = My.Resources.iconGel
                Me.Text = "ACGT Sequence Mode"
                ' With the control box hidden and no Accept or Cancel button set below, a letter
                ' button is the only way to leave this page.
                Me.ControlBox = False

                ' Only under draw method 2 does the title name the lane held in iMessageSendFlag1.
                If iGelDrawMethod = 2 Then LabelGelSequenceNameTitle.Text = "Select Sequence Lane " & cSegName(iMessageSendFlag1) & " Name..."

                PanelGelSequenceName.Location = New System.Drawing.Point(0, 0)
                PanelGelSequenceName.Visible = True

                ' A letter already used as the name of any lane from 1 to iGelNum is disabled, so
                ' each of A, C, G and T can be chosen once. For example, with lanes named A and G,
                ' only C and T stay enabled.
                For iSeg = 1 To iGelNum
                    If cSegName(iSeg) = "A" Then ButtonGelSequenceNameA.Enabled = False
                    If cSegName(iSeg) = "C" Then ButtonGelSequenceNameC.Enabled = False
                    If cSegName(iSeg) = "G" Then ButtonGelSequenceNameG.Enabled = False
                    If cSegName(iSeg) = "T" Then ButtonGelSequenceNameT.Enabled = False

                Next iSeg

                Me.AcceptButton = Nothing
                Me.CancelButton = Nothing

                bGotPage = True

                'Display Relative Mobility Calibration Page
                '-----------------------------------------------------------------------------------------------------
            Case "GelRelativeMobility"

                Me.Icon = My.Resources.iconGel
                Me.Text = "Relative Mobility Calibration"
                ' Only AcceptButton is set for this page, so Escape does nothing and the close box
                ' is hidden.
                Me.ControlBox = False

                PanelGelRelativeMobility.Location = New System.Drawing.Point(0, 0)

                ' Both lines span the main picture box horizontally. The tracking line starts 2
                ' pixels to the left and ends 4 pixels past the right edge.
                formGel.LineShapeRelMobYStart.X1 = 0
                formGel.LineShapeRelMobYStart.X2 = formGel.PictureBoxGelMain.ClientSize.Width

                formGel.LineShapeRelMobYTracking.X1 = -2
                formGel.LineShapeRelMobYTracking.X2 = formGel.PictureBoxGelMain.ClientSize.Width + 4

                ' iMessageSendFlag1 and iMessageSendFlag2 hold the start and tracking Y in image
                ' pixels, and iMessageSendFlag3 is added as an offset. When the panel and image
                ' heights differ, the value is scaled and then floored by Int. For example, Y 200
                ' with image height 1000 and panel height 500 gives Int(200 / 1000 * 500) = 100,
                ' plus the offset.
                If iGelScanDirection = 1 Then 'scan dir = tttb

                    If iPanelHeight = iImageHeight Then
                        formGel.LineShapeRelMobYStart.Y1 = iMessageSendFlag1 + iMessageSendFlag3
                    Else
                        formGel.LineShapeRelMobYStart.Y1 = CInt(Int(iMessageSendFlag1 / iImageHeight * iPanelHeight)) + iMessageSendFlag3
                    End If

                    If iPanelHeight = iImageHeight Then
                        formGel.LineShapeRelMobYTracking.Y1 = iMessageSendFlag2 + iMessageSendFlag3
                    Else
                        formGel.LineShapeRelMobYTracking.Y1 = CInt(Int(iMessageSendFlag2 / iImageHeight * iPanelHeight)) + iMessageSendFlag3
                    End If
                End If

                ' Here Y counts from the bottom, so it is flipped before scaling. Y 200 in a
                ' 1000-high image becomes 800, which scales to 400 on a 500-high panel. If the
                ' direction is neither 1 nor 2, Y1 keeps whatever value it already had.
                If iGelScanDirection = 2 Then 'scan dir = bbbt

                    If iPanelHeight = iImageHeight Then
                        formGel.LineShapeRelMobYStart.Y1 = iImageHeight - iMessageSendFlag1 + iMessageSendFlag3
                    Else
                        formGel.LineShapeRelMobYStart.Y1 = CInt(Int((iImageHeight - iMessageSendFlag1) / iImageHeight * iPanelHeight)) + iMessageSendFlag3
                    End If

                    If iPanelHeight = iImageHeight Then
                        formGel.LineShapeRelMobYTracking.Y1 = iImageHeight - iMessageSendFlag2 + iMessageSendFlag3
                    Else
                        formGel.LineShapeRelMobYTracking.Y1 = CInt(Int((iImageHeight - iMessageSendFlag2) / iImageHeight * iPanelHeight)) + iMessageSendFlag3
                    End If

                End If

                ' The lines are horizontal, so Y2 copies Y1 from whichever branch ran.
                formGel.LineShapeRelMobYStart.Y2 = formGel.LineShapeRelMobYStart.Y1
                formGel.LineShapeRelMobYTracking.Y2 = formGel.LineShapeRelMobYTracking.Y1
                formGel.LineShapeRelMobYStart.Visible = True
                formGel.LineShapeRelMobYTracking.Visible = True

                ' The text boxes show the unscaled image values, not the panel positions used for
                ' the lines.
                TextBoxGelRelativeMobilityYStart.Text = iMessageSendFlag1
                TextBoxGelRelativeMobilityYTracking.Text = iMessageSendFlag2

                LabelGelRelativeMobilityRange.Text = "Range: 0 - " & iImageHeight

                PanelGelRelativeMobility.Visible = True
                Me.AcceptButton = ButtonGelRelativeMobilityOK

                bGotPage = True

                'Display Density Auto Find Page
                '-----------------------------------------------------------------------------------------------------
            Case "GelDensityAutoFind"

                Me.Icon = My.Resources.iconGel
                Me.Text = "Automatic Peak Find Settings"
                Me.ControlBox = False

                ' A mode from 1 to 20 checks the matching radio button. Any other value checks
                ' none here and leaves the buttons as they were.
                If iGelAutoFindMode = 1 Then RadioButtonGelDensitySensitivity1.Checked = True
                If iGelAutoFindMode = 2 Then RadioButtonGelDensitySensitivity2.Checked = True
                If iGelAutoFindMode = 3 Then RadioButtonGelDensitySensitivity3.Checked = True
                If iGelAutoFindMode = 4 Then RadioButtonGelDensitySensitivity4.Checked = True
                If iGelAutoFindMode = 5 Then RadioButtonGelDensitySensitivity5.Checked = True
                If iGelAutoFindMode = 6 Then RadioButtonGelDensitySensitivity6.Checked = True
                If iGelAutoFindMode = 7 Then RadioButtonGelDensitySensitivity7.Checked = True
                If iGelAutoFindMode = 8 Then RadioButtonGelDensitySensitivity8.Checked = True
                If iGelAutoFindMode = 9 Then RadioButtonGelDensitySensitivity9.Checked = True
                If iGelAutoFindMode = 10 Then RadioButtonGelDensitySensitivity10.Checked = True
                If iGelAutoFindMode = 11 Then RadioButtonGelDensitySensitivity11.Checked = True
                If iGelAutoFindMode = 12 Then RadioButtonGelDensitySensitivity12.Checked = True
                If iGelAutoFindMode = 13 Then RadioButtonGelDensitySensitivity13.Checked = True
                If iGelAutoFindMode = 14 Then RadioButtonGelDensitySensitivity14.Checked = True
                If iGelAutoFindMode = 15 Then RadioButtonGelDensitySensitivity15.Checked = True
                If iGelAutoFindMode = 16 Then RadioButtonGelDensitySensitivity16.Checked = True
                If iGelAutoFindMode = 17 Then RadioButtonGelDensitySensitivity17.Checked = True
                If iGelAutoFindMode = 18 Then RadioButtonGelDensitySensitivity18.Checked = True
                If iGelAutoFindMode = 19 Then RadioButtonGelDensitySensitivity19.Checked = True
                If iGelAutoFindMode = 20 Then RadioButtonGelDensitySensitivity20.Checked = True

                TextBoxGelDensityAutoFind.Text = iGelAutoFindPeakWidth

                PanelGelDensityAutoFind.Location = New System.Drawing.Point(0, 0)
                PanelGelDensityAutoFind.Visible = True
                Me.AcceptButton = ButtonGelDensityAutoFindOK
                Me.CancelButton = ButtonGelDensityAutoFindCancel

                bGotPage = True

        End Select

        ' Also reached for GelEditSegValues when the progress flag is neither 0 nor 30, because
        ' neither of its blocks sets bGotPage.
        If bGotPage = False Then CloseFormGelMessages()

        Exit Sub
ErrorHandler:
        ' cLocation names this routine before the shared error handler runs.
        cLocation = "formGelMessages: ShowGelMessage"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Commits the edit page. With progress flag 0, every field is checked in turn, and any failure
    ''' shows a message and returns with the form still open. Flag 30 checks only the name. With any
    ''' other flag nothing is checked or stored, yet the return flag is still set to 1.
    ''' </summary>
    Private Sub ButtonGelEditSegValuesOK_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGelEditSegValuesOK.Click

        Dim iMoveTop, iMoveLeft, iNewWidth, iNewHeight As Integer

        Dim i As Integer
        If iGelProgressFlag = 0 Then
            If Trim(TextBoxEditSegValuesName.Text) = "" Then
                MessageBox.Show("Each " & cGelModeText1 & " must have a name.", cGelModeText1 & " Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Blank or non-numeric entries in any of the four boxes are rejected before the range
            ' tests below convert them.
            If (Trim(TextBoxEditSegValues1.Text) = "") Or (Trim(TextBoxEditSegValues2.Text) = "") Or (Trim(TextBoxEditSegValues3.Text) = "") Or (Trim(TextBoxEditSegValues4.Text) = "") Or (Not IsNumeric(TextBoxEditSegValues1.Text)) Or (Not IsNumeric(TextBoxEditSegValues2.Text)) Or (Not IsNumeric(TextBoxEditSegValues3.Text)) Or (Not IsNumeric(TextBoxEditSegValues4.Text)) Then
                MessageBox.Show("Each " & cGelModeText1 & " must contain only numeric values.", cGelModeText1 & " Numeric Values", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Left and Top must be zero or more and whole: the myCInt and myCSng results must
            ' match, and any '.' or ',' is refused outright. So '12.0' fails even though its value
            ' is whole.
            If (myCInt(TextBoxEditSegValues1.Text) < 0) Or (myCInt(TextBoxEditSegValues1.Text) <> myCSng(TextBoxEditSegValues1.Text)) Or (myCInt(TextBoxEditSegValues2.Text) < 0) Or (myCInt(TextBoxEditSegValues2.Text) <> myCSng(TextBoxEditSegValues2.Text)) Or (TextBoxEditSegValues1.Text.Contains(".")) Or (TextBoxEditSegValues2.Text.Contains(".")) Or (TextBoxEditSegValues1.Text.Contains(",")) Or (TextBoxEditSegValues2.Text.Contains(",")) Then
                MessageBox.Show("The Left and Top values for the " & cGelModeText1 & " must contain only positive integer values.", cGelModeText1 & "Numeric Values", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Width and Height get the same whole-number tests, but they must also be greater than
            ' zero.
            If (myCInt(TextBoxEditSegValues3.Text) <= 0) Or (myCInt(TextBoxEditSegValues3.Text) <> myCSng(TextBoxEditSegValues3.Text)) Or (myCInt(TextBoxEditSegValues4.Text) <= 0) Or (myCInt(TextBoxEditSegValues4.Text) <> myCSng(TextBoxEditSegValues4.Text)) Or (TextBoxEditSegValues3.Text.Contains(".")) Or (TextBoxEditSegValues4.Text.Contains(".")) Or (TextBoxEditSegValues3.Text.Contains(",")) Or (TextBoxEditSegValues4.Text.Contains(",")) Then
                MessageBox.Show("The Width and Height values for the " & cGelModeText1 & " must contain only positive integer values greater than zero.", cGelModeText1 & "Numeric Values", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'Check to ensure that the seg box is within the image
            If myCInt(TextBoxEditSegValues1.Text) + myCInt(TextBoxEditSegValues3.Text) >= iImageWidth Then
                MessageBox.Show("The current Left and Width values cause the " & cGelModeText1 & " to extend beyond the edge of the image, and cannot be accepted.", cGelModeText1 & " Location Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' As with the width test above, >= means the box must end before the image edge. With
            ' image height 480, Top 400 plus Height 80 gives 480 and is rejected, while Height 79
            ' passes.
            If myCInt(TextBoxEditSegValues2.Text) + myCInt(TextBoxEditSegValues4.Text) >= iImageHeight Then
                MessageBox.Show("The current Top and Height values cause the " & cGelModeText1 & " to extend beyond the edge of the image, and cannot be accepted.", cGelModeText1 & " Location Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'Check to ensure that the Lane Width mode is set correctly
            If iGelScanMode = 1 And iGelLaneWidthMode = 1 And myCInt(TextBoxEditSegValues3.Text) = 1 Then
                iMessageButton = MessageBox.Show("The current Lane Width mode is Variable. Do you want to change to Single Pixel Lane Width mode?", "Lane Width Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iMessageButton = vbYes Then iGelLaneWidthMode = 2
            End If

            ' The lane-width checks apply only in scan mode 1. The check above offers mode 2 when
            ' Width is 1 under mode 1. This one offers mode 1 when Width is over 1 under mode 2;
            ' answering No resets Width to 1 and returns, so the user must press OK again. A
            ' switch made by the check above cannot trigger this one, because Width is then 1.
            If iGelScanMode = 1 And iGelLaneWidthMode = 2 And myCInt(TextBoxEditSegValues3.Text) > 1 Then
                iMessageButton = MessageBox.Show("The current Lane Width mode is Single Pixel. Do you want to change to Variable Lane Width mode?", "Lane Width Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iMessageButton = vbYes Then
                    iGelLaneWidthMode = 1
                Else
                    TextBoxEditSegValues3.Text = "1"
                    Exit Sub
                End If
            End If

            ' Names are written back only in sequence mode 1, and bSegName marks that lane's name
            ' as changed. An unchanged name leaves the flag alone.
            If iGelSequenceMode = 1 And cSegName(iMessageSendFlag1) <> TextBoxEditSegValuesName.Text Then
                cSegName(iMessageSendFlag1) = TextBoxEditSegValuesName.Text
                bSegName(iMessageSendFlag1) = True
            End If

            'Update seg box values
            If iGelDrawMethod = 1 Then
                ' Draw method 1 edits only the selected box. Right and bottom are rebuilt from the
                ' entered Left plus Width and Top plus Height.
                iGelBoxLeft(iMessageSendFlag1) = myCInt(TextBoxEditSegValues1.Text)
                iGelBoxTop(iMessageSendFlag1) = myCInt(TextBoxEditSegValues2.Text)
                iGelBoxRight(iMessageSendFlag1) = myCInt(TextBoxEditSegValues1.Text) + myCInt(TextBoxEditSegValues3.Text)
                iGelBoxBottom(iMessageSendFlag1) = myCInt(TextBoxEditSegValues2.Text) + myCInt(TextBoxEditSegValues4.Text)
            End If

            ' Draw method 2 treats the boxes as one set: the change made to the selected box is
            ' applied to every box from 1 to iGelNum. For example, if the selected box had Left
            ' 100 and 110 is entered, every box moves right by 10.
            If iGelDrawMethod = 2 Then

                iMoveLeft = myCInt(TextBoxEditSegValues1.Text) - iGelBoxLeft(iMessageSendFlag1)
                iMoveTop = myCInt(TextBoxEditSegValues2.Text) - iGelBoxTop(iMessageSendFlag1)
                iNewWidth = myCInt(TextBoxEditSegValues3.Text) - (iGelBoxRight(iMessageSendFlag1) - iGelBoxLeft(iMessageSendFlag1))
                iNewHeight = myCInt(TextBoxEditSegValues4.Text) - (iGelBoxBottom(iMessageSendFlag1) - iGelBoxTop(iMessageSendFlag1))

                If iMoveLeft <> 0 Or iMoveTop <> 0 Or iNewWidth <> 0 Or iNewHeight <> 0 Then
                    For i = 1 To iGelNum

                        ' A nonzero Integer counts as True here, so each adjustment runs only when
                        ' its delta is nonzero. Moves are applied first, and then width and height
                        ' are set absolutely from the entered values rather than shifted. Every
                        ' box therefore takes the entered size; for example, a box now at Left 50
                        ' with Width 30 entered gets Right 80.
                        If iMoveLeft Then
                            iGelBoxLeft(i) = iGelBoxLeft(i) + iMoveLeft
                            iGelBoxRight(i) = iGelBoxRight(i) + iMoveLeft
                        End If
                        If iMoveTop Then
                            iGelBoxTop(i) = iGelBoxTop(i) + iMoveTop
                            iGelBoxBottom(i) = iGelBoxBottom(i) + iMoveTop
                        End If
                        If iNewWidth Then
                            iGelBoxRight(i) = iGelBoxLeft(i) + myCInt(TextBoxEditSegValues3.Text)
                        End If
                        If iNewHeight Then
                            iGelBoxBottom(i) = iGelBoxTop(i) + myCInt(TextBoxEditSegValues4.Text)
                        End If
                    Next i
                End If
            End If
        End If

        ' Name-only commit for the flag-30 layout. The numeric boxes are hidden there and are
        ' ignored.
        If iGelProgressFlag = 30 Then

            If Trim(TextBoxEditSegValuesName.Text) = "" Then
                MessageBox.Show("Each " & cGelModeText1 & " must have a name.", cGelModeText1 & " Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If iGelSequenceMode = 1 And cSegName(iMessageSendFlag1) <> TextBoxEditSegValuesName.Text Then
                cSegName(iMessageSendFlag1) = TextBoxEditSegValuesName.Text
                bSegName(iMessageSendFlag1) = True
            End If

        End If

        ' Reports success to the caller through the shared flag; Cancel reports 0 instead.
        iMessageReturnFlag1 = 1
        CloseFormGelMessages()

    End Sub

    Private Sub ButtonGelEditSegValuesCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGelEditSegValuesCancel.Click

        ' Leaves every box, name and mode untouched and reports 0.
        iMessageReturnFlag1 = 0
        CloseFormGelMessages()

    End Sub

    ''' <summary>
    ''' Maps a click to a step by testing fixed pixel rectangles on the panel. The outer rectangles
    ''' give 10-pixel steps and the inner ones 1-pixel steps; left and right change X, and up and
    ''' down change Y. The rectangles do not overlap, so a click sets at most one nonzero step.
    ''' </summary>
    Private Sub PanelGelSlideSegBoxes_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PanelGelSlideSegBoxes.MouseDown

        On Error GoTo ErrorHandler

        Dim i, iAcrossStep, iDownStep As Integer

        iAcrossStep = 0
        iDownStep = 0

        If e.X >= 12 And e.X <= 52 And e.Y >= 85 And e.Y <= 127 Then iAcrossStep = -10
        If e.X >= 117 And e.X <= 156 And e.Y >= 85 And e.Y <= 127 Then iAcrossStep = 10

        If e.X >= 64 And e.X <= 108 And e.Y >= 34 And e.Y <= 73 Then iDownStep = -10
        If e.X >= 64 And e.X <= 108 And e.Y >= 139 And e.Y <= 177 Then iDownStep = 10

        If e.X >= 53 And e.X <= 72 And e.Y >= 98 And e.Y <= 114 Then iAcrossStep = -1
        If e.X >= 97 And e.X <= 116 And e.Y >= 98 And e.Y <= 114 Then iAcrossStep = 1

        If e.X >= 77 And e.X <= 96 And e.Y >= 74 And e.Y <= 93 Then iDownStep = -1
        If e.X >= 77 And e.X <= 96 And e.Y >= 118 And e.Y <= 138 Then iDownStep = 1

        ' Every box gets the same offset on both of its edges, so box sizes are kept. For example,
        ' a box from Left 40 to Right 90 becomes 41 to 91 after a click on the +1 right area.
        If iAcrossStep <> 0 Or iDownStep <> 0 Then
            For i = 1 To iGelNum
                iGelBoxLeft(i) = iGelBoxLeft(i) + iAcrossStep
                iGelBoxRight(i) = iGelBoxRight(i) + iAcrossStep
                iGelBoxTop(i) = iGelBoxTop(i) + iDownStep
                iGelBoxBottom(i) = iGelBoxBottom(i) + iDownStep
            Next i
        End If

        ' formGel redraws all boxes after every click, including a click that hit no rectangle.
        formGel.DrawSegBoxAll()
        Exit Sub

ErrorHandler:
        ' cLocation names this handler before the shared error handler runs.
        cLocation = "formGelMessages: PanelGelSlideSegBoxes_MouseDown"
        GeneralErrorHandler()

    End Sub
End Class
