' This form lets the user pick one of six demo buttons, turns that choice into a sample image path
' and a set of preset digitizing settings, and also hosts a passcode panel for working on the
' user's own image. Clicks, double-clicks and Enter on the demo buttons set the shared
' iDemoButton. DemoButtonClick then moves the highlight and underline pictures and sets
' iXYDemoImage, which the OK handler uses to build cImageNameXY and call AssignDemoSampleValues
' before CloseFormXYSetup. On the passcode path, ShowDemoPasscode calls GenerateDemoImagecode to
' build an imagecode from the image size, iDemoRandom and the date. ButtonDemoPasscodeOK_Click
' then derives two totals from the imagecode parts and cCipher, and compares the typed passcode
' with them joined together. Both cancel paths set iCancelFlag = 1 before closing.
Partial Public Class formXYSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the highlight and underline to the selected demo button and sets iXYDemoImage.
    ''' iDemoButtonOld is updated first, even when the button number is out of range, so the click
    ''' handler skips the next call until a different button is chosen.
    ''' </summary>
    Private Sub DemoButtonClick()

        ' Any runtime error jumps to PROC_ERR, which records this procedure's name in cLocation
        ' and hands off to GeneralErrorHandler.
        On Error GoTo PROC_ERR

        '****************************************************************************
        'PURPOSE: Position the Demo image button underline and highlight, and assign the Demo image value

        'PARAMETERS: None

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: ButtonXYDemoSetup_Click
        '****************************************************************************

        iDemoButtonOld = iDemoButton

        ' Both coordinates of locUnderline are assigned below, so its default (0,0) value is never
        ' used.
        Dim locButton As Point, locUnderline As Point

        ' Buttons 1 to 5 map to sample images 1 to 5. Button 6 maps to image 0, which the OK
        ' handler treats as the user's own image.
        Select Case iDemoButton
            Case 1
                iXYDemoImage = 1
                locButton = ButtonXYDemoSetup1.Location
                ButtonXYDemoSetup1.Focus()

            Case 2
                iXYDemoImage = 2
                locButton = ButtonXYDemoSetup2.Location
                ButtonXYDemoSetup2.Focus()

            Case 3
                iXYDemoImage = 3
                locButton = ButtonXYDemoSetup3.Location
                ButtonXYDemoSetup3.Focus()

            Case 4
                iXYDemoImage = 4
                locButton = ButtonXYDemoSetup4.Location
                ButtonXYDemoSetup4.Focus()

            Case 5
                iXYDemoImage = 5
                locButton = ButtonXYDemoSetup5.Location
                ButtonXYDemoSetup5.Focus()

            Case 6
                ' Image 0 makes the OK handler store a label instead of a file path and apply
                ' default settings itself, because AssignDemoSampleValues has no branch for 0.
                iXYDemoImage = 0
                locButton = ButtonXYDemoSetup6.Location
                ButtonXYDemoSetup6.Focus()

            ' For a number outside 1 to 6, nothing is moved or focused. iDemoButtonOld has already
            ' been updated.
            Case Else
                Exit Sub
        End Select

        ' The highlight frame sits 14 pixels up and to the left of the button. For example, a
        ' button at (100,50) puts the highlight at (86,36).
        locButton.X = locButton.X - 14 : locButton.Y = locButton.Y - 14

        ' The underline starts 4 pixels further left than the highlight and 120 pixels below it.
        ' Continuing the example, the underline goes to (82,156).
        locUnderline.X = locButton.X - 4 : locUnderline.Y = locButton.Y + 120

        ' Both pictures are hidden while they are moved and shown again afterwards, so each
        ' appears only at its new location.
        PictureBoxXYDemoSetupHighlight.Visible = False
        PictureBoxXYDemoSetupUnderline.Visible = False
        PictureBoxXYDemoSetupHighlight.Location = locButton
        PictureBoxXYDemoSetupUnderline.Location = locUnderline

        PictureBoxXYDemoSetupHighlight.Visible = True
        PictureBoxXYDemoSetupUnderline.Visible = True

        Exit Sub

PROC_ERR:
        '****************************************************************************
        'NOTES:     On Error Statment must be in each procedure.

        '****************************************************************************

        cLocation = "formXYSetup: DemoButtonClick"
        ' cLocation is set before the call so the shared handler has the failing procedure's name
        ' available.
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' One handler serves all six demo buttons. `Is` compares object references, so only the
    ''' clicked button's line changes iDemoButton.
    ''' </summary>
    Private Sub ButtonXYDemoSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonXYDemoSetup1.Click, ButtonXYDemoSetup2.Click, ButtonXYDemoSetup3.Click, ButtonXYDemoSetup4.Click, ButtonXYDemoSetup5.Click, ButtonXYDemoSetup6.Click

        '****************************************************************************
        'PURPOSE: Set the demo button number depending on which button is clicked

        'PARAMETERS: Sender is the specific button clicked; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     DemoButtonClick

        'CALLED BY: N/A
        '****************************************************************************

        If sender Is ButtonXYDemoSetup1 And iDemoButton <> 1 Then iDemoButton = 1
        If sender Is ButtonXYDemoSetup2 And iDemoButton <> 2 Then iDemoButton = 2
        If sender Is ButtonXYDemoSetup3 And iDemoButton <> 3 Then iDemoButton = 3
        If sender Is ButtonXYDemoSetup4 And iDemoButton <> 4 Then iDemoButton = 4
        If sender Is ButtonXYDemoSetup5 And iDemoButton <> 5 Then iDemoButton = 5
        If sender Is ButtonXYDemoSetup6 And iDemoButton <> 6 Then iDemoButton = 6

        ' DemoButtonClick runs only when the selection differs from the last one it handled.
        ' Clicking button 3 twice moves the highlight once: the second time iDemoButtonOld is
        ' already 3.
        If iDemoButton <> iDemoButtonOld Then DemoButtonClick()

    End Sub

    ''' <summary>
    ''' A double-click selects the button and confirms at once. This handler only changes
    ''' iDemoButton and does not call DemoButtonClick, so the image the OK handler uses is whatever
    ''' iXYDemoImage the last DemoButtonClick set.
    ''' </summary>
    Private Sub ButtonXYDemoSetup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonXYDemoSetup1.MouseDown, ButtonXYDemoSetup2.MouseDown, ButtonXYDemoSetup3.MouseDown, ButtonXYDemoSetup4.MouseDown, ButtonXYDemoSetup5.MouseDown, ButtonXYDemoSetup6.MouseDown

        '****************************************************************************
        'PURPOSE: Select button if double clicked

        'PARAMETERS: Sender is the specific button clicked; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     ButtonXYDemoSetupOK_Click

        'CALLED BY: N/A
        '****************************************************************************

        If e.Clicks = 2 Then
            If sender Is ButtonXYDemoSetup1 And iDemoButton <> 1 Then iDemoButton = 1
            If sender Is ButtonXYDemoSetup2 And iDemoButton <> 2 Then iDemoButton = 2
            If sender Is ButtonXYDemoSetup3 And iDemoButton <> 3 Then iDemoButton = 3
            If sender Is ButtonXYDemoSetup4 And iDemoButton <> 4 Then iDemoButton = 4
            If sender Is ButtonXYDemoSetup5 And iDemoButton <> 5 Then iDemoButton = 5
            If sender Is ButtonXYDemoSetup6 And iDemoButton <> 6 Then iDemoButton = 6

            ' The OK handler ignores its sender and event arguments, so Nothing and
            ' EventArgs.Empty are enough to run it directly.
            ButtonXYDemoSetupOK_Click(Nothing, EventArgs.Empty)

        End If

    End Sub

    ''' <summary>
    ''' The Enter key does not confirm directly here. It moves focus to the OK button, whose
    ''' GotFocus handler swaps in the highlighted image, so a second Enter then presses OK.
    ''' </summary>
    Private Sub ButtonXYDemoSetup1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ButtonXYDemoSetup1.PreviewKeyDown, ButtonXYDemoSetup2.PreviewKeyDown, ButtonXYDemoSetup3.PreviewKeyDown, ButtonXYDemoSetup4.PreviewKeyDown, ButtonXYDemoSetup5.PreviewKeyDown, ButtonXYDemoSetup6.PreviewKeyDown

        '****************************************************************************
        'PURPOSE: Allow selection with Return Key

        'PARAMETERS: Sender is the specific button clicked; e is the specific Key Preview event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        If e.KeyCode = Keys.Enter Then
            ButtonXYDemoSetupOK.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Confirms the demo choice. It turns iXYDemoImage into a full image path or a label, applies
    ''' the matching preset settings, then closes the setup form.
    ''' </summary>
    Private Sub ButtonXYDemoSetupOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonXYDemoSetupOK.Click

        On Error GoTo PROC_ERR

        '****************************************************************************
        'PURPOSE: Set flags based on DemoImage value.

        'PARAMETERS: N/A

        'RETURNS:   N/A

        'CALLS:     CloseFormXYSetup, AssignDemoSampleValues

        'CALLED BY: N/A
        '****************************************************************************

        Dim cImageName As String

        ' Both names are cleared first, so a value outside 0 to 5 leaves cImageNameXY empty.
        cImageName = ""
        cImageNameXY = ""

        ' Each of images 1 to 5 has its own fixed file name. The files are expected in the
        ' application's startup folder.
        If iXYDemoImage = 1 Then cImageName = "Demo-curve.tif"
        If iXYDemoImage = 2 Then cImageName = "Demo-grid.jpg"
        If iXYDemoImage = 3 Then cImageName = "Demo-color.bmp"
        If iXYDemoImage = 4 Then cImageName = "Demo-intersect.pcx"
        If iXYDemoImage = 5 Then cImageName = "Demo-tablet.jpg"
        ' A separator is added only when StartupPath lacks a trailing backslash, so the path never
        ' gets a doubled one. "C:\App" gives "C:\App\Demo-grid.jpg", while "C:\" gives
        ' "C:\Demo-grid.jpg".
        If iXYDemoImage > 0 Then
            If Strings.Right(Application.StartupPath, 1) = "\" Then
                cImageNameXY = Application.StartupPath & cImageName
            Else
                cImageNameXY = Application.StartupPath & "\" & cImageName
            End If
        Else
            ' Image 0 stores a display label rather than a path, since the user's own image is
            ' chosen elsewhere.
            If iXYDemoImage = 0 Then cImageNameXY = "Your Demo Image"
        End If

        ' This sets the scan, view, color and other settings for sample images 1 to 5. It leaves
        ' them unchanged for image 0.
        AssignDemoSampleValues()

        ' Image 0 gets the same twelve defaults that AssignDemoSampleValues applies to image 1.
        ' This fills the gap left by that method having no case for 0.
        If iXYDemoImage = 0 Then

            iXYScanModeType = 1
            iXYScanModeValue = 1
            iXYViewType = 1
            iXYColorType = 1
            iXYScaleType = 1
            iXYPointMethod = 1
            iXYLineSide = 1
            iXYGridFilter = 1
            iXYLineDirection = 1
            iXYLineAlgorithm = 1
            iXYSpeed = 2
            iXYResolution = 1

        End If

        ' Closing happens only after the path and settings are stored, so whatever reads them
        ' after the form closes sees the final values.
        CloseFormXYSetup()

        Exit Sub

