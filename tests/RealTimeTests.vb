Imports System.IO
Imports System.IO.Pipes
Imports Xunit
Imports Zenrilin

' Job 12 through T_Real: a local session with the station stand-in (stubs/StationModem) on COM43.
' The display program in the per-user sinoptics folder is a script that does nothing; the test
' reads the pipe in its place.
Public Class RealTimeTests

    ' A session of Duracion ms. With Tarde the test's reader comes only after T_Real has stopped
    ' waiting for it and has read the station's values once.
    Private Function Sesion(ByVal Tarde As Boolean, ByVal Duracion As Integer) As String()
        MANUFACTURER = "ZenrilinTests" : PNAME = "RealTime" : NEMOS_ALIAS = "ERA-240"
        ApplicationDataPath = "\ZenrilinTests\RealTime" & Process.GetCurrentProcess().Id
        Dim Carpeta = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath.Replace("\", "/")
        Directory.CreateDirectory(Carpeta & "/sinoptics")
        File.WriteAllText(Carpeta & "/sinoptics/Lector.exe", "#!/bin/sh" & vbLf)
        Process.Start("chmod", "+x " & Carpeta & "/sinoptics/Lector.exe").WaitForExit()
        File.WriteAllLines(Carpeta & "/station.dat", {"AI=0,1,0,10,Nivel,m,2.45", "DI=Bomba,1"})
        Dim Socat = OnPort("COM43", Carpeta & "/station.dat", "local")
        Dim Lineas() As String = {}
        Try
            Num_Est = 1 : Nemos(0).Initialize() : Nemos(0).Name = "Depuradora" : Nemos(0).Model = NEMOS_ALIAS
            Nemos(0).AI_Name(0) = "Nivel" : Nemos(0).AI_Unit(0) = "m" : Nemos(0).DI_Name(0) = "Bomba"
            RealTime.Initialize()
            Zenrilin.My.MyProject.Forms.Comms.Raltefen.LocalCommPort = 43
            Dim Lector = Task.Run(Sub()
                                      While Tarde And RealTime.AnalogIn(0) = 0 : Threading.Thread.Sleep(50) : End While
                                      Using Cliente As New NamedPipeClientStream(".", T_Real.NOMBRE_PIPE, PipeDirection.InOut)
                                          Cliente.Connect(20000)
                                          Lineas = New StreamReader(Cliente, Text.Encoding.Unicode).ReadToEnd().Split(CChar(vbLf))
                                      End Using
                                  End Sub)
            Using Ventana As New T_Real
                Ventana.Show()
                GetType(T_Real).GetField("Estacion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Ventana, "Depuradora")
                Ventana.OptionLocal.Checked = True
                Ventana.ListaSinopticos.SelectedItem = "Lector"
                ' "Terminar comunicación" is pressed from the window's own loop.
                Dim Parar As New Windows.Forms.Timer With {.Interval = Duracion}
                AddHandler Parar.Tick, Sub() Ventana.StopBut_Click(Nothing, Nothing)
                Parar.Start()
                Ventana.StartBut.PerformClick()
                Parar.Stop()
            End Using
            Assert.True(Lector.Wait(10000))
            ' The pipe is gone, so a display program started by hand finds no server and closes.
            Assert.Throws(Of TimeoutException)(Sub() Call New NamedPipeClientStream(T_Real.NOMBRE_PIPE).Connect(1000))
        Finally
            Socat.Kill() : Socat.WaitForExit()
            File.Delete("COM43") : Directory.Delete(Carpeta, True)
        End Try
        Return Lineas
    End Function

    <Fact>
    Public Sub ALocalSessionSendsNamesUnitsValuesAndTheClose()
        Dim Lineas = Sesion(False, 3000)
        ' Names and units come first, then the values the station gave, and the close at the end.
        Assert.Equal("Depuradora|2|21:Bomba;22:D1;23:D2;24:D3;25:D4;26:D5;27:D6;28:D7;", Lineas(0))
        Assert.Contains("Depuradora|3|0:m;1:;2:;3:;", Lineas)
        Assert.Contains("Depuradora|0|0:" & CSng(2.45).ToString("R") & ";1:0;2:0;3:0;", Lineas)
        Assert.Contains("Depuradora|0|21:1;22:0;23:0;24:0;25:0;26:0;27:0;28:0;", Lineas)
        Assert.Equal({"Depuradora|1|20:---;", ""}, Lineas.Skip(Lineas.Length - 2))
    End Sub

    <Fact>
    Public Sub ADisplayProgramThatConnectsAfterTheWaitStillGetsNamesAndUnits()
        Dim Lineas = Sesion(True, 14000)
        Assert.Contains("Depuradora|2|21:Bomba;22:D1;23:D2;24:D3;25:D4;26:D5;27:D6;28:D7;", Lineas)
        Assert.Contains("Depuradora|3|0:m;1:;2:;3:;", Lineas)
    End Sub

End Class
