' Turns image pixels into intensity readings for the gel analysis form, clears its per-analysis
' state, and redraws the main picture for the current stage of work. IMGetPixel reads one bitmap
' pixel at an offset from the crosshair and converts it to one intensity in sGPA by the greyscale,
' HSB or optical-density path. It then runs DSBackSubtract, clamps the value to 0..255 and may
' raise warnings that show once, tracked by the iWarningTemp flags. ResetGelVariables zeroes the
' segment and density arrays and those warning flags, so the warnings can appear again after it
' runs. PBDrawMain branches on iGelProgressFlag (0, 5, 10, 20, 30) to rescale, redraw boxes and
' build density, sequence or calibration graphics. IMZoomBoxWarning reports a failed read from the
' magnification box and ends any drag in progress.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Imports System.IO
Imports DTI.Classes.ImageMan
Imports DTI.Enums.ImageMan
Imports DTI.Interfaces.ImageMan

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

#Region "Segment Midlier"
    ''' <summary>
    ''' Leaves its result only in the shared field sGPA. The sampled point is imScaleLeft +
    ''' iIMWidthHalf + iTXA across and imScaleTop + iIMHeightHalf + iTYA down, so callers move iTXA
    ''' and iTYA to read around the crosshair centre.
    ''' </summary>
    Private Sub IMGetPixel()
        On Error GoTo GeneralErrorHandler

            ' A point off the bitmap gives 0 and returns before background subtraction and the
            ' saturation check. For a 640-pixel-wide bitmap, x = 640 is rejected because the valid
            ' columns are 0..639.
            If imScaleLeft + iIMWidthHalf + iTXA < 0 Or imScaleLeft + iIMWidthHalf + iTXA >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf + iTYA < 0 Or imScaleTop + iIMHeightHalf + iTYA >= bmpGetPixel.Height Then
                sGPA = 0
                Exit Sub
            End If

            ' GetPixel returns a Color whose R, G and B channels are each 0..255.
            cRGBRaw = bmpGetPixel.GetPixel(imScaleLeft + iIMWidthHalf + iTXA, imScaleTop + iIMHeightHalf + iTYA)
            iRGB4 = cRGBRaw.R
            iRGB5 = cRGBRaw.G
            iRGB6 = cRGBRaw.B
            ' This starts as the raw red channel, and the greyscale and HSB paths overwrite it
            ' with their converted value.
            iRGBDemoCheck = iRGB4
            ' With a colour mode other than 2 or 3, the reading stays 0 through both mode blocks.
            sGPA = 0

            If iGelColorMode = 2 Then 'Greyscale Mode selected
                ' Warns only once per session, only while the crosshair coordinate label is shown,
                ' and only when the three channels differ, which a true grey pixel never does.
                If iGelImageColorModeTemp <> 2 And iWarningTemp9 = 0 And LabelGelCrosshairCoor.Visible = True And (iRGB4 <> iRGB5 Or iRGB4 <> iRGB6 Or iRGB5 <> iRGB6) Then
                    MessageBox.Show("This image may contain pixels that are not true Grayscale values." & vbNewLine & vbNewLine & _
                    "You may want to Exit and convert this image to a true Grayscale image...", _
                    "Grayscale Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    iWarningTemp9 = 1
                    ' The modal box takes the mouse away during a press, so the MouseUp handler is
                    ' called directly with Nothing arguments to finish the pending box press.
                    If bSegBoxMouseDown = True Then
                        If iGelProgressFlag = 0 Or bDistanceMeasureFlag = True Or bSetBackgroundFlag = True Then
                            PictureBoxGelMain_MouseUp(Nothing, Nothing)
                        End If
                    End If
                End If

                ' Holds each channel within 0..rgbMax before the red channel alone becomes the
                ' intensity.
                If iRGB4 < 0 Then iRGB4 = 0
                If iRGB5 < 0 Then iRGB5 = 0
                If iRGB6 < 0 Then iRGB6 = 0
                If iRGB4 > rgbMax Then iRGB4 = rgbMax
                If iRGB5 > rgbMax Then iRGB5 = rgbMax
                If iRGB6 > rgbMax Then iRGB6 = rgbMax
                sGPA = iRGB4
                iRGBDemoCheck = sGPA
                ' Negative display inverts the reading. With rgbMax of 255, a red value of 200
                ' becomes 55.
                If iGelNegative = 1 Then sGPA = rgbMax - sGPA
                If iGelNegative = 2 Then sGPA = sGPA
            End If

            If iGelColorMode = 3 Then 'HSB Color Mode Selected
                ' The code after this call reads iHSB4, iHSB5 and iHSB6 as the converted
                ' components of this pixel.
                IMRGBtoHSB(iRGB4, iRGB5, iRGB6, 0)

                ' While iHSBVar1 is 1, the pixel under the crosshair is offered as the reference
                ' colour and no intensity is produced for it. Its RGB and HSB values are copied
                ' into the A fields.
                If iHSBVar1 = 1 Then
                    If iHSB5 > 3 Then
                        iRGB4A = iRGB4
                        iRGB5A = iRGB5
                        iRGB6A = iRGB6
                        iHSB4A = iHSB4
                        iHSB5A = iHSB5
                        iHSB6A = iHSB6
                        LabelGelCrosshairCoor.Visible = False
                        LabelGelCrosshairColor.Visible = False
                        ' The No figure is the pixel's own scaled product. If iHSB5A and iHSB6A
                        ' both equal hsbMax, it shows rgbMax.
                        cMessage = "Do you want to Normalize to this HSB pixel intensity?" & vbNewLine & vbNewLine & "HSB = " & iHSB4A & ", " & iHSB5A & ", " & iHSB6A & "     (RGB = " & iRGB4A & ", " & iRGB5A & ", " & iRGB6A & ")" & vbNewLine & vbNewLine & "Yes - The color intensity of this pixel will be set to the maximum value of " & rgbMax & "." & vbNewLine & vbNewLine & "No - The color intensity of this pixel will remain at the measured value of " & CInt(iHSB5A * iHSB6A / (hsbMax * hsbMax) * rgbMax) & "." & vbNewLine & vbNewLine & "Cancel - Define a different color for HSB Color Mode analysis."
                        iMessageButton = MessageBox.Show(cMessage, "HSB Color Normalization", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        ' Yes makes the reference pixel's own product the divisor used below, so a
                        ' pixel with the same second and third components reads exactly rgbMax. No
                        ' keeps the plain hsbMax-squared divisor. Cancel changes neither iHSBVar2
                        ' nor iKKFlag.
                        If iMessageButton = vbYes And iHSB5A <> 0 And iHSB5A <> 0 Then
                            iHSBVar2 = iHSB5A * iHSB6A
                            iKKFlag = 1
                        End If
                        If iMessageButton = vbNo Then
                            iHSBVar2 = hsbMax * hsbMax
                            iKKFlag = 1
                        End If
                    End If
                    ' A second component of 3 or less is refused: only the warning is shown, and
                    ' the reference fields keep their earlier values.
                    If iHSB5 <= 3 Then
                        MessageBox.Show("The pixel selected does not contain enough color intensity." & vbNewLine & vbNewLine & "Select a different HSB color pixel or Exit and analyze this image in Grayscale Mode.", _
                        "HSB Color Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If

                ' Falls back to hsbMax squared when no normalisation was chosen, so the division
                ' below never uses a zero divisor.
                If iHSBVar2 = 0 Then iHSBVar2 = hsbMax * hsbMax
                ' Only pixels whose first component lies within iGelHSBRange of the reference get
                ' a value; all others stay 0. With a reference of 120 and a range of 10, values
                ' from 110 to 130 count. The reading is iHSB5 * iHSB6 / iHSBVar2 scaled to rgbMax.
                If iHSBVar1 = 0 And Math.Abs(iHSB4 - iHSB4A) <= iGelHSBRange Then sGPA = CInt(iHSB5 * iHSB6 / iHSBVar2 * rgbMax) 'Color Mode is HSB
                iRGBDemoCheck = sGPA
            End If

            ' Maps the reading s to a log scale: ln((rgbMax - s) / rgbMax) * rgbMax / ln(1 /
            ' rgbMax), rounded. With rgbMax of 255, s = 0 gives 0 and s = 254 gives 255. For s =
            ' 128, ln(127/255) is about -0.697 and ln(1/255) is about -5.541, so 0.1258 * 255 +
            ' 0.5 = 32.58, which rounds to 33.
            If iGelOptical = 2 Then 'Unknown Optical Density Measurement Selected
                If iWarningTemp15 = 0 And sGPA >= (rgbMax - 1) Then iWarningTemp15 = 99
                ' A reading at rgbMax stays there and skips the formula, because rgbMax - s would
                ' be 0 and its logarithm is undefined.
                If sGPA > (rgbMax - 1) Then sGPA = rgbMax
                If sGPA < rgbMax Then
                    sGPA = CInt(Math.Log(CDbl((rgbMax - sGPA) / rgbMax)) * (rgbMax / Math.Log(1 / rgbMax)) + 0.5)
                End If
            End If


            ' Runs after the mode conversion and before the rounding and clamping below, so any
            ' value it leaves in sGPA is held to 0..255.
            DSBackSubtract()
            ' CInt rounds halves to the nearest even integer, so 32.5 becomes 32 and 33.5 becomes
            ' 34.
            sGPA = CInt(sGPA)
            If sGPA < 0 Then sGPA = 0
            If sGPA > 255 Then sGPA = 255 'Added for saturation boost mode when raw reading above 255 may be encountered

            ' While unknowns are plotted, this counts a run of identical readings above 128.
            ' iSegSatVar1 holds the previous reading and iSegSatVar2 holds the run length, which
            ' restarts at 0 on any change or any low value.
            If iGelSatCheck = 2 Then 'Saturation Check
                If iGelProgressFlag = 10 Then '10 Plotting Unknowns
                    If iWarningTemp10 = 0 Then
                        If iSegSatVar1 > 128 And sGPA > 128 Then
                            If iSegSatVar1 = sGPA Then iSegSatVar2 = iSegSatVar2 + 1
                        End If
                        If iSegSatVar1 <= 128 Or sGPA <= 128 Then iSegSatVar2 = 0
                        If iSegSatVar1 <> sGPA Then iSegSatVar2 = 0
                        iSegSatVar1 = sGPA
                        ' The run needed is a third of the current box width, with a floor of 10.
                        ' A 90-pixel box needs 30, and a 24-pixel box gives 8, which is raised to
                        ' 10. The counter counts repeats, so 31 equal readings in a row reach 30.
                        iSegSatVar3 = CInt((iGelBoxRight(iGelIndex) - iGelBoxLeft(iGelIndex)) / 3)
                        If iSegSatVar3 < 10 Then iSegSatVar3 = 10
                        If iSegSatVar2 >= iSegSatVar3 Then
                            MessageBox.Show("This image may be Saturated. At least " & iSegSatVar3 & " contiguous pixels all have the same Pixel Intensity value of " & sGPA & "." & vbNewLine & vbNewLine & cGelModeText1 & ": " & cSegName(iGelIndex) & vbNewLine & vbNewLine & _
                            "Although additional saturated regions may exist in this image, this Warning will not be displayed again for the remainder of this analysis session.", _
                            "Saturation Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' Stops further saturation warnings until ResetGelVariables clears the
                            ' flag.
                            iWarningTemp10 = 1
                        End If
                    End If
                End If
            End If

            Exit Sub

GeneralErrorHandler:
            cLocation = "formGel: IMGetPixel"
            GeneralErrorHandler()
            Exit Sub
    End Sub

    ''' <summary>
    ''' Once the user has pressed Cancel, iWarningTemp8 is 1 and every later call returns at once
    ''' until ResetGelVariables clears it.
    ''' </summary>
    Private Sub IMZoomBoxWarning()
            If iWarningTemp8 = 1 Then Exit Sub

            ' An iZoomBoxFlag other than 1, 2 or 3 leaves the heading empty, so the text starts
            ' with the possible solutions.
            cMessage = ""
            If iZoomBoxFlag = 1 Then cMessage = "A problem occurred extracting the pixel value from the Crosshair Magnification Box during setup..."
            If iZoomBoxFlag = 2 Then cMessage = "A problem occurred extracting the pixel value from the Crosshair Magnification Box during digitizing..."
            If iZoomBoxFlag = 3 Then cMessage = "A problem occurred extracting the pixel value from the Crosshair Magnification Box..."
            cMessage = cMessage & vbNewLine & vbNewLine & "Possible Solutions:" & vbNewLine & vbNewLine & _
            "Make sure the Crosshair Magnification Box in the upper right corner of the screen in fully visible and is not off the edge of the screen or covered by another application." & vbNewLine & vbNewLine & _
            "Make sure you have loaded a valid image such as a TIFF, BMP, JPG, etc. Try loading one of the sample images from the " & cProductName & " folder to see if the problem is resolved." & vbNewLine & vbNewLine & _
            "Return to the Main " & cProductName & " Menu and select Restore All Default Settings from the File Menu." & vbNewLine & vbNewLine & vbNewLine & _
            "Please contact customer support if this error persists:" & vbNewLine & vbNewLine & _
            "Example Labs, Inc." & vbNewLine & _
            "Tel: 1-555-010-0100 (U.S.A)" & vbNewLine & _
            "E-mail: info@examplelabs.example"
            iMessageButton = MessageBox.Show(cMessage, "Crosshair Magnification Box Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            ' Clears the flag so the same failure is not reported twice for one event.
            iZoomBoxFlag = 0
            If iMessageButton = vbCancel Then iWarningTemp8 = 1
            ' In the listed states, a press still held is abandoned: both mouse flags are cleared,
            ' the scroll timer stops, the scroll direction is reset and focus returns to the
            ' panel.
            If iGelProgressFlag = 0 Or bDistanceMeasureFlag = True Or bSetBackgroundFlag = True Then
                If bSegBoxMouseDown = True Then
                    bSegBoxMouseDown = False
                    bDragMouseDown = False
                    TimerScrollGel.Enabled = False
                    Me.iScrollDirection = 0
                    Me.PanelGelMain.Focus()
                End If
            End If
    End Sub
#End Region

#Region "Draw Midlier"
    ''' <summary>
    ''' Array.Clear keeps each array's length and sets every element to its default: 0, False, or
    ''' Nothing for strings and objects.
    ''' </summary>
    Private Sub ResetGelVariables()
        On Error GoTo GeneralErrorHandler

            Array.Clear(cSegName, 0, cSegName.Length)
            Array.Clear(bSegName, 0, bSegName.Length)
            Array.Clear(iGelBoxLeft, 0, iGelBoxLeft.Length)
            Array.Clear(iGelBoxTop, 0, iGelBoxTop.Length)
            Array.Clear(iGelBoxRight, 0, iGelBoxRight.Length)
            Array.Clear(iGelBoxBottom, 0, iGelBoxBottom.Length)
            Array.Clear(sSegPixelTotalRaw, 0, sSegPixelTotalRaw.Length)
            Array.Clear(sSegPixelTotalAdj, 0, sSegPixelTotalAdj.Length)
            Array.Clear(sSegPixelTotalNorm, 0, sSegPixelTotalNorm.Length)
            Array.Clear(sSegSize, 0, sSegSize.Length)
            Array.Clear(sSegPixelTotalPct, 0, sSegPixelTotalPct.Length)
            Array.Clear(sSegSizePct, 0, sSegSizePct.Length)
            Array.Clear(sSegBackground, 0, sSegBackground.Length)
            Array.Clear(sSegMolWeight, 0, sSegMolWeight.Length)
            Array.Clear(iSegMolWeightFlag, 0, iSegMolWeightFlag.Length)
            Array.Clear(sSegMaximumPixel, 0, sSegMaximumPixel.Length)
            Array.Clear(sSegAveragePixel, 0, sSegAveragePixel.Length)
            Array.Clear(sSegYPosition, 0, sSegYPosition.Length)
            Array.Clear(sSegConcentration, 0, sSegConcentration.Length)
            Array.Clear(iSegConcentrationFlag, 0, iSegConcentrationFlag.Length)
            Array.Clear(sSegRelMobility, 0, sSegRelMobility.Length)
            Array.Clear(iDensityNumPeak, 0, iDensityNumPeak.Length)
            Array.Clear(bDensityStoredPeaks, 0, bDensityStoredPeaks.Length)
            Array.Clear(sDensityNumPeakX1, 0, sDensityNumPeakX1.Length)
            Array.Clear(sDensityNumPeakX2, 0, sDensityNumPeakX2.Length)
            Array.Clear(sDensityNumPeakY1, 0, sDensityNumPeakY1.Length)
            Array.Clear(sDensityNumPeakY2, 0, sDensityNumPeakY2.Length)
            Array.Clear(sDensityNumPeakL1, 0, sDensityNumPeakL1.Length)
            Array.Clear(sDensityNumPeakL2, 0, sDensityNumPeakL2.Length)
            Array.Clear(sDensitySegAvgBkg, 0, sDensitySegAvgBkg.Length)
            Array.Clear(sDensityLaneX, 0, sDensityLaneX.Length)
            Array.Clear(sDensityLaneY, 0, sDensityLaneY.Length)
            Array.Clear(sDensityTempLaneX, 0, sDensityTempLaneX.Length)
            Array.Clear(sDensityTempLaneY, 0, sDensityTempLaneY.Length)
            Array.Clear(iDensityLaneN, 0, iDensityLaneN.Length)
            Array.Clear(iGelBoxDensityLeft, 0, iGelBoxDensityLeft.Length)
            Array.Clear(iGelBoxDensityRight, 0, iGelBoxDensityRight.Length)
            Array.Clear(iGelBoxCloneColumn, 0, iGelBoxCloneColumn.Length)
            Array.Clear(iGelBoxCloneRow, 0, iGelBoxCloneRow.Length)
            iGelNum = 0
            iXYNum = 0
            iXPosXmin = 0
            iYPosXmin = 0
            iXPosOrigin = 0
            iYPosOrigin = 0
            Me.iSegBoxIndex = 0
            iGelProgressFlag = 0
            iPeakCount = 0
            iPeakIndex = 0
            iPeakIndex2 = 0
            bNormalizeFlag = False
            iNormalizeIndex = 0
            sSegAvgBack = 0
            sSegAvgFore = 0
            sCalibrateLSQA = 0
            sCalibrateLSQB = 0
            sCalibrateLSQC = 0
            iGelImageColorModeTemp = 0

            ' Auto-find defaults are filled only when the mode is still 0, so values already
            ' chosen survive a reset. The same applies to iMWCalcMethod below.
            If iGelAutoFindMode = 0 Then
                iGelAutoFindMode = 5
                sGelAutoFindThresh = 0.022
                iGelAutoFindPeakWidth = 15
            End If
            If iMWCalcMethod = 0 Then iMWCalcMethod = 1
            cSequenceString = ""
            iHSB4A = 0
            iHSB5A = 0
            iHSB6A = 0
            iHSBVar1 = 0
            iRGB4A = 0
            iRGB5A = 0
            iRGB6A = 0
            iTXA = 0
            iTYA = 0
            iPanelWidth = 0
            iPanelHeight = 0
            iGelProgressFlag = 0
            iGelCalibrationCurveFlag = 0
            iGelShowLoopExitFlag = 0
            bLaneResultsFlag = False
            ' Zeroing these flags lets the one-time warnings appear again in the next analysis.
            ' iWarningTemp15 is not among them.
            iWarningTemp8 = 0
            iWarningTemp9 = 0
            iWarningTemp10 = 0
            iWarningTemp11 = 0
            iWarningTemp12 = 0
            iWarningTemp13 = 0
            iGelBackVar4 = 0
            ' Copies the current file type so that later code sees the type that was current at
            ' this reset.
            cFileType2 = cFileType

            Exit Sub

GeneralErrorHandler:
            cLocation = "formGel: ResetGelVariables"
            GeneralErrorHandler()
            Exit Sub
    End Sub

    ''' <summary>
    ''' The enabled state of the analyze button is saved first and written back on each early exit
    ''' and at the normal end, so a redraw never leaves the button changed.
    ''' </summary>
    Private Sub PBDrawMain()
        Dim iXP1 As Integer
        Dim iXP2Box As Integer
        Dim iYP1 As Integer
        Dim iSegIndex As Integer
        Dim bButtonGelAnalyzeEnabled As Boolean

        On Error GoTo GeneralErrorHandler

            iXP1 = 0
            iXP2Box = 0
            iYP1 = 0
            iSegIndex = 0
            bButtonGelAnalyzeEnabled = Me.ButtonGelAnalyze.Enabled
            Me.ButtonGelAnalyze.Enabled = False
            CheckWindowSize()
            ' A minimised window or a picture box with a zero width or height has nothing to draw,
            ' so drawing is skipped.
            If Me.WindowState = FormWindowState.Minimized Then Me.ButtonGelAnalyze.Enabled = bButtonGelAnalyzeEnabled : Exit Sub
            If Me.PictureBoxGelMain.ClientSize.Width = 0 Then Me.ButtonGelAnalyze.Enabled = bButtonGelAnalyzeEnabled : Exit Sub
            If Me.PictureBoxGelMain.ClientSize.Height = 0 Then Me.ButtonGelAnalyze.Enabled = bButtonGelAnalyzeEnabled : Exit Sub
            If iLocalExit = 1 Then Me.ButtonGelAnalyze.Enabled = bButtonGelAnalyzeEnabled : Exit Sub 'Added to solve issue in PBDrawMain during Shutdown() processing with iAnalyzeMode = 0

            ' The distance tool's menu handler is invoked before any redrawing begins.
            If bDistanceMeasureFlag = True Then mnuGelDistanceMeasuringTool_Click(Nothing, System.EventArgs.Empty)

            ' Stages 0, 5 and 10 share one redraw: rescale the image, then draw every segment box.
            ' The distance line is drawn over them only once an image is loaded.
            If iGelProgressFlag = 0 Or iGelProgressFlag = 5 Or iGelProgressFlag = 10 Then 'Initial loading of image or define standards or plot unknowns
                IMScaleFull()
                DrawSegBoxAll()

                If bDistanceMeasureFlag = True And bImageLoaded = True Then
                    DrawSegBoxAll()
                    DrawDistanceLine()
                End If

                If Me.PanelGelMain.Visible = False Then
                    Me.PanelGelMain.Visible = True
                    Me.TimerHighlight.Enabled = True
                End If

                ' When plotting unknowns in scan mode 1, the bottom density strip is rebuilt and
                ' shown in place of the message panel. iXP2 and iXP3 are set to -99 before it is
                ' used.
                If iGelProgressFlag = 10 And iGelScanMode = 1 Then
                    IMScaleFull()
                    DrawSegBoxAll()
                    PBCreateDensityBottomBitmap()
                    iXP2 = -99
                    iXP3 = -99
                    Me.PanelDensityBottom.Visible = True
                    Me.PanelGelMessageMain.Visible = False
                End If

            End If

            ' The density stage draws nothing until a segment box has been selected.
            If iGelProgressFlag = 20 And iGelScanMode = 1 Then 'Density Mode selected
                If iSegBoxIndex <> 0 Then
                    PBCreateDensityMainBitmap()
                    PBCreateDensityBottomBitmap()
                    If ButtonDensityQuantify.Visible = True Then
                        DSDensityMinMax()
                        PBDrawDensityCurve()
                    End If
                    If bDensityResolveFlag = True Then PBDrawResolveBoxes(iDensityBoxIndex)
                    If iPeakCount > 0 And bLaneResultsFlag = False Then
                        DSDensitySetBaselineNewPositions()
                    End If
                    ' The button's image is compared by reference to tell whether it is in its
                    ' continue state. In that state, the found peaks are erased, their drag lines
                    ' and boxes for 1..iPeakCount are shown again, and the area is found anew.
                    If ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then
                        ' Moves iPeakIndex back by the number of peaks, so the areas found again
                        ' get the same indexes as before.
                        iPeakIndex = iPeakIndex - iPeakCount
                        DSDensityEraseArea()
                        For iSegIndex = 1 To iPeakCount
                            LineShapeDensityDragVertical1(iSegIndex).Visible = True
                            LineShapeDensityDragVertical2(iSegIndex).Visible = True
                            RectangleShapeDensityDragBox1(iSegIndex).Visible = True
                            RectangleShapeDensityDragBox2(iSegIndex).Visible = True
                        Next
                        DSDensityFindArea()
                    End If

                    ' Stores the current graph size as the previous size for the next redraw to
                    ' compare against.
                    iDensityGraphHeightOld = iDensityGraphHeight
                    iDensityGraphWidthOld = iDensityGraphWidth
                End If
            End If

            If iGelProgressFlag = 30 Then 'Analyzing Unknowns
                IMScaleFull()
                DrawSegBoxAll()

                If iGelScanMode = 1 And iGelSequenceMode = 2 Then
                    Me.PanelACGT.Visible = True
                    Me.PanelACGT.BringToFront()
                    PBCreateACGTBitmap()
                    PBDrawSequence()
                End If

                ' Both relative-mobility lines run across the full panel width. The tracking line
                ' starts 2 pixels before the left edge and ends 4 pixels past the right edge.
                If iRelMobilityVar1 > 0 Or iRelMobilityVar2 > 0 Then
                    Me.LineShapeRelMobYStart.X1 = 0
                    Me.LineShapeRelMobYStart.X2 = Me.PictureBoxGelMain.ClientSize.Width
                    Me.LineShapeRelMobYTracking.X1 = -2
                    Me.LineShapeRelMobYTracking.X2 = Me.PictureBoxGelMain.ClientSize.Width + 4

                    ' Image rows map to panel rows by iImageHeight to iPanelHeight, then shift by
                    ' iShiftPixelY. Direction 2 measures from the bottom edge. With an image 1000
                    ' high, a panel 500 high and a value of 300, direction 1 gives row 150 and
                    ' direction 2 gives (1000 - 300) / 1000 * 500 = 350.
                    If iGelScanDirection = 1 Then
                        If iPanelHeight = iImageHeight Then
                            Me.LineShapeRelMobYStart.Y1 = iRelMobilityVar1 + iShiftPixelY
                        Else
                            Me.LineShapeRelMobYStart.Y1 = CInt(Int(iRelMobilityVar1 / iImageHeight * iPanelHeight)) + iShiftPixelY
                        End If
                        If iPanelHeight = iImageHeight Then
                            Me.LineShapeRelMobYTracking.Y1 = iRelMobilityVar2 + iShiftPixelY
                        Else
                            Me.LineShapeRelMobYTracking.Y1 = CInt(Int(iRelMobilityVar2 / iImageHeight * iPanelHeight)) + iShiftPixelY
                        End If
                    End If

                    If iGelScanDirection = 2 Then
                        If iPanelHeight = iImageHeight Then
                            Me.LineShapeRelMobYStart.Y1 = iImageHeight - iRelMobilityVar1 + iShiftPixelY
                        Else
                            Me.LineShapeRelMobYStart.Y1 = CInt(Int((iImageHeight - iRelMobilityVar1) / iImageHeight * iPanelHeight)) + iShiftPixelY
                        End If
                        If iPanelHeight = iImageHeight Then
                            Me.LineShapeRelMobYTracking.Y1 = iImageHeight - iRelMobilityVar2 + iShiftPixelY
                        Else
                            Me.LineShapeRelMobYTracking.Y1 = CInt(Int((iImageHeight - iRelMobilityVar2) / iImageHeight * iPanelHeight)) + iShiftPixelY
                        End If
                    End If

                    Me.LineShapeRelMobYStart.Y2 = LineShapeRelMobYStart.Y1
                    Me.LineShapeRelMobYTracking.Y2 = LineShapeRelMobYTracking.Y1

                    Me.LineShapeRelMobYStart.Visible = True
                    Me.LineShapeRelMobYTracking.Visible = True
                End If

                ' Segment lines are placed only when the first line shape exists. Each box edge is
                ' scaled from image to panel width, so with an image 800 wide, a panel 400 wide
                ' and a left edge of 100, the line starts at 50 plus iShiftPixelX.
                If Me.LineShapeSegBox(1) Is Nothing = False Then
                    For iSegIndex = 1 To iGelNum
                        If iPanelWidth = iImageWidth Then
                            iXP1 = CInt(iGelBoxLeft(iSegIndex) + iShiftPixelX)
                        Else
                            iXP1 = CInt(Int(iGelBoxLeft(iSegIndex) / iImageWidth * iPanelWidth)) + iShiftPixelX
                        End If
                        If iPanelWidth = iImageWidth Then
                            iXP2Box = CInt(iGelBoxRight(iSegIndex) + iShiftPixelX)
                        Else
                            iXP2Box = CInt(Int(iGelBoxRight(iSegIndex) / iImageWidth * iPanelWidth)) + iShiftPixelX
                        End If
                        ' Both ends move in by a quarter of the full span. A box from 100 to 200 is
                        ' drawn from 125 to 175.
                        Dim iXPInset As Integer = CInt(0.25 * (iXP2Box - iXP1))
                        iXP1 = iXP1 + iXPInset
                        iXP2Box = iXP2Box - iXPInset

                        ' The line height comes from the segment's stored Y position, using the
                        ' same top or bottom mapping as the mobility lines.
                        If iGelScanDirection = 1 Then
                            If iPanelHeight = iImageHeight Then
                                iYP1 = CInt(sSegYPosition(iSegIndex)) + iShiftPixelY
                            Else
                                iYP1 = CInt(Int(CInt(sSegYPosition(iSegIndex)) / iImageHeight * iPanelHeight)) + iShiftPixelY
                            End If

                        End If
                        If iGelScanDirection = 2 Then
                            If iPanelHeight = iImageHeight Then
                                iYP1 = iImageHeight - CInt(sSegYPosition(iSegIndex)) + iShiftPixelY
                            Else
                                iYP1 = CInt(Int((iImageHeight - CInt(sSegYPosition(iSegIndex))) / iImageHeight * iPanelHeight)) + iShiftPixelY
                            End If

                        End If
                        Me.LineShapeSegBox(iSegIndex).X1 = iXP1
                        Me.LineShapeSegBox(iSegIndex).X2 = iXP2Box
                        Me.LineShapeSegBox(iSegIndex).Y1 = iYP1
                        Me.LineShapeSegBox(iSegIndex).Y2 = iYP1
                        ' Lines are placed even when hidden, so switching bHideYPosition off shows
                        ' them already in position.
                        Me.LineShapeSegBox(iSegIndex).Visible = Not bHideYPosition
                    Next
                End If

                ' Flag 0 hides the density panel, while flags 1 and 2 rebuild it and draw the
                ' calibration curve after its range is computed.
                If iGelCalibrationCurveFlag = 0 Then
                    Me.PanelDensityMain.Visible = False
                End If

                If iGelCalibrationCurveFlag = 1 Or iGelCalibrationCurveFlag = 2 Then
                    PBCreateDensityMainBitmap()
                    DSCalibrationMinMax()
                    PBDrawCalibrationCurve()
                End If

                If bDistanceMeasureFlag = True And bImageLoaded = True Then
                    DrawSegBoxAll()
                    DrawDistanceLine()
                End If

                If Me.PanelGelMain.Visible = False Then Me.PanelGelMain.Visible = True
            End If

            ' Runs for every stage before the button state is restored.
            SetToolbarControlValues()
            Me.ButtonGelAnalyze.Enabled = bButtonGelAnalyzeEnabled 'Set the AnalyzeButton enabled value back to what it was when first entering this Sub

            Exit Sub

GeneralErrorHandler:
            cLocation = "formGel: PBDrawMain"
            GeneralErrorHandler()
            Exit Sub
    End Sub

#End Region

End Class
