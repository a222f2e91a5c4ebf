Imports System.IO
Imports System.IO.Pipes
Imports Xunit

' The display programs as T_Real drives them: started from the build's sinoptics folder and fed
' over the pipe "ZenrilinSinopticosPipe". Every way out of their pipe loop ends the program with
' code 0, so a program still running after the data shows that it read them without fault.
Public Class DisplayProgramsTests

    Private Shared Function Start(ByVal Name As String) As Process
        Dim Exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../002_Zenrilin/src/bin/Debug/sinoptics/" & Name & ".exe"))
        Return Process.Start(New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False})
    End Function

    ' Sends the data in one write, as the byte-mode pipe may join T_Real's messages, then the last
    ' data message and the close in another.
    Private Shared Sub RunSession(ByVal Name As String, ByVal ParamArray Data() As String)
        Using Server As New NamedPipeServerStream("ZenrilinSinopticosPipe", PipeDirection.InOut, -1, PipeTransmissionMode.Byte)
            Dim Display = Start(Name)
            Try
                Assert.True(Server.WaitForConnectionAsync().Wait(20000))
                Dim Bytes = Text.Encoding.Unicode.GetBytes(String.Join(vbLf, Data) & vbLf)
                Server.Write(Bytes, 0, Bytes.Length)
                Assert.False(Display.WaitForExit(3000))
                Bytes = Text.Encoding.Unicode.GetBytes(Data(Data.Length - 1) & vbLf & "EST|1|20:---;" & vbLf)
                Server.Write(Bytes, 0, Bytes.Length)
                Assert.True(Display.WaitForExit(10000))
            Finally
                If Not Display.HasExited Then Display.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PorDefectoShowsASessionAndClosesAtTheEnd()
        RunSession("PorDefecto", "EST|2|21:Puerta;12:Caudal;", "EST|3|12:m3/h;", "EST|0|4:7;12:2,5;21:1;61:1;")
    End Sub

    <Fact>
    Public Sub AguasShowsASessionWithALongMessageAndClosesAtTheEnd()
        Dim Names As String = "EST|2|"
        For i As Integer = 29 To 60 : Names &= i & ":Registro modbus número " & i & ";" : Next
        RunSession("Aguas", Names, "EST|3|0:cm;12:m3/h;", "EST|0|0:120,5;12:3;21:1;29:4,25;")
    End Sub

    <Fact>
    Public Sub ADisplayProgramStartedByHandClosesWhenNoServerAnswers()
        Using Display = Start("PorDefecto")
            Assert.True(Display.WaitForExit(20000))
            Assert.Equal(0, Display.ExitCode)
        End Using
    End Sub

End Class
