' Fills the station editing form from a TPNemos structure that has already been read from the
' station. There are two paths. A "Sumas" model fills only the sum controls. Any other model fills
' the identity fields, the download schedule, the option checkboxes and the name/unit text boxes
' of every channel group, then reads coordinates from the station's INI file. The method writes
' the form-level fields new_geo_lat and new_geo_lng and reads the Estacion field, which sets both
' the INI file name and the channel names shown in the view lists.
Option Strict Off
Option Explicit On

Imports TeeChart
Imports TeeChart.Styles
Imports System.Data.SQLite
Imports Microsoft.Win32

Partial Friend Class Estaciones
	Inherits System.Windows.Forms.Form

#Region "Estaciones Common Functions"
	''' <summary>
	''' The structure comes in ByRef but is only read here. Under On Error Resume Next, any
	''' statement that fails is skipped and loading goes on. For example, an out-of-range combo
	''' index or a missing array element leaves that one control unchanged and gives no message.
	''' </summary>
	Private Sub LoadFormWith(ByRef EstructuraEstacion As Globales.TPNemos)
		
		'En EstructuraEstacion viene toda la estructura adecuada a la estacion, pues se conecta a la estacion y se carga manualmente la estructura
		
		On Error Resume Next
		
		' Short is wide enough for every loop bound used here, the largest being 31.
		Dim Counter As Short
		
		' The sum list is emptied first, so a non-sum station always ends up with an empty sum
		' list even if a sum was loaded before it.
		ListSuma.Items.Clear()
		' Resetting to index 0 is required, because the model search in the else branch only steps
		' forward from the current index.
		ComboModelo.SelectedIndex = 0
		
		'Si es una suma entonces la cargamos de forma diferente
		If EstructuraEstacion.Model = "Sumas" Then
			' The sum model is taken to be the last entry of ComboModelo, so it is chosen by
			' position rather than by text.
			ComboModelo.SelectedIndex = ComboModelo.Items.Count - 1
			SumaNombre.Text = EstructuraEstacion.Name
			SumaGrupo.Text = EstructuraEstacion.Group
			' Sums carry no coordinates. Blanking both fields stops a previously loaded station's
			' position from carrying over.
			new_geo_lat = "" : new_geo_lng = ""
			
			MinimosSuma.Checked = EstructuraEstacion.ReportsMinimumOfAdds
			' The two options act as a pair. When minimums of the sum are not reported, the
			' opposite option is checked so that one of them is always set.
			If MinimosSuma.Checked = False Then SumaMinimos.Checked = True
			
			ListSuma.Items.Clear()
			
			' There are 32 sum slots, and an empty string marks an unused slot. Only filled slots
			' are listed, kept in slot order, so slots 0 and 5 filled give a two-line list.
			For Counter = 0 To 31
				If EstructuraEstacion.Sumas(Counter) <> "" Then
					ListSuma.Items.Add((EstructuraEstacion.Sumas(Counter)))
				End If
			Next 
			
		Else
			'Cargamos los datos del Pluv
			For Counter = 0 To 6
				' Each pass advances one entry until the item text equals Model, then the
				' remaining passes do nothing. A model at index 3 is therefore reached after three
				' increments, and seven passes can reach index 7 at most.
				If ComboModelo.SelectedItem.ToString <> EstructuraEstacion.Model Then
					ComboModelo.SelectedIndex = ComboModelo.SelectedIndex + 1
				End If
			Next 
			
			Nombre.Text = EstructuraEstacion.Name
			Grupo.Text = EstructuraEstacion.Group
			Phone.Text = EstructuraEstacion.Phone_Num
			Pass.Text = EstructuraEstacion.Password
			
			'Miramos los dias que realiza la descarga

            CheckLun.CheckState = CheckState.Unchecked
            ' Every day box is cleared first, so only the bits tested below decide the final state
            ' and no day from an earlier load remains checked.
            CheckMar.CheckState = CheckState.Unchecked
            CheckMie.CheckState = CheckState.Unchecked
            CheckJue.CheckState = CheckState.Unchecked
            CheckVie.CheckState = CheckState.Unchecked
            CheckSab.CheckState = CheckState.Unchecked
            CheckDom.CheckState = CheckState.Unchecked
            ' Week is a bit mask with Monday in bit 0 through Sunday in bit 6. With Option Strict
            ' Off, any nonzero And result counts as True. For example, Week = &H15 (21) has bits
            ' 0, 2 and 4 set, which checks Monday, Wednesday and Friday.
            If EstructuraEstacion.Week And &H1 Then
                CheckLun.CheckState = CheckState.Checked
            End If
            If EstructuraEstacion.Week And &H2 Then
                CheckMar.CheckState = CheckState.Checked
            End If
            If EstructuraEstacion.Week And &H4 Then
                CheckMie.CheckState = CheckState.Checked
            End If
            If EstructuraEstacion.Week And &H8 Then
                CheckJue.CheckState = CheckState.Checked
            End If
            If EstructuraEstacion.Week And &H10 Then
                CheckVie.CheckState = CheckState.Checked
            End If
            If EstructuraEstacion.Week And &H20 Then
                CheckSab.CheckState = CheckState.Checked
            End If
            If EstructuraEstacion.Week And &H40 Then
                CheckDom.CheckState = CheckState.Checked
            End If
			
			' Only the time of day is kept. It is joined as text onto the picker's own minimum
			' date and parsed back with CDate. The date part then stays at MinDate, which is
			' always inside the picker's range. The parse follows the current culture's date
			' format.
			DTPicker.Value = CDate(DTPicker.MinDate & " " & EstructuraEstacion.DownLoadTime.ToString("HH:mm:ss"))
			
			' The weeks setting counts from 1 and the combo index from 0, so 2 weeks selects index
			' 1. A value of 0 gives -1, which clears the selection. A value beyond the list fails
			' and is skipped.
			ComboSemanas.SelectedIndex = EstructuraEstacion.WeeksBetweenDownloads - 1
			
			' The four Boolean flags that follow are each mirrored directly to a checkbox of the
			' same meaning.
			If EstructuraEstacion.RPAuto = True Then
				RP_Auto.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				RP_Auto.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			If EstructuraEstacion.DownloadLog = True Then
				DownloadLog.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				DownloadLog.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			If EstructuraEstacion.DownloadMinMax = True Then
				DownloadMinMax.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				DownloadMinMax.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			If EstructuraEstacion.UpdateIO = True Then
				UpdateIO.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				UpdateIO.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			' Sixteen digital channels, 0 to 15. Each index fills three boxes: the DI name, the FL
			' name and the FL unit. The suffix of each control name matches the array index.
			_ED_Name_0.Text = EstructuraEstacion.DI_Name(0)
			_FL_Name_0.Text = EstructuraEstacion.FL_Name(0)
			_FL_Unit_0.Text = EstructuraEstacion.FL_Unit(0)
			
			_ED_Name_1.Text = EstructuraEstacion.DI_Name(1)
			_FL_Name_1.Text = EstructuraEstacion.FL_Name(1)
			_FL_Unit_1.Text = EstructuraEstacion.FL_Unit(1)
			
			_ED_Name_2.Text = EstructuraEstacion.DI_Name(2)
			_FL_Name_2.Text = EstructuraEstacion.FL_Name(2)
			_FL_Unit_2.Text = EstructuraEstacion.FL_Unit(2)
			
			_ED_Name_3.Text = EstructuraEstacion.DI_Name(3)
			_FL_Name_3.Text = EstructuraEstacion.FL_Name(3)
			_FL_Unit_3.Text = EstructuraEstacion.FL_Unit(3)
			
			_ED_Name_4.Text = EstructuraEstacion.DI_Name(4)
			_FL_Name_4.Text = EstructuraEstacion.FL_Name(4)
			_FL_Unit_4.Text = EstructuraEstacion.FL_Unit(4)
			
			_ED_Name_5.Text = EstructuraEstacion.DI_Name(5)
			_FL_Name_5.Text = EstructuraEstacion.FL_Name(5)
			_FL_Unit_5.Text = EstructuraEstacion.FL_Unit(5)
			
			_ED_Name_6.Text = EstructuraEstacion.DI_Name(6)
			_FL_Name_6.Text = EstructuraEstacion.FL_Name(6)
			_FL_Unit_6.Text = EstructuraEstacion.FL_Unit(6)
			
			_ED_Name_7.Text = EstructuraEstacion.DI_Name(7)
			_FL_Name_7.Text = EstructuraEstacion.FL_Name(7)
			_FL_Unit_7.Text = EstructuraEstacion.FL_Unit(7)
			
			_ED_Name_8.Text = EstructuraEstacion.DI_Name(8)
			_FL_Name_8.Text = EstructuraEstacion.FL_Name(8)
			_FL_Unit_8.Text = EstructuraEstacion.FL_Unit(8)
			
			_ED_Name_9.Text = EstructuraEstacion.DI_Name(9)
			_FL_Name_9.Text = EstructuraEstacion.FL_Name(9)
			_FL_Unit_9.Text = EstructuraEstacion.FL_Unit(9)
			
			_ED_Name_10.Text = EstructuraEstacion.DI_Name(10)
			_FL_Name_10.Text = EstructuraEstacion.FL_Name(10)
			_FL_Unit_10.Text = EstructuraEstacion.FL_Unit(10)
			
			_ED_Name_11.Text = EstructuraEstacion.DI_Name(11)
			_FL_Name_11.Text = EstructuraEstacion.FL_Name(11)
			_FL_Unit_11.Text = EstructuraEstacion.FL_Unit(11)
			
			_ED_Name_12.Text = EstructuraEstacion.DI_Name(12)
			_FL_Name_12.Text = EstructuraEstacion.FL_Name(12)
			_FL_Unit_12.Text = EstructuraEstacion.FL_Unit(12)
			
			_ED_Name_13.Text = EstructuraEstacion.DI_Name(13)
			_FL_Name_13.Text = EstructuraEstacion.FL_Name(13)
			_FL_Unit_13.Text = EstructuraEstacion.FL_Unit(13)
			
			_ED_Name_14.Text = EstructuraEstacion.DI_Name(14)
			_FL_Name_14.Text = EstructuraEstacion.FL_Name(14)
			_FL_Unit_14.Text = EstructuraEstacion.FL_Unit(14)
			
			_ED_Name_15.Text = EstructuraEstacion.DI_Name(15)
			_FL_Name_15.Text = EstructuraEstacion.FL_Name(15)
			_FL_Unit_15.Text = EstructuraEstacion.FL_Unit(15)
			
			' Eight analog channels, 0 to 7, with name and unit each.
			_EA_Name_0.Text = EstructuraEstacion.AI_Name(0)
			_EA_Unit_0.Text = EstructuraEstacion.AI_Unit(0)
			
			_EA_Name_1.Text = EstructuraEstacion.AI_Name(1)
			_EA_Unit_1.Text = EstructuraEstacion.AI_Unit(1)
			
			_EA_Name_2.Text = EstructuraEstacion.AI_Name(2)
			_EA_Unit_2.Text = EstructuraEstacion.AI_Unit(2)
			
			_EA_Name_3.Text = EstructuraEstacion.AI_Name(3)
			_EA_Unit_3.Text = EstructuraEstacion.AI_Unit(3)
			
			_EA_Name_4.Text = EstructuraEstacion.AI_Name(4)
			_EA_Unit_4.Text = EstructuraEstacion.AI_Unit(4)
			
			_EA_Name_5.Text = EstructuraEstacion.AI_Name(5)
			_EA_Unit_5.Text = EstructuraEstacion.AI_Unit(5)
			
			_EA_Name_6.Text = EstructuraEstacion.AI_Name(6)
			_EA_Unit_6.Text = EstructuraEstacion.AI_Unit(6)
			
			_EA_Name_7.Text = EstructuraEstacion.AI_Name(7)
			_EA_Unit_7.Text = EstructuraEstacion.AI_Unit(7)
			
			' Four AUX channels, 0 to 3, with name and unit each.
			_AUX_Name_0.Text = EstructuraEstacion.AUX_Name(0)
			_AUX_Unit_0.Text = EstructuraEstacion.AUX_Unit(0)
			
			_AUX_Name_1.Text = EstructuraEstacion.AUX_Name(1)
			_AUX_Unit_1.Text = EstructuraEstacion.AUX_Unit(1)
			
			_AUX_Name_2.Text = EstructuraEstacion.AUX_Name(2)
			_AUX_Unit_2.Text = EstructuraEstacion.AUX_Unit(2)
			
			_AUX_Name_3.Text = EstructuraEstacion.AUX_Name(3)
			_AUX_Unit_3.Text = EstructuraEstacion.AUX_Unit(3)
			
			' The ONEW arrays, indexes 0 to 3, fill the controls whose names start with _SND_.
			_SND_Name_0.Text = EstructuraEstacion.ONEW_Name(0)
			_SND_Unit_0.Text = EstructuraEstacion.ONEW_Unit(0)
			
			_SND_Name_1.Text = EstructuraEstacion.ONEW_Name(1)
			_SND_Unit_1.Text = EstructuraEstacion.ONEW_Unit(1)
			
			_SND_Name_2.Text = EstructuraEstacion.ONEW_Name(2)
			_SND_Unit_2.Text = EstructuraEstacion.ONEW_Unit(2)
			
			_SND_Name_3.Text = EstructuraEstacion.ONEW_Name(3)
			_SND_Unit_3.Text = EstructuraEstacion.ONEW_Unit(3)
			
			' Thirty-two MB channels, 0 to 31, with name and unit each.
			_MB_Name_0.Text = EstructuraEstacion.MB_Name(0)
			_MB_Unit_0.Text = EstructuraEstacion.MB_Unit(0)
			
			_MB_Name_1.Text = EstructuraEstacion.MB_Name(1)
			_MB_Unit_1.Text = EstructuraEstacion.MB_Unit(1)
			
			_MB_Name_2.Text = EstructuraEstacion.MB_Name(2)
			_MB_Unit_2.Text = EstructuraEstacion.MB_Unit(2)
			
			_MB_Name_3.Text = EstructuraEstacion.MB_Name(3)
			_MB_Unit_3.Text = EstructuraEstacion.MB_Unit(3)
			
			_MB_Name_4.Text = EstructuraEstacion.MB_Name(4)
			_MB_Unit_4.Text = EstructuraEstacion.MB_Unit(4)
			
			_MB_Name_5.Text = EstructuraEstacion.MB_Name(5)
			_MB_Unit_5.Text = EstructuraEstacion.MB_Unit(5)
			
			_MB_Name_6.Text = EstructuraEstacion.MB_Name(6)
			_MB_Unit_6.Text = EstructuraEstacion.MB_Unit(6)
			
			_MB_Name_7.Text = EstructuraEstacion.MB_Name(7)
			_MB_Unit_7.Text = EstructuraEstacion.MB_Unit(7)
			
			_MB_Name_8.Text = EstructuraEstacion.MB_Name(8)
			_MB_Unit_8.Text = EstructuraEstacion.MB_Unit(8)
			
			_MB_Name_9.Text = EstructuraEstacion.MB_Name(9)
			_MB_Unit_9.Text = EstructuraEstacion.MB_Unit(9)
			
			_MB_Name_10.Text = EstructuraEstacion.MB_Name(10)
			_MB_Unit_10.Text = EstructuraEstacion.MB_Unit(10)
			
			_MB_Name_11.Text = EstructuraEstacion.MB_Name(11)
			_MB_Unit_11.Text = EstructuraEstacion.MB_Unit(11)
			
			_MB_Name_12.Text = EstructuraEstacion.MB_Name(12)
			_MB_Unit_12.Text = EstructuraEstacion.MB_Unit(12)
			
			_MB_Name_13.Text = EstructuraEstacion.MB_Name(13)
			_MB_Unit_13.Text = EstructuraEstacion.MB_Unit(13)
			
			_MB_Name_14.Text = EstructuraEstacion.MB_Name(14)
			_MB_Unit_14.Text = EstructuraEstacion.MB_Unit(14)
			
			_MB_Name_15.Text = EstructuraEstacion.MB_Name(15)
			_MB_Unit_15.Text = EstructuraEstacion.MB_Unit(15)
			
			_MB_Name_16.Text = EstructuraEstacion.MB_Name(16)
			_MB_Unit_16.Text = EstructuraEstacion.MB_Unit(16)
			
			_MB_Name_17.Text = EstructuraEstacion.MB_Name(17)
			_MB_Unit_17.Text = EstructuraEstacion.MB_Unit(17)
			
			_MB_Name_18.Text = EstructuraEstacion.MB_Name(18)
			_MB_Unit_18.Text = EstructuraEstacion.MB_Unit(18)
			
			_MB_Name_19.Text = EstructuraEstacion.MB_Name(19)
			_MB_Unit_19.Text = EstructuraEstacion.MB_Unit(19)
			
			_MB_Name_20.Text = EstructuraEstacion.MB_Name(20)
			_MB_Unit_20.Text = EstructuraEstacion.MB_Unit(20)
			
			_MB_Name_21.Text = EstructuraEstacion.MB_Name(21)
			_MB_Unit_21.Text = EstructuraEstacion.MB_Unit(21)
			
			_MB_Name_22.Text = EstructuraEstacion.MB_Name(22)
			_MB_Unit_22.Text = EstructuraEstacion.MB_Unit(22)
			
			_MB_Name_23.Text = EstructuraEstacion.MB_Name(23)
			_MB_Unit_23.Text = EstructuraEstacion.MB_Unit(23)
			
			_MB_Name_24.Text = EstructuraEstacion.MB_Name(24)
			_MB_Unit_24.Text = EstructuraEstacion.MB_Unit(24)
			
			_MB_Name_25.Text = EstructuraEstacion.MB_Name(25)
			_MB_Unit_25.Text = EstructuraEstacion.MB_Unit(25)
			
			_MB_Name_26.Text = EstructuraEstacion.MB_Name(26)
			_MB_Unit_26.Text = EstructuraEstacion.MB_Unit(26)
			
			_MB_Name_27.Text = EstructuraEstacion.MB_Name(27)
			_MB_Unit_27.Text = EstructuraEstacion.MB_Unit(27)
			
			_MB_Name_28.Text = EstructuraEstacion.MB_Name(28)
			_MB_Unit_28.Text = EstructuraEstacion.MB_Unit(28)
			
			_MB_Name_29.Text = EstructuraEstacion.MB_Name(29)
			_MB_Unit_29.Text = EstructuraEstacion.MB_Unit(29)
			
			_MB_Name_30.Text = EstructuraEstacion.MB_Name(30)
			_MB_Unit_30.Text = EstructuraEstacion.MB_Unit(30)
			
			_MB_Name_31.Text = EstructuraEstacion.MB_Name(31)
			_MB_Unit_31.Text = EstructuraEstacion.MB_Unit(31)
			
			' Four MATH channels, 0 to 3, close the channel groups.
			_MATH_Name_0.Text = EstructuraEstacion.MATH_Name(0)
			_MATH_Unit_0.Text = EstructuraEstacion.MATH_Unit(0)
			
			_MATH_Name_1.Text = EstructuraEstacion.MATH_Name(1)
			_MATH_Unit_1.Text = EstructuraEstacion.MATH_Unit(1)
			
			_MATH_Name_2.Text = EstructuraEstacion.MATH_Name(2)
			_MATH_Unit_2.Text = EstructuraEstacion.MATH_Unit(2)
			
			_MATH_Name_3.Text = EstructuraEstacion.MATH_Name(3)
			_MATH_Unit_3.Text = EstructuraEstacion.MATH_Unit(3)
			
			' Se cargan los datos de GEO_LNG y GEO_LAT del Fichero INI, habría que mirar 
			' si estos datos se los mandamos a la estación en alguna ocasión.
			Dim INI_File As String
			
			' The folder comes from the saved INI_Path setting under MANUFACTURER and PNAME. When
			' that setting is absent, it defaults to the application-data folder plus
			' ApplicationDataPath plus "\stations". The file name is the Estacion value plus
			' ".ini", so station X1 reads "...\stations\X1.ini".
			INI_File = GetSetting(MANUFACTURER, PNAME, "INI_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini"
			
			' The INI section is named after the station as well. The values land in the form
			' fields, not in controls, and a failed read is skipped like any other error here.
			new_geo_lng = IniTools.GetFromINI(Estacion, "GEO_LNG", INI_File)
			new_geo_lat = IniTools.GetFromINI(Estacion, "GEO_LAT", INI_File)
			
			Dim nemos As Short
			
			'Cargamos los canales seleccionados en la vista gráfica
			
			CanalesSeleccionadosVista.Items.Clear()
			
			' Eight graph-view slots, where a negative value marks an empty slot. Each filled slot
			' is listed as "id - name", with the name resolved by ChanelIdToName for this station.
			' For example, id 5 appears as "5 - " followed by that channel's name.
			For nemos = 0 To 7
                If EstructuraEstacion.DefView(nemos) >= 0 Then 'Parece que ahora lo devuelve con signo. Estaba con byte
                    CanalesSeleccionadosVista.Items.Add(CStr(EstructuraEstacion.DefView(nemos)) & " - " & ChanelIdToName(Estacion, EstructuraEstacion.DefView(nemos)))
                End If
			Next 
			
			'cargamos los canales seleccionados en el mapa SMS
			
			CanalesSeleccionadosSMS.Items.Clear()
			
			' Twenty SMS map slots, filtered and formatted exactly like the graph-view slots
			' above. Empty slots are skipped, so the list may hold fewer than twenty lines.
			For nemos = 0 To 19
                If EstructuraEstacion.MapView(nemos) >= 0 Then 'Parece que ahora lo devuelve con signo. Estaba con byte
                    CanalesSeleccionadosSMS.Items.Add(CStr(EstructuraEstacion.MapView(nemos)) & " - " & ChanelIdToName(Estacion, EstructuraEstacion.MapView(nemos)))
				End If
				
			Next 
			
		End If
		
	End Sub
#End Region
	
End Class
