Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class formGraph
	Inherits System.Windows.Forms.Form
#Region "Variable Declarations"

#End Region
#Region "Graph Data Smoothing"
	
	''' <summary>
	''' Runs as a loop of up to three passes. Pass one (iInteger1 = 0) only finds the derivative Y
	''' range and then draws the original data. Pass two draws the derivatives over it and asks
	''' whether to replace the data. Pass three runs only after Yes, with bLocalFlag True, and
	''' writes the derivatives into sXTT and sYTT. With fewer than two points the inner loop never
	''' runs, and sGraphYmin and sGraphYmax keep their earlier values.
	''' </summary>
	Private Sub GSSmoothStandardDerivative()
		
		On Error GoTo ErrorHandler
		
		'Use the Standard Derivative Method
		'Derivative = (Yn+1-Yn)/Dn where Yn+1 is the Y Value of the next point in time
		'Yn is the Y value of the current point in time, and Dn is the distance between tix
		
		Dim iInteger1, iInteger2, iInteger3 As Integer
		Dim sSingleX, sSingleY, sSingleYPrevious, sSingleXPrevious As Single
		Dim cSaveButtonStatus As String
		Dim bLocalFlag As Boolean
		
		'set variables
		cSaveButtonStatus = LabelGraphMessage.Text
		sSingleYPrevious = 0
		sSingleXPrevious = 0
		iInteger1 = 0
		iInteger3 = 0
		bLocalFlag = False
		
		'calculate the derivative values
		'keep track of the maximum and minimum graph points
		'if flag is true then save the derivative values in the original data points
		'draw the graph
		
		Do
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			
			'update the global title block
			If iInteger1 = 1 And bLocalFlag = False Then
				LabelGraphMessage.Text = "Derivative Data..."
			End If
			
			'step through all of the Sample Points except for the last one
			For iInteger2 = 1 To iXYNum - 1
				
				'warning if the X value for 2 adjacent data points is identical
				If sXTT(iInteger2 + 1) = sXTT(iInteger2) Then
					MessageBox.Show("Warning: 2 adjacent data points have identical X values." & vbCrLf & vbCrLf & "The Derivative values cannot be calculated with adjacent identical X values.", "Identical X Values", MessageBoxButtons.OK, MessageBoxIcon.Warning)
					' Pass one already visits every adjacent pair, so this exit happens before
					' anything is drawn or overwritten.
					Exit Sub
				End If
				
				'calculate new sYTT and sXTT values using the derivative method
				'set the next sYTT equal to the current derivative
				'set the next sXTT equal to the midpoint between the data points
				sSingleY = (sYTT(iInteger2 + 1) - sYTT(iInteger2)) / (sXTT(iInteger2 + 1) - sXTT(iInteger2))
				' Each derivative sits at the X midpoint of its pair. For example, (1, 2) and (3,
				' 8) give a slope of (8 - 2) / (3 - 1) = 3, plotted at X = 2.
				sSingleX = (sXTT(iInteger2 + 1) + sXTT(iInteger2)) / 2
				
				'update max and min derivative values
				If iInteger1 = 0 Then
					
					'first derivative value equals both max and min
					If iInteger2 = iInteger3 + 1 Then
						' The range is seeded from the first derivative, so the comparisons below
						' never compare against values left over from an earlier graph.
						sGraphYmin = sSingleY
						sGraphYmax = sSingleY
					End If
					
					'does this data point have a max or min derivative
					If sSingleY > sGraphYmax Then sGraphYmax = sSingleY
					If sSingleY < sGraphYmin Then sGraphYmin = sSingleY
					
				End If
				
				'min and max equal codes
				If sGraphXmin = sGraphXmax Then sGraphXmax = GSWidenedMax(sGraphXmin)
				' This keeps the axis span from being zero, which GSGetXP and the Y mapping divide
				' by. For example, Ymin = Ymax = 2 becomes Ymax = 2.2.
				If iInteger2 = iXYNum - 1 And sGraphYmin = sGraphYmax Then sGraphYmax = GSWidenedMax(sGraphYmin)
				
				'save the derivative values by reassigning the sYTT and sXTT rather than drawing the graph points
				If bLocalFlag Then
					' The overwrite is done in place and in forward order. Index i is written only
					' after sYTT and sXTT at i and i + 1 are read, and i + 1 is still original
					' when the next step reads it.
					sYTT(iInteger2) = sSingleY
					sXTT(iInteger2) = sSingleX
					
					'draw the graph points
				Else
					
					If iInteger1 = 1 Then
						
						'get the screen locations of the graph points
						iXP = GSGetXP(sSingleX)
						iYP = GSGetYP(sSingleY)
						' The first derivative point has no predecessor, so no line is drawn to
						' it.
						If iInteger2 > 1 Then
							iXP2 = GSGetXP(sSingleXPrevious)
							iYP2 = GSGetYP(sSingleYPrevious)
						End If
						
						'do we draw graph a line connecting the curren point to the previous point
						If (iGraphType = 2 Or iGraphType = 3) And (iInteger2 > 1) Then
							
							'check for sufficient clearance from the bounding rectangle
							'can you see the pixel drawn on the screen ?
							If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Or (iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
								
								' A segment is drawn when at least one of its ends falls inside
								' the framed area. Draw calls take no arguments and run right
								' after iXP, iYP, iXP2 and iYP2 are set.
								PBDrawGraphLineHighlight()
								
							End If
							
						End If
						
						'do we draw a point on a graph
						If (iGraphType = 1 Or iGraphType = 3) Then
							
							'check for sufficient clearance from the bounding rectangle
							'can you see the pixel drawn on the screen ?
							If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
								
								PBDrawGraphPointHighlight()
								
							End If
							
						End If
						
						'save the previous points so a line may be drawn
						sSingleXPrevious = sSingleX
						sSingleYPrevious = sSingleY
						
					End If
					
				End If
				
			Next iInteger2
			
			'save derivative values data by reducing the number of data points iXYNum and reassigning the values to sXTT and sYTT
			'don't ask to save
			If bLocalFlag = True Then
				' N points give N - 1 derivatives, so the last original point is dropped.
				iXYNum = iXYNum - 1
				bSavePrompt = True
				Exit Sub
			End If
			
			'running calculations or running graph
			If iInteger1 = 1 Then
				
				'reset status display to original title
				Cursor = System.Windows.Forms.Cursors.Default
				LabelGraphMessage.Text = cSaveButtonStatus
				
				'ask user whether they want to save the new data points
				iMessageButton = MessageBox.Show("Replace Original data with Derivative data?", "Replace Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
				' DialogResult and MsgBoxResult share the values 6 for Yes and 7 for No, so this
				' comparison works.
				If iMessageButton = MsgBoxResult.No Then Exit Sub
				
				'save the graph data in the original data array
				If iMessageButton = MsgBoxResult.Yes Then
					bLocalFlag = True
					' This skips the drawing block below, so the next pass runs with iInteger1
					' still 1 and bLocalFlag True, and it writes instead of drawing.
					GoTo NextLoop
				End If
				
			End If
			
			'running the calculations code
			'running the graph code
			If iInteger1 = 0 Then
				
				' This is set before the original points are drawn, so the next pass draws the
				' highlighted result over them.
				iInteger1 = 1
				LabelGraphYmin.Text = CStr(sGraphYmin)
				LabelGraphYmax.Text = CStr(sGraphYmax)
				' This is called only once pass one has fixed the Y range.
				PBCreateGraphBitmap()
				
				'draw the original points
				Cursor = System.Windows.Forms.Cursors.WaitCursor
				LabelGraphMessage.Text = "Original Data..."
				
				'loops through all the graph points and draw them
				For iInteger2 = 1 To iXYNum
					
					'get the screen locations of the graph points
					iXP = GSGetXP(sXTT(iInteger2))
					iYP = GSGetYP(sYTT(iInteger2))
					If iInteger2 < iXYNum Then
						' For the original data, iXP2 and iYP2 hold the next point. For the
						' result, they hold the previous point.
						iXP2 = GSGetXP(sXTT(iInteger2 + 1))
						iYP2 = GSGetYP(sYTT(iInteger2 + 1))
					End If
					
					'do we draw graph a line connecting the curren point to the previous point
					If (iGraphType = 2 Or iGraphType = 3) And (iInteger2 < iXYNum) Then
						
						'check for sufficient clearance from the bounding rectangle
						'can you see the pixel drawn on the screen ?
						If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Or (iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
							
							PBDrawGraphLine()
							
						End If
						
					End If
					
					'do we draw a point on a graph
					If (iGraphType = 1 Or iGraphType = 3) Then
						
						'check for sufficient clearance from the bounding rectangle
						'can you see the pixel drawn on the screen ?
						If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
							
							PBDrawGraphPoint()
							
						End If
						
					End If
					
				Next iInteger2
				
			Else
				Exit Do
			End If
			
NextLoop: 
		Loop 
		Exit Sub
		
ErrorHandler: 
		
		'set the error routine
		cLocation = "formGraph: GSSmoothStandardDerivative"
		
		GeneralErrorHandler()
		
	End Sub
	
	''' <summary>
	''' This uses the same pass structure as GSSmoothStandardDerivative, but applies a weighted
	''' window from iSmoothingConstant that is symmetric about each point. iSmoothingTotalNumber
	''' must stay within 1 to 11, and iSmoothingConstant needs rows 1 to 13 for that column.
	''' </summary>
	Private Sub GSSmoothSymmetric()
		
		On Error GoTo ErrorHandler
		
		'Use the Symmetric Method
		
		Dim iInteger1, iInteger2 As Integer
		Dim sSingleY, sSingleX, sSingleYPrevious, sSingleXPrevious As Single
		Dim iSmoothingSideNumber, iSmoothingXYNum As Integer
		Dim iSmoothingFrame1, iSmoothingFrame2 As Integer
		Dim iSmoothingTotalNumber As Integer
		Dim cSaveButtonStatus As String
		Dim bLocalFlag As Boolean
		
		'set variables
		cSaveButtonStatus = LabelGraphMessage.Text
		sSingleXPrevious = 0
		sSingleYPrevious = 0
		iInteger1 = 0
		
		'save the data point index
		iSmoothingTotalNumber = iGraphSmoothNumber + 1
		
		'initialize local flg
		bLocalFlag = False
		
		'calculate the smoothing data values
		'keep track of the maximum and minimum smoothing data values
		'if flag is true then save the smoothing data values in the original data points array (sYTT, sXTT)
		'draw the graph
		
		Do
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			sSingleY = 0
			
			' The window spans 2T + 3 points, where T is iSmoothingTotalNumber, and its half width
			' iSmoothingFrame1 is T + 1. The loop bounds keep every index from i -
			' iSmoothingFrame1 to i + iSmoothingFrame1 inside 1..iXYNum. For example, T = 2 with
			' 20 points gives a 7-point window, half width 3, and centres 4 to 17, which is 14
			' results.
			iSmoothingXYNum = iSmoothingTotalNumber * 2 + 3
			iSmoothingSideNumber = iXYNum - iSmoothingXYNum + 1
			iSmoothingFrame1 = (iSmoothingXYNum - 1) / 2
			iSmoothingFrame2 = iXYNum - iSmoothingFrame1
			
			'update the global title block
			If iInteger1 = 1 And cSmoothChoice = "Smooth" And bLocalFlag = False Then
				LabelGraphMessage.Text = "Smoothed Data..."
			End If
			If iInteger1 = 1 And cSmoothChoice = "Derivative" And bLocalFlag = False Then
				LabelGraphMessage.Text = "Derivative Data..."
			End If
			
			'step through all of the remaining points
			For iInteger2 = iSmoothingFrame1 + 1 To iSmoothingFrame2
				
				'initialize local variables
				sSingleY = 0
				
				'accumulate the random noise point
				sSingleY = iSmoothingConstant(13, iSmoothingTotalNumber) * sYTT(iInteger2)
				' Row 13 weights the centre point, and row 13 - k weights the pair at distance k.
				' Row 11 (distance 2) is always used. Each further row is added only when T is
				' large enough, up to row 1 at distance 12 when T is 11.
				sSingleY = sSingleY + iSmoothingConstant(12, iSmoothingTotalNumber) * (sYTT(iInteger2 - 1) + sYTT(iInteger2 + 1))
				sSingleY = sSingleY + iSmoothingConstant(11, iSmoothingTotalNumber) * (sYTT(iInteger2 - 2) + sYTT(iInteger2 + 2))
				If iSmoothingTotalNumber > 1 Then sSingleY = sSingleY + iSmoothingConstant(10, iSmoothingTotalNumber) * (sYTT(iInteger2 - 3) + sYTT(iInteger2 + 3))
				If iSmoothingTotalNumber > 2 Then sSingleY = sSingleY + iSmoothingConstant(9, iSmoothingTotalNumber) * (sYTT(iInteger2 - 4) + sYTT(iInteger2 + 4))
				If iSmoothingTotalNumber > 3 Then sSingleY = sSingleY + iSmoothingConstant(8, iSmoothingTotalNumber) * (sYTT(iInteger2 - 5) + sYTT(iInteger2 + 5))
				If iSmoothingTotalNumber > 4 Then sSingleY = sSingleY + iSmoothingConstant(7, iSmoothingTotalNumber) * (sYTT(iInteger2 - 6) + sYTT(iInteger2 + 6))
				If iSmoothingTotalNumber > 5 Then sSingleY = sSingleY + iSmoothingConstant(6, iSmoothingTotalNumber) * (sYTT(iInteger2 - 7) + sYTT(iInteger2 + 7))
				If iSmoothingTotalNumber > 6 Then sSingleY = sSingleY + iSmoothingConstant(5, iSmoothingTotalNumber) * (sYTT(iInteger2 - 8) + sYTT(iInteger2 + 8))
				If iSmoothingTotalNumber > 7 Then sSingleY = sSingleY + iSmoothingConstant(4, iSmoothingTotalNumber) * (sYTT(iInteger2 - 9) + sYTT(iInteger2 + 9))
				If iSmoothingTotalNumber > 8 Then sSingleY = sSingleY + iSmoothingConstant(3, iSmoothingTotalNumber) * (sYTT(iInteger2 - 10) + sYTT(iInteger2 + 10))
				If iSmoothingTotalNumber > 9 Then sSingleY = sSingleY + iSmoothingConstant(2, iSmoothingTotalNumber) * (sYTT(iInteger2 - 11) + sYTT(iInteger2 + 11))
				If iSmoothingTotalNumber > 10 Then sSingleY = sSingleY + iSmoothingConstant(1, iSmoothingTotalNumber) * (sYTT(iInteger2 - 12) + sYTT(iInteger2 + 12))
				
				'calculate the symmetric value
				sSingleX = sSingleY / iSmoothingSum(iSmoothingTotalNumber)
				
				'option: calculate the symmetric derivative value
				If cSmoothChoice = "Derivative" And iGraphDerivativeType > 1 Then
					' The derivative option scales by the square of the step to the next X. An
					' identical next X gives an infinite or NaN value here, not an error.
					sSingleX = sSingleY / (iSmoothingSum(iSmoothingTotalNumber) * ((sXTT(iInteger2 + 1) - sXTT(iInteger2)) ^ 2))
				End If
				
				'update max and min smoothing values
				If iInteger1 = 0 Then
					
					'first data smooth value equals both max and min
					If iInteger2 = iSmoothingFrame1 + 1 Then
						sGraphYmin = sSingleX
						sGraphYmax = sSingleX
					End If
					
					'does this data point have a max or min smoothing value
					If sSingleX > sGraphYmax Then sGraphYmax = sSingleX
					If sSingleX < sGraphYmin Then sGraphYmin = sSingleX
					
				End If
				
				'min and max equal codes
				If sGraphXmin = sGraphXmax Then sGraphXmax = GSWidenedMax(sGraphXmin)
				If iInteger2 = iSmoothingFrame2 And sGraphYmin = sGraphYmax Then sGraphYmax = GSWidenedMax(sGraphYmin)
				
				'save the smoothing data values by reassigning the sYTT and sXTT rather than drawing the graph points
				If bLocalFlag Then
					' The output index trails the lowest index read in the same step, so forward
					' order never reads a value this pass has already replaced. X values are
					' shifted down along with Y.
					sYTT(iInteger2 - iSmoothingFrame1) = sSingleX
					sXTT(iInteger2 - iSmoothingFrame1) = sXTT(iInteger2)
					
					'draw the graph points
				Else
					
					If iInteger1 = 1 Then
						
						'get the screen locations of the graph points
						iXP = GSGetXP(sXTT(iInteger2))
						iYP = GSGetYP(sSingleX)
						' Only the first centre lacks a previous result to connect to.
						If iInteger2 > iSmoothingFrame1 + 1 Then
							iXP2 = GSGetXP(sSingleXPrevious)
							iYP2 = GSGetYP(sSingleYPrevious)
						End If
						
						'do we draw graph a line connecting the curren point to the previous point
						If (iGraphType = 2 Or iGraphType = 3) And (iInteger2 > iSmoothingFrame1 + 1) Then
							
							'check for sufficient clearance from the bounding rectangle
							'can you see the pixel drawn on the screen ?
							If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Or (iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
								
								PBDrawGraphLineHighlight()
								
							End If
							
						End If
						
						'do we draw a point on a graph
						If (iGraphType = 1 Or iGraphType = 3) Then
							
							'check for sufficient clearance from the bounding rectangle
							'can you see the pixel drawn on the screen ?
							If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
								
								PBDrawGraphPointHighlight()
								
							End If
							
						End If
						
						'save the previous points so a line may be drawn
						sSingleXPrevious = sXTT(iInteger2)
						sSingleYPrevious = sSingleX
						
					End If
					
				End If
				
			Next iInteger2
			
			'save smoothing data values by reducing the number of data points iXYNum and reassigning the values to sXTT and sYTT
			'don't ask to save
			If bLocalFlag Then
				
				'save derivative values
				If iSmoothingSideNumber < 1 Then
					'no values were computed, so the data points are kept
				ElseIf cSmoothChoice = "Derivative" And iGraphDerivativeType = 1 Then
					iXYNum = iXYNum - 1
				Else
					' The edge points without a full window on each side are dropped. In the
					' example, 20 - 2 * 3 leaves 14 points, matching the output indices 1 to 14.
					' Derivative type 1 instead drops only one point.
					iXYNum = iXYNum - (2 * iSmoothingFrame1)
				End If
				bSavePrompt = True
				Exit Sub
			End If
			
			'running calculations or running graph
			If iInteger1 = 1 Then
				
				'reset status display to original title
				Cursor = System.Windows.Forms.Cursors.Default
				LabelGraphMessage.Text = cSaveButtonStatus
				
				'ask user whether they want to save the new data points
				If cSmoothChoice = "Smooth" Then
					iMessageButton = MessageBox.Show("Replace Original data with Smoothed data?", "Replace Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
				End If
				If cSmoothChoice = "Derivative" Then
					iMessageButton = MessageBox.Show("Replace Original data with Derivative data?", "Replace Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
				End If
				' If cSmoothChoice is neither "Smooth" nor "Derivative", iMessageButton keeps
				' whatever value it held before.
				If iMessageButton = MsgBoxResult.No Then Exit Sub
				
				'save the data point
				If iMessageButton = MsgBoxResult.Yes Then
					bLocalFlag = True
					GoTo NextLoop
				End If
				
			End If
			
			'running the calculations
			If iInteger1 = 0 Then
				
				iInteger1 = 1
				LabelGraphYmin.Text = CStr(sGraphYmin)
				LabelGraphYmax.Text = CStr(sGraphYmax)
				
				'create the new graph bitmap
				PBCreateGraphBitmap()
				
				'draw the original points
				Cursor = System.Windows.Forms.Cursors.WaitCursor
				LabelGraphMessage.Text = "Original Data..."
				
				'loops through all the graph points and draw them
				For iInteger2 = 1 To iXYNum
					
					'get the screen locations of the graph points
					iXP = GSGetXP(sXTT(iInteger2))
					iYP = GSGetYP(sYTT(iInteger2))
					If iInteger2 < iXYNum Then
						iXP2 = GSGetXP(sXTT(iInteger2 + 1))
						iYP2 = GSGetYP(sYTT(iInteger2 + 1))
					End If
					
					'do we draw graph a line connecting the curren point to the previous point
					If (iGraphType = 2 Or iGraphType = 3) And (iInteger2 < iXYNum) Then
						
						'check for sufficient clearance from the bounding rectangle
						'can you see the pixel drawn on the screen ?
						If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Or (iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
							
							PBDrawGraphLine()
							
						End If
						
					End If
					
					'do we draw a point on a graph
					If (iGraphType = 1 Or iGraphType = 3) Then
						
						'check for sufficient clearance from the bounding rectangle
						'can you see the pixel drawn on the screen ?
						If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
							
							PBDrawGraphPoint()
							
						End If
						
					End If
					
				Next iInteger2
				
			Else
				Exit Do
			End If
			
NextLoop: 
		Loop 
		Exit Sub
		
ErrorHandler: 
		
		'set the error routine
		cLocation = "formGraph: GSSmoothSymmetric"
		
		GeneralErrorHandler()
		
	End Sub
	
	''' <summary>
	''' This uses the same passes and window geometry as GSSmoothSymmetric. Weighted points behind
	''' the centre are added and the matching points ahead are subtracted, so a flat run of data
	''' leaves only the centre term.
	''' </summary>
	Private Sub GSSmoothNonSymmetric()
		
		'purpose: This is the Non-symmetric smooth procedure
		
		On Error GoTo ErrorHandler
		
		'Use the Non-Symmetric method
		
		Dim iInteger1, iInteger2 As Integer
		Dim sSingleY, sSingleX, sSingleYPrevious, sSingleXPrevious As Single
		Dim iSmoothingSideNumber, iSmoothingXYNum As Integer
		Dim iSmoothingFrame1, iSmoothingFrame2 As Integer
		Dim iSmoothingTotalNumber As Integer
		Dim cSaveButtonStatus As String
		Dim bLocalFlag As Boolean
		
		'set variables
		cSaveButtonStatus = LabelGraphMessage.Text
		sSingleXPrevious = 0
		sSingleYPrevious = 0
		iInteger1 = 0
		
		'save the data point index
		iSmoothingTotalNumber = iGraphSmoothNumber + 1
		
		'flag for saving the data
		bLocalFlag = False
		
		'calculate the smoothing data values
		'keep track of the maximum and minimum smoothing data values
		'if flag is true then save the smoothing data values in the original data points array (sYTT, sXTT)
		'draw the graph
		
		Do
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			sSingleY = 0
			
			iSmoothingXYNum = iSmoothingTotalNumber * 2 + 3
			iSmoothingSideNumber = iXYNum - iSmoothingXYNum + 1
			iSmoothingFrame1 = (iSmoothingXYNum - 1) / 2
			iSmoothingFrame2 = iXYNum - iSmoothingFrame1
			
			'update the global title block
			If iInteger1 = 1 And cSmoothChoice = "Smooth" And bLocalFlag = False Then
				LabelGraphMessage.Text = "Smoothed Data..."
			End If
			If iInteger1 = 1 And cSmoothChoice = "Derivative" And bLocalFlag = False Then
				LabelGraphMessage.Text = "Derivative Data..."
			End If
			
			'step through all of the remaining points
			For iInteger2 = iSmoothingFrame1 + 1 To iSmoothingFrame2
				
				'initialize local variables
				sSingleY = 0
				
				'accumulate the random noise point
				sSingleY = iSmoothingConstant(13, iSmoothingTotalNumber) * sYTT(iInteger2)
				sSingleY = sSingleY + iSmoothingConstant(12, iSmoothingTotalNumber) * sYTT(iInteger2 - 1)
				sSingleY = sSingleY + iSmoothingConstant(11, iSmoothingTotalNumber) * sYTT(iInteger2 - 2)
				If iSmoothingTotalNumber > 1 Then sSingleY = sSingleY + iSmoothingConstant(10, iSmoothingTotalNumber) * sYTT(iInteger2 - 3)
				If iSmoothingTotalNumber > 2 Then sSingleY = sSingleY + iSmoothingConstant(9, iSmoothingTotalNumber) * sYTT(iInteger2 - 4)
				If iSmoothingTotalNumber > 3 Then sSingleY = sSingleY + iSmoothingConstant(8, iSmoothingTotalNumber) * sYTT(iInteger2 - 5)
				If iSmoothingTotalNumber > 4 Then sSingleY = sSingleY + iSmoothingConstant(7, iSmoothingTotalNumber) * sYTT(iInteger2 - 6)
				If iSmoothingTotalNumber > 5 Then sSingleY = sSingleY + iSmoothingConstant(6, iSmoothingTotalNumber) * sYTT(iInteger2 - 7)
				If iSmoothingTotalNumber > 6 Then sSingleY = sSingleY + iSmoothingConstant(5, iSmoothingTotalNumber) * sYTT(iInteger2 - 8)
				If iSmoothingTotalNumber > 7 Then sSingleY = sSingleY + iSmoothingConstant(4, iSmoothingTotalNumber) * sYTT(iInteger2 - 9)
				If iSmoothingTotalNumber > 8 Then sSingleY = sSingleY + iSmoothingConstant(3, iSmoothingTotalNumber) * sYTT(iInteger2 - 10)
				If iSmoothingTotalNumber > 9 Then sSingleY = sSingleY + iSmoothingConstant(2, iSmoothingTotalNumber) * sYTT(iInteger2 - 11)
				If iSmoothingTotalNumber > 10 Then sSingleY = sSingleY + iSmoothingConstant(1, iSmoothingTotalNumber) * sYTT(iInteger2 - 12)
				
				' These subtractions use the same rows as the additions above, so each distance k
				' has equal and opposite weights on its two sides.
				sSingleY = sSingleY - iSmoothingConstant(12, iSmoothingTotalNumber) * sYTT(iInteger2 + 1)
				sSingleY = sSingleY - iSmoothingConstant(11, iSmoothingTotalNumber) * sYTT(iInteger2 + 2)
				If iSmoothingTotalNumber > 1 Then sSingleY = sSingleY - iSmoothingConstant(10, iSmoothingTotalNumber) * sYTT(iInteger2 + 3)
				If iSmoothingTotalNumber > 2 Then sSingleY = sSingleY - iSmoothingConstant(9, iSmoothingTotalNumber) * sYTT(iInteger2 + 4)
				If iSmoothingTotalNumber > 3 Then sSingleY = sSingleY - iSmoothingConstant(8, iSmoothingTotalNumber) * sYTT(iInteger2 + 5)
				If iSmoothingTotalNumber > 4 Then sSingleY = sSingleY - iSmoothingConstant(7, iSmoothingTotalNumber) * sYTT(iInteger2 + 6)
				If iSmoothingTotalNumber > 5 Then sSingleY = sSingleY - iSmoothingConstant(6, iSmoothingTotalNumber) * sYTT(iInteger2 + 7)
				If iSmoothingTotalNumber > 6 Then sSingleY = sSingleY - iSmoothingConstant(5, iSmoothingTotalNumber) * sYTT(iInteger2 + 8)
				If iSmoothingTotalNumber > 7 Then sSingleY = sSingleY - iSmoothingConstant(4, iSmoothingTotalNumber) * sYTT(iInteger2 + 9)
				If iSmoothingTotalNumber > 8 Then sSingleY = sSingleY - iSmoothingConstant(3, iSmoothingTotalNumber) * sYTT(iInteger2 + 10)
				If iSmoothingTotalNumber > 9 Then sSingleY = sSingleY - iSmoothingConstant(2, iSmoothingTotalNumber) * sYTT(iInteger2 + 11)
				If iSmoothingTotalNumber > 10 Then sSingleY = sSingleY - iSmoothingConstant(1, iSmoothingTotalNumber) * sYTT(iInteger2 + 12)
				
				'calculate the non-symmetric value
				sSingleX = sSingleY / iSmoothingSum(iSmoothingTotalNumber)
				
				'option: calculate the non-symmetric derivative value
				If cSmoothChoice = "Derivative" And iGraphDerivativeType > 1 Then
					' Unlike the symmetric form, this divides by the absolute step to the next X,
					' not its square. A zero step gives an infinite or NaN value, not an error.
					sSingleX = sSingleY / (iSmoothingSum(iSmoothingTotalNumber) * ((Math.Abs(sXTT(iInteger2 + 1) - sXTT(iInteger2)))))
				End If
				
				'update max and min smoothing values
				If iInteger1 = 0 Then
					
					'first data smooth value equals both max and min
					If iInteger2 = iSmoothingFrame1 + 1 Then
						sGraphYmin = sSingleX
						sGraphYmax = sSingleX
					End If
					
					'does this data point have a max or min smoothing value
					If sSingleX > sGraphYmax Then sGraphYmax = sSingleX
					If sSingleX < sGraphYmin Then sGraphYmin = sSingleX
					
				End If
				
				'min and max equal codes
				If sGraphXmin = sGraphXmax Then sGraphXmax = GSWidenedMax(sGraphXmin)
				If iInteger2 = iSmoothingFrame2 And sGraphYmin = sGraphYmax Then sGraphYmax = GSWidenedMax(sGraphYmin)
				
				'save the smoothing data values by reassigning the sYTT and sXTT rather than drawing the graph points
				If bLocalFlag Then
					' The same forward, in-place rule as the symmetric method applies. The written
					' index stays below every index still to be read.
					sYTT(iInteger2 - iSmoothingFrame1) = sSingleX
					sXTT(iInteger2 - iSmoothingFrame1) = sXTT(iInteger2)
					
					'draw the graph points
				Else
					
					If iInteger1 = 1 Then
						
						'get the screen locations of the graph points
						iXP = GSGetXP(sXTT(iInteger2))
						iYP = GSGetYP(sSingleX)
						If iInteger2 > iSmoothingFrame1 + 1 Then
							iXP2 = GSGetXP(sSingleXPrevious)
							iYP2 = GSGetYP(sSingleYPrevious)
						End If
						
						'do we draw graph a line connecting the curren point to the previous point
						If (iGraphType = 2 Or iGraphType = 3) And (iInteger2 > iSmoothingFrame1 + 1) Then
							
							'check for sufficient clearance from the bounding rectangle
							'can you see the pixel drawn on the screen ?
							If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Or (iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
								
								PBDrawGraphLineHighlight()
								
							End If
							
						End If
						
						'do we draw a point on a graph
						If (iGraphType = 1 Or iGraphType = 3) Then
							
							'check for sufficient clearance from the bounding rectangle
							'can you see the pixel drawn on the screen ?
							If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
								
								PBDrawGraphPointHighlight()
								
							End If
							
						End If
						
						'save the previous points so a line may be drawn
						sSingleXPrevious = sXTT(iInteger2)
						sSingleYPrevious = sSingleX
						
					End If
					
				End If
				
			Next iInteger2
			
			'save smoothing data values by reducing the number of data points iXYNum and reassigning the values to sXTT and sYTT
			'don't ask to save
			If bLocalFlag Then
				
				'save derivative values
				If iSmoothingSideNumber < 1 Then
					'no values were computed, so the data points are kept
				ElseIf cSmoothChoice = "Derivative" And iGraphDerivativeType = 1 Then
					iXYNum = iXYNum - 1
				Else
					iXYNum = iXYNum - (2 * iSmoothingFrame1)
				End If
				bSavePrompt = True
				Exit Sub
			End If
			
			'running calculations or running graph
			If iInteger1 = 1 Then
				
				'reset status display to original title
				Cursor = System.Windows.Forms.Cursors.Default
				LabelGraphMessage.Text = cSaveButtonStatus
				
				'ask user whether they want to save the new data points
				If cSmoothChoice = "Smooth" Then
					iMessageButton = MessageBox.Show("Replace Original data with Smoothed data?", "Replace Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
				End If
				If cSmoothChoice = "Derivative" Then
					iMessageButton = MessageBox.Show("Replace Original data with Derivative data?", "Replace Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
				End If
				If iMessageButton = MsgBoxResult.No Then Exit Sub
				
				'save the graph data in the original data array
				If iMessageButton = MsgBoxResult.Yes Then
					bLocalFlag = True
					GoTo NextLoop
				End If
				
			End If
			
			'running the calculations
			If iInteger1 = 0 Then
				
				iInteger1 = 1
				LabelGraphYmin.Text = CStr(sGraphYmin)
				LabelGraphYmax.Text = CStr(sGraphYmax)
				
				'create the new graph bitmap
				PBCreateGraphBitmap()
				
				'draw the original points
				Cursor = System.Windows.Forms.Cursors.WaitCursor
				LabelGraphMessage.Text = "Original Data..."
				
				'loops through all the graph points and draw them
				For iInteger2 = 1 To iXYNum
					
					'get the screen locations of the graph points
					iXP = GSGetXP(sXTT(iInteger2))
					iYP = GSGetYP(sYTT(iInteger2))
					If iInteger2 < iXYNum Then
						iXP2 = GSGetXP(sXTT(iInteger2 + 1))
						iYP2 = GSGetYP(sYTT(iInteger2 + 1))
					End If
					
					'do we draw graph a line connecting the curren point to the previous point
					If (iGraphType = 2 Or iGraphType = 3) And (iInteger2 < iXYNum) Then
						
						'check for sufficient clearance from the bounding rectangle
						'can you see the pixel drawn on the screen ?
						If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Or (iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
							
							PBDrawGraphLine()
							
						End If
						
					End If
					
					'do we draw a point on a graph
					If (iGraphType = 1 Or iGraphType = 3) Then
						
						'check for sufficient clearance from the bounding rectangle
						'can you see the pixel drawn on the screen ?
						If (iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1) Then
							
							PBDrawGraphPoint()
							
						End If
						
					End If
					
				Next iInteger2
				
			Else
				Exit Do
			End If
			
NextLoop: 
		Loop 
		Exit Sub
		
ErrorHandler: 
		
		'set the error routine
		cLocation = "formGraph: GSSmoothNonSymmetric"
		
		GeneralErrorHandler()
		
	End Sub
	
	''' <summary>
	''' Maps an X data value to a pixel column. sGraphXmin maps to iFrame1, and sGraphXmax maps to
	''' the client width minus iFrame2 plus iFrame1.
	''' </summary>
	Private Function GSGetXP(ByVal mySingleX As Single) As Integer
		
		'purpose: given the X axis data point converts to screen coordinates
		
		If iGraphScaleType = 1 Or iGraphScaleType = 2 Then
			' For linear scale types 1 and 2, with Xmin 0, Xmax 10, a width of 500, iFrame2 40 and
			' iFrame1 20, X = 5 gives CInt(0.5 * 460) + 20 = 250. CInt rounds halves to the
			' nearest even number, so 2.5 becomes 2.
			GSGetXP = CInt((mySingleX - sGraphXmin) / (sGraphXmax - sGraphXmin) * (PictureBoxGraphMain.ClientSize.Width - iFrame2)) + iFrame1
		ElseIf iGraphScaleType = 3 Or iGraphScaleType = 4 Then 
			' For log scale types 3 and 4, X, Xmin and Xmax must all be positive. A zero or
			' negative value, or Xmin equal to Xmax, gives NaN or infinity, and CInt then raises
			' an overflow. For example, Xmin 1, Xmax 100 and X 10 place the point halfway across.
			GSGetXP = CInt((System.Math.Log(mySingleX) - System.Math.Log(sGraphXmin)) / (System.Math.Log(sGraphXmax) - System.Math.Log(sGraphXmin)) * (PictureBoxGraphMain.ClientSize.Width - iFrame2)) + iFrame1
		Else
			' Any other scale type puts every point at column 0.
			GSGetXP = 0
		End If
		
	End Function
#End Region
End Class
