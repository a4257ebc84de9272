' Draws the on-screen overlays for a loaded gel image and turns the marked segments into a base
' sequence. Segment boxes, the distance line and the background box all map image-pixel
' coordinates to panel coordinates the same way: one-to-one plus the iShiftPixelX/iShiftPixelY
' offset when the panel matches the image size, and otherwise scaled by panel/image and truncated
' with Int. Per-segment data lives in shared arrays indexed from 1 to iGelNum, while grid rows are
' indexed from 0, so the handlers convert with +1 and -1. iGelProgressFlag decides what the grid
' handlers do: 0 allows selecting and editing segments, and 30 marks a finished analysis. Each
' routine with an error trap sets cLocation before calling GeneralErrorHandler, so the handler
' knows where the failure happened.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Cursor
Imports DTI.ImageMan
Imports DTI.ImageMan.Enums
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class formGel
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each density overlay at myIndex is removed from its container before its array slot is
    ''' cleared, because the clear drops the only reference the remove call needs. The cleared slot
    ''' is left as Nothing. Any failure, such as an index outside an array, jumps to the handler and
    ''' skips the removals that follow.
    ''' </summary>
    Private Sub DeleteDensityShapes(ByVal myIndex As Integer)

        On Error GoTo ERROR_CUT_INTO_PIECES

        ShapeContainerDensity.Shapes.Remove(LineShapeDensityBaseline(myIndex))
        Array.Clear(LineShapeDensityBaseline, myIndex, 1)

        ShapeContainerDensity.Shapes.Remove(LineShapeDensityDragVertical1(myIndex))
        Array.Clear(LineShapeDensityDragVertical1, myIndex, 1)

        ShapeContainerDensity.Shapes.Remove(LineShapeDensityDragVertical2(myIndex))
        Array.Clear(LineShapeDensityDragVertical2, myIndex, 1)

        ShapeContainerDensity.Shapes.Remove(RectangleShapeDensityDragBox1(myIndex))
        Array.Clear(RectangleShapeDensityDragBox1, myIndex, 1)

        ShapeContainerDensity.Shapes.Remove(RectangleShapeDensityDragBox2(myIndex))
        Array.Clear(RectangleShapeDensityDragBox2, myIndex, 1)

        PictureBoxDensityPeakLabels.Controls.Remove(LabelDensityPeakName(myIndex))
        Array.Clear(LabelDensityPeakName, myIndex, 1)
        PictureBoxDensityAreaLabels.Controls.Remove(LabelDensityPeakArea(myIndex))
        Array.Clear(LabelDensityPeakArea, myIndex, 1)

        ShapeContainerDensitySide.Shapes.Remove(RectangleShapeDensitySide(myIndex))
        Array.Clear(RectangleShapeDensitySide, myIndex, 1)
        PictureBoxDensitySide.Controls.Remove(LabelDensitySide(myIndex))
        Array.Clear(LabelDensitySide, myIndex, 1)


        Exit Sub
