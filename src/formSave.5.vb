' Shows the shared save and open dialogs and writes or reads several kinds of data as plain text,
' one value or row per line. The data covers (x,y) or polar point lists, a JCAMP DX export, axis
' setup parameters, gel segment positions, intensity calibration coefficients and density
' profiles. Each Show method sets the form caption, dialog title and filter, runs the dialog, and
' then streams module-level arrays and settings to or from the chosen file. Point data comes from
' sXTT and sYTT, indexed 1 through iXYNum. The JCAMP export takes two steps: ShowSaveXY fills
' header labels and shows PanelJCAMP, and ButtonJCAMPOK_Click later writes to the name still held
' by SaveFileDialog1.
Imports System.IO

Partial Public Class formSave
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current point list in Cartesian or polar form. sPolarVar(7) selects the mode, 0
    ''' for (x,y) and 1 for polar, and only mode 0 offers JCAMP DX as a third filter choice.
    ''' </summary>
    Private Sub ShowSaveXY()

        On Error GoTo ErrorHandler
        ' Declared before any file work so the error handler can tell whether a writer was opened
        ' and needs closing.
        Dim StrOut As System.IO.StreamWriter = Nothing

        Dim StrTemp As String = ""

        ' The caption text follows the coordinate mode. Any sPolarVar(7) value other than 0 or 1
        ' leaves StrTemp empty, giving a caption of "Save  Data".
        If myCInt(sPolarVar(7)) = 0 Then
            StrTemp = "(x,y)"
        ElseIf myCInt(sPolarVar(7)) = 1 Then
            StrTemp = "(r, " & Chr(216) & ")"
        End If

        Me.Text = "Save " & StrTemp & " Data"
        SaveFileDialog1.Title = "Save " & StrTemp & " Data"
        If sPolarVar(7) = CSng(0) Then
            SaveFileDialog1.Filter = "ASCII Text [Tab delimited]|*.*|ASCII Text [Comma delimited - csv]|*.*|JCAMP DX|*.*"
            ' iFilterIndexFlag remembers the format picked last time, so a previous JCAMP choice
            ' of 3 reopens on JCAMP. Zero means nothing has been picked yet, and the dialog falls
            ' back to tab-delimited.
            If iFilterIndexFlag <> 0 Then
                SaveFileDialog1.FilterIndex = iFilterIndexFlag
            Else
                SaveFileDialog1.FilterIndex = 1
            End If

        End If
        If sPolarVar(7) = CSng(1) Then
            SaveFileDialog1.Filter = "ASCII Text [Tab delimited]|*.*|ASCII Text [Comma delimited - csv]|*.*"
            ' Polar mode offers only two formats, so a remembered 3 is mapped back to 1 rather
            ' than pointing past the end of the filter list.
            If iFilterIndexFlag = 2 Then
                SaveFileDialog1.FilterIndex = 2
            Else
                SaveFileDialog1.FilterIndex = 1
            End If
        End If

        ' The dialog asks before replacing an existing file, so the writers below can open the
        ' chosen name directly and overwrite it.
        SaveFileDialog1.OverwritePrompt = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Stored right away so the next save of any kind handled here preselects the same
            ' format.
            iFilterIndexFlag = SaveFileDialog1.FilterIndex

            ' Tab and comma output are written at once. JCAMP needs extra header fields from the
            ' user and is handled in the branch further down.
            If SaveFileDialog1.FilterIndex = 1 Or SaveFileDialog1.FilterIndex = 2 Then

                StrOut = New System.IO.StreamWriter(SaveFileDialog1.FileName)
                Dim v As Integer

                Me.Cursor = Cursors.WaitCursor

                ' Points are 1-based, and an iXYNum of 0 writes no rows at all.
                For v = 1 To iXYNum

                    If sPolarVar(7) = CSng(0) Then
                        If SaveFileDialog1.FilterIndex = 1 Then
                            StrOut.WriteLine(sXTT(v) & Chr(9) & sYTT(v))
                        End If
                        If SaveFileDialog1.FilterIndex = 2 Then
                            StrOut.WriteLine(sXTT(v) & "," & sYTT(v))
                        End If
                    End If
                    If sPolarVar(7) = CSng(1) Then
                        ' The Cartesian pair goes in through sPolarVar slots 9 and 10, and the
                        ' converted pair is read back from slots 11 and 12 after ConvertPolar
                        ' returns. These steps must stay in this order.
                        sPolarVar(9) = sXTT(v)
                        sPolarVar(10) = sYTT(v)
                        ConvertPolar()
                        If SaveFileDialog1.FilterIndex = 1 Then
                            StrOut.WriteLine(sPolarVar(11) & Chr(9) & sPolarVar(12))
                        End If
                        If SaveFileDialog1.FilterIndex = 2 Then
                            StrOut.WriteLine(sPolarVar(11) & "," & sPolarVar(12))
                        End If
                    End If
                Next v

                ' Demo builds append a trailing line made from the last character of three y
                ' values: the first, the middle and the last. For iXYNum = 7, Int(7 / 2) is 3, so
                ' the characters come from sYTT(1), sYTT(3) and sYTT(7). For a single point the
                ' middle index is 0.
                If bDemo = True Then
                    StrOut.WriteLine("UN-SCAN-IT Demo Program File Serial No: " & Strings.Right(CStr( _
                    sYTT(1)), 1) & Strings.Right(CStr(sYTT(myCInt(Int(iXYNum / 2)))), 1) & Strings.Right(CStr( _
                    sYTT(iXYNum)), 1))
                End If

                StrOut.Close()

                Me.Cursor = Cursors.Default

                ' The unsaved-data flag is cleared only after the writer has closed without error.
                bSavePrompt = False

            End If

            ' After a tab or comma save this test fails and the Else branch closes the form. The
            ' JCAMP branch instead keeps the form open for the header panel.
            If SaveFileDialog1.FilterIndex = 3 Then

                SaveFileDialog1.Title = "JCAMP DX Format"
                Me.Left += 10000
                ' Enter and Escape now map to the JCAMP OK and Cancel buttons, so the keyboard can
                ' finish or abandon the export from the panel.
                Me.CancelButton = ButtonJCAMPCancel
                Me.AcceptButton = ButtonJCAMPOK

                Dim v As Integer
                Dim ymax As Single
                Dim ymin As Single

                ' The y range starts from the first point and is widened in a single pass. If
                ' iXYNum is 0 the loop does not run, and both ends stay at sYTT(1).
                ymin = sYTT(1)
                ymax = sYTT(1)

                Me.Cursor = Cursors.WaitCursor

                For v = 1 To iXYNum
                    If sYTT(v) < ymin Then ymin = sYTT(v)
                    If sYTT(v) > ymax Then ymax = sYTT(v)
                Next v

                Me.Cursor = Cursors.Default

                ' These labels hold complete header lines that ButtonJCAMPOK_Click writes
                ' verbatim, so the values shown to the user are exactly the values saved.
                LabelJCAMP10.Text = "##FIRSTX= " & sXTT(1)
                LabelJCAMP11.Text = "##LASTX= " & sXTT(iXYNum)
                LabelJCAMP12.Text = "##NPOINTS= " & CStr(iXYNum)
                LabelJCAMP13.Text = "##FIRSTY= " & sYTT(1)
                LabelJCAMP14.Text = "##MAXY= " & CStr(ymax)
                LabelJCAMP15.Text = "##MINY= " & CStr(ymin)

                ' No file is written here. The export finishes only when ButtonJCAMPOK_Click runs.
                PanelJCAMP.Visible = True

            Else

                CloseFormSave()

            End If

        Else

            CloseFormSave()

        End If

        Exit Sub

