' Lets the user create, edit and delete station definitions and loads every station into the
' shared Nemos array from one .ini file per station. LoadStations fills Nemos from the stations
' folder and sets Num_Est. The Save, Add and Delete handlers check the form or change that folder,
' and each then calls EditStations and MakeTree, so the form and the tree show the new state. The
' Estacion field holds the selected station's name; an empty string means that no station is
' selected. The channel list boxes hold entries in the form "id - name", and their caps of 8 and
' 20 match the DEF_VIEW and MAP_VIEW keys that LoadStations reads.
Partial Friend Class Estaciones
	Inherits System.Windows.Forms.Form
	
	
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click

        ' The "Sumas" model is recognised by comparing against the translated label, so the name
        ' checked depends on the model: SumaNombre here, Nombre below. Or and OrElse share a
        ' precedence level, so the chain groups as (all Or tests) OrElse leading-space test. An
        ' empty name makes the left side True and skips Chars(0), which would otherwise throw on
        ' an empty string.
        If ComboModelo.SelectedItem.ToString = Lang.Translate("Sumas") AndAlso (SumaNombre.Text = "" Or SumaNombre.Text.Contains("\") Or SumaNombre.Text.Contains("/") Or SumaNombre.Text.Contains(":") Or SumaNombre.Text.Contains("*") Or SumaNombre.Text.Contains("?") Or SumaNombre.Text.Contains("""") Or SumaNombre.Text.Contains("<") Or SumaNombre.Text.Contains(">") Or SumaNombre.Text.Contains("|") Or SumaNombre.Text.Contains("_") Or SumaNombre.Text.Contains("-") OrElse SumaNombre.Text.Chars(0) = " ") Then

            MsgBox(Lang.Translate("El nombre de la estación no es válido. Compruebe que no está vacío y que no contiene los caracteres \ / : * ? "" < > | _ - "))
            Exit Sub
        End If


        If ComboModelo.SelectedItem.ToString <> Lang.Translate("Sumas") AndAlso (Nombre.Text = "" Or Nombre.Text.Contains("\") Or Nombre.Text.Contains("/") Or Nombre.Text.Contains(":") Or Nombre.Text.Contains("*") Or Nombre.Text.Contains("?") Or Nombre.Text.Contains("""") Or Nombre.Text.Contains("<") Or Nombre.Text.Contains(">") Or Nombre.Text.Contains("|") Or Nombre.Text.Contains("_") Or Nombre.Text.Contains("-") OrElse Nombre.Text.Chars(0) = " ") Then

            MsgBox(Lang.Translate("El nombre de la estación no es válido. Compruebe que no está vacío y que no contiene los caracteres \ / : * ? "" < > | _ - "))
            Exit Sub
        End If

        ' Only non-"Sumas" stations need a default Históricos/Gráficas view, because LoadStations
        ' reads DEF_VIEW keys only for those models.
        If CanalesSeleccionadosVista.Items.Count = 0 And ComboModelo.SelectedItem.ToString <> Lang.Translate("Sumas") Then
            MsgBox(Lang.Translate("Por favor, elija al menos un canal para la vista por defecto de Históricos/Gráficas."), vbOKOnly)
            Exit Sub
        End If

        ' Collects all 84 channel-name text boxes: 16 ED, 16 FL, 4 SND, 8 EA, 4 AUX, 4 MATH and 32
        ' MB, so that names can be checked for uniqueness across every channel type.
        Dim original As New List(Of String)()
        original.Add(_ED_Name_0.Text)
        original.Add(_ED_Name_1.Text)
        original.Add(_ED_Name_2.Text)
        original.Add(_ED_Name_3.Text)
        original.Add(_ED_Name_4.Text)
        original.Add(_ED_Name_5.Text)
        original.Add(_ED_Name_6.Text)
        original.Add(_ED_Name_7.Text)
        original.Add(_ED_Name_8.Text)
        original.Add(_ED_Name_9.Text)
        original.Add(_ED_Name_10.Text)
        original.Add(_ED_Name_11.Text)
        original.Add(_ED_Name_12.Text)
        original.Add(_ED_Name_13.Text)
        original.Add(_ED_Name_14.Text)
        original.Add(_ED_Name_15.Text)
        original.Add(_FL_Name_0.Text)
        original.Add(_FL_Name_1.Text)
        original.Add(_FL_Name_2.Text)
        original.Add(_FL_Name_3.Text)
        original.Add(_FL_Name_4.Text)
        original.Add(_FL_Name_5.Text)
        original.Add(_FL_Name_6.Text)
        original.Add(_FL_Name_7.Text)
        original.Add(_FL_Name_8.Text)
        original.Add(_FL_Name_9.Text)
        original.Add(_FL_Name_10.Text)
        original.Add(_FL_Name_11.Text)
        original.Add(_FL_Name_12.Text)
        original.Add(_FL_Name_13.Text)
        original.Add(_FL_Name_14.Text)
        original.Add(_FL_Name_15.Text)
        original.Add(_SND_Name_0.Text)
        original.Add(_SND_Name_1.Text)
        original.Add(_SND_Name_2.Text)
        original.Add(_SND_Name_3.Text)
        original.Add(_EA_Name_0.Text)
        original.Add(_EA_Name_1.Text)
        original.Add(_EA_Name_2.Text)
        original.Add(_EA_Name_3.Text)
        original.Add(_EA_Name_4.Text)
        original.Add(_EA_Name_5.Text)
        original.Add(_EA_Name_6.Text)
        original.Add(_EA_Name_7.Text)
        original.Add(_AUX_Name_0.Text)
        original.Add(_AUX_Name_1.Text)
        original.Add(_AUX_Name_2.Text)
        original.Add(_AUX_Name_3.Text)
        original.Add(_MATH_Name_0.Text)
        original.Add(_MATH_Name_1.Text)
        original.Add(_MATH_Name_2.Text)
        original.Add(_MATH_Name_3.Text)
        original.Add(_MB_Name_0.Text)
        original.Add(_MB_Name_1.Text)
        original.Add(_MB_Name_2.Text)
        original.Add(_MB_Name_3.Text)
        original.Add(_MB_Name_4.Text)
        original.Add(_MB_Name_5.Text)
        original.Add(_MB_Name_6.Text)
        original.Add(_MB_Name_7.Text)
        original.Add(_MB_Name_8.Text)
        original.Add(_MB_Name_9.Text)
        original.Add(_MB_Name_10.Text)
        original.Add(_MB_Name_11.Text)
        original.Add(_MB_Name_12.Text)
        original.Add(_MB_Name_13.Text)
        original.Add(_MB_Name_14.Text)
        original.Add(_MB_Name_15.Text)
        original.Add(_MB_Name_16.Text)
        original.Add(_MB_Name_17.Text)
        original.Add(_MB_Name_18.Text)
        original.Add(_MB_Name_19.Text)
        original.Add(_MB_Name_20.Text)
        original.Add(_MB_Name_21.Text)
        original.Add(_MB_Name_22.Text)
        original.Add(_MB_Name_23.Text)
        original.Add(_MB_Name_24.Text)
        original.Add(_MB_Name_25.Text)
        original.Add(_MB_Name_26.Text)
        original.Add(_MB_Name_27.Text)
        original.Add(_MB_Name_28.Text)
        original.Add(_MB_Name_29.Text)
        original.Add(_MB_Name_30.Text)
        original.Add(_MB_Name_31.Text)

        ' Entries that CadenaVacia matches are dropped first, so that blank boxes are not counted
        ' as repeats of each other.
        original.RemoveAll(AddressOf CadenaVacia)

        ' HashSet(Of String) uses the default case-sensitive comparer. For example, "Nivel",
        ' "Caudal", "Nivel" gives a set of 2 against a list of 3 and is rejected, but "Nivel" and
        ' "nivel" pass.
        Dim noDupes As New HashSet(Of String)()
        Dim currentName As String
        For Each currentName In original
            noDupes.Add(currentName)
        Next
        If noDupes.Count <> original.Count Then
            MsgBox(Lang.Translate("No se pueden repetir nombres de canales." + vbNewLine + "Por favor, compruebe que no hay canales con el mismo nombre."), vbOKOnly)
            Exit Sub
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The form is saved before EditStations(False) and MakeTree run, so the rebuilt tree is
        ' built after the saved data.
        SaveForm()

        EditStations(False)
        MakeTree()

        Cursor.Current = System.Windows.Forms.Cursors.Default


    End Sub
	
	
	Private Sub AddBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AddBut.Click
		
        ' Starts from an empty form with the first model selected. Download-log and I/O-update are
        ' checked to match the defaults that LoadStations applies when those .ini keys are absent.
        ClearForm()
        ComboModelo.SelectedIndex = 0
        DownloadLog.CheckState = System.Windows.Forms.CheckState.Checked
        UpdateIO.CheckState = System.Windows.Forms.CheckState.Checked
		
		' An empty Estacion means no station is selected yet. nueva_estacion marks the pending
		' save as a new station, and the blank coordinates leave any earlier station's location
		' behind.
		Estacion = ""
		
        EditStations(True)
		
		nueva_estacion = True
		
		new_geo_lat = ""
		new_geo_lng = ""
		
	End Sub
	
	
    Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click

        ' Estacion is empty after Add, after a delete and before any selection, so deleting then
        ' only prompts the user.
        If Estacion = "" Then
            MsgBox(Lang.Translate("Seleccione la estación"))
        Else
            DeleteStation(Estacion)
        End If

    End Sub
	
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	
    ''' <summary>
    ''' Deletes the station's .ini file, then closes the gap in Nemos. The file path is built from
    ''' the same INI_Path setting, with the same AppData default, that LoadStations reads.
    ''' SearchNemos returning a negative index leaves everything unchanged. The file is deleted
    ''' before the array shift, while Nemos(i).Name still names the right station.
    ''' </summary>
    Private Sub DeleteStation(ByRef NombreEst As String)

        Dim Response As Short
        Dim i As Integer


        i = SearchNemos(NombreEst)

        ' If i not found exit the subroutine.
        If i < 0 Then Exit Sub

        Response = MsgBox(Lang.Translate("Esta seguro de que desea borrar la estación") & " " & NombreEst & "?", MsgBoxStyle.YesNo)
        If Response <> MsgBoxResult.Yes Then Exit Sub
        'User chose No, so Exit the Sub.

        Dim fichero As String = Microsoft.VisualBasic.GetSetting(Globales.MANUFACTURER, Globales.PNAME, "INI_Path", System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Globales.ApplicationDataPath & "\stations") & "\" & Nemos(i).Name & ".ini"
        My.Computer.FileSystem.DeleteFile(fichero)

        'updating Nemos array.
        For j As Integer = i To Num_Est - 1
            Nemos(j) = Nemos(j + 1)
        Next j
        ' The copies share their arrays, so the slot left over gets its own.
        Nemos(Num_Est).Initialize()

        Num_Est = Num_Est - 1

        ' The form and the selection are cleared so that the deleted station cannot be saved again
        ' from stale fields.
        ClearForm()
        Estacion = ""
        EditStations(False)
        MakeTree()

    End Sub
	
    Private Sub AddChanelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AddChanelViewBut.Click

        ' Val reads the leading number of the selected item, so an item beginning "12" stores
        ' channel 12 as "12 - " plus the name from ChanelIdToName. The cap of 8 matches the eight
        ' DEF_VIEW slots read by LoadStations.
        If CanalesDisponiblesVista.SelectedIndex = -1 Then Exit Sub
        If CanalesSeleccionadosVista.Items.Count < 8 Then
            CanalesSeleccionadosVista.Items.Add(Val(CanalesDisponiblesVista.SelectedItem.ToString) & " - " & ChanelIdToName(Estacion, Val(CanalesDisponiblesVista.SelectedItem.ToString)))
        Else
            MsgBox(Lang.Translate("No se pueden añadir mas de") & Str(CShort(8)) & Lang.Translate(" canales"))
        End If

    End Sub

    Private Sub DelChanelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelChanelViewBut.Click

        ' A selected index of -1 means nothing is selected, and RemoveAt(-1) would throw, so the
        ' user is asked to pick a channel.
        If CanalesSeleccionadosVista.SelectedIndex = -1 Then
            MsgBox(Lang.Translate("Seleccione el canal a eliminar"))
            Exit Sub
        End If
        CanalesSeleccionadosVista.Items.RemoveAt(CanalesSeleccionadosVista.SelectedIndex)

    End Sub

    Private Sub AddChanelMapBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddChanelMapBut.Click
        ' Uses the same available-channel list as the default view, but fills the SMS/map list.
        ' The cap of 20 matches MAP_VIEW0 to MAP_VIEW19.
        If CanalesDisponiblesVista.SelectedIndex = -1 Then Exit Sub
        If CanalesSeleccionadosSMS.Items.Count < 20 Then
            CanalesSeleccionadosSMS.Items.Add(Val(CanalesDisponiblesVista.SelectedItem.ToString) & " - " & ChanelIdToName(Estacion, Val(CanalesDisponiblesVista.SelectedItem.ToString)))
        Else
            MsgBox(Lang.Translate("No se pueden añadir mas de") & Str(CShort(20)) & Lang.Translate(" canales"))
        End If

    End Sub

    Private Sub DelChanelMapBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelChanelMapBut.Click

        ' Same guard as the default-view list: RemoveAt needs a real selected index.
        If CanalesSeleccionadosSMS.SelectedIndex = -1 Then
            MsgBox(Lang.Translate("Seleccione el canal a eliminar"))
            Exit Sub
        End If
        CanalesSeleccionadosSMS.Items.RemoveAt(CanalesSeleccionadosSMS.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Rebuilds Nemos from the stations folder and returns True at the end. On Error Resume Next
    ''' carries on past any failing statement, so a bad value in one file does not stop the load.
    ''' </summary>
    Function LoadStations() As Boolean

        On Error Resume Next
        Dim j As Short
        j = 0
        LoadStations = False

        ' ReDim gives 601 slots (0 to 600), and each one is initialized before it is filled. The
        ' slot past the last station therefore holds an empty entry, which DeleteStation relies on
        ' when it shifts entries down.
        ReDim Nemos(600)
        For i As Integer = Nemos.GetLowerBound(0) To Nemos.GetUpperBound(0)
            Nemos(i).Initialize()
        Next

        ' The folder comes from the INI_Path setting, with a default under ApplicationData, and is
        ' created if it is missing so that GetFiles below has a directory to read.
        Dim stationsRoot As String = GetSetting(Globales.MANUFACTURER, Globales.PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Globales.ApplicationDataPath & "\stations")
        If Not My.Computer.FileSystem.DirectoryExists(stationsRoot & "\") Then
            My.Computer.FileSystem.CreateDirectory(stationsRoot & "\")
        End If
        ' A single Stations.ini in the application data folder is handed to recoverStationsIni
        ' along with the stations folder before the folder is counted.
        If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Globales.ApplicationDataPath & "\Stations.ini") Then
            recoverStationsIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Globales.ApplicationDataPath & "\Stations.ini", stationsRoot & "\")
        End If

        ' Num_Est counts every file in the folder, whatever its extension, and j gives each file
        ' the next slot in order.
        Num_Est = My.Computer.FileSystem.GetFiles(stationsRoot & "\").Count

        Dim fich As String
        Dim MODELO As String
        For Each fich In My.Computer.FileSystem.GetFiles(stationsRoot & "\")
            Dim nombreFichero = My.Computer.FileSystem.GetName(fich)
            ' The station name is the file name with its last four characters removed. For
            ' example, "Norte.ini" gives "Norte", which is both the INI section passed to
            ' GetFromINI and the name of the file that is reopened.
            fich = Microsoft.VisualBasic.Left(nombreFichero, nombreFichero.Length - 4)
            Dim fichero = stationsRoot & "\" & fich & ".ini"
            MODELO = GetFromINI(fich, "TYPE", fichero)

            If MODELO = "Sumas" Then
                Nemos(j).Model = GetFromINI(fich, "TYPE", fichero)
                Nemos(j).Name = fich
                Nemos(j).Group = GetFromINI(fich, "GROUP", fichero)
                If GetFromINI(fich, "REPORTS_MINIMUN_OF_ADDS", fichero) = "True" Then
                    Nemos(j).ReportsMinimumOfAdds = True
                Else
                    Nemos(j).ReportsMinimumOfAdds = False
                End If
                ' When GetField finds nothing at position 3 of a non-empty SUMA entry, ",+" is
                ' appended, so that later reads of that field get "+" instead of an empty value.
                For i As Integer = 0 To 31
                    Nemos(j).Sumas(i) = GetFromINI(fich, "SUMA" & CStr(i), fichero)
                    If Nemos(j).Sumas(i) <> vbNullString Then
                        If GetField(Nemos(j).Sumas(i), 3) = vbNullString Then
                            Nemos(j).Sumas(i) = Nemos(j).Sumas(i) & ",+"
                        End If
                    End If
                Next i
                ' Sumas stations read no WEEK key; Week is set to 0 for them.
                Nemos(j).Week = 0
            Else
                Nemos(j).Model = GetFromINI(fich, "TYPE", fichero)
                Nemos(j).Name = fich
                Nemos(j).Group = GetFromINI(fich, "GROUP", fichero)
                Nemos(j).Password = GetFromINI(fich, "PASS", fichero)
                Nemos(j).Phone_Num = GetFromINI(fich, "PHONE_NUM", fichero)
                ' Val gives 0 for a missing or non-numeric value, so a missing WEEK becomes 0, and
                ' a missing WEEKSBETWEENDOWNLOADS is raised to 1 just below.
                Nemos(j).Week = CShort(Val(GetFromINI(fich, "WEEK", fichero)))

                If GetFromINI(fich, "DOWNLOADTIME", fichero) <> "" Then
                    Nemos(j).DownLoadTime = TimeValue(GetFromINI(fich, "DOWNLOADTIME", fichero))
                End If
                ' DownLoadDone always starts False after a load.
                Nemos(j).DownLoadDone = False
                Nemos(j).WeeksBetweenDownloads = CShort(Val(GetFromINI(fich, "WEEKSBETWEENDOWNLOADS", fichero)))
                If Nemos(j).WeeksBetweenDownloads = 0 Then
                    Nemos(j).WeeksBetweenDownloads = 1
                End If
                ' With no recorded download date, today's date is used instead.
                If GetFromINI(fich, "LASTDOWNLOADDATE", fichero) <> "" Then
                    Nemos(j).LastDownloadDate = DateValue(GetFromINI(fich, "LASTDOWNLOADDATE", fichero))
                Else
                    Nemos(j).LastDownloadDate = Today
                End If
                'Flag to let you know RP report is automatic or manual.
                If GetFromINI(fich, "RP_AUTO", fichero) = "True" Then
                    Nemos(j).RPAuto = True
                Else
                    Nemos(j).RPAuto = False
                End If
                'Flag to let you know if station has to store new records in .rp file.

                If GetFromINI(fich, "DOWNLOAD_LOG", fichero) = "True" Or GetFromINI(fich, "DOWNLOAD_LOG", fichero) = "" Then
                    Nemos(j).DownloadLog = True
                Else
                    Nemos(j).DownloadLog = False
                End If
                'Flag to let know if the .rp file has min max or simple dump format.
                If GetFromINI(fich, "DOWNLOAD_MIN_MAX", fichero) = "True" Then
                    Nemos(j).DownloadMinMax = True
                Else
                    Nemos(j).DownloadMinMax = False
                End If
                If GetFromINI(fich, "UPDATE_IO", fichero) = "True" Or GetFromINI(fich, "UPDATE_IO", fichero) = "" Then
                    Nemos(j).UpdateIO = True
                Else
                    Nemos(j).UpdateIO = False
                End If
                Dim tmp As String
                ' Eight default-view slots and twenty map-view slots are filled, and a missing key
                ' stores -1 in that slot.
                For i As Short = 0 To 7
                    tmp = GetFromINI(fich, "DEF_VIEW" & CStr(i), fichero)
                    If tmp <> vbNullString Then
                        Nemos(j).DefView(i) = CShort(Val(tmp))
                    Else
                        Nemos(j).DefView(i) = -1
                    End If
                Next i
                For i As Short = 0 To 19
                    tmp = GetFromINI(fich, "MAP_VIEW" & CStr(i), fichero)
                    If tmp <> vbNullString Then
                        Nemos(j).MapView(i) = CShort(Val(tmp))
                    Else
                        Nemos(j).MapView(i) = -1
                    End If
                Next i
                ' How many names are read for each input type depends on the model: each loop runs
                ' from 0 to the count that the matching GetModel...Num function returns for
                ' MODELO.
                For i As Integer = 0 To GetModelAnalogInputNum(MODELO) - 1
                    Nemos(j).AI_Name(i) = GetFromINI(fich, "AI_NAME" & CStr(i), fichero)
                    Nemos(j).AI_Unit(i) = GetFromINI(fich, "AI_UNIT" & CStr(i), fichero)
                Next i
                For i As Integer = 0 To GetModelAuxInputNum(MODELO) - 1
                    Nemos(j).AUX_Name(i) = GetFromINI(fich, "AUX_NAME" & CStr(i), fichero)
                    Nemos(j).AUX_Unit(i) = GetFromINI(fich, "AUX_UNIT" & CStr(i), fichero)
                Next i
                For i As Integer = 0 To GetModelDigitalInputNum(MODELO) - 1
                    Nemos(j).DI_Name(i) = GetFromINI(fich, "DI_NAME" & CStr(i), fichero)
                Next i
                For i As Integer = 0 To GetModelFlowMeterInputNum(MODELO) - 1
                    Nemos(j).FL_Name(i) = GetFromINI(fich, "FL_NAME" & CStr(i), fichero)
                    Nemos(j).FL_Unit(i) = GetFromINI(fich, "FL_UNIT" & CStr(i), fichero)
                Next i
                For i As Integer = 0 To GetModelOWInputNum(MODELO) - 1
                    Nemos(j).ONEW_Name(i) = GetFromINI(fich, "ONEW_NAME" & CStr(i), fichero)
                    Nemos(j).ONEW_Unit(i) = GetFromINI(fich, "ONEW_UNIT" & CStr(i), fichero)
                Next i
                For i As Integer = 0 To GetModelMODBUSInputNum(MODELO) - 1
                    Nemos(j).MB_Name(i) = GetFromINI(fich, "MB_NAME" & CStr(i), fichero)
                    Nemos(j).MB_Unit(i) = GetFromINI(fich, "MB_UNIT" & CStr(i), fichero)
                Next i

                ' Four math channel names and units are read only for models that ModelIs2G
                ' accepts.
                If ModelIs2G(MODELO) Then
                    For i As Integer = 0 To 3
                        Nemos(j).MATH_Name(i) = GetFromINI(fich, "MATH_NAME" & CStr(i), fichero)
                        Nemos(j).MATH_Unit(i) = GetFromINI(fich, "MATH_UNIT" & CStr(i), fichero)
                    Next i
                End If
            End If

            j = CShort(j + 1)
        Next

        LoadStations = True

    End Function
	
End Class
