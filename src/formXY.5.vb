Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    'Global variables for form

    ''' <summary>
    ''' Reads the pixel at the image point plus the shift iTXA/iTYA into iRGB4-6. For grayscale
    ''' images it also inverts the channels and sets sGPA.
    ''' </summary>
    Private Sub IMGetPixel()
        'GetPixel using Indirect Method (General).
        On Error GoTo PROC_ERR

        ' Off-image reads return 0 for every channel and for sGPA, which equals an inverted white
        ' pixel.
        If (imScaleLeft + iIMWidthHalf) + iTXA < 0 Or (imScaleLeft + iIMWidthHalf) + iTXA >= bmpGetPixel.Width Or (imScaleTop + iIMHeightHalf) + iTYA < 0 Or (imScaleTop + iIMHeightHalf) + iTYA >= bmpGetPixel.Height Then
            'invalid pixel value, set color and grayscale values to 0
            iRGB4 = 0 : iRGB5 = 0 : iRGB6 = 0
            sGPA = 0
            Exit Sub
        End If

        'Get GetPixel using drawing surface image location + Current Mouse Location
        cRGBRaw = bmpGetPixel.GetPixel((imScaleLeft + iIMWidthHalf) + iTXA, (imScaleTop + iIMHeightHalf) + iTYA)
        cRGBRawA = cRGBRaw

        iRGB4 = cRGBRaw.R
        iRGB5 = cRGBRaw.G
        iRGB6 = cRGBRaw.B

        ' Taken before the inversion below, so it keeps the raw red value.
        iRGBDemoCheck = iRGB4

        'Invert as necessary
        If iXYColorType = 2 Or (iXYColorType = 4 And iXYImageColorType = 2) Then 'gray scale image color type
            iRGB4 = 255 - iRGB4
            iRGB5 = 255 - iRGB5
            iRGB6 = 255 - iRGB6
            If iRGB4 < 0 Then iRGB4 = 0
            If iRGB5 < 0 Then iRGB5 = 0
            If iRGB6 < 0 Then iRGB6 = 0

            If iRGB4 > 255 Then iRGB4 = 255
            If iRGB5 > 255 Then iRGB5 = 255
            If iRGB6 > 255 Then iRGB6 = 255

            sGPA = iRGB4 'grayscale value
        End If

        Exit Sub
