' A form for station history: the user picks a station from a tree, downloads its historic log and
' min/max data over a GSM modem or a local serial link, then shows stored records for a date range
' and channel group in a grid and can export them to CSV. Loading fills the tree and both combos,
' and a tree click sets Estacion. StartBut checks the channel with CheckComs, opens the link and
' runs NemosCall. NemosCall downloads, closes the link, moves the period pickers to the downloaded
' range and calls MostrarBut_Click. MostrarBut_Click turns the channel combo into a group code and
' starts BackgroundCargarDatos, whose completion handler binds the resulting DataSet to the grid.
' Estacion and GrupoCanalesSeleccionados are shared by the download, the background load and the
' CSV export.
Option Strict Off
Option Explicit On

Partial Friend Class Histor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last window state seen by Histor_Paint, so the layout is recomputed when the form is
    ''' maximized or restored, which does not raise ResizeEnd.
    ''' </summary>
    Private estado_ventana As System.Windows.Forms.FormWindowState = FormWindowState.Normal

    '-------------------------VARIABLES----------------------------------

    Private Estacion As String 'Estación seleccionada
    ''' <summary>
    ''' Channel group code set in MostrarBut_Click (0 to 11, or 13), then passed to
    ''' HistoricoToDataset and written in the CSV header line.
    ''' </summary>
    Private GrupoCanalesSeleccionados As Short

    Private Sub Histor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Inicializamos variables
        Estacion = ""

        'Rellenamos el TreeView
        MakeTree()

        'Rellenamos el combo con las opciones
        ComboDesde.Items.Add(Lang.Translate("Hoy"))
        ComboDesde.Items.Add(Lang.Translate("Desde ayer"))
        ComboDesde.Items.Add(Lang.Translate("Semana"))
        ComboDesde.Items.Add(Lang.Translate("Mes"))
        ComboDesde.Items.Add(Lang.Translate("Periodo"))

        ' Setting SelectedIndex already raises the change handler; the explicit call applies the
        ' "Hoy" defaults again: both dates now, times 00:00:00 to 23:59:59, period pickers
        ' disabled.
        ComboDesde.SelectedIndex = 0
        Call ComboDesde_SelectedIndexChanged(ComboDesde, New System.EventArgs())

        'Rellenamos el combo de canales
        ComboCanales.Items.Add(Lang.Translate("Por defecto"))
        ComboCanales.Items.Add(Lang.Translate("Analógicos"))
        ComboCanales.Items.Add(Lang.Translate("Auxiliares"))
        ComboCanales.Items.Add(Lang.Translate("Digitales 0-7"))
        ComboCanales.Items.Add(Lang.Translate("Digitales 8-15"))
        ComboCanales.Items.Add(Lang.Translate("Caudal"))
        ComboCanales.Items.Add(Lang.Translate("Totalizadores"))
        ComboCanales.Items.Add(Lang.Translate("Matematicos"))
        ' The MODBUS entries are not translated and are compared against the same literal strings
        ' in MostrarBut_Click.
        ComboCanales.Items.Add("MODBUS 0-7")
        ComboCanales.Items.Add("MODBUS 8-15")
        ComboCanales.Items.Add("MODBUS 16-23")
        ComboCanales.Items.Add("MODBUS 24-31")
        ComboCanales.Items.Add(Lang.Translate("Sondas"))

        ComboCanales.SelectedIndex = 0
        ' This repeats ComboDesde's "today" range; the channel choice itself is only read when
        ' Mostrar is pressed.
        Call ComboDesde_SelectedIndexChanged(ComboDesde, New System.EventArgs())

        'Pasamos las etiquetas al idioma seleccionado
        Title.Text = Lang.Translate("Estación")
        FrameAnteriores.Text = Lang.Translate("Registros almacenados")
        Me.Text = Lang.Translate("Históricos")
        Label_a.Text = Lang.Translate("a")
        LabelCanales.Text = Lang.Translate("Ver canales:")
        LabelDesde.Text = Lang.Translate("Mostrar desde:")
        LabelDesdePeriodo.Text = Lang.Translate("Desde")
        MostrarBut.Text = Lang.Translate("Mostrar")
        StartBut.Text = Lang.Translate("Descargar")
        OptionRemota.Text = Lang.Translate("Remota")
        OptionLocal.Text = Lang.Translate("Local")
        ExportBut.Text = Lang.Translate("Exportar")

        ' Remote is the default, so CheckComs reports "Error" for every action until the GSM
        ' status is 8.
        OptionRemota.Checked = True
    End Sub

    ''' <summary>
    ''' While this form's own download runs, closing is always cancelled; answering Yes only aborts
    ''' the download through Comms.AbortHistor, and the form stays open. In any other CheckComs
    ''' state the form closes.
    ''' </summary>
    Private Sub Histor_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        'Si esta en medio de alguna comunicación preguntamos si se quiere salir
        If CheckComs() = "Own" Then
            If MsgBox(Lang.Translate("Hay una comunicación en curso, realmente desea salir?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Comms.AbortHistor()
                eventArgs.Cancel = True
            Else
                eventArgs.Cancel = True
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Else
            eventArgs.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the "Mostrar desde" choice into a date range. Only the date part matters here, because
    ''' the time pickers are forced to whole days. Example: "Semana" chosen at 10:30 gives FromDate
    ''' = now minus 7 days and ToDate = now, read later as 00:00:00 seven days ago through 23:59:59
    ''' today.
    ''' </summary>
    Private Sub ComboDesde_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboDesde.SelectedIndexChanged
        Dim FromDateTime As Date
        Dim ToDateTime As Date
        Dim enable As Boolean = False
        Select Case ComboDesde.SelectedIndex
            Case 0
                FromDateTime = Now
                ToDateTime = Now

            Case 1
                FromDateTime = Now.AddDays(-1)
                ToDateTime = Now

            Case 2
                FromDateTime = Now.AddDays(-7)
                ToDateTime = Now

            Case 3
                FromDateTime = Now.AddDays(-30)
                ToDateTime = Now

            Case 4
                FromDateTime = Now
                ToDateTime = Now
                ' Only "Periodo" leaves the pickers editable; every other option shows its
                ' computed range read-only.
                enable = True
        End Select

        'Los ajustamos
        FromDate.Value = FromDateTime
        ' The string built from the picker's MinDate and a time is parsed with the current
        ' culture; only its time of day is used later, by BackgroundCargarDatos_DoWork.
        FromTime.Value = CDate(FromTime.MinDate & " 00:00:00")
        ToDate.Value = ToDateTime
        ToTime.Value = CDate(ToTime.MinDate & " 23:59:59")
        Call PeriodEnable(enable)
    End Sub

    'Activa o desactiva los controles para peridodo
    Private Sub PeriodEnable(ByRef Enable As Boolean)
        FromDate.Enabled = Enable
        FromTime.Enabled = Enable
        ToDate.Enabled = Enable
        ToTime.Enabled = Enable
        LabelDesdePeriodo.Enabled = Enable
        Label_a.Enabled = Enable
    End Sub

    'Hace el arbol
    Private Sub MakeTree()
        ' Errors while building the tree are skipped, so a bad station entry does not stop the
        ' form from loading.
        On Error Resume Next

        Dim i As Short

        'Init Vars
        Tree.Nodes.Clear()

        'Add the root
        Tree.Nodes.Add("Root", Lang.Translate("ESTACIONES"))

        ' Each station is added under a path of its group, a backslash and its name, starting from
        ' the global station table Nemos.
        For i = 0 To Num_Est - 1
            AddToTree(Nemos(i).Group & "\" & Nemos(i).Name, Tree)
        Next i
        'Expandimos
        Tree.Nodes.Item(0).Expand()
    End Sub

    'Al pulsar el botón mostrar
    Private Sub MostrarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MostrarBut.Click
        Dim Estado As Integer = 0
        ' While this form's own communication is running, the button does nothing and shows no
        ' message.
        If CheckComs() = "Own" Then Exit Sub
        If Estacion <> "" Then
            Dim temp As String = ComboCanales.SelectedItem.ToString
            ' Matching is by translated text. Text that matches no case leaves
            ' GrupoCanalesSeleccionados at its previous value.
            Select Case temp
                Case Lang.Translate("Por defecto")
                    GrupoCanalesSeleccionados = 0
                Case Lang.Translate("Analógicos")
                    GrupoCanalesSeleccionados = 1
                Case Lang.Translate("Digitales 0-7")
                    GrupoCanalesSeleccionados = 10
                Case Lang.Translate("Digitales 8-15")
                    GrupoCanalesSeleccionados = 11
                Case Lang.Translate("Auxiliares")
                    GrupoCanalesSeleccionados = 2
                Case Lang.Translate("Caudal")
                    GrupoCanalesSeleccionados = 3
                Case Lang.Translate("Totalizadores")
                    GrupoCanalesSeleccionados = 4
                Case Lang.Translate("Matematicos")
                    GrupoCanalesSeleccionados = 5
                Case "MODBUS 0-7"
                    GrupoCanalesSeleccionados = 6
                Case "MODBUS 8-15"
                    GrupoCanalesSeleccionados = 7
                Case "MODBUS 16-23"
                    GrupoCanalesSeleccionados = 8
                Case "MODBUS 24-31"
                    GrupoCanalesSeleccionados = 9
                Case Lang.Translate("Sondas")
                    GrupoCanalesSeleccionados = 13
            End Select
            Title.Text = Lang.Translate("Estación:") & " " & Estacion
            HistoricoToGrid()
        Else
            MsgBox(Lang.Translate("Seleccione la estación"))
        End If
    End Sub

    'Exportar a csv
    Private Sub ExportBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExportBut.Click
        If CheckComs() = "Own" Then Exit Sub
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        GridToCSV()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


    'Botón empezar
    Private Sub StartBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartBut.Click
        Dim CheckComsResult As String
        ' The button stays disabled for the whole call to prevent a second start, and it is
        ' re-enabled on every path at the end.
        StartBut.Enabled = False
        If Estacion <> "" Then
            CheckComsResult = CheckComs()
            ' Only "Free" starts a download. "Own" does nothing, and "Busy" or "Error" show a
            ' message.
            If CheckComsResult = "Free" Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If OptionRemota.Checked Then
                    'modem GSM
                    StatusBar.Items(0).Text = Lang.Translate("Llamando...")
                    'conectamos con el modem GSM y nos preparamos para llamr
                    Comms.Raltefen.GetGsm()
                    'iniciamos comunicación
                    If Comms.StartComs(Estacion, "NEMOS_HISTOR", False, True) Then
                        Call NemosCall()
                    Else
                        StatusBar.Items(0).Text = Lang.Translate("Error, no se pudo establecer la comunicación remota")
                    End If
                    'Dejamos libre el modem
                    Comms.Raltefen.ReleaseGsm()
                Else
                    'puerto serie
                    StatusBar.Items(0).Text = Lang.Translate("Comunicando...")
                    ' Differs from the remote call only in the third argument, and needs no GSM
                    ' handling.
                    If Comms.StartComs(Estacion, "NEMOS_HISTOR", True, True) Then
                        Call NemosCall()
                    Else
                        StatusBar.Items(0).Text = Lang.Translate("Error, no se pudo establecer la comunicación local")
                    End If
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ElseIf CheckComsResult = "Busy" Then
                MsgBox(Lang.Translate("El canal de comunicación esta ocupado por otro servicio, por favor espere"))
            ElseIf CheckComsResult = "Error" Then
                MsgBox(Lang.Translate("Error el modem GSM no esta preparado"))
            End If
        Else
            MsgBox(Lang.Translate("Seleccione la estación"))
        End If
        StartBut.Enabled = True
    End Sub

    'Presion del arbol
    Private Sub Tree_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tree.NodeMouseClick
        Dim Node As System.Windows.Forms.TreeNode = eventArgs.Node
        ' Only nodes whose text is a known station select it; clicking the root or a group node
        ' clears the selection.
        If SearchNemos(Node.Text) >= 0 Then
            Estacion = Node.Text
        Else
            Estacion = ""
        End If
        Title.Text = Lang.Translate("Estación:") & " " & Estacion
    End Sub

    'Hacemos la llamada
    Sub NemosCall()

        Dim Numero As String
        Dim Cam As Integer
        Dim LastDate As String
        Dim LastTime As String
        Dim tiempo_descarga As Long
        Dim HistorFromDate, HistorFirstDate, HistorToDate, HistorResume As Date
        ' Any runtime error jumps to Salir, and the remaining steps in the method are not run.
        On Error GoTo Salir

        If CurrentCom.OnLine Then
            OptionRemota.Enabled = False
            OptionLocal.Enabled = False
            Numero = Estacion
            Dim ReadHistorOK As Boolean = True
            If OptionRemota.Checked = True Then
                ' The link type code (1 remote, 2 local) is passed to every Comms download and
                ' update call below.
                Cam = 1
            Else
                Cam = 2
            End If

            StatusBar.Items(0).Text = Lang.Translate("Descargando...")

            Dim NemIndex As Short = SearchNemos(CurrentCom.Estacion)
            'Get historic: the resume point is worked out before the min/max rows are stored
            If Nemos(NemIndex).DownloadLog Then
                ' The station's INI file lives in the folder stored in the registry setting
                ' INI_Path, or by default in ApplicationData plus ApplicationDataPath and
                ' "\stations", and is named after the station.
                Dim StationIniFile As String = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & CurrentCom.Estacion & ".ini"
                'Leemos la última fecha de la bd, si no tiene fecha ponemos una falacha
                LastDate = GetFromINI(CurrentCom.Estacion, "LAST_HIST_DATE", StationIniFile)
                LastTime = GetFromINI(CurrentCom.Estacion, "LAST_HIST_TIME", StationIniFile)
                ' With no resume point in the INI file, the date of the first record read from the
                ' history database, opened oldest first, is used instead.
                If LastDate = "" Or LastTime = "" Then
                    ' Buscamos los datos en la base de datos
                    Dim BDHist As bd.BaseDatos
                    If bd.abrir_historicos(BDHist, bd.LecturaEscritura.Lectura, CurrentCom.Estacion, bd.MetodoOrdenacionBD.PrimeroMasAntiguo, "", "00:00:00", "", "00:00:00", Nothing, "") Then
                        LastDate = CDate(bd.obtener_dato_BD(BDHist, "Fecha")).ToString("dd/MM/yyyy")
                        LastTime = CDate(bd.obtener_dato_BD(BDHist, "Fecha")).ToString("HH:mm:ss")
                        bd.cerrar_base_datos_historicos(BDHist)
                    End If
                End If
                ' If neither source has a date, the download starts from 01/01/2000 00:00:00.
                If LastDate = "" Or LastTime = "" Then
                    LastDate = "01/01/2000"
                    LastTime = "00:00:00"
                End If

                HistorResume = CDate(LastDate & " " & LastTime)
                ' One second is added so the resume starts after the last stored record; a last
                ' time of 12:00:00 resumes at 12:00:01.
                HistorResume = HistorResume.AddSeconds(1)
            End If

            'Get minmax
            If Nemos(NemIndex).DownloadMinMax Then
                Dim StationIniFile As String = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini"
                LastDate = GetFromINI(CurrentCom.Estacion, "LAST_MINMAX_DATE", StationIniFile)
                ' Min/max data is kept per day, so the download starts at the day after the last
                ' stored min/max date.
                If LastDate = "" Then LastDate = "01/01/2000"
                HistorFromDate = CDate(LastDate)
                HistorFromDate = HistorFromDate.AddDays(1)
                ' The returned count is overwritten by ReadHistor when the log is also downloaded;
                ' it is shown to the user as a number of records.
                tiempo_descarga = Comms.DownloadMinMaxLog(Cam, Nothing, CurrentCom.Estacion, Nemos(NemIndex).Model, HistorFromDate)
            End If

            If Nemos(NemIndex).DownloadLog Then
                HistorFromDate = HistorResume
                ' The log is read after the min/max data. ReadHistorOK chooses the final status
                ' message, and the code then uses HistorFirstDate and HistorToDate as the period
                ' to display.
                tiempo_descarga = Comms.ReadHistor(Cam, Nothing, CurrentCom.Estacion, Nemos(NemIndex).Model, HistorFromDate, Bar, ReadHistorOK, HistorFirstDate, HistorToDate)
            End If

            If Nemos(NemIndex).UpdateIO Then
                Comms.UpdateStationInfo(CurrentCom.Estacion, Nemos(NemIndex).Model, Cam, Nothing)
            End If

            'Terminamos la comunicación
            StatusBar.Items(0).Text = Lang.Translate("Desconectando...")
            ' The link is closed before the grid is refreshed, and the link-type options are
            ' unlocked again.
            Comms.CloseComs(OptionLocal.Checked)
            OptionRemota.Enabled = True
            OptionLocal.Enabled = True
            If Nemos(NemIndex).DownloadLog And tiempo_descarga > 0 Then
                ' Setting index 4 raises the combo handler, which enables the pickers and sets
                ' them to now; the lines below then overwrite those values with the downloaded
                ' range.
                ComboDesde.SelectedIndex = 4
                FromDate.Value = HistorFirstDate
                FromTime.Value = HistorFirstDate
                ToDate.Value = HistorToDate
                ToTime.Value = HistorToDate

            Else
                ' If no log records arrived, the display starts at HistorFromDate, which is either
                ' the log resume point or the day after the last min/max date.
                ComboDesde.SelectedIndex = 4
                FromDate.Value = HistorFromDate
                FromTime.Value = HistorFromDate
                ToDate.Value = Today
                ToTime.Value = Today

            End If
            ' Loads the grid for the new range through the same path as pressing Mostrar.
            MostrarBut_Click(MostrarBut, New System.EventArgs())
            If ReadHistorOK = True Then
                StatusBar.Items(0).Text = Lang.Translate("Descarga finalizada con éxito") & "," & Str(tiempo_descarga) & " " & Lang.Translate("registros")
            Else
                StatusBar.Items(0).Text = Lang.Translate("Descarga incompleta") & "," & Str(tiempo_descarga) & " " & Lang.Translate("registros")
            End If
        Else
            StatusBar.Items(0).Text = Lang.Translate("No se pudo establecer la comunicación")
            ' Clearing the station lets CheckComs report the channel as "Free" again.
            CurrentCom.Estacion = ""
        End If
Salir:
    End Sub

    'History to grid
    Public Sub HistoricoToGrid()

        ' The wait message stays open until BackgroundCargarDatos_RunWorkerCompleted closes it.
        ' RunWorkerAsync raises an exception if the worker is still busy.
        Espera.mostrar_mensaje_espera("Cargando datos...")
        BackgroundCargarDatos.RunWorkerAsync()
    End Sub

    Public Sub GridToCSV()
        Dim comillas As String ' Caracteres para delimitar las cadenas de caracteres(por si el delimitador de campos es la coma y existe alguna coma en algún campo)
        Dim variable_temp1 As String 'Para montar la línea
        Dim variable_temp2 As Short
        Dim Fichero_salida As String
        Dim delimitador As String 'Caracter para delimitar los campos
        Dim Fila, Columna As Integer
        Dim NemIndex As String
        delimitador = ","
        ' Where the decimal separator is a comma, fields are separated by semicolons so that a
        ' value such as 3,5 stays a single field.
        If Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "," Then
            delimitador = ";"
        End If
        ' Every field is wrapped in double quotes so that delimiters inside values do not split
        ' them.
        comillas = Chr(34)
        Fila = 0
        NemIndex = CType(SearchNemos(Estacion), String)

        variable_temp2 = FreeFile() 'Fichero de trabajo
        'descargamos el registro
        CommonDialogSave.Filter = Lang.Translate("CSV (delimitado por comas)") & " (*.csv)|*.csv"
        CommonDialogSave.FilterIndex = 1
        CommonDialogSave.OverwritePrompt = True
        CommonDialogSave.FileName = Estacion & ".csv"
        ' Cancel keeps the station's file name in FileName, so it ends the export here.
        If CommonDialogSave.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Fichero_salida = CommonDialogSave.FileName
        If Fichero_salida <> "" Then
            ' The dialog has already confirmed overwriting, so any existing file is deleted before
            ' it is written again.
            If Dir(Fichero_salida) <> "" Then  'Si existe lo borramos
                Kill(Fichero_salida)
            End If
            FileOpen(7, Fichero_salida, OpenMode.Output)
            'Una cabecera con la estación y los canales seleccionados
            'Cabecera
            variable_temp1 = comillas & Estacion & comillas & delimitador & CType(GrupoCanalesSeleccionados, String)
            PrintLine(7, variable_temp1)

            'Cabecera de las columnas
            variable_temp1 = ""
            For Columna = 0 To Grid.ColumnCount - 1
                variable_temp1 = variable_temp1 & comillas & Grid.Columns.Item(Columna).HeaderText & comillas & delimitador
            Next
            ' The last character is dropped to remove the trailing delimiter added by the loop.
            PrintLine(7, Strings.Left(variable_temp1, variable_temp1.Length - 1))

            'Ahora los datos
            Do
                variable_temp1 = ""
                For Columna = 0 To Grid.ColumnCount - 1
                    ' FormattedValue is used so that the date column keeps the dd/MM/yyyy HH:mm:ss
                    ' format set on the grid.
                    variable_temp1 = variable_temp1 + comillas + Grid.Rows(Fila).Cells(Columna).FormattedValue + comillas + delimitador
                Next
                PrintLine(7, Strings.Left(variable_temp1, variable_temp1.Length - 1))

                Fila = Fila + 1
            Loop While Fila < Grid.RowCount
            FileClose(7)
        End If

    End Sub

    'Comprueba si hay alguna comunicación en curso
    Private Function CheckComs() As String

        ' Checks run in order: in remote mode any GSM status other than 8 gives "Error" even if no
        ' communication is running. After that, an empty station means free, and the service name
        ' set in StartBut_Click decides between "Own" and "Busy".
        If OptionRemota.Checked And Not (Comms.Raltefen.GsmStatus = 8) Then
            CheckComs = "Error"
        ElseIf CurrentCom.Estacion = "" Then
            CheckComs = "Free"
        ElseIf CurrentCom.Servicio = "NEMOS_HISTOR" Then
            CheckComs = "Own"
        Else
            CheckComs = "Busy"
        End If
    End Function

    'Background cargar datos
    Private Sub BackgroundCargarDatos_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundCargarDatos.DoWork
        ' Joins the date from the date picker with the time from the time picker; a date at 10:30
        ' with a time of 00:00:00 becomes that day at midnight.
        Dim FromDateTime As Date = FromDate.Value.Date + FromTime.Value.TimeOfDay
        Dim ToDateTime As Date = ToDate.Value.Date + ToTime.Value.TimeOfDay

        e.Result = HistoricoToDataset(Estacion, FromDateTime, ToDateTime, CShort(GrupoCanalesSeleccionados), False)

    End Sub

    'Background cargar datos
    Private Sub BackgroundCargarDatos_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundCargarDatos.RunWorkerCompleted

        Grid.Columns.Clear()
        ' Late-bound access to the DataSet returned by DoWork. HasChanges is taken as meaning the
        ' range contains records, and only then is export enabled.
        If e.Result.HasChanges = True Then
            Grid.DataSource = e.Result.Tables("Historicos").DefaultView
            ' Column 0 holds the timestamp; its display format is also the format written to the
            ' CSV.
            Grid.Columns.Item(0).DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
            Grid.Columns.Item(0).Width = 115
            Grid.Columns.Item(1).Width = 80

            ExportBut.Enabled = True
        Else
            ExportBut.Enabled = False
            MsgBox(Lang.Translate("No hay ningún registro en el rango seleccionado"))
        End If
        ' The wait message is closed on both branches.
        Espera.cerrar_mensaje_espera()
    End Sub


    Private Sub Histor_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Recomputes the layout only when the window state differs from the last one recorded.
        If estado_ventana <> Me.WindowState Then
            estado_ventana = Me.WindowState
            Call redimensionar_formulario()
        End If
    End Sub

    Private Sub Histor_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Call redimensionar_formulario()
    End Sub

    Private Sub Histor_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Recording Minimized makes the next restore count as a change in Histor_Paint, so the
        ' layout is redone.
        If Me.WindowState = FormWindowState.Minimized Then
            estado_ventana = FormWindowState.Minimized
        End If
    End Sub

    Private Sub redimensionar_formulario()
        ' Skipped while minimized, when the size values would give too small or negative heights.
        If Me.WindowState <> FormWindowState.Minimized Then
            ' Tree height is the form height minus 166, and both group boxes sit 21 below the
            ' tree. Example: a 600-high form gives a 434-high tree and group boxes at top 455. The
            ' grid matches the tree's height and is 203 narrower than the form.
            Tree.Height = Me.Size.Height - 166
            GroupBox1.Top = Tree.Height + 21
            Me.Grid.Width = Me.Size.Width - 203
            Me.Grid.Height = Tree.Height
            FrameAnteriores.Top = Tree.Height + 21
        End If

    End Sub

End Class
