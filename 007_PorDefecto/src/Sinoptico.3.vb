Partial Class Sinoptico
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
        'Puede modificarse utilizando el Diseñador de Windows Forms. No lo modifique
        'con el editor de código.
        Me._Digit_AN_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_AN_2.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_AN_2.ForeColor = System.Drawing.Color.Red
        Me._Digit_AN_2.Location = New System.Drawing.Point(138, 64)
        Me._Digit_AN_2.Name = "_Digit_AN_2"
        Me._Digit_AN_2.Size = New System.Drawing.Size(123, 25)
        Me._Digit_AN_2.TabIndex = 25
        Me._Digit_AN_2.Text = "0.0"
        Me._Digit_AN_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_AN_0
        '
        Me._Digit_AN_0.BackColor = System.Drawing.Color.Black
        Me._Digit_AN_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_AN_0.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_AN_0.ForeColor = System.Drawing.Color.Red
        Me._Digit_AN_0.Location = New System.Drawing.Point(138, 14)
        Me._Digit_AN_0.Name = "_Digit_AN_0"
        Me._Digit_AN_0.Size = New System.Drawing.Size(123, 25)
        Me._Digit_AN_0.TabIndex = 24
        Me._Digit_AN_0.Text = "0.0"
        Me._Digit_AN_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_AN_1
        '
        Me._Digit_AN_1.BackColor = System.Drawing.Color.Black
        Me._Digit_AN_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_AN_1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_AN_1.ForeColor = System.Drawing.Color.Red
        Me._Digit_AN_1.Location = New System.Drawing.Point(138, 39)
        Me._Digit_AN_1.Name = "_Digit_AN_1"
        Me._Digit_AN_1.Size = New System.Drawing.Size(123, 25)
        Me._Digit_AN_1.TabIndex = 23
        Me._Digit_AN_1.Text = "0.0"
        Me._Digit_AN_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Label_AN_Name_0
        '
        Me._Label_AN_Name_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Name_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Name_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Name_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Name_0.Location = New System.Drawing.Point(16, 22)
        Me._Label_AN_Name_0.Name = "_Label_AN_Name_0"
        Me._Label_AN_Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Name_0.Size = New System.Drawing.Size(120, 17)
        Me._Label_AN_Name_0.TabIndex = 21
        Me._Label_AN_Name_0.Text = "Analogica 0:"
        Me._Label_AN_Name_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_AN_Name_1
        '
        Me._Label_AN_Name_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Name_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Name_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Name_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Name_1.Location = New System.Drawing.Point(16, 46)
        Me._Label_AN_Name_1.Name = "_Label_AN_Name_1"
        Me._Label_AN_Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Name_1.Size = New System.Drawing.Size(120, 17)
        Me._Label_AN_Name_1.TabIndex = 20
        Me._Label_AN_Name_1.Text = "Analogica 1:"
        Me._Label_AN_Name_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_AN_Name_2
        '
        Me._Label_AN_Name_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Name_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Name_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Name_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Name_2.Location = New System.Drawing.Point(16, 70)
        Me._Label_AN_Name_2.Name = "_Label_AN_Name_2"
        Me._Label_AN_Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Name_2.Size = New System.Drawing.Size(120, 17)
        Me._Label_AN_Name_2.TabIndex = 19
        Me._Label_AN_Name_2.Text = "Analogica 2:"
        Me._Label_AN_Name_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_AN_Name_3
        '
        Me._Label_AN_Name_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Name_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Name_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Name_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Name_3.Location = New System.Drawing.Point(16, 94)
        Me._Label_AN_Name_3.Name = "_Label_AN_Name_3"
        Me._Label_AN_Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Name_3.Size = New System.Drawing.Size(120, 17)
        Me._Label_AN_Name_3.TabIndex = 18
        Me._Label_AN_Name_3.Text = "Analogica 3:"
        Me._Label_AN_Name_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_AN_Unit_0
        '
        Me._Label_AN_Unit_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Unit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Unit_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Unit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Unit_0.Location = New System.Drawing.Point(260, 22)
        Me._Label_AN_Unit_0.Name = "_Label_AN_Unit_0"
        Me._Label_AN_Unit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Unit_0.Size = New System.Drawing.Size(57, 17)
        Me._Label_AN_Unit_0.TabIndex = 17
        Me._Label_AN_Unit_0.Text = "Unidad 0"
        '
        '_Label_AN_Unit_1
        '
        Me._Label_AN_Unit_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Unit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Unit_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Unit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Unit_1.Location = New System.Drawing.Point(260, 46)
        Me._Label_AN_Unit_1.Name = "_Label_AN_Unit_1"
        Me._Label_AN_Unit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Unit_1.Size = New System.Drawing.Size(57, 17)
        Me._Label_AN_Unit_1.TabIndex = 16
        Me._Label_AN_Unit_1.Text = "Unidad 1"
        '
        '_Label_AN_Unit_2
        '
        Me._Label_AN_Unit_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Unit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Unit_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Unit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Unit_2.Location = New System.Drawing.Point(260, 70)
        Me._Label_AN_Unit_2.Name = "_Label_AN_Unit_2"
        Me._Label_AN_Unit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Unit_2.Size = New System.Drawing.Size(57, 17)
        Me._Label_AN_Unit_2.TabIndex = 15
        Me._Label_AN_Unit_2.Text = "Unidad 2"
        '
        '_Label_AN_Unit_3
        '
        Me._Label_AN_Unit_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label_AN_Unit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_AN_Unit_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_AN_Unit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_AN_Unit_3.Location = New System.Drawing.Point(260, 94)
        Me._Label_AN_Unit_3.Name = "_Label_AN_Unit_3"
        Me._Label_AN_Unit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_AN_Unit_3.Size = New System.Drawing.Size(57, 17)
        Me._Label_AN_Unit_3.TabIndex = 14
        Me._Label_AN_Unit_3.Text = "Unidad 3"
        '
        '_SSTab_TabPage1
        '
        Me._SSTab_TabPage1.Controls.Add(Me.Frame5)
        Me._SSTab_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_TabPage1.Name = "_SSTab_TabPage1"
        Me._SSTab_TabPage1.Size = New System.Drawing.Size(621, 500)
        Me._SSTab_TabPage1.TabIndex = 1
        Me._SSTab_TabPage1.Text = "MODBUS"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me._Digit_MB_31)
        Me.Frame5.Controls.Add(Me._Digit_MB_30)
        Me.Frame5.Controls.Add(Me._Digit_MB_29)
        Me.Frame5.Controls.Add(Me._Digit_MB_28)
        Me.Frame5.Controls.Add(Me._Digit_MB_27)
        Me.Frame5.Controls.Add(Me._Digit_MB_26)
        Me.Frame5.Controls.Add(Me._Digit_MB_25)
        Me.Frame5.Controls.Add(Me._Digit_MB_24)
        Me.Frame5.Controls.Add(Me._Digit_MB_23)
        Me.Frame5.Controls.Add(Me._Digit_MB_22)
        Me.Frame5.Controls.Add(Me._Digit_MB_21)
        Me.Frame5.Controls.Add(Me._Digit_MB_20)
        Me.Frame5.Controls.Add(Me._Digit_MB_19)
        Me.Frame5.Controls.Add(Me._Digit_MB_18)
        Me.Frame5.Controls.Add(Me._Digit_MB_17)
        Me.Frame5.Controls.Add(Me._Digit_MB_16)
        Me.Frame5.Controls.Add(Me._Digit_MB_15)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_0)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_1)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_2)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_3)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_4)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_5)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_6)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_7)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_8)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_9)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_10)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_11)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_12)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_13)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_14)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_15)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_0)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_1)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_2)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_3)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_4)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_5)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_6)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_7)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_8)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_9)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_10)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_11)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_12)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_13)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_14)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_15)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_16)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_17)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_18)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_19)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_20)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_21)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_22)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_23)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_24)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_25)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_26)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_27)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_28)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_29)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_30)
        Me.Frame5.Controls.Add(Me._Label_MB_Unit_31)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_16)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_17)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_18)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_19)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_20)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_21)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_22)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_23)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_24)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_25)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_26)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_27)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_28)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_29)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_30)
        Me.Frame5.Controls.Add(Me._Label_MB_Name_31)
        Me.Frame5.Controls.Add(Me._Digit_MB_14)
        Me.Frame5.Controls.Add(Me._Digit_MB_13)
        Me.Frame5.Controls.Add(Me._Digit_MB_12)
        Me.Frame5.Controls.Add(Me._Digit_MB_11)
        Me.Frame5.Controls.Add(Me._Digit_MB_10)
        Me.Frame5.Controls.Add(Me._Digit_MB_9)
        Me.Frame5.Controls.Add(Me._Digit_MB_8)
        Me.Frame5.Controls.Add(Me._Digit_MB_7)
        Me.Frame5.Controls.Add(Me._Digit_MB_6)
        Me.Frame5.Controls.Add(Me._Digit_MB_5)
        Me.Frame5.Controls.Add(Me._Digit_MB_4)
        Me.Frame5.Controls.Add(Me._Digit_MB_3)
        Me.Frame5.Controls.Add(Me._Digit_MB_2)
        Me.Frame5.Controls.Add(Me._Digit_MB_1)
        Me.Frame5.Controls.Add(Me._Digit_MB_0)
        Me.Frame5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(15, 29)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(593, 417)
        Me.Frame5.TabIndex = 113
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Variables MODBUS"
        '
        '_Digit_MB_31
        '
        Me._Digit_MB_31.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_31.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_31.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_31.Location = New System.Drawing.Point(408, 376)
        Me._Digit_MB_31.Name = "_Digit_MB_31"
        Me._Digit_MB_31.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_31.TabIndex = 242
        Me._Digit_MB_31.Text = "0.0"
        Me._Digit_MB_31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_30
        '
        Me._Digit_MB_30.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_30.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_30.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_30.Location = New System.Drawing.Point(408, 352)
        Me._Digit_MB_30.Name = "_Digit_MB_30"
        Me._Digit_MB_30.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_30.TabIndex = 241
        Me._Digit_MB_30.Text = "0.0"
        Me._Digit_MB_30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_29
        '
        Me._Digit_MB_29.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_29.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_29.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_29.Location = New System.Drawing.Point(408, 328)
        Me._Digit_MB_29.Name = "_Digit_MB_29"
        Me._Digit_MB_29.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_29.TabIndex = 239
        Me._Digit_MB_29.Text = "0.0"
        Me._Digit_MB_29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_28
        '
        Me._Digit_MB_28.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_28.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_28.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_28.Location = New System.Drawing.Point(408, 304)
        Me._Digit_MB_28.Name = "_Digit_MB_28"
        Me._Digit_MB_28.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_28.TabIndex = 240
        Me._Digit_MB_28.Text = "0.0"
        Me._Digit_MB_28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_27
        '
        Me._Digit_MB_27.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_27.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_27.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_27.Location = New System.Drawing.Point(408, 280)
        Me._Digit_MB_27.Name = "_Digit_MB_27"
        Me._Digit_MB_27.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_27.TabIndex = 238
        Me._Digit_MB_27.Text = "0.0"
        Me._Digit_MB_27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_26
        '
        Me._Digit_MB_26.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_26.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_26.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_26.Location = New System.Drawing.Point(408, 256)
        Me._Digit_MB_26.Name = "_Digit_MB_26"
        Me._Digit_MB_26.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_26.TabIndex = 237
        Me._Digit_MB_26.Text = "0.0"
        Me._Digit_MB_26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_25
        '
        Me._Digit_MB_25.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_25.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_25.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_25.Location = New System.Drawing.Point(408, 232)
        Me._Digit_MB_25.Name = "_Digit_MB_25"
        Me._Digit_MB_25.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_25.TabIndex = 235
        Me._Digit_MB_25.Text = "0.0"
        Me._Digit_MB_25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_24
        '
        Me._Digit_MB_24.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_24.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_24.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_24.Location = New System.Drawing.Point(408, 208)
        Me._Digit_MB_24.Name = "_Digit_MB_24"
        Me._Digit_MB_24.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_24.TabIndex = 236
        Me._Digit_MB_24.Text = "0.0"
        Me._Digit_MB_24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_23
        '
        Me._Digit_MB_23.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_23.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_23.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_23.Location = New System.Drawing.Point(408, 184)
        Me._Digit_MB_23.Name = "_Digit_MB_23"
        Me._Digit_MB_23.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_23.TabIndex = 234
        Me._Digit_MB_23.Text = "0.0"
        Me._Digit_MB_23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_22
        '
        Me._Digit_MB_22.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_22.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_22.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_22.Location = New System.Drawing.Point(408, 160)
        Me._Digit_MB_22.Name = "_Digit_MB_22"
        Me._Digit_MB_22.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_22.TabIndex = 233
        Me._Digit_MB_22.Text = "0.0"
        Me._Digit_MB_22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_21
        '
        Me._Digit_MB_21.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_21.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_21.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_21.Location = New System.Drawing.Point(408, 136)
        Me._Digit_MB_21.Name = "_Digit_MB_21"
        Me._Digit_MB_21.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_21.TabIndex = 231
        Me._Digit_MB_21.Text = "0.0"
        Me._Digit_MB_21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_20
        '
        Me._Digit_MB_20.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_20.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_20.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_20.Location = New System.Drawing.Point(408, 112)
        Me._Digit_MB_20.Name = "_Digit_MB_20"
        Me._Digit_MB_20.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_20.TabIndex = 232
        Me._Digit_MB_20.Text = "0.0"
        Me._Digit_MB_20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_19
        '
        Me._Digit_MB_19.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_19.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_19.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_19.Location = New System.Drawing.Point(408, 88)
        Me._Digit_MB_19.Name = "_Digit_MB_19"
        Me._Digit_MB_19.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_19.TabIndex = 230
        Me._Digit_MB_19.Text = "0.0"
        Me._Digit_MB_19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_18
        '
        Me._Digit_MB_18.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_18.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_18.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_18.Location = New System.Drawing.Point(408, 64)
        Me._Digit_MB_18.Name = "_Digit_MB_18"
        Me._Digit_MB_18.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_18.TabIndex = 229
        Me._Digit_MB_18.Text = "0.0"
        Me._Digit_MB_18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_17
        '
        Me._Digit_MB_17.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_17.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_17.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_17.Location = New System.Drawing.Point(408, 40)
        Me._Digit_MB_17.Name = "_Digit_MB_17"
        Me._Digit_MB_17.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_17.TabIndex = 227
        Me._Digit_MB_17.Text = "0.0"
        Me._Digit_MB_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_16
        '
        Me._Digit_MB_16.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_16.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_16.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_16.Location = New System.Drawing.Point(408, 16)
        Me._Digit_MB_16.Name = "_Digit_MB_16"
        Me._Digit_MB_16.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_16.TabIndex = 228
        Me._Digit_MB_16.Text = "0.0"
        Me._Digit_MB_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_MB_15
        '
        Me._Digit_MB_15.BackColor = System.Drawing.Color.Black
        Me._Digit_MB_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_MB_15.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_MB_15.ForeColor = System.Drawing.Color.Red
        Me._Digit_MB_15.Location = New System.Drawing.Point(108, 376)
        Me._Digit_MB_15.Name = "_Digit_MB_15"
        Me._Digit_MB_15.Size = New System.Drawing.Size(123, 25)
        Me._Digit_MB_15.TabIndex = 226
        Me._Digit_MB_15.Text = "0.0"
        Me._Digit_MB_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Label_MB_Name_0
        '
        Me._Label_MB_Name_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_0.Location = New System.Drawing.Point(4, 24)
        Me._Label_MB_Name_0.Name = "_Label_MB_Name_0"
        Me._Label_MB_Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_0.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_0.TabIndex = 209
        Me._Label_MB_Name_0.Text = "MODBUS 0:"
        Me._Label_MB_Name_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_1
        '
        Me._Label_MB_Name_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_1.Location = New System.Drawing.Point(3, 48)
        Me._Label_MB_Name_1.Name = "_Label_MB_Name_1"
        Me._Label_MB_Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_1.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_1.TabIndex = 208
        Me._Label_MB_Name_1.Text = "MODBUS 1:"
        Me._Label_MB_Name_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_2
        '
        Me._Label_MB_Name_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_2.Location = New System.Drawing.Point(3, 72)
        Me._Label_MB_Name_2.Name = "_Label_MB_Name_2"
        Me._Label_MB_Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_2.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_2.TabIndex = 207
        Me._Label_MB_Name_2.Text = "MODBUS 2:"
        Me._Label_MB_Name_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_3
        '
        Me._Label_MB_Name_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_3.Location = New System.Drawing.Point(3, 96)
        Me._Label_MB_Name_3.Name = "_Label_MB_Name_3"
        Me._Label_MB_Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_3.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_3.TabIndex = 206
        Me._Label_MB_Name_3.Text = "MODBUS 3:"
        Me._Label_MB_Name_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_4
        '
        Me._Label_MB_Name_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_4.Location = New System.Drawing.Point(3, 120)
        Me._Label_MB_Name_4.Name = "_Label_MB_Name_4"
        Me._Label_MB_Name_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_4.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_4.TabIndex = 205
        Me._Label_MB_Name_4.Text = "MODBUS 4:"
        Me._Label_MB_Name_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_5
        '
        Me._Label_MB_Name_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_5.Location = New System.Drawing.Point(3, 144)
        Me._Label_MB_Name_5.Name = "_Label_MB_Name_5"
        Me._Label_MB_Name_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_5.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_5.TabIndex = 204
        Me._Label_MB_Name_5.Text = "MODBUS 5:"
        Me._Label_MB_Name_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_6
        '
        Me._Label_MB_Name_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_6.Location = New System.Drawing.Point(3, 168)
        Me._Label_MB_Name_6.Name = "_Label_MB_Name_6"
        Me._Label_MB_Name_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_6.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_6.TabIndex = 203
        Me._Label_MB_Name_6.Text = "MODBUS 6:"
        Me._Label_MB_Name_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_7
        '
        Me._Label_MB_Name_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_7.Location = New System.Drawing.Point(3, 192)
        Me._Label_MB_Name_7.Name = "_Label_MB_Name_7"
        Me._Label_MB_Name_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_7.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_7.TabIndex = 202
        Me._Label_MB_Name_7.Text = "MODBUS 7:"
        Me._Label_MB_Name_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_8
        '
        Me._Label_MB_Name_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_8.Location = New System.Drawing.Point(3, 216)
        Me._Label_MB_Name_8.Name = "_Label_MB_Name_8"
        Me._Label_MB_Name_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_8.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_8.TabIndex = 201
        Me._Label_MB_Name_8.Text = "MODBUS 8:"
        Me._Label_MB_Name_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_9
        '
        Me._Label_MB_Name_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_9.Location = New System.Drawing.Point(3, 240)
        Me._Label_MB_Name_9.Name = "_Label_MB_Name_9"
        Me._Label_MB_Name_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_9.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_9.TabIndex = 200
        Me._Label_MB_Name_9.Text = "MODBUS 9:"
        Me._Label_MB_Name_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_10
        '
        Me._Label_MB_Name_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_10.Location = New System.Drawing.Point(3, 264)
        Me._Label_MB_Name_10.Name = "_Label_MB_Name_10"
        Me._Label_MB_Name_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_10.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_10.TabIndex = 199
        Me._Label_MB_Name_10.Text = "MODBUS 10:"
        Me._Label_MB_Name_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_11
        '
        Me._Label_MB_Name_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_11.Location = New System.Drawing.Point(3, 288)
        Me._Label_MB_Name_11.Name = "_Label_MB_Name_11"
        Me._Label_MB_Name_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_11.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_11.TabIndex = 198
        Me._Label_MB_Name_11.Text = "MODBUS 11:"
        Me._Label_MB_Name_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_12
        '
        Me._Label_MB_Name_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_12.Location = New System.Drawing.Point(3, 312)
        Me._Label_MB_Name_12.Name = "_Label_MB_Name_12"
        Me._Label_MB_Name_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_12.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_12.TabIndex = 197
        Me._Label_MB_Name_12.Text = "MODBUS 12:"
        Me._Label_MB_Name_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_13
        '
        Me._Label_MB_Name_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_13.Location = New System.Drawing.Point(3, 336)
        Me._Label_MB_Name_13.Name = "_Label_MB_Name_13"
        Me._Label_MB_Name_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_13.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_13.TabIndex = 196
        Me._Label_MB_Name_13.Text = "MODBUS 13:"
        Me._Label_MB_Name_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_14
        '
        Me._Label_MB_Name_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_14.Location = New System.Drawing.Point(3, 360)
        Me._Label_MB_Name_14.Name = "_Label_MB_Name_14"
        Me._Label_MB_Name_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_14.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_14.TabIndex = 195
        Me._Label_MB_Name_14.Text = "MODBUS 14:"
        Me._Label_MB_Name_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Name_15
        '
        Me._Label_MB_Name_15.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Name_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Name_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Name_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Name_15.Location = New System.Drawing.Point(3, 384)
        Me._Label_MB_Name_15.Name = "_Label_MB_Name_15"
        Me._Label_MB_Name_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Name_15.Size = New System.Drawing.Size(99, 17)
        Me._Label_MB_Name_15.TabIndex = 194
        Me._Label_MB_Name_15.Text = "MODBUS 15:"
        Me._Label_MB_Name_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_MB_Unit_0
        '
        Me._Label_MB_Unit_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_0.Location = New System.Drawing.Point(231, 24)
        Me._Label_MB_Unit_0.Name = "_Label_MB_Unit_0"
        Me._Label_MB_Unit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_0.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_0.TabIndex = 193
        Me._Label_MB_Unit_0.Text = "Unidad 0"
        '
        '_Label_MB_Unit_1
        '
        Me._Label_MB_Unit_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_1.Location = New System.Drawing.Point(231, 48)
        Me._Label_MB_Unit_1.Name = "_Label_MB_Unit_1"
        Me._Label_MB_Unit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_1.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_1.TabIndex = 192
        Me._Label_MB_Unit_1.Text = "Unidad 0"
        '
        '_Label_MB_Unit_2
        '
        Me._Label_MB_Unit_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_2.Location = New System.Drawing.Point(231, 72)
        Me._Label_MB_Unit_2.Name = "_Label_MB_Unit_2"
        Me._Label_MB_Unit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_2.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_2.TabIndex = 191
        Me._Label_MB_Unit_2.Text = "Unidad 0"
        '
        '_Label_MB_Unit_3
        '
        Me._Label_MB_Unit_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_3.Location = New System.Drawing.Point(231, 96)
        Me._Label_MB_Unit_3.Name = "_Label_MB_Unit_3"
        Me._Label_MB_Unit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_3.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_3.TabIndex = 190
        Me._Label_MB_Unit_3.Text = "Unidad 0"
        '
        '_Label_MB_Unit_4
        '
        Me._Label_MB_Unit_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_4.Location = New System.Drawing.Point(231, 120)
        Me._Label_MB_Unit_4.Name = "_Label_MB_Unit_4"
        Me._Label_MB_Unit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_4.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_4.TabIndex = 189
        Me._Label_MB_Unit_4.Text = "Unidad 0"
        '
        '_Label_MB_Unit_5
        '
        Me._Label_MB_Unit_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_5.Location = New System.Drawing.Point(231, 144)
        Me._Label_MB_Unit_5.Name = "_Label_MB_Unit_5"
        Me._Label_MB_Unit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_5.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_5.TabIndex = 188
        Me._Label_MB_Unit_5.Text = "Unidad 0"
        '
        '_Label_MB_Unit_6
        '
        Me._Label_MB_Unit_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_6.Location = New System.Drawing.Point(231, 168)
        Me._Label_MB_Unit_6.Name = "_Label_MB_Unit_6"
        Me._Label_MB_Unit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_6.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_6.TabIndex = 187
        Me._Label_MB_Unit_6.Text = "Unidad 0"
        '
        '_Label_MB_Unit_7
        '
        Me._Label_MB_Unit_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_7.Location = New System.Drawing.Point(231, 192)
        Me._Label_MB_Unit_7.Name = "_Label_MB_Unit_7"
        Me._Label_MB_Unit_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_7.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_7.TabIndex = 186
        Me._Label_MB_Unit_7.Text = "Unidad 0"
        '
        '_Label_MB_Unit_8
        '
        Me._Label_MB_Unit_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_8.Location = New System.Drawing.Point(231, 216)
        Me._Label_MB_Unit_8.Name = "_Label_MB_Unit_8"
        Me._Label_MB_Unit_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_8.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_8.TabIndex = 185
        Me._Label_MB_Unit_8.Text = "Unidad 0"
        '
        '_Label_MB_Unit_9
        '
        Me._Label_MB_Unit_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_9.Location = New System.Drawing.Point(231, 240)
        Me._Label_MB_Unit_9.Name = "_Label_MB_Unit_9"
        Me._Label_MB_Unit_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_9.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_9.TabIndex = 184
        Me._Label_MB_Unit_9.Text = "Unidad 0"
        '
        '_Label_MB_Unit_10
        '
        Me._Label_MB_Unit_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_MB_Unit_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_MB_Unit_10.Location = New System.Drawing.Point(231, 264)
        Me._Label_MB_Unit_10.Name = "_Label_MB_Unit_10"
        Me._Label_MB_Unit_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_MB_Unit_10.Size = New System.Drawing.Size(57, 17)
        Me._Label_MB_Unit_10.TabIndex = 183
        Me._Label_MB_Unit_10.Text = "Unidad 0"
        '
        '_Label_MB_Unit_11
        '
        Me._Label_MB_Unit_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label_MB_Unit_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_MB_Unit_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
#End Region
End Class
