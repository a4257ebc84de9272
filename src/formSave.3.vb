Option Strict Off
Option Explicit On
Imports System.Math

Partial Public Class formSave
    Inherits System.Windows.Forms.Form

    'integer flags for this module

    Private Sub formSave_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'Load form elements and set initial values

        If sSystemDpiRatio <> 1 Then AdjustFontsDpi()
        'ensure that fonts are properly set for the current system dpi setting

        iLocalExit = 0
        'initial values for these local flags

        iCancelFlag = 0
        'normal set-up conditions


        If Not bNormalizeFlag Then
            CheckBoxPixelTotal.Text = "Pixel Total"
            ' The column is found by its name "PixelTotal", so renaming that column breaks this
            ' lookup.
            DataGridViewGel.Columns("PixelTotal").HeaderText = "Pixel Total"
        End If
        If bNormalizeFlag Then
            ' "(N)" marks normalized totals when bNormalizeFlag is set.
            CheckBoxPixelTotal.Text = "Pixel Tot (N)"
            DataGridViewGel.Columns("PixelTotal").HeaderText = "Pixel Tot (N)"
        End If
        'easier to customize the pixel total titles from here since they come in slightly differently in the two data grid views

        If cSavePage = "SaveXY" Or cSavePage = "SaveXYAxis" _
        Or cSavePage = "LoadXY" Or cSavePage = "LoadXYAxis" _
        Or cSavePage = "PrintXY" _
        Then
            ' Shifting the form 10000 pixels left keeps it off screen while these pages run their
            ' save, load or print step.
            Me.Left = Me.Left - 10000  'move the form from view on screen for XY pages
        End If

        If cSavePage = "SaveGelSegmentPositions" Or cSavePage = "LoadGelSegmentPositions" _
        Or cSavePage = "SaveGelCalibration" Or cSavePage = "LoadGelCalibration" _
        Or cSavePage = "SaveGelDensity" _
        Then
            Me.Left = Me.Left - 10000  'move the form from view on screen for Gel pages
        End If

    End Sub

    ''' <summary>
    ''' Shown fires after Load finishes, so each page's action runs with the form already up;
    ''' MyDelay gives it time to paint first.
    ''' </summary>
    Private Sub formSave_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown

        'show the form during the load
        'this allows the action to happen at the end of the load event

        formMain.MyDelay(100)
        'wait 100 milliseconds to update formsave


        If cSavePage = "ViewXY" Or cSavePage = "CopyXY" Then ShowViewXY()
        If cSavePage = "PasteXY" Then ShowPasteXY()
        If cSavePage = "SaveXY" Then ShowSaveXY()
        If cSavePage = "SaveXYAxis" Then ShowSaveXYAxis()
        If cSavePage = "LoadXY" Then ShowLoadXY()
        If cSavePage = "LoadXYAxis" Then ShowLoadXYAxis()
        If cSavePage = "PrintXY" Then ShowPrintData()

        ' These four gel pages share one grid view; saving and printing start later from the copy
        ' button.
        If cSavePage = "ViewGel" Or cSavePage = "CopyGel" Or cSavePage = "SaveGel" Or cSavePage = "PrintGel" Then ShowViewGel()

        If cSavePage = "SaveGelSegmentPositions" Then ShowSaveGelPositions()
        If cSavePage = "LoadGelSegmentPositions" Then ShowLoadGelPositions()

        If cSavePage = "SaveGelCalibration" Then ShowSaveGelCalibration()
        If cSavePage = "LoadGelCalibration" Then ShowLoadGelCalibration()

        If cSavePage = "SaveGelDensity" Then ShowSaveGelDensity()

    End Sub

    Private Sub ShowViewXY()
        On Error GoTo ErrorHandler


        Dim cSystem As String = ""
        Dim LI As Integer
        'integers for for-next loops

        Me.CancelButton = Me.ButtonViewXYCancel
        'Cancel button

        If cSavePage = "ViewXY" Then
            Me.AcceptButton = Me.ButtonViewXYCancel
            'ending action / enter key
        End If
        If cSavePage = "CopyXY" Then
            Me.AcceptButton = Me.ButtonViewXYCopy
            'ending action / enter key
        End If

        ' sPolarVar(7) is 0 for Cartesian and 1 for polar; any other value leaves cSystem empty
        ' and keeps the x/y headers.
        If myCInt(sPolarVar(7)) = 0 Then
            cSystem = "(x,y)"
        ElseIf myCInt(sPolarVar(7)) = 1 Then
            ' Chr(216) is used as the angle symbol in titles and headers.
            cSystem = "(r, " & Chr(216) & ")"
        End If
        If sPolarVar(7) = 1 Then
            Me.DataGridViewXY.Columns(0).HeaderCell.Value = "r:"
            Me.DataGridViewXY.Columns(1).HeaderCell.Value = Chr(216) & ":"
            Me.DataGridViewXY.Columns(0).HeaderCell.ToolTipText = "r Value"
            Me.DataGridViewXY.Columns(1).HeaderCell.ToolTipText = Chr(216) & " Value"
        End If


        If cSavePage = "ViewXY" Then
            Me.Text = "View " & cSystem & " Data Values"
            ' View mode blocks clipboard copying and allows only a single selection.
            Me.DataGridViewXY.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
            Me.DataGridViewXY.MultiSelect = False
            Me.ButtonViewXYCancel.Text = "Close"
            Me.ButtonViewXYCancel.Top = Me.ButtonViewXYCopy.Top
            Me.ButtonViewXYCopy.Visible = False

        End If

        If cSavePage = "CopyXY" Then
            Me.Text = "Copy " & cSystem & " Data to Clipboard"
            ' Only cell values go to the clipboard, without the row numbers or column titles.
            Me.DataGridViewXY.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            Me.DataGridViewXY.MultiSelect = True

        End If

        Me.PanelViewXY.Visible = True
        'show this set of instructions

        Me.Cursor = Cursors.WaitCursor
        Me.DataGridViewXY.Cursor = Cursors.WaitCursor

        ' Points are stored from index 1, so point LI goes in grid row LI - 1.
        DataGridViewXY.RowCount = iXYNum

        DataGridViewXY.Select()
        For LI = 1 To iXYNum
            ' DoEvents lets a Cancel click run during the fill; that click sets iLocalExit = 1 and
            ' the check below ends the loop early.
            System.Windows.Forms.Application.DoEvents()

            DataGridViewXY.Rows(LI - 1).HeaderCell.Value = CStr(LI)

            If sPolarVar(7) = 0 Then
                DataGridViewXY.Item(0, LI - 1).Value = CStr(sXTT(LI))
                DataGridViewXY.Item(1, LI - 1).Value = CStr(sYTT(LI))
            End If

            If sPolarVar(7) = 1 Then
                ' ConvertPolar takes its input and output through shared sPolarVar slots, so they
                ' are overwritten for every point.
                sPolarVar(9) = sXTT(LI)
                sPolarVar(10) = sYTT(LI)
                ConvertPolar()
                DataGridViewXY.Item(0, LI - 1).Value = CStr(sPolarVar(11))
                DataGridViewXY.Item(1, LI - 1).Value = CStr(sPolarVar(12))
            End If


            ' Jumping to EndSub still clears the selection and restores both cursors.
            If iLocalExit = 1 Then GoTo EndSub
        Next LI