' Records the method name for SaveErrorHandler, then passes any writer opened above to
' CloseWriterAfterError. Execution does not resume, so the rest of the method is skipped.
ErrorHandler:

        cLocation = "formSave: ShowSaveXY"
        SaveErrorHandler()
        If StrOut IsNot Nothing Then CloseWriterAfterError(StrOut)

    End Sub

    ''' <summary>
    ''' Writes the JCAMP DX file to the name chosen earlier in ShowSaveXY, so it depends on that
    ''' dialog having returned OK with filter 3. The file is sixteen header lines in fixed label
    ''' order, then the data, then an end marker.
    ''' </summary>
    Private Sub ButtonJCAMPOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonJCAMPOK.Click

        On Error GoTo ErrorHandler
        Dim StrOut As System.IO.StreamWriter = Nothing

        StrOut = New System.IO.StreamWriter(SaveFileDialog1.FileName)
        Dim v As Integer

        Me.Cursor = Cursors.WaitCursor

        ' Labels 2, 8, 9 and 16 are written alone as fixed lines. Each other label is joined to
        ' what the user typed into its matching text box.
        StrOut.WriteLine(LabelJCAMP1.Text & TextBoxJCAMP1.Text)
        StrOut.WriteLine(LabelJCAMP2.Text)
        StrOut.WriteLine(LabelJCAMP3.Text & TextBoxJCAMP2.Text)
        StrOut.WriteLine(LabelJCAMP4.Text & TextBoxJCAMP3.Text)
        StrOut.WriteLine(LabelJCAMP5.Text & TextBoxJCAMP4.Text)
        StrOut.WriteLine(LabelJCAMP6.Text & TextBoxJCAMP5.Text)
        StrOut.WriteLine(LabelJCAMP7.Text & TextBoxJCAMP6.Text)
        StrOut.WriteLine(LabelJCAMP8.Text)
        StrOut.WriteLine(LabelJCAMP9.Text)
        StrOut.WriteLine(LabelJCAMP10.Text)
        StrOut.WriteLine(LabelJCAMP11.Text)
        StrOut.WriteLine(LabelJCAMP12.Text)
        StrOut.WriteLine(LabelJCAMP13.Text)
        StrOut.WriteLine(LabelJCAMP14.Text)
        StrOut.WriteLine(LabelJCAMP15.Text)
        StrOut.WriteLine(LabelJCAMP16.Text)

        ' Points are written two per line as "x, y; x, y". The upper bound rounds iXYNum down to
        ' an even count: for 5 points Floor(2.5) is 2 and the bound is 4, so v takes 1 and 3,
        ' covering points 1 to 4, and the check below writes point 5 alone.
        For v = 1 To myCInt(CSng(2) * Math.Floor(iXYNum / 2)) Step 2
            ' LTrim removes any leading spaces from the y values and from the second x before they
            ' are joined.
            StrOut.WriteLine(sXTT(v) & ", " & LTrim(sYTT(v)) & "; " & LTrim(sXTT(v + 1)) & ", " & LTrim(sYTT(v + 1)))
        Next v

        ' An odd count leaves the last point unpaired, so it gets a line of its own. An even count
        ' skips this.
        If iXYNum Mod 2 = 1 Then
            StrOut.WriteLine(sXTT(iXYNum) & ", " & LTrim(sYTT(iXYNum)))
        End If

        StrOut.WriteLine("##END=")

        StrOut.Close()

        Me.Cursor = Cursors.Default

        ' The data is marked as saved only after the file has been closed without error.
        bSavePrompt = False

        CloseFormSave()

        Exit Sub

' This handler reports through GeneralErrorHandler rather than SaveErrorHandler, then passes any
' open writer to CloseWriterAfterError. The form is not closed on this path.
ErrorHandler:

        cLocation = "formSave: ButtonJCAMPOK_Click"
        GeneralErrorHandler()
        If StrOut IsNot Nothing Then CloseWriterAfterError(StrOut)

    End Sub

    ''' <summary>
    ''' Abandons the JCAMP export without writing a file.
    ''' </summary>
    Private Sub ButtonJCAMPCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonJCAMPCancel.Click
        CloseFormSave()
    End Sub

    ''' <summary>
    ''' Saves the axis calibration and scan settings as one value per line, between SETUP INFO BEGIN
    ''' and SETUP INFO END markers.
    ''' </summary>
    Private Sub ShowSaveXYAxis()

        On Error GoTo ErrorHandler
        Dim StrOut As System.IO.StreamWriter = Nothing

        Me.Text = "Save Axis Setup Parameters"
        SaveFileDialog1.Title = "Save Axis Setup Parameters"

        ' The filter and index are set only in Cartesian mode. In polar mode the dialog keeps
        ' whatever filter it last had.
        If sPolarVar(7) = CSng(0) Then
            SaveFileDialog1.Filter = "Axis Setup Parameter File [ASCII Text Tab delimited]|*.*"
            SaveFileDialog1.FilterIndex = 1
        End If

        SaveFileDialog1.OverwritePrompt = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            iFilterIndexFlag = SaveFileDialog1.FilterIndex

            ' With the single-entry filter set above, index 1 is the only choice, so this branch
            ' runs for every confirmed save in Cartesian mode.
            If SaveFileDialog1.FilterIndex = 1 Then

                StrOut = New System.IO.StreamWriter(SaveFileDialog1.FileName)
                Dim v As Integer

                Me.Cursor = Cursors.WaitCursor

                ' The order of the lines below is the file format. A reader must take the values
                ' back in exactly this sequence, so adding, removing or reordering a line changes
                ' the format.
                StrOut.WriteLine("SETUP INFO BEGIN")
                StrOut.WriteLine(iXYScanModeType)
                StrOut.WriteLine(iXYScanModeValue)
                StrOut.WriteLine(iXYViewType)
                StrOut.WriteLine(iXYColorType)
                StrOut.WriteLine(iXYScaleType)
                StrOut.WriteLine(iXYPointMethod)
                StrOut.WriteLine(iXYLineSide)
                StrOut.WriteLine(iXYLineDirection)
                StrOut.WriteLine(iXYGridFilter)
                StrOut.WriteLine(iXYLineAlgorithm)
                StrOut.WriteLine(iXYSpeed)
                StrOut.WriteLine(iXYMultiLine)
                StrOut.WriteLine(iXYCyclicMode)
                StrOut.WriteLine(iXYCyclicReverse)
                StrOut.WriteLine(iXYDashedMethod)
                StrOut.WriteLine(iXYManualMethod)
                StrOut.WriteLine(iXYAngleUnits)
                StrOut.WriteLine(iXYGrayScaleRange)
                StrOut.WriteLine(iXYGridFilterRange)
                StrOut.WriteLine(iXYDashedVertWindow)
                StrOut.WriteLine(iXYManualSearchSize)
                ' Each color is stored as three integer lines, red, green and blue, with the
                ' foreground first and the background second.
                StrOut.WriteLine(CInt(cForeColor.R))
                StrOut.WriteLine(CInt(cForeColor.G))
                StrOut.WriteLine(CInt(cForeColor.B))
                StrOut.WriteLine(CInt(cBackColor.R))
                StrOut.WriteLine(CInt(cBackColor.G))
                StrOut.WriteLine(CInt(cBackColor.B))
                StrOut.WriteLine(iRGB4A)
                StrOut.WriteLine(iRGB5A)
                StrOut.WriteLine(iRGB6A)
                StrOut.WriteLine(iHSB4A)
                StrOut.WriteLine(iHSB5A)
                StrOut.WriteLine(iHSB6A)
                StrOut.WriteLine(iFilterDataColor)
                StrOut.WriteLine(iFilterGridColor)
                StrOut.WriteLine(iFilterColorAvg)
                StrOut.WriteLine(iXPosColor)
                StrOut.WriteLine(iYPosColor)
                StrOut.WriteLine(iXPosColorGrid)
                StrOut.WriteLine(iYPosColorGrid)
                StrOut.WriteLine(iXPosXmin)
                StrOut.WriteLine(iYPosXmin)
                StrOut.WriteLine(sXValXmin)
                StrOut.WriteLine(sXValXminTemp)
                StrOut.WriteLine(iXPosXmax)
                StrOut.WriteLine(iYPosXmax)
                StrOut.WriteLine(sXValXmax)
                StrOut.WriteLine(sXValXmaxTemp)
                StrOut.WriteLine(iXPosYmin)
                StrOut.WriteLine(iYPosYmin)
                StrOut.WriteLine(sYValYmin)
                StrOut.WriteLine(sYValYminTemp)
                StrOut.WriteLine(iXPosYmax)
                StrOut.WriteLine(iYPosYmax)
                StrOut.WriteLine(sYValYmax)
                StrOut.WriteLine(sYValYmaxTemp)
                StrOut.WriteLine(iXPosOrigin)
                StrOut.WriteLine(iYPosOrigin)
                StrOut.WriteLine(sXValOrigin)
                StrOut.WriteLine(sYValOrigin)
                StrOut.WriteLine(iXPosRTheta1)
                StrOut.WriteLine(iYPosRTheta1)
                StrOut.WriteLine(sXValRTheta1)
                StrOut.WriteLine(sYValRTheta1)
                StrOut.WriteLine(iXPosRTheta2)
                StrOut.WriteLine(iYPosRTheta2)
                StrOut.WriteLine(sXValRTheta2)
                StrOut.WriteLine(sYValRTheta2)
                StrOut.WriteLine(iXPosULim)
                StrOut.WriteLine(iYPosULim)
                StrOut.WriteLine(iYPosULimDashed)
                StrOut.WriteLine(iXPosLLim)
                StrOut.WriteLine(iYPosLLim)
                StrOut.WriteLine(iYPosLLimDashed)
                StrOut.WriteLine(iXPosFlat)
                StrOut.WriteLine(iYPosFlat)
                StrOut.WriteLine(iXPosFlatGrid)
                StrOut.WriteLine(iYPosFlatGrid)
                StrOut.WriteLine(iXPosLLeft)
                StrOut.WriteLine(iYPosLLeft)
                StrOut.WriteLine(iXPosURight)
                StrOut.WriteLine(iYPosURight)
                StrOut.WriteLine(iXPosBegin)
                StrOut.WriteLine(iYPosBegin)
                StrOut.WriteLine(iXPosEnd)
                StrOut.WriteLine(iYPosEnd)
                StrOut.WriteLine(iXPosEnd1)
                StrOut.WriteLine(iXPosEnd2)

                ' Ten pause bars, indices 0 to 9, give twenty lines: the x position then the y
                ' position of each bar.
                For v = 0 To 9
                    StrOut.WriteLine(iXPosPauseBar(v))
                    StrOut.WriteLine(iYPosPauseBar(v))
                Next v

                StrOut.WriteLine(iXPosDivider)
                StrOut.WriteLine(iYPosDivider)
                StrOut.WriteLine(sThetaRadians)
                StrOut.WriteLine(sThetaDegrees)
                StrOut.WriteLine(iLineThickness)
                StrOut.WriteLine(iDataLineThickness)
                StrOut.WriteLine(iGridLineThickness)
                ' The end marker follows the three line-thickness values, so a reader can check it
                ' to confirm the whole block was read.
                StrOut.WriteLine("SETUP INFO END")

                StrOut.Close()

                Me.Cursor = Cursors.Default

            End If

            ' The form closes whether or not a file was written. This save leaves bSavePrompt
            ' unchanged.
            CloseFormSave()

        Else

            CloseFormSave()

        End If

        Exit Sub

