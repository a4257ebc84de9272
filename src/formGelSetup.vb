' A Windows Forms form class that declares its child controls as WithEvents fields, builds them in
' the constructor, and releases its component container on disposal. It also keeps five integer
' fields that start at zero, plus one Form reference.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formGelSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first because the WithEvents control fields are Nothing until
    ''' something assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso short-circuits, so the container is only touched when disposing is True. A
            ' finalizer-driven call passes False and leaves managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is disposed even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBoxLaneDrawing1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelLaneDrawing1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSegmentDrawing As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxSegmentDrawing1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSegmentDrawing2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSegmentDrawing2 As System.Windows.Forms.Label
    Friend WithEvents LabelSegmentDrawing1 As System.Windows.Forms.Label
    Friend WithEvents ButtonSegmentDrawingHelp As System.Windows.Forms.Button
    Friend WithEvents RadioButtonSegmentDrawing2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSegmentDrawing1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxSegmentDrawing3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSegmentDrawing4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSegmentDrawing4 As System.Windows.Forms.Label
    Friend WithEvents LabelSegmentDrawing3 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonGelSpeed0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxSegmentLineType As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonSegmentLineType3 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonSegmentLineTypeHelp As System.Windows.Forms.Button
    Friend WithEvents RadioButtonSegmentLineType1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSegmentLineType2 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonGelRotate As System.Windows.Forms.Button
    Friend WithEvents LabelGelRotate As System.Windows.Forms.Label

    ''' <summary>
    ''' These five integers all begin at 0 for every new form instance.
    ''' </summary>
    Private iLocalExit As Integer = 0
    Private iSetupButton As Integer = 0
    Private iSetupButtonOld As Integer = 0
    Private iDemoButton As Integer = 0
    Private iDemoButtonOld As Integer = 0
    ''' <summary>
    ''' This reference is typed as the base Form and stays Nothing until code assigns it.
    ''' </summary>
    Private formTutorial As Form
End Class
