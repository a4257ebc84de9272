' Prompts the user for the numeric value of one axis calibration point (Xmin, Xmax, Ymin or Ymax),
' picked by which icon pbSender refers to, and stores it in a form-level single and in column 2 of
' that point's GridXYSetup row. A loop prompts again until the entry passes the numeric,
' decimal-separator, log-scale and min/max conflict checks. A cancelled or blank entry exits
' without storing a value and may clear the point's saved position. The prompt appears only when
' the point already has a nonzero position, so a point must be placed before this runs. Runtime
' errors are passed to GeneralErrorHandler.
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is returned; everything goes through form-level state, where pbSender picks the
    ''' point, the iXPos and iYPos fields hold its position, the sXVal and sYVal fields hold its
    ''' value, and the iDemo flags record whether a demo value was accepted.
    ''' </summary>
    Private Sub DSInputScale()
        '****************************************************************************************************************
        'Input the X/Y Axis values
        '****************************************************************************************************************
        On Error GoTo PROC_ERR

        ' The tutorial form is hidden before any prompt or message box opens while the tutorial is
        ' running.
        If bTutorialFlag Then formTutorial.Visible = False

        ' cInput starts empty so that when no prompt is shown, because the point is still at
        ' position 0,0, the blank-entry branch below runs and the method exits.
        cInput = ""

        Do While True
            ' When demo image 1 to 5 is loaded, an empty grid cell for the chosen point is filled
            ' with a preset that then becomes the prompt's default; for example, demo 3 gives Xmin
            ' -50, Xmax 20, Ymin 0 and Ymax 4.
            If iXYDemoImage = 1 Then
                If pbSender Is IconXmin And GridXYSetup.Item(2, iIconXminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXminRow - 1).Value = "0"
                If pbSender Is IconXmax And GridXYSetup.Item(2, iIconXmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXmaxRow - 1).Value = "40"
                If pbSender Is IconYmin And GridXYSetup.Item(2, iIconYminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYminRow - 1).Value = "0"
                If pbSender Is IconYmax And GridXYSetup.Item(2, iIconYmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYmaxRow - 1).Value = "100"
            End If
            If iXYDemoImage = 2 Then
                If pbSender Is IconXmin And GridXYSetup.Item(2, iIconXminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXminRow - 1).Value = "0"
                If pbSender Is IconXmax And GridXYSetup.Item(2, iIconXmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXmaxRow - 1).Value = "20"
                If pbSender Is IconYmin And GridXYSetup.Item(2, iIconYminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYminRow - 1).Value = "0"
                If pbSender Is IconYmax And GridXYSetup.Item(2, iIconYmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYmaxRow - 1).Value = "100"
            End If
            If iXYDemoImage = 3 Then
                If pbSender Is IconXmin And GridXYSetup.Item(2, iIconXminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXminRow - 1).Value = "-50"
                If pbSender Is IconXmax And GridXYSetup.Item(2, iIconXmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXmaxRow - 1).Value = "20"
                If pbSender Is IconYmin And GridXYSetup.Item(2, iIconYminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYminRow - 1).Value = "0"
                If pbSender Is IconYmax And GridXYSetup.Item(2, iIconYmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYmaxRow - 1).Value = "4"
            End If
            If iXYDemoImage = 4 Or iXYDemoImage = 5 Then
                If pbSender Is IconXmin And GridXYSetup.Item(2, iIconXminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXminRow - 1).Value = "0"
                If pbSender Is IconXmax And GridXYSetup.Item(2, iIconXmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconXmaxRow - 1).Value = "8"
                If pbSender Is IconYmin And GridXYSetup.Item(2, iIconYminRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYminRow - 1).Value = "0"
                If pbSender Is IconYmax And GridXYSetup.Item(2, iIconYmaxRow - 1).Value Is "" Then GridXYSetup.Item(2, iIconYmaxRow - 1).Value = "2.5"
            End If

            ' A point is prompted for only when either of its coordinates is nonzero, and the
            ' grid's current text is offered as the default answer.
            If pbSender Is IconXmin And (iXPosXmin <> 0 Or iYPosXmin <> 0) Then cInput = InputBox("Enter the Value of Xmin...", "Enter/Edit Axis Values", GridXYSetup.Item(2, iIconXminRow - 1).Value)
            If pbSender Is IconXmax And (iXPosXmax <> 0 Or iYPosXmax <> 0) Then cInput = InputBox("Enter the Value of Xmax...", "Enter/Edit Axis Values", GridXYSetup.Item(2, iIconXmaxRow - 1).Value)
            If pbSender Is IconYmin And (iXPosYmin <> 0 Or iYPosYmin <> 0) Then cInput = InputBox("Enter the Value of Ymin...", "Enter/Edit Axis Values", GridXYSetup.Item(2, iIconYminRow - 1).Value)
            If pbSender Is IconYmax And (iXPosYmax <> 0 Or iYPosYmax <> 0) Then cInput = InputBox("Enter the Value of Ymax...", "Enter/Edit Axis Values", GridXYSetup.Item(2, iIconYmaxRow - 1).Value)

            ' InputBox returns an empty string both on Cancel and on a blank entry, so both land
            ' here. The point's position and value are reset to 0 when its grid cell is empty, or
            ' when a demo is loaded and that point's demo flag is still 0; for example, cancelling
            ' Xmin on a demo before ever accepting it clears Xmin even though the grid shows "0".
            If Trim(cInput) = "" Then
                If pbSender Is IconXmin And (CStr(GridXYSetup.Item(2, iIconXminRow - 1).Value) = "" Or (iXYDemoImage > 0 And iDemoXminFlag = 0)) Then
                    iXPosXmin = 0
                    iYPosXmin = 0
                    sXValXmin = 0
                End If
                If pbSender Is IconXmax And (CStr(GridXYSetup.Item(2, iIconXmaxRow - 1).Value) = "" Or (iXYDemoImage > 0 And iDemoXmaxFlag = 0)) Then
                    iXPosXmax = 0
                    iYPosXmax = 0
                    sXValXmax = 0
                End If
                If pbSender Is IconYmin And (CStr(GridXYSetup.Item(2, iIconYminRow - 1).Value) = "" Or (iXYDemoImage > 0 And iDemoYminFlag = 0)) Then
                    iXPosYmin = 0
                    iYPosYmin = 0
                    sYValYmin = 0
                End If
                If pbSender Is IconYmax And (CStr(GridXYSetup.Item(2, iIconYmaxRow - 1).Value) = "" Or (iXYDemoImage > 0 And iDemoYmaxFlag = 0)) Then
                    iXPosYmax = 0
                    iYPosYmax = 0
                    sYValYmax = 0
                End If
                Exit Sub
            End If

            ' A non-numeric entry only shows a message and falls through to Loop, so the prompt
            ' reopens with the grid's previous value, because cInput is never stored on this path.
            If Not (IsNumeric(cInput)) Then
                MessageBox.Show("The value entered must only contain numeric data.", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else

                ' iNumberFormat 0 is treated as period decimals and 1 as comma decimals, and an
                ' entry containing the other separator is refused and prompted again.
                If iNumberFormat = 0 And cInput.Contains(",") Then
                    MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." + vbCrLf + vbCrLf + "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If iNumberFormat = 1 And cInput.Contains(".") Then
                        MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." + vbCrLf + vbCrLf + "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' Scale types 3 and 4 make X logarithmic and types 2 and 4 make Y
                        ' logarithmic, so type 4 tests both axes; for example, entering 0 for Xmax
                        ' with type 3 is refused and prompted again.
                        If (pbSender Is IconXmin Or pbSender Is IconXmax) And (iXYScaleType = 3 Or iXYScaleType = 4) And myCSng(cInput) <= 0 Then
                            MessageBox.Show("The X values on this Log Scale must be greater than 0.", "Log Scale", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            If (pbSender Is IconYmin Or pbSender Is IconYmax) And (iXYScaleType = 2 Or iXYScaleType = 4) And myCSng(cInput) <= 0 Then
                                MessageBox.Show("The Y values on this Log Scale must be greater than 0.", "Log Scale", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Else
                                ' These checks run only when both X points have a positive
                                ' horizontal position. If the value equals the other X end, the
                                ' user is prompted again. If both points share the same pixel
                                ' column, this point's position and the rotation angle are
                                ' discarded and the method exits without storing a value.
                                If iXPosXmin > 0 And iXPosXmax > 0 Then
                                    ' And binds tighter than Or here, so each icon is compared
                                    ' only with the stored value of the opposite end.
                                    If pbSender Is IconXmin And myCSng(cInput) = sXValXmax Or _
                                       pbSender Is IconXmax And myCSng(cInput) = sXValXmin Then
                                        MessageBox.Show("The Highest X and Lowest X values cannot be the same value.", "X Value Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Continue Do
                                    End If
                                    If pbSender Is IconXmin And iXPosXmin = iXPosXmax Then
                                        MessageBox.Show("The Highest X and Lowest X positions cannot be the same location.", "X Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        iXPosXmin = 0
                                        iYPosXmin = 0
                                        sThetaRadians = 0
                                        sThetaDegrees = 0
                                        Exit Sub
                                    End If
                                    If pbSender Is IconXmax And iXPosXmin = iXPosXmax Then
                                        MessageBox.Show("The Highest X and Lowest X positions cannot be the same location.", "X Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        iXPosXmax = 0
                                        iYPosXmax = 0
                                        sThetaRadians = 0
                                        sThetaDegrees = 0
                                        Exit Sub
                                    End If
                                End If
                                ' This applies the same rules to Y using vertical positions, but a
                                ' Y position conflict leaves sThetaRadians and sThetaDegrees
                                ' unchanged.
                                If iYPosYmin > 0 And iYPosYmax > 0 Then
                                    If pbSender Is IconYmin And myCSng(cInput) = sYValYmax Or _
                                      pbSender Is IconYmax And myCSng(cInput) = sYValYmin Then
                                        MessageBox.Show("The Highest Y and Lowest Y values cannot be the same value.", "Y Value Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Continue Do
                                    End If
                                    If pbSender Is IconYmin And iYPosYmin = iYPosYmax Then
                                        MessageBox.Show("The Highest Y and Lowest Y positions cannot be the same location.", "Y Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        iXPosYmin = 0
                                        iYPosYmin = 0
                                        Exit Sub
                                    End If
                                    If pbSender Is IconYmax And iYPosYmin = iYPosYmax Then
                                        MessageBox.Show("The Highest Y and Lowest Y positions cannot be the same location.", "Y Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        iXPosYmax = 0
                                        iYPosYmax = 0
                                        Exit Sub
                                    End If
                                End If
                                ' This is reached only after every check has passed, leaving
                                ' cInput as the accepted entry.
                                Exit Do
                            End If
                        End If
                    End If
                End If
            End If
        Loop

        ' The entry is parsed again with myCSng, and the grid then shows the text of that parsed
        ' single rather than the raw typed string; the Temp copy holds the same number.
        If pbSender Is IconXmin Then
            sXValXmin = myCSng(cInput)
            sXValXminTemp = sXValXmin
            GridXYSetup.Item(2, iIconXminRow - 1).Value = CStr(sXValXminTemp)
            ' Setting the demo flag to 1 marks the value as accepted, so a later Cancel on this
            ' point no longer clears it while a demo is loaded.
            iDemoXminFlag = 1
        End If
        If pbSender Is IconXmax Then
            sXValXmax = myCSng(cInput)
            sXValXmaxTemp = sXValXmax
            GridXYSetup.Item(2, iIconXmaxRow - 1).Value = CStr(sXValXmaxTemp)
            iDemoXmaxFlag = 1
        End If
        If pbSender Is IconYmin Then
            sYValYmin = myCSng(cInput)
            sYValYminTemp = sYValYmin
            GridXYSetup.Item(2, iIconYminRow - 1).Value = CStr(sYValYminTemp)
            iDemoYminFlag = 1
        End If
        If pbSender Is IconYmax Then
            sYValYmax = myCSng(cInput)
            sYValYmaxTemp = sYValYmax
            GridXYSetup.Item(2, iIconYmaxRow - 1).Value = CStr(sYValYmaxTemp)
            iDemoYmaxFlag = 1
        End If

        Exit Sub

' Any runtime error in the method jumps here, and cLocation names this routine for
' GeneralErrorHandler.
PROC_ERR:
        cLocation = "formXY: " + "DSInputScale"
        GeneralErrorHandler()
    End Sub

End Class
