' Copies the station editor's controls into a shared station record and persists it, and locks or
' unlocks the editor's controls together. SaveForm finds the record for the key in Estacion
' through Globales.SearchNemos, or appends a new slot when the lookup returns a negative index. It
' then fills either the fields of a "Sumas" (sum) station or those of an ordinary station, calls
' SaveStation with that index, and resets the form. EditStations sets the Enabled state of all
' editing controls from one flag and, only when enabling, runs HabilModel afterwards.
Imports Zenrilin.General
Imports Zenrilin.Forms
Imports System.IO.Ports
Imports TeeChart

#Region "Stations Form Class"
Partial Friend Class Estaciones
    Inherits System.Windows.Forms.Form

    Private Sub SaveForm()
        ' p is the index of the record being written; i serves both as a loop counter and as the
        ' accumulator for the weekday bitmask.
        Dim p, i As Short
        Dim j, l As Integer
        Dim Item, Item2 As Object

        ' A negative index from the lookup means no record has the key yet, so the record goes
        ' into slot Num_Est and the count grows by one. Example: with 5 stations, p becomes 5 and
        ' Num_Est becomes 6.
        p = Globales.SearchNemos(Estacion)
        If p < 0 Then
            p = Globales.Num_Est
            Globales.Num_Est = Globales.Num_Est + 1
        End If

        ' The combo shows a translated label for the sum model, so that label is mapped back to
        ' the fixed value "Sumas" before storing. Any other model text is stored as shown. A
        ' selection is needed here, since SelectedItem.ToString is called directly.
        If ComboModelo.SelectedItem.ToString = Lang.Translate("Sumas") Then
            Globales.Nemos(p).Model = "Sumas"
        Else
            Globales.Nemos(p).Model = ComboModelo.SelectedItem.ToString
        End If

        ' A sum station only writes its name, group, sum list and minimum flag. Every other field
        ' of the record keeps whatever value the slot already held.
        If Globales.Nemos(p).Model = "Sumas" Then
            Globales.Nemos(p).Name = SumaNombre.Text
            Globales.Nemos(p).Group = SumaGrupo.Text

            ' All 32 sum slots are blanked first so that entries from a previously longer list do
            ' not survive a save of a shorter one. The fill loop below writes from index 0 without
            ' a bound, so the list must not hold more than these 32 entries.
            For i = 0 To 31
                Globales.Nemos(p).Sumas(i) = ""
            Next

            j = 0
            For Each Item In ListSuma.Items
                Globales.Nemos(p).Sumas(j) = Item.ToString
                j = j + 1
            Next

            ' The checkbox state is stored as the flag that marks whether reports include the
            ' minimum of the sums.
            If MinimosSuma.Checked = True Then
                Globales.Nemos(p).ReportsMinimumOfAdds = True
            Else
                Globales.Nemos(p).ReportsMinimumOfAdds = False
            End If

        Else

            Globales.Nemos(p).Name = Nombre.Text
            Globales.Nemos(p).Group = Grupo.Text
            Globales.Nemos(p).Phone_Num = Phone.Text
            Globales.Nemos(p).Password = Pass.Text
            ' Each weekday checkbox adds its own bit, Monday 1 up to Sunday 64, so Week ranges
            ' from 0 to 127. Example: Monday, Wednesday and Friday give 1 + 4 + 16 = 21. A
            ' checkbox in the Indeterminate state adds nothing.
            i = 0
            If CheckLun.CheckState = CheckState.Checked Then i = i + 1
            If CheckMar.CheckState = CheckState.Checked Then i = i + 2
            If CheckMie.CheckState = CheckState.Checked Then i = i + 4
            If CheckJue.CheckState = CheckState.Checked Then i = i + 8
            If CheckVie.CheckState = CheckState.Checked Then i = i + 16
            If CheckSab.CheckState = CheckState.Checked Then i = i + 32
            If CheckDom.CheckState = CheckState.Checked Then i = i + 64
            Globales.Nemos(p).Week = i
            ' The picker value is formatted as "HH:mm:ss" and read back with TimeValue, so only
            ' the time of day is kept and the picker's date is dropped.
            Globales.Nemos(p).DownLoadTime = TimeValue(DTPicker.Value.ToString("HH:mm:ss"))
            ' The combo index is zero-based, so the first entry stores 1 week between downloads.
            ' With no selection, SelectedIndex is -1 and 0 is stored.
            Globales.Nemos(p).WeeksBetweenDownloads = ComboSemanas.SelectedIndex + 1
            ' The last download date is reset to today on every save, including saves that only
            ' edit an existing station.
            Globales.Nemos(p).LastDownloadDate = Today
            ' Each of these options is True only for CheckState.Checked. Unchecked and
            ' Indeterminate both store False.
            If RP_Auto.CheckState = CheckState.Checked Then
                Globales.Nemos(p).RPAuto = True
            Else
                Globales.Nemos(p).RPAuto = False
            End If
            If DownloadLog.CheckState = CheckState.Checked Then
                Globales.Nemos(p).DownloadLog = True
            Else
                Globales.Nemos(p).DownloadLog = False
            End If
            If DownloadMinMax.CheckState = CheckState.Checked Then
                Globales.Nemos(p).DownloadMinMax = True
            Else
                Globales.Nemos(p).DownloadMinMax = False
            End If
            If UpdateIO.CheckState = CheckState.Checked Then
                Globales.Nemos(p).UpdateIO = True
            Else
                Globales.Nemos(p).UpdateIO = False
            End If
            ' The channel names and units come from fixed, numbered text boxes. There are 16
            ' digital inputs, each also carrying an FL name and unit, then 4 analog inputs, 4 AUX,
            ' 4 ONEW, 32 MB and 4 MATH channels. Adding a channel needs both a new control and a
            ' matching line here.
            Globales.Nemos(p).DI_Name(0) = _ED_Name_0.Text : Globales.Nemos(p).FL_Name(0) = _FL_Name_0.Text : Globales.Nemos(p).FL_Unit(0) = _FL_Unit_0.Text
            Globales.Nemos(p).DI_Name(1) = _ED_Name_1.Text : Globales.Nemos(p).FL_Name(1) = _FL_Name_1.Text : Globales.Nemos(p).FL_Unit(1) = _FL_Unit_1.Text
            Globales.Nemos(p).DI_Name(2) = _ED_Name_2.Text : Globales.Nemos(p).FL_Name(2) = _FL_Name_2.Text : Globales.Nemos(p).FL_Unit(2) = _FL_Unit_2.Text
            Globales.Nemos(p).DI_Name(3) = _ED_Name_3.Text : Globales.Nemos(p).FL_Name(3) = _FL_Name_3.Text : Globales.Nemos(p).FL_Unit(3) = _FL_Unit_3.Text
            Globales.Nemos(p).DI_Name(4) = _ED_Name_4.Text : Globales.Nemos(p).FL_Name(4) = _FL_Name_4.Text : Globales.Nemos(p).FL_Unit(4) = _FL_Unit_4.Text
            Globales.Nemos(p).DI_Name(5) = _ED_Name_5.Text : Globales.Nemos(p).FL_Name(5) = _FL_Name_5.Text : Globales.Nemos(p).FL_Unit(5) = _FL_Unit_5.Text
            Globales.Nemos(p).DI_Name(6) = _ED_Name_6.Text : Globales.Nemos(p).FL_Name(6) = _FL_Name_6.Text : Globales.Nemos(p).FL_Unit(6) = _FL_Unit_6.Text
            Globales.Nemos(p).DI_Name(7) = _ED_Name_7.Text : Globales.Nemos(p).FL_Name(7) = _FL_Name_7.Text : Globales.Nemos(p).FL_Unit(7) = _FL_Unit_7.Text
            Globales.Nemos(p).DI_Name(8) = _ED_Name_8.Text : Globales.Nemos(p).FL_Name(8) = _FL_Name_8.Text : Globales.Nemos(p).FL_Unit(8) = _FL_Unit_8.Text
            Globales.Nemos(p).DI_Name(9) = _ED_Name_9.Text : Globales.Nemos(p).FL_Name(9) = _FL_Name_9.Text : Globales.Nemos(p).FL_Unit(9) = _FL_Unit_9.Text
            Globales.Nemos(p).DI_Name(10) = _ED_Name_10.Text : Globales.Nemos(p).FL_Name(10) = _FL_Name_10.Text : Globales.Nemos(p).FL_Unit(10) = _FL_Unit_10.Text
            Globales.Nemos(p).DI_Name(11) = _ED_Name_11.Text : Globales.Nemos(p).FL_Name(11) = _FL_Name_11.Text : Globales.Nemos(p).FL_Unit(11) = _FL_Unit_11.Text
            Globales.Nemos(p).DI_Name(12) = _ED_Name_12.Text : Globales.Nemos(p).FL_Name(12) = _FL_Name_12.Text : Globales.Nemos(p).FL_Unit(12) = _FL_Unit_12.Text
            Globales.Nemos(p).DI_Name(13) = _ED_Name_13.Text : Globales.Nemos(p).FL_Name(13) = _FL_Name_13.Text : Globales.Nemos(p).FL_Unit(13) = _FL_Unit_13.Text
            Globales.Nemos(p).DI_Name(14) = _ED_Name_14.Text : Globales.Nemos(p).FL_Name(14) = _FL_Name_14.Text : Globales.Nemos(p).FL_Unit(14) = _FL_Unit_14.Text
            Globales.Nemos(p).DI_Name(15) = _ED_Name_15.Text : Globales.Nemos(p).FL_Name(15) = _FL_Name_15.Text : Globales.Nemos(p).FL_Unit(15) = _FL_Unit_15.Text

            ' Analog inputs 0 to 3 take their name and unit from the _EA_ boxes.
            Globales.Nemos(p).AI_Name(0) = _EA_Name_0.Text : Globales.Nemos(p).AI_Unit(0) = _EA_Unit_0.Text
            Globales.Nemos(p).AI_Name(1) = _EA_Name_1.Text : Globales.Nemos(p).AI_Unit(1) = _EA_Unit_1.Text
            Globales.Nemos(p).AI_Name(2) = _EA_Name_2.Text : Globales.Nemos(p).AI_Unit(2) = _EA_Unit_2.Text
            Globales.Nemos(p).AI_Name(3) = _EA_Name_3.Text : Globales.Nemos(p).AI_Unit(3) = _EA_Unit_3.Text

            Globales.Nemos(p).AUX_Name(0) = _AUX_Name_0.Text : Globales.Nemos(p).AUX_Unit(0) = _AUX_Unit_0.Text
            Globales.Nemos(p).AUX_Name(1) = _AUX_Name_1.Text : Globales.Nemos(p).AUX_Unit(1) = _AUX_Unit_1.Text
            Globales.Nemos(p).AUX_Name(2) = _AUX_Name_2.Text : Globales.Nemos(p).AUX_Unit(2) = _AUX_Unit_2.Text
            Globales.Nemos(p).AUX_Name(3) = _AUX_Name_3.Text : Globales.Nemos(p).AUX_Unit(3) = _AUX_Unit_3.Text

            ' The ONEW fields are filled from the boxes named _SND_.
            Globales.Nemos(p).ONEW_Name(0) = _SND_Name_0.Text : Globales.Nemos(p).ONEW_Unit(0) = _SND_Unit_0.Text
            Globales.Nemos(p).ONEW_Name(1) = _SND_Name_1.Text : Globales.Nemos(p).ONEW_Unit(1) = _SND_Unit_1.Text
            Globales.Nemos(p).ONEW_Name(2) = _SND_Name_2.Text : Globales.Nemos(p).ONEW_Unit(2) = _SND_Unit_2.Text
            Globales.Nemos(p).ONEW_Name(3) = _SND_Name_3.Text : Globales.Nemos(p).ONEW_Unit(3) = _SND_Unit_3.Text

            ' All 32 MB channel slots, 0 to 31, are written on every save.
            Globales.Nemos(p).MB_Name(0) = _MB_Name_0.Text : Globales.Nemos(p).MB_Unit(0) = _MB_Unit_0.Text
            Globales.Nemos(p).MB_Name(1) = _MB_Name_1.Text : Globales.Nemos(p).MB_Unit(1) = _MB_Unit_1.Text
            Globales.Nemos(p).MB_Name(2) = _MB_Name_2.Text : Globales.Nemos(p).MB_Unit(2) = _MB_Unit_2.Text
            Globales.Nemos(p).MB_Name(3) = _MB_Name_3.Text : Globales.Nemos(p).MB_Unit(3) = _MB_Unit_3.Text
            Globales.Nemos(p).MB_Name(4) = _MB_Name_4.Text : Globales.Nemos(p).MB_Unit(4) = _MB_Unit_4.Text
            Globales.Nemos(p).MB_Name(5) = _MB_Name_5.Text : Globales.Nemos(p).MB_Unit(5) = _MB_Unit_5.Text
            Globales.Nemos(p).MB_Name(6) = _MB_Name_6.Text : Globales.Nemos(p).MB_Unit(6) = _MB_Unit_6.Text
            Globales.Nemos(p).MB_Name(7) = _MB_Name_7.Text : Globales.Nemos(p).MB_Unit(7) = _MB_Unit_7.Text
            Globales.Nemos(p).MB_Name(8) = _MB_Name_8.Text : Globales.Nemos(p).MB_Unit(8) = _MB_Unit_8.Text
            Globales.Nemos(p).MB_Name(9) = _MB_Name_9.Text : Globales.Nemos(p).MB_Unit(9) = _MB_Unit_9.Text
            Globales.Nemos(p).MB_Name(10) = _MB_Name_10.Text : Globales.Nemos(p).MB_Unit(10) = _MB_Unit_10.Text
            Globales.Nemos(p).MB_Name(11) = _MB_Name_11.Text : Globales.Nemos(p).MB_Unit(11) = _MB_Unit_11.Text
            Globales.Nemos(p).MB_Name(12) = _MB_Name_12.Text : Globales.Nemos(p).MB_Unit(12) = _MB_Unit_12.Text
            Globales.Nemos(p).MB_Name(13) = _MB_Name_13.Text : Globales.Nemos(p).MB_Unit(13) = _MB_Unit_13.Text
            Globales.Nemos(p).MB_Name(14) = _MB_Name_14.Text : Globales.Nemos(p).MB_Unit(14) = _MB_Unit_14.Text
            Globales.Nemos(p).MB_Name(15) = _MB_Name_15.Text : Globales.Nemos(p).MB_Unit(15) = _MB_Unit_15.Text
            Globales.Nemos(p).MB_Name(16) = _MB_Name_16.Text : Globales.Nemos(p).MB_Unit(16) = _MB_Unit_16.Text
            Globales.Nemos(p).MB_Name(17) = _MB_Name_17.Text : Globales.Nemos(p).MB_Unit(17) = _MB_Unit_17.Text
            Globales.Nemos(p).MB_Name(18) = _MB_Name_18.Text : Globales.Nemos(p).MB_Unit(18) = _MB_Unit_18.Text
            Globales.Nemos(p).MB_Name(19) = _MB_Name_19.Text : Globales.Nemos(p).MB_Unit(19) = _MB_Unit_19.Text
            Globales.Nemos(p).MB_Name(20) = _MB_Name_20.Text : Globales.Nemos(p).MB_Unit(20) = _MB_Unit_20.Text
            Globales.Nemos(p).MB_Name(21) = _MB_Name_21.Text : Globales.Nemos(p).MB_Unit(21) = _MB_Unit_21.Text
            Globales.Nemos(p).MB_Name(22) = _MB_Name_22.Text : Globales.Nemos(p).MB_Unit(22) = _MB_Unit_22.Text
            Globales.Nemos(p).MB_Name(23) = _MB_Name_23.Text : Globales.Nemos(p).MB_Unit(23) = _MB_Unit_23.Text
            Globales.Nemos(p).MB_Name(24) = _MB_Name_24.Text : Globales.Nemos(p).MB_Unit(24) = _MB_Unit_24.Text
            Globales.Nemos(p).MB_Name(25) = _MB_Name_25.Text : Globales.Nemos(p).MB_Unit(25) = _MB_Unit_25.Text
            Globales.Nemos(p).MB_Name(26) = _MB_Name_26.Text : Globales.Nemos(p).MB_Unit(26) = _MB_Unit_26.Text
            Globales.Nemos(p).MB_Name(27) = _MB_Name_27.Text : Globales.Nemos(p).MB_Unit(27) = _MB_Unit_27.Text
            Globales.Nemos(p).MB_Name(28) = _MB_Name_28.Text : Globales.Nemos(p).MB_Unit(28) = _MB_Unit_28.Text
            Globales.Nemos(p).MB_Name(29) = _MB_Name_29.Text : Globales.Nemos(p).MB_Unit(29) = _MB_Unit_29.Text
            Globales.Nemos(p).MB_Name(30) = _MB_Name_30.Text : Globales.Nemos(p).MB_Unit(30) = _MB_Unit_30.Text
            Globales.Nemos(p).MB_Name(31) = _MB_Name_31.Text : Globales.Nemos(p).MB_Unit(31) = _MB_Unit_31.Text

            ' The four MATH channel names and units close the per-channel copy.
            Globales.Nemos(p).MATH_Name(0) = _MATH_Name_0.Text : Globales.Nemos(p).MATH_Unit(0) = _MATH_Unit_0.Text
            Globales.Nemos(p).MATH_Name(1) = _MATH_Name_1.Text : Globales.Nemos(p).MATH_Unit(1) = _MATH_Unit_1.Text
            Globales.Nemos(p).MATH_Name(2) = _MATH_Name_2.Text : Globales.Nemos(p).MATH_Unit(2) = _MATH_Unit_2.Text
            Globales.Nemos(p).MATH_Name(3) = _MATH_Name_3.Text : Globales.Nemos(p).MATH_Unit(3) = _MATH_Unit_3.Text


            ' Val reads only the leading number of each item's text, so an item starting "3"
            ' stores 3 and an item with no leading digits stores 0. Positions follow the list
            ' order from index 0. Slots past the lists are emptied (-1) first, as for the sums.
            For i = 0 To 7 : Globales.Nemos(p).DefView(i) = -1 : Next
            ' MapView has 20 slots against 8 for DefView, so the SMS list can hold up to 20
            ' channels and the view list up to 8.
            For i = 0 To 19 : Globales.Nemos(p).MapView(i) = -1 : Next
            j = 0
            For Each Item In CanalesSeleccionadosVista.Items
                ' CShort raises an overflow exception if the leading number of an item is outside
                ' the Short range.
                Globales.Nemos(p).DefView(j) = CShort(Val(Item.ToString))
                j = j + 1
            Next

            ' The SMS list uses its own counter l, so its positions start at 0 independently of
            ' the view list.
            l = 0
            For Each Item2 In CanalesSeleccionadosSMS.Items
                Globales.Nemos(p).MapView(l) = CShort(Val(Item2.ToString))
                l = l + 1
            Next

        End If

        ' The record is written to storage only after every field has been filled, so the
        ' persisted data reflects the complete form.
        SaveStation(p)

        ' After clearing the form, Estacion is emptied so that the form is no longer tied to the
        ' station just saved.
        ClearForm()
        Estacion = ""

    End Sub
    ''' <summary>
    ''' The save button is switched together with the fields, so no save can be started while the
    ''' editor is locked.
    ''' </summary>
    Private Sub EditStations(ByRef Habil As Boolean)
        SaveBut.Enabled = Habil
        Nombre.Enabled = Habil
        Grupo.Enabled = Habil
        Phone.Enabled = Habil
        Pass.Enabled = Habil
        ComboModelo.Enabled = Habil
        CheckLun.Enabled = Habil
        CheckMar.Enabled = Habil
        CheckMie.Enabled = Habil
        CheckJue.Enabled = Habil
        CheckVie.Enabled = Habil
        CheckSab.Enabled = Habil
        CheckDom.Enabled = Habil
        DTPicker.Enabled = Habil
        RP_Auto.Enabled = Habil
        DownloadLog.Enabled = Habil
        DownloadMinMax.Enabled = Habil
        UpdateIO.Enabled = Habil
        CanalesDisponiblesVista.Enabled = Habil
        CanalesSeleccionadosVista.Enabled = Habil
        CanalesSeleccionadosSMS.Enabled = Habil
        AddChanelViewBut.Enabled = Habil
        DelChanelViewBut.Enabled = Habil
        AddChanelMapBut.Enabled = Habil
        DelChanelMapBut.Enabled = Habil
        SumaNombre.Enabled = Habil
        SumaGrupo.Enabled = Habil
        ListEstacionesSuma.Enabled = Habil
        ListCanalesSuma.Enabled = Habil
        ListSuma.Enabled = Habil
        SumaDelBut.Enabled = Habil
        SumaAddBut.Enabled = Habil
        RestaAddBut.Enabled = Habil
        GeneracionInformesSuma.Enabled = Habil
        ComboSemanas.Enabled = Habil
        configure_geo_position.Enabled = Habil

        ' HabilModel runs only when enabling, and after the blanket assignment above, so any
        ' control state it sets is not overwritten by this method. When disabling, every listed
        ' control simply stays off.
        If Habil Then
            HabilModel()
        End If
    End Sub

End Class
#End Region
