' Event handlers and helpers for the XY digitizing form. Manual-add mode and vertical shift mode
' each use their button's current image as their on/off state: every click swaps the image, then
' runs either the enter branch or the leave branch. The form fields below carry label text and
' control states from one click to the next. Three timers blink a demo arrow, auto-scroll the main
' panel and redraw after a resize. On error, each handler sets cLocation and then calls
' GeneralErrorHandler, which can close the form through CloseFormXY.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 when shift mode starts if LabelXYMessageOther was visible, otherwise 0. Leaving
    ''' shift mode uses it to restore that visibility.
    ''' </summary>
    Dim itemp1 As Integer
    Dim itemp2 As Integer
    ''' <summary>
    ''' Set to 1 when shift mode starts if mnuXYExit was enabled, otherwise 0. Leaving shift mode
    ''' re-enables the menus only when it is 1.
    ''' </summary>
    Dim itemp3 As Integer
    ''' <summary>
    ''' xtemp1 and xtemp2 hold the two message label texts from before shift mode, so they can be
    ''' put back afterwards.
    ''' </summary>
    Dim xtemp1 As String
    Dim xtemp2 As String
    ''' <summary>
    ''' Holds the LabelXYMessageOther text from before manual-add mode, so it can be put back when
    ''' that mode ends.
    ''' </summary>
    Dim xtemp As String


#Region " Button and Menu Click Subroutines "

    ''' <summary>
    ''' Toggles manual (x,y) entry. The image swap on the next line decides the branch: ImageAddStop
    ''' means entering the mode, ImageAdd means leaving it.
    ''' </summary>
    Private Sub ButtonXYAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYAdd.Click
        On Error GoTo ErrorHandler
        If ButtonXYAdd.Image Is ImageAdd.Image Then ButtonXYAdd.Image = ImageAddStop.Image Else ButtonXYAdd.Image = ImageAdd.Image
        If ButtonXYAdd.Image Is ImageAddStop.Image Then
            xtemp = LabelXYMessageOther.Text
            ToolTipXY.SetToolTip(ButtonXYAdd, "Stop Add (x,y) data manually")
            ButtonXYDigitize.Enabled = False
            ButtonXYErase.Enabled = False
            tbrXYPauseAutomaticDigitizing.Enabled = False
            tbrXYDeletePoint.Enabled = False
            DSIconDisable()
            XYMenuOff()
            mnuXYOptions.Enabled = True
            If LinepbXYIMHoriz.Visible = False Then
                LinepbXYIMHoriz.Visible = True
                LinepbXYIMVert.Visible = True
            End If
            ' Folds the pending offsets iTXA and iTYA into iXA and iYA and zeroes them, so the
            ' view position and the saved iTXA3/iTYA3 both start from one combined origin.
            iXA = iXA + iTXA
            iYA = iYA + iTYA
            iTXA = 0
            iTYA = 0
            imVX = iXA + iTXA
            imVY = iYA + iTYA
            IMView2()
            iTXA3 = iXA
            iTYA3 = iYA
            mnuXYDelete.Enabled = True
            tbrXYDeletePoint.Enabled = True
            iCountXY4 = 0
            LinepbXYPBVert.Visible = True
            LinepbXYPBHoriz.Visible = True
            PBShowCrosshair3()
            ' Scan mode 4 is forced while adding by hand. The previous mode is kept in
            ' iTempScanModeType and restored on exit.
            iTempScanModeType = iXYScanModeType
            iXYScanModeType = 4

            ' bLogFlag makes sure the limits are logged only once per entry. Scale types 2 and 4
            ' take the natural log of the y limits, and types 3 and 4 take it for the x limits.
            ' For example, a y limit of 100 becomes about 4.605.
            If bLogFlag = False Then
                If iXYScaleType = 2 Or iXYScaleType = 4 Then
                    sYValYmin = Math.Log(sYValYmin)
                    sYValYmax = Math.Log(sYValYmax)
                End If
                If iXYScaleType = 3 Or iXYScaleType = 4 Then
                    sXValXmin = Math.Log(sXValXmin)
                    sXValXmax = Math.Log(sXValXmax)
                End If
                bLogFlag = True
            End If

            DSDigManual()
        End If

        If ButtonXYAdd.Image Is ImageAdd.Image Then

            ' Reverses the log step with Math.Exp, so 4.605 returns to about 100. Math.Log of zero
            ' gives negative infinity, which Math.Exp turns back into zero.
            If bLogFlag = True Then
                If iXYScaleType = 2 Or iXYScaleType = 4 Then
                    sYValYmin = Math.Exp(sYValYmin)
                    sYValYmax = Math.Exp(sYValYmax)
                End If
                If iXYScaleType = 3 Or iXYScaleType = 4 Then
                    sXValXmin = Math.Exp(sXValXmin)
                    sXValXmax = Math.Exp(sXValXmax)
                End If
                bLogFlag = False
            End If

            iCountXY8 = 1
            Application.DoEvents()
            iXYScanModeType = iTempScanModeType
            iTempScanModeType = 0
            PanelXYMessageMain.Visible = True
            PanelXYCurrentValues.Visible = False
            ToolTipXY.SetToolTip(ButtonXYAdd, "Add (x,y) data manually")
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Enabled = True
            tbrXYPauseAutomaticDigitizing.Enabled = True
            tbrXYDeletePoint.Enabled = True
            LabelXYMessageOther.Text = xtemp
            LabelXYMessageOther.Visible = False
            If ButtonXYDigitize.Text = "Digitize" Then DSIconEnable()
            iCountXY8 = 0
            XYMenuOn()
            ButtonXYErase.Enabled = True
            ButtonXYAdd.Enabled = True
            PBLocateEraser()
            ' Moves the Add button into the Erase button's container. When points exist, Add sits
            ' 10 pixels left of Erase: with Erase at Left 300 and Add 80 wide, Add's X is 300 - 80
            ' - 10 = 210. With no points, Add takes Erase's place.
            ButtonXYAdd.Parent = ButtonXYErase.Parent
            If iXYNum > 0 Then
                ButtonXYErase.Visible = True
                If iXYScanModeType <> 5 Then tbrXYShift.Enabled = True
                ButtonXYAdd.Location = New Point(ButtonXYErase.Left - ButtonXYAdd.Width - 10, ButtonXYErase.Top)
                ' Child index 0 is the front of the z-order, so BringToFront is called only when
                ' the control is not already on top.
                If ButtonXYErase.Parent.Controls.GetChildIndex(ButtonXYErase) <> 0 Then ButtonXYErase.BringToFront()
                PanelXYMain.Focus()
            Else
                ButtonXYAdd.Location = ButtonXYErase.Location
            End If
            ButtonXYAdd.Visible = True
            If ButtonXYAdd.Parent.Controls.GetChildIndex(ButtonXYAdd) <> 0 Then ButtonXYAdd.BringToFront()
        End If

        PanelXYMain.Focus()
        Exit Sub

