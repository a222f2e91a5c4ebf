Partial Class Sinoptico
    Inherits System.Windows.Forms.Form

    'REQUIERE EL DISEÑADOR DE WINDOWS FORMS
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sinoptico))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.nombre_estacion = New System.Windows.Forms.Label()
        Me.LED_Parpadeando = New System.Windows.Forms.PictureBox()
        Me.LED_Encendido = New System.Windows.Forms.PictureBox()
        Me.LED_Apagado = New System.Windows.Forms.PictureBox()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me._SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Nemos_Container = New System.Windows.Forms.Panel()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me._Led_F_8 = New System.Windows.Forms.PictureBox()
        Me._Led_F_9 = New System.Windows.Forms.PictureBox()
        Me._Led_F_10 = New System.Windows.Forms.PictureBox()
        Me._Led_F_11 = New System.Windows.Forms.PictureBox()
        Me._Led_F_12 = New System.Windows.Forms.PictureBox()
        Me._Led_F_13 = New System.Windows.Forms.PictureBox()
        Me._Led_F_14 = New System.Windows.Forms.PictureBox()
        Me._Led_F_15 = New System.Windows.Forms.PictureBox()
        Me._Led_F_0 = New System.Windows.Forms.PictureBox()
        Me._Led_F_1 = New System.Windows.Forms.PictureBox()
        Me._Led_F_2 = New System.Windows.Forms.PictureBox()
        Me._Led_F_3 = New System.Windows.Forms.PictureBox()
        Me._Led_F_4 = New System.Windows.Forms.PictureBox()
        Me._Led_F_5 = New System.Windows.Forms.PictureBox()
        Me._Led_F_6 = New System.Windows.Forms.PictureBox()
        Me._Led_F_7 = New System.Windows.Forms.PictureBox()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me._Label4_1 = New System.Windows.Forms.Label()
        Me._Label4_2 = New System.Windows.Forms.Label()
        Me._Label4_3 = New System.Windows.Forms.Label()
        Me._Label4_4 = New System.Windows.Forms.Label()
        Me._Label4_5 = New System.Windows.Forms.Label()
        Me._Label4_6 = New System.Windows.Forms.Label()
        Me._Label4_7 = New System.Windows.Forms.Label()
        Me._Label4_8 = New System.Windows.Forms.Label()
        Me._Label4_9 = New System.Windows.Forms.Label()
        Me._Label4_10 = New System.Windows.Forms.Label()
        Me._Label4_11 = New System.Windows.Forms.Label()
        Me._Label4_12 = New System.Windows.Forms.Label()
        Me._Label4_13 = New System.Windows.Forms.Label()
        Me._Label4_14 = New System.Windows.Forms.Label()
        Me._Label4_15 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._Digit_FL_7 = New System.Windows.Forms.Label()
        Me._Digit_FL_6 = New System.Windows.Forms.Label()
        Me._Digit_FL_5 = New System.Windows.Forms.Label()
        Me._Digit_FL_4 = New System.Windows.Forms.Label()
        Me._Digit_FL_3 = New System.Windows.Forms.Label()
        Me._Digit_FL_2 = New System.Windows.Forms.Label()
        Me._Digit_FL_1 = New System.Windows.Forms.Label()
        Me._Digit_CNT_7 = New System.Windows.Forms.Label()
        Me._Digit_CNT_6 = New System.Windows.Forms.Label()
        Me._Digit_CNT_5 = New System.Windows.Forms.Label()
        Me._Digit_CNT_4 = New System.Windows.Forms.Label()
        Me._Digit_CNT_3 = New System.Windows.Forms.Label()
        Me._Digit_CNT_2 = New System.Windows.Forms.Label()
        Me._Digit_CNT_1 = New System.Windows.Forms.Label()
        Me._Digit_FL_0 = New System.Windows.Forms.Label()
        Me._Digit_CNT_0 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_0 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_1 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_2 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_3 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_4 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_5 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_6 = New System.Windows.Forms.Label()
        Me._Label_CNT_Name_7 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_0 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_1 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_2 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_3 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_4 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_5 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_6 = New System.Windows.Forms.Label()
        Me._Label_FL_Name_7 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_0 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_1 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_2 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_3 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_4 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_5 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_6 = New System.Windows.Forms.Label()
        Me._Label_FL_Unit_7 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._Led_D_0 = New System.Windows.Forms.PictureBox()
        Me._Led_D_1 = New System.Windows.Forms.PictureBox()
        Me._Led_D_2 = New System.Windows.Forms.PictureBox()
        Me._Led_D_3 = New System.Windows.Forms.PictureBox()
        Me._Led_D_4 = New System.Windows.Forms.PictureBox()
        Me._Led_D_5 = New System.Windows.Forms.PictureBox()
        Me._Led_D_6 = New System.Windows.Forms.PictureBox()
        Me._Led_D_7 = New System.Windows.Forms.PictureBox()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_7 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._Label_AUX_Name_3 = New System.Windows.Forms.Label()
        Me._Label_AUX_Name_2 = New System.Windows.Forms.Label()
        Me._Label_AUX_Name_1 = New System.Windows.Forms.Label()
        Me._Label_AUX_Name_0 = New System.Windows.Forms.Label()
        Me._Label_AUX_Unit_3 = New System.Windows.Forms.Label()
        Me._Label_AUX_Unit_2 = New System.Windows.Forms.Label()
        Me._Label_AUX_Unit_1 = New System.Windows.Forms.Label()
        Me._Label_AUX_Unit_0 = New System.Windows.Forms.Label()
        Me._Digit_AUX_3 = New System.Windows.Forms.Label()
        Me._Digit_AUX_2 = New System.Windows.Forms.Label()
        Me._Digit_AUX_1 = New System.Windows.Forms.Label()
        Me._Digit_AUX_0 = New System.Windows.Forms.Label()
        Me.CheckVerAnalog3 = New System.Windows.Forms.CheckBox()
        Me.CheckVerAnalog2 = New System.Windows.Forms.CheckBox()
        Me.CheckVerAnalog1 = New System.Windows.Forms.CheckBox()
        Me.CheckVerAnalog0 = New System.Windows.Forms.CheckBox()
        Me._Digit_AN_3 = New System.Windows.Forms.Label()
        Me._Digit_AN_2 = New System.Windows.Forms.Label()
        Me._Digit_AN_0 = New System.Windows.Forms.Label()
        Me._Digit_AN_1 = New System.Windows.Forms.Label()
        Me._Label_AN_Name_0 = New System.Windows.Forms.Label()
        Me._Label_AN_Name_1 = New System.Windows.Forms.Label()
        Me._Label_AN_Name_2 = New System.Windows.Forms.Label()
        Me._Label_AN_Name_3 = New System.Windows.Forms.Label()
        Me._Label_AN_Unit_0 = New System.Windows.Forms.Label()
        Me._Label_AN_Unit_1 = New System.Windows.Forms.Label()
        Me._Label_AN_Unit_2 = New System.Windows.Forms.Label()
        Me._Label_AN_Unit_3 = New System.Windows.Forms.Label()
        Me._SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me._Digit_MB_31 = New System.Windows.Forms.Label()
        Me._Digit_MB_30 = New System.Windows.Forms.Label()
        Me._Digit_MB_29 = New System.Windows.Forms.Label()
        Me._Digit_MB_28 = New System.Windows.Forms.Label()
        Me._Digit_MB_27 = New System.Windows.Forms.Label()
        Me._Digit_MB_26 = New System.Windows.Forms.Label()
        Me._Digit_MB_25 = New System.Windows.Forms.Label()
        Me._Digit_MB_24 = New System.Windows.Forms.Label()
        Me._Digit_MB_23 = New System.Windows.Forms.Label()
        Me._Digit_MB_22 = New System.Windows.Forms.Label()
        Me._Digit_MB_21 = New System.Windows.Forms.Label()
        Me._Digit_MB_20 = New System.Windows.Forms.Label()
        Me._Digit_MB_19 = New System.Windows.Forms.Label()
        Me._Digit_MB_18 = New System.Windows.Forms.Label()
        Me._Digit_MB_17 = New System.Windows.Forms.Label()
        Me._Digit_MB_16 = New System.Windows.Forms.Label()
        Me._Digit_MB_15 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_0 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_1 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_2 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_3 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_4 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_5 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_6 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_7 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_8 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_9 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_10 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_11 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_12 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_13 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_14 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_15 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_0 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_1 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_2 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_3 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_4 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_5 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_6 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_7 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_8 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_9 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_10 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_11 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_12 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_13 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_14 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_15 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_16 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_17 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_18 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_19 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_20 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_21 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_22 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_23 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_24 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_25 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_26 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_27 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_28 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_29 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_30 = New System.Windows.Forms.Label()
        Me._Label_MB_Unit_31 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_16 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_17 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_18 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_19 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_20 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_21 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_22 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_23 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_24 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_25 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_26 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_27 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_28 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_29 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_30 = New System.Windows.Forms.Label()
        Me._Label_MB_Name_31 = New System.Windows.Forms.Label()
        Me._Digit_MB_14 = New System.Windows.Forms.Label()
        Me._Digit_MB_13 = New System.Windows.Forms.Label()
        Me._Digit_MB_12 = New System.Windows.Forms.Label()
        Me._Digit_MB_11 = New System.Windows.Forms.Label()
        Me._Digit_MB_10 = New System.Windows.Forms.Label()
        Me._Digit_MB_9 = New System.Windows.Forms.Label()
        Me._Digit_MB_8 = New System.Windows.Forms.Label()
        Me._Digit_MB_7 = New System.Windows.Forms.Label()
        Me._Digit_MB_6 = New System.Windows.Forms.Label()
        Me._Digit_MB_5 = New System.Windows.Forms.Label()
        Me._Digit_MB_4 = New System.Windows.Forms.Label()
        Me._Digit_MB_3 = New System.Windows.Forms.Label()
        Me._Digit_MB_2 = New System.Windows.Forms.Label()
        Me._Digit_MB_1 = New System.Windows.Forms.Label()
        Me._Digit_MB_0 = New System.Windows.Forms.Label()
        CType(Me.LED_Parpadeando, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LED_Encendido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LED_Apagado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me._SSTab_TabPage0.SuspendLayout()
        Me.Nemos_Container.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me._Led_F_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_F_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me._Led_D_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_D_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_D_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_D_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_D_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_D_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_D_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Led_D_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me._SSTab_TabPage1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'nombre_estacion
        '
        Me.nombre_estacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nombre_estacion.Location = New System.Drawing.Point(12, 9)
        Me.nombre_estacion.Name = "nombre_estacion"
        Me.nombre_estacion.Size = New System.Drawing.Size(210, 15)
        Me.nombre_estacion.TabIndex = 41
        Me.nombre_estacion.Text = "Estación:"
        '
        'LED_Parpadeando
        '
        Me.LED_Parpadeando.Image = CType(resources.GetObject("LED_Parpadeando.Image"), System.Drawing.Image)
        Me.LED_Parpadeando.Location = New System.Drawing.Point(618, 15)
        Me.LED_Parpadeando.Name = "LED_Parpadeando"
        Me.LED_Parpadeando.Size = New System.Drawing.Size(20, 20)
        Me.LED_Parpadeando.TabIndex = 56
        Me.LED_Parpadeando.TabStop = False
        Me.LED_Parpadeando.Visible = False
        '
        'LED_Encendido
        '
        Me.LED_Encendido.Image = CType(resources.GetObject("LED_Encendido.Image"), System.Drawing.Image)
        Me.LED_Encendido.Location = New System.Drawing.Point(592, 15)
        Me.LED_Encendido.Name = "LED_Encendido"
        Me.LED_Encendido.Size = New System.Drawing.Size(20, 20)
        Me.LED_Encendido.TabIndex = 55
        Me.LED_Encendido.TabStop = False
        Me.LED_Encendido.Visible = False
        '
        'LED_Apagado
        '
        Me.LED_Apagado.Image = CType(resources.GetObject("LED_Apagado.Image"), System.Drawing.Image)
        Me.LED_Apagado.Location = New System.Drawing.Point(566, 15)
        Me.LED_Apagado.Name = "LED_Apagado"
        Me.LED_Apagado.Size = New System.Drawing.Size(20, 20)
        Me.LED_Apagado.TabIndex = 54
        Me.LED_Apagado.TabStop = False
        Me.LED_Apagado.Visible = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me._SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me._SSTab_TabPage1)
        Me.SSTab.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab.Location = New System.Drawing.Point(12, 34)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(629, 526)
        Me.SSTab.TabIndex = 53
        '
        '_SSTab_TabPage0
        '
        Me._SSTab_TabPage0.Controls.Add(Me.Nemos_Container)
        Me._SSTab_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_TabPage0.Name = "_SSTab_TabPage0"
        Me._SSTab_TabPage0.Size = New System.Drawing.Size(621, 500)
        Me._SSTab_TabPage0.TabIndex = 0
        Me._SSTab_TabPage0.Text = "Principal"
        '
        'Nemos_Container
        '
        Me.Nemos_Container.BackColor = System.Drawing.SystemColors.Control
        Me.Nemos_Container.Controls.Add(Me.Frame4)
        Me.Nemos_Container.Controls.Add(Me.Frame3)
        Me.Nemos_Container.Controls.Add(Me.Frame2)
        Me.Nemos_Container.Controls.Add(Me.Frame1)
        Me.Nemos_Container.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nemos_Container.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Nemos_Container.Location = New System.Drawing.Point(1, 0)
        Me.Nemos_Container.Name = "Nemos_Container"
        Me.Nemos_Container.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Nemos_Container.Size = New System.Drawing.Size(617, 483)
        Me.Nemos_Container.TabIndex = 8
        Me.Nemos_Container.TabStop = True
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me._Led_F_8)
        Me.Frame4.Controls.Add(Me._Led_F_9)
        Me.Frame4.Controls.Add(Me._Led_F_10)
        Me.Frame4.Controls.Add(Me._Led_F_11)
        Me.Frame4.Controls.Add(Me._Led_F_12)
        Me.Frame4.Controls.Add(Me._Led_F_13)
        Me.Frame4.Controls.Add(Me._Led_F_14)
        Me.Frame4.Controls.Add(Me._Led_F_15)
        Me.Frame4.Controls.Add(Me._Led_F_0)
        Me.Frame4.Controls.Add(Me._Led_F_1)
        Me.Frame4.Controls.Add(Me._Led_F_2)
        Me.Frame4.Controls.Add(Me._Led_F_3)
        Me.Frame4.Controls.Add(Me._Led_F_4)
        Me.Frame4.Controls.Add(Me._Led_F_5)
        Me.Frame4.Controls.Add(Me._Led_F_6)
        Me.Frame4.Controls.Add(Me._Led_F_7)
        Me.Frame4.Controls.Add(Me._Label4_0)
        Me.Frame4.Controls.Add(Me._Label4_1)
        Me.Frame4.Controls.Add(Me._Label4_2)
        Me.Frame4.Controls.Add(Me._Label4_3)
        Me.Frame4.Controls.Add(Me._Label4_4)
        Me.Frame4.Controls.Add(Me._Label4_5)
        Me.Frame4.Controls.Add(Me._Label4_6)
        Me.Frame4.Controls.Add(Me._Label4_7)
        Me.Frame4.Controls.Add(Me._Label4_8)
        Me.Frame4.Controls.Add(Me._Label4_9)
        Me.Frame4.Controls.Add(Me._Label4_10)
        Me.Frame4.Controls.Add(Me._Label4_11)
        Me.Frame4.Controls.Add(Me._Label4_12)
        Me.Frame4.Controls.Add(Me._Label4_13)
        Me.Frame4.Controls.Add(Me._Label4_14)
        Me.Frame4.Controls.Add(Me._Label4_15)
        Me.Frame4.Controls.Add(Me.PictureBox1)
        Me.Frame4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(5, 194)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(609, 71)
        Me.Frame4.TabIndex = 80
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Flags"
        '
        '_Led_F_8
        '
        Me._Led_F_8.Image = CType(resources.GetObject("_Led_F_8.Image"), System.Drawing.Image)
        Me._Led_F_8.Location = New System.Drawing.Point(277, 22)
        Me._Led_F_8.Name = "_Led_F_8"
        Me._Led_F_8.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_8.TabIndex = 145
        Me._Led_F_8.TabStop = False
        '
        '_Led_F_9
        '
        Me._Led_F_9.Image = CType(resources.GetObject("_Led_F_9.Image"), System.Drawing.Image)
        Me._Led_F_9.Location = New System.Drawing.Point(245, 22)
        Me._Led_F_9.Name = "_Led_F_9"
        Me._Led_F_9.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_9.TabIndex = 144
        Me._Led_F_9.TabStop = False
        '
        '_Led_F_10
        '
        Me._Led_F_10.Image = CType(resources.GetObject("_Led_F_10.Image"), System.Drawing.Image)
        Me._Led_F_10.Location = New System.Drawing.Point(213, 22)
        Me._Led_F_10.Name = "_Led_F_10"
        Me._Led_F_10.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_10.TabIndex = 143
        Me._Led_F_10.TabStop = False
        '
        '_Led_F_11
        '
        Me._Led_F_11.Image = CType(resources.GetObject("_Led_F_11.Image"), System.Drawing.Image)
        Me._Led_F_11.Location = New System.Drawing.Point(181, 22)
        Me._Led_F_11.Name = "_Led_F_11"
        Me._Led_F_11.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_11.TabIndex = 142
        Me._Led_F_11.TabStop = False
        '
        '_Led_F_12
        '
        Me._Led_F_12.Image = CType(resources.GetObject("_Led_F_12.Image"), System.Drawing.Image)
        Me._Led_F_12.Location = New System.Drawing.Point(149, 22)
        Me._Led_F_12.Name = "_Led_F_12"
        Me._Led_F_12.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_12.TabIndex = 141
        Me._Led_F_12.TabStop = False
        '
        '_Led_F_13
        '
        Me._Led_F_13.Image = CType(resources.GetObject("_Led_F_13.Image"), System.Drawing.Image)
        Me._Led_F_13.Location = New System.Drawing.Point(117, 22)
        Me._Led_F_13.Name = "_Led_F_13"
        Me._Led_F_13.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_13.TabIndex = 140
        Me._Led_F_13.TabStop = False
        '
        '_Led_F_14
        '
        Me._Led_F_14.Image = CType(resources.GetObject("_Led_F_14.Image"), System.Drawing.Image)
        Me._Led_F_14.Location = New System.Drawing.Point(85, 22)
        Me._Led_F_14.Name = "_Led_F_14"
        Me._Led_F_14.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_14.TabIndex = 139
        Me._Led_F_14.TabStop = False
        '
        '_Led_F_15
        '
        Me._Led_F_15.Image = CType(resources.GetObject("_Led_F_15.Image"), System.Drawing.Image)
        Me._Led_F_15.Location = New System.Drawing.Point(53, 22)
        Me._Led_F_15.Name = "_Led_F_15"
        Me._Led_F_15.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_15.TabIndex = 138
        Me._Led_F_15.TabStop = False
        '
        '_Led_F_0
        '
        Me._Led_F_0.Image = CType(resources.GetObject("_Led_F_0.Image"), System.Drawing.Image)
        Me._Led_F_0.Location = New System.Drawing.Point(533, 22)
        Me._Led_F_0.Name = "_Led_F_0"
        Me._Led_F_0.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_0.TabIndex = 137
        Me._Led_F_0.TabStop = False
        '
        '_Led_F_1
        '
        Me._Led_F_1.Image = CType(resources.GetObject("_Led_F_1.Image"), System.Drawing.Image)
        Me._Led_F_1.Location = New System.Drawing.Point(501, 22)
        Me._Led_F_1.Name = "_Led_F_1"
        Me._Led_F_1.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_1.TabIndex = 136
        Me._Led_F_1.TabStop = False
        '
        '_Led_F_2
        '
        Me._Led_F_2.Image = CType(resources.GetObject("_Led_F_2.Image"), System.Drawing.Image)
        Me._Led_F_2.Location = New System.Drawing.Point(469, 22)
        Me._Led_F_2.Name = "_Led_F_2"
        Me._Led_F_2.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_2.TabIndex = 135
        Me._Led_F_2.TabStop = False
        '
        '_Led_F_3
        '
        Me._Led_F_3.Image = CType(resources.GetObject("_Led_F_3.Image"), System.Drawing.Image)
        Me._Led_F_3.Location = New System.Drawing.Point(437, 22)
        Me._Led_F_3.Name = "_Led_F_3"
        Me._Led_F_3.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_3.TabIndex = 134
        Me._Led_F_3.TabStop = False
        '
        '_Led_F_4
        '
        Me._Led_F_4.Image = CType(resources.GetObject("_Led_F_4.Image"), System.Drawing.Image)
        Me._Led_F_4.Location = New System.Drawing.Point(405, 22)
        Me._Led_F_4.Name = "_Led_F_4"
        Me._Led_F_4.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_4.TabIndex = 133
        Me._Led_F_4.TabStop = False
        '
        '_Led_F_5
        '
        Me._Led_F_5.Image = CType(resources.GetObject("_Led_F_5.Image"), System.Drawing.Image)
        Me._Led_F_5.Location = New System.Drawing.Point(373, 22)
        Me._Led_F_5.Name = "_Led_F_5"
        Me._Led_F_5.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_5.TabIndex = 132
        Me._Led_F_5.TabStop = False
        '
        '_Led_F_6
        '
        Me._Led_F_6.Image = CType(resources.GetObject("_Led_F_6.Image"), System.Drawing.Image)
        Me._Led_F_6.Location = New System.Drawing.Point(341, 22)
        Me._Led_F_6.Name = "_Led_F_6"
        Me._Led_F_6.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_6.TabIndex = 131
        Me._Led_F_6.TabStop = False
        '
        '_Led_F_7
        '
        Me._Led_F_7.Image = CType(resources.GetObject("_Led_F_7.Image"), System.Drawing.Image)
        Me._Led_F_7.Location = New System.Drawing.Point(309, 22)
        Me._Led_F_7.Name = "_Led_F_7"
        Me._Led_F_7.Size = New System.Drawing.Size(20, 20)
        Me._Led_F_7.TabIndex = 130
        Me._Led_F_7.TabStop = False
        '
        '_Label4_0
        '
        Me._Label4_0.AutoSize = True
        Me._Label4_0.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_0.Location = New System.Drawing.Point(533, 45)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(20, 13)
        Me._Label4_0.TabIndex = 112
        Me._Label4_0.Text = "F0"
        '
        '_Label4_1
        '
        Me._Label4_1.AutoSize = True
        Me._Label4_1.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_1.Location = New System.Drawing.Point(501, 45)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_1.Size = New System.Drawing.Size(20, 13)
        Me._Label4_1.TabIndex = 111
        Me._Label4_1.Text = "F1"
        '
        '_Label4_2
        '
        Me._Label4_2.AutoSize = True
        Me._Label4_2.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_2.Location = New System.Drawing.Point(469, 45)
        Me._Label4_2.Name = "_Label4_2"
        Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_2.Size = New System.Drawing.Size(20, 13)
        Me._Label4_2.TabIndex = 110
        Me._Label4_2.Text = "F2"
        '
        '_Label4_3
        '
        Me._Label4_3.AutoSize = True
        Me._Label4_3.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_3.Location = New System.Drawing.Point(437, 45)
        Me._Label4_3.Name = "_Label4_3"
        Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_3.Size = New System.Drawing.Size(20, 13)
        Me._Label4_3.TabIndex = 109
        Me._Label4_3.Text = "F3"
        '
        '_Label4_4
        '
        Me._Label4_4.AutoSize = True
        Me._Label4_4.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_4.Location = New System.Drawing.Point(405, 45)
        Me._Label4_4.Name = "_Label4_4"
        Me._Label4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_4.Size = New System.Drawing.Size(20, 13)
        Me._Label4_4.TabIndex = 108
        Me._Label4_4.Text = "F4"
        '
        '_Label4_5
        '
        Me._Label4_5.AutoSize = True
        Me._Label4_5.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_5.Location = New System.Drawing.Point(373, 45)
        Me._Label4_5.Name = "_Label4_5"
        Me._Label4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_5.Size = New System.Drawing.Size(20, 13)
        Me._Label4_5.TabIndex = 107
        Me._Label4_5.Text = "F5"
        '
        '_Label4_6
        '
        Me._Label4_6.AutoSize = True
        Me._Label4_6.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_6.Location = New System.Drawing.Point(341, 45)
        Me._Label4_6.Name = "_Label4_6"
        Me._Label4_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_6.Size = New System.Drawing.Size(20, 13)
        Me._Label4_6.TabIndex = 106
        Me._Label4_6.Text = "F6"
        '
        '_Label4_7
        '
        Me._Label4_7.AutoSize = True
        Me._Label4_7.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_7.Location = New System.Drawing.Point(309, 45)
        Me._Label4_7.Name = "_Label4_7"
        Me._Label4_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_7.Size = New System.Drawing.Size(20, 13)
        Me._Label4_7.TabIndex = 105
        Me._Label4_7.Text = "F7"
        '
        '_Label4_8
        '
        Me._Label4_8.AutoSize = True
        Me._Label4_8.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_8.Location = New System.Drawing.Point(277, 45)
        Me._Label4_8.Name = "_Label4_8"
        Me._Label4_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_8.Size = New System.Drawing.Size(20, 13)
        Me._Label4_8.TabIndex = 104
        Me._Label4_8.Text = "F8"
        '
        '_Label4_9
        '
        Me._Label4_9.AutoSize = True
        Me._Label4_9.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_9.Location = New System.Drawing.Point(245, 45)
        Me._Label4_9.Name = "_Label4_9"
        Me._Label4_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_9.Size = New System.Drawing.Size(20, 13)
        Me._Label4_9.TabIndex = 103
        Me._Label4_9.Text = "F9"
        '
        '_Label4_10
        '
        Me._Label4_10.AutoSize = True
        Me._Label4_10.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_10.Location = New System.Drawing.Point(208, 45)
        Me._Label4_10.Name = "_Label4_10"
        Me._Label4_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_10.Size = New System.Drawing.Size(27, 13)
        Me._Label4_10.TabIndex = 102
        Me._Label4_10.Text = "F10"
        '
        '_Label4_11
        '
        Me._Label4_11.AutoSize = True
        Me._Label4_11.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_11.Location = New System.Drawing.Point(176, 45)
        Me._Label4_11.Name = "_Label4_11"
        Me._Label4_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_11.Size = New System.Drawing.Size(27, 13)
        Me._Label4_11.TabIndex = 101
        Me._Label4_11.Text = "F11"
        '
        '_Label4_12
        '
        Me._Label4_12.AutoSize = True
        Me._Label4_12.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_12.Location = New System.Drawing.Point(144, 45)
        Me._Label4_12.Name = "_Label4_12"
        Me._Label4_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_12.Size = New System.Drawing.Size(27, 13)
        Me._Label4_12.TabIndex = 100
        Me._Label4_12.Text = "F12"
        '
        '_Label4_13
        '
        Me._Label4_13.AutoSize = True
        Me._Label4_13.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_13.Location = New System.Drawing.Point(114, 45)
        Me._Label4_13.Name = "_Label4_13"
        Me._Label4_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_13.Size = New System.Drawing.Size(27, 13)
        Me._Label4_13.TabIndex = 99
        Me._Label4_13.Text = "F13"
        '
        '_Label4_14
        '
        Me._Label4_14.AutoSize = True
        Me._Label4_14.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_14.Location = New System.Drawing.Point(81, 45)
        Me._Label4_14.Name = "_Label4_14"
        Me._Label4_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_14.Size = New System.Drawing.Size(27, 13)
        Me._Label4_14.TabIndex = 98
        Me._Label4_14.Text = "F14"
        '
        '_Label4_15
        '
        Me._Label4_15.AutoSize = True
        Me._Label4_15.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me._Label4_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_15.Location = New System.Drawing.Point(48, 45)
        Me._Label4_15.Name = "_Label4_15"
        Me._Label4_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_15.Size = New System.Drawing.Size(27, 13)
        Me._Label4_15.TabIndex = 97
        Me._Label4_15.Text = "F15"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(44, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(520, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 129
        Me.PictureBox1.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._Digit_FL_7)
        Me.Frame3.Controls.Add(Me._Digit_FL_6)
        Me.Frame3.Controls.Add(Me._Digit_FL_5)
        Me.Frame3.Controls.Add(Me._Digit_FL_4)
        Me.Frame3.Controls.Add(Me._Digit_FL_3)
        Me.Frame3.Controls.Add(Me._Digit_FL_2)
        Me.Frame3.Controls.Add(Me._Digit_FL_1)
        Me.Frame3.Controls.Add(Me._Digit_CNT_7)
        Me.Frame3.Controls.Add(Me._Digit_CNT_6)
        Me.Frame3.Controls.Add(Me._Digit_CNT_5)
        Me.Frame3.Controls.Add(Me._Digit_CNT_4)
        Me.Frame3.Controls.Add(Me._Digit_CNT_3)
        Me.Frame3.Controls.Add(Me._Digit_CNT_2)
        Me.Frame3.Controls.Add(Me._Digit_CNT_1)
        Me.Frame3.Controls.Add(Me._Digit_FL_0)
        Me.Frame3.Controls.Add(Me._Digit_CNT_0)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_0)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_1)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_2)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_3)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_4)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_5)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_6)
        Me.Frame3.Controls.Add(Me._Label_CNT_Name_7)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_0)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_1)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_2)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_3)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_4)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_5)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_6)
        Me.Frame3.Controls.Add(Me._Label_FL_Name_7)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_0)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_1)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_2)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_3)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_4)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_5)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_6)
        Me.Frame3.Controls.Add(Me._Label_FL_Unit_7)
        Me.Frame3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(5, 268)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(609, 215)
        Me.Frame3.TabIndex = 39
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Contadores / Caudalimetros"
        '
        '_Digit_FL_7
        '
        Me._Digit_FL_7.BackColor = System.Drawing.Color.Black
        Me._Digit_FL_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_FL_7.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_FL_7.ForeColor = System.Drawing.Color.Red
        Me._Digit_FL_7.Location = New System.Drawing.Point(424, 189)
        Me._Digit_FL_7.Name = "_Digit_FL_7"
        Me._Digit_FL_7.Size = New System.Drawing.Size(123, 25)
        Me._Digit_FL_7.TabIndex = 111
        Me._Digit_FL_7.Text = "0.0"
        Me._Digit_FL_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_FL_6
        '
        Me._Digit_FL_6.BackColor = System.Drawing.Color.Black
        Me._Digit_FL_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_FL_6.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_FL_6.ForeColor = System.Drawing.Color.Red
        Me._Digit_FL_6.Location = New System.Drawing.Point(424, 164)
        Me._Digit_FL_6.Name = "_Digit_FL_6"
        Me._Digit_FL_6.Size = New System.Drawing.Size(123, 25)
        Me._Digit_FL_6.TabIndex = 110
        Me._Digit_FL_6.Text = "0.0"
        Me._Digit_FL_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_FL_5
        '
        Me._Digit_FL_5.BackColor = System.Drawing.Color.Black
        Me._Digit_FL_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_FL_5.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_FL_5.ForeColor = System.Drawing.Color.Red
        Me._Digit_FL_5.Location = New System.Drawing.Point(424, 139)
        Me._Digit_FL_5.Name = "_Digit_FL_5"
        Me._Digit_FL_5.Size = New System.Drawing.Size(123, 25)
        Me._Digit_FL_5.TabIndex = 109
        Me._Digit_FL_5.Text = "0.0"
        Me._Digit_FL_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_FL_4
        '
        Me._Digit_FL_4.BackColor = System.Drawing.Color.Black
        Me._Digit_FL_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_FL_4.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_FL_4.ForeColor = System.Drawing.Color.Red
        Me._Digit_FL_4.Location = New System.Drawing.Point(424, 114)
        Me._Digit_FL_4.Name = "_Digit_FL_4"
        Me._Digit_FL_4.Size = New System.Drawing.Size(123, 25)
        Me._Digit_FL_4.TabIndex = 108
        Me._Digit_FL_4.Text = "0.0"
        Me._Digit_FL_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_FL_3
        '
        Me._Digit_FL_3.BackColor = System.Drawing.Color.Black
        Me._Digit_FL_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_FL_3.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_FL_3.ForeColor = System.Drawing.Color.Red
        Me._Digit_FL_3.Location = New System.Drawing.Point(424, 89)
        Me._Digit_FL_3.Name = "_Digit_FL_3"
        Me._Digit_FL_3.Size = New System.Drawing.Size(123, 25)
        Me._Digit_FL_3.TabIndex = 107
        Me._Digit_FL_3.Text = "0.0"
        Me._Digit_FL_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_FL_2
        '
        Me._Digit_FL_2.BackColor = System.Drawing.Color.Black
        Me._Digit_FL_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_FL_2.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_FL_2.ForeColor = System.Drawing.Color.Red
        Me._Digit_FL_2.Location = New System.Drawing.Point(424, 64)
        Me._Digit_FL_2.Name = "_Digit_FL_2"
        Me._Digit_FL_2.Size = New System.Drawing.Size(123, 25)
        Me._Digit_FL_2.TabIndex = 106
        Me._Digit_FL_2.Text = "0.0"
        Me._Digit_FL_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_FL_1
        '
        Me._Digit_FL_1.BackColor = System.Drawing.Color.Black
        Me._Digit_FL_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_FL_1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_FL_1.ForeColor = System.Drawing.Color.Red
        Me._Digit_FL_1.Location = New System.Drawing.Point(424, 39)
        Me._Digit_FL_1.Name = "_Digit_FL_1"
        Me._Digit_FL_1.Size = New System.Drawing.Size(123, 25)
        Me._Digit_FL_1.TabIndex = 105
        Me._Digit_FL_1.Text = "0.0"
        Me._Digit_FL_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_CNT_7
        '
        Me._Digit_CNT_7.BackColor = System.Drawing.Color.Black
        Me._Digit_CNT_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_CNT_7.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_CNT_7.ForeColor = System.Drawing.Color.Red
        Me._Digit_CNT_7.Location = New System.Drawing.Point(141, 189)
        Me._Digit_CNT_7.Name = "_Digit_CNT_7"
        Me._Digit_CNT_7.Size = New System.Drawing.Size(123, 25)
        Me._Digit_CNT_7.TabIndex = 104
        Me._Digit_CNT_7.Text = "0"
        Me._Digit_CNT_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_CNT_6
        '
        Me._Digit_CNT_6.BackColor = System.Drawing.Color.Black
        Me._Digit_CNT_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_CNT_6.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_CNT_6.ForeColor = System.Drawing.Color.Red
        Me._Digit_CNT_6.Location = New System.Drawing.Point(141, 164)
        Me._Digit_CNT_6.Name = "_Digit_CNT_6"
        Me._Digit_CNT_6.Size = New System.Drawing.Size(123, 25)
        Me._Digit_CNT_6.TabIndex = 103
        Me._Digit_CNT_6.Text = "0"
        Me._Digit_CNT_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Digit_CNT_5
        '
        Me._Digit_CNT_5.BackColor = System.Drawing.Color.Black
        Me._Digit_CNT_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Digit_CNT_5.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Digit_CNT_5.ForeColor = System.Drawing.Color.Red
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
