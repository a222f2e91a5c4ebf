Option Strict Off
Option Explicit On

Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Data.SQLite

''' <summary>
''' Form that drives every link to the stations: serial and GSM frames go through the Raltefen
''' object, TCP/IP frames through sockets accepted on a listener thread, and replies are stored
''' through the bd layer, the station ini files and the RealTime tables. Channel numbers are shared
''' by all methods: 1 and 2 are passed to Raltefen (StartComs uses 2 for the local port and 1 for a
''' data call) and 3 selects the socket path in TxCom and RxCom.
''' </summary>
Friend Class Comms
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its events arrive here: received and sent SMS are only queued for MainTimer_Tick, and a
    ''' dropped data call clears CurrentCom. LoadConf copies ports, line settings and enable flags
    ''' into it.
    ''' </summary>
    Public WithEvents Raltefen As New RaltefenGSMClass

    ''' <summary>
    ''' MAX_COM sizes Coms with indexes 0 to 255, while ScanPorts and PortFree bound-check against
    ''' MAX_CLIENTS; both are 255, so the checks keep every index inside the array only while the
    ''' two stay equal.
    ''' </summary>
    Public Const MAX_COM As Short = 255
    Public Const MAX_CLIENTS As Integer = 255
    ''' <summary>
    ''' One flag per port number, set by ScanPorts for each name the system lists; nothing clears a
    ''' flag, so a port seen once stays marked after a rescan.
    ''' </summary>
    Private Coms(MAX_COM) As Boolean
    ''' <summary>
    ''' Set by AbortHistor and cleared at the start of ReadHistor and DownloadLog1G; only the
    ''' DownloadLog2G loop tests it, so a request stops that download at the end of its current
    ''' pass.
    ''' </summary>
    Private AbortHistorRequest As Boolean
    ''' <summary>
    ''' ISO-8859-1 maps each byte to one character and back, so RxTCPIP can read one byte at a time
    ''' and append one character, and the checksums in TxTCPIP and FrameCheck add up byte values.
    ''' Declared as Object, its GetBytes and GetString calls are late-bound.
    ''' </summary>
    Private codificacion_caracteres_tcpip As Object = Encoding.GetEncoding("iso-8859-1") 'para tcpip
    Private ListenerThread As Thread

    ''' <summary>
    ''' Raised and lowered by each ClientThread around its session, so it counts sockets currently
    ''' being served.
    ''' </summary>
    Public ConnectedClients As Integer = 0
    ''' <summary>
    ''' Localhost, TCPIP_Port and TCPIP_En are filled by LoadConf; ListenThread binds to the first
    ''' two and TCPIP_Init starts or stops the listener by the third.
    ''' </summary>
    Private Localhost As String
    Private TCPIP_Port As String
    Private TCPIP_En As Boolean


    ''' <summary>
    ''' Carries one received SMS from Raltefen_RxSMSEvent through RxSMSQ to
    ''' Raltefen_RxSMSEventDelayed.
    ''' </summary>
    Private Structure ValorDevueltoEventoRxSMS
        Dim Texto As String
        Dim Addres As String
    End Structure
    ''' <summary>
    ''' Carries one send result through SMSSentQ; MainTimer_Tick passes only Succes on, so
    ''' ErrorString is held but not used further.
    ''' </summary>
    Private Structure ValorDevueltoEventoSmsSent
        Dim Succes As Boolean
        Dim ErrorString As String
    End Structure

    ''' <summary>
    ''' Shared queues between the Raltefen event handlers and MainTimer_Tick: handlers only enqueue,
    ''' and the timer dequeues at most one item of each per tick, so database writes and callbacks
    ''' for SMS run in the timer handler rather than inside the event.
    ''' </summary>
    Private Shared SMSSentQ As New Queue(Of ValorDevueltoEventoSmsSent)
    Private Shared RxSMSQ As New Queue(Of ValorDevueltoEventoRxSMS)

    ''' <summary>
    ''' Starts with no station on line; KeepAlive holds a reference to MainTimer, whose ticks drain
    ''' the SMS queues.
    ''' </summary>
    Private Sub Comms_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CurrentCom.Estacion = ""
        CurrentCom.OnLine = False
        GC.KeepAlive(MainTimer)
    End Sub

    ''' <summary>
    ''' Marks each listed port from the digits after its first three characters, e.g. "COM12" gives
    ''' Mid 4 = "12" and sets Coms(12); numbers above MAX_CLIENTS are ignored. With Option Strict
    ''' Off the text converts to Short implicitly, so a name whose tail is not a number raises a
    ''' conversion error here.
    ''' </summary>
    Public Sub ScanPorts()
        Dim Port As String
        Dim PortNum As Short
        For Each Port In My.Computer.Ports.SerialPortNames
            PortNum = Mid(Port, 4)
            If PortNum <= MAX_CLIENTS Then
                Coms(PortNum) = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reports only what the last ScanPorts saw: True when the port was listed, False for unlisted
    ''' ports and for numbers above MAX_CLIENTS. Port is ByRef but not changed.
    ''' </summary>
    Public Function PortFree(ByRef Port As Short) As Boolean
        If Port > MAX_CLIENTS Then
            PortFree = False
        Else
            PortFree = Coms(Port) ' Currently there is no way to check if a com port is in use other than to try to open it
        End If
    End Function

    ''' <summary>
    ''' Reads the stored settings into Raltefen and the TCP/IP fields, then starts or stops the
    ''' listener through TCPIP_Init. It can be called again to apply changed settings, since it
    ''' first switches the GSM link off and rebuilds everything from the stored values.
    ''' </summary>
    Public Sub LoadConf()
        Dim GsmCommPort As String
        Dim LocalCommPort As String
        Dim GsmCommSettings As String
        Dim GsmCommEn As String
        Dim GsmSmsEn As String
        Dim GsmCommDebug As String
        Dim CMS As String
        Dim Addr As IPAddress

        ' Any failing step, such as the name lookup below, is skipped and the rest of the settings
        ' are still applied.
        On Error Resume Next
        ' The link goes down before ports and line settings change, and GsmCommEnabled is set
        ' again only after they are all assigned.
        If Raltefen.GsmCommEnabled Then Raltefen.GsmCommEnabled = False

        LocalCommPort = GetSetting(MANUFACTURER, PNAME, "LocalComPort", "1")
        GsmCommPort = GetSetting(MANUFACTURER, PNAME, "GsmComPort", "1")
        GsmCommSettings = GetSetting(MANUFACTURER, PNAME, "GsmComBaud", "9600")
        GsmCommEn = GetSetting(MANUFACTURER, PNAME, "GsmEnabled", "0")
        GsmSmsEn = GetSetting(MANUFACTURER, PNAME, "SMSEnabled", "0")
        GsmCommDebug = GetSetting(MANUFACTURER, PNAME, "GsmDebug", "0")
        CMS = GetSetting(MANUFACTURER, PNAME, "CMS", "")

        ' The default bind address is the first address the machine name resolves to; a stored
        ' Localhost setting takes its place.
        Addr = System.Net.Dns.Resolve(System.Environment.MachineName).AddressList(0)
        Localhost = GetSetting(MANUFACTURER, PNAME, "Localhost", Addr.ToString)
        TCPIP_Port = GetSetting(MANUFACTURER, PNAME, "TCPIPPort", "0")
        ' Val turns the stored text into a number and, with Option Strict Off, the "1" is compared
        ' as a number too, so "1" or " 1" enables TCP/IP and anything else disables it.
        If Val(GetSetting(MANUFACTURER, PNAME, "TCPIPEn", "0")) = "1" Then
            TCPIP_En = True
        Else
            TCPIP_En = False
        End If

        Raltefen.GsmCommPort = Val(GsmCommPort)
        ' The stored baud rate is completed into a full line setting, e.g. "9600" becomes
        ' "9600,n,8,1".
        Raltefen.GsmCommSettings = GsmCommSettings & ",n,8,1"
        Raltefen.LocalCommPort = Val(LocalCommPort)
        Raltefen.GsmSMSCenterAddres = CMS
        Raltefen.GsmInitString = GetSetting(MANUFACTURER, PNAME, "InitString", "")
        If GsmSmsEn = "1" Then
            Raltefen.GsmSMSEnabled = True
        Else
            Raltefen.GsmSMSEnabled = False
        End If
        If GsmCommEn = "1" Then
            Raltefen.GsmCommEnabled = True
        Else
            Raltefen.GsmCommEnabled = False
        End If
        If GsmCommDebug = "1" Then
            Raltefen.DebugWindow = True
        Else
            Raltefen.DebugWindow = False
        End If
        ' Runs last so the listener sees the Localhost, TCPIP_Port and TCPIP_En just loaded.
        TCPIP_Init()
    End Sub

    ''' <summary>
    ''' Opens a session with a station and fills CurrentCom. Locally it sends #40 on channel 2 and
    ''' needs a reply beginning #BF; remotely it places a data call and, on result 6, sends #55 with
    ''' the station password, needs #AA1, then does the same #40/#BF check on channel 1. On True,
    ''' CurrentCom.OnLine is set; any failure closes the link through CloseComs and clears
    ''' CurrentCom, and Verbose only controls whether message boxes are shown.
    ''' </summary>
    Public Function StartComs(ByRef EstacionIn As String, ByRef Servicio As String, ByRef LocalCom As Boolean, ByRef Verbose As Boolean) As Boolean
        Dim NemosIndex As Short
        Dim PhoneNumber As String
        Dim SetupString As String
        Dim RxString As String
        Dim PollMaxTime As Long

        On Error GoTo L1

        ' A local session is refused while the GSM link is enabled, and nothing is opened or reset
        ' in that case.
        If LocalCom = True And Raltefen.GsmCommEnabled = True Then
            If Verbose = True Then
                MsgBox("Por favor inhabilite la comunicación remota para establecer una comunicación local")
            End If
            StartComs = False
            Exit Function
        End If

        ' An unknown station leaves StartComs at its default False, so the code falls through to
        ' CloseComs and the reset below.
        NemosIndex = SearchNemos(EstacionIn)

        CurrentCom.Estacion = EstacionIn
        CurrentCom.Servicio = Servicio

        If NemosIndex >= 0 Then
            CurrentCom.Modelo = Nemos(NemosIndex).Model
            If LocalCom = True Then
                ' The local exchange uses a time-out of 500, against 3000 for the data-call path.
                PollMaxTime = 500
                Raltefen.LocalCommPortOpen = True
                RxString = Raltefen.TxFrame("#40", PollMaxTime, 2)

                If Microsoft.VisualBasic.Left(RxString, 3) = "#BF" Then
                    StartComs = True
                Else  'Communications error... let user know and abort
                    If Verbose = True Then
                        MsgBox(Lang.Translate("Error, no se pudo comunicar con el dispositivo"))
                    End If
                End If
            Else
                StartComs = False
                'do a data call 
                PollMaxTime = 3000
                ' Only result 6 continues the handshake; 2, 3, 7 and 8 show their message when
                ' Verbose, and any other result fails without a message.
                Select Case Raltefen.DataCall(Nemos(NemosIndex).Phone_Num)
                    Case 6

                        ' The value sent after #55 is the station's Password, although the
                        ' variable is named PhoneNumber.
                        PhoneNumber = Nemos(NemosIndex).Password

                        SetupString = "#55" & PhoneNumber
                        RxString = Raltefen.TxFrame(SetupString, PollMaxTime, 1)
                        If Microsoft.VisualBasic.Left(RxString, 4) = "#AA1" Then
                            RxString = Raltefen.TxFrame("#40", PollMaxTime, 1)
                            If Microsoft.VisualBasic.Left(RxString, 3) = "#BF" Then
                                StartComs = True
                            End If
                        End If

                    Case 2
                        If Verbose = True Then MsgBox(Lang.Translate("Error, GSM no registrado"))
                    Case 3
                        If Verbose = True Then MsgBox(Lang.Translate("Error, la estacion remota comunica"))
                    Case 7
                        If Verbose = True Then MsgBox(Lang.Translate("Error, la estacion remota no contesta"))
                    Case 8
                        If Verbose = True Then MsgBox(Lang.Translate("Error, sin portadora"))
                End Select
            End If
        End If
        ' Estacion and Servicio were already set above for the exchange; on success they are
        ' written again together with OnLine.
        If StartComs Then
            CurrentCom.Estacion = EstacionIn
            CurrentCom.Servicio = Servicio
            CurrentCom.OnLine = True
            CurrentCom.LoadText = False
            Exit Function
        Else
            ' CloseComs closes the local port or hangs up the data call depending on LocalCom and
            ' clears CurrentCom itself; the lines after it repeat that reset.
            CloseComs(LocalCom)
            CurrentCom.Estacion = ""
            CurrentCom.Servicio = ""
            CurrentCom.OnLine = False
            CurrentCom.LoadText = False
            Exit Function
        End If
