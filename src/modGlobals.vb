''' <summary>
''' Holds the program's shared state as public module-level fields: Integer, Single, Long, Boolean,
''' String and Color values grouped by name prefix, plus fixed-size arrays whose bounds come from
''' iXYMaxNum, iGelMaxNum or literal numbers. A Module's members are shared, so each field has
''' exactly one copy, and any code in the project can reach it by its bare name. A write from one
''' place is therefore seen by every reader at once. Fields without an initializer take their type's
''' default: 0, False, Nothing for String, or an empty Color. Every array is allocated once, when
''' the module is first initialized.
''' </summary>
Module modGlobals
''' <summary>
''' cProductKey starts as an empty string, but cProductName, cOSKey and cSampleDataType start as
''' Nothing. A VB = "" comparison treats the two alike, but calling a member such as Length on a
''' Nothing field throws NullReferenceException. lADSN is a 64-bit Long, unlike the Integer fields
''' around it.
''' </summary>
Public cProductName As String, cProductKey As String = "" : Public iBypass As Integer = 0 : Public bDemo As Boolean : Public cOSKey As String : Public lADSN As Long = 0 : Public cSampleDataType As String
Public iStartup As Integer = 0
''' <summary>
''' In VB.NET one As clause types every name in a comma list, so all five names here are String. The
''' same holds for each list below. No initializer is given, so each of these starts as Nothing.
''' </summary>
Public cSplashPage, cSavePage, cSetupPage, cMessagePage, cHelpPage As String
Public cLicenseType, cSerialNumber As String
Public iDownload, iShowLoop, iDownloadVar1, iDownloadVar2 As Integer
''' <summary>
''' Window position, size and state values start at 0 because no initializer is given. Any code that
''' reads them before they are assigned gets a zero-sized window at the origin.
''' </summary>
Public iStartupChoice, iWindowState, iWindowStateFormMain, iWindowStateFormXY, iWindowLeft, iWindowTop, iWindowWidth, iWindowHeight, iMarker, iLenName As Integer : Public cUserName As String
Public iGeneralNewVar4, iGeneralNewVar5, iGeneralNewVar6, iGeneralNewVar7, iGeneralNewVar8, iGeneralNewVar9, iGeneralNewVar10 As Integer
Public iXYScanModeType, iXYScanModeValue, iXYViewType, iXYColorType, iXYGrayScaleRange, iXYScaleType As Integer
Public iXYPointMethod, iXYLineSide As Integer
Public iXYLineDirection, iXYGridFilter, iXYGridFilterRange, iXYLineAlgorithm As Integer
Public iXYSpeed, iXYMultiLine, iXYCyclicMode, iXYCyclicReverse, iXYDashedMethod, iXYDashedVertWindow, iXYManualMethod, iXYManualSearchSize As Integer
Public iXYAutoIncrements, iXYAngleUnits, iXYCrosshairColor, iXYPointColor, iXYPointSize As Integer
Public iXYNewVar1, iXYNewVar2, iXYNewVar3, iXYNewVar4, iXYNewVar5, iXYNewVar6, iXYNewVar7, iXYNewVar8, iXYNewVar9, iXYNewVar10 As Integer
Public iGraphBackColor, iGraphPointColor, iGraphCursorColor, iGraphLineHighlightColor, iGraphPointSize, iGraphInsertMode As Integer
Public iGraphLineColor, iGraphLineSize, iGraphPointHighlightColor As Integer
Public iGraphNewVar4, iGraphNewVar5, iGraphNewVar6, iGraphNewVar7, iGraphNewVar8 As Integer
Public iGraphNewVar9, iGraphNewVar10, iGelScanMode, iGelNegative, iGelColorMode As Integer
Public iGelHSBRange, iGelBackCorrectionLane, iGelOptical As Integer
Public iGelScanDirection, iGelDrawMethodLane, iGelCloneLaneNumber, iGelCloneLaneHoriz, iGelLaneWidthMode As Integer
Public iGelSatCheck As Integer
Public iGelSequenceMode, iGelCloneSegColNumber, iGelCloneSegRowNumber, iGelCloneSegHoriz, iGelCloneSegVert As Integer
Public iGelCloneDotColNumber, iGelCloneDotRowNumber, iGelCloneDotHoriz, iGelCloneDotVert As Integer
Public iGelColumnPixelTotal, iGelColumnConcentration, iGelColumnYPosition, iGelColumnRelMobility, iGelColumnMolWeight As Integer
Public iGelColumnPixelTotalPct, iGelColumnSegSize, iGelColumnSegSizePct, iGelColumnMaximumPixel, iGelColumnAveragePixel As Integer
Public iGelLabelPositions, iGelCrosshairColor, iGelBoxColor, iGelProfileColor, iGelProfileColor2, iGelProfileColor3 As Integer
Public iGelSpeed, iGelViewType, iGelLineType, iGelBackCorrectionSegment, iGelBackCorrectionDotBlot, iGelDrawMethodSegment, iGelDrawMethodDotBlot, iGelDistanceUnit, iGelBoxColorHighlight As Integer
Public iGelNewVar9, iGelNewVar10, iWarningPerm1, iWarningPerm2, iWarningPerm3, iWarningPerm4, iWarningPerm5, iWarningPerm6, iWarningPerm7, iWarningPerm8, iWarningPerm9 As Integer
Public cCipher As String
''' <summary>
''' The explicit 0 matches the Integer default, so the value is the same either way.
''' </summary>
Public iCancelFlag As Integer = 0
Public bAnnualTempLicenseFlag As Boolean
Public cAnnualTempExpDate, cAnnualExpirationDate, cAnnualReferenceDate As String
''' <summary>
''' VB.NET rejects a single initializer shared by several names in one list. That is why each flag
''' carries its own As Integer = 0.
''' </summary>
Public iMessageSendFlag1 As Integer = 0, iMessageSendFlag2 As Integer = 0, iMessageSendFlag3 As Integer = 0, iMessageReturnFlag1 As Integer = 0, iMessageReturnFlag2 As Integer = 0
Public cXYNewVar1, cXYNewVar2, cXYNewVar3, cXYNewVar4, cXYNewVar5 As String
Public bSavePrompt As Boolean = False
Public cGraphNewVar1, cGraphNewVar2, cGraphNewVar3, cGraphNewVar4, cGraphNewVar5 As String
Public cGelNewVar1, cGelNewVar2, cGelNewVar3, cGelNewVar4, cGelNewVar5 As String
''' <summary>
''' Only iNumberFormat gets an initializer; iFilterIndexFlag starts at the default 0.
''' </summary>
Public iNumberFormat As Integer = 0, iFilterIndexFlag As Integer
Public bWritePriv As Boolean = False
Public cSystemDpiString As String
Public bSystemDpiFlag As Boolean = False
''' <summary>
''' Both DPI ratios start at 1 rather than the Single default of 0. Until they are reassigned,
''' multiplying by either leaves a value unscaled, and dividing by either does not give Infinity.
''' </summary>
Public sSystemDpiRatio As Single = 1
Public sSystemGridDpiRatio As Single = 1
Public cMessage, cLocation As String : Public bCDCheck As Boolean = False : Public iMessageButton As Integer = 0
''' <summary>
''' The ...Temp fields are separate variables from the fields they echo, such as iXYPointMethod.
''' Assigning one never changes the other.
''' </summary>
Public iClientFixedSingleWidth, iClientFixedSingleHeight, iXYPointMethodTemp, iXYLineSideTemp, iXYLineDirectionTemp, iXYLineAlgorithmTemp As Integer : Public iXYScaleTypeTemp As Integer
Public iXYImageColorType, iXYImageColorTypeTemp, iVariable As Integer : Public cInput As String : Public dTimeValue As Double : Public cTimeValue, cDigMode, cGraphMode, cGraphReturn As String
Public cDataType, cFileType, cFileType2 As String
Public iAxisSetupCount As Integer : Public iKKFlag As Integer : Public iFailedPass As Integer = 0
Public iWarningTemp1, iWarningTemp2, iWarningTemp3, iWarningTemp4, iWarningTemp5, iWarningTemp6, iWarningTemp7, iWarningTemp8, iWarningTemp9, iWarningTemp10, iWarningTemp11, iWarningTemp12, iWarningTemp13, iWarningTemp14, iWarningTemp15, iWarningTemp16, iWarningTemp17 As Integer
Public iImageWidth, iImageHeight, iPanelWidth, iPanelHeight, iIMWidth, iIMHeight, iIMWidthHalf, iIMHeightHalf, iCrosshairX, iCrosshairY, iTemp1, iTemp2, iTemp3 As Integer : Public iMarginWidth, iMarginHeight, iMarginHeightLower, iMarginHeightUpper, iMarginHeightGelResults, iClientVShift As Integer
Public cImageNameXY, cImageNameXYShort, cImageNameXYPath, cImageNameGel, cImageNameGelShort, cImageNameGelPath, cTempImageNameGel As String
Public imVX, imVY, iVSDum, iVSDum2, iVSDum3, iVSDumCount, imScaleLeft, imScaleTop, iZoomBoxFlag As Integer
Public cMainMessageValue1, cMainMessageValue2, cMainMessageValue3 As String : Public iXYResolution As Integer : Public sThetaRadians, sThetaDegrees As Single
Public iLineThickness, iDataLineThickness, iGridLineThickness, iEraserSizeW, iEraserSizeH, iFilterDataColor, iFilterGridColor, iFilterColorAvg As Integer : Public sXStep As Single
''' <summary>
''' Color here is the System.Drawing structure. Unassigned fields hold Color.Empty, which reports
''' IsEmpty as True and is not equal to Color.Black, even though both look dark.
''' </summary>
Public cForeColor, cBackColor, cRGBRaw, cRGBRawA As Color
Public iXPosColor, iYPosColor, iXPosColorGrid, iYPosColorGrid, iXPosXmin, iYPosXmin, iXPosXmax, iYPosXmax, iXPosYmin, iYPosYmin, iXPosYmax, iYPosYmax As Integer
Public sXValXmin, sXValXmax, sYValYmin, sYValYmax, sXValXminTemp, sXValXmaxTemp, sYValYminTemp, sYValYmaxTemp As Single
Public iXPosOrigin, iYPosOrigin, iXPosRTheta1, iYPosRTheta1, iXPosRTheta2, iYPosRTheta2 As Integer : Public sXValOrigin, sYValOrigin, sXValRTheta1, sYValRTheta1, sXValRTheta2, sYValRTheta2 As Single
Public iXPosULim, iYPosULim, iYPosULimDashed, iXPosLLim, iYPosLLim, iYPosLLimDashed, iXPosFlat, iYPosFlat, iXPosFlatGrid, iYPosFlatGrid, iXPosLLeft, iYPosLLeft, iXPosURight, iYPosURight As Integer
Public iXPosBegin, iYPosBegin, iXPosEnd, iYPosEnd, iXPosEnd1, iXPosEnd2, iXPosDivider, iYPosDivider As Integer
''' <summary>
''' Each pause-bar array is declared with an upper bound of 11, so it has 12 elements, indexed 0 to
''' 11. An index of 12 or more throws IndexOutOfRangeException.
''' </summary>
Public iPauseBarNum, iPauseBarHeight As Integer : Public iXPosPauseBar(11), iYPosPauseBar(11) As Integer
''' <summary>
''' sPolarVar(13) has 14 elements, indexed 0 to 13.
''' </summary>
Public sPolarVar(13) As Single : Public bSkipSub As Boolean = False
Public iRGB4, iRGB5, iRGB6, iRGB4A, iRGB5A, iRGB6A, iRGBDemoCheck, iHSB4, iHSB5, iHSB6, iHSB4A, iHSB5A, iHSB6A, iHSBVar1, iHSBVar2 As Integer : Public sGPA As Single
''' <summary>
''' iXYMaxNum is initialized before sXTT and sYTT because declarators run left to right. Each array
''' therefore gets an upper bound of 100000 + 1 = 100001, which is 100002 elements. If the arrays
''' were declared first, iXYMaxNum would still be 0 and each would have only 2 elements. Reassigning
''' iXYMaxNum later does not resize either array.
''' </summary>
Public iXYNum As Integer = 0, iXYNumOld As Integer = 0, iXYMaxNum As Integer = 100000 : Public sXTT(iXYMaxNum + 1), sYTT(iXYMaxNum + 1) As Single
'''''''''''''''
'main form vars
Public iXA, iYA, iTXA, iTYA, iTXA2, iTYA2, iTXA3, iTYA3, iXATemp, iYATemp, iYATemp2 As Integer : Public sTemp4, sTemp5, sTemp6 As Single
Public iXYBarOption1, iXYBarOption2, iXYBarOption3, iXYAccept As Integer : Public sXYBarValue1, sXYBarValue2, sXYBarValue3 As Single
'''''''''''''
'data graph form vars
Public iPassTotal1 As Integer = 0, iPassTotal2 As Integer = 0 : Public sGraphFileX(1001), sGraphFileY(1001) As Single
Public iGraphType As Integer : Public cSmoothChoice As String
Public iGraphDirectionX, iGraphDirectionY, iGraphScaleType As Integer
Public iGraphCursor As Integer
Public sGraphMessageValueX1, sGraphMessageValueX2, sGraphMessageValueY1, sGraphMessageValueY2, sGraphMessageValueStep As Single : Public iGraphMessageValueNum, iGraphMessageRounding As Integer
Public iGraphInterpolation, iGraphPriority, iGraphSmoothNumber, iGraphSmoothType, iGraphDerivativeType, iGraphLeastFit As Integer
'''''''''''''
'gel form vars
Public iGelNum As Integer = 0, iGelMaxNum As Integer = 2000
''' <summary>
''' The four box-edge arrays share one size, so a single index addresses matching left, right, top
''' and bottom entries.
''' </summary>
Public iGelBoxLeft(iGelMaxNum + 1), iGelBoxRight(iGelMaxNum + 1), iGelBoxTop(iGelMaxNum + 1), iGelBoxBottom(iGelMaxNum + 1) As Integer
Public iGelBoxDensityLeft(iGelMaxNum + 1), iGelBoxDensityRight(iGelMaxNum + 1), iGelBoxCloneColumn(iGelMaxNum + 1), iGelBoxCloneRow(iGelMaxNum + 1) As Integer
Public iTempGelBoxCloneColumn(iGelMaxNum + 1), iTempGelBoxCloneRow(iGelMaxNum + 1) As Integer
''' <summary>
''' Elements of cTempSegName start as Nothing, and those of bTempSegName start as False.
''' </summary>
Public cTempSegName(iGelMaxNum + 1) As String : Public bTempSegName(iGelMaxNum + 1) As Boolean
Public iTempGelBoxLeft(iGelMaxNum + 1), iTempGelBoxRight(iGelMaxNum + 1), iTempGelBoxTop(iGelMaxNum + 1), iTempGelBoxBottom(iGelMaxNum + 1) As Integer
Public iTempGelNum, iTempGelScanMode As Integer : Public bLoadPrevSegs As Boolean
Public cSequenceString As String
''' <summary>
''' cSegName and bSegName have the same bounds as the box arrays. sSegAvgBack and sSegAvgFore are
''' single values, not arrays.
''' </summary>
Public cSegName(iGelMaxNum + 1) As String : Public bSegName(iGelMaxNum + 1) As Boolean : Public sSegAvgBack, sSegAvgFore As Single
''' <summary>
''' Each per-segment Single array starts filled with 0 and has indices 0 to iGelMaxNum + 1, matching
''' the box arrays.
''' </summary>
Public sSegPixelTotalAdj(iGelMaxNum + 1), sSegPixelTotalNorm(iGelMaxNum + 1), sSegConcentration(iGelMaxNum + 1), sSegYPosition(iGelMaxNum + 1), sSegRelMobility(iGelMaxNum + 1), sSegMolWeight(iGelMaxNum + 1), sSegPixelTotalPct(iGelMaxNum + 1), sSegSize(iGelMaxNum + 1) As Single
Public sSegSizePct(iGelMaxNum + 1), sSegMaximumPixel(iGelMaxNum + 1), sSegAveragePixel(iGelMaxNum + 1), sSegPixelTotalRaw(iGelMaxNum + 1), sSegBackground(iGelMaxNum + 1) As Single
''' <summary>
''' The flag and peak-count arrays start as zeros, and bDensityStoredPeaks starts all False.
''' </summary>
Public iSegConcentrationFlag(iGelMaxNum + 1), iSegMolWeightFlag(iGelMaxNum + 1) As Integer : Public iDensityNumPeak(iGelMaxNum + 1) As Integer : Public bDensityStoredPeaks(iGelMaxNum + 1) As Boolean
Public iGelDemoImage As Integer = 0 : Public bNormalizeFlag As Boolean = False : Public bConvertToGrayFlag As Boolean = False : Public iXYDemoImage As Integer = 0
''' <summary>
''' cImagecodeString starts as "", not Nothing, so its Length is 0 before any assignment.
''' </summary>
Public iDemoRandom As Integer = 0 : Public iImagecodePart1 As Integer = 0, iImagecodePart2 As Integer = 0 : Public cImagecodeString As String = ""