PROC_ERR:
        '****************************************************************************
        'NOTES:     On Error Statment must be in each procedure.

        '****************************************************************************

        cLocation = "formXYSetup: ButtonXYDemoSetupOK_Click"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes a fixed preset of digitizing settings for sample images 1 to 5. Each branch assigns
    ''' the same twelve settings, and images 4 and 5 also set extra fields. Any other iXYDemoImage
    ''' value changes nothing. iXYMultiLine, iXYManualMethod and iXYAutoIncrements are set only in
    ''' their own branches, so they keep their previous values for the other images.
    ''' </summary>
    Public Sub AssignDemoSampleValues()

        '****************************************************************************
        'PURPOSE: Ensure sample Demo values properly set and disable menus per demo values

        'PARAMETERS: N/A

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY:  ButtonXYDemoSetupOK_Click
        '****************************************************************************

        '****************************************************************************
        'NOTES:     N/A

        '****************************************************************************

        If iXYDemoImage = 1 Then

            iXYScanModeType = 1
            iXYScanModeValue = 1
            iXYViewType = 1
            iXYColorType = 1
            iXYScaleType = 1
            iXYPointMethod = 1
            iXYLineSide = 1
            iXYGridFilter = 1
            iXYLineDirection = 1
            iXYLineAlgorithm = 1
            iXYSpeed = 2
            iXYResolution = 1

        End If

        ' The grid sample differs from the curve preset only in color type 2 and grid filter 2.
        If iXYDemoImage = 2 Then

            iXYScanModeType = 1
            iXYScanModeValue = 1
            iXYViewType = 1
            iXYColorType = 2
            iXYScaleType = 1
            iXYPointMethod = 1
            iXYLineSide = 1
            iXYGridFilter = 2
            iXYLineDirection = 1
            iXYLineAlgorithm = 1
            iXYSpeed = 2
            iXYResolution = 1

        End If

        ' The color sample differs from the curve preset only in color type 3.
        If iXYDemoImage = 3 Then

            iXYScanModeType = 1
            iXYScanModeValue = 1
            iXYViewType = 1
            iXYColorType = 3
            iXYScaleType = 1
            iXYPointMethod = 1
            iXYLineSide = 1
            iXYGridFilter = 1
            iXYLineDirection = 1
            iXYLineAlgorithm = 1
            iXYSpeed = 2
            iXYResolution = 1

        End If

        ' The intersect sample uses scan mode value 2 and also sets iXYMultiLine to 2.
        If iXYDemoImage = 4 Then

            iXYScanModeType = 1
            iXYScanModeValue = 2
            iXYViewType = 1
            iXYColorType = 1
            iXYScaleType = 1
            iXYPointMethod = 1
            iXYLineSide = 1
            iXYGridFilter = 1
            iXYLineDirection = 1
            iXYLineAlgorithm = 1
            iXYSpeed = 2
            iXYResolution = 1
            iXYMultiLine = 2

        End If

        ' The tablet sample uses scan mode type 4 with value 9 and color type 2, and also sets the
        ' manual method and auto increment values.
        If iXYDemoImage = 5 Then

            iXYScanModeType = 4
            iXYScanModeValue = 9
            iXYViewType = 1
            iXYColorType = 2
            iXYScaleType = 1
            iXYPointMethod = 1
            iXYLineSide = 1
            iXYGridFilter = 1
            iXYLineDirection = 1
            iXYLineAlgorithm = 1
            iXYSpeed = 2
            iXYResolution = 1
            iXYManualMethod = 1
            iXYAutoIncrements = 1

        End If

    End Sub

    ''' <summary>
    ''' Cancel clears both image names and sets iCancelFlag to 1, so no demo image remains selected
    ''' once the form closes.
    ''' </summary>
    Private Sub ButtonXYDemoSetupCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonXYDemoSetupCancel.Click

        '****************************************************************************
        'PURPOSE: Close XY Setup form

        'PARAMETERS: N/A

        'RETURNS:   N/A

        'CALLS:     CloseFormXYSetup

        'CALLED BY: N/A
        '****************************************************************************

        cImageNameXYShort = ""
        cImageNameXY = ""
        iCancelFlag = 1

        CloseFormXYSetup()

    End Sub

    ''' <summary>
    ''' GotFocus and MouseEnter share this handler, so keyboard focus and mouse hover give the same
    ''' highlighted image. The matching Leave/LostFocus handler restores the normal image.
    ''' </summary>
    Private Sub ButtonXYDemoSetupOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYDemoSetupOK.GotFocus, ButtonXYDemoSetupOK.MouseEnter

        '****************************************************************************
        'PURPOSE: Change image to indicate the button has been selected

        'PARAMETERS: Sender is the specific button; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        ButtonXYDemoSetupOK.BackgroundImage = My.Resources.demoSetupButtonOK2

    End Sub

    ''' <summary>
    ''' Handles LostFocus as well as MouseLeave, so the normal image returns in both cases.
    ''' </summary>
    Private Sub ButtonXYDemoSetupOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYDemoSetupOK.LostFocus, ButtonXYDemoSetupOK.MouseLeave

        '****************************************************************************
        'PURPOSE: Change image back the button has been unselected

        'PARAMETERS: Sender is the specific button; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        ButtonXYDemoSetupOK.BackgroundImage = My.Resources.demoSetupButtonOK

    End Sub

    ''' <summary>
    ''' Same hover and focus highlight as the OK button, applied to Cancel.
    ''' </summary>
    Private Sub ButtonXYDemoSetupCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYDemoSetupCancel.GotFocus, ButtonXYDemoSetupCancel.MouseEnter

        '****************************************************************************
        'PURPOSE: Change image to indicate the button has been selected

        'PARAMETERS: Sender is the specific button; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        ButtonXYDemoSetupCancel.BackgroundImage = My.Resources.demoSetupButtonCancel2

    End Sub

    ''' <summary>
    ''' Restores the normal Cancel image when focus or the mouse leaves.
    ''' </summary>
    Private Sub ButtonXYDemoSetupCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYDemoSetupCancel.LostFocus, ButtonXYDemoSetupCancel.MouseLeave

        '****************************************************************************
        'PURPOSE: Change image back the button has been unselected

        'PARAMETERS: Sender is the specific button; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        ButtonXYDemoSetupCancel.BackgroundImage = My.Resources.demoSetupButtonCancel

    End Sub

    ''' <summary>
    ''' Opens the help form when the click lands on one of six small hotspots drawn on the setup
    ''' picture. Clicks anywhere else do nothing.
    ''' </summary>
    Private Sub PictureBoxXYDemoSetup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxXYDemoSetup.MouseDown

        On Error GoTo PROC_ERR

        '****************************************************************************
        'PURPOSE: Load XY Help form

        'PARAMETERS: Sender is the specific window; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     GeneralErrorHandler

        'CALLED BY: N/A
        '****************************************************************************

        cHelpPage = ""

        ' Each hotspot is a 16 by 16 pixel square with inclusive bounds. For example, X from 420
        ' to 435 and Y from 114 to 129 is the hotspot for the first help page. The squares do not
        ' overlap, so at most one page is chosen.
        If e.X >= 420 And e.X <= 435 And e.Y >= 114 And e.Y <= 129 Then cHelpPage = "HelpDemoB1"
        If e.X >= 206 And e.X <= 221 And e.Y >= 200 And e.Y <= 215 Then cHelpPage = "HelpDemoB2"
        If e.X >= 626 And e.X <= 641 And e.Y >= 200 And e.Y <= 215 Then cHelpPage = "HelpDemoB3"
        If e.X >= 206 And e.X <= 221 And e.Y >= 380 And e.Y <= 395 Then cHelpPage = "HelpDemoB4"
        If e.X >= 626 And e.X <= 641 And e.Y >= 380 And e.Y <= 395 Then cHelpPage = "HelpDemoB5"
        If e.X >= 420 And e.X <= 435 And e.Y >= 466 And e.Y <= 481 Then cHelpPage = "HelpDemoB6"

        ' An empty cHelpPage means the click missed every hotspot, so no form is opened.
        If cHelpPage <> "" Then

            With formXYHelp
                ' The help panel is fixed at 496 by 280. The form size adds the border and title
                ' size (outer size minus client size). If the form is 516 wide with a 500 client
                ' width, its new width is 496 + 16 = 512.
                .PanelHelpMode.Width = 496 : .PanelHelpMode.Height = 280
                .Width = formXYHelp.PanelHelpMode.Width + (.Width - .ClientSize.Width)
                .Height = formXYHelp.PanelHelpMode.Height + (.Height - .ClientSize.Height)
                .PanelHelpMode.Left = 0 : .PanelHelpMode.Top = 0
                ' The help form is shown modally and disposed on return. Through the My default
                ' instance, the next use of formXYHelp then gets a fresh form.
                .ShowDialog()
                .Dispose()
            End With

            ' Lets pending window messages, such as repainting this form, run after the dialog
            ' closes.
            Application.DoEvents()

        End If

        Exit Sub

PROC_ERR:
        '****************************************************************************
        'NOTES:     On Error Statment must be in each procedure.

        '****************************************************************************

        cLocation = "formXYSetup: PictureBoxXYDemoSetup_MouseDown"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Switches the form to the passcode panel for the user's own image. AcceptButton and
    ''' CancelButton are set so that Enter and Esc act on the passcode buttons rather than the demo
    ''' buttons.
    ''' </summary>
    Private Sub ShowDemoPasscode()

        On Error GoTo PROC_ERR

        AcceptButton = ButtonDemoPasscodeOK
        CancelButton = ButtonDemoPasscodeCancel

        Text = "Your Sample Image"

        ' The imagecode is built before the panel is shown, so the read-only imagecode box is
        ' already filled when the user sees it.
        GenerateDemoImagecode()

        PanelDemoPasscode.Left = 0 : PanelDemoPasscode.Top = 0
        PanelDemoPasscode.Visible = True
        ' Lets the panel paint before the two buttons are made visible.
        Application.DoEvents()
        ButtonDemoPasscodeCancel.Visible = True
        ButtonDemoPasscodeOK.Visible = True

        ' Focus goes to the passcode box, where the user types the code.
        TextBoxDemoPasscode.Focus()

        Exit Sub