PROC_ERR:
        cLocation = "formXY: IMGetPixel"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Reads the reference pixel at the image point without any shift into iRGB4A-6A. These values
    ''' are what later samples are compared against.
    ''' </summary>
    Private Sub IMGetPixelReference()
        'Function for setting 1st reference point (based on reference point array) for bounding color during setup.
        'This function is used to set the bounding color or value after the user clicks the first datapoint on the plot.
        On Error GoTo PROC_ERR

        If (imScaleLeft + iIMWidthHalf) < 0 Or (imScaleLeft + iIMWidthHalf) >= bmpGetPixel.Width Or (imScaleTop + iIMHeightHalf) < 0 Or (imScaleTop + iIMHeightHalf) >= bmpGetPixel.Height Then
            'invalid pixel value, set color and grayscale values to 0
            iRGB4A = 0 : iRGB5A = 0 : iRGB6A = 0
            sGPA = 0
            Exit Sub
        End If

        Application.DoEvents()

        'Get GetPixel using drawing surface image location
        cRGBRaw = bmpGetPixel.GetPixel(imScaleLeft + iIMWidthHalf, imScaleTop + iIMHeightHalf)
        cRGBRawA = cRGBRaw

        iRGB4A = cRGBRaw.R
        iRGB5A = cRGBRaw.G
        iRGB6A = cRGBRaw.B

        'Set data color using the selected color
        If iXYColorType = 1 Or (iXYColorType = 4 And iXYImageColorType = 1) Then
            If iXYColorType = 1 Then cForeColor = cRGBRawA
            If iXYColorType = 4 Then cBackColor = cRGBRawA
            ' iWarningTemp3 keeps each white warning to one showing, and picks made from IconGrid
            ' never warn.
            If pbSender IsNot IconGrid And iXYColorType = 1 And cForeColor = System.Drawing.Color.FromArgb(255, 255, 255) And iWarningTemp3 = 0 Then
                'Show message for User if white color is selected
                cMessage = "Caution: The Color selected for the data color is White (which is not common). If the data color is not White, then a different data color should be selected." + ControlChars.NewLine + ControlChars.NewLine + "Note: The selected data color is displayed in the Value cell of the Setup Grid on the right side of the screen."
                MessageBox.Show(cMessage, "Data Color", MessageBoxButtons.OK, MessageBoxIcon.Information)
                iWarningTemp3 = 1
            End If
        End If

        'Invert if necessary
        If iXYColorType = 2 Or (iXYColorType = 4 And iXYImageColorType = 2) Then
            iRGB4A = 255 - iRGB4A
            iRGB5A = 255 - iRGB5A
            iRGB6A = 255 - iRGB6A
            If iRGB4A < 0 Then iRGB4A = 0
            If iRGB5A < 0 Then iRGB5A = 0
            If iRGB6A < 0 Then iRGB6A = 0

            If iRGB4A > 255 Then iRGB4A = 255
            If iRGB5A > 255 Then iRGB5A = 255
            If iRGB6A > 255 Then iRGB6A = 255

            sGPA = iRGB4A 'grayscale value

            ' Warns when any two channels differ by more than 10, e.g. (200,180,200). Unlike the
            ' white warning, this one is not limited by iWarningTemp3.
            If Math.Abs(iRGB4A - iRGB5A) > 10 Or Math.Abs(iRGB4A - iRGB6A) > 10 Or Math.Abs(iRGB5A - iRGB6A) > 10 Then
                MessageBox.Show("This image is does not appear to be grayscale. You may want to exit and change the Color Type setting.", "Grayscale Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            ' sGPA is the inverted red channel, so 0 here means the picked pixel has red 255, as
            ' white does.
            If pbSender IsNot IconGrid And iXYColorType <> 4 And sGPA = 0 And iWarningTemp3 = 0 Then
                'Show message for User if white color is selected
                cMessage = "Caution: The Color selected for the data color is White (which is not common). If the data color is not White, then a different data color should be selected." + ControlChars.NewLine + ControlChars.NewLine + "Note: The selected data color is displayed in the Value cell of the Setup Grid on the right side of the screen."
                MessageBox.Show(cMessage, "Data Color", MessageBoxButtons.OK, MessageBoxIcon.Information)
                iWarningTemp3 = 1
            End If
        End If

        'Get grayscale and HSB value if necessary
        If iXYColorType = 3 Or (iXYColorType = 4 And iXYImageColorType = 3) Then
            IMRGBtoHSB(iRGB4A, iRGB5A, iRGB6A, 1)
            ' This matches white exactly, because IMRGBtoHSB maps every zero-saturation colour to
            ' hue 300 and white has brightness 100.
            If pbSender IsNot IconGrid And iXYColorType <> 4 And iHSB4A = 300 And iHSB5A = 0 And iHSB6A = 100 And iWarningTemp3 = 0 Then
                'Show message for User if white color is selected
                cMessage = "Caution: The Color selected for the data color is White (which is not common). If the data color is not White, then a different data color should be selected." + ControlChars.NewLine + ControlChars.NewLine + "Note: The selected data color is displayed in the Value cell of the Setup Grid on the right side of the screen."
                MessageBox.Show(cMessage, "Data Color", MessageBoxButtons.OK, MessageBoxIcon.Information)
                iWarningTemp3 = 1
            End If
        End If

        Exit Sub
PROC_ERR:
        cLocation = "formXY: IMGetPixelReference"
        GeneralErrorHandler()
    End Sub

    Private Sub IMGetPixel2()
        'GetPixel using Indirect Method for Grid and also Multiple Grid.  Use for Xmin/Xmax gridlines
        On Error GoTo PROC_ERR

        Dim iCountXY15 As Integer
        sTemp6 = 0
        bGetPixelTemp = False

        ' Probe length is half the combined line thickness, rounded by CInt to the nearest even
        ' value on a .5. Example: thicknesses 3 and 2 give 2.5, which rounds to 2; 3 and 1 give 2.
        iCountXY15 = CInt((iDataLineThickness + iGridLineThickness) / 2)
        ' Folds any pending shift into iXA/iYA so that the probe offsets below start from zero.
        ' The position is saved in iTXA2/iTYA2 and restored at the end.
        iXA = iXA + iTXA : iYA = iYA + iTYA 'account for any shift
        iTXA = 0 : iTYA = 0
        IMView()
        iTXA2 = iXA : iTYA2 = iYA

        iCountXY11 = 0
        ' Tries the four diagonals in turn: (+x,+y), (+x,-y), (-x,+y), (-x,-y). sTemp6 records
        ' which one (1-4) matched at every step. bGetPixelTemp is set only when all iCountXY15
        ' probes along one diagonal match.
        For ii6 As Integer = 1 To iCountXY15
            iTXA += 1
            iTYA += 1
            If iXYSpeed <> 0 Then IMRange()
            If IMGetPixel4(0, 0, 1) Then
                iCountXY11 = iCountXY11 + 1
            End If
        Next

        If iCountXY11 = iCountXY15 Then
            sTemp6 = 1
            bGetPixelTemp = True
        Else

            ' Steps back to the start point before the next diagonal, so each direction is
            ' measured from the same pixel.
            iTXA -= iCountXY15
            iTYA -= iCountXY15
            If iXYSpeed <> 0 Then IMRange()
            iCountXY11 = 0
            For ii6 As Integer = 1 To iCountXY15
                iTXA += 1
                iTYA -= 1
                If iXYSpeed <> 0 Then IMRange()
                If IMGetPixel4(0, 0, 1) Then
                    iCountXY11 = iCountXY11 + 1
                End If
            Next

            If iCountXY11 = iCountXY15 Then
                sTemp6 = 2
                bGetPixelTemp = True
            Else

                iTXA -= iCountXY15
                iTYA += iCountXY15
                If iXYSpeed <> 0 Then IMRange()
                iCountXY11 = 0
                For ii6 As Integer = 1 To iCountXY15
                    iTXA -= 1
                    iTYA += 1
                    If iXYSpeed <> 0 Then IMRange()
                    If IMGetPixel4(0, 0, 1) Then
                        iCountXY11 = iCountXY11 + 1
                    End If
                Next

                If iCountXY11 = iCountXY15 Then
                    sTemp6 = 3
                    bGetPixelTemp = True
                Else

                    iTXA += iCountXY15
                    iTYA -= iCountXY15
                    If iXYSpeed <> 0 Then IMRange()
                    iCountXY11 = 0
                    For ii6 As Integer = 1 To iCountXY15
                        iTXA -= 1
                        iTYA -= 1
                        If iXYSpeed <> 0 Then IMRange()
                        If IMGetPixel4(0, 0, 1) Then
                            iCountXY11 = iCountXY11 + 1
                        End If
                    Next

                    If iCountXY11 = iCountXY15 Then
                        sTemp6 = 4
                        bGetPixelTemp = True
                    Else

                        iTXA += iCountXY15
                        iTYA += iCountXY15
                        If iXYSpeed <> 0 Then IMRange()
                        iCountXY11 = 0
                    End If
                End If
            End If
        End If
        ' Restores the saved position whether or not a diagonal matched.
        iTXA = 0 : iTYA = 0
        iXA = iTXA2 : iYA = iTYA2
        IMView()

        Exit Sub
PROC_ERR:
        cLocation = "formXY: IMGetPixel2"
        GeneralErrorHandler()
    End Sub

    Private Sub IMGetPixel2A()
        'GetPixel using Averages by Axis Method.
        On Error GoTo PROC_ERR

        sTemp6 = 0
        bGetPixelTemp = False

        iXA = iXA + iTXA : iYA = iYA + iTYA 'account for any shift
        iTXA = 0 : iTYA = 0
        IMView()
        iTXA2 = iXA : iTYA2 = iYA

        ' Sampling step is a fifth of the filter range and at least 1. Example: range 20 gives
        ' step 4 and samples at 4, 8, 12, 16 and 20 on both sides.
        iCountXY12 = CInt(iXYGridFilterRange / 5)
        If iCountXY12 < 1 Then iCountXY12 = 1
        iCountXY11 = 0
        sCountSingleXY = 0
        iCountXY13 = 0
        'search horizontally on both sides of the current point
        For ii4 As Integer = iCountXY12 To iXYGridFilterRange Step iCountXY12
            iTXA += iCountXY12
            If iXYSpeed <> 0 Then IMRange()
            iCountXY13 += iCountXY12
            ' Each hit is weighted by its distance, so far samples count more. sCountSingleXY is
            ' the total possible weight: 2*(4+8+12+16+20)=120 for range 20.
            sCountSingleXY += 2 * ii4
            If IMGetPixel4(0, 0, 1) Then
                iCountXY11 = iCountXY11 + ii4
            End If

            ' Negating the offset samples the mirror point on the other side, and negating again
            ' restores the running positive offset.
            iTXA *= -1
            If iXYSpeed <> 0 Then IMRange()
            If IMGetPixel4(0, 0, 1) Then
                iCountXY11 = iCountXY11 + ii4
            End If
            iTXA *= -1
        Next
        ' iCountXY13 is the total distance moved, so this returns the offset to zero.
        iTXA -= iCountXY13
        If iXYSpeed <> 0 Then IMRange()

        ' Less than 40% weighted coverage means no long horizontal run of matching colour passes
        ' through this point.
        If (iCountXY11 / sCountSingleXY) < 0.4 Then
            sTemp6 = 1
        End If

        iCountXY11 = 0
        sCountSingleXY = 0
        iCountXY13 = 0
        'search vertically on both sides of the current point
        For ii4 As Integer = iCountXY12 To iXYGridFilterRange Step iCountXY12
            iTYA += iCountXY12
            If iXYSpeed <> 0 Then IMRange()
            iCountXY13 += iCountXY12
            sCountSingleXY += 2 * ii4
            If IMGetPixel4(0, 0, 1) Then
                iCountXY11 = iCountXY11 + ii4
            End If

            iTYA *= -1
            If iXYSpeed <> 0 Then IMRange()
            If IMGetPixel4(0, 0, 1) Then
                iCountXY11 = iCountXY11 + ii4
            End If
            iTYA *= -1
        Next
        If (iCountXY11 / sCountSingleXY) < 0.4 Then
            sTemp6 += 1
        End If

        iTYA -= iCountXY13
        If iXYSpeed <> 0 Then IMRange()

        iTXA = 0 : iTYA = 0
        iXA = iTXA2 : iYA = iTYA2
        IMView()

        ' The point passes only when both the horizontal and the vertical coverage were below 40%,
        ' i.e. it does not sit on a long axis-aligned line.
        If sTemp6 = 2 Then bGetPixelTemp = True

        Exit Sub
PROC_ERR:
        cLocation = "formXY: IMGetPixel2A"
        GeneralErrorHandler()
    End Sub

    Private Function IMGetPixel3() As Boolean
        'Combination of IMGetPixel using Indirect Method and Filter Mode
        On Error GoTo PROC_ERR

        Dim bGetPixelFiltered As Boolean = False

        bGetPixelTemp = False

        If iXYGridFilter = 1 Then
            If IMGetPixel4(0, 0, 1) Then
                bGetPixelFiltered = True
            End If
        End If

        If iXYGridFilter = 2 Then
            'check brightness level against the filter average
            IMGetPixel()
            ' Mode 2 compares the grayscale value set by IMGetPixel. Off-image reads give 0 and
            ' fail unless iFilterColorAvg is 0 or less.
            If sGPA >= iFilterColorAvg Then
                bGetPixelFiltered = True
            Else
                bGetPixelFiltered = False
            End If
        End If

        If iXYGridFilter = 3 Then
            'check the pixel first, if present, then perform remaining pixel finds around
            'the current mouse location looking for gridlines or datalines
            'remove grid line checks until the axis setup has been completed
            If IMGetPixel4(0, 0, 1) Then
                bGetPixelFiltered = True
                bGetPixelTemp = True
            End If

            ' In modes 3 and 4 a matching pixel is kept only if the neighbourhood check
            ' (IMGetPixel2 or IMGetPixel2A) also sets bGetPixelTemp.
            If (iXYScanModeType = 1 Or iXYScanModeType = 2) And iAxisSetupCount > 10 Then
                If bGetPixelTemp = True Then
                    IMGetPixel2()
                End If
                If bGetPixelTemp = False Then
                    bGetPixelFiltered = False
                End If
            End If
        End If

        If iXYGridFilter = 4 Then
            'best method, but slowest or more time
            'uses averages along the axis to find the grid center
            If IMGetPixel4(0, 0, 1) Then
                bGetPixelFiltered = True
                bGetPixelTemp = True
            End If

            If (iXYScanModeType = 1 Or iXYScanModeType = 2) And iAxisSetupCount > 10 Then
                If bGetPixelTemp = True Then
                    IMGetPixel2A()
                End If
                If bGetPixelTemp = False Then
                    bGetPixelFiltered = False
                End If
            End If
        End If

        Return bGetPixelFiltered

' After an error the function ends without a Return, so it yields the default False.
PROC_ERR:
        cLocation = "formXY: IMGetPixel3"
        GeneralErrorHandler()
    End Function

    Private Function IMGetPixel4(ByVal myIntegerX As Integer, ByVal myIntegerY As Integer, ByVal myIntegerFlag As Integer) As Boolean
        'Indirect Method of getting pixels via GetPixel on actual setup image.
        On Error GoTo PROC_ERR

        Dim bGetPixelVariable As Boolean = False

        ' Flag 0 reads at an absolute offset from the image point. Flag 1 reads relative to the
        ' current shift iTXA/iTYA plus the offset.
        If myIntegerFlag = 0 Then

            'Use for Setup and Error Checking (i.e. Data Color)
            'Note: This retrieves a bitmap as indexed by pixels, where 0, 0 is the Left/Top of the image, i.e. it includes the Ruler.

            If (imScaleLeft + iIMWidthHalf) + myIntegerX < 0 Or (imScaleLeft + iIMWidthHalf) + myIntegerX >= bmpGetPixel.Width Or (imScaleTop + iIMHeightHalf) + myIntegerY < 0 Or (imScaleTop + iIMHeightHalf) + myIntegerY >= bmpGetPixel.Height Then
                'invalid pixel value, set color and grayscale values to 0
                iRGB4 = 0 : iRGB5 = 0 : iRGB6 = 0
                sGPA = 0
                Return bGetPixelVariable
            End If

            'Get GetPixel using drawing surface image location + Current Mouse Location
            cRGBRaw = bmpGetPixel.GetPixel((imScaleLeft + iIMWidthHalf) + myIntegerX, (imScaleTop + iIMHeightHalf) + myIntegerY)
        End If

        If myIntegerFlag = 1 Then

            'Use for Data Collection


            If (imScaleLeft + iIMWidthHalf) + iTXA < 0 Or (imScaleLeft + iIMWidthHalf) + iTXA >= bmpGetPixel.Width Or (imScaleTop + iIMHeightHalf) + iTYA < 0 Or (imScaleTop + iIMHeightHalf) + iTYA >= bmpGetPixel.Height Then
                'invalid pixel value, set color and grayscale values to 0
                iRGB4 = 0 : iRGB5 = 0 : iRGB6 = 0
                sGPA = 0
                Return bGetPixelVariable
            End If

            'Get GetPixel using drawing surface image location + Current Mouse Location + myInteger Location
            cRGBRaw = bmpGetPixel.GetPixel((imScaleLeft + iIMWidthHalf) + iTXA + myIntegerX, (imScaleTop + iIMHeightHalf) + iTYA + myIntegerY)
        End If

        cRGBRawA = cRGBRaw

        iRGB4 = cRGBRaw.R
        iRGB5 = cRGBRaw.G
        iRGB6 = cRGBRaw.B

        'Call with 1st point clicked
        If iXYColorType = 1 Or (iXYColorType = 4 And iXYImageColorType = 1) Then
            If iXYColorType = 1 Then
                If cRGBRawA = cForeColor Then
                    bGetPixelVariable = True
                End If
            End If
            If iXYColorType = 4 Then
                If cRGBRawA <> cBackColor Then
                    bGetPixelVariable = True
                End If
            End If
        End If

        'Invert as necessary
        If iXYColorType = 2 Or (iXYColorType = 4 And iXYImageColorType = 2) Then
            iRGB4 = 255 - iRGB4
            iRGB5 = 255 - iRGB5
            iRGB6 = 255 - iRGB6

            If iRGB4 < 0 Then iRGB4 = 0
            If iRGB5 < 0 Then iRGB5 = 0
            If iRGB6 < 0 Then iRGB6 = 0

            If iRGB4 > 255 Then iRGB4 = 255
            If iRGB5 > 255 Then iRGB5 = 255
            If iRGB6 > 255 Then iRGB6 = 255

            sGPA = iRGB4 'grayscale value

            ' Pixels are compared after inversion against the inverted reference iRGB4A-6A. Type 2
            ' accepts pixels within the range on all channels, and type 4 accepts pixels outside
            ' it on any channel.
            If iXYColorType = 2 And Math.Abs(iRGB4 - iRGB4A) <= iXYGrayScaleRange And Math.Abs(iRGB5 - iRGB5A) <= iXYGrayScaleRange And Math.Abs(iRGB6 - iRGB6A) <= iXYGrayScaleRange Then
                bGetPixelVariable = True                                            'find everything with gray scale color (i.e. also possible dataline)
            End If

            'Call with 2nd point clicked
            If iXYColorType = 4 And (Math.Abs(iRGB4 - iRGB4A) > iXYGrayScaleRange Or Math.Abs(iRGB5 - iRGB5A) > iXYGrayScaleRange Or Math.Abs(iRGB6 - iRGB6A) > iXYGrayScaleRange) Then
                bGetPixelVariable = True
            End If

        End If

        'Call with 1st point clicked
        If iXYColorType = 3 Or (iXYColorType = 4 And iXYImageColorType = 3) Then
            IMRGBtoHSB(iRGB4, iRGB5, iRGB6, 0)

            ' All three of hue, saturation and brightness must be within 19 of the reference.
            If iXYColorType = 3 And Math.Abs(iHSB4 - iHSB4A) < 20 And Math.Abs(iHSB5 - iHSB5A) < 20 And Math.Abs(iHSB6 - iHSB6A) < 20 Then
                bGetPixelVariable = True
            End If

            ' For type 4 the raw RGB channels are compared, and a total difference above 30 counts
            ' as data.
            If iXYColorType = 4 And Math.Abs(iRGB4 - iRGB4A) + Math.Abs(iRGB5 - iRGB5A) + Math.Abs(iRGB6 - iRGB6A) > 30 Then
                bGetPixelVariable = True
            End If
        End If

        Return bGetPixelVariable

PROC_ERR:
        cLocation = "formXY: IMGetPixel4"
        GeneralErrorHandler()

    End Function

    ''' <summary>
    ''' Converts RGB (0-255 each) to hue in degrees and saturation and brightness in percent. Below,
    ''' G first holds the smallest channel and then the saturation on a 0-255 scale, b holds the
    ''' largest channel and r the spread. Example: (255,128,0) gives a spread of 255 and a hue of
    ''' 128/255*60, about 30, with S=100 and B=100. myFlag 0 writes the sample (iHSB4-6) and 1
    ''' writes the reference (iHSB4A-6A).
    ''' </summary>
    Private Sub IMRGBtoHSB(ByVal myRed As Integer, ByVal myGreen As Integer, ByVal myBlue As Integer, ByVal myFlag As Integer)
        'Converts the colors in your image from RGB (Red, Green, Blue) to HSB.
        Dim h, r, G, b As Double

        G = Math.Min(Math.Min(myRed, myGreen), myBlue)
        b = Math.Max(Math.Max(myRed, myGreen), myBlue)
        r = b - G
        h = b


        If b <> 0 Then
            G = 255 * r / b
        Else
            G = 0
        End If

        If G <> 0 Then

            If myRed = b Then
                h = (myGreen - myBlue) / r
            ElseIf myGreen = b Then
                h = 2 + (myBlue - myRed) / r
            ElseIf myBlue = b Then
                h = 4 + (myRed - myGreen) / r
            End If

        Else
            ' A colour with no saturation gets h=-1, which becomes -60 and then 300 below. So
            ' white always comes out as (300, 0, 100).
            h = -1
        End If

        h *= 60

        If h < 0 Then
            h = h + 360
        End If

        If myFlag = 0 Then
            iHSB4 = CInt(h) ' Map to the 0 to 360 degree range. 
            iHSB5 = CInt(G * 100 / 255) ' Map to percent - 0 to 255 max scale 
            iHSB6 = CInt(b * 100 / 255) ' Map to percent - 0 to 255 max scale 
        End If

        If myFlag = 1 Then
            iHSB4A = CInt(h) ' Map to the 0 to 360 degree range. 
            iHSB5A = CInt(G * 100 / 255) ' Map to percent - 0 to 255 max scale 
            iHSB6A = CInt(b * 100 / 255) ' Map to percent - 0 to 255 max scale 
        End If

    End Sub

    Private Sub IMZoomBoxWarning()
        'Show message for User can not read zoom box screen.
        If iWarningTemp1 = 1 Then Exit Sub

        cMessage = ""
        If iZoomBoxFlag = 1 Then cMessage = "A problem occurred extracting the pixel value from the Crosshair " & _
         "Magnification Box during setup..."
        If iZoomBoxFlag = 2 Then cMessage = "A problem occurred extracting the pixel value from the Crosshair " & _
         "Magnification Box during digitizing. Digitizing has been paused..."

        If iZoomBoxFlag = 3 Then cMessage = "A problem occurred extracting the pixel value from the Crosshair " & _
         "Magnification Box..."

        cMessage = cMessage & ControlChars.NewLine & ControlChars.NewLine & _
         "Possible Solutions:" & ControlChars.NewLine & ControlChars.NewLine & _
         "Make sure the data line color has been properly identified." & ControlChars.NewLine & ControlChars.NewLine & _
         "Make sure the Crosshair Magnification Box in the upper right corner of the " & _
         "screen in fully visible and is not off the edge of the screen or covered by " & _
         "another application." & ControlChars.NewLine & ControlChars.NewLine & _
         "Make sure you have loaded a valid image such as a TIFF, BMP, JPG, etc. Try " & _
         "loading one of the sample images from the " & _
         cProductName & _
         " folder to see if the problem is resolved." & ControlChars.NewLine & ControlChars.NewLine & _
         "Return to the Main " & cProductName & " Menu and select Restore All Default Settings from the File Menu." & _
         ControlChars.NewLine & ControlChars.NewLine & _
         ControlChars.NewLine & _
         "Please contact customer support if this error persists:" & ControlChars.NewLine & ControlChars.NewLine & _
         "Example Graphics, Inc." & ControlChars.NewLine & _
         "Tel: 1-555-010-0000 (U.S.A)" & ControlChars.NewLine & _
         "E-mail: info@vendor.example"

        iMessageButton = MessageBox.Show(cMessage, "Crosshair Magnification Box Warning", _
        MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

        ' The flag is reset so the next warning reports its own context.
        iZoomBoxFlag = 0 'reinitialize
        'Assume the problem is due to the warning screen being viewable, stop it
        'from being displayed a second time.
        If iMessageButton = 2 Then iWarningTemp1 = 1

    End Sub
    Private Sub PBCreateMainBitmap()
        'Reinitialize the drawing surface when canvas images changes.
        On Error GoTo PROC_ERR

        If Not bmpPersist Is Nothing Then
            ' When the size is unchanged, the existing bitmap and graphics are reused and only
            ' cleared.
            If bmpPersist.Width = PictureBoxXYMain.ClientSize.Width And _
            bmpPersist.Height = PictureBoxXYMain.ClientSize.Height Then
                'Just clear surface and exit
                gphDirect.Clear(PictureBoxXYMain.BackColor)
                gphPersist.Clear(PictureBoxXYMain.BackColor)
                Exit Sub
            End If
        End If

        ' Remove old objects.
        If Not bmpPersist Is Nothing Then bmpPersist.Dispose()
        If Not gphPersist Is Nothing Then gphPersist.Dispose()
        If Not gphDirect Is Nothing Then gphDirect.Dispose()
        If Not PictureBoxXYMain.Image Is Nothing Then
            PictureBoxXYMain.Image.Dispose()
            PictureBoxXYMain.Image = Nothing
        End If

        ' gphDirect draws straight onto the control, so anything drawn with it is lost on repaint.
        ' gphPersist draws into bmpPersist, which is shown as the Image and survives repaints.
        gphDirect = PictureBoxXYMain.CreateGraphics()
        bmpPersist = New Bitmap(PictureBoxXYMain.ClientSize.Width, _
         PictureBoxXYMain.ClientSize.Height)
        gphPersist = Graphics.FromImage(bmpPersist)
        gphDirect.Clear(PictureBoxXYMain.BackColor)
        gphPersist.Clear(PictureBoxXYMain.BackColor)

        PictureBoxXYMain.Image = bmpPersist

        ' A pen width of 0 is taken to mean the pen colours have not been set yet.
        If xyPen.Width = 0 Then
            PBSetXYPenColors()
        End If

        PBSetSmoothingMode()

        Exit Sub
PROC_ERR:
        cLocation = "formXY: PBCreateMainBitmap"
        GeneralErrorHandler()
    End Sub

End Class