EndSub: 'deselect, reset the cursor, and exit
        DataGridViewXY.ClearSelection()
        'reset now that write completed

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataGridViewXY.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub

ErrorHandler:
        cLocation = "formSave: ShowViewXY"
        GeneralErrorHandler()


    End Sub

    Public Sub ConvertPolar()
        On Error GoTo ErrorHandler


        ' Converts the point in sPolarVar(9), sPolarVar(10) (x, y) into sPolarVar(11) (r) and
        ' sPolarVar(12) (angle). The origin gives r = 0 and angle = 0, since no direction exists
        ' there.
        If sPolarVar(9) = 0 And sPolarVar(10) = 0 Then
            sPolarVar(11) = 0
            sPolarVar(12) = 0
        Else
            ' For example (3, 4) gives r = 5.
            sPolarVar(11) = myCSng(Sqrt(sPolarVar(9) ^ 2 + sPolarVar(10) ^ 2))
            ' x = 0 is handled before any Atan(y / x) so the division by zero never runs; y >= 0
            ' gives pi/2 and y < 0 gives 3pi/2.
            If sPolarVar(9) = 0 And sPolarVar(10) >= 0 Then
                sPolarVar(12) = CSng(3.14159265 / 2)
            ElseIf sPolarVar(9) = 0 And sPolarVar(10) < 0 Then
                sPolarVar(12) = CSng(3 * 3.14159265 / 2)
            ElseIf sPolarVar(9) >= 0 And sPolarVar(10) >= 0 Then
                sPolarVar(12) = myCSng(Atan(sPolarVar(10) / sPolarVar(9)))
            ElseIf sPolarVar(9) < 0 And sPolarVar(10) >= 0 Then
                sPolarVar(12) = myCSng(3.14159265 + Atan(sPolarVar(10) / sPolarVar(9)))
            ElseIf sPolarVar(9) < 0 And sPolarVar(10) < 0 Then
                sPolarVar(12) = myCSng(3.14159265 + Atan(sPolarVar(10) / sPolarVar(9)))
            ElseIf sPolarVar(9) >= 0 And sPolarVar(10) < 0 Then
                sPolarVar(12) = myCSng(6.2831853 + Atan(sPolarVar(10) / sPolarVar(9)))
            End If
        End If

        ' iXYAngleUnits = 1 asks for degrees; 57.2957795 is degrees per radian, so pi/2 becomes
        ' 90.
        If iXYAngleUnits = 1 Then sPolarVar(12) = myCSng(57.2957795 * sPolarVar(12))

        Exit Sub

