Imports System.IO
Imports Xunit
Imports Zenrilin

' Job 8 (send SMS): EnvioSMS sends INFO to the station through the modem stand-in (stubs/StationModem,
' socat link COM45); the sent report and the station's #01 ACK come back to its status label.
Public Class SendSmsTests
    Implements IDisposable

    Const Estacion As String = "Depuradora"
    ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "zenrilin-sms-" & Guid.NewGuid().ToString("N"))
    ReadOnly Socat As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Carpeta, "stations"))
        Dim Data = Path.Combine(Carpeta, "station.dat")
        File.WriteAllLines(Data, {"PHONE=600111333", "PASSWORD=1234"})
        File.WriteAllLines(Path.Combine(Carpeta, "stations", Estacion & ".ini"), {"[" & Estacion & "]", "TYPE=ERA-240", "GROUP=Sur",
            "PHONE_NUM=""600111333""", "PASS=""1234"""})
        MANUFACTURER = "ZenrilinTests" : PNAME = "SendSms" : NEMOS_ALIAS = "ERA-240" : BDPath = Carpeta
        SaveSetting(MANUFACTURER, PNAME, "BD_Path", Carpeta)
        SaveSetting(MANUFACTURER, PNAME, "INI_Path", Path.Combine(Carpeta, "stations"))
        F.Estaciones.LoadStations()
        Socat = OnPort("COM45", Data, "modem")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.EnvioSMS.Close()
        ModemOff()
        Socat.Kill() : Socat.WaitForExit()
        File.Delete("COM45")
    End Sub

    ' Waits up to 30 s, pumping messages so that the Comms and EnvioSMS timers run.
    <Fact>
    Public Sub InfoReachesTheStationAndItsAckIsShown()
        F.Comms.Raltefen.GsmSMSEnabled = True
        ModemOn(45)
        Dim Envio = F.EnvioSMS
        Envio.Show()
        ' A group selected, a send asks for the station; an unconfigured button sends nothing.
        Pulsar(Envio.Tree, "Sur")
        Responder(DialogResult.OK, AddressOf Envio.InfoBut.PerformClick)
        ' The user clicks the station in the tree.
        Pulsar(Envio.Tree, "Sur\" & Estacion)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Envio._SMSBut_0, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.Equal("Preparado", Envio.LabelStat.Text)
        Envio.InfoBut.PerformClick()
        Assert.Equal("Enviando SMS...", Envio.LabelStat.Text)
        WaitFor(Function() Envio.LabelStat.Text = "SMS enviado con éxito")
        Assert.Equal("SMS enviado con éxito", Envio.LabelStat.Text)
        WaitFor(Function() Envio.LabelStat.Text.EndsWith(": Ejecutado con éxito"))
        Assert.Equal(MakeZReadMsg(Estacion) & ": Ejecutado con éxito", Envio.LabelStat.Text)
    End Sub

End Class
