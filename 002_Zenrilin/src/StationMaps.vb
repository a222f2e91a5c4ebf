Imports System.IO
''' <summary>
''' Windows form that shows every station with configured coordinates on a Google Maps page loaded
''' into the Navegador browser control. The page is regenerated from scratch as a file under the
''' application data folder. Its script calls back into this form's public methods through
''' window.external, which is why the class is COM-visible. Live data reaches the page the other
''' way, through InvokeScript calls to per-station JavaScript functions whose names are built with
''' id_script.
''' </summary>
<Global.System.Runtime.InteropServices.ComVisibleAttribute(True)> Public NotInheritable Class StationMaps
    ''' <summary>
    ''' Last window state seen by SizeChanged, starting at Normal. A restore from Minimized back to
    ''' this same state does not count as a change, so it does not rebuild the map.
    ''' </summary>
    Dim estado_ventana As Windows.Forms.FormWindowState = FormWindowState.Normal
    ''' <summary>
    ''' Set by every Resize event and cleared after ResizeEnd, so a ResizeEnd that follows a plain
    ''' window move, with no Resize before it, does not regenerate the page.
    ''' </summary>
    Dim SeEstaRedimensionandoVentana As Boolean

    ''' <summary>
    ''' Takes a station name and a raw SMS frame and turns the frame into the "valores E/S" table
    ''' with ObtenerValoresHtmlSMS. It hands the table to the page's cambiar_valores_en_&lt;id&gt;
    ''' function, which stores it and opens the marker's info window on that tab. The id must be
    ''' built with id_script exactly as when the page was written, or the function name will not
    ''' match.
    ''' </summary>
    Public Sub Actualizar_valores(ByVal Estacion As String, ByVal textoSMS As String)
        Dim Nombre_estacion As String = id_script(Estacion)
        Navegador.Document.InvokeScript("cambiar_valores_en_" & Nombre_estacion, New String() {ObtenerValoresHtmlSMS(textoSMS)}) 'Cambiamos los valores en la página web
    End Sub
    ''' <summary>
    ''' Called from the "Actualizar valores" link in an info window with the script id, which is
    ''' mapped back to the real station name. When the station has a custom channel list (MapView(0)
    ''' not negative), the request text comes from MakeZReadMsg; otherwise the fixed "ZINFO?"
    ''' request is sent. The reply is not handled here; the new values reach the page through
    ''' Actualizar_valores.
    ''' </summary>
    Public Sub Pedir_valores_nuevos(ByVal id_estacion As String)
        Dim Nombre_estacion As String = nombre_desde_id(id_estacion)
        Dim Estacion_Index = SearchNemos(Nombre_estacion)
        If Nemos(Estacion_Index).MapView(0) >= 0 Then
            EnvioSMS.SendSMS(MakeZReadMsg(Nombre_estacion), Nombre_estacion)
        Else
            EnvioSMS.SendSMS("ZINFO?", Nombre_estacion)
        End If
    End Sub
    ''' <summary>
    ''' Called from the "Alarmas pendientes" link in a marker's summary tab; it resolves the id back
    ''' to the station name and opens the alarm list for it.
    ''' </summary>
    Public Sub Mostrar_alarmas(ByVal id_estacion As String)
        Dim Nombre_estacion As String = nombre_desde_id(id_estacion)
        StationAlarmsMaps.mostrar_alarmas(Nombre_estacion)
    End Sub
    ''' <summary>
    ''' Turns a station name into text usable inside JavaScript identifiers and unquoted script
    ''' arguments. Spaces become "_" and dots become "$"; letters, digits, "_" and "$" stay; any
    ''' other character becomes "$" plus its four-digit hex UTF-16 code. Example: "Pozo 2.A-1" gives
    ''' "Pozo_2$A$002D1". Letters outside ASCII such as "ñ" pass through, because
    ''' Char.IsLetterOrDigit accepts them. Different names can share an id: "a.b" and "a$b" both
    ''' give "a$b".
    ''' </summary>
    Friend Shared Function id_script(ByVal Nombre As String) As String
        Dim s As String = Replace(Replace(Nombre, " ", "_"), ".", "$")
        Dim r As New System.Text.StringBuilder
        For Each c As Char In s
            If Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c Then r.Append(c) Else r.Append("$" & AscW(c).ToString("X4"))
        Next
        Return r.ToString()
    End Function
    ''' <summary>
    ''' Maps a script id back to a station name by encoding every name in Nemos (indexes 0 to
    ''' Num_Est-1) and returning the first match, so names that share an id resolve to the earliest
    ''' station. With no match it only reverses the two simple replacements, e.g. "Pozo_2$A" gives
    ''' "Pozo 2.A". Hex escapes are not decoded in that fallback.
    ''' </summary>
    Private Function nombre_desde_id(ByVal id_estacion As String) As String
        For i As Integer = 0 To Num_Est - 1
            If id_script(Nemos(i).Name) = id_estacion Then Return Nemos(i).Name
        Next
        Return Replace(Replace(id_estacion, "_", " "), "$", ".")
    End Function
    Public Sub coordenadas_nueva_estacion(ByVal longitud, ByVal latitud)

    End Sub
    ''' <summary>
    ''' Starts a new page file. It writes the head, the style1 class used by the station name
    ''' labels, the map API and elabel.js script tags, and opens the inline script with the globals
    ''' map and bounds. Like every writer below, it opens file number 1 in append mode and closes it
    ''' before returning. The page therefore grows piece by piece in the order mostrar_mapa calls
    ''' these writers, and only Cerrar closes the script and head.
    ''' </summary>
    Private Sub Cabecera()
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
        PrintLine(1, "<head>")
        PrintLine(1, "<meta http-equiv=""content-type"" content=""text/html; charset=utf-8""/>")
        PrintLine(1, "")
        PrintLine(1, "<style type=""text/css"">")
        PrintLine(1, "  .style1 {background-color:#000000;font-weight:bold;border:3px #000000 solid;font-size: 10px; color: #ffffff; font-family: verdana, arial, helvetica, sans-serif;}")
        PrintLine(1, "</style>")
        PrintLine(1, "")
        PrintLine(1, "<script src=""http://maps.google.com/maps?file=api&amp;v=2&amp;key=YOUR_GOOGLE_MAPS_API_KEY""" & "type=""text/javascript""></script>")
        PrintLine(1, "<script src=""maps/elabel.js"" type=""text/javascript""></script>")
        PrintLine(1, "<script type=""text/javascript"">")
        PrintLine(1, "var map;")
        ' bounds starts empty and is extended once per drawn station inside load();
        ' centrar_mapa_con_marcas then fits the view to it.
        PrintLine(1, "var bounds = new GLatLngBounds();")
        FileClose()
    End Sub
    ''' <summary>
    ''' Writes the page-level globals and the two update functions for one station, all suffixed
    ''' with the station's id_script form. They sit outside load() so that InvokeScript from
    ''' Actualizar_valores and Actualizar_alarmas can reach them by name. The punto_, resumen_ and
    ''' valores_ variables they use are only filled in later, by the code dibujar_punto writes into
    ''' load().
    ''' </summary>
    Private Sub declarar_variable_punto(ByVal Nombre_Estacion As String)
        Dim Nombre_estacion_fichero As String = id_script(Nombre_Estacion)
        ' HTML-encoded name with spaces turned into &nbsp; so a name such as "Pozo Norte" stays on
        ' one line. It is written inside a double-quoted JavaScript string, and HtmlEncode turns
        ' any double quote in the name into &quot;.
        Dim Nombre_estacion_html As String = Replace(System.Net.WebUtility.HtmlEncode(Nombre_Estacion), " ", "&nbsp;")
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
        PrintLine(1, "")
        PrintLine(1, "//////////////////////////////////////////////////////////////////////////////////////////")
        PrintLine(1, "// Declaramos las variables globales de " & Nombre_Estacion & " y sus funciones asociadas")
        PrintLine(1, "//////////////////////////////////////////////////////////////////////////////////////////")
        PrintLine(1, "var punto_" & Nombre_estacion_fichero & ";")
        PrintLine(1, "var resumen_" & Nombre_estacion_fichero & ";")
        PrintLine(1, "var valores_" & Nombre_estacion_fichero & ";")
        ' icono is one global shared by every station's cambiar_alarmas function; each call sets
        ' its image just before building a marker with it.
        PrintLine(1, "var icono = new GIcon(G_DEFAULT_ICON);")
        PrintLine(1, "var nombre_imagen;")
        PrintLine(1, "")
        ' Stores the new values table and reopens the info window with selectedTab 1, the "valores
        ' E/S" tab, so the refreshed data is shown at once.
        PrintLine(1, "function cambiar_valores_en_" & Nombre_estacion_fichero & "(html){")
        PrintLine(1, "  valores_" & Nombre_estacion_fichero & "=html;")
        PrintLine(1, "  punto_" & Nombre_estacion_fichero & ".openInfoWindowTabsHtml([new GInfoWindowTab(""resumen"",resumen_" & Nombre_estacion_fichero & "), new GInfoWindowTab(""valores E/S"",valores_" & Nombre_estacion_fichero & ")], {selectedTab: 1});")
        PrintLine(1, "}")
        PrintLine(1, "")
        ' Picks the icon from the alarm count: 0 gives verde.png, above 99 gives marker99.png, and
        ' anything else gives marker<n>.png, e.g. 7 gives marker7.png. The count arrives as text
        ' from Actualizar_alarmas. JavaScript converts it to a number for == and >, and
        ' concatenation builds the same file name.
        PrintLine(1, "function cambiar_alarmas_en_" & Nombre_estacion_fichero & "(numero_alarmas){")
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
        ' Swaps in a new marker at the old marker's coordinates, carrying the new icon. The click
        ' listener is attached again because it was registered on the old marker object. The
        ' summary HTML is rebuilt so its alarm count matches the new one before the window opens
        ' on tab 0.
        PrintLine(1, "  map.removeOverlay(punto_" & Nombre_estacion_fichero & ");")
        PrintLine(1, "  punto_" & Nombre_estacion_fichero & " = new GMarker(new GLatLng(punto_" & Nombre_estacion_fichero & ".getPoint().lat(), punto_" & Nombre_estacion_fichero & ".getPoint().lng()), configuracion_punto);")
        PrintLine(1, "  map.addOverlay(punto_" & Nombre_estacion_fichero & ");")
        PrintLine(1, "")
        PrintLine(1, "  GEvent.addListener(punto_" & Nombre_estacion_fichero & ", ""click"", function (){")
        PrintLine(1, "  punto_" & Nombre_estacion_fichero & ".openInfoWindowTabsHtml([new GInfoWindowTab(""resumen"",resumen_" & Nombre_estacion_fichero & "), new GInfoWindowTab(""valores E/S"",valores_" & Nombre_estacion_fichero & ")]);")
        PrintLine(1, "  });")
        PrintLine(1, "")
        PrintLine(1, "  resumen_" & Nombre_estacion_fichero & "=""<p align='left'><font face='Verdana'><b><font size='3'><br>" & Nombre_estacion_html & "</font></b><br><br><font size='1'>Latitud: "" + punto_" & Nombre_estacion_fichero & ".getLatLng().lat() + ""<br>Longitud: "" + punto_" & Nombre_estacion_fichero & ".getLatLng().lng() + ""</p><p><b><a href=javascript:window.external.Mostrar_Alarmas('" & Nombre_estacion_fichero & "');>"" + numero_alarmas + "" Alarmas pendientes</a></b></p></font>"";")
        PrintLine(1, "  punto_" & Nombre_estacion_fichero & ".openInfoWindowTabsHtml([new GInfoWindowTab(""resumen"",resumen_" & Nombre_estacion_fichero & "), new GInfoWindowTab(""valores E/S"",valores_" & Nombre_estacion_fichero & ")], {selectedTab: 0});")
        PrintLine(1, "}")
        PrintLine(1, "")
        FileClose()
    End Sub
    ''' <summary>
    ''' Opens the JavaScript load() function that the body's onload runs, creates the map in the
    ''' "map" div and adds the controls whose flags are True. Tipo sets the map type: 0 normal, 1
    ''' satellite, 2 hybrid; any other value keeps the API default. The function and its
    ''' GBrowserIsCompatible block are left open here and closed by the "}}" that Cerrar writes.
    ''' </summary>
    Private Sub crear_mapa(ByVal tipodemapa As Boolean, ByVal mapalargo As Boolean, ByVal escala As Boolean, ByVal miniatura As Boolean, ByVal Tipo As Int16)
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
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
        Select Case Tipo
            Case 0
                PrintLine(1, "  map.setMapType(G_NORMAL_MAP);")
            Case 1
                PrintLine(1, "  map.setMapType(G_SATELLITE_MAP);")
            Case 2
                PrintLine(1, "  map.setMapType(G_HYBRID_MAP);")
        End Select
        ' A starting center of (0,0) at zoom 0 gives the map a position before markers and labels
        ' are added. The final view is set afterwards by one of the positioning writers.
        PrintLine(1, "  map.setCenter(new GLatLng(0,0),0);")
        FileClose()
    End Sub
    ''' <summary>
    ''' Centers on the accumulated bounds at the zoom that fits them, then caps the zoom at 15 so a
    ''' single station, or stations very close together, do not open fully zoomed in. savePosition
    ''' records this view as the map's saved position.
    ''' </summary>
    Private Sub centrar_mapa_con_marcas()
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
        PrintLine(1, "")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "// Posicionamos el mapa")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "  map.setCenter(bounds.getCenter(), map.getBoundsZoomLevel(bounds));")
        PrintLine(1, "  if (map.getZoom() > 15){")
        PrintLine(1, "  map.setZoom(15);")
        PrintLine(1, "  }")
        PrintLine(1, "  map.savePosition();")
        FileClose()
    End Sub
    ''' <summary>
    ''' Writes a fixed center and zoom instead of fitting the markers. Latitud and Longitud are
    ''' pasted in as raw text, so they must already be JavaScript numbers with a dot as decimal
    ''' separator.
    ''' </summary>
    Private Sub posicionar_mapa(ByVal Latitud As String, ByVal Longitud As String, ByVal zoom As Int16)
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
        PrintLine(1, "")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "// Posicionamos el mapa")
        PrintLine(1, "///////////////////////////////////")
        PrintLine(1, "  map.setCenter(new GLatLng(" & Latitud & "," & Longitud & "), " & zoom & ");")
        PrintLine(1, "  map.savePosition();")
        FileClose()
    End Sub
    ''' <summary>
    ''' Replaces the global bounds with the rectangle given by the two corners and centers on its
    ''' midpoint, at the zoom that fits it. For example, latitudes 40 and 42 with longitudes -4 and
    ''' -2 give the center (41, -3). The four strings are pasted into the script as numeric
    ''' literals, so the sums are numeric.
    ''' </summary>
    Private Sub posicionar_area_mapa(ByVal Latitud_minima As String, ByVal Longitud_minima As String, ByVal Latitud_maxima As String, ByVal Longitud_maxima As String)
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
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
        PrintLine(1, "  map.setCenter(new GLatLng(((maxLat + minLat) / 2.0),((maxLng + minLng) / 2.0)),map.getBoundsZoomLevel(bounds));")
        PrintLine(1, "  map.savePosition();")
        FileClose()
    End Sub

    ''' <summary>
    ''' Closes load() and its if block, the script and the head, then writes the body that runs
    ''' load() on page load and GUnload() on unload. The map div takes the browser control's current
    ''' width and height in pixels, so the page has to be regenerated whenever the control is
    ''' resized.
    ''' </summary>
    Private Sub Cerrar()
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
        PrintLine(1, "}}")
        PrintLine(1, "</script>")
        PrintLine(1, "")
        PrintLine(1, "</head>")
        PrintLine(1, "")
        PrintLine(1, "<body topmargin=""0"" leftmargin=""0""onload=""load()"" onunload=""GUnload()"">")
        PrintLine(1, "  <div id=""map"" align=""center"" style=""width: " & Navegador.Size.Width & "px; height: " & Navegador.Size.Height & "px""></div>")
        PrintLine(1, "</body>")
        FileClose()
    End Sub
    ''' <summary>
    ''' Writes, inside load(), the code that places one station. That code sets its icon and marker,
    ''' then adds either the click-to-move editing behaviour or the name label and info-window
    ''' contents. Empty coordinates become "0.0" so the generated GLatLng call stays valid. Every
    ''' point, editable or not, is added to bounds for centrar_mapa_con_marcas.
    ''' </summary>
    Private Sub dibujar_punto(ByVal Nombre_Estacion As String, ByVal editable As Boolean, ByVal Latitud As String, ByVal Longitud As String, ByVal num_alarmas As Integer, ByVal HtmlValores As String)
        If Longitud = "" Then Longitud = "0.0"
        If Latitud = "" Then Latitud = "0.0"
        Dim nombre_estacion_fichero As String = id_script(Nombre_Estacion)
        Dim Nombre_estacion_html As String = Replace(System.Net.WebUtility.HtmlEncode(Nombre_Estacion), " ", "&nbsp;")
        FileOpen(1, Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm", OpenMode.Append)
        PrintLine(1, "")
        PrintLine(1, "//////////////////////////////////////////////////////////")
        PrintLine(1, "// Dibujamos el punto " & Nombre_Estacion & " en el mapa")
        PrintLine(1, "//////////////////////////////////////////////////////////")
        PrintLine(1, "  var icono_" & nombre_estacion_fichero & " = new GIcon(G_DEFAULT_ICON);")
        ' An editable point always uses the green icon. Otherwise the count picks the icon by the
        ' same rule as cambiar_alarmas: 150 alarms gives marker99.png and 3 gives marker3.png.
        If num_alarmas = 0 Or editable Then
            PrintLine(1, "  icono_" & nombre_estacion_fichero & ".image = ""maps/imagenes_puntos/verde.png"";")
        Else
            If num_alarmas > 99 Then
                PrintLine(1, "  icono_" & nombre_estacion_fichero & ".image = ""maps/imagenes_puntos/marker99.png"";")
            Else
                PrintLine(1, "  icono_" & nombre_estacion_fichero & ".image = ""maps/imagenes_puntos/marker" & num_alarmas & ".png"";")
            End If
        End If
        PrintLine(1, "")
        PrintLine(1, "  var configuracion_punto_" & nombre_estacion_fichero & " = {")
        ' In edit mode the marker is created with clickable false, and no click listener is
        ' attached to the marker itself.
        If editable Then
            PrintLine(1, "  clickable: false,")
        End If
        PrintLine(1, "  icon:icono_" & nombre_estacion_fichero & "")
        PrintLine(1, "  };")
        PrintLine(1, "")
        PrintLine(1, "  punto_" & nombre_estacion_fichero & " = new GMarker(new GLatLng(" & Latitud & ", " & Longitud & "), configuracion_punto_" & nombre_estacion_fichero & ");")
        PrintLine(1, "")
        If editable Then
            ' A point at exactly (0,0), which is what empty coordinates become, is not shown at
            ' first. Each map click moves the marker to the clicked spot and reports the position,
            ' longitude first, through window.external to coordenadas_nueva_estacion.
            If CDbl(Longitud) <> 0 Or CDbl(Latitud) <> 0 Then
                PrintLine(1, "  map.addOverlay(punto_" & nombre_estacion_fichero & ");")
            End If
            PrintLine(1, "  GEvent.addListener(map, ""click"", function (overlay,coordenadas){")
            PrintLine(1, "  map.removeOverlay(punto_" & nombre_estacion_fichero & ");")
            PrintLine(1, "  punto_" & nombre_estacion_fichero & ".setPoint(coordenadas);")
            PrintLine(1, "  map.addOverlay(punto_" & nombre_estacion_fichero & ");")
            PrintLine(1, "  window.external.coordenadas_nueva_estacion(coordenadas.lng(), coordenadas.lat());")
            PrintLine(1, "  });")
        Else
            PrintLine(1, "  map.addOverlay(punto_" & nombre_estacion_fichero & ");")
            PrintLine(1, "")
            ' The label is placed at the marker's coordinates, uses the style1 class from
            ' Cabecera, and shows the encoded name.
            PrintLine(1, "  var label_" & nombre_estacion_fichero & " = new ELabel(new GLatLng(" & Latitud & ", " & Longitud & "), """ & Nombre_estacion_html & """, ""style1"");")
            PrintLine(1, "  map.addOverlay(label_" & nombre_estacion_fichero & ");")
            PrintLine(1, "  label_" & nombre_estacion_fichero & ".center();")
            PrintLine(1, "")
            ' The summary tab is built with the alarm count fixed into the string. Its
            ' Mostrar_Alarmas link puts the script id in an unquoted href, which works because
            ' id_script leaves no spaces. HtmlValores goes between double quotes in the script. It
            ' must therefore hold no raw double quotes or line breaks; the generators in this
            ' class use single quotes for attributes.
            PrintLine(1, "  resumen_" & nombre_estacion_fichero & "=""<p align='left'><font face='Verdana'><b><font size='3'><br>" & Nombre_estacion_html & "</font></b><br><br><font size='1'>Latitud: "" + punto_" & nombre_estacion_fichero & ".getLatLng().lat() + ""<br>Longitud: "" + punto_" & nombre_estacion_fichero & ".getLatLng().lng() + ""</p><p><b><a href=javascript:window.external.Mostrar_Alarmas('" & nombre_estacion_fichero & "');>" & num_alarmas & " Alarmas pendientes</a></b></p></font>"";")
            PrintLine(1, "  valores_" & nombre_estacion_fichero & "=""" & HtmlValores & """;")
            PrintLine(1, "")
            PrintLine(1, "  GEvent.addListener(punto_" & nombre_estacion_fichero & ", ""click"", function (){")
            PrintLine(1, "  punto_" & nombre_estacion_fichero & ".openInfoWindowTabsHtml([new GInfoWindowTab(""resumen"",resumen_" & nombre_estacion_fichero & "), new GInfoWindowTab(""valores E/S"",valores_" & nombre_estacion_fichero & ")]);")
            PrintLine(1, "  });")
        End If
        PrintLine(1, "")
        PrintLine(1, "  bounds.extend(new GLatLng(punto_" & nombre_estacion_fichero & ".getLatLng().lat(),punto_" & nombre_estacion_fichero & ".getLatLng().lng()));")
        FileClose()
    End Sub
    ''' <summary>
    ''' Rebuilds and reloads the whole map page, in this order: Cabecera, one
    ''' declarar_variable_punto per qualifying station, crear_mapa to open load(), and one
    ''' dibujar_punto per qualifying station. Then come centrar_mapa_con_marcas, Cerrar to close
    ''' everything, and Navigate. Because of On Error Resume Next, any failing statement, such as
    ''' deleting a page file that does not exist yet, is skipped and the next one runs.
    ''' </summary>
    Public Sub mostrar_mapa()
        On Error Resume Next
        Dim hay_estaciones As Boolean = False
        Dim Start, en_alarma As Integer
        ' Exposes this form's public methods to the page as window.external, set before navigating
        ' so the links and the map click handler can call back.
        Navegador.ObjectForScripting = Me
        Kill(Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm")
        ' Copies the maps folder from the program directory next to the generated page,
        ' overwriting existing files. This lets the relative paths maps/elabel.js and
        ' maps/imagenes_puntos/... in the page resolve.
        My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\maps\", Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\maps\", True)
        Cabecera()
        For Start = 0 To Num_Est - 1
            ' Station INI path: the INI_Path registry setting, or the stations folder under
            ' application data when it is unset, followed by "\<name>.ini".
            Dim ININame = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Nemos(Start).Name & ".ini"
            ' A station qualifies when its model is not "Sumas" and its INI has both GEO_LAT and
            ' GEO_LNG. The same test is repeated in the drawing loop, so declarations and drawings
            ' cover the same stations. And does not short-circuit, so both INI reads run even for
            ' "Sumas" stations.
            If (Nemos(Start).Model <> "Sumas") And (GetFromINI(Nemos(Start).Name, "GEO_LAT", ININame) <> "") And GetFromINI(Nemos(Start).Name, "GEO_LNG", ININame) <> "" Then
                declarar_variable_punto(Nemos(Start).Name)
                hay_estaciones = True
            End If
        Next
        ' With no qualifying station the user is told so and the form closes before any page is
        ' loaded.
        If hay_estaciones = False Then
            MsgBox(Lang.Translate("No hay ninguna estación con las coordenadas geográficas configuradas.") & vbCrLf & Lang.Translate("Para configurarlas, vaya al apartado Estaciones."))
            Me.Close()
            Exit Sub
        End If
        declarar_variable_punto(Nemos(Num_Est - 1).Name)
        crear_mapa(True, True, True, False, 2)
        For Start = 0 To Num_Est - 1
            Dim ININame = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Nemos(Start).Name & ".ini"
            If (Nemos(Start).Model <> "Sumas") And (GetFromINI(Nemos(Start).Name, "GEO_LAT", ININame) <> "") And GetFromINI(Nemos(Start).Name, "GEO_LNG", ININame) <> "" Then
                ' Alarm count for the icon and summary: the General.GridNew rows whose Estacion
                ' cell equals the station name and whose Alarma cell is not "INFO". Example: three
                ' rows for the station, one of them "INFO", give 2 and the icon marker2.png.
                en_alarma = 0
                If General.GridNew.RowCount > 0 Then
                    For Final = 0 To General.GridNew.RowCount - 1
                        If General.GridNew.Rows(Final).Cells("Estacion").Value = Nemos(Start).Name Then
                            If General.GridNew.Rows(Final).Cells("Alarma").Value <> "INFO" Then en_alarma = en_alarma + 1
                        End If
                    Next
                End If

                dibujar_punto(Nemos(Start).Name, False, GetFromINI(Nemos(Start).Name, "GEO_LAT", ININame), GetFromINI(Nemos(Start).Name, "GEO_LNG", ININame), en_alarma, ObtenerValoresHtmlINI(Nemos(Start).Name))
            End If
        Next

        centrar_mapa_con_marcas()
        Cerrar()
        Navegador.Navigate(Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations_maps.htm")
    End Sub
    ''' <summary>
    ''' Recounts the station's non-"INFO" rows in General.GridNew, by the same rule mostrar_mapa
    ''' uses. It passes the count to the page's cambiar_alarmas_en_&lt;id&gt; function, which swaps
    ''' the marker icon and refreshes the summary tab. The count goes into a String array, so the
    ''' script receives it as text, e.g. "4".
    ''' </summary>
    Public Sub Actualizar_alarmas(ByVal Nombre_estacion As String)
        Dim number_of_alarmas As Integer = 0
        Dim Nombre_estacion_fichero As String = id_script(Nombre_estacion)
        If General.GridNew.RowCount > 0 Then
            For Final = 0 To General.GridNew.RowCount - 1
                If General.GridNew.Rows(Final).Cells("Estacion").Value = Nombre_estacion And General.GridNew.Rows(Final).Cells("Alarma").Value <> "INFO" Then
                    number_of_alarmas = number_of_alarmas + 1
                End If
            Next
        End If

        Navegador.Document.InvokeScript("cambiar_alarmas_en_" & Nombre_estacion_fichero, New String() {number_of_alarmas})
    End Sub

    ''' <summary>
    ''' Disposes the browser control before closing the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Navegador.Dispose()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the "valores E/S" HTML from an SMS frame, choosing the parser by its first three
    ''' characters: "#00", "#02" or "#03", and "#08". Any other prefix returns the empty string.
    ''' Every result ends with the "Actualizar valores" link, which calls Pedir_valores_nuevos with
    ''' the station's script id.
    ''' </summary>
    Function ObtenerValoresHtmlSMS(ByRef Data As String) As String 'Obtenemos los valores actualizados en formato html
        Dim Start As Integer
        Dim Input_Changes As Short
        Dim Nombre_Estacion As String
        Dim str1 As String
        Dim values() As Double
        ReDim values(3)
        Dim digital() As Double
        ReDim digital(7)
        Dim counts() As Double
        ReDim counts(7)
        Dim flows() As Double
        ReDim flows(7)
        Dim Ch_IDs() As Integer
        ReDim Ch_IDs(20)
        Dim A() As String
        ReDim A(20)
        ObtenerValoresHtmlSMS = ""
        Dim tipo_de_trama As String = Strings.Left(Data, 3)
        Select Case tipo_de_trama
            Case "#00"
                Nombre_Estacion = ParseSMS_00(Data, "Estacion")
                Dim Nombre_estacion_html As String = id_script(Nombre_Estacion)
                Input_Changes = ParseSMS_00(Data, "ED")
                ' Each bit of the ED mask becomes one flag, bit k into digital(k). CDbl of a
                ' Boolean gives -1 for True and 0 for False. Example: ED = 5 sets digital(0) and
                ' digital(2) to -1 and leaves the rest at 0.
                digital(0) = CDbl(0 <> (Input_Changes And 1))
                digital(1) = CDbl(0 <> (Input_Changes And 2))
                digital(2) = CDbl(0 <> (Input_Changes And 4))
                digital(3) = CDbl(0 <> (Input_Changes And 8))
                digital(4) = CDbl(0 <> (Input_Changes And 16))
                digital(5) = CDbl(0 <> (Input_Changes And 32))
                digital(6) = CDbl(0 <> (Input_Changes And 64))
                digital(7) = CDbl(0 <> (Input_Changes And 128))
                values(0) = CDbl(ParseSMS_00(Data, "AN0"))
                values(1) = CDbl(ParseSMS_00(Data, "AN1"))
                values(2) = CDbl(ParseSMS_00(Data, "AN2"))
                values(3) = CDbl(ParseSMS_00(Data, "AN3"))
                counts(0) = CDbl(ParseSMS_00(Data, "TOTAL0"))
                counts(1) = CDbl(ParseSMS_00(Data, "TOTAL1"))
                counts(2) = CDbl(ParseSMS_00(Data, "TOTAL2"))
                counts(3) = CDbl(ParseSMS_00(Data, "TOTAL3"))
                counts(4) = CDbl(ParseSMS_00(Data, "TOTAL4"))
                counts(5) = CDbl(ParseSMS_00(Data, "TOTAL5"))
                counts(6) = CDbl(ParseSMS_00(Data, "TOTAL6"))
                counts(7) = CDbl(ParseSMS_00(Data, "TOTAL7"))
                ' Fixed two-column table. The left column lists digital inputs as channels 21 to
                ' 28, then counters as channels 4 to 11. The right column lists analog inputs as
                ' channels 0 to 3, five line breaks, then flows as channels 12 to 19. This frame
                ' type fills no flows, so those rows print the array's initial zeros.
                ObtenerValoresHtmlSMS = "<table><tr><td><p align='left'><font face='Verdana'><font size='1'>" _
                & ChanelIdToName(Nombre_Estacion, 21) & ": " & boolToOnOff(digital(0)) & ChanelIdToUnit(Nombre_Estacion, 21) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 22) & ": " & boolToOnOff(digital(1)) & ChanelIdToUnit(Nombre_Estacion, 22) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 23) & ": " & boolToOnOff(digital(2)) & ChanelIdToUnit(Nombre_Estacion, 23) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 24) & ": " & boolToOnOff(digital(3)) & ChanelIdToUnit(Nombre_Estacion, 24) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 25) & ": " & boolToOnOff(digital(4)) & ChanelIdToUnit(Nombre_Estacion, 25) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 26) & ": " & boolToOnOff(digital(5)) & ChanelIdToUnit(Nombre_Estacion, 26) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 27) & ": " & boolToOnOff(digital(6)) & ChanelIdToUnit(Nombre_Estacion, 27) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 28) & ": " & boolToOnOff(digital(7)) & ChanelIdToUnit(Nombre_Estacion, 28) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 4) & ": " & counts(0) & ChanelIdToUnit(Nombre_Estacion, 4) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 5) & ": " & counts(1) & ChanelIdToUnit(Nombre_Estacion, 5) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 6) & ": " & counts(2) & ChanelIdToUnit(Nombre_Estacion, 6) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 7) & ": " & counts(3) & ChanelIdToUnit(Nombre_Estacion, 7) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 8) & ": " & counts(4) & ChanelIdToUnit(Nombre_Estacion, 8) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 9) & ": " & counts(5) & ChanelIdToUnit(Nombre_Estacion, 9) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 10) & ": " & counts(6) & ChanelIdToUnit(Nombre_Estacion, 10) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 11) & ": " & counts(7) & ChanelIdToUnit(Nombre_Estacion, 11) & "</font></p></td>" _
                & "<td width='15'>&nbsp;</td>" _
                & "<td><p align='left'><font face='Verdana'><font size='1'>" _
                & ChanelIdToName(Nombre_Estacion, 0) & ": " & values(0) & ChanelIdToUnit(Nombre_Estacion, 0) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 1) & ": " & values(1) & ChanelIdToUnit(Nombre_Estacion, 1) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 2) & ": " & values(2) & ChanelIdToUnit(Nombre_Estacion, 2) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 3) & ": " & values(3) & ChanelIdToUnit(Nombre_Estacion, 3) & "<br><br><br><br><br>" _
                & ChanelIdToName(Nombre_Estacion, 12) & ": " & flows(0) & ChanelIdToUnit(Nombre_Estacion, 12) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 13) & ": " & flows(1) & ChanelIdToUnit(Nombre_Estacion, 13) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 14) & ": " & flows(2) & ChanelIdToUnit(Nombre_Estacion, 14) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 15) & ": " & flows(3) & ChanelIdToUnit(Nombre_Estacion, 15) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 16) & ": " & flows(4) & ChanelIdToUnit(Nombre_Estacion, 16) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 17) & ": " & flows(5) & ChanelIdToUnit(Nombre_Estacion, 17) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 18) & ": " & flows(6) & ChanelIdToUnit(Nombre_Estacion, 18) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 19) & ": " & flows(7) & ChanelIdToUnit(Nombre_Estacion, 19) & "</font></p></td></tr></table>" _
                & "<p align='center'><font face='Verdana'><font size='1'><b><a href=javascript:window.external.Pedir_valores_nuevos('" & Nombre_estacion_html & "');><img border='0' src='maps/imagenes_puntos/reload.gif' width='14' height='16'>Actualizar valores</a></b></font></p>"
            ' Same layout as "#00", but the fields come from ParseSMS_01 and the frame carries
            ' FLOW0 to FLOW7 instead of counter totals. The counter rows here therefore print
            ' zeros.
            Case "#02", "#03"
                Nombre_Estacion = ParseSMS_01(Data, "Estacion")
                Dim Nombre_estacion_html As String = id_script(Nombre_Estacion)
                Input_Changes = ParseSMS_01(Data, "ED")
                digital(0) = CDbl(0 <> (Input_Changes And 1))
                digital(1) = CDbl(0 <> (Input_Changes And 2))
                digital(2) = CDbl(0 <> (Input_Changes And 4))
                digital(3) = CDbl(0 <> (Input_Changes And 8))
                digital(4) = CDbl(0 <> (Input_Changes And 16))
                digital(5) = CDbl(0 <> (Input_Changes And 32))
                digital(6) = CDbl(0 <> (Input_Changes And 64))
                digital(7) = CDbl(0 <> (Input_Changes And 128))
                values(0) = CDbl(ParseSMS_01(Data, "AN0"))
                values(1) = CDbl(ParseSMS_01(Data, "AN1"))
                values(2) = CDbl(ParseSMS_01(Data, "AN2"))
                values(3) = CDbl(ParseSMS_01(Data, "AN3"))
                flows(0) = CDbl(ParseSMS_01(Data, "FLOW0"))
                flows(1) = CDbl(ParseSMS_01(Data, "FLOW1"))
                flows(2) = CDbl(ParseSMS_01(Data, "FLOW2"))
                flows(3) = CDbl(ParseSMS_01(Data, "FLOW3"))
                flows(4) = CDbl(ParseSMS_01(Data, "FLOW4"))
                flows(5) = CDbl(ParseSMS_01(Data, "FLOW5"))
                flows(6) = CDbl(ParseSMS_01(Data, "FLOW6"))
                flows(7) = CDbl(ParseSMS_01(Data, "FLOW7"))
                ObtenerValoresHtmlSMS = "<table><tr><td><p align='left'><font face='Verdana'><font size='1'>" _
                & ChanelIdToName(Nombre_Estacion, 21) & ": " & boolToOnOff(digital(0)) & ChanelIdToUnit(Nombre_Estacion, 21) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 22) & ": " & boolToOnOff(digital(1)) & ChanelIdToUnit(Nombre_Estacion, 22) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 23) & ": " & boolToOnOff(digital(2)) & ChanelIdToUnit(Nombre_Estacion, 23) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 24) & ": " & boolToOnOff(digital(3)) & ChanelIdToUnit(Nombre_Estacion, 24) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 25) & ": " & boolToOnOff(digital(4)) & ChanelIdToUnit(Nombre_Estacion, 25) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 26) & ": " & boolToOnOff(digital(5)) & ChanelIdToUnit(Nombre_Estacion, 26) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 27) & ": " & boolToOnOff(digital(6)) & ChanelIdToUnit(Nombre_Estacion, 27) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 28) & ": " & boolToOnOff(digital(7)) & ChanelIdToUnit(Nombre_Estacion, 28) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 4) & ": " & counts(0) & ChanelIdToUnit(Nombre_Estacion, 4) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 5) & ": " & counts(1) & ChanelIdToUnit(Nombre_Estacion, 5) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 6) & ": " & counts(2) & ChanelIdToUnit(Nombre_Estacion, 6) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 7) & ": " & counts(3) & ChanelIdToUnit(Nombre_Estacion, 7) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 8) & ": " & counts(4) & ChanelIdToUnit(Nombre_Estacion, 8) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 9) & ": " & counts(5) & ChanelIdToUnit(Nombre_Estacion, 9) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 10) & ": " & counts(6) & ChanelIdToUnit(Nombre_Estacion, 10) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 11) & ": " & counts(7) & ChanelIdToUnit(Nombre_Estacion, 11) & "</font></p></td>" _
                & "<td width='15'>&nbsp;</td>" _
                & "<td><p align='left'><font face='Verdana'><font size='1'>" _
                & ChanelIdToName(Nombre_Estacion, 0) & ": " & values(0) & ChanelIdToUnit(Nombre_Estacion, 0) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 1) & ": " & values(1) & ChanelIdToUnit(Nombre_Estacion, 1) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 2) & ": " & values(2) & ChanelIdToUnit(Nombre_Estacion, 2) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 3) & ": " & values(3) & ChanelIdToUnit(Nombre_Estacion, 3) & "<br><br><br><br><br>" _
                & ChanelIdToName(Nombre_Estacion, 12) & ": " & flows(0) & ChanelIdToUnit(Nombre_Estacion, 12) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 13) & ": " & flows(1) & ChanelIdToUnit(Nombre_Estacion, 13) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 14) & ": " & flows(2) & ChanelIdToUnit(Nombre_Estacion, 14) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 15) & ": " & flows(3) & ChanelIdToUnit(Nombre_Estacion, 15) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 16) & ": " & flows(4) & ChanelIdToUnit(Nombre_Estacion, 16) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 17) & ": " & flows(5) & ChanelIdToUnit(Nombre_Estacion, 17) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 18) & ": " & flows(6) & ChanelIdToUnit(Nombre_Estacion, 18) & "<br>" _
                & ChanelIdToName(Nombre_Estacion, 19) & ": " & flows(7) & ChanelIdToUnit(Nombre_Estacion, 19) & "</font></p></td></tr></table>" _
                & "<p align='center'><font face='Verdana'><font size='1'><b><a href=javascript:window.external.Pedir_valores_nuevos('" & Nombre_estacion_html & "');><img border='0' src='maps/imagenes_puntos/reload.gif' width='14' height='16'>Actualizar valores</a></b></font></p>"

            ' Variable-length frame. From field 3 on, each field holds a two-character hex channel
            ' id followed by up to ten characters of value, which is HTML-encoded. Reading stops
            ' at the first field whose value part is empty. Example: field "0C12.5" gives channel
            ' &H0C = 12 with value "12.5".
            Case "#08"
                Nombre_Estacion = ParseSMS_08(Data, "Estacion")
                Dim Nombre_estacion_html As String = id_script(Nombre_Estacion)
                Start = 0
                Do
                    A(Start) = System.Net.WebUtility.HtmlEncode(Mid(GetField(Data, 3 + Start), 3, 10))
                    If A(Start) = "" Then Exit Do
                    Ch_IDs(Start) = CInt(Val("&H" & Strings.Left(GetField(Data, 3 + Start), 2)))
                    Start = Start + 1
                Loop
                str1 = "<table><tr><td><p align='left'><font face='Verdana'><font size='1'>"
                ' The first Start \ 2 readings go to the left column and the rest to the right, so
                ' 5 readings give 2 on the left and 3 on the right. With no readings, both columns
                ' are empty.
                For Final = 0 To (Start \ 2) - 1
                    str1 = str1 & ChanelIdToName(Nombre_Estacion, Ch_IDs(Final)) & ": " & A(Final) & ChanelIdToUnit(Nombre_Estacion, Ch_IDs(Final)) & "<br>"
                Next
                str1 = str1 & "</font></p></td><td width='15'>&nbsp;</td><td><p align='left'><font face='Verdana'><font size='1'>"
                For Final = (Start \ 2) To Start - 1
                    str1 = str1 & ChanelIdToName(Nombre_Estacion, Ch_IDs(Final)) & ": " & A(Final) & ChanelIdToUnit(Nombre_Estacion, Ch_IDs(Final)) & "<br>"
                Next
                ObtenerValoresHtmlSMS = str1 _
                & "</font></p></td></tr></table>" _
                & "<p align='center'><font face='Verdana'><font size='1'><b><a href=javascript:window.external.Pedir_valores_nuevos('" & Nombre_estacion_html & "');><img border='0' src='maps/imagenes_puntos/reload.gif' width='14' height='16'>Actualizar valores</a></b></font></p>"
        End Select

    End Function
    ''' <summary>
    ''' Builds the initial "valores E/S" HTML from the last values stored in the station's INI file,
    ''' in the same layouts the SMS path produces. When the station has a custom channel list
    ''' (MapView(0) not negative), only the listed channels are shown, in list order. Otherwise the
    ''' fixed layout with all analog, digital, counter and flow channels is used. Missing INI
    ''' entries show as 0.
    ''' </summary>
    Function ObtenerValoresHtmlINI(ByRef Estacion As String) As String 'Obtenemos los valores actualizados en formato html
        Dim str3 As String
        Dim Ch_IDs() As Integer
        ReDim Ch_IDs(20)
        Dim ININame = GetSetting(MANUFACTURER, PNAME, "INI_Path", Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & ApplicationDataPath & "\stations") & "\" & Estacion & ".ini"
        ObtenerValoresHtmlINI = ""
        Dim A(0 To 20) As String
        Dim values(0 To 3) As Double
        Dim digital(0 To 7) As Double
        Dim counts(0 To 7) As Double
        Dim flows(0 To 7) As Double
        Dim Input_Level As Short
        Dim Nemo_ID As String = SearchNemos(Estacion)
        Dim Nombre_estacion_html As String = id_script(Estacion)
        If Nemos(Nemo_ID).MapView(0) >= 0 Then
            ' iter counts the channels actually shown. Negative entries among MapView(0) to
            ' MapView(19) are skipped, so the list can have gaps.
            Dim iter As Integer = 0
            For Start = 0 To 19
                If Nemos(Nemo_ID).MapView(Start) >= 0 Then
                    str3 = GetFromINI(Estacion, ChanelIdToIniKeyForLastVal(Nemos(Nemo_ID).MapView(Start)), ININame)
                    If str3 <> "" Then
                        ' Digital channels share one stored mask, and channel id minus 21 picks
                        ' the bit. Example: channel 23 with a stored value of 6 tests 6 And 4,
                        ' which is nonzero, so the channel shows as on.
                        If ChanelIdToIniKeyForLastVal(Nemos(Nemo_ID).MapView(Start)) = "LAST_DIG_IN_VAL" Then
                            Input_Level = CShort(Val(str3))
                            A(iter) = boolToOnOff(0 <> (Input_Level And (2 ^ (Nemos(Nemo_ID).MapView(Start) - 21))))
                        Else
                            A(iter) = CDbl(str3)
                        End If
                    Else
                        A(iter) = 0
                    End If
                    Ch_IDs(iter) = Nemos(Nemo_ID).MapView(Start)
                    iter = iter + 1
                End If
            Next

            ' Same column split as the "#08" frame: the first iter \ 2 channels on the left, the
            ' rest on the right.
            ObtenerValoresHtmlINI = "<table><tr><td><p align='left'><font face='Verdana'><font size='1'>"
            For Final = 0 To (iter \ 2) - 1
                ObtenerValoresHtmlINI = ObtenerValoresHtmlINI & ChanelIdToName(Estacion, Ch_IDs(Final)) & ": " & A(Final) & ChanelIdToUnit(Estacion, Ch_IDs(Final)) & "<br>"
            Next
            ObtenerValoresHtmlINI = ObtenerValoresHtmlINI & "</font></p></td><td width='15'>&nbsp;</td><td><p align='left'><font face='Verdana'><font size='1'>"
            For Final = (iter \ 2) To iter - 1
                ObtenerValoresHtmlINI = ObtenerValoresHtmlINI & ChanelIdToName(Estacion, Ch_IDs(Final)) & ": " & A(Final) & ChanelIdToUnit(Estacion, Ch_IDs(Final)) & "<br>"
            Next
            ObtenerValoresHtmlINI = ObtenerValoresHtmlINI _
                & "</font></p></td></tr></table>" _
                & "<p align='center'><font face='Verdana'><font size='1'><b><a href=javascript:window.external.Pedir_valores_nuevos('" & Nombre_estacion_html & "');><img border='0' src='maps/imagenes_puntos/reload.gif' width='14' height='16'>Actualizar valores</a></b></font></p>"
        Else

            ' Fixed layout. Counters come from LAST_CNT_VAL_0 to 7, the digital mask from
            ' LAST_DIG_IN_VAL, analog values from LAST_ANALOG_IN_VAL_0 to 3 and flows from
            ' LAST_FLOW_VAL_0 to 7. Each falls back to 0 when its key is empty, and the table
            ' mirrors the one built for SMS frames.
            For Start = 0 To 7
                str3 = GetFromINI(Estacion, "LAST_CNT_VAL_" & CStr(Start), ININame)
                If str3 <> "" Then
                    counts(Start) = CDbl(str3)
                Else
                    counts(Start) = 0
                End If
            Next
            str3 = GetFromINI(Estacion, "LAST_DIG_IN_VAL", ININame)
            If str3 <> "" Then
                Input_Level = CShort(Val(str3))
                digital(0) = CDbl(0 <> (Input_Level And 1))
                digital(1) = CDbl(0 <> (Input_Level And 2))
                digital(2) = CDbl(0 <> (Input_Level And 4))
                digital(3) = CDbl(0 <> (Input_Level And 8))
                digital(4) = CDbl(0 <> (Input_Level And 16))
                digital(5) = CDbl(0 <> (Input_Level And 32))
                digital(6) = CDbl(0 <> (Input_Level And 64))
                digital(7) = CDbl(0 <> (Input_Level And 128))
            Else
                For Start = 0 To 7
                    digital(Start) = 0
                Next
            End If
            For Start = 0 To 3
                str3 = GetFromINI(Estacion, "LAST_ANALOG_IN_VAL_" & CStr(Start), ININame)
                If str3 <> "" Then
                    values(Start) = CDbl(str3)
                Else
                    values(Start) = 0
                End If
            Next
            For Start = 0 To 7
                str3 = GetFromINI(Estacion, "LAST_FLOW_VAL_" & CStr(Start), ININame)
                If str3 <> "" Then
                    flows(Start) = CDbl(str3)
                Else
                    flows(Start) = 0
                End If
            Next

            ObtenerValoresHtmlINI = "<table><tr><td><p align='left'><font face='Verdana'><font size='1'>" _
                & ChanelIdToName(Estacion, 21) & ": " & boolToOnOff(digital(0)) & ChanelIdToUnit(Estacion, 21) & "<br>" _
                & ChanelIdToName(Estacion, 22) & ": " & boolToOnOff(digital(1)) & ChanelIdToUnit(Estacion, 22) & "<br>" _
                & ChanelIdToName(Estacion, 23) & ": " & boolToOnOff(digital(2)) & ChanelIdToUnit(Estacion, 23) & "<br>" _
                & ChanelIdToName(Estacion, 24) & ": " & boolToOnOff(digital(3)) & ChanelIdToUnit(Estacion, 24) & "<br>" _
                & ChanelIdToName(Estacion, 25) & ": " & boolToOnOff(digital(4)) & ChanelIdToUnit(Estacion, 25) & "<br>" _
                & ChanelIdToName(Estacion, 26) & ": " & boolToOnOff(digital(5)) & ChanelIdToUnit(Estacion, 26) & "<br>" _
                & ChanelIdToName(Estacion, 27) & ": " & boolToOnOff(digital(6)) & ChanelIdToUnit(Estacion, 27) & "<br>" _
                & ChanelIdToName(Estacion, 28) & ": " & boolToOnOff(digital(7)) & ChanelIdToUnit(Estacion, 28) & "<br>" _
                & ChanelIdToName(Estacion, 4) & ": " & counts(0) & ChanelIdToUnit(Estacion, 4) & "<br>" _
                & ChanelIdToName(Estacion, 5) & ": " & counts(1) & ChanelIdToUnit(Estacion, 5) & "<br>" _
                & ChanelIdToName(Estacion, 6) & ": " & counts(2) & ChanelIdToUnit(Estacion, 6) & "<br>" _
                & ChanelIdToName(Estacion, 7) & ": " & counts(3) & ChanelIdToUnit(Estacion, 7) & "<br>" _
                & ChanelIdToName(Estacion, 8) & ": " & counts(4) & ChanelIdToUnit(Estacion, 8) & "<br>" _
                & ChanelIdToName(Estacion, 9) & ": " & counts(5) & ChanelIdToUnit(Estacion, 9) & "<br>" _
                & ChanelIdToName(Estacion, 10) & ": " & counts(6) & ChanelIdToUnit(Estacion, 10) & "<br>" _
                & ChanelIdToName(Estacion, 11) & ": " & counts(7) & ChanelIdToUnit(Estacion, 11) & "</font></p></td>" _
                & "<td width='15'>&nbsp;</td>" _
                & "<td><p align='left'><font face='Verdana'><font size='1'>" _
                & ChanelIdToName(Estacion, 0) & ": " & values(0) & ChanelIdToUnit(Estacion, 0) & "<br>" _
                & ChanelIdToName(Estacion, 1) & ": " & values(1) & ChanelIdToUnit(Estacion, 1) & "<br>" _
                & ChanelIdToName(Estacion, 2) & ": " & values(2) & ChanelIdToUnit(Estacion, 2) & "<br>" _
                & ChanelIdToName(Estacion, 3) & ": " & values(3) & ChanelIdToUnit(Estacion, 3) & "<br><br><br><br><br>" _
                & ChanelIdToName(Estacion, 12) & ": " & flows(0) & ChanelIdToUnit(Estacion, 12) & "<br>" _
                & ChanelIdToName(Estacion, 13) & ": " & flows(1) & ChanelIdToUnit(Estacion, 13) & "<br>" _
                & ChanelIdToName(Estacion, 14) & ": " & flows(2) & ChanelIdToUnit(Estacion, 14) & "<br>" _
                & ChanelIdToName(Estacion, 15) & ": " & flows(3) & ChanelIdToUnit(Estacion, 15) & "<br>" _
                & ChanelIdToName(Estacion, 16) & ": " & flows(4) & ChanelIdToUnit(Estacion, 16) & "<br>" _
                & ChanelIdToName(Estacion, 17) & ": " & flows(5) & ChanelIdToUnit(Estacion, 17) & "<br>" _
                & ChanelIdToName(Estacion, 18) & ": " & flows(6) & ChanelIdToUnit(Estacion, 18) & "<br>" _
                & ChanelIdToName(Estacion, 19) & ": " & flows(7) & ChanelIdToUnit(Estacion, 19) & "</font></p></td></tr></table>" _
                & "<p align='center'><font face='Verdana'><font size='1'><b><a href=javascript:window.external.Pedir_valores_nuevos('" & Nombre_estacion_html & "');><img border='0' src='maps/imagenes_puntos/reload.gif' width='14' height='16'>Actualizar valores</a></b></font></p>"
        End If

    End Function

    ''' <summary>
    ''' Translates the window title, the hint label and the close button; the map page itself is not
    ''' built here.
    ''' </summary>
    Private Sub StationMaps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Lang.Translate("Mapa geográfico de estaciones")
        Label1.Text = Lang.Translate("Haga click en una marca para mostrar el estado de la estación.")
        Button1.Text = Lang.Translate("Cerrar")
        SeEstaRedimensionandoVentana = False
    End Sub
    ''' <summary>
    ''' Resize fires repeatedly while the user drags, so only the flag is set and the page rebuild
    ''' waits for ResizeEnd.
    ''' </summary>
    Private Sub StationMaps_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SeEstaRedimensionandoVentana = True
    End Sub

    ''' <summary>
    ''' ResizeEnd also follows a plain move; the flag makes the layout and page rebuild happen only
    ''' after an actual size change.
    ''' </summary>
    Private Sub StationMaps_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        If SeEstaRedimensionandoVentana Then
            redimensionar_formulario()
            SeEstaRedimensionandoVentana = False
        End If
    End Sub

    ''' <summary>
    ''' Maximizing or restoring does not raise ResizeEnd, so window-state changes are handled here.
    ''' Minimizing is ignored and leaves the remembered state as it was.
    ''' </summary>
    Private Sub StationMaps_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized And Me.WindowState <> estado_ventana Then
            estado_ventana = Me.WindowState
            redimensionar_formulario()
        End If
    End Sub
    ''' <summary>
    ''' Lays out the controls from the form size, then regenerates the page because the map div's
    ''' pixel size is written into it. Example: an 800 by 600 form puts the label top at 546, the
    ''' button at (652, 540) and the browser at 787 by 535.
    ''' </summary>
    Private Sub redimensionar_formulario()
        Label1.Top = Me.Size.Height - 54
        Button1.Location = New System.Drawing.Point(Me.Size.Width - 148, Me.Size.Height - 60)
        Navegador.Size = New System.Drawing.Size(Me.Size.Width - 13, Me.Size.Height - 65)
        mostrar_mapa()
    End Sub
End Class
