' Measures the thickness of the data line (and optionally the grid line), checks that the Begin
' and End icons sit on the data line, and works out the polar axis tilt before showing the tilt
' message page. DSMeasureThickness steps the mover downward from the Flat Spot icon (and then the
' Flat Grid icon), counts the run of rows for which IMGetPixel3 returns True, and stores the
' result in iLineThickness, iDataLineThickness and iGridLineThickness. DSCheckBeginEnd reads those
' fields to size its vertical probes around the Begin and End icons. DSTilt and DSTiltPolar open
' formXYMessages on a page chosen through cMessagePage. Failures and cancels are recorded in
' iLocalExit, and every method sends errors to GeneralErrorHandler with cLocation naming the
' routine.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.drawing.Bitmap
Imports System.drawing.Imaging
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans downward pixel by pixel, one mover step per row, and measures how many consecutive
    ''' rows IMGetPixel3 reports True for. With grid filter type 3 it runs a second pass for the
    ''' grid line and then checks that the two thicknesses differ enough.
    ''' </summary>
    Private Sub DSMeasureThickness()
        'Measures Line Thickness
        On Error GoTo ErrorHandler

        ' These scan modes, or the bIgnoreThickness option, skip measuring entirely: the thickness
        ' is forced to 0 and only the setup grid is redrawn.
        If iXYScanModeType = 3 Or iXYScanModeType = 4 Or iXYScanModeType = 5 Or iXYScanModeValue = 4 Or bIgnoreThickness = True Then
            iLineThickness = 0
            Call DrawSetupGrid()
            Exit Sub
        End If

        Dim cHoldText As String
        Dim i As Integer
        Dim j As Integer

        'Save the LabelMessageMain Text
        cHoldText = LabelXYMessageMain.Text

        ' i selects the pass (0 measures the data line from the Flat Spot icon, 1 the grid line
        ' from the Flat Grid icon). j will hold the first matching row.
        i = 0
        j = 0
        iKKFlag = 0
        'Put mover at flat spot icon
        imVX = iXPosFlat
        imVY = iYPosFlat
        Call IMMoveWithCrosshair()

' Re-entered with i = 1 for the grid pass, which restarts from the Flat Grid icon instead of the
' Flat Spot icon.
MeasureTop:
        If i = 1 Then
            imVX = iXPosFlatGrid
            imVY = iYPosFlatGrid
            Call IMMoveWithCrosshair()
        End If

        LabelXYMessageMain.Text = "Please Wait" & vbCrLf & "Measuring Line Thickness..." & vbCrLf & "(Press Esc to Cancel)"
        ButtonXYDigitize.Enabled = False

        Call PBLocateEraser()
        ButtonXYErase.Enabled = False
        Me.Cursor = Cursors.WaitCursor

' First loop: keep stepping down while IMGetPixel3 returns False, looking for the top edge of the
' line. DoEvents lets the UI process input, so iLocalExit or iKKFlag can change between steps.
Scan1:
        Application.DoEvents()

        'Allow program to exit subroutine
        If iLocalExit = 1 Then
            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        'Begin 1 pixel down
        imVY = imVY + 1
        ' The mover is stepped one row at a time, so the first pixel tested is one below the icon.
        ' The delay of 10 paces each visible step.
        Call IMMoveWithoutCrosshair()
        Call formMain.MyDelay(10)

        ' Give Up Check 1
        If i = 0 And imVY >= iImageHeight Or iKKFlag = 27 Then
            ' And binds tighter than Or, so iKKFlag = 27 ends the scan in either pass, while the
            ' bottom-of-image test applies only to the data pass. The flag is cleared so it does
            ' not carry into the next scan.
            iKKFlag = 0
            Me.Cursor = Cursors.Default
            Call PBShowCrosshair()
            MessageBox.Show("Data Line not found. Unable to measure data line thickness." & vbCrLf & vbCrLf & _
             "Check Data Color and Flat Spot Icon location.", _
             "Data Line Thickness", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Enabled = True
            ButtonXYAdd.Enabled = True
            imVX = iXPosFlat
            imVY = iYPosFlat
            IMMoveWithCrosshair()

            iLineThickness = 0
            iDataLineThickness = 0
            iGridLineThickness = 0
            ' A value of 2 in iLocalExit records that measuring ended without a result. This is
            ' distinct from 1, which is polled above as a request to leave quietly.
            iLocalExit = 2

            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        ' Give Up Check 2
        If i = 1 And imVY >= iImageHeight Then
            Me.Cursor = Cursors.Default
            Call PBShowCrosshair()
            MessageBox.Show("Grid Line not found. Unable to measure grid line thickness." & vbCrLf & vbCrLf & _
             "Check Grid Color and Flat Grid Icon location.", _
             "Grid Line Thickness", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Enabled = True
            ButtonXYAdd.Enabled = True
            imVX = iXPosFlatGrid
            imVY = iYPosFlatGrid
            IMMoveWithCrosshair()

            iLineThickness = 0
            iDataLineThickness = 0
            iGridLineThickness = 0
            iLocalExit = 2

            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        'Quit if at edge of image
        If imScaleLeft + iIMWidthHalf < 0 Or imScaleLeft + iIMWidthHalf >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf < 0 Or imScaleTop + iIMHeightHalf >= bmpGetPixel.Height Then
            ' The edge test uses imScaleLeft + iIMWidthHalf and imScaleTop + iIMHeightHalf as the
            ' point being checked. If that point falls outside bmpGetPixel, reading the pixel is
            ' abandoned, and all thicknesses are zeroed before returning.
            iZoomBoxFlag = 1
            Call IMZoomBoxWarning()
            iLineThickness = 0
            iDataLineThickness = 0
            iGridLineThickness = 0
            iLocalExit = 2
            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        'Continue to scan down if Pixel color matches
        If Not IMGetPixel3() Then GoTo Scan1

        'Found it! Record j Value
        j = imVY

' Reached once IMGetPixel3 first returns True, with j holding that row. This second loop keeps
' stepping down while it stays True, so the loop ends on the first row past the line.
Scan2:
        Application.DoEvents()

        'Allow program to exit subroutine
        If iLocalExit = 1 Then
            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        'Continue 1 pixel down
        imVY = imVY + 1
        Call IMMoveWithoutCrosshair()
        Call formMain.MyDelay(10)

        ' Give Up Check 1
        If i = 0 And imVY >= iImageHeight Or iKKFlag = 27 Then
            iKKFlag = 0
            Me.Cursor = Cursors.Default
            Call PBShowCrosshair()
            MessageBox.Show("Data Line not found. Unable to measure data line thickness." & vbCrLf & vbCrLf & _
             "Check Data Color and Flat Spot Icon location.", _
             "Data Line Thickness", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Enabled = True
            ButtonXYAdd.Enabled = True
            imVX = iXPosFlat
            imVY = iYPosFlat
            IMMoveWithCrosshair()

            iLineThickness = 0
            iDataLineThickness = 0
            iGridLineThickness = 0
            iLocalExit = 2

            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        ' Give Up Check 2
        If i = 1 And imVY >= iImageHeight Then
            Me.Cursor = Cursors.Default
            Call PBShowCrosshair()
            MessageBox.Show("Grid Line not found. Unable to measure grid line thickness." & vbCrLf & vbCrLf & _
             "Check Grid Color and Flat Grid Icon location.", _
             "Grid Line Thickness", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Enabled = True
            ButtonXYAdd.Enabled = True
            imVX = iXPosFlatGrid
            imVY = iYPosFlatGrid
            IMMoveWithCrosshair()

            iLineThickness = 0
            iDataLineThickness = 0
            iGridLineThickness = 0
            iLocalExit = 2

            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        'Quit if at edge of image
        If imScaleLeft + iIMWidthHalf < 0 Or imScaleLeft + iIMWidthHalf >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf < 0 Or imScaleTop + iIMHeightHalf >= bmpGetPixel.Height Then
            iZoomBoxFlag = 1
            Call IMZoomBoxWarning()
            iLineThickness = 0
            iDataLineThickness = 0
            iGridLineThickness = 0
            iLocalExit = 2
            LabelXYMessageMain.Text = cHoldText
            ButtonXYDigitize.Enabled = True
            Exit Sub
        End If

        'Continue to scan down if Pixel color match
        If IMGetPixel3() Then GoTo Scan2

        'Done with 1st pass
        If i = 0 Then iLineThickness = Math.Ceiling((imVY - j) / 2)
        ' Thickness is the count of True rows. For example, j = 100 and a scan that stops at imVY
        ' = 107 gives a data thickness of 7 and iLineThickness = Ceiling(7 / 2) = 4; the / here is
        ' floating-point division.
        If i = 0 Then iDataLineThickness = (imVY - j)
        If i = 1 Then iGridLineThickness = (imVY - j)

        ' With grid filter 3 the setup grid is redrawn only after both passes finish. Otherwise it
        ' is redrawn right after the single data pass.
        If iXYGridFilter = 3 Then
            Call PBShowCrosshair()
        Else
            Call PBShowCrosshair()
            Call DrawSetupGrid()
        End If
        Me.Cursor = Cursors.Default

        'Grid LineThickness filter is to occur
        If iXYGridFilter = 3 Then

            ' After the data pass the code jumps back to MeasureTop for the grid pass. After the
            ' grid pass, i is reset and the two results are compared.
            If i = 0 Then
                i = 1
                GoTo MeasureTop
            Else
                i = 0
                Call DrawSetupGrid()

                'Tests to see if grid filter for line thickness is even feasible
                If iDataLineThickness <= iGridLineThickness Then
                    ' Equal thicknesses also fail here, because the thickness filter needs the
                    ' data line to be strictly thicker than the grid line.
                    System.Windows.Forms.MessageBox.Show("Thickness Grid Filter requires the Data Line thickness be greater than the Grid Line thickness." & vbCrLf & vbCrLf & _
                    "Check Flat Spot and Flat Grid locations, or select another Grid Line Filter type during the setup process.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    iLocalExit = 2
                    LabelXYMessageMain.Text = cHoldText
                    ButtonXYDigitize.Enabled = True
                    Exit Sub
                End If

                'Does the thickness ratio disqualify the thickness grid filter?
                If (iDataLineThickness / iGridLineThickness) < 1.5 Then
                    ' Ratio example: data 6 and grid 4 gives 1.50 and passes, while data 5 and
                    ' grid 4 gives 1.25 and warns. This is only a warning: iLocalExit is not set
                    ' and the measured thicknesses are kept. With a grid thickness of 0 and a
                    ' positive data thickness, the Double division gives infinity and passes.
                    System.Windows.Forms.MessageBox.Show("The Thickness Ratio of the Data Line to the Grid Line is " & (iDataLineThickness / iGridLineThickness).ToString("0.00") & "." & vbCrLf & vbCrLf & _
                    "This Thickness Ratio may not be sufficient for the Thickness Grid Filter to properly distinguish the Data Line from the Grid Line. " & _
                    "Check Flat Spot and Flat Grid locations, or select another Grid Line Filter type during the setup process.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    LabelXYMessageMain.Text = cHoldText
                    ButtonXYDigitize.Enabled = True
                    Exit Sub
                End If
            End If
        End If
        LabelXYMessageMain.Text = cHoldText
        ButtonXYDigitize.Enabled = True
        ButtonXYErase.Enabled = True
        ButtonXYAdd.Enabled = True
        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSMeasureThickness"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Probes straight up and straight down from the Begin and End icons, up to iRange pixels each
    ''' way. A flag is set when a pixel for which IMGetPixel3 returns False is found. If any of the
    ''' four directions finds no such pixel, the XYBeginEnd message page is shown.
    ''' </summary>
    Private Sub DSCheckBeginEnd()
        'Charts if Begin and End Icons are not on X Axis of Chart
        On Error GoTo ErrorHandler

        Dim cHoldText As String
        Dim bBegin1 As Boolean
        Dim bBegin2 As Boolean
        Dim bEnd1 As Boolean
        Dim bEnd2 As Boolean
        Dim iHoldTXA As Integer
        Dim iHoldTYA As Integer
        Dim iRange As Integer

        Dim I As Integer

        'Save the LabelMessageMain Text
        cHoldText = LabelXYMessageMain.Text

        bBegin1 = False
        bBegin2 = False
        bEnd1 = False
        bEnd2 = False

        ' iTXA and iTYA are overwritten for every probe, so they are saved here and restored both
        ' at the end and in the error handler.
        iHoldTXA = iTXA
        iHoldTYA = iTYA

        ' determine how far beyond icons to scan 
        If iDataLineThickness = 0 Then iRange = 5 * iLineThickness Else iRange = 5 * iDataLineThickness
        ' The probe range is five times the measured thickness; iLineThickness is used when no
        ' data thickness was stored. A thickness of 0 falls back to 5 pixels.
        If iRange = 0 Then iRange = 5
        ' The range is capped at a fifth of the image height. For example, a data thickness of 4
        ' gives 20, and an image height of 60 caps it to 12.
        If iRange > CInt(iImageHeight / 5) Then iRange = iImageHeight / 5

        LabelXYMessageMain.Text = "Please Wait" & vbCrLf & "Testing Begin and End Icon Positions..."
        ButtonXYDigitize.Enabled = False

        Call PBLocateEraser()
        ButtonXYErase.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        'Check for data line color positive direction from Begin Icon
        For I = 1 To iRange
            ' Start 1 pixel above begin icon
            iTXA = iXPosBegin - imScaleLeft - iIMWidthHalf
            ' iTXA and iTYA are offsets from imScaleLeft + iIMWidthHalf and imScaleTop +
            ' iIMHeightHalf. The edge test below therefore adds those terms back, which checks the
            ' absolute pixel (iXPosBegin, iYPosBegin - I) against bmpGetPixel.
            iTYA = iYPosBegin - imScaleTop - iIMHeightHalf - I
            'Quit if at edge of image
            If imScaleLeft + iIMWidthHalf + iTXA < 0 Or imScaleLeft + iIMWidthHalf + iTXA >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf + iTYA < 0 Or imScaleTop + iIMHeightHalf + iTYA >= bmpGetPixel.Height Then
                Exit For
            End If

            ' Hitting the image edge exits the loop with the flag still False, so an icon near the
            ' border counts the same as a probe that never found a False pixel.
            If Not IMGetPixel3() Then
                bBegin1 = True
                Exit For
            End If
        Next

        'Check for data line color negative direction from Begin Icon
        For I = 1 To iRange
            ' Start 1 pixel below begin icon
            iTXA = iXPosBegin - imScaleLeft - iIMWidthHalf
            iTYA = iYPosBegin - imScaleTop - iIMHeightHalf + I
            'Quit if at edge of image
            If imScaleLeft + iIMWidthHalf + iTXA < 0 Or imScaleLeft + iIMWidthHalf + iTXA >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf + iTYA < 0 Or imScaleTop + iIMHeightHalf + iTYA >= bmpGetPixel.Height Then
                Exit For
            End If

            If Not IMGetPixel3() Then
                bBegin2 = True
                Exit For
            End If
        Next

        'Check for data line color positive direction from End Icon
        For I = 1 To iRange
            ' Start 1 pixel above end icon
            iTXA = iXPosEnd - imScaleLeft - iIMWidthHalf
            iTYA = iYPosEnd - imScaleTop - iIMHeightHalf - I
            'Quit if at edge of image
            If imScaleLeft + iIMWidthHalf + iTXA < 0 Or imScaleLeft + iIMWidthHalf + iTXA >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf + iTYA < 0 Or imScaleTop + iIMHeightHalf + iTYA >= bmpGetPixel.Height Then
                Exit For
            End If

            If Not IMGetPixel3() Then
                bEnd1 = True
                Exit For
            End If
        Next

        'Check for data line color negative direction from End Icon
        For I = 1 To iRange
            ' Start 1 pixel below end icon
            iTXA = iXPosEnd - imScaleLeft - iIMWidthHalf
            iTYA = iYPosEnd - imScaleTop - iIMHeightHalf + I
            'Quit if at edge of image
            If imScaleLeft + iIMWidthHalf + iTXA < 0 Or imScaleLeft + iIMWidthHalf + iTXA >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf + iTYA < 0 Or imScaleTop + iIMHeightHalf + iTYA >= bmpGetPixel.Height Then
                Exit For
            End If

            If Not IMGetPixel3() Then
                bEnd2 = True
                Exit For
            End If
        Next

        ' The caller's offsets are restored before any dialog is shown, so the message page does
        ' not see the probe values.
        iTXA = iHoldTXA
        iTYA = iHoldTYA

        LabelXYMessageMain.Text = cHoldText
        Me.Cursor = Cursors.Default
        ButtonXYDigitize.Enabled = True
        ButtonXYErase.Enabled = True
        ButtonXYAdd.Enabled = True

        ' Any one of the four directions left unset is enough to warn.
        If bBegin1 = False Or bBegin2 = False Or bEnd1 = False Or bEnd2 = False Then
            ' The dialog is sized to the panel plus the fixed-border client allowance and a
            ' 2-pixel margin on each side. The panel is placed at (3, 3) inside that margin.
            formXYMessages.PanelXYBeginEnd.Size = New System.Drawing.Size(472, 456)
            formXYMessages.Width = formXYMessages.PanelXYBeginEnd.Width + iClientFixedSingleWidth + 2 * 2
            formXYMessages.Height = formXYMessages.PanelXYBeginEnd.Height + iClientFixedSingleHeight + 2 * 2
            formXYMessages.PanelXYBeginEnd.Left = 3
            formXYMessages.PanelXYBeginEnd.Top = 3
            cMessagePage = "XYBeginEnd"
            Call formXYMessages.ShowDialog()
            Call formXYMessages.Dispose()
            Application.DoEvents()
        End If

        Exit Sub

