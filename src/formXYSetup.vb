' Partial Windows Forms dialog class for XY setup options: it declares the dialog's buttons, radio
' buttons, labels, group box and picture boxes as WithEvents fields, plus integer state fields
' that start at zero and a tutorial form reference. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component container before the base form cleans
' up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formXYSetup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures attach to these controls' events with Handles clauses, and Friend
    ''' exposes them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents RadioButtonAngleUnits1 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonAngleUnits As System.Windows.Forms.Button
    Friend WithEvents ButtonManualMethodHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonRasterDirectionHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonContourMethodHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonContourFollowHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonDashedMethodHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonBarTypeHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonCyclicReversalHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonCyclicFollowHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonMultiLineHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSpeedHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonLineAlgorithmHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonLineDirectionHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonGridLineHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonLineSideHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonScaleHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonXYColorTypeHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonXYMainImageViewHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupOptionsDefault As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupOptionsCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupOptionsOK As System.Windows.Forms.Button
    Friend WithEvents GroupBoxManualAutoX As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonManualAutoXHelp As System.Windows.Forms.Button
    Friend WithEvents RadioButtonManualAutoX2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonManualAutoX1 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelGridLine As System.Windows.Forms.Label
    Friend WithEvents LabelColorType As System.Windows.Forms.Label
    Friend WithEvents PictureBoxXYDemoSetup As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDemoPasscode As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxXYSetupMode As System.Windows.Forms.PictureBox
    Friend WithEvents LabelSpeed2 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonXYSpeed0 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonScaleHelpTimeDate As System.Windows.Forms.Button

    ''' <summary>
    ''' All six integer fields start at zero on construction; iSetupButton and iDemoButton each have
    ''' an Old counterpart.
    ''' </summary>
    Dim iLocalExit As Integer = 0
    Dim iSetupButton As Integer = 0
    Dim iSetupButtonOld As Integer = 0
    Dim iDemoButton As Integer = 0
    Dim iDemoButtonOld As Integer = 0
    Dim iSkip As Integer = 0
    ''' <summary>
    ''' Declared as a general Form and left as Nothing until something assigns it.
    ''' </summary>
    Dim formTutorial As System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents fields stay Nothing until InitializeComponent runs, so it must come first,
    ''' before any code touches the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs even if disposing the
        ' components throws.
        Try
            ' Managed components are released only when disposing is True; the Nothing check
            ' covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
