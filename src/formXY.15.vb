' Drives the demo mode of the (x,y) digitizing form. It loads preset calibration and icon
' positions for sample images 1 to 5, and checks that a loaded sample image matches expected pixel
' patterns and dimensions. It warns when setup options or icon placements stray from what a sample
' image needs, and it validates a return passcode built from the image size, a date-based month
' code and a random term. All routines share form-level fields such as iXYDemoImage, the icon
' position pairs and the setup option codes, so the presets in DSShowMeAll and the thresholds in
' DSDemoCheck3 must stay consistent. Failed image or passcode checks close the form through
' CloseFormXY, whereas option and icon checks only warn.
Option Strict Off
Option Explicit On

Imports System
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Runtime.InteropServices
Imports System.Math

#Disable Warning BC42105, BC42107 ' Function doesn't return a value on all code paths

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    '------------------------Demo Working Variables-------------------------------------------

    Public Sub DSShowMeAll()
        ' Applies the Show Me preset for the current sample image. It guards the image number, may
        ' show the Show Me dialog, forces the required setup options, loads fixed axis and icon
        ' values, then redraws the form. Any runtime error jumps to PROC_ERR, which records this
        ' routine in cLocation before GeneralErrorHandler runs.
        On Error GoTo PROC_ERR
        Dim myMsgError As Integer = 0
        Dim myMsgOption As Integer = 0
        ' In demo mode with no sample image selected there are no presets to load, so only the
        ' help notice is shown and the routine returns without changing any state.
        If bDemo = True And iXYDemoImage = 0 Then
            MessageBox.Show("Although this Demo program should be intuitive, and does contain context sensitive help information, you may require some additional assistance to digitize your own sample image." & vbCrLf & vbCrLf & "If you would like us to offer direct assistance for your particular sample image, please email a copy of your sample image to support@vendor.example" & vbCrLf & vbCrLf & "Example Graphing, Inc." & vbCrLf & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: support@vendor.example", "Show Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only image numbers 1 to 5 have presets: 0 outside demo mode, negatives, and 6 or above
        ' stop here, so every later branch can assume a value in that range.
        If iXYDemoImage < 1 Or iXYDemoImage > 5 Then
            MessageBox.Show("This image does not contain Show Me values.", "Show Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The explanatory dialog appears only when neither iShowLoop nor iBypass is set. The form
        ' is sized to the panel plus the fixed-single border allowance plus 4 pixels, e.g. width
        ' 473 + iClientFixedSingleWidth + 4.
        If iShowLoop = 0 And iBypass = 0 Then
            formXYMessages.PanelXYShowMe.Size = New System.Drawing.Size(473, 259)
            formXYMessages.Width = formXYMessages.PanelXYShowMe.Width + iClientFixedSingleWidth + 4
            formXYMessages.Height = formXYMessages.PanelXYShowMe.Height + iClientFixedSingleHeight + 4
            formXYMessages.PanelXYShowMe.Left = 3
            formXYMessages.PanelXYShowMe.Top = 3
            cMessagePage = "XYShowMe"
            formXYMessages.ShowDialog()
            ' The dialog is disposed as soon as it returns, and DoEvents processes pending window
            ' messages before the return flag is read.
            formXYMessages.Dispose()
            System.Windows.Forms.Application.DoEvents()
            ' A return flag of 2 from the dialog cancels Show Me before any setting or position is
            ' changed.
            If iMessageReturnFlag1 = 2 Then
                Exit Sub
            End If
        End If

        'Set Setup Options
        If iXYDemoImage = 1 Or iXYDemoImage = 2 Or iXYDemoImage = 3 Or iXYDemoImage = 4 Or iXYDemoImage = 5 Then
            ' This test runs before any correction, so myMsgError reflects the user's own choices.
            ' Required values are color type 1 for images 1 and 4, 2 for images 2 and 5, and 3 for
            ' image 3; grid filter 2 for image 2 and 1 otherwise; scale type 1 and angle units 1.
            ' For example, image 2 with grid filter 1 sets the flag.
            If ((iXYDemoImage = 1 Or iXYDemoImage = 4) And iXYColorType <> 1) Or _
                ((iXYDemoImage = 2 Or iXYDemoImage = 5) And iXYColorType <> 2) Or _
                (iXYDemoImage = 3 And iXYColorType <> 3) Or _
                (iXYDemoImage <> 2 And iXYGridFilter <> 1) Or _
                (iXYDemoImage = 2 And iXYGridFilter <> 2) Or _
                iXYScaleType <> 1 Or _
                iXYAngleUnits <> 1 Then
                myMsgError = 1
            End If
            ' Each required option that differs is overwritten with the value the test above
            ' demanded; options that already match are left alone.
            If (iXYDemoImage = 1 Or iXYDemoImage = 4) And iXYColorType <> 1 Then
                iXYColorType = 1
            End If
            If (iXYDemoImage = 2 Or iXYDemoImage = 5) And iXYColorType <> 2 Then
                iXYColorType = 2
            End If
            If iXYDemoImage = 3 And iXYColorType <> 3 Then
                iXYColorType = 3
            End If
            If iXYDemoImage <> 2 And iXYGridFilter <> 1 Then
                iXYGridFilter = 1
            End If
            If iXYDemoImage = 2 And iXYGridFilter <> 2 Then
                iXYGridFilter = 2
            End If
            If iXYScaleType <> 1 Then
                iXYScaleType = 1
            End If
            If iXYAngleUnits <> 1 Then
                iXYAngleUnits = 1
            End If
            ' Point method, line side, line direction and line algorithm are only flagged, never
            ' corrected, so the user's choices survive and are merely reported.
            If iXYPointMethod <> 1 Or iXYLineSide <> 1 Or iXYLineDirection <> 1 Or iXYLineAlgorithm <> 1 Then
                myMsgOption = 1
            End If
        End If
        ' Both notices can appear one after the other: the first reports options already forced
        ' above, the second reports options left as the user set them.
        If myMsgError = 1 Then
            MessageBox.Show("Some of the required Setup Options were changed by the user and do not match the values required for the Show Me feature. These Setup Options will be changed to match the required Show Me values.", "Required Show Me Values", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If myMsgOption = 1 Then
            MessageBox.Show("Some of the optional Setup Options were changed by the user and do not match the ideal values for the Show Me feature. These Setup Options will remain at the user selected values.", "Optional Show Me Values", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'Show Me Values - See Demo Notes
        If iXYDemoImage = 1 Then
            'if changing any of these values, be sure to also change in ShowMe3 and ShowMe4 and DemoCheck3
            ResetXYVariables()
            'Setup Options values set up above
            ''Set fixed Show Me values
            cForeColor = Color.FromArgb(0, 0, 0)
            ' An empty Color structure is assigned as background. Images 2, 3 and 5 clear the
            ' foreground the same way, while images 1 and 4 fix it to black.
            cBackColor = New System.Drawing.Color()
            'COLOR
            iXPosColor = 494 : iYPosColor = 1192
            'X-AXIS
            iXPosXmin = 250 : iYPosXmin = 1295 : sXValXmin = 0
            ' Each axis point pairs an image pixel with its axis value: here x runs from 0 at
            ' column 250 to 40 at column 1663, so 1413 pixels span 40 units.
            iXPosXmax = 1663 : iYPosXmax = 1293 : sXValXmax = 40
            'Y-AXIS
            iXPosYmin = 162 : iYPosYmin = 1295 : sYValYmin = 0
            ' Image rows grow downward, so the Y maximum sits at row 121, well above the minimum
            ' at row 1295; 100 units span 1174 rows.
            iXPosYmax = 158 : iYPosYmax = 121 : sYValYmax = 100
            'OPTIONAL
            iXPosULim = 935 : iYPosULim = 677
            ' These optional icon positions are the targets DSDemoCheck3 measures against. For
            ' instance, this lower limit at row 1289 is checked there against row 1273.
            iXPosLLim = 1141 : iYPosLLim = 1289
            iXPosFlat = 1221 : iYPosFlat = 1220
            iXPosBegin = 250 : iYPosBegin = 1258
            iXPosEnd = 1705 : iYPosEnd = 1258
            'Post calc values set up above
            sThetaRadians = -0.001415427 : sThetaDegrees = -0.08109801
        End If
        If iXYDemoImage = 2 Then
            ResetXYVariables()
            'Setup Options values set up above
            ''Set fixed Show Me values
            'filter values
            cForeColor = New System.Drawing.Color()
            cBackColor = New System.Drawing.Color()
            ' Image 2 is the only preset that sets grid color and filter values, matching its grid
            ' filter 2. DSDemoCheck3 later expects a data filter value of 200 or more and a grid
            ' value from 50 to 120, and 254 and 83 satisfy both.
            iRGB4A = 83 : iRGB5A = 83 : iRGB6A = 83
            iFilterDataColor = 254 : iFilterGridColor = 83 : iFilterColorAvg = 168
            'COLOR
            iXPosColor = 341 : iYPosColor = 915
            'GRID
            iXPosColorGrid = 373 : iYPosColorGrid = 678
            'X-AXIS
            iXPosXmin = 190 : iYPosXmin = 1084 : sXValXmin = 0
            ' Here x spans 0 to 20 over columns 190 to 1942. The Y maximum column 151 differs from
            ' the minimum column 123, so the Y axis points are not on one vertical line.
            iXPosXmax = 1942 : iYPosXmax = 1084 : sXValXmax = 20
            'Y-AXIS
            iXPosYmin = 123 : iYPosYmin = 1081 : sYValYmin = 0
            iXPosYmax = 151 : iYPosYmax = 272 : sYValYmax = 100
            'OPTIONAL
            iXPosULim = 1569 : iYPosULim = 275
            iXPosLLim = 1393 : iYPosLLim = 1063
            iXPosFlat = 1101 : iYPosFlat = 996
            iXPosBegin = 196 : iYPosBegin = 984
            iXPosEnd = 1971 : iYPosEnd = 1000
            'Post calc values NOT SET for this application

        End If
        If iXYDemoImage = 3 Then
            ResetXYVariables()
            'Setup Options values set up above
            ''Set fixed Show Me values
            'filter values
            cForeColor = New System.Drawing.Color()
            cBackColor = New System.Drawing.Color()
            ' Image 3 is the only preset that loads HSB components. Its values 8, 55 and 73 lie
            ' less than 20 from the first reference in DSDemoCheck3, so a Show Me run raises no
            ' hue warning.
            iRGB4A = 187 : iRGB5A = 98 : iRGB6A = 84
            iHSB4A = 8 : iHSB5A = 55 : iHSB6A = 73
            'COLOR
            iXPosColor = 524 : iYPosColor = 869
            'X-AXIS
            iXPosXmin = 92 : iYPosXmin = 1088 : sXValXmin = -50 : iXPosXmax = 1365 : iYPosXmax = 1088 : sXValXmax = 20
            'Y-AXIS
            iXPosYmin = 63 : iYPosYmin = 1085 : sYValYmin = 0 : iXPosYmax = 63 : iYPosYmax = 210 : sYValYmax = 4
            'OPTIONAL
            iXPosULim = 928 : iYPosULim = 75
            ' With the preset hue near 8, DSDemoCheck3 compares the lower limit row against 1060,
            ' so 1083 raises no warning; the stricter 1084 threshold applies only to a hue near
            ' 209.
            iXPosLLim = 784 : iYPosLLim = 1083
            iXPosFlat = 194 : iYPosFlat = 995
            iXPosBegin = 72 : iYPosBegin = 1051
            iXPosEnd = 1370 : iYPosEnd = 1030
            ''Post calc NOT SET for this application
        End If
        If iXYDemoImage = 4 Then
            ResetXYVariables()
            'Setup Options values set up above
            ''Set fixed Show Me values
            'COLOR
            cForeColor = Color.FromArgb(0, 0, 0)
            cBackColor = New System.Drawing.Color()
            ' For image 4 the X and Y minima share pixel (112, 922). With the Y maximum at row 92
            ' and value 2.5, 830 rows span 2.5 units.
            iXPosColor = 231 : iYPosColor = 372
            'X-AXIS
            iXPosXmin = 112 : iYPosXmin = 922 : sXValXmin = 0 : iXPosXmax = 1712 : iYPosXmax = 922 : sXValXmax = 8
            'Y-AXIS
            iXPosYmin = 112 : iYPosYmin = 922 : sYValYmin = 0
            iXPosYmax = 112 : iYPosYmax = 92 : sYValYmax = 2.5
            'OPTIONAL
            iXPosULim = 1609 : iYPosULim = 177
            iXPosLLim = 1052 : iYPosLLim = 906
            iXPosFlat = 424 : iYPosFlat = 194
            iXPosBegin = 116 : iYPosBegin = 551
            iXPosEnd = 1708 : iYPosEnd = 227
            'Post calc values NOT SET for this application
        End If
        If iXYDemoImage = 5 Then
            ResetXYVariables()
            'Setup Options values set up above
            ''Set fixed Show Me values
            'COLOR
            cForeColor = New System.Drawing.Color()
            ' Image 5 assigns only the axis calibration and cleared colors; no color pick or
            ' optional icon positions are set in this branch.
            cBackColor = New System.Drawing.Color()
            'X-AXIS
            iXPosXmin = 51 : iYPosXmin = 514 : sXValXmin = 0 : iXPosXmax = 891 : iYPosXmax = 514 : sXValXmax = 8
            'Y-AXIS
            iXPosYmin = 53 : iYPosYmin = 514 : sYValYmin = 0
            ' The Y axis runs from row 514 up to row 54 in column 53, so 460 rows span 2.5 units.
            iXPosYmax = 53 : iYPosYmax = 54 : sYValYmax = 2.5
            'OPTIONAL Not set

            'POST Values NOT SET for this application
        End If
        ' This is always true here, since values outside 1 to 5 returned earlier. Each Temp copy
        ' is set equal to its axis value, e.g. sXValXmaxTemp becomes 40 for image 1.
        If iXYDemoImage > 0 Then
            iDemoXminFlag = 1 : iDemoXmaxFlag = 1 : iDemoYminFlag = 1 : iDemoYmaxFlag = 1
            sXValXminTemp = sXValXmin : sXValXmaxTemp = sXValXmax
            sYValYminTemp = sYValYmin : sYValYmaxTemp = sYValYmax
        End If

        ' The refresh order is zoom properties and icon layout, then crosshair and scroll values,
        ' then the main picture and setup grid, and finally the icon readiness test and menu
        ' state, so each step sees the positions loaded above.
        SetZoomProperties()
        PBSetIconLayout()
        PBShowCrosshair()
        PBSetScrollValues()
        PBDrawMain()
        DrawSetupGrid()
        PBTestIconsReady()
        XYMenuCheck()
        Exit Sub
PROC_ERR:
        cLocation = "formXY: DSShowMe"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' Confirms the loaded sample image by sampling ten pixels in five pairs and checking the image
    ''' size. It then recentres the view, closes the form if the zoom box falls outside the bitmap,
    ''' and closes it again on a pattern mismatch. Each DSDemoCheckA call appends one character, so
    ''' a correct image yields the ten-character string 0101010101.
    ''' </summary>
    Private Sub DSDemoCheck()
        On Error GoTo PROC_ERR
        'Test several points to verify this is demo image
        'Check the corner ZoomBoxes to make sure nothing has been changed on the Demo image
        Dim myimageCheck As String = ""
        iTXA = 0 : iTYA = 0  'used to reset masks (in CheckIM)
        ' The wait cursor covers the pixel sampling and is restored before any message box can
        ' appear.
        Me.Cursor = Cursors.WaitCursor
        If iXYDemoImage = 1 Then
            ' Points come in neighbouring pairs, x and x+1, near four corners and the center,
            ' mostly on one row (the 1600/1601 pair here is diagonal). Each pair must read dark
            ' then light to add 01.
            myimageCheck += DSDemoCheckA(200, 200)
            myimageCheck += DSDemoCheckA(201, 200)
            myimageCheck += DSDemoCheckA(200, 1200)
            myimageCheck += DSDemoCheckA(201, 1200)
            myimageCheck += DSDemoCheckA(1600, 200)
            myimageCheck += DSDemoCheckA(1601, 201)
            myimageCheck += DSDemoCheckA(1600, 1200)
            myimageCheck += DSDemoCheckA(1601, 1200)
            myimageCheck += DSDemoCheckA(900, 700)
            myimageCheck += DSDemoCheckA(901, 700)
            ' A size mismatch replaces the string with a three-character value that can never
            ' equal the ten-character pattern, so the image is rejected even if every pixel
            ' matched.
            If iImageWidth <> 1879 Or iImageHeight <> 1438 Then
                myimageCheck = "000"
            End If
        End If
        If iXYDemoImage = 2 Then
            myimageCheck += DSDemoCheckA(197, 198)
            myimageCheck += DSDemoCheckA(198, 198)
            myimageCheck += DSDemoCheckA(207, 1098)
            myimageCheck += DSDemoCheckA(208, 1098)
            myimageCheck += DSDemoCheckA(1797, 198)
            myimageCheck += DSDemoCheckA(1798, 198)
            myimageCheck += DSDemoCheckA(1797, 1098)
            myimageCheck += DSDemoCheckA(1798, 1098)
            myimageCheck += DSDemoCheckA(997, 598)
            myimageCheck += DSDemoCheckA(998, 598)
            If iImageWidth <> 2072 Or iImageHeight <> 1287 Then
                myimageCheck = "000"
            End If
        End If
        If iXYDemoImage = 3 Then
            myimageCheck += DSDemoCheckA(200, 200)
            myimageCheck += DSDemoCheckA(201, 200)
            myimageCheck += DSDemoCheckA(200, 1000)
            myimageCheck += DSDemoCheckA(201, 1000)
            myimageCheck += DSDemoCheckA(1200, 200)
            myimageCheck += DSDemoCheckA(1201, 200)
            myimageCheck += DSDemoCheckA(1200, 1000)
            myimageCheck += DSDemoCheckA(1201, 1000)
            myimageCheck += DSDemoCheckA(700, 600)
            myimageCheck += DSDemoCheckA(701, 600)
            If iImageWidth <> 1433 Or iImageHeight <> 1173 Then
                myimageCheck = "000"
            End If
        End If
        If iXYDemoImage = 4 Then
            myimageCheck += DSDemoCheckA(203, 258)
            myimageCheck += DSDemoCheckA(204, 258)
            myimageCheck += DSDemoCheckA(203, 858)
            myimageCheck += DSDemoCheckA(204, 858)
            myimageCheck += DSDemoCheckA(1503, 258)
            myimageCheck += DSDemoCheckA(1504, 258)
            myimageCheck += DSDemoCheckA(1503, 858)
            myimageCheck += DSDemoCheckA(1504, 858)
            myimageCheck += DSDemoCheckA(803, 558)
            myimageCheck += DSDemoCheckA(804, 558)
            If iImageWidth <> 1798 Or iImageHeight <> 1035 Then
                myimageCheck = "000"
            End If
        End If
        If iXYDemoImage = 5 Then
            myimageCheck += DSDemoCheckA(101, 133)
            myimageCheck += DSDemoCheckA(102, 133)
            myimageCheck += DSDemoCheckA(101, 433)
            myimageCheck += DSDemoCheckA(102, 433)
            myimageCheck += DSDemoCheckA(801, 133)
            myimageCheck += DSDemoCheckA(802, 133)
            myimageCheck += DSDemoCheckA(801, 433)
            myimageCheck += DSDemoCheckA(802, 433)
            myimageCheck += DSDemoCheckA(451, 283)
            myimageCheck += DSDemoCheckA(452, 283)
            If iImageWidth <> 941 Or iImageHeight <> 567 Then
                myimageCheck = "000"
            End If
        End If
        ' DSDemoCheckA left imVX and imVY at the last sampled point, so the view is recentred on
        ' the image middle. For 1879 by 1438 this gives 940 and 719, since CInt rounds 939.5 to
        ' the even 940.
        imVX = CInt(iImageWidth / 2) : imVY = CInt(iImageHeight / 2)
        IMMoveWithCrosshair()
        Me.Cursor = Cursors.Default
        ' The zoom box center (scale offset plus half zoom size) must lie inside the bitmap on
        ' both axes. Otherwise iZoomBoxFlag is set to 3 before IMZoomBoxWarning runs, and the form
        ' closes before the pattern test.
        If (imScaleLeft + iIMWidthHalf < 0 Or imScaleLeft + iIMWidthHalf >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf < 0 Or imScaleTop + iIMHeightHalf >= bmpGetPixel.Height) Then
            iZoomBoxFlag = 3
            IMZoomBoxWarning()
            CloseFormXY()
            Exit Sub
        End If
        ' Only the exact pattern passes. A single flipped pixel or a size mismatch shows the error
        ' and closes the form.
        If myimageCheck <> "0101010101" Then
            cMessage = "The current demo image has been modified from the original sample image provided with this Demo program." & vbCrLf & vbCrLf & "Please contact customer support to resolve this issue:" & vbCrLf & vbCrLf & "Example Graphing, Inc." & vbCrLf & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: info@vendor.example"
            MessageBox.Show(cMessage, "Demo Image Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CloseFormXY()
            Exit Sub
        End If

        Exit Sub
PROC_ERR:
        cLocation = "formXY: DSDemoCheck"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Moves the sampling position to the given pixel without drawing the crosshair, reads it
    ''' through IMGetPixel and turns iRGBDemoCheck into one character. Below 128 gives 0 and 128 or
    ''' above gives 1, so 127 counts as dark and 128 as light. The call overwrites imVX and imVY as
    ''' a side effect.
    ''' </summary>
    Private Function DSDemoCheckA(ByVal myimVX As Integer, ByVal myimVY As Integer) As String
        'used to check other points to verify this is demo image
        imVX = myimVX : imVY = myimVY
        IMMoveWithoutCrosshair()
        IMGetPixel()
        If iRGBDemoCheck < 128 Then
            Return "0"
        Else
            Return "1"
        End If

    End Function
    ''' <summary>
    ''' Shows one warning per option that differs from what the sample image setup relies on,
    ''' without changing anything, so several warnings can follow one another. Color type 4 is
    ''' reported for any image, multi-line method only for image 4, and manual point method only for
    ''' image 5. This routine has no error handler of its own.
    ''' </summary>
    Private Sub DSDemoCheck2()
        Dim myMsgMoreInfo As String = vbCrLf & vbCrLf & "If setup difficulties occur, you may want to exit and re-start the digitizing process for this image."
        If iXYScaleType <> 1 Then
            MessageBox.Show("This sample image is on a linear scale. Using a logarithmic scale for this demo graph will give inaccurate digitizing results.", "Scale Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        If iXYLineDirection <> 1 Then
            MessageBox.Show("The default Line Follow Direction for this sample image was changed." & vbCrLf & vbCrLf & "The setup process for this demo image assumes the Line Follow Direction as >>> Left to Right >>>. The pre-defined Begin Icon and End Icon setup locations may not directly apply to this image due to these changes, and these icon positions should be altered by the user during the setup process." & myMsgMoreInfo, "Line Follow Direction", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        If iXYColorType = 4 Then
            MessageBox.Show("The default Color Type for this sample image was changed." & vbCrLf & vbCrLf & "The setup process for this demo image assumes a non-background Color Type image. The pre-defined Color Icon setup locations may not directly apply to this image due to these changes, and should be altered by the user during the setup process." & myMsgMoreInfo, "Color Type", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' The grid filter rules mirror DSShowMeAll: image 2 expects filter 2, and every other
        ' image expects 1.
        If iXYDemoImage <> 2 And iXYGridFilter <> 1 Then
            MessageBox.Show("The default Grid Line Filter for this sample image was changed." & vbCrLf & vbCrLf & "The setup process for this demo image assumes no Grid Line Filter. The pre-defined Grid Icon setup locations may not directly apply to this image due to these changes, and should be altered by the user during the setup process." & myMsgMoreInfo, "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        If iXYDemoImage = 2 And iXYGridFilter <> 2 Then
            MessageBox.Show("The default Grid Line Filter for this sample image was changed." & vbCrLf & vbCrLf & "The setup process for this demo image assumes a Grayscale Grid Line Filter. The pre-defined Grid Icon setup locations may not directly apply to this image due to these changes, and should be altered by the user during the setup process." & myMsgMoreInfo, "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        If iXYDemoImage = 4 And iXYMultiLine <> 2 Then
            MessageBox.Show("The default Multi-line Method for this sample image was changed." & vbCrLf & vbCrLf & "The setup process for this demo image assumes a Multi-line Method of Overlap Search with Auto Pause. The pre-defined multi-line setup locations may not directly apply to this image due to these changes, and should be altered by the user during the setup process." & myMsgMoreInfo, "Multi-Line Method", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        If iXYDemoImage = 5 And iXYManualMethod <> 1 Then
            MessageBox.Show("The default Manual Point Assignment Method for this sample image was changed." & vbCrLf & vbCrLf & "The setup process for this demo image assumes a Manual Point Assignment Method of Crosshair Position." & myMsgMoreInfo, "Manual Point Assignment Method", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' Checks the single icon given in pbSender against position or color ranges that fit the
    ''' current sample image, and shows advice without moving anything. Each flag belongs to a
    ''' different icon, so a call normally produces at most one message. Image 5 and any other value
    ''' skip every test.
    ''' </summary>
    Private Sub DSDemoCheck3()
        On Error GoTo PROC_ERR
        'Test Icon Locations to ensure they are consistent with Demo 
        Dim bDataColor As Boolean = False
        Dim bDataColorHue As Boolean = False
        Dim bGridColor As Boolean = False
        Dim bULimPos As Boolean = False
        Dim bLLimPos As Boolean = False
        Dim bBeginEndPos As Boolean = False
        bLLimPos = False
        bBeginEndPos = False
        Dim bBeginEndPos2 As Boolean = False
        If iXYDemoImage = 1 Then
            If pbSender Is IconColor Then
                If iXYColorType = 1 Then
                    ' Any foreground other than pure black counts as a wrong pick for color type
                    ' 1, even a near-black such as (10,10,10).
                    If cForeColor <> Color.FromArgb(0, 0, 0) Then
                        bDataColor = True
                    End If
                End If
            End If
            If pbSender Is IconULim Then
                ' Rows grow downward, so a larger Y means lower on the image. The preset upper
                ' limit row 677 leaves a 30 row margin before the threshold 707.
                If iYPosULim > 707 Then
                    bULimPos = True
                End If
            End If
            If pbSender Is IconLLim Then
                ' The preset lower limit row 1289 sits 16 rows below the threshold 1273; placing
                ' the icon higher than row 1273 triggers the warning.
                If iYPosLLim < 1273 Then
                    bLLimPos = True
                End If
            End If
            If pbSender Is IconBegin Then
                If iXYLineDirection = 1 Then
                    ' Begin and End are checked only for line direction 1. With the presets at
                    ' columns 250 and 1705, Begin may go up to column 450 and End down to column
                    ' 1300 without a warning.
                    If iXPosBegin > 450 Then
                        bBeginEndPos = True
                    End If
                End If
            End If
            If pbSender Is IconEnd Then
                If iXYLineDirection = 1 Then
                    If iXPosEnd < 1300 Then
                        bBeginEndPos2 = True
                    End If
                End If
            End If

        End If
        If iXYDemoImage = 2 Then
            ' For image 2, either the color icon or the data icon can set the data color. A filter
            ' value below 200 raises the advice, and the preset 254 passes.
            If pbSender Is IconColor Or pbSender Is IconData Then
                If iXYColorType = 2 Then
                    If iFilterDataColor < 200 Then
                        bDataColor = True
                    End If
                End If
            End If
            If pbSender Is IconGrid Then
                If iXYColorType = 2 Then
                    ' Grid filter values from 50 to 120 inclusive pass: the preset 83 lies inside,
                    ' while 49 or 121 would warn.
                    If iFilterGridColor < 50 Or iFilterGridColor > 120 Then
                        bGridColor = True
                    End If
                End If
            End If
            If pbSender Is IconULim Then
                If iYPosULim > 317 Then
                    bULimPos = True
                End If
            End If
            If pbSender Is IconLLim Then
                If iYPosLLim < 1037 Then
                    bLLimPos = True
                End If
            End If
            If pbSender Is IconBegin Then
                If iXYLineDirection = 1 Then
                    If iXPosBegin > 530 Then
                        bBeginEndPos = True
                    End If
                End If
            End If
            If pbSender Is IconEnd Then
                If iXYLineDirection = 1 Then
                    If iXPosEnd < 1800 Then
                        bBeginEndPos2 = True
                    End If
                End If
            End If

        End If
        If iXYDemoImage = 3 Then
            If pbSender Is IconColor Then
                If iXYColorType = 3 Then
                    ' A pick passes when all three HSB components are less than 20 from either
                    ' reference, (8, 50, 80) or (209, 50, 80); the warning fires only if both
                    ' fail. The preset 8, 55, 73 is 0, 5 and 7 away from the first reference.
                    If (Abs(iHSB4A - 8) >= 20 Or Abs(iHSB5A - 50) >= 20 Or Abs(iHSB6A - 80) >= 20) _
                        And (Abs(iHSB4A - 209) >= 20 Or Abs(iHSB5A - 50) >= 20 Or Abs(iHSB6A - 80) >= 20) Then
                        bDataColorHue = True
                    End If
                End If
            End If
            If pbSender Is IconULim Then
                If iYPosULim > 172 Then
                    bULimPos = True
                End If
            End If
            If pbSender Is IconLLim Then
                ' The lower limit threshold depends on which reference the data color matched:
                ' 1060 for the hue near 8 and 1084 for the hue near 209. If neither matches, there
                ' is no lower limit check.
                If Abs(iHSB4A - 8) < 20 And Abs(iHSB5A - 50) < 20 And Abs(iHSB6A - 80) < 20 Then
                    If iYPosLLim < 1060 Then
                        bLLimPos = True
                    End If
                End If
                If Abs(iHSB4A - 209) < 20 And Abs(iHSB5A - 50) < 20 And Abs(iHSB6A - 80) < 20 Then
                    If iYPosLLim < 1084 Then
                        bLLimPos = True
                    End If
                End If
            End If
            If pbSender Is IconBegin Then
                If iXYLineDirection = 1 Then
                    If iXPosBegin > 500 Then
                        bBeginEndPos = True
                    End If
                End If
            End If
            If pbSender Is IconEnd Then
                If iXYLineDirection = 1 Then
                    If iXPosEnd < 1200 Then
                        bBeginEndPos2 = True
                    End If
                End If
            End If

        End If
        If iXYDemoImage = 4 Then
            If pbSender Is IconColor Then
                If iXYColorType = 1 Then
                    If cForeColor <> Color.FromArgb(0, 0, 0) Then
                        bDataColor = True
                    End If
                End If
            End If
            If pbSender Is IconULim Then
                ' Image 4 warns when the upper limit row exceeds 305 (preset 177), the lower limit
                ' row is under 896 (preset 906), the begin column exceeds 375 (preset 116) or the
                ' end column is under 1510 (preset 1708).
                If iYPosULim > 305 Then
                    bULimPos = True
                End If
            End If
            If pbSender Is IconLLim Then
                If iYPosLLim < 896 Then
                    bLLimPos = True
                End If
            End If
            If pbSender Is IconBegin Then
                If iXYLineDirection = 1 Then
                    If iXPosBegin > 375 Then
                        bBeginEndPos = True
                    End If
                End If
            End If
            If pbSender Is IconEnd Then
                If iXYLineDirection = 1 Then
                    If iXPosEnd < 1510 Then
                        bBeginEndPos2 = True
                    End If
                End If
            End If
        End If
        ' The messages are shown after all tests, in a fixed order, so only the flags set above
        ' decide which advice appears.
        If bDataColor Then
            MessageBox.Show("The Data Color selected for this sample image should be Dark Gray or Black." & vbCrLf & vbCrLf & "You may want to select the Data Color again.", "Sample Image Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If bDataColorHue Then
            MessageBox.Show("The Data Color selected for this sample image should be either Red or Blue." & vbCrLf & vbCrLf & "You may want to select the Data Color again.", "Sample Image Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If bGridColor Then
            MessageBox.Show("The Grid Line Color selected for this sample image should be Medium Gray." & vbCrLf & vbCrLf & "You may want to select the Grid Line Color more carefully.", "Sample Image Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If bULimPos Then
            MessageBox.Show("The Upper Limit Icon location for this sample image should be above the top of the highest point on the data line." & vbCrLf & vbCrLf & "You may want to relocate the Upper Limit Icon.", "Sample Image Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If bLLimPos Then
            MessageBox.Show("The Lower Limit Icon location for this sample image should be below the bottom of the lowest point on the data line." & vbCrLf & vbCrLf & "You may want to relocate the Lower Limit Icon.", "Sample Image Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If bBeginEndPos Then
            MessageBox.Show("The Begin Icon location for this sample image should be at the left end of the data line." & vbCrLf & vbCrLf & "You may want to relocate the Begin Icon.", "Sample Image Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If bBeginEndPos2 Then
            MessageBox.Show("The End Icon location for this sample image should be at the right end of the data line." & vbCrLf & vbCrLf & "You may want to relocate the End Icon.", "Sample Image Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Exit Sub
PROC_ERR:
        cLocation = "formXY: DSDemoCheck3"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Validates the return passcode parts iImagecodePart1 and iImagecodePart2 against values
    ''' rebuilt from the current image size, a month code taken from today's date, and iDemoRandom.
    ''' Any mismatch warns and closes the form.
    ''' </summary>
    Private Sub DSDemoCheck4()
        On Error GoTo PROC_ERR
        'Test the Return Passcode when user enters Return to Digitizing, Current Image selection
        'Unlike Scan program, Demo Image is NOT same size as/a copy of original image
        Dim myDate As Date = Now()
        Dim myImagecodePart3 As Integer = 0
        Dim iDemoCodeError As Boolean = False
        Dim myMonth As Integer = 0
        'Call IMDemoCodeRandom() something other than second or other rapidly changing code that might cause chance match
        IMDemoCodeRandom()
        'First, create Passcode using myDate, myDemoRandom, myCurrentImageWidth and myCurrentImageHeight
        'myMoth can not be 0 since 12 max could be added to image Width and that yields 1 or 2 numbers for month - correct
        If myDate.Day <= 10 Then
            ' The day of month picks the offset: days 1 to 10 give 3*month+1, days 11 to 20 give
            ' 3*month+2, and day 21 onward gives 3*month+3. So myMonth lies between 4 and 39 and
            ' is never left at 0; a day from 11 to 20 in month 4 gives 14.
            myMonth = 3 * myDate.Month + 1
            myImagecodePart3 = 10
        End If
        If myDate.Day >= 11 And myDate.Day <= 20 Then
            myImagecodePart3 = 20
            myMonth = 3 * myDate.Month + 2
        End If
        If myDate.Day >= 21 Then
            myImagecodePart3 = 30
            myMonth = 3 * myDate.Month + 3
        End If
        ' iDemoRandom is read here, after IMDemoCodeRandom has run. The larger side goes into part
        ' 1 with myMonth added and the smaller into part 2 with myMonth subtracted; a square image
        ' takes this branch. For 1879 by 1438 with myMonth 14, part 1 must be 1893 + iDemoRandom
        ' and part 2 must be 1424 + iDemoRandom.
        If iImageWidth >= iImageHeight Then
            If (iImageWidth + iDemoRandom + myMonth) <> iImagecodePart1 Then
                iDemoCodeError = True
            End If
            If (iImageHeight + iDemoRandom - myMonth) <> iImagecodePart2 Then
                iDemoCodeError = True
            End If
        End If
        If iImageWidth < iImageHeight Then
            If (iImageHeight + iDemoRandom + myMonth) <> iImagecodePart1 Then
                iDemoCodeError = True
            End If
            If (iImageWidth + iDemoRandom - myMonth) <> iImagecodePart2 Then
                iDemoCodeError = True
            End If
        End If

        ' Either mismatch alone rejects the passcode, and the form closes after the warning.
        If iDemoCodeError = True Then
            MessageBox.Show("Incorrect Return Image Passcode. Return to Current (x,y) Graph Image is not valid." & vbCrLf & vbCrLf & "Select Digitize (x,y) Graph Image from the main Digitize Graph menu to obtain a new Imagecode.", "Incorrect Return Passcode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CloseFormXY()
            Exit Sub
        End If
        Exit Sub
PROC_ERR:
        cLocation = "formXY: DSDemoCheck4"
        GeneralErrorHandler()
    End Sub
End Class
#Enable Warning BC42105, BC42107 ' Function doesn't return a value on all code paths
