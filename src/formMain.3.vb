' Runs the main window's start-up sequence once it is first shown: it measures the window frame
' size, loads the saved settings the first time through, runs the licence, annual-date and demo
' checks, applies default values, and shows the splash pages and the start-up choice. LoadRegData
' copies every stored setting into shared fields, then restores the window geometry and runs the
' registration steps. Almost every step can set iMainExit to 1, and the callers test it after each
' call so that a failed check stops the rest of the sequence. Errors go to GeneralErrorHandler
' with cLocation naming the failing routine.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Drawing.Imaging

Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class formMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles the first Shown event. It relies on iStartup being 0 on entry so that settings load
    ''' and the first-run splash pages appear only once.
    ''' </summary>
    Private Sub formMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        On Error GoTo errorhandler
        Dim testWidth As Integer
        Dim testHeight As Integer
        Dim rez As System.Drawing.Size

        ' The short delay and DoEvents let pending window messages finish before formXYMessages is
        ' measured.
        MyDelay(100)
        Application.DoEvents()

        ' Frame size is outer size minus client size. For example, Width 316 and ClientSize.Width
        ' 300 give iClientFixedSingleWidth = 16.
        testWidth = formXYMessages.Width
        rez = formXYMessages.ClientSize

        iClientFixedSingleWidth = (testWidth - rez.Width)
        testHeight = formXYMessages.Height
        rez = formXYMessages.ClientSize
        iClientFixedSingleHeight = (testHeight - rez.Height)
        ' A negative difference means the measurement failed, so fixed fallbacks of 6 and 32 are
        ' used instead.
        If iClientFixedSingleWidth < 0 Then iClientFixedSingleWidth = 6
        If iClientFixedSingleHeight < 0 Then iClientFixedSingleHeight = 32

        ' Settings are read only on the first start-up pass. A failed load can set iMainExit,
        ' which ends the sequence at once.
        If iStartup = 0 Then
            LoadRegData()
            If iMainExit = 1 Then Exit Sub

            ' When the annual date test reports an error, the form gets default values and a menu
            ' refresh only. The splash pages and start-up choice are skipped.
            If bAnnualFlag = True Then
                TestAnnualDates()
                If bAnnualError = True Then
                    SetDefaultValues()
                    MainMenuCheck()
                    Exit Sub
                End If
            End If
        End If

        If iMainExit = 1 Then Exit Sub
        ' The disk serial number test runs only outside demo mode.
        If bDemo = False Then TestDiskSerialNumber()
        SetDefaultValues()
        ' Demo defaults are applied after the general defaults so that they replace any values
        ' both routines set.
        If bDemo = True Then SetDefaultDemoValues()

        MainMenuCheck()

        ' The first demo start shows the animated splash page. A non-demo first start shows the
        ' About page only when iMarker is 999 and iBypass is 0.
        If bDemo = True And iStartup = 0 Then
            cSplashPage = "DemoAnim"
            formSplash.ShowDialog()
            formSplash.Dispose()
            Application.DoEvents()
        Else
            If iStartup = 0 And iMarker = 999 And iBypass = 0 Then
                cSplashPage = "About"
                formSplash.ShowDialog()
                formSplash.Dispose()
                Application.DoEvents()
            End If
        End If

        ' Marks start-up as done, so a later Shown event skips the settings load and first-run
        ' splash pages.
        iStartup = 1

        If iMainExit = 1 Then Exit Sub
        ' The start-up dialog appears only when iStartupChoice is below 10. Values of 10 and above
        ' suppress it.
        If iStartupChoice < 10 Then ShowStartup()
        MainMenuCheck()

        CheckByPass()

        Exit Sub

