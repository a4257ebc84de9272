' Declares the form's controls and drawing state; it holds no methods of its own. The form has
' three panels: a startup graph help panel, an XY show-me panel with OK and Cancel buttons, and an
' XY pass-accept panel with an OK button. Each panel has its own picture box and labels. Further
' fields hold a bitmap, graphics object and pen, four hot-spot points, X and Y bar bounds, and
' four adjust-cursor coordinates.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formXYMessages
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls of the startup graph help panel. Because they are declared WithEvents, handler
    ''' methods can attach to their events with a Handles clause.
    ''' </summary>
    Friend WithEvents PanelStartupGraphHelp As System.Windows.Forms.Panel
    Friend WithEvents LabelStartupGraphHelp As System.Windows.Forms.Label
    Friend WithEvents PictureBoxStartupGraphHelp As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonStartupGraphHelpOK As System.Windows.Forms.Button
    Friend WithEvents LabelStartupGraphHelpTitle As System.Windows.Forms.Label
    Friend WithEvents LabelStartupGraphHelp0 As System.Windows.Forms.Label
    Friend WithEvents LabelXYShowMe0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls of the XY show-me panel, the only panel here with both an OK and a Cancel button.
    ''' </summary>
    Friend WithEvents PanelXYShowMe As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxXYShowMe As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonXYShowMeCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonXYShowMeOK As System.Windows.Forms.Button
    Friend WithEvents LabelXYShowMe1 As System.Windows.Forms.Label
    Friend WithEvents LabelXYShowMe2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls of the XY pass-accept panel, which has four labels and a single OK button.
    ''' </summary>
    Friend WithEvents PanelXYPassAccept As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxXYPassAccept As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonXYPassAcceptOK As System.Windows.Forms.Button
    Friend WithEvents LabelXYPassAccept1 As System.Windows.Forms.Label
    Friend WithEvents LabelXYPassAccept2 As System.Windows.Forms.Label
    Friend WithEvents LabelXYPassAccept0 As System.Windows.Forms.Label
    Friend WithEvents LabelXYPassAccept3 As System.Windows.Forms.Label

    Dim iLocalExit As Integer          'flags for Icon & Slide
    Dim bmpXYTilt As Bitmap
    Dim gphXYTilt As Graphics
    Dim xyTiltPen As Pen
    Dim iTiltFocusFlag As Integer   'flag to initially focus the Correct button
    ''' <summary>
    ''' Hot-spot points for the icon: X minimum, X maximum, origin and RTheta1.
    ''' </summary>
    Dim ptHotSpotIconXmin As Point
    Dim ptHotSpotIconXmax As Point
    Dim ptHotSpotIconOrigin As Point
    Dim ptHotSpotIconRTheta1 As Point
    ''' <summary>
    ''' Minimum and maximum bar limits on each axis, stored as Single values.
    ''' </summary>
    Dim sBarXmin As Single
    Dim sBarXmax As Single
    Dim sBarYMin As Single
    Dim sBarYMax As Single
    Dim sAdjustTemp1 As Single                 'coordinates from Adjust cursor
    Dim sAdjustTemp2 As Single                 'coordinates from Adjust cursor
    Dim sAdjustTemp3 As Single                 'coordinates from Adjust cursor
    Dim sAdjustTemp4 As Single                 'coordinates from Adjust cursor

End Class
