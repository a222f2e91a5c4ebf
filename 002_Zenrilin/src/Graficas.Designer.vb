Partial Class Graficas
	Inherits System.Windows.Forms.Form

#Region "Código generado por el Diseñador de Windows Forms "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graficas))
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.CommonDialogOpen = New System.Windows.Forms.OpenFileDialog
		Me.Tree = New System.Windows.Forms.TreeView
		Me.TabCanales = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.CheckMaxMin7 = New System.Windows.Forms.CheckBox
		Me.CheckMaxMin6 = New System.Windows.Forms.CheckBox
		Me.CheckMaxMin5 = New System.Windows.Forms.CheckBox
		Me.CheckMaxMin4 = New System.Windows.Forms.CheckBox
		Me.CheckMaxMin3 = New System.Windows.Forms.CheckBox
		Me.CheckMaxMin2 = New System.Windows.Forms.CheckBox
		Me._LabelVMin_1 = New System.Windows.Forms.Label
		Me._LabelVMin_2 = New System.Windows.Forms.Label
		Me._LabelVMin_3 = New System.Windows.Forms.Label
		Me._LabelVMin_4 = New System.Windows.Forms.Label
		Me._LabelVMin_5 = New System.Windows.Forms.Label
		Me._LabelVMin_6 = New System.Windows.Forms.Label
		Me._LabelVMin_7 = New System.Windows.Forms.Label
		Me._LabelVMax_1 = New System.Windows.Forms.Label
		Me._LabelVMax_2 = New System.Windows.Forms.Label
		Me._LabelVMax_3 = New System.Windows.Forms.Label
		Me._LabelVMax_4 = New System.Windows.Forms.Label
		Me._LabelVMax_5 = New System.Windows.Forms.Label
		Me._LabelVMax_6 = New System.Windows.Forms.Label
		Me._LabelVMax_7 = New System.Windows.Forms.Label
		Me.CheckMaxMin1 = New System.Windows.Forms.CheckBox
		Me._LabelVMin_0 = New System.Windows.Forms.Label
		Me._LabelVMax_0 = New System.Windows.Forms.Label
		Me.CheckMaxMin0 = New System.Windows.Forms.CheckBox
		Me.ExportBut = New System.Windows.Forms.Button
		Me.ImporBut = New System.Windows.Forms.Button
		Me.FrameAnteriores = New System.Windows.Forms.GroupBox
		Me.ToTime = New System.Windows.Forms.DateTimePicker
		Me.FromTime = New System.Windows.Forms.DateTimePicker
		Me.ToDate = New System.Windows.Forms.DateTimePicker
		Me.FromDate = New System.Windows.Forms.DateTimePicker
		Me.ComboDesde = New System.Windows.Forms.ComboBox
		Me.ComboCanales = New System.Windows.Forms.ComboBox
		Me.MostrarBut = New System.Windows.Forms.Button
		Me.LabelDesde = New System.Windows.Forms.Label
		Me.LabelDesdePeriodo = New System.Windows.Forms.Label
		Me.Label_a = New System.Windows.Forms.Label
		Me.LabelCanales = New System.Windows.Forms.Label
		Me._LineG_7 = New System.Windows.Forms.PictureBox
		Me._LineG_6 = New System.Windows.Forms.PictureBox
		Me._LineG_5 = New System.Windows.Forms.PictureBox
		Me._LineG_4 = New System.Windows.Forms.PictureBox
		Me._LineG_3 = New System.Windows.Forms.PictureBox
		Me._LineG_2 = New System.Windows.Forms.PictureBox
		Me._LineG_1 = New System.Windows.Forms.PictureBox
		Me._LineG_0 = New System.Windows.Forms.PictureBox
		Me._LabelLine_0 = New System.Windows.Forms.Label
		Me._LabelLine_1 = New System.Windows.Forms.Label
		Me._LabelLine_2 = New System.Windows.Forms.Label
		Me._LabelLine_3 = New System.Windows.Forms.Label
		Me._LabelLine_4 = New System.Windows.Forms.Label
		Me._LabelLine_5 = New System.Windows.Forms.Label
		Me._LabelLine_6 = New System.Windows.Forms.Label
		Me._LabelLine_7 = New System.Windows.Forms.Label
		Me._LabelVal_0 = New System.Windows.Forms.Label
		Me._LabelVal_1 = New System.Windows.Forms.Label
		Me._LabelVal_2 = New System.Windows.Forms.Label
		Me._LabelVal_3 = New System.Windows.Forms.Label
		Me._LabelVal_4 = New System.Windows.Forms.Label
		Me._LabelVal_5 = New System.Windows.Forms.Label
		Me._LabelVal_6 = New System.Windows.Forms.Label
		Me._LabelVal_7 = New System.Windows.Forms.Label
		Me._LabelMin_0 = New System.Windows.Forms.Label
		Me._LabelMax_0 = New System.Windows.Forms.Label
		Me._LabelCVal_0 = New System.Windows.Forms.Label
		Me._LabelMin_1 = New System.Windows.Forms.Label
		Me._LabelMax_1 = New System.Windows.Forms.Label
		Me._LabelMin_2 = New System.Windows.Forms.Label
		Me._LabelMax_2 = New System.Windows.Forms.Label
		Me._LabelMin_3 = New System.Windows.Forms.Label
		Me._LabelMax_3 = New System.Windows.Forms.Label
		Me._LabelMin_4 = New System.Windows.Forms.Label
		Me._LabelMax_4 = New System.Windows.Forms.Label
		Me._LabelMin_5 = New System.Windows.Forms.Label
		Me._LabelMax_5 = New System.Windows.Forms.Label
		Me._LabelMin_6 = New System.Windows.Forms.Label
		Me._LabelMax_6 = New System.Windows.Forms.Label
		Me._LabelMin_7 = New System.Windows.Forms.Label
		Me._LabelMax_7 = New System.Windows.Forms.Label
		Me._LabelCVal_1 = New System.Windows.Forms.Label
		Me._LabelCVal_2 = New System.Windows.Forms.Label
		Me._LabelCVal_3 = New System.Windows.Forms.Label
		Me._LabelCVal_4 = New System.Windows.Forms.Label
		Me._LabelCVal_5 = New System.Windows.Forms.Label
		Me._LabelCVal_6 = New System.Windows.Forms.Label
		Me._LabelCVal_7 = New System.Windows.Forms.Label
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button1 = New System.Windows.Forms.Button
		Me.DataGridEscalas = New System.Windows.Forms.DataGridView
		Me.Can = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn
		Me.Eje_izq = New System.Windows.Forms.DataGridViewCheckBoxColumn
		Me.Eje_der = New System.Windows.Forms.DataGridViewCheckBoxColumn
		Me.Min = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Max = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Unidades = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Umbral_bajo = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Umbral_alto = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Escala = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Offset = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ID_canal = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Nombre_estacion = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.FechaCursor = New System.Windows.Forms.Label
		Me.CommonDialogSave = New System.Windows.Forms.SaveFileDialog
		Me.TChart1 = New Steema.TeeChart.TChart
		Me.TabCanales.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.FrameAnteriores.SuspendLayout()
		CType(Me._LineG_7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._LineG_6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._LineG_5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._LineG_4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._LineG_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._LineG_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._LineG_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._LineG_0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage2.SuspendLayout()
		CType(Me.DataGridEscalas, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Tree
		'
		Me.Tree.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Tree.HideSelection = False
		Me.Tree.Location = New System.Drawing.Point(0, -2)
		Me.Tree.Name = "Tree"
		Me.Tree.ShowRootLines = False
		Me.Tree.Size = New System.Drawing.Size(153, 545)
		Me.Tree.TabIndex = 87
		'
		'TabCanales
		'
		Me.TabCanales.Controls.Add(Me.TabPage1)
		Me.TabCanales.Controls.Add(Me.TabPage2)
		Me.TabCanales.Location = New System.Drawing.Point(106, 547)
		Me.TabCanales.Name = "TabCanales"
		Me.TabCanales.SelectedIndex = 0
		Me.TabCanales.Size = New System.Drawing.Size(780, 168)
		Me.TabCanales.TabIndex = 99
		'
		'TabPage1
		'
		Me.TabPage1.BackColor = System.Drawing.Color.Transparent
		Me.TabPage1.Controls.Add(Me.CheckMaxMin7)
		Me.TabPage1.Controls.Add(Me.CheckMaxMin6)
		Me.TabPage1.Controls.Add(Me.CheckMaxMin5)
		Me.TabPage1.Controls.Add(Me.CheckMaxMin4)
		Me.TabPage1.Controls.Add(Me.CheckMaxMin3)
		Me.TabPage1.Controls.Add(Me.CheckMaxMin2)
		Me.TabPage1.Controls.Add(Me._LabelVMin_1)
		Me.TabPage1.Controls.Add(Me._LabelVMin_2)
		Me.TabPage1.Controls.Add(Me._LabelVMin_3)
		Me.TabPage1.Controls.Add(Me._LabelVMin_4)
		Me.TabPage1.Controls.Add(Me._LabelVMin_5)
		Me.TabPage1.Controls.Add(Me._LabelVMin_6)
		Me.TabPage1.Controls.Add(Me._LabelVMin_7)
		Me.TabPage1.Controls.Add(Me._LabelVMax_1)
		Me.TabPage1.Controls.Add(Me._LabelVMax_2)
		Me.TabPage1.Controls.Add(Me._LabelVMax_3)
		Me.TabPage1.Controls.Add(Me._LabelVMax_4)
		Me.TabPage1.Controls.Add(Me._LabelVMax_5)
		Me.TabPage1.Controls.Add(Me._LabelVMax_6)
		Me.TabPage1.Controls.Add(Me._LabelVMax_7)
		Me.TabPage1.Controls.Add(Me.CheckMaxMin1)
		Me.TabPage1.Controls.Add(Me._LabelVMin_0)
		Me.TabPage1.Controls.Add(Me._LabelVMax_0)
		Me.TabPage1.Controls.Add(Me.CheckMaxMin0)
		Me.TabPage1.Controls.Add(Me.ExportBut)
		Me.TabPage1.Controls.Add(Me.ImporBut)
		Me.TabPage1.Controls.Add(Me.FrameAnteriores)
		Me.TabPage1.Controls.Add(Me._LineG_7)
		Me.TabPage1.Controls.Add(Me._LineG_6)
		Me.TabPage1.Controls.Add(Me._LineG_5)
		Me.TabPage1.Controls.Add(Me._LineG_4)
		Me.TabPage1.Controls.Add(Me._LineG_3)
		Me.TabPage1.Controls.Add(Me._LineG_2)
		Me.TabPage1.Controls.Add(Me._LineG_1)
		Me.TabPage1.Controls.Add(Me._LineG_0)
		Me.TabPage1.Controls.Add(Me._LabelLine_0)
		Me.TabPage1.Controls.Add(Me._LabelLine_1)
		Me.TabPage1.Controls.Add(Me._LabelLine_2)
		Me.TabPage1.Controls.Add(Me._LabelLine_3)
		Me.TabPage1.Controls.Add(Me._LabelLine_4)
		Me.TabPage1.Controls.Add(Me._LabelLine_5)
		Me.TabPage1.Controls.Add(Me._LabelLine_6)
		Me.TabPage1.Controls.Add(Me._LabelLine_7)
		Me.TabPage1.Controls.Add(Me._LabelVal_0)
		Me.TabPage1.Controls.Add(Me._LabelVal_1)
		Me.TabPage1.Controls.Add(Me._LabelVal_2)
		Me.TabPage1.Controls.Add(Me._LabelVal_3)
		Me.TabPage1.Controls.Add(Me._LabelVal_4)
		Me.TabPage1.Controls.Add(Me._LabelVal_5)
		Me.TabPage1.Controls.Add(Me._LabelVal_6)
		Me.TabPage1.Controls.Add(Me._LabelVal_7)
		Me.TabPage1.Controls.Add(Me._LabelMin_0)
		Me.TabPage1.Controls.Add(Me._LabelMax_0)
		Me.TabPage1.Controls.Add(Me._LabelCVal_0)
		Me.TabPage1.Controls.Add(Me._LabelMin_1)
		Me.TabPage1.Controls.Add(Me._LabelMax_1)
		Me.TabPage1.Controls.Add(Me._LabelMin_2)
		Me.TabPage1.Controls.Add(Me._LabelMax_2)
		Me.TabPage1.Controls.Add(Me._LabelMin_3)
		Me.TabPage1.Controls.Add(Me._LabelMax_3)
		Me.TabPage1.Controls.Add(Me._LabelMin_4)
		Me.TabPage1.Controls.Add(Me._LabelMax_4)
		Me.TabPage1.Controls.Add(Me._LabelMin_5)
		Me.TabPage1.Controls.Add(Me._LabelMax_5)
		Me.TabPage1.Controls.Add(Me._LabelMin_6)
		Me.TabPage1.Controls.Add(Me._LabelMax_6)
		Me.TabPage1.Controls.Add(Me._LabelMin_7)
		Me.TabPage1.Controls.Add(Me._LabelMax_7)
		Me.TabPage1.Controls.Add(Me._LabelCVal_1)
		Me.TabPage1.Controls.Add(Me._LabelCVal_2)
		Me.TabPage1.Controls.Add(Me._LabelCVal_3)
		Me.TabPage1.Controls.Add(Me._LabelCVal_4)
		Me.TabPage1.Controls.Add(Me._LabelCVal_5)
		Me.TabPage1.Controls.Add(Me._LabelCVal_6)
		Me.TabPage1.Controls.Add(Me._LabelCVal_7)
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(772, 142)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Visualizar"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'CheckMaxMin7
		'
		Me.CheckMaxMin7.AutoSize = True
		Me.CheckMaxMin7.Location = New System.Drawing.Point(683, 36)
		Me.CheckMaxMin7.Name = "CheckMaxMin7"
		Me.CheckMaxMin7.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin7.TabIndex = 168
		Me.CheckMaxMin7.UseVisualStyleBackColor = True
		'
		'CheckMaxMin6
		'
		Me.CheckMaxMin6.AutoSize = True
		Me.CheckMaxMin6.Location = New System.Drawing.Point(587, 37)
		Me.CheckMaxMin6.Name = "CheckMaxMin6"
		Me.CheckMaxMin6.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin6.TabIndex = 166
		Me.CheckMaxMin6.UseVisualStyleBackColor = True
		'
		'CheckMaxMin5
		'
		Me.CheckMaxMin5.AutoSize = True
		Me.CheckMaxMin5.Location = New System.Drawing.Point(491, 37)
		Me.CheckMaxMin5.Name = "CheckMaxMin5"
		Me.CheckMaxMin5.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin5.TabIndex = 164
		Me.CheckMaxMin5.UseVisualStyleBackColor = True
		'
		'CheckMaxMin4
		'
		Me.CheckMaxMin4.AutoSize = True
		Me.CheckMaxMin4.Location = New System.Drawing.Point(395, 37)
		Me.CheckMaxMin4.Name = "CheckMaxMin4"
		Me.CheckMaxMin4.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin4.TabIndex = 162
		Me.CheckMaxMin4.UseVisualStyleBackColor = True
		'
		'CheckMaxMin3
		'
		Me.CheckMaxMin3.AutoSize = True
		Me.CheckMaxMin3.Location = New System.Drawing.Point(299, 37)
		Me.CheckMaxMin3.Name = "CheckMaxMin3"
		Me.CheckMaxMin3.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin3.TabIndex = 160
		Me.CheckMaxMin3.UseVisualStyleBackColor = True
		'
		'CheckMaxMin2
		'
		Me.CheckMaxMin2.AutoSize = True
		Me.CheckMaxMin2.Location = New System.Drawing.Point(203, 37)
		Me.CheckMaxMin2.Name = "CheckMaxMin2"
		Me.CheckMaxMin2.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin2.TabIndex = 158
		Me.CheckMaxMin2.UseVisualStyleBackColor = True
		'
		'_LabelVMin_1
		'
		Me._LabelVMin_1.AutoSize = True
		Me._LabelVMin_1.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_1.Location = New System.Drawing.Point(148, 43)
		Me._LabelVMin_1.Name = "_LabelVMin_1"
		Me._LabelVMin_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_1.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_1.TabIndex = 101
		Me._LabelVMin_1.Text = "0"
		'
		'_LabelVMin_2
		'
		Me._LabelVMin_2.AutoSize = True
		Me._LabelVMin_2.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_2.Location = New System.Drawing.Point(244, 43)
		Me._LabelVMin_2.Name = "_LabelVMin_2"
		Me._LabelVMin_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_2.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_2.TabIndex = 100
		Me._LabelVMin_2.Text = "0"
		'
		'_LabelVMin_3
		'
		Me._LabelVMin_3.AutoSize = True
		Me._LabelVMin_3.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_3.Location = New System.Drawing.Point(340, 43)
		Me._LabelVMin_3.Name = "_LabelVMin_3"
		Me._LabelVMin_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_3.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_3.TabIndex = 99
		Me._LabelVMin_3.Text = "0"
		'
		'_LabelVMin_4
		'
		Me._LabelVMin_4.AutoSize = True
		Me._LabelVMin_4.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_4.Location = New System.Drawing.Point(436, 43)
		Me._LabelVMin_4.Name = "_LabelVMin_4"
		Me._LabelVMin_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_4.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_4.TabIndex = 98
		Me._LabelVMin_4.Text = "0"
		'
		'_LabelVMin_5
		'
		Me._LabelVMin_5.AutoSize = True
		Me._LabelVMin_5.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_5.Location = New System.Drawing.Point(532, 43)
		Me._LabelVMin_5.Name = "_LabelVMin_5"
		Me._LabelVMin_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_5.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_5.TabIndex = 97
		Me._LabelVMin_5.Text = "0"
		'
		'_LabelVMin_6
		'
		Me._LabelVMin_6.AutoSize = True
		Me._LabelVMin_6.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_6.Location = New System.Drawing.Point(628, 43)
		Me._LabelVMin_6.Name = "_LabelVMin_6"
		Me._LabelVMin_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_6.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_6.TabIndex = 96
		Me._LabelVMin_6.Text = "0"
		'
		'_LabelVMin_7
		'
		Me._LabelVMin_7.AutoSize = True
		Me._LabelVMin_7.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_7.Location = New System.Drawing.Point(724, 43)
		Me._LabelVMin_7.Name = "_LabelVMin_7"
		Me._LabelVMin_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_7.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_7.TabIndex = 95
		Me._LabelVMin_7.Text = "0"
		'
		'_LabelVMax_1
		'
		Me._LabelVMax_1.AutoSize = True
		Me._LabelVMax_1.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_1.Location = New System.Drawing.Point(148, 30)
		Me._LabelVMax_1.Name = "_LabelVMax_1"
		Me._LabelVMax_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_1.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_1.TabIndex = 93
		Me._LabelVMax_1.Text = "0"
		'
		'_LabelVMax_2
		'
		Me._LabelVMax_2.AutoSize = True
		Me._LabelVMax_2.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_2.Location = New System.Drawing.Point(244, 30)
		Me._LabelVMax_2.Name = "_LabelVMax_2"
		Me._LabelVMax_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_2.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_2.TabIndex = 92
		Me._LabelVMax_2.Text = "0"
		'
		'_LabelVMax_3
		'
		Me._LabelVMax_3.AutoSize = True
		Me._LabelVMax_3.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_3.Location = New System.Drawing.Point(340, 30)
		Me._LabelVMax_3.Name = "_LabelVMax_3"
		Me._LabelVMax_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_3.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_3.TabIndex = 91
		Me._LabelVMax_3.Text = "0"
		'
		'_LabelVMax_4
		'
		Me._LabelVMax_4.AutoSize = True
		Me._LabelVMax_4.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_4.Location = New System.Drawing.Point(436, 30)
		Me._LabelVMax_4.Name = "_LabelVMax_4"
		Me._LabelVMax_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_4.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_4.TabIndex = 90
		Me._LabelVMax_4.Text = "0"
		'
		'_LabelVMax_5
		'
		Me._LabelVMax_5.AutoSize = True
		Me._LabelVMax_5.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_5.Location = New System.Drawing.Point(532, 30)
		Me._LabelVMax_5.Name = "_LabelVMax_5"
		Me._LabelVMax_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_5.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_5.TabIndex = 89
		Me._LabelVMax_5.Text = "0"
		'
		'_LabelVMax_6
		'
		Me._LabelVMax_6.AutoSize = True
		Me._LabelVMax_6.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_6.Location = New System.Drawing.Point(628, 30)
		Me._LabelVMax_6.Name = "_LabelVMax_6"
		Me._LabelVMax_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_6.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_6.TabIndex = 88
		Me._LabelVMax_6.Text = "0"
		'
		'_LabelVMax_7
		'
		Me._LabelVMax_7.AutoSize = True
		Me._LabelVMax_7.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_7.Location = New System.Drawing.Point(724, 30)
		Me._LabelVMax_7.Name = "_LabelVMax_7"
		Me._LabelVMax_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_7.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_7.TabIndex = 87
		Me._LabelVMax_7.Text = "0"
		'
		'CheckMaxMin1
		'
		Me.CheckMaxMin1.AutoSize = True
		Me.CheckMaxMin1.Location = New System.Drawing.Point(107, 37)
		Me.CheckMaxMin1.Name = "CheckMaxMin1"
		Me.CheckMaxMin1.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin1.TabIndex = 156
		Me.CheckMaxMin1.UseVisualStyleBackColor = True
		'
		'_LabelVMin_0
		'
		Me._LabelVMin_0.AutoSize = True
		Me._LabelVMin_0.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMin_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMin_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMin_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMin_0.Location = New System.Drawing.Point(52, 43)
		Me._LabelVMin_0.Name = "_LabelVMin_0"
		Me._LabelVMin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMin_0.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMin_0.TabIndex = 102
		Me._LabelVMin_0.Text = "0"
		'
		'_LabelVMax_0
		'
		Me._LabelVMax_0.AutoSize = True
		Me._LabelVMax_0.BackColor = System.Drawing.Color.Transparent
		Me._LabelVMax_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVMax_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVMax_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVMax_0.Location = New System.Drawing.Point(52, 30)
		Me._LabelVMax_0.Name = "_LabelVMax_0"
		Me._LabelVMax_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVMax_0.Size = New System.Drawing.Size(14, 13)
		Me._LabelVMax_0.TabIndex = 94
		Me._LabelVMax_0.Text = "0"
		'
		'CheckMaxMin0
		'
		Me.CheckMaxMin0.AutoSize = True
		Me.CheckMaxMin0.Location = New System.Drawing.Point(11, 37)
		Me.CheckMaxMin0.Name = "CheckMaxMin0"
		Me.CheckMaxMin0.Size = New System.Drawing.Size(15, 14)
		Me.CheckMaxMin0.TabIndex = 101
		Me.CheckMaxMin0.UseVisualStyleBackColor = True
		'
		'ExportBut
		'
		Me.ExportBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExportBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExportBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ExportBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExportBut.Image = CType(resources.GetObject("ExportBut.Image"), System.Drawing.Image)
		Me.ExportBut.Location = New System.Drawing.Point(92, 73)
		Me.ExportBut.Name = "ExportBut"
		Me.ExportBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExportBut.Size = New System.Drawing.Size(81, 62)
		Me.ExportBut.TabIndex = 154
		Me.ExportBut.Text = "Exportar"
		Me.ExportBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.ExportBut.UseVisualStyleBackColor = False
		'
		'ImporBut
		'
		Me.ImporBut.BackColor = System.Drawing.SystemColors.Control
		Me.ImporBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImporBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ImporBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ImporBut.Image = CType(resources.GetObject("ImporBut.Image"), System.Drawing.Image)
		Me.ImporBut.Location = New System.Drawing.Point(5, 73)
		Me.ImporBut.Name = "ImporBut"
		Me.ImporBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ImporBut.Size = New System.Drawing.Size(81, 62)
		Me.ImporBut.TabIndex = 153
		Me.ImporBut.Text = "Importar de CSV"
		Me.ImporBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.ImporBut.UseVisualStyleBackColor = False
		'
		'FrameAnteriores
		'
		Me.FrameAnteriores.BackColor = System.Drawing.Color.Transparent
		Me.FrameAnteriores.Controls.Add(Me.ToTime)
		Me.FrameAnteriores.Controls.Add(Me.FromTime)
		Me.FrameAnteriores.Controls.Add(Me.ToDate)
		Me.FrameAnteriores.Controls.Add(Me.FromDate)
		Me.FrameAnteriores.Controls.Add(Me.ComboDesde)
		Me.FrameAnteriores.Controls.Add(Me.ComboCanales)
		Me.FrameAnteriores.Controls.Add(Me.MostrarBut)
		Me.FrameAnteriores.Controls.Add(Me.LabelDesde)
		Me.FrameAnteriores.Controls.Add(Me.LabelDesdePeriodo)
		Me.FrameAnteriores.Controls.Add(Me.Label_a)
		Me.FrameAnteriores.Controls.Add(Me.LabelCanales)
		Me.FrameAnteriores.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FrameAnteriores.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrameAnteriores.Location = New System.Drawing.Point(187, 63)
		Me.FrameAnteriores.Name = "FrameAnteriores"
		Me.FrameAnteriores.Padding = New System.Windows.Forms.Padding(0)
		Me.FrameAnteriores.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrameAnteriores.Size = New System.Drawing.Size(569, 73)
		Me.FrameAnteriores.TabIndex = 151
		Me.FrameAnteriores.TabStop = False
		Me.FrameAnteriores.Text = "Registros almacenados"
		'
		'ToTime
		'
		Me.ToTime.CalendarTitleBackColor = System.Drawing.SystemColors.Control
		Me.ToTime.CalendarTitleForeColor = System.Drawing.SystemColors.ControlText
		Me.ToTime.Checked = False
		Me.ToTime.CustomFormat = "hh:mm:ss"
		Me.ToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.ToTime.Location = New System.Drawing.Point(266, 42)
		Me.ToTime.Name = "ToTime"
		Me.ToTime.ShowUpDown = True
		Me.ToTime.Size = New System.Drawing.Size(89, 21)
		Me.ToTime.TabIndex = 25
		Me.ToTime.Value = New Date(2008, 10, 4, 0, 0, 0, 0)
		'
		'FromTime
		'
		Me.FromTime.CalendarTitleBackColor = System.Drawing.SystemColors.Control
		Me.FromTime.CalendarTitleForeColor = System.Drawing.SystemColors.ControlText
		Me.FromTime.Checked = False
		Me.FromTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.FromTime.CustomFormat = "hh:mm:ss"
		Me.FromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.FromTime.Location = New System.Drawing.Point(158, 42)
		Me.FromTime.Name = "FromTime"
		Me.FromTime.ShowUpDown = True
		Me.FromTime.Size = New System.Drawing.Size(89, 21)
		Me.FromTime.TabIndex = 24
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
		Me.ToDate.Location = New System.Drawing.Point(266, 20)
		Me.ToDate.Name = "ToDate"
		Me.ToDate.Size = New System.Drawing.Size(89, 21)
		Me.ToDate.TabIndex = 23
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
		Me.FromDate.Location = New System.Drawing.Point(158, 20)
		Me.FromDate.Name = "FromDate"
		Me.FromDate.Size = New System.Drawing.Size(89, 21)
		Me.FromDate.TabIndex = 22
		'
		'ComboDesde
		'
		Me.ComboDesde.BackColor = System.Drawing.SystemColors.Window
		Me.ComboDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.ComboDesde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboDesde.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ComboDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ComboDesde.Location = New System.Drawing.Point(10, 32)
		Me.ComboDesde.Name = "ComboDesde"
		Me.ComboDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ComboDesde.Size = New System.Drawing.Size(96, 21)
		Me.ComboDesde.TabIndex = 4
		'
		'ComboCanales
		'
		Me.ComboCanales.BackColor = System.Drawing.SystemColors.Window
		Me.ComboCanales.Cursor = System.Windows.Forms.Cursors.Default
		Me.ComboCanales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ComboCanales.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ComboCanales.Location = New System.Drawing.Point(368, 32)
		Me.ComboCanales.Name = "ComboCanales"
		Me.ComboCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ComboCanales.Size = New System.Drawing.Size(113, 21)
		Me.ComboCanales.TabIndex = 2
		'
		'MostrarBut
		'
		Me.MostrarBut.BackColor = System.Drawing.SystemColors.Control
		Me.MostrarBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.MostrarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MostrarBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MostrarBut.Image = CType(resources.GetObject("MostrarBut.Image"), System.Drawing.Image)
		Me.MostrarBut.Location = New System.Drawing.Point(488, 14)
		Me.MostrarBut.Name = "MostrarBut"
		Me.MostrarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MostrarBut.Size = New System.Drawing.Size(73, 54)
		Me.MostrarBut.TabIndex = 3
		Me.MostrarBut.Text = "Mostrar"
		Me.MostrarBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.MostrarBut.UseVisualStyleBackColor = False
		'
		'LabelDesde
		'
		Me.LabelDesde.AutoSize = True
		Me.LabelDesde.BackColor = System.Drawing.Color.Transparent
		Me.LabelDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelDesde.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelDesde.Location = New System.Drawing.Point(13, 16)
		Me.LabelDesde.Name = "LabelDesde"
		Me.LabelDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelDesde.Size = New System.Drawing.Size(93, 13)
		Me.LabelDesde.TabIndex = 12
		Me.LabelDesde.Text = "Mostrar desde:"
		'
		'LabelDesdePeriodo
		'
		Me.LabelDesdePeriodo.AutoSize = True
		Me.LabelDesdePeriodo.BackColor = System.Drawing.Color.Transparent
		Me.LabelDesdePeriodo.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelDesdePeriodo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelDesdePeriodo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelDesdePeriodo.Location = New System.Drawing.Point(113, 32)
		Me.LabelDesdePeriodo.Name = "LabelDesdePeriodo"
		Me.LabelDesdePeriodo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelDesdePeriodo.Size = New System.Drawing.Size(43, 13)
		Me.LabelDesdePeriodo.TabIndex = 11
		Me.LabelDesdePeriodo.Text = "Desde"
		Me.LabelDesdePeriodo.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label_a
		'
		Me.Label_a.AutoSize = True
		Me.Label_a.BackColor = System.Drawing.Color.Transparent
		Me.Label_a.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_a.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_a.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_a.Location = New System.Drawing.Point(250, 32)
		Me.Label_a.Name = "Label_a"
		Me.Label_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_a.Size = New System.Drawing.Size(14, 13)
		Me.Label_a.TabIndex = 10
		Me.Label_a.Text = "a"
		Me.Label_a.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LabelCanales
		'
		Me.LabelCanales.AutoSize = True
		Me.LabelCanales.BackColor = System.Drawing.Color.Transparent
		Me.LabelCanales.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelCanales.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelCanales.Location = New System.Drawing.Point(371, 16)
		Me.LabelCanales.Name = "LabelCanales"
		Me.LabelCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelCanales.Size = New System.Drawing.Size(79, 13)
		Me.LabelCanales.TabIndex = 9
		Me.LabelCanales.Text = "Ver canales:"
		'
		'_LineG_7
		'
		Me._LineG_7.BackColor = System.Drawing.Color.Gray
		Me._LineG_7.Location = New System.Drawing.Point(683, 17)
		Me._LineG_7.Name = "_LineG_7"
		Me._LineG_7.Size = New System.Drawing.Size(5, 18)
		Me._LineG_7.TabIndex = 150
		Me._LineG_7.TabStop = False
		'
		'_LineG_6
		'
		Me._LineG_6.BackColor = System.Drawing.Color.MediumVioletRed
		Me._LineG_6.Location = New System.Drawing.Point(587, 18)
		Me._LineG_6.Name = "_LineG_6"
		Me._LineG_6.Size = New System.Drawing.Size(5, 18)
		Me._LineG_6.TabIndex = 149
		Me._LineG_6.TabStop = False
		'
		'_LineG_5
		'
		Me._LineG_5.BackColor = System.Drawing.Color.Blue
		Me._LineG_5.Location = New System.Drawing.Point(491, 18)
		Me._LineG_5.Name = "_LineG_5"
		Me._LineG_5.Size = New System.Drawing.Size(5, 18)
		Me._LineG_5.TabIndex = 148
		Me._LineG_5.TabStop = False
		'
		'_LineG_4
		'
		Me._LineG_4.BackColor = System.Drawing.Color.DarkGreen
		Me._LineG_4.Location = New System.Drawing.Point(395, 18)
		Me._LineG_4.Name = "_LineG_4"
		Me._LineG_4.Size = New System.Drawing.Size(5, 18)
		Me._LineG_4.TabIndex = 147
		Me._LineG_4.TabStop = False
		'
		'_LineG_3
		'
		Me._LineG_3.BackColor = System.Drawing.Color.DarkOrange
		Me._LineG_3.Location = New System.Drawing.Point(299, 18)
		Me._LineG_3.Name = "_LineG_3"
		Me._LineG_3.Size = New System.Drawing.Size(5, 18)
		Me._LineG_3.TabIndex = 146
		Me._LineG_3.TabStop = False
		'
		'_LineG_2
		'
		Me._LineG_2.BackColor = System.Drawing.Color.Red
		Me._LineG_2.Location = New System.Drawing.Point(203, 18)
		Me._LineG_2.Name = "_LineG_2"
		Me._LineG_2.Size = New System.Drawing.Size(5, 18)
		Me._LineG_2.TabIndex = 145
		Me._LineG_2.TabStop = False
		'
		'_LineG_1
		'
		Me._LineG_1.BackColor = System.Drawing.Color.LimeGreen
		Me._LineG_1.Location = New System.Drawing.Point(107, 18)
		Me._LineG_1.Name = "_LineG_1"
		Me._LineG_1.Size = New System.Drawing.Size(5, 18)
		Me._LineG_1.TabIndex = 144
		Me._LineG_1.TabStop = False
		'
		'_LineG_0
		'
		Me._LineG_0.BackColor = System.Drawing.Color.Black
		Me._LineG_0.Location = New System.Drawing.Point(11, 18)
		Me._LineG_0.Name = "_LineG_0"
		Me._LineG_0.Size = New System.Drawing.Size(5, 18)
		Me._LineG_0.TabIndex = 143
		Me._LineG_0.TabStop = False
		'
		'_LabelLine_0
		'
		Me._LabelLine_0.AutoSize = True
		Me._LabelLine_0.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_0.Location = New System.Drawing.Point(8, 3)
		Me._LabelLine_0.Name = "_LabelLine_0"
		Me._LabelLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_0.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_0.TabIndex = 142
		Me._LabelLine_0.Text = "Canal"
		'
		'_LabelLine_1
		'
		Me._LabelLine_1.AutoSize = True
		Me._LabelLine_1.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_1.Location = New System.Drawing.Point(104, 3)
		Me._LabelLine_1.Name = "_LabelLine_1"
		Me._LabelLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_1.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_1.TabIndex = 141
		Me._LabelLine_1.Text = "Canal"
		'
		'_LabelLine_2
		'
		Me._LabelLine_2.AutoSize = True
		Me._LabelLine_2.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_2.Location = New System.Drawing.Point(200, 3)
		Me._LabelLine_2.Name = "_LabelLine_2"
		Me._LabelLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_2.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_2.TabIndex = 140
		Me._LabelLine_2.Tag = ""
		Me._LabelLine_2.Text = "Canal"
		'
		'_LabelLine_3
		'
		Me._LabelLine_3.AutoSize = True
		Me._LabelLine_3.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_3.Location = New System.Drawing.Point(296, 3)
		Me._LabelLine_3.Name = "_LabelLine_3"
		Me._LabelLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_3.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_3.TabIndex = 139
		Me._LabelLine_3.Text = "Canal"
		'
		'_LabelLine_4
		'
		Me._LabelLine_4.AutoSize = True
		Me._LabelLine_4.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_4.Location = New System.Drawing.Point(392, 3)
		Me._LabelLine_4.Name = "_LabelLine_4"
		Me._LabelLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_4.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_4.TabIndex = 138
		Me._LabelLine_4.Text = "Canal"
		'
		'_LabelLine_5
		'
		Me._LabelLine_5.AutoSize = True
		Me._LabelLine_5.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_5.Location = New System.Drawing.Point(488, 3)
		Me._LabelLine_5.Name = "_LabelLine_5"
		Me._LabelLine_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_5.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_5.TabIndex = 137
		Me._LabelLine_5.Text = "Canal"
		'
		'_LabelLine_6
		'
		Me._LabelLine_6.AutoSize = True
		Me._LabelLine_6.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_6.Location = New System.Drawing.Point(584, 3)
		Me._LabelLine_6.Name = "_LabelLine_6"
		Me._LabelLine_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_6.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_6.TabIndex = 136
		Me._LabelLine_6.Text = "Canal"
		'
		'_LabelLine_7
		'
		Me._LabelLine_7.AutoSize = True
		Me._LabelLine_7.BackColor = System.Drawing.Color.Transparent
		Me._LabelLine_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelLine_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelLine_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelLine_7.Location = New System.Drawing.Point(680, 3)
		Me._LabelLine_7.Name = "_LabelLine_7"
		Me._LabelLine_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelLine_7.Size = New System.Drawing.Size(40, 13)
		Me._LabelLine_7.TabIndex = 135
		Me._LabelLine_7.Text = "Canal"
		'
		'_LabelVal_0
		'
		Me._LabelVal_0.AutoSize = True
		Me._LabelVal_0.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_0.Location = New System.Drawing.Point(52, 16)
		Me._LabelVal_0.Name = "_LabelVal_0"
		Me._LabelVal_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_0.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_0.TabIndex = 134
		Me._LabelVal_0.Text = "0"
		'
		'_LabelVal_1
		'
		Me._LabelVal_1.AutoSize = True
		Me._LabelVal_1.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_1.Location = New System.Drawing.Point(148, 16)
		Me._LabelVal_1.Name = "_LabelVal_1"
		Me._LabelVal_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_1.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_1.TabIndex = 133
		Me._LabelVal_1.Text = "0"
		'
		'_LabelVal_2
		'
		Me._LabelVal_2.AutoSize = True
		Me._LabelVal_2.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_2.Location = New System.Drawing.Point(244, 16)
		Me._LabelVal_2.Name = "_LabelVal_2"
		Me._LabelVal_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_2.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_2.TabIndex = 132
		Me._LabelVal_2.Text = "0"
		'
		'_LabelVal_3
		'
		Me._LabelVal_3.AutoSize = True
		Me._LabelVal_3.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_3.Location = New System.Drawing.Point(340, 16)
		Me._LabelVal_3.Name = "_LabelVal_3"
		Me._LabelVal_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_3.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_3.TabIndex = 131
		Me._LabelVal_3.Text = "0"
		'
		'_LabelVal_4
		'
		Me._LabelVal_4.AutoSize = True
		Me._LabelVal_4.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_4.Location = New System.Drawing.Point(436, 16)
		Me._LabelVal_4.Name = "_LabelVal_4"
		Me._LabelVal_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_4.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_4.TabIndex = 130
		Me._LabelVal_4.Text = "0"
		'
		'_LabelVal_5
		'
		Me._LabelVal_5.AutoSize = True
		Me._LabelVal_5.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_5.Location = New System.Drawing.Point(532, 16)
		Me._LabelVal_5.Name = "_LabelVal_5"
		Me._LabelVal_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_5.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_5.TabIndex = 129
		Me._LabelVal_5.Text = "0"
		'
		'_LabelVal_6
		'
		Me._LabelVal_6.AutoSize = True
		Me._LabelVal_6.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_6.Location = New System.Drawing.Point(628, 16)
		Me._LabelVal_6.Name = "_LabelVal_6"
		Me._LabelVal_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_6.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_6.TabIndex = 128
		Me._LabelVal_6.Text = "0"
		'
		'_LabelVal_7
		'
		Me._LabelVal_7.AutoSize = True
		Me._LabelVal_7.BackColor = System.Drawing.Color.Transparent
		Me._LabelVal_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelVal_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelVal_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelVal_7.Location = New System.Drawing.Point(724, 16)
		Me._LabelVal_7.Name = "_LabelVal_7"
		Me._LabelVal_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelVal_7.Size = New System.Drawing.Size(14, 13)
		Me._LabelVal_7.TabIndex = 127
		Me._LabelVal_7.Text = "0"
		'
		'_LabelMin_0
		'
		Me._LabelMin_0.AutoSize = True
		Me._LabelMin_0.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_0.Location = New System.Drawing.Point(23, 43)
		Me._LabelMin_0.Name = "_LabelMin_0"
		Me._LabelMin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_0.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_0.TabIndex = 126
		Me._LabelMin_0.Text = "Min:"
		'
		'_LabelMax_0
		'
		Me._LabelMax_0.AutoSize = True
		Me._LabelMax_0.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_0.Location = New System.Drawing.Point(23, 30)
		Me._LabelMax_0.Name = "_LabelMax_0"
		Me._LabelMax_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_0.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_0.TabIndex = 125
		Me._LabelMax_0.Text = "Max:"
		'
		'_LabelCVal_0
		'
		Me._LabelCVal_0.AutoSize = True
		Me._LabelCVal_0.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_0.Location = New System.Drawing.Point(15, 16)
		Me._LabelCVal_0.Name = "_LabelCVal_0"
		Me._LabelCVal_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_0.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_0.TabIndex = 124
		Me._LabelCVal_0.Text = "Valor:"
		'
		'_LabelMin_1
		'
		Me._LabelMin_1.AutoSize = True
		Me._LabelMin_1.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_1.Location = New System.Drawing.Point(119, 43)
		Me._LabelMin_1.Name = "_LabelMin_1"
		Me._LabelMin_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_1.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_1.TabIndex = 123
		Me._LabelMin_1.Text = "Min:"
		'
		'_LabelMax_1
		'
		Me._LabelMax_1.AutoSize = True
		Me._LabelMax_1.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_1.Location = New System.Drawing.Point(119, 30)
		Me._LabelMax_1.Name = "_LabelMax_1"
		Me._LabelMax_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_1.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_1.TabIndex = 122
		Me._LabelMax_1.Text = "Max:"
		'
		'_LabelMin_2
		'
		Me._LabelMin_2.AutoSize = True
		Me._LabelMin_2.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_2.Location = New System.Drawing.Point(215, 43)
		Me._LabelMin_2.Name = "_LabelMin_2"
		Me._LabelMin_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_2.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_2.TabIndex = 121
		Me._LabelMin_2.Text = "Min:"
		'
		'_LabelMax_2
		'
		Me._LabelMax_2.AutoSize = True
		Me._LabelMax_2.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_2.Location = New System.Drawing.Point(215, 30)
		Me._LabelMax_2.Name = "_LabelMax_2"
		Me._LabelMax_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_2.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_2.TabIndex = 120
		Me._LabelMax_2.Text = "Max:"
		'
		'_LabelMin_3
		'
		Me._LabelMin_3.AutoSize = True
		Me._LabelMin_3.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_3.Location = New System.Drawing.Point(311, 43)
		Me._LabelMin_3.Name = "_LabelMin_3"
		Me._LabelMin_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_3.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_3.TabIndex = 119
		Me._LabelMin_3.Text = "Min:"
		'
		'_LabelMax_3
		'
		Me._LabelMax_3.AutoSize = True
		Me._LabelMax_3.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_3.Location = New System.Drawing.Point(311, 30)
		Me._LabelMax_3.Name = "_LabelMax_3"
		Me._LabelMax_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_3.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_3.TabIndex = 118
		Me._LabelMax_3.Text = "Max:"
		'
		'_LabelMin_4
		'
		Me._LabelMin_4.AutoSize = True
		Me._LabelMin_4.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_4.Location = New System.Drawing.Point(407, 43)
		Me._LabelMin_4.Name = "_LabelMin_4"
		Me._LabelMin_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_4.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_4.TabIndex = 117
		Me._LabelMin_4.Text = "Min:"
		'
		'_LabelMax_4
		'
		Me._LabelMax_4.AutoSize = True
		Me._LabelMax_4.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_4.Location = New System.Drawing.Point(407, 30)
		Me._LabelMax_4.Name = "_LabelMax_4"
		Me._LabelMax_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_4.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_4.TabIndex = 116
		Me._LabelMax_4.Text = "Max:"
		'
		'_LabelMin_5
		'
		Me._LabelMin_5.AutoSize = True
		Me._LabelMin_5.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_5.Location = New System.Drawing.Point(503, 43)
		Me._LabelMin_5.Name = "_LabelMin_5"
		Me._LabelMin_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_5.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_5.TabIndex = 115
		Me._LabelMin_5.Text = "Min:"
		'
		'_LabelMax_5
		'
		Me._LabelMax_5.AutoSize = True
		Me._LabelMax_5.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_5.Location = New System.Drawing.Point(503, 30)
		Me._LabelMax_5.Name = "_LabelMax_5"
		Me._LabelMax_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_5.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_5.TabIndex = 114
		Me._LabelMax_5.Text = "Max:"
		'
		'_LabelMin_6
		'
		Me._LabelMin_6.AutoSize = True
		Me._LabelMin_6.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_6.Location = New System.Drawing.Point(599, 43)
		Me._LabelMin_6.Name = "_LabelMin_6"
		Me._LabelMin_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_6.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_6.TabIndex = 113
		Me._LabelMin_6.Text = "Min:"
		'
		'_LabelMax_6
		'
		Me._LabelMax_6.AutoSize = True
		Me._LabelMax_6.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_6.Location = New System.Drawing.Point(599, 30)
		Me._LabelMax_6.Name = "_LabelMax_6"
		Me._LabelMax_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_6.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_6.TabIndex = 112
		Me._LabelMax_6.Text = "Max:"
		'
		'_LabelMin_7
		'
		Me._LabelMin_7.AutoSize = True
		Me._LabelMin_7.BackColor = System.Drawing.Color.Transparent
		Me._LabelMin_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMin_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMin_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMin_7.Location = New System.Drawing.Point(695, 43)
		Me._LabelMin_7.Name = "_LabelMin_7"
		Me._LabelMin_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMin_7.Size = New System.Drawing.Size(31, 13)
		Me._LabelMin_7.TabIndex = 111
		Me._LabelMin_7.Text = "Min:"
		'
		'_LabelMax_7
		'
		Me._LabelMax_7.AutoSize = True
		Me._LabelMax_7.BackColor = System.Drawing.Color.Transparent
		Me._LabelMax_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelMax_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelMax_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelMax_7.Location = New System.Drawing.Point(695, 30)
		Me._LabelMax_7.Name = "_LabelMax_7"
		Me._LabelMax_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelMax_7.Size = New System.Drawing.Size(35, 13)
		Me._LabelMax_7.TabIndex = 110
		Me._LabelMax_7.Text = "Max:"
		'
		'_LabelCVal_1
		'
		Me._LabelCVal_1.AutoSize = True
		Me._LabelCVal_1.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_1.Location = New System.Drawing.Point(111, 16)
		Me._LabelCVal_1.Name = "_LabelCVal_1"
		Me._LabelCVal_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_1.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_1.TabIndex = 109
		Me._LabelCVal_1.Text = "Valor:"
		'
		'_LabelCVal_2
		'
		Me._LabelCVal_2.AutoSize = True
		Me._LabelCVal_2.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_2.Location = New System.Drawing.Point(207, 16)
		Me._LabelCVal_2.Name = "_LabelCVal_2"
		Me._LabelCVal_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_2.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_2.TabIndex = 108
		Me._LabelCVal_2.Text = "Valor:"
		'
		'_LabelCVal_3
		'
		Me._LabelCVal_3.AutoSize = True
		Me._LabelCVal_3.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_3.Location = New System.Drawing.Point(303, 16)
		Me._LabelCVal_3.Name = "_LabelCVal_3"
		Me._LabelCVal_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_3.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_3.TabIndex = 107
		Me._LabelCVal_3.Text = "Valor:"
		'
		'_LabelCVal_4
		'
		Me._LabelCVal_4.AutoSize = True
		Me._LabelCVal_4.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_4.Location = New System.Drawing.Point(399, 16)
		Me._LabelCVal_4.Name = "_LabelCVal_4"
		Me._LabelCVal_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_4.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_4.TabIndex = 106
		Me._LabelCVal_4.Text = "Valor:"
		'
		'_LabelCVal_5
		'
		Me._LabelCVal_5.AutoSize = True
		Me._LabelCVal_5.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_5.Location = New System.Drawing.Point(495, 16)
		Me._LabelCVal_5.Name = "_LabelCVal_5"
		Me._LabelCVal_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_5.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_5.TabIndex = 105
		Me._LabelCVal_5.Text = "Valor:"
		'
		'_LabelCVal_6
		'
		Me._LabelCVal_6.AutoSize = True
		Me._LabelCVal_6.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_6.Location = New System.Drawing.Point(591, 16)
		Me._LabelCVal_6.Name = "_LabelCVal_6"
		Me._LabelCVal_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_6.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_6.TabIndex = 104
		Me._LabelCVal_6.Text = "Valor:"
		'
		'_LabelCVal_7
		'
		Me._LabelCVal_7.AutoSize = True
		Me._LabelCVal_7.BackColor = System.Drawing.Color.Transparent
		Me._LabelCVal_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelCVal_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabelCVal_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LabelCVal_7.Location = New System.Drawing.Point(687, 16)
		Me._LabelCVal_7.Name = "_LabelCVal_7"
		Me._LabelCVal_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelCVal_7.Size = New System.Drawing.Size(42, 13)
		Me._LabelCVal_7.TabIndex = 103
		Me._LabelCVal_7.Text = "Valor:"
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.Button2)
		Me.TabPage2.Controls.Add(Me.Button1)
		Me.TabPage2.Controls.Add(Me.DataGridEscalas)
		Me.TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(772, 142)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Configurar"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'Button2
		'
		Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
		Me.Button2.Location = New System.Drawing.Point(693, 66)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(73, 69)
		Me.Button2.TabIndex = 5
		Me.Button2.Text = "Añadir canal ajeno"
		Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.Button2.UseVisualStyleBackColor = True
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
		Me.Button1.Location = New System.Drawing.Point(693, 6)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(73, 54)
		Me.Button1.TabIndex = 4
		Me.Button1.Text = "Aplicar"
		Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.Button1.UseVisualStyleBackColor = False
		'
		'DataGridEscalas
		'
		Me.DataGridEscalas.AllowUserToAddRows = False
		Me.DataGridEscalas.AllowUserToDeleteRows = False
		Me.DataGridEscalas.AllowUserToResizeColumns = False
		Me.DataGridEscalas.AllowUserToResizeRows = False
		Me.DataGridEscalas.BackgroundColor = System.Drawing.Color.White
		Me.DataGridEscalas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.DataGridEscalas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Can, Me.Sel, Me.Eje_izq, Me.Eje_der, Me.Min, Me.Max, Me.Unidades, Me.Umbral_bajo, Me.Umbral_alto, Me.Escala, Me.Offset, Me.ID_canal, Me.Nombre_estacion})
		Me.DataGridEscalas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
		Me.DataGridEscalas.Location = New System.Drawing.Point(3, 6)
		Me.DataGridEscalas.MultiSelect = False
		Me.DataGridEscalas.Name = "DataGridEscalas"
		Me.DataGridEscalas.RowHeadersVisible = False
		Me.DataGridEscalas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.DataGridEscalas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.DataGridEscalas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.DataGridEscalas.Size = New System.Drawing.Size(686, 129)
		Me.DataGridEscalas.TabIndex = 0
		'
		'Can
		'
		DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
		Me.Can.DefaultCellStyle = DataGridViewCellStyle3
		Me.Can.Frozen = True
		Me.Can.HeaderText = "Canal"
		Me.Can.Name = "Can"
		Me.Can.ReadOnly = True
		Me.Can.Width = 168
		'
		'Sel
		'
		DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle13.NullValue = False
		DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Transparent
		Me.Sel.DefaultCellStyle = DataGridViewCellStyle13
		Me.Sel.Frozen = True
		Me.Sel.HeaderText = "Ver"
		Me.Sel.Name = "Sel"
		Me.Sel.Width = 28
		'
		'Eje_izq
		'
		DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle8.NullValue = False
		DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Transparent
		Me.Eje_izq.DefaultCellStyle = DataGridViewCellStyle8
		Me.Eje_izq.Frozen = True
		Me.Eje_izq.HeaderText = "Izq"
		Me.Eje_izq.Name = "Eje_izq"
		Me.Eje_izq.Width = 26
		'
		'Eje_der
		'
		DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle9.NullValue = False
		DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Transparent
		Me.Eje_der.DefaultCellStyle = DataGridViewCellStyle9
		Me.Eje_der.Frozen = True
		Me.Eje_der.HeaderText = "Der"
		Me.Eje_der.Name = "Eje_der"
		Me.Eje_der.Width = 26
		'
		'Min
		'
		Me.Min.Frozen = True
		Me.Min.HeaderText = "Minimo"
		Me.Min.Name = "Min"
		Me.Min.Width = 50
		'
		'Max
		'
		Me.Max.Frozen = True
		Me.Max.HeaderText = "Maximo"
		Me.Max.Name = "Max"
		Me.Max.Width = 50
		'
		'Unidades
		'
		DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
		DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
		DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
		Me.Unidades.DefaultCellStyle = DataGridViewCellStyle10
		Me.Unidades.Frozen = True
		Me.Unidades.HeaderText = "Unidades"
		Me.Unidades.Name = "Unidades"
		Me.Unidades.ReadOnly = True
		Me.Unidades.Width = 60
		'
		'Umbral_bajo
		'
		Me.Umbral_bajo.Frozen = True
		Me.Umbral_bajo.HeaderText = "Umbral bajo"
		Me.Umbral_bajo.Name = "Umbral_bajo"
		Me.Umbral_bajo.Width = 90
		'
		'Umbral_alto
		'
		Me.Umbral_alto.Frozen = True
		Me.Umbral_alto.HeaderText = "Umbral alto"
		Me.Umbral_alto.Name = "Umbral_alto"
		Me.Umbral_alto.Width = 90
		'
		'Escala
		'
		Me.Escala.Frozen = True
		Me.Escala.HeaderText = "Escala"
		Me.Escala.Name = "Escala"
		Me.Escala.Width = 45
		'
		'Offset
		'
		Me.Offset.Frozen = True
		Me.Offset.HeaderText = "Offset"
		Me.Offset.Name = "Offset"
		Me.Offset.Width = 50
		'
		'ID_canal
		'
		Me.ID_canal.Frozen = True
		Me.ID_canal.HeaderText = "ID canal"
		Me.ID_canal.Name = "ID_canal"
		Me.ID_canal.ReadOnly = True
		Me.ID_canal.Visible = False
		'
		'Nombre_estacion
		'
		Me.Nombre_estacion.Frozen = True
		Me.Nombre_estacion.HeaderText = "Nombre estacion"
		Me.Nombre_estacion.Name = "Nombre_estacion"
		Me.Nombre_estacion.ReadOnly = True
		Me.Nombre_estacion.Visible = False
		'
		'FechaCursor
		'
		Me.FechaCursor.AutoSize = True
		Me.FechaCursor.BackColor = System.Drawing.Color.Transparent
		Me.FechaCursor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FechaCursor.ForeColor = System.Drawing.Color.DimGray
		Me.FechaCursor.Location = New System.Drawing.Point(536, 549)
		Me.FechaCursor.Name = "FechaCursor"
		Me.FechaCursor.Size = New System.Drawing.Size(78, 13)
		Me.FechaCursor.TabIndex = 100
		Me.FechaCursor.Text = "FechaCursor"
		'
		'TChart1
		'
		Me.TChart1.Aspect.ZOffset = 0
		Me.TChart1.Cursor = System.Windows.Forms.Cursors.Default
		Me.TChart1.Location = New System.Drawing.Point(154, 0)
		Me.TChart1.Name = "TChart1"
		Me.TChart1.Size = New System.Drawing.Size(839, 545)
		Me.TChart1.TabIndex = 101
		Me.TChart1.Zoom.Pen.Visible = False
		'
		'Graficas
		'
		Me.AcceptButton = Me.MostrarBut
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(992, 716)
		Me.Controls.Add(Me.FechaCursor)
		Me.Controls.Add(Me.TChart1)
		Me.Controls.Add(Me.TabCanales)
		Me.Controls.Add(Me.Tree)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "Graficas"
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
		Me.Text = "Graficas"
		Me.TabCanales.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage1.PerformLayout()
		Me.FrameAnteriores.ResumeLayout(False)
		Me.FrameAnteriores.PerformLayout()
		CType(Me._LineG_7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._LineG_6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._LineG_5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._LineG_4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._LineG_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._LineG_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._LineG_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._LineG_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage2.ResumeLayout(False)
		CType(Me.DataGridEscalas, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
