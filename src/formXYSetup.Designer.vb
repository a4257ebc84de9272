Partial Class formXYSetup
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelXYSetupMode As System.Windows.Forms.Panel
    Friend WithEvents ButtonXYSetupMode1 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxXYSetupModeHighlight As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonXYSetupMode2 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxXYSetupModeUnderline As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonXYSetupMode10 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupMode9 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupMode8 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupMode7 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupMode6 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupMode5 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupMode4 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupMode3 As System.Windows.Forms.Button
    Friend WithEvents TimerHighlightXY As System.Windows.Forms.Timer
    Friend WithEvents PanelXYDemoSetup As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxXYDemoSetupHighlight As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonXYDemoSetup6 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYDemoSetup5 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYDemoSetup4 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYDemoSetup3 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxXYDemoSetupUnderline As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonXYDemoSetup2 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYDemoSetup1 As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupModeOK As System.Windows.Forms.Button
    Friend WithEvents ButtonXYSetupModeCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonXYDemoSetupCancel As System.Windows.Forms.Button
End Class
