' Holds the shared state of a program that configures remote stations, reads their SMS messages
' and shows their stored readings: the station table Nemos with its count Num_Est, live-reading
' buffers, a ring of sent SMS and the numeric channel ids that every lookup here switches on.
' Incoming SMS text goes through ParseSMS, which picks a parser by the first three characters and
' pulls one named field per call with the GetField helpers. Channel ids become station-specific
' names and units through SearchNemos, ChanelIdToName and ChanelIdToUnit. HistoricoToDataset fills
' a DataSet table from the values bd.obtener_dato_BD returns, and expands a channel group into ids
' through ChannelGroupToChannelArray. Each TPNemos needs Initialize before its arrays are read,
' and the model alias strings must be set before any per-model function is used.
Option Strict Off
Option Explicit On

''' <summary>
''' Being a module, every field here exists once per process and is reached without qualification
''' from the rest of the project, so a change to Nemos, RealTime, CurrentCom or SMSSent is seen by
''' every caller at once.
''' </summary>
Friend Module Globales

    ''' <summary>
    ''' The feature switches are constants, so their values are compiled into every place that reads
    ''' them; changing one needs a rebuild, not a setting.
    ''' </summary>
    Public Const OP_RALTEFEN As Boolean = False 'SPEC: Marca los recursos del Micro a OP
    Public Const OP_ENTES As Boolean = False 'SPEC: activa el desarrollo de Entes
    Public Const OP_STEP As Boolean = True 'SPEC: marca el desarrollo específico de step
    Public Const OP_BRAVIZO As Boolean = False 'SPEC: activa el desarrollo de bravizo
    Public Const OP_TOSCANO As Boolean = False 'SPEC: activa el desarrollo de toscano
    Public Const OP_TELROLIO As Boolean = False 'SPEC: Modifica el desarrollo para la empresa Telrolio
    Public Const OP_CALRAREL As Boolean = False 'SPEC: Modifica el desarrollo para la empresa Calrarel (SIMPLE-S)
    Public Const OP_GARVIVAN As Boolean = False 'SPEC: Modifica el desarrollo para la empresa Garvivan (SIMPLE-S)
    Public Const OP_OBTAVIO As Boolean = False 'SPEC: Modifica el desarrollo para la empresa Obtavio (SIMPLE-S)
    Public Const OP_BETA As Boolean = False 'SPEC: marca el desarrollo de la versión BETA

    ''' <summary>
    ''' These strings have no initializer and stay Nothing until startup code assigns them; VB
    ''' concatenation and comparison treat Nothing as an empty string.
    ''' </summary>
    Public MANUFACTURER As String 'SPEC: OBJETO que va generar TrueBuilder de Nemos cuando desarrolla una aplicación nueva
    Public PNAME As String 'SPEC: Nombre de la aplicacion
    Public CVERS As String 'SPEC: Versión que se ha creado con TrueBuilder Nemos
    Public PICON As String
    Public ApplicationDataPath As String 'SPEC: guarda la carpeta donde se guardan los datos del programa

    'SPEC: Nombre de los diferentes modelos de nemos
    Public NEMOS_ALIAS As String
    ''' <summary>
    ''' The aliases are compared in the Select Case of ModelIs2G and the GetModel functions. While
    ''' one is still Nothing it compares equal to an empty model string, so they must be set before
    ''' any model lookup. If two aliases held the same text, the first Case listing it would win.
    ''' </summary>
    Public NEMOS_LQ_ALIAS As String
    Public TCR120_ALIAS As String
    Public TCR200_ALIAS As String
    Public HERMES_LC2_ALIAS As String
    Public HERMES_LC1_ALIAS As String

    ''' <summary>
    ''' These are upper bounds, not counts: an array declared or ReDim'd with one of them runs from
    ''' 0 to the value inclusive, so SMSSent(MAX_SMS_SENT) has 51 slots and Nemos(MAX_NEMOS) has
    ''' 601.
    ''' </summary>
    Public Const MAX_SMS_SENT As Short = 50
    Public Const MAX_NEMOS As Short = 600
    Public Const MAX_ANALOG_NUM As Short = 4
    Public Const MAX_AUX_NUM As Short = 8
    Public Const MAX_ANALOG_CONF As Short = 4
    Public Const MAX_DIGITAL_NUM As Short = 8
    Public Const MAX_CAUDAL_CONF As Short = 4
    Public Const MAX_DIGITAL_CONF As Short = 4
    ''' <summary>
    ''' MAX_MODBUS_NUM matches the 32 Modbus ids 29 to 60 in ChanelId and the four MODBUS groups of
    ''' eight in ChannelGroupToChannelArray.
    ''' </summary>
    Public Const MAX_MODBUS_NUM As Short = 32
    Public Const MAX_MODBUS_CONF As Short = 1
    ''' <summary>
    ''' MAX_SUMAS bounds the TPNemos.Sumas array and the loop in HistoricoToDataset, which reads
    ''' entries 0 to 31 at most.
    ''' </summary>
    Public Const MAX_SUMAS As Short = 32
    ''' <summary>
    ''' MAX_SMS_CHANEL fixes how many MapView slots Initialize clears and MakeZReadMsg reads: slots
    ''' 0 to 19.
    ''' </summary>
    Public Const MAX_SMS_CHANEL As Short = 20
    ''' <summary>
    ''' MAX_CHANEL_DEF_VIEW fixes the eight DefView slots that Initialize clears to -1;
    ''' ChannelGroupToChannelArray also reads exactly slots 0 to 7.
    ''' </summary>
    Public Const MAX_CHANEL_DEF_VIEW As Short = 8

    ''' <summary>
    ''' Configuration of one station, held by value in the Nemos array. Its arrays are Nothing until
    ''' Initialize runs, and ChanelIdToName, ChanelIdToUnit, MakeZReadMsg and
    ''' ChannelGroupToChannelArray index them directly, so each used entry needs Initialize before
    ''' any of those is called for it.
    ''' </summary>
    Structure TPNemos

        ''' <summary>
        ''' Model is compared against the alias strings; the literal text "Sumas" makes
        ''' HistoricoToDataset take its summing path instead of the per-channel one.
        ''' </summary>
        Dim Model As String
        ''' <summary>
        ''' Name is the key SearchNemos compares; when two entries share a name, the one with the
        ''' higher index is the one found.
        ''' </summary>
        Dim Name As String
        Dim Group As String
        Dim Phone_Num As String
        Dim Password As String
        Dim Week As Short
        Dim DownLoadTime As Date
        Dim LastDownloadDate As Date
        Dim DownLoadDone As Boolean
        Dim WeeksBetweenDownloads As Short
        Dim RPAuto As Boolean
        Dim DownloadLog As Boolean
        Dim DownloadMinMax As Boolean
        Dim UpdateIO As Boolean
        Dim ReportsMinimumOfAdds As Boolean
        ''' <summary>
        ''' DI_Name serves two id ranges in ChanelIdToName: the digital ids D0-D15 read indices 0 to
        ''' 15, and the counter ids CNT0-CNT7 read indices 0 to 7 as well.
        ''' </summary>
        Dim DI_Name() As String
        ''' <summary>
        ''' FL_Name and FL_Unit are read at indices 0 to 7 for the flow ids 12 to 19.
        ''' </summary>
        Dim FL_Name() As String
        Dim FL_Unit() As String
        ''' <summary>
        ''' AI_Name and AI_Unit are read at indices 0 to 3 for ids 0 to 3; the higher slots that
        ''' Initialize allocates are not read by the lookups here.
        ''' </summary>
        Dim AI_Name() As String
        Dim AI_Unit() As String
        Dim AI_BS() As String
        Dim AI_FS() As String
        ''' <summary>
        ''' AUX_Name and AUX_Unit are read at indices 0 to 7 for ids 85 to 92.
        ''' </summary>
        Dim AUX_Name() As String
        Dim AUX_Unit() As String
        ''' <summary>
        ''' MB_Name and MB_Unit are read at indices 0 to 31 for ids 29 to 60, id 29 + n using index
        ''' n.
        ''' </summary>
        Dim MB_Name() As String
        Dim MB_Unit() As String
        ''' <summary>
        ''' MATH_Name and MATH_Unit are read at indices 0 to 3 for ids 93 to 96.
        ''' </summary>
        Dim MATH_Name() As String
        Dim MATH_Unit() As String
        ''' <summary>
        ''' ONEW_Name and ONEW_Unit are read at indices 0 to 7 for ids 105 to 112.
        ''' </summary>
        Dim ONEW_Name() As String
        Dim ONEW_Unit() As String
        Dim MB_BS() As String
        Dim MB_FS() As String
        ''' <summary>
        ''' DefView holds up to eight channel ids in display order; a -1 ends the list, because
        ''' ChannelGroupToChannelArray stops copying at the first -1 it meets.
        ''' </summary>
        Dim DefView() As Short
        ''' <summary>
        ''' MapView holds the channel ids MakeZReadMsg sends; there a negative slot is skipped, not
        ''' taken as the end, so chosen ids may be spread over any of slots 0 to 19.
        ''' </summary>
        Dim MapView() As Short
        ''' <summary>
        ''' Each Sumas entry is text that HistoricoToDataset splits with GetField into station,
        ''' channel and sign; the first entry with an empty station ends the list.
        ''' </summary>
        Dim Sumas() As String

        ''' <summary>
        ''' Sizes every array one slot past its bound and marks the view slots empty. DI_Name gets
        ''' 17 slots (0 to 16) because MAX_DIGITAL_NUM * 2 is 16, enough for D0 to D15. ReDim here
        ''' has no Preserve, so calling Initialize again replaces every array and drops names, units
        ''' and views already configured.
        ''' </summary>
        Sub Initialize()
            ReDim DI_Name(MAX_DIGITAL_NUM * 2) '; number of digital inputs
            ReDim FL_Name(MAX_DIGITAL_NUM * 2)
            ReDim FL_Unit(MAX_DIGITAL_NUM * 2)
            ReDim AI_Name(MAX_ANALOG_NUM * 2)
            ReDim AI_Unit(MAX_ANALOG_NUM * 2)
            ReDim AI_BS(MAX_ANALOG_NUM * 2)
            ReDim AI_FS(MAX_ANALOG_NUM * 2)
            ReDim AUX_Name(MAX_AUX_NUM)
            ReDim AUX_Unit(MAX_AUX_NUM)
            ReDim MB_Name(MAX_MODBUS_NUM)
            ReDim MB_Unit(MAX_MODBUS_NUM)
            ' The MATH and ONEW sizes are literals rather than constants: 5 and 9 slots, covering
            ' indices 0 to 3 and 0 to 7 used by the lookups.
            ReDim MATH_Name(4)
            ReDim MATH_Unit(4)
            ReDim ONEW_Name(8)
            ReDim ONEW_Unit(8)
            ReDim MB_BS(MAX_MODBUS_NUM) '; Base del scala
            ReDim MB_FS(MAX_MODBUS_NUM)
            ' DefView gets nine slots but the loop below sets only 0 to 7 to -1; slot 8 keeps 0.
            ReDim DefView(MAX_CHANEL_DEF_VIEW)

            ' MapView likewise gets 21 slots and only 0 to 19 are cleared, which is every slot
            ' MakeZReadMsg reads.
            ReDim MapView(MAX_SMS_CHANEL) '; array con los identificadores de los canales elegidos para el mensaje ZRead
            ReDim Sumas(MAX_SUMAS) '; array con los nombre y fecha de las  sumas
            Dim i As Integer

            ' -1 is the empty marker both loops rely on: a fresh Short slot would hold 0, which is
            ' the valid channel id AI0, so without this step every empty slot would read as a
            ' chosen AI0.
            For i = 0 To MAX_CHANEL_DEF_VIEW - 1
                '; Array con los canales en la pantallas de datos actuales
                DefView(i) = -1
            Next
            For i = 0 To MAX_SMS_CHANEL - 1
                '; Array con los canales elegidos para enviar en el mensaje ZREAD
                MapView(i) = -1

            Next
        End Sub
    End Structure

    ''' <summary>
    ''' Live values of one station, kept in the single module-wide RealTime; its arrays are Nothing
    ''' until Initialize runs, so it must be called before any reading is stored.
    ''' </summary>
    Structure TPRealTime
        Dim DigitalIn As Short '; Entradas digitales
        Dim DigitalOut As Short '; Salidas digitales
        '; Cuando hay una entrada digiral que suba o baje se activa este flag que
        '; sirve para generar el informe de cambio (Tarea resultados.PRG ).
        Dim Flag As Long

        ''' <summary>
        ''' Each array here is sized one past its constant: analog arrays get 5 slots, Modbus 33,
        ''' digital and flow 9.
        ''' </summary>
        Dim AnalogIn() As Single '; Lecturas analogicas
        Dim AnalogMin() As Single '; Minimos y maximos diarios
        Dim AnalogMax() As Single
        Dim AnalogName() As String '; Nombre de las entradas analogicas
        Dim AnalogUnit() As String '; Unidades de las entradas analogicas

        Dim MODBUSIn() As Single '; Valores de las entradas Modbus
        Dim MODBUSMin() As Single
        Dim MODBUSMax() As Single
        Dim MODBUSName() As String
        Dim MODBUSUnit() As String

        Dim DIG_CNT() As Single
        Dim DIG_FLOW() As Single
        Dim FlowMin() As Single
        Dim FlowMax() As Single
        Dim DIGName() As String '; Nombre de la tarea asociada a la entrada digital
        Dim FlowName() As String '; Nombre de la tarea asociada a los caudales.
        Dim FlowUnit() As String

        Dim AuxIn() As String '; Entradas Auxiliares Puede ser "", "Calrarel % disponible" o ""

        ''' <summary>
        ''' Math gets 5 slots, indices 0 to 4, from a literal rather than a constant.
        ''' </summary>
        Dim Math() As Single

        ''' <summary>
        ''' Reallocates every array without Preserve, so a second call clears the readings already
        ''' stored.
        ''' </summary>
        Sub Initialize()
            ReDim AnalogIn(MAX_ANALOG_NUM)
            ReDim AnalogMin(MAX_ANALOG_NUM)
            ReDim AnalogMax(MAX_ANALOG_NUM)
            ReDim AnalogName(MAX_ANALOG_NUM)
            ReDim AnalogUnit(MAX_ANALOG_NUM)
            ReDim MODBUSIn(MAX_MODBUS_NUM)
            ReDim MODBUSMin(MAX_MODBUS_NUM)
            ReDim MODBUSMax(MAX_MODBUS_NUM)
            ReDim MODBUSName(MAX_MODBUS_NUM)
            ReDim MODBUSUnit(MAX_MODBUS_NUM)
            ReDim DIG_CNT(MAX_DIGITAL_NUM)
            ReDim DIG_FLOW(MAX_DIGITAL_NUM)
            ReDim FlowMin(MAX_DIGITAL_NUM)
            ReDim FlowMax(MAX_DIGITAL_NUM)
            ReDim DIGName(MAX_DIGITAL_NUM)
            ReDim FlowName(MAX_DIGITAL_NUM)
            ReDim FlowUnit(MAX_DIGITAL_NUM)
            ReDim AuxIn(MAX_DIGITAL_NUM)
            ReDim Math(4)
        End Sub


    End Structure


    ''' <summary>
    ''' One description of the reading session in progress; there is a single CurrentCom, so only
    ''' one session is described at a time.
    ''' </summary>
    Structure TPCurrentCom
        Dim Estacion As String '; Nombre de la estacion remota
        Dim Modelo As String '; Nemos o Sumas
        Dim Servicio As String '; Raltefen o Hyperterminal
        Dim OnLine As Boolean '; Lectura en curso
        Dim LoadText As Boolean '; flag para actualizar el texto de la caja de entrada en Lectura Directa
    End Structure

    Structure TPHistor

        Dim RegTime As Date
        Dim Reason As Short
        Dim Chanel As Short
        Dim Data As Double

    End Structure

    ''' <summary>
    ''' Next slot AddSMSSent writes. Declared with Dim at module level it is private to this module;
    ''' it starts at 0 and wraps back to 0 after slot 50 has been used.
    ''' </summary>
    Dim SMSSentIndex As Short

    Private Enum ErrorCodes
        CODE_OK = 1
        CODE_NOT_REG = 2
        CODE_BUSY = 3
    End Enum


