Imports System.ComponentModel
Imports System.Deployment.Application
Imports System.Data.SQLite


Partial Friend Class General
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks the current row of GridNew as read (flag 1) by the ID in column 4, then reloads both
    ''' grids so the message moves to the other list.
    ''' </summary>
    Private Sub LeidoBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LeidoBut.Click
        Dim ID As String
        Dim Msg As String
        Dim BBDD As bd.BaseDatos = Nothing
        If GridNew.SelectedRows.Count > 0 Then
            ID = GridNew.CurrentRow.Cells(4).Value
            ' Actualizar en BBDD
            Call bd.abrir_sms(BBDD, bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
            Msg = "Leido"
            bd.modify_sms_bd(BBDD, ID, Msg, 1)
            Call bd.cerrar_base_datos_sms(BBDD)
            Call LoadMsgFromBD()
        End If
    End Sub

    ''' <summary>
    ''' Marks the current row of GridOld with flag 0, then reloads both grids.
    ''' </summary>
    Private Sub NoLeidoBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NoLeidoBut.Click
        Dim ID As String
        Dim Msg As String
        Dim BBDD As bd.BaseDatos = Nothing
        If GridOld.SelectedRows.Count > 0 Then
            ID = GridOld.CurrentRow.Cells(4).Value
            ' Actualizar en BBDD
            Call bd.abrir_sms(BBDD, bd.LecturaEscritura.Escritura, "", bd.MetodoOrdenacionBD.PrimeroMasReciente, bd.ModoLecturaSMS.Todos, "", "", "", "")
            Msg = "Leido"
            bd.modify_sms_bd(BBDD, ID, Msg, 0)
            Call bd.cerrar_base_datos_sms(BBDD)
            Call LoadMsgFromBD()
        End If
    End Sub

    Private Sub EnviarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EnviarBut.Click
        EnvioSMS.Show()
    End Sub

    Private Sub PararBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PararBut.Click
        TimerSonido.Enabled = False
        PararBut.BackColor = System.Drawing.SystemColors.Control
    End Sub

    Private Sub TimerEstadoComunicaciones_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerEstadoComunicaciones.Tick
        Dim S As String = ""

        ' GsmStatus 0 to 8 maps to a status key, and any other value leaves the panel empty.
        ' Signal levels outside 0 to 32 leave the third panel with its previous text.
        If GetSetting(MANUFACTURER, PNAME, "GsmEnabled", "0") = "1" Then
            ' Gestionar el estado del gsm
            Select Case Comms.Raltefen.GsmStatus
                Case 0 : S = "GsmInvalidPort"
                Case 1 : S = "GsmNotPresent"
                Case 2 : S = "GsmInit"
                Case 3 : S = "GsmSIMNotPresent"
                Case 4 : S = "GsmPINLocked"
                Case 5 : S = "GsmPUKLocked"
                Case 6 : S = "GsmSIMError"
                Case 7 : S = "GsmNotRegistered"
                Case 8 : S = "GsmReady"
            End Select
            StatusBar.Items.Item(0).Text = S
            If Comms.Raltefen.GsmDataConectted Then
                S = "Connected"
            Else
                S = "Not connected"
            End If
            StatusBar.Items.Item(1).Text = S
            Select Case Comms.Raltefen.GsmSignalLevel
                Case 0 : StatusBar.Items.Item(2).Text = Lang.Translate("Sin señal")
                ' Nivel señal: 1-10 = Señal débil
                Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10 : StatusBar.Items.Item(2).Text = Lang.Translate("Señal débil")
                ' Nivel señal: 11-20 = Señal buena
                Case 11, 12, 13, 14, 15, 16, 17, 18, 19, 20 : StatusBar.Items.Item(2).Text = Lang.Translate("Señal buena")
                ' Nivel señal: 21-30 = Señal fuerte
                Case 21, 22, 23, 24, 25, 26, 27, 28, 29, 30 : StatusBar.Items.Item(2).Text = Lang.Translate("Señal fuerte")
                ' Nivel señal: 31-32 = Señal excelente
                Case 31, 32 : StatusBar.Items.Item(2).Text = Lang.Translate("Señal excelente")
                Case Else
            End Select
        Else
            StatusBar.Items.Item(0).Text = ""
            StatusBar.Items.Item(1).Text = ""
            StatusBar.Items.Item(2).Text = ""
        End If

        ' Sonar las alarmas parpadeando el led
        If LedAlarmas.Enabled Then
            If Not LedAlarmas.Visible Then
                LedAlarmas.Visible = True
            Else
                LedAlarmas.Visible = False
            End If
        Else
            LedAlarmas.Visible = False
        End If

        StatusBar.Items.Item(3).Text = Lang.Translate("Clientes conectados: ") & Str(Comms.ConnectedClients)

        ' Control de llegadas de alarmas
        If nueva_alarma = True Then
            nueva_alarma = False
            ' Sonar las alarmas
            TimerSonido.Enabled = False
            TimerSonido.Interval = 100
            ' Hay una alarma
            ' Mensaje en la barra de estado
            NotifyIcon1.ShowBalloonTip(1000, PNAME, Lang.Translate("Se ha recibido una alarma"), ToolTipIcon.Info)
            TimerSonido.Enabled = True
            ' Cargar el último SMS recibido de la base de datos
            Call LoadMsgFromBD()
        End If

        ' Control de llegadas de sms con información de estaciones
        If nuevo_sms_info = True Then
            nuevo_sms_info = False
            Call LoadMsgFromBD()
        End If

        ' Actualizar las estaciones que aparecen en los mapas
        If Alarmas_estaciones_maps_actualizar.Count > 0 And StationMaps.Visible Then
            ' Estación con las alarmas modificadas
            Do While Alarmas_estaciones_maps_actualizar.Count > 0
                StationMaps.Actualizar_alarmas(Alarmas_estaciones_maps_actualizar.Dequeue)
            Loop
        End If

        ' Only one queued line is printed per tick, so a backlog drains one line per tick.
        If TextQ.Count > 0 Then
            Call PrintDescargas(TextQ.Dequeue)
        End If
    End Sub

    ' Tarea de descarga automática de datos
    ' 1.- Comprobar que gsm está habilitado
    ' 2.- Comprobar el estado del puerto y su disponibilidad
    ' 3.- Chequear las estaciones que están programadas para descargar a esta hora
    ' Para cada estación (que cumplan cita de descarga) a la vez
    ' 1.- Si se cumplen las condiciones de poder realizar la descarga => realizarla
    ' 2.- Si no se puede realizar porque está ocupada la línea => a esperar y realizarla en la próxima oportunidad
    ' 3.- Si ya se ha hecho hoy esta descarga, no hay que hacerla de nuevo
    ' 4.- ¿Hay error en algo?=> salir.

    Private Sub TimerSonido_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSonido.Tick
        ' With AlarmBeep off, the first tick stops the timer and clears the button colour, so
        ' nothing sounds.
        If GetSetting(MANUFACTURER, PNAME, "AlarmBeep", "0") = "1" Then
            PararBut.BackColor = System.Drawing.Color.Red
            ' Tras la primera comprobación, versa a repetir según el valor de la pausa
            Select Case Val(GetSetting(MANUFACTURER, PNAME, "AlarmRepeat", "0"))
                Case 0 : TimerSonido.Interval = 5000        '"5 segundos"
                Case 1 : TimerSonido.Interval = 10000       '"10 segundos"
                Case 2 : TimerSonido.Interval = 30000       '"30 segundos"
                Case 3 : TimerSonido.Interval = 60000       '"1 minuto"
                Case 4 : TimerSonido.Interval = 300000      '"5 minutos"
                Case 5 : TimerSonido.Interval = 600000      '"10 minutos"
            End Select
            Select Case Val(GetSetting(MANUFACTURER, PNAME, "AlarmSound", "0"))
                Case 0 : Beep()
                Case 1 : My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\clock-alarm3.wav")
                Case 2 : My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\BoatHorn.wav")
            End Select
        Else
            TimerSonido.Enabled = False
            PararBut.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub

    Private Sub Toolbar_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Barra_Informes.Click, Barra_DHistor.Click, Barra_Configuracion.Click, Barra_Acerca.Click, Barra_Graficas.Click, Barra_Estaciones.Click, Barra_TReal.Click, Barra_Maps.Click
        Dim ThisButton As System.Windows.Forms.ToolStripItem = eventSender
        ' Detectar si hay comunicación activa
        If CurrentCom.OnLine Then
            MsgBox(Lang.Translate("Por favor espere que finalice la comunicación en curso"))
            Exit Sub
        End If
        ' Escoger boton
        Select Case ThisButton.Name
            Case Is = "Barra_DHistor" : Histor.Show()
            Case Is = "Barra_Estaciones"
                ' Hay que pedir la password
                If GetSetting(MANUFACTURER, PNAME, "Pass", "") <> "" Then
                    PassIntro.ShowDialog()
                End If
                If PassIntro.CheckPass Then
                    Estaciones.Show()
                End If
            Case Is = "Barra_Graficas" : Graficas.Show()
            Case Is = "Barra_TReal" : T_Real.Show()
            Case Is = "Barra_Maps"
                StationMaps.Show()
                ' Solo tiene en cuenta el cambio de mapa si ya está visible el formulario
                StationMaps.mostrar_mapa()
            Case Is = "Barra_Informes" : Informes.Show()
            Case Is = "Barra_Configuracion"
                ' Hay que pedir la password
                If GetSetting(MANUFACTURER, PNAME, "Pass", "") <> "" Then
                    PassIntro.ShowDialog()
                End If
                If PassIntro.CheckPass Then
                    Configuracion.Show()
                End If
            Case Is = "Barra_Acerca" : frmAbout.Show()
        End Select
    End Sub

    Private Sub TimerDescargas_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerDescargas.Tick
        Dim dia As Short        ' Para hallar el día de la semana
        Dim nWeek As Short      ' Registro semana act.
        Dim nCont As Short      ' Contador
        ' Descargas automáticas.=========================================================================
        ' Realizar periodicamente por cada estación
        ' Condiciones: Que el gsm esté habilitado y que todo esté funcionando
        '              Que la estación no esté ya en comunicación
        '              - El día de la semana debe estar activo
        '              - La hora actual debe ser mayor que la hora de descarga
        '              - La hora actual menor que la hora limite de descarga= (hora descarga + 10 minutos)
        '              - El día de la última descarga debe ser diferente de hoy
        ' Otra: No hay ninguna espera en la cola de llamadas
        If GetSetting(MANUFACTURER, PNAME, "GsmEnabled", "0") = "1" Then
            ' Valor del día de la semana: 1, 2, 4, 8, 16, 32, 64
            dia = Weekday(Today, FirstDayOfWeek.Monday)
            ' Weekday with Monday as first day gives 1 to 7, so nWeek has one bit set: Monday 1,
            ' Wednesday 4, Sunday 64.
            nWeek = 2 ^ (dia - 1)
            For nCont = 0 To Num_Est - 1
                ' CheckComs is asked again for each station, so after one download ends the next
                ' station in the loop can still start in the same tick.
                If CheckComs() = "Free" Then
                    ' The day test uses Week as a bitmask, and the time window is exclusive at
                    ' both ends: a DownLoadTime of 03:00 lets a download start only after 03:00
                    ' and before 03:10. Outside the window DownLoadDone is reset, so the next
                    ' day's window can start again.
                    If (Nemos(nCont).Week And nWeek) _
                             And (TimeOfDay > Nemos(nCont).DownLoadTime) _
                             And (TimeOfDay < DateAdd(DateInterval.Minute, 10, Nemos(nCont).DownLoadTime)) Then
                        ' Está en hora, hay que resetear la descarga si es necesario
                        If Nemos(nCont).DownLoadDone = False Then
                            ' Sólo se detiene si se inicia una descarga
                            TimerDescargas.Enabled = False
                            ' Iniciar la descarga de datos=========================================
                            Call PrintDescargas(Lang.Translate("Iniciando descarga de ") & Nemos(nCont).Name & "...")
                            ' Descargar datos
                            Comms.Raltefen.GetGsm()
                            If Comms.StartComs(Nemos(nCont).Name, _
                                     "NEMOS_AUTO_HISTOR", False, False) Then
                                Call NemosCall()
                            Else
                                Call PrintDescargas(Lang.Translate("Error de comunicación"))
                            End If
                            Comms.Raltefen.ReleaseGsm()
                            TimerDescargas.Enabled = True
                            ' =====================================================================
                        End If
                    Else
                        ' No está en hora, resetear la variable de descarga hecha
                        Nemos(nCont).DownLoadDone = False
                    End If
                End If
            Next nCont
        End If
    End Sub
    ''' <summary>
    ''' The resume point comes from LAST_HIST_DATE and LAST_HIST_TIME in the station INI. If either
    ''' is empty, the oldest record of that station in the history database is used. If there is
    ''' still nothing, the download starts at 01/01/2000 00:00:00.
    ''' </summary>
    Sub NemosCall()
        Dim Estacion As String
        Dim FechaTmp As String
        Dim HoraTmp As String
        Dim FileStat As String
        Dim FechaInicio As Date
        Dim nRegistros As Long
        Dim ResultDescarga As Boolean
        Dim BBDD As bd.BaseDatos

        If CurrentCom.OnLine Then
            Estacion = CurrentCom.Estacion
            FileStat = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") _
                 & "\" & Estacion & ".ini"
            FechaTmp = IniTools.GetFromINI(Estacion, "LAST_HIST_DATE", FileStat)
            HoraTmp = IniTools.GetFromINI(Estacion, "LAST_HIST_TIME", FileStat)
            If FechaTmp = "" Or HoraTmp = "" Then
                ' SI NO HAY ÚLTIMA FECHA DE HISTÓRICO, HAY QUE BUSCARLA EN LA BBDD
                BBDD = Nothing
                If bd.abrir_historicos(BBDD, bd.LecturaEscritura.Lectura, Estacion, bd.MetodoOrdenacionBD.PrimeroMasAntiguo, "", "00:00:00", "", "00:00:00", Nothing, "") Then
                    ' The date is written as dd/MM/yyyy and parsed back with CDate, which uses the
                    ' current culture, so the round trip relies on a culture that reads the day
                    ' first.
                    FechaTmp = CDate(bd.obtener_dato_BD(BBDD, "Fecha")).ToString("dd/MM/yyyy")
                    HoraTmp = CDate(bd.obtener_dato_BD(BBDD, "Fecha")).ToString("HH:mm:ss")
                    bd.cerrar_base_datos_historicos(BBDD)
                End If
            End If
            If FechaTmp = "" Or HoraTmp = "" Then
                ' No hay ningún registro en la tabla de históricos de esa estación
                ' => descargar desde el 01/01/2000, para todos los canales seleccionados en el fichero INI
                FechaTmp = "01/01/2000"
                HoraTmp = "00:00:00"
            End If
            ' El siguente registro hay que descargarlo
            FechaInicio = CDate(FechaTmp & " " & HoraTmp)
            FechaInicio = FechaInicio.AddSeconds(1)
            Call PrintDescargas(Lang.Translate("Descargando..."))
            'si la comunicación va bien, coger todos los datos
            nRegistros = Comms.ReadHistor(1, _
                      Nothing, _
                     Estacion, _
                     CurrentCom.Modelo, _
                     FechaInicio, _
                     Bar, _
                     ResultDescarga, _
                     #1/1/2300 12:00:00 PM#, _
                     #1/1/1800 12:00:00 PM#)
            Nemos(SearchNemos(Estacion)).DownLoadDone = ResultDescarga
            Call Comms.CloseComs(False)
            If ResultDescarga Then
                Call PrintDescargas(Lang.Translate("Descarga con éxito,") & Str(nRegistros) & Lang.Translate(" registros"))
                ' Actualizar el último día de descarga de datos
                Nemos(SearchNemos(Estacion)).LastDownloadDate = Today
            Else
                Call PrintDescargas(Lang.Translate("Descarga parcial,") & Str(nRegistros) & Lang.Translate(" registros"))
            End If
        Else
            Call PrintDescargas(Lang.Translate("No se pudo establecer la comunicación"))
        End If
    End Sub
    ''' <summary>
    ''' Returns "Free", "Own", "Busy" or "Error". Status 8 is the value shown as GsmReady, and only
    ''' "Free" lets an automatic download start.
    ''' </summary>
    Private Function CheckComs() As String
        ' Si el estado es correcto y no hay ninguna comunicación establecida
        If Comms.Raltefen.GsmStatus = 8 Then
            ' Comprobar el estado del puerto serie
            If CurrentCom.Estacion = "" Then
                Return "Free" ' No hay nadie llamando
            ElseIf CurrentCom.Servicio = "NEMOS_AUTO_HISTOR" Then
                Return "Own"  ' Tiene el control porque esta estación ha iniciado la comunicación
            Else
                Return "Busy" ' Imposible descargar datos ahora mismo
            End If
        Else
            Return "Error"  ' La tarea es imposible de realizar
        End If
    End Function

    Private Sub TimerHistoricoExpira_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerHistoricoExpira.Tick
        Dim horas_expiracion As Double
        If Hour(Now) = Hour(hora_borrado_registros_caducados) And Minute(Now) = Minute(hora_borrado_registros_caducados) Then
            ' Comprobar si hay llamadas, en cuyo caso, hay que posponer esta comprobación durante 5 minutos
            If (Comms.ConnectedClients > 0) Or (Comms.Raltefen.GsmDataConectted = True) Then
                ' The purge time moves 5 minutes forward while a client or the GSM data link is
                ' connected, e.g. 02:00 becomes 02:05. The shifted time is kept for later days.
                hora_borrado_registros_caducados = hora_borrado_registros_caducados.AddMinutes(5)
            Else
                ' Borrar los históricos caducados
                ' Horas de expiración de históricos
                ' Borrar los sms caducados
                If Val(GetSetting(MANUFACTURER, PNAME, "AlarmExpire", "0")) > 0 Then
                    Call BorrarRegistrosBDCaducados(bd.ModoBorradoRegistrosCaducados.SMS, Val(GetSetting(MANUFACTURER, PNAME, "AlarmExpire", "0")))
                End If

                horas_expiracion = Val(GetSetting(MANUFACTURER, PNAME, "HistExpire", "0"))
                If horas_expiracion > 0 Then
                    Call BorrarRegistrosBDCaducados(bd.ModoBorradoRegistrosCaducados.Historicos, CShort(Val(GetSetting(MANUFACTURER, PNAME, "HistExpire", "0"))))
                End If
            End If
        End If
    End Sub

    Private Sub TimerAutoReport_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerAutoReport.Tick
        Dim nCont As Short
        Dim today As Date
        Dim ReportTime As Date = TimeValue(GetSetting(MANUFACTURER, PNAME, "RP_Time", "00:00:00"))
        Dim Args As Informes.ParametrosInforme
        ' Reports start only when hour and minute match RP_Time, so the timer must tick at least
        ' once in that minute.
        If Hour(TimeOfDay) = Hour(ReportTime) And Minute(TimeOfDay) = Minute(ReportTime) Then
            today = Now()
            For nCont = 0 To Num_Est - 1
                ' Hay que generar el informe de esta estación
                If Nemos(nCont).RPAuto = True Then
                    ' PEDIR EL INFORME
                    ' Datos Iniciales-----------------------------
                    Args.Estacion = Nemos(nCont).Name
                    ' The report covers the 24 hours before the moment it runs, not a calendar
                    ' day. The file name carries the run date as Station_dd-MM-yy.csv.
                    Args.Inicio = today.AddDays(-1)
                    Args.Final = today
                    Args.Canal = 113
                    Args.NombreArchivo = GetSetting(MANUFACTURER, PNAME, "RP_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath) _
                                     & "\" & Nemos(nCont).Name & "_" & Now.ToString("dd-MM-yy") & ".csv"
                    ' There is one report worker, so each station waits here for the previous
                    ' report to finish. DoEvents lets timer ticks and clicks run while it waits.
                    While BackgroundCrearInformeAutomatico.IsBusy() ' Evita que se solapen informes
                        My.Application.DoEvents()
                    End While
                    BackgroundCrearInformeAutomatico.RunWorkerAsync(Args)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each entry is a timestamp line followed by the text. Moving the caret to the end keeps the
    ''' newest entry in view.
    ''' </summary>
    Public Sub PrintDescargas(ByRef Text As String)
        ' Escribir texto
        TextDescargas.AppendText(Now.ToString("dd/MM/yyyy HH:mm:ss") & ":" + vbCrLf & Text & vbCrLf)
        TextDescargas.SelectionStart = TextDescargas.Text.Length
    End Sub

    Private Sub BackgroundImportarMDB_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundImportarMDB.DoWork
        ' Dir returns the name only if the file exists. After import the file is renamed,
        ' overwriting any older backup, so it is not imported again on the next start.
        If StrComp(Dir(BDPath & "\historicos.mdb", FileAttribute.Normal), "historicos.mdb", CompareMethod.Text) = 0 Then
            Call bd.importar_BD_MDB_historicos()
            My.Computer.FileSystem.MoveFile(BDPath & "\historicos.mdb", BDPath & "\historicos_backup.mdb", True)
        End If
    End Sub

    Private Sub BackgroundImportarMDB_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundImportarMDB.RunWorkerCompleted
        Call Espera.cerrar_mensaje_espera()
    End Sub

    Private Sub BackgroundEscribirLog_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundEscribirLog.DoWork
        ' Pending entries are appended and then cleared. Once the file passes 1,000,000 bytes it
        ' is deleted, and the next write starts a new file.
        My.Computer.FileSystem.WriteAllText(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\log.txt", entradas_log, True)
        entradas_log = ""
        ' El fichero de log no puede ocupar más de 1Mb
        If My.Computer.FileSystem.GetFileInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\log.txt").Length > 1000000 Then
            ' Limpiar el fichero
            My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\log.txt")
        End If
    End Sub

    Private Sub TimerLog_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerLog.Tick
        ' Guardar las entradas de log en disco sólo cuando se cumpla el intervalo
        If BackgroundEscribirLog.IsBusy = False Then
            BackgroundEscribirLog.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundCrearInformeAutomatico_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundCrearInformeAutomatico.DoWork
        Call Informes.GenerarInformeMaxMin(e.Argument.Estacion, e.Argument.Canal, e.Argument.inicio, e.Argument.final, e.Argument.NombreArchivo)
    End Sub
    Private Sub Ampliar_Log_Descargas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ampliar_Log_Descargas.Click
        Log_Descargas.Show()
        ' The text is copied once when the window opens and does not follow later entries.
        Log_Descargas.TextDescargas.Text = TextDescargas.Text
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Restaurar la ventana principal
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub AbrirZenrilinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirZenrilinToolStripMenuItem.Click
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub CerrarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CerrarToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub General_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' A minimized window leaves the taskbar, so the tray icon is the way back.
        If Me.WindowState = FormWindowState.Minimized Then
            ShowInTaskbar = False
        Else
            ShowInTaskbar = True
            Activate()
        End If
    End Sub

    ''' <summary>
    ''' SizeChanged records Minimized, and Paint compares it with the current state, so the layout
    ''' is redone once after each state change.
    ''' </summary>
    Private Sub General_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Comprobar si la ventana ha cambiado de estado
        If estado_ventana <> Me.WindowState Then
            estado_ventana = Me.WindowState
            Call redimensionar_formulario()
        End If
    End Sub

    Private Sub General_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            estado_ventana = FormWindowState.Minimized
        End If
    End Sub

    ''' <summary>
    ''' All sizes follow the form. With a form height of 1000, TextAlarma is 324 and FrameAlarmas
    ''' 404, TextDescargas is 204 and FrameDescargas 246, and each grid is 346. Column 3 gets the
    ''' grid width minus 292.
    ''' </summary>
    Private Sub redimensionar_formulario()
        ' Esta rutina redimensiona los diferentes controles cuando no está minimizada la ventana
        If Me.WindowState <> FormWindowState.Minimized Then
            ' Frame alarmas
            PararBut.Left = Me.Size.Width - 303
            FrameAlarmas.Left = PararBut.Left
            TextAlarma.Height = CInt(Me.Height * 0.324)
            FrameAlarmas.Height = TextAlarma.Height + 80
            LeidoBut.Top = TextAlarma.Bottom + 7
            NoLeidoBut.Top = LeidoBut.Top

            ' Frame de descargas
            FrameDescargas.Left = PararBut.Left
            FrameDescargas.Top = FrameAlarmas.Bottom + 19
            TextDescargas.Height = CInt(Me.Height * 0.204)
            FrameDescargas.Height = TextDescargas.Height + 42
            Ampliar_Log_Descargas.Top = TextDescargas.Bottom - 1

            EnviarBut.Left = PararBut.Left
            EnviarBut.Top = FrameDescargas.Bottom + 14

            GridNew.Width = FrameAlarmas.Left - 75
            GridNew.Height = CInt(Me.Height * 0.346)
            PictureBox2.Top = GridNew.Bottom + 27
            GridOld.Top = PictureBox2.Bottom
            GridOld.Width = GridNew.Width
            GridOld.Height = GridNew.Height
            PictureBox1.Width = GridNew.Width
            PictureBox2.Width = GridNew.Width
            LedAlarmas.Left = FrameAlarmas.Left - 110
            GridNew.Columns(3).Width = GridNew.Width - 292
            GridOld.Columns(3).Width = GridNew.Columns(3).Width
        End If
    End Sub

End Class
