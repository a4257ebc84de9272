<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formFloating
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formFloating))
        Me.ButtonTutorialShowMe = New System.Windows.Forms.Button()
        Me.LabelDemoTutorial = New System.Windows.Forms.Label()
        Me.ButtonTutorialShowMeAll = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonTutorialShowMe
        '
        Me.ButtonTutorialShowMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonTutorialShowMe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonTutorialShowMe.FlatAppearance.BorderSize = 0
        Me.ButtonTutorialShowMe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonTutorialShowMe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonTutorialShowMe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTutorialShowMe.Image = CType(resources.GetObject("ButtonTutorialShowMe.Image"), System.Drawing.Image)
        Me.ButtonTutorialShowMe.Location = New System.Drawing.Point(102, 116)
        Me.ButtonTutorialShowMe.Name = "ButtonTutorialShowMe"
        Me.ButtonTutorialShowMe.Size = New System.Drawing.Size(135, 40)
        Me.ButtonTutorialShowMe.TabIndex = 4
        Me.ButtonTutorialShowMe.TabStop = False
        Me.ButtonTutorialShowMe.UseVisualStyleBackColor = True
        '
        'LabelDemoTutorial
        '
        Me.LabelDemoTutorial.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDemoTutorial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDemoTutorial.ForeColor = System.Drawing.Color.Navy
        Me.LabelDemoTutorial.Location = New System.Drawing.Point(0, 9)
        Me.LabelDemoTutorial.Name = "LabelDemoTutorial"
        Me.LabelDemoTutorial.Size = New System.Drawing.Size(349, 154)
        Me.LabelDemoTutorial.TabIndex = 5
        Me.LabelDemoTutorial.Text = "Sample Text"
        Me.LabelDemoTutorial.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonTutorialShowMeAll
        '
        Me.ButtonTutorialShowMeAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonTutorialShowMeAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonTutorialShowMeAll.FlatAppearance.BorderSize = 0
        Me.ButtonTutorialShowMeAll.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonTutorialShowMeAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonTutorialShowMeAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTutorialShowMeAll.Image = Global.unscanit_7.My.Resources.Resources.btnShowMe2
        Me.ButtonTutorialShowMeAll.Location = New System.Drawing.Point(297, 130)
        Me.ButtonTutorialShowMeAll.Name = "ButtonTutorialShowMeAll"
        Me.ButtonTutorialShowMeAll.Size = New System.Drawing.Size(48, 30)
        Me.ButtonTutorialShowMeAll.TabIndex = 6
        Me.ButtonTutorialShowMeAll.TabStop = False
        Me.ButtonTutorialShowMeAll.UseVisualStyleBackColor = True
        '
        'formFloating
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(348, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonTutorialShowMeAll)
        Me.Controls.Add(Me.ButtonTutorialShowMe)
        Me.Controls.Add(Me.LabelDemoTutorial)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(-1000, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formFloating"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Demo Tutorial"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonTutorialShowMe As System.Windows.Forms.Button
    Friend WithEvents LabelDemoTutorial As System.Windows.Forms.Label
    Friend WithEvents ButtonTutorialShowMeAll As System.Windows.Forms.Button
End Class
