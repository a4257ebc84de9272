Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DTI.ImageMan.Core
Imports DTI.ImageMan.Codecs
Imports System.Resources
Imports System.Windows.Forms


Partial Public Class formGel
    Inherits Form
    Dim cStringValue As String

    ''' <summary>
    ''' VerticalAligntoBottom
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This determines all the top and bottom points of all the segments</remarks>
    Private Sub mnuGelAlignBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAlignBottom.Click
        Dim iOffsetTemp As Integer ' Stores original offsets temporarily during the calculations
        Dim iSegBoxTemp As Integer ' For loop value for the segment index
        Dim iSegBoxMaxTemp As Integer ' For loop max value for the segment index

        ' Prompt user for input value
        cInput = InputBox("Enter the Bottom Align Value...", "Align " & cGelModeText2, CStr(iGelBoxBottom(iSegBoxIndex)))

        ' Check the input value
        If Trim(cInput) = "" Then
            ' InputBox returns an empty string on Cancel, so cancelling and entering nothing both
            ' leave every box unchanged.
            Exit Sub
        End If
        ' Or does not short-circuit, so myCInt and myCSng run even when IsNumeric is False and
        ' must accept non-numeric text. The value must equal its Single form and contain no "." or
        ' ",", so "5.0" and "5,0" are rejected even though they are whole numbers.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 0 Or myCInt(cInput) >= iImageHeight Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Bottom Align value must be a positive integer between 0 and " & CStr(iImageHeight - 1) & "." & vbNewLine & vbNewLine & "Bottom Align Canceled!", "Bottom Align Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Checks that changing the bottom value will not cause the bottom value of the segment box to go off the top of the image
        For iSegBoxTemp = 1 To iGelNum
            ' Every box is checked before any box is changed, so one rejection leaves all boxes as
            ' they were. Each box keeps its height, so the new top is input minus height. Example:
            ' top 40, bottom 100, input 50 gives a top of -10, so the align is rejected.
            If (myCInt(cInput) - (iGelBoxBottom(iSegBoxTemp) - iGelBoxTop(iSegBoxTemp))) < 0 Then
                ' Warning nessage instructing the user to reposition the segments using the top align function
                MessageBox.Show("The Bottom Align value combined with the Height value of one (or more) of the " & cGelModeText2 & ", causes the " & cGelModeText1 & " to extend beyond the top edge of the image." & vbNewLine & vbNewLine & "Bottom Align Canceled!", "Bottom Align Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next iSegBoxTemp

        ' This updates the top and bottom arrays
        iSegBoxMaxTemp = iGelNum
        ' Each bottom becomes the input and each top moves by the same amount. Example: top 40,
        ' bottom 100, input 300 gives top 240, bottom 300.
        For iSegBoxTemp = 1 To iSegBoxMaxTemp
            ' The height has to be read before either bound is overwritten; after the top changes
            ' it cannot be recovered.
            iOffsetTemp = iGelBoxBottom(iSegBoxTemp) - iGelBoxTop(iSegBoxTemp) ' calculates the temporary offset
            iGelBoxTop(iSegBoxTemp) = myCInt(cInput) - iOffsetTemp ' sets the new top values
            iGelBoxBottom(iSegBoxTemp) = myCInt(cInput) ' sets new bottom values
        Next iSegBoxTemp

        ' Redraw segments
        DrawSegBoxAll()
    End Sub


    ''' <summary>
    ''' HorizontalAligntoWidth
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This determines all the left and right coordinates of all the segments</remarks>
    Private Sub mnuGelAlignWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAlignWidth.Click
        Dim iSegBoxMaxTemp As Integer ' For loop max value for the segment index
        Dim iSegBoxTemp As Integer ' For loop value for the segment index

        ' Prompt user for input value
        cInput = InputBox("Enter the Width Align Value...", "Align " & cGelModeText2, CStr(iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex)))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) <= 0 Or myCInt(cInput) > iImageWidth Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Width Align value must be a positive integer between 1 and " & CStr(iImageWidth) & "." & vbNewLine & vbNewLine & "Width Align Canceled!", "Width Align Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Checks that changing the Width value will not cause the right value of the segment box to go off the right side of the image
        For iSegBoxTemp = 1 To iGelNum
            ' The right edge must stay at most iImageWidth - 1. Example: image width 1000, left
            ' 950, width 50 gives 1000, which is rejected. All boxes are checked before any box is
            ' changed.
            If ((iGelBoxLeft(iSegBoxTemp) + myCInt(cInput)) >= iImageWidth) Then
                ' Warning nessage instructing the user to reposition the segments using the left align function
                MessageBox.Show("The Width Align value combined with the Left value of one (or more) of the " & cGelModeText2 & ", causes the " & cGelModeText1 & " to extend beyond the right edge of the image." & vbNewLine & vbNewLine & "Width Align Canceled!", "Width Align Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next iSegBoxTemp

        ' Check if the conditions are appropriate for changing to single pixel lane width mode
        If iGelScanMode = 1 And iGelLaneWidthMode = 1 And myCInt(cInput) = 1 Then
            ' DialogResult.Yes and vbYes both have the value 6, so this comparison holds under
            ' Option Strict Off.
            iMessageButton = MessageBox.Show("The current Lane Width mode is Variable. Do you want to change to Single Pixel Lane Width mode?", "Lane Width Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If iMessageButton = vbYes Then
                iGelLaneWidthMode = 2
            End If
        End If

        ' Check if the conditions are appropriate for changing to variable lane width mode
        If iGelScanMode = 1 And iGelLaneWidthMode = 2 And myCInt(cInput) > 1 Then
            iMessageButton = MessageBox.Show("The current Lane Width mode is Single Pixel. Do you want to change to Variable Lane Width mode?", "Lane Width Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If iMessageButton = vbYes Then
                iGelLaneWidthMode = 1
            Else
                Exit Sub
            End If
        End If

        ' This updates the left and right array values
        iSegBoxMaxTemp = iGelNum
        For iSegBoxTemp = 1 To iSegBoxMaxTemp
            ' Only the right edge moves; each box keeps its left edge.
            iGelBoxRight(iSegBoxTemp) = iGelBoxLeft(iSegBoxTemp) + myCInt(cInput) ' assigns new Right value
        Next iSegBoxTemp

        ' Redraw segments
        DrawSegBoxAll()
    End Sub

    ''' <summary>
    ''' VerticalAligntoHeight
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This determines all the top and bottom coordinates of all the segments</remarks>
    Private Sub mnuGelAlignHeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAlignHeight.Click
        Dim iSegBoxMaxTemp As Integer ' For loop max value for the segment index
        Dim iSegBoxTemp As Integer ' For loop value for the segment index

        ' Prompt user for input value
        cInput = InputBox("Enter the Height Align Value...", "Align " & cGelModeText2, CStr(iGelBoxBottom(iSegBoxIndex) - iGelBoxTop(iSegBoxIndex)))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) <= 0 Or myCInt(cInput) > iImageHeight Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Height Align value must be a positive integer between 1 and " & CStr(iImageHeight) & "." & vbNewLine & vbNewLine & "Height Align Canceled!", "Height Align Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Checks that changing the Height value will not cause the bottom value of the segment box to go off the bottom of the image
        For iSegBoxTemp = 1 To iGelNum
            ' The top stays fixed, so the bottom must stay at most iImageHeight - 1. Example:
            ' image height 300, top 200, height 100 gives 300, which is rejected.
            If ((iGelBoxTop(iSegBoxTemp) + myCInt(cInput)) >= iImageHeight) Then
                ' Warning message instructing the user to reposition the segments using the top align function
                MessageBox.Show("The Height Align value combined with the Top value of one (or more) of the " & cGelModeText2 & ", causes the " & cGelModeText1 & " to extend beyond the bottom edge of the image." & vbNewLine & vbNewLine & "Height Align Canceled!", "Height Align Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next iSegBoxTemp

        ' This updates the bottom array value
        iSegBoxMaxTemp = iGelNum
        For iSegBoxTemp = 1 To iSegBoxMaxTemp
            ' Only the bottom moves; each box keeps its top.
            iGelBoxBottom(iSegBoxTemp) = iGelBoxTop(iSegBoxTemp) + myCInt(cInput) 'assigns new Bottom values
        Next iSegBoxTemp

        ' Redraw segments
        DrawSegBoxAll()
    End Sub


    ''' <summary>
    ''' GelStandardDrawingMode_Click
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes drawing mode from Clone to Standard</remarks>
    Private Sub mnuGelStandardDrawingMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelStandardDrawingMode.Click, RadioButtonDrawStandard.Click
        ' Set the menu check mark
        iGelDrawMethod = 1
        ' The menu item and the radio button share this handler, so the menu checks and the
        ' toolbar are refreshed whichever one fires.
        GelMenuCheck()
        SetToolbarControlValues()
    End Sub


    ''' <summary>
    ''' GelCloneDrawingMode_Click
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes drawing mode from Standard to Clone</remarks>
    Private Sub mnuGelCloneDrawingMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelCloneDrawingMode.Click, RadioButtonDrawClone.Click
        ' Set the menu check mark
        iGelDrawMethod = 2
        ' The menu item and the radio button share this handler. Reselecting the current grid row
        ' redraws that segment in clone mode.
        GelMenuCheck()
        SetToolbarControlValues()
        ' Draws the current segment
        SelectSetupGridRow(iSegBoxIndex)
    End Sub


    ''' <summary>
    ''' AdjustNumberOfLanes
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the number of lanes to be drawn when in clone drawing mode</remarks>
    Private Sub mnuGelAdjustNumberOfLanes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAdjustNumberOfLanes.Click
        Dim cLaneAdjustLabel As String = ""

        ' Add a message to the input box if adjust lanes is called while there are already existing lanes
        If iGelNum > 0 Then
            ' Existing lanes are not redrawn. Only the stored count used for lanes drawn later
            ' changes.
            cLaneAdjustLabel = vbNewLine & vbNewLine & vbNewLine & "Changes will only be applied to new Lanes."
        End If

        ' Prompt user for input value
        cInput = InputBox("Enter the Number of Lanes for Clone Drawing Mode..." & cLaneAdjustLabel, "Adjust Number of Lanes", CStr(iGelCloneLaneNumber))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > 100 Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Number of Lanes must be an integer between 1 and 100." & vbNewLine & vbNewLine & "Input Canceled!", "Number of Lanes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Checks for Sequence Digitizing Gel that the number of lanes is no more than 4
        If iGelScanMode = 1 And iGelSequenceMode = 2 And myCInt(cInput) > 4 Then
            MessageBox.Show("The maximum Number of Lanes in Sequence Mode is 4." & vbNewLine & vbNewLine & "Input Canceled!", "Number of Lanes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Reassign current clone lane value
        iGelCloneLaneNumber = myCInt(cInput)

        ' Set the toolbar control values
        SetToolbarControlValues()

    End Sub

    ''' <summary>
    ''' AdjustHorizontalSpacingOfLanes
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the horizontal lane spacing when in clone drawing mode</remarks>
    Private Sub mnuGelAdjustHorizontalSpacingOfLanes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAdjustHorizontalSpacingOfLanes.Click

        ' Prompt user for input value
        cInput = InputBox("Enter the Horizontal Spacing for the Lanes (in pixels)...", "Adjust Horizontal Spacing of Lanes", CStr(iGelCloneLaneHoriz))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        ' The accepted range 1..iImageWidth must fit within the Minimum and Maximum of
        ' NumericUpDownCloneHoriz, because setting Value outside them throws
        ' ArgumentOutOfRangeException.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > iImageWidth Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Horizontal Spacing for the Lanes (in pixels) must be an integer between 1 and " & CStr(iImageWidth) & "." & vbNewLine & vbNewLine & "Input Canceled!", "Horizontal Spacing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Reassign current clone lane value
        iGelCloneLaneHoriz = myCInt(cInput)

        ' Set the toolbar control values
        NumericUpDownCloneHoriz.Value = iGelCloneLaneHoriz

    End Sub

    ''' <summary>
    ''' AdjustNumberSegmentColumns
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the number of segment columns to be drawn when in clone drawing mode</remarks>
    Private Sub mnuGelAdjustNumberOfSegmentColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAdjustNumberOfSegmentColumns.Click
        Dim cSegHorizAdjustLabel As String = "" ' Assembles message to user if needed
        ' This stays 0 when the scan mode is neither 2 nor 3. The prompt then defaults to 0, and
        ' an accepted value passes validation but is stored nowhere.
        Dim iTempNumSeg As Integer = 0  ' Holds the current number of segment columns

        ' Add a message to the input box if adjust number of segment columns is called while there are already existing segments
        If iGelNum > 0 Then
            cSegHorizAdjustLabel = vbNewLine & vbNewLine & vbNewLine & "Changes will only be applied to new Segments."
        End If

        ' Assigns number of segment depending on the Gel Scan Mode
        If iGelScanMode = 2 Then
            iTempNumSeg = iGelCloneSegColNumber
        End If
        If iGelScanMode = 3 Then
            iTempNumSeg = iGelCloneDotColNumber
        End If

        ' Prompt user for input value
        cInput = InputBox("Enter the Number of Segment Columns for Clone Drawing Mode..." & cSegHorizAdjustLabel, "Adjust Number of Segment Columns", CStr(iTempNumSeg))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        ' The 1..100 range matches the lane count limit. Whole numbers without separators are the
        ' only ones accepted.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > 100 Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Number of Segment Columns must be an integer between 1 and 100." & vbNewLine & vbNewLine & "Input Canceled!", "Number of Segment Columns", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Reassigns new clone Segment number
        If iGelScanMode = 2 Then
            iGelCloneSegColNumber = myCInt(cInput)
        End If
        If iGelScanMode = 3 Then
            iGelCloneDotColNumber = myCInt(cInput)
        End If

        ' Set the toolbar control values
        SetToolbarControlValues()
    End Sub


    ''' <summary>
    ''' AdjustNumberSegmentRows
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the number of segment rows to be drawn when in clone drawing mode</remarks>
    Private Sub mnuGelAdjustNumberOfSegmentRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAdjustNumberOfSegmentRows.Click

        Dim cSegVertAdjustLabel As String = ""  ' Assembles message to user if needed
        ' This stays 0 when the scan mode is neither 2 nor 3. The prompt then defaults to 0, and
        ' an accepted value is stored nowhere.
        Dim iTempNumSeg As Integer = 0  ' Holds the current number of segment rows

        ' Add a message to the input box if adjust number of segment rows is called while there are already existing segments
        If iGelNum > 0 Then
            cSegVertAdjustLabel = vbNewLine & vbNewLine & vbNewLine & "Changes will only be applied to new Segments."
        End If

        ' Assigns number of segment rows depending on the Gel Scan Mode
        If iGelScanMode = 2 Then
            iTempNumSeg = iGelCloneSegRowNumber
        End If
        If iGelScanMode = 3 Then
            iTempNumSeg = iGelCloneDotRowNumber
        End If

        ' Prompt user for input value
        cInput = InputBox("Enter the Number of Segment Rows for Clone Drawing Mode..." & cSegVertAdjustLabel, "Adjust Number of Segment Rows", CStr(iTempNumSeg))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > 100 Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Number of Segment Rows must be an integer between 1 and 100." & vbNewLine & vbNewLine & "Input Canceled!", "Number of Segment Rows", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Reassigns new clone Segment number
        If iGelScanMode = 2 Then
            iGelCloneSegRowNumber = myCInt(cInput)
        End If
        If iGelScanMode = 3 Then
            iGelCloneDotRowNumber = myCInt(cInput)
        End If

        ' Set the toolbar control values
        SetToolbarControlValues()
    End Sub

    ''' <summary>
    ''' AdjustHorizontalSpacingOfSegment
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the horizontal Segment spacing when in clone drawing mode</remarks>
    Private Sub mnuGelAdjustHorizontalSpacingOfSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAdjustHorizontalSpacingOfSegment.Click
        ' Scan mode 2 uses the segment spacing and scan mode 3 the dot spacing. In any other mode
        ' the prompt shows 0, and neither the value nor the toolbar changes.
        Dim iTempSegSpace As Integer = 0

        ' Asigns horizontal spacing depending on the current scan mode
        If iGelScanMode = 2 Then
            iTempSegSpace = iGelCloneSegHoriz
        End If
        If iGelScanMode = 3 Then
            iTempSegSpace = iGelCloneDotHoriz
        End If

        ' Prompt user for input value
        cInput = InputBox("Enter the Horizontal Spacing for the Segments (in pixels)...", "Adjust Horizontal Spacing of Segments", CStr(iTempSegSpace))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        ' The accepted range 1..iImageWidth must fit within the Minimum and Maximum of
        ' NumericUpDownCloneHoriz, because setting Value outside them throws
        ' ArgumentOutOfRangeException.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > iImageWidth Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Horizontal Spacing for the Segments (in pixels) must be an integer between 1 and " & CStr(iImageWidth) & "." & vbNewLine & vbNewLine & "Input Canceled!", "Horizontal Spacing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Reassign current segment spacing value and set the toolbar control values
        If iGelScanMode = 2 Then
            ' Reassign current segment spacing value
            iGelCloneSegHoriz = myCInt(cInput)
            ' Set the toolbar control values
            NumericUpDownCloneHoriz.Value = iGelCloneSegHoriz
        End If
        ' The same toolbar control shows both segment spacing and dot spacing, so it always
        ' reflects the spacing of the current scan mode.
        If iGelScanMode = 3 Then
            ' Reassign current segment spacing value
            iGelCloneDotHoriz = myCInt(cInput)
            ' Set the toolbar control values
            NumericUpDownCloneHoriz.Value = iGelCloneDotHoriz
        End If
    End Sub

    ''' <summary>
    ''' AdjustVerticallSpacingOfSegments 
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the vertical segment spacing when in clone drawing mode</remarks>
    Private Sub mnuGelAdjustVerticalSpacingOfSegments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAdjustVerticalSpacingOfSegments.Click

        ' Scan mode 2 uses the segment spacing and scan mode 3 the dot spacing. In any other mode
        ' the prompt shows 0, and neither the value nor the toolbar changes.
        Dim iTempSegSpace As Integer = 0 ' this is the local temporary variable for holding segment spacing values

        ' Asigns vertical spacing depending on the current scan mode
        If iGelScanMode = 2 Then
            iTempSegSpace = iGelCloneSegVert
        End If
        If iGelScanMode = 3 Then
            iTempSegSpace = iGelCloneDotVert
        End If

        ' Prompt user for input value
        cInput = InputBox("Enter the Vertical Spacing for the Segments (in pixels)...", "Adjust Vertical Spacing of Segments", CStr(iTempSegSpace))

        ' Check the input value
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        ' The accepted range 1..iImageHeight must fit within the Minimum and Maximum of
        ' NumericUpDownCloneVert, because setting Value outside them throws
        ' ArgumentOutOfRangeException.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > iImageHeight Or myCInt(cInput) <> myCSng(cInput) Or cInput.Contains(".") Or cInput.Contains(",") Then
            MessageBox.Show("The Vertical Spacing for the Segments (in pixels) must be an integer between 1 and " & CStr(iImageHeight) & "." & vbNewLine & vbNewLine & "Input Canceled!", "Vertical Spacing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Reassign current segment spacing value and set the toolbar control values
        If iGelScanMode = 2 Then
            ' Reassign current segment spacing value
            iGelCloneSegVert = myCInt(cInput)
            ' Set the toolbar control values
            NumericUpDownCloneVert.Value = iGelCloneSegVert
        End If
        If iGelScanMode = 3 Then
            ' Reassign current segment spacing value
            iGelCloneDotVert = myCInt(cInput)
            ' Set the toolbar control values
            NumericUpDownCloneVert.Value = iGelCloneDotVert
        End If
    End Sub

    ''' <summary>
    ''' CalculateMolecularWeightProportionaltoLogMW
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This calculates molecular weight based on the LS regression of the log of the migration distance of the loaded standards</remarks>
    Private Sub mnuGelPropToLogMW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelPropToLogMW.Click
        Dim iMWCount As Integer = 0
        Dim iSegBoxIndexTemp As Integer

        ' check for minimum defined molecular weights
        iMWCalcMethod = 1
        ' The method number is stored and the menu is checked before the standards are counted, so
        ' the choice sticks even when no recalculation follows.
        GelMenuCheck()
        ' A segment counts as a standard only when its flag is exactly 1.
        For iSegBoxIndexTemp = 1 To iGelNum
            If iSegMolWeightFlag(iSegBoxIndexTemp) = 1 Then iMWCount = iMWCount + 1
        Next iSegBoxIndexTemp

        ' A least-squares line needs at least two standards. With 0 or 1 standards the chosen
        ' method is only recorded and checked in the menu, and nothing is recalculated until more
        ' standards are defined.
        If iMWCount >= 2 Then
            ' Redraws the results so the new MW's appear on the image
            DSMolecularWeightLSQ()
            ' The density panel is redrawn only while it is visible.
            If PanelDensityMain.Visible = True Then PBDrawMain()
        End If
    End Sub

    ''' <summary>
    ''' CalculateMolecularWeightProportionaltoMW
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This calculates molecular weight based on the LS regression of the log of the log of the WM distance of the loaded standards</remarks>
    Private Sub mnuGelPropToMW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelPropToMW.Click
        Dim iMWCount As Integer = 0
        Dim iSegBoxIndexTemp As Integer

        ' check for minimum defined molecular weights
        iMWCalcMethod = 2
        ' Same as method 1 apart from the value 2 given to iMWCalcMethod; the two-standard minimum
        ' below applies here too.
        GelMenuCheck()
        For iSegBoxIndexTemp = 1 To iGelNum
            If iSegMolWeightFlag(iSegBoxIndexTemp) = 1 Then iMWCount = iMWCount + 1
        Next iSegBoxIndexTemp

        If iMWCount >= 2 Then
            ' Redraws the results so the new MW's appear on the image
            DSMolecularWeightLSQ()
            If PanelDensityMain.Visible = True Then PBDrawMain()
        End If
    End Sub

    ''' <summary>
    ''' CalculateMolecularWeightProportionaltoLogMWOne
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This calculates molecular weight based on the LS regression of the log of the WM distance of the loaded standards, using the 1 segment onward</remarks>
    Private Sub mnuGelPropTo1LogMW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelPropTo1LogMW.Click
        Dim iMWCount As Integer = 0
        Dim iSegBoxIndexTemp As Integer

        ' check for minimum defined molecular weights
        iMWCalcMethod = 3
        ' Same as method 1 apart from the value 3 given to iMWCalcMethod; the two-standard minimum
        ' below applies here too.
        GelMenuCheck()
        For iSegBoxIndexTemp = 1 To iGelNum
            If iSegMolWeightFlag(iSegBoxIndexTemp) = 1 Then iMWCount = iMWCount + 1
        Next iSegBoxIndexTemp

        If iMWCount >= 2 Then
            ' Redraws the results so the new MW's appear on the image
            DSMolecularWeightLSQ()
            If PanelDensityMain.Visible = True Then PBDrawMain()
        End If
    End Sub


    ''' <summary>
    ''' CalculateMolecularWeightProportionaltoMWOne
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This calculates molecular weight based on the LS regression of the log of the log of the WM distance of the loaded standards, using the 1 segment onward</remarks>
    Private Sub mnuGelPropTo1MW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelPropTo1MW.Click
        Dim iMWCount As Integer = 0
        Dim iSegBoxIndexTemp As Integer

        ' check for minimum defined molecular weights
        iMWCalcMethod = 4
        ' Same as method 1 apart from the value 4 given to iMWCalcMethod; the two-standard minimum
        ' below applies here too.
        GelMenuCheck()
        For iSegBoxIndexTemp = 1 To iGelNum
            If iSegMolWeightFlag(iSegBoxIndexTemp) = 1 Then iMWCount = iMWCount + 1
        Next iSegBoxIndexTemp

        If iMWCount >= 2 Then
            ' Redraws the results so the new MW's appear on the image
            DSMolecularWeightLSQ()
            If PanelDensityMain.Visible = True Then PBDrawMain()
        End If
    End Sub

    ''' <summary>
    ''' Label Positions: Inside
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the location of the segment box labels, Inside of the segment</remarks>
    Private Sub mnuGelLabelPositionInside_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelLabelPositionInside.Click
        Dim iSegBoxMaxTemp As Integer ' For loop max value for the segment index
        Dim iSegBoxTemp As Integer ' For loop value for the segment index
        ' This is set before the loop so that every label from 1 to iGelNum is redrawn after the
        ' position changes.
        iGelLabelPositions = 1

        ' Redraw Segment box labels with new positions
        iSegBoxMaxTemp = iGelNum
        For iSegBoxTemp = 1 To iSegBoxMaxTemp
            DrawSegLabel(iSegBoxTemp)
        Next iSegBoxTemp
        GelMenuCheck()
    End Sub

    ''' <summary>
    ''' Label Positions: Left
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the location of the segment box labels, to the left of the segment</remarks>
    Private Sub mnuGelLabelPositionLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelLabelPositionLeft.Click
        Dim iSegBoxMaxTemp As Integer ' For loop max value for the segment index
        Dim iSegBoxTemp As Integer ' For loop value for the segment index
        iGelLabelPositions = 2

        ' Redraw Segment box labels with new positions
        iSegBoxMaxTemp = iGelNum
        For iSegBoxTemp = 1 To iSegBoxMaxTemp
            DrawSegLabel(iSegBoxTemp)
        Next iSegBoxTemp
        GelMenuCheck()
    End Sub

    ''' <summary>
    ''' Label Positions: Right
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the location of the segment box labels, to the right of the segment</remarks>
    Private Sub mnuGelLabelPositionRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelLabelPositionRight.Click
        Dim iSegBoxMaxTemp As Integer ' For loop max value for the segment index
        Dim iSegBoxTemp As Integer ' For loop value for the segment index
        iGelLabelPositions = 3

        ' Redraw Segment box labels with new positions
        iSegBoxMaxTemp = iGelNum
        For iSegBoxTemp = 1 To iSegBoxMaxTemp
            DrawSegLabel(iSegBoxTemp)
        Next iSegBoxTemp
        GelMenuCheck()
    End Sub

    ''' <summary>
    ''' Hide/Show Segment Labels
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This will hide or show the segment labels containing the segment and standard names as well as the molecular weights</remarks>
    Private Sub mnuGelHideShowSegmentLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGelHideShowSegmentLabels.Click
        Dim iSegBoxMaxTemp As Integer ' For loop max value for the segment index
        Dim iSegBoxTemp As Integer ' For loop value for the segment index

        ' Hide segment labels for all segments
        iSegBoxMaxTemp = iGelNum
        For iSegBoxTemp = 1 To iSegBoxMaxTemp
            ' Each label is given the current flag value, and the flag is flipped afterwards.
            ' Starting from False, the first click hides the labels and sets the flag to True, and
            ' the next click shows them again. So the flag holds the Visible value for the next
            ' click, not the current hidden state.
            LabelSegBox(iSegBoxTemp).Visible = bHideSegLabel
        Next iSegBoxTemp
        ' This must come after the loop; flipping it first would give the labels the value they
        ' already have.
        bHideSegLabel = Not bHideSegLabel
        GelMenuCheck()
    End Sub

    ''' <summary>
    ''' Speed:NotTurbo
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This will not run the gel analysis in turbo mode</remarks>
    Private Sub mnuGelSpeed1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelSpeed1.Click, tbrGelSpeed1.Click
        ' Assign new speed value
        iGelSpeed = 1
        GelMenuCheck()
    End Sub

    ''' <summary>
    ''' Speed:Turbo
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This will run the gel analysis in turbo mode</remarks>
    Private Sub mnuGelSpeed0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelSpeed0.Click, tbrGelSpeed0.Click

        ' The notice is shown only while iWarningTemp14 is 0. Once the user accepts it, the notice
        ' does not appear again for as long as the flag stays 1.
        If iWarningTemp14 = 0 Then
            iMessageButton = MessageBox.Show("Turbo mode does not display the gel digitizing process as the image is being digitized.", "Turbo Mode", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            ' Cancel leaves iGelSpeed unchanged and keeps the flag at 0, so the notice appears
            ' again on the next turbo request.
            If iMessageButton = vbCancel Then Exit Sub
            iWarningTemp14 = 1
        End If
        ' Assign new speed value
        iGelSpeed = 0
        GelMenuCheck()
    End Sub

    ''' <summary>
    ''' View:Whole
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the image size to the standard normal view so that it fits in the image window</remarks>
    Public Sub mnuGelView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelView1.Click, tbrGelView1.Click
        ' Prevent multiple firing of the event handler
        If bDragMouseDown Then Exit Sub

        ' Assign new zoom value
        iGelViewType = 1
        ' Whole and Fit do not check whether they are already selected, so choosing them again
        ' always recomputes the size. Unlike the fixed zooms, they do not call PBSetScrollValues.
        SetZoomProperties()
        PBSetPictureSize()
        PBDrawMain()
        GelMenuCheck()
    End Sub

    ''' <summary>
    ''' View:50% 
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the image window view zoom to 50%</remarks>
    Private Sub mnuGelView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelView2.Click, tbrGelView2.Click
        ' Prevent multiple firing of the event handler
        If bDragMouseDown Or iGelViewType = 2 Then Exit Sub

        ' Assign new zoom value
        iGelViewType = 2
        ' A fixed zoom returns early when it is already selected, so picking the same zoom again
        ' does nothing. The scroll values are set only after the picture is resized and redrawn.
        SetZoomProperties()
        PBSetPictureSize()
        PBDrawMain()
        PBSetScrollValues()
        GelMenuCheck()
    End Sub


    ''' <summary>
    ''' View:25%
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the image window view zoom to 25%</remarks>
    Private Sub mnuGelView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelView4.Click, tbrGelView4.Click
        ' Prevent multiple firing of the event handler
        If bDragMouseDown Or iGelViewType = 4 Then Exit Sub

        ' Assign new zoom value
        iGelViewType = 4
        SetZoomProperties()
        PBSetPictureSize()
        PBDrawMain()
        PBSetScrollValues()
        GelMenuCheck()
    End Sub


    ''' <summary>
    ''' View:12.5%
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the image window view zoom to 12.5%</remarks>
    Private Sub mnuGelView8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelView8.Click, tbrGelView8.Click
        ' Prevent multiple firing of the event handler
        If bDragMouseDown Or iGelViewType = 8 Then Exit Sub

        ' Assign new zoom value
        iGelViewType = 8
        SetZoomProperties()
        PBSetPictureSize()
        PBDrawMain()
        PBSetScrollValues()
        GelMenuCheck()
    End Sub


    ''' <summary>
    ''' View:100%
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the image view zoom to 100%</remarks>
    Private Sub mnuGelView100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelView100.Click, tbrGelView100.Click
        ' Prevent multiple firing of the event handler
        If bDragMouseDown Or iGelViewType = 100 Then Exit Sub

        ' Assign new zoom value
        iGelViewType = 100
        SetZoomProperties()
        PBSetPictureSize()
        PBDrawMain()
        PBSetScrollValues()
        GelMenuCheck()
    End Sub


    ''' <summary>
    ''' View:Fit
    ''' </summary>
    ''' <param name="sender"> </param>
    ''' <param name="e"> </param>
    ''' <remarks>This changes the image zoom to the image fit view size, or the largest view where the image still fits in the window</remarks>
    Private Sub mnuGelView0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelView0.Click, tbrGelView0.Click
        ' Prevent multiple firing of the event handler
        If bDragMouseDown Then Exit Sub

        ' Assign new zoom value
        iGelViewType = -1
        ' -1 marks the Fit view, which depends on the window size rather than on a fixed zoom
        ' factor.
        SetZoomProperties()
        PBSetPictureSize()
        PBDrawMain()
        GelMenuCheck()
    End Sub

End Class
