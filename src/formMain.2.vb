' Runs the main window's startup, closing, keyboard shortcuts, moves and resizes. At load, radio
' buttons set on the form pick the product variant, the demo and annual flags, a settings reset,
' the OS key, the bypass level and the sample data. Those shared values then decide which menus,
' toolbar items, captions and demo images appear. If a group has nothing selected, a message is
' shown and the program ends. Load also records display DPI ratios and the decimal separator that
' number-to-string conversion uses. Closing only goes ahead once iMainExit is set; until then it
' is routed through the exit menu handler.
Partial Public Class formMain
    Inherits System.Windows.Forms.Form

    Private Sub formMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler

        ' Clears the exit and cancel flags first; FormClosing reads iMainExit to decide whether a
        ' close may go ahead directly.
        iMainExit = 0
        iCancelFlag = 0
        ' Puts the window far off the left edge of the screen during load; no code here moves it
        ' back.
        Me.Left = -10000
        tbrMainSep4.Visible = False
        tbrMainDpi.Visible = False
        tbrMainWp.Visible = False

        ' Each product option sets the key ("XY" or "Gel"), the display name and the demo and
        ' annual flags. Only the two annual options show the license-key menu item. Later code
        ' tests only cProductKey and bDemo, so every option must set both.
        If RadioButtonMainProductKeyUsi.Checked Then
            cProductKey = "XY"
            cProductName = "UN-SCAN-IT"
            bDemo = False
            bAnnualFlag = False
        ElseIf RadioButtonMainProductKeyUsig.Checked Then
            cProductKey = "Gel"
            cProductName = "UN-SCAN-IT gel"
            bDemo = False
            bAnnualFlag = False
        ElseIf RadioButtonMainProductKeyUsiAnnual.Checked Then
            cProductKey = "XY"
            cProductName = "UN-SCAN-IT"
            bDemo = False
            bAnnualFlag = True
            mnuMainHelpLicenseKey.Visible = True
        ElseIf RadioButtonMainProductKeyUsigAnnual.Checked Then
            cProductKey = "Gel"
            cProductName = "UN-SCAN-IT gel"
            bDemo = False
            bAnnualFlag = True
            mnuMainHelpLicenseKey.Visible = True
        ElseIf RadioButtonMainProductKeyDemoXY.Checked Then
            cProductKey = "XY"
            cProductName = "UN-SCAN-IT Demo Program"
            bDemo = True
            bAnnualFlag = False
        ElseIf RadioButtonMainProductKeyDemoGel.Checked Then
            cProductKey = "Gel"
            cProductName = "UN-SCAN-IT gel Demo Program"
            bDemo = True
            bAnnualFlag = False
        Else
            ' End stops the process at once, so no FormClosing or exit-menu logic runs when a
            ' selection is missing.
            MessageBox.Show("Product Radio Button must be selected", "Radio Button", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        If RadioButtonResetOff.Checked Then
            iMessageButton = 0
        ElseIf RadioButtonResetOn.Checked Then
            ' MessageBox.Show returns a DialogResult, and OK is 1, so a value of 1 means the user
            ' confirmed. They can then clear the saved settings and quit; Cancel falls through and
            ' loading continues.
            iMessageButton = MessageBox.Show("Reset Registration Settings and Exit?", "Reset Settings", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = 1 Then
                My.Settings.Reset()
                Application.DoEvents()
                End
            End If
        Else
            MessageBox.Show("Reset Registration Button must be selected", "Radio Button", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        If RadioButtonMainOSWin.Checked Then
            cOSKey = "Win"
        ElseIf RadioButtonMainOSMac.Checked Then
            cOSKey = "Mac"
            ' Mac is accepted but prompts a warning, while Windows is taken silently.
            MessageBox.Show("OS Button selection is Mac! Are you sure?", "Radio Button", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MessageBox.Show("OS Button must be selected", "Radio Button", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        ' The bypass level is stored as a number from 0 to 3 that matches the checked button; it
        ' is not used in this file.
        If RadioButtonMainBypass0.Checked Then
            iBypass = 0
        ElseIf RadioButtonMainBypass1.Checked Then
            iBypass = 1
        ElseIf RadioButtonMainBypass2.Checked Then
            iBypass = 2
        ElseIf RadioButtonMainBypass3.Checked Then
            iBypass = 3
        Else
            MessageBox.Show("Bypass Button must be selected", "Radio Button", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        If RadioButtonMainSampleDataNone.Checked Then
            cSampleDataType = "None"
        ElseIf RadioButtonMainSampleDataXY.Checked Then
            cSampleDataType = "XY"
        ElseIf RadioButtonMainSampleDataPolar.Checked Then
            cSampleDataType = "Polar"
        ElseIf RadioButtonMainSampleDataGel.Checked Then
            cSampleDataType = "Gel"
        Else
            MessageBox.Show("Sample Data Button must be selected", "Radio Button", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        Me.Text = cProductName
        mnuMainAbout.Text = "About " & cProductName
        mnuMainCustomerSupport.Text = cProductName & " Customer Support..."

        ' The XY product has no gel analysis, so those menu and toolbar entries are hidden and
        ' disabled, and the separator next to them is hidden.
        If cProductKey = "XY" Then
            mnuMainAnalyze.Visible = False
            mnuMainAnalyze.Enabled = False
            mnuMainAnalyzeGel.Visible = False
            mnuMainAnalyzeGel.Enabled = False
            tbrMainAnalyzeGel.Visible = False
            tbrMainAnalyzeGel.Enabled = False
            tbrMainSep1.Visible = False
        End If

        ' The full gel product hides the Other Products item. Demos keep it and relabel it below
        ' as ordering information.
        If cProductKey = "Gel" And bDemo = False Then
            mnuMainOtherProducts.Visible = False
            mnuMainOtherProducts.Enabled = False
        End If


        If bDemo Then

            mnuMainOtherProducts.Text = "&Ordering Information..."
            mnuMainOtherProducts.Image = My.Resources.Resources.mnuIconOrdering
            mnuMainCustomerSupport.Text = "Questions / Technical Support..."

            If cProductKey = "XY" Then
                mnuMainAbout.Text = "About UN-SCAN-IT Demo Program"
                PictureBoxMainDemoInst.BackgroundImage = My.Resources.Resources.splashDemoInstUsi
            End If

            If cProductKey = "Gel" Then
                mnuMainAbout.Text = "About UN-SCAN-IT gel Demo Program"
                PictureBoxMainDemoInst.BackgroundImage = My.Resources.Resources.splashDemoInstUsig
            End If
            ' cProductKey is always "XY" or "Gel" by this point, because any other case ended the
            ' program above, so a background image is set. The panel takes the size of that image.
            PanelMainDemoInst.Size = PictureBoxMainDemoInst.BackgroundImage.Size
        End If

        Using gr As Graphics = Me.CreateGraphics
            ' In VB, And binds tighter than Or, so this reads as "X is positive and not 96, or Y
            ' is positive and not 96". Example: 120 dpi gives sSystemDpiRatio 120/96 = 1.25 and
            ' sSystemGridDpiRatio 1.25 × 1.2 = 1.5.
            If myCInt(gr.DpiX) > 0 And myCInt(gr.DpiX) <> 96 Or myCInt(gr.DpiY) > 0 And myCInt(gr.DpiY) <> 96 Then
                'Use 120 for detecting Windows Display setting - large (120 dpi). in Win 7 at least
                bSystemDpiFlag = True
                sSystemDpiRatio = myCInt(gr.DpiX) / 96
                sSystemGridDpiRatio = (myCInt(gr.DpiX) / 96) * 1.2
                cSystemDpiString = gr.DpiX & " x " & gr.DpiY
            End If
        End Using

        ' This check runs only under a debugger at standard DPI. It warns when the splash form is
        ' not 550 by 330, or when one of the other listed forms is not 800 wide and 600 or 604
        ' high.
        If Debugger.IsAttached And Not bSystemDpiFlag And (formSplash.Width <> 550 Or formSplash.Height <> 330 Or formXYHelp.Width <> 800 Or (formXYHelp.Height <> 600 And formXYHelp.Height <> 604) Or formXYMessages.Width <> 800 Or (formXYMessages.Height <> 600 And formXYMessages.Height <> 604) Or formXYSetup.Width <> 800 Or (formXYSetup.Height <> 600 And formXYSetup.Height <> 604) Or formGraph.Width <> 800 Or (formGraph.Height <> 600 And formGraph.Height <> 604) Or formGelHelp.Width <> 800 Or (formGelHelp.Height <> 600 And formGelHelp.Height <> 604) Or formGelSetup.Width <> 800 Or (formGelSetup.Height <> 600 And formGelSetup.Height <> 604)) Then
            MessageBox.Show("Non Standard Form Size", "Form Size", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Cursor = Cursors.Default

        'Return number as a string to determine the separator
        If CStr(-1.5) = "-1,5" Then
            iNumberFormat = 1
        Else
            iNumberFormat = 0
        End If

        ' The conversion should contain only the decimal separator. A comma in "31415.926…" under
        ' format 0, or a period in "10110,3025" under format 1, means group separators were
        ' inserted.
        If (iNumberFormat = 0 And CStr(31415.926535897932).Contains(",")) Or (iNumberFormat = 1 And CStr(10110.3025).Contains(".")) Then
            cMessage = "Thousands separators are present in number conversions." & vbNewLine & vbNewLine & "Please contact customer support if this warning persists:" & vbNewLine & vbNewLine & "Example Software, Inc." & vbNewLine & "Tel: 1-555-010-0199 (U.S.A)" & vbNewLine & "E-mail: info@examplesoftware.example"
            MessageBox.Show(cMessage, "Thousands Separators Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Sample data is built only for the three named types; "None" skips it.
        If cSampleDataType = "XY" Or cSampleDataType = "Polar" Or cSampleDataType = "Gel" Then CreateSampleData()

        Exit Sub

' Any error in load is reported with this method's location and handled by the shared handler.
ErrHandler:             'the error handler

        cLocation = "formMain: formMain_Load"
        GeneralErrorHandler()

    End Sub

    Private Sub formMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo ErrHandler

        ' While iMainExit is 0, the close is cancelled and the exit menu handler runs instead, so
        ' every user close goes through that handler.
        If iMainExit = 0 Then
            e.Cancel = True
            mnuMainExit_Click(Nothing, EventArgs.Empty)
        End If

        Exit Sub

ErrHandler:             'the error handler

        cLocation = "formMain: formMain_FormClosing"
        GeneralErrorHandler()

    End Sub

    Private Sub formMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' In a demo, with iPanelToggle at 1, Enter or Escape puts back the product's instruction
        ' image and clears the toggle. The method then returns, so no other shortcut is checked on
        ' that key press.
        If bDemo And iPanelToggle = 1 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape) Then
            If cProductKey = "XY" Then
                PictureBoxMainDemoInst.BackgroundImage = My.Resources.Resources.splashDemoInstUsi
            End If
            If cProductKey = "Gel" Then
                PictureBoxMainDemoInst.BackgroundImage = My.Resources.Resources.splashDemoInstUsig
            End If
            iPanelToggle = 0
            Exit Sub
        End If

        ' Ctrl+Alt+Shift+S offers the same reset-and-exit as the load-time reset option.
        If e.Alt And e.Control And e.Shift And e.KeyCode = Keys.S Then
            iMessageButton = MessageBox.Show("Reset Registration Settings and Exit?", "Reset Settings", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = 1 Then
                My.Settings.Reset()
                Application.DoEvents()
                End
            End If
        End If

        ' Ctrl+Alt+Shift+F10 flips iShowLoop; 0 becomes 1, and any other value becomes 0. The new
        ' value is shown.
        If e.Alt And e.Control And e.Shift And e.KeyCode = Keys.F10 Then
            If iShowLoop = 0 Then
                iShowLoop = 1
            Else
                iShowLoop = 0
            End If
            MessageBox.Show("Showloop Value = " & iShowLoop, "Showloop", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Ctrl+Alt+Shift+R starts the return-authorization sequence. Its error handler is enabled
        ' only inside this block and turned off again before the normal exit.
        If (e.Alt And e.Control And e.Shift And e.KeyCode = Keys.R) Then

            On Error GoTo ErrHandler
            Dim iFile As Integer, cFileName As String, dTime As Date

            ' Without write privileges the sequence stops before any prompt.
            If bWritePriv = False Then
                MessageBox.Show("To permanently remove the " & cProductName & " software, you must log on to this computer with system administrator or full write privileges.", "Return Authorization", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            cMessage = "This program will generate a Return Authorization Code for the " & cProductName & " software. This Return Authorization Code must be provided to Example Software if you want to return this software for a refund."
            iMessageButton = MessageBox.Show(cMessage, "Return Authorization", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)

            ' Two confirmations are required. The first OK is replaced by the second dialog's
            ' result, so Cancel on either dialog (2) exits before the file is written.
            If iMessageButton = 2 Then
                Exit Sub
            ElseIf iMessageButton = 1 Then

                iMessageButton = MessageBox.Show("Are you sure you want to permanently remove the " & cProductName & " software?", "Return Authorization", MessageBoxButtons.OKCancel, MessageBoxIcon.Hand)

            End If

            If iMessageButton = 2 Then
                Exit Sub
            ElseIf iMessageButton = 1 Then

                'Create a new file
                dTime = Now
                iFile = FreeFile()

                ' The file always goes to the root of the drive holding the program. A startup
                ' path such as "C:\" already ends in a backslash, so three characters are kept. A
                ' longer path keeps only its drive letter and colon, and a backslash is added
                ' before the file name.
                If Microsoft.VisualBasic.Strings.Right(Application.StartupPath, 1) = "\" Then
                    cFileName = Microsoft.VisualBasic.Strings.Left(Application.StartupPath, 3) & "Usireg2.dat"
                Else
                    cFileName = Microsoft.VisualBasic.Strings.Left(Application.StartupPath, 2) & "\Usireg2.dat"
                End If

                FileOpen(iFile, cFileName, OpenMode.Output)
                ' WriteLine writes cCipher as a quoted string followed by a line break.
                WriteLine(iFile, cCipher)
                FileClose(iFile)


                ' The code shown is a fixed prefix followed by the year, month and day with no
                ' zero padding, so its length varies with the date.
                cMessage = "You must provide the following Return Authorization Code to Example Software if you want to return this software." & vbNewLine & vbNewLine & "Return Authorization Code: " & "108750" & dTime.Year & dTime.Month & dTime.Day & vbNewLine & vbNewLine & "Example Software, Inc." & vbNewLine & "Tel: 1-555-010-0199 (U.S.A)" & vbNewLine & "E-mail: info@examplesoftware.example"
                MessageBox.Show(cMessage, "Return Authorization Number", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The exit flag is set before End so the close does not go back to the exit menu.
                iMainExit = 1
                End
            End If

            On Error GoTo 0
            Exit Sub

ErrHandler:             'the error handler

            ' Closes the file number taken by FreeFile, then reports the error text with this
            ' method's location, not through the shared handler.
            FileClose(iFile)
            cLocation = "formMain: formMain_KeyDown"
            If Err.Number Then
                cMessage = "An error extracting and saving Return Authorization Number of type..." & vbNewLine & "   ' " & Err.Description _
                & "'" & vbNewLine & vbNewLine & "occurred in module... " & vbNewLine & "   '" & cLocation _
                & "'" & vbNewLine & vbNewLine & vbNewLine & "Please contact customer support if this error persists:" & vbNewLine & vbNewLine & "Example Software, Inc." & vbNewLine & "Tel: 1-555-010-0199 (U.S.A)" & vbNewLine & "E-mail: info@examplesoftware.example"
                MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Err.Clear()
            End If

        End If

    End Sub

    Private Sub formMain_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Window moves and resizes both run the same size check.
        CheckWindowSize()
    End Sub

    Private Sub formMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error GoTo ErrHandler

        CheckWindowSize()

        ' While a demo is at startup, the instruction panel is kept centered. Example: an 800 ×
        ' 600 client area and a 400 × 300 panel place it at (200, 150). CInt rounds a half value
        ' to the nearest even number.
        If bDemo And iStartup = 1 Then
            PanelMainDemoInst.Location = New Point(CInt((ClientSize.Width - PanelMainDemoInst.ClientSize.Width) / 2), CInt((ClientSize.Height - PanelMainDemoInst.ClientSize.Height) / 2))
        End If

        Exit Sub

ErrHandler:             'the error handler

        cLocation = "formMain: formMain_Resize"
        GeneralErrorHandler()

    End Sub


End Class
