' Runs a setup dialog in which the user picks one of six gel analysis choices: three scan modes,
' each paired with an iGelNegative value of 1 or 2. On Shown, the page named by cSetupPage is
' opened. For the mode page, ShowGelSetupMode turns the stored iGelScanMode and iGelNegative into
' a button index in iSetupButton. ModeButtonClick then turns that index back into the two globals,
' focuses the matching button and moves the highlight and underline images onto it. Clicks,
' double-clicks and the OK and Cancel handlers all share iSetupButton, iSetupButtonOld and
' iCancelFlag, and every exit path goes through CloseFormGelSetup.
Partial Public Class formGelSetup
    Inherits System.Windows.Forms.Form

    Private Sub formGelSetup_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A close that arrives while iLocalExit is still 0 (its value from Load) counts as a
        ' cancel, so callers see iCancelFlag = 1.
        If iLocalExit = 0 Then
            modGlobals.iCancelFlag = 1
            CloseFormGelSetup()
        End If

    End Sub
    Private Sub formGelSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fonts are rescaled only when the system DPI ratio is not 1.
        If sSystemDpiRatio <> 1 Then
            AdjustFontsDpi()
        End If

        ' Resets the shared flags on every load so that a cancel or exit from an earlier session
        ' does not carry over.
        iLocalExit = 0
        iCancelFlag = 0
        bConvertToGrayFlag = False

        ' Caps iGelViewType at 1; values of 1 or less are left as they are.
        If iGelViewType > 1 Then iGelViewType = 1

        ' Making the picture boxes the parents draws these controls over the pictures, and their
        ' Location values, such as those set in ModeButtonClick, are measured from the picture's
        ' corner.
        ButtonGelDemoSetup1.Parent = PictureBoxGelDemoSetup
        ButtonGelDemoSetup2.Parent = PictureBoxGelDemoSetup
        ButtonGelDemoSetup3.Parent = PictureBoxGelDemoSetup
        ButtonGelDemoSetup4.Parent = PictureBoxGelDemoSetup
        PictureBoxGelDemoSetupHighlight.Parent = PictureBoxGelDemoSetup
        PictureBoxGelDemoSetupUnderline.Parent = PictureBoxGelDemoSetup
        ButtonGelDemoSetupOK.Parent = PictureBoxGelDemoSetup
        ButtonGelDemoSetupCancel.Parent = PictureBoxGelDemoSetup

        ButtonGelSetupMode1p.Parent = PictureBoxGelSetupMode
        ButtonGelSetupMode1n.Parent = PictureBoxGelSetupMode
        ButtonGelSetupMode2p.Parent = PictureBoxGelSetupMode
        ButtonGelSetupMode2n.Parent = PictureBoxGelSetupMode
        ButtonGelSetupMode3p.Parent = PictureBoxGelSetupMode
        ButtonGelSetupMode3n.Parent = PictureBoxGelSetupMode
        PictureBoxGelSetupModeHighlight.Parent = PictureBoxGelSetupMode
        PictureBoxGelSetupModeUnderline.Parent = PictureBoxGelSetupMode
        ButtonGelSetupModeOK.Parent = PictureBoxGelSetupMode
        ButtonGelSetupModeCancel.Parent = PictureBoxGelSetupMode

    End Sub
    Private Sub formGelSetup_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        On Error GoTo ErrorHandler

        ' Waits briefly before the tutorial window and the page are set up.
        formMain.MyDelay(100)

        ' The same demo test is repeated in ResizeEnd, so the tutorial is placed and then kept in
        ' place for the same cases.
        If bDemo = True Or (iGelDemoImage >= 1 And iGelDemoImage <= 3) Then

            ' Moving the label down 8 and shrinking it by 8 keeps its bottom edge fixed: Top 20
            ' and Height 100 become 28 and 92, and the bottom stays at 120. This runs again on
            ' every Shown.
            formFloating.LabelDemoTutorial.Top = formFloating.LabelDemoTutorial.Top + 8
            formFloating.LabelDemoTutorial.Height = formFloating.LabelDemoTutorial.Height - 8
            formFloating.ButtonTutorialShowMe.Visible = False
            formFloating.ButtonTutorialShowMeAll.Visible = False
            ' The floating form is shown owned by this dialog, placed, filled with the message for
            ' the current page, and then focus goes back to the dialog.
            formTutorial = formFloating
            With formTutorial
                .Text = "Demo Gel Tutorial"
                .Show(Me)
                DSSetFormTutorialLocation()
                formFloating.ShowTutorialMessageGel(cSetupPage)
                Me.Focus()
            End With

        End If

        ' Only the page whose name matches cSetupPage is shown; any other value shows no page.
        If cSetupPage = "GelSetupMode" Then ShowGelSetupMode()
        If cSetupPage = "GelSetupOptions" Then ShowGelSetupOptions()
        If cSetupPage = "GelDemoSetup" Then ShowGelDemoSetup()

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: formGelSetup_Shown"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub formGelSetup_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

        If bDemo = True Or (iGelDemoImage >= 1 And iGelDemoImage <= 3) Then
            DSSetFormTutorialLocation()
        End If

    End Sub

    Private Sub ShowGelSetupMode()

        On Error GoTo ErrorHandler

        ' Enter and Esc now act on this page's OK and Cancel buttons.
        Me.AcceptButton = ButtonGelSetupModeOK
        Me.CancelButton = ButtonGelSetupModeCancel

        ' A stored mode of 0 or above 3 falls back to mode 1 before it is mapped to a button.
        If iGelScanMode = 0 Or iGelScanMode > 3 Then
            iGelScanMode = 1
        End If

        If iGelDemoImage > 0 Then
            TimerHighlightGel.Enabled = True
        End If

        Me.Text = "Gel Analysis Mode"
        If iGelDemoImage > 0 Then
            Me.Text += " - default gel analysis mode has been pre-selected"
        End If

        PanelGelSetupMode.Left = 0
        PanelGelSetupMode.Top = 0
        PanelGelSetupMode.Visible = True

        ' Lets the panel paint before its child controls are made visible.
        Application.DoEvents()

        ButtonGelSetupMode1p.Visible = True
        ButtonGelSetupMode1n.Visible = True
        ButtonGelSetupMode2p.Visible = True
        ButtonGelSetupMode2n.Visible = True
        ButtonGelSetupMode3p.Visible = True
        ButtonGelSetupMode3n.Visible = True
        PictureBoxGelSetupModeHighlight.Visible = True
        PictureBoxGelSetupModeUnderline.Visible = True
        ButtonGelSetupModeOK.Visible = True
        ButtonGelSetupModeCancel.Visible = True

        ' The index is (mode − 1) × 2 + iGelNegative; for example, mode 2 with negative 2 gives 4.
        ' If iGelNegative is neither 1 nor 2, iSetupButton keeps its earlier value.
        If iGelScanMode = 1 And iGelNegative = 1 Then iSetupButton = 1
        If iGelScanMode = 1 And iGelNegative = 2 Then iSetupButton = 2
        If iGelScanMode = 2 And iGelNegative = 1 Then iSetupButton = 3
        If iGelScanMode = 2 And iGelNegative = 2 Then iSetupButton = 4
        If iGelScanMode = 3 And iGelNegative = 1 Then iSetupButton = 5
        If iGelScanMode = 3 And iGelNegative = 2 Then iSetupButton = 6
        ModeButtonClick()

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: ShowGelSetupMode"
        GeneralErrorHandler()
        Exit Sub

    End Sub
    Private Sub ModeButtonClick()

        Dim CurrentUnderLocation As Point

        On Error GoTo ErrorHandler

        ' Recorded before the Select so the click handler can skip a repeat selection; this
        ' happens even when Case Else exits without moving anything.
        iSetupButtonOld = iSetupButton

        Dim CurrentButtonLocation As Point

        ' The inverse of the mapping in ShowGelSetupMode: each index sets both globals and picks
        ' the button that the highlight is placed on.
        Select Case iSetupButton
            Case 1
                iGelScanMode = 1
                iGelNegative = 1
                With ButtonGelSetupMode1p
                    CurrentButtonLocation = .Location
                    .Focus()
                End With
            Case 2
                iGelScanMode = 1
                iGelNegative = 2
                With ButtonGelSetupMode1n
                    CurrentButtonLocation = .Location
                    .Focus()
                End With
            Case 3
                iGelScanMode = 2
                iGelNegative = 1
                With ButtonGelSetupMode2p
                    CurrentButtonLocation = .Location
                    .Focus()
                End With
            Case 4
                iGelScanMode = 2
                iGelNegative = 2
                With ButtonGelSetupMode2n
                    CurrentButtonLocation = .Location
                    .Focus()
                End With
            Case 5
                iGelScanMode = 3
                iGelNegative = 1
                With ButtonGelSetupMode3p
                    CurrentButtonLocation = .Location
                    .Focus()
                End With
            Case 6
                iGelScanMode = 3
                iGelNegative = 2
                With ButtonGelSetupMode3n
                    CurrentButtonLocation = .Location
                    .Focus()
                End With
            Case Else
                Exit Sub
        End Select

        ' The highlight sits 14 up and 14 left of the button, and the underline sits 4 further
        ' left and 153 below the highlight. A button at (100, 50) puts the highlight at (86, 36)
        ' and the underline at (82, 189).
        CurrentButtonLocation.X -= 14
        CurrentButtonLocation.Y -= 14

        CurrentUnderLocation.X = CurrentButtonLocation.X - 4
        CurrentUnderLocation.Y = CurrentButtonLocation.Y + 153

        ' Both images are loaded from resources the first time either one is missing; later calls
        ' reuse them.
        If PictureBoxGelSetupModeHighlight.Image Is Nothing Or PictureBoxGelSetupModeUnderline.Image Is Nothing Then
            PictureBoxGelSetupModeHighlight.Image = My.Resources.SetupModeHighlight
            PictureBoxGelSetupModeUnderline.Image = My.Resources.SetupModeUnderline
        End If

        ' The images are hidden while they move and shown again after, so they do not show in a
        ' half-moved state.
        PictureBoxGelSetupModeHighlight.Visible = False
        PictureBoxGelSetupModeUnderline.Visible = False

        PictureBoxGelSetupModeHighlight.Location = CurrentButtonLocation
        PictureBoxGelSetupModeUnderline.Location = CurrentUnderLocation

        PictureBoxGelSetupModeHighlight.Visible = True
        PictureBoxGelSetupModeUnderline.Visible = True

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: ModeButtonClick"
        GeneralErrorHandler()
        Exit Sub

    End Sub
    Private Sub ButtonGelSetupMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupMode3n.Click, ButtonGelSetupMode3p.Click, ButtonGelSetupMode2n.Click, ButtonGelSetupMode2p.Click, ButtonGelSetupMode1n.Click, ButtonGelSetupMode1p.Click

        ' The sender decides the index, and ModeButtonClick runs only when the index differs from
        ' the last one applied, so clicking the button that is already selected does nothing.
        If sender Is ButtonGelSetupMode1p And iSetupButton <> 1 Then iSetupButton = 1
        If sender Is ButtonGelSetupMode1n And iSetupButton <> 2 Then iSetupButton = 2
        If sender Is ButtonGelSetupMode2p And iSetupButton <> 3 Then iSetupButton = 3
        If sender Is ButtonGelSetupMode2n And iSetupButton <> 4 Then iSetupButton = 4
        If sender Is ButtonGelSetupMode3p And iSetupButton <> 5 Then iSetupButton = 5
        If sender Is ButtonGelSetupMode3n And iSetupButton <> 6 Then iSetupButton = 6

        If iSetupButton <> iSetupButtonOld Then ModeButtonClick()

    End Sub
    Private Sub ButtonGelSetupMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonGelSetupMode3n.MouseDown, ButtonGelSetupMode3p.MouseDown, ButtonGelSetupMode2n.MouseDown, ButtonGelSetupMode2p.MouseDown, ButtonGelSetupMode1n.MouseDown, ButtonGelSetupMode1p.MouseDown

        ' On the second press of a double-click, the index is set and OK is run directly with no
        ' sender. ModeButtonClick is not called here, so OK uses iGelScanMode as it already
        ' stands.
        If e.Clicks = 2 Then
            If sender Is ButtonGelSetupMode1p And iSetupButton <> 1 Then iSetupButton = 1
            If sender Is ButtonGelSetupMode1n And iSetupButton <> 2 Then iSetupButton = 2
            If sender Is ButtonGelSetupMode2p And iSetupButton <> 3 Then iSetupButton = 3
            If sender Is ButtonGelSetupMode2n And iSetupButton <> 4 Then iSetupButton = 4
            If sender Is ButtonGelSetupMode3p And iSetupButton <> 5 Then iSetupButton = 5
            If sender Is ButtonGelSetupMode3n And iSetupButton <> 6 Then iSetupButton = 6
            ButtonGelSetupModeOK_Click(Nothing, System.EventArgs.Empty)
        End If

    End Sub
    Private Sub ButtonGelSetupMode_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ButtonGelSetupMode3n.PreviewKeyDown, ButtonGelSetupMode3p.PreviewKeyDown, ButtonGelSetupMode2n.PreviewKeyDown, ButtonGelSetupMode2p.PreviewKeyDown, ButtonGelSetupMode1n.PreviewKeyDown, ButtonGelSetupMode1p.PreviewKeyDown

        ' Enter on a mode button only moves focus to OK. The focus change swaps in OK's
        ' highlighted image, and a second Enter then confirms through AcceptButton.
        If e.KeyCode = Keys.Enter Then
            ButtonGelSetupModeOK.Focus()
        End If

    End Sub
    Private Sub ButtonGelSetupModeOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupModeOK.Click

        On Error GoTo ErrorHandler

        ' A mode of 0 warns and closes without setting iCancelFlag.
        If iGelScanMode = 0 Then
            MessageBox.Show("Gel Analysis Mode was not selected...", "Gel Analysis Mode", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CloseFormGelSetup()
            Exit Sub
        End If

        ' Sample image n is recommended for mode n. A mismatch only warns, and the dialog still
        ' closes with the chosen mode.
        If (iGelDemoImage = 1 And iGelScanMode <> 1) Or (iGelDemoImage = 2 And iGelScanMode <> 2) Or _
                (iGelDemoImage = 3 And iGelScanMode <> 3) Then
            Dim temp As String = ""
            Select Case iGelDemoImage
                Case 1 : temp = "Lane Analyis"
                Case 2 : temp = "Segment Analyis"
                Case 3 : temp = "Dot Blot Analyis"
            End Select
            MessageBox.Show("The current sample image is recommended for " & temp & _
                    " Mode." & vbCrLf & vbCrLf & _
                    "Although you may proceed with the analysis, you may want to either " & _
                    "choose a different Gel Analysis Mode or a different sample image.", _
                    "Gel Analysis Mode", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Demo runs with a sample image force iGelSpeed to 1.
        If bDemo = True And iGelDemoImage > 0 Then iGelSpeed = 1

        CloseFormGelSetup()

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: ButtonGelSetupModeOK_Click"
        GeneralErrorHandler()
        Exit Sub

    End Sub
    Private Sub ButtonGelSetupModeCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupModeCancel.Click

        ' The cancel flag is set before closing, so the closing path and callers can tell a cancel
        ' from an OK.
        iCancelFlag = 1
        CloseFormGelSetup()

    End Sub
    ''' <summary>
    ''' GotFocus shares this handler with MouseEnter, so keyboard focus shows the same hover image
    ''' as the mouse.
    ''' </summary>
    Private Sub ButtonGelSetupModeOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupModeOK.GotFocus, ButtonGelSetupModeOK.MouseEnter

        ButtonGelSetupModeOK.BackgroundImage = My.Resources.gelSetupModeButtonOK2

    End Sub
    ''' <summary>
    ''' LostFocus and MouseLeave both put back the normal OK image.
    ''' </summary>
    Private Sub ButtonGelSetupModeOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupModeOK.LostFocus, ButtonGelSetupModeOK.MouseLeave

        ButtonGelSetupModeOK.BackgroundImage = My.Resources.gelSetupModeButtonOK

    End Sub
    ''' <summary>
    ''' Same pairing of focus and hover as OK, applied to the Cancel button's image.
    ''' </summary>
    Private Sub ButtonGelSetupModeCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupModeCancel.GotFocus, ButtonGelSetupModeCancel.MouseEnter

        ButtonGelSetupModeCancel.BackgroundImage = My.Resources.gelSetupModeButtonCancel2

    End Sub
    Private Sub ButtonGelSetupModeCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelSetupModeCancel.LostFocus, ButtonGelSetupModeCancel.MouseLeave

        ButtonGelSetupModeCancel.BackgroundImage = My.Resources.gelSetupModeButtonCancel
    End Sub

End Class
