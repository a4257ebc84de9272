''' <summary>
''' Shows one of several full-window pages picked by the shared cSplashPage value: an animated demo
''' intro, the About box, registration entry, the startup chooser, and a set of information pages.
''' Load re-parents the overlay controls onto their background picture boxes. Shown waits briefly
''' and then calls ShowSplash, which sizes the matching panel to its background image and shows it,
''' or closes at once if the page name matches no case. Clicks, mouse hits in fixed pixel regions
''' and Enter or Escape then lead to CloseFormSplash, to CheckRegInput, or to the license and
''' accuracy message boxes. Results go back through shared state such as iStartup, iStartupChoice,
''' cSerialNumber and cUserName, and errors in most handlers go to GeneralErrorHandler.
''' </summary>
Public Class formSplash

    ''' <summary>
    ''' Set to 1 just before the application is exited from CheckRegInput, so CloseFormSplash skips
    ''' its demo-instructions step in that case.
    ''' </summary>
    Dim iLocalExit As Integer = 0
    ''' <summary>
    ''' Refers to the demo animation image itself, so the timer's GetPixel reads whichever frame the
    ''' picture box is currently showing.
    ''' </summary>
    Dim bmpSplash As Bitmap
    Dim clrSplash As System.Drawing.Color
    ''' <summary>
    ''' Which registration action is being processed: 1 accepts, 2 cancels, 3 shows help, and 0
    ''' means no button region was hit. It is set by the mouse hit test or by Enter or Escape before
    ''' CheckRegInput runs.
    ''' </summary>
    Dim iButtonPressed As Integer

    Private Sub formSplash_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' Divides the overlay fonts by the system DPI ratio. For example, a 10 pt label at ratio
        ' 1.25 becomes 8 pt, and at ratio 1 nothing is changed.
        If sSystemDpiRatio <> 1 Then AdjustFontsDpi()

        iLocalExit = 0
        ' Clears the shared cancel flag each time the form loads.
        iCancelFlag = 0

        ' Making the overlays children of the picture boxes puts them in the image's coordinate
        ' space and draws them on top of its background image.
        LabelSplashAbout1.Parent = PictureBoxSplashAbout
        LabelSplashAbout2.Parent = PictureBoxSplashAbout
        LabelSplashAbout3.Parent = PictureBoxSplashAbout

        TextBoxSplashRegistration1.Parent = PictureBoxSplashRegistration
        TextBoxSplashRegistration2.Parent = PictureBoxSplashRegistration
        TextBoxSplashRegistration3.Parent = PictureBoxSplashRegistration

        LabelSplashCust1.Parent = PictureBoxSplashCust

        ButtonSplashStartup1.Parent = PictureBoxSplashStartup
        ButtonSplashStartup2.Parent = PictureBoxSplashStartup
        ButtonSplashStartup3.Parent = PictureBoxSplashStartup

        PictureBoxSplashStartupCheck1.Parent = PictureBoxSplashStartup
        PictureBoxSplashStartupCheck2.Parent = PictureBoxSplashStartup
        PictureBoxSplashStartupCheck3.Parent = PictureBoxSplashStartup

        PictureBoxSplashStartupBox1.Parent = PictureBoxSplashStartup
        PictureBoxSplashStartupBox2.Parent = PictureBoxSplashStartup
        PictureBoxSplashStartupBox3.Parent = PictureBoxSplashStartup

        PictureBoxSplashStartupHelp.Parent = PictureBoxSplashStartup

        CheckBoxSplashStartup.Parent = PictureBoxSplashStartup

        ' Lines each clickable box up in the same column as its check mark image, so a check
        ' appears inside its box.
        PictureBoxSplashStartupBox1.Left = PictureBoxSplashStartupCheck1.Left
        PictureBoxSplashStartupBox2.Left = PictureBoxSplashStartupCheck2.Left
        PictureBoxSplashStartupBox3.Left = PictureBoxSplashStartupCheck3.Left
        ' Places the help icon 35 px in from the right edge of box 2 and 10 px below its top. For
        ' example, a box at left 100, width 200 and top 50 puts the icon at (265, 60).
        PictureBoxSplashStartupHelp.Location = New Point(PictureBoxSplashStartupBox2.Left + PictureBoxSplashStartupBox2.Width - 35, PictureBoxSplashStartupBox2.Top + 10)

    End Sub

    ''' <summary>
    ''' Ends the splash. It folds the "show at startup" checkbox into iStartupChoice, decides
    ''' whether the main form's demo instructions panel is shown, and marks startup as done before
    ''' closing the form.
    ''' </summary>
    Private Sub CloseFormSplash()

        On Error GoTo ErrorHandler

        PictureBoxSplashDemoAnim.Visible = False

        ' The checkbox state is stored by adding 10 to the choice. Checked choice 2 becomes 12,
        ' and an unchecked 12 goes back to 2; ShowSplash reverses this when the startup page is
        ' shown again.
        If PanelSplashStartup.Visible Then
            If CheckBoxSplashStartup.Checked = True And iStartupChoice < 10 Then iStartupChoice += 10 'check
            If CheckBoxSplashStartup.Checked = False And iStartupChoice > 10 Then iStartupChoice += -10 'uncheck
        End If

        ' Only on a demo run, after the first splash, and not when registration is ending the
        ' program. The panel is centred on the main form, so a client width of 800 and a panel of
        ' 400 give a left of 200.
        If iStartup = 1 And bDemo = True And iLocalExit <> 1 Then
            formMain.PanelMainDemoInst.Location = New Point(CInt((formMain.ClientSize.Width - formMain.PanelMainDemoInst.ClientSize.Width) / 2), CInt((formMain.ClientSize.Height - formMain.PanelMainDemoInst.ClientSize.Height) / 2))

            ' The panel stays hidden when the startup page ended with choice 1 for either product
            ' key, or with choice 2 for "Gel", whether or not the +10 flag is set. Every other
            ' case shows it.
            If cSplashPage = "Startup" And
                ((cProductKey = "XY" And (iStartupChoice = 1 Or iStartupChoice = 11)) Or
                 (cProductKey = "Gel" And (iStartupChoice = 1 Or iStartupChoice = 11)) Or
                 (cProductKey = "Gel" And (iStartupChoice = 2 Or iStartupChoice = 12))) Then
                formMain.PanelMainDemoInst.Visible = False
            Else
                formMain.PanelMainDemoInst.Visible = True
            End If
        End If

        ' From here on, MyDelaySplash stops waiting and ShowSplash no longer holds the About page
        ' as a timed splash.
        iStartup = 1
        Cursor = Cursors.Default
        Me.Close()
        Exit Sub