errorhandler:

        cLocation = "formMain: formMain_Shown"
        GeneralErrorHandler()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Copies every stored user setting into the shared fields and rebuilds cUserName. Under the
    ''' marker and name test below, it also restores the window geometry and runs the network, CD,
    ''' password and registration steps. A failure while reading settings goes to BadStartupFile,
    ''' and a failure in the later steps closes the form.
    ''' </summary>
    Private Sub LoadRegData()

        On Error GoTo errorhandler
        Dim y As Integer

        TestRemoved()


        cLicenseType = My.Settings.s_cLicenseType
        cSerialNumber = My.Settings.s_cSerialNumber
        iDownload = My.Settings.s_iDownload
        ' An annual licence always forces iDownload to 3, whatever value was stored.
        If bAnnualFlag = True Then iDownload = 3
        iShowLoop = My.Settings.s_iShowLoop
        lADSN = My.Settings.s_lADSN
        iDownloadVar1 = My.Settings.s_iDownloadVar1
        iDownloadVar2 = My.Settings.s_iDownloadVar2

        iStartupChoice = My.Settings.s_iStartupChoice

        iWindowState = My.Settings.s_iWindowState
        iWindowLeft = My.Settings.s_iWindowLeft
        iWindowTop = My.Settings.s_iWindowTop
        iWindowWidth = My.Settings.s_iWindowWidth
        iWindowHeight = My.Settings.s_iWindowHeight

        iMarker = My.Settings.s_iMarker

        iLenName = My.Settings.s_iLenName
        cUserName = ""
        ' Builds the name from iLenName + 12 stored values at indexes 0 to iLenName + 11. Each
        ' character is Chr(stored value + its 1-based position), so index 0 is offset by 1 and
        ' index 1 by 2. A value outside Chr's range raises an error, which leads to
        ' BadStartupFile.
        For y = 1 To iLenName + 12
            cUserName = cUserName & Chr(CInt(My.Settings.s_iNameArray(y - 1)) + y)
        Next y

        iGeneralNewVar4 = My.Settings.s_iGeneralNewVar4
        iGeneralNewVar5 = My.Settings.s_iGeneralNewVar5
        iGeneralNewVar6 = My.Settings.s_iGeneralNewVar6
        iGeneralNewVar7 = My.Settings.s_iGeneralNewVar7
        iGeneralNewVar8 = My.Settings.s_iGeneralNewVar8
        iGeneralNewVar9 = My.Settings.s_iGeneralNewVar9
        iGeneralNewVar10 = My.Settings.s_iGeneralNewVar10

        iXYScanModeType = My.Settings.s_iXYScanModeType
        iXYScanModeValue = My.Settings.s_iXYScanModeValue
        iXYViewType = My.Settings.s_iXYViewType
        iXYColorType = My.Settings.s_iXYColorType
        iXYGrayScaleRange = My.Settings.s_iXYGrayScaleRange
        iXYScaleType = My.Settings.s_iXYScaleType
        iXYPointMethod = My.Settings.s_iXYPointMethod
        iXYLineSide = My.Settings.s_iXYLineSide
        iXYLineDirection = My.Settings.s_iXYLineDirection
        iXYGridFilter = My.Settings.s_iXYGridFilter
        iXYGridFilterRange = My.Settings.s_iXYGridFilterRange
        iXYLineAlgorithm = My.Settings.s_iXYLineAlgorithm
        iXYSpeed = My.Settings.s_iXYSpeed
        iXYMultiLine = My.Settings.s_iXYMultiLine
        iXYCyclicMode = My.Settings.s_iXYCyclicMode
        iXYCyclicReverse = My.Settings.s_iXYCyclicReverse
        iXYDashedMethod = My.Settings.s_iXYDashedMethod
        iXYDashedVertWindow = My.Settings.s_iXYDashedVertWindow
        iXYManualMethod = My.Settings.s_iXYManualMethod
        iXYManualSearchSize = My.Settings.s_iXYManualSearchSize
        iXYAutoIncrements = My.Settings.s_iXYAutoIncrements
        iXYAngleUnits = My.Settings.s_iXYAngleUnits
        iXYCrosshairColor = My.Settings.s_iXYCrosshairColor
        iXYPointColor = My.Settings.s_iXYPointColor
        iXYPointSize = My.Settings.s_iXYPointSize
        iXYNewVar1 = My.Settings.s_iXYNewVar1
        iXYNewVar2 = My.Settings.s_iXYNewVar2
        iXYNewVar3 = My.Settings.s_iXYNewVar3
        iXYNewVar4 = My.Settings.s_iXYNewVar4
        iXYNewVar5 = My.Settings.s_iXYNewVar5
        iXYNewVar6 = My.Settings.s_iXYNewVar6
        iXYNewVar7 = My.Settings.s_iXYNewVar7
        iXYNewVar8 = My.Settings.s_iXYNewVar8
        iXYNewVar9 = My.Settings.s_iXYNewVar9
        iXYNewVar10 = My.Settings.s_iXYNewVar10

        iGraphBackColor = My.Settings.s_iGraphBackColor
        iGraphPointColor = My.Settings.s_iGraphPointColor
        iGraphCursorColor = My.Settings.s_iGraphCursorColor
        iGraphLineHighlightColor = My.Settings.s_iGraphLineHighlightColor
        iGraphPointSize = My.Settings.s_iGraphPointSize
        iGraphInsertMode = My.Settings.s_iGraphInsertMode
        iGraphLineColor = My.Settings.s_iGraphLineColor
        iGraphLineSize = My.Settings.s_iGraphLineSize
        iGraphPointHighlightColor = My.Settings.s_iGraphPointHighlightColor
        iGraphNewVar4 = My.Settings.s_iGraphNewVar4
        iGraphNewVar5 = My.Settings.s_iGraphNewVar5
        iGraphNewVar6 = My.Settings.s_iGraphNewVar6
        iGraphNewVar7 = My.Settings.s_iGraphNewVar7
        iGraphNewVar8 = My.Settings.s_iGraphNewVar8
        iGraphNewVar9 = My.Settings.s_iGraphNewVar9
        iGraphNewVar10 = My.Settings.s_iGraphNewVar10

        iGelScanMode = My.Settings.s_iGelScanMode
        iGelNegative = My.Settings.s_iGelNegative
        iGelColorMode = My.Settings.s_iGelColorMode
        iGelHSBRange = My.Settings.s_iGelHSBRange
        iGelBackCorrectionLane = My.Settings.s_iGelBackCorrectionLane
        iGelOptical = My.Settings.s_iGelOptical
        iGelScanDirection = My.Settings.s_iGelScanDirection
        iGelDrawMethodLane = My.Settings.s_iGelDrawMethodLane
        iGelCloneLaneNumber = My.Settings.s_iGelCloneLaneNumber
        iGelCloneLaneHoriz = My.Settings.s_iGelCloneLaneHoriz
        iGelLaneWidthMode = My.Settings.s_iGelLaneWidth
        iGelSatCheck = My.Settings.s_iGelSatCheck
        iGelSequenceMode = My.Settings.s_iGelSequenceMode
        iGelCloneSegColNumber = My.Settings.s_iGelCloneSegColNumber
        iGelCloneSegRowNumber = My.Settings.s_iGelCloneSegRowNumber
        iGelCloneSegHoriz = My.Settings.s_iGelCloneSegHoriz
        iGelCloneSegVert = My.Settings.s_iGelCloneSegVert
        iGelCloneDotColNumber = My.Settings.s_iGelCloneDotColNumber
        iGelCloneDotRowNumber = My.Settings.s_iGelCloneDotRowNumber
        iGelCloneDotHoriz = My.Settings.s_iGelCloneDotHoriz
        iGelCloneDotVert = My.Settings.s_iGelCloneDotVert
        iGelColumnPixelTotal = My.Settings.s_iGelColumnPixelTotal
        iGelColumnConcentration = My.Settings.s_iGelColumnConcentration
        iGelColumnYPosition = My.Settings.s_iGelColumnYPosition
        iGelColumnRelMobility = My.Settings.s_iGelColumnRelMobility
        iGelColumnMolWeight = My.Settings.s_iGelColumnMolWeight
        iGelColumnPixelTotalPct = My.Settings.s_iGelColumnPixelTotalPct
        iGelColumnSegSize = My.Settings.s_iGelColumnSegSize
        iGelColumnSegSizePct = My.Settings.s_iGelColumnSegSizePct
        iGelColumnMaximumPixel = My.Settings.s_iGelColumnMaximumPixel
        iGelColumnAveragePixel = My.Settings.s_iGelColumnAveragePixel
        iGelLabelPositions = My.Settings.s_iGelLabelPositions
        iGelCrosshairColor = My.Settings.s_iGelCrosshairColor
        iGelBoxColor = My.Settings.s_iGelBoxColor
        iGelProfileColor = My.Settings.s_iGelProfileColor
        iGelProfileColor2 = My.Settings.s_iGelProfileColor2
        iGelProfileColor3 = My.Settings.s_iGelProfileColor3
        iGelSpeed = My.Settings.s_iGelSpeed
        iGelViewType = My.Settings.s_iGelViewType
        iGelLineType = My.Settings.s_iGelLineType
        iGelBackCorrectionSegment = My.Settings.s_iGelBackCorrectionSegment
        iGelBackCorrectionDotBlot = My.Settings.s_iGelBackCorrectionDotBlot
        iGelDrawMethodSegment = My.Settings.s_iGelDrawMethodSegment
        iGelDrawMethodDotBlot = My.Settings.s_iGelDrawMethodDotBlot
        iGelDistanceUnit = My.Settings.s_iGelDistanceUnit
        iGelBoxColorHighlight = My.Settings.s_iGelBoxColorHighlight
        iGelNewVar9 = My.Settings.s_iGelNewVar9
        iGelNewVar10 = My.Settings.s_iGelNewVar10

        iWarningPerm1 = My.Settings.s_iWarningPerm1
        iWarningPerm2 = My.Settings.s_iWarningPerm2
        iWarningPerm3 = My.Settings.s_iWarningPerm3
        iWarningPerm4 = My.Settings.s_iWarningPerm4
        iWarningPerm5 = My.Settings.s_iWarningPerm5
        iWarningPerm6 = My.Settings.s_iWarningPerm6
        iWarningPerm7 = My.Settings.s_iWarningPerm7
        iWarningPerm8 = My.Settings.s_iWarningPerm8
        iWarningPerm9 = My.Settings.s_iWarningPerm9

        cCipher = My.Settings.s_cCipher
        bAnnualTempLicenseFlag = My.Settings.s_bAnnualTempLicenseFlag
        cAnnualTempExpDate = My.Settings.s_cAnnualTempExpDate
        cAnnualExpirationDate = My.Settings.s_cAnnualExpirationDate
        cAnnualReferenceDate = My.Settings.s_cAnnualReferenceDate

        cXYNewVar1 = My.Settings.s_cXYNewVar1
        cXYNewVar2 = My.Settings.s_cXYNewVar2
        cXYNewVar3 = My.Settings.s_cXYNewVar3
        cXYNewVar4 = My.Settings.s_cXYNewVar4
        cXYNewVar5 = My.Settings.s_cXYNewVar5

        cGraphNewVar1 = My.Settings.s_cGraphNewVar1
        cGraphNewVar2 = My.Settings.s_cGraphNewVar2
        cGraphNewVar3 = My.Settings.s_cGraphNewVar3
        cGraphNewVar4 = My.Settings.s_cGraphNewVar4
        cGraphNewVar5 = My.Settings.s_cGraphNewVar5

        cGelNewVar1 = My.Settings.s_cGelNewVar1
        cGelNewVar2 = My.Settings.s_cGelNewVar2
        cGelNewVar3 = My.Settings.s_cGelNewVar3
        cGelNewVar4 = My.Settings.s_cGelNewVar4
        cGelNewVar5 = My.Settings.s_cGelNewVar5

        On Error GoTo 0

        ' From here on, errors go to errorhandler2 instead, which ends the program rather than
        ' reporting a settings file problem.
        On Error GoTo errorhandler2

        ' The remaining steps run only when iMarker is 999 and the first 15 characters of
        ' cUserName match the fixed text. Otherwise the method returns with only the settings
        ' loaded.
        If iMarker <> 999 Or Microsoft.VisualBasic.Left(cUserName, 15) <> "Example Company" Then Exit Sub

        ' Any non-zero stored value is normalised to 1 before the notice is shown.
        If iShowLoop <> 0 Then
            iShowLoop = 1
            MessageBox.Show("Showloop is ON...", "ShowLoop", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Me.Visible = False
        ' If all four stored values are zero (nothing saved yet), the window defaults to 125, 125,
        ' 800 by 600. The checks below then clamp position to at least 0 and size to at least 800
        ' by 600. For example, a left of -20 and a width of 640 become 0 and 800.
        If iWindowLeft = 0 And iWindowTop = 0 And iWindowWidth = 0 And iWindowHeight = 0 Then
            If iWindowLeft = 0 Then iWindowLeft = 125
            If iWindowTop = 0 Then iWindowTop = 125
            If iWindowWidth = 0 Then iWindowWidth = 800
            If iWindowHeight = 0 Then iWindowHeight = 600
        End If
        If iWindowLeft < 0 Then iWindowLeft = 0
        If iWindowTop < 0 Then iWindowTop = 0
        If iWindowWidth < 800 Then iWindowWidth = 800
        If iWindowHeight < 600 Then iWindowHeight = 600
        ' bSkipSub is True only while the saved geometry and state are applied, and it is cleared
        ' after DoEvents has processed the resulting messages.
        bSkipSub = True
        Me.Left = iWindowLeft
        Me.Top = iWindowTop
        Me.Width = iWindowWidth
        Me.Height = iWindowHeight
        ' Stored state 0, 1 and 2 map to Normal, Minimized and Maximized. Any other value leaves
        ' the state unchanged.
        If iWindowState = 0 Then WindowState = FormWindowState.Normal
        If iWindowState = 1 Then WindowState = FormWindowState.Minimized
        If iWindowState = 2 Then WindowState = FormWindowState.Maximized
        Me.Visible = True
        Application.DoEvents()
        bSkipSub = False

        CheckWindowSize()


        ' Demo mode stops here, so none of the network, CD or registration steps run.
        If bDemo = True Then Exit Sub
        TestNet()

        ' A name shorter than 16 characters means registration has not been completed. The CD test
        ' runs first, and the password prompt follows when that test did not pass or iDownload is
        ' 1.
        If Len(cUserName) < 16 And iMainExit = 0 Then TestCD()
        If Len(cUserName) < 16 And (bCDCheck = False Or iDownload = 1) And iMainExit = 0 Then EnterDLPassword()

        If Len(cUserName) < 16 And iMainExit = 0 Then

            ' The toolbar item is shown during registration only when bWritePriv is False, and it
            ' is hidden again after SaveRegData.
            If bWritePriv = False Then tbrMainWp.Visible = True

            cSplashPage = "Registration"
            formSplash.ShowDialog()
            formSplash.Dispose()
            Application.DoEvents()
            If iMainExit = 1 Then Exit Sub
            ' Registration results are saved right after the dialog. A serial number still equal
            ' to the literal "SN" triggers the settings message.
            SaveRegData()
            If My.Settings.s_cSerialNumber = "SN" Then ShowSettingsMessage()

            tbrMainWp.Visible = False

            ' The registration card page appears only for iDownload values 0 and 2.
            If iDownload = 0 Or iDownload = 2 Then
                cSplashPage = "RegCard"
                formSplash.ShowDialog()
                formSplash.Dispose()
                Application.DoEvents()
            End If

            ' When iNumberFormat is 1, the user is told that decimal values use commas.
            If iNumberFormat = 1 Then
                cMessage = "Your computer system is set to an International Number Format, where decimal values are represented by commas rather than periods. Therefore, the data saving, loading, and entry functions will generally require the comma style format." & vbCrLf & vbCrLf
                cMessage = cMessage & "Example:" & vbCrLf & vbCrLf
                cMessage = cMessage & "PI = 3,1415926  | International  ','  Format (selected)" & vbCrLf
                cMessage = cMessage & "PI = 3.1415926  | Standard  '.'  Format"
                MessageBox.Show(cMessage, "International Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' Sets the start-up flag here as well, because registration completes the first run.
            iStartup = 1

            If iMainExit = 1 Then Exit Sub
            MainMenuCheck()

        End If

        Exit Sub

' Failures while reading or decoding settings are reported as a bad settings file, which also
' closes the form.
errorhandler:

        cLocation = "formMain: LoadRegData"
        GeneralErrorHandler()
        BadStartupFile()
        Exit Sub

' Failures after the settings load set iMainExit and close the main form, so the caller's exit
' checks stop the start-up sequence.
errorhandler2:

        cLocation = "formMain: LoadRegData General Error"
        GeneralErrorHandler()
        iMainExit = 1
        Me.Close()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Shows the settings error message, sets iMainExit to 1 and closes the main form. Callers
    ''' detect the failure through iMainExit.
    ''' </summary>
    Private Sub BadStartupFile()
        On Error GoTo errorhandler

        cMessage = "Error loading user settings!" & vbCrLf & vbCrLf & "Contact Customer Support for further assistance:" & vbCrLf & vbCrLf
        cMessage = cMessage & "SymeRix, Inc." & vbCrLf
        cMessage = cMessage & "Tel: 1-555-010-0199 (U.S.A)" & vbCrLf
        cMessage = cMessage & "E-mail: support@vendor.example"

        MessageBox.Show(cMessage, "Program Registration Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        iMainExit = 1
        Me.Close()

        Exit Sub

errorhandler:

        cLocation = "formMain: BadStartupFile"
        GeneralErrorHandler()
        Exit Sub

    End Sub


    ''' <summary>
    ''' Shows the start-up splash page, then acts on iStartupChoice as the dialog left it. Values 1
    ''' and 11 open each product's first action, and 2 and 12 its second. The menu handlers are
    ''' called directly with a Nothing sender and empty arguments.
    ''' </summary>
    Private Sub ShowStartup()
        On Error GoTo errorhandler

        cSplashPage = "Startup"
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()
        ' For the "XY" product, choice 1 opens graph digitising and choice 2 loads a file. For
        ' "Gel", choice 1 opens gel analysis and choice 2 opens graph digitising. Any other key or
        ' choice does nothing.
        If cProductKey = "XY" Then
            If iStartupChoice = 1 Or iStartupChoice = 11 Then mnuMainDigitizeGraph_Click(Nothing, System.EventArgs.Empty)
            If iStartupChoice = 2 Or iStartupChoice = 12 Then mnuMainLoad_Click(Nothing, System.EventArgs.Empty)
        End If
        If cProductKey = "Gel" Then
            If iStartupChoice = 1 Or iStartupChoice = 11 Then mnuMainAnalyzeGel_Click(Nothing, System.EventArgs.Empty)
            If iStartupChoice = 2 Or iStartupChoice = 12 Then mnuMainDigitizeGraph_Click(Nothing, System.EventArgs.Empty)
        End If


        Exit Sub

errorhandler:

        cLocation = "formMain: ShowStartup"
        GeneralErrorHandler()
        Exit Sub

    End Sub
End Class
