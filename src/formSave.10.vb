' Shrinks the fonts of the save form's controls by the system DPI ratios, reports runtime errors
' in a Retry/Cancel dialog, and declares two record structures for binary files. AdjustFontsDpi
' and GeneralErrorHandler share the form-level cLocation, cMessage and iMessageButton values. A
' failing statement in AdjustFontsDpi jumps to its handler label, which sets cLocation and then
' calls GeneralErrorHandler, which reads it. The handler closes the form when the user picks
' Cancel.
#Region "Option Statements"

Option Explicit On
Option Strict Off

#End Region

#Region "Imports Statements"

Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports DTI.ImageMan.Core
Imports DTI.ImageMan.Codecs.JPEG2000

Imports DTI.ImageMan
Imports DTI.ImageMan.Drawing
Imports System.Drawing


#End Region

Partial Public Class formSave
    Inherits System.Windows.Forms.Form

#Region " Additions & Changes: AdjustFontsDpi Method "

    ''' <summary>
    ''' Rebuilds each listed control's font from its own name and style, with its size divided by a
    ''' ratio. For example, an 8.25 point font with a ratio of 1.25 becomes 6.6 points. Each call
    ''' divides the current size again, so a second call on the same form shrinks every font a
    ''' second time.
    ''' </summary>
    Private Sub AdjustFontsDpi()

        ' If any statement fails, the controls before it keep their new fonts and those after it
        ' keep their old ones. The sub then ends through the handler without going back to finish
        ' the list.
        On Error GoTo VBRigErrorRoutine

        ' Only the two grids use the grid ratio; every other control below uses sSystemDpiRatio.
        DataGridViewXY.Font = New Drawing.Font(DataGridViewXY.Font.Name, DataGridViewXY.Font.Size / sSystemGridDpiRatio, DataGridViewXY.Font.Style)
        DataGridViewGel.Font = New Drawing.Font(DataGridViewGel.Font.Name, DataGridViewGel.Font.Size / modGlobals.sSystemGridDpiRatio, DataGridViewGel.Font.Style)
        ButtonViewXYCopy.Font = New Drawing.Font(ButtonViewXYCopy.Font.Name, ButtonViewXYCopy.Font.Size / modGlobals.sSystemDpiRatio, ButtonViewXYCopy.Font.Style)
        ButtonViewXYCancel.Font = New Drawing.Font(ButtonViewXYCancel.Font.Name, ButtonViewXYCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonViewXYCancel.Font.Style)
        ButtonViewGelCopy.Font = New Drawing.Font(ButtonViewGelCopy.Font.Name, ButtonViewGelCopy.Font.Size / modGlobals.sSystemDpiRatio, ButtonViewGelCopy.Font.Style)
        ButtonViewGelCancel.Font = New Drawing.Font(ButtonViewGelCancel.Font.Name, ButtonViewGelCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonViewGelCancel.Font.Style)
        ButtonJCAMPOK.Font = New Drawing.Font(ButtonJCAMPOK.Font.Name, ButtonJCAMPOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonJCAMPOK.Font.Style)
        ButtonJCAMPCancel.Font = New Drawing.Font(ButtonJCAMPCancel.Font.Name, ButtonJCAMPCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonJCAMPCancel.Font.Style)
        GroupBoxGelColumns.Font = New Drawing.Font(GroupBoxGelColumns.Font.Name, GroupBoxGelColumns.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGelColumns.Font.Style)
        CheckBoxPixelTotal.Font = New Drawing.Font(CheckBoxPixelTotal.Font.Name, CheckBoxPixelTotal.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxPixelTotal.Font.Style)
        CheckBoxConcentration.Font = New Drawing.Font(CheckBoxConcentration.Font.Name, CheckBoxConcentration.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxConcentration.Font.Style)
        CheckBoxYPosition.Font = New Drawing.Font(CheckBoxYPosition.Font.Name, CheckBoxYPosition.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxYPosition.Font.Style)
        CheckBoxRelMobility.Font = New Drawing.Font(CheckBoxRelMobility.Font.Name, CheckBoxRelMobility.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxRelMobility.Font.Style)
        CheckBoxMolWeight.Font = New Drawing.Font(CheckBoxMolWeight.Font.Name, CheckBoxMolWeight.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxMolWeight.Font.Style)
        CheckBoxPixelTotalPct.Font = New Drawing.Font(CheckBoxPixelTotalPct.Font.Name, CheckBoxPixelTotalPct.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxPixelTotalPct.Font.Style)
        CheckBoxSegSize.Font = New Drawing.Font(CheckBoxSegSize.Font.Name, CheckBoxSegSize.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxSegSize.Font.Style)
        CheckBoxSegSizePct.Font = New Drawing.Font(CheckBoxSegSizePct.Font.Name, CheckBoxSegSizePct.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxSegSizePct.Font.Style)
        CheckBoxMaximumPixel.Font = New Drawing.Font(CheckBoxMaximumPixel.Font.Name, CheckBoxMaximumPixel.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxMaximumPixel.Font.Style)
        CheckBoxAveragePixel.Font = New Drawing.Font(CheckBoxAveragePixel.Font.Name, CheckBoxAveragePixel.Font.Size / modGlobals.sSystemDpiRatio, CheckBoxAveragePixel.Font.Style)
        LabelJCAMP1.Font = New Drawing.Font(LabelJCAMP1.Font.Name, LabelJCAMP1.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP1.Font.Style)
        LabelJCAMP2.Font = New Drawing.Font(LabelJCAMP2.Font.Name, LabelJCAMP2.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP2.Font.Style)
        LabelJCAMP3.Font = New Drawing.Font(LabelJCAMP3.Font.Name, LabelJCAMP3.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP3.Font.Style)
        LabelJCAMP4.Font = New Drawing.Font(LabelJCAMP4.Font.Name, LabelJCAMP4.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP4.Font.Style)
        LabelJCAMP5.Font = New Drawing.Font(LabelJCAMP5.Font.Name, LabelJCAMP5.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP5.Font.Style)
        LabelJCAMP6.Font = New Drawing.Font(LabelJCAMP6.Font.Name, LabelJCAMP6.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP6.Font.Style)
        LabelJCAMP7.Font = New Drawing.Font(LabelJCAMP7.Font.Name, LabelJCAMP7.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP7.Font.Style)
        LabelJCAMP8.Font = New Drawing.Font(LabelJCAMP8.Font.Name, LabelJCAMP8.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP8.Font.Style)
        LabelJCAMP9.Font = New Drawing.Font(LabelJCAMP9.Font.Name, LabelJCAMP9.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP9.Font.Style)
        LabelJCAMP10.Font = New Drawing.Font(LabelJCAMP10.Font.Name, LabelJCAMP10.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP10.Font.Style)
        LabelJCAMP11.Font = New Drawing.Font(LabelJCAMP11.Font.Name, LabelJCAMP11.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP11.Font.Style)
        LabelJCAMP12.Font = New Drawing.Font(LabelJCAMP12.Font.Name, LabelJCAMP12.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP12.Font.Style)
        LabelJCAMP13.Font = New Drawing.Font(LabelJCAMP13.Font.Name, LabelJCAMP13.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP13.Font.Style)
        LabelJCAMP14.Font = New Drawing.Font(LabelJCAMP14.Font.Name, LabelJCAMP14.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP14.Font.Style)
        LabelJCAMP15.Font = New Drawing.Font(LabelJCAMP15.Font.Name, LabelJCAMP15.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP15.Font.Style)
        LabelJCAMP16.Font = New Drawing.Font(LabelJCAMP16.Font.Name, LabelJCAMP16.Font.Size / modGlobals.sSystemDpiRatio, LabelJCAMP16.Font.Style)
        TextBoxJCAMP1.Font = New Drawing.Font(TextBoxJCAMP1.Font.Name, TextBoxJCAMP1.Font.Size / modGlobals.sSystemDpiRatio, TextBoxJCAMP1.Font.Style)
        TextBoxJCAMP2.Font = New Drawing.Font(TextBoxJCAMP2.Font.Name, TextBoxJCAMP2.Font.Size / modGlobals.sSystemDpiRatio, TextBoxJCAMP2.Font.Style)
        TextBoxJCAMP3.Font = New Drawing.Font(TextBoxJCAMP3.Font.Name, TextBoxJCAMP3.Font.Size / modGlobals.sSystemDpiRatio, TextBoxJCAMP3.Font.Style)
        TextBoxJCAMP4.Font = New Drawing.Font(TextBoxJCAMP4.Font.Name, TextBoxJCAMP4.Font.Size / modGlobals.sSystemDpiRatio, TextBoxJCAMP4.Font.Style)
        TextBoxJCAMP5.Font = New Drawing.Font(TextBoxJCAMP5.Font.Name, TextBoxJCAMP5.Font.Size / modGlobals.sSystemDpiRatio, TextBoxJCAMP5.Font.Style)
        TextBoxJCAMP6.Font = New Drawing.Font(TextBoxJCAMP6.Font.Name, TextBoxJCAMP6.Font.Size / modGlobals.sSystemDpiRatio, TextBoxJCAMP6.Font.Style)

        ' Without this exit, a successful run would fall through into the handler and call
        ' GeneralErrorHandler.
        Exit Sub

