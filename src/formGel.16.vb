Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class formGel
    Inherits System.Windows.Forms.Form

#Region "Segmentation Box Declarations"
    '4-drag top border, 5-drag bottom border, 6-drag top left corner, 7-drag bottom left corner,
    '8-drag top right corner, 9-drag bottom right corner
#End Region
#Region "Quantification Declarations"
#End Region
#Region "Resolve Box Declarations"
#End Region
#Region "Graph Display Declarations"
#End Region
#Region "Global Event Declarations"
#End Region

    Private Sub DSDensityResolveFindArea(ByVal myIndex As Integer, ByVal myBaselineX1 As Integer, ByVal myBaselineX2 As Integer, ByVal myBaselineY1 As Integer, ByVal myBaselineY2 As Integer)
        '9-8-08, designed to identify the section of a satellite peak identified by the resolving box that lies above the baseline
        '   Area is then computed in units of ABS: Y = (Y1 - Y2)/(X2 - X1)*(X - X1) + Y1

        On Error GoTo ErrorHandler
        ' Lane indices beyond iGelNum have no lane data.
        If iSegBoxIndex > iGelNum Then Exit Sub
        Dim sPCT, sX1, sX2, sBLX, sResolveBaseLineX, sResolveBaseLineY, sResolveSlope, sResolveArea, sResolveWidth, sResolveSegmentArea As Single
        Dim iX As Integer, iCP As Integer
        Dim iResolveIndex, iResolveRCP, iResolveLCP As Integer

        iResolveIndex = 0
        Me.Cursor = Cursors.Default
        sDensityArea = 0
        sResolveArea = 0
        iResolveLCP = 0
        iResolveRCP = 0
        sX1 = 0
        '   Here we translate box coordinates to active picture coordinates and adjust for margins
        myBaselineX1 = myBaselineX1 - iDensityGraphMarginX
        myBaselineX2 = myBaselineX2 - iDensityGraphMarginX
        myBaselineY1 = myBaselineY1 - iDensityGraphMarginY
        myBaselineY2 = myBaselineY2 - iDensityGraphMarginY

        '   Initialize sX1 and sX2 as X value minimum distance from box side center.
        sX1 = Abs(((sGelXdif) * (myBaselineX1 / iDensityGraphWidth)) + sGelXmin - sDensityLaneX(iSegBoxIndex, 1))
        sX2 = Abs(((sGelXdif) * (myBaselineX2 / iDensityGraphWidth)) + sGelXmin - sDensityLaneX(iSegBoxIndex, 1))
        ' sPCT is the X span of the baseline in data units; the sGelXmin terms cancel. When both X
        ' pixels are equal it is 0, and the Single division below then yields Infinity or NaN
        ' instead of raising an error.
        sPCT = ((sGelXdif) * (myBaselineX2 / iDensityGraphWidth)) + sGelXmin - (((sGelXdif) * (myBaselineX1 / iDensityGraphWidth)) + sGelXmin)
        ' Despite its name, sResolveSlope is the total rise in data units from the left baseline
        ' end to the right one. It is not divided by the X span. Screen Y grows downward, so each
        ' pixel is flipped with 1 - y / height. For example, with height 200, sGelYdif 2 and
        ' sGelYmin 0, y1 = 150 gives 0.5 and y2 = 50 gives 1.5, so the rise is 1.0.
        sResolveSlope = ((1 - (myBaselineY2 / (iDensityGraphHeight))) * (sGelYdif) + sGelYmin - ((1 - (myBaselineY1 / (iDensityGraphHeight))) * (sGelYdif) + sGelYmin))
        'Section is designed to find the iLCP & iRCP closest to the selected baseline
        For iCP = 1 To iDensityLaneN(iSegBoxIndex)

            If Abs(((sGelXdif) * (myBaselineX1 / iDensityGraphWidth)) + sGelXmin - sDensityLaneX(iSegBoxIndex, iCP)) <= sX1 Then
                sX1 = Abs(((sGelXdif) * (myBaselineX1 / iDensityGraphWidth)) + sGelXmin - sDensityLaneX(iSegBoxIndex, iCP))
                iResolveLCP = iCP
            End If
            If Abs(((sGelXdif) * (myBaselineX2 / iDensityGraphWidth)) + sGelXmin - sDensityLaneX(iSegBoxIndex, iCP)) <= sX2 Then
                sX2 = Abs(((sGelXdif) * (myBaselineX2 / iDensityGraphWidth)) + sGelXmin - sDensityLaneX(iSegBoxIndex, iCP))
                iResolveRCP = iCP
            End If

        Next iCP
        ' The chosen control points are kept in form-level fields for later use.
        iDensityLCP = iResolveLCP
        iDensityRCP = iResolveRCP
        ' This walks each adjacent pair of control points from LCP to RCP. If RCP is not greater
        ' than LCP, the loop body never runs and sDensityArea stays 0.
        For iX = iDensityLCP To (iDensityRCP - 1)

            ' Midpoint X and mean Y of the two neighbouring points form one strip of the area sum.
            sBLX = (sDensityLaneX(iSegBoxIndex, iX) + sDensityLaneX(iSegBoxIndex, iX + 1)) / 2
            sResolveBaseLineY = (sDensityLaneY(iSegBoxIndex, iX) + sDensityLaneY(iSegBoxIndex, iX + 1)) / 2
            ' Despite its name, sResolveBaseLineX holds the baseline's height at the segment
            ' midpoint sBLX. It interpolates from the left baseline end using the fraction (sBLX -
            ' X(LCP)) / sPCT. For example, with sPCT 4, an offset of 1, a rise of 1.0 and a
            ' left-end height of 0.5, the result is 0.5 + 0.25 * 1.0 = 0.75.
            sResolveBaseLineX = ((sBLX - sDensityLaneX(iSegBoxIndex, iDensityLCP)) / sPCT) * sResolveSlope + ((1 - (myBaselineY1 / (iDensityGraphHeight))) * (sGelYdif) + sGelYmin)
            sResolveWidth = sDensityLaneX(iSegBoxIndex, iX + 1) - sDensityLaneX(iSegBoxIndex, iX)
            ' Negative baseline heights are taken as 0.
            If sResolveBaseLineX < 0 Then
                sResolveBaseLineX = 0
            End If
            ' This is the trapezoid-style strip area: mean curve height minus baseline height,
            ' times strip width. Strips where the curve lies under the baseline come out negative
            ' and reduce the total.
            sResolveSegmentArea = (sResolveBaseLineY - sResolveBaseLineX) * sResolveWidth
            sResolveArea = sResolveArea + ((sResolveBaseLineX) * sResolveWidth)
            sDensityArea = sDensityArea + sResolveSegmentArea

        Next iX
        Exit Sub
