''' <summary>
''' Dialog for adding to the Graficas scale grid a channel that belongs to a different station. On
''' load it translates its captions and fills two lists: channels with their generic names, and
''' every station except "Sumas" models and the station already shown in Graficas. Choosing a
''' station refills the channel list with that station's channel names. The button adds one row for
''' the chosen pair and closes the dialog.
''' </summary>
Public Class Anadir_canal_ajeno

    'Marcamos el idioma
    Private Sub Anadir_canal_ajeno_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim i As Integer

        Me.Button1.Text = Lang.Translate("Añadir canal:")
        Me.LabelEstaciones.Text = Lang.Translate("Estaciones:")
        Me.LabelCanales.Text = Lang.Translate("Canales:")

        Me.Text = Lang.Translate("Añadir canal de otra estación")

        For cana As ChanelId = ChanelId.CHANEL_AI0 To ChanelId.CHANEL_LAST
            ' Skips CHANEL_NONE and every id from 61 to 84; the selection handler applies the same
            ' filter.
            If cana <> ChanelId.CHANEL_NONE And (cana < 61 Or cana > 76) And (cana < 77 Or cana > 84) Then
                Me.ListCanales.Items.Add(cana & " - " & ChanelIdToName("", cana))
            End If
        Next

        For i = 0 To (Num_Est - 1) Step 1
            If Nemos(i).Model <> "Sumas" And Nemos(i).Name <> Graficas.Estacion Then

                Me.ListEstaciones.Items.Add(Nemos(i).Name)
            End If
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim canal As Integer


        If Me.ListEstaciones.SelectedIndex <> -1 And Me.ListCanales.SelectedIndex <> -1 Then

            ' Val reads only the leading number, so an item "12 - name" gives 12.
            canal = Val(Me.ListCanales.SelectedItem.ToString)

            Graficas.DataGridEscalas.Rows.Add(ChanelIdToName(Me.ListEstaciones.SelectedItem.ToString, canal) & "(" & Me.ListEstaciones.SelectedItem.ToString & ")", True, False, False, "", "", ChanelIdToUnit(Me.ListEstaciones.SelectedItem.ToString, canal), "", "", "1", "0", canal, Me.ListEstaciones.SelectedItem.ToString)

            ' Row colours cycle through Graficas.colores; with five colours, the row at index 6
            ' gets colour 1.
            Graficas.DataGridEscalas.Rows.Item(Graficas.DataGridEscalas.RowCount - 1).Cells.Item("Sel").Style.BackColor = Graficas.colores((Graficas.DataGridEscalas.RowCount - 1) Mod Graficas.colores.Length)

            Me.Close()
        End If
    End Sub

    Private Sub ListEstaciones_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListEstaciones.SelectedIndexChanged
        Me.ListCanales.Items.Clear()

        For cana As ChanelId = ChanelId.CHANEL_AI0 To ChanelId.CHANEL_LAST
            If cana <> ChanelId.CHANEL_NONE And (cana < 61 Or cana > 76) And (cana < 77 Or cana > 84) Then
                Me.ListCanales.Items.Add(cana & " - " & ChanelIdToName(Me.ListEstaciones.SelectedItem.ToString, cana))
            End If
        Next

    End Sub

End Class
