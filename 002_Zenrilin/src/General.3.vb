' Turns a received message string into the readable text shown in the TextAlarma control.
' LoadAlarmText reads the three-character code at the start of the message and picks the parser
' for that layout: ParseSMS_00, ParseSMS_01, ParseSMS_05, ParseSMS_08 or ParseSMS_FF. It then
' pulls named fields out of the message with that parser, such as Estacion, Fecha, Motivo and the
' channel readings. For each reading it asks ChanelIdToName and ChanelIdToUnit for the station's
' label and unit, so the station has to be parsed before any channel line is built. Option Strict
' Off lets parser results be assigned to a Short and compared with strings without explicit
' conversions.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite

Partial Friend Class General
    Inherits Form


    ''' <summary>
    ''' Builds the whole display text on each call by reading TextAlarma.Text back and appending to
    ''' it line by line. A code that no case matches leaves the control empty.
    ''' </summary>
    Private Sub LoadAlarmText(ByRef Data As String)

        Dim TextCode As String
        Dim Estacion As String
        ' Digital input bitmask. Bit 0 (value 1) maps to channel 21, and so on up to bit 7 (value
        ' 128) for channel 28. In the probe layout only, bit 8 (value 256) maps to channel 97.
        Dim DInputs As Short

        ' Left returns the whole string when Data is shorter than three characters, so a short
        ' message matches no case and the display stays blank.
        TextCode = Microsoft.VisualBasic.Left(Data, 3)


        ' Cleared first so that cases which append, and unmatched codes, never show text left over
        ' from the previous message.
        TextAlarma.Text = ""

        ' Every matched case below parses the station again with its own parser, so this value
        ' only matters for the #00 layout.
        Estacion = CStr(ParseSMS_00(Data, "Estacion"))

        ' The code selects both the parser and the set of sections shown. Two codes can share one
        ' layout, as #02/#03 and #05/#06 do.
        Select Case TextCode


            ' Generic status has no alarm heading. It lists digital inputs first, then analog and
            ' totalizer readings, unlike the alarm layouts.
            Case "#00" 'ESTADO GENERICO
                Estacion = CStr(ParseSMS_00(Data, "Estacion"))


                TextAlarma.Text = ParseSMS_00(Data, "TextoAlarma")

                TextAlarma.Text = TextAlarma.Text & vbNewLine & Lang.Translate("Estación:") & " " + ParseSMS_00(Data, "Estacion")
                TextAlarma.Text = TextAlarma.Text & vbNewLine & CStr(ParseSMS_00(Data, "Fecha"))

                ' Relies on Option Strict Off to convert the parsed field into a Short implicitly.
                DInputs = ParseSMS_00(Data, "ED")

                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("DIGITALES:")

                ' Each line tests one bit and Str turns the True/False result into text. With
                ' DInputs = 5 (binary 101), channels 21 and 23 show True and channel 22 shows
                ' False.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 21) & "=" & Str((DInputs And 1) = 1)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 22) & "=" & Str((DInputs And 2) = 2)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 23) & "=" & Str((DInputs And 4) = 4)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 24) & "=" & Str((DInputs And 8) = 8)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 25) & "=" & Str((DInputs And 16) = 16)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 26) & "=" & Str((DInputs And 32) = 32)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 27) & "=" & Str((DInputs And 64) = 64)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 28) & "=" & Str((DInputs And 128) = 128)

                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("ANALOGICAS:")

                ' Fields AN0 to AN3 map to channel ids 0 to 3. The unit text follows the value
                ' directly, with no space.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 0) & "=" & CStr(ParseSMS_00(Data, "AN0")) & ChanelIdToUnit(Estacion, 0)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 1) & "=" & CStr(ParseSMS_00(Data, "AN1")) & ChanelIdToUnit(Estacion, 1)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 2) & "=" & CStr(ParseSMS_00(Data, "AN2")) & ChanelIdToUnit(Estacion, 2)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 3) & "=" & CStr(ParseSMS_00(Data, "AN3")) & ChanelIdToUnit(Estacion, 3)

                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("TOTALIZADORES:")

                ' Fields TOTAL0 to TOTAL7 map to channel ids 4 to 11, so the channel id is the
                ' field index plus 4. For example, TOTAL5 maps to channel 9.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 4) & "=" & CStr(ParseSMS_00(Data, "TOTAL0")) & ChanelIdToUnit(Estacion, 4)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 5) & "=" & CStr(ParseSMS_00(Data, "TOTAL1")) & ChanelIdToUnit(Estacion, 5)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 6) & "=" & CStr(ParseSMS_00(Data, "TOTAL2")) & ChanelIdToUnit(Estacion, 6)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 7) & "=" & CStr(ParseSMS_00(Data, "TOTAL3")) & ChanelIdToUnit(Estacion, 7)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 8) & "=" & CStr(ParseSMS_00(Data, "TOTAL4")) & ChanelIdToUnit(Estacion, 8)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 9) & "=" & CStr(ParseSMS_00(Data, "TOTAL5")) & ChanelIdToUnit(Estacion, 9)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 10) & "=" & CStr(ParseSMS_00(Data, "TOTAL6")) & ChanelIdToUnit(Estacion, 10)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 11) & "=" & CStr(ParseSMS_00(Data, "TOTAL7")) & ChanelIdToUnit(Estacion, 11)

            ' Threshold alarm, with both codes read through ParseSMS_01. Compared with #00 it adds
            ' a reason heading, alarm and value text, battery voltage and flow readings, but no
            ' totalizers.
            Case "#02", "#03" 'ALARMA UMBRAL
                Estacion = CStr(ParseSMS_01(Data, "Estacion"))


                ' The reason sets the heading by assignment. EVENT_TIME and EVENT_PIO_CHANGE have
                ' empty branches, as does any reason not listed. In those cases the text stays
                ' empty, and the next append makes it start with a blank line.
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

                ' Appended rather than assigned so the heading chosen by the reason is kept.
                TextAlarma.Text = TextAlarma.Text & vbNewLine + ParseSMS_01(Data, "TextoAlarma")

                ' The value line is added only when that field is not empty, so alarms without a
                ' value get no blank line.
                If ParseSMS_01(Data, "TextoValor") <> "" Then
                    TextAlarma.Text = TextAlarma.Text & vbNewLine + ParseSMS_01(Data, "TextoValor")
                End If

                ' Str formats the voltage with a period as the decimal separator whatever the
                ' current culture is, unlike CStr.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & "VBat:" & Str(ParseSMS_01(Data, "VBat")) & "V"

                ' Station and date follow the alarm text here, whereas in #00 they follow the
                ' generic text.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & Lang.Translate("Estación:") & " " + ParseSMS_01(Data, "Estacion")
                TextAlarma.Text = TextAlarma.Text & vbNewLine & CStr(ParseSMS_01(Data, "Fecha"))

                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("ANALOGICAS:")

                ' Same analog mapping as the generic status: AN0 to AN3 map to channel ids 0 to 3.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 0) & "=" & CStr(ParseSMS_01(Data, "AN0")) & ChanelIdToUnit(Estacion, 0)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 1) & "=" & CStr(ParseSMS_01(Data, "AN1")) & ChanelIdToUnit(Estacion, 1)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 2) & "=" & CStr(ParseSMS_01(Data, "AN2")) & ChanelIdToUnit(Estacion, 2)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 3) & "=" & CStr(ParseSMS_01(Data, "AN3")) & ChanelIdToUnit(Estacion, 3)

                ' Flow readings replace the totalizers that #00 shows in this position.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("CAUDAL:")


                ' Fields FLOW0 to FLOW7 map to channel ids 12 to 19, so FLOW3 maps to channel 15.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 12) & "=" & CStr(ParseSMS_01(Data, "FLOW0")) & ChanelIdToUnit(Estacion, 12)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 13) & "=" & CStr(ParseSMS_01(Data, "FLOW1")) & ChanelIdToUnit(Estacion, 13)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 14) & "=" & CStr(ParseSMS_01(Data, "FLOW2")) & ChanelIdToUnit(Estacion, 14)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 15) & "=" & CStr(ParseSMS_01(Data, "FLOW3")) & ChanelIdToUnit(Estacion, 15)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 16) & "=" & CStr(ParseSMS_01(Data, "FLOW4")) & ChanelIdToUnit(Estacion, 16)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 17) & "=" & CStr(ParseSMS_01(Data, "FLOW5")) & ChanelIdToUnit(Estacion, 17)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 18) & "=" & CStr(ParseSMS_01(Data, "FLOW6")) & ChanelIdToUnit(Estacion, 18)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 19) & "=" & CStr(ParseSMS_01(Data, "FLOW7")) & ChanelIdToUnit(Estacion, 19)

                ' Digital inputs come last in this layout but use the same bit-to-channel mapping
                ' as the generic status.
                DInputs = ParseSMS_01(Data, "ED")

                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("DIGITALES:")

                ' With DInputs = 128, only channel 28 shows True.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 21) & "=" & Str((DInputs And 1) = 1)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 22) & "=" & Str((DInputs And 2) = 2)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 23) & "=" & Str((DInputs And 4) = 4)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 24) & "=" & Str((DInputs And 8) = 8)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 25) & "=" & Str((DInputs And 16) = 16)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 26) & "=" & Str((DInputs And 32) = 32)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 27) & "=" & Str((DInputs And 64) = 64)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 28) & "=" & Str((DInputs And 128) = 128)


            ' Probe threshold alarm read through ParseSMS_05. Its heading, text, battery and
            ' station lines match the threshold case, but probe readings replace the analog
            ' section and a ninth digital input is shown.
            Case "#05", "#06" 'ALARMA UMBRAL SONDAS
                Estacion = CStr(ParseSMS_05(Data, "Estacion"))


                ' Same reason-to-heading rule as the threshold case. Reasons with empty branches
                ' leave the text starting with a blank line.
                Select Case ParseSMS_05(Data, "Motivo")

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

                TextAlarma.Text = TextAlarma.Text & vbNewLine + ParseSMS_05(Data, "TextoAlarma")

                If ParseSMS_05(Data, "TextoValor") <> "" Then
                    TextAlarma.Text = TextAlarma.Text & vbNewLine + ParseSMS_05(Data, "TextoValor")
                End If

                ' The battery voltage is formatted with Str as in the threshold case, so the
                ' separator does not depend on culture.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & "VBat:" & Str(ParseSMS_05(Data, "VBat")) & "V"

                TextAlarma.Text = TextAlarma.Text & vbNewLine & Lang.Translate("Estación:") & " " + ParseSMS_05(Data, "Estacion")
                TextAlarma.Text = TextAlarma.Text & vbNewLine & CStr(ParseSMS_05(Data, "Fecha"))

                ' Probe readings take the place of the AN0 to AN3 section.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("SONDAS:")

                ' Fields SND0 to SND3 map to channel ids 105 to 108, so SNDn maps to channel 105
                ' plus n.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 105) & "=" & CStr(ParseSMS_05(Data, "SND0")) & ChanelIdToUnit(Estacion, 105)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 106) & "=" & CStr(ParseSMS_05(Data, "SND1")) & ChanelIdToUnit(Estacion, 106)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 107) & "=" & CStr(ParseSMS_05(Data, "SND2")) & ChanelIdToUnit(Estacion, 107)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 108) & "=" & CStr(ParseSMS_05(Data, "SND3")) & ChanelIdToUnit(Estacion, 108)

                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("CAUDAL:")

                ' Same flow mapping as the threshold case, FLOWn to channel 12 plus n.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 12) & "=" & CStr(ParseSMS_05(Data, "FLOW0")) & ChanelIdToUnit(Estacion, 12)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 13) & "=" & CStr(ParseSMS_05(Data, "FLOW1")) & ChanelIdToUnit(Estacion, 13)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 14) & "=" & CStr(ParseSMS_05(Data, "FLOW2")) & ChanelIdToUnit(Estacion, 14)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 15) & "=" & CStr(ParseSMS_05(Data, "FLOW3")) & ChanelIdToUnit(Estacion, 15)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 16) & "=" & CStr(ParseSMS_05(Data, "FLOW4")) & ChanelIdToUnit(Estacion, 16)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 17) & "=" & CStr(ParseSMS_05(Data, "FLOW5")) & ChanelIdToUnit(Estacion, 17)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 18) & "=" & CStr(ParseSMS_05(Data, "FLOW6")) & ChanelIdToUnit(Estacion, 18)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 19) & "=" & CStr(ParseSMS_05(Data, "FLOW7")) & ChanelIdToUnit(Estacion, 19)

                ' Read into the same Short. The value 256 still fits and is tested on its own line
                ' below.
                DInputs = ParseSMS_05(Data, "ED")

                TextAlarma.Text = TextAlarma.Text & vbNewLine & vbNewLine & Lang.Translate("DIGITALES:")

                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 21) & "=" & Str((DInputs And 1) = 1)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 22) & "=" & Str((DInputs And 2) = 2)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 23) & "=" & Str((DInputs And 4) = 4)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 24) & "=" & Str((DInputs And 8) = 8)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 25) & "=" & Str((DInputs And 16) = 16)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 26) & "=" & Str((DInputs And 32) = 32)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 27) & "=" & Str((DInputs And 64) = 64)
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 28) & "=" & Str((DInputs And 128) = 128)
                ' Only this layout tests bit 8, and it is labelled with channel 97 rather than
                ' continuing at 29. A mask of 256 shows every earlier digital line as False and
                ' this line as True.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & ChanelIdToName(Estacion, 97) & "=" & Str((DInputs And 256) = 256)


            ' Information message: a fixed, untranslated INFO heading, then the free text, station
            ' and date, with no channel readings.
            Case "#08"

                Estacion = CStr(ParseSMS_08(Data, "Estacion"))

                ' Assigned rather than appended, since this case starts the text itself. The line
                ' break keeps the free text on its own line.
                TextAlarma.Text = "INFO" & vbNewLine

                TextAlarma.Text = TextAlarma.Text & ParseSMS_08(Data, "Texto")

                TextAlarma.Text = TextAlarma.Text & vbNewLine & Lang.Translate("Estación:") & " " + ParseSMS_08(Data, "Estacion")
                TextAlarma.Text = TextAlarma.Text & vbNewLine & CStr(ParseSMS_08(Data, "Fecha"))

            ' Historical alarm read through ParseSMS_FF. It has the same heading, alarm text and
            ' optional value text as the threshold cases, but no battery voltage or channel
            ' readings.
            Case "#FF" 'ALARMAS HISTORICAS

                Estacion = CStr(ParseSMS_FF(Data, "Estacion"))


                ' Same reason-to-heading mapping as the other alarm layouts, including the empty
                ' branches for EVENT_TIME and EVENT_PIO_CHANGE.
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

                TextAlarma.Text = TextAlarma.Text & vbNewLine + ParseSMS_FF(Data, "TextoAlarma")

                ' As in the other alarm layouts, the value line appears only when that field is
                ' not empty.
                If ParseSMS_FF(Data, "TextoValor") <> "" Then
                    TextAlarma.Text = TextAlarma.Text & vbNewLine + ParseSMS_FF(Data, "TextoValor")
                End If


                ' Station and date end the text. Fecha goes through CStr here as in every other
                ' case.
                TextAlarma.Text = TextAlarma.Text & vbNewLine & Lang.Translate("Estación:") & " " + ParseSMS_FF(Data, "Estacion")
                TextAlarma.Text = TextAlarma.Text & vbNewLine & CStr(ParseSMS_FF(Data, "Fecha"))

        End Select


    End Sub


End Class