#Region "COM_CHANEL"
    Public Enum COM_CHANEL 'SPEC: Canal de comunicación
        GSM_CHANEL = 1
        LOCAL_CHANEL = 2
        TCPIP_CHANEL = 3
    End Enum

#End Region

    ''' <summary>
    ''' Numeric channel ids shared by SMS parsing, stored records and station configuration. The
    ''' same numbers are written as bare literals in the Select Case blocks of ChanelIdToName,
    ''' ChanelIdToUnit, ChanelIdToIndex and both ini-key functions, so renumbering a member means
    ''' changing those literals as well.
    ''' </summary>
    Public Enum ChanelId
        ''' <summary>
        ''' Ranges: analog 0-3, counters 4-11, flows 12-19, none 20, digital 21-28 and 97-104,
        ''' Modbus 29-60, F 61-76, O 77-84, AUX 85-92, MATH 93-96, one-wire 105-112.
        ''' </summary>
        CHANEL_AI0 = 0
        CHANEL_AI1 = 1
        CHANEL_AI2 = 2
        CHANEL_AI3 = 3
        CHANEL_CNT0 = 4
        CHANEL_CNT1 = 5
        CHANEL_CNT2 = 6
        CHANEL_CNT3 = 7
        CHANEL_CNT4 = 8
        CHANEL_CNT5 = 9
        CHANEL_CNT6 = 10
        CHANEL_CNT7 = 11
        CHANEL_FL0 = 12
        CHANEL_FL1 = 13
        CHANEL_FL2 = 14
        CHANEL_FL3 = 15
        CHANEL_FL4 = 16
        CHANEL_FL5 = 17
        CHANEL_FL6 = 18
        CHANEL_FL7 = 19
        ''' <summary>
        ''' 20 sits between the flows and the digital inputs; ChanelIdToIniKeyForGraph gives it
        ''' "NONE_GRAPH", while the name, unit and last-value lookups give "" for it.
        ''' </summary>
        CHANEL_NONE = 20

        CHANEL_D0 = 21
        CHANEL_D1 = 22
        CHANEL_D2 = 23
        CHANEL_D3 = 24
        CHANEL_D4 = 25
        CHANEL_D5 = 26
        CHANEL_D6 = 27
        CHANEL_D7 = 28

        CHANEL_MB0 = 29
        CHANEL_MB1 = 30
        CHANEL_MB2 = 31
        CHANEL_MB3 = 32
        CHANEL_MB4 = 33
        CHANEL_MB5 = 34
        CHANEL_MB6 = 35
        CHANEL_MB7 = 36
        CHANEL_MB8 = 37
        CHANEL_MB9 = 38
        CHANEL_MB10 = 39
        CHANEL_MB11 = 40
        CHANEL_MB12 = 41
        CHANEL_MB13 = 42
        CHANEL_MB14 = 43
        CHANEL_MB15 = 44
        CHANEL_MB16 = 45
        CHANEL_MB17 = 46
        CHANEL_MB18 = 47
        CHANEL_MB19 = 48
        CHANEL_MB20 = 49
        CHANEL_MB21 = 50
        CHANEL_MB22 = 51
        CHANEL_MB23 = 52
        CHANEL_MB24 = 53
        CHANEL_MB25 = 54
        CHANEL_MB26 = 55
        CHANEL_MB27 = 56
        CHANEL_MB28 = 57
        CHANEL_MB29 = 58
        CHANEL_MB30 = 59
        CHANEL_MB31 = 60

        ''' <summary>
        ''' The F and O ids 61 to 84 have no case in the name, unit, index or ini-key functions, so
        ''' those return "" or -1 for them.
        ''' </summary>
        CHANEL_F0 = 61
        CHANEL_F1 = 62
        CHANEL_F2 = 63
        CHANEL_F3 = 64
        CHANEL_F4 = 65
        CHANEL_F5 = 66
        CHANEL_F6 = 67
        CHANEL_F7 = 68
        CHANEL_F8 = 69
        CHANEL_F9 = 70
        CHANEL_F10 = 71
        CHANEL_F11 = 72
        CHANEL_F12 = 73
        CHANEL_F13 = 74
        CHANEL_F14 = 75
        CHANEL_F15 = 76

        CHANEL_O0 = 77
        CHANEL_O1 = 78
        CHANEL_O2 = 79
        CHANEL_O3 = 80
        CHANEL_O4 = 81
        CHANEL_O5 = 82
        CHANEL_O6 = 83
        CHANEL_O7 = 84

        CHANEL_AUX0 = 85
        CHANEL_AUX1 = 86
        CHANEL_AUX2 = 87
        CHANEL_AUX3 = 88
        CHANEL_AUX4 = 89
        CHANEL_AUX5 = 90
        CHANEL_AUX6 = 91
        CHANEL_AUX7 = 92

        CHANEL_MATH0 = 93
        CHANEL_MATH1 = 94
        CHANEL_MATH2 = 95
        CHANEL_MATH3 = 96

        ''' <summary>
        ''' D8-D15 follow MATH instead of D7, so the second bank of digital ids is not contiguous
        ''' with the first; ChannelGroupToChannelArray lists it as the DIGITAL2 group.
        ''' </summary>
        CHANEL_D8 = 97
        CHANEL_D9 = 98
        CHANEL_D10 = 99
        CHANEL_D11 = 100
        CHANEL_D12 = 101
        CHANEL_D13 = 102
        CHANEL_D14 = 103
        CHANEL_D15 = 104

        CHANEL_OW0 = 105
        CHANEL_OW1 = 106
        CHANEL_OW2 = 107
        CHANEL_OW3 = 108
        CHANEL_OW4 = 109
        CHANEL_OW5 = 110
        CHANEL_OW6 = 111
        CHANEL_OW7 = 112

        ''' <summary>
        ''' CHANEL_LAST equals OW7 and is the top of the 0 to 112 list ChannelGroupToChannelArray
        ''' builds for ALL_CHANNELS, 113 ids in all.
        ''' </summary>
        CHANEL_LAST = 112

        ''' <summary>
        ''' CHANEL_CALC16 closes the list of channels a report can offer, so it is the last channel.
        ''' The set-point and analog-event ids exist in no model of this version: they lie past
        ''' ALL_CHANNELS, where no channel loop reaches them.
        ''' </summary>
        CHANEL_CALC16 = CHANEL_LAST
        ''' <summary>
        ''' Only the ends of each range are named: 114 to 121 spans eight ids and 122 to 129 another
        ''' eight.
        ''' </summary>
        CHANEL_SET0 = 114
        CHANEL_SET7 = 121
        EVENT_AI0 = 122
        EVENT_AI7 = 129

    End Enum

    ''' <summary>
    ''' The channels decoded from an SMS, under the ids of ChanelId: digital inputs E0-E7,
    ''' analog inputs A0-A3, counter totals TOTAL0-TOTAL7 and flows FLOW0-FLOW7.
    ''' </summary>
    Public Enum Variable
        A0 = 0
        A1 = 1
        A2 = 2
        A3 = 3
        TOTAL0 = 4
        TOTAL1 = 5
        TOTAL2 = 6
        TOTAL3 = 7
        TOTAL4 = 8
        TOTAL5 = 9
        TOTAL6 = 10
        TOTAL7 = 11
        FLOW0 = 12
        FLOW1 = 13
        FLOW2 = 14
        FLOW3 = 15
        FLOW4 = 16
        FLOW5 = 17
        FLOW6 = 18
        FLOW7 = 19
        ''' <summary>
        ''' E0 starts at 21, not 20, so every member keeps the ChanelId number of the same channel;
        ''' 20 is CHANEL_NONE there.
        ''' </summary>
        E0 = 21
        E1 = 22
        E2 = 23
        E3 = 24
        E4 = 25
        E5 = 26
        E6 = 27
        E7 = 28
    End Enum

    Private Enum GsmStatusCode
        GsmInvalidPort = 0
        GsmNotPresent = 1
        GsmInit = 2
        GsmSIMNotPresent = 3
        GsmPINLocked = 4
        GsmPUKLocked = 5
        GsmSIMError = 6
        GsmNotRegistered = 7
        GsmReady = 8
    End Enum
    Public TextQ As New Queue(Of String)


    ''' <summary>
    ''' Text log that addToLog appends to; it starts as Nothing, which the first concatenation
    ''' treats as empty.
    ''' </summary>
    Public entradas_log As String
    ''' <summary>
    ''' Station table: only entries 0 to Num_Est - 1 are live and SearchNemos looks no further; the
    ''' array itself has MAX_NEMOS + 1 = 601 slots, so Num_Est must not exceed 601.
    ''' </summary>
    Public Nemos(MAX_NEMOS) As TPNemos
    Public Num_Est As Short

#Region "LECTURA DIRECTA"
    Public CurrentCom As TPCurrentCom
    Public RealTime As TPRealTime
#End Region

    ''' <summary>
    ''' Declared without bounds, so it is Nothing until some code ReDims it.
    ''' </summary>
    Public Historico() As TPHistor

    ''' <summary>
    ''' Values 0 to 8 double as indices into MotivoToString, in the same order, so inserting a
    ''' member before EVENT_MAX would shift every text after it.
    ''' </summary>
    Public Enum Motivo
        EVENT_TIME = 0
        EVENT_HI_ALARM = 1
        EVENT_LO_ALARM = 2
        EVENT_NORMAL = 3
        EVENT_PIO_CHANGE = 4
        EVENT_ACTV = 5
        EVENT_DO_CHANGE = 6
        EVENT_MIN = 7
        EVENT_MAX = 8
        ' Service on and off, after EVENT_MAX so that MotivoToString keeps its order, and past
        ' the #00 codes (0 to 27) so that no #00 alarm is taken for them.
        EVENT_SERVICE_ON = 28
        EVENT_SERVICE_OFF = 29
    End Enum

    Public nueva_alarma As Boolean = False
    Public nuevo_sms_info As Boolean = False
    Public Alarmas_estaciones_maps_actualizar As New Queue(Of String)

    ''' <summary>
    ''' One sent message, kept so that an acknowledgement carrying the same MsgId can be matched
    ''' back to its text by SearchSMSSent.
    ''' </summary>
    Structure TPSMSSent

        Dim Text As String
        Dim Phone As String
        Dim MsgId As Integer
    End Structure


    ''' <summary>
    ''' Ring of sent messages, slots 0 to 50; until a slot is first written it keeps MsgId 0 and
    ''' Text Nothing.
    ''' </summary>
    Public SMSSent(MAX_SMS_SENT) As TPSMSSent
    ''' <summary>
    ''' These are sequence codes, not durations: REPEAT_1M is 3, not 60 or 1.
    ''' </summary>
    Public Const REPEAT_5S As Short = 0
    Public Const REPEAT_10S As Short = 1
    Public Const REPEAT_30S As Short = 2
    Public Const REPEAT_1M As Short = 3
    Public Const REPEAT_5M As Short = 4
    Public Const REPEAT_10M As Short = 5

    ''' <summary>
    ''' Filled once, when the module's fields are initialized, so each entry keeps the text
    ''' Lang.Translate returned at that moment. Its nine entries line up with Motivo 0 to 8; a
    ''' reason code outside that range has no text here, and HistoricoToDataset indexes this array
    ''' directly with the stored reason.
    ''' </summary>
    Public MotivoToString() As String = {Lang.Translate("Tiempo"), Lang.Translate("Nivel alto"), Lang.Translate("Nivel bajo"),
                                         Lang.Translate("Nivel nominal"), Lang.Translate("Cambio estado ED"), Lang.Translate("Activacion"),
                                         Lang.Translate("Cambio estado SD"), Lang.Translate("Minimo diario"), Lang.Translate("Maximo diario")}
#Region "ReadControl"

#Region "Constants Canales"

    'GENERALES
    Public Const DEF_VIEW As Short = 0
    ''' <summary>
    ''' Channel-group codes, passed as GrupoCanalesSeleccionados to ChannelGroupToChannelArray and
    ''' HistoricoToDataset and as Tipo to ChanelIdToIndex, where they appear as bare numbers.
    ''' </summary>
    Public Const ANALOG As Short = 1
    Public Const C_AUX As Short = 2
    Public Const CAUDAL As Short = 3
    Public Const TOTAL As Short = 4 ';  comp.string = "Total"

    'FLOWMETER remote station chanel
    Public Const C_MATH As Short = 5
    Public Const MODBUS0 As Short = 6
    Public Const MODBUS1 As Short = 7
    Public Const MODBUS2 As Short = 8
    Public Const MODBUS3 As Short = 9

    'SPECIFIC
    Public Const DIGITAL1 As Short = 10
    Public Const DIGITAL2 As Short = 11
    ''' <summary>
    ''' EVENTOS, like DEF_VIEW, has no case of its own in ChannelGroupToChannelArray and falls to
    ''' its Case Else, which returns the station's DefView list.
    ''' </summary>
    Public Const EVENTOS As Short = 12
    Public Const ONE_WIRE As Short = 13

    ''' <summary>
    ''' 113 is one past CHANEL_LAST; as a group it makes ChannelGroupToChannelArray list every id
    ''' from 0 to 112.
    ''' </summary>
    Public Const ALL_CHANNELS As Short = 113
#End Region

    ''' <summary>
    ''' Adds each level of a backslash path as a child node whose key is its full path from "Root"
    ''' and whose text is the level name, so repeated calls reuse existing branches instead of
    ''' duplicating them. It needs a node keyed "Root" somewhere in the tree; without one no level
    ''' finds its parent and nothing is added.
    ''' </summary>
    Sub AddToTree(ByVal Path As String, ByVal tv As System.Windows.Forms.TreeView)
        'Esta función añade rama en el tree view a partir de un path en cadena de caracteres
        '    que tiene que tener el formato de carpeta:
        '       Ejemplo:  "Alcala de Henares\Museo"


        Dim FullPath As String = "Root"

        ' Empty segments from a leading, trailing or doubled backslash are skipped and leave
        ' FullPath unchanged, so "A\\B" builds the same branch as "A\B".
        For Each path_level As String In Path.Split("\")
            If path_level <> "" Then

                ' Find searches every level, which works because keys are full paths and so unique
                ' per branch. For "Alcala de Henares\Museo" the first pass adds key "Root\Alcala
                ' de Henares" under "Root", the second adds "Root\Alcala de Henares\Museo" under
                ' that node.
                If tv.Nodes.Find(FullPath, True).Length <> 0 And tv.Nodes.Find(FullPath & "\" & path_level, True).Length = 0 Then
                    tv.Nodes.Find(FullPath, True)(0).Nodes.Add(FullPath & "\" & path_level, path_level)
                End If
                ' FullPath advances even when the node already exists, so the next level is looked
                ' up beneath the existing branch.
                FullPath = FullPath & "\" & path_level
            End If
        Next
    End Sub

#End Region

    Public Const HOY As Short = 0
    Public Const AYER As Short = 1
    Public Const SEMANA As Short = 2
    Public Const MES As Short = 3
    Public Const PERIODO As Short = 4


    ''' <summary>
    ''' The result is "" when the station is not in Nemos. Only models accepted by ModelIs2G get a
    ''' ZREAD list; any other model gets ZINFO? whatever its MapView holds.
    ''' </summary>
    Public Function MakeZReadMsg(ByVal Estacion As String) As String
        'Construye el mensaje ZREAD con los canales elegidos de la estación, o ZINFO? si no hay ninguno
        Dim N As Integer
        Dim Msg As String
        Dim HayCanales As Boolean = False
        Msg = ""
        N = SearchNemos(Estacion)
        If N >= 0 Then
            ' TCR120_ALIAS is not among the models ModelIs2G accepts, so a TCR120 station gets
            ' ZINFO?.
            If ModelIs2G(Nemos(N).Model) Then
                Msg = "ZREAD="
                For i As Integer = 0 To MAX_SMS_CHANEL - 1
                    ' A negative slot is skipped rather than ending the scan, so a chosen id in
                    ' slot 19 is sent even if slot 0 is empty.
                    If Nemos(N).MapView(i) >= 0 Then
                        ' Str puts a leading space before a non-negative number and a space
                        ' follows each id, so MapView {0, 12, -1, ...} gives "ZREAD= 0  12 ", with
                        ' two spaces between ids and one trailing.
                        Msg = Msg & Str(Nemos(N).MapView(i)) & " "
                        HayCanales = True
                    End If
                Next
                If Not HayCanales Then
                    Msg = "ZINFO?"
                End If
            Else
                Msg = "ZINFO?"
            End If
        End If
        Return Msg
    End Function

    ''' <summary>
    ''' Picks a parser by the first three characters and returns one named field per call. The
    ''' Object result's type depends on the field asked for: a Date for "Fecha", a number for codes
    ''' and readings, a String for names and texts; an unknown header, or a field the parser has no
    ''' case for, gives "".
    ''' </summary>
    Function ParseSMS(ByRef SMSText As String, ByRef campo As String) As Object
        'Extrae un campo de un mensaje SMS según su cabecera
        Select Case Left(SMSText, 3)
            Case "#00"
                ParseSMS = ParseSMS_00(SMSText, campo)
            Case "#02"
                ' #02 and #03 share one field layout, as do #05 and #06; their parser tells the
                ' two headers apart only when "TextoAlarma" is asked for.
                ParseSMS = ParseSMS_01(SMSText, campo)
            Case "#03"
                ParseSMS = ParseSMS_01(SMSText, campo)
            Case "#05"
                ParseSMS = ParseSMS_05(SMSText, campo)
            Case "#06"
                ParseSMS = ParseSMS_05(SMSText, campo)
            Case "#08"
                ParseSMS = ParseSMS_08(SMSText, campo)
            Case "#FF"
                ParseSMS = ParseSMS_FF(SMSText, campo)
            Case Else
                ParseSMS = ""
        End Select
    End Function

    ''' <summary>
    ''' Reads #00 messages, whose fields are separated by semicolons and read with GetField2, field
    ''' 1 holding the header and timestamp. The result is set to "" first and any conversion error
    ''' jumps to L0, so a malformed field yields "" instead of an exception.
    ''' </summary>
    Function ParseSMS_00(ByRef SMSText As String, ByRef campo As String) As Object
        On Error GoTo L0
        Dim Estacion As String
        Dim Fecha As Date
        Dim Tipo_alarma As Double
        ParseSMS_00 = ""
        If Left(SMSText, 3) = "#00" Then
            Select Case campo
                Case "Fecha"
                    ' Characters 4-9 are the date as yymmdd and 10-15 the time as hhmmss, so
                    ' "#00120131235959" gives "31/01/2012 23:59:59". CDate reads that text under
                    ' the current culture, so the day-first order is taken as intended only where
                    ' the culture reads dates day first.
                    Fecha = CDate(FormatDate(Mid(SMSText, 4, 6)) & " " & FormatTime(Mid(SMSText, 10, 6)))
                    ParseSMS_00 = Fecha
                Case "Motivo"
                    ' The reason code is three hex digits at positions 5-7 of field 16; "012"
                    ' there gives 18, which the TextoAlarma case below turns into the AI0 alarm
                    ' name.
                    ParseSMS_00 = Val("&H" & Mid(GetField2(SMSText, 16), 5, 3))
                Case "Estacion"
                    ' Field 15 is the station name, the key SearchNemos later matches against
                    ' Nemos.
                    ParseSMS_00 = GetField2(SMSText, 15)
                Case "TextoAlarma"
                    Estacion = GetField2(SMSText, 15)
                    Tipo_alarma = Val("&H" & Mid(GetField2(SMSText, 16), 5, 3))
                    ' Codes come in pairs, alarm and then restore: 2/3 are D0, 4/5 are D1, up to
                    ' 16/17 for D7, and 18/19 to 24/25 are AI0 to AI3. Codes 0 and 27 give INFO
                    ' and 26 gives ACK. Any other code gives "".
                    Select Case Tipo_alarma
                        Case 2
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D0)
                        Case 3
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D0)
                        Case 4
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D1)
                        Case 5
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D1)
                        Case 6
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D2)
                        Case 7
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D2)
                        Case 8
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D3)
                        Case 9
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D3)
                        Case 10
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D4)
                        Case 11
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D4)
                        Case 12
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D5)
                        Case 13
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D5)
                        Case 14
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D6)
                        Case 15
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D6)
                        Case 16
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_D7)
                        Case 17
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_D7)
                        Case 18
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_AI0)
                        Case 19
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_AI0)
                        Case 20
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_AI1)
                        Case 21
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_AI1)
                        Case 22
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_AI2)
                        Case 23
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_AI2)
                        Case 24
                            ParseSMS_00 = ChanelIdToName(Estacion, ChanelId.CHANEL_AI3)
                        Case 25
                            ParseSMS_00 = Lang.Translate("Restaurado") & " " & ChanelIdToName(Estacion, ChanelId.CHANEL_AI3)
                        Case 0
                            ParseSMS_00 = Lang.Translate("INFO")
                        Case 26
                            ParseSMS_00 = Lang.Translate("ACK")
                        Case 27
                            ParseSMS_00 = Lang.Translate("INFO")
                    End Select
                Case "ED"
                    ' ED is two hex digits at positions 16-17 of the whole text, straight after
                    ' the timestamp, so it gives 0 to 255; Val returns 0 when they are not hex
                    ' digits instead of failing.
                    ParseSMS_00 = Val("&H" & Mid(SMSText, 16, 2))
                Case "TOTAL0"
                    ' Totals are hex text in fields 7 to 14. CLng throws on an empty or non-hex
                    ' field, and the handler then returns "" instead of a number.
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 7))
                Case "TOTAL1"
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 8))
                Case "TOTAL2"
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 9))
                Case "TOTAL3"
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 10))
                Case "TOTAL4"
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 11))
                Case "TOTAL5"
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 12))
                Case "TOTAL6"
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 13))
                Case "TOTAL7"
                    ParseSMS_00 = CLng("&H" & GetField2(SMSText, 14))
                Case "AN0"
                    ' Analog values in fields 2 to 5 are decimal text; Val returns 0 for an empty
                    ' or non-numeric field, so a missing value reads as 0, not as "".
                    ParseSMS_00 = Val(GetField2(SMSText, 2))
                Case "AN1"
                    ParseSMS_00 = Val(GetField2(SMSText, 3))
                Case "AN2"
                    ParseSMS_00 = Val(GetField2(SMSText, 4))
                Case "AN3"
                    ParseSMS_00 = Val(GetField2(SMSText, 5))
                Case "VBat"
                    ' For this header VBat is fixed at 0 without reading any field.
                    ParseSMS_00 = 0
                Case "GSM"
                    ' The GSM value is the two characters at positions 6-7 of field 6, read as
                    ' decimal.
                    ParseSMS_00 = Val(Mid(GetField2(SMSText, 6), 6, 2))
            End Select
        End If