ERROR_CUT_INTO_PIECES:
        cLocation = "formGel: DeleteDensityShapes"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' Method 1 asks for the name of one box and skips index 0, because segments are numbered from
    ''' 1. Method 2 asks again for every segment from 1 to iGelNum. Any other method does nothing.
    ''' </summary>
    Private Sub SelectSequenceName(ByVal myIndex As Integer)
        'Called when segment box is drawn, asks user to select segment names.

        On Error GoTo ERROR_CUT_INTO_PIECES

        Dim j As Integer

        If iGelDrawMethod = 1 And myIndex > 0 Then
            ' The dialog is sized to its panel plus the border allowance and 4 pixels, with the
            ' panel placed at (3,3), so a 278-pixel panel gives a form 282 pixels plus the border
            ' width wide.
            formGelMessages.PanelGelSequenceName.Size = New Size(278, 62)
            formGelMessages.Width = formGelMessages.PanelGelSequenceName.Width + iClientFixedSingleWidth + 4
            formGelMessages.Height = formGelMessages.PanelGelSequenceName.Height + iClientFixedSingleHeight + 4
            formGelMessages.PanelGelSequenceName.Left = 3
            formGelMessages.PanelGelSequenceName.Top = 3

            ' The dialog reads cMessagePage and iMessageSendFlag1, so both must be set before
            ' ShowDialog to pick the page and the segment being named.
            cMessagePage = "GelSequenceName"
            iMessageSendFlag1 = myIndex
            formGelMessages.ShowDialog()
            formGelMessages.Dispose()
            ' Pending paint messages are processed after the dialog closes, and then the grid row
            ' and the box label are refreshed with the new name.
            Application.DoEvents()

            SelectSetupGridRow(myIndex)
            DrawSegBox(myIndex)
        End If

        If iGelDrawMethod = 2 Then
            For j = 1 To iGelNum
                formGelMessages.PanelGelSequenceName.Size = New Size(278, 62)
                formGelMessages.Width = formGelMessages.PanelGelSequenceName.Width + iClientFixedSingleWidth + 4
                formGelMessages.Height = formGelMessages.PanelGelSequenceName.Height + iClientFixedSingleHeight + 4
                formGelMessages.PanelGelSequenceName.Left = 3
                formGelMessages.PanelGelSequenceName.Top = 3

                cMessagePage = "GelSequenceName"
                iMessageSendFlag1 = j
                formGelMessages.ShowDialog()
                formGelMessages.Dispose()
                Application.DoEvents()

                SelectSetupGridRow(j)
                DrawSegBox(j)
            Next j
        End If

        Exit Sub
