' Shrinks the text of the listed controls on formGelSetup by dividing each font size by
' sSystemDpiRatio, and sends any runtime error from that work to a form-level handler.
' AdjustFontsDpi walks the controls one at a time and builds each new Font from the current name,
' size and style, so repeated calls compound. On an error, On Error jumps to the
' GeneralErrorHandler label, which stores a location string in cLocation and calls the
' GeneralErrorHandler sub. That sub reads the pending Err state, shows a Retry/Cancel dialog built
' from cMessage and cLocation, and calls CloseFormGelSetup when Cancel is chosen.
#Region " Imports Statements "
#End Region

Partial Class formGelSetup
    Inherits System.Windows.Forms.Form

#Region " Adjust Fonts Methods "
    ''' <summary>
    ''' Rescales fonts in place: every new size is computed from the control's current Font.Size, so
    ''' each extra call divides again. With a ratio of 1.5, a 9 pt font becomes 6 pt after the first
    ''' call and 4 pt after a second call. Run it once per form instance.
    ''' </summary>
    Private Sub AdjustFontsDpi()

        ' Any exception from a Font constructor or property access below jumps straight to the
        ' GeneralErrorHandler label. Assignments already made stay in effect, and every control
        ' after the failing one keeps its old font.
        On Error GoTo GeneralErrorHandler

        ' Only the size changes; name and style are copied as they are. The three-argument Font
        ' constructor measures the new size in points. A ratio of 1 leaves sizes unchanged and a
        ' ratio below 1 enlarges them. A zero ratio gives an infinite size, which the constructor
        ' rejects, so control lands in the error handler.
        Me.GroupBoxGelMainImageView.Font = New Font(Me.GroupBoxGelMainImageView.Font.Name, _
            Me.GroupBoxGelMainImageView.Font.Size / sSystemDpiRatio, Me.GroupBoxGelMainImageView.Font.Style)

        ' Order matters here. If this button has no font of its own, its Font property returns the
        ' group box font that was just rescaled above, and the division is applied on top of that.
        Me.RadioButtonGelMainImageView1.Font = New Font(Me.RadioButtonGelMainImageView1.Font.Name, _
            Me.RadioButtonGelMainImageView1.Font.Size / sSystemDpiRatio, Me.RadioButtonGelMainImageView1.Font.Style)
        Me.RadioButtonGelMainImageView2.Font = New Font(Me.RadioButtonGelMainImageView2.Font.Name, _
            Me.RadioButtonGelMainImageView2.Font.Size / sSystemDpiRatio, Me.RadioButtonGelMainImageView2.Font.Style)

        Me.GroupBoxGelColorMode.Font = New Font(Me.GroupBoxGelColorMode.Font.Name, _
            Me.GroupBoxGelColorMode.Font.Size / sSystemDpiRatio, Me.GroupBoxGelColorMode.Font.Style)

        ' Each group box is handled before the radio buttons, labels and text boxes that share its
        ' name stem. The same pattern repeats for every group below.
        Me.RadioButtonColorMode1.Font = New Font(Me.RadioButtonColorMode1.Font.Name, _
            Me.RadioButtonColorMode1.Font.Size / sSystemDpiRatio, Me.RadioButtonColorMode1.Font.Style)
        Me.RadioButtonColorMode2.Font = New Font(Me.RadioButtonColorMode2.Font.Name, _
            Me.RadioButtonColorMode2.Font.Size / sSystemDpiRatio, Me.RadioButtonColorMode2.Font.Style)
        Me.LabelColorMode.Font = New Font(Me.LabelColorMode.Font.Name, _
            Me.LabelColorMode.Font.Size / sSystemDpiRatio, Me.LabelColorMode.Font.Style)
        Me.TextBoxColorMode.Font = New Font(Me.TextBoxColorMode.Font.Name, _
            Me.TextBoxColorMode.Font.Size / sSystemDpiRatio, Me.TextBoxColorMode.Font.Style)

        Me.GroupBoxBackground.Font = New Font(Me.GroupBoxBackground.Font.Name, _
            Me.GroupBoxBackground.Font.Size / sSystemDpiRatio, Me.GroupBoxBackground.Font.Style)

        Me.RadioButtonBackground1.Font = New Font(Me.RadioButtonBackground1.Font.Name, _
            Me.RadioButtonBackground1.Font.Size / sSystemDpiRatio, Me.RadioButtonBackground1.Font.Style)
        Me.RadioButtonBackground2.Font = New Font(Me.RadioButtonBackground2.Font.Name, _
            Me.RadioButtonBackground2.Font.Size / sSystemDpiRatio, Me.RadioButtonBackground2.Font.Style)
        Me.RadioButtonBackground3.Font = New Font(Me.RadioButtonBackground3.Font.Name, _
            Me.RadioButtonBackground3.Font.Size / sSystemDpiRatio, Me.RadioButtonBackground3.Font.Style)
        Me.RadioButtonBackground4.Font = New Font(Me.RadioButtonBackground4.Font.Name, _
            Me.RadioButtonBackground4.Font.Size / sSystemDpiRatio, Me.RadioButtonBackground4.Font.Style)
        Me.RadioButtonBackground5.Font = New Font(Me.RadioButtonBackground5.Font.Name, _
            Me.RadioButtonBackground5.Font.Size / sSystemDpiRatio, Me.RadioButtonBackground5.Font.Style)
        Me.RadioButtonBackground6.Font = New Font(Me.RadioButtonBackground6.Font.Name, _
            Me.RadioButtonBackground6.Font.Size / sSystemDpiRatio, Me.RadioButtonBackground6.Font.Style)
        Me.RadioButtonBackground7.Font = New Font(Me.RadioButtonBackground7.Font.Name, _
            Me.RadioButtonBackground7.Font.Size / sSystemDpiRatio, Me.RadioButtonBackground7.Font.Style)
        Me.LabelBackground1.Font = New Font(Me.LabelBackground1.Font.Name, _
            Me.LabelBackground1.Font.Size / sSystemDpiRatio, Me.LabelBackground1.Font.Style)
        Me.LabelBackground2.Font = New Font(Me.LabelBackground2.Font.Name, _
            Me.LabelBackground2.Font.Size / sSystemDpiRatio, Me.LabelBackground2.Font.Style)

        ' Each group is independent of the others. Adding a control means adding one more line in
        ' this form, placed after its group box to keep the same ordering.
        Me.GroupBoxOpticalIntensity.Font = New Font(Me.GroupBoxOpticalIntensity.Font.Name, _
            Me.GroupBoxOpticalIntensity.Font.Size / sSystemDpiRatio, Me.GroupBoxOpticalIntensity.Font.Style)

        Me.RadioButtonOpticalIntensity1.Font = New Font(Me.RadioButtonOpticalIntensity1.Font.Name, _
            Me.RadioButtonOpticalIntensity1.Font.Size / sSystemDpiRatio, Me.RadioButtonOpticalIntensity1.Font.Style)
        Me.RadioButtonOpticalIntensity2.Font = New Font(Me.RadioButtonOpticalIntensity2.Font.Name, _
            Me.RadioButtonOpticalIntensity2.Font.Size / sSystemDpiRatio, Me.RadioButtonOpticalIntensity2.Font.Style)

        Me.GroupBoxScanDirection.Font = New Font(Me.GroupBoxScanDirection.Font.Name, _
            Me.GroupBoxScanDirection.Font.Size / sSystemDpiRatio, Me.GroupBoxScanDirection.Font.Style)

        Me.RadioButtonScanDirection1.Font = New Font(Me.RadioButtonScanDirection1.Font.Name, _
            Me.RadioButtonScanDirection1.Font.Size / sSystemDpiRatio, Me.RadioButtonScanDirection1.Font.Style)
        Me.RadioButtonScanDirection2.Font = New Font(Me.RadioButtonScanDirection2.Font.Name, _
            Me.RadioButtonScanDirection2.Font.Size / sSystemDpiRatio, Me.RadioButtonScanDirection2.Font.Style)
        Me.LabelGelRotate.Font = New Font(Me.LabelGelRotate.Font.Name, _
            Me.LabelGelRotate.Font.Size / sSystemDpiRatio, Me.LabelGelRotate.Font.Style)

        Me.GroupBoxLaneDrawing.Font = New Font(Me.GroupBoxLaneDrawing.Font.Name, _
            Me.GroupBoxLaneDrawing.Font.Size / sSystemDpiRatio, Me.GroupBoxLaneDrawing.Font.Style)

        Me.RadioButtonLaneDrawing1.Font = New Font(Me.RadioButtonLaneDrawing1.Font.Name, _
            Me.RadioButtonLaneDrawing1.Font.Size / sSystemDpiRatio, Me.RadioButtonLaneDrawing1.Font.Style)
        Me.RadioButtonLaneDrawing2.Font = New Font(Me.RadioButtonLaneDrawing2.Font.Name, _
            Me.RadioButtonLaneDrawing2.Font.Size / sSystemDpiRatio, Me.RadioButtonLaneDrawing2.Font.Style)
        Me.LabelLaneDrawing1.Font = New Font(Me.LabelLaneDrawing1.Font.Name, _
            Me.LabelLaneDrawing1.Font.Size / sSystemDpiRatio, Me.LabelLaneDrawing1.Font.Style)
        Me.LabelLaneDrawing2.Font = New Font(Me.LabelLaneDrawing2.Font.Name, _
            Me.LabelLaneDrawing2.Font.Size / sSystemDpiRatio, Me.LabelLaneDrawing2.Font.Style)
        Me.TextBoxLaneDrawing1.Font = New Font(Me.TextBoxLaneDrawing1.Font.Name, _
            Me.TextBoxLaneDrawing1.Font.Size / sSystemDpiRatio, Me.TextBoxLaneDrawing1.Font.Style)
        Me.TextBoxLaneDrawing2.Font = New Font(Me.TextBoxLaneDrawing2.Font.Name, _
            Me.TextBoxLaneDrawing2.Font.Size / sSystemDpiRatio, Me.TextBoxLaneDrawing2.Font.Style)

        Me.GroupBoxSegmentDrawing.Font = New Font(Me.GroupBoxSegmentDrawing.Font.Name, _
            Me.GroupBoxSegmentDrawing.Font.Size / sSystemDpiRatio, Me.GroupBoxSegmentDrawing.Font.Style)

        Me.RadioButtonSegmentDrawing1.Font = New Font(Me.RadioButtonSegmentDrawing1.Font.Name, _
            Me.RadioButtonSegmentDrawing1.Font.Size / sSystemDpiRatio, Me.RadioButtonSegmentDrawing1.Font.Style)
        Me.RadioButtonSegmentDrawing2.Font = New Font(Me.RadioButtonSegmentDrawing2.Font.Name, _
            Me.RadioButtonSegmentDrawing2.Font.Size / sSystemDpiRatio, Me.RadioButtonSegmentDrawing2.Font.Style)
        Me.LabelSegmentDrawing1.Font = New Font(Me.LabelSegmentDrawing1.Font.Name, _
            Me.LabelSegmentDrawing1.Font.Size / sSystemDpiRatio, Me.LabelSegmentDrawing1.Font.Style)
        Me.LabelSegmentDrawing2.Font = New Font(Me.LabelSegmentDrawing2.Font.Name, _
            Me.LabelSegmentDrawing2.Font.Size / sSystemDpiRatio, Me.LabelSegmentDrawing2.Font.Style)
        Me.LabelSegmentDrawing3.Font = New Font(Me.LabelSegmentDrawing3.Font.Name, _
            Me.LabelSegmentDrawing3.Font.Size / sSystemDpiRatio, Me.LabelSegmentDrawing3.Font.Style)
        Me.LabelSegmentDrawing4.Font = New Font(Me.LabelSegmentDrawing4.Font.Name, _
            Me.LabelSegmentDrawing4.Font.Size / sSystemDpiRatio, Me.LabelSegmentDrawing4.Font.Style)
        Me.TextBoxSegmentDrawing1.Font = New Font(Me.TextBoxSegmentDrawing1.Font.Name, _
            Me.TextBoxSegmentDrawing1.Font.Size / sSystemDpiRatio, Me.TextBoxSegmentDrawing1.Font.Style)
        Me.TextBoxSegmentDrawing2.Font = New Font(Me.TextBoxSegmentDrawing2.Font.Name, _
            Me.TextBoxSegmentDrawing2.Font.Size / sSystemDpiRatio, Me.TextBoxSegmentDrawing2.Font.Style)
        Me.TextBoxSegmentDrawing3.Font = New Font(Me.TextBoxSegmentDrawing3.Font.Name, _
            Me.TextBoxSegmentDrawing3.Font.Size / sSystemDpiRatio, Me.TextBoxSegmentDrawing3.Font.Style)
        Me.TextBoxSegmentDrawing4.Font = New Font(Me.TextBoxSegmentDrawing4.Font.Name, _
            Me.TextBoxSegmentDrawing4.Font.Size / sSystemDpiRatio, Me.TextBoxSegmentDrawing4.Font.Style)

        Me.GroupBoxLaneWidth.Font = New Font(Me.GroupBoxLaneWidth.Font.Name, _
            Me.GroupBoxLaneWidth.Font.Size / sSystemDpiRatio, Me.GroupBoxLaneWidth.Font.Style)

        Me.RadioButtonLaneWidth1.Font = New Font(Me.RadioButtonLaneWidth1.Font.Name, _
            Me.RadioButtonLaneWidth1.Font.Size / sSystemDpiRatio, Me.RadioButtonLaneWidth1.Font.Style)
        Me.RadioButtonLaneWidth2.Font = New Font(Me.RadioButtonLaneWidth2.Font.Name, _
            Me.RadioButtonLaneWidth2.Font.Size / sSystemDpiRatio, Me.RadioButtonLaneWidth2.Font.Style)

        Me.GroupBoxSegmentLineType.Font = New Font(Me.GroupBoxSegmentLineType.Font.Name, _
            Me.GroupBoxSegmentLineType.Font.Size / sSystemDpiRatio, Me.GroupBoxSegmentLineType.Font.Style)

        Me.RadioButtonSegmentLineType1.Font = New Font(Me.RadioButtonSegmentLineType1.Font.Name, _
            Me.RadioButtonSegmentLineType1.Font.Size / sSystemDpiRatio, Me.RadioButtonSegmentLineType1.Font.Style)
        Me.RadioButtonSegmentLineType2.Font = New Font(Me.RadioButtonSegmentLineType2.Font.Name, _
            Me.RadioButtonSegmentLineType2.Font.Size / sSystemDpiRatio, Me.RadioButtonSegmentLineType2.Font.Style)
        Me.RadioButtonSegmentLineType3.Font = New Font(Me.RadioButtonSegmentLineType3.Font.Name, _
            Me.RadioButtonSegmentLineType3.Font.Size / sSystemDpiRatio, Me.RadioButtonSegmentLineType3.Font.Style)

        Me.GroupBoxSaturationChecking.Font = New Font(Me.GroupBoxSaturationChecking.Font.Name, _
            Me.GroupBoxSaturationChecking.Font.Size / sSystemDpiRatio, Me.GroupBoxSaturationChecking.Font.Style)

        Me.RadioButtonSaturationChecking1.Font = New Font(Me.RadioButtonSaturationChecking1.Font.Name, _
            Me.RadioButtonSaturationChecking1.Font.Size / sSystemDpiRatio, Me.RadioButtonSaturationChecking1.Font.Style)
        Me.RadioButtonSaturationChecking2.Font = New Font(Me.RadioButtonSaturationChecking2.Font.Name, _
            Me.RadioButtonSaturationChecking2.Font.Size / sSystemDpiRatio, Me.RadioButtonSaturationChecking2.Font.Style)

        Me.GroupBoxSequenceMode.Font = New Font(Me.GroupBoxSequenceMode.Font.Name, _
            Me.GroupBoxSequenceMode.Font.Size / sSystemDpiRatio, Me.GroupBoxSequenceMode.Font.Style)

        Me.RadioButtonSequenceMode1.Font = New Font(Me.RadioButtonSequenceMode1.Font.Name, _
            Me.RadioButtonSequenceMode1.Font.Size / sSystemDpiRatio, Me.RadioButtonSequenceMode1.Font.Style)
        Me.RadioButtonSequenceMode2.Font = New Font(Me.RadioButtonSequenceMode2.Font.Name, _
            Me.RadioButtonSequenceMode2.Font.Size / sSystemDpiRatio, Me.RadioButtonSequenceMode2.Font.Style)

        Me.GroupBoxGelSpeed.Font = New Font(Me.GroupBoxGelSpeed.Font.Name, _
            Me.GroupBoxGelSpeed.Font.Size / sSystemDpiRatio, Me.GroupBoxGelSpeed.Font.Style)

        ' GelSpeed1 comes before GelSpeed0. The order does not change the resulting sizes, only
        ' which of the two is left untouched if an error occurs between them.
        Me.RadioButtonGelSpeed1.Font = New Font(Me.RadioButtonGelSpeed1.Font.Name, _
            Me.RadioButtonGelSpeed1.Font.Size / sSystemDpiRatio, Me.RadioButtonGelSpeed1.Font.Style)
        Me.RadioButtonGelSpeed0.Font = New Font(Me.RadioButtonGelSpeed0.Font.Name, _
            Me.RadioButtonGelSpeed0.Font.Size / sSystemDpiRatio, Me.RadioButtonGelSpeed0.Font.Style)

        ' The three dialog buttons come last, so a failure anywhere earlier leaves them at their
        ' original size.
        Me.ButtonGelSetupOptionsOK.Font = New Font(Me.ButtonGelSetupOptionsOK.Font.Name, _
            Me.ButtonGelSetupOptionsOK.Font.Size / sSystemDpiRatio, Me.ButtonGelSetupOptionsOK.Font.Style)
        Me.ButtonGelSetupOptionsCancel.Font = New Font(Me.ButtonGelSetupOptionsCancel.Font.Name, _
            Me.ButtonGelSetupOptionsCancel.Font.Size / sSystemDpiRatio, Me.ButtonGelSetupOptionsCancel.Font.Style)
        Me.ButtonGelSetupOptionsDefault.Font = New Font(Me.ButtonGelSetupOptionsDefault.Font.Name, _
            Me.ButtonGelSetupOptionsDefault.Font.Size / sSystemDpiRatio, Me.ButtonGelSetupOptionsDefault.Font.Style)
        '---------------------------------------------------------------------------
        'No Errors
        '---------------------------------------------------------------------------
        Exit Sub
        '---------------------------------------------------------------------------
        'general error handler
        '---------------------------------------------------------------------------
GeneralErrorHandler:
        ' cLocation must be set before the handler runs, because the handler uses it both inside
        ' the message text and as the dialog caption.
        cLocation = ("formGelSetup: AdjustFontsDpi")
        ' When the handler returns, control falls to End Sub, so the caller of AdjustFontsDpi
        ' continues whichever dialog button was pressed.
        GeneralErrorHandler()

    End Sub
#End Region

#Region "GeneralErrorHandler"

    ''' <summary>
    ''' Reports whatever error is pending in Err, relying on the caller to have filled cLocation
    ''' first. When no error is pending, it only resets the cursor.
    ''' </summary>
    Private Sub GeneralErrorHandler()
        ' Puts back the standard arrow pointer so that any other cursor on the form is replaced
        ' before the dialog appears.
        Cursor = System.Windows.Forms.Cursors.Default
        ' An Err.Number of zero means no error is pending, so a call without a preceding failure
        ' skips the dialog entirely.
        If (Err.Number <> 0) Then
            ' The message puts Err.Description and cLocation each on its own quoted, indented
            ' line, followed by support contact lines. cMessage is rebuilt on every error, so it
            ' never holds text from an earlier failure.
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & _
                vbCrLf & "occurred in module... " & vbCrLf & "   '" & cLocation & "'" & vbCrLf & vbCrLf & _
                vbCrLf & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                "Example Instruments, Inc." & vbCrLf & "Tel: 555-0100" & vbCrLf & "E-mail: support@vendor.example"
            ' MessageBox.Show returns a DialogResult whose Cancel value is 2, the same as
            ' vbCancel. That match is what lets the stored iMessageButton be compared with
            ' vbCancel below.
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            ' Err is cleared before CloseFormGelSetup runs, so that call and any later check of
            ' Err.Number do not see this error again.
            Err.Clear()
            ' Only Cancel closes the form. Retry skips both branches and the sub returns normally
            ' without repeating the failed step.
            If (iMessageButton = vbCancel) Then
                CloseFormGelSetup()
                Exit Sub
            Else
            End If
        Else
        End If

    End Sub


#End Region

End Class
