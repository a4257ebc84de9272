Partial Public Class formXYSetup

#Region "Close, Tutorial Location and Highlight"

    ''' <summary>
    ''' Every way out of the dialog ends here. iLocalExit is raised before Close, so FormClosing
    ''' does not take an OK for a cancel; iCancelFlag is left as the caller set it.
    ''' </summary>
    Private Sub CloseFormXYSetup()

        On Error GoTo ErrorHandler

        iLocalExit = 1
        TimerHighlightXY.Enabled = False

        ' The demo tutorial window beside this dialog is only hidden, so formXY can show it again.
        If Not formTutorial Is Nothing Then
            If formTutorial.Visible = True Then formTutorial.Hide()
        End If

        Me.Cursor = Cursors.Default
        Me.Close()

        Exit Sub

ErrorHandler:
        cLocation = "formXYSetup: CloseFormXYSetup"
        GeneralErrorHandler()
        Exit Sub

    End Sub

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
        cLocation = "formXYSetup: DSSetFormTutorialLocation"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Flashes the highlight of the mode a sample image is pre-set to (AssignDemoSampleValues:
    ''' images 1 to 3 Standard Line, 4 Intersecting Line, 5 (x,y) Digitizing Tablet) while that
    ''' mode is still the chosen one; once another mode is chosen its highlight stays steady.
    ''' </summary>
    Private Sub TimerHighlightXY_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHighlightXY.Tick

        Dim iDefaultMode As Integer = 0

        If iXYDemoImage >= 1 And iXYDemoImage <= 3 Then iDefaultMode = 1
        If iXYDemoImage = 4 Then iDefaultMode = 2
        If iXYDemoImage = 5 Then iDefaultMode = 9

        If iLocalExit = 1 Or Not PanelXYSetupMode.Visible Then Exit Sub

        If iDefaultMode > 0 And iSetupButton = iDefaultMode Then
            PictureBoxXYSetupModeHighlight.Visible = Not PictureBoxXYSetupModeHighlight.Visible
        Else
            PictureBoxXYSetupModeHighlight.Visible = True
        End If

    End Sub

#End Region

#Region "Demo Passcode Page"

    Private Sub ButtonDemoPasscodeOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDemoPasscodeOK.LostFocus, ButtonDemoPasscodeOK.MouseLeave

        ButtonDemoPasscodeOK.BackgroundImage = My.Resources.demoPasscodeButtonOK

    End Sub

    Private Sub ButtonDemoPasscodeCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDemoPasscodeCancel.GotFocus, ButtonDemoPasscodeCancel.MouseEnter

        ButtonDemoPasscodeCancel.BackgroundImage = My.Resources.demoPasscodeButtonCancel2

    End Sub

    Private Sub ButtonDemoPasscodeCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDemoPasscodeCancel.LostFocus, ButtonDemoPasscodeCancel.MouseLeave

        ButtonDemoPasscodeCancel.BackgroundImage = My.Resources.demoPasscodeButtonCancel

    End Sub

    ''' <summary>
    ''' A click anywhere on the passcode page puts the caret back in the Passcode box, the only box
    ''' that takes typing there.
    ''' </summary>
    Private Sub PictureBoxDemoPasscode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxDemoPasscode.Click

        TextBoxDemoPasscode.Focus()

    End Sub

#End Region

#Region "Conversions, Fonts and Errors"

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
                       "   'formXYSetup: myCInt'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Software, Inc." & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: support@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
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
                       "   'formXYSetup: myCSng'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Software, Inc." & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: support@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
    End Function

    ''' <summary>
    ''' Divides the font size of the option groups, of their radio buttons, labels and text boxes,
    ''' of the three option buttons and of the two passcode boxes by sSystemDpiRatio. Each of these
    ''' has a font of its own in the designer, so none is scaled twice through its container.
    ''' </summary>
    Private Sub AdjustFontsDpi()

        On Error GoTo GeneralErrorHandler

        Dim controlGroup As Control, controlOption As Control

        For Each controlGroup In PanelXYSetupOptions.Controls
            controlGroup.Font = New Font(controlGroup.Font.Name, controlGroup.Font.Size / sSystemDpiRatio, controlGroup.Font.Style)
            For Each controlOption In controlGroup.Controls
                If TypeOf controlOption Is RadioButton Or TypeOf controlOption Is Label Or TypeOf controlOption Is TextBox _
                    Or controlOption Is ButtonScaleHelpTimeDate Then
                    controlOption.Font = New Font(controlOption.Font.Name, controlOption.Font.Size / sSystemDpiRatio, controlOption.Font.Style)
                End If
            Next
        Next

        TextBoxDemoImagecode.Font = New Font(TextBoxDemoImagecode.Font.Name, TextBoxDemoImagecode.Font.Size / sSystemDpiRatio, TextBoxDemoImagecode.Font.Style)
        TextBoxDemoPasscode.Font = New Font(TextBoxDemoPasscode.Font.Name, TextBoxDemoPasscode.Font.Size / sSystemDpiRatio, TextBoxDemoPasscode.Font.Style)

        Exit Sub

GeneralErrorHandler:
        cLocation = "formXYSetup: AdjustFontsDpi"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Shared handler for this form. It only reports anything while an error is pending in Err.
    ''' Cancel closes the dialog, and Retry returns to the caller.
    ''' </summary>
    Private Sub GeneralErrorHandler()

        Me.Cursor = Cursors.Default

        If Err.Number <> 0 Then
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                       "occurred in module... " & vbCrLf & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Software, Inc." & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: support@vendor.example"
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            Err.Clear()
            If iMessageButton = vbCancel Then
                CloseFormXYSetup()
            End If
        End If

    End Sub

#End Region

End Class
