''' <summary>
''' Lists the alarms stored for one station and decodes the one the user clicks into a readable
''' report. mostrar_alarmas is the entry point: it copies the rows of the shared General.GridNew
''' whose "Estacion" cell matches the given name into this form's grid, sets the caption, and shows
''' and restores the window. A click on a row takes its "Data" cell and passes it to LoadAlarmText.
''' LoadAlarmText chooses a parser from the message's first three characters and builds TextAlarma
''' from the parsed fields, per-station channel names and units. General.GridNew must already be
''' filled, with the source column order the copy relies on, before mostrar_alarmas is called.
''' </summary>
Public Class StationAlarmsMaps

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the list on every call, so showing a second station replaces the first station's
    ''' rows instead of adding to them.
    ''' </summary>
    Sub mostrar_alarmas(ByVal nombre_estacion As String)

        Dim row As DataGridViewRow

        Me.GridNew.Rows.Clear()


        Dim i As Integer

        'Rellenado de la grid

        If (General.GridNew.RowCount > 0) Then
            For i = 0 To General.GridNew.RowCount - 1
                ' Only rows whose "Estacion" value equals the requested name are kept; the match
                ' is exact, so a name that differs in any way copies nothing.
                If General.GridNew.Rows(i).Cells("Estacion").Value = nombre_estacion Then
                    row = New DataGridViewRow()
                    ' CreateCells gives the new row cells shaped like this grid's columns, so
                    ' indices 0 to 3 exist before they are assigned.
                    row.CreateCells(Me.GridNew)
                    ' Source column 2 is skipped, so the mapping is 0→0, 1→1, 3→2, 4→3; a change
                    ' to the column order of either grid breaks this mapping.
                    row.Cells(0).Value = General.GridNew.Rows(i).Cells(0).Value
                    row.Cells(1).Value = General.GridNew.Rows(i).Cells(1).Value
                    row.Cells(2).Value = General.GridNew.Rows(i).Cells(3).Value
                    row.Cells(3).Value = General.GridNew.Rows(i).Cells(4).Value
                    Me.GridNew.Rows.Add(row)
                End If

            Next
        End If

        Me.LabelNew.Text = Lang.Translate("Alarmas de ") + nombre_estacion
        ' Show alone does not restore a minimized window, so Activate and the WindowState check
        ' bring an already open form to the front in a usable state.
        Me.Show()
        Me.Activate()

        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If

        ' Clears the default selection so that no alarm looks chosen until the user clicks one,
        ' which is when GridNew_Click acts.
        Me.GridNew.ClearSelection()
    End Sub


    Private Sub GridNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridNew.Click
        Dim Data As String
        ' Acts only when at least one row is selected; the text itself is read from the current
        ' row, not from SelectedRows.
        If ((GridNew.SelectedRows.Count > 0)) Then
            Data = GridNew.CurrentRow.Cells("Data").Value
            LoadAlarmText(Data)
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole report in TextAlarma; a prefix other than "#00", "#02", "#03" or "#FF", or
    ''' a Data string shorter than three characters, leaves the box empty.
    ''' </summary>
    Private Sub LoadAlarmText(ByRef Data As String)
        Dim strEstacion As String
        Dim dblED As Short
        Dim strTipoAlarma As String

        strTipoAlarma = Microsoft.VisualBasic.Left(Data, 3)

        ' Emptied first so that a message with an unknown prefix does not leave the previous
        ' alarm's text on screen.
        TextAlarma.Text = ""

        strEstacion = ParseSMS_00(Data, "Estacion")

        Select Case strTipoAlarma
            ' "#00" messages are read with ParseSMS_00 and report, in order, alarm text, station,
            ' date, digital inputs, analog inputs and totalizers.
            Case "#00"
                strEstacion = ParseSMS_00(Data, "Estacion")
                TextAlarma.Text = ParseSMS_00(Data, "TextoAlarma")
                TextAlarma.Text = TextAlarma.Text & vbCrLf & Lang.Translate("Estación:") & " " + ParseSMS_00(Data, "Estacion")
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ParseSMS_00(Data, "Fecha")

                ' ED is a bit mask held as a Short, and a parsed value outside the Short range
                ' makes this conversion throw; each of bits 0 to 7 is one digital input.
                dblED = ParseSMS_00(Data, "ED")

                TextAlarma.Text = TextAlarma.Text & vbCrLf & vbCrLf & Lang.Translate("DIGITALES:")

                ' Each line is the channel's name for this station, "=", and the Str text of
                ' whether its bit is set; for example ED = 5 sets bits 1 and 4, so E0 and E2 are
                ' true and E1 and E3 to E7 are false.
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E0) & "=" & Str((dblED And 1) = 1)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E1) & "=" & Str((dblED And 2) = 2)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E2) & "=" & Str((dblED And 4) = 4)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E3) & "=" & Str((dblED And 8) = 8)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E4) & "=" & Str((dblED And 16) = 16)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E5) & "=" & Str((dblED And 32) = 32)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E6) & "=" & Str((dblED And 64) = 64)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E7) & "=" & Str((dblED And 128) = 128)

                TextAlarma.Text = TextAlarma.Text & vbCrLf & vbCrLf & Lang.Translate("ANALOGICAS:")
                ' The value and the unit are joined with no separator, so the unit text must carry
                ' any space it needs.
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A0) & "=" & ParseSMS_00(Data, "AN0") & ChanelIdToUnit(strEstacion, Globales.Variable.A0)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A1) & "=" & ParseSMS_00(Data, "AN1") & ChanelIdToUnit(strEstacion, Globales.Variable.A1)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A2) & "=" & ParseSMS_00(Data, "AN2") & ChanelIdToUnit(strEstacion, Globales.Variable.A2)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A3) & "=" & ParseSMS_00(Data, "AN3") & ChanelIdToUnit(strEstacion, Globales.Variable.A3)

                TextAlarma.Text = TextAlarma.Text & vbCrLf & vbCrLf & Lang.Translate("TOTALIZADORES:")
                ' Eight totalizer channels, TOTAL0 to TOTAL7, are shown only for "#00" messages.
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL0) & "=" & ParseSMS_00(Data, "TOTAL0") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL0)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL1) & "=" & ParseSMS_00(Data, "TOTAL1") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL1)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL2) & "=" & ParseSMS_00(Data, "TOTAL2") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL2)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL3) & "=" & ParseSMS_00(Data, "TOTAL3") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL3)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL4) & "=" & ParseSMS_00(Data, "TOTAL4") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL4)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL5) & "=" & ParseSMS_00(Data, "TOTAL5") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL5)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL6) & "=" & ParseSMS_00(Data, "TOTAL6") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL6)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.TOTAL7) & "=" & ParseSMS_00(Data, "TOTAL7") & ChanelIdToUnit(strEstacion, Globales.Variable.TOTAL7)
            ' "#02" and "#03" share one layout and are parsed with ParseSMS_01; strEstacion is
            ' re-read so channel names come from this message's station.
            Case "#02", "#03"
                strEstacion = ParseSMS_01(Data, "Estacion")
                ' Sets a translated heading from the event reason; EVENT_TIME, EVENT_PIO_CHANGE
                ' and any other reason set none, so the report then begins with a line break.
                Select Case ParseSMS_01(Data, "Motivo")
                    Case Motivo.EVENT_TIME
                    Case Motivo.EVENT_HI_ALARM
                        TextAlarma.Text = Lang.Translate("ALARMA POR NIVEL ALTO")
                    Case Motivo.EVENT_LO_ALARM
                        TextAlarma.Text = Lang.Translate("ALARMA POR NIVEL BAJO")
                    Case Motivo.EVENT_NORMAL
                        TextAlarma.Text = Lang.Translate("RESTAURACION DE ALARMA")
                    Case Motivo.EVENT_PIO_CHANGE
                    Case Motivo.EVENT_ACTV
                        TextAlarma.Text = Lang.Translate("ALARMA ACTIVA")
                End Select
                TextAlarma.Text = TextAlarma.Text & vbCrLf + ParseSMS_01(Data, "TextoAlarma")
                ' The value line is added only when the message carries one, avoiding an empty
                ' line.
                If ParseSMS_01(Data, "TextoValor") <> "" Then
                    TextAlarma.Text = TextAlarma.Text & vbCrLf + ParseSMS_01(Data, "TextoValor")
                End If
                ' Str puts a leading space before a non-negative number, so 12.5 shows as "VBat:
                ' 12.5V".
                TextAlarma.Text = TextAlarma.Text & vbCrLf & "VBat:" & Str(ParseSMS_01(Data, "VBat")) & "V"

                TextAlarma.Text = TextAlarma.Text & vbCrLf + Lang.Translate("Estación:") & " " + ParseSMS_01(Data, "Estacion")

                TextAlarma.Text = TextAlarma.Text & vbCrLf & ParseSMS_01(Data, "Fecha")

                TextAlarma.Text = TextAlarma.Text & vbCrLf & vbCrLf & Lang.Translate("ANALOGICAS:")
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A0) & "=" & ParseSMS_01(Data, "AN0") & ChanelIdToUnit(strEstacion, Globales.Variable.A0)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A1) & "=" & ParseSMS_01(Data, "AN1") & ChanelIdToUnit(strEstacion, Globales.Variable.A1)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A2) & "=" & ParseSMS_01(Data, "AN2") & ChanelIdToUnit(strEstacion, Globales.Variable.A2)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.A3) & "=" & ParseSMS_01(Data, "AN3") & ChanelIdToUnit(strEstacion, Globales.Variable.A3)

                ' Eight flow channels, FLOW0 to FLOW7, shown with the same name, value and unit
                ' layout as the analog inputs.
                TextAlarma.Text = TextAlarma.Text & vbCrLf & vbCrLf & Lang.Translate("CAUDAL:")
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW0) & "=" & ParseSMS_01(Data, "FLOW0") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW0)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW1) & "=" & ParseSMS_01(Data, "FLOW1") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW1)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW2) & "=" & ParseSMS_01(Data, "FLOW2") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW2)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW3) & "=" & ParseSMS_01(Data, "FLOW3") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW3)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW4) & "=" & ParseSMS_01(Data, "FLOW4") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW4)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW5) & "=" & ParseSMS_01(Data, "FLOW5") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW5)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW6) & "=" & ParseSMS_01(Data, "FLOW6") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW6)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.FLOW7) & "=" & ParseSMS_01(Data, "FLOW7") & ChanelIdToUnit(strEstacion, Globales.Variable.FLOW7)

                ' Same ED bit decoding as the "#00" branch, but here the digital inputs come last,
                ' after analogs and flows.
                dblED = ParseSMS_01(Data, "ED")

                TextAlarma.Text = TextAlarma.Text & vbCrLf & vbCrLf & Lang.Translate("DIGITALES:")
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E0) & "=" & Str((dblED And 1) = 1)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E1) & "=" & Str((dblED And 2) = 2)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E2) & "=" & Str((dblED And 4) = 4)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E3) & "=" & Str((dblED And 8) = 8)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E4) & "=" & Str((dblED And 16) = 16)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E5) & "=" & Str((dblED And 32) = 32)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E6) & "=" & Str((dblED And 64) = 64)
                TextAlarma.Text = TextAlarma.Text & vbCrLf & ChanelIdToName(strEstacion, Globales.Variable.E7) & "=" & Str((dblED And 128) = 128)

            ' "#FF" messages are parsed with ParseSMS_FF and show only the heading, alarm text,
            ' optional value, station and date, with no channel readings.
            Case "#FF"
                strEstacion = ParseSMS_FF(Data, "Estacion")
                ' Same reason-to-heading choice as the "#02"/"#03" branch, including no heading
                ' for EVENT_TIME and EVENT_PIO_CHANGE.
                Select Case ParseSMS_FF(Data, "Motivo")
                    Case Motivo.EVENT_TIME
                    Case Motivo.EVENT_HI_ALARM
                        TextAlarma.Text = Lang.Translate("ALARMA POR NIVEL ALTO")
                    Case Motivo.EVENT_LO_ALARM
                        TextAlarma.Text = Lang.Translate("ALARMA POR NIVEL BAJO")
                    Case Motivo.EVENT_NORMAL
                        TextAlarma.Text = Lang.Translate("RESTAURACION DE ALARMA")
                    Case Motivo.EVENT_PIO_CHANGE
                    Case Motivo.EVENT_ACTV
                        TextAlarma.Text = Lang.Translate("ALARMA ACTIVA")
                End Select
                TextAlarma.Text = TextAlarma.Text & vbCrLf + ParseSMS_FF(Data, "TextoAlarma")
                If ParseSMS_FF(Data, "TextoValor") <> "" Then
                    TextAlarma.Text = TextAlarma.Text & vbCrLf + ParseSMS_FF(Data, "TextoValor")
                End If

                TextAlarma.Text = TextAlarma.Text & vbCrLf + Lang.Translate("Estación:") & " " + ParseSMS_FF(Data, "Estacion")

                TextAlarma.Text = TextAlarma.Text & vbCrLf & ParseSMS_FF(Data, "Fecha")

        End Select
    End Sub

    ''' <summary>
    ''' Translates the window title, the close button and the first three column headers; the fourth
    ''' column keeps its designer header.
    ''' </summary>
    Private Sub StationAlarmsMaps_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Lang.Translate("Alarmas")
        Button1.Text = Lang.Translate("Cerrar")
        Me.GridNew.Columns(0).HeaderText = Lang.Translate("Fecha")
        Me.GridNew.Columns(1).HeaderText = Lang.Translate("Hora")
        Me.GridNew.Columns(2).HeaderText = Lang.Translate("Alarma")
    End Sub
End Class
