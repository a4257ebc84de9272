' Saves, captures and defaults the form's user preferences. CheckWindowSize copies the live window
' state and bounds into form fields. SaveRegData copies those fields and many other preference
' fields into My.Settings and saves them. SetDefaultValues gives any preference still at zero a
' starting value, and SetDefaultDemoValues overwrites a few of the same fields unconditionally.
' All four share state only through fields of the partial formMain class, so SaveRegData writes
' whatever those fields last held.
Imports DTI.ImageMan

Partial Public Class formMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each preference field into its My.Settings property and calls Save once at the end.
    ''' Any runtime error jumps straight to ErrorHandler, so Save is skipped and nothing is written
    ''' to disk, although the assignments already made stay in memory.
    ''' </summary>
    Private Sub SaveRegData()
        On Error GoTo ErrorHandler

        My.Settings.s_cLicenseType = cLicenseType
        My.Settings.s_cSerialNumber = cSerialNumber
        My.Settings.s_iDownload = iDownload
        My.Settings.s_iShowLoop = iShowLoop
        My.Settings.s_lADSN = lADSN
        My.Settings.s_iDownloadVar1 = iDownloadVar1
        My.Settings.s_iDownloadVar2 = iDownloadVar2
        My.Settings.s_iStartupChoice = iStartupChoice
        My.Settings.s_iWindowState = iWindowState
        My.Settings.s_iWindowLeft = iWindowLeft
        My.Settings.s_iWindowTop = iWindowTop
        My.Settings.s_iWindowWidth = iWindowWidth
        My.Settings.s_iWindowHeight = iWindowHeight
        My.Settings.s_iMarker = iMarker
        ' Stores the name length minus 12, not the length itself: a 5-character name writes -7,
        ' and an empty name writes -12.
        My.Settings.s_iLenName = Len(cUserName) - 12
        ' Each character is written as the decimal text of its character code minus its 1-based
        ' position, into a zero-based slot. For "Ab", 'A' (65) gives "64" in slot 0 and 'b' (98)
        ' gives "96" in slot 1. Slots past the current length keep their old values, and an empty
        ' name writes none. If the name has more characters than s_iNameArray has slots, the write
        ' fails and ErrorHandler runs before Save.
        For x As Integer = 1 To Len(cUserName)
            My.Settings.s_iNameArray(x - 1) = CStr(Asc(Mid(cUserName, x, 1)) - x)
        Next
        My.Settings.s_iGeneralNewVar4 = iGeneralNewVar4
        My.Settings.s_iGeneralNewVar5 = iGeneralNewVar5
        My.Settings.s_iGeneralNewVar6 = iGeneralNewVar6
        My.Settings.s_iGeneralNewVar7 = iGeneralNewVar7
        My.Settings.s_iGeneralNewVar8 = iGeneralNewVar8
        My.Settings.s_iGeneralNewVar9 = iGeneralNewVar9
        My.Settings.s_iGeneralNewVar10 = iGeneralNewVar10

        My.Settings.s_iXYScanModeType = iXYScanModeType
        My.Settings.s_iXYScanModeValue = iXYScanModeValue
        My.Settings.s_iXYViewType = iXYViewType
        My.Settings.s_iXYColorType = iXYColorType
        My.Settings.s_iXYGrayScaleRange = iXYGrayScaleRange
        My.Settings.s_iXYScaleType = iXYScaleType
        My.Settings.s_iXYPointMethod = iXYPointMethod
        My.Settings.s_iXYLineSide = iXYLineSide
        My.Settings.s_iXYLineDirection = iXYLineDirection
        My.Settings.s_iXYGridFilter = iXYGridFilter
        My.Settings.s_iXYGridFilterRange = iXYGridFilterRange
        My.Settings.s_iXYLineAlgorithm = iXYLineAlgorithm
        My.Settings.s_iXYSpeed = iXYSpeed
        My.Settings.s_iXYMultiLine = iXYMultiLine
        My.Settings.s_iXYCyclicMode = iXYCyclicMode
        My.Settings.s_iXYCyclicReverse = iXYCyclicReverse
        My.Settings.s_iXYDashedMethod = iXYDashedMethod
        My.Settings.s_iXYDashedVertWindow = iXYDashedVertWindow
        My.Settings.s_iXYManualMethod = iXYManualMethod
        My.Settings.s_iXYManualSearchSize = iXYManualSearchSize
        My.Settings.s_iXYAutoIncrements = iXYAutoIncrements
        My.Settings.s_iXYAngleUnits = iXYAngleUnits
        My.Settings.s_iXYCrosshairColor = iXYCrosshairColor
        My.Settings.s_iXYPointColor = iXYPointColor
        My.Settings.s_iXYPointSize = iXYPointSize
        My.Settings.s_iXYNewVar1 = iXYNewVar1
        My.Settings.s_iXYNewVar2 = iXYNewVar2
        My.Settings.s_iXYNewVar3 = iXYNewVar3
        My.Settings.s_iXYNewVar4 = iXYNewVar4
        My.Settings.s_iXYNewVar5 = iXYNewVar5
        My.Settings.s_iXYNewVar6 = iXYNewVar6
        My.Settings.s_iXYNewVar7 = iXYNewVar7
        My.Settings.s_iXYNewVar8 = iXYNewVar8
        My.Settings.s_iXYNewVar9 = iXYNewVar9
        My.Settings.s_iXYNewVar10 = iXYNewVar10

        My.Settings.s_iGraphBackColor = iGraphBackColor
        My.Settings.s_iGraphPointColor = iGraphPointColor
        My.Settings.s_iGraphCursorColor = iGraphCursorColor
        My.Settings.s_iGraphLineHighlightColor = iGraphLineHighlightColor
        My.Settings.s_iGraphPointSize = iGraphPointSize
        My.Settings.s_iGraphInsertMode = iGraphInsertMode
        My.Settings.s_iGraphLineColor = iGraphLineColor
        My.Settings.s_iGraphLineSize = iGraphLineSize
        My.Settings.s_iGraphPointHighlightColor = iGraphPointHighlightColor
        My.Settings.s_iGraphNewVar4 = iGraphNewVar4
        My.Settings.s_iGraphNewVar5 = iGraphNewVar5
        My.Settings.s_iGraphNewVar6 = iGraphNewVar6
        My.Settings.s_iGraphNewVar7 = iGraphNewVar7
        My.Settings.s_iGraphNewVar8 = iGraphNewVar8
        My.Settings.s_iGraphNewVar9 = iGraphNewVar9
        My.Settings.s_iGraphNewVar10 = iGraphNewVar10

        My.Settings.s_iGelScanMode = iGelScanMode
        My.Settings.s_iGelNegative = iGelNegative
        My.Settings.s_iGelColorMode = iGelColorMode
        My.Settings.s_iGelHSBRange = iGelHSBRange
        My.Settings.s_iGelBackCorrectionLane = iGelBackCorrectionLane
        My.Settings.s_iGelOptical = iGelOptical
        My.Settings.s_iGelScanDirection = iGelScanDirection
        My.Settings.s_iGelDrawMethodLane = iGelDrawMethodLane
        My.Settings.s_iGelCloneLaneNumber = iGelCloneLaneNumber
        My.Settings.s_iGelCloneLaneHoriz = iGelCloneLaneHoriz
        ' The setting named s_iGelLaneWidth is fed from iGelLaneWidthMode, so the two names do not
        ' match when searching.
        My.Settings.s_iGelLaneWidth = iGelLaneWidthMode
        My.Settings.s_iGelSatCheck = iGelSatCheck
        My.Settings.s_iGelSequenceMode = iGelSequenceMode
        My.Settings.s_iGelCloneSegColNumber = iGelCloneSegColNumber
        My.Settings.s_iGelCloneSegRowNumber = iGelCloneSegRowNumber
        My.Settings.s_iGelCloneSegHoriz = iGelCloneSegHoriz
        My.Settings.s_iGelCloneSegVert = iGelCloneSegVert
        My.Settings.s_iGelCloneDotColNumber = iGelCloneDotColNumber
        My.Settings.s_iGelCloneDotRowNumber = iGelCloneDotRowNumber
        My.Settings.s_iGelCloneDotHoriz = iGelCloneDotHoriz
        My.Settings.s_iGelCloneDotVert = iGelCloneDotVert
        My.Settings.s_iGelColumnPixelTotal = iGelColumnPixelTotal
        My.Settings.s_iGelColumnConcentration = iGelColumnConcentration
        My.Settings.s_iGelColumnYPosition = iGelColumnYPosition
        My.Settings.s_iGelColumnRelMobility = iGelColumnRelMobility
        My.Settings.s_iGelColumnMolWeight = iGelColumnMolWeight
        My.Settings.s_iGelColumnPixelTotalPct = iGelColumnPixelTotalPct
        My.Settings.s_iGelColumnSegSize = iGelColumnSegSize
        My.Settings.s_iGelColumnSegSizePct = iGelColumnSegSizePct
        My.Settings.s_iGelColumnMaximumPixel = iGelColumnMaximumPixel
        My.Settings.s_iGelColumnAveragePixel = iGelColumnAveragePixel
        My.Settings.s_iGelLabelPositions = iGelLabelPositions
        My.Settings.s_iGelCrosshairColor = iGelCrosshairColor
        My.Settings.s_iGelBoxColor = iGelBoxColor
        My.Settings.s_iGelProfileColor = iGelProfileColor
        My.Settings.s_iGelProfileColor2 = iGelProfileColor2
        My.Settings.s_iGelProfileColor3 = iGelProfileColor3
        My.Settings.s_iGelSpeed = iGelSpeed
        My.Settings.s_iGelViewType = iGelViewType
        My.Settings.s_iGelLineType = iGelLineType
        My.Settings.s_iGelBackCorrectionSegment = iGelBackCorrectionSegment
        My.Settings.s_iGelBackCorrectionDotBlot = iGelBackCorrectionDotBlot
        My.Settings.s_iGelDrawMethodSegment = iGelDrawMethodSegment
        My.Settings.s_iGelDrawMethodDotBlot = iGelDrawMethodDotBlot
        My.Settings.s_iGelDistanceUnit = iGelDistanceUnit
        My.Settings.s_iGelBoxColorHighlight = iGelBoxColorHighlight
        My.Settings.s_iGelNewVar9 = iGelNewVar9
        My.Settings.s_iGelNewVar10 = iGelNewVar10

        My.Settings.s_iWarningPerm1 = iWarningPerm1
        My.Settings.s_iWarningPerm2 = iWarningPerm2
        My.Settings.s_iWarningPerm3 = iWarningPerm3
        My.Settings.s_iWarningPerm4 = iWarningPerm4
        My.Settings.s_iWarningPerm5 = iWarningPerm5
        My.Settings.s_iWarningPerm6 = iWarningPerm6
        My.Settings.s_iWarningPerm7 = iWarningPerm7
        My.Settings.s_iWarningPerm8 = iWarningPerm8
        My.Settings.s_iWarningPerm9 = iWarningPerm9

        My.Settings.s_cCipher = cCipher
        My.Settings.s_bAnnualTempLicenseFlag = bAnnualTempLicenseFlag
        My.Settings.s_cAnnualTempExpDate = cAnnualTempExpDate
        My.Settings.s_cAnnualExpirationDate = cAnnualExpirationDate
        My.Settings.s_cAnnualReferenceDate = cAnnualReferenceDate

        My.Settings.s_cXYNewVar1 = cXYNewVar1
        My.Settings.s_cXYNewVar2 = cXYNewVar2
        My.Settings.s_cXYNewVar3 = cXYNewVar3
        My.Settings.s_cXYNewVar4 = cXYNewVar4
        My.Settings.s_cXYNewVar5 = cXYNewVar5

        My.Settings.s_cGraphNewVar1 = cGraphNewVar1
        My.Settings.s_cGraphNewVar2 = cGraphNewVar2
        My.Settings.s_cGraphNewVar3 = cGraphNewVar3
        My.Settings.s_cGraphNewVar4 = cGraphNewVar4
        My.Settings.s_cGraphNewVar5 = cGraphNewVar5

        My.Settings.s_cGelNewVar1 = cGelNewVar1
        My.Settings.s_cGelNewVar2 = cGelNewVar2
        My.Settings.s_cGelNewVar3 = cGelNewVar3
        My.Settings.s_cGelNewVar4 = cGelNewVar4
        My.Settings.s_cGelNewVar5 = cGelNewVar5

        ' Reached only if every assignment above succeeded; all in-memory setting values are
        ' written together here.
        My.Settings.Save()
        Exit Sub

' Runs for any runtime error above, and cLocation becomes the title of the message box shown
' below.
ErrorHandler:
        cLocation = "formMain: SaveRegData"
        If Err.Number <> 0 Then
            ' Reads the value already in My.Settings, which holds cSerialNumber if the failure
            ' came after that assignment near the top. A stored "SN" routes to ShowSettingsMessage
            ' instead of the fixed support message.
            If My.Settings.s_cSerialNumber = "SN" Then
                ShowSettingsMessage()
            Else
                cMessage = "Unable to Save Program Settings!" & vbCrLf & vbCrLf & _
                           "Contact Customer Support for further assistance:" & vbCrLf & vbCrLf & _
                           "SymeRix, Inc." & vbCrLf & "Tel: 1-555-010-0000 (U.S.A)" & vbCrLf & _
                           "E-mail: info@symerix.com"

                MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            ' Clears the error so its number does not remain in Err after this routine returns.
            Err.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Captures the form's current state for SaveRegData to persist. It returns without touching
    ''' any field while bSkipSub is True or iStartup is not 1.
    ''' </summary>
    Private Sub CheckWindowSize()
        On Error GoTo ErrorHandler
        If bSkipSub = True Then Exit Sub

        If iStartup = 1 Then
            ' WindowState can only be Normal, Minimized or Maximized, so exactly one test matches
            ' and iWindowState always becomes 0, 1 or 2.
            If Me.WindowState = FormWindowState.Normal Then iWindowState = 0
            If Me.WindowState = FormWindowState.Minimized Then iWindowState = 1
            If Me.WindowState = FormWindowState.Maximized Then iWindowState = 2
            ' Bounds are taken only in the Normal state, so a minimized or maximized form keeps
            ' the last normal position and size. For example, a form maximized after sitting at
            ' 100,100 with size 800 by 600 still saves 100,100 and 800 by 600.
            If Me.WindowState = FormWindowState.Normal Then
                iWindowLeft = Me.Left
                iWindowTop = Me.Top
                iWindowWidth = Me.Width
                iWindowHeight = Me.Height
            End If
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formMain: CheckWindowSize"
        ' Errors here are reported through GeneralErrorHandler, with cLocation naming this
        ' routine.
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Treats zero in each field as not yet set and replaces it with a starting value, leaving
    ''' every nonzero value as it is. Calling it after settings are loaded fills only the gaps, and
    ''' a second call changes nothing.
    ''' </summary>
    Private Sub SetDefaultValues()
        On Error GoTo ErrorHandler

        'xy prefs
        If iXYResolution = 0 Then iXYResolution = 1
        If iEraserSizeW = 0 Then iEraserSizeW = 25
        If iEraserSizeH = 0 Then iEraserSizeH = 25
        If iXYScanModeType = 0 Then iXYScanModeType = 1
        If iXYScanModeValue = 0 Then iXYScanModeValue = 1
        If iXYViewType = 0 Then iXYViewType = 1
        If iXYColorType = 0 Then iXYColorType = 1
        ' Range and size fields such as this one default to 25, while most mode and type fields
        ' default to 1.
        If iXYGrayScaleRange = 0 Then iXYGrayScaleRange = 25
        If iXYScaleType = 0 Then iXYScaleType = 1
        If iXYPointMethod = 0 Then iXYPointMethod = 1
        If iXYLineSide = 0 Then iXYLineSide = 1
        If iXYLineDirection = 0 Then iXYLineDirection = 1
        If iXYGridFilter = 0 Then iXYGridFilter = 1
        If iXYGridFilterRange = 0 Then iXYGridFilterRange = 25
        If iXYLineAlgorithm = 0 Then iXYLineAlgorithm = 1
        ' XY speed starts at 2, not 1, and SetDefaultDemoValues sets the same value.
        If iXYSpeed = 0 Then iXYSpeed = 2
        If iXYMultiLine = 0 Then iXYMultiLine = 1
        If iXYCyclicMode = 0 Then iXYCyclicMode = 1
        If iXYCyclicReverse = 0 Then iXYCyclicReverse = 1
        If iXYDashedMethod = 0 Then iXYDashedMethod = 1
        If iXYDashedVertWindow = 0 Then iXYDashedVertWindow = 25
        If iXYManualMethod = 0 Then iXYManualMethod = 1
        If iXYManualSearchSize = 0 Then iXYManualSearchSize = 25
        If iXYAutoIncrements = 0 Then iXYAutoIncrements = 1
        If iXYAngleUnits = 0 Then iXYAngleUnits = 1
        ' Crosshair colour, point colour and point size are defaulted together and only when all
        ' three are zero. If iXYPointColor is 5 and the other two are 0, none of them changes, so
        ' a zero chosen alongside a nonzero value survives.
        If iXYCrosshairColor = 0 And iXYPointColor = 0 And iXYPointSize = 0 Then
            iXYCrosshairColor = 12
            iXYPointColor = 12
            iXYPointSize = 3
        End If

        'graph prefs
        If iGraphType = 0 Then iGraphType = 1
        If iGraphCursor = 0 Then iGraphCursor = 1
        If iGraphDirectionX = 0 Then iGraphDirectionX = 1
        If iGraphDirectionY = 0 Then iGraphDirectionY = 1
        If iGraphInsertMode = 0 Then iGraphInsertMode = 1
        ' The same all-or-nothing rule covers these eight graph display values: any one nonzero
        ' value blocks defaulting of all eight.
        If iGraphBackColor = 0 And iGraphPointColor = 0 And iGraphLineColor = 0 And iGraphCursorColor = 0 And iGraphPointHighlightColor = 0 And iGraphLineHighlightColor = 0 And iGraphPointSize = 0 And iGraphLineSize = 0 Then
            iGraphBackColor = 1
            iGraphPointColor = 15
            iGraphLineColor = 8
            iGraphCursorColor = 12
            iGraphPointHighlightColor = 12
            iGraphLineHighlightColor = 13
            iGraphPointSize = 3
            iGraphLineSize = 1
        End If
        If iGraphInterpolation = 0 Then iGraphInterpolation = 1
        If iGraphPriority = 0 Then iGraphPriority = 1
        ' Smoothing and derivative types start at 2, unlike the other graph modes here, which
        ' start at 1.
        If iGraphSmoothType = 0 Then iGraphSmoothType = 2
        If iGraphDerivativeType = 0 Then iGraphDerivativeType = 2
        If iGraphLeastFit = 0 Then iGraphLeastFit = 1

        'gel prefs
        If iGelScanMode = 0 Then iGelScanMode = 1
        If iGelNegative = 0 Then iGelNegative = 1
        If iGelViewType = 0 Then iGelViewType = 1
        If iGelLineType = 0 Then iGelLineType = 1
        ' Gel colour mode and the segment and dot-blot background corrections default to 2, while
        ' lane background correction defaults to 1.
        If iGelColorMode = 0 Then iGelColorMode = 2
        If iGelHSBRange = 0 Then iGelHSBRange = 25
        If iGelBackCorrection = 0 Then iGelBackCorrection = 1
        If iGelBackCorrectionLane = 0 Then iGelBackCorrectionLane = 1
        If iGelBackCorrectionSegment = 0 Then iGelBackCorrectionSegment = 2
        If iGelBackCorrectionDotBlot = 0 Then iGelBackCorrectionDotBlot = 2
        If iGelOptical = 0 Then iGelOptical = 1
        If iGelScanDirection = 0 Then iGelScanDirection = 1
        If iGelDrawMethod = 0 Then iGelDrawMethod = 1
        If iGelDrawMethodLane = 0 Then iGelDrawMethodLane = 1
        If iGelDrawMethodSegment = 0 Then iGelDrawMethodSegment = 1
        If iGelDrawMethodDotBlot = 0 Then iGelDrawMethodDotBlot = 2
        ' Lane cloning starts at 4 lanes with a Horiz value of 100. The segment and dot-blot clone
        ' settings below follow with 4 by 1 and 4 by 4 column and row counts.
        If iGelCloneLaneNumber = 0 Then iGelCloneLaneNumber = 4
        If iGelCloneLaneHoriz = 0 Then iGelCloneLaneHoriz = 100
        If iGelLaneWidthMode = 0 Then iGelLaneWidthMode = 1
        If iGelSatCheck = 0 Then iGelSatCheck = 1
        If iGelSequenceMode = 0 Then iGelSequenceMode = 1
        If iGelCloneSegColNumber = 0 Then iGelCloneSegColNumber = 4
        If iGelCloneSegRowNumber = 0 Then iGelCloneSegRowNumber = 1
        If iGelCloneSegHoriz = 0 Then iGelCloneSegHoriz = 100
        If iGelCloneSegVert = 0 Then iGelCloneSegVert = 100
        If iGelCloneDotColNumber = 0 Then iGelCloneDotColNumber = 4
        If iGelCloneDotRowNumber = 0 Then iGelCloneDotRowNumber = 4
        If iGelCloneDotHoriz = 0 Then iGelCloneDotHoriz = 100
        If iGelCloneDotVert = 0 Then iGelCloneDotVert = 100
        ' Six gel colours are defaulted as one group, only when every one of them is zero, in the
        ' same way as the XY and graph colour groups.
        If iGelCrosshairColor = 0 And _
            iGelBoxColor = 0 And iGelBoxColorHighlight = 0 And _
            iGelProfileColor = 0 And iGelProfileColor2 = 0 And iGelProfileColor3 = 0 Then
            iGelCrosshairColor = 12
            iGelBoxColor = 12
            iGelBoxColorHighlight = 4
            iGelProfileColor = 12
            iGelProfileColor2 = 13
            iGelProfileColor3 = 9
        End If
        If iGelSpeed = 0 Then iGelSpeed = 1
        If iGelResolution = 0 Then iGelResolution = 1
        If iGelLabelPositions = 0 Then iGelLabelPositions = 1
        If iMWCalcMethod = 0 Then iMWCalcMethod = 1
        If iGelDistanceUnit = 0 Then iGelDistanceUnit = 1

        Exit Sub

ErrorHandler:
        cLocation = "formMain: SetDefaultValues"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Overwrites four fields with no zero check and no error handler. If it runs before
    ''' SetDefaultValues while the XY colours are zero, iXYPointSize is already 2, the XY group test
    ''' fails, and both XY colours stay 0. If it runs after, it replaces defaults, for example
    ''' iGelSpeed 1 becomes 2 and iXYPointSize 3 becomes 2.
    ''' </summary>
    Private Sub SetDefaultDemoValues()
        iXYSpeed = 2
        iXYPointSize = 2
        iGelSpeed = 2
        iStartupChoice = 1
    End Sub

End Class
