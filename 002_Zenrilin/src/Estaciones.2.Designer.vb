Partial Friend Class Estaciones
	Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
		'Puede modificarse utilizando el Diseñador de Windows Forms.
		'No lo modifique con el editor de código.
        Me.LabelSelMap.Location = New System.Drawing.Point(339, 196)
        Me.LabelSelMap.Name = "LabelSelMap"
        Me.LabelSelMap.Size = New System.Drawing.Size(129, 13)
        Me.LabelSelMap.TabIndex = 230
        Me.LabelSelMap.Text = "Seleccionados mapa:"
        Me.AddChanelMapBut.BackColor = System.Drawing.SystemColors.Control
        Me.AddChanelMapBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddChanelMapBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddChanelMapBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddChanelMapBut.Location = New System.Drawing.Point(203, 227)
        Me.AddChanelMapBut.Name = "AddChanelMapBut"
        Me.AddChanelMapBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AddChanelMapBut.Size = New System.Drawing.Size(114, 33)
        Me.AddChanelMapBut.TabIndex = 228
        Me.AddChanelMapBut.Text = "Añadir --->"
        Me.AddChanelMapBut.UseVisualStyleBackColor = False
        Me.DelChanelMapBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelChanelMapBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelChanelMapBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelChanelMapBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelChanelMapBut.Location = New System.Drawing.Point(203, 275)
        Me.DelChanelMapBut.Name = "DelChanelMapBut"
        Me.DelChanelMapBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelChanelMapBut.Size = New System.Drawing.Size(114, 33)
        Me.DelChanelMapBut.TabIndex = 229
        Me.DelChanelMapBut.Text = "<----- Eliminar"
        Me.DelChanelMapBut.UseVisualStyleBackColor = False
        Me.CanalesSeleccionadosSMS.BackColor = System.Drawing.SystemColors.Window
        Me.CanalesSeleccionadosSMS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CanalesSeleccionadosSMS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CanalesSeleccionadosSMS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CanalesSeleccionadosSMS.Location = New System.Drawing.Point(339, 212)
        Me.CanalesSeleccionadosSMS.Name = "CanalesSeleccionadosSMS"
        Me.CanalesSeleccionadosSMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CanalesSeleccionadosSMS.Size = New System.Drawing.Size(145, 108)
        Me.CanalesSeleccionadosSMS.TabIndex = 227
        Me.LabelDisponibles.AutoSize = True
        Me.LabelDisponibles.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDisponibles.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDisponibles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisponibles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDisponibles.Location = New System.Drawing.Point(35, 40)
        Me.LabelDisponibles.Name = "LabelDisponibles"
        Me.LabelDisponibles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDisponibles.Size = New System.Drawing.Size(125, 13)
        Me.LabelDisponibles.TabIndex = 222
        Me.LabelDisponibles.Text = "Canales disponibles:"
        Me.LabelSeleccionados.AutoSize = True
        Me.LabelSeleccionados.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSeleccionados.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSeleccionados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeleccionados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSeleccionados.Location = New System.Drawing.Point(339, 40)
        Me.LabelSeleccionados.Name = "LabelSeleccionados"
        Me.LabelSeleccionados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSeleccionados.Size = New System.Drawing.Size(119, 13)
        Me.LabelSeleccionados.TabIndex = 223
        Me.LabelSeleccionados.Text = "Graficas/Históricos:"
        Me.LabelSelTitle.AutoSize = True
        Me.LabelSelTitle.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSelTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSelTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSelTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSelTitle.Location = New System.Drawing.Point(32, 27)
        Me.LabelSelTitle.Name = "LabelSelTitle"
        Me.LabelSelTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSelTitle.Size = New System.Drawing.Size(312, 13)
        Me.LabelSelTitle.TabIndex = 224
        Me.LabelSelTitle.Text = "Seleccion de canales para la vista por defecto:"
        Me.CanalesDisponiblesVista.BackColor = System.Drawing.SystemColors.Window
        Me.CanalesDisponiblesVista.Cursor = System.Windows.Forms.Cursors.Default
        Me.CanalesDisponiblesVista.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CanalesDisponiblesVista.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CanalesDisponiblesVista.Location = New System.Drawing.Point(35, 56)
        Me.CanalesDisponiblesVista.Name = "CanalesDisponiblesVista"
        Me.CanalesDisponiblesVista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CanalesDisponiblesVista.Size = New System.Drawing.Size(145, 264)
        Me.CanalesDisponiblesVista.TabIndex = 220
        Me.CanalesSeleccionadosVista.BackColor = System.Drawing.SystemColors.Window
        Me.CanalesSeleccionadosVista.Cursor = System.Windows.Forms.Cursors.Default
        Me.CanalesSeleccionadosVista.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CanalesSeleccionadosVista.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CanalesSeleccionadosVista.Location = New System.Drawing.Point(339, 56)
        Me.CanalesSeleccionadosVista.Name = "CanalesSeleccionadosVista"
        Me.CanalesSeleccionadosVista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CanalesSeleccionadosVista.Size = New System.Drawing.Size(145, 108)
        Me.CanalesSeleccionadosVista.TabIndex = 221
        Me.AddChanelViewBut.BackColor = System.Drawing.SystemColors.Control
        Me.AddChanelViewBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddChanelViewBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddChanelViewBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddChanelViewBut.Location = New System.Drawing.Point(203, 72)
        Me.AddChanelViewBut.Name = "AddChanelViewBut"
        Me.AddChanelViewBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AddChanelViewBut.Size = New System.Drawing.Size(114, 33)
        Me.AddChanelViewBut.TabIndex = 225
        Me.AddChanelViewBut.Text = "Añadir --->"
        Me.AddChanelViewBut.UseVisualStyleBackColor = False
        Me.DelChanelViewBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelChanelViewBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelChanelViewBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelChanelViewBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelChanelViewBut.Location = New System.Drawing.Point(203, 120)
        Me.DelChanelViewBut.Name = "DelChanelViewBut"
        Me.DelChanelViewBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelChanelViewBut.Size = New System.Drawing.Size(114, 33)
        Me.DelChanelViewBut.TabIndex = 226
        Me.DelChanelViewBut.Text = "<----- Eliminar"
        Me.DelChanelViewBut.UseVisualStyleBackColor = False
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_31)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_30)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_29)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_28)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_27)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_26)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_25)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_24)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_31)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_30)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_29)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_28)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_27)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_26)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_25)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_24)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_23)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_22)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_21)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_20)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_19)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_18)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_17)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_16)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_23)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_22)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_21)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_20)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_19)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_18)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_17)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_16)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_15)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_14)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_13)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_12)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_11)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_10)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_9)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_8)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_15)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_14)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_13)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_12)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_11)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_10)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_9)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_8)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_7)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_6)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_5)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_4)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_3)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_2)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_1)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Unit_0)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_7)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_6)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_5)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_4)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_3)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_2)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_1)
        Me._SSTab_TabPage1.Controls.Add(Me._MB_Name_0)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_31)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_30)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_29)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_28)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_27)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_26)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_24)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_25)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_26)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_27)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_28)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_29)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_30)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_31)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_24)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_25)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_23)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_22)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_21)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_20)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_19)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_18)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_16)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_17)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_18)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_19)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_20)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_21)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_22)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_23)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_16)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_17)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_15)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_14)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_13)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_12)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_11)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_10)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_8)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_9)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_10)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_11)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_12)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_13)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_14)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_15)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_8)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_9)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_7)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_6)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_5)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_4)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_3)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_2)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_0)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_1)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_2)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_3)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_4)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_5)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_6)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMB_7)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_0)
        Me._SSTab_TabPage1.Controls.Add(Me._LabelMBUnit_1)
        Me._SSTab_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_TabPage1.Name = "_SSTab_TabPage1"
        Me._SSTab_TabPage1.Size = New System.Drawing.Size(547, 400)
        Me._SSTab_TabPage1.TabIndex = 1
        Me._SSTab_TabPage1.Text = "MODBUS"
        Me._SSTab_TabPage1.UseVisualStyleBackColor = True
        Me._MB_Unit_31.AcceptsReturn = True
        Me._MB_Unit_31.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_31.Location = New System.Drawing.Point(460, 289)
        Me._MB_Unit_31.MaxLength = 0
        Me._MB_Unit_31.Name = "_MB_Unit_31"
        Me._MB_Unit_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_31.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_31.TabIndex = 203
        Me._MB_Unit_30.AcceptsReturn = True
        Me._MB_Unit_30.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_30.Location = New System.Drawing.Point(460, 273)
        Me._MB_Unit_30.MaxLength = 0
        Me._MB_Unit_30.Name = "_MB_Unit_30"
        Me._MB_Unit_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_30.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_30.TabIndex = 202
        Me._MB_Unit_29.AcceptsReturn = True
        Me._MB_Unit_29.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_29.Location = New System.Drawing.Point(460, 257)
        Me._MB_Unit_29.MaxLength = 0
        Me._MB_Unit_29.Name = "_MB_Unit_29"
        Me._MB_Unit_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_29.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_29.TabIndex = 201
        Me._MB_Unit_28.AcceptsReturn = True
        Me._MB_Unit_28.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_28.Location = New System.Drawing.Point(460, 241)
        Me._MB_Unit_28.MaxLength = 0
        Me._MB_Unit_28.Name = "_MB_Unit_28"
        Me._MB_Unit_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_28.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_28.TabIndex = 200
        Me._MB_Unit_27.AcceptsReturn = True
        Me._MB_Unit_27.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_27.Location = New System.Drawing.Point(460, 225)
        Me._MB_Unit_27.MaxLength = 0
        Me._MB_Unit_27.Name = "_MB_Unit_27"
        Me._MB_Unit_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_27.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_27.TabIndex = 199
        Me._MB_Unit_26.AcceptsReturn = True
        Me._MB_Unit_26.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_26.Location = New System.Drawing.Point(460, 209)
        Me._MB_Unit_26.MaxLength = 0
        Me._MB_Unit_26.Name = "_MB_Unit_26"
        Me._MB_Unit_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_26.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_26.TabIndex = 198
        Me._MB_Unit_25.AcceptsReturn = True
        Me._MB_Unit_25.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_25.Location = New System.Drawing.Point(460, 193)
        Me._MB_Unit_25.MaxLength = 0
        Me._MB_Unit_25.Name = "_MB_Unit_25"
        Me._MB_Unit_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_25.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_25.TabIndex = 197
        Me._MB_Unit_24.AcceptsReturn = True
        Me._MB_Unit_24.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_24.Location = New System.Drawing.Point(460, 177)
        Me._MB_Unit_24.MaxLength = 0
        Me._MB_Unit_24.Name = "_MB_Unit_24"
        Me._MB_Unit_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_24.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_24.TabIndex = 196
        Me._MB_Name_31.AcceptsReturn = True
        Me._MB_Name_31.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_31.Location = New System.Drawing.Point(316, 289)
        Me._MB_Name_31.MaxLength = 0
        Me._MB_Name_31.Name = "_MB_Name_31"
        Me._MB_Name_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_31.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_31.TabIndex = 195
        Me._MB_Name_30.AcceptsReturn = True
        Me._MB_Name_30.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_30.Location = New System.Drawing.Point(316, 273)
        Me._MB_Name_30.MaxLength = 0
        Me._MB_Name_30.Name = "_MB_Name_30"
        Me._MB_Name_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_30.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_30.TabIndex = 194
        Me._MB_Name_29.AcceptsReturn = True
        Me._MB_Name_29.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_29.Location = New System.Drawing.Point(316, 257)
        Me._MB_Name_29.MaxLength = 0
        Me._MB_Name_29.Name = "_MB_Name_29"
        Me._MB_Name_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_29.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_29.TabIndex = 193
        Me._MB_Name_28.AcceptsReturn = True
        Me._MB_Name_28.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_28.Location = New System.Drawing.Point(316, 241)
        Me._MB_Name_28.MaxLength = 0
        Me._MB_Name_28.Name = "_MB_Name_28"
        Me._MB_Name_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_28.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_28.TabIndex = 192
        Me._MB_Name_27.AcceptsReturn = True
        Me._MB_Name_27.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_27.Location = New System.Drawing.Point(316, 225)
        Me._MB_Name_27.MaxLength = 0
        Me._MB_Name_27.Name = "_MB_Name_27"
        Me._MB_Name_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_27.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_27.TabIndex = 191
        Me._MB_Name_26.AcceptsReturn = True
        Me._MB_Name_26.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_26.Location = New System.Drawing.Point(316, 209)
        Me._MB_Name_26.MaxLength = 0
        Me._MB_Name_26.Name = "_MB_Name_26"
        Me._MB_Name_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_26.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_26.TabIndex = 190
        Me._MB_Name_25.AcceptsReturn = True
        Me._MB_Name_25.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_25.Location = New System.Drawing.Point(316, 193)
        Me._MB_Name_25.MaxLength = 0
        Me._MB_Name_25.Name = "_MB_Name_25"
        Me._MB_Name_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_25.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_25.TabIndex = 189
        Me._MB_Name_24.AcceptsReturn = True
        Me._MB_Name_24.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_24.Location = New System.Drawing.Point(316, 177)
        Me._MB_Name_24.MaxLength = 0
        Me._MB_Name_24.Name = "_MB_Name_24"
        Me._MB_Name_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_24.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_24.TabIndex = 188
        Me._MB_Unit_23.AcceptsReturn = True
        Me._MB_Unit_23.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_23.Location = New System.Drawing.Point(460, 161)
        Me._MB_Unit_23.MaxLength = 0
        Me._MB_Unit_23.Name = "_MB_Unit_23"
        Me._MB_Unit_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_23.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_23.TabIndex = 171
        Me._MB_Unit_22.AcceptsReturn = True
        Me._MB_Unit_22.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_22.Location = New System.Drawing.Point(460, 145)
        Me._MB_Unit_22.MaxLength = 0
        Me._MB_Unit_22.Name = "_MB_Unit_22"
        Me._MB_Unit_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_22.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_22.TabIndex = 170
        Me._MB_Unit_21.AcceptsReturn = True
        Me._MB_Unit_21.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_21.Location = New System.Drawing.Point(460, 129)
        Me._MB_Unit_21.MaxLength = 0
        Me._MB_Unit_21.Name = "_MB_Unit_21"
        Me._MB_Unit_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_21.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_21.TabIndex = 169
        Me._MB_Unit_20.AcceptsReturn = True
        Me._MB_Unit_20.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_20.Location = New System.Drawing.Point(460, 113)
        Me._MB_Unit_20.MaxLength = 0
        Me._MB_Unit_20.Name = "_MB_Unit_20"
        Me._MB_Unit_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_20.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_20.TabIndex = 168
        Me._MB_Unit_19.AcceptsReturn = True
        Me._MB_Unit_19.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_19.Location = New System.Drawing.Point(460, 97)
        Me._MB_Unit_19.MaxLength = 0
        Me._MB_Unit_19.Name = "_MB_Unit_19"
        Me._MB_Unit_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_19.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_19.TabIndex = 167
        Me._MB_Unit_18.AcceptsReturn = True
        Me._MB_Unit_18.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_18.Location = New System.Drawing.Point(460, 81)
        Me._MB_Unit_18.MaxLength = 0
        Me._MB_Unit_18.Name = "_MB_Unit_18"
        Me._MB_Unit_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_18.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_18.TabIndex = 166
        Me._MB_Unit_17.AcceptsReturn = True
        Me._MB_Unit_17.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_17.Location = New System.Drawing.Point(460, 65)
        Me._MB_Unit_17.MaxLength = 0
        Me._MB_Unit_17.Name = "_MB_Unit_17"
        Me._MB_Unit_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_17.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_17.TabIndex = 165
        Me._MB_Unit_16.AcceptsReturn = True
        Me._MB_Unit_16.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_16.Location = New System.Drawing.Point(460, 49)
        Me._MB_Unit_16.MaxLength = 0
        Me._MB_Unit_16.Name = "_MB_Unit_16"
        Me._MB_Unit_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_16.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_16.TabIndex = 164
        Me._MB_Name_23.AcceptsReturn = True
        Me._MB_Name_23.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_23.Location = New System.Drawing.Point(316, 161)
        Me._MB_Name_23.MaxLength = 0
        Me._MB_Name_23.Name = "_MB_Name_23"
        Me._MB_Name_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_23.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_23.TabIndex = 163
        Me._MB_Name_22.AcceptsReturn = True
        Me._MB_Name_22.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_22.Location = New System.Drawing.Point(316, 145)
        Me._MB_Name_22.MaxLength = 0
        Me._MB_Name_22.Name = "_MB_Name_22"
        Me._MB_Name_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_22.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_22.TabIndex = 162
        Me._MB_Name_21.AcceptsReturn = True
        Me._MB_Name_21.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_21.Location = New System.Drawing.Point(316, 129)
        Me._MB_Name_21.MaxLength = 0
        Me._MB_Name_21.Name = "_MB_Name_21"
        Me._MB_Name_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_21.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_21.TabIndex = 161
        Me._MB_Name_20.AcceptsReturn = True
        Me._MB_Name_20.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_20.Location = New System.Drawing.Point(316, 113)
        Me._MB_Name_20.MaxLength = 0
        Me._MB_Name_20.Name = "_MB_Name_20"
        Me._MB_Name_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_20.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_20.TabIndex = 160
        Me._MB_Name_19.AcceptsReturn = True
        Me._MB_Name_19.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_19.Location = New System.Drawing.Point(316, 97)
        Me._MB_Name_19.MaxLength = 0
        Me._MB_Name_19.Name = "_MB_Name_19"
        Me._MB_Name_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_19.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_19.TabIndex = 159
        Me._MB_Name_18.AcceptsReturn = True
        Me._MB_Name_18.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_18.Location = New System.Drawing.Point(316, 81)
        Me._MB_Name_18.MaxLength = 0
        Me._MB_Name_18.Name = "_MB_Name_18"
        Me._MB_Name_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_18.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_18.TabIndex = 158
        Me._MB_Name_17.AcceptsReturn = True
        Me._MB_Name_17.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_17.Location = New System.Drawing.Point(316, 65)
        Me._MB_Name_17.MaxLength = 0
        Me._MB_Name_17.Name = "_MB_Name_17"
        Me._MB_Name_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_17.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_17.TabIndex = 157
        Me._MB_Name_16.AcceptsReturn = True
        Me._MB_Name_16.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_16.Location = New System.Drawing.Point(316, 49)
        Me._MB_Name_16.MaxLength = 0
        Me._MB_Name_16.Name = "_MB_Name_16"
        Me._MB_Name_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_16.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_16.TabIndex = 156
        Me._MB_Unit_15.AcceptsReturn = True
        Me._MB_Unit_15.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_15.Location = New System.Drawing.Point(204, 289)
        Me._MB_Unit_15.MaxLength = 0
        Me._MB_Unit_15.Name = "_MB_Unit_15"
        Me._MB_Unit_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_15.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_15.TabIndex = 139
        Me._MB_Unit_14.AcceptsReturn = True
        Me._MB_Unit_14.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_14.Location = New System.Drawing.Point(204, 273)
        Me._MB_Unit_14.MaxLength = 0
        Me._MB_Unit_14.Name = "_MB_Unit_14"
        Me._MB_Unit_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_14.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_14.TabIndex = 138
        Me._MB_Unit_13.AcceptsReturn = True
        Me._MB_Unit_13.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_13.Location = New System.Drawing.Point(204, 257)
        Me._MB_Unit_13.MaxLength = 0
        Me._MB_Unit_13.Name = "_MB_Unit_13"
        Me._MB_Unit_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_13.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_13.TabIndex = 137
        Me._MB_Unit_12.AcceptsReturn = True
        Me._MB_Unit_12.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_12.Location = New System.Drawing.Point(204, 241)
        Me._MB_Unit_12.MaxLength = 0
        Me._MB_Unit_12.Name = "_MB_Unit_12"
        Me._MB_Unit_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_12.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_12.TabIndex = 136
        Me._MB_Unit_11.AcceptsReturn = True
        Me._MB_Unit_11.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_11.Location = New System.Drawing.Point(204, 225)
        Me._MB_Unit_11.MaxLength = 0
        Me._MB_Unit_11.Name = "_MB_Unit_11"
        Me._MB_Unit_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_11.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_11.TabIndex = 135
        Me._MB_Unit_10.AcceptsReturn = True
        Me._MB_Unit_10.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_10.Location = New System.Drawing.Point(204, 209)
        Me._MB_Unit_10.MaxLength = 0
        Me._MB_Unit_10.Name = "_MB_Unit_10"
        Me._MB_Unit_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_10.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_10.TabIndex = 134
        Me._MB_Unit_9.AcceptsReturn = True
        Me._MB_Unit_9.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_9.Location = New System.Drawing.Point(204, 193)
        Me._MB_Unit_9.MaxLength = 0
        Me._MB_Unit_9.Name = "_MB_Unit_9"
        Me._MB_Unit_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_9.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_9.TabIndex = 133
        Me._MB_Unit_8.AcceptsReturn = True
        Me._MB_Unit_8.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Unit_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Unit_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Unit_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Unit_8.Location = New System.Drawing.Point(204, 177)
        Me._MB_Unit_8.MaxLength = 0
        Me._MB_Unit_8.Name = "_MB_Unit_8"
        Me._MB_Unit_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Unit_8.Size = New System.Drawing.Size(49, 21)
        Me._MB_Unit_8.TabIndex = 132
        Me._MB_Name_15.AcceptsReturn = True
        Me._MB_Name_15.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_15.Location = New System.Drawing.Point(60, 289)
        Me._MB_Name_15.MaxLength = 0
        Me._MB_Name_15.Name = "_MB_Name_15"
        Me._MB_Name_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_15.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_15.TabIndex = 131
        Me._MB_Name_14.AcceptsReturn = True
        Me._MB_Name_14.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_14.Location = New System.Drawing.Point(60, 273)
        Me._MB_Name_14.MaxLength = 0
        Me._MB_Name_14.Name = "_MB_Name_14"
        Me._MB_Name_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_14.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_14.TabIndex = 130
        Me._MB_Name_13.AcceptsReturn = True
        Me._MB_Name_13.BackColor = System.Drawing.SystemColors.Window
        Me._MB_Name_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._MB_Name_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._MB_Name_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._MB_Name_13.Location = New System.Drawing.Point(60, 257)
        Me._MB_Name_13.MaxLength = 0
        Me._MB_Name_13.Name = "_MB_Name_13"
        Me._MB_Name_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._MB_Name_13.Size = New System.Drawing.Size(81, 21)
        Me._MB_Name_13.TabIndex = 129
        Me._MB_Name_12.AcceptsReturn = True
	End Sub
#End Region 
End Class
