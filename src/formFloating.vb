''' <summary>
''' Floating tutorial window that guides the user through digitizing an XY graph or analyzing a gel,
''' with the mode chosen at load from cDigMode. The main forms call ShowTutorialMessageXY or
''' ShowTutorialMessageGel with a step name. On the XY path an empty name instead selects the first
''' visible setup icon still at (0,0). Either call sets cTutorialAction, the label text and the
''' visibility of the Show Me buttons. Show Me then animates a demo mouse cursor that drags an icon
''' or draws gel boxes along a begin/end path held in the iTutorial fields, writes preset positions
''' into shared globals and hands back to formXY or formGel. During the animation the owning form is
''' disabled and re-enabled afterwards, the buttons' earlier Enabled states are restored, and
''' routine errors go through GeneralErrorHandler.
''' </summary>
Public Class formFloating

    'form variables
    Dim cTutorialType As String
    ''' <summary>
    ''' Current tutorial step name. ShowTutorialMessageXY and ShowTutorialMessageGel rebuild it on
    ''' every call; the Show Me animation and TestButtonShowMe routines read it to choose preset
    ''' positions and button visibility.
    ''' </summary>
    Dim cTutorialAction As String
    Dim iTutorialHeight As Integer = Me.Height
    ''' <summary>
    ''' Half the panel-to-image scale factor in whole pixels, computed once in formFloating_Load;
    ''' both stay 0 when the panel is not larger than the image.
    ''' </summary>
    Dim iShiftPixelX As Integer
    Dim iShiftPixelY As Integer
    ''' <summary>
    ''' Path of the Show Me animation in panel pixels. An end of (0,0) means no path was found, and
    ''' the callers then skip the animation.
    ''' </summary>
    Dim iTutorialBeginX As Integer
    Dim iTutorialBeginY As Integer
    Dim iTutorialEndX As Integer
    Dim iTutorialEndY As Integer
    ''' <summary>
    ''' Icon moved by MoveSetupIconActionXY; it must be set before DoTutorialActionXY reaches the
    ''' animation.
    ''' </summary>
    Dim IconSender As PictureBox
    ''' <summary>
    ''' Offset subtracted from the path so the icon's hot spot, rather than its top-left corner,
    ''' travels along the begin/end line.
    ''' </summary>
    Dim IconPointHotSpot As Point
    ''' <summary>
    ''' Offset added to the path when placing the demo mouse cursor image, so the pointer tip rather
    ''' than the image corner follows the drag.
    ''' </summary>
    Dim IconPointMouseShift As Point

    Private Sub formFloating_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the tutorial label font is rescaled, and only when the system DPI ratio is not
        ' exactly 1.0.
        If sSystemDpiRatio <> 1.0 Then Call AdjustFontsDpi()

        'find tutorial type
        If cDigMode = "D" Then cTutorialType = "XY"
        If cDigMode = "G" Then cTutorialType = "Gel"

        'find shift pixels
        iShiftPixelX = 0
        iShiftPixelY = 0
        ' VB "/" divides as Double, so the ratio keeps its fraction before Floor; a 1200-pixel
        ' panel over a 400-pixel image gives 1200/400/2 = 1.5, floored to 1.
        If iPanelWidth > iImageWidth Then iShiftPixelX = CInt(Math.Floor(iPanelWidth / iImageWidth / 2))
        If iPanelHeight > iImageHeight Then
            ' An exact whole-number ratio is floored and any fractional ratio is rounded up:
            ' 800/400 = 2 gives 2/2 = 1, while 900/400 = 2.25 gives 1.125, rounded up to 2.
            If iPanelHeight / iImageHeight = CInt(iPanelHeight / iImageHeight) Then
                iShiftPixelY = CInt(Math.Floor(iPanelHeight / iImageHeight / 2))
            Else
                iShiftPixelY = CInt(Math.Ceiling(iPanelHeight / iImageHeight / 2))
            End If
        End If

        'change button image if demo data
        If cTutorialType = "XY" And iXYDemoImage = 0 Then ButtonTutorialShowMeAll.Image = My.Resources.btnShowMe3
        If cTutorialType = "Gel" And iGelDemoImage = 0 Then ButtonTutorialShowMeAll.Image = My.Resources.btnShowMe3

    End Sub

    ''' <summary>
    ''' Under Mono, a window its owner lets go (formXYSetup or formGelSetup disposed) is moved
    ''' into a hidden holder window, where a later Show leaves it off screen. It is disposed with
    ''' its owner as on Windows, so the next formFloating is a new window on the desktop.
    ''' </summary>
    Private Sub formFloating_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        ' Only losing the parent triggers disposal; being given a parent does nothing here.
        If Me.Parent Is Nothing Then Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shown from a dialog's Shown (formXY, formGel), the tutorial is disabled by Mono as that
    ''' dialog's modal loop starts. Each new step arms EnableWhenIdle, which enables it again at the
    ''' first idle moment with no other dialog over its owner, as on Windows.
    ''' </summary>
    Private Sub LabelDemoTutorial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDemoTutorial.TextChanged
        ' Removing before adding keeps at most one subscription, however many times the text
        ' changes before the application goes idle; RemoveHandler on a delegate that is not
        ' subscribed does nothing.
        RemoveHandler Application.Idle, AddressOf EnableWhenIdle
        AddHandler Application.Idle, AddressOf EnableWhenIdle
    End Sub

    Private Sub EnableWhenIdle(ByVal sender As Object, ByVal e As System.EventArgs)
        ' While the owner is disabled, for example while another modal dialog sits over it, the
        ' handler stays subscribed and tries again at the next idle moment.
        If Me.Owner IsNot Nothing AndAlso Not Me.Owner.Enabled Then Exit Sub
        ' Unsubscribes before toggling, so the re-enable happens once per step and the handler
        ' does not keep firing on every later idle.
        RemoveHandler Application.Idle, AddressOf EnableWhenIdle
        ' Setting False first makes the following True a real change of state even when Enabled
        ' already reads True.
        Me.Enabled = False
        Me.Enabled = True
    End Sub

    Private Sub ButtonTutorialShowMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTutorialShowMe.Click

        'set view
        If iWarningTemp17 = 0 And ((cTutorialType = "XY" And iXYViewType <> 1) Or (cTutorialType = "Gel" And iGelViewType <> 1)) Then
            iMessageButton = CInt(MessageBox.Show("The Show Me feature is much easier to visualize when the Main Image View is set to the Standard 1x Zoom." _
                                                  & vbNewLine & vbNewLine & "Would you like to switch to the Standard 1x Zoom?", "Switch Main Image View", _
                                                  MessageBoxButtons.YesNo, MessageBoxIcon.Information))
            ' The flag is set whatever the answer, so later clicks skip the question while it
            ' stays 1.
            iWarningTemp17 = 1
            ' MessageBox.Show returns a DialogResult, and its Yes value equals vbYes, so the
            ' integer comparison works.
            If iMessageButton = vbYes Then
                ' Calls the owning form's own menu handler, so the view switch follows the same
                ' path as choosing that menu item.
                If cTutorialType = "XY" Then formXY.mnuXYView1_Click(Nothing, System.EventArgs.Empty)
                If cTutorialType = "Gel" Then formGel.mnuGelView1_Click(Nothing, System.EventArgs.Empty)
            End If
        End If

        'focus on label - so user doesn't accidently hit the show me button twice.
        LabelDemoTutorial.Focus()

        'go to digitize sub and this time set the point being digitized.
        If cTutorialType = "XY" Then
            ' The animation can change cTutorialAction (DoTutorialActionXY may rebuild the
            ' message), so button visibility is recomputed afterwards for the new step.
            Call DoTutorialActionXY()
            Call TestButtonShowMeXY()
        End If
        If cTutorialType = "Gel" Then
            Call DoTutorialActionGel()
            Call TestButtonShowMeGel()
        End If

    End Sub

    Private Sub ButtonTutorialShowMeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTutorialShowMeAll.Click

        If cTutorialType = "XY" Then
            ' The placement work is done by the owning form; this form only recomputes its buttons
            ' afterwards.
            formXY.DSShowMeAll()
            Call TestButtonShowMeXY()
        End If
        If cTutorialType = "Gel" Then
            formGel.DSShowMeAll()
            Call TestButtonShowMeGel()
        End If

        'focus on label - so user doesn't accidently hit the show me button twice.
        LabelDemoTutorial.Focus()

    End Sub

    Public Sub ShowTutorialMessageXY(ByVal myString As String)
        On Error GoTo ErrorHandler


        'initialize message
        cTutorialAction = ""
        LabelDemoTutorial.Text = ""


        'find current action
        If cTutorialAction = "" And myString = "XYDemoSetup" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYSetupMode" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYSetupOptions" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYDemoPasscode" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYDigitize" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYPause" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYContinue" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYManual" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "XYSave" Then cTutorialAction = myString

        ' With no named step, the first visible setup icon whose saved position is still (0,0)
        ' becomes the step, in the fixed order Color, Data, Grid, axis marks, limits, corners,
        ' Begin, End, Divider. A position really at (0,0) counts as unplaced.
        If cTutorialAction = "" And formXY.IconColor.Visible = True And (iXPosColor = 0 And iYPosColor = 0) Then cTutorialAction = "Color"
        ' Data uses the same iXPosColor/iYPosColor pair as Color, matching MoveSetupIconActionXY,
        ' which stores the Data position in that pair.
        If cTutorialAction = "" And formXY.IconData.Visible = True And (iXPosColor = 0 And iYPosColor = 0) Then cTutorialAction = "Data"
        If cTutorialAction = "" And formXY.IconGrid.Visible = True And (iXPosColorGrid = 0 And iYPosColorGrid = 0) Then cTutorialAction = "Grid"
        If cTutorialAction = "" And formXY.IconXmin.Visible = True And (iXPosXmin = 0 And iYPosXmin = 0) Then cTutorialAction = "Xmin"
        If cTutorialAction = "" And formXY.IconXmax.Visible = True And (iXPosXmax = 0 And iYPosXmax = 0) Then cTutorialAction = "Xmax"
        If cTutorialAction = "" And formXY.IconYmin.Visible = True And (iXPosYmin = 0 And iYPosYmin = 0) Then cTutorialAction = "Ymin"
        If cTutorialAction = "" And formXY.IconYmax.Visible = True And (iXPosYmax = 0 And iYPosYmax = 0) Then cTutorialAction = "Ymax"
        If cTutorialAction = "" And formXY.IconOrigin.Visible = True And (iXPosOrigin = 0 And iYPosOrigin = 0) Then cTutorialAction = "Origin"
        If cTutorialAction = "" And formXY.IconRTheta1.Visible = True And (iXPosRTheta1 = 0 And iYPosRTheta1 = 0) Then cTutorialAction = "RTheta1"
        If cTutorialAction = "" And formXY.IconRTheta2.Visible = True And (iXPosRTheta2 = 0 And iYPosRTheta2 = 0) Then cTutorialAction = "RTheta2"
        If cTutorialAction = "" And formXY.IconULim.Visible = True And (iXPosULim = 0 And iYPosULim = 0) Then cTutorialAction = "ULim"
        If cTutorialAction = "" And formXY.IconLLim.Visible = True And (iXPosLLim = 0 And iYPosLLim = 0) Then cTutorialAction = "LLim"
        If cTutorialAction = "" And formXY.IconFlat.Visible = True And (iXPosFlat = 0 And iYPosFlat = 0) Then cTutorialAction = "Flat"
        If cTutorialAction = "" And formXY.IconFlatGrid.Visible = True And (iXPosFlatGrid = 0 And iYPosFlatGrid = 0) Then cTutorialAction = "FlatGrid"
        If cTutorialAction = "" And formXY.IconLLeft.Visible = True And (iXPosLLeft = 0 And iYPosLLeft = 0) Then cTutorialAction = "LLeft"
        If cTutorialAction = "" And formXY.IconURight.Visible = True And (iXPosURight = 0 And iYPosURight = 0) Then cTutorialAction = "URight"
        If cTutorialAction = "" And formXY.IconBegin.Visible = True And (iXPosBegin = 0 And iYPosBegin = 0) Then cTutorialAction = "Begin"
        If cTutorialAction = "" And formXY.IconEnd.Visible = True And (iXPosEnd = 0 And iYPosEnd = 0) Then cTutorialAction = "End"
        If cTutorialAction = "" And formXY.IconDivider.Visible = True And (iXPosDivider = 0 And iYPosDivider = 0) Then cTutorialAction = "Divider"


        'create message string
        If cTutorialAction = "XYDemoSetup" Then
            LabelDemoTutorial.Text = "This Demo Program includes 5 Sample Graph Images." _
                & vbNewLine & vbNewLine & "You can also Digitize one of your own Graph Images." _
                & vbNewLine & vbNewLine & "We recommend first Digitizing one of the included" _
                & vbNewLine & "Sample Images to demonstrate the use of the software." _
                & vbNewLine & vbNewLine & "[Select the desired Graph Image and Click OK]"
        End If

        If cTutorialAction = "XYSetupMode" Then
            ' Demo images 1 to 5 get the recommended-default text. Own images get the
            ' choose-freely text only when bDemo is set; any other combination leaves the label
            ' empty.
            If iXYDemoImage >= 1 And iXYDemoImage <= 5 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT Software contains many useful" _
                    & vbNewLine & "Graph Digitizing Modes." _
                    & vbNewLine & vbNewLine & "Although you can choose any of the Graph Digitizing Modes for this Sample Graph, we recommend" _
                    & vbNewLine & "choosing the Flashing Mode (Default)." _
                    & vbNewLine & vbNewLine & "[Select the desired Digitizing Mode and Click OK]"
            End If
            If bDemo = True And iXYDemoImage = 0 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT Software contains many useful" _
                    & vbNewLine & "Graph Digitizing Modes." _
                    & vbNewLine & vbNewLine & "You can choose any Graph Digitizing Mode" _
                    & vbNewLine & "that applies to your Own Sample Image." _
                    & vbNewLine & "(Click the Help Icons for additional descriptions)" _
                    & vbNewLine & vbNewLine & "[Select the desired Digitizing Mode and Click OK]"
            End If
        End If

        If cTutorialAction = "XYSetupOptions" Then
            If iXYDemoImage >= 1 And iXYDemoImage <= 5 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT Software contains many useful" _
                    & vbNewLine & "Graph Digitizing Options." _
                    & vbNewLine & vbNewLine & "Although you can choose any of the Graph Digitizing Options for this Sample Graph, we recommend" _
                    & vbNewLine & "using the pre-selected Options shown." _
                    & vbNewLine & vbNewLine & "[Select the desired Digitizing Options and Click OK]"
            End If
            If bDemo = True And iXYDemoImage = 0 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT Software contains many useful" _
                    & vbNewLine & "Graph Digitizing Options." _
                    & vbNewLine & vbNewLine & "You can choose any Graph Digitizing Options" _
                    & vbNewLine & "that applies to your Own Sample Image." _
                    & vbNewLine & "(Click the Help Icons for additional descriptions)" _
                    & vbNewLine & vbNewLine & "[Select the desired Digitizing Options and Click OK]"
            End If
        End If

        If cTutorialAction = "XYDemoPasscode" Then
            LabelDemoTutorial.Text = "This Demo Allows you to Digitize" _
                & vbNewLine & "One of your Own Sample Images." _
                & vbNewLine & vbNewLine & "To Digitize your Own Sample Image," _
                & vbNewLine & "please provide the Imagecode shown to..." _
                & vbNewLine & "Email: passcode@vendor.example | Tel: 1-555-010-0199" _
                & vbNewLine & vbNewLine & "We can then provide the corresponding Passcode for your Own Sample Image."
        End If

        ' Steps from XYDigitize onward hide both Show Me buttons, because no icon is left to
        ' demonstrate.
        If cTutorialAction = "XYDigitize" Then
            LabelDemoTutorial.Text = vbNewLine & vbNewLine & vbNewLine & "Click the Digitize Button to Begin Digitizing..."
            ButtonTutorialShowMe.Visible = False
            ButtonTutorialShowMeAll.Visible = False
        End If

        If cTutorialAction = "XYPause" Then
            LabelDemoTutorial.Text = vbNewLine & vbNewLine & vbNewLine & "Click the Pause Button to Pause Automatic Digitizing" _
                & vbNewLine & vbNewLine & "and Switch to Manual Digitizing Mode..."
            ButtonTutorialShowMe.Visible = False
            ButtonTutorialShowMeAll.Visible = False
            ' These later steps also force the window visible, so it reappears if it was hidden
            ' while digitizing ran.
            Me.Visible = True
        End If

        If cTutorialAction = "XYContinue" Then
            LabelDemoTutorial.Text = "Manual Mode:" _
                & vbNewLine & vbNewLine & "Use your Mouse (right click)" _
                & vbNewLine & "or Keyboard (arrow keys and space bar)" _
                & vbNewLine & "to Digitize Points Manually." _
                & vbNewLine & vbNewLine & vbNewLine & "Click the Continue Button to Resume Automatic Digitizing..."
            ButtonTutorialShowMe.Visible = False
            ButtonTutorialShowMeAll.Visible = False
            Me.Visible = True
        End If

        If cTutorialAction = "XYManual" Then
            LabelDemoTutorial.Text = "Manual Mode:" _
                & vbNewLine & vbNewLine & "Use your Mouse (right click)" _
                & vbNewLine & "or Keyboard (arrow keys and space bar)" _
                & vbNewLine & "to Digitize Points Manually." _
                & vbNewLine & vbNewLine & "To Save or Copy the (x,y) Data use the" _
                & vbNewLine & "Options Menu or Toolbar..."
            ButtonTutorialShowMe.Visible = False
            ButtonTutorialShowMeAll.Visible = False
            Me.Visible = True
        End If

        If cTutorialAction = "XYSave" Then
            LabelDemoTutorial.Text = vbNewLine & "You can Save the (x,y) Data or Copy the (x,y) Data" _
                & vbNewLine & "to the Clipboard and Paste in Excel (or Other Programs)." _
                & vbNewLine & vbNewLine & vbNewLine & "To Save or Copy the (x,y) Data use the" _
                & vbNewLine & "Options Menu or Toolbar..."
            ButtonTutorialShowMe.Visible = False
            ButtonTutorialShowMeAll.Visible = False
            Me.Visible = True
        End If

        ' TestButtonShowMeXY runs before the text is built because it sets cMessage, which the
        ' text appends; reversing the order would show the previous step's hint.
        If cTutorialAction = "Color" And iXYColorType <> 4 Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Color Setup Icon" _
                & vbNewLine & "Directly on the Data Color you Want to Digitize." _
                & vbNewLine & vbNewLine & cMessage
            ' The second argument moves the pointer arrow vertically relative to the icon; icons
            ' that must sit above the curve get negative values that lift the arrow higher.
            Call ShowDemoArrowXY(formXY.IconColor, 10)
        End If
        ' Color type 4 changes only the wording, so the icon goes on the background colour to be
        ' ignored instead of on the data colour.
        If cTutorialAction = "Color" And iXYColorType = 4 Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & "Color Setup Icon" _
                & vbNewLine & "Directly on the Background Color you Want to Ignore." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconColor, 10)
        End If

        If cTutorialAction = "Data" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Data Color Setup Icon" _
                & vbNewLine & "Directly on the Data Color you Want to Digitize." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconData, 10)
        End If

        If cTutorialAction = "Grid" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Grid Color Setup Icon" _
                & vbNewLine & "Directly on the Center of One of the Main Grid Lines." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconGrid, 10)
        End If

        If cTutorialAction = "Xmin" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Xmin Setup Icon" _
                & vbNewLine & "to the Lowest (Leftmost) X Axis Tick/Scaling Mark." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconXmin, 15)
        End If

        If cTutorialAction = "Xmax" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Xmax Setup Icon" _
                & vbNewLine & "to the Highest (Rightmost) X Axis Tick/Scaling Mark." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconXmax, 15)
        End If

        If cTutorialAction = "Ymin" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Ymin Setup Icon" _
                & vbNewLine & "to the Lowest (Bottom) Y Axis Tick/Scaling Mark." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconYmin, 15)
        End If

        If cTutorialAction = "Ymax" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Ymax Setup Icon" _
                & vbNewLine & "to the Highest (Top) Y Axis Tick/Scaling Mark." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconYmax, 15)
        End If

        If cTutorialAction = "Origin" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Origin Setup Icon" _
                & vbNewLine & "to the Origin (r = 0, " & Chr(216) & " = 0) of the Polar Coordinate System." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconOrigin, 15)
        End If

        If cTutorialAction = "RTheta1" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "(r, " & Chr(216) & ") Setup Icon" _
                & vbNewLine & "to the Point (r, " & Chr(216) & ") of Known Value" _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconRTheta1, 15)
        End If

        If cTutorialAction = "RTheta2" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "(r, " & Chr(216) & ") Setup Icon" _
                & vbNewLine & "to the Point (r, " & Chr(216) & ") of Known Value" _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconRTheta2, 15)
        End If

        If cTutorialAction = "ULim" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Upper Limit Setup Icon" _
                & vbNewLine & "Slightly ABOVE the Highest Point on the Curve." _
                & vbNewLine & vbNewLine & cMessage
            ' Negative offset: the arrow is drawn 10 pixels higher than the icon-height baseline,
            ' above an icon that the user places slightly above the curve.
            Call ShowDemoArrowXY(formXY.IconULim, -10)
        End If

        If cTutorialAction = "LLim" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Lower Limit Setup Icon" _
                & vbNewLine & "Slightly BELOW the Lowest Point on the Curve." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconLLim, -10)
        End If

        If cTutorialAction = "Flat" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Flat Spot Setup Icon" _
                & vbNewLine & "Slightly ABOVE a Flat Portion of the Curve." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconFlat, -10)
        End If

        If cTutorialAction = "FlatGrid" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Flat Grid Setup Icon" _
                & vbNewLine & "Slightly ABOVE a Flat Portion of a Horizontal Grid Line." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconFlatGrid, -10)
        End If

        If cTutorialAction = "LLeft" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Lower Left Setup Icon" _
                & vbNewLine & "to the Lower Left Corner of the Area You Want to Scan." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconLLeft, 15)
        End If

        If cTutorialAction = "URight" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Upper Right Setup Icon" _
                & vbNewLine & "to the Upper Right Corner of the Area You Want to Scan." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconURight, 0)
        End If

        If cTutorialAction = "Begin" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Begin Setup Icon" _
                & vbNewLine & "Where You Want to Begin Digitizing." _
                & vbNewLine & vbNewLine & cMessage
            Call ShowDemoArrowXY(formXY.IconBegin, 10)
        End If

        If cTutorialAction = "End" Then
            Call TestButtonShowMeXY()
            ' Scan mode 3 changes only the wording, telling the user to place End where the
            ' direction reverses rather than where digitizing stops.
            If iXYScanModeValue <> 3 Then
                LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                    & vbNewLine & vbNewLine & "End Setup Icon" _
                    & vbNewLine & "Where You Want to End Digitizing." _
                    & vbNewLine & vbNewLine & cMessage
            End If
            If iXYScanModeValue = 3 Then
                LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                    & vbNewLine & vbNewLine & "End Setup Icon" _
                    & vbNewLine & "Where You Want to Reverse Direction." _
                    & vbNewLine & vbNewLine & cMessage
            End If
            Call ShowDemoArrowXY(formXY.IconEnd, 10)
        End If

        If cTutorialAction = "Divider" Then
            Call TestButtonShowMeXY()
            LabelDemoTutorial.Text = "Using your Mouse, Click and Drag the..." _
                & vbNewLine & vbNewLine & "Divider Setup Icon" _
                & vbNewLine & "Where You Want to Automatically Switch Line Follow Sides." _
                & vbNewLine & vbNewLine & cMessage
            ' The Divider arrow uses the largest upward lift, 22 pixels above the baseline.
            Call ShowDemoArrowXY(formXY.IconDivider, -22)
        End If

        ' Normal exit; without it execution would fall into ErrorHandler.
        Exit Sub
