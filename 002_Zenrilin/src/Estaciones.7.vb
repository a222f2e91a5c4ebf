' Saves one station's settings from the Nemos array into its own INI file. The file lives in the
' folder stored under the INI_Path setting, or by default in a stations folder under the user's
' application data. If an existing station has been renamed, the file and its section header are
' renamed first. The model then decides which keys are written: "Sumas" stations get accumulator
' slots, and other models get connection, schedule, view and per-channel label keys. Every model
' then gets the coordinates held in the form's new_geo_lat and new_geo_lng fields.
Option Explicit On

Partial Class Estaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index picks the entry in Nemos. Estacion holds the station's name from before editing, and
    ''' nueva_estacion marks a station that has no file yet.
    ''' </summary>
    Function SaveStation(ByVal Index As Integer) As Boolean
        Dim Buffer As String
        If nueva_estacion = False And Estacion <> Nemos(Index).Name Then

            ' Moves the old-name file onto the new-name path, replacing any file already there.
            ' This must happen before filnam is built, because every later write targets the new
            ' name.
            My.Computer.FileSystem.MoveFile(GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini", GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Nemos(Index).Name & ".ini", True)

        End If
        Dim filnam As String = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Nemos(Index).Name & ".ini"
        ' After the move, the section header inside the file still carries the old name. Replacing
        ' "[old]" with "[new]" (for example "[Pozo1]" becomes "[Pozo2]") lets the writes below
        ' update the existing keys under the new section name. Reading and writing both use the
        ' system default encoding, so the file's bytes stay consistent.
        If nueva_estacion = False And Estacion <> Nemos(Index).Name Then

            ' We have the new name read the file and change the values

            Buffer = My.Computer.FileSystem.ReadAllText(filnam, System.Text.Encoding.Default)
            My.Computer.FileSystem.WriteAllText(filnam, Buffer.Replace("[" & Estacion & "]", "[" & Nemos(Index).Name & "]"), False, System.Text.Encoding.Default)

        End If
        WriteToINI(CVERS, Nemos(Index).Name, "VERSION", filnam)
        ' The last-SMS keys are removed on every save, so they do not survive an edit.
        IniDeleteKey(Nemos(Index).Name, "LAST_SMS_PHONENUMBER", filnam)
        IniDeleteKey(Nemos(Index).Name, "LAST_SMS_DATA", filnam)
        WriteToINI(Nemos(Index).Model, Nemos(Index).Name, "TYPE", filnam)
        ' Text values are wrapped in double quotes before writing. Numbers, booleans, times and
        ' dates are written bare.
        WriteToINI("""" & Nemos(Index).Group & """", Nemos(Index).Name, "GROUP", filnam)
        Select Case Nemos(Index).Model
            Case "Sumas"
                ' Sumas stations always store exactly 32 slots, SUMA0 through SUMA31.
                For i As Integer = 0 To 31
                    WriteToINI(Nemos(Index).Sumas(i), Nemos(Index).Name, "SUMA" & i, filnam)
                Next
                WriteToINI(BoolToString(Nemos(Index).ReportsMinimumOfAdds), Nemos(Index).Name, "REPORTS_MINIMUN_OF_ADDS", filnam)
            Case Else
                WriteToINI("""" & Nemos(Index).Password & """", Nemos(Index).Name, "PASS", filnam)
                WriteToINI("""" & Nemos(Index).Phone_Num & """", Nemos(Index).Name, "PHONE_NUM", filnam)
                ' Str puts a leading space before non-negative numbers, so a week of 3 is stored
                ' as " 3".
                WriteToINI(Str(Nemos(Index).Week), Nemos(Index).Name, "WEEK", filnam)
                ' The time is stored as 24-hour HH:mm:ss and the date as dd/MM/yyyy, whatever the
                ' machine's culture is.
                WriteToINI(Nemos(Index).DownLoadTime.ToString("HH:mm:ss"), Nemos(Index).Name, "DOWNLOADTIME", filnam)
                WriteToINI(Nemos(Index).LastDownloadDate.ToString("dd/MM/yyyy"), Nemos(Index).Name, "LASTDOWNLOADDATE", filnam)
                WriteToINI(Str(Nemos(Index).WeeksBetweenDownloads), Nemos(Index).Name, "WEEKSBETWEENDOWNLOADS", filnam)
                WriteToINI(BoolToString(Nemos(Index).RPAuto), Nemos(Index).Name, "RP_AUTO", filnam)
                WriteToINI(BoolToString(Nemos(Index).DownloadLog), Nemos(Index).Name, "DOWNLOAD_LOG", filnam)
                WriteToINI(BoolToString(Nemos(Index).DownloadMinMax), Nemos(Index).Name, "DOWNLOAD_MIN_MAX", filnam)
                WriteToINI(BoolToString(Nemos(Index).UpdateIO), Nemos(Index).Name, "UPDATE_IO", filnam)

                ' There are eight default-view entries and twenty map-view entries for every
                ' non-Sumas model.
                For i As Integer = 0 To 7
                    WriteToINI(Str(Nemos(Index).DefView(i)), Nemos(Index).Name, "DEF_VIEW" & i, filnam)
                Next

                For i As Integer = 0 To 19
                    WriteToINI(Str(Nemos(Index).MapView(i)), Nemos(Index).Name, "MAP_VIEW" & i, filnam)
                Next

                ' Channel counts come from per-model lookups, and a count of zero writes no keys
                ' for that group. Keys left over from an earlier, larger count are not removed.
                For i As Integer = 0 To GetModelAnalogInputNum(Nemos(Index).Model) - 1
                    WriteToINI("""" & Nemos(Index).AI_Name(i) & """", Nemos(Index).Name, "AI_NAME" & i, filnam)
                    WriteToINI("""" & Nemos(Index).AI_Unit(i) & """", Nemos(Index).Name, "AI_UNIT" & i, filnam)
                Next

                For i As Integer = 0 To GetModelAuxInputNum(Nemos(Index).Model) - 1
                    WriteToINI("""" & Nemos(Index).AUX_Name(i) & """", Nemos(Index).Name, "AUX_NAME" & i, filnam)
                    WriteToINI("""" & Nemos(Index).AUX_Unit(i) & """", Nemos(Index).Name, "AUX_UNIT" & i, filnam)
                Next

                For i As Integer = 0 To GetModelDigitalInputNum(Nemos(Index).Model) - 1
                    WriteToINI("""" & Nemos(Index).DI_Name(i) & """", Nemos(Index).Name, "DI_NAME" & i, filnam)
                Next

                For i As Integer = 0 To GetModelFlowMeterInputNum(Nemos(Index).Model) - 1
                    WriteToINI("""" & Nemos(Index).FL_Name(i) & """", Nemos(Index).Name, "FL_NAME" & i, filnam)
                Next

                ' Flow-meter units are written in a second pass over the same count as the names.
                For i As Integer = 0 To GetModelFlowMeterInputNum(Nemos(Index).Model) - 1
                    WriteToINI("""" & Nemos(Index).FL_Unit(i) & """", Nemos(Index).Name, "FL_UNIT" & i, filnam)
                Next

                For i As Integer = 0 To GetModelOWInputNum(Nemos(Index).Model) - 1
                    WriteToINI("""" & Nemos(Index).ONEW_Name(i) & """", Nemos(Index).Name, "ONEW_NAME" & i, filnam)
                    WriteToINI("""" & Nemos(Index).ONEW_Unit(i) & """", Nemos(Index).Name, "ONEW_UNIT" & i, filnam)
                Next

                For i As Integer = 0 To GetModelMODBUSInputNum(Nemos(Index).Model) - 1
                    WriteToINI("""" & Nemos(Index).MB_Name(i) & """", Nemos(Index).Name, "MB_NAME" & i, filnam)
                    WriteToINI("""" & Nemos(Index).MB_Unit(i) & """", Nemos(Index).Name, "MB_UNIT" & i, filnam)
                Next

                ' Every non-Sumas model stores exactly four math channels.
                For i As Integer = 0 To 3
                    WriteToINI("""" & Nemos(Index).MATH_Name(i) & """", Nemos(Index).Name, "MATH_NAME" & i, filnam)
                    WriteToINI("""" & Nemos(Index).MATH_Unit(i) & """", Nemos(Index).Name, "MATH_UNIT" & i, filnam)
                Next

        End Select

        ' These values come from form fields, not from the Nemos entry. They are written after the
        ' Select so that both branches get them.
        WriteToINI(new_geo_lat, Nemos(Index).Name, "GEO_LAT", filnam)
        WriteToINI(new_geo_lng, Nemos(Index).Name, "GEO_LNG", filnam)

    End Function

End Class
