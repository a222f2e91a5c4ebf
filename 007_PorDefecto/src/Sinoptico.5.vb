' Shows live channel readings from a named-pipe server on a form of labels and LED images. When
' the form loads, it fills in default channel names and then starts a pipe client on a thread-pool
' thread. That client reads text lines and parses each one into the shared value, name and unit
' arrays and the station name. A form timer copies those arrays into the controls at each tick, so
' the reader thread never touches a control. The client ends the whole process on a message of
' type 1, at the end of the stream, on a parse error or on a connection timeout.
Imports System.IO.Pipes
Imports System.Text


Partial Public Class Sinoptico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has the same signature as IniciarConexionCliente, so Form1_Load can start that method
    ''' asynchronously with BeginInvoke.
    ''' </summary>
    Private Delegate Sub iIniciarConexionCliente()

    ''' <summary>
    ''' Copies the shared arrays into the controls. It reads whatever the reader thread has stored
    ''' so far, so a channel that has not been sent yet keeps its default name from
    ''' cargar_nombres_canales_por_defecto and whatever value the array already holds.
    ''' </summary>
    Private Sub refrescar_sinopticos()
        nombre_estacion.Text = Estacion
        _Label_CNT_Name_0.Text = nombres_canales(21)
        _Label_CNT_Name_1.Text = nombres_canales(22)
        _Label_CNT_Name_2.Text = nombres_canales(23)
        _Label_CNT_Name_3.Text = nombres_canales(24)
        _Label_CNT_Name_4.Text = nombres_canales(25)
        _Label_CNT_Name_5.Text = nombres_canales(26)
        _Label_CNT_Name_6.Text = nombres_canales(27)
        _Label_CNT_Name_7.Text = nombres_canales(28)

        ' Each flow name and unit label pair reads one index from 12 to 19, so pair k shows
        ' channel 12+k. For example, _Label_FL_Name_3 and _Label_FL_Unit_3 both read index 15.
        _Label_FL_Name_0.Text = nombres_canales(12)
        _Label_FL_Unit_0.Text = unidades_canales(12)
        _Label_FL_Name_1.Text = nombres_canales(13)
        _Label_FL_Unit_1.Text = unidades_canales(13)
        _Label_FL_Name_2.Text = nombres_canales(14)
        _Label_FL_Unit_2.Text = unidades_canales(14)
        _Label_FL_Name_3.Text = nombres_canales(15)
        _Label_FL_Unit_3.Text = unidades_canales(15)
        _Label_FL_Name_4.Text = nombres_canales(16)
        _Label_FL_Unit_4.Text = unidades_canales(16)
        _Label_FL_Name_5.Text = nombres_canales(17)
        _Label_FL_Unit_5.Text = unidades_canales(17)
        _Label_FL_Name_6.Text = nombres_canales(18)
        _Label_FL_Unit_6.Text = unidades_canales(18)
        _Label_FL_Name_7.Text = nombres_canales(19)
        _Label_FL_Unit_7.Text = unidades_canales(19)

        _Label_AN_Name_0.Text = nombres_canales(0)
        _Label_AN_Unit_0.Text = unidades_canales(0)
        _Label_AN_Name_1.Text = nombres_canales(1)
        _Label_AN_Unit_1.Text = unidades_canales(1)
        _Label_AN_Name_2.Text = nombres_canales(2)
        _Label_AN_Unit_2.Text = unidades_canales(2)
        _Label_AN_Name_3.Text = nombres_canales(3)
        _Label_AN_Unit_3.Text = unidades_canales(3)

        ' Modbus label k reads index 29+k, so the 32 name and unit pairs cover indexes 29 through
        ' 60, ending with _Label_MB_Name_31 at index 60.
        _Label_MB_Name_0.Text = nombres_canales(29)
        _Label_MB_Unit_0.Text = unidades_canales(29)
        _Label_MB_Name_1.Text = nombres_canales(30)
        _Label_MB_Unit_1.Text = unidades_canales(30)
        _Label_MB_Name_2.Text = nombres_canales(31)
        _Label_MB_Unit_2.Text = unidades_canales(31)
        _Label_MB_Name_3.Text = nombres_canales(32)
        _Label_MB_Unit_3.Text = unidades_canales(32)
        _Label_MB_Name_4.Text = nombres_canales(33)
        _Label_MB_Unit_4.Text = unidades_canales(33)
        _Label_MB_Name_5.Text = nombres_canales(34)
        _Label_MB_Unit_5.Text = unidades_canales(34)
        _Label_MB_Name_6.Text = nombres_canales(35)
        _Label_MB_Unit_6.Text = unidades_canales(35)
        _Label_MB_Name_7.Text = nombres_canales(36)
        _Label_MB_Unit_7.Text = unidades_canales(36)
        _Label_MB_Name_8.Text = nombres_canales(37)
        _Label_MB_Unit_8.Text = unidades_canales(37)
        _Label_MB_Name_9.Text = nombres_canales(38)
        _Label_MB_Unit_9.Text = unidades_canales(38)
        _Label_MB_Name_10.Text = nombres_canales(39)
        _Label_MB_Unit_10.Text = unidades_canales(39)
        _Label_MB_Name_11.Text = nombres_canales(40)
        _Label_MB_Unit_11.Text = unidades_canales(40)
        _Label_MB_Name_12.Text = nombres_canales(41)
        _Label_MB_Unit_12.Text = unidades_canales(41)
        _Label_MB_Name_13.Text = nombres_canales(42)
        _Label_MB_Unit_13.Text = unidades_canales(42)
        _Label_MB_Name_14.Text = nombres_canales(43)
        _Label_MB_Unit_14.Text = unidades_canales(43)
        _Label_MB_Name_15.Text = nombres_canales(44)
        _Label_MB_Unit_15.Text = unidades_canales(44)
        _Label_MB_Name_16.Text = nombres_canales(45)
        _Label_MB_Unit_16.Text = unidades_canales(45)
        _Label_MB_Name_17.Text = nombres_canales(46)
        _Label_MB_Unit_17.Text = unidades_canales(46)
        _Label_MB_Name_18.Text = nombres_canales(47)
        _Label_MB_Unit_18.Text = unidades_canales(47)
        _Label_MB_Name_19.Text = nombres_canales(48)
        _Label_MB_Unit_19.Text = unidades_canales(48)
        _Label_MB_Name_20.Text = nombres_canales(49)
        _Label_MB_Unit_20.Text = unidades_canales(49)
        _Label_MB_Name_21.Text = nombres_canales(50)
        _Label_MB_Unit_21.Text = unidades_canales(50)
        _Label_MB_Name_22.Text = nombres_canales(51)
        _Label_MB_Unit_22.Text = unidades_canales(51)
        _Label_MB_Name_23.Text = nombres_canales(52)
        _Label_MB_Unit_23.Text = unidades_canales(52)
        _Label_MB_Name_24.Text = nombres_canales(53)
        _Label_MB_Unit_24.Text = unidades_canales(53)
        _Label_MB_Name_25.Text = nombres_canales(54)
        _Label_MB_Unit_25.Text = unidades_canales(54)
        _Label_MB_Name_26.Text = nombres_canales(55)
        _Label_MB_Unit_26.Text = unidades_canales(55)
        _Label_MB_Name_27.Text = nombres_canales(56)
        _Label_MB_Unit_27.Text = unidades_canales(56)
        _Label_MB_Name_28.Text = nombres_canales(57)
        _Label_MB_Unit_28.Text = unidades_canales(57)
        _Label_MB_Name_29.Text = nombres_canales(58)
        _Label_MB_Unit_29.Text = unidades_canales(58)
        _Label_MB_Name_30.Text = nombres_canales(59)
        _Label_MB_Unit_30.Text = unidades_canales(59)
        _Label_MB_Name_31.Text = nombres_canales(60)
        _Label_MB_Unit_31.Text = unidades_canales(60)

        ' Str always formats with a period as the decimal separator, whatever the culture, and
        ' adds a leading space before non-negative numbers. So 12.5 shows as " 12.5" and -3 as
        ' "-3". Counter digit k reads index 4+k and flow digit k reads index 12+k.
        _Digit_CNT_0.Text = Str(valores_canales(4))
        _Digit_FL_0.Text = Str(valores_canales(12))
        _Digit_CNT_1.Text = Str(valores_canales(5))
        _Digit_FL_1.Text = Str(valores_canales(13))
        _Digit_CNT_2.Text = Str(valores_canales(6))
        _Digit_FL_2.Text = Str(valores_canales(14))
        _Digit_CNT_3.Text = Str(valores_canales(7))
        _Digit_FL_3.Text = Str(valores_canales(15))
        _Digit_CNT_4.Text = Str(valores_canales(8))
        _Digit_FL_4.Text = Str(valores_canales(16))
        _Digit_CNT_5.Text = Str(valores_canales(9))
        _Digit_FL_5.Text = Str(valores_canales(17))
        _Digit_CNT_6.Text = Str(valores_canales(10))
        _Digit_FL_6.Text = Str(valores_canales(18))
        _Digit_CNT_7.Text = Str(valores_canales(11))
        _Digit_FL_7.Text = Str(valores_canales(19))

        _Digit_AN_0.Text = Str(valores_canales(0))
        _Digit_AN_1.Text = Str(valores_canales(1))
        _Digit_AN_2.Text = Str(valores_canales(2))
        _Digit_AN_3.Text = Str(valores_canales(3))

        ' The four auxiliary digits read indexes 85 to 88.
        _Digit_AUX_0.Text = Str(valores_canales(85))
        _Digit_AUX_1.Text = Str(valores_canales(86))
        _Digit_AUX_2.Text = Str(valores_canales(87))
        _Digit_AUX_3.Text = Str(valores_canales(88))

        ' Any non-zero value lights the LED, so 1, -1 and 0.5 all show the LED_Encendido image,
        ' and only exactly 0 shows LED_Apagado. The LEDs reuse the Image of these two template
        ' controls.
        If valores_canales(21) <> 0 Then _Led_D_0.Image = LED_Encendido.Image Else _Led_D_0.Image = LED_Apagado.Image
        If valores_canales(22) <> 0 Then _Led_D_1.Image = LED_Encendido.Image Else _Led_D_1.Image = LED_Apagado.Image
        If valores_canales(23) <> 0 Then _Led_D_2.Image = LED_Encendido.Image Else _Led_D_2.Image = LED_Apagado.Image
        If valores_canales(24) <> 0 Then _Led_D_3.Image = LED_Encendido.Image Else _Led_D_3.Image = LED_Apagado.Image
        If valores_canales(25) <> 0 Then _Led_D_4.Image = LED_Encendido.Image Else _Led_D_4.Image = LED_Apagado.Image
        If valores_canales(26) <> 0 Then _Led_D_5.Image = LED_Encendido.Image Else _Led_D_5.Image = LED_Apagado.Image
        If valores_canales(27) <> 0 Then _Led_D_6.Image = LED_Encendido.Image Else _Led_D_6.Image = LED_Apagado.Image
        If valores_canales(28) <> 0 Then _Led_D_7.Image = LED_Encendido.Image Else _Led_D_7.Image = LED_Apagado.Image

        ' Flag LED k reads index 61+k, so the 16 flag LEDs cover indexes 61 through 76.
        If valores_canales(61) <> 0 Then _Led_F_0.Image = LED_Encendido.Image Else _Led_F_0.Image = LED_Apagado.Image
        If valores_canales(62) <> 0 Then _Led_F_1.Image = LED_Encendido.Image Else _Led_F_1.Image = LED_Apagado.Image
        If valores_canales(63) <> 0 Then _Led_F_2.Image = LED_Encendido.Image Else _Led_F_2.Image = LED_Apagado.Image
        If valores_canales(64) <> 0 Then _Led_F_3.Image = LED_Encendido.Image Else _Led_F_3.Image = LED_Apagado.Image
        If valores_canales(65) <> 0 Then _Led_F_4.Image = LED_Encendido.Image Else _Led_F_4.Image = LED_Apagado.Image
        If valores_canales(66) <> 0 Then _Led_F_5.Image = LED_Encendido.Image Else _Led_F_5.Image = LED_Apagado.Image
        If valores_canales(67) <> 0 Then _Led_F_6.Image = LED_Encendido.Image Else _Led_F_6.Image = LED_Apagado.Image
        If valores_canales(68) <> 0 Then _Led_F_7.Image = LED_Encendido.Image Else _Led_F_7.Image = LED_Apagado.Image
        If valores_canales(69) <> 0 Then _Led_F_8.Image = LED_Encendido.Image Else _Led_F_8.Image = LED_Apagado.Image
        If valores_canales(70) <> 0 Then _Led_F_9.Image = LED_Encendido.Image Else _Led_F_9.Image = LED_Apagado.Image
        If valores_canales(71) <> 0 Then _Led_F_10.Image = LED_Encendido.Image Else _Led_F_10.Image = LED_Apagado.Image
        If valores_canales(72) <> 0 Then _Led_F_11.Image = LED_Encendido.Image Else _Led_F_11.Image = LED_Apagado.Image
        If valores_canales(73) <> 0 Then _Led_F_12.Image = LED_Encendido.Image Else _Led_F_12.Image = LED_Apagado.Image
        If valores_canales(74) <> 0 Then _Led_F_13.Image = LED_Encendido.Image Else _Led_F_13.Image = LED_Apagado.Image
        If valores_canales(75) <> 0 Then _Led_F_14.Image = LED_Encendido.Image Else _Led_F_14.Image = LED_Apagado.Image
        If valores_canales(76) <> 0 Then _Led_F_15.Image = LED_Encendido.Image Else _Led_F_15.Image = LED_Apagado.Image

        ' The Modbus digits use the same indexes 29 to 60 as the Modbus labels above, so digit k,
        ' name label k and unit label k all describe one channel.
        _Digit_MB_0.Text = Str(valores_canales(29))
        _Digit_MB_1.Text = Str(valores_canales(30))
        _Digit_MB_2.Text = Str(valores_canales(31))
        _Digit_MB_3.Text = Str(valores_canales(32))
        _Digit_MB_4.Text = Str(valores_canales(33))
        _Digit_MB_5.Text = Str(valores_canales(34))
        _Digit_MB_6.Text = Str(valores_canales(35))
        _Digit_MB_7.Text = Str(valores_canales(36))
        _Digit_MB_8.Text = Str(valores_canales(37))
        _Digit_MB_9.Text = Str(valores_canales(38))
        _Digit_MB_10.Text = Str(valores_canales(39))
        _Digit_MB_11.Text = Str(valores_canales(40))
        _Digit_MB_12.Text = Str(valores_canales(41))
        _Digit_MB_13.Text = Str(valores_canales(42))
        _Digit_MB_14.Text = Str(valores_canales(43))
        _Digit_MB_15.Text = Str(valores_canales(44))
        _Digit_MB_16.Text = Str(valores_canales(45))
        _Digit_MB_17.Text = Str(valores_canales(46))
        _Digit_MB_18.Text = Str(valores_canales(47))
        _Digit_MB_19.Text = Str(valores_canales(48))
        _Digit_MB_20.Text = Str(valores_canales(49))
        _Digit_MB_21.Text = Str(valores_canales(50))
        _Digit_MB_22.Text = Str(valores_canales(51))
        _Digit_MB_23.Text = Str(valores_canales(52))
        _Digit_MB_24.Text = Str(valores_canales(53))
        _Digit_MB_25.Text = Str(valores_canales(54))
        _Digit_MB_26.Text = Str(valores_canales(55))
        _Digit_MB_27.Text = Str(valores_canales(56))
        _Digit_MB_28.Text = Str(valores_canales(57))
        _Digit_MB_29.Text = Str(valores_canales(58))
        _Digit_MB_30.Text = Str(valores_canales(59))
        _Digit_MB_31.Text = Str(valores_canales(60))
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread and blocks there for the whole session. Every way out goes
    ''' through Finally, which closes the pipe and ends the process with exit code 0. The ways out
    ''' are a connect timeout, the end of the stream, a parse exception, or a message of type 1.
    ''' </summary>
    Private Sub IniciarConexionCliente()
        Dim mensaje As String
        Dim conexion As Integer
        Try
            ' The server name "." means the local machine. With PipeOptions.None, Connect and
            ' reads are synchronous and block this thread.
            pipeCliente = New NamedPipeClientStream(".", NOMBRE_PIPE, PipeDirection.InOut, PipeOptions.None)
            ' Waits up to 5000 ms for the server. If none accepts the connection, Connect throws a
            ' TimeoutException, the empty Catch swallows it, and Finally exits, so the form closes
            ' about five seconds after it starts when no server is running.
            pipeCliente.Connect(5000)
            ' The pipe is a byte stream: each message is one line of UTF-16 text ended by vbLf, so
            ' ReadLine gives one whole message however the writes were joined or split. At the end
            ' of the stream it gives Nothing, and the parse throws.
            Dim lector As New IO.StreamReader(pipeCliente, Encoding.Unicode, False, TAM_BUFFER_ENTRADA)
            mensaje = ""
            ' The loop ends only after a message whose type field is 1. conexion starts at 0, so
            ' it cannot end before the first message is parsed.
            Do
                ' ReadLine blocks until a full line arrives, which is why this loop runs off the
                ' UI thread and the form stays responsive.
                mensaje = lector.ReadLine()
                ' conexion is passed ByRef, so the parse writes the received message type straight
                ' into the loop's exit test.
                parsear_mensaje_recibido(mensaje, conexion)
            Loop While conexion <> 1
        Catch ex As Exception
        Finally
            ' Finally runs after the empty Catch too, so the pipe is closed on the normal path and
            ' on every exception path.
            CerrarConexionCliente()
            ' Environment.Exit ends the whole process from this background thread, closing the
            ' form as well. The form itself has no other signal that the connection has ended.
            Environment.Exit(0)
        End Try
    End Sub

    ''' <summary>
    ''' Setting pipeCliente to Nothing after Close makes any later call return without doing
    ''' anything.
    ''' </summary>
    Private Sub CerrarConexionCliente()
        If pipeCliente IsNot Nothing Then
            pipeCliente.Close()
            pipeCliente = Nothing
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The defaults are loaded before the reader starts, so a type 2 message that arrives early
        ' cannot be overwritten by them.
        cargar_nombres_canales_por_defecto()
        Dim iniciarConexion As New iIniciarConexionCliente(AddressOf IniciarConexionCliente)
        ' BeginInvoke queues the client on the thread pool and returns at once, so Load finishes
        ' and the form appears while the client waits in Connect and ReadLine.
        iniciarConexion.BeginInvoke(Nothing, Nothing)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' This timer is the only caller of the refresh, so all control updates stay in the form's
        ' event handling and off the pipe thread.
        refrescar_sinopticos()
    End Sub


    ''' <summary>
    ''' A message is split on '|' into the station name, an integer type and, for types 0, 2 and 3,
    ''' a payload of ';'-separated "index:text" pairs. Type 0 sets values, type 2 sets names and
    ''' type 3 sets units. Type 1 and any other type change only Estacion and the type returned
    ''' ByRef.
    ''' </summary>
    Private Sub parsear_mensaje_recibido(mensaje_recibido As String, ByRef tipo_mensaje_recibido As Integer)
        Dim mens_recibido() As String
        mens_recibido = mensaje_recibido.Split("|"c)
        ' Every message of any type overwrites Estacion, and the next timer tick shows the new
        ' name.
        Estacion = mens_recibido(0)
        ' CInt throws on a non-numeric type field, and the indexing throws when there are fewer
        ' than two fields. The exception propagates to IniciarConexionCliente, which then ends the
        ' process.
        tipo_mensaje_recibido = CInt(mens_recibido(1))

        Select Case tipo_mensaje_recibido
            Case 0
                ' Types 0, 2 and 3 read a third field. An empty payload leaves the arrays
                ' unchanged.
                If mens_recibido(2) <> "" Then
                    Dim c() As String = mens_recibido(2).Split(";"c)
                    For Each c1 As String In c
                        ' Empty items are skipped, so a trailing ';', as in "4:1;", does no harm.
                        If c1 <> "" Then
                            Dim bb() As String
                            bb = c1.Split(":"c)
                            ' Pairs whose index or value is not numeric are skipped without
                            ' notice. IsNumeric and CDbl read numbers with the current culture, so
                            ' the sender's decimal separator must match it. For example,
                            ' "A|0|4:12.5;21:1" sets valores_canales(4) to 12.5, shown by
                            ' _Digit_CNT_0, and sets index 21 to 1, which lights _Led_D_0.
                            If IsNumeric(bb(0)) AndAlso IsNumeric(bb(1)) Then
                                Dim clave As Integer = CInt(bb(0))
                                Dim valor As Double = CDbl(bb(1))
                                ' Pairs are applied in order, so if an index appears twice in one
                                ' payload, the later value wins.
                                valores_canales(clave) = valor
                            End If
                        End If
                    Next
                End If

            Case 2
                If mens_recibido(2) <> "" Then
                    Dim c() As String = mens_recibido(2).Split(";"c)
                    For Each c1 As String In c
                        If c1 <> "" Then
                            Dim bb() As String
                            bb = c1.Split(":"c)
                            ' Only the index is checked for names, and the value is stored as
                            ' text. Because the split is made at every ':', any text after a
                            ' second colon is dropped: "12:Flow:A" stores "Flow".
                            If IsNumeric(bb(0)) Then
                                Dim clave As Integer = CInt(bb(0))
                                Dim valor As String = bb(1)
                                nombres_canales(clave) = valor
                            End If
                        End If
                    Next
                End If

            Case 3
                If mens_recibido(2) <> "" Then
                    Dim c() As String = mens_recibido(2).Split(";"c)
                    For Each c1 As String In c
                        If c1 <> "" Then
                            Dim bb() As String
                            bb = c1.Split(":"c)
                            If IsNumeric(bb(0)) Then
                                Dim clave As Integer = CInt(bb(0))
                                Dim valor As String = bb(1)
                                ' Units follow the same rules as names. For example, "A|3|12:m3/h"
                                ' sets the unit shown by _Label_FL_Unit_0.
                                unidades_canales(clave) = valor
                            End If
                        End If
                    Next
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Fills default names by index range: analog 0–3, counters 4–11, flow 12–19, 20 as NONE,
    ''' digital 21–28 and 97–104, Modbus 29–60, flags 61–76, outputs 77–84, auxiliary 85–92, math
    ''' 93–96 and probes 105–112. These names stay until a type 2 message replaces them.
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