L0:
    End Function

    ''' <summary>
    ''' Reads #02 and #03 messages, whose fields are comma-separated and read with GetField; field 1
    ''' holds the header and timestamp and readings start at field 3. As in ParseSMS_00, any error
    ''' jumps to L0 and the result stays "".
    ''' </summary>
    Function ParseSMS_01(ByRef SMSText As String, ByRef campo As String) As Object
        On Error GoTo L0
        Dim Fecha As Date
        Dim Cabecera As String
        ParseSMS_01 = ""
        ' The header is checked again here, so a direct call with any other header returns ""
        ' instead of reading fields in the wrong layout.
        Cabecera = Left(SMSText, 3)
        If Cabecera = "#02" Or Cabecera = "#03" Then
            Select Case campo
                Case "Fecha"
                    Fecha = CDate(FormatDate(Mid(SMSText, 4, 6)) & " " & FormatTime(Mid(SMSText, 10, 6)))
                    ParseSMS_01 = Fecha
                Case "Canal"
                    ParseSMS_01 = Val(GetField(SMSText, 25))
                Case "Motivo"
                    ParseSMS_01 = Val(GetField(SMSText, 26))
                Case "Estacion"
                    ParseSMS_01 = GetField(SMSText, 27)
                Case "TextoAlarma"
                    ' #02 carries its alarm text in field 28; #03 answers "INFO" whatever field 28
                    ' holds.
                    If Cabecera = "#02" Then
                        ParseSMS_01 = GetField(SMSText, 28)
                    Else
                        ParseSMS_01 = "INFO"
                    End If
                Case "TextoValor"
                    ParseSMS_01 = GetField(SMSText, 29)
                Case "ED"
                    ' ED here is two hex digits, 8 input bits at most; ParseSMS_05 reads four.
                    ParseSMS_01 = Val("&H" & Mid(SMSText, 16, 2))
                Case "FLOW0"
                    ' Layout: fields 3-10 are FLOW0-FLOW7, 11-18 CNT0-CNT7, 19-22 AN0-AN3, 23
                    ' VBat, 24 GSM, then 25-29 channel, reason, station, alarm text and value
                    ' text.
                    ParseSMS_01 = Val(GetField(SMSText, 3))
                Case "FLOW1"
                    ParseSMS_01 = Val(GetField(SMSText, 4))
                Case "FLOW2"
                    ParseSMS_01 = Val(GetField(SMSText, 5))
                Case "FLOW3"
                    ParseSMS_01 = Val(GetField(SMSText, 6))
                Case "FLOW4"
                    ParseSMS_01 = Val(GetField(SMSText, 7))
                Case "FLOW5"
                    ParseSMS_01 = Val(GetField(SMSText, 8))
                Case "FLOW6"
                    ParseSMS_01 = Val(GetField(SMSText, 9))
                Case "FLOW7"
                    ParseSMS_01 = Val(GetField(SMSText, 10))
                Case "CNT0"
                    ParseSMS_01 = Val(GetField(SMSText, 11))
                Case "CNT1"
                    ParseSMS_01 = Val(GetField(SMSText, 12))
                Case "CNT2"
                    ParseSMS_01 = Val(GetField(SMSText, 13))
                Case "CNT3"
                    ParseSMS_01 = Val(GetField(SMSText, 14))
                Case "CNT4"
                    ParseSMS_01 = Val(GetField(SMSText, 15))
                Case "CNT5"
                    ParseSMS_01 = Val(GetField(SMSText, 16))
                Case "CNT6"
                    ParseSMS_01 = Val(GetField(SMSText, 17))
                Case "CNT7"
                    ParseSMS_01 = Val(GetField(SMSText, 18))
                Case "AN0"
                    ParseSMS_01 = Val(GetField(SMSText, 19))
                Case "AN1"
                    ParseSMS_01 = Val(GetField(SMSText, 20))
                Case "AN2"
                    ParseSMS_01 = Val(GetField(SMSText, 21))
                Case "AN3"
                    ParseSMS_01 = Val(GetField(SMSText, 22))
                Case "VBat"
                    ' VBat arrives in hundredths, so "1250" gives 12.5.
                    ParseSMS_01 = Val(GetField(SMSText, 23)) / 100
                Case "GSM"
                    ParseSMS_01 = Val(GetField(SMSText, 24))
            End Select
        End If
L0:
    End Function

    ''' <summary>
    ''' Same comma layout as ParseSMS_01 for the #05 and #06 headers, except that fields 19 to 22
    ''' are answered as SND0-SND3 instead of AN0-AN3 and ED spans four hex digits; #05 carries alarm
    ''' text in field 28 and #06 answers INFO.
    ''' </summary>
    Function ParseSMS_05(ByRef SMSText As String, ByRef campo As String) As Object
        On Error GoTo L0
        Dim Fecha As Date
        Dim Cabecera As String
        ParseSMS_05 = ""
        Cabecera = Left(SMSText, 3)
        If Cabecera = "#05" Or Cabecera = "#06" Then
            Select Case campo
                Case "Fecha"
                    Fecha = CDate(FormatDate(Mid(SMSText, 4, 6)) & " " & FormatTime(Mid(SMSText, 10, 6)))
                    ParseSMS_05 = Fecha
                Case "Canal"
                    ParseSMS_05 = Val(GetField(SMSText, 25))
                Case "Motivo"
                    ParseSMS_05 = Val(GetField(SMSText, 26))
                Case "Estacion"
                    ParseSMS_05 = GetField(SMSText, 27)
                Case "TextoAlarma"
                    If Cabecera = "#05" Then
                        ParseSMS_05 = GetField(SMSText, 28)
                    Else
                        ParseSMS_05 = "INFO"
                    End If
                Case "TextoValor"
                    ParseSMS_05 = GetField(SMSText, 29)
                Case "ED"
                    ' Four hex digits at positions 16-19 give up to 16 input bits, against 8 in
                    ' the #02/#03 layout.
                    ParseSMS_05 = Val("&H" & Mid(SMSText, 16, 4))
                Case "FLOW0"
                    ParseSMS_05 = Val(GetField(SMSText, 3))
                Case "FLOW1"
                    ParseSMS_05 = Val(GetField(SMSText, 4))
                Case "FLOW2"
                    ParseSMS_05 = Val(GetField(SMSText, 5))
                Case "FLOW3"
                    ParseSMS_05 = Val(GetField(SMSText, 6))
                Case "FLOW4"
                    ParseSMS_05 = Val(GetField(SMSText, 7))
                Case "FLOW5"
                    ParseSMS_05 = Val(GetField(SMSText, 8))
                Case "FLOW6"
                    ParseSMS_05 = Val(GetField(SMSText, 9))
                Case "FLOW7"
                    ParseSMS_05 = Val(GetField(SMSText, 10))
                Case "CNT0"
                    ParseSMS_05 = Val(GetField(SMSText, 11))
                Case "CNT1"
                    ParseSMS_05 = Val(GetField(SMSText, 12))
                Case "CNT2"
                    ParseSMS_05 = Val(GetField(SMSText, 13))
                Case "CNT3"
                    ParseSMS_05 = Val(GetField(SMSText, 14))
                Case "CNT4"
                    ParseSMS_05 = Val(GetField(SMSText, 15))
                Case "CNT5"
                    ParseSMS_05 = Val(GetField(SMSText, 16))
                Case "CNT6"
                    ParseSMS_05 = Val(GetField(SMSText, 17))
                Case "CNT7"
                    ParseSMS_05 = Val(GetField(SMSText, 18))
                Case "SND0"
                    ParseSMS_05 = Val(GetField(SMSText, 19))
                Case "SND1"
                    ParseSMS_05 = Val(GetField(SMSText, 20))
                Case "SND2"
                    ParseSMS_05 = Val(GetField(SMSText, 21))
                Case "SND3"
                    ParseSMS_05 = Val(GetField(SMSText, 22))
                Case "VBat"
                    ' VBat is in hundredths here too: "1250" gives 12.5.
                    ParseSMS_05 = Val(GetField(SMSText, 23)) / 100
                Case "GSM"
                    ParseSMS_05 = Val(GetField(SMSText, 24))
            End Select
        End If
