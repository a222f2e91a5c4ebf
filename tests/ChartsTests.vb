Imports System.IO
Imports Steema.TeeChart.Styles
Imports Xunit
Imports Zenrilin

' Job 13 (charts), through the Graficas window as a user drives it.
Public Class ChartsTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets a folder with a fresh GUID in its name, and xUnit builds a new instance
    ''' for every test, so each test starts on an empty folder that Dispose removes.
    ''' </summary>
    ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "zenrilin-charts-" & Guid.NewGuid().ToString("N"))

    ' Pozo: Nivel 1, 2, 4 and Presion 5, 3, 6 on the 4th; one sample of each on the 5th, outside the period.
    ' Balsa: Temp 10 and 20 on the 4th.
    Public Sub New()
        Directory.CreateDirectory(Carpeta)
        ' MANUFACTURER and PNAME choose where SaveSetting stores values, and a PNAME of its own
        ' keeps these settings apart from the other test classes.
        MANUFACTURER = "ZenrilinTests" : PNAME = "Charts" : BDPath = Carpeta : NEMOS_ALIAS = "ERA-240"
        ' INI_Path and BD_Path both point at the same folder, so the station INIs and the history
        ' database are read from one place.
        For Each Clave In {"INI_Path", "BD_Path"} : SaveSetting(MANUFACTURER, PNAME, Clave, Carpeta) : Next
        ' Pozo has two analog channels with units m and bar and one flow name. Balsa has one
        ' analog channel with no unit and one digital name, which the second test expects as "21 -
        ' Bomba".
        File.WriteAllLines(Path.Combine(Carpeta, "Pozo.ini"), {"[Pozo]", "TYPE=ERA-240", "GROUP=Norte", "DEF_VIEW0=0", "AI_NAME0=Nivel", "AI_UNIT0=m", "AI_NAME1=Presion", "AI_UNIT1=bar", "FL_NAME0=Entrada"})
        File.WriteAllLines(Path.Combine(Carpeta, "Balsa.ini"), {"[Balsa]", "TYPE=ERA-240", "GROUP=Sur", "AI_NAME0=Temp", "DI_NAME0=Bomba"})
        ' Runs after both INIs exist and before any window is opened, so the station tree is built
        ' from them.
        Call New Estaciones().LoadStations()
        Dim Db As New bd.BaseDatos
        abrir_historicos(Db, LecturaEscritura.Escritura)
        ' Each tuple is (hours after midnight, channel, value). Hour 25 lands on the next day, so
        ' each channel has three samples in the period shown: Nivel 1, 2, 4 and Presion 5, 3, 6.
        For Each Muestra In {(1, 0, 1.0), (2, 0, 2.0), (3, 0, 4.0), (1, 1, 5.0), (2, 1, 3.0), (3, 1, 6.0), (25, 0, 9.0), (25, 1, 9.0)}
            add_historico_bd(Db, "Pozo", #3/4/2026#.AddHours(Muestra.Item1), 0, Muestra.Item2, Muestra.Item3)
        Next
        ' Temp's maximum of 20 becomes 40 once the second test sets every scale to 2.
        add_historico_bd(Db, "Balsa", #3/4/2026 1:00:00 AM#, 0, 0, 10.0) : add_historico_bd(Db, "Balsa", #3/4/2026 2:00:00 AM#, 0, 0, 20.0)
        cerrar_base_datos_historicos(Db)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Recursive, so the INIs, the database, the CSV and the exported images go with the
        ' folder.
        Directory.Delete(Carpeta, True)
    End Sub

    Private Shared Function Lineas(ByVal Ventana As Graficas) As List(Of FastLine)
        ' Only FastLine series are kept, in the chart's own order, which the assertions rely on.
        Return Ventana.TChart1.Series.OfType(Of FastLine)().ToList()
    End Function

    <Fact>
    Public Sub ShowDrawsEachAnalogChannelOfTheDayOnItsOwnAxis()
        Using Ventana As New Graficas
            Ventana.Show()
            Pulsar(Ventana.Tree, "Norte\Pozo")
            Periodo(Ventana, #3/4/2026#)
            Ventana.ComboCanales.SelectedIndex = 1
            Ventana.MostrarBut.PerformClick()

            Dim Lineas = ChartsTests.Lineas(Ventana)
            Assert.Equal({"Nivel", "Presion"}, Lineas.Select(Function(s) s.Title))
            ' Three each, not four, because the hour-25 samples fall outside the chosen day.
            Assert.Equal({3, 3}, Lineas.Select(Function(s) s.YValues.Count))
            Assert.Equal({1.0, 4.0, 3.0, 6.0}, {Lineas(0).MinYValue, Lineas(0).MaxYValue, Lineas(1).MinYValue, Lineas(1).MaxYValue})
            ' X values are OLE Automation dates, so the 1:00 sample is the smallest X.
            Assert.Equal(#3/4/2026 1:00:00 AM#.ToOADate(), Lineas(0).MinXValue)
            ' Each line has its own custom vertical axis, in the same order as the chart's Custom
            ' axes collection.
            Assert.Equal(Ventana.TChart1.Axes.Custom, Lineas.Select(Function(s) s.CustomVertAxis))
            Assert.Equal({"m", "bar"}, Lineas.Select(Function(s) s.CustomVertAxis.Title.Text))
            Assert.Equal({"1", "4"}, {Ventana._LabelVMin_0.Text, Ventana._LabelVMax_0.Text})
        End Using
    End Sub

    <Fact>
    Public Sub AChannelOfAnotherStationIsAddedAndEachRowKeepsItsScale()
        ' The dialog, on the scales tab, adds its rows to the default Graficas window; Mostrar is on the first tab.
        Dim Ventana As Graficas = F.Graficas
        ' F.Graficas is the shared default instance, so it is closed at the end rather than
        ' disposed.
        Ventana.Show()
        Pulsar(Ventana.Tree, "Norte\Pozo")
        Periodo(Ventana, #3/4/2026#)
        Ventana.MostrarBut.PerformClick()
        Ventana.TabCanales.SelectedTab = Ventana.TabPage2
        Ventana.Button2.PerformClick()
        With F.Anadir_canal_ajeno
            .ListEstaciones.SelectedItem = "Balsa"
            Assert.Contains("21 - Bomba", .ListCanales.Items.Cast(Of String))
            .ListCanales.SelectedItem = "0 - Temp"
            .Button1.PerformClick()
        End With
        ' Scale 2 in every row gives Nivel 4 × 2 = 8 and Temp 20 × 2 = 40, as checked two lines
        ' below.
        For Each Fila As DataGridViewRow In Ventana.DataGridEscalas.Rows : Fila.Cells("Escala").Value = "2" : Next
        Ventana.TabCanales.SelectedTab = Ventana.TabPage1
        Ventana.MostrarBut.PerformClick()
        Assert.Equal({"Nivel", "Temp(Balsa)"}, Lineas(Ventana).Select(Function(s) s.Title))
        Assert.Equal({8.0, 40.0}, Lineas(Ventana).Select(Function(s) s.MaxYValue))
        ' A period without records is drawn empty.
        Periodo(Ventana, #1/1/2020#)
        Ventana.MostrarBut.PerformClick()
        Assert.All(Lineas(Ventana), Sub(s) Assert.Equal(0, s.YValues.Count))
        ' An offset typed for Pozo is kept when another station is shown.
        Ventana.DataGridEscalas.Rows(0).Cells("Offset").Value = "1"
        Pulsar(Ventana.Tree, "Sur\Balsa")
        Ventana.MostrarBut.PerformClick()
        Ventana.Close()
        Assert.Contains("AI_GRAPH0_OFFSET=1", File.ReadAllLines(Path.Combine(Carpeta, "Pozo.ini")))
    End Sub

    <Fact>
    Public Sub AnImportedCsvIsDrawnWithItsOwnGroupAndExportedAtTwiceTheChartSize()
        Dim Csv = Path.Combine(Carpeta, "Pozo.csv")
        ' Entrada matches Pozo's FL_NAME0. Values use a decimal comma, so "2,5" must read as 2.5.
        File.WriteAllLines(Csv, {"""Pozo"";3", """Fecha/Hora"";""Motivo"";""Entrada"";""FLOW1"";""FLOW2"";""FLOW3"";""FLOW4"";""FLOW5"";""FLOW6"";""FLOW7""",
            """04/03/2026 01:00:00"";""Tiempo"";""1,5"";""0"";""0"";""0"";""0"";""0"";""0"";""0""", """04/03/2026 02:00:00"";""Tiempo"";""2,5"";""0"";""0"";""0"";""0"";""0"";""0"";""0"""})
        Using Ventana As New Graficas
            Ventana.Show()
            Elegir(Ventana.CommonDialogOpen, Csv, AddressOf Ventana.ImporBut.PerformClick)
            Assert.Equal(2.5, Lineas(Ventana).Single(Function(s) s.Title = "Entrada").MaxYValue)
            For Each Nombre In {"1.jpg", "2.jpg"}
                Elegir(Ventana.CommonDialogSave, Path.Combine(Carpeta, Nombre), AddressOf Ventana.ExportBut.PerformClick)
            Next
            ' Only the second export is opened, and the file is disposed before the folder is
            ' deleted.
            Using Imagen = Drawing.Image.FromFile(Path.Combine(Carpeta, "2.jpg"))
                Assert.Equal({Ventana.TChart1.Width * 2, Ventana.TChart1.Height * 2}, {Imagen.Width, Imagen.Height})
            End Using
        End Using
    End Sub

End Class
