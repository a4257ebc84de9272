' Digitize set-up window (formXYSetup: sample image, mode, options and demo passcode pages), the
' formXYMessages pages formXY, formGraph and formMain open, and the option help topics of
' formXYHelp. Run as the XY demo edition past its checks (bDemo True, graph module chosen); the
' demo passcode page stays a gate: only wrong entries are tried.
Imports G = unscanit_7.modGlobals

''' <summary>
''' Every test reads and writes the shared globals of modGlobals (G), so each one first sets a known
''' state through XYDemoState, ShowOptions or ShowPasscode rather than relying on what an earlier
''' test left.
''' </summary>
Public Class XYSetupTests

    ''' <summary>Runs a body on the UI thread; no error box of the forms' GeneralErrorHandler may have opened.</summary>
    Private Shared Sub RunXY(ByVal body As Action)
        Ui.Run(body)
        ' Answered holds the caption and texts of each message box answered in this Run, so the
        ' check also covers boxes that opened and closed inside the body.
        Assert.DoesNotContain(Ui.Answered, Function(c) c.StartsWith("form"))
    End Sub

    ''' <summary>Sets the state the XY demo edition has when Digitize Graph opens the set-up window.</summary>
    Private Shared Sub XYDemoState()
        G.bDemo = True
        G.cDigMode = "D"
        G.iStartup = 1
        G.iBypass = 0
        G.iCancelFlag = 0
        G.iXYImageColorType = 1
        G.iXYColorType = 1
        ' The ranges of 25 are the values the option text boxes show, and they are what refused
        ' entries are put back to in the tests below.
        G.iXYGrayScaleRange = 25
        G.iXYGridFilter = 1
        G.iXYGridFilterRange = 25
        G.iXYPointMethod = 1
        G.iXYLineSide = 1
        G.iXYLineDirection = 1
        G.iXYLineAlgorithm = 1
        G.iXYDashedVertWindow = 25
        G.iXYManualSearchSize = 25
        ' The vertical search window limit depends on this size: 301 is refused as one over 300,
        ' which is half the 600-pixel height.
        G.iImageWidth = 800
        G.iImageHeight = 600
    End Sub

    ''' <summary>Opens the set-up window on a page, as formXY does (minus the modal wait).</summary>
    Private Shared Function ShowSetup(ByVal cPage As String) As unscanit_7.formXYSetup
        ' The page must be set before the form is constructed, because the form picks its panel
        ' from cSetupPage when it loads.
        G.cSetupPage = cPage
        Dim f As New unscanit_7.formXYSetup
        ' Show, not ShowDialog, returns at once so the test can act on the page; the pump lets
        ' Load finish laying out the page.
        f.Show()
        Ui.Pump(400)
        Return f
    End Function

    Private Shared Function ShowOptions(ByVal iMode As Integer) As unscanit_7.formXYSetup
        XYDemoState()
        ' The mode value decides which option groups the page shows: mode 1 shows the line-side
        ' group, mode 9 the manual-method group, and modes 5 and 6 the vertical search window box.
        G.iXYScanModeValue = iMode
        Return ShowSetup("XYSetupOptions")
    End Function

    Private Shared Function HelpModeNote(ByVal f As Form) As String
        Dim h As unscanit_7.formXYHelp = CType(f, unscanit_7.formXYHelp)
        ' Returning Nothing until the help panel is visible makes CloseWhenShown wait until the
        ' help window has filled in its topic before recording the note and closing.
        If Not h.PanelHelpMode.Visible Then Return Nothing
        Return h.Text & "|" & h.LabelHelpMode1.Text
    End Function

    Private Shared Function HelpOptionsNote(ByVal f As Form) As String
        Dim h As unscanit_7.formXYHelp = CType(f, unscanit_7.formXYHelp)
        If Not h.PanelHelpOptions.Visible Then Return Nothing
        Return h.LabelHelpOptions1.Text
    End Function

    ' ---------------------------------------------------------------- sample image page

    <Fact>
    Public Sub DemoPage_SampleChosenAndOK_LoadsSampleWithItsOptions()
        RunXY(Sub()
                  XYDemoState()
                  ' 0 means no sample is chosen; the page selects sample 1 when shown, as the next
                  ' assertions check.
                  G.iXYDemoImage = 0
                  Dim f = ShowSetup("XYDemoSetup")
                  Assert.True(f.PanelXYDemoSetup.Visible)
                  Assert.Equal(1, G.iXYDemoImage)
                  ' The highlight sits 14 px above and to the left of the chosen sample's button.
                  Assert.Equal(New Point(f.ButtonXYDemoSetup1.Left - 14, f.ButtonXYDemoSetup1.Top - 14), f.PictureBoxXYDemoSetupHighlight.Location)
                  ' formTutorial is a private field read by reflection; OK must hide it along with
                  ' the page.
                  Dim formTutorial As Form = CType(Ui.GetValue(f, "formTutorial"), Form)
                  Assert.True(formTutorial.Visible)

                  Ui.Click(f.ButtonXYDemoSetup4)
                  Assert.Equal(4, G.iXYDemoImage)
                  Assert.Equal(New Point(f.ButtonXYDemoSetup4.Left - 14, f.ButtonXYDemoSetup4.Top - 14), f.PictureBoxXYDemoSetupHighlight.Location)
                  Ui.Click(f.ButtonXYDemoSetupOK)
                  Ui.Pump(100)

                  Assert.EndsWith("\Demo-intersect.pcx", G.cImageNameXY)
                  Assert.Equal(2, G.iXYScanModeValue)
                  Assert.Equal(2, G.iXYMultiLine)
                  Assert.Equal(0, G.iCancelFlag)
                  Assert.False(f.Visible)
                  Assert.False(formTutorial.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub DemoPage_Cancel_LoadsNothing()
        RunXY(Sub()
                  XYDemoState()
                  ' The name is preset to "x" so the test can see Cancel clear it to "".
                  G.cImageNameXY = "x"
                  Dim f = ShowSetup("XYDemoSetup")
                  Ui.Click(f.ButtonXYDemoSetupCancel)
                  Ui.Pump(100)
                  Assert.Equal(1, G.iCancelFlag)
                  Assert.Equal("", G.cImageNameXY)
                  Assert.False(f.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub DemoPage_HelpSpot_OpensSampleImageHelp()
        Dim lNotes As New List(Of String)
        RunXY(Sub()
                  XYDemoState()
                  Dim f = ShowSetup("XYDemoSetup")
                  ' The timer is started before the mouse-down because the help window opens
                  ' modally inside the handler; closing it from the timer lets MouseDownAt return.
                  Dim t = CloseWhenShown("formXYHelp", AddressOf HelpModeNote, lNotes)
                  MouseDownAt(f.PictureBoxXYDemoSetup, 425, 470)
                  t.Stop()
                  f.Close()
              End Sub)
        ' Exactly one note means the help spot opened the help window once, on its sample-image
        ' topic.
        Assert.Equal({"Sample Graph Images - Help|Your Own Image"}, lNotes.ToArray())
    End Sub

    ' ---------------------------------------------------------------- mode page

    <Fact>
    Public Sub ModePage_DefaultFlashesUntilAnotherModeIsChosen_OKKeepsIt()
        RunXY(Sub()
                  XYDemoState()
                  G.iXYDemoImage = 4
                  G.iXYScanModeType = 1
                  G.iXYScanModeValue = 2
                  ' Speed is preset to 4 so the test can see OK set it to 1 for the chosen mode.
                  G.iXYSpeed = 4
                  Dim f = ShowSetup("XYSetupMode")
                  Assert.True(f.PanelXYSetupMode.Visible)
                  Assert.Contains("pre-selected", f.Text)
                  Assert.True(f.TimerHighlightXY.Enabled)
                  Assert.Equal(New Point(f.ButtonXYSetupMode2.Left - 14, f.ButtonXYSetupMode2.Top - 14), f.PictureBoxXYSetupModeHighlight.Location)

                  ' The pre-selected mode's highlight flashes on each tick.
                  Dim bBefore As Boolean = f.PictureBoxXYSetupModeHighlight.Visible
                  ' OnTick is called directly, so each flash step is checked without waiting for
                  ' the timer's interval.
                  Ui.Invoke(f.TimerHighlightXY, "OnTick", EventArgs.Empty)
                  Assert.NotEqual(bBefore, f.PictureBoxXYSetupModeHighlight.Visible)

                  ' Another mode: its highlight stays on.
                  Ui.Click(f.ButtonXYSetupMode5)
                  ' Choosing mode 5 also changes the mode type from 1 to 2.
                  Assert.Equal(2, G.iXYScanModeType)
                  Assert.Equal(5, G.iXYScanModeValue)
                  ' After a different mode is chosen, ticks leave its highlight on instead of
                  ' toggling it.
                  Ui.Invoke(f.TimerHighlightXY, "OnTick", EventArgs.Empty)
                  Ui.Invoke(f.TimerHighlightXY, "OnTick", EventArgs.Empty)
                  Assert.True(f.PictureBoxXYSetupModeHighlight.Visible)

                  Ui.Click(f.ButtonXYSetupModeOK)
                  Ui.Pump(100)
                  Assert.Equal(5, G.iXYScanModeValue)
                  Assert.Equal(1, G.iXYSpeed)
                  Assert.Equal(0, G.iCancelFlag)
                  ' OK must stop the flashing timer as well as store the mode.
                  Assert.False(f.TimerHighlightXY.Enabled)
                  Assert.False(f.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub ModePage_CloseBox_CountsAsCancel()
        RunXY(Sub()
                  XYDemoState()
                  G.iXYDemoImage = 1
                  Dim f = ShowSetup("XYSetupMode")
                  ' Close acts as the title-bar close box; it must set iCancelFlag and stop the
                  ' timer just as Cancel does.
                  f.Close()
                  Ui.Pump(100)
                  Assert.Equal(1, G.iCancelFlag)
                  Assert.False(f.TimerHighlightXY.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub ModePage_HelpSpot_OpensModeHelp()
        Dim lNotes As New List(Of String)
        RunXY(Sub()
                  XYDemoState()
                  G.iXYDemoImage = 1
                  Dim f = ShowSetup("XYSetupMode")
                  Dim t = CloseWhenShown("formXYHelp", AddressOf HelpModeNote, lNotes)
                  ' (160, 305) in the picture is the help spot for the Dashed/Dotted Line mode.
                  MouseDownAt(f.PictureBoxXYSetupMode, 160, 305)
                  t.Stop()
                  Ui.Click(f.ButtonXYSetupModeCancel)
              End Sub)
        Assert.Equal({"Graph Digitizing Mode - Help|Dashed/Dotted Line"}, lNotes.ToArray())
    End Sub

    ' ---------------------------------------------------------------- options page

    <Fact>
    Public Sub OptionsPage_OK_SavesTheTypedRanges()
        RunXY(Sub()
                  Dim f = ShowOptions(1)
                  Assert.True(f.PanelXYSetupOptions.Visible)
                  Assert.True(f.GroupBoxLineSide.Visible)
                  Assert.False(f.GroupBoxManualMethod.Visible)
                  ' For mode 1 the options panel is 578 x 352.
                  Assert.Equal(New Size(578, 352), f.PanelXYSetupOptions.Size)
                  Assert.True(f.RadioButtonGridLine1.Checked)

                  ' Grid-line choice 4 enables its range box, and OK stores the typed 40 as
                  ' iXYGridFilterRange.
                  Ui.Click(f.RadioButtonGridLine4)
                  Assert.True(f.TextBoxGridLine.Enabled)
                  f.TextBoxGridLine.Text = "40"
                  Ui.Click(f.RadioButtonLineSide2)
                  Ui.Click(f.ButtonXYSetupOptionsOK)
                  Ui.Pump(100)

                  Assert.Equal(4, G.iXYGridFilter)
                  Assert.Equal(40, G.iXYGridFilterRange)
                  Assert.Equal(2, G.iXYLineSide)
                  Assert.Equal(0, G.iCancelFlag)
                  Assert.False(f.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_TypedGrayscaleOutOfRange_IsPutBackAtOnce()
        RunXY(Sub()
                  Dim f = ShowOptions(1)
                  ' An out-of-range entry is undone by the text-change handler itself, before OK
                  ' is ever pressed.
                  f.TextBoxColorType.Text = "150"
                  Assert.Equal("25", f.TextBoxColorType.Text)
                  f.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_OKWithEmptyGrayscale_IsRefusedAndKeepsOldValue()
        RunXY(Sub()
                  Dim f = ShowOptions(1)
                  ' An empty box passes the text-change check but is refused at OK: a box titled
                  ' Grayscale Intensity Range opens, the text goes back to 25, the global keeps 25
                  ' and the page stays open.
                  f.TextBoxColorType.Text = ""
                  Ui.Click(f.ButtonXYSetupOptionsOK)
                  Ui.Pump(100)
                  Assert.Contains(Ui.Answered, Function(c) c.StartsWith("Grayscale Intensity Range|"))
                  Assert.Equal("25", f.TextBoxColorType.Text)
                  Assert.Equal(25, G.iXYGrayScaleRange)
                  Assert.True(f.Visible)
                  f.Close()
              End Sub)
    End Sub

    ''' <summary>
    ''' The Vertical Search Window box of the Dashed/Dotted Line (5) and Contour Plot (6) options can
    ''' be typed into; 0 and more than half the 800 x 600 image are refused, 40 is stored by OK.
    ''' </summary>
    <Theory>
    <InlineData(5)>
    <InlineData(6)>
    Public Sub OptionsPage_VerticalSearchWindow_IsEditable_RefusesOutOfRange_OKStoresIt(ByVal iMode As Integer)
        RunXY(Sub()
                  Dim f = ShowOptions(iMode)
                  ' Mode 5 uses the dashed-line box and mode 6 the contour box, but both store
                  ' into iXYDashedVertWindow.
                  Dim tb As TextBox = If(iMode = 5, f.TextBoxDashedMethod, f.TextBoxContourMethod)
                  Assert.True(tb.Enabled And If(iMode = 5, f.LabelDashedMethod, f.LabelContourMethod).Enabled)
                  ' 0 is below the range and 301 is over half the 600-pixel height, so each is
                  ' refused at OK and put back to 25.
                  For Each cValue As String In {"0", "301"}
                      tb.Text = cValue
                      Ui.Click(f.ButtonXYSetupOptionsOK)
                      Ui.Pump(100)
                      Assert.Equal("25", tb.Text)
                      Assert.Equal(25, G.iXYDashedVertWindow)
                      Assert.True(f.Visible)
                  Next
                  ' Each refusal opens one Vertical Search Window box, so there are two in all.
                  Assert.Equal(2, Ui.Answered.Where(Function(c) c.StartsWith("Vertical Search Window|")).Count())
                  tb.Text = "40"
                  Ui.Click(f.ButtonXYSetupOptionsOK)
                  Ui.Pump(100)
                  Assert.Equal(40, G.iXYDashedVertWindow)
                  Assert.False(f.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_Default_RestoresTheModesDefaults()
        RunXY(Sub()
                  XYDemoState()
                  ' Non-default manual settings: method 3 enables the manual search box and
                  ' disables the auto-X group, as the assertions after ShowOptions(9) confirm.
                  G.iXYManualMethod = 3
                  G.iXYManualSearchSize = 9
                  G.iXYAutoIncrements = 2
                  Dim f = ShowOptions(9)
                  Assert.True(f.RadioButtonManualMethod3.Checked)
                  Assert.True(f.TextBoxManualMethod.Enabled)
                  Assert.False(f.GroupBoxManualAutoX.Enabled)

                  ' Default resets the globals and the controls at once, without OK, and leaves
                  ' the page open.
                  Ui.Click(f.ButtonXYSetupOptionsDefault)
                  Assert.Equal(1, G.iXYManualMethod)
                  Assert.Equal(1, G.iXYAutoIncrements)
                  Assert.Equal(25, G.iXYManualSearchSize)
                  Assert.True(f.RadioButtonManualMethod1.Checked)
                  Assert.True(f.RadioButtonManualAutoX1.Checked)
                  Assert.False(f.TextBoxManualMethod.Enabled)
                  Assert.True(f.Visible)

                  Ui.Click(f.ButtonXYSetupOptionsCancel)
                  Ui.Pump(100)
                  Assert.Equal(1, G.iCancelFlag)
                  Assert.False(f.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub OptionsPage_EveryHelpButton_OpensItsTopic()
        Dim lNotes As New List(Of String)
        RunXY(Sub()
                  Dim f = ShowOptions(1)
                  Dim t = CloseWhenShown("formXYHelp", AddressOf HelpOptionsNote, lNotes)
                  ' All 20 help buttons are clicked in turn; each modal help window is closed by
                  ' the timer and noted once its options panel shows.
                  For Each b As Button In {f.ButtonXYMainImageViewHelp, f.ButtonXYColorTypeHelp, f.ButtonScaleHelp, f.ButtonScaleHelpTimeDate,
                                           f.ButtonLineSideHelp, f.ButtonLineDirectionHelp, f.ButtonGridLineHelp, f.ButtonLineAlgorithmHelp,
                                           f.ButtonXYSpeedHelp, f.ButtonMultiLineHelp, f.ButtonCyclicFollowHelp, f.ButtonCyclicReversalHelp,
                                           f.ButtonBarTypeHelp, f.ButtonDashedMethodHelp, f.ButtonContourFollowHelp, f.ButtonContourMethodHelp,
                                           f.ButtonRasterDirectionHelp, f.ButtonManualMethodHelp, f.ButtonManualAutoXHelp, f.ButtonAngleUnits}
                      Ui.Click(b)
                  Next
                  t.Stop()
                  f.Close()
              End Sub)
        Assert.Equal(20, lNotes.Count)
        ' Twenty distinct notes mean each button opened a topic of its own.
        Assert.Equal(20, lNotes.Distinct().Count())
        Assert.Contains("Line Side | Point Assignment", lNotes)
    End Sub

    ' ---------------------------------------------------------------- demo passcode page

    Private Shared Function ShowPasscode() As unscanit_7.formXYSetup
        XYDemoState()
        G.iXYDemoImage = 0
        G.iXYScanModeValue = 1
        ' Fixed inputs give the page a known state from which to build its image code; the tests
        ' check only that code's shape and that it matches cImagecodeString.
        G.iDemoRandom = 37
        G.iFailedPass = 0
        G.cOSKey = "Win"
        Return ShowSetup("XYDemoPasscode")
    End Function

    <Fact>
    Public Sub PasscodePage_WrongPasscode_IsRefusedAndCounted()
        RunXY(Sub()
                  Dim f = ShowPasscode()
                  Assert.True(f.PanelDemoPasscode.Visible)
                  ' Three dash-separated digit groups, the last beginning with 70.
                  Assert.Matches("^\d+-\d+-70\d+$", f.TextBoxDemoImagecode.Text)
                  Assert.Equal(G.cImagecodeString, f.TextBoxDemoImagecode.Text)

                  ' The letter in "1234x" makes it a wrong entry whatever the expected passcode
                  ' is.
                  f.TextBoxDemoPasscode.Text = "1234x"
                  Ui.Click(f.ButtonDemoPasscodeOK)
                  Ui.Pump(100)
                  Assert.Equal({"Incorrect Passcode|OK"}, Ui.Answered.ToArray())
                  Assert.Equal(1, G.iFailedPass)
                  Assert.Equal(0, G.iCancelFlag)
                  Assert.True(f.Visible)
                  f.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub PasscodePage_SixthWrongPasscode_Cancels()
        RunXY(Sub()
                  Dim f = ShowPasscode()
                  ' Five earlier failures make this the sixth wrong entry, which adds a Demo
                  ' Passcode box after the usual one, cancels and closes the page.
                  G.iFailedPass = 5
                  f.TextBoxDemoPasscode.Text = "1234x"
                  Ui.Click(f.ButtonDemoPasscodeOK)
                  Ui.Pump(100)
                  Assert.Equal({"Incorrect Passcode|OK", "Demo Passcode|OK"}, Ui.Answered.ToArray())
                  Assert.Equal(1, G.iCancelFlag)
                  Assert.False(f.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub PasscodePage_EditedImagecode_IsPutBack()
        RunXY(Sub()
                  Dim f = ShowPasscode()
                  Dim cCode As String = f.TextBoxDemoImagecode.Text
                  ' The image code box cannot be edited: a change is reverted at once and a
                  ' Passcode Box message is shown.
                  f.TextBoxDemoImagecode.Text = "1-2-3"
                  Assert.Equal(cCode, f.TextBoxDemoImagecode.Text)
                  Assert.Contains(Ui.Answered, Function(c) c.StartsWith("Passcode Box|"))
                  f.Close()
              End Sub)
    End Sub

    ' ---------------------------------------------------------------- formXYMessages pages

    Private Shared Function ShowMessage(ByVal cPage As String) As unscanit_7.formXYMessages
        ' cMessagePage selects the panel, so it is set before the form is constructed, as in
        ' ShowSetup.
        G.cMessagePage = cPage
        Dim f As New unscanit_7.formXYMessages
        f.Show()
        Ui.Pump(300)
        Return f
    End Function

    <Fact>
    Public Sub MessagePages_EachPageShows()
        RunXY(Sub()
                  XYDemoState()
                  G.sThetaDegrees = 1
                  G.iDownload = 1
                  ' The colours and sizes SetDefaultValues gives a first start.
                  G.iXYCrosshairColor = 12 : G.iXYPointColor = 12 : G.iXYPointSize = 3
                  G.iGraphBackColor = 1 : G.iGraphPointColor = 15 : G.iGraphCursorColor = 12 : G.iGraphLineHighlightColor = 13
                  G.iGraphPointSize = 3 : G.iGraphLineColor = 8 : G.iGraphLineSize = 1 : G.iGraphPointHighlightColor = 12
                  For Each cPage As String In {"XYSetColors", "XYSlideIcons", "XYBeginEnd", "XYTilt", "XYBar", "XYAccept", "XYShowMe",
                                               "XYPassAccept", "GraphSetColors", "GraphInsert", "GraphEdit", "GraphSort", "GraphScale",
                                               "GraphAdjust", "GraphSmoothDeriv", "GraphLeast", "MainCD", "MainBypass", "StartupGraphHelp"}
                      Dim f = ShowMessage(cPage)
                      Dim cPanel As String = "Panel" & cPage
                      ' Insert and Edit share one panel; every other page's panel is named "Panel"
                      ' plus the page name.
                      If cPage = "GraphInsert" Or cPage = "GraphEdit" Then cPanel = "PanelGraphInsertEdit"
                      Assert.True(f.Visible, cPage & " " & String.Join(";", Ui.Answered))
                      Assert.True(CType(Ui.GetValue(f, cPanel), Panel).Visible, cPage & " " & String.Join(";", Ui.Answered))
                      f.Close()
                      ' The short pump lets each close finish before the next page's form is
                      ' built.
                      Ui.Pump(50)
                  Next
              End Sub)
    End Sub

    <Fact>
    Public Sub TiltPage_LargeTilt_DrawsTheTiltInTheWarningColour()
        RunXY(Sub()
                  XYDemoState()
                  ' A 10-degree tilt counts as large: the label shows it negated as -10.00 and in
                  ' Maroon.
                  G.sThetaDegrees = 10
                  G.sThetaRadians = CSng(10 * Math.PI / 180)
                  Dim f = ShowMessage("XYTilt")
                  Assert.True(f.PanelXYTilt.Visible)
                  Assert.Equal("-10.00 degrees", f.LabelXYTilt3.Text)
                  Assert.Equal(Color.Maroon, f.LabelXYTilt3.ForeColor)
                  Dim bmp As Bitmap = CType(f.PictureBoxXYTilt.Image, Bitmap)
                  ' A point on the tilt line, 100 px along it from (150,150).
                  Dim pt As Color = bmp.GetPixel(150 + CInt(100 * Math.Cos(G.sThetaRadians)), 150 + CInt(100 * Math.Sin(G.sThetaRadians)))
                  Assert.Equal(Color.Maroon.ToArgb(), pt.ToArgb())

                  Ui.Click(f.ButtonXYTiltReturn)
                  Ui.Pump(100)
                  ' Return reports its choice through iMessageReturnFlag1, set to 2.
                  Assert.Equal(2, G.iMessageReturnFlag1)
                  Assert.False(f.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub PolarTiltPage_InRadians_ShowsTheAngleInRadians()
        RunXY(Sub()
                  XYDemoState()
                  ' sPolarVar(12) = 1 selects the polar tilt case, and angle units 2 shows
                  ' radians.
                  G.sPolarVar(12) = 1
                  G.iXYAngleUnits = 2
                  G.sThetaDegrees = -2
                  G.sThetaRadians = CSng(-2 * Math.PI / 180)
                  Dim f = ShowMessage("XYTiltPolar")
                  Assert.True(f.PanelXYTilt.Visible)
                  ' The shown angle is negated, as in the tilt page: +2 degrees is 0.0349 radians,
                  ' shown as 0.03; a tilt this small is drawn in Navy.
                  Assert.Equal("0.03 radians", f.LabelXYTilt3.Text)
                  Assert.Equal(Color.Navy, f.LabelXYTilt3.ForeColor)
                  Assert.NotNull(f.PictureBoxXYTilt.Image)
                  f.Close()
              End Sub)
    End Sub

End Class
