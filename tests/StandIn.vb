Imports System.IO
Imports System.Reflection

' The modem and station stand-in (stubs/StationModem) as the tests start it: socat links a pty as
' COMn in the current folder to the stand-in. Mono opens the pty only when the test run has
' LD_PRELOAD=stubs/StationModem/bin/Debug/libptyline.so. With it, the forms, clicks, ticks and waits
' the tests share.
Module StandIn

    Public ReadOnly Exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../stubs/StationModem/bin/Debug/StationModem.exe"))

    ' Starts the stand-in in the given mode (modem or local) on Port and waits for the link.
    Function OnPort(ByVal Port As String, ByVal Data As String, ByVal Mode As String) As Process
        File.Delete(Port)
        OnPort = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " EXEC:""mono " & Exe & " " & Data & " " & Mode & """")
        WaitFor(Function() File.Exists(Port))
    End Function

    ' The program's default forms of the calling thread, as its own code reaches them.
    ReadOnly Property F As Zenrilin.My.MyProject.MyForms
        Get
            Return Zenrilin.My.MyProject.Forms
        End Get
    End Property

    ' The main window goes, and its tray icon by hand as General_FormClosed does: Mono's NotifyIcon
    ' is not disposed with its container.
    Sub SinVentanaPrincipal()
        F.General.NotifyIcon1.Dispose() : F.General = Nothing
    End Sub

    ' The modem of the program's Comms on COM<Port> of the stand-in, waited for until ready.
    Sub ModemOn(ByVal Port As Integer)
        With F.Comms.Raltefen : .GsmCommPort = Port : .GsmCommSettings = "9600,n,8,1" : .GsmCommEnabled = True : End With
        WaitFor(Function() F.Comms.Raltefen.GsmStatus = FentaNix.Raltefen.GsmStatusCode.GsmReady)
    End Sub

    ' The modem released, if it was on, before its link goes.
    Sub ModemOff()
        If F.Comms.Raltefen.GsmCommEnabled Then F.Comms.Raltefen.GsmCommEnabled = False : WaitFor(Function() F.Comms.Raltefen.GsmStatus = FentaNix.Raltefen.GsmStatusCode.GsmNotPresent)
    End Sub

    ' A period of one day in the charts window.
    Sub Periodo(ByVal Ventana As Zenrilin.Graficas, ByVal Dia As Date)
        Ventana.ComboDesde.SelectedIndex = 4
        Ventana.FromDate.Value = Dia : Ventana.ToDate.Value = Dia
    End Sub

    ' A click on a node of the tree, as the mouse gives it.
    Sub Pulsar(ByVal Arbol As TreeView, ByVal Ruta As String)
        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Arbol, {New TreeNodeMouseClickEventArgs(Arbol.Nodes.Find("Root\" & Ruta, True)(0), MouseButtons.Left, 1, 0, 0)})
    End Sub

    ' A click on a row of the grid.
    Sub Pulsar(ByVal Rejilla As DataGridView, ByVal Fila As Integer)
        Rejilla.CurrentCell = Rejilla.Rows(Fila).Cells(0)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Rejilla, {EventArgs.Empty})
    End Sub

    ' A tick of the timer, as its clock gives it.
    Sub Tick(ByVal Reloj As Windows.Forms.Timer)
        GetType(Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Reloj, {EventArgs.Empty})
    End Sub

    ' Answers the modal windows that Accion opens (message boxes, dialogs) with Resultado.
    Sub Responder(ByVal Resultado As DialogResult, ByVal Accion As Action)
        Using Reloj As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
            AddHandler Reloj.Tick, Sub() Array.ForEach(Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray(), Sub(x) x.DialogResult = Resultado)
            Accion()
        End Using
    End Sub

    ' Answers the file dialog that Accion opens with Archivo, as going to its folder, typing its name and
    ' pressing the button do (Mono's dialog otherwise starts in the folder it saved last, which may be gone).
    Sub Elegir(ByVal Dialogo As FileDialog, ByVal Archivo As String, ByVal Accion As Action)
        Dialogo.InitialDirectory = Path.GetDirectoryName(Archivo)
        Using Reloj As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
            AddHandler Reloj.Tick, Sub()
                                       If Not Application.OpenForms.Cast(Of Form).Any(Function(x) x.Modal) Then Return
                                       Reloj.Stop()
                                       CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialogo), Control).Text = Archivo
                                       CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialogo), Button).PerformClick()
                                   End Sub
            Accion()
        End Using
    End Sub

    ' Waits up to 30 s, pumping the window messages that the program's timers hand results on with.
    Sub WaitFor(ByVal Done As Func(Of Boolean))
        Dim W = Stopwatch.StartNew()
        While Not Done() And W.ElapsedMilliseconds < 30000 : Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(50) : End While
    End Sub

End Module
