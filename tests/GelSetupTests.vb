' Gel set-up window (formGelSetup: sample image, mode and options pages), the formGelMessages pages
' formGel opens, and the gel help topics they reach. Run as the gel demo edition past its checks
' (bDemo True, gel module chosen).
Imports G = unscanit_7.modGlobals

''' <summary>
''' Every test drives the real forms through the shared globals in modGlobals (aliased G), so each
''' one sets the global values its form reads before showing it, and it reads its results back from
''' those globals, the form's controls or the captions collected in Ui.Answered.
''' </summary>
Public Class GelSetupTests

    ''' <summary>Runs a body on the UI thread; no error box of the forms' GeneralErrorHandler may have opened.</summary>
    Friend Shared Sub RunGel(ByVal body As Action)
        ' The check on Ui.Answered comes after the whole body has run, so an error box raised
        ' anywhere in the body, including in a timer tick, fails the test.
        Ui.Run(body)
        Assert.DoesNotContain(Ui.Answered, Function(c) c.StartsWith("form"))
    End Sub

    ''' <summary>Sets the state the gel demo edition has when Analyze Gel opens the set-up window.</summary>
    Private Shared Sub GelDemoState()
        ' The globals persist from one test to the next, so this resets every value the set-up
        ' pages depend on rather than relying on defaults. A test that needs a different sample,
        ' mode or draw method overwrites the value after calling this.
        G.bDemo = True
        G.cDigMode = "G"
        G.iStartup = 1
        G.iBypass = 0
        G.iCancelFlag = 0
        G.iGelImageColorMode = 2
        G.iGelColorMode = 2
        G.iGelHSBRange = 25
        G.iGelOptical = 1
        G.iWarningPerm1 = 1
        G.iImageWidth = 500
        G.iImageHeight = 400
    End Sub

    ''' <summary>Opens the set-up window on a page, as formGel does (minus the modal wait).</summary>
    Private Shared Function ShowSetup(ByVal cPage As String) As unscanit_7.formGelSetup
        ' The window picks its page from G.cSetupPage, so the page must be set before the form is
        ' constructed and shown.
        G.cSetupPage = cPage
        Dim f As New unscanit_7.formGelSetup
        f.Show()
        ' Pumping messages for 400 ms lets the form's load and its first timer ticks run before
        ' the caller asserts anything.
        Ui.Pump(400)
        Return f
    End Function

    ''' <summary>
    ''' Returns Nothing when the help form is showing a panel other than the mode panel. Otherwise
    ''' it returns "title|first label", so a recorded note shows both which help window opened and
    ''' which topic it opened on.
    ''' </summary>
    Private Shared Function HelpModeNote(ByVal f As Form) As String
        Dim h As unscanit_7.formGelHelp = CType(f, unscanit_7.formGelHelp)
        If Not h.PanelHelpMode.Visible Then Return Nothing
        Return h.Text & "|" & h.LabelHelpMode1.Text
    End Function

    ''' <summary>
    ''' Works like HelpModeNote but for the options panel, whose first label names the option the
    ''' help is about.
    ''' </summary>
    Private Shared Function HelpOptionsNote(ByVal f As Form) As String
        Dim h As unscanit_7.formGelHelp = CType(f, unscanit_7.formGelHelp)
        If Not h.PanelHelpOptions.Visible Then Return Nothing
        Return h.Text & "|" & h.LabelHelpOptions1.Text
    End Function

    ' ---------------------------------------------------------------- sample image page

    <Fact>
    Public Sub DemoPage_SampleChosenAndOK_LoadsSampleWithItsOptions()
        RunGel(Sub()
                   GelDemoState()
                   ' The page starts with no sample chosen (0). The assertion further down shows
                   ' that opening the page pre-selects sample 1.
                   G.iGelDemoImage = 0
                   G.iGelScanMode = 1 : G.iGelBackCorrectionDotBlot = 0 : G.iGelDrawMethodDotBlot = 1
                   Dim f = ShowSetup("GelDemoSetup")
                   Assert.True(f.PanelGelDemoSetup.Visible)
                   Assert.Equal(1, G.iGelDemoImage)
                   ' The highlight frame sits 14 pixels up and to the left of the chosen spot. For
                   ' sample 1 that spot is (286, 57), so the frame's location is (272, 43).
                   Assert.Equal(New Point(286 - 14, 57 - 14), f.PictureBoxGelDemoSetupHighlight.Location)
                   ' formTutorial is a private field read by reflection. The tutorial window must
                   ' be on screen beside the page and gone once OK closes the page.
                   Dim formTutorial As Form = CType(Ui.GetValue(f, "formTutorial"), Form)
                   Assert.True(formTutorial.Visible)

                   Ui.Click(f.ButtonGelDemoSetup3)
                   Assert.Equal(3, G.iGelDemoImage)
                   Assert.Equal(New Point(496 - 14, 227 - 14), f.PictureBoxGelDemoSetupHighlight.Location)
                   Ui.Click(f.ButtonGelDemoSetupOK)
                   Ui.Pump(100)

                   ' Sample 3 is the dot-blot image. OK replaces the scan mode, draw method and
                   ' background correction values set before the page opened with that sample's
                   ' own values: mode 3, negative 1, correction 2, draw method 2.
                   Assert.EndsWith("\Demo-gel-dotblot.jpg", G.cImageNameGel)
                   Assert.Equal(3, G.iGelScanMode)
                   Assert.Equal(1, G.iGelNegative)
                   Assert.Equal(2, G.iGelBackCorrectionDotBlot)
                   Assert.Equal(2, G.iGelDrawMethodDotBlot)
                   Assert.Equal(0, G.iCancelFlag)
                   Assert.False(f.Visible)
                   Assert.False(formTutorial.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub DemoPage_YourOwnImage_KeepsDemoImageZeroForThePasscode()
        RunGel(Sub()
                   GelDemoState()
                   ' A sample was chosen before (2). Picking button 4, the user's own image, must
                   ' put iGelDemoImage back to 0 and set the image name text, while the scan mode
                   ' is left at 1.
                   G.iGelDemoImage = 2
                   G.iGelScanMode = 1
                   Dim f = ShowSetup("GelDemoSetup")
                   Ui.Click(f.ButtonGelDemoSetup4)
                   Ui.Click(f.ButtonGelDemoSetupOK)
                   Ui.Pump(100)
                   Assert.Equal(0, G.iGelDemoImage)
                   Assert.Equal("Your Demo Image", G.cImageNameGel)
                   Assert.Equal(1, G.iGelScanMode)
                   Assert.Equal(0, G.iCancelFlag)
               End Sub)
    End Sub

    <Fact>
    Public Sub DemoPage_Cancel_LoadsNothing()
        RunGel(Sub()
                   GelDemoState()
                   ' A name is filled in beforehand so the test can show that Cancel clears it to
                   ' an empty string, as well as setting the cancel flag.
                   G.cImageNameGel = "x"
                   Dim f = ShowSetup("GelDemoSetup")
                   Ui.Click(f.ButtonGelDemoSetupCancel)
                   Ui.Pump(100)
                   Assert.Equal(1, G.iCancelFlag)
                   Assert.Equal("", G.cImageNameGel)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub DemoPage_HelpSpot_OpensSampleImageHelp()
        Dim lNotes As New List(Of String)
        RunGel(Sub()
                   GelDemoState()
                   Dim f = ShowSetup("GelDemoSetup")
                   ' The helper watches for formGelHelp, records the note from HelpModeNote and
                   ' closes the help window. Stopping the returned timer afterwards keeps it from
                   ' acting in later tests.
                   Dim t = CloseWhenShown("formGelHelp", AddressOf HelpModeNote, lNotes)
                   ' The mouse-down at (220, 215) on the sample picture falls on the spot that
                   ' opens help for the segment-analysis sample.
                   MouseDownAt(f.PictureBoxGelDemoSetup, 220, 215)
                   t.Stop()
                   f.Close()
               End Sub)
        Assert.Equal({"Sample Gel Images - Help|Segment Analysis"}, lNotes.ToArray())
    End Sub

    ''' <summary>
    ''' Walks the full Analyze Gel path from the main window with the demo state, while AnswerModal
    ''' clicks through each modal page as a user would. formGel must then refuse sample 2, show
    ''' "Demo Image Error", and neither keep its dialog running nor leave the tutorial window up.
    ''' </summary>
    <Fact>
    Public Sub DemoSampleRefusedInFormGel_EndsAnalyzeGelAndItsTutorial()
        Dim bStuck As Boolean = False
        Dim formTutorial As Form = Nothing
        RunGel(Sub()
                   ' Sample gel 2 and each page's OK, as the user takes them, from the main window (on its
                   ' start page the user picks the main menu).
                   Dim tPages As Timer = AnswerModal(Function(frm As Form)
                                                         Dim fs = TryCast(frm, unscanit_7.formGelSetup)
                                                         If fs IsNot Nothing AndAlso fs.PanelGelDemoSetup.Visible Then
                                                             Ui.Click(fs.ButtonGelDemoSetup2) : Ui.Click(fs.ButtonGelDemoSetupOK)
                                                             ' The sample lies beside the program, not beside the test runner.
                                                             G.cImageNameGel = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Demo-gel-segments.jpg")
                                                         End If
                                                         If fs IsNot Nothing AndAlso fs.PanelGelSetupMode.Visible Then Ui.Click(fs.ButtonGelSetupModeOK)
                                                         If fs IsNot Nothing AndAlso fs.PanelGelSetupOptions.Visible Then Ui.Click(fs.ButtonGelSetupOptionsOK)
                                                         If TypeOf frm Is unscanit_7.formSplash Then G.iStartupChoice = 3 : frm.Close()
                                                         Return False
                                                     End Function)
                   ' Should formGel's dialog still run 3 s after the refusal, its wait is ended as Exit ends it.
                   Dim dtRefused As DateTime = DateTime.MaxValue
                   ' This watchdog ticks every 500 ms while formGel's dialog is modal. It records
                   ' when the refusal box first appears in Ui.Answered.
                   Dim tStuck As New Timer With {.Interval = 500}
                   AddHandler tStuck.Tick, Sub()
                                               ' Going by the m_ field name, this reads the
                                               ' My.Forms backing field, so it sees whether a
                                               ' formGel default instance exists without creating
                                               ' one. If there is none, or it is not modal, there
                                               ' is nothing to end.
                                               Dim fg As Form = CType(Ui.GetValue(MyForms(), "m_formGel"), Form)
                                               If fg Is Nothing OrElse Not fg.Modal Then Exit Sub
                                               If dtRefused = DateTime.MaxValue AndAlso Ui.Answered.Any(Function(c) c.StartsWith("Demo Image Error")) Then dtRefused = DateTime.Now
                                               ' Until the refusal is seen, dtRefused stays at
                                               ' DateTime.MaxValue. Now minus MaxValue is a large
                                               ' negative number of seconds, which is below 3, so
                                               ' the tick does nothing. After the refusal, the tick
                                               ' acts only once 3 seconds have passed.
                                               If (DateTime.Now - dtRefused).TotalSeconds < 3 Then Exit Sub
                                               bStuck = True
                                               ' Before ending the dialog, the watchdog sets bStuck
                                               ' so the failure is still reported, and the test
                                               ' runner does not hang on a modal loop that would
                                               ' never end.
                                               Ui.SetValue(fg, "iLocalExit", 1) : G.iKKFlag = 1
                                           End Sub
                   Dim fMain As Form = CType(Ui.GetValue(MyForms(), "formMain"), Form)
                   Try
                       fMain.Show()
                       ' The demo state is set only after the main window has loaded and been
                       ' pumped, so whatever its start-up assigns is overwritten before Analyze
                       ' Gel is invoked.
                       Ui.Pump(1500)
                       GelDemoState()
                       tStuck.Start()
                       ' The private menu handler is invoked by name with a Nothing sender and
                       ' empty event arguments, the same as a menu click that passes no data.
                       Ui.Invoke(fMain, "mnuMainAnalyzeGel_Click", Nothing, EventArgs.Empty)
                       Ui.Pump(200)
                       ' The tutorial window is read after Analyze Gel returns, so the final
                       ' assertion can check that it was closed rather than left showing.
                       formTutorial = CType(Ui.GetValue(MyForms(), "m_formFloating"), Form)
                   Finally
                       ' Both timers are stopped even if the run throws, so they cannot answer
                       ' dialogs or end modal loops in later tests. The main window is hidden
                       ' again for the same reason.
                       tPages.Stop()
                       tStuck.Stop()
                       fMain.Hide()
                   End Try
               End Sub)
        Assert.Contains(Ui.Answered, Function(c) c.StartsWith("Demo Image Error"))
        Assert.False(bStuck, "formGel's dialog still ran after the refusal")
        Assert.False(formTutorial.Visible, "the tutorial stayed on screen")
    End Sub

    ' ---------------------------------------------------------------- mode page

    <Fact>
    Public Sub ModePage_SampleImage_FlashesPreselectedMode()
        RunGel(Sub()
                   GelDemoState()
                   G.iGelDemoImage = 2
                   G.iGelScanMode = 1 : G.iGelNegative = 1
                   G.cSetupPage = "GelSetupMode"
                   Dim f As New unscanit_7.formGelSetup
                   ' This is called by hand before Show, so the mode page opens with sample 2's
                   ' pre-selected values. For scan mode 1 with negative 1, that is setup button 4
                   ' and a caption containing "pre-selected".
                   f.AssignDemoSampleValues()
                   f.Show()
                   Ui.Pump(400)
                   Assert.Equal(4, Ui.GetValue(f, "iSetupButton"))
                   Assert.Contains("pre-selected", f.Text)
                   Assert.True(f.TimerHighlightGel.Enabled)
                   Dim lSeen As New HashSet(Of Boolean)
                   ' Sampling the highlight's visibility 25 times, 100 ms apart, over about 2.5 s
                   ' must show both True and False. That means the timer is flashing the
                   ' pre-selected mode.
                   For i As Integer = 1 To 25
                       Ui.Pump(100)
                       lSeen.Add(f.PictureBoxGelSetupModeHighlight.Visible)
                   Next
                   Assert.Equal(2, lSeen.Count)

                   ' Another mode chosen: its highlight stays steady.
                   Ui.Click(f.ButtonGelSetupMode1p)
                   ' Once the user picks a different mode, every sample must be True. The
                   ' highlight is steady, with no flashing left over from the pre-selection.
                   lSeen.Clear()
                   For i As Integer = 1 To 25
                       Ui.Pump(100)
                       lSeen.Add(f.PictureBoxGelSetupModeHighlight.Visible)
                   Next
                   Assert.Equal({True}, lSeen.ToArray())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ModePage_OKWithOtherModeThanSample_WarnsAndKeepsChoice()
        RunGel(Sub()
                   GelDemoState()
                   G.iGelDemoImage = 2
                   ' Sample 2 pre-selects a mode. Choosing 3p instead and pressing OK must raise
                   ' exactly one warning, answered with OK, and then keep the user's choice: scan
                   ' mode 3, negative 1, with speed 0 turned into 1 and the flashing timer
                   ' stopped.
                   G.iGelScanMode = 2 : G.iGelNegative = 2
                   G.iGelSpeed = 0
                   Dim f = ShowSetup("GelSetupMode")
                   Ui.Click(f.ButtonGelSetupMode3p)
                   Ui.Click(f.ButtonGelSetupModeOK)
                   Ui.Pump(100)
                   Assert.Equal({"Gel Analysis Mode|OK"}, Ui.Answered.ToArray())
                   Assert.Equal(3, G.iGelScanMode)
                   Assert.Equal(1, G.iGelNegative)
                   Assert.Equal(1, G.iGelSpeed)
                   Assert.Equal(0, G.iCancelFlag)
                   Assert.False(f.Visible)
                   Assert.False(f.TimerHighlightGel.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModePage_Cancel_SetsCancelFlag()
        RunGel(Sub()
                   GelDemoState()
                   G.iGelDemoImage = 1
                   Dim f = ShowSetup("GelSetupMode")
                   Ui.Click(f.ButtonGelSetupModeCancel)
                   Ui.Pump(100)
                   Assert.Equal(1, G.iCancelFlag)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModePage_CloseBox_CountsAsCancel()
        RunGel(Sub()
                   GelDemoState()
                   G.iGelDemoImage = 1
                   Dim f = ShowSetup("GelSetupMode")
                   ' Closing the form directly counts as Cancel. Because it was opened modelessly
                   ' with Show, closing it also disposes it.
                   f.Close()
                   Ui.Pump(100)
                   Assert.Equal(1, G.iCancelFlag)
                   Assert.True(f.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModePage_HelpSpot_OpensModeHelp()
        Dim lNotes As New List(Of String)
        RunGel(Sub()
                   GelDemoState()
                   Dim f = ShowSetup("GelSetupMode")
                   Dim t = CloseWhenShown("formGelHelp", AddressOf HelpModeNote, lNotes)
                   ' This spot on the mode picture opens the mode help on the Negative
                   ' segment-analysis topic.
                   MouseDownAt(f.PictureBoxGelSetupMode, 420, 310)
                   t.Stop()
                   f.Close()
               End Sub)
        Assert.Equal({"Gel Analysis Mode - Help|Segment Analysis (Negative)"}, lNotes.ToArray())
    End Sub

    ' ---------------------------------------------------------------- options page

    Private Shared Function ShowLaneOptions() As unscanit_7.formGelSetup
        ' The options page is opened in lane mode with draw method 2, six lanes and a lane value
        ' of 70. The tests below change these values through the text boxes.
        GelDemoState()
        G.iGelDemoImage = 0
        G.iGelScanMode = 1 : G.iGelNegative = 1
        G.iGelSequenceMode = 1
        G.iGelDrawMethod = 2 : G.iGelDrawMethodLane = 2
        G.iGelCloneLaneNumber = 6
        G.iGelCloneLaneHoriz = 70
        Return ShowSetup("GelSetupOptions")
    End Function

    <Fact>
    Public Sub OptionsPage_TypedLaneCountOutOfRange_IsRefusedAndOldValueKept()
        RunGel(Sub()
                   Dim f = ShowLaneOptions()
                   Assert.True(f.GroupBoxLaneDrawing.Visible)
                   Assert.Equal("6", f.TextBoxLaneDrawing1.Text)
                   ' An out-of-range value is rejected as soon as it is typed. Both 101 and 0 put
                   ' the box straight back to 6, while 12 stays in the box.
                   f.TextBoxLaneDrawing1.Text = "101"
                   Assert.Equal("6", f.TextBoxLaneDrawing1.Text)
                   f.TextBoxLaneDrawing1.Text = "0"
                   Assert.Equal("6", f.TextBoxLaneDrawing1.Text)
                   f.TextBoxLaneDrawing1.Text = "12"
                   Assert.Equal("12", f.TextBoxLaneDrawing1.Text)
                   ' A typed value stays in the box only. The global still holds 6 until OK stores
                   ' it.
                   Assert.Equal(6, G.iGelCloneLaneNumber)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_OKWithEmptyLaneCount_IsRefusedAndFormStaysOpen()
        RunGel(Sub()
                   Dim f = ShowLaneOptions()
                   ' An empty lane count is allowed in the box but refused on OK. OK shows the
                   ' "Number of Lanes" box, puts the old 6 back and keeps the form open.
                   f.TextBoxLaneDrawing1.Text = ""
                   Ui.Click(f.ButtonGelSetupOptionsOK)
                   Assert.Contains(Ui.Answered, Function(c) c.StartsWith("Number of Lanes"))
                   Assert.Equal("6", f.TextBoxLaneDrawing1.Text)
                   Assert.True(f.Visible)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_OK_StoresTypedLaneValues()
        RunGel(Sub()
                   Dim f = ShowLaneOptions()
                   f.TextBoxLaneDrawing1.Text = "8"
                   f.TextBoxLaneDrawing2.Text = "55"
                   ' The second line-type radio button maps to iGelLineType 2. The lane draw
                   ' method is left at the 2 set before the page opened.
                   Ui.Click(f.RadioButtonSegmentLineType2)
                   Ui.Click(f.ButtonGelSetupOptionsOK)
                   Ui.Pump(100)
                   Assert.Equal(8, G.iGelCloneLaneNumber)
                   Assert.Equal(55, G.iGelCloneLaneHoriz)
                   Assert.Equal(2, G.iGelLineType)
                   Assert.Equal(2, G.iGelDrawMethodLane)
                   Assert.Equal(0, G.iCancelFlag)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_TypedDotBlotGridCounts_AreRefusedAndOldValuesKept()
        RunGel(Sub()
                   GelDemoState()
                   G.iGelDemoImage = 0
                   ' Scan mode 3 (dot blot) with draw method 2 shows the segment drawing group in
                   ' place of the lane group.
                   G.iGelScanMode = 3 : G.iGelNegative = 1
                   G.iGelDrawMethod = 2 : G.iGelDrawMethodDotBlot = 2
                   G.iGelCloneDotColNumber = 5 : G.iGelCloneDotRowNumber = 7
                   G.iGelCloneSegColNumber = 2 : G.iGelCloneSegRowNumber = 3
                   Dim f = ShowSetup("GelSetupOptions")
                   Assert.True(f.GroupBoxSegmentDrawing.Visible)
                   f.TextBoxSegmentDrawing1.Text = "0"
                   ' Both a zero count and a non-integer like 2.5 are rejected as they are typed,
                   ' so the columns and rows boxes go back to 5 and 7.
                   f.TextBoxSegmentDrawing3.Text = "2.5"
                   Assert.Equal("5", f.TextBoxSegmentDrawing1.Text)
                   Assert.Equal("7", f.TextBoxSegmentDrawing3.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_Default_RestoresDefaultOptions()
        RunGel(Sub()
                   Dim f = ShowLaneOptions()
                   ' These globals are changed after the page is already showing, so Default must
                   ' reset the globals themselves and not just the controls. Afterwards it shows
                   ' "Default Options", sets four lanes and "100", and returns every other value
                   ' here to 1.
                   G.iGelLineType = 3 : G.iGelSpeed = 0 : G.iGelOptical = 2 : G.iGelScanDirection = 2
                   Ui.Click(f.ButtonGelSetupOptionsDefault)
                   Assert.Contains(Ui.Answered, Function(c) c.StartsWith("Default Options"))
                   Assert.Equal(4, G.iGelCloneLaneNumber)
                   Assert.Equal("100", f.TextBoxLaneDrawing2.Text)
                   Assert.Equal(1, G.iGelLineType)
                   Assert.Equal(1, G.iGelSpeed)
                   Assert.Equal(1, G.iGelOptical)
                   Assert.Equal(1, G.iGelScanDirection)
                   Assert.True(f.RadioButtonLaneDrawing1.Checked)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_Cancel_SetsCancelFlag()
        RunGel(Sub()
                   Dim f = ShowLaneOptions()
                   Ui.Click(f.ButtonGelSetupOptionsCancel)
                   Ui.Pump(100)
                   Assert.Equal(1, G.iCancelFlag)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_TwelveHelpButtons_OpenTheirHelpPages()
        Dim lNotes As New List(Of String)
        RunGel(Sub()
                   Dim f = ShowLaneOptions()
                   Dim t = CloseWhenShown("formGelHelp", AddressOf HelpOptionsNote, lNotes)
                   For Each b As Button In {f.ButtonGelMainImageViewHelp, f.ButtonGelColorModeHelp, f.ButtonBackgroundCorrectionHelp,
                                            f.ButtonOpticalIntensityHelp, f.ButtonScanDirectionHelp, f.ButtonLaneDrawingHelp,
                                            f.ButtonSegmentLineTypeHelp, f.ButtonLaneWidthHelp, f.ButtonSaturationCheckingHelp,
                                            f.ButtonACGTSequenceModeHelp, f.ButtonGelSpeedHelp}
                       Ui.Click(b)
                   Next
                   ' The segment drawing help opens its dot-blot topic only in scan mode 3, so the
                   ' mode is switched after the first eleven buttons and before the twelfth.
                   G.iGelScanMode = 3
                   Ui.Click(f.ButtonSegmentDrawingHelp)
                   t.Stop()
                   f.Close()
               End Sub)
        ' The notes keep the order the buttons were clicked. The "Gel Analysis Options - Help|"
        ' prefix is shared by all twelve notes and is removed so only the topic names are
        ' compared.
        Assert.Equal({"Main Image View", "Color Mode", "Background Correction", "Optical Intensity Calculation", "Scan Direction",
                      "Lane Drawing Method", "Segment Box Line Type", "Lane Width", "Saturation Checking", "ACGT Sequence Mode",
                      "Digitizing Speed", "Dot Blot Segment Drawing Method"},
                     lNotes.Select(Function(c) c.Replace("Gel Analysis Options - Help|", "")).ToArray())
    End Sub

    <Fact>
    Public Sub OptionsPage_RotateInfo_OpensRotatePage()
        Dim lNotes As New List(Of String)
        RunGel(Sub()
                   Dim f = ShowLaneOptions()
                   ' The Rotate button opens formSplash. The note records the page it was told to
                   ' show through G.cSplashPage.
                   Dim t = CloseWhenShown("formSplash", Function(s) G.cSplashPage, lNotes)
                   Ui.Click(f.ButtonGelRotate)
                   t.Stop()
                   f.Close()
               End Sub)
        Assert.Equal({"Rotate"}, lNotes.ToArray())
    End Sub

End Class

''' <summary>
''' Each formGelMessages page reads its inputs from G.iMessageSendFlag values and other globals, and
''' reports back through G.iMessageReturnFlag values. These tests set the inputs, drive one page
''' each and check the returns.
''' </summary>
Public Class GelMessagesTests

    Private Shared Sub RunGel(ByVal body As Action)
        GelSetupTests.RunGel(body)
    End Sub

    ''' <summary>
    ''' formGelMessages chooses its page from G.cMessagePage when it is created, so the page name is
    ''' set before New.
    ''' </summary>
    Private Shared Function ShowPage(ByVal cPage As String) As unscanit_7.formGelMessages
        G.cMessagePage = cPage
        Dim f As New unscanit_7.formGelMessages
        f.Show()
        Ui.Pump(400)
        Return f
    End Function

    <Fact>
    Public Sub EditSegValuesPage_ShowsBoxValues_RefusesBoxOutsideImage()
        RunGel(Sub()
                   G.iGelProgressFlag = 0 : G.iGelScanMode = 2 : G.iGelDrawMethod = 1
                   G.cGelModeText1 = "Segment" : G.cGelModeText2 = "Segments"
                   G.iImageWidth = 500 : G.iImageHeight = 400
                   G.iMessageSendFlag1 = 1 : G.iMessageSendFlag2 = 0
                   G.cSegName(1) = "S1"
                   ' Box 1 spans left 40 to right 90 and top 10 to bottom 110. The page shows it
                   ' as position (40, 10) with width 50 (90 − 40) and height 100 (110 − 10).
                   G.iGelBoxLeft(1) = 40 : G.iGelBoxRight(1) = 90 : G.iGelBoxTop(1) = 10 : G.iGelBoxBottom(1) = 110
                   Dim f = ShowPage("GelEditSegValues")
                   Assert.Equal("Edit Segment Values", f.Text)
                   Assert.Equal({"S1", "40", "10", "50", "100"}, {f.TextBoxEditSegValuesName.Text, f.TextBoxEditSegValues1.Text,
                                 f.TextBoxEditSegValues2.Text, f.TextBoxEditSegValues3.Text, f.TextBoxEditSegValues4.Text})
                   ' With left set to 480 and width kept at 50, the box would reach 530, past the
                   ' image width of 500. OK must therefore warn and leave iGelBoxLeft(1) at 40.
                   f.TextBoxEditSegValues1.Text = "480"
                   Ui.Click(f.ButtonGelEditSegValuesOK)
                   Assert.Contains(Ui.Answered, Function(c) c.StartsWith("Segment Location Warning"))
                   Assert.Equal(40, G.iGelBoxLeft(1))
                   Assert.True(f.Visible)
                   Ui.Click(f.ButtonGelEditSegValuesCancel)
                   ' Cancel leaves the return flag at 0, so the caller applies no change.
                   Assert.Equal(0, G.iMessageReturnFlag1)
               End Sub)
    End Sub

    <Fact>
    Public Sub SetColorsPage_ShowsMarkers_ClickPicksColour_DefaultRestores()
        RunGel(Sub()
                   G.cGelModeText3 = "Lane"
                   G.iGelCrosshairColor = 1 : G.iGelBoxColor = 3 : G.iGelBoxColorHighlight = 4
                   G.iGelProfileColor = 5 : G.iGelProfileColor2 = 6 : G.iGelProfileColor3 = 7
                   Dim f = ShowPage("GelSetColors")
                   Assert.Equal("Lane Box Color", f.GroupBoxGelSetColors2.Text)
                   ' The marker's left edge is colour index × 18 + the strip's left + 3. For box
                   ' colour 3 that is 54 + left + 3.
                   Assert.Equal(3 * 18 + f.PictureBoxGelSetColors2.Left + 3, f.PictureBoxGelSetColors2a.Left)
                   ' A click at x = 40 falls between 36 and 53, the 18-pixel swatch for index 2.
                   ' The box colour becomes 2 and the marker moves to 36 + left + 3.
                   Ui.Invoke(f.PictureBoxGelSetColors2, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 40, 5, 0))
                   Assert.Equal(2, G.iGelBoxColor)
                   Assert.Equal(2 * 18 + f.PictureBoxGelSetColors2.Left + 3, f.PictureBoxGelSetColors2a.Left)
                   Ui.Click(f.ButtonGelSetColorsDefault)
                   ' Default resets all six colours at once, including the highlight colour, which
                   ' was already 4.
                   Assert.Equal({12, 12, 4, 12, 13, 9}, {G.iGelCrosshairColor, G.iGelBoxColor, G.iGelBoxColorHighlight,
                                                         G.iGelProfileColor, G.iGelProfileColor2, G.iGelProfileColor3})
                   Ui.Click(f.ButtonGelSetColorsOK)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SequenceNamePage_UsedLettersDisabled_LetterNamesLane()
        RunGel(Sub()
                   G.iGelNum = 2 : G.iGelDrawMethod = 1
                   ' Segment 1 is already named "A", so the A button is disabled. Segment 2 has a
                   ' plain number name with bSegName False, and it is the segment the page names,
                   ' because iMessageSendFlag1 is 2.
                   G.cSegName(1) = "A" : G.cSegName(2) = "2" : G.bSegName(2) = False
                   G.iMessageSendFlag1 = 2
                   Dim f = ShowPage("GelSequenceName")
                   Assert.False(f.ButtonGelSequenceNameA.Enabled)
                   Assert.True(f.ButtonGelSequenceNameG.Enabled)
                   Ui.Click(f.ButtonGelSequenceNameG)
                   Assert.Equal("G", G.cSegName(2))
                   Assert.True(G.bSegName(2))
                   Assert.Equal(1, G.iMessageReturnFlag1)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub DensityAutoFindPage_ShowsSettings_RefusesZeroWidth_DefaultThenOKStores()
        RunGel(Sub()
                   ' The page shows sensitivity 7 and width 9. A width of 0 is refused with
                   ' "Minimum Peak Width" and the stored 9 is kept. Default followed by OK then
                   ' stores mode 5, threshold 0.022 and width 15.
                   G.iGelAutoFindMode = 7 : G.iGelAutoFindPeakWidth = 9 : G.sGelAutoFindThresh = 0.006
                   Dim f = ShowPage("GelDensityAutoFind")
                   Assert.True(f.RadioButtonGelDensitySensitivity7.Checked)
                   Assert.Equal("9", f.TextBoxGelDensityAutoFind.Text)
                   f.TextBoxGelDensityAutoFind.Text = "0"
                   Ui.Click(f.ButtonGelDensityAutoFindOK)
                   Assert.Contains(Ui.Answered, Function(c) c.StartsWith("Minimum Peak Width"))
                   Assert.Equal(9, G.iGelAutoFindPeakWidth)
                   Ui.Click(f.ButtonGelDensityAutoFindDefault)
                   Ui.Click(f.ButtonGelDensityAutoFindOK)
                   Assert.Equal(5, G.iGelAutoFindMode)
                   ' The ! suffix makes the expected value a Single literal, so it is compared at
                   ' Single precision.
                   Assert.Equal(0.022!, G.sGelAutoFindThresh)
                   Assert.Equal(15, G.iGelAutoFindPeakWidth)
                   Assert.Equal(1, G.iMessageReturnFlag1)
               End Sub)
    End Sub

    <Fact>
    Public Sub RelativeMobilityPage_ShowsPositions_RefusesStartBelowTracking()
        RunGel(Sub()
                   G.iGelScanDirection = 1
                   G.iImageHeight = 400 : G.iPanelHeight = 400
                   ' The start position is 50 and the tracking position is 300. With an image
                   ' height of 400 the range label reads "0 - 400".
                   G.iMessageSendFlag1 = 50 : G.iMessageSendFlag2 = 300 : G.iMessageSendFlag3 = 0
                   Dim f = ShowPage("GelRelativeMobility")
                   Assert.Equal({"50", "300", "Range: 0 - 400"}, {f.TextBoxGelRelativeMobilityYStart.Text,
                                 f.TextBoxGelRelativeMobilityYTracking.Text, f.LabelGelRelativeMobilityRange.Text})
                   ' With scan direction 1, a start of 350 lies past the tracking line at 300. OK
                   ' then shows the "Relative Mobility Positions" box and keeps the page open. A
                   ' start of 60 is accepted and both positions are returned.
                   f.TextBoxGelRelativeMobilityYStart.Text = "350"
                   Ui.Click(f.ButtonGelRelativeMobilityOK)
                   Assert.Equal({"Relative Mobility Positions|OK"}, Ui.Answered.ToArray())
                   Assert.True(f.Visible)
                   f.TextBoxGelRelativeMobilityYStart.Text = "60"
                   Ui.Click(f.ButtonGelRelativeMobilityOK)
                   Assert.Equal(60, G.iMessageReturnFlag1)
                   Assert.Equal(300, G.iMessageReturnFlag2)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SlideSegBoxesPage_ArrowClickSlidesAllBoxes()
        RunGel(Sub()
                   G.cGelModeText2 = "Lanes"
                   G.iGelNum = 2
                   G.iGelBoxLeft(1) = 40 : G.iGelBoxRight(1) = 90 : G.iGelBoxTop(1) = 10 : G.iGelBoxBottom(1) = 110
                   G.iGelBoxLeft(2) = 140 : G.iGelBoxRight(2) = 190 : G.iGelBoxTop(2) = 10 : G.iGelBoxBottom(2) = 110
                   Dim f = ShowPage("GelSlideSegBoxes")
                   Assert.Equal("Slide All Lanes", f.Text)
                   ' Two arrow clicks on the panel, at (130, 100) and (85, 125), between them move
                   ' every box 10 pixels right and 1 down. For example, box 1 goes from 40–90 by
                   ' 10–110 to 50–100 by 11–111, and box 2's left edge moves from 140 to 150.
                   Ui.Invoke(f.PanelGelSlideSegBoxes, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 130, 100, 0))
                   Ui.Invoke(f.PanelGelSlideSegBoxes, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 85, 125, 0))
                   Assert.Equal({50, 100, 11, 111, 150, 200}, {G.iGelBoxLeft(1), G.iGelBoxRight(1), G.iGelBoxTop(1), G.iGelBoxBottom(1),
                                                           G.iGelBoxLeft(2), G.iGelBoxRight(2)})
                   Ui.Click(f.ButtonGelSlideSegBoxesDone)
                   Assert.False(f.Visible)
               End Sub)
    End Sub

End Class