L0:
    End Function

    ''' <summary>
    ''' Reads #08 messages, where field 2 is the station and each field from 3 onward carries one
    ''' channel reading. Only "Texto" decodes the readings into lines; "Canal" and "Motivo" answer
    ''' -1 and "TextoAlarma" answers INFO.
    ''' </summary>
    Function ParseSMS_08(ByRef SMSText As String, ByRef campo As String) As Object
        On Error GoTo L0
        Dim Canal As Integer
        Dim Campo_texto As String
        Dim Estacion As String
        Dim Fecha As Date
        Dim Idx As Integer
        ParseSMS_08 = ""
        If Left(SMSText, 3) = "#08" Then
            ' The station is read before the Select so that the Texto loop can name and unit each
            ' channel for that station.
            Estacion = GetField(SMSText, 2)
            Select Case campo
                Case "Fecha"
                    Fecha = CDate(FormatDate(Mid(SMSText, 4, 6)) & " " & FormatTime(Mid(SMSText, 10, 6)))
                    ParseSMS_08 = Fecha
                Case "Canal"
                    ParseSMS_08 = -1
                Case "Motivo"
                    ParseSMS_08 = -1
                Case "Estacion"
                    ParseSMS_08 = Estacion
                Case "TextoAlarma"
                    ParseSMS_08 = "INFO"
                Case "Texto"
                    Idx = 0
                    ' The loop ends at the first empty field, so an empty field in the middle
                    ' hides every reading after it. Each field is two hex digits of channel id and
                    ' up to ten characters of value: "0C12.5" gives channel 12 and the line
                    ' "FLOW0=12.5" plus FL_Unit(0) and CRLF when no flow name is configured.
                    Do
                        Campo_texto = GetField(SMSText, 3 + Idx)
                        If Campo_texto = "" Then Exit Do
                        ' A prefix that is not hex makes Val return 0, so that reading is named as
                        ' channel 0.
                        Canal = CInt(Val("&H" & Left(Campo_texto, 2)))
                        ' The unit follows the value with no space between them. The result grows
                        ' line by line, so an error on a later field leaves the lines already
                        ' built as the return value.
                        ParseSMS_08 = ParseSMS_08 + ChanelIdToName(Estacion, Canal) + "=" + Mid(Campo_texto, 3, 10) + ChanelIdToUnit(Estacion, Canal) + vbCrLf
                        Idx = Idx + 1
                    Loop
            End Select
        End If
L0:
    End Function

    ''' <summary>
    ''' Reads #FF messages: comma fields 2 to 6 are channel, reason, station, alarm text and value
    ''' text, and no readings are decoded from this header.
    ''' </summary>
    Function ParseSMS_FF(ByRef SMSText As String, ByRef campo As String) As Object
        On Error GoTo L0
        Dim Fecha As Date
        ParseSMS_FF = ""
        If Left(SMSText, 3) = "#FF" Then
            Select Case campo
                Case "Fecha"
                    Fecha = CDate(FormatDate(Mid(SMSText, 4, 6)) & " " & FormatTime(Mid(SMSText, 10, 6)))
                    ParseSMS_FF = Fecha
                Case "Canal"
                    ParseSMS_FF = Val(GetField(SMSText, 2))
                Case "Motivo"
                    ParseSMS_FF = Val(GetField(SMSText, 3))
                Case "Estacion"
                    ParseSMS_FF = GetField(SMSText, 4)
                Case "TextoAlarma"
                    ParseSMS_FF = GetField(SMSText, 5)
                Case "TextoValor"
                    ParseSMS_FF = GetField(SMSText, 6)
            End Select
        End If
L0:
    End Function


    ''' <summary>
    ''' Builds a DataSet holding one table, "Historicos", from the values read for a station between
    ''' Inicio and Final. A station whose model is "Sumas" gets one summed column merged from the
    ''' stations named in its Sumas entries; any other station gets one column per channel and one
    ''' row per distinct timestamp. The station must be in Nemos: SearchNemos returns -1 otherwise,
    ''' and Nemos(-1) throws with no handler here.
    ''' </summary>
    Function HistoricoToDataset(ByRef Estacion As String, ByRef Inicio As Date, ByRef Final As Date, ByVal GrupoCanalesSeleccionados As Short, Optional ByVal Canal_unico As Boolean = False) As DataSet
        '3 Casos diferentes:

        '1 - Se carga todas las listas con los canales definidos (GrupoCanalesSeleccionados =0) en el parámetro
        '2 - Se carga solo el grupo definido en el parámetro
        '3 - Se carga solo el canal definido en el parámetro

        'HistoricoToDataset(Estacion, Inicio, Final, 0) caso 1
        'HistoricoToDataset(Estacion, Inicio, Final, tipo de grupo) caso 2
        'HistoricoToDataset(Estacion, Inicio, Final, a que canal corresponde y Canal_unico = true) caso 3

        Dim BaseDatos As bd.BaseDatos

        Dim Canales() As Integer
        Dim indice_max As Short
        Dim Canal_sumas As Short
        Dim indice, Total_rows As Integer
        Dim valor As Single
        Dim retorno_set As New DataSet
        Dim Tiempo_relativo As TimeSpan
        Dim Tiempo_relativo_segundos As Double
        Dim Estacion_suma As String
        Dim fecha As Date
        Dim nemo_index As Short
        Dim nuevo_motivo As Boolean

        Dim Motivo As String
        Dim canal_buscado As Short
        Dim Fila As Short
        Total_rows = 0
        Dim i As Integer

#Region "HistoricoToDataset Sumas"

        nemo_index = SearchNemos(Estacion)
        If Nemos(nemo_index).Model = "Sumas" Then

            indice = 0
            nuevo_motivo = False
            ' The Sumas table has three columns: time, reason text and the summed value as Single.
            retorno_set.Tables.Add("Historicos")
            retorno_set.Tables("Historicos").Columns.Add(Lang.Translate("Fecha/Hora"), Type.GetType("System.DateTime"))
            retorno_set.Tables("Historicos").Columns.Add(Lang.Translate("Motivo"), Type.GetType("System.String"))
            retorno_set.Tables("Historicos").Columns.Add(Lang.Translate("Sumas"), Type.GetType("System.Single"))
            ' BeginLoadData turns off notifications, index upkeep and constraints while rows are
            ' added; EndLoadData below turns them back on.
            retorno_set.Tables("Historicos").BeginLoadData()
            ' Each Sumas entry is a comma-separated record. Field 1 is the station, field 2 the
            ' channel and field 3 the sign. Only the first MAX_SUMAS entries are read.
            For i = 0 To MAX_SUMAS - 1
                ' Each entry restarts indice at 0, so its values are matched against the rows from
                ' the first row on.
                indice = 0
                Estacion_suma = GetField(Nemos(nemo_index).Sumas(i), 1)
                Canal_sumas = Val(GetField(Nemos(nemo_index).Sumas(i), 2))
                Motivo = GetField(Nemos(nemo_index).Sumas(i), 3)
                ' The first entry with no station ends the loop, and entries after it are never
                ' read.
                If Estacion_suma = "" Then Exit For
                ' Records come oldest first (PrimeroMasReciente sorts ascending), limited to the
                ' Inicio–Final window and to the single channel of this entry.
                If bd.abrir_historicos(BaseDatos, bd.LecturaEscritura.Lectura, Estacion_suma, bd.MetodoOrdenacionBD.PrimeroMasReciente, Inicio.ToString("dd/MM/yyyy"), Inicio.ToString("HH:mm:ss"), Final.ToString("dd/MM/yyyy"), Final.ToString("HH:mm:ss"), New Integer() {Canal_sumas}, "") Then

                    ' Only values whose Canal equals Canal_sumas are used; any other value passes
                    ' without touching the rows.
                    Do
                        ' Fila is 1 on every pass and set to 0 only when an output row older than
                        ' the value is skipped below; it is handed to bd.Forward_historicos as the
                        ' loop condition's argument.
                        Fila = 1

                        If Canal_sumas = bd.obtener_dato_BD(BaseDatos, "Canal") Then

                            fecha = CDate(bd.obtener_dato_BD(BaseDatos, "Fecha"))
                            ' The first entry lays down the timeline: each of its values adds a
                            ' row as is, and its sign field is not applied.
                            If i = 0 Then
                                retorno_set.Tables("Historicos").Rows.Add(fecha, MotivoToString(bd.obtener_dato_BD(BaseDatos, "Motivo")), bd.obtener_dato_BD(BaseDatos, "Dato"))
                                Total_rows = Total_rows + 1


                            ElseIf indice < Total_rows Then
                                ' Later entries only merge into rows that already exist, and only
                                ' while indice < Total_rows; a value past the last row is dropped.
                                ' The gap is taken as an absolute number of seconds, whichever
                                ' side is newer.
                                If retorno_set.Tables("Historicos").Rows(indice)(0) > fecha Then
                                    Tiempo_relativo = CDate(retorno_set.Tables("Historicos").Rows(indice)(0)) - fecha
                                Else
                                    Tiempo_relativo = fecha - CDate(retorno_set.Tables("Historicos").Rows(indice)(0))

                                End If
                                Tiempo_relativo_segundos = Tiempo_relativo.TotalSeconds
                                '// El intervalo entre datos es menor de 30 segundos
                                If Tiempo_relativo_segundos < 30 Then
                                    ' "+" adds and any other sign, an empty field included,
                                    ' subtracts. With rows 10:00:00 = 5.0 and 10:15:00 = 6.0, a
                                    ' "-" entry with values 10:00:10 = 1.0 and 10:15:20 = 2.0
                                    ' leaves 4.0 in both rows.
                                    If Motivo = "+" Then
                                        retorno_set.Tables("Historicos").Rows(indice)(2) = retorno_set.Tables("Historicos").Rows(indice)(2) + bd.obtener_dato_BD(BaseDatos, "Dato")
                                    Else
                                        retorno_set.Tables("Historicos").Rows(indice)(2) = retorno_set.Tables("Historicos").Rows(indice)(2) - bd.obtener_dato_BD(BaseDatos, "Dato")
                                    End If
                                    ' A matched row is used once: indice moves on, so the next
                                    ' value is compared with the next row.
                                    indice = indice + 1
                                Else   ' '; Intervalo mayor de 30 seg.
                                    ' When the gap is 30 seconds or more and the row is older, the
                                    ' row is skipped and Fila becomes 0; when the value is older
                                    ' it is dropped, since indice stays and Fila stays 1.
                                    If retorno_set.Tables("Historicos").Rows(indice)(0) < fecha Then '//dato recibido mas viejo
                                        indice = indice + 1
                                        Fila = 0

                                    End If
                                End If
                            End If
                        End If
                    Loop While bd.Forward_historicos(BaseDatos, Fila)
                End If
                ' Runs on every pass of the For loop, including when bd.abrir_historicos returned
                ' False.
                bd.cerrar_base_datos_historicos(BaseDatos)

            Next
            retorno_set.Tables("Historicos").EndLoadData()
        Else