ErrorHandler:

        cLocation = "formSave: ShowSaveXYAxis"
        SaveErrorHandler()
        If StrOut IsNot Nothing Then CloseWriterAfterError(StrOut)

    End Sub

    Private Sub ShowSaveGelPositions()

        ' *********************************************************************************************
        ' Code to save GEL positions
        ' *********************************************************************************************

        On Error GoTo ErrorHandler
        Dim StrOut As System.IO.StreamWriter = Nothing

        ' cGelModeText1 supplies the noun used in the caption, title and filter, so the same code
        ' serves each gel mode.
        Me.Text = "Save " & cGelModeText1 & " Positions"
        SaveFileDialog1.Title = "Save " & cGelModeText1 & " Positions"

        SaveFileDialog1.Filter = cGelModeText1 & " Position File [ASCII Text Tab delimited]|*.*"
        SaveFileDialog1.FilterIndex = 1

        SaveFileDialog1.OverwritePrompt = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            iFilterIndexFlag = SaveFileDialog1.FilterIndex

            If SaveFileDialog1.FilterIndex = 1 Then

                StrOut = New System.IO.StreamWriter(SaveFileDialog1.FileName)

                Dim v As Integer

                Me.Cursor = Cursors.WaitCursor

                ' The file is the header line, the segment count, eight lines per segment in a
                ' fixed order, and an end marker. For iGelNum = 2 that is 1 + 1 + 16 + 1 = 19
                ' lines, and ShowLoadGelPositions reads the same order back.
                StrOut.WriteLine("SEGMENT POSITION INFO BEGIN")
                StrOut.WriteLine(iGelNum)
                ' Segments are 1-based. A count of 0 writes only the markers and the count.
                For v = 1 To iGelNum
                    StrOut.WriteLine(bSegName(v))
                    StrOut.WriteLine(cSegName(v))
                    StrOut.WriteLine(iGelBoxLeft(v))
                    StrOut.WriteLine(iGelBoxRight(v))
                    StrOut.WriteLine(iGelBoxTop(v))
                    StrOut.WriteLine(iGelBoxBottom(v))
                    StrOut.WriteLine(iGelBoxCloneColumn(v))
                    StrOut.WriteLine(iGelBoxCloneRow(v))
                Next v

                StrOut.WriteLine("SEGMENT POSITION INFO END")

                StrOut.Close()

                Me.Cursor = Cursors.Default

            End If

            CloseFormSave()

        Else

            CloseFormSave()

        End If

        Exit Sub

