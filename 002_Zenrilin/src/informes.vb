''' <summary>
''' Lets the user pick a station from a tree, a report type and a date range, then writes a CSV
''' report on a background worker. Clicking a tree node sets Estacion and reloads the channel list,
''' and selecting a list item stores the channel number parsed from that item. GenerarBut_Click
''' validates the input, asks for a file name, packs everything into a ParametrosInforme and starts
''' one of two BackgroundWorkers. Their DoWork handlers call GenerarInformeAlarmas or
''' GenerarInformeMaxMin, and their completion handlers close the wait message. The max/min report
''' either aggregates sum-model stations per day or runs a nested SQL query over Historicos for
''' per-day, per-channel statistics and threshold counts.
''' </summary>
Friend Class Informes
	Inherits System.Windows.Forms.Form
	' Informe con los máximos y los mínimos y las sumas
	
	' Por el usuario
	Private Estacion As String
	''' <summary>
	''' Channel number recovered by ListCanales_SelectedIndexChanged from the leading digits of the
	''' selected item, where 113 is the "all channels" entry. Estacion above holds the selected
	''' station name, or "" when the clicked node is not a known station, which GenerarBut_Click
	''' treats as no selection.
	''' </summary>
	Private Canal_informe_maximos_minimos As Short
	
	''' <summary>
	''' Travels as the single RunWorkerAsync argument and is read field by field in the DoWork
	''' handlers. Final already includes 23:59:59 so the whole last day is covered, and Canal is
	''' only filled for the max/min report.
	''' </summary>
	Public Structure ParametrosInforme
		Dim Estacion As String
		Dim Inicio As Date
		Dim Final As Date
		Dim Canal As Short
		Dim NombreArchivo As String
	End Structure
	
	''' <summary>
	''' Translates every caption, sets both date pickers to today, checks "default channels only"
	''' and the alarm option, then builds the station tree and the channel list.
	''' </summary>
	Private Sub Informes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'/// Inicializar interface y ventana
		Me.FrameAlarmas.Text = Lang.Translate("Informes")
		Me.LabelDesde.Text = Lang.Translate("Generar informe desde")
		Me.Label_a.Text = Lang.Translate("a")
		Me.GenerarBut.Text = Lang.Translate("Generar")
		Me.OptionAlarmas.Text = Lang.Translate("Alarmas")
		Me.OptionMinMax.Text = Lang.Translate("Maximos / Minimos / Promedios")
		Me.CheckDefault.Text = Lang.Translate("Mostrar solo canales por defecto")
		Me.GroupBox3.Text = Lang.Translate("Canal")
		Me.Text = Lang.Translate("Informes")
		Me.Title.Text = Lang.Translate("Estacion:")
		Me.GroupBox1.Text = Lang.Translate("Tipo")
		Me.GroupBox2.Text = Lang.Translate("Fecha")
		FromDate.Value = Today
		ToDate.Value = Today
		CheckDefault.CheckState = System.Windows.Forms.CheckState.Checked
		OptionAlarmas.Checked = True
		Call MakeTree()
		Call CargarListaCanales(CheckDefault.CheckState)
	End Sub
	
	Private Sub MakeTree()
		
		Dim I As Short
		
		' A failing node addition is skipped so the remaining stations are still added.
		On Error Resume Next
		
		Call Tree.Nodes.Clear()
		Call Tree.Nodes.Add("Root", Lang.Translate("ESTACIONES"))
		' Each station goes in as "Group\Name". Tree_NodeClick passes the clicked node's Text to
		' SearchNemos, so only nodes whose text is a station name select a station.
		For I = 0 To (Num_Est - 1)
			Call AddToTree(Nemos(I).Group & "\" & Nemos(I).Name, Tree)
		Next 
		Tree.Nodes(0).Expand()
	End Sub
	
	''' <summary>
	''' Por_Defecto receives a CheckState converted to Boolean: Unchecked (0) gives False, Checked
	''' and Indeterminate give True. Items are written as "number - name" so the number can be read
	''' back with Val.
	''' </summary>
	Private Sub CargarListaCanales(ByRef Por_Defecto As Boolean)
		
		Dim Index As Integer
		
		Index = SearchNemos(Estacion)
		
		Call ListCanales.Items.Clear()
		' An unknown or empty station leaves the list cleared.
		If Index >= 0 Then
			
			' Sum-model stations offer a single channel, 0.
			If Nemos(Index).Model = "Sumas" Then
				Call ListCanales.Items.Add("0 - Sumas")
			Else
				
				If Por_Defecto Then
					Dim I As Short
					' Only the eight DefView slots that hold a value of 0 or more are listed.
					For I = 0 To 7
						If Nemos(Index).DefView(I) >= 0 Then
							Call ListCanales.Items.Add(CStr(Nemos(Index).DefView(I)) & " - " & ChanelIdToName(Estacion, Nemos(Index).DefView(I)))
						End If
					Next 
				Else
					' The 113 entry comes first and is expanded later by
					' ChannelGroupToChannelArray. Every ChanelId from CHANEL_AI0 to CHANEL_CALC16
					' follows, except NONE, the SET0..SET7 range and the EVENT_AI0..EVENT_AI7
					' range.
					Call ListCanales.Items.Add(113 & " - " & Lang.Translate("Todos los canales"))
					Dim Channel As ChanelId
					For Channel = ChanelId.CHANEL_AI0 To ChanelId.CHANEL_CALC16
						If (Channel <> ChanelId.CHANEL_NONE) And ((Channel < ChanelId.CHANEL_SET0) Or (Channel > ChanelId.CHANEL_SET7)) And ((Channel < ChanelId.EVENT_AI0) Or (Channel > ChanelId.EVENT_AI7)) Then
							Call ListCanales.Items.Add(CStr(Channel) & " - " & ChanelIdToName(Estacion, Channel))
						End If
					Next 
				End If
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Only the button that became checked acts, so the two CheckedChanged events raised by one
	''' switch do not undo each other. The channel group is disabled for alarms and enabled for
	''' max/min.
	''' </summary>
	Private Sub OptionAlarmas_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionAlarmas.CheckedChanged
		
		If eventSender.Checked Then
			GroupBox3.Enabled = False
		End If
		
	End Sub
	
	Private Sub OptionMinMax_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionMinMax.CheckedChanged
		If eventSender.Checked Then
			GroupBox3.Enabled = True
		End If
		
	End Sub
	
	Private Sub CheckDefault_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckDefault.CheckStateChanged
		
		Call CargarListaCanales(CheckDefault.CheckState)
		
	End Sub
	
	''' <summary>
	''' Root and group nodes do not match SearchNemos, so they clear Estacion and GenerarBut_Click
	''' will refuse to run. The title and channel list are refreshed either way.
	''' </summary>
	Private Sub Tree_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tree.NodeMouseClick
		
		Dim Node As System.Windows.Forms.TreeNode
		Dim Index As Short
		
		Node = eventArgs.Node
		
		Index = SearchNemos(Node.Text)
		If Index >= 0 Then
			Estacion = Node.Text
		Else
			Estacion = ""
		End If
		Title.Text = Lang.Translate("Estación:") & " " & Estacion
		
		Call CargarListaCanales(CheckDefault.CheckState)
		
	End Sub
	
	''' <summary>
	''' For example, choosing 05/03 in both pickers gives Inicio 05/03 00:00:00 and Final 05/03
	''' 23:59:59, so a one-day range passes the order check. The dialog result is not checked: if
	''' the dialog is cancelled, FileName stays "", and both generators then write nothing.
	''' </summary>
	Private Sub GenerarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GenerarBut.Click
		
		Dim Parameters As ParametrosInforme
		
		If Estacion = "" Then
			MsgBox(Lang.Translate("Seleccione la estación"))
			Exit Sub
		End If
		
		Parameters.Estacion = Estacion
		Parameters.Inicio = FromDate.Value.Date
		Parameters.Final = ToDate.Value.Date.Add(New TimeSpan(23, 59, 59))
		If (Parameters.Inicio > Parameters.Final) Then
			MsgBox(Lang.Translate("La fecha de inicio ha de ser anterior a la fecha final"))
			Exit Sub
		End If
		With CommonDialogSave
			.Filter = Lang.Translate("CSV (delimitado por comas)") & " (*.csv)|*.csv"
			.FilterIndex = 1
			.OverwritePrompt = True
			.FileName = ""
			.ShowDialog()
		End With
		Parameters.NombreArchivo = CommonDialogSave.FileName

		' The alarm report needs no channel and starts right after the file is chosen.
		If OptionAlarmas.Checked Then
			Call Espera.mostrar_mensaje_espera(Lang.Translate("Generando informe de alarmas..."))
			Call BackgroundCrearInformeAlarmas.RunWorkerAsync(Parameters)
		End If
			
		If OptionMinMax.Checked Then
			' Comprobar que tenenmos algún canal seleccionado
			If ListCanales.SelectedIndex < 0 Then
				MsgBox(Lang.Translate("No ha seleccionado ningun canal"))
				Exit Sub
			End If

			Call Espera.mostrar_mensaje_espera(Lang.Translate("Generando informe de Maximos/Minimos..."))

			' The channel is the value stored by the last list selection, not re-read from
			' ListCanales here.
			Parameters.Canal = Canal_informe_maximos_minimos
			Call BackgroundCrearInformeMinimos.RunWorkerAsync(Parameters)
		End If

	End Sub
	
	' Genera un archivo con los máximo y los mínimos de un canal
	Public Sub GenerarInformeMaxMin(ByVal Estacion As String, ByVal Canal As Short, ByVal Inicio As Date, ByVal Final As Date, ByVal CurrentFileName As String)
		
		' With On Error Resume Next, a failing query, conversion or write is skipped and execution
		' continues, so the file is still closed and the cursor restored at the end.
		On Error Resume Next
		
		Dim Index As Integer
		Dim I As Short
		
		Dim Minimo, Maximo As Double
		Dim ctemp, Nombre_Canal As String
		Dim Texto_Inicio, Texto_Final As String
		Dim Fecha As Date
		Dim Linea As String
		Dim vSeparator As String
		
		Dim Fila As System.Data.DataRow
		Dim DataSet As System.Data.DataSet
		Dim PrimeraFila As Boolean
		Dim CurrentStation As String
		Dim ItemField As Short
		Dim LocalBD As BaseDatos
		Dim sQuery, ExtraFromQuery As String
		Dim HayNemosPorDefecto As Boolean
		Dim sClave, sValor As String
		Dim bHayCanalesConUmbralesEspecificos3 As Boolean
		Dim bHayCanalesConUmbralesEspecificos4 As Boolean
		Dim EstacionSQL As String
		Dim aCanalesSumas As Integer()
		Dim HoraMin, HoraMax As String
		Dim Promedio As Double
		Dim NumMedidas, NumTransBajo, NumTransAlto As UInteger

		' Canales a los que afecta la sumatoria
		Dim aChannelsFromSum As Integer()
		
		' Both arrays are indexed by channel number (ReDim to 0..112). They keep the raw INI
		' threshold strings so each output row can show the thresholds of its own channel.
		Dim aStrUmbralesAlto() As String 'No considera el "Global Threshold"
		Dim aStrUmbralesBajo() As String 'No considera el "Normal Global Threshold"
		Dim sFechaCanales3 As String
		Dim sFechaCanales4 As String
		
		' Cabecera fija del archivo
		vSeparator = ","
		
		Index = SearchNemos(Estacion)
		
		' With a comma decimal separator, numbers such as 1,500 would split columns, so the field
		' separator becomes ";".
		If System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "," Then
			vSeparator = ";"
		End If
		
		If Index < 0 Then Exit Sub
		
		' Doubling single quotes lets the station name sit inside the SQL string literals below.
		EstacionSQL = Replace(Estacion, "'", "''")
		
		ctemp = """"
		
		If CurrentFileName = "" Then Exit Sub
		If Dir(CurrentFileName) <> "" Then Kill(CurrentFileName)

		System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

		' File number 64 is used by every PrintLine and FileClose in this method and in
		' GenerarInformeAlarmas.
		FileOpen(64, CurrentFileName, OpenMode.Output)

		' Sum-model stations get a four-column header; other stations get the quoted
		' thirteen-column header at the Else branch.
		If Nemos(Index).Model = "Sumas" Then
			PrintLine(64, Lang.Translate("Estacion") & vSeparator & Lang.Translate("Fecha") & vSeparator & Lang.Translate("Minimo") & vSeparator & Lang.Translate("Maximo"))

			' Reads channel 0 of the station through HistoricoToDataset and reduces it per
			' calendar day in memory.
			If Nemos(Index).ReportsMinimumOfAdds Then
				DataSet = HistoricoToDataset(Estacion, Inicio, Final, 0, False)
				PrimeraFila = True
				Fecha = Date.MinValue
				For Each Fila In DataSet.Tables(0).Rows
					' A new day flushes the previous day's line, and PrimeraFila suppresses the
					' line for the Date.MinValue start value. For example, rows 01/02 10, 01/02
					' 14, 02/02 9 write "01/02 10 14" on reaching 02/02, and "02/02 9 9" after the
					' loop. An empty table writes nothing.
					If Fila(Lang.Translate("Fecha/Hora")).Date <> Fecha.Date Then
						Linea = ctemp & Estacion & ctemp & vSeparator & Fecha.ToString("dd/MM/yyyy") & vSeparator & ctemp & Minimo.ToString("0.000") & ctemp & vSeparator & ctemp & Maximo.ToString("0.000") & ctemp
						If Not PrimeraFila Then PrintLine(64, Linea)
						PrimeraFila = False
						Fecha = Fila(Lang.Translate("Fecha/Hora")).Date
						' Resetting to the opposite extremes lets the first row of each day set
						' both the minimum and the maximum.
						Minimo = Double.MaxValue
						Maximo = Double.MinValue
					End If
					If Fila(Lang.Translate("Sumas")) < Minimo Then Minimo = Fila(Lang.Translate("Sumas"))
					If Fila(Lang.Translate("Sumas")) > Maximo Then Maximo = Fila(Lang.Translate("Sumas"))
				Next
				Linea = ctemp & Estacion & ctemp & vSeparator & Fecha.ToString("dd/MM/yyyy") & vSeparator & ctemp & Minimo.ToString("0.000") & ctemp & vSeparator & ctemp & Maximo.ToString("0.000") & ctemp
				If Not PrimeraFila Then PrintLine(64, Linea)
			Else
				' Builds one query that takes each listed station/channel pair's daily min and
				' max, then sums those per day.
				Texto_Inicio = Inicio.ToString("yyyy-MM-dd HH:mm:ss")
				Texto_Final = Final.ToString("yyyy-MM-dd HH:mm:ss")

				HayNemosPorDefecto = False
				sQuery = "select Dia, sum(Minimo) as SumaMinimo, sum(Maximo) as SumaMaximo from (select Estacion, date(Fecha) as Dia, Canal, Min(Dato) as Minimo, Max(Dato) as Maximo from Historicos where ("
				' At most 32 Sumas entries are read, stopping at the first one whose station field
				' is empty.
				For I = 0 To 31
					CurrentStation = GetField(Nemos(Index).Sumas(I), 1)
					ItemField = CShort(Val(GetField(Nemos(Index).Sumas(I), 2)))
					If CurrentStation = "" Then Exit For
					HayNemosPorDefecto = True
					sQuery = sQuery & "(Estacion = '" & Replace(CurrentStation, "'", "''") & "' and Canal = " & CStr(ItemField) & ") or "
				Next
				If HayNemosPorDefecto Then
					' Removes the trailing " or " (4 characters) before the date condition is
					' appended.
					sQuery = Microsoft.VisualBasic.Left(sQuery, sQuery.Length - 4)
					sQuery = sQuery & ") AND "
				Else
					' With no contributing pairs, the file keeps only its header.
					FileClose(64)
					System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
					Exit Sub
				End If
				sQuery = sQuery & "Fecha BETWEEN '" & Texto_Inicio & "' AND '" & Texto_Final & "' group by Estacion, date(Fecha), Canal) group by Dia order by Dia ASC;"

				LocalBD = New BaseDatos
				' A single channel 0 is passed along with the custom query.
				ReDim aCanalesSumas(0)
				aCanalesSumas(0) = 0
				If abrir_historicos(LocalBD, LecturaEscritura.Lectura, Estacion, _
									MetodoOrdenacionBD.PrimeroMasReciente, "", "", _
									"", "", aCanalesSumas, sQuery) Then
					' Do...Loop While reads the current row before advancing, so it relies on
					' abrir_historicos having positioned on the first row.
					Do
						Fecha = obtener_dato_BD(LocalBD, "Dia")
						Minimo = obtener_dato_BD(LocalBD, "SumaMinimo")
						Maximo = obtener_dato_BD(LocalBD, "SumaMaximo")
						Linea = ctemp & Estacion & ctemp & vSeparator & Fecha.ToString("dd/MM/yyyy") & vSeparator & ctemp & Minimo.ToString("0.000") & ctemp & vSeparator & ctemp & Maximo.ToString("0.000") & ctemp
						PrintLine(64, Linea)
					Loop While fila_siguiente_historicos(LocalBD)
				End If
				cerrar_base_datos_historicos(LocalBD)
			End If
		Else
			' Data rows also end with a separator, matching this header's trailing one.
			PrintLine(64, ctemp & Lang.Translate("Estacion") & ctemp & vSeparator & ctemp & Lang.Translate("Fecha") & ctemp & vSeparator & ctemp & Lang.Translate("Canal") & ctemp & vSeparator & ctemp & Lang.Translate("Minimo") & ctemp & vSeparator & ctemp & Lang.Translate("Hora min") & ctemp & vSeparator & ctemp & Lang.Translate("Maximo") & ctemp & vSeparator & ctemp & Lang.Translate("Hora max") & ctemp & vSeparator & ctemp & Lang.Translate("Promedio") & ctemp & vSeparator & ctemp & Lang.Translate("Num medidas") & ctemp & vSeparator & ctemp & Lang.Translate("Umbral alto") & ctemp & vSeparator & ctemp & Lang.Translate("Num sobre umbral alto") & ctemp & vSeparator & ctemp & Lang.Translate("Umbral bajo") & ctemp & vSeparator & ctemp & Lang.Translate("Num bajo umbral bajo") & ctemp & vSeparator)
		End If


		If Nemos(Index).Model <> "Sumas" Then

			' Tal y como está formado el string de inicio
			' no es necesario añadir los milisegundos -> ".000"
			If Canal = 113 Then
				' 113 expands to the station's channel group; any other value becomes a
				' one-element array.
				aChannelsFromSum = ChannelGroupToChannelArray(Estacion, 113)
			Else
				ReDim aChannelsFromSum(0)
				aChannelsFromSum(0) = Canal
			End If

			Texto_Inicio = Inicio.ToString("yyyy-MM-dd HH:mm:ss")
			Texto_Final = Final.ToString("yyyy-MM-dd HH:mm:ss")

			' The station INI holding the thresholds is in the stored INI_Path setting, or by
			' default under ApplicationData plus ApplicationDataPath and "\stations", named after
			' the station.
			Dim stationImagesPath4 As String = GetSetting(MANUFACTURER, PNAME, "INI_Path", System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini"

			' Canales original de la estación si no hay sumatoria
			' o canal pasado por parámetro en otro caso
			ExtraFromQuery = ""
			Dim canalSinSumatoria4 As Integer
			' A specific channel restricts every Historicos subquery, for example Canal 5 gives "
			' AND ((Canal = 5))". With 113 there is no channel filter, so every channel of the
			' station in the range is reported. The loop reuses Canal as a scratch variable.
			If (Canal <> 113) Then
				ExtraFromQuery = ExtraFromQuery & " AND ("
				For Each canalSinSumatoria4 In aChannelsFromSum
					Canal = canalSinSumatoria4
					ExtraFromQuery = ExtraFromQuery & "(Canal = " & CStr(Canal) & ") or "
				Next
				ExtraFromQuery = Microsoft.VisualBasic.Left(ExtraFromQuery, ExtraFromQuery.Length - 4)
				ExtraFromQuery = ExtraFromQuery & ")"
			End If

			' The innermost select computes the per-day, per-channel max, min, average and count.
			' It is joined with the rows equal to the maximum to get HoraMax, then with the rows
			' equal to the minimum to get HoraMin. Grouping by Dia5, Canal5 keeps one row per day
			' and channel when an extreme repeats, and the database decides which tied time is
			' kept.
			sQuery = "Select Dia5 as Dia, Canal5 as Canal, Minimo, HoraMin, Maximo, HoraMax, ifnull(NumTransAlto,0) as NumTransAlto, ifnull(NumTransBajo,0) as NumTransBajo, Promedio, NumMedidas from " & vbCrLf
			sQuery = sQuery & "(Select Dia5, Canal5, Minimo, HoraMin, Maximo, HoraMax, NumTransAlto, Promedio, NumMedidas from " & vbCrLf
			sQuery = sQuery & "(select Dia5, Canal5, HoraMin, HoraMax, Minimo, Maximo, Promedio, NumMedidas from (" & vbCrLf
			sQuery = sQuery & "(select Dia5, Canal5, HoraMax, Minimo, Maximo, Promedio, NumMedidas from (" & vbCrLf
			sQuery = sQuery & "(select date(Fecha) as Dia5, Canal as Canal5, Max(Dato) as Maximo, Min(Dato) as Minimo, AVG(Dato) as Promedio, COUNT(Dato) as NumMedidas from Historicos where Estacion = '" & EstacionSQL & "' AND Fecha BETWEEN '" & Texto_Inicio & "' AND '" & Texto_Final & "'" & ExtraFromQuery & " group by Dia5, Canal5 order by Dia5 ASC)," & vbCrLf
			sQuery = sQuery & "(select date(Fecha) as Dia2, Canal as Canal2, time(Fecha) as HoraMax, Dato as DatoMax from Historicos where Estacion = '" & EstacionSQL & "' AND Fecha BETWEEN '" & Texto_Inicio & "' AND '" & Texto_Final & "'" & ExtraFromQuery & ")" & vbCrLf
			sQuery = sQuery & ") where (DatoMax=Maximo and Dia5=Dia2 AND Canal2=Canal5) group by Dia5, Canal5)," & vbCrLf
			sQuery = sQuery & "(select date(Fecha) as Dia1, Canal as Canal1, time(Fecha) as HoraMin, Dato as DatoMin from Historicos where Estacion = '" & EstacionSQL & "' AND Fecha BETWEEN '" & Texto_Inicio & "' AND '" & Texto_Final & "'" & ExtraFromQuery & ")" & vbCrLf
			sQuery = sQuery & ") where (DatoMin=Minimo and Dia5=Dia1 AND Canal1=Canal5) group by Dia5, Canal5)" & vbCrLf

			' ExtraFromQuery is reused here as the text of the LEFT JOIN for the high-threshold
			' counts.
			ExtraFromQuery = "LEFT JOIN" & vbCrLf
			ExtraFromQuery = ExtraFromQuery & "(" & vbCrLf

			'=======================================================================
			' Recuperamos como cadenas los umbrales de los canales seleccionados
			' y, si existen, contamos las transiciones por encima y por debajo de ellos

			ReDim aStrUmbralesAlto(112) 'No considera el "Global Threshold"
			ReDim aStrUmbralesBajo(112) 'No considera el "Normal Global Threshold"

			bHayCanalesConUmbralesEspecificos3 = False ' hay canales con umbrales específicos

			Dim canalSinSumatoria3 As Integer
			' For each channel, a non-empty _HIGH_THRESHOLD value adds a subquery counting that
			' day's readings above it, with the subqueries chained by UNION. The value is written
			' with a dot decimal and doubled quotes.
			For Each canalSinSumatoria3 In aChannelsFromSum
				Canal = canalSinSumatoria3
				sClave = ChanelIdToIniKeyForGraph(Canal) & "_HIGH_THRESHOLD"
				sValor = IniTools.GetFromINI(Estacion, sClave, stationImagesPath4)
				aStrUmbralesAlto(Canal) = sValor

				If sValor <> "" Then

					' Hay canales específicos
					bHayCanalesConUmbralesEspecificos3 = True

					' Cambiamos la coma por el punto como separador decimal
					sValor = sValor.Replace(",", ".")

					ExtraFromQuery = ExtraFromQuery & "select date(Fecha) as Dia3, Canal as Canal3, Count(Dato) as NumTransAlto from Historicos where Estacion = '" & EstacionSQL & "' AND Fecha BETWEEN '" & Texto_Inicio & "' AND '" & Texto_Final & "' AND Canal = " & CStr(Canal) & " AND Dato > '" & Replace(sValor, "'", "''") & "' group by Dia3, Canal3" & vbCrLf
					ExtraFromQuery = ExtraFromQuery & "UNION" & vbCrLf
				End If
			Next

			If bHayCanalesConUmbralesEspecificos3 Then
				'ACABAR DE HACER UNION DE TODAS Y GROUP BY
				sQuery = sQuery & ExtraFromQuery
				' Drops the final "UNION" plus vbCrLf, 5 + 2 = 7 characters, before closing the
				' derived table.
				sQuery = Microsoft.VisualBasic.Left(sQuery, sQuery.Length - 7)
				sQuery = sQuery & ")" & vbCrLf
				sQuery = sQuery & "ON Dia3=Dia5 AND Canal3=Canal5" & vbCrLf
			End If

			' Closes the select opened at the second line of the query, whether or not the high
			' join was added.
			sQuery = sQuery & ")"
			ExtraFromQuery = "LEFT JOIN" & vbCrLf
			ExtraFromQuery = ExtraFromQuery & "(" & vbCrLf

			bHayCanalesConUmbralesEspecificos4 = False

			Dim canalSinSumatoria4_1 As Integer
			' Same construction as the high thresholds, using _LOW_THRESHOLD and counting readings
			' below the value.
			For Each canalSinSumatoria4_1 In aChannelsFromSum
				Canal = canalSinSumatoria4_1
				sClave = ChanelIdToIniKeyForGraph(Canal) & "_LOW_THRESHOLD"
				sValor = IniTools.GetFromINI(Estacion, sClave, stationImagesPath4)
				aStrUmbralesBajo(Canal) = sValor

				If sValor <> "" Then

					' Hay canales específicos
					bHayCanalesConUmbralesEspecificos4 = True

					' Cambiamos la coma por el punto como separador decimal
					sValor = sValor.Replace(",", ".")

					ExtraFromQuery = ExtraFromQuery & "select date(Fecha) as Dia4, Canal as Canal4, Count(Dato) as NumTransBajo from Historicos where Estacion = '" & EstacionSQL & "' AND Fecha BETWEEN '" & Texto_Inicio & "' AND '" & Texto_Final & "' AND Canal = " & CStr(Canal) & " AND Dato < '" & Replace(sValor, "'", "''") & "' group by Dia4, Canal4" & vbCrLf
					ExtraFromQuery = ExtraFromQuery & "UNION" & vbCrLf

				End If

			Next
			If bHayCanalesConUmbralesEspecificos4 Then
				'ACABAR DE HACER UNION DE TODAS Y GROUP BY
				sQuery = sQuery & ExtraFromQuery
				sQuery = Microsoft.VisualBasic.Left(sQuery, sQuery.Length - 7)
				sQuery = sQuery & ")" & vbCrLf
				' The day-and-channel ordering is appended only together with the low-threshold
				' join.
				sQuery = sQuery & "ON Dia4=Dia5 AND Canal4=Canal5 order by Dia, Canal"
			End If
			sQuery = sQuery & ";"

			' quitar "ifnull(NumTransAlto,0) as NumTransAlto, ifnull(NumTransBajo,0) as NumTransBajo," si no hay transiciones
			If Not bHayCanalesConUmbralesEspecificos3 Then
				' A count column whose LEFT JOIN was not added (no threshold of that kind) is
				' stripped from the select lists.
				sQuery = sQuery.Replace(" ifnull(NumTransAlto,0) as NumTransAlto,", "")
				sQuery = sQuery.Replace(" NumTransAlto,", "")
			End If
			' NumTransBajo appears only in the outer select list, so one removal is enough.
			If Not bHayCanalesConUmbralesEspecificos4 Then sQuery = sQuery.Replace(" ifnull(NumTransBajo,0) as NumTransBajo,", "")

			'=======================================================================

			LocalBD = New BaseDatos
			' The channel array is passed with the custom query.
			If abrir_historicos(LocalBD, LecturaEscritura.Lectura, Estacion, _
								MetodoOrdenacionBD.PrimeroMasReciente, "", "", _
								"", "", aChannelsFromSum, sQuery) = True Then
				Do
					Fecha = obtener_dato_BD(LocalBD, "Dia")
					Canal = obtener_dato_BD(LocalBD, "Canal")
					' Thresholds are looked up by the row's channel number; a channel without one
					' yields an empty quoted field.
					sFechaCanales3 = aStrUmbralesAlto(Canal)
					sFechaCanales4 = aStrUmbralesBajo(Canal)
					Nombre_Canal = ChanelIdToName(Estacion, Canal)
					Minimo = obtener_dato_BD(LocalBD, "Minimo")
					Maximo = obtener_dato_BD(LocalBD, "Maximo")
					HoraMin = obtener_dato_BD(LocalBD, "HoraMin")
					HoraMax = obtener_dato_BD(LocalBD, "HoraMax")
					Promedio = obtener_dato_BD(LocalBD, "Promedio")
					NumMedidas = obtener_dato_BD(LocalBD, "NumMedidas")
					NumTransBajo = obtener_dato_BD(LocalBD, "NumTransBajo")
					NumTransAlto = obtener_dato_BD(LocalBD, "NumTransAlto")

					Linea = ctemp & Estacion & ctemp
					Linea = Linea & vSeparator
					Linea = Linea & ctemp & Fecha.ToString("dd/MM/yyyy") & ctemp
					Linea = Linea & vSeparator
					' The channel name and the two times are written without quotes, while the
					' other fields are quoted.
					Linea = Linea & Nombre_Canal
					Linea = Linea & vSeparator
					Linea = Linea & ctemp & Minimo.ToString("0.000") & ctemp
					Linea = Linea & vSeparator
					Linea = Linea & HoraMin
					Linea = Linea & vSeparator
					Linea = Linea & ctemp & Maximo.ToString("0.000") & ctemp
					Linea = Linea & vSeparator
					Linea = Linea & HoraMax
					Linea = Linea & vSeparator
					Linea = Linea & ctemp & Promedio.ToString("0.000") & ctemp
					Linea = Linea & vSeparator
					Linea = Linea & ctemp & CStr(NumMedidas) & ctemp
					Linea = Linea & vSeparator
					'Con ctemp & ctemp para comillas, para considerarlo cadena
					Linea = Linea & ctemp & sFechaCanales3 & ctemp & vSeparator & ctemp & CStr(NumTransAlto) & ctemp & vSeparator
					Linea = Linea & ctemp & sFechaCanales4 & ctemp & vSeparator & ctemp & CStr(NumTransBajo) & ctemp & vSeparator

					PrintLine(64, Linea)

				Loop While fila_siguiente_historicos(LocalBD)
			End If

			' The database is closed even when opening it failed.
			cerrar_base_datos_historicos(LocalBD)
		End If

		
		FileClose(64)
		
		System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
		
	End Sub
	
	''' <summary>
	''' Writes one line per SMS record of the station, between the start date at 00:00:00 and the
	''' end date at 23:59:59, passed as dd/MM/yyyy text. Each line holds date, time, station, alarm
	''' text and value text, with no header row. An empty file name skips all file and database
	''' work.
	''' </summary>
	Private Sub GenerarInformeAlarmas(ByVal Estacion As String, ByVal Inicio As Date, ByVal Final As Date, ByVal CurrentFileName As String)

		On Error Resume Next

		Dim Linea As String
		Dim vSeparator As String

		' Acceso a base de datos
		Dim LocalBD As BaseDatos
		Dim dato As String
		Dim ctemp As String
		Dim Evento As String

		' Cabecera fija del archivo
		vSeparator = ","

		' Same separator rule as the max/min report.
		If System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "," Then
			vSeparator = ";"
		End If

		' Use para cambiar un caracter especial
		ctemp = """"

		System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

		' Acceso a las bases de datos
		LocalBD = New BaseDatos

		If CurrentFileName <> "" Then
			If Dir(CurrentFileName) <> "" Then Kill(CurrentFileName)
			FileOpen(64, CurrentFileName, OpenMode.Output)

			' Llena el Log de datos
			'=======================================================================
			If abrir_sms(LocalBD, LecturaEscritura.Lectura, Estacion, _
						 MetodoOrdenacionBD.PrimeroMasReciente, ModoLecturaSMS.Todos, _
						 Inicio.ToString("dd/MM/yyyy"), "00:00:00", Final.ToString("dd/MM/yyyy"), "23:59:59") Then

				Do
					dato = obtener_dato_BD(LocalBD, "Dato")

					' Records whose Motivo is EVENT_NORMAL get the "Restaurado " prefix before the
					' alarm text.
					If ParseSMS(dato, "Motivo") = Motivo.EVENT_NORMAL Then
						Evento = Lang.Translate("Restaurado") & " "
					Else : Evento = ""
					End If

					' Imprime la fecha y la hora
					Linea = (CDate(ParseSMS(dato, "Fecha")).ToString("dd/MM/yyyy") & vSeparator & CDate(ParseSMS(dato, "Fecha")).ToString("HH:mm:ss"))

					' Completa el SMS y lo imprime. Utilizamos el resto de ParseSMS
					Linea = Linea & (vSeparator + ParseSMS(dato, "Estacion") + vSeparator + Evento + ParseSMS(dato, "TextoAlarma") + vSeparator + ParseSMS(dato, "TextoValor"))
					' Date and time each come from one CDate parse of the Fecha field.
					PrintLine(64, Linea)
				Loop While fila_siguiente_sms(LocalBD)
			End If
			' The SMS database is closed even when opening it failed.
			cerrar_base_datos_sms(LocalBD)

			' Cerrar archivo
			'=======================================================================
			FileClose(64)

		End If

		System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

	End Sub

	''' <summary>
	''' Runs on a worker thread. e.Argument is Object, so the ParametrosInforme fields are read by
	''' late binding, where "inicio" and "final" match Inicio and Final because names are
	''' case-insensitive.
	''' </summary>
	Private Sub BackgroundCrearInformeMinimos_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundCrearInformeMinimos.DoWork

		Call GenerarInformeMaxMin(e.Argument.Estacion, _
								   e.Argument.Canal, _
								   e.Argument.inicio, _
								   e.Argument.final, _
								   e.Argument.NombreArchivo)

	End Sub

	''' <summary>
	''' Closes the wait message shown in GenerarBut_Click once the worker finishes, including after
	''' an early exit.
	''' </summary>
	Private Sub BackgroundCrearInformeMinimos_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundCrearInformeMinimos.RunWorkerCompleted

		Call Espera.cerrar_mensaje_espera()

	End Sub

	''' <summary>
	''' Same late-bound reading of the parameters, without Canal.
	''' </summary>
	Private Sub BackgroundCrearInformeAlarmas_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundCrearInformeAlarmas.DoWork

		Call GenerarInformeAlarmas(e.Argument.Estacion, e.Argument.inicio, e.Argument.final, e.Argument.NombreArchivo)

	End Sub

	''' <summary>
	''' Closes the wait message shown before the alarm worker started.
	''' </summary>
	Private Sub BackgroundCrearInformeAlarmas_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundCrearInformeAlarmas.RunWorkerCompleted

		Call Espera.cerrar_mensaje_espera()

	End Sub


	Private Sub ListCanales_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListCanales.SelectedIndexChanged
		If ListCanales.SelectedItem Is Nothing Then Exit Sub
		Canal_informe_maximos_minimos = CShort(Val(ListCanales.SelectedItem.ToString))
	End Sub


End Class
