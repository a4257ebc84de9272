' Restores default settings, converts values to numbers without raising errors, maps small
' integers to colors, loads sample data sets, and reports errors for the main form. All of this
' code reads and writes form-level fields it shares with the rest of the form, such as the
' settings, the sample data arrays and the counts iXYNum and iGelNum. Handlers that use On Error
' store their name in cLocation before calling GeneralErrorHandler, which uses it as the message
' caption. The conversion helpers return 0 on bad input and show their own error box.
Option Strict Off
Option Explicit On
Partial Public Class formMain
    Inherits System.Windows.Forms.Form

#Region "File - Menu and ToolBar Event Handlers"


    ''' <summary>
    ''' After the user confirms, resets every setting field to 0, apart from the window size of 800
    ''' by 600 and the iGelColumn flags, which are set to 1. It then puts the window back in the
    ''' normal state and applies those bounds, and finally calls SetDefaultValues and, in demo mode,
    ''' SetDefaultDemoValues.
    ''' </summary>
    Private Sub mnuMainRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainRestore.Click
        On Error GoTo modErr

        iMessageButton = MessageBox.Show("Restore All Default Settings?", "Restore Settings", _
        MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' Cancel, including closing the dialog with Escape, leaves every setting unchanged.
        If iMessageButton = vbCancel Then
            Exit Sub
        End If
        '
        If iMessageButton = vbOK Then
            '
            '
            sXValXmin = 0
            sXValXmax = 0
            sYValYmin = 0
            sYValYmax = 0
            ' Clearing these X and Y positions and the axis values above zeroes the stored
            ' calibration points.
            iXPosXmin = 0
            iYPosXmin = 0
            iXPosXmax = 0
            iYPosXmax = 0
            '
            iXPosYmin = 0
            iYPosYmin = 0
            iXPosYmax = 0
            iYPosYmax = 0
            '
            iXPosOrigin = 0
            iYPosOrigin = 0
            '
            iXPosRTheta1 = 0
            iYPosRTheta1 = 0
            iXPosRTheta2 = 0
            iYPosRTheta2 = 0
            '
            iStartupChoice = 0
            iWindowState = 0
            iWindowLeft = 0
            iWindowTop = 0
            ' These are the only non-zero window values, so the restored window sits at 0,0 with a
            ' size of 800 by 600.
            iWindowWidth = 800
            iWindowHeight = 600
            '
            iXYScanModeType = 0
            iXYScanModeValue = 0
            iXYViewType = 0
            iXYColorType = 0
            iXYGrayScaleRange = 0
            iXYScaleType = 0
            iXYPointMethod = 0
            iXYLineSide = 0
            iXYLineDirection = 0
            iXYGridFilter = 0
            iXYGridFilterRange = 0
            iXYLineAlgorithm = 0
            iXYSpeed = 0
            iXYMultiLine = 0
            iXYCyclicMode = 0
            iXYCyclicReverse = 0
            iXYDashedMethod = 0
            iXYDashedVertWindow = 0
            iXYManualMethod = 0
            iXYManualSearchSize = 0
            iXYAutoIncrements = 0
            iXYAngleUnits = 0
            iXYCrosshairColor = 0
            iXYPointColor = 0
            iXYPointSize = 0
            '
            iGraphBackColor = 0
            iGraphPointColor = 0
            iGraphLineColor = 0
            iGraphCursorColor = 0
            iGraphLineHighlightColor = 0
            iGraphPointHighlightColor = 0
            iGraphPointSize = 0
            iGraphLineSize = 0
            iGraphInsertMode = 0
            '
            iGelScanMode = 0
            iGelNegative = 0
            iGelViewType = 0
            iGelLineType = 0
            iGelColorMode = 0
            iGelHSBRange = 0
            iGelBackCorrection = 0
            iGelBackCorrectionLane = 0
            iGelBackCorrectionSegment = 0
            iGelBackCorrectionDotBlot = 0
            iGelOptical = 0
            iGelScanDirection = 0
            iGelDrawMethod = 0
            iGelDrawMethodLane = 0
            iGelDrawMethodSegment = 0
            iGelDrawMethodDotBlot = 0
            iGelCloneLaneNumber = 0
            iGelCloneLaneHoriz = 0
            iGelLaneWidthMode = 0
            iGelSatCheck = 0
            iGelSequenceMode = 0
            iGelCloneSegColNumber = 0
            iGelCloneSegRowNumber = 0
            iGelCloneSegHoriz = 0
            iGelCloneSegVert = 0
            iGelCloneDotColNumber = 0
            iGelCloneDotRowNumber = 0
            iGelCloneDotHoriz = 0
            iGelCloneDotVert = 0
            '
            iGelColumnPixelTotal = 1
            iGelColumnConcentration = 1
            iGelColumnYPosition = 1
            iGelColumnRelMobility = 1
            iGelColumnMolWeight = 1
            iGelColumnPixelTotalPct = 1
            iGelColumnSegSize = 1
            iGelColumnSegSizePct = 1
            iGelColumnMaximumPixel = 1
            iGelColumnAveragePixel = 1
            '
            iGelLabelPositions = 0
            iGelCrosshairColor = 0
            iGelBoxColor = 0
            iGelBoxColorHighlight = 0
            iGelProfileColor = 0
            iGelProfileColor2 = 0
            iGelProfileColor3 = 0
            iGelSpeed = 0
            '
            iWarningPerm1 = 0
            iWarningPerm2 = 0
            iWarningPerm3 = 0
            iWarningPerm4 = 0
            iWarningPerm5 = 0
            iWarningPerm6 = 0
            iWarningPerm7 = 0
            iWarningPerm8 = 0
            iWarningPerm9 = 0
            '
            iWarningTemp1 = 0
            iWarningTemp2 = 0
            iWarningTemp3 = 0
            iWarningTemp4 = 0
            iWarningTemp5 = 0
            iWarningTemp6 = 0
            iWarningTemp7 = 0
            iWarningTemp8 = 0
            iWarningTemp9 = 0
            iWarningTemp10 = 0
            iWarningTemp11 = 0
            iWarningTemp12 = 0
            iWarningTemp13 = 0
            iWarningTemp14 = 0
            iWarningTemp15 = 0
            iWarningTemp16 = 0
            iWarningTemp17 = 0
            '
            bSkipSub = True
            '
            If Not WindowState = FormWindowState.Normal Then
                ' Left, Top, Width and Height set the normal bounds, so a minimized or maximized
                ' form is restored first. After this step the If below is always true.
                WindowState = FormWindowState.Normal
            End If
            If WindowState = FormWindowState.Normal Then
                Left = iWindowLeft
                Top = iWindowTop
                Width = iWindowWidth
                Height = iWindowHeight
            End If
            ' Processes the pending move and resize messages while bSkipSub is still True. The
            ' flag is cleared only after they have been handled.
            Application.DoEvents()
            '
            bSkipSub = False
            ' Called after bSkipSub is reset, so the window size check does run.
            CheckWindowSize()
            '
            SetDefaultValues()
            ' Runs after SetDefaultValues, so any demo value it sets overrides the plain default.
            If bDemo Then
                SetDefaultDemoValues()
            End If
            ' Refreshes the menu so it matches the restored settings.
            MainMenuCheck()
        End If
        '
        Exit Sub
' The location string becomes the caption and the module name in the error box shown by
' GeneralErrorHandler.
modErr:
        cLocation = "formMain: mnuMainRestore"
        GeneralErrorHandler()
        Exit Sub
    End Sub


#End Region

#Region "Other Sub routines defined for this Form"

    ''' <summary>
    ''' Returns 0 for anything IsNumeric rejects, so "abc" gives 0 and "3.5" gives 3.5. A conversion
    ''' that still fails, such as a value beyond the Single range, shows an error box and also
    ''' returns 0.
    ''' </summary>
    Private Function myCSng(ByVal myNumber As Object) As Single
        On Error GoTo modErr
        If IsNumeric(myNumber) Then
            myCSng = CSng(myNumber)
        Else
            myCSng = 0
        End If
        Exit Function
modErr:
        myCSng = 0
        If Err.Number <> 0 Then
            cMessage = "A single precision conversion problem of type..." & vbCrLf & "   ' " _
            & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf _
            & "   'formMain: myCSng'" & vbCrLf & vbCrLf & vbCrLf & "Please contact customer support if " _
            & "this error persists:" & vbCrLf & vbCrLf & "Example Instruments, Inc." & vbCrLf _
            & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: support@vendor.example"
            ' The caption is whatever cLocation was last set to, which may be an unrelated
            ' handler.
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Returns 0 for non-numeric input and for values outside the range -2147483648 to 2147483647.
    ''' The bounds are exclusive, so the exact limits also give 0. For example, 3E9 gives 0, and
    ''' CInt rounds halves to even, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Private Function myCInt(ByVal myNumber As Object) As Integer
        On Error GoTo modErr
        If IsNumeric(myNumber) Then
            ' The range test converts the value to Single before comparing, so values very close
            ' to the limits are judged at single precision.
            If CSng(myNumber) > Int(-2 ^ 31) And CSng(myNumber) < Int(2 ^ 31 - 1) Then
                myCInt = CInt(myNumber)
            Else
                myCInt = 0
            End If
        Else
            myCInt = 0
        End If
        Exit Function
modErr:
        myCInt = 0
        If Err.Number <> 0 Then
            cMessage = "An integer conversion problem of type..." & vbCrLf & "   ' " _
            & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf _
            & "   'formMain: myCInt'" & vbCrLf & vbCrLf & vbCrLf & "Please contact customer support if " _
            & "this error persists:" & vbCrLf & vbCrLf & "Example Instruments, Inc." & vbCrLf _
            & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: support@vendor.example"
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Clearing Err here keeps the error number from reaching a later GeneralErrorHandler
            ' call.
            Err.Clear()
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Maps 0 to 15 onto a fixed palette of 16 colors, for example 9 to Blue and 12 to Red.
    ''' Negative values and values above 15 fall back to Black, the same as 0.
    ''' </summary>
    Public Function myQBColor(ByVal myColor As Integer) As Color
        'replacement for qb color function
        If myColor = 0 Then
            Return System.Drawing.Color.Black
        ElseIf myColor = 1 Then
            Return System.Drawing.Color.DarkBlue
        ElseIf myColor = 2 Then
            Return System.Drawing.Color.DarkGreen
        ElseIf myColor = 3 Then
            Return System.Drawing.Color.DarkCyan
        ElseIf myColor = 4 Then
            Return System.Drawing.Color.DarkRed
        ElseIf myColor = 5 Then
            Return System.Drawing.Color.DarkMagenta
        ElseIf myColor = 6 Then
            Return System.Drawing.Color.DarkGoldenrod
        ElseIf myColor = 7 Then
            Return System.Drawing.Color.LightGray
        ElseIf myColor = 8 Then
            Return System.Drawing.Color.Gray
        ElseIf myColor = 9 Then
            Return System.Drawing.Color.Blue
        ElseIf myColor = 10 Then
            Return System.Drawing.Color.Green
        ElseIf myColor = 11 Then
            Return System.Drawing.Color.Cyan
        ElseIf myColor = 12 Then
            Return System.Drawing.Color.Red
        ElseIf myColor = 13 Then
            Return System.Drawing.Color.Magenta
        ElseIf myColor = 14 Then
            Return System.Drawing.Color.Yellow
        ElseIf myColor = 15 Then
            Return System.Drawing.Color.White
        Else
            Return System.Drawing.Color.Black
        End If
    End Function

    ''' <summary>
    ''' Fills the shared data arrays according to cSampleDataType. "XY" loads 1000 points, "Polar"
    ''' loads 3 and "Gel" loads 5 segments, each at indexes starting from 1. Each branch sets the
    ''' count of the other data type to 0 and sets bSavePrompt. Any other value only refreshes the
    ''' menu.
    ''' </summary>
    Private Sub CreateSampleData()
        Dim i As Integer
        '
        '
        If cSampleDataType = "XY" Then
            ' The XY branch sets sPolarVar(7) to 0 and the Polar branch sets it to 1.
            sPolarVar(7) = 0
            iGelNum = 0
            iXYNum = 0
            For i = 1 To 1000
                ' Here x is pi times i divided by 100. It runs from about 0.0314 at i = 1 to 10 pi
                ' at i = 1000, which covers five sine periods. For example, i = 50 gives x = pi/2
                ' and y = 1.
                sXTT(i) = myCSng(Math.PI * (i / 100))
                sYTT(i) = myCSng(Math.Sin(sXTT(i)))
                ' The loop counts the points up to 1000 rather than assigning the count directly.
                iXYNum = iXYNum + 1
            Next i
            iGelNum = 0
            bSavePrompt = True
        End If
        '
        If cSampleDataType = "Polar" Then
            sPolarVar(7) = 1
            iGelNum = 0
            ' The count is the number of theta and r pairs that follow. In each pair the X array
            ' holds theta and the Y array holds r.
            iXYNum = 3
            sXTT(1) = 5.004721 'theta
            sYTT(1) = 0.0485 'r
            sXTT(2) = 3.569405
            sYTT(2) = 3.776699
            sXTT(3) = 0
            sYTT(3) = 5
            iGelNum = 0
            bSavePrompt = True
        End If
        '
        If cSampleDataType = "Gel" Then
            '
            iXYNum = 0
            '
            iGelNum = 5
            '
            cSegName(1) = "Seg 1-1"
            cSegName(2) = "Seg 1-2"
            cSegName(3) = "This is a long label"
            cSegName(4) = "Seg 2-1"
            cSegName(5) = "Seg 2-1"
            '
            sSegPixelTotalAdj(1) = 111.11
            sSegPixelTotalAdj(2) = 222.22
            sSegPixelTotalAdj(3) = 333.33
            sSegPixelTotalAdj(4) = 444.44
            sSegPixelTotalAdj(5) = 555.55
            '
            sSegPixelTotalNorm(1) = 0.56789
            sSegPixelTotalNorm(2) = 0.78901
            ' The third segment's normalized total is exactly 1, while the others lie both below
            ' and above it.
            sSegPixelTotalNorm(3) = 1
            sSegPixelTotalNorm(4) = 1.256789
            sSegPixelTotalNorm(5) = 1.56789
            '
            sSegConcentration(1) = 1.23
            sSegConcentration(2) = 2.34
            sSegConcentration(3) = 3.45
            sSegConcentration(4) = 4.56
            sSegConcentration(5) = 5.67
            '
            sSegYPosition(1) = 10
            sSegYPosition(2) = 20
            sSegYPosition(3) = 30
            sSegYPosition(4) = 40
            sSegYPosition(5) = 50
            '
            sSegRelMobility(1) = 1
            sSegRelMobility(2) = 2
            sSegRelMobility(3) = 3
            sSegRelMobility(4) = 4
            sSegRelMobility(5) = 5
            '
            sSegMolWeight(1) = 500
            sSegMolWeight(2) = 400
            sSegMolWeight(3) = 300
            sSegMolWeight(4) = 200
            sSegMolWeight(5) = 100
            '
            sSegPixelTotalPct(1) = 5.1
            sSegPixelTotalPct(2) = 15.1
            sSegPixelTotalPct(3) = 25.1
            sSegPixelTotalPct(4) = 35.1
            sSegPixelTotalPct(5) = 45.1
            '
            sSegSize(1) = 175
            sSegSize(2) = 275
            sSegSize(3) = 375
            sSegSize(4) = 475
            sSegSize(5) = 575
            '
            sSegSizePct(1) = 95.5
            sSegSizePct(2) = 85.5
            sSegSizePct(3) = 75.5
            sSegSizePct(4) = 65.5
            sSegSizePct(5) = 55.5
            '
            sSegMaximumPixel(1) = 255
            sSegMaximumPixel(2) = 254
            sSegMaximumPixel(3) = 253
            sSegMaximumPixel(4) = 252
            sSegMaximumPixel(5) = 251
            '
            sSegAveragePixel(1) = 128
            sSegAveragePixel(2) = 127
            sSegAveragePixel(3) = 126
            sSegAveragePixel(4) = 125
            sSegAveragePixel(5) = 124
            '
            sSegPixelTotalRaw(1) = 1000
            sSegPixelTotalRaw(2) = 1100
            sSegPixelTotalRaw(3) = 1200
            sSegPixelTotalRaw(4) = 1300
            sSegPixelTotalRaw(5) = 1400
            '
            sSegBackground(1) = 50
            sSegBackground(2) = 60
            sSegBackground(3) = 70
            sSegBackground(4) = 80
            sSegBackground(5) = 90
            '
            iSegConcentrationFlag(1) = 0
            ' The concentration and molecular weight flags mix 0s and 1s, so both states appear in
            ' the sample.
            iSegConcentrationFlag(2) = 1
            iSegConcentrationFlag(3) = 0
            iSegConcentrationFlag(4) = 1
            iSegConcentrationFlag(5) = 0
            '
            iSegMolWeightFlag(1) = 1
            iSegMolWeightFlag(2) = 0
            iSegMolWeightFlag(3) = 1
            iSegMolWeightFlag(4) = 0
            iSegMolWeightFlag(5) = 0
            '
            bSavePrompt = True
        End If
        '
        MainMenuCheck()
    End Sub

    ''' <summary>
    ''' Resets the cursor and, if Err is set, shows a Retry and Cancel box naming cLocation. Cancel
    ''' calls the exit menu handler. Retry only closes the box; the caller shown here then leaves
    ''' its procedure, so nothing is run again.
    ''' </summary>
    Private Sub GeneralErrorHandler()
        ' The cursor is reset even when no error number is set, which undoes any wait cursor the
        ' failing code left behind.
        Cursor = Cursors.Default
        '
        If Not Err.Number = 0 Then
            cMessage = "A general error of type..." & vbCrLf & "   ' " _
            & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf _
            & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & "Please contact customer support if " _
            & "this error persists:" & vbCrLf & vbCrLf & "Example Instruments, Inc." & vbCrLf _
            & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: support@vendor.example"
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, _
            MessageBoxIcon.Error)
            ' Err is cleared before the button choice is acted on, so the exit handler starts with
            ' no pending error.
            Err.Clear()
            If iMessageButton = vbCancel Then
                ' The exit handler is called directly with no sender and empty event arguments.
                mnuMainExit_Click(Nothing, EventArgs.Empty)
            End If
        End If
    End Sub


#End Region
End Class
