' Gel analysis (formGel): segment and dot-blot results, lane density profiles with their peaks
' and baselines, and the concentration, molecular weight, relative mobility and intensity
' calibration fits. Run as the full gel edition past its licence check, on gel images the tests
' draw with known bands; the setup dialogs are bypassed as formMain's bypass setting does.
Imports unscanit_7
Imports unscanit_7.modGlobals

Public Class GelAnalysisTests

    ' ---------------------------------------------------------------- test gels

    ''' <summary>White gel with uniform rectangular bands: (x, y, width, height, darkness).</summary>
    Private Shared Function MakeBandImage(ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal bands As Integer(,)) As String
        ' Each call writes a new PNG under a GUID name in the temp folder, so no two tests draw on
        ' the same file.
        Dim cPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-gel-" & Guid.NewGuid().ToString("N") & ".png")
        ' With 24-bit RGB and equal R, G and B, the red channel alone carries the grey level.
        ' BandTotal and the expected totals read only that channel.
        Using bmp As New Bitmap(iWidth, iHeight, Imaging.PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                For i As Integer = 0 To bands.GetUpperBound(0)
                    ' A darkness d is painted as grey 255 - d. For example, d = 150 gives grey
                    ' 105, and 255 - R reads it back as 150 for each pixel.
                    Dim iGray As Integer = 255 - bands(i, 4)
                    Using br As New SolidBrush(Color.FromArgb(iGray, iGray, iGray))
                        ' An integer rectangle w by h fills w x h pixels from (x, y). Each
                        ' SegmentBands entry is 20 x 10 = 200 pixels, the factor the segment tests
                        ' multiply each darkness by.
                        g.FillRectangle(br, bands(i, 0), bands(i, 1), bands(i, 2), bands(i, 3))
                    End Using
                Next
            End Using
            ' PNG is lossless, so the gel reads back exactly the grey levels drawn.
            bmp.Save(cPath, Imaging.ImageFormat.Png)
        End Using
        Return cPath
    End Function

    ''' <summary>
    ''' White gel with lane bands across columns x1 to x2 whose darkness falls linearly from d at
    ''' row c to 0 at c +- 12: (x1, x2, c, d).
    ''' </summary>
    Private Shared Function MakeLaneImage(ByVal bands As Integer(,)) As String
        Dim cPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-lane-" & Guid.NewGuid().ToString("N") & ".png")
        ' The canvas is fixed at 300 x 240. LaneBands keeps every painted row (c - 11 to c + 11,
        ' at most 161) and column (at most 175) inside it.
        Using bmp As New Bitmap(300, 240, Imaging.PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
            End Using
            ' Pixels are set one by one, because a band's darkness changes from row to row.
            For i As Integer = 0 To bands.GetUpperBound(0)
                ' Only offsets -11 to 11 are painted, since BandDarkness is already 0 at offset
                ' 12. A band centred on row 70 covers rows 59 to 81.
                For y As Integer = bands(i, 2) - 11 To bands(i, 2) + 11
                    ' Worked example with peak 200 at offset 6: 200 * (1 - 6/12) = 100, so the row
                    ' is painted grey 155.
                    Dim iGray As Integer = 255 - BandDarkness(bands(i, 3), y - bands(i, 2))
                    ' The column range is inclusive: 45 to 75 is 31 columns, the 31 that the lane
                    ' tests multiply their per-column totals by.
                    For x As Integer = bands(i, 0) To bands(i, 1)
                        bmp.SetPixel(x, y, Color.FromArgb(iGray, iGray, iGray))
                    Next
                Next
            Next
            bmp.Save(cPath, Imaging.ImageFormat.Png)
        End Using
        Return cPath
    End Function

    Private Shared Function BandDarkness(ByVal iPeak As Integer, ByVal iOffset As Integer) As Integer
        ' Summed over offsets -11 to 11, the rounded values for peak 200 are 200 plus twice (183 +
        ' 167 + 150 + 133 + 117 + 100 + 83 + 67 + 50 + 33 + 17), which is 2400 per column. For
        ' peaks 120 and 180 every term is an integer, giving 12 times the peak: 1440 and 2160.
        Return CInt(Math.Round(iPeak * (1 - Math.Abs(iOffset) / 12.0)))
    End Function

    ''' <summary>
    ''' Opens formGel (its default instance, as formMain does) on a test gel. Given actModal, it is
    ''' opened modally as formMain opens it: actModal runs on each tick until it returns True, then
    ''' formGel is hidden to end its dialog (a local exit: the main window stays hidden).
    ''' </summary>
    Private Shared Function OpenGel(ByVal cImage As String, ByVal iScanMode As Integer, Optional ByVal iBackCorrection As Integer = 1, Optional ByVal actModal As Func(Of formGel, Boolean) = Nothing, Optional ByVal iWidth As Integer = 1000, Optional ByVal iHeight As Integer = 760) As formGel
        ' formMain's SetDefaultValues runs first, so the assignments below override the defaults
        ' it sets. Settings a previous test left in the shared globals do not reach this gel.
        Ui.Invoke(Ui.GetValue(MyForms(), "formMain"), "SetDefaultValues")
        ' These globals are written only after the defaults, so the reset above cannot undo them.
        cProductKey = "Gel" : bDemo = False : bAnnualFlag = False
        cDigMode = "G" : cFileType = "G" : iBypass = 1 : iCancelFlag = 0
        cImageNameGel = cImage : cTempImageNameGel = ""
        iGelScanMode = iScanMode : iGelDrawMethod = 1 : iGelViewType = 1 : iGelLabelPositions = 1
        iGelSequenceMode = 1 : iGelLaneWidthMode = 1 : iGelScanDirection = 1
        ' iGelBackCorrection comes from the caller. The calibration tests pass 5, 6 or 7 and put
        ' it back to 1 in their Finally blocks.
        iGelBackCorrection = iBackCorrection : iWarningPerm3 = 1 : iGelOptical = 1 : iGelColorMode = 2
        ' Auto-find starts in mode 5 with peak width 15. The find-again test changes both through
        ' formGelMessages and asserts the new values 1 and 10.
        iGelAutoFindMode = 5 : sGelAutoFindThresh = 0.022 : iGelAutoFindPeakWidth = 15 : iMWCalcMethod = 1
        ' Scan mode 1 gives "Lane"/"Lanes" and any other mode "Segment"/"Segments". Mode 3
        ' replaces texts 3 and 4 with "Dot Blot" and "Dot Blot Segments".
        cGelModeText1 = If(iScanMode = 1, "Lane", "Segment") : cGelModeText2 = cGelModeText1 & "s"
        cGelModeText3 = If(iScanMode = 3, "Dot Blot", cGelModeText1) : cGelModeText4 = If(iScanMode = 3, "Dot Blot Segments", cGelModeText2)
        ' The window defaults to 1000 x 760. The toolbar test passes 800 x 600 through
        ' LaneProfiles.
        iWindowLeft = 0 : iWindowTop = 0 : iWindowWidth = iWidth : iWindowHeight = iHeight : iWindowState = 0
        ' The box count starts at zero. The first DrawBox then leaves it at 1, and its asserts
        ' index iGelBoxLeft and iGelBoxBottom with that count.
        iGelNum = 0
        ' This is the formGel instance held in MyForms, the same one the shared globals feed, not
        ' a newly constructed form.
        Dim f As formGel = CType(Ui.GetValue(MyForms(), "formGel"), formGel)
        If actModal IsNot Nothing Then
            ' A WinForms Timer ticks on the UI thread, so its handler runs inside the message loop
            ' that ShowDialog pumps while the dialog blocks this call.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   ' Stopping the timer before calling actModal prevents a second
                                   ' tick from starting while a slow callback is still running.
                                   t.Stop()
                                   ' False restarts polling 200 ms later. Only a True return goes
                                   ' on to end the dialog.
                                   If Not actModal(f) Then t.Start() : Exit Sub
                                   ' iLocalExit is set before Hide, so the flag is already in
                                   ' place when ShowDialog returns.
                                   Ui.SetValue(f, "iLocalExit", 1)
                                   f.Hide()
                               End Sub
            t.Start()
            ' ShowDialog returns only after actModal has returned True and Hide has run. The form
            ' is then returned for the caller's asserts.
            f.ShowDialog()
            Return f
        End If
        f.Show()
        ' The 600 ms pump lets the newly shown form run its startup work, including any
        ' calibration regions a DrawRegionsLater timer answers, before the caller continues.
        Ui.Pump(600)
        Return f
    End Function

    ''' <summary>Drags a box with the left button on the main picture, from (x1, y1) to (x2, y2) in image pixels.</summary>
    Private Shared Sub DrawBox(ByVal f As formGel, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Dim pb As PictureBox = f.PictureBoxGelMain
        ' One scale serves both axes: panel width over image width, plus the current pan shift.
        ' For instance, a 600-pixel panel on a 300-pixel image gives scale 2, so image x 20
        ' becomes client x 40 + iShiftPixelX.
        Dim sScale As Double = iPanelWidth / iImageWidth
        Dim iShiftX As Integer = CInt(Ui.GetValue(f, "iShiftPixelX"))
        Dim iShiftY As Integer = CInt(Ui.GetValue(f, "iShiftPixelY"))
        ' DrawBox rounds to the nearest client pixel. DragOnGel uses Math.Ceiling instead.
        Dim ptA As New Point(CInt(Math.Round(x1 * sScale)) + iShiftX, CInt(Math.Round(y1 * sScale)) + iShiftY)
        Dim ptB As New Point(CInt(Math.Round(x2 * sScale)) + iShiftX, CInt(Math.Round(y2 * sScale)) + iShiftY)
        ' A hover move with no button comes first, then the press, a midway move, the end move and
        ' the release, so the picture's handlers see a complete drag.
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, ptA.X, ptA.Y, 0))
        Ui.Invoke(pb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, ptA.X, ptA.Y, 0))
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, (ptA.X + ptB.X) \ 2, (ptA.Y + ptB.Y) \ 2, 0))
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, ptB.X, ptB.Y, 0))
        Ui.Invoke(pb, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, ptB.X, ptB.Y, 0))
        ' After the pump, the newest box must map back to exactly x1 and y2. This confirms that
        ' the scale and shift round-trip to image pixels; only the left and bottom edges are
        ' checked.
        Ui.Pump(50)
        Assert.Equal(x1, iGelBoxLeft(iGelNum))
        Assert.Equal(y2, iGelBoxBottom(iGelNum))
    End Sub

    ''' <summary>
    ''' Gives a window the X keyboard focus, as the user's window manager does for the window the
    ''' user types into (Enter ends the calibration); Mono's active form is the focused window.
    ''' </summary>
    Private Shared Sub KeyboardFocusOn(ByVal f As Form)
        ' The driver's RevertTo enum is built from its own assembly by name and set to value 2,
        ' which in X11 is RevertToParent.
        Dim oRevertToParent As Object = [Enum].ToObject(X11Driver.Assembly.GetType("System.Windows.Forms.RevertTo"), 2)
        ' The driver's XSetInputFocus receives the display, the form's window handle, the revert
        ' mode and time zero, which X11 treats as CurrentTime.
        Ui.Invoke(X11Driver, "XSetInputFocus", Ui.GetValue(X11Driver, "DisplayHandle"), f.Handle, oRevertToParent, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' XTest motion events are generated at the X server itself, so they reach the form through the
    ''' same event path as a real mouse. Screen 0 and a zero delay are passed below.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libXtst.so.6")>
    Private Shared Function XTestFakeMotionEvent(ByVal display As IntPtr, ByVal screen As Integer, ByVal x As Integer, ByVal y As Integer, ByVal delay As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Button 1 is the left button. isPress True presses it and False releases it.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libXtst.so.6")>
    Private Shared Function XTestFakeButtonEvent(ByVal display As IntPtr, ByVal button As Integer, ByVal isPress As Boolean, ByVal delay As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' A left-button drag on a control as the X server delivers the user's: the pointer moves in
    ''' onto ptFrom, the button is pressed there, the pointer moves to ptTo in five steps and the
    ''' button is released (the control's client coordinates).
    ''' </summary>
    Private Shared Sub XDrag(ByVal ctl As Control, ByVal ptFrom As Point, ByVal ptTo As Point)
        Dim display As IntPtr = CType(Ui.GetValue(X11Driver, "DisplayHandle"), IntPtr)
        ' The steps are built first as closures, each capturing its own screen point, then run one
        ' at a time with a flush and a pump after each.
        Dim lSteps As New List(Of Action)
        ' Six moves run from 5 pixels left of the start to the start itself, so the pointer
        ' arrives onto the control before pressing. With ptFrom.X = 100 they are x 95, 96, ...
        ' 100.
        For i As Integer = 5 To 0 Step -1
            ' Screen points are computed with PointToScreen while the list is built, from the
            ' control's position at that moment.
            Dim ptScreen As Point = ctl.PointToScreen(New Point(ptFrom.X - i, ptFrom.Y))
            lSteps.Add(Sub() XTestFakeMotionEvent(display, 0, ptScreen.X, ptScreen.Y, IntPtr.Zero))
        Next
        lSteps.Add(Sub() XTestFakeButtonEvent(display, 1, True, IntPtr.Zero))
        For i As Integer = 1 To 5
            ' Multiplication comes before integer division, so step i is at (difference * i) \ 5
            ' and the fifth step lands exactly on ptTo. A difference of 23 steps through 4, 9, 13,
            ' 18 and 23.
            Dim ptScreen As Point = ctl.PointToScreen(New Point(ptFrom.X + (ptTo.X - ptFrom.X) * i \ 5, ptFrom.Y + (ptTo.Y - ptFrom.Y) * i \ 5))
            lSteps.Add(Sub() XTestFakeMotionEvent(display, 0, ptScreen.X, ptScreen.Y, IntPtr.Zero))
        Next
        lSteps.Add(Sub() XTestFakeButtonEvent(display, 1, False, IntPtr.Zero))
        For Each actStep As Action In lSteps
            actStep()
            ' XFlush sends each faked event to the server at once. The 50 ms pump then lets the
            ' form handle it before the next one, keeping press, moves and release in order.
            Ui.Invoke(X11Driver, "XFlush", display)
            Ui.Pump(50)
        Next
    End Sub

    ''' <summary>No formGel error dialog was answered during the run.</summary>
    Private Shared Sub AssertNoErrors()
        ' Any answered dialog whose text has either phrase fails the test, so a form error that
        ' the harness dismissed still shows up.
        Assert.DoesNotContain(Ui.Answered, Function(c As String) c.Contains("general error") OrElse c.Contains("occurred in module"))
    End Sub

    ''' <summary>Types a value into the open InputBox and presses OK.</summary>
    Private Shared Sub WithInputBox(ByVal cValue As String, ByVal action As Action)
        ' Until the dialog shows a TextBox the callback returns False, so other windows are passed
        ' over and the InputBox is answered once it appears.
        Dim t As Timer = AnswerModal(Function(frm As Form)
                                         Dim tb As TextBox = AllControls(frm).OfType(Of TextBox)().FirstOrDefault()
                                         If tb Is Nothing Then Return False
                                         tb.Text = cValue
                                         ' DialogResult is set before the click, and the OK button
                                         ' is found by its text with any mnemonic ampersand
                                         ' removed, so "&OK" also matches.
                                         frm.DialogResult = DialogResult.OK
                                         AllControls(frm).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                         Return True
                                     End Function)
        ' The action opens the InputBox and returns once it has closed. The timer is stopped
        ' afterwards so it cannot answer a later dialog.
        action()
        t.Stop()
    End Sub

    Private Shared Sub DoubleClickResult(ByVal f As formGel, ByVal iColumn As Integer, ByVal iRow As Integer)
        ' The grid's double-click handler is called directly with 0-based column and row. The
        ' tests use column 1 for concentration standards and column 4 for molecular weight
        ' standards.
        Ui.Invoke(f, "GridGelResults_CellMouseDoubleClick", f.GridGelResults, New DataGridViewCellMouseEventArgs(iColumn, iRow, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
    End Sub

    Private Shared Function Cell(ByVal f As formGel, ByVal iColumn As Integer, ByVal iRow As Integer) As String
        ' Cells are read as strings, so each expected value is formatted the way the grid shows
        ' it, such as "0.00", "0.0000" or "G".
        Return CStr(f.GridGelResults.Item(iColumn, iRow).Value)
    End Function

    ''' <summary>Least-squares line y = m x + b through the points, worked out in the test.</summary>
    Private Shared Sub LineFit(ByVal x() As Double, ByVal y() As Double, ByRef m As Double, ByRef b As Double)
        ' Fits by centred sums: m = Sxy / Sxx and b = mean y - m * mean x. For (0,1), (1,3),
        ' (2,5): means 1 and 3, Sxy = 4, Sxx = 2, so m = 2 and b = 1. If all x are equal, Sxx is 0
        ' and the Double division gives no finite slope.
        Dim xm As Double = x.Average(), ym As Double = y.Average(), sxy As Double = 0, sxx As Double = 0
        For i As Integer = 0 To x.Length - 1
            sxy += (x(i) - xm) * (y(i) - ym)
            sxx += (x(i) - xm) ^ 2
        Next
        m = sxy / sxx
        b = ym - m * xm
    End Sub

    ''' <summary>Inverted (band) pixel total of the image inside x1..x2, y1..y2.</summary>
    Private Shared Function BandTotal(ByVal cImage As String, ByVal x1 As Integer, ByVal x2 As Integer, ByVal y1 As Integer, ByVal y2 As Integer) As Integer
        ' The sum of 255 - R over the inclusive rectangle counts only band pixels, since white
        ' adds 0. The box 21..60 by 21..100 holds band 1 whole: 200 * 150 = 30000.
        Dim iTotal As Integer = 0
        Using bmp As New Bitmap(cImage)
            For y As Integer = y1 To y2
                For x As Integer = x1 To x2
                    iTotal += 255 - bmp.GetPixel(x, y).R
                Next
            Next
        End Using
        Return iTotal
    End Function

    ' Four segment bands: 20x10 pixels, darkness 150, 100, 60 and 200, each in a 40x40 box.
    Private Shared ReadOnly SegmentBands As Integer(,) = {{30, 35, 20, 10, 150}, {90, 45, 20, 10, 100}, {150, 55, 20, 10, 60}, {210, 65, 20, 10, 200}}

    ''' <summary>Opens a segment gel, draws the four boxes and analyzes them.</summary>
    Private Shared Function AnalyzedSegments(ByRef cImage As String) As formGel
        ' Box i spans x 20 + 60i to 60 + 60i and y 20 to 100. Box 4, for example, is 200..240 and
        ' holds the band at x 210..229 and y 65..74.
        cImage = MakeBandImage(300, 200, SegmentBands)
        Dim f As formGel = OpenGel(cImage, 2)
        For i As Integer = 0 To 3
            DrawBox(f, 20 + 60 * i, 20, 60 + 60 * i, 100)
        Next
        ' Four drawn boxes must give four results before analysis; the grid rows 0 to 3 follow
        ' them in order.
        Assert.Equal(4, iGelNum)
        Ui.Click(f.ButtonGelAnalyze)
        Ui.Pump(100)
        Return f
    End Function

    ' ---------------------------------------------------------------- segments and dot blots

    <Fact>
    Public Sub AnImageNarrowerThanTwentyFiveSamplesOpens()
        Ui.Run(Sub()
                   ' The gel is 12 pixels wide and 40 high, with one band spanning its whole
                   ' width. Opening it must raise no error dialog.
                   Dim f As formGel = OpenGel(MakeBandImage(12, 40, New Integer(,) {{0, 10, 12, 5, 200}}), 2)
                   Try
                       Assert.True(f.Visible)
                       AssertNoErrors()
                   Finally
                       ' The form is closed in Finally, so a failing assert does not leave the
                       ' shared form open for the next test.
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AnalyzeSegmentsGivesEachBoxItsTotalsSizeMaximumAndPosition()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = AnalyzedSegments(cImage)
                   Try
                       ' Segment analysis goes straight to results (progress 30). Lane analysis
                       ' stops at 20 on the density profile first.
                       Assert.Equal(30, iGelProgressFlag)
                       Assert.Equal("Exit Analysis", f.ButtonGelAnalyze.Text)
                       Assert.True(f.GridGelResults.Visible)
                       Assert.Equal(4, f.GridGelResults.RowCount)
                       ' Each box reads 40x80 pixels; its band gives 200 pixels of its darkness.
                       Dim iTotal As Integer = 200 * (150 + 100 + 60 + 200)
                       For i As Integer = 0 To 3
                           Dim iBand As Integer = 200 * SegmentBands(i, 4)
                           Assert.Equal(iBand, BandTotal(cImage, 21 + 60 * i, 60 + 60 * i, 21, 100))
                           ' Column 0 is the pixel total, 30000 for box 1.
                           Assert.Equal(CStr(iBand), Cell(f, 0, i))
                           Assert.Equal(CStr(SegmentBands(i, 1)), Cell(f, 2, i))
                           ' Box 1 is 100 * 30000 / 102000 = 29.41 percent of all four boxes.
                           Assert.Equal((100.0 * iBand / iTotal).ToString("0.00"), Cell(f, 5, i))
                           ' Every box is 40 x 80 = 3200 pixels. Since the boxes are equal, each
                           ' holds 25.00 percent of the area.
                           Assert.Equal("3200", Cell(f, 6, i))
                           Assert.Equal("25.00", Cell(f, 7, i))
                           Assert.Equal(CStr(SegmentBands(i, 4)), Cell(f, 8, i))
                           ' Column 9 is the total over the box size. For box 1 that is 30000 /
                           ' 3200 = 9.375.
                           Assert.Equal((iBand / 3200.0).ToString("0.00"), Cell(f, 9, i))
                       Next
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub NormalizeThenBackToDrawingClearsTheResults()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = AnalyzedSegments(cImage)
                   Try
                       ' Normalizing to box 2 divides each total by box 2's 20000: box 1 becomes
                       ' 30000 / 20000 = 1.50 and box 2 becomes 1.00.
                       WithInputBox("2", Sub() Ui.Click(f.ButtonResultsNormalize))
                       Assert.Equal("1.50", Cell(f, 0, 0))
                       Assert.Equal("1.00", Cell(f, 0, 1))
                       Ui.Click(f.ButtonResultsBack)
                       ' Going back to drawing keeps all four boxes but resets the progress flag
                       ' and the button text, hides the grid and zeroes the adjusted totals.
                       Assert.Equal(0, iGelProgressFlag)
                       Assert.Equal("Analyze", f.ButtonGelAnalyze.Text)
                       Assert.False(f.GridGelResults.Visible)
                       Assert.Equal(4, iGelNum)
                       Assert.Equal(0.0!, sSegPixelTotalAdj(1))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ResultsSaveToFileWritesEachBoxTotal()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = AnalyzedSegments(cImage)
                   Try
                       Dim cFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-results-" & Guid.NewGuid().ToString("N") & ".txt")
                       ' formSave shows the results grid (with the Pixel Total column chosen); its Save
                       ' button writes them.
                       iGelColumnPixelTotal = 1
                       ' The callback waits for the formSave whose button reads "Save". It queues
                       ' the file name before clicking, because the click asks for a file at once.
                       Dim t As Timer = AnswerModal(Function(frm As Form)
                                                        Dim fs As formSave = TryCast(frm, formSave)
                                                        If fs Is Nothing OrElse fs.ButtonViewGelCopy.Text <> "Save" Then Return False
                                                        Ui.FileAnswers.Enqueue(cFile)
                                                        fs.ButtonViewGelCopy.PerformClick()
                                                        Return True
                                                    End Function)
                       Ui.Click(f.ButtonResultsSaveFile)
                       t.Stop()
                       ' Each box total (30000, 20000, 12000, 40000) must appear somewhere in the
                       ' saved text; no layout is checked.
                       Dim cText As String = IO.File.ReadAllText(cFile)
                       For i As Integer = 0 To 3
                           Assert.Contains(CStr(200 * SegmentBands(i, 4)), cText)
                       Next
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AnalyzeDotBlotsReadsOnlyInsideTheEllipse()
        Ui.Run(Sub()
                   ' A dot blot box filled with one darkness: its total is that darkness times the
                   ' pixels of the ellipse the box holds.
                   Dim cImage As String = MakeBandImage(200, 150, {{20, 20, 61, 41, 100}})
                   Dim f As formGel = OpenGel(cImage, 3)
                   Try
                       DrawBox(f, 30, 30, 70, 50)
                       Ui.Click(f.ButtonGelAnalyze)
                       Ui.Pump(100)
                       Assert.Equal(30, iGelProgressFlag)
                       ' Centre (50, 40), half axes 20 and 10: rows 30..50, x within the ellipse.
                       Dim iCount As Integer = 0
                       For y As Integer = 30 To 50
                           ' Half-width at row y is 20 * sqrt(1 - ((y - 40) / 10)^2). Row 40 gives
                           ' 20, so x 30..70 (41 pixels); row 35 gives 17.32, so x 33..67 (35
                           ' pixels); rows 30 and 50 give just x 50.
                           Dim dHalf As Double = 20 * Math.Sqrt(1 - ((y - 40) / 10.0) ^ 2)
                           iCount += CInt(Math.Floor(50 + dHalf)) - CInt(Math.Ceiling(50 - dHalf)) + 1
                       Next
                       ' The ellipse count is smaller than the 41 x 21 box, so the result proves
                       ' the corners were left out.
                       Assert.True(iCount < 41 * 21)
                       ' The size and the adjusted total are indexed from 1. With uniform
                       ' darkness, the total is 100 times the size.
                       Assert.Equal(CSng(iCount), sSegSize(1))
                       Assert.Equal(CSng(iCount * 100), sSegPixelTotalAdj(1))
                       ' With a single box, its share is 100.00 and its maximum is the patch
                       ' darkness, 100.
                       Assert.Equal("100.00", Cell(f, 5, 0))
                       Assert.Equal("100", Cell(f, 8, 0))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    ' ---------------------------------------------------------------- lanes

    ' Lane 1 (x 40..80) has bands at rows 70 and 150, lane 2 (x 140..180) one at row 110; the
    ' bands cover columns 45..75 and 145..175.
    Private Shared ReadOnly LaneBands As Integer(,) = {{45, 75, 70, 200}, {45, 75, 150, 120}, {145, 175, 110, 180}}

    ''' <summary>Opens a lane gel, draws both lanes and analyzes them into the density profile of lane 1.</summary>
    Private Shared Function LaneProfiles(ByRef cImage As String, Optional ByVal iWidth As Integer = 1000, Optional ByVal iHeight As Integer = 760) As formGel
        cImage = MakeLaneImage(LaneBands)
        ' Only the window size is passed by name; background correction stays at its default of 1.
        Dim f As formGel = OpenGel(cImage, 1, iWidth:=iWidth, iHeight:=iHeight)
        ' Both lane boxes run from y 20 to 220, so each profile has 200 rows, 21 to 220.
        DrawBox(f, 40, 20, 80, 220)
        DrawBox(f, 140, 20, 180, 220)
        Ui.Click(f.ButtonGelAnalyze)
        Ui.Pump(100)
        ' Lane analysis stops at progress 20 with lane 1's profile shown; results come only after
        ' each lane is quantified.
        Assert.Equal(20, iGelProgressFlag)
        Return f
    End Function

    Private Shared Function Peaks(ByVal f As formGel) As Integer
        ' iPeakCount is the number of peaks on the profile currently shown.
        Return CInt(Ui.GetValue(f, "iPeakCount"))
    End Function

    Private Shared Function Baseline(ByVal f As formGel, ByVal k As Integer) As Microsoft.VisualBasic.PowerPacks.LineShape
        ' The baseline array is indexed by peak number from 1. Its X1 and X2 are plot pixels, and
        ' RowAt turns them into profile rows.
        Return CType(Ui.GetValue(f, "LineShapeDensityBaseline"), Microsoft.VisualBasic.PowerPacks.LineShape())(k)
    End Function

    ''' <summary>The profile row shown at plot pixel x.</summary>
    Private Shared Function RowAt(ByVal f As formGel, ByVal iX As Integer) As Integer
        Dim sXmin As Single = CSng(Ui.GetValue(f, "sGelXmin")), sXdif As Single = CSng(Ui.GetValue(f, "sGelXdif"))
        Dim iW As Integer = CInt(Ui.GetValue(f, "iDensityGraphWidth")), iM As Integer = CInt(Ui.GetValue(f, "iDensityGraphMarginX"))
        ' row = Xdif * (x - margin) / width + Xmin. With Xmin 21, Xdif 199, width 398 and margin
        ' 50, pixel 148 gives 199 * 98 / 398 + 21 = 70.
        Return CInt(sXdif * (iX - iM) / iW + sXmin)
    End Function

    Private Shared Function PixelAt(ByVal f As formGel, ByVal iRow As Integer) As Integer
        Dim sXmin As Single = CSng(Ui.GetValue(f, "sGelXmin")), sXdif As Single = CSng(Ui.GetValue(f, "sGelXdif"))
        Dim iW As Integer = CInt(Ui.GetValue(f, "iDensityGraphWidth")), iM As Integer = CInt(Ui.GetValue(f, "iDensityGraphMarginX"))
        ' This is RowAt's inverse: with the same numbers, row 70 gives 49 / 199 * 398 + 50 = 148.
        ' CInt rounds, so a round trip can shift by one.
        Return CInt((iRow - sXmin) / sXdif * iW) + iM
    End Function

    ''' <summary>Clicks the density profile (left or right button) once the program waits for it.</summary>
    Private Shared Function ClickProfileLater(ByVal f As formGel, ByVal iX As Integer, ByVal iY As Integer, ByVal button As MouseButtons) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Ticks do nothing until iDensityClickFlag is 1. Then one mouse
                               ' down goes to the profile picture and polling stops. The caller
                               ' stops the returned timer once the button's handler has returned.
                               If CInt(Ui.GetValue(f, "iDensityClickFlag")) = 1 Then
                                   t.Stop()
                                   Ui.Invoke(f.PictureBoxDensityMain, "OnMouseDown", New MouseEventArgs(button, 1, iX, iY, 0))
                               End If
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub LaneProfilesFindTheBandsQuantifyThemAndGiveTheResults()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   ' The main window's default size (800 x 600).
                   Dim f As formGel = LaneProfiles(cImage, 800, 600)
                   ' Every button a toolbar shows lies inside it.
                   Dim AssertButtonsInside As Action(Of Panel) = Sub(p)
                                                                    Assert.True(p.Visible, p.Name)
                                                                    For Each b As Button In p.Controls.OfType(Of Button)().Where(Function(c) c.Visible)
                                                                        Assert.True(p.ClientRectangle.Contains(b.Bounds), b.Name & " " & b.Bounds.ToString())
                                                                    Next
                                                                End Sub
                   Try
                       Assert.True(f.PanelDensityMain.Visible)
                       AssertButtonsInside(f.PanelGelToolsDensity)
                       ' Lane 1 comes first, with 200 profile points and one peak for each of its
                       ' two bands.
                       Assert.Equal(1, CInt(Ui.GetValue(f, "iSegBoxIndex")))
                       Assert.Equal(200, CType(Ui.GetValue(f, "iDensityLaneN"), Integer())(1))
                       Assert.Equal(2, Peaks(f))
                       ' Each baseline runs from where a band starts to where it ends.
                       Assert.Equal(58, RowAt(f, Baseline(f, 1).X1))
                       Assert.Equal(82, RowAt(f, Baseline(f, 1).X2))
                       Assert.Equal(138, RowAt(f, Baseline(f, 2).X1))
                       Assert.Equal(162, RowAt(f, Baseline(f, 2).X2))
                       ' The first Quantify measures lane 1 and shows its peak and area labels.
                       ' The next one moves on to lane 2.
                       Ui.Click(f.ButtonDensityQuantify)
                       ' The peak and area rows of the quantified profile show inside the panel, above the toolbar.
                       Assert.True(f.PictureBoxDensityAreaLabels.Visible)
                       Assert.InRange(f.PictureBoxDensityAreaLabels.Bottom, f.PictureBoxDensityPeakLabels.Bottom, f.PanelDensityMain.ClientSize.Height)
                       Assert.True(f.PanelDensityMain.Bottom <= f.PanelGelToolsDensity.Top)
                       Ui.Click(f.ButtonDensityQuantify)
                       ' Lane 2 has only the band at row 110, with a baseline from 98 to 122.
                       Assert.Equal(2, CInt(Ui.GetValue(f, "iSegBoxIndex")))
                       Assert.Equal(1, Peaks(f))
                       Assert.Equal(98, RowAt(f, Baseline(f, 1).X1))
                       Assert.Equal(122, RowAt(f, Baseline(f, 1).X2))
                       ' Quantifying and moving on from the last lane ends at results (progress
                       ' 30), one result per peak.
                       Ui.Click(f.ButtonDensityQuantify)
                       Ui.Click(f.ButtonDensityQuantify)
                       Assert.Equal(30, iGelProgressFlag)
                       Assert.Equal(3, iGelNum)
                       AssertButtonsInside(f.PanelGelToolsResults)
                       ' Each total is read over a lane box's 40 columns between a peak's baseline
                       ' rows. Only the 31 band columns add anything, 2400 each for the
                       ' darkness-200 band.
                       Dim iTotals() As Integer = {BandTotal(cImage, 41, 80, 58, 82), BandTotal(cImage, 41, 80, 138, 162), BandTotal(cImage, 141, 180, 98, 122)}
                       Assert.Equal(31 * 2400, iTotals(0))
                       Dim cNames() As String = {"1-1", "1-2", "2-1"}
                       Dim cRows() As String = {"70", "150", "110"}
                       For i As Integer = 0 To 2
                           ' Rows are named lane-peak in lane order, and column 2 holds each
                           ' band's centre row.
                           Assert.Equal(cNames(i), CStr(f.GridGelResults.Rows(i).HeaderCell.Value))
                           Assert.Equal(CStr(iTotals(i)), Cell(f, 0, i))
                           Assert.Equal(cRows(i), Cell(f, 2, i))
                       Next
                       ' Lane percentages are within the lane.
                       Assert.Equal((100.0 * iTotals(0) / (iTotals(0) + iTotals(1))).ToString("0.00"), Cell(f, 5, 0))
                       Assert.Equal("100.00", Cell(f, 5, 2))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAddAndFindAgainChangeTheLanePeaks()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = LaneProfiles(cImage)
                   Try
                       ' The clicks land 5 pixels below the plot's top margin. Only their x, given
                       ' through PixelAt, selects the peak.
                       Dim iTop As Integer = CInt(Ui.GetValue(f, "iDensityGraphMarginY")) + 5
                       ' Left click on the second peak deletes it.
                       Dim t As Timer = ClickProfileLater(f, PixelAt(f, 150), iTop, MouseButtons.Left)
                       Ui.Click(f.ButtonDensityDelete)
                       t.Stop()
                       Assert.Equal(1, Peaks(f))
                       Assert.Equal(58, RowAt(f, Baseline(f, 1).X1))
                       ' Adding at its top gives it back between the valleys around it.
                       t = ClickProfileLater(f, PixelAt(f, 150), iTop, MouseButtons.Left)
                       Ui.Click(f.ButtonDensityAdd)
                       t.Stop()
                       Assert.Equal(2, Peaks(f))
                       Assert.Equal(138, RowAt(f, Baseline(f, 2).X1))
                       Assert.Equal(162, RowAt(f, Baseline(f, 2).X2))
                       Assert.Equal("1-2", CType(Ui.GetValue(f, "LabelDensityPeakName"), Label())(2).Text)
                       ' Right click deletes all peaks.
                       t = ClickProfileLater(f, PixelAt(f, 100), iTop, MouseButtons.Right)
                       Ui.Click(f.ButtonDensityDelete)
                       t.Stop()
                       Assert.Equal(0, Peaks(f))
                       ' Find again with the least sensitive threshold still finds both bands.
                       Dim tFind As Timer = AnswerModal(Function(frm As Form)
                                                            Dim m As formGelMessages = TryCast(frm, formGelMessages)
                                                            If m Is Nothing OrElse Not m.PanelGelDensityAutoFind.Visible Then Return False
                                                            m.RadioButtonGelDensitySensitivity1.Checked = True
                                                            m.TextBoxGelDensityAutoFind.Text = "10"
                                                            m.ButtonGelDensityAutoFindOK.PerformClick()
                                                            Return True
                                                        End Function)
                       Ui.Click(f.ButtonDensityFind)
                       tFind.Stop()
                       ' The dialog's choices are written back to the globals, and the search with
                       ' them still finds both bands.
                       Assert.Equal(1, iGelAutoFindMode)
                       Assert.Equal(10, iGelAutoFindPeakWidth)
                       Assert.Equal(2, Peaks(f))
                       Assert.Equal(82, RowAt(f, Baseline(f, 1).X2))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SetBaselineRaisesEveryBaselineToTheClickedLevel()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = LaneProfiles(cImage)
                   Try
                       ' The click is at row 100, between lane 1's bands, at plot y 200. Every
                       ' baseline takes that y at both ends.
                       Dim t As Timer = ClickProfileLater(f, PixelAt(f, 100), 200, MouseButtons.Left)
                       Ui.Click(f.ButtonDensityBaseline)
                       t.Stop()
                       For k As Integer = 1 To 2
                           Assert.Equal(200, Baseline(f, k).Y1)
                           Assert.Equal(200, Baseline(f, k).Y2)
                       Next
                       ' Quantifying now takes off the raised baseline: less than the band total.
                       Ui.Click(f.ButtonDensityQuantify)
                       ' The raised baseline cuts off area, so the total drops below the 74400
                       ' read with the zero baseline, and the removed part shows as a positive
                       ' background.
                       Assert.True(sSegPixelTotalAdj(1) < 31 * 2400)
                       Assert.True(sSegBackground(1) > 0)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ResolveLaysAGaussianPeakOverABandAndMakesItsBaseline()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = LaneProfiles(cImage)
                   Try
                       Dim pb As PictureBox = f.PictureBoxDensityMain
                       Dim iX As Integer = PixelAt(f, 150)
                       Dim iTop As Integer = CInt(Ui.GetValue(f, "iDensityGraphMarginY"))
                       Dim iHeight As Integer = CInt(Ui.GetValue(f, "iDensityGraphHeight"))
                       ' Drag the first Gaussian peak by its middle over the second band, the mouse
                       ' moved through the X server (the peak boxes are disabled children of the
                       ' profile), and press Enter. The box moves as far as the mouse did.
                       Dim ptMoved, ptMouseMoved As Point
                       Dim t As New Timer With {.Interval = 100}
                       AddHandler t.Tick, Sub()
                                              ' The timer waits until resolve mode is on, then
                                              ' acts once.
                                              If Not CBool(Ui.GetValue(f, "bDensityResolveFlag")) Then Exit Sub
                                              t.Stop()
                                              ' PictureBoxDensityResolve is indexed from 1;
                                              ' element 1 is the first Gaussian peak's box.
                                              Dim box As PictureBox = CType(Ui.GetValue(f, "PictureBoxDensityResolve"), PictureBox())(1)
                                              Dim ptBox As Point = box.Location
                                              Dim ptIn As New Point(box.Left + box.Width \ 2, box.Top + box.Height \ 2)
                                              ' Target: the x of row 150, and a y that puts the
                                              ' box's centre half a box above the plot's bottom
                                              ' row.
                                              Dim ptTo As New Point(iX, iTop + iHeight - box.Height \ 2 - 1)
                                              XDrag(pb, ptIn, ptTo)
                                              ' Point minus Size gives offsets, so the box's move
                                              ' and the mouse's move can be compared directly.
                                              ptMoved = box.Location - New Size(ptBox)
                                              ptMouseMoved = ptTo - New Size(ptIn)
                                              ' Enter is sent after the drag to end resolve mode.
                                              Ui.Invoke(f, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                          End Sub
                       t.Start()
                       Ui.Click(f.ButtonDensityResolve)
                       t.Stop()
                       Assert.Equal(ptMouseMoved, ptMoved)
                       Assert.False(CBool(Ui.GetValue(f, "bDensityResolveFlag")))
                       ' The resolved peak replaces the band's own and sits around row 150.
                       Assert.Equal(2, Peaks(f))
                       Assert.Equal(58, RowAt(f, Baseline(f, 1).X1))
                       Assert.True(RowAt(f, Baseline(f, 2).X1) < 150 And RowAt(f, Baseline(f, 2).X2) > 150)
                       Assert.Equal(Baseline(f, 2).Y1, Baseline(f, 2).Y2)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub StepBackRestoresTheStoredPeaksOfTheLaneBefore()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = LaneProfiles(cImage)
                   Try
                       ' Lane 1 loses a peak, is quantified, then left; stepping back shows it stored.
                       Dim t As Timer = ClickProfileLater(f, PixelAt(f, 150), 20, MouseButtons.Left)
                       Ui.Click(f.ButtonDensityDelete)
                       t.Stop()
                       ' The first Quantify stores lane 1 with one peak, and the second moves on
                       ' to lane 2.
                       Ui.Click(f.ButtonDensityQuantify)
                       Ui.Click(f.ButtonDensityQuantify)
                       Assert.Equal(2, CInt(Ui.GetValue(f, "iSegBoxIndex")))
                       ' Step returns to lane 1 and shows what was stored for it: one peak,
                       ' baseline 58 to 82.
                       Ui.Click(f.ButtonDensityStep)
                       Assert.Equal(1, CInt(Ui.GetValue(f, "iSegBoxIndex")))
                       Assert.Equal(1, Peaks(f))
                       Assert.Equal(58, RowAt(f, Baseline(f, 1).X1))
                       Assert.Equal(82, RowAt(f, Baseline(f, 1).X2))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveProfileWritesTheLaneRowsAndSums()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = LaneProfiles(cImage)
                   Try
                       Dim cFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-profile-" & Guid.NewGuid().ToString("N") & ".txt")
                       ' The file name is queued before the click, because the save asks for it at
                       ' once.
                       Ui.FileAnswers.Enqueue(cFile)
                       Ui.Click(f.ButtonDensitySaveXY)
                       Dim cLines() As String = IO.File.ReadAllLines(cFile)
                       ' One tab-separated line for each of the 200 profile rows. The first, row
                       ' 21, is white, so its sum is 0.
                       Assert.Equal(200, cLines.Length)
                       Assert.Equal("21" & vbTab & "0", cLines(0))
                       Assert.Equal("70" & vbTab & CStr(31 * 200), cLines(49))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DensityHelpOpensTheDensityProfilePage()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = LaneProfiles(cImage)
                   Try
                       Dim cTitle As String = Nothing
                       Dim t As Timer = AnswerModal(Function(frm As Form)
                                                        ' Only a formGelHelp whose title contains " - Help"
                                                        ' is taken. Its title is recorded before it closes.
                                                        If Not TypeOf frm Is formGelHelp OrElse Not frm.Text.Contains(" - Help") Then Return False
                                                        cTitle = frm.Text
                                                        frm.Close()
                                                        Return True
                                                    End Function)
                       Ui.Click(f.ButtonDensityHelp)
                       t.Stop()
                       Assert.Equal("Density Profile - Help", cTitle)
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    ' ---------------------------------------------------------------- fits

    <Fact>
    Public Sub ConcentrationStandardsFitTheOtherBoxes()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = AnalyzedSegments(cImage)
                   Try
                       ' Standards for boxes 1 to 3; box 4 from the line through them.
                       Dim dConc() As Double = {31, 19, 13}
                       For i As Integer = 0 To 2
                           WithInputBox(CStr(dConc(i)), Sub() DoubleClickResult(f, 1, i))
                           ' A standard's cell shows its value followed by "*".
                           Assert.Equal(CStr(dConc(i)) & "*", Cell(f, 1, i))
                       Next
                       Dim m, b As Double
                       LineFit({30000, 20000, 12000}, dConc, m, b)
                       ' Slope and intercept are compared at different precisions because they
                       ' differ by orders of magnitude.
                       Assert.Equal(m, CDbl(Ui.GetValue(f, "sConcentrationFXM")), 5)
                       Assert.Equal(b, CDbl(Ui.GetValue(f, "sConcentrationFXB")), 3)
                       Assert.Equal(m * 40000 + b, CDbl(sSegConcentration(4)), 2)
                       ' The computed concentration appears in the grid in general ("G") format.
                       Assert.Equal(sSegConcentration(4).ToString("G"), Cell(f, 1, 3))
                       ' The curve shows over the gel with its equation.
                       Ui.Click(f.ButtonResultsConcent)
                       Assert.True(f.PanelDensityMain.Visible)
                       Assert.True(f.PictureBoxConcentrationLabel.Visible)
                       Assert.StartsWith("Concentration = ", f.LabelCalibrationCurveFX.Text)
                       Ui.Click(f.ButtonResultsConcent)
                       Assert.False(f.PanelDensityMain.Visible)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub MolecularWeightStandardsFitTheOtherBoxesByEachMethod()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = AnalyzedSegments(cImage)
                   Try
                       ' Y positions 35, 45, 55 and 65; standards for the first three.
                       Dim dMW() As Double = {50000, 30000, 20000}
                       For i As Integer = 0 To 2
                           WithInputBox(CStr(dMW(i)), Sub() DoubleClickResult(f, 4, i))
                       Next
                       ' The fit is against the band tops 35, 45 and 55, and box 4 at 65 is
                       ' predicted.
                       Dim x() As Double = {35, 45, 55}
                       Dim methods() As ToolStripMenuItem = {f.mnusubGelPropToLogMW, f.mnusubGelPropToMW, f.mnusubGelPropTo1LogMW, f.mnusubGelPropTo1MW}
                       ' Each method fits a line to the transformed weights: log10 MW, MW, 1 /
                       ' log10 MW or 1 / MW. fromT undoes the transform at the predicted point.
                       Dim toT() As Func(Of Double, Double) = {Function(w) Math.Log10(w), Function(w) w, Function(w) 1 / Math.Log10(w), Function(w) 1 / w}
                       Dim fromT() As Func(Of Double, Double) = {Function(t) 10 ^ t, Function(t) t, Function(t) 10 ^ (1 / t), Function(t) 1 / t}
                       For iMethod As Integer = 0 To 3
                           Ui.Click(methods(iMethod))
                           Assert.Equal(iMethod + 1, iMWCalcMethod)
                           Dim m, b As Double
                           ' For log10: slope -0.0199, intercept 5.388, so y 65 gives 10^4.094,
                           ' about 12400.
                           LineFit(x, dMW.Select(toT(iMethod)).ToArray(), m, b)
                           Dim dExpected As Double = fromT(iMethod)(m * 65 + b)
                           ' The ratio to the expected weight is compared, which scales the
                           ' tolerance to the size of the value.
                           Assert.Equal(1.0, sSegMolWeight(4) / dExpected, 4)
                           Assert.Equal(sSegMolWeight(4).ToString("G"), Cell(f, 4, 3))
                       Next
                       Ui.Click(f.ButtonResultsMW)
                       Assert.True(f.PictureBoxMolWeightLabel.Visible)
                       ' The 1/MW method, clicked last, sets the curve's label.
                       Assert.StartsWith("1/MW = ", f.LabelCalibrationCurveFX.Text)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub RelativeMobilityFromStartAndTrackingDyeAndMolecularWeightsAgainstIt()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = AnalyzedSegments(cImage)
                   Try
                       Dim dMW() As Double = {50000, 30000, 20000}
                       For i As Integer = 0 To 2
                           WithInputBox(CStr(dMW(i)), Sub() DoubleClickResult(f, 4, i))
                       Next
                       ' The column header offers to set start and tracking dye (Yes), on the
                       ' Relative Mobility page of formGelMessages.
                       Dim t As Timer = AnswerModal(Function(frm As Form)
                                                        Dim mf As formGelMessages = TryCast(frm, formGelMessages)
                                                        If mf Is Nothing OrElse Not mf.PanelGelRelativeMobility.Visible Then Return False
                                                        mf.TextBoxGelRelativeMobilityYStart.Text = "15"
                                                        mf.TextBoxGelRelativeMobilityYTracking.Text = "95"
                                                        mf.ButtonGelRelativeMobilityOK.PerformClick()
                                                        Return True
                                                    End Function)
                       ' Clicking column 3's header (row -1) starts the relative mobility setup.
                       ' The Yes passed to Ui.Run accepts its prompt, and this timer fills in the
                       ' page that follows.
                       Ui.Invoke(f, "GridGelResults_CellMouseClick", f.GridGelResults, New DataGridViewCellMouseEventArgs(3, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                       t.Stop()
                       ' Rf = (y - start) / (tracking - start) = (y - 15) / 80: 0.25, 0.375, 0.5
                       ' and 0.625 for the four band tops.
                       Dim dRf() As Double = {(35 - 15) / 80.0, (45 - 15) / 80.0, (55 - 15) / 80.0, (65 - 15) / 80.0}
                       For i As Integer = 0 To 3
                           Assert.Equal(dRf(i).ToString("0.0000"), Cell(f, 3, i))
                       Next
                       Assert.True(f.LineShapeRelMobYStart.Visible)
                       Dim m, b As Double
                       ' Weights are fitted as log10 MW against Rf for the three standards, and
                       ' box 4 is predicted at Rf 0.625.
                       LineFit(dRf.Take(3).ToArray(), dMW.Select(Function(w) Math.Log10(w)).ToArray(), m, b)
                       Assert.Equal(1.0, sSegMolWeight(4) / 10 ^ (m * dRf(3) + b), 4)
                       ' Dragging box 4's Y position line down gives it a new mobility and weight.
                       Dim line4 As Microsoft.VisualBasic.PowerPacks.LineShape = CType(Ui.GetValue(f, "LineShapeSegBox"), Microsoft.VisualBasic.PowerPacks.LineShape())(4)
                       Dim iX As Integer = (line4.X1 + line4.X2) \ 2, iY As Integer = line4.Y1
                       Dim pb As PictureBox = f.PictureBoxGelMain
                       Ui.Invoke(pb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, iX, iY, 0))
                       ' The drag goes 20 picture pixels down, so box 4's y position must pass 65,
                       ' and its Rf and weight follow from the new value.
                       Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, iX, iY + 20, 0))
                       Ui.Invoke(pb, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, iX, iY + 20, 0))
                       Dim dY4 As Double = sSegYPosition(4)
                       Assert.True(dY4 > 65)
                       Dim dRf4 As Double = (dY4 - 15) / 80
                       Assert.Equal(dRf4.ToString("0.0000"), Cell(f, 3, 3))
                       Assert.Equal(1.0, sSegMolWeight(4) / 10 ^ (m * dRf4 + b), 4)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub, DialogResult.Yes)
    End Sub

    ''' <summary>
    ''' Draws the calibration regions the program asks for when it opens (one per tick, each
    ''' answered with its value in the InputBox, if one opens), then presses Enter.
    ''' </summary>
    Private Shared Function DrawRegionsLater(ByVal regions As Integer(,), ByVal cValues() As String) As Timer
        ' k counts regions drawn and bBusy blocks re-entry. The InputBox runs its own message
        ' loop, so this timer can tick again before the previous tick is over.
        Dim k As Integer = 0
        Dim bBusy As Boolean = False
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim f As formGel = Application.OpenForms.OfType(Of formGel)().FirstOrDefault()
                               ' The timer acts only while a formGel is open in background-setting
                               ' mode at progress 5.
                               If bBusy OrElse f Is Nothing OrElse iGelProgressFlag <> 5 OrElse Not CBool(Ui.GetValue(f, "bSetBackgroundFlag")) Then Exit Sub
                               bBusy = True
                               If k <= regions.GetUpperBound(0) Then
                                   Dim cValue As String = If(cValues Is Nothing, Nothing, cValues(k))
                                   Dim tAnswer As Timer = Nothing
                                   If cValue IsNot Nothing Then
                                       tAnswer = AnswerModal(Function(frm As Form)
                                                                 ' formGel itself is passed over, so only the value
                                                                 ' dialog opened by the drag is answered.
                                                                 If TypeOf frm Is formGel Then Return False
                                                                 Dim tb As TextBox = AllControls(frm).OfType(Of TextBox)().FirstOrDefault()
                                                                 If tb Is Nothing Then Return False
                                                                 tb.Text = cValue
                                                                 frm.DialogResult = DialogResult.OK
                                                                 AllControls(frm).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                                                 Return True
                                                             End Function)
                                   End If
                                   ' The drag opens the value InputBox, if any, and returns after
                                   ' it has been answered. The answer timer is then stopped.
                                   DragOnGel(f, regions(k, 0), regions(k, 1), regions(k, 2), regions(k, 3))
                                   If tAnswer IsNot Nothing Then tAnswer.Stop()
                                   k += 1
                               Else
                                   t.Stop()
                                   ' With every region drawn, the timer stops and Enter ends the
                                   ' calibration.
                                   Ui.Invoke(f, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                               End If
                               bBusy = False
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Drags with the left button on the main picture, from (x1, y1) to (x2, y2) in image pixels.</summary>
    Private Shared Sub DragOnGel(ByVal f As formGel, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Dim pb As PictureBox = f.PictureBoxGelMain
        Dim sScale As Double = iPanelWidth / iImageWidth
        Dim iShiftX As Integer = CInt(Ui.GetValue(f, "iShiftPixelX"))
        Dim iShiftY As Integer = CInt(Ui.GetValue(f, "iShiftPixelY"))
        ' Ceiling is used here instead of DrawBox's rounding. Nothing is asserted, since no box is
        ' added during calibration.
        Dim ptA As New Point(CInt(Math.Ceiling(x1 * sScale)) + iShiftX, CInt(Math.Ceiling(y1 * sScale)) + iShiftY)
        Dim ptB As New Point(CInt(Math.Ceiling(x2 * sScale)) + iShiftX, CInt(Math.Ceiling(y2 * sScale)) + iShiftY)
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, ptA.X, ptA.Y, 0))
        Ui.Invoke(pb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, ptA.X, ptA.Y, 0))
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, (ptA.X + ptB.X) \ 2, (ptA.Y + ptB.Y) \ 2, 0))
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, ptB.X, ptB.Y, 0))
        Ui.Invoke(pb, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, ptB.X, ptB.Y, 0))
    End Sub

    ' Four uniform patches of band darkness 20, 80, 150 and 230, 30x30 pixels each.
    Private Shared ReadOnly CalibrationPatches As Integer(,) = {{20, 120, 30, 30, 20}, {70, 120, 30, 30, 80}, {120, 120, 30, 30, 150}, {170, 120, 30, 30, 230}}

    <Fact>
    Public Sub ImageCalibrationRegionsFitAQuadraticThatTheAnalysisUses()
        Ui.Run(Sub()
                   Dim cImage As String = MakeBandImage(300, 200, CalibrationPatches)
                   Dim x() As Double = {20, 80, 150, 230}
                   ' Calibrated values for each patch darkness: 20 to 0, 80 to 70, 150 to 160 and
                   ' 230 to 250.
                   Dim y() As Double = {0, 70, 160, 250}
                   Dim t As Timer = DrawRegionsLater({{25, 125, 40, 140}, {75, 125, 90, 140}, {125, 125, 140, 140}, {175, 125, 190, 140}}, y.Select(Function(v) CStr(v)).ToArray())
                   ' Background correction 6 is the quadratic intensity calibration; the regions
                   ' are drawn while the gel opens.
                   Dim f As formGel = OpenGel(cImage, 2, 6)
                   t.Stop()
                   Try
                       Assert.Equal(4, CInt(Ui.GetValue(f, "iCalibPixelN")))
                       ' The quadratic by hand: normal equations solved by elimination.
                       Dim a(2, 3) As Double
                       For i As Integer = 0 To 3
                           For r As Integer = 0 To 2
                               For c As Integer = 0 To 2
                                   a(r, c) += x(i) ^ (r + c)
                               Next
                               a(r, 3) += y(i) * x(i) ^ r
                           Next
                       Next
                       ' Forward elimination clears the entries below the diagonal. The
                       ' coefficients are then found back to front: cc, bb, aa.
                       For p As Integer = 0 To 2
                           For r As Integer = p + 1 To 2
                               Dim q As Double = a(r, p) / a(p, p)
                               For c As Integer = p To 3
                                   a(r, c) -= q * a(p, c)
                               Next
                           Next
                       Next
                       Dim cc As Double = a(2, 3) / a(2, 2)
                       Dim bb As Double = (a(1, 3) - a(1, 2) * cc) / a(1, 1)
                       Dim aa As Double = (a(0, 3) - a(0, 1) * bb - a(0, 2) * cc) / a(0, 0)
                       ' Tolerances tighten from aa to cc, following how much smaller each
                       ' higher-order coefficient is.
                       Assert.Equal(aa, CDbl(sCalibrateLSQA), 2)
                       Assert.Equal(bb, CDbl(sCalibrateLSQB), 4)
                       Assert.Equal(cc, CDbl(sCalibrateLSQC), 6)
                       Assert.True(f.mnuGelSaveIntensityCalibrationData.Available)
                       ' A segment inside the 80 patch reads the calibrated value for each pixel.
                       DrawBox(f, 72, 122, 97, 147)
                       Ui.Click(f.ButtonGelAnalyze)
                       Ui.Pump(100)
                       ' Each pixel in the 80 patch reads the fit's value at 80, rounded by CInt.
                       ' The box reads 25 x 25 = 625 pixels.
                       Dim iValue As Integer = CInt(aa + bb * 80 + cc * 80 * 80)
                       Assert.Equal(CSng(625 * iValue), sSegPixelTotalAdj(1))
                       AssertNoErrors()
                   Finally
                       ' The correction mode goes back to 1 so later tests open with no
                       ' calibration.
                       iGelBackCorrection = 1
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundCalibrationStretchesTheBackgroundToZero()
        Ui.Run(Sub()
                   Dim cImage As String = MakeBandImage(300, 200, CalibrationPatches)
                   ' One region on the patch of 20: 20 goes to 0 and full scale stays at 255.
                   Dim t As Timer = DrawRegionsLater({{25, 125, 40, 140}}, Nothing)
                   Dim f As formGel = OpenGel(cImage, 2, 5)
                   t.Stop()
                   Try
                       Assert.Equal(1, CInt(Ui.GetValue(f, "iCalibPixelN")))
                       ' One region at 20 stretches 20 to 0 and keeps 255: B = 255 / 235 and A =
                       ' -20 * 255 / 235, about -21.70, so A + B * 255 = 255.
                       Assert.Equal(255.0 / 235.0, CDbl(sCalibrateLSQB), 4)
                       Assert.Equal(-20 * 255.0 / 235.0, CDbl(sCalibrateLSQA), 3)
                       Assert.Equal(0.0!, sCalibrateLSQC)
                       AssertNoErrors()
                   Finally
                       iGelBackCorrection = 1
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationSavedToAFileIsLoadedBackWhenAGelOpensWithTheCalibFile()
        Ui.Run(Sub()
                   Dim cImage As String = MakeBandImage(300, 200, CalibrationPatches)
                   ' The calibration file goes in the harness's temp folder, under a fixed name.
                   Dim cFile As String = IO.Path.Combine(Ui.TempDir, "unscanit-calib.txt")
                   Dim t As Timer = DrawRegionsLater({{25, 125, 40, 140}, {75, 125, 90, 140}, {125, 125, 140, 140}, {175, 125, 190, 140}}, {"0", "70", "160", "250"})
                   ' Saved from the menu of formGel open as a dialog: no window may stay open over it.
                   Dim cLeft As String = Nothing
                   Dim f As formGel = OpenGel(cImage, 2, 6, Function(fg As formGel)
                                                                ' Saving waits until the region timer has stopped
                                                                ' and background setting is over, so the calibration
                                                                ' is complete.
                                                                If t.Enabled OrElse CBool(Ui.GetValue(fg, "bSetBackgroundFlag")) Then Return False
                                                                KeyboardFocusOn(fg)
                                                                Ui.FileAnswers.Enqueue(cFile)
                                                                Ui.Click(fg.mnuGelSaveIntensityCalibrationData)
                                                                Ui.Pump(200)
                                                                ' Records the titles of any other visible forms,
                                                                ' then formGel's Enabled. "|True" means nothing is
                                                                ' left open over it and it still takes input.
                                                                cLeft = String.Join("|", Application.OpenForms.Cast(Of Form)().Where(Function(fm) fm.Visible AndAlso fm IsNot fg).Select(Function(fm) fm.Text)) & "|" & fg.Enabled
                                                                Return True
                                                            End Function)
                   ' The coefficients are copied before the close, for comparison after reloading.
                   Dim sA As Single = sCalibrateLSQA, sB As Single = sCalibrateLSQB, sC As Single = sCalibrateLSQC
                   Try
                       Assert.NotEqual(0.0!, sC)
                       Assert.True(IO.File.Exists(cFile))
                       Assert.Equal("|True", cLeft)
                   Finally
                       CloseGel(f)
                   End Try
                   ' The globals are zeroed so the reload must restore them from the file.
                   sCalibrateLSQA = 0 : sCalibrateLSQB = 0 : sCalibrateLSQC = 0
                   ' Background correction 7 reads the coefficients from the Calib File as the gel opens.
                   Ui.FileAnswers.Enqueue(cFile)
                   f = OpenGel(cImage, 2, 7)
                   Try
                       ' An empty queue shows the opening gel asked for the queued calibration
                       ' file.
                       Assert.Equal(0, Ui.FileAnswers.Count)
                       ' The file holds each coefficient to the seven digits a Single prints.
                       Assert.Equal(1.0, sCalibrateLSQA / sA, 6)
                       Assert.Equal(1.0, sCalibrateLSQB / sB, 6)
                       Assert.Equal(1.0, sCalibrateLSQC / sC, 6)
                       AssertNoErrors()
                   Finally
                       iGelBackCorrection = 1
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ResultsToClipboardCopiesTheSelectedGridWithItsHeaders()
        Ui.Run(Sub()
                   Dim cImage As String = Nothing
                   Dim f As formGel = AnalyzedSegments(cImage)
                   Try
                       Clipboard.Clear()
                       Dim lSeen As New List(Of String)
                       ' formSave shows the results on its copy page; select all and press Copy.
                       Dim t As Timer = AnswerModal(Function(frm As Form)
                                                        Dim fs As formSave = TryCast(frm, formSave)
                                                        ' The callback waits for the copy page with rows
                                                        ' filled and a default cursor, so the grid has
                                                        ' finished loading before everything is selected.
                                                        If fs Is Nothing OrElse fs.Text <> "Copy gel Data to Clipboard" OrElse fs.DataGridViewGel.RowCount = 0 OrElse fs.Cursor IsNot Cursors.Default Then Return False
                                                        fs.DataGridViewGel.SelectAll()
                                                        lSeen.Add("rows " & fs.DataGridViewGel.RowCount)
                                                        Ui.Click(fs.ButtonViewGelCopy)
                                                        Return True
                                                    End Function)
                       Ui.Click(f.ButtonResultsSaveClip)
                       t.Stop()
                       ' The single entry shows Copy was pressed once, with all four result rows.
                       Assert.Equal({"rows 4"}, lSeen)
                       Dim cText As String = Clipboard.GetText()
                       ' The clipboard text starts with the tab-separated header row, followed by
                       ' each box total.
                       Assert.StartsWith("Segment" & vbTab & "Pixel Total", cText)
                       For i As Integer = 0 To 3
                           Assert.Contains(CStr(200 * SegmentBands(i, 4)), cText)
                       Next
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

End Class