#End Region 'HistoricoToDataset Sumas
#Region "Historio"

            ' In single-channel mode the channel id itself travels in GrupoCanalesSeleccionados
            ' and becomes a one-item list.
            If Canal_unico = False Then
                Canales = ChannelGroupToChannelArray(Estacion, GrupoCanalesSeleccionados)
            Else
                ReDim Canales(0)
                Canales(0) = GrupoCanalesSeleccionados
            End If
            ' When this condition is False no table is added and the DataSet comes back with no
            ' tables, so callers must check before reading Tables("Historicos").
            If Not Canales Is Nothing And bd.abrir_historicos(BaseDatos, bd.LecturaEscritura.Lectura, Estacion, bd.MetodoOrdenacionBD.PrimeroMasReciente,
               Inicio.ToString("dd/MM/yyyy"), Inicio.ToString("HH:mm:ss"),
               Final.ToString("dd/MM/yyyy"), Final.ToString("HH:mm:ss"), Canales, "") Then
                indice = 0
                nuevo_motivo = False
                retorno_set.Tables.Add("Historicos")
                retorno_set.Tables("Historicos").Columns.Add(Lang.Translate("Fecha/Hora"), Type.GetType("System.DateTime"))
                retorno_set.Tables("Historicos").Columns.Add(Lang.Translate("Motivo"), Type.GetType("System.String"))
                ' One Single column per listed channel, titled by ChanelIdToName. Column names in
                ' a DataTable must be unique, so two channels of the group with the same
                ' configured name make Columns.Add throw; an entry of -1 gets no column.
                For Each canal As Integer In Canales
                    If Not canal = -1 Then
                        retorno_set.Tables("Historicos").Columns.Add(ChanelIdToName(Estacion, canal), Type.GetType("System.Single"))

                    End If
                Next
                retorno_set.Tables("Historicos").BeginLoadData()
                ' Records are read oldest first, so records sharing a timestamp arrive next to
                ' each other and fill one row.
                Do
                    ' The body runs once before bd.fila_siguiente_historicos is first called.
                    fecha = CDate(bd.obtener_dato_BD(BaseDatos, "Fecha"))
                    Motivo = MotivoToString(bd.obtener_dato_BD(BaseDatos, "Motivo"))
                    canal_buscado = bd.obtener_dato_BD(BaseDatos, "Canal")
                    valor = bd.obtener_dato_BD(BaseDatos, "Dato")
                    indice_max = -1
                    If Canal_unico = False Then
                        ' For DEF_VIEW the position found in DefView is also the column position,
                        ' because ChannelGroupToChannelArray built Canales from the same DefView
                        ' slots in the same order.
                        If GrupoCanalesSeleccionados = DEF_VIEW Then
                            indice_max = Array.FindIndex(Nemos(nemo_index).DefView, Function(s) s = canal_buscado)
                        Else
                            ' A record whose channel is not in the requested group gives -1.
                            indice_max = Array.IndexOf(Canales, CInt(canal_buscado))
                        End If
                    Else
                        ' With a single channel there is only one value column, column 2.
                        indice_max = 0

                    End If


                    ' HasChanges is False only until the first row is added, so the first value
                    ' opens row 0 and every later value compares its time with the current row
                    ' indice.
                    If retorno_set.HasChanges Then
                        If retorno_set.Tables("Historicos").Rows(indice)(0) <> fecha Then
                            nuevo_motivo = True
                        End If
                    Else
                        retorno_set.Tables("Historicos").Rows.Add(fecha, Motivo)

                    End If
                    ' A new time appends a row and moves indice to it; a value with the same time
                    ' fills another column of the same row and its reason is not kept, as the
                    ' row's Motivo comes from its first value. Values 10:00 AI0=1.5, 10:00 AI1=2.0
                    ' and 10:05 AI0=1.7 in the ANALOG group give row 0 with 1.5 and 2.0, and row 1
                    ' with 1.7.
                    If nuevo_motivo = True Then
                        indice = indice + 1
                        retorno_set.Tables("Historicos").Rows.Add(fecha, Motivo)
                        nuevo_motivo = False
                    End If
                    ' The value passes through CStr and the Single column converts it back. In
                    ' this branch Total_rows counts values read, not rows.
                    retorno_set.Tables("Historicos").Rows(indice)(indice_max + 2) = CStr(valor)
                    Total_rows = Total_rows + 1
                Loop While bd.fila_siguiente_historicos(BaseDatos)
                '; si graba en la base de datos sin leer entonces hay
                '; un historico nuevo por grabar.
                '; Interesa ver los datos nuevos cuanto antes.

                retorno_set.Tables("Historicos").EndLoadData()
            End If
            ' Runs whether or not bd.abrir_historicos returned True.
            bd.cerrar_base_datos_historicos(BaseDatos)
