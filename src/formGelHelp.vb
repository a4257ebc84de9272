' Designer-side part of a Windows Forms help window. The constructor runs InitializeComponent,
' Dispose releases the component container before the base form, and the Friend WithEvents fields
' hold the help menu items and one separator.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formGelHelp
    Inherits System.Windows.Forms.Form

    Dim iLocalExit As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose still runs if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing is True), and only
            ' when the container exists.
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
    ''' WithEvents lets methods attach to these items' events through Handles clauses.
    ''' </summary>
    Friend WithEvents mnuHelpGelResolvePeaks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSetMainImageView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDistanceMeasuringTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelHideShowYPositionLines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelNormalize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelGoBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelDefiningBackground As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpGelSep2a As System.Windows.Forms.ToolStripSeparator
End Class
