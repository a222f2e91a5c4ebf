Imports Xunit
Imports Zenrilin

' Job 1 (start), 2 (settings, language) and 3 (password), through the program's own code.
Public Class StartTests

    <Fact>
    Public Sub TranslateFollowsTheChosenLanguageOnEveryThread()
        Dim Idioma As New Lang
        Try
            Idioma.LangSel = 2
            Assert.Equal("English", Idioma.GetLangName(Idioma.LangSel - 1))
            Assert.Equal("", Idioma.GetLangName(10))
            Assert.Equal("Stations", Idioma.Translate("Estaciones"))
            Assert.Equal("texto que no está en la tabla", Idioma.Translate("texto que no está en la tabla"))
            ' A background worker asks its own default instance.
            Dim DesdeOtroHilo As String = Nothing
            Dim Hilo As New Threading.Thread(Sub() DesdeOtroHilo = New Lang().Translate("Estaciones"))
            Hilo.Start()
            Hilo.Join()
            Assert.Equal("Stations", DesdeOtroHilo)
            Idioma.LangSel = 1
            Assert.Equal("Estaciones", Idioma.Translate("Estaciones"))
        Finally
            Idioma.LangSel = 1
        End Try
    End Sub

    <Fact>
    Public Sub DatabasesAreCreatedInTheDataFolderAndOpenedAgain()
        Dim Carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "zenrilin-bd-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Carpeta)
        MANUFACTURER = "ZenrilinTests" : PNAME = "Start"
        SaveSetting(MANUFACTURER, PNAME, "BD_Path", Carpeta)
        BDPath = Carpeta
        crear_bd_historicos()
        crear_bd_sms()
        Assert.True(IO.File.Exists(IO.Path.Combine(Carpeta, "historicos.db3")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Carpeta, "sms.db3")))

        Dim Db As New bd.BaseDatos
        Assert.True(abrir_historicos(Db, LecturaEscritura.Escritura))
        add_historico_bd(Db, "Depósito", New Date(2026, 3, 4, 5, 6, 7), 0, 1, 12.5)
        cerrar_base_datos_historicos(Db)
        Db = New bd.BaseDatos
        Assert.True(abrir_historicos(Db, LecturaEscritura.Lectura, "Depósito"))
        Assert.Equal(12.5, CDbl(obtener_dato_BD(Db, "Dato")))
        Assert.Equal(New Date(2026, 3, 4, 5, 6, 7), obtener_dato_BD(Db, "Fecha"))
        cerrar_base_datos_historicos(Db)

        ' An alarm list closed before its last row keeps no later alarm out.
        For Each Dato In {"#FF1", "#FF2", "#FF3"}
            If Dato = "#FF3" Then Db = New bd.BaseDatos : Assert.True(abrir_sms(Db, LecturaEscritura.Lectura, "Depósito")) : cerrar_base_datos_sms(Db)
            Db = New bd.BaseDatos
            Assert.True(abrir_sms(Db, LecturaEscritura.Escritura))
            add_sms_bd(Db, 0, "Depósito", "600111222", New Date(2026, 3, 4), 2, 0, Dato)
            cerrar_base_datos_sms(Db)
        Next
        Dim Alarmas As New List(Of String)
        Db = New bd.BaseDatos
        If abrir_sms(Db, LecturaEscritura.Lectura, "Depósito") Then
            Do : Alarmas.Add(obtener_dato_BD(Db, "Dato")) : Loop While fila_siguiente_sms(Db)
        End If
        cerrar_base_datos_sms(Db)
        Assert.Equal({"#FF1", "#FF2", "#FF3"}, Alarmas)

        ' A file that is not a database gives no rows and no transaction, with the error logged.
        For Each Fichero In {"historicos.db3", "sms.db3"}
            IO.File.WriteAllText(IO.Path.Combine(Carpeta, Fichero), New String("x"c, 1024))
        Next
        Assert.False(abrir_historicos(New bd.BaseDatos, LecturaEscritura.Lectura, "Depósito"))
        Assert.False(abrir_sms(New bd.BaseDatos, LecturaEscritura.Escritura))
    End Sub

    <Fact>
    Public Sub TheExpiryPurgeRemovesOnlyRecordsOlderThanTheMonthsSet()
        BDPath = IO.Path.Combine(IO.Path.GetTempPath(), "zenrilin-bd-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(BDPath)
        MANUFACTURER = "ZenrilinTests" : PNAME = "Expiry"
        SaveSetting(MANUFACTURER, PNAME, "BD_Path", BDPath)
        Dim Db As New bd.BaseDatos
        abrir_historicos(Db, LecturaEscritura.Escritura)
        add_historico_bd(Db, "Pozo", Today.AddMonths(-4), 0, 0, 1)
        add_historico_bd(Db, "Pozo", Today.AddMonths(-2), 0, 0, 2)
        cerrar_base_datos_historicos(Db)
        BorrarRegistrosBDCaducados(ModoBorradoRegistrosCaducados.Historicos, 3)
        Db = New bd.BaseDatos
        Assert.True(abrir_historicos(Db, LecturaEscritura.Lectura, "Pozo"))
        Assert.Equal(2.0, CDbl(obtener_dato_BD(Db, "Dato")))
        Assert.False(fila_siguiente_historicos(Db))
        cerrar_base_datos_historicos(Db)
    End Sub

    <Fact>
    Public Sub APasswordIsSetOnlyWithTheOldOneAndThenAskedFor()
        MANUFACTURER = "ZenrilinTests" : PNAME = "Password"
        SaveSetting(MANUFACTURER, PNAME, "Pass", "")
        PICON = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "phone14.ico")
        Using Nueva As New NewPass
            Nueva.Show()
            Nueva.TextNueva.Text = "clave" : Nueva.TextRepetir.Text = "clave"
            Nueva.OKBut.PerformClick()
        End Using
        ' The settings keep no readable password.
        Assert.DoesNotContain("clave", GetSetting(MANUFACTURER, PNAME, "Pass", ""))
        Assert.NotEqual("", GetSetting(MANUFACTURER, PNAME, "Pass", ""))
        Using Pregunta As New PassIntro
            Pregunta.Show()
            Pregunta.TextPass.Text = "clave"
            Pregunta.OKBut.PerformClick()
            Assert.True(Pregunta.CheckPass())
        End Using
        Using Pregunta As New PassIntro
            Pregunta.Show()
            Pregunta.TextPass.Text = "Clave"
            Pregunta.OKBut.PerformClick()
            Responder(DialogResult.OK, Sub() Assert.False(Pregunta.CheckPass()))
        End Using
    End Sub

    <Fact>
    Public Sub SettingsAreSavedOnOkAndANewLanguageRetranslatesTheMainWindow()
        MANUFACTURER = "ZenrilinTests" : PNAME = "Settings"
        For Each Clave In {"GsmEnabled", "SMSEnabled", "GsmDebug", "TCPIPEn"} : SaveSetting(MANUFACTURER, PNAME, Clave, "0") : Next
        SaveSetting(MANUFACTURER, PNAME, "HistorEn", "1")
        SaveSetting(MANUFACTURER, PNAME, "Localhost", "127.0.0.1")
        ' A new folder, with one station, for the databases and the stations.
        Dim Nueva = IO.Path.Combine(IO.Path.GetTempPath(), "zenrilin-settings-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Nueva)
        IO.File.WriteAllLines(IO.Path.Combine(Nueva, "Balsa.ini"), {"[Balsa]", "TYPE=ERA-240"})
        Try
            Using Config As New Configuracion
                Config.Show()
                Assert.True(Config.CheckHistoricos.Checked)
                ' Remote communication's port and speed can be chosen only while it is ticked.
                Assert.Equal({False, False}, {Config.PuertoRemota.Enabled, Config.VelocidadRemota.Enabled})
                Config.RemoteComEnabled.CheckState = CheckState.Checked
                Assert.Equal({True, True}, {Config.PuertoRemota.Enabled, Config.VelocidadRemota.Enabled})
                Config.RemoteComEnabled.CheckState = CheckState.Unchecked
                Config.CMSText.Text = "34600000000" : Config.Puerto.Text = "5001" : Config.CheckHistoricos.Checked = False
                Config.BDPathText.Text = Nueva : Config.INIConfigPathText.Text = Nueva
                Config.ComboLang.SelectedIndex = 1
                Config.OKBut.PerformClick()
            End Using
            ' The stations and databases of the new folders are used at once.
            Assert.True(SearchNemos("Balsa") >= 0)
            Dim Db As New bd.BaseDatos
            Assert.True(abrir_sms(Db, LecturaEscritura.Escritura))
            cerrar_base_datos_sms(Db)
            Assert.True(IO.File.Exists(IO.Path.Combine(Nueva, "sms.db3")))
            Assert.Equal("34600000000", GetSetting(MANUFACTURER, PNAME, "CMS"))
            Assert.Equal("5001", GetSetting(MANUFACTURER, PNAME, "TCPIPPort"))
            Assert.Equal("0", GetSetting(MANUFACTURER, PNAME, "HistorEn"))
            Assert.Equal("2", GetSetting(MANUFACTURER, PNAME, "Idioma"))
            Assert.Equal("Settings", Zenrilin.My.MyProject.Forms.General.Toolbar.Items(6).Text)
        Finally
            Zenrilin.My.MyProject.Forms.Lang.LangSel = 1
            ' The main window's timers would go on ticking in later tests.
            SinVentanaPrincipal()
        End Try
    End Sub

End Class
