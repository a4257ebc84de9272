Imports System.Windows.Forms.UserControl
Imports System.Drawing.Drawing2D

Partial Public Class formGel
    Inherits System.Windows.Forms.Form
    'MODULE: formGel.vb - Contains all Digitize Gel Bitmap and associated events; all code local to this file...

    'Multiple Gel Box Variables...


    Dim cGelText As String


    ''' <summary>
    ''' Maps image point imVX, imVY to panel pixels, then scrolls so that point sits mid-panel.
    ''' Example: image width 1000, panel width 500, imVX 300 gives crosshair X 150 plus
    ''' iShiftPixelX; Int truncates any fraction.
    ''' </summary>
    Private Sub PBSetScrollValues()
        'PURPOSE: Sets the Scroll values for the Main Digitize Image PictureBox

        On Error GoTo ErrorHandler

        Dim iScrollX As Int32
        Dim iScrollY As Int32

        iScrollX = 0
        iScrollY = 0

        If iPanelWidth = iImageWidth Then
            iCrosshairX = imVX + iShiftPixelX
        Else
            iCrosshairX = (Int(imVX / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            iCrosshairY = imVY + iShiftPixelY
        Else
            iCrosshairY = (Int(imVY / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If

        If Me.PanelGelMain.HorizontalScroll.Visible = True Then
            ' Example: crosshair X 900 with client width 400 gives scroll 700, then clamped to the
            ' range 0 to Maximum.
            iScrollX = iCrosshairX - CInt(Me.PanelGelMain.ClientSize.Width / 2)
            If iScrollX < 0 Then iScrollX = 0
            If iScrollX > Me.PanelGelMain.HorizontalScroll.Maximum Then iScrollX = Me.PanelGelMain.HorizontalScroll.Maximum
            'This routine is necessary to force re-write of horizontal scroll value, sometimes scroll bar does not properly show due to concurrent repaint routines...
            Me.PanelGelMain.HorizontalScroll.Value = iScrollX
            Me.PanelGelMain.HorizontalScroll.Value = iScrollX
            Me.PanelGelMain.HorizontalScroll.Value = iScrollX
        End If

        If Me.PanelGelMain.VerticalScroll.Visible = True Then
            iScrollY = iCrosshairY - CInt(Me.PanelGelMain.ClientSize.Height / 2)
            If iScrollY < 0 Then iScrollY = 0
            If iScrollY > Me.PanelGelMain.VerticalScroll.Maximum Then iScrollY = Me.PanelGelMain.VerticalScroll.Maximum
            ' Written three times for the same repaint reason given for the horizontal value.
            Me.PanelGelMain.VerticalScroll.Value = iScrollY
            Me.PanelGelMain.VerticalScroll.Value = iScrollY
            Me.PanelGelMain.VerticalScroll.Value = iScrollY
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBSetScrollValues"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub


    ''' <summary>
    ''' Does nothing for index 0 or when no boxes exist; otherwise restores the normal border and
    ''' label look and clears the grid selection.
    ''' </summary>
    Private Sub PBRemoveSegHighlight(ByVal myIndex As Int32)
        'PURPOSE: Remove highlighted segbox from the Gel Digitize Screen (and called by the mouse Move routine when mouse moves off the box)

        If myIndex > 0 And iGelNum > 0 Then
            RectangleShapeSegBox(myIndex).BorderColor = formMain.myQBColor(iGelBoxColor)

            If iGelScanMode = 3 Then OvalShapeSegBox(myIndex).BorderColor = formMain.myQBColor(iGelBoxColor)

            LabelSegBox(myIndex).BackColor = Color.FromArgb(224, 224, 224)
            LabelSegBox(myIndex).BorderStyle = BorderStyle.None

            GridGelSetup.ClearSelection()

        End If

    End Sub


    ''' <summary>
    ''' Returns at once while iGelProgressFlag is non-zero or iLocalExit = 1; otherwise offers to
    ''' reload boxes saved by Clear All Segs and always empties the Temp arrays.
    ''' </summary>
    Private Sub DSDigSet()
        'PURPOSE: Set Up settings for new image...

        'Local Variables
        On Error GoTo ErrorHandler

        Dim iTempMessageMainHelpFlag As Int32  'Temporary MessageMain Variable
        Dim cTempMessageMain As String

        ' This early return also skips the Temp array reset below, so a pending reload is still
        ' offered on a later call.
        If iGelProgressFlag <> 0 Then Exit Sub


        If iLocalExit = 1 Then Exit Sub

        cTempMessageMain = ""

        Me.Cursor = Cursors.Default

        If bGoBackFlag = True Then
            'bGoBackFlag = True indicates that user pressed GoBack button after analysis, and we don't want to do anything more than...
            bGoBackFlag = False
        Else

            LabelGelMessageMain.Text = cGelDrawSegBoxMessage

            If bTutorialFlag = True Then
                formFloating.ShowTutorialMessageGel("GelMainMessage")
            End If
            iMessageMainHelpFlag = 1

            'Check for "special cases" for Demo Images...
            If bDemo = True And iGelDemoImage > 0 Then
                Call DSDemoCheck()
                ' A refused image has closed the form (CloseFormGel sets iLocalExit): the set-up stops.
                If iLocalExit = 1 Then Exit Sub
            End If

            'Check about having part of the image off the panel window...
            If cDigMode = "G" And iWarningTemp16 = 0 And iGelViewType = -1 Then
                ' Panel aspect divided by image aspect. Example: panel 800x400 (2.0) with image
                ' 400x800 (0.5) gives 4, above 2, so the warning shows; iWarningTemp16 limits it
                ' to once.
                If ((iPanelWidth / iPanelHeight) * (iImageHeight / iImageWidth)) < 0.5 Or ((iPanelWidth / iPanelHeight) * (iImageHeight / iImageWidth)) > 2 Then
                    cMessage = "The current Main Image View setting is Stretch to Fit." & vbNewLine & vbNewLine & "The Width/Height ratio of this image may cause the image to appear distorted when Stretched to Fit the main analysis window. This stretching will not affect the quality of the digitized data which is extracted from the image." & vbNewLine & vbNewLine & "This stretching effect can be reduced or eliminated by either resizing the main analysis window, or by switching the Main Image View setting to Maintain Aspect Ratio."
                    MessageBox.Show(cMessage, "Main Image View", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    iWarningTemp16 = 1  'To indicate warning has been given
                End If
            End If


            'Set VC Cells redraw variable...
            Call IMMoveWithCrosshair()


            Me.Cursor = Cursors.Default

            'Turn on the Digitize Menu...
            GelMenuOn()

            Call SetGelFormTitle()

            Me.PanelGelMain.Focus()

            'Overall Setup ...
            iLocalExit = 0
            iCalibPixelN = 0

            ' iWarningTemp11 limits the HSB colour prompt to the first time.
            If iGelColorMode = 3 And iWarningTemp11 = 0 Then
                'HSB Analysis Notes... (Done only once...)
                Call IMMoveWithCrosshair() 'Re-write Cells...

                Me.LabelGelCrosshairCoor.Visible = False
                Me.LabelGelCrosshairColor.Visible = False
                ButtonGelAnalyze.Enabled = False

                'Disable both toolstrip menus...
                GelMenuOff()
                ' Menus are off during the wait, but Exit stays enabled so the form can still be
                ' closed.
                Me.mnuGelExit.Enabled = True

                'HSB Color Fix...
                bHSBColorDefineFlag = True 'Special Flag 
                iHSBVar1 = 1
                ' Message and help flag are saved here and put back after the click.
                cTempMessageMain = LabelGelMessageMain.Text
                iTempMessageMainHelpFlag = iMessageMainHelpFlag
                LabelGelMessageMain.Text = "Define Color for HSB Color Mode Analysis" & vbNewLine & "Click the Mouse Cursor on Center of the Most Intense Colored Band of Interest..."
                If bTutorialFlag = True Then
                    formFloating.ShowTutorialMessageGel("GelMainMessage")
                End If

                iMessageMainHelpFlag = 6

                ' Events keep running during this wait, so iLocalExit is checked again right after
                ' it.
                Call DSDigKey() 'Wait here until either Enter, Esc, right mouse or mouse click...

                ' Reset whether the wait ended with 1 or with 27.
                iHSBVar1 = 0
                iWarningTemp11 = 1  'To indicate HSB warning has been given...
                bHSBColorDefineFlag = False 'Special Flag

                LabelGelMessageMain.Text = cTempMessageMain
                If bTutorialFlag = True Then
                    formFloating.ShowTutorialMessageGel("GelMainMessage")
                End If
                iMessageMainHelpFlag = iTempMessageMainHelpFlag

                ButtonGelAnalyze.Enabled = True
                GelMenuOn()

                If iLocalExit = 1 Then 'iLocalExit is equal to 1 if form should exit...
                    Call CloseFormGel()
                    Exit Sub
                End If
            End If

            If cDigMode = "G" Then
                'Set Background Corrections to no background yet assigned...
                'iGelBackCorrection = 0 otherwise means nothing has been assigned yet...
                If iGelNum = 0 Then

                    If iGelBackCorrection = 0 Then
                        sSegAvgBack = 0
                    End If

                    ' Modes 2, 5 and 6 need background regions; mode 7 reads the Calib File
                    ' instead.
                    If iGelBackCorrection = 2 Or iGelBackCorrection = 5 Or iGelBackCorrection = 6 Then
                        Call DSSetBackgroundRegions()
                    End If

                    If iGelBackCorrection = 7 Then
                        'If Use Calib File (IgorPro for now) as Background then read values from Calib File...
                        Call GelLoadCalibration()
                    End If
                End If
            End If

            If iLocalExit = 1 Then 'iLocalExit is equal to 1 if form should exit...
                Call CloseFormGel()
                Exit Sub
            End If

            ' Colour mode 2 uses a fixed grey status background; the others use iRGB4A to iRGB6A.
            If iGelColorMode = 2 Then
                PanelGelStatusBkg.BackColor = Color.FromArgb(191, 191, 191)
            Else
                PanelGelStatusBkg.BackColor = Color.FromArgb(iRGB4A, iRGB5A, iRGB6A)
            End If

            Call IMMoveWithCrosshair()

            Me.Cursor = Cursors.Default

        End If

        'This code setup allows for an Undo of the Clear All Segs procedure:
        'At this point, redefined all the Image keys:
        'Use the Temp Gel... variables setup in the Clear All Segs routine if and only if there is a match between those Temp Gel variables and the current Gel Scan Mode (which ensures that indeed the user deleted all previous segs of the *current* scan mode)
        If bLoadPrevSegs = True And iTempGelNum > 0 And iTempGelScanMode = iGelScanMode Then

            GelMenuOff()

            iMessageButton = MessageBox.Show("This Image contains previously defined " & cGelModeText1 & " positions." & vbNewLine & vbNewLine & "Do you want to Load these " & cGelModeText1 & " Positions?", "Load " & cGelModeText1 & " Positions", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' 6 is DialogResult.Yes; any other answer leaves the boxes unloaded.
            If iMessageButton = 6 Then
                bSkipMouse = True
                Dim I As Int32
                iGelNum = iTempGelNum
                ' Copies boxes 1 to iTempGelNum only; element 0 is not copied.
                For I = 1 To iGelNum
                    cSegName(I) = cTempSegName(I)
                    bSegName(I) = bTempSegName(I)
                    iGelBoxLeft(I) = iTempGelBoxLeft(I)
                    iGelBoxRight(I) = iTempGelBoxRight(I)
                    iGelBoxTop(I) = iTempGelBoxTop(I)
                    iGelBoxBottom(I) = iTempGelBoxBottom(I)
                    iGelBoxCloneColumn(I) = iTempGelBoxCloneColumn(I)
                    iGelBoxCloneRow(I) = iTempGelBoxCloneRow(I)
                Next I
                Call CreateSegBoxAll()
                ' Pending messages are handled while bSkipMouse is still True, so mouse events
                ' queued during box creation are processed under it.
                System.Windows.Forms.Application.DoEvents()
                bSkipMouse = False
            End If

        End If
        ' Cleared whatever the answer or condition, so each saved layout is offered at most once.
        ' The Temp arrays must be allocated, since Array.Clear raises an error on Nothing.
        bLoadPrevSegs = False
        iTempGelNum = 0
        iTempGelScanMode = 0
        Array.Clear(cTempSegName, 0, cTempSegName.Length)
        Array.Clear(bTempSegName, 0, bTempSegName.Length)
        Array.Clear(iTempGelBoxLeft, 0, iTempGelBoxLeft.Length)
        Array.Clear(iTempGelBoxRight, 0, iTempGelBoxRight.Length)
        Array.Clear(iTempGelBoxTop, 0, iTempGelBoxTop.Length)
        Array.Clear(iTempGelBoxBottom, 0, iTempGelBoxBottom.Length)
        Array.Clear(iTempGelBoxCloneColumn, 0, iTempGelBoxCloneColumn.Length)
        Array.Clear(iTempGelBoxCloneRow, 0, iTempGelBoxCloneRow.Length)

        'Turn on the Digitize Menu...
        GelMenuOn()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSDigSet"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' No timeout: returns only when another handler sets iKKFlag to 1 or 27. It is zeroed first so
    ''' an old value cannot end the wait at once; Sleep(10) keeps the loop from spinning the CPU.
    ''' </summary>
    Private Sub DSDigKey()
        'PURPOSE: Wait for Keyboard or mouse input to Terminate Loop...

        iKKFlag = 0

        Do Until iKKFlag = 1 Or iKKFlag = 27
            'wait here until iKKFlag is set to 1 via either a Enter,Esc or mouse click
            'Check for key pressed to Terminate, and if pressed continue to End of Routine...
            Application.DoEvents()
            System.Threading.Thread.Sleep(10) 'Wait for events to occur...
        Loop

    End Sub

    ''' <summary>
    ''' Ten pixel probes each give "0" or "1" and must join to exactly "0101010101". A wrong image
    ''' size sets "000", which can never match. If the centred view falls outside bmpGetPixel, the
    ''' zoom warning and close replace the modified-image message.
    ''' </summary>
    Private Sub DSDemoCheck()
        'Checks for "special demo image cases"
        'Also checking for image size here (since all screens call DSDigSet don't need to put image check in each screen:

        Dim cDemoCheckAgg As String  'Aggregate String
        'String should read 0101010101 for demo images 1 - 3...

        On Error GoTo ErrorHandler
        cDemoCheckAgg = ""

        iTXA = 0
        iTYA = 0

        Me.Cursor = Cursors.WaitCursor

        ' These Positive/Negative messages only warn; loading continues.
        If (iGelDemoImage = 1 Or iGelDemoImage = 3) And iGelNegative = 2 Then
            MessageBox.Show("The Demo Image you have loaded is a Positive image (not Negative)." & vbNewLine & vbNewLine & "You may want to Exit and re-load the Demo Image, and select the Positive image mode.", "Positive/Negative Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        If iGelDemoImage = 2 And iGelNegative = 1 Then
            MessageBox.Show("The Demo Image you have loaded is a Negative image (not Positive)." & vbNewLine & vbNewLine & "You may want to Exit and re-load the Demo Image, and select the Negative image mode.", "Positive/Negative Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        If iGelDemoImage = 1 Then
            'Add checks to Gel 1a...
            cDemoCheckAgg = cDemoCheckAgg & DSDemoCheckA(36, 293) & DSDemoCheckA(64, 157) & DSDemoCheckA(215, 72) & DSDemoCheckA(275, 92) & DSDemoCheckA(445, 312) & DSDemoCheckA(338, 314) & DSDemoCheckA(645, 298) & DSDemoCheckA(676, 298) & DSDemoCheckA(298, 516) & DSDemoCheckA(449, 552)
            If iImageWidth <> 683 Or iImageHeight <> 559 Then cDemoCheckAgg = "000"
        End If

        If iGelDemoImage = 2 Then
            'Add checks to Gel 1b...
            cDemoCheckAgg = cDemoCheckAgg & DSDemoCheckA(34, 34) & DSDemoCheckA(149, 452) & DSDemoCheckA(357, 626) & DSDemoCheckA(440, 575) & DSDemoCheckA(583, 270) & DSDemoCheckA(643, 456) & DSDemoCheckA(813, 731) & DSDemoCheckA(776, 576) & DSDemoCheckA(1026, 306) & DSDemoCheckA(951, 508)
            If iImageWidth <> 1155 Or iImageHeight <> 802 Then cDemoCheckAgg = "000"
        End If

        If iGelDemoImage = 3 Then
            'Add checks to Gel 1c...
            cDemoCheckAgg = cDemoCheckAgg & DSDemoCheckA(248, 266) & DSDemoCheckA(12, 12) & DSDemoCheckA(46, 59) & DSDemoCheckA(188, 98) & DSDemoCheckA(398, 23) & DSDemoCheckA(521, 166) & DSDemoCheckA(495, 177) & DSDemoCheckA(480, 408) & DSDemoCheckA(272, 398) & DSDemoCheckA(201, 230)
            If iImageWidth <> 529 Or iImageHeight <> 442 Then cDemoCheckAgg = "000"
        End If

        ' The probes overwrite imVX and imVY, so the view is recentred here. Example: 683x559
        ' gives CInt(341.5) = 342 and CInt(279.5) = 280 under banker's rounding.
        imVX = CInt(iImageWidth / 2)
        imVY = CInt(iImageHeight / 2)
        Call IMMoveWithCrosshair()

        Me.Cursor = Cursors.Default

        ' Uses the imScaleLeft and imScaleTop values set by the IMMoveWithCrosshair call just
        ' above, so that call must stay first.
        If imScaleLeft + iIMWidthHalf < 0 Or imScaleLeft + iIMWidthHalf >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf < 0 Or imScaleTop + iIMHeightHalf >= bmpGetPixel.Height Then
            iZoomBoxFlag = 3
            Call IMZoomBoxWarning()
            Call CloseFormGel()
        Else
            If cDemoCheckAgg <> "0101010101" Then
                cMessage = "The current demo image has been modified from the original sample image provided with this Demo program." & vbNewLine & vbNewLine & "Please contact customer support to resolve this issue:" & vbNewLine & vbNewLine & "Example Labs, Inc." & vbNewLine & "Tel: 1-555-010-0100 (U.S.A)" & vbNewLine & "E-mail: info@company.example"
                MessageBox.Show(cMessage, "Demo Image Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Call CloseFormGel()
            End If
        End If


        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSDemoCheck"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Side effect: leaves imVX and imVY at the probe point, and the caller must restore them. Uses
    ''' IMMoveWithoutCrosshair so the probes do not move the visible crosshair. A value below 128
    ''' gives "0", 128 or more gives "1".
    ''' </summary>
    Private Function DSDemoCheckA(ByVal myimVX As Int32, ByVal myimVY As Int32) As String
        'Purpose: Returns values for background or grounds from "new" demo images (version 7 or higher)...
        imVX = myimVX
        imVY = myimVY
        Call IMMoveWithoutCrosshair()
        Call IMGetPixel()
        If iRGBDemoCheck < 128 Then
            Return "0"
        Else
            Return "1"
        End If
    End Function


    ''' <summary>
    ''' Replaces all boxes with a fixed layout for demo images 1 to 3. A demo with the user's own
    ''' image (iGelDemoImage 0) only gets the help message.
    ''' </summary>
    Public Sub DSShowMeAll()
        'PURPOSE: Set all the segmentation boxes

        On Error GoTo ErrorHandler
        Dim I As Int32
        Dim iShowLoop2 As Int32

        I = 0
        iShowLoop2 = 0

        'Show series of messages first time whether Tutorial visible, Bypass is on or Tutorial Mode is On  - these messages appear only the first time Show Me is initiated in the software)-
        'ShowLoop swithces to 1 after the initial messages...
        If bDemo = True And iGelDemoImage = 0 Then
            MessageBox.Show("Although this Demo program should be intuitive, and does contain context sensitive help information, you may require some additional assistance to analyze your own sample image." & vbNewLine & vbNewLine & "If you would like us to offer direct assistance for your particular sample image, please email a copy of your sample image to support@company.example or call us at 1-555-010-0100." & vbNewLine & vbNewLine & "Example Labs, Inc." & vbNewLine & "Tel: 1-555-010-0100 (U.S.A)" & vbNewLine & "E-mail: support@company.example", "Show Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If iGelDemoImage < 1 Or iGelDemoImage > 3 Then
            MessageBox.Show("This image does not contain Show Me values.", "Show Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' A Cancel here (2) leaves the current boxes and colour mode untouched.
        If iShowLoop = 0 And iBypass = 0 And formTutorial.Visible = False Then
            cMessage = "The Show Me feature will automatically place the " & cGelModeText1 & " boxes on the sample image."
            If iGelSequenceMode = 2 Then
                cMessage = cMessage & vbNewLine & vbNewLine & "Using the Show Me feature will turn Off the ACGT Sequence Mode."
            End If
            iMessageButton = MessageBox.Show(cMessage, "Show Me", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If iMessageButton = 2 Then
                Exit Sub
            End If
        End If

        'For Color Demo Images 1 - 3 (Gel Images)... Change Image Color Mode to Alternative color (for show me only)
        'Note that Demo Image 1 can be Positive or Negative Gel Image...
        If iGelDemoImage = 1 Or iGelDemoImage = 2 Or iGelDemoImage = 3 Then
            ' Set before the boxes are rebuilt, so the new boxes are created under colour mode 2.
            iGelColorMode = 2
        End If


        ' The delete-all handler is called directly with Nothing as sender. bSkipSub is raised
        ' only around this call, so it does not stay set for later clicks.
        bSkipSub = True
        Call mnuGelDeleteAllSegments_Click(Nothing, System.EventArgs.Empty)
        bSkipSub = False

        ' The delete and the reset come first, and the fixed boxes are written after them.
        Call ResetGelVariables()

        'for iGelDemoImage = 1; Demo Gel Image 1a, six organelles...
        If iGelDemoImage = 1 Then
            ' Sequence mode 1 is the non-ACGT setting the confirmation message warns about.
            ' SetToolbarControlValues runs after both modes are set so the toolbar shows them.
            iGelSequenceMode = 1
            iGelDrawMethod = 1
            Call SetToolbarControlValues()

            ' Must equal the number of boxes filled in below, since boxes are built for 1 to
            ' iGelNum.
            iGelNum = 4

            bSegName(1) = False
            cSegName(1) = "1"
            ' Image pixel coordinates with Left < Right and Top < Bottom. Four lanes 148 wide;
            ' bottom 552 fits inside the 559 height that DSDemoCheck requires.
            iGelBoxLeft(1) = 13   'X-1 - X-2
            iGelBoxRight(1) = 161
            iGelBoxTop(1) = 16    'Y-1 - Y-2
            iGelBoxBottom(1) = 552

            bSegName(2) = False
            cSegName(2) = "2"
            iGelBoxLeft(2) = 179   'X-1 - X-2
            iGelBoxRight(2) = 327
            iGelBoxTop(2) = 16    'Y-1 - Y-2
            iGelBoxBottom(2) = 552

            bSegName(3) = False
            bSegName(3) = False
            cSegName(3) = "3"
            iGelBoxLeft(3) = 350   'X-1 - X-2
            iGelBoxRight(3) = 498
            iGelBoxTop(3) = 16    'Y-1 - Y-2
            iGelBoxBottom(3) = 552

            bSegName(4) = False
            bSegName(4) = False
            cSegName(4) = "4"
            iGelBoxLeft(4) = 525   'X-1 - X-2
            iGelBoxRight(4) = 673
            iGelBoxTop(4) = 16    'Y-1 - Y-2
            iGelBoxBottom(4) = 552

        End If

        'for iGelDemoImage = 2; Demo Gel Image 1b, four organelles...
        If iGelDemoImage = 2 Then
            iGelSequenceMode = 1
            iGelDrawMethod = 1
            Call SetToolbarControlValues()

            iGelNum = 4

            bSegName(1) = False
            cSegName(1) = "1"
            ' Four boxes 208 wide and 79 tall at a 224 stride; the right edge 918 fits inside the
            ' required width of 1155.
            iGelBoxLeft(1) = 38   'X-1 - X-2
            iGelBoxRight(1) = 246
            iGelBoxTop(1) = 534    'Y-1 - Y-2
            iGelBoxBottom(1) = 613

            bSegName(2) = False
            cSegName(2) = "2"
            iGelBoxLeft(2) = 262   'X-1 - X-2
            iGelBoxRight(2) = 470
            iGelBoxTop(2) = 534    'Y-1 - Y-2
            iGelBoxBottom(2) = 613

            bSegName(3) = False
            cSegName(3) = "3"
            iGelBoxLeft(3) = 486   'X-1 - X-2
            iGelBoxRight(3) = 694
            iGelBoxTop(3) = 534    'Y-1 - Y-2
            iGelBoxBottom(3) = 613

            bSegName(4) = False
            cSegName(4) = "4"
            iGelBoxLeft(4) = 710   'X-1 - X-2
            iGelBoxRight(4) = 918
            iGelBoxTop(4) = 534    'Y-1 - Y-2
            iGelBoxBottom(4) = 613

        End If

        'for iGelDemoImage = 3; Demo Gel Image 1c, Rectangular Array of Segment Boxes Example...
        If iGelDemoImage = 3 Then
            iGelSequenceMode = 1
            iGelDrawMethod = 2
            Call SetToolbarControlValues()

            ' A five-column, four-row grid with some cells left out, 78x80 boxes at a 106 column
            ' and 108 row stride. Names are column, middle dot (Chr(183)), row, and
            ' CloneColumn/CloneRow carry the same numbers.
            iGelNum = 15

            bSegName(1) = True
            cSegName(1) = "1" & Chr(183) & "1"
            iGelBoxLeft(1) = 10   'X-1 - X-2
            iGelBoxRight(1) = 88
            iGelBoxTop(1) = 27    'Y-1 - Y-2
            iGelBoxBottom(1) = 107
            iGelBoxCloneColumn(1) = 1
            iGelBoxCloneRow(1) = 1

            bSegName(2) = True
            cSegName(2) = "2" & Chr(183) & "1"
            iGelBoxLeft(2) = 116   'X-1 - X-2
            iGelBoxRight(2) = 194
            iGelBoxTop(2) = 27    'Y-1 - Y-2
            iGelBoxBottom(2) = 107
            iGelBoxCloneColumn(2) = 2
            iGelBoxCloneRow(2) = 1

            bSegName(3) = True
            cSegName(3) = "3" & Chr(183) & "1"
            iGelBoxLeft(3) = 222   'X-1 - X-2
            iGelBoxRight(3) = 300
            iGelBoxTop(3) = 27    'Y-1 - Y-2
            iGelBoxBottom(3) = 107
            iGelBoxCloneColumn(3) = 3
            iGelBoxCloneRow(3) = 1

            bSegName(4) = True
            cSegName(4) = "4" & Chr(183) & "1"
            iGelBoxLeft(4) = 328   'X-1 - X-2
            iGelBoxRight(4) = 406
            iGelBoxTop(4) = 27    'Y-1 - Y-2
            iGelBoxBottom(4) = 107
            iGelBoxCloneColumn(4) = 4
            iGelBoxCloneRow(4) = 1

            bSegName(5) = True
            cSegName(5) = "5" & Chr(183) & "1"
            iGelBoxLeft(5) = 434   'X-1 - X-2
            iGelBoxRight(5) = 512
            iGelBoxTop(5) = 27    'Y-1 - Y-2
            iGelBoxBottom(5) = 107
            iGelBoxCloneColumn(5) = 5
            iGelBoxCloneRow(5) = 1

            bSegName(6) = True
            cSegName(6) = "1" & Chr(183) & "2"
            iGelBoxLeft(6) = 10   'X-1 - X-2
            iGelBoxRight(6) = 88
            iGelBoxTop(6) = 135    'Y-1 - Y-2
            iGelBoxBottom(6) = 215
            iGelBoxCloneColumn(6) = 1
            iGelBoxCloneRow(6) = 2

            bSegName(7) = True
            cSegName(7) = "2" & Chr(183) & "2"
            iGelBoxLeft(7) = 116   'X-1 - X-2
            iGelBoxRight(7) = 194
            iGelBoxTop(7) = 135    'Y-1 - Y-2
            iGelBoxBottom(7) = 215
            iGelBoxCloneColumn(7) = 2
            iGelBoxCloneRow(7) = 2

            bSegName(8) = True
            cSegName(8) = "3" & Chr(183) & "2"
            iGelBoxLeft(8) = 222   'X-1 - X-2
            iGelBoxRight(8) = 300
            iGelBoxTop(8) = 135    'Y-1 - Y-2
            iGelBoxBottom(8) = 215
            iGelBoxCloneColumn(8) = 3
            iGelBoxCloneRow(8) = 2

            bSegName(9) = True
            cSegName(9) = "5" & Chr(183) & "2"
            iGelBoxLeft(9) = 434   'X-1 - X-2
            iGelBoxRight(9) = 512
            iGelBoxTop(9) = 135    'Y-1 - Y-2
            iGelBoxBottom(9) = 215
            iGelBoxCloneColumn(9) = 5
            iGelBoxCloneRow(9) = 2

            bSegName(10) = True
            cSegName(10) = "1" & Chr(183) & "3"
            iGelBoxLeft(10) = 10  'X-1 - X-2
            iGelBoxRight(10) = 88
            iGelBoxTop(10) = 243  'Y-1 - Y-2
            iGelBoxBottom(10) = 323
            iGelBoxCloneColumn(10) = 1
            iGelBoxCloneRow(10) = 3


            bSegName(11) = True
            cSegName(11) = "3" & Chr(183) & "3"
            iGelBoxLeft(11) = 222  'X-1 - X-2
            iGelBoxRight(11) = 300
            iGelBoxTop(11) = 243  'Y-1 - Y-2
            iGelBoxBottom(11) = 323
            iGelBoxCloneColumn(11) = 3
            iGelBoxCloneRow(11) = 3

            bSegName(12) = True
            cSegName(12) = "5" & Chr(183) & "3"
            iGelBoxLeft(12) = 434  'X-1 - X-2
            iGelBoxRight(12) = 512
            iGelBoxTop(12) = 243  'Y-1 - Y-2
            iGelBoxBottom(12) = 323
            iGelBoxCloneColumn(12) = 5
            iGelBoxCloneRow(12) = 3

            bSegName(13) = True
            cSegName(13) = "1" & Chr(183) & "4"
            iGelBoxLeft(13) = 10 'X-1 - X-2
            iGelBoxRight(13) = 88
            iGelBoxTop(13) = 351 'Y-1 - Y-2
            iGelBoxBottom(13) = 431
            iGelBoxCloneColumn(13) = 1
            iGelBoxCloneRow(13) = 4

            bSegName(14) = True
            cSegName(14) = "2" & Chr(183) & "4"
            iGelBoxLeft(14) = 116 'X-1 - X-2
            iGelBoxRight(14) = 194
            iGelBoxTop(14) = 351 'Y-1 - Y-2
            iGelBoxBottom(14) = 431
            iGelBoxCloneColumn(14) = 2
            iGelBoxCloneRow(14) = 4

            bSegName(15) = True
            cSegName(15) = "3" & Chr(183) & "4"
            iGelBoxLeft(15) = 222 'X-1 - X-2
            iGelBoxRight(15) = 300
            iGelBoxTop(15) = 351 'Y-1 - Y-2
            iGelBoxBottom(15) = 431
            iGelBoxCloneColumn(15) = 3
            iGelBoxCloneRow(15) = 4

        End If

        bSkipMouse = True

        Call CreateSegBoxAll()

        bSkipMouse = False

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSShowMeAll"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub


End Class
