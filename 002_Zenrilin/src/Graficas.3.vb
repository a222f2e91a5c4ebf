Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart
Imports Steema.TeeChart.Tools
Imports System.Math

Partial Friend Class Graficas
	Inherits System.Windows.Forms.Form
#Region "Funciones del TreeView"
#Region "Graficar"
    ''' <summary>
    ''' Rebuilds DataGridEscalas and the chart for the current station. An empty nombre_archivo_csv
    ''' loads the station history for the chosen period; otherwise data comes from that CSV file.
    ''' Rows of other stations already in the grid are kept as overlays and reloaded from their own
    ''' history.
    ''' </summary>
    Private Sub Graficar(Optional ByVal nombre_archivo_csv As String = "")
        Dim contador, i As Integer
        Dim num_estacion As Short
        Dim posicion As Short
        Dim tbl_historico As System.Data.DataSet
        Dim tbl_historico_estacion As System.Data.DataSet

        Dim path_ini As String

        Dim vs As FastLine
        Dim leftScale, rightScale As Integer

        Dim ls As FastLine

        Dim from_date As Date
        Dim to_date As Date

        Dim rowsToPlot As New List(Of DataGridViewRow)
        Dim rowsToPlotAux As New List(Of DataGridViewRow)

        ComboCanales.Enabled = True

        'buscamos el indice de la estacion actual
        num_estacion = SearchNemos(Estacion)

        'Se obtiene la ruta del ini de la estacion
        Dim inipath As String = GetSetting(MANUFACTURER, PNAME, "INI_Path", System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations")
        path_ini = inipath & "\" & Estacion & ".ini"

        ' The Sumas station gets a single row read from the NONE_GRAPH_ keys with channel id
        ' CHANEL_NONE. The channel combo is disabled because there is no group to choose.
        If Nemos(num_estacion).Model = "Sumas" Then 'la estacion actual es la de sumas
            ComboCanales.Enabled = False

            rowsToPlot.Add(New DataGridViewRow())
            rowsToPlot.Last.CreateCells(DataGridEscalas)
            rowsToPlot.Last.Cells(0).Value = Lang.Translate("Sumas")

            Dim config_string As String

            'Cargamos la seleccion de cada linea
            config_string = IniTools.GetFromINI(Estacion, "NONE_GRAPH_SEL", path_ini)
            ' An empty ini value means "not set". Selection defaults to True, both axis flags to
            ' False, scale to "1" and offset to "0". Min, max and thresholds stay empty, which
            ' later means no fixed range and no threshold line.
            If config_string = "" Then
                rowsToPlot.Last.Cells(1).Value = True
            Else
                rowsToPlot.Last.Cells(1).Value = config_string
            End If

            'Cargamos el eje izquierdo si toca en cada linea
            config_string = IniTools.GetFromINI(Estacion, "NONE_GRAPH_LEFT_AXIS", path_ini)
            If config_string = "" Then
                rowsToPlot.Last.Cells(2).Value = False
            Else
                rowsToPlot.Last.Cells(2).Value = config_string
            End If

            'Cargamos el eje derecho si toca en cada linea
            config_string = IniTools.GetFromINI(Estacion, "NONE_GRAPH_RIGHT_AXIS", path_ini)
            If config_string = "" Then
                rowsToPlot.Last.Cells(3).Value = False
            Else
                rowsToPlot.Last.Cells(3).Value = config_string
            End If

            'Cargamos el mínimo de cada escala
            rowsToPlot.Last.Cells(4).Value = IniTools.GetFromINI(Estacion, "NONE_GRAPH_MIN", path_ini)

            'Cargamos el máximo de cada escala
            rowsToPlot.Last.Cells(5).Value = IniTools.GetFromINI(Estacion, "NONE_GRAPH_MAX", path_ini)

            'Obtenemos las unidades (se calcula al vuelo en una funcion, dependiendo de las calibraciones que tiene el nemo)
            rowsToPlot.Last.Cells(6).Value = ChanelIdToUnit(GetField(Nemos(num_estacion).Sumas(0), 1), CShort(Val(GetField(Nemos(num_estacion).Sumas(0), 2))))

            'Cargamos el umbral bajo
            rowsToPlot.Last.Cells(7).Value = IniTools.GetFromINI(Estacion, "NONE_GRAPH_LOW_THRESHOLD", path_ini)

            'Cargamos el umbral alto
            rowsToPlot.Last.Cells(8).Value = IniTools.GetFromINI(Estacion, "NONE_GRAPH_HIGH_THRESHOLD", path_ini)

            'Cargamos la escala
            config_string = IniTools.GetFromINI(Estacion, "NONE_GRAPH_SCALE", path_ini)
            If config_string = "" Then
                rowsToPlot.Last.Cells(9).Value = "1"
            Else
                rowsToPlot.Last.Cells(9).Value = config_string
            End If

            'Cargamos el offset
            config_string = IniTools.GetFromINI(Estacion, "NONE_GRAPH_OFFSET", path_ini)
            If config_string = "" Then
                rowsToPlot.Last.Cells(10).Value = "0"
            Else
                rowsToPlot.Last.Cells(10).Value = config_string
            End If

            'cargamos el id del canal
            rowsToPlot.Last.Cells(11).Value = ChanelId.CHANEL_NONE

            'Cargamos el nombre de la estacion
            rowsToPlot.Last.Cells(12).Value = Estacion
        Else
            ' Group 0 takes the channels listed in the station's DefView. Any other group takes a
            ' fixed run of consecutive channel ids.
            If GrupoCanalesSeleccionados = 0 Then
                'miramos en el DefView[] del nemo cuantos canales seguidos tienen nombre
                For j = 0 To 7
                    ' Counting stops at the first DefView entry with no name, so posicion is the
                    ' number of leading named entries (0 to 8). If the first entry has no name,
                    ' posicion stays 0 and no row is added for this station.
                    If ChanelIdToName(Estacion, Nemos(num_estacion).DefView(j)) = "" Then
                        Exit For
                    End If
                    posicion = j + 1
                Next

                ' Every value read here goes into cells by position. Cells(11) holds the channel
                ' id and Cells(12) the station name, which the drawing loop later reads by column
                ' name.
                For j = 0 To posicion - 1
                    rowsToPlot.Add(New DataGridViewRow())
                    rowsToPlot.Last.CreateCells(DataGridEscalas)

                    Dim config_string As String

                    rowsToPlot.Last.Cells(0).Value = ChanelIdToName(Estacion, Nemos(num_estacion).DefView(j))

                    'Cargamos la seleccion de cada linea
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_SEL", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(1).Value = True
                    Else
                        rowsToPlot.Last.Cells(1).Value = config_string
                    End If

                    'Cargamos el eje izquierdo si toca en cada linea
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_LEFT_AXIS", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(2).Value = False
                    Else
                        rowsToPlot.Last.Cells(2).Value = config_string
                    End If

                    'Cargamos el eje derecho si toca en cada linea
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_RIGHT_AXIS", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(3).Value = False
                    Else
                        rowsToPlot.Last.Cells(3).Value = config_string
                    End If

                    'Cargamos el mínimo de cada escala
                    rowsToPlot.Last.Cells(4).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_MIN", path_ini)

                    'Cargamos el máximo de cada escala
                    rowsToPlot.Last.Cells(5).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_MAX", path_ini)

                    'Obtenemos las unidades (se calcula al vuelo en una funcion, dependiendo de las calibraciones que tiene el nemo)
                    rowsToPlot.Last.Cells(6).Value = ChanelIdToUnit(Estacion, Nemos(num_estacion).DefView(j))

                    'Cargamos el umbral bajo
                    rowsToPlot.Last.Cells(7).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_LOW_THRESHOLD", path_ini)

                    'Cargamos el umbral alto
                    rowsToPlot.Last.Cells(8).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_HIGH_THRESHOLD", path_ini)

                    'Cargamos la escala
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_SCALE", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(9).Value = "1"
                    Else
                        rowsToPlot.Last.Cells(9).Value = config_string
                    End If

                    'Cargamos el offset
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(Nemos(num_estacion).DefView(j)) & "_OFFSET", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(10).Value = "0"
                    Else
                        rowsToPlot.Last.Cells(10).Value = config_string
                    End If

                    'cargamos el id del canal
                    rowsToPlot.Last.Cells(11).Value = Nemos(num_estacion).DefView(j)

                    'Cargamos el nombre de la estacion
                    rowsToPlot.Last.Cells(12).Value = Estacion

                Next

            Else

                ' Each group maps to a first channel id (i) and a count (posicion). A group value
                ' not listed here leaves posicion at 0, so the current station adds no rows.
                Select Case GrupoCanalesSeleccionados
                    Case 1
                        i = 0
                        posicion = 4

                    Case 2
                        i = 85
                        posicion = 8

                    Case 3
                        i = 12
                        posicion = 8

                    Case 4
                        i = 4
                        posicion = 8

                    Case 6
                        i = 29
                        posicion = 8

                    Case 7
                        i = 37
                        posicion = 8

                    Case 8
                        i = 45
                        posicion = 8

                    Case 9
                        i = 53
                        posicion = 8

                    Case 5
                        i = 93
                        posicion = 4

                    Case 13
                        i = 105
                        posicion = 8

                    Case 10
                        i = 21
                        posicion = 8

                    Case 11
                        i = 97
                        posicion = 8

                End Select

                ' Rows cover ids i to i + posicion - 1. For example, group 2 covers ids 85 to 92
                ' and group 5 covers ids 93 to 96.
                For j = 0 To posicion - 1
                    rowsToPlot.Add(New DataGridViewRow())
                    rowsToPlot.Last.CreateCells(DataGridEscalas)

                    Dim config_string As String

                    rowsToPlot.Last.Cells(0).Value = ChanelIdToName(Estacion, i)

                    'Cargamos la seleccion de cada linea
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_SEL", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(1).Value = True
                    Else
                        rowsToPlot.Last.Cells(1).Value = config_string
                    End If

                    'Cargamos el eje izquierdo si toca en cada linea
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_LEFT_AXIS", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(2).Value = False
                    Else
                        rowsToPlot.Last.Cells(2).Value = config_string
                    End If

                    'Cargamos el eje derecho si toca en cada linea
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_RIGHT_AXIS", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(3).Value = False
                    Else
                        rowsToPlot.Last.Cells(3).Value = config_string
                    End If

                    'Cargamos el mínimo de cada escala
                    rowsToPlot.Last.Cells(4).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_MIN", path_ini)

                    'Cargamos el máximo de cada escala
                    rowsToPlot.Last.Cells(5).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_MAX", path_ini)

                    'Obtenemos las unidades (se calcula al vuelo en una funcion, dependiendo de las calibraciones que tiene el nemo)
                    rowsToPlot.Last.Cells(6).Value = ChanelIdToUnit(Estacion, i)

                    'Cargamos el umbral bajo
                    rowsToPlot.Last.Cells(7).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_LOW_THRESHOLD", path_ini)

                    'Cargamos el umbral alto
                    rowsToPlot.Last.Cells(8).Value = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_HIGH_THRESHOLD", path_ini)

                    'Cargamos la escala
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_SCALE", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(9).Value = "1"
                    Else
                        rowsToPlot.Last.Cells(9).Value = config_string
                    End If

                    'Cargamos el offset
                    config_string = IniTools.GetFromINI(Estacion, ChanelIdToIniKeyForGraph(i) & "_OFFSET", path_ini)
                    If config_string = "" Then
                        rowsToPlot.Last.Cells(10).Value = "0"
                    Else
                        rowsToPlot.Last.Cells(10).Value = config_string
                    End If

                    'cargamos el id del canal
                    rowsToPlot.Last.Cells(11).Value = i

                    'Cargamos el nombre de la estacion
                    rowsToPlot.Last.Cells(12).Value = Estacion

                    ' Advances to the next consecutive channel id.
                    i = i + 1
                Next
            End If
        End If

        'antes de borrar las filas del DatagridEscalas nos quedamos con aquellas que no son de la estacion actual
        If DataGridEscalas.RowCount > 0 Then
            ' Reuses i as a row index; the channel id in i is no longer needed here.
            For i = 0 To DataGridEscalas.RowCount - 1
                If DataGridEscalas.Rows(i).Cells("Nombre_estacion").Value <> Estacion Then
                    rowsToPlotAux.Add(DataGridEscalas.Rows(i))
                End If
            Next
        End If

        'Clean DataGridEscalas
        DataGridEscalas.Rows.Clear()

        'aqui añadimos las filas que lee desde el ini
        For Each r In rowsToPlot
            ' The current station's rows go first, so they take the first colours and the first
            ' label slots; overlay rows follow in their previous order.
            DataGridEscalas.Rows.Add(r)
        Next

        'aqui añadimos los que no son de la estacion actual
        For Each r In rowsToPlotAux
            DataGridEscalas.Rows.Add(r)
        Next

        'Clean etiquetas tiempo real
        _LabelLine_0.Text = ""
        ' All eight legend slots are reset here. Only slots whose row ends up with a plotted
        ' series are filled again below.
        _LabelLine_0.Enabled = False
        _LineG_0.BackColor = Color.Transparent
        _LabelVal_0.Visible = False
        CheckMaxMin0.Checked = False
        CheckMaxMin0.Enabled = False
        _LabelLine_1.Text = ""
        _LabelLine_1.Enabled = False
        _LineG_1.BackColor = Color.Transparent
        _LabelVal_1.Visible = False
        CheckMaxMin1.Checked = False
        CheckMaxMin1.Enabled = False
        _LabelLine_2.Text = ""
        _LabelLine_2.Enabled = False
        _LineG_2.BackColor = Color.Transparent
        _LabelVal_2.Visible = False
        CheckMaxMin2.Checked = False
        CheckMaxMin2.Enabled = False
        _LabelLine_3.Text = ""
        _LabelLine_3.Enabled = False
        _LineG_3.BackColor = Color.Transparent
        _LabelVal_3.Visible = False
        CheckMaxMin3.Checked = False
        CheckMaxMin3.Enabled = False
        _LabelLine_4.Text = ""
        _LabelLine_4.Enabled = False
        _LineG_4.BackColor = Color.Transparent
        _LabelVal_4.Visible = False
        CheckMaxMin4.Checked = False
        CheckMaxMin4.Enabled = False
        _LabelLine_5.Text = ""
        _LabelLine_5.Enabled = False
        _LineG_5.BackColor = Color.Transparent
        _LabelVal_5.Visible = False
        CheckMaxMin5.Checked = False
        CheckMaxMin5.Enabled = False
        _LabelLine_6.Text = ""
        _LabelLine_6.Enabled = False
        _LineG_6.BackColor = Color.Transparent
        _LabelVal_6.Visible = False
        CheckMaxMin6.Checked = False
        CheckMaxMin6.Enabled = False
        _LabelLine_7.Text = ""
        _LabelLine_7.Enabled = False
        _LineG_7.BackColor = Color.Transparent
        _LabelVal_7.Visible = False
        CheckMaxMin7.Checked = False
        CheckMaxMin7.Enabled = False

        tbl_historico = New System.Data.DataSet
        tbl_historico_estacion = New System.Data.DataSet

        ' The date comes from the date picker and the time of day from the separate time picker.
        from_date = FromDate.Value.Date + FromTime.Value.TimeOfDay
        to_date = ToDate.Value.Date + ToTime.Value.TimeOfDay

        contador = 0

        'Limpiamos el grafico, no vaya a ser que nos queden series de antes
        TChart1.Aspect.View3D = False
        ' Series, custom axes and tools are all rebuilt on every call. Without clearing them
        ' first, the cursor tool, grid band and axes would be duplicated.
        TChart1.Series.RemoveAllSeries()
        TChart1.Axes.Custom.RemoveAll()
        TChart1.Tools.Clear()
        escalas_grafica.Clear()

        ' These lists run parallel to escalas_grafica and get one entry per distinct axis, in the
        ' same order.
        valores_y0_zoom.Clear()
        valores_y1_zoom.Clear()

        'Se inicializa el indice que relaciona el numero de linea con el numero de fastlineseries en cada posicion
        num_linea_actual_to_indices_fastlineseries_chart = {-1, -1, -1, -1, -1, -1, -1, -1}

        'Se inicializa la matriz de marcas de maximos y minimos del grafico
        marcas_maximo_minimo = New Points(7, 1) {}

        TChart1.Cursor = Cursors.Cross

        'configuramos el cursor de la grafica
        cursor_grafica.Style = CursorToolStyles.Vertical
        cursor_grafica.FollowMouse = True
        cursor_grafica.Snap = True
        cursor_grafica.SnapStyle = SnapStyle.Vertical
        TChart1.Tools.Add(cursor_grafica)

        'quitamos la leyenda del tchart
        TChart1.Legend.Visible = False

        TChart1.Panel.Brush.Color = Color.FromArgb(254, 255, 255, 255) 'Con un alpha del 5 para arriba aparece una linea en la leyenda de color brush.color 
        TChart1.Panel.Brush.Gradient.EndColor = Color.FromArgb(180, 128, 128, 128) 'Con un alpha del 80 para abajo es totalmente opaco

        TChart1.Zoom.MinPixels = 1
        TChart1.Zoom.Pen.Color = Color.LightSteelBlue
        TChart1.Zoom.Brush.Color = Color.FromArgb(64, 64, 64)
        TChart1.Zoom.Pen.Width = 2
        TChart1.Zoom.History = True

        'Se configura el titulo del grafico (nombre de la estacion)
        TChart1.Header.Font.Brush.Color = Color.FromArgb(64, 64, 64)
        TChart1.Header.Font.Bold = True
        TChart1.Header.Font.Size = 11
        TChart1.Header.Font.SizeFloat = 11
        TChart1.Header.Alignment = StringAlignment.Center
        TChart1.Header.Text = Estacion

        'Se configura el pie del grafico (fechas)
        TChart1.Footer.TextAlign = StringAlignment.Center
        TChart1.Footer.Font.Brush.Color = Color.WhiteSmoke
        TChart1.Footer.Font.Bold = True
        TChart1.Footer.Font.Size = 7
        TChart1.Footer.Font.SizeFloat = 7
        TChart1.Footer.Text = "Mostrando datos desde " & from_date.ToString & " hasta " & to_date.ToString
        TChart1.Footer.Visible = True

        'Se configura el eje de X
        TChart1.Axes.Bottom.Grid.Style = Drawing2D.DashStyle.Solid
        TChart1.Axes.Bottom.Grid.Transparency = 70
        TChart1.Axes.Bottom.MinorTicks.Visible = False
        TChart1.Axes.Bottom.Labels.Font.Size = 7
        TChart1.Axes.Bottom.Labels.Angle = 60
        TChart1.Axes.Bottom.Labels.MultiLine = True
        TChart1.Axes.Bottom.Labels.DateTimeFormat = "dd/MM/yy HH:mm:ss"
        TChart1.Axes.Bottom.Labels.OnAxis = True

        DataGridEscalas.ClearSelection()

        ' Current station data is loaded once for the whole group. Overlay rows are loaded one
        ' channel at a time inside the loop.
        If nombre_archivo_csv <> "" Then
            tbl_historico = CSVToDataset(nombre_archivo_csv)
        Else
            tbl_historico = HistoricoToDataset(Estacion, from_date, to_date, GrupoCanalesSeleccionados, False)
        End If

        'recorremos todas las filas del DataGridEscalas y las que sean de la estacion actual se cargan de la BBDD de la estacion actual
        If DataGridEscalas.RowCount > 0 Then

            For num_canal = 0 To DataGridEscalas.RowCount - 1
                If DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value = Estacion Then

                    'Guardamos valores originales para poder calcular los máximos y mínimos en caso de que haya sido modificada la escala y/o el offset
                    If tbl_historico.Tables.Count > 0 And (DataGridEscalas.Rows(num_canal).Cells("Escala").Value <> 1 Or DataGridEscalas.Rows(num_canal).Cells("Offset").Value <> 0) Then
                        ' The raw column is renamed to "<Can>_original" and a computed column
                        ' takes the original name. The series keeps binding to the same name while
                        ' the raw values stay available. For example, scale "0,5" and offset "-2"
                        ' give the expression "([X_original] * 0.5) + -2".
                        tbl_historico.Tables(0).Columns(DataGridEscalas.Rows(num_canal).Cells("Can").Value).ColumnName = DataGridEscalas.Rows(num_canal).Cells("Can").Value + "_original"
                        ' Commas are replaced with points because DataColumn expressions only
                        ' accept a point as the decimal separator.
                        tbl_historico.Tables(0).Columns.Add(DataGridEscalas.Rows(num_canal).Cells("Can").Value, Type.GetType("System.Single"), "([" + DataGridEscalas.Rows(num_canal).Cells("Can").Value + "_original]" + " * " + DataGridEscalas.Rows(num_canal).Cells("Escala").Value.ToString.Replace(",", ".") + ") + " + DataGridEscalas.Rows(num_canal).Cells("Offset").Value.ToString.Replace(",", "."))
                    End If
                Else

                    ' Each overlay row costs one history query for that station, limited to that
                    ' row's channel.
                    tbl_historico_estacion = HistoricoToDataset(DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value, from_date, to_date, CShort(DataGridEscalas.Rows(num_canal).Cells("ID_canal").Value), True)

                    'Guardamos valores originales para poder calcular los máximos y mínimos en caso de que haya sido modificada la escala y/o el offset
                    If tbl_historico_estacion.Tables.Count > 0 And (DataGridEscalas.Rows(num_canal).Cells("Escala").Value <> 1 Or DataGridEscalas.Rows(num_canal).Cells("Offset").Value <> 0) Then
                        ' The dataset's column is named without the "(station)" part, as DataMember
                        ' reads it below.
                        Dim columna As String = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        tbl_historico_estacion.Tables(0).Columns(columna).ColumnName = columna + "_original"
                        tbl_historico_estacion.Tables(0).Columns.Add(columna, Type.GetType("System.Single"), "([" + columna + "_original]" + " * " + DataGridEscalas.Rows(num_canal).Cells("Escala").Value.ToString.Replace(",", ".") + ") + " + DataGridEscalas.Rows(num_canal).Cells("Offset").Value.ToString.Replace(",", "."))
                    End If
                End If

                ' The colour is chosen by contador, which counts grid rows and not plotted series.
                ' A row therefore keeps the same colour whether or not the rows before it had
                ' data.
                DataGridEscalas.Rows(num_canal).Cells("Sel").Style.BackColor = colores(contador)

                vs = New FastLine
                Dim serieCargada As Boolean = False 'esta variable se usa para controlar que solo se dibujen las series de canales que tienen datos
                vs.Title = DataGridEscalas.Rows(num_canal).Cells("Can").Value
                ' Missing values leave a gap instead of being joined across.
                vs.TreatNulls = TreatNullsStyle.Skip 'No calculamos valores cuando faltan en un string

                ' Channel ids 21 to 28 and 97 to 104 (the runs of groups 10 and 11) are drawn as
                ' steps.
                If (Val(DataGridEscalas.Rows(num_canal).Cells("ID_canal").Value) >= 21 And Val(DataGridEscalas.Rows(num_canal).Cells("ID_canal").Value) <= 28) Or (Val(DataGridEscalas.Rows(num_canal).Cells("ID_canal").Value) >= 97 And Val(DataGridEscalas.Rows(num_canal).Cells("ID_canal").Value) <= 104) Then
                    vs.Stairs = True
                End If

                vs.DefaultNullValue = Double.MinValue
                ' The "(station)" part of an overlay row's name is stripped, because the column in
                ' that station's dataset is named without it.
                vs.YValues.DataMember = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                vs.XValues.DateTime = True
                ' The X column name goes through the translator, so it must match the name the
                ' loaders give the date/time column in the current language.
                vs.XValues.DataMember = My.Forms.Lang.Translate("Fecha/Hora")
                ' Unselected rows are still built with axis, markers and thresholds; only the data
                ' series is hidden.
                vs.Visible = CBool(DataGridEscalas.Rows(num_canal).Cells("Sel").Value)

                'Si la estacion es la actual, cargamos los datos desde el dataset del historico
                If DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value = Estacion Then
                    If tbl_historico.Tables.Count > 0 Then
                        vs.DataSource = tbl_historico.Tables(0)
                        serieCargada = True
                    End If
                Else 'otra estacion, cargamos los datos desde el dataset del historico de esa estacion
                    If tbl_historico_estacion.Tables.Count > 0 Then
                        vs.DataSource = tbl_historico_estacion.Tables(0)
                        serieCargada = True
                    End If
                End If

                'si hay datos podemos mostrar la serie
                If (serieCargada) And ((vs.MaxYValue <> 0) Or (vs.MinYValue <> 0) Or ((vs.YValues(0) = 0) And Not (Nemos(num_estacion).Model = "Sumas"))) Then
                    'si los datos vienen de un csv, el rango del eje x es el de los datos
                    If nombre_archivo_csv <> "" Then
                        ' With a CSV file, the X range follows the data of each plotted series in
                        ' turn, so the last plotted series sets the range. Threshold lines drawn
                        ' after this use that range.
                        from_date = Date.FromOADate(vs.MinXValue)
                        to_date = Date.FromOADate(vs.MaxXValue)
                    End If

                    'Se aniade la serie al grafico de TeeChart
                    TChart1.Series.Add(vs)

                    'Ponemos al cursor su serie asociada
                    If cursor_grafica.Series Is Nothing Then
                        ' The cursor snaps to the first plotted series only.
                        cursor_grafica.Series = vs
                    End If

                    'Almacenamos el indice que relaciona el numero de linea con el numero de fastlineseries en la posicion "contador"
                    num_linea_actual_to_indices_fastlineseries_chart(contador) = TChart1.Series.Count - 1

                    'Se define el color para cada linea
                    vs.LinePen.Color = colores(contador)

                    'Se definen las escalas
                    escala_aux = New Axis
                    escala_aux.AxisPen.Color = vs.LinePen.Color
                    escala_aux.Grid.Visible = False
                    escala_aux.Horizontal = False
                    escala_aux.Labels.Font.Brush.Color = vs.LinePen.Color
                    escala_aux.MinorTicks.Visible = False
                    ' An axis goes on the right only when Eje_der is set; otherwise it goes on the
                    ' left.
                    escala_aux.OtherSide = CBool(DataGridEscalas.Rows(num_canal).Cells("Eje_der").Value)

                    ' A row with neither axis ticked is written back to the grid as left axis,
                    ' matching where the axis is drawn.
                    If DataGridEscalas.Rows(num_canal).Cells("Eje_izq").Value = False And DataGridEscalas.Rows(num_canal).Cells("Eje_der").Value = False Then
                        DataGridEscalas.Rows(num_canal).Cells("Eje_izq").Value = True
                    End If

                    escala_aux.StartPosition = 0
                    escala_aux.Ticks.Color = vs.LinePen.Color
                    escala_aux.TicksInner.Visible = False
                    If DataGridEscalas.Rows(num_canal).Cells("Unidades").Value <> "" Then
                        escala_aux.Title.Text = DataGridEscalas.Rows(num_canal).Cells("Unidades").Value
                    End If
                    escala_aux.Title.Font.Bold = True
                    escala_aux.Title.Angle = 90
                    escala_aux.Title.Font.Brush.Color = vs.LinePen.Color

                    'Se definen max y min de la escala
                    If DataGridEscalas.Rows(num_canal).Cells("Min").Value <> "" And DataGridEscalas.Rows(num_canal).Cells("Min").Value <> " " And DataGridEscalas.Rows(num_canal).Cells("Max").Value <> "" And DataGridEscalas.Rows(num_canal).Cells("Max").Value <> " " Then
                        escala_aux.SetMinMax(CDbl(DataGridEscalas.Rows(num_canal).Cells("Min").Value), CDbl(DataGridEscalas.Rows(num_canal).Cells("Max").Value))
                    End If

                    'Buscamos si ya existe una escala identica para asociarla a la serie
                    If escalas_grafica.FindIndex(AddressOf EscalaIgualAOtra) = -1 Then
                        escalas_grafica.Add(escala_aux)

                        TChart1.Axes.Custom.Add(escala_aux)
                        vs.CustomVertAxis = escala_aux

                        'teniendo en cuenta que "contador" está incrementándose en cada iteración, no debemos usar el indice de 
                        'contador sino que se hará un ciclo desde 0 hasta funcion(escalasdelgrafico.count), dado el indice del for se
                        'guardan los valores en este bucle y el for externo continua incrementándose de forma ordenada
                        valores_y0_zoom.Add(escala_aux.Minimum)
                        valores_y1_zoom.Add(escala_aux.Maximum)
                    Else
                        vs.CustomVertAxis = escalas_grafica(escalas_grafica.FindIndex(AddressOf EscalaIgualAOtra))
                    End If

                    ' Slot numbers follow grid rows, so a row without data leaves its slot empty
                    ' instead of shifting later rows up. The text is cut to 7 characters; for
                    ' example, "12.3456789" shows as "12.3456".
                    If contador = 0 Then
                        _LabelVMax_0.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_0.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_0.Visible = True
                        CheckMaxMin0.Enabled = True
                        _LabelLine_0.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_0.BackColor = colores(0)

                        _LabelLine_0.Enabled = True

                    End If

                    If contador = 1 Then
                        _LabelVMax_1.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_1.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_1.Visible = True
                        CheckMaxMin1.Enabled = True
                        _LabelLine_1.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_1.BackColor = colores(1)

                        _LabelLine_1.Enabled = True
                    End If

                    If contador = 2 Then
                        _LabelVMax_2.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_2.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_2.Visible = True
                        CheckMaxMin2.Enabled = True
                        _LabelLine_2.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_2.BackColor = colores(2)

                        _LabelLine_2.Enabled = True
                    End If

                    If contador = 3 Then
                        _LabelVMax_3.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_3.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_3.Visible = True
                        CheckMaxMin3.Enabled = True
                        _LabelLine_3.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_3.BackColor = colores(3)

                        _LabelLine_3.Enabled = True
                    End If

                    If contador = 4 Then
                        _LabelVMax_4.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_4.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_4.Visible = True
                        CheckMaxMin4.Enabled = True
                        _LabelLine_4.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_4.BackColor = colores(4)

                        _LabelLine_4.Enabled = True
                    End If

                    If contador = 5 Then
                        _LabelVMax_5.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_5.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_5.Visible = True
                        CheckMaxMin5.Enabled = True
                        _LabelLine_5.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_5.BackColor = colores(5)

                        _LabelLine_5.Enabled = True
                    End If

                    If contador = 6 Then
                        _LabelVMax_6.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_6.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_6.Visible = True
                        CheckMaxMin6.Enabled = True
                        _LabelLine_6.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_6.BackColor = colores(6)

                        _LabelLine_6.Enabled = True
                    End If

                    If contador = 7 Then
                        _LabelVMax_7.Text = Strings.Left(CStr(vs.MaxYValue), 7)
                        _LabelVMin_7.Text = Strings.Left(CStr(vs.MinYValue), 7)
                        _LabelVal_7.Visible = True
                        CheckMaxMin7.Enabled = True
                        _LabelLine_7.Text = DataGridEscalas.Rows(num_canal).Cells("Can").Value.Replace("(" + DataGridEscalas.Rows(num_canal).Cells("Nombre_estacion").Value + ")", "")
                        _LineG_7.BackColor = colores(7)

                        _LabelLine_7.Enabled = True
                    End If

                    'Lineas de umbral
                    ls = New FastLine

                    'Umbral bajo
                    If DataGridEscalas.Rows(num_canal).Cells("Umbral_bajo").Value <> "" And DataGridEscalas.Rows(num_canal).Cells("Umbral_bajo").Value <> " " Then
                        ' The threshold line spans from_date to to_date on the same vertical axis
                        ' as its series. Its colour is set after it is added to the chart.
                        ls = linea_umbral(DataGridEscalas.Rows(num_canal).Cells("Umbral_bajo").Value, from_date, to_date, vs.GetVertAxis)
                        TChart1.Series.Add(ls)
                        ls.Color = vs.LinePen.Color
                        ls.LinePen.Color = vs.LinePen.Color
                    End If

                    'Umbral alto
                    If DataGridEscalas.Rows(num_canal).Cells("Umbral_alto").Value <> "" And DataGridEscalas.Rows(num_canal).Cells("Umbral_alto").Value <> " " Then
                        ls = linea_umbral(DataGridEscalas.Rows(num_canal).Cells("Umbral_alto").Value, from_date, to_date, vs.GetVertAxis)
                        TChart1.Series.Add(ls)
                        ls.Color = vs.LinePen.Color
                        ls.LinePen.Color = vs.LinePen.Color
                    End If

                    ' IndexOf returns the first match, so when the extreme value repeats, the
                    ' marker goes on its earliest point. The markers are stored by slot so the
                    ' matching CheckMaxMin box can show or hide them.
                    marcas_maximo_minimo(contador, 0) = marca_en_grafica(vs.MinYValue, vs.XValues(vs.YValues.IndexOf(vs.MinYValue)), vs.GetVertAxis())
                    TChart1.Series.Add(marcas_maximo_minimo(contador, 0))
                    marcas_maximo_minimo(contador, 0).Pointer.Brush.Color = vs.LinePen.Color

                    marcas_maximo_minimo(contador, 1) = marca_en_grafica(vs.MaxYValue, vs.XValues(vs.YValues.IndexOf(vs.MaxYValue)), vs.GetVertAxis())
                    TChart1.Series.Add(marcas_maximo_minimo(contador, 1))
                    marcas_maximo_minimo(contador, 1).Pointer.Brush.Color = vs.LinePen.Color

                End If

                ' contador advances for every row, plotted or not, which keeps colours, labels and
                ' markers tied to the row index.
                contador = contador + 1
            Next

        End If

        TChart1.Panel.MarginLeft = 0
        TChart1.Panel.MarginRight = 0

        'modificado para recolocar los ejes cuando hay muchas escalas: disminuimos la separación entre ellos
        For Each ai In escalas_grafica
            If ai.OtherSide = True Then
                ai.RelativePosition = -11 * rightScale
                TChart1.Panel.MarginRight = TChart1.Panel.MarginRight + 9
                rightScale = rightScale + 1
            Else
                ai.RelativePosition = -11 * leftScale
                TChart1.Panel.MarginLeft = TChart1.Panel.MarginLeft + 9
                leftScale = leftScale + 1
            End If
        Next

        ' A side with no axis still gets a small margin.
        If TChart1.Panel.MarginLeft = 0 Then 'Si no hay escalas pasamos el margen que sea
            TChart1.Panel.MarginLeft = 5
        End If

        If TChart1.Panel.MarginRight = 0 Then 'Si no hay escalas pasamos el margen que sea
            TChart1.Panel.MarginRight = 5
        End If

        'banda para las líneas divisorias del grid
        Dim gridBand As New GridBand

        ' The grid band follows the first custom axis and is added only when at least one axis
        ' exists.
        If escalas_grafica.Count > 0 Then
            gridBand.Axis = TChart1.Axes.Custom(0)
            gridBand.Band1.Color = Color.FromArgb(127, 224, 224, 224)
            gridBand.Band2.Color = Color.FromArgb(127, 255, 255, 255)
            TChart1.Tools.Add(gridBand)
        End If

        'establecemos los limites del eje x
        TChart1.Axes.Bottom.SetMinMax(from_date, to_date)

        TChart1.Visible = True
        ' Marks that a chart is now drawn, so other handlers can rely on the series, axes and
        ' slots built here.
        grafica_dibujada = True

    End Sub
#End Region
#End Region

End Class