ErrorHandler:
        cLocation = "formXY: ButtonXYAdd_Click"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' Toggles vertical shift mode. An active erase mode is ended first by calling its click
    ''' handler directly.
    ''' </summary>
    Private Sub tbrXYShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrXYShift.Click
        On Error GoTo ErrorHandler
        If ButtonXYErase.Image Is ImageEraseStop.Image Then ButtonXYErase_Click(Nothing, EventArgs.Empty)

        ' The empty-data check applies only when starting the mode. With no points, leaving shift
        ' mode still works.
        If iXYNum = 0 And tbrXYShift.Image Is ImageShift.Image Then
            MessageBox.Show("No digitized data points currently in memory.", "No Data Points", MessageBoxButtons.OK, MessageBoxIcon.Information)
            PanelXYMain.Focus()
            Exit Sub
        End If

        If tbrXYShift.Image Is ImageShift.Image Then tbrXYShift.Image = ImageShiftStop.Image Else tbrXYShift.Image = ImageShift.Image
        If tbrXYShift.Image Is ImageShiftStop.Image Then
            xtemp1 = LabelXYMessageMain.Text
            xtemp2 = LabelXYMessageOther.Text
            tbrXYShift.ToolTipText = "Stop Shift Data Vertically"
            ' Left at -100, the shift box is off-screen until it is moved over the points.
            ShapeShiftBox.Left = -100
            ShapeShiftBox.Visible = True
            ButtonXYDigitize.Enabled = False
            ButtonXYErase.Visible = False
            ButtonXYAdd.Enabled = False
            tbrXYPauseAutomaticDigitizing.Enabled = False
            tbrXYDeletePoint.Enabled = False
            ' Menu state and label visibility are recorded before XYMenuOff and the label changes
            ' below overwrite them.
            If mnuXYExit.Enabled = False Then itemp3 = 0
            If mnuXYExit.Enabled = True Then itemp3 = 1
            If LabelXYMessageOther.Visible = False Then itemp1 = 0
            If LabelXYMessageOther.Visible = True Then itemp1 = 1

            LabelXYMessageMain.Text = "Move the Shift Data Box Over the Points to Shift." & vbCrLf & "Left Mouse Button to Shift Down" & vbCrLf & "Right Mouse Button to Shift Up" & vbCrLf & "(Press Esc to Exit Shift Data Mode)"
            LabelXYMessageOther.Text = "Move the Shift Data Box Over the Points to Shift." & vbCrLf & "Left Mouse Button to Shift Down" & vbCrLf & "Right Mouse Button to Shift Up" & vbCrLf & "(Press Esc to Exit Shift Data Mode)"
            LabelXYMessageOther.Visible = True
            DSIconDisable()
            XYMenuOff()
            mnuXYOptions.Enabled = True
        End If

        If tbrXYShift.Image Is ImageShift.Image Then
            tbrXYShift.ToolTipText = "Shift Data Vertically"
            ShapeShiftBox.Visible = False
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Visible = True
            ButtonXYAdd.Enabled = True
            tbrXYPauseAutomaticDigitizing.Enabled = True
            tbrXYDeletePoint.Enabled = True
            LabelXYMessageMain.Text = xtemp1
            LabelXYMessageOther.Text = xtemp2
            If itemp1 = 0 Then LabelXYMessageOther.Visible = False
            If itemp1 = 1 Then LabelXYMessageOther.Visible = True
            If ButtonXYDigitize.Text = "Digitize" Then DSIconEnable()
            ' Menus are turned off first and then back on only if mnuXYExit was enabled when the
            ' mode began, so the earlier menu state is restored.
            XYMenuOff()
            If itemp3 = 1 Then XYMenuOn()
        End If

        PanelXYMain.Focus()
        Exit Sub