#End Region 'Historio
        End If
        Return retorno_set
    End Function

    Public Sub addToLog(ByVal cadena As String)
        ' Appends a line such as "[31/01/12 23:59:59] text" plus CRLF; in this custom format "/"
        ' and ":" stand for the current culture's date and time separators.
        entradas_log = entradas_log & "[" & Now.ToString("dd/MM/yy HH:mm:ss") & "] " & cadena & vbCrLf

    End Sub

    '///////////////////////////////////////////////////////////////////////////////
    '// Name      : SearchNemos                                                   //
    '// Purpose   : search a Nemos in the array Nemos by name                    //
    '// Direction : Name  S Nemos station name to search                           //
    '// Return    :       I index if find or -1                                    //
    '///////////////////////////////////////////////////////////////////////////////

    Function SearchNemos(ByRef Name As String) As Short
        '; Busca una estación por el nombre (clave) de estación en el array de Estaciones
        Dim Idx As Short
        ' The scan does not stop at a match, so when names repeat the highest index is returned;
        ' -1 means not found, which includes every call made while Num_Est is 0.
        SearchNemos = -1
        For Idx = 0 To Num_Est - 1
            If Nemos(Idx).Name = Name Then
                SearchNemos = Idx
            End If
        Next Idx
    End Function

    Public Function ModelIs2G(ByVal Modelo As String) As Boolean
        'Devuelve true si el modelo que se pasa en el parámetro es un Nemos 2G
        Select Case Modelo
            ' TCR120_ALIAS is the one alias missing from this list, so that model counts as not
            ' 2G.
            Case NEMOS_ALIAS, TCR200_ALIAS, HERMES_LC2_ALIAS, HERMES_LC1_ALIAS, NEMOS_LQ_ALIAS : Return True
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' None of the GetModel functions has a Case Else, so a model text matching no alias returns 0,
    ''' the Integer default.
    ''' </summary>
    Public Function GetModelDigitalInputNum(ByVal Modelo As String) As Integer
        Select Case Modelo
            Case NEMOS_ALIAS : Return 8
            Case NEMOS_LQ_ALIAS : Return 4
            Case TCR200_ALIAS : Return 8
            ' HERMES_LC2 is the one model reported with more than eight digital inputs.
            Case HERMES_LC2_ALIAS : Return 9
            Case HERMES_LC1_ALIAS : Return 8
            Case TCR120_ALIAS : Return 8
        End Select
    End Function
    ''' <summary>
    ''' TCR120 reports no flow-meter inputs, and an unknown model also gives 0.
    ''' </summary>
    Public Function GetModelFlowMeterInputNum(ByVal Modelo As String) As Integer

        Select Case Modelo
            Case NEMOS_ALIAS : Return 8
            Case NEMOS_LQ_ALIAS : Return 2
            Case TCR200_ALIAS : Return 8
            Case HERMES_LC2_ALIAS : Return 8
            Case HERMES_LC1_ALIAS : Return 8
            Case TCR120_ALIAS : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Every known model reports four math channels, matching MATH0-MATH3; an unknown model gives
    ''' 0.
    ''' </summary>
    Public Function GetModelMathInputNum(ByVal Modelo As String) As Integer
        Select Case Modelo
            Case NEMOS_ALIAS : Return 4
            Case NEMOS_LQ_ALIAS : Return 4
            Case TCR200_ALIAS : Return 4
            Case HERMES_LC2_ALIAS : Return 4
            Case HERMES_LC1_ALIAS : Return 4
            Case TCR120_ALIAS : Return 4
        End Select


    End Function

    ''' <summary>
    ''' Only NEMOS, TCR200 and TCR120 report analog inputs, four each, matching AI0-AI3.
    ''' </summary>
    Public Function GetModelAnalogInputNum(ByVal Modelo As String) As Integer
        Select Case Modelo
            Case NEMOS_ALIAS : Return 4
            Case NEMOS_LQ_ALIAS : Return 0
            Case TCR200_ALIAS : Return 4
            Case HERMES_LC2_ALIAS : Return 0
            Case HERMES_LC1_ALIAS : Return 0
            Case TCR120_ALIAS : Return 4
        End Select
    End Function

    ''' <summary>
    ''' Only NEMOS reports auxiliary inputs, four of the eight AUX ids.
    ''' </summary>
    Public Function GetModelAuxInputNum(ByVal Modelo As String) As Integer
        Select Case Modelo
            Case NEMOS_ALIAS : Return 4
            Case NEMOS_LQ_ALIAS : Return 0
            Case TCR200_ALIAS : Return 0
            Case HERMES_LC2_ALIAS : Return 0
            Case HERMES_LC1_ALIAS : Return 0
            Case TCR120_ALIAS : Return 0

        End Select
    End Function
    ''' <summary>
    ''' Only TCR200 reports Modbus inputs, all 32 of the ids 29 to 60.
    ''' </summary>
    Public Function GetModelMODBUSInputNum(ByVal Modelo As String) As Integer
        Select Case Modelo
            Case NEMOS_ALIAS : Return 0
            Case NEMOS_LQ_ALIAS : Return 0
            Case TCR200_ALIAS : Return 32
            Case HERMES_LC2_ALIAS : Return 0
            Case HERMES_LC1_ALIAS : Return 0
            Case TCR120_ALIAS : Return 0
        End Select
    End Function
    ''' <summary>
    ''' Only the two HERMES models report one-wire inputs, four of the eight ids 105 to 112.
    ''' </summary>
    Public Function GetModelOWInputNum(ByVal Modelo As String) As Integer
        Select Case Modelo
            Case NEMOS_ALIAS : Return 0
            Case NEMOS_LQ_ALIAS : Return 0
            Case TCR200_ALIAS : Return 0
            Case HERMES_LC2_ALIAS : Return 4
            Case HERMES_LC1_ALIAS : Return 4
            Case TCR120_ALIAS : Return 0
        End Select
    End Function
    ''' <summary>
    ''' When the station is unknown or the configured name is empty, a fixed label such as "D3" or
    ''' "MODBUS12" is returned instead. Ids with no case (20, 61 to 84, and anything above 112) give
    ''' "". The station's arrays are indexed directly, so TPNemos.Initialize must have run for it.
    ''' </summary>
    Function ChanelIdToName(ByRef Estacion As String, ByRef Canal As Short) As String
        'Devuelve el nombre del canal (canal en formato Id), el nombre del canal se saca de los marcados por la configuración de la estación

        Dim N As Short
        N = SearchNemos(Estacion)
        Dim result As String = ""


        Select Case Canal
            Case 0
                If N >= 0 Then
                    ' A name slot that is Nothing compares equal to "" in VB, so a slot never
                    ' written also gets the fallback label.
                    result = Globales.Nemos(N).AI_Name(0)
                End If
                If result = "" Then result = "AI0"
            Case 1
                If N >= 0 Then
                    result = Globales.Nemos(N).AI_Name(1)
                End If
                If result = "" Then result = "AI1"
            Case 2
                If N >= 0 Then
                    result = Globales.Nemos(N).AI_Name(2)
                End If
                If result = "" Then result = "AI2"
            Case 3
                If N >= 0 Then
                    result = Globales.Nemos(N).AI_Name(3)
                End If
                If result = "" Then result = "AI3"
            Case 85
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(0)
                End If
                If result = "" Then result = "AUX0"
            Case 86
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(1)
                End If
                If result = "" Then result = "AUX1"
            Case 87
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(2)
                End If
                If result = "" Then result = "AUX2"
            Case 88
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(3)
                End If
                If result = "" Then result = "AUX3"
            Case 89
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(4)
                End If
                If result = "" Then result = "AUX4"
            Case 90
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(5)
                End If
                If result = "" Then result = "AUX5"
            Case 91
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(6)
                End If
                If result = "" Then result = "AUX6"
            Case 92
                If N >= 0 Then
                    result = Globales.Nemos(N).AUX_Name(7)
                End If
                If result = "" Then result = "AUX7"
            Case 21
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(0)
                End If
                If result = "" Then result = "D0"
            Case 22
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(1)

                End If
                If result = "" Then result = "D1"
            Case 23
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(2)
                End If
                If result = "" Then result = "D2"
            Case 24
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(3)
                End If
                If result = "" Then result = "D3"
            Case 25
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(4)
                End If
                If result = "" Then result = "D4"
            Case 26
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(5)
                End If
                If result = "" Then result = "D5"
            Case 27
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(6)
                End If

                If result = "" Then result = "D6"
            Case 28
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(7)

                End If

                If result = "" Then result = "D7"

            ' D8 to D15 read DI_Name indices 8 to 15, the upper half of its 17 slots.
            Case 97
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(8)
                End If

                If result = "" Then result = "D8"
            Case 98
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(9)
                End If

                If result = "" Then result = "D9"
            Case 99
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(10)
                End If

                If result = "" Then result = "D10"
            Case 100
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(11)
                End If

                If result = "" Then result = "D11"
            Case 101
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(12)
                End If

                If result = "" Then result = "D12"
            Case 102
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(13)
                End If

                If result = "" Then result = "D13"
            Case 103
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(14)
                End If

                If result = "" Then result = "D14"
            Case 104
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(15)
                End If

                If result = "" Then result = "D15"
            ' Counters reuse the digital input names: CNT0 shows DI_Name(0), the same text as D0,
            ' and only the fallback label differs.
            Case 4
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(0)
                End If

                If result = "" Then result = "CNT0"
            Case 5
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(1)
                End If

                If result = "" Then result = "CNT1"
            Case 6
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(2)
                End If

                If result = "" Then result = "CNT2"
            Case 7
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(3)

                End If

                If result = "" Then result = "CNT3"
            Case 8
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(4)
                End If

                If result = "" Then result = "CNT4"
            Case 9
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(5)
                End If

                If result = "" Then result = "CNT5"
            Case 10
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(6)
                End If

                If result = "" Then result = "CNT6"
            Case 11
                If N >= 0 Then
                    result = Globales.Nemos(N).DI_Name(7)
                End If

                If result = "" Then result = "CNT7"
            Case 12
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(0)
                End If

                If result = "" Then result = "FLOW0"
            Case 13
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(1)
                End If

                If result = "" Then result = "FLOW1"
            Case 14
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(2)
                End If

                If result = "" Then result = "FLOW2"
            Case 15
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(3)

                End If

                If result = "" Then result = "FLOW3"
            Case 16
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(4)
                End If
                If result = "" Then result = "FLOW4"
            Case 17
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(5)
                End If

                If result = "" Then result = "FLOW5"
            Case 18
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(6)
                End If

                If result = "" Then result = "FLOW6"
            Case 19
                If N >= 0 Then
                    result = Globales.Nemos(N).FL_Name(7)
                End If

                If result = "" Then result = "FLOW7"
            ' Modbus id 29 + n reads MB_Name(n); id 30 with no name configured gives "MODBUS1".
            Case 29
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(0)
                End If

                If result = "" Then result = "MODBUS0"
            Case 30
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(1)
                End If
                If result = "" Then result = "MODBUS1"
            Case 31
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(2)
                End If
                If result = "" Then result = "MODBUS2"
            Case 32
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(3)
                End If

                If result = "" Then result = "MODBUS3"
            Case 33
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(4)
                End If

                If result = "" Then result = "MODBUS4"
            Case 34
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(5)
                End If

                If result = "" Then result = "MODBUS5"
            Case 35
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(6)
                End If

                If result = "" Then result = "MODBUS6"
            Case 36
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(7)
                End If

                If result = "" Then result = "MODBUS7"
            Case 37
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(8)
                End If

                If result = "" Then result = "MODBUS8"
            Case 38
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(9)
                End If

                If result = "" Then result = "MODBUS9"
            Case 39
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(10)
                End If

                If result = "" Then result = "MODBUS10"
            Case 40
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(11)
                End If

                If result = "" Then result = "MODBUS11"
            Case 41
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(12)
                End If

                If result = "" Then result = "MODBUS12"
            Case 42
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(13)
                End If

                If result = "" Then result = "MODBUS13"
            Case 43
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(14)
                End If

                If result = "" Then result = "MODBUS14"
            Case 44
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(15)
                End If

                If result = "" Then result = "MODBUS15"
            Case 45
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(16)
                End If

                If result = "" Then result = "MODBUS16"
            Case 46
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(17)
                End If

                If result = "" Then result = "MODBUS17"
            Case 47
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(18)
                End If

                If result = "" Then result = "MODBUS18"
            Case 48
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(19)
                End If

                If result = "" Then result = "MODBUS19"
            Case 49
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(20)
                End If

                If result = "" Then result = "MODBUS20"
            Case 50
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(21)
                End If

                If result = "" Then result = "MODBUS21"
            Case 51
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(22)
                End If

                If result = "" Then result = "MODBUS22"
            Case 52
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(23)
                End If

                If result = "" Then result = "MODBUS23"
            Case 53
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(24)
                End If

                If result = "" Then result = "MODBUS24"
            Case 54
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(25)
                End If

                If result = "" Then result = "MODBUS25"
            Case 55
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(26)
                End If

                If result = "" Then result = "MODBUS26"
            Case 56
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(27)
                End If

                If result = "" Then result = "MODBUS27"
            Case 57
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(28)
                End If

                If result = "" Then result = "MODBUS28"
            Case 58
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(29)
                End If

                If result = "" Then result = "MODBUS29"
            Case 59
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(30)
                End If

                If result = "" Then result = "MODBUS30"
            Case 60
                If N >= 0 Then
                    result = Globales.Nemos(N).MB_Name(31)
                End If

                If result = "" Then result = "MODBUS31"
            Case 93
                If N >= 0 Then
                    result = Globales.Nemos(N).MATH_Name(0)
                End If

                If result = "" Then result = "MATH0"
            Case 94
                If N >= 0 Then
                    result = Globales.Nemos(N).MATH_Name(1)
                End If

                If result = "" Then result = "MATH1"
            Case 95
                If N >= 0 Then
                    result = Globales.Nemos(N).MATH_Name(2)
                End If

                If result = "" Then result = "MATH2"
            Case 96
                If N >= 0 Then
                    result = Globales.Nemos(N).MATH_Name(3)
                End If

                If result = "" Then result = "MATH3"
            ' The one-wire fallback labels say PROBE, not OW.
            Case 105
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(0)
                End If

                If result = "" Then result = "PROBE0"
            Case 106
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(1)
                End If

                If result = "" Then result = "PROBE1"
            Case 107
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(2)
                End If

                If result = "" Then result = "PROBE2"
            Case 108
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(3)
                End If

                If result = "" Then result = "PROBE3"
            Case 109
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(4)
                End If

                If result = "" Then result = "PROBE4"
            Case 110
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(5)
                End If

                If result = "" Then result = "PROBE5"
            Case 111
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(6)
                End If

                If result = "" Then result = "PROBE6"
            Case 112
                If N >= 0 Then
                    result = Globales.Nemos(N).ONEW_Name(7)
                End If

                If result = "" Then result = "PROBE7"
        End Select

        ChanelIdToName = result


    End Function

    ''' <summary>
    ''' The key depends only on the channel id, not on any station. Id 20 gets "NONE_GRAPH" and any
    ''' id with no case, such as 61 to 84 or above 112, gets "".
    ''' </summary>
    Public Function ChanelIdToIniKeyForGraph(ByRef Canal As Short) As String
        Dim result As String = ""
        Select Case Canal

            Case 0
                result = "AI_GRAPH0"
            Case 1
                result = "AI_GRAPH1"
            Case 2
                result = "AI_GRAPH2"
            Case 3
                result = "AI_GRAPH3"
            Case 85
                result = "AUX_GRAPH0"
            Case 86
                result = "AUX_GRAPH1"
            Case 87
                result = "AUX_GRAPH2"
            Case 88
                result = "AUX_GRAPH3"
            Case 89
                result = "AUX_GRAPH4"
            Case 90
                result = "AUX_GRAPH5"
            Case 91
                result = "AUX_GRAPH6"
            Case 92
                result = "AUX_GRAPH7"
            Case 21
                result = "DI_GRAPH0"
            Case 22
                result = "DI_GRAPH1"
            Case 23
                result = "DI_GRAPH2"
            Case 24
                result = "DI_GRAPH3"
            Case 25
                result = "DI_GRAPH4"
            Case 26
                result = "DI_GRAPH5"
            Case 27
                result = "DI_GRAPH6"
            Case 28
                result = "DI_GRAPH7"
            Case 97
                result = "DI_GRAPH8"

            Case 98
                result = "DI_GRAPH9"
            Case 99
                result = "DI_GRAPH10"
            Case 100
                result = "DI_GRAPH11"
            Case 101
                result = "DI_GRAPH12"
            Case 102
                result = "DI_GRAPH13"
            Case 103
                result = "DI_GRAPH14"
            Case 104
                result = "DI_GRAPH15"
            Case 4
                result = "CNT_GRAPH0"

            Case 5
                result = "CNT_GRAPH1"
            Case 6
                result = "CNT_GRAPH2"
            Case 7
                result = "CNT_GRAPH3"
            Case 8
                result = "CNT_GRAPH4"
            Case 9
                result = "CNT_GRAPH5"

            Case 10
                result = "CNT_GRAPH6"

            Case 11
                result = "CNT_GRAPH7"
            Case 12
                result = "FL_GRAPH0"

            Case 13
                result = "FL_GRAPH1"
            Case 14
                result = "FL_GRAPH2"
            Case 15
                result = "FL_GRAPH3"
            Case 16
                result = "FL_GRAPH4"

            Case 17
                result = "FL_GRAPH5"

            Case 18
                result = "FL_GRAPH6"
            Case 19

                result = "FL_GRAPH7"
            Case 20

                result = "NONE_GRAPH"

            Case 29
                result = "MB_GRAPH0"
            Case 30
                result = "MB_GRAPH1"
            Case 31
                result = "MB_GRAPH2"
            Case 32
                result = "MB_GRAPH3"
            Case 33
                result = "MB_GRAPH4"
            Case 34
                result = "MB_GRAPH5"
            Case 35
                result = "MB_GRAPH6"
            Case 36
                result = "MB_GRAPH7"
            Case 37
                result = "MB_GRAPH8"
            Case 38
                result = "MB_GRAPH9"
            Case 39
                result = "MB_GRAPH10"
            Case 40
                result = "MB_GRAPH11"
            Case 41
                result = "MB_GRAPH12"
            Case 42
                result = "MB_GRAPH13"
            Case 43
                result = "MB_GRAPH14"
            Case 44
                result = "MB_GRAPH15"
            Case 45
                result = "MB_GRAPH16"
            Case 46
                result = "MB_GRAPH17"
            Case 47
                result = "MB_GRAPH18"
            Case 48
                result = "MB_GRAPH19"
            Case 49
                result = "MB_GRAPH20"
            Case 50
                result = "MB_GRAPH21"
            Case 51
                result = "MB_GRAPH22"
            Case 52
                result = "MB_GRAPH23"
            Case 53
                result = "MB_GRAPH24"
            Case 54
                result = "MB_GRAPH25"
            Case 55
                result = "MB_GRAPH26"
            Case 56
                result = "MB_GRAPH27"
            Case 57
                result = "MB_GRAPH28"
            Case 58
                result = "MB_GRAPH29"
            Case 59
                result = "MB_GRAPH30"
            Case 60
                result = "MB_GRAPH31"
            Case 93
                result = "MATH_GRAPH0"
            Case 94
                result = "MATH_GRAPH1"
            Case 95
                result = "MATH_GRAPH2"
            Case 96
                result = "MATH_GRAPH3"
            Case 105
                result = "ONEW_GRAPH0"
            Case 106
                result = "ONEW_GRAPH1"
            Case 107
                result = "ONEW_GRAPH2"
            Case 108
                result = "ONEW_GRAPH3"
            Case 109
                result = "ONEW_GRAPH4"
            Case 110
                result = "ONEW_GRAPH5"
            Case 111
                result = "ONEW_GRAPH6"
            Case 112
                result = "ONEW_GRAPH7"
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Every digital id, 21-28 and 97-104, maps to the one key "LAST_DIG_IN_VAL", so all digital
    ''' inputs share a single stored entry; id 20 and ids with no case give "".
    ''' </summary>
    Public Function ChanelIdToIniKeyForLastVal(ByRef Canal As Short) As String
        Dim result As String = ""
        Select Case Canal
            Case 0
                result = "LAST_ANALOG_IN_VAL_0"
            Case 1
                result = "LAST_ANALOG_IN_VAL_1"
            Case 2
                result = "LAST_ANALOG_IN_VAL_2"
            Case 3
                result = "LAST_ANALOG_IN_VAL_3"
            Case 85
                result = "LAST_AUX_IN_VAL_0"
            Case 86
                result = "LAST_AUX_IN_VAL_1"
            Case 87
                result = "LAST_AUX_IN_VAL_2"
            Case 88
                result = "LAST_AUX_IN_VAL_3"
            Case 89
                result = "LAST_AUX_IN_VAL_4"
            Case 90
                result = "LAST_AUX_IN_VAL_5"
            Case 91
                result = "LAST_AUX_IN_VAL_6"
            Case 92
                result = "LAST_AUX_IN_VAL_7"
            Case 21
                result = "LAST_DIG_IN_VAL"
            Case 22
                result = "LAST_DIG_IN_VAL"
            Case 23
                result = "LAST_DIG_IN_VAL"
            Case 24
                result = "LAST_DIG_IN_VAL"
            Case 25
                result = "LAST_DIG_IN_VAL"
            Case 26
                result = "LAST_DIG_IN_VAL"
            Case 27
                result = "LAST_DIG_IN_VAL"
            Case 28
                result = "LAST_DIG_IN_VAL"
            Case 97
                result = "LAST_DIG_IN_VAL"

            Case 98
                result = "LAST_DIG_IN_VAL"
            Case 99
                result = "LAST_DIG_IN_VAL"
            Case 100
                result = "LAST_DIG_IN_VAL"
            Case 101
                result = "LAST_DIG_IN_VAL"
            Case 102
                result = "LAST_DIG_IN_VAL"
            Case 103
                result = "LAST_DIG_IN_VAL"
            Case 104
                result = "LAST_DIG_IN_VAL"
            Case 4
                result = "LAST_CNT_VAL_0"
            Case 5
                result = "LAST_CNT_VAL_1"
            Case 6
                result = "LAST_CNT_VAL_2"
            Case 7
                result = "LAST_CNT_VAL_3"
            Case 8
                result = "LAST_CNT_VAL_4"
            Case 9
                result = "LAST_CNT_VAL_5"
            Case 10
                result = "LAST_CNT_VAL_6"
            Case 11
                result = "LAST_CNT_VAL_7"
            Case 12
                result = "LAST_FLOW_VAL_0"
            Case 13
                result = "LAST_FLOW_VAL_1"
            Case 14
                result = "LAST_FLOW_VAL_2"
            Case 15
                result = "LAST_FLOW_VAL_3"
            Case 16
                result = "LAST_FLOW_VAL_4"
            Case 17
                result = "LAST_FLOW_VAL_5"
            Case 18
                result = "LAST_FLOW_VAL_6"
            Case 19
                result = "LAST_FLOW_VAL_7"
            Case 20
                result = ""

            Case 29
                result = "LAST_MB_VAL_0"
            Case 30
                result = "LAST_MB_VAL_1"
            Case 31
                result = "LAST_MB_VAL_2"
            Case 32
                result = "LAST_MB_VAL_3"
            Case 33
                result = "LAST_MB_VAL_4"
            Case 34
                result = "LAST_MB_VAL_5"
            Case 35
                result = "LAST_MB_VAL_6"
            Case 36
                result = "LAST_MB_VAL_7"
            Case 37
                result = "LAST_MB_VAL_8"
            Case 38
                result = "LAST_MB_VAL_9"
            Case 39
                result = "LAST_MB_VAL_10"
            Case 40
                result = "LAST_MB_VAL_11"
            Case 41
                result = "LAST_MB_VAL_12"
            Case 42
                result = "LAST_MB_VAL_13"
            Case 43
                result = "LAST_MB_VAL_14"
            Case 44
                result = "LAST_MB_VAL_15"
            Case 45
                result = "LAST_MB_VAL_16"
            Case 46
                result = "LAST_MB_VAL_17"
            Case 47
                result = "LAST_MB_VAL_18"
            Case 48
                result = "LAST_MB_VAL_19"
            Case 49
                result = "LAST_MB_VAL_20"
            Case 50
                result = "LAST_MB_VAL_21"
            Case 51
                result = "LAST_MB_VAL_22"
            Case 52
                result = "LAST_MB_VAL_23"
            Case 53
                result = "LAST_MB_VAL_24"
            Case 54
                result = "LAST_MB_VAL_25"
            Case 55
                result = "LAST_MB_VAL_26"
            Case 56
                result = "LAST_MB_VAL_27"
            Case 57
                result = "LAST_MB_VAL_28"
            Case 58
                result = "LAST_MB_VAL_29"
            Case 59
                result = "LAST_MB_VAL_30"
            Case 60
                result = "LAST_MB_VAL_31"
            Case 93
                result = "LAST_MATH_VAL_0"
            Case 94
                result = "LAST_MATH_VAL_1"
            Case 95
                result = "LAST_MATH_VAL_2"
            Case 96
                result = "LAST_MATH_VAL_3"
            Case 105
                result = "LAST_ONEW_VAL_0"
            Case 106
                result = "LAST_ONEW_VAL_1"
            Case 107
                result = "LAST_ONEW_VAL_2"
            Case 108
                result = "LAST_ONEW_VAL_3"
            Case 109
                result = "LAST_ONEW_VAL_4"
            Case 110
                result = "LAST_ONEW_VAL_5"
            Case 111
                result = "LAST_ONEW_VAL_6"
            Case 112
                result = "LAST_ONEW_VAL_7"
        End Select
        Return result
    End Function




    ''' <summary>
    ''' There is no fallback here: digital ids, counters, id 20 and unknown ids have no case, and an
    ''' unknown station gives "" for every id. ParseSMS_08 appends this text straight after the
    ''' value.
    ''' </summary>
    Function ChanelIdToUnit(ByRef Estacion As String, ByRef Canal As Short) As String
        ' Devuelve la unidad de injeniería asociada al canal (Canal en formato Id)
        Dim N As Short
        N = SearchNemos(Estacion)
        Dim result As String = ""

        If N >= 0 Then
            Select Case Canal
                Case 0
                    result = Globales.Nemos(N).AI_Unit(0)
                Case 1
                    result = Globales.Nemos(N).AI_Unit(1)
                Case 2
                    result = Globales.Nemos(N).AI_Unit(2)
                Case 3
                    result = Globales.Nemos(N).AI_Unit(3)
                Case 85
                    result = Globales.Nemos(N).AUX_Unit(0)
                Case 86
                    result = Globales.Nemos(N).AUX_Unit(1)
                Case 87
                    result = Globales.Nemos(N).AUX_Unit(2)
                Case 88
                    result = Globales.Nemos(N).AUX_Unit(3)
                Case 89
                    result = Globales.Nemos(N).AUX_Unit(4)
                Case 90
                    result = Globales.Nemos(N).AUX_Unit(5)
                Case 91
                    result = Globales.Nemos(N).AUX_Unit(6)
                Case 92
                    result = Globales.Nemos(N).AUX_Unit(7)
                Case 12
                    result = Globales.Nemos(N).FL_Unit(0)
                Case 13
                    result = Globales.Nemos(N).FL_Unit(1)
                Case 14
                    result = Globales.Nemos(N).FL_Unit(2)
                Case 15
                    result = Globales.Nemos(N).FL_Unit(3)
                Case 16
                    result = Globales.Nemos(N).FL_Unit(4)
                Case 17
                    result = Globales.Nemos(N).FL_Unit(5)
                Case 18
                    result = Globales.Nemos(N).FL_Unit(6)
                Case 19
                    result = Globales.Nemos(N).FL_Unit(7)
                Case 29
                    result = Globales.Nemos(N).MB_Unit(0)
                Case 30
                    result = Globales.Nemos(N).MB_Unit(1)
                Case 31
                    result = Globales.Nemos(N).MB_Unit(2)
                Case 32
                    result = Globales.Nemos(N).MB_Unit(3)
                Case 33
                    result = Globales.Nemos(N).MB_Unit(4)
                Case 34
                    result = Globales.Nemos(N).MB_Unit(5)
                Case 35
                    result = Globales.Nemos(N).MB_Unit(6)
                Case 36
                    result = Globales.Nemos(N).MB_Unit(7)
                Case 37
                    result = Globales.Nemos(N).MB_Unit(8)
                Case 38
                    result = Globales.Nemos(N).MB_Unit(9)
                Case 39
                    result = Globales.Nemos(N).MB_Unit(10)
                Case 40
                    result = Globales.Nemos(N).MB_Unit(11)
                Case 41
                    result = Globales.Nemos(N).MB_Unit(12)
                Case 42
                    result = Globales.Nemos(N).MB_Unit(13)
                Case 43
                    result = Globales.Nemos(N).MB_Unit(14)
                Case 44
                    result = Globales.Nemos(N).MB_Unit(15)
                Case 45
                    result = Globales.Nemos(N).MB_Unit(16)
                Case 46
                    result = Globales.Nemos(N).MB_Unit(17)
                Case 47
                    result = Globales.Nemos(N).MB_Unit(18)
                Case 48
                    result = Globales.Nemos(N).MB_Unit(19)
                Case 49
                    result = Globales.Nemos(N).MB_Unit(20)
                Case 50
                    result = Globales.Nemos(N).MB_Unit(21)
                Case 51
                    result = Globales.Nemos(N).MB_Unit(22)
                Case 52
                    result = Globales.Nemos(N).MB_Unit(23)
                Case 53
                    result = Globales.Nemos(N).MB_Unit(24)
                Case 54
                    result = Globales.Nemos(N).MB_Unit(25)
                Case 55
                    result = Globales.Nemos(N).MB_Unit(26)
                Case 56
                    result = Globales.Nemos(N).MB_Unit(27)
                Case 57
                    result = Globales.Nemos(N).MB_Unit(28)
                Case 58
                    result = Globales.Nemos(N).MB_Unit(29)
                Case 59
                    result = Globales.Nemos(N).MB_Unit(30)
                Case 60
                    result = Globales.Nemos(N).MB_Unit(31)
                Case 93
                    result = Globales.Nemos(N).MATH_Unit(0)
                Case 94
                    result = Globales.Nemos(N).MATH_Unit(1)
                Case 95
                    result = Globales.Nemos(N).MATH_Unit(2)
                Case 96
                    result = Globales.Nemos(N).MATH_Unit(3)
                Case 105
                    result = Globales.Nemos(N).ONEW_Unit(0)
                Case 106
                    result = Globales.Nemos(N).ONEW_Unit(1)
                Case 107
                    result = Globales.Nemos(N).ONEW_Unit(2)
                Case 108
                    result = Globales.Nemos(N).ONEW_Unit(3)
                Case 109
                    result = Globales.Nemos(N).ONEW_Unit(4)
                Case 110
                    result = Globales.Nemos(N).ONEW_Unit(5)
                Case 111
                    result = Globales.Nemos(N).ONEW_Unit(6)
                Case 112
                    result = Globales.Nemos(N).ONEW_Unit(7)
            End Select
        End If
        Return result
    End Function
    ''' <summary>
    ''' Gives a channel's position within a group, 0 to 7 (0 to 3 for ANALOG and C_MATH), or -1 when
    ''' the id is not in that group or the group has no case (DEF_VIEW, EVENTOS, ALL_CHANNELS). Tipo
    ''' takes the group constant values as bare numbers: Tipo 7, MODBUS1, with Canal 40 gives 3, as
    ''' MODBUS1 covers 37 to 44.
    ''' </summary>
    Function ChanelIdToIndex(ByRef Tipo As Short, ByRef Canal As Short) As Short
        ' Convierte el Canal en formato Id a su índice en la pantalla 
        'devuelve la posicion correspondiente en el array del objeto pasado en Tipo.
        Dim result As String = -1
        Select Case Tipo
            Case 1
                Select Case Canal
                    Case 0
                        result = 0
                    Case 1
                        result = 1
                    Case 2
                        result = 2
                    Case 3
                        result = 3
                End Select
            Case 2
                Select Case Canal
                    Case 85
                        result = 0
                    Case 86
                        result = 1
                    Case 87
                        result = 2
                    Case 88
                        result = 3
                    Case 89
                        result = 4
                    Case 90
                        result = 5
                    Case 91
                        result = 6
                    Case 92
                        result = 7
                End Select
            Case 3
                Select Case Canal
                    Case 12
                        result = 0
                    Case 13
                        result = 1
                    Case 14
                        result = 2
                    Case 15
                        result = 3
                    Case 16
                        result = 4
                    Case 17
                        result = 5
                    Case 18
                        result = 6
                    Case 19
                        result = 7
                End Select
            Case 6
                Select Case Canal
                    Case 29
                        result = 0
                    Case 30
                        result = 1
                    Case 31
                        result = 2
                    Case 32
                        result = 3
                    Case 33
                        result = 4
                    Case 34
                        result = 5
                    Case 35
                        result = 6
                    Case 36
                        result = 7
                End Select
            Case 7
                Select Case Canal
                    Case 37
                        result = 0
                    Case 38
                        result = 1
                    Case 39
                        result = 2
                    Case 40
                        result = 3
                    Case 41
                        result = 4
                    Case 42
                        result = 5
                    Case 43
                        result = 6
                    Case 44
                        result = 7
                End Select
            Case 8
                Select Case Canal
                    Case 45
                        result = 0
                    Case 46
                        result = 1
                    Case 47
                        result = 2
                    Case 48
                        result = 3
                    Case 49
                        result = 4
                    Case 50
                        result = 5
                    Case 51
                        result = 6
                    Case 52
                        result = 7
                End Select
            Case 9
                Select Case Canal
                    Case 53
                        result = 0
                    Case 54
                        result = 1
                    Case 55
                        result = 2
                    Case 56
                        result = 3
                    Case 57
                        result = 4
                    Case 58
                        result = 5
                    Case 59
                        result = 6
                    Case 60
                        result = 7
                End Select
            Case 4
                Select Case Canal
                    Case 4
                        result = 0
                    Case 5
                        result = 1
                    Case 6
                        result = 2
                    Case 7
                        result = 3
                    Case 8
                        result = 4
                    Case 9
                        result = 5
                    Case 10
                        result = 6
                    Case 11
                        result = 7
                End Select
            Case 5
                Select Case Canal
                    Case 93
                        result = 0
                    Case 94
                        result = 1
                    Case 95
                        result = 2
                    Case 96
                        result = 3
                End Select
            Case 10
                Select Case Canal
                    Case 21
                        result = 0
                    Case 22
                        result = 1
                    Case 23
                        result = 2
                    Case 24
                        result = 3
                    Case 25
                        result = 4
                    Case 26
                        result = 5
                    Case 27
                        result = 6
                    Case 28
                        result = 7
                End Select
            Case 11
                Select Case Canal
                    Case 97
                        result = 0
                    Case 98
                        result = 1
                    Case 99
                        result = 2
                    Case 100
                        result = 3
                    Case 101
                        result = 4
                    Case 102
                        result = 5
                    Case 103
                        result = 6
                    Case 104
                        result = 7
                End Select
            Case 13
                Select Case Canal
                    Case 105
                        result = 0
                    Case 106
                        result = 1
                    Case 107
                        result = 2
                    Case 108
                        result = 3
                    Case 109
                        result = 4
                    Case 110
                        result = 5
                    Case 111
                        result = 6
                    Case 112
                        result = 7
                End Select
        End Select
        ChanelIdToIndex = result
    End Function

    Function BoolToString(ByRef InVal As Boolean) As String
        '; Pasa de un Boleano a Carácter

        If InVal Then
            BoolToString = "True"
        Else
            BoolToString = "False"
        End If
    End Function

    ''' <summary>
    ''' Only text equal to "True" gives True; "1", empty or Nothing give False. BoolToString
    ''' produces exactly the two texts this reads back.
    ''' </summary>
    Function StringToBool(ByRef InVal As String) As Boolean
        ' Pasa de un carácter a un Boleano

        If InVal = "True" Then
            StringToBool = True
        Else
            StringToBool = False
        End If
    End Function

    ''' <summary>
    ''' The date part is whatever CDate gives for a time-only string. 30605 gives 8 hours (30605 \
    ''' 3600), then 1805 seconds left, which give 30 minutes and 5 seconds: 08:30:05.
    ''' </summary>
    Function SODToDate(ByRef SOD As Integer) As Date
        '; Pasa de String Of Day a date
        ' El parámetro SOD marca el número de segundos que han pasado desde las 00:00 A la hora del dato
        Dim hora As String

        ' 86400 is clamped to 23:59:59 because an hour of 24 is not a valid time. SOD is ByRef, so
        ' the caller's own variable is changed too; values above 86400 still produce an hour of 24
        ' or more.
        If SOD = 86400 Then SOD = 86399

        Dim date_int_h As Short
        Dim date_int_m As Short
        Dim date_int_s As Short
        date_int_h = SOD \ 3600
        date_int_m = (SOD Mod 3600) \ 60
        date_int_s = SOD Mod 60
        ' Str puts a space before each part, so for 30605 the text is " 8: 30: 5" when CDate reads
        ' it.
        hora = Str(date_int_h) & ":" & Str(date_int_m) & ":" & Str(date_int_s)
        SODToDate = CDate(hora)

    End Function
    ''' <summary>
    ''' Returns seven "0"/"1" characters, lowest bit first: Week = 5 gives "1010000" (bits 1 and 4
    ''' set). Bit 7, value 128, is never read.
    ''' </summary>
    Function IntToWeek(ByRef Week As Byte) As String
        '; Pasa de Bite a la semana (cadena de caracteres con los  días de la semana)
        Dim i As Integer
        Dim index As Short
        IntToWeek = ""
        index = 1
        For i = 1 To 7
            If Week And index Then
                IntToWeek = IntToWeek & "1"
            Else
                IntToWeek = IntToWeek & "0"
            End If
            index = index * 2
        Next
    End Function
    ''' <summary>
    ''' Pads the Hex text to four digits: 26 gives "1A" and then "001A". A negative Short comes out
    ''' as its 16-bit pattern, -1 giving "FFFF", so no result is longer than four.
    ''' </summary>
    Function IntToHex(ByRef Entero As Short) As String

        '; Convierte el numero (Entero) de su representación decimal a Hexadecimal
        '; 3 dígitos hacia arriba y 4 cuarteto

        Dim Tmp As String
        Dim result As String

        Tmp = Hex(Entero)
        Select Case Len(Tmp)
            Case 1
                result = "000" & Tmp
            Case 2
                result = "00" & Tmp
            Case 3
                result = "0" & Tmp
            Case 4
                result = Tmp
            Case Else
                result = Tmp
        End Select
        Return result
    End Function
    ''' <summary>
    ''' A comma is refused outright, so "12,5" fails even where IsNumeric would accept it.
    ''' </summary>
    Function CheckNum(ByRef Text As String) As Boolean
        'SPEC: se le pasa una cadena da caracteres y devuelve cierto si se puede convertir la cadena en un número decimal.
        If IsNumeric(Text) And InStr(Text, ",") = 0 Then
            CheckNum = True
        Else
            CheckNum = False
        End If
    End Function
    ''' <summary>
    ''' Both comma and dot are refused, so "12.0" fails; anything else, such as a sign, is left to
    ''' IsNumeric.
    ''' </summary>
    Function CheckInt(ByRef Text As String) As Boolean
        ' Si se le pasa un valor convertible a número entero y no tiene ni coma ni punto devueleve cierto, para cualquier otro caso devulve falso.

        If IsNumeric(Text) And InStr(Text, ",") = 0 And InStr(Text, ".") = 0 Then
            CheckInt = True
        Else
            CheckInt = False
        End If
    End Function
    Function CheckTime(ByRef Text As String) As Boolean
        'Comprueba si el texto que entra corresponde a un valor de la hora
        Dim i As Short
        Dim s_hora As String 'SPEC: parte de la cadena donde esta la hora
        Dim s_minuto As String 'SPEC: parte de la cadena donde esta el minuto
        CheckTime = False
        ' Only the first colon splits the text, so "08:30:15" leaves "30:15" as the minute part,
        ' which is not numeric, and fails; ":30" fails because the empty hour is not numeric.
        i = InStr(Text, ":")
        If Not i = 0 Then
            '; Separador de horas y minutos que se encuentra en lugaras diferentes
            s_hora = Left(Text, i - 1)
            ' The minute part is everything after the separator. For example "08:30" checks hour
            ' "08" and minute "30".
            s_minuto = Mid(Text, i + 1)
            If IsNumeric(s_hora) And IsNumeric(s_minuto) Then
                If Val(s_hora) >= 0 And Val(s_hora) < 24 And Val(s_minuto) >= 0 And Val(s_minuto) < 60 Then
                    CheckTime = True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the 1-based field of a text split at both ',' and ';'. For "a,b;c" with Field 3, the
    ''' first loop counts two separators and stops at position 5, giving "c". Field 0 or 1 gives the
    ''' first field, and a field past the end gives "".
    ''' </summary>
    Function GetCSVField(ByRef Text As String, ByRef Field As Short) As String
        ' Devuelve una cadena de carácteres extraida de una cadena de calacteres separada por comas (;)
        ' si la cadena de entera es de 10 caracteres y la cadena separadora es la una coma, la segunda
        ' cadena sería la comprendida entre las comas en las que los indices feudo están dentro del total de la cadena.
        Dim CommaCounter As Short
        Dim ChrIdx As Short
        Dim RetStr As String
        Dim RecordLen As Short
        RecordLen = Len(Text)
        RetStr = ""
        CommaCounter = 1
        ChrIdx = 1
        Do While CommaCounter < Field And RecordLen >= ChrIdx
            If Mid(Text, ChrIdx, 1) = "," Or Mid(Text, ChrIdx, 1) = ";" Then
                CommaCounter = CommaCounter + 1
            End If
            ChrIdx = ChrIdx + 1
        Loop

        ' Reading stops at the next separator or the end, so an empty field between two separators
        ' gives "".
        Do While Mid(Text, ChrIdx, 1) <> "," And Mid(Text, ChrIdx, 1) <> ";" And RecordLen >= ChrIdx
            RetStr = RetStr & Mid(Text, ChrIdx, 1)
            ChrIdx = ChrIdx + 1
        Loop
        GetCSVField = RetStr
    End Function

    ''' <summary>
    ''' The same walk as GetCSVField, but only ',' separates, so a ';' stays inside the field.
    ''' ParseSMS_01, _05, _08 and _FF read their fields with it, field 1 being the header and
    ''' timestamp.
    ''' </summary>
    Function GetField(ByRef Text As String, ByRef Field As Short) As String
        '; Rutina GetField  es exactamente igual que la anterior
        '; y la repito por claridad
        '; Extraigo la cadena compredia entre las comas en las que los indices
        '; feudo estan dentro del total de la cadena
        Dim commacnt As Short
        Dim i As Short
        Dim str0 As String
        Dim reclen As Short
        ' Length and positions are held in Short, so the text must stay under 32768 characters;
        ' the other field readers here share this limit.
        reclen = Len(Text)
        str0 = ""
        commacnt = 1
        i = 1

        Do While commacnt < Field And reclen >= i
            If Mid(Text, i, 1) = "," Then
                commacnt = commacnt + 1
            End If
            i = i + 1
        Loop

        Do While Mid(Text, i, 1) <> "," And reclen >= i
            str0 = str0 & Mid(Text, i, 1)
            i = i + 1
        Loop
        GetField = str0
    End Function
    ''' <summary>
    ''' Moves past Field - 1 opening braces and then reads up to the next closing brace. On
    ''' "{a}{b}", Field 2 gives "a" and Field 3 gives "b", while Field 1 gives "{a", as nothing is
    ''' skipped and reading starts at the brace itself.
    ''' </summary>
    Function GetField1(ByRef Text As String, ByRef Field As Short) As String

        Dim commacnt As Short
        Dim i As Short
        Dim str0 As String
        Dim reclen As Short
        reclen = Len(Text)
        str0 = ""
        commacnt = 1
        i = 1

        Do While commacnt < Field And reclen >= i
            If Mid(Text, i, 1) = "{" Then
                commacnt = commacnt + 1
            End If
            i = i + 1
        Loop

        Do While Mid(Text, i, 1) <> "}" And reclen >= i
            str0 = str0 & Mid(Text, i, 1)
            i = i + 1
        Loop
        GetField1 = str0
    End Function
    ''' <summary>
    ''' The semicolon version, used for #00 messages: on "x;y;z", Field 2 gives "y" and Field 4
    ''' gives "".
    ''' </summary>
    Function GetField2(ByRef Text As String, ByRef Field As Short) As String

        Dim commacnt As Short
        Dim i As Short
        Dim str0 As String
        Dim reclen As Short
        reclen = Len(Text)
        str0 = ""
        commacnt = 1
        i = 1

        Do While commacnt < Field And reclen >= i
            If Mid(Text, i, 1) = ";" Then
                commacnt = commacnt + 1
            End If
            i = i + 1
        Loop

        Do While Mid(Text, i, 1) <> ";" And reclen >= i
            str0 = str0 & Mid(Text, i, 1)
            i = i + 1
        Loop
        GetField2 = str0
    End Function
    ''' <summary>
    ''' Counts from 0, moves past Field quote marks, then reads to the next quote. On a "x" "y",
    ''' Field 1 gives x, Field 2 the space between the two quoted values, Field 3 gives y, and Field
    ''' 0 the text before the first quote, so quoted values sit at odd field numbers.
    ''' </summary>
    Function GetField3(ByRef Text As String, ByRef Field As Short) As String

        Dim commacnt As Short
        Dim i As Short
        Dim str0 As String
        Dim reclen As Short
        reclen = Len(Text)
        str0 = ""
        commacnt = 0
        i = 1

        Do While commacnt < Field And reclen >= i
            If Mid(Text, i, 1) = Chr(34) Then
                commacnt = commacnt + 1
            End If
            i = i + 1
        Loop

        Do While Mid(Text, i, 1) <> Chr(34) And reclen >= i
            str0 = str0 & Mid(Text, i, 1) 'Entre los caracteres '
            i = i + 1
        Loop
        GetField3 = str0
    End Function
    ''' <summary>
    ''' Only rearranges characters, with no check: "120131" gives "31/01/2012", and the century is
    ''' always 20.
    ''' </summary>
    Function FormatDate(ByRef InDate As String) As String

        '; Para el visórn de textos coloco los punteros en los sitios correctos
        '; Pasa de 120101 a 01/01/2012
        Dim nDay As String
        Dim nmonth As String
        Dim nyear As String
        nyear = Mid(InDate, 1, 2)
        nmonth = Mid(InDate, 3, 2)
        nDay = Mid(InDate, 5, 2)
        FormatDate = nDay & "/" & nmonth & "/" & "20" & nyear


    End Function
    ''' <summary>
    ''' Only inserts colons: "235959" gives "23:59:59"; a short input gives short or empty parts
    ''' rather than an error.
    ''' </summary>
    Function FormatTime(ByRef InTime As String) As String

        '; Para el visórn de textos coloco los punteros en los sitios correctos
        '; Pasa de 232255 a 23:22:55
        Dim nHour As String
        Dim nmin As String
        Dim nsec As String
        nHour = Mid(InTime, 1, 2)
        nmin = Mid(InTime, 3, 2)
        nsec = Mid(InTime, 5, 2)
        FormatTime = nHour & ":" & nmin & ":" & nsec & ""

    End Function
    ''' <summary>
    ''' The wrap test runs before the write and fires only above 50, so slots 0 to 50 are all used
    ''' before the 52nd message overwrites slot 0.
    ''' </summary>
    Sub AddSMSSent(ByRef Text As String, ByRef Phone As String, ByRef MsgId As Integer)
        '; Añade sms enviado en el array que guarda los mensajes pendientes de enviar
        If SMSSentIndex > MAX_SMS_SENT Then SMSSentIndex = 0
        SMSSent(SMSSentIndex).Text = Text
        SMSSent(SMSSentIndex).Phone = Phone
        SMSSent(SMSSentIndex).MsgId = MsgId
        SMSSentIndex = SMSSentIndex + 1

    End Sub
    ''' <summary>
    ''' Returns the text of the lowest slot whose MsgId matches, or "" if none does. Slots never
    ''' written keep MsgId 0, so a search for 0 can hit one of them; once the ring has wrapped, a
    ''' repeated id finds the lowest slot, which is not always the newest.
    ''' </summary>
    Function SearchSMSSent(ByRef MsgId As Integer) As String
        '; Busca en los mensajes SMS enviados un id de mensaje determinado, Se tratará de un ack
        Dim i As Short

        For i = 0 To MAX_SMS_SENT
            If SMSSent(i).MsgId = MsgId Then
                SearchSMSSent = SMSSent(i).Text
                Exit Function
            End If
        Next

        SearchSMSSent = ""
    End Function

    Function boolToOnOff(ByVal valor As Boolean) As String
        'Devuelve la cadena correspondiente a un booleano
        If valor Then
            boolToOnOff = "On"
        Else
            boolToOnOff = "Off"
        End If
    End Function


#Region "Hydrometria canales conf"

    ''' <summary>
    ''' Expands a group code into the channel ids it covers, in the column order HistoricoToDataset
    ''' uses. The fixed groups return their ids whatever the station; only Case Else reads Nemos, so
    ''' only there must the station be found, as Nemos(-1) throws.
    ''' </summary>
    Function ChannelGroupToChannelArray(ByVal Estacion As String, ByVal GrupoCanalesSeleccionados As Short) As Integer()
        ' Devuelve los canales asociados a un determinado tipo (tipo en formato Id = 0 es DEF_VIEW)
        Dim N As Short
        Dim Idx As Integer
        Dim ChanelIdList() As Integer
        Dim aux_idx As Integer
        N = SearchNemos(Estacion)

        Select Case GrupoCanalesSeleccionados
            Case ANALOG
                ReDim ChanelIdList(3) '; creo un array de 4 elementos
                ChanelIdList(0) = ChanelId.CHANEL_AI0
                ChanelIdList(1) = ChanelId.CHANEL_AI1
                ChanelIdList(2) = ChanelId.CHANEL_AI2
                ChanelIdList(3) = ChanelId.CHANEL_AI3
            Case DIGITAL1

                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_D0
                ChanelIdList(1) = ChanelId.CHANEL_D1
                ChanelIdList(2) = ChanelId.CHANEL_D2
                ChanelIdList(3) = ChanelId.CHANEL_D3
                ChanelIdList(4) = ChanelId.CHANEL_D4
                ChanelIdList(5) = ChanelId.CHANEL_D5
                ChanelIdList(6) = ChanelId.CHANEL_D6
                ChanelIdList(7) = ChanelId.CHANEL_D7
            Case DIGITAL2
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_D8
                ChanelIdList(1) = ChanelId.CHANEL_D9
                ChanelIdList(2) = ChanelId.CHANEL_D10
                ChanelIdList(3) = ChanelId.CHANEL_D11
                ChanelIdList(4) = ChanelId.CHANEL_D12
                ChanelIdList(5) = ChanelId.CHANEL_D13
                ChanelIdList(6) = ChanelId.CHANEL_D14
                ChanelIdList(7) = ChanelId.CHANEL_D15
            Case C_AUX
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_AUX0
                ChanelIdList(1) = ChanelId.CHANEL_AUX1
                ChanelIdList(2) = ChanelId.CHANEL_AUX2
                ChanelIdList(3) = ChanelId.CHANEL_AUX3
                ChanelIdList(4) = ChanelId.CHANEL_AUX4
                ChanelIdList(5) = ChanelId.CHANEL_AUX5
                ChanelIdList(6) = ChanelId.CHANEL_AUX6
                ChanelIdList(7) = ChanelId.CHANEL_AUX7
            Case CAUDAL
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_FL0
                ChanelIdList(1) = ChanelId.CHANEL_FL1
                ChanelIdList(2) = ChanelId.CHANEL_FL2
                ChanelIdList(3) = ChanelId.CHANEL_FL3
                ChanelIdList(4) = ChanelId.CHANEL_FL4
                ChanelIdList(5) = ChanelId.CHANEL_FL5
                ChanelIdList(6) = ChanelId.CHANEL_FL6
                ChanelIdList(7) = ChanelId.CHANEL_FL7
            Case TOTAL
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_CNT0
                ChanelIdList(1) = ChanelId.CHANEL_CNT1
                ChanelIdList(2) = ChanelId.CHANEL_CNT2
                ChanelIdList(3) = ChanelId.CHANEL_CNT3
                ChanelIdList(4) = ChanelId.CHANEL_CNT4
                ChanelIdList(5) = ChanelId.CHANEL_CNT5
                ChanelIdList(6) = ChanelId.CHANEL_CNT6
                ChanelIdList(7) = ChanelId.CHANEL_CNT7
            Case C_MATH
                ReDim ChanelIdList(3) '; creo un array de 4 elementos
                ChanelIdList(0) = ChanelId.CHANEL_MATH0
                ChanelIdList(1) = ChanelId.CHANEL_MATH1
                ChanelIdList(2) = ChanelId.CHANEL_MATH2
                ChanelIdList(3) = ChanelId.CHANEL_MATH3

            Case MODBUS0
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_MB0
                ChanelIdList(1) = ChanelId.CHANEL_MB1
                ChanelIdList(2) = ChanelId.CHANEL_MB2
                ChanelIdList(3) = ChanelId.CHANEL_MB3
                ChanelIdList(4) = ChanelId.CHANEL_MB4
                ChanelIdList(5) = ChanelId.CHANEL_MB5
                ChanelIdList(6) = ChanelId.CHANEL_MB6
                ChanelIdList(7) = ChanelId.CHANEL_MB7
            Case MODBUS1
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_MB8
                ChanelIdList(1) = ChanelId.CHANEL_MB9
                ChanelIdList(2) = ChanelId.CHANEL_MB10
                ChanelIdList(3) = ChanelId.CHANEL_MB11
                ChanelIdList(4) = ChanelId.CHANEL_MB12
                ChanelIdList(5) = ChanelId.CHANEL_MB13
                ChanelIdList(6) = ChanelId.CHANEL_MB14
                ChanelIdList(7) = ChanelId.CHANEL_MB15
            Case MODBUS2
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_MB16
                ChanelIdList(1) = ChanelId.CHANEL_MB17
                ChanelIdList(2) = ChanelId.CHANEL_MB18
                ChanelIdList(3) = ChanelId.CHANEL_MB19
                ChanelIdList(4) = ChanelId.CHANEL_MB20
                ChanelIdList(5) = ChanelId.CHANEL_MB21
                ChanelIdList(6) = ChanelId.CHANEL_MB22
                ChanelIdList(7) = ChanelId.CHANEL_MB23
            Case MODBUS3
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_MB24
                ChanelIdList(1) = ChanelId.CHANEL_MB25
                ChanelIdList(2) = ChanelId.CHANEL_MB26
                ChanelIdList(3) = ChanelId.CHANEL_MB27
                ChanelIdList(4) = ChanelId.CHANEL_MB28
                ChanelIdList(5) = ChanelId.CHANEL_MB29
                ChanelIdList(6) = ChanelId.CHANEL_MB30
                ChanelIdList(7) = ChanelId.CHANEL_MB31
            Case ONE_WIRE
                ReDim ChanelIdList(7) '; creo un array de 8 elementos
                ChanelIdList(0) = ChanelId.CHANEL_OW0
                ChanelIdList(1) = ChanelId.CHANEL_OW1
                ChanelIdList(2) = ChanelId.CHANEL_OW2
                ChanelIdList(3) = ChanelId.CHANEL_OW3
                ChanelIdList(4) = ChanelId.CHANEL_OW4
                ChanelIdList(5) = ChanelId.CHANEL_OW5
                ChanelIdList(6) = ChanelId.CHANEL_OW6
                ChanelIdList(7) = ChanelId.CHANEL_OW7

            ' ALL_CHANNELS lists every id from 0 to 112, including 20 and the F and O ids 61 to
            ' 84, which the name functions leave blank.
            Case ALL_CHANNELS
                ReDim ChanelIdList(ChanelId.CHANEL_LAST)
                For Idx = 0 To ChanelId.CHANEL_LAST
                    ChanelIdList(Idx) = Idx
                Next
            Case Else
                ' Case Else, reached by DEF_VIEW (0), EVENTOS (12) and any unknown code, copies
                ' DefView until its first -1 and trims the array there. DefView {0, 12, 85, -1,
                ' ...} gives {0, 12, 85}; a -1 in slot 0 gives Nothing, which HistoricoToDataset
                ' treats as no channels.
                ReDim ChanelIdList(7)

                For aux_idx = 0 To 7

                    If Not Nemos(N).DefView(aux_idx) = -1 Then
                        '; Recorro el array de canales definidos en Modo a Lectura Directa
                        ChanelIdList(aux_idx) = Nemos(N).DefView(aux_idx)
                    Else
                        If aux_idx > 0 Then
                            ReDim Preserve ChanelIdList(aux_idx - 1)
                        Else
                            ChanelIdList = Nothing
                        End If
                        Exit For
                    End If
                Next

        End Select
        ' The caller receives either a fresh array or Nothing, never an empty array.
        Return ChanelIdList

    End Function

#End Region


End Module
