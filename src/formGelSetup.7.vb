Partial Public Class formGelSetup

#Region "formGelSetup - GelDemoSetup Code"

    ''' <summary>
    ''' Moves the highlight and underline to the chosen sample button and records the choice.
    ''' Button 4, the user's own image, keeps iGelDemoImage at 0, so the demo passcode still
    ''' applies to it.
    ''' </summary>
    Private Sub DemoButtonClick()

        On Error GoTo ErrorHandler

        iDemoButtonOld = iDemoButton

        Dim locButton As Point, locUnderline As Point

        Select Case iDemoButton
            Case 1
                iGelDemoImage = 1
                locButton = ButtonGelDemoSetup1.Location
                ButtonGelDemoSetup1.Focus()
            Case 2
                iGelDemoImage = 2
                locButton = ButtonGelDemoSetup2.Location
                ButtonGelDemoSetup2.Focus()
            Case 3
                iGelDemoImage = 3
                locButton = ButtonGelDemoSetup3.Location
                ButtonGelDemoSetup3.Focus()
            Case 4
                iGelDemoImage = 0
                locButton = ButtonGelDemoSetup4.Location
                ButtonGelDemoSetup4.Focus()
            Case Else
                Exit Sub
        End Select

        ' The highlight sits 14 pixels up and left of the button, the underline 4 further left and
        ' 120 below the highlight.
        locButton.X = locButton.X - 14 : locButton.Y = locButton.Y - 14
        locUnderline.X = locButton.X - 4 : locUnderline.Y = locButton.Y + 120

        PictureBoxGelDemoSetupHighlight.Visible = False
        PictureBoxGelDemoSetupUnderline.Visible = False
        PictureBoxGelDemoSetupHighlight.Location = locButton
        PictureBoxGelDemoSetupUnderline.Location = locUnderline
        PictureBoxGelDemoSetupHighlight.Visible = True
        PictureBoxGelDemoSetupUnderline.Visible = True

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: DemoButtonClick"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub ButtonGelDemoSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGelDemoSetup1.Click, ButtonGelDemoSetup2.Click, ButtonGelDemoSetup3.Click, ButtonGelDemoSetup4.Click

        If sender Is ButtonGelDemoSetup1 Then iDemoButton = 1
        If sender Is ButtonGelDemoSetup2 Then iDemoButton = 2
        If sender Is ButtonGelDemoSetup3 Then iDemoButton = 3
        If sender Is ButtonGelDemoSetup4 Then iDemoButton = 4

        ' Clicking the sample that is already chosen does nothing.
        If iDemoButton <> iDemoButtonOld Then DemoButtonClick()

    End Sub

    Private Sub ButtonGelDemoSetup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonGelDemoSetup1.MouseDown, ButtonGelDemoSetup2.MouseDown, ButtonGelDemoSetup3.MouseDown, ButtonGelDemoSetup4.MouseDown

        ' A double-click confirms at once; the first click has already chosen the sample.
        If e.Clicks = 2 Then
            If sender Is ButtonGelDemoSetup1 Then iDemoButton = 1
            If sender Is ButtonGelDemoSetup2 Then iDemoButton = 2
            If sender Is ButtonGelDemoSetup3 Then iDemoButton = 3
            If sender Is ButtonGelDemoSetup4 Then iDemoButton = 4
            If iDemoButton <> iDemoButtonOld Then DemoButtonClick()
            ButtonGelDemoSetupOK_Click(Nothing, System.EventArgs.Empty)
        End If

    End Sub

    Private Sub ButtonGelDemoSetup_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ButtonGelDemoSetup1.PreviewKeyDown, ButtonGelDemoSetup2.PreviewKeyDown, ButtonGelDemoSetup3.PreviewKeyDown, ButtonGelDemoSetup4.PreviewKeyDown

        ' Enter on a sample button only moves focus to OK. A second Enter then confirms.
        If e.KeyCode = Keys.Enter Then
            ButtonGelDemoSetupOK.Focus()
        End If

    End Sub

    Private Sub ButtonGelDemoSetupOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGelDemoSetupOK.Click

        On Error GoTo ErrorHandler

        Dim cImageName As String = ""

        cImageNameGel = ""

        ' The sample images lie in the program folder; the user's own image is chosen later in
        ' the file dialog, which formGel opens for this name.
        If iGelDemoImage = 1 Then cImageName = "Demo-gel-lanes.tif"
        If iGelDemoImage = 2 Then cImageName = "Demo-gel-segments.jpg"
        If iGelDemoImage = 3 Then cImageName = "Demo-gel-dotblot.jpg"
        If iGelDemoImage > 0 Then
            If Strings.Right(Application.StartupPath, 1) = "\" Then
                cImageNameGel = Application.StartupPath & cImageName
            Else
                cImageNameGel = Application.StartupPath & "\" & cImageName
            End If
        Else
            cImageNameGel = "Your Demo Image"
        End If

        AssignDemoSampleValues()

        CloseFormGelSetup()

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: ButtonGelDemoSetupOK_Click"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub ButtonGelDemoSetupCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGelDemoSetupCancel.Click

        ' No image name and the cancel flag tell formGel that nothing is to be loaded.
        cImageNameGelShort = ""
        cImageNameGel = ""
        iCancelFlag = 1

        CloseFormGelSetup()

    End Sub

    Private Sub ButtonGelDemoSetupOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDemoSetupOK.GotFocus, ButtonGelDemoSetupOK.MouseEnter

        ButtonGelDemoSetupOK.BackgroundImage = My.Resources.demoSetupButtonOK2

    End Sub

    Private Sub ButtonGelDemoSetupOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDemoSetupOK.LostFocus, ButtonGelDemoSetupOK.MouseLeave

        ButtonGelDemoSetupOK.BackgroundImage = My.Resources.demoSetupButtonOK

    End Sub

    Private Sub ButtonGelDemoSetupCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDemoSetupCancel.GotFocus, ButtonGelDemoSetupCancel.MouseEnter

        ButtonGelDemoSetupCancel.BackgroundImage = My.Resources.demoSetupButtonCancel2

    End Sub

    Private Sub ButtonGelDemoSetupCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelDemoSetupCancel.LostFocus, ButtonGelDemoSetupCancel.MouseLeave

        ButtonGelDemoSetupCancel.BackgroundImage = My.Resources.demoSetupButtonCancel

    End Sub

    ''' <summary>
    ''' Each help spot is a 16 by 16 square just right of the top right corner of its sample button
    ''' (buttons at 286,57; 76,227; 496,227; 286,392, each 129 wide).
    ''' </summary>
    Private Sub PictureBoxGelDemoSetup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelDemoSetup.MouseDown

        On Error GoTo ErrorHandler

        cHelpPage = ""

        If e.X >= 416 And e.X <= 431 And e.Y >= 38 And e.Y <= 53 Then cHelpPage = "HelpDemoB1"
        If e.X >= 206 And e.X <= 221 And e.Y >= 208 And e.Y <= 223 Then cHelpPage = "HelpDemoB2"
        If e.X >= 626 And e.X <= 641 And e.Y >= 208 And e.Y <= 223 Then cHelpPage = "HelpDemoB3"
        If e.X >= 416 And e.X <= 431 And e.Y >= 373 And e.Y <= 388 Then cHelpPage = "HelpDemoB4"

        If cHelpPage <> "" Then
            formGelHelp.PanelHelpMode.Width = 496
            formGelHelp.PanelHelpMode.Height = 400
            formGelHelp.Width = formGelHelp.PanelHelpMode.Width + (formGelHelp.Width - formGelHelp.ClientSize.Width)
            formGelHelp.Height = formGelHelp.PanelHelpMode.Height + (formGelHelp.Height - formGelHelp.ClientSize.Height)
            formGelHelp.PanelHelpMode.Left = 0
            formGelHelp.PanelHelpMode.Top = 0
            formGelHelp.ShowDialog()
            formGelHelp.Dispose()
            Application.DoEvents()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: PictureBoxGelDemoSetup_MouseDown"
        GeneralErrorHandler()
        Exit Sub

    End Sub

#End Region

#Region "formGelSetup - Mode and Options Helpers"

    ''' <summary>
    ''' Flashes the pre-selected mode of a sample image while it is still the chosen one; once
    ''' another mode is chosen its highlight stays steady.
    ''' </summary>
    Private Sub TimerHighlightGel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHighlightGel.Tick

        Dim iRecommended As Integer = 0

        If iGelDemoImage = 1 Then iRecommended = 1 'lanes, positive
        If iGelDemoImage = 2 Then iRecommended = 4 'segments, negative
        If iGelDemoImage = 3 Then iRecommended = 5 'dot blot, positive

        If iLocalExit = 1 Or Not PanelGelSetupMode.Visible Then Exit Sub

        If iRecommended > 0 And iSetupButton = iRecommended Then
            PictureBoxGelSetupModeHighlight.Visible = Not PictureBoxGelSetupModeHighlight.Visible
        Else
            PictureBoxGelSetupModeHighlight.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' One handler for the twelve help buttons of the options page; each opens its page of the
    ''' gel help window.
    ''' </summary>
    Private Sub ButtonGelSetupOptionsHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelMainImageViewHelp.Click, _
    ButtonGelColorModeHelp.Click, ButtonBackgroundCorrectionHelp.Click, ButtonOpticalIntensityHelp.Click, _
    ButtonScanDirectionHelp.Click, ButtonLaneDrawingHelp.Click, ButtonSegmentDrawingHelp.Click, _
    ButtonSegmentLineTypeHelp.Click, ButtonLaneWidthHelp.Click, ButtonSaturationCheckingHelp.Click, _
    ButtonACGTSequenceModeHelp.Click, ButtonGelSpeedHelp.Click

        On Error GoTo ErrorHandler

        cHelpPage = ""
        If sender Is ButtonGelMainImageViewHelp Then cHelpPage = "HelpOptionsGelMainImageView"
        If sender Is ButtonGelColorModeHelp Then cHelpPage = "HelpOptionsColorMode"
        If sender Is ButtonBackgroundCorrectionHelp Then cHelpPage = "HelpOptionsBackgroundCorrection"
        If sender Is ButtonOpticalIntensityHelp Then cHelpPage = "HelpOptionsOpticalIntensity"
        If sender Is ButtonScanDirectionHelp Then cHelpPage = "HelpOptionsScanDirection"
        If sender Is ButtonLaneDrawingHelp Then cHelpPage = "HelpOptionsLaneDrawing"
        If sender Is ButtonSegmentDrawingHelp Then cHelpPage = "HelpOptionsSegmentDrawing"
        If sender Is ButtonSegmentLineTypeHelp Then cHelpPage = "HelpOptionsSegmentLineType"
        If sender Is ButtonLaneWidthHelp Then cHelpPage = "HelpOptionsLaneWidth"
        If sender Is ButtonSaturationCheckingHelp Then cHelpPage = "HelpOptionsSaturationChecking"
        If sender Is ButtonACGTSequenceModeHelp Then cHelpPage = "HelpOptionsACGTSequenceMode"
        If sender Is ButtonGelSpeedHelp Then cHelpPage = "HelpOptionsGelSpeed"

        If cHelpPage <> "" Then
            formGelHelp.PanelHelpOptions.Width = 600
            formGelHelp.PanelHelpOptions.Height = 465
            formGelHelp.Width = formGelHelp.PanelHelpOptions.Width + (formGelHelp.Width - formGelHelp.ClientSize.Width)
            formGelHelp.Height = formGelHelp.PanelHelpOptions.Height + (formGelHelp.Height - formGelHelp.ClientSize.Height)
            formGelHelp.PanelHelpOptions.Left = 0
            formGelHelp.PanelHelpOptions.Top = 0
            formGelHelp.ShowDialog()
            formGelHelp.Dispose()
            Application.DoEvents()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: ButtonGelSetupOptionsHelp_Click"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' The typed lane count is checked as it is typed, as the hue range is: anything but a whole
    ''' number from 1 to 100 beeps and puts back the stored count.
    ''' </summary>
    Private Sub TextBoxLaneDrawing1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLaneDrawing1.TextChanged

        If iStartup = 0 Then Exit Sub
        If Me.Visible And Len(TextBoxLaneDrawing1.Text) > 0 And (Not IsNumeric(TextBoxLaneDrawing1.Text) Or myCInt(TextBoxLaneDrawing1.Text) <> myCSng(TextBoxLaneDrawing1.Text) Or myCInt(TextBoxLaneDrawing1.Text) < 1 Or myCInt(TextBoxLaneDrawing1.Text) > 100) Then
            Call Beep()
            TextBoxLaneDrawing1.Text = iGelCloneLaneNumber
            Call TextBoxLaneDrawing1.SelectAll()
        End If

    End Sub

    Private Sub TextBoxSegmentDrawing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSegmentDrawing1.Click, TextBoxSegmentDrawing3.Click

        Call CType(sender, TextBox).SelectAll()

    End Sub

    ''' <summary>
    ''' Column (box 1) and row (box 3) counts of the segment and dot blot grids: anything but a
    ''' whole number from 1 to 100 beeps and puts back the stored count of the current mode.
    ''' </summary>
    Private Sub TextBoxSegmentDrawing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSegmentDrawing1.TextChanged, TextBoxSegmentDrawing3.TextChanged

        Dim textBoxCount As TextBox = CType(sender, TextBox)
        Dim iStored As Integer

        If iStartup = 0 Then Exit Sub
        If Me.Visible And Len(textBoxCount.Text) > 0 And (Not IsNumeric(textBoxCount.Text) Or myCInt(textBoxCount.Text) <> myCSng(textBoxCount.Text) Or myCInt(textBoxCount.Text) < 1 Or myCInt(textBoxCount.Text) > 100) Then
            If iGelScanMode = 3 Then
                If textBoxCount Is TextBoxSegmentDrawing1 Then iStored = iGelCloneDotColNumber Else iStored = iGelCloneDotRowNumber
            Else
                If textBoxCount Is TextBoxSegmentDrawing1 Then iStored = iGelCloneSegColNumber Else iStored = iGelCloneSegRowNumber
            End If
            Call Beep()
            textBoxCount.Text = iStored
            Call textBoxCount.SelectAll()
        End If

    End Sub

#End Region

End Class
