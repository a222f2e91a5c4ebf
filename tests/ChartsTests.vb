Imports System.IO
Imports Steema.TeeChart.Styles
Imports Xunit
Imports Zenrilin

' Job 13 (charts), through the Graficas window as a user drives it.
Public Class ChartsTests

    <Fact>
    Public Sub ShowDrawsEachAnalogChannelOfTheDayOnItsOwnAxis()
        Dim Carpeta As String = Path.Combine(Path.GetTempPath(), "zenrilin-charts-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        MANUFACTURER = "ZenrilinTests" : PNAME = "Charts" : BDPath = Carpeta : NEMOS_ALIAS = "ERA-240"
        For Each Clave In {"INI_Path", "BD_Path"} : SaveSetting(MANUFACTURER, PNAME, Clave, Carpeta) : Next
        File.WriteAllLines(Path.Combine(Carpeta, "Pozo.ini"), {"[Pozo]", "TYPE=ERA-240", "GROUP=Norte", "AI_NAME0=Nivel", "AI_UNIT0=m", "AI_NAME1=Presion", "AI_UNIT1=bar"})
        Call New Estaciones().LoadStations()
        Dim Db As New bd.BaseDatos
        abrir_historicos(Db, LecturaEscritura.Escritura)
        ' Nivel 1, 2, 4 and Presion 5, 3, 6 on the 4th; one sample of each on the 5th, outside the period.
        For Each Muestra In {(1, 0, 1.0), (2, 0, 2.0), (3, 0, 4.0), (1, 1, 5.0), (2, 1, 3.0), (3, 1, 6.0), (25, 0, 9.0), (25, 1, 9.0)}
            add_historico_bd(Db, "Pozo", #3/4/2026#.AddHours(Muestra.Item1), 0, Muestra.Item2, Muestra.Item3)
        Next
        cerrar_base_datos_historicos(Db)
        Try
            Using Ventana As New Graficas
                Ventana.Show()
                Pulsar(Ventana.Tree, "Norte\Pozo")
                Ventana.ComboDesde.SelectedIndex = 4
                Ventana.FromDate.Value = #3/4/2026# : Ventana.ToDate.Value = #3/4/2026#
                Ventana.ComboCanales.SelectedIndex = 1
                Ventana.MostrarBut.PerformClick()

                Dim Lineas = Ventana.TChart1.Series.OfType(Of FastLine)().ToList()
                Assert.Equal({"Nivel", "Presion"}, Lineas.Select(Function(s) s.Title))
                Assert.Equal({3, 3}, Lineas.Select(Function(s) s.YValues.Count))
                Assert.Equal({1.0, 4.0, 3.0, 6.0}, {Lineas(0).MinYValue, Lineas(0).MaxYValue, Lineas(1).MinYValue, Lineas(1).MaxYValue})
                Assert.Equal(#3/4/2026 1:00:00 AM#.ToOADate(), Lineas(0).MinXValue)
                Assert.Equal(Ventana.TChart1.Axes.Custom, Lineas.Select(Function(s) s.CustomVertAxis))
                Assert.Equal({"m", "bar"}, Lineas.Select(Function(s) s.CustomVertAxis.Title.Text))
                Assert.Equal({"1", "4"}, {Ventana._LabelVMin_0.Text, Ventana._LabelVMax_0.Text})
            End Using
        Finally
            Directory.Delete(Carpeta, True)
        End Try
    End Sub

End Class
