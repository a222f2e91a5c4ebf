Imports System.IO
Imports System.Reflection

' The modem and station stand-in (stubs/StationModem) as the tests start it: socat links a pty as
' COMn in the current folder to the stand-in. Mono opens the pty only when the test run has
' LD_PRELOAD=stubs/StationModem/bin/Debug/libptyline.so. With it, the clicks and waits the tests share.
Module StandIn

    Public ReadOnly Exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../stubs/StationModem/bin/Debug/StationModem.exe"))

    ' Starts the stand-in in the given mode (modem or local) on Port and waits for the link.
    Function OnPort(ByVal Port As String, ByVal Data As String, ByVal Mode As String) As Process
        File.Delete(Port)
        OnPort = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " EXEC:""mono " & Exe & " " & Data & " " & Mode & """")
        WaitFor(Function() File.Exists(Port))
    End Function

    ' A click on a node of the tree, as the mouse gives it.
    Sub Pulsar(ByVal Arbol As TreeView, ByVal Ruta As String)
        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Arbol, {New TreeNodeMouseClickEventArgs(Arbol.Nodes.Find("Root\" & Ruta, True)(0), MouseButtons.Left, 1, 0, 0)})
    End Sub

    ' Waits up to 30 s, pumping the window messages that the program's timers hand results on with.
    Sub WaitFor(ByVal Done As Func(Of Boolean))
        Dim W = Stopwatch.StartNew()
        While Not Done() And W.ElapsedMilliseconds < 30000 : Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(50) : End While
    End Sub

End Module