ErrorHandler:

        cLocation = "formSave: ShowSaveGelPositions"
        SaveErrorHandler()
        If StrOut IsNot Nothing Then CloseWriterAfterError(StrOut)

    End Sub

    Private Sub ShowLoadGelPositions()

        ' ***********************************************************************************************
        ' Code to load GEL positions
        ' ***********************************************************************************************
        On Error GoTo ErrorHandler

        Me.Text = "Load " & cGelModeText1 & " Positions"
        OpenFileDialog1.Title = "Load " & cGelModeText1 & " Positions"
        ' Clearing the name keeps an earlier file from being offered as the default.
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.Filter = cGelModeText1 & " Position File (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        ' With CheckFileExists set, the dialog rejects a name that does not exist, so the reader
        ' below opens an existing file.
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Multiselect = False


        Dim StrInp As StreamReader = Nothing
        Dim testdialogresult As DialogResult = OpenFileDialog1.ShowDialog()
        If testdialogresult = Windows.Forms.DialogResult.OK Then

            StrInp = New StreamReader(OpenFileDialog1.FileName)
            Dim v As Integer

            ' ReadLine returns Nothing on an empty file, and VB compares Nothing as an empty
            ' string. An empty file therefore fails the header test and shows the message.
            Dim StrTemp As String = StrInp.ReadLine()

            If (StrTemp <> "SEGMENT POSITION INFO BEGIN") Then
                MessageBox.Show("This file is not a valid " & cGelModeText1 & " Position file. Loading Canceled!", "Load " & cGelModeText1 & " Positions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else

                ' The count read here replaces iGelNum before any segment is read. Each segment
                ' takes the next eight lines in the order ShowSaveGelPositions writes them, and
                ' the end marker is never read or checked.
                iGelNum = CInt(StrInp.ReadLine)
                For v = 1 To iGelNum
                    ' A line that CBool or CInt cannot convert raises an error and jumps to the
                    ' handler. iGelNum and the segments read so far are already changed by then.
                    bSegName(v) = CBool(StrInp.ReadLine)
                    cSegName(v) = StrInp.ReadLine
                    iGelBoxLeft(v) = CInt(StrInp.ReadLine)
                    iGelBoxRight(v) = CInt(StrInp.ReadLine)
                    iGelBoxTop(v) = CInt(StrInp.ReadLine)
                    iGelBoxBottom(v) = CInt(StrInp.ReadLine)
                    iGelBoxCloneColumn(v) = CInt(StrInp.ReadLine)
                    iGelBoxCloneRow(v) = CInt(StrInp.ReadLine)

                Next v

            End If

            StrInp.Close()
        Else
            CloseFormSave()
        End If
        CloseFormSave()

        Exit Sub

' The reader is closed before the error is reported, and this handler uses GeneralErrorHandler.
ErrorHandler:

        cLocation = "formSave: ShowLoadGelPositions"
        If StrInp IsNot Nothing Then StrInp.Close()
        GeneralErrorHandler()

    End Sub

    Private Sub ShowSaveGelCalibration()

        ' *********************************************************************************************
        ' Code to save GEL calibration data
        ' *********************************************************************************************

        On Error GoTo ErrorHandler
        Dim StrOut As System.IO.StreamWriter = Nothing

        Me.Text = "Save Intensity Calibration Data"
        SaveFileDialog1.Title = "Save Intensity Calibration Data"

        SaveFileDialog1.Filter = "Intensity Calibration File [ASCII Text Tab delimited]|*.*"
        SaveFileDialog1.FilterIndex = 1

        SaveFileDialog1.OverwritePrompt = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            iFilterIndexFlag = SaveFileDialog1.FilterIndex

            If SaveFileDialog1.FilterIndex = 1 Then

                StrOut = New System.IO.StreamWriter(SaveFileDialog1.FileName)

                Me.Cursor = Cursors.WaitCursor

                ' The header text, including its doubled INFO, must match the string
                ' ShowLoadGelCalibration checks exactly, or the saved file will be refused on
                ' load.
                StrOut.WriteLine("INTENSITY CALIBRATION INFO INFO BEGIN")
                ' The three coefficients are stored one per line, in the order A, B, C that the
                ' loader reads them.
                StrOut.WriteLine(sCalibrateLSQA)
                StrOut.WriteLine(sCalibrateLSQB)
                StrOut.WriteLine(sCalibrateLSQC)
                StrOut.WriteLine("INTENSITY CALIBRATION INFO INFO END")

                StrOut.Close()

                Me.Cursor = Cursors.Default

            End If

            CloseFormSave()

        Else

            CloseFormSave()

        End If

        Exit Sub

ErrorHandler:

        cLocation = "formSave: ShowSaveGelCalibration"
        SaveErrorHandler()
        If StrOut IsNot Nothing Then CloseWriterAfterError(StrOut)

    End Sub

    Private Sub ShowLoadGelCalibration()

        ' ***********************************************************************************************
        ' Code to load Calibration data
        ' ***********************************************************************************************
        On Error GoTo ErrorHandler

        Me.Text = "Load Intensity Calibration Data"
        OpenFileDialog1.Title = "Load Intensity Calibration Data"
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.Filter = "Intensity Calibration Data File (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Multiselect = False


        Dim StrInp As StreamReader = Nothing
        Dim testdialogresult As DialogResult = OpenFileDialog1.ShowDialog()
        If testdialogresult = Windows.Forms.DialogResult.OK Then

            StrInp = New StreamReader(OpenFileDialog1.FileName)

            Dim StrTemp As String = StrInp.ReadLine()

            ' Unlike the gel position loader, a bad header here resets all three coefficients to
            ' zero instead of keeping the old values.
            If (StrTemp <> "INTENSITY CALIBRATION INFO INFO BEGIN") Then

                MessageBox.Show("This file is not a valid Intensity Calibration Data file. Loading Canceled!", "Load Intensity Calibration Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                sCalibrateLSQA = CSng(0)
                sCalibrateLSQB = CSng(0)
                sCalibrateLSQC = CSng(0)

            Else

                ' Each value goes through CSng, so a line that is not a number raises an error and
                ' jumps to the handler. The end marker is not read.
                sCalibrateLSQA = CSng(StrInp.ReadLine)
                sCalibrateLSQB = CSng(StrInp.ReadLine)
                sCalibrateLSQC = CSng(StrInp.ReadLine)

            End If

            StrInp.Close()

        Else

            CloseFormSave()

        End If
        CloseFormSave()

        Exit Sub

ErrorHandler:

        cLocation = "formSave: ShowLoadGelCalibration"
        If StrInp IsNot Nothing Then StrInp.Close()
        GeneralErrorHandler()

    End Sub

    Private Sub ShowSaveGelDensity()

        ' *********************************************************************************************
        ' Code to Save Density Profile (x,y) data
        ' *********************************************************************************************


        On Error GoTo ErrorHandler
        Dim StrOut As System.IO.StreamWriter = Nothing

        Me.Text = "Save Density Profile as (x,y) Data"
        SaveFileDialog1.Title = "Save Density Profile as (x,y) Data"
        ' No FilterIndex is set here, so the dialog opens on the index it held from its last use.
        SaveFileDialog1.Filter = "ASCII Text [Tab delimited]|*.*|ASCII Text [Comma delimited - csv]|*.*"
        SaveFileDialog1.OverwritePrompt = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            iFilterIndexFlag = SaveFileDialog1.FilterIndex

            ' Both formats write the same rows from sXTT and sYTT, differing only in the tab or
            ' comma separator, and no polar conversion is applied.
            If SaveFileDialog1.FilterIndex = 1 Or SaveFileDialog1.FilterIndex = 2 Then

                StrOut = New System.IO.StreamWriter(SaveFileDialog1.FileName)
                Dim v As Integer

                Me.Cursor = Cursors.WaitCursor

                For v = 1 To iXYNum

                    If SaveFileDialog1.FilterIndex = 1 Then
                        StrOut.WriteLine(sXTT(v) & Chr(9) & sYTT(v))
                    End If
                    If SaveFileDialog1.FilterIndex = 2 Then
                        StrOut.WriteLine(sXTT(v) & "," & sYTT(v))
                    End If
                Next v

                ' Adds the same demo trailer as ShowSaveXY: the last characters of the first,
                ' middle and last y values.
                If bDemo = True Then
                    StrOut.WriteLine("UN-SCAN-IT Demo Program File Serial No: " & Strings.Right(CStr( _
                    sYTT(1)), 1) & Strings.Right(CStr(sYTT(myCInt(Int(iXYNum / 2)))), 1) & Strings.Right(CStr( _
                    sYTT(iXYNum)), 1))
                End If

                StrOut.Close()

                Me.Cursor = Cursors.Default

            End If

            ' Unlike ShowSaveXY, this path does not clear bSavePrompt before the form closes.
            CloseFormSave()

        Else

            CloseFormSave()

        End If

        Exit Sub

ErrorHandler:

        cLocation = "formSave: ShowSaveGelDensity"
        SaveErrorHandler()
        If StrOut IsNot Nothing Then CloseWriterAfterError(StrOut)

    End Sub

End Class
