Option Strict Off
Option Explicit On
Partial Friend Class General
    Inherits System.Windows.Forms.Form

	Private Sub General_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Comms.Dispose()
        Comms = Nothing
        T_Real.Dispose()
        T_Real = Nothing
        Histor.Dispose()
        Histor = Nothing
        Lang.Dispose()
        Lang = Nothing
        NotifyIcon1.Dispose()
        NotifyIcon1 = Nothing
        ' Ends the process at once, so nothing after this line runs, and any other thread or open
        ' form is stopped without its normal shutdown. Cleanup has to happen above.
        System.Diagnostics.Process.GetCurrentProcess.Kill()

    End Sub
	
	Private Sub General_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' The flag is written back only for a user close. Other close reasons never prompt and are
		' never cancelled.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim CloseReason As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		' Saved on every close attempt, even one the user then cancels. Str puts a leading space
		' before positive numbers (Str(2) = " 2"), which Val reads back as 2 at startup.
		SaveSetting(MANUFACTURER, PNAME, "Idioma", Str(Lang.LangSel))
		If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
			If CurrentCom.OnLine Then
                If MsgBox(Lang.Translate("Hay una comunicación en curso, esta seguro de que desea cerrar la aplicacion?"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Cancel = True
                End If
			End If
			eventArgs.Cancel = Cancel
		End If
	End Sub
	
	Private Sub General_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		
		MANUFACTURER = "CONTOSO"
		PNAME = "ERA-SOFT"
		CVERS = "ZENRILIN_01"
        PICON = My.Application.Info.DirectoryPath & "\phone14.ico"
        ApplicationDataPath = "\Contoso\" & PNAME
        NEMOS_ALIAS = "ERA-240"
        TCR120_ALIAS = "ERA-230"
        TCR200_ALIAS = "ERA-250"
        HERMES_LC2_ALIAS = "ERA-235"
		Barra_Acerca.Visible = False 
		Icon = New System.Drawing.Icon(PICON)
		NotifyIcon1.Text = PNAME
        If PICON <> My.Application.Info.DirectoryPath & "\raltefen.ico" Then
                        NotifyIcon1.Icon = Icon
        End If

        Randomize()

        '*** prepara el directorio de configuracion ***
        If StrComp(Dir(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath, FileAttribute.Directory), PNAME, CompareMethod.Text) <> 0 Then
            MkDir(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath)
        End If

        ' A stored BD_Path overrides the default folder. A missing historicos.db3 or sms.db3 is
        ' created there.
        BDPath = GetSetting(MANUFACTURER, PNAME, "BD_Path", System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath)
        If (StrComp(Dir(BDPath & "\historicos.db3"), "historicos.db3", CompareMethod.Text) <> 0) Then
            crear_bd_historicos()
        End If
        If (StrComp(Dir(BDPath & "\sms.db3"), "sms.db3", CompareMethod.Text) <> 0) Then
            crear_bd_sms()
        End If

        ' While an old .mdb file is present, expired records are not purged on this start.
        If (StrComp(Dir(BDPath & "\historicos.mdb"), "historicos.mdb", CompareMethod.Text) = 0) Or (StrComp(Dir(BDPath & "\sms.mdb"), "sms.mdb", CompareMethod.Text) = 0) Then
            If StrComp(Dir(BDPath & "\historicos.mdb"), "historicos.mdb", CompareMethod.Text) = 0 Then
                Espera.mostrar_mensaje_espera("Se ha detectado una Base de Datos en formato antiguo." & vbNewLine & "Se está convirtiendo al nuevo formato...")
                ' The historicos conversion runs on the background worker, so startup goes on
                ' while it converts.
                BackgroundImportarMDB.RunWorkerAsync()
            End If

            If StrComp(Dir(BDPath & "\sms.mdb"), "sms.mdb", CompareMethod.Text) = 0 Then
                ' The sms import is synchronous. The file is then renamed so it is not imported
                ' again, overwriting any earlier sms_backup.mdb.
                importar_BD_MDB_SMS()
                My.Computer.FileSystem.MoveFile(BDPath & "\sms.mdb", BDPath & "\sms_backup.mdb", True)
            End If

        Else
            ' Zero, a missing setting or non-numeric text (Val gives 0) disables purging. CShort
            ' needs a value that fits in a Short (at most 32767), or it throws.
            If CDbl(Val(GetSetting(MANUFACTURER, PNAME, "HistExpire", "0"))) > 0 Then
                BorrarRegistrosBDCaducados(ModoBorradoRegistrosCaducados.Historicos, CShort(Val(GetSetting(MANUFACTURER, PNAME, "HistExpire", "0"))))
            End If
            If CDbl(Val(GetSetting(MANUFACTURER, PNAME, "AlarmExpire", "0"))) > 0 Then
                BorrarRegistrosBDCaducados(ModoBorradoRegistrosCaducados.SMS, CShort(Val(GetSetting(MANUFACTURER, PNAME, "AlarmExpire", "0"))))
            End If
        End If


        '*** generating the main form title ***
        Text = MANUFACTURER & " " & PNAME & " v" & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor)


		RealTime.Initialize()
		Dim i As Integer
		For i = Nemos.GetLowerBound(0) To Nemos.GetUpperBound(0)
			Nemos(i).Initialize()
		Next i
		
		' The language has to be settled before LoadText so labels use it. An empty setting means
		' first run: ask the user and store the answer immediately.
		Lang.Init()
        Dim valor As String
        valor = GetSetting(MANUFACTURER, PNAME, "Idioma", "")
		If valor = "" Then
			Lang.AskUser()
			SaveSetting(MANUFACTURER, PNAME, "Idioma", CStr(Lang.LangSel))
		Else
			Lang.LangSel = CShort(Val(valor))
		End If
		
		Estaciones.LoadStations()
		Comms.LoadConf()
		LoadText()
		LoadMsgFromBD()
		
		' Toolbar indexes 0 to 2 are Históricos, Gráficas and T.Real, as in LoadText. A missing
		' setting counts as enabled.
		If GetSetting(MANUFACTURER, PNAME, "HistorEn", "1") = "1" Then
			Toolbar.Items(0).Visible = True
		Else
			Toolbar.Items(0).Visible = False
		End If
		If GetSetting(MANUFACTURER, PNAME, "GraphEn", "1") = "1" Then
			Toolbar.Items(1).Visible = True
		Else
			Toolbar.Items(1).Visible = False
		End If
		If GetSetting(MANUFACTURER, PNAME, "RealTEn", "1") = "1" Then
			Toolbar.Items(2).Visible = True
		Else
			Toolbar.Items(2).Visible = False
		End If
		If GetSetting(MANUFACTURER, PNAME, "SendSMSEn", "1") = "1" Then
			EnviarBut.Visible = True
		Else
			EnviarBut.Visible = False
		End If
		
		GC.KeepAlive(TimerHistoricoExpira)
        GC.KeepAlive(TimerAutoReport)
        GC.KeepAlive(TimerDescargas)
        GC.KeepAlive(TimerLog)
        GC.KeepAlive(TimerSonido)
        GC.KeepAlive(TimerEstadoComunicaciones)
    End Sub
	
	''' <summary>
	''' Toolbar indexes 0 to 7 and grid columns 0 to 3 must follow the designer order. Column 4
	''' holds the raw SMS and gets no header.
	''' </summary>
	Sub LoadText()
		Toolbar.Items(0).Text = Lang.Translate("Históricos")
		Toolbar.Items(1).Text = Lang.Translate("Gráficas")
		Toolbar.Items(2).Text = Lang.Translate("T.Real")
		Toolbar.Items(3).Text = Lang.Translate("Mapa Estaciones")
		Toolbar.Items(4).Text = Lang.Translate("Informes")
		Toolbar.Items(5).Text = Lang.Translate("Estaciones")
		Toolbar.Items(6).Text = Lang.Translate("Configuración")
		Toolbar.Items(7).Text = Lang.Translate("Acerca de")
		FrameAlarmas.Text = Lang.Translate("Información alarma")
		LabelNew.Text = Lang.Translate("Alarmas no leidas:")
		LabelOld.Text = Lang.Translate("Alarmas leidas:")
		LeidoBut.Text = Lang.Translate("Leido")
		NoLeidoBut.Text = Lang.Translate("No leido")
		EnviarBut.Text = Lang.Translate("Enviar SMS")
		PararBut.Text = Lang.Translate("Parar alerta sonora")
		
		GridNew.Columns(0).HeaderText = Lang.Translate("Fecha")
		GridNew.Columns(1).HeaderText = Lang.Translate("Hora")
		GridNew.Columns(2).HeaderText = Lang.Translate("Estacion")
		GridNew.Columns(3).HeaderText = Lang.Translate("Alarma")
		GridOld.Columns(0).HeaderText = Lang.Translate("Fecha")
		GridOld.Columns(1).HeaderText = Lang.Translate("Hora")
		GridOld.Columns(2).HeaderText = Lang.Translate("Estacion")
		GridOld.Columns(3).HeaderText = Lang.Translate("Alarma")
		FrameDescargas.Text = Lang.Translate("Descargas")
	End Sub
	
	''' <summary>
	''' Rebuilds both grids from the database: unread alarms in GridNew and read ones in GridOld,
	''' oldest first. The LED is enabled only when an unread query returns rows.
	''' </summary>
	Sub LoadMsgFromBD()
		
		Dim datoSMS As String
		Dim Texto As String
        Dim Fecha As Date
        Dim Estacion As String

        GridNew.Rows.Clear()
        GridOld.Rows.Clear()


		Dim basedatos As BaseDatos = Nothing
		Dim basedatosLeidos As BaseDatos
		If abrir_sms(basedatos, LecturaEscritura.Lectura, "", MetodoOrdenacionBD.PrimeroMasAntiguo, ModoLecturaSMS.NoLeidos, "", "", "", "") Then
			LedAlarmas.Enabled = True
			' A true result from abrir_sms means a current row exists, so the body runs once
			' before fila_siguiente_sms is checked.
			Do 
                datoSMS = obtener_dato_BD(basedatos, "Dato")
				' EVENT_NORMAL marks a return to normal, so the text is prefixed with the
				' translated "Restaurado".
				If (ParseSMS(datoSMS, "Motivo") = Motivo.EVENT_NORMAL) Then
                    Texto = Lang.Translate("Restaurado") & " "
				Else
					Texto = ""
                End If

                Fecha = ParseSMS(datoSMS, "Fecha")
                Estacion = ParseSMS(datoSMS, "Estacion")
                Texto = Texto + ParseSMS(datoSMS, "TextoAlarma")
                AddMsgNew(Fecha, Estacion, Texto, datoSMS)

			Loop While fila_siguiente_sms(basedatos)
		Else
			LedAlarmas.Enabled = False
		End If
		
		cerrar_base_datos_sms(basedatos)
		
		basedatosLeidos = Nothing
		If abrir_sms(basedatosLeidos, LecturaEscritura.Lectura, "", MetodoOrdenacionBD.PrimeroMasAntiguo, ModoLecturaSMS.Leidos, "", "", "", "") Then
			Do 
                datoSMS = obtener_dato_BD(basedatosLeidos, "Dato")
				If (ParseSMS(datoSMS, "Motivo") = Motivo.EVENT_NORMAL) Then
                    Texto = Lang.Translate("Restaurado") & " "
				Else
					Texto = ""
                End If

                Fecha = ParseSMS(datoSMS, "Fecha")
                Estacion = ParseSMS(datoSMS, "Estacion")
                Texto = Texto + ParseSMS(datoSMS, "TextoAlarma")
                AddMsgOld(Fecha, Estacion, Texto, datoSMS)

			Loop While fila_siguiente_sms(basedatosLeidos)
		End If
		
		cerrar_base_datos_sms(basedatosLeidos)
		
		GridNew.ClearSelection()
		GridOld.ClearSelection()
	End Sub
	
    Sub AddMsgNew(ByRef fecha As Date, ByRef Estacion As String, ByRef Texto As String, ByRef Data As String)
        ' In these custom formats "/" and ":" are replaced by the current culture's date and time
        ' separators. The raw SMS goes in column 4 so a click can parse it again.
        GridNew.Rows.Add(fecha.ToString("dd/MM/yyyy"), fecha.ToString("HH:mm:ss"), Estacion, Texto, Data)
	End Sub
	
	
    Sub AddMsgOld(ByRef fecha As Date, ByRef Estacion As String, ByRef Texto As String, ByRef Data As String)
        GridOld.Rows.Add(fecha.ToString("dd/MM/yyyy"), fecha.ToString("HH:mm:ss"), Estacion, Texto, Data)
	End Sub

    
    Private Sub GridNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridNew.Click
		Dim alarmtext As String
		If GridNew.SelectedRows.Count > 0 Then
            ' Takes the current row, not the first selected one. Clearing the other grid keeps a
            ' single alarm highlighted across both lists.
            alarmtext = GridNew.CurrentRow.Cells.Item(4).Value
            LoadAlarmText(alarmtext)
		End If
		GridOld.ClearSelection()
	End Sub
    		
    Private Sub GridOld_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOld.Click
        Dim alarmtext As String
        If GridOld.SelectedRows.Count > 0 Then
            alarmtext = GridOld.CurrentRow.Cells.Item(4).Value
            LoadAlarmText(alarmtext)
        End If
        GridNew.ClearSelection()
    End Sub
    
End Class
