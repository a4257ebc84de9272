Imports System.ComponentModel
Imports DTI.ImageMan.Winforms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields declared with Dim at class level are private to formXY. They live as long as the form
    ''' instance and start at 0, False or Nothing each time a new formXY is created.
    ''' </summary>
    Dim iLocalExit As Integer                    'Used to trap errors when exiting program
    Dim iAutoExitFlag As Integer                      'flag used to exit auto digitizing mode when changing forms
    Dim iFormXYShown As Integer                 'Flag used when FormXY first loaded and shown

    Dim iDigitizeStarted As Integer             'Flag used to indicate auto digitizing has been started

    Dim iTempScanModeType As Integer            'Used to record current scanning mode type when a bar graph is being scanned on the XY screen
    ''' <summary>
    ''' A Bitmap holds GDI+ resources. Assigning a new one here without disposing the old one leaves
    ''' the old image alive until finalization.
    ''' </summary>
    Dim bmpGetPixel As Bitmap                     'Used to capture images of pause bars and other screen symbols
    ''' <summary>
    ''' gphPersist draws onto bmpPersist. The Graphics must be disposed before its bitmap is
    ''' disposed or replaced, because drawing through it afterwards targets a disposed image and
    ''' throws.
    ''' </summary>
    Dim bmpPersist As Bitmap                  'Used to create image of traces on XY screen
    Dim gphPersist As Graphics                'Used to create image of traces on XY screen
    Dim gphDirect As Graphics                 'Used to draw spot on XY screen

    ''' <summary>
    ''' The same pairing rule applies to these test objects. A large Bitmap that cannot be allocated
    ''' may fail with ArgumentException as well as OutOfMemoryException.
    ''' </summary>
    Dim bmpPersistTest As Bitmap                  'Used to test memory needed for long line plots on XY screen
    Dim gphPersistTest As Graphics                'Used to create test plots on XY screen
    Dim gphDirectTest As Graphics                 'Used to draw spot on XY screen

    ''' <summary>
    ''' A Bitmap created from only a width and height is 32 bits per pixel. For example, 10000 by
    ''' 8000 pixels needs 10000 * 8000 * 4 = 320,000,000 bytes.
    ''' </summary>
    Dim iTestMemoryWidth As Integer            'Variable to test if there is enough memory to create new bitmap width parameter
    Dim iTestMemoryHeight As Integer           'Variable to test if there is enough memory to create new bitmap height parameter

    Dim iTestWindowStateRef As Integer          'flag used to test if this screen has been minimized or maximized

    Dim iPBWidthRef As Integer
    Dim iPBHeightRef As Integer

    Dim bIconMouseDown As Boolean                       'Flag used to indicate a XY screen icon is being clicked on or dragged on screen

    ''' <summary>
    ''' Point is a value type, so each of these holds its own copy. Changing one never moves the
    ''' control it was read from, and a field never set is (0,0), which is also a valid location.
    ''' </summary>
    Dim ptInvisible As Point                       'Variables used to point to start of icon rectangles (invisible)
    Dim ptIconColor As Point                       'Variables used to point to start each icon definition string (color)
    Dim ptIconData As Point                       'Variables used to point to start each icon definition string (data)
    Dim ptIconGrid As Point                       'Variables used to point to end of icon definition string (grid)
    Dim ptIconXmin As Point                       'Variables used to point to end of icon definition string (Xmin)
    Dim ptIconXmax As Point                       'Variables used to point to end of icon definition string (Xmax)
    Dim ptIconYmin As Point                       'Variables used to point to end of icon definition string (Ymin)
    Dim ptIconYmax As Point                       'Variables used to point to end of icon definition string (Ymax)
    Dim ptIconOrigin As Point                       'Variables used to point to end of icon definition string (Origin)
    Dim ptIconRTheta1 As Point                       'Variables used to point to end of icon definition string (R/Theta1)
    Dim ptIconRTheta2 As Point                       'Variables used to point to end of icon definition string (R/Theta2)
    Dim ptIconULim As Point                       'Variables used to point to end of icon definition string (ULim)
    Dim ptIconLLim As Point                       'Variables used to point to end of icon definition string (LLim)
    Dim ptIconFlat As Point                       'Variables used to point to end of icon definition string (Flat)
    Dim ptIconFlatGrid As Point
    Dim ptIconLLeft As Point                       'Variables used to point to end of icon definition string (LLeft)
    Dim ptIconURight As Point                       'Variables used to point to end of icon definition string (URight)
    Dim ptIconBegin As Point                       'Variables used to point to end of icon definition string (Begin)
    Dim ptIconEnd As Point                       'Variables used to point to end of icon definition string (End)
    Dim ptIconPauseBar As Point                       'Variables used to point to end of icon definition string (Pause Bars)
    Dim ptIconDivider As Point                       'Variables used to point to end of icon definition string (Divider)

    ''' <summary>
    ''' These are Point copies too, starting at (0,0) until assigned. An unassigned hot spot is
    ''' therefore the top-left corner of the icon, not an error.
    ''' </summary>
    Dim ptHotSpotIconColor As Point                     'Variables used to create cursor hotspot for XY screen icons (Color)
    Dim ptHotSpotIconData As Point                     'Variables used to create cursor hotspot for XY screen icons (Data)
    Dim ptHotSpotIconGrid As Point                     'Variables used to create cursor hotspot for XY screen icons (Grid)
    Dim ptHotSpotIconXmin As Point                     'Variables used to create cursor hotspot for XY screen icons (Xmin)
    Dim ptHotSpotIconXmax As Point                     'Variables used to create cursor hotspot for XY screen icons (Xmax)
    Dim ptHotSpotIconYmin As Point                     'Variables used to create cursor hotspot for XY screen icons (Ymin)
    Dim ptHotSpotIconYmax As Point                     'Variables used to create cursor hotspot for XY screen icons (Ymax)
    Dim ptHotSpotIconOrigin As Point                   'Variables used to create cursor hotspot for XY screen icons (Origin)
    Dim ptHotSpotIconRTheta1 As Point                  'Variables used to create cursor hotspot for XY screen icons (R/Theta1)
    Dim ptHotSpotIconRTheta2 As Point                  'Variables used to create cursor hotspot for XY screen icons (R/Theta2)
    Dim ptHotSpotIconULim As Point                     'Variables used to create cursor hotspot for XY screen icons (ULim)
    Dim ptHotSpotIconLLim As Point                     'Variables used to create cursor hotspot for XY screen icons (LLim)
    Dim ptHotSpotIconFlat As Point                     'Variables used to create cursor hotspot for XY screen icons (Flat)
    Dim ptHotSpotIconFlatGrid As Point                     'Variables used to create cursor hotspot for XY screen icons (Flat)
    Dim ptHotSpotIconLLeft As Point                    'Variables used to create cursor hotspot for XY screen icons (LLeft)
    Dim ptHotSpotIconURight As Point                   'Variables used to create cursor hotspot for XY screen icons (URight)
    Dim ptHotSpotIconBegin As Point                    'Variables used to create cursor hotspot for XY screen icons (Begin)
    Dim ptHotSpotIconEnd As Point                      'Variables used to create cursor hotspot for XY screen icons (End)
    Dim ptHotSpotIconPauseBar As Point                 'Variables used to create cursor hotspot for XY screen icons (Pause Bars)
    Dim ptHotSpotIconDivider As Point                  'Variables used to create cursor hotspot for XY screen icons (Divider)


    ''' <summary>
    ''' DataGridView row indices are zero-based, and any index at or above Rows.Count throws
    ''' ArgumentOutOfRangeException. Because these fields start at 0, an index not yet assigned
    ''' points at the first row instead of failing.
    ''' </summary>
    Dim iIconTotalRows As Integer               'Variable used to store total number of icon parameter rows of XY setup Datagridview
    Dim iIconColorRow As Integer                'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconDataRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconGridRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconXminRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconXmaxRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconYminRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconYmaxRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconOriginRow As Integer               'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconRTheta1Row As Integer              'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconRTheta2Row As Integer              'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconULimRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconLLimRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconFlatRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconFlatGridRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconLLeftRow As Integer                'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconURightRow As Integer               'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconBeginRow As Integer                'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconEndRow As Integer                  'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconTiltRow As Integer                 'Variables used to locate each icon record in the XY setup Datagridview
    Dim iIconDividerRow As Integer              'Variables used to locate each icon record in the XY setup Datagridview

    Dim objIgnore As PictureBox                 'Used for DrawLine routine to waste a PictureBox object
    Dim pbSender As PictureBox                  'Variable used for sender to xypbmouseup routine
    Dim pbPaintSender As PictureBox             'Variable used for sender to xypaint routine

    Dim ptStartPoint As Point                   'Variables used to record beginning and end points of line
    Dim ptEndPoint As Point

    Dim ptHotSpot As Point                      'Variable used to store icon hot spot location

    ''' <summary>
    ''' This starts False, so anything that depends on it sees no image until it is set.
    ''' </summary>
    Dim bImageLoaded As Boolean                 'Flag that tells if an image has been successfully loaded on the Winforms.Viewer control
    Dim bSkipMove As Boolean

    ''' <summary>
    ''' Pen and SolidBrush are disposable GDI+ objects. Replacing one without disposing it leaves
    ''' the old handle until finalization.
    ''' </summary>
    Dim xyPen As New Pen(Color.Black, 0)        'variable for new XY screen Pen used for drawing symbols on screen
    Dim xyBrush As New SolidBrush(Color.Black)  'variable for new XY screen Pen used for drawing symbols on screen

    Dim iXYPenShift As Integer
    Dim cMainLabel As String

    Dim iDragFlag As Integer                    'Flag used to indicate a symbol is being dragged on screen
    Dim iGridRow As Integer                     'Flag used to get contents of record just updated

    Dim imVXTemp As Integer                     'Variables used as temporaries to hold Mouse current positions
    Dim imVYTemp As Integer

    Dim iSelectPoint As Integer                 'Variable used to select which point to scale the x axis

    Dim iXYViewPriority As Integer              'Variable used to give code control over resizing of screen after scrolling

    Dim iScrollDirection As Integer                  'Direction in which Y-axis images are scrolled
    Dim ptScrollIconLocation As Point

    ''' <summary>
    ''' VB checks Integer overflow by default. A running total beyond 2,147,483,647 raises
    ''' OverflowException rather than wrapping.
    ''' </summary>
    Dim iScrollHorizontal As Integer            'Used to track total number of pixels the screen has been scrolled
    Dim iScrollVertical As Integer

    Dim iScrollStepHorizontal As Integer             'integer number of pixels screen will be scrolled
    Dim iScrollStepVertical As Integer

    Dim iShiftPixelX As Integer          'Variables used to transfer previous image to new screen when known being reduced in size
    Dim iShiftPixelY As Integer          'Variables used to transfer previous image to new screen when known being reduced in size

    ''' <summary>
    ''' Single keeps about 7 significant decimal digits. A factor of 0.123456789 is stored as
    ''' roughly 0.1234568, and the error grows when it is multiplied by large pixel counts.
    ''' </summary>
    Dim sFactorX As Single                      'Used to calculate mouse down values on screen and to plot spots or draw lines AND
    Dim sFactorY As Single                      '        to calculate pixel location on axis icons
    ''' <summary>
    ''' Math.Sin, Math.Cos and Math.Tan take radians and return Double, which is narrowed into these
    ''' Single fields. For example, 30 degrees is 30 * PI / 180 = 0.5236 radians, and its sine is
    ''' 0.5.
    ''' </summary>
    Dim sSinTheta As Single                     'Used to convert to Rectangular coordinates from Polar coordinates
    Dim sCosTheta As Single                     'Used to convert to Rectangular coordinates from Polar coordinates
    ''' <summary>
    ''' Math.Tan at exactly 90 degrees (PI / 2) does not return infinity. Because PI / 2 is not
    ''' exact in Double, it returns about 1.6E16.
    ''' </summary>
    Dim sTanTheta As Single                     'Used to solve for degrees Theta that are not a multiple of 90 degrees
    ''' <summary>
    ''' A Single divided by zero gives Infinity, or NaN for 0 / 0, instead of throwing. A vertical
    ''' slope therefore passes through without an exception.
    ''' </summary>
    Dim sQCal As Single                         'Variable to hold slope of line from current test point to current height

    Dim bGetPixelTemp As Boolean                    'Temporary storage of single values for xypbmouseup routine

    'Variables used to locate position of maximum object value (minimum in y-axis) when in symbol search auto digitizing mode and SearchType is set to true
    Dim iSearchNum As Integer                   'variable used to transfer number of data points in SearchType
    Dim iSearchX2 As Integer                    'variable used to test value of x increment (= last x point recorded)
    Dim iSearchY2 As Integer
    Dim iSearchVar1 As Integer
    Dim iSearchVar2 As Integer
    Dim iSearchVar3 As Integer
    Dim iSearchVar4 As Integer
    Dim iSearchVar5 As Integer
    Dim iSearchVar6 As Integer
    Dim iSearchVar7 As Integer

    ''' <summary>
    ''' A Single counts whole numbers exactly only up to 16,777,216. Adding 1 past that value leaves
    ''' it unchanged.
    ''' </summary>
    Dim sCountSingleXY As Single                'Counts frequency of x-axis retraces to create a single spot on screen
    Dim iCountXY1 As Integer                    '        used in autodigitize mode
    Dim iCountXY2 As Integer                    '        used in autodigitize mode
    Dim iCountXY3 As Integer                    '        used in autodigitize mode
    Dim iCountXY4 As Integer                    '        used in autodigitize mode
    Dim iCountXY5 As Integer
    Dim iCountXY6 As Integer                    '        used in autodigitize mode
    Dim iCountXY7 As Integer                    '        used in autodigitize mode
    Dim iCountXY8 As Integer                    '        used in manual digitize mode with continuous drag action
    Dim iCountXY9 As Integer                    '        used in manual digitize mode with continuous drag action
    Dim iCountXY10 As Integer
    Dim iCountXY11 As Integer                   'Used to keep track of number of data points in multi-point scan on the XY screen
    Dim iCountXY12 As Integer                   'Used to keep track of number of data points in multi-point scan on the XY screen
    Dim iCountXY13 As Integer                   'Used to keep track of number of data points in multi-point scan on the XY screen

    Dim iPup As Integer                         'Used as temporary storage of XpixelU value
    Dim iDumCTT As Integer                      'Used to create a very fast, pixel access to determine color
    Dim iDumCTN As Integer                      'Used to create a very fast, pixel access to determine color
    Dim iDumY As Integer                        'Loop variable used to scan xmin to xmax currentValue for breaks in current XY screen plot
    Dim iDFL As Integer                         'Used to store first Y value of discontinuous line segment in automatic scan mode
    Dim iDeltaX As Integer                      'Used to store change in X beteen two points on screen
    Dim iDeltaY As Integer                      'Used to store change in Y beteen two points on screen

    ''' <summary>
    ''' These are Single as well, so the roughly 7-digit precision limit applies to every
    ''' recalibration step that passes through them.
    ''' </summary>
    Dim sACal As Single                         'Variables used to recalibrate screen anytime x and/or y screen icons are moved
    Dim sRCal As Single                         '        sRCal is a temporary screen factor value during recalibration process

    Dim sXTTTemp As Single                      'Used as temporary in continuous data acqusition for Archaeology scan mode (line plot)
    Dim sYTTTemp As Single                      'Used as temporary in continuous data acqusition for Archaeology scan mode (line plot)
    Dim sXTTOld As Single                       'Used as temporary in continuous data acqusition for Archaeology scan mode (line plot)
    Dim sYTTOld As Single                       'Used as temporary in continuous data acqusition for Archaeology scan mode (line plot)

    Dim iXYNumTemp As Integer                   'Variable stores current size of arrays holding values for curve fitting
    Dim iYSlopeM As Integer                     'Variable used in slope determination along y axis
    Dim iXAOld As Integer                       'Variable holds previous x value in slope determination along y axis
    Dim iYAOld As Integer                       'Variable holds previous y value in slope determination along y axis

    Dim iMouseButton As Integer                     'Variable stores mouse button number being pressed (1 to 3)
    Dim iDeletePoint As Integer                     'Flag used to indicate if automatic scan in progress can be terminated
    Dim iDeleteFlag As Integer                      'Flag used to indicate if last point scanned should be deleted
    Dim iPauseFlag As Integer                       'Flag used to indicate if pause automatic digitizing icon was selected

    Dim iDrawPointX1 As Integer                     'X-Screen pixel location of where to scan
    Dim iDrawPointY1 As Integer                     'Y-Screen pixel location of lower search point
    Dim iDrawPointY2 As Integer                     'Y-Screen pixel location of upper search point

    ''' <summary>
    ''' These arrays are declared without bounds and stay Nothing until ReDim. UBound or Length on
    ''' Nothing throws.
    ''' </summary>
    Dim iRasterX() As Integer                'Used as temporary X data raster array
    ''' <summary>
    ''' ReDim without Preserve discards the old contents. Bounds are inclusive, so ReDim iRasterY(9)
    ''' gives 10 elements, numbered 0 to 9.
    ''' </summary>
    Dim iRasterY() As Integer                'Used as temporary Y data raster array
    Dim iRasterL1() As Integer               'Stores temporary first y raster data point in upper direction
    Dim iRasterL2() As Integer               'Stores temporary first y raster data point in lower direction
    Dim iRasterL3() As Integer               'Stores temporary second y raster data point in upper direction
    Dim iRasterL4() As Integer               'Stores temporary second y raster data point in lower direction

    Dim iRasterT1 As Integer
    Dim iRasterT2 As Integer

    Dim iShiftVertical As Integer                    'Used to shift screen in vertical direction
    Dim bIgnoreThickness As Boolean                  'Used to determine if single pixel line is to be detected for the cutoffcolor in the line color scan

    Dim bSearchFlag As Boolean                       'If true, finds the best search values if the search values screw up
    Dim iResizeWidth As Integer                      'True width of xy screen as returned by getmysize
    Dim iResizeHeight As Integer                     'True height of xy screen as returned by getmysize

    ''' <summary>
    ''' These four are the only Public fields here, so code outside formXY can set them on the
    ''' instance. All other state in this list is private.
    ''' </summary>
    Public iDemoXminFlag As Integer                  'Set to 0 set the point with the left mouse click, set to 1 to set the point based on value of XminValue
    Public iDemoXmaxFlag As Integer                  'Set to 0 set the point with the left mouse click, set to 1 to set the point based on value of XmaxValue
    Public iDemoYminFlag As Integer                  'Set to 0 set the point with the left mouse click, set to 1 to set the point based on value of YminValue
    Public iDemoYmaxFlag As Integer                  'Set to 0 set the point with the left mouse click, set to 1 to set the point based on value of YmaxValue

    Dim bLogFlag As Boolean

    'Tutorial variables
    Dim formTutorial As Form
    Dim bTutorialFlag As Boolean

End Class
