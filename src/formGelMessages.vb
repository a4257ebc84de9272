' Declares a designer-backed Windows Forms dialog that shows messages to the user through several
' groups of controls: a sequence-name prompt with two buttons, a relative-mobility panel with Y
' start and Y tracking text boxes plus Reset and OK, and a density auto-find panel with twenty
' numbered sensitivity radio buttons, help buttons, and Default, OK and Cancel. The constructor
' builds every control through InitializeComponent. Dispose then releases the designer's component
' container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formGelMessages
    Inherits System.Windows.Forms.Form
    '***** Shows messages to the user.

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the form's own resources are still released.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' from the finalizer path, and only if the designer actually created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal always comes last, after this class's own cleanup, so the form and its
            ' child controls are torn down once nothing here still needs them.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events. Friend access lets other
    ''' code in the project set their text and read the user's choices.
    ''' </summary>
    Friend WithEvents ButtonGelSequenceNameC As System.Windows.Forms.Button
    Friend WithEvents LabelGelSequenceNameTitle As System.Windows.Forms.Label
    Friend WithEvents ButtonGelSequenceNameA As System.Windows.Forms.Button
    Friend WithEvents LabelGelSequenceName0 As System.Windows.Forms.Label
    ''' <summary>
    ''' The relative-mobility controls sit together in this panel, so the group can be shown or
    ''' hidden as one unit.
    ''' </summary>
    Friend WithEvents PanelGelRelativeMobility As System.Windows.Forms.Panel
    Friend WithEvents TextBoxGelRelativeMobilityYTracking As System.Windows.Forms.TextBox
    Friend WithEvents LabelGelRelativeMobilityYTracking As System.Windows.Forms.Label
    Friend WithEvents ButtonGelRelativeMobilityReset As System.Windows.Forms.Button
    Friend WithEvents ButtonGelRelativeMobilityOK As System.Windows.Forms.Button
    Friend WithEvents TextBoxGelRelativeMobilityYStart As System.Windows.Forms.TextBox
    Friend WithEvents LabelGelRelativeMobilityYStart As System.Windows.Forms.Label
    Friend WithEvents LabelGelRelativeMobilityTitle As System.Windows.Forms.Label
    Friend WithEvents LabelGelRelativeMobility As System.Windows.Forms.Label
    Friend WithEvents LabelGelRelativeMobilityRange As System.Windows.Forms.Label
    Friend WithEvents LabelGelDensityAutoFind0 As System.Windows.Forms.Label
    ''' <summary>
    ''' The density auto-find controls are grouped in this panel in the same way as the
    ''' relative-mobility ones.
    ''' </summary>
    Friend WithEvents PanelGelDensityAutoFind As System.Windows.Forms.Panel
    Friend WithEvents ButtonGelDensityAutoFindCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonGelDensityAutoFindOK As System.Windows.Forms.Button
    Friend WithEvents LabelGelDensityAutoFindTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBoxGelDensityPeakWidth As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonGelDensityAutoFindHelp2 As System.Windows.Forms.Button
    Friend WithEvents GroupBoxGelDensityThreshold As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons that share a parent container are mutually exclusive, so only one of the
    ''' twenty sensitivity levels can be checked at a time.
    ''' </summary>
    Friend WithEvents RadioButtonGelDensitySensitivity10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity3 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonGelDensityAutoFindHelp1 As System.Windows.Forms.Button
    Friend WithEvents RadioButtonGelDensitySensitivity2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity1 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonGelDensityAutoFindDefault As System.Windows.Forms.Button
    Friend WithEvents LabelGelDensityAutoFind2 As System.Windows.Forms.Label
    Friend WithEvents LabelGelDensityAutoFind1 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonGelDensitySensitivity20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGelDensitySensitivity11 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxGelDensityAutoFind As System.Windows.Forms.TextBox
    Friend WithEvents LabelGelDensityAutoFind3 As System.Windows.Forms.Label

#Region "Private Variables"
#End Region


#Region "Initialization and Loading Setup Functions"
    ''' <summary>
    ''' This field initializer runs for each new instance before the constructor body, so every form
    ''' starts with the value 0.
    ''' </summary>
    Private iLocalExit As Integer = 0   'set so other sub's can close this form.
    ''' <summary>
    ''' InitializeComponent has to run first, because the control fields above stay Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

End Class
