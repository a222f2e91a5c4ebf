' Declares the controls and shared state of a Windows Forms synoptic screen, and imports
' System.IO.Pipes for its named-pipe client field. The display controls come in indexed families,
' with the index written into each field name: LED picture boxes, digit labels paired with unit
' and name labels, analog checkboxes and numbered digit labels. Per-channel state lives in
' parallel arrays of names, units and values that share one channel index. The pipe constants put
' together the full pipe path that a NamedPipeClientStream can connect to. Two public fields hold
' the station name and a flag saying whether its configuration has been read.
Imports System.IO.Pipes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Sinoptico
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms Timer raises its Tick event on the UI thread, so Tick handlers can update
    ''' the labels and picture boxes below without marshalling across threads.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' A single label for the station name; the public Estacion field holds the name as text.
    ''' </summary>
    Friend WithEvents nombre_estacion As System.Windows.Forms.Label
    ''' <summary>
    ''' The F LED family has sixteen picture boxes, _Led_F_0 to _Led_F_15, with the index taken from
    ''' the name suffix. Indexes 8 to 15 are declared before 0 to 7, so declaration order does not
    ''' follow the index order.
    ''' </summary>
    Friend WithEvents _Led_F_8 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_9 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_10 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_11 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_12 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_13 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_14 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_15 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_0 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_1 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_2 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_3 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_4 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_5 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_6 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_F_7 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' An unindexed picture box, outside the LED families.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The FL digit labels, indexes 0 to 7, pair by index with the _Label_FL_Unit labels 0 to 7.
    ''' For example, _Digit_FL_3 pairs with _Label_FL_Unit_3.
    ''' </summary>
    Friend WithEvents _Digit_FL_7 As System.Windows.Forms.Label
    Friend WithEvents _Digit_FL_6 As System.Windows.Forms.Label
    Friend WithEvents _Digit_FL_5 As System.Windows.Forms.Label
    Friend WithEvents _Digit_FL_4 As System.Windows.Forms.Label
    Friend WithEvents _Digit_FL_3 As System.Windows.Forms.Label
    Friend WithEvents _Digit_FL_2 As System.Windows.Forms.Label
    Friend WithEvents _Digit_FL_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The CNT digit labels cover indexes 0 to 7, the same range as the FL digits, but have no unit
    ''' labels of their own.
    ''' </summary>
    Friend WithEvents _Digit_CNT_7 As System.Windows.Forms.Label
    Friend WithEvents _Digit_CNT_6 As System.Windows.Forms.Label
    Friend WithEvents _Digit_CNT_5 As System.Windows.Forms.Label
    Friend WithEvents _Digit_CNT_4 As System.Windows.Forms.Label
    Friend WithEvents _Digit_CNT_3 As System.Windows.Forms.Label
    Friend WithEvents _Digit_CNT_2 As System.Windows.Forms.Label
    Friend WithEvents _Digit_CNT_1 As System.Windows.Forms.Label
    Friend WithEvents _Digit_FL_0 As System.Windows.Forms.Label
    Friend WithEvents _Digit_CNT_0 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_0 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_1 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_2 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_3 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_4 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_5 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_6 As System.Windows.Forms.Label
    Friend WithEvents _Label_FL_Unit_7 As System.Windows.Forms.Label
    ''' <summary>
    ''' A group box, presumably holding the D LEDs and the _Label1 captions that follow; the layout
    ''' that parents them is not in this file.
    ''' </summary>
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Eight D LEDs, indexes 0 to 7, which line up by index with the eight _Label1 labels declared
    ''' next.
    ''' </summary>
    Friend WithEvents _Led_D_0 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_D_1 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_D_2 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_D_3 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_D_4 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_D_5 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_D_6 As System.Windows.Forms.PictureBox
    Friend WithEvents _Led_D_7 As System.Windows.Forms.PictureBox
    Friend WithEvents _Label1_0 As System.Windows.Forms.Label
    Friend WithEvents _Label1_1 As System.Windows.Forms.Label
    Friend WithEvents _Label1_2 As System.Windows.Forms.Label
    Friend WithEvents _Label1_3 As System.Windows.Forms.Label
    Friend WithEvents _Label1_4 As System.Windows.Forms.Label
    Friend WithEvents _Label1_5 As System.Windows.Forms.Label
    Friend WithEvents _Label1_6 As System.Windows.Forms.Label
    Friend WithEvents _Label1_7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A second group box, declared before the AUX and AN families.
    ''' </summary>
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The AUX family has four slots, 0 to 3, each made of a name label, a unit label and a digit
    ''' label. Slot 2, for example, is _Label_AUX_Name_2, _Label_AUX_Unit_2 and _Digit_AUX_2.
    ''' </summary>
    Friend WithEvents _Label_AUX_Name_3 As System.Windows.Forms.Label
    Friend WithEvents _Label_AUX_Name_2 As System.Windows.Forms.Label
    Friend WithEvents _Label_AUX_Name_1 As System.Windows.Forms.Label
    Friend WithEvents _Label_AUX_Name_0 As System.Windows.Forms.Label
    Friend WithEvents _Label_AUX_Unit_3 As System.Windows.Forms.Label
    Friend WithEvents _Label_AUX_Unit_2 As System.Windows.Forms.Label
    Friend WithEvents _Label_AUX_Unit_1 As System.Windows.Forms.Label
    Friend WithEvents _Label_AUX_Unit_0 As System.Windows.Forms.Label
    Friend WithEvents _Digit_AUX_3 As System.Windows.Forms.Label
    Friend WithEvents _Digit_AUX_2 As System.Windows.Forms.Label
    Friend WithEvents _Digit_AUX_1 As System.Windows.Forms.Label
    Friend WithEvents _Digit_AUX_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Four analog checkboxes, 0 to 3, match the four AN slots by index. Each AN slot is a digit,
    ''' name and unit label, so CheckVerAnalog1 goes with _Digit_AN_1, _Label_AN_Name_1 and
    ''' _Label_AN_Unit_1.
    ''' </summary>
    Friend WithEvents CheckVerAnalog3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckVerAnalog2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckVerAnalog1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckVerAnalog0 As System.Windows.Forms.CheckBox
    Friend WithEvents _Digit_AN_3 As System.Windows.Forms.Label
    Friend WithEvents _Digit_AN_2 As System.Windows.Forms.Label
    Friend WithEvents _Digit_AN_0 As System.Windows.Forms.Label
    Friend WithEvents _Digit_AN_1 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Name_0 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Name_1 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Name_2 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Name_3 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Unit_0 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Unit_1 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Unit_2 As System.Windows.Forms.Label
    Friend WithEvents _Label_AN_Unit_3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A tab page followed by the Frame5 group box.
    ''' </summary>
    Friend WithEvents _SSTab_TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The MB digit labels use indexes 31 down to 15 and then 6 down to 0, which makes twenty-four
    ''' labels. Only the suffix links a label to its MB index.
    ''' </summary>
    Friend WithEvents _Digit_MB_31 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_30 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_29 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_28 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_27 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_26 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_25 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_24 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_23 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_22 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_21 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_20 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_19 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_18 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_17 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_16 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_15 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_6 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_5 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_4 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_3 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_2 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_1 As System.Windows.Forms.Label
    Friend WithEvents _Digit_MB_0 As System.Windows.Forms.Label

    ' Constantes utilizadas para la comunicacion entre procesos con el pipe NamedPipe
    Friend Const NOMBRE_SERVIDOR As String = "."
    ''' <summary>
    ''' The pipe name that goes after the \pipe\ segment of the full path. A client looking for a
    ''' server pipe uses this name.
    ''' </summary>
    Friend Const NOMBRE_PIPE As String = "ZenrilinSinopticosPipe"
    ''' <summary>
    ''' Built at compile time as "\\" &amp; "." &amp; "\pipe\" &amp; NOMBRE_PIPE. This gives the
    ''' Windows form \\.\pipe\&lt;name&gt;, where "." stands for the local machine. Changing
    ''' NOMBRE_SERVIDOR or NOMBRE_PIPE changes this path as well, because all three are constants.
    ''' </summary>
    Friend Const NOMBRE_PIPE_COMPLETO As String = "\\" & NOMBRE_SERVIDOR & "\pipe\" & NOMBRE_PIPE
    ''' <summary>
    ''' An Integer constant equal to 1024, meant as the size of the input buffer for pipe reads.
    ''' </summary>
    Friend Const TAM_BUFFER_ENTRADA As Integer = 1024

    'Cliente del pipe
    Private pipeCliente As NamedPipeClientStream

    ' Nombres con los nombres de los canales
    Public nombres_canales(112) As String
    ''' <summary>
    ''' Like nombres_canales and valores_canales, this array holds one entry per channel id, from
    ''' 0 to 112 (the last id, PROBE7).
    ''' </summary>
    Private unidades_canales(112) As String

    ' Valores de los canales
    Private valores_canales(112) As Double

    ' Nombre de la estacion en la cual tenemos el sinóptico
    Public Estacion As String

    ' Si se ha leido la configuracion de la estacion del fichero de configuracion
    Public configuracion_estacion_leida As Boolean
End Class
