''' <summary>
''' Lets the user pick a station's latitude and longitude on a Google Maps v2 page hosted in the
''' Navegador browser control, and passes the chosen values back to the application. mostrar_mapa
''' deletes select_position.htm and then rebuilds it by calling the private writers in a fixed
''' order: Cabecera, declarar_variable_punto, crear_mapa, dibujar_punto, posicionar_mapa and Cerrar.
''' Each writer opens the same file as number 1 in Append mode and then closes it, so each one adds
''' to what the previous ones wrote. The page calls back into this class through window.external: a
''' map click reaches coordenadas_nueva_estacion, which fills the text boxes. Guardar_Click then
''' hands the coordinates to Estaciones and stores a default map centre.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)> _
Public Class Configurar_posicion_geografica
    ''' <summary>
    ''' Station name set by mostrar_mapa. It is the INI section and file name, and the source of the
    ''' script identifiers in the generated page.
    ''' </summary>
    Public estacion As String

    Public Sub Actualizar_valores(ByVal Estacion As String, ByVal textoSMS As String)

    End Sub

    Public Sub Pedir_valores_nuevos(ByVal id_estacion As String)


    End Sub

    Public Sub Actualizar_alarmas(ByVal id_estacion As String)

    End Sub

    Public Sub Mostrar_alarmas(ByVal id_estacion As String)
        ' For example, the identifier "Estacion_Norte$2" is shown as "Estacion Norte.2".
        MessageBox.Show("Alarmas de la estacion: " & Replace(Replace(id_estacion, "_", " "), "$", "."))
    End Sub
    ''' <summary>
    ''' Called from the map click handler that dibujar_punto writes, with longitude first. The
    ''' commas become dots because the text is later written straight into the script by
    ''' posicionar_mapa and read by Val in Guardar_Click, and both expect a dot; for example
    ''' -3,8671875 becomes "-3.8671875".
    ''' </summary>
    Public Sub coordenadas_nueva_estacion(ByVal longitud, ByVal latitud)
        longi1.Text = longitud.ToString().Replace(",", ".")
        lati1.Text = latitud.ToString().Replace(",", ".")
    End Sub

    Private Sub Cabecera()
        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)
        PrintLine(1, "<head>")
        PrintLine(1, "<meta http-equiv=""content-type"" content=""text/html; charset=utf-8""/>")
        PrintLine(1, "")
        PrintLine(1, "<style type=""text/css"">")
        PrintLine(1, "  .style1 {background-color:#000000;font-weight:bold;border:3px #000000 solid;font-size: 10px; color: #ffffff; font-family: verdana, arial, helvetica, sans-serif;}")
        PrintLine(1, "</style>")
        PrintLine(1, "")
        ' elabel.js is loaded from the maps folder that mostrar_mapa copies next to the page
        ' before it writes it.
        PrintLine(1, "<script src=""http://maps.google.com/maps?file=api&amp;v=2&amp;key=YOUR_GOOGLE_MAPS_API_KEY""type=""text/javascript""></script>")
        PrintLine(1, "<script src=""maps/elabel.js"" type=""text/javascript""></script>")
        PrintLine(1, "<script type=""text/javascript"">")
        PrintLine(1, "var map;")
        ' Page-wide bounds: dibujar_punto extends it with each marker, centrar_mapa_con_marcas
        ' centres on it, and posicionar_area_mapa replaces it.
        PrintLine(1, "var bounds = new GLatLngBounds();")
        ' CIERRA EL FICHERO
        FileClose()

    End Sub

    Private Sub declarar_variable_punto(ByVal Nombre_Estacion As String)
        ' Spaces become "_", dots "$" and other signs "$" and their code, so a station name can
        ' form part of a script identifier. Mostrar_alarmas undoes the first two.
        Dim nombre_variable As String = StationMaps.id_script(Nombre_Estacion)
        Dim nombre_variable_normal As String = Replace(Nombre_Estacion, " ", "&nbsp;")
        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)

        PrintLine(1, "")
        PrintLine(1, "//////////////////////////////////////////////////////////////////////////////////////////")
        PrintLine(1, "// Declaramos las variables globales de " & Nombre_Estacion & " y sus funciones asociadas")
        PrintLine(1, "//////////////////////////////////////////////////////////////////////////////////////////")
        ' These are globals, so dibujar_punto can assign punto_<id> inside load() without var and
        ' the generated functions below still see the same marker.
        PrintLine(1, "var punto_" & nombre_variable & ";")
        PrintLine(1, "var resumen_" & nombre_variable & ";")
        PrintLine(1, "var valores_" & nombre_variable & ";")
        ' A single icon object, not one per station, which every cambiar_alarmas_en_ function
        ' rewrites before it builds its marker.
        PrintLine(1, "var icono = new GIcon(G_DEFAULT_ICON);")
        PrintLine(1, "var nombre_imagen;")
        PrintLine(1, "")
        PrintLine(1, "function cambiar_valores_en_" & nombre_variable & "(html){")
        PrintLine(1, "  valores_" & nombre_variable & "=html;")
        ' Stores new I/O values HTML and reopens the marker window with the second tab ("valores
        ' E/S") selected.
        PrintLine(1, "  punto_" & nombre_variable & ".openInfoWindowTabsHtml([new GInfoWindowTab(""resumen"",resumen_" & nombre_variable & "), new GInfoWindowTab(""valores E/S"",valores_" & nombre_variable & ")], {selectedTab: 1});")
        PrintLine(1, "}")
        PrintLine(1, "")
        ' Picks the marker image from the alarm count: 0 gives verde.png, 7 gives marker7.png, and
        ' 150 gives marker99.png.
        PrintLine(1, "function cambiar_alarmas_en_" & nombre_variable & "(numero_alarmas){")
        PrintLine(1, "  if (numero_alarmas == 0) {")
        PrintLine(1, "    nombre_imagen = 'verde.png';")
        PrintLine(1, "  }")
        PrintLine(1, "  else {")
        PrintLine(1, "    if (numero_alarmas > 99) {")
        PrintLine(1, "      nombre_imagen = 'marker99.png';")
        PrintLine(1, "    }")
        PrintLine(1, "    else {")
        PrintLine(1, "      nombre_imagen = 'marker' + numero_alarmas + '.png';")
        PrintLine(1, "    }")
        PrintLine(1, "  }")
        PrintLine(1, "")
        PrintLine(1, "  icono.image = ""maps/imagenes_puntos/"" + nombre_imagen;")
        PrintLine(1, "  var configuracion_punto = {")
        PrintLine(1, "    icon:icono")
        PrintLine(1, "  };")
        PrintLine(1, "")
        ' The marker is removed and rebuilt at its current point with the new icon, so it needs a
        ' fresh click listener below.
        PrintLine(1, "  map.removeOverlay(punto_" & nombre_variable & ");")
        PrintLine(1, "  punto_" & nombre_variable & " = new GMarker(new GLatLng(punto_" & nombre_variable & ".getPoint().lat(), punto_" & nombre_variable & ".getPoint().lng()), configuracion_punto);")
        PrintLine(1, "  map.addOverlay(punto_" & nombre_variable & ");")
        PrintLine(1, "")
        PrintLine(1, "  GEvent.addListener(punto_" & nombre_variable & ", ""click"", function (){")
        PrintLine(1, "  punto_" & nombre_variable & ".openInfoWindowTabsHtml([new GInfoWindowTab(""resumen"",resumen_" & nombre_variable & "), new GInfoWindowTab(""valores E/S"",valores_" & nombre_variable & ")]);")
        PrintLine(1, "  });")
        PrintLine(1, "")
        ' The summary shows the name with non-breaking spaces and the current position. Its link
        ' passes the script identifier back to the host for Mostrar_alarmas to show.
        PrintLine(1, "  resumen_" & nombre_variable & "=""<p align='left'><font face='Verdana'><b><font size='3'>" & nombre_variable_normal & "</font></b><br><br><font size='1'>Latitud: "" + punto_" & nombre_variable & ".getLatLng().lat() + ""<br>Longitud: "" + punto_" & nombre_variable & ".getLatLng().lng() + ""</p><p><b><a href=javascript:window.external.Mostrar_Alarmas('" & nombre_variable & "');>"" + numero_alarmas + "" Alarmas pendientes</a></b></p></font>"";")
        PrintLine(1, "  punto_" & nombre_variable & ".openInfoWindowTabsHtml([new GInfoWindowTab(""resumen"",resumen_" & nombre_variable & "), new GInfoWindowTab(""valores E/S"",valores_" & nombre_variable & ")], {selectedTab: 0});")
        PrintLine(1, "}")
        PrintLine(1, "")

        ' CIERRA EL FICHERO
        FileClose()
    End Sub

    ''' <summary>
    ''' Writes the opening of load() and of its GBrowserIsCompatible() block. The later writers add
    ''' statements inside it, and Cerrar writes the two closing braces.
    ''' </summary>
    Private Sub crear_mapa(ByVal tipodemapa As Boolean, ByVal mapalargo As Boolean, ByVal escala As Boolean, ByVal miniatura As Boolean, ByVal Tipo As Short)
        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)

        PrintLine(1, "")
        PrintLine(1, "function load() {if (GBrowserIsCompatible()) {")

        PrintLine(1, "")
        PrintLine(1, "//////////////////////////")
        PrintLine(1, "// Configuramos el mapa")
        PrintLine(1, "//////////////////////////")
        PrintLine(1, "  _mPreferMetric=true;")
        PrintLine(1, "  map = new GMap2(document.getElementById(""map""));")
        If tipodemapa = True Then
            PrintLine(1, "  map.addControl(new GMapTypeControl());")
        End If
        If mapalargo = True Then
            PrintLine(1, "  map.addControl(new GLargeMapControl());")
        End If
        If escala = True Then
            PrintLine(1, "  map.addControl(new GScaleControl());")
        End If
        If miniatura = True Then
            PrintLine(1, "  map.addControl(new GOverviewMapControl());")
        End If
        ' Tipo 0 is normal, 1 satellite and 2 hybrid; any other value writes no setMapType line.
        Select Case Tipo
            Case 0
                PrintLine(1, "  map.setMapType(G_NORMAL_MAP);")
            Case 1
                PrintLine(1, "  map.setMapType(G_SATELLITE_MAP);")
            Case 2
                PrintLine(1, "  map.setMapType(G_HYBRID_MAP);")
        End Select
        ' A starting centre at 0,0 and zoom 0; a positioning writer called later sets the real
        ' view.
        PrintLine(1, "  map.setCenter(new GLatLng(0,0),0);")


        ' CIERRA EL FICHERO
        FileClose()
    End Sub

    ''' <summary>
    ''' Centres and zooms to fit every marker added to bounds, so it must be written after the
    ''' dibujar_punto calls.
    ''' </summary>
    Private Sub centrar_mapa_con_marcas()
        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)

        PrintLine(1, "")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "// Posicionamos el mapa")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "  map.setCenter(bounds.getCenter(), map.getBoundsZoomLevel(bounds));")

        ' CIERRA EL FICHERO
        FileClose()
    End Sub

    ''' <summary>
    ''' The coordinates are inserted as text, so they must already be dot-decimal numbers; "40.4",
    ''' "-3.7" and 6 give map.setCenter(new GLatLng(40.4,-3.7), 6);.
    ''' </summary>
    Private Sub posicionar_mapa(ByVal Latitud As String, ByVal Longitud As String, ByVal zoom As Short)
        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)

        PrintLine(1, "")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "// Posicionamos el mapa")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "  map.setCenter(new GLatLng(" & Latitud & "," & Longitud & "), " & zoom & ");")

        ' CIERRA EL FICHERO
        FileClose()
    End Sub

    Private Sub posicionar_area_mapa(ByVal Latitud_minima As String, ByVal Longitud_minima As String, ByVal Latitud_maxima As String, ByVal Longitud_maxima As String)
        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)

        PrintLine(1, "")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "// Posicionamos el mapa")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "  var minLat=" & Latitud_minima & ";")
        PrintLine(1, "  var minLng=" & Longitud_minima & ";")
        PrintLine(1, "  var maxLat=" & Latitud_maxima & ";")
        PrintLine(1, "  var maxLng=" & Longitud_maxima & ";")
        PrintLine(1, "  botLeft = new GLatLng(minLat, minLng);")
        PrintLine(1, "  topRight = new GLatLng(maxLat, maxLng);")
        PrintLine(1, "  bounds = new GLatLngBounds(botLeft, topRight);")
        ' Centres on the midpoint of the box, e.g. minLat 36 and maxLat 44 give 40, and zooms so
        ' the whole box fits.
        PrintLine(1, "  map.setCenter(new GLatLng(((maxLat + minLat) / 2.0),((maxLng + minLng) / 2.0)),map.getBoundsZoomLevel(bounds));")

        ' CIERRA EL FICHERO
        FileClose()
    End Sub
    Private Sub Cerrar()
        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)

        ' Closes the if block and load() that crear_mapa opened.
        PrintLine(1, "}}")
        PrintLine(1, "</script>")
        PrintLine(1, "")
        PrintLine(1, "</head>")
        PrintLine(1, "")
        PrintLine(1, "<body topmargin=""0"" leftmargin=""0""onload=""load()"" onunload=""GUnload()"">")
        ' The map div takes the browser control's size at the time the page is written, in pixels.
        PrintLine(1, "  <div id=""map"" align=""center"" style=""width: " & Navegador.Size.Width & "px; height: " & Navegador.Size.Height & "px""></div>")
        PrintLine(1, "</body>")


        ' CIERRA EL FICHERO
        FileClose()
    End Sub

    ''' <summary>
    ''' Empty coordinates become "0.0" so the generated GLatLng still gets a valid number.
    ''' </summary>
    Private Sub dibujar_punto(ByVal Nombre_Estacion As String, ByVal editable As Boolean, Optional ByVal Latitud As String = "", Optional ByVal Longitud As String = "", Optional ByVal num_alarmas As Integer = 0, Optional ByVal valores() As Double = Nothing)
        If Longitud = "" Then
            Longitud = "0.0"
        End If
        If Latitud = "" Then
            Latitud = "0.0"
        End If

        Dim nombre_variable As String = StationMaps.id_script(Nombre_Estacion)
        Dim nombre_variable_normal As String = Replace(Nombre_Estacion, " ", "&nbsp;")

        ' ABRE EL FICHERO
        FileOpen(1, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm", OpenMode.Append)
        PrintLine(1, "")
        PrintLine(1, "//////////////////////////////////////////////////////////")
        PrintLine(1, "// Dibujamos el punto " & Nombre_Estacion & " en el mapa")
        PrintLine(1, "//////////////////////////////////////////////////////////")
        PrintLine(1, "  var icono_" & nombre_variable & " = new GIcon(G_DEFAULT_ICON);")
        ' An editable marker always gets the green image, whatever num_alarmas is.
        If num_alarmas = 0 Or editable = True Then
            PrintLine(1, "  icono_" & nombre_variable & ".image = ""maps/imagenes_puntos/verde.png"";")
        Else
            If num_alarmas > 99 Then
                PrintLine(1, "  icono_" & nombre_variable & ".image = ""maps/imagenes_puntos/marker99.png"";")
            Else
                PrintLine(1, "  icono_" & nombre_variable & ".image = ""maps/imagenes_puntos/marker" & num_alarmas & ".png"";")
            End If
        End If

        PrintLine(1, "")
        PrintLine(1, "  var configuracion_punto_" & nombre_variable & " = {")
        ' The editable marker is created non-clickable; it is moved by clicks on the map itself,
        ' handled below.
        If editable = True Then
            PrintLine(1, "  clickable: false,")
        End If
        PrintLine(1, "  icon:icono_" & nombre_variable & "")
        PrintLine(1, "  };")
        PrintLine(1, "")
        PrintLine(1, "  punto_" & nombre_variable & " = new GMarker(new GLatLng(" & Latitud & ", " & Longitud & "), configuracion_punto_" & nombre_variable & ");")
        PrintLine(1, "")
        If editable = True Then
            ' VB converts the strings to numbers here, so a station still at "0.0","0.0" gets no
            ' marker until the user clicks the map.
            If Longitud <> 0 Or Latitud <> 0 Then
                PrintLine(1, "  map.addOverlay(punto_" & nombre_variable & ");")
            End If
            ' Each map click moves the marker to the clicked point and reports longitude and
            ' latitude to coordenadas_nueva_estacion.
            PrintLine(1, "  GEvent.addListener(map, ""click"", function (overlay,coordenadas){")
            PrintLine(1, "  map.removeOverlay(punto_" & nombre_variable & ");")
            PrintLine(1, "  punto_" & nombre_variable & ".setPoint(coordenadas);")
            PrintLine(1, "  map.addOverlay(punto_" & nombre_variable & ");")
            PrintLine(1, "  window.external.coordenadas_nueva_estacion(coordenadas.lng(), coordenadas.lat());")
            PrintLine(1, "  });")
        End If
        PrintLine(1, "")
        ' The point is added to bounds even when it sits at 0,0 and was not shown.
        PrintLine(1, "  bounds.extend(new GLatLng(punto_" & nombre_variable & ".getLatLng().lat(),punto_" & nombre_variable & ".getLatLng().lng()));")


        ' CIERRA EL FICHERO
        FileClose()
    End Sub

    Public Sub mostrar_mapa(ByVal Nombre_estacion As String, ByVal nueva_Estacion As Boolean)
        ' Any failing step is skipped and the next one runs; for example, Kill on the first run,
        ' when the file does not exist yet.
        On Error Resume Next
        Me.estacion = Nombre_estacion
        Dim INI_Path As String
        ' An existing station's coordinates are read from the GEO_LAT and GEO_LNG keys in
        ' <INI_Path>\<station>.ini. For a new station the text boxes keep whatever they hold.
        If nueva_Estacion = False Then
            INI_Path = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Me.estacion & ".ini"
            lati1.Text = GetFromINI(Me.estacion, "GEO_LAT", INI_Path)
            longi1.Text = GetFromINI(Me.estacion, "GEO_LNG", INI_Path)
        End If

        ' Exposes this instance's public members to the page as window.external, which is why the
        ' class is COM-visible.
        Navegador.ObjectForScripting = Me

        Dim MAPFILE As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\select_position.htm"

        ' elimina los ficheros anteriores
        Kill(MAPFILE)

        ' copiamos la carpeta maps de la instalacion a la seleccionada para el usuario
        Dim applicationpath As String = My.Application.Info.DirectoryPath & "\maps\"
        ' Copied over the existing folder so the script and marker images sit beside the generated
        ' page.
        My.Computer.FileSystem.CopyDirectory(applicationpath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\maps\", True)

        Cabecera()

        declarar_variable_punto(Me.estacion)
        ' Type control, large zoom control and scale on, overview map off, hybrid imagery.
        crear_mapa(True, True, True, False, 2)


        dibujar_punto(Me.estacion, True, lati1.Text, longi1.Text, 0, Nothing)

        ' With no stored coordinates, the map centres on the saved default, or on the fixed
        ' fallback if none has been saved.
        If lati1.Text <> "" And longi1.Text <> "" Then
            posicionar_mapa(lati1.Text, longi1.Text, 6)
        Else
            posicionar_mapa(GetSetting(MANUFACTURER, PNAME, "DefaultGeoLat", "39.8085360414459"), GetSetting(MANUFACTURER, PNAME, "DefaultGeoLng", "-3.8671875"), 6)
        End If

        Cerrar()

        Navegador.Navigate(New Uri(MAPFILE))
    End Sub

    Private Sub Guardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Guardar.Click
        Estaciones.new_geo_lat = lati1.Text
        Estaciones.new_geo_lng = longi1.Text

        ' Only when both values fall inside these fixed ranges is the default reset to the fixed
        ' centre. Otherwise the entered point becomes the new default; for example, 40 and 0 keep
        ' 39.808…/-3.867…, while 48 and 2 save 48/2.
        If Val(lati1.Text) >= 35.4427709258577 And Val(lati1.Text) <= 43.6758180932834 Then
            If Val(longi1.Text) >= -9.6240234375 And Val(longi1.Text) <= 4.5263671875 Then
                SaveSetting(MANUFACTURER, PNAME, "DefaultGeoLat", "39.8085360414459")
                SaveSetting(MANUFACTURER, PNAME, "DefaultGeoLng", "-3.8671875")
            Else
                SaveSetting(MANUFACTURER, PNAME, "DefaultGeoLat", lati1.Text)
                SaveSetting(MANUFACTURER, PNAME, "DefaultGeoLng", longi1.Text)
            End If
        Else
            SaveSetting(MANUFACTURER, PNAME, "DefaultGeoLat", lati1.Text)
            SaveSetting(MANUFACTURER, PNAME, "DefaultGeoLng", longi1.Text)
        End If


        ' The browser control is disposed before the form closes.
        Navegador.Dispose()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Captions are set through Lang.Translate each time the form loads.
    ''' </summary>
    Private Sub Configurar_posicion_geografica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Lang.Translate("Configurar coordenadas geográficas")

        Label2.Text = Lang.Translate("Latitud")
        Label3.Text = Lang.Translate("Longitud")

        Guardar.Text = Lang.Translate("Guardar")
    End Sub

End Class
