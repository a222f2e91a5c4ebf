Imports System.IO
Imports Xunit
Imports FentaNix

' Mono's WinForms is not thread-safe: controls made on two threads at once crash it in pango, so
' the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Raltefen against the modem and station stand-in (stubs/StationModem) on ptys that socat links as
' COM41 (modem) and COM42 (local port) in the current folder. Mono opens them only when the test run
' has LD_PRELOAD=stubs/StationModem/bin/Debug/libptyline.so.
Public Class RaltefenModemTests
    Implements IDisposable

    ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "raltefen-station-" & Process.GetCurrentProcess().Id & ".dat")
    ReadOnly Socats As New List(Of Process)

    Public Sub New()
        File.WriteAllLines(Data, {"PHONE=600111222", "AI=0,1,0,10,Nivel depósito,m,2.45", "SMS=+34600111222,#00240301103000;Depuradora;prueba"})
        Socats.Add(OnPort("COM41", Data, "modem"))
        Socats.Add(OnPort("COM42", Data, "local"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each P In Socats : P.Kill() : P.WaitForExit() : Next
        File.Delete("COM41") : File.Delete("COM42") : File.Delete(Data)
    End Sub

    <Fact>
    Public Sub AReceivedSmsKeepsItsTextAndOneWithQuotesIsSent()
        Dim Got As String = Nothing
        Dim Sent As Raltefen.SMSSentEventEventArgs = Nothing
        Using Modem As New Raltefen
            AddHandler Modem.RxSMSEvent, Sub(s, e) Got = e.Texto
            AddHandler Modem.SMSSentEvent, Sub(s, e) Sent = e
            Modem.GsmCommPort = 41
            Modem.GsmCommSettings = "9600,n,8,1"
            Modem.GsmSMSEnabled = True
            Modem.GsmCommEnabled = True
            WaitFor(Function() Got IsNot Nothing)
            ' Typographic quotes are outside the 7-bit table.
            Assert.Equal(CInt(Raltefen.ErrorCodes.CODE_OK), Modem.SendSMS("Nivel " & ChrW(&H201C) & "alto" & ChrW(&H201D), "600111222"))
            WaitFor(Function() Sent IsNot Nothing)
            Modem.GsmCommEnabled = False
            WaitFor(Function() Modem.GsmStatus = Raltefen.GsmStatusCode.GsmNotPresent)
        End Using
        Assert.Equal("#00240301103000;Depuradora;prueba", Got)
        Assert.True(Sent.Succes)
    End Sub

    <Fact>
    Public Sub ALocalFrameKeepsItsAccents()
        Using Modem As New Raltefen
            Modem.LocalCommPort = 42
            Modem.LocalCommPortOpen = True
            Assert.Equal("#DA,0,1,0,10,Nivel depósito,m", Modem.TxFrame("#25", 500, 2))
            Modem.LocalCommPortOpen = False
        End Using
    End Sub

End Class
