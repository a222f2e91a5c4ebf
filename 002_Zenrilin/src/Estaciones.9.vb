' Code for the stations form that turns a single stations INI into one INI file per station,
' records the latest history and min/max timestamps in those files, and reacts to the
' geographic-position button and the model combo box. The conversion writes each station's file
' and then moves the combined INI aside as a backup. The two shared save routines and the
' conversion use the same folder layout, so a station's file name matches its section name.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Estaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the text unchanged.
    ''' </summary>
    Private Function GetTCR120SignalName(ByRef Text As String) As String

        GetTCR120SignalName = Text

    End Function


	Private Sub configure_geo_position_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles configure_geo_position.Click
        'Show the GPS configuration form:
        Call Configurar_posicion_geografica.Show()

        'Update the map with the latest position information for this station:
        Call Configurar_posicion_geografica.mostrar_mapa(Estacion, nueva_estacion)
	End Sub


    Private Sub recoverStationsIni(ByVal stations_ini_path As String, ByVal stations_folder_path As String)

        Dim Cad As String
        Cad = My.Computer.FileSystem.ReadAllText(stations_ini_path, System.Text.Encoding.Default)

        Dim Lineas As String = Cad

        Dim linea As String
        Dim Cad2 As String
        Dim nombre_estacion As String
        ' Splitting on "[" leaves each piece starting with a section name; pieces without "]" and
        ' the General section are skipped.
        For Each linea In Lineas.Split(New [Char]() {"["c})

            If linea.Contains("]") And Not linea.StartsWith("General") Then
                Cad2 = VB.Left(linea, linea.IndexOf("]"))
                nombre_estacion = Cad2
                ' Characters that Windows forbids in file names become spaces, so a section
                ' "North/East" is written to "North East.ini".
                nombre_estacion = nombre_estacion.Replace("\", " ")
                nombre_estacion = nombre_estacion.Replace("/", " ")
                nombre_estacion = nombre_estacion.Replace(":", " ")
                nombre_estacion = nombre_estacion.Replace("*", " ")
                nombre_estacion = nombre_estacion.Replace("?", " ")
                nombre_estacion = nombre_estacion.Replace("""", " ")

                nombre_estacion = nombre_estacion.Replace("<", " ")
                nombre_estacion = nombre_estacion.Replace(">", " ")
                nombre_estacion = nombre_estacion.Replace("|", " ")

                ' The header is rewritten with the cleaned name plus a VERSION line after it, and
                ' any existing file is overwritten.
                My.Computer.FileSystem.WriteAllText(stations_folder_path & nombre_estacion & ".ini", Replace(linea.Insert(0, "["), Cad2 & "]", nombre_estacion & "]" & vbCrLf & "VERSION=" & CVERS & vbCr), False, System.Text.Encoding.Default)

            End If

        Next
        ' Moving the source to Stations.ini.bak, replacing any earlier backup, means the split
        ' runs only once per file.
        My.Computer.FileSystem.MoveFile(stations_ini_path, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\Stations.ini.bak", True)

    End Sub

    Public Shared Sub guardar_ultimo_historico_ini(ByRef Estacion As String, ByRef fecha As Date, ByRef Motivo As Short, ByRef Canal As Short, ByRef Dato As Double)
        ' The folder comes from the INI_Path setting or a default, and the station name is both
        ' the file name and the section.
        Dim path As String = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini"
        WriteToINI(fecha.ToString("dd/MM/yyyy"), Estacion, "LAST_HIST_DATE", path)
        WriteToINI(fecha.ToString("HH:mm:ss"), Estacion, "LAST_HIST_TIME", path)
    End Sub
    Public Shared Sub guardar_ultimo_min_max_ini(ByRef Estacion As String, ByRef fecha As Date, ByRef Motivo As Short, ByRef Canal As Short, ByRef Dato As Double)
        Dim path As String = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini"
        WriteToINI(fecha.ToString("dd/MM/yyyy"), Estacion, "LAST_MINMAX_DATE", path)
    End Sub

   
    Private Sub ComboModelo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboModelo.SelectedValueChanged

        ' An index of -1 means nothing is selected.
        If ComboModelo.SelectedIndex <> -1 Then
            HabilModel()
        Else
            ClearForm()
        End If

    End Sub


End Class