ErrorHandler:
        ' Records the routine name so GeneralErrorHandler can show it in its title and text.
        cLocation = "formTutorial: ShowTutorialMessageXY"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub ShowDemoArrowXY(ByVal myIcon As PictureBox, ByVal myIntegerY As Integer)

        ' The arrow sits right of the icon's left edge and above it. For Left 100, Width 35, Top
        ' 200, Height 30 and offset 15, X = 100 + CInt(35/1.75) = 120 and Y = 200 - 30 + 15 = 185.
        formXY.ImageDemoArrow.Location = New Point(myIcon.Left + CInt(myIcon.Width / 1.75), myIcon.Top - myIcon.Height + myIntegerY)
        formXY.ImageDemoArrow.Visible = True
        ' Child index 0 is the top of the z-order, so BringToFront runs only when another control
        ' currently covers the arrow.
        If formXY.ImageDemoArrow.Parent.Controls.GetChildIndex(formXY.ImageDemoArrow) <> 0 Then formXY.ImageDemoArrow.BringToFront()

    End Sub

    Private Sub DoTutorialActionXY()
        On Error GoTo ErrorHandler
        'freeze main gui
        Dim bSaveDigitizeButtonEnable As Boolean = formXY.ButtonXYDigitize.Enabled
        Dim bSaveShowMeButtonEnable As Boolean = ButtonTutorialShowMe.Enabled
        Dim bSaveShowMeAllButtonEnable As Boolean = ButtonTutorialShowMeAll.Enabled
        ' Disabling formXY stops the user from dragging icons while the scripted animation moves
        ' one.
        formXY.Enabled = False
        ButtonTutorialShowMe.Enabled = False
        ButtonTutorialShowMeAll.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        'find screen locations
        Call FindTutorialActionLocationsXY()

        ' The notice appears only for sample images 1 to 5; for the user's own image a missing
        ' path passes silently.
        If (iTutorialEndX = 0 Or iTutorialEndY = 0) AndAlso (iXYDemoImage >= 1 And iXYDemoImage <= 5) Then
            MessageBox.Show("The Graph Digitizing Mode or Settings for this Sample Graph Image have been changed from the default values. Therefore, the Show Me feature will not automatically place the Setup Icon." _
                            & vbNewLine & vbNewLine & "However, you can Click and Drag the Setup Icon to the desired position.", "Show Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'show the select action
        If iTutorialEndX <> 0 Or iTutorialEndY <> 0 Then Call MoveSetupIconActionXY()

        'unfreeze main gui
        formXY.Enabled = True
        formXY.ButtonXYDigitize.Enabled = bSaveDigitizeButtonEnable
        ButtonTutorialShowMe.Enabled = bSaveShowMeButtonEnable
        ButtonTutorialShowMeAll.Enabled = bSaveShowMeAllButtonEnable
        Me.Cursor = Cursors.Default

        ' An empty step name makes ShowTutorialMessageXY pick the next visible icon still at
        ' (0,0), so the tutorial moves on by itself once formXY reports that its icons are not all
        ' ready.
        If formXY.PBTestIconsReady() = False Then ShowTutorialMessageXY("")

        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: DoTutorialActionXY"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub MoveSetupIconActionXY()
        Dim i As Integer
        Dim iSteps As Integer
        On Error GoTo ErrorHandler
        'move icons
        iSteps = CInt(Math.Sqrt((iTutorialEndX - iTutorialBeginX) ^ 2 + (iTutorialEndY - iTutorialBeginY) ^ 2) / 2)
        If iSteps < 150 Then iSteps = 150
        Dim dXStep As Double = (iTutorialEndX - iTutorialBeginX) / iSteps
        Dim dYStep As Double = (iTutorialEndY - iTutorialBeginY) / iSteps
        ' The hint arrow is hidden so it does not point at the icon's old place during the drag.
        formXY.ImageDemoArrow.Visible = False
        formXY.ImageDemoMouseCursor.Location = New Point(iTutorialBeginX, iTutorialBeginY)
        formXY.ImageDemoMouseCursor.Visible = True
        formXY.ImageDemoMouseCursor.BringToFront()
        For i = 1 To iSteps
            ' Each frame recomputes the position from the begin point and i times the step,
            ' instead of adding to the previous position, so rounding does not build up and the
            ' last frame lands on the end point.
            formXY.ImageDemoMouseCursor.Location = New Point(iTutorialBeginX + CInt(i * dXStep) + IconPointMouseShift.X, iTutorialBeginY + CInt(i * dYStep) + IconPointMouseShift.Y)
            IconSender.Location = New Point(iTutorialBeginX + CInt(i * dXStep) - IconPointHotSpot.X, iTutorialBeginY + CInt(i * dYStep) - IconPointHotSpot.Y)
            ' A 10 ms pause per frame; 150 steps take about 1.5 seconds plus drawing time.
            formMain.MyDelay(10)
        Next i
        formXY.ImageDemoMouseCursor.Visible = False

        'update variables
        If iXYDemoImage = 1 Then
            If cTutorialAction = "Color" Then cForeColor = System.Drawing.Color.FromArgb(0, 0, 0) : cBackColor = Nothing : iXPosColor = 494 : iYPosColor = 1192
            ' Each axis step also sets formXY's matching demo flag and copies the value into its
            ' Temp variable, so both copies agree after the demo placement.
            If cTutorialAction = "Xmin" Then iXPosXmin = 250 : iYPosXmin = 1295 : sXValXmin = 0 : formXY.iDemoXminFlag = 1 : sXValXminTemp = sXValXmin
            If cTutorialAction = "Xmax" Then iXPosXmax = 1663 : iYPosXmax = 1293 : sXValXmax = 40 : formXY.iDemoXmaxFlag = 1 : sXValXmaxTemp = sXValXmax
            If cTutorialAction = "Ymin" Then iXPosYmin = 162 : iYPosYmin = 1295 : sYValYmin = 0 : formXY.iDemoYminFlag = 1 : sYValYminTemp = sYValYmin
            If cTutorialAction = "Ymax" Then iXPosYmax = 158 : iYPosYmax = 121 : sYValYmax = 100 : formXY.iDemoYmaxFlag = 1 : sYValYmaxTemp = sYValYmax
            If cTutorialAction = "ULim" Then iXPosULim = 935 : iYPosULim = 677
            If cTutorialAction = "LLim" Then iXPosLLim = 1141 : iYPosLLim = 1289
            If cTutorialAction = "Flat" Then iXPosFlat = 1221 : iYPosFlat = 1220
            If cTutorialAction = "Begin" Then iXPosBegin = 250 : iYPosBegin = 1258
            If cTutorialAction = "End" Then iXPosEnd = 1705 : iYPosEnd = 1258
        End If
        If iXYDemoImage = 2 Then
            ' This sample is set up by explicit RGB components instead of a colour object.
            If cTutorialAction = "Data" Then cForeColor = Nothing : cBackColor = Nothing : iRGB4A = 83 : iRGB5A = 83 : iRGB6A = 83 : iXPosColor = 341 : iYPosColor = 915
            If cTutorialAction = "Grid" Then cForeColor = Nothing : cBackColor = Nothing : iFilterDataColor = 254 : iFilterGridColor = 83 : iFilterColorAvg = 168 : iXPosColorGrid = 373 : iYPosColorGrid = 678
            If cTutorialAction = "Xmin" Then iXPosXmin = 190 : iYPosXmin = 1084 : sXValXmin = 0 : formXY.iDemoXminFlag = 1 : sXValXminTemp = sXValXmin
            If cTutorialAction = "Xmax" Then iXPosXmax = 1942 : iYPosXmax = 1084 : sXValXmax = 20 : formXY.iDemoXmaxFlag = 1 : sXValXmaxTemp = sXValXmax
            If cTutorialAction = "Ymin" Then iXPosYmin = 123 : iYPosYmin = 1081 : sYValYmin = 0 : formXY.iDemoYminFlag = 1 : sYValYminTemp = sYValYmin
            If cTutorialAction = "Ymax" Then iXPosYmax = 151 : iYPosYmax = 272 : sYValYmax = 100 : formXY.iDemoYmaxFlag = 1 : sYValYmaxTemp = sYValYmax
            If cTutorialAction = "ULim" Then iXPosULim = 1569 : iYPosULim = 275
            If cTutorialAction = "LLim" Then iXPosLLim = 1393 : iYPosLLim = 1063
            If cTutorialAction = "Flat" Then iXPosFlat = 1101 : iYPosFlat = 996
            If cTutorialAction = "Begin" Then iXPosBegin = 196 : iYPosBegin = 984
            If cTutorialAction = "End" Then iXPosEnd = 1971 : iYPosEnd = 1000
        End If
        If iXYDemoImage = 3 Then
            ' This sample sets both RGB and HSB component values for the colour step.
            If cTutorialAction = "Color" Then cForeColor = Nothing : cBackColor = Nothing : iRGB4A = 187 : iRGB5A = 98 : iRGB6A = 84 : iHSB4A = 8 : iHSB5A = 55 : iHSB6A = 73 : iXPosColor = 524 : iYPosColor = 869
            If cTutorialAction = "Xmin" Then iXPosXmin = 92 : iYPosXmin = 1088 : sXValXmin = -50 : formXY.iDemoXminFlag = 1 : sXValXminTemp = sXValXmin
            If cTutorialAction = "Xmax" Then iXPosXmax = 1365 : iYPosXmax = 1088 : sXValXmax = 20 : formXY.iDemoXmaxFlag = 1 : sXValXmaxTemp = sXValXmax
            If cTutorialAction = "Ymin" Then iXPosYmin = 63 : iYPosYmin = 1085 : sYValYmin = 0 : formXY.iDemoYminFlag = 1 : sYValYminTemp = sYValYmin
            If cTutorialAction = "Ymax" Then iXPosYmax = 63 : iYPosYmax = 210 : sYValYmax = 4 : formXY.iDemoYmaxFlag = 1 : sYValYmaxTemp = sYValYmax
            If cTutorialAction = "ULim" Then iXPosULim = 928 : iYPosULim = 75
            If cTutorialAction = "LLim" Then iXPosLLim = 784 : iYPosLLim = 1083
            If cTutorialAction = "Flat" Then iXPosFlat = 194 : iYPosFlat = 995
            If cTutorialAction = "Begin" Then iXPosBegin = 72 : iYPosBegin = 1051
            If cTutorialAction = "End" Then iXPosEnd = 1370 : iYPosEnd = 1030
        End If
        If iXYDemoImage = 4 Then
            If cTutorialAction = "Color" Then cForeColor = System.Drawing.Color.FromArgb(0, 0, 0) : cBackColor = Nothing : iXPosColor = 231 : iYPosColor = 372
            If cTutorialAction = "Xmin" Then iXPosXmin = 112 : iYPosXmin = 922 : sXValXmin = 0 : formXY.iDemoXminFlag = 1 : sXValXminTemp = sXValXmin
            If cTutorialAction = "Xmax" Then iXPosXmax = 1712 : iYPosXmax = 922 : sXValXmax = 8 : formXY.iDemoXmaxFlag = 1 : sXValXmaxTemp = sXValXmax
            If cTutorialAction = "Ymin" Then iXPosYmin = 112 : iYPosYmin = 922 : sYValYmin = 0 : formXY.iDemoYminFlag = 1 : sYValYminTemp = sYValYmin
            If cTutorialAction = "Ymax" Then iXPosYmax = 112 : iYPosYmax = 92 : sYValYmax = 2.5 : formXY.iDemoYmaxFlag = 1 : sYValYmaxTemp = sYValYmax
            If cTutorialAction = "ULim" Then iXPosULim = 1609 : iYPosULim = 177
            If cTutorialAction = "LLim" Then iXPosLLim = 1052 : iYPosLLim = 906
            If cTutorialAction = "Flat" Then iXPosFlat = 424 : iYPosFlat = 194
            If cTutorialAction = "Begin" Then iXPosBegin = 116 : iYPosBegin = 551
            If cTutorialAction = "End" Then iXPosEnd = 1708 : iYPosEnd = 227
        End If
        If iXYDemoImage = 5 Then
            ' For sample 5 the colour step only clears the colours; no position is stored, so the
            ' Color icon stays counted as unplaced.
            If cTutorialAction = "Color" Then cForeColor = Nothing : cBackColor = Nothing
            If cTutorialAction = "Xmin" Then iXPosXmin = 51 : iYPosXmin = 514 : sXValXmin = 0 : formXY.iDemoXminFlag = 1 : sXValXminTemp = sXValXmin
            If cTutorialAction = "Xmax" Then iXPosXmax = 891 : iYPosXmax = 514 : sXValXmax = 8 : formXY.iDemoXmaxFlag = 1 : sXValXmaxTemp = sXValXmax
            If cTutorialAction = "Ymin" Then iXPosYmin = 53 : iYPosYmin = 514 : sYValYmin = 0 : formXY.iDemoYminFlag = 1 : sYValYminTemp = sYValYmin
            If cTutorialAction = "Ymax" Then iXPosYmax = 53 : iYPosYmax = 54 : sYValYmax = 2.5 : formXY.iDemoYmaxFlag = 1 : sYValYmaxTemp = sYValYmax
        End If
        ' The axis tilt is recomputed whenever either X mark moves, since it depends on both.
        If cTutorialAction = "Xmin" Or cTutorialAction = "Xmax" Then
            ' Both X marks must be placed (not at (0,0)), and their X positions must differ to
            ' avoid dividing by zero.
            If iXPosXmin <> iXPosXmax And (iXPosXmin <> 0 Or iYPosXmin <> 0) And (iXPosXmax <> 0 Or iYPosXmax <> 0) Then
                ' Atan of the Xmin-to-Xmax slope gives the x-axis tilt, and 57.2957795 converts
                ' radians to degrees. Sample 1 gives dy = 1293 - 1295 = -2 and dx = 1663 - 250 =
                ' 1413, about -0.0014 rad or -0.081 degrees.
                sThetaRadians = CSng(Math.Atan((iYPosXmax - iYPosXmin) / (iXPosXmax - iXPosXmin)))
                sThetaDegrees = CSng(57.2957795 * sThetaRadians)
            End If
        End If
        ' Hands the updated globals back to formXY to redraw its icons.
        formXY.DSTutorialUpdateIcons()

        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: MoveSetupIconAction"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub TestButtonShowMeXY()
        Dim bShowButton As Boolean = False
        'determine button visibility
        If iXYDemoImage = 1 Or iXYDemoImage = 3 Or iXYDemoImage = 4 Then
            ' Single-line If/Else: a step outside the list explicitly resets the flag to False.
            If cTutorialAction = "Color" Or cTutorialAction = "Xmin" Or cTutorialAction = "Xmax" Or cTutorialAction = "Ymin" Or cTutorialAction = "Ymax" Or cTutorialAction = "ULim" Or cTutorialAction = "LLim" Or cTutorialAction = "Flat" Or cTutorialAction = "Begin" Or cTutorialAction = "End" Then bShowButton = True Else bShowButton = False
        End If
        If iXYDemoImage = 2 Then
            If cTutorialAction = "Data" Or cTutorialAction = "Grid" Or cTutorialAction = "Xmin" Or cTutorialAction = "Xmax" Or cTutorialAction = "Ymin" Or cTutorialAction = "Ymax" Or cTutorialAction = "ULim" Or cTutorialAction = "LLim" Or cTutorialAction = "Flat" Or cTutorialAction = "Begin" Or cTutorialAction = "End" Then bShowButton = True Else bShowButton = False
        End If
        If iXYDemoImage = 5 Then
            If cTutorialAction = "Xmin" Or cTutorialAction = "Xmax" Or cTutorialAction = "Ymin" Or cTutorialAction = "Ymax" Then bShowButton = True Else bShowButton = False
        End If
        'update tutorial form buttons
        ButtonTutorialShowMe.Visible = bShowButton
        ButtonTutorialShowMeAll.Visible = bShowButton
        'update tutorial form button message
        If iXYDemoImage <> 0 Then
            ' cMessage is the hint line that ShowTutorialMessageXY appends to the label, so it is
            ' empty whenever Show Me is not offered.
            If bShowButton = True Then cMessage = "(Click Show Me Button for Tutorial Action)" Else cMessage = ""
        End If
        ' For the user's own image only Show Me All stays available, since no preset positions
        ' exist to animate.
        If iXYDemoImage = 0 Then ButtonTutorialShowMe.Visible = False : ButtonTutorialShowMeAll.Visible = True : cMessage = ""

    End Sub

    Public Sub ShowTutorialMessageGel(ByVal myString As String)
        On Error GoTo ErrorHandler

        'initialize message
        cTutorialAction = ""
        LabelDemoTutorial.Text = ""


        'find current action
        If cTutorialAction = "" And myString = "GelDemoSetup" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "GelSetupMode" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "GelSetupOptions" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "GelDemoPasscode" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "GelSingleBackGround" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "GelMainMessage" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "GelDensity" Then cTutorialAction = myString
        If cTutorialAction = "" And myString = "GelSave" Then cTutorialAction = myString


        'create message string
        If cTutorialAction = "GelDemoSetup" Then
            LabelDemoTutorial.Text = "This Demo Program includes 3 Sample Gel Images." _
                & vbNewLine & vbNewLine & "You can also Analyze one of your own Gel Images." _
                & vbNewLine & vbNewLine & "We recommend first Analyzing one of the included" _
                & vbNewLine & "Sample Images to demonstrate the use of the software." _
                & vbNewLine & vbNewLine & "[Select the desired Gel Image and Click OK]"
        End If

        If cTutorialAction = "GelSetupMode" Then
            ' Sample gels are numbered 1 to 3. Own images get the alternative text only when bDemo
            ' is set.
            If iGelDemoImage >= 1 And iGelDemoImage <= 3 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT gel Software contains several useful" _
                    & vbNewLine & "Gel Analysis Modes." _
                    & vbNewLine & vbNewLine & "Although you can choose any of the Gel Analysis Modes for this Sample Gel, we recommend" _
                    & vbNewLine & "choosing the Flashing Mode (Default)." _
                    & vbNewLine & vbNewLine & "[Select the desired Analysis Mode and Click OK]"
            End If
            If bDemo = True And iGelDemoImage = 0 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT gel Software contains several useful" _
                    & vbNewLine & "Gel Analysis Modes." _
                    & vbNewLine & vbNewLine & "You can choose any Gel Analysis Mode" _
                    & vbNewLine & "that applies to your Own Sample Image." _
                    & vbNewLine & "(Click the Help Icons for additional descriptions)" _
                    & vbNewLine & vbNewLine & "[Select the desired Analysis Mode and Click OK]"
            End If
        End If

        If cTutorialAction = "GelSetupOptions" Then
            If iGelDemoImage >= 1 And iGelDemoImage <= 3 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT gel Software contains many useful" _
                    & vbNewLine & "Gel Analysis Options." _
                    & vbNewLine & vbNewLine & "Although you can choose any of the Gel Analysis Options for this Sample Gel, we recommend" _
                    & vbNewLine & "using the pre-selected Options shown." _
                    & vbNewLine & vbNewLine & "[Select the desired Analysis Options and Click OK]"
            End If
            If bDemo = True And iGelDemoImage = 0 Then
                LabelDemoTutorial.Text = "The UN-SCAN-IT gel Software contains many useful" _
                    & vbNewLine & "Gel Analysis Options." _
                    & vbNewLine & vbNewLine & "You can choose any Gel Analysis Options" _
                    & vbNewLine & "that applies to your Own Sample Image." _
                    & vbNewLine & "(Click the Help Icons for additional descriptions)" _
                    & vbNewLine & vbNewLine & "[Select the desired Analysis Options and Click OK]"
            End If
        End If

        If cTutorialAction = "GelDemoPasscode" Then
            LabelDemoTutorial.Text = "This Demo Allows you to Analyze" _
                & vbNewLine & "One of your Own Sample Images." _
                & vbNewLine & vbNewLine & "To Analyze your Own Sample Image," _
                & vbNewLine & "please provide the Imagecode shown to..." _
                & vbNewLine & "Email: passcode@vendor.example | Tel: 1-555-010-0199" _
                & vbNewLine & vbNewLine & "We can then provide the corresponding Passcode for your Own Sample Image."
        End If

        If cTutorialAction = "GelSingleBackGround" Then
            ' Called for its effect on the buttons and cMessage; this step's text does not append
            ' cMessage.
            Call TestButtonShowMeGel()
            LabelDemoTutorial.Text = "Using your Mouse..." _
                & vbNewLine & vbNewLine & "Draw a Small Rectangle Enclosing a" _
                & vbNewLine & "Single Background Region..."
        End If

        If cTutorialAction = "GelMainMessage" Then
            Call TestButtonShowMeGel()
            ' A non-empty main message label, other than the standard draw-boxes prompt, means
            ' formGel is showing its own instructions, so the tutorial points there and hides Show
            ' Me.
            If formGel.LabelGelMessageMain.Text <> "" And formGel.LabelGelMessageMain.Text <> formGel.cGelDrawSegBoxMessage Then
                LabelDemoTutorial.Text = "See Instructions below Main Gel Image..."
                ButtonTutorialShowMe.Visible = False
                ButtonTutorialShowMeAll.Visible = False
            Else
                ' cGelModeText3 supplies the box wording for the current mode, and cMessage holds
                ' the hint set just above by TestButtonShowMeGel.
                LabelDemoTutorial.Text = "Using your Mouse..." _
                    & vbNewLine & vbNewLine & "Draw " & cGelModeText3 & " Boxes on the Main Gel Image." _
                    & vbNewLine & "After all Boxes have been drawn select Analyze..." _
                    & vbNewLine & vbNewLine & cMessage
            End If
        End If

        If cTutorialAction = "GelDensity" Then
            Call TestButtonShowMeGel()
            LabelDemoTutorial.Text = "A Density Profile for each Lane is diplayed where each Peak corresponds to each Band in the Lane." _
                & vbNewLine & vbNewLine & "Peak baselines can be adjusted, and can also be added or deleted using the Buttons." _
                & vbNewLine & vbNewLine & "Click the Quantify Peaks and Continue Button to proceed through each Lane to the Results Screen."
            ButtonTutorialShowMe.Visible = False
            ButtonTutorialShowMeAll.Visible = False
        End If

        If cTutorialAction = "GelSave" Then
            LabelDemoTutorial.Text = "You can Save the Gel Data or Copy the Gel Data" _
                & vbNewLine & "to the Clipboard and Paste in Excel (or other programs)." _
                & vbNewLine & vbNewLine & "To Save or Copy the Gel Data use the" _
                & vbNewLine & "Options Menu or Toolbar..." _
                & vbNewLine & vbNewLine & vbNewLine & "(click the heading of any data column in the Results Spreadsheet for column definitions."
            ButtonTutorialShowMe.Visible = False
            ButtonTutorialShowMeAll.Visible = False
            ' Like the XY save step, it forces the window visible again.
            Me.Visible = True
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: ShowTutorialMessageGel"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub DoTutorialActionGel()
        Dim iIconIndex As Integer
        On Error GoTo ErrorHandler

        'variables
        Dim bSaveAnalyzeButtonEnable As Boolean = formGel.ButtonGelAnalyze.Enabled
        Dim bSaveShowMeButtonEnable As Boolean = ButtonTutorialShowMe.Enabled
        Dim bSaveShowMeAllButtonEnable As Boolean = ButtonTutorialShowMeAll.Enabled
        Dim bMessageShowing As Boolean = False
        Dim iMaxIconIndex As Integer = 0

        'freeze main gui
        formGel.Enabled = False
        ButtonTutorialShowMe.Enabled = False
        ButtonTutorialShowMeAll.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        'find max number of icons
        If iGelDemoImage = 1 Then iMaxIconIndex = 4
        If iGelDemoImage = 2 Then iMaxIconIndex = 4
        If iGelDemoImage = 3 Then iMaxIconIndex = 1

        For iIconIndex = 1 To iMaxIconIndex
            'find screen locations
            Call FindTutorialActionLocationsGel(iIconIndex)

            ' bMessageShowing keeps the notice to one box per click, even when every box in the
            ' loop fails.
            If (iTutorialEndX = 0 Or iTutorialEndY = 0) And bMessageShowing = False Then
                bMessageShowing = True
                If iGelDemoImage >= 1 And iGelDemoImage <= 3 Then
                    MessageBox.Show("The Gel Analysis Mode or Settings for this Sample Gel Image have been changed from the default values. Therefore, the Show Me feature will not automatically draw the analysis Boxes." _
                                    & vbNewLine & vbNewLine & "However, you can use your Mouse to draw the Boxes.", "Show Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            'show the select action
            If iTutorialEndX <> 0 Or iTutorialEndY <> 0 Then Call MoveSetupIconActionGel(iIconIndex)
        Next iIconIndex


        'show current situation
        formGel.DSShowMeAll()
        formGel.RectangleShapeTutorial1.Visible = False
        formGel.RectangleShapeTutorial2.Visible = False
        formGel.RectangleShapeTutorial3.Visible = False
        formGel.RectangleShapeTutorial4.Visible = False
        Call ShowTutorialMessageGel("GelMainMessage")

        'unfreeze main gui
        formGel.Enabled = True
        formGel.ButtonGelAnalyze.Enabled = bSaveAnalyzeButtonEnable
        ButtonTutorialShowMe.Enabled = bSaveShowMeButtonEnable
        ButtonTutorialShowMeAll.Enabled = bSaveShowMeAllButtonEnable
        Me.Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: DoTutorialActionGel"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub FindTutorialActionLocationsGel(ByVal myInteger As Integer)
        On Error GoTo ErrorHandler

        'unscanit - convert pixel to unscanned values
        iTutorialBeginX = 0
        iTutorialEndX = 0
        iTutorialBeginY = 0
        iTutorialEndY = 0

        'if different than default values then exit sub.
        If iGelDemoImage = 1 And (iGelScanMode <> 1 Or iGelNegative <> 1 Or iGelBackCorrection <> 1 Or iGelBackCorrectionLane <> 1 Or iGelDrawMethod <> 1 Or iGelDrawMethodLane <> 1 Or iGelLaneWidthMode <> 1) Then Exit Sub
        If iGelDemoImage = 2 And (iGelScanMode <> 2 Or iGelNegative <> 2 Or iGelBackCorrection <> 2 Or iGelBackCorrectionSegment <> 2 Or iGelDrawMethod <> 1 Or iGelDrawMethodSegment <> 1) Then Exit Sub
        If iGelDemoImage = 3 And (iGelScanMode <> 3 Or iGelNegative <> 1 Or iGelBackCorrection <> 2 Or iGelBackCorrectionDotBlot <> 2 Or iGelDrawMethod <> 2 Or iGelDrawMethodDotBlot <> 2) Then Exit Sub

        'set demo button
        If iGelDemoImage = 1 Then
            ' Box corners are in image pixels for the sample image; one line per lane index, with
            ' the same height on every lane.
            If myInteger = 1 Then iTutorialBeginX = 13 : iTutorialEndX = 161 : iTutorialBeginY = 16 : iTutorialEndY = 552
            If myInteger = 2 Then iTutorialBeginX = 179 : iTutorialEndX = 327 : iTutorialBeginY = 16 : iTutorialEndY = 552
            If myInteger = 3 Then iTutorialBeginX = 350 : iTutorialEndX = 498 : iTutorialBeginY = 16 : iTutorialEndY = 552
            If myInteger = 4 Then iTutorialBeginX = 525 : iTutorialEndX = 673 : iTutorialBeginY = 16 : iTutorialEndY = 552
        End If

        If iGelDemoImage = 2 Then
            If myInteger = 1 Then iTutorialBeginX = 38 : iTutorialEndX = 246 : iTutorialBeginY = 534 : iTutorialEndY = 613
            If myInteger = 2 Then iTutorialBeginX = 262 : iTutorialEndX = 470 : iTutorialBeginY = 534 : iTutorialEndY = 613
            If myInteger = 3 Then iTutorialBeginX = 486 : iTutorialEndX = 694 : iTutorialBeginY = 534 : iTutorialEndY = 613
            If myInteger = 4 Then iTutorialBeginX = 710 : iTutorialEndX = 918 : iTutorialBeginY = 534 : iTutorialEndY = 613
        End If

        If iGelDemoImage = 3 Then
            If myInteger = 1 Then iTutorialBeginX = 10 : iTutorialEndX = 88 : iTutorialBeginY = 27 : iTutorialEndY = 107
        End If

        'exit sub if demo = 0
        If iTutorialBeginX = 0 And iTutorialEndX = 0 And iTutorialBeginY = 0 And iTutorialEndY = 0 Then Exit Sub

        ' Scales image pixels to panel pixels only when the sizes differ, truncating with Int. An
        ' image 700 wide on a 1050 panel maps BeginX 179 to 179/700*1050 = 268.5, then 268.
        If iPanelWidth = iImageWidth Then
            iTutorialBeginX = iTutorialBeginX
        Else
            iTutorialBeginX = CInt(Int(iTutorialBeginX / iImageWidth * iPanelWidth))
        End If
        If iPanelWidth = iImageWidth Then
            iTutorialEndX = iTutorialEndX
        Else
            iTutorialEndX = CInt(Int(iTutorialEndX / iImageWidth * iPanelWidth))
        End If
        If iPanelHeight = iImageHeight Then
            iTutorialBeginY = iTutorialBeginY
        Else
            iTutorialBeginY = CInt(Int(iTutorialBeginY / iImageHeight * iPanelHeight))
        End If
        If iPanelHeight = iImageHeight Then
            iTutorialEndY = iTutorialEndY
        Else
            iTutorialEndY = CInt(Int(iTutorialEndY / iImageHeight * iPanelHeight))
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: FindTutorialActionLocationsGel"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub MoveSetupIconActionGel(ByVal myInteger As Integer)
        Dim iSteps As Integer
        On Error GoTo ErrorHandler
        ' Box index 1 to 4 selects the matching tutorial rectangle on formGel.
        Dim shape As Microsoft.VisualBasic.PowerPacks.RectangleShape = Nothing
        If myInteger = 1 Then shape = formGel.RectangleShapeTutorial1
        If myInteger = 2 Then shape = formGel.RectangleShapeTutorial2
        If myInteger = 3 Then shape = formGel.RectangleShapeTutorial3
        If myInteger = 4 Then shape = formGel.RectangleShapeTutorial4

        'find shift pixels
        If iGelDemoImage = 1 Then iSteps = 125
        If iGelDemoImage = 2 Then iSteps = 100
        If iGelDemoImage = 3 Then iSteps = 150
        'drag icons
        Dim dXStep As Double = (iTutorialEndX - iTutorialBeginX) / iSteps
        Dim dYStep As Double = (iTutorialEndY - iTutorialBeginY) / iSteps
        formGel.ImageDemoMouseCursor.Location = New Point(iTutorialBeginX, iTutorialBeginY)
        ' The rectangle's corner is pinned at the begin point; only its size changes during the
        ' drag.
        shape.Location = New Point(iTutorialBeginX, iTutorialBeginY)
        formGel.ImageDemoMouseCursor.Visible = True
        shape.Visible = True
        shape.BringToFront()
        ' The cursor is raised after the shape so it is drawn on top of the growing rectangle.
        formGel.ImageDemoMouseCursor.BringToFront()
        Dim i As Integer
        For i = 1 To iSteps
            formGel.ImageDemoMouseCursor.Location = New Point(iTutorialBeginX + CInt(i * dXStep) + IconPointMouseShift.X, iTutorialBeginY + CInt(i * dYStep) + IconPointMouseShift.Y)
            ' Size is taken from the cursor's actual position, so the box edge follows the cursor
            ' image, including IconPointMouseShift, rather than the bare path.
            shape.Width = formGel.ImageDemoMouseCursor.Left - iTutorialBeginX
            shape.Height = formGel.ImageDemoMouseCursor.Top - iTutorialBeginY
            formMain.MyDelay(10)
        Next i
        ' The finished rectangle stays visible; DoTutorialActionGel hides all four after the loop.
        formGel.ImageDemoMouseCursor.Visible = False

        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: MoveSetupIconAction"
        Call GeneralErrorHandler()
        Exit Sub

    End Sub

    Private Sub TestButtonShowMeGel()
        Dim bShowButton As Boolean = False
        'determine button visibility
        If iGelDemoImage = 1 Then If iGelScanMode = 1 And iGelProgressFlag = 0 And iGelNum <= 1 Then bShowButton = True Else bShowButton = False
        If iGelDemoImage = 2 Then If iGelScanMode = 2 And iGelProgressFlag = 0 And iGelNum <= 1 Then bShowButton = True Else bShowButton = False
        If iGelDemoImage = 3 Then If iGelScanMode = 3 And iGelProgressFlag = 0 And iGelNum <= 1 Then bShowButton = True Else bShowButton = False
        'update tutorial form buttons
        ButtonTutorialShowMe.Visible = bShowButton
        ' Show Me All is never offered for the gel samples; only the own-image case below shows
        ' it.
        ButtonTutorialShowMeAll.Visible = False
        'update tutorial form button message
        If iGelDemoImage <> 0 Then
            If bShowButton = True And iGelProgressFlag = 0 Then cMessage = "(Click Show Me Button for Tutorial Action)" Else cMessage = ""
        End If
        ' For the user's own image Show Me is hidden and Show Me All shown, with no hint text.
        If iGelDemoImage = 0 Then ButtonTutorialShowMe.Visible = False : ButtonTutorialShowMeAll.Visible = True : cMessage = ""

    End Sub

    Private Sub AdjustFontsDpi()
        On Error GoTo ErrorHandler
        'this procedure adjusts fonts that are also affected by dpi screen settings
        '(procedure not changed when loading new image)
        LabelDemoTutorial.Font = New Font(LabelDemoTutorial.Font.Name, LabelDemoTutorial.Font.Size / sSystemGridDpiRatio, LabelDemoTutorial.Font.Style)
        Exit Sub
ErrorHandler:
        cLocation = "formTutorial: AdjustFontsDpi"
        Call GeneralErrorHandler()
        Exit Sub
    End Sub

    Private Sub GeneralErrorHandler()
        ' Undoes the freeze that the animation routines apply, restoring the cursor and
        ' re-enabling the owning form, so an error does not leave it locked.
        Me.Cursor = Cursors.Default
        If cTutorialType = "XY" Then formXY.Enabled = True
        If cTutorialType = "Gel" Then formGel.Enabled = True
        ' A zero error number means there is nothing to report, and the handler only restores the
        ' UI.
        If Err.Number <> 0 Then
            ' The message combines the runtime error description with the routine name from
            ' cLocation.
            cMessage = "A general error of type..." _
                & vbNewLine & "   ' " & Err.Description & "'" _
                & vbNewLine & vbNewLine & "occurred in module... " _
                & vbNewLine & "   '" & cLocation & "'" _
                & vbNewLine & vbNewLine & vbNewLine & "Please contact customer support if this error persists:" _
                & vbNewLine & vbNewLine & "Example Labs, Inc." _
                & vbNewLine & "Tel: 1-555-010-0199 (U.S.A)" _
                & vbNewLine & "E-mail: info@vendor.example"
            iMessageButton = CInt(MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error))
            ' Clears the error so later Err checks in the same flow start clean.
            Err.Clear()
            ' Cancel closes the tutorial window; Retry returns to the caller, which then runs its
            ' own Exit Sub without repeating the failed routine.
            If iMessageButton = vbCancel Then
                If iMessageButton = vbCancel Then Me.Close() Else Exit Sub
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

End Class
