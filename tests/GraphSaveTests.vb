' Jobs of the main window, the graphing window (formGraph) and the data windows (formSave),
' run through the forms' own handlers.
Imports System.IO
Imports unscanit_7.modGlobals

''' <summary>
''' Each test builds the start state with StartMain, directly or through OpenGraph, then drives the
''' program's private handlers and reads the results back from the modGlobals arrays and counters.
''' </summary>
Public Class GraphSaveTests

    ' The program's start as formMain_Load and formMain_Shown leave it for the XY demo edition,
    ' without the splash and startup pages.
    Private Shared Function StartMain() As unscanit_7.formMain
        ' The default instance from My.Forms is returned again on later calls until it is
        ' disposed.
        Dim main As unscanit_7.formMain = unscanit_7.My.MyProject.Forms.formMain
        ' The handlers are private, so they are invoked by name with the sender and event
        ' arguments they expect.
        Ui.Invoke(main, "formMain_Load", main, EventArgs.Empty)
        ' LoadRegData's window bounds for a fresh install.
        iWindowLeft = 125 : iWindowTop = 125 : iWindowWidth = 800 : iWindowHeight = 600
        ' SetDefaultValues runs before SetDefaultDemoValues, so the demo settings come last; tests
        ' that need the full edition set bDemo = False after StartMain returns.
        Ui.Invoke(main, "SetDefaultValues")
        Ui.Invoke(main, "SetDefaultDemoValues")
        Return main
    End Function

    ' x,y data as formXY leaves it after digitizing (behind the demo's digitizing checks).
    Private Shared Sub SetData(ByVal iNum As Integer, ByVal fY As Func(Of Integer, Single))
        sPolarVar(7) = 0
        iGelNum = 0
        ' Points start at index 1 and x is simply the index. For example, SetData(5, Function(i)
        ' CSng(i / 4)) gives (1, 0.25) through (5, 1.25), the values the JCAMP test reads back.
        For i As Integer = 1 To iNum
            sXTT(i) = i
            sYTT(i) = fY(i)
        Next
        ' Entries past iNum are not cleared, so they keep whatever they held before; only the
        ' count is reset.
        iXYNum = iNum
        ' This marks the new data as unsaved. Tests that load or paste right after calling SetData
        ' clear the flag again before calling the handler.
        bSavePrompt = True
    End Sub

    ' Runs act once on the first visible form of that type, from that form's own message loop
    ' (a timer finds it once fReady holds), as a user would act on a window that another handler
    ' opened modally.
    Private Shared Sub WhenShown(ByVal cFormType As String, ByVal act As Action(Of Form), Optional ByVal fReady As Func(Of Form, Boolean) = Nothing)
        ' WhenShown must be called before the handler that opens the modal window, because that
        ' call does not return until the window closes; the timer ticks on the same thread inside
        ' the modal loop.
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot, so OpenForms can change during the loop
                               ' without breaking the enumeration.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   ' Forms are matched by their short type name. fReady lets a
                                   ' caller wait until the window has filled itself, for example
                                   ' PastePageReady or a check for the default cursor.
                                   If f.GetType().Name = cFormType AndAlso f.Visible AndAlso (fReady Is Nothing OrElse fReady(f)) Then
                                       ' The timer is stopped and disposed before acting, so act
                                       ' runs once even if the window stays open through later
                                       ' ticks.
                                       t.Stop()
                                       t.Dispose()
                                       ' The local copy makes the lambda capture this form and not
                                       ' the loop variable.
                                       Dim fAct As Form = f
                                       ' BeginInvoke posts act to the form's queue, so it runs
                                       ' after this tick returns, from the window's message loop
                                       ' as a user's click would.
                                       fAct.BeginInvoke(New Action(Sub() act(fAct)))
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' formSave serves several pages, and the paste page counts as ready once ButtonViewXYCopy
    ''' reads "Paste". In the paste tests, the first click turns it to "Accept" for good rows and
    ''' leaves "Paste" when a cell is not a number.
    ''' </summary>
    Private Shared Function PastePageReady(ByVal f As Form) As Boolean
        Return CType(f, unscanit_7.formSave).ButtonViewXYCopy.Text = "Paste"
    End Function

    Private Shared Function OpenGraph() As unscanit_7.formGraph
        StartMain()
        ' This is set after StartMain and before Show, so the value is already in place when Show
        ' runs the window's load.
        cGraphMode = "GraphOnly"
        Dim g As unscanit_7.formGraph = unscanit_7.My.MyProject.Forms.formGraph
        g.Show()
        ' Queued window messages get to run before the test clicks the graph's buttons.
        Ui.Pump(300)
        Return g
    End Function

    Private Shared Sub CloseGraph(ByVal g As unscanit_7.formGraph)
        ' The private flag is set before Close so the closing handlers run with it set. Dispose
        ' makes My.Forms build a fresh formGraph on the next OpenGraph.
        Ui.SetValue(g, "iLocalExit", 1)
        g.Close()
        g.Dispose()
    End Sub

    Private Shared Function Ys(ByVal iFrom As Integer, ByVal iTo As Integer) As Single()
        ' The array is sized iTo + 1 so its indices match sYTT, and entries below iFrom stay 0.
        ' For example, Ys(1, 20) gives s(0) = 0 and copies s(1) to s(20). Callers take this copy
        ' before the handler under test changes the globals.
        Dim s(iTo) As Single
        For i As Integer = iFrom To iTo
            s(i) = sYTT(i)
        Next
        Return s
    End Function

    <Fact>
    Public Sub SaveXYAsCsvClearAndLoadItBack()
        Dim cFile As String = Path.Combine(Path.GetTempPath(), "unscanit-save-xy.csv")
        ' The file is deleted first, so a file left by an earlier run cannot satisfy the asserts.
        File.Delete(cFile)
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   cSampleDataType = "XY"
                   ' The XY sample fills 1000 points, and the saved copy, the line count and the
                   ' reload below all rely on that number.
                   Ui.Invoke(main, "CreateSampleData")
                   Dim sSaved() As Single = Ys(1, 1000)
                   ' Filter index 2 produces the comma-joined x,y lines checked below.
                   iFilterIndexFlag = 2
                   ' The queued name answers the save file dialog in place of a user.
                   Ui.FileAnswers.Enqueue(cFile)
                   Ui.Invoke(main, "mnuMainSave_Click", main, EventArgs.Empty)
                   Dim cLines() As String = File.ReadAllLines(cFile)
                   ' The file holds 1000 data lines plus one trailing line with the serial text,
                   ' hence 1001 lines and the check at index 1000.
                   Assert.Equal(1001, cLines.Length)
                   Assert.Equal(sXTT(1) & "," & sYTT(1), cLines(0))
                   Assert.Contains(" File Serial No: ", cLines(1000))

                   ' Clear sets the count to 0 and zeros the arrays, as point 500 shows.
                   Ui.Invoke(main, "mnuMainClear_Click", main, EventArgs.Empty)
                   Assert.Equal(0, iXYNum)
                   Assert.Equal(0.0F, sYTT(500))

                   Ui.FileAnswers.Enqueue(cFile)
                   Ui.Invoke(main, "mnuMainLoad_Click", main, EventArgs.Empty)
                   Assert.Equal(1000, iXYNum)
                   ' Steps of 111 check points 1, 112, and so on up to 999, each to five decimal
                   ' places.
                   For i As Integer = 1 To 1000 Step 111
                       Assert.Equal(sSaved(i), sYTT(i), 5)
                   Next
               End Sub)
        ' The demo loads back its own file with neither the demo notice nor an error, unlike the
        ' hand-written file in DemoRefusesAFileItDidNotSave.
        Assert.DoesNotContain(Ui.Answered, Function(c) c.Contains("Error") Or c.Contains("Demo program only"))
    End Sub

    <Fact>
    Public Sub SaveXYAsJcampAndLoadItBack()
        Dim cFile As String = Path.Combine(Path.GetTempPath(), "unscanit-save-xy.jdx")
        File.Delete(cFile)
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   bDemo = False
                   SetData(5, Function(i) CSng(i / 4))
                   ' With bDemo off, filter index 3 sends the save through formSave's JCAMP panel,
                   ' which the waiter below confirms.
                   iFilterIndexFlag = 3
                   Ui.FileAnswers.Enqueue(cFile)
                   ' This waits until the JCAMP panel is visible before clicking OK, because
                   ' formSave also shows other pages.
                   WhenShown("formSave", Sub(f) Ui.Click(CType(f, unscanit_7.formSave).ButtonJCAMPOK),
                             Function(f) CType(f, unscanit_7.formSave).PanelJCAMP.Visible)
                   Ui.Invoke(main, "mnuMainSave_Click", main, EventArgs.Empty)
                   ' Zeroing the count and clearing the prompt makes the reload rebuild the five
                   ' points itself, without asking to save first.
                   iXYNum = 0
                   bSavePrompt = False
                   Ui.FileAnswers.Enqueue(cFile)
                   Ui.Invoke(main, "mnuMainLoad_Click", main, EventArgs.Empty)
               End Sub)
        Dim cLines() As String = File.ReadAllLines(cFile)
        Assert.Equal("##NPOINTS= 5", cLines(11))
        Assert.Equal("1, 0.25; 2, 0.5", cLines(16))
        Assert.Equal("##END=", cLines(cLines.Length - 1))
        Assert.Equal(5, iXYNum)
        ' Reloaded point 4 has x = 4, and point 5's y is 5 / 4 = 1.25.
        Assert.Equal(4.0F, sXTT(4))
        Assert.Equal(1.25F, sYTT(5))
    End Sub

    <Fact>
    Public Sub LoadXYReadsTheCompressedBinaryFormat()
        Dim cFile As String = Path.Combine(Path.GetTempPath(), "unscanit-load-xy.bin")
        ' Record 1 (28 bytes): "*" mark, point count, min x, x scale, min y, y scale; the points
        ' follow as pairs of Shorts stored as value - 32000.
        Using w As New BinaryWriter(File.Create(cFile))
            ' Ten ASCII bytes, a Short count and four Singles make 10 + 2 + 16 = 28 bytes, which
            ' is record 1.
            w.Write(System.Text.Encoding.ASCII.GetBytes("*UNSCANIT "))
            w.Write(CShort(2))
            ' These are min x = 10, x scale = 100, min y = -1 and y scale = 1000.
            w.Write(10.0F) : w.Write(100.0F) : w.Write(-1.0F) : w.Write(1000.0F)
            ' For point 1, -32000 + 32000 = 0 gives x = 10 + 0 / 100 = 10. Then -31000 gives 1000,
            ' so y = -1 + 1000 / 1000 = 0.
            w.Write(CShort(-32000)) : w.Write(CShort(-31000))
            ' For point 2, x = 10 + 100 / 100 = 11 and y = -1 + 2000 / 1000 = 1, as asserted
            ' below.
            w.Write(CShort(-31900)) : w.Write(CShort(-30000))
        End Using
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   bDemo = False
                   bSavePrompt = False
                   Ui.FileAnswers.Enqueue(cFile)
                   Ui.Invoke(main, "mnuMainLoad_Click", main, EventArgs.Empty)
               End Sub)
        ' Only the file dialog was answered; any other prompt would add an entry that does not
        ' start with FileDialog.
        Assert.Empty(Ui.Answered.Where(Function(c) Not c.StartsWith("FileDialog")))
        Assert.Equal(2, iXYNum)
        Assert.Equal(10.0F, sXTT(1))
        Assert.Equal(0.0F, sYTT(1))
        Assert.Equal(11.0F, sXTT(2))
        Assert.Equal(1.0F, sYTT(2))
    End Sub

    <Fact>
    Public Sub LoadXYReadsAFileShorterThanOneRecord()
        Dim cFile As String = Path.Combine(Path.GetTempPath(), "unscanit-short.txt")
        ' Two tab-separated rows make ten bytes, fewer than one 28-byte record, yet they still
        ' load as two points.
        File.WriteAllText(cFile, "1" & vbTab & "2" & vbCrLf & "3" & vbTab & "4" & vbCrLf)
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   bDemo = False
                   bSavePrompt = False
                   Ui.FileAnswers.Enqueue(cFile)
                   Ui.Invoke(main, "mnuMainLoad_Click", main, EventArgs.Empty)
               End Sub)
        Assert.Empty(Ui.Answered.Where(Function(c) Not c.StartsWith("FileDialog")))
        Assert.Equal(2, iXYNum)
        Assert.Equal(4.0F, sYTT(2))
    End Sub

    <Fact>
    Public Sub DemoRefusesAFileItDidNotSave()
        Dim cFile As String = Path.Combine(Path.GetTempPath(), "unscanit-other.txt")
        ' Six comma rows are written by hand, so the file lacks the serial line that the program's
        ' CSV save appends.
        File.WriteAllText(cFile, "1,2" & vbCrLf & "3,4" & vbCrLf & "5,6" & vbCrLf & "7,8" & vbCrLf & "9,10" & vbCrLf & "11,12" & vbCrLf)
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   ' bDemo stays as StartMain left it. Three points are set first so the effect on
                   ' existing data shows.
                   SetData(3, Function(i) i)
                   bSavePrompt = False
                   Ui.FileAnswers.Enqueue(cFile)
                   Ui.Invoke(main, "mnuMainLoad_Click", main, EventArgs.Empty)
               End Sub)
        ' Only the OK notice appears, and iXYNum ends at 0: the three earlier points are gone, and
        ' none of the file's six rows were taken.
        Assert.Contains("Load (x,y) Data|OK", Ui.Answered)
        Assert.Equal(0, iXYNum)
    End Sub

    <Fact>
    Public Sub PasteInTheDemoShowsItsNotice()
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   bSavePrompt = False
                   Ui.Invoke(main, "mnuMainPaste_Click", main, EventArgs.Empty)
               End Sub)
        ' The demo's notice only (OK alone); no paste window opened.
        Assert.Equal({"Paste (x,y) Data|OK"}, Ui.Answered)
    End Sub

    <Fact>
    Public Sub PasteXYTakesTheClipboardRows()
        Dim cCaption As String = ""
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   bDemo = False
                   iXYNum = 0
                   bSavePrompt = False
                   ' Two tab-separated rows, the second with a negative decimal, go on the real
                   ' clipboard before the window opens.
                   Clipboard.SetText("1.5" & vbTab & "2" & vbCrLf & "3" & vbTab & "-4.25" & vbCrLf)
                   WhenShown("formSave", Sub(f)
                                             Dim fs As unscanit_7.formSave = CType(f, unscanit_7.formSave)
                                             ' The first click reads the clipboard and turns the
                                             ' caption to "Accept". The second click accepts,
                                             ' which leaves exactly the two pasted points.
                                             Ui.Click(fs.ButtonViewXYCopy)
                                             cCaption = fs.ButtonViewXYCopy.Text
                                             Ui.Click(fs.ButtonViewXYCopy)
                                         End Sub, AddressOf PastePageReady)
                   Ui.Invoke(main, "mnuMainPaste_Click", main, EventArgs.Empty)
               End Sub)
        ' Good rows raise no message at all.
        Assert.Empty(Ui.Answered)
        Assert.Equal("Accept", cCaption)
        Assert.Equal(2, iXYNum)
        Assert.Equal(1.5F, sXTT(1))
        Assert.Equal(-4.25F, sYTT(2))
    End Sub

    <Fact>
    Public Sub PasteWithANonNumberIsRefused()
        Dim cCaption As String = ""
        Dim iRows As Integer = -1
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   bDemo = False
                   SetData(3, Function(i) i)
                   bSavePrompt = False
                   ' "four" in the second row's y cell is what gets the paste refused.
                   Clipboard.SetText("1" & vbTab & "2" & vbCrLf & "3" & vbTab & "four" & vbCrLf)
                   WhenShown("formSave", Sub(f)
                                             Dim fs As unscanit_7.formSave = CType(f, unscanit_7.formSave)
                                             Ui.Click(fs.ButtonViewXYCopy)
                                             cCaption = fs.ButtonViewXYCopy.Text
                                             iRows = fs.DataGridViewXY.Rows.Count
                                             ' Cancel closes the window, and iXYNum keeps the
                                             ' three points from SetData.
                                             Ui.Click(fs.ButtonViewXYCancel)
                                         End Sub, AddressOf PastePageReady)
                   Ui.Invoke(main, "mnuMainPaste_Click", main, EventArgs.Empty)
               End Sub)
        Assert.Equal({"Non-Numeric Data|OK"}, Ui.Answered)
        Assert.Equal("Paste", cCaption)
        Assert.Equal(0, iRows)
        Assert.Equal(3, iXYNum)
    End Sub

    <Fact>
    Public Sub CopyXYPutsTheSelectedRowsOnTheClipboard()
        Dim cClip As String = ""
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   ' The demo edition stays on here. y = i / 2 gives (1, 0.5) and (2, 1).
                   SetData(2, Function(i) CSng(i / 2))
                   Clipboard.Clear()
                   WhenShown("formSave", Sub(f)
                                             Dim fs As unscanit_7.formSave = CType(f, unscanit_7.formSave)
                                             ' Selecting every row makes the copy cover both
                                             ' points, with a tab joining x and y in each line.
                                             fs.DataGridViewXY.SelectAll()
                                             Ui.Click(fs.ButtonViewXYCopy)
                                         End Sub, Function(f) f.Text.StartsWith("Copy") AndAlso f.Cursor Is Cursors.Default)
                   Ui.Invoke(main, "mnuMainCopy_Click", main, EventArgs.Empty)
                   ' The clipboard is read once the handler has returned.
                   cClip = Clipboard.GetText()
               End Sub)
        ' Splitting on both CR and LF and dropping empty entries keeps the check independent of
        ' line endings and any trailing newline.
        Assert.Equal({"1" & vbTab & "0.5", "2" & vbTab & "1"}, cClip.Split({vbCr(0), vbLf(0)}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub ViewPolarDataShowsRadiusAndAngle()
        Dim sCells As New List(Of Double())
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   cSampleDataType = "Polar"
                   ' The polar sample gives three points, the last at (0, 5).
                   Ui.Invoke(main, "CreateSampleData")
                   WhenShown("formSave", Sub(f)
                                             Dim fs As unscanit_7.formSave = CType(f, unscanit_7.formSave)
                                             For r As Integer = 0 To fs.DataGridViewXY.RowCount - 1
                                                 ' Column 0 holds the radius and column 1 the angle
                                                 ' in degrees. The cells are read before Cancel
                                                 ' closes the window.
                                                 sCells.Add({CDbl(fs.DataGridViewXY.Item(0, r).Value), CDbl(fs.DataGridViewXY.Item(1, r).Value)})
                                             Next
                                             Ui.Click(fs.ButtonViewXYCancel)
                                         End Sub, Function(f) f.Text.StartsWith("View") AndAlso f.Cursor Is Cursors.Default)
                   Ui.Invoke(main, "mnuMainView_Click", main, EventArgs.Empty)
               End Sub)
        Assert.Equal(3, sCells.Count)
        ' (0, 5) lies on the y axis: r = 5 at 90 degrees.
        Assert.Equal(5.0, sCells(2)(0), 4)
        Assert.Equal(90.0, sCells(2)(1), 3)
    End Sub

    <Fact>
    Public Sub PrintPolarDataPrintsRadiusAndAngle()
        ' Printing goes to the default printer (here the PDF printer the README sets up).
        Assert.True(Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0, "No printer: set up the PDF printer as the README says.")
        Ui.Run(Sub()
                   Dim main As unscanit_7.formMain = StartMain()
                   cSampleDataType = "Polar"
                   Ui.Invoke(main, "CreateSampleData")
                   Ui.Invoke(main, "mnuMainPrint_Click", main, EventArgs.Empty)
               End Sub)
        ' The print handler raises a single prompt, listed with both its buttons.
        Assert.Equal({"Print (r, " & Chr(216) & ") Data|OK|Cancel"}, Ui.Answered)
        ' The page printed every point through ConvertPolar's slots; the last is (0, 5).
        Assert.Equal(5.0, sPolarVar(11), 4)
        Assert.Equal(90.0, sPolarVar(12), 3)
    End Sub

    <Fact>
    Public Sub SmoothWeightedQuadraticUsesTheSavitzkyGolayConstants()
        Dim sOld() As Single = Nothing
        Ui.Run(Sub()
                   ' y = i² / 10, plus 1 on even i and minus 1 on odd i, gives a parabola with
                   ' alternating noise. Smooth type 2 with number 0 selects the five-point window
                   ' described below.
                   SetData(20, Function(i) CSng(i * i / 10 + If(i Mod 2 = 0, 1, -1)))
                   sOld = Ys(1, 20)
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   iGraphSmoothType = 2
                   iGraphSmoothNumber = 0
                   ' This clicks OK on the dialog that the smooth button opens modally.
                   WhenShown("formXYMessages", Sub(f) Ui.Click(CType(f, unscanit_7.formXYMessages).ButtonGraphSmoothDerivOK))
                   Ui.Click(g.ButtonGraphSmooth)
                   CloseGraph(g)
               End Sub, DialogResult.Yes)
        ' 5 points: (-3, 12, 17, 12, -3) / 35; the two points at each end have no full window.
        Assert.Equal(16, iXYNum)
        For i As Integer = 3 To 18
            ' Output point i - 2 comes from input i. At i = 3, y = (-3(-0.9) + 12(1.4) + 17(-0.1)
            ' + 12(2.6) - 3(1.5)) / 35 = 44.5 / 35 ≈ 1.2714, and its x stays 3.
            Dim sExpected As Single = (-3 * sOld(i - 2) + 12 * sOld(i - 1) + 17 * sOld(i) + 12 * sOld(i + 1) - 3 * sOld(i + 2)) / 35
            Assert.Equal(sExpected, sYTT(i - 2), 4)
            Assert.Equal(CSng(i), sXTT(i - 2))
        Next
    End Sub

    <Fact>
    Public Sub FirstDerivativeOfAParabolaIsTheLine()
        Ui.Run(Sub()
                   ' Derivative type 2 with number 1 uses the seven-point window noted below,
                   ' which drops three points at each end.
                   SetData(20, Function(i) CSng(i * i))
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   iGraphDerivativeType = 2
                   iGraphSmoothNumber = 1
                   WhenShown("formXYMessages", Sub(f) Ui.Click(CType(f, unscanit_7.formXYMessages).ButtonGraphSmoothDerivOK))
                   Ui.Click(g.ButtonGraphDerivative)
                   CloseGraph(g)
               End Sub, DialogResult.Yes)
        ' 7 points leave x = 4 to 17, where d(x^2)/dx = 2x.
        Assert.Equal(14, iXYNum)
        For i As Integer = 1 To 14
            Assert.Equal(CSng(i + 3), sXTT(i))
            ' i = 1 gives x = 4 and y = 8, and i = 14 gives x = 17 and y = 34.
            Assert.Equal(2.0 * (i + 3), sYTT(i), 3)
        Next
    End Sub

    <Fact>
    Public Sub SecondDerivativeOfAParabolaIsConstant()
        Ui.Run(Sub()
                   ' Derivative type 4 with number 3 uses 11 points, dropping five at each end.
                   ' The second derivative of 3x² - x is 6 everywhere.
                   SetData(30, Function(i) CSng(3 * i * i - i))
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   iGraphDerivativeType = 4
                   iGraphSmoothNumber = 3
                   WhenShown("formXYMessages", Sub(f) Ui.Click(CType(f, unscanit_7.formXYMessages).ButtonGraphSmoothDerivOK))
                   Ui.Click(g.ButtonGraphDerivative)
                   CloseGraph(g)
               End Sub, DialogResult.Yes)
        ' 11 points leave 30 - 10 = 20 points, each 6.
        Assert.Equal(20, iXYNum)
        For i As Integer = 1 To 20
            Assert.Equal(6.0, sYTT(i), 3)
        Next
    End Sub

    <Fact>
    Public Sub AFlatZeroLineAndItsDerivativeAreGraphedWithoutAnError()
        Ui.Run(Sub()
                   SetData(10, Function(i) 0)
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   ' Even with every y at zero, the graph's y range has its maximum above its
                   ' minimum.
                   Assert.True(CSng(Ui.GetValue(g, "sGraphYmax")) > CSng(Ui.GetValue(g, "sGraphYmin")))
                   iGraphDerivativeType = 1
                   WhenShown("formXYMessages", Sub(f) Ui.Click(CType(f, unscanit_7.formXYMessages).ButtonGraphSmoothDerivOK))
                   Ui.Click(g.ButtonGraphDerivative)
                   CloseGraph(g)
               End Sub, DialogResult.Yes)
        ' The match is case-sensitive, on lowercase "error".
        Assert.DoesNotContain(Ui.Answered, Function(c) c.Contains("error"))
        ' Derivative type 1 leaves 9 of the 10 points, and the last is still 0.
        Assert.Equal(9, iXYNum)
        Assert.Equal(0.0!, sYTT(9))
    End Sub

    <Fact>
    Public Sub SmoothingFewerPointsThanTheWindowKeepsTheData()
        Ui.Run(Sub()
                   ' Four points are fewer than the window these settings select, so the count and
                   ' values stay as they were, with y(4) = 16.
                   SetData(4, Function(i) CSng(i * i))
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   iGraphSmoothType = 1
                   iGraphSmoothNumber = 0
                   WhenShown("formXYMessages", Sub(f) Ui.Click(CType(f, unscanit_7.formXYMessages).ButtonGraphSmoothDerivOK))
                   Ui.Click(g.ButtonGraphSmooth)
                   CloseGraph(g)
               End Sub, DialogResult.Yes)
        Assert.Equal(4, iXYNum)
        Assert.Equal(16.0!, sYTT(4))
    End Sub

    <Fact>
    Public Sub LeastSquaresParabolaFindsItsCoefficients()
        Ui.Run(Sub()
                   ' y = 1 + 2x + 3x², so the fit should return a = 1, b = 2 and c = 3.
                   SetData(10, Function(i) CSng(1 + 2 * i + 3 * i * i))
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   WhenShown("formXYMessages", Sub(f)
                                                   Dim fm As unscanit_7.formXYMessages = CType(f, unscanit_7.formXYMessages)
                                                   Ui.Click(fm.RadioButtonGraphLeast3)
                                                   Ui.Click(fm.ButtonGraphLeastOK)
                                               End Sub)
                   Ui.Click(g.ButtonGraphLeast)
                   CloseGraph(g)
               End Sub)
        Assert.Contains("Least Squares|OK", Ui.Answered)
        ' Here cMessage is the modGlobals one, holding the result text. Each "a = ..." line is
        ' found, and Substring(4) skips the four characters of "a = ", so only one-letter names
        ' work.
        Dim fValue = Function(cName As String) CDbl(cMessage.Split({vbCrLf}, StringSplitOptions.None).Single(Function(c) c.StartsWith(cName & " = ")).Substring(4))
        Assert.Equal(1.0, fValue("a"), 1)
        Assert.Equal(2.0, fValue("b"), 1)
        Assert.Equal(3.0, fValue("c"), 2)
    End Sub

    <Fact>
    Public Sub AreaBetweenCursorsIsMeasuredFromTheChord()
        ' This local cMessage shadows the modGlobals one within this test.
        Dim cMessage As String = ""
        Dim iFlag As Integer = -1
        Ui.Run(Sub()
                   ' The points are (1,0), (2,0), (3,2), (4,0) and (5,0), with the cursors on
                   ' points 2 and 4.
                   SetData(5, Function(i) CSng(If(i = 3, 2, 0)))
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   Ui.SetValue(g, "iLCP", 2)
                   Ui.SetValue(g, "iRCP", 4)
                   Ui.Click(g.ButtonGraphArea)
                   cMessage = g.LabelGraphMessage.Text
                   ' Escape goes through the form's own key handler, after which iAreaFlag is
                   ' read.
                   Ui.Invoke(g, "formGraph_KeyDown", g, New KeyEventArgs(Keys.Escape))
                   iFlag = CInt(Ui.GetValue(g, "iAreaFlag"))
                   CloseGraph(g)
               End Sub)
        ' (2,0), (3,2), (4,0) over the chord y = 0: a triangle of area 2.
        Assert.StartsWith("Area: 2" & vbCrLf, cMessage)
        Assert.Equal(0, iFlag)
    End Sub

    <Fact>
    Public Sub DeleteUndoAndInsertByKeyboard()
        Ui.Run(Sub()
                   ' y = 10i makes every point recognisable by its y.
                   SetData(5, Function(i) CSng(10 * i))
                   Dim g As unscanit_7.formGraph = OpenGraph()
                   iGraphCursor = 1
                   Ui.SetValue(g, "iLCP", 2)
                   ' Deleting point 2 shifts the old point 3 (y = 30) down into slot 2.
                   Ui.Click(g.ButtonGraphDelete)
                   Assert.Equal(4, iXYNum)
                   Assert.Equal(30.0F, sYTT(2))
                   ' Undo puts point 2 back in its slot with y = 20.
                   Ui.Click(g.mnuGraphUndoMostRecentPointDelete)
                   Assert.Equal(5, iXYNum)
                   Assert.Equal(20.0F, sYTT(2))
                   iGraphInsertMode = 1
                   ' The left cursor is set again so the insert lands after point 2, whatever the
                   ' delete and undo left it at.
                   Ui.SetValue(g, "iLCP", 2)
                   WhenShown("formXYMessages", Sub(f)
                                                   Dim fm As unscanit_7.formXYMessages = CType(f, unscanit_7.formXYMessages)
                                                   fm.TextBoxInsertEdit1.Text = "2.5"
                                                   fm.TextBoxInsertEdit2.Text = "25"
                                                   Ui.Click(fm.ButtonGraphInsertEditOK)
                                               End Sub)
                   Ui.Click(g.ButtonGraphInsert)
                   CloseGraph(g)
               End Sub)
        Assert.Equal(6, iXYNum)
        ' The new point (2.5, 25) sits at index 3 between x = 2 and x = 3, and the old third point
        ' moves to index 4.
        Assert.Equal(2.5F, sXTT(3))
        Assert.Equal(25.0F, sYTT(3))
        Assert.Equal(30.0F, sYTT(4))
    End Sub

End Class
