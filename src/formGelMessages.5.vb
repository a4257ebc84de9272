' Shrinks the fonts of this form's controls by one shared ratio, sSystemDpiRatio, and sends any
' runtime error during that pass to a common error box. AdjustFontsDpi works panel by panel:
' segment editing, sliding segment boxes, colour setting, sequence naming, relative mobility and
' band auto-detection. For each listed control it builds a new font with the same face and style
' and with the size divided by the ratio. If a step fails, it stores its own name in cLocation and
' calls GeneralErrorHandler. That handler resets the cursor, shows the error with Retry and
' Cancel, clears Err, and on Cancel closes the form through CloseFormGelMessages.
Partial Public Class formGelMessages
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each statement reads the control's current font, so the result depends on how often this
    ''' runs: with a ratio of 1.25, a 10-point font becomes 8 points on the first call and 6.4
    ''' points on a second call.
    ''' </summary>
    Private Sub AdjustFontsDpi()
        '**************************************************************************
        'PURPOSE: Adjust local form fonts per system monitor DPI SETTING
        '
        'PARAMETERS: nothing
        '
        'RETURNS: nothing
        '
        'CREATED: 4/10/14
        '
        'MODIFIED: Year/month/day, initials, description
        '**************************************************************************
        On Error GoTo ErrorHandler

        ' Inside the With block a leading dot refers to this form's own controls, so this can only
        ' run once those controls have been created.
        With Me

            'should only have to adjust font if DPI setting > 96, small fonts

            ''EDIT SEGMENT LABELS/TEXTBOXES
            .LabelGelEditSegValuesTitle.Font = New Drawing.Font(.LabelGelEditSegValuesTitle.Font.Name, .LabelGelEditSegValuesTitle.Font.Size / sSystemDpiRatio, .LabelGelEditSegValuesTitle.Font.Style)
            .LabelGelEditSegValuesName.Font = New Drawing.Font(.LabelGelEditSegValuesName.Font.Name, .LabelGelEditSegValuesName.Font.Size / sSystemDpiRatio, .LabelGelEditSegValuesName.Font.Style)
            .LabelGelEditSegValues1.Font = New Drawing.Font(.LabelGelEditSegValues1.Font.Name, .LabelGelEditSegValues1.Font.Size / sSystemDpiRatio, .LabelGelEditSegValues1.Font.Style)
            .LabelGelEditSegValues2.Font = New Drawing.Font(.LabelGelEditSegValues2.Font.Name, .LabelGelEditSegValues2.Font.Size / sSystemDpiRatio, .LabelGelEditSegValues2.Font.Style)
            .LabelGelEditSegValues3.Font = New Drawing.Font(.LabelGelEditSegValues3.Font.Name, .LabelGelEditSegValues3.Font.Size / sSystemDpiRatio, .LabelGelEditSegValues3.Font.Style)
            .LabelGelEditSegValues4.Font = New Drawing.Font(.LabelGelEditSegValues4.Font.Name, .LabelGelEditSegValues4.Font.Size / sSystemDpiRatio, .LabelGelEditSegValues4.Font.Style)
            .LabelGelEditSegValues5.Font = New Drawing.Font(.LabelGelEditSegValues5.Font.Name, .LabelGelEditSegValues5.Font.Size / sSystemDpiRatio, .LabelGelEditSegValues5.Font.Style)
            ' A single-line text box with AutoSize on recalculates its height from its font, so
            ' the heights of these text boxes follow the new size.
            .TextBoxEditSegValuesName.Font = New Drawing.Font(.TextBoxEditSegValuesName.Font.Name, .TextBoxEditSegValuesName.Font.Size / sSystemDpiRatio, .TextBoxEditSegValuesName.Font.Style)
            .TextBoxEditSegValues1.Font = New Drawing.Font(.TextBoxEditSegValues1.Font.Name, .TextBoxEditSegValues1.Font.Size / sSystemDpiRatio, .TextBoxEditSegValues1.Font.Style)
            .TextBoxEditSegValues2.Font = New Drawing.Font(.TextBoxEditSegValues2.Font.Name, .TextBoxEditSegValues2.Font.Size / sSystemDpiRatio, .TextBoxEditSegValues2.Font.Style)
            .TextBoxEditSegValues3.Font = New Drawing.Font(.TextBoxEditSegValues3.Font.Name, .TextBoxEditSegValues3.Font.Size / sSystemDpiRatio, .TextBoxEditSegValues3.Font.Style)
            .TextBoxEditSegValues4.Font = New Drawing.Font(.TextBoxEditSegValues4.Font.Name, .TextBoxEditSegValues4.Font.Size / sSystemDpiRatio, .TextBoxEditSegValues4.Font.Style)
            .ButtonGelEditSegValuesOK.Font = New Drawing.Font(.ButtonGelEditSegValuesOK.Font.Name, .ButtonGelEditSegValuesOK.Font.Size / sSystemDpiRatio, .ButtonGelEditSegValuesOK.Font.Style)
            .ButtonGelEditSegValuesCancel.Font = New Drawing.Font(.ButtonGelEditSegValuesCancel.Font.Name, .ButtonGelEditSegValuesCancel.Font.Size / sSystemDpiRatio, .ButtonGelEditSegValuesCancel.Font.Style)

            ''SLIDE SEG BOXES LABELS/TEXTBOXES
            .LabelGelSlideSegBoxesTitle.Font = New Drawing.Font(.LabelGelSlideSegBoxesTitle.Font.Name, .LabelGelSlideSegBoxesTitle.Font.Size / sSystemDpiRatio, .LabelGelSlideSegBoxesTitle.Font.Style)
            .ButtonGelSlideSegBoxesDone.Font = New Drawing.Font(.ButtonGelSlideSegBoxesDone.Font.Name, .ButtonGelSlideSegBoxesDone.Font.Size / sSystemDpiRatio, .ButtonGelSlideSegBoxesDone.Font.Style)

            ''SET COLORS LABELS/TEXTBOXES
            .GroupBoxGelSetColors1.Font = New Drawing.Font(.GroupBoxGelSetColors1.Font.Name, .GroupBoxGelSetColors1.Font.Size / sSystemDpiRatio, .GroupBoxGelSetColors1.Font.Style)
            .GroupBoxGelSetColors2.Font = New Drawing.Font(.GroupBoxGelSetColors2.Font.Name, .GroupBoxGelSetColors2.Font.Size / sSystemDpiRatio, .GroupBoxGelSetColors2.Font.Style)
            .GroupBoxGelSetColors3.Font = New Drawing.Font(.GroupBoxGelSetColors3.Font.Name, .GroupBoxGelSetColors3.Font.Size / sSystemDpiRatio, .GroupBoxGelSetColors3.Font.Style)
            .GroupBoxGelSetColors4.Font = New Drawing.Font(.GroupBoxGelSetColors4.Font.Name, .GroupBoxGelSetColors4.Font.Size / sSystemDpiRatio, .GroupBoxGelSetColors4.Font.Style)
            .GroupBoxGelSetColors5.Font = New Drawing.Font(.GroupBoxGelSetColors5.Font.Name, .GroupBoxGelSetColors5.Font.Size / sSystemDpiRatio, .GroupBoxGelSetColors5.Font.Style)
            .GroupBoxGelSetColors6.Font = New Drawing.Font(.GroupBoxGelSetColors6.Font.Name, .GroupBoxGelSetColors6.Font.Size / sSystemDpiRatio, .GroupBoxGelSetColors6.Font.Style)
            .LabelGelSetColors3.Font = New Drawing.Font(.LabelGelSetColors3.Font.Name, .LabelGelSetColors3.Font.Size / sSystemDpiRatio, .LabelGelSetColors3.Font.Style)
            .ButtonGelSetColorsOK.Font = New Drawing.Font(.ButtonGelSetColorsOK.Font.Name, .ButtonGelSetColorsOK.Font.Size / sSystemDpiRatio, .ButtonGelSetColorsOK.Font.Style)
            .ButtonGelSetColorsDefault.Font = New Drawing.Font(.ButtonGelSetColorsDefault.Font.Name, .ButtonGelSetColorsDefault.Font.Size / sSystemDpiRatio, .ButtonGelSetColorsDefault.Font.Style)

            ''NAME SEQUENCE A/C/G/T LABELS/TEXTBOXES
            .LabelGelSequenceNameTitle.Font = New Drawing.Font(.LabelGelSequenceNameTitle.Font.Name, .LabelGelSequenceNameTitle.Font.Size / sSystemDpiRatio, .LabelGelSequenceNameTitle.Font.Style)
            .ButtonGelSequenceNameA.Font = New Drawing.Font(.ButtonGelSequenceNameA.Font.Name, .ButtonGelSequenceNameA.Font.Size / sSystemDpiRatio, .ButtonGelSequenceNameA.Font.Style)
            .ButtonGelSequenceNameC.Font = New Drawing.Font(.ButtonGelSequenceNameC.Font.Name, .ButtonGelSequenceNameC.Font.Size / sSystemDpiRatio, .ButtonGelSequenceNameC.Font.Style)
            .ButtonGelSequenceNameG.Font = New Drawing.Font(.ButtonGelSequenceNameG.Font.Name, .ButtonGelSequenceNameG.Font.Size / sSystemDpiRatio, .ButtonGelSequenceNameG.Font.Style)
            .ButtonGelSequenceNameT.Font = New Drawing.Font(.ButtonGelSequenceNameT.Font.Name, .ButtonGelSequenceNameT.Font.Size / sSystemDpiRatio, .ButtonGelSequenceNameT.Font.Style)

            ''RELATIVE PEAK MOBILITY LABELS/TEXTBOXES
            .LabelGelRelativeMobilityTitle.Font = New Drawing.Font(.LabelGelRelativeMobilityTitle.Font.Name, .LabelGelRelativeMobilityTitle.Font.Size / sSystemDpiRatio, .LabelGelRelativeMobilityTitle.Font.Style)
            .LabelGelRelativeMobilityYStart.Font = New Drawing.Font(.LabelGelRelativeMobilityYStart.Font.Name, .LabelGelRelativeMobilityYStart.Font.Size / sSystemDpiRatio, .LabelGelRelativeMobilityYStart.Font.Style)
            .LabelGelRelativeMobilityYTracking.Font = New Drawing.Font(.LabelGelRelativeMobilityYTracking.Font.Name, .LabelGelRelativeMobilityYTracking.Font.Size / sSystemDpiRatio, .LabelGelRelativeMobilityYTracking.Font.Style)
            .LabelGelRelativeMobilityRange.Font = New Drawing.Font(.LabelGelRelativeMobilityRange.Font.Name, .LabelGelRelativeMobilityRange.Font.Size / sSystemDpiRatio, .LabelGelRelativeMobilityRange.Font.Style)
            .TextBoxGelRelativeMobilityYStart.Font = New Drawing.Font(.TextBoxGelRelativeMobilityYStart.Font.Name, .TextBoxGelRelativeMobilityYStart.Font.Size / sSystemDpiRatio, .TextBoxGelRelativeMobilityYStart.Font.Style)
            .TextBoxGelRelativeMobilityYTracking.Font = New Drawing.Font(.TextBoxGelRelativeMobilityYTracking.Font.Name, .TextBoxGelRelativeMobilityYTracking.Font.Size / sSystemDpiRatio, .TextBoxGelRelativeMobilityYTracking.Font.Style)
            .ButtonGelRelativeMobilityOK.Font = New Drawing.Font(.ButtonGelRelativeMobilityOK.Font.Name, .ButtonGelRelativeMobilityOK.Font.Size / sSystemDpiRatio, .ButtonGelRelativeMobilityOK.Font.Style)
            .ButtonGelRelativeMobilityReset.Font = New Drawing.Font(.ButtonGelRelativeMobilityReset.Font.Name, .ButtonGelRelativeMobilityReset.Font.Size / sSystemDpiRatio, .ButtonGelRelativeMobilityReset.Font.Style)

            ''BAND AUTO-DETECTION LABELS/TEXTBOXES
            .LabelGelDensityAutoFindTitle.Font = New Drawing.Font(.LabelGelDensityAutoFindTitle.Font.Name, .LabelGelDensityAutoFindTitle.Font.Size / sSystemDpiRatio, .LabelGelDensityAutoFindTitle.Font.Style)
            ' A child with no font of its own reports its parent's font, so the order of these
            ' lines matters. Any such child scaled later in the list reads the font already
            ' divided here and is divided again.
            .GroupBoxGelDensityThreshold.Font = New Drawing.Font(.GroupBoxGelDensityThreshold.Font.Name, .GroupBoxGelDensityThreshold.Font.Size / sSystemDpiRatio, .GroupBoxGelDensityThreshold.Font.Style)
            .LabelGelDensityAutoFind1.Font = New Drawing.Font(.LabelGelDensityAutoFind1.Font.Name, .LabelGelDensityAutoFind1.Font.Size / sSystemDpiRatio, .LabelGelDensityAutoFind1.Font.Style)
            .LabelGelDensityAutoFind2.Font = New Drawing.Font(.LabelGelDensityAutoFind2.Font.Name, .LabelGelDensityAutoFind2.Font.Size / sSystemDpiRatio, .LabelGelDensityAutoFind2.Font.Style)
            ' The twenty sensitivity radio buttons are scaled one statement each, because nothing
            ' here loops over the controls. A new button added to this panel needs its own line to
            ' be scaled.
            .RadioButtonGelDensitySensitivity1.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity1.Font.Name, .RadioButtonGelDensitySensitivity1.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity1.Font.Style)
            .RadioButtonGelDensitySensitivity2.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity2.Font.Name, .RadioButtonGelDensitySensitivity2.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity2.Font.Style)
            .RadioButtonGelDensitySensitivity3.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity3.Font.Name, .RadioButtonGelDensitySensitivity3.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity3.Font.Style)
            .RadioButtonGelDensitySensitivity4.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity4.Font.Name, .RadioButtonGelDensitySensitivity4.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity4.Font.Style)
            .RadioButtonGelDensitySensitivity5.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity5.Font.Name, .RadioButtonGelDensitySensitivity5.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity5.Font.Style)
            .RadioButtonGelDensitySensitivity6.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity6.Font.Name, .RadioButtonGelDensitySensitivity6.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity6.Font.Style)
            .RadioButtonGelDensitySensitivity7.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity7.Font.Name, .RadioButtonGelDensitySensitivity7.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity7.Font.Style)
            .RadioButtonGelDensitySensitivity8.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity8.Font.Name, .RadioButtonGelDensitySensitivity8.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity8.Font.Style)
            .RadioButtonGelDensitySensitivity9.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity9.Font.Name, .RadioButtonGelDensitySensitivity9.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity9.Font.Style)
            .RadioButtonGelDensitySensitivity10.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity10.Font.Name, .RadioButtonGelDensitySensitivity10.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity10.Font.Style)
            .RadioButtonGelDensitySensitivity11.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity11.Font.Name, .RadioButtonGelDensitySensitivity11.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity11.Font.Style)
            .RadioButtonGelDensitySensitivity12.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity12.Font.Name, .RadioButtonGelDensitySensitivity12.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity12.Font.Style)
            .RadioButtonGelDensitySensitivity13.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity13.Font.Name, .RadioButtonGelDensitySensitivity13.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity13.Font.Style)
            .RadioButtonGelDensitySensitivity14.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity14.Font.Name, .RadioButtonGelDensitySensitivity14.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity14.Font.Style)
            .RadioButtonGelDensitySensitivity15.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity15.Font.Name, .RadioButtonGelDensitySensitivity15.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity15.Font.Style)
            .RadioButtonGelDensitySensitivity16.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity16.Font.Name, .RadioButtonGelDensitySensitivity16.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity16.Font.Style)
            .RadioButtonGelDensitySensitivity17.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity17.Font.Name, .RadioButtonGelDensitySensitivity17.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity17.Font.Style)
            .RadioButtonGelDensitySensitivity18.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity18.Font.Name, .RadioButtonGelDensitySensitivity18.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity18.Font.Style)
            .RadioButtonGelDensitySensitivity19.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity19.Font.Name, .RadioButtonGelDensitySensitivity19.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity19.Font.Style)
            .RadioButtonGelDensitySensitivity20.Font = New Drawing.Font(.RadioButtonGelDensitySensitivity20.Font.Name, .RadioButtonGelDensitySensitivity20.Font.Size / sSystemDpiRatio, .RadioButtonGelDensitySensitivity20.Font.Style)
            ' This group box follows the same ambient-font rule as the threshold box above, for
            ' whatever children it holds.
            .GroupBoxGelDensityPeakWidth.Font = New Drawing.Font(.GroupBoxGelDensityPeakWidth.Font.Name, .GroupBoxGelDensityPeakWidth.Font.Size / sSystemDpiRatio, .GroupBoxGelDensityPeakWidth.Font.Style)
            .LabelGelDensityAutoFind3.Font = New Drawing.Font(.LabelGelDensityAutoFind3.Font.Name, .LabelGelDensityAutoFind3.Font.Size / sSystemDpiRatio, .LabelGelDensityAutoFind3.Font.Style)
            .TextBoxGelDensityAutoFind.Font = New Drawing.Font(.TextBoxGelDensityAutoFind.Font.Name, .TextBoxGelDensityAutoFind.Font.Size / sSystemDpiRatio, .TextBoxGelDensityAutoFind.Font.Style)
            .ButtonGelDensityAutoFindOK.Font = New Drawing.Font(.ButtonGelDensityAutoFindOK.Font.Name, .ButtonGelDensityAutoFindOK.Font.Size / sSystemDpiRatio, .ButtonGelDensityAutoFindOK.Font.Style)
            .ButtonGelDensityAutoFindCancel.Font = New Drawing.Font(.ButtonGelDensityAutoFindCancel.Font.Name, .ButtonGelDensityAutoFindCancel.Font.Size / sSystemDpiRatio, .ButtonGelDensityAutoFindCancel.Font.Style)
            ' This is the last control adjusted; a control added after it on the form stays at its
            ' designer size.
            .ButtonGelDensityAutoFindDefault.Font = New Drawing.Font(.ButtonGelDensityAutoFindDefault.Font.Name, .ButtonGelDensityAutoFindDefault.Font.Size / sSystemDpiRatio, .ButtonGelDensityAutoFindDefault.Font.Style)

        End With

        ' Exit Sub stops normal completion from falling into ErrorHandler. Falling through would
        ' set cLocation and call GeneralErrorHandler with no error pending, and only the cursor
        ' would be reset.
        Exit Sub

' The handler ends the method without Resume. If one control fails, the controls before it keep
' their reduced fonts and every control after it keeps its old size.
ErrorHandler:
        ' cLocation must be set before the call, because GeneralErrorHandler uses it both in the
        ' message text and as the caption of the message box.
        cLocation = "formGelMessages: AdjustFontsDpi"
        ' Err still holds the failing error at this point, and GeneralErrorHandler depends on that
        ' to decide whether to show anything.
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Reports an error for this form. It needs the caller to have set cLocation, and it needs Err
    ''' to still hold the error. It writes to the shared cMessage and iMessageButton rather than to
    ''' locals.
    ''' </summary>
    Private Sub GeneralErrorHandler()
        ' The cursor is reset before the modal box opens, whatever the failing code had set, so
        ' the user reads the error with a normal pointer.
        Me.Cursor = Cursors.Default
        ' When Err.Number is zero, no box is shown and the form stays open, so a call with no
        ' pending error only resets the cursor.
        If Err.Number <> 0 Then
            ' The text gives the error description, then the location from cLocation, then the
            ' support contact lines, each block separated by vbCrLf pairs.
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & "Example Labs, Inc." & vbCrLf & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: info@vendor.example"
            ' The box is modal, so execution waits here until the user picks Retry or Cancel, the
            ' only two buttons offered.
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            ' Clearing Err keeps any later check of Err.Number in the caller from seeing this
            ' error again.
            Err.Clear()
            ' vbCancel and the Cancel result of MessageBox.Show share the value 2, so the
            ' comparison matches Cancel. Choosing Retry simply returns to the caller, which for
            ' AdjustFontsDpi then ends the method.
            If iMessageButton = vbCancel Then
                ' Cancel is the only path in this handler that ends the form, by calling
                ' CloseFormGelMessages.
                CloseFormGelMessages()
            End If
        Else

        End If
    End Sub

End Class
