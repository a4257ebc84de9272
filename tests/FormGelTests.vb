' Jobs of Analyze Gel (formGel), run through formGel's own handlers. The gel edition is taken
' past its licence check (full gel edition flags, own image); the setup dialogs are bypassed as
' formMain's bypass setting does, with the options the setup would have stored.
Imports unscanit_7
Imports unscanit_7.modGlobals

''' <summary>
''' Each test opens formGel through OpenGel, drives it through its own controls and handlers, and
''' checks the shared globals (iGelNum, cSegName) and the setup grid rows. The form is always passed
''' to CloseGel in a Finally block, so that call runs even when an assertion fails first.
''' </summary>
Public Class FormGelTests

    ''' <summary>A 400x300 colour test gel the test draws: light background, four dark lanes (a BMP, which stores no resolution).</summary>
    Private Shared Function MakeGelImage() As String
        ' The GUID in "N" format gives each call its own temp file, so tests that each call
        ' OpenGel never share or overwrite one image.
        Dim cPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-gel-" & Guid.NewGuid().ToString("N") & ".bmp")
        Using bmp As New Bitmap(400, 300, Imaging.PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' The 230 grey background is the value the first test reads back at pixel
                ' (100,100), between the first two lanes.
                g.Clear(Color.FromArgb(230, 230, 230))
                For i As Integer = 0 To 3
                    ' The lanes start at x = 40, 130, 220 and 310, are 40 wide and run from y 40
                    ' to 260. So pixel (60,100) lies inside the first lane, and the box tests draw
                    ' over these lanes in image coordinates.
                    g.FillRectangle(Brushes.DimGray, 40 + i * 90, 40, 40, 220)
                Next
            End Using
            bmp.Save(cPath, Imaging.ImageFormat.Bmp)
        End Using
        Return cPath
    End Function

    ''' <summary>Opens formGel (its default instance, as formMain does) on an own test image.</summary>
    Private Shared Function OpenGel(Optional ByVal iScanMode As Integer = 1, Optional ByVal iSequence As Integer = 1) As formGel
        ' formMain's defaults are loaded first so that the assignments below override them, rather
        ' than the reverse.
        Ui.Invoke(Ui.GetValue(MyForms(), "formMain"), "SetDefaultValues")
        ' These flags stand in for a licensed gel edition, and iBypass = 1 skips the setup dialogs
        ' as formMain's bypass setting does.
        cProductKey = "Gel" : bDemo = False : bAnnualFlag = False
        cDigMode = "G" : cFileType = "G" : iBypass = 1 : iCancelFlag = 0
        cImageNameGel = MakeGelImage() : cTempImageNameGel = ""
        ' These are the options the skipped setup would have stored: scan mode and sequence mode
        ' come from the parameters, and the rest are fixed so every test starts from the same draw
        ' method, view, labels, lane width, direction and colour mode.
        iGelScanMode = iScanMode : iGelDrawMethod = 1 : iGelViewType = 1 : iGelLabelPositions = 1
        iGelSequenceMode = iSequence : iGelLaneWidthMode = 1 : iGelScanDirection = 1 : iGelColorMode = 2
        ' The mode texts follow the scan mode. Mode 1 gives "Lane" and "Lanes". Mode 3 gives
        ' "Segment"/"Segments" for the first two and "Dot Blot"/"Dot Blot Segments" for the last
        ' two. Any other mode gives "Segment" and "Segments" throughout.
        cGelModeText1 = If(iScanMode = 1, "Lane", "Segment") : cGelModeText2 = cGelModeText1 & "s"
        cGelModeText3 = If(iScanMode = 3, "Dot Blot", cGelModeText1) : cGelModeText4 = If(iScanMode = 3, "Dot Blot Segments", cGelModeText2)
        ' Fixed window bounds give every test the same panel size, so the scale that DrawBox
        ' derives from iPanelWidth is the same from run to run.
        iWindowLeft = 0 : iWindowTop = 0 : iWindowWidth = 1000 : iWindowHeight = 760 : iWindowState = 0
        ' iGelNum is a global, so it is reset here; otherwise boxes counted by an earlier test
        ' would carry into this one.
        iGelNum = 0
        ' The default instance is taken from MyForms(), the same instance formMain uses, so the
        ' globals set above are the ones the form reads.
        Dim f As formGel = CType(Ui.GetValue(MyForms(), "formGel"), formGel)
        f.Show()
        Ui.Pump(600)
        Return f
    End Function

    ''' <summary>Drags a box with the left button on the main picture, from (x1, y1) to (x2, y2) in image pixels.</summary>
    Private Shared Sub DrawBox(ByVal f As formGel, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Dim pb As PictureBox = f.PictureBoxGelMain
        ' The scale converts image pixels to picture-box pixels. For example, if the 400-pixel
        ' image is shown in an 800-pixel panel, the scale is 2.0, and image x = 40 becomes 80 plus
        ' the horizontal shift.
        Dim sScale As Double = iPanelWidth / iImageWidth
        ' The form's private shift fields hold the image's offset inside the picture box, and they
        ' are added after scaling so the mouse lands on the intended image pixel.
        Dim iShiftX As Integer = CInt(Ui.GetValue(f, "iShiftPixelX"))
        Dim iShiftY As Integer = CInt(Ui.GetValue(f, "iShiftPixelY"))
        ' Math.Ceiling rounds each scaled coordinate up. Presumably this lands on the pixel the
        ' form maps back to the requested image position; the grid assertions in the tests depend
        ' on that mapping.
        Dim ptA As New Point(CInt(Math.Ceiling(x1 * sScale)) + iShiftX, CInt(Math.Ceiling(y1 * sScale)) + iShiftY)
        Dim ptB As New Point(CInt(Math.Ceiling(x2 * sScale)) + iShiftX, CInt(Math.Ceiling(y2 * sScale)) + iShiftY)
        ' A button-free move first puts the cursor over the start point. The press, a midpoint
        ' move, the end move and the release then follow in the order a real drag would deliver
        ' them.
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, ptA.X, ptA.Y, 0))
        Ui.Invoke(pb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, ptA.X, ptA.Y, 0))
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, (ptA.X + ptB.X) \ 2, (ptA.Y + ptB.Y) \ 2, 0))
        Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, ptB.X, ptB.Y, 0))
        Ui.Invoke(pb, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, ptB.X, ptB.Y, 0))
        Ui.Pump(50)
    End Sub

    ''' <summary>
    ''' Returns one setup grid row as "header,cell0,cell1,cell2,cell3". The tests' expected strings,
    ''' such as "1,40,40,40,210" for a box dragged from (40,40) to (80,250), show the cells hold
    ''' left, top, width and height.
    ''' </summary>
    Private Shared Function GridRow(ByVal f As formGel, ByVal iRow As Integer) As String
        Dim r As DataGridViewRow = f.GridGelSetup.Rows(iRow)
        ' Joining the header cell first lets one string check both the box name or number and its
        ' four values.
        Return String.Join(",", {r.HeaderCell.Value, r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value, r.Cells(3).Value})
    End Function


    ''' <summary>No formGel error dialog was answered during the run.</summary>
    Private Shared Sub AssertNoErrors()
        ' Matches any answered dialog text containing "A general error", so one check covers the
        ' error dialog whichever handler raised it.
        Assert.DoesNotContain(Ui.Answered, Function(c As String) c.Contains("A general error"))
    End Sub

    ''' <summary>Types a value into the open InputBox and presses OK.</summary>
    Private Shared Function AnswerInputBox(ByVal cValue As String) As Timer
        ' The handler returns False for any form without a TextBox, so other dialogs are left
        ' alone. Callers stop the returned Timer once the command that opened the input box has
        ' returned.
        Return AnswerModal(Function(frm As Form)
                               Dim tb As TextBox = AllControls(frm).OfType(Of TextBox)().FirstOrDefault()
                               If tb Is Nothing Then Return False
                               tb.Text = cValue
                               ' DialogResult is set to OK before the button is clicked, so the
                               ' form closes with OK even if the button itself carries no dialog
                               ' result.
                               frm.DialogResult = DialogResult.OK
                               ' Ampersands are stripped before comparing, so a button captioned
                               ' "&OK" also matches "OK".
                               AllControls(frm).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                               Return True
                           End Function)
    End Function

    <Fact>
    Public Sub AnalyzeGelOpensOwnImageWithMagnifierModeAndArrow()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       Assert.True(f.Visible)
                       ' Opening the 400x300 test image must set the global image size to exactly
                       ' the drawn bitmap's size.
                       Assert.Equal(400, iImageWidth)
                       Assert.Equal(300, iImageHeight)
                       Dim bmpPixels As Bitmap = CType(Ui.GetValue(f, "bmpGetPixel"), Bitmap)
                       ' Pixel (60,100) is inside the first dark lane and (100,100) lies between
                       ' lanes. Reading both from the form's private pixel bitmap shows it holds
                       ' the test image unchanged.
                       Assert.Equal(Color.DimGray.ToArgb, bmpPixels.GetPixel(60, 100).ToArgb)
                       Assert.Equal(Color.FromArgb(230, 230, 230).ToArgb, bmpPixels.GetPixel(100, 100).ToArgb)
                       Assert.Equal(1, f.ImagemanGelMain.Images.Count)
                       Assert.NotNull(f.PictureBoxGelMode.BackgroundImage)
                       Assert.True(f.PictureBoxGelModeArrow.Visible)
                       Assert.Contains("Lane Analysis", f.Text)
                       Assert.True(iPanelWidth > 0)
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DrawTwoLanesCopyOneAlignAndReadSetupGrid()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       ' The first box covers the first lane, giving left 40, top 40, width 80-40
                       ' = 40 and height 250-40 = 210. The second box gives width 50 and height
                       ' 180.
                       DrawBox(f, 40, 40, 80, 250)
                       DrawBox(f, 130, 60, 180, 240)
                       Assert.Equal(2, iGelNum)
                       Assert.Equal("1,40,40,40,210", GridRow(f, 0))
                       Assert.Equal("2,130,60,50,180", GridRow(f, 1))
                       Ui.Click(f.tbrGelCopySegment)
                       Assert.Equal(3, iGelNum)
                       ' The copy keeps the last box's top and size and is expected at left 182,
                       ' which is the second box's right edge 130+50 plus 2.
                       Assert.Equal("3,182,60,50,180", GridRow(f, 2))
                       ' The answer is armed before the click, because the click opens the modal
                       ' input box and does not return until that box is answered.
                       Dim tAnswer As Timer = AnswerInputBox("40")
                       Ui.Click(f.mnusubGelAlignTop)
                       tAnswer.Stop()
                       Assert.Equal("1,40,40,40,210", GridRow(f, 0))
                       ' Aligning tops to 40 moves the second and third boxes up from 60 without
                       ' changing their heights, and leaves the first box, already at 40, as it
                       ' was.
                       Assert.Equal("2,130,40,50,180", GridRow(f, 1))
                       Assert.Equal("3,182,40,50,180", GridRow(f, 2))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CloneMethodDrawsTheSetOfLanesAtOnce()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       ' The clone settings are set before the radio button is clicked so that the
                       ' single drag below uses 3 lanes spaced 90 pixels apart.
                       iGelCloneLaneNumber = 3 : iGelCloneLaneHoriz = 90
                       Ui.Click(f.RadioButtonDrawClone)
                       Assert.Equal(2, iGelDrawMethod)
                       DrawBox(f, 40, 40, 80, 250)
                       Assert.Equal(3, iGelNum)
                       Assert.Equal("1" & Chr(183) & ",40,40,40,210", GridRow(f, 0))
                       ' The third clone sits 2 × 90 pixels right of the first: 40 + 180 = 220,
                       ' with the same top and size. Cloned rows carry Chr(183) after their number
                       ' in the header.
                       Assert.Equal("3" & Chr(183) & ",220,40,40,210", GridRow(f, 2))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DraggingMovesInsideAndResizesAtTheEdge()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 40, 40, 80, 250)
                       ' A drag that starts inside the box moves it by the drag distance rather
                       ' than drawing a new one: (60,100) to (100,120) shifts left 40→80 and top
                       ' 40→60, and iGelNum stays 1.
                       DrawBox(f, 60, 100, 100, 120)
                       Assert.Equal(1, iGelNum)
                       Assert.Equal("1,80,60,40,210", GridRow(f, 0))
                       ' The box now spans x 80 to 120, so a press at x 119 grabs its right edge.
                       ' Dragging to 149 makes the right edge 149, giving width 149 - 80 = 69 with
                       ' left unchanged.
                       DrawBox(f, 119, 150, 149, 150)
                       Assert.Equal("1,80,60,69,210", GridRow(f, 0))
                       Assert.Equal(1, iGelNum)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DraggingPastThePanelEdgeScrollsTheZoomedImage()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       ' At 4x zoom the picture box is wider than the panel, which is what makes a
                       ' horizontal scroll bar appear.
                       Ui.Click(f.tbrGelView4)
                       Assert.True(f.PanelGelMain.HorizontalScroll.Visible)
                       Dim pb As PictureBox = f.PictureBoxGelMain
                       Dim iStart As Integer = f.PanelGelMain.HorizontalScroll.Value
                       ' Subtracting pb.Left turns panel positions into picture-box coordinates.
                       ' This point lies 30 pixels past the panel's visible right edge, so the
                       ' drag leaves the panel.
                       Dim iRight As Integer = f.PanelGelMain.ClientSize.Width - pb.Left + 30
                       Ui.Invoke(pb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 50 - pb.Left, 50 - pb.Top, 0))
                       Ui.Invoke(pb, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, iRight, 60 - pb.Top, 0))
                       ' Leaving the panel during a drag starts TimerScrollGel. The scroll value
                       ' is then expected to grow while the drag is held, and releasing the button
                       ' stops the timer.
                       Assert.True(f.TimerScrollGel.Enabled)
                       Ui.Pump(400)
                       Assert.True(f.PanelGelMain.HorizontalScroll.Value > iStart)
                       Ui.Invoke(pb, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, iRight, 60 - pb.Top, 0))
                       Assert.False(f.TimerScrollGel.Enabled)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub EditingABoxFromTheSetupGridChangesValuesAndName()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 40, 40, 80, 250)
                       ' The handler waits for formGelMessages with its edit panel visible. It
                       ' ignores other dialogs and formGelMessages showing another panel.
                       Dim tAnswer As Timer = AnswerModal(Function(frm As Form)
                                                              If frm.GetType().Name <> "formGelMessages" Then Return False
                                                              Dim m As formGelMessages = CType(frm, formGelMessages)
                                                              If Not m.PanelGelEditSegValues.Visible Then Return False
                                                              m.TextBoxEditSegValuesName.Text = "Marker"
                                                              m.TextBoxEditSegValues1.Text = "50"
                                                              ' Value field 1 sets the left edge and field 4 sets
                                                              ' the height, as the expected row
                                                              ' "Marker,50,40,40,200" shows. Top and width keep 40
                                                              ' and 40.
                                                              m.TextBoxEditSegValues4.Text = "200"
                                                              Ui.Click(m.ButtonGelEditSegValuesOK)
                                                              Return True
                                                          End Function)
                       ' The double-click on row 0, column 0 opens the edit panel for the first
                       ' box.
                       Ui.Invoke(f.GridGelSetup, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(0, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)))
                       tAnswer.Stop()
                       Assert.Equal("Marker,50,40,40,200", GridRow(f, 0))
                       ' LabelSegBox is indexed from 1 for the first box. Its label on the image
                       ' takes the new name, as the grid header does.
                       Assert.Equal("Marker", CType(Ui.GetValue(f, "LabelSegBox"), Label())(1).Text)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AcgtModeAsksTheLaneNameAfterDrawing()
        Ui.Run(Sub()
                   ' Sequence mode 2 makes the form ask for the lane's name as soon as a box is
                   ' drawn, so the answer must be armed before DrawBox.
                   Dim f As formGel = OpenGel(1, 2)
                   Try
                       Dim tAnswer As Timer = AnswerModal(Function(frm As Form)
                                                              If frm.GetType().Name <> "formGelMessages" Then Return False
                                                              If Not CType(frm, formGelMessages).PanelGelSequenceName.Visible Then Return False
                                                              Ui.Click(CType(frm, formGelMessages).ButtonGelSequenceNameG)
                                                              Return True
                                                          End Function)
                       DrawBox(f, 40, 40, 80, 250)
                       tAnswer.Stop()
                       ' Choosing G stores "G" as the first box's name and shows it as the grid
                       ' row header in place of the number.
                       Assert.Equal("G", cSegName(1))
                       Assert.Equal("G,40,40,40,210", GridRow(f, 0))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub LabelsGoInsideLeftOrRightOrAreHidden()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 140, 40, 180, 250)
                       Dim lbl As Label = CType(Ui.GetValue(f, "LabelSegBox"), Label())(1)
                       ' The shape array is read through Array.GetValue and its properties through
                       ' Ui.GetValue, so the test needs no compile-time reference to the shape's
                       ' type.
                       Dim rs As Object = CType(Ui.GetValue(f, "RectangleShapeSegBox"), Array).GetValue(1)
                       Dim iLeft As Integer = CInt(Ui.GetValue(rs, "Left")), iWidth As Integer = CInt(Ui.GetValue(rs, "Width"))
                       ' With the starting label position, the label must lie strictly between the
                       ' box's left and right edges.
                       Assert.True(lbl.Left > iLeft And lbl.Right < iLeft + iWidth)
                       Ui.Click(f.mnusubGelLabelPositionLeft)
                       Assert.True(lbl.Right <= iLeft)
                       Ui.Click(f.mnusubGelLabelPositionRight)
                       Assert.True(lbl.Left >= iLeft + iWidth)
                       Assert.True(f.mnusubGelLabelPositionRight.Checked)
                       Assert.True(lbl.Visible)
                       ' The same menu item toggles the labels, and once they are hidden its
                       ' caption starts with "S&how".
                       Ui.Click(f.mnuGelHideShowSegmentLabels)
                       Assert.False(lbl.Visible)
                       Assert.StartsWith("S&how", f.mnuGelHideShowSegmentLabels.Text)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedBoxAndRenumbers()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 40, 40, 80, 250)
                       DrawBox(f, 130, 60, 180, 240)
                       ' Clicking a cell in row 0 selects box 1, so the delete removes it and box
                       ' 2 (130,60,50,180) is renumbered 1.
                       Ui.Invoke(f.GridGelSetup, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(0, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
                       Ui.Click(f.tbrGelDeleteSegment)
                       Assert.Equal(1, iGelNum)
                       Assert.Equal(1, f.GridGelSetup.RowCount)
                       Assert.Equal("1,130,60,50,180", GridRow(f, 0))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAllClearsEveryBoxAfterConfirming()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 40, 40, 80, 250)
                       DrawBox(f, 130, 60, 180, 240)
                       Ui.Click(f.tbrGelDeleteAllSegments)
                       ' Deleting all boxes asks for confirmation first. The test expects an
                       ' answered dialog whose text starts with "Delete Lanes|", and the boxes are
                       ' gone only after it.
                       Assert.Contains(Ui.Answered, Function(c As String) c.StartsWith("Delete Lanes|"))
                       Assert.Equal(0, iGelNum)
                       Assert.Equal(0, f.GridGelSetup.RowCount)
                       ' With no boxes left, the copy button is disabled, since there is nothing
                       ' to copy.
                       Assert.False(f.tbrGelCopySegment.Enabled)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SlideMovesAllBoxesByTheArrowSteps()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 40, 40, 80, 250)
                       DrawBox(f, 130, 60, 180, 240)
                       Dim tAnswer As Timer = AnswerModal(Function(frm As Form)
                                                              If frm.GetType().Name <> "formGelMessages" Then Return False
                                                              Dim m As formGelMessages = CType(frm, formGelMessages)
                                                              If Not m.PanelGelSlideSegBoxes.Visible Then Return False
                                                              ' Two presses on the slide panel followed by Done
                                                              ' are expected to move every box 10 pixels right and
                                                              ' 1 pixel down: 40→50 and 40→41 for box 1, and
                                                              ' 130→140 and 60→61 for box 2.
                                                              Ui.Invoke(m.PanelGelSlideSegBoxes, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 130, 100, 0))
                                                              Ui.Invoke(m.PanelGelSlideSegBoxes, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 85, 125, 0))
                                                              Ui.Click(m.ButtonGelSlideSegBoxesDone)
                                                              Return True
                                                          End Function)
                       Ui.Click(f.mnuGelSlideSegments)
                       tAnswer.Stop()
                       Assert.Equal("1,50,41,40,210", GridRow(f, 0))
                       Assert.Equal("2,140,61,50,180", GridRow(f, 1))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SixAlignItemsSetEdgesAndSizesOfAllBoxes()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 40, 40, 80, 250)
                       DrawBox(f, 130, 60, 180, 240)
                       ' Each pair holds a menu item and the value typed into its input box,
                       ' applied in order to both boxes. Width 30 and height 150 come first.
                       ' Bottom 260 then puts tops at 110, top 50 moves them to 50 with height
                       ' kept, right 200 puts lefts at 170, and left 100 moves them to 100.
                       For Each item As Object() In {New Object() {f.mnusubGelAlignWidth, "30"}, New Object() {f.mnusubGelAlignHeight, "150"},
                                                     New Object() {f.mnusubGelAlignBottom, "260"}, New Object() {f.mnusubGelAlignTop, "50"},
                                                     New Object() {f.mnusubGelAlignRight, "200"}, New Object() {f.mnusubGelAlignLeft, "100"}}
                           ' A fresh answer is armed for each item, because each click opens its
                           ' own modal input box.
                           Dim tAnswer As Timer = AnswerInputBox(CStr(item(1)))
                           Ui.Click(item(0))
                           tAnswer.Stop()
                       Next
                       Assert.Equal("1,100,50,30,150", GridRow(f, 0))
                       Assert.Equal("2,100,50,30,150", GridRow(f, 1))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewsZoomShowActualSizeAndStretch()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       Dim pb As PictureBox = f.PictureBoxGelMain
                       ' The fit width taken at open is the base that the 2x and 8x views multiply
                       ' and that the 1x view returns to.
                       Dim iFit As Integer = pb.Width
                       Ui.Click(f.tbrGelView2)
                       Assert.Equal(iFit * 2, pb.Width)
                       ' The menu item and the toolbar button share one view state, so choosing 8x
                       ' from the menu also checks the 8x toolbar button.
                       Ui.Click(f.mnusubGelView8)
                       Assert.Equal(iFit * 8, pb.Width)
                       Assert.True(f.tbrGelView8.Checked)
                       Ui.Click(f.mnusubGelView100)
                       ' The actual-size view shows the image at its 400x300 pixel size. View 0
                       ' instead docks the picture box to fill the panel and stretches it.
                       Assert.Equal(New Size(400, 300), pb.ClientSize)
                       Ui.Click(f.mnusubGelView0)
                       Assert.Equal(DockStyle.Fill, pb.Dock)
                       Ui.Click(f.mnusubGelView1)
                       Assert.Equal(iFit, pb.Width)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DistanceToolMeasuresADraggedLine()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       Ui.Click(f.tbrGelDistanceMeasuringTool)
                       Assert.True(f.PanelGelToolsDistance.Visible)
                       ' With the distance tool active, the drag measures instead of drawing a
                       ' box, so iGelNum stays 0.
                       DrawBox(f, 100, 100, 130, 140)
                       Assert.Equal(0, iGelNum)
                       ' The dragged line runs 30 pixels across and 40 down, and the straight-line
                       ' distance is √(30² + 40²) = 50.
                       Assert.Equal("30", f.LabelDistanceXValue.Text)
                       Assert.Equal("40", f.LabelDistanceYValue.Text)
                       Assert.Equal("50", f.LabelDistanceZValue.Text)
                       Ui.Click(f.ButtonDistanceClose)
                       Assert.False(f.PanelGelToolsDistance.Visible)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DotBlotModeDrawsACircleInEachBox()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel(3)
                   Try
                       ' A square 40x40 box in dot blot mode (scan mode 3) gets an oval with the
                       ' same left and width as its rectangle, and the oval is visible.
                       DrawBox(f, 40, 40, 80, 80)
                       Assert.Equal(1, iGelNum)
                       Assert.Equal("1,40,40,40,40", GridRow(f, 0))
                       Dim rs As Object = CType(Ui.GetValue(f, "RectangleShapeSegBox"), Array).GetValue(1)
                       Dim os As Object = CType(Ui.GetValue(f, "OvalShapeSegBox"), Array).GetValue(1)
                       Assert.Equal(Ui.GetValue(rs, "Left"), Ui.GetValue(os, "Left"))
                       Assert.Equal(Ui.GetValue(rs, "Width"), Ui.GetValue(os, "Width"))
                       Assert.True(CBool(Ui.GetValue(os, "Visible")))
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ScreenColorsChangeTheCrosshairColour()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       Dim tAnswer As Timer = AnswerModal(Function(frm As Form)
                                                              If frm.GetType().Name <> "formGelMessages" Then Return False
                                                              Dim m As formGelMessages = CType(frm, formGelMessages)
                                                              If Not m.PanelGelSetColors.Visible Then Return False
                                                              ' x = 9*18+5 lands 5 pixels into the tenth 18-pixel
                                                              ' swatch. The assertions expect this to choose
                                                              ' colour index 9.
                                                              Ui.Invoke(m.PictureBoxGelSetColors1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 9 * 18 + 5, 5, 0))
                                                              Ui.Click(m.ButtonGelSetColorsOK)
                                                              Return True
                                                          End Function)
                       Ui.Click(f.mnuGelSetScreenColors)
                       tAnswer.Stop()
                       Assert.Equal(9, iGelCrosshairColor)
                       ' The crosshair line's colour must equal the colour formMain's myQBColor
                       ' returns for index 9. This ties the stored index to what is drawn.
                       Assert.Equal(CType(Ui.Invoke(Ui.GetValue(MyForms(), "formMain"), "myQBColor", 9), Color), f.LinepbGelIMHoriz.BackColor)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedBoxPositionsLoadBackAfterDeleteAll()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       DrawBox(f, 40, 40, 80, 250)
                       DrawBox(f, 130, 60, 180, 240)
                       ' A unique temp file name keeps this test's saved positions apart from any
                       ' other run.
                       Dim cFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-pos-" & Guid.NewGuid().ToString("N") & ".pos")
                       ' The path is queued once before each save or load click, because each
                       ' click asks for a file name.
                       Ui.FileAnswers.Enqueue(cFile)
                       Ui.Click(f.tbrGelSaveSegmentPositions)
                       Assert.True(IO.File.Exists(cFile))
                       Ui.Click(f.mnuGelDeleteAllSegments)
                       Assert.Equal(0, iGelNum)
                       Ui.FileAnswers.Enqueue(cFile)
                       Ui.Click(f.tbrGelLoadSegmentPositions)
                       Assert.Equal(2, iGelNum)
                       ' Loading the saved file restores both boxes with their original numbers,
                       ' positions and sizes, after the delete-all left none.
                       Assert.Equal("1,40,40,40,210", GridRow(f, 0))
                       Assert.Equal("2,130,60,50,180", GridRow(f, 1))
                       AssertNoErrors()
                   Finally
                       ' Clearing the queue in Finally leaves no unused file answer behind for a
                       ' later test.
                       Ui.FileAnswers.Clear()
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensTheGelAnalysisHelp()
        Ui.Run(Sub()
                   Dim f As formGel = OpenGel()
                   Try
                       Dim cHelp As String = ""
                       Dim tAnswer As Timer = AnswerModal(Function(frm As Form)
                                                              If frm.GetType().Name <> "formGelHelp" Then Return False
                                                              cHelp = frm.GetType().Name
                                                              frm.Close()
                                                              Return True
                                                          End Function)
                       Ui.Click(f.tbrGelAnalysisHelp)
                       tAnswer.Stop()
                       Assert.Equal("formGelHelp", cHelp)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitReturnsToTheMainWindow()
        Ui.Run(Sub()
                   ' The program starts to its main window first (as committed, the XY demo); on its start
                   ' pages the user picks the main menu (startup choice 3).
                   Dim tSplash As Timer = AnswerModal(Function(frm As Form)
                                                          If frm.GetType().Name <> "formSplash" Then Return False
                                                          iStartupChoice = 3
                                                          frm.Close()
                                                          Return False
                                                      End Function)
                   Dim fMain As Form = CType(Ui.GetValue(MyForms(), "formMain"), Form)
                   fMain.Show()
                   ' formMain is shown and given 1500 ms to pass its start pages, then hidden, so
                   ' it is invisible when formGel opens.
                   Ui.Pump(1500)
                   tSplash.Stop()
                   fMain.Hide()
                   Dim f As formGel = OpenGel()
                   Try
                       Assert.False(fMain.Visible)
                       DrawBox(f, 40, 40, 80, 250)
                       ' Exiting to the main menu hides formGel, shows formMain again and is
                       ' expected to leave iGelNum at 0.
                       Ui.Click(f.mnuGelExitToMainMenu)
                       Ui.Pump(100)
                       Assert.False(f.Visible)
                       Assert.True(fMain.Visible)
                       Assert.Equal(0, iGelNum)
                       AssertNoErrors()
                   Finally
                       CloseGel(f)
                       ' The default formMain instance is set to Nothing before it is disposed, so
                       ' later tests that read MyForms() get a new formMain instead of this
                       ' disposed one.
                       Ui.SetValue(MyForms(), "formMain", Nothing)
                       fMain.Dispose()
                   End Try
               End Sub)
    End Sub

End Class
