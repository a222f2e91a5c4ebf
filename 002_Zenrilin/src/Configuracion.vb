' Shows the program's settings on a form, lets the user edit them and writes them back with the
' Visual Basic GetSetting/SaveSetting store under the MANUFACTURER and PNAME keys. On load, every
' caption is passed through Lang.Translate, the combo lists are filled, and each stored string is
' mapped onto a control: flags become check states and numbers become list indexes. Aceptar
' reverses that mapping, but only after the numeric text boxes pass CheckInt. It then updates
' BDPath, reloads the stations, applies a language change and calls Comms.LoadConf before closing.
' Cancelar closes without writing anything. The checkbox handlers keep dependent frames and lists
' enabled only while their box is ticked.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Net.Dns

Friend Class Configuracion
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The combo lists must be filled before any SelectedIndex is set from a stored value, because
	''' an index into an empty list is out of range.
	''' </summary>
	Private Sub Configuracion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intPort As Integer
        Dim strVal As String
        Dim localAddr As System.Net.IPAddress

        'Load menu texts according to selected language
        AlarmBeep.Text = Lang.Translate("Habilitar alertas sonoras")
        LabelPuerto.Text = Lang.Translate("Puerto:")
        TCPIPComEnabled.Text = Lang.Translate("Habilitar comunicación TCPIP")
        FrameAlerta.Text = Lang.Translate("Alertas sonoras")
        LabelRepe.Text = Lang.Translate("Repetición:")
        LabelSonido.Text = Lang.Translate("Sonido:")
        CambiarBut.Text = Lang.Translate("Cambiar")
        RPCambiarBut.Text = Lang.Translate("Cambiar")
        LabelHora.Text = Lang.Translate("Hora de generación:")
        LabelRutaReport.Text = Lang.Translate("Ruta de los informes:")
        CancelBut.Text = Lang.Translate("Cancelar")
        Me.Text = Lang.Translate("Configuración")
        FrameComs.Text = Lang.Translate("Parametros de comunicación")
        FrameBBDD.Text = Lang.Translate("Bases de Datos")
        FrameGeneral.Text = Lang.Translate("General")
        LabelCaducidadAlarmas.Text = Lang.Translate("Caducidad base de datos alarmas:")
        LabelCaducidadHistorico.Text = Lang.Translate("Caducidad base de datos históricos:")
        LabelGsmCom.Text = Lang.Translate("Puerto para comunicación remota:")
        LabelLocalCom.Text = Lang.Translate("Puerto para comunicación local:")
        LabelInitString.Text = Lang.Translate("Cadena inicializacion modem:")
        LabelMonth1.Text = Lang.Translate("meses")
        LabelMonth2.Text = Lang.Translate("meses")
        LabelRuta.Text = Lang.Translate("Ruta de la base de datos:")
        LabelRutaINIConfig.Text = Lang.Translate("Ruta de los archivos de configuración de estaciones:")
        OKBut.Text = Lang.Translate("Aceptar")
        RemoteComEnabled.Text = Lang.Translate("Habilitar comunicación remota")
        SMSEnabled.Text = Lang.Translate("Habilitar recepción de alarmas SMS")
        CMSLabel.Text = Lang.Translate("Centro de servicio de SMS:")
        FrameOpciones.Text = Lang.Translate("Opciones")
        CheckEnvSMS.Text = Lang.Translate("Mostrar ""Enviar SMS""")
        CheckGraficos.Text = Lang.Translate("Mostrar ""Graficos""")
        CheckHistoricos.Text = Lang.Translate("Mostrar ""Históricos""")
        CheckTReal.Text = Lang.Translate("Mostrar ""Tiempo Real""")
        PassBut.Text = Lang.Translate("Cambiar contraseña de administrador")
        FolderBrowserDialog1.Description = Lang.Translate("NOTA: la carpeta que elija debe tener permisos de escritura para el usuario actual")
        FrameInformes.Text = Lang.Translate("Informes automáticos")
        CheckHistorAsAlarm.Text = Lang.Translate("Tratar registros por evento como alarmas")

        ' Add combo items
        ComboRepe.Items.Add("5s")
        ComboRepe.Items.Add("10s")
        ComboRepe.Items.Add("30s")
        ComboRepe.Items.Add("1m")
        ComboRepe.Items.Add("5m")
        ComboRepe.Items.Add("10m")
        ComboSonido.Items.Add(Lang.Translate("Beep"))
        ComboSonido.Items.Add(Lang.Translate("Despertador"))
        ComboSonido.Items.Add(Lang.Translate("Barco"))
        ' Add serial ports
        intPort = 1
        ' Fills COM1 to COM255 into both port lists, so index i always holds "COM" & (i + 1).
        ' Format with an empty pattern gives plain digits. A stored port number n is therefore
        ' shown by index n - 1: the default "1" selects COM1, and a stored "0" gives index -1,
        ' which leaves no port selected.
        Do While intPort <= 255
            PuertoRemota.Items.Add("COM" + Format(intPort, ""))
            PuertoLocal.Items.Add("COM" + Format(intPort, ""))
            intPort = intPort + 1
        Loop
        ' Get configuration
        PuertoRemota.SelectedIndex = CInt(Val(GetSetting(MANUFACTURER, PNAME, "GsmComPort", "1")) - 1)
        ' The order of the speeds must match the Select Case indexes below. Aceptar saves Val of
        ' the selected text, so the stored value is the plain number.
        VelocidadRemota.Items.Add("9600")
        VelocidadRemota.Items.Add("19200")
        VelocidadRemota.Items.Add("38400")
        VelocidadRemota.Items.Add("57600")
        VelocidadRemota.Items.Add("115200")
        VelocidadRemota.Items.Add("230400")
        VelocidadRemota.Items.Add("460800")
        VelocidadRemota.Items.Add("921600")
        ' Val returns 0 for an unreadable or missing value, and the default "1" matches no case.
        ' Any speed not in the list falls to Case Else and shows 9600. For example, "115200"
        ' selects index 4.
        Select Case Val(GetSetting(MANUFACTURER, PNAME, "GsmComBaud", "1"))
            Case 9600 : VelocidadRemota.SelectedIndex = 0
            Case 19200 : VelocidadRemota.SelectedIndex = 1
            Case 38400 : VelocidadRemota.SelectedIndex = 2
            Case 57600 : VelocidadRemota.SelectedIndex = 3
            Case 115200 : VelocidadRemota.SelectedIndex = 4
            Case 230400 : VelocidadRemota.SelectedIndex = 5
            Case 460800 : VelocidadRemota.SelectedIndex = 6
            Case 921600 : VelocidadRemota.SelectedIndex = 7
            Case Else : VelocidadRemota.SelectedIndex = 0
        End Select
        ' Uses the same mapping as the remote port: a stored "4" selects index 3, which is "COM4".
        PuertoLocal.SelectedIndex = CInt(Val(GetSetting(MANUFACTURER, PNAME, "LocalComPort", "1")) - 1)
        ' Flags are stored as "1" or "0". Only an exact "1" ticks the box; any other text leaves
        ' it unticked.
        If GetSetting(MANUFACTURER, PNAME, "SMSEnabled", "0") = "1" Then
            SMSEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            SMSEnabled.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If GetSetting(MANUFACTURER, PNAME, "GsmEnabled", "0") = "1" Then
            RemoteComEnabled.CheckState = System.Windows.Forms.CheckState.Checked
            ' Port and speed follow the box as in RemoteComEnabled_CheckStateChanged, which does
            ' not run when the box is left unchecked.
            PuertoRemota.Enabled = True
            VelocidadRemota.Enabled = True
        Else
            RemoteComEnabled.CheckState = System.Windows.Forms.CheckState.Unchecked
            PuertoRemota.Enabled = False
            VelocidadRemota.Enabled = False
        End If
        If GetSetting(MANUFACTURER, PNAME, "GsmDebug", "0") = "1" Then
            CheckDebug.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            CheckDebug.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Alarm Beep
        If GetSetting(MANUFACTURER, PNAME, "AlarmBeep", "0") = "1" Then
            AlarmBeep.CheckState = System.Windows.Forms.CheckState.Checked
            FrameAlerta.Enabled = True
        Else
            AlarmBeep.CheckState = System.Windows.Forms.CheckState.Unchecked
            FrameAlerta.Enabled = False
        End If

        ' AlarmRepeat holds an index into ComboRepe, from 0 ("5s") to 5 ("10m"). For example, "3"
        ' shows "1m". A value of 6 or more leaves the list with no selection, and a non-numeric
        ' value reads as 0.
        strVal = GetSetting(MANUFACTURER, PNAME, "AlarmRepeat", "0")
        If Val(strVal) < 6 Then
            ComboRepe.SelectedIndex = CInt(Val(strVal))
        End If
        ' AlarmSound is stored as an index, not text, because the three sound names are
        ' translated. Values 0 to 2 map to Beep, Despertador and Barco.
        strVal = GetSetting(MANUFACTURER, PNAME, "AlarmSound", "0")
        If Val(strVal) < 3 Then
            ComboSonido.SelectedIndex = CInt(Val(strVal))
        End If
        'opciones
        If GetSetting(MANUFACTURER, PNAME, "HistorEn", "1") = "1" Then
            CheckHistoricos.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            CheckHistoricos.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If GetSetting(MANUFACTURER, PNAME, "GraphEn", "1") = "1" Then
            CheckGraficos.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            CheckGraficos.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If GetSetting(MANUFACTURER, PNAME, "RealTEn", "1") = "1" Then
            CheckTReal.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            CheckTReal.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If GetSetting(MANUFACTURER, PNAME, "SendSMSEn", "1") = "1" Then
            CheckEnvSMS.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            CheckEnvSMS.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' The TCP frame follows the box here for the same reason as FrameAlerta.
        If GetSetting(MANUFACTURER, PNAME, "TCPIPEn", "0") = "1" Then
            TCPIPComEnabled.CheckState = System.Windows.Forms.CheckState.Checked
            FrameTCP.Enabled = True
        Else
            TCPIPComEnabled.CheckState = System.Windows.Forms.CheckState.Unchecked
            FrameTCP.Enabled = False
        End If

        If GetSetting(MANUFACTURER, PNAME, "HistorAsAlarm", "0") = "1" Then
            CheckHistorAsAlarm.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            CheckHistorAsAlarm.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Text fields are loaded raw. They are checked for numbers only when Aceptar is pressed.
        CMSText.Text = GetSetting(MANUFACTURER, PNAME, "CMS", "")
        AlarmExpire.Text = GetSetting(MANUFACTURER, PNAME, "AlarmExpire", "0")
        HistExpire.Text = GetSetting(MANUFACTURER, PNAME, "HistExpire", "0")
        ' Each path defaults to the user's ApplicationData folder plus ApplicationDataPath, and
        ' the station files default to a "\stations" folder inside it. The Cambiar buttons use the
        ' same defaults to open their dialogs.
        BDPathText.Text = GetSetting(MANUFACTURER, PNAME, "BD_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + ApplicationDataPath)
        INIConfigPathText.Text = GetSetting(MANUFACTURER, PNAME, "INI_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + ApplicationDataPath + "\stations")
        RPPathText.Text = GetSetting(MANUFACTURER, PNAME, "RP_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + ApplicationDataPath)
        ' Only the time of day matters. The picker's minimum date is joined with the stored
        ' "HH:mm:ss" text, and Option Strict Off converts the result to a Date. For example,
        ' "06:30:00" becomes that minimum date at 06:30. Aceptar saves only the time part.
        DTPicker.Value = DTPicker.MinDate & " " & GetSetting(MANUFACTURER, PNAME, "RP_Time", "00:00:00")

        InitString.Text = GetSetting(MANUFACTURER, PNAME, "InitString", "")
        ' The machine name is resolved on every load, even when a Localhost value is already
        ' stored, because the argument is evaluated before GetSetting runs. Its first address is
        ' the default shown.
        localAddr = System.Net.Dns.Resolve(System.Environment.MachineName).AddressList(0)
        LocalHost.Text = GetSetting(MANUFACTURER, PNAME, "Localhost", localAddr.ToString)
        Puerto.Text = GetSetting(MANUFACTURER, PNAME, "TCPIPPort", "0")

        ' Añadimos los idiomas disponibles
        Me.ComboLang.Items.Clear()
        ' intPort is reused as a plain counter. Slots 0 to 10 are checked, and each non-empty
        ' language name is appended. LangSel is 1-based against this list: it is read back as
        ' SelectedIndex + 1 in Aceptar.
        For intPort = 0 To 10
            If Lang.GetLangName(intPort) <> "" Then
                ComboLang.Items.Add(Lang.GetLangName(intPort))
            End If
        Next
        ComboLang.SelectedIndex = Lang.LangSel - 1
    End Sub
	
	''' <summary>
	''' Every check runs before the first SaveSetting. If any numeric field fails, the method
	''' returns with nothing written and the form still open.
	''' </summary>
	Private Sub OKBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKBut.Click
        Dim sGsmEn, sAlarmBeep, sDebug, sEnvSMS, sTReal, sGraf, sHist, sSMSEnabled, sHoraR, strPort, sTCPIPOn, sHistorInAlarm As String

        'Check parameters
        If RemoteComEnabled.CheckState = System.Windows.Forms.CheckState.Checked Then
            sGsmEn = "1"
        Else
            sGsmEn = "0"
        End If
        If SMSEnabled.CheckState = System.Windows.Forms.CheckState.Checked Then
            sSMSEnabled = "1"
        Else
            sSMSEnabled = "0"
        End If
        If CheckDebug.CheckState = System.Windows.Forms.CheckState.Checked Then
            sDebug = "1"
        Else
            sDebug = "0"
        End If
        If AlarmBeep.CheckState = System.Windows.Forms.CheckState.Checked Then
            sAlarmBeep = "1"
        Else
            sAlarmBeep = "0"
        End If
        ' In OLE colour order the low byte is red, so &HFF paints the failing box red. The later
        ' fields are not checked until this one passes.
        If Not CheckInt((CMSText.Text)) Then
            CMSText.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            MsgBox(Lang.Translate("No es un valor numerico valido"))
            Exit Sub
        End If
        If Not CheckInt((AlarmExpire.Text)) Then
            AlarmExpire.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            MsgBox(Lang.Translate("No es un valor numerico valido"))
            Exit Sub
        End If
        If Not CheckInt((HistExpire.Text)) Then
            HistExpire.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            MsgBox(Lang.Translate("No es un valor numerico valido"))
            Exit Sub
        End If
        If CheckHistoricos.CheckState = System.Windows.Forms.CheckState.Checked Then
            sHist = "1"
        Else
            sHist = "0"
        End If
        If CheckGraficos.CheckState = System.Windows.Forms.CheckState.Checked Then
            sGraf = "1"
        Else
            sGraf = "0"
        End If
        If CheckTReal.CheckState = System.Windows.Forms.CheckState.Checked Then
            sTReal = "1"
        Else
            sTReal = "0"
        End If
        If CheckEnvSMS.CheckState = System.Windows.Forms.CheckState.Checked Then
            sEnvSMS = "1"
        Else
            sEnvSMS = "0"
        End If
        If TCPIPComEnabled.CheckState = System.Windows.Forms.CheckState.Checked Then
            sTCPIPOn = "1"
        Else
            sTCPIPOn = "0"
        End If
        If CheckHistorAsAlarm.CheckState = System.Windows.Forms.CheckState.Checked Then
            sHistorInAlarm = "1"
        Else
            sHistorInAlarm = "0"
        End If
        ' The TCP port is validated last, but it is still checked before any value is saved.
        If Not CheckInt((Puerto.Text)) Then
            Puerto.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            MsgBox(Lang.Translate("No es un valor numerico valido"))
            Exit Sub
        End If

        ' Save configuration
        SaveSetting(MANUFACTURER, PNAME, "GsmEnabled", sGsmEn)
        SaveSetting(MANUFACTURER, PNAME, "SMSEnabled", sSMSEnabled)
        SaveSetting(MANUFACTURER, PNAME, "CMS", CMSText.Text)
        SaveSetting(MANUFACTURER, PNAME, "GsmDebug", sDebug)
        SaveSetting(MANUFACTURER, PNAME, "AlarmBeep", sAlarmBeep)
        ' List indexes are saved rather than captions, matching how Load turns them back into
        ' SelectedIndex values.
        SaveSetting(MANUFACTURER, PNAME, "AlarmRepeat", CStr(ComboRepe.SelectedIndex))
        SaveSetting(MANUFACTURER, PNAME, "AlarmSound", CStr(ComboSonido.SelectedIndex))
        ' Mid from position 4 drops the "COM" prefix. "COM12" is saved as "12", which Load later
        ' turns into index 11.
        SaveSetting(MANUFACTURER, PNAME, "GsmComPort", Mid(PuertoRemota.SelectedItem.ToString, 4))
        ' Val turns the speed text, for example "230400", into the number that Load's Select Case
        ' matches.
        SaveSetting(MANUFACTURER, PNAME, "GsmComBaud", CStr(Val(VelocidadRemota.SelectedItem.ToString)))
        SaveSetting(MANUFACTURER, PNAME, "LocalComPort", Mid(PuertoLocal.SelectedItem.ToString, 4))
        SaveSetting(MANUFACTURER, PNAME, "AlarmExpire", AlarmExpire.Text)
        SaveSetting(MANUFACTURER, PNAME, "HistExpire", HistExpire.Text)
        ' Only the time part is stored, in 24-hour form, which is the layout Load appends to the
        ' minimum date.
        SaveSetting(MANUFACTURER, PNAME, "RP_Time", DTPicker.Value.ToString("HH:mm:ss"))

        SaveSetting(MANUFACTURER, PNAME, "HistorEn", sHist)
        SaveSetting(MANUFACTURER, PNAME, "GraphEn", sGraf)
        SaveSetting(MANUFACTURER, PNAME, "RealTEn", sTReal)
        SaveSetting(MANUFACTURER, PNAME, "SendSMSEn", sEnvSMS)

        SaveSetting(MANUFACTURER, PNAME, "TCPIPEn", sTCPIPOn)
        SaveSetting(MANUFACTURER, PNAME, "HistorAsAlarm", sHistorInAlarm)
        SaveSetting(MANUFACTURER, PNAME, "Localhost", LocalHost.Text)
        SaveSetting(MANUFACTURER, PNAME, "TCPIPPort", Puerto.Text)

        ' BDPath is updated in memory as well as saved. Estaciones.LoadStations is called only
        ' after BD_Path, RP_Path and INI_Path have all been written.
        SaveSetting(MANUFACTURER, PNAME, "BD_Path", BDPathText.Text)
        BDPath = BDPathText.Text
        SaveSetting(MANUFACTURER, PNAME, "RP_Path", RPPathText.Text)
        SaveSetting(MANUFACTURER, PNAME, "INI_Path", INIConfigPathText.Text)
        Estaciones.LoadStations()

        SaveSetting(MANUFACTURER, PNAME, "InitString", InitString.Text)


        ' Changing LangSel and calling General.LoadText happen only when the chosen language
        ' differs. The Idioma key is written on every accept.
        If Lang.LangSel <> ComboLang.SelectedIndex + 1 Then
            Lang.LangSel = ComboLang.SelectedIndex + 1
            General.LoadText()
        End If

        SaveSetting(MANUFACTURER, PNAME, "Idioma", Lang.LangSel)

        ' Comms.LoadConf runs after every setting, including InitString, the ports and the TCP
        ' values, has been saved.
        Comms.LoadConf()

        'unload setup form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is written here. Any edits on the form are lost, because settings are saved only in
    ''' OKBut_Click.
    ''' </summary>
    Private Sub CancelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelBut.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The password dialog is modal and runs whether or not the rest of the form is later accepted.
    ''' </summary>
    Private Sub PassBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PassBut.Click
        NewPass.ShowDialog()
    End Sub

    ''' <summary>
    ''' The port and speed lists are usable only while remote communication is ticked. Load sets the
    ''' same state directly for an unticked start.
    ''' </summary>
    Private Sub RemoteComEnabled_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles RemoteComEnabled.CheckStateChanged
        Dim Disabled As Boolean

        If RemoteComEnabled.CheckState = System.Windows.Forms.CheckState.Checked Then
            Disabled = False
        Else
            Disabled = True
        End If
        PuertoRemota.Enabled = Not Disabled
        VelocidadRemota.Enabled = Not Disabled
    End Sub

    ''' <summary>
    ''' The dialog opens at the saved BD_Path, not at the text box. A folder chosen earlier but not
    ''' yet accepted is not the starting point, and the new choice is saved only by Aceptar.
    ''' </summary>
    Private Sub CambiarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CambiarBut.Click
        FolderBrowserDialog1.SelectedPath = GetSetting(MANUFACTURER, PNAME, "BD_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + ApplicationDataPath)
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BDPathText.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Works like the database path button, but for INI_Path and its "\stations" default.
    ''' </summary>
    Private Sub INICambiarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INICambiarBut.Click
        FolderBrowserDialog1.SelectedPath = GetSetting(MANUFACTURER, PNAME, "INI_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + ApplicationDataPath + "\stations")
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            INIConfigPathText.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    '''  Changes the report path
    ''' </summary>
    Private Sub RPCambiarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RPCambiarBut.Click
        ' The dialog starts at the saved RP_Path. The chosen folder reaches the settings only when
        ' Aceptar is pressed.
        FolderBrowserDialog1.SelectedPath = GetSetting(MANUFACTURER, PNAME, "RP_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + ApplicationDataPath)
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RPPathText.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Keeps the sound frame (repeat and sound lists) usable only while alerts are enabled.
    ''' </summary>
    Private Sub AlarmBeep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmBeep.CheckedChanged
        If AlarmBeep.Checked = True Then
            FrameAlerta.Enabled = True
        Else
            FrameAlerta.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the TCP/IP frame usable only while TCP/IP communication is ticked.
    ''' </summary>
    Private Sub TCPIPComEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCPIPComEnabled.CheckedChanged
        If TCPIPComEnabled.Checked = True Then
            FrameTCP.Enabled = True
        Else
            FrameTCP.Enabled = False
        End If
    End Sub
End Class
