Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to the field. Assigning another object moves those
    ''' handlers to the new object, and assigning Nothing detaches them. Renaming a field breaks
    ''' every Handles clause that names it.
    ''' </summary>
    Friend WithEvents mnuGel As System.Windows.Forms.MenuStrip
    Friend WithEvents tbrGel As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuGelOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelCopySegment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelDeleteSegment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelDeleteAllSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelAlignSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSlideSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelDrawingMethod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelLaneCloneDrawingSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSegmentCloneDrawingSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGelMWCalculationMethod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSegmentLabelPositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelHideShowSegmentLabels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGelExpandGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSetScreenColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelCurrentSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGelCopyScreenImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSaveGelData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSaveIntensityCalibrationData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelSaveSegmentPositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelLoadSegmentPositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGelExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAlignLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAlignRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAlignTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAlignBottom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAlignWidth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAlignHeight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelStandardDrawingMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelCloneDrawingMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAdjustNumberOfLanes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAdjustHorizontalSpacingOfLanes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAdjustNumberOfSegmentColumns As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAdjustNumberOfSegmentRows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAdjustHorizontalSpacingOfSegment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelAdjustVerticalSpacingOfSegments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelPropToLogMW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelPropToMW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelPropTo1LogMW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGelPropTo1MW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonDensityResolve As System.Windows.Forms.Button
    Friend WithEvents ButtonDensityCopyScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonDensitySaveXY As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsSaveClip As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsBack As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsMW As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsConcent As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsNormalize As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsExpand As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsSaveFile As System.Windows.Forms.Button
    Friend WithEvents ArrayLabelSegBox As System.Windows.Forms.Label
    Friend WithEvents LabelGelToolsDrawMessage As System.Windows.Forms.Label
    Friend WithEvents PanelDensityMain As System.Windows.Forms.Panel
    Friend WithEvents LabelPictureBoxGelMain0 As System.Windows.Forms.Label
    Friend WithEvents LabelPanelDensityMain0 As System.Windows.Forms.Label
    Friend WithEvents PanelDensitySide As System.Windows.Forms.Panel
    Friend WithEvents LabelPanelDensitySide0 As System.Windows.Forms.Label
    Friend WithEvents LabelDum1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ArrayRectangleShapeSegBox As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ArrayOvalShapeSegBox As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents ArrayLineShapeSegBox As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents PanelACGT As System.Windows.Forms.Panel
    Friend WithEvents LabelPanelACGT0 As System.Windows.Forms.Label
    Friend WithEvents ArrayRectangleShapeDensitySide As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ArrayLabelDensitySide As System.Windows.Forms.Label
    Friend WithEvents LabelDum2 As System.Windows.Forms.Label
    Friend WithEvents PanelDensityBottom As System.Windows.Forms.Panel
    Friend WithEvents LabelPanelDensityBottom0 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ArrayRectangleShapeDensityBottom As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ArrayRectangleShapeDensityDragBox2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ArrayRectangleShapeDensityDragBox1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ArrayLineShapeDensityBaseline As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ArrayLabelDensityPeakName As System.Windows.Forms.Label
    Friend WithEvents ArrayLabelDensityPeakArea As System.Windows.Forms.Label
    Friend WithEvents ArrayLineShapeDensityDragVertical2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ArrayLineShapeDensityDragVertical1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LabelDensityYmax As System.Windows.Forms.Label
    Friend WithEvents LabelDensityYmin As System.Windows.Forms.Label
    Friend WithEvents LabelDensityXmax As System.Windows.Forms.Label
    Friend WithEvents LabelDensityXmin As System.Windows.Forms.Label
    Friend WithEvents PictureBoxDensityLabel As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxConcentrationLabel As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxMolWeightLabel As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxCalibrationCurveLegend As System.Windows.Forms.PictureBox
    Friend WithEvents LabelCalibrationCurveFX As System.Windows.Forms.Label
    Friend WithEvents LabelCalibrationCurveY As System.Windows.Forms.Label
    Friend WithEvents LabelCalibrationCurveX As System.Windows.Forms.Label
    Friend WithEvents TimerHighlight As System.Windows.Forms.Timer
    Friend WithEvents ButtonGelMessageMainHelp As System.Windows.Forms.Button
    Friend WithEvents LeftPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WidthValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HeightValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelNumericUpDownCloneFrom As System.Windows.Forms.Label
    Friend WithEvents LineShapeDistance As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ButtonDistanceClose As System.Windows.Forms.Button
    Friend WithEvents GridGelDataTemp As System.Windows.Forms.DataGridView
    Friend WithEvents Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbrGelSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RectangleShapeBackground As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ButtonDensityHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonResultsHelp As System.Windows.Forms.Button
    Friend WithEvents PixelTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Concentration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RelMobility As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MolWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PixelTotalPct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SegmentSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SegmentSizePct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxPixel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvgPixel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineShapeRelMobYStart As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShapeRelMobYTracking As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents mnuGelHideShowYPositionLines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrGelSetDigitizingSpeed As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbrGelSpeed1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrGelSpeed0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelGelMessageResults As System.Windows.Forms.Panel
    Friend WithEvents LabelGelMessageResults As System.Windows.Forms.Label
    Friend WithEvents PictureBoxDensityMain As System.Windows.Forms.PictureBox
    Friend WithEvents LabelDensityTitleArea As System.Windows.Forms.Label
    Friend WithEvents LabelDensityTitlePeak As System.Windows.Forms.Label
    Friend WithEvents PictureBoxDensityAreaLabels As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDensityPeakLabels As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDensityBottom As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDensitySide As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxACGT As System.Windows.Forms.PictureBox
    Friend WithEvents ImageDemoMouseCursor As System.Windows.Forms.PictureBox
    Friend WithEvents RectangleShapeTutorial4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShapeTutorial3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShapeTutorial2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShapeTutorial1 As Microsoft.VisualBasic.PowerPacks.RectangleShape

#Region "Declarations"

    'Flags and Counters
    Private iResizeWidth As Integer
    Private iResizeHeight As Integer
    Private iGelTestNegative As Integer     'Gel setup, test for a negative relative mobility
    ''' <summary>
    ''' A Single keeps about seven significant digits. Once a running total reaches 16,777,216,
    ''' adding 1 leaves it unchanged, so large sums lose their low digits and should be compared
    ''' with a tolerance.
    ''' </summary>
    Private sGelTotal1 As Single
    Private sGelTotal2 As Single
    Private sGelTotal3 As Single
    Private sGelTotal4 As Single
    Private sGelTotal5 As Single
    Private sGelTotal6 As Single
    Private iGelIndex As Integer            'Counter for all loops. Changes value depending on if its in background, dragbox, or standard loop
    Private iGelMoveCount As Integer        'Counter only used for background, dragbox, or lanes
    Private iDragYPositionIndex As Integer 'variable to to run drag loop that draws Ypositions on screen
    Private iNormalizeIndex As Integer      'Counter (not in loop) showing if MW button has been pressed
    Private sBackSubVar1 As Single          'Variable for subtracting background, starts with first densty of background subtration
    ''' <summary>
    ''' These Singles follow the same seven-digit limit, so subtracting a small background from a
    ''' large density can leave the density unchanged.
    ''' </summary>
    Private sBackSubVar2 As Single          'Variable for subtracting background, starts with second density of background subtration
    Private sBackSubVar3 As Single          'Variable for subtracting background, starts with third density of background subtration
    Private sBackSubVar4 As Single          'Variable for subtracting background, starts with fourth density of background subtration
    Private sBackSubVar5 As Single          'Variable for subtracting background, starts with fifth density of background subtration
    Private sBackSubVar6 As Single          'Variable for subtracting background, starts with sixth density of background subtration
    Private iGelMaxLaneWidth As Integer     'variable of maximum lane width in a gel documents
    Private iGelMaxLaneHeight As Integer    'variable of maximum lane height in a gel documents
    Private iSegSatVar1 As Integer          'Variable for color saturation, starts with RED
    Private iSegSatVar2 As Integer          'Variable for color saturation, starts with GREEN
    Private iSegSatVar3 As Integer          'Variable for color saturation, starts with BLUE

    'Set Ydrag boxes

    'Segment Bounding Box Variables
    'Density Plot, Lane Profile, & Peak Table Variables

    'Segment Band Array Variables
    Private bGoBackFlag As Boolean
    Private bSequenceVerticalWarning As Boolean
    Private iSetBackgroundLeft As Integer
    Private iSetBackgroundRight As Integer
    Private iSetBackgroundTop As Integer
    Private iSetBackgroundBottom As Integer
    Private iTestBackgroundFlag As Integer

    'Density Plot, Plot Profile, & Peak Table Variables
    Private iDensityNum As Integer          'Variable for setting density lanes numbers
    Private iPeakCount As Integer           'Variable for setting peak indexs
    Private iPeakCount2 As Integer          'Variable for setting peak indexs
    Private iPeakCount3 As Integer          'Variable for setting peak indexs
    Private iPeakIndex As Integer           'Variable for setting peak number
    Private iPeakIndex2 As Integer          'Variable for setting peak number
    Private sDensityArea As Single          'Variable for setting peak areas before clicking multiple peak quantify
    Private sGelXmin As Single              'variable for getting the global minimum x value before adjusting to pixels
    Private sGelXmax As Single              'variable for getting the global maximum x value before adjusting to pixels
    Private sGelYmin As Single              'variable for getting the global minimum y value before adjusting to pixels
    Private sGelYmax As Single              'variable for getting the global maximum y value before adjusting to pixels
    Private sGelXdif As Single              'total width of all lanes before changing to pixels
    Private sGelYdif As Single              'total height of all axes before changing to pixels
    Private iDensityLCP As Integer          'variable for storing the number of Y drag boxes
    Private iDensityRCP As Integer          'variable for storing the number of X drag boxes
    Private cDensityDragVar As String       'Variable for marking backgrounds bigger than lanes
    Private iRelMobilityVar1 As Integer     'Variable for setting relative mobility
    Private iRelMobilityVar2 As Integer     'Variable for setting relative mobility
    Private iDensitySmoothVar As Integer
    Private iDensityClickFlag As Integer    'variable for singling when the density click function has been triggered
    Private iDensityBoxIndex As Integer     'counter 

    Private iGelBackVar1 As Integer         'Counter for background subtraction in red 
    Private iGelBackVar2 As Integer         'Counter for background subtraction in blue
    Private iGelBackVar3 As Integer         'Counter for background subtraction in green
    Private iGelBackVar4 As Integer         'Counter for background subtraction average
    Private iDotBlotVar1 As Integer         'Counter for DotBlot background subtraction in red 
    Private iDotBlotVar2 As Integer         'Counter for DotBlot background subtraction in blue
    Private iDotBlotVar3 As Integer         'Counter for DotBlot background subtraction in green
    Private iDotBlotVar4 As Integer         'Counter for DotBlot background subtraction in red new
    Private iDotBlotVar5 As Integer         'Counter for DotBlot background subtraction in blue new
    Private iDotBlotVar6 As Integer         'Counter for DotBlot background subtraction in green new

    Private iGelCalibrationCurveFlag As Integer          'variable used to signal which point to draw in the DNA Or RNA Reference curve (MW)
    Private iGelShowLoopExitFlag As Integer       'flag used to signalwhich aspect of the Gel routine forces the exit by razor blade


    'Bitmap Variables
    Private bmpGetPixel As System.Drawing.Bitmap       'Bitmap for obtaining coordinates via pixel color
    ''' <summary>
    ''' Bitmap, Graphics, Pen and SolidBrush objects hold GDI+ resources until disposed. Overwriting
    ''' one of these fields without calling Dispose keeps the old resource alive until finalization.
    ''' A Graphics made from a bitmap must be disposed before that bitmap.
    ''' </summary>
    Private bmpMainPersist As System.Drawing.Bitmap
    Private gphMainPersist As System.Drawing.Graphics
    Private gphMainDirect As System.Drawing.Graphics
    Private bmpMainPersistTest As System.Drawing.Bitmap
    Private gphMainPersistTest As System.Drawing.Graphics
    Private gphMainDirectTest As System.Drawing.Graphics
    Private bmpDensityPersist As System.Drawing.Bitmap
    Private gphDensityMainPersist As System.Drawing.Graphics
    Private gphDensityMainDirect As System.Drawing.Graphics
    Private bmpDensityBottomPersist As System.Drawing.Bitmap       'Bitmap for obtaining coordinates via pixel color
    Private gphDensityBottomPersist As System.Drawing.Graphics
    Private gphDensityBottomDirect As System.Drawing.Graphics
    Private bmpDensitySidePersist As System.Drawing.Bitmap
    Private gphDensitySidePersist As System.Drawing.Graphics
    Private bmpACGTPersist As System.Drawing.Bitmap
    Private gphACGTPersist As System.Drawing.Graphics
    Private gphACGTDirect As System.Drawing.Graphics
    Private iGelPointSize As Integer     'variable sets PenWidth to same value as iSegBoxCursorRange
    Private iGelPenShift As Integer 'direct graphics painting pen shift, compensates for pen width
    ''' <summary>
    ''' This is Public, so other forms can set it. No initial value is given here, so it stays
    ''' Nothing until assigned.
    ''' </summary>
    Public cGelDrawSegBoxMessage As String 'variable for telling computer to draw segbox table

    Private iPBWidthRef As Integer              'Sets the picture box width and height
    Private iPBHeightRef As Integer
    Private iPBDensityBottomWidthRef As Integer              'Sets the picture box width and height
    Private iPBDensityBottomHeightRef As Integer
    Private iPBDensitySideWidthRef As Integer              'Sets the picture box width and height
    Private iPBDensitySideHeightRef As Integer
    Private iDensityGraphWidth As Integer
    Private iDensityGraphHeight As Integer
    Private iDensityGraphWidthOld As Integer
    Private iDensityGraphHeightOld As Integer
    Private sMolecularWeightFXM As Single
    Private sMolecularWeightFXB As Single
    Private sConcentrationFXM As Single
    Private sConcentrationFXB As Single

    Private iXP As Integer                      'General variables shared by multiple functions
    Private iYP As Integer                      'General variables shared by multiple functions
    Private iXP2 As Integer                     'General variables shared by multiple functions
    Private iYP2 As Integer                     'General variables shared by multiple functions
    Private iXP3 As Integer                     'General variables shared by multiple functions
    Private iYP3 As Integer                     'General variables shared by multiple functions
    Private imVXTemp As Integer                 'variable used to recenter image around same point when zooming to default screen size
    Private imVYTemp As Integer                 'variable used to recenter image around same point when zooming to default screen size
    ''' <summary>
    ''' The default value 0 matches none of the four listed directions.
    ''' </summary>
    Private iScrollDirection As Integer         'used to select the direction of scrolling left (1), right(2), up(3) or down(4)
    ''' <summary>
    ''' Point is a structure, so it starts at (0,0), and any copy read from this field does not
    ''' update the field when the copy is changed.
    ''' </summary>
    Private ptScrollSegmentLocation As Point       'when scrolling entire segment box array used to for grid
    Private iScrollHorizontal As Integer        'Scroll bar value, giving the horizontal offset in pixels of the image on the screen compared to the default full screen
    Private iScrollVertical As Integer          'Scroll bar value, giving the vertical offset in pixels of the image on the screen compared to the default full screen
    ''' <summary>
    ''' A / division gives a Double, and storing it here rounds half to even: 7 / 2 = 3.5 becomes 4,
    ''' while 7 \ 2 gives 3. If the divisor is 0, / yields Infinity, and storing Infinity here
    ''' throws OverflowException.
    ''' </summary>
    Private iScrollStepHorizontal As Integer    'Variable = ScrollHorizontal / LocalGelViewType
    Private iScrollStepVertical As Integer      'Variable = ScrollHorizontal / LocalGelViewType
    Private iShiftPixelX As Integer             'Variable shifts the cursor point toward the center, or 1/2 cursor size if object
    Private iShiftPixelY As Integer             'Variable shifts the cursor point toward the center, or 1/2 cursor size if object
    Private iMouseButton As Integer             'used to mark which mouse button was released for cureser
    ''' <summary>
    ''' A form opened with Show is disposed when it closes, so this reference can point to a
    ''' disposed form. Check IsDisposed before showing it again.
    ''' </summary>
    Private formTutorial As System.Windows.Forms.Form 'form for viewing Unscanit Video Tutorial
#End Region

End Class
