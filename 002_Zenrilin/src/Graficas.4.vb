' Builds the chart window's series, zoom, cursor, layout and grid behaviour on a TeeChart control,
' and imports semicolon-delimited CSV files. Helper functions create hidden one-point marker
' series and dashed horizontal threshold lines bound to a given vertical axis. The mouse handlers
' compare the mouse-down Y with the click Y so that a click without vertical movement undoes zoom.
' Each zoom pushes one block of per-axis limits onto two parallel lists, and undoing a zoom pops
' that block and restores the block beneath it. The Paint, SizeChanged and ResizeEnd handlers
' share estado_ventana so that the layout is recomputed after any size or window-state change.
Option Strict Off
Option Explicit On
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart
Imports Steema
Partial Friend Class Graficas
	Inherits System.Windows.Forms.Form
	
	Private Function EscalaIgualAOtra(ByVal escala As Axis) As Boolean
		
		' Checks minimum, maximum, side and title against the escala_aux field; all four must
		' match for True. Because And does not short-circuit, every comparison is evaluated.
		If escala.Minimum = escala_aux.Minimum And escala.Maximum = escala_aux.Maximum And escala.OtherSide = escala_aux.OtherSide And escala.Title.Text = escala_aux.Title.Text Then
			EscalaIgualAOtra = True
		Else
			EscalaIgualAOtra = False
		End If
		
	End Function
	''' <summary>
	''' Returns a one-point Points series at (valorX, valorY) on axis eje. X is treated as an OLE
	''' Automation date, so valorX must be a ToOADate value. The series starts hidden and out of the
	''' legend, and it only appears once a caller sets Visible.
	''' </summary>
	Private Function marca_en_grafica(ByRef valorY As Double, ByRef valorX As Double, ByRef eje As Axis) As Styles.Points
		Dim marca As New Styles.Points
		Dim vector_X(0) As Double
		Dim vector_Y(0) As Double
		
		vector_X(0) = valorX
		vector_Y(0) = valorY
		
		With marca
			.ShowInLegend = False
			' Count is set before Value so the series reads exactly one entry from the one-element
			' arrays.
			.YValues.Count = 1
			.YValues.Value = vector_Y
			.XValues.DateTime = True
			.XValues.Count = 1
			.XValues.Value = vector_X
			.Pointer.Style = Styles.PointerStyles.Circle
			.CustomVertAxis = eje
			.Visible = False
		End With
		
		marca_en_grafica = marca
		
	End Function
	''' <summary>
	''' Builds a two-point FastLine with the same Y at both ends, which makes it a horizontal line
	''' from fecha_inicio to fecha_fin. For example, valor 5 gives the points (start, 5) and (end,
	''' 5). The dates go through ToOADate so they match the chart's DateTime X values.
	''' </summary>
	Private Function linea_umbral(ByRef valor As Double, ByRef fecha_inicio As DateTime, ByRef fecha_fin As DateTime, ByRef eje As Axis) As Styles.FastLine
		Dim linea As New Styles.FastLine
		Dim vector_X(1) As Double
		Dim vector_Y(1) As Double
		
		vector_X(0) = fecha_inicio.ToOADate()
		vector_X(1) = fecha_fin.ToOADate()
		vector_Y(0) = valor
		vector_Y(1) = valor
		
		With linea
			.ShowInLegend = False
			.YValues.Count = 2
			.YValues.Value = vector_Y
			.XValues.DateTime = True
			.XValues.Count = 2
			.XValues.Value = vector_X
			.CustomVertAxis = eje
			.LinePen.Transparency = 40
			.LinePen.Style = Drawing2D.DashStyle.Dash
		End With
		
		linea_umbral = linea
		
	End Function
	Private Sub tChart1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TChart1.MouseDown
		' The Y of the press is stored so that the click handlers can tell a plain click from a
		' vertical zoom drag. The cursor tool is switched off during the drag so it does not
		' follow the mouse.
		MouseYDown = e.Y
		cursor_grafica.Active = False
	End Sub
	
	Private Sub tChart1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TChart1.MouseUp
		cursor_grafica.Active = True
	End Sub
	
	Private Sub TChart1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TChart1.MouseDoubleClick
		
		Dim i As Integer
		
		' A double-click with no vertical drag undoes every stored zoom step. The For bound is
		' read once at loop start, so it runs the original step count even though each Undo
		' shrinks the history.
		If MouseYDown = e.Y And Me.TChart1.Zoom.HistorySteps.Count > 0 Then
			For i = 1 To Me.TChart1.Zoom.HistorySteps.Count
				Me.TChart1.Zoom.Undo()
			Next 
		End If
		
	End Sub
	Private Sub TChart1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TChart1.MouseClick
		' A right click with no vertical drag undoes only one zoom step.
		If e.Button = System.Windows.Forms.MouseButtons.Right And MouseYDown = e.Y Then
			Me.TChart1.Zoom.Undo()
		End If
	End Sub

	Private Sub tChart1_Zoomed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TChart1.Zoomed
		' TeeChart zooms only its own axes, so every custom axis in escalas_grafica is rezoomed
		' here from the pixel rectangle. y1 is converted to the minimum and y0 to the maximum,
		' because a larger screen Y maps to a lower axis value. Each zoom appends one block of
		' escalas_grafica.Count entries to the lists, in axis order.
		For Each escala As Steema.TeeChart.Axis In escalas_grafica
			With escala
				.SetMinMax(.CalcPosPoint(TChart1.Zoom.y1), .CalcPosPoint(TChart1.Zoom.y0))
				valores_y0_zoom.Add(.Minimum)
				valores_y1_zoom.Add(.Maximum)
			End With
		Next 
	End Sub
	
	Private Sub tChart1_UndoneZoom(ByVal sender As Object, ByVal e As System.EventArgs) Handles TChart1.UndoneZoom
		Dim pos As Integer

        pos = escalas_grafica.Count

        ' A restore happens only if an earlier block lies below the top one. After the top block
        ' is removed, axis k (from 0) reads entry Count - N + k. For example, with 3 axes and 9
        ' entries, entries 6–8 are dropped and the axes take entries 3, 4 and 5.
        If valores_y0_zoom.Count > escalas_grafica.Count Then
            valores_y0_zoom.RemoveRange(valores_y0_zoom.Count - escalas_grafica.Count, escalas_grafica.Count)
            valores_y1_zoom.RemoveRange(valores_y1_zoom.Count - escalas_grafica.Count, escalas_grafica.Count)
            For Each escala As Steema.TeeChart.Axis In escalas_grafica
                escala.SetMinMax(valores_y0_zoom(valores_y0_zoom.Count - pos), valores_y1_zoom(valores_y1_zoom.Count - pos))
                ' A stored 0/0 pair returns the axis to automatic scaling once the limits have
                ' been set.
                If valores_y0_zoom(valores_y0_zoom.Count - pos) = 0 And valores_y1_zoom(valores_y1_zoom.Count - pos) = 0 Then
                    escala.Automatic = True
                End If
                pos = pos - 1
            Next
        End If

    End Sub
	Private Sub ImporBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImporBut.Click
		
		Dim nombre_archivo As String
		
		CommonDialogOpen.Filter = Lang.Translate("CSV (delimitado por comas)") & " (*.csv)|*.csv"
		CommonDialogOpen.FilterIndex = 1
		CommonDialogOpen.CheckFileExists = True
		CommonDialogOpen.CheckPathExists = True
		' FileName is cleared first, so cancelling the dialog leaves an empty name and nothing is
		' loaded.
		CommonDialogOpen.FileName = ""
		CommonDialogOpen.ShowDialog()
		nombre_archivo = CommonDialogOpen.FileName
		
		If nombre_archivo <> "" Then
			Mostrar(nombre_archivo)
			' The path is kept so that Button1 can reload the same file.
			archivo_csv_anterior = nombre_archivo
		End If
	End Sub

    ''' <summary>
    ''' Reads only the first semicolon-delimited record and returns its first field. An empty file
    ''' makes ReadFields return Nothing, and the indexing then throws.
    ''' </summary>
    Private Function CSVToStationName(ByRef nombre_archivo_csv As String) As String
        Dim estacion As String

        Dim informacion_estacion As Microsoft.VisualBasic.FileIO.TextFieldParser
        Dim informacion() As String

        informacion_estacion = New Microsoft.VisualBasic.FileIO.TextFieldParser(nombre_archivo_csv)
        informacion_estacion.TextFieldType = FileIO.FieldType.Delimited
        informacion_estacion.SetDelimiters(";")

        informacion = informacion_estacion.ReadFields()
        informacion_estacion.Close()
        estacion = informacion(0)

        Return estacion
    End Function

    ''' <summary>
    ''' Reads the same first record as CSVToStationName but returns its second field. A first line
    ''' with fewer than two fields throws.
    ''' </summary>
    Private Function CSVToChannelGroup(ByRef nombre_archivo_csv As String) As String
        Dim informacion_estacion As Microsoft.VisualBasic.FileIO.TextFieldParser
        Dim informacion() As String
        Dim agrupacion_canal As String

        informacion_estacion = New Microsoft.VisualBasic.FileIO.TextFieldParser(nombre_archivo_csv)
        informacion_estacion.TextFieldType = FileIO.FieldType.Delimited
        informacion_estacion.SetDelimiters(";")

        informacion = informacion_estacion.ReadFields()
        informacion_estacion.Close()
        agrupacion_canal = informacion(1)

        Return agrupacion_canal
    End Function
	Public Function CSVToDataset(ByVal nombre_archivo_csv As String) As DataSet
		Dim informacion() As String
		Dim informacion_estacion As Microsoft.VisualBasic.FileIO.TextFieldParser
		Dim tabla_historicos As New DataTable("Historicos")
		Dim dataset_salida As New DataSet
		
		tabla_historicos.Columns.Add(Lang.Translate("Fecha/Hora"), System.Type.GetType("System.DateTime"))
		tabla_historicos.Columns.Add(Lang.Translate("Motivo"), System.Type.GetType("System.String"))
		
		informacion_estacion = New Microsoft.VisualBasic.FileIO.TextFieldParser(nombre_archivo_csv)
		Try
		informacion_estacion.TextFieldType = FileIO.FieldType.Delimited
		informacion_estacion.SetDelimiters(";")
		
		'Ignoramos el nombre de la estación
		informacion = informacion_estacion.ReadFields()
        Dim i As Integer
		
		'Creamos las columnas pertinentes
		informacion = informacion_estacion.ReadFields()
		
		' Each header other than the two translated fixed names becomes a Single column. A
		' repeated header makes Columns.Add throw.
		For Each header As String In informacion
			
			If header <> Lang.Translate("Fecha/Hora") And header <> Lang.Translate("Motivo") Then
				tabla_historicos.Columns.Add(header, System.Type.GetType("System.Single"))
			End If
			
		Next header
		
		'Seguimos añadiendo cada fila del archivo
		While informacion_estacion.EndOfData = False
			informacion = informacion_estacion.ReadFields()
			' The row is created with only date and reason, and the DataTable converts the date
			' text to DateTime. Numeric fields are then filled into the new last row.
			tabla_historicos.Rows.Add(informacion(0), informacion(1))
			For i = 2 To informacion.Count - 1
				' Empty fields stay DBNull. Other fields go through CSng, which uses the current
				' culture's decimal separator. For example, the header row "Fecha/Hora;Motivo;A;B"
				' with the row "…;…;3,5;" sets A and leaves B null.
				If informacion(i) <> "" Then
					tabla_historicos.Rows.Item(tabla_historicos.Rows.Count - 1).Item(i) = CSng(informacion(i))
				End If
			Next i
		End While
		Finally
			informacion_estacion.Close()
		End Try
		
		dataset_salida.Tables.Add(tabla_historicos)
		CSVToDataset = dataset_salida
		
	End Function
	Private Sub Graficas_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		' Maximize and restore do not raise ResizeEnd, so a change of window state is detected
		' here on the next repaint.
		If estado_ventana <> WindowState Then
			estado_ventana = WindowState
			redimensionar_formulario()
		End If
	End Sub
	Private Sub Graficas_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
		redimensionar_formulario()
	End Sub
	Private Sub redimensionar_formulario()
		Dim tamano As Size
		' Layout is skipped while minimized. Size offsets are fixed pixel margins: a 1000x700 form
		' that is wider than its initial width plus 60 gives a 839x475 chart and puts TabCanales
		' at top 497.
		If WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
			TabCanales.Top = Size.Height - 203
			
			tamano.Width = Size.Width - 161
			If Size.Width > ancho_inicial_formulario + 60 Then
				tamano.Height = Size.Height - 225
			Else
				tamano.Height = Size.Height - 205
			End If
			
			' The / operator yields a Double, which Option Strict Off rounds into Left. For
			' example, a 1000-wide form and an 800-wide tab give a Left of 96.
			TabCanales.Left = (Size.Width - TabCanales.Size.Width) / 2 - 4
			Tree.Height = tamano.Height
			
			FechaCursor.Top = tamano.Height + 4
			FechaCursor.Left = TabCanales.Left + 430
			
			TChart1.Size = tamano
			TChart1.Refresh()
		End If
	End Sub
	Private Sub Graficas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
		If WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			' Recording Minimized makes the later restore count as a state change in
			' Graficas_Paint.
			estado_ventana = System.Windows.Forms.FormWindowState.Minimized
		End If
	End Sub
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		' archivo_csv_anterior is set in this code only after a non-empty import.
		Mostrar(archivo_csv_anterior)
	End Sub
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		If DataGridEscalas.RowCount > 0 Then
			Anadir_canal_ajeno.Show()
		End If
	End Sub
	
	Private Sub Tree_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tree.NodeMouseClick
		Dim Node As System.Windows.Forms.TreeNode = eventArgs.Node
		
		' A non-negative SearchNemos result means the node text is accepted as the station name.
		' Otherwise the station is cleared and FrameAnteriores is disabled.
		If SearchNemos(Node.Text) >= 0 Then
			Estacion = Node.Text
			FrameAnteriores.Enabled = True
		Else
			Estacion = ""
			FrameAnteriores.Enabled = False
		End If
	End Sub
	
	'Acciones cuando ocurre los eventos clic en los botones Max o Min, para todas las gráficas
	Private Sub CheckMaxMin0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckMaxMin0.Click, CheckMaxMin1.Click, CheckMaxMin7.Click, CheckMaxMin6.Click, CheckMaxMin5.Click, CheckMaxMin4.Click, CheckMaxMin3.Click, CheckMaxMin2.Click
		Dim posicion_grafica As Short
		
		' One handler serves all eight check boxes. The sender's name picks row 0–7 of
		' marcas_maximo_minimo through late binding, and both marks in that row take the box's
		' checked state. Nothing happens before grafica_dibujada is set.
		If grafica_dibujada Then
			Select Case sender.name
				Case "CheckMaxMin0"
					posicion_grafica = 0
				Case "CheckMaxMin1"
					posicion_grafica = 1
				Case "CheckMaxMin2"
					posicion_grafica = 2
				Case "CheckMaxMin3"
					posicion_grafica = 3
				Case "CheckMaxMin4"
					posicion_grafica = 4
				Case "CheckMaxMin5"
					posicion_grafica = 5
				Case "CheckMaxMin6"
					posicion_grafica = 6
				Case "CheckMaxMin7"
					posicion_grafica = 7
			End Select
			marcas_maximo_minimo(posicion_grafica, 0).Visible = sender.checked
			marcas_maximo_minimo(posicion_grafica, 1).Visible = sender.checked
		End If
		
	End Sub
	
	'Actualiza el valor de las variables mostradas en los Label's.
	Private Sub cursor_grafica_Change(ByVal sender As Object, ByVal e As Steema.TeeChart.Tools.CursorChangeEventArgs) Handles cursor_grafica.Change
        Dim valor_cursor As Double
        Dim valores_actuales() As Object
        Dim i As Integer
        Dim indice_serie As Integer

        FechaCursor.Text = CStr(e.XValue)
		' The X value is an OLE Automation date, so it is turned back into a DateTime for display.
		FechaCursor.Text = DateTime.FromOADate(e.XValue)
		
		valores_actuales = {"--", "--", "--", "--", "--", "--", "--", "--"}
		
		' The entry for each of the eight lines is either a chart series index or -1 for none.
		' IndexOf needs an exact X match, so a line with no point at the cursor's X keeps "--", as
		' does a point holding Double.MinValue.
		For i = 0 To 7
			If num_linea_actual_to_indices_fastlineseries_chart(i) <> -1 Then
				indice_serie = TChart1.Series(num_linea_actual_to_indices_fastlineseries_chart(i)).XValues.IndexOf(e.XValue)
				If indice_serie <> -1 Then
					valor_cursor = TChart1.Series(num_linea_actual_to_indices_fastlineseries_chart(i)).YValues(indice_serie)
					If valor_cursor <> Double.MinValue Then
						' The text is truncated, not rounded, to 7 characters. For example,
						' 1234.56789 shows as 1234.56.
						valores_actuales(i) = Strings.Left(CStr(valor_cursor), 7)
					End If
				End If
			End If
		Next i
		
		_LabelVal_0.Text = valores_actuales(0)
		_LabelVal_1.Text = valores_actuales(1)
		_LabelVal_2.Text = valores_actuales(2)
		_LabelVal_3.Text = valores_actuales(3)
		_LabelVal_4.Text = valores_actuales(4)
		_LabelVal_5.Text = valores_actuales(5)
		_LabelVal_6.Text = valores_actuales(6)
		_LabelVal_7.Text = valores_actuales(7)
	End Sub

    'Cuando se clica sobre algunos controles de las celdas de la DataGrid, se debe hacer un cambio
    Private Sub DataGridEscalas_CellStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellStateChangedEventArgs) Handles DataGridEscalas.CellStateChanged
        ' In the six numeric columns, a typed point is turned into a comma, and an empty cell is
        ' left holding a space instead of an empty string.
        If DataGridEscalas.Columns(e.Cell.ColumnIndex).Name = "Min" Or DataGridEscalas.Columns(e.Cell.ColumnIndex).Name = "Max" Or DataGridEscalas.Columns(e.Cell.ColumnIndex).Name = "Umbral_bajo" Or DataGridEscalas.Columns(e.Cell.ColumnIndex).Name = "Umbral_alto" Or DataGridEscalas.Columns(e.Cell.ColumnIndex).Name = "Escala" Or DataGridEscalas.Columns(e.Cell.ColumnIndex).Name = "Offset" Then
            e.Cell.Value = Replace(e.Cell.Value, ".", ",")

            If e.Cell.Value = "" Then
                e.Cell.Value = " "
            End If
        End If
    End Sub
    Private Sub DataGridEscalas_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridEscalas.CellContentClick
        ' Eje_der must sit directly right of Eje_izq, because each one reaches the other at column
        ' offset ±1. Clicking either box flips its neighbour, so a pair that starts opposite stays
        ' opposite.
        If DataGridEscalas.Columns(e.ColumnIndex).Name = "Eje_izq" Then
            If DataGridEscalas.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = True Then
                DataGridEscalas.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = False
            Else
                DataGridEscalas.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = True
            End If
        ElseIf DataGridEscalas.Columns(e.ColumnIndex).Name = "Eje_der" Then
            If DataGridEscalas.Rows(e.RowIndex).Cells(e.ColumnIndex - 1).Value = True Then
                DataGridEscalas.Rows(e.RowIndex).Cells(e.ColumnIndex - 1).Value = False
            Else
                DataGridEscalas.Rows(e.RowIndex).Cells(e.ColumnIndex - 1).Value = True
            End If
        End If
    End Sub
    Private Sub DataGridEscalas_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridEscalas.CellContentDoubleClick
        ' A double-click is routed through the same toggle as a single click.
        DataGridEscalas_CellContentClick(sender, e)
    End Sub
End Class
