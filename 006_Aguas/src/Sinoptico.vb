' A display window that follows one measuring station as a client of a local named pipe and shows
' its flow meters, pressure probe, pressure group and tank level. The load handler starts a
' background reader that connects to the pipe, reads one line per message and parses it into
' per-channel arrays of values, names and units. A timer on the window's thread reads those arrays
' and the station's configured channel numbers to redraw the gauges. The station's tank limits and
' channel mapping come from an INI file beside the executable, read once from the first message
' naming a station that has that file section.
Imports System.IO
Imports System.IO.Pipes
Imports System.Text

Public Class Sinoptico

#Region "Declaraciones de tipos"
    ''' <summary>
    ''' Maps each displayed instrument to the channel number whose value it shows, as an index into
    ''' the channel arrays.
    ''' </summary>
    Structure canalesSinopticos
        Dim canal_caudalimetro_entrada As Integer
        Dim canal_caudalimetro_salida As Integer
        Dim canal_sonda_presion As Integer
        Dim canal_grupo_presion As Integer
        Dim canal_nivel_deposito As Integer

        ''' <summary>
        ''' Sets all five roles to the same channel. The shown code never calls it, so the field
        ''' keeps the structure's default of zero in every role until the INI mapping is read.
        ''' </summary>
        Public Sub New(ByVal canal_inicializacion As Integer)
            canal_caudalimetro_entrada = canal_inicializacion
            canal_caudalimetro_salida = canal_inicializacion
            canal_sonda_presion = canal_inicializacion
            canal_grupo_presion = canal_inicializacion
            canal_nivel_deposito = canal_inicializacion
        End Sub
    End Structure

#End Region

#Region "Constantes y variables de la conexión con el pipe"

    ''' <summary>
    ''' "." names the local machine, so the pipe server must run on the same computer.
    ''' </summary>
    Friend Const NOMBRE_SERVIDOR As String = "."
    Friend Const NOMBRE_PIPE As String = "ZenrilinSinopticosPipe"
    ''' <summary>
    ''' The same pipe as NOMBRE_SERVIDOR plus NOMBRE_PIPE, written as a full Windows pipe path.
    ''' </summary>
    Friend Const NOMBRE_PIPE_COMPLETO As String = "\\.\pipe\ZenrilinSinopticosPipe"
    ''' <summary>
    ''' Buffer size in characters passed to the StreamReader over the pipe. It does not limit the
    ''' length of a line.
    ''' </summary>
    Friend Const TAM_BUFFER_ENTRADA As Integer = 1024

    ''' <summary>
    ''' Created and connected by IniciarConexionCliente and set back to Nothing by
    ''' CerrarConexionCliente.
    ''' </summary>
    Private pipeCliente As NamedPipeClientStream

#End Region

