Partial Public Class formGelSetup

    ''' <summary>
    ''' Every way out of the dialog ends here. iLocalExit is raised before Close, so FormClosing
    ''' does not take an OK for a cancel; iCancelFlag is left as the caller set it.
    ''' </summary>
    Private Sub CloseFormGelSetup()

        On Error GoTo ErrorHandler

        iLocalExit = 1
        TimerHighlightGel.Enabled = False

        ' The tutorial window shown beside this dialog is only hidden, so formGel can show it again.
        If Not formTutorial Is Nothing Then
            If formTutorial.Visible = True Then formTutorial.Hide()
        End If

        Me.Cursor = Cursors.Default
        Me.Close()

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: CloseFormGelSetup"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sample image page of the gel demo. Buttons 1 to 3 are the sample images, button 4 is the
    ''' user's own image.
    ''' </summary>
    Private Sub ShowGelDemoSetup()

        On Error GoTo ErrorHandler

        ' Enter and Esc trigger the sample OK and Cancel buttons.
        Me.AcceptButton = ButtonGelDemoSetupOK
        Me.CancelButton = ButtonGelDemoSetupCancel
        ' A value of 0 means no sample has been chosen yet, so the first sample is offered.
        If iGelDemoImage = 0 Then iGelDemoImage = 1
        Me.Text = "Sample Gel Image"

        PanelGelDemoSetup.Left = 0
        PanelGelDemoSetup.Top = 0
        PanelGelDemoSetup.Visible = True
        Application.DoEvents()

        ButtonGelDemoSetup1.Visible = True
        ButtonGelDemoSetup2.Visible = True
        ButtonGelDemoSetup3.Visible = True
        ButtonGelDemoSetup4.Visible = True
        PictureBoxGelDemoSetupHighlight.Visible = True
        PictureBoxGelDemoSetupUnderline.Visible = True
        ButtonGelDemoSetupOK.Visible = True
        ButtonGelDemoSetupCancel.Visible = True

        iDemoButton = iGelDemoImage
        DemoButtonClick()

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: ShowGelDemoSetup"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Presets the options each sample gel image is analysed with (the values the tutorial checks
    ''' before it shows its actions). The user's own image (0) changes nothing.
    ''' </summary>
    Public Sub AssignDemoSampleValues()

        If iGelDemoImage = 1 Then
            'lanes, positive image
            iGelScanMode = 1
            iGelNegative = 1
            iGelBackCorrection = 1
            iGelBackCorrectionLane = 1
            iGelDrawMethod = 1
            iGelDrawMethodLane = 1
            iGelLaneWidthMode = 1
        End If

        If iGelDemoImage = 2 Then
            'segments, negative image
            iGelScanMode = 2
            iGelNegative = 2
            iGelBackCorrection = 2
            iGelBackCorrectionSegment = 2
            iGelDrawMethod = 1
            iGelDrawMethodSegment = 1
        End If

        If iGelDemoImage = 3 Then
            'dot blot array, positive image
            iGelScanMode = 3
            iGelNegative = 1
            iGelBackCorrection = 2
            iGelBackCorrectionDotBlot = 2
            iGelDrawMethod = 2
            iGelDrawMethodDotBlot = 2
        End If

    End Sub

    Private Function myCInt(ByVal myNumber As Object) As Integer
        On Error GoTo ErrorHandler
        ' Non-numeric text and values outside the Integer range give 0.
        If IsNumeric(myNumber) Then
            If CSng(myNumber) > (-2 ^ 31) And CSng(myNumber) < (2 ^ 31) Then myCInt = CInt(myNumber)
        End If
        Exit Function
ErrorHandler:
        myCInt = 0
        If Err.Number <> 0 Then
            cMessage = "An integer conversion problem of type..." & vbCrLf & _
                       "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                       "occurred in module... " & vbCrLf & _
                       "   'formGelSetup: myCInt'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Instruments, Inc." & vbCrLf & "Tel: 555-0100" & vbCrLf & "E-mail: support@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Err.Clear()
        End If
    End Function

    Private Function myCSng(ByVal myNumber As Object) As Single
        On Error GoTo ErrorHandler
        ' Non-numeric text gives 0.
        If IsNumeric(myNumber) Then myCSng = CSng(myNumber)
        Exit Function
ErrorHandler:
        myCSng = 0.0!
        If Err.Number <> 0 Then
            cMessage = "A single precision conversion problem of type..." & vbCrLf & _
                       "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                       "occurred in module... " & vbCrLf & _
                       "   'formGelSetup: myCSng'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Instruments, Inc." & vbCrLf & "Tel: 555-0100" & vbCrLf & "E-mail: support@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Err.Clear()
        End If
    End Function

    ''' <summary>
    ''' Puts the tutorial window beside this dialog: to its right when it fits on the screen, else
    ''' to its left, else against the right edge of the screen; its top follows the dialog's.
    ''' </summary>
    Private Sub DSSetFormTutorialLocation()

        On Error GoTo ErrorHandler

        If formTutorial Is Nothing Then Exit Sub

        formTutorial.Location = TutorialLocationBeside(Me, formTutorial)

        Exit Sub

ErrorHandler:
        cLocation = "formGelSetup: DSSetFormTutorialLocation"
        GeneralErrorHandler()
        Exit Sub

    End Sub

End Class
