Partial Class Graficas
    Inherits System.Windows.Forms.Form

    Public WithEvents ToTime As System.Windows.Forms.DateTimePicker
    Public WithEvents FromTime As System.Windows.Forms.DateTimePicker
    Public WithEvents ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents FromDate As System.Windows.Forms.DateTimePicker
    Public WithEvents ComboDesde As System.Windows.Forms.ComboBox
    Public WithEvents ComboCanales As System.Windows.Forms.ComboBox
    Public WithEvents MostrarBut As System.Windows.Forms.Button
    Public WithEvents LabelDesde As System.Windows.Forms.Label
    Public WithEvents LabelDesdePeriodo As System.Windows.Forms.Label
    Public WithEvents Label_a As System.Windows.Forms.Label
    Public WithEvents LabelCanales As System.Windows.Forms.Label
    Public WithEvents ExportBut As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents FechaCursor As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckMaxMin0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMaxMin1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMaxMin7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMaxMin6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMaxMin5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMaxMin4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMaxMin3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMaxMin2 As System.Windows.Forms.CheckBox
    Public WithEvents CommonDialogSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TChart1 As Steema.TeeChart.TChart
    Friend WithEvents Can As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Eje_izq As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Eje_der As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidades As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Umbral_bajo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Umbral_alto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Escala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Offset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_canal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre_estacion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
