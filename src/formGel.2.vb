' Partial form class that holds the gel window's per-instance state: the designer constructor and
' Dispose, arrays of PowerPacks shapes and labels for segment boxes and density graphs, fixed-size
' numeric buffers for density peaks and polygons, and many mode flags. Array fields are sized from
' iGelMaxNum when the form is constructed. In VB, field initializers run after MyBase.New() and
' before InitializeComponent, so every array and container here exists before any designer control
' does.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
Imports DTI.ImageMan
Partial Public Class formGel
  Inherits System.Windows.Forms.Form

  Dim iLocalExit As Integer = 0
  Dim iAutoExitFlag As Integer = 0
  Dim iFormGelShown As Integer = 0

  Dim iTestWindowStateRef As Integer = 0

  Dim iCalibPixelN As Integer = 0
  ''' <summary>
  ''' VB array bounds are upper indexes, so each calibration array has 27 slots, 0 through 26;
  ''' iCalibPixelN starts at 0.
  ''' </summary>
  Dim sCalibPixelX(26) As Single
  Dim sCalibPixelY(26) As Single

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Try/Finally makes MyBase.Dispose run even if disposing the component list throws; components
    ' is Nothing when the designer added no components.
    Try
      If disposing AndAlso Not components Is Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub
#End Region

  ''' <summary>
  ''' Each array has iGelMaxNum + 2 slots (0 through iGelMaxNum + 1), and every element is Nothing
  ''' until a shape or label is assigned, so code reading them must check before use.
  ''' </summary>
  Dim RectangleShapeSegBox(iGelMaxNum + 1) As RectangleShape
  Dim OvalShapeSegBox(iGelMaxNum + 1) As OvalShape
  Dim LineShapeSegBox(iGelMaxNum + 1) As LineShape
  Dim LabelSegBox(iGelMaxNum + 1) As Label

  Dim RectangleShapeDensityBottom(iGelMaxNum + 1) As RectangleShape
  Dim RectangleShapeDensitySide(iGelMaxNum + 1) As RectangleShape
  Dim LineShapeDensityBaseline(iGelMaxNum + 1) As LineShape
  Dim LineShapeDensityDragVertical1(iGelMaxNum + 1) As LineShape
  Dim LineShapeDensityDragVertical2(iGelMaxNum + 1) As LineShape
  Dim RectangleShapeDensityDragBox1(iGelMaxNum + 1) As RectangleShape
  Dim RectangleShapeDensityDragBox2(iGelMaxNum + 1) As RectangleShape
  Dim LabelDensityPeakName(iGelMaxNum + 1) As Label
  Dim LabelDensityPeakArea(iGelMaxNum + 1) As Label
  Dim LabelDensitySide(iGelMaxNum + 1) As Label

  ''' <summary>
  ''' Each form instance gets its own containers; shapes only draw once they are parented to one of
  ''' these containers.
  ''' </summary>
  Dim ShapeContainerSegBox As New Microsoft.VisualBasic.PowerPacks.ShapeContainer
  Dim ShapeContainerDensity As New Microsoft.VisualBasic.PowerPacks.ShapeContainer

  Dim ShapeContainerDensityBottom As New Microsoft.VisualBasic.PowerPacks.ShapeContainer
  Dim ShapeContainerDensitySide As New Microsoft.VisualBasic.PowerPacks.ShapeContainer

  Dim ShapeLineType As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid

  Dim iSegBoxCursorRange As Integer = 3
  Dim iSegBoxDragType As Integer = 0 'none

  'drag marker1 -
  'drag marker2 -
  'temp marker - horiz, vert
  'drag Boxes 1 -

  Dim iSegBoxIndex As Integer = 0
  Dim iSegBoxIndexOld As Integer = 0

  Dim bSegBoxMouseDown As Boolean = False
  Dim bSegBoxKeyDownFlag As Boolean = False

  Dim bPeakDirectionFlag As Boolean = False

  'Expand Grid Results Windows
  Dim bExpandGridResultsFlag As Boolean = False
  Dim iGelExpandResultsValue As Integer = 112

  'measure distance button
  Dim bDistanceMeasureFlag As Boolean = False

  Dim bMouseUpFlag As Boolean = False

  'use MessageMain to show help for this form
  Dim iMessageMainHelpFlag As Integer = 1

  Dim bHSBColorDefineFlag As Boolean = False
  Dim bSetBackgroundFlag As Boolean = False

  Dim iSegBoxCursorX As Integer = 0
  Dim iSegBoxCursorY As Integer = 0

  ''' <summary>
  ''' Upper bound (iGelMaxNum * 2) + 1 gives twice as many peak slots as lanes plus two; for
  ''' example, iGelMaxNum = 10 gives indexes 0 through 21.
  ''' </summary>
  Dim sDensityNumPeakX1((iGelMaxNum * 2) + 1) As Single
  Dim sDensityNumPeakX2((iGelMaxNum * 2) + 1) As Single
  Dim sDensityNumPeakY1((iGelMaxNum * 2) + 1) As Single
  Dim sDensityNumPeakY2((iGelMaxNum * 2) + 1) As Single
  Dim sDensityNumPeakL1((iGelMaxNum * 2) + 1) As Single
  Dim sDensityNumPeakL2((iGelMaxNum * 2) + 1) As Single
  Dim iDensityLCPArray(501) As Integer
  Dim iDensityRCPArray(501) As Integer
  Dim sDensitySegAvgBkg(501) As Single

  ''' <summary>
  ''' These start with a single element (upper bounds 0), so storing more than one value needs ReDim
  ''' first; ReDim without Preserve clears existing values.
  ''' </summary>
  Dim sDensityLaneX(0, 0) As Single
  Dim sDensityLaneY(0, 0) As Single

  Dim sDensityTempLaneX(0) As Single
  Dim sDensityTempLaneY(0) As Single

  Dim iDensityLaneN(0) As Integer

  ''' <summary>
  ''' Polygon buffers hold indexes 0 through 1001, twice the 0 through 501 range of the peak
  ''' boundary and per-segment arrays.
  ''' </summary>
  Dim iPSX(1001) As Integer 'array polygon coordinates
  Dim iPSY(1001) As Integer

  Dim iPPX1(501) As Integer 'array peak left boundry
  Dim iPPX2(501) As Integer 'peak right boundry

  'PEAK SPLIT BOXES
  Dim bDensityResolveFlag As Boolean = False
  ''' <summary>
  ''' Both arrays use indexes 0 through 4, so a box and its moved flag share the same index.
  ''' </summary>
  Dim PictureBoxDensityResolve(4) As PictureBox
  Dim bDensityBoxMovedFlag(4) As Boolean

  Dim sGaussianPercentage As Single = 0.342

  '7-25-07
  Dim bLaneResultsFlag As Boolean = False 'show gel or result

  '5-26-09
  Dim iTempGelViewType As Integer = 1

  Dim bHideSegLabel As Boolean = False
  Dim bHideYPosition As Boolean = False

  Dim bCreateSegBoxRowFlag As Boolean = False
  Dim bGridRowSkip As Boolean = False

  ''' <summary>
  ''' Column indexes run 0 through 9 without gaps; changing one value requires adjusting the others
  ''' so that no two columns collide.
  ''' </summary>
  Dim iResultsColumnPixelTotalAdj As Integer = 0
  Dim iResultsColumnConcentration As Integer = 1
  Dim iResultsColumnYPosition As Integer = 2
  Dim iResultsColumnRelMobility As Integer = 3
  Dim iResultsColumnMolWeight As Integer = 4
  Dim iResultsColumnPixelTotalPct As Integer = 5
  Dim iResultsColumnSegSize As Integer = 6
  Dim iResultsColumnSegSizePct As Integer = 7
  Dim iResultsColumnMaximumPixel As Integer = 8
  Dim iResultsColumnAveragePixel As Integer = 9

  Dim gelPen As New Pen(Color.Black, 1)
  Dim gelBrush As New SolidBrush(Color.Black)

  Dim iTestMemoryWidth As Integer = 0
  Dim iTestMemoryHeight As Integer = 0

  Dim iDensityGraphMarginX As Integer = 10
  Dim iDensityGraphMarginY As Integer = 10

  Dim cAGCTLeftToRightString(5) As String

  '7-22-13
  Dim bDragMouseDown As Boolean = False

  '8-7-13
  Dim bImageLoaded As Boolean = False

  '3-18-14
  Dim bSkipMove As Boolean = False
  Dim bSkipMouse As Boolean = False

  Dim bTutorialFlag As Boolean = False

End Class
