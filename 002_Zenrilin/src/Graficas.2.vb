Partial Friend Class Graficas
    Inherits System.Windows.Forms.Form

    'UPGRADE_WARNING: El evento Graficas.Load puede dispararse al utilizar New. Haga clic aquí para más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Graficas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        MakeTree()

        ComboDesde.Items.Add(Lang.Translate("Hoy"))
        ComboDesde.Items.Add(Lang.Translate("Desde ayer"))
        ComboDesde.Items.Add(Lang.Translate("Semana"))
        ComboDesde.Items.Add(Lang.Translate("Mes"))
        ComboDesde.Items.Add(Lang.Translate("Periodo"))
        ComboDesde.SelectedIndex = 0 ' En el evento se rellenan las fechas, que en tiempo de diseño se ponen a DateAndTime.Now
        ComboDesde_SelectedIndexChanged(ComboDesde, New System.EventArgs())

        ComboCanales.Items.Add(Lang.Translate("Por defecto"))
        ComboCanales.Items.Add(Lang.Translate("Analógicos"))
        ComboCanales.Items.Add(Lang.Translate("Auxiliares"))
        ComboCanales.Items.Add(Lang.Translate("Digitales 0-7"))
        ComboCanales.Items.Add(Lang.Translate("Digitales 8-15"))
        ComboCanales.Items.Add(Lang.Translate("Caudal"))
        ComboCanales.Items.Add(Lang.Translate("Totalizadores"))
        ComboCanales.Items.Add(Lang.Translate("Matematicos"))
        ComboCanales.Items.Add("MODBUS 0-7")
        ComboCanales.Items.Add("MODBUS 8-15")
        ComboCanales.Items.Add("MODBUS 16-23")
        ComboCanales.Items.Add("MODBUS 24-31")
        ComboCanales.Items.Add(Lang.Translate("Sondas"))
        ' Mostrar reads SelectedItem without a null check, so this combo must always have a
        ' selection.
        ComboCanales.SelectedIndex = 0
        ComboDesde_SelectedIndexChanged(ComboDesde, New System.EventArgs())

        TChart1.Visible = False

        ' *** Asignación de la traducción a todos los elementos del formulario (no la realiza la clase Lang por ser el form que está cargando)
        FrameAnteriores.Text = Lang.Translate("Registros almacenados")
        Me.Text = Lang.Translate("Gráficas") ' Cambia el título del formulario
        Label_a.Text = Lang.Translate("a")
        LabelCanales.Text = Lang.Translate("Ver canales:")
        LabelDesde.Text = Lang.Translate("Mostrar desde:")
        LabelDesdePeriodo.Text = Lang.Translate("Desde")
        MostrarBut.Text = Lang.Translate("Mostrar")
        ExportBut.Text = Lang.Translate("Exportar")
        ImporBut.Text = Lang.Translate("Importar de CSV")
        TabCanales.TabPages(0).Text = Lang.Translate("Visualizar")
        TabCanales.TabPages(1).Text = Lang.Translate("Configurar")
        Button1.Text = Lang.Translate("Aplicar")
        Button2.Text = Lang.Translate("Añadir canal ajeno")
        _LabelLine_0.Text = Lang.Translate("Canal")
        _LabelLine_1.Text = Lang.Translate("Canal")
        _LabelLine_2.Text = Lang.Translate("Canal")
        _LabelLine_3.Text = Lang.Translate("Canal")
        _LabelLine_4.Text = Lang.Translate("Canal")
        _LabelLine_5.Text = Lang.Translate("Canal")
        _LabelLine_6.Text = Lang.Translate("Canal")
        _LabelLine_7.Text = Lang.Translate("Canal")
        _LabelCVal_0.Text = Lang.Translate("Valor")
        _LabelCVal_1.Text = Lang.Translate("Valor")
        _LabelCVal_2.Text = Lang.Translate("Valor")
        _LabelCVal_3.Text = Lang.Translate("Valor")
        _LabelCVal_4.Text = Lang.Translate("Valor")
        _LabelCVal_5.Text = Lang.Translate("Valor")
        _LabelCVal_6.Text = Lang.Translate("Valor")
        _LabelCVal_7.Text = Lang.Translate("Valor")
        DataGridEscalas.Columns("Can").HeaderText = Lang.Translate("Canal")
        DataGridEscalas.Columns("Sel").HeaderText = Lang.Translate("Ver")
        DataGridEscalas.Columns("Eje_izq").HeaderText = Lang.Translate("Izq")
        DataGridEscalas.Columns("Eje_der").HeaderText = Lang.Translate("Der")
        DataGridEscalas.Columns("Min").HeaderText = Lang.Translate("Minimo")
        DataGridEscalas.Columns("Max").HeaderText = Lang.Translate("Maximo")
        DataGridEscalas.Columns("Unidades").HeaderText = Lang.Translate("Unidades")
        DataGridEscalas.Columns("Umbral_bajo").HeaderText = Lang.Translate("Umbral bajo")
        DataGridEscalas.Columns("Umbral_alto").HeaderText = Lang.Translate("Umbral alto")
        DataGridEscalas.Columns("Escala").HeaderText = Lang.Translate("Escala")
        DataGridEscalas.Columns("Offset").HeaderText = Lang.Translate("Offset")

        ' Borra el texto de la fecha grafica
        FechaCursor.Text = ""

        ancho_inicial_formulario = Me.Size.Width

    End Sub

    Private Sub MakeTree()
        ' A failure while adding a station skips that station and the loop goes on. With Num_Est
        ' at 0 only the root remains, and it is still expanded.
        On Error Resume Next
        Tree.Nodes.Clear()
        Tree.Nodes.Add("Root", Lang.Translate("ESTACIONES"))
        Dim i As Short
        For i = 0 To Num_Est - 1
            ' The tree path joins the group and the station name with a backslash.
            Globales.AddToTree(Nemos(i).Group & "\" & Nemos(i).Name, Tree)
        Next
        Tree.Nodes.Item(0).Expand()
    End Sub

    ' Según lo que el usuario seleccione en el combo cambia automáticamente las fechas de inicio y fin
    Private Sub ComboDesde_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboDesde.SelectedIndexChanged

        Dim from_date, to_date As DateTime ' Fechas completas (día y hora), que se usarán para cargar los desplegables de fecha y las horas
        Dim enable As Boolean

        ' The fixed presets span whole calendar days because the times are forced to 00:00:00 and
        ' 23:59:59 below. Chosen on day D: Hoy covers D, Desde ayer covers D-1 to D, Semana covers
        ' D-7 to D (eight days), and Mes covers D-30 to D, which is not a calendar month.
        Select Case ComboDesde.SelectedIndex
            Case 0 ' Hoy
                from_date = Now
                to_date = Now
                enable = False ' Se deben impedir canviar las fechas y horas (de momento)
            Case 1 ' Desde ayer
                from_date = DateAdd(DateInterval.Day, -1, Now)
                to_date = Now
                enable = False ' Se deben impedir canviar las fechas y horas (de momento)
            Case 2 ' Semana
                from_date = DateAdd(DateInterval.Day, -7, Now)
                to_date = Now
                enable = False 'Se deben impedir canviar las fechas y horas (de momento)
            Case 3 ' Mes
                from_date = DateAdd(DateInterval.Day, -30, Now)
                to_date = Now
                enable = False 'Se deben impedir canviar las fechas y horas (de momento)
            Case 4 ' Periodo
                from_date = Now
                to_date = Now
                enable = True
        End Select
        FromDate.Value = from_date
        ' Only the time of FromTime counts; the date comes from FromDate. CStr of a date at
        ' midnight prints the date alone, so this relies on MinDate having no time part. Otherwise
        ' the string would hold two times and CDate would throw. Both conversions use the current
        ' culture, so the round trip keeps the same format.
        FromTime.Value = CDate(CStr(FromTime.MinDate) & " 00:00:00")
        ToDate.Value = to_date
        ToTime.Value = CDate(CStr(ToTime.MinDate) & " 23:59:59")
        PeriodEnable(enable)

    End Sub

    ''' <summary>
    ''' The fixed presets lock the pickers so the computed range cannot be edited; only Periodo
    ''' enables them.
    ''' </summary>
    Private Sub PeriodEnable(ByRef Enable As Boolean)
        FromDate.Enabled = Enable
        FromTime.Enabled = Enable
        ToDate.Enabled = Enable
        ToTime.Enabled = Enable
        LabelDesdePeriodo.Enabled = Enable
        Label_a.Enabled = Enable
    End Sub

    Private Sub MostrarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MostrarBut.Click
        ' Showing stored records clears the remembered CSV name, so it no longer refers to what is
        ' charted.
        archivo_csv_anterior = ""
        Mostrar("")
    End Sub

    Private Sub Mostrar(Optional ByVal nombre_archivo_csv As String = "")
        ' Se rellena la variable pública Estacion, despues se rellena la variable privada GrupoCanalesSeleccionados y se guardan en INI para cada estacion las selecciones de la tabla de escalas

        ' Si existe nombre_archivo_csv, el nombre de estacion y el grupo se traen del csv

        ' 1) Se actualizan manualmente las dos variables
        If nombre_archivo_csv <> "" Then ' Obtener del csv
            Estacion = CSVToStationName(nombre_archivo_csv)
            ' CShort throws if the group is not numeric or lies outside -32768 to 32767, and
            ' nothing here catches it.
            GrupoCanalesSeleccionados = CShort(CSVToChannelGroup(nombre_archivo_csv))
        End If

        ' 2) Lo de siempre
        If (Estacion <> "") Then
            ' Matching is on the translated display text, and the codes do not follow the combo
            ' order (Auxiliares is 2, Digitales 0-7 is 10, Sondas is 13). Renaming an item or its
            ' translation needs the same change here. Otherwise no branch matches and the previous
            ' group value stays.
            Dim str As String = ComboCanales.SelectedItem.ToString()
            If nombre_archivo_csv <> "" Then
                ' An imported CSV keeps the group read from it in step 1.
            ElseIf (str = Lang.Translate("Por defecto")) Then
                GrupoCanalesSeleccionados = 0
            ElseIf (str = Lang.Translate("Analógicos")) Then
                GrupoCanalesSeleccionados = 1
            ElseIf (str = Lang.Translate("Digitales 0-7")) Then
                GrupoCanalesSeleccionados = 10
            ElseIf (str = Lang.Translate("Digitales 8-15")) Then
                GrupoCanalesSeleccionados = 11
            ElseIf (str = Lang.Translate("Auxiliares")) Then
                GrupoCanalesSeleccionados = 2
            ElseIf (str = Lang.Translate("Caudal")) Then
                GrupoCanalesSeleccionados = 3
            ElseIf (str = Lang.Translate("Totalizadores")) Then
                GrupoCanalesSeleccionados = 4
            ElseIf (str = Lang.Translate("Matematicos")) Then
                GrupoCanalesSeleccionados = 5
            ElseIf (str = "MODBUS 0-7") Then
                GrupoCanalesSeleccionados = 6
            ElseIf (str = "MODBUS 8-15") Then
                GrupoCanalesSeleccionados = 7
            ElseIf (str = "MODBUS 16-23") Then
                GrupoCanalesSeleccionados = 8
            ElseIf (str = "MODBUS 24-31") Then
                GrupoCanalesSeleccionados = 9
            ElseIf (str = Lang.Translate("Sondas")) Then
                GrupoCanalesSeleccionados = 13
            End If
            If DataGridEscalas.RowCount > 0 Then
                ' Para que seleccione sólo 1 fila y cargue la escala correspondiente en cada caso. Para (problem resuelto) que no salgan todos los comboboxes números
                DataGridEscalas.ClearSelection()
                Dim cursor As Integer
                For cursor = 0 To DataGridEscalas.RowCount - 1 ' Para salvar los valores sel, eje_izq, eje_der y min,max,and,ofs
                    ' Rows with a negative channel ID are not saved. Val returns 0 for empty or
                    ' non-numeric text, so such a row is saved as channel 0.
                    If Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value) > -1 Then ' Solo guardamos los que son de curva (un poco ñapa para tener lo guardado al tratarse las barras constantes, pero vale, así quitamos los datos inútiles)
                        ' Any failure, such as a cell with no value, ends the writes for this row
                        ' only. Keys already written stay, and the loop goes on with the next row.
                        Try
                            Dim nom_canal, sNIniFile As String
                            ' Despite its name this holds the row's own station, used as both the
                            ' INI section and the file name. Each row is saved to the file of the
                            ' station it belongs to, which need not be Estacion.
                            nom_canal = DataGridEscalas.Rows(cursor).Cells("Nombre_estacion").Value.ToString()
                            ' The file is <INI_Path>\<station>.ini. INI_Path is read from the
                            ' application's registry settings and falls back to the stations
                            ' folder under the user's application data.
                            sNIniFile = GetSetting(MANUFACTURER, PNAME, "INI_Path", System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + ApplicationDataPath + "\stations") & "\" & nom_canal & ".ini"
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Sel").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_SEL", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Eje_izq").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_LEFT_AXIS", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Eje_der").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_RIGHT_AXIS", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Min").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_MIN", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Max").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_MAX", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Umbral_bajo").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_LOW_THRESHOLD", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Umbral_alto").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_HIGH_THRESHOLD", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Escala").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_SCALE", sNIniFile)
                            IniTools.WriteToINI(DataGridEscalas.Rows(cursor).Cells("Offset").Value.ToString(), nom_canal, ChanelIdToIniKeyForGraph(CShort(Val(DataGridEscalas.Rows(cursor).Cells("ID_canal").Value))) & "_OFFSET", sNIniFile)
                        Catch ex As Exception
                        End Try
                    End If
                Next
                ' The rows are saved above before they are dropped for another station.
                If (Estacion <> DataGridEscalas.Rows(0).Cells("Nombre_estacion").Value.ToString()) Then
                    ' Limpiamos la tabla cuando cambiamos de estación (antes no se hacía y se repetían Canales en la tabla, aunque teóricamente no era problema)
                    ' Hay que limpiar todo porque, a las pocas filas, de un estacion a otra se descoloca
                    DataGridEscalas.Rows.Clear()
                End If
            End If
            ' Graficar runs on the UI thread, so the wait cursor stays until it returns.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If nombre_archivo_csv <> "" Then
                Graficar(nombre_archivo_csv) ' No cargamos el CSV de siempre
            Else
                Graficar("") ' Lo cargamos de siempre
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Else
            MsgBox(Lang.Translate("Seleccione la estación"))
        End If
    End Sub

    Private Sub ExportBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExportBut.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        CommonDialogSave.Filter = "JPEG|*.jpg|BMP|*.bmp|PDF|*.pdf"
        CommonDialogSave.FilterIndex = 1
        CommonDialogSave.OverwritePrompt = True
        ' The default file name is the station, so with no station chosen the name starts empty.
        CommonDialogSave.FileName = Estacion
        Dim resultado As DialogResult = CommonDialogSave.ShowDialog()
        ' An empty name is ignored even when the dialog returns OK.
        If resultado = DialogResult.OK AndAlso CommonDialogSave.FileName <> "" Then
            ' FilterIndex is 1-based and follows the order of the Filter string: 1 is JPEG, 2 is
            ' BMP, 3 is PDF. Reordering the filter needs these cases changed too.
            Select Case CommonDialogSave.FilterIndex
                ' Each export is twice the chart's own size, e.g. 800x500 gives 1600x1000.
                ' JPEG quality 75 is on a 0 to 100 scale.
                Case 1 : TChart1.Export.Image.JPEG.Height = TChart1.Height * 2 : TChart1.Export.Image.JPEG.Width = TChart1.Width * 2 : TChart1.Export.Image.JPEG.Quality = 75 : TChart1.Export.Image.JPEG.Save(CommonDialogSave.FileName)
                Case 2 : TChart1.Export.Image.Bitmap.Height = TChart1.Height * 2 : TChart1.Export.Image.Bitmap.Width = TChart1.Width * 2 : TChart1.Export.Image.Bitmap.Save(CommonDialogSave.FileName)
                Case 3 : TChart1.Export.Image.PDF.Height = TChart1.Height * 2 : TChart1.Export.Image.PDF.Width = TChart1.Width * 2 : TChart1.Export.Image.PDF.Save(CommonDialogSave.FileName)
            End Select
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

End Class