ERROR_CUT_INTO_PIECES:
        cLocation = "formGel: SelectSequenceName"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' Returns False as soon as any segment box would end up narrower or shorter than 1 pixel after
    ''' the drag offsets are added, and True when iGelNum is 0. Drag types 2, 6 and 7 reverse the X
    ''' offset, and types 4, 6 and 8 reverse the Y offset. For example, with a box 10 pixels wide,
    ''' myX = 12 and type 2, the width becomes 10 - 12 = -2, so the result is False. The parameters
    ''' are ByVal, so the sign changes stay local.
    ''' </summary>
    Private Function TestCloneSizes(ByVal myX As Integer, ByVal myY As Integer) As Boolean
        'Test if the clone box is greater than 0 pixels in width and height.

        Dim n As Integer

        If iSegBoxDragType = 2 Or iSegBoxDragType = 6 Or iSegBoxDragType = 7 Then myX = -myX
        If iSegBoxDragType = 4 Or iSegBoxDragType = 6 Or iSegBoxDragType = 8 Then myY = -myY

        For n = 1 To iGelNum
            If iGelBoxRight(n) - iGelBoxLeft(n) + myX < 1 Or iGelBoxBottom(n) - iGelBoxTop(n) + myY < 1 Then
                Return False
            End If
        Next n

        Return True
    End Function


    ''' <summary>
    ''' Each edge is mapped separately, and width and height are then taken as differences, so
    ''' truncating the edges can make the size differ by a pixel from a directly scaled width. For
    ''' example, with left = 200, image width 800, panel 400 and shift 5, the screen left is
    ''' Int(200/800*400)+5 = 105.
    ''' </summary>
    Private Sub DrawSegBox(ByVal myIndex As Integer)
        'Shows the results of analyzing each gel segment.

        On Error GoTo ERROR_CUT_INTO_PIECES

        Dim myLeft, myTop, myRight, myBottom As Integer

        'Set the left edge of rectangle
        If iPanelWidth = iImageWidth Then
            myLeft = iGelBoxLeft(myIndex) + iShiftPixelX
        Else
            myLeft = Int(iGelBoxLeft(myIndex) / iImageWidth * iPanelWidth) + iShiftPixelX
        End If

        'Set the top edge of rectangle
        If iPanelHeight = iImageHeight Then
            myTop = iGelBoxTop(myIndex) + iShiftPixelY
        Else
            myTop = Int(iGelBoxTop(myIndex) / iImageHeight * iPanelHeight) + iShiftPixelY
        End If

        'Set the right edge of rectangle
        If iPanelWidth = iImageWidth Then
            myRight = iGelBoxRight(myIndex) + iShiftPixelX
        Else
            myRight = Int(iGelBoxRight(myIndex) / iImageWidth * iPanelWidth) + iShiftPixelX
        End If

        'Set the bottom edge of rectangle
        If iPanelHeight = iImageHeight Then
            myBottom = iGelBoxBottom(myIndex) + iShiftPixelY
        Else
            myBottom = Int(iGelBoxBottom(myIndex) / iImageHeight * iPanelHeight) + iShiftPixelY
        End If

        'Draw the bounding box
        RectangleShapeSegBox(myIndex).Left = myLeft
        RectangleShapeSegBox(myIndex).Top = myTop
        RectangleShapeSegBox(myIndex).Width = myRight - myLeft
        RectangleShapeSegBox(myIndex).Height = myBottom - myTop

        'Draw the segment box as an oval if oval
        If iGelScanMode = 3 Then
            OvalShapeSegBox(myIndex).Width = RectangleShapeSegBox(myIndex).Width
            OvalShapeSegBox(myIndex).Height = RectangleShapeSegBox(myIndex).Height
            OvalShapeSegBox(myIndex).Left = RectangleShapeSegBox(myIndex).Left
            OvalShapeSegBox(myIndex).Top = RectangleShapeSegBox(myIndex).Top
            OvalShapeSegBox(myIndex).Visible = RectangleShapeSegBox(myIndex).Visible
        End If

        'Draw label name
        LabelSegBox(myIndex).Text = cSegName(myIndex)
        ' The results grid is 0-based, so segment myIndex labels row myIndex - 1. That grid only
        ' carries headers once analysis is complete (flag 30).
        If iGelProgressFlag = 30 Then
            GridGelResults.Rows(myIndex - 1).HeaderCell.Value = cSegName(myIndex)
        End If


        DrawSegLabel(myIndex)

        Exit Sub
ERROR_CUT_INTO_PIECES:
        cLocation = "formGel: DrawSegBox"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' Does nothing until an image is loaded, and then redraws every segment box from 1 to iGelNum.
    ''' </summary>
    Public Sub DrawSegBoxAll()
        Dim n As Integer

        If bImageLoaded = False Then
            Exit Sub
        End If

        For n = 1 To iGelNum
            DrawSegBox(n)
        Next n
    End Sub


    ''' <summary>
    ''' (imVXTemp, imVYTemp) is the start point of the drag and (imVX, imVY) is the end point, both
    ''' in image pixels. Only the line end points are mapped to the screen; the reported distances
    ''' use the unmapped image offsets.
    ''' </summary>
    Private Sub DrawDistanceLine()
        'Draws the distance line using the screen coordinates.
        'It also displays the distance between the points in pixels.

        On Error GoTo ERROR_CUT_INTO_PIECES

        Dim myX1, myY1, myX2, myY2 As Integer

        'Map to the screen
        If (iPanelWidth = iImageWidth) Then
            myX1 = imVXTemp + iShiftPixelX
        Else
            myX1 = Int(imVXTemp / iImageWidth * iPanelWidth) + iShiftPixelX
        End If

        If (iPanelHeight = iImageHeight) Then
            myY1 = imVYTemp + iShiftPixelY
        Else
            myY1 = Int(imVYTemp / iImageHeight * iPanelHeight) + iShiftPixelY
        End If

        If (iPanelWidth = iImageWidth) Then
            myX2 = imVX + iShiftPixelX
        Else
            myX2 = Int(imVX / iImageWidth * iPanelWidth) + iShiftPixelX
        End If

        If (iPanelHeight = iImageHeight) Then
            myY2 = imVY + iShiftPixelY
        Else
            myY2 = Int(imVY / iImageHeight * iPanelHeight) + iShiftPixelY
        End If

        'Display
        LineShapeDistance.X1 = myX1
        LineShapeDistance.Y1 = myY1
        LineShapeDistance.X2 = myX2
        LineShapeDistance.Y2 = myY2

        'Label the Distance Line
        If iGelDistanceUnit = 1 Then  'Units are in pixels
            ' The X and Y labels are signed (end minus start), and Z is the Euclidean length.
            ' Option Strict Off lets these numbers be assigned directly to Text.
            LabelDistanceXValue.Text = imVX - imVXTemp
            LabelDistanceYValue.Text = imVY - imVYTemp
            LabelDistanceZValue.Text = CSng(Math.Sqrt((imVX - imVXTemp) ^ 2 + (imVY - imVYTemp) ^ 2))
        End If
        If iGelDistanceUnit = 2 Or iGelDistanceUnit = 3 Then 'English or Metric
            Dim mySFactor As Single
            ' Unit 2 divides pixel offsets by the image resolution to give inches, and unit 3 then
            ' multiplies by 2.54 for centimetres. For example, dx = 300 at a resolution of 300
            ' gives 1 for unit 2 and 2.54 for unit 3.
            If iGelDistanceUnit = 2 Then mySFactor = 1.0# Else mySFactor = 2.54#  '1 inch = 2.54 cm

            LabelDistanceXValue.Text = mySFactor * ((imVX - imVXTemp) / ImagemanGelMain.images.CurrentImage.Resolution.X)
            LabelDistanceYValue.Text = mySFactor * ((imVY - imVYTemp) / ImagemanGelMain.images.CurrentImage.Resolution.Y)
            LabelDistanceZValue.Text = CSng(mySFactor * Math.Sqrt(((imVX - imVXTemp) / ImagemanGelMain.images.CurrentImage.Resolution.X) ^ 2 + ((imVY - imVYTemp) / ImagemanGelMain.images.CurrentImage.Resolution.Y) ^ 2))
            ' When the horizontal and vertical resolutions differ, the combined length is blanked
            ' and only the per-axis values are shown.
            If ImagemanGelMain.images.CurrentImage.Resolution.X <> ImagemanGelMain.images.CurrentImage.Resolution.Y Then LabelDistanceZValue.Text = ""
        End If

        Exit Sub
ERROR_CUT_INTO_PIECES:
        cLocation = "formGel: DrawDistanceLine"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' The corners are sorted so that left &lt;= right and top &lt;= bottom whatever the drag
    ''' direction, and the sorted image coordinates are stored in the shared iSetBackground fields.
    ''' For example, a drag from (50,80) to (20,30) stores left 20, right 50, top 30 and bottom 80.
    ''' Because the scaling keeps that order, the drawn size is never negative.
    ''' </summary>
    Private Sub DrawBackgroundBox()
        Dim myX1, myY1, myX2, myY2 As Integer

        On Error GoTo ERROR_CUT_INTO_PIECES

        'Convert from the drag points to image coordinates for processing
        If imVX - imVXTemp >= 0 Then
            iSetBackgroundLeft = imVXTemp
            iSetBackgroundRight = imVX
        ElseIf imVX - imVXTemp < 0 Then
            iSetBackgroundLeft = imVX
            iSetBackgroundRight = imVXTemp
        End If

        If imVY - imVYTemp >= 0 Then
            iSetBackgroundTop = imVYTemp
            iSetBackgroundBottom = imVY
        ElseIf imVY - imVYTemp < 0 Then
            iSetBackgroundTop = imVY
            iSetBackgroundBottom = imVYTemp
        End If

        'Convert image coordinates to screen coordinates using m and b
        If iPanelWidth = iImageWidth Then
            myX1 = iSetBackgroundLeft + iShiftPixelX
        Else
            myX1 = Int(iSetBackgroundLeft / iImageWidth * iPanelWidth) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            myY1 = iSetBackgroundTop + iShiftPixelY
        Else
            myY1 = Int(iSetBackgroundTop / iImageHeight * iPanelHeight) + iShiftPixelY
        End If

        If iPanelWidth = iImageWidth Then
            myX2 = iSetBackgroundRight + iShiftPixelX
        Else
            myX2 = Int(iSetBackgroundRight / iImageWidth * iPanelWidth) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            myY2 = iSetBackgroundBottom + iShiftPixelY
        Else
            myY2 = Int(iSetBackgroundBottom / iImageHeight * iPanelHeight) + iShiftPixelY
        End If

        'Draw the box
        RectangleShapeBackground.Location = New Point(myX1, myY1)
        RectangleShapeBackground.Size = New Size(myX2 - myX1, myY2 - myY1)

        Exit Sub
ERROR_CUT_INTO_PIECES:
        cLocation = "formGel: DrawBackgroundBox"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Boxes 1 to 3 that have been moved are rescaled relative to the graph margin by the ratio of
    ''' the new graph size to the old one. For example, with left 110, margin 10 and width changing
    ''' from 200 to 400, the new left is (100*2)+10 = 210. Width and height are multiplied by the
    ''' same ratio and rounded back to Integer. Every box except myIndex is then painted, with its
    ''' image and a coloured border, onto the persistent density surface.
    ''' </summary>
    Private Sub PBDrawResolveBoxes(ByVal myIndex As Integer)
        Dim j As Integer

        On Error GoTo ERROR_CUT_INTO_PIECES

        For j = 1 To 3
            If bDensityBoxMovedFlag(j) = True Then
                PictureBoxDensityResolve(j).Left = CInt((PictureBoxDensityResolve(j).Left - iDensityGraphMarginX) * (iDensityGraphWidth / iDensityGraphWidthOld)) + iDensityGraphMarginX
                PictureBoxDensityResolve(j).Top = CInt((PictureBoxDensityResolve(j).Top - iDensityGraphMarginY) * (iDensityGraphHeight / iDensityGraphHeightOld)) + iDensityGraphMarginY
                PictureBoxDensityResolve(j).Width *= iDensityGraphWidth / iDensityGraphWidthOld
                PictureBoxDensityResolve(j).Height *= iDensityGraphHeight / iDensityGraphHeightOld
            End If
            If j <> myIndex Then
                If j = 1 Then gelPen.Color = Color.LightPink
                If j = 2 Then gelPen.Color = Color.LightBlue
                If j = 3 Then gelPen.Color = Color.LightGreen

                'Persist
                gphDensityMainPersist.DrawImage(PictureBoxDensityResolve(j).BackgroundImage, PictureBoxDensityResolve(j).Left, PictureBoxDensityResolve(j).Top, PictureBoxDensityResolve(j).ClientSize.Width, PictureBoxDensityResolve(j).ClientSize.Height)

                gphDensityMainPersist.DrawRectangle(gelPen, PictureBoxDensityResolve(j).Left, PictureBoxDensityResolve(j).Top, PictureBoxDensityResolve(j).ClientSize.Width, PictureBoxDensityResolve(j).ClientSize.Height)
            End If
        Next j

        Exit Sub