ErrorHandler:
        cLocation = "formSplash: CloseFormSplash"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Replaces the running demo animation with the second demo page. It stops the timer first so
    ''' pixel polling cannot trigger this again.
    ''' </summary>
    Private Sub ShowSplashDemoPage2()

        On Error GoTo ErrorHandler

        If cProductKey = "XY" Then Me.Text = "UN-SCAN-IT Demo Program"
        If cProductKey = "Gel" Then
            PictureBoxSplashDemoPage2.BackgroundImage = My.Resources.splashDemoPage2Usig
            Me.Text = "UN-SCAN-IT gel Demo Program"
        End If
        TimerGifSplash.Enabled = False
        PictureBoxSplashDemoAnim.Enabled = False
        PictureBoxSplashDemoAnim.Visible = False
        ' Every page follows the same pattern: size the panel to its background image, put it at
        ' the form's origin, show it, and pump events so it paints at once.
        PanelSplashDemoPage2.Size = PictureBoxSplashDemoPage2.BackgroundImage.Size
        PanelSplashDemoPage2.Left = 0
        PanelSplashDemoPage2.Top = 0
        PanelSplashDemoPage2.Visible = True
        Application.DoEvents()

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: ShowSplashDemoPage2"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Polls one fixed pixel of the animation's current frame. When all three channels drop below
    ''' 64 (for example RGB 30,30,30), the animation is treated as finished and page 2 is shown.
    ''' </summary>
    Private Sub TimerGifSplash_Tick(sender As System.Object, e As System.EventArgs) Handles TimerGifSplash.Tick

        On Error GoTo ErrorHandler

        If cProductKey = "XY" Then clrSplash = bmpSplash.GetPixel(196, 138)
        If cProductKey = "Gel" Then clrSplash = bmpSplash.GetPixel(455, 136)

        If clrSplash.R < 64 And clrSplash.G < 64 And clrSplash.B < 64 Then
            ShowSplashDemoPage2()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: TimerGifSplash_Tick"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Handles Enter and Escape for the form and the startup controls. The checks run in order: the
    ''' running animation goes to page 2, any information page closes, the registration page submits
    ''' or cancels, and the startup page closes.
    ''' </summary>
    Private Sub formSplash_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, ButtonSplashStartup1.KeyDown, ButtonSplashStartup2.KeyDown, ButtonSplashStartup3.KeyDown, CheckBoxSplashStartup.KeyDown

        On Error GoTo ErrorHandler

        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then

            ' While the animation is running, either key only skips to page 2 and does not close.
            If PictureBoxSplashDemoAnim.Visible Then
                ShowSplashDemoPage2()
                Exit Sub
            End If

            ' On any of these read-only pages, either key closes the splash.
            If PanelSplashAbout.Visible Or
               PanelSplashDemoPage2.Visible Or
               PanelSplashDemoPage3.Visible Or
               PanelSplashDemoOrdering.Visible Or
               PanelSplashHelp.Visible Or
               PanelSplashOther.Visible Or
               PanelSplashRegCard.Visible Or
               PanelSplashCust.Visible Or
               PanelSplashScan.Visible Or
               PanelSplashAdjust.Visible Or
               PanelSplashRotate.Visible Then

                CloseFormSplash()
                Exit Sub
            End If

            ' Enter accepts and Escape cancels, using the same path as the on-image buttons.
            If PanelSplashRegistration.Visible Then
                If e.KeyCode = Keys.Enter Then
                    iButtonPressed = 1
                    CheckRegInput()
                End If
                If e.KeyCode = Keys.Escape Then
                    iButtonPressed = 2
                    CheckRegInput()
                End If
            End If

            If PanelSplashStartup.Visible Then
                ' Escape picks the third startup option before closing. Enter keeps whichever
                ' choice is currently highlighted.
                If e.KeyCode = Keys.Escape Then
                    iStartupChoice = 3
                End If
                CloseFormSplash()
                Exit Sub
            End If

        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: formSplash_KeyDown"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Runs the action recorded in iButtonPressed. Cancel ends the program, help shows
    ''' instructions, and accept checks the serial, the user name and the registration number in
    ''' that order. It stops at the first failure and focuses the offending box.
    ''' </summary>
    Private Sub CheckRegInput()

        On Error GoTo ErrorHandler

        Dim cUserENrollNumber As String = ""
        Dim cSerialNumberKey As String = ""
        Dim iPassKey As String = ""
        Dim iPassKeyCode As String = ""
        Dim cKey1 As String = ""

        ' Cancelling registration shows a message and then exits the whole application rather than
        ' just this form.
        If iButtonPressed = 2 Then

            cMessage = "Registration Canceled!" & vbCrLf & vbCrLf &
                       "If you need assistance registering this software, please contact us." & vbCrLf & vbCrLf &
                       "Example Company, Inc." & vbCrLf &
                       "Tel: 1-555-0100 (U.S.A)" & vbCrLf &
                       "E-mail: info@company.example"

            MessageBox.Show(cMessage, "Registration Canceled!", MessageBoxButtons.OK, MessageBoxIcon.Hand)

            iLocalExit = 1
            Application.Exit()
            Exit Sub
        End If

        ' The instruction text depends on iDownload: 0 or 2 gives the manual wording, 1 or 3 gives
        ' the email wording, and any other value leaves only the general sentence. iButtonPressed
        ' is 3 here, so the accept block below is skipped.
        If iButtonPressed = 3 Then

            Dim cInstructionsStr As String = ""

            If iDownload = 0 Or iDownload = 2 Then cInstructionsStr = "The Serial Number and Registration Number are located on the inside cover of the User's Manual."
            If iDownload = 1 Or iDownload = 3 Then cInstructionsStr = "The Serial Number and Registration Number were included in the email that was sent with your Installation Password."

            cMessage = cInstructionsStr & " These numbers must be entered, along with a User Name of your choice." & vbCrLf & vbCrLf &
                       "If you are unable to locate your Serial and Registration Numbers, please contact us." & vbCrLf & vbCrLf &
                       "Example Company, Inc." & vbCrLf &
                       "Tel: 1-555-0100 (U.S.A)" & vbCrLf &
                       "E-mail: info@company.example"

            MessageBox.Show(cMessage, "Registration Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        If iButtonPressed = 1 Then

            ' Reads the three boxes: the first is checked as the serial number, the second as the
            ' registration number, and the third (iPassKey) as the user name.
            cUserENrollNumber = Trim(TextBoxSplashRegistration1.Text)
            cSerialNumberKey = Trim(TextBoxSplashRegistration2.Text)
            iPassKey = Trim(TextBoxSplashRegistration3.Text)

            ' The required first letter depends on the product and OS keys and matches the
            ' prefixes ShowSplash pre-fills into the first box.
            If cProductKey = "XY" And cOSKey = "Win" Then cKey1 = "W"
            If cProductKey = "XY" And cOSKey = "Mac" Then cKey1 = "T"
            If cProductKey = "Gel" And cOSKey = "Win" Then cKey1 = "G"
            If cProductKey = "Gel" And cOSKey = "Mac" Then cKey1 = "H"

            ' The serial must be exactly 6 characters, start with the expected letter in either
            ' case, and end in four characters worth at least 1000. "w-1234" passes, "W-0999"
            ' fails because it gives 999, and "W-12a4" fails because myCInt turns non-numbers into
            ' 0.
            If Len(cUserENrollNumber) <> 6 Or
               UCase(Strings.Left(cUserENrollNumber, 1)) <> cKey1 Or
               myCInt(Strings.Right(cUserENrollNumber, 4)) < 1000 Then

                MessageBox.Show("Invalid Serial Number. Select Help button if you need assistance in locating your Serial Number.", "Serial Number", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextBoxSplashRegistration1.Focus()

                Exit Sub
            End If

            ' The user name must have at least 3 characters after trimming.
            If Len(iPassKey) < 3 Then

                MessageBox.Show("User Name must be at least 3 characters long.", "User Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextBoxSplashRegistration3.Focus()

                Exit Sub
            End If

            ' The shared totals are reset so that a second attempt does not carry over the
            ' previous attempt's product.
            iPassTotal1 = 0
            iPassTotal2 = 0

            ' Drops the two-character prefix, leaving the four serial digits.
            iPassKeyCode = Strings.Right(cUserENrollNumber, Len(cUserENrollNumber) - 2)

            ' For each digit, each total is either started, or multiplied by an expression built
            ' from four single characters of cCipher plus that digit. If that cipher part
            ' evaluates to k, the digits 1, 2, 3, 4 give (k+1)(k+2)(k+3)(k+4) while the total
            ' stays positive. A total that is 0 is started again, and a negative one stops
            ' changing.
            For iCharCount As Integer = 1 To Len(iPassKeyCode)

                If iPassTotal1 = 0 Then
                    iPassTotal1 = myCInt(Mid(cCipher, 23, 1)) * myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(cCipher, 32, 1)) - myCInt(Mid(cCipher, 17, 1)) + myCInt(Mid(iPassKeyCode, iCharCount, 1))
                Else
                    If iPassTotal1 > 0 Then
                        iPassTotal1 *= myCInt(Mid(cCipher, 23, 1)) * myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(cCipher, 32, 1)) - myCInt(Mid(cCipher, 17, 1)) + myCInt(Mid(iPassKeyCode, iCharCount, 1))
                    End If
                End If

                If iPassTotal2 = 0 Then
                    iPassTotal2 = myCInt(Mid(cCipher, 31, 1)) - myCInt(Mid(cCipher, 11, 1)) - myCInt(Mid(cCipher, 24, 1)) + myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(iPassKeyCode, iCharCount, 1))
                Else
                    If iPassTotal2 > 0 Then
                        iPassTotal2 *= myCInt(Mid(cCipher, 31, 1)) - myCInt(Mid(cCipher, 11, 1)) - myCInt(Mid(cCipher, 24, 1)) + myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(iPassKeyCode, iCharCount, 1))
                    End If
                End If

            Next iCharCount

            ' The expected registration number is total1's digits followed by total2's digits,
            ' compared with the second box minus its first two characters. Totals of 120 and 35
            ' require "R-12035".
            If Strings.Right(cSerialNumberKey, Len(cSerialNumberKey) - 2) <> Trim(CStr(iPassTotal1)) & Trim(CStr(iPassTotal2)) Then

                ' iFailedPass is shared and not reset in this form, so wrong numbers add up across
                ' attempts. The sixth wrong number ends the program.
                iFailedPass += 1

                If iFailedPass > 5 Then

                    If iFailedPass > 5 Then
                        MessageBox.Show("Incorrect Registration Limit Exceeded!", "Registration Limit", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    End If

                    iLocalExit = 1
                    Application.Exit()

                    Exit Sub

                Else

                    MessageBox.Show("Invalid Registration Number. Select Help button if you need assistance in locating your Registration Number.", "Registration Number", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    ' Focus only goes back to the box while the registration panel is still
                    ' showing.
                    If PanelSplashRegistration.Visible Then TextBoxSplashRegistration2.Focus() 'only focus when msg is not displayed

                    Exit Sub

                End If
            End If

            ' cUserName gets a fixed 15-character prefix ahead of the typed name. The About page
            ' strips exactly 15 characters to show the name again.
            cSerialNumber = cUserENrollNumber ' 6 characters long
            cUserName = "Example Company" & iPassKey

            CloseFormSplash()

        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: CheckRegInput"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Shows the page named by cSplashPage. iShowFlag records whether any case matched, and an
    ''' unknown page name closes the form immediately.
    ''' </summary>
    Private Sub ShowSplash()

        On Error GoTo ErrorHandler

        Dim iShowFlag As Boolean = False

        ' The demo instructions panel is hidden while the splash is up. CloseFormSplash decides
        ' afterwards whether to show it again.
        If bDemo Then formMain.PanelMainDemoInst.Visible = False

        Select Case cSplashPage

            Case "DemoAnim"
                If cProductKey = "XY" Then Me.Text = "UN-SCAN-IT Demo Program"
                If cProductKey = "Gel" Then
                    PictureBoxSplashDemoAnim.Image = My.Resources.splashDemoAnimUsig
                    Me.Text = "UN-SCAN-IT gel Demo Program"
                End If

                PictureBoxSplashDemoAnim.Left = 12
                PictureBoxSplashDemoAnim.Top = 13
                PictureBoxSplashDemoAnim.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBoxSplashDemoAnim.Visible = True
                PictureBoxSplashDemoAnim.Enabled = True
                iShowFlag = True

                ' The image is cached as a bitmap before the timer starts, because the tick
                ' handler reads pixels from it.
                bmpSplash = CType(PictureBoxSplashDemoAnim.Image, Bitmap)
                TimerGifSplash.Enabled = True

            Case "About"
                If cProductKey = "XY" And bDemo = False Then
                    Me.Text = "About UN-SCAN-IT"
                    PictureBoxSplashAbout.BackgroundImage = My.Resources.splashUnscanit
                ElseIf cProductKey = "Gel" And bDemo = False Then
                    Me.Text = "About UN-SCAN-IT gel"
                    PictureBoxSplashAbout.BackgroundImage = My.Resources.splashUnscanitgel
                ElseIf cProductKey = "XY" And bDemo = True Then
                    Me.Text = "About UN-SCAN-IT Demo Program"
                    PictureBoxSplashAbout.BackgroundImage = My.Resources.splashDemoUsi
                ElseIf cProductKey = "Gel" And bDemo = True Then
                    Me.Text = "About UN-SCAN-IT gel Demo Program"
                    PictureBoxSplashAbout.BackgroundImage = My.Resources.splashDemoUsig
                End If

                LabelSplashAbout1.Text = cSerialNumber 'changed 7.0.0.1
                ' Removes the 15-character prefix that CheckRegInput puts in front of the user
                ' name.
                LabelSplashAbout2.Text = Microsoft.VisualBasic.Right(cUserName, Microsoft.VisualBasic.Len(cUserName) - 15)

                ' "SL" gets fixed wording, and any other license type shows its own text.
                ' iNumberFormat 0 or 1 picks the suffix, and other values leave the label
                ' unchanged.
                If cLicenseType = "SL" Then
                    If iNumberFormat = 0 Then LabelSplashAbout3.Text = "Single License | Standard"
                    If iNumberFormat = 1 Then LabelSplashAbout3.Text = "Single License | International"
                Else
                    If iNumberFormat = 0 Then LabelSplashAbout3.Text = cLicenseType & " | Standard"
                    If iNumberFormat = 1 Then LabelSplashAbout3.Text = cLicenseType & " | International"
                End If

                ' An annual license replaces the license line with an expiry date, taken from the
                ' temporary fields when the temp flag is set. The month name is looked up by
                ' index, and a stored year n prints as 2000 + n padded to four digits.
                If bAnnualFlag = True Then
                    If bAnnualTempLicenseFlag = False Then
                        LabelSplashAbout3.Text = "License Expires: " & cAnnualStringMonth(iAnnualExpirationDateMonth) & " " & iAnnualExpirationDateDay.ToString() & ", " & (iAnnualExpirationDateYear + 2000).ToString("0000")
                    End If
                    If bAnnualTempLicenseFlag = True Then
                        LabelSplashAbout3.Text = "License Expires: " & cAnnualStringMonth(iAnnualTempExpDateMonth) & " " & iAnnualTempExpDateDay.ToString() & ", " & (iAnnualTempExpDateYear + 2000).ToString("0000")
                    End If
                    LabelSplashAbout3.ForeColor = Color.Gainsboro
                End If

                PanelSplashAbout.Size = PictureBoxSplashAbout.BackgroundImage.Size

                PanelSplashAbout.Left = 0
                PanelSplashAbout.Top = 0

                PanelSplashAbout.Visible = True
                Application.DoEvents()

                ' Serial, name and license labels are only revealed for licensed copies, after the
                ' panel has painted.
                If bDemo = False Then
                    LabelSplashAbout1.Visible = True
                    LabelSplashAbout2.Visible = True
                    LabelSplashAbout3.Visible = True
                End If

                iShowFlag = True

                ' On the very first show, the About page acts as a timed splash. It waits up to
                ' 5000 ms, unless a click closes it sooner, and then closes itself.
                If iStartup = 0 Then MyDelaySplash(5000)

            ' Pre-fills the two-character prefixes so the user only types the digits. The first
            ' prefix depends on the product and OS keys, the same way CheckRegInput derives cKey1.
            Case "Registration"
                If cProductKey = "XY" Then
                    Me.Text = "UN-SCAN-IT Registration"
                    PictureBoxSplashRegistration.BackgroundImage = My.Resources.splashRegUsi
                    If cOSKey = "Win" Then TextBoxSplashRegistration1.Text = "W-"
                    If cOSKey = "Mac" Then TextBoxSplashRegistration1.Text = "T-"
                ElseIf cProductKey = "Gel" Then
                    Me.Text = "UN-SCAN-IT gel Registration"
                    PictureBoxSplashRegistration.BackgroundImage = My.Resources.splashRegUsig
                    If cOSKey = "Win" Then TextBoxSplashRegistration1.Text = "G-"
                    If cOSKey = "Mac" Then TextBoxSplashRegistration1.Text = "H-"
                End If
                TextBoxSplashRegistration2.Text = "R-"
                TextBoxSplashRegistration3.Text = ""

                PanelSplashRegistration.Size = PictureBoxSplashRegistration.BackgroundImage.Size
                PanelSplashRegistration.Left = 0
                PanelSplashRegistration.Top = 0
                PanelSplashRegistration.Visible = True
                Application.DoEvents()

                ' The text boxes are made visible only after the panel has painted, and the caret
                ' goes after the prefix (a start past the end lands at the end).
                TextBoxSplashRegistration1.Visible = True
                TextBoxSplashRegistration2.Visible = True
                TextBoxSplashRegistration3.Visible = True
                TextBoxSplashRegistration1.Focus()
                TextBoxSplashRegistration1.SelectionStart = 3

                iShowFlag = True

            ' The ordering page swaps in its "Gel" image only for that key, and otherwise keeps
            ' the designer image.
            Case "Ordering"
                If cProductKey = "XY" Then Me.Text = "UN-SCAN-IT Ordering Information"
                If cProductKey = "Gel" Then
                    PictureBoxSplashDemoOrdering.BackgroundImage = My.Resources.splashDemoOrderingUsig
                    Me.Text = "UN-SCAN-IT gel Ordering Information"
                End If
                PanelSplashDemoOrdering.Size = PictureBoxSplashDemoOrdering.BackgroundImage.Size
                PanelSplashDemoOrdering.Left = 0
                PanelSplashDemoOrdering.Top = 0
                PanelSplashDemoOrdering.Visible = True
                Application.DoEvents()
                iShowFlag = True

            Case "Help"
                ' The help page takes its title from the main form's caption.
                Me.Text = formMain.Text & " Help"

                PanelSplashHelp.Size = PictureBoxSplashHelp.BackgroundImage.Size
                PanelSplashHelp.Left = 0
                PanelSplashHelp.Top = 0
                PanelSplashHelp.Visible = True
                Application.DoEvents()

                iShowFlag = True

            Case "Other"
                Me.Text = "Other Products"
                PanelSplashOther.Size = PictureBoxSplashOther.BackgroundImage.Size
                PanelSplashOther.Left = 0
                PanelSplashOther.Top = 0
                PanelSplashOther.Visible = True
                Application.DoEvents()

                iShowFlag = True

            Case "RegCard"
                Me.Text = "Registration Card"
                PanelSplashRegCard.Size = PictureBoxSplashRegCard.BackgroundImage.Size
                PanelSplashRegCard.Left = 0
                PanelSplashRegCard.Top = 0
                PanelSplashRegCard.Visible = True
                Application.DoEvents()

                iShowFlag = True

            Case "Customer"
                If cProductKey = "XY" And bDemo = False Then
                    Me.Text = "UN-SCAN-IT Customer Support"
                    PictureBoxSplashCust.BackgroundImage = My.Resources.splashCustUsi
                ElseIf cProductKey = "Gel" And bDemo = False Then
                    Me.Text = "UN-SCAN-IT gel Customer Support"
                    PictureBoxSplashCust.BackgroundImage = My.Resources.splashCustUsig
                ElseIf cProductKey = "XY" And bDemo = True Then
                    Me.Text = "Demo Program Customer Support"
                    PictureBoxSplashCust.BackgroundImage = My.Resources.splashCustDemoUsi
                ElseIf cProductKey = "Gel" And bDemo = True Then
                    Me.Text = "Demo Program Customer Support"
                    PictureBoxSplashCust.BackgroundImage = My.Resources.splashCustDemoUsig
                End If

                LabelSplashCust1.Text = cSerialNumber 'changed 7.0.0.1

                PanelSplashCust.Size = PictureBoxSplashCust.BackgroundImage.Size
                PanelSplashCust.Left = 0
                PanelSplashCust.Top = 0
                PanelSplashCust.Visible = True
                Application.DoEvents()

                If bDemo = False Then
                    Application.DoEvents()
                    LabelSplashCust1.Visible = True
                End If

                iShowFlag = True

            Case "Scan"
                Me.Text = "Scan / Modify Image"
                If cProductKey = "XY" Then
                    PictureBoxSplashScan.BackgroundImage = My.Resources.splashScanUsi
                ElseIf cProductKey = "Gel" Then
                    PictureBoxSplashScan.BackgroundImage = My.Resources.splashScanUsig
                End If

                PanelSplashScan.Size = PictureBoxSplashScan.BackgroundImage.Size
                PanelSplashScan.Left = 0
                PanelSplashScan.Top = 0
                PanelSplashScan.Visible = True
                Application.DoEvents()
                iShowFlag = True

            Case "Adjust"
                Me.Text = "Adjust X Data Spacing"

                PanelSplashAdjust.Size = PictureBoxSplashAdjust.BackgroundImage.Size
                PanelSplashAdjust.Left = 0
                PanelSplashAdjust.Top = 0
                PanelSplashAdjust.Visible = True
                Application.DoEvents()
                iShowFlag = True

            Case "Rotate"
                Me.Text = "Rotate Image"

                PanelSplashRotate.Size = PictureBoxSplashGelRotate.BackgroundImage.Size
                PanelSplashRotate.Left = 0
                PanelSplashRotate.Top = 0
                PanelSplashRotate.Visible = True
                Application.DoEvents()
                iShowFlag = True

            ' The startup chooser. "Gel" swaps in different button images and shows the help icon,
            ' brought to the front so it sits above the boxes.
            Case "Startup"

                Me.Text = "Welcome to " & cProductName
                If cProductKey = "XY" Then
                    PictureBoxSplashStartup.BackgroundImage = My.Resources.splashStartupUsi
                ElseIf cProductKey = "Gel" Then
                    PictureBoxSplashStartup.BackgroundImage = My.Resources.splashStartupUsig
                    ButtonSplashStartup1.Image = My.Resources.splashStartupButtonGel
                    ButtonSplashStartup2.Image = My.Resources.splashStartupButtonXY
                    ButtonSplashStartup3.Image = My.Resources.splashStartupButtonUsig
                    PictureBoxSplashStartupHelp.BringToFront()
                    PictureBoxSplashStartupHelp.Visible = True
                End If

                PanelSplashStartup.Size = PictureBoxSplashStartup.BackgroundImage.Size
                PanelSplashStartup.Left = 0
                PanelSplashStartup.Top = 0
                PictureBoxSplashStartupBox1.Visible = True
                PictureBoxSplashStartupBox2.Visible = True
                PictureBoxSplashStartupBox3.Visible = True
                PanelSplashStartup.Visible = True
                Application.DoEvents()

                ButtonSplashStartup1.Visible = True
                ButtonSplashStartup2.Visible = True
                ButtonSplashStartup3.Visible = True
                CheckBoxSplashStartup.Visible = True
                ' Decodes the +10 flag that CloseFormSplash stored. A stored 12 shows choice 2
                ' with the checkbox ticked.
                If iStartupChoice > 10 Then
                    iStartupChoice += -10
                    CheckBoxSplashStartup.Checked = True
                End If
                ' A choice of 0 (never chosen) defaults to the first option.
                If iStartupChoice = 0 Then iStartupChoice = 1

                ' Shows the current choice's check mark and focuses its button. The focus also
                ' fires the GotFocus handler, which hides the other checks.
                If iStartupChoice = 1 Then
                    PictureBoxSplashStartupCheck1.Visible = True
                    ButtonSplashStartup1.Select()
                End If
                If iStartupChoice = 2 Then
                    PictureBoxSplashStartupCheck2.Visible = True
                    ButtonSplashStartup2.Select()
                End If
                If iStartupChoice = 3 Then
                    PictureBoxSplashStartupCheck3.Visible = True
                    ButtonSplashStartup3.Select()
                End If

                iShowFlag = True

        End Select

        ' No page matched, so nothing would be visible and the form closes at once.
        If iShowFlag = False Then
            CloseFormSplash()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: ShowSplash"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Opens the startup graph help in the message form. The panel is a fixed 517 x 280, and the
    ''' form is sized to it plus the fixed-single border sizes and a 4 px margin. cMessagePage tells
    ''' that form which page to show.
    ''' </summary>
    Private Sub PictureBoxSplashStartupHelp_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxSplashStartupHelp.Click

        formXYMessages.PanelStartupGraphHelp.Size = New Size(517, 280)

        formXYMessages.Width = formXYMessages.PanelStartupGraphHelp.Width + iClientFixedSingleWidth + 4
        formXYMessages.Height = formXYMessages.PanelStartupGraphHelp.Height + iClientFixedSingleHeight + 4

        formXYMessages.PanelStartupGraphHelp.Left = 3
        formXYMessages.PanelStartupGraphHelp.Top = 3

        cMessagePage = "StartupGraphHelp"

        formXYMessages.ShowDialog()

        ' The dialog form is disposed after it closes, so the next use starts from a fresh
        ' instance.
        formXYMessages.Dispose()

        Application.DoEvents()

    End Sub

    Private Sub PictureBoxSplashDemoAnim_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxSplashDemoAnim.Click

        ShowSplashDemoPage2()

    End Sub

    ''' <summary>
    ''' A click anywhere on these pictures simply closes the splash.
    ''' </summary>
    Private Sub PictureBoxSplash_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxSplashDemoPage2.Click,
                                                                                               PictureBoxSplashDemoPage3.Click,
                                                                                               PictureBoxSplashDemoOrdering.Click,
                                                                                               PictureBoxSplashHelp.Click,
                                                                                               PictureBoxSplashOther.Click,
                                                                                               PictureBoxSplashRegCard.Click,
                                                                                               PictureBoxSplashScan.Click,
                                                                                               PictureBoxSplashGelRotate.Click

        CloseFormSplash()

    End Sub

    ''' <summary>
    ''' Hit tests use coordinates in the clicked image. On the About or Customer page, (57–130,
    ''' 225–259) opens the license text and (53–138, 262–294) the accuracy text. On a demo only,
    ''' (56–192, 305–325) switches to demo page 3. On the Adjust page, (200–378, 128–144) sets
    ''' iVariable to 1 before closing. Any other click closes.
    ''' </summary>
    Private Sub PictureBoxSplash_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxSplashAdjust.MouseDown, PictureBoxSplashAbout.MouseDown, PictureBoxSplashCust.MouseDown

        On Error GoTo ErrorHandler

        If (PanelSplashAbout.Visible = True Or PanelSplashCust.Visible = True) And (e.X >= 57 And e.X <= 130) And (e.Y >= 225 And e.Y <= 259) Then
            ShowLicenseInfo()
        ElseIf (PanelSplashAbout.Visible = True Or PanelSplashCust.Visible = True) And (e.X >= 53 And e.X <= 138) And (e.Y >= 262 And e.Y <= 294) Then
            ShowAccuracyInfo()
        ElseIf (PanelSplashAbout.Visible = True And bDemo = True Or PanelSplashCust.Visible = True And bDemo = True) And
                  (e.X >= 56 And e.X <= 192 And e.Y >= 305 And e.Y <= 325) Then
            If cProductKey = "XY" Then Me.Text = "UN-SCAN-IT Demo Program"
            If cProductKey = "Gel" Then
                PictureBoxSplashDemoPage3.BackgroundImage = My.Resources.splashDemoPage3Usig
                Me.Text = "UN-SCAN-IT gel Demo Program"
            End If
            PanelSplashAbout.Visible = False
            PanelSplashCust.Visible = False
            PanelSplashDemoPage3.Size = PictureBoxSplashDemoPage3.BackgroundImage.Size
            PanelSplashDemoPage3.Left = 0
            PanelSplashDemoPage3.Top = 0
            PanelSplashDemoPage3.Visible = True
            Application.DoEvents()
        ElseIf PanelSplashAdjust.Visible = True And (e.X >= 200 And e.X <= 378 And e.Y >= 128 And e.Y <= 144) Then
            iVariable = 1
            CloseFormSplash()
        Else
            CloseFormSplash()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: PictureBoxSplash_MouseDown"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' The registration image uses the same license and accuracy regions as the About page. The
    ''' strip at y 305–325 holds three buttons: x 340–386 accepts, 400–465 cancels and 482–530 shows
    ''' help. A click at (350, 310) gives 1.
    ''' </summary>
    Private Sub PictureBoxSplashRegistration_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxSplashRegistration.MouseDown

        On Error GoTo ErrorHandler

        If (e.X >= 57 And e.X <= 130) And (e.Y >= 225 And e.Y <= 259) Then ShowLicenseInfo()
        If (e.X >= 53 And e.X <= 138) And (e.Y >= 262 And e.Y <= 294) Then ShowAccuracyInfo()

        ' A click in a gap between buttons leaves iButtonPressed at 0, so CheckRegInput is not
        ' called.
        iButtonPressed = 0
        If (e.Y >= 305 And e.Y <= 325) Then

            If (e.X >= 340 And e.X <= 386) Then iButtonPressed = 1
            If (e.X >= 400 And e.X <= 465) Then iButtonPressed = 2
            If (e.X >= 482 And e.X <= 530) Then iButtonPressed = 3

            If iButtonPressed > 0 Then CheckRegInput()

        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: PictureBoxSplashRegistration_MouseDown"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Enter or Escape inside any registration box submits or cancels, just like the on-image
    ''' buttons.
    ''' </summary>
    Private Sub TextBox1SplashRegistration_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSplashRegistration1.KeyDown, TextBoxSplashRegistration2.KeyDown, TextBoxSplashRegistration3.KeyDown

        On Error GoTo ErrorHandler

        If e.KeyCode = Keys.Escape Then
            If PanelSplashRegistration.Visible Then
                iButtonPressed = 2
                CheckRegInput()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            If PanelSplashRegistration.Visible Then
                iButtonPressed = 1
                CheckRegInput()
            End If
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: TextBox1SplashRegistration_KeyDown"
        GeneralErrorHandler()

    End Sub

    Private Sub formSplash_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        formMain.MyDelay(100) ' This delay is needed to completely clear the Main form (?) before showing splash
        ' ShowSplash runs from Shown rather than Load, so the form is already on screen when
        ' panels are sized and focus is set.
        ShowSplash()

    End Sub

    ''' <summary>
    ''' These labels sit over the page images and take their clicks, so clicking them closes the
    ''' form as the images do.
    ''' </summary>
    Private Sub Label1SplashUnscanit_Click(sender As System.Object, e As System.EventArgs) Handles LabelSplashAbout1.Click, LabelSplashAbout2.Click, LabelSplashCust1.Click
        CloseFormSplash()
    End Sub

    ''' <summary>
    ''' Waits delay milliseconds while still pumping events, so clicks can close the splash early.
    ''' DateAndTime.Timer counts seconds since midnight, so 5000 means 5 seconds. The loop also
    ''' stops if the clock wraps past midnight, or if iStartup becomes 1 because the form was
    ''' already closed.
    ''' </summary>
    Private Sub MyDelaySplash(ByVal delay As Integer)

        On Error GoTo ErrorHandler

        dTimeValue = DateAndTime.Timer

        While (DateAndTime.Timer - dTimeValue) <= delay / 1000 And DateAndTime.Timer >= dTimeValue And iStartup <> 1
            Application.DoEvents()
            System.Threading.Thread.Sleep(1) 'prevents 100% cpu useage
        End While

        ' Closes only if nothing else closed the form during the wait, which would have set
        ' iStartup to 1.
        If iStartup = 0 Then CloseFormSplash()

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: MyDelaySplash"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' For "XY" only, the region (431–528, 260–274) on the startup image switches to the Other
    ''' Products page and records choice 3.
    ''' </summary>
    Private Sub PictureBoxSplashStartup_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxSplashStartup.MouseDown

        On Error GoTo ErrorHandler

        If cProductKey = "XY" And
           e.X >= 431 And e.X <= 528 _
           And e.Y >= 260 And e.Y <= 274 Then
            iStartupChoice = 3
            Me.Text = "Other Products"
            PanelSplashStartup.Visible = False
            PanelSplashOther.Size = PictureBoxSplashOther.BackgroundImage.Size
            PanelSplashOther.Left = 0
            PanelSplashOther.Top = 0
            PanelSplashOther.Visible = True
            Application.DoEvents()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: PictureBoxSplashStartup_MouseDown"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Clicking a startup button or its box records the matching choice (1 to 3) and closes, so
    ''' CloseFormSplash sees the final choice.
    ''' </summary>
    Private Sub ButtonSplashStartup_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSplashStartup1.Click, ButtonSplashStartup2.Click, ButtonSplashStartup3.Click, PictureBoxSplashStartupBox1.Click, PictureBoxSplashStartupBox2.Click, PictureBoxSplashStartupBox3.Click

        On Error GoTo ErrorHandler

        If sender Is ButtonSplashStartup1 Or sender Is PictureBoxSplashStartupBox1 Then iStartupChoice = 1
        If sender Is ButtonSplashStartup2 Or sender Is PictureBoxSplashStartupBox2 Then iStartupChoice = 2
        If sender Is ButtonSplashStartup3 Or sender Is PictureBoxSplashStartupBox3 Then iStartupChoice = 3

        CloseFormSplash()

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: ButtonSplashStartup_Click"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' The license wording depends on whether this is a demo. For a demo it also depends on the
    ''' product key, and any other key leaves only the shared paragraphs.
    ''' </summary>
    Private Sub ShowLicenseInfo()

        On Error GoTo ErrorHandler

        Dim cLicenseStr As String = ""

        If bDemo = False Then
            cLicenseStr = "Example Company Inc. grants the right to use 1 (one) copy of this software on a single terminal connected to a single computer."
        ElseIf bDemo = True Then
            If cProductKey = "XY" Then cLicenseStr = "The UN-SCAN-IT software is generally sold and licensed as a single computer license, where you can use 1 (one) copy of the Software package on a single terminal connected to a single computer."
            If cProductKey = "Gel" Then cLicenseStr = "The UN-SCAN-IT gel software is generally sold and licensed as a single computer license, where you can use 1 (one) copy of the Software package on a single terminal connected to a single computer."
        End If

        cMessage = cLicenseStr & vbCrLf & vbCrLf &
                   "This program may not be networked or otherwise installed or used on more than one computer or computer terminal at the same time (unless a site license has been obtained directly from Example Company). The software is owned by Example Company Corp. and is protected by the applicable United States and International copyright laws. Any printed materials accompanying the software are also copyrighted, and may not be copied." & vbCrLf & vbCrLf &
                   "Example Company's entire liability shall be repair or replacement of the software properly returned to Example Company. Example Company disclaims all implied warranties of accuracy or fitness for a particular purpose, and shall not be liable for damages from loss of business profits or related income or other related damages resulting from the accuracy, use of, or inability to use this product."

        MessageBox.Show(cMessage, "License Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: ShowLicenseInfo"
        GeneralErrorHandler()

    End Sub

    Private Sub ShowAccuracyInfo()

        On Error GoTo ErrorHandler

        cMessage = "The UN-SCAN-IT and UN-SCAN-IT gel software programs are designed as general tools for extracting data from images. As with any tool, the accuracy of the results can be largely dependent upon how that tool is used." & vbCrLf & vbCrLf &
                   "The accuracy of the digitized data is not only a function of the software, but is also dependent upon the original conditions of the experiment, the quality of the image, as well as the set-up processes and interaction performed by the user. Additional inherent limitations exist in converting image information to digital data, and thus the accuracy and precision of the data should not be assumed by the user." & vbCrLf & vbCrLf &
                   "Example Company makes no representation or warranties with respect to the accuracy of the digitized data or the fitness for any particular purpose. Please contact Example Company if you have any questions regarding the accuracy of the results obtained using this product."

        MessageBox.Show(cMessage, "Accuracy Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: ShowAccuracyInfo"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Hovering over or focusing a startup option previews it. It records the choice and shows only
    ''' that option's check mark, so a following Enter or Escape acts on the highlighted option.
    ''' </summary>
    Private Sub Button1SplashStartup_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ButtonSplashStartup1.GotFocus, ButtonSplashStartup2.GotFocus, ButtonSplashStartup3.GotFocus, ButtonSplashStartup1.MouseEnter, ButtonSplashStartup2.MouseEnter, ButtonSplashStartup3.MouseEnter, PictureBoxSplashStartupBox1.MouseEnter, PictureBoxSplashStartupBox2.MouseEnter, PictureBoxSplashStartupBox3.MouseEnter

        On Error GoTo ErrorHandler

        If sender Is ButtonSplashStartup1 Or sender Is PictureBoxSplashStartupBox1 Then
            iStartupChoice = 1
            ButtonSplashStartup1.Select()
            PictureBoxSplashStartupCheck1.Visible = True
            PictureBoxSplashStartupCheck2.Visible = False
            PictureBoxSplashStartupCheck3.Visible = False
        ElseIf sender Is ButtonSplashStartup2 Or sender Is PictureBoxSplashStartupBox2 Then
            iStartupChoice = 2
            ButtonSplashStartup2.Select()
            PictureBoxSplashStartupCheck1.Visible = False
            PictureBoxSplashStartupCheck2.Visible = True
            PictureBoxSplashStartupCheck3.Visible = False
        ElseIf sender Is ButtonSplashStartup3 Or sender Is PictureBoxSplashStartupBox3 Then
            iStartupChoice = 3
            ButtonSplashStartup3.Select()
            PictureBoxSplashStartupCheck1.Visible = False
            PictureBoxSplashStartupCheck2.Visible = False
            PictureBoxSplashStartupCheck3.Visible = True
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: Button1SplashStartup_MouseEnter"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Converts a value to Integer, returning 0 for anything non-numeric or outside the Integer
    ''' range, so "7" gives 7 while "x" and "" give 0. The range is checked in Single. A conversion
    ''' error shows a message, and the function then also returns 0.
    ''' </summary>
    Private Function myCInt(ByVal myNumber) As Integer

        On Error GoTo ErrorHandler

        Dim myTemp As Integer = 0
        If IsNumeric(myNumber) Then
            ' A CSng bound rejects values such as 3E9 before CInt could overflow. CInt rounds to
            ' even, so "2.5" gives 2.
            If CSng(myNumber) > -2147483648.0! And CSng(myNumber) < 2147483648.0! Then
                myTemp = CInt(myNumber)
            End If
        End If
        Return myTemp

ErrorHandler:
        If Err.Number Then
            cMessage = "An integer conversion problem of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf &
            "occurred in module... " & vbCrLf & "   'formSplash: myCInt'" & vbCrLf & vbCrLf & vbCrLf &
            "Please contact customer support if this error persists:" & vbCrLf & vbCrLf &
            "Example Company, Inc." & vbCrLf &
            "Tel: 1-555-0100 (U.S.A)" & vbCrLf &
            "E-mail: info@company.example"

            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If

    End Function

    ''' <summary>
    ''' Rebuilds each overlay font with the same name and style at its size divided by the DPI
    ''' ratio. Load calls it only when the ratio is not 1.
    ''' </summary>
    Private Sub AdjustFontsDpi()

        On Error GoTo ErrorHandler

        LabelSplashAbout1.Font = New Font(LabelSplashAbout1.Font.Name, LabelSplashAbout1.Font.Size / sSystemDpiRatio, LabelSplashAbout1.Font.Style)
        LabelSplashAbout2.Font = New Font(LabelSplashAbout2.Font.Name, LabelSplashAbout2.Font.Size / sSystemDpiRatio, LabelSplashAbout2.Font.Style)
        LabelSplashAbout3.Font = New Font(LabelSplashAbout3.Font.Name, LabelSplashAbout3.Font.Size / sSystemDpiRatio, LabelSplashAbout3.Font.Style)
        LabelSplashCust1.Font = New Font(LabelSplashCust1.Font.Name, LabelSplashCust1.Font.Size / sSystemDpiRatio, LabelSplashCust1.Font.Style)
        TextBoxSplashRegistration1.Font = New Font(TextBoxSplashRegistration1.Font.Name, TextBoxSplashRegistration1.Font.Size / sSystemDpiRatio, TextBoxSplashRegistration1.Font.Style)
        TextBoxSplashRegistration2.Font = New Font(TextBoxSplashRegistration2.Font.Name, TextBoxSplashRegistration2.Font.Size / sSystemDpiRatio, TextBoxSplashRegistration2.Font.Style)
        TextBoxSplashRegistration3.Font = New Font(TextBoxSplashRegistration3.Font.Name, TextBoxSplashRegistration3.Font.Size / sSystemDpiRatio, TextBoxSplashRegistration3.Font.Style)

        Exit Sub

ErrorHandler:
        cLocation = "formSplash: AdjustFontsDpi"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Reports the error held in Err for the routine named in cLocation and offers Retry or Cancel.
    ''' Cancel closes the splash, while Retry just returns and the failing routine then ends. The
    ''' cursor is reset first in case a wait cursor was showing.
    ''' </summary>
    Private Sub GeneralErrorHandler()

        Cursor = Cursors.Default

        If Err.Number Then
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf &
            "occurred in module... " & vbCrLf & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf &
            "Please contact customer support if this error persists:" & vbCrLf & vbCrLf &
            "Example Company, Inc." & vbCrLf &
            "Tel: 1-555-0100 (U.S.A)" & vbCrLf &
            "E-mail: info@company.example"

            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            Err.Clear()

            ' MessageBox returns DialogResult.Cancel, whose value is 2, when Cancel is pressed.
            If iMessageButton = 2 Then  ' cancel
                CloseFormSplash()
                Exit Sub
            End If
        End If

    End Sub

End Class
