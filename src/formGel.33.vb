' Fits calibration lines for a gel's boxes and shows them: concentration against adjusted Pixel
' Total, a transformed molecular weight against Y position or relative mobility, and a quadratic
' intensity correction. The routines share per-box arrays indexed 1 to iGelNum and the fitted
' slope and intercept fields. Each fit fills in the non-standard boxes and writes their column in
' GridGelResults. DSRelativeMobility recomputes relative mobility before the molecular weight fit,
' because that fit's x comes from sSegRelMobility once both positions are set. DSCalibrationFitted
' treats a slope and intercept that are both 0 as no line, and each fit clears both to 0 before it
' starts.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    '###############################################################
    ' *** Concentration calibration ***
    '###############################################################
    ''' <summary>
    ''' Least-squares line Concentration = sConcentrationFXM * Pixel Total + sConcentrationFXB
    ''' through the boxes given a concentration (iSegConcentrationFlag = 1), and the other boxes'
    ''' concentrations from it. With fewer than two standards (or all at one Pixel Total) the
    ''' others stay 0.
    ''' </summary>
    Private Sub DSConcentrationLSQ()
        ' Any runtime error jumps to ErrorHandler, which records this routine's name in cLocation
        ' and passes control to GeneralErrorHandler.
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim iPoints As Integer
        Dim dSumX As Double
        Dim dSumY As Double
        Dim dSumXX As Double
        Dim dSumXY As Double
        Dim dDen As Double
        Dim dM As Double
        Dim bFit As Boolean

        ' Only standards enter the sums. For example, standards at Pixel Totals 100 and 300 with
        ' concentrations 1 and 3 give n 2, SumX 400, SumY 4, SumXX 100000 and SumXY 1000.
        iPoints = 0
        For i = 1 To iGelNum
            If iSegConcentrationFlag(i) = 1 Then
                iPoints = iPoints + 1
                dSumX = dSumX + sSegPixelTotalAdj(i)
                dSumY = dSumY + sSegConcentration(i)
                ' CDbl is applied to the first factor so the product is formed in Double.
                dSumXX = dSumXX + CDbl(sSegPixelTotalAdj(i)) * sSegPixelTotalAdj(i)
                dSumXY = dSumXY + CDbl(sSegPixelTotalAdj(i)) * sSegConcentration(i)
            End If
        Next i

        ' Cleared first, so a failed fit leaves both at 0, which DSCalibrationFitted reads as no
        ' line.
        sConcentrationFXM = 0
        sConcentrationFXB = 0
        ' n·ΣX² − (ΣX)² equals n times the sum of squared deviations from the mean X. It is 0 when
        ' there are no points or all X are equal. In the example, 2·100000 − 400² = 40000.
        dDen = iPoints * dSumXX - dSumX * dSumX
        bFit = (iPoints >= 2 And dDen <> 0)
        If bFit Then
            ' Example: (2·1000 − 400·4) / 40000 = 0.01.
            dM = (iPoints * dSumXY - dSumX * dSumY) / dDen
            sConcentrationFXM = dM
            ' The intercept makes the line pass through the mean point. Example: (4 − 0.01·400) /
            ' 2 = 0, so concentration is 0.01 × Pixel Total.
            sConcentrationFXB = (dSumY - dM * dSumX) / iPoints
        End If

        ' Standards keep their entered values; only the other boxes are overwritten, and they get
        ' 0 when there is no fit.
        For i = 1 To iGelNum
            If iSegConcentrationFlag(i) <> 1 Then
                sSegConcentration(i) = 0
                If bFit Then sSegConcentration(i) = sConcentrationFXM * sSegPixelTotalAdj(i) + sConcentrationFXB
                ' Boxes are numbered from 1 but grid rows from 0. A box without a grid row is
                ' skipped.
                If GridGelResults.RowCount >= i Then GridGelResults.Item(iResultsColumnConcentration, i - 1).Value = sSegConcentration(i).ToString("G")
            End If
        Next i

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSConcentrationLSQ"
        GeneralErrorHandler()
    End Sub

    '###############################################################
    ' *** Molecular weight calibration ***
    '###############################################################
    ''' <summary>
    ''' Least-squares line T(MW) = sMolecularWeightFXM * x + sMolecularWeightFXB through the boxes
    ''' given a molecular weight (iSegMolWeightFlag = 1), and the other boxes' molecular weights
    ''' from it. x is the relative mobility once its start and tracking dye are set, otherwise the
    ''' Y position. T is, by iMWCalcMethod: 1 Log(MW), 2 MW, 3 1/Log(MW), 4 1/MW.
    ''' </summary>
    Private Sub DSMolecularWeightLSQ()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim iPoints As Integer
        Dim dX As Double
        Dim dT As Double
        Dim dSumX As Double
        Dim dSumY As Double
        Dim dSumXX As Double
        Dim dSumXY As Double
        Dim dDen As Double
        Dim dM As Double
        Dim bFit As Boolean

        iPoints = 0
        For i = 1 To iGelNum
            ' A standard whose MW has no T (0 or less, or 1 under method 3) stays out of the sums.
            ' Its flag is still 1, so the second loop leaves it unchanged.
            If iSegMolWeightFlag(i) = 1 And DSMolecularWeightT(sSegMolWeight(i), dT) Then
                dX = DSMolecularWeightX(i)
                iPoints = iPoints + 1
                dSumX = dSumX + dX
                dSumY = dSumY + dT
                dSumXX = dSumXX + dX * dX
                dSumXY = dSumXY + dX * dT
            End If
        Next i

        sMolecularWeightFXM = 0
        sMolecularWeightFXB = 0
        ' Worked case, method 1: MW 100 at x 0.2 and MW 10 at x 0.6 give T 2 and 1, SumX 0.8, SumY
        ' 3, SumXX 0.4, SumXY 1.0, Den 2·0.4 − 0.64 = 0.16.
        dDen = iPoints * dSumXX - dSumX * dSumX
        bFit = (iPoints >= 2 And dDen <> 0)
        If bFit Then
            ' Example: (2·1.0 − 0.8·3) / 0.16 = −2.5. The intercept below is (3 + 2.5·0.8) / 2 =
            ' 2.5.
            dM = (iPoints * dSumXY - dSumX * dSumY) / dDen
            sMolecularWeightFXM = dM
            sMolecularWeightFXB = (dSumY - dM * dSumX) / iPoints
        End If

        For i = 1 To iGelNum
            If iSegMolWeightFlag(i) <> 1 Then
                sSegMolWeight(i) = 0
                ' The fitted T is mapped back to MW. In the example, a box at x 0.4 gets T = −1 +
                ' 2.5 = 1.5, and MW = 10^1.5, about 31.6.
                If bFit Then sSegMolWeight(i) = DSMolecularWeightFromT(CDbl(sMolecularWeightFXM) * DSMolecularWeightX(i) + sMolecularWeightFXB)
                If GridGelResults.RowCount >= i Then GridGelResults.Item(iResultsColumnMolWeight, i - 1).Value = sSegMolWeight(i).ToString("G")
            End If
        Next i

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSMolecularWeightLSQ"
        GeneralErrorHandler()
    End Sub

    ''' <summary>True when the relative mobility start and tracking dye positions are set.</summary>
    Private Function DSRelativeMobilitySet() As Boolean
        ' A reset (both 0) gives False. A tracking position at or before the start also counts as
        ' unset.
        Return iRelMobilityVar2 > iRelMobilityVar1
    End Function

    ''' <summary>Box i's position on the molecular weight curve.</summary>
    Private Function DSMolecularWeightX(ByVal i As Integer) As Double
        ' The molecular weight fit and its plot use relative mobility when it is available.
        ' Changing the positions therefore moves every box's x and changes the fit.
        If DSRelativeMobilitySet() Then Return sSegRelMobility(i)
        Return sSegYPosition(i)
    End Function

    ''' <summary>The fitted value T(MW) for iMWCalcMethod; False when MW has none.</summary>
    Private Function DSMolecularWeightT(ByVal sMW As Single, ByRef dT As Double) As Boolean
        dT = 0
        ' MW of 0 or less has no T under any method. Methods 2 and 4 also treat it as no value.
        If sMW <= 0 Then Return False
        Select Case iMWCalcMethod
            Case 2
                dT = sMW
            Case 3
                ' Log10(1) is 0, so 1 / Log10(1) would divide by zero.
                If sMW = 1 Then Return False
                dT = 1 / Log10(sMW)
            Case 4
                dT = 1 / sMW
            ' Method 1 and any other value use Log10.
            Case Else
                dT = Log10(sMW)
        End Select
        Return True
    End Function

    ''' <summary>The molecular weight whose T is dT (0 where there is none).</summary>
    Private Function DSMolecularWeightFromT(ByVal dT As Double) As Single
        ' Undoes DSMolecularWeightT. For example, method 3 with dT 0.5 gives 10^(1/0.5) = 100, and
        ' method 4 with dT 0.02 gives 50. The Double result is narrowed to Single on return.
        Select Case iMWCalcMethod
            Case 2
                Return dT
            Case 3
                ' A T of 0 has no MW under methods 3 and 4, so 0 is returned instead of dividing
                ' by zero.
                If dT = 0 Then Return 0
                Return 10 ^ (1 / dT)
            Case 4
                If dT = 0 Then Return 0
                Return 1 / dT
            Case Else
                Return 10 ^ dT
        End Select
    End Function

    '###############################################################
    ' *** Relative mobility ***
    '###############################################################
    ''' <summary>
    ''' Asks for the relative mobility start and tracking dye Y positions (the
    ''' "GelRelativeMobility" page of formGelMessages, which shows them as lines on the gel) and
    ''' recalculates the relative mobilities and molecular weights.
    ''' </summary>
    Private Sub DSRelativeMobility()
        On Error GoTo ErrorHandler

        ' The current positions go to the dialog in the send flags. Return flag 2 is preset to the
        ' current tracking position, and the new positions are read back from return flags 1 and 2
        ' after the dialog closes.
        iMessageSendFlag1 = iRelMobilityVar1
        iMessageSendFlag2 = iRelMobilityVar2
        iMessageSendFlag3 = iShiftPixelY
        iMessageReturnFlag2 = iRelMobilityVar2

        ' The form is sized to the panel plus the fixed-single border sizes and 4 pixels.
        formGelMessages.PanelGelRelativeMobility.Size = New Size(323, 160)
        formGelMessages.Width = formGelMessages.PanelGelRelativeMobility.Width + iClientFixedSingleWidth + 4
        formGelMessages.Height = formGelMessages.PanelGelRelativeMobility.Height + iClientFixedSingleHeight + 4
        formGelMessages.PanelGelRelativeMobility.Left = 3
        formGelMessages.PanelGelRelativeMobility.Top = 3
        cMessagePage = "GelRelativeMobility"
        formGelMessages.ShowDialog()
        ' The dialog is disposed once it returns. Application.DoEvents lets pending window
        ' messages run before the redraw.
        formGelMessages.Dispose()
        Application.DoEvents()

        iRelMobilityVar1 = iMessageReturnFlag1
        iRelMobilityVar2 = iMessageReturnFlag2
        ' Reset (both 0) takes the lines away.
        If iRelMobilityVar1 = 0 And iRelMobilityVar2 = 0 Then
            LineShapeRelMobYStart.Visible = False
            LineShapeRelMobYTracking.Visible = False
        End If

        ' The order matters: relative mobilities first, because the molecular weight fit reads
        ' them as x; then the grid and the gel picture are redrawn from the new values.
        DSRelativeMobilityLSQ()
        DSMolecularWeightLSQ()
        DrawResultsGridAll()
        PBDrawMain()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSRelativeMobility"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Each box's relative mobility, (Y position - start) / (tracking dye - start); 0 until both
    ''' positions are set.
    ''' </summary>
    Private Sub DSRelativeMobilityLSQ()
        On Error GoTo ErrorHandler

        Dim i As Integer

        ' Every box is recalculated and set to 0 while the positions are unset. Example: start
        ' 100, tracking dye 500 and Y position 300 give (300 − 100) / 400 = 0.5.
        For i = 1 To iGelNum
            sSegRelMobility(i) = 0
            If DSRelativeMobilitySet() Then sSegRelMobility(i) = (sSegYPosition(i) - iRelMobilityVar1) / (iRelMobilityVar2 - iRelMobilityVar1)
            If GridGelResults.RowCount >= i Then
                ' After a reset the 0 is shown in "G" form. Otherwise four decimals are shown,
                ' including the 0s of a half-set pair.
                If iRelMobilityVar1 = 0 And iRelMobilityVar2 = 0 Then
                    GridGelResults.Item(iResultsColumnRelMobility, i - 1).Value = sSegRelMobility(i).ToString("G")
                Else
                    GridGelResults.Item(iResultsColumnRelMobility, i - 1).Value = sSegRelMobility(i).ToString("0.0000")
                End If
            End If
        Next i

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSRelativeMobilityLSQ"
        GeneralErrorHandler()
    End Sub

    '###############################################################
    ' *** Intensity calibration ***
    '###############################################################
    ''' <summary>
    ''' Least-squares fit y = A + Bx + Cx² (sCalibrateLSQA/B/C) of the calibration regions
    ''' (sCalibPixelX measured, sCalibPixelY wanted). Background calibration (mode 5) also keeps
    ''' full scale where it is (rgbMax to rgbMax), so its background region stretches the low end
    ''' to 0. Three or more points give the quadratic, two a straight line.
    ''' </summary>
    Private Sub DSPixelCalibrationLSQ()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim iPoints As Integer
        ' Points are stored from index 1: one per calibration region, plus one in mode 5.
        Dim dX(27) As Double
        Dim dY(27) As Double
        Dim dS0 As Double, dS1 As Double, dS2 As Double, dS3 As Double, dS4 As Double
        Dim dT0 As Double, dT1 As Double, dT2 As Double
        Dim dDen As Double

        iPoints = 0
        For i = 1 To iCalibPixelN
            iPoints = iPoints + 1
            dX(iPoints) = sCalibPixelX(i)
            dY(iPoints) = sCalibPixelY(i)
        Next i
        ' The added point (rgbMax, rgbMax) keeps full scale fixed while the region points move the
        ' low end.
        If iGelBackCorrection = 5 Then
            iPoints = iPoints + 1
            dX(iPoints) = rgbMax
            dY(iPoints) = rgbMax
        End If
        ' With fewer than two points, the previous A, B and C stay as they were.
        If iPoints < 2 Then Exit Sub

        ' S_k is the sum of x^k and T_k the sum of x^k·y. These fill the normal equations of the
        ' quadratic fit.
        For i = 1 To iPoints
            dS0 = dS0 + 1
            dS1 = dS1 + dX(i)
            dS2 = dS2 + dX(i) ^ 2
            dS3 = dS3 + dX(i) ^ 3
            dS4 = dS4 + dX(i) ^ 4
            dT0 = dT0 + dY(i)
            dT1 = dT1 + dX(i) * dY(i)
            dT2 = dT2 + dX(i) ^ 2 * dY(i)
        Next i

        ' Normal equations solved by Cramer's rule.
        If iPoints >= 3 Then
            ' The matrix is [S0 S1 S2; S1 S2 S3; S2 S3 S4]. Each coefficient's numerator replaces
            ' that coefficient's column with T0, T1, T2. A singular matrix, such as three points
            ' with only two distinct x, falls through to the straight line.
            dDen = DSDet3(dS0, dS1, dS2, dS1, dS2, dS3, dS2, dS3, dS4)
            If dDen <> 0 Then
                sCalibrateLSQA = DSDet3(dT0, dS1, dS2, dT1, dS2, dS3, dT2, dS3, dS4) / dDen
                sCalibrateLSQB = DSDet3(dS0, dT0, dS2, dS1, dT1, dS3, dS2, dT2, dS4) / dDen
                sCalibrateLSQC = DSDet3(dS0, dS1, dT0, dS1, dS2, dT1, dS2, dS3, dT2) / dDen
                Exit Sub
            End If
        End If
        ' Straight line from the same sums. Points (10, 0) and (110, 100) give Den 2·12200 − 120²
        ' = 10000, A = (100·12200 − 120·11000) / 10000 = −10 and B = 1, so y = x − 10.
        dDen = dS0 * dS2 - dS1 * dS1
        ' All x equal gives no line, and the previous coefficients are kept.
        If dDen = 0 Then Exit Sub
        sCalibrateLSQA = (dT0 * dS2 - dS1 * dT1) / dDen
        sCalibrateLSQB = (dS0 * dT1 - dS1 * dT0) / dDen
        sCalibrateLSQC = 0

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSPixelCalibrationLSQ"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' 3×3 determinant, expanded along the first row; arguments are given row by row.
    ''' </summary>
    Private Function DSDet3(ByVal a11 As Double, ByVal a12 As Double, ByVal a13 As Double, ByVal a21 As Double, ByVal a22 As Double, ByVal a23 As Double, ByVal a31 As Double, ByVal a32 As Double, ByVal a33 As Double) As Double
        Return a11 * (a22 * a33 - a23 * a32) - a12 * (a21 * a33 - a23 * a31) + a13 * (a21 * a32 - a22 * a31)
    End Function

    '###############################################################
    ' *** Concentration and molecular weight curves ***
    '###############################################################
    ''' <summary>
    ''' Box i's point on the curve of iGelCalibrationCurveFlag (1 concentration against Pixel
    ''' Total, 2 T(MW) against Y position or relative mobility); False when it has none.
    ''' </summary>
    Private Function DSCalibrationPoint(ByVal i As Integer, ByRef sX As Single, ByRef sY As Single) As Boolean
        Dim dT As Double

        ' On the concentration curve, a non-standard box counts once a line exists, since its
        ' concentration was computed from that line. Any other flag value is treated as the
        ' molecular weight curve.
        If iGelCalibrationCurveFlag = 1 Then
            sX = sSegPixelTotalAdj(i)
            sY = sSegConcentration(i)
            Return iSegConcentrationFlag(i) = 1 Or DSCalibrationFitted()
        End If
        sX = DSMolecularWeightX(i)
        If iSegMolWeightFlag(i) = 1 Then
            If Not DSMolecularWeightT(sSegMolWeight(i), dT) Then Return False
            sY = dT
            Return True
        End If
        ' A non-standard box is placed on the fitted line at its x, so it always lies exactly on
        ' the drawn line.
        sY = sMolecularWeightFXM * sX + sMolecularWeightFXB
        Return DSCalibrationFitted()
    End Function

    ''' <summary>True when the shown curve has a fitted line (two or more standards).</summary>
    Private Function DSCalibrationFitted() As Boolean
        ' This relies on the LSQ routines leaving both values at 0 when no line could be fitted.
        If iGelCalibrationCurveFlag = 1 Then Return sConcentrationFXM <> 0 Or sConcentrationFXB <> 0
        Return sMolecularWeightFXM <> 0 Or sMolecularWeightFXB <> 0
    End Function

    ''' <summary>
    ''' Sets the plot area and the ranges of the shown calibration curve: its boxes' points and
    ''' the fitted line across them.
    ''' </summary>
    Private Sub DSCalibrationMinMax()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim bFirst As Boolean
        Dim sX As Single
        Dim sY As Single

        ' The plot area is the picture's client area less a margin on each side, kept at least 1
        ' pixel wide and high.
        iDensityGraphWidth = PictureBoxDensityMain.ClientSize.Width - 2 * iDensityGraphMarginX
        iDensityGraphHeight = PictureBoxDensityMain.ClientSize.Height - 2 * iDensityGraphMarginY
        If iDensityGraphWidth < 1 Then iDensityGraphWidth = 1
        If iDensityGraphHeight < 1 Then iDensityGraphHeight = 1

        ' The 0 to 1 defaults remain only when no box has a point. bFirst makes the first point
        ' replace all four limits.
        bFirst = True
        sGelXmin = 0
        sGelXmax = 1
        sGelYmin = 0
        sGelYmax = 1
        For i = 1 To iGelNum
            If DSCalibrationPoint(i, sX, sY) Then
                If bFirst Or sX < sGelXmin Then sGelXmin = sX
                If bFirst Or sX > sGelXmax Then sGelXmax = sX
                If bFirst Or sY < sGelYmin Then sGelYmin = sY
                If bFirst Or sY > sGelYmax Then sGelYmax = sY
                bFirst = False
            End If
        Next i
        ' A straight line reaches its highest and lowest values at the ends of the x range, so
        ' checking those two ends is enough to keep the whole line in view.
        If DSCalibrationFitted() And Not bFirst Then
            sY = DSCalibrationLineY(sGelXmin)
            If sY < sGelYmin Then sGelYmin = sY
            If sY > sGelYmax Then sGelYmax = sY
            sY = DSCalibrationLineY(sGelXmax)
            If sY < sGelYmin Then sGelYmin = sY
            If sY > sGelYmax Then sGelYmax = sY
        End If
        ' A single point, or points that all share one value, would leave a zero span; a width of
        ' 1 is used instead.
        If sGelXmax <= sGelXmin Then sGelXmax = sGelXmin + 1
        If sGelYmax <= sGelYmin Then sGelYmax = sGelYmin + 1
        ' 5% more on each side keeps the end points clear of the frame.
        sGelXdif = sGelXmax - sGelXmin
        sGelYdif = sGelYmax - sGelYmin
        sGelXmin = sGelXmin - 0.05 * sGelXdif
        sGelXmax = sGelXmax + 0.05 * sGelXdif
        sGelYmin = sGelYmin - 0.05 * sGelYdif
        sGelYmax = sGelYmax + 0.05 * sGelYdif
        ' Example: a range of 0 to 10 becomes −0.5 to 10.5, and the span becomes 11, which is 1.1
        ' times the old span.
        sGelXdif = sGelXmax - sGelXmin
        sGelYdif = sGelYmax - sGelYmin

        LabelDensityXmin.Text = sGelXmin.ToString("G5")
        LabelDensityXmax.Text = sGelXmax.ToString("G5")
        LabelDensityYmin.Text = sGelYmin.ToString("G5")
        LabelDensityYmax.Text = sGelYmax.ToString("G5")

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSCalibrationMinMax"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Uses the same flag test as DSCalibrationFitted, so the drawn line matches the fit reported
    ''' there.
    ''' </summary>
    Private Function DSCalibrationLineY(ByVal sX As Single) As Single
        If iGelCalibrationCurveFlag = 1 Then Return sConcentrationFXM * sX + sConcentrationFXB
        Return sMolecularWeightFXM * sX + sMolecularWeightFXB
    End Function

    ''' <summary>
    ''' Shows the concentration (flag 1) or molecular weight (flag 2) curve over the gel: the
    ''' standards as filled squares, the other boxes as circles, the fitted line and its equation.
    ''' </summary>
    Private Sub PBDrawCalibrationCurve()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim sX As Single
        Dim sY As Single
        Dim bStandard As Boolean
        Dim cX As String
        Dim cY As String

        ' A curve turned off leaves the plot without its bitmap (ButtonResultsConcent_Click).
        If gphDensityMainPersist Is Nothing Or PictureBoxDensityMain.Image Is Nothing Then PBCreateDensityMainBitmap()

        ' The calibration view reuses the density plot panel, so the profile and area labels are
        ' hidden and the calibration labels are shown.
        PanelDensityMain.Visible = True
        PanelDensityMain.BringToFront()
        PictureBoxDensityLabel.Visible = False
        LabelDensityTitlePeak.Visible = False
        LabelDensityTitleArea.Visible = False
        PictureBoxDensityPeakLabels.Visible = False
        PictureBoxDensityAreaLabels.Visible = False
        PictureBoxConcentrationLabel.Visible = (iGelCalibrationCurveFlag = 1)
        PictureBoxMolWeightLabel.Visible = (iGelCalibrationCurveFlag = 2)
        PictureBoxCalibrationCurveLegend.Visible = True
        LabelCalibrationCurveX.Visible = True
        LabelCalibrationCurveY.Visible = True
        LabelCalibrationCurveFX.Visible = True
        LabelDensityXmin.Visible = True
        LabelDensityXmax.Visible = True
        LabelDensityYmin.Visible = True
        LabelDensityYmax.Visible = True

        If iGelCalibrationCurveFlag = 1 Then
            cX = "Pixel Total"
            cY = "Concentration"
        Else
            ' The axis captions follow the same choices as DSMolecularWeightX and
            ' DSMolecularWeightT.
            cX = "Y Position"
            If DSRelativeMobilitySet() Then cX = "Rel Mobility"
            cY = "Log(MW)"
            If iMWCalcMethod = 2 Then cY = "MW"
            If iMWCalcMethod = 3 Then cY = "1/Log(MW)"
            If iMWCalcMethod = 4 Then cY = "1/MW"
        End If
        LabelCalibrationCurveX.Text = cX
        LabelCalibrationCurveY.Text = cY
        If DSCalibrationFitted() Then
            If iGelCalibrationCurveFlag = 1 Then
                LabelCalibrationCurveFX.Text = cY & " = " & sConcentrationFXM.ToString("G5") & " * (" & cX & ") + " & sConcentrationFXB.ToString("G5")
            Else
                LabelCalibrationCurveFX.Text = cY & " = " & sMolecularWeightFXM.ToString("G5") & " * (" & cX & ") + " & sMolecularWeightFXB.ToString("G5")
            End If
        Else
            LabelCalibrationCurveFX.Text = "At least 2 Calibration Values are needed for the Calibration Curve"
        End If

        ' Everything is drawn on both the direct and the persistent graphics, so both hold the
        ' same picture.
        gphDensityMainDirect.Clear(PictureBoxDensityMain.BackColor)
        gphDensityMainPersist.Clear(PictureBoxDensityMain.BackColor)
        gelPen.Color = Color.LightGray
        gphDensityMainDirect.DrawRectangle(gelPen, iDensityGraphMarginX, iDensityGraphMarginY, iDensityGraphWidth, iDensityGraphHeight)
        gphDensityMainPersist.DrawRectangle(gelPen, iDensityGraphMarginX, iDensityGraphMarginY, iDensityGraphWidth, iDensityGraphHeight)

        ' The line spans the full padded x range, from edge to edge of the plot.
        If DSCalibrationFitted() Then
            gelPen.Color = Color.Black
            iXP = DSDensityPixelX(sGelXmin)
            iYP = DSDensityPixelY(DSCalibrationLineY(sGelXmin))
            iXP2 = DSDensityPixelX(sGelXmax)
            iYP2 = DSDensityPixelY(DSCalibrationLineY(sGelXmax))
            gphDensityMainDirect.DrawLine(gelPen, iXP, iYP, iXP2, iYP2)
            gphDensityMainPersist.DrawLine(gelPen, iXP, iYP, iXP2, iYP2)
        End If

        For i = 1 To iGelNum
            If DSCalibrationPoint(i, sX, sY) Then
                iXP = DSDensityPixelX(sX)
                iYP = DSDensityPixelY(sY)
                ' Whether a box is a standard depends on the flag of the curve being shown, so a
                ' molecular weight standard appears as a circle on the concentration curve.
                bStandard = (iGelCalibrationCurveFlag = 1 And iSegConcentrationFlag(i) = 1) Or (iGelCalibrationCurveFlag = 2 And iSegMolWeightFlag(i) = 1)
                If bStandard Then
                    gelBrush.Color = formMain.myQBColor(iGelProfileColor)
                    ' The 7×7 square and the 6×6 circle are both offset by 3 pixels so they sit
                    ' around the point.
                    gphDensityMainDirect.FillRectangle(gelBrush, iXP - 3, iYP - 3, 7, 7)
                    gphDensityMainPersist.FillRectangle(gelBrush, iXP - 3, iYP - 3, 7, 7)
                Else
                    gelPen.Color = formMain.myQBColor(iGelProfileColor2)
                    gphDensityMainDirect.DrawEllipse(gelPen, iXP - 3, iYP - 3, 6, 6)
                    gphDensityMainPersist.DrawEllipse(gelPen, iXP - 3, iYP - 3, 6, 6)
                End If
            End If
        Next i
        ' The pen is returned to black after the points are drawn.
        gelPen.Color = Color.Black

        ' Invalidate makes the picture box repaint with the new drawing.
        PictureBoxDensityMain.Invalidate()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBDrawCalibrationCurve"
        GeneralErrorHandler()
    End Sub

End Class
