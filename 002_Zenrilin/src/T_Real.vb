' Lets the user pick a station from a tree and a display program from a list, opens a real-time
' session with that station over a remote or local link, and streams its readings to the display
' program through a named pipe. Starting a session runs NemosCall, which opens the pipe server on
' a background delegate, launches the display program, then loops reading values through Comms and
' writing text messages until StopComs is set or the link drops. CurrentCom holds the shared
' session state, and CheckComs reads it to decide whether the channel is free, owned by this form
' or busy. Every message has the form station|type|id:value;id:value;... and ends in a line feed,
' with type taken from tipos_mensaje.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Data.SQLite
Imports System.IO.Pipes

Friend Class T_Real
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Station name chosen in the tree, and the first field of every pipe message. It is empty when
    ''' the clicked node is not a known station.
    ''' </summary>
    Private Estacion As String
    ''' <summary>
    ''' Set by StopBut_Click and polled on each pass of the NemosCall loop. The click can only
    ''' arrive because that loop calls DoEvents.
    ''' </summary>
    Private StopComs As Boolean
    ''' <summary>
    ''' Lets IniciarConexionServidor run through BeginInvoke, so its blocking WaitForConnection does
    ''' not hold the UI thread.
    ''' </summary>
    Private Delegate Sub iIniciarConexionServidor()
    ''' <summary>
    ''' Concatenating a member with &amp; gives its number, so ENVIO_NOMBRES becomes "2" in the
    ''' second message field.
    ''' </summary>
    Public Enum tipos_mensaje
        ENVIO_DATOS = 0
        CIERRE_CONEXION = 1
        ENVIO_NOMBRES = 2
        ENVIO_UNIDADES = 3
    End Enum

    Friend Const NOMBRE_SERVIDOR As String = "."
    Friend Const NOMBRE_PIPE As String = "ZenrilinSinopticosPipe"
    Friend Const NOMBRE_PIPE_COMPLETO As String = "\\" & NOMBRE_SERVIDOR & "\pipe\" & NOMBRE_PIPE
    ''' <summary>
    ''' Created in IniciarConexionServidor and released in CerrarConexionServidor, which sets it
    ''' back to Nothing.
    ''' </summary>
    Public pipeServidor As NamedPipeServerStream = Nothing


    ''' <summary>
    ''' The sinoptics folder next to the executable is copied to the per-user application data
    ''' folder only when that folder does not exist yet, so existing per-user copies are kept.
    ''' LoadSinoptics reads the per-user folder, so the copy has to come first.
    ''' </summary>
    Private Sub T_Real_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Estacion = ""
        OptionRemota.Text = Lang.Translate("Remota")
        OptionLocal.Text = Lang.Translate("Local")
        opciones.Text = Lang.Translate("Opciones")
        conexion.Text = Lang.Translate("Conexión:")
        representacion_en_sinoptico.Text = Lang.Translate("Representación en Sinóptico:")
        OptionRemota.Checked = True
        StartBut.Text = Lang.Translate("Iniciar comunicación")
        StopBut.Text = Lang.Translate("Terminar comunicación")
        Title.Text = Lang.Translate("Estacion")
        Me.Text = Lang.Translate("Tiempo Real")

        MakeTree()
        If Not My.Computer.FileSystem.DirectoryExists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\sinoptics\") Then
            My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\sinoptics\", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\sinoptics\", False)
        End If

        LoadSinoptics()
    End Sub

    ''' <summary>
    ''' Closing is cancelled only when this form owns the link. The close message is still sent and
    ''' the pipe is closed, so later writes from the running loop fail and are caught in
    ''' EnviarMensajeCliente.
    ''' </summary>
    Private Sub T_Real_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        Dim tmpstring As String

        tmpstring = CheckComs()

        If tmpstring = "Own" Then
            MsgBox(Lang.Translate("Finalice la comunicación en curso"))
            Cancel = True
            desconectar_cliente()
            Me.CerrarConexionServidor()
        End If

        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from Nemos(0) to Nemos(Num_Est - 1), giving AddToTree a Group\Name path
    ''' for each entry. With Num_Est = 0 only the root node remains. On Error Resume Next lets the
    ''' remaining entries load when one fails.
    ''' </summary>
    Private Sub MakeTree()
        Dim aux As Short

        On Error Resume Next
        Tree.Nodes.Clear()
        Tree.Nodes.Add("Root", Lang.Translate("ESTACIONES"))

        For aux = 0 To Num_Est - 1
            AddToTree(Nemos(aux).Group & "\" & Nemos(aux).Name, Tree)
        Next aux


        Tree.Nodes(0).Expand()

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread started from NemosCall. A max instance count of -1 allows as
    ''' many server instances as the system permits.
    ''' </summary>
    Private Sub IniciarConexionServidor()
        Try
            ' Byte mode: each message is one line (see EnviarMensajeCliente), which the display
            ' program reads whole. WaitForConnection blocks until the client connects. Any failure
            ' is swallowed and leaves pipeServidor unconnected or Nothing.
            Me.pipeServidor = New NamedPipeServerStream(NOMBRE_PIPE, PipeDirection.InOut, -1, PipeTransmissionMode.Byte)

            Me.pipeServidor.WaitForConnection()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' NemosCall runs the whole session loop inside this handler. The controls therefore stay
    ''' disabled until the session ends or the start fails.
    ''' </summary>
    Private Sub StartBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartBut.Click
        Dim tmpstring As String
        StartBut.Enabled = False
        StopBut.Enabled = True
        OptionRemota.Enabled = False
        OptionLocal.Enabled = False

        If Estacion <> "" And ListaSinopticos.SelectedItem <> "" Then

            tmpstring = CheckComs()
            If tmpstring = "Free" Then
                Title.Text = Lang.Translate("Estación:") & " " & Estacion
                If OptionRemota.Checked Then
                    StatusBar.Items(0).Text = Lang.Translate("Llamando...")

                    ' The GSM modem is taken before StartComs and released only after NemosCall
                    ' returns, so it is held for the whole remote session. The remote and local
                    ' calls differ only in StartComs' third argument.
                    Call Comms.Raltefen.GetGsm()

                    If Comms.StartComs(Me.Estacion, "NEMOS_TREAL", False, True) Then
                        Call NemosCall()
                    Else
                        StatusBar.Items(0).Text = Lang.Translate("Error, no se pudo establecer la comunicación remota")
                    End If

                    Call Comms.Raltefen.ReleaseGsm()
                Else
                    StatusBar.Items(0).Text = Lang.Translate("Comunicando...")
                    If Comms.StartComs(Me.Estacion, "NEMOS_TREAL", True, True) Then
                        Call NemosCall()
                    Else
                        StatusBar.Items(0).Text = Lang.Translate("Error, no se pudo establecer la comunicación local")
                    End If
                End If
                Cursor.Current = System.Windows.Forms.Cursors.Default
            ElseIf tmpstring = "Busy" Then
                MsgBox(Lang.Translate("El canal de comunicación esta ocupado por otro servicio, por favor espere"))
            ElseIf tmpstring = "Error" Then
                MsgBox(Lang.Translate("Error el modem GSM no esta preparado"))

            End If
        Else
            If Estacion = "" Then
                MsgBox(Lang.Translate("Seleccione la estación"))
            ElseIf ListaSinopticos.SelectedItem = "" Then
                MsgBox(Lang.Translate("Seleccione la representación de los sinópticos"))
            End If
        End If
        ' Reached on every path, so the controls come back after success, failure or a missing
        ' selection.
        StartBut.Enabled = True
        StopBut.Enabled = False
        OptionRemota.Enabled = True
        OptionLocal.Enabled = True


    End Sub
    ''' <summary>
    ''' Only asks the loop to stop; NemosCall does the closing on its next pass. Nothing happens
    ''' when this form does not own the link.
    ''' </summary>
    Public Sub StopBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StopBut.Click
        Dim tmpstring As String

        tmpstring = CheckComs()

        If tmpstring = "Own" Then
            Cursor.Current = Cursors.WaitCursor
            StatusBar.Items(0).Text = Lang.Translate("Desconectando...")
            StopComs = True
        End If
    End Sub
    ''' <summary>
    ''' Group and root nodes give a negative SearchNemos result and clear the station. The title is
    ''' rewritten in both cases and shows an empty name after clearing.
    ''' </summary>
    Private Sub Tree_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tree.NodeMouseClick
        Dim Node As System.Windows.Forms.TreeNode = eventArgs.Node

        With Node
            If SearchNemos(.Text) < 0 Then
                Estacion = ""
            Else
                Estacion = Node.Text
            End If
        End With

        Title.Text = Lang.Translate("Estación:") & " " & Estacion
    End Sub

    Public Sub NemosCall()
        Const CERO_INT As Integer = 0
        Dim strMensajeATransmitir As String

        ' Reset so that a stop requested after an earlier session cannot end this one at once.
        StopComs = False
        StatusBar.Items(0).Text = Lang.Translate("Conectado")
        Dim tmp As New iIniciarConexionServidor(AddressOf IniciarConexionServidor)
        ' Started before the display program so the pipe exists when the program tries to connect.
        Dim espera_cliente As IAsyncResult = tmp.BeginInvoke(Nothing, Nothing)

        ' The display program is the selected list entry plus ".exe" in the per-user sinoptics
        ' folder, in the system's own separators (Mono finds the program's .config only so).
        Call Process.Start(Replace((Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\sinoptics" & "\") + ListaSinopticos.SelectedItem + ".exe", "\", IO.Path.DirectorySeparatorChar))
        ' Names and units go only once, so the loop waits (10 s at most) for the program to connect.
        espera_cliente.AsyncWaitHandle.WaitOne(10000)

        Do 'Realtime loop
            ' Names and units are sent once per session. If ReadIOParameter fails, or the display
            ' program has not connected yet, LoadText stays False and the send is retried on the
            ' next pass.
            If Not CurrentCom.LoadText Then 'We send all the names right now
                If Comms.ReadIOParameter(CurrentCom.Modelo, OptionLocal.Checked) Then 'We retrieve the names
                    CurrentCom.LoadText = True
                    'enviar nombres entradas digitales
                    Dim mensaje As String = Me.Estacion & "|" & tipos_mensaje.ENVIO_NOMBRES & "|"
                    For i As Integer = 0 To 7
                        mensaje &= (CERO_INT + i + 21).ToString & ":" & ChanelIdToName(CurrentCom.Estacion, CERO_INT + i + 21) & ";"
                    Next i
                    ' Only this first send decides whether the block is retried; the results of
                    ' the later sends are not checked.
                    If Not EnviarMensajeCliente(mensaje) Then CurrentCom.LoadText = False

                    'enviar nombres de las temperaturas
                    mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_NOMBRES & "|"
                    For i As Integer = 0 To 7
                        ' Names for ids 12 to 19; the next message sends the units for the same
                        ' ids.
                        mensaje &= (CERO_INT + i + 12).ToString & ":" & ChanelIdToName(CurrentCom.Estacion, CERO_INT + i + 12) & ";"
                    Next i
                    EnviarMensajeCliente(mensaje)

                    'enviar unidades de las temperaturas
                    mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_UNIDADES & "|"
                    For i As Integer = 0 To 7
                        mensaje &= (CERO_INT + i + 12).ToString & ":" & ChanelIdToUnit(CurrentCom.Estacion, CERO_INT + i + 12) & ";"
                    Next i
                    EnviarMensajeCliente(mensaje)

                    ' The model adds ids 0 to 3 for these two models, or ids 105 to 108 for the
                    ' two below.
                    If (CurrentCom.Modelo = NEMOS_ALIAS Or CurrentCom.Modelo = TCR200_ALIAS) Then

                        'enviar nombres pulsos
                        mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_NOMBRES & "|"
                        For i As Integer = 0 To 3
                            mensaje &= (CERO_INT + i + 0).ToString & ":" & ChanelIdToName(CurrentCom.Estacion, CERO_INT + i + 0) & ";"
                        Next i
                        EnviarMensajeCliente(mensaje)

                        'enviar unidades de los pulsos
                        mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_UNIDADES & "|"
                        For i As Integer = 0 To 3
                            mensaje &= (CERO_INT + i + 0).ToString & ":" & ChanelIdToUnit(CurrentCom.Estacion, CERO_INT + i + 0) & ";"
                        Next i
                        EnviarMensajeCliente(mensaje)
                    End If
                    If (CurrentCom.Modelo = HERMES_LC2_ALIAS Or CurrentCom.Modelo = HERMES_LC1_ALIAS) Then

                        'enviar nombres canales ENTRADA0 a ENTRADA 3.
                        mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_NOMBRES & "|"
                        For i As Integer = 0 To 3
                            mensaje &= (i + 105).ToString & ":" & ChanelIdToName(CurrentCom.Estacion, i + 105) & ";"
                        Next i
                        EnviarMensajeCliente(mensaje)

                        'enviar unidades canales ENTRADA0 a ENTRADA 3.
                        mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_UNIDADES & "|"
                        For i As Integer = 0 To 3
                            mensaje &= (i + 105).ToString & ":" & ChanelIdToUnit(CurrentCom.Estacion, i + 105) & ";"
                        Next i
                        EnviarMensajeCliente(mensaje)
                    End If

                    'enviar nombres canales ENTRADA
                    mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_NOMBRES & "|"
                    ' Ids 29 to 60 are sent for every model, while their values are sent only for
                    ' TCR200.
                    For i As Integer = 0 To 31
                        mensaje &= (i + 29).ToString & ":" & ChanelIdToName(CurrentCom.Estacion, i + 29) & ";"
                    Next i
                    EnviarMensajeCliente(mensaje)

                    'enviar unidades canales ENTRADA
                    mensaje = Me.Estacion & "|" & tipos_mensaje.ENVIO_UNIDADES & "|"
                    For i As Integer = 0 To 31
                        mensaje &= (i + 29).ToString & ":" & ChanelIdToUnit(CurrentCom.Estacion, i + 29) & ";"
                    Next i
                    EnviarMensajeCliente(mensaje)

                End If
            End If
            ' One read per pass. When it fails nothing is sent on this pass, but the stop check
            ' below still runs.
            If Comms.ReadRealTime(CurrentCom.Modelo, OptionLocal.Checked) Then
                'enviar valores entradas digitales bcnts
                strMensajeATransmitir = Me.Estacion & "|" & tipos_mensaje.ENVIO_DATOS & "|"
                For i As Integer = 0 To 7
                    ' Counters and flows are interleaved, as in "4:c0;12:f0;5:c1;13:f1;...". "R"
                    ' keeps full round-trip precision and uses the current culture's decimal
                    ' separator.
                    strMensajeATransmitir &= (CERO_INT + i + 4).ToString & ":" & RealTime.DIG_CNT(i).ToString("R") & ";"
                    strMensajeATransmitir &= (CERO_INT + i + 12).ToString & ":" & RealTime.DIG_FLOW(i).ToString("R") & ";"
                Next i
                EnviarMensajeCliente(strMensajeATransmitir)

                'enviar valores entradas analógicas
                strMensajeATransmitir = Me.Estacion & "|" & tipos_mensaje.ENVIO_DATOS & "|"
                For i As Integer = 0 To 3
                    strMensajeATransmitir &= (CERO_INT + i + 0).ToString & ":" & RealTime.AnalogIn(i).ToString("R") & ";"
                Next i
                EnviarMensajeCliente(strMensajeATransmitir)

                'enviar valores temperaturas
                strMensajeATransmitir = Me.Estacion & "|" & tipos_mensaje.ENVIO_DATOS & "|"
                For i As Integer = 0 To 7
                    ' Ids 85 to 92 use the default string conversion rather than "R".
                    strMensajeATransmitir &= (CERO_INT + i + 85).ToString & ":" & RealTime.AuxIn(i) & ";"
                Next i
                EnviarMensajeCliente(strMensajeATransmitir)

                'enviar valores entradas digitales
                strMensajeATransmitir = Me.Estacion & "|" & tipos_mensaje.ENVIO_DATOS & "|"
                For i As Integer = 0 To 7
                    ' Tests bit i of DigitalIn. For example, DigitalIn = 5 gives "1" for ids 21
                    ' and 23 and "0" for ids 22 and 24 to 28.
                    If (RealTime.DigitalIn And 2 ^ i) Then
                        strMensajeATransmitir &= (CERO_INT + i + 21).ToString & ":" & "1" & ";"
                    Else
                        strMensajeATransmitir &= (CERO_INT + i + 21).ToString & ":" & "0" & ";"

                    End If
                Next i
                EnviarMensajeCliente(strMensajeATransmitir)

                'enviar valores flags
                strMensajeATransmitir = Me.Estacion & "|" & tipos_mensaje.ENVIO_DATOS & "|"
                For i As Integer = 0 To 15
                    ' Same bit test over 16 bits, giving ids 61 to 76.
                    If (RealTime.Flag And 2 ^ i) Then
                        strMensajeATransmitir &= (CERO_INT + i + 61).ToString & ":" & "1" & ";"
                    Else
                        strMensajeATransmitir &= (CERO_INT + i + 61).ToString & ":" & "0" & ";"
                    End If
                Next i
                EnviarMensajeCliente(strMensajeATransmitir)

                'enviar valores hermes
                strMensajeATransmitir = Me.Estacion & "|" & tipos_mensaje.ENVIO_DATOS & "|"
                For i As Integer = 0 To 3
                    ' Ids 93 to 96.
                    strMensajeATransmitir &= (CERO_INT + i + 93).ToString & ":" & RealTime.Math(i).ToString("R") & ";"
                Next i
                EnviarMensajeCliente(strMensajeATransmitir)

                If CurrentCom.Modelo = TCR200_ALIAS Then
                    'enviar valores modbus
                    strMensajeATransmitir = Me.Estacion & "|" & tipos_mensaje.ENVIO_DATOS & "|"
                    ' Values for ids 29 to 60, matching the names and units sent once at the
                    ' start.
                    For i As Integer = 0 To 31
                        strMensajeATransmitir &= (CERO_INT + i + 29).ToString & ":" & RealTime.MODBUSIn(i).ToString("R") & ";"
                    Next i
                    EnviarMensajeCliente(strMensajeATransmitir)
                End If

            End If
            ' The loop also stops when the link drops. The close message is written before the
            ' pipe is disconnected; the display program still reads what was written.
            If StopComs Or Not CurrentCom.OnLine Then
                StopComs = False

                ' The device link closes first, then the close message is sent, then the pipe is
                ' released.
                Comms.CloseComs(OptionLocal.Checked)
                Me.desconectar_cliente()
                Me.CerrarConexionServidor()
                StatusBar.Items(0).Text = Lang.Translate("Sin conexión")
                Exit Do

            End If
            ' Lets stop clicks and repaints through. The loop has no delay, so its pace is set by
            ' ReadRealTime.
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' The Nothing check lets both FormClosing and the loop call this without failing the second
    ''' time.
    ''' </summary>
    Private Sub CerrarConexionServidor()
        If Me.pipeServidor IsNot Nothing Then
            Try

                ' Disconnect fails when no client connected; the pipe is closed either way, so a
                ' display program started later does not connect to a pipe nobody serves.
                pipeServidor.Disconnect()
            Catch ex As Exception

            Finally
                pipeServidor.Dispose()
                Me.pipeServidor = Nothing
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns False on any write error, including a Nothing pipeServidor or a client that has gone
    ''' away; callers use this only for the first names message.
    ''' </summary>
    Private Function EnviarMensajeCliente(mensaje As String) As Boolean
        Dim bytes As Byte()
        Dim longitud As Integer


        ' The text is sent as UTF-16, so the reader must decode it as Unicode. The pipe is a byte
        ' stream, so vbLf ends each message and the reader takes it line by line.
        bytes = System.Text.Encoding.Unicode.GetBytes(mensaje & vbLf)
        longitud = bytes.Length
        Try
            pipeServidor.Write(bytes, 0, longitud)

            EnviarMensajeCliente = True
        Catch ex As Exception
            EnviarMensajeCliente = False
        End Try

    End Function
    Private Sub desconectar_cliente()
        Dim cadena_cliente As String
        ' For station "E1" this sends "E1|1|20:---;".
        cadena_cliente = Estacion & "|" & tipos_mensaje.CIERRE_CONEXION & "|" & 20 & ":---;"
        EnviarMensajeCliente(cadena_cliente)
    End Sub
    ''' <summary>
    ''' The order of checks matters. A remote selection with any GSM status other than 8 returns
    ''' "Error" even while this form owns the link, so FormClosing then does not block. "Own" relies
    ''' on Servicio matching the "NEMOS_TREAL" name passed to StartComs.
    ''' </summary>
    Private Function CheckComs() As String


        If OptionRemota.Checked And Comms.Raltefen.GsmStatus <> 8 Then
            'GSM error
            CheckComs = "Error"
            Exit Function
        End If
        If CurrentCom.Estacion = "" Then
            'Free System
            CheckComs = "Free"
            Exit Function
        End If
        If CurrentCom.Servicio = "NEMOS_TREAL" Then
            'it's own of this service
            CheckComs = "Own"
            Exit Function
        End If

        CheckComs = "Busy"
        Exit Function
    End Function

    ''' <summary>
    ''' Lists every .exe in the per-user sinoptics folder with its last four characters removed, so
    ''' "PorDefecto.exe" appears as "PorDefecto". That entry is preselected; when no file has that
    ''' exact name, Aux stays 0 and the first entry is selected.
    ''' </summary>
    Public Overloads Function LoadSinoptics() As Boolean
        Dim Aux, Num As Integer
        Dim Archivo As String
        LoadSinoptics = False
        Num = 0
        For Each Archivo In My.Computer.FileSystem.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\sinoptics\", FileIO.SearchOption.SearchTopLevelOnly, "*.exe")
            Archivo = My.Computer.FileSystem.GetName(Archivo)
            Archivo = Strings.Left(Archivo, Archivo.Length - 4)
            If Archivo = "PorDefecto" Then Aux = Num
            ListaSinopticos.Items.Add(Archivo)
            Num = Num + 1
        Next
        ListaSinopticos.SelectedIndex = Aux
        LoadSinoptics = True
    End Function
End Class
