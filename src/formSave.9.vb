' Prints and clears the data the save dialog handles, and supplies number conversions and error
' reporting for it. PrintMyData is a PrintPage handler. On each page it draws either XY rows
' (Cartesian or polar) or gel segment rows, as chosen by cSavePage, and advances the shared
' counter iPrintCount. It asks for another page until that counter reaches iXYNum or iGelNum.
' ClearXYData and ClearGelData reset the shared counts and arrays that the printing reads, while
' myCSng and myCInt turn any value into a number with 0 as the fallback. SaveErrorHandler and
' CloseFormSave let a failed save either be retried or dismiss the dialog.
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO
Imports Microsoft.Win32
Imports System.Security
Partial Public Class formSave
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per printed page, and all page-to-page state lives in iPrintCount. It is
    ''' pre-incremented before each row, so with the counter at 0 the first row drawn is index 1 and
    ''' the arrays are read from 1 up to iXYNum or iGelNum.
    ''' </summary>
    Private Sub PrintMyData(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' Any drawing or indexing failure jumps to L0, which records the location and hands off to
        ' GeneralErrorHandler without setting HasMorePages.
        On Error GoTo L0

        Dim i As Int32                                                                      'Internal counter
        Dim j As Int32                                                                      'Internal counter
        Dim sLeftMargin As Single                                                           'Left page margin as pixels
        Dim sMaxLines As Single = 0.0                                                       'Maximum number of lines to print
        Dim sYPos As Single = 0.0                                                           'Next line in page as pixels
        Dim sTopMargin As Single                                                            'Top page margin as pixels

        Dim iNum As Int32                                                                   'Line counter

        Dim sColumn As Single                                                               'Increment for column spacing

        i = 0                                                                               'Internal counter
        j = 0                                                                               'Internal counter

        iNum = 0                                                                            'Initialize line counter

        'Initializes variables...
        sColumn = (0.0)

        'Initialize printer i-variables...
        sLeftMargin = ev.MarginBounds.Left                                                  'Determine page left margin as pixels
        sTopMargin = ev.MarginBounds.Top                                                    'Determine page top margin as pixels
        'Determine max lines that will fit on a page, using this font as pixels
        sMaxLines = ev.MarginBounds.Height / fPrintFont.GetHeight(ev.Graphics)
        ' iNum is the total row count that decides HasMorePages at the end; for any other
        ' cSavePage it stays 0, so no further page is requested.
        If cSavePage = "PrintXY" Then
            iNum = iXYNum
        End If

        If cSavePage = "PrintGel" Then
            iNum = iGelNum
        End If

        ' Columns are spaced as fractions of the margin width. Up to five columns use a fixed
        ' sixth, so a 600-pixel width gives 100 pixels per step, while eight columns give 1/9,
        ' about 66.7 pixels.
        If iColumnCount <= 5 Then
            sColumn = myCSng(1.0 / 6.0)                                                                  'Increment for column spacing
        End If

        If iColumnCount > 5 Then
            sColumn = myCSng(1.0 / (iColumnCount + 1))                                                  'Increment for column spacing
        End If

        If cSavePage = "PrintXY" Then

            ' The heading line shares the line budget with data rows, so with sMaxLines at 60 a
            ' page holds the heading plus 59 rows.
            Do While i < sMaxLines                                                                  'Load next line until page is full
                iPrintCount = iPrintCount + 1

                ' The counter passes iXYNum once the last row is done, which both ends the loop
                ' and makes the final iPrintCount < iNum test false.
                If iPrintCount > iXYNum Then
                    Exit Do
                End If

                ' i counts lines on this page only, so it restarts at 0 and the heading is redrawn
                ' at the top of every page.
                sYPos = sTopMargin + (i * fPrintFont.GetHeight(ev.Graphics))                            'Set y-coordinate of line
                                                                                                        'Prints xy data
                If myCInt(sPolarVar(7)) = 0 Then                                                    'Cartesian data
                    If i = 0 Then
                        ev.Graphics.DrawString("X", fPrintFontUnderline, Brushes.Black, sLeftMargin, sYpos, New StringFormat)
                        ' The second column starts a fifth of the margin width to the right, e.g.
                        ' 120 pixels on a 600-pixel-wide margin.
                        ev.Graphics.DrawString("Y", fPrintFontUnderline, Brushes.Black, myCSng(sLeftMargin + (0.2 * ev.MarginBounds.Width)), sYPos, New StringFormat)
                        i = i + 1                                                                               'Increment for next y-position
                        sYPos = sTopMargin + (i * fPrintFont.GetHeight(ev.Graphics))
                    End If
                                                                                                        'Print x and y elements of xy type variable
                    ev.Graphics.DrawString(sXTT(iPrintCount), fPrintFont, Brushes.Black, sLeftMargin, sYpos, New StringFormat)
                    ev.Graphics.DrawString(sYTT(iPrintCount), fPrintFont, Brushes.Black, myCSng(sLeftMargin + (0.2 * ev.MarginBounds.Width)), sYPos, New StringFormat)

                End If
                                                                                                        'Polar data printing
                If myCInt(sPolarVar(7)) = 1 Then
                    If i = 0 Then
                        ev.Graphics.DrawString("r", fPrintFontUnderline, Brushes.Black, sLeftMargin, sYpos, New StringFormat)
                        ev.Graphics.DrawString(Chr(&HD8), fPrintFontUnderline, Brushes.Black, myCSng(sLeftMargin + (0.2 * ev.MarginBounds.Width)), sYPos, New StringFormat)
                        i = i + 1                                                                               'Increment for next y-position
                        sYPos = sTopMargin + (i * fPrintFont.GetHeight(ev.Graphics))
                    End If

                    ' ConvertPolar is fed through slots 9 and 10 and its results are read from
                    ' 11 and 12, so both inputs must be set before the call.
                    sPolarVar(9) = sXTT(iPrintCount)
                    sPolarVar(10) = sYTT(iPrintCount)
                    Call ConvertPolar()
                    ev.Graphics.DrawString(sPolarVar(11), fPrintFont, Brushes.Black, sLeftMargin, sYpos, New StringFormat)
                    ev.Graphics.DrawString(sPolarVar(12), fPrintFont, Brushes.Black, myCSng(sLeftMargin + (0.2 * ev.MarginBounds.Width)), sYPos, New StringFormat)

                End If

                i = i + 1                                                                           'Increment for next y-position
                'Note that below will give time to escape key handler, the long way 'round
                Application.DoEvents()
                ' At 10 ms per row, a 60-row page spends at least 0.6 seconds sleeping on top of
                ' the drawing itself.
                Thread.Sleep(10)

            Loop
        End If

        If cSavePage = "PrintGel" Then

            ' A gel page can lose up to three lines before any data: the sequence line, a blank
            ' line after it and the column headings.
            Do While i < sMaxLines                                                              'Load next line until page is full

                iPrintCount = iPrintCount + 1
                ' j is the column index. Column 0 is the segment name at the left margin, and each
                ' checked option takes the next slot at j * sColumn of the margin width.
                j = 0

                If iPrintCount > iGelNum Then
                    Exit Do
                End If

                sYPos = sTopMargin + (i * fPrintFont.GetHeight(ev.Graphics))                    'Set y-coordinate of line
                                                                                                'Prints column headers
                If i = 0 Then

                    ' An empty sequence string skips the sequence line and the blank line after
                    ' it, so the headings start at the top margin.
                    If cSequenceString <> "" Then
                        ev.Graphics.DrawString("Sequence: " & cSequenceString, fPrintFont, Brushes.Black, sLeftMargin, sYpos, New StringFormat)
                        ' Adding 2 leaves one blank line between the sequence line and the column
                        ' headings.
                        i = i + 2                                                       'Increment for next y-position
                        sYPos = sTopMargin + (i * fPrintFont.GetHeight(ev.Graphics))
                    End If

                    ev.Graphics.DrawString("Segment", fPrintFontUnderline, Brushes.Black, sLeftMargin, sYpos, New StringFormat)

                    ' Headings are placed in the same checkbox order as the values printed below,
                    ' each bumping j. Changing the order or the set of columns in one block
                    ' without the other misaligns the headings and values.
                    If CheckBoxPixelTotal.Checked = True Then
                        j = j + 1
                        ' The heading follows bNormalizeFlag so it matches which pixel-total array
                        ' the row prints, adjusted or normalized.
                        If bNormalizeFlag = False Then
                            ev.Graphics.DrawString("Pixel Total", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                        End If

                        If bNormalizeFlag = True Then
                            ev.Graphics.DrawString("Pixel Tot (N)", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                        End If
                    End If

                    If CheckBoxConcentration.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Concent.", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxYPosition.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Y Position", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxRelMobility.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Rel Mobil.", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxMolWeight.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Mol Weight", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxPixelTotalPct.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Pixel Tot %", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxSegSize.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Seg Size", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxSegSizePct.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Seg Size %", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxMaximumPixel.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Max Pixel", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If CheckBoxAveragePixel.Checked = True Then
                        j = j + 1
                        ev.Graphics.DrawString("Avg Pixel", fPrintFontUnderline, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    i = i + 1                                                                           'Increment for next y-position
                    sYPos = sTopMargin + (i * fPrintFont.GetHeight(ev.Graphics))
                End If

                ' j restarts here because the heading block above advanced it on the first line of
                ' each page.
                j = 0
                'Print first column...
                ev.Graphics.DrawString(Strings.Left(cSegName(iPrintCount), 15), fPrintFont, Brushes.Black, sLeftMargin, sYpos, New StringFormat)
                                                                                                    'Prints pixel total
                If CheckBoxPixelTotal.Checked = True Then
                    j = j + 1

                    If bNormalizeFlag = False Then
                        ' Format G prints the value in its shortest full form, whereas the
                        ' normalized value below is fixed to two decimals, e.g. 3.14159 prints as
                        ' 3.14.
                        ev.Graphics.DrawString(sSegPixelTotalAdj(iPrintCount).ToString("G"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If bNormalizeFlag = True Then
                        ev.Graphics.DrawString(sSegPixelTotalNorm(iPrintCount).ToString("0.00"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                End If
                                                                                                    'Prints concentration
                If CheckBoxConcentration.Checked = True Then
                    j = j + 1

                    ' A flag of 1 marks the value with a trailing asterisk. Any other flag leaves
                    ' the cell blank, but the column slot is still consumed so later columns stay
                    ' aligned.
                    If iSegConcentrationFlag(iPrintCount) = 0 Then
                        ev.Graphics.DrawString(sSegConcentration(iPrintCount).ToString("G"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If iSegConcentrationFlag(iPrintCount) = 1 Then
                        ev.Graphics.DrawString(sSegConcentration(iPrintCount).ToString("G") & "*", fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                End If

                                                                                                    'Prints ypos
                If CheckBoxYPosition.Checked = True Then
                    j = j + 1
                    ev.Graphics.DrawString(sSegYPosition(iPrintCount).ToString("0"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                End If
                                                                                                    'Prints relative mobility
                If CheckBoxRelMobility.Checked = True Then
                    j = j + 1
                    ' A zero mobility prints as a plain 0 instead of 0.0000, while other values
                    ' keep four decimals, e.g. 0.51234 prints as 0.5123.
                    If sSegRelMobility(iPrintCount) = 0 Then
                        ev.Graphics.DrawString(sSegRelMobility(iPrintCount).ToString("G"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If sSegRelMobility(iPrintCount) <> 0 Then
                        ev.Graphics.DrawString(sSegRelMobility(iPrintCount).ToString("0.0000"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                End If
                                                                                                    'Prints molecular weight
                If CheckBoxMolWeight.Checked = True Then
                    j = j + 1

                    ' Same flag rule as for concentration: 1 adds an asterisk, and other values
                    ' leave the cell empty.
                    If iSegMolWeightFlag(iPrintCount) = 0 Then
                        ev.Graphics.DrawString(sSegMolWeight(iPrintCount).ToString("G"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                    If iSegMolWeightFlag(iPrintCount) = 1 Then
                        ev.Graphics.DrawString(sSegMolWeight(iPrintCount).ToString("G") & "*", fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                    End If

                End If

                If CheckBoxPixelTotalPct.Checked = True Then
                    j = j + 1
                    ev.Graphics.DrawString(sSegPixelTotalPct(iPrintCount).ToString("0.00"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                End If

                If CheckBoxSegSize.Checked = True Then
                    j = j + 1
                    ' The "0" format rounds to a whole number, e.g. 12.6 prints as 13.
                    ev.Graphics.DrawString(sSegSize(iPrintCount).ToString("0"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                End If

                If CheckBoxSegSizePct.Checked = True Then
                    j = j + 1
                    ev.Graphics.DrawString(sSegSizePct(iPrintCount).ToString("0.00"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                End If

                If CheckBoxMaximumPixel.Checked = True Then
                    j = j + 1
                    ev.Graphics.DrawString(sSegMaximumPixel(iPrintCount).ToString("0"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                End If

                If CheckBoxAveragePixel.Checked = True Then
                    j = j + 1
                    ev.Graphics.DrawString(sSegAveragePixel(iPrintCount).ToString("0.00"), fPrintFont, Brushes.Black, sLeftMargin + ((j * sColumn) * ev.MarginBounds.Width), sYPos, New StringFormat)
                End If

                i = i + 1                                                                           'Increment for next y-position
                'Note that below will give time to escape key handler, the long way 'round
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
        End If

        ' After the loop, iPrintCount is the last row drawn if the page filled, or one past iNum
        ' if the data ran out. Only the first case with rows still left asks for another page.
        ' Example: 150 XY rows at 59 per page end pages at rows 59 and 118, and the third page
        ' reaches 151 and stops.
        If iPrintCount < iNum Then
            'If more lines exit, print another page
            ev.HasMorePages = True
        Else
            'If no more lines exit, we are done
            ev.HasMorePages = False
        End If

        Exit Sub

L0:
        ' cLocation names the routine for the message that GeneralErrorHandler shows.
        cLocation = "formSave: PrintMyData"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Resets XY state: both counts go to 0 and both coordinate arrays are cleared to their
    ''' defaults with their sizes kept. sPolarVar(7) returns to 0, so later printing uses the
    ''' Cartesian layout.
    ''' </summary>
    Private Sub ClearXYData()

        On Error GoTo L0

        iXYNum = 0
        iXYNumOld = 0

        Array.Clear(sXTT, 0, sXTT.Length)
        Array.Clear(sYTT, 0, sYTT.Length)

        sPolarVar(7) = 0.0

        bSavePrompt = False

        Exit Sub
