' Holds the declarations for a Windows Forms dialog that groups several sets of controls: an XY
' panel with a two-column grid, a gel panel with a grid and a group box of check boxes, a JCAMP
' panel of labels and text boxes, and save and open file dialogs. The WithEvents fields are only
' declared here and stay Nothing until the constructor builds them. Plain fields keep exit flags,
' counters and print fonts shared across the form's members. Dispose releases the designer's
' component container before the base form tears down.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Imaging.ImageFormat
Imports DTI.ImageMan

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formSave
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and wires every WithEvents control, so it must run before any
    ''' member touches those fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even when disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so the managed container
            ' is left alone and only the base class cleans up.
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
    ''' The cancel and copy buttons are declared alongside the XY panel and its grid further down.
    ''' </summary>
    Friend WithEvents PanelViewXY As System.Windows.Forms.Panel
    Friend WithEvents ButtonViewXYCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonViewXYCopy As System.Windows.Forms.Button
    Friend WithEvents PanelViewGel As System.Windows.Forms.Panel
    Friend WithEvents ButtonViewGelCopy As System.Windows.Forms.Button
    Friend WithEvents ButtonViewGelCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid's eleven columns are declared just below, from PixelTotal through Sequence.
    ''' </summary>
    Friend WithEvents DataGridViewGel As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Ten check boxes follow this group box, each sharing the name of one gel grid column;
    ''' Sequence has no matching check box.
    ''' </summary>
    Friend WithEvents GroupBoxGelColumns As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAveragePixel As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMaximumPixel As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSegSizePct As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSegSize As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPixelTotalPct As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMolWeight As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRelMobility As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxYPosition As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxConcentration As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPixelTotal As System.Windows.Forms.CheckBox
    Friend WithEvents PixelTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Concentration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RelMobility As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MolWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PixelTotalPct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SegSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SegSizePct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaximumPixel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AveragePixel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sequence As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Both file dialogs are form-level, so their settings and last chosen path persist between
    ''' uses while the form lives.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' The panel's sixteen labels and six text boxes are declared by number and carry no other
    ''' distinguishing names.
    ''' </summary>
    Friend WithEvents PanelJCAMP As System.Windows.Forms.Panel
    Friend WithEvents ButtonJCAMPOK As System.Windows.Forms.Button
    Friend WithEvents ButtonJCAMPCancel As System.Windows.Forms.Button
    Friend WithEvents LabelJCAMP1 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP16 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP15 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP14 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP13 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP12 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP11 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP10 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP9 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP8 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP7 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP6 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP5 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP4 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP3 As System.Windows.Forms.Label
    Friend WithEvents LabelJCAMP2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxJCAMP6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxJCAMP5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxJCAMP4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxJCAMP3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxJCAMP2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxJCAMP1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The XY grid holds exactly two columns, XValue and YValue.
    ''' </summary>
    Friend WithEvents DataGridViewXY As System.Windows.Forms.DataGridView
    Friend WithEvents XValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YValue As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level declares a Private field, so this counter has the same access as the
    ''' fields beneath it.
    ''' </summary>
    Dim iLocalExit As Integer = 0
    ''' <summary>
    ''' Only bFileOld starts True; the other flags start False and the counters at zero for each new
    ''' form instance.
    ''' </summary>
    Private bFileOld As Boolean = True
    Private bFileOldExit As Boolean = False
    Private iFileOldVar1 As Integer = 0
    Private iFileOldVar2 As Integer = 0
    Private bFileDemoExit As Boolean = False
    Private iFileDemoLineNum As Integer = 0

    ''' <summary>
    ''' These counters start at zero and keep their values between calls on the same form instance.
    ''' </summary>
    Private iPrintCount As Integer = 0
    Private iColumnCount As Integer = 0
    ''' <summary>
    ''' Both fonts are Nothing until assigned, so they must be created before any drawing uses them.
    ''' </summary>
    Private fPrintFont As Font
    Private fPrintFontUnderline As Font

End Class
