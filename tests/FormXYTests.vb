' Jobs of Digitize Graph (formXY), run through formXY's own handlers. The XY edition is taken past
' its licence check (full XY edition flags, or the demo edition after its passcode page, on an own
' image the test draws); where formXYSetup opens, the test closes it with the globals its OK sets.
Imports unscanit_7
Imports unscanit_7.modGlobals

''' <summary>
''' Tests share the modGlobals globals and one formXY per open, so each test begins with SetEdition
''' or OpenXY to put the globals back to known values and ends with CloseXY. State left behind by
''' one test would otherwise leak into the next.
''' </summary>
Public Class FormXYTests

    ''' <summary>Values typed, one each, into the InputBoxes that open while a test runs.</summary>
    Private Shared ReadOnly qInputs As New Queue(Of String)

    ''' <summary>A test graph the test draws: white, black axes from (20,130), a gray grid line.</summary>
    Private Shared Function MakeGraphImage(Optional ByVal iWidth As Integer = 200, Optional ByVal iHeight As Integer = 150, Optional ByVal cName As String = Nothing) As String
        ' Each image gets its own GUID-named folder, so tests that pass the same cName (graph.bmp,
        ' graph.png) never write over each other's files.
        Dim cDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-xy-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(cDir)
        Dim cPath As String = IO.Path.Combine(cDir, If(cName, "graph.png"))
        ' With the defaults (200 x 150), the x axis runs along row 130 from x 20 to 190, the y
        ' axis runs down column 20 from row 10 to 130, and the gray line lies on row 80. Tests
        ' click and drag against exactly these pixels.
        Using bmp As New Bitmap(iWidth, iHeight, Imaging.PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.DrawLine(Pens.Black, 20, 130, iWidth - 10, 130)
                g.DrawLine(Pens.Black, 20, 10, 20, 130)
                g.DrawLine(Pens.Gray, 20, 80, iWidth - 10, 80)
            End Using
            ' The file format follows the extension: .tif gives TIFF, .bmp gives BMP, and anything
            ' else, including the default graph.png, gives PNG.
            bmp.Save(cPath, If(cPath.EndsWith(".tif"), Imaging.ImageFormat.Tiff, If(cPath.EndsWith(".bmp"), Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png)))
        End Using
        Return cPath
    End Function

    Private Shared Function Tutorial() As formFloating
        Return CType(Ui.GetValue(MyForms(), "formFloating"), formFloating)
    End Function

    ''' <summary>The full XY edition past its licence check, with the setup formXYSetup's OK leaves.</summary>
    Private Shared Sub SetEdition(ByVal iModeValue As Integer, ByVal iModeType As Integer)
        ' SetDefaultValues runs first so that every assignment below overrides what it sets, not
        ' the other way round.
        Ui.Invoke(Ui.GetValue(MyForms(), "formMain"), "SetDefaultValues")
        cProductKey = "XY" : bDemo = False : bAnnualFlag = False
        ' The mode pair picks the digitizing mode. The default 9, 4 in OpenXY gives the Tablet
        ' title checked in the first test, 10, 5 gives the polar icons, and 1, 1 gives Standard
        ' Line.
        iXYScanModeValue = iModeValue : iXYScanModeType = iModeType
        iXYManualMethod = 1 : iXYGridFilter = 1 : iXYColorType = 3 : iXYScaleType = 1 : iXYAngleUnits = 1
        iXYPointMethod = 1 : iXYLineSide = 1 : iXYLineDirection = 1 : iXYViewType = 1 : iXYImageColorTypeTemp = 0
        iXYAutoIncrements = 2 : iXYResolution = 1 : iXYSpeed = 2 : iShowLoop = 0
        ' The window is fixed at 1000 x 760 at the screen's top left, so panel sizes and scroll
        ' positions come out the same on each run.
        iWindowLeft = 0 : iWindowTop = 0 : iWindowWidth = 1000 : iWindowHeight = 760 : iWindowState = 0
        ' iXYNum = 0 starts the test with no digitized points, and iCancelFlag = 0 means no setup
        ' page counts as cancelled.
        iCancelFlag = 0 : iXYDemoImage = 0 : iXYNum = 0 : iXYNumOld = 0
    End Sub

    ''' <summary>Opens formXY (its default instance) as Return to Current Graph does, setup pages bypassed.</summary>
    Private Shared Function OpenXY(Optional ByVal iModeValue As Integer = 9, Optional ByVal iModeType As Integer = 4, Optional ByVal cImage As String = Nothing, Optional ByVal iDemoImage As Integer = 0) As formXY
        SetEdition(iModeValue, iModeType)
        ' A demo sample image opens in the demo edition.
        If iDemoImage > 0 Then bDemo = True : iXYDemoImage = iDemoImage
        ' iBypass = 1 is what skips the setup pages. The two tests that need those pages set it to
        ' 0 themselves and do not use OpenXY.
        cDigMode = "R" : cFileType = "D" : cFileType2 = "D" : iBypass = 1
        cImageNameXY = If(cImage, MakeGraphImage())
        Dim f As formXY = CType(Ui.GetValue(MyForms(), "formXY"), formXY)
        ' ResetXYVariables runs before Show so the form opens on cleared digitizing state rather
        ' than on values from an earlier test.
        Ui.Invoke(f, "ResetXYVariables")
        f.Show()
        Ui.Pump(600)
        Return f
    End Function

    Private Shared Sub CloseXY(ByVal f As formXY)
        ' iLocalExit is set to 1 before Dispose, the same value the tutorial test sets before it
        ' hides formXY to leave its dialog loop.
        Ui.SetValue(f, "iLocalExit", 1)
        ' The tutorial window is closed only when formXY holds one. Otherwise it would stay open
        ' into the next test.
        If Ui.GetValue(f, "formTutorial") IsNot Nothing Then Tutorial().Close()
        ' The formXY slot is emptied before Dispose, so the next OpenXY or lookup of formXY does
        ' not get this disposed form back.
        Ui.SetValue(MyForms(), "formXY", Nothing)
        f.Dispose()
        iXYNum = 0
        qInputs.Clear()
    End Sub

    ''' <summary>
    ''' Answers the modal windows formXY opens: an InputBox gets the next value of qInputs, any other
    ''' of the program's modal forms is handed to act (which must close it).
    ''' </summary>
    Private Shared Function AnswerModals(Optional ByVal act As Action(Of Form) = Nothing) As Timer
        ' A Windows Forms timer ticks on the UI thread, so its ticks still run while a modal
        ' window's own loop blocks the test's call. That is how this timer can answer windows the
        ' call under test opened.
        Dim t As New Timer With {.Interval = 60}
        Dim bBusy As Boolean = False
        AddHandler t.Tick, Sub()
                               ' bBusy blocks re-entry: answering a box or running act can pump
                               ' messages, and a nested tick must not handle the same window a
                               ' second time.
                               If bBusy Then Exit Sub
                               bBusy = True
                               ' The open forms are copied to an array first, because answering a
                               ' form closes it and changes Application.OpenForms during the loop.
                               For Each fm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If Not fm.Modal OrElse Not fm.Visible Then Continue For
                                   ' Only a window whose type is exactly Form, with a TextBox, is
                                   ' filled in as an InputBox. The program's own forms are
                                   ' subclasses and go to act instead.
                                   If fm.GetType() Is GetType(Form) Then
                                       Dim tb As TextBox = fm.Controls.OfType(Of TextBox)().FirstOrDefault()
                                       ' With an empty queue the box is left open, so a test that
                                       ' enqueues too few values waits at that box instead of
                                       ' answering it with a wrong value.
                                       If tb IsNot Nothing AndAlso qInputs.Count > 0 Then
                                           tb.Text = qInputs.Dequeue()
                                           ' The answered title and text are recorded in
                                           ' Ui.Answered, the same list the assertions and
                                           ' AssertNoError search afterwards.
                                           Ui.Answered.Add("InputBox|" & fm.Text & "|" & tb.Text)
                                           fm.DialogResult = DialogResult.OK
                                       End If
                                   ElseIf act IsNot Nothing AndAlso Not TypeOf fm Is formXY AndAlso Not fm.GetType().Name.Contains("MessageBox") AndAlso fm.GetType().Name <> "DialogForm" Then
                                       act(fm)
                                   End If
                               Next
                               bBusy = False
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Runs the steps one per tick while formXY waits in one of its loops (manual digitizing).</summary>
    Private Shared Function RunSteps(ByVal fnReady As Func(Of Boolean), ByVal ParamArray steps() As Action) As Timer
        Dim q As New Queue(Of Action)(steps)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               ' The timer stops itself once the queue is empty, so a finished
                               ' RunSteps needs no Stop from the caller. The caller still stops it
                               ' in case some steps never ran.
                               If q.Count = 0 Then t.Stop() : Exit Sub
                               ' A step waits while fnReady is false. In DigitizeByClicks that
                               ' means no click is sent until formXY's Digitize button reads
                               ' Digitize Point.
                               If Not fnReady() Then Exit Sub
                               ' Only one step runs per tick, so each click is handled by formXY
                               ' before the next one arrives.
                               q.Dequeue()()
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Drags a setup icon with the left button by its own mouse handlers so its hot spot lands on image pixel (x, y) (100% view).</summary>
    Private Shared Sub DragIcon(ByVal f As formXY, ByVal pbIcon As PictureBox, ByVal x As Integer, ByVal y As Integer)
        ' The drag is computed for the icon's hot spot, not its corner. For an icon at Left 100
        ' with hot spot X 8 and a target x of 20, dx = 20 - 108 = -88.
        Dim ptHot As Point = f.PBIconHotSpot(pbIcon)
        Dim dx As Integer = x - (pbIcon.Left + ptHot.X)
        Dim dy As Integer = y - (pbIcon.Top + ptHot.Y)
        ' The icon is grabbed at (5, 5) in its own coordinates, and each later move is given
        ' relative to that same grab point.
        Ui.Invoke(pbIcon, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        ' The distance is split into two moves, dx \ 2 and then dx - dx \ 2, which always add up
        ' to dx. For dx = 7 the moves are 3 and 4, and for dx = -7 they are -3 and -4, since \
        ' truncates toward zero.
        Ui.Invoke(pbIcon, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5 + dx \ 2, 5 + dy \ 2, 0))
        Ui.Invoke(pbIcon, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5 + dx - dx \ 2, 5 + dy - dy \ 2, 0))
        ' The mouse-up at the grab point is the drop. In SetAxes and the polar test this drop is
        ' where the value InputBox opens.
        Ui.Invoke(pbIcon, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Ui.Pump(50)
    End Sub

    ''' <summary>Switches to the 100% view (image pixel = panel pixel) and drags the four axis icons, typing their values.</summary>
    Private Shared Sub SetAxes(ByVal f As formXY, ByVal ptXmin As Point, ByVal ptXmax As Point, ByVal ptYmin As Point, ByVal ptYmax As Point, ByVal ParamArray cValues() As String)
        ' The 100% view is chosen first, so image pixel coordinates can be used directly as
        ' picture coordinates in DragIcon.
        Ui.Click(f.tbrXYView100)
        For Each c As String In cValues
            ' Values are queued before any drag, in the order Xmin, Xmax, Ymin, Ymax, which is the
            ' order the icons are dropped below.
            qInputs.Enqueue(c)
        Next
        Dim t As Timer = AnswerModals()
        Try
            DragIcon(f, f.IconXmin, ptXmin.X, ptXmin.Y)
            DragIcon(f, f.IconXmax, ptXmax.X, ptXmax.Y)
            DragIcon(f, f.IconYmin, ptYmin.X, ptYmin.Y)
            DragIcon(f, f.IconYmax, ptYmax.X, ptYmax.Y)
        Finally
            ' The answering timer is stopped even when a drag throws, so it cannot go on answering
            ' windows in a later test.
            t.Stop()
        End Try
    End Sub

    ''' <summary>Clicks Digitize and, in manual mode, right-clicks each image pixel given, then leaves manual mode.</summary>
    Private Shared Sub DigitizeByClicks(ByVal f As formXY, ByVal act As Action(Of Form), ByVal ParamArray pts() As Point)
        Dim lSteps As New List(Of Action)
        For Each pt As Point In pts
            ' Each lambda captures its own copy of the point, so every step clicks its own point
            ' rather than the last one in the list.
            Dim ptClick As Point = pt
            ' A right-button MouseDown on the main picture is the digitizing click. It is raised
            ' at image coordinates, which holds because SetAxes left the 100% view on.
            lSteps.Add(Sub() Ui.Invoke(f.PictureBoxXYMain, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, ptClick.X, ptClick.Y, 0)))
        Next
        ' The last step leaves manual mode, which ends formXY's loop and lets the Digitize click
        ' below return.
        lSteps.Add(Sub() Ui.Invoke(f, "mnuXYExitAutoMode_Click", Nothing, EventArgs.Empty))
        Dim tModal As Timer = AnswerModals(act)
        ' Both timers start before the click, because the steps must run while formXY waits in the
        ' manual loop under that click.
        Dim tSteps As Timer = RunSteps(Function() f.ButtonXYDigitize.Text = "Digitize Point", lSteps.ToArray())
        Try
            Ui.Click(f.ButtonXYDigitize)
        Finally
            tSteps.Stop()
            tModal.Stop()
        End Try
        ' iLocalExit is put back to 0 after leaving manual mode, so later actions on the same form
        ' start with it clear. CloseXY sets it to 1 at the end.
        Ui.SetValue(f, "iLocalExit", 0)
    End Sub

    Private Shared Sub AssertNoError()
        ' A test fails if any answered window's record contains general error, even when every
        ' other assertion passes.
        Assert.DoesNotContain(Ui.Answered, Function(a) a.Contains("general error"))
    End Sub

    ' ------------------------------------------------------------------------------------------
    '   Digitize Graph and Return to Current Graph
    ' ------------------------------------------------------------------------------------------

    <Fact>
    Public Sub ReturnToCurrentGraphOpensOwnImageWithMagnifierAndTabletIcons()
        Ui.Run(Sub()
                   ' A BMP stores no resolution (0 dpi here); it opens all the same.
                   Dim f As formXY = OpenXY(cImage:=MakeGraphImage(cName:="graph.bmp"))
                   Try
                       Assert.True(f.Visible)
                       Assert.Equal(200, iImageWidth)
                       Assert.Equal(150, iImageHeight)
                       Dim bmpPixels As Bitmap = CType(Ui.GetValue(f, "bmpGetPixel"), Bitmap)
                       ' Pixel (20, 100) lies on the black y axis (column 20, rows 10 to 130),
                       ' while (100, 100) lies between the gray line on row 80 and the axis on row
                       ' 130, so it is white.
                       Assert.Equal(Color.Black.ToArgb, bmpPixels.GetPixel(20, 100).ToArgb)
                       Assert.Equal(Color.White.ToArgb, bmpPixels.GetPixel(100, 100).ToArgb)
                       Assert.Equal(1, f.ImagemanXYMain.Images.Count)
                       Assert.Contains("Tablet", f.Text)
                       ' The magnifier is centred on the crosshair in the middle of the image.
                       Assert.Equal(New Point(100 - iIMWidthHalf, 75 - iIMHeightHalf), f.ImagemanXYMain.ScrollableOrigin)
                       ' Tablet mode parks the four axis icons inside the picture, hides the rest and names their grid rows.
                       For Each pb As PictureBox In {f.IconXmin, f.IconXmax, f.IconYmin, f.IconYmax}
                           Assert.True(pb.Visible)
                           ' An icon counts as inside the picture when its bottom edge falls
                           ' between 1 and the picture's height.
                           Assert.InRange(pb.Bottom, 1, f.PictureBoxXYMain.ClientSize.Height)
                       Next
                       Assert.False(f.IconColor.Visible)
                       Assert.False(f.IconULim.Visible)
                       Assert.False(f.IconOrigin.Visible)
                       Assert.Equal(5, f.GridXYSetup.RowCount)
                       Assert.Equal("X min", f.GridXYSetup.Rows(0).HeaderCell.Value)
                       ' The five setup rows run X min through Tilt. Tilt is row 4, the row the
                       ' next test reads the angle from.
                       Assert.Equal("Tilt", f.GridXYSetup.Rows(4).HeaderCell.Value)
                       Assert.Contains("Drag Each", f.LabelXYMessageMain.Text)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DemoSampleImageNotTheOriginalIsRefusedByTheDemoCheck()
        Ui.Run(Sub()
                   ' The blank placeholder of sample 3 (an 8-bit BMP with no stored resolution); the
                   ' main window's start-up page, shown again as formXY closes, is just closed.
                   Dim tModal As Timer = AnswerModals(Sub(fm) fm.Close())
                   ' Sample number 3 is claimed for a placeholder file copied beside the test,
                   ' which is not that sample's image, so the demo check refuses it and formXY
                   ' never becomes visible.
                   Dim f As formXY = OpenXY(cImage:=IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Demo-color.bmp"), iDemoImage:=3)
                   tModal.Stop()
                   ' The main window shown again as formXY closes is hidden, so it does not stay
                   ' on screen for later tests.
                   CType(Ui.GetValue(MyForms(), "formMain"), formMain).Hide()
                   Assert.False(f.Visible)
                   CloseXY(f)
               End Sub)
        ' The refusal is proven by its message being recorded with the title Demo Image Error.
        Assert.Contains(Ui.Answered, Function(a) a.StartsWith("Demo Image Error|"))
        AssertNoError()
    End Sub

    <Fact>
    Public Sub DigitizeGraphFromMainMenuOpensChosenImageAfterSetupPages()
        Dim cSeen As String = ""
        Ui.Run(Sub()
                   ' The main window has been through its start-up (splash and start pages) already.
                   SetEdition(1, 1)
                   ' iBypass = 0 makes the setup pages run. iStartup = 1 tells the main window its
                   ' start-up has already happened.
                   iBypass = 0 : iStartup = 1
                   Dim cImage As String = MakeGraphImage()
                   ' This path answers the Open Image File to Digitize dialog that the assertion
                   ' below checks for.
                   Ui.FileAnswers.Enqueue(cImage)
                   Dim fMain As formMain = CType(Ui.GetValue(MyForms(), "formMain"), formMain)
                   Dim tXY As New Timer With {.Interval = 100}
                   AddHandler tXY.Tick, Sub()
                                            Dim f As formXY = CType(Ui.GetValue(MyForms(), "formXY"), formXY)
                                            ' The timer waits until formXY is visible and its
                                            ' iFormXYShown is 1. It then records the title, image
                                            ' size and four icon visibilities, and leaves to the
                                            ' main menu so that mnuMainDigitizeGraph_Click can
                                            ' return.
                                            If f.Visible AndAlso CInt(Ui.GetValue(f, "iFormXYShown")) = 1 Then
                                                tXY.Stop()
                                                cSeen = f.Text & "|" & iImageWidth & "x" & iImageHeight & "|" & f.IconColor.Visible & f.IconULim.Visible & f.IconBegin.Visible & f.IconFlat.Visible
                                                Ui.Invoke(f, "mnuXYExitToMainMenu_Click", Nothing, EventArgs.Empty)
                                            End If
                                        End Sub
                   ' Each setup page is closed with the Standard Line mode its OK would leave; the
                   ' main window's own start-up pages, when it first shows again, are just closed.
                   Dim lSeen As New List(Of Form)
                   Dim tModal As Timer = AnswerModals(Sub(fm)
                                                          ' Each modal is only recorded on the tick it is
                                                          ' first seen, and handled from the next tick on.
                                                          If Not lSeen.Contains(fm) Then lSeen.Add(fm) : Exit Sub
                                                          If TypeOf fm Is formXYSetup Then
                                                              ' These are the globals the setup page's OK would
                                                              ' leave for Standard Line. CloseFormXYSetup then
                                                              ' closes the page as its own code does.
                                                              iXYScanModeValue = 1 : iXYScanModeType = 1 : iCancelFlag = 0
                                                              Ui.Invoke(fm, "CloseFormXYSetup")
                                                          ElseIf TypeOf fm Is formSplash Then
                                                              fm.Close()
                                                          End If
                                                      End Sub)
                   tXY.Start()
                   Try
                       Ui.Invoke(fMain, "mnuMainDigitizeGraph_Click", Nothing, EventArgs.Empty)
                   Finally
                       tXY.Stop()
                       tModal.Stop()
                       fMain.Hide()
                   End Try
                   Assert.Contains(Ui.Answered, Function(a) a.StartsWith("FileDialog|Open Image File to Digitize|"))
                   AssertNoError()
               End Sub)
        ' cSeen is checked after Ui.Run, since it is only filled inside the timer while the menu
        ' handler runs.
        Assert.Contains("Standard Line", cSeen)
        ' The True flags show that Standard Line shows the Color, ULim, Begin and Flat icons,
        ' which tablet mode hides.
        Assert.Contains("|200x150|TrueTrueTrueTrue", cSeen)
    End Sub

    ' ------------------------------------------------------------------------------------------
    '   Axis set-up
    ' ------------------------------------------------------------------------------------------

    <Fact>
    Public Sub AxisIconsDraggedOntoImageTakeValuesTiltAndGridRows()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       ' Xmax is put 4 pixels above the x axis row, so the x axis is tilted. The
                       ' values 0, 10, 0, 5 answer the boxes for Xmin, Xmax, Ymin and Ymax in that
                       ' order.
                       SetAxes(f, New Point(20, 130), New Point(180, 126), New Point(20, 130), New Point(20, 30), "0", "10", "0", "5")
                       Assert.Equal(New Point(20, 130), New Point(iXPosXmin, iYPosXmin))
                       Assert.Equal(New Point(180, 126), New Point(iXPosXmax, iYPosXmax))
                       Assert.Equal(New Point(20, 30), New Point(iXPosYmax, iYPosYmax))
                       Assert.Equal(10.0!, sXValXmax)
                       Assert.Equal(5.0!, sYValYmax)
                       ' The icon's hot spot sits on its pixel, and the crosshair followed it.
                       Dim ptHot As Point = f.PBIconHotSpot(f.IconYmax)
                       Assert.Equal(New Point(20, 30), New Point(f.IconYmax.Left + ptHot.X, f.IconYmax.Top + ptHot.Y))
                       ' Tilt: atan(-4 / 160), shown with its sign turned.
                       Assert.Equal(-1.432, CDbl(sThetaDegrees), 2)
                       Assert.Equal("1.43", CStr(f.GridXYSetup.Item(2, 4).Value))
                       ' Each row lists x and the y counted up from the bottom row, and the value.
                       Assert.Equal("180", CStr(f.GridXYSetup.Item(0, 1).Value))
                       ' Rows are counted up from the bottom row: 150 - 1 - 126 = 23 for Xmax. Row
                       ' 3 (Ymax at pixel row 30) gives 150 - 1 - 30 = 119.
                       Assert.Equal("23", CStr(f.GridXYSetup.Item(1, 1).Value))
                       Assert.Equal("10", CStr(f.GridXYSetup.Item(2, 1).Value))
                       Assert.Equal("119", CStr(f.GridXYSetup.Item(1, 3).Value))
                       Assert.Contains("Click the Digitize Button", f.LabelXYMessageMain.Text)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub IconDraggedBeyondImageKeepsItsPlaceAndValue()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       SetAxes(f, New Point(20, 130), New Point(180, 130), New Point(20, 130), New Point(20, 30), "0", "10", "0", "5")
                       ' Pixel 260 is beyond the 200-wide image, so the drop is refused. Both the
                       ' stored position and the icon's hot spot stay at the earlier 180.
                       DragIcon(f, f.IconXmax, 260, 130)
                       Assert.Equal(New Point(180, 130), New Point(iXPosXmax, iYPosXmax))
                       Dim ptHot As Point = f.PBIconHotSpot(f.IconXmax)
                       Assert.Equal(180, f.IconXmax.Left + ptHot.X)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DragNearPanelEdgeStartsScrollingInThatDirection()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       ' The 4x view makes the picture larger than the panel, so there is room to
                       ' scroll right.
                       Ui.Click(f.tbrXYView4)
                       Ui.Pump(100)
                       Dim pb As PictureBox = f.IconXmin
                       ' "0" answers the value box that the mouse-up at the end of the drag opens.
                       qInputs.Enqueue("0")
                       Dim t As Timer = AnswerModals()
                       Ui.Invoke(pb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                       ' Move the pointer to 3 pixels inside the panel's right edge.
                       Dim ptEdge As Point = f.PanelXYMain.PointToScreen(New Point(f.PanelXYMain.ClientSize.Width - 3, f.PanelXYMain.ClientSize.Height \ 2))
                       Dim ptInIcon As Point = pb.PointToClient(ptEdge)
                       Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, ptInIcon.X, ptInIcon.Y, 0))
                       ' Direction 2 is the value the form records for an edge drag to the right.
                       ' The icon's location is saved when the scroll timer starts.
                       Assert.Equal(2, CInt(Ui.GetValue(f, "iScrollDirection")))
                       Assert.True(f.TimerScrollXY.Enabled)
                       Assert.Equal(pb.Location, CType(Ui.GetValue(f, "ptScrollIconLocation"), Point))
                       Dim iScrollBefore As Integer = f.PanelXYMain.HorizontalScroll.Value
                       ' During the pump the scroll timer ticks, and the horizontal scroll value
                       ' must grow past where it stood before.
                       Ui.Pump(400)
                       Assert.True(f.PanelXYMain.HorizontalScroll.Value > iScrollBefore)
                       Ui.Invoke(pb, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                       t.Stop()
                       ' Releasing the mouse must also stop the scroll timer.
                       Assert.False(f.TimerScrollXY.Enabled)
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    ' ------------------------------------------------------------------------------------------
    '   Manual digitizing and the transform's branches
    ' ------------------------------------------------------------------------------------------

    <Fact>
    Public Sub ManualDigitizingAddsClickedPointsListsThemAndClearsData()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       SetAxes(f, New Point(20, 130), New Point(180, 130), New Point(20, 130), New Point(20, 30), "0", "10", "0", "5")
                       DigitizeByClicks(f, Nothing, New Point(100, 80), New Point(60, 110))
                       Assert.Equal(2, iXYNum)
                       ' x runs from 0 to 10 over 160 pixels (16 per unit), and y runs from 0 to 5
                       ' over 100 pixels (20 per unit). The click (100, 80) gives 80 / 16 = 5 and
                       ' 50 / 20 = 2.5, and (60, 110) gives 40 / 16 = 2.5 and 20 / 20 = 1.
                       Assert.Equal(5.0, sXTT(1), 4)
                       Assert.Equal(2.5, sYTT(1), 4)
                       Assert.Equal(2.5, sXTT(2), 4)
                       Assert.Equal(1.0, sYTT(2), 4)
                       Assert.Equal(2, f.GridXYData.RowCount)
                       Assert.Equal("5", CStr(f.GridXYData.Item(0, 0).Value))
                       Assert.Equal("2.5", CStr(f.GridXYData.Item(1, 0).Value))
                       ' The button reads Digitize again once manual mode has been left.
                       Assert.Equal("Digitize", f.ButtonXYDigitize.Text)

                       ' Clearing the data empties both the point count and the data grid. The
                       ' recorded Clear Data entry shows its confirmation was answered.
                       Ui.Click(f.tbrXYClearCurrentxyData)
                       Assert.Equal(0, iXYNum)
                       Assert.Equal(0, f.GridXYData.RowCount)
                       Assert.Contains(Ui.Answered, Function(a) a.StartsWith("Clear Data"))
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub LogYAxisGivesPowersOfTenAndRedrawsPointsAtTheirPixels()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       ' Scale type 2 is set before SetAxes, so the y values 1 and 100 are taken
                       ' on a log axis.
                       iXYScaleType = 2
                       SetAxes(f, New Point(20, 130), New Point(180, 130), New Point(20, 130), New Point(20, 30), "0", "10", "1", "100")
                       DigitizeByClicks(f, Nothing, New Point(100, 80))
                       Assert.Equal(1, iXYNum)
                       Assert.Equal(5.0, sXTT(1), 3)
                       ' Row 80 is half way from row 130 to row 30, so y = 10 ^ (log 1 + 0.5 *
                       ' (log 100 - log 1)) = 10 ^ 1 = 10.
                       Assert.Equal(10.0, sYTT(1), 2)
                       ' Outside digitizing the values are plain again, and the redraw puts the point back on its pixel.
                       Assert.Equal(1.0!, sYValYmin)
                       f.PBDrawMain()
                       ' PBDrawMain maps the point's values back through the axes to pixels. The
                       ' stored draw position must be the click's own (100, 80).
                       Assert.Equal(100, CInt(Ui.GetValue(f, "iDrawPointX1")))
                       Assert.Equal(80, CInt(Ui.GetValue(f, "iDrawPointY1")))
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub TiltedAxesMeasureAlongAndAcrossTheXAxis()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       ' x axis towards (160, -8) from Xmin, y axis towards (-5, -100): tilted by -2.86 degrees.
                       SetAxes(f, New Point(20, 130), New Point(180, 122), New Point(20, 130), New Point(15, 30), "0", "10", "0", "5")
                       ' The tilt page (formXYMessages) is closed as its Continue leaves it.
                       DigitizeByClicks(f, Sub(fm)
                                               ' iMessageReturnFlag1 = 0 is the value the tilt
                                               ' page's Continue leaves, set before the page is
                                               ' closed.
                                               iMessageReturnFlag1 = 0
                                               fm.Close()
                                           End Sub, New Point(99, 106))
                       Assert.Equal(1, iXYNum)
                       Assert.Equal(5.0, sXTT(1), 2)
                       Assert.Equal(1.0, sYTT(1), 2)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Known points (r = 5) at 20 pixels per unit from the origin (40, 130): off the axes at 36.87
    ''' and 53.13 degrees, or on the 0 and 90 degree axes, where each scale takes the icon with an
    ''' offset along it. The click at (140, 30) is x = 5, y = 5 either way: r = 7.071 at 45 degrees.
    ''' </summary>
    <Theory>
    <InlineData(120, 70, "36.8699", 100, 50, "53.1301")>
    <InlineData(140, 130, "0", 40, 30, "90")>
    Public Sub PolarTabletGivesRadiusAndAngleFromOriginAndTwoKnownPoints(ByVal x1 As Integer, ByVal y1 As Integer, ByVal cAngle1 As String, ByVal x2 As Integer, ByVal y2 As Integer, ByVal cAngle2 As String)
        Ui.Run(Sub()
                   ' Mode 10, 5 shows the origin and two known-point icons in place of the four
                   ' axis icons.
                   Dim f As formXY = OpenXY(10, 5)
                   Try
                       Assert.True(f.IconOrigin.Visible And f.IconRTheta1.Visible And f.IconRTheta2.Visible)
                       Assert.False(f.IconXmin.Visible)
                       Ui.Click(f.tbrXYView100)
                       ' Each known point takes two values, r and then angle, in the order its
                       ' icon is dropped.
                       qInputs.Enqueue("5") : qInputs.Enqueue(cAngle1) : qInputs.Enqueue("5") : qInputs.Enqueue(cAngle2)
                       Dim t As Timer = AnswerModals()
                       Try
                           ' The origin goes to (40, 130). At 20 pixels per unit, (120, 70) lies
                           ' 80 right and 60 up: r = 100 / 20 = 5 at atan(60 / 80) = 36.87
                           ' degrees.
                           DragIcon(f, f.IconOrigin, 40, 130)
                           DragIcon(f, f.IconRTheta1, x1, y1)
                           DragIcon(f, f.IconRTheta2, x2, y2)
                       Finally
                           t.Stop()
                       End Try
                       Assert.Equal(5.0!, sXValRTheta1)
                       ' The first point's radius and the second point's angle must come back as
                       ' typed, proving both boxes of each drop were answered in order.
                       Assert.Equal(CSng(cAngle2), sYValRTheta2)
                       DigitizeByClicks(f, Sub(fm)
                                               iMessageReturnFlag1 = 0
                                               fm.Close()
                                           End Sub, New Point(140, 30))
                       Assert.Equal(1, iXYNum)
                       Assert.Equal(5.0, sXTT(1), 2)
                       ' sXTT and sYTT hold the Cartesian result: (140, 30) is 100 right and 100
                       ' up from the origin, so x = y = 5.
                       Assert.Equal(5.0, sYTT(1), 2)
                       ' The data grid lists r and the angle in degrees.
                       Assert.Equal(7.071, CDbl(f.GridXYData.Item(0, 0).Value), 2)
                       Assert.Equal(45.0, CDbl(f.GridXYData.Item(1, 0).Value), 1)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    ' ------------------------------------------------------------------------------------------
    '   Data out
    ' ------------------------------------------------------------------------------------------

    <Fact>
    Public Sub DataGoesToGraphingScreenClipboardAndFile()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       SetAxes(f, New Point(20, 130), New Point(180, 130), New Point(20, 130), New Point(20, 30), "0", "10", "0", "5")
                       DigitizeByClicks(f, Nothing, New Point(100, 80), New Point(60, 110))
                       Dim lSeen As New List(Of String)
                       Dim tModal As Timer = AnswerModals(Sub(fm)
                                                              ' The graph screen is left once for each point
                                                              ' count, so reopening at the same count is not
                                                              ' answered twice.
                                                              If TypeOf fm Is formGraph AndAlso Not lSeen.Contains("formGraph|" & iXYNum) Then
                                                                  lSeen.Add("formGraph|" & iXYNum)
                                                                  Ui.Invoke(fm, "mnuGraphExitToDigitizingScreen_Click", Nothing, EventArgs.Empty)
                                                              ElseIf TypeOf fm Is formSave AndAlso cSavePage = "CopyXY" AndAlso CType(fm, formSave).DataGridViewXY.RowCount > 0 AndAlso CType(fm, formSave).DataGridViewXY.Cursor Is Cursors.Default Then
                                                                  lSeen.Add("CopyXY rows " & CType(fm, formSave).DataGridViewXY.RowCount)
                                                                  CType(fm, formSave).DataGridViewXY.SelectAll()
                                                                  Ui.Click(CType(fm, formSave).ButtonViewXYCopy)
                                                                  ' The page is closed here only if the copy button
                                                                  ' did not already close it.
                                                                  If fm.Visible Then fm.Close()
                                                              End If
                                                          End Sub)
                       Dim cFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-xy-" & Guid.NewGuid().ToString("N") & ".txt")
                       ' This path answers the save dialog that the To File button opens.
                       Ui.FileAnswers.Enqueue(cFile)
                       Try
                           Ui.Invoke(f, "mnuXYExitToGraphingScreen_Click", Nothing, EventArgs.Empty)
                           Ui.Click(f.tbrXYToClipboard)
                           Ui.Click(f.tbrXYToFile)
                       Finally
                           tModal.Stop()
                       End Try
                       ' Exactly one graph visit at 2 points and one copy of 2 rows must be
                       ' recorded, in that order.
                       Assert.Equal({"formGraph|2", "CopyXY rows 2"}, lSeen)
                       Assert.True(f.Visible)
                       Assert.Equal(2, iXYNum)
                       Assert.Contains("2.5", Clipboard.GetText())
                       Dim cSaved As String = IO.File.ReadAllText(cFile)
                       ' The saved file must contain the point values 5 and 2.5. These are the
                       ' same values the clipboard check looks for.
                       Assert.Contains("5", cSaved)
                       Assert.Contains("2.5", cSaved)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AxisSetupSavedToFileAndLoadedBack()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       SetAxes(f, New Point(20, 130), New Point(180, 130), New Point(20, 130), New Point(20, 30), "0", "10", "0", "5")
                       Dim cFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-xy-" & Guid.NewGuid().ToString("N") & ".axs")
                       Ui.FileAnswers.Enqueue(cFile)
                       Ui.Click(f.mnuXYSaveAxisSetupParameters)
                       Assert.True(IO.File.Exists(cFile))
                       ' Xmax's position and value are zeroed so that the load, not leftover
                       ' state, is what restores 180, 130 and 10.
                       iXPosXmax = 0 : iYPosXmax = 0 : sXValXmax = 0
                       Ui.FileAnswers.Enqueue(cFile)
                       Ui.Click(f.mnuXYLoadAxisSetupParameters)
                       Assert.Equal(New Point(180, 130), New Point(iXPosXmax, iYPosXmax))
                       Assert.Equal(10.0!, sXValXmax)
                       Dim ptHot As Point = f.PBIconHotSpot(f.IconXmax)
                       ' Loading also moves the icon back onto pixel 180 and refills its grid row.
                       Assert.Equal(180, f.IconXmax.Left + ptHot.X)
                       Assert.Equal("180", CStr(f.GridXYSetup.Item(0, 1).Value))
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    ' ------------------------------------------------------------------------------------------
    '   Keyboard, colours, slide, views, resolution, speed
    ' ------------------------------------------------------------------------------------------

    <Fact>
    Public Sub ArrowKeysMoveCrosshairAndHeldIcon()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       Ui.Click(f.tbrXYView100)
                       ' The crosshair is set directly at (50, 50). Right then moves it 1 pixel,
                       ' and Control with Down moves it 10, so (51, 60).
                       imVX = 50 : imVY = 50
                       Ui.Invoke(f, "OnKeyDown", New KeyEventArgs(Keys.Right))
                       Ui.Invoke(f, "OnKeyDown", New KeyEventArgs(Keys.Down Or Keys.Control))
                       Assert.Equal(New Point(51, 60), New Point(imVX, imVY))
                       ' At 100% the vertical crosshair line's Left equals the crosshair's x.
                       Assert.Equal(51, f.LinepbXYPBVert.Left)
                       ' With the mouse held on an icon, the keys move the icon and its grid row.
                       Ui.Invoke(f.IconXmin, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                       ' The crosshair is placed at (40, 120) while the icon is held, so Left
                       ' moves both the icon and its grid row to x 39.
                       imVX = 40 : imVY = 120
                       Ui.Invoke(f, "OnKeyDown", New KeyEventArgs(Keys.Left))
                       Dim ptHot As Point = f.PBIconHotSpot(f.IconXmin)
                       Assert.Equal(New Point(39, 120), New Point(f.IconXmin.Left + ptHot.X, f.IconXmin.Top + ptHot.Y))
                       Assert.Equal("39", CStr(f.GridXYSetup.Item(0, 0).Value))
                       ' The mouse-up drops the icon and opens its value box. "0" answers it, and
                       ' the drop stores (39, 120).
                       qInputs.Enqueue("0")
                       Dim t As Timer = AnswerModals()
                       Try
                           Ui.Invoke(f.IconXmin, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                       Finally
                           t.Stop()
                       End Try
                       Assert.Equal(New Point(39, 120), New Point(iXPosXmin, iYPosXmin))
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ScreenColoursSlideIconsResolutionAndSpeed()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       SetAxes(f, New Point(20, 130), New Point(180, 130), New Point(20, 130), New Point(20, 30), "0", "10", "0", "5")
                       ' The colours page is closed with the red points its OK would store.
                       Dim tModal As Timer = AnswerModals(Sub(fm)
                                                              If cMessagePage = "XYSetColors" Then
                                                                  ' The size strip's leftmost column is size 1.
                                                                  Ui.Invoke(CType(fm, formXYMessages).PictureBoxXYSetColors3, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 5, 0))
                                                                  ' iXYPointColor 12 is stored as the colours page's
                                                                  ' OK would store it. The brush check below then
                                                                  ' expects red.
                                                                  iXYPointColor = 12
                                                                  fm.Close()
                                                              ElseIf cMessagePage = "XYSlideIcons" Then
                                                                  ' The mouse-down at (130, 100) on the slide panel,
                                                                  ' followed by Done, moves all axis icons 10 pixels
                                                                  ' right: Xmin from 20 to 30 and Xmax from 180 to
                                                                  ' 190.
                                                                  Ui.Invoke(CType(fm, formXYMessages).PanelXYSlideIcons, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 130, 100, 0))
                                                                  Ui.Click(CType(fm, formXYMessages).ButtonXYSlideIconsDone)
                                                              End If
                                                          End Sub)
                       Try
                           Ui.Click(f.mnuXYSetScreenColors)
                           Ui.Click(f.mnuXYSlideAllAxisSetupIcons)
                       Finally
                           tModal.Stop()
                       End Try
                       Dim xyBrush As SolidBrush = CType(Ui.GetValue(f, "xyBrush"), SolidBrush)
                       Assert.Equal(Color.Red.ToArgb(), xyBrush.Color.ToArgb())
                       Assert.Equal(1, iXYPointSize)
                       Assert.Equal(1.0!, CType(Ui.GetValue(f, "xyPen"), Pen).Width)
                       Assert.Equal(New Point(30, 130), New Point(iXPosXmin, iYPosXmin))
                       Assert.Equal(190, iXPosXmax)
                       Dim ptHot As Point = f.PBIconHotSpot(f.IconXmin)
                       Assert.Equal(30, f.IconXmin.Left + ptHot.X)

                       ' The resolution menu item and speed button set iXYResolution and iXYSpeed
                       ' to their own numbers.
                       Ui.Click(f.mnusubXYScannerUnit5)
                       Assert.Equal(5, iXYResolution)
                       Ui.Click(f.tbrXYSpeed4)
                       Assert.Equal(4, iXYSpeed)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewMenusResizePictureAndKeepIconsOnTheImage()
        Ui.Run(Sub()
                   Dim f As formXY = OpenXY()
                   Try
                       Dim iPanelW As Integer = f.PanelXYMain.ClientSize.Width
                       Dim iPanelH As Integer = f.PanelXYMain.ClientSize.Height
                       Dim iFit As Integer = f.PictureBoxXYMain.Width
                       ' In the fit view the picture fills the panel in width or in height,
                       ' whichever the image's shape allows.
                       Assert.True(iFit = iPanelW Or f.PictureBoxXYMain.Height = iPanelH)
                       For Each v As Object() In {New Object() {f.tbrXYView2, 2}, New Object() {f.tbrXYView4, 4}, New Object() {f.tbrXYView8, 8}}
                           Ui.Click(v(0))
                           ' Views 2, 4 and 8 widen the picture to that multiple of the fit width.
                           ' iPanelWidth follows the picture's client width each time.
                           Assert.Equal(iFit * CInt(v(1)), f.PictureBoxXYMain.Width)
                           Assert.Equal(f.PictureBoxXYMain.ClientSize.Width, iPanelWidth)
                           Assert.InRange(f.IconYmax.Bottom, 1, f.PictureBoxXYMain.ClientSize.Height)
                       Next
                       Ui.Click(f.tbrXYView100)
                       ' At 100% the picture's client size is the image's own 200 x 150.
                       Assert.Equal(New Size(200, 150), f.PictureBoxXYMain.ClientSize)
                       Ui.Click(f.tbrXYView0)
                       ' View 0 docks the picture to fill the whole panel, whatever the image's
                       ' shape.
                       Assert.Equal(DockStyle.Fill, f.PictureBoxXYMain.Dock)
                       Assert.Equal(f.PanelXYMain.ClientSize, f.PictureBoxXYMain.ClientSize)
                       Assert.InRange(f.IconYmax.Bottom, 1, f.PictureBoxXYMain.ClientSize.Height)
                       Ui.Click(f.tbrXYView1)
                       ' View 1 returns to the fit width measured at the start and records view
                       ' type 1.
                       Assert.Equal(iFit, f.PictureBoxXYMain.Width)
                       Assert.Equal(1, iXYViewType)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

    ' ------------------------------------------------------------------------------------------
    '   Tutorial window
    ' ------------------------------------------------------------------------------------------

    <Fact>
    Public Sub DemoTutorialBesideFormXYStepsThroughIconsAndShowMeAll()
        Ui.Run(Sub()
                   ' The demo edition after its passcode page, on the user's own image.
                   SetEdition(9, 4)
                   bDemo = True : iBypass = 0
                   cDigMode = "D" : cFileType = "D" : cFileType2 = "D"
                   Dim cImage As String = MakeGraphImage()
                   Ui.FileAnswers.Enqueue(cImage)
                   Dim f As formXY = CType(Ui.GetValue(MyForms(), "formXY"), formXY)
                   ' The sample page is answered with the own-image button and OK; the setup pages
                   ' and the passcode page are closed with the tablet mode and no cancel.
                   Dim lSeen As New List(Of Form)
                   Dim tModal As Timer = AnswerModals(Sub(fm)
                                                          ' Only setup pages are handled here. The InputBox
                                                          ' branch of AnswerModals still answers the value
                                                          ' boxes the checks later queue.
                                                          If Not TypeOf fm Is formXYSetup Then Exit Sub
                                                          If Not lSeen.Contains(fm) Then lSeen.Add(fm) : Exit Sub
                                                          If cSetupPage = "XYDemoSetup" Then
                                                              ' While the demo setup page shows some other title,
                                                              ' it is left alone until it shows Sample Graph
                                                              ' Image.
                                                              If fm.Text <> "Sample Graph Image" Then Exit Sub
                                                              ' Button 6 picks the user's own image, which is then
                                                              ' taken from the queued file answer.
                                                              Ui.Click(CType(fm, formXYSetup).ButtonXYDemoSetup6)
                                                              Ui.Click(CType(fm, formXYSetup).ButtonXYDemoSetupOK)
                                                          Else
                                                              ' Every other setup page, the passcode page
                                                              ' included, is closed with tablet mode 9, 4 and no
                                                              ' cancel.
                                                              iXYScanModeValue = 9 : iXYScanModeType = 4 : iCancelFlag = 0
                                                              Ui.Invoke(fm, "CloseFormXYSetup")
                                                          End If
                                                      End Sub)
                   ' formXY opens as a dialog, as formMain opens it. The checks run in its loop, at
                   ' the second idle moment after the tutorial became formXY's (the first is the
                   ' tutorial's own).
                   Dim iIdle As Integer = 0
                   Dim errCheck As Exception = Nothing
                   Dim checks As EventHandler = Nothing
                   checks = Sub(sender, e)
                                ' Idle moments are counted only once the tutorial's owner is
                                ' formXY. Before then the tutorial belongs to another window.
                                If Tutorial().Owner IsNot f Then Exit Sub
                                iIdle += 1
                                If iIdle < 2 Then Exit Sub
                                ' The handler removes itself first, so the checks run only once
                                ' even though the checks themselves cause further idle moments.
                                RemoveHandler Application.Idle, checks
                                Try
                                    CheckTutorialBesideFormXY(f)
                                Catch ex As Exception
                                    ' A failure is stored rather than thrown, because here it
                                    ' would be raised inside formXY's dialog loop. It is thrown
                                    ' after ShowDialog returns.
                                    errCheck = ex
                                End Try
                                Ui.SetValue(f, "iLocalExit", 1)
                                ' iLocalExit = 1 and then hiding the dialog let ShowDialog return.
                                f.Hide()
                            End Sub
                   AddHandler Application.Idle, checks
                   Try
                       ' formXY is shown as a dialog, as the main window opens it, so its loop is
                       ' the one the idle handler runs in.
                       f.ShowDialog()
                   Finally
                       RemoveHandler Application.Idle, checks
                       tModal.Stop()
                       CloseXY(f)
                   End Try
                   If errCheck IsNot Nothing Then Throw errCheck
               End Sub)
    End Sub

    Private Shared Sub CheckTutorialBesideFormXY(ByVal f As formXY)
        Dim fTut As formFloating = Tutorial()
        Assert.True(fTut.Visible, "visible")
        Assert.Equal("Demo Graph Tutorial", fTut.Text)
        ' On the screen, where the mouse reaches it, beside the form (right of it when it fits,
        ' else left, else at the screen's right edge).
        Assert.True(OnScreenForMouse(fTut), "on screen")
        Dim rScreen As Rectangle = Screen.FromControl(f).WorkingArea
        ' The tutorial goes right of formXY if it fits, else left of it, else against the screen's
        ' right edge. With formXY's Right at 900, a 300-wide tutorial and a screen right edge of
        ' 1920, Left is 900.
        Dim iLeft As Integer = If(f.Right + fTut.Width <= rScreen.Right, f.Right, If(f.Left - fTut.Width >= rScreen.Left, f.Left - fTut.Width, rScreen.Right - fTut.Width))
        ' Top follows formXY's Top but is clamped so the tutorial stays between the screen's top
        ' and bottom.
        Assert.Equal(New Point(iLeft, Math.Max(rScreen.Top, Math.Min(f.Top, rScreen.Bottom - fTut.Height))), fTut.Location)
        Assert.Contains("Xmin Setup Icon", fTut.LabelDemoTutorial.Text)
        Assert.True(fTut.ButtonTutorialShowMeAll.Visible, "Show Me All")
        Ui.Click(f.tbrXYView100)
        ' The "0" answers the Xmin value box and is taken by the test's own tModal, still running
        ' during the dialog.
        qInputs.Enqueue("0")
        ' Placing Xmin moves the tutorial on to its Xmax step.
        DragIcon(f, f.IconXmin, 20, 130)
        Assert.Contains("Xmax Setup Icon", fTut.LabelDemoTutorial.Text)
        Ui.Click(fTut.ButtonTutorialShowMeAll)
        Assert.Contains(Ui.Answered, Function(a) a.StartsWith("Show Me|"))
        AssertNoError()
    End Sub

    <Fact>
    Public Sub ShowMeDragsTheStepIconOntoItsSamplePlace()
        Ui.Run(Sub()
                   ' Full edition on an own image of the first sample's size; the tutorial as formXY
                   ' shows it for that sample (no demo check runs in this edition).
                   Dim f As formXY = OpenXY(1, 1, MakeGraphImage(1879, 1438))
                   Try
                       iXYDemoImage = 1 : iXYColorType = 1 : cDigMode = "D"
                       ' The tutorial flag and the tutorial window are put into formXY by hand,
                       ' then the window is shown as formXY's and placed by formXY's own routine.
                       Ui.SetValue(f, "bTutorialFlag", True)
                       Ui.SetValue(f, "formTutorial", Tutorial())
                       Tutorial().Show(f)
                       Ui.Invoke(f, "DSSetFormTutorialLocation")
                       Tutorial().ShowTutorialMessageXY("")
                       Assert.Contains("Color Setup Icon", Tutorial().LabelDemoTutorial.Text)
                       Assert.True(Tutorial().ButtonTutorialShowMe.Visible)
                       Ui.Click(Tutorial().ButtonTutorialShowMe)
                       ' Show Me moves the Color icon onto the sample's place, (494, 1192) in
                       ' image pixels.
                       Assert.Equal(New Point(494, 1192), New Point(iXPosColor, iYPosColor))
                       Dim ptHot As Point = f.PBIconHotSpot(f.IconColor)
                       ' The icon's screen x is the image x scaled to the picture plus the form's
                       ' shift. With a 939-wide picture, 494 / 1879 * 939 = 246.9, cut to 246, and
                       ' iShiftPixelX is added to that.
                       Assert.Equal(CInt(Int(494 / iImageWidth * iPanelWidth)) + CInt(Ui.GetValue(f, "iShiftPixelX")), f.IconColor.Left + ptHot.X)
                       ' After Show Me the tutorial moves on to the Xmin step.
                       Assert.Contains("Xmin Setup Icon", Tutorial().LabelDemoTutorial.Text)
                       AssertNoError()
                   Finally
                       CloseXY(f)
                   End Try
               End Sub)
    End Sub

End Class
