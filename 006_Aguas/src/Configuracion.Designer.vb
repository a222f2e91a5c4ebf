<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuracion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configuracion))
        Me.canal_nivel_deposito = New System.Windows.Forms.ComboBox()
        Me.canal_caudalimetro_entrada = New System.Windows.Forms.ComboBox()
        Me.canal_caudalimetro_salida = New System.Windows.Forms.ComboBox()
        Me.canal_grupo_presion = New System.Windows.Forms.ComboBox()
        Me.canal_sonda_presion = New System.Windows.Forms.ComboBox()
        Me.caudalimetro_entrada = New SymbolFactoryDotNet.StandardControl()
        Me.sonda_presion = New SymbolFactoryDotNet.StandardControl()
        Me.grupo_presion = New SymbolFactoryDotNet.StandardControl()
        Me.StandardControl1 = New SymbolFactoryDotNet.StandardControl()
        Me.StandardControl2 = New SymbolFactoryDotNet.StandardControl()
        Me.valor_minimo_nivel_deposito = New System.Windows.Forms.TextBox()
        Me.valor_maximo_nivel_deposito = New System.Windows.Forms.TextBox()
        Me.alarma_nivel_deposito = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Guardar = New System.Windows.Forms.Button()
        Me.Cancelar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.caudalimetro_entrada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sonda_presion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grupo_presion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'canal_nivel_deposito
        '
        Me.canal_nivel_deposito.FormattingEnabled = True
        Me.canal_nivel_deposito.Location = New System.Drawing.Point(143, 47)
        Me.canal_nivel_deposito.Name = "canal_nivel_deposito"
        Me.canal_nivel_deposito.Size = New System.Drawing.Size(203, 21)
        Me.canal_nivel_deposito.TabIndex = 0
        '
        'canal_caudalimetro_entrada
        '
        Me.canal_caudalimetro_entrada.FormattingEnabled = True
        Me.canal_caudalimetro_entrada.Location = New System.Drawing.Point(143, 124)
        Me.canal_caudalimetro_entrada.Name = "canal_caudalimetro_entrada"
        Me.canal_caudalimetro_entrada.Size = New System.Drawing.Size(203, 21)
        Me.canal_caudalimetro_entrada.TabIndex = 1
        '
        'canal_caudalimetro_salida
        '
        Me.canal_caudalimetro_salida.FormattingEnabled = True
        Me.canal_caudalimetro_salida.Location = New System.Drawing.Point(143, 201)
        Me.canal_caudalimetro_salida.Name = "canal_caudalimetro_salida"
        Me.canal_caudalimetro_salida.Size = New System.Drawing.Size(203, 21)
        Me.canal_caudalimetro_salida.TabIndex = 2
        '
        'canal_grupo_presion
        '
        Me.canal_grupo_presion.FormattingEnabled = True
        Me.canal_grupo_presion.Location = New System.Drawing.Point(143, 278)
        Me.canal_grupo_presion.Name = "canal_grupo_presion"
        Me.canal_grupo_presion.Size = New System.Drawing.Size(203, 21)
        Me.canal_grupo_presion.TabIndex = 3
        '
        'canal_sonda_presion
        '
        Me.canal_sonda_presion.FormattingEnabled = True
        Me.canal_sonda_presion.Location = New System.Drawing.Point(143, 355)
        Me.canal_sonda_presion.Name = "canal_sonda_presion"
        Me.canal_sonda_presion.Size = New System.Drawing.Size(203, 21)
        Me.canal_sonda_presion.TabIndex = 4
        '
        'caudalimetro_entrada
        '
        Me.caudalimetro_entrada.AnalogIntValue1 = CType(0, Short)
        Me.caudalimetro_entrada.AnalogValue1 = 0.0R
        Me.caudalimetro_entrada.BackColor = System.Drawing.Color.Transparent
        Me.caudalimetro_entrada.BackStyle = SymbolFactoryNetEngine.BackStyleOptions.bsTransparent
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band1"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleRight, System.Drawing.Color.Yellow, "Band2"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, SymbolFactoryNetEngine.BandStyleOptions.CenterTriangle, System.Drawing.Color.Green, "Band3"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Yellow, "Band4"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleLeft, System.Drawing.Color.Red, "Band5"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleLeft, System.Drawing.Color.Yellow, "Band6"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band7"))
        Me.caudalimetro_entrada.BlinkColor = System.Drawing.Color.Red
        Me.caudalimetro_entrada.Category = "1FLW.cat2"
        Me.caudalimetro_entrada.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("caudalimetro_entrada.DebugData"))
        Me.caudalimetro_entrada.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.caudalimetro_entrada.Location = New System.Drawing.Point(53, 105)
        Me.caudalimetro_entrada.Name = "caudalimetro_entrada"
        Me.caudalimetro_entrada.Size = New System.Drawing.Size(50, 57)
        Me.caudalimetro_entrada.SymbolHandle = CType(910707563, Long)
        Me.caudalimetro_entrada.TabIndex = 35
        '
        'sonda_presion
        '
        Me.sonda_presion.AnalogIntValue1 = CType(0, Short)
        Me.sonda_presion.AnalogValue1 = 0.0R
        Me.sonda_presion.BackColor = System.Drawing.Color.Transparent
        Me.sonda_presion.BackStyle = SymbolFactoryNetEngine.BackStyleOptions.bsTransparent
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band1"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleRight, System.Drawing.Color.Yellow, "Band2"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, SymbolFactoryNetEngine.BandStyleOptions.CenterTriangle, System.Drawing.Color.Green, "Band3"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Yellow, "Band4"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleLeft, System.Drawing.Color.Red, "Band5"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleLeft, System.Drawing.Color.Yellow, "Band6"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band7"))
        Me.sonda_presion.BlinkColor = System.Drawing.Color.Red
        Me.sonda_presion.Category = "1SENS.cat2"
        Me.sonda_presion.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("sonda_presion.DebugData"))
        Me.sonda_presion.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sonda_presion.Location = New System.Drawing.Point(62, 327)
        Me.sonda_presion.Name = "sonda_presion"
        Me.sonda_presion.Size = New System.Drawing.Size(41, 59)
        Me.sonda_presion.SymbolHandle = CType(802138802, Long)
        Me.sonda_presion.TabIndex = 34
        '
        'grupo_presion
        '
        Me.grupo_presion.AnalogIntValue1 = CType(0, Short)
        Me.grupo_presion.AnalogValue1 = 0.0R
        Me.grupo_presion.AnimationMode = SymbolFactoryNetEngine.AnimationModeOptions.WrOnly_4
        Me.grupo_presion.BackColor = System.Drawing.Color.Transparent
        Me.grupo_presion.BackStyle = SymbolFactoryNetEngine.BackStyleOptions.bsTransparent
        Me.grupo_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleRight, System.Drawing.Color.Lime, "Band1"))
        Me.grupo_presion.BlinkColor = System.Drawing.Color.Red
        Me.grupo_presion.Category = "1PMP.cat2"
        Me.grupo_presion.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("grupo_presion.DebugData"))
        Me.grupo_presion.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grupo_presion.Flip = SymbolFactoryNetEngine.FlipOptions.FlipHorizontal
        Me.grupo_presion.Location = New System.Drawing.Point(55, 268)
        Me.grupo_presion.Name = "grupo_presion"
        Me.grupo_presion.Size = New System.Drawing.Size(64, 40)
        Me.grupo_presion.SymbolHandle = CType(919110950, Long)
        Me.grupo_presion.TabIndex = 32
        '
        'StandardControl1
        '
        Me.StandardControl1.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl1.AnalogValue1 = 0.0R
        Me.StandardControl1.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl1.BackStyle = SymbolFactoryNetEngine.BackStyleOptions.bsTransparent
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band1"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleRight, System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, SymbolFactoryNetEngine.BandStyleOptions.CenterTriangle, System.Drawing.Color.Green, "Band3"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleLeft, System.Drawing.Color.Red, "Band5"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleLeft, System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band7"))
        Me.StandardControl1.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl1.Category = "1TANK.cat2"
        Me.StandardControl1.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl1.DebugData"))
        Me.StandardControl1.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl1.Location = New System.Drawing.Point(58, 28)
        Me.StandardControl1.Name = "StandardControl1"
        Me.StandardControl1.Size = New System.Drawing.Size(41, 59)
        Me.StandardControl1.SymbolHandle = CType(981481207, Long)
        Me.StandardControl1.TabIndex = 31
        '
        'StandardControl2
        '
        Me.StandardControl2.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl2.AnalogValue1 = 0.0R
        Me.StandardControl2.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl2.BackStyle = SymbolFactoryNetEngine.BackStyleOptions.bsTransparent
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band1"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleRight, System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, SymbolFactoryNetEngine.BandStyleOptions.CenterTriangle, System.Drawing.Color.Green, "Band3"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleLeft, System.Drawing.Color.Red, "Band5"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, SymbolFactoryNetEngine.BandStyleOptions.RightTriangleLeft, System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, SymbolFactoryNetEngine.BandStyleOptions.LeftTriangleRight, System.Drawing.Color.Red, "Band7"))
        Me.StandardControl2.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl2.Category = "1FLW.cat2"
        Me.StandardControl2.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl2.DebugData"))
        Me.StandardControl2.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl2.Location = New System.Drawing.Point(53, 185)
        Me.StandardControl2.Name = "StandardControl2"
        Me.StandardControl2.Size = New System.Drawing.Size(50, 57)
        Me.StandardControl2.SymbolHandle = CType(910707563, Long)
        Me.StandardControl2.TabIndex = 36
        '
        'valor_minimo_nivel_deposito
        '
        Me.valor_minimo_nivel_deposito.Location = New System.Drawing.Point(463, 21)
        Me.valor_minimo_nivel_deposito.Name = "valor_minimo_nivel_deposito"
        Me.valor_minimo_nivel_deposito.Size = New System.Drawing.Size(100, 20)
        Me.valor_minimo_nivel_deposito.TabIndex = 37
        '
        'valor_maximo_nivel_deposito
        '
        Me.valor_maximo_nivel_deposito.Location = New System.Drawing.Point(463, 47)
        Me.valor_maximo_nivel_deposito.Name = "valor_maximo_nivel_deposito"
        Me.valor_maximo_nivel_deposito.Size = New System.Drawing.Size(100, 20)
        Me.valor_maximo_nivel_deposito.TabIndex = 38
        '
        'alarma_nivel_deposito
        '
        Me.alarma_nivel_deposito.Location = New System.Drawing.Point(463, 73)
        Me.alarma_nivel_deposito.Name = "alarma_nivel_deposito"
        Me.alarma_nivel_deposito.Size = New System.Drawing.Size(100, 20)
        Me.alarma_nivel_deposito.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(388, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Valor mínimo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(388, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Nivel alarma:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(388, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Valor máximo:"
        '
        'Guardar
        '
        Me.Guardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guardar.Location = New System.Drawing.Point(391, 297)
        Me.Guardar.Name = "Guardar"
        Me.Guardar.Size = New System.Drawing.Size(169, 51)
        Me.Guardar.TabIndex = 43
        Me.Guardar.Text = "Guardar cambios"
        Me.Guardar.UseVisualStyleBackColor = True
        '
        'Cancelar
        '
        Me.Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancelar.Location = New System.Drawing.Point(391, 368)
        Me.Cancelar.Name = "Cancelar"
        Me.Cancelar.Size = New System.Drawing.Size(169, 37)
        Me.Cancelar.TabIndex = 44
        Me.Cancelar.Text = "Cancelar"
        Me.Cancelar.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(94, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "entrada"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(94, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "salida"
        '
        'Configuracion
        '
        Me.AcceptButton = Me.Guardar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancelar
        Me.ClientSize = New System.Drawing.Size(585, 427)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cancelar)
        Me.Controls.Add(Me.Guardar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.alarma_nivel_deposito)
        Me.Controls.Add(Me.valor_maximo_nivel_deposito)
        Me.Controls.Add(Me.valor_minimo_nivel_deposito)
        Me.Controls.Add(Me.StandardControl2)
        Me.Controls.Add(Me.caudalimetro_entrada)
        Me.Controls.Add(Me.sonda_presion)
        Me.Controls.Add(Me.grupo_presion)
        Me.Controls.Add(Me.StandardControl1)
        Me.Controls.Add(Me.canal_sonda_presion)
        Me.Controls.Add(Me.canal_grupo_presion)
        Me.Controls.Add(Me.canal_caudalimetro_salida)
        Me.Controls.Add(Me.canal_caudalimetro_entrada)
        Me.Controls.Add(Me.canal_nivel_deposito)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "Configuracion"
        Me.ShowIcon = False
        Me.Text = "Configuracion"
        CType(Me.caudalimetro_entrada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sonda_presion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grupo_presion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents canal_nivel_deposito As System.Windows.Forms.ComboBox
    Friend WithEvents canal_caudalimetro_entrada As System.Windows.Forms.ComboBox
    Friend WithEvents canal_caudalimetro_salida As System.Windows.Forms.ComboBox
    Friend WithEvents canal_grupo_presion As System.Windows.Forms.ComboBox
    Friend WithEvents canal_sonda_presion As System.Windows.Forms.ComboBox
    Friend WithEvents caudalimetro_entrada As SymbolFactoryDotNet.StandardControl
    Friend WithEvents sonda_presion As SymbolFactoryDotNet.StandardControl
    Friend WithEvents grupo_presion As SymbolFactoryDotNet.StandardControl
    Friend WithEvents StandardControl1 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents StandardControl2 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents valor_minimo_nivel_deposito As System.Windows.Forms.TextBox
    Friend WithEvents valor_maximo_nivel_deposito As System.Windows.Forms.TextBox
    Friend WithEvents alarma_nivel_deposito As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Guardar As System.Windows.Forms.Button
    Friend WithEvents Cancelar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
