' Declares the designer-generated half of a help form whose fields hold menu entries for graph,
' drawing, file and option help topics, plus two buttons. The constructor calls
' InitializeComponent to create these controls before the form is shown. Dispose tears down the
' designer's component container before handing off to the base Form. Because the controls are
' declared WithEvents, handler methods can attach to them through Handles clauses. iLocalExit
' starts at 0, and its comment reserves 1 for cancelling the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formXYHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the form's own cleanup is never skipped.
        Try
            ' The container is released only on an explicit Dispose (disposing True) and only if
            ' the designer created one. On a finalizer pass (disposing False), managed objects are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call comes last so the form is torn down only after the components it owns
            ' have been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each of these WithEvents fields holds one item of the help menu. The ToolStripSeparator
    ''' fields only divide the items into visual groups and carry no action.
    ''' </summary>
    Friend WithEvents mnuHelpGraphExpand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphAdjustXSpacing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSmooth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphDerivative As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphLeastSquares As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphOptionsHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphUndoMostRecentPointDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphDrawPoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphDrawLines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphDrawPointsAndLines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphCursor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphXDirection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphYDirection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphScale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphAdjustXDataSpacing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphSetScreenColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSetDataEraserSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphEditInsertMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphTemporaryFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphCopyScreenImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphSep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpGraphSavexyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGraphLoadxyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonHelpOptionsTimeDate As System.Windows.Forms.Button
    Friend WithEvents ButtonHelpGeneralTimeDate As System.Windows.Forms.Button

    '================================================================================
    'iLocalExit variables
    'iLocalExit = 1 cancelling this form
    '================================================================================
    Private iLocalExit As Integer = 0
    '================================================================================

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
