Partial Friend Class Estaciones
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Estaciones))
        _EA_Name_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Name_6.Size = New System.Drawing.Size(80, 21)
        _EA_Name_6.TabIndex = 130
        _EA_Name_7.AcceptsReturn = True
        _EA_Name_7.BackColor = System.Drawing.SystemColors.Window
        _EA_Name_7.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Name_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Name_7.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Name_7.Location = New System.Drawing.Point(40, 67)
        _EA_Name_7.MaxLength = 0
        _EA_Name_7.Name = "_EA_Name_7"
        _EA_Name_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Name_7.Size = New System.Drawing.Size(80, 21)
        _EA_Name_7.TabIndex = 150
        _EA_Unit_4.AcceptsReturn = True
        _EA_Unit_4.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_4.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_4.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_4.Location = New System.Drawing.Point(174, 7)
        _EA_Unit_4.MaxLength = 0
        _EA_Unit_4.Name = "_EA_Unit_4"
        _EA_Unit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_4.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_4.TabIndex = 100
        _EA_Unit_5.AcceptsReturn = True
        _EA_Unit_5.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_5.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_5.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_5.Location = New System.Drawing.Point(174, 27)
        _EA_Unit_5.MaxLength = 0
        _EA_Unit_5.Name = "_EA_Unit_5"
        _EA_Unit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_5.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_5.TabIndex = 120
        _EA_Unit_6.AcceptsReturn = True
        _EA_Unit_6.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_6.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_6.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_6.Location = New System.Drawing.Point(174, 47)
        _EA_Unit_6.MaxLength = 0
        _EA_Unit_6.Name = "_EA_Unit_6"
        _EA_Unit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_6.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_6.TabIndex = 140
        _EA_Unit_7.AcceptsReturn = True
        _EA_Unit_7.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_7.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_7.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_7.Location = New System.Drawing.Point(174, 67)
        _EA_Unit_7.MaxLength = 0
        _EA_Unit_7.Name = "_EA_Unit_7"
        _EA_Unit_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_7.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_7.TabIndex = 160
        _LabelEA_4.AutoSize = True
        _LabelEA_4.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_4.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_4.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_4.Location = New System.Drawing.Point(9, 11)
        _LabelEA_4.Name = "_LabelEA_4"
        _LabelEA_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_4.Size = New System.Drawing.Size(34, 13)
        _LabelEA_4.TabIndex = 145
        _LabelEA_4.Text = "EA4:"
        _LabelEA_5.AutoSize = True
        _LabelEA_5.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_5.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_5.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_5.Location = New System.Drawing.Point(9, 31)
        _LabelEA_5.Name = "_LabelEA_5"
        _LabelEA_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_5.Size = New System.Drawing.Size(34, 13)
        _LabelEA_5.TabIndex = 144
        _LabelEA_5.Text = "EA5:"
        _LabelEA_6.AutoSize = True
        _LabelEA_6.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_6.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_6.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_6.Location = New System.Drawing.Point(9, 52)
        _LabelEA_6.Name = "_LabelEA_6"
        _LabelEA_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_6.Size = New System.Drawing.Size(34, 13)
        _LabelEA_6.TabIndex = 143
        _LabelEA_6.Text = "EA6:"
        _LabelEA_7.AutoSize = True
        _LabelEA_7.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_7.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_7.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_7.Location = New System.Drawing.Point(9, 71)
        _LabelEA_7.Name = "_LabelEA_7"
        _LabelEA_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_7.Size = New System.Drawing.Size(34, 13)
        _LabelEA_7.TabIndex = 142
        _LabelEA_7.Text = "EA7:"
        _LabelUnit_EA4.AutoSize = True
        _LabelUnit_EA4.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA4.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA4.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA4.Location = New System.Drawing.Point(126, 11)
        _LabelUnit_EA4.Name = "_LabelUnit_EA4"
        _LabelUnit_EA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA4.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA4.TabIndex = 141
        _LabelUnit_EA4.Text = "Unidad:"
        _LabelUnit_EA5.AutoSize = True
        _LabelUnit_EA5.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA5.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA5.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA5.Location = New System.Drawing.Point(126, 31)
        _LabelUnit_EA5.Name = "_LabelUnit_EA5"
        _LabelUnit_EA5.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA5.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA5.TabIndex = 140
        _LabelUnit_EA5.Text = "Unidad:"
        _LabelUnit_EA6.AutoSize = True
        _LabelUnit_EA6.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA6.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA6.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA6.Location = New System.Drawing.Point(126, 51)
        _LabelUnit_EA6.Name = "_LabelUnit_EA6"
        _LabelUnit_EA6.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA6.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA6.TabIndex = 139
        _LabelUnit_EA6.Text = "Unidad:"
        _LabelUnit_EA7.AutoSize = True
        _LabelUnit_EA7.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA7.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA7.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA7.Location = New System.Drawing.Point(126, 71)
        _LabelUnit_EA7.Name = "_LabelUnit_EA7"
        _LabelUnit_EA7.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA7.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA7.TabIndex = 138
        _LabelUnit_EA7.Text = "Unidad:"
        PanelAnalog0.Controls.Add(_EA_Name_0)
        PanelAnalog0.Controls.Add(_EA_Name_1)
        PanelAnalog0.Controls.Add(_EA_Name_2)
        PanelAnalog0.Controls.Add(_EA_Name_3)
        PanelAnalog0.Controls.Add(_EA_Unit_0)
        PanelAnalog0.Controls.Add(_EA_Unit_1)
        PanelAnalog0.Controls.Add(_EA_Unit_2)
        PanelAnalog0.Controls.Add(_EA_Unit_3)
        PanelAnalog0.Controls.Add(_LabelEA_0)
        PanelAnalog0.Controls.Add(_LabelEA_1)
        PanelAnalog0.Controls.Add(_LabelEA_2)
        PanelAnalog0.Controls.Add(_LabelEA_3)
        PanelAnalog0.Controls.Add(_LabelUnit_EA0)
        PanelAnalog0.Controls.Add(_LabelUnit_EA1)
        PanelAnalog0.Controls.Add(_LabelUnit_EA2)
        PanelAnalog0.Controls.Add(_LabelUnit_EA3)
        PanelAnalog0.Location = New System.Drawing.Point(11, 5)
        PanelAnalog0.Name = "PanelAnalog0"
        PanelAnalog0.Size = New System.Drawing.Size(250, 96)
        PanelAnalog0.TabIndex = 162
        _EA_Name_0.AcceptsReturn = True
        _EA_Name_0.BackColor = System.Drawing.SystemColors.Window
        _EA_Name_0.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Name_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Name_0.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Name_0.Location = New System.Drawing.Point(39, 9)
        _EA_Name_0.MaxLength = 0
        _EA_Name_0.Name = "_EA_Name_0"
        _EA_Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Name_0.Size = New System.Drawing.Size(80, 21)
        _EA_Name_0.TabIndex = 10
        _EA_Name_1.AcceptsReturn = True
        _EA_Name_1.BackColor = System.Drawing.SystemColors.Window
        _EA_Name_1.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Name_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Name_1.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Name_1.Location = New System.Drawing.Point(39, 29)
        _EA_Name_1.MaxLength = 0
        _EA_Name_1.Name = "_EA_Name_1"
        _EA_Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Name_1.Size = New System.Drawing.Size(80, 21)
        _EA_Name_1.TabIndex = 30
        _EA_Name_2.AcceptsReturn = True
        _EA_Name_2.BackColor = System.Drawing.SystemColors.Window
        _EA_Name_2.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Name_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Name_2.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Name_2.Location = New System.Drawing.Point(39, 49)
        _EA_Name_2.MaxLength = 0
        _EA_Name_2.Name = "_EA_Name_2"
        _EA_Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Name_2.Size = New System.Drawing.Size(80, 21)
        _EA_Name_2.TabIndex = 50
        _EA_Name_3.AcceptsReturn = True
        _EA_Name_3.BackColor = System.Drawing.SystemColors.Window
        _EA_Name_3.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Name_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Name_3.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Name_3.Location = New System.Drawing.Point(39, 69)
        _EA_Name_3.MaxLength = 0
        _EA_Name_3.Name = "_EA_Name_3"
        _EA_Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Name_3.Size = New System.Drawing.Size(80, 21)
        _EA_Name_3.TabIndex = 70
        _EA_Unit_0.AcceptsReturn = True
        _EA_Unit_0.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_0.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_0.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_0.Location = New System.Drawing.Point(173, 9)
        _EA_Unit_0.MaxLength = 0
        _EA_Unit_0.Name = "_EA_Unit_0"
        _EA_Unit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_0.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_0.TabIndex = 20
        _EA_Unit_1.AcceptsReturn = True
        _EA_Unit_1.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_1.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_1.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_1.Location = New System.Drawing.Point(173, 29)
        _EA_Unit_1.MaxLength = 0
        _EA_Unit_1.Name = "_EA_Unit_1"
        _EA_Unit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_1.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_1.TabIndex = 40
        _EA_Unit_2.AcceptsReturn = True
        _EA_Unit_2.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_2.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_2.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_2.Location = New System.Drawing.Point(173, 49)
        _EA_Unit_2.MaxLength = 0
        _EA_Unit_2.Name = "_EA_Unit_2"
        _EA_Unit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_2.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_2.TabIndex = 60
        _EA_Unit_3.AcceptsReturn = True
        _EA_Unit_3.BackColor = System.Drawing.SystemColors.Window
        _EA_Unit_3.Cursor = System.Windows.Forms.Cursors.IBeam
        _EA_Unit_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _EA_Unit_3.ForeColor = System.Drawing.SystemColors.WindowText
        _EA_Unit_3.Location = New System.Drawing.Point(173, 69)
        _EA_Unit_3.MaxLength = 0
        _EA_Unit_3.Name = "_EA_Unit_3"
        _EA_Unit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _EA_Unit_3.Size = New System.Drawing.Size(65, 21)
        _EA_Unit_3.TabIndex = 80
        _LabelEA_0.AutoSize = True
        _LabelEA_0.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_0.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_0.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_0.Location = New System.Drawing.Point(8, 13)
        _LabelEA_0.Name = "_LabelEA_0"
        _LabelEA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_0.Size = New System.Drawing.Size(34, 13)
        _LabelEA_0.TabIndex = 129
        _LabelEA_0.Text = "EA0:"
        _LabelEA_1.AutoSize = True
        _LabelEA_1.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_1.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_1.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_1.Location = New System.Drawing.Point(8, 33)
        _LabelEA_1.Name = "_LabelEA_1"
        _LabelEA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_1.Size = New System.Drawing.Size(34, 13)
        _LabelEA_1.TabIndex = 128
        _LabelEA_1.Text = "EA1:"
        _LabelEA_2.AutoSize = True
        _LabelEA_2.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_2.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_2.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_2.Location = New System.Drawing.Point(8, 54)
        _LabelEA_2.Name = "_LabelEA_2"
        _LabelEA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_2.Size = New System.Drawing.Size(34, 13)
        _LabelEA_2.TabIndex = 127
        _LabelEA_2.Text = "EA2:"
        _LabelEA_3.AutoSize = True
        _LabelEA_3.BackColor = System.Drawing.SystemColors.Control
        _LabelEA_3.Cursor = System.Windows.Forms.Cursors.Default
        _LabelEA_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelEA_3.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelEA_3.Location = New System.Drawing.Point(8, 73)
        _LabelEA_3.Name = "_LabelEA_3"
        _LabelEA_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelEA_3.Size = New System.Drawing.Size(34, 13)
        _LabelEA_3.TabIndex = 126
        _LabelEA_3.Text = "EA3:"
        _LabelUnit_EA0.AutoSize = True
        _LabelUnit_EA0.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA0.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA0.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA0.Location = New System.Drawing.Point(125, 13)
        _LabelUnit_EA0.Name = "_LabelUnit_EA0"
        _LabelUnit_EA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA0.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA0.TabIndex = 125
        _LabelUnit_EA0.Text = "Unidad:"
        _LabelUnit_EA1.AutoSize = True
        _LabelUnit_EA1.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA1.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA1.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA1.Location = New System.Drawing.Point(125, 33)
        _LabelUnit_EA1.Name = "_LabelUnit_EA1"
        _LabelUnit_EA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA1.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA1.TabIndex = 124
        _LabelUnit_EA1.Text = "Unidad:"
        _LabelUnit_EA2.AutoSize = True
        _LabelUnit_EA2.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA2.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA2.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA2.Location = New System.Drawing.Point(125, 53)
        _LabelUnit_EA2.Name = "_LabelUnit_EA2"
        _LabelUnit_EA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA2.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA2.TabIndex = 123
        _LabelUnit_EA2.Text = "Unidad:"
        _LabelUnit_EA3.AutoSize = True
        _LabelUnit_EA3.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_EA3.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_EA3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_EA3.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_EA3.Location = New System.Drawing.Point(125, 73)
        _LabelUnit_EA3.Name = "_LabelUnit_EA3"
        _LabelUnit_EA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_EA3.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_EA3.TabIndex = 122
        _LabelUnit_EA3.Text = "Unidad:"
        PanelMatematicos.Controls.Add(_MATH_Name_0)
        PanelMatematicos.Controls.Add(_MATH_Name_1)
        PanelMatematicos.Controls.Add(_MATH_Name_2)
        PanelMatematicos.Controls.Add(_MATH_Name_3)
        PanelMatematicos.Controls.Add(_MATH_Unit_0)
        PanelMatematicos.Controls.Add(_MATH_Unit_1)
        PanelMatematicos.Controls.Add(_MATH_Unit_2)
        PanelMatematicos.Controls.Add(_MATH_Unit_3)
        PanelMatematicos.Controls.Add(_LabelMath_0)
        PanelMatematicos.Controls.Add(_LabelMath_1)
        PanelMatematicos.Controls.Add(_LabelMath_2)
        PanelMatematicos.Controls.Add(_LabelMath_3)
        PanelMatematicos.Controls.Add(_LabelUnit_Math0)
        PanelMatematicos.Controls.Add(_LabelUnit_Math1)
        PanelMatematicos.Controls.Add(_LabelUnit_Math2)
        PanelMatematicos.Controls.Add(_LabelUnit_Math3)
        PanelMatematicos.Location = New System.Drawing.Point(-37, 278)
        PanelMatematicos.Name = "PanelMatematicos"
        PanelMatematicos.Size = New System.Drawing.Size(286, 87)
        PanelMatematicos.TabIndex = 113
        _MATH_Name_0.AcceptsReturn = True
        _MATH_Name_0.BackColor = System.Drawing.SystemColors.Window
        _MATH_Name_0.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Name_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Name_0.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Name_0.Location = New System.Drawing.Point(87, 3)
        _MATH_Name_0.MaxLength = 0
        _MATH_Name_0.Name = "_MATH_Name_0"
        _MATH_Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Name_0.Size = New System.Drawing.Size(80, 21)
        _MATH_Name_0.TabIndex = 170
        _MATH_Name_1.AcceptsReturn = True
        _MATH_Name_1.BackColor = System.Drawing.SystemColors.Window
        _MATH_Name_1.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Name_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Name_1.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Name_1.Location = New System.Drawing.Point(87, 22)
        _MATH_Name_1.MaxLength = 0
        _MATH_Name_1.Name = "_MATH_Name_1"
        _MATH_Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Name_1.Size = New System.Drawing.Size(80, 21)
        _MATH_Name_1.TabIndex = 190
        _MATH_Name_2.AcceptsReturn = True
        _MATH_Name_2.BackColor = System.Drawing.SystemColors.Window
        _MATH_Name_2.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Name_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Name_2.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Name_2.Location = New System.Drawing.Point(87, 42)
        _MATH_Name_2.MaxLength = 0
        _MATH_Name_2.Name = "_MATH_Name_2"
        _MATH_Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Name_2.Size = New System.Drawing.Size(80, 21)
        _MATH_Name_2.TabIndex = 210
        _MATH_Name_3.AcceptsReturn = True
        _MATH_Name_3.BackColor = System.Drawing.SystemColors.Window
        _MATH_Name_3.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Name_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Name_3.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Name_3.Location = New System.Drawing.Point(87, 62)
        _MATH_Name_3.MaxLength = 0
        _MATH_Name_3.Name = "_MATH_Name_3"
        _MATH_Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Name_3.Size = New System.Drawing.Size(80, 21)
        _MATH_Name_3.TabIndex = 230
        _MATH_Unit_0.AcceptsReturn = True
        _MATH_Unit_0.BackColor = System.Drawing.SystemColors.Window
        _MATH_Unit_0.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Unit_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Unit_0.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Unit_0.Location = New System.Drawing.Point(221, 3)
        _MATH_Unit_0.MaxLength = 0
        _MATH_Unit_0.Name = "_MATH_Unit_0"
        _MATH_Unit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Unit_0.Size = New System.Drawing.Size(65, 21)
        _MATH_Unit_0.TabIndex = 180
        _MATH_Unit_1.AcceptsReturn = True
        _MATH_Unit_1.BackColor = System.Drawing.SystemColors.Window
        _MATH_Unit_1.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Unit_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Unit_1.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Unit_1.Location = New System.Drawing.Point(221, 22)
        _MATH_Unit_1.MaxLength = 0
        _MATH_Unit_1.Name = "_MATH_Unit_1"
        _MATH_Unit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Unit_1.Size = New System.Drawing.Size(65, 21)
        _MATH_Unit_1.TabIndex = 200
        _MATH_Unit_2.AcceptsReturn = True
        _MATH_Unit_2.BackColor = System.Drawing.SystemColors.Window
        _MATH_Unit_2.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Unit_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Unit_2.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Unit_2.Location = New System.Drawing.Point(221, 42)
        _MATH_Unit_2.MaxLength = 0
        _MATH_Unit_2.Name = "_MATH_Unit_2"
        _MATH_Unit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Unit_2.Size = New System.Drawing.Size(65, 21)
        _MATH_Unit_2.TabIndex = 220
        _MATH_Unit_3.AcceptsReturn = True
        _MATH_Unit_3.BackColor = System.Drawing.SystemColors.Window
        _MATH_Unit_3.Cursor = System.Windows.Forms.Cursors.IBeam
        _MATH_Unit_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _MATH_Unit_3.ForeColor = System.Drawing.SystemColors.WindowText
        _MATH_Unit_3.Location = New System.Drawing.Point(221, 62)
        _MATH_Unit_3.MaxLength = 0
        _MATH_Unit_3.Name = "_MATH_Unit_3"
        _MATH_Unit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _MATH_Unit_3.Size = New System.Drawing.Size(65, 21)
        _MATH_Unit_3.TabIndex = 240
        _LabelMath_0.AutoSize = True
        _LabelMath_0.BackColor = System.Drawing.SystemColors.Control
        _LabelMath_0.Cursor = System.Windows.Forms.Cursors.Default
        _LabelMath_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelMath_0.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelMath_0.Location = New System.Drawing.Point(44, 6)
        _LabelMath_0.Name = "_LabelMath_0"
        _LabelMath_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelMath_0.Size = New System.Drawing.Size(46, 13)
        _LabelMath_0.TabIndex = 126
        _LabelMath_0.Text = "Math0:"
        _LabelMath_1.AutoSize = True
        _LabelMath_1.BackColor = System.Drawing.SystemColors.Control
        _LabelMath_1.Cursor = System.Windows.Forms.Cursors.Default
        _LabelMath_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelMath_1.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelMath_1.Location = New System.Drawing.Point(44, 25)
        _LabelMath_1.Name = "_LabelMath_1"
        _LabelMath_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelMath_1.Size = New System.Drawing.Size(46, 13)
        _LabelMath_1.TabIndex = 125
        _LabelMath_1.Text = "Math1:"
        _LabelMath_2.AutoSize = True
        _LabelMath_2.BackColor = System.Drawing.SystemColors.Control
        _LabelMath_2.Cursor = System.Windows.Forms.Cursors.Default
        _LabelMath_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelMath_2.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelMath_2.Location = New System.Drawing.Point(44, 45)
        _LabelMath_2.Name = "_LabelMath_2"
        _LabelMath_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelMath_2.Size = New System.Drawing.Size(46, 13)
        _LabelMath_2.TabIndex = 124
        _LabelMath_2.Text = "Math2:"
        _LabelMath_3.AutoSize = True
        _LabelMath_3.BackColor = System.Drawing.SystemColors.Control
        _LabelMath_3.Cursor = System.Windows.Forms.Cursors.Default
        _LabelMath_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelMath_3.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelMath_3.Location = New System.Drawing.Point(44, 66)
        _LabelMath_3.Name = "_LabelMath_3"
        _LabelMath_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelMath_3.Size = New System.Drawing.Size(46, 13)
        _LabelMath_3.TabIndex = 123
        _LabelMath_3.Text = "Math3:"
        _LabelUnit_Math0.AutoSize = True
        _LabelUnit_Math0.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_Math0.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_Math0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_Math0.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_Math0.Location = New System.Drawing.Point(173, 6)
        _LabelUnit_Math0.Name = "_LabelUnit_Math0"
        _LabelUnit_Math0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_Math0.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_Math0.TabIndex = 122
        _LabelUnit_Math0.Text = "Unidad:"
        _LabelUnit_Math1.AutoSize = True
        _LabelUnit_Math1.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_Math1.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_Math1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_Math1.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_Math1.Location = New System.Drawing.Point(173, 25)
        _LabelUnit_Math1.Name = "_LabelUnit_Math1"
        _LabelUnit_Math1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_Math1.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_Math1.TabIndex = 121
        _LabelUnit_Math1.Text = "Unidad:"
        _LabelUnit_Math2.AutoSize = True
        _LabelUnit_Math2.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_Math2.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_Math2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_Math2.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_Math2.Location = New System.Drawing.Point(173, 45)
        _LabelUnit_Math2.Name = "_LabelUnit_Math2"
        _LabelUnit_Math2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_Math2.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_Math2.TabIndex = 120
        _LabelUnit_Math2.Text = "Unidad:"
        _LabelUnit_Math3.AutoSize = True
        _LabelUnit_Math3.BackColor = System.Drawing.SystemColors.Control
        _LabelUnit_Math3.Cursor = System.Windows.Forms.Cursors.Default
        _LabelUnit_Math3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _LabelUnit_Math3.ForeColor = System.Drawing.SystemColors.ControlText
        _LabelUnit_Math3.Location = New System.Drawing.Point(173, 66)
        _LabelUnit_Math3.Name = "_LabelUnit_Math3"
        _LabelUnit_Math3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabelUnit_Math3.Size = New System.Drawing.Size(51, 13)
        _LabelUnit_Math3.TabIndex = 119
        _LabelUnit_Math3.Text = "Unidad:"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 474)
        Me.Controls.Add(SaveBut)
        Me.Controls.Add(EditBut)
        Me.Controls.Add(LabelModelo)
        Me.Controls.Add(ComboModelo)
        Me.Controls.Add(SSTab)
        Me.Controls.Add(ExitBut)
        Me.Controls.Add(DelBut)
        Me.Controls.Add(ImportBut)
        Me.Controls.Add(AddBut)
        Me.Controls.Add(Tree)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Estaciones"
        Me.Text = "Estaciones"
        _SSTab_TabPage3.ResumeLayout(False)
        _SSTab_TabPage3.PerformLayout()
        GeneracionInformesSuma.ResumeLayout(False)
        GeneracionInformesSuma.PerformLayout()
        _SSTab_TabPage2.ResumeLayout(False)
        _SSTab_TabPage2.PerformLayout()
        _SSTab_TabPage1.ResumeLayout(False)
        _SSTab_TabPage1.PerformLayout()
        SSTab.ResumeLayout(False)
        _SSTab_TabPage0.ResumeLayout(False)
        Nemos_Container.ResumeLayout(False)
        Nemos_Container.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        FrameDescargas.ResumeLayout(False)
        FrameDescargas.PerformLayout()
        _SSTab_TabPage5.ResumeLayout(False)
        PanelDigital1.ResumeLayout(False)
        PanelDigital1.PerformLayout()
        PanelDigital0.ResumeLayout(False)
        PanelDigital0.PerformLayout()
        PanelCaudales1.ResumeLayout(False)
        PanelCaudales1.PerformLayout()
        PanelCaudales0.ResumeLayout(False)
        PanelCaudales0.PerformLayout()
        _SSTab_TabPage6.ResumeLayout(False)
        _SSTab_TabPage6.PerformLayout()
        PanelSondas.ResumeLayout(False)
        PanelSondas.PerformLayout()
        PanelAnalog1.ResumeLayout(False)
        PanelAnalog1.PerformLayout()
        PanelAnalog0.ResumeLayout(False)
        PanelAnalog0.PerformLayout()
        PanelMatematicos.ResumeLayout(False)
        PanelMatematicos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
