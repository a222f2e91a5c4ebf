Imports System.IO
Imports Xunit
Imports Zenrilin

' Jobs 7, 9 and 10 (station alarm by SMS, history download, scheduled download) through Comms and
' the main window, against the modem and station stand-in (stubs/StationModem) on ptys that socat
' links as COM43 (modem) and COM44 (local port). Mono opens them only with
' LD_PRELOAD=stubs/StationModem/bin/Debug/libptyline.so.
Public Class GsmJobsTests
    Implements IDisposable

    ''' <summary>
    ''' One name serves the INI file, the tree path and the lookups in the history and SMS
    ''' databases.
    ''' </summary>
    Const Estacion As String = "Depuradora"
    ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "zenrilin-gsm-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Holds the socat processes that OnPort starts. Dispose kills each one and waits for it to
    ''' exit before deleting the COM links.
    ''' </summary>
    ReadOnly Socats As New List(Of Process)

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Carpeta, "stations"))
        Dim Data = Path.Combine(Carpeta, "station.dat")
        File.WriteAllLines(Data, {"PHONE=600111222", "PASSWORD=1234", "MINMAX=240229000000,2,00,1.95", "HIST=240228120000,1,00,1.50",
            "HIST=240301090000,0,01,3.05", "HIST=240301100000,1,00,2.31",
            "SMS=+34600111222,#FF240301121500,0,1,Depuradora,Nivel alto,Valor en el canal AI0 = 9.50m"})
        ' LAST_HIST_DATE and LAST_HIST_TIME give a resume point, so a download keeps only records
        ' after 09:00:00. The full-download test strips them.
        File.WriteAllLines(Path.Combine(Carpeta, "stations", Estacion & ".ini"), {"[" & Estacion & "]", "TYPE=ERA-240", "GROUP=Sur", "DEF_VIEW0=0",
            "PHONE_NUM=""600111222""", "PASS=""1234""", "LAST_HIST_DATE=01/03/2024", "LAST_HIST_TIME=09:00:00"})
        MANUFACTURER = "ZenrilinTests" : PNAME = "GsmJobs" : NEMOS_ALIAS = "ERA-240" : BDPath = Carpeta
        SaveSetting(MANUFACTURER, PNAME, "BD_Path", Carpeta)
        ' BD_Path is the base folder and INI_Path is its stations subfolder, which holds the
        ' station INIs.
        SaveSetting(MANUFACTURER, PNAME, "INI_Path", Path.Combine(Carpeta, "stations"))
        F.Estaciones.LoadStations()
        Socats.Add(OnPort("COM43", Data, "modem"))
        Socats.Add(OnPort("COM44", Data, "local"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ModemOff()
        For Each P In Socats : P.Kill() : P.WaitForExit() : Next
        ' Relative paths, so these are the COM links socat made in the current folder.
        File.Delete("COM43") : File.Delete("COM44")
        ' One test sets this shared value, and it would otherwise leak into the tests that run
        ' after it in the same process.
        TCR120_ALIAS = Nothing
    End Sub

    ' Newest first when Reciente is False (the database's own naming).
    Private Function Registros(ByVal Reciente As Boolean) As List(Of Date)
        Registros = New List(Of Date)
        Dim Db As New bd.BaseDatos
        If bd.abrir_historicos(Db, bd.LecturaEscritura.Lectura, Estacion, If(Reciente, bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.MetodoOrdenacionBD.PrimeroMasAntiguo)) Then
            ' Do…Loop While reads the current row before advancing, so the row reached on opening
            ' is included.
            Do : Registros.Add(bd.obtener_dato_BD(Db, "Fecha")) : Loop While bd.fila_siguiente_historicos(Db)
        End If
        bd.cerrar_base_datos_historicos(Db)
    End Function

    <Fact>
    Public Sub AHistoricAlarmSmsIsStoredAndDecodes()
        ' Cleared before the modem is turned on, so the wait below only ends on a new alarm.
        nueva_alarma = False
        F.Comms.Raltefen.GsmSMSEnabled = True
        ModemOn(43)
        WaitFor(Function() nueva_alarma)
        Dim Db As New bd.BaseDatos
        Assert.True(bd.abrir_sms(Db, bd.LecturaEscritura.Lectura, Estacion))
        Dim Dato As String = bd.obtener_dato_BD(Db, "Dato")
        bd.cerrar_base_datos_sms(Db)
        Assert.Equal(New Date(2024, 3, 1, 12, 15, 0), CDate(ParseSMS(Dato, "Fecha")))
        Assert.Equal("Nivel alto", CStr(ParseSMS(Dato, "TextoAlarma")))
        ' A #00 D4 alarm (code 10) is a new alarm too; codes 2 and 3 are D0's alarm and its restore.
        nueva_alarma = False
        Dim Estado = "#0024030112300005" & String.Concat(Enumerable.Repeat(";0", 13)) & ";" & Estacion & ";"
        File.WriteAllLines(Path.Combine(Carpeta, "station.dat.sms"), {"SMS=+34600111222," & Estado & "000000A1"})
        WaitFor(Function() nueva_alarma)
        Assert.True(nueva_alarma)
        Assert.Equal({"D0", "Restaurado D0"}, {"00000021", "00000031"}.Select(Function(x) CStr(ParseSMS(Estado & x, "TextoAlarma"))))
    End Sub

    <Fact>
    Public Sub AFirstLocalHistoryDownloadInHistoricosStoresTheWholeLog()
        ' With min/max on and no resume point in the INI, the history older than the min/max record comes too.
        Dim Ini = Path.Combine(Carpeta, "stations", Estacion & ".ini")
        ' Removes the resume point and turns on min/max, then LoadStations rereads the INI.
        File.WriteAllLines(Ini, File.ReadAllLines(Ini).Where(Function(x) Not x.StartsWith("LAST_HIST")).Concat({"DOWNLOAD_MIN_MAX=True"}))
        F.Estaciones.LoadStations()
        ' 44 is the port socat links as the local port.
        F.Comms.Raltefen.LocalCommPort = 44
        F.Histor.Show()
        Pulsar(F.Histor.Tree, "Sur\" & Estacion)
        F.Histor.OptionLocal.Checked = True
        ' Closing during the download and answering No keeps the window.
        Using Cerrar As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
            ' The timer polls every 100 ms until the link is online. It stops itself before
            ' answering, so Close and the No answer happen only once.
            AddHandler Cerrar.Tick, Sub()
                                        If Not CurrentCom.OnLine Then Return
                                        Cerrar.Stop()
                                        Responder(DialogResult.No, AddressOf F.Histor.Close)
                                    End Sub
            F.Histor.StartBut.PerformClick()
        End Using
        WaitFor(Function() F.Histor.Grid.RowCount > 0)
        Assert.True(F.Histor.Visible)
        ' Exportar cancelled leaves a file of the station's name as it was.
        Dim Previo = Path.Combine(Environment.CurrentDirectory, Estacion & ".csv")
        File.WriteAllText(Previo, "previo")
        Try
            Responder(DialogResult.Cancel, AddressOf F.Histor.ExportBut.PerformClick)
            Assert.Equal("previo", File.ReadAllText(Previo))
        Finally
            File.Delete(Previo)
        End Try
        ' A range without records disables Exportar again.
        F.Histor.FromDate.Value = #1/1/2020# : F.Histor.ToDate.Value = #1/2/2020#
        Responder(DialogResult.OK, Sub()
                                       F.Histor.MostrarBut.PerformClick()
                                       WaitFor(Function() F.Histor.Grid.RowCount = 0)
                                   End Sub)
        Assert.False(F.Histor.ExportBut.Enabled)
        F.Histor.Close()
        ' All four records are stored: the three HIST records and the MINMAX one.
        Assert.Equal({#2/28/2024 12:00:00 PM#, #2/29/2024#, #3/1/2024 9:00:00 AM#, #3/1/2024 10:00:00 AM#}, Registros(True))
        Assert.False(CurrentCom.OnLine)
        ' The resume time moves to the newest record downloaded.
        Assert.Contains("LAST_HIST_TIME=10:00:00", File.ReadAllLines(Ini))
    End Sub

    <Fact>
    Public Sub AFirstGenerationDownloadShowsItsOwnRangeAndAMinMaxOnlyOneClosesTheLink()
        ' Matches Pozo's TYPE. Dispose resets it.
        TCR120_ALIAS = "ERA-230"
        File.WriteAllLines(Path.Combine(Carpeta, "stations", "Pozo.ini"), {"[Pozo]", "TYPE=ERA-230", "GROUP=Sur", "UPDATE_IO=False"})
        File.WriteAllLines(Path.Combine(Carpeta, "stations", "Balsa.ini"), {"[Balsa]", "TYPE=ERA-240", "GROUP=Sur", "UPDATE_IO=False", "DOWNLOAD_LOG=False", "DOWNLOAD_MIN_MAX=True"})
        F.Estaciones.LoadStations()
        F.Comms.Raltefen.LocalCommPort = 44
        Dim Ventana = F.Histor
        Ventana.Show()
        ' An empty range shown after a download asks OK.
        Responder(DialogResult.OK, Sub()
                                       Ventana.OptionLocal.Checked = True
                                       Pulsar(Ventana.Tree, "Sur\Balsa")
                                       Ventana.StartBut.PerformClick()
                                       Assert.False(CurrentCom.OnLine)
                                       Assert.StartsWith("Descarga finalizada con éxito", Ventana.StatusBar.Items(0).Text)
                                       Pulsar(Ventana.Tree, "Sur\Pozo")
                                       Ventana.StartBut.PerformClick()
                                       Assert.Equal({#2/28/2024 12:00:00 PM#, #3/1/2024 10:00:00 AM#}, {Ventana.FromDate.Value.Date + Ventana.FromTime.Value.TimeOfDay, Ventana.ToDate.Value.Date + Ventana.ToTime.Value.TimeOfDay})
                                       WaitFor(Function() Ventana.Grid.RowCount > 0)
                                   End Sub)
        Ventana.Close()
    End Sub

    <Fact>
    Public Sub AScheduledDownloadGoesOnAfterTheLastStoredRecord()
        SaveSetting(MANUFACTURER, PNAME, "GsmEnabled", "1")
        ModemOn(43)
        ' Every day and a time just gone are set in Estaciones, then the download timer ticks in the same session.
        With F.Estaciones
            .Show()
            Pulsar(.Tree, "Sur\" & Estacion)
            .EditBut.PerformClick()
            For Each Dia In {.CheckLun, .CheckMar, .CheckMie, .CheckJue, .CheckVie, .CheckSab, .CheckDom} : Dia.Checked = True : Next
            ' Today's date with a time five seconds ago, so the scheduled time has just passed
            ' when the timer ticks.
            .DTPicker.Value = .DTPicker.Value.Date + Now.AddSeconds(-5).TimeOfDay
            .SaveBut.PerformClick()
            .Close()
        End With
        Try
            Tick(F.General.TimerDescargas)
        Finally
            ' In Finally, so it runs even when Tick throws.
            SinVentanaPrincipal()
        End Try
        ' Only the 10:00:00 record comes after the INI's 09:00:00 resume point, so only it is
        ' stored.
        Assert.Equal({New Date(2024, 3, 1, 10, 0, 0)}, Registros(True))
        Assert.False(CurrentCom.OnLine)
    End Sub

End Class