' A runtime error lands here: CurrentCom is cleared but the port or call is not closed, and the
' function returns its default False.
L1:
        If Verbose = True Then MsgBox(Lang.Translate("Ocurrio un error al iniciar la comunicación: ") & Err.Description)
        CurrentCom.Estacion = ""
        CurrentCom.Servicio = ""
        CurrentCom.OnLine = False
        CurrentCom.LoadText = False
        Exit Function
    End Function

    ''' <summary>
    ''' Raised by Raltefen when the data call ends; clearing CurrentCom marks the station as off
    ''' line for the rest of the program.
    ''' </summary>
    Private Sub Raltefen_DataCallDropEvent() Handles Raltefen.DataCallDropEvent
        CurrentCom.Estacion = ""
        CurrentCom.Servicio = ""
        CurrentCom.OnLine = False
        CurrentCom.LoadText = False
    End Sub
    ''' <summary>
    ''' Stores one queued SMS. Texts starting with # carry a type in hex at characters 2-3, e.g.
    ''' "#05..." gives 5; each type uses its own ParseSMS helper for date, channel, reason and
    ''' station, writes a row through add_sms_bd and refreshes StationMaps when it is visible. Alarm
    ''' types (0 unless the reason is EVENT_TIME, EVENT_SERVICE_ON or EVENT_SERVICE_OFF, 2, 5 and
    ''' 255) also queue the station for the map and set nueva_alarma; types 3, 6 and 8 set
    ''' nuevo_sms_info instead. Types not listed store nothing.
    ''' </summary>
    Private Sub Raltefen_RxSMSEventDelayed(ByVal eventArgs As ValorDevueltoEventoRxSMS)
        Dim parsedevento As Double
        Dim canal_i As Integer
        Dim texto_evento As String
        Dim fecha_evento As Date
        Dim motivo_evento As Zenrilin.Globales.Motivo
        Dim codigo_volcado As Long
        Dim db1 As bd.BaseDatos
        Dim db2 As bd.BaseDatos
        Dim db3 As bd.BaseDatos
        Dim db4 As bd.BaseDatos
        Dim db5 As bd.BaseDatos
        Dim db6 As bd.BaseDatos

        ' Any parse or database error ends the handler silently at L0; the SMS is already out of
        ' RxSMSQ, so it is not retried.
        On Error GoTo L0
        If Microsoft.VisualBasic.Left(eventArgs.Texto, 1) = "#" Then
            ' Val with the "&H" prefix reads the two characters as hex, so "FF" gives 255 and
            ' routes to the analog branch below.
            parsedevento = Val("&H" & Mid(eventArgs.Texto, 2, 2))
            If parsedevento = 0 Then
                'evento sin cambio en E/S
                fecha_evento = ParseSMS_00(eventArgs.Texto, "Fecha")
                ' Type 0 frames have no channel field, so -1 is stored as the channel.
                canal_i = -1
                motivo_evento = ParseSMS_00(eventArgs.Texto, "Motivo")
                texto_evento = ParseSMS_00(eventArgs.Texto, "Estacion")
                db1 = New bd.BaseDatos
                bd.abrir_sms(db1, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                bd.add_sms_bd(db1, 0, texto_evento, eventArgs.Addres, fecha_evento, motivo_evento, canal_i, eventArgs.Texto)
                If StationMaps.Visible Then
                    Alarmas_estaciones_maps_actualizar.Enqueue(texto_evento)
                    StationMaps.Actualizar_valores(texto_evento, eventArgs.Texto)
                End If
                bd.cerrar_base_datos_sms(db1)

                If (motivo_evento <> Zenrilin.Globales.Motivo.EVENT_TIME) And _
                  (motivo_evento <> Zenrilin.Globales.Motivo.EVENT_SERVICE_ON) And _
                  (motivo_evento <> Zenrilin.Globales.Motivo.EVENT_SERVICE_OFF) Then
                    nueva_alarma = True
                End If
            ElseIf parsedevento = 1 Then
                'reconocimiento - Envio de información de configuración
                codigo_volcado = Val(Mid(eventArgs.Texto, 8, 8))
                canal_i = Val("&H" & Mid(eventArgs.Texto, 16, 2))
                EnvioSMS.ACKCallBack(codigo_volcado, canal_i)
            ElseIf parsedevento = 2 Or parsedevento = 255 Then
                'análogico
                fecha_evento = ParseSMS(eventArgs.Texto, "Fecha")
                canal_i = ParseSMS(eventArgs.Texto, "Canal")
                motivo_evento = ParseSMS(eventArgs.Texto, "Motivo")
                texto_evento = ParseSMS(eventArgs.Texto, "Estacion")
                db2 = New bd.BaseDatos
                bd.abrir_sms(db2, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                bd.add_sms_bd(db2, 0, texto_evento, eventArgs.Addres, fecha_evento, motivo_evento, canal_i, eventArgs.Texto)
                If StationMaps.Visible Then
                    Alarmas_estaciones_maps_actualizar.Enqueue(texto_evento)
                    StationMaps.Actualizar_valores(texto_evento, eventArgs.Texto)
                End If
                bd.cerrar_base_datos_sms(db2)
                nueva_alarma = True
            ElseIf parsedevento = 3 Then
                'valores instantáneos
                fecha_evento = ParseSMS_01(eventArgs.Texto, "Fecha")
                canal_i = ParseSMS_01(eventArgs.Texto, "Canal")
                motivo_evento = ParseSMS_01(eventArgs.Texto, "Motivo")
                texto_evento = ParseSMS_01(eventArgs.Texto, "Estacion")
                db3 = New bd.BaseDatos
                bd.abrir_sms(db3, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                bd.add_sms_bd(db3, 0, texto_evento, eventArgs.Addres, fecha_evento, motivo_evento, canal_i, eventArgs.Texto)
                If StationMaps.Visible Then
                    StationMaps.Actualizar_valores(texto_evento, eventArgs.Texto)
                End If
                bd.cerrar_base_datos_sms(db3)
                nuevo_sms_info = True
            ElseIf parsedevento = 5 Then
                'digitales
                fecha_evento = ParseSMS_05(eventArgs.Texto, "Fecha")
                canal_i = ParseSMS_05(eventArgs.Texto, "Canal")
                motivo_evento = ParseSMS_05(eventArgs.Texto, "Motivo")
                texto_evento = ParseSMS_05(eventArgs.Texto, "Estacion")
                db4 = New bd.BaseDatos
                bd.abrir_sms(db4, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                bd.add_sms_bd(db4, 0, texto_evento, eventArgs.Addres, fecha_evento, motivo_evento, canal_i, eventArgs.Texto)
                If StationMaps.Visible Then
                    Alarmas_estaciones_maps_actualizar.Enqueue(texto_evento)
                    StationMaps.Actualizar_valores(texto_evento, eventArgs.Texto)
                End If
                bd.cerrar_base_datos_sms(db4)
                nueva_alarma = True
            ElseIf parsedevento = 6 Then
                'digitales
                fecha_evento = ParseSMS_05(eventArgs.Texto, "Fecha")
                canal_i = ParseSMS_05(eventArgs.Texto, "Canal")
                motivo_evento = ParseSMS_05(eventArgs.Texto, "Motivo")
                texto_evento = ParseSMS_05(eventArgs.Texto, "Estacion")
                db5 = New bd.BaseDatos
                bd.abrir_sms(db5, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                bd.add_sms_bd(db5, 0, texto_evento, eventArgs.Addres, fecha_evento, motivo_evento, canal_i, eventArgs.Texto)
                If StationMaps.Visible Then
                    StationMaps.Actualizar_valores(texto_evento, eventArgs.Texto)
                End If
                bd.cerrar_base_datos_sms(db5)
                nuevo_sms_info = True
            ElseIf parsedevento = 8 Then
                'digitales
                fecha_evento = ParseSMS_08(eventArgs.Texto, "Fecha")
                canal_i = ParseSMS_08(eventArgs.Texto, "Canal")
                motivo_evento = ParseSMS_08(eventArgs.Texto, "Motivo")
                texto_evento = ParseSMS_08(eventArgs.Texto, "Estacion")

                db6 = New bd.BaseDatos
                bd.abrir_sms(db6, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                bd.add_sms_bd(db6, 0, texto_evento, eventArgs.Addres, fecha_evento, motivo_evento, canal_i, eventArgs.Texto)
                If StationMaps.Visible Then
                    StationMaps.Actualizar_valores(texto_evento, eventArgs.Texto)
                End If
                bd.cerrar_base_datos_sms(db6)
                nuevo_sms_info = True
            End If

            Exit Sub
        Else
            ' Texts without a leading # are passed on whole, with the sender, to
            ' EnvioSMS.NonFormatedSMSRx.
            EnvioSMS.NonFormatedSMSRx(eventArgs.Texto, eventArgs.Addres)
        End If
L0:
        Exit Sub
    End Sub
    ''' <summary>
    ''' Runs in the Raltefen event and only queues the result; MainTimer_Tick later hands Succes to
    ''' EnvioSMS.SMSCallBack.
    ''' </summary>
    Private Sub Raltefen_SMSSentEvent(ByVal Succes As Boolean, ByVal ErrorString As String) Handles Raltefen.SMSSentEvent
        Dim eventArgs As ValorDevueltoEventoSmsSent


        eventArgs.Succes = Succes
        eventArgs.ErrorString = ErrorString
        SMSSentQ.Enqueue(eventArgs)
    End Sub
    ''' <summary>
    ''' Only copies the text and sender into RxSMSQ; the slower parsing and database work happen
    ''' later in Raltefen_RxSMSEventDelayed.
    ''' </summary>
    Private Sub Raltefen_RxSMSEvent(ByVal Texto As String, ByVal Address As String) Handles Raltefen.RxSMSEvent
        Dim eventArgs As ValorDevueltoEventoRxSMS

        eventArgs.Addres = Address
        eventArgs.Texto = Texto
        RxSMSQ.Enqueue(eventArgs)
    End Sub
    ''' <summary>
    ''' Ends the current session: LocalCom True closes the local port, otherwise DataHook is called
    ''' on Raltefen for the data call. CurrentCom is cleared either way, so callers can rely on
    ''' OnLine being False afterwards.
    ''' </summary>
    Public Sub CloseComs(Optional ByRef LocalCom As Boolean = False)
        If LocalCom = True Then
            Raltefen.LocalCommPortOpen = False
        Else
            Raltefen.DataHook()
        End If
        CurrentCom.Estacion = ""
        CurrentCom.Servicio = ""
        CurrentCom.OnLine = False
        CurrentCom.LoadText = False
    End Sub
    ''' <summary>
    ''' Returns one comma field of a #BC reply by name, e.g. "NAME" is field 5 and "RSSI" field 7;
    ''' any other reply or an unknown name gives "". ClientThread uses the NAME field to identify a
    ''' station that has just connected.
    ''' </summary>
    Private Function ParseInfoFrame(ByRef Buffer As String, ByRef Campo As String) As String
        ParseInfoFrame = ""
        If Microsoft.VisualBasic.Left(Buffer, 3) <> "#BC" Then Exit Function
        Select Case Campo
            Case "FEATURES"
                ParseInfoFrame = GetField(Buffer, 2)
            Case "VERSION"
                ParseInfoFrame = GetField(Buffer, 3)
            Case "SERIAL"
                ParseInfoFrame = GetField(Buffer, 4)
            Case "NAME"
                ParseInfoFrame = GetField(Buffer, 5)
            Case "VBAT"
                ParseInfoFrame = GetField(Buffer, 6)
            Case "RSSI"
                ParseInfoFrame = GetField(Buffer, 7)
        End Select
    End Function
    ''' <summary>
    ''' Fills the RealTime name, unit and range tables for the model. For 2G models it asks, for
    ''' each input kind the model has, for its description frame and copies the fields only if the
    ''' reply has the expected prefix; a missing or wrong reply leaves that table as it was. TCR120
    ''' models get ranges per analog channel. The result is True whenever the method returns.
    ''' </summary>
    Public Function ReadIOParameter(ByRef Modelo As String, Optional ByRef LocalCom As Boolean = False) As Boolean
        Dim PollMaxTime As Long
        Dim i As Integer
        Dim FinalI As Integer
        Dim RxStr As String
        Dim Retries As Long

        ' These values go to TxCom as (TimeOut, Chanel): Retries is the time-out and PollMaxTime
        ' the channel, so a local link uses channel 2 with 100 and a remote one channel 1 with
        ' 500.
        If LocalCom Then
            PollMaxTime = 2
            Retries = 100
        Else
            PollMaxTime = 1
            Retries = 500
        End If

        If ModelIs2G(Modelo) Then
            FinalI = GetModelMODBUSInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#2C", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#D3" Then
                    For i = 0 To FinalI
                        ' Each MODBUS input takes four fields starting at field 4, of which the
                        ' name and unit are the first two; input 1 uses fields 8 and 9.
                        RealTime.MODBUSName(i) = GetField(RxStr, i * 4 + 4)
                        RealTime.MODBUSUnit(i) = GetField(RxStr, i * 4 + 5)
                    Next
                End If
            End If

            FinalI = GetModelDigitalInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#26", Retries, PollMaxTime)
                'si esta descentralizado y no responde, pensar en avisar a los albañiles
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#D9" Then
                    For i = 0 To FinalI
                        RealTime.DIGName(i) = GetField(RxStr, i + 2)
                    Next
                End If
            End If

            FinalI = GetModelFlowMeterInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#27", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#D8" Then
                    For i = 0 To FinalI
                        RealTime.FlowName(i) = GetField(RxStr, i * 2 + 2)
                        RealTime.FlowUnit(i) = GetField(RxStr, i * 2 + 3)
                    Next
                End If
            End If

            FinalI = GetModelAnalogInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#25", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#DA" Then
                    For i = 0 To FinalI
                        ' Each analog input takes six fields starting at field 4; input 0 uses
                        ' fields 4 to 7 for minimum, maximum, name and unit, input 1 fields 10 to
                        ' 13.
                        RealTime.AnalogMin(i) = Val(GetField(RxStr, i * 6 + 4))
                        RealTime.AnalogMax(i) = Val(GetField(RxStr, i * 6 + 5))
                        RealTime.AnalogName(i) = GetField(RxStr, i * 6 + 6)
                        RealTime.AnalogUnit(i) = GetField(RxStr, i * 6 + 7)
                    Next
                End If
            End If
            ' The #35 reply packs four fields per input from field 2 and fills the same AnalogMin,
            ' AnalogMax, AnalogName and AnalogUnit entries as the #25 block above, so for a model
            ' with both, the values read here are the ones left.
            FinalI = GetModelOWInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#35", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#CA" Then
                    For i = 0 To FinalI
                        RealTime.AnalogMin(i) = Val(GetField(RxStr, i * 4 + 2))
                        RealTime.AnalogMax(i) = Val(GetField(RxStr, i * 4 + 3))
                        RealTime.AnalogName(i) = GetField(RxStr, i * 4 + 4)
                        RealTime.AnalogUnit(i) = GetField(RxStr, i * 4 + 5)
                    Next
                End If
            End If
        End If

        ' TCR120 ranges are asked per channel with #490 to #493; GetField2 fields 4 and 5 of each
        ' #B6 reply give minimum and maximum.
        If Modelo = TCR120_ALIAS Then
            For i = 0 To 3
                RxStr = Me.TxCom("#49" & i, Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#B6" Then
                    RealTime.AnalogMin(i) = Val(GetField2(RxStr, 4))
                    RealTime.AnalogMax(i) = Val(GetField2(RxStr, 5))
                End If
            Next
        End If

        ReadIOParameter = True
    End Function
    ''' <summary>
    ''' Reads live values into RealTime with the same channel and time-out pairing as
    ''' ReadIOParameter. For 2G models the result is True only if the #23 block (digital in, digital
    ''' out, flag and analog inputs) was read; the MODBUS, counter, flow, math and OW blocks fill
    ''' their tables when present but do not change the result. For TCR120 either the #61 frame or
    ''' any #63 counter reply makes it True.
    ''' </summary>
    Public Function ReadRealTime(ByRef Modelo As String, Optional ByRef LocalCom As Boolean = False) As Boolean
        Dim PollMaxTime As Long
        Dim i As Integer
        Dim FinalI As Integer
        Dim RxStr As String
        Dim Retries As Long

        If LocalCom Then
            PollMaxTime = 2
            Retries = 100
        Else
            PollMaxTime = 1
            Retries = 500
        End If

        ReadRealTime = False

        If ModelIs2G(Modelo) Then

            FinalI = GetModelMODBUSInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#2D", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#D2" Then
                    For i = 0 To FinalI
                        RealTime.MODBUSIn(i) = Val(GetField(RxStr, i + 2))
                    Next
                End If
            End If

            ' Both the counter request #20 and the flow request #22 are sized by the model's
            ' flow-meter input count.
            FinalI = GetModelFlowMeterInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#20", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#DF" Then
                    For i = 0 To FinalI
                        RealTime.DIG_CNT(i) = Val(GetField(RxStr, i + 2))
                    Next
                End If
            End If

            FinalI = GetModelFlowMeterInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#22", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#DD" Then
                    For i = 0 To FinalI
                        RealTime.DIG_FLOW(i) = Val(GetField(RxStr, i + 2))
                    Next
                End If
            End If

            ' This block is sent even when the model has no analog inputs; FinalI is then -1 and
            ' the loop copies nothing, but the digital and flag fields are still read.
            FinalI = GetModelAnalogInputNum(Modelo) - 1
            RxStr = Me.TxCom("#23", Retries, PollMaxTime)
            If Microsoft.VisualBasic.Left(RxStr, 3) = "#DC" Then
                RealTime.DigitalIn = Val(GetField(RxStr, 2))
                RealTime.DigitalOut = Val(GetField(RxStr, 3))
                RealTime.Flag = Val(GetField(RxStr, 4))
                For i = 0 To FinalI
                    RealTime.AnalogIn(i) = Val(GetField(RxStr, i + 5))
                Next
                ReadRealTime = True
            End If

            FinalI = GetModelMathInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#29", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#D6" Then
                    For i = 0 To FinalI
                        RealTime.Math(i) = Val(GetField(RxStr, i + 2))
                    Next
                End If
            End If

            ' OW values fill AnalogIn from index 0, over any values the #23 block put there.
            FinalI = GetModelOWInputNum(Modelo) - 1
            If FinalI >= 0 Then
                RxStr = Me.TxCom("#36", Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#C9" Then
                    For i = 0 To FinalI
                        RealTime.AnalogIn(i) = Val(GetField(RxStr, i + 2))
                    Next
                End If
            End If

        End If

        If Modelo = TCR120_ALIAS Then

            RxStr = Me.TxCom("#61", Retries, PollMaxTime)
            If Microsoft.VisualBasic.Left(RxStr, 3) = "#1E" Then
                ' The #1E reply holds digital inputs and outputs as two hex characters each at 4-5
                ' and 6-7, e.g. "0F" gives 15, and the four analog values as GetField2 fields 1 to
                ' 4 of the text from character 12.
                RealTime.DigitalIn = Val("&H" & Mid(RxStr, 4, 2))
                RealTime.DigitalOut = Val("&H" & Mid(RxStr, 6, 2))
                RealTime.AnalogIn(0) = Val(GetField2(Mid(RxStr, 12), 1))
                RealTime.AnalogIn(1) = Val(GetField2(Mid(RxStr, 12), 2))
                RealTime.AnalogIn(2) = Val(GetField2(Mid(RxStr, 12), 3))
                RealTime.AnalogIn(3) = Val(GetField2(Mid(RxStr, 12), 4))
                ReadRealTime = True
            End If

            ' Counters 0 to 7 are asked one at a time with #630 to #637; everything after the #9C
            ' prefix is the counter value.
            For i = 0 To 7
                RxStr = Me.TxCom("#63" & i, Retries, PollMaxTime)
                If Microsoft.VisualBasic.Left(RxStr, 3) = "#9C" Then
                    RealTime.DIG_CNT(i) = Val(Mid(RxStr, 4))
                    ReadRealTime = True
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Turns one history record into an alarm row in the SMS table; DownloadLog2G calls it for each
    ''' stored record when the HistorAsAlarm setting is "1". Records with Reason 0 are skipped. The
    ''' row is dated with the record's time, not the download time, and the station is queued for
    ''' the map with nueva_alarma set.
    ''' </summary>
    Sub CatchHistorAlarm(ByVal Historico As TPHistor, ByVal Estacion As String, ByVal PhoneNum As String)
        Dim db1 As bd.BaseDatos
        Dim SmsText As String

        If Historico.Reason = 0 Then
            ' a los eventos de entrada en servicio no les hacemos caso
        Else
            db1 = New bd.BaseDatos
            bd.abrir_sms(db1, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
            ' The "#FF" layout: time as yyMMddHHmmss, channel, reason, station, reason text, then
            ' channel name, value and unit. Format "0.00" follows the current culture, so a comma
            ' separator is replaced, e.g. 12.5 shown as "12,50" is stored as "12.50".
            SmsText = "#FF" _
                      & Historico.RegTime.ToString("yyMMddHHmmss") & "," _
                      & Historico.Chanel & "," _
                      & Historico.Reason & "," _
                      & Estacion & "," _
                      & MotivoToString(Historico.Reason) & "," _
                      & Lang.Translate("Valor en el canal ") & ChanelIdToName(Estacion, Historico.Chanel) & " = " _
                      & Format(Historico.Data, "0.00").Replace(",", ".") _
                      & ChanelIdToUnit(Estacion, Historico.Chanel)

            bd.add_sms_bd(db1, 0, Estacion, PhoneNum, Historico.RegTime, 2, 20, SmsText)
            bd.cerrar_base_datos_sms(db1)
            Alarmas_estaciones_maps_actualizar.Enqueue(Estacion)
            nueva_alarma = True
        End If
    End Sub
    ''' <summary>
    ''' Picks the download routine by model: 2G models use DownloadLog2G with the socket or serial
    ''' channel, others DownloadLog1G, which takes no socket. It returns the number of records
    ''' stored; Succes and the two ByRef dates report whether the whole log was read and the oldest
    ''' and newest record times seen.
    ''' </summary>
    Public Function ReadHistor(ByRef ComChanel As Integer, ByRef networkStream As NetworkStream, ByRef Estacion As String, ByRef Modelo As String, ByRef fecha As Date, _
                               ByRef Bar As System.Windows.Forms.ToolStripProgressBar, ByRef Succes As Boolean, _
                               Optional ByRef FechaInicioLeidos As Date = #1/1/2300 12:00:00 PM#, Optional ByRef FechaFinLeidos As Date = #1/1/1800 12:00:00 PM#) As Long
        Dim newLectura As Long


        ' These values are only placeholders; both download routines set their own starting bounds
        ' before reading.
        FechaInicioLeidos = DateValue("01/01/1800")
        FechaFinLeidos = DateValue("01/01/2300")
        newLectura = 0
        Succes = False
        AbortHistorRequest = False

        If ModelIs2G(Modelo) Then
            newLectura = DownloadLog2G(ComChanel, networkStream, Estacion, Modelo, fecha, Bar, Succes, FechaInicioLeidos, FechaFinLeidos)
        Else
            newLectura = DownloadLog1G(ComChanel, Estacion, Modelo, fecha, Bar, Succes, FechaInicioLeidos, FechaFinLeidos)
        End If

        Return newLectura

    End Function
    ''' <summary>
    ''' Reads a 1G station log frame by frame. It asks for records starting at Conta with #56,
    ''' accepts only #A9 frames whose record number equals Conta, and on a gap or time-out
    ''' resynchronizes and asks again from Conta, up to 20 tries. Each frame may carry several
    ''' channel values, each kept as its own TPHistor entry. After the loop all entries go to the
    ''' history table and the last one to the station ini, then the log is closed with #57.
    ''' </summary>
    Public Function DownloadLog1G(ByRef ComChanel As Integer, ByRef Estacion As String, ByRef Modelo As String, ByRef fecha As Date, _
                                 ByRef Bar As System.Windows.Forms.ToolStripProgressBar, ByRef Succes As Boolean, _
                                 Optional ByRef FechaInicioLeidos As Date = #1/1/2300 12:00:00 PM#, Optional ByRef FechaFinLeidos As Date = #1/1/1800 12:00:00 PM#) As Long
        Dim HistorSize As Long
        Dim TryAgain As Boolean
        Dim Conta As Long
        Dim SubCmd As Long
        Dim PollMaxTime As Long
        Dim CanalText As String
        Dim CanalId As Integer
        Dim Fecha_Str As String
        Dim Hora_str As String
        Dim pulsos_str As Double
        Dim TxRxSpeed As Long
        Dim RegCount As Long
        Dim TReason As String
        Dim RxString As String
        Dim IndexFirst As Long
        Dim TryCount As Integer
        Dim LogStart As Long
        Dim RxStr As String
        Dim DescargaCorrecta As Boolean
        Dim databases_db As bd.BaseDatos
        Dim TReason_int As Integer
        Dim newLectura As Long

        On Error GoTo error_cerrar_lector

        Dim PollStopWatch As New Stopwatch
        ' The buffer holds 50001 entries; every channel value of every frame takes one.
        Dim Historico(50000) As TPHistor

        ' First wait for a reply depends on the channel: 100 for 2, 500 for 1 and 1000 for 3; any
        ' other channel leaves it 0.
        Select Case ComChanel
            Case 2
                TxRxSpeed = 100
            Case 1
                TxRxSpeed = 500
            Case 3
                TxRxSpeed = 1000
        End Select
        FechaInicioLeidos = DateValue("01/01/2300")
        FechaFinLeidos = DateValue("01/01/1800")
        Conta = 0
        DownloadLog1G = 0
        LogStart = 0
        TryCount = 0
        newLectura = 0
        Succes = False
        DescargaCorrecta = False
        AbortHistorRequest = False

        ' Outer loop, one request per try. It repeats while the last record number is below
        ' HistorSize - 1, fewer than 20 tries have been made, and either the GSM data call is up
        ' or the channel is 2, which does not need it.
        Do

            TryCount = TryCount + 1
            IndexFirst = -1

            ' On a retry the station is sent #40 with a time-out of 0 and every pending frame is
            ' read and thrown away, 500 per read, until a read comes back empty, so the next
            ' request starts from a clean line.
            If LogStart <> 0 Then
                addToLog("¡Reintento" & Str(TryCount))
                Raltefen.TxFrame("#40", 0, ComChanel)
                Do
                    RxStr = RxCom(500, ComChanel)
                Loop Until RxStr = ""
                addToLog("Buffer vacio, reinicio descarga desde " & Str(Conta))

            End If

            ' IntToHex(Conta) gives the first record wanted, followed by the fixed "FFFF".
            Raltefen.TxFrame("#56" & IntToHex(Conta) & "FFFF", 0, ComChanel)


            PollMaxTime = TxRxSpeed
            ' Inner loop: reads frames while each arrives with the expected number and the end of
            ' the log has not been reached; a wrong prefix, a time-out or an out-of-order frame
            ' sets TryAgain and falls back to the outer loop. Only the first read uses TxRxSpeed,
            ' the next ones wait 500.
            Do
                TryAgain = False
                RxStr = RxCom(PollMaxTime, ComChanel)
                PollMaxTime = 500
                If (Microsoft.VisualBasic.Left(RxStr, 3) = "#A9") Then

                    addToLog("RxHistor:" & RxStr)

                    ' #A9 layout: record number in hex at 4-7, total records in hex at 8-11, date
                    ' at 12-17, time at 18-23, one reason digit at 24, and channel fields from 25
                    ' on.
                    RegCount = Val("&H" & Mid(RxStr, 4, 4))
                    HistorSize = Val("&H" & Mid(RxStr, 8, 4))
                    Fecha_Str = Mid(RxStr, 12, 6)
                    Hora_str = Mid(RxStr, 18, 6)
                    TReason = Mid(RxStr, 24, 1)
                    ' Reason digits map as 0 to 0, odd 1-7 to 5, even 2-8 to 3 and 9 to 4; any
                    ' other digit keeps the value from the previous frame.
                    Select Case Val("&H" & TReason)
                        Case 0
                            TReason_int = 0
                        Case 1
                            TReason_int = 5
                        Case 2
                            TReason_int = 3
                        Case 3
                            TReason_int = 5
                        Case 4
                            TReason_int = 3
                        Case 5
                            TReason_int = 5
                        Case 6
                            TReason_int = 3
                        Case 7
                            TReason_int = 5
                        Case 8
                            TReason_int = 3
                        Case 9
                            TReason_int = 4
                    End Select
                    ' leer el reg count si es el esperado o -1
                    If RegCount = Conta Then
                        ' Conta moves on only for a frame with the expected number, so a retry
                        ' asks again from the first record not yet read.
                        Conta = Conta + 1
                        SubCmd = 1
                        Do
                            ' Each GetField2 field starts with a channel digit followed by the
                            ' value: digits 0-3 give channels 0-3 and 4-B give 12-19, e.g. "5123"
                            ' is channel 13 with value 123. An empty field ends the frame; an
                            ' unknown digit keeps the previous channel and value.
                            CanalText = GetField2(Mid(RxStr, 25), SubCmd)
                            SubCmd = SubCmd + 1
                            If CanalText = "" Then Exit Do
                            Select Case Mid(CanalText, 1, 1)
                                Case "0"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 0
                                Case "1"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 1
                                Case "2"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 2
                                Case "3"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 3
                                Case "4"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 12
                                Case "5"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 13
                                Case "6"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 14
                                Case "7"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 15
                                Case "8"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 16
                                Case "9"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 17
                                Case "A"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 18
                                Case "B"
                                    pulsos_str = Val(Mid(CanalText, 2))
                                    CanalId = 19
                            End Select
                            ' All values of one frame share the frame's date, time and reason;
                            ' FechaFinLeidos and FechaInicioLeidos widen to cover every entry.
                            Historico(LogStart).RegTime = CDate(FormatDate(Fecha_Str) & " " & FormatTime(Hora_str))
                            Historico(LogStart).Reason = TReason_int
                            Historico(LogStart).Chanel = CanalId
                            Historico(LogStart).Data = pulsos_str

                            If Historico(LogStart).RegTime > FechaFinLeidos Then FechaFinLeidos = Historico(LogStart).RegTime
                            If Historico(LogStart).RegTime < FechaInicioLeidos Then FechaInicioLeidos = Historico(LogStart).RegTime

                            Bar.Maximum = HistorSize
                            If SubCmd <= Bar.Maximum Then
                                Bar.Value = RegCount
                            End If

                            LogStart = LogStart + 1


                        Loop
                        addToLog("FrameCount=" & Str(Conta))
                    Else
                        TryAgain = True
                    End If
                Else
                    TryAgain = True
                End If
            Loop While ((Not TryAgain) And (RegCount < HistorSize - 1))

        Loop While ((RegCount < HistorSize - 1) And (TryCount < 20) And (Raltefen.GsmDataConectted Or (ComChanel = 2)))

        ' LogStart counts buffered entries, not frames, so this is the number of rows written.
        newLectura = LogStart

        databases_db = New bd.BaseDatos
        bd.abrir_historicos(databases_db, bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, "", "00:00:00", "", "00:00:00", Nothing, "")
        For SubCmd = 0 To (newLectura - 1)
            bd.add_historico_bd(databases_db, Estacion, Historico(SubCmd).RegTime, Historico(SubCmd).Reason, Historico(SubCmd).Chanel, Historico(SubCmd).Data)
        Next
        ' The last entry becomes the station's resume point in its ini file. With no entry read
        ' the index is -1; the resulting error goes to the handler, which resumes at the next
        ' line.
        Estaciones.guardar_ultimo_historico_ini(Estacion, Historico(newLectura - 1).RegTime, Historico(newLectura - 1).Reason, Historico(newLectura - 1).Chanel, Historico(newLectura - 1).Data)
        bd.cerrar_base_datos_historicos(databases_db)

        ' Closes the log: up to four #57 requests, stopping once a #A80 reply is followed by a
        ' #A81 frame.
        For SubCmd = 0 To 3
            RxString = Raltefen.TxFrame("#57", TxRxSpeed, ComChanel)
            If (Microsoft.VisualBasic.Left(RxString, 4) = "#A80") Then
                RxString = RxCom(TxRxSpeed, ComChanel)
                'Aqui puede haber problemas de forma que ya me ha dado para el historico
                If (Microsoft.VisualBasic.Left(RxString, 4) = "#A81") Then Exit For
            End If
        Next
        Bar.Value = Bar.Maximum

        ' Succes means the last record number reached HistorSize - 1; the rows read are stored
        ' either way.
        If RegCount = HistorSize - 1 Then Succes = True

        DownloadLog1G = newLectura
        Exit Function
' Any runtime error in the method comes here and resumes at the statement after the failing one,
' so a failing step is skipped and the method carries on to its end.
error_cerrar_lector:
        DescargaCorrecta = True
        Resume Next
    End Function

    ''' <summary>
    ''' Only raises AbortHistorRequest; a running DownloadLog2G ends after its current pass, and the
    ''' next ReadHistor clears the flag.
    ''' </summary>
    Sub AbortHistor()
        AbortHistorRequest = True

    End Sub
    ''' <summary>
    ''' Sends one frame on the chosen channel and returns the reply: channels 1 and 2 use
    ''' Raltefen.TxFrame, 3 uses TxTCPIP on the given stream, and any other channel returns ""
    ''' without sending. On channel 3 a TimeOut of 0 only sends and returns "", so the reply must
    ''' then be read with RxCom.
    ''' </summary>
    Private Function TxCom(ByVal Text As String, ByVal TimeOut As Integer, ByVal Chanel As Integer, Optional ByRef networkStream As NetworkStream = Nothing) As String
        TxCom = ""

        Select Case Chanel
            Case 1, 2
                TxCom = Raltefen.TxFrame(Text, TimeOut, Chanel)
            Case 3
                TxCom = Me.TxTCPIP(networkStream, TimeOut, Text)
        End Select
        Exit Function

    End Function
    ''' <summary>
    ''' Reads one frame on the chosen channel: Raltefen.RxFrame for 1 and 2, RxTCPIP for 3, "" for
    ''' any other channel.
    ''' </summary>
    Private Function RxCom(ByVal TimeOut As Integer, ByVal Chanel As Integer, Optional ByRef networkStream As NetworkStream = Nothing) As String
        RxCom = ""
        Select Case Chanel
            Case 1, 2
                RxCom = Raltefen.RxFrame(TimeOut, Chanel)
            Case 3
                RxCom = Me.RxTCPIP(networkStream, TimeOut)
        End Select
    End Function
    ''' <summary>
    ''' Reads a 2G station log as a state machine. It sends #30 with the start time, takes the
    ''' record count from the first #CF reply and then expects #CF frames counting down by one each.
    ''' Records are buffered and written every 1000 entries, at the end or on an error. An error
    ''' retries up to 20 times: after a long silence it restarts from the last date and time
    ''' received, otherwise it first sends #FF three times and waits for #19 or #1A; a #19 outside
    ''' that wait ends the download with Succes.
    ''' </summary>
    Private Function DownloadLog2G(ByVal Chanel As Integer, ByRef networkStream As NetworkStream, _
                                 ByRef Estacion As String, ByRef Modelo As String, ByRef Fecha As Date, _
                                 ByRef Bar As System.Windows.Forms.ToolStripProgressBar, ByRef Succes As Boolean, _
                                 Optional ByRef FechaInicioLeidos As Date = #1/1/2300 12:00:00 PM#, Optional ByRef FechaFinLeidos As Date = #1/1/1800 12:00:00 PM#) As Long

        Dim State As Integer = 0
        Dim TimeStMin As Date
        Dim TimeStMax As Date
        Dim HistorSize As Long

        Dim FrameLoopCount As Integer
        Dim FechaStr As String
        Dim HoraStr As String

        Dim PollStopWatch As New Stopwatch
        Dim CanalId As Integer
        Dim RegData As Double
        Dim DescId As Short
        Dim CF0Index As Long

        Dim RxString As String
        Dim RxFlag As Boolean
        Dim RetryCnt As Integer
        Dim VDate As String
        Dim RegCount As Long
        Dim i As Long
        Dim RelayRx As String
        Dim Desc_i As Integer
        Dim newLectura As Long

        FechaStr = ""
        HoraStr = ""
        ' The buffer holds 1001 entries; a flush at 1000 empties it, and a flow record adds two
        ' entries at once, so index 1000 can still be used.
        Dim BuffHistor(1000) As TPHistor

        DescId = SearchNemos(Estacion)

        ' Start at the widest possible values so the first record sets both bounds.
        FechaInicioLeidos = Date.MaxValue
        FechaFinLeidos = Date.MinValue
        Dim BuffCount As Long = 0
        RetryCnt = 0
        newLectura = 0
        RxFlag = False
        Dim DownloadError As Boolean = False
        Succes = False

        FechaStr = ""
        HoraStr = ""

        ' The loop runs until AbortHistorRequest is set, or until channel 1 loses the GSM data
        ' call; channels 2 and 3 do not test the call. Completion, exhausted retries and state 6
        ' leave through Exit Function instead.
        Do
            ' Errors are handled at the top of the next pass: after 20 retries the rows already
            ' written are reported and the method returns.
            If DownloadError Then
                DownloadError = False
                RetryCnt = RetryCnt + 1
                If RetryCnt > 20 Then
                    DownloadLog2G = newLectura
                    addToLog("Reintentos agotados")
                    Exit Function

                Else
                    ' PollStopWatch was reset just before the last RxCom and kept running, so this
                    ' is the time since that read began. On channel 3 RxCom(3000) waits up to
                    ' 30000 ms, so a full time-out goes straight to state 3, while a quick bad
                    ' frame goes to state 2, which sends #FF three times and waits.
                    If PollStopWatch.ElapsedMilliseconds > 30000 Then
                        State = 3
                    Else
                        State = 2
                        FrameLoopCount = 0
                        TxCom("#FF", 0, Chanel, networkStream)
                        TxCom("#FF", 0, Chanel, networkStream)
                        TxCom("#FF", 0, Chanel, networkStream)
                    End If
                End If
            End If

            ' Sending happens in this Select; every pass then does one RxCom whose reply drives
            ' the next state. States 1, 4 and 5 send nothing and only wait, and state 6 returns.
            Select Case State

                'estado 0 envio fecha y hora de inicio (#30)
                Case 0
                    ' The start time is cut from "yyyy/MM/dd HH:mm:ss" by position: characters 3-4
                    ' give the two-digit year, 6-7 the month, 9-10 the day, then hours, minutes
                    ' and seconds, giving twelve digits yyMMddHHmmss.
                    VDate = Fecha.ToString("yyyy/MM/dd HH:mm:ss")
                    VDate = Mid(VDate, 3, 2) & Mid(VDate, 6, 2) & Mid(VDate, 9, 2) & Mid(VDate, 12, 2) & Mid(VDate, 15, 2) & Mid(VDate, 18, 2)
                    TimeStMin = Fecha
                    TxCom("#30" & VDate, 0, Chanel, networkStream)
                    State = 1
                    'estado 1 espero confirmacion
                Case 1

                    'estado 2 envia #FF
                Case 2
                    ' In state 2 #FF is sent again every 101 passes until a #19 or #1A reply moves
                    ' on to state 3.
                    FrameLoopCount = FrameLoopCount + 1
                    If (FrameLoopCount > 100) Then
                        FrameLoopCount = 0
                        TxCom("#FF", 0, Chanel, networkStream)
                    End If

                    'estado 3 envio fecha y hora de inicio (#30)
                Case 3
                    ' Entries buffered since the last record that carried a date or time are
                    ' dropped, because the restart asks again from that record's date (TimeStMin)
                    ' and time (TimeStMax).
                    BuffCount = CF0Index
                    VDate = TimeStMin.ToString("yyyy/MM/dd") & " " & TimeStMax.ToString("HH:mm:ss")
                    VDate = Mid(VDate, 3, 2) & Mid(VDate, 6, 2) & Mid(VDate, 9, 2) & Mid(VDate, 12, 2) & Mid(VDate, 15, 2) & Mid(VDate, 18, 2)
                    TxCom("#30" & VDate, 0, Chanel, networkStream)
                    State = 4
                    'estado 4 espero confirmacion
                Case 4

                    'estado 5 codigo de operacion correcta
                Case 5


                Case 6
                    DownloadLog2G = newLectura
                    Exit Function


            End Select
            PollStopWatch.Reset()
            PollStopWatch.Start()
            RxString = RxCom(3000, Chanel, networkStream)
            Select Case Microsoft.VisualBasic.Left(RxString, 3)
                Case "#CF"
                    addToLog("RxHistor:" & RxString)
                    ' Parse_CF returns "&H" plus the hex field plus "&", so Val reads it as a hex
                    ' Long.
                    RegCount = Val(Parse_CF("RegCount", RxString))
                    ' The first #CF after a #30 gives the number of records to come; from then on
                    ' each frame must carry the current HistorSize, which drops by one per stored
                    ' record.
                    If State = 1 Or (State = 4) Then
                        HistorSize = RegCount
                        Bar.Maximum = HistorSize
                        Bar.Minimum = 0
                        State = 5
                    End If
                    If State = 5 Then
                        ' A frame whose number differs from the expected count is not stored and
                        ' counts as an error.
                        If (HistorSize = RegCount) Then
                            ' Date and time fields are optional in a frame; when missing, the last
                            ' ones received are reused. CF0Index marks the buffer slot of the
                            ' latest record that set them, which is where state 3 restarts.
                            If Parse_CF("Date", RxString) <> "" Then
                                FechaStr = Parse_CF("Date", RxString)
                                TimeStMin = DateValue(FormatDate(FechaStr))
                                CF0Index = BuffCount

                            End If
                            ' A record cannot be dated until some frame has carried a date, so
                            ' that counts as an error.
                            If FechaStr = "" Then
                                DownloadError = True
                                Continue Do
                            End If
                            If GetField(RxString, 4) <> "" Then
                                HoraStr = GetField(RxString, 4)
                                TimeStMin = DateValue(FormatDate(FechaStr))
                                TimeStMax = TimeValue(FormatTime(HoraStr))
                                CF0Index = BuffCount
                            End If

                            ' Event is the first hex digit of field 5 and the channel the next
                            ' two, e.g. field 5 "30C" gives event 3 and channel 12.
                            Desc_i = Val(Parse_CF("Event", RxString))
                            CanalId = Val(Parse_CF("Chanel", RxString))

                            RegData = Val(Parse_CF("Data", RxString))
                            BuffHistor(BuffCount).RegTime = CDate(FormatDate(FechaStr) & " " & FormatTime(HoraStr))
                            BuffHistor(BuffCount).Reason = Desc_i
                            BuffHistor(BuffCount).Chanel = CanalId
                            BuffHistor(BuffCount).Data = RegData

                            If BuffHistor(BuffCount).RegTime > FechaFinLeidos Then FechaFinLeidos = BuffHistor(BuffCount).RegTime
                            If BuffHistor(BuffCount).RegTime < FechaInicioLeidos Then FechaInicioLeidos = BuffHistor(BuffCount).RegTime
                            ' A record on channel 12, 14, 16 or 18 also carries field 7, stored as
                            ' a second entry on the next channel number with the same time and
                            ' event; BuffCount goes up twice for such a record.
                            Select Case CanalId
                                Case 12      'DIG0 Flow
                                    BuffCount = BuffCount + 1
                                    BuffHistor(BuffCount).RegTime = CDate(FormatDate(FechaStr) & " " & FormatTime(HoraStr))
                                    BuffHistor(BuffCount).Reason = Desc_i
                                    BuffHistor(BuffCount).Chanel = 13
                                    BuffHistor(BuffCount).Data = Val(GetField(RxString, 7))
                                Case 14      'DIG1 Flow
                                    BuffCount = BuffCount + 1
                                    BuffHistor(BuffCount).RegTime = CDate(FormatDate(FechaStr) & " " & FormatTime(HoraStr))
                                    BuffHistor(BuffCount).Reason = Desc_i
                                    BuffHistor(BuffCount).Chanel = 15
                                    BuffHistor(BuffCount).Data = Val(GetField(RxString, 7))
                                Case 16      'DIG2 Flow2
                                    BuffCount = BuffCount + 1
                                    BuffHistor(BuffCount).RegTime = CDate(FormatDate(FechaStr) & " " & FormatTime(HoraStr))
                                    BuffHistor(BuffCount).Reason = Desc_i
                                    BuffHistor(BuffCount).Chanel = 17
                                    BuffHistor(BuffCount).Data = Val(GetField(RxString, 7))
                                Case 18      'DIG3 Flow3
                                    BuffCount = BuffCount + 1
                                    BuffHistor(BuffCount).RegTime = CDate(FormatDate(FechaStr) & " " & FormatTime(HoraStr))
                                    BuffHistor(BuffCount).Reason = Desc_i
                                    BuffHistor(BuffCount).Chanel = 19
                                    BuffHistor(BuffCount).Data = Val(GetField(RxString, 7))
                                Case 85
                                    'Si es un canal OLL
                            End Select

                            If RxFlag Then
                                addToLog("Ocurrio un error")
                                RxFlag = False
                                DownloadError = True

                            Else
                                addToLog("WrIndex=" & Str(BuffCount) & "TimeStamp:" & BuffHistor(BuffCount).RegTime.ToString("yyyy/MM/dd HH:mm:ss"))
                                ' The bar shows rows written plus rows buffered, and is only moved
                                ' while that stays within its maximum.
                                If (BuffCount + newLectura) <= Bar.Maximum Then
                                    Bar.Value = BuffCount + newLectura
                                End If
                                ' BuffCount moves past the stored entry and HistorSize drops to
                                ' the number the next frame must carry.
                                BuffCount = BuffCount + 1
                                HistorSize = HistorSize - 1
                            End If

                        Else
                            DownloadError = True
                            addToLog("Error en numero de trama")
                        End If
                    End If
                ' In state 2 a #19 answers the #FF requests and leads to a restart by date; in any
                ' other state it means the log is complete.
                Case "#19"
                    If State = 2 Then
                        State = 3
                    Else
                        Bar.Value = Bar.Maximum 'HistorSize
                        Succes = True
                        HistorSize = 0
                        State = 6
                    End If
                    addToLog("Fin de historico OK")

                ' A #1A in state 2 also moves on to the restart by date; in other states it is
                ' only logged.
                Case "#1A"
                    If State = 2 Then
                        State = 3
                    End If
                    addToLog("ACK de interrupcion de transmision")

                ' A corrupted record still counts toward the total, so HistorSize drops without
                ' storing anything.
                Case "#1B"
                    HistorSize = HistorSize - 1
                    addToLog("Registro en flash corrompido")

                ' Time-outs, checksum failures (RxTCPIP returns "") and unexpected prefixes all
                ' become an error handled on the next pass.
                Case Else
                    DownloadError = True
                    addToLog("TimeOut o CheckSum error")

            End Select
            ' Read on every pass, so a change to HistorAsAlarm takes effect at the next flush.
            RelayRx = GetSetting(MANUFACTURER, PNAME, "HistorAsAlarm", "0")
            ' Flush when 1000 entries are buffered, when the expected count has reached zero, or
            ' before handling an error, so rows read before a failure are kept.
            If BuffCount > 0 And (BuffCount >= 1000 Or (HistorSize = 0 And BuffCount > 0) Or DownloadError = True) Then
                addToLog("Volcando en BBDD" & Str(BuffCount) & " registros")
                ' SyncLock Me serializes these writes with those of other client threads using the
                ' same form, including DownloadMinMaxLog.
                SyncLock Me
                    Dim newdb As New bd.BaseDatos
                    bd.abrir_historicos(newdb, bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, "", "00:00:00", "", "00:00:00", Nothing, "")
                    For i = 0 To (BuffCount - 1)
                        bd.add_historico_bd(newdb, Estacion, BuffHistor(i).RegTime, BuffHistor(i).Reason, BuffHistor(i).Chanel, BuffHistor(i).Data)
                        newLectura = newLectura + 1
                        ' With HistorAsAlarm "1" every stored record is also offered to
                        ' CatchHistorAlarm, which adds an alarm row for non-zero reasons.
                        If RelayRx = "1" Then
                            CatchHistorAlarm(BuffHistor(i), Estacion, Nemos(DescId).Phone_Num)
                        End If
                    Next
                    ' The last flushed entry becomes the station's resume point in its ini file.
                    Estaciones.guardar_ultimo_historico_ini(Estacion, BuffHistor(BuffCount - 1).RegTime, BuffHistor(BuffCount - 1).Reason, BuffHistor(BuffCount - 1).Chanel, BuffHistor(BuffCount - 1).Data)
                    bd.cerrar_base_datos_historicos(newdb)
                    ' After a flush CF0Index goes back to 0 with the buffer, so a later restart
                    ' drops nothing already written.
                    BuffCount = 0
                    CF0Index = 0
                End SyncLock
            End If


        Loop While ((Not AbortHistorRequest) And (Raltefen.GsmDataConectted Or Chanel = 2 Or Chanel = 3))

        DownloadLog2G = newLectura
        addToLog("Se ha cortado la comunicacion")
        BuffHistor = Nothing
        Exit Function
        RxFlag = True
        Resume Next
    End Function
    ''' <summary>
    ''' Reads a named field of a #CF frame; any other frame gives "". Event and Chanel are returned
    ''' as "&amp;H" text for Val; Date and Time give "" when the frame does not carry them.
    ''' </summary>
    Private Function Parse_CF(ByVal Field As String, ByRef RxBuf As String) As String
        Parse_CF = ""
        If Microsoft.VisualBasic.Left(RxBuf, 3) <> "#CF" Then
            Exit Function
        Else
            Select Case Field
                Case "RegCount" : If GetField(RxBuf, 2) <> "" Then Parse_CF = "&H" & GetField(RxBuf, 2) & "&"
                Case "Date" : If GetField(RxBuf, 3) <> "" Then Parse_CF = GetField(RxBuf, 3)
                Case "Time" : If GetField(RxBuf, 4) <> "" Then Parse_CF = GetField(RxBuf, 4)
                Case "Event" : Parse_CF = "&H" & Mid(GetField(RxBuf, 5), 1, 1)
                Case "Chanel" : Parse_CF = "&H" & Mid(GetField(RxBuf, 5), 2, 2)
                Case "Data" : Parse_CF = GetField(RxBuf, 6)
                Case "Flow_Odd" : Parse_CF = GetField(RxBuf, 7)
            End Select
        End If

    End Function
    ''' <summary>
    ''' Fetches the alarms a GPRS station has stored. It sends #31 up to three times; a #CD reply
    ''' starts a run of frames whose record numbers count down to 0, each kept in the arrays. A
    ''' complete run is written as "#FF" alarm rows with "GPRS" as sender and acknowledged with #32,
    ''' then the loop ends; a #19 reply ends it with nothing stored. Returns the number of frames
    ''' kept, 0 when none.
    ''' </summary>
    Private Function DownloadGPRSAlarms(ByRef networkStream As NetworkStream, ByRef Estacion As String, ByRef Modelo As String) As Integer
        Dim MySMSText As String
        Dim first_RegCount As Long
        Dim i As Integer
        Dim j As Integer
        Dim db1 As bd.BaseDatos

        Dim SMSCount As Integer
        Dim SMSDate(100) As Date
        Dim SMEvent(100) As Integer
        Dim SMChanel(100) As Integer
        Dim SMValue(100) As Single

        Dim AlarmTextStr(100) As String
        Dim UnitTextStr(100) As String
        Dim State As Integer
        Dim DateStr As String
        Dim TimeStr As String
        Dim RegCount As Long
        Dim RxStr As String
        Dim Stopwatch As New Stopwatch

        db1 = New bd.BaseDatos


        SMSCount = 0

        ' A run that ends before the count reaches 0 is dropped and #31 is sent again; a new run
        ' starts over at index 0.
        For State = 1 To 3
            TxCom("#31", 0, 3, networkStream)
            RxStr = RxCom(3000, 3, networkStream)
            Select Case Microsoft.VisualBasic.Left(RxStr, 3)
                Case "#CD"
                    i = 0
                    RegCount = Val(Parse_CD("RegCount", RxStr))
                    first_RegCount = RegCount
                    Do
                        RegCount = Val(Parse_CD("RegCount", RxStr))
                        ' The arrays grow 100 at a time; ReDim Preserve keeps the entries already
                        ' read.
                        If i > UBound(SMSDate) Then
                            ReDim Preserve SMSDate(i + 100)
                            ReDim Preserve SMEvent(i + 100)
                            ReDim Preserve SMChanel(i + 100)
                            ReDim Preserve SMValue(i + 100)
                            ReDim Preserve AlarmTextStr(i + 100)
                            ReDim Preserve UnitTextStr(i + 100)
                        End If
                        ' Only a frame carrying the expected number is parsed; a frame out of
                        ' order still takes a slot, which keeps default values.
                        If RegCount = first_RegCount Then
                            DateStr = Parse_CD("Date", RxStr)
                            TimeStr = Parse_CD("Time", RxStr)
                            SMSDate(i) = CDate(FormatDate(DateStr) & " " & FormatTime(TimeStr))
                            SMEvent(i) = Val(Parse_CD("Event", RxStr))
                            SMChanel(i) = Val(Parse_CD("Chanel", RxStr))
                            SMValue(i) = Val(Parse_CD("Value", RxStr))
                            AlarmTextStr(i) = Parse_CD("AlarmText", RxStr)
                            UnitTextStr(i) = Parse_CD("UnitText", RxStr)
                        End If
                        i = i + 1
                        first_RegCount = first_RegCount - 1
                        ' Reading stops at an empty reply (time-out or checksum error) or once a
                        ' frame carries record 0.
                        RxStr = RxCom(3000, 3, networkStream)
                    Loop While RxStr <> "" And RegCount > 0
                    If RegCount <> 0 Then Continue For
                    SMSCount = i

                    bd.abrir_sms(db1, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                    For i = 0 To (SMSCount - 1)

                        ' Same "#FF" layout as CatchHistorAlarm, with the alarm and unit texts
                        ' sent by the station.
                        MySMSText = "#FF" _
                                & SMSDate(i).ToString("yyMMddHHmmss") & "," _
                                & SMChanel(i) & "," _
                                & SMEvent(i) & "," _
                                & Estacion & "," _
                                & AlarmTextStr(i) & "," _
                                & Lang.Translate("Valor en el canal ") _
                                & ChanelIdToName(Estacion, SMChanel(i)) _
                                & " = " & Format(SMValue(i), "0.00").Replace(",", ".") _
                                & UnitTextStr(i)
                        bd.add_sms_bd(db1, 0, Estacion, "GPRS", SMSDate(i), 2, 20, MySMSText)
                    Next

                    bd.cerrar_base_datos_sms(db1)

                    'confirmamos la desatascada
                    For j = 1 To 3
                        ' The station confirms with a #CD0 reply followed by a #CD1 frame; up to
                        ' three tries are made, and the alarms are already stored whether or not
                        ' this succeeds.
                        RxStr = TxCom("#32", 3000, 3, networkStream)
                        If Microsoft.VisualBasic.Left(RxStr, 4) = "#CD0" Then
                            RxStr = RxCom(3000, 3, networkStream)
                            If Microsoft.VisualBasic.Left(RxStr, 4) = "#CD1" Then
                                Exit For
                            End If
                        End If
                    Next
                    ' Marks new alarms for the rest of the program and queues the station for the
                    ' map refresh.
                    nueva_alarma = True
                    Alarmas_estaciones_maps_actualizar.Enqueue(Estacion)
                    Exit For

                Case "#19"
                    Exit For

            End Select
        Next
        DownloadGPRSAlarms = SMSCount
    End Function
    ''' <summary>
    ''' Reads a named field of a #CD frame by fixed position: record number as two hex digits at
    ''' 4-5, date at 6-11, time at 12-17, event at 18-19 and channel at 20-21, both read as decimal;
    ''' value, alarm text and unit text are comma fields 2 to 4.
    ''' </summary>
    Private Function Parse_CD(ByVal Field As String, ByRef RxBuf As String) As String
        Parse_CD = ""
        If Microsoft.VisualBasic.Left(RxBuf, 3) <> "#CD" Then
            Exit Function
        Else
            Select Case Field
                Case "RegCount" : Parse_CD = "&H" & Mid(RxBuf, 4, 2)
                Case "Date" : Parse_CD = Mid(RxBuf, 6, 6)
                Case "Time" : Parse_CD = Mid(RxBuf, 12, 6)
                Case "Event" : Parse_CD = Mid(RxBuf, 18, 2)
                Case "Chanel" : Parse_CD = Mid(RxBuf, 20, 2)
                Case "Value" : Parse_CD = GetField(RxBuf, 2)
                Case "AlarmText" : Parse_CD = GetField(RxBuf, 3)
                Case "UnitText" : Parse_CD = GetField(RxBuf, 4)
            End Select
        End If

    End Function
    ''' <summary>
    ''' Asks for the min/max log from a day with #37 and yyMMdd, reads #C8 frames counting down,
    ''' then stores them in the history table and saves the last one through
    ''' guardar_ultimo_min_max_ini. Returns the number of slots filled when #19 arrives.
    ''' </summary>
    Public Function DownloadMinMaxLog(ByVal Chanel As Integer, ByRef networkStream As NetworkStream, ByRef Estacion As String, ByRef Modelo As String, ByRef Fecha As Date) As Integer
        Dim NewCount As Long
        Dim CF0Index As Integer
        Dim VDate As String

        Dim EventsTime(100) As Date
        Dim EventsChanels(100) As Integer
        Dim EventsId(100) As Integer
        Dim EventsValues(100) As Single


        Dim State As Integer
        Dim DateStr As String
        Dim TimeStr As String
        Dim RegCount As Long
        Dim RxStr As String
        Dim Stopwatch As New Stopwatch
        Dim db1 As bd.BaseDatos
        db1 = New bd.BaseDatos

        DownloadMinMaxLog = 0
        State = 1
        NewCount = 0

        Dim MinMaxLogIndex As Integer = 0

        ' Only the first six digits are sent: characters 3-4, 6-7 and 9-10 give two-digit year,
        ' month and day.
        VDate = Fecha.ToString("yyyy/MM/dd HH:mm:ss")
        VDate = Mid(VDate, 3, 2) & Mid(VDate, 6, 2) & Mid(VDate, 9, 2)

        TxCom("#37" & VDate, 0, Chanel, networkStream)
        ' Only #19 leaves the loop; empty replies and other prefixes just lead to another read,
        ' and #1B lowers the expected count.
        Do
            RxStr = RxCom(3000, Chanel, networkStream)
            Select Case Microsoft.VisualBasic.Left(RxStr, 3)
                Case "#C8"
                    RegCount = Val(Parse_C8("RegCount", RxStr))
                    ' The first #C8 sets the expected record number; it drops by one for every
                    ' frame, whether or not the frame matched.
                    If NewCount = 0 Then
                        NewCount = RegCount
                    End If
                    If MinMaxLogIndex > UBound(EventsTime) Then
                        ReDim Preserve EventsTime(MinMaxLogIndex + 100)
                        ReDim Preserve EventsId(MinMaxLogIndex + 100)
                        ReDim Preserve EventsChanels(MinMaxLogIndex + 100)
                        ReDim Preserve EventsValues(MinMaxLogIndex + 100)
                    End If

                    ' Out-of-order frames take a slot that keeps default values.
                    If RegCount = NewCount Then
                        DateStr = Parse_C8("Date", RxStr)
                        TimeStr = Parse_C8("Time", RxStr)
                        EventsTime(MinMaxLogIndex) = CDate(FormatDate(DateStr) & " " & FormatTime(TimeStr))
                        EventsId(MinMaxLogIndex) = Val(Parse_C8("Event", RxStr))
                        EventsChanels(MinMaxLogIndex) = Val(Parse_C8("Chanel", RxStr))
                        EventsValues(MinMaxLogIndex) = Val(Parse_C8("Value", RxStr))
                    End If
                    MinMaxLogIndex = MinMaxLogIndex + 1
                    NewCount = NewCount - 1

                Case "#1B" 'registro en flash corrompido
                    addToLog("Registro en flash corrompido")
                    If NewCount > 0 Then
                        NewCount = NewCount - 1
                    End If
                ' Rows are written only here, after the whole log has arrived, under the same
                ' SyncLock as DownloadLog2G's flush.
                Case "#19"
                    DownloadMinMaxLog = MinMaxLogIndex
                    If MinMaxLogIndex > 0 Then
                        addToLog("Volcando en BBDD" & Str(MinMaxLogIndex) & " registros")
                        SyncLock Me
                            Dim newdb As New bd.BaseDatos
                            bd.abrir_historicos(newdb, bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, "", "00:00:00", "", "00:00:00", Nothing, "")
                            For CF0Index = 0 To (MinMaxLogIndex - 1)
                                bd.add_historico_bd(newdb, Estacion, EventsTime(CF0Index), EventsId(CF0Index), EventsChanels(CF0Index), EventsValues(CF0Index))
                            Next
                            Estaciones.guardar_ultimo_min_max_ini(Estacion, EventsTime(MinMaxLogIndex - 1), EventsId(MinMaxLogIndex - 1), EventsChanels(MinMaxLogIndex - 1), EventsValues(MinMaxLogIndex - 1))
                            bd.cerrar_base_datos_historicos(newdb)
                        End SyncLock
                    End If
                    Exit Do
            End Select
        Loop

    End Function
    ''' <summary>
    ''' Reads a named field of a #C8 frame: field 2 is the record number in hex, field 3 packs date
    ''' (1-6), time (7-12), event (13) and channel in hex (14-15), and field 4 is the value.
    ''' Example: field 3 with "1" at 13 and "0A" at 14-15 gives event 1 and channel 10.
    ''' </summary>
    Private Function Parse_C8(ByVal Field As String, ByRef RxBuf As String) As String
        Parse_C8 = ""
        If Microsoft.VisualBasic.Left(RxBuf, 3) <> "#C8" Then
            Exit Function
        Else
            Select Case Field
                Case "RegCount" : Parse_C8 = "&H" & GetField(RxBuf, 2)
                Case "Date" : Parse_C8 = Mid(GetField(RxBuf, 3), 1, 6)
                Case "Time" : Parse_C8 = Mid(GetField(RxBuf, 3), 7, 6)
                Case "Event" : Parse_C8 = Mid(GetField(RxBuf, 3), 13, 1)
                Case "Chanel" : Parse_C8 = "&H" & Mid(GetField(RxBuf, 3), 14, 2)
                Case "Value" : Parse_C8 = GetField(RxBuf, 4)
            End Select
        End If

    End Function
    ''' <summary>
    ''' Reads current counters, flows, inputs and battery from a station and writes them as LAST_*
    ''' keys to its ini file, then records the connection time. For models equal to NEMOS_ALIAS or
    ''' NEMOS_LQ_ALIAS a low battery adds one alarm row per drop. It returns True whenever it
    ''' completes; a reply with the wrong prefix just leaves its keys unchanged.
    ''' </summary>
    Public Function UpdateStationInfo(ByVal Estacion As String, ByVal Modelo As String, ByVal Chanel As Integer, ByVal networkStream As NetworkStream) As Boolean
        Dim RxStr As String

        Dim SMSText As String
        Dim i As Integer
        Dim Bat As Single
        Dim IniFile As String
        Dim TimeSt As Date
        Dim TimeOut As Long
        Dim Rets As Boolean
        Dim NemosIndex As Integer
        Dim db1 As New bd.BaseDatos

        ' The ini folder comes from the INI_Path setting, defaulting to the stations folder under
        ' the application data path; each station has one file named after it.
        IniFile = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini"

        TimeSt = DateAndTime.Now
        Rets = True

        ' Same time-out per channel as DownloadLog1G: 100 for 2, 500 for 1, 1000 for 3.
        Select Case Chanel
            Case 2
                TimeOut = 100
            Case 1
                TimeOut = 500
            Case 3
                TimeOut = 1000
        End Select

        RxStr = TxCom("#20", TimeOut, Chanel, networkStream)
        If Microsoft.VisualBasic.Left(RxStr, 3) = "#DF" Then
            For i = 0 To 7
                WriteToINI(Val(GetField(RxStr, i + 2)), Estacion, "LAST_CNT_VAL_" & i, IniFile)
            Next
        End If

        RxStr = TxCom("#22", TimeOut, Chanel, networkStream)
        If Microsoft.VisualBasic.Left(RxStr, 3) = "#DD" Then
            For i = 0 To 7
                WriteToINI(Val(GetField(RxStr, i + 2)), Estacion, "LAST_FLOW_VAL_" & i, IniFile)
            Next
        End If

        ' The #23 reply holds digital in (field 2), digital out (field 3) and four analog values
        ' in fields 5 to 8; field 4 is not stored here.
        RxStr = TxCom("#23", TimeOut, Chanel, networkStream)
        If Microsoft.VisualBasic.Left(RxStr, 3) = "#DC" Then
            WriteToINI(Val(GetField(RxStr, 2)), Estacion, "LAST_DIG_IN_VAL", IniFile)
            WriteToINI(Val(GetField(RxStr, 3)), Estacion, "LAST_DIG_OUT_VAL", IniFile)
            For i = 0 To 3
                WriteToINI(Val(GetField(RxStr, i + 5)), Estacion, "LAST_ANALOG_IN_VAL_" & i, IniFile)
            Next
        End If

        RxStr = TxCom("#24", TimeOut, Chanel, networkStream)
        If Microsoft.VisualBasic.Left(RxStr, 3) = "#DB" Then
            Bat = Val(GetField(RxStr, 2))
            WriteToINI(Bat, Estacion, "BATTERY", IniFile)
            If (Modelo = NEMOS_ALIAS Or Modelo = NEMOS_LQ_ALIAS) Then
                ' BATTERY_LOW_LEVEL_ASK works as a latch: below 6.5 with the latch not "no" an
                ' alarm row is written and the latch set to "no"; it returns to "yes" only at 6.8
                ' or more. So readings of 6.4, 6.6, 6.4 give one alarm, and 6.4, 6.9, 6.4 give
                ' two.
                If Bat < 6.5 And GetFromINI(Estacion, "BATTERY_LOW_LEVEL_ASK", IniFile) <> "no" Then
                    'hay que insertar el SMS correspondiente
                    NemosIndex = SearchNemos(Estacion)
                    bd.abrir_sms(db1, Zenrilin.bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
                    ' The channel is fixed at 255 and the reason is EVENT_LO_ALARM, in the same
                    ' "#FF" layout as the other built alarm texts.
                    SMSText = "#FF" _
                                & TimeSt.ToString("yyMMddHHmmss") & "," _
                                & "255," _
                                & CInt(Globales.Motivo.EVENT_LO_ALARM) & "," _
                                & Estacion & "," _
                                & Lang.Translate("Bateria baja") & "," _
                                & Lang.Translate("VBat = ") _
                                & Format(Bat, "0.00").Replace(",", ".") _
                                & "V (" & Lang.Translate("Bajo") & ")"

                    bd.add_sms_bd(db1, 0, Estacion, "GPRS", TimeSt, 2, 20, SMSText)
                    bd.cerrar_base_datos_sms(db1)
                    Alarmas_estaciones_maps_actualizar.Enqueue(Estacion)
                    nueva_alarma = True
                    WriteToINI("no", Estacion, "BATTERY_LOW_LEVEL_ASK", IniFile)
                End If
                If Bat >= 6.8 Then
                    WriteToINI("yes", Estacion, "BATTERY_LOW_LEVEL_ASK", IniFile)
                End If
                'El valor de bateria hay que cogerlo del ini. porque lo leemos automaticamente
            End If
        End If

        ' Written on every call, whether or not any of the requests above got a reply.
        WriteToINI(TimeSt.ToString("HH:mm:ss"), Estacion, "LAST_CONEX_TIME", IniFile)
        WriteToINI(TimeSt.ToString("dd/MM/yyyy"), Estacion, "LAST_CONEX_DATE", IniFile)

        Return Rets

    End Function
    ''' <summary>
    ''' Drives outputs 0 to 3 from the low four bits of Output: a set bit sends #47 plus the output
    ''' number, a clear one #48. Output 5 (binary 0101) sends #470, #481, #472 and #483. Channel and
    ''' time-out are paired as in ReadIOParameter; replies are not checked and the result is True
    ''' whenever it returns.
    ''' </summary>
    Public Function SetOutput(ByRef Output As Short, Optional ByRef LocalCom As Boolean = False) As Boolean
        Dim PollMaxTime As Long
        Dim i As Integer
        Dim Retries As Long


        If LocalCom Then
            PollMaxTime = 2
            Retries = 100
        Else
            PollMaxTime = 1
            Retries = 500
        End If

        SetOutput = False

        For i = 0 To 3
            If (Output And 2 ^ i) Then
                TxCom("#47" & i, Retries, PollMaxTime)
            Else
                TxCom("#48" & i, Retries, PollMaxTime)
            End If
        Next
        SetOutput = True

    End Function
    ''' <summary>
    ''' Runs on the form's timer; each tick handles at most one received SMS and one send result, so
    ''' a burst of messages is worked off over several ticks.
    ''' </summary>
    Private Sub MainTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainTimer.Tick
        Dim Args As ValorDevueltoEventoRxSMS
        Dim valor_devuelto As ValorDevueltoEventoSmsSent

        If RxSMSQ.Count > 0 Then
            Args = RxSMSQ.Dequeue()
            Raltefen_RxSMSEventDelayed(Args)
        End If
        If SMSSentQ.Count > 0 Then
            valor_devuelto = SMSSentQ.Dequeue()
            EnvioSMS.SMSCallBack(valor_devuelto.Succes)
        End If

    End Sub
    ''' <summary>
    ''' Starts the listener when TCP/IP is enabled and none is running; it is a background thread,
    ''' so it does not keep the process alive. When disabled, a running listener is aborted, and a
    ''' failure to abort is only logged.
    ''' </summary>
    Private Sub TCPIP_Init()

        If TCPIP_En Then
            If ((ListenerThread Is Nothing) OrElse Not ListenerThread.IsAlive) Then
                ListenerThread = New Thread(AddressOf Me.ListenThread)
                ListenerThread.SetApartmentState(ApartmentState.STA)
                ListenerThread.IsBackground = True
                ListenerThread.Start()
            End If
        Else
            Try
                If ((Not ListenerThread Is Nothing) AndAlso ListenerThread.IsAlive) Then ListenerThread.Abort()
            Catch Exc As Exception
                addToLog("Error al cerrar la hebra de escucha de TCPIP")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Accepts station connections on Localhost and TCPIP_Port and hands each one to its own
    ''' ClientThread. If the listener cannot start, a message is shown and this thread aborts
    ''' itself.
    ''' </summary>
    Public Sub ListenThread()
        Dim TcpListener As New TcpListener(IPAddress.Parse(Localhost), CInt(TCPIP_Port))
        Dim TcpClientConnection As TcpClient
        Dim clientThread As Thread

        Try
            TcpListener.Start()
        Catch Exc As Exception
            MsgBox(Lang.Translate("Error, el localhost no es correcto"))
            addToLog(Lang.Translate("Error, el localhost no es correcto"))
            System.Threading.Thread.CurrentThread.Abort()
            Exit Sub
        End Try

        ' The loop has no exit of its own; it ends when the thread is aborted, as TCPIP_Init does
        ' when TCP/IP is switched off.
        While (True)
            ' TcpListener is thread blocked until a client connects
            TcpClientConnection = TcpListener.AcceptTcpClient()
            clientThread = New Thread(AddressOf Me.ClientThread)
            ' Pass the TcpClient object returned from the AcceptTcpClient
            ' method to the clientThread
            clientThread.Start(TcpClientConnection)
        End While

    End Sub
    ''' <summary>
    ''' Serves one connected station in a fixed order: identify it by name, fetch its stored alarms,
    ''' then min/max, history and I/O as enabled for that station, and finally close the socket.
    ''' Everything runs on channel 3 over this stream; progress text goes to TextQ.
    ''' </summary>
    Public Sub ClientThread(ByVal client As TcpClient)
        Dim networkstream As NetworkStream
        Dim ServName As String
        Dim nDates As Long
        Dim NemosNdx As Short
        Dim LastHistorDate As String
        Dim LastHistorTime As String
        Dim IniFile As String
        Dim NewHistor As Date
        Dim HistorResume As Date
        Dim Succes As Boolean


        networkstream = client.GetStream()

        ConnectedClients = ConnectedClients + 1

        addToLog("New Client Thread")
        TextQ.Enqueue("Nuevo cliente conectado")

        ' The #43 request waits up to 30000 × 10 ms for a #BC reply; ParseInfoFrame returns "" for
        ' anything else, and an empty or unknown name is not found by SearchNemos.
        ServName = ParseInfoFrame(TxTCPIP(networkstream, 30000, "#43"), "NAME")
        NemosNdx = SearchNemos(ServName)
        If NemosNdx >= 0 Then
            addToLog("New Client Name= " & ServName)
            TextQ.Enqueue("Nombre del nuevo cliente = " & ServName)
            TextQ.Enqueue("Descargando alarmas de " & ServName)
            ' Alarms are fetched before any log download, whatever the station's settings.
            nDates = DownloadGPRSAlarms(networkstream, ServName, "NEMOS")
            TextQ.Enqueue(Str(nDates) & " alarmas descargadas de " & ServName)


            ' The history resume point is worked out before the min/max rows are stored.
            If Nemos(NemosNdx).DownloadLog = True Then
                IniFile = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & ServName & ".ini"

                LastHistorDate = GetFromINI(ServName, "LAST_HIST_DATE", IniFile)
                LastHistorTime = GetFromINI(ServName, "LAST_HIST_TIME", IniFile)

                ' Without a resume point in the ini file, the time of the first row returned for
                ' the station by abrir_historicos in PrimeroMasAntiguo order is used.
                If LastHistorDate = "" Or LastHistorTime = "" Then
                    Dim db1 As New bd.BaseDatos

                    If bd.abrir_historicos(db1, bd.LecturaEscritura.Lectura, ServName, bd.MetodoOrdenacionBD.PrimeroMasAntiguo, "", "00:00:00", "", "00:00:00", Nothing, "") Then
                        LastHistorDate = CDate(bd.obtener_dato_BD(db1, "Fecha")).ToString("dd/MM/yyyy")
                        LastHistorTime = CDate(bd.obtener_dato_BD(db1, "Fecha")).ToString("HH:mm:ss")
                        bd.cerrar_base_datos_historicos(db1)
                    End If
                End If


                ' With no row either, a fixed start date is used, so the whole log is asked for.
                If LastHistorDate = "" Or LastHistorTime = "" Then
                    LastHistorDate = "01/01/2000"
                    LastHistorTime = "00:00:00"
                End If
                HistorResume = CDate(LastHistorDate & " " & LastHistorTime)
                ' One second past the stored time, so the record already stored is not asked for
                ' again.
                HistorResume = HistorResume.AddSeconds(1)
            End If

            If Nemos(NemosNdx).DownloadMinMax = True Then
                IniFile = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & ServName & ".ini"
                LastHistorDate = GetFromINI(ServName, "LAST_MINMAX_DATE", IniFile)
                If LastHistorDate = "" Then LastHistorDate = "01/01/2000"
                ' The stored min/max date converts implicitly to Date, and the next day is asked
                ' for, since the log is requested by day.
                NewHistor = LastHistorDate
                NewHistor = NewHistor.AddDays(1)
                TextQ.Enqueue("Descargando min/max de " & ServName)
                nDates = DownloadMinMaxLog(3, networkstream, ServName, Nemos(NemosNdx).Model, NewHistor)
                TextQ.Enqueue(Str(nDates) & " min/max descargados de " & ServName)
            End If

            If Nemos(NemosNdx).DownloadLog = True Then
                TextQ.Enqueue("Descargando historico de " & ServName)
                ' A new progress bar is created because this thread has no window to show one;
                ' ReadHistor only needs something to set.
                nDates = ReadHistor(3, networkstream, ServName, Nemos(NemosNdx).Model, HistorResume, New System.Windows.Forms.ToolStripProgressBar, Succes)
                TextQ.Enqueue(Str(nDates) & " registros descargados de " & ServName)
            End If

            If Nemos(NemosNdx).UpdateIO = True Then
                UpdateStationInfo(ServName, Nemos(NemosNdx).Model, 3, networkstream)
            End If
        Else
            TextQ.Enqueue("Nombre del cliente desconocido!")
        End If
        ' Reached for known and unknown stations alike, so the count is lowered and the socket
        ' closed in both cases.
        TextQ.Enqueue("Socket con " & ServName & " cerrado")
        ConnectedClients = ConnectedClients - 1

        client.Close()
        ' Aborting the current thread ends it here after the socket is closed.
        System.Threading.Thread.CurrentThread.Abort()

    End Sub
    ''' <summary>
    ''' Frames Text and sends it with a CR. A TimeOut above 0 first empties the receive side, then
    ''' sends up to four times until RxTCPIP returns a reply; 0 only sends and returns "".
    ''' </summary>
    Public Function TxTCPIP(ByRef networkStream As NetworkStream, ByVal TimeOut As Integer, ByVal Text As String) As String
        Dim Retries As Integer
        Dim ChSum As Double
        Dim i As Integer
        Dim RxBuff As String = ""

        ' The checksum starts at 256 and adds the character codes after the leading #; its two low
        ' hex digits replace the #. For "#43", 256 + 52 + 51 = 359 = &H167, so "#67;43" is sent.
        ' Starting at 256 keeps Hex at three or more digits, so a small sum still gives two, e.g.
        ' 5 gives "05".
        ChSum = 256
        For i = 2 To Len(Text)
            ChSum = ChSum + AscW(Mid(Text, i, 1))
        Next i
        Text = "#" & Microsoft.VisualBasic.Right(Hex(ChSum), 2) & ";" & Mid(Text, 2)
        ' Each drain read waits up to 100 × 10 ms for data; draining stops at the first empty
        ' read.
        If TimeOut > 0 Then
            'clean rx buffer
            Do
            Loop Until (RxTCPIP(networkStream, 100) = "")

            ' A write error is only logged and the wait for a reply still runs, so the attempt
            ' counts as one of the four.
            For Retries = 0 To 3
                addToLog("TxSocket: " & Text)
                Try
                    Dim bytes As [Byte]() = codificacion_caracteres_tcpip.GetBytes(Text & vbCr)
                    networkStream.Write(bytes, 0, bytes.Length)
                Catch IOexception As IO.IOException
                    addToLog("ERROR al enviar datos (TxTCPIP)")
                End Try
                RxBuff = RxTCPIP(networkStream, TimeOut)
                If RxBuff <> "" Then Exit For
            Next Retries
        Else
            addToLog("TxSer: " & Text)
            Try
                Dim bytes As [Byte]() = codificacion_caracteres_tcpip.GetBytes(Text & vbCr)
                networkStream.Write(bytes, 0, bytes.Length)
            Catch IOexception As IO.IOException
                addToLog("ERROR al enviar datos (TxTCPIP)")
            End Try
        End If
        Return RxBuff
    End Function
    ''' <summary>
    ''' Reads one framed reply byte by byte for up to TimeOut × 10 ms. A # starts the frame and CR
    ''' ends it; the frame is checked with FrameCheck and returned as # plus its payload, or "" on a
    ''' bad checksum. If no # arrives in time, the bytes read so far are returned as they are.
    ''' </summary>
    Public Function RxTCPIP(ByRef cauceDatos As NetworkStream, ByVal TimeOut As Integer) As String

        Dim bytesLeidos(0) As Byte
        Dim datosLeidos As String = ""
        Dim swScantime As New Stopwatch


        ' The same TimeOut × 10 ms bounds each blocking Read, so a stalled frame ends in the Catch
        ' below.
        cauceDatos.ReadTimeout = TimeOut * 10

        swScantime.Start()
        ' Reading blocks, so the time is checked. This runs on a station's client thread, which has no window: no DoEvents
        ' there (under Mono it takes the window thread's X events and both hang).

        While (swScantime.ElapsedMilliseconds < TimeOut * 10)
            ' Polls every 10 ms while nothing is waiting.
            If cauceDatos.CanRead And cauceDatos.DataAvailable Then
                Dim datosLeidos2 As String

                Try
                    cauceDatos.Read(bytesLeidos, 0, bytesLeidos.Length)
                    'el procedimiento de llegada de datos inserta los datos a rep
                    datosLeidos += codificacion_caracteres_tcpip.GetString(bytesLeidos)
                    datosLeidos2 = codificacion_caracteres_tcpip.GetString(bytesLeidos)

                    'esto esta puesto porque con el socat si hay primeros carateres que no tengan el # primero lo dejamos pasar y los volcamos
                    If datosLeidos2 = "#" Then
                        ' Bytes read before the # are dropped by starting the frame afresh here.
                        datosLeidos = "#"
                        While (True)
                            ' A closed link reads no byte: the frame ends there, as on a time-out.
                            If cauceDatos.Read(bytesLeidos, 0, bytesLeidos.Length) = 0 Then Exit While
                            datosLeidos2 = codificacion_caracteres_tcpip.GetString(bytesLeidos)
                            If datosLeidos2 = Chr(13) Then
                                addToLog("RxSocket: " & datosLeidos)
                                ' "#67;43" passes the check and is returned as "#43": the checksum
                                ' and separator at 2-4 are cut off.
                                If FrameCheck(datosLeidos) Then
                                    datosLeidos = "#" & Mid(datosLeidos, 5)
                                Else
                                    datosLeidos = ""
                                    addToLog("RxSocket Checksum error!")
                                End If
                                Exit While
                            Else
                                datosLeidos += codificacion_caracteres_tcpip.GetString(bytesLeidos)
                            End If
                        End While
                        Exit While
                    End If
                Catch excepc As Exception
                    ' A read time-out or a failing stream ends the read with whatever had been
                    ' collected.
                    addToLog("RxSocket Time Out!")
                    Exit While
                End Try
            Else
                Thread.Sleep(10)
            End If
        End While
        Return datosLeidos

    End Function
    ''' <summary>
    ''' Checks a received frame "#XX;payload": the character codes from position 5 on are added
    ''' modulo 256 and compared with hex XX. Any runtime error returns False.
    ''' </summary>
    Private Function FrameCheck(ByVal Text As String) As Boolean
        Dim ChSum As Double
        Dim i As Integer

        On Error GoTo main_exit
        ChSum = 0
        ' Starts at 5 to skip "#", the two checksum digits and ";", matching TxTCPIP, which sums
        ' the text after its #.
        For i = 5 To Len(Text)
            ChSum = ChSum + AscW(Mid(Text, i, 1))
        Next i
        ChSum = ChSum Mod 256
        If ((ChSum Mod 256) = Val("&H" & Mid(Text, 2, 2))) Then
            Return True
        End If
        Return False
main_exit:
        Return False
    End Function

End Class
