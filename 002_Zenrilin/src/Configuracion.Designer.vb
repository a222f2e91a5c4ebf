<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Configuracion
#Region "Código generado por el Diseñador de Windows Forms "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()
	End Sub
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents PassBut As System.Windows.Forms.Button
	Public WithEvents FrameOpciones As System.Windows.Forms.GroupBox
	Public WithEvents CheckEnvSMS As System.Windows.Forms.CheckBox
	Public WithEvents CheckTReal As System.Windows.Forms.CheckBox
	Public WithEvents CheckGraficos As System.Windows.Forms.CheckBox
	Public WithEvents CheckHistoricos As System.Windows.Forms.CheckBox
	Public WithEvents ComboSonido As System.Windows.Forms.ComboBox
	Public WithEvents ComboRepe As System.Windows.Forms.ComboBox
	Public WithEvents LabelSonido As System.Windows.Forms.Label
	Public WithEvents LabelRepe As System.Windows.Forms.Label
	Public WithEvents CancelBut As System.Windows.Forms.Button
	Public WithEvents OKBut As System.Windows.Forms.Button
	Public WithEvents CambiarBut As System.Windows.Forms.Button
	Public WithEvents BDPathText As System.Windows.Forms.TextBox
	Public WithEvents HistExpire As System.Windows.Forms.TextBox
	Public WithEvents AlarmExpire As System.Windows.Forms.TextBox
	Public WithEvents LabelRuta As System.Windows.Forms.Label
	Public WithEvents LabelCaducidadAlarmas As System.Windows.Forms.Label
	Public WithEvents LabelMonth1 As System.Windows.Forms.Label
	Public WithEvents LabelCaducidadHistorico As System.Windows.Forms.Label
	Public WithEvents LabelMonth2 As System.Windows.Forms.Label
	Public WithEvents VelocidadRemota As System.Windows.Forms.ComboBox
	Public WithEvents CMSText As System.Windows.Forms.TextBox
	Public WithEvents PuertoLocal As System.Windows.Forms.ComboBox
	Public WithEvents PuertoRemota As System.Windows.Forms.ComboBox
	Public WithEvents SMSEnabled As System.Windows.Forms.CheckBox
	Public WithEvents RemoteComEnabled As System.Windows.Forms.CheckBox
	Public WithEvents CheckDebug As System.Windows.Forms.CheckBox
	Public WithEvents CMSLabel As System.Windows.Forms.Label
	Public WithEvents LabelLocalCom As System.Windows.Forms.Label
	Public WithEvents LabelGsmCom As System.Windows.Forms.Label
	Public WithEvents INIConfigPathText As System.Windows.Forms.TextBox
	Friend WithEvents LabelRutaINIConfig As System.Windows.Forms.Label
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents FrameTCP As System.Windows.Forms.GroupBox
	Friend WithEvents LabelPuerto As System.Windows.Forms.Label
	Friend WithEvents LabelLocalHost As System.Windows.Forms.Label
	Public WithEvents Puerto As System.Windows.Forms.TextBox
	Public WithEvents LocalHost As System.Windows.Forms.TextBox
	Public WithEvents AlarmBeep As System.Windows.Forms.CheckBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents ComboLang As System.Windows.Forms.ComboBox
	Public WithEvents INICambiarBut As System.Windows.Forms.Button
	Friend WithEvents TCPIPComEnabled As System.Windows.Forms.CheckBox
    Public WithEvents CheckHistorAsAlarm As System.Windows.Forms.CheckBox
    Public WithEvents LabelRutaReport As System.Windows.Forms.Label
    Public WithEvents LabelHora As System.Windows.Forms.Label
    Public WithEvents RPCambiarBut As System.Windows.Forms.Button
    Public WithEvents RPPathText As System.Windows.Forms.TextBox
    Public WithEvents DTPicker As System.Windows.Forms.DateTimePicker
    Public WithEvents FrameInformes As System.Windows.Forms.GroupBox
    Friend WithEvents FrameGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents FrameAlerta As System.Windows.Forms.GroupBox
    Friend WithEvents FrameBBDD As System.Windows.Forms.GroupBox
    Friend WithEvents FrameComs As System.Windows.Forms.GroupBox
    Friend WithEvents LabelInitString As System.Windows.Forms.Label
    Friend WithEvents InitString As System.Windows.Forms.TextBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configuracion))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PassBut = New System.Windows.Forms.Button()
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboLang = New System.Windows.Forms.ComboBox()
        Me.CheckEnvSMS = New System.Windows.Forms.CheckBox()
        Me.CheckTReal = New System.Windows.Forms.CheckBox()
        Me.CheckGraficos = New System.Windows.Forms.CheckBox()
        Me.CheckHistoricos = New System.Windows.Forms.CheckBox()
        Me.FrameAlerta = New System.Windows.Forms.GroupBox()
        Me.ComboSonido = New System.Windows.Forms.ComboBox()
        Me.ComboRepe = New System.Windows.Forms.ComboBox()
        Me.AlarmBeep = New System.Windows.Forms.CheckBox()
        Me.LabelSonido = New System.Windows.Forms.Label()
        Me.LabelRepe = New System.Windows.Forms.Label()
        Me.CancelBut = New System.Windows.Forms.Button()
        Me.OKBut = New System.Windows.Forms.Button()
        Me.FrameBBDD = New System.Windows.Forms.GroupBox()
        Me.CambiarBut = New System.Windows.Forms.Button()
        Me.BDPathText = New System.Windows.Forms.TextBox()
        Me.HistExpire = New System.Windows.Forms.TextBox()
        Me.AlarmExpire = New System.Windows.Forms.TextBox()
        Me.LabelRuta = New System.Windows.Forms.Label()
        Me.LabelCaducidadAlarmas = New System.Windows.Forms.Label()
        Me.LabelMonth1 = New System.Windows.Forms.Label()
        Me.LabelCaducidadHistorico = New System.Windows.Forms.Label()
        Me.LabelMonth2 = New System.Windows.Forms.Label()
        Me.CheckHistorAsAlarm = New System.Windows.Forms.CheckBox()
        Me.INICambiarBut = New System.Windows.Forms.Button()
        Me.INIConfigPathText = New System.Windows.Forms.TextBox()
        Me.LabelRutaINIConfig = New System.Windows.Forms.Label()
        Me.FrameComs = New System.Windows.Forms.GroupBox()
        Me.InitString = New System.Windows.Forms.TextBox()
        Me.LabelInitString = New System.Windows.Forms.Label()
        Me.VelocidadRemota = New System.Windows.Forms.ComboBox()
        Me.CMSText = New System.Windows.Forms.TextBox()
        Me.PuertoLocal = New System.Windows.Forms.ComboBox()
        Me.PuertoRemota = New System.Windows.Forms.ComboBox()
        Me.SMSEnabled = New System.Windows.Forms.CheckBox()
        Me.RemoteComEnabled = New System.Windows.Forms.CheckBox()
        Me.CheckDebug = New System.Windows.Forms.CheckBox()
        Me.CMSLabel = New System.Windows.Forms.Label()
        Me.LabelLocalCom = New System.Windows.Forms.Label()
        Me.LabelGsmCom = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FrameTCP = New System.Windows.Forms.GroupBox()
        Me.Puerto = New System.Windows.Forms.TextBox()
        Me.LocalHost = New System.Windows.Forms.TextBox()
        Me.LabelPuerto = New System.Windows.Forms.Label()
        Me.LabelLocalHost = New System.Windows.Forms.Label()
        Me.TCPIPComEnabled = New System.Windows.Forms.CheckBox()
        Me.LabelRutaReport = New System.Windows.Forms.Label()
        Me.LabelHora = New System.Windows.Forms.Label()
        Me.RPCambiarBut = New System.Windows.Forms.Button()
        Me.RPPathText = New System.Windows.Forms.TextBox()
        Me.DTPicker = New System.Windows.Forms.DateTimePicker()
        Me.FrameInformes = New System.Windows.Forms.GroupBox()
        Me.FrameGeneral = New System.Windows.Forms.GroupBox()
        Me.FrameOpciones.SuspendLayout()
        Me.FrameAlerta.SuspendLayout()
        Me.FrameBBDD.SuspendLayout()
        Me.FrameComs.SuspendLayout()
        Me.FrameTCP.SuspendLayout()
        Me.FrameInformes.SuspendLayout()
        Me.FrameGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'PassBut
        '
        Me.PassBut.BackColor = System.Drawing.SystemColors.Control
        Me.PassBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PassBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PassBut.Image = CType(resources.GetObject("PassBut.Image"), System.Drawing.Image)
        Me.PassBut.Location = New System.Drawing.Point(300, 447)
        Me.PassBut.Name = "PassBut"
        Me.PassBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PassBut.Size = New System.Drawing.Size(217, 42)
        Me.PassBut.TabIndex = 56
        Me.PassBut.Text = "Cambiar contraseña de administrador"
        Me.PassBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PassBut.UseVisualStyleBackColor = False
        '
        'FrameOpciones
        '
        Me.FrameOpciones.BackColor = System.Drawing.SystemColors.Control
        Me.FrameOpciones.Controls.Add(Me.Label1)
        Me.FrameOpciones.Controls.Add(Me.ComboLang)
        Me.FrameOpciones.Controls.Add(Me.CheckEnvSMS)
        Me.FrameOpciones.Controls.Add(Me.CheckTReal)
        Me.FrameOpciones.Controls.Add(Me.CheckGraficos)
        Me.FrameOpciones.Controls.Add(Me.CheckHistoricos)
        Me.FrameOpciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameOpciones.Location = New System.Drawing.Point(15, 375)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameOpciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameOpciones.Size = New System.Drawing.Size(217, 124)
        Me.FrameOpciones.TabIndex = 55
        Me.FrameOpciones.TabStop = False
        Me.FrameOpciones.Text = "Opciones"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Language:"
        '
        'ComboLang
        '
        Me.ComboLang.BackColor = System.Drawing.SystemColors.Window
        Me.ComboLang.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboLang.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboLang.Location = New System.Drawing.Point(78, 93)
        Me.ComboLang.Name = "ComboLang"
        Me.ComboLang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboLang.Size = New System.Drawing.Size(129, 21)
        Me.ComboLang.TabIndex = 40
        '
        'CheckEnvSMS
        '
        Me.CheckEnvSMS.BackColor = System.Drawing.SystemColors.Control
        Me.CheckEnvSMS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckEnvSMS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEnvSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckEnvSMS.Location = New System.Drawing.Point(16, 68)
        Me.CheckEnvSMS.Name = "CheckEnvSMS"
        Me.CheckEnvSMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckEnvSMS.Size = New System.Drawing.Size(193, 17)
        Me.CheckEnvSMS.TabIndex = 39
        Me.CheckEnvSMS.Text = "Mostrar ""Enviar SMS"""
        Me.CheckEnvSMS.UseVisualStyleBackColor = False
        '
        'CheckTReal
        '
        Me.CheckTReal.BackColor = System.Drawing.SystemColors.Control
        Me.CheckTReal.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckTReal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTReal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckTReal.Location = New System.Drawing.Point(16, 52)
        Me.CheckTReal.Name = "CheckTReal"
        Me.CheckTReal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckTReal.Size = New System.Drawing.Size(193, 17)
        Me.CheckTReal.TabIndex = 38
        Me.CheckTReal.Text = "Mostrar ""Tiempo Real"""
        Me.CheckTReal.UseVisualStyleBackColor = False
        '
        'CheckGraficos
        '
        Me.CheckGraficos.BackColor = System.Drawing.SystemColors.Control
        Me.CheckGraficos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckGraficos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckGraficos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckGraficos.Location = New System.Drawing.Point(16, 36)
        Me.CheckGraficos.Name = "CheckGraficos"
        Me.CheckGraficos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckGraficos.Size = New System.Drawing.Size(193, 17)
        Me.CheckGraficos.TabIndex = 37
        Me.CheckGraficos.Text = "Mostrar ""Graficos"""
        Me.CheckGraficos.UseVisualStyleBackColor = False
        '
        'CheckHistoricos
        '
        Me.CheckHistoricos.BackColor = System.Drawing.SystemColors.Control
        Me.CheckHistoricos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckHistoricos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckHistoricos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckHistoricos.Location = New System.Drawing.Point(16, 20)
        Me.CheckHistoricos.Name = "CheckHistoricos"
        Me.CheckHistoricos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckHistoricos.Size = New System.Drawing.Size(193, 17)
        Me.CheckHistoricos.TabIndex = 36
        Me.CheckHistoricos.Text = "Mostrar ""Historicos"""
        Me.CheckHistoricos.UseVisualStyleBackColor = False
        '
        'FrameAlerta
        '
        Me.FrameAlerta.BackColor = System.Drawing.SystemColors.Control
        Me.FrameAlerta.Controls.Add(Me.ComboSonido)
        Me.FrameAlerta.Controls.Add(Me.ComboRepe)
        Me.FrameAlerta.Controls.Add(Me.LabelSonido)
        Me.FrameAlerta.Controls.Add(Me.LabelRepe)
        Me.FrameAlerta.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameAlerta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameAlerta.Location = New System.Drawing.Point(15, 280)
        Me.FrameAlerta.Name = "FrameAlerta"
        Me.FrameAlerta.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameAlerta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameAlerta.Size = New System.Drawing.Size(217, 89)
        Me.FrameAlerta.TabIndex = 53
        Me.FrameAlerta.TabStop = False
        Me.FrameAlerta.Text = "Alertas sonoras"
        '
        'ComboSonido
        '
        Me.ComboSonido.BackColor = System.Drawing.SystemColors.Window
        Me.ComboSonido.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboSonido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSonido.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSonido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboSonido.Location = New System.Drawing.Point(104, 57)
        Me.ComboSonido.Name = "ComboSonido"
        Me.ComboSonido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboSonido.Size = New System.Drawing.Size(97, 21)
        Me.ComboSonido.TabIndex = 24
        '
        'ComboRepe
        '
        Me.ComboRepe.BackColor = System.Drawing.SystemColors.Window
        Me.ComboRepe.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboRepe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRepe.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboRepe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboRepe.Location = New System.Drawing.Point(16, 57)
        Me.ComboRepe.Name = "ComboRepe"
        Me.ComboRepe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboRepe.Size = New System.Drawing.Size(65, 21)
        Me.ComboRepe.TabIndex = 23
        '
        'AlarmBeep
        '
        Me.AlarmBeep.AutoSize = True
        Me.AlarmBeep.BackColor = System.Drawing.SystemColors.Control
        Me.AlarmBeep.Cursor = System.Windows.Forms.Cursors.Default
        Me.AlarmBeep.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmBeep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AlarmBeep.Location = New System.Drawing.Point(32, 302)
        Me.AlarmBeep.Name = "AlarmBeep"
        Me.AlarmBeep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AlarmBeep.Size = New System.Drawing.Size(165, 17)
        Me.AlarmBeep.TabIndex = 60
        Me.AlarmBeep.Text = "Habilitar alertas sonoras"
        Me.AlarmBeep.UseVisualStyleBackColor = False
        '
        'LabelSonido
        '
        Me.LabelSonido.AutoSize = True
        Me.LabelSonido.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSonido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSonido.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSonido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSonido.Location = New System.Drawing.Point(104, 41)
        Me.LabelSonido.Name = "LabelSonido"
        Me.LabelSonido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSonido.Size = New System.Drawing.Size(51, 13)
        Me.LabelSonido.TabIndex = 26
        Me.LabelSonido.Text = "Sonido:"
        '
        'LabelRepe
        '
        Me.LabelRepe.AutoSize = True
        Me.LabelRepe.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRepe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRepe.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRepe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRepe.Location = New System.Drawing.Point(16, 41)
        Me.LabelRepe.Name = "LabelRepe"
        Me.LabelRepe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRepe.Size = New System.Drawing.Size(71, 13)
        Me.LabelRepe.TabIndex = 25
        Me.LabelRepe.Text = "Repeticion:"
        '
        'CancelBut
        '
        Me.CancelBut.BackColor = System.Drawing.SystemColors.Control
        Me.CancelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelBut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelBut.Image = CType(resources.GetObject("CancelBut.Image"), System.Drawing.Image)
        Me.CancelBut.Location = New System.Drawing.Point(418, 505)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelBut.Size = New System.Drawing.Size(121, 38)
        Me.CancelBut.TabIndex = 52
        Me.CancelBut.Text = "Cancelar"
        Me.CancelBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CancelBut.UseVisualStyleBackColor = False
        '
        'OKBut
        '
        Me.OKBut.BackColor = System.Drawing.SystemColors.Control
        Me.OKBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKBut.Font = New System.Drawing.Font("Verdana", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKBut.Image = CType(resources.GetObject("OKBut.Image"), System.Drawing.Image)
        Me.OKBut.Location = New System.Drawing.Point(291, 505)
        Me.OKBut.Name = "OKBut"
        Me.OKBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKBut.Size = New System.Drawing.Size(121, 38)
        Me.OKBut.TabIndex = 51
        Me.OKBut.Text = "Aceptar"
        Me.OKBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OKBut.UseVisualStyleBackColor = False
        '
        'FrameBBDD
        '
        Me.FrameBBDD.BackColor = System.Drawing.SystemColors.Control
        Me.FrameBBDD.Controls.Add(Me.CambiarBut)
        Me.FrameBBDD.Controls.Add(Me.BDPathText)
        Me.FrameBBDD.Controls.Add(Me.HistExpire)
        Me.FrameBBDD.Controls.Add(Me.AlarmExpire)
        Me.FrameBBDD.Controls.Add(Me.LabelRuta)
        Me.FrameBBDD.Controls.Add(Me.LabelCaducidadAlarmas)
        Me.FrameBBDD.Controls.Add(Me.LabelMonth1)
        Me.FrameBBDD.Controls.Add(Me.LabelCaducidadHistorico)
        Me.FrameBBDD.Controls.Add(Me.LabelMonth2)
        Me.FrameBBDD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameBBDD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameBBDD.Location = New System.Drawing.Point(239, 119)
        Me.FrameBBDD.Name = "FrameBBDD"
        Me.FrameBBDD.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameBBDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameBBDD.Size = New System.Drawing.Size(329, 113)
        Me.FrameBBDD.TabIndex = 50
        Me.FrameBBDD.TabStop = False
        Me.FrameBBDD.Text = "Bases de Datos"
        '
        'CambiarBut
        '
        Me.CambiarBut.BackColor = System.Drawing.SystemColors.Control
        Me.CambiarBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CambiarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CambiarBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CambiarBut.Image = CType(resources.GetObject("CambiarBut.Image"), System.Drawing.Image)
        Me.CambiarBut.Location = New System.Drawing.Point(230, 80)
        Me.CambiarBut.Name = "CambiarBut"
        Me.CambiarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CambiarBut.Size = New System.Drawing.Size(86, 23)
        Me.CambiarBut.TabIndex = 20
        Me.CambiarBut.Text = "Cambiar"
        Me.CambiarBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CambiarBut.UseVisualStyleBackColor = False
        '
        'BDPathText
        '
        Me.BDPathText.AcceptsReturn = True
        Me.BDPathText.BackColor = System.Drawing.SystemColors.Window
        Me.BDPathText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BDPathText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDPathText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BDPathText.Location = New System.Drawing.Point(11, 81)
        Me.BDPathText.MaxLength = 0
        Me.BDPathText.Name = "BDPathText"
        Me.BDPathText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDPathText.Size = New System.Drawing.Size(219, 21)
        Me.BDPathText.TabIndex = 19
        '
        'HistExpire
        '
        Me.HistExpire.AcceptsReturn = True
        Me.HistExpire.BackColor = System.Drawing.SystemColors.Window
        Me.HistExpire.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HistExpire.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistExpire.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HistExpire.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HistExpire.Location = New System.Drawing.Point(224, 37)
        Me.HistExpire.MaxLength = 0
        Me.HistExpire.Name = "HistExpire"
        Me.HistExpire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HistExpire.Size = New System.Drawing.Size(25, 21)
        Me.HistExpire.TabIndex = 8
        Me.HistExpire.Text = "0"
        Me.HistExpire.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AlarmExpire
        '
        Me.AlarmExpire.AcceptsReturn = True
        Me.AlarmExpire.BackColor = System.Drawing.SystemColors.Window
        Me.AlarmExpire.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AlarmExpire.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmExpire.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AlarmExpire.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AlarmExpire.Location = New System.Drawing.Point(224, 17)
        Me.AlarmExpire.MaxLength = 0
        Me.AlarmExpire.Name = "AlarmExpire"
        Me.AlarmExpire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AlarmExpire.Size = New System.Drawing.Size(25, 21)
        Me.AlarmExpire.TabIndex = 7
        Me.AlarmExpire.Text = "0"
        Me.AlarmExpire.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelRuta
        '
        Me.LabelRuta.AutoSize = True
        Me.LabelRuta.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRuta.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRuta.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRuta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRuta.Location = New System.Drawing.Point(8, 65)
        Me.LabelRuta.Name = "LabelRuta"
        Me.LabelRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRuta.Size = New System.Drawing.Size(154, 13)
        Me.LabelRuta.TabIndex = 18
        Me.LabelRuta.Text = "Ruta de la base de datos:"
        '
        'LabelCaducidadAlarmas
        '
        Me.LabelCaducidadAlarmas.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCaducidadAlarmas.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCaducidadAlarmas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaducidadAlarmas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCaducidadAlarmas.Location = New System.Drawing.Point(6, 21)
        Me.LabelCaducidadAlarmas.Name = "LabelCaducidadAlarmas"
        Me.LabelCaducidadAlarmas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCaducidadAlarmas.Size = New System.Drawing.Size(209, 17)
        Me.LabelCaducidadAlarmas.TabIndex = 13
        Me.LabelCaducidadAlarmas.Text = "Caducidad base de datos alarmas:"
        Me.LabelCaducidadAlarmas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelMonth1
        '
        Me.LabelMonth1.AutoSize = True
        Me.LabelMonth1.BackColor = System.Drawing.SystemColors.Control
        Me.LabelMonth1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMonth1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMonth1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMonth1.Location = New System.Drawing.Point(256, 21)
        Me.LabelMonth1.Name = "LabelMonth1"
        Me.LabelMonth1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMonth1.Size = New System.Drawing.Size(44, 13)
        Me.LabelMonth1.TabIndex = 12
        Me.LabelMonth1.Text = "meses"
        '
        'LabelCaducidadHistorico
        '
        Me.LabelCaducidadHistorico.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCaducidadHistorico.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCaducidadHistorico.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaducidadHistorico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCaducidadHistorico.Location = New System.Drawing.Point(9, 37)
        Me.LabelCaducidadHistorico.Name = "LabelCaducidadHistorico"
        Me.LabelCaducidadHistorico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCaducidadHistorico.Size = New System.Drawing.Size(214, 17)
        Me.LabelCaducidadHistorico.TabIndex = 11
        Me.LabelCaducidadHistorico.Text = "Caducidad base de datos históricos:"
        Me.LabelCaducidadHistorico.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelMonth2
        '
        Me.LabelMonth2.AutoSize = True
        Me.LabelMonth2.BackColor = System.Drawing.SystemColors.Control
        Me.LabelMonth2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMonth2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMonth2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMonth2.Location = New System.Drawing.Point(256, 37)
        Me.LabelMonth2.Name = "LabelMonth2"
        Me.LabelMonth2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMonth2.Size = New System.Drawing.Size(44, 13)
        Me.LabelMonth2.TabIndex = 10
        Me.LabelMonth2.Text = "meses"
        '
        'CheckHistorAsAlarm
        '
        Me.CheckHistorAsAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.CheckHistorAsAlarm.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckHistorAsAlarm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckHistorAsAlarm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckHistorAsAlarm.Location = New System.Drawing.Point(13, 67)
        Me.CheckHistorAsAlarm.Name = "CheckHistorAsAlarm"
        Me.CheckHistorAsAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckHistorAsAlarm.Size = New System.Drawing.Size(292, 25)
        Me.CheckHistorAsAlarm.TabIndex = 24
        Me.CheckHistorAsAlarm.Text = "Tratar registros por evento como alarmas"
        Me.CheckHistorAsAlarm.UseVisualStyleBackColor = False
        '
        'INICambiarBut
        '
        Me.INICambiarBut.BackColor = System.Drawing.SystemColors.Control
        Me.INICambiarBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.INICambiarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INICambiarBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.INICambiarBut.Image = CType(resources.GetObject("INICambiarBut.Image"), System.Drawing.Image)
        Me.INICambiarBut.Location = New System.Drawing.Point(230, 37)
        Me.INICambiarBut.Name = "INICambiarBut"
        Me.INICambiarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.INICambiarBut.Size = New System.Drawing.Size(86, 23)
        Me.INICambiarBut.TabIndex = 23
        Me.INICambiarBut.Text = "Cambiar"
        Me.INICambiarBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.INICambiarBut.UseVisualStyleBackColor = False
        '
        'INIConfigPathText
        '
        Me.INIConfigPathText.AcceptsReturn = True
        Me.INIConfigPathText.BackColor = System.Drawing.SystemColors.Window
        Me.INIConfigPathText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.INIConfigPathText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INIConfigPathText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.INIConfigPathText.Location = New System.Drawing.Point(11, 38)
        Me.INIConfigPathText.MaxLength = 0
        Me.INIConfigPathText.Name = "INIConfigPathText"
        Me.INIConfigPathText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.INIConfigPathText.Size = New System.Drawing.Size(219, 21)
        Me.INIConfigPathText.TabIndex = 22
        '
        'LabelRutaINIConfig
        '
        Me.LabelRutaINIConfig.AutoSize = True
        Me.LabelRutaINIConfig.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRutaINIConfig.Location = New System.Drawing.Point(9, 23)
        Me.LabelRutaINIConfig.Name = "LabelRutaINIConfig"
        Me.LabelRutaINIConfig.Size = New System.Drawing.Size(305, 13)
        Me.LabelRutaINIConfig.TabIndex = 21
        Me.LabelRutaINIConfig.Text = "Ruta del archivo de configuración de las estaciones:"
        '
        'FrameComs
        '
        Me.FrameComs.BackColor = System.Drawing.SystemColors.Control
        Me.FrameComs.Controls.Add(Me.InitString)
        Me.FrameComs.Controls.Add(Me.LabelInitString)
        Me.FrameComs.Controls.Add(Me.VelocidadRemota)
        Me.FrameComs.Controls.Add(Me.CMSText)
        Me.FrameComs.Controls.Add(Me.PuertoLocal)
        Me.FrameComs.Controls.Add(Me.PuertoRemota)
        Me.FrameComs.Controls.Add(Me.SMSEnabled)
        Me.FrameComs.Controls.Add(Me.RemoteComEnabled)
        Me.FrameComs.Controls.Add(Me.CheckDebug)
        Me.FrameComs.Controls.Add(Me.CMSLabel)
        Me.FrameComs.Controls.Add(Me.LabelLocalCom)
        Me.FrameComs.Controls.Add(Me.LabelGsmCom)
        Me.FrameComs.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameComs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameComs.Location = New System.Drawing.Point(15, 15)
        Me.FrameComs.Name = "FrameComs"
        Me.FrameComs.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameComs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameComs.Size = New System.Drawing.Size(217, 259)
        Me.FrameComs.TabIndex = 49
        Me.FrameComs.TabStop = False
        Me.FrameComs.Text = "Parametros de comunicacion"
        '
        'InitString
        '
        Me.InitString.Location = New System.Drawing.Point(16, 224)
        Me.InitString.Name = "InitString"
        Me.InitString.Size = New System.Drawing.Size(169, 21)
        Me.InitString.TabIndex = 43
        '
        'LabelInitString
        '
        Me.LabelInitString.AutoSize = True
        Me.LabelInitString.Location = New System.Drawing.Point(16, 208)
        Me.LabelInitString.Name = "LabelInitString"
        Me.LabelInitString.Size = New System.Drawing.Size(178, 13)
        Me.LabelInitString.TabIndex = 42
        Me.LabelInitString.Text = "Cadena inicializacion modem:"
        '
        'VelocidadRemota
        '
        Me.VelocidadRemota.BackColor = System.Drawing.SystemColors.Window
        Me.VelocidadRemota.Cursor = System.Windows.Forms.Cursors.Default
        Me.VelocidadRemota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VelocidadRemota.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VelocidadRemota.ForeColor = System.Drawing.SystemColors.WindowText
        Me.VelocidadRemota.Location = New System.Drawing.Point(112, 144)
        Me.VelocidadRemota.Name = "VelocidadRemota"
        Me.VelocidadRemota.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VelocidadRemota.Size = New System.Drawing.Size(73, 21)
        Me.VelocidadRemota.TabIndex = 41
        '
        'CMSText
        '
        Me.CMSText.AcceptsReturn = True
        Me.CMSText.BackColor = System.Drawing.SystemColors.Window
        Me.CMSText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CMSText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMSText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CMSText.Location = New System.Drawing.Point(16, 104)
        Me.CMSText.MaxLength = 0
        Me.CMSText.Name = "CMSText"
        Me.CMSText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMSText.Size = New System.Drawing.Size(169, 21)
        Me.CMSText.TabIndex = 33
        '
        'PuertoLocal
        '
        Me.PuertoLocal.BackColor = System.Drawing.SystemColors.Window
        Me.PuertoLocal.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PuertoLocal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PuertoLocal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PuertoLocal.Location = New System.Drawing.Point(16, 184)
        Me.PuertoLocal.Name = "PuertoLocal"
        Me.PuertoLocal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PuertoLocal.Size = New System.Drawing.Size(81, 21)
        Me.PuertoLocal.TabIndex = 15
        '
        'PuertoRemota
        '
        Me.PuertoRemota.BackColor = System.Drawing.SystemColors.Window
        Me.PuertoRemota.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PuertoRemota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PuertoRemota.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PuertoRemota.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PuertoRemota.Location = New System.Drawing.Point(16, 144)
        Me.PuertoRemota.Name = "PuertoRemota"
        Me.PuertoRemota.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PuertoRemota.Size = New System.Drawing.Size(81, 21)
        Me.PuertoRemota.TabIndex = 4
        '
        'SMSEnabled
        '
        Me.SMSEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.SMSEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.SMSEnabled.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SMSEnabled.Location = New System.Drawing.Point(16, 31)
        Me.SMSEnabled.Name = "SMSEnabled"
        Me.SMSEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SMSEnabled.Size = New System.Drawing.Size(198, 37)
        Me.SMSEnabled.TabIndex = 3
        Me.SMSEnabled.Text = "Habilitar recepción de alarmas SMS"
        Me.SMSEnabled.UseVisualStyleBackColor = False
        '
        'RemoteComEnabled
        '
        Me.RemoteComEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.RemoteComEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.RemoteComEnabled.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoteComEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RemoteComEnabled.Location = New System.Drawing.Point(16, 16)
        Me.RemoteComEnabled.Name = "RemoteComEnabled"
        Me.RemoteComEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemoteComEnabled.Size = New System.Drawing.Size(193, 17)
        Me.RemoteComEnabled.TabIndex = 2
        Me.RemoteComEnabled.Text = "Habilitar comunicación remota"
        Me.RemoteComEnabled.UseVisualStyleBackColor = False
        '
        'CheckDebug
        '
        Me.CheckDebug.BackColor = System.Drawing.SystemColors.Control
        Me.CheckDebug.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckDebug.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckDebug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckDebug.Location = New System.Drawing.Point(16, 67)
        Me.CheckDebug.Name = "CheckDebug"
        Me.CheckDebug.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckDebug.Size = New System.Drawing.Size(65, 17)
        Me.CheckDebug.TabIndex = 1
        Me.CheckDebug.Text = "Debug"
        Me.CheckDebug.UseVisualStyleBackColor = False
        '
        'CMSLabel
        '
        Me.CMSLabel.AutoSize = True
        Me.CMSLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CMSLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMSLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMSLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMSLabel.Location = New System.Drawing.Point(16, 88)
        Me.CMSLabel.Name = "CMSLabel"
        Me.CMSLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMSLabel.Size = New System.Drawing.Size(164, 13)
        Me.CMSLabel.TabIndex = 34
        Me.CMSLabel.Text = "Centro de servicio de SMS:"
        '
        'LabelLocalCom
        '
        Me.LabelLocalCom.AutoSize = True
        Me.LabelLocalCom.BackColor = System.Drawing.SystemColors.Control
        Me.LabelLocalCom.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelLocalCom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLocalCom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelLocalCom.Location = New System.Drawing.Point(16, 168)
        Me.LabelLocalCom.Name = "LabelLocalCom"
        Me.LabelLocalCom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelLocalCom.Size = New System.Drawing.Size(160, 13)
        Me.LabelLocalCom.TabIndex = 14
        Me.LabelLocalCom.Text = "Puerto comunicación local:"
        '
        'LabelGsmCom
        '
        Me.LabelGsmCom.AutoSize = True
        Me.LabelGsmCom.BackColor = System.Drawing.SystemColors.Control
        Me.LabelGsmCom.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelGsmCom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGsmCom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelGsmCom.Location = New System.Drawing.Point(16, 128)
        Me.LabelGsmCom.Name = "LabelGsmCom"
        Me.LabelGsmCom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelGsmCom.Size = New System.Drawing.Size(205, 13)
        Me.LabelGsmCom.TabIndex = 5
        Me.LabelGsmCom.Text = "Puerto para comunicación remota:"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "NOTA: la carpeta que elija debe tener permisos de escritura para el usuario actual"
        '
        'FrameTCP
        '
        Me.FrameTCP.Controls.Add(Me.Puerto)
        Me.FrameTCP.Controls.Add(Me.LocalHost)
        Me.FrameTCP.Controls.Add(Me.LabelPuerto)
        Me.FrameTCP.Controls.Add(Me.LabelLocalHost)
        Me.FrameTCP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameTCP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameTCP.Location = New System.Drawing.Point(239, 239)
        Me.FrameTCP.Name = "FrameTCP"
        Me.FrameTCP.Size = New System.Drawing.Size(329, 89)
        Me.FrameTCP.TabIndex = 57
        Me.FrameTCP.TabStop = False
        Me.FrameTCP.Text = "TCP/IP"
        '
        'Puerto
        '
        Me.Puerto.AcceptsReturn = True
        Me.Puerto.BackColor = System.Drawing.SystemColors.Window
        Me.Puerto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Puerto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Puerto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Puerto.Location = New System.Drawing.Point(125, 61)
        Me.Puerto.MaxLength = 0
        Me.Puerto.Name = "Puerto"
        Me.Puerto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Puerto.Size = New System.Drawing.Size(51, 21)
        Me.Puerto.TabIndex = 60
        '
        'LocalHost
        '
        Me.LocalHost.AcceptsReturn = True
        Me.LocalHost.BackColor = System.Drawing.SystemColors.Window
        Me.LocalHost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LocalHost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocalHost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LocalHost.Location = New System.Drawing.Point(125, 38)
        Me.LocalHost.MaxLength = 0
        Me.LocalHost.Name = "LocalHost"
        Me.LocalHost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LocalHost.Size = New System.Drawing.Size(105, 21)
        Me.LocalHost.TabIndex = 59
        '
        'LabelPuerto
        '
        Me.LabelPuerto.AutoSize = True
        Me.LabelPuerto.Location = New System.Drawing.Point(74, 64)
        Me.LabelPuerto.Name = "LabelPuerto"
        Me.LabelPuerto.Size = New System.Drawing.Size(49, 13)
        Me.LabelPuerto.TabIndex = 58
        Me.LabelPuerto.Text = "Puerto:"
        Me.LabelPuerto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelLocalHost
        '
        Me.LabelLocalHost.AutoSize = True
        Me.LabelLocalHost.Location = New System.Drawing.Point(58, 41)
        Me.LabelLocalHost.Name = "LabelLocalHost"
        Me.LabelLocalHost.Size = New System.Drawing.Size(65, 13)
        Me.LabelLocalHost.TabIndex = 1
        Me.LabelLocalHost.Text = "Localhost:"
        Me.LabelLocalHost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TCPIPComEnabled
        '
        Me.TCPIPComEnabled.AutoSize = True
        Me.TCPIPComEnabled.Location = New System.Drawing.Point(251, 257)
        Me.TCPIPComEnabled.Name = "TCPIPComEnabled"
        Me.TCPIPComEnabled.Size = New System.Drawing.Size(167, 17)
        Me.TCPIPComEnabled.TabIndex = 63
        Me.TCPIPComEnabled.Text = "Habilitar comunicacion TCPIP"
        Me.TCPIPComEnabled.UseVisualStyleBackColor = False
        '
        'LabelRutaReport
        '
        Me.LabelRutaReport.AutoSize = True
        Me.LabelRutaReport.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRutaReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRutaReport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRutaReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRutaReport.Location = New System.Drawing.Point(16, 56)
        Me.LabelRutaReport.Name = "LabelRutaReport"
        Me.LabelRutaReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRutaReport.Size = New System.Drawing.Size(130, 13)
        Me.LabelRutaReport.TabIndex = 30
        Me.LabelRutaReport.Text = "Ruta de los informes:"
        '
        'LabelHora
        '
        Me.LabelHora.AutoSize = True
        Me.LabelHora.BackColor = System.Drawing.SystemColors.Control
        Me.LabelHora.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelHora.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelHora.Location = New System.Drawing.Point(16, 24)
        Me.LabelHora.Name = "LabelHora"
        Me.LabelHora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHora.Size = New System.Drawing.Size(124, 13)
        Me.LabelHora.TabIndex = 32
        Me.LabelHora.Text = "Hora de generacion:"
        Me.LabelHora.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RPCambiarBut
        '
        Me.RPCambiarBut.BackColor = System.Drawing.SystemColors.Control
        Me.RPCambiarBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.RPCambiarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPCambiarBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RPCambiarBut.Image = CType(resources.GetObject("RPCambiarBut.Image"), System.Drawing.Image)
        Me.RPCambiarBut.Location = New System.Drawing.Point(230, 70)
        Me.RPCambiarBut.Name = "RPCambiarBut"
        Me.RPCambiarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RPCambiarBut.Size = New System.Drawing.Size(86, 23)
        Me.RPCambiarBut.TabIndex = 28
        Me.RPCambiarBut.Text = "Cambiar"
        Me.RPCambiarBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RPCambiarBut.UseVisualStyleBackColor = False
        '
        'RPPathText
        '
        Me.RPPathText.AcceptsReturn = True
        Me.RPPathText.BackColor = System.Drawing.SystemColors.Window
        Me.RPPathText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RPPathText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPPathText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RPPathText.Location = New System.Drawing.Point(11, 71)
        Me.RPPathText.MaxLength = 0
        Me.RPPathText.Name = "RPPathText"
        Me.RPPathText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RPPathText.Size = New System.Drawing.Size(219, 21)
        Me.RPPathText.TabIndex = 29
        '
        'DTPicker
        '
        Me.DTPicker.CalendarTitleBackColor = System.Drawing.SystemColors.Control
        Me.DTPicker.CalendarTitleForeColor = System.Drawing.SystemColors.ControlText
        Me.DTPicker.Checked = False
        Me.DTPicker.CustomFormat = "hh:mm:ss"
        Me.DTPicker.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DTPicker.Location = New System.Drawing.Point(146, 20)
        Me.DTPicker.Name = "DTPicker"
        Me.DTPicker.ShowUpDown = True
        Me.DTPicker.Size = New System.Drawing.Size(89, 21)
        Me.DTPicker.TabIndex = 33
        Me.DTPicker.Value = New Date(2008, 10, 4, 0, 0, 0, 0)
        '
        'FrameInformes
        '
        Me.FrameInformes.BackColor = System.Drawing.SystemColors.Control
        Me.FrameInformes.Controls.Add(Me.DTPicker)
        Me.FrameInformes.Controls.Add(Me.RPPathText)
        Me.FrameInformes.Controls.Add(Me.RPCambiarBut)
        Me.FrameInformes.Controls.Add(Me.LabelHora)
        Me.FrameInformes.Controls.Add(Me.LabelRutaReport)
        Me.FrameInformes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameInformes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameInformes.Location = New System.Drawing.Point(240, 337)
        Me.FrameInformes.Name = "FrameInformes"
        Me.FrameInformes.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameInformes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameInformes.Size = New System.Drawing.Size(329, 100)
        Me.FrameInformes.TabIndex = 54
        Me.FrameInformes.TabStop = False
        Me.FrameInformes.Text = "Informes automaticos"
        '
        'FrameGeneral
        '
        Me.FrameGeneral.Controls.Add(Me.INICambiarBut)
        Me.FrameGeneral.Controls.Add(Me.CheckHistorAsAlarm)
        Me.FrameGeneral.Controls.Add(Me.INIConfigPathText)
        Me.FrameGeneral.Controls.Add(Me.LabelRutaINIConfig)
        Me.FrameGeneral.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FrameGeneral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameGeneral.Location = New System.Drawing.Point(239, 15)
        Me.FrameGeneral.Name = "FrameGeneral"
        Me.FrameGeneral.Size = New System.Drawing.Size(330, 101)
        Me.FrameGeneral.TabIndex = 64
        Me.FrameGeneral.TabStop = False
        Me.FrameGeneral.Text = "General"
        '
        'Configuracion
        '
        Me.AcceptButton = Me.OKBut
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBut
        Me.ClientSize = New System.Drawing.Size(581, 552)
        Me.Controls.Add(Me.FrameGeneral)
        Me.Controls.Add(Me.TCPIPComEnabled)
        Me.Controls.Add(Me.AlarmBeep)
        Me.Controls.Add(Me.FrameTCP)
        Me.Controls.Add(Me.PassBut)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.FrameInformes)
        Me.Controls.Add(Me.CancelBut)
        Me.Controls.Add(Me.OKBut)
        Me.Controls.Add(Me.FrameBBDD)
        Me.Controls.Add(Me.FrameComs)
        Me.Controls.Add(Me.FrameAlerta)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Configuracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuracion"
        Me.FrameOpciones.ResumeLayout(False)
        Me.FrameOpciones.PerformLayout()
        Me.FrameAlerta.ResumeLayout(False)
        Me.FrameAlerta.PerformLayout()
        Me.FrameBBDD.ResumeLayout(False)
        Me.FrameBBDD.PerformLayout()
        Me.FrameComs.ResumeLayout(False)
        Me.FrameComs.PerformLayout()
        Me.FrameTCP.ResumeLayout(False)
        Me.FrameTCP.PerformLayout()
        Me.FrameInformes.ResumeLayout(False)
        Me.FrameInformes.PerformLayout()
        Me.FrameGeneral.ResumeLayout(False)
        Me.FrameGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class
