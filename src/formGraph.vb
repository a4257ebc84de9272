' Declares the designer-generated part of a graph-editing form. It defines the controls as fields:
' labels, menu and toolbar items, picture boxes, two timers and a two-column grid. It also holds
' shared drawing state: a bitmap with two Graphics fields, brushes and pens, integer mode flags,
' plot bounds, undo buffers and smoothing tables. Dispose releases the designer component
' container before handing off to the base form. The constructor builds the controls through
' InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True,
            ' and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures in this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents LabelGraphAdjust As System.Windows.Forms.Label
    Friend WithEvents LabelGraphArea As System.Windows.Forms.Label
    Friend WithEvents LabelGraphExpand As System.Windows.Forms.Label
    Friend WithEvents LabelGraphSort As System.Windows.Forms.Label
    Friend WithEvents LabelGraphErase As System.Windows.Forms.Label
    Friend WithEvents LabelGraphDelete As System.Windows.Forms.Label
    Friend WithEvents LabelGraphInsert As System.Windows.Forms.Label
    Friend WithEvents LabelGraphEdit As System.Windows.Forms.Label
    Friend WithEvents mnuGraphCursor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGraphCursorLC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubGraphCursorRC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphDrawPointsAndLines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrGraphDrawPointsAndLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuGraphSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrGraphSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBoxGraphLC As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGraphRC As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGraphMain As System.Windows.Forms.PictureBox
    Friend WithEvents ShapeGraphEraserBox As System.Windows.Forms.PictureBox
    Friend WithEvents TimerCursorGraph As System.Windows.Forms.Timer
    Friend WithEvents TimerSkipGraph As System.Windows.Forms.Timer
    Friend WithEvents tbrGraphUndoMostRecentPointDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrGraphSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrGraphSetGraphColors As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrGraphSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGraphSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GridGraphDataTemp As System.Windows.Forms.DataGridView
    Friend WithEvents XValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbrGraphDpi As System.Windows.Forms.ToolStripButton

    'Enclosing form class
    'Beginning of unique variable declarations
    Dim iLocalExit As Int32 = 0
    Dim iAutoExitFlag As Int32 = 0
    Dim iFormGraphShown As Int32 = 0
    ''' <summary>
    ''' These stay Nothing until they are assigned, so any drawing through them must come after that
    ''' assignment.
    ''' </summary>
    Dim bmpGraphPersist As Bitmap
    Dim gphGraphPersist As Graphics
    Dim gphGraphDirect As Graphics
    Dim iTestWindowStateRef As Int32 = 0
    ''' <summary>
    ''' All four brushes and pens start red, so they draw identically until something changes their
    ''' colors.
    ''' </summary>
    Dim graphBrushPoint As New SolidBrush(System.Drawing.Color.Red)
    ''' <summary>
    ''' In GDI+ a pen width of 0.0 always draws one pixel wide, whatever the scaling.
    ''' </summary>
    Dim graphPenLine As New Pen(System.Drawing.Color.Red, 0.0)
    Dim graphBrushHighlight As New SolidBrush(System.Drawing.Color.Red)
    Dim graphPenHighlight As New Pen(System.Drawing.Color.Red, 0.0)
    Dim iGraphPenShiftPoint As Int32 = 0
    Dim iNumTemp As Int32
    Dim iCountGraph As Int32
    Dim sTotalArea As Single
    Dim sGraphXmin, sGraphXmax, sGraphYmin, sGraphYmax As Single
    Dim iIdenticalXFlag As Int32
    Dim bIdenticalXFlag As Boolean
    Dim iGraphSortXFlag As Int32
    Dim iAreaFlag As Int32 = 0
    Dim iCursorResetFlag As Int32 = 0
    Dim iEraseFlag As Int32 = 0
    Dim iInsertFlag As Int32 = 0
    Dim iInsertMouseX As Int32 = 0
    Dim iInsertMouseY As Int32 = 0
    Dim iEditFlag As Int32 = 0
    Dim iEditMouseX As Int32 = 0
    Dim iEditMouseY As Int32 = 0
    Dim iGeneralFlag As Int32 = 0
    Dim iGraphSkipFlag As Int32 = 0
    ''' <summary>
    ''' One Dim declares two values, 5 and 10.
    ''' </summary>
    Dim iFrame1 As Int32 = 5, iFrame2 As Int32 = 10
    Dim iXP, iYP, iXP2, iYP2 As Int32
    Dim iLCP, iRCP, iLCPP, iRCPP As Int32
    Dim iGraphTXA, iGraphTYA As Int32
    Dim iCursorMove, iMouseButton As Int32
    ''' <summary>
    ''' A VB bound of 1001 gives 1002 elements, indices 0 to 1001, so the three parallel undo arrays
    ''' hold the same number of entries, and the undo index starts at 0.
    ''' </summary>
    Dim iGraphUndoIndex As Int32 = 0, iGraphUndoN(1001) As Int32, sGraphUndoX(1001), sGraphUndoY(1001) As Single
    ''' <summary>
    ''' Bounds (14, 12) give a 15 by 13 table, and the bound of 16 gives 17 sums.
    ''' </summary>
    Dim iSmoothingConstant(14, 12) As Int32, iSmoothingSum(16) As Int32, iSmoothRecordNumber As Int32
    Dim bSmoothSymmetric As Boolean
    Dim iResizeWidth As Int32, iResizeHeight As Int32

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields above are Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