Public sCalibrateLSQA, sCalibrateLSQB, sCalibrateLSQC As Single
Public iMWCalcMethod, iGelResolution As Integer
Public iGelImageColorMode, iGelImageColorModeTemp As Integer
Public iGelBackCorrection, iGelDrawMethod, iGelAutoFindMode As Integer
Public sGelAutoFindThresh As Single
Public iGelAutoFindPeakWidth, iGelProgressFlag, iGelPointColor As Integer
Public cGelModeText1, cGelModeText2, cGelModeText3, cGelModeText4 As String

''' <summary>
''' The annual date parts start at 0. No calendar day or month is 0, so a zero part differs from any
''' real date part.
''' </summary>
Public iAnnualExpirationDateDay, iAnnualExpirationDateMonth, iAnnualExpirationDateYear, iAnnualExpirationDateDayOfYear As Integer
Public iAnnualTempExpDateDay, iAnnualTempExpDateMonth, iAnnualTempExpDateYear, iAnnualTempExpDateDayOfYear As Integer
Public iAnnualReferenceDateDay, iAnnualReferenceDateMonth, iAnnualReferenceDateYear, iAnnualReferenceDateDayOfYear As Integer
Public bAnnualFlag As Boolean = False
Public bAnnualError As Boolean = False
''' <summary>
''' cAnnualStringMonth has 14 elements, indexed 0 to 13, each starting as Nothing.
''' iAnnualIntegerDayOfYear on the next line has the same bounds and starts as zeros.
''' </summary>
Public cAnnualStringMonth(13) As String
Public iAnnualIntegerDayOfYear(13) As Integer
End Module