ErrorHandler:
        cLocation = "formGel: DSDensityResolveFindArea"
        GeneralErrorHandler()
    End Sub
    Private Sub DSDensityEraseArea()
        If iSegBoxIndex > iGelNum Then Exit Sub
        ButtonDensityQuantify.Image = ImageDensityQuantify.Image
        ButtonDensityStep.Image = ImageDensityStep.Image
        ButtonDensityAdd.Visible = True
        ButtonDensityDelete.Visible = True
        ButtonDensityFind.Visible = True
        ButtonDensityBaseline.Visible = True
        ButtonDensityResolve.Visible = True
        ButtonDensitySaveXY.Visible = True
        ' The area is cleared before the redraw so the curve is drawn without a measured area.
        sDensityArea = 0
        PBDrawDensityCurve()

    End Sub
    Private Sub DSDensityResolveMouseDown(ByVal myX As Integer, ByVal myY As Integer, ByVal myMouseButton As Integer)
        'Purpose: designed to handle droplines in the picture box image
        'Called by: PictureBoxDensityMain.MouseDown
        'Calls: PBDrawMain

        On Error GoTo ErrorHandler


        ' This stores the drag anchor that mouse move measures shifts from.
        bSegBoxMouseDown = True
        iSegBoxCursorX = myX
        iSegBoxCursorY = myY

        If iDensityBoxIndex > 0 Then
            ' The cursor chosen on hover is saved before the redraw and put back after it, so the
            ' drag keeps its cursor.
            Dim sCurrent As Cursor = Me.PictureBoxDensityMain.Cursor
            PBDrawMain()
            ' The active box is raised above the other boxes while it is dragged.
            PictureBoxDensityResolve(iDensityBoxIndex).BringToFront()
            Me.PictureBoxDensityMain.Cursor = sCurrent
        End If
        bDragMouseDown = True
        Exit Sub