L0:
        cLocation = "formSave: ClearGelData"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Resets gel state: the count, the background and foreground averages, the sCalibrateLSQ
    ''' values and the sequence text, then every per-segment array. Array.Clear sets elements to 0,
    ''' False or Nothing and keeps each array's length, so later indexing stays in bounds.
    ''' </summary>
    Private Sub ClearGelData()

        On Error GoTo L0

        iGelNum = 0

        sSegAvgBack = 0.0
        sSegAvgFore = 0.0
        sCalibrateLSQA = 0.0
        sCalibrateLSQB = 0.0
        sCalibrateLSQC = 0.0
        cSequenceString = ""

        Array.Clear(cSegName, 0, cSegName.Length)
        Array.Clear(bSegName, 0, bSegName.Length)
        Array.Clear(iGelBoxLeft, 0, iGelBoxLeft.Length)
        Array.Clear(iGelBoxTop, 0, iGelBoxTop.Length)
        Array.Clear(iGelBoxRight, 0, iGelBoxRight.Length)
        Array.Clear(iGelBoxBottom, 0, iGelBoxBottom.Length)
        Array.Clear(sSegPixelTotalRaw, 0, sSegPixelTotalRaw.Length)
        Array.Clear(sSegPixelTotalAdj, 0, sSegPixelTotalAdj.Length)
        Array.Clear(sSegPixelTotalNorm, 0, sSegPixelTotalNorm.Length)
        Array.Clear(sSegSize, 0, sSegSize.Length)
        Array.Clear(sSegPixelTotalPct, 0, sSegPixelTotalPct.Length)
        Array.Clear(sSegSizePct, 0, sSegSizePct.Length)
        Array.Clear(sSegBackground, 0, sSegBackground.Length)
        Array.Clear(sSegMolWeight, 0, sSegMolWeight.Length)
        Array.Clear(iSegMolWeightFlag, 0, iSegMolWeightFlag.Length)
        Array.Clear(sSegMaximumPixel, 0, sSegMaximumPixel.Length)
        Array.Clear(sSegAveragePixel, 0, sSegAveragePixel.Length)
        Array.Clear(sSegYPosition, 0, sSegYPosition.Length)
        Array.Clear(sSegConcentration, 0, sSegConcentration.Length)
        Array.Clear(iSegConcentrationFlag, 0, iSegConcentrationFlag.Length)
        Array.Clear(sSegRelMobility, 0, sSegRelMobility.Length)
        Array.Clear(iDensityNumPeak, 0, iDensityNumPeak.Length)
        Array.Clear(bDensityStoredPeaks, 0, bDensityStoredPeaks.Length)

        bSavePrompt = False

        Exit Sub
L0:
        cLocation = "formSave: ClearGelData"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Restores the default cursor on the form and on both grids before closing, so none is left
    ''' showing a changed cursor.
    ''' </summary>
    Private Sub CloseFormSave()

        On Error GoTo L0

        Me.Cursor = Cursors.Default
        DataGridViewXY.Cursor = Cursors.Default
        DataGridViewGel.Cursor = Cursors.Default

        ' The pages that close from Shown do so before this dialog is activated; under Mono a Close
        ' is then ignored while the modal form that opened it (formGel, formXY) has the keyboard
        ' focus, so the dialog's result ends it.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

        Exit Sub
L0:
        cLocation = "formSave: CloseFormSave"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Converts any value to Single, returning 0 for anything IsNumeric rejects; e.g. "abc" gives 0
    ''' and "2.5" gives 2.5.
    ''' </summary>
    Private Function myCSng(ByVal myNumber As Object) As Single

        On Error GoTo L0

        If IsNumeric(myNumber) Then
            Return CSng(myNumber)
        Else
            Return 0.0
        End If

        Exit Function

' A conversion that raises an error shows an error box and clears Err. It then returns the
' unassigned local, which is 0.
L0:

        Dim mySng As Single

        If Err.Number Then
            cMessage = "A single precision conversion problem of type..." & ControlChars.NewLine & "   ' " & Err.Description & "'" & ControlChars.NewLine & ControlChars.NewLine & "occurred in module... " & ControlChars.NewLine & "   'formSave: myCSng'" & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & "Please contact customer support if this error persists:" & ControlChars.NewLine & ControlChars.NewLine & "Example Labs, Inc." & ControlChars.NewLine & "Tel: 1-555-010-0100 (U.S.A)" & ControlChars.NewLine & "E-mail: info@examplelabs.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If

        Return mySng

    End Function

    ''' <summary>
    ''' Converts to Integer, returning 0 instead of raising for non-numeric input or anything
    ''' outside the Int32 range. CInt rounds halves to even, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Private Function myCInt(ByVal myNumber As Object) As Integer

        On Error GoTo L0

        If IsNumeric(myNumber) Then
            If CSng(myNumber) > -2147483648.0 And CSng(myNumber) < 2147483648.0 Then
                Return CInt(myNumber)
            Else
                Return 0
            End If
        Else
            Return 0
        End If

        Exit Function

