Imports System.Runtime.InteropServices
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart.Tools
Imports Steema.TeeChart

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Graficas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone. The components field stays Nothing if the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle and child controls even
            ' when disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private grafica_dibujada As Boolean = False 'Visible=true

    ''' <summary>
    ''' Starts as Normal so comparisons with the current window state have a defined value before
    ''' the first resize.
    ''' </summary>
    Private estado_ventana As FormWindowState = Windows.Forms.FormWindowState.Normal
    Public Estacion As String 'Estación de la grafica
    Private GrupoCanalesSeleccionados As Short 'Grupo seleccionado
    ''' <summary>
    ''' The list starts empty, so any index read from it depends on the left and right axes having
    ''' been added first.
    ''' </summary>
    Private escalas_grafica As New List(Of Axis) 'Matriz con todas las escalas de la gráfica(eje izquierdo en y entre 0 y 7, eje derecho de y entre 8 y 15)
    Private escala_aux As Axis 'Auxiliar para cambiar de escala (eje izquierdo y derecho)

    ''' <summary>
    ''' Stays Nothing until the array is sized, and reading it before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Private num_linea_actual_to_indices_fastlineseries_chart() As Integer 'Contiene el indice del fastlineseries de todas las series de la gráfica
    ''' <summary>
    ''' Stays Nothing until both dimensions are sized, the same as the index array above.
    ''' </summary>
    Private marcas_maximo_minimo(,) As Points 'Serie de las marcas de máximo y mínimo

    ''' <summary>
    ''' The field initializer runs before the constructor body, so this tool exists before
    ''' InitializeComponent creates TChart1. Because it is WithEvents, any methods with Handles
    ''' cursor_grafica are bound to this instance as soon as it is assigned.
    ''' </summary>
    Private WithEvents cursor_grafica As New CursorTool 'Cursor de la gráfica

    'Variables para guardar los puntos de los ejes en los diferentes zooms
    Private valores_y0_zoom As New List(Of Double)
    Private valores_y1_zoom As New List(Of Double)

    ''' <summary>
    ''' Holds 0 until the starting width is recorded, so any resize arithmetic against it must wait
    ''' until then.
    ''' </summary>
    Private ancho_inicial_formulario As Integer 'Ancho del formulario al inicio, para redimensionar el chart al agrandar o contraer la ventana

    Private archivo_csv_anterior As String = ""

    'Colores que se utilizarán. Los colores se irán cogiendo en el orden en el que se encuentran.
    Public colores() As System.Drawing.Color = {System.Drawing.Color.Black, System.Drawing.Color.LimeGreen, System.Drawing.Color.Red, _
        System.Drawing.Color.DarkOrange, System.Drawing.Color.DarkGreen, System.Drawing.Color.Blue, _
       System.Drawing.Color.MediumVioletRed, System.Drawing.Color.Gray, System.Drawing.Color.LightCoral, _
       System.Drawing.Color.Sienna, System.Drawing.Color.Olive, System.Drawing.Color.SpringGreen, _
       System.Drawing.Color.RoyalBlue, System.Drawing.Color.GreenYellow, System.Drawing.Color.DarkSlateGray, _
       System.Drawing.Color.White}

    ''' <summary>
    ''' Only holds a meaningful position after a mouse button has been pressed. Before that it is 0.
    ''' </summary>
    Private MouseYDown As Integer 'Para redimensionar los ejes

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent assigns it, so no code
    ''' may touch the controls before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