ErrorHandler:
        cLocation = "formSave: ConvertPolar"
        GeneralErrorHandler()


    End Sub

    Private Sub ButtonViewCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonViewXYCancel.Click, ButtonViewGelCancel.Click

        ' Set before closing so a fill loop still running in ShowViewXY stops at its next pass.
        iLocalExit = 1
        'do local exit
        CloseFormSave()

    End Sub

    Private Sub ButtonViewCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonViewXYCopy.Click, ButtonViewGelCopy.Click
        On Error GoTo ErrorHandler


        ' Copying runs only with a selection; with none, nothing happens for the copy pages.
        If cSavePage = "CopyXY" And Me.DataGridViewXY.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            'If this form is being used for COPY, then copy the selected cells to the clipboard
            System.Windows.Forms.Clipboard.Clear()
            System.Windows.Forms.Clipboard.SetDataObject(Me.DataGridViewXY.GetClipboardContent())
            'alternative here to directly copy to clipboard without using forms function

            iLocalExit = 1
            CloseFormSave()
            'do local exit
            Exit Sub

        End If

        If cSavePage = "CopyGel" And Me.DataGridViewGel.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            'If this form is being used for COPY, then copy the selected cells to the clipboard

            System.Windows.Forms.Clipboard.Clear()
            System.Windows.Forms.Clipboard.SetDataObject(Me.DataGridViewGel.GetClipboardContent())
            'alternative here to directly copy to clipboard without using forms function

            iLocalExit = 1
            CloseFormSave()
            'do local exit
            Exit Sub

        End If

        ' Save and print are reached through the copy button, so the form is moved off screen only
        ' at that point.
        If cSavePage = "SaveGel" Then
            Me.Left = Me.Left - 10000  'move the form from view on screen
            ShowSaveGel()
        End If

        If cSavePage = "PrintGel" Then
            Me.Left = Me.Left - 10000  'move the form from view on screen
            ShowPrintData()
        End If

        If cSavePage = "PasteXY" Then
            PasteXYData()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formSave: ButtonViewCopy_Click"
        GeneralErrorHandler()


    End Sub

    ''' <summary>
    ''' Ctrl+A select-all only works on the copy pages; the other pages keep clearing their
    ''' selection.
    ''' </summary>
    Private Sub formSave_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown, DataGridViewGel.PreviewKeyDown, DataGridViewXY.PreviewKeyDown
        'PreviewKeyDown is used instead of KeyDown since the data grid view does not recognise control-a "PerformSelectAll"
        If e.Control = True And e.KeyCode = Keys.A Then
            If cSavePage = "CopyXY" Then Me.DataGridViewXY.SelectAll()
            If cSavePage = "CopyGel" Then Me.DataGridViewGel.SelectAll()
        End If
    End Sub

    Private Sub DataGridViewXY_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, DataGridViewGel.KeyDown

        ' In view mode Enter closes the form, the same as the Close button.
        If cSavePage = "ViewXY" And e.KeyCode = Keys.Enter Then ButtonViewCancel_Click(Nothing, System.EventArgs.Empty)

        If cSavePage = "CopyXY" Then
            If (e.KeyCode = Keys.Enter Or (e.Control = True And e.KeyCode = Keys.C)) _
            And Me.DataGridViewXY.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                ButtonViewCopy_Click(Nothing, System.EventArgs.Empty)
            End If
            ' Ctrl+C with nothing selected shows a hint instead of copying.
            If e.Control = True And e.KeyCode = Keys.C _
            And Me.DataGridViewXY.GetCellCount(DataGridViewElementStates.Selected) = 0 Then
                MessageBox.Show("No data selected. Data values must be selected using the mouse or keyboard...", "Clipboard Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        If cSavePage = "CopyGel" Then
            If (e.KeyCode = Keys.Enter Or (e.Control = True And e.KeyCode = Keys.C)) _
            And Me.DataGridViewGel.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                ButtonViewCopy_Click(Nothing, System.EventArgs.Empty)
            End If
            If e.Control = True And e.KeyCode = Keys.C _
            And Me.DataGridViewGel.GetCellCount(DataGridViewElementStates.Selected) = 0 Then
                MessageBox.Show("No data selected. Data values must be selected using the mouse or keyboard...", "Clipboard Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' On the paste page both Enter and Ctrl+V start PasteXYData through the shared button
        ' handler.
        If cSavePage = "PasteXY" And (e.KeyCode = Keys.Enter Or (e.Control = True And e.KeyCode = Keys.V)) Then
            ButtonViewCopy_Click(Nothing, System.EventArgs.Empty)
        End If


    End Sub

    Private Sub DataGridView_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridViewGel.SelectionChanged, DataGridViewXY.SelectionChanged

        ' View and paste pages clear every selection so no highlight shows.
        If cSavePage = "ViewXY" Or cSavePage = "PasteXY" Then
            Me.DataGridViewXY.ClearSelection()
            'suppress selection color when popup form opened
        End If
        'do not highlight selected entries in On-Screen Gel
        If cSavePage = "ViewGel" Or cSavePage = "SaveGel" Or cSavePage = "PrintGel" Then
            Me.DataGridViewGel.ClearSelection()
            'suppress selection color when popup form opened
        End If

        If cSavePage = "CopyXY" Then
            ' The copy button is enabled only while at least one cell is selected.
            If Me.DataGridViewXY.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                ButtonViewXYCopy.Enabled = True
            Else
                ButtonViewXYCopy.Enabled = False
            End If
        End If

        If cSavePage = "CopyGel" Then
            If Me.DataGridViewGel.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                ButtonViewGelCopy.Enabled = True
            Else
                ButtonViewGelCopy.Enabled = False
            End If
        End If


    End Sub

    Private Sub ShowPasteXY()
        On Error GoTo ErrorHandler

        Dim cSystem As String = ""

        'Button Actions
        Me.CancelButton = Me.ButtonViewXYCancel
        'Cancel button
        Me.AcceptButton = Me.ButtonViewXYCopy
        'ending action / enter key

        'form setup
        Me.Text = "Paste (x,y) Data from Clipboard"
        'title bar text
        Me.DataGridViewXY.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
        ' Paste reads from the clipboard into the grid starting at a single cell, so the selection
        ' is cleared and multi-select turned off.
        Me.DataGridViewXY.ClearSelection()
        'ensure that the actual clipboard content not accessed (keep in separate container)
        Me.DataGridViewXY.MultiSelect = False
        'prevent selecting multiple cells (we need a single starting cell)
        Me.ButtonViewXYCopy.Text = "Paste"
        'change exit from copy to paste
        Me.PanelViewXY.Visible = True
        'show this set of instructions
        Me.ButtonViewXYCopy.Enabled = True

        Exit Sub

ErrorHandler:
        cLocation = "formSave: ShowPasteXY"
        GeneralErrorHandler()

    End Sub

End Class
