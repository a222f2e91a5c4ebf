<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Informes
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Informes))
		Me.CommonDialogSave = New System.Windows.Forms.SaveFileDialog
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.FrameAlarmas = New System.Windows.Forms.GroupBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.CheckDefault = New System.Windows.Forms.CheckBox
		Me.ListCanales = New System.Windows.Forms.ListBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.ToDate = New System.Windows.Forms.DateTimePicker
		Me.FromDate = New System.Windows.Forms.DateTimePicker
		Me.Label_a = New System.Windows.Forms.Label
		Me.LabelDesde = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.OptionAlarmas = New System.Windows.Forms.RadioButton
		Me.OptionMinMax = New System.Windows.Forms.RadioButton
		Me.GenerarBut = New System.Windows.Forms.Button
		Me.Tree = New System.Windows.Forms.TreeView
		Me.Title = New System.Windows.Forms.Label
		Me.BackgroundCrearInformeMinimos = New System.ComponentModel.BackgroundWorker
		Me.BackgroundCrearInformeAlarmas = New System.ComponentModel.BackgroundWorker
		Me.FrameAlarmas.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'CommonDialogSave
		'
		'
		'FrameAlarmas
		'
		Me.FrameAlarmas.BackColor = System.Drawing.SystemColors.Control
		Me.FrameAlarmas.Controls.Add(Me.GroupBox3)
		Me.FrameAlarmas.Controls.Add(Me.GroupBox2)
		Me.FrameAlarmas.Controls.Add(Me.GroupBox1)
		Me.FrameAlarmas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FrameAlarmas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrameAlarmas.Location = New System.Drawing.Point(196, 19)
		Me.FrameAlarmas.Name = "FrameAlarmas"
		Me.FrameAlarmas.Padding = New System.Windows.Forms.Padding(0)
		Me.FrameAlarmas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrameAlarmas.Size = New System.Drawing.Size(439, 338)
		Me.FrameAlarmas.TabIndex = 11
		Me.FrameAlarmas.TabStop = False
		Me.FrameAlarmas.Text = "Informes"
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.CheckDefault)
		Me.GroupBox3.Controls.Add(Me.ListCanales)
		Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox3.Location = New System.Drawing.Point(22, 186)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(401, 138)
		Me.GroupBox3.TabIndex = 24
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Canal"
		'
		'CheckDefault
		'
		Me.CheckDefault.BackColor = System.Drawing.SystemColors.Control
		Me.CheckDefault.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckDefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckDefault.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckDefault.Location = New System.Drawing.Point(223, 33)
		Me.CheckDefault.Name = "CheckDefault"
		Me.CheckDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckDefault.Size = New System.Drawing.Size(139, 33)
		Me.CheckDefault.TabIndex = 14
		Me.CheckDefault.Text = "Mostrar solo canales por defecto"
		Me.CheckDefault.UseVisualStyleBackColor = False
		'
		'ListCanales
		'
		Me.ListCanales.BackColor = System.Drawing.SystemColors.Window
		Me.ListCanales.Cursor = System.Windows.Forms.Cursors.Default
		Me.ListCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListCanales.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListCanales.Location = New System.Drawing.Point(27, 20)
		Me.ListCanales.Name = "ListCanales"
		Me.ListCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ListCanales.Size = New System.Drawing.Size(173, 108)
		Me.ListCanales.TabIndex = 13
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.ToDate)
		Me.GroupBox2.Controls.Add(Me.FromDate)
		Me.GroupBox2.Controls.Add(Me.Label_a)
		Me.GroupBox2.Controls.Add(Me.LabelDesde)
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox2.Location = New System.Drawing.Point(22, 101)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(401, 80)
		Me.GroupBox2.TabIndex = 22
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Fecha"
		'
		'ToDate
		'
		Me.ToDate.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(173, Byte), Integer))
		Me.ToDate.CalendarMonthBackground = System.Drawing.Color.White
		Me.ToDate.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
		Me.ToDate.CalendarTitleForeColor = System.Drawing.Color.White
		Me.ToDate.Checked = False
		Me.ToDate.CustomFormat = "MM-dd-yyyy"
		Me.ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.ToDate.Location = New System.Drawing.Point(294, 31)
		Me.ToDate.Name = "ToDate"
		Me.ToDate.Size = New System.Drawing.Size(89, 21)
		Me.ToDate.TabIndex = 20
		'
		'FromDate
		'
		Me.FromDate.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(173, Byte), Integer))
		Me.FromDate.CalendarMonthBackground = System.Drawing.Color.White
		Me.FromDate.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
		Me.FromDate.CalendarTitleForeColor = System.Drawing.Color.White
		Me.FromDate.Checked = False
		Me.FromDate.CustomFormat = "MM-dd-yyyy"
		Me.FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.FromDate.Location = New System.Drawing.Point(174, 31)
		Me.FromDate.Name = "FromDate"
		Me.FromDate.Size = New System.Drawing.Size(89, 21)
		Me.FromDate.TabIndex = 19
		'
		'Label_a
		'
		Me.Label_a.BackColor = System.Drawing.SystemColors.Control
		Me.Label_a.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_a.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_a.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_a.Location = New System.Drawing.Point(261, 35)
		Me.Label_a.Name = "Label_a"
		Me.Label_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_a.Size = New System.Drawing.Size(36, 17)
		Me.Label_a.TabIndex = 3
		Me.Label_a.Text = "a"
		Me.Label_a.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LabelDesde
		'
		Me.LabelDesde.AutoSize = True
		Me.LabelDesde.BackColor = System.Drawing.SystemColors.Control
		Me.LabelDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelDesde.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelDesde.Location = New System.Drawing.Point(33, 35)
		Me.LabelDesde.Name = "LabelDesde"
		Me.LabelDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelDesde.Size = New System.Drawing.Size(140, 13)
		Me.LabelDesde.TabIndex = 4
		Me.LabelDesde.Text = "Generar informe desde"
		Me.LabelDesde.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.OptionAlarmas)
		Me.GroupBox1.Controls.Add(Me.OptionMinMax)
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(22, 12)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(401, 85)
		Me.GroupBox1.TabIndex = 21
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Tipo"
		'
		'OptionAlarmas
		'
		Me.OptionAlarmas.BackColor = System.Drawing.SystemColors.Control
		Me.OptionAlarmas.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionAlarmas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OptionAlarmas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionAlarmas.Location = New System.Drawing.Point(103, 33)
		Me.OptionAlarmas.Name = "OptionAlarmas"
		Me.OptionAlarmas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionAlarmas.Size = New System.Drawing.Size(81, 25)
		Me.OptionAlarmas.TabIndex = 8
		Me.OptionAlarmas.TabStop = True
		Me.OptionAlarmas.Text = "Alarmas"
		Me.OptionAlarmas.UseVisualStyleBackColor = False
		'
		'OptionMinMax
		'
		Me.OptionMinMax.BackColor = System.Drawing.SystemColors.Control
		Me.OptionMinMax.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionMinMax.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OptionMinMax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionMinMax.Location = New System.Drawing.Point(220, 22)
		Me.OptionMinMax.Name = "OptionMinMax"
		Me.OptionMinMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionMinMax.Size = New System.Drawing.Size(86, 50)
		Me.OptionMinMax.TabIndex = 9
		Me.OptionMinMax.TabStop = True
		Me.OptionMinMax.Text = "Maximos / Minimos / Promedios"
		Me.OptionMinMax.UseVisualStyleBackColor = False
		'
		'GenerarBut
		'
		Me.GenerarBut.BackColor = System.Drawing.SystemColors.Control
		Me.GenerarBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.GenerarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GenerarBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GenerarBut.Image = CType(resources.GetObject("GenerarBut.Image"), System.Drawing.Image)
		Me.GenerarBut.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.GenerarBut.Location = New System.Drawing.Point(491, 375)
		Me.GenerarBut.Name = "GenerarBut"
		Me.GenerarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GenerarBut.Size = New System.Drawing.Size(135, 41)
		Me.GenerarBut.TabIndex = 5
		Me.GenerarBut.Text = "Generar"
		Me.GenerarBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.GenerarBut.UseVisualStyleBackColor = False
		'
		'Tree
		'
		Me.Tree.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Tree.HideSelection = False
		Me.Tree.Location = New System.Drawing.Point(0, 19)
		Me.Tree.Name = "Tree"
		Me.Tree.ShowRootLines = False
		Me.Tree.Size = New System.Drawing.Size(179, 419)
		Me.Tree.TabIndex = 12
		'
		'Title
		'
		Me.Title.AutoSize = True
		Me.Title.BackColor = System.Drawing.SystemColors.Control
		Me.Title.Cursor = System.Windows.Forms.Cursors.Default
		Me.Title.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Title.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Title.Location = New System.Drawing.Point(1, 0)
		Me.Title.Name = "Title"
		Me.Title.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Title.Size = New System.Drawing.Size(75, 16)
		Me.Title.TabIndex = 13
		Me.Title.Text = "Estacion:"
		'
		'BackgroundCrearInformeMinimos
		'
		'
		'BackgroundCrearInformeAlarmas
		'
		'
		'Informes
		'
		Me.AcceptButton = Me.GenerarBut
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(644, 437)
		Me.Controls.Add(Me.FrameAlarmas)
		Me.Controls.Add(Me.Tree)
		Me.Controls.Add(Me.Title)
		Me.Controls.Add(Me.GenerarBut)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "Informes"
		Me.Text = "Informes"
		Me.FrameAlarmas.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents CommonDialogSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents FrameAlarmas As System.Windows.Forms.GroupBox
	Public WithEvents ToDate As System.Windows.Forms.DateTimePicker
	Public WithEvents FromDate As System.Windows.Forms.DateTimePicker
	Public WithEvents OptionMinMax As System.Windows.Forms.RadioButton
	Public WithEvents OptionAlarmas As System.Windows.Forms.RadioButton
	Public WithEvents GenerarBut As System.Windows.Forms.Button
	Public WithEvents LabelDesde As System.Windows.Forms.Label
	Public WithEvents Label_a As System.Windows.Forms.Label
	Public WithEvents Tree As System.Windows.Forms.TreeView
	Public WithEvents Title As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Public WithEvents CheckDefault As System.Windows.Forms.CheckBox
	Public WithEvents ListCanales As System.Windows.Forms.ListBox
	Friend WithEvents BackgroundCrearInformeMinimos As System.ComponentModel.BackgroundWorker
	Friend WithEvents BackgroundCrearInformeAlarmas As System.ComponentModel.BackgroundWorker
#End Region 
End Class
