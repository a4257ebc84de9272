' Computes where the tutorial's Show Me drag on the XY form begins and ends, and which formXY icon
' it moves. The shared begin/end fields and IconSender are cleared first. The routine then returns
' early unless the XY scan mode, colour type, grid filter, scale type and angle units match the
' values expected for the chosen demo image. cTutorialAction selects both the icon and a fixed
' point on that sample image. The begin point comes from the icon's position and hot spot; the end
' point is the image point scaled to the panel and offset by the pixel shift fields.
Partial Public Class formFloating

    ''' <summary>
    ''' Finds where the Show Me drag of the current tutorial step starts (the icon's hot spot) and
    ''' ends (the step's place on the sample image), both in panel pixels, and which icon moves.
    ''' Zero end points mean the mode or settings differ from the sample image's defaults.
    ''' </summary>
    Private Sub FindTutorialActionLocationsXY()
        ' Any runtime error jumps to ErrorHandler, which records the location text and calls the
        ' shared handler; fields set before the error keep their values.
        On Error GoTo ErrorHandler

        Dim iImageX As Integer = 0
        Dim iImageY As Integer = 0

        ' Reset first so that each early Exit Sub below leaves zero coordinates and no icon, never
        ' values left from an earlier step.
        iTutorialBeginX = 0
        iTutorialEndX = 0
        iTutorialBeginY = 0
        iTutorialEndY = 0
        IconSender = Nothing

        'if different than default values then exit sub (the values DSShowMeAll requires)
        If (iXYDemoImage = 1 Or iXYDemoImage = 2 Or iXYDemoImage = 3) And iXYScanModeValue <> 1 Then Exit Sub
        If iXYDemoImage = 4 And iXYScanModeValue <> 2 Then Exit Sub
        If iXYDemoImage = 5 And iXYScanModeValue <> 9 Then Exit Sub
        If (iXYDemoImage = 1 Or iXYDemoImage = 4) And iXYColorType <> 1 Then Exit Sub
        If (iXYDemoImage = 2 Or iXYDemoImage = 5) And iXYColorType <> 2 Then Exit Sub
        If iXYDemoImage = 3 And iXYColorType <> 3 Then Exit Sub
        ' Image 2 is the only one that expects grid filter 2; every other image expects filter 1.
        If (iXYDemoImage <> 2 And iXYGridFilter <> 1) Or (iXYDemoImage = 2 And iXYGridFilter <> 2) Then Exit Sub
        If iXYScaleType <> 1 Or iXYAngleUnits <> 1 Then Exit Sub

        'set demo icon and its place on the sample image (as MoveSetupIconActionXY stores it)
        If cTutorialAction = "Color" Then IconSender = formXY.IconColor
        ' An action name that matches none of these leaves IconSender as Nothing, which ends the
        ' routine at the check below.
        If cTutorialAction = "Data" Then IconSender = formXY.IconData
        If cTutorialAction = "Grid" Then IconSender = formXY.IconGrid
        If cTutorialAction = "Xmin" Then IconSender = formXY.IconXmin
        If cTutorialAction = "Xmax" Then IconSender = formXY.IconXmax
        If cTutorialAction = "Ymin" Then IconSender = formXY.IconYmin
        If cTutorialAction = "Ymax" Then IconSender = formXY.IconYmax
        If cTutorialAction = "ULim" Then IconSender = formXY.IconULim
        If cTutorialAction = "LLim" Then IconSender = formXY.IconLLim
        If cTutorialAction = "Flat" Then IconSender = formXY.IconFlat
        If cTutorialAction = "Begin" Then IconSender = formXY.IconBegin
        If cTutorialAction = "End" Then IconSender = formXY.IconEnd

        ' Each image lists only the actions it has a place for; an unlisted action, such as Data
        ' on image 1, keeps iImageX and iImageY at 0 and so yields no drag.
        If iXYDemoImage = 1 Then
            If cTutorialAction = "Color" Then iImageX = 494 : iImageY = 1192
            If cTutorialAction = "Xmin" Then iImageX = 250 : iImageY = 1295
            If cTutorialAction = "Xmax" Then iImageX = 1663 : iImageY = 1293
            If cTutorialAction = "Ymin" Then iImageX = 162 : iImageY = 1295
            If cTutorialAction = "Ymax" Then iImageX = 158 : iImageY = 121
            If cTutorialAction = "ULim" Then iImageX = 935 : iImageY = 677
            If cTutorialAction = "LLim" Then iImageX = 1141 : iImageY = 1289
            If cTutorialAction = "Flat" Then iImageX = 1221 : iImageY = 1220
            If cTutorialAction = "Begin" Then iImageX = 250 : iImageY = 1258
            If cTutorialAction = "End" Then iImageX = 1705 : iImageY = 1258
        End If
        ' Image 2 is the only image with Data and Grid places, and it has no Color place.
        If iXYDemoImage = 2 Then
            If cTutorialAction = "Data" Then iImageX = 341 : iImageY = 915
            If cTutorialAction = "Grid" Then iImageX = 373 : iImageY = 678
            If cTutorialAction = "Xmin" Then iImageX = 190 : iImageY = 1084
            If cTutorialAction = "Xmax" Then iImageX = 1942 : iImageY = 1084
            If cTutorialAction = "Ymin" Then iImageX = 123 : iImageY = 1081
            If cTutorialAction = "Ymax" Then iImageX = 151 : iImageY = 272
            If cTutorialAction = "ULim" Then iImageX = 1569 : iImageY = 275
            If cTutorialAction = "LLim" Then iImageX = 1393 : iImageY = 1063
            If cTutorialAction = "Flat" Then iImageX = 1101 : iImageY = 996
            If cTutorialAction = "Begin" Then iImageX = 196 : iImageY = 984
            If cTutorialAction = "End" Then iImageX = 1971 : iImageY = 1000
        End If
        If iXYDemoImage = 3 Then
            If cTutorialAction = "Color" Then iImageX = 524 : iImageY = 869
            If cTutorialAction = "Xmin" Then iImageX = 92 : iImageY = 1088
            If cTutorialAction = "Xmax" Then iImageX = 1365 : iImageY = 1088
            If cTutorialAction = "Ymin" Then iImageX = 63 : iImageY = 1085
            If cTutorialAction = "Ymax" Then iImageX = 63 : iImageY = 210
            If cTutorialAction = "ULim" Then iImageX = 928 : iImageY = 75
            If cTutorialAction = "LLim" Then iImageX = 784 : iImageY = 1083
            If cTutorialAction = "Flat" Then iImageX = 194 : iImageY = 995
            If cTutorialAction = "Begin" Then iImageX = 72 : iImageY = 1051
            If cTutorialAction = "End" Then iImageX = 1370 : iImageY = 1030
        End If
        If iXYDemoImage = 4 Then
            If cTutorialAction = "Color" Then iImageX = 231 : iImageY = 372
            If cTutorialAction = "Xmin" Then iImageX = 112 : iImageY = 922
            If cTutorialAction = "Xmax" Then iImageX = 1712 : iImageY = 922
            If cTutorialAction = "Ymin" Then iImageX = 112 : iImageY = 922
            If cTutorialAction = "Ymax" Then iImageX = 112 : iImageY = 92
            If cTutorialAction = "ULim" Then iImageX = 1609 : iImageY = 177
            If cTutorialAction = "LLim" Then iImageX = 1052 : iImageY = 906
            If cTutorialAction = "Flat" Then iImageX = 424 : iImageY = 194
            If cTutorialAction = "Begin" Then iImageX = 116 : iImageY = 551
            If cTutorialAction = "End" Then iImageX = 1708 : iImageY = 227
        End If
        ' Image 5 has only the four axis points, so any other action gives zero end points.
        If iXYDemoImage = 5 Then
            If cTutorialAction = "Xmin" Then iImageX = 51 : iImageY = 514
            If cTutorialAction = "Xmax" Then iImageX = 891 : iImageY = 514
            If cTutorialAction = "Ymin" Then iImageX = 53 : iImageY = 514
            If cTutorialAction = "Ymax" Then iImageX = 53 : iImageY = 54
        End If

        'exit sub if this step has no place on the sample image
        If IconSender Is Nothing Or (iImageX = 0 And iImageY = 0) Then Exit Sub

        ' The drag starts at the icon's hot spot; the pointer holds the icon at its middle.
        IconPointHotSpot = formXY.PBIconHotSpot(IconSender)
        ' IconPointMouseShift is the offset from the hot spot to the icon's centre; a 32 by 32
        ' icon with hot spot (4, 28) gives (16 - 4, 16 - 28) = (12, -12).
        IconPointMouseShift = New Point(CInt(IconSender.Width / 2) - IconPointHotSpot.X, CInt(IconSender.Height / 2) - IconPointHotSpot.Y)
        ' The begin point is the icon's Left/Top plus its hot spot, in the coordinates of the
        ' icon's container.
        iTutorialBeginX = IconSender.Left + IconPointHotSpot.X
        iTutorialBeginY = IconSender.Top + IconPointHotSpot.Y

        ' Image pixels are scaled to panel pixels as the icons are drawn, then shifted.
        If iPanelWidth = iImageWidth Then
            iTutorialEndX = iImageX + iShiftPixelX
        Else
            ' Int truncates the scaled value; for example, image X 1663 on a 2000-pixel-wide image
            ' shown in a 1000-pixel panel gives Int(831.5) = 831, before iShiftPixelX is added.
            iTutorialEndX = CInt(Int(iImageX / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If
        If iPanelHeight = iImageHeight Then
            iTutorialEndY = iImageY + iShiftPixelY
        Else
            iTutorialEndY = CInt(Int(iImageY / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If

        ' Keeps the normal path from falling through into ErrorHandler.
        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: FindTutorialActionLocationsXY"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

End Class
