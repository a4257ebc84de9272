' Handles background correction, intensity calibration and pre-analysis checks on the boxes drawn
' over a gel image. Every routine works through shared position state: a base point iXA/iYA plus
' offsets iTXA/iTYA, moved with IMView/IMRange and read with IMGetPixel into sGPA.
' DSSetBackgroundRegions prepares the chosen iGelBackCorrection mode, either by letting the user
' draw regions (modes 2, 5 and 6) or by sampling box iGelIndex (modes 3 and 4). DSBackSubtract
' then adjusts sGPA from those stored values, and does nothing while bSetBackgroundFlag is True.
' DSTestSegPositions, DSTestSegSizes and DSTestBackground check the boxes before DSDigitizeLanes
' scans each box, sampling mode 3 and 4 backgrounds for that box first.
Imports System
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Imports DTI.ImageMan.Core
Imports DTI.ImageMan.Codecs
Imports DTI.ImageMan


Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    Dim sGelCaption As String

    ''' <summary>
    ''' Dispatches on iGelBackCorrection: modes 0 and 1 need no setup, 2 and 5 take one user-drawn
    ''' region, 6 takes repeated regions, and 3 and 4 sample the edges or corners of the box at
    ''' iGelIndex, which callers must set first.
    ''' </summary>
    Private Sub DSSetBackgroundRegions()
        On Error GoTo DiaErr1

        Dim sNewTitle1 As String
        Dim tQ1 As Integer
        If iGelBackCorrection = 0 Or iGelBackCorrection = 1 Then
            Exit Sub
        End If

        ' The main message and its help flag are saved here so that each interactive branch can
        ' restore them after the drawing step.
        sNewTitle1 = LabelGelMessageMain.Text
        tQ1 = iMessageMainHelpFlag

        ' Single-background mode: the menus and analysis controls are locked while DSDigKey runs,
        ' then re-enabled in the reverse order once it returns.
        If iGelBackCorrection = 2 Then
            iGelProgressFlag = 5
            bSetBackgroundFlag = True
            Cursor = Cursors.Default

            IMMoveWithCrosshair()

            iSegBoxDragType = 0
            GelMenuOff()
            mnuGelExit.Enabled = True
            ButtonGelAnalyze.Enabled = False
            GridGelSetup.Enabled = False
            LabelGelMessageMain.Text = "Draw a Small Rectangle Enclosing a Single Background Region..."
            If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelSingleBackGround")
            iMessageMainHelpFlag = 3
            LabelGelToolsDrawMessage.BringToFront()
            LabelGelToolsDrawMessage.Visible = True

            DSDigKey()

            iGelProgressFlag = 0
            bSetBackgroundFlag = False
            LabelGelToolsDrawMessage.Visible = False
            ButtonGelAnalyze.Enabled = True
            GridGelSetup.Enabled = True
            GelMenuOn()

            LabelGelMessageMain.Text = sNewTitle1
            If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
            iMessageMainHelpFlag = tQ1

            ' A pending exit closes the form at once, so none of the result checks below run.
            If iLocalExit = 1 Then
                CloseFormGel()
                Exit Sub
            End If

            ' The constant subtracted in mode 2 must fit the 0 to 255 pixel range; a value outside
            ' it is reset to 0, which turns subtraction off instead of cancelling the analysis.
            If iGelBackVar1 < 0 Or iGelBackVar1 > 255 Then
                MessageBox.Show("Background Error!" & vbCrLf & vbCrLf & "Background Subtraction Canceled...", "Set Background Subtraction", MessageBoxButtons.OK, MessageBoxIcon.Error)
                iGelBackVar1 = 0
            End If
        End If

        ' Samples the top and bottom edges of the current box so that DSBackSubtract can
        ' interpolate linearly between them by row. iGelBackVar4 stays 0 until both averages
        ' exist, which keeps the mode 3 branch of DSBackSubtract disabled in the meantime.
        If iGelBackCorrection = 3 Then
            'rectangular background subtraction
            Dim fN2 As Single = 0
            Dim pX2 As Integer = 0
            bSetBackgroundFlag = True

            iGelBackVar4 = 0
            iXA = iGelBoxLeft(iGelIndex)
            iYA = iGelBoxTop(iGelIndex)
            iTXA = 0
            iTYA = 0
            IMView()
            ' Steps right by iGelResolution while still left of the right edge. For example, left
            ' 10, right 20 and resolution 2 give five samples at columns 10, 12, 14, 16 and 18,
            ' and their rounded mean becomes the top value.
            Do While iXA + iTXA < iGelBoxRight(iGelIndex)
                IMGetPixel()
                fN2 = fN2 + sGPA
                pX2 = pX2 + 1
                iTXA = iTXA + iGelResolution
                iGelMoveCount = iGelMoveCount + iGelResolution
                IMRange()
            Loop
            iGelBackVar2 = CInt(fN2 / pX2)

            ' The same sweep along the bottom edge gives the value used at the bottom row.
            iXA = iGelBoxLeft(iGelIndex)
            iYA = iGelBoxBottom(iGelIndex)
            fN2 = 0
            pX2 = 0
            iTXA = 0
            iTYA = 0
            IMView()
            Do While iXA + iTXA < iGelBoxRight(iGelIndex)
                IMGetPixel()
                fN2 = fN2 + sGPA
                pX2 = pX2 + 1
                iTXA = iTXA + iGelResolution
                iGelMoveCount = iGelMoveCount + iGelResolution
                IMRange()
            Loop
            iGelBackVar3 = CInt(fN2 / pX2)

            bSetBackgroundFlag = False
            iGelBackVar4 = 1
        End If

        ' Reads the four corner pixels (top-left, top-right, bottom-left, bottom-right into
        ' sBackSubVar1 to sBackSubVar4) for bilinear interpolation in DSBackSubtract.
        If iGelBackCorrection = 4 Then
            'quadrilateral background subtractions
            bSetBackgroundFlag = True

            iGelBackVar4 = 0
            iTXA = 0
            iTYA = 0
            iXA = iGelBoxLeft(iGelIndex)
            iYA = iGelBoxTop(iGelIndex)
            IMView()
            IMGetPixel()
            sBackSubVar1 = sGPA

            iXA = iGelBoxRight(iGelIndex)
            iYA = iGelBoxTop(iGelIndex)
            IMView()
            IMGetPixel()
            sBackSubVar2 = sGPA

            iXA = iGelBoxLeft(iGelIndex)
            iYA = iGelBoxBottom(iGelIndex)
            IMView()
            IMGetPixel()
            sBackSubVar3 = sGPA

            iXA = iGelBoxRight(iGelIndex)
            iYA = iGelBoxBottom(iGelIndex)
            IMView()
            IMGetPixel()
            sBackSubVar4 = sGPA

            ' Leaves the view at the bottom-left corner with zero offsets rather than at the last
            ' corner read.
            iXA = iGelBoxLeft(iGelIndex)
            iYA = iGelBoxBottom(iGelIndex)
            iTXA = 0
            iTYA = 0
            IMView()

            bSetBackgroundFlag = False
            iGelBackVar4 = 1
        End If

        ' Single-region calibration: the user draws one region, and its value, held in
        ' sCalibPixelX at index iCalibPixelN, must lie in 0 to 255 before the least-squares fit
        ' runs.
        If iGelBackCorrection = 5 Then
            bSetBackgroundFlag = True
            iGelProgressFlag = 5
            Cursor = Cursors.Default

            IMMoveWithCrosshair()

            iSegBoxDragType = 0
            GelMenuOff()
            mnuGelExit.Enabled = True
            ButtonGelAnalyze.Enabled = False
            GridGelSetup.Enabled = False
            LabelGelMessageMain.Text = "Draw a Small Rectangle Enclosing a Single Background Region..."
            If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
            iMessageMainHelpFlag = 4
            LabelGelToolsDrawMessage.Text = "Calibrate Image Background"
            LabelGelToolsDrawMessage.BringToFront()
            LabelGelToolsDrawMessage.Visible = True

            DSDigKey()

            iGelProgressFlag = 0
            bSetBackgroundFlag = False
            LabelGelToolsDrawMessage.Visible = False
            ButtonGelAnalyze.Enabled = True
            GridGelSetup.Enabled = True
            GelMenuOn()

            LabelGelMessageMain.Text = sNewTitle1
            If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
            iMessageMainHelpFlag = tQ1

            If iLocalExit = 1 Then
                CloseFormGel()
                Exit Sub
            End If

            If sCalibPixelX(iCalibPixelN) < 0 Or sCalibPixelX(iCalibPixelN) > 255 Then
                MessageBox.Show("Background Error!" & vbCrLf & vbCrLf & "Background Calibration Canceled...", "Set Background Calibration", MessageBoxButtons.OK, MessageBoxIcon.Error)
                sCalibPixelX(iCalibPixelN) = 0
                ' A rejected calibration returns here, before GelMenuCheck and before the
                ' save-calibration menu item is shown.
                Exit Sub
            End If

            DSPixelCalibrationLSQ()
            mnuGelSaveIntensityCalibrationData.Visible = True
        End If

        ' Multi-region calibration repeats the drawing step until at least two regions exist.
        ' DSPixelCalibrationLSQ therefore always gets two or more points in this mode.
        If iGelBackCorrection = 6 Then
            Do
                bSetBackgroundFlag = True
                iGelProgressFlag = 5
                Cursor = Cursors.Default
                IMMoveWithCrosshair()

                iSegBoxDragType = 0
                GelMenuOff()
                mnuGelExit.Enabled = True
                ButtonGelAnalyze.Enabled = False
                GridGelSetup.Enabled = False
                LabelGelMessageMain.Text = "Draw a Small Rectangle Enclosing a Calibration Region." & vbCrLf & "Press Enter or Esc after Final Calibration Region is Defined..."
                If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
                iMessageMainHelpFlag = 5
                LabelGelToolsDrawMessage.Text = "Calibrate Overall Image"
                LabelGelToolsDrawMessage.BringToFront()
                LabelGelToolsDrawMessage.Visible = True

                DSDigKey()

                iGelProgressFlag = 0
                bSetBackgroundFlag = False
                LabelGelToolsDrawMessage.Visible = False
                ButtonGelAnalyze.Enabled = True
                GridGelSetup.Enabled = True
                GelMenuOn()

                LabelGelMessageMain.Text = sNewTitle1
                If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
                iMessageMainHelpFlag = tQ1

                If iLocalExit = 1 Then
                    CloseFormGel()
                    Exit Sub
                End If

                If iCalibPixelN < 2 Then
                    MessageBox.Show("There must be at least 2 Image Calibration regions defined...", "Image Calibration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' bSetBackgroundFlag is set True again at the top of the loop anyway, so the
                    ' loop simply goes round for another region.
                    bSetBackgroundFlag = True
                Else
                    Exit Do
                End If
            Loop

            DSPixelCalibrationLSQ()
            mnuGelSaveIntensityCalibrationData.Visible = True
        End If

        GelMenuCheck()
        Exit Sub

DiaErr1:
        cLocation = "formGel: DSSetBackgroundRegions"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Averages every iGelResolution-th pixel in the rectangle iSetBackgroundLeft/Top/Right/Bottom
    ''' into sSegAvgBack, in rows from top to bottom. The labels, help flag and cursor changed here
    ''' are restored at the end, except when an exit is requested mid-scan.
    ''' </summary>
    Private Sub DSMeasureBackground()
        On Error GoTo DiaErr1

        Dim fQ1 As Integer
        Dim tQ1 As Integer
        Dim fN1 As Single
        Dim pX1 As Single = 0.0
        Dim sNewTitle1 As String
        Dim sNewTitle2 As String

        sNewTitle1 = LabelGelMessageMain.Text
        sNewTitle2 = LabelGelToolsDrawMessage.Text
        tQ1 = iMessageMainHelpFlag
        ButtonGelMessageMainHelp.Visible = False

        If iGelBackCorrection = 2 Then
            LabelGelMessageMain.Text = "Measuring Background Region..."
            LabelGelToolsDrawMessage.Text = "Measuring Background Region..."
            If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
        Else
            LabelGelMessageMain.Text = "Measuring Calibration Region..."
            LabelGelToolsDrawMessage.Text = "Measuring Calibration Region..."
            If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
        End If

        Cursor = Cursors.WaitCursor

        ' The scan starts at the rectangle's top-left corner with zero offsets, so iXA+iTXA and
        ' iYA+iTYA are absolute image coordinates.
        iXA = iSetBackgroundLeft
        iYA = iSetBackgroundTop
        iTXA = 0
        iTYA = 0
        IMView()

        fN1 = 0
        fQ1 = 0

        ' fQ1 counts how far the current row has moved right, so iTXA can be returned to the left
        ' edge at each new row. For example, a 4 by 4 rectangle at resolution 2 reads rows 0 and 2
        ' at columns 0 and 2, giving four samples.
        Do
            If iLocalExit = 1 Then Exit Sub
            If Not (iYA + iTYA < iSetBackgroundBottom) Then Exit Do

            If iXA + iTXA < iSetBackgroundRight Then
                IMGetPixel()
                fN1 = fN1 + sGPA
                pX1 = pX1 + 1
                iTXA = iTXA + iGelResolution
                fQ1 = fQ1 + iGelResolution
                IMRange()
            Else 'move down to next row and move back to left side of segment box
                ' DoEvents runs once per row, keeping the form responsive and letting iLocalExit
                ' be set during long scans.
                System.Windows.Forms.Application.DoEvents()
                iTXA = iTXA - fQ1
                iTYA = iTYA + iGelResolution
                fQ1 = 0
                IMRange()
            End If
        Loop

        ' An empty rectangle takes no samples, so the average falls back to 0 rather than dividing
        ' by zero.
        If pX1 > 0 Then
            sSegAvgBack = fN1 / pX1
        Else
            sSegAvgBack = 0
        End If
        ' Folds the offsets into the base position so later routines start from zero offsets at
        ' the point where the scan ended.
        iXA = iXA + iTXA
        iTXA = 0
        iYA = iYA + iTYA
        iTYA = 0
        IMView()

        LabelGelMessageMain.Text = sNewTitle1
        If bTutorialFlag = True Then My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
        iMessageMainHelpFlag = tQ1
        ButtonGelMessageMainHelp.Visible = True
        LabelGelToolsDrawMessage.Text = sNewTitle2
        Cursor = Cursors.Default

        Exit Sub

