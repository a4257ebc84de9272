Partial Class formXYSetup
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonXYDemoSetupOK As System.Windows.Forms.Button
    Friend WithEvents PanelDemoPasscode As System.Windows.Forms.Panel
    Friend WithEvents ButtonDemoPasscodeCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonDemoPasscodeOK As System.Windows.Forms.Button
    Friend WithEvents TextBoxDemoImagecode As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDemoPasscode As System.Windows.Forms.TextBox
    Friend WithEvents PanelXYSetupOptions As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxXYMainImageView As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonXYMainImageView2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonXYMainImageView1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxXYColorType As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonColorType2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonColorType1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonColorType4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonColorType3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxScale As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonScale4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonScale3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonScale2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonScale1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxColorType As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxLineSide As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonLineSide4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLineSide3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLineSide2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLineSide1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxGridLine As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxGridLine As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonGridLine4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGridLine3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGridLine2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGridLine1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxLineDirection As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonLineDirection2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLineDirection1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxLineAlgorithm As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonLineAlgorithm2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLineAlgorithm1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxXYSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonXYSpeed2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonXYSpeed1 As System.Windows.Forms.RadioButton
End Class