ErrorHandler:
        cLocation = "formXY: tbrXYShift_Click"
        GeneralErrorHandler()
    End Sub

#End Region


    ''' <summary>
    ''' Acts only in scan mode 2 with dashed method 1, after a right-button press (iMouseButton 2),
    ''' while IconULim is visible and right of the left edge. It then toggles iPauseFlag between 0
    ''' and 1. Going from paused (1) to running first sets iCountXY8 to 1, and DSDigPause then acts
    ''' on the new flag.
    ''' </summary>
    Private Sub PictureBoxXYMain_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxXYMain.MouseUp
        If iXYScanModeType = 2 And iXYDashedMethod = 1 And iMouseButton = 2 And IconULim.Left > 0 And IconULim.Visible = True Then
            If iPauseFlag = 1 Then iCountXY8 = 1
            If iPauseFlag = 0 Then iPauseFlag = 1 Else iPauseFlag = 0
            DSDigPause()
            iVSDum = 0
        End If
    End Sub

    ''' <summary>
    ''' Blinks the demo arrow on each tick while pbSender refers to a control, and hides it when
    ''' pbSender is Nothing.
    ''' </summary>
    Private Sub TimerDemoXY_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDemoXY.Tick
        If pbSender Is Nothing Then ImageDemoArrow.Visible = False
        If pbSender IsNot Nothing Then
            ImageDemoArrow.Visible = Not ImageDemoArrow.Visible
            If ImageDemoArrow.Parent.Controls.GetChildIndex(ImageDemoArrow) <> 0 Then ImageDemoArrow.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' iScrollDirection 1 and 2 lower and raise the horizontal scroll value, 3 and 4 do the same
    ''' vertically, and 0 stops the timer. Each step is clamped to the scroll range: value 5 with
    ''' step 20 and minimum 0 gives -15, so the value is set to 0.
    ''' </summary>
    Private Sub TimerScrollXY_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScrollXY.Tick
        If iScrollDirection = 0 Then
            TimerScrollXY.Enabled = False
        Else
            If iScrollDirection = 1 Then
                If PanelXYMain.HorizontalScroll.Value - iScrollStepHorizontal >= PanelXYMain.HorizontalScroll.Minimum Then
                    PanelXYMain.HorizontalScroll.Value -= iScrollStepHorizontal
                Else
                    PanelXYMain.HorizontalScroll.Value = PanelXYMain.HorizontalScroll.Minimum
                End If
            End If
            If iScrollDirection = 2 Then
                If PanelXYMain.HorizontalScroll.Value + iScrollStepHorizontal <= PanelXYMain.HorizontalScroll.Maximum Then
                    PanelXYMain.HorizontalScroll.Value += iScrollStepHorizontal
                Else
                    PanelXYMain.HorizontalScroll.Value = PanelXYMain.HorizontalScroll.Maximum
                End If
            End If
            If iScrollDirection = 3 Then
                If PanelXYMain.VerticalScroll.Value - iScrollStepVertical >= PanelXYMain.VerticalScroll.Minimum Then
                    PanelXYMain.VerticalScroll.Value -= iScrollStepVertical
                Else
                    PanelXYMain.VerticalScroll.Value = PanelXYMain.VerticalScroll.Minimum
                End If
            End If
            If iScrollDirection = 4 Then
                If PanelXYMain.VerticalScroll.Value + iScrollStepVertical <= PanelXYMain.VerticalScroll.Maximum Then
                    PanelXYMain.VerticalScroll.Value += iScrollStepVertical
                Else
                    PanelXYMain.VerticalScroll.Value = PanelXYMain.VerticalScroll.Maximum
                End If
            End If
            ' Shifts pbSender by how far the panel has scrolled since the
            ' iScrollHorizontal/iScrollVertical baseline. With ptScrollIconLocation.X 100, scroll
            ' value 60 and baseline 40, X becomes 120. pbSender must be set whenever the direction
            ' is non-zero.
            pbSender.Location = New Point(ptScrollIconLocation.X + (PanelXYMain.HorizontalScroll.Value - iScrollHorizontal), ptScrollIconLocation.Y + (PanelXYMain.VerticalScroll.Value - iScrollVertical))
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself first, then rebuilds the layout and redraws only if the
    ''' size differs from the last recorded one. It then stores the new size so the same size does
    ''' not trigger a redraw again.
    ''' </summary>
    Private Sub TimerMemoryXY_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMemoryXY.Tick
        TimerMemoryXY.Enabled = False
        If Me.Width <> iResizeWidth Or Me.Height <> iResizeHeight Then
            PictureBoxXYMain.Visible = False
            PBSetIconLayout()
            PBDrawMain()
            iResizeWidth = Me.Width
            iResizeHeight = Me.Height
        End If
    End Sub

    ''' <summary>
    ''' Converts to Single, returning 0 for non-numeric input ("1.5" gives 1.5, "abc" gives 0). If
    ''' the conversion raises an error, it shows a message and returns the default value 0.
    ''' </summary>
    Private Function myCSng(ByVal myNumber As Object) As Single
        On Error GoTo ErrorHandler

        If IsNumeric(myNumber) Then myCSng = CSng(myNumber) Else Return (0)
        Exit Function

