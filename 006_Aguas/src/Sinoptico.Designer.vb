<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sinoptico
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sinoptico))
        Me.valor_caudalimetro_entrada = New System.Windows.Forms.Label()
        Me.valor_caudalimetro_salida = New System.Windows.Forms.Label()
        Me.valor_sonda_presion = New System.Windows.Forms.Label()
        Me.StandardControl1 = New SymbolFactoryDotNet.StandardControl()
        Me.grupo_presion = New SymbolFactoryDotNet.StandardControl()
        Me.StandardControl6 = New SymbolFactoryDotNet.StandardControl()
        Me.StandardControl9 = New SymbolFactoryDotNet.StandardControl()
        Me.StandardControl7 = New SymbolFactoryDotNet.StandardControl()
        Me.caudalimetro_entrada = New SymbolFactoryDotNet.StandardControl()
        Me.caudalimetro_salida = New SymbolFactoryDotNet.StandardControl()
        Me.StandardControl3 = New SymbolFactoryDotNet.StandardControl()
        Me.StandardControl10 = New SymbolFactoryDotNet.StandardControl()
        Me.sonda_presion = New SymbolFactoryDotNet.StandardControl()
        Me.nivel_deposito = New SymbolFactoryDotNet.CutawayControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Aviso_no_configurada = New System.Windows.Forms.Label()
        Me.configurar = New System.Windows.Forms.Button()
        Me.StandardControl2 = New SymbolFactoryDotNet.StandardControl()
        Me.valor_nivel_deposito = New System.Windows.Forms.Label()
        Me.nombre_estacion = New System.Windows.Forms.Label()
        CType(Me.StandardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grupo_presion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.caudalimetro_entrada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.caudalimetro_salida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sonda_presion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nivel_deposito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'valor_caudalimetro_entrada
        '
        Me.valor_caudalimetro_entrada.Location = New System.Drawing.Point(86, 211)
        Me.valor_caudalimetro_entrada.Name = "valor_caudalimetro_entrada"
        Me.valor_caudalimetro_entrada.Size = New System.Drawing.Size(62, 13)
        Me.valor_caudalimetro_entrada.TabIndex = 20
        Me.valor_caudalimetro_entrada.Text = "0.00"
        Me.valor_caudalimetro_entrada.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'valor_caudalimetro_salida
        '
        Me.valor_caudalimetro_salida.Location = New System.Drawing.Point(683, 206)
        Me.valor_caudalimetro_salida.Name = "valor_caudalimetro_salida"
        Me.valor_caudalimetro_salida.Size = New System.Drawing.Size(62, 13)
        Me.valor_caudalimetro_salida.TabIndex = 19
        Me.valor_caudalimetro_salida.Text = "0.00"
        Me.valor_caudalimetro_salida.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'valor_sonda_presion
        '
        Me.valor_sonda_presion.Location = New System.Drawing.Point(563, 206)
        Me.valor_sonda_presion.Name = "valor_sonda_presion"
        Me.valor_sonda_presion.Size = New System.Drawing.Size(62, 13)
        Me.valor_sonda_presion.TabIndex = 18
        Me.valor_sonda_presion.Text = "0.00"
        Me.valor_sonda_presion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StandardControl1
        '
        Me.StandardControl1.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl1.AnalogValue1 = 0.0R
        Me.StandardControl1.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl1.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl1.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.StandardControl1.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl1.Category = "1TANK.cat2"
        Me.StandardControl1.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl1.DebugData"))
        Me.StandardControl1.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl1.Location = New System.Drawing.Point(94, 49)
        Me.StandardControl1.Name = "StandardControl1"
        Me.StandardControl1.Size = New System.Drawing.Size(378, 335)
        Me.StandardControl1.SymbolHandle = CType(981481207, Long)
        Me.StandardControl1.TabIndex = 24
        '
        'grupo_presion
        '
        Me.grupo_presion.AnalogIntValue1 = CType(0, Short)
        Me.grupo_presion.AnalogValue1 = 0.0R
        Me.grupo_presion.AnimationMode = CType(2, SymbolFactoryNetEngine.AnimationModeOptions)
        Me.grupo_presion.BackColor = System.Drawing.Color.Transparent
        Me.grupo_presion.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.grupo_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Lime, "Band1"))
        Me.grupo_presion.BlinkColor = System.Drawing.Color.Red
        Me.grupo_presion.Category = "1PMP.cat2"
        Me.grupo_presion.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("grupo_presion.DebugData"))
        Me.grupo_presion.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grupo_presion.Flip = CType(1, SymbolFactoryNetEngine.FlipOptions)
        Me.grupo_presion.Location = New System.Drawing.Point(454, 264)
        Me.grupo_presion.Name = "grupo_presion"
        Me.grupo_presion.Size = New System.Drawing.Size(125, 64)
        Me.grupo_presion.SymbolHandle = CType(919110950, Long)
        Me.grupo_presion.TabIndex = 25
        '
        'StandardControl6
        '
        Me.StandardControl6.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl6.AnalogValue1 = 0.0R
        Me.StandardControl6.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl6.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.StandardControl6.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.StandardControl6.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl6.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.StandardControl6.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl6.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.StandardControl6.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl6.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.StandardControl6.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl6.Category = "1mp.cat2"
        Me.StandardControl6.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl6.DebugData"))
        Me.StandardControl6.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl6.Location = New System.Drawing.Point(555, 275)
        Me.StandardControl6.Name = "StandardControl6"
        Me.StandardControl6.Size = New System.Drawing.Size(81, 15)
        Me.StandardControl6.Stretch = True
        Me.StandardControl6.SymbolHandle = CType(1766231389, Long)
        Me.StandardControl6.TabIndex = 29
        '
        'StandardControl9
        '
        Me.StandardControl9.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl9.AnalogValue1 = 0.0R
        Me.StandardControl9.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl9.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.StandardControl9.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.StandardControl9.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl9.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.StandardControl9.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl9.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.StandardControl9.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl9.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.StandardControl9.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl9.Category = "1mp.cat2"
        Me.StandardControl9.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl9.DebugData"))
        Me.StandardControl9.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl9.Location = New System.Drawing.Point(11, 281)
        Me.StandardControl9.Name = "StandardControl9"
        Me.StandardControl9.Size = New System.Drawing.Size(109, 15)
        Me.StandardControl9.SymbolHandle = CType(1766231389, Long)
        Me.StandardControl9.TabIndex = 32
        '
        'StandardControl7
        '
        Me.StandardControl7.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl7.AnalogValue1 = 0.0R
        Me.StandardControl7.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl7.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.StandardControl7.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.StandardControl7.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl7.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.StandardControl7.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl7.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.StandardControl7.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl7.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.StandardControl7.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl7.Category = "1mp.cat2"
        Me.StandardControl7.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl7.DebugData"))
        Me.StandardControl7.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl7.Location = New System.Drawing.Point(113, 281)
        Me.StandardControl7.Name = "StandardControl7"
        Me.StandardControl7.Size = New System.Drawing.Size(109, 15)
        Me.StandardControl7.SymbolHandle = CType(1766231389, Long)
        Me.StandardControl7.TabIndex = 31
        '
        'caudalimetro_entrada
        '
        Me.caudalimetro_entrada.AnalogIntValue1 = CType(0, Short)
        Me.caudalimetro_entrada.AnalogValue1 = 0.0R
        Me.caudalimetro_entrada.BackColor = System.Drawing.Color.Transparent
        Me.caudalimetro_entrada.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.caudalimetro_entrada.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.caudalimetro_entrada.BlinkColor = System.Drawing.Color.Red
        Me.caudalimetro_entrada.Category = "1FLW.cat2"
        Me.caudalimetro_entrada.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("caudalimetro_entrada.DebugData"))
        Me.caudalimetro_entrada.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.caudalimetro_entrada.Location = New System.Drawing.Point(83, 227)
        Me.caudalimetro_entrada.Name = "caudalimetro_entrada"
        Me.caudalimetro_entrada.Size = New System.Drawing.Size(67, 76)
        Me.caudalimetro_entrada.SymbolHandle = CType(910707563, Long)
        Me.caudalimetro_entrada.TabIndex = 30
        '
        'caudalimetro_salida
        '
        Me.caudalimetro_salida.AnalogIntValue1 = CType(0, Short)
        Me.caudalimetro_salida.AnalogValue1 = 0.0R
        Me.caudalimetro_salida.BackColor = System.Drawing.Color.Transparent
        Me.caudalimetro_salida.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.caudalimetro_salida.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.caudalimetro_salida.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.caudalimetro_salida.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.caudalimetro_salida.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.caudalimetro_salida.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.caudalimetro_salida.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.caudalimetro_salida.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.caudalimetro_salida.BlinkColor = System.Drawing.Color.Red
        Me.caudalimetro_salida.Category = "1FLW.cat2"
        Me.caudalimetro_salida.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("caudalimetro_salida.DebugData"))
        Me.caudalimetro_salida.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.caudalimetro_salida.Location = New System.Drawing.Point(680, 222)
        Me.caudalimetro_salida.Name = "caudalimetro_salida"
        Me.caudalimetro_salida.Size = New System.Drawing.Size(67, 76)
        Me.caudalimetro_salida.SymbolHandle = CType(910707563, Long)
        Me.caudalimetro_salida.TabIndex = 27
        '
        'StandardControl3
        '
        Me.StandardControl3.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl3.AnalogValue1 = 0.0R
        Me.StandardControl3.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl3.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.StandardControl3.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.StandardControl3.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl3.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.StandardControl3.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl3.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.StandardControl3.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl3.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.StandardControl3.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl3.Category = "1mp.cat2"
        Me.StandardControl3.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl3.DebugData"))
        Me.StandardControl3.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl3.Location = New System.Drawing.Point(369, 266)
        Me.StandardControl3.Name = "StandardControl3"
        Me.StandardControl3.Size = New System.Drawing.Size(109, 47)
        Me.StandardControl3.SymbolHandle = CType(1766231389, Long)
        Me.StandardControl3.TabIndex = 26
        '
        'StandardControl10
        '
        Me.StandardControl10.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl10.AnalogValue1 = 0.0R
        Me.StandardControl10.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl10.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.StandardControl10.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.StandardControl10.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl10.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.StandardControl10.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl10.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.StandardControl10.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl10.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.StandardControl10.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl10.Category = "1mp.cat2"
        Me.StandardControl10.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl10.DebugData"))
        Me.StandardControl10.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl10.Location = New System.Drawing.Point(707, 275)
        Me.StandardControl10.Name = "StandardControl10"
        Me.StandardControl10.Size = New System.Drawing.Size(109, 15)
        Me.StandardControl10.SymbolHandle = CType(1766231389, Long)
        Me.StandardControl10.TabIndex = 33
        '
        'sonda_presion
        '
        Me.sonda_presion.AnalogIntValue1 = CType(0, Short)
        Me.sonda_presion.AnalogValue1 = 0.0R
        Me.sonda_presion.BackColor = System.Drawing.Color.Transparent
        Me.sonda_presion.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.sonda_presion.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.sonda_presion.BlinkColor = System.Drawing.Color.Red
        Me.sonda_presion.Category = "1SENS.cat2"
        Me.sonda_presion.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("sonda_presion.DebugData"))
        Me.sonda_presion.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sonda_presion.Location = New System.Drawing.Point(570, 203)
        Me.sonda_presion.Name = "sonda_presion"
        Me.sonda_presion.Size = New System.Drawing.Size(47, 91)
        Me.sonda_presion.SymbolHandle = CType(802138802, Long)
        Me.sonda_presion.TabIndex = 28
        '
        'nivel_deposito
        '
        Me.nivel_deposito.AnimationMode = CType(1, SymbolFactoryNetEngine.AnimationModeOptions)
        Me.nivel_deposito.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(90.0R, 90, False, CType(1, SymbolFactoryNetEngine.CutawayBandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.nivel_deposito.BandsCollection.Add(New SymbolFactoryNetEngine.CutawayBands(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.CutawayBandStyleOptions), System.Drawing.Color.Empty, "Band2"))
        Me.nivel_deposito.BlinkColor = System.Drawing.Color.Red
        Me.nivel_deposito.EmptyColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.nivel_deposito.FillColor = System.Drawing.Color.Blue
        Me.nivel_deposito.Level = 30.0R
        Me.nivel_deposito.Location = New System.Drawing.Point(211, 79)
        Me.nivel_deposito.Name = "nivel_deposito"
        Me.nivel_deposito.Size = New System.Drawing.Size(140, 212)
        Me.nivel_deposito.TabIndex = 34
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'Aviso_no_configurada
        '
        Me.Aviso_no_configurada.BackColor = System.Drawing.Color.LemonChiffon
        Me.Aviso_no_configurada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aviso_no_configurada.Location = New System.Drawing.Point(1, 440)
        Me.Aviso_no_configurada.Name = "Aviso_no_configurada"
        Me.Aviso_no_configurada.Size = New System.Drawing.Size(850, 25)
        Me.Aviso_no_configurada.TabIndex = 36
        Me.Aviso_no_configurada.Text = "ATENCIÓN: Este sinóptico no ha sido configurado para esta estación. Para ello hag" & _
            "a click en el botón configurar."
        Me.Aviso_no_configurada.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Aviso_no_configurada.Visible = False
        '
        'configurar
        '
        Me.configurar.Location = New System.Drawing.Point(693, 395)
        Me.configurar.Name = "configurar"
        Me.configurar.Size = New System.Drawing.Size(111, 31)
        Me.configurar.TabIndex = 37
        Me.configurar.Text = "Configurar"
        Me.configurar.UseVisualStyleBackColor = True
        '
        'StandardControl2
        '
        Me.StandardControl2.AnalogIntValue1 = CType(0, Short)
        Me.StandardControl2.AnalogValue1 = 0.0R
        Me.StandardControl2.BackColor = System.Drawing.Color.Transparent
        Me.StandardControl2.BackStyle = CType(0, SymbolFactoryNetEngine.BackStyleOptions)
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(90.0R, 90, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band1"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(80.0R, 80, False, CType(4, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band2"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(70.0R, 70, False, CType(5, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Green, "Band3"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(50.0R, 50, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band4"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(30.0R, 30, False, CType(1, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band5"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(20.0R, 20, False, CType(2, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Yellow, "Band6"))
        Me.StandardControl2.BandsCollection.Add(New SymbolFactoryNetEngine.Band(0.0R, 0, False, CType(0, SymbolFactoryNetEngine.BandStyleOptions), System.Drawing.Color.Red, "Band7"))
        Me.StandardControl2.BlinkColor = System.Drawing.Color.Red
        Me.StandardControl2.Category = "1mp.cat2"
        Me.StandardControl2.DebugData = New SymbolFactoryDotNet.DebugClass(resources.GetString("StandardControl2.DebugData"))
        Me.StandardControl2.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StandardControl2.Location = New System.Drawing.Point(609, 275)
        Me.StandardControl2.Name = "StandardControl2"
        Me.StandardControl2.Size = New System.Drawing.Size(109, 15)
        Me.StandardControl2.SymbolHandle = CType(1766231389, Long)
        Me.StandardControl2.TabIndex = 38
        '
        'valor_nivel_deposito
        '
        Me.valor_nivel_deposito.Location = New System.Drawing.Point(210, 300)
        Me.valor_nivel_deposito.Name = "valor_nivel_deposito"
        Me.valor_nivel_deposito.Size = New System.Drawing.Size(141, 13)
        Me.valor_nivel_deposito.TabIndex = 40
        Me.valor_nivel_deposito.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Sinoptico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 465)
        Me.Controls.Add(Me.nombre_estacion)
        Me.Controls.Add(Me.valor_nivel_deposito)
        Me.Controls.Add(Me.StandardControl2)
        Me.Controls.Add(Me.configurar)
        Me.Controls.Add(Me.Aviso_no_configurada)
        Me.Controls.Add(Me.nivel_deposito)
        Me.Controls.Add(Me.StandardControl6)
        Me.Controls.Add(Me.StandardControl9)
        Me.Controls.Add(Me.StandardControl7)
        Me.Controls.Add(Me.caudalimetro_entrada)
        Me.Controls.Add(Me.caudalimetro_salida)
        Me.Controls.Add(Me.StandardControl10)
        Me.Controls.Add(Me.sonda_presion)
        Me.Controls.Add(Me.grupo_presion)
        Me.Controls.Add(Me.StandardControl1)
        Me.Controls.Add(Me.valor_caudalimetro_entrada)
        Me.Controls.Add(Me.valor_caudalimetro_salida)
        Me.Controls.Add(Me.valor_sonda_presion)
        Me.Controls.Add(Me.StandardControl3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Sinoptico"
        Me.ShowIcon = False
        Me.Text = "Estación de Aguas"
        CType(Me.StandardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grupo_presion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.caudalimetro_entrada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.caudalimetro_salida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sonda_presion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nivel_deposito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents valor_caudalimetro_entrada As System.Windows.Forms.Label
    Friend WithEvents valor_caudalimetro_salida As System.Windows.Forms.Label
    Friend WithEvents valor_sonda_presion As System.Windows.Forms.Label
    Friend WithEvents StandardControl1 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents grupo_presion As SymbolFactoryDotNet.StandardControl
    Friend WithEvents StandardControl6 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents StandardControl9 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents StandardControl7 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents caudalimetro_entrada As SymbolFactoryDotNet.StandardControl
    Friend WithEvents caudalimetro_salida As SymbolFactoryDotNet.StandardControl
    Friend WithEvents StandardControl3 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents StandardControl10 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents sonda_presion As SymbolFactoryDotNet.StandardControl
    Friend WithEvents nivel_deposito As SymbolFactoryDotNet.CutawayControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Aviso_no_configurada As System.Windows.Forms.Label
    Friend WithEvents configurar As System.Windows.Forms.Button
    Friend WithEvents StandardControl2 As SymbolFactoryDotNet.StandardControl
    Friend WithEvents valor_nivel_deposito As System.Windows.Forms.Label
    Friend WithEvents nombre_estacion As System.Windows.Forms.Label

End Class
