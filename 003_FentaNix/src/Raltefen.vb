' A Windows Forms user control that runs a serial GSM modem with AT commands on a background
' thread, and that also exchanges checksummed text frames over a second, local serial port.
' GsmServer loops for the life of the control: it opens the port, probes the modem, checks the
' SIM, and then polls registration, signal level and stored messages every few seconds. It records
' progress in GsmStat and GsmRSSI, and LedTimer_Tick shows these on screen. SendSMS and DataCall
' only fill single-slot buffers; GsmServer picks them up, builds the PDU or dials, and answers
' through events raised on its own thread. Each AT exchange goes through TxGsm and RxGsm, which
' leave the first reply line in the shared RxBuf for the caller to test straight afterwards.
Imports System.Runtime.InteropServices
Imports System.Text

<ProgId("Raltefen_NET.Raltefen")> Partial Public Class Raltefen
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Runs GsmServer; Raltefen_Load creates and starts it when the control is constructed.
    ''' </summary>
    Dim GsmThread As System.Threading.Thread
    ''' <summary>
    ''' First reply line from the modem as left by RxGsm. Callers test it straight after TxGsm, and
    ''' it becomes "" when a read times out.
    ''' </summary>
    Dim RxBuf As String
    ''' <summary>
    ''' True while a data call is up. DoDataCall sets it on CONNECT; DoDataHook, a carrier-detect
    ''' drop or the data-call timeout clear it. TxData, RxData and the GSM channel of
    ''' TxFrame/RxFrame do nothing while it is False.
    ''' </summary>
    Dim DataConect As Boolean
    ''' <summary>
    ''' Written by GsmServer and the GsmCommPort setter, and read by the UI timer and GsmStatus.
    ''' SendSMS and DataCall accept work only at GsmReady.
    ''' </summary>
    Dim GsmStat As GsmStatusCode
    ''' <summary>
    ''' Signal level 0..31 taken from the AT+CSQ reply; 0 before the first reading or when the modem
    ''' reports an unknown level.
    ''' </summary>
    Dim GsmRSSI As Short
    ''' <summary>
    ''' Master switch polled by GsmServer; clearing it makes the thread close the GSM port on its
    ''' next pass.
    ''' </summary>
    Dim CommsEnabled As Boolean
    ''' <summary>
    ''' When set, each registered pass of GsmServer lists, reports and deletes stored messages and
    ''' sends the queued SMS.
    ''' </summary>
    Dim SMSEnabled As Boolean
    Dim DebugTrace As Boolean
    ''' <summary>
    ''' Written to the modem with AT+CSCA while NewSMSC is set.
    ''' </summary>
    Dim SMSCAddres As String
    ''' <summary>
    ''' Sent once after SIM setup, and only when it is longer than two characters.
    ''' </summary>
    Dim InitString As String
    ''' <summary>
    ''' Stays True until the modem answers OK to AT+CSCA, so a rejected centre number is retried on
    ''' the next initialisation.
    ''' </summary>
    Dim NewSMSC As Boolean
    ''' <summary>
    ''' Traces are written to this window whether it is shown or hidden.
    ''' </summary>
    Dim DebugWin As New VentanaDebug
    '************************************************
    Const OCXVersion = "Raltefen Free SMS OCX v2.3 (c) Northwind Devices Ltd. - www.northwind-devices.example"
    '************************************************
    Private Shared ReadOnly Sleep As Action(Of Integer) = AddressOf System.Threading.Thread.Sleep
    '************************************************
    Public Enum GsmStatusCode
        ''' <summary>
        ''' States GsmServer moves through, in roughly the order it reaches them; LedTimer_Tick maps
        ''' each to a LED colour and a status text.
        ''' </summary>
        GsmInvalidPort = 0
        GsmNotPresent = 1
        GsmInit = 2
        GsmSIMNotPresent = 3
        GsmPINLocked = 4
        GsmPUKLocked = 5
        GsmSIMError = 6
        GsmNotRegistered = 7
        ''' <summary>
        ''' Set only when AT+CREG? reports stat 1 or 5.
        ''' </summary>
        GsmReady = 8
    End Enum
    Public Enum ErrorCodes
        ''' <summary>
        ''' Returned as Integer by the public methods: CODE_NOT_REG when the modem is not GsmReady,
        ''' and CODE_BUSY when the single buffer slot is taken.
        ''' </summary>
        CODE_OK = 1
        CODE_NOT_REG = 2
        CODE_BUSY = 3
        CODE_NOT_CONNECTED = 4
        CODE_ERROR = 5
    End Enum
    Enum COM_CHANEL
        ''' <summary>
        ''' Chooses GsmCom or LocalCom in TxFrame and RxFrame; any other number makes both return ""
        ''' at once.
        ''' </summary>
        GSM_CHANEL = 1
        LOCAL_CHANEL = 2
    End Enum
    'SMS Structure
    Structure TPSMSBuffer
        ''' <summary>
        ''' Free is True when the slot is empty. Time counts GsmServer registration passes since
        ''' queuing, and going past 30 fires a "TimeOut" failure event.
        ''' </summary>
        Dim Free As Boolean
        Dim Time As Short
        Dim Texto As String
        Dim Addres As String
    End Structure
    ''' <summary>
    ''' Single-slot hand-off from the caller of SendSMS to the GsmServer thread. GsmServer also sets
    ''' Free on every re-initialisation, which drops a queued message without any event.
    ''' </summary>
    Dim SMSBuffer As TPSMSBuffer

    'DataCall Structure
    Structure TPDataCallBuffer
        ''' <summary>
        ''' Same rules as TPSMSBuffer: Free marks an empty slot and Time counts passes toward the
        ''' 30-pass timeout.
        ''' </summary>
        Dim Free As Boolean
        Dim Time As Short
        Dim Addres As String
    End Structure
    ''' <summary>
    ''' Hand-off from DataCall to GsmServer, which dials the number and reports through
    ''' DataCallEvent.
    ''' </summary>
    Dim DataCallBuffer As TPDataCallBuffer
    '************************************************
    Public Event RxSMSEvent(ByVal Sender As Object, ByVal e As RxSMSEventEventArgs)
    Public Event SMSSentEvent(ByVal Sender As Object, ByVal e As SMSSentEventEventArgs)
    Public Event DataCallEvent(ByVal Sender As Object, ByVal e As DataCallEventEventArgs)
    Public Event DataCallDrop(ByVal Sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Only queues the message and returns at once. The real send happens later on the GsmServer
    ''' thread, and its outcome arrives as SMSSentEvent.
    ''' </summary>
    Public Function SendSMS(ByRef Text As String, ByRef Addres As String) As Integer
        If (GsmStat = GsmStatusCode.GsmReady) Then
            ' Only one message can wait. A second call before GsmServer has sent the first gets
            ' CODE_BUSY.
            If (SMSBuffer.Free) Then
                SMSBuffer.Addres = Addres
                SMSBuffer.Texto = Text
                SMSBuffer.Time = 0
                SMSBuffer.Free = False
                Return ErrorCodes.CODE_OK
            Else
                Return ErrorCodes.CODE_BUSY
            End If
        Else
            Return ErrorCodes.CODE_NOT_REG
        End If
    End Function
    '************************************************
    Public Function DataCall(ByRef Addres As String) As Integer
        ' Queues the number for GsmServer, which dials it with ATD and reports through
        ' DataCallEvent.
        If (GsmStat = GsmStatusCode.GsmReady) Then
            If (DataCallBuffer.Free) Then
                DataCallBuffer.Addres = Addres
                DataCallBuffer.Time = 0
                DataCallBuffer.Free = False
                Return (ErrorCodes.CODE_OK)
            Else
                Return (ErrorCodes.CODE_BUSY)
            End If
        Else
            Return ErrorCodes.CODE_NOT_REG
        End If
    End Function
    '************************************************
    Public Function DataHook() As Integer

        ' Runs the escape-and-hang-up sequence synchronously on the caller's thread, which blocks
        ' for several seconds of guard delays and reply waits.
        If (DoDataHook()) Then
            DataHook = ErrorCodes.CODE_OK
        Else
            DataHook = ErrorCodes.CODE_ERROR
        End If
        ' The slot is freed whatever the hang-up reply was. DoDataHook has already cleared
        ' DataConect, and that releases GsmServer from its wait loop.
        DataCallBuffer.Free = True
    End Function
    '************************************************
    Public Function TxData(ByRef Data As String) As Integer

        ' Data goes out raw, with no framing or checksum.
        If (DataConect) Then
            TxSerGsm(Data)
            Return (ErrorCodes.CODE_OK)
        Else
            Return (ErrorCodes.CODE_NOT_CONNECTED)
        End If
    End Function
    Public Function RxData() As Char
        ' Never waits. It returns one character when bytes are pending, and an empty value
        ' otherwise or when no call is up.
        If (DataConect) Then
            If (GsmCom.BytesToRead) Then
                RxData = ChrW(GsmCom.ReadChar())
            Else
                RxData = ""
            End If
        Else
            RxData = ""
        End If
    End Function
    Public Function TxFrame(ByRef Text As String, ByRef TimeOut As Integer, ByRef Chanel As Integer) As String
        Dim i As Short
        Dim Result As String
        Dim CheckSum As Double
        Dim j As Short
        Dim SerialCom As IO.Ports.SerialPort
        Result = ""
        Select Case Chanel
            Case COM_CHANEL.GSM_CHANEL
                SerialCom = GsmCom
            Case COM_CHANEL.LOCAL_CHANEL
                SerialCom = LocalCom
            Case Else
                Return ""
        End Select
        If Not SerialCom.IsOpen Then
            Return ""
        End If
        If (DataConect Or (Chanel = COM_CHANEL.LOCAL_CHANEL)) Then
            LedTx.Image = LED_Rojo.Image
            ' Starting at &H100 keeps Hex at three or more digits, so Right(...,2) always yields
            ' two digits with any leading zero. Characters summing to 5 give "105", which becomes
            ' "05".
            CheckSum = &H100
            ' The loop starts at the second character because the first is dropped when the header
            ' is built.
            For j = 2 To Len(Text)
                CheckSum = CheckSum + AscW(Mid(Text, j, 1))
            Next j
            Text = "#" & Microsoft.VisualBasic.Right(Hex(CheckSum), 2) & ";" & Mid$(Text, 2)
            If (TimeOut > 0) Then
                ' Discards any frames already waiting, allowing 100 ms for each, so the reply read
                ' below belongs to this request.
                While (RxFrame(10, Chanel) <> "")
                End While
                ' Up to four sends; the loop stops at the first frame that passes its checksum,
                ' and Result stays "" if none does.
                For i = 0 To 3
                    Me.DebugWin.PrintTrace("TxFrame: " & Text)
                    Try
                        SerialCom.Write(Text & Chr(13))
                    Catch
                    End Try
                    ' TimeOut is in 10 ms units, so 100 waits up to one second per attempt.
                    Result = RxFrame(TimeOut, Chanel)
                    If (Result <> "") Then
                        Exit For
                    End If
                Next i
            Else
                ' A TimeOut of zero or less sends once without reading, and the function returns
                ' "".
                Me.DebugWin.PrintTrace("TxFrame: " & Text)
                Try
                    SerialCom.Write(Text & Chr(13))
                Catch
                End Try

            End If
        End If
        Return (Result)
    End Function
    '************************************************
    Public Function RxFrame(ByRef TimeOut As Integer, ByRef Chanel As Integer) As String
        ' Waits up to TimeOut×10 ms for a frame that starts with "#" and ends with CR, skipping
        ' any bytes before the "#". A good checksum returns "#" plus the payload, with the "XX;"
        ' header removed. A bad checksum returns "" at once rather than waiting for another frame.
        Dim Result As String
        ' This local shadows the RxBuf field, so frame reception never disturbs the last AT reply.
        Dim RxBuf As String
        Dim bChar As Char
        Dim SerialCom As IO.Ports.SerialPort
        Dim W1 As New System.Diagnostics.Stopwatch
        Result = ""
        Select Case Chanel
            Case COM_CHANEL.GSM_CHANEL
                SerialCom = GsmCom
            Case COM_CHANEL.LOCAL_CHANEL
                SerialCom = LocalCom
            Case Else
                Return ""
        End Select
        If Not SerialCom.IsOpen Then
            Return ""
        End If
        If (DataConect Or (Chanel = COM_CHANEL.LOCAL_CHANEL)) Then
            W1.Start()
            ' On the GSM channel the wait also ends as soon as DataConect clears, for example when
            ' the carrier drops.
            While ((W1.ElapsedMilliseconds < (TimeOut * 10)) And (DataConect Or (Chanel = COM_CHANEL.LOCAL_CHANEL)))
                If (SerialCom.BytesToRead) Then
                    bChar = ChrW(SerialCom.ReadChar())
                    If (bChar = "#") Then
                        RxBuf = "#"
                        ' The same stopwatch keeps running, so the whole frame body must also
                        ' arrive within the one TimeOut.
                        While ((W1.ElapsedMilliseconds < (TimeOut * 10)) And (DataConect Or (Chanel = COM_CHANEL.LOCAL_CHANEL)))
                            If (SerialCom.BytesToRead) Then
                                bChar = ChrW(SerialCom.ReadChar)
                                If (bChar = Chr(13)) Then
                                    If (FrameCheck(RxBuf)) Then
                                        ' Strips the checksum header: "#83;AB" becomes "#AB".
                                        RxBuf = "#" + Mid$(RxBuf, 5)
                                        Result = RxBuf
                                        DebugWin.PrintTrace("RxFrame: " + RxBuf)
                                        LedRx.Image = LED_Rojo.Image
                                        Return (Result)
                                    Else
                                        DebugWin.PrintTrace("RxFrame Checksum error!")
                                        Return ("")
                                    End If
                                Else
                                    RxBuf = RxBuf + bChar
                                End If
                            Else
                                ' Yield sleeps 100 ms, so the port is checked at most ten times a
                                ' second while idle.
                                Yield()
                            End If
                        End While
                    End If
                Else
                    Yield()
                End If
            End While
        End If
        Return ("")
    End Function
    '************************************************
    ReadOnly Property Version() As String
        Get
            Return (OCXVersion)
        End Get
    End Property
    '************************************************
    Property GsmCommEnabled() As Boolean
        Get
            Return CommsEnabled
        End Get
        Set(ByVal Value As Boolean)
            CommsEnabled = Value
        End Set
    End Property
    '************************************************
    Property GsmSMSEnabled() As Boolean
        Get
            Return SMSEnabled
        End Get
        Set(ByVal Value As Boolean)
            SMSEnabled = Value
        End Set
    End Property
    '************************************************
    Property GsmCommPort() As Short
        Get
            ' Drops the "COM" prefix and converts the rest: "COM3" reads as 3.
            GsmCommPort = Mid$(GsmCom.PortName, 4)
        End Get
        Set(ByVal Value As Short)
            On Error GoTo CommError
            ' Acts only when the number changes. The port is closed for the rename and reopened
            ' only if it was open before.
            If (Value <> Val(Mid$(GsmCom.PortName, 4))) Then
                Dim PortOpen As Boolean = GsmCom.IsOpen
                If GsmCom.IsOpen Then GsmCom.Close()
                GsmCom.PortName = "COM" & Value
                ' The modem on the new port is unknown, so status, signal level and data-call
                ' state go back to their starting values.
                GsmStat = GsmStatusCode.GsmInit
                GsmRSSI = 0
                DataConect = False
                If (PortOpen) Then GsmCom.Open() Else GsmCom.Close()
            End If
            Exit Property
CommError:
            ' Only error 8005 changes the status; any other error ends the setter silently with
            ' the state as already set.
            If Err.Number = 8005 Then GsmStat = GsmStatusCode.GsmInvalidPort
        End Set
    End Property
    '************************************************
    Property GsmCommSettings() As String
        Get
            ' Produces "baud,parity,databits,stopbits", for example "9600,n,8,1". Parity is one
            ' lowercase letter, and stop bits are "0", "1", "1.5" or "2".
            Dim Result As String = GsmCom.BaudRate & ","
            Select Case GsmCom.Parity
                Case IO.Ports.Parity.Even
                    Result = Result & "e,"
                Case IO.Ports.Parity.Mark
                    Result = Result & "m,"
                Case IO.Ports.Parity.None
                    Result = Result & "n,"
                Case IO.Ports.Parity.Odd
                    Result = Result & "o,"
                Case IO.Ports.Parity.Space
                    Result = Result & "s,"
            End Select
            Result = Result & GsmCom.DataBits & ","
            Select Case GsmCom.StopBits
                Case IO.Ports.StopBits.None
                    Result = Result & "0"
                Case IO.Ports.StopBits.One
                    Result = Result & "1"
                Case IO.Ports.StopBits.OnePointFive
                    Result = Result & "1.5"
                Case IO.Ports.StopBits.Two
                    Result = Result & "2"
            End Select
            Return (Result)
        End Get
        Set(ByVal Value As String)
            ' Value must have at least four comma-separated fields, or indexing the Split result
            ' throws. An unrecognised parity or stop-bit token leaves that setting unchanged.
            GsmCom.BaudRate = CInt(Split(Value, ",")(0))

            Select Case Split(Value, ",")(1)
                Case "e"
                    GsmCom.Parity = IO.Ports.Parity.Even
                Case "m"
                    GsmCom.Parity = IO.Ports.Parity.Mark
                Case "n"
                    GsmCom.Parity = IO.Ports.Parity.None
                Case "o"
                    GsmCom.Parity = IO.Ports.Parity.Odd
                Case "s"
                    GsmCom.Parity = IO.Ports.Parity.Space
            End Select
            GsmCom.DataBits = CInt(Split(Value, ",")(2))
            Select Case Split(Value, ",")(3)
                Case "0"
                    GsmCom.StopBits = IO.Ports.StopBits.None
                Case "1"
                    GsmCom.StopBits = IO.Ports.StopBits.One
                Case "1.5"
                    GsmCom.StopBits = IO.Ports.StopBits.OnePointFive
                Case "2"
                    GsmCom.StopBits = IO.Ports.StopBits.Two
            End Select
        End Set
    End Property
    '************************************************
    Property GsmSMSCenterAddres() As String
        Get
            Return (SMSCAddres)
        End Get
        Set(ByVal Value As String)
            ' Any assignment, even of the same number, flags the centre for sending again with
            ' AT+CSCA.
            SMSCAddres = Value
            NewSMSC = True
        End Set
    End Property
    '************************************************
    Property GsmInitString() As String
        Get
            Return (InitString)
        End Get
        Set(ByVal Value As String)
            InitString = Value
        End Set
    End Property
    '************************************************
    ReadOnly Property GsmStatus() As Short
        Get
            ' The GsmStatusCode value is returned as a plain number, for example 8 for GsmReady.
            Return (GsmStat)
        End Get
    End Property
    '************************************************
    ReadOnly Property GsmSignalLevel() As Short
        Get
            Return (GsmRSSI)
        End Get
    End Property
    '************************************************
    ReadOnly Property GsmDataConectted() As Boolean
        Get
            Return (DataConect)
        End Get
    End Property
    '************************************************
    Property LocalCommPort() As Short
        Get
            ' Same "COMn" to number conversion as GsmCommPort.
            LocalCommPort = Mid$(LocalCom.PortName, 4)
        End Get
        Set(ByVal Value As Short)
            ' Unlike GsmCommPort, this does not close the port first, so the port must be closed
            ' before it is renamed.
            LocalCom.PortName = "COM" & Value
        End Set
    End Property
    '************************************************
    Property LocalCommSettings() As String
        Get
            Dim Result As String = LocalCom.BaudRate & ","
            Select Case LocalCom.Parity
                Case IO.Ports.Parity.Even
                    Result = Result & "e,"
                Case IO.Ports.Parity.Mark
                    Result = Result & "m,"
                Case IO.Ports.Parity.None
                    Result = Result & "n,"
                Case IO.Ports.Parity.Odd
                    Result = Result & "o,"
                Case IO.Ports.Parity.Space
                    Result = Result & "s,"
            End Select
            Result = Result & LocalCom.DataBits & ","
            Select Case LocalCom.StopBits
                Case IO.Ports.StopBits.None
                    Result = Result & "0"
                Case IO.Ports.StopBits.One
                    Result = Result & "1"
                Case IO.Ports.StopBits.OnePointFive
                    Result = Result & "1.5"
                Case IO.Ports.StopBits.Two
                    Result = Result & "2"
            End Select
            Return Result
        End Get
        Set(ByVal Value As String)
            LocalCom.BaudRate = CInt(Split(Value, ",")(0))
            Select Case Split(Value, ",")(1)
                Case "e"
                    LocalCom.Parity = IO.Ports.Parity.Even
                Case "m"
                    LocalCom.Parity = IO.Ports.Parity.Mark
                Case "n"
                    LocalCom.Parity = IO.Ports.Parity.None
                Case "o"
                    LocalCom.Parity = IO.Ports.Parity.Odd
                Case "s"
                    LocalCom.Parity = IO.Ports.Parity.Space
            End Select
            LocalCom.DataBits = CInt(Split(Value, ",")(2))
            Select Case Split(Value, ",")(3)
                Case "0"
                    LocalCom.StopBits = IO.Ports.StopBits.None
                Case "1"
                    LocalCom.StopBits = IO.Ports.StopBits.One
                Case "1.5"
                    LocalCom.StopBits = IO.Ports.StopBits.OnePointFive
                Case "2"
                    LocalCom.StopBits = IO.Ports.StopBits.Two
            End Select
        End Set
    End Property
    '************************************************
    Property LocalCommPortOpen() As Boolean
        Get
            ' Reflects the SerialPort state directly; no separate flag is kept.
            Return LocalCom.IsOpen
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then LocalCom.Open() Else LocalCom.Close()
        End Set
    End Property
    '************************************************
    WriteOnly Property DebugWindow() As Boolean
        Set(ByVal Value As Boolean)
            ' Shows or hides the trace window. Tracing goes on in both cases.
            DebugTrace = Value
            If DebugTrace Then DebugWin.Show() Else DebugWin.Hide()
        End Set
    End Property
    '************************************************

    '************************************************
    Private Sub TxGsm(ByRef Text As String, ByRef TimeOut As Integer)
        ' First discards pending lines with 200 ms reads until the line is quiet, then sends Text
        ' plus CR up to four times. It retries only while the first reply is "+CME ERROR: 515".
        ' Any other reply, no reply at all, or a zero TimeOut ends it after one send. The reply
        ' line is left in RxBuf.
        Dim i As Short
        ' Each empty read takes 200 ms, so the drain ends after 200 ms of silence. Stale replies
        ' and unsolicited lines are thrown away here rather than mistaken for the answer.
        While (RxGsm(20))
        End While
        For i = 0 To 3
            Me.DebugWin.PrintTrace("TxGsm: " + Text)
            Try
                TxSerGsm(Text + Chr(13))
            Catch
            End Try
            ' With a zero TimeOut nothing is read, and RxBuf keeps the "" left by the drain.
            If (TimeOut) Then
                If (RxGsm(TimeOut)) Then
                    If (RxBuf <> "+CME ERROR: 515") Then Exit For
                Else
                    Exit For
                End If
            Else
                Exit For
            End If
        Next i
    End Sub
    '************************************************
    Private Function RxGsm(ByRef TimeOut As Integer) As Boolean
        ' Reads one reply line within TimeOut×10 ms, so RxGsm(500) waits up to 5 s. A line ends at
        ' CR, which is not stored, or when the text is exactly "> ", the prompt after AT+CMGS that
        ' is not followed by CR. It returns True with the line in RxBuf. On timeout or any
        ' exception it returns False with RxBuf "".
        Dim bChar As Char
        Dim W1 As New System.Diagnostics.Stopwatch
        Try
            RxGsm = False
            W1.Start()
            While (W1.ElapsedMilliseconds < (TimeOut * 10))

                If (GsmCom.BytesToRead) Then
                    bChar = ChrW(GsmCom.ReadChar())
                    ' Bytes 32 and below or 127 and above are skipped before a line starts. This
                    ' drops the CR/LF and spaces between lines.
                    If Encoding.ASCII.GetBytes(bChar)(0) > 32 And Encoding.ASCII.GetBytes(bChar)(0) < 127 Then
                        RxBuf = bChar
                        ' The same stopwatch covers the rest of the line, so a line still
                        ' incomplete at the deadline is thrown away below.
                        While (W1.ElapsedMilliseconds < (TimeOut * 10))
                            If (GsmCom.BytesToRead) Then
                                bChar = ChrW(GsmCom.ReadChar)
                                If (bChar = Chr(13)) Then
                                    DebugWin.PrintTrace("RxGsm: " + RxBuf)
                                    RxGsm = True
                                    Exit Function
                                Else
                                    RxBuf = RxBuf + bChar
                                    If (RxBuf = "> ") Then
                                        DebugWin.PrintTrace("RxGsm: " + RxBuf)
                                        RxGsm = True
                                        Exit Function
                                    End If
                                End If
                            Else
                                Yield()
                            End If
                        End While
                    End If
                Else
                    Yield()
                End If
            End While
            ' A partial line is cleared, so callers never see half a reply.
            RxBuf = ""
        Catch
            RxBuf = ""
            RxGsm = False
        End Try


    End Function

    '************************************************
    Private Sub TxSerGsm(ByRef Text As String)
        ' Write errors are swallowed; a caller can only detect failure through a missing reply.
        Try
            GsmCom.Write(Text)
        Catch
        End Try
    End Sub
    '************************************************
    Private Function PDUToDate(ByVal PDU_Date As String) As String
        ' Turns a 12-digit semi-octet timestamp, where each digit pair is stored swapped, into
        ' "dd/MM/yy hh:mm:ss". The year comes from digits 1-2, the month from 3-4 and the day from
        ' 5-6, each pair swapped back, followed by hour, minute and second the same way.
        PDUToDate = Mid$(PDU_Date, 6, 1) + Mid$(PDU_Date, 5, 1) + "/" + Mid$(PDU_Date, 4, 1) + Mid$(PDU_Date, 3, 1) + "/" + Mid$(PDU_Date, 2, 1) + Mid$(PDU_Date, 1, 1) + " " + Mid$(PDU_Date, 8, 1) + Mid$(PDU_Date, 7, 1) + ":" + Mid$(PDU_Date, 10, 1) + Mid$(PDU_Date, 9, 1) + ":" + Mid$(PDU_Date, 12, 1) + Mid$(PDU_Date, 11, 1)
    End Function
    '************************************************
    Private Function AddressToNumber(ByVal PDU_Adress As String) As String
        ' Swaps each digit pair back and drops a trailing "F" pad: "2143F5" becomes "12345". It is
        ' the inverse of PhoneNumberToPDU.
        Dim i As Short
        AddressToNumber = ""
        For i = 1 To Len(PDU_Adress) Step 2
            AddressToNumber = AddressToNumber & Mid$(PDU_Adress, i + 1, 1) & Mid$(PDU_Adress, i, 1)
        Next i
        If (Microsoft.VisualBasic.Right(AddressToNumber, 1) = "F") Then
            AddressToNumber = Microsoft.VisualBasic.Left(AddressToNumber, Len(AddressToNumber) - 1)
        End If
    End Function
    '************************************************
    Private Function PhoneNumberToPDU(ByVal PhoneNumber As String) As String
        ' Pads an odd-length number with "F", then swaps each pair: "12345" becomes "12345F" and
        ' then "2143F5".
        Dim i As Short
        Dim phone_p As String
        Dim phone_n As String

        PhoneNumberToPDU = ""
        phone_n = PhoneNumber
        If (Len(phone_n) Mod 2) Then
            phone_n = phone_n + "F"
        End If
        For i = 1 To Len(phone_n) Step 2
            PhoneNumberToPDU = PhoneNumberToPDU & Mid(phone_n, i + 1, 1) & Mid(phone_n, i, 1)
        Next i
        phone_p = PhoneNumberToPDU
        PhoneNumberToPDU = phone_p
    End Function
    '************************************************
    Private Function PDUToString(ByVal PDU As String) As String

        ' Unpacks 7-bit values from a hex string of octets and maps each one through arr to a
        ' character. The result can hold one extra character made of padding bits, which ReadSMS
        ' cuts off using the message length.
        Dim arr As Object
        Dim i As Short, j As Short
        Dim hexastr As String
        Dim septettes As String
        Dim binarystr As String

        ' Indexed by a 7-bit value 0..127; each entry is a hex literal string that Val and Chr
        ' turn into the output character.
        arr = New Object() {"&H40", "&H9C", _
                            "&H24", "&HBE", _
                            "&H82", "&H8A", _
                            "&HA3", "&H8D", _
                            "&HA2", "&H87", _
                            "&H0A", "&H9D", _
                            "&HED", "&H0D", _
                            "&H8F", "&H86", _
                            "&HE0", "&H5F", _
                            "&HE8", "&HE2", _
                            "&HE1", "&HEA", _
                            "&HE3", "&HE5", _
                            "&HE4", "&HE9", _
                            "&HE6", "&HE7", _
                            "&H92", "&H91", _
                            "&H1E", "&H90", _
                            "&H20", "&H21", _
                            "&H22", "&H23", _
                            "&HCF", "&H25", _
                            "&H26", "&H27", _
                            "&H28", "&H29", _
                            "&H2A", "&H2B", _
                            "&H2C", "&H2D", _
                            "&H2E", "&H2F", _
                            "&H30", "&H31", _
                            "&H32", "&H33", _
                            "&H34", "&H35", _
                            "&H36", "&H37", _
                            "&H38", "&H39", _
                            "&H3A", "&H3B", _
                            "&H3C", "&H3D", _
                            "&H3E", "&H3F", _
                            "&HAD", "&H41", _
                            "&H42", "&H43", _
                            "&H44", "&H45", _
                            "&H46", "&H47", _
                            "&H48", "&H49", _
                            "&H4A", "&H4B", _
                            "&H4C", "&H4D", _
                            "&H4E", "&H4F", _
                            "&H50", "&H51", _
                            "&H52", "&H53", _
                            "&H54", "&H55", _
                            "&H56", "&H57", _
                            "&H58", "&H59", _
                            "&H5A", "&H8E", _
                            "&H99", "&HA5", _
                            "&H9A", "&H15", _
                            "&HA8", "&H61", _
                            "&H62", "&H63", _
                            "&H64", "&H65", _
                            "&H66", "&H67", _
                            "&H68", "&H69", _
                            "&H6A", "&H6B", _
                            "&H6C", "&H6D", _
                            "&H6E", "&H6F", _
                            "&H70", "&H71", _
                            "&H72", "&H73", _
                            "&H74", "&H75", _
                            "&H76", "&H77", _
                            "&H78", "&H79", _
                            "&H7A", "&H7B", _
                            "&H7C", "&H7D", _
                            "&H7E", "&H7F"}
        PDUToString = ""
        hexastr = ""
        j = 0
        ' j counts octets 1..7 in a cycle. Octet j gives its low 8-j bits as the top of one
        ' character, and the carry from the previous octet is appended below them. Its high j bits
        ' are kept as the next carry.
        For i = 1 To Len(PDU) Step 2
            septettes = hextobin(Mid$(PDU, i, 2))
            j = j + 1
            ' After seven octets the carry holds seven whole bits, one full character, so it is
            ' emitted before the eighth octet's own bits.
            If (j = 8) Then
                j = 1
                hexastr = hexastr & Chr(arr(Val("&H" + bintohex(binarystr, 2))))
                binarystr = ""
            End If
            ' For the first octet Right(s,7) & "" is its low seven bits, and the carry becomes its
            ' top bit. For the second, its low six bits are followed by that carried bit.
            hexastr = hexastr & Chr(arr(Val("&H" + bintohex(Microsoft.VisualBasic.Right(septettes, 8 - j) & binarystr, 2))))
            binarystr = Microsoft.VisualBasic.Left(septettes, j)
        Next i
        ' Leftover carry bits become one last character, even when they are only padding.
        If (binarystr <> "") Then
            hexastr = hexastr & Chr(arr(Val("&H" + bintohex(binarystr, 2))))
        End If
        PDUToString = hexastr
    End Function
    '************************************************
    Private Function StringToPdu(ByVal Cadena As String) As String
        Dim Buffer As Object
        Dim bin1 As String, bin2 As String
        Dim i As Short, j As Short
        ' Indexed by character code, giving a 7-bit string. SeptetOf returns "0000000" for codes
        ' past the end of the table.
        Buffer = New Object() {"0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0001010", "0000000", "0000000", "0001101", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "1011111", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0011110", "0000000", "0100000", "0100001", "0100010", _
                               "0100011", "0000010", "0100101", "0100110", "0100111", _
                               "0101000", "0101001", "0101010", "0101011", "0101100", _
                               "0101101", "0101110", "0101111", "0110000", "0110001", _
                               "0110010", "0110011", "0110100", "0110101", "0110110", _
                               "0110111", "0111000", "0111001", "0111010", "0111011", _
                               "0111100", "0111101", "0111110", "0111111", "0000000", _
                               "1000001", "1000010", "1000011", "1000100", "1000101", _
                               "1000110", "1000111", "1001000", "1001001", "1001010", _
                               "1001011", "1001100", "1001101", "1001110", "1001111", _
                               "1010000", "1010001", "1010010", "1010011", "1010100", _
                               "1010101", "1010110", "1010111", "1011000", "1011001", _
                               "1011010", "0000000", "0000000", "0000000", "0000000", _
                               "0010001", "0000000", "1100001", "1100010", "1100011", _
                               "1100100", "1100101", "1100110", "1100111", "1101000", _
                               "1101001", "1101010", "1101011", "1101100", "1101101", _
                               "1101110", "1101111", "1110000", "1110001", "1110010", _
                               "1110011", "1110100", "1110101", "1110110", "1110111", _
                               "1111000", "1111001", "1111010", "1111011", "1111100", _
                               "1111101", "1111110", "1111111", "0000000", "0000000", _
                               "0000100", "0000000", "0000000", "0000000", "0001111", _
                               "0001001", "0000000", "0000000", "0000101", "0000000", _
                               "0000000", "0000111", "1011011", "0001110", "0011111", _
                               "0011101", "0011100", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "1011100", "1011110", _
                               "0000000", "0000001", "0001011", "0000000", "0000000", _
                               "0000000", "0000000", "0001000", "0000110", "0000000", _
                               "1011101", "0000000", "0000000", "1100000", "0000000", _
                               "0000000", "0000000", "0000000", "1000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000011", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0100100", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0010000", "0010100", _
                               "0010011", "0010110", "0011000", "0010111", "0011010", _
                               "0011011", "0010010", "0011001", "0010101", "0000000", _
                               "0000000", "0001100", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000", "0000000", _
                               "0000000", "0000000", "0000000", "0000000"}
        StringToPdu = ""
        j = 0
        ' Each character becomes a 7-bit string and these are packed into octets. A character
        ' at a position that is a multiple of 8 is skipped here because its bits were already
        ' merged into the previous octets, so 8 characters fill 7 octets. After the loop, i
        ' equals Len(Cadena), and unless the length is a multiple of 8 (or zero) the last
        ' character is flushed with its remaining bits. Character codes outside the Buffer
        ' table are coded as "0000000".
        For i = 1 To Len(Cadena) - 1
            If (i Mod 8) Then
                bin1 = SeptetOf(Buffer, Mid$(Cadena, i, 1))
                bin2 = SeptetOf(Buffer, Mid$(Cadena, i + 1, 1))
                ' For k = i Mod 8, the octet is the low k bits of the next character followed by
                ' the 8-k high bits of the current one not yet used. With two characters, the
                ' first octet is the last bit of the second character plus all seven bits of the
                ' first, and the second character's top six bits remain for the flush below.
                StringToPdu = StringToPdu + bintohex(Microsoft.VisualBasic.Right(bin2, (i Mod 8)) & Microsoft.VisualBasic.Left(bin1, Math.Abs(((i Mod 8) - 8))))
            End If
        Next i
        If (Len(Cadena) Mod 8) Then
            bin1 = SeptetOf(Buffer, Mid$(Cadena, i, 1))
            ' The loop leaves i at Len(Cadena), so this packs the last character's unused high
            ' bits, right-aligned, into one final octet. "Hi" therefore gives two octets, four hex
            ' digits.
            StringToPdu = StringToPdu + bintohex(Microsoft.VisualBasic.Left((bin1), Math.Abs((Len(Cadena) Mod 8) - 8)))
        End If
    End Function
    Private Function SeptetOf(ByVal Table As Object, ByVal Symbol As String) As String
        ' Codes above the table's upper bound map to "0000000" instead of raising an index error.
        If (AscW(Symbol) > UBound(Table)) Then Return "0000000"
        Return Table(AscW(Symbol))
    End Function
    '************************************************
    Private Sub ReadSMS(ByRef MsgStatus As Short)
        ' Lists stored messages with the given status in PDU mode and decodes each into an
        ' RxSMSEvent. The indexes are collected, and every listed message is deleted afterwards.
        ' The modem's reply lines are consumed through the shared RxBuf: one header line, then one
        ' PDU line, per message.
        Dim i As Short, j As Short
        Dim ii As String
        Dim dir_tam As Short
        Dim dir_tlf As Short
        Dim tmpstr As String
        Dim nummsg As Short
        Dim msg() As String
        ReDim Preserve msg(0)
        ' Waits up to 20 s for the first line, since a long message store can take a while to
        ' list.
        Me.TxGsm("AT+CMGL=" + Str(MsgStatus), 2000)
        Do
            ' Any line not starting with "+CMGL" ends the loop: the closing "OK", an error, or ""
            ' after a timeout.
            If (Microsoft.VisualBasic.Left(RxBuf, 5) <> "+CMGL") Then Exit Do
            ' For a header like "+CMGL: 3,0,,24", the status digit after the first comma must be 0
            ' or 1. The index is the text between ":" and ",", here " 3," which Val reads as 3.
            If ((Microsoft.VisualBasic.Mid$(RxBuf, InStr(RxBuf, ",") + 1, 1) = 1) Or (Microsoft.VisualBasic.Mid$(RxBuf, InStr(RxBuf, ",") + 1, 1) = 0)) Then
                nummsg = nummsg + 1
                ReDim Preserve msg(nummsg)
                msg(nummsg) = Val(Microsoft.VisualBasic.Mid$(RxBuf, InStr(RxBuf, ":") + 1, InStr(RxBuf, ",") - InStr(RxBuf, ":")))
                ' Reads the PDU line that follows the header.
                Me.RxGsm(500)
                'Centro de mensajes
                dir_tam = Val("&H" & Microsoft.VisualBasic.Left(RxBuf, 2))
                'Telefono remitente
                dir_tlf = Val("&H" & Microsoft.VisualBasic.Mid$(RxBuf, (2 + (dir_tam * 2)) + 2 + 1, 2))
                ' The SMSC length octet and its dir_tam octets take 2+2*dir_tam characters. After
                ' them come the first octet (2), the sender digit count read into dir_tlf (2) and
                ' the type of address (2), then the digits. A type of "91" marks an international
                ' number, so "+" is prefixed.
                If (Microsoft.VisualBasic.Mid$(RxBuf, 2 + (dir_tam * 2) + 4 + 1, 2) = "91") Then
                    ii = "+"
                Else
                    ii = ""
                End If
                ' Digits are read in whole semi-octet pairs, so 11 digits read 12 characters, and
                ' AddressToNumber drops the pad "F".
                ii = ii & AddressToNumber(Microsoft.VisualBasic.Mid$(RxBuf, (2 + (dir_tam * 2) + 6) + 1, dir_tlf + (dir_tlf Mod 2)))
                'Datos del mensaje
                j = (((1 + dir_tam + 3 + (dir_tlf \ 2) + (dir_tlf Mod 2) + 10) * 2) + 1)
                ' Octets before the text are 1 + dir_tam + 3 + ceil(dir_tlf/2) + 10, the 10 being
                ' protocol, coding, the 7-octet timestamp and the length. With dir_tam 7 and
                ' dir_tlf 11 that is 27 octets, so j = 55, and the length octet at characters
                ' 53-54 limits the decoded text.
                tmpstr = Microsoft.VisualBasic.Left(PDUToString(Microsoft.VisualBasic.Mid$(RxBuf, CInt(j))), Val("&H" & Microsoft.VisualBasic.Mid$(RxBuf, CInt(j) - 2, 2)))
                ' Raised on the GsmServer thread, once per message, before any deletion.
                RaiseEvent RxSMSEvent(Me, New RxSMSEventEventArgs(tmpstr, ii))
            Else
                ' A header whose status is neither 0 nor 1 still has its PDU line read here, so
                ' the pairing of lines is kept.
                Me.RxGsm(500)
            End If
        Loop While (Me.RxGsm(500))
        ' Each listed index is deleted with up to three tries until "OK". A message whose deletion
        ' keeps failing stays stored and is reported again on a later listing.
        For i = 1 To nummsg
            For j = 0 To 2
                Me.TxGsm("AT+CMGD=" + msg(i), 500)
                If (Microsoft.VisualBasic.Left(RxBuf, 2) = "OK") Then Exit For
            Next j
        Next i
    End Sub
    Private Sub DoSendSMS(ByRef SMSAddres As String, ByRef text_to_send As String)
        ' Builds an SMS-SUBMIT PDU with 7-bit coding, sends its length with AT+CMGS, then sends
        ' the PDU ended by Ctrl-Z. It reports the outcome through SMSSentEvent.
        Dim cad_pdu As String
        Dim c_telefono As String
        Dim n_internac As Boolean
        ' A zero-length centre field makes the modem use its stored centre, which GsmServer sets
        ' with AT+CSCA.
        cad_pdu = "00" 'direccion mensajeria
        cad_pdu = cad_pdu & "11" 'primer octeto
        cad_pdu = cad_pdu & "00" 'referencia mensaje
        ' "+12345" gives digits "12345" with international numbering; a number without "+" is sent
        ' with type "A1".
        If (Microsoft.VisualBasic.Left(SMSAddres, 1) = "+") Then
            n_internac = True
            c_telefono = Microsoft.VisualBasic.Mid(SMSAddres, 2)
        Else
            n_internac = False
            c_telefono = SMSAddres
        End If
        ' The field holds the digit count as two hex digits: 5 becomes "05", and 11 becomes "0B".
        If (Len(Hex(Len(c_telefono))) < 2) Then
            cad_pdu = cad_pdu & "0" & Hex(Len(c_telefono))
        Else
            cad_pdu = cad_pdu & Hex(Len(c_telefono))
        End If
        If (n_internac) Then
            cad_pdu = cad_pdu & "91"
        Else
            cad_pdu = cad_pdu & "A1"
        End If
        cad_pdu = cad_pdu & PhoneNumberToPDU(c_telefono)
        cad_pdu = cad_pdu & "00" 'indentificador del protoc
        cad_pdu = cad_pdu & "00" 'codificac. de caracteres
        cad_pdu = cad_pdu & "AA" 'validez 4 dias
        ' The length field counts characters, not octets, so the receiver knows where padding
        ' starts.
        If (Len(Hex(Len(text_to_send))) < 2) Then
            cad_pdu = cad_pdu & "0" & Hex(Len(text_to_send))
        Else
            cad_pdu = cad_pdu & Hex(Len(text_to_send))
        End If
        cad_pdu = cad_pdu & StringToPdu(text_to_send)
        ' The count leaves out the leading "00" centre octet. For "+12345" and "Hi" the PDU is 28
        ' hex characters, so the command is AT+CMGS=13.
        Me.TxGsm("AT+CMGS=" & (Len(cad_pdu) - 2) \ 2, 500)
        ' This command's first reply is the "> " prompt, which RxGsm returns without a CR. The PDU
        ' send then waits up to 60 s per attempt for the network's answer.
        Me.TxGsm(cad_pdu & Chr(26), 6000)
        'resultado del servicio de mensajeria
        If (Microsoft.VisualBasic.Left(RxBuf, 6) = "+CMGS:") Then
            RaiseEvent SMSSentEvent(Me, New SMSSentEventEventArgs(True, ""))
        Else
            RaiseEvent SMSSentEvent(Me, New SMSSentEventEventArgs(False, RxBuf))
        End If
    End Sub
    '************************************************
    Private Sub DoDataCall(ByRef Addres As String)
        ' The LED is switched to red and then to blinking while the dial is in progress. ATD waits
        ' up to 120 s per attempt, and any first reply line containing CONNECT counts as success.
        SetConectLed(LED_Rojo.Image)
        SetConectLed(LED_Parpadeando.Image)
        Me.TxGsm("ATD" + Addres, 12000)
        If (InStr(RxBuf, "CONNECT") <> 0) Then
            DataConect = True
            RaiseEvent DataCallEvent(Me, New DataCallEventEventArgs(True, ""))
        Else
            DataConect = False
            RaiseEvent DataCallEvent(Me, New DataCallEventEventArgs(False, RxBuf))
        End If
        If (DataConect) Then
            SetConectLed(LED_Rojo.Image)
        Else
            SetConectLed(LED_Apagado.Image)
        End If
    End Sub
    ''' <summary>
    ''' Called from the GsmServer thread, so the update is posted to the UI thread with BeginInvoke
    ''' and does not wait for it.
    ''' </summary>
    Private Sub SetConectLed(ByVal Img As System.Drawing.Image)
        If (LedConect.InvokeRequired) Then
            LedConect.BeginInvoke(New Action(Of System.Drawing.Image)(AddressOf SetConectLed), Img)
        Else
            LedConect.Image = Img
        End If
    End Sub
    '************************************************
    Private Function DoDataHook() As Boolean
        ' Sends "+++" with a 2 s pause before and 300 ms gaps to leave data mode, then reads the
        ' answer and hangs up with ATH. It returns True only when the ATH reply is exactly "OK".
        ' DataConect is cleared either way.
        Me.Delay(200)
        Me.TxSerGsm("+")
        Me.Delay(30)
        Me.TxSerGsm("+")
        Me.Delay(30)
        Me.TxSerGsm("+")
        Me.RxGsm(500)
        Me.TxGsm("ATH", 6000)
        If (RxBuf = "OK") Then DoDataHook = True Else DoDataHook = False
        DataConect = False
    End Function
    '************************************************
    Private Function hextobin(ByVal HexNum As String, Optional ByRef n_bits As Short = 8) As String
        ' Sets bits from 2^0 upward, prepending each, then pads on the left to n_bits. "A5" is
        ' 165, which gives "10100101", and "05" gives "00000101". A zero value gives n_bits zeros,
        ' and wider values are not cut.
        Dim i As Short, j As Integer
        hextobin = ""
        If (Val("&H" & HexNum) = 0) Then
            For i = 1 To n_bits
                hextobin = hextobin & "0"
            Next i
        Else
            i = 0
            j = Val("&h" & HexNum)
            Do
                If ((j And Math.Pow(2, i))) Then
                    hextobin = "1" & hextobin
                Else
                    hextobin = "0" & hextobin
                End If
                i = i + 1
            Loop Until Math.Pow(2, i) > j
            If (Len(hextobin) < n_bits) Then
                For i = 1 To n_bits - Len(hextobin)
                    hextobin = "0" & hextobin
                Next i
            End If
        End If
    End Function
    '************************************************
    Private Function bintohex(ByVal MB As String, Optional ByRef n_caracteres As Short = 2) As Object
        ' Weights the bits from the right and pads the hex on the left to n_caracteres digits:
        ' "1010" is 10, so "A" becomes "0A". The result comes back as an Object holding the
        ' string.
        Dim i As Short
        Dim HexNum As String
        Dim n_bin As Double, nmb_dec As Integer
        n_bin = 1
        nmb_dec = 0
        For i = Len(MB) To 1 Step -1
            nmb_dec = nmb_dec + IIf(Microsoft.VisualBasic.Mid$(MB, i, 1) = "1", n_bin, 0)
            n_bin = n_bin * 2
        Next i
        HexNum = Hex(nmb_dec)
        If (Len(HexNum) < n_caracteres) Then
            For i = 1 To n_caracteres - Len(HexNum)
                HexNum = "0" & HexNum
            Next i
        End If
        bintohex = HexNum
    End Function
    '************************************************
    Private Function FrameCheck(ByRef Text As String) As Boolean
        ' Sums the character codes from position 5, just after "#XX;", modulo 256 and compares
        ' them with the hex digits at positions 2-3. "#83;AB" passes because 65+66 = 131 = &H83.
        ' Any runtime error gives False.
        Dim i As Short
        Dim SUM As Double
        Dim sp As Short
        Dim j As Short
        On Error GoTo ChErr
        SUM = 0
        For j = 5 To Len(Text)
            SUM = SUM + AscW(Mid(Text, j, 1))
        Next j
        SUM = SUM Mod 256
        If (SUM Mod 256) = (Val("&H" + Mid$(Text, 2, 2))) Then FrameCheck = True Else FrameCheck = False
        Exit Function
ChErr:
        FrameCheck = False
    End Function
    '************************************************
    Private Sub Yield()
        ' Polling loops call this while waiting for bytes; it sleeps 100 ms and lets pending
        ' window messages run.
        System.Threading.Thread.Sleep(100)
        System.Windows.Forms.Application.DoEvents()
    End Sub
    '************************************************
    Private Sub Delay(ByRef TimeOut As Integer)
        ' TimeOut is in 10 ms units: Delay(100) is one second and Delay(500) five seconds.
        System.Threading.Thread.Sleep(TimeOut * 10)
    End Sub
    Private Sub MainTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainTimer.Tick
        ' The tick only stops the timer.
        MainTimer.Enabled = False
    End Sub
    '************************************************
    Private Function GetField(ByRef Field As Short) As String
        ' Returns the Field-th comma-separated part of RxBuf, counting from 1. With "+CSQ: 17,99",
        ' field 1 is "+CSQ: 17" and field 2 is "99", and a field past the end gives "".
        Dim i As Short
        Dim j As Short
        Dim Len_RxBuf As Short = Len(RxBuf)
        GetField = ""
        i = 1
        j = 1
        While ((i < Field) And (Len_RxBuf >= j))
            If (Microsoft.VisualBasic.Mid$(RxBuf, j, 1) = ",") Then i = i + 1
            j = j + 1
        End While
        While ((Microsoft.VisualBasic.Mid$(RxBuf, j, 1) <> ",") And (Len_RxBuf >= j))
            GetField = GetField & Microsoft.VisualBasic.Mid$(RxBuf, j, 1)
            j = j + 1
        End While
    End Function
    '************************************************
    Private Sub GsmServer()
        ' Counts initialisation passes. After ten passes that never reach a ready SIM it sends
        ' AT+CFUN=1, and it is reset once the SIM is ready.
        Static Temp As Short
        ' Each pass starts with a one-second wait and runs a full initialisation; any failed step
        ' returns here to start over.
        While (Not IsDisposed)
            Me.Delay(100)
            ' With comms disabled the thread idles here once a second and keeps the port closed.
            If Not (CommsEnabled) Then
                If (GsmCom.IsOpen) Then GsmCom.Close()
                GsmStat = GsmStatusCode.GsmNotPresent
                GsmRSSI = 0
                Continue While
            End If
            GsmStat = GsmStatusCode.GsmInit
            GsmRSSI = 0
            ' RTS/CTS flow control for the modem link.
            GsmCom.Handshake = IO.Ports.Handshake.RequestToSend
            ' Re-initialising frees both slots, so a queued SMS or data call is dropped without an
            ' event.
            SMSBuffer.Free = True
            DataCallBuffer.Free = True
            Try
                ' A port that will not open is reported as GsmInvalidPort and retried on the next
                ' pass.
                If (GsmCom.IsOpen = False) Then GsmCom.Open()
            Catch ex As Exception
                GsmStat = GsmStatusCode.GsmInvalidPort
                Continue While
            End Try
            Me.Delay(100)
            Temp += 1
            If Temp > 9 Then
                Me.TxGsm("AT+CFUN=1", 2000)
                Temp = 0
            End If
            ' Echo off, so the first line RxGsm reads is the answer and not the echoed command.
            Me.TxGsm("ATE0", 500)
            Me.TxGsm("AT", 500)
            ' No OK means the modem may be stuck in data mode. It gets the "+++" escape and ATH,
            ' and the port is closed and reopened before the next attempt.
            If (RxBuf <> "OK") Then
                GsmStat = GsmStatusCode.GsmNotPresent
                Me.Delay(200)
                Me.TxSerGsm("+")
                Me.Delay(30)
                Me.TxSerGsm("+")
                Me.Delay(30)
                Me.TxSerGsm("+")
                Me.RxGsm(500)
                Me.TxGsm("ATH", 200)
                Me.Delay(500)
                Try
                    GsmCom.Close()
                    Me.Delay(500)
                    GsmCom.Open()
                Catch
                End Try
                Continue While
            End If
            GsmStat = GsmStatusCode.GsmInit
            ' Numeric error reports keep the error replies in the forms matched below. AT+CREG=0
            ' stops unsolicited registration lines that would otherwise land in RxBuf.
            Me.TxGsm("AT+CMEE=1", 500)
            If (RxBuf <> "OK") Then Continue While
            Me.TxGsm("AT+CREG=0", 500)
            If (RxBuf <> "OK") Then Continue While

            Do
                ' Polls the SIM every 5 s while it needs a PIN or PUK or is missing. Any reply not
                ' listed restarts initialisation.
                Me.TxGsm("AT+CPIN?", 2000)
                Select Case RxBuf
                    Case "+CPIN: READY"
                        ' PDU mode is required, because ReadSMS and DoSendSMS build and parse PDUs
                        ' only.
                        Me.TxGsm("AT+CMGF=0", 500)
                        If ((RxBuf <> "OK") And (RxBuf <> "+CMGF: 0")) Then Continue While
                        ' Caller ID, extended ring reports, new-message indications, SIM storage
                        ' and numeric operator format are configured; their replies are not
                        ' checked.
                        Me.TxGsm("AT+CLIP=1", 500)
                        Me.TxGsm("AT+CRC=1", 500)
                        Me.TxGsm("AT+CNMI=2,1,0,0,1", 500)
                        Me.TxGsm("AT+CPMS=""SM""", 500)
                        Me.TxGsm("AT+COPS=3,2", 500)
                        If (Len(InitString) > 2) Then Me.TxGsm(InitString, 500)
                        Exit Do
                    Case "+CPIN: SIM PIN"
                        GsmStat = GsmStatusCode.GsmPINLocked
                    Case "+CPIN: SIM PUK"
                        GsmStat = GsmStatusCode.GsmPUKLocked
                    Case "+CPIN: PH-NET PIN"
                        GsmStat = GsmStatusCode.GsmSIMError
                    Case "+CMS ERROR: 310", "+CME ERROR: 10"
                        GsmStat = GsmStatusCode.GsmSIMNotPresent
                    Case Else
                        Continue While
                End Select
                Me.Delay(500)
            Loop
            ' Resetting here means the AT+CFUN=1 counter counts only passes that failed before the
            ' SIM was ready.
            Temp = 0
            Do
                ' Polled about every 5 s while comms stay enabled. With AT+CREG=0 the reply is
                ' "+CREG: 0,<stat>", and any other reply, including a timeout, restarts
                ' initialisation.
                Me.TxGsm("AT+CREG?", 500)
                Select Case RxBuf
                    Case "+CREG: 0,0", "+CREG: 0,2", "+CREG: 0,3", "+CREG: 0,4"
                        GsmStat = GsmStatusCode.GsmNotRegistered
                    Case "+CREG: 0,1", "+CREG: 0,5"
                        GsmStat = GsmStatusCode.GsmReady
                        If (NewSMSC) Then
                            ' A rejected centre number restarts initialisation with NewSMSC still
                            ' set, so it is retried.
                            Me.TxGsm("AT+CSCA=""" + SMSCAddres + """", 500)
                            If (RxBuf <> "OK") Then Continue While
                            NewSMSC = False
                        End If
                        Me.TxGsm("AT+CSQ", 500)
                        If (Microsoft.VisualBasic.Left(RxBuf, 5) = "+CSQ:") Then
                            ' For "+CSQ: 17,99" the comma is at 9, so Mid(...,7,2) gives "17". The
                            ' value 99, meaning unknown, and anything else above 31 is stored as
                            ' 0.
                            Dim Level As Short = Val(Microsoft.VisualBasic.Mid$(RxBuf, 7, InStr(RxBuf, ",") - 7))
                            If (Level > 31) Then Level = 0
                            GsmRSSI = Level
                        End If
                        If (SMSEnabled) Then
                            ' Status 0 lists unread messages and 1 lists read ones; each is
                            ' reported and then deleted.
                            Me.ReadSMS(0)
                            Me.ReadSMS(1)
                            Me.RxGsm(500)
                            Select Case RxBuf
                                Case "RING", "+CRING: VOICE", "+CRING: ASYNC", "+CRING: REL ASYNC", "+CLIP:"
                                Case "+CMTI:"
                            End Select
                            ' A queued SMS goes out only here, when the modem is registered and
                            ' SMS is enabled. Otherwise it waits and may time out below.
                            If Not (SMSBuffer.Free) Then
                                DoSendSMS(SMSBuffer.Addres, SMSBuffer.Texto)
                                SMSBuffer.Free = True
                            End If
                        End If
                        If Not (DataCallBuffer.Free) Then
                            ' Blocks this thread until the call ends. No AT polling runs
                            ' meanwhile, and the status stays GsmReady. DataHook, the
                            ' carrier-detect handler or the GsmCommPort setter end the wait by
                            ' clearing DataConect.
                            DoDataCall(DataCallBuffer.Addres)
                            DataCallBuffer.Free = True
                            Do
                                Me.Delay(100)
                            Loop While (DataConect)

                        End If
                    Case Else
                        Continue While
                End Select
                ' Time goes up once per pass, and each pass includes a 5 s delay. The timeout
                ' event therefore fires after 31 passes, at least about 155 s.
                If Not (SMSBuffer.Free) Then
                    SMSBuffer.Time = SMSBuffer.Time + 1
                    If SMSBuffer.Time > 30 Then
                        RaiseEvent SMSSentEvent(Me, New SMSSentEventEventArgs(False, "TimeOut"))
                        SMSBuffer.Free = True
                    End If

                End If
                If Not (DataCallBuffer.Free) Then
                    DataCallBuffer.Time = DataCallBuffer.Time + 1
                    If DataCallBuffer.Time > 30 Then
                        RaiseEvent DataCallEvent(Me, New DataCallEventEventArgs(False, "TimeOut"))
                        DataConect = False
                        DataCallBuffer.Free = True
                    End If

                End If
                ' Once comms are disabled the loop ends and the outer loop closes the port.
                Me.Delay(500)
            Loop While (CommsEnabled)
        End While
    End Sub
    ''' <summary>
    ''' Carrier detect going low during a data call means the remote side hung up. This clears the
    ''' flag and raises DataCallDrop, which also ends GsmServer's wait loop.
    ''' </summary>
    Private Sub GsmCom_OnComm(ByVal eventSender As Object, ByVal eventArgs As System.IO.Ports.SerialPinChangedEventArgs) Handles GsmCom.PinChanged
        Dim EEvent As IO.Ports.SerialPinChange = eventArgs.EventType
        If (EEvent = IO.Ports.SerialPinChange.CDChanged) Then
            If (DataConect) Then
                If Not (GsmCom.CDHolding) Then
                    DataConect = False
                    RaiseEvent DataCallDrop(Me, Nothing)
                End If
            End If
        End If
    End Sub
    Private Sub LedTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LedTimer.Tick
        ' The timer is stopped during the update and restarted at both exits.
        LedTimer.Enabled = False
        ' The bar shows the 0..31 level read from AT+CSQ.
        RSSI.Value = GsmRSSI
        If (DataConect) Then
            LedConect.Image = LED_Rojo.Image
        Else
            LedConect.Image = LED_Apagado.Image
        End If
        ' Switching the Tx/Rx LEDs off on every tick makes the red flash set by TxFrame/RxFrame
        ' last at most one timer interval.
        LedTx.Image = LED_Apagado.Image
        LedRx.Image = LED_Apagado.Image

        If Not (CommsEnabled) Then
            Led.Image = LED_Apagado.Image
            Status.Text = "Gsm comms disabled"
            LedTimer.Enabled = True
            Exit Sub
        End If
        Select Case GsmStat
            Case GsmStatusCode.GsmInvalidPort
                Led.Image = LED_Rojo.Image
                Status.Text = "Comm port error"
            Case GsmStatusCode.GsmNotPresent
                Led.Image = LED_Rojo.Image
                Status.Text = "GSM not present"
            Case GsmStatusCode.GsmInit
                Led.Image = LED_Amarillo.Image
                Status.Text = "GSM init"
            Case GsmStatusCode.GsmSIMNotPresent
                Led.Image = LED_Rojo.Image
                Status.Text = "SIM not present"
            Case GsmStatusCode.GsmPINLocked
                Led.Image = LED_Rojo.Image
                Status.Text = "PIN locked"
            Case GsmStatusCode.GsmPUKLocked
                Led.Image = LED_Rojo.Image
                Status.Text = "PUK locked"
            Case GsmStatusCode.GsmSIMError
                Led.Image = LED_Rojo.Image
                Status.Text = "SIM error"
            Case GsmStatusCode.GsmNotRegistered
                Led.Image = LED_Amarillo.Image
                Status.Text = "GSM not registered"
            Case GsmStatusCode.GsmReady
                Led.Image = LED_Verde.Image
                Status.Text = "GSM ready"
        End Select
        LedTimer.Enabled = True
    End Sub
    Private Sub Raltefen_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Clearing the switch, together with GsmServer's IsDisposed test, stops the background
        ' loop; both ports are closed here.
        CommsEnabled = False
        If GsmCom.IsOpen Then GsmCom.Close()
        If LocalCom.IsOpen Then LocalCom.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        ' A single-byte code page maps each character to exactly one byte 0..255 in both
        ' directions, so ReadChar and Write move raw bytes unchanged.
        GsmCom.Encoding = Encoding.GetEncoding(28591) : LocalCom.Encoding = GsmCom.Encoding
        ' Called directly rather than through an event, so the state is set and the GSM thread
        ' starts as soon as the control is constructed.
        Raltefen_Load(Me, EventArgs.Empty)
    End Sub
    Private Sub Raltefen_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        SMSBuffer.Free = True
        DataCallBuffer.Free = True
        CommsEnabled = False
        SMSEnabled = False
        SMSCAddres = ""
        NewSMSC = False
        GsmStat = GsmStatusCode.GsmInit
        GsmRSSI = 0
        DataConect = False
        DebugTrace = False
        GsmThread = New System.Threading.Thread(AddressOf GsmServer)
        GsmThread.Priority = System.Threading.ThreadPriority.Normal
        ' A background thread does not keep the process alive once the forms close.
        GsmThread.IsBackground = True
        GsmThread.Start()
    End Sub

    ''' <summary>
    ''' SMSSentEvent payload: Succes tells whether the modem accepted the message. ErrorString is
    ''' the modem's reply line, "" when nothing came, or "TimeOut" when the queued message was never
    ''' sent.
    ''' </summary>
    <ProgId("SMSSentEventEventArgs_NET.SMSSentEventEventArgs")> _
    Public NotInheritable Class SMSSentEventEventArgs
        Inherits System.EventArgs
        Public Succes As Boolean
        Public ErrorString As String
        Public Sub New(ByVal Succes As Boolean, ByVal ErrorString As String)
            Me.Succes = Succes
            Me.ErrorString = ErrorString
        End Sub
    End Class
    ''' <summary>
    ''' RxSMSEvent payload: the decoded text cut to the message length, and the sender number with
    ''' "+" for international numbers.
    ''' </summary>
    <ProgId("RxSMSEventEventArgs_NET.RxSMSEventEventArgs")> _
    Public NotInheritable Class RxSMSEventEventArgs
        Inherits System.EventArgs
        Public Texto As String
        Public Addres As String
        Public Sub New(ByVal Texto As String, ByVal Addres As String)
            Me.Texto = Texto
            Me.Addres = Addres
        End Sub
    End Class
    ''' <summary>
    ''' DataCallEvent payload: ErrorString holds the first ATD reply line on failure, or "TimeOut"
    ''' when the queued call was never placed.
    ''' </summary>
    <ProgId("DataCallEventEventArgs_NET.DataCallEventEventArgs")> _
    Public NotInheritable Class DataCallEventEventArgs
        Inherits System.EventArgs
        Public Succes As Boolean
        Public ErrorString As String
        Public Sub New(ByVal Succes As Boolean, ByVal ErrorString As String)
            Me.Succes = Succes
            Me.ErrorString = ErrorString
        End Sub
    End Class

End Class
