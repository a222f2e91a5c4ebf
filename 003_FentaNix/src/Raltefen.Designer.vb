<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Raltefen
    Inherits System.Windows.Forms.UserControl

    'UserControl esta reemplazando a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RSSI As System.Windows.Forms.ProgressBar
    Friend WithEvents LedTimer As System.Windows.Forms.Timer
    Friend WithEvents MainTimer As System.Windows.Forms.Timer
    Friend WithEvents GsmTimer As System.Windows.Forms.Timer
    Friend WithEvents LabelTx As System.Windows.Forms.Label
    Friend WithEvents LabelRx As System.Windows.Forms.Label
    Friend WithEvents LabelCon As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents CopyRight As System.Windows.Forms.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Raltefen))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RSSI = New System.Windows.Forms.ProgressBar
        Me.LedTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GsmTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LabelTx = New System.Windows.Forms.Label
        Me.LabelRx = New System.Windows.Forms.Label
        Me.LabelCon = New System.Windows.Forms.Label
        Me.Status = New System.Windows.Forms.Label
        Me.CopyRight = New System.Windows.Forms.Label
        Me.LED_Parpadeando = New System.Windows.Forms.PictureBox
        Me.LED_Rojo = New System.Windows.Forms.PictureBox
        Me.LED_Apagado = New System.Windows.Forms.PictureBox
        Me.Led = New System.Windows.Forms.PictureBox
        Me.LedTx = New System.Windows.Forms.PictureBox
        Me.LedRx = New System.Windows.Forms.PictureBox
        Me.LedConect = New System.Windows.Forms.PictureBox
        Me.LED_Amarillo = New System.Windows.Forms.PictureBox
        Me.LED_Verde = New System.Windows.Forms.PictureBox
        Me.GsmCom = New System.IO.Ports.SerialPort(Me.components)
        Me.LocalCom = New System.IO.Ports.SerialPort(Me.components)
        CType(Me.LED_Parpadeando, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LED_Rojo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LED_Apagado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedTx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedRx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedConect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LED_Amarillo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LED_Verde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RSSI
        '
        Me.RSSI.Location = New System.Drawing.Point(72, 32)
        Me.RSSI.Maximum = 31
        Me.RSSI.Name = "RSSI"
        Me.RSSI.Size = New System.Drawing.Size(81, 9)
        Me.RSSI.TabIndex = 3
        '
        'LedTimer
        '
        Me.LedTimer.Enabled = True
        '
        'MainTimer
        '
        Me.MainTimer.Enabled = True
        Me.MainTimer.Interval = 1
        '
        'GsmTimer
        '
        Me.GsmTimer.Enabled = True
        Me.GsmTimer.Interval = 1000
        '
        'LabelTx
        '
        Me.LabelTx.BackColor = System.Drawing.SystemColors.Control
        Me.LabelTx.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTx.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelTx.Location = New System.Drawing.Point(32, 26)
        Me.LabelTx.Name = "LabelTx"
        Me.LabelTx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTx.Size = New System.Drawing.Size(17, 17)
        Me.LabelTx.TabIndex = 7
        Me.LabelTx.Text = "TX"
        '
        'LabelRx
        '
        Me.LabelRx.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRx.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRx.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRx.Location = New System.Drawing.Point(32, 50)
        Me.LabelRx.Name = "LabelRx"
        Me.LabelRx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRx.Size = New System.Drawing.Size(17, 17)
        Me.LabelRx.TabIndex = 8
        Me.LabelRx.Text = "RX"
        '
        'LabelCon
        '
        Me.LabelCon.AutoSize = True
        Me.LabelCon.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCon.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCon.Location = New System.Drawing.Point(32, 74)
        Me.LabelCon.Name = "LabelCon"
        Me.LabelCon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCon.Size = New System.Drawing.Size(35, 16)
        Me.LabelCon.TabIndex = 9
        Me.LabelCon.Text = "CON"
        '
        'Status
        '
        Me.Status.BackColor = System.Drawing.SystemColors.Control
        Me.Status.Cursor = System.Windows.Forms.Cursors.Default
        Me.Status.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Status.Location = New System.Drawing.Point(32, 4)
        Me.Status.Name = "Status"
        Me.Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Status.Size = New System.Drawing.Size(113, 13)
        Me.Status.TabIndex = 2
        Me.Status.Text = "Raltefen"
        '
        'CopyRight
        '
        Me.CopyRight.BackColor = System.Drawing.SystemColors.Control
        Me.CopyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyRight.Location = New System.Drawing.Point(72, 48)
        Me.CopyRight.Name = "CopyRight"
        Me.CopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyRight.Size = New System.Drawing.Size(81, 41)
        Me.CopyRight.TabIndex = 1
        Me.CopyRight.Text = "(c) Northwind Devices Ltd. - www.northwind-devices.example"
        '
        'LED_Parpadeando
        '
        Me.LED_Parpadeando.Image = CType(resources.GetObject("LED_Parpadeando.Image"), System.Drawing.Image)
        Me.LED_Parpadeando.Location = New System.Drawing.Point(142, 78)
        Me.LED_Parpadeando.Name = "LED_Parpadeando"
        Me.LED_Parpadeando.Size = New System.Drawing.Size(20, 20)
        Me.LED_Parpadeando.TabIndex = 52
        Me.LED_Parpadeando.TabStop = False
        Me.LED_Parpadeando.Visible = False
        '
        'LED_Rojo
        '
        Me.LED_Rojo.Image = CType(resources.GetObject("LED_Rojo.Image"), System.Drawing.Image)
        Me.LED_Rojo.Location = New System.Drawing.Point(86, 78)
        Me.LED_Rojo.Name = "LED_Rojo"
        Me.LED_Rojo.Size = New System.Drawing.Size(20, 20)
        Me.LED_Rojo.TabIndex = 51
        Me.LED_Rojo.TabStop = False
        Me.LED_Rojo.Visible = False
        '
        'LED_Apagado
        '
        Me.LED_Apagado.Image = CType(resources.GetObject("LED_Apagado.Image"), System.Drawing.Image)
        Me.LED_Apagado.Location = New System.Drawing.Point(67, 78)
        Me.LED_Apagado.Name = "LED_Apagado"
        Me.LED_Apagado.Size = New System.Drawing.Size(20, 20)
        Me.LED_Apagado.TabIndex = 50
        Me.LED_Apagado.TabStop = False
        Me.LED_Apagado.Visible = False
        '
        'Led
        '
        Me.Led.Image = CType(resources.GetObject("Led.Image"), System.Drawing.Image)
        Me.Led.Location = New System.Drawing.Point(9, 3)
        Me.Led.Name = "Led"
        Me.Led.Size = New System.Drawing.Size(20, 20)
        Me.Led.TabIndex = 53
        Me.Led.TabStop = False
        '
        'LedTx
        '
        Me.LedTx.Image = CType(resources.GetObject("LedTx.Image"), System.Drawing.Image)
        Me.LedTx.Location = New System.Drawing.Point(9, 26)
        Me.LedTx.Name = "LedTx"
        Me.LedTx.Size = New System.Drawing.Size(20, 20)
        Me.LedTx.TabIndex = 54
        Me.LedTx.TabStop = False
        '
        'LedRx
        '
        Me.LedRx.Image = CType(resources.GetObject("LedRx.Image"), System.Drawing.Image)
        Me.LedRx.Location = New System.Drawing.Point(9, 49)
        Me.LedRx.Name = "LedRx"
        Me.LedRx.Size = New System.Drawing.Size(20, 20)
        Me.LedRx.TabIndex = 55
        Me.LedRx.TabStop = False
        '
        'LedConect
        '
        Me.LedConect.Image = CType(resources.GetObject("LedConect.Image"), System.Drawing.Image)
        Me.LedConect.Location = New System.Drawing.Point(9, 72)
        Me.LedConect.Name = "LedConect"
        Me.LedConect.Size = New System.Drawing.Size(20, 20)
        Me.LedConect.TabIndex = 56
        Me.LedConect.TabStop = False
        '
        'LED_Amarillo
        '
        Me.LED_Amarillo.Image = CType(resources.GetObject("LED_Amarillo.Image"), System.Drawing.Image)
        Me.LED_Amarillo.Location = New System.Drawing.Point(104, 78)
        Me.LED_Amarillo.Name = "LED_Amarillo"
        Me.LED_Amarillo.Size = New System.Drawing.Size(20, 20)
        Me.LED_Amarillo.TabIndex = 57
        Me.LED_Amarillo.TabStop = False
        Me.LED_Amarillo.Visible = False
        '
        'LED_Verde
        '
        Me.LED_Verde.Image = CType(resources.GetObject("LED_Verde.Image"), System.Drawing.Image)
        Me.LED_Verde.Location = New System.Drawing.Point(123, 78)
        Me.LED_Verde.Name = "LED_Verde"
        Me.LED_Verde.Size = New System.Drawing.Size(20, 20)
        Me.LED_Verde.TabIndex = 58
        Me.LED_Verde.TabStop = False
        Me.LED_Verde.Visible = False
        '
        'GsmCom
        '
        Me.GsmCom.DtrEnable = True
        Me.GsmCom.ReadBufferSize = 8192
        Me.GsmCom.ReadTimeout = 1000
        Me.GsmCom.WriteBufferSize = 512
        Me.GsmCom.WriteTimeout = 1000
        '
        'LocalCom
        '
        Me.LocalCom.DtrEnable = True
        Me.LocalCom.ReadBufferSize = 8192
        Me.LocalCom.WriteBufferSize = 512
        '
        'Raltefen
        '
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.LED_Verde)
        Me.Controls.Add(Me.LED_Amarillo)
        Me.Controls.Add(Me.LedConect)
        Me.Controls.Add(Me.LedRx)
        Me.Controls.Add(Me.LedTx)
        Me.Controls.Add(Me.Led)
        Me.Controls.Add(Me.LED_Parpadeando)
        Me.Controls.Add(Me.LED_Rojo)
        Me.Controls.Add(Me.LED_Apagado)
        Me.Controls.Add(Me.RSSI)
        Me.Controls.Add(Me.LabelTx)
        Me.Controls.Add(Me.LabelRx)
        Me.Controls.Add(Me.LabelCon)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.CopyRight)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Raltefen"
        Me.Size = New System.Drawing.Size(159, 97)
        CType(Me.LED_Parpadeando, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LED_Rojo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LED_Apagado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedTx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedRx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedConect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LED_Amarillo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LED_Verde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents LED_Parpadeando As System.Windows.Forms.PictureBox
    Public WithEvents LED_Rojo As System.Windows.Forms.PictureBox
    Public WithEvents LED_Apagado As System.Windows.Forms.PictureBox
    Friend WithEvents Led As System.Windows.Forms.PictureBox
    Friend WithEvents LedTx As System.Windows.Forms.PictureBox
    Friend WithEvents LedRx As System.Windows.Forms.PictureBox
    Friend WithEvents LedConect As System.Windows.Forms.PictureBox
    Public WithEvents LED_Amarillo As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents LED_Verde As System.Windows.Forms.PictureBox
    Public WithEvents GsmCom As System.IO.Ports.SerialPort
    Public WithEvents LocalCom As System.IO.Ports.SerialPort
End Class