DiaErr1:
        cLocation = "formGel: DSMeasureBackground"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Leaves iTestBackgroundFlag at 0, meaning no check, when there are several boxes and each
    ''' consecutive pair matches in width and height. Otherwise it averages the four corner pixels
    ''' of every box and warns if that average exceeds 2. The caller then sees 99 for No and 1
    ''' otherwise.
    ''' </summary>
    Private Sub DSTestBackground()
        On Error GoTo DiaErr1

        Dim fN1 As Integer
        Dim fN2 As Integer
        Dim fN3 As Integer
        Dim iBackgroundTestAverage As Integer
        Dim sBackgroundTestTotal As Single

        'First check if any boxes are of differing sizes.
        'Then check background values at edge of gel...
        iTestBackgroundFlag = 0
        For fN1 = 1 To iGelNum - 1
            If iGelBoxRight(fN1) - iGelBoxLeft(fN1) <> iGelBoxRight(fN1 + 1) - iGelBoxLeft(fN1 + 1) Or iGelBoxBottom(fN1) - iGelBoxTop(fN1) <> iGelBoxBottom(fN1 + 1) - iGelBoxTop(fN1 + 1) Then
                iTestBackgroundFlag = 1
            End If
        Next fN1
        If iGelNum = 1 Then iTestBackgroundFlag = 1
        If iTestBackgroundFlag = 0 Then Exit Sub

        ' The current position is saved in fN2/fN3 and restored after the corner reads. The
        ' offsets are zeroed so that each corner is read at its absolute coordinates.
        fN2 = iXA
        fN3 = iYA
        iTXA = 0
        iTYA = 0
        For fN1 = 1 To iGelNum
            iXA = iGelBoxLeft(fN1)
            iYA = iGelBoxTop(fN1)
            IMView()
            IMGetPixel()
            sBackgroundTestTotal = sBackgroundTestTotal + sGPA
            iXA = iGelBoxRight(fN1)
            iYA = iGelBoxTop(fN1)
            IMView()
            IMGetPixel()
            sBackgroundTestTotal = sBackgroundTestTotal + sGPA
            iXA = iGelBoxLeft(fN1)
            iYA = iGelBoxBottom(fN1)
            IMView()
            IMGetPixel()
            sBackgroundTestTotal = sBackgroundTestTotal + sGPA
            iXA = iGelBoxRight(fN1)
            iYA = iGelBoxBottom(fN1)
            IMView()
            IMGetPixel()
            sBackgroundTestTotal = sBackgroundTestTotal + sGPA
        Next fN1
        iXA = fN2
        iYA = fN3
        IMView()
        IMGetPixel()
        ' Divides by four corners per box. For example, two boxes whose corner values sum to 40
        ' give CInt(40 / 8) = 5, which exceeds the threshold of 2.
        iBackgroundTestAverage = CInt(sBackgroundTestTotal / (iGelNum * 4))

        If iBackgroundTestAverage > 2 Then
            'Caution: There may be a problem, and the background does not appear to be zero at the edges of the Gel Boxes...
            'Do you want to set the background automatically?
            If iGelNum > 1 Then
                cMessage = "Caution: The " & cGelModeText3 & " boxes are of varying sizes and the average pixel values at the edge of the " & cGelModeText3 & " boxes indicate that the Background for this image may not be zero (Average Value: " & iBackgroundTestAverage & ")."
            Else
                cMessage = "The average pixel values at the edge of the " & cGelModeText3 & " box indicates that the Background for this image may not be zero (Average Value: " & iBackgroundTestAverage & ")."
            End If
            cMessage = cMessage & vbCrLf & vbCrLf & "No Background Correction was selected for this image, so the non-zero Background values will be included in the results for each " & cGelModeText3 & " (which may reduce the accuracy of the results). You may want to Exit the analysis and select a Background Subtraction Method for this image." & vbCrLf & vbCrLf & "Do you want to continue the analysis without any Background subtraction?" & vbCrLf & vbCrLf & "Yes - Continue Analysis" & vbCrLf & "No - Backup to " & cGelModeText3 & " Drawing" & vbCrLf & "Cancel - Continue Analysis and Disable this Message Permanently"
            iMessageButton = MessageBox.Show(cMessage, cGelModeText3 & " Background Caution", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' The MessageBox results are compared as numbers: 7 is No, which sends the user back
            ' to box drawing, and 2 is Cancel, which continues and sets iWarningPerm3. Yes (6)
            ' leaves the flag at 1.
            If iMessageButton = 7 Then
                'No. Go back to Gel Boxes...
                iTestBackgroundFlag = 99
            End If
            If iMessageButton = 2 Then
                iWarningPerm3 = 1
            End If
        End If

        Exit Sub

DiaErr1:
        cLocation = "formGel: DSTestBackground"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Rewrites sGPA in place according to iGelBackCorrection. The subtraction modes clamp at 0;
    ''' the calibration modes replace the value with the fitted quadratic and do not clamp.
    ''' </summary>
    Private Sub DSBackSubtract()
        On Error GoTo DiaErr1

        If bSetBackgroundFlag Then Exit Sub

        If iGelBackCorrection = 2 Then
            ' Mode 2 subtracts one constant everywhere; for example, pixel 50 with background 60
            ' becomes 0.
            sGPA = sGPA - iGelBackVar1
            If sGPA < 0 Then sGPA = 0
        End If

        If iGelBackCorrection = 3 And iGelBackVar4 = 1 Then
            ' Interpolates by the current row between the top-edge average (iGelBackVar2) and the
            ' bottom-edge average (iGelBackVar3). For a box from row 100 to 200 with edge values
            ' 10 and 30, row 150 subtracts 0.5 * 20 + 10 = 20.
            sGPA = sGPA - CInt((iYA + iTYA - iGelBoxTop(iGelIndex)) * ((iGelBackVar3 - iGelBackVar2) / (iGelBoxBottom(iGelIndex) - iGelBoxTop(iGelIndex))) + iGelBackVar2)
            If sGPA < 0 Then sGPA = 0
        End If

        If iGelBackCorrection = 4 And iGelBackVar4 = 1 Then
            ' Interpolates down the left edge (sBackSubVar5) and the right edge (sBackSubVar6),
            ' then across the row by column. With corners 10, 20, 30, 40 at the box centre, the
            ' edges give 20 and 30 and the subtraction is 25.
            sBackSubVar5 = sBackSubVar1 + (iYA + iTYA - iGelBoxTop(iGelIndex)) / (iGelBoxBottom(iGelIndex) - iGelBoxTop(iGelIndex)) * (sBackSubVar3 - sBackSubVar1)
            sBackSubVar6 = sBackSubVar2 + (iYA + iTYA - iGelBoxTop(iGelIndex)) / (iGelBoxBottom(iGelIndex) - iGelBoxTop(iGelIndex)) * (sBackSubVar4 - sBackSubVar2)
            sGPA = sGPA - CInt(sBackSubVar5 + (iXA + iTXA - iGelBoxLeft(iGelIndex)) / (iGelBoxRight(iGelIndex) - iGelBoxLeft(iGelIndex)) * (sBackSubVar6 - sBackSubVar5))
            If sGPA < 0 Then sGPA = 0
        End If

        If (iGelBackCorrection = 5 Or iGelBackCorrection = 6 Or iGelBackCorrection = 7) And bSetBackgroundFlag = False Then
            ' Applies the calibration curve A + B*x + C*x^2 whose coefficients come from the
            ' least-squares fit.
            sGPA = sCalibrateLSQA + (sCalibrateLSQB * sGPA) + (sCalibrateLSQC * (sGPA ^ 2))
        End If

        Exit Sub

DiaErr1:
        cLocation = "formGel: DSBackSubtract"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Finds boxes lying partly outside 0 to iImageWidth and 0 to iImageHeight and lists their
    ''' labels. If the user declines deletion, it returns False with iKKFlag cleared. If the user
    ''' agrees, it deletes the boxes and returns True.
    ''' </summary>
    Private Function DSTestSegPositions() As Boolean
        On Error GoTo DiaErr1

        Dim iResult As Boolean
        Dim fN1 As Integer
        Dim fN2 As Integer
        Dim sTempText As String

        iResult = True
        fN1 = iGelNum
        sTempText = ""
        For fN2 = 1 To iGelNum
            If iGelBoxLeft(fN2) < 0 Or iGelBoxRight(fN2) > iImageWidth Or iGelBoxTop(fN2) < 0 Or iGelBoxBottom(fN2) > iImageHeight Then
                sTempText = sTempText & LabelSegBox(fN2).Text & ", "
            End If
        Next fN2
        If sTempText = "" Then Return True

        ' Removes the trailing ", " left by the loop above.
        sTempText = Strings.Left(sTempText, Len(sTempText) - 2)
        iMessageButton = MessageBox.Show("The following " & cGelModeText1 & " Boxes extend beyond the limits of the image..." & vbCrLf & vbCrLf & sTempText & vbCrLf & vbCrLf & "These " & cGelModeText1 & " Boxes must be Deleted (or Repositioned) before Analysis can Proceed.  Delete these " & cGelModeText1 & " Boxes?", "Delete " & cGelModeText1 & " Boxes", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If iMessageButton = 7 Then
            iKKFlag = 0
            Return False
        End If
        ' Deletion runs from the highest index down, from the count saved before any deletion. If
        ' removing a box renumbers later boxes, none that are still to be checked are affected.
        For fN2 = fN1 To 1 Step -1
            If iGelBoxLeft(fN2) < 0 Or iGelBoxRight(fN2) > iImageWidth Or iGelBoxTop(fN2) < 0 Or iGelBoxBottom(fN2) > iImageHeight Then
                iSegBoxIndex = fN2
                mnuGelDeleteSegment_Click(Nothing, EventArgs.Empty)
            End If
        Next fN2

        Return True

DiaErr1:
        cLocation = "formGel: DSTestSegPositions"
        GeneralErrorHandler()
        Return False
    End Function

    ''' <summary>
    ''' Uses the same prompt-and-delete flow as DSTestSegPositions, but rejects boxes whose width or
    ''' height is zero or negative.
    ''' </summary>
    Private Function DSTestSegSizes() As Boolean
        On Error GoTo DiaErr1

        Dim iResult As Boolean
        Dim fN1 As Integer
        Dim fN2 As Integer
        Dim sTempText As String

        iResult = True
        fN1 = iGelNum
        sTempText = ""
        For fN2 = 1 To iGelNum
            If iGelBoxRight(fN2) - iGelBoxLeft(fN2) <= 0 Or iGelBoxBottom(fN2) - iGelBoxTop(fN2) <= 0 Then
                sTempText = sTempText & LabelSegBox(fN2).Text & ", "
            End If
        Next fN2
        If sTempText = "" Then Return True

        sTempText = Strings.Left(sTempText, Len(sTempText) - 2)
        iMessageButton = MessageBox.Show("The following " & cGelModeText1 & " Boxes have width or height values of less than one..." & vbCrLf & vbCrLf & sTempText & vbCrLf & vbCrLf & "These " & cGelModeText1 & " Boxes must be Deleted (or Resized) before Analysis can Proceed.  Delete these " & cGelModeText1 & " Boxes?", "Delete " & cGelModeText1 & " Boxes", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If iMessageButton = 7 Then
            iKKFlag = 0
            Return False
        End If
        For fN2 = fN1 To 1 Step -1
            If iGelBoxRight(fN2) - iGelBoxLeft(fN2) <= 0 Or iGelBoxBottom(fN2) - iGelBoxTop(fN2) <= 0 Then
                iSegBoxIndex = fN2
                mnuGelDeleteSegment_Click(Nothing, EventArgs.Empty)
            End If
        Next fN2

        Return True

DiaErr1:
        cLocation = "formGel: DSTestSegSizes"
        GeneralErrorHandler()
        Return False
    End Function

    ''' <summary>
    ''' Builds the density diagram and sizes the per-lane arrays from the largest box. It then scans
    ''' each box in turn, top-down or bottom-up according to iGelScanDirection, calling
    ''' DSSearchLanes until the scan passes the far edge.
    ''' </summary>
    Private Sub DSDigitizeLanes()
        On Error GoTo DiaErr1

        Dim fN1 As Integer
        Dim fN2 As Integer
        Dim fN3 As Integer

        'create the density reading diagram
        PBCreateDensityBottomBitmap()
        PanelDensityBottom.Visible = True
        PanelDensityBottom.BringToFront()

        'Find the largest dimensions for a lane...
        iGelMaxLaneWidth = 0
        iGelMaxLaneHeight = 0
        For fN1 = 1 To iGelNum
            If iGelBoxRight(fN1) - iGelBoxLeft(fN1) > iGelMaxLaneWidth Then iGelMaxLaneWidth = iGelBoxRight(fN1) - iGelBoxLeft(fN1)
            If iGelBoxBottom(fN1) - iGelBoxTop(fN1) > iGelMaxLaneHeight Then iGelMaxLaneHeight = iGelBoxBottom(fN1) - iGelBoxTop(fN1)
        Next fN1

        ' Two extra rows of margin are added. The arrays are sized one past the counts because
        ' boxes and rows are indexed from 1.
        iGelMaxLaneHeight = iGelMaxLaneHeight + 2
        ReDim sDensityLaneX(iGelNum + 1, iGelMaxLaneHeight + 1)
        ReDim sDensityLaneY(iGelNum + 1, iGelMaxLaneHeight + 1)
        ReDim sDensityTempLaneX(iGelMaxLaneHeight + 1)
        ReDim sDensityTempLaneY(iGelMaxLaneHeight + 1)
        ReDim iDensityLaneN(iGelNum + 1)

        ' Turbo mode shows a single status label. The other speeds hide every box label so that
        ' each box can be highlighted on its own while it is scanned.
        If iGelSpeed = 0 Then
            'turbo mode
            LabelGelToolsDrawMessage.Text = "Analyzing " & cGelModeText4 & " (Turbo)"
            LabelGelToolsDrawMessage.BringToFront()
            LabelGelToolsDrawMessage.Visible = True
            ButtonGelAnalyze.Text = "Analyzing " & cGelModeText4 & " (Turbo)"
        End If
        If iGelSpeed <> 0 Then
            'hide all labels...
            For fN2 = 1 To iGelNum
                LabelSegBox(fN2).Visible = False
            Next fN2
        End If
        System.Windows.Forms.Application.DoEvents()

        For fN3 = 1 To iGelNum
            'set the lane bounding coordinates for each lane...
            iGelIndex = fN3
            If iGelBackCorrection = 3 Or iGelBackCorrection = 4 Then
                DSSetBackgroundRegions()
            End If

            ' Direction 1 starts one pixel inside the top-left corner and ends at the bottom row.
            ' Direction 2 starts one pixel above the bottom and ends at the top row.
            If iGelScanDirection = 1 Then
                iXPosLLeft = iGelBoxLeft(fN3) + 1
                iYPosLLeft = iGelBoxTop(fN3) + 1
                iXPosURight = iGelBoxRight(fN3)
                iYPosURight = iGelBoxBottom(fN3)
            End If
            If iGelScanDirection = 2 Then
                iXPosLLeft = iGelBoxLeft(fN3) + 1
                iYPosLLeft = iGelBoxBottom(fN3) - 1
                iXPosURight = iGelBoxRight(fN3)
                iYPosURight = iGelBoxTop(fN3)
            End If

            'Start the lane scan for diagramming...
            iXA = iXPosLLeft
            iYA = iYPosLLeft
            sGelTotal1 = 0
            iGelMoveCount = 0
            iTXA = 0
            iTYA = 0
            IMView()

            ' This loop ends only on iLocalExit or when iYA+iTYA passes the end row. In the loop
            ' body only DSSearchLanes can change that position.
            Do
                If iLocalExit = 1 Then Exit Do
                If iGelScanDirection = 1 And iYA + iTYA > iYPosURight Then Exit Do
                If iGelScanDirection = 2 And iYA + iTYA < iYPosURight Then Exit Do

                'diagram each lane...
                If iGelSpeed <> 0 Then
                    LabelSegBox(fN3).Visible = True
                    RectangleShapeSegBox(fN3).BorderWidth = 2
                End If
                DSSearchLanes()
                If iGelSpeed <> 0 Then
                    LabelSegBox(fN3).Visible = False
                    RectangleShapeSegBox(fN3).BorderWidth = 1
                End If
            Loop
            ' Folds the final offsets into the base position before moving on to the next box.
            imVX = iXA + iTXA
            imVY = iYA + iTYA

            iXA = imVX
            iYA = imVY
            IMView()
            If iLocalExit = 1 Then Exit Sub
        Next fN3

        ' Clearing iGelBackVar4 turns off mode 3 and 4 subtraction until a box is sampled again.
        ' The view then returns to full scale with the crosshair lines visible.
        iGelBackVar4 = 0
        IMScaleFull()
        IMView()
        LinepbGelIMHoriz.Visible = True
        LinepbGelIMVert.Visible = True

        Exit Sub

DiaErr1:
        cLocation = "formGel: DSDigitizeLanes"
        GeneralErrorHandler()
    End Sub

End Class