ERROR_CUT_INTO_PIECES:
        cLocation = "formGel: PBDrawResolveBoxes"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Draws each segment's first letter over one of four columns, with a tick at its scaled
    ''' vertical position, onto both the direct and the persistent surfaces. It then builds
    ''' cSequenceString in scan order and marks segments that share a position.
    ''' </summary>
    Private Sub PBDrawSequence()
        'Draws the AGCT cases analyzed by the code.

        Dim myBrush As SolidBrush
        Dim iSpacing, iMidX, iLabelBotY As Integer
        Dim i, k, j As Integer
        Dim myYP(), myIndex() As Integer
        Dim myOverlapping() As Boolean
        Dim myFont As Font

        On Error GoTo ERROR_CUT_INTO_PIECES

        ' Column n is centred at n*spacing - spacing/2. For example, a 200-pixel panel gives
        ' spacing 50, so column 3 is centred at 125.
        iSpacing = PanelACGT.ClientSize.Width / 4
        iLabelBotY = 20
        myFont = New Font("MS Sans Serif", 10)
        ' On a display scaled away from ratio 1, the font size is divided by sSystemDpiRatio, and
        ' the unscaled font is disposed once it has been replaced.
        If sSystemDpiRatio <> 1 Then
            Dim myBaseFont As Font = myFont
            myFont = New Font(myBaseFont.Name, myBaseFont.Size / sSystemDpiRatio, myBaseFont.Style)
            myBaseFont.Dispose()
        End If
        myBrush = New SolidBrush(Drawing.Color.Black)
        ' Slot 0 of each of these arrays is unused, so the sort and the reverse work on positions
        ' 1 to iGelNum.
        ReDim myYP(iGelNum + 1)
        ReDim myIndex(iGelNum + 1)
        ReDim myOverlapping(iGelNum + 1)

        gphACGTDirect.Clear(PictureBoxACGT.BackColor)
        gphACGTPersist.Clear(PictureBoxACGT.BackColor)

        Cursor = Cursors.WaitCursor

        'Draw the letters horizontally.
        For k = 1 To iGelNum

            'Draw the letter under ACGT
            iXP = 0
            If VB.Left(cSegName(k), 1) = cAGCTLeftToRightString(1) Then  'A
                iXP = 1 * iSpacing - CInt(iSpacing / 2)
                gelPen.Color = formMain.myQBColor(9)
            End If
            If VB.Left(cSegName(k), 1) = cAGCTLeftToRightString(2) Then  'G
                iXP = 2 * iSpacing - CInt(iSpacing / 2)
                gelPen.Color = formMain.myQBColor(10)
            End If
            If VB.Left(cSegName(k), 1) = cAGCTLeftToRightString(3) Then  'C
                iXP = 3 * iSpacing - CInt(iSpacing / 2)
                gelPen.Color = formMain.myQBColor(13)
            End If
            If VB.Left(cSegName(k), 1) = cAGCTLeftToRightString(4) Then  'T
                iXP = 4 * iSpacing - CInt(iSpacing / 2)
                gelPen.Color = formMain.myQBColor(3)
            End If

            'Draw the sequence
            If iGelScanDirection = 1 Then  'Top to bottom
                ' A tick's Y position is its image Y scaled into the area below the 20-pixel
                ' letter band. For example, with a panel height of 220, an image height of 1000
                ' and a position of 250, this gives 200/1000*250 + 20 = 70, and bottom-to-top
                ' gives 200/1000*750 + 20 = 170.
                iYP = CInt((PanelACGT.ClientSize.Height - iLabelBotY) / iImageHeight * sSegYPosition(k)) + iLabelBotY
            End If
            If iGelScanDirection = 2 Then  'Bottom to top
                iYP = CInt((PanelACGT.ClientSize.Height - iLabelBotY) / iImageHeight * (iImageHeight - sSegYPosition(k))) + iLabelBotY
            End If

            If iXP > 0 Then
                myBrush.Color = gelPen.Color
                gphACGTDirect.DrawString(VB.Left(cSegName(k), 1), myFont, myBrush, iXP - 6, 1)
                gphACGTPersist.DrawString(VB.Left(cSegName(k), 1), myFont, myBrush, iXP - 6, 1)
                gphACGTDirect.DrawLine(gelPen, iXP - 10, iYP, iXP + 10, iYP)
                gphACGTPersist.DrawLine(gelPen, iXP - 10, iYP, iXP + 10, iYP)
            End If
        Next k

        'Set up sorting routines
        For i = 1 To iGelNum
            ' Because myYP is Integer, positions are rounded as they are stored, so two segments
            ' that differ by less than a pixel can end up equal and count as overlapping.
            myYP(i) = sSegYPosition(i)
            myIndex(i) = i
        Next i

        ' The sort is keyed on position and carries the original segment numbers in myIndex along
        ' with it. Reversing both arrays for bottom-to-top scans makes the loops below read in
        ' scan order.
        System.Array.Sort(myYP, myIndex, 1, iGelNum)

        If iGelScanDirection = 2 Then 'Bottom to top
            Array.Reverse(myYP, 1, iGelNum)
            Array.Reverse(myIndex, 1, iGelNum)
        End If

        ' Every segment whose position equals another segment's position is flagged, so both
        ' members of a tie are marked.
        For i = 1 To iGelNum
            myOverlapping(i) = False
            For j = 1 To iGelNum
                If i <> j Then
                    If myYP(i) = myYP(j) Then myOverlapping(i) = True
                End If
            Next j
        Next i

        cSequenceString = ""
        bSequenceVerticalWarning = False

        'Draw the letters vertically.
        If iGelScanDirection = 1 Then        'Top to Bottom
            For i = 1 To iGelNum
                ' Segments that do not overlap add an uppercase letter and keep the normal box
                ' colour. Tied segments add a lowercase letter, get an orange line and set
                ' bSequenceVerticalWarning.
                If myOverlapping(i) = False Then
                    cSequenceString &= UCase(VB.Left(cSegName(myIndex(i)), 1))
                    LabelSegBox(myIndex(i)).Text = UCase(cSegName(myIndex(i)))
                    LabelSegBox(myIndex(i)).Text = UCase(LabelSegBox(myIndex(i)).Text)
                    LineShapeSegBox(myIndex(i)).BorderColor = formMain.myQBColor(iGelBoxColor)
                Else
                    cSequenceString &= LCase(VB.Left(cSegName(myIndex(i)), 1))
                    LabelSegBox(myIndex(i)).Text = LCase(cSegName(myIndex(i)))
                    LineShapeSegBox(myIndex(i)).BorderColor = Drawing.Color.Orange
                    bSequenceVerticalWarning = True
                End If
            Next i
        End If

        If iGelScanDirection = 2 Then        'Bottom to Top
            For i = 1 To iGelNum
                If myOverlapping(i) = False Then
                    cSequenceString &= UCase(VB.Left(cSegName(myIndex(i)), 1))
                    LabelSegBox(myIndex(i)).Text = UCase(cSegName(myIndex(i)))
                    LabelSegBox(myIndex(i)).Text = UCase(LabelSegBox(myIndex(i)).Text)
                    LineShapeSegBox(myIndex(i)).BorderColor = formMain.myQBColor(iGelBoxColor)
                Else
                    cSequenceString &= LCase(VB.Left(cSegName(myIndex(i)), 1))
                    LabelSegBox(myIndex(i)).Text = LCase(cSegName(myIndex(i)))
                    LineShapeSegBox(myIndex(i)).BorderColor = Drawing.Color.Orange
                    bSequenceVerticalWarning = True
                End If
            Next i
        End If

        'Display the results of the gel reading
        DrawResultsGridAll()

        myFont.Dispose()
        myBrush.Dispose()
        Cursor = Cursors.Default
        Exit Sub

ERROR_CUT_INTO_PIECES:
        cLocation = "formGel: PBDrawSequence"
        GeneralErrorHandler()
    End Sub

    Private Sub GridGelSetup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridGelSetup.KeyDown
        ' Every key press is suppressed, so the setup grid cannot be edited in place from the
        ' keyboard.
        e.SuppressKeyPress = True  'Disable Excel-like edit of grid.
    End Sub

    Private Sub GridGelSetup_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridGelSetup.CellMouseClick
        ' A row index of -1 means the click was on the column header, which selects no segment.
        If e.RowIndex = -1 Then Exit Sub
        If iGelProgressFlag = 0 Then
            ' The previous highlight is removed before the index changes, and iSegBoxIndexOld is
            ' updated so the next click can remove this one.
            PBRemoveSegHighlight(iSegBoxIndexOld)
            iSegBoxIndex = e.RowIndex + 1
            iSegBoxIndexOld = iSegBoxIndex
            SelectSetupGridRow(iSegBoxIndex)
        End If
    End Sub

    Private Sub GridGelSetup_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridGelSetup.CellMouseDoubleClick
        If e.RowIndex = -1 Then Exit Sub
        If iGelProgressFlag = 0 Then
            PBRemoveSegHighlight(iSegBoxIndexOld)
            iSegBoxIndex = e.RowIndex + 1
            If GridGelSetup.RowCount > 0 Then GridGelSetup.Rows(e.RowIndex).Selected = True
            iSegBoxIndexOld = iSegBoxIndex
            ' The 0-based column index plus 1 tells EditSegmentValues which value to edit for the
            ' 1-based segment.
            EditSegmentValues(iSegBoxIndex, e.ColumnIndex + 1)
        End If
        ' After analysis (flag 30), a double-click on a row header edits that segment with field
        ' 0.
        If iGelProgressFlag = 30 And e.ColumnIndex = -1 Then 'Double clicked on a row header
            EditSegmentValues(e.RowIndex + 1, 0)
        End If
    End Sub

    Private Sub GridGelSetup_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGelSetup.SelectionChanged
        ' After analysis, every selection in the setup grid is cleared as soon as it is made.
        If iGelProgressFlag = 30 Then  'Analysis is complete
            GridGelSetup.ClearSelection()  'This allows quick green checking in Results
        End If
    End Sub

End Class 'formGel