ErrorHandler:
        cLocation = "formGel: DSDensityResolveMouseDown"
        GeneralErrorHandler()
    End Sub
    Private Sub DSDensityResolveMouseMove(ByVal myX As Integer, ByVal myY As Integer, ByVal myMouseButton As Integer)
        On Error GoTo ErrorHandler

        'Purpose: designed to adjust the box size and location when it is dragged under these 2 conditions:
        ' 1: bGelMouseDown = false while scrubbing around in a manual segmentation or
        ' 2: iSegBoxDragType > 2 and bGelMouseDown = true while resizing the box in manual segmentation

        'Called by: PictureBoxDensityMain.MouseMove
        'Calls: none

        Dim iCloneShiftX As Integer
        Dim iCloneShiftY As Integer             'amount of X and Y shift, respectively
        Dim bMoved As Boolean, bTest As Boolean

        ' While the button is up, moving only hit-tests the boxes and sets the cursor and drag
        ' type.
        If bSegBoxMouseDown = False Then                           'Change icons in case of #1 above
            DSDensitySetResolveBoxIndex(myX, myY)
            Exit Sub
        End If

        'This section will be used in cases #2 above.
        If bDragMouseDown And iDensityBoxIndex > 0 Then

            ' The shift is measured from the last accepted cursor position, not the last event. A
            ' rejected shift leaves the anchor in place, so the box catches up once the motion
            ' becomes valid.
            iCloneShiftX = myX - iSegBoxCursorX
            iCloneShiftY = myY - iSegBoxCursorY
            bMoved = False

            If iSegBoxDragType = 1 Then ' Move box
                ' Each axis is tested separately, so a box pressed against one edge can still
                ' slide along the other. The box must stay fully inside the main picture's client
                ' area.
                bTest = (iCloneShiftX <> 0) And (PictureBoxDensityResolve(iDensityBoxIndex).Left + iCloneShiftX >= 0)
                If bTest = True And PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width + _
                        iCloneShiftX <= PictureBoxDensityMain.ClientSize.Width Then
                    iSegBoxCursorX = myX
                    bMoved = True
                    PictureBoxDensityResolve(iDensityBoxIndex).Left = PictureBoxDensityResolve(iDensityBoxIndex).Left + iCloneShiftX
                End If
                bTest = (iCloneShiftY <> 0) And PictureBoxDensityResolve(iDensityBoxIndex).Top + iCloneShiftY >= 0
                If bTest = True And PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height + _
                        iCloneShiftY <= PictureBoxDensityMain.ClientSize.Height Then
                    iSegBoxCursorY = myY
                    bMoved = True
                    PictureBoxDensityResolve(iDensityBoxIndex).Top = PictureBoxDensityResolve(iDensityBoxIndex).Top + iCloneShiftY
                End If
            End If

            'here we are dragging points on the GEL
            'see if the cloning code is activated, if so enforce the 1:1 aspect ratio of the box
            If (iSegBoxDragType >= 2) And (iGelDrawMethod = 2) And TestCloneSizes(iCloneShiftX, iCloneShiftY) = False Then Exit Sub 'this is a cloned droplet, do not draw the one we are dragging now

            ' (Left + Width) - Left reduces to Width, so this keeps the new width at 1 or more.
            ' The right edge stays fixed. For example, Left 50, Width 40, shift -10 gives Left 40,
            ' Width 50, right edge still 90.
            If ((iCloneShiftX <> 0) And ((iSegBoxDragType = 2) Or (iSegBoxDragType = 6) Or (iSegBoxDragType = 7)) And _
                    (((PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width) - PictureBoxDensityResolve(iDensityBoxIndex).Left - iCloneShiftX) >= 1) And _
                    (PictureBoxDensityResolve(iDensityBoxIndex).Left + iCloneShiftX >= 0)) Then   'Left
                iSegBoxCursorX = myX                                    'Do never set iLastX to a negative point.
                bMoved = True
                PictureBoxDensityResolve(iDensityBoxIndex).Left = PictureBoxDensityResolve(iDensityBoxIndex).Left + iCloneShiftX
                PictureBoxDensityResolve(iDensityBoxIndex).Width = PictureBoxDensityResolve(iDensityBoxIndex).Width - iCloneShiftX
            End If

            ' Corner types 6 to 9 pass through one X block and one Y block, so each axis of a
            ' corner drag is checked on its own.
            If ((iCloneShiftX <> 0) And ((iSegBoxDragType = 3) Or (iSegBoxDragType = 8) Or (iSegBoxDragType = 9)) And _
                    ((PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width) - PictureBoxDensityResolve(iDensityBoxIndex).Left + iCloneShiftX) >= 1) And _
                    (PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width + iCloneShiftX <= _
                    PictureBoxDensityMain.ClientSize.Width) Then   'Right
                iSegBoxCursorX = myX
                bMoved = True
                PictureBoxDensityResolve(iDensityBoxIndex).Width = PictureBoxDensityResolve(iDensityBoxIndex).Width + iCloneShiftX
            End If

            ' The bottom edge stays fixed while the top moves; the height must stay 1 or more and
            ' the top 0 or more.
            If ((iCloneShiftY <> 0) And ((iSegBoxDragType = 4) Or (iSegBoxDragType = 6) Or (iSegBoxDragType = 8)) And _
                    (((PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height) - PictureBoxDensityResolve(iDensityBoxIndex).Top - iCloneShiftY) >= 1) And _
                    (PictureBoxDensityResolve(iDensityBoxIndex).Top + iCloneShiftY >= 0)) Then   'Top
                iSegBoxCursorY = myY
                bMoved = True
                PictureBoxDensityResolve(iDensityBoxIndex).Top = PictureBoxDensityResolve(iDensityBoxIndex).Top + iCloneShiftY
                PictureBoxDensityResolve(iDensityBoxIndex).Height = PictureBoxDensityResolve(iDensityBoxIndex).Height - iCloneShiftY
            End If


            If ((iCloneShiftY <> 0) And ((iSegBoxDragType = 5) Or (iSegBoxDragType = 7) Or (iSegBoxDragType = 9)) And ((PictureBoxDensityResolve(iDensityBoxIndex).Top + _
                    PictureBoxDensityResolve(iDensityBoxIndex).Height) - PictureBoxDensityResolve(iDensityBoxIndex).Top + iCloneShiftY) >= 1) And (PictureBoxDensityResolve(iDensityBoxIndex).Top + _
                    PictureBoxDensityResolve(iDensityBoxIndex).Height + iCloneShiftY <= PictureBoxDensityMain.ClientSize.Height) Then    'Bottom
                iSegBoxCursorY = myY
                bMoved = True
                PictureBoxDensityResolve(iDensityBoxIndex).Height = PictureBoxDensityResolve(iDensityBoxIndex).Height + iCloneShiftY
            End If
            If bMoved = True Then
                ' This marks only the box that changed, so later steps can recompute its
                ' coordinates.
                bDensityBoxMovedFlag(iDensityBoxIndex) = True 'if this is true then we change the appearance of the box
            End If
        End If 'bGelDragMouseDown
        Exit Sub