VBRigErrorRoutine:

        ' The handler uses this text as the dialog title and names it in the message, so it must
        ' be set before the call.
        cLocation = "formSave: AdjustFontsDpi"
        GeneralErrorHandler()
    End Sub

#End Region

#Region " Copied UNSCANIT Code: GeneralErrorHandler Method for unscanit.vb Module "

    ''' <summary>
    ''' Restores the default cursor on the form and both grids before anything else, so a wait
    ''' cursor set by the failed operation does not stay on screen. It reports only when Err holds
    ''' an error; with Option Strict Off, a zero Err.Number converts to False and the method just
    ''' returns.
    ''' </summary>
    Private Sub GeneralErrorHandler()

        Me.Cursor = Cursors.Default
        DataGridViewXY.Cursor = Cursors.Default
        DataGridViewGel.Cursor = Cursors.Default

        If Err.Number Then
            cMessage = "A general error of type..." & vbCrLf & _
                       "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf & _
                       "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Software, Inc." & vbCrLf & "Tel: 1-555-010-2000 (U.S.A)" & vbCrLf & "E-mail: support@software.example"
            ' Choosing Retry only returns to the caller, which goes on after its handler label. In
            ' AdjustFontsDpi that means the sub ends, so the failed statement is not run again.
            iMessageButton = MessageBox.Show(cMessage, cLocation, _
                             MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            ' Clearing here stops the same error number from making a later call show a dialog for
            ' an error that was already reported.
            Err.Clear()

            ' vbCancel and DialogResult.Cancel share the value 2, so this test matches the Cancel
            ' button of the RetryCancel dialog.
            If iMessageButton = vbCancel Then
                'If general error is not 'causing' a specific
                'procedure to quit; then do that next line
                CloseFormSave()
            End If
        End If

    End Sub

#End Region

#Region " Copied For Binary .1 RMA Files (FunctionBTWrite.vb Module) "

    ''' <summary>
    ''' Holds a fixed-length 10-character string, a Short count and four Single values, in
    ''' declaration order. Through VB file I/O, the VBFixedString attribute pads or cuts the string
    ''' to exactly 10 characters, so each record has the same length. Changing the order or type of
    ''' any field changes the layout of every record.
    ''' </summary>
    Public Structure BinaryType1

        ''' <summary>
        ''' A value longer than 10 characters loses its tail when written through VB file I/O, and a
        ''' shorter one is padded.
        ''' </summary>
        <VBFixedString(10)> Dim btBinString As String
        Dim btXYNum As Short
        Dim btMinX As Single
        Dim btXIF As Single
        Dim btMinY As Single
        Dim btYIF As Single

    End Structure

    ''' <summary>
    ''' Two 16-bit values, so each must fit between -32768 and 32767.
    ''' </summary>
    Public Structure BinaryType2

        Dim btXPP As Short
        Dim btYPP As Short

    End Structure

#End Region

End Class
