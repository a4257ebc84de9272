' Automatic digitizing jobs of Digitize Graph (formXY), run through formXY's own handlers. The XY
' edition is taken past its licence check (full XY edition flags) on an own image the test draws;
' formXY is opened as Return to Current Graph opens it with the bypass setting, with the axis set-up
' of a previous session in the globals.
Imports unscanit_7
Imports unscanit_7.modGlobals

''' <summary>
''' Each test runs its body through Ui.Run, gets a new formXY from OpenXY and hands it to CloseXY in
''' a Finally block, so the watchdog, the default instance and the point counters are reset even
''' when an assertion fails.
''' </summary>
Public Class DigitizeTests

    ' The test graph: 300 x 200, white, light gray grid every 50 pixels, a black data line 3 pixels
    ' thick from (40, 150) to (260, 50). The axis set-up gives x = (px - 40) / 10, y = (170 - py) / 10.
    Private Shared Function LineY(ByVal x As Double) As Double
        ' This is the straight line through (40, 150) and (260, 50), with slope -100/220, so
        ' LineY(40) = 150, LineY(150) = 100 and LineY(260) = 50.
        Return 150 - (x - 40) * 100 / 220
    End Function

    Private Shared Function LineYInt(ByVal x As Integer) As Integer
        ' Rounds to the nearest pixel row, so LineYInt(42) = 149 (from 149.09) and LineYInt(200) =
        ' 77 (from 77.27); the offset 5(x - 40)/11 never ends in .5, so Math.Round's tie rule
        ' never applies.
        Return CInt(Math.Round(LineY(x)))
    End Function

    ''' <summary>Image pixel position of digitized point i.</summary>
    Private Shared Function PX(ByVal i As Integer) As Double
        ' Inverts x = (px - 40) / 10, so a digitized x of 4 maps back to pixel column 80; sXTT is
        ' read from index 1 up to iXYNum.
        Return 40 + 10 * sXTT(i)
    End Function

    Private Shared Function PY(ByVal i As Integer) As Double
        ' Inverts y = (170 - py) / 10, so a y of 5 gives row 120; together with PX this turns the
        ' symbol at (80, 120) into the (4, 5) the symbol tests expect.
        Return 170 - 10 * sYTT(i)
    End Function

    ''' <summary>Draws the test graph: the data line (when bLine), 5 x 5 symbols centred on ptSymbols, and a line along the top edge (rows 0-2, when bTopLine).</summary>
    Private Shared Function MakeImage(ByVal bLine As Boolean, ByVal ptSymbols() As Point, Optional ByVal bTopLine As Boolean = False, Optional ByVal iGridGray As Integer = 200, Optional ByVal cLine As Color = Nothing) As String
        ' A Color argument left out arrives as Color.Empty, which stands for black here; a real
        ' colour such as red is kept.
        If cLine.IsEmpty Then cLine = Color.Black
        ' A new GUID on each call gives every image its own file name.
        Dim cPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-xy-" & Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(300, 200, Imaging.PixelFormat.Format24bppRgb)
            For x As Integer = 0 To 299
                For y As Integer = 0 To 199
                    ' Grid pixels are those in a column or row divisible by 50 (columns 0 to 250
                    ' and rows 0, 50, 100, 150), and every other pixel is white.
                    If x Mod 50 = 0 Or y Mod 50 = 0 Then bmp.SetPixel(x, y, Color.FromArgb(iGridGray, iGridGray, iGridGray)) Else bmp.SetPixel(x, y, Color.White)
                Next
            Next
            If bLine Then
                ' Three rows per column, centred on LineYInt(x), over the 221 columns 40 to 260
                ' make 663 black pixels, which is the count the shape raster test expects; where
                ' the line crosses grid pixels it overwrites them.
                For x As Integer = 40 To 260
                    For y As Integer = LineYInt(x) - 1 To LineYInt(x) + 1
                        bmp.SetPixel(x, y, cLine)
                    Next
                Next
            End If
            If bTopLine Then
                ' Rows 0 to 2 touch the image's top edge, which the off-image test needs so that
                ' its trace leaves the picture.
                For x As Integer = 40 To 260
                    For y As Integer = 0 To 2
                        bmp.SetPixel(x, y, Color.Black)
                    Next
                Next
            End If
            If ptSymbols IsNot Nothing Then
                For Each pt As Point In ptSymbols
                    ' Each symbol covers its centre ± 2 in both directions, so a centre closer
                    ' than 2 pixels to an edge would make SetPixel throw; symbols are drawn last
                    ' and overwrite the line.
                    For x As Integer = pt.X - 2 To pt.X + 2
                        For y As Integer = pt.Y - 2 To pt.Y + 2
                            bmp.SetPixel(x, y, Color.Black)
                        Next
                    Next
                Next
            End If
            ' The file is written before the Bitmap is disposed, and only its path is returned;
            ' OpenXY puts that path in cImageNameXY.
            bmp.Save(cPath, Imaging.ImageFormat.Png)
        End Using
        Return cPath
    End Function

    ''' <summary>
    ''' There is one watchdog per opened form: OpenXY replaces it and CloseXY disposes it. It is a
    ''' Windows Forms timer, so its Tick runs on the UI thread and only while messages are being
    ''' processed.
    ''' </summary>
    Private Shared watchdog As Timer

    ''' <summary>
    ''' Opens formXY (its default instance) as Return to Current Graph does with the bypass setting,
    ''' on an own image, with the set-up icons of a previous session: axes, colour, limits, flat spot,
    ''' begin/end and raster box on the test graph.
    ''' </summary>
    Private Shared Function OpenXY(ByVal cImage As String, ByVal iModeType As Integer, ByVal iModeValue As Integer, Optional ByVal setOptions As Action = Nothing) As formXY
        ' The defaults are restored first and every global below is written after them; in the
        ' reverse order, SetDefaultValues would overwrite the test's set-up.
        Ui.Invoke(Ui.GetValue(MyForms(), "formMain"), "SetDefaultValues")
        cProductKey = "XY" : cProductName = "Full Edition" : bDemo = False : bAnnualFlag = False
        cDigMode = "R" : cFileType = "D" : cFileType2 = "D" : iBypass = 1 : iCancelFlag = 0
        cImageNameXY = cImage : iXYDemoImage = 0
        iWindowLeft = 0 : iWindowTop = 0 : iWindowWidth = 1000 : iWindowHeight = 760 : iWindowState = 0
        ' The tests pass type 1 with value 1 or 2 for line following, 3 with 7 or 8 for the shape
        ' and symbol raster scans, and 4 with 9 for point-by-point digitizing; type 4 is also what
        ' a paused trace reads.
        iXYScanModeType = iModeType : iXYScanModeValue = iModeValue
        iXYViewType = 1 : iXYColorType = 1 : iXYScaleType = 1 : iXYGridFilter = 1
        iXYPointMethod = 1 : iXYLineSide = 1 : iXYLineDirection = 1 : iXYLineAlgorithm = 1 : iXYMultiLine = 1
        iXYSpeed = 1 : iXYResolution = 1 : iXYManualMethod = 1 : iXYManualSearchSize = 6 : iXYAutoIncrements = 2
        iXYNum = 0 : iXYNumOld = 0 : iXYImageColorTypeTemp = 0
        cForeColor = Color.FromArgb(255, 0, 0, 0) : cBackColor = Color.FromArgb(255, 255, 255, 255)
        ' The colour sample sits on the data line at (60, 141), and the grid sample at (0, 0) lies
        ' on a grid corner; only the grid filter test moves the grid sample.
        iXPosColor = 60 : iYPosColor = LineYInt(60) : iXPosColorGrid = 0 : iYPosColorGrid = 0
        ' Columns 40 to 260 span x values 0 to 22, and rows 170 up to 20 span y values 0 to 15,
        ' which gives 10 pixels per unit on both axes as PX and PY assume; theta 0 leaves the axes
        ' unrotated.
        iXPosXmin = 40 : iYPosXmin = 180 : sXValXmin = 0
        iXPosXmax = 260 : iYPosXmax = 180 : sXValXmax = 22
        iXPosYmin = 20 : iYPosYmin = 170 : sYValYmin = 0
        iXPosYmax = 20 : iYPosYmax = 20 : sYValYmax = 15
        sThetaRadians = 0 : sThetaDegrees = 0
        ' The upper limit at row 30 and the lower limit at row 175 both lie outside rows 49 to
        ' 151, where the line is drawn.
        iXPosULim = 150 : iYPosULim = 30 : iXPosLLim = 150 : iYPosLLim = 175
        ' The flat spot lies 6 rows above the line's centre at column 150, that is at (150, 94).
        iXPosFlat = 150 : iYPosFlat = LineYInt(150) - 6
        iXPosBegin = 42 : iYPosBegin = LineYInt(42)
        iXPosEnd = 258 : iYPosEnd = LineYInt(258)
        ' The raster box, from (25, 190) to (290, 10), encloses the whole line and every symbol
        ' the tests draw.
        iXPosLLeft = 25 : iYPosLLeft = 190 : iXPosURight = 290 : iYPosURight = 10
        ' All ten pause bars start at (0, 0); only the pause bar test places one.
        For r As Integer = 0 To 9
            iXPosPauseBar(r) = 0 : iYPosPauseBar(r) = 0
        Next
        ' The off-image test sets iWarningTemp7 to 1 before digitizing and then expects the
        ' Crosshair Magnification Box Warning.
        bSavePrompt = False : iWarningTemp1 = 0 : iWarningTemp7 = 0 : iWarningPerm4 = 1
        ' setOptions runs after every default above, so its values win, and before the form is
        ' created.
        If setOptions IsNot Nothing Then setOptions()
        ' Clearing the My.Forms default instance makes the next read build a new formXY, so no
        ' form state carries over from an earlier test.
        Ui.SetValue(MyForms(), "formXY", Nothing)
        Dim f As formXY = CType(Ui.GetValue(MyForms(), "formXY"), formXY)
        f.Show()
        Ui.Pump(600)
        ' A run that hangs is ended as the Exit Automatic Mode menu item ends it.
        watchdog = New Timer With {.Interval = 60000}
        AddHandler watchdog.Tick, Sub()
                                      watchdog.Stop()
                                      Ui.Invoke(f, "mnuXYExitAutoMode_Click", Nothing, EventArgs.Empty)
                                  End Sub
        watchdog.Start()
        Return f
    End Function

    Private Shared Sub CloseXY(ByVal f As formXY)
        If watchdog IsNot Nothing Then watchdog.Dispose()
        Ui.SetValue(f, "iLocalExit", 1)
        Ui.SetValue(MyForms(), "formXY", Nothing)
        f.Dispose()
        ' The point counters go back to zero once the form is gone, as OpenXY also sets them.
        iXYNum = 0 : iXYNumOld = 0
    End Sub

    ''' <summary>
    ''' Runs steps while a handler of the form is busy (digitizing loops): at each tick the next
    ''' step acts once its condition holds. The action is posted to the form, so one that blocks
    ''' (a pause) leaves the timer ticking for the later steps.
    ''' </summary>
    Private Shared Function Steps(ByVal f As formXY, ByVal aSteps() As Tuple(Of Func(Of Boolean), Action)) As Timer
        ' Every tick shares iStep through the closure, and it advances only when the current
        ' step's condition holds, so steps run strictly in order and a later condition is not
        ' checked until the earlier step has been posted.
        Dim iStep As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If iStep < aSteps.Length AndAlso aSteps(iStep).Item1.Invoke() Then
                                   ' The index is copied and advanced before posting, so the next
                                   ' tick tests the following step and never posts this one twice.
                                   Dim k As Integer = iStep
                                   iStep += 1
                                   ' At most one step is posted per 100 ms tick, so a step with an
                                   ' always-true condition such as Function() True still waits one
                                   ' tick after the step before it.
                                   f.BeginInvoke(aSteps(k).Item2)
                               End If
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Function S(ByVal cond As Func(Of Boolean), ByVal act As Action) As Tuple(Of Func(Of Boolean), Action)
        Return Tuple.Create(cond, act)
    End Function

    ''' <summary>Answers the Accept Digitized Data window (formXYMessages) with its first choice.</summary>
    Private Shared Function AcceptWhenAsked() As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' OpenForms is copied to an array first, because clicking Accept
                               ' can close a form while the loop runs, and changing a collection
                               ' during For Each throws.
                               For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   ' Only a visible formXYMessages whose accept panel is showing
                                   ' counts; that window in any other state is left alone.
                                   If TypeOf frm Is formXYMessages AndAlso frm.Visible AndAlso CType(frm, formXYMessages).PanelXYAccept.Visible Then
                                       Ui.Click(CType(frm, formXYMessages).ButtonXYAccept1)
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Clicks Digitize and waits for the run to end (accepting the points when asked).</summary>
    Private Shared Sub Digitize(ByVal f As formXY, ParamArray aSteps() As Tuple(Of Func(Of Boolean), Action))
        ' Both timers are started before the click, because everything they must do happens while
        ' the run is under way; Finally disposes them even if the click throws, so neither keeps
        ' ticking into the next test.
        Dim tAccept As Timer = AcceptWhenAsked()
        Dim tSteps As Timer = Steps(f, aSteps)
        Try
            Ui.Click(f.ButtonXYDigitize)
        Finally
            tSteps.Dispose()
            tAccept.Dispose()
        End Try
    End Sub

    ''' <summary>Panel position (PictureBoxXYMain) of an image pixel.</summary>
    Private Shared Function PanelPoint(ByVal f As formXY, ByVal x As Double, ByVal y As Double) As Point
        ' Scales the image pixel to the panel's zoom, rounding up, and then adds the form's shift
        ' fields. For example, with a panel 750 wide for an image of 300 and no shift, x = 150
        ' gives 375 and x = 42.5 gives ceiling(106.25) = 107.
        Return New Point(CInt(Math.Ceiling(x * iPanelWidth / iImageWidth)) + CInt(Ui.GetValue(f, "iShiftPixelX")),
                         CInt(Math.Ceiling(y * iPanelHeight / iImageHeight)) + CInt(Ui.GetValue(f, "iShiftPixelY")))
    End Function

    Private Shared Sub Mouse(ByVal f As formXY, ByVal cEvent As String, ByVal button As MouseButtons, ByVal x As Double, ByVal y As Double)
        Dim pt As Point = PanelPoint(f, x, y)
        ' The event method is named as a string, so one helper drives both OnMouseDown and
        ' OnMouseMove; a move reports 0 clicks and a press reports 1, with a wheel delta of 0.
        Ui.Invoke(f.PictureBoxXYMain, cEvent, New MouseEventArgs(button, If(cEvent = "OnMouseMove", 0, 1), pt.X, pt.Y, 0))
    End Sub

    ''' <summary>
    ''' The layout matches Xlib's XButtonEvent field by field: serial, display, the window ids and
    ''' time are C longs or pointers, hence IntPtr, and the other fields are C ints.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)>
    Private Structure XButtonEvent
        Public type As Integer
        Public serial As IntPtr
        Public send_event As Integer
        Public display, window, root, subwindow, time As IntPtr
        Public x, y, x_root, y_root, state, button, same_screen As Integer
        ''' <summary>
        ''' The 16 extra pointers make the struct larger than Xlib's whole XEvent union, which
        ''' XSendEvent reads in full, so it never reads past this buffer.
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=16)> Public pad() As IntPtr
    End Structure

    ''' <summary>
    ''' With propagate False and an empty event mask, Xlib delivers the event to the client that
    ''' created the target window, here this process.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XSendEvent(ByVal display As IntPtr, ByVal w As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByRef ev As XButtonEvent) As Integer
    End Function

    ''' <summary>
    ''' A right-click at an image pixel as the X server delivers the user's click: the pointer moves
    ''' there and the press and release go to the window under it (a setup icon lying there is
    ''' disabled while digitizing).
    ''' </summary>
    Private Shared Sub XRightClick(ByVal f As formXY, ByVal x As Double, ByVal y As Double)
        Dim pt As Point = PanelPoint(f, x, y)
        Dim ptScreen As Point = f.PictureBoxXYMain.PointToScreen(pt)
        ' The pointer is moved first so that its position agrees with the coordinates the event
        ' carries.
        Cursor.Position = ptScreen
        ' The visible child control under the point, such as a setup icon, receives the event if
        ' there is one; when GetChildAtPoint returns Nothing, the two-argument If picks the
        ' picture box itself.
        Dim ctl As Control = If(f.PictureBoxXYMain.GetChildAtPoint(pt, GetChildAtPointSkip.Invisible), f.PictureBoxXYMain)
        Dim ptIn As Point = ctl.PointToClient(ptScreen)
        ' x and y are relative to the receiving window and x_root and y_root to the screen, as in
        ' a real X event; button 3 is the right button, and send_event 1 marks the event as sent
        ' by a client.
        Dim ev As New XButtonEvent With {.display = CType(Ui.GetValue(X11Driver, "DisplayHandle"), IntPtr), .window = ctl.Handle, .send_event = 1,
                                         .x = ptIn.X, .y = ptIn.Y, .x_root = ptScreen.X, .y_root = ptScreen.Y, .button = 3, .same_screen = 1}
        ' Types 4 and 5 are X's ButtonPress and ButtonRelease, sent in that order with the same
        ' fields.
        For Each iType As Integer In {4, 5}
            ev.type = iType
            XSendEvent(ev.display, ev.window, False, IntPtr.Zero, ev)
        Next
        ' XFlush sends the queued events to the server now rather than at the next flush.
        Ui.Invoke(X11Driver, "XFlush", ev.display)
    End Sub

    ''' <summary>No formXY error dialog was answered during the run.</summary>
    Private Shared Sub AssertNoErrors()
        ' Matches the substring "formXY: " anywhere in an entry, not only at its start.
        Assert.DoesNotContain(Ui.Answered, Function(c As String) c.Contains("formXY: "))
    End Sub

    ''' <summary>Every digitized point lies on the drawn line (within 1.5 pixels of its centre).</summary>
    Private Shared Sub AssertOnLine(ByVal iFrom As Integer, ByVal iTo As Integer)
        For i As Integer = iFrom To iTo
            ' The line is 3 rows thick around LineY, so 1.5 allows the outer rows plus half a
            ' pixel; at PX = 150, for example, the point must lie between rows 98.5 and 101.5.
            Assert.True(Math.Abs(PY(i) - LineY(PX(i))) <= 1.5, "point " & i & " (" & PX(i) & ", " & PY(i) & ") is off the line")
        Next
    End Sub

    <Fact>
    Public Sub AutoLineFollowTracesTheDrawnLine()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 1, 1)
                   Try
                       Digitize(f)
                       AssertNoErrors()
                       ' Column 42 to column 258 is 216 pixels, so 200 to 230 points means about
                       ' one point per column.
                       Assert.InRange(iXYNum, 200, 230)
                       ' After the points are accepted, the old count, the count and the data
                       ' grid's rows all agree.
                       Assert.Equal(iXYNum, iXYNumOld)
                       Assert.Equal(iXYNum, f.GridXYData.RowCount)
                       ' The first and last points must lie within 1.5 pixels of the begin (42)
                       ' and end (258) columns.
                       Assert.InRange(PX(1), 41.5, 43.5)
                       Assert.InRange(PX(iXYNum), 256.5, 258.5)
                       ' x rises strictly from point to point, so the trace never stalls on a
                       ' column or turns back.
                       For i As Integer = 2 To iXYNum
                           Assert.True(PX(i) > PX(i - 1))
                       Next
                       AssertOnLine(1, iXYNum)
                       ' The caption is back to Digitize, so the run has ended.
                       Assert.Equal("Digitize", f.ButtonXYDigitize.Text)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub LineFollowRightToLeftAlongLowerSide()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 1, 1)
                   Try
                       ' Side and direction are changed after OpenXY but before Digitize, and
                       ' begin and end are swapped, so the trace runs from column 258 down to 42.
                       iXYLineSide = 2 : iXYLineDirection = 2
                       iXPosBegin = 258 : iYPosBegin = LineYInt(258)
                       iXPosEnd = 42 : iYPosEnd = LineYInt(42)
                       Digitize(f)
                       AssertNoErrors()
                       Assert.InRange(iXYNum, 200, 230)
                       Assert.InRange(PX(1), 256.5, 258.5)
                       Assert.InRange(PX(iXYNum), 41.5, 43.5)
                       For i As Integer = 2 To iXYNum
                           Assert.True(PX(i) < PX(i - 1))
                       Next
                       AssertOnLine(1, iXYNum)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ColourMatchingFollowsTheRedLineAcrossBlackGridLines()
        Ui.Run(Sub()
                   ' Colour type 3 matches hue, saturation and brightness within 19 of the data colour (red).
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing, False, 0, Color.FromArgb(255, 0, 0)), 1, 1,
                                            Sub()
                                                ' Hue 0 with saturation and brightness 100 is pure
                                                ' red, the line's colour, while the black grid lines
                                                ' (gray 0) differ from it by 100 in brightness.
                                                iXYColorType = 3 : iHSB4A = 0 : iHSB5A = 100 : iHSB6A = 100
                                            End Sub)
                   Try
                       Digitize(f)
                       AssertNoErrors()
                       Assert.InRange(iXYNum, 200, 230)
                       Assert.InRange(PX(iXYNum), 256.5, 258.5)
                       AssertOnLine(1, iXYNum)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub GridIntensityFilterFollowsTheDataLineAcrossDarkGridLines()
        Ui.Run(Sub()
                   ' Grid lines of gray 60 (intensity 195) lie below the filter's average of the data
                   ' (255) and grid intensities, so only the black line counts as data.
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing, False, 60), 1, 1,
                                            Sub()
                                                iXYColorType = 2 : iXYGrayScaleRange = 25 : iRGB4A = 255 : iRGB5A = 255 : iRGB6A = 255
                                                iXYGridFilter = 2 : iFilterDataColor = 255 : iFilterGridColor = 195 : iFilterColorAvg = 225
                                                ' The grid sample (100, 25) lies on grid column 100,
                                                ' away from the line, which crosses that column at
                                                ' rows 122 to 124.
                                                iXPosColorGrid = 100 : iYPosColorGrid = 25
                                            End Sub)
                   Try
                       Digitize(f)
                       AssertNoErrors()
                       Assert.InRange(iXYNum, 200, 230)
                       Assert.InRange(PX(iXYNum), 256.5, 258.5)
                       AssertOnLine(1, iXYNum)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ShapeRasterScanDigitizesEveryPixelOfTheDrawing()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 3, 7)
                   Try
                       Digitize(f)
                       AssertNoErrors()
                       ' 221 columns of the line, 3 pixels each, column by column from the left.
                       Assert.Equal(221 * 3, iXYNum)
                       ' The scan's first and last points are columns 40 and 260, the line's two
                       ' end columns, exact to 3 decimals.
                       Assert.Equal(40.0, PX(1), 3)
                       Assert.Equal(260.0, PX(iXYNum), 3)
                       AssertOnLine(1, iXYNum)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SymbolRasterScanFindsEachSymbolCentre()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(False, {New Point(80, 120), New Point(150, 80), New Point(220, 60)}), 3, 8)
                   Try
                       Digitize(f)
                       AssertNoErrors()
                       Assert.Equal(3, iXYNum)
                       ' The points are sorted by x so that the assertion does not depend on the
                       ' order in which the scan finds them.
                       Dim aFound = Enumerable.Range(1, 3).Select(Function(i) New PointF(sXTT(i), sYTT(i))).OrderBy(Function(p) p.X).ToArray()
                       ' The expected pairs are (80, 120) → (4, 5), (150, 80) → (11, 9) and (220,
                       ' 60) → (18, 11), from x = (px - 40) / 10 and y = (170 - py) / 10.
                       Assert.Equal({4.0, 5.0, 11.0, 9.0, 18.0, 11.0}, aFound.SelectMany(Function(p) {Math.Round(p.X, 3), Math.Round(p.Y, 3)}).ToArray())
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub PauseSwitchesToManualModeAndContinueResumesFromTheCrosshair()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 1, 1)
                   Try
                       iXYSpeed = 3
                       Dim cPaused As String = "", iModePaused As Integer, iNumPaused As Integer, iNumManual As Integer
                       Dim cResumed As String = ""
                       ' Step 1 clicks Digitize once 40 points exist, which pauses the trace; a
                       ' tick later, step 2 records the captions, mode and count and right-clicks
                       ' on the line at (200, 77); step 3 waits for that click's single point and
                       ' clicks again to resume.
                       Digitize(f,
                                S(Function() iXYNum >= 40, Sub() Ui.Click(f.ButtonXYDigitize)),
                                S(Function() True, Sub()
                                                       cPaused = f.ButtonXYDigitize.Text & "|" & f.mnuXYPauseAutomaticDigitizing.Text
                                                       iModePaused = iXYScanModeType
                                                       iNumPaused = iXYNum
                                                       Mouse(f, "OnMouseDown", MouseButtons.Right, 200, LineYInt(200))
                                                   End Sub),
                                S(Function() iXYNum = iNumPaused + 1, Sub()
                                                                          iNumManual = iXYNum
                                                                          Ui.Click(f.ButtonXYDigitize)
                                                                          cResumed = f.ButtonXYDigitize.Text & "|" & iXYScanModeType
                                                                      End Sub))
                       AssertNoErrors()
                       ' While paused, the button and the menu offer Continue, and the scan mode
                       ' type reads 4, the point-by-point type.
                       Assert.Equal("Continue" & vbCrLf & "(Resume Automatic Digitizing)|&Continue Automatic Digitizing", cPaused)
                       Assert.Equal(4, iModePaused)
                       ' After resuming, the button offers Pause again and the scan mode type is
                       ' back to 1.
                       Assert.Equal("Pause" & vbCrLf & "(Switch to Manual Mode)|1", cResumed)
                       ' The manual point is the crosshair's, and the trace goes on from there to the end.
                       Assert.Equal(200.0, PX(iNumManual), 1)
                       Assert.InRange(PX(iNumManual + 1), 200.0, 202.0)
                       Assert.InRange(PX(iXYNum), 256.5, 258.5)
                       ' From column 200 to the end at 258 there are 58 columns, so 55 to 62 more
                       ' points means the trace went on at about one point per column.
                       Assert.InRange(iXYNum, iNumManual + 55, iNumManual + 62)
                       AssertOnLine(1, iXYNum)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub PauseBarPausesTheTraceUntilContinue()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 1, 2)
                   Try
                       ' Bar 0 sits on the line at column 150, row 100.
                       iXPosPauseBar(0) = 150 : iYPosPauseBar(0) = LineYInt(150)
                       Dim iPausedAt As Integer = 0
                       ' The single step fires once the caption starts with Continue, which is how
                       ' the test sees the trace stop at the bar.
                       Digitize(f,
                                S(Function() f.ButtonXYDigitize.Text.StartsWith("Continue"), Sub()
                                                                                                ' iXA + iTXA gives the column where the trace
                                                                                                ' stopped, and the test expects the bar's column
                                                                                                ' 150.
                                                                                                iPausedAt = iXA + iTXA
                                                                                                ' The user moves the crosshair past the bar, then continues.
                                                                                                Mouse(f, "OnMouseDown", MouseButtons.Left, 153, LineYInt(153))
                                                                                                Ui.Click(f.ButtonXYDigitize)
                                                                                            End Sub))
                       AssertNoErrors()
                       Assert.Equal(150, iPausedAt)
                       Assert.InRange(PX(iXYNum), 256.5, 258.5)
                       ' Resuming from column 153 leaves columns 151 and 152 without points, and
                       ' the window 150.5 to 152.5 holds only those two columns.
                       Assert.DoesNotContain(Enumerable.Range(1, iXYNum), Function(i) PX(i) > 150.5 And PX(i) < 152.5)
                       AssertOnLine(1, iXYNum)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DigitizingOffTheImagePausesWithTheMagnificationBoxWarning()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing, True), 1, 1)
                   Try
                       ' The upper limit lies above the image, and the traced line's top edge is row 0.
                       iYPosULim = -1
                       ' Begin sits on the top-edge line at (45, 1), and iWarningTemp7 is set to 1
                       ' for the warning the test expects.
                       iXPosBegin = 45 : iYPosBegin = 1 : iWarningTemp7 = 1
                       Dim bPaused As Boolean = False
                       Digitize(f,
                                S(Function() f.ButtonXYDigitize.Text.StartsWith("Continue"), Sub()
                                                                                                bPaused = True
                                                                                                ' Once the trace pauses, the run is ended through
                                                                                                ' the Exit Automatic Mode handler, the same way the
                                                                                                ' watchdog would end it.
                                                                                                Ui.Invoke(f, "mnuXYExitAutoMode_Click", Nothing, EventArgs.Empty)
                                                                                            End Sub))
                       ' bPaused shows that the step ran, so the trace paused rather than ending
                       ' on its own.
                       Assert.True(bPaused)
                       Assert.Contains(Ui.Answered, Function(c As String) c.StartsWith("Crosshair Magnification Box Warning"))
                       AssertNoErrors()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePrecedingPointAndMovesTheCrosshairBack()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 4, 9)
                   Try
                       Dim iNumBefore, iRowsAfter, iXAfter, iYAfter As Integer
                       ' Step 1 waits until the button reads Digitize Point; after that each
                       ' right-click adds a point, (100, 123) as point 1 and (200, 77) as point 2.
                       Digitize(f,
                                S(Function() f.ButtonXYDigitize.Text = "Digitize Point", Sub() Mouse(f, "OnMouseDown", MouseButtons.Right, 100, LineYInt(100))),
                                S(Function() iXYNum = 1, Sub() Mouse(f, "OnMouseDown", MouseButtons.Right, 200, LineYInt(200))),
                                S(Function() iXYNum = 2, Sub()
                                                             ' The left-click at (250, 20) adds no point
                                                             ' (iNumBefore is still 2), so the crosshair position
                                                             ' read after Delete shows where Delete put it.
                                                             Mouse(f, "OnMouseDown", MouseButtons.Left, 250, 20)
                                                             iNumBefore = iXYNum
                                                             Ui.Click(f.tbrXYDeletePoint)
                                                             iRowsAfter = f.GridXYData.RowCount
                                                             iXAfter = imVX : iYAfter = imVY
                                                             Ui.Invoke(f, "mnuXYExitAutoMode_Click", Nothing, EventArgs.Empty)
                                                         End Sub))
                       AssertNoErrors()
                       Assert.Equal(2, iNumBefore)
                       Assert.Equal(1, iXYNum)
                       Assert.Equal(1, iRowsAfter)
                       Assert.Equal(100.0, PX(1), 1)
                       ' The crosshair ends on the deleted point at (200, 77), not at the
                       ' left-click (250, 20), and point 1 at column 100 remains.
                       Assert.Equal(200, iXAfter)
                       Assert.Equal(LineYInt(200), iYAfter)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SymbolSearchCentresTheManualPointOnTheSymbol()
        Ui.Run(Sub()
                   ' The Color icon lies on the symbol, so the first click is made on it, as the user's is.
                   Dim f As formXY = OpenXY(MakeImage(False, {New Point(80, 120)}), 4, 9, Sub()
                                                                                             iXYManualMethod = 3
                                                                                             iXPosColor = 80 : iYPosColor = 120
                                                                                         End Sub)
                   Try
                       Dim iNumEmpty As Integer = -1
                       ' The second right-click, at (200, 150), hits no symbol; the third step
                       ' waits for an entry beginning with "Symbol Search" and records the count
                       ' at that moment.
                       Digitize(f,
                                S(Function() f.ButtonXYDigitize.Text = "Digitize Point", Sub() XRightClick(f, 83, 118)),
                                S(Function() iXYNum = 1, Sub() Mouse(f, "OnMouseDown", MouseButtons.Right, 200, 150)),
                                S(Function() Ui.Answered.Any(Function(c) c.StartsWith("Symbol Search")), Sub()
                                                                                                            iNumEmpty = iXYNum
                                                                                                            Ui.Invoke(f, "mnuXYExitAutoMode_Click", Nothing, EventArgs.Empty)
                                                                                                        End Sub))
                       AssertNoErrors()
                       ' The point is the symbol's centre, not the click; a click on no symbol adds none.
                       Assert.Equal(1, iXYNum)
                       ' (4, 5) is exactly the centre (80, 120), although the click was at (83,
                       ' 118), 3 columns to the right and 2 rows up.
                       Assert.Equal(4.0F, sXTT(1))
                       Assert.Equal(5.0F, sYTT(1))
                       Assert.Equal(1, iNumEmpty)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub EraseBoxRemovesThePointsUnderIt()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 1, 1)
                   Try
                       Digitize(f)
                       Dim iNumBefore As Integer = iXYNum
                       Dim sLastX As Single = sXTT(iXYNum)
                       ' bSavePrompt is reset after digitizing, so the last assertion shows that
                       ' erasing itself sets it.
                       bSavePrompt = False
                       ' Erase is clicked before and after the mouse events at (150, 100), and the
                       ' left press is what erases.
                       Ui.Click(f.ButtonXYErase)
                       Mouse(f, "OnMouseMove", MouseButtons.None, 150, LineYInt(150))
                       Mouse(f, "OnMouseDown", MouseButtons.Left, 150, LineYInt(150))
                       Ui.Click(f.ButtonXYErase)
                       AssertNoErrors()
                       ' The box is 25 panel pixels wide: about 10 image pixels at this zoom.
                       Dim iBoxImage As Integer = CInt(25 * iImageWidth / iPanelWidth)
                       ' With about one point per column, the number of points removed equals the
                       ' box width in image pixels, give or take 2.
                       Assert.InRange(iNumBefore - iXYNum, iBoxImage - 2, iBoxImage + 2)
                       ' No point survives within half the box, less a pixel, of column 150; for a
                       ' 10-pixel box that means closer than 4 columns.
                       Assert.DoesNotContain(Enumerable.Range(1, iXYNum), Function(i) Math.Abs(PX(i) - 150) < iBoxImage / 2 - 1)
                       ' The box lies far from the end, so the last point is unchanged.
                       Assert.Equal(sLastX, sXTT(iXYNum))
                       Assert.Equal(iXYNum, f.GridXYData.RowCount)
                       Assert.Equal(iXYNum, iXYNumOld)
                       Assert.True(bSavePrompt)
                       AssertOnLine(1, iXYNum)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ShiftBoxMovesThePointsUnderItOnePixel()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY(MakeImage(True, Nothing), 1, 1)
                   Try
                       Digitize(f)
                       ' Clone copies the Single arrays element by element, giving snapshots that
                       ' the later edits cannot change.
                       Dim sXBefore() As Single = CType(sXTT.Clone(), Single())
                       Dim sYBefore() As Single = CType(sYTT.Clone(), Single())
                       Ui.Click(f.tbrXYShift)
                       Mouse(f, "OnMouseMove", MouseButtons.None, 150, LineYInt(150))
                       Mouse(f, "OnMouseDown", MouseButtons.Left, 150, LineYInt(150))
                       ' This snapshot is taken after the left press and before the right press
                       ' moves the points back.
                       Dim sYDown() As Single = CType(sYTT.Clone(), Single())
                       Mouse(f, "OnMouseDown", MouseButtons.Right, 150, LineYInt(150))
                       Ui.Click(f.tbrXYShift)
                       AssertNoErrors()
                       Dim iShifted As Integer = 0
                       For i As Integer = 1 To iXYNum
                           ' x never changes, because the shift is vertical only.
                           Assert.Equal(sXBefore(i), sXTT(i), 4)
                           ' Within 3 columns of 150, that is columns 147 to 153, every point
                           ' moved one row down.
                           If Math.Abs(PX(i) - 150) <= 3 Then
                               ' One image row down is 0.1 lower in y; the right button moves it back up.
                               Assert.Equal(sYBefore(i) - 0.1, sYDown(i), 3)
                               iShifted += 1
                           End If
                           ' Points more than 8 columns away are exactly as before; those 4 to 8
                           ' columns away are not checked, which leaves room at the box's edge.
                           If Math.Abs(PX(i) - 150) > 8 Then Assert.Equal(sYBefore(i), sYDown(i))
                           Assert.Equal(sYBefore(i), sYTT(i), 3)
                       Next
                       ' 7 points, one for each of the 7 columns from 147 to 153.
                       Assert.Equal(7, iShifted)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

End Class
