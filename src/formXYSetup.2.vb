' Handles the setup form's load and close events. Loading rescales fonts for a non-unit DPI ratio,
' resets the exit and cancel flags, and caps the view type at 1. It then moves buttons and
' highlight images onto three picture boxes, one each for demo setup, demo passcode and setup
' mode. Closing while iLocalExit is still 0 counts as a cancel.
Option Strict Off
Option Explicit On

Imports unscanit_7.formXYMainForm
Imports DTI.ImageMan
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports DTI.ImageMan.Codecs
Imports System.Math

Partial Class formXYSetup
    Inherits System.Windows.Forms.Form

    Private Sub formXYSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load sets iLocalExit to 0, so any close that happens before it is changed elsewhere
        ' takes the cancel path.
        If iLocalExit = 0 Then
            ' The cancel flag is set before CloseFormXYSetup runs, so that routine can see it.
            iCancelFlag = 1
            CloseFormXYSetup()
        End If
    End Sub

    Private Sub formXYSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If sSystemDpiRatio <> 1 Then
            AdjustFontsDpi()
        End If
        ' Both flags are reset on every load so values from an earlier showing do not carry over.
        iLocalExit = 0
        iCancelFlag = 0
        ' A value such as 3 becomes 1; values of 1 or less stay as they are.
        If iXYViewType > 1 Then
            iXYViewType = 1
        End If

        ' As children of the picture box, these controls take positions relative to it and show or
        ' hide with it.
        ButtonXYDemoSetup1.Parent = PictureBoxXYDemoSetup
        ButtonXYDemoSetup2.Parent = PictureBoxXYDemoSetup
        ButtonXYDemoSetup3.Parent = PictureBoxXYDemoSetup
        ButtonXYDemoSetup4.Parent = PictureBoxXYDemoSetup
        ButtonXYDemoSetup5.Parent = PictureBoxXYDemoSetup
        ButtonXYDemoSetup6.Parent = PictureBoxXYDemoSetup
        PictureBoxXYDemoSetupHighlight.Parent = PictureBoxXYDemoSetup
        PictureBoxXYDemoSetupUnderline.Parent = PictureBoxXYDemoSetup
        ButtonXYDemoSetupOK.Parent = PictureBoxXYDemoSetup
        ButtonXYDemoSetupCancel.Parent = PictureBoxXYDemoSetup

        TextBoxDemoImagecode.Parent = PictureBoxDemoPasscode
        TextBoxDemoPasscode.Parent = PictureBoxDemoPasscode
        ButtonDemoPasscodeOK.Parent = PictureBoxDemoPasscode
        ButtonDemoPasscodeCancel.Parent = PictureBoxDemoPasscode

        ButtonXYSetupMode1.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode2.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode3.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode4.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode5.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode6.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode7.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode8.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode9.Parent = PictureBoxXYSetupMode
        ButtonXYSetupMode10.Parent = PictureBoxXYSetupMode
        PictureBoxXYSetupModeHighlight.Parent = PictureBoxXYSetupMode
        PictureBoxXYSetupModeUnderline.Parent = PictureBoxXYSetupMode
        ButtonXYSetupModeOK.Parent = PictureBoxXYSetupMode
        ButtonXYSetupModeCancel.Parent = PictureBoxXYSetupMode
    End Sub

End Class
