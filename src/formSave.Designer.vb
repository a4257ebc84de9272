Partial Class formSave
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSave))
        Me.PanelViewXY = New System.Windows.Forms.Panel()
        Me.DataGridViewXY = New System.Windows.Forms.DataGridView()
        Me.XValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonViewXYCopy = New System.Windows.Forms.Button()
        Me.ButtonViewXYCancel = New System.Windows.Forms.Button()
        Me.PanelViewGel = New System.Windows.Forms.Panel()
        Me.GroupBoxGelColumns = New System.Windows.Forms.GroupBox()
        Me.CheckBoxAveragePixel = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMaximumPixel = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSegSizePct = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSegSize = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPixelTotalPct = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMolWeight = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRelMobility = New System.Windows.Forms.CheckBox()
        Me.CheckBoxYPosition = New System.Windows.Forms.CheckBox()
        Me.CheckBoxConcentration = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPixelTotal = New System.Windows.Forms.CheckBox()
        Me.ButtonViewGelCopy = New System.Windows.Forms.Button()
        Me.ButtonViewGelCancel = New System.Windows.Forms.Button()
        Me.DataGridViewGel = New System.Windows.Forms.DataGridView()
        Me.PixelTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concentration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YPosition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RelMobility = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MolWeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PixelTotalPct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SegSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SegSizePct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaximumPixel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AveragePixel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sequence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PanelJCAMP = New System.Windows.Forms.Panel()
        Me.TextBoxJCAMP6 = New System.Windows.Forms.TextBox()
        Me.TextBoxJCAMP5 = New System.Windows.Forms.TextBox()
        Me.TextBoxJCAMP4 = New System.Windows.Forms.TextBox()
        Me.TextBoxJCAMP3 = New System.Windows.Forms.TextBox()
        Me.TextBoxJCAMP2 = New System.Windows.Forms.TextBox()
        Me.TextBoxJCAMP1 = New System.Windows.Forms.TextBox()
        Me.LabelJCAMP16 = New System.Windows.Forms.Label()
        Me.LabelJCAMP15 = New System.Windows.Forms.Label()
        Me.LabelJCAMP14 = New System.Windows.Forms.Label()
        Me.LabelJCAMP13 = New System.Windows.Forms.Label()
        Me.LabelJCAMP12 = New System.Windows.Forms.Label()
        Me.LabelJCAMP11 = New System.Windows.Forms.Label()
        Me.LabelJCAMP10 = New System.Windows.Forms.Label()
        Me.LabelJCAMP9 = New System.Windows.Forms.Label()
        Me.LabelJCAMP8 = New System.Windows.Forms.Label()
        Me.LabelJCAMP7 = New System.Windows.Forms.Label()
        Me.LabelJCAMP6 = New System.Windows.Forms.Label()
        Me.LabelJCAMP5 = New System.Windows.Forms.Label()
        Me.LabelJCAMP4 = New System.Windows.Forms.Label()
        Me.LabelJCAMP3 = New System.Windows.Forms.Label()
        Me.LabelJCAMP2 = New System.Windows.Forms.Label()
        Me.LabelJCAMP1 = New System.Windows.Forms.Label()
        Me.ButtonJCAMPOK = New System.Windows.Forms.Button()
        Me.ButtonJCAMPCancel = New System.Windows.Forms.Button()
        Me.PanelViewXY.SuspendLayout()
        CType(Me.DataGridViewXY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelViewGel.SuspendLayout()
        Me.GroupBoxGelColumns.SuspendLayout()
        CType(Me.DataGridViewGel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelJCAMP.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelViewXY
        '
        Me.PanelViewXY.BackColor = System.Drawing.SystemColors.Control
        Me.PanelViewXY.Controls.Add(Me.DataGridViewXY)
        Me.PanelViewXY.Controls.Add(Me.ButtonViewXYCopy)
        Me.PanelViewXY.Controls.Add(Me.ButtonViewXYCancel)
        Me.PanelViewXY.Location = New System.Drawing.Point(12, 12)
        Me.PanelViewXY.Name = "PanelViewXY"
        Me.PanelViewXY.Size = New System.Drawing.Size(391, 377)
        Me.PanelViewXY.TabIndex = 0
        Me.PanelViewXY.Visible = False
        '
        'DataGridViewXY
        '
        Me.DataGridViewXY.AllowUserToAddRows = False
        Me.DataGridViewXY.AllowUserToDeleteRows = False
        Me.DataGridViewXY.AllowUserToResizeColumns = False
        Me.DataGridViewXY.AllowUserToResizeRows = False
        Me.DataGridViewXY.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewXY.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewXY.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewXY.ColumnHeadersHeight = 21
        Me.DataGridViewXY.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewXY.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XValue, Me.YValue})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewXY.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewXY.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGridViewXY.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewXY.Name = "DataGridViewXY"
        Me.DataGridViewXY.ReadOnly = True
        Me.DataGridViewXY.RowHeadersWidth = 75
        Me.DataGridViewXY.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewXY.Size = New System.Drawing.Size(300, 370)
        Me.DataGridViewXY.TabIndex = 2
        '
        'XValue
        '
        Me.XValue.HeaderText = "X:"
        Me.XValue.Name = "XValue"
        Me.XValue.ReadOnly = True
        Me.XValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.XValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XValue.ToolTipText = "X Value"
        '
        'YValue
        '
        Me.YValue.HeaderText = "Y:"
        Me.YValue.Name = "YValue"
        Me.YValue.ReadOnly = True
        Me.YValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.YValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YValue.ToolTipText = "Y Value"
        Me.DataGridViewXY.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.ColumnHeaderSelect
        '
        'ButtonViewXYCopy
        '
        Me.ButtonViewXYCopy.Enabled = False
        Me.ButtonViewXYCopy.Location = New System.Drawing.Point(309, 4)
        Me.ButtonViewXYCopy.Name = "ButtonViewXYCopy"
        Me.ButtonViewXYCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButtonViewXYCopy.TabIndex = 0
        Me.ButtonViewXYCopy.Text = "Copy"
        Me.ButtonViewXYCopy.UseVisualStyleBackColor = True
        '
        'ButtonViewXYCancel
        '
        Me.ButtonViewXYCancel.Location = New System.Drawing.Point(309, 31)
        Me.ButtonViewXYCancel.Name = "ButtonViewXYCancel"
        Me.ButtonViewXYCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonViewXYCancel.TabIndex = 1
        Me.ButtonViewXYCancel.Text = "Cancel"
        Me.ButtonViewXYCancel.UseVisualStyleBackColor = True
        '
        'PanelViewGel
        '
        Me.PanelViewGel.BackColor = System.Drawing.SystemColors.Control
        Me.PanelViewGel.Controls.Add(Me.GroupBoxGelColumns)
        Me.PanelViewGel.Controls.Add(Me.ButtonViewGelCopy)
        Me.PanelViewGel.Controls.Add(Me.ButtonViewGelCancel)
        Me.PanelViewGel.Controls.Add(Me.DataGridViewGel)
        Me.PanelViewGel.Location = New System.Drawing.Point(423, 12)
        Me.PanelViewGel.Name = "PanelViewGel"
        Me.PanelViewGel.Size = New System.Drawing.Size(646, 377)
        Me.PanelViewGel.TabIndex = 1
        Me.PanelViewGel.Visible = False
        '
        'GroupBoxGelColumns
        '
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxAveragePixel)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxMaximumPixel)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxSegSizePct)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxSegSize)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxPixelTotalPct)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxMolWeight)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxRelMobility)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxYPosition)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxConcentration)
        Me.GroupBoxGelColumns.Controls.Add(Me.CheckBoxPixelTotal)
        Me.GroupBoxGelColumns.Location = New System.Drawing.Point(514, 76)
        Me.GroupBoxGelColumns.Name = "GroupBoxGelColumns"
        Me.GroupBoxGelColumns.Size = New System.Drawing.Size(121, 252)
        Me.GroupBoxGelColumns.TabIndex = 2
        Me.GroupBoxGelColumns.TabStop = False
        Me.GroupBoxGelColumns.Text = "Gel Columns"
        '
        'CheckBoxAveragePixel
        '
        Me.CheckBoxAveragePixel.AutoSize = True
        Me.CheckBoxAveragePixel.Location = New System.Drawing.Point(3, 229)
        Me.CheckBoxAveragePixel.Name = "CheckBoxAveragePixel"
        Me.CheckBoxAveragePixel.Size = New System.Drawing.Size(91, 17)
        Me.CheckBoxAveragePixel.TabIndex = 9
        Me.CheckBoxAveragePixel.Text = "Average Pixel"
        Me.CheckBoxAveragePixel.UseVisualStyleBackColor = True
        '
        'CheckBoxMaximumPixel
        '
        Me.CheckBoxMaximumPixel.AutoSize = True
        Me.CheckBoxMaximumPixel.Location = New System.Drawing.Point(3, 206)
        Me.CheckBoxMaximumPixel.Name = "CheckBoxMaximumPixel"
        Me.CheckBoxMaximumPixel.Size = New System.Drawing.Size(95, 17)
        Me.CheckBoxMaximumPixel.TabIndex = 8
        Me.CheckBoxMaximumPixel.Text = "Maximum Pixel"
        Me.CheckBoxMaximumPixel.UseVisualStyleBackColor = True
        '
        'CheckBoxSegSizePct
        '
        Me.CheckBoxSegSizePct.AutoSize = True
        Me.CheckBoxSegSizePct.Location = New System.Drawing.Point(3, 183)
        Me.CheckBoxSegSizePct.Name = "CheckBoxSegSizePct"
        Me.CheckBoxSegSizePct.Size = New System.Drawing.Size(102, 17)
        Me.CheckBoxSegSizePct.TabIndex = 7
        Me.CheckBoxSegSizePct.Text = "Segment Size %"
        Me.CheckBoxSegSizePct.UseVisualStyleBackColor = True
        '
        'CheckBoxSegSize
        '
        Me.CheckBoxSegSize.AutoSize = True
        Me.CheckBoxSegSize.Location = New System.Drawing.Point(3, 160)
        Me.CheckBoxSegSize.Name = "CheckBoxSegSize"
        Me.CheckBoxSegSize.Size = New System.Drawing.Size(91, 17)
        Me.CheckBoxSegSize.TabIndex = 6
        Me.CheckBoxSegSize.Text = "Segment Size"
        Me.CheckBoxSegSize.UseVisualStyleBackColor = True
        '
        'CheckBoxPixelTotalPct
        '
        Me.CheckBoxPixelTotalPct.AutoSize = True
        Me.CheckBoxPixelTotalPct.Location = New System.Drawing.Point(3, 137)
        Me.CheckBoxPixelTotalPct.Name = "CheckBoxPixelTotalPct"
        Me.CheckBoxPixelTotalPct.Size = New System.Drawing.Size(86, 17)
        Me.CheckBoxPixelTotalPct.TabIndex = 5
        Me.CheckBoxPixelTotalPct.Text = "Pixel Total %"
        Me.CheckBoxPixelTotalPct.UseVisualStyleBackColor = True
        '
        'CheckBoxMolWeight
        '
        Me.CheckBoxMolWeight.AutoSize = True
        Me.CheckBoxMolWeight.Location = New System.Drawing.Point(3, 114)
        Me.CheckBoxMolWeight.Name = "CheckBoxMolWeight"
        Me.CheckBoxMolWeight.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxMolWeight.TabIndex = 4
        Me.CheckBoxMolWeight.Text = "Mol Weight"
        Me.CheckBoxMolWeight.UseVisualStyleBackColor = True
        '
        'CheckBoxRelMobility
        '
        Me.CheckBoxRelMobility.AutoSize = True
        Me.CheckBoxRelMobility.Location = New System.Drawing.Point(3, 91)
        Me.CheckBoxRelMobility.Name = "CheckBoxRelMobility"
        Me.CheckBoxRelMobility.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxRelMobility.TabIndex = 3
        Me.CheckBoxRelMobility.Text = "Rel Mobility"
        Me.CheckBoxRelMobility.UseVisualStyleBackColor = True
        '
        'CheckBoxYPosition
        '
        Me.CheckBoxYPosition.AutoSize = True
        Me.CheckBoxYPosition.Location = New System.Drawing.Point(3, 68)
        Me.CheckBoxYPosition.Name = "CheckBoxYPosition"
        Me.CheckBoxYPosition.Size = New System.Drawing.Size(73, 17)
        Me.CheckBoxYPosition.TabIndex = 2
        Me.CheckBoxYPosition.Text = "Y Position"
        Me.CheckBoxYPosition.UseVisualStyleBackColor = True
        '
        'CheckBoxConcentration
        '
        Me.CheckBoxConcentration.AutoSize = True
        Me.CheckBoxConcentration.Location = New System.Drawing.Point(3, 45)
        Me.CheckBoxConcentration.Name = "CheckBoxConcentration"
        Me.CheckBoxConcentration.Size = New System.Drawing.Size(92, 17)
        Me.CheckBoxConcentration.TabIndex = 1
        Me.CheckBoxConcentration.Text = "Concentration"
        Me.CheckBoxConcentration.UseVisualStyleBackColor = True
        '
        'CheckBoxPixelTotal
        '
        Me.CheckBoxPixelTotal.AutoSize = True
        Me.CheckBoxPixelTotal.Location = New System.Drawing.Point(3, 22)
        Me.CheckBoxPixelTotal.Name = "CheckBoxPixelTotal"
        Me.CheckBoxPixelTotal.Size = New System.Drawing.Size(75, 17)
        Me.CheckBoxPixelTotal.TabIndex = 0
        Me.CheckBoxPixelTotal.Text = "Pixel Total"
        Me.CheckBoxPixelTotal.UseVisualStyleBackColor = True
        '
        'ButtonViewGelCopy
        '
        Me.ButtonViewGelCopy.Enabled = False
        Me.ButtonViewGelCopy.Location = New System.Drawing.Point(535, 4)
        Me.ButtonViewGelCopy.Name = "ButtonViewGelCopy"
        Me.ButtonViewGelCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButtonViewGelCopy.TabIndex = 0
        Me.ButtonViewGelCopy.Text = "Copy"
        Me.ButtonViewGelCopy.UseVisualStyleBackColor = True
        '
        'ButtonViewGelCancel
        '
        Me.ButtonViewGelCancel.Location = New System.Drawing.Point(535, 31)
        Me.ButtonViewGelCancel.Name = "ButtonViewGelCancel"
        Me.ButtonViewGelCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonViewGelCancel.TabIndex = 1
        Me.ButtonViewGelCancel.Text = "Cancel"
        Me.ButtonViewGelCancel.UseVisualStyleBackColor = True
        '
        'DataGridViewGel
        '
        Me.DataGridViewGel.AllowUserToAddRows = False
        Me.DataGridViewGel.AllowUserToDeleteRows = False
        Me.DataGridViewGel.AllowUserToResizeColumns = False
        Me.DataGridViewGel.AllowUserToResizeRows = False
        Me.DataGridViewGel.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewGel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewGel.ColumnHeadersHeight = 21
        Me.DataGridViewGel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewGel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PixelTotal, Me.Concentration, Me.YPosition, Me.RelMobility, Me.MolWeight, Me.PixelTotalPct, Me.SegSize, Me.SegSizePct, Me.MaximumPixel, Me.AveragePixel, Me.Sequence})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewGel.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewGel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DataGridViewGel.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewGel.Name = "DataGridViewGel"
        Me.DataGridViewGel.ReadOnly = True
        Me.DataGridViewGel.RowHeadersWidth = 50
        Me.DataGridViewGel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewGel.Size = New System.Drawing.Size(500, 370)
        Me.DataGridViewGel.TabIndex = 3
        '
        'PixelTotal
        '
        Me.PixelTotal.HeaderText = "Pixel Total"
        Me.PixelTotal.Name = "PixelTotal"
        Me.PixelTotal.ReadOnly = True
        Me.PixelTotal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PixelTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PixelTotal.ToolTipText = "Pixel Total Sum in Segment"
        Me.PixelTotal.Width = 90
        '
        'Concentration
        '
        Me.Concentration.HeaderText = "Concentration"
        Me.Concentration.Name = "Concentration"
        Me.Concentration.ReadOnly = True
        Me.Concentration.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Concentration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Concentration.ToolTipText = "Concentration (from calibration curve)"
        Me.Concentration.Width = 90
        '
        'YPosition
        '
        Me.YPosition.HeaderText = "Y Position"
        Me.YPosition.Name = "YPosition"
        Me.YPosition.ReadOnly = True
        Me.YPosition.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.YPosition.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YPosition.ToolTipText = "Y (Vertical) Position of Band"
        Me.YPosition.Width = 90
        '
        'RelMobility
        '
        Me.RelMobility.HeaderText = "Rel Mobility"
        Me.RelMobility.Name = "RelMobility"
        Me.RelMobility.ReadOnly = True
        Me.RelMobility.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RelMobility.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RelMobility.ToolTipText = "Relative Mobility Value"
        Me.RelMobility.Width = 90
        '
        'MolWeight
        '
        Me.MolWeight.HeaderText = "Mol Weight"
        Me.MolWeight.Name = "MolWeight"
        Me.MolWeight.ReadOnly = True
        Me.MolWeight.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MolWeight.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MolWeight.ToolTipText = "Molecular Weight (from calibration curve)"
        Me.MolWeight.Width = 90
        '
        'PixelTotalPct
        '
        Me.PixelTotalPct.HeaderText = "Pixel Total %"
        Me.PixelTotalPct.Name = "PixelTotalPct"
        Me.PixelTotalPct.ReadOnly = True
        Me.PixelTotalPct.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PixelTotalPct.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PixelTotalPct.ToolTipText = "Pixel Total %"
        Me.PixelTotalPct.Width = 90
        '
        'SegSize
        '
        Me.SegSize.HeaderText = "Segment Size"
        Me.SegSize.Name = "SegSize"
        Me.SegSize.ReadOnly = True
        Me.SegSize.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SegSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SegSize.ToolTipText = "Segment Size (width x height)"
        Me.SegSize.Width = 90
        '
        'SegSizePct
        '
        Me.SegSizePct.HeaderText = "Segment Size %"
        Me.SegSizePct.Name = "SegSizePct"
        Me.SegSizePct.ReadOnly = True
        Me.SegSizePct.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SegSizePct.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SegSizePct.ToolTipText = "Segment Size %"
        Me.SegSizePct.Width = 90
        '
        'MaximumPixel
        '
        Me.MaximumPixel.HeaderText = "Maximum Pixel"
        Me.MaximumPixel.Name = "MaximumPixel"
        Me.MaximumPixel.ReadOnly = True
        Me.MaximumPixel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MaximumPixel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MaximumPixel.ToolTipText = "Maximum Pixel Value in Segment"
        Me.MaximumPixel.Width = 90
        '
        'AveragePixel
        '
        Me.AveragePixel.HeaderText = "Average Pixel"
        Me.AveragePixel.Name = "AveragePixel"
        Me.AveragePixel.ReadOnly = True
        Me.AveragePixel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AveragePixel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AveragePixel.ToolTipText = "Average Pixel Value in Segment"
        Me.AveragePixel.Width = 90
        '
        'Sequence
        '
        Me.Sequence.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Sequence.HeaderText = "Sequence"
        Me.Sequence.Name = "Sequence"
        Me.Sequence.ReadOnly = True
        Me.Sequence.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sequence.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Sequence.Visible = False
        Me.Sequence.Width = 62
        Me.DataGridViewGel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.ColumnHeaderSelect
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PanelJCAMP
        '
        Me.PanelJCAMP.BackColor = System.Drawing.SystemColors.Control
        Me.PanelJCAMP.Controls.Add(Me.TextBoxJCAMP6)
        Me.PanelJCAMP.Controls.Add(Me.TextBoxJCAMP5)
        Me.PanelJCAMP.Controls.Add(Me.TextBoxJCAMP4)
        Me.PanelJCAMP.Controls.Add(Me.TextBoxJCAMP3)
        Me.PanelJCAMP.Controls.Add(Me.TextBoxJCAMP2)
        Me.PanelJCAMP.Controls.Add(Me.TextBoxJCAMP1)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP16)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP15)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP14)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP13)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP12)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP11)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP10)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP9)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP8)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP7)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP6)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP5)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP4)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP3)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP2)
        Me.PanelJCAMP.Controls.Add(Me.LabelJCAMP1)
        Me.PanelJCAMP.Controls.Add(Me.ButtonJCAMPOK)
        Me.PanelJCAMP.Controls.Add(Me.ButtonJCAMPCancel)
        Me.PanelJCAMP.Location = New System.Drawing.Point(1089, 12)
        Me.PanelJCAMP.Name = "PanelJCAMP"
        Me.PanelJCAMP.Size = New System.Drawing.Size(391, 373)
        Me.PanelJCAMP.TabIndex = 2
        Me.PanelJCAMP.Visible = False
        '
        'TextBoxJCAMP6
        '
        Me.TextBoxJCAMP6.BackColor = System.Drawing.Color.LightCyan
        Me.TextBoxJCAMP6.Location = New System.Drawing.Point(69, 141)
        Me.TextBoxJCAMP6.Name = "TextBoxJCAMP6"
        Me.TextBoxJCAMP6.Size = New System.Drawing.Size(315, 20)
        Me.TextBoxJCAMP6.TabIndex = 14
        '
        'TextBoxJCAMP5
        '
        Me.TextBoxJCAMP5.BackColor = System.Drawing.Color.LightCyan
        Me.TextBoxJCAMP5.Location = New System.Drawing.Point(69, 118)
        Me.TextBoxJCAMP5.Name = "TextBoxJCAMP5"
        Me.TextBoxJCAMP5.Size = New System.Drawing.Size(315, 20)
        Me.TextBoxJCAMP5.TabIndex = 12
        '
        'TextBoxJCAMP4
        '
        Me.TextBoxJCAMP4.BackColor = System.Drawing.Color.LightCyan
        Me.TextBoxJCAMP4.Location = New System.Drawing.Point(69, 95)
        Me.TextBoxJCAMP4.Name = "TextBoxJCAMP4"
        Me.TextBoxJCAMP4.Size = New System.Drawing.Size(315, 20)
        Me.TextBoxJCAMP4.TabIndex = 10
        '
        'TextBoxJCAMP3
        '
        Me.TextBoxJCAMP3.BackColor = System.Drawing.Color.LightCyan
        Me.TextBoxJCAMP3.Location = New System.Drawing.Point(69, 72)
        Me.TextBoxJCAMP3.Name = "TextBoxJCAMP3"
        Me.TextBoxJCAMP3.Size = New System.Drawing.Size(315, 20)
        Me.TextBoxJCAMP3.TabIndex = 8
        '
        'TextBoxJCAMP2
        '
        Me.TextBoxJCAMP2.BackColor = System.Drawing.Color.LightCyan
        Me.TextBoxJCAMP2.Location = New System.Drawing.Point(90, 49)
        Me.TextBoxJCAMP2.Name = "TextBoxJCAMP2"
        Me.TextBoxJCAMP2.Size = New System.Drawing.Size(294, 20)
        Me.TextBoxJCAMP2.TabIndex = 6
        '
        'TextBoxJCAMP1
        '
        Me.TextBoxJCAMP1.BackColor = System.Drawing.Color.LightCyan
        Me.TextBoxJCAMP1.Location = New System.Drawing.Point(61, 3)
        Me.TextBoxJCAMP1.Name = "TextBoxJCAMP1"
        Me.TextBoxJCAMP1.Size = New System.Drawing.Size(323, 20)
        Me.TextBoxJCAMP1.TabIndex = 3
        '
        'LabelJCAMP16
        '
        Me.LabelJCAMP16.AutoSize = True
        Me.LabelJCAMP16.Location = New System.Drawing.Point(3, 351)
        Me.LabelJCAMP16.Name = "LabelJCAMP16"
        Me.LabelJCAMP16.Size = New System.Drawing.Size(124, 13)
        Me.LabelJCAMP16.TabIndex = 23
        Me.LabelJCAMP16.Text = "##XYPOINTS= (XY..XY)"
        '
        'LabelJCAMP15
        '
        Me.LabelJCAMP15.AutoSize = True
        Me.LabelJCAMP15.Location = New System.Drawing.Point(3, 328)
        Me.LabelJCAMP15.Name = "LabelJCAMP15"
        Me.LabelJCAMP15.Size = New System.Drawing.Size(54, 13)
        Me.LabelJCAMP15.TabIndex = 22
        Me.LabelJCAMP15.Text = "##MINY="
        '
        'LabelJCAMP14
        '
        Me.LabelJCAMP14.AutoSize = True
        Me.LabelJCAMP14.Location = New System.Drawing.Point(3, 305)
        Me.LabelJCAMP14.Name = "LabelJCAMP14"
        Me.LabelJCAMP14.Size = New System.Drawing.Size(60, 13)
        Me.LabelJCAMP14.TabIndex = 21
        Me.LabelJCAMP14.Text = "##MAXY= "
        '
        'LabelJCAMP13
        '
        Me.LabelJCAMP13.AutoSize = True
        Me.LabelJCAMP13.Location = New System.Drawing.Point(3, 282)
        Me.LabelJCAMP13.Name = "LabelJCAMP13"
        Me.LabelJCAMP13.Size = New System.Drawing.Size(68, 13)
        Me.LabelJCAMP13.TabIndex = 20
        Me.LabelJCAMP13.Text = "##FIRSTY= "
        '
        'LabelJCAMP12
        '
        Me.LabelJCAMP12.AutoSize = True
        Me.LabelJCAMP12.Location = New System.Drawing.Point(3, 259)
        Me.LabelJCAMP12.Name = "LabelJCAMP12"
        Me.LabelJCAMP12.Size = New System.Drawing.Size(75, 13)
        Me.LabelJCAMP12.TabIndex = 19
        Me.LabelJCAMP12.Text = "##NPOINTS="
        '
        'LabelJCAMP11
        '
        Me.LabelJCAMP11.AutoSize = True
        Me.LabelJCAMP11.Location = New System.Drawing.Point(3, 236)
        Me.LabelJCAMP11.Name = "LabelJCAMP11"
        Me.LabelJCAMP11.Size = New System.Drawing.Size(61, 13)
        Me.LabelJCAMP11.TabIndex = 18
        Me.LabelJCAMP11.Text = "##LASTX="
        '
        'LabelJCAMP10
        '
        Me.LabelJCAMP10.AutoSize = True
        Me.LabelJCAMP10.Location = New System.Drawing.Point(3, 213)
        Me.LabelJCAMP10.Name = "LabelJCAMP10"
        Me.LabelJCAMP10.Size = New System.Drawing.Size(68, 13)
        Me.LabelJCAMP10.TabIndex = 17
        Me.LabelJCAMP10.Text = "##FIRSTX= "
        '
        'LabelJCAMP9
        '
        Me.LabelJCAMP9.AutoSize = True
        Me.LabelJCAMP9.Location = New System.Drawing.Point(3, 190)
        Me.LabelJCAMP9.Name = "LabelJCAMP9"
        Me.LabelJCAMP9.Size = New System.Drawing.Size(86, 13)
        Me.LabelJCAMP9.TabIndex = 16
        Me.LabelJCAMP9.Text = "##YFACTOR= 1"
        '
        'LabelJCAMP8
        '
        Me.LabelJCAMP8.AutoSize = True
        Me.LabelJCAMP8.Location = New System.Drawing.Point(3, 167)
        Me.LabelJCAMP8.Name = "LabelJCAMP8"
        Me.LabelJCAMP8.Size = New System.Drawing.Size(86, 13)
        Me.LabelJCAMP8.TabIndex = 15
        Me.LabelJCAMP8.Text = "##XFACTOR= 1"
        '
        'LabelJCAMP7
        '
        Me.LabelJCAMP7.AutoSize = True
        Me.LabelJCAMP7.Location = New System.Drawing.Point(3, 144)
        Me.LabelJCAMP7.Name = "LabelJCAMP7"
        Me.LabelJCAMP7.Size = New System.Drawing.Size(70, 13)
        Me.LabelJCAMP7.TabIndex = 13
        Me.LabelJCAMP7.Text = "##YUNITS= "
        '
        'LabelJCAMP6
        '
        Me.LabelJCAMP6.AutoSize = True
        Me.LabelJCAMP6.Location = New System.Drawing.Point(3, 121)
        Me.LabelJCAMP6.Name = "LabelJCAMP6"
        Me.LabelJCAMP6.Size = New System.Drawing.Size(70, 13)
        Me.LabelJCAMP6.TabIndex = 11
        Me.LabelJCAMP6.Text = "##XUNITS= "
        '
        'LabelJCAMP5
        '
        Me.LabelJCAMP5.AutoSize = True
        Me.LabelJCAMP5.Location = New System.Drawing.Point(3, 98)
        Me.LabelJCAMP5.Name = "LabelJCAMP5"
        Me.LabelJCAMP5.Size = New System.Drawing.Size(72, 13)
        Me.LabelJCAMP5.TabIndex = 9
        Me.LabelJCAMP5.Text = "##OWNER= "
        '
        'LabelJCAMP4
        '
        Me.LabelJCAMP4.AutoSize = True
        Me.LabelJCAMP4.Location = New System.Drawing.Point(3, 75)
        Me.LabelJCAMP4.Name = "LabelJCAMP4"
        Me.LabelJCAMP4.Size = New System.Drawing.Size(68, 13)
        Me.LabelJCAMP4.TabIndex = 7
        Me.LabelJCAMP4.Text = "##ORIGIN= "
        '
        'LabelJCAMP3
        '
        Me.LabelJCAMP3.AutoSize = True
        Me.LabelJCAMP3.Location = New System.Drawing.Point(3, 52)
        Me.LabelJCAMP3.Name = "LabelJCAMP3"
        Me.LabelJCAMP3.Size = New System.Drawing.Size(90, 13)
        Me.LabelJCAMP3.TabIndex = 5
        Me.LabelJCAMP3.Text = "##DATA TYPE= "
        '
        'LabelJCAMP2
        '
        Me.LabelJCAMP2.AutoSize = True
        Me.LabelJCAMP2.Location = New System.Drawing.Point(3, 29)
        Me.LabelJCAMP2.Name = "LabelJCAMP2"
        Me.LabelJCAMP2.Size = New System.Drawing.Size(104, 13)
        Me.LabelJCAMP2.TabIndex = 4
        Me.LabelJCAMP2.Text = "##JCAMP-DX= 4.24"
        '
        'LabelJCAMP1
        '
        Me.LabelJCAMP1.AutoSize = True
        Me.LabelJCAMP1.Location = New System.Drawing.Point(3, 6)
        Me.LabelJCAMP1.Name = "LabelJCAMP1"
        Me.LabelJCAMP1.Size = New System.Drawing.Size(60, 13)
        Me.LabelJCAMP1.TabIndex = 2
        Me.LabelJCAMP1.Text = "##TITLE= "
        '
        'ButtonJCAMPOK
        '
        Me.ButtonJCAMPOK.Location = New System.Drawing.Point(309, 318)
        Me.ButtonJCAMPOK.Name = "ButtonJCAMPOK"
        Me.ButtonJCAMPOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonJCAMPOK.TabIndex = 0
        Me.ButtonJCAMPOK.Text = "OK"
        Me.ButtonJCAMPOK.UseVisualStyleBackColor = True
        '
        'ButtonJCAMPCancel
        '
        Me.ButtonJCAMPCancel.Location = New System.Drawing.Point(309, 345)
        Me.ButtonJCAMPCancel.Name = "ButtonJCAMPCancel"
        Me.ButtonJCAMPCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonJCAMPCancel.TabIndex = 1
        Me.ButtonJCAMPCancel.Text = "Cancel"
        Me.ButtonJCAMPCancel.UseVisualStyleBackColor = True
        '
        'formSave
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1494, 395)
        Me.Controls.Add(Me.PanelJCAMP)
        Me.Controls.Add(Me.PanelViewGel)
        Me.Controls.Add(Me.PanelViewXY)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelViewXY.ResumeLayout(False)
        CType(Me.DataGridViewXY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelViewGel.ResumeLayout(False)
        Me.GroupBoxGelColumns.ResumeLayout(False)
        Me.GroupBoxGelColumns.PerformLayout()
        CType(Me.DataGridViewGel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelJCAMP.ResumeLayout(False)
        Me.PanelJCAMP.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