#Region "Métodos relacionados con la carga de datos"

    ''' <summary>
    ''' Lets IniciarConexionCliente be started with BeginInvoke, which runs it on a thread-pool
    ''' thread so the blocking reads never stall the window.
    ''' </summary>
    Private Delegate Sub iIniciarConexionCliente()

    ''' <summary>
    ''' Runs on every timer tick and only reads state that the pipe thread writes. Each label shows
    ''' the value and units at the channel index chosen for its role.
    ''' </summary>
    Private Sub refrescar_sinopticos()
        nombre_estacion.Text = Estacion

        valor_caudalimetro_entrada.Text = valores_canales(canales_sinopticos.canal_caudalimetro_entrada) & " " & unidades_canales(canales_sinopticos.canal_caudalimetro_entrada)
        valor_caudalimetro_salida.Text = valores_canales(canales_sinopticos.canal_caudalimetro_salida) & " " & unidades_canales(canales_sinopticos.canal_caudalimetro_salida)
        valor_sonda_presion.Text = valores_canales(canales_sinopticos.canal_sonda_presion) & " " & unidades_canales(canales_sinopticos.canal_sonda_presion)
        ' The pressure group is shown as on for any nonzero value, including negatives.
        grupo_presion.BandsCollection.Item(0).DiscreteValue = valores_canales(canales_sinopticos.canal_grupo_presion) <> 0
        nivel_deposito.Level = valores_canales(canales_sinopticos.canal_nivel_deposito)
        ' The percentage is the level's position between the gauge limits. With LevelMin 0,
        ' LevelMax 200 and a value of 50, (50 − 0) × 100 / 200 = 25, shown as "50 - 25.00%" with
        ' the culture's number format.
        valor_nivel_deposito.Text = valores_canales(canales_sinopticos.canal_nivel_deposito) & " - " & CStr(((valores_canales(canales_sinopticos.canal_nivel_deposito) - nivel_deposito.LevelMin) * 100 / (nivel_deposito.LevelMax - nivel_deposito.LevelMin)).ToString("N")) & "%"

        ' The warning is hidden once configuration is read and shown while a station is known but
        ' has no config. It keeps its last state while no station name has arrived.
        If configuracion_estacion_leida = True Then
            Aviso_no_configurada.Visible = False
        ElseIf Estacion <> "" Then
            Aviso_no_configurada.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Must run on the window's thread because it sets gauge properties; parsear_mensaje_recibido
    ''' calls it through Me.Invoke.
    ''' </summary>
    Private Sub leer_configuracion_estacion_ini()
        ' The INI path is the startup folder plus the executable's name with ".ini". The section
        ' is the current station name.
        nivel_deposito.LevelMin = IniTools.GetFromINI(Estacion, "MIN_TANK_VAL", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        nivel_deposito.LevelMax = IniTools.GetFromINI(Estacion, "MAX_TANK_VAL", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        nivel_deposito.BandsCollection.Item(0).BandBreakPoint = IniTools.GetFromINI(Estacion, "ALARM_TANK_VAL", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")

        canales_sinopticos.canal_nivel_deposito = IniTools.GetFromINI(Estacion, "CHANNEL_TANK", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        canales_sinopticos.canal_caudalimetro_entrada = IniTools.GetFromINI(Estacion, "CHANNEL_CAUDAL_IN", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        canales_sinopticos.canal_caudalimetro_salida = IniTools.GetFromINI(Estacion, "CHANNEL_CAUDAL_OUT", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        canales_sinopticos.canal_grupo_presion = IniTools.GetFromINI(Estacion, "CHANNEL_PRESSION_GROUP", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        canales_sinopticos.canal_sonda_presion = IniTools.GetFromINI(Estacion, "CHANNEL_PRESSION_GAUGE", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
        ' Setting this stops parsear_mensaje_recibido from checking the INI again, so the mapping
        ' is loaded at most once per run.
        configuracion_estacion_leida = True
    End Sub

    ''' <summary>
    ''' Body of the pipe thread: connect, then read and parse one line at a time until a type-1
    ''' message arrives.
    ''' </summary>
    Private Sub IniciarConexionCliente()
        Dim mensaje_recibido As String
        Dim tipo_mensaje_recibido As Integer
        Try
            pipeCliente = New NamedPipeClientStream(NOMBRE_SERVIDOR, NOMBRE_PIPE, PipeDirection.InOut, PipeOptions.None)
            ' Waits up to 5000 ms for the server. On timeout Connect throws, which goes straight
            ' to the Finally block.
            pipeCliente.Connect(5000)
            ' The pipe is a byte stream: each message is one line of UTF-16 text ended by vbLf, so
            ' ReadLine gives one whole message however the writes were joined or split. At the end
            ' of the stream it gives Nothing, and the parse throws.
            Dim lector As New StreamReader(pipeCliente, Encoding.Unicode, False, TAM_BUFFER_ENTRADA)

            mensaje_recibido = ""

            ' The loop test comes after parsing, so a type-1 message is still parsed, updating
            ' Estacion, before the loop ends.
            Do
                mensaje_recibido = lector.ReadLine()
                parsear_mensaje_recibido(mensaje_recibido, tipo_mensaje_recibido)

            Loop Until tipo_mensaje_recibido = 1
        Catch ex As Exception
        Finally
            ' Whether the loop ended on a type-1 message, a timeout, a broken pipe or a message
            ' that failed to parse, the pipe is closed. The Catch discards the exception.
            CerrarConexionCliente()
            ' The whole process ends with exit code 0 once reading stops for any reason, so the
            ' window never outlives its pipe.
            Environment.Exit(0)
        End Try
    End Sub

    ''' <summary>
    ''' Checks for Nothing and clears the field, so a second call does nothing.
    ''' </summary>
    Private Sub CerrarConexionCliente()
        If Me.pipeCliente IsNot Nothing Then
            Me.pipeCliente.Close()
            Me.pipeCliente = Nothing
        End If
    End Sub

#End Region

#Region "Control de mensajes para la lectura del pipe"

    ''' <summary>
    ''' All five roles are 0 until leer_configuracion_estacion_ini fills them from the INI file.
    ''' </summary>
    Public canales_sinopticos As canalesSinopticos
    ''' <summary>
    ''' The arrays run from 0 to ChanelId.CHANEL_LAST inclusive. A channel number outside that range
    ''' in a message throws, and the reader thread then ends the process.
    ''' </summary>
    Public nombres_canales(ChanelId.CHANEL_LAST) As String 'El índice del array es el número de canal y el valor del array es el nombre del canal
    Private unidades_canales(ChanelId.CHANEL_LAST) As String 'El índice del array es el número de canal y el valor del array son las unidades del canal
    Private valores_canales(ChanelId.CHANEL_LAST) As Double ' El índice del array es el número del canal y el valor del array es el valor actual.  
    ''' <summary>
    ''' Overwritten by the first field of every message, so it always holds the most recent sender's
    ''' name.
    ''' </summary>
    Public Estacion As String
    Public configuracion_estacion_leida As Boolean

#End Region

    ''' <summary>
    ''' Default names are filled before the reader starts, so a type-2 message can only replace
    ''' them, never be overwritten by them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cargar_nombres_canales_por_defecto()
        Dim iniciarConexion As New iIniciarConexionCliente(AddressOf IniciarConexionCliente)
        ' No callback or EndInvoke is used, and IniciarConexionCliente handles its own errors.
        iniciarConexion.BeginInvoke(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The refresh rate depends only on this timer's interval, not on how often messages arrive.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        refrescar_sinopticos()
    End Sub

    ''' <summary>
    ''' Parses "station|type|payload", where the payload is a ";"-separated list of "channel:text"
    ''' pairs. tipo_mensaje_recibido is returned by reference so the read loop can stop on type 1.
    ''' </summary>
    Private Sub parsear_mensaje_recibido(ByVal mensaje_recibido As String, ByRef tipo_mensaje_recibido As Integer)
        Dim tokens_mensaje_recibido() As String 'La primera posición del array la estación, la segunda la cabecera y a partir de la tercera el contenido
        Dim tokens_cabecera() As String
        Dim tokens_datos() As String
        Dim numCanal As Integer
        Dim valor As Double
        Dim nombre_canal As String

        ' A line without at least three "|" fields throws on the indexing below. A Nothing line at
        ' the end of the stream throws here.
        tokens_mensaje_recibido = mensaje_recibido.Split("|")

        Estacion = tokens_mensaje_recibido(0)
        If Not configuracion_estacion_leida Then
            If IniTools.GetFromINI(Estacion, "NAME", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini") <> "" Then
                ' This runs on the pipe thread; the gauge's limits are set on the window's thread.
                Me.Invoke(New MethodInvoker(AddressOf leer_configuracion_estacion_ini))
            End If
        End If
        ' The field is converted to Integer by VB's implicit conversion, so a non-numeric type
        ' throws and ends the reader.
        tipo_mensaje_recibido = tokens_mensaje_recibido(1)

        ' Type 0 carries values, 2 carries channel names and 3 carries units. Type 1 and any other
        ' type change nothing beyond Estacion.
        Select Case tipo_mensaje_recibido
            Case 0
                ' An empty payload is skipped. Empty items, such as the one after a trailing ";",
                ' are skipped inside the loop.
                If tokens_mensaje_recibido(2) <> "" Then
                    tokens_cabecera = tokens_mensaje_recibido(2).Split(";")
                    For Each datos_tipo_0 In tokens_cabecera
                        If datos_tipo_0 <> "" Then
                            tokens_datos = datos_tipo_0.Split(":")
                            ' Both parts must be numeric, so "3:12.5" sets channel 3 to 12.5 while
                            ' "3:abc" is silently ignored. An item without ":" makes the second
                            ' index throw.
                            If IsNumeric(tokens_datos(0)) = True AndAlso IsNumeric(tokens_datos(1)) = True Then
                                numCanal = tokens_datos(0)
                                valor = tokens_datos(1)
                                valores_canales(numCanal) = valor
                            End If
                        End If
                    Next
                End If
            ' Only the channel number is checked. Any text after the first ":" up to the next ":"
            ' becomes the name.
            Case 2
                If tokens_mensaje_recibido(2) <> "" Then
                    tokens_cabecera = tokens_mensaje_recibido(2).Split(";")
                    For Each datos_tipo_2 In tokens_cabecera
                        If datos_tipo_2 <> "" Then
                            tokens_datos = datos_tipo_2.Split(":")
                            If IsNumeric(tokens_datos(0)) = True Then
                                numCanal = tokens_datos(0)
                                nombre_canal = tokens_datos(1)
                                nombres_canales(numCanal) = nombre_canal
                            End If
                        End If
                    Next
                End If

            ' Uses the same item format as type 2, but fills the units array that
            ' refrescar_sinopticos appends to each value.
            Case 3
                If tokens_mensaje_recibido(2) <> "" Then
                    tokens_cabecera = tokens_mensaje_recibido(2).Split(";")
                    For Each datos_tipo_3 In tokens_cabecera
                        If datos_tipo_3 <> "" Then
                            tokens_datos = datos_tipo_3.Split(":")
                            If IsNumeric(tokens_datos(0)) = True Then
                                numCanal = tokens_datos(0)
                                nombre_canal = tokens_datos(1)
                                unidades_canales(numCanal) = nombre_canal
                            End If
                        End If
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only shows the configuration window. It does not reload anything here.
    ''' </summary>
    Private Sub configurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles configurar.Click
        Configuracion.Show()
    End Sub

    ''' <summary>
    ''' Default channel names indexed by channel number. These numbers are not in group order, for
    ''' example DI7 is 28 but DI8 is 97. The highest index used is 112, so ChanelId.CHANEL_LAST must
    ''' be at least 112.
    ''' </summary>
    Private Sub cargar_nombres_canales_por_defecto()
        nombres_canales(0) = "AI0"
        nombres_canales(1) = "AI1"
        nombres_canales(2) = "AI2"
        nombres_canales(3) = "AI3"
        nombres_canales(4) = "CNT0"
        nombres_canales(5) = "CNT1"
        nombres_canales(6) = "CNT2"
        nombres_canales(7) = "CNT3"
        nombres_canales(8) = "CNT4"
        nombres_canales(9) = "CNT5"
        nombres_canales(10) = "CNT6"
        nombres_canales(11) = "CNT7"
        nombres_canales(12) = "FLOW0"
        nombres_canales(13) = "FLOW1"
        nombres_canales(14) = "FLOW2"
        nombres_canales(15) = "FLOW3"
        nombres_canales(16) = "FLOW4"
        nombres_canales(17) = "FLOW5"
        nombres_canales(18) = "FLOW6"
        nombres_canales(19) = "FLOW7"
        nombres_canales(20) = "NONE"
        nombres_canales(21) = "DI0"
        nombres_canales(22) = "DI1"
        nombres_canales(23) = "DI2"
        nombres_canales(24) = "DI3"
        nombres_canales(25) = "DI4"
        nombres_canales(26) = "DI5"
        nombres_canales(27) = "DI6"
        nombres_canales(28) = "DI7"
        ' DI8 to DI15 occupy 97–104, between the MATH and PROBE channels, not right after DI7.
        nombres_canales(97) = "DI8"
        nombres_canales(98) = "DI9"
        nombres_canales(99) = "DI10"
        nombres_canales(100) = "DI11"
        nombres_canales(101) = "DI12"
        nombres_canales(102) = "DI13"
        nombres_canales(103) = "DI14"
        nombres_canales(104) = "DI15"
        nombres_canales(29) = "MODBUS0"
        nombres_canales(30) = "MODBUS1"
        nombres_canales(31) = "MODBUS2"
        nombres_canales(32) = "MODBUS3"
        nombres_canales(33) = "MODBUS4"
        nombres_canales(34) = "MODBUS5"
        nombres_canales(35) = "MODBUS6"
        nombres_canales(36) = "MODBUS7"
        nombres_canales(37) = "MODBUS8"
        nombres_canales(38) = "MODBUS9"
        nombres_canales(39) = "MODBUS10"
        nombres_canales(40) = "MODBUS11"
        nombres_canales(41) = "MODBUS12"
        nombres_canales(42) = "MODBUS13"
        nombres_canales(43) = "MODBUS14"
        nombres_canales(44) = "MODBUS15"
        nombres_canales(45) = "MODBUS16"
        nombres_canales(46) = "MODBUS17"
        nombres_canales(47) = "MODBUS18"
        nombres_canales(48) = "MODBUS19"
        nombres_canales(49) = "MODBUS20"
        nombres_canales(50) = "MODBUS21"
        nombres_canales(51) = "MODBUS22"
        nombres_canales(52) = "MODBUS23"
        nombres_canales(53) = "MODBUS24"
        nombres_canales(54) = "MODBUS25"
        nombres_canales(55) = "MODBUS26"
        nombres_canales(56) = "MODBUS27"
        nombres_canales(57) = "MODBUS28"
        nombres_canales(58) = "MODBUS29"
        nombres_canales(59) = "MODBUS30"
        nombres_canales(60) = "MODBUS31"
        nombres_canales(85) = "AUX0"
        nombres_canales(86) = "AUX1"
        nombres_canales(87) = "AUX2"
        nombres_canales(88) = "AUX3"
        nombres_canales(89) = "AUX4"
        nombres_canales(90) = "AUX5"
        nombres_canales(91) = "AUX6"
        nombres_canales(92) = "AUX7"
        nombres_canales(93) = "MATH0"
        nombres_canales(94) = "MATH1"
        nombres_canales(95) = "MATH2"
        nombres_canales(96) = "MATH3"
        nombres_canales(105) = "PROBE0"
        nombres_canales(106) = "PROBE1"
        nombres_canales(107) = "PROBE2"
        nombres_canales(108) = "PROBE3"
        nombres_canales(109) = "PROBE4"
        nombres_canales(110) = "PROBE5"
        nombres_canales(111) = "PROBE6"
        nombres_canales(112) = "PROBE7"
        nombres_canales(61) = "FLAG 0"
        nombres_canales(62) = "FLAG 1"
        nombres_canales(63) = "FLAG 2"
        nombres_canales(64) = "FLAG 3"
        nombres_canales(65) = "FLAG 4"
        nombres_canales(66) = "FLAG 5"
        nombres_canales(67) = "FLAG 6"
        nombres_canales(68) = "FLAG 7"
        nombres_canales(69) = "FLAG 8"
        nombres_canales(70) = "FLAG 9"
        nombres_canales(71) = "FLAG 10"
        nombres_canales(72) = "FLAG 11"
        nombres_canales(73) = "FLAG 12"
        nombres_canales(74) = "FLAG 13"
        nombres_canales(75) = "FLAG 14"
        nombres_canales(76) = "FLAG 15"
        nombres_canales(77) = "OUTPUT 0"
        nombres_canales(78) = "OUTPUT 1"
        nombres_canales(79) = "OUTPUT 2"
        nombres_canales(80) = "OUTPUT 3"
        nombres_canales(81) = "OUTPUT 4"
        nombres_canales(82) = "OUTPUT 5"
        nombres_canales(83) = "OUTPUT 6"
        nombres_canales(84) = "OUTPUT 7"
    End Sub

End Class