ErrorHandler:
        Dim myCSngReturn As Single
        If Err.Number Then
            cMessage = "A single precision conversion problem of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                        "occurred in module... " & vbCrLf & _
                        "   'formXY: myCSng'" & vbCrLf & vbCrLf & vbCrLf & _
                        "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                        "Example Software, Inc." & vbCrLf & _
                        "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & _
                        "E-mail: support@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
        Return (myCSngReturn)                   '  return to calling statement
    End Function

    ''' <summary>
    ''' Tests the range through CSng first; values outside it, such as 3e9, give 0. In range, the
    ''' implicit Object-to-Integer assignment rounds half to even, so "6.5" gives 6 and "7.5" gives
    ''' 8. Non-numeric input gives 0.
    ''' </summary>
    Private Function myCInt(ByVal myNumber As Object) As Integer
        On Error GoTo ErrorHandler
        If IsNumeric(myNumber) Then
            If CSng(myNumber) > -2147483648 And CSng(myNumber) < 2147483648 Then
                myCInt = myNumber
            Else
                myCInt = 0
            End If
        Else
            Return (0)
        End If
        Exit Function


ErrorHandler:
        Dim myCIntReturn As Integer
        If Err.Number Then
            cMessage = "An integer conversion problem of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                        "occurred in module... " & vbCrLf & _
                        "   'formXY: myCInt'" & vbCrLf & vbCrLf & vbCrLf & _
                        "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                        "Example Software, Inc." & vbCrLf & _
                        "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & _
                        "E-mail: support@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
        Return (myCIntReturn)                   '  return to calling statement
    End Function

#Region "Other Subroutines"

    ''' <summary>
    ''' Restores each saved option only when its temporary copy is non-zero and the scan mode value
    ''' is one the option applies to. Scale type is restored only for mode value 5.
    ''' </summary>
    Private Sub CloseFormXY()
        On Error GoTo ErrorHandler

        'Changed for remember settings option.
        If (iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6) And iXYPointMethodTemp <> 0 Then iXYPointMethod = iXYPointMethodTemp
        If (iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6) And iXYLineAlgorithmTemp <> 0 Then iXYLineAlgorithm = iXYLineAlgorithmTemp
        If (iXYScanModeValue = 3 Or iXYScanModeValue = 6) And iXYLineSideTemp <> 0 Then iXYLineSide = iXYLineSideTemp
        If (iXYScanModeValue = 3 Or iXYScanModeValue = 6) And iXYLineDirectionTemp <> 0 Then iXYLineDirection = iXYLineDirectionTemp
        If iXYScanModeValue = 5 And iXYScaleTypeTemp <> 0 Then iXYScaleType = iXYScaleTypeTemp


        If cDigMode = "D" And iXYColorType <> 4 Then ' This is for when the cancel button is selected.
            If iXYImageColorType <> 0 Then iXYColorType = iXYImageColorType Else iXYColorType = 1
        End If

        Me.Cursor = Cursors.Default
        Call CheckWindowSize()
        ' bSkipSub and iLocalExit are set before Close so code that runs during closing can tell
        ' this is a local exit.
        bSkipSub = True
        iLocalExit = 1
        Close()
        ' After this form closes, formMain gets back its saved position and size. Its window state
        ' is changed only if the saved iWindowState differs: 0 is Normal, 1 is Minimized, 2 is
        ' Maximized.
        formMain.Left = iWindowLeft
        formMain.Top = iWindowTop
        formMain.Width = iWindowWidth
        formMain.Height = iWindowHeight
        Application.DoEvents()
        formMain.Visible = True
        formMain.Refresh()
        If iWindowState <> iWindowStateFormMain Then
            If iWindowState = 0 Then formMain.WindowState = FormWindowState.Normal
            If iWindowState = 1 Then formMain.WindowState = FormWindowState.Minimized
            If iWindowState = 2 Then formMain.WindowState = FormWindowState.Maximized
        End If
        Exit Sub


ErrorHandler:
        cLocation = "formXY: CloseFormXY"
        GeneralErrorHandler()
    End Sub

#Region "Resize and Change Layout"

    ''' <summary>
    ''' Divides each font size by a DPI ratio, using sSystemGridDpiRatio for the two grids and
    ''' sSystemDpiRatio for the rest. A 12 point font at ratio 1.25 becomes 9.6 points. A second
    ''' call would divide again and leave 7.68.
    ''' </summary>
    Private Sub AdjustFontsDpi()
        On Error GoTo ErrorHandler

        ''Scaling Fonts to Account for DPI
        GridXYSetup.Font = New Font(GridXYSetup.Font.Name, GridXYSetup.Font.Size / sSystemGridDpiRatio, GridXYSetup.Font.Style) 'May 2013
        GridXYData.Font = New Font(GridXYData.Font.Name, GridXYData.Font.Size / sSystemGridDpiRatio, GridXYData.Font.Style) 'May 2013
        LabelXYCurrentTitleStatus.Font = New Font(LabelXYCurrentTitleStatus.Font.Name, LabelXYCurrentTitleStatus.Font.Size / sSystemDpiRatio, LabelXYCurrentTitleStatus.Font.Style)
        LabelXYCurrentStatus.Font = New Font(LabelXYCurrentStatus.Font.Name, LabelXYCurrentStatus.Font.Size / sSystemDpiRatio, LabelXYCurrentStatus.Font.Style) 'May 2013
        LabelXYMessageOther.Font = New Font(LabelXYMessageOther.Font.Name, LabelXYMessageOther.Font.Size / sSystemDpiRatio, LabelXYMessageOther.Font.Style) 'May 2013
        LabelXYCurrentTitleN.Font = New Font(LabelXYCurrentTitleN.Font.Name, LabelXYCurrentTitleN.Font.Size / sSystemDpiRatio, LabelXYCurrentTitleN.Font.Style)
        LabelXYCurrentTitleX.Font = New Font(LabelXYCurrentTitleX.Font.Name, LabelXYCurrentTitleX.Font.Size / sSystemDpiRatio, LabelXYCurrentTitleX.Font.Style) 'May 2013
        LabelXYCurrentTitleY.Font = New Font(LabelXYCurrentTitleY.Font.Name, LabelXYCurrentTitleY.Font.Size / sSystemDpiRatio, LabelXYCurrentTitleY.Font.Style) 'May 2013
        LabelXYCurrentN.Font = New Font(LabelXYCurrentN.Font.Name, LabelXYCurrentN.Font.Size / sSystemDpiRatio, LabelXYCurrentN.Font.Style)
        LabelXYCurrentX.Font = New Font(LabelXYCurrentX.Font.Name, LabelXYCurrentX.Font.Size / sSystemDpiRatio, LabelXYCurrentX.Font.Style) 'May 2013
        LabelXYCurrentY.Font = New Font(LabelXYCurrentY.Font.Name, LabelXYCurrentY.Font.Size / sSystemDpiRatio, LabelXYCurrentY.Font.Style) 'May 2013
        LabelXYCrosshairCoor.Font = New Font(LabelXYCrosshairCoor.Font.Name, LabelXYCrosshairCoor.Font.Size / sSystemDpiRatio, LabelXYCrosshairCoor.Font.Style)
        LabelXYCrosshairColor.Font = New Font(LabelXYCrosshairColor.Font.Name, LabelXYCrosshairColor.Font.Size / sSystemDpiRatio, LabelXYCrosshairColor.Font.Style)
        LabelXYMessageMain.Font = New Font(LabelXYMessageMain.Font.Name, LabelXYMessageMain.Font.Size / sSystemDpiRatio, LabelXYMessageMain.Font.Style) 'May 2013
        ButtonXYDigitize.Font = New Font(ButtonXYDigitize.Font.Name, ButtonXYDigitize.Font.Size / sSystemDpiRatio, ButtonXYDigitize.Font.Style) 'May 2013
        Exit Sub

ErrorHandler:
        cLocation = "formXY: AdjustFontsDpi"
        GeneralErrorHandler()
    End Sub

#End Region


#Region "Error Handling Subroutines"

    ''' <summary>
    ''' Callers must set cLocation first, because it supplies both the failing routine's name in the
    ''' message and the dialog caption. Cursor, auto-exit flag, Digitize button and menus are reset
    ''' before the dialog so the form stays usable.
    ''' </summary>
    Private Sub GeneralErrorHandler()
        Me.Cursor = Cursors.Default
        iAutoExitFlag = 0
        ButtonXYDigitize.Enabled = True
        XYMenuOn()
        If Err.Number Then
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                        "occurred in module... " & vbCrLf & _
                        "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & _
                        "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                        "Example Software, Inc." & vbCrLf & _
                        "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & _
                        "E-mail: support@vendor.example"
            ' MessageBox.Show returns DialogResult.Cancel, value 2, when Cancel is chosen, and
            ' that closes the form. Retry returns to the calling handler, which then ends.
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            Err.Clear()
            If iMessageButton = 2 Then
                If iMessageButton = 2 Then
                    CloseFormXY()
                Else
                    Exit Sub
                End If
            Else
            End If
        End If
    End Sub

#End Region

#End Region

End Class