' As in myCSng, an error shows a message box, clears Err and returns 0.
L0:

        Dim myInt As Integer

        If Err.Number Then
            cMessage = "An integer conversion problem of type..." & ControlChars.NewLine & "   ' " & Err.Description & "'" & ControlChars.NewLine & ControlChars.NewLine & "occurred in module... " & ControlChars.NewLine & "   'formSave: myCInt'" & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & "Please contact customer support if this error persists:" & ControlChars.NewLine & ControlChars.NewLine & "Example Labs, Inc." & ControlChars.NewLine & "Tel: 1-555-010-0100 (U.S.A)" & ControlChars.NewLine & "E-mail: info@examplelabs.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If

        Return myInt

    End Function
    
    'Core file save subroutine error handler
    Private Sub SaveErrorHandler()

        'Disactivate save form
        Me.Cursor = Cursors.Default
        ' Reports a file save failure using the Err state and the cLocation left by the caller,
        ' offering Retry and Cancel. Cancel closes the dialog through CloseFormSave, while Retry
        ' returns with the form left open. When Err.Number is 0 nothing is shown.
        DataGridViewXY.Cursor = Cursors.Default
        DataGridViewGel.Cursor = Cursors.Default
        'Display error message to user
        If Err.Number Then
            cMessage = "A general error of type..." & ControlChars.NewLine & "   ' " & Err.Description & "'" & ControlChars.NewLine & ControlChars.NewLine & "occurred in module... " & ControlChars.NewLine & "   '" & cLocation & "'" & ControlChars.NewLine & ControlChars.NewLine & "Make sure the current user has write privileges for this folder. You may need to adjust the" & ControlChars.NewLine & "user privileges property of this folder, or log on to this computer with write privileges." & ControlChars.NewLine & ControlChars.NewLine & "Contact Customer Support for further assistance:" & ControlChars.NewLine & ControlChars.NewLine & "Example Labs, Inc." & ControlChars.NewLine & "Tel: 1-555-010-0100 (U.S.A)" & ControlChars.NewLine & "E-mail: info@examplelabs.example"
            ' The button pressed is stored as an integer in iMessageButton and compared with
            ' DialogResult.Cancel below.
            iMessageButton = CInt(MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error))
            Err.Clear()

            If iMessageButton = System.Windows.Forms.DialogResult.Cancel Then
                Call CloseFormSave()
            Else

            End If

        Else

        End If

    End Sub
        
End Class
