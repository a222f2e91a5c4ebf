Partial Class General
	Inherits System.Windows.Forms.Form

	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(General))
        Me.TimerHistoricoExpira = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAutoReport = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDescargas = New System.Windows.Forms.Timer(Me.components)
        Me.TimerEstadoComunicaciones = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me._StatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Bar = New System.Windows.Forms.ToolStripProgressBar
        Me.TimerSonido = New System.Windows.Forms.Timer(Me.components)
        Me.ImageListMenu = New System.Windows.Forms.ImageList(Me.components)
        Me.Toolbar = New System.Windows.Forms.ToolStrip
        Me.Barra_DHistor = New System.Windows.Forms.ToolStripButton
        Me.Barra_Graficas = New System.Windows.Forms.ToolStripButton
        Me.Barra_TReal = New System.Windows.Forms.ToolStripButton
        Me.Barra_Maps = New System.Windows.Forms.ToolStripButton
        Me.Barra_Informes = New System.Windows.Forms.ToolStripButton
        Me.Barra_Estaciones = New System.Windows.Forms.ToolStripButton
        Me.Barra_Configuracion = New System.Windows.Forms.ToolStripButton
        Me.Barra_Acerca = New System.Windows.Forms.ToolStripButton
        Me.FrameDescargas = New System.Windows.Forms.GroupBox
        Me.Ampliar_Log_Descargas = New System.Windows.Forms.Button
        Me.TextDescargas = New System.Windows.Forms.RichTextBox
        Me.PararBut = New System.Windows.Forms.Button
        Me.EnviarBut = New System.Windows.Forms.Button
        Me.FrameAlarmas = New System.Windows.Forms.GroupBox
        Me.TextAlarma = New System.Windows.Forms.RichTextBox
        Me.LeidoBut = New System.Windows.Forms.Button
        Me.NoLeidoBut = New System.Windows.Forms.Button
        Me.LabelOld = New System.Windows.Forms.Label
        Me.LabelNew = New System.Windows.Forms.Label
        Me.GridNew = New System.Windows.Forms.DataGridView
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Alarma = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridOld = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BackgroundImportarMDB = New System.ComponentModel.BackgroundWorker
        Me.TimerLog = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundEscribirLog = New System.ComponentModel.BackgroundWorker
        Me.BackgroundCrearInformeAutomatico = New System.ComponentModel.BackgroundWorker
        Me.LedAlarmas = New System.Windows.Forms.PictureBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuBandejaSistema = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AbrirZenrilinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PararReanudarServicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CerrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar.SuspendLayout()
        Me.Toolbar.SuspendLayout()
        Me.FrameDescargas.SuspendLayout()
        Me.FrameAlarmas.SuspendLayout()
        CType(Me.GridNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridOld, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedAlarmas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuBandejaSistema.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerHistoricoExpira
        '
        Me.TimerHistoricoExpira.Enabled = True
        Me.TimerHistoricoExpira.Interval = 60000
        '
        'TimerAutoReport
        '
        Me.TimerAutoReport.Enabled = True
        Me.TimerAutoReport.Interval = 60000
        '
        'TimerDescargas
        '
        Me.TimerDescargas.Enabled = True
        Me.TimerDescargas.Interval = 60000
        '
        'TimerEstadoComunicaciones
        '
        Me.TimerEstadoComunicaciones.Enabled = True
        Me.TimerEstadoComunicaciones.Interval = 500
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar_Panel1, Me._StatusBar_Panel2, Me._StatusBar_Panel3, Me._StatusBar_Panel4, Me.Bar})
        Me.StatusBar.Location = New System.Drawing.Point(0, 696)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(994, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 26
        '
        '_StatusBar_Panel1
        '
        Me._StatusBar_Panel1.AutoSize = False
        Me._StatusBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel1.Name = "_StatusBar_Panel1"
        Me._StatusBar_Panel1.Size = New System.Drawing.Size(96, 22)
        Me._StatusBar_Panel1.Text = "Gsm Ok"
        Me._StatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar_Panel2
        '
        Me._StatusBar_Panel2.AutoSize = False
        Me._StatusBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel2.Name = "_StatusBar_Panel2"
        Me._StatusBar_Panel2.Size = New System.Drawing.Size(96, 22)
        Me._StatusBar_Panel2.Text = "Preparado"
        Me._StatusBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar_Panel3
        '
        Me._StatusBar_Panel3.AutoSize = False
        Me._StatusBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel3.Name = "_StatusBar_Panel3"
        Me._StatusBar_Panel3.Size = New System.Drawing.Size(134, 22)
        Me._StatusBar_Panel3.Text = "Señal excelente"
        Me._StatusBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar_Panel4
        '
        Me._StatusBar_Panel4.AutoSize = False
        Me._StatusBar_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel4.Name = "_StatusBar_Panel4"
        Me._StatusBar_Panel4.Size = New System.Drawing.Size(160, 22)
        Me._StatusBar_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Bar
        '
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(350, 16)
        Me.Bar.Visible = False
        '
        'TimerSonido
        '
        Me.TimerSonido.Interval = 1
        '
        'ImageListMenu
        '
        Me.ImageListMenu.ImageStream = CType(resources.GetObject("ImageListMenu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMenu.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageListMenu.Images.SetKeyName(0, "")
        Me.ImageListMenu.Images.SetKeyName(1, "")
        Me.ImageListMenu.Images.SetKeyName(2, "")
        Me.ImageListMenu.Images.SetKeyName(3, "")
        Me.ImageListMenu.Images.SetKeyName(4, "")
        Me.ImageListMenu.Images.SetKeyName(5, "")
        Me.ImageListMenu.Images.SetKeyName(6, "")
        Me.ImageListMenu.Images.SetKeyName(7, "")
        Me.ImageListMenu.Images.SetKeyName(8, "")
        Me.ImageListMenu.Images.SetKeyName(9, "")
        Me.ImageListMenu.Images.SetKeyName(10, "")
        Me.ImageListMenu.Images.SetKeyName(11, "")
        '
        'Toolbar
        '
        Me.Toolbar.AutoSize = False
        Me.Toolbar.BackgroundImage = CType(resources.GetObject("Toolbar.BackgroundImage"), System.Drawing.Image)
        Me.Toolbar.Font = New System.Drawing.Font("Arial", 9.1!)
        Me.Toolbar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar.ImageList = Me.ImageListMenu
        Me.Toolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Barra_DHistor, Me.Barra_Graficas, Me.Barra_TReal, Me.Barra_Maps, Me.Barra_Informes, Me.Barra_Estaciones, Me.Barra_Configuracion, Me.Barra_Acerca})
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(994, 48)
        Me.Toolbar.TabIndex = 27
        '
        'Barra_DHistor
        '
        Me.Barra_DHistor.ForeColor = System.Drawing.Color.Black
        Me.Barra_DHistor.ImageIndex = 0
        Me.Barra_DHistor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Barra_DHistor.Margin = New System.Windows.Forms.Padding(20, 1, 0, 2)
        Me.Barra_DHistor.Name = "Barra_DHistor"
        Me.Barra_DHistor.Size = New System.Drawing.Size(70, 45)
        Me.Barra_DHistor.Text = "Históricos"
        Me.Barra_DHistor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_DHistor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Barra_Graficas
        '
        Me.Barra_Graficas.ForeColor = System.Drawing.Color.Black
        Me.Barra_Graficas.ImageIndex = 1
        Me.Barra_Graficas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Barra_Graficas.Margin = New System.Windows.Forms.Padding(30, 1, 0, 2)
        Me.Barra_Graficas.Name = "Barra_Graficas"
        Me.Barra_Graficas.Size = New System.Drawing.Size(60, 45)
        Me.Barra_Graficas.Text = "Gráficas"
        Me.Barra_Graficas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_Graficas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Barra_TReal
        '
        Me.Barra_TReal.ForeColor = System.Drawing.Color.Black
        Me.Barra_TReal.ImageIndex = 2
        Me.Barra_TReal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Barra_TReal.Margin = New System.Windows.Forms.Padding(30, 1, 0, 2)
        Me.Barra_TReal.Name = "Barra_TReal"
        Me.Barra_TReal.Size = New System.Drawing.Size(49, 45)
        Me.Barra_TReal.Text = "T.Real"
        Me.Barra_TReal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_TReal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Barra_Maps
        '
        Me.Barra_Maps.Image = CType(resources.GetObject("Barra_Maps.Image"), System.Drawing.Image)
        Me.Barra_Maps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Barra_Maps.Margin = New System.Windows.Forms.Padding(30, 1, 0, 2)
        Me.Barra_Maps.Name = "Barra_Maps"
        Me.Barra_Maps.Size = New System.Drawing.Size(113, 45)
        Me.Barra_Maps.Text = "Mapa Estaciones"
        Me.Barra_Maps.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_Maps.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Barra_Informes
        '
        Me.Barra_Informes.ForeColor = System.Drawing.Color.Black
        Me.Barra_Informes.ImageIndex = 7
        Me.Barra_Informes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Barra_Informes.Margin = New System.Windows.Forms.Padding(30, 1, 0, 2)
        Me.Barra_Informes.Name = "Barra_Informes"
        Me.Barra_Informes.Size = New System.Drawing.Size(61, 45)
        Me.Barra_Informes.Text = "Informes"
        Me.Barra_Informes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_Informes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Barra_Estaciones
        '
        Me.Barra_Estaciones.ForeColor = System.Drawing.Color.Black
        Me.Barra_Estaciones.ImageIndex = 3
        Me.Barra_Estaciones.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Barra_Estaciones.Margin = New System.Windows.Forms.Padding(30, 1, 0, 2)
        Me.Barra_Estaciones.Name = "Barra_Estaciones"
        Me.Barra_Estaciones.Size = New System.Drawing.Size(77, 45)
        Me.Barra_Estaciones.Text = "Estaciones"
        Me.Barra_Estaciones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_Estaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Barra_Configuracion
        '
        Me.Barra_Configuracion.ForeColor = System.Drawing.Color.Black
        Me.Barra_Configuracion.ImageIndex = 4
        Me.Barra_Configuracion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Barra_Configuracion.Margin = New System.Windows.Forms.Padding(30, 1, 0, 2)
        Me.Barra_Configuracion.Name = "Barra_Configuracion"
        Me.Barra_Configuracion.Size = New System.Drawing.Size(90, 45)
        Me.Barra_Configuracion.Text = "Configuración"
        Me.Barra_Configuracion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_Configuracion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Barra_Acerca
        '
        Me.Barra_Acerca.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Barra_Acerca.ForeColor = System.Drawing.Color.Black
        Me.Barra_Acerca.ImageIndex = 5
        Me.Barra_Acerca.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Barra_Acerca.Margin = New System.Windows.Forms.Padding(150, 1, 0, 2)
        Me.Barra_Acerca.Name = "Barra_Acerca"
        Me.Barra_Acerca.Size = New System.Drawing.Size(65, 45)
        Me.Barra_Acerca.Text = "Acerca de"
        Me.Barra_Acerca.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Barra_Acerca.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Barra_Acerca.Visible = False
        '
        'FrameDescargas
        '
        Me.FrameDescargas.BackColor = System.Drawing.SystemColors.Control
        Me.FrameDescargas.Controls.Add(Me.Ampliar_Log_Descargas)
        Me.FrameDescargas.Controls.Add(Me.TextDescargas)
        Me.FrameDescargas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameDescargas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameDescargas.Location = New System.Drawing.Point(697, 434)
        Me.FrameDescargas.Name = "FrameDescargas"
        Me.FrameDescargas.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameDescargas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameDescargas.Size = New System.Drawing.Size(269, 195)
        Me.FrameDescargas.TabIndex = 37
        Me.FrameDescargas.TabStop = False
        Me.FrameDescargas.Text = "Descargas"
        '
        'Ampliar_Log_Descargas
        '
        Me.Ampliar_Log_Descargas.BackColor = System.Drawing.Color.Transparent
        Me.Ampliar_Log_Descargas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Ampliar_Log_Descargas.Image = CType(resources.GetObject("Ampliar_Log_Descargas.Image"), System.Drawing.Image)
        Me.Ampliar_Log_Descargas.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Ampliar_Log_Descargas.Location = New System.Drawing.Point(172, 172)
        Me.Ampliar_Log_Descargas.Name = "Ampliar_Log_Descargas"
        Me.Ampliar_Log_Descargas.Size = New System.Drawing.Size(81, 22)
        Me.Ampliar_Log_Descargas.TabIndex = 15
        Me.Ampliar_Log_Descargas.Text = "Ampliar"
        Me.Ampliar_Log_Descargas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Ampliar_Log_Descargas.UseVisualStyleBackColor = False
        '
        'TextDescargas
        '
        Me.TextDescargas.BackColor = System.Drawing.Color.Lavender
        Me.TextDescargas.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextDescargas.HideSelection = False
        Me.TextDescargas.Location = New System.Drawing.Point(16, 20)
        Me.TextDescargas.Name = "TextDescargas"
        Me.TextDescargas.ReadOnly = True
        Me.TextDescargas.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextDescargas.Size = New System.Drawing.Size(237, 153)
        Me.TextDescargas.TabIndex = 14
        Me.TextDescargas.Text = ""
        '
        'PararBut
        '
        Me.PararBut.BackColor = System.Drawing.SystemColors.Control
        Me.PararBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PararBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PararBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PararBut.Image = CType(resources.GetObject("PararBut.Image"), System.Drawing.Image)
        Me.PararBut.Location = New System.Drawing.Point(697, 62)
        Me.PararBut.Name = "PararBut"
        Me.PararBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PararBut.Size = New System.Drawing.Size(269, 25)
        Me.PararBut.TabIndex = 36
        Me.PararBut.Text = "Parar alerta sonora"
        Me.PararBut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PararBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PararBut.UseVisualStyleBackColor = False
        '
        'EnviarBut
        '
        Me.EnviarBut.BackColor = System.Drawing.SystemColors.Control
        Me.EnviarBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnviarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnviarBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnviarBut.Image = CType(resources.GetObject("EnviarBut.Image"), System.Drawing.Image)
        Me.EnviarBut.Location = New System.Drawing.Point(697, 643)
        Me.EnviarBut.Name = "EnviarBut"
        Me.EnviarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EnviarBut.Size = New System.Drawing.Size(269, 35)
        Me.EnviarBut.TabIndex = 35
        Me.EnviarBut.Text = "Enviar SMS"
        Me.EnviarBut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EnviarBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EnviarBut.UseVisualStyleBackColor = False
        '
        'FrameAlarmas
        '
        Me.FrameAlarmas.BackColor = System.Drawing.SystemColors.Control
        Me.FrameAlarmas.Controls.Add(Me.TextAlarma)
        Me.FrameAlarmas.Controls.Add(Me.LeidoBut)
        Me.FrameAlarmas.Controls.Add(Me.NoLeidoBut)
        Me.FrameAlarmas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameAlarmas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameAlarmas.Location = New System.Drawing.Point(697, 92)
        Me.FrameAlarmas.Name = "FrameAlarmas"
        Me.FrameAlarmas.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameAlarmas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameAlarmas.Size = New System.Drawing.Size(269, 323)
        Me.FrameAlarmas.TabIndex = 34
        Me.FrameAlarmas.TabStop = False
        Me.FrameAlarmas.Text = "Informacion alarma"
        '
        'TextAlarma
        '
        Me.TextAlarma.BackColor = System.Drawing.Color.Lavender
        Me.TextAlarma.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAlarma.Location = New System.Drawing.Point(16, 19)
        Me.TextAlarma.Name = "TextAlarma"
        Me.TextAlarma.ReadOnly = True
        Me.TextAlarma.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextAlarma.Size = New System.Drawing.Size(237, 243)
        Me.TextAlarma.TabIndex = 8
        Me.TextAlarma.Text = ""
        '
        'LeidoBut
        '
        Me.LeidoBut.BackColor = System.Drawing.SystemColors.Control
        Me.LeidoBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.LeidoBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeidoBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LeidoBut.Image = CType(resources.GetObject("LeidoBut.Image"), System.Drawing.Image)
        Me.LeidoBut.Location = New System.Drawing.Point(7, 269)
        Me.LeidoBut.Name = "LeidoBut"
        Me.LeidoBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LeidoBut.Size = New System.Drawing.Size(125, 48)
        Me.LeidoBut.TabIndex = 9
        Me.LeidoBut.Text = "Leido"
        Me.LeidoBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.LeidoBut.UseVisualStyleBackColor = False
        '
        'NoLeidoBut
        '
        Me.NoLeidoBut.BackColor = System.Drawing.SystemColors.Control
        Me.NoLeidoBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NoLeidoBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoLeidoBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NoLeidoBut.Image = CType(resources.GetObject("NoLeidoBut.Image"), System.Drawing.Image)
        Me.NoLeidoBut.Location = New System.Drawing.Point(137, 269)
        Me.NoLeidoBut.Name = "NoLeidoBut"
        Me.NoLeidoBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoLeidoBut.Size = New System.Drawing.Size(125, 48)
        Me.NoLeidoBut.TabIndex = 10
        Me.NoLeidoBut.Text = "No leido"
        Me.NoLeidoBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NoLeidoBut.UseVisualStyleBackColor = False
        '
        'LabelOld
        '
        Me.LabelOld.AutoSize = True
        Me.LabelOld.BackColor = System.Drawing.SystemColors.Control
        Me.LabelOld.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelOld.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelOld.ForeColor = System.Drawing.Color.Navy
        Me.LabelOld.Image = CType(resources.GetObject("LabelOld.Image"), System.Drawing.Image)
        Me.LabelOld.Location = New System.Drawing.Point(38, 397)
        Me.LabelOld.Name = "LabelOld"
        Me.LabelOld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelOld.Size = New System.Drawing.Size(134, 18)
        Me.LabelOld.TabIndex = 33
        Me.LabelOld.Text = "Alarmas leidas:"
        '
        'LabelNew
        '
        Me.LabelNew.AutoSize = True
        Me.LabelNew.BackColor = System.Drawing.SystemColors.Control
        Me.LabelNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNew.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNew.ForeColor = System.Drawing.Color.Navy
        Me.LabelNew.Image = CType(resources.GetObject("LabelNew.Image"), System.Drawing.Image)
        Me.LabelNew.Location = New System.Drawing.Point(38, 87)
        Me.LabelNew.Name = "LabelNew"
        Me.LabelNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNew.Size = New System.Drawing.Size(159, 18)
        Me.LabelNew.TabIndex = 32
        Me.LabelNew.Text = "Alarmas no leidas:"
        '
        'GridNew
        '
        Me.GridNew.AllowUserToAddRows = False
        Me.GridNew.AllowUserToDeleteRows = False
        Me.GridNew.AllowUserToResizeColumns = False
        Me.GridNew.AllowUserToResizeRows = False
        Me.GridNew.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridNew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridNew.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridNew.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fecha, Me.Hora, Me.Estacion, Me.Alarma, Me.Data})
        Me.GridNew.Location = New System.Drawing.Point(32, 108)
        Me.GridNew.MultiSelect = False
        Me.GridNew.Name = "GridNew"
        Me.GridNew.ReadOnly = True
        Me.GridNew.RowHeadersVisible = False
        Me.GridNew.RowHeadersWidth = 4
        Me.GridNew.RowTemplate.Height = 18
        Me.GridNew.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridNew.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridNew.Size = New System.Drawing.Size(622, 260)
        Me.GridNew.TabIndex = 44
        '
        'Fecha
        '
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Fecha.Width = 68
        '
        'Hora
        '
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        Me.Hora.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hora.Width = 50
        '
        'Estacion
        '
        Me.Estacion.HeaderText = "Estacion"
        Me.Estacion.Name = "Estacion"
        Me.Estacion.ReadOnly = True
        Me.Estacion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Estacion.Width = 170
        '
        'Alarma
        '
        Me.Alarma.HeaderText = "Alarma"
        Me.Alarma.Name = "Alarma"
        Me.Alarma.ReadOnly = True
        Me.Alarma.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Alarma.Width = 330
        '
        'Data
        '
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Data.Visible = False
        '
        'GridOld
        '
        Me.GridOld.AllowUserToAddRows = False
        Me.GridOld.AllowUserToDeleteRows = False
        Me.GridOld.AllowUserToResizeColumns = False
        Me.GridOld.AllowUserToResizeRows = False
        Me.GridOld.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridOld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridOld.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridOld.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.GridOld.Location = New System.Drawing.Point(32, 418)
        Me.GridOld.MultiSelect = False
        Me.GridOld.Name = "GridOld"
        Me.GridOld.ReadOnly = True
        Me.GridOld.RowHeadersVisible = False
        Me.GridOld.RowHeadersWidth = 4
        Me.GridOld.RowTemplate.Height = 18
        Me.GridOld.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridOld.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridOld.Size = New System.Drawing.Size(622, 260)
        Me.GridOld.TabIndex = 45
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 68
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Hora"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Estacion"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 170
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Alarma"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 330
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(32, 395)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(622, 23)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 50
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(32, 85)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(622, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'TimerLog
        '
        Me.TimerLog.Enabled = True
        Me.TimerLog.Interval = 5000
        '
        'LedAlarmas
        '
        Me.LedAlarmas.BackColor = System.Drawing.Color.Transparent
        Me.LedAlarmas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LedAlarmas.Image = CType(resources.GetObject("LedAlarmas.Image"), System.Drawing.Image)
        Me.LedAlarmas.Location = New System.Drawing.Point(587, 68)
        Me.LedAlarmas.Name = "LedAlarmas"
        Me.LedAlarmas.Size = New System.Drawing.Size(44, 40)
        Me.LedAlarmas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LedAlarmas.TabIndex = 46
        Me.LedAlarmas.TabStop = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.MenuBandejaSistema
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Visible = True
        '
        'MenuBandejaSistema
        '
        Me.MenuBandejaSistema.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirZenrilinToolStripMenuItem, Me.PararReanudarServicioToolStripMenuItem, Me.ToolStripSeparator1, Me.CerrarToolStripMenuItem})
        Me.MenuBandejaSistema.Name = "ContextMenuStrip1"
        Me.MenuBandejaSistema.ShowImageMargin = False
        Me.MenuBandejaSistema.Size = New System.Drawing.Size(136, 98)
        '
        'AbrirZenrilinToolStripMenuItem
        '
        Me.AbrirZenrilinToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.AbrirZenrilinToolStripMenuItem.Name = "AbrirZenrilinToolStripMenuItem"
        Me.AbrirZenrilinToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.AbrirZenrilinToolStripMenuItem.Text = "Abrir RenlaTix"
        '
        'PararReanudarServicioToolStripMenuItem
        '
        Me.PararReanudarServicioToolStripMenuItem.Name = "PararReanudarServicioToolStripMenuItem"
        Me.PararReanudarServicioToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.PararReanudarServicioToolStripMenuItem.Text = "Parar Servicio"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(132, 6)
        '
        'CerrarToolStripMenuItem
        '
        Me.CerrarToolStripMenuItem.Name = "CerrarToolStripMenuItem"
        Me.CerrarToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.CerrarToolStripMenuItem.Text = "Cerrar"
        '
        'General
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 718)
        Me.Controls.Add(Me.LedAlarmas)
        Me.Controls.Add(Me.GridOld)
        Me.Controls.Add(Me.GridNew)
        Me.Controls.Add(Me.PararBut)
        Me.Controls.Add(Me.FrameDescargas)
        Me.Controls.Add(Me.EnviarBut)
        Me.Controls.Add(Me.FrameAlarmas)
        Me.Controls.Add(Me.LabelOld)
        Me.Controls.Add(Me.LabelNew)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Toolbar)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "General"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zenrilin"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.Toolbar.ResumeLayout(False)
        Me.Toolbar.PerformLayout()
        Me.FrameDescargas.ResumeLayout(False)
        Me.FrameAlarmas.ResumeLayout(False)
        CType(Me.GridNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridOld, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedAlarmas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuBandejaSistema.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
