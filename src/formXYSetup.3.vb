' Runs the graph setup dialog, choosing which page to show from the shared cSetupPage value when
' the form appears. In demo or sample-image runs it also opens the floating tutorial window beside
' it. The mode page keeps the selection in shared state: iSetupButton is the clicked button,
' iSetupButtonOld is the last one acted on, and iXYScanModeType and iXYScanModeValue are the
' chosen mode. ModeButtonClick turns a button number into those values and moves the highlight
' images, and OK or Cancel then closes the dialog. The options page titles the form after the
' chosen mode before laying out its panel.
Imports DTI.ImageMan
Imports System.Drawing.Printing
Imports System.Threading

Partial Public Class formXYSetup
    Inherits System.Windows.Forms.Form

    Private y As Boolean

    Private Sub formXYSetup_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        On Error GoTo ShownErr
    
        formMain.MyDelay(100)
        
        ' VB's And binds tighter than Or, so this reads as (graph mode "D" with demo or sample
        ' image 1 to 5) Or (gel mode "G" with demo or gel sample 1 to 3). Both sides are always
        ' evaluated, because And and Or do not short-circuit.
        If cDigMode = "D" And (bDemo Or (iXYDemoImage >= 1 And iXYDemoImage <= 5)) _
        Or cDigMode = "G" And (bDemo Or (iGelDemoImage >= 1 And iGelDemoImage <= 3)) Then
            ' Moving the label down 8 and shrinking it by 8 keeps its bottom edge in place while
            ' the hidden Show Me buttons free the space above it.
            formFloating.LabelDemoTutorial.Top = formFloating.LabelDemoTutorial.Top + 8
            formFloating.LabelDemoTutorial.Height = formFloating.LabelDemoTutorial.Height - 8
            formFloating.ButtonTutorialShowMe.Visible = False
            formFloating.ButtonTutorialShowMeAll.Visible = False
            formFloating.LabelDemoTutorial.Text = ""
            If cDigMode = "D" Then
                formFloating.Text = "Demo Graph Tutorial"
            End If
            If cDigMode = "G" Then
                formFloating.Text = "Demo Gel Tutorial"
            End If
            ' The floating form is also used as the tutorial form, and Show(Me) makes it owned by
            ' this dialog so it stays in front of it.
            formTutorial = formFloating
            formTutorial.Show(Me)
            DSSetFormTutorialLocation()
            If cDigMode = "D" Then
                formFloating.ShowTutorialMessageXY(cSetupPage)
            End If
            If cDigMode = "G" Then
                formFloating.ShowTutorialMessageGel(cSetupPage)
            End If
            ' Focus comes back to the setup dialog so keyboard input and AcceptButton act here and
            ' not in the tutorial window.
            Me.Focus()
        End If
        
        ' Exactly one page is shown, chosen by cSetupPage; a value matching none of these leaves
        ' every panel hidden. Both passcode pages share one routine.
        If cSetupPage = "XYSetupMode" Then
            ShowXYSetupMode()
        End If
        
        If cSetupPage = "XYSetupOptions" Then
            ShowXYSetupOptions()
        End If
        
        If cSetupPage = "XYDemoSetup" Then
            ShowXYDemoSetup()
        End If
        
        If cSetupPage = "XYDemoPasscode" Or cSetupPage = "GelDemoPasscode" Then
            ShowDemoPasscode()
        End If
        
        Exit Sub
        
' Any runtime error in the handler lands here, and cLocation is set first so the shared error
' handler can report where it happened.
ShownErr:
        
        cLocation = "formXYSetup: formXYSetup_Shown"
        GeneralErrorHandler()
        Exit Sub
    End Sub

    ''' <summary>
    ''' After the user finishes moving or resizing the dialog, the tutorial window is placed again,
    ''' but only under the graph-mode demo condition.
    ''' </summary>
    Private Sub formXYSetup_ResizeEnd(sender As System.Object, e As System.EventArgs) Handles Me.ResizeEnd
        If cDigMode = "D" And (bDemo Or (iXYDemoImage >= 1 And iXYDemoImage <= 5)) Then
            DSSetFormTutorialLocation()
        End If
    End Sub

#Region "XY Setup Mode Procedures"

    Private Sub ShowXYSetupMode()
        On Error GoTo ShowXYModeErr

        ' Enter and Esc are bound to this page's OK and Cancel buttons, so each page sets its own
        ' pair when it is shown.
        Me.AcceptButton = Me.ButtonXYSetupModeOK
        Me.CancelButton = Me.ButtonXYSetupModeCancel

        ' When returning to an image ("R"), the polar mode (10) and the nine other modes are kept
        ' apart: a saved value of 10 disables buttons 1 to 9, and any other saved value disables
        ' button 10.
        If cDigMode = "R" Then
            If iXYScanModeValue <> 10 Then ButtonXYSetupMode10.Enabled = False
            If iXYScanModeValue = 10 Then
                ButtonXYSetupMode1.Enabled = False
                ButtonXYSetupMode2.Enabled = False
                ButtonXYSetupMode3.Enabled = False
                ButtonXYSetupMode4.Enabled = False
                ButtonXYSetupMode5.Enabled = False
                ButtonXYSetupMode6.Enabled = False
                ButtonXYSetupMode7.Enabled = False
                ButtonXYSetupMode8.Enabled = False
                ButtonXYSetupMode9.Enabled = False
            End If
        End If

        ' With no mode chosen yet, either value being zero resets both to Standard Line (type 1,
        ' value 1), so a button is always highlighted.
        If iXYScanModeType = 0 Or iXYScanModeValue = 0 Then
            iXYScanModeType = 1
            iXYScanModeValue = 1
        End If

        If iXYDemoImage > 0 Then
            TimerHighlightXY.Enabled = True
        End If

        Me.Text = "Graph Digitizing Mode"

        If cDigMode = "R" Then
            Me.Text = "Graph Digitizing Mode - Return to Current Image"
        End If

        ' The suffix is added after the "R" title, so both texts can appear together.
        If iXYDemoImage > 0 Then
            Me.Text = Me.Text & " - default graph digitizing mode has been pre-selected"
        End If

        PanelXYSetupMode.Left = 0
        PanelXYSetupMode.Top = 0
        PanelXYSetupMode.Visible = True

        ' DoEvents lets the panel paint before the buttons and highlight images are made visible.
        Application.DoEvents()

        ButtonXYSetupMode1.Visible = True
        ButtonXYSetupMode2.Visible = True
        ButtonXYSetupMode3.Visible = True
        ButtonXYSetupMode4.Visible = True
        ButtonXYSetupMode5.Visible = True
        ButtonXYSetupMode6.Visible = True
        ButtonXYSetupMode7.Visible = True
        ButtonXYSetupMode8.Visible = True
        ButtonXYSetupMode9.Visible = True
        ButtonXYSetupMode10.Visible = True

        PictureBoxXYSetupModeHighlight.Visible = True
        PictureBoxXYSetupModeUnderline.Visible = True

        ButtonXYSetupModeOK.Visible = True
        ButtonXYSetupModeCancel.Visible = True

        ' Seeding iSetupButton from the current mode lets ModeButtonClick place the highlight on
        ' the mode already in effect.
        iSetupButton = iXYScanModeValue
        ModeButtonClick()

        Exit Sub

ShowXYModeErr:

        cLocation = "formXYSetup: ShowXYSetupMode"
        GeneralErrorHandler()

        Exit Sub
    End Sub

    ''' <summary>
    ''' Maps iSetupButton (1 to 10) to a mode type and value, focuses that button, and moves the
    ''' highlight and underline images to it. Values 1 to 4 give type 1, 5 and 6 give type 2, 7 and
    ''' 8 give type 3, 9 gives type 4 and 10 gives type 5.
    ''' </summary>
    Private Sub ModeButtonClick()
        On Error GoTo ButtonClickErr

        Dim iLeft As Integer
        Dim iTop As Integer
        Dim iLeft2 As Integer
        Dim iTop2 As Integer
        Dim ptNewPosition As New Point
        Dim ptNewPosition2 As New Point

        ' The old value is saved before the Select, so the click handler can skip repeated clicks
        ' on the same button. Because of this, it is also updated when the Case Else exit leaves
        ' the mode and highlight unchanged.
        iSetupButtonOld = iSetupButton

        Select Case iSetupButton
            Case 1
                iXYScanModeType = 1
                iXYScanModeValue = 1
                ptNewPosition = ButtonXYSetupMode1.Location
                ButtonXYSetupMode1.Focus()

            Case 2
                iXYScanModeType = 1
                iXYScanModeValue = 2
                ptNewPosition = ButtonXYSetupMode2.Location
                ButtonXYSetupMode2.Focus()

            Case 3
                iXYScanModeType = 1
                iXYScanModeValue = 3
                ptNewPosition = ButtonXYSetupMode3.Location
                ButtonXYSetupMode3.Focus()

            Case 4
                iXYScanModeType = 1
                iXYScanModeValue = 4
                ptNewPosition = ButtonXYSetupMode4.Location
                ButtonXYSetupMode4.Focus()

            Case 5
                iXYScanModeType = 2
                iXYScanModeValue = 5
                ptNewPosition = ButtonXYSetupMode5.Location
                ButtonXYSetupMode5.Focus()

            Case 6
                iXYScanModeType = 2
                iXYScanModeValue = 6
                ptNewPosition = ButtonXYSetupMode6.Location
                ButtonXYSetupMode6.Focus()

            Case 7
                iXYScanModeType = 3
                iXYScanModeValue = 7
                ptNewPosition = ButtonXYSetupMode7.Location
                ButtonXYSetupMode7.Focus()

            Case 8
                iXYScanModeType = 3
                iXYScanModeValue = 8
                ptNewPosition = ButtonXYSetupMode8.Location
                ButtonXYSetupMode8.Focus()

            Case 9
                iXYScanModeType = 4
                iXYScanModeValue = 9
                ptNewPosition = ButtonXYSetupMode9.Location
                ButtonXYSetupMode9.Focus()

            Case 10
                iXYScanModeType = 5
                iXYScanModeValue = 10
                ptNewPosition = ButtonXYSetupMode10.Location
                ButtonXYSetupMode10.Focus()

            Case Else
                Exit Sub
        End Select

        ' The highlight sits 14 pixels up and left of the button, and the underline sits 4 further
        ' left and 153 below the highlight. For example, a button at (100, 50) puts the highlight
        ' at (86, 36) and the underline at (82, 189).
        ptNewPosition.X = ptNewPosition.X - 14
        ptNewPosition.Y = ptNewPosition.Y - 14

        ptNewPosition2.X = ptNewPosition.X - 4
        ptNewPosition2.Y = ptNewPosition.Y + 153

        ' The resource images are loaded only when one of them is missing, and both are reassigned
        ' together so they match.
        If PictureBoxXYSetupModeHighlight.Image Is Nothing Or PictureBoxXYSetupModeUnderline.Image Is Nothing Then
            PictureBoxXYSetupModeHighlight.Image = My.Resources.SetupModeHighlight
            PictureBoxXYSetupModeUnderline.Image = My.Resources.SetupModeUnderline
        End If

        ' Both images are hidden during the move and shown again afterwards, so they never appear
        ' in two places.
        PictureBoxXYSetupModeHighlight.Visible = False
        PictureBoxXYSetupModeUnderline.Visible = False

        PictureBoxXYSetupModeHighlight.Location = ptNewPosition
        PictureBoxXYSetupModeUnderline.Location = ptNewPosition2

        PictureBoxXYSetupModeHighlight.Visible = True
        PictureBoxXYSetupModeUnderline.Visible = True

        Exit Sub

ButtonClickErr:

        cLocation = "formXYSetup: ModeButtonClick"
        GeneralErrorHandler()

        Exit Sub
    End Sub

    ''' <summary>
    ''' Shared by all ten mode buttons. It records which button was clicked and only recalculates
    ''' the mode when that differs from the last button acted on.
    ''' </summary>
    Private Sub ButtonXYSetupMode_Click(sender As Object, e As EventArgs) Handles ButtonXYSetupMode1.Click, ButtonXYSetupMode2.Click, ButtonXYSetupMode3.Click, ButtonXYSetupMode4.Click, ButtonXYSetupMode5.Click, ButtonXYSetupMode6.Click, ButtonXYSetupMode7.Click, ButtonXYSetupMode8.Click, ButtonXYSetupMode9.Click, ButtonXYSetupMode10.Click
        If sender Is ButtonXYSetupMode1 And (iSetupButton <> 1) Then
            iSetupButton = 1
        End If

        If sender Is ButtonXYSetupMode2 And (iSetupButton <> 2) Then
            iSetupButton = 2
        End If

        If sender Is ButtonXYSetupMode3 And (iSetupButton <> 3) Then
            iSetupButton = 3
        End If

        If sender Is ButtonXYSetupMode4 And (iSetupButton <> 4) Then
            iSetupButton = 4
        End If

        If sender Is ButtonXYSetupMode5 And (iSetupButton <> 5) Then
            iSetupButton = 5
        End If

        If sender Is ButtonXYSetupMode6 And (iSetupButton <> 6) Then
            iSetupButton = 6
        End If

        If sender Is ButtonXYSetupMode7 And (iSetupButton <> 7) Then
            iSetupButton = 7
        End If

        If sender Is ButtonXYSetupMode8 And (iSetupButton <> 8) Then
            iSetupButton = 8
        End If

        If sender Is ButtonXYSetupMode9 And (iSetupButton <> 9) Then
            iSetupButton = 9
        End If

        If sender Is ButtonXYSetupMode10 And (iSetupButton <> 10) Then
            iSetupButton = 10
        End If

        ' Comparing with iSetupButtonOld, not the earlier value of iSetupButton, avoids repeating
        ' ModeButtonClick for a button already selected.
        If iSetupButton <> iSetupButtonOld Then
            ModeButtonClick()
        End If
    End Sub

    Private Sub ButtonXYSetupMode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ButtonXYSetupMode1.MouseDown, ButtonXYSetupMode2.MouseDown, ButtonXYSetupMode3.MouseDown, ButtonXYSetupMode4.MouseDown, ButtonXYSetupMode5.MouseDown, ButtonXYSetupMode6.MouseDown, ButtonXYSetupMode7.MouseDown, ButtonXYSetupMode8.MouseDown, ButtonXYSetupMode9.MouseDown, ButtonXYSetupMode10.MouseDown
        ' Only the second press of a double-click reaches this point. It sets the button number
        ' and then acts as if OK had been pressed.
        If e.Clicks = 2 Then
            If sender Is ButtonXYSetupMode1 And (iSetupButton <> 1) Then
                iSetupButton = 1
            End If

            If sender Is ButtonXYSetupMode2 And (iSetupButton <> 2) Then
                iSetupButton = 2
            End If

            If sender Is ButtonXYSetupMode3 And (iSetupButton <> 3) Then
                iSetupButton = 3
            End If

            If sender Is ButtonXYSetupMode4 And (iSetupButton <> 4) Then
                iSetupButton = 4
            End If

            If sender Is ButtonXYSetupMode5 And (iSetupButton <> 5) Then
                iSetupButton = 5
            End If

            If sender Is ButtonXYSetupMode6 And (iSetupButton <> 6) Then
                iSetupButton = 6
            End If

            If sender Is ButtonXYSetupMode7 And (iSetupButton <> 7) Then
                iSetupButton = 7
            End If

            If sender Is ButtonXYSetupMode8 And (iSetupButton <> 8) Then
                iSetupButton = 8
            End If

            If sender Is ButtonXYSetupMode9 And (iSetupButton <> 9) Then
                iSetupButton = 9
            End If

            If sender Is ButtonXYSetupMode10 And (iSetupButton <> 10) Then
                iSetupButton = 10
            End If

            ' The OK handler ignores its sender and e, so passing Nothing and EventArgs.Empty is
            ' enough to confirm the current mode.
            ButtonXYSetupModeOK_Click(Nothing, EventArgs.Empty)
        End If
    End Sub

    Private Sub ButtonXYSetupMode_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles ButtonXYSetupMode1.PreviewKeyDown, ButtonXYSetupMode2.PreviewKeyDown, ButtonXYSetupMode3.PreviewKeyDown, ButtonXYSetupMode4.PreviewKeyDown, ButtonXYSetupMode5.PreviewKeyDown, ButtonXYSetupMode6.PreviewKeyDown, ButtonXYSetupMode7.PreviewKeyDown, ButtonXYSetupMode8.PreviewKeyDown, ButtonXYSetupMode9.PreviewKeyDown, ButtonXYSetupMode10.PreviewKeyDown
        ' Pressing Return on a mode button moves focus to OK, whose GotFocus handler swaps in the
        ' highlighted OK image.
        If e.KeyCode = Keys.Return Then
            ButtonXYSetupModeOK.Focus()
        End If
    End Sub

    Private Sub ButtonXYSetupModeOK_Click(sender As Object, e As EventArgs) Handles ButtonXYSetupModeOK.Click
        On Error GoTo ButtonOKClickErr

        ' Both mode values must be non-zero. If either is zero, the user is warned and the dialog
        ' closes without iCancelFlag being set.
        If iXYScanModeType = 0 Or iXYScanModeValue = 0 Then
            MessageBox.Show("Graph Digitizing Mode was not selected...", _
             "Graph Digitizing Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CloseFormXYSetup()
            Exit Sub
        End If

        ' The sample-image warnings are advisory only: each shows a message and processing
        ' continues. More than one warning can appear for a single choice.
        If iXYDemoImage > 0 Then
            If iXYDemoImage > 0 And iXYScanModeValue = 10 Then
                MessageBox.Show("The current sample image is a standard Cartesian Coordinate (x,y) graph, and Polar Digitizing Tablet Mode was selected." &
                    vbCrLf & vbCrLf & "Although you may proceed with the digitizing process for example purposes, the digitized data obtained may not be accurate.", _
                     "Graph Digitizing Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            If iXYDemoImage = 4 And iXYScanModeValue = 1 Then
                MessageBox.Show("This sample image contains intersecting lines. Although this graph can be digitized in Standard Line mode, you should select a relatively slow Digitizing Speed (on the next Setup screen) to allow the automatic digitizing process to be paused manually at the intersection points.", _
                     "Graph Digitizing Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            If iXYDemoImage = 5 And (iXYScanModeValue <> 9 And iXYScanModeValue <> 10) Then
                MessageBox.Show("This sample image contains data lines and symbols that are difficult to digitize automatically. This type of sample image should normally be digitized in (x,y) Digitizing Tablet Mode." & _
                     vbCrLf & vbCrLf & "Although you may continue with the digitizing process, it is recommended that you exit the digitizing process, and return to the Graph Digitizing Mode portion of the Demo program and select (x,y) Digitizing Tablet Mode.", _
                     "Graph Digitizing Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        ' In demo mode the digitizing speed is forced from the mode type. Type 1 gets speed 2 with
        ' a sample image or 3 without one, and types 2 and 3 get speed 1. Types 4 and 5 keep the
        ' current iXYSpeed.
        If bDemo = True Then
            If iXYScanModeType = 1 And iXYDemoImage <> 0 Then
                iXYSpeed = 2
            End If

            If iXYScanModeType = 1 And iXYDemoImage = 0 Then
                iXYSpeed = 3
            End If

            If iXYScanModeType = 2 Or iXYScanModeType = 3 Then
                iXYSpeed = 1
            End If
        End If

        CloseFormXYSetup()

        Exit Sub

ButtonOKClickErr:

        cLocation = "formXYSetup: ButtonXYSetupModeOK_Click"
        GeneralErrorHandler()

        Exit Sub
    End Sub

    Private Sub ButtonXYSetupModeCancel_Click(sender As Object, e As EventArgs) Handles ButtonXYSetupModeCancel.Click
        ' The flag is set before closing so code after the dialog can tell a cancel from an OK.
        iCancelFlag = 1
        CloseFormXYSetup()
    End Sub

    ''' <summary>
    ''' Hovering over or focusing the button shows the alternate artwork, and leaving or losing
    ''' focus restores it, so mouse and keyboard users see the same feedback.
    ''' </summary>
    Private Sub ButtonXYSetupModeOK_MouseEnter(sender As Object, e As EventArgs) Handles ButtonXYSetupModeOK.MouseEnter, ButtonXYSetupModeOK.GotFocus
        Me.ButtonXYSetupModeOK.BackgroundImage = My.Resources.xySetupModeButtonOK2
    End Sub

    Private Sub ButtonXYSetupModeOK_MouseLeave(sender As Object, e As EventArgs) Handles ButtonXYSetupModeOK.MouseLeave, ButtonXYSetupModeOK.LostFocus
        Me.ButtonXYSetupModeOK.BackgroundImage = My.Resources.xySetupModeButtonOK
    End Sub

    Private Sub ButtonXYSetupModeCancel_MouseEnter(sender As Object, e As EventArgs) Handles ButtonXYSetupModeCancel.MouseEnter, ButtonXYSetupModeCancel.GotFocus
        Me.ButtonXYSetupModeCancel.BackgroundImage = My.Resources.xySetupModeButtonCancel2
    End Sub

    Private Sub ButtonXYSetupModeCancel_MouseLeave(sender As Object, e As EventArgs) Handles ButtonXYSetupModeCancel.MouseLeave, ButtonXYSetupModeCancel.LostFocus
        Me.ButtonXYSetupModeCancel.BackgroundImage = My.Resources.xySetupModeButtonCancel
    End Sub

    Private Sub PictureBoxXYSetupMode_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBoxXYSetupMode.MouseDown
        On Error GoTo SetupModeClickErr

        cHelpPage = ""

        ' Each help icon is a 16 by 16 pixel hit box. Columns start at x 155, 331, 507 and 683
        ' (176 apart) and rows at y 114, 300 and 479, with only two boxes in the last row. For
        ' example, a click at (160, 305) selects HelpModeB5. The boxes do not overlap, so at most
        ' one test matches.
        If e.X >= 155 And e.X <= 170 And e.Y >= 114 And e.Y <= 129 Then
            cHelpPage = "HelpModeB1"
        End If

        If e.X >= 331 And e.X <= 346 And e.Y >= 114 And e.Y <= 129 Then
            cHelpPage = "HelpModeB2"
        End If

        If e.X >= 507 And e.X <= 522 And e.Y >= 114 And e.Y <= 129 Then
            cHelpPage = "HelpModeB3"
        End If

        If e.X >= 683 And e.X <= 698 And e.Y >= 114 And e.Y <= 129 Then
            cHelpPage = "HelpModeB4"
        End If

        If e.X >= 155 And e.X <= 170 And e.Y >= 300 And e.Y <= 315 Then
            cHelpPage = "HelpModeB5"
        End If

        If e.X >= 331 And e.X <= 346 And e.Y >= 300 And e.Y <= 315 Then
            cHelpPage = "HelpModeB6"
        End If

        If e.X >= 507 And e.X <= 522 And e.Y >= 300 And e.Y <= 315 Then
            cHelpPage = "HelpModeB7"
        End If

        If e.X >= 683 And e.X <= 698 And e.Y >= 300 And e.Y <= 315 Then
            cHelpPage = "HelpModeB8"
        End If

        If e.X >= 155 And e.X <= 170 And e.Y >= 479 And e.Y <= 494 Then
            cHelpPage = "HelpModeB9"
        End If

        If e.X >= 331 And e.X <= 346 And e.Y >= 479 And e.Y <= 494 Then
            cHelpPage = "HelpModeB10"
        End If

        ' An empty cHelpPage means the click missed every icon, and no help is shown.
        If cHelpPage <> "" Then
            formXYHelp.PanelHelpMode.Width = 496
            formXYHelp.PanelHelpMode.Height = 280

            ' The window is sized so its client area exactly fits the 496 by 280 panel, by adding
            ' the frame size (outer size minus client size) to each side. For example, a 16-pixel
            ' horizontal frame gives a width of 512.
            formXYHelp.Width = formXYHelp.PanelHelpMode.Width + _
                (formXYHelp.Width - formXYHelp.ClientSize.Width)
            formXYHelp.Height = formXYHelp.PanelHelpMode.Height + _
                (formXYHelp.Height - formXYHelp.ClientSize.Height)

            formXYHelp.PanelHelpMode.Left = 0
            formXYHelp.PanelHelpMode.Top = 0

            ' The help form is shown modally and disposed once it closes, so the next reference to
            ' the formXYHelp default instance creates a new form.
            formXYHelp.ShowDialog()

            formXYHelp.Dispose()

            Application.DoEvents()
        End If

        Exit Sub

SetupModeClickErr:

        cLocation = "formXYSetup: PictureBoxXYSetupMode_MouseDown"
        GeneralErrorHandler()

        Exit Sub
    End Sub

#End Region

#Region "XY Setup Options Procedures"

    ''' <summary>
    ''' Builds the options page: the title names the mode from iXYScanModeValue (1 to 10; any other
    ''' value leaves only the base text). The option buttons and layout are then set before the
    ''' panel is made visible.
    ''' </summary>
    Private Sub ShowXYSetupOptions()
        On Error GoTo ShowXYOptionsErr

        Me.AcceptButton = Me.ButtonXYSetupOptionsOK
        Me.CancelButton = Me.ButtonXYSetupOptionsCancel

        Me.Text = "Graph Digitizing Options  "
        If iXYScanModeValue = 1 Then Me.Text = Me.Text & "[Standard Line]"
        If iXYScanModeValue = 2 Then Me.Text = Me.Text & "[Intersecting Line]"
        If iXYScanModeValue = 3 Then Me.Text = Me.Text & "[Cyclic Graph]"
        If iXYScanModeValue = 4 Then Me.Text = Me.Text & "[Bar Graph/Mass Spec]"
        If iXYScanModeValue = 5 Then Me.Text = Me.Text & "[Dashed/Dotted Line]"
        If iXYScanModeValue = 6 Then Me.Text = Me.Text & "[Contour Plot]"
        If iXYScanModeValue = 7 Then Me.Text = Me.Text & "[Shapes/Drawings]"
        If iXYScanModeValue = 8 Then Me.Text = Me.Text & "[Symbols/Scatter Plot]"
        If iXYScanModeValue = 9 Then Me.Text = Me.Text & "[(x,y) Digitizing Tablet]"
        If iXYScanModeValue = 10 Then Me.Text = Me.Text & "[Polar Digitizing Tablet]"

        If iXYDemoImage > 0 Then
            Me.Text = Me.Text & " - default options have been pre-selected"
        End If

        ' The buttons are set and the layout done while the panel is still hidden, and DoEvents
        ' runs before it is shown, so the arranged page appears in one step.
        SetOptionButtons()
        XYSetupOptionsLayout()

        PanelXYSetupOptions.Left = 0
        PanelXYSetupOptions.Top = 0

        Application.DoEvents()

        PanelXYSetupOptions.Visible = True

        Exit Sub

ShowXYOptionsErr:

        cLocation = "formXYSetup: ShowXYSetupOptions"
        GeneralErrorHandler()

        Exit Sub
    End Sub
#End Region

End Class
