' Writes the gel segment table to a text file the user picks, using tabs or commas depending on
' the chosen filter. A header row lists only the enabled columns, then one row per segment, 1
' through iGelNum, is built from the shared per-segment arrays. A successful save clears
' bSavePrompt and closes the form, and a cancel only closes it. Errors record the location, call
' SaveErrorHandler and close any open writer.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class formSave
    Inherits System.Windows.Forms.Form

    Private Sub ShowSaveGel()
        On Error GoTo ErrorHandler

        Dim cMessage As String = ""
        Dim cDelimeter As String = ""
        Dim newFile As System.IO.StreamWriter = Nothing

        Me.Text = "Save gel Data"
        SaveFileDialog1.Title = "Save gel Data"

        ' Both filters match *.*, so the index only selects the delimiter and no extension is
        ' added to the file name.
        SaveFileDialog1.Filter = "ASCII Text [Tab delimited]|*.*" & "|" & "ASCII Text [Comma delimited - csv]|*.*"
        ' iFilterIndexFlag remembers the last choice between saves, and any value other than 2
        ' falls back to the tab filter.
        If iFilterIndexFlag = 2 Then
            SaveFileDialog1.FilterIndex = 2
        Else
            SaveFileDialog1.FilterIndex = 1
        End If

        SaveFileDialog1.OverwritePrompt = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            iFilterIndexFlag = SaveFileDialog1.FilterIndex

            newFile = New System.IO.StreamWriter(SaveFileDialog1.FileName)

            Me.Cursor = Cursors.WaitCursor

            If SaveFileDialog1.FilterIndex = 1 Then
                cDelimeter = vbTab
            Else
                cDelimeter = ","
            End If

            ' When a sequence is set, this line comes before the header, so the header is not
            ' always the first line.
            If cSequenceString <> "" Then
                newFile.WriteLine("Sequence: " & cSequenceString)
            End If

            cMessage = "Segment"
            ' Each header test here must match the value test in the loop, or the data cells shift
            ' under the wrong headings. The normalize flag changes both the heading and which
            ' array is written.
            If iGelColumnPixelTotal = 1 And bNormalizeFlag = False Then cMessage = cMessage & cDelimeter & "Pixel Total"
            If iGelColumnPixelTotal = 1 And bNormalizeFlag = True Then cMessage = cMessage & cDelimeter & "Pixel Tot (N)"
            If iGelColumnConcentration = 1 Then cMessage = cMessage & cDelimeter & "Concentration"
            If iGelColumnYPosition = 1 Then cMessage = cMessage & cDelimeter & "Y Position"
            If iGelColumnRelMobility = 1 Then cMessage = cMessage & cDelimeter & "Rel Mobility"
            If iGelColumnMolWeight = 1 Then cMessage = cMessage & cDelimeter & "Mol Weight"
            If iGelColumnPixelTotalPct = 1 Then cMessage = cMessage & cDelimeter & "Pixel Total %"
            If iGelColumnSegSize = 1 Then cMessage = cMessage & cDelimeter & "Segment Size"
            If iGelColumnSegSizePct = 1 Then cMessage = cMessage & cDelimeter & "Segment Size %"
            If iGelColumnMaximumPixel = 1 Then cMessage = cMessage & cDelimeter & "Maximum Pixel"
            If iGelColumnAveragePixel = 1 Then cMessage = cMessage & cDelimeter & "Average Pixel"

            newFile.WriteLine(cMessage)

            ' Segments are 1-based; if iGelNum is below 1, the file holds only the optional
            ' sequence line and the header.
            For iLoop = 1 To iGelNum

                cMessage = cSegName(iLoop)

                If iGelColumnPixelTotal = 1 And bNormalizeFlag = False Then cMessage = cMessage & cDelimeter & sSegPixelTotalAdj(iLoop).ToString("G")
                If iGelColumnPixelTotal = 1 And bNormalizeFlag = True Then cMessage = cMessage & cDelimeter & sSegPixelTotalNorm(iLoop).ToString("0.00")

                If iGelColumnConcentration = 1 And iSegConcentrationFlag(iLoop) = 0 Then cMessage = cMessage & cDelimeter & sSegConcentration(iLoop).ToString("G")
                ' A trailing asterisk marks segments whose flag is 1. For example, 12.5 with flag
                ' 1 is written as "12.5*".
                If iGelColumnConcentration = 1 And iSegConcentrationFlag(iLoop) = 1 Then cMessage = cMessage & cDelimeter & sSegConcentration(iLoop).ToString("G") & "*"

                If iGelColumnYPosition = 1 Then cMessage = cMessage & cDelimeter & sSegYPosition(iLoop).ToString("0")
                ' A zero mobility is written with "G" as "0", while a value such as 0.25 becomes
                ' "0.2500".
                If iGelColumnRelMobility = 1 And sSegRelMobility(iLoop) = 0 Then cMessage = cMessage & cDelimeter & sSegRelMobility(iLoop).ToString("G")
                If iGelColumnRelMobility = 1 And sSegRelMobility(iLoop) <> 0 Then cMessage = cMessage & cDelimeter & sSegRelMobility(iLoop).ToString("0.0000")

                If iGelColumnMolWeight = 1 And iSegMolWeightFlag(iLoop) = 0 Then cMessage = cMessage & cDelimeter & sSegMolWeight(iLoop).ToString("G")
                If iGelColumnMolWeight = 1 And iSegMolWeightFlag(iLoop) = 1 Then cMessage = cMessage & cDelimeter & sSegMolWeight(iLoop).ToString("G") & "*"

                If iGelColumnPixelTotalPct = 1 Then cMessage = cMessage & cDelimeter & sSegPixelTotalPct(iLoop).ToString("0.00")
                If iGelColumnSegSize = 1 Then cMessage = cMessage & cDelimeter & sSegSize(iLoop).ToString("0")
                If iGelColumnSegSizePct = 1 Then cMessage = cMessage & cDelimeter & sSegSizePct(iLoop).ToString("0.00")
                If iGelColumnMaximumPixel = 1 Then cMessage = cMessage & cDelimeter & sSegMaximumPixel(iLoop).ToString("0")
                If iGelColumnAveragePixel = 1 Then cMessage = cMessage & cDelimeter & sSegAveragePixel(iLoop).ToString("0.00")

                newFile.WriteLine(cMessage)

            Next iLoop

            newFile.Close()

            Me.Cursor = Cursors.Default
            ' Only a completed write clears bSavePrompt, and the cancel branch leaves it
            ' unchanged.
            bSavePrompt = False
            CloseFormSave()

        Else

            CloseFormSave()

        End If

        Exit Sub

' The location is set before the shared reporter runs, then the writer is closed if it was opened.
ErrorHandler:
        cLocation = "formSave: ShowSaveGel"
        SaveErrorHandler()
        If newFile IsNot Nothing Then CloseWriterAfterError(newFile)

    End Sub

    ''' <summary>
    ''' Any exception from Close is swallowed, so cleanup inside the error handler cannot raise a
    ''' second error.
    ''' </summary>
    Private Sub CloseWriterAfterError(ByVal writer As System.IO.StreamWriter)
        Try
            writer.Close()
        Catch
        End Try
    End Sub

End Class
