' Hosts the handlers for several dialog panels of one message form: converting the digitized point
' list to bar-graph data, picking among three accept choices, choosing graph colors and marker and
' line sizes, entering a point to insert or edit, and choosing a sort option. The panels share
' module-level state rather than return values. The point arrays sXTT and sYTT with count iXYNum
' are read and rewritten in place, and results reach the caller through globals such as iXYAccept,
' iMessageReturnFlag1 and sGraphMessageValueX1/Y1, each set before CloseFormXYMessages is called.
' For the bar-graph panel, SetXYBarData must run before ButtonXYBarOK_Click, because the OK
' handler checks the user's range against the sBarXmin/sBarXmax bounds that SetXYBarData computes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class formXYMessages
    Inherits System.Windows.Forms.Form

#Region "Bar Graph Setup Form Code"


    ''' <summary>
    ''' Fills the bar-graph panel from the current points without changing them: finds the X and Y
    ''' bounds of elements 1 to iXYNum, seeds the option radio buttons and text boxes, and proposes
    ''' a default X increment when none has been chosen yet.
    ''' </summary>
    Private Sub SetXYBarData()

        Dim z As Integer
        Dim cTemp As String

        Me.Cursor = Cursors.WaitCursor

        ' Bounds start at element 1 so that the loop only has to tighten them; element 0 is never
        ' read.
        sBarXmin = sXTT(1)
        sBarXmax = sXTT(1)
        sBarYMin = sYTT(1)
        sBarYMax = sYTT(1)

        For z = 1 To iXYNum
            If sXTT(z) < sBarXmin Then sBarXmin = sXTT(z)
            If sXTT(z) > sBarXmax Then sBarXmax = sXTT(z)
            If sYTT(z) < sBarYMin Then sBarYMin = sYTT(z)
            If sYTT(z) > sBarYMax Then sBarYMax = sYTT(z)
        Next z

        ' A zero-width range is widened by 10 percent of its size, or by 1 when that adds nothing,
        ' so Start and Stop can differ. Example: 10 and 10 become 10 and 11.
        If sBarXmin = sBarXmax Then sBarXmax = sBarXmin + 0.1 * Math.Abs(sBarXmin)
        If sBarXmin = sBarXmax Then sBarXmax = sBarXmin + 1
        ' A flat Y range is widened by ten percent of its value, so 5 and 5 become 5 and 5.5.
        If sBarYMin = sBarYMax Then sBarYMax = 1.1 * sBarYMin
    
        Me.Cursor = Cursors.Default

        '  Set Bar Graph Starting Parameter Values

        If iXYBarOption1 = 0 Then iXYBarOption1 = 1
        ' A zero means the setting was never chosen, so each option defaults to 1 (leave data
        ' unchanged) and each Nearest or Threshold value defaults to 1.
        If iXYBarOption2 = 0 Then iXYBarOption2 = 1
        If iXYBarOption3 = 0 Then iXYBarOption3 = 1

        If sXYBarValue1 = 0 Then sXYBarValue1 = 1
        If sXYBarValue2 = 0 Then sXYBarValue2 = 1
        If sXYBarValue3 = 0 Then sXYBarValue3 = 1

        ' Option 1 disables the matching value box and its label, so the user cannot edit a value
        ' that will not be applied; option 2 leaves them enabled.
        If iXYBarOption1 = 1 Then
            RadioButtonXYBar1.Checked = True
            TextBoxXYBar4.Enabled = False
            LabelXYBar4.Enabled = False
        Else
            RadioButtonXYBar2.Checked = True
        End If

        If iXYBarOption2 = 1 Then
            RadioButtonXYBar3.Checked = True
            TextBoxXYBar5.Enabled = False
            LabelXYBar5.Enabled = False
        Else
            RadioButtonXYBar4.Checked = True
        End If

        If iXYBarOption3 = 1 Then
            RadioButtonXYBar5.Checked = True
            TextBoxXYBar6.Enabled = False
            LabelXYBar6.Enabled = False
        Else
            RadioButtonXYBar6.Checked = True
        End If

        TextBoxXYBar4.Text = sXYBarValue1
        TextBoxXYBar5.Text = sXYBarValue2
        TextBoxXYBar6.Text = sXYBarValue3

        ' When sXValXmin is greater than sXValXmax, the data bounds are shown in reverse, with the
        ' maximum as X Start, so that a negative increment walks the range.
        If sXValXmin <= sXValXmax Then
            TextBoxXYBar1.Text = sBarXmin
            TextBoxXYBar2.Text = sBarXmax
        End If

        If sXValXmin > sXValXmax Then
            TextBoxXYBar1.Text = sBarXmax
            TextBoxXYBar2.Text = sBarXmin
        End If

        ' A step that is already set is kept between openings of the panel. Otherwise it is 1 or
        ' -1 when the span between sXValXmin and sXValXmax is 5 to 100, and one twenty-fifth of
        ' the signed span otherwise. For example, 0 to 2 gives 0.08, and 0 to 50 gives 1.
        If sXStep = 0 Then
            If Math.Abs(sXValXmin - sXValXmax) >= 5 And Math.Abs(sXValXmin - sXValXmax) <= 100 And sXValXmin < sXValXmax Then sXStep = 1
            If Math.Abs(sXValXmin - sXValXmax) >= 5 And Math.Abs(sXValXmin - sXValXmax) <= 100 And sXValXmin > sXValXmax Then sXStep = -1
            If Math.Abs(sXValXmin - sXValXmax) < 5 Or Math.Abs(sXValXmin - sXValXmax) > 100 Then sXStep = (sXValXmax - sXValXmin) / 25
        End If

        TextBoxXYBar3.Text = sXStep

    End Sub

    ''' <summary>
    ''' Validates the six inputs, rebuilds the points on an evenly stepped X grid, optionally rounds
    ''' X or Y and drops small Y values, and then previews the result. The original points are kept
    ''' in the tail of aX and aY, so that answering No restores them.
    ''' </summary>
    Private Sub ButtonXYBarOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYBarOK.Click

        On Error GoTo ErrorHandler

        Dim zz As Integer
        Dim zStart As Integer
        Dim z As Integer
        Dim cMessage As String
        Dim lMessageButton As Integer

        Dim sSum1 As Single
        Dim sXVal As Single
        Dim sMin As Single
        Dim lMin As Integer
        Dim n As Integer
        Dim i As Integer

        Dim lTempN As Integer
        Dim nNumBrackets As Integer
        Dim nNumPoints As Integer
        Dim sMaxMin As Single
        Dim aX() As Single, aY() As Single

        Dim l As Integer, m As Integer, j As Integer, k As Integer
        Dim o As Integer

        Dim sStep As Single

        ' Check for valid input values.

        n = 0
        o = 0
        z = 0
        lTempN = 0

        ' Checks run in order and each failure exits with a message, leaving the point data
        ' untouched.
        If Not IsNumeric(TextBoxXYBar1.Text) Or Not IsNumeric(TextBoxXYBar2.Text) Or Not IsNumeric(TextBoxXYBar3.Text) Or Not IsNumeric(TextBoxXYBar4.Text) Or Not IsNumeric(TextBoxXYBar5.Text) Or Not IsNumeric(TextBoxXYBar6.Text) Then
            MessageBox.Show("The values entered must only contain numeric data.", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' iNumberFormat 0 rejects commas and 1 rejects periods, so myCSng never sees the separator
        ' that the current format does not use.
        If iNumberFormat = 0 And (TextBoxXYBar1.Text.Contains(",") Or TextBoxXYBar2.Text.Contains(",") Or TextBoxXYBar3.Text.Contains(",") Or TextBoxXYBar4.Text.Contains(",") Or TextBoxXYBar5.Text.Contains(",") Or TextBoxXYBar6.Text.Contains(",")) Then
            MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbCrLf & vbCrLf & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If iNumberFormat = 1 And (TextBoxXYBar1.Text.Contains(".") Or TextBoxXYBar2.Text.Contains(".") Or TextBoxXYBar3.Text.Contains(".") Or TextBoxXYBar4.Text.Contains(".") Or TextBoxXYBar5.Text.Contains(".") Or TextBoxXYBar6.Text.Contains(".")) Then
            MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbCrLf & vbCrLf & "Values entered should not contain periods (.).", "Number Format", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If myCSng(TextBoxXYBar1.Text) = myCSng(TextBoxXYBar2.Text) Then
            MessageBox.Show("The X Start value cannot be equal to the X Stop value.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Both ends must lie inside the bounds found by SetXYBarData, so every grid position falls
        ' within the data range.
        If myCSng(TextBoxXYBar1.Text) < sBarXmin Or myCSng(TextBoxXYBar1.Text) > sBarXmax Or myCSng(TextBoxXYBar2.Text) < sBarXmin Or myCSng(TextBoxXYBar2.Text) > sBarXmax Then
            MessageBox.Show("The X Start value and the X Stop value cannot be less than the Minimum X value of " & sBarXmin & " or greater than the Maximum X value of " & sBarXmax & " for the current digitized data set.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If myCSng(TextBoxXYBar3.Text) = 0 Then
            MessageBox.Show("The X Increment cannot be zero.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBoxXYBar3.Text = sXStep
            Exit Sub
        End If

        If myCSng(TextBoxXYBar4.Text) <= 0 Or myCSng(TextBoxXYBar5.Text) <= 0 Then
            MessageBox.Show("The Nearest value must be greater than zero.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If myCSng(TextBoxXYBar6.Text) = 0 Then
            MessageBox.Show("The Threshold value cannot be zero.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        sXStep = myCSng(TextBoxXYBar3.Text)
        sXYBarValue1 = myCSng(TextBoxXYBar4.Text)
        sXYBarValue2 = myCSng(TextBoxXYBar5.Text)
        sXYBarValue3 = myCSng(TextBoxXYBar6.Text)

        ' Grid point count: Start 0, Stop 10 and increment 2 give Floor(5) + 1 = 6. An increment
        ' whose sign opposes the direction from Start to Stop, such as Start 10, Stop 0 and
        ' increment 2, gives Floor(-5) + 1 = -4, which the next check rejects.
        lTempN = Math.Floor((myCSng(TextBoxXYBar2.Text) - myCSng(TextBoxXYBar1.Text)) / sXStep) + 1

        If lTempN <= 0 Then
            MessageBox.Show("The new number of data point is less than or equal to zero. The X Start, X Stop, or X Increments values must be changed.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Exit Sub
        End If

        If lTempN + iXYNum > iXYMaxNum Then
            MessageBox.Show("There will be too many data points in the converted data file. Choose a larger X Increment or different X Start and X Stop values.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Slots 1 to lTempN receive the grid points, and slots lTempN + 1 to lTempN + iXYNum
        ' receive a copy of the original points, so the arrays hold both at once.
        ReDim aX(iXYNum + lTempN + 1)
        ReDim aY(iXYNum + lTempN + 1)

        sXVal = myCSng(TextBoxXYBar1.Text)
        ' For each grid X, a linear scan finds the original point nearest to it. The stored pair
        ' is that point's own X and Y, not the grid X.
        For zStart = 1 To lTempN
            n = 0
            ' The search radius starts at the full X range, so only points within that distance
            ' can match; n records whether any did.
            sMin = Math.Abs(sBarXmin - sBarXmax)
            For z = 1 To iXYNum
                ' Because the comparison uses <=, a tie goes to the later index. For example, with
                ' points at 1 and 3 and a grid X of 2, the point at 3 is chosen.
                If Math.Abs(sXTT(z) - sXVal) <= sMin Then
                    sMin = Math.Abs(sXTT(z) - sXVal)
                    lMin = z
                    n = 1
                End If
            Next z
            aX(zStart) = sXTT(lMin)
            aY(zStart) = sYTT(lMin)

            ' -99999 marks a grid position that found no point; lMin then still holds the previous
            ' match, whose values are copied and then flagged.
            If n = 0 Then aX(zStart) = -99999
            sXVal = sXVal + sXStep
        Next zStart

        ' lMin is reused as the offset of the backup copy. nNumPoints saves the original count for
        ' the No branch.
        lMin = lTempN
        nNumPoints = iXYNum
        For z = 1 To iXYNum
            aX(z + lMin) = sXTT(z)
            aY(z + lMin) = sYTT(z)
        Next z

        ' The new count is the grid count minus one for each -99999 marker, and only unmarked
        ' slots are written back to sXTT and sYTT.
        n = lTempN
        For zStart = 1 To lTempN
            If aX(zStart) = -99999 Then n = n - 1
            If aX(zStart) <> -99999 Then
                sXTT(zStart) = aX(zStart)
                sYTT(zStart) = aY(zStart)
            End If
        Next zStart
        lTempN = n

        iXYNum = lTempN

        If iXYBarOption1 = 2 Then
            sTemp4 = Math.Abs(myCSng(TextBoxXYBar4.Text))
            For zStart = 1 To iXYNum
                ' Rounds to the nearest multiple of the Nearest value through CLng, which rounds
                ' halves to even. With a Nearest value of 2, X = 7.3 gives CLng(3.65) = 4, so X
                ' becomes 8, while X = 5 gives CLng(2.5) = 2, so X becomes 4.
                sXTT(zStart) = CLng(sXTT(zStart) / sTemp4) * sTemp4
            Next zStart
        End If

        If iXYBarOption2 = 2 Then
            sTemp4 = Math.Abs(myCSng(TextBoxXYBar5.Text))
            For zStart = 1 To iXYNum
                sYTT(zStart) = CLng(sYTT(zStart) / sTemp4) * sTemp4
            Next zStart
        End If

        ' Keeps only points whose absolute Y exceeds the absolute Threshold, packing them into aX
        ' and aY from slot 1 and then copying them back.
        If iXYBarOption3 = 2 Then
            sTemp4 = Math.Abs(myCSng(TextBoxXYBar6.Text))
            lTempN = 0
            For zStart = 1 To iXYNum
                If Math.Abs(sYTT(zStart)) > sTemp4 Then
                    lTempN = lTempN + 1
                    aX(lTempN) = sXTT(zStart)
                    aY(lTempN) = sYTT(zStart)
                End If
            Next zStart
            ' The filtered count never exceeds the grid count saved in lMin, so the packing cannot
            ' overwrite the backup that starts at slot lMin + 1.
            For zStart = 1 To lTempN
                sXTT(zStart) = aX(zStart)
                sYTT(zStart) = aY(zStart)
            Next zStart
            iXYNum = lTempN
        End If

        Me.Cursor = Cursors.Default

        ' The converted points are drawn and listed before the question, so the user judges the
        ' preview.
        formXY.PBDrawMain()
        formXY.DrawDataGrid()

        iMessageButton = MessageBox.Show("Accept these " & iXYNum & " Bar Graph Conversion data points?", "Bar Graph Conversion", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' On No, the original count and values are restored from the backup slots and drawn again,
        ' and the panel stays open for another attempt.
        If iMessageButton = System.Windows.Forms.DialogResult.No Then
            iXYNum = nNumPoints
            For z = 1 To nNumPoints
                sXTT(z) = aX(z + lMin)
                sYTT(z) = aY(z + lMin)
            Next z

            formXY.PBDrawMain()
            formXY.DrawDataGrid()

        Else
            ' On Yes, iXYNumOld is reset to 0 before closing, and the converted points remain in
            ' sXTT and sYTT.
            iXYNumOld = 0
            CloseFormXYMessages()

        End If

        Exit Sub

' Any runtime error records this handler's name in cLocation and passes control to
' GeneralErrorHandler.
ErrorHandler:
        cLocation = "formXYMessages: ButtonXYBarOK_Click"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Nothing needs restoring here, because SetXYBarData never alters sXTT or sYTT.
    ''' </summary>
    Private Sub ButtonXYBarCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYBarCancel.Click

        MessageBox.Show("Digitized data not converted to Bar Graph values. Digitized data remains in standard (x,y) line graph format.", "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Information)

        CloseFormXYMessages()

    End Sub

    Private Sub ButtonXYBarHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYBarHelp.Click

        cMessage = "The data can be converted to bar graph data (quantized user defined X values)." & vbCrLf & vbCrLf & _
            "X Start and X Stop are the beginning and endpoint for the conversion, and X Increment is the desired X increment between each data point." & vbCrLf & vbCrLf & _
            "Select Round X or Y Values to round the X or Y values to the nearest desired value." & vbCrLf & vbCrLf & _
            "Select Eliminate Null Y Values to eliminate all data points where the Y value is less than the threshold value."
        MessageBox.Show(cMessage, "Bar Graph Conversion", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Each pair of radio buttons stores 1 (off) or 2 (on) in its option variable and enables the
    ''' matching value box only for 2; ButtonXYBarOK_Click applies an option only when it equals 2.
    ''' </summary>
    Private Sub RadioButtonXYBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonXYBar1.Click
        iXYBarOption1 = 1
        TextBoxXYBar4.Enabled = False
        LabelXYBar4.Enabled = False
    End Sub

    Private Sub RadioButtonXYBar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonXYBar2.Click
        iXYBarOption1 = 2
        TextBoxXYBar4.Enabled = True
        LabelXYBar4.Enabled = True
    End Sub

    Private Sub RadioButtonXYBar3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonXYBar3.Click
        iXYBarOption2 = 1
        TextBoxXYBar5.Enabled = False
        LabelXYBar5.Enabled = False
    End Sub

    Private Sub RadioButtonXYBar4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonXYBar4.Click
        iXYBarOption2 = 2
        TextBoxXYBar5.Enabled = True
        LabelXYBar5.Enabled = True
    End Sub

    Private Sub RadioButtonXYBar5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonXYBar5.Click
        iXYBarOption3 = 1
        TextBoxXYBar6.Enabled = False
        LabelXYBar6.Enabled = False
    End Sub

    Private Sub RadioButtonXYBar6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonXYBar6.Click
        iXYBarOption3 = 2
        TextBoxXYBar6.Enabled = True
        LabelXYBar6.Enabled = True
    End Sub

#End Region
    ''' <summary>
    ''' The button and its label share one handler; each click records the choice in iXYAccept and
    ''' closes the form.
    ''' </summary>
    Private Sub ButtonXYAccept1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYAccept1.Click, LabelXYAccept1.Click
        iXYAccept = 1
        CloseFormXYMessages()
    End Sub

    Private Sub ButtonXYAccept2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYAccept2.Click, LabelXYAccept2.Click
        iXYAccept = 2
        CloseFormXYMessages()
    End Sub

    Private Sub ButtonXYAccept3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYAccept3.Click, LabelXYAccept3.Click
        iXYAccept = 3
        CloseFormXYMessages()
    End Sub

    ''' <summary>
    ''' Hovering over a choice already records it in iXYAccept and moves the focus there, so the
    ''' last choice hovered over stays recorded even if the form is closed without a click.
    ''' </summary>
    Private Sub ButtonXYAccept1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYAccept1.MouseEnter, LabelXYAccept1.MouseEnter
        ButtonXYAccept1.Focus()
        iXYAccept = 1
    End Sub

    Private Sub ButtonXYAccept2_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYAccept2.MouseEnter, LabelXYAccept2.MouseEnter
        ButtonXYAccept2.Focus()
        iXYAccept = 2
    End Sub

    Private Sub ButtonXYAccept3_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYAccept3.MouseEnter, LabelXYAccept3.MouseEnter
        ButtonXYAccept3.Focus()
        iXYAccept = 3
    End Sub

    ''' <summary>
    ''' OK sets iMessageReturnFlag1 to 1 and Cancel sets it to 2, for the caller to read after the
    ''' form closes.
    ''' </summary>
    Private Sub ButtonXYShowMeOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYShowMeOK.Click
        iMessageReturnFlag1 = 1
        CloseFormXYMessages()
    End Sub

    Private Sub ButtonXYShowMeCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonXYShowMeCancel.Click
        iMessageReturnFlag1 = 2
        CloseFormXYMessages()
    End Sub

    Private Sub ButtonXYPassAcceptOK_Click(sender As Object, e As EventArgs) Handles ButtonXYPassAcceptOK.Click
        CloseFormXYMessages()
    End Sub

#Region "GraphSetColors"

    ''' <summary>
    ''' Redraws the color and size picker from the current settings. Each strip is divided into
    ''' 18-pixel cells, and the matching "a" picture box is moved onto the selected cell, while the
    ''' samples take the chosen colors, point size and line thickness.
    ''' </summary>
    Private Sub SetGraphSetColors()

        On Error GoTo ErrorHandler

        ' Marker position is the index times 18 plus the strip's left edge plus 3. For example,
        ' color 4 sits 75 pixels to the right of the strip's left edge.
        PictureBoxGraphSetColors1a.Left = iGraphBackColor * 18 + PictureBoxGraphSetColors1.Left + 3
        PictureBoxGraphSetColors2a.Left = iGraphPointColor * 18 + PictureBoxGraphSetColors2.Left + 3
        PictureBoxGraphSetColors3a.Left = iGraphLineColor * 18 + PictureBoxGraphSetColors3.Left + 3
        PictureBoxGraphSetColors4a.Left = iGraphCursorColor * 18 + PictureBoxGraphSetColors4.Left + 3
        PictureBoxGraphSetColors5a.Left = iGraphPointHighlightColor * 18 + PictureBoxGraphSetColors5.Left + 3
        PictureBoxGraphSetColors6a.Left = iGraphLineHighlightColor * 18 + PictureBoxGraphSetColors6.Left + 3
        ' Sizes start at 1, so size 1 occupies the first cell. The offset of 4 instead of 3
        ' applies only to the two size strips.
        PictureBoxGraphSetColors7a.Left = (iGraphPointSize - 1) * 18 + PictureBoxGraphSetColors7.Left + 4
        PictureBoxGraphSetColors8a.Left = (iGraphLineSize - 1) * 18 + PictureBoxGraphSetColors8.Left + 4

        PanelGraphSetColorsSample.BackColor = formMain.myQBColor(iGraphBackColor)
        LabelGraphSetColors1.ForeColor = formMain.myQBColor(iGraphPointColor)
        PictureBoxGraphSample1.BackColor = formMain.myQBColor(iGraphLineColor)
        PictureBoxGraphSample2.BackColor = formMain.myQBColor(iGraphCursorColor)

        ' The point sample uses three points of font size per size step, so size 3 gives 9. That
        ' size is divided by sSystemDpiRatio when the ratio is not 1, so a ratio of 1.5 gives 6.
        LabelGraphSetColors1.Font = New Font("Microsoft Sans Serif", iGraphPointSize * 3)
        If sSystemDpiRatio <> 1 Then LabelGraphSetColors1.Font = New Font(LabelGraphSetColors1.Font.Name, LabelGraphSetColors1.Font.Size / sSystemDpiRatio, LabelGraphSetColors1.Font.Style)

        ' The line sample's height in pixels equals the line size.
        PictureBoxGraphSample1.Height = iGraphLineSize
        LabelGraphSetColors2.ForeColor = formMain.myQBColor(iGraphLineHighlightColor)

        Exit Sub

ErrorHandler:
        cLocation = "formXYMessages: SetGraphSetColors"
        GeneralErrorHandler()
    End Sub

    Private Sub PictureBoxGraphSetColors1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors1.MouseDown
        ' Color cells are numbered from 0 by Floor(X / 18), so a click at X = 40 selects color 2.
        iGraphBackColor = Math.Floor(e.X / 18)
        SetGraphSetColors()
    End Sub

    Private Sub PictureBoxGraphSetColors2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors2.MouseDown
        iGraphPointColor = Math.Floor(e.X / 18)
        SetGraphSetColors()
    End Sub

    Private Sub PictureBoxGraphSetColors3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors3.MouseDown
        iGraphLineColor = Math.Floor(e.X / 18)
        SetGraphSetColors()
    End Sub

    Private Sub PictureBoxGraphSetColors4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors4.MouseDown
        iGraphCursorColor = Math.Floor(e.X / 18)
        SetGraphSetColors()
    End Sub

    Private Sub PictureBoxGraphSetColors5_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors5.MouseDown
        iGraphPointHighlightColor = Math.Floor(e.X / 18)
        SetGraphSetColors()
    End Sub

    Private Sub PictureBoxGraphSetColors6_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors6.MouseDown
        iGraphLineHighlightColor = Math.Floor(e.X / 18)
        SetGraphSetColors()
    End Sub

    Private Sub PictureBoxGraphSetColors7_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors7.MouseDown
        ' Size cells are numbered from 1 by Ceiling(X / 18), clamped to at least 1, so X = 40
        ' gives 3 and X = 0 gives 1; this matches the (size - 1) * 18 marker placement.
        iGraphPointSize = Math.Max(1, Math.Ceiling(e.X / 18))
        SetGraphSetColors()
    End Sub

    Private Sub PictureBoxGraphSetColors8_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxGraphSetColors8.MouseDown
        iGraphLineSize = Math.Max(1, Math.Ceiling(e.X / 18))
        SetGraphSetColors()
    End Sub

    Private Sub ButtonGraphSetColorsOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphSetColorsOK.Click
        CloseFormXYMessages()
    End Sub

    Private Sub ButtonGraphSetColorsDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphSetColorsDefault.Click
        '  Set to default values
        iGraphBackColor = 1         '    background color  = dark blue
        iGraphPointColor = 15       '    point color = white
        iGraphLineColor = 8         '    line color = dark gray
        iGraphCursorColor = 12      '    cursor color = light red
        iGraphPointHighlightColor = 12  '    point highlight color = light red
        iGraphLineHighlightColor = 13   '    line highlight color = pink
        iGraphPointSize = 3         '    graph marker point size = 3
        iGraphLineSize = 1         '  line default to 1
        ' Redraws so the markers and samples move to the defaults at once.
        SetGraphSetColors()
    End Sub

#End Region

#Region "GraphInsertEdit"


    Private Sub RadioButtonGraphInsertEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonGraphInsertEdit1.Click
        iGraphInsertMode = 1
    End Sub

    ''' <summary>
    ''' Unlike option 1, choosing option 2 returns immediately with iMessageReturnFlag1 set to 2,
    ''' without waiting for OK.
    ''' </summary>
    Private Sub RadioButtonGraphInsertEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonGraphInsertEdit2.Click
        iGraphInsertMode = 2
        iMessageReturnFlag1 = 2
        CloseFormXYMessages()
    End Sub

    Private Sub ButtonGraphInsertEditOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphInsertEditOK.Click


        ' Blank fields are rejected before IsNumeric, so the user sees the more specific message.
        If Trim(TextBoxInsertEdit1.Text) = "" Or Trim(TextBoxInsertEdit2.Text) = "" Then
            MessageBox.Show("A value must be entered for both X and Y.", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not IsNumeric(TextBoxInsertEdit1.Text) Or Not IsNumeric(TextBoxInsertEdit2.Text) Then
            MessageBox.Show("The values entered must only contain numeric data.", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If iNumberFormat = 0 And (TextBoxInsertEdit1.Text.Contains(",") Or TextBoxInsertEdit2.Text.Contains(",")) Then
            MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbCrLf & vbCrLf & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If iNumberFormat = 1 And (TextBoxInsertEdit1.Text.Contains(".") Or TextBoxInsertEdit2.Text.Contains(".")) Then
            MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbCrLf & vbCrLf & "Values entered should not contain periods (.).", "Number Format", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' iGraphScaleType 2 means a logarithmic Y axis, 3 a logarithmic X axis and 4 both; the
        ' logarithmic coordinate must be positive. Type 1 triggers none of these checks.
        If iGraphScaleType = 2 And myCSng(TextBoxInsertEdit2.Text) <= 0 Then
            MessageBox.Show("The current graph Y scale is set to logarithmic." & vbCrLf & vbCrLf & "Y value must be greater than zero.", "Log Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If iGraphScaleType = 3 And myCSng(TextBoxInsertEdit1.Text) <= 0 Then
            MessageBox.Show("The current graph X scale is set to logarithmic." & vbCrLf & vbCrLf & "X value must be greater than zero.", "Log Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If iGraphScaleType = 4 And (myCSng(TextBoxInsertEdit1.Text) <= 0 Or myCSng(TextBoxInsertEdit2.Text) <= 0) Then
            MessageBox.Show("The current graph X and Y scale are set to logarithmic." & vbCrLf & vbCrLf & "X value and Y value must be greater than zero.", "Log Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The values are stored before the flag is set to 1, so a caller that sees flag 1 can read
        ' both.
        sGraphMessageValueX1 = myCSng(TextBoxInsertEdit1.Text)
        sGraphMessageValueY1 = myCSng(TextBoxInsertEdit2.Text)
        iMessageReturnFlag1 = 1
        CloseFormXYMessages()

    End Sub

    Private Sub ButtonGraphInsertEditCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphInsertEditCancel.Click
        iMessageReturnFlag1 = 0
        CloseFormXYMessages()
    End Sub
#End Region

#Region "GraphSort"


    ''' <summary>
    ''' iMessageReturnFlag1 returns 1 or 2 for the checked sort option, or 0 when neither is
    ''' checked, which matches Cancel.
    ''' </summary>
    Private Sub ButtonGraphSortOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphSortOK.Click

        iMessageReturnFlag1 = 0
        If RadioButtonGraphSort1.Checked = True Then iMessageReturnFlag1 = 1
        If RadioButtonGraphSort2.Checked = True Then iMessageReturnFlag1 = 2
        CloseFormXYMessages()

    End Sub

    Private Sub ButtonGraphSortCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphSortCancel.Click
        iMessageReturnFlag1 = 0
        CloseFormXYMessages()
    End Sub


#End Region


    ''' <summary>
    ''' Type 1 is the scale type for which the insert and edit checks require no positive values.
    ''' </summary>
    Private Sub RadioButtonGraphScale1_Click(sender As Object, e As EventArgs) Handles RadioButtonGraphScale1.Click
        iGraphScaleType = 1
    End Sub


End Class
