<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Histor
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Histor))
        Me.CommonDialogSave = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me._StatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Bar = New System.Windows.Forms.ToolStripProgressBar
        Me.FrameAnteriores = New System.Windows.Forms.GroupBox
        Me.ExportBut = New System.Windows.Forms.Button
        Me.ToTime = New System.Windows.Forms.DateTimePicker
        Me.FromTime = New System.Windows.Forms.DateTimePicker
        Me.ToDate = New System.Windows.Forms.DateTimePicker
        Me.FromDate = New System.Windows.Forms.DateTimePicker
        Me.ComboCanales = New System.Windows.Forms.ComboBox
        Me.MostrarBut = New System.Windows.Forms.Button
        Me.ComboDesde = New System.Windows.Forms.ComboBox
        Me.LabelCanales = New System.Windows.Forms.Label
        Me.Label_a = New System.Windows.Forms.Label
        Me.LabelDesdePeriodo = New System.Windows.Forms.Label
        Me.LabelDesde = New System.Windows.Forms.Label
        Me.Tree = New System.Windows.Forms.TreeView
        Me.Title = New System.Windows.Forms.Label
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.uno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tres = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cuatro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cinco = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.siete = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ocho = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BackgroundCargarDatos = New System.ComponentModel.BackgroundWorker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.OptionRemota = New System.Windows.Forms.RadioButton
        Me.OptionLocal = New System.Windows.Forms.RadioButton
        Me.StartBut = New System.Windows.Forms.Button
        Me.StatusBar.SuspendLayout()
        Me.FrameAnteriores.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar_Panel1, Me.Bar})
        Me.StatusBar.Location = New System.Drawing.Point(0, 695)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(994, 23)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 25
        '
        '_StatusBar_Panel1
        '
        Me._StatusBar_Panel1.AutoSize = False
        Me._StatusBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel1.Name = "_StatusBar_Panel1"
        Me._StatusBar_Panel1.Size = New System.Drawing.Size(330, 23)
        Me._StatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Bar
        '
        Me.Bar.Margin = New System.Windows.Forms.Padding(9, 3, 1, 3)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(650, 17)
        '
        'FrameAnteriores
        '
        Me.FrameAnteriores.BackColor = System.Drawing.SystemColors.Control
        Me.FrameAnteriores.Controls.Add(Me.ExportBut)
        Me.FrameAnteriores.Controls.Add(Me.ToTime)
        Me.FrameAnteriores.Controls.Add(Me.FromTime)
        Me.FrameAnteriores.Controls.Add(Me.ToDate)
        Me.FrameAnteriores.Controls.Add(Me.FromDate)
        Me.FrameAnteriores.Controls.Add(Me.ComboCanales)
        Me.FrameAnteriores.Controls.Add(Me.MostrarBut)
        Me.FrameAnteriores.Controls.Add(Me.ComboDesde)
        Me.FrameAnteriores.Controls.Add(Me.LabelCanales)
        Me.FrameAnteriores.Controls.Add(Me.Label_a)
        Me.FrameAnteriores.Controls.Add(Me.LabelDesdePeriodo)
        Me.FrameAnteriores.Controls.Add(Me.LabelDesde)
        Me.FrameAnteriores.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameAnteriores.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameAnteriores.Location = New System.Drawing.Point(185, 605)
        Me.FrameAnteriores.Name = "FrameAnteriores"
        Me.FrameAnteriores.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameAnteriores.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameAnteriores.Size = New System.Drawing.Size(797, 73)
        Me.FrameAnteriores.TabIndex = 33
        Me.FrameAnteriores.TabStop = False
        Me.FrameAnteriores.Text = "Registros almacenados"
        '
        'ExportBut
        '
        Me.ExportBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExportBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExportBut.Enabled = False
        Me.ExportBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportBut.Location = New System.Drawing.Point(694, 15)
        Me.ExportBut.Name = "ExportBut"
        Me.ExportBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExportBut.Size = New System.Drawing.Size(89, 52)
        Me.ExportBut.TabIndex = 28
        Me.ExportBut.Text = "Exportar"
        Me.ExportBut.UseVisualStyleBackColor = False
        '
        'ToTime
        '
        Me.ToTime.CalendarTitleBackColor = System.Drawing.SystemColors.Control
        Me.ToTime.CalendarTitleForeColor = System.Drawing.SystemColors.ControlText
        Me.ToTime.Checked = False
        Me.ToTime.CustomFormat = "hh:mm:ss"
        Me.ToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.ToTime.Location = New System.Drawing.Point(292, 47)
        Me.ToTime.Name = "ToTime"
        Me.ToTime.ShowUpDown = True
        Me.ToTime.Size = New System.Drawing.Size(89, 21)
        Me.ToTime.TabIndex = 21
        Me.ToTime.Value = New Date(2008, 10, 4, 23, 59, 59, 0)
        '
        'FromTime
        '
        Me.FromTime.CalendarTitleBackColor = System.Drawing.SystemColors.Control
        Me.FromTime.CalendarTitleForeColor = System.Drawing.SystemColors.ControlText
        Me.FromTime.Checked = False
        Me.FromTime.CustomFormat = "hh:mm:ss"
        Me.FromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.FromTime.Location = New System.Drawing.Point(180, 47)
        Me.FromTime.Name = "FromTime"
        Me.FromTime.ShowUpDown = True
        Me.FromTime.Size = New System.Drawing.Size(89, 21)
        Me.FromTime.TabIndex = 20
        Me.FromTime.Value = New Date(2008, 10, 4, 0, 0, 0, 0)
        '
        'ToDate
        '
        Me.ToDate.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.ToDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.ToDate.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ToDate.CalendarTitleForeColor = System.Drawing.Color.White
        Me.ToDate.Checked = False
        Me.ToDate.CustomFormat = "MM-dd-yyyy"
        Me.ToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDate.Location = New System.Drawing.Point(292, 24)
        Me.ToDate.Name = "ToDate"
        Me.ToDate.Size = New System.Drawing.Size(89, 21)
        Me.ToDate.TabIndex = 19
        '
        'FromDate
        '
        Me.FromDate.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.FromDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.FromDate.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.FromDate.CalendarTitleForeColor = System.Drawing.Color.White
        Me.FromDate.Checked = False
        Me.FromDate.CustomFormat = "MM-dd-yyyy"
        Me.FromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDate.Location = New System.Drawing.Point(180, 24)
        Me.FromDate.Name = "FromDate"
        Me.FromDate.Size = New System.Drawing.Size(89, 21)
        Me.FromDate.TabIndex = 18
        '
        'ComboCanales
        '
        Me.ComboCanales.BackColor = System.Drawing.SystemColors.Window
        Me.ComboCanales.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboCanales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCanales.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboCanales.Location = New System.Drawing.Point(410, 32)
        Me.ComboCanales.Name = "ComboCanales"
        Me.ComboCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboCanales.Size = New System.Drawing.Size(113, 21)
        Me.ComboCanales.TabIndex = 17
        '
        'MostrarBut
        '
        Me.MostrarBut.BackColor = System.Drawing.SystemColors.Control
        Me.MostrarBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.MostrarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MostrarBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MostrarBut.Location = New System.Drawing.Point(565, 15)
        Me.MostrarBut.Name = "MostrarBut"
        Me.MostrarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MostrarBut.Size = New System.Drawing.Size(123, 52)
        Me.MostrarBut.TabIndex = 14
        Me.MostrarBut.Text = "Mostrar"
        Me.MostrarBut.UseVisualStyleBackColor = False
        '
        'ComboDesde
        '
        Me.ComboDesde.BackColor = System.Drawing.SystemColors.Window
        Me.ComboDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboDesde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDesde.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboDesde.Location = New System.Drawing.Point(16, 32)
        Me.ComboDesde.Name = "ComboDesde"
        Me.ComboDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboDesde.Size = New System.Drawing.Size(101, 21)
        Me.ComboDesde.TabIndex = 6
        '
        'LabelCanales
        '
        Me.LabelCanales.AutoSize = True
        Me.LabelCanales.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCanales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCanales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCanales.Location = New System.Drawing.Point(410, 16)
        Me.LabelCanales.Name = "LabelCanales"
        Me.LabelCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCanales.Size = New System.Drawing.Size(79, 13)
        Me.LabelCanales.TabIndex = 16
        Me.LabelCanales.Text = "Ver canales:"
        '
        'Label_a
        '
        Me.Label_a.BackColor = System.Drawing.SystemColors.Control
        Me.Label_a.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_a.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_a.Location = New System.Drawing.Point(276, 32)
        Me.Label_a.Name = "Label_a"
        Me.Label_a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_a.Size = New System.Drawing.Size(11, 17)
        Me.Label_a.TabIndex = 13
        Me.Label_a.Text = "a"
        Me.Label_a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelDesdePeriodo
        '
        Me.LabelDesdePeriodo.AutoSize = True
        Me.LabelDesdePeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDesdePeriodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDesdePeriodo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDesdePeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDesdePeriodo.Location = New System.Drawing.Point(137, 32)
        Me.LabelDesdePeriodo.Name = "LabelDesdePeriodo"
        Me.LabelDesdePeriodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDesdePeriodo.Size = New System.Drawing.Size(43, 13)
        Me.LabelDesdePeriodo.TabIndex = 12
        Me.LabelDesdePeriodo.Text = "Desde"
        Me.LabelDesdePeriodo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelDesde
        '
        Me.LabelDesde.AutoSize = True
        Me.LabelDesde.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDesde.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDesde.Location = New System.Drawing.Point(16, 16)
        Me.LabelDesde.Name = "LabelDesde"
        Me.LabelDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDesde.Size = New System.Drawing.Size(93, 13)
        Me.LabelDesde.TabIndex = 7
        Me.LabelDesde.Text = "Mostrar desde:"
        '
        'Tree
        '
        Me.Tree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree.HideSelection = False
        Me.Tree.Location = New System.Drawing.Point(0, 15)
        Me.Tree.Name = "Tree"
        Me.Tree.ShowRootLines = False
        Me.Tree.Size = New System.Drawing.Size(179, 584)
        Me.Tree.TabIndex = 30
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.BackColor = System.Drawing.SystemColors.Control
        Me.Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.Title.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Title.Location = New System.Drawing.Point(0, -1)
        Me.Title.Name = "Title"
        Me.Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Title.Size = New System.Drawing.Size(75, 16)
        Me.Title.TabIndex = 32
        Me.Title.Text = "Estacion:"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.uno, Me.dos, Me.tres, Me.cuatro, Me.cinco, Me.seis, Me.siete, Me.ocho})
        Me.Grid.Location = New System.Drawing.Point(185, 15)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidth = 4
        Me.Grid.RowTemplate.Height = 18
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(797, 584)
        Me.Grid.TabIndex = 45
        '
        'uno
        '
        Me.uno.HeaderText = ""
        Me.uno.Name = "uno"
        Me.uno.ReadOnly = True
        '
        'dos
        '
        Me.dos.HeaderText = ""
        Me.dos.Name = "dos"
        Me.dos.ReadOnly = True
        '
        'tres
        '
        Me.tres.HeaderText = ""
        Me.tres.Name = "tres"
        Me.tres.ReadOnly = True
        '
        'cuatro
        '
        Me.cuatro.HeaderText = ""
        Me.cuatro.Name = "cuatro"
        Me.cuatro.ReadOnly = True
        Me.cuatro.Visible = False
        '
        'cinco
        '
        Me.cinco.HeaderText = ""
        Me.cinco.Name = "cinco"
        Me.cinco.ReadOnly = True
        '
        'seis
        '
        Me.seis.HeaderText = ""
        Me.seis.Name = "seis"
        Me.seis.ReadOnly = True
        '
        'siete
        '
        Me.siete.HeaderText = ""
        Me.siete.Name = "siete"
        Me.siete.ReadOnly = True
        '
        'ocho
        '
        Me.ocho.HeaderText = ""
        Me.ocho.Name = "ocho"
        Me.ocho.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptionRemota)
        Me.GroupBox1.Controls.Add(Me.OptionLocal)
        Me.GroupBox1.Controls.Add(Me.StartBut)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 605)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 73)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        '
        'OptionRemota
        '
        Me.OptionRemota.BackColor = System.Drawing.SystemColors.Control
        Me.OptionRemota.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionRemota.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionRemota.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionRemota.Location = New System.Drawing.Point(3, 9)
        Me.OptionRemota.Name = "OptionRemota"
        Me.OptionRemota.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionRemota.Size = New System.Drawing.Size(82, 15)
        Me.OptionRemota.TabIndex = 38
        Me.OptionRemota.TabStop = True
        Me.OptionRemota.Text = "Remota"
        Me.OptionRemota.UseVisualStyleBackColor = False
        '
        'OptionLocal
        '
        Me.OptionLocal.BackColor = System.Drawing.SystemColors.Control
        Me.OptionLocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionLocal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionLocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionLocal.Location = New System.Drawing.Point(91, 9)
        Me.OptionLocal.Name = "OptionLocal"
        Me.OptionLocal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionLocal.Size = New System.Drawing.Size(79, 16)
        Me.OptionLocal.TabIndex = 37
        Me.OptionLocal.TabStop = True
        Me.OptionLocal.Text = "Local"
        Me.OptionLocal.UseVisualStyleBackColor = False
        '
        'StartBut
        '
        Me.StartBut.BackColor = System.Drawing.SystemColors.Control
        Me.StartBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.StartBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartBut.Location = New System.Drawing.Point(3, 30)
        Me.StartBut.Name = "StartBut"
        Me.StartBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartBut.Size = New System.Drawing.Size(167, 37)
        Me.StartBut.TabIndex = 36
        Me.StartBut.Text = "Descargar"
        Me.StartBut.UseVisualStyleBackColor = False
        '
        'Histor
        '
        Me.AcceptButton = Me.MostrarBut
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 718)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.FrameAnteriores)
        Me.Controls.Add(Me.Tree)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.StatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Histor"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Historicos"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.FrameAnteriores.ResumeLayout(False)
        Me.FrameAnteriores.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CommonDialogSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Public WithEvents _StatusBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents FrameAnteriores As System.Windows.Forms.GroupBox
    Public WithEvents ExportBut As System.Windows.Forms.Button
    Public WithEvents ToTime As System.Windows.Forms.DateTimePicker
    Public WithEvents FromTime As System.Windows.Forms.DateTimePicker
    Public WithEvents ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents FromDate As System.Windows.Forms.DateTimePicker
    Public WithEvents ComboCanales As System.Windows.Forms.ComboBox
    Public WithEvents MostrarBut As System.Windows.Forms.Button
    Public WithEvents ComboDesde As System.Windows.Forms.ComboBox
    Public WithEvents LabelCanales As System.Windows.Forms.Label
    Public WithEvents Label_a As System.Windows.Forms.Label
    Public WithEvents LabelDesdePeriodo As System.Windows.Forms.Label
    Public WithEvents LabelDesde As System.Windows.Forms.Label
    Public WithEvents Tree As System.Windows.Forms.TreeView
    Public WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents uno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tres As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cuatro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cinco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents siete As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ocho As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents Bar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents BackgroundCargarDatos As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents OptionRemota As System.Windows.Forms.RadioButton
    Public WithEvents OptionLocal As System.Windows.Forms.RadioButton
    Public WithEvents StartBut As System.Windows.Forms.Button
#End Region
End Class
