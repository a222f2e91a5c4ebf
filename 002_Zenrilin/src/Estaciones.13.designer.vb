Partial Class Estaciones
    Inherits System.Windows.Forms.Form

    Public WithEvents _LabelFL_15 As System.Windows.Forms.Label
    Public WithEvents _LabelUnit_FL8 As System.Windows.Forms.Label
    Public WithEvents _LabelUnit_FL9 As System.Windows.Forms.Label
    Friend WithEvents PanelDigital1 As System.Windows.Forms.Panel
    Friend WithEvents PanelDigital0 As System.Windows.Forms.Panel
    Friend WithEvents PanelAnalog1 As System.Windows.Forms.Panel
    Friend WithEvents PanelAnalog0 As System.Windows.Forms.Panel
    Friend WithEvents PanelSondas As System.Windows.Forms.Panel
    Public WithEvents CanalesSeleccionadosSMS As System.Windows.Forms.ListBox
    Public WithEvents AddChanelMapBut As System.Windows.Forms.Button
    Public WithEvents DelChanelMapBut As System.Windows.Forms.Button
    Friend WithEvents LabelSelMap As System.Windows.Forms.Label
    Public WithEvents RestaAddBut As System.Windows.Forms.Button
    Friend WithEvents GeneracionInformesSuma As System.Windows.Forms.GroupBox
    Friend WithEvents MinimosSuma As System.Windows.Forms.RadioButton
    Friend WithEvents SumaMinimos As System.Windows.Forms.RadioButton
    Public WithEvents _AUX_Name_0 As System.Windows.Forms.TextBox
    Public WithEvents _AUX_Name_1 As System.Windows.Forms.TextBox
    Public WithEvents _AUX_Name_2 As System.Windows.Forms.TextBox
    Public WithEvents _AUX_Name_3 As System.Windows.Forms.TextBox
    Public WithEvents _AUX_Unit_0 As System.Windows.Forms.TextBox
    Public WithEvents _AUX_Unit_1 As System.Windows.Forms.TextBox
    Public WithEvents _AUX_Unit_2 As System.Windows.Forms.TextBox
    Public WithEvents _AUX_Unit_3 As System.Windows.Forms.TextBox
    Public WithEvents _LabelAUX_0 As System.Windows.Forms.Label
    Public WithEvents _LabelAUX_1 As System.Windows.Forms.Label
    Public WithEvents _LabelAUX_2 As System.Windows.Forms.Label
    Public WithEvents _LabelAUX_3 As System.Windows.Forms.Label
    Public WithEvents _LabelUnit_AUX0 As System.Windows.Forms.Label
    Public WithEvents _LabelUnit_AUX1 As System.Windows.Forms.Label
    Public WithEvents _LabelUnit_AUX2 As System.Windows.Forms.Label
    Public WithEvents _LabelUnit_AUX3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents UpdateIO As System.Windows.Forms.CheckBox
    Friend WithEvents DownloadMinMax As System.Windows.Forms.CheckBox
    Friend WithEvents DownloadLog As System.Windows.Forms.CheckBox
End Class