ErrorHandler:
        iTXA = iHoldTXA
        iTYA = iHoldTYA
        cLocation = "formXY: CheckBeginEnd"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Shows the XYTilt page of formXYMessages, sized to fit its panel, and disposes the dialog
    ''' after it closes.
    ''' </summary>
    Private Sub DSTilt()
        On Error GoTo ErrorHandler

        formXYMessages.PanelXYTilt.Size = New System.Drawing.Size(371, 449)
        formXYMessages.Width = formXYMessages.PanelXYTilt.Width + iClientFixedSingleWidth + 2 * 2
        formXYMessages.Height = formXYMessages.PanelXYTilt.Height + iClientFixedSingleHeight + 2 * 2
        formXYMessages.PanelXYTilt.Left = 3
        formXYMessages.PanelXYTilt.Top = 3
        cMessagePage = "XYTilt"
        Call formXYMessages.ShowDialog()
        Call formXYMessages.Dispose()
        Application.DoEvents()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSTilt"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' sPolarVar(1) and sPolarVar(2) hold the tilt from the Origin icon to the Theta1 and Theta2
    ''' icons, with -999 meaning not measured. sPolarVar(11) receives the tilt that is used, and
    ''' sPolarVar(12) records whether any icon gave a tilt (1) or none did (2).
    ''' </summary>
    Private Sub DSTiltPolar()
        ' Gets axis tilt angle from chart icon positions 
        On Error GoTo ErrorHandler

        sPolarVar(1) = -999
        sPolarVar(2) = -999
        sPolarVar(12) = 1

        'Get Origin Icon/Theta1 Icon tilt angle
        If (iXYAngleUnits = 1 And sYValRTheta1 = 0 Or iXYAngleUnits = 2 And sYValRTheta1 = 0) And Math.Abs(iXPosRTheta1 - iXPosOrigin) > 0 Then
            ' A tilt is taken only when the icon's angle value is exactly on an axis (0, 90, 180
            ' or 270 degrees). In radian units, this is judged by the value's two-decimal text.
            ' The Abs guard skips an icon sitting directly in line, avoiding a zero divisor.
            sPolarVar(1) = Math.Atan((iYPosRTheta1 - iYPosOrigin) / (iXPosRTheta1 - iXPosOrigin))
        End If
        If (iXYAngleUnits = 1 And sYValRTheta1 = 90 Or iXYAngleUnits = 2 And sYValRTheta1.ToString("0.00") = "1.57") And Math.Abs(iYPosOrigin - iYPosRTheta1) > 0 Then
            ' For a vertical-axis icon the roles swap: dx is divided by the upward screen
            ' distance. This gives an angle measured from the vertical rather than the horizontal.
            sPolarVar(1) = Math.Atan((iXPosRTheta1 - iXPosOrigin) / (iYPosOrigin - iYPosRTheta1))
        End If
        If (iXYAngleUnits = 1 And sYValRTheta1 = 180 Or iXYAngleUnits = 2 And sYValRTheta1.ToString("0.00") = "3.14") And Math.Abs(iXPosRTheta1 - iXPosOrigin) > 0 Then
            sPolarVar(1) = Math.Atan((iYPosRTheta1 - iYPosOrigin) / (iXPosRTheta1 - iXPosOrigin))
        End If
        If (iXYAngleUnits = 1 And sYValRTheta1 = 270 Or iXYAngleUnits = 2 And sYValRTheta1.ToString("0.00") = "4.71") And Math.Abs(iYPosOrigin - iYPosRTheta1) > 0 Then
            sPolarVar(1) = Math.Atan((iXPosRTheta1 - iXPosOrigin) / (iYPosOrigin - iYPosRTheta1))
        End If

        'Get Origin Icon/Theta2 Icon tilt angle
        If (iXYAngleUnits = 1 And sYValRTheta2 = 0 Or iXYAngleUnits = 2 And sYValRTheta2 = 0) And Math.Abs(iXPosRTheta2 - iXPosOrigin) > 0 Then
            ' Example: Origin at (100, 200) and a 0-degree Theta2 icon at (300, 190) give Atan(-10
            ' / 200) ≈ -0.050 radians. The warning text negates this, showing about 2.86 degrees.
            sPolarVar(2) = Math.Atan((iYPosRTheta2 - iYPosOrigin) / (iXPosRTheta2 - iXPosOrigin))
        End If
        If (iXYAngleUnits = 1 And sYValRTheta2 = 90 Or iXYAngleUnits = 2 And sYValRTheta2.ToString("0.00") = "1.57") And Math.Abs(iYPosOrigin - iYPosRTheta2) > 0 Then
            sPolarVar(2) = Math.Atan((iXPosRTheta2 - iXPosOrigin) / (iYPosOrigin - iYPosRTheta2))
        End If
        If (iXYAngleUnits = 1 And sYValRTheta2 = 180 Or iXYAngleUnits = 2 And sYValRTheta2.ToString("0.00") = "3.14") And Math.Abs(iXPosRTheta2 - iXPosOrigin) > 0 Then
            sPolarVar(2) = Math.Atan((iYPosRTheta2 - iYPosOrigin) / (iXPosRTheta2 - iXPosOrigin))
        End If
        If (iXYAngleUnits = 1 And sYValRTheta2 = 270 Or iXYAngleUnits = 2 And sYValRTheta2.ToString("0.00") = "4.71") And Math.Abs(iYPosOrigin - iYPosRTheta2) > 0 Then
            sPolarVar(2) = Math.Atan((iXPosRTheta2 - iXPosOrigin) / (iYPosOrigin - iYPosRTheta2))
        End If

        ' if both Theta 1 and Theta 2 icon positions were used
        If sPolarVar(1) <> -999 And sPolarVar(2) <> -999 Then
            ' With both tilts available the average is used. The two checks below warn when the
            ' tilts differ by 1 degree or more (57.2957795 converts radians to degrees), or by
            ' 0.017 radians in radian units.
            sPolarVar(11) = (sPolarVar(1) + sPolarVar(2)) / 2
            sPolarVar(12) = 1
            If iXYAngleUnits = 1 And Math.Abs((sPolarVar(1) - sPolarVar(2)) * 57.2957795) >= 1 Then
                System.Windows.Forms.MessageBox.Show("Caution! The measured Tilt Angles do not agree." & vbCrLf & vbCrLf & _
                "Icon 1 Tilt = " & (-1 * sPolarVar(1) * 57.2957795).ToString("0.00") & " Degrees" & vbCrLf & _
                "Icon 2 Tilt = " & (-1 * sPolarVar(2) * 57.2957795).ToString("0.00") & " Degrees" & vbCrLf & vbCrLf & _
                "Average Tilt will be used to estimate Tilt Correction.", "Polar Tilt Correction", MessageBoxButtons.OK, MessageBoxIcon.Information)
                sPolarVar(12) = 1
            End If
            If iXYAngleUnits = 2 And Math.Abs(sPolarVar(1) - sPolarVar(2)) >= 0.017 Then
                System.Windows.Forms.MessageBox.Show("Caution! The measured Tilt Angles do not agree." & vbCrLf & vbCrLf & _
                "Icon 1 Tilt = " & (-1 * sPolarVar(1)).ToString("0.00") & " Radians" & vbCrLf & _
                "Icon 2 Tilt = " & (-1 * sPolarVar(2)).ToString("0.00") & " Radians" & vbCrLf & vbCrLf & _
                "Average Tilt will be used to estimate Tilt Correction.", "Polar Tilt Correction", MessageBoxButtons.OK, MessageBoxIcon.Information)
                sPolarVar(12) = 1
            End If
        End If

        'If only Theta 1 Icon location was inputed
        If sPolarVar(1) <> -999 And sPolarVar(2) = -999 Then
            sPolarVar(11) = sPolarVar(1)
            sPolarVar(12) = 1
        End If

        'If only Theta 2 Icon location was inputed
        If sPolarVar(1) = -999 And sPolarVar(2) <> -999 Then
            sPolarVar(11) = sPolarVar(2)
            sPolarVar(12) = 1
        End If

        'If neither Theta 1 or Theta 2 icons were used
        If sPolarVar(1) = -999 And sPolarVar(2) = -999 Then
            ' With no usable icon the tilt is 0 and the flag is 2, so the early exit below is
            ' skipped and the tilt page is still shown.
            sPolarVar(11) = 0
            sPolarVar(12) = 2
        End If

        ' Both the radian and degree forms of the chosen tilt are stored for the message page to
        ' read.
        sThetaRadians = sPolarVar(11)
        sThetaDegrees = 57.2957795 * sPolarVar(11)

        ' A measured tilt of exactly zero needs no correction, so the tilt page is skipped in that
        ' case only.
        If sThetaDegrees = 0 And sPolarVar(12) = 1 Then Exit Sub

        formXYMessages.PanelXYTilt.Size = New System.Drawing.Size(371, 449)
        formXYMessages.Width = formXYMessages.PanelXYTilt.Width + iClientFixedSingleWidth + 2 * 2
        formXYMessages.Height = formXYMessages.PanelXYTilt.Height + iClientFixedSingleHeight + 2 * 2
        formXYMessages.PanelXYTilt.Left = 3
        formXYMessages.PanelXYTilt.Top = 3
        cMessagePage = "XYTiltPolar"
        Call formXYMessages.ShowDialog()
        Call formXYMessages.Dispose()
        Application.DoEvents()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSTiltPolar"
        Call GeneralErrorHandler()

    End Sub

End Class
