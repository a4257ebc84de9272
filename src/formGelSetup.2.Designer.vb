Partial Class formGelSetup
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelGelSetupMode As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxGelSetupModeHighlight As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGelSetupModeCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonGelSetupModeOK As System.Windows.Forms.Button
    Friend WithEvents ButtonGelSetupMode3n As System.Windows.Forms.Button
    Friend WithEvents ButtonGelSetupMode3p As System.Windows.Forms.Button
    Friend WithEvents ButtonGelSetupMode2n As System.Windows.Forms.Button
    Friend WithEvents ButtonGelSetupMode2p As System.Windows.Forms.Button
    Friend WithEvents PictureBoxGelSetupModeUnderline As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGelSetupMode1n As System.Windows.Forms.Button
    Friend WithEvents ButtonGelSetupMode1p As System.Windows.Forms.Button
    Friend WithEvents PictureBoxGelSetupMode As System.Windows.Forms.PictureBox
    Friend WithEvents PanelGelDemoSetup As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxGelDemoSetupHighlight As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGelDemoSetupCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonGelDemoSetupOK As System.Windows.Forms.Button
    Friend WithEvents ButtonGelDemoSetup4 As System.Windows.Forms.Button
    Friend WithEvents ButtonGelDemoSetup3 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxGelDemoSetupUnderline As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGelDemoSetup2 As System.Windows.Forms.Button
    Friend WithEvents ButtonGelDemoSetup1 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxGelDemoSetup As System.Windows.Forms.PictureBox
    Friend WithEvents PanelGelSetupOptions As System.Windows.Forms.Panel
    Friend WithEvents ButtonGelSetupOptionsDefault As System.Windows.Forms.Button
    Friend WithEvents ButtonGelSetupOptionsCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBoxScanDirection As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonScanDirectionHelp As System.Windows.Forms.Button
    Friend WithEvents RadioButtonScanDirection2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonScanDirection1 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonGelSetupOptionsOK As System.Windows.Forms.Button
End Class
