Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit
Imports Zenrilin

' Job 11: Comms listens on 127.0.0.1 and a port the test picks (settings TCPIPEn, Localhost,
' TCPIPPort, as Configuracion saves them); the station stand-in (stubs/StationModem, "host:port"
' mode) dials in as a GPRS station would.
Public Class TcpStationsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temporary folder under a fresh GUID, so data and ini files never mix
    ''' between tests, and Dispose deletes the whole tree afterwards.
    ''' </summary>
    ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "zenrilin-tcp-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test runs with its own
    ''' Comms object and its own settings.
    ''' </summary>
    ReadOnly Enlace As New Comms

    Public Sub New()
        Directory.CreateDirectory(Carpeta)
        ' These globals must be set before the settings are saved, because SaveSetting and
        ' GetSetting key every value by MANUFACTURER and PNAME.
        MANUFACTURER = "ZenrilinTests" : PNAME = "Tcp" : BDPath = Carpeta : NEMOS_ALIAS = "ERA-240"
        Dim Libre As New TcpListener(IPAddress.Loopback, 0)
        ' Binding to port 0 makes the system choose a free port. The port is read back and the
        ' listener is stopped, so Comms can bind that same port.
        Libre.Start() : Dim Puerto = CType(Libre.LocalEndpoint, IPEndPoint).Port : Libre.Stop()
        For Each Par In {"INI_Path=" & Carpeta, "BD_Path=" & Carpeta, "TCPIPEn=1", "Localhost=127.0.0.1", "TCPIPPort=" & Puerto}
            ' The pair is split at its first "=" only, so a value that contains "=" is kept whole.
            ' For example, "TCPIPPort=40123" gives key TCPIPPort and value 40123.
            SaveSetting(MANUFACTURER, PNAME, Par.Split("="c)(0), Par.Substring(Par.IndexOf("=") + 1))
        Next
        ' Only "Pozo Red" gets an ini file, which makes it the one configured station; "Pozo
        ' Ajeno" in the last test has none.
        File.WriteAllLines(Path.Combine(Carpeta, "Pozo Red.ini"), {"[Pozo Red]", "TYPE=ERA-240", "DOWNLOAD_MIN_MAX=True", "AI_NAME0=Nivel", "AI_UNIT0=m"})
        Call New Estaciones().LoadStations()
        Enlace.LoadConf()
        Dim W = Stopwatch.StartNew()
        ' Polls the machine's active TCP listeners every 50 ms for up to 5 s until the chosen port
        ' appears. A timeout does not throw, so a late listener shows up later as a failed call.
        While Not Escuchando().Any(Function(x) x.Port = Puerto) And W.ElapsedMilliseconds < 5000 : Threading.Thread.Sleep(50) : End While
    End Sub

    Private Shared Function Escuchando() As IPEndPoint()
        Return NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpListeners()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Carpeta, True)
    End Sub

    ' The stand-in dials in with its data file and runs until Zenrilin closes the link.
    Private Function Llamar(ByVal Nombre As String) As Boolean
        ' The data file tells the dialling program what to report: identity, battery, signal, one
        ' analog reading, three history records, one min/max record and one alarm.
        Dim Datos = Path.Combine(Carpeta, Nombre & ".dat")
        File.WriteAllLines(Datos, {"NAME=" & Nombre, "FEATURES=3F", "VERSION=2.10", "SERIAL=1", "VBAT=6.1", "RSSI=18",
            "AI=0,1,0,10,Nivel,m,2.45", "HIST=240228120000,1,00,1.50", "HIST=240301080000,1,00,2.31", "HIST=240301090000,0,00,3.05",
            "MINMAX=240229000000,2,00,1.95", "ALARM=240301101500,02,00,9.50,Nivel alto,m"})
        Dim Puerto = GetSetting(MANUFACTURER, PNAME, "TCPIPPort")
        ' The program runs under mono with the data file and host:port as arguments. Standard
        ' error is redirected and drained asynchronously so a full pipe cannot stall it.
        Using P = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ """ & Datos & """ 127.0.0.1:" & Puerto) With {.UseShellExecute = False, .RedirectStandardError = True})
            P.BeginErrorReadLine()
            ' Returns False if the program has not exited within 60 s.
            Return P.WaitForExit(60000)
        End Using
    End Function

    Private Function Historicos(ByVal Estacion As String) As List(Of Double)
        Historicos = New List(Of Double)
        Dim Db As New bd.BaseDatos
        If abrir_historicos(Db, LecturaEscritura.Lectura, Estacion) Then
            ' Do…Loop While reads the current row before advancing, so the row positioned by the
            ' open call is included.
            Do : Historicos.Add(CDbl(obtener_dato_BD(Db, "Dato"))) : Loop While fila_siguiente_historicos(Db)
        End If
        cerrar_base_datos_historicos(Db)
    End Function

    <Fact>
    Public Sub AConfiguredStationLeavesItsAlarmsMinMaxAndHistoryInTheDatabases()
        Assert.True(Llamar("Pozo Red"))
        Assert.Equal(0, Enlace.ConnectedClients)
        Dim Db As New bd.BaseDatos
        Dim Alarmas As New List(Of String)
        Assert.True(abrir_sms(Db, LecturaEscritura.Lectura))
        Do : Alarmas.Add(obtener_dato_BD(Db, "Dato")) : Loop While fila_siguiente_sms(Db)
        cerrar_base_datos_sms(Db)
        ' The expected text joins the alarm's timestamp, its code and the station name with "Nivel
        ' alto", the channel name, the value with two decimals and the unit.
        Assert.Contains("#FF240301101500,0,2,Pozo Red,Nivel alto,Valor en el canal Nivel = 9.50m", Alarmas)
        ' The battery at 6.1 V is stored as a low-level alarm, as the station's own one is.
        Assert.Equal({2, 2}, Alarmas.Select(Function(x) CInt(ParseSMS(x, "Motivo"))))
        ' The first session asks the whole history, also what is older than the min/max record.
        Assert.Equal({1.5, 1.95, 2.31, 3.05}, Historicos("Pozo Red").Select(Function(x) Math.Round(x, 2)))
        Dim Ini = File.ReadAllText(Path.Combine(Carpeta, "Pozo Red.ini"))
        ' The date comes from the newest HIST record, 240301090000, which is 1 March 2024.
        Assert.Contains("LAST_HIST_DATE=01/03/2024", Ini)
        ' The last analog value 2.45 is expected to be written with a comma as the decimal
        ' separator.
        Assert.Contains("LAST_ANALOG_IN_VAL_0=2,45", Ini)
    End Sub

    <Fact>
    Public Sub AStationThatHangsUpInTheMiddleOfAFrameIsLetGo()
        Using Estacion As New TcpClient("127.0.0.1", CInt(GetSetting(MANUFACTURER, PNAME, "TCPIPPort")))
            Dim Flujo = Estacion.GetStream()
            ' Zenrilin asks for the name; the answer stops before its carriage return.
            While Flujo.ReadByte() <> 13 : End While
            ' A partial frame of six bytes is sent with no carriage return. Leaving the Using
            ' block then closes the socket in the middle of the frame.
            Flujo.Write(Text.Encoding.ASCII.GetBytes("#12;BC"), 0, 6)
        End Using
        Dim W = Stopwatch.StartNew()
        ' Waits up to 10 s for Comms to drop the broken client.
        While Enlace.ConnectedClients > 0 And W.ElapsedMilliseconds < 10000 : Threading.Thread.Sleep(50) : End While
        Assert.Equal(0, Enlace.ConnectedClients)
    End Sub

    <Fact>
    Public Sub AStationNotConfiguredIsHungUpOnWithNothingStored()
        Assert.True(Llamar("Pozo Ajeno"))
        Assert.Empty(Historicos("Pozo Ajeno"))
        ' No ini file is created for an unknown station.
        Assert.False(File.Exists(Path.Combine(Carpeta, "Pozo Ajeno.ini")))
    End Sub

End Class
