' A settings form for one station. On load it fills five channel combo boxes from Sinoptico's
' channel names and shows the current channel choices and tank level limits. On save it checks the
' inputs, writes them to an INI file beside the executable under a section named after
' Sinoptico.Estacion, then copies them into Sinoptico's shared state and sets
' configuracion_estacion_leida. Cancel closes the form without touching either.
Imports System.IO

Public Class Configuracion

    Private Sub Configuracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each item is prefixed with its own position, so item index equals channel number (the
        ' third name becomes "2 - name"). The index assignments below and the prefix parsing in
        ' Guardar_Click both rely on this.
        Dim lineCounter As Integer = 0
        For Each nombre As String In Sinoptico.nombres_canales
            canal_nivel_deposito.Items.Add(lineCounter & " - " & nombre)
            canal_caudalimetro_entrada.Items.Add(lineCounter & " - " & nombre)
            canal_caudalimetro_salida.Items.Add(lineCounter & " - " & nombre)
            canal_grupo_presion.Items.Add(lineCounter & " - " & nombre)
            canal_sonda_presion.Items.Add(lineCounter & " - " & nombre)
            lineCounter += 1
        Next

        ' Stored channel numbers are used directly as list indices. A number at or beyond the
        ' count of names makes the ComboBox throw ArgumentOutOfRangeException.
        canal_nivel_deposito.SelectedIndex = Sinoptico.canales_sinopticos.canal_nivel_deposito
        canal_caudalimetro_entrada.SelectedIndex = Sinoptico.canales_sinopticos.canal_caudalimetro_entrada
        canal_caudalimetro_salida.SelectedIndex = Sinoptico.canales_sinopticos.canal_caudalimetro_salida
        canal_grupo_presion.SelectedIndex = Sinoptico.canales_sinopticos.canal_grupo_presion
        canal_sonda_presion.SelectedIndex = Sinoptico.canales_sinopticos.canal_sonda_presion

        valor_minimo_nivel_deposito.Text = Sinoptico.nivel_deposito.LevelMin
        valor_maximo_nivel_deposito.Text = Sinoptico.nivel_deposito.LevelMax
        ' The alarm value shown is the breakpoint of the gauge's first band, which Guardar_Click
        ' writes back to the same band.
        alarma_nivel_deposito.Text = Sinoptico.nivel_deposito.BandsCollection.Item(0).BandBreakPoint

    End Sub

    Private Sub Guardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Guardar.Click

        ' Every text field must parse as a number and every combo box must have a selection (-1
        ' means none). And evaluates every condition, which costs nothing here because none has
        ' side effects.
        If IsNumeric(valor_minimo_nivel_deposito.Text) And IsNumeric(valor_maximo_nivel_deposito.Text) And IsNumeric(alarma_nivel_deposito.Text) And canal_nivel_deposito.SelectedIndex <> -1 And canal_caudalimetro_entrada.SelectedIndex <> -1 And canal_caudalimetro_salida.SelectedIndex <> -1 And canal_grupo_presion.SelectedIndex <> -1 And canal_sonda_presion.SelectedIndex <> -1 Then

            ' The INI path is the startup folder plus the executable's name with ".ini" (Aguas.exe
            ' gives Aguas.ini). The station name is both the section and the NAME value.
            WriteToINI(Sinoptico.Estacion, Sinoptico.Estacion, "NAME", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")

            WriteToINI(valor_minimo_nivel_deposito.Text, Sinoptico.Estacion, "MIN_TANK_VAL", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")
            WriteToINI(valor_maximo_nivel_deposito.Text, Sinoptico.Estacion, "MAX_TANK_VAL", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")
            WriteToINI(alarma_nivel_deposito.Text, Sinoptico.Estacion, "ALARM_TANK_VAL", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")

            ' Splitting on a space and taking element 0 recovers the channel number from the item
            ' text ("2 - Caudal" gives "2"), which is stored as a string.
            WriteToINI(canal_nivel_deposito.SelectedItem.ToString.Split(CChar(" "))(0), Sinoptico.Estacion, "CHANNEL_TANK", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")
            WriteToINI(canal_caudalimetro_entrada.SelectedItem.ToString.Split(CChar(" "))(0), Sinoptico.Estacion, "CHANNEL_CAUDAL_IN", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")
            WriteToINI(canal_caudalimetro_salida.SelectedItem.ToString.Split(CChar(" "))(0), Sinoptico.Estacion, "CHANNEL_CAUDAL_OUT", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")
            WriteToINI(canal_grupo_presion.SelectedItem.ToString.Split(CChar(" "))(0), Sinoptico.Estacion, "CHANNEL_PRESSION_GROUP", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")
            WriteToINI(canal_sonda_presion.SelectedItem.ToString.Split(CChar(" "))(0), Sinoptico.Estacion, "CHANNEL_PRESSION_GAUGE", Application.StartupPath & "\" & Path.GetFileNameWithoutExtension(Windows.Forms.Application.ExecutablePath) & ".ini")

            ' IsNumeric has already passed for these fields. CDbl parses them with the current
            ' culture, as IsNumeric did.
            Sinoptico.nivel_deposito.LevelMin = CDbl(valor_minimo_nivel_deposito.Text)
            Sinoptico.nivel_deposito.LevelMax = CDbl(valor_maximo_nivel_deposito.Text)
            Sinoptico.nivel_deposito.BandsCollection.Item(0).BandBreakPoint = CDbl(alarma_nivel_deposito.Text)

            ' These use the same prefix parsing as the INI writes, so the file and memory hold the
            ' same channel numbers.
            Sinoptico.canales_sinopticos.canal_nivel_deposito = CInt(canal_nivel_deposito.SelectedItem.ToString.Split(CChar(" "))(0))
            Sinoptico.canales_sinopticos.canal_caudalimetro_entrada = CInt(canal_caudalimetro_entrada.SelectedItem.ToString.Split(CChar(" "))(0))
            Sinoptico.canales_sinopticos.canal_caudalimetro_salida = CInt(canal_caudalimetro_salida.SelectedItem.ToString.Split(CChar(" "))(0))
            Sinoptico.canales_sinopticos.canal_grupo_presion = CInt(canal_grupo_presion.SelectedItem.ToString.Split(CChar(" "))(0))
            Sinoptico.canales_sinopticos.canal_sonda_presion = CInt(canal_sonda_presion.SelectedItem.ToString.Split(CChar(" "))(0))

            ' The flag is set only after the file and the in-memory values are both updated.
            Sinoptico.configuracion_estacion_leida = True

            Me.Close()

        Else

            ' Nothing is written or applied and the form stays open, so the user can correct the
            ' fields.
            MsgBox("Por favor, rellene adecuadamente cada uno de los campos")

        End If

    End Sub

    Private Sub Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar.Click

        ' Sinoptico is changed only in Guardar_Click, so closing here discards any edits.
        Me.Close()

    End Sub
End Class