PROC_ERR:
        '****************************************************************************
        'NOTES:     On Error Statment must be in each procedure.

        '****************************************************************************

        cLocation = "formXYSetup: ShowDemoPasscode"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Builds the imagecode shown to the user, in the form part1-part2-suffix. It is derived from
    ''' the image size, iDemoRandom and which third of the current month it is. The two numeric
    ''' parts are kept in shared fields so the passcode check can recompute the expected totals.
    ''' </summary>
    Private Sub GenerateDemoImagecode()

        On Error GoTo PROC_ERR

        '****************************************************************************
        'PURPOSE: Generate Imagecode and Passcode

        'PARAMETERS: N/A

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY:  ShowDemoPasscode
        '****************************************************************************

        '****************************************************************************
        'NOTES:     N/A

        '****************************************************************************

        Dim dTime As Date, iDay As Integer, iMonth As Integer
        Dim cOSPlatform As String, cProductCode As String

        dTime = Now

        iDay = 0
        iMonth = 0

        cProductCode = ""
        cOSPlatform = ""

        iImagecodePart1 = 0
        iImagecodePart2 = 0
        cImagecodeString = ""

        ' The month is split into thirds. Days 1 to 10 give iDay 10 and iMonth 3*Month+1. Days 11
        ' to 20 give 20 and 3*Month+2. Days 21 and later give 30 and 3*Month+3. For example, 15
        ' May gives iMonth 17 and iDay 20.
        If dTime.Day <= 10 Then
            iMonth = (3 * dTime.Month) + 1
            iDay = 10
        End If

        If dTime.Day >= 11 And dTime.Day <= 20 Then
            iDay = 20
            iMonth = (3 * dTime.Month) + 2
        End If

        If dTime.Day >= 21 Then
            iDay = 30
            iMonth = (3 * dTime.Month) + 3
        End If

        ' The larger dimension always goes into part 1, so swapping width and height gives the
        ' same code. For an 800 by 600 image with iDemoRandom 5 and iMonth 17, part 1 is 822 and
        ' part 2 is 588. Equal sides take this first branch.
        If iImageWidth >= iImageHeight Then
            iImagecodePart1 = iImageWidth + iDemoRandom + iMonth
            iImagecodePart2 = iImageHeight + iDemoRandom - iMonth
        End If
        If iImageWidth < iImageHeight Then
            iImagecodePart1 = iImageHeight + iDemoRandom + iMonth
            iImagecodePart2 = iImageWidth + iDemoRandom - iMonth
        End If

        ' The two-digit product code depends on cOSKey and cDigMode. Any other combination leaves
        ' it empty, which shortens the third segment.
        If cOSKey = "Win" And (cDigMode = "D" Or cDigMode = "R") Then cProductCode = "70"
        If cOSKey = "Win" And cDigMode = "G" Then cProductCode = "71"
        If cOSKey = "Mac" And (cDigMode = "D" Or cDigMode = "R") Then cProductCode = "62"
        If cOSKey = "Mac" And cDigMode = "G" Then cProductCode = "63"

        ' The third segment joins the product code, only the last digit of the month number
        ' (October gives 0) and iDay. For Win, mode D, on 15 May with the sizes above, the code is
        ' "822-588-70520".
        cImagecodeString = Trim(CStr(iImagecodePart1)) & "-" & _
                           Trim(CStr(iImagecodePart2)) & "-" & _
                           Trim(cProductCode & Strings.Right(CStr(dTime.Month), 1) & Trim(CStr(iDay)))

        ' Setting Text raises TextChanged. cImagecodeString already holds this value, so that
        ' handler sees no mismatch and leaves the text alone.
        TextBoxDemoImagecode.Text = cImagecodeString

        Exit Sub

PROC_ERR:
        '****************************************************************************
        'NOTES:     On Error Statment must be in each procedure.

        '****************************************************************************

        cLocation = "formXYSetup: GenerateDemoImagecode"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Keeps the imagecode box read-only in effect. Any edit is put back to cImagecodeString and
    ''' the user is pointed to the passcode box. While iStartup is 0, changes are let through.
    ''' </summary>
    Private Sub TextBoxDemoImagecode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDemoImagecode.TextChanged

        '****************************************************************************
        'PURPOSE: Prevent ImageCode from being editable

        'PARAMETERS: Sender is the specific text box; e is the specific event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        If iStartup = 0 Then
            Exit Sub
        ElseIf TextBoxDemoImagecode.Text <> cImagecodeString Then
            ' Restoring the text raises TextChanged again, but the text now equals
            ' cImagecodeString, so the handler does nothing the second time and no loop occurs.
            TextBoxDemoImagecode.Text = cImagecodeString
            cMessage = "The Passcode should be entered in the Passcode box." & vbCrLf & vbCrLf & _
                       "Contact Northwind Software to obtain a Passcode for the Imagecode: " & cImagecodeString & vbCrLf & vbCrLf & _
                       "Northwind Software Ltd." & vbCrLf & "Tel: 1-555-0100" & vbCrLf & "E-Mail: passcode@vendor.example"
            MessageBox.Show(cMessage, "Passcode Box", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Focus moves to the passcode box so the user can type the passcode right away.
            TextBoxDemoPasscode.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter in the passcode box submits the passcode. SuppressKeyPress stops the key from reaching
    ''' the text box itself.
    ''' </summary>
    Private Sub TextBoxDemoPasscode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDemoPasscode.KeyDown

        '****************************************************************************
        'PURPOSE: Allow selection with the Enter Key

        'PARAMETERS: Sender is the specific window; e is the specific Imagecode Key Down event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ButtonDemoPasscodeOK_Click(Nothing, EventArgs.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Checks the typed passcode by recomputing the expected value from the two imagecode parts. It
    ''' then either accepts and closes, or counts a failure and explains why the entry was rejected.
    ''' </summary>
    Private Sub ButtonDemoPasscodeOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDemoPasscodeOK.Click

        On Error GoTo PROC_ERR

        '****************************************************************************
        'PURPOSE: Decode Passcode to confirm correct entry

        'PARAMETERS: N/A

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        '****************************************************************************
        'NOTES:     N/A

        '****************************************************************************

        Dim cImagecodePart As String, i As Integer, cMode As String

        cImagecodePart = ""
        cMode = ""

        iPassTotal1 = 0
        iPassTotal2 = 0

        ' Part 1 is walked one decimal digit at a time. Each digit d contributes a factor (k1 +
        ' d), where k1 comes from four characters of cCipher read through myCInt. The first digit
        ' starts the total and each later digit multiplies into it, so "822" gives
        ' (k1+8)*(k1+2)*(k1+2). A total that is negative is not changed by later digits.
        cImagecodePart = Trim(CStr(iImagecodePart1))

        For i = 1 To Len(cImagecodePart)
            If iPassTotal1 = 0 Then
                iPassTotal1 = _
                   myCInt(Mid$(cCipher, 23, 1)) * myCInt(Mid$(cCipher, 16, 1)) + myCInt(Mid$(cCipher, 32, 1)) - myCInt(Mid$(cCipher, 17, 1)) + myCInt(Mid$(cImagecodePart, i, 1))
            ElseIf iPassTotal1 > 0 Then
                iPassTotal1 = iPassTotal1 * _
                   (myCInt(Mid$(cCipher, 23, 1)) * myCInt(Mid$(cCipher, 16, 1)) + myCInt(Mid$(cCipher, 32, 1)) - myCInt(Mid$(cCipher, 17, 1)) + myCInt(Mid$(cImagecodePart, i, 1)))
            End If
        Next i

        ' Part 2 is processed the same way with a different constant k2, taken from another four
        ' characters of cCipher.
        cImagecodePart = Trim(CStr(iImagecodePart2))

        For i = 1 To Len(cImagecodePart)
            If iPassTotal2 = 0 Then
                iPassTotal2 = _
                   myCInt(Mid$(cCipher, 31, 1)) - myCInt(Mid$(cCipher, 11, 1)) - myCInt(Mid$(cCipher, 24, 1)) + myCInt(Mid$(cCipher, 16, 1)) + myCInt(Mid$(cImagecodePart, i, 1))
            ElseIf iPassTotal2 > 0 Then
                iPassTotal2 = iPassTotal2 * _
                   (myCInt(Mid$(cCipher, 31, 1)) - myCInt(Mid$(cCipher, 11, 1)) - myCInt(Mid$(cCipher, 24, 1)) + myCInt(Mid$(cCipher, 16, 1)) + myCInt(Mid$(cImagecodePart, i, 1)))
            End If
        Next i

        ' The passcode is trimmed, so spaces before or after it do not affect the comparison.
        cImagecodePart = Trim(TextBoxDemoPasscode.Text)

        ' The expected passcode is the two totals written one after the other with no separator.
        If cImagecodePart <> Trim(CStr(iPassTotal1)) & Trim(CStr(iPassTotal2)) Then

            ' The failure count is not reset here, so wrong attempts add up across repeated
            ' presses of OK.
            iFailedPass += 1

            ' If the count starts at 0, five wrong entries only show messages. The sixth exceeds
            ' the limit and leaves through the cancel handler.
            If iFailedPass > 5 Then

                If iFailedPass > 5 Then MessageBox.Show("Incorrect Passcode Limit Exceeded!", "Incorrect Passcode", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The cancel handler shows its own message, sets iCancelFlag and closes the form.
                ButtonDemoPasscodeCancel_Click(Nothing, EventArgs.Empty)

                Exit Sub

            End If

            ' An empty entry is reported separately, but it has already been counted as a failed
            ' attempt above.
            If cImagecodePart = "" Then

                MessageBox.Show(
                    "You must enter a valid Passcode to proceed with digitizing your own image.",
                    "Passcode Required",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning
                )

                Exit Sub

            End If

            ' Catches a passcode that was copied straight from the imagecode box.
            If cImagecodePart = TextBoxDemoImagecode.Text Then

                MessageBox.Show(
                    "Incorrect Passcode - The Passcode is not the same as the Imagecode. Contact us with the Imagecode to obtain a valid Password.",
                    "Incorrect Passcode",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning
                )

                Exit Sub

            End If

            ' Dashes, dots and commas are singled out because the expected passcode is digits
            ' only. The first such character found triggers the message.
            For i = 1 To Len(cImagecodePart)

                If (Mid$(cImagecodePart, i, 1) = "-") Or (Mid$(cImagecodePart, i, 1) = ".") Or (Mid$(cImagecodePart, i, 1) = ",") Then
                    MessageBox.Show(
                        "Incorrect Passcode - The Passcode should contain only numbers (no dashes, dots, commas, etc.).",
                        "Incorrect Passcode",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning
                    )
                    Exit Sub
                End If

            Next

            ' Any other mismatch gets a general explanation that repeats the imagecode so the user
            ' can quote it.
            cMessage = "Incorrect Passcode..." & vbCrLf & vbCrLf & _
                       "The Imagecode and corresponding Passcode are unique to each image, " & _
                       "and are date specific. Therefore, the Passcode will only work with the image " & _
                       "for which the Imagecode was generated. Passcodes are not required to test " & _
                       "the sample images included with this Demo program." & vbCrLf & vbCrLf & _
                       "Contact Northwind Software for more information, or to obtain a valid " & _
                       "Passcode for this specific image." & vbCrLf & vbCrLf & _
                       "Imagecode: " & cImagecodeString & vbCrLf & vbCrLf & _
                       "Northwind Software Ltd." & vbCrLf & "Tel: 1-555-0100" & vbCrLf & _
                       "E-Mail: passcode@vendor.example" & vbCrLf & " "
            MessageBox.Show(cMessage, "Incorrect Passcode", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Exit Sub

        End If

        ' On a match, cMode names the activity for the message. A mode other than D or G leaves it
        ' empty.
        If cImagecodePart = Trim(CStr(iPassTotal1)) & Trim(CStr(iPassTotal2)) Then

            If cDigMode = "D" Then cMode = "Digitizing"
            If cDigMode = "G" Then cMode = "Analyzing"

            ' Digitizing with scan mode values 1 to 8 shows the accept page on the message form.
            ' Every other case uses a plain message box.
            If cDigMode = "D" And iXYScanModeValue >= 1 And iXYScanModeValue <= 8 Then

                With formXYMessages
                    .PanelXYPassAccept.Size = New Size(760, 355)
                    ' The form size is the panel size plus the fixed border size plus 4. This
                    ' leaves a 3-pixel margin around the panel placed at (3,3).
                    .Width = .PanelXYPassAccept.Width + iClientFixedSingleWidth + 4
                    .Height = .PanelXYPassAccept.Height + iClientFixedSingleHeight + 4
                    .PanelXYPassAccept.Left = 3 : .PanelXYPassAccept.Top = 3
                    ' cMessagePage is set before ShowDialog, so the message page name is already
                    ' in place when the form opens.
                    cMessagePage = "XYPassAccept"
                    .ShowDialog()
                    .Dispose()
                End With

                Application.DoEvents()

            Else

                cMessage = (
                     "Passcode Accepted... This Passcode works only for this sample image." & vbNewLine & vbNewLine &
                     "A Demo tutorial is available at www.vendor.example/usidemo2.htm" & vbNewLine & vbNewLine & "" & cMode & " your own sample image for the first time may not be completely intuitive for some images. Although there is context sensitive Help available throughout the software, please do not hesitate to contact us if you have any questions or problems " & cMode & " your own image." & vbNewLine & vbNewLine &
                     "In addition, if you would like us to offer direct assistance for your particular sample image, please email a copy of that image to support@vendor.example." & vbNewLine & vbNewLine &
                     "Northwind Software Ltd." & vbNewLine & "Tel: 1-555-0100" & vbNewLine &
                     "E-Mail: support@vendor.example" & vbNewLine & " "
                )
                MessageBox.Show(cMessage, "Passcode Accepted", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' The form is closed only after a successful match. iCancelFlag is not set on this
            ' path.
            CloseFormXYSetup()

            Exit Sub

        End If


        Exit Sub

PROC_ERR:
        '****************************************************************************
        'NOTES:     On Error Statment must be in each procedure.

        '****************************************************************************

        cLocation = "formXYSetup: ButtonDemoPasscodeOK_Click"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Gives up on the passcode. It tells the user they can try again later with their own image,
    ''' sets iCancelFlag to 1 and closes the form. The passcode OK handler also calls this once the
    ''' failure limit is passed.
    ''' </summary>
    Private Sub ButtonDemoPasscodeCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDemoPasscodeCancel.Click

        '****************************************************************************
        'PURPOSE: Continue in Demo mode and close Passcode entry panel

        'PARAMETERS: N/A

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        MessageBox.Show(
            "Although you did not enter a valid Passcode for your own image, " & _
            "you can load your own image at a later time to obtain an Imagecode " & _
            "and Passcode." & vbCrLf & vbCrLf & _
            "Passcodes are not required to test the sample images included with " & _
            "this Demo program.",
            "Demo Passcode",
            MessageBoxButtons.OK, MessageBoxIcon.Information
        )

        iCancelFlag = 1

        CloseFormXYSetup()

    End Sub

    ''' <summary>
    ''' GotFocus and MouseEnter both show the highlighted OK image on the passcode panel.
    ''' </summary>
    Private Sub ButtonDemoPasscodeOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDemoPasscodeOK.GotFocus, ButtonDemoPasscodeOK.MouseEnter

        '****************************************************************************
        'PURPOSE: Change image to indicate the button has been selected

        'PARAMETERS: Sender is the specific button; e is the specific mouse event

        'RETURNS:   N/A

        'CALLS:     N/A

        'CALLED BY: N/A
        '****************************************************************************

        ButtonDemoPasscodeOK.BackgroundImage = My.Resources.demoPasscodeButtonOK2

    End Sub

End Class
