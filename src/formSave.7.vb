' Loads (x,y) point data from a file the user picks into the shared arrays sXTT and sYTT and the
' count iXYNum, as part of the formSave form. ShowLoadXY shows an open-file dialog and turns away
' image extensions. It then reads the file's first fixed-size record and uses its first character
' to treat the file as compressed binary, JCAMP-style text or plain ASCII, and runs the parser for
' that kind. Each parser consults shared settings such as bDemo and iNumberFormat, reports
' rejections in message boxes, and every normal exit ends in CloseFormSave. Runtime errors go to
' ErrorHandler, which closes any open file handle or reader before calling GeneralErrorHandler.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class formSave
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' After the dialog, the file is first read as one binary record to classify it and then
    ''' reopened by the parser for its kind, so it is opened two or three times in sequence.
    ''' </summary>
    Private Sub ShowLoadXY()
        ' Any runtime error below jumps to ErrorHandler, which uses iFile and sfileOpen to close
        ' whatever is open.
        On Error GoTo ErrorHandler
        Dim BinaryInfo1 As BinaryType1
        Dim BinaryInfo2 As BinaryType2
        Dim sVersion As Integer
        Dim sString1 As String = ""
        Dim sSaveLine As String = ""
        Dim sProductKey1 As String = ""
        Dim sProductKey2 As String = ""
        Dim sFormatType As String = ""
        Dim iFile As Integer
        ' iComma is a character position while scanning text lines, but in the compressed path it
        ' holds the record number being read.
        Dim iComma As Integer
        ' iSC has three roles: a tab-found flag while checking the first ASCII line, the position
        ' of the last delimiter in the JCAMP parser, and the point count in the compressed path.
        Dim iSC As Integer = 0
        Dim ii As Integer
        Dim jj As Integer
        Dim sng1 As Single
        Dim sng2 As Single
        Dim sng3 As Single
        Dim sng4 As Single
        Dim sReadLine As String = ""
        ' Holds the most recently created StreamReader so that ErrorHandler can close it.
        Dim sfileOpen As System.IO.StreamReader = Nothing
        ' One free file number serves every random-access open below; each open is closed before
        ' the number is reused.
        iFile = FreeFile()
        Me.Text = "Load (x,y) Data"
        OpenFileDialog1.Title = "Load (x,y) Data"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "All Files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Multiselect = False
        ' Both message fragments stay empty unless cProductKey is "XY" or "Gel"; they only fill in
        ' the menu hint in later warnings.
        If cProductKey = "XY" Then
            sProductKey1 = "Digitize a sample Graph image"
        End If
        If cProductKey = "XY" Then
            sProductKey2 = "Digitize Graph"
        End If
        If cProductKey = "Gel" Then
            sProductKey1 = "Analyze a sample Gel image or Digitize a sample Graph image"
        End If
        If cProductKey = "Gel" Then
            sProductKey2 = "Analyze Gel or Digitize Graph"
        End If
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The name is upper-cased, so the extension test ignores case; image and PDF files are
            ' refused with a hint pointing to the matching menu.
            If VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".TIF" Or VB.Right(UCase(OpenFileDialog1.FileName), 5) = ".TIFF" Or VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".PCX" Or VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".BMP" Or VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".IMG" Or VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".JPG" Or VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".TGA" Or VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".GIF" Or VB.Right(UCase(OpenFileDialog1.FileName), 4) = ".PDF" Then
                cMessage = "Note: " & "Load (x,y) Data is for loading digital (x,y) ASCII Text data files (not for loading TIF, BMP, JPG, GIF, etc. image files)." & vbCrLf & vbCrLf & "To " & sProductKey1 & ", select the " & sProductKey2 & " menu."
                MessageBox.Show(cMessage, "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CloseFormSave()
                Exit Sub
            End If
            ClearGelData()
            Dim FileBuffer As Integer = iFile
            ' In Random mode with the record length of BinaryType1, reading record 1 takes the
            ' file's first Len(BinaryInfo1) bytes as that structure whatever the real format is,
            ' so one read serves both text and binary files.
            FileOpen(iFile, OpenFileDialog1.FileName, OpenMode.Random, , , Len(BinaryInfo1))
            Dim Record As New BinaryType1()

            Dim FileField As Object
            FileField = 1

            FileGet(FileBuffer, Record, FileField)

            BinaryInfo1 = Record
            FileClose(iFile)
            ' Only the first character of btBinString picks the parser: "*" selects the compressed
            ' reader, "#" the JCAMP reader, and anything else the ASCII reader.
            If VB.Left(BinaryInfo1.btBinString, 1) = "*" Then
                sFormatType = "Compressed"
            Else
                If VB.Left(BinaryInfo1.btBinString, 1) = "#" Then
                    sFormatType = "JCAMP"
                Else
                    sFormatType = "ASCII"
                End If
            End If
            If sFormatType = "ASCII" Then
                TestFileOld()
                ' bFileOldExit is shared state checked right after TestFileOld; when True the file
                ' is refused before any data is read.
                If bFileOldExit Then
                    MessageBox.Show("TestFileOld: Unrecognized file format... Load (x,y) Data is for loading tab or comma delimited ASCII Text data files." & vbCrLf & vbCrLf & "Load (x,y) Data Canceled!", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ClearXYData()
                    CloseFormSave()
                    Exit Sub
                End If
                If bDemo Then
                    TestFileDemo()
                End If
                ' This flag is tested even when bDemo is False, so it must be False outside demo
                ' mode for an ASCII load to go on.
                If bFileDemoExit Then
                    MessageBox.Show("This Demo program only loads (x,y) ASCII text data files that have been saved by the " & cProductName & " program." & vbCrLf & vbCrLf & "To " & sProductKey1 & ", select the " & sProductKey2 & " menu.", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ClearXYData()
                    CloseFormSave()
                    Exit Sub
                End If
                ' Only the first line is read here, for validation; the reader is closed and the
                ' file is reopened later so parsing starts at the top.
                Dim sfileRead As New System.IO.StreamReader(OpenFileDialog1.FileName)
                sfileOpen = sfileRead
                sSaveLine = sfileRead.ReadLine()
                sfileRead.Close()
                If sSaveLine = "" Or VB.Left(sSaveLine, 2) = "" Then
                    MessageBox.Show("Unrecognized file format... Load (x,y) Data is for loading tab or comma delimited ASCII Text data files." & vbCrLf & vbCrLf & "Load (x,y) Data Canceled!", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ClearXYData()
                    CloseFormSave()
                    Exit Sub
                End If
                ' A first line beginning with "Segment" marks gel analysis output, which this
                ' loader refuses.
                If VB.Left(sSaveLine, 7) = "Segment" Then
                    MessageBox.Show("Load (x,y) Data is for loading tab or comma delimited (x,y) ASCII Text data files. Gel Analysis data is not compatible with this feature." & vbCrLf & vbCrLf & "Load (x,y) Data Canceled!", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ClearXYData()
                    CloseFormSave()
                    Exit Sub
                End If
                ' Every character of the first line must be a digit, space, sign, E or e, period,
                ' comma or tab, so "1.5,2.0" passes while "Time,Volts" fails at "T". When
                ' iNumberFormat = 1 a period also fails, and any tab sets iSC for the delimiter
                ' check after the loop.
                For iComma = 1 To Len(sSaveLine)
                    If Mid(sSaveLine, iComma, 1) <> " " And Mid(sSaveLine, iComma, 1) <> "0" And Mid(sSaveLine, iComma, 1) <> "1" And Mid(sSaveLine, iComma, 1) <> "2" And Mid(sSaveLine, iComma, 1) <> "3" And Mid(sSaveLine, iComma, 1) <> "4" And Mid(sSaveLine, iComma, 1) <> "5" And Mid(sSaveLine, iComma, 1) <> "6" And Mid(sSaveLine, iComma, 1) <> "7" And Mid(sSaveLine, iComma, 1) <> "8" And Mid(sSaveLine, iComma, 1) <> "9" And Mid(sSaveLine, iComma, 1) <> "-" And Mid(sSaveLine, iComma, 1) <> "+" And UCase(Mid(sSaveLine, iComma, 1)) <> "E" And Mid(sSaveLine, iComma, 1) <> "." And Mid(sSaveLine, iComma, 1) <> "," And Mid(sSaveLine, iComma, 1) <> vbTab And Mid(sSaveLine, iComma, 1) <> vbCrLf And Mid(sSaveLine, iComma, 1) <> vbCr Then
                        MessageBox.Show("File contains non-numeric characters." & vbCrLf & vbCrLf & "Load (x,y) Data Canceled!", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ClearXYData()
                        CloseFormSave()
                        Exit Sub
                    End If
                    If iNumberFormat = 1 And Mid(sSaveLine, iComma, 1) = "." Then
                        MessageBox.Show("The operating system is currently in international number format. This file contains periods (.), which are not compatible with the international number format." & vbCrLf & vbCrLf & "Load (x,y) Data Canceled!", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ClearXYData()
                        CloseFormSave()
                        Exit Sub
                    End If
                    If Mid(sSaveLine, iComma, 1) = vbTab Then iSC = 1
                Next iComma

                ' With iNumberFormat = 1 only a tab is accepted as the x/y separator, so a first
                ' line without a tab cancels the load.
                If iNumberFormat = 1 And iSC = 0 Then
                    MessageBox.Show("The operating system is currently in international number format. This file is not tab delimited. In international number format mode, " & cProductName & " is only able to load tab delimited files." & vbCrLf & vbCrLf & "Load (x,y) Data Canceled!", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ClearXYData()
                    CloseFormSave()
                    Exit Sub
                End If
                ClearXYData()
                ' Reading restarts at the file's first line, and the first iFileOldVar2 lines are
                ' skipped as header.
                Dim sfileRead2 As New System.IO.StreamReader(OpenFileDialog1.FileName)
                sfileOpen = sfileRead2
                'lines header
                For ii = 1 To iFileOldVar2
                    sSaveLine = sfileRead2.ReadLine()
                Next ii
                ' When bFileOld is set, one more line holds a single number, which is stored in
                ' sXTT(1) before the data loop.
                If bFileOld Then
                    '10 X-min Value
                    sSaveLine = sfileRead2.ReadLine()
                    sXTT(1) = myCSng(sSaveLine)
                End If
                Me.Cursor = Cursors.WaitCursor
                Do
                    sSaveLine = sfileRead2.ReadLine()
                    ' ReadLine returns Nothing at end of file, and Nothing and a blank line both
                    ' compare equal to vbNullString, so reading also stops at the first blank
                    ' line.
                    If sSaveLine = vbNullString Then Exit Do '"End Of File"
                    ' iXYNum counts data lines and is also the array index where each line's point
                    ' is stored.
                    iXYNum = iXYNum + 1
                    ' Outside demo mode, a line starting with this 15-character marker ends
                    ' reading, and that line is not counted.
                    If Not bDemo And VB.Left(sSaveLine, 15) = "UN-SCAN-IT Demo" Then
                        iXYNum = iXYNum - 1
                        Exit Do
                    End If
                    ' In demo mode the line at position iFileDemoLineNum is kept in sString1 for
                    ' the check after the loop, and the count is stepped back so the line adds no
                    ' point.
                    If bDemo And iXYNum = iFileDemoLineNum Then
                        sString1 = sSaveLine
                        iXYNum = iXYNum - 1
                    End If
                    ' The line is split at its first tab, or at its first comma when iNumberFormat
                    ' = 0; for example "2.5<tab>7.25" gives x = 2.5 and y = 7.25. Both sides must
                    ' pass IsNumeric or the whole load is cancelled.
                    For iComma = 1 To Len(sSaveLine)
                        If Mid(sSaveLine, iComma, 1) = vbTab Or (iNumberFormat = 0 And Mid(sSaveLine, iComma, 1) = ",") Then
                            If Not IsNumeric(VB.Left(sSaveLine, iComma - 1)) Or Not IsNumeric(Mid(sSaveLine, iComma + 1, Len(sSaveLine) - iComma)) Then
                                sfileRead2.Close()
                                MessageBox.Show("File contains non-numeric characters." & vbCrLf & vbCrLf & "Load (x,y) Data Canceled!", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ClearXYData()
                                CloseFormSave()
                                Exit Sub
                            End If
                            sXTT(iXYNum) = myCSng(VB.Left(sSaveLine, iComma - 1)) 'Dim as one column
                            sYTT(iXYNum) = myCSng(Mid(sSaveLine, iComma + 1, Len(sSaveLine) - iComma)) 'Dim as one column
                            Exit For
                        End If
                    Next iComma
                Loop
                sfileRead2.Close()
                Me.Cursor = Cursors.Default
                ' Compares the last three characters of the kept line with the last character of
                ' the first, middle and last y values taken as text. With iXYNum = 9 the middle
                ' index is Floor(9 / 2) = 4, and any mismatch rejects the file.
                If bDemo And VB.Right(sString1, 3) <> VB.Right(sYTT(1), 1) & VB.Right(sYTT(myCInt(Math.Floor(iXYNum / 2))), 1) & VB.Right(sYTT(iXYNum), 1) Then
                    MessageBox.Show("This Demo program only loads (x,y) ASCII text data files that have been saved by the " & cProductName & " program." & vbCrLf & vbCrLf & "To " & sProductKey1 & ", select the " & sProductKey2 & " menu.", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ClearXYData()
                    CloseFormSave()
                    Exit Sub
                End If
            End If
            ' JCAMP files are refused in demo mode and when iNumberFormat = 1; these two exits run
            ' before ClearXYData, so the points already loaded are kept.
            If sFormatType = "JCAMP" Then
                If bDemo Then
                    MessageBox.Show("This Demo program only loads (x,y) data files that have been saved by the " & cProductName & " program." & vbCrLf & vbCrLf & "To " & sProductKey1 & ", select the " & sProductKey2 & " menu.", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CloseFormSave()
                    Exit Sub
                End If
                If iNumberFormat = 1 Then
                    MessageBox.Show("The operating system is currently in international number format. The JCAMP file you are attempting to read cannot be read. In international number format mode, " & cProductName & " is unable to read comma delimited files.", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CloseFormSave()
                    Exit Sub
                End If
                ClearXYData()
                Dim sfileRead As New System.IO.StreamReader(OpenFileDialog1.FileName)
                sfileOpen = sfileRead
                Me.Cursor = Cursors.WaitCursor
                ' Expected layout: 11 lines are skipped, the 12th line gives the point count after
                ' its first 11 characters, and 4 more lines come before the data; a 15-character
                ' 12th line leaves its last 4 characters as the count.
                For ii = 1 To 11
                    sSaveLine = sfileRead.ReadLine()
                Next ii
                sReadLine = sfileRead.ReadLine()
                sSaveLine = VB.Right(sReadLine, Len(sReadLine) - 11)
                iXYNum = myCInt(sSaveLine)
                For ii = 1 To 4
                    sSaveLine = sfileRead.ReadLine()
                Next ii
                ' Each data line holds two points as "x,y;x,y", and ii steps by 2 up to
                ' 2*Floor(iXYNum/2); iXYNum = 5 runs ii = 1 and 3 and fills points 1 to 4.
                ' sVersion tracks which delimiter comes next and iSC holds the position of the
                ' last one found.
                For ii = 1 To (myCInt(2 * Math.Floor(iXYNum / 2))) Step 2
                    sSaveLine = sfileRead.ReadLine()
                    sVersion = 0
                    For jj = 1 To Len(sSaveLine)
                        ' For "1.5,2.0;3.0,4.5": the comma at 4 gives x "1.5" with iSC = 4, the
                        ' ";" at 8 gives y = Mid(5, 3) = "2.0", and the comma at 12 gives x "3.0"
                        ' and y = the rest, "4.5".
                        If sVersion = 0 And Mid(sSaveLine, jj, 1) = "," Then
                            sXTT(ii) = myCSng(VB.Left(sSaveLine, jj - 1))
                            sVersion = 1
                            iSC = jj
                        End If
                        If sVersion = 1 And Mid(sSaveLine, jj, 1) = ";" Then
                            sYTT(ii) = myCSng(Mid(sSaveLine, iSC + 1, jj - (iSC + 1)))
                            sVersion = 2
                            iSC = jj
                        End If
                        If sVersion = 2 And Mid(sSaveLine, jj, 1) = "," Then
                            sXTT(ii + 1) = (myCSng(Mid(sSaveLine, iSC + 1, jj - (iSC + 1))))
                            sVersion = 3
                            iSC = jj
                            sYTT(ii + 1) = (myCSng(Mid(sSaveLine, iSC + 1, Len(sSaveLine) - iSC)))
                        End If
                    Next jj
                Next ii
                ' An odd count leaves one last line with a single "x,y" pair; x is the text before
                ' the comma and y the text after it.
                If iXYNum Mod 2 = 1 Then
                    sSaveLine = sfileRead.ReadLine()
                    For jj = 1 To Len(sSaveLine)
                        If Mid(sSaveLine, jj, 1) = "," Then
                            sXTT(iXYNum) = myCSng(VB.Left(sSaveLine, jj - 1)) 'Dim as one column
                            sYTT(iXYNum) = myCSng(Mid(sSaveLine, jj + 1, Len(sSaveLine) - jj)) 'Dim as one column
                        End If
                    Next jj
                End If
                sfileRead.Close()
                Me.Cursor = Cursors.Default
                ' The JCAMP path closes the form and returns here, without reaching the shared
                ' exit at the end.
                CloseFormSave()
                Exit Sub
            End If
            If sFormatType = "Compressed" Then
                ' ClearXYData runs before the demo check, so in demo mode the existing points are
                ' cleared even though nothing is loaded.
                ClearXYData()
                If bDemo Then
                    MessageBox.Show("This Demo program only loads (x,y) data files that have been saved by the " & cProductName & " program." & vbCrLf & vbCrLf & "To " & sProductKey1 & ", select the " & sProductKey2 & " menu.", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CloseFormSave()
                    Exit Sub
                End If
                FileBuffer = iFile
                ' Record 1 is read again as BinaryType1 for its header: the point count, the
                ' minimum x and y, and the factor each stored value is divided by.
                FileOpen(iFile, OpenFileDialog1.FileName, OpenMode.Random, , , Len(BinaryInfo1))
                Record = New BinaryType1()

                FileField = 1

                FileGet(FileBuffer, Record, FileField)

                BinaryInfo1 = Record
                iSC = BinaryInfo1.btXYNum
                sng1 = BinaryInfo1.btMinX
                sng3 = BinaryInfo1.btXIF
                sng2 = BinaryInfo1.btMinY
                sng4 = BinaryInfo1.btYIF
                FileClose(iFile)

                ' The file is reopened with the record length of BinaryType2; the point records
                ' start at record number 8, so point jj is read from record 7 + jj.
                FileOpen(iFile, OpenFileDialog1.FileName, OpenMode.Random, , , Len(BinaryInfo2))
                iComma = 8
                Me.Cursor = Cursors.WaitCursor
                For jj = 1 To iSC
                    Dim FileBuffer2 As Integer = iFile
                    Dim Record2 As New BinaryType2()

                    Dim FileField2 As Object
                    FileField2 = iComma

                    FileGet(FileBuffer2, Record2, FileField2)

                    BinaryInfo2 = Record2
                    ' Each stored value is shifted by 32000, divided by its factor and offset by
                    ' the minimum: a stored x of -31000 with btXIF = 10 and btMinX = 2 gives 1000
                    ' / 10 + 2 = 102.
                    sXTT(jj) = myCSng((BinaryInfo2.btXPP + 32000) / sng3 + sng1)
                    sYTT(jj) = myCSng((BinaryInfo2.btYPP + 32000) / sng4 + sng2)
                    iComma = iComma + 1
                Next jj
                ' The count comes from the header value, and every point up to it has been read
                ' from its own record.
                iXYNum = iSC
                sPolarVar(7) = 0 'DUMMY FLAG: (x,y) loaded by File Load (x,y) Data (NOT ClipBoard)
                FileClose(iFile)
                Me.Cursor = Cursors.Default
            End If
        Else
            ' Cancelling the dialog closes the form; control then reaches the shared exit below,
            ' which calls CloseFormSave again.
            CloseFormSave()
        End If
        CloseFormSave()
        Exit Sub
ErrorHandler:
        ' Both the numbered file and the last StreamReader are closed because the error may come
        ' from either kind of read; cLocation tells GeneralErrorHandler where the error happened.
        FileClose(iFile)
        If sfileOpen IsNot Nothing Then sfileOpen.Close()
        cLocation = "formSave: ShowLoadXY"
        GeneralErrorHandler()
    End Sub
End Class
