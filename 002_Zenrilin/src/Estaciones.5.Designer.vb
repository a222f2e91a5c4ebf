Partial Class Estaciones
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me._LabelED_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_12.Size = New System.Drawing.Size(42, 13)
        Me._LabelED_12.TabIndex = 142
        Me._LabelED_12.Text = "ED12:"
        Me._LabelED_11.AutoSize = True
        Me._LabelED_11.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_11.Location = New System.Drawing.Point(3, 72)
        Me._LabelED_11.Name = "_LabelED_11"
        Me._LabelED_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_11.Size = New System.Drawing.Size(42, 13)
        Me._LabelED_11.TabIndex = 141
        Me._LabelED_11.Text = "ED11:"
        Me._LabelED_10.AutoSize = True
        Me._LabelED_10.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_10.Location = New System.Drawing.Point(3, 53)
        Me._LabelED_10.Name = "_LabelED_10"
        Me._LabelED_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_10.Size = New System.Drawing.Size(42, 13)
        Me._LabelED_10.TabIndex = 140
        Me._LabelED_10.Text = "ED10:"
        Me._LabelED_9.AutoSize = True
        Me._LabelED_9.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_9.Location = New System.Drawing.Point(10, 36)
        Me._LabelED_9.Name = "_LabelED_9"
        Me._LabelED_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_9.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_9.TabIndex = 139
        Me._LabelED_9.Text = "ED9:"
        Me._LabelED_8.AutoSize = True
        Me._LabelED_8.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_8.Location = New System.Drawing.Point(10, 16)
        Me._LabelED_8.Name = "_LabelED_8"
        Me._LabelED_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_8.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_8.TabIndex = 138
        Me._LabelED_8.Text = "ED8:"
        Me.PanelDigital0.Controls.Add(_ED_Name_0)
        Me.PanelDigital0.Controls.Add(_ED_Name_1)
        Me.PanelDigital0.Controls.Add(_ED_Name_2)
        Me.PanelDigital0.Controls.Add(_ED_Name_3)
        Me.PanelDigital0.Controls.Add(_ED_Name_4)
        Me.PanelDigital0.Controls.Add(_ED_Name_5)
        Me.PanelDigital0.Controls.Add(_ED_Name_6)
        Me.PanelDigital0.Controls.Add(_ED_Name_7)
        Me.PanelDigital0.Controls.Add(_LabelED_7)
        Me.PanelDigital0.Controls.Add(_LabelED_6)
        Me.PanelDigital0.Controls.Add(_LabelED_5)
        Me.PanelDigital0.Controls.Add(_LabelED_4)
        Me.PanelDigital0.Controls.Add(_LabelED_3)
        Me.PanelDigital0.Controls.Add(_LabelED_2)
        Me.PanelDigital0.Controls.Add(_LabelED_1)
        Me.PanelDigital0.Controls.Add(_LabelED_0)
        Me.PanelDigital0.Location = New System.Drawing.Point(6, 6)
        Me.PanelDigital0.Name = "PanelDigital0"
        Me.PanelDigital0.Size = New System.Drawing.Size(166, 177)
        Me.PanelDigital0.TabIndex = 146
        Me._ED_Name_0.AcceptsReturn = True
        Me._ED_Name_0.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_0.Location = New System.Drawing.Point(39, 3)
        Me._ED_Name_0.MaxLength = 0
        Me._ED_Name_0.Name = "_ED_Name_0"
        Me._ED_Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_0.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_0.TabIndex = 10
        Me._ED_Name_1.AcceptsReturn = True
        Me._ED_Name_1.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_1.Location = New System.Drawing.Point(39, 23)
        Me._ED_Name_1.MaxLength = 0
        Me._ED_Name_1.Name = "_ED_Name_1"
        Me._ED_Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_1.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_1.TabIndex = 20
        Me._ED_Name_2.AcceptsReturn = True
        Me._ED_Name_2.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_2.Location = New System.Drawing.Point(39, 43)
        Me._ED_Name_2.MaxLength = 0
        Me._ED_Name_2.Name = "_ED_Name_2"
        Me._ED_Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_2.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_2.TabIndex = 30
        Me._ED_Name_3.AcceptsReturn = True
        Me._ED_Name_3.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_3.Location = New System.Drawing.Point(39, 63)
        Me._ED_Name_3.MaxLength = 0
        Me._ED_Name_3.Name = "_ED_Name_3"
        Me._ED_Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_3.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_3.TabIndex = 40
        Me._ED_Name_4.AcceptsReturn = True
        Me._ED_Name_4.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_4.Location = New System.Drawing.Point(39, 83)
        Me._ED_Name_4.MaxLength = 0
        Me._ED_Name_4.Name = "_ED_Name_4"
        Me._ED_Name_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_4.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_4.TabIndex = 50
        Me._ED_Name_5.AcceptsReturn = True
        Me._ED_Name_5.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_5.Location = New System.Drawing.Point(39, 103)
        Me._ED_Name_5.MaxLength = 0
        Me._ED_Name_5.Name = "_ED_Name_5"
        Me._ED_Name_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_5.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_5.TabIndex = 60
        Me._ED_Name_6.AcceptsReturn = True
        Me._ED_Name_6.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_6.Location = New System.Drawing.Point(39, 123)
        Me._ED_Name_6.MaxLength = 0
        Me._ED_Name_6.Name = "_ED_Name_6"
        Me._ED_Name_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_6.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_6.TabIndex = 70
        Me._ED_Name_7.AcceptsReturn = True
        Me._ED_Name_7.BackColor = System.Drawing.SystemColors.Window
        Me._ED_Name_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._ED_Name_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ED_Name_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ED_Name_7.Location = New System.Drawing.Point(39, 143)
        Me._ED_Name_7.MaxLength = 0
        Me._ED_Name_7.Name = "_ED_Name_7"
        Me._ED_Name_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ED_Name_7.Size = New System.Drawing.Size(113, 21)
        Me._ED_Name_7.TabIndex = 80
        Me._LabelED_7.AutoSize = True
        Me._LabelED_7.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_7.Location = New System.Drawing.Point(4, 146)
        Me._LabelED_7.Name = "_LabelED_7"
        Me._LabelED_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_7.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_7.TabIndex = 128
        Me._LabelED_7.Text = "ED7:"
        Me._LabelED_6.AutoSize = True
        Me._LabelED_6.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_6.Location = New System.Drawing.Point(4, 126)
        Me._LabelED_6.Name = "_LabelED_6"
        Me._LabelED_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_6.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_6.TabIndex = 127
        Me._LabelED_6.Text = "ED6:"
        Me._LabelED_5.AutoSize = True
        Me._LabelED_5.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_5.Location = New System.Drawing.Point(4, 106)
        Me._LabelED_5.Name = "_LabelED_5"
        Me._LabelED_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_5.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_5.TabIndex = 126
        Me._LabelED_5.Text = "ED5:"
        Me._LabelED_4.AutoSize = True
        Me._LabelED_4.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_4.Location = New System.Drawing.Point(4, 86)
        Me._LabelED_4.Name = "_LabelED_4"
        Me._LabelED_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_4.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_4.TabIndex = 125
        Me._LabelED_4.Text = "ED4:"
        Me._LabelED_3.AutoSize = True
        Me._LabelED_3.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_3.Location = New System.Drawing.Point(4, 66)
        Me._LabelED_3.Name = "_LabelED_3"
        Me._LabelED_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_3.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_3.TabIndex = 124
        Me._LabelED_3.Text = "ED3:"
        Me._LabelED_2.AutoSize = True
        Me._LabelED_2.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_2.Location = New System.Drawing.Point(4, 46)
        Me._LabelED_2.Name = "_LabelED_2"
        Me._LabelED_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_2.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_2.TabIndex = 123
        Me._LabelED_2.Text = "ED2:"
        Me._LabelED_1.AutoSize = True
        Me._LabelED_1.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_1.Location = New System.Drawing.Point(4, 26)
        Me._LabelED_1.Name = "_LabelED_1"
        Me._LabelED_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_1.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_1.TabIndex = 122
        Me._LabelED_1.Text = "ED1:"
        Me._LabelED_0.AutoSize = True
        Me._LabelED_0.BackColor = System.Drawing.SystemColors.Control
        Me._LabelED_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelED_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelED_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelED_0.Location = New System.Drawing.Point(4, 10)
        Me._LabelED_0.Name = "_LabelED_0"
        Me._LabelED_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelED_0.Size = New System.Drawing.Size(35, 13)
        Me._LabelED_0.TabIndex = 121
        Me._LabelED_0.Text = "ED0:"
        Me.PanelCaudales1.Controls.Add(_FL_Name_8)
        Me.PanelCaudales1.Controls.Add(_FL_Name_9)
        Me.PanelCaudales1.Controls.Add(_FL_Name_10)
        Me.PanelCaudales1.Controls.Add(_FL_Name_11)
        Me.PanelCaudales1.Controls.Add(_FL_Name_12)
        Me.PanelCaudales1.Controls.Add(_FL_Name_13)
        Me.PanelCaudales1.Controls.Add(_FL_Name_14)
        Me.PanelCaudales1.Controls.Add(_FL_Name_15)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_8)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_15)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_9)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_14)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_10)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_13)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_11)
        Me.PanelCaudales1.Controls.Add(_FL_Unit_12)
        Me.PanelCaudales1.Controls.Add(_LabelFL_8)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL15)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL14)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL13)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL12)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL11)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL10)
        Me.PanelCaudales1.Controls.Add(_LabelFL_9)
        Me.PanelCaudales1.Controls.Add(_LabelFL_10)
        Me.PanelCaudales1.Controls.Add(_LabelFL_11)
        Me.PanelCaudales1.Controls.Add(_LabelFL_12)
        Me.PanelCaudales1.Controls.Add(_LabelFL_13)
        Me.PanelCaudales1.Controls.Add(_LabelFL_14)
        Me.PanelCaudales1.Controls.Add(_LabelFL_15)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL8)
        Me.PanelCaudales1.Controls.Add(_LabelUnit_FL9)
        Me.PanelCaudales1.Location = New System.Drawing.Point(220, 183)
        Me.PanelCaudales1.Name = "PanelCaudales1"
        Me.PanelCaudales1.Size = New System.Drawing.Size(327, 177)
        Me.PanelCaudales1.TabIndex = 129
        Me._FL_Name_8.AcceptsReturn = True
        Me._FL_Name_8.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_8.Location = New System.Drawing.Point(109, 9)
        Me._FL_Name_8.MaxLength = 0
        Me._FL_Name_8.Name = "_FL_Name_8"
        Me._FL_Name_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_8.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_8.TabIndex = 330
        Me._FL_Name_9.AcceptsReturn = True
        Me._FL_Name_9.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_9.Location = New System.Drawing.Point(109, 29)
        Me._FL_Name_9.MaxLength = 0
        Me._FL_Name_9.Name = "_FL_Name_9"
        Me._FL_Name_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_9.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_9.TabIndex = 350
        Me._FL_Name_10.AcceptsReturn = True
        Me._FL_Name_10.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_10.Location = New System.Drawing.Point(109, 49)
        Me._FL_Name_10.MaxLength = 0
        Me._FL_Name_10.Name = "_FL_Name_10"
        Me._FL_Name_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_10.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_10.TabIndex = 370
        Me._FL_Name_11.AcceptsReturn = True
        Me._FL_Name_11.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_11.Location = New System.Drawing.Point(109, 69)
        Me._FL_Name_11.MaxLength = 0
        Me._FL_Name_11.Name = "_FL_Name_11"
        Me._FL_Name_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_11.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_11.TabIndex = 390
        Me._FL_Name_12.AcceptsReturn = True
        Me._FL_Name_12.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_12.Location = New System.Drawing.Point(109, 89)
        Me._FL_Name_12.MaxLength = 0
        Me._FL_Name_12.Name = "_FL_Name_12"
        Me._FL_Name_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_12.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_12.TabIndex = 410
        Me._FL_Name_13.AcceptsReturn = True
        Me._FL_Name_13.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_13.Location = New System.Drawing.Point(109, 109)
        Me._FL_Name_13.MaxLength = 0
        Me._FL_Name_13.Name = "_FL_Name_13"
        Me._FL_Name_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_13.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_13.TabIndex = 430
        Me._FL_Name_14.AcceptsReturn = True
        Me._FL_Name_14.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_14.Location = New System.Drawing.Point(109, 129)
        Me._FL_Name_14.MaxLength = 0
        Me._FL_Name_14.Name = "_FL_Name_14"
        Me._FL_Name_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_14.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_14.TabIndex = 450
        Me._FL_Name_15.AcceptsReturn = True
        Me._FL_Name_15.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_15.Location = New System.Drawing.Point(109, 149)
        Me._FL_Name_15.MaxLength = 0
        Me._FL_Name_15.Name = "_FL_Name_15"
        Me._FL_Name_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_15.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_15.TabIndex = 470
        Me._FL_Unit_8.AcceptsReturn = True
        Me._FL_Unit_8.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_8.Location = New System.Drawing.Point(243, 9)
        Me._FL_Unit_8.MaxLength = 0
        Me._FL_Unit_8.Name = "_FL_Unit_8"
        Me._FL_Unit_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_8.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_8.TabIndex = 340
        Me._FL_Unit_15.AcceptsReturn = True
        Me._FL_Unit_15.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_15.Location = New System.Drawing.Point(243, 149)
        Me._FL_Unit_15.MaxLength = 0
        Me._FL_Unit_15.Name = "_FL_Unit_15"
        Me._FL_Unit_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_15.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_15.TabIndex = 480
        Me._FL_Unit_9.AcceptsReturn = True
        Me._FL_Unit_9.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_9.Location = New System.Drawing.Point(243, 29)
        Me._FL_Unit_9.MaxLength = 0
        Me._FL_Unit_9.Name = "_FL_Unit_9"
        Me._FL_Unit_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_9.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_9.TabIndex = 360
        Me._FL_Unit_14.AcceptsReturn = True
        Me._FL_Unit_14.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_14.Location = New System.Drawing.Point(243, 129)
        Me._FL_Unit_14.MaxLength = 0
        Me._FL_Unit_14.Name = "_FL_Unit_14"
        Me._FL_Unit_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_14.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_14.TabIndex = 460
        Me._FL_Unit_10.AcceptsReturn = True
        Me._FL_Unit_10.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_10.Location = New System.Drawing.Point(243, 49)
        Me._FL_Unit_10.MaxLength = 0
        Me._FL_Unit_10.Name = "_FL_Unit_10"
        Me._FL_Unit_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_10.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_10.TabIndex = 380
        Me._FL_Unit_13.AcceptsReturn = True
        Me._FL_Unit_13.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_13.Location = New System.Drawing.Point(243, 109)
        Me._FL_Unit_13.MaxLength = 0
        Me._FL_Unit_13.Name = "_FL_Unit_13"
        Me._FL_Unit_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_13.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_13.TabIndex = 440
        Me._FL_Unit_11.AcceptsReturn = True
        Me._FL_Unit_11.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_11.Location = New System.Drawing.Point(243, 69)
        Me._FL_Unit_11.MaxLength = 0
        Me._FL_Unit_11.Name = "_FL_Unit_11"
        Me._FL_Unit_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_11.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_11.TabIndex = 400
        Me._FL_Unit_12.AcceptsReturn = True
        Me._FL_Unit_12.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Unit_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Unit_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Unit_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Unit_12.Location = New System.Drawing.Point(243, 89)
        Me._FL_Unit_12.MaxLength = 0
        Me._FL_Unit_12.Name = "_FL_Unit_12"
        Me._FL_Unit_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Unit_12.Size = New System.Drawing.Size(65, 21)
        Me._FL_Unit_12.TabIndex = 420
        Me._LabelFL_8.AutoSize = True
        Me._LabelFL_8.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_8.Location = New System.Drawing.Point(51, 13)
        Me._LabelFL_8.Name = "_LabelFL_8"
        Me._LabelFL_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_8.Size = New System.Drawing.Size(63, 13)
        Me._LabelFL_8.TabIndex = 114
        Me._LabelFL_8.Text = "Caudal 8:"
        Me._LabelUnit_FL15.AutoSize = True
        Me._LabelUnit_FL15.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL15.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL15.Location = New System.Drawing.Point(195, 152)
        Me._LabelUnit_FL15.Name = "_LabelUnit_FL15"
        Me._LabelUnit_FL15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL15.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL15.TabIndex = 108
        Me._LabelUnit_FL15.Text = "Unidad:"
        Me._LabelUnit_FL14.AutoSize = True
        Me._LabelUnit_FL14.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL14.Location = New System.Drawing.Point(195, 132)
        Me._LabelUnit_FL14.Name = "_LabelUnit_FL14"
        Me._LabelUnit_FL14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL14.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL14.TabIndex = 109
        Me._LabelUnit_FL14.Text = "Unidad:"
        Me._LabelUnit_FL13.AutoSize = True
        Me._LabelUnit_FL13.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL13.Location = New System.Drawing.Point(195, 113)
        Me._LabelUnit_FL13.Name = "_LabelUnit_FL13"
        Me._LabelUnit_FL13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL13.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL13.TabIndex = 110
        Me._LabelUnit_FL13.Text = "Unidad:"
        Me._LabelUnit_FL12.AutoSize = True
        Me._LabelUnit_FL12.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL12.Location = New System.Drawing.Point(195, 93)
        Me._LabelUnit_FL12.Name = "_LabelUnit_FL12"
        Me._LabelUnit_FL12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL12.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL12.TabIndex = 111
        Me._LabelUnit_FL12.Text = "Unidad:"
        Me._LabelUnit_FL11.AutoSize = True
        Me._LabelUnit_FL11.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL11.Location = New System.Drawing.Point(195, 73)
        Me._LabelUnit_FL11.Name = "_LabelUnit_FL11"
        Me._LabelUnit_FL11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL11.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL11.TabIndex = 112
        Me._LabelUnit_FL11.Text = "Unidad:"
        Me._LabelUnit_FL10.AutoSize = True
        Me._LabelUnit_FL10.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL10.Location = New System.Drawing.Point(195, 53)
        Me._LabelUnit_FL10.Name = "_LabelUnit_FL10"
        Me._LabelUnit_FL10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL10.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL10.TabIndex = 113
        Me._LabelUnit_FL10.Text = "Unidad:"
        Me._LabelFL_9.AutoSize = True
        Me._LabelFL_9.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_9.Location = New System.Drawing.Point(51, 33)
        Me._LabelFL_9.Name = "_LabelFL_9"
        Me._LabelFL_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_9.Size = New System.Drawing.Size(63, 13)
        Me._LabelFL_9.TabIndex = 115
        Me._LabelFL_9.Text = "Caudal 9:"
        Me._LabelFL_10.AutoSize = True
        Me._LabelFL_10.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_10.Location = New System.Drawing.Point(44, 52)
        Me._LabelFL_10.Name = "_LabelFL_10"
        Me._LabelFL_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_10.Size = New System.Drawing.Size(70, 13)
        Me._LabelFL_10.TabIndex = 116
        Me._LabelFL_10.Text = "Caudal 10:"
        Me._LabelFL_11.AutoSize = True
        Me._LabelFL_11.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_11.Location = New System.Drawing.Point(44, 73)
        Me._LabelFL_11.Name = "_LabelFL_11"
        Me._LabelFL_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_11.Size = New System.Drawing.Size(70, 13)
        Me._LabelFL_11.TabIndex = 117
        Me._LabelFL_11.Text = "Caudal 11:"
        Me._LabelFL_12.AutoSize = True
        Me._LabelFL_12.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_12.Location = New System.Drawing.Point(44, 93)
        Me._LabelFL_12.Name = "_LabelFL_12"
        Me._LabelFL_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_12.Size = New System.Drawing.Size(70, 13)
        Me._LabelFL_12.TabIndex = 118
        Me._LabelFL_12.Text = "Caudal 12:"
        Me._LabelFL_13.AutoSize = True
        Me._LabelFL_13.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_13.Location = New System.Drawing.Point(44, 113)
        Me._LabelFL_13.Name = "_LabelFL_13"
        Me._LabelFL_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_13.Size = New System.Drawing.Size(70, 13)
        Me._LabelFL_13.TabIndex = 119
        Me._LabelFL_13.Text = "Caudal 13:"
        Me._LabelFL_14.AutoSize = True
        Me._LabelFL_14.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_14.Location = New System.Drawing.Point(44, 132)
        Me._LabelFL_14.Name = "_LabelFL_14"
        Me._LabelFL_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_14.Size = New System.Drawing.Size(70, 13)
        Me._LabelFL_14.TabIndex = 120
        Me._LabelFL_14.Text = "Caudal 14:"
        Me._LabelFL_15.AutoSize = True
        Me._LabelFL_15.BackColor = System.Drawing.SystemColors.Control
        Me._LabelFL_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelFL_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelFL_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelFL_15.Location = New System.Drawing.Point(44, 153)
        Me._LabelFL_15.Name = "_LabelFL_15"
        Me._LabelFL_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelFL_15.Size = New System.Drawing.Size(70, 13)
        Me._LabelFL_15.TabIndex = 121
        Me._LabelFL_15.Text = "Caudal 15:"
        Me._LabelUnit_FL8.AutoSize = True
        Me._LabelUnit_FL8.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL8.Location = New System.Drawing.Point(195, 13)
        Me._LabelUnit_FL8.Name = "_LabelUnit_FL8"
        Me._LabelUnit_FL8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL8.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL8.TabIndex = 122
        Me._LabelUnit_FL8.Text = "Unidad:"
        Me._LabelUnit_FL9.AutoSize = True
        Me._LabelUnit_FL9.BackColor = System.Drawing.SystemColors.Control
        Me._LabelUnit_FL9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabelUnit_FL9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabelUnit_FL9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LabelUnit_FL9.Location = New System.Drawing.Point(195, 33)
        Me._LabelUnit_FL9.Name = "_LabelUnit_FL9"
        Me._LabelUnit_FL9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabelUnit_FL9.Size = New System.Drawing.Size(51, 13)
        Me._LabelUnit_FL9.TabIndex = 123
        Me._LabelUnit_FL9.Text = "Unidad:"
        Me.PanelCaudales0.Controls.Add(_FL_Name_0)
        Me.PanelCaudales0.Controls.Add(_FL_Name_1)
        Me.PanelCaudales0.Controls.Add(_FL_Name_2)
        Me.PanelCaudales0.Controls.Add(_FL_Name_3)
        Me.PanelCaudales0.Controls.Add(_FL_Name_4)
        Me.PanelCaudales0.Controls.Add(_FL_Name_5)
        Me.PanelCaudales0.Controls.Add(_FL_Name_6)
        Me.PanelCaudales0.Controls.Add(_FL_Name_7)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_0)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_7)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_1)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_6)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_2)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_5)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_3)
        Me.PanelCaudales0.Controls.Add(_FL_Unit_4)
        Me.PanelCaudales0.Controls.Add(_LabelFL_0)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL7)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL6)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL5)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL4)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL3)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL2)
        Me.PanelCaudales0.Controls.Add(_LabelFL_1)
        Me.PanelCaudales0.Controls.Add(_LabelFL_2)
        Me.PanelCaudales0.Controls.Add(_LabelFL_3)
        Me.PanelCaudales0.Controls.Add(_LabelFL_4)
        Me.PanelCaudales0.Controls.Add(_LabelFL_5)
        Me.PanelCaudales0.Controls.Add(_LabelFL_6)
        Me.PanelCaudales0.Controls.Add(_LabelFL_7)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL0)
        Me.PanelCaudales0.Controls.Add(_LabelUnit_FL1)
        Me.PanelCaudales0.Location = New System.Drawing.Point(220, 0)
        Me.PanelCaudales0.Name = "PanelCaudales0"
        Me.PanelCaudales0.Size = New System.Drawing.Size(327, 177)
        Me.PanelCaudales0.TabIndex = 93
        Me._FL_Name_0.AcceptsReturn = True
        Me._FL_Name_0.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_0.Location = New System.Drawing.Point(109, 9)
        Me._FL_Name_0.MaxLength = 0
        Me._FL_Name_0.Name = "_FL_Name_0"
        Me._FL_Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_0.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_0.TabIndex = 90
        Me._FL_Name_1.AcceptsReturn = True
        Me._FL_Name_1.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_1.Location = New System.Drawing.Point(109, 29)
        Me._FL_Name_1.MaxLength = 0
        Me._FL_Name_1.Name = "_FL_Name_1"
        Me._FL_Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_1.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_1.TabIndex = 110
        Me._FL_Name_2.AcceptsReturn = True
        Me._FL_Name_2.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_2.Location = New System.Drawing.Point(109, 49)
        Me._FL_Name_2.MaxLength = 0
        Me._FL_Name_2.Name = "_FL_Name_2"
        Me._FL_Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_2.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_2.TabIndex = 130
        Me._FL_Name_3.AcceptsReturn = True
        Me._FL_Name_3.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_3.Location = New System.Drawing.Point(109, 69)
        Me._FL_Name_3.MaxLength = 0
        Me._FL_Name_3.Name = "_FL_Name_3"
        Me._FL_Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_3.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_3.TabIndex = 150
        Me._FL_Name_4.AcceptsReturn = True
        Me._FL_Name_4.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_4.Location = New System.Drawing.Point(109, 89)
        Me._FL_Name_4.MaxLength = 0
        Me._FL_Name_4.Name = "_FL_Name_4"
        Me._FL_Name_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_4.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_4.TabIndex = 170
        Me._FL_Name_5.AcceptsReturn = True
        Me._FL_Name_5.BackColor = System.Drawing.SystemColors.Window
        Me._FL_Name_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._FL_Name_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FL_Name_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._FL_Name_5.Location = New System.Drawing.Point(109, 109)
        Me._FL_Name_5.MaxLength = 0
        Me._FL_Name_5.Name = "_FL_Name_5"
        Me._FL_Name_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FL_Name_5.Size = New System.Drawing.Size(80, 21)
        Me._FL_Name_5.TabIndex = 190
        Me._FL_Name_6.AcceptsReturn = True
        Me._FL_Name_6.BackColor = System.Drawing.SystemColors.Window
    End Sub
#End Region
End Class
