' The partial main form class that holds the form's child controls and releases them with the
' form. Each control is kept in a WithEvents field so that event handlers can bind to it. The
' constructor calls InitializeComponent to create the controls, and Dispose releases the
' components container before the base form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' components container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' Main menu

    ' Toolbar
    Friend WithEvents RadioButtonMainSampleDataNone As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls, which stay Nothing
    ''' until InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents RadioButtonMainSampleDataGel As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxResetSettings As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonResetOn As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonResetOff As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBoxMainDemoInst As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButtonMainProductKeyDemoGel As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMainOSMac As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMainOSWin As System.Windows.Forms.RadioButton
    Friend WithEvents tbrMainSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrMainDpi As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrMainWp As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnusubMainScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubMainModify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButtonMainProductKeyUsigAnnual As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMainProductKeyUsiAnnual As System.Windows.Forms.RadioButton
    Friend WithEvents mnuMainHelpLicenseKey As System.Windows.Forms.ToolStripMenuItem

    Private iMainExit As Integer = 0
    Private iPanelToggle As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because until then every one
    ''' of those fields is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
