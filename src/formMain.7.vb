' Holds the main window's start-up checks, its menu and toolbar state, and the menu handlers that
' open the other modal windows. The checks and handlers share module-level state: data counts,
' calibration pixel positions, mode letters, the exit flag iMainExit and the window-state pair
' iWindowState/iWindowStateFormMain. Each handler that opens a child window follows one order. It
' checks the annual licence where needed and sets the mode letters, then shows the child modally
' and disposes it. It then puts back the window state the child left behind, and finally calls
' MainMenuCheck so that menu captions and enabled states match the new data counts and calibration
' points.
Option Strict Off
Option Explicit On

Imports DTI.ImageMan.Core
Imports DTI.ImageMan.Codecs

Imports System.IO

Imports System.Windows.Forms
Imports System.Drawing.Printing

Partial Public Class formMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blocks the caller while the main window is minimized. Each pass pumps the message queue so
    ''' the user can restore the window, then sleeps 10 ms so the wait does not spin the CPU.
    ''' Setting iMainExit to 1 from elsewhere, for example the Exit menu, also ends the wait.
    ''' </summary>
    Private Sub TestFormSize()
        'Tests if form is minimized - waits until form is restored

        On Error GoTo ErrorHandler

        If WindowState = FormWindowState.Minimized Then
            Do Until WindowState <> FormWindowState.Minimized Or iMainExit = 1
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            Loop
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formMain: TestFormSize"
        GeneralErrorHandler()
    End Sub

    '#### - 517 - #### - Start 1 of 12 - #### - ####
    Private Sub TestRemoved()

        'Checks for Usireg2.dat file and disables the software if it exists

        On Error GoTo ErrorHandler

        Dim file_name As String

        ' Builds a path in the root of the drive the program runs from. A start-up path ending in
        ' a backslash, such as "C:\", keeps its first three characters. Otherwise the first two
        ' are kept and a backslash is added, so "C:\Apps\Tool" gives "C:\Usireg2.dat".
        If Strings.Right(Application.StartupPath, 1) = "\" Then
            file_name = Strings.Left(Application.StartupPath, 3) & "Usireg2.dat"
        Else
            file_name = Strings.Left(Application.StartupPath, 2) & "\" & "Usireg2.dat"
        End If

        If My.Computer.FileSystem.FileExists(file_name) Then

            cMessage = "A Return Authorization Code was previously issued for this software, and therefore the software has been disabled." & vbNewLine & vbNewLine & "Contact Customer Support for further assistance:" & vbNewLine & vbNewLine & "Example Labs, Inc." & vbNewLine & "Tel: 1-555-010-0100 (U.S.A)" & vbNewLine & "E-mail: info@examplelabs.example"
            MessageBox.Show(cMessage, "Return Authorization Notice", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' End stops the whole process at once, so nothing after this line runs and no
            ' form-closing code gets a chance to run either.
            iMainExit = 1
            End

        End If

        Exit Sub
ErrorHandler:
        cLocation = "formMain: TestRemoved"
        GeneralErrorHandler()
    End Sub
    '#### - 517 - #### - End 1 of 12 - #### - ####

    Private Sub TestNet()
        'Tests write access to the program folder
        'If there is sufficient user privileges, then the bypass privileges flag is set: bWritePriv = True

        On Error GoTo ErrorHandler

        ' Probes write access by writing a small file into the program folder itself and
        ' overwriting any earlier copy. Only the outcome matters, through bWritePriv, which
        ' ShowSettingsMessage reads later.
        Dim file_name As String

        If Strings.Right(Application.StartupPath, 1) = "\" Then
            file_name = Application.StartupPath + "Usinet.dat"
        Else
            file_name = Application.StartupPath + "\" + "Usinet.dat"
        End If

        My.Computer.FileSystem.WriteAllText(file_name, "NetTest", False)

        bWritePriv = True

        Exit Sub
' Any failure of the write lands here and only clears bWritePriv, so no error dialog is shown and
' callers learn of the failure only from the flag.
ErrorHandler:
        bWritePriv = False
    End Sub

    ''' <summary>
    ''' Chooses between two warnings from the bWritePriv value that TestNet set earlier. Without
    ''' write access the program cannot proceed, so the main form is closed with iMainExit set to 1.
    ''' With write access the save failure is reported and the program keeps running.
    ''' </summary>
    Private Sub ShowSettingsMessage()

        On Error GoTo ErrorHandler

        'Displays a message if unable to save program registration settings

        If Not bWritePriv Then
            cMessage = "The current user does not have full write privileges for the " + cProductName + " program folder. The first time this software is used on this computer, the user must have write privileges to write the registration data." + vbNewLine + vbNewLine + "Please exit this software and adjust the user privileges property of the " + cProductName + " folder, or log on to this computer with full write privileges to run the " + cProductName + " software." + vbNewLine + vbNewLine + "Contact Customer Support for further assistance:" + vbNewLine + vbNewLine + "Example Labs, Inc." + vbNewLine + "Tel: 1-555-010-0100 (U.S.A)" + vbNewLine + "E-mail: info@examplelabs.example"
            MessageBox.Show(cMessage, "Write Privileges Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            iMainExit = 1
            Me.Close()
        Else
            cMessage = "Unable to Save Program Registration Settings!" + vbNewLine + vbNewLine + "Contact Customer Support for further assistance:" + vbNewLine + vbNewLine + "Example Labs, Inc." + vbNewLine + "Tel: 1-555-010-0100 (U.S.A)" + vbNewLine + "E-mail: info@examplelabs.example"
            MessageBox.Show(cMessage, "Program Registration Settings Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formMain: ShowWritePrivilegesMessage"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Recomputes the text and enabled state of the data menus, the toolbar buttons and the
    ''' digitize-return command from the global data counts, the polar flag sPolarVar(7) and the
    ''' stored calibration pixel positions. The handlers in this file call it after each modal
    ''' window closes. It first waits out any minimized state through TestFormSize.
    ''' </summary>
    Private Sub MainMenuCheck()
        'Checks if menu items should be enabled

        On Error GoTo ErrorHandler

        Dim cProductVar As String

        cProductVar = ""

        Call TestFormSize()

        If bSystemDpiFlag Then
            tbrMainSep4.Visible = True
            tbrMainDpi.Visible = True
        Else
            tbrMainSep4.Visible = False
            tbrMainDpi.Visible = False
        End If

        ' sPolarVar(7) selects the coordinate label: 0 gives cartesian "(x,y)" and 1 gives the
        ' polar label built from character code &HD8. Any other value leaves the label empty, and
        ' the captions then read like "View  Data Values...".
        If myCInt(sPolarVar(7)) = 0 Then
            cProductVar = "(x,y)"
        ElseIf myCInt(sPolarVar(7)) = 1 Then
            cProductVar = "(r, " & Chr(&HD8) & ")"
        End If

        If cProductKey = "XY" Then
            mnuMainView.Text = "&View " & cProductVar & " Data Values..."
            mnuMainCopy.Text = "&Copy " & cProductVar & " Data to Clipboard..."
            mnuMainSave.Text = "&Save " & cProductVar & " Data..."
            mnuMainPrint.Text = "&Print " & cProductVar & " Data..."
            mnuMainClear.Text = "Cl&ear " & cProductVar & " Data"
            tbrMainCopy.ToolTipText = "Copy " & cProductVar & " Data to Clipboard"
            tbrMainSave.ToolTipText = "Save " & cProductVar & " Data"
        End If

        If cProductKey = "Gel" Then
            mnuMainView.Text = "&View Data Values..."
            mnuMainCopy.Text = "&Copy Data to Clipboard..."
            mnuMainSave.Text = "&Save Data..."
            mnuMainPrint.Text = "&Print Data..."
            mnuMainClear.Text = "Cl&ear Data..."
            tbrMainCopy.ToolTipText = "Copy Data to Clipboard"
            tbrMainSave.ToolTipText = "Save Data"
        End If

        ' Return to the current image starts out disabled and is enabled only further down, once a
        ' complete set of calibration points exists.
        mnuMainDigitizeReturn.Enabled = False
        tbrMainDigitizeReturn.Enabled = False
        mnuMainDigitizeGraph.Text = "&Digitize (x,y) Graph Image..."
        tbrMainDigitizeGraph.ToolTipText = "Digitize (x,y) Graph Image"

        ' Cartesian scan modes (any type but 5) need four calibration points: Xmin, Xmax, Ymin and
        ' Ymax. A point counts as unset when both its pixel coordinates are 0. The outer test lets
        ' the check run when digitizing is active or all four points are set.
        If iXYScanModeType <> 5 And (cDigMode = "D" Or cFileType2 = "D" Or ((iXPosXmin <> 0 Or iYPosXmin <> 0) And (iXPosXmax <> 0 Or iYPosXmax <> 0) And (iXPosYmin <> 0 Or iYPosYmin <> 0) And (iXPosYmax <> 0 Or iYPosYmax <> 0))) Then
            ' And binds tighter than Or here, so this reads as (Xmin unset) Or (Xmax unset) Or
            ' (Ymin unset) Or (Ymax unset). Even in digitize mode, a single point still at (0,0)
            ' keeps Return disabled.
            If iXPosXmin = 0 And iYPosXmin = 0 Or iXPosXmax = 0 And iYPosXmax = 0 Or iXPosYmin = 0 And iYPosYmin = 0 Or iXPosYmax = 0 And iYPosYmax = 0 Then
                mnuMainDigitizeReturn.Enabled = False
                tbrMainDigitizeReturn.Enabled = False
            Else
                mnuMainDigitizeReturn.Enabled = True
                tbrMainDigitizeReturn.Enabled = True
                mnuMainDigitizeReturn.Text = "&Return to Current " & cProductVar & " Graph Image..."
                mnuMainDigitizeGraph.Text = "&Digitize New (x,y) Graph Image..."
                tbrMainDigitizeReturn.ToolTipText = "Return to Current " & cProductVar & " Graph Image"
                tbrMainDigitizeGraph.ToolTipText = "Digitize New (x,y) Graph Image"
                ' Marking the file type as digitized is what lets mnuMainDigitizeReturn_Click open
                ' the digitizer again later.
                cFileType2 = "D"
            End If
        End If

        ' Scan mode type 5 uses three polar calibration points instead: the origin and two r/theta
        ' references. The same rule applies, so any point still at pixel (0,0) keeps Return
        ' disabled.
        If iXYScanModeType = 5 And (cDigMode = "D" Or cFileType2 = "D" Or ((iXPosOrigin <> 0 Or iYPosOrigin <> 0) And (iXPosRTheta1 <> 0 Or iYPosRTheta1 <> 0) And (iXPosRTheta2 <> 0 Or iYPosRTheta2 <> 0))) Then
            If iXPosOrigin = 0 And iYPosOrigin = 0 Or iXPosRTheta1 = 0 And iYPosRTheta1 = 0 Or iXPosRTheta2 = 0 And iYPosRTheta2 = 0 Then
                mnuMainDigitizeReturn.Enabled = False
                tbrMainDigitizeReturn.Enabled = False
            Else
                mnuMainDigitizeReturn.Enabled = True
                tbrMainDigitizeReturn.Enabled = True
                mnuMainDigitizeReturn.Text = "&Return to Current " & cProductVar & " Graph Image..."
                mnuMainDigitizeGraph.Text = "&Digitize New (x,y) Graph Image..."
                tbrMainDigitizeReturn.ToolTipText = "Return to Current " & cProductVar & " Graph Image"
                tbrMainDigitizeGraph.ToolTipText = "Digitize New (x,y) Graph Image"
                cFileType2 = "D"
            End If
        End If

        ' With no (x,y) points and no gel data, every data command is disabled. The captions set
        ' above are left as they are.
        If iXYNum = 0 And iGelNum = 0 Then
            mnuMainView.Enabled = False
            mnuMainCopy.Enabled = False
            mnuMainAdjust.Enabled = False
            mnuMainSave.Enabled = False
            mnuMainPrint.Enabled = False
            mnuMainClear.Enabled = False
            mnuMainGraphGraph.Enabled = False
            tbrMainCopy.Enabled = False
            tbrMainSave.Enabled = False
            tbrMainGraphGraph.Enabled = False
        End If

        If iXYNum > 0 Or iGelNum > 0 Then
            If iXYNum > 0 And myCInt(sPolarVar(7)) = 0 Then
                cProductVar = "(x,y)"
            End If
            If iXYNum > 0 And myCInt(sPolarVar(7)) = 1 Then
                cProductVar = "(r, " & Chr(&HD8) & ")"
            End If
            ' Gel data overrides the coordinate label, so when both counts are positive the
            ' captions say "gel".
            If iGelNum > 0 Then
                cProductVar = "gel"
            End If
            mnuMainView.Enabled = True
            mnuMainCopy.Enabled = True
            mnuMainSave.Enabled = True
            mnuMainPrint.Enabled = True
            mnuMainClear.Enabled = True
            tbrMainCopy.Enabled = True
            tbrMainSave.Enabled = True
            ' Adjust and Graph apply only to (x,y) data. Adjust is further limited to cartesian
            ' data (sPolarVar(7) = 0), so polar points can be graphed from the menu but not
            ' adjusted.
            If iXYNum = 0 Then
                mnuMainAdjust.Enabled = False
                mnuMainGraphGraph.Enabled = False
                tbrMainGraphGraph.Enabled = False
            Else
                If iXYNum > 0 Then
                    If sPolarVar(7) = 0 Then
                        mnuMainAdjust.Enabled = True
                    Else
                        mnuMainAdjust.Enabled = False
                    End If
                    mnuMainGraphGraph.Enabled = True
                    tbrMainGraphGraph.Enabled = True
                End If
            End If
            mnuMainView.Text = "&View " & cProductVar & " Data Values..."
            mnuMainCopy.Text = "&Copy " & cProductVar & " Data to Clipboard..."
            mnuMainSave.Text = "&Save " & cProductVar & " Data..."
            mnuMainPrint.Text = "&Print " & cProductVar & " Data..."
            mnuMainClear.Text = "Cl&ear " & cProductVar & " Data"
            tbrMainCopy.ToolTipText = "Copy " & cProductVar & " Data to Clipboard"
            tbrMainSave.ToolTipText = "Save " & cProductVar & " Data..."
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formMain: MainMenuCheck"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' When a shortcut start set iBypass above 0, this skips the main screen and goes straight into
    ''' the digitizer. It first processes pending window messages, then calls the click handler with
    ''' no sender.
    ''' </summary>
    Private Sub CheckByPass()
        'Used to Bypass main screen for file shortcuts

        If iBypass > 0 Then
            Application.DoEvents()
            Call mnuMainDigitizeGraph_Click(Nothing, System.EventArgs.Empty)
        End If
    End Sub

    Sub MyDelay(ByVal delay As Integer)
        'Pauses the software for the specified delay in milliseconds

        'Call MyDelay(i) - delay in milliseconds

        On Error GoTo ErrorHandler

        ' Timer counts seconds since midnight, so a delay of 250 waits until more than 0.25 s have
        ' passed. The start time is kept in the shared field dTimeValue.
        dTimeValue = Microsoft.VisualBasic.Timer

        ' The second test ends the wait if Timer wraps back to 0 at midnight, because elapsed time
        ' would otherwise go negative and never exceed the delay.
        Do Until Microsoft.VisualBasic.Timer - dTimeValue > delay / 1000 Or Microsoft.VisualBasic.Timer < dTimeValue
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(1)
        Loop

        Exit Sub
ErrorHandler:
        cLocation = "formMain: MyDelay"
        GeneralErrorHandler()
    End Sub

    '#### - Other Menu - ####

    Private Sub mnuMainHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainHelpHelp.Click

        On Error GoTo ErrorHandler

        ' formSplash reads cSplashPage to choose which page to show, so the page name must be set
        ' before ShowDialog. The same pattern is used by the other splash menu items below.
        cSplashPage = "Help"
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainHelpHelp_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainCustomerSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainCustomerSupport.Click

        On Error GoTo ErrorHandler

        cSplashPage = "Customer"
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainCustomerSupport_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Shows the expiration date of the active licence and offers to enter a new password. This
    ''' handler has no error trap, so a runtime error here is not routed to GeneralErrorHandler.
    ''' </summary>
    Private Sub mnuMainHelpLicenseKey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainHelpLicenseKey.Click

        Dim cMessage2 As String

        cMessage2 = vbNewLine & vbNewLine & "The Annual License for the " + cProductName + " software can be renewed at https: //www.examplelabs.example/renew."

        ' The temporary-licence flag picks which stored date set is shown, and the two branches
        ' are mutually exclusive. Years are stored as an offset from 2000 and padded to four
        ' digits, so a stored 25 shows as "2025". The month number indexes cAnnualStringMonth.
        If Not bAnnualTempLicenseFlag Then
            cMessage = "The Expiration Date for your current License Key is " & cAnnualStringMonth(iAnnualExpirationDateMonth) & " " & iAnnualExpirationDateDay.ToString & ", " & (iAnnualExpirationDateYear + 2000).ToString("0000") & "." & cMessage2 & vbNewLine & vbNewLine & "Do you want to enter a New License Password?"
            iMessageButton = MessageBox.Show(cMessage, "Annual License Password", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            'Do you want to enter a New License Password?
        End If
        If bAnnualTempLicenseFlag Then
            cMessage = "The Expiration Date for your current License Key is " & cAnnualStringMonth(iAnnualTempExpDateMonth) & " " & iAnnualTempExpDateDay.ToString & ", " & (iAnnualTempExpDateYear + 2000).ToString("0000") & "." & cMessage2 & vbNewLine & vbNewLine & "Do you want to enter a New License Password?"
            iMessageButton = MessageBox.Show(cMessage, "Annual License Password", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            'Do you want to enter a New License Password?
        End If

        ' 7 is the result code for No. Yes falls through to the password entry.
        If iMessageButton = 7 Then
            Exit Sub
        End If

        Call EnterDLPassword()

    End Sub

    Private Sub mnuMainOtherProducts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainOtherProducts.Click

        On Error GoTo ErrorHandler

        ' Demo builds show the ordering page instead of the other-products page.
        If bDemo = False Then
            cSplashPage = "Other"
        ElseIf bDemo = True Then
            cSplashPage = "Ordering"
        End If
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainOtherProducts_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainAbout.Click

        On Error GoTo ErrorHandler

        cSplashPage = "About"
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainAbout_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainExit.Click

        On Error GoTo ErrorHandler

        ' With no data loaded there is nothing to lose, so the save prompt is switched off.
        If iXYNum = 0 And iGelNum = 0 Then bSavePrompt = False

        If bSavePrompt = True And (iXYNum > 0 Or iGelNum > 0) Then
            If iXYNum > 0 Then
                cMessage = "Do you want to save the current (x,y) data?"
            End If

            ' When both counts are positive, this assignment runs last, so the prompt asks about
            ' gel data.
            If iGelNum > 0 Then
                cMessage = "Do you want to save the current gel data?"
            End If

            iMessageButton = MessageBox.Show(cMessage, "Exit " & cProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            '' Yes = 6       ' Save data, then exit

            If iMessageButton = 2 Then Exit Sub
            '' Cancel = 2   ' Return to "Form Main" form - With current data

            If iMessageButton = 6 Then
                ' 7 (No) skips the save and exits without saving. Yes saves through the normal
                ' Save handler before exiting.
                Call mnuMainSave_Click(Nothing, System.EventArgs.Empty)
            End If

        End If

        ' Registration settings are saved only in full builds. Demo builds show the ordering page
        ' on the way out instead.
        If bDemo = False Then
            Call SaveRegData()
        End If

        If bDemo = True Then
            iStartup = 0
            cSplashPage = "Ordering"
            formSplash.ShowDialog()
            formSplash.Dispose()
            Application.DoEvents()
        End If

        ' Setting iMainExit to 1 before Close also ends any TestFormSize wait still in progress.
        iMainExit = 1
        Me.Close()

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainExit_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainShowStartup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainShowStartup.Click

        Call ShowStartup()

    End Sub

    '#### - View Menu - ####

    Private Sub mnuMainDigitizeGraph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainDigitizeGraph.Click, tbrMainDigitizeGraph.Click

        On Error GoTo ErrorHandler

        ' When annual licensing is on, TestAnnualDates sets bAnnualError, and the digitizer is not
        ' opened if it reports an error.
        If bAnnualFlag Then
            Call TestAnnualDates()
            If bAnnualError Then Exit Sub
        End If

        ' "D" marks a new digitizing session. Setting cFileType2 here makes MainMenuCheck offer
        ' Return once calibration points exist.
        cDigMode = "D"
        cFileType = "D"
        cFileType2 = cFileType
        iMainExit = 0 'Enables Main Screen Exit Procedure in formXY
        If bDemo Then PanelMainDemoInst.Visible = False
        System.Windows.Forms.Application.DoEvents()
        ' bSkipSub stays True while the child window is open and during the restore steps below,
        ' and is cleared only after the window state has been applied.
        bSkipSub = True
        ' The current window state is saved before the child opens. Afterwards, a different
        ' iWindowState means the child changed it, and the main form adopts it: 0 normal, 1
        ' minimized, 2 maximized.
        iWindowStateFormMain = iWindowState
        formXY.ShowDialog()
        formXY.Dispose()
        System.Windows.Forms.Application.DoEvents()

        iMainExit = 0
        bSkipSub = True
        Visible = True
        If iWindowState <> iWindowStateFormMain Then
            If iWindowState = 0 Then
                WindowState = FormWindowState.Normal
            End If
            If iWindowState = 1 Then
                WindowState = FormWindowState.Minimized
            End If
            If iWindowState = 2 Then
                WindowState = FormWindowState.Maximized
            End If
        End If
        If bDemo Then PanelMainDemoInst.Visible = True
        bSkipSub = False

        ' After the child closes, the window size is checked and the menus are refreshed, because
        ' the child may have added, cleared or recalibrated data.
        CheckWindowSize()

        Call MainMenuCheck()

        Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainDigitizeGraph"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainDigitizeReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainDigitizeReturn.Click, tbrMainDigitizeReturn.Click

        On Error GoTo ErrorHandler

        If bAnnualFlag Then
            Call TestAnnualDates()
            If bAnnualError Then Exit Sub
        End If

        ' cDigMode "R" tells formXY that the current image is being resumed. The window opens only
        ' if cFileType2 is "D", which MainMenuCheck or mnuMainDigitizeGraph_Click set. Otherwise
        ' the click does nothing more than set the mode letter.
        cDigMode = "R"
        If cFileType2 = "D" Then
            cFileType = cFileType2
            iMainExit = 0 'Enables Main Screen Exit Procedure in formXY
            If bDemo Then PanelMainDemoInst.Visible = False
            System.Windows.Forms.Application.DoEvents()
            bSkipSub = True
            iWindowStateFormMain = iWindowState
            formXY.ShowDialog()
            formXY.Dispose()
            System.Windows.Forms.Application.DoEvents()

            iMainExit = 0
            bSkipSub = True
            Visible = True
            If iWindowState <> iWindowStateFormMain Then
                If iWindowState = 0 Then
                    WindowState = FormWindowState.Normal
                End If
                If iWindowState = 1 Then
                    WindowState = FormWindowState.Minimized
                End If
                If iWindowState = 2 Then
                    WindowState = FormWindowState.Maximized
                End If
            End If
            If bDemo Then PanelMainDemoInst.Visible = True
            bSkipSub = False

            CheckWindowSize()

            Call MainMenuCheck()

            Cursor = Cursors.Default
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainDigitizeReturn_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainGraphGraph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainGraphGraph.Click, tbrMainGraphGraph.Click

        On Error GoTo ErrorHandler

        If bAnnualFlag Then
            Call TestAnnualDates()
            If bAnnualError Then Exit Sub
        End If

        ' Polar data (sPolarVar(7) = 1) cannot be graphed, so the handler explains this and stops.
        If sPolarVar(7) = 1 Then
            MessageBox.Show("The Graphing feature is designed for graphing (x,y) cartesian coordinates. Although Polar (r, " & Chr(&HD8) & ") data can be digitized from image files, only (x,y) cartesian data can be graphed using this software." & vbNewLine & vbNewLine & "The Polar data can be exported to other software that supports Polar graphing capabilities.", "Graphing Polar Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' A graph needs at least two points. With iXYNum = 1 the user sees the message and
        ' formGraph is not opened.
        If iXYNum <= 1 Then
            MessageBox.Show("Graphing (x,y) data requires at least 2 data points...", "Insufficient Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' cGraphMode tells formGraph to open in graph-only mode.
        cGraphMode = "GraphOnly"
        iMainExit = 0
        If bDemo Then PanelMainDemoInst.Visible = False
        System.Windows.Forms.Application.DoEvents()
        bSkipSub = True
        iWindowStateFormMain = iWindowState
        formGraph.ShowDialog()
        formGraph.Dispose()
        System.Windows.Forms.Application.DoEvents()

        iMainExit = 0
        bSkipSub = True
        Visible = True
        If iWindowState <> iWindowStateFormMain Then
            If iWindowState = 0 Then
                WindowState = FormWindowState.Normal
            End If
            If iWindowState = 1 Then
                WindowState = FormWindowState.Minimized
            End If
            If iWindowState = 2 Then
                WindowState = FormWindowState.Maximized
            End If
        End If
        If bDemo Then PanelMainDemoInst.Visible = True
        bSkipSub = False

        CheckWindowSize()

        Call MainMenuCheck()

        Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainGraphGraph_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' The DPI button is shown only when MainMenuCheck finds bSystemDpiFlag set.
    ''' </summary>
    Private Sub tbrMainDpi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbrMainDpi.Click

        Call DisplayDpiWarning()

    End Sub

    Private Sub tbrMainWp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbrMainWp.Click

        Call DisplayWPWarning()

    End Sub

    '#### - Scan Menu - ####

    Private Sub mnuMainAnalyzeGel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMainAnalyzeGel.Click, tbrMainAnalyzeGel.Click

        On Error GoTo ErrorHandler

        If bAnnualFlag Then
            Call TestAnnualDates()
            If bAnnualError Then Exit Sub
        End If

        ' "G" selects gel analysis. Because cDigMode is no longer "D", MainMenuCheck will
        ' afterwards offer Return only if complete calibration points are still stored.
        cDigMode = "G"
        cFileType = "G"
        cFileType2 = cFileType
        iMainExit = 0 'Enables Main Screen Exit Procedure in formGel
        If bDemo Then PanelMainDemoInst.Visible = False
        System.Windows.Forms.Application.DoEvents()
        bSkipSub = True
        iWindowStateFormMain = iWindowState
        formGel.ShowDialog()
        formGel.Dispose()
        System.Windows.Forms.Application.DoEvents()

        iMainExit = 0
        bSkipSub = True
        Visible = True
        If iWindowState <> iWindowStateFormMain Then
            If iWindowState = 0 Then
                WindowState = FormWindowState.Normal
            End If
            If iWindowState = 1 Then
                WindowState = FormWindowState.Minimized
            End If
            If iWindowState = 2 Then
                WindowState = FormWindowState.Maximized
            End If
        End If
        If bDemo Then PanelMainDemoInst.Visible = True
        bSkipSub = False

        CheckWindowSize()

        Call MainMenuCheck()

        Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainAnalyzeGel_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Opens the splash window on its scanning page.
    ''' </summary>
    Private Sub mnusubMainScan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusubMainScan.Click

        On Error GoTo ErrorHandler

        cSplashPage = "Scan"
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnuMainScan_Click"
        GeneralErrorHandler()
    End Sub

    '#### - Modify Menu - ####

    Private Sub mnusubMainModify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusubMainModify.Click

        On Error GoTo ErrorHandler

        iMainExit = 0
        If bDemo Then PanelMainDemoInst.Visible = False
        System.Windows.Forms.Application.DoEvents()
        bSkipSub = True
        iWindowStateFormMain = iWindowState
        formModify.ShowDialog()
        formModify.Dispose()
        System.Windows.Forms.Application.DoEvents()

        iMainExit = 0
        bSkipSub = True
        Visible = True
        If iWindowState <> iWindowStateFormMain Then
            If iWindowState = 0 Then
                WindowState = FormWindowState.Normal
            End If
            If iWindowState = 1 Then
                WindowState = FormWindowState.Minimized
            End If
            If iWindowState = 2 Then
                WindowState = FormWindowState.Maximized
            End If
        End If
        If bDemo Then PanelMainDemoInst.Visible = True
        bSkipSub = False

        CheckWindowSize()

        Call MainMenuCheck()

        Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        cLocation = "formMain: mnusubMainModify_Click"
        GeneralErrorHandler()
    End Sub

End Class