ErrorHandler:
        cLocation = "formGel: DSDensityResolveMouseMove"
        GeneralErrorHandler()
    End Sub

    Private Sub DSDensityResolveMouseUp(ByVal myX As Integer, ByVal myY As Integer, ByVal myMouseButton As Integer)
        On Error GoTo ErrorHandler
        'Purpose: designed to terminate all dragging interaction with droplines
        'Called by: PictureBoxDensityMain.MouseUp
        'Calls: PBDrawMain

        bSegBoxMouseDown = False
        ' Clearing both flags sends the next mouse move back to hover hit-testing.
        bDragMouseDown = False

        ' The active box is released and the view redrawn only if a box was being dragged.
        If iDensityBoxIndex <> 0 Then
            iDensityBoxIndex = 0
            PBDrawMain()
            Exit Sub
        End If
        Exit Sub
ErrorHandler:
        cLocation = "formGel: DSDensityResolveMouseUp"
        GeneralErrorHandler()
    End Sub
    Private Sub DSDensitySetResolveBoxIndex(ByVal myX As Integer, ByVal myY As Integer)
        'Purpose: Changes the mouse cursor and sets the drag parameters

        'Called by: DSDensityResolveMouseMove
        'Calls: none

        On Error GoTo ErrorHandler
        Dim bBoxFound As Boolean
        Dim iXmin, iX As Integer
        bBoxFound = False
        ' This is a sentinel larger than any expected pixel distance, so the first edge tested
        ' always replaces it.
        iXmin = 25000
        ' 0 means no box is under the cursor; mouse down and move treat 0 as nothing to drag.
        iDensityBoxIndex = 0                           'default to box 0 (used only when user is creating a box.

        ' Exactly three resolve boxes are used, at indices 1 to 3.
        For iX = 1 To 3
            If (myX >= PictureBoxDensityResolve(iX).Left) And (myX <= PictureBoxDensityResolve(iX).Left + PictureBoxDensityResolve(iX).Width) _
                    And (myY >= PictureBoxDensityResolve(iX).Top) And (myY <= PictureBoxDensityResolve(iX).Top + PictureBoxDensityResolve(iX).Height) Then

                ' Among boxes containing the cursor, the one with the nearest edge wins; X and Y
                ' distances share a single minimum. Strict < keeps the earlier box on a tie.
                If Abs(myX - ((PictureBoxDensityResolve(iX).Left))) < iXmin Then          'left side is closest
                    iXmin = Abs(myX - (PictureBoxDensityResolve(iX).Left))
                    iDensityBoxIndex = iX
                End If
                If Abs(myX - ((PictureBoxDensityResolve(iX).Left + PictureBoxDensityResolve(iX).Width))) < iXmin Then          'right side is closest
                    iXmin = Abs(myX - (PictureBoxDensityResolve(iX).Left + PictureBoxDensityResolve(iX).Width))
                    iDensityBoxIndex = iX
                End If
                If Abs(myY - ((PictureBoxDensityResolve(iX).Top))) < iXmin Then          'top side is closest
                    iXmin = Abs(myY - (PictureBoxDensityResolve(iX).Top))
                    iDensityBoxIndex = iX
                End If
                If Abs(myY - ((PictureBoxDensityResolve(iX).Top + PictureBoxDensityResolve(iX).Height))) < iXmin Then          'bottom side is closest
                    iXmin = Abs(myY - (PictureBoxDensityResolve(iX).Top + PictureBoxDensityResolve(iX).Height))
                    iDensityBoxIndex = iX
                End If
                bBoxFound = True
            End If
        Next iX

        'change icons depending on position of cursor if within box.

        If bBoxFound = True Then

            ' Each branch skips the drag type already set, so the cursor is not reassigned while
            ' it stays in the same zone. If a box is narrower or shorter than twice
            ' iSegBoxCursorRange, zones overlap and the first matching branch wins.
            If (iSegBoxDragType <> 1) And (myX > (PictureBoxDensityResolve(iDensityBoxIndex).Left + iSegBoxCursorRange)) And _
                    (myX < (PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width - iSegBoxCursorRange)) And (myY > (PictureBoxDensityResolve(iDensityBoxIndex).Top + iSegBoxCursorRange)) And _
                    (myY < (PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height - iSegBoxCursorRange)) Then 'Inside box
                PictureBoxDensityMain.Cursor = Cursors.SizeAll                         'Move Box
                iSegBoxDragType = 1

            ElseIf (iSegBoxDragType <> 2) And (myX <= (PictureBoxDensityResolve(iDensityBoxIndex).Left + iSegBoxCursorRange)) And (myY > (PictureBoxDensityResolve(iDensityBoxIndex).Top + iSegBoxCursorRange)) And _
                    (myY < (PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height - iSegBoxCursorRange)) Then  'left border
                PictureBoxDensityMain.Cursor = Cursors.SizeWE                           'Left border
                iSegBoxDragType = 2

            ElseIf (iSegBoxDragType <> 3) And (myX >= (PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width - iSegBoxCursorRange)) And (myY > (PictureBoxDensityResolve(iDensityBoxIndex).Top + iSegBoxCursorRange)) And _
                    (myY < (PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height - iSegBoxCursorRange)) Then  'Right border
                PictureBoxDensityMain.Cursor = Cursors.SizeWE                   'Right border
                iSegBoxDragType = 3

            ElseIf (iSegBoxDragType <> 4) And (myX > (PictureBoxDensityResolve(iDensityBoxIndex).Left + iSegBoxCursorRange)) And _
                    (myX < (PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width - iSegBoxCursorRange)) And (myY <= PictureBoxDensityResolve(iDensityBoxIndex).Top + iSegBoxCursorRange) Then  'top border
                PictureBoxDensityMain.Cursor = Cursors.SizeNS                           'top border
                iSegBoxDragType = 4

            ElseIf (iSegBoxDragType <> 5) And (myX > (PictureBoxDensityResolve(iDensityBoxIndex).Left + iSegBoxCursorRange)) And _
                    (myX < (PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width - iSegBoxCursorRange)) And (myY >= PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height - iSegBoxCursorRange) Then 'Bottom border
                PictureBoxDensityMain.Cursor = Cursors.SizeNS                   'Bottom border
                iSegBoxDragType = 5

            ElseIf (iSegBoxDragType <> 6) And (myX <= (PictureBoxDensityResolve(iDensityBoxIndex).Left + iSegBoxCursorRange)) And (myY <= PictureBoxDensityResolve(iDensityBoxIndex).Top + iSegBoxCursorRange) Then  'Top Left Corner
                PictureBoxDensityMain.Cursor = Cursors.SizeNWSE                         'Top Left Corner
                iSegBoxDragType = 6

            ElseIf (iSegBoxDragType <> 7) And (myX <= (PictureBoxDensityResolve(iDensityBoxIndex).Left + iSegBoxCursorRange)) And (myY >= PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height - iSegBoxCursorRange) Then  'Bottom Left Corner
                PictureBoxDensityMain.Cursor = Cursors.SizeNESW                         'Bottom Left Corner
                iSegBoxDragType = 7

            ElseIf (iSegBoxDragType <> 8) And (myX >= PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width - iSegBoxCursorRange) And (myY <= (PictureBoxDensityResolve(iDensityBoxIndex).Top + iSegBoxCursorRange)) Then 'Top Right Corner
                PictureBoxDensityMain.Cursor = Cursors.SizeNESW                         'Top Right Corner
                iSegBoxDragType = 8

            ElseIf (iSegBoxDragType <> 9) And (myX >= PictureBoxDensityResolve(iDensityBoxIndex).Left + PictureBoxDensityResolve(iDensityBoxIndex).Width - iSegBoxCursorRange) And (myY >= PictureBoxDensityResolve(iDensityBoxIndex).Top + PictureBoxDensityResolve(iDensityBoxIndex).Height - iSegBoxCursorRange) Then 'Bottom Right Corner
                PictureBoxDensityMain.Cursor = Cursors.SizeNWSE                         'Bottom Right Corner
                iSegBoxDragType = 9
            End If
        End If
        ' Leaving every box drops the drag type to 0, so a following mouse down starts no drag.
        If (bBoxFound = False) And ((iSegBoxDragType <> 0) Or (PictureBoxDensityMain.Cursor = Cursors.Default)) Then
            PictureBoxDensityMain.Cursor = Cursors.Default            'No cursor
            iSegBoxDragType = 0
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
ErrorHandler:
        cLocation = "formGel: DSDensitySetResolveBoxIndex"
        GeneralErrorHandler()
    End Sub

End Class
