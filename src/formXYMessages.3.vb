' Turns one shared message form into one of many dialogs, picked by the page name held in
' cMessagePage. Each recognised name sets the window icon and title, moves that page's own panel
' to the form's top-left corner, makes it visible, and binds the Enter and Escape keys through
' AcceptButton and CancelButton. Several pages first fill labels, radio buttons or text from
' shared fields such as sThetaDegrees, iXYNum, iGraphScaleType or iDownload. The two tilt pages
' also draw a preview into a new bitmap on PictureBoxXYTilt. An unknown name closes the form
' through CloseFormXYMessages, and any runtime error goes to GeneralErrorHandler with the method's
' name stored in cLocation.
Imports System.Drawing.Drawing2D

Partial Public Class formXYMessages
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller must set cMessagePage and any fields the chosen page reads before this runs; at
    ''' most one Case matches, and bFound records whether one did.
    ''' </summary>
    Private Sub ShowXYMessage()
        ' A runtime error anywhere below jumps straight to ErrorHandler and skips the rest of the
        ' current case, so its panel may never be made visible.
        On Error GoTo ErrorHandler
        Dim pLocation As Point
        Dim bFound As Boolean = False
        Dim cText As String
        Dim cMessagePageLocal As String
        ' The page name is read once into a local, so the Select and the bFound check both work
        ' from the same value.
        cMessagePageLocal = cMessagePage
        Select Case cMessagePageLocal
            Case "XYSetColors"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Set Screen Colors"
                ' Every page places its panel at 0,0 so that it starts at the origin of the form's
                ' client area; the form's own size is not changed here.
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYSetColors.Location = pLocation
                ' SetXYSetColors runs before the panel is made visible, so the panel appears with
                ' whatever that call sets already in place.
                SetXYSetColors()
                PanelXYSetColors.Visible = True
                Me.AcceptButton = ButtonXYSetColorsOK
                ' With the same button as AcceptButton and CancelButton, Enter and Escape both
                ' press Done/OK on this page.
                Me.CancelButton = ButtonXYSetColorsOK
                bFound = True
            Case "XYSlideIcons"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Slide Setup Icons"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYSlideIcons.Location = pLocation
                PanelXYSlideIcons.Visible = True
                Me.AcceptButton = ButtonXYSlideIconsDone
                Me.CancelButton = ButtonXYSlideIconsDone
                bFound = True
            Case "XYBeginEnd"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Begin/End Vertical Axis Warning"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYBeginEnd.Location = pLocation
                Me.AcceptButton = ButtonXYBeginEndReturn
                ' Here Enter presses Return and Escape presses Ignore, so the two keys lead to
                ' different outcomes.
                Me.CancelButton = ButtonXYBeginEndIgnore
                PanelXYBeginEnd.Visible = True
                bFound = True
            Case "XYTilt"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Tilt Correction"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYTilt.Location = pLocation
                Me.AcceptButton = ButtonXYTiltCorrect
                Me.CancelButton = ButtonXYTiltReturn
                ' The tilt colour and wording come from three bands of the absolute angle: below 3
                ' is navy, 3 to 45 inclusive is maroon, and above 45 is red. Only one band can
                ' match, so exactly one of the three blocks below runs.
                If (Math.Abs(sThetaDegrees) < 3) Then
                    LabelXYTilt3.ForeColor = Color.Navy
                    LabelXYTilt4.ForeColor = Color.Navy
                    xyTiltPen.Color = Color.Navy
                    ' The angle shown is the negation of sThetaDegrees with two decimals, so
                    ' sThetaDegrees = -2.5 falls in the navy band and displays "2.50 degrees".
                    LabelXYTilt3.Text = CStr((-1 * sThetaDegrees).ToString("0.00")) & " degrees"
                    ' iXYDemoImage picks the wording: 0 gives the single line, and any positive
                    ' value adds a second line below it.
                    If (iXYDemoImage = 0) Then
                        LabelXYTilt4.Text = "UN-SCAN-IT will correct for tilted graphs"
                    End If
                    If (iXYDemoImage > 0) Then
                        LabelXYTilt4.Text = "UN-SCAN-IT will correct for tilted graphs" & vbCrLf & "(graphs are rarely scanned perfectly straight)"
                    End If
                End If
                ' For example, sThetaDegrees = 10 has an absolute value of 10, which falls in this
                ' band, so the label shows "-10.00 degrees" in maroon.
                If (Math.Abs(sThetaDegrees) >= 3 And Math.Abs(sThetaDegrees) <= 45) Then
                    LabelXYTilt3.ForeColor = Color.Maroon
                    LabelXYTilt4.ForeColor = Color.Maroon
                    xyTiltPen.Color = Color.Maroon
                    LabelXYTilt3.Text = CStr((-1 * sThetaDegrees).ToString("0.00")) & " degrees"
                    ' The font is rebuilt at 9 points and then divided by sSystemDpiRatio, so a
                    ' ratio of 1.25 gives 9 / 1.25 = 7.2 points; starting again from 9 each time
                    ' stops repeated calls from shrinking it further.
                    LabelXYTilt4.Font = New Font("Microsoft Sans Serif", 9.0!)
                    If (sSystemDpiRatio <> 1.0!) Then LabelXYTilt4.Font = New System.Drawing.Font(LabelXYTilt4.Font.Name, LabelXYTilt4.Font.Size / sSystemDpiRatio, LabelXYTilt4.Font.Style)
                    LabelXYTilt4.Text = "Caution!" & vbCrLf & "Although UN-SCAN-IT can correct for tilted graphs..." & vbCrLf & "Large tilt angles may result in possible data distortion."
                End If
                ' Values above 45 get the red warning, which tells the user that the X axis should
                ' be horizontal.
                If (Math.Abs(sThetaDegrees) > 45) Then
                    LabelXYTilt3.ForeColor = Color.Red
                    LabelXYTilt4.ForeColor = Color.Red
                    xyTiltPen.Color = Color.Red
                    LabelXYTilt3.Text = CStr((-1 * sThetaDegrees).ToString("0.00")) & " degrees"
                    LabelXYTilt4.Font = New Font("Microsoft Sans Serif", 9.0!)
                    If (sSystemDpiRatio <> 1.0!) Then LabelXYTilt4.Font = New System.Drawing.Font(LabelXYTilt4.Font.Name, LabelXYTilt4.Font.Size / sSystemDpiRatio, LabelXYTilt4.Font.Style)
                    LabelXYTilt4.Text = "Warning! " & vbCrLf & "Tilt Angle is extemely large!" & vbCrLf & "The X Axis should be horizontal (not vertical)."
                End If
                ' Centres the angle label across the picture box, less 10 pixels, 50 pixels from
                ' the top; with a 301-wide box and a 100-wide label, (301-100)/2 = 100.5, CInt
                ' rounds half to even giving 100, so X = 90.
                LabelXYTilt3.Location = New Point(CInt((PictureBoxXYTilt.Width - LabelXYTilt3.Width) / 2) - 10, 50)
                ' A new bitmap the size of the client area is made each time the page is shown, so
                ' nothing from an earlier preview carries over.
                bmpXYTilt = New Bitmap(PictureBoxXYTilt.ClientSize.Width, PictureBoxXYTilt.ClientSize.Height)
                gphXYTilt = Graphics.FromImage(bmpXYTilt)
                gphXYTilt.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                gphXYTilt.Clear(PictureBoxXYTilt.BackColor)
                ' The bitmap is attached to the picture box before drawing, and later drawing
                ' through gphXYTilt changes that same bitmap, which the Refresh below then paints.
                PictureBoxXYTilt.Image = bmpXYTilt
                ' The picture box's background image is stretched over the whole client area as
                ' the base layer under the tilt line.
                gphXYTilt.DrawImage(PictureBoxXYTilt.BackgroundImage, 0, 0, PictureBoxXYTilt.ClientSize.Width, PictureBoxXYTilt.ClientSize.Height)
                ' Draws a 150-pixel line from (150,150) at angle sThetaRadians; for 0.1 radians
                ' the end is 150+CInt(149.25)=299 across and 150+CInt(14.97)=165 down. Screen Y
                ' grows downward, so a positive angle slopes down to the right.
                gphXYTilt.DrawLine(xyTiltPen, 150, 150, 150 + CInt(150 * Math.Cos(sThetaRadians)), 150 + CInt(150 * Math.Sin(sThetaRadians)))
                ' Subtracting the icon's hot-spot offset puts the hot spot, not the icon's corner,
                ' exactly on the line's start point; the Xmax icon below uses the same idea at the
                ' line's end.
                gphXYTilt.DrawImage(My.Resources.xySetupIconXmin, 150 - ptHotSpotIconXmin.X, 150 - ptHotSpotIconXmin.Y, My.Resources.xySetupIconXmin.Width, My.Resources.xySetupIconXmin.Height)
                gphXYTilt.DrawImage(My.Resources.xySetupIconXmax, 150 + CInt(150 * Math.Cos(sThetaRadians)) - ptHotSpotIconXmax.X, 150 + CInt(150 * Math.Sin(sThetaRadians)) - ptHotSpotIconXmax.Y, My.Resources.xySetupIconXmax.Width, My.Resources.xySetupIconXmax.Height)
                ' Refresh forces an immediate repaint so the finished preview shows as soon as the
                ' panel becomes visible.
                PictureBoxXYTilt.Refresh()
                PanelXYTilt.Visible = True
                bFound = True
            Case "XYTiltPolar"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Polar Tilt Correction"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYTilt.Location = pLocation
                Me.AcceptButton = ButtonXYTiltCorrect
                Me.CancelButton = ButtonXYTiltReturn
                ' The polar page reuses PanelXYTilt and its buttons, but the explanation text is
                ' replaced before the angle is checked.
                LabelXYTilt2.Text = "The Input Theta vs. Measured Theta values indicate the graph is tilted at an angle of..."
                ' The colours, angle text and warning are set only when sPolarVar(12) is 1;
                ' otherwise LabelXYTilt3 and xyTiltPen keep whatever values they had before.
                If (sPolarVar(12) = 1) Then
                    If (Math.Abs(sThetaDegrees) < 3) Then
                        LabelXYTilt3.ForeColor = Color.Navy
                        LabelXYTilt4.ForeColor = Color.Navy
                        xyTiltPen.Color = Color.Navy
                        ' iXYAngleUnits picks the unit: 1 shows the negated degrees and 2 the
                        ' negated radians, both with two decimals; the band is still chosen from
                        ' degrees in either case.
                        If (iXYAngleUnits = 1) Then LabelXYTilt3.Text = CStr((-1 * sThetaDegrees).ToString("0.00")) & " degrees"
                        If (iXYAngleUnits = 2) Then LabelXYTilt3.Text = CStr((-1 * sThetaRadians).ToString("0.00")) & " radians"
                        If (iXYDemoImage = 0) Then LabelXYTilt4.Text = "UN-SCAN-IT will correct for tilted graphs"
                        If (iXYDemoImage > 0) Then LabelXYTilt4.Text = "UN-SCAN-IT will correct for tilted graphs" & vbCrLf & "(graphs are rarely scanned perfectly straight)"
                    End If
                    If (Math.Abs(sThetaDegrees) >= 3 And Math.Abs(sThetaDegrees) <= 45) Then
                        LabelXYTilt3.ForeColor = Color.Maroon
                        LabelXYTilt4.ForeColor = Color.Maroon
                        xyTiltPen.Color = Color.Maroon
                        If (iXYAngleUnits = 1) Then LabelXYTilt3.Text = CStr((-1 * sThetaDegrees).ToString("0.00")) & " degrees"
                        If (iXYAngleUnits = 2) Then LabelXYTilt3.Text = CStr((-1 * sThetaRadians).ToString("0.00")) & " radians"
                        LabelXYTilt4.Font = New Font("Microsoft Sans Serif", 9.0!)
                        If (sSystemDpiRatio <> 1.0!) Then LabelXYTilt4.Font = New System.Drawing.Font(LabelXYTilt4.Font.Name, LabelXYTilt4.Font.Size / sSystemDpiRatio, LabelXYTilt4.Font.Style)
                        LabelXYTilt4.Text = "Caution!" & vbCrLf & "Although UN-SCAN-IT can correct for tilted graphs..." & vbCrLf & "Large tilt angles may result in possible data distortion."
                    End If
                    If (Math.Abs(sThetaDegrees) > 45) Then
                        LabelXYTilt3.ForeColor = Color.Red
                        LabelXYTilt4.ForeColor = Color.Red
                        xyTiltPen.Color = Color.Red
                        If (iXYAngleUnits = 1) Then LabelXYTilt3.Text = CStr((-1 * sThetaDegrees).ToString("0.00")) & " degrees"
                        If (iXYAngleUnits = 2) Then LabelXYTilt3.Text = CStr((-1 * sThetaRadians).ToString("0.00")) & " radians"
                        LabelXYTilt4.Font = New Font("Microsoft Sans Serif", 9.0!)
                        If (sSystemDpiRatio <> 1.0!) Then LabelXYTilt4.Font = New System.Drawing.Font(LabelXYTilt4.Font.Name, LabelXYTilt4.Font.Size / sSystemDpiRatio, LabelXYTilt4.Font.Style)
                        LabelXYTilt4.Text = "Warning! " & vbCrLf & "Tilt Angle is extemely large!" & vbCrLf & "There was a probable error during the Setup Icon process."
                    End If
                End If
                ' When sPolarVar(12) is 2, the tilt cannot be worked out, so the explanation is
                ' swapped for a smaller two-line notice at 8 points divided by the DPI ratio, with
                ' its height set to 40.
                If (sPolarVar(12) = 2) Then
                    LabelXYTilt2.Font = New Font("Microsoft Sans Serif", 8.0!)
                    If (sSystemDpiRatio <> 1.0!) Then LabelXYTilt2.Font = New System.Drawing.Font(LabelXYTilt2.Font.Name, LabelXYTilt2.Font.Size / sSystemDpiRatio, LabelXYTilt2.Font.Style)
                    LabelXYTilt2.Height = 40
                    LabelXYTilt2.Text = "Unable to determine if graph is tilted based on Icon " & Chr(216) & " values. Make sure original graph was scanned straight." & vbCrLf & "(Tilt will be assumed as zero)"
                    ' Correct is disabled and Ignore is renamed "Zero Tilt", so the only ways out
                    ' are accepting zero tilt or Return; neither change is undone within this
                    ' method.
                    ButtonXYTiltCorrect.Enabled = False
                    ButtonXYTiltIgnore.Text = "Zero Tilt"
                End If
                LabelXYTilt3.Location = New Point(CInt((PictureBoxXYTilt.Width - LabelXYTilt3.Width) / 2) - 10, 50)
                bmpXYTilt = New Bitmap(PictureBoxXYTilt.ClientSize.Width, PictureBoxXYTilt.ClientSize.Height)
                gphXYTilt = Graphics.FromImage(bmpXYTilt)
                gphXYTilt.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                gphXYTilt.Clear(PictureBoxXYTilt.BackColor)
                PictureBoxXYTilt.Image = bmpXYTilt
                ' In degree mode the background image is drawn as the reference; in radian mode a
                ' flat 150-pixel line from (150,150) to (300,150) marks zero angle instead.
                If (iXYAngleUnits = 1) Then gphXYTilt.DrawImage(PictureBoxXYTilt.BackgroundImage, 0, 0, PictureBoxXYTilt.ClientSize.Width, PictureBoxXYTilt.ClientSize.Height)
                If (iXYAngleUnits = 2) Then gphXYTilt.DrawLine(xyTiltPen, 150, 150, 300, 150)
                gphXYTilt.DrawLine(xyTiltPen, 150, 150, 150 + CInt(150 * Math.Cos(sThetaRadians)), 150 + CInt(150 * Math.Sin(sThetaRadians)))
                gphXYTilt.DrawImage(My.Resources.xySetupIconOrigin, 150 - ptHotSpotIconOrigin.X, 150 - ptHotSpotIconOrigin.Y, My.Resources.xySetupIconOrigin.Width, My.Resources.xySetupIconOrigin.Height)
                ' The R-Theta icon is placed with its hot spot at the end of the tilted line, and
                ' the Origin icon above sits with its hot spot on the line's start point.
                gphXYTilt.DrawImage(My.Resources.xySetupIconRTheta, 150 + CInt(150 * Math.Cos(sThetaRadians)) - ptHotSpotIconRTheta1.X, 150 + CInt(150 * Math.Sin(sThetaRadians)) - ptHotSpotIconRTheta1.Y, My.Resources.xySetupIconRTheta.Width, My.Resources.xySetupIconRTheta.Height)
                PictureBoxXYTilt.Refresh()
                PanelXYTilt.Visible = True
                bFound = True
            Case "XYBar"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Bar Graph Conversion"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYBar.Location = pLocation
                SetXYBarData()
                PanelXYBar.Visible = True
                Me.AcceptButton = ButtonXYBarOK
                Me.CancelButton = ButtonXYBarCancel
                TextBoxXYBar1.Focus()
                bFound = True
            Case "XYAccept"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Accept Digitized Data"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYAccept.Location = pLocation
                ' The count is the number of new points since the last accept; with iXYNum 120 and
                ' iXYNumOld 100, all three labels say 20.
                LabelXYAccept1.Text = "Accept These " & CStr(iXYNum - iXYNumOld) & " Data Points" & vbCrLf & "and Return to Digitizing Screen..."
                LabelXYAccept2.Text = "Accept These " & CStr(iXYNum - iXYNumOld) & " Data Points" & vbCrLf & "and Go To Graphing Screen..."
                LabelXYAccept3.Text = "Do Not Accept These " & CStr(iXYNum - iXYNumOld) & " Data Points" & vbCrLf & "and Return to Digitizing Screen..."
                PanelXYAccept.Visible = True
                ' iXYAccept is set to 1 before the user chooses anything, so choice 1 is what
                ' other code sees unless a button changes it.
                iXYAccept = 1
                ButtonXYAccept1.Focus()
                ' DoEvents lets the newly visible panel and the focus change take effect; then
                ' three TAB keystrokes move focus three tab stops on from ButtonXYAccept1.
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.SendKeys.Send("{TAB}")
                System.Windows.Forms.SendKeys.Send("{TAB}")
                System.Windows.Forms.SendKeys.Send("{TAB}")
                ' Only a CancelButton is set here, so Escape presses the first choice while Enter
                ' acts on whichever button has focus.
                Me.CancelButton = ButtonXYAccept1
                bFound = True
            Case "XYShowMe"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Show Me"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYShowMe.Location = pLocation
                PanelXYShowMe.Visible = True
                Me.AcceptButton = ButtonXYShowMeOK
                Me.CancelButton = ButtonXYShowMeCancel
                bFound = True
            Case "XYPassAccept"
                Me.Icon = My.Resources.iconXY
                Me.Text = "Passcode Accepted"
                pLocation.X = 0 : pLocation.Y = 0
                PanelXYPassAccept.Location = pLocation
                PanelXYPassAccept.Visible = True
                Me.AcceptButton = ButtonXYPassAcceptOK
                Me.CancelButton = ButtonXYPassAcceptOK
                bFound = True
            Case "GraphSetColors"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Set Graph Colors"
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphSetColors.Location = pLocation
                SetGraphSetColors()
                PanelGraphSetColors.Visible = True
                Me.AcceptButton = ButtonGraphSetColorsOK
                Me.CancelButton = ButtonGraphSetColorsOK
                bFound = True
            Case "GraphInsert"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Insert Data Point"
                LabelGraphInsertEditTitle.Text = "Insert Data Point"
                ' iGraphInsertMode 1 or 2 picks the matching radio button; any other value leaves
                ' both as they were. Insert and Edit share this panel and differ only in their
                ' titles.
                If (iGraphInsertMode = 1) Then RadioButtonGraphInsertEdit1.Checked = True
                If (iGraphInsertMode = 2) Then RadioButtonGraphInsertEdit2.Checked = True
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphInsertEdit.Location = pLocation
                PanelGraphInsertEdit.Visible = True
                Me.AcceptButton = ButtonGraphInsertEditOK
                Me.CancelButton = ButtonGraphInsertEditCancel
                TextBoxInsertEdit1.Focus()
                bFound = True
            Case "GraphEdit"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Edit Data Point"
                LabelGraphInsertEditTitle.Text = "Edit Data Point"
                If (iGraphInsertMode = 1) Then RadioButtonGraphInsertEdit1.Checked = True
                If (iGraphInsertMode = 2) Then RadioButtonGraphInsertEdit2.Checked = True
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphInsertEdit.Location = pLocation
                PanelGraphInsertEdit.Visible = True
                Me.AcceptButton = ButtonGraphInsertEditOK
                Me.CancelButton = ButtonGraphInsertEditCancel
                TextBoxInsertEdit1.Focus()

                bFound = True
            Case "GraphSort"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Sort X Data"
                ' iGraphDirectionX 1 or 2 picks the sort direction radio button; other values
                ' leave the current selection unchanged.
                If (iGraphDirectionX = 1) Then RadioButtonGraphSort1.Checked = True
                If (iGraphDirectionX = 2) Then RadioButtonGraphSort2.Checked = True
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphSort.Location = pLocation
                PanelGraphSort.Visible = True
                Me.AcceptButton = ButtonGraphSortOK
                Me.CancelButton = ButtonGraphSortCancel
                bFound = True
            Case "GraphScale"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Set Scale"
                ' iGraphScaleType maps 1 to 4 directly onto the four scale radio buttons.
                If (iGraphScaleType = 1) Then RadioButtonGraphScale1.Checked = True
                If (iGraphScaleType = 2) Then RadioButtonGraphScale2.Checked = True
                If (iGraphScaleType = 3) Then RadioButtonGraphScale3.Checked = True
                If (iGraphScaleType = 4) Then RadioButtonGraphScale4.Checked = True
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphScale.Location = pLocation
                PanelGraphScale.Visible = True
                Me.AcceptButton = ButtonGraphScaleOK
                Me.CancelButton = ButtonGraphScaleCancel
                TextBoxScale1.Focus()
                bFound = True
            Case "GraphAdjust"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Adjust X Spacing"
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphAdjust.Location = pLocation
                PanelGraphAdjust.Visible = True
                Me.AcceptButton = ButtonGraphAdjustOK
                Me.CancelButton = ButtonGraphAdjustCancel
                TextBoxAdjust1.Focus()
                bFound = True
            Case "GraphSmoothDeriv"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Smooth Data"
                ' The window title defaults to "Smooth Data"; for "Derivative" both the title and
                ' the panel heading change, while any other cSmoothChoice value leaves the heading
                ' unchanged.
                If (cSmoothChoice = "Smooth") Then
                    Me.Text = "Smooth Data"
                    LabelGraphSmoothDerivTitle.Text = "Smooth Data"
                End If
                If (cSmoothChoice = "Derivative") Then
                    Me.Text = "Derivative Data"
                    LabelGraphSmoothDerivTitle.Text = "Derivative Data"
                End If
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphSmoothDeriv.Location = pLocation
                PanelGraphSmoothDeriv.Visible = True
                Me.AcceptButton = ButtonGraphSmoothDerivOK
                Me.CancelButton = ButtonGraphSmoothDerivCancel
                bFound = True
            Case "GraphLeast"
                Me.Icon = My.Resources.iconGraph
                Me.Text = "Least Squares Fit"
                ' iGraphLeastFit counts from zero, so 0, 1 and 2 select radio buttons 1, 2 and 3.
                If (iGraphLeastFit = 0) Then RadioButtonGraphLeast1.Checked = True
                If (iGraphLeastFit = 1) Then RadioButtonGraphLeast2.Checked = True
                If (iGraphLeastFit = 2) Then RadioButtonGraphLeast3.Checked = True
                pLocation.X = 0 : pLocation.Y = 0
                PanelGraphLeast.Location = pLocation
                PanelGraphLeast.Visible = True
                Me.AcceptButton = ButtonGraphLeastOK
                Me.CancelButton = ButtonGraphLeastCancel
                bFound = True
            Case "MainCD"
                Me.Icon = My.Resources.iconMain
                Me.Text = "Finalize Installation"
                pLocation.X = 0 : pLocation.Y = 0
                PanelMainCD.Location = pLocation
                PanelMainCD.Visible = True
                ' Enter presses Retry and Escape presses Bypass on this page.
                Me.AcceptButton = ButtonMainCDRetry
                Me.CancelButton = ButtonMainCDByPass
                bFound = True
            Case "MainBypass"
                Me.Icon = My.Resources.iconMain
                ' iDownload 0 to 3 picks the kind of code asked for, along with its picture: 0 for
                ' CD bypass, 1 for download, 2 for installation and 3 for annual or renewal. The
                ' titles set here are replaced by the blocks that follow.
                If (iDownload = 0) Then
                    Me.Text = "Password Required (CD Bypass)"
                    LabelMainBypassTitle.Text = "CD Bypass Code"
                    LabelMainBypass3.Text = "CD Bypass Code"
                    LabelMainBypass4.Text = "Contact Us with CD Bypass Code"
                    PictureBoxMainBypass.BackgroundImage = My.Resources.mainMessageCD2
                End If
                If (iDownload = 1) Then
                    Me.Text = "Password Required"
                    LabelMainBypassTitle.Text = "Download Code"
                    LabelMainBypass3.Text = "Download Code"
                    LabelMainBypass4.Text = "Contact Us with Download Code"
                    PictureBoxMainBypass.BackgroundImage = My.Resources.mainMessageDownload
                End If
                If (iDownload = 2) Then
                    Me.Text = "Password Required"
                    LabelMainBypassTitle.Text = "Installation Code"
                    LabelMainBypass3.Text = "Installation Code"
                    LabelMainBypass4.Text = "Contact Us with Installation Code"
                    PictureBoxMainBypass.BackgroundImage = My.Resources.mainMessageDownload
                End If
                If (iDownload = 3) Then
                    Me.Text = "Password Required"
                    ' A serial number of exactly "SN" asks for an Annual Code; any other serial
                    ' asks for a Renewal Code.
                    If (cSerialNumber = "SN") Then cText = "Annual Code" Else cText = "Renewal Code"
                    LabelMainBypassTitle.Text = cText
                    LabelMainBypass3.Text = cText
                    LabelMainBypass4.Text = "Contact Us with " & cText
                    PictureBoxMainBypass.BackgroundImage = My.Resources.mainMessageAnnual
                End If
                ' The two labels and the first text box are filled from cMainMessageValue1 to 3,
                ' which the caller must prepare beforehand.
                LabelMainBypass1.Text = cMainMessageValue1
                LabelMainBypass2.Text = cMainMessageValue2
                TextBoxMainBypass1.Text = cMainMessageValue3
                pLocation.X = 0 : pLocation.Y = 0
                PanelMainBypass.Location = pLocation
                PanelMainBypass.Visible = True
                Me.AcceptButton = ButtonMainBypassOK
                Me.CancelButton = ButtonMainBypassCancel
                ' Focus goes to the second text box, where the user types the code.
                TextBoxMainBypass2.Focus()
                bFound = True
            Case "StartupGraphHelp"
                Me.Icon = My.Resources.iconMain
                Me.Text = "Graph Digitizing"
                pLocation.X = 0 : pLocation.Y = 0
                PanelStartupGraphHelp.Location = pLocation
                PanelStartupGraphHelp.Visible = True
                Me.AcceptButton = ButtonStartupGraphHelpOK
                Me.CancelButton = ButtonStartupGraphHelpOK
                bFound = True
        End Select
        ' An unknown page name leaves no panel showing, so the form is closed rather than shown
        ' empty.
        If (bFound = False) Then
            CloseFormXYMessages()
        Else
        End If
        ' Exit Sub keeps the normal path from falling into the error handler below.
        Exit Sub
ErrorHandler:
        ' cLocation records where the failure happened before the shared handler is called.
        cLocation = "formXYMessages: ShowXYMessage"
        Call GeneralErrorHandler()
    End Sub

End Class
