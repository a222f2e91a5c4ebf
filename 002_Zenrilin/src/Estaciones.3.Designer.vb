Partial Friend Class Estaciones
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        '
        '_MB_Name_12
        '
        Me._MB_Name_12.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_12.Location = New System.Drawing.Point(60, 241)
        Me._MB_Name_12.MaxLength = 0
        Me._MB_Name_12.Name = "_MB_Name_12"
        Me._MB_Name_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_12.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_12.TabIndex = 128
        '
        '_MB_Name_11
        '
        Me._MB_Name_11.AcceptsReturn = True
        Me._MB_Name_11.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_11.Location = New System.Drawing.Point(60, 225)
        Me._MB_Name_11.MaxLength = 0
        Me._MB_Name_11.Name = "_MB_Name_11"
        Me._MB_Name_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_11.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_11.TabIndex = 127
        '
        '_MB_Name_10
        '
        Me._MB_Name_10.AcceptsReturn = True
        Me._MB_Name_10.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_10.Location = New System.Drawing.Point(60, 209)
        Me._MB_Name_10.MaxLength = 0
        Me._MB_Name_10.Name = "_MB_Name_10"
        Me._MB_Name_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_10.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_10.TabIndex = 126
        '
        '_MB_Name_9
        '
        Me._MB_Name_9.AcceptsReturn = True
        Me._MB_Name_9.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_9.Location = New System.Drawing.Point(60, 193)
        Me._MB_Name_9.MaxLength = 0
        Me._MB_Name_9.Name = "_MB_Name_9"
        Me._MB_Name_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_9.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_9.TabIndex = 125
        '
        '_MB_Name_8
        '
        Me._MB_Name_8.AcceptsReturn = True
        Me._MB_Name_8.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_8.Location = New System.Drawing.Point(60, 177)
        Me._MB_Name_8.MaxLength = 0
        Me._MB_Name_8.Name = "_MB_Name_8"
        Me._MB_Name_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_8.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_8.TabIndex = 124
        '
        '_MB_Unit_7
        '
        Me._MB_Unit_7.AcceptsReturn = True
        Me._MB_Unit_7.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_7.Location = New System.Drawing.Point(204, 161)
        Me._MB_Unit_7.MaxLength = 0
        Me._MB_Unit_7.Name = "_MB_Unit_7"
        Me._MB_Unit_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_7.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_7.TabIndex = 107
        '
        '_MB_Unit_6
        '
        Me._MB_Unit_6.AcceptsReturn = True
        Me._MB_Unit_6.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_6.Location = New System.Drawing.Point(204, 145)
        Me._MB_Unit_6.MaxLength = 0
        Me._MB_Unit_6.Name = "_MB_Unit_6"
        Me._MB_Unit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_6.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_6.TabIndex = 106
        '
        '_MB_Unit_5
        '
        Me._MB_Unit_5.AcceptsReturn = True
        Me._MB_Unit_5.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_5.Location = New System.Drawing.Point(204, 129)
        Me._MB_Unit_5.MaxLength = 0
        Me._MB_Unit_5.Name = "_MB_Unit_5"
        Me._MB_Unit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_5.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_5.TabIndex = 105
        '
        '_MB_Unit_4
        '
        Me._MB_Unit_4.AcceptsReturn = True
        Me._MB_Unit_4.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_4.Location = New System.Drawing.Point(204, 113)
        Me._MB_Unit_4.MaxLength = 0
        Me._MB_Unit_4.Name = "_MB_Unit_4"
        Me._MB_Unit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_4.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_4.TabIndex = 104
        '
        '_MB_Unit_3
        '
        Me._MB_Unit_3.AcceptsReturn = True
        Me._MB_Unit_3.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_3.Location = New System.Drawing.Point(204, 97)
        Me._MB_Unit_3.MaxLength = 0
        Me._MB_Unit_3.Name = "_MB_Unit_3"
        Me._MB_Unit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_3.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_3.TabIndex = 103
        '
        '_MB_Unit_2
        '
        Me._MB_Unit_2.AcceptsReturn = True
        Me._MB_Unit_2.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_2.Location = New System.Drawing.Point(204, 81)
        Me._MB_Unit_2.MaxLength = 0
        Me._MB_Unit_2.Name = "_MB_Unit_2"
        Me._MB_Unit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_2.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_2.TabIndex = 102
        '
        '_MB_Unit_1
        '
        Me._MB_Unit_1.AcceptsReturn = True
        Me._MB_Unit_1.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_1.Location = New System.Drawing.Point(204, 65)
        Me._MB_Unit_1.MaxLength = 0
        Me._MB_Unit_1.Name = "_MB_Unit_1"
        Me._MB_Unit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_1.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_1.TabIndex = 101
        '
        '_MB_Unit_0
        '
        Me._MB_Unit_0.AcceptsReturn = True
        Me._MB_Unit_0.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_0.Location = New System.Drawing.Point(204, 49)
        Me._MB_Unit_0.MaxLength = 0
        Me._MB_Unit_0.Name = "_MB_Unit_0"
        Me._MB_Unit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_0.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_0.TabIndex = 100
        '
        '_MB_Name_7
        '
        Me._MB_Name_7.AcceptsReturn = True
        Me._MB_Name_7.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_7.Location = New System.Drawing.Point(60, 161)
        Me._MB_Name_7.MaxLength = 0
        Me._MB_Name_7.Name = "_MB_Name_7"
        Me._MB_Name_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_7.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_7.TabIndex = 99
        '
        '_MB_Name_6
        '
        Me._MB_Name_6.AcceptsReturn = True
        Me._MB_Name_6.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_6.Location = New System.Drawing.Point(60, 145)
        Me._MB_Name_6.MaxLength = 0
        Me._MB_Name_6.Name = "_MB_Name_6"
        Me._MB_Name_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_6.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_6.TabIndex = 98
        '
        '_MB_Name_5
        '
        Me._MB_Name_5.AcceptsReturn = True
        Me._MB_Name_5.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_5.Location = New System.Drawing.Point(60, 129)
        Me._MB_Name_5.MaxLength = 0
        Me._MB_Name_5.Name = "_MB_Name_5"
        Me._MB_Name_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_5.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_5.TabIndex = 97
        '
        '_MB_Name_4
        '
        Me._MB_Name_4.AcceptsReturn = True
        Me._MB_Name_4.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_4.Location = New System.Drawing.Point(60, 113)
        Me._MB_Name_4.MaxLength = 0
        Me._MB_Name_4.Name = "_MB_Name_4"
        Me._MB_Name_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_4.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_4.TabIndex = 96
        '
        '_MB_Name_3
        '
        Me._MB_Name_3.AcceptsReturn = True
        Me._MB_Name_3.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_3.Location = New System.Drawing.Point(60, 97)
        Me._MB_Name_3.MaxLength = 0
        Me._MB_Name_3.Name = "_MB_Name_3"
        Me._MB_Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_3.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_3.TabIndex = 95
        '
        '_MB_Name_2
        '
        Me._MB_Name_2.AcceptsReturn = True
        Me._MB_Name_2.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_2.Location = New System.Drawing.Point(60, 81)
        Me._MB_Name_2.MaxLength = 0
        Me._MB_Name_2.Name = "_MB_Name_2"
        Me._MB_Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_2.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_2.TabIndex = 94
        '
        '_MB_Name_1
        '
        Me._MB_Name_1.AcceptsReturn = True
        Me._MB_Name_1.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_1.Location = New System.Drawing.Point(60, 65)
        Me._MB_Name_1.MaxLength = 0
        Me._MB_Name_1.Name = "_MB_Name_1"
        Me._MB_Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_1.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_1.TabIndex = 93
        '
        '_MB_Name_0
        '
        Me._MB_Name_0.AcceptsReturn = True
        Me._MB_Name_0.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_0.Location = New System.Drawing.Point(60, 49)
        Me._MB_Name_0.MaxLength = 0
        Me._MB_Name_0.Name = "_MB_Name_0"
        Me._MB_Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_0.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_0.TabIndex = 92
        '
        '_LabelMBUnit_31
        '
        Me._LabelMBUnit_31.AutoSize = True
        Me._LabelMBUnit_31.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_31.Location = New System.Drawing.Point(412, 289)
        Me._LabelMBUnit_31.Name = "_LabelMBUnit_31"
        Me._LabelMBUnit_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_31.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_31.TabIndex = 219
        Me._LabelMBUnit_31.Text = "Unidad:"
        '
        '_LabelMBUnit_30
        '
        Me._LabelMBUnit_30.AutoSize = True
        Me._LabelMBUnit_30.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_30.Location = New System.Drawing.Point(412, 273)
        Me._LabelMBUnit_30.Name = "_LabelMBUnit_30"
        Me._LabelMBUnit_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_30.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_30.TabIndex = 218
        Me._LabelMBUnit_30.Text = "Unidad:"
        '
        '_LabelMBUnit_29
        '
        Me._LabelMBUnit_29.AutoSize = True
        Me._LabelMBUnit_29.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_29.Location = New System.Drawing.Point(412, 257)
        Me._LabelMBUnit_29.Name = "_LabelMBUnit_29"
        Me._LabelMBUnit_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_29.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_29.TabIndex = 217
        Me._LabelMBUnit_29.Text = "Unidad:"
        '
        '_LabelMBUnit_28
        '
        Me._LabelMBUnit_28.AutoSize = True
        Me._LabelMBUnit_28.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_28.Location = New System.Drawing.Point(412, 241)
        Me._LabelMBUnit_28.Name = "_LabelMBUnit_28"
        Me._LabelMBUnit_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_28.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_28.TabIndex = 216
        Me._LabelMBUnit_28.Text = "Unidad:"
        '
        '_LabelMBUnit_27
        '
        Me._LabelMBUnit_27.AutoSize = True
        Me._LabelMBUnit_27.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_27.Location = New System.Drawing.Point(412, 225)
        Me._LabelMBUnit_27.Name = "_LabelMBUnit_27"
        Me._LabelMBUnit_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_27.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_27.TabIndex = 215
        Me._LabelMBUnit_27.Text = "Unidad:"
        '
        '_LabelMBUnit_26
        '
        Me._LabelMBUnit_26.AutoSize = True
        Me._LabelMBUnit_26.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_26.Location = New System.Drawing.Point(412, 209)
        Me._LabelMBUnit_26.Name = "_LabelMBUnit_26"
        Me._LabelMBUnit_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_26.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_26.TabIndex = 214
        Me._LabelMBUnit_26.Text = "Unidad:"
        '
        '_LabelMB_24
        '
        Me._LabelMB_24.AutoSize = True
        Me._LabelMB_24.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_24.Location = New System.Drawing.Point(260, 177)
        Me._LabelMB_24.Name = "_LabelMB_24"
        Me._LabelMB_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_24.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_24.TabIndex = 213
        Me._LabelMB_24.Text = "MBUS24:"
        '
        '_LabelMB_25
        '
        Me._LabelMB_25.AutoSize = True
        Me._LabelMB_25.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_25.Location = New System.Drawing.Point(260, 193)
        Me._LabelMB_25.Name = "_LabelMB_25"
        Me._LabelMB_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_25.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_25.TabIndex = 212
        Me._LabelMB_25.Text = "MBUS25:"
        '
        '_LabelMB_26
        '
        Me._LabelMB_26.AutoSize = True
        Me._LabelMB_26.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_26.Location = New System.Drawing.Point(260, 209)
        Me._LabelMB_26.Name = "_LabelMB_26"
        Me._LabelMB_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_26.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_26.TabIndex = 211
        Me._LabelMB_26.Text = "MBUS26:"
        '
        '_LabelMB_27
        '
        Me._LabelMB_27.AutoSize = True
        Me._LabelMB_27.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_27.Location = New System.Drawing.Point(260, 225)
        Me._LabelMB_27.Name = "_LabelMB_27"
        Me._LabelMB_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_27.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_27.TabIndex = 210
        Me._LabelMB_27.Text = "MBUS27:"
        '
        '_LabelMB_28
        '
        Me._LabelMB_28.AutoSize = True
        Me._LabelMB_28.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_28.Location = New System.Drawing.Point(260, 241)
        Me._LabelMB_28.Name = "_LabelMB_28"
        Me._LabelMB_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_28.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_28.TabIndex = 209
        Me._LabelMB_28.Text = "MBUS28:"
        '
        '_LabelMB_29
        '
        Me._LabelMB_29.AutoSize = True
        Me._LabelMB_29.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_29.Location = New System.Drawing.Point(260, 257)
        Me._LabelMB_29.Name = "_LabelMB_29"
        Me._LabelMB_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_29.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_29.TabIndex = 208
        Me._LabelMB_29.Text = "MBUS29:"
        '
        '_LabelMB_30
        '
        Me._LabelMB_30.AutoSize = True
        Me._LabelMB_30.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_30.Location = New System.Drawing.Point(260, 273)
        Me._LabelMB_30.Name = "_LabelMB_30"
        Me._LabelMB_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_30.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_30.TabIndex = 207
        Me._LabelMB_30.Text = "MBUS30:"
        '
        '_LabelMB_31
        '
        Me._LabelMB_31.AutoSize = True
        Me._LabelMB_31.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_31.Location = New System.Drawing.Point(260, 289)
        Me._LabelMB_31.Name = "_LabelMB_31"
        Me._LabelMB_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_31.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_31.TabIndex = 206
        Me._LabelMB_31.Text = "MBUS31:"
        '
        '_LabelMBUnit_24
        '
        Me._LabelMBUnit_24.AutoSize = True
        Me._LabelMBUnit_24.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_24.Location = New System.Drawing.Point(412, 177)
        Me._LabelMBUnit_24.Name = "_LabelMBUnit_24"
        Me._LabelMBUnit_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_24.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_24.TabIndex = 205
        Me._LabelMBUnit_24.Text = "Unidad:"
        '
        '_LabelMBUnit_25
        '
        Me._LabelMBUnit_25.AutoSize = True
        Me._LabelMBUnit_25.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_25.Location = New System.Drawing.Point(412, 193)
        Me._LabelMBUnit_25.Name = "_LabelMBUnit_25"
        Me._LabelMBUnit_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_25.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_25.TabIndex = 204
        Me._LabelMBUnit_25.Text = "Unidad:"
        '
        '_LabelMBUnit_23
        '
        Me._LabelMBUnit_23.AutoSize = True
        Me._LabelMBUnit_23.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_23.Location = New System.Drawing.Point(412, 161)
        Me._LabelMBUnit_23.Name = "_LabelMBUnit_23"
        Me._LabelMBUnit_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_23.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_23.TabIndex = 187
        Me._LabelMBUnit_23.Text = "Unidad:"
        '
        '_LabelMBUnit_22
        '
        Me._LabelMBUnit_22.AutoSize = True
        Me._LabelMBUnit_22.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_22.Location = New System.Drawing.Point(412, 145)
        Me._LabelMBUnit_22.Name = "_LabelMBUnit_22"
        Me._LabelMBUnit_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_22.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_22.TabIndex = 186
        Me._LabelMBUnit_22.Text = "Unidad:"
        '
        '_LabelMBUnit_21
        '
        Me._LabelMBUnit_21.AutoSize = True
        Me._LabelMBUnit_21.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_21.Location = New System.Drawing.Point(412, 129)
        Me._LabelMBUnit_21.Name = "_LabelMBUnit_21"
        Me._LabelMBUnit_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_21.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_21.TabIndex = 185
        Me._LabelMBUnit_21.Text = "Unidad:"
        '
        '_LabelMBUnit_20
        '
        Me._LabelMBUnit_20.AutoSize = True
        Me._LabelMBUnit_20.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_20.Location = New System.Drawing.Point(412, 113)
        Me._LabelMBUnit_20.Name = "_LabelMBUnit_20"
        Me._LabelMBUnit_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_20.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_20.TabIndex = 184
        Me._LabelMBUnit_20.Text = "Unidad:"
        '
        '_LabelMBUnit_19
        '
        Me._LabelMBUnit_19.AutoSize = True
        Me._LabelMBUnit_19.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_19.Location = New System.Drawing.Point(412, 97)
        Me._LabelMBUnit_19.Name = "_LabelMBUnit_19"
        Me._LabelMBUnit_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_19.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_19.TabIndex = 183
        Me._LabelMBUnit_19.Text = "Unidad:"
        '
        '_LabelMBUnit_18
        '
        Me._LabelMBUnit_18.AutoSize = True
        Me._LabelMBUnit_18.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_18.Location = New System.Drawing.Point(412, 81)
        Me._LabelMBUnit_18.Name = "_LabelMBUnit_18"
        Me._LabelMBUnit_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_18.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_18.TabIndex = 182
        Me._LabelMBUnit_18.Text = "Unidad:"
        '
        '_LabelMB_16
        '
        Me._LabelMB_16.AutoSize = True
        Me._LabelMB_16.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_16.Location = New System.Drawing.Point(260, 49)
        Me._LabelMB_16.Name = "_LabelMB_16"
        Me._LabelMB_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_16.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_16.TabIndex = 181
        Me._LabelMB_16.Text = "MBUS16:"
        '
        '_LabelMB_17
        '
        Me._LabelMB_17.AutoSize = True
        Me._LabelMB_17.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_17.Location = New System.Drawing.Point(260, 65)
        Me._LabelMB_17.Name = "_LabelMB_17"
        Me._LabelMB_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_17.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_17.TabIndex = 180
        Me._LabelMB_17.Text = "MBUS17:"
        '
        '_LabelMB_18
        '
        Me._LabelMB_18.AutoSize = True
        Me._LabelMB_18.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_18.Location = New System.Drawing.Point(260, 81)
        Me._LabelMB_18.Name = "_LabelMB_18"
        Me._LabelMB_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_18.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_18.TabIndex = 179
        Me._LabelMB_18.Text = "MBUS18:"
        '
        '_LabelMB_19
        '
        Me._LabelMB_19.AutoSize = True
        Me._LabelMB_19.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_19.Location = New System.Drawing.Point(260, 97)
        Me._LabelMB_19.Name = "_LabelMB_19"
        Me._LabelMB_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_19.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_19.TabIndex = 178
        Me._LabelMB_19.Text = "MBUS19:"
        '
        '_LabelMB_20
        '
        Me._LabelMB_20.AutoSize = True
        Me._LabelMB_20.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_20.Location = New System.Drawing.Point(260, 113)
        Me._LabelMB_20.Name = "_LabelMB_20"
        Me._LabelMB_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_20.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_20.TabIndex = 177
        Me._LabelMB_20.Text = "MBUS20:"
        '
        '_LabelMB_21
        '
        Me._LabelMB_21.AutoSize = True
        Me._LabelMB_21.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_21.Location = New System.Drawing.Point(260, 129)
        Me._LabelMB_21.Name = "_LabelMB_21"
        Me._LabelMB_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_21.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_21.TabIndex = 176
        Me._LabelMB_21.Text = "MBUS21:"
        '
        '_LabelMB_22
        '
        Me._LabelMB_22.AutoSize = True
        Me._LabelMB_22.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_22.Location = New System.Drawing.Point(260, 145)
        Me._LabelMB_22.Name = "_LabelMB_22"
        Me._LabelMB_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_22.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_22.TabIndex = 175
        Me._LabelMB_22.Text = "MBUS22:"
        '
        '_LabelMB_23
        '
        Me._LabelMB_23.AutoSize = True
        Me._LabelMB_23.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_23.Location = New System.Drawing.Point(260, 161)
        Me._LabelMB_23.Name = "_LabelMB_23"
        Me._LabelMB_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_23.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_23.TabIndex = 174
        Me._LabelMB_23.Text = "MBUS23:"
        '
        '_LabelMBUnit_16
        '
        Me._LabelMBUnit_16.AutoSize = True
        Me._LabelMBUnit_16.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_16.Location = New System.Drawing.Point(412, 49)
        Me._LabelMBUnit_16.Name = "_LabelMBUnit_16"
        Me._LabelMBUnit_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_16.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_16.TabIndex = 173
        Me._LabelMBUnit_16.Text = "Unidad:"
        '
        '_LabelMBUnit_17
        '
        Me._LabelMBUnit_17.AutoSize = True
        Me._LabelMBUnit_17.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_17.Location = New System.Drawing.Point(412, 65)
        Me._LabelMBUnit_17.Name = "_LabelMBUnit_17"
        Me._LabelMBUnit_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_17.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_17.TabIndex = 172
        Me._LabelMBUnit_17.Text = "Unidad:"
        '
        '_LabelMBUnit_15
        '
        Me._LabelMBUnit_15.AutoSize = True
        Me._LabelMBUnit_15.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_15.Location = New System.Drawing.Point(156, 289)
        Me._LabelMBUnit_15.Name = "_LabelMBUnit_15"
        Me._LabelMBUnit_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_15.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_15.TabIndex = 155
        Me._LabelMBUnit_15.Text = "Unidad:"
        '
        '_LabelMBUnit_14
        '
        Me._LabelMBUnit_14.AutoSize = True
        Me._LabelMBUnit_14.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_14.Location = New System.Drawing.Point(156, 273)
        Me._LabelMBUnit_14.Name = "_LabelMBUnit_14"
        Me._LabelMBUnit_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_14.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_14.TabIndex = 154
        Me._LabelMBUnit_14.Text = "Unidad:"
        '
        '_LabelMBUnit_13
        '
        Me._LabelMBUnit_13.AutoSize = True
        Me._LabelMBUnit_13.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_13.Location = New System.Drawing.Point(156, 257)
        Me._LabelMBUnit_13.Name = "_LabelMBUnit_13"
        Me._LabelMBUnit_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_13.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_13.TabIndex = 153
        Me._LabelMBUnit_13.Text = "Unidad:"
        '
        '_LabelMBUnit_12
        '
        Me._LabelMBUnit_12.AutoSize = True
        Me._LabelMBUnit_12.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_12.Location = New System.Drawing.Point(156, 241)
        Me._LabelMBUnit_12.Name = "_LabelMBUnit_12"
        Me._LabelMBUnit_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_12.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_12.TabIndex = 152
        Me._LabelMBUnit_12.Text = "Unidad:"
        '
        '_LabelMBUnit_11
        '
        Me._LabelMBUnit_11.AutoSize = True
        Me._LabelMBUnit_11.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_11.Location = New System.Drawing.Point(156, 225)
        Me._LabelMBUnit_11.Name = "_LabelMBUnit_11"
        Me._LabelMBUnit_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_11.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_11.TabIndex = 151
        Me._LabelMBUnit_11.Text = "Unidad:"
        '
        '_LabelMBUnit_10
        '
        Me._LabelMBUnit_10.AutoSize = True
        Me._LabelMBUnit_10.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMBUnit_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMBUnit_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMBUnit_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMBUnit_10.Location = New System.Drawing.Point(156, 209)
        Me._LabelMBUnit_10.Name = "_LabelMBUnit_10"
        Me._LabelMBUnit_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMBUnit_10.Size = New System.Drawing.Size(51, 13)
        Me._LabelMBUnit_10.TabIndex = 150
        Me._LabelMBUnit_10.Text = "Unidad:"
        '
        '_LabelMB_8
        '
        Me._LabelMB_8.AutoSize = True
        Me._LabelMB_8.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_8.Location = New System.Drawing.Point(4, 177)
        Me._LabelMB_8.Name = "_LabelMB_8"
        Me._LabelMB_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_8.Size = New System.Drawing.Size(52, 13)
        Me._LabelMB_8.TabIndex = 149
        Me._LabelMB_8.Text = "MBUS8:"
        '
        '_LabelMB_9
        '
        Me._LabelMB_9.AutoSize = True
        Me._LabelMB_9.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_9.Location = New System.Drawing.Point(4, 193)
        Me._LabelMB_9.Name = "_LabelMB_9"
        Me._LabelMB_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_9.Size = New System.Drawing.Size(52, 13)
        Me._LabelMB_9.TabIndex = 148
        Me._LabelMB_9.Text = "MBUS9:"
        '
        '_LabelMB_10
        '
        Me._LabelMB_10.AutoSize = True
        Me._LabelMB_10.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_10.Location = New System.Drawing.Point(4, 209)
        Me._LabelMB_10.Name = "_LabelMB_10"
        Me._LabelMB_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_10.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_10.TabIndex = 147
        Me._LabelMB_10.Text = "MBUS10:"
        '
        '_LabelMB_11
        '
        Me._LabelMB_11.AutoSize = True
        Me._LabelMB_11.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_11.Location = New System.Drawing.Point(4, 225)
        Me._LabelMB_11.Name = "_LabelMB_11"
        Me._LabelMB_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_11.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_11.TabIndex = 146
        Me._LabelMB_11.Text = "MBUS11:"
        '
        '_LabelMB_12
        '
        Me._LabelMB_12.AutoSize = True
        Me._LabelMB_12.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_12.Location = New System.Drawing.Point(4, 241)
        Me._LabelMB_12.Name = "_LabelMB_12"
        Me._LabelMB_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_12.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_12.TabIndex = 145
        Me._LabelMB_12.Text = "MBUS12:"
        '
        '_LabelMB_13
        '
        Me._LabelMB_13.AutoSize = True
        Me._LabelMB_13.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_13.Location = New System.Drawing.Point(4, 257)
        Me._LabelMB_13.Name = "_LabelMB_13"
        Me._LabelMB_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_13.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_13.TabIndex = 144
        Me._LabelMB_13.Text = "MBUS13:"
        '
        '_LabelMB_14
        '
        Me._LabelMB_14.AutoSize = True
        Me._LabelMB_14.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelMB_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelMB_14.Location = New System.Drawing.Point(4, 273)
        Me._LabelMB_14.Name = "_LabelMB_14"
        Me._LabelMB_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelMB_14.Size = New System.Drawing.Size(59, 13)
        Me._LabelMB_14.TabIndex = 143
        Me._LabelMB_14.Text = "MBUS14:"
        '
        '_LabelMB_15
        '
        Me._LabelMB_15.AutoSize = True
        Me._LabelMB_15.BackColor = System.Drawing.SystemColors.Control
        Me._LabelMB_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelMB_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub
#End Region
End Class
