' Handles three jobs on the save form: loading a saved axis setup file into shared settings such
' as iXYScanModeType, testing the format of a chosen file, and printing (x,y) or gel data.
' ShowLoadXYAxis shows OpenFileDialog1 itself. TestFileOld and TestFileDemo read whatever name the
' dialog already holds, so a file must be chosen before either is called. Results go into shared
' variables and flags such as bFileOld, bFileOldExit, bFileDemoExit and iFileDemoLineNum, not
' return values. Printing sets fonts and iPrintCount, then lets a PrintDocument raise PrintPage
' into PrintMyData. Option Strict Off lets each ReadLine string be assigned straight to Integer
' and other typed variables.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Printing


Partial Public Class formSave
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the chosen file twice. The first pass compares header fields with the current settings
    ''' and cancels the load when a key setting differs. The second pass overwrites the shared
    ''' settings line by line.
    ''' </summary>
    Private Sub ShowLoadXYAxis()
        'LOADS ALL AXIS PARAMETER VARIABLES
        On Error GoTo ErrorHandler

        Dim cErrorInfo As String = ""
        ' iVar1 through iVar17 hold the first seventeen header values only for comparison. iVar3
        ' and iVar13 to iVar16 are read just to keep the line position and are never compared.
        Dim iVar1 As Integer = 0
        Dim iVar2 As Integer = 0
        Dim iVar3 As Integer
        Dim iVar4 As Integer = 0
        Dim iVar5 As Integer = 0
        Dim iVar6 As Integer = 0
        Dim iVar7 As Integer = 0
        Dim iVar8 As Integer = 0
        Dim iVar9 As Integer = 0
        Dim iVar10 As Integer = 0
        Dim iVar11 As Integer = 0
        Dim iVar12 As Integer = 0
        Dim iVar13 As Integer = 0
        Dim iVar14 As Integer = 0
        Dim iVar15 As Integer = 0
        Dim iVar16 As Integer = 0
        Dim iVar17 As Integer = 0
        ' Scratch holders for one color's red, green and blue lines, used first for the foreground
        ' color and then reused for the background color.
        Dim iRColor As Integer = 0
        Dim iGColor As Integer = 0
        Dim iBColor As Integer = 0
        Dim sReader1 As StreamReader = Nothing
        Dim sReader2 As StreamReader = Nothing
        Me.Text = "Load Axis Setup Parameters"
        OpenFileDialog1.Title = "Load Axis Setup Parameters"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Axis Setup Parameter File (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Multiselect = False
        'OPEN FILE DIALOG BOX FOR INPUT
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'FIRST, JUST CHECK HEADER RECORDS FOR MODE ONLY TO LOAD (AND IGNORE AXIS, RANGE AND COORD RECORDS)
            sReader1 = New StreamReader(OpenFileDialog1.FileName)
            ' The first line must read exactly SETUP INFO BEGIN. Any other text, including a
            ' different case or trailing spaces, rejects the file before any setting changes.
            If sReader1.ReadLine <> "SETUP INFO BEGIN" Then
                MessageBox.Show("This file is not a valid Axis Setup Parameter file. Loading Canceled!", "Load Axis Setup Parameters", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sReader1.Close()
                CloseFormSave()
                Exit Sub
            End If
            ' Each line is converted to Integer implicitly. A line that cannot convert raises an
            ' error, and the handler closes sReader1; no shared setting has been assigned at that
            ' point.
            iVar1 = sReader1.ReadLine                 '[1]  iXYScanModeType
            iVar2 = sReader1.ReadLine                 '[2]  iXYScanModeValue
            iVar3 = sReader1.ReadLine                 '[3]  iXYViewType
            iVar4 = sReader1.ReadLine                 '[4]  iXYColorType
            iVar5 = sReader1.ReadLine                 '[5]  iXYScaleType
            iVar6 = sReader1.ReadLine                 '[6]  iXYPointMethod
            iVar7 = sReader1.ReadLine                 '[7]  iXYLineSide
            iVar8 = sReader1.ReadLine                 '[8]  iXYLineDirection
            iVar9 = sReader1.ReadLine                 '[9]  iXYGridFilter
            iVar10 = sReader1.ReadLine                '[10] iXYLineAlgorithm
            iVar11 = sReader1.ReadLine                '[11] iXYSpeed
            iVar12 = sReader1.ReadLine                '[12] iXYMultiLine
            iVar13 = sReader1.ReadLine                '[13] iXYCyclicMode
            iVar14 = sReader1.ReadLine                '[14] iXYCyclicReverse
            iVar15 = sReader1.ReadLine                '[15] iXYDashedMethod
            iVar16 = sReader1.ReadLine                '[16] iXYManualMethod
            iVar17 = sReader1.ReadLine                '[17] iXYAngleUnits
            sReader1.Close()
            ' These six settings must match exactly or the load is cancelled. When several differ,
            ' each later If overwrites cErrorInfo, so the message names only the last mismatch in
            ' check order. For example, if both Color Type and Grid Filter differ, the user sees
            ' Grid Filter.
            If iVar1 <> iXYScanModeType Or iVar2 <> iXYScanModeValue Or iVar4 <> iXYColorType Or iVar5 <> iXYScaleType Or iVar17 <> iXYAngleUnits Or iVar9 <> iXYGridFilter Then
                'BY GOSH NO!!! THE SETUP IS DIFFERENT!
                If iVar1 <> iXYScanModeType Then cErrorInfo = "Graph Digitizing Mode Type"
                If iVar2 <> iXYScanModeValue Then cErrorInfo = "Graph Digitizing Mode Value"
                If iVar4 <> iXYColorType Then cErrorInfo = "Color Type"
                If iVar5 <> iXYScaleType Then cErrorInfo = "Scale Type"
                If iVar17 <> iXYAngleUnits Then cErrorInfo = "Angle Units"
                If iVar9 <> iXYGridFilter Then cErrorInfo = "Grid Filter"
                MessageBox.Show("The current " + cErrorInfo + " does not match the saved " + cErrorInfo + "." & vbCrLf & vbCrLf + "Load Axis Setup Parameters Canceled!", "Setup Parameter Conflict", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CloseFormSave()
                Exit Sub
            End If
            ' A mismatch in this second group only informs the user: loading continues and the
            ' saved values replace the current ones. As above, only the last differing item is
            ' named.
            If iVar6 <> iXYPointMethod Or iVar7 <> iXYLineSide Or iVar8 <> iXYLineDirection Or iVar10 <> iXYLineAlgorithm Or iVar11 <> iXYSpeed Or iVar12 <> iXYMultiLine Then
                'BY GOSH NO!!! THE SETUP IS DIFFERENT!
                If iVar6 <> iXYPointMethod Then cErrorInfo = "Point Assignment Method"
                If iVar7 <> iXYLineSide Then cErrorInfo = "Line Follow Side"
                If iVar8 <> iXYLineDirection Then cErrorInfo = "Line Follow Direction"
                If iVar10 <> iXYLineAlgorithm Then cErrorInfo = "Line Follow Algorithm"
                If iVar11 <> iXYSpeed Then cErrorInfo = "Digitizing Speed"
                If iVar12 <> iXYMultiLine Then cErrorInfo = "Muliti-line Method"
                MessageBox.Show("Note: The current " + cErrorInfo + " does not match the saved " + cErrorInfo + "." & vbCrLf & vbCrLf + "Switching to saved " + cErrorInfo + ".", "Setup Parameter Change", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            'NOW, RELOAD ALL AXIS PARAMETER VARIABLES
            sReader2 = New StreamReader(OpenFileDialog1.FileName)
            If sReader2.ReadLine <> "SETUP INFO BEGIN" Then
                MessageBox.Show("This file is not a valid Axis Setup Parameter file. Loading Canceled!", "Load Axis Setup Parameters", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Records are positional and must stay in exactly this order; adding or removing
                ' one ReadLine shifts every later value into the wrong variable. If a conversion
                ' fails partway through, the settings already assigned stay in place and control
                ' jumps to the handler.
                iXYScanModeType = sReader2.ReadLine                  '[1]  iXYScanModeType
                iXYScanModeValue = sReader2.ReadLine                 '[2]  iXYScanModeValue
                iXYViewType = sReader2.ReadLine                      '[3]  iXYViewType
                iXYColorType = sReader2.ReadLine                     '[4]  iXYColorType
                iXYScaleType = sReader2.ReadLine                     '[5]  iXYScaleType
                iXYPointMethod = sReader2.ReadLine                   '[6]  iXYPointMethod
                iXYLineSide = sReader2.ReadLine                      '[7]  iXYLineSide
                iXYLineDirection = sReader2.ReadLine                 '[8]  iXYLineDirection
                iXYGridFilter = sReader2.ReadLine                    '[9]  iXYGridFilter
                iXYLineAlgorithm = sReader2.ReadLine                 '[10] iXYLineAlgorithm
                iXYSpeed = sReader2.ReadLine                         '[11] iXYSpeed
                iXYMultiLine = sReader2.ReadLine                     '[12] iXYMultiLine
                iXYCyclicMode = sReader2.ReadLine                    '[13] iXYCyclicMode
                iXYCyclicReverse = sReader2.ReadLine                 '[14] iXYCyclicReverse
                iXYDashedMethod = sReader2.ReadLine                  '[15] iXYDashedMethod
                iXYManualMethod = sReader2.ReadLine                  '[16] iXYManualMethod
                iXYAngleUnits = sReader2.ReadLine                    '[17] iXYAngleUnits
                iXYGrayScaleRange = sReader2.ReadLine                '[18] iXYGrayScaleRange
                iXYGridFilterRange = sReader2.ReadLine               '[19] iXYGridFilterRange
                iXYDashedVertWindow = sReader2.ReadLine              '[20] iXYDashedVertWindow
                iXYManualSearchSize = sReader2.ReadLine              '[21] iXYManualSearchSize
                ' Each color takes three lines, red then green then blue; for example, values 255,
                ' 0 and 0 give pure red. Color.FromArgb throws if any component is outside 0 to
                ' 255, and that error also goes to the handler.
                iRColor = sReader2.ReadLine                           '[22] cForeColor
                iGColor = sReader2.ReadLine                           '[23] cForeColor
                iBColor = sReader2.ReadLine                           '[24] cForeColor
                cForeColor = Color.FromArgb(iRColor, iGColor, iBColor)
                iRColor = sReader2.ReadLine                           '[25] cBackColor
                iGColor = sReader2.ReadLine                           '[26] cBackColor
                iBColor = sReader2.ReadLine                           '[27] cBackColor
                cBackColor = Color.FromArgb(iRColor, iGColor, iBColor)
                iRGB4A = sReader2.ReadLine                           '[28] iRGB4A
                iRGB5A = sReader2.ReadLine                           '[29] iRGB5A
                iRGB6A = sReader2.ReadLine                           '[30] iRGB6A
                iHSB4A = sReader2.ReadLine                           '[31] iHSB4A
                iHSB5A = sReader2.ReadLine                           '[32] iHSB5A
                iHSB6A = sReader2.ReadLine                           '[33] iHSB6A
                iFilterDataColor = sReader2.ReadLine                 '[34] iFilterDataColor
                iFilterGridColor = sReader2.ReadLine                 '[35] iFilterGridColor
                iFilterColorAvg = sReader2.ReadLine                  '[36] iFilterColorAvg
                iXPosColor = sReader2.ReadLine                       '[37] iXPosColor, iYPosColor
                iYPosColor = sReader2.ReadLine                       '[38] iXPosColor, iYPosColor
                iXPosColorGrid = sReader2.ReadLine                   '[39] iXPosColorGrid, iYPosColorGrid
                iYPosColorGrid = sReader2.ReadLine                   '[40] iXPosColorGrid, iYPosColorGrid
                ' Each of the four axis limit points stores two integer positions followed by two
                ' strings, the value and its Temp copy, both read as they stand in the file.
                iXPosXmin = sReader2.ReadLine                        '[41] iXPosXmin, iYPosXmin, sXValXmin
                iYPosXmin = sReader2.ReadLine                        '[42] iXPosXmin, iYPosXmin, sXValXmin
                sXValXmin = sReader2.ReadLine                        '[43] iXPosXmin, iYPosXmin, sXValXmin
                sXValXminTemp = sReader2.ReadLine                    '[44] iXPosXmin, iYPosXmin, sXValXmin
                iXPosXmax = sReader2.ReadLine                        '[45] iXPosXmax, iYPosXmax, sXValXmax
                iYPosXmax = sReader2.ReadLine                        '[46] iXPosXmax, iYPosXmax, sXValXmax
                sXValXmax = sReader2.ReadLine                        '[47] iXPosXmax, iYPosXmax, sXValXmax
                sXValXmaxTemp = sReader2.ReadLine                    '[48] iXPosXmax, iYPosXmax, sXValXmax
                iXPosYmin = sReader2.ReadLine                        '[49] iXPosYmin, iYPosYmin, sYValYmin
                iYPosYmin = sReader2.ReadLine                        '[50] iXPosYmin, iYPosYmin, sYValYmin
                sYValYmin = sReader2.ReadLine                        '[51] iXPosYmin, iYPosYmin, sYValYmin
                sYValYminTemp = sReader2.ReadLine                    '[52] iXPosYmin, iYPosYmin, sYValYmin
                iXPosYmax = sReader2.ReadLine                        '[53] iXPosYmax, iYPosYmax, sYValYmax
                iYPosYmax = sReader2.ReadLine                        '[54] iXPosYmax, iYPosYmax, sYValYmax
                sYValYmax = sReader2.ReadLine                        '[55] iXPosYmax, iYPosYmax, sYValYmax
                sYValYmaxTemp = sReader2.ReadLine                    '[56] iXPosYmax, iYPosYmax, sYValYmax
                ' The origin and the two R-Theta points each hold two positions and two value
                ' strings, with no Temp copies.
                iXPosOrigin = sReader2.ReadLine                      '[57] iXPosOrigin, iYPosOrigin, sXValOrigin, sYValOrigin
                iYPosOrigin = sReader2.ReadLine                      '[58] iXPosOrigin, iYPosOrigin, sXValOrigin, sYValOrigin
                sXValOrigin = sReader2.ReadLine                      '[59] iXPosOrigin, iYPosOrigin, sXValOrigin, sYValOrigin
                sYValOrigin = sReader2.ReadLine                      '[60] iXPosOrigin, iYPosOrigin, sXValOrigin, sYValOrigin
                iXPosRTheta1 = sReader2.ReadLine                     '[61] iXPosRTheta1, iYPosRTheta1, sXValRTheta1, sYValRTheta1
                iYPosRTheta1 = sReader2.ReadLine                     '[62] iXPosRTheta1, iYPosRTheta1, sXValRTheta1, sYValRTheta1
                sXValRTheta1 = sReader2.ReadLine                     '[63] iXPosRTheta1, iYPosRTheta1, sXValRTheta1, sYValRTheta1
                sYValRTheta1 = sReader2.ReadLine                     '[64] iXPosRTheta1, iYPosRTheta1, sXValRTheta1, sYValRTheta1
                iXPosRTheta2 = sReader2.ReadLine                     '[65] iXPosRTheta2, iYPosRTheta2, sXValRTheta2, sYValRTheta2
                iYPosRTheta2 = sReader2.ReadLine                     '[66] iXPosRTheta2, iYPosRTheta2, sXValRTheta2, sYValRTheta2
                sXValRTheta2 = sReader2.ReadLine                     '[67] iXPosRTheta2, iYPosRTheta2, sXValRTheta2, sYValRTheta2
                sYValRTheta2 = sReader2.ReadLine                     '[68] iXPosRTheta2, iYPosRTheta2, sXValRTheta2, sYValRTheta2
                ' The upper and lower limit records each carry a third, Dashed Y position. The
                ' records after them are plain X, Y pairs.
                iXPosULim = sReader2.ReadLine                        '[69] iXPosULim, iYPosULim, iYPosULimDashed
                iYPosULim = sReader2.ReadLine                        '[70] iXPosULim, iYPosULim, iYPosULimDashed
                iYPosULimDashed = sReader2.ReadLine                  '[71] iXPosULim, iYPosULim, iYPosULimDashed
                iXPosLLim = sReader2.ReadLine                        '[72] iXPosLLim, iYPosLLim, iYPosLLimDashed
                iYPosLLim = sReader2.ReadLine                        '[73] iXPosLLim, iYPosLLim, iYPosLLimDashed
                iYPosLLimDashed = sReader2.ReadLine                  '[74] iXPosLLim, iYPosLLim, iYPosLLimDashed
                iXPosFlat = sReader2.ReadLine                        '[75] iXPosFlat, iYPosFlat
                iYPosFlat = sReader2.ReadLine                        '[76] iXPosFlat, iYPosFlat
                iXPosFlatGrid = sReader2.ReadLine                    '[77] iXPosFlatGrid,iYPosFlatGrid
                iYPosFlatGrid = sReader2.ReadLine                    '[78] iXPosFlatGrid,iYPosFlatGrid
                iXPosLLeft = sReader2.ReadLine                       '[79] iXPosLLeft, iYPosLLeft
                iYPosLLeft = sReader2.ReadLine                       '[80] iXPosLLeft, iYPosLLeft
                iXPosURight = sReader2.ReadLine                      '[81] iXPosURight, iYPosURight
                iYPosURight = sReader2.ReadLine                      '[82] iXPosURight, iYPosURight
                iXPosBegin = sReader2.ReadLine                       '[83] iXPosBegin, iYPosBegin
                iYPosBegin = sReader2.ReadLine                       '[84] iXPosBegin, iYPosBegin
                iXPosEnd = sReader2.ReadLine                        '[85] iXPosEnd, iYPosEnd
                iYPosEnd = sReader2.ReadLine                        '[86] iXPosEnd, iYPosEnd
                iXPosEnd1 = sReader2.ReadLine                       '[87] iXPosEnd1
                iXPosEnd2 = sReader2.ReadLine                       '[88] iXPosEnd2
                ' Pause bars are stored interleaved: X then Y for index 0, then index 1, and so on
                ' up to index 9. This loop therefore consumes twenty lines, and the divider record
                ' starts right after them. Both arrays must accept indices 0 to 9.
                For i As Integer = 0 To 9
                    iXPosPauseBar(i) = sReader2.ReadLine               '[89] iXPosPauseBar(), iYPosPauseBar()
                    iYPosPauseBar(i) = sReader2.ReadLine               '[90] iXPosPauseBar(), iYPosPauseBar()
                Next i
                iXPosDivider = sReader2.ReadLine                     '[91] iXPosDivider, iYPosDivider
                iYPosDivider = sReader2.ReadLine                     '[92] iXPosDivider, iYPosDivider
                ' Theta is read as two strings, radians then degrees; neither value is recomputed
                ' from the other here.
                sThetaRadians = sReader2.ReadLine                    '[93] sThetaRadians, sThetaDegrees
                sThetaDegrees = sReader2.ReadLine                    '[94] sThetaRadians, sThetaDegrees
                ' The three thickness values end the record list, and any lines after them are
                ' ignored.
                iLineThickness = sReader2.ReadLine                   '[95] iLineThickness
                iDataLineThickness = sReader2.ReadLine               '[96] iDataLineThickness
                iGridLineThickness = sReader2.ReadLine               '[97] iGridLineThickness
            End If
            ' Reached on both the successful path and the header-failure path, so the second
            ' reader is closed either way.
            sReader2.Close()
        Else
            CloseFormSave()
        End If
        ' Reached after the second pass, whether it succeeded or was rejected, and after the
        ' dialog was cancelled.
        CloseFormSave()
        Exit Sub
ErrorHandler:
        ' Either reader may be open when the error occurs, so each one is closed if it was
        ' created.
        If sReader1 IsNot Nothing Then sReader1.Close()
        If sReader2 IsNot Nothing Then sReader2.Close()
        cLocation = "formSave: ShowLoadXYAxis"
        Call GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Sets bFileOld, iFileOldVar1 and iFileOldVar2 from the first non-empty line of the file named
    ''' in OpenFileDialog1. It sets bFileOldExit when the file has no such line or cannot be read.
    ''' </summary>
    Private Sub TestFileOld()
        'TEST SELECTED FILE TO SEE IF IT IS OLD STYLE (no spaces or tabs) OR NEW STYLE (w/s)
        On Error GoTo ErrorHandler

        Dim s1 As String = ""

        ' The file is assumed to be old style until one of the three tests below clears bFileOld.
        bFileOld = True
        bFileOldExit = False
        'GET FIRST NON-BLANK LINE FROM THE FILE
        Dim sReader As New StreamReader(OpenFileDialog1.FileName)
        ' Reads until the first non-empty line. iFileOldVar2 gains one for each empty line
        ' skipped, counting on from its current value because it is not reset here. A line holding
        ' only spaces counts as non-empty and is tested.
        Do While True
            s1 = sReader.ReadLine
            ' Nothing marks the end of the file. A file with only empty lines sets bFileOldExit
            ' and returns with bFileOld still True.
            If s1 Is Nothing Then
                sReader.Close()
                bFileOldExit = True
                Exit Sub
            End If
            If Len(s1) <> 0 Then
                Exit Do
            End If
            iFileOldVar2 = iFileOldVar2 + 1
        Loop
        sReader.Close()
        '1. LOOK FOR TABS AND COMMAS. THEY FLAG THAT IT IS A NEW STYLE FILE
        For i As Integer = 1 To Len(s1)
            ' Character code 9 is a tab and 44 is a comma. The scan runs left to right and each
            ' hit overwrites iFileOldVar1, so the last delimiter on the line decides. In
            ' 1.5,2<tab>3 the tab comes last, so iFileOldVar1 ends as 1.
            If Asc(Mid(s1, i, 1)) = 9 Then
                bFileOld = False
                iFileOldVar1 = 1
            End If
            If Asc(Mid(s1, i, 1)) = 44 Then
                bFileOld = False
                iFileOldVar1 = 0
            End If
        Next i
        '2. LOOK FOR "SPACE-SPACE-SPACE". ALL DATA VALUES ON A GEL DATA LINE ARE SEPARATED BY AT LEAST THREE SPACES
        For j As Integer = 1 To Len(s1) - 2
            If Mid(s1, j, 1) <> " " And Mid(s1, j + 1, 1) = " " And Mid(s1, j + 2, 1) = " " Then
                If myCSng(Microsoft.VisualBasic.Right(s1, Len(s1) - (j + 2))) <> 0 Then
                    bFileOld = False
                    iFileOldVar1 = 0
                End If
            End If
        Next j
        '3. A LINE THAT IS NOT A SINGLE NUMBER ALSO FLAGS A NEW STYLE FILE
        If Trim(s1) <> Trim(CStr(myCSng(s1))) Then bFileOld = False
        Exit Sub
ErrorHandler:
        ' On a read or conversion error only bFileOldExit is set; bFileOld and the counters keep
        ' the values they had reached.
        bFileOldExit = True
    End Sub

    ''' <summary>
    ''' Scans the whole file named in OpenFileDialog1 for a line starting with the demo marker text
    ''' and records that line's number in iFileDemoLineNum.
    ''' </summary>
    Private Sub TestFileDemo()
        'TEST SELECTED DEMO FILE TO SEE IF IS ACTUALLY AN UN-SCAN-IT DEMO FILE
        On Error GoTo ErrorHandler

        Dim s1 As String = ""
        Dim iLineNum As Integer = 0
        iFileDemoLineNum = 0
        Dim sReader As New StreamReader(OpenFileDialog1.FileName)
        ' s1 starts as an empty string, not Nothing, so the loop body runs at least once. The loop
        ' ends only after ReadLine returns Nothing at the end of the file.
        Do Until s1 Is Nothing
            ' iLineNum goes up before each read, so it holds the 1-based number of the line just
            ' read.
            iLineNum = iLineNum + 1
            s1 = sReader.ReadLine
            ' Only the first 39 characters are compared, so any text after the serial number label
            ' is allowed. A later match overwrites an earlier one, leaving the number of the last
            ' marker line.
            If Strings.Left(s1, 39) = "UN-SCAN-IT Demo Program File Serial No:" Then iFileDemoLineNum = iLineNum
        Loop
        sReader.Close()
        ' With no marker, ClearXYData is called and bFileDemoExit is set. This routine only ever
        ' sets bFileDemoExit to True and never clears it.
        If iFileDemoLineNum = 0 Then
            Call ClearXYData()
            bFileDemoExit = True
        End If
        Exit Sub
ErrorHandler:
        ' An unreadable file also sets bFileDemoExit, but without calling ClearXYData.
        bFileDemoExit = True
    End Sub

    ''' <summary>
    ''' Prints (x,y) or gel data depending on cSavePage. It sets fPrintFont, fPrintFontUnderline and
    ''' iPrintCount before attaching PrintMyData as the page handler. Any other cSavePage value
    ''' prints nothing.
    ''' </summary>
    Private Sub ShowPrintData()
        Dim iFontSize As Integer

        On Error GoTo ErrorHandler

        If cSavePage = "PrintXY" Then
            'PRINT IDENTIFYING DATA AND COLUMNAR HEADINGS
            If myCInt(sPolarVar(7)) = 0 Then
                Me.Text = "Print (x,y) Data"
            Else
                If myCInt(sPolarVar(7)) = 1 Then
                    Me.Text = "Print (r, " & Chr(216) & ") Data"
                End If
            End If
            ' iPrintCount goes back to zero before each print job.
            iPrintCount = 0
            fPrintFont = New Font("Arial", 10, FontStyle.Regular)
            fPrintFontUnderline = New Font("Arial", 10, FontStyle.Underline)
            ' Print sends the job to the default printer and raises PrintPage for each page
            ' through the attached PrintMyData handler.
            Dim PrintDocument As New PrintDocument
            AddHandler PrintDocument.PrintPage, AddressOf PrintMyData
            PrintDocument.Print()
        End If

        If cSavePage = "PrintGel" Then
            'PRINT HEADING AND COLUMNAR HEADINGS
            Me.Text = "Print gel Data"
            iPrintCount = 0
            iColumnCount = 0
            ' Counts the ticked output columns, from 0 to 10, to choose a font size.
            If CheckBoxPixelTotal.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxConcentration.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxYPosition.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxRelMobility.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxMolWeight.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxPixelTotalPct.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxSegSize.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxSegSizePct.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxMaximumPixel.Checked = True Then iColumnCount = iColumnCount + 1
            If CheckBoxAveragePixel.Checked = True Then iColumnCount = iColumnCount + 1
            ' Up to 5 columns use 10 point, 6 or 7 use 9, 8 or 9 use 8, and 10 use 7; for example,
            ' seven ticked boxes give 9 point. Every count from 0 to 10 falls into exactly one
            ' range, so iFontSize is always set before the fonts are built.
            If iColumnCount <= 5 Then iFontSize = 10
            If iColumnCount = 6 Or iColumnCount = 7 Then iFontSize = 9
            If iColumnCount = 8 Or iColumnCount = 9 Then iFontSize = 8
            If iColumnCount >= 10 Then iFontSize = 7
            fPrintFont = New Font("Arial", iFontSize, FontStyle.Regular)
            fPrintFontUnderline = New Font("Arial", iFontSize, FontStyle.Underline)
            Dim PrintDocument As New PrintDocument
            AddHandler PrintDocument.PrintPage, AddressOf PrintMyData
            PrintDocument.Print()
        End If

        ' Reached after either print branch, or directly when cSavePage matches neither.
        Call CloseFormSave()
        Exit Sub
ErrorHandler:
        ' An error in either branch skips CloseFormSave; control goes to GeneralErrorHandler with
        ' this routine named in cLocation.
        cLocation = "formSave: ShowPrintData"
        Call GeneralErrorHandler()
    End Sub
End Class
