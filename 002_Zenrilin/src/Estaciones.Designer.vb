Partial Class Estaciones
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
        'Se puede modificar usando el Diseñador de Windows Forms.  
        'No lo modifique con el editor de código.
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Estaciones))
        Me.CommonDialogOpen = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.EditBut = New System.Windows.Forms.Button
        Me.ExitBut = New System.Windows.Forms.Button
        Me.DelBut = New System.Windows.Forms.Button
        Me.ImportBut = New System.Windows.Forms.Button
        Me.AddBut = New System.Windows.Forms.Button
        Me.Tree = New System.Windows.Forms.TreeView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me._SSTab_TabPage3 = New System.Windows.Forms.TabPage
        Me.GeneracionInformesSuma = New System.Windows.Forms.GroupBox
        Me.MinimosSuma = New System.Windows.Forms.RadioButton
        Me.SumaMinimos = New System.Windows.Forms.RadioButton
        Me.RestaAddBut = New System.Windows.Forms.Button
        Me.LabelSumaEstaciones = New System.Windows.Forms.Label
        Me.LabelSumaCanales = New System.Windows.Forms.Label
        Me.LabelSumaSuma = New System.Windows.Forms.Label
        Me.LabelSumaName = New System.Windows.Forms.Label
        Me.LabelSumaGrupo = New System.Windows.Forms.Label
        Me.ListEstacionesSuma = New System.Windows.Forms.ListBox
        Me.ListCanalesSuma = New System.Windows.Forms.ListBox
        Me.ListSuma = New System.Windows.Forms.ListBox
        Me.SumaAddBut = New System.Windows.Forms.Button
        Me.SumaNombre = New System.Windows.Forms.TextBox
        Me.SumaGrupo = New System.Windows.Forms.TextBox
        Me.SumaDelBut = New System.Windows.Forms.Button
        Me._SSTab_TabPage2 = New System.Windows.Forms.TabPage
        Me.LabelSelMap = New System.Windows.Forms.Label
        Me.AddChanelMapBut = New System.Windows.Forms.Button
        Me.DelChanelMapBut = New System.Windows.Forms.Button
        Me.CanalesSeleccionadosSMS = New System.Windows.Forms.ListBox
        Me.LabelDisponibles = New System.Windows.Forms.Label
        Me.LabelSeleccionados = New System.Windows.Forms.Label
        Me.LabelSelTitle = New System.Windows.Forms.Label
        Me.CanalesDisponiblesVista = New System.Windows.Forms.ListBox
        Me.CanalesSeleccionadosVista = New System.Windows.Forms.ListBox
        Me.AddChanelViewBut = New System.Windows.Forms.Button
        Me.DelChanelViewBut = New System.Windows.Forms.Button
        Me._SSTab_TabPage1 = New System.Windows.Forms.TabPage
        Me._MB_Unit_31 = New System.Windows.Forms.TextBox
        Me._MB_Unit_30 = New System.Windows.Forms.TextBox
        Me._MB_Unit_29 = New System.Windows.Forms.TextBox
        Me._MB_Unit_28 = New System.Windows.Forms.TextBox
        Me._MB_Unit_27 = New System.Windows.Forms.TextBox
        Me._MB_Unit_26 = New System.Windows.Forms.TextBox
        Me._MB_Unit_25 = New System.Windows.Forms.TextBox
        Me._MB_Unit_24 = New System.Windows.Forms.TextBox
        Me._MB_Name_31 = New System.Windows.Forms.TextBox
        Me._MB_Name_30 = New System.Windows.Forms.TextBox
        Me._MB_Name_29 = New System.Windows.Forms.TextBox
        Me._MB_Name_28 = New System.Windows.Forms.TextBox
        Me._MB_Name_27 = New System.Windows.Forms.TextBox
        Me._MB_Name_26 = New System.Windows.Forms.TextBox
        Me._MB_Name_25 = New System.Windows.Forms.TextBox
        Me._MB_Name_24 = New System.Windows.Forms.TextBox
        Me._MB_Unit_23 = New System.Windows.Forms.TextBox
        Me._MB_Unit_22 = New System.Windows.Forms.TextBox
        Me._MB_Unit_21 = New System.Windows.Forms.TextBox
        Me._MB_Unit_20 = New System.Windows.Forms.TextBox
        Me._MB_Unit_19 = New System.Windows.Forms.TextBox
        Me._MB_Unit_18 = New System.Windows.Forms.TextBox
        Me._MB_Unit_17 = New System.Windows.Forms.TextBox
        Me._MB_Unit_16 = New System.Windows.Forms.TextBox
        Me._MB_Name_23 = New System.Windows.Forms.TextBox
        Me._MB_Name_22 = New System.Windows.Forms.TextBox
        Me._MB_Name_21 = New System.Windows.Forms.TextBox
        Me._MB_Name_20 = New System.Windows.Forms.TextBox
        Me._MB_Name_19 = New System.Windows.Forms.TextBox
        Me._MB_Name_18 = New System.Windows.Forms.TextBox
        Me._MB_Name_17 = New System.Windows.Forms.TextBox
        Me._MB_Name_16 = New System.Windows.Forms.TextBox
        Me._MB_Unit_15 = New System.Windows.Forms.TextBox
        Me._MB_Unit_14 = New System.Windows.Forms.TextBox
        Me._MB_Unit_13 = New System.Windows.Forms.TextBox
        Me._MB_Unit_12 = New System.Windows.Forms.TextBox
        Me._MB_Unit_11 = New System.Windows.Forms.TextBox
        Me._MB_Unit_10 = New System.Windows.Forms.TextBox
        Me._MB_Unit_9 = New System.Windows.Forms.TextBox
        Me._MB_Unit_8 = New System.Windows.Forms.TextBox
        Me._MB_Name_15 = New System.Windows.Forms.TextBox
        Me._MB_Name_14 = New System.Windows.Forms.TextBox
        Me._MB_Name_13 = New System.Windows.Forms.TextBox
        Me._MB_Name_12 = New System.Windows.Forms.TextBox
        Me._MB_Name_11 = New System.Windows.Forms.TextBox
        Me._MB_Name_10 = New System.Windows.Forms.TextBox
        Me._MB_Name_9 = New System.Windows.Forms.TextBox
        Me._MB_Name_8 = New System.Windows.Forms.TextBox
        Me._MB_Unit_7 = New System.Windows.Forms.TextBox
        Me._MB_Unit_6 = New System.Windows.Forms.TextBox
        Me._MB_Unit_5 = New System.Windows.Forms.TextBox
        Me._MB_Unit_4 = New System.Windows.Forms.TextBox
        Me._MB_Unit_3 = New System.Windows.Forms.TextBox
        Me._MB_Unit_2 = New System.Windows.Forms.TextBox
        Me._MB_Unit_1 = New System.Windows.Forms.TextBox
        Me._MB_Unit_0 = New System.Windows.Forms.TextBox
        Me._MB_Name_7 = New System.Windows.Forms.TextBox
        Me._MB_Name_6 = New System.Windows.Forms.TextBox
        Me._MB_Name_5 = New System.Windows.Forms.TextBox
        Me._MB_Name_4 = New System.Windows.Forms.TextBox
        Me._MB_Name_3 = New System.Windows.Forms.TextBox
        Me._MB_Name_2 = New System.Windows.Forms.TextBox
        Me._MB_Name_1 = New System.Windows.Forms.TextBox
        Me._MB_Name_0 = New System.Windows.Forms.TextBox
        Me._LabelMBUnit_31 = New System.Windows.Forms.Label
        Me._LabelMBUnit_30 = New System.Windows.Forms.Label
        Me._LabelMBUnit_29 = New System.Windows.Forms.Label
        Me._LabelMBUnit_28 = New System.Windows.Forms.Label
        Me._LabelMBUnit_27 = New System.Windows.Forms.Label
        Me._LabelMBUnit_26 = New System.Windows.Forms.Label
        Me._LabelMB_24 = New System.Windows.Forms.Label
        Me._LabelMB_25 = New System.Windows.Forms.Label
        Me._LabelMB_26 = New System.Windows.Forms.Label
        Me._LabelMB_27 = New System.Windows.Forms.Label
        Me._LabelMB_28 = New System.Windows.Forms.Label
        Me._LabelMB_29 = New System.Windows.Forms.Label
        Me._LabelMB_30 = New System.Windows.Forms.Label
        Me._LabelMB_31 = New System.Windows.Forms.Label
        Me._LabelMBUnit_24 = New System.Windows.Forms.Label
        Me._LabelMBUnit_25 = New System.Windows.Forms.Label
        Me._LabelMBUnit_23 = New System.Windows.Forms.Label
        Me._LabelMBUnit_22 = New System.Windows.Forms.Label
        Me._LabelMBUnit_21 = New System.Windows.Forms.Label
        Me._LabelMBUnit_20 = New System.Windows.Forms.Label
        Me._LabelMBUnit_19 = New System.Windows.Forms.Label
        Me._LabelMBUnit_18 = New System.Windows.Forms.Label
        Me._LabelMB_16 = New System.Windows.Forms.Label
        Me._LabelMB_17 = New System.Windows.Forms.Label
        Me._LabelMB_18 = New System.Windows.Forms.Label
        Me._LabelMB_19 = New System.Windows.Forms.Label
        Me._LabelMB_20 = New System.Windows.Forms.Label
        Me._LabelMB_21 = New System.Windows.Forms.Label
        Me._LabelMB_22 = New System.Windows.Forms.Label
        Me._LabelMB_23 = New System.Windows.Forms.Label
        Me._LabelMBUnit_16 = New System.Windows.Forms.Label
        Me._LabelMBUnit_17 = New System.Windows.Forms.Label
        Me._LabelMBUnit_15 = New System.Windows.Forms.Label
        Me._LabelMBUnit_14 = New System.Windows.Forms.Label
        Me._LabelMBUnit_13 = New System.Windows.Forms.Label
        Me._LabelMBUnit_12 = New System.Windows.Forms.Label
        Me._LabelMBUnit_11 = New System.Windows.Forms.Label
        Me._LabelMBUnit_10 = New System.Windows.Forms.Label
        Me._LabelMB_8 = New System.Windows.Forms.Label
        Me._LabelMB_9 = New System.Windows.Forms.Label
        Me._LabelMB_10 = New System.Windows.Forms.Label
        Me._LabelMB_11 = New System.Windows.Forms.Label
        Me._LabelMB_12 = New System.Windows.Forms.Label
        Me._LabelMB_13 = New System.Windows.Forms.Label
        Me._LabelMB_14 = New System.Windows.Forms.Label
        Me._LabelMB_15 = New System.Windows.Forms.Label
        Me._LabelMBUnit_8 = New System.Windows.Forms.Label
        Me._LabelMBUnit_9 = New System.Windows.Forms.Label
        Me._LabelMBUnit_7 = New System.Windows.Forms.Label
        Me._LabelMBUnit_6 = New System.Windows.Forms.Label
        Me._LabelMBUnit_5 = New System.Windows.Forms.Label
        Me._LabelMBUnit_4 = New System.Windows.Forms.Label
        Me._LabelMBUnit_3 = New System.Windows.Forms.Label
        Me._LabelMBUnit_2 = New System.Windows.Forms.Label
        Me._LabelMB_0 = New System.Windows.Forms.Label
        Me._LabelMB_1 = New System.Windows.Forms.Label
        Me._LabelMB_2 = New System.Windows.Forms.Label
        Me._LabelMB_3 = New System.Windows.Forms.Label
        Me._LabelMB_4 = New System.Windows.Forms.Label
        Me._LabelMB_5 = New System.Windows.Forms.Label
        Me._LabelMB_6 = New System.Windows.Forms.Label
        Me._LabelMB_7 = New System.Windows.Forms.Label
        Me._LabelMBUnit_0 = New System.Windows.Forms.Label
        Me._LabelMBUnit_1 = New System.Windows.Forms.Label
        Me.LabelModelo = New System.Windows.Forms.Label
        Me.ComboModelo = New System.Windows.Forms.ComboBox
        Me.SSTab = New System.Windows.Forms.TabControl
        Me._SSTab_TabPage0 = New System.Windows.Forms.TabPage
        Me.Nemos_Container = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.UpdateIO = New System.Windows.Forms.CheckBox
        Me.DownloadMinMax = New System.Windows.Forms.CheckBox
        Me.DownloadLog = New System.Windows.Forms.CheckBox
        Me.Nombre = New System.Windows.Forms.TextBox
        Me.FrameDescargas = New System.Windows.Forms.GroupBox
        Me.LabelMiercoles = New System.Windows.Forms.Label
        Me.LabelDomingo = New System.Windows.Forms.Label
        Me.LabelSabado = New System.Windows.Forms.Label
        Me.LabelViernes = New System.Windows.Forms.Label
        Me.LabelJueves = New System.Windows.Forms.Label
        Me.LabelMartes = New System.Windows.Forms.Label
        Me.LabelLunes = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboSemanas = New System.Windows.Forms.ComboBox
        Me.DTPicker = New System.Windows.Forms.DateTimePicker
        Me.CheckLun = New System.Windows.Forms.CheckBox
        Me.CheckMar = New System.Windows.Forms.CheckBox
        Me.CheckMie = New System.Windows.Forms.CheckBox
        Me.CheckJue = New System.Windows.Forms.CheckBox
        Me.CheckVie = New System.Windows.Forms.CheckBox
        Me.CheckSab = New System.Windows.Forms.CheckBox
        Me.CheckDom = New System.Windows.Forms.CheckBox
        Me.LabelHora = New System.Windows.Forms.Label
        Me.LabelName = New System.Windows.Forms.Label
        Me.RP_Auto = New System.Windows.Forms.CheckBox
        Me.configure_geo_position = New System.Windows.Forms.Button
        Me.Pass = New System.Windows.Forms.TextBox
        Me.LabelPass = New System.Windows.Forms.Label
        Me.Grupo = New System.Windows.Forms.TextBox
        Me.LabelGrupo = New System.Windows.Forms.Label
        Me.Phone = New System.Windows.Forms.TextBox
        Me.LabelPhone = New System.Windows.Forms.Label
        Me._SSTab_TabPage5 = New System.Windows.Forms.TabPage
        Me.PanelDigital1 = New System.Windows.Forms.Panel
        Me._ED_Name_8 = New System.Windows.Forms.TextBox
        Me._ED_Name_9 = New System.Windows.Forms.TextBox
        Me._ED_Name_10 = New System.Windows.Forms.TextBox
        Me._ED_Name_11 = New System.Windows.Forms.TextBox
        Me._ED_Name_12 = New System.Windows.Forms.TextBox
        Me._ED_Name_13 = New System.Windows.Forms.TextBox
        Me._ED_Name_14 = New System.Windows.Forms.TextBox
        Me._ED_Name_15 = New System.Windows.Forms.TextBox
        Me._LabelED_15 = New System.Windows.Forms.Label
        Me._LabelED_14 = New System.Windows.Forms.Label
        Me._LabelED_13 = New System.Windows.Forms.Label
        Me._LabelED_12 = New System.Windows.Forms.Label
        Me._LabelED_11 = New System.Windows.Forms.Label
        Me._LabelED_10 = New System.Windows.Forms.Label
        Me._LabelED_9 = New System.Windows.Forms.Label
        Me._LabelED_8 = New System.Windows.Forms.Label
        Me.PanelDigital0 = New System.Windows.Forms.Panel
        Me._ED_Name_0 = New System.Windows.Forms.TextBox
        Me._ED_Name_1 = New System.Windows.Forms.TextBox
        Me._ED_Name_2 = New System.Windows.Forms.TextBox
        Me._ED_Name_3 = New System.Windows.Forms.TextBox
        Me._ED_Name_4 = New System.Windows.Forms.TextBox
        Me._ED_Name_5 = New System.Windows.Forms.TextBox
        Me._ED_Name_6 = New System.Windows.Forms.TextBox
        Me._ED_Name_7 = New System.Windows.Forms.TextBox
        Me._LabelED_7 = New System.Windows.Forms.Label
        Me._LabelED_6 = New System.Windows.Forms.Label
        Me._LabelED_5 = New System.Windows.Forms.Label
        Me._LabelED_4 = New System.Windows.Forms.Label
        Me._LabelED_3 = New System.Windows.Forms.Label
        Me._LabelED_2 = New System.Windows.Forms.Label
        Me._LabelED_1 = New System.Windows.Forms.Label
        Me._LabelED_0 = New System.Windows.Forms.Label
        Me.PanelCaudales1 = New System.Windows.Forms.Panel
        Me._FL_Name_8 = New System.Windows.Forms.TextBox
        Me._FL_Name_9 = New System.Windows.Forms.TextBox
        Me._FL_Name_10 = New System.Windows.Forms.TextBox
        Me._FL_Name_11 = New System.Windows.Forms.TextBox
        Me._FL_Name_12 = New System.Windows.Forms.TextBox
        Me._FL_Name_13 = New System.Windows.Forms.TextBox
        Me._FL_Name_14 = New System.Windows.Forms.TextBox
        Me._FL_Name_15 = New System.Windows.Forms.TextBox
        Me._FL_Unit_8 = New System.Windows.Forms.TextBox
        Me._FL_Unit_15 = New System.Windows.Forms.TextBox
        Me._FL_Unit_9 = New System.Windows.Forms.TextBox
        Me._FL_Unit_14 = New System.Windows.Forms.TextBox
        Me._FL_Unit_10 = New System.Windows.Forms.TextBox
        Me._FL_Unit_13 = New System.Windows.Forms.TextBox
        Me._FL_Unit_11 = New System.Windows.Forms.TextBox
        Me._FL_Unit_12 = New System.Windows.Forms.TextBox
        Me._LabelFL_8 = New System.Windows.Forms.Label
        Me._LabelUnit_FL15 = New System.Windows.Forms.Label
        Me._LabelUnit_FL14 = New System.Windows.Forms.Label
        Me._LabelUnit_FL13 = New System.Windows.Forms.Label
        Me._LabelUnit_FL12 = New System.Windows.Forms.Label
        Me._LabelUnit_FL11 = New System.Windows.Forms.Label
        Me._LabelUnit_FL10 = New System.Windows.Forms.Label
        Me._LabelFL_9 = New System.Windows.Forms.Label
        Me._LabelFL_10 = New System.Windows.Forms.Label
        Me._LabelFL_11 = New System.Windows.Forms.Label
        Me._LabelFL_12 = New System.Windows.Forms.Label
        Me._LabelFL_13 = New System.Windows.Forms.Label
        Me._LabelFL_14 = New System.Windows.Forms.Label
        Me._LabelFL_15 = New System.Windows.Forms.Label
        Me._LabelUnit_FL8 = New System.Windows.Forms.Label
        Me._LabelUnit_FL9 = New System.Windows.Forms.Label
        Me.PanelCaudales0 = New System.Windows.Forms.Panel
        Me._FL_Name_0 = New System.Windows.Forms.TextBox
        Me._FL_Name_1 = New System.Windows.Forms.TextBox
        Me._FL_Name_2 = New System.Windows.Forms.TextBox
        Me._FL_Name_3 = New System.Windows.Forms.TextBox
        Me._FL_Name_4 = New System.Windows.Forms.TextBox
        Me._FL_Name_5 = New System.Windows.Forms.TextBox
        Me._FL_Name_6 = New System.Windows.Forms.TextBox
        Me._FL_Name_7 = New System.Windows.Forms.TextBox
        Me._FL_Unit_0 = New System.Windows.Forms.TextBox
        Me._FL_Unit_7 = New System.Windows.Forms.TextBox
        Me._FL_Unit_1 = New System.Windows.Forms.TextBox
        Me._FL_Unit_6 = New System.Windows.Forms.TextBox
        Me._FL_Unit_2 = New System.Windows.Forms.TextBox
        Me._FL_Unit_5 = New System.Windows.Forms.TextBox
        Me._FL_Unit_3 = New System.Windows.Forms.TextBox
        Me._FL_Unit_4 = New System.Windows.Forms.TextBox
        Me._LabelFL_0 = New System.Windows.Forms.Label
        Me._LabelUnit_FL7 = New System.Windows.Forms.Label
        Me._LabelUnit_FL6 = New System.Windows.Forms.Label
        Me._LabelUnit_FL5 = New System.Windows.Forms.Label
        Me._LabelUnit_FL4 = New System.Windows.Forms.Label
        Me._LabelUnit_FL3 = New System.Windows.Forms.Label
        Me._LabelUnit_FL2 = New System.Windows.Forms.Label
        Me._LabelFL_1 = New System.Windows.Forms.Label
        Me._LabelFL_2 = New System.Windows.Forms.Label
        Me._LabelFL_3 = New System.Windows.Forms.Label
        Me._LabelFL_4 = New System.Windows.Forms.Label
        Me._LabelFL_5 = New System.Windows.Forms.Label
        Me._LabelFL_6 = New System.Windows.Forms.Label
        Me._LabelFL_7 = New System.Windows.Forms.Label
        Me._LabelUnit_FL0 = New System.Windows.Forms.Label
        Me._LabelUnit_FL1 = New System.Windows.Forms.Label
        Me._SSTab_TabPage6 = New System.Windows.Forms.TabPage
        Me._AUX_Name_0 = New System.Windows.Forms.TextBox
        Me._AUX_Name_1 = New System.Windows.Forms.TextBox
        Me._AUX_Name_2 = New System.Windows.Forms.TextBox
        Me._AUX_Name_3 = New System.Windows.Forms.TextBox
        Me._AUX_Unit_0 = New System.Windows.Forms.TextBox
        Me._AUX_Unit_1 = New System.Windows.Forms.TextBox
        Me._AUX_Unit_2 = New System.Windows.Forms.TextBox
        Me._AUX_Unit_3 = New System.Windows.Forms.TextBox
        Me._LabelAUX_0 = New System.Windows.Forms.Label
        Me._LabelAUX_1 = New System.Windows.Forms.Label
        Me._LabelAUX_2 = New System.Windows.Forms.Label
        Me._LabelAUX_3 = New System.Windows.Forms.Label
        Me._LabelUnit_AUX0 = New System.Windows.Forms.Label
        Me._LabelUnit_AUX1 = New System.Windows.Forms.Label
        Me._LabelUnit_AUX2 = New System.Windows.Forms.Label
        Me._LabelUnit_AUX3 = New System.Windows.Forms.Label
        Me.PanelSondas = New System.Windows.Forms.Panel
        Me._SND_Name_0 = New System.Windows.Forms.TextBox
        Me._SND_Name_1 = New System.Windows.Forms.TextBox
        Me._SND_Name_2 = New System.Windows.Forms.TextBox
        Me._SND_Name_3 = New System.Windows.Forms.TextBox
        Me._SND_Unit_0 = New System.Windows.Forms.TextBox
        Me._SND_Unit_1 = New System.Windows.Forms.TextBox
        Me._SND_Unit_2 = New System.Windows.Forms.TextBox
        Me._SND_Unit_3 = New System.Windows.Forms.TextBox
        Me.LabelSND0 = New System.Windows.Forms.Label
        Me.LabelSND1 = New System.Windows.Forms.Label
        Me.LabelSND2 = New System.Windows.Forms.Label
        Me.LabelSND3 = New System.Windows.Forms.Label
        Me._LabelUnit_SND0 = New System.Windows.Forms.Label
        Me._LabelUnit_SND1 = New System.Windows.Forms.Label
        Me._LabelUnit_SND2 = New System.Windows.Forms.Label
        Me._LabelUnit_SND3 = New System.Windows.Forms.Label
        Me.PanelAnalog1 = New System.Windows.Forms.Panel
        Me._EA_Name_4 = New System.Windows.Forms.TextBox
        Me._EA_Name_5 = New System.Windows.Forms.TextBox
        Me._EA_Name_6 = New System.Windows.Forms.TextBox
        Me._EA_Name_7 = New System.Windows.Forms.TextBox
        Me._EA_Unit_4 = New System.Windows.Forms.TextBox
        Me._EA_Unit_5 = New System.Windows.Forms.TextBox
        Me._EA_Unit_6 = New System.Windows.Forms.TextBox
        Me._EA_Unit_7 = New System.Windows.Forms.TextBox
        Me._LabelEA_4 = New System.Windows.Forms.Label
        Me._LabelEA_5 = New System.Windows.Forms.Label
        Me._LabelEA_6 = New System.Windows.Forms.Label
        Me._LabelEA_7 = New System.Windows.Forms.Label
        Me._LabelUnit_EA4 = New System.Windows.Forms.Label
        Me._LabelUnit_EA5 = New System.Windows.Forms.Label
        Me._LabelUnit_EA6 = New System.Windows.Forms.Label
        Me._LabelUnit_EA7 = New System.Windows.Forms.Label
        Me.PanelAnalog0 = New System.Windows.Forms.Panel
        Me._EA_Name_0 = New System.Windows.Forms.TextBox
        Me._EA_Name_1 = New System.Windows.Forms.TextBox
        Me._EA_Name_2 = New System.Windows.Forms.TextBox
        Me._EA_Name_3 = New System.Windows.Forms.TextBox
        Me._EA_Unit_0 = New System.Windows.Forms.TextBox
        Me._EA_Unit_1 = New System.Windows.Forms.TextBox
        Me._EA_Unit_2 = New System.Windows.Forms.TextBox
        Me._EA_Unit_3 = New System.Windows.Forms.TextBox
        Me._LabelEA_0 = New System.Windows.Forms.Label
        Me._LabelEA_1 = New System.Windows.Forms.Label
        Me._LabelEA_2 = New System.Windows.Forms.Label
        Me._LabelEA_3 = New System.Windows.Forms.Label
        Me._LabelUnit_EA0 = New System.Windows.Forms.Label
        Me._LabelUnit_EA1 = New System.Windows.Forms.Label
        Me._LabelUnit_EA2 = New System.Windows.Forms.Label
        Me._LabelUnit_EA3 = New System.Windows.Forms.Label
        Me.PanelMatematicos = New System.Windows.Forms.Panel
        Me._MATH_Name_0 = New System.Windows.Forms.TextBox
        Me._MATH_Name_1 = New System.Windows.Forms.TextBox
        Me._MATH_Name_2 = New System.Windows.Forms.TextBox
        Me._MATH_Name_3 = New System.Windows.Forms.TextBox
        Me._MATH_Unit_0 = New System.Windows.Forms.TextBox
        Me._MATH_Unit_1 = New System.Windows.Forms.TextBox
        Me._MATH_Unit_2 = New System.Windows.Forms.TextBox
        Me._MATH_Unit_3 = New System.Windows.Forms.TextBox
        Me._LabelMath_0 = New System.Windows.Forms.Label
        Me._LabelMath_1 = New System.Windows.Forms.Label
        Me._LabelMath_2 = New System.Windows.Forms.Label
        Me._LabelMath_3 = New System.Windows.Forms.Label
        Me._LabelUnit_Math0 = New System.Windows.Forms.Label
        Me._LabelUnit_Math1 = New System.Windows.Forms.Label
        Me._LabelUnit_Math2 = New System.Windows.Forms.Label
        Me._LabelUnit_Math3 = New System.Windows.Forms.Label
        Me._SSTab_TabPage3.SuspendLayout()
        Me.GeneracionInformesSuma.SuspendLayout()
        Me._SSTab_TabPage2.SuspendLayout()
        Me._SSTab_TabPage1.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me._SSTab_TabPage0.SuspendLayout()
        Me.Nemos_Container.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrameDescargas.SuspendLayout()
        Me._SSTab_TabPage5.SuspendLayout()
        Me.PanelDigital1.SuspendLayout()
        Me.PanelDigital0.SuspendLayout()
        Me.PanelCaudales1.SuspendLayout()
        Me.PanelCaudales0.SuspendLayout()
        Me._SSTab_TabPage6.SuspendLayout()
        Me.PanelSondas.SuspendLayout()
        Me.PanelAnalog1.SuspendLayout()
        Me.PanelAnalog0.SuspendLayout()
        Me.PanelMatematicos.SuspendLayout()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Image = CType(resources.GetObject("SaveBut.Image"), System.Drawing.Image)
        Me.SaveBut.Location = New System.Drawing.Point(520, 430)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(98, 40)
        Me.SaveBut.TabIndex = 370
        Me.SaveBut.Text = "Guardar"
        Me.SaveBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'EditBut
        '
        Me.EditBut.BackColor = System.Drawing.SystemColors.Control
        Me.EditBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EditBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EditBut.Image = CType(resources.GetObject("EditBut.Image"), System.Drawing.Image)
        Me.EditBut.Location = New System.Drawing.Point(440, 430)
        Me.EditBut.Name = "EditBut"
        Me.EditBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EditBut.Size = New System.Drawing.Size(81, 40)
        Me.EditBut.TabIndex = 360
        Me.EditBut.Text = "Editar"
        Me.EditBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Image = CType(resources.GetObject("ExitBut.Image"), System.Drawing.Image)
        Me.ExitBut.Location = New System.Drawing.Point(624, 430)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(81, 40)
        Me.ExitBut.TabIndex = 380
        Me.ExitBut.Text = "Salir"
        Me.ExitBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'DelBut
        '
        Me.DelBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelBut.Image = CType(resources.GetObject("DelBut.Image"), System.Drawing.Image)
        Me.DelBut.Location = New System.Drawing.Point(351, 430)
        Me.DelBut.Name = "DelBut"
        Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelBut.Size = New System.Drawing.Size(90, 40)
        Me.DelBut.TabIndex = 350
        Me.DelBut.Text = "Borrar"
        Me.DelBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DelBut.UseVisualStyleBackColor = False
        '
        'ImportBut
        '
        Me.ImportBut.BackColor = System.Drawing.SystemColors.Control
        Me.ImportBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImportBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImportBut.Image = CType(resources.GetObject("ImportBut.Image"), System.Drawing.Image)
        Me.ImportBut.Location = New System.Drawing.Point(254, 430)
        Me.ImportBut.Name = "ImportBut"
        Me.ImportBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ImportBut.Size = New System.Drawing.Size(98, 40)
        Me.ImportBut.TabIndex = 340
        Me.ImportBut.Text = "Importar"
        Me.ImportBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ImportBut.UseVisualStyleBackColor = False
        '
        'AddBut
        '
        Me.AddBut.BackColor = System.Drawing.SystemColors.Control
        Me.AddBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddBut.Image = CType(resources.GetObject("AddBut.Image"), System.Drawing.Image)
        Me.AddBut.Location = New System.Drawing.Point(166, 430)
        Me.AddBut.Name = "AddBut"
        Me.AddBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AddBut.Size = New System.Drawing.Size(89, 40)
        Me.AddBut.TabIndex = 330
        Me.AddBut.Text = "Nueva"
        Me.AddBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddBut.UseVisualStyleBackColor = False
        '
        'Tree
        '
        Me.Tree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree.HideSelection = False
        Me.Tree.Location = New System.Drawing.Point(0, 31)
        Me.Tree.Name = "Tree"
        Me.Tree.ShowRootLines = False
        Me.Tree.Size = New System.Drawing.Size(153, 442)
        Me.Tree.TabIndex = 240
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 232
        Me.Label2.Text = "Estaciones:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(164, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 233
        Me.Label3.Text = "Canales:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(308, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 234
        Me.Label4.Text = "Suma:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 238
        Me.Label5.Text = "Nombre:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(18, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 239
        Me.Label6.Text = "Grupo:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListBox1.Location = New System.Drawing.Point(12, 118)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListBox1.Size = New System.Drawing.Size(137, 186)
        Me.ListBox1.TabIndex = 229
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListBox2.Location = New System.Drawing.Point(164, 118)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListBox2.Size = New System.Drawing.Size(129, 186)
        Me.ListBox2.TabIndex = 230
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListBox3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListBox3.Location = New System.Drawing.Point(308, 118)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListBox3.Size = New System.Drawing.Size(193, 225)
        Me.ListBox3.TabIndex = 231
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(12, 310)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(281, 20)
        Me.Button1.TabIndex = 235
        Me.Button1.Text = "Añadir ----->"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(68, 14)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(105, 21)
        Me.TextBox1.TabIndex = 236
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(68, 41)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(105, 21)
        Me.TextBox2.TabIndex = 237
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(308, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(193, 57)
        Me.Button2.TabIndex = 240
        Me.Button2.Text = "Eliminar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        '_SSTab_TabPage3
        '
        Me._SSTab_TabPage3.Controls.Add(Me.GeneracionInformesSuma)
        Me._SSTab_TabPage3.Controls.Add(Me.RestaAddBut)
        Me._SSTab_TabPage3.Controls.Add(Me.LabelSumaEstaciones)
        Me._SSTab_TabPage3.Controls.Add(Me.LabelSumaCanales)
        Me._SSTab_TabPage3.Controls.Add(Me.LabelSumaSuma)
        Me._SSTab_TabPage3.Controls.Add(Me.LabelSumaName)
        Me._SSTab_TabPage3.Controls.Add(Me.LabelSumaGrupo)
        Me._SSTab_TabPage3.Controls.Add(Me.ListEstacionesSuma)
        Me._SSTab_TabPage3.Controls.Add(Me.ListCanalesSuma)
        Me._SSTab_TabPage3.Controls.Add(Me.ListSuma)
        Me._SSTab_TabPage3.Controls.Add(Me.SumaAddBut)
        Me._SSTab_TabPage3.Controls.Add(Me.SumaNombre)
        Me._SSTab_TabPage3.Controls.Add(Me.SumaGrupo)
        Me._SSTab_TabPage3.Controls.Add(Me.SumaDelBut)
        Me._SSTab_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_TabPage3.Name = "_SSTab_TabPage3"
        Me._SSTab_TabPage3.Size = New System.Drawing.Size(547, 400)
        Me._SSTab_TabPage3.TabIndex = 3
        Me._SSTab_TabPage3.Text = "Sumas"
        Me._SSTab_TabPage3.UseVisualStyleBackColor = True
        '
        'GeneracionInformesSuma
        '
        Me.GeneracionInformesSuma.Controls.Add(Me.MinimosSuma)
        Me.GeneracionInformesSuma.Controls.Add(Me.SumaMinimos)
        Me.GeneracionInformesSuma.Location = New System.Drawing.Point(190, 21)
        Me.GeneracionInformesSuma.Name = "GeneracionInformesSuma"
        Me.GeneracionInformesSuma.Size = New System.Drawing.Size(313, 56)
        Me.GeneracionInformesSuma.TabIndex = 242
        Me.GeneracionInformesSuma.TabStop = False
        Me.GeneracionInformesSuma.Text = "Generación de Informes"
        '
        'MinimosSuma
        '
        Me.MinimosSuma.AutoSize = True
        Me.MinimosSuma.Location = New System.Drawing.Point(153, 28)
        Me.MinimosSuma.Name = "MinimosSuma"
        Me.MinimosSuma.Size = New System.Drawing.Size(140, 17)
        Me.MinimosSuma.TabIndex = 1
        Me.MinimosSuma.Text = "Mínimos de la Suma"
        Me.MinimosSuma.UseVisualStyleBackColor = True
        '
        'SumaMinimos
        '
        Me.SumaMinimos.AutoSize = True
        Me.SumaMinimos.Checked = True
        Me.SumaMinimos.Location = New System.Drawing.Point(21, 28)
        Me.SumaMinimos.Name = "SumaMinimos"
        Me.SumaMinimos.Size = New System.Drawing.Size(126, 17)
        Me.SumaMinimos.TabIndex = 0
        Me.SumaMinimos.TabStop = True
        Me.SumaMinimos.Text = "Suma de Mínimos"
        Me.SumaMinimos.UseVisualStyleBackColor = True
        '
        'RestaAddBut
        '
        Me.RestaAddBut.BackColor = System.Drawing.SystemColors.Control
        Me.RestaAddBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.RestaAddBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestaAddBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RestaAddBut.Location = New System.Drawing.Point(12, 332)
        Me.RestaAddBut.Name = "RestaAddBut"
        Me.RestaAddBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RestaAddBut.Size = New System.Drawing.Size(281, 20)
        Me.RestaAddBut.TabIndex = 241
        Me.RestaAddBut.Text = "Añadir como resta ----->"
        Me.RestaAddBut.UseVisualStyleBackColor = False
        '
        'LabelSumaEstaciones
        '
        Me.LabelSumaEstaciones.AutoSize = True
        Me.LabelSumaEstaciones.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSumaEstaciones.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSumaEstaciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSumaEstaciones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSumaEstaciones.Location = New System.Drawing.Point(12, 102)
        Me.LabelSumaEstaciones.Name = "LabelSumaEstaciones"
        Me.LabelSumaEstaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSumaEstaciones.Size = New System.Drawing.Size(72, 13)
        Me.LabelSumaEstaciones.TabIndex = 232
        Me.LabelSumaEstaciones.Text = "Estaciones:"
        '
        'LabelSumaCanales
        '
        Me.LabelSumaCanales.AutoSize = True
        Me.LabelSumaCanales.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSumaCanales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSumaCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSumaCanales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSumaCanales.Location = New System.Drawing.Point(164, 102)
        Me.LabelSumaCanales.Name = "LabelSumaCanales"
        Me.LabelSumaCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSumaCanales.Size = New System.Drawing.Size(58, 13)
        Me.LabelSumaCanales.TabIndex = 233
        Me.LabelSumaCanales.Text = "Canales:"
        '
        'LabelSumaSuma
        '
        Me.LabelSumaSuma.AutoSize = True
        Me.LabelSumaSuma.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSumaSuma.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSumaSuma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSumaSuma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSumaSuma.Location = New System.Drawing.Point(324, 102)
        Me.LabelSumaSuma.Name = "LabelSumaSuma"
        Me.LabelSumaSuma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSumaSuma.Size = New System.Drawing.Size(45, 13)
        Me.LabelSumaSuma.TabIndex = 234
        Me.LabelSumaSuma.Text = "Suma:"
        '
        'LabelSumaName
        '
        Me.LabelSumaName.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSumaName.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSumaName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSumaName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSumaName.Location = New System.Drawing.Point(5, 33)
        Me.LabelSumaName.Name = "LabelSumaName"
        Me.LabelSumaName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSumaName.Size = New System.Drawing.Size(62, 13)
        Me.LabelSumaName.TabIndex = 238
        Me.LabelSumaName.Text = "Nombre:"
        Me.LabelSumaName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelSumaGrupo
        '
        Me.LabelSumaGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSumaGrupo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSumaGrupo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSumaGrupo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSumaGrupo.Location = New System.Drawing.Point(5, 60)
        Me.LabelSumaGrupo.Name = "LabelSumaGrupo"
        Me.LabelSumaGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSumaGrupo.Size = New System.Drawing.Size(62, 13)
        Me.LabelSumaGrupo.TabIndex = 239
        Me.LabelSumaGrupo.Text = "Grupo:"
        Me.LabelSumaGrupo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ListEstacionesSuma
        '
        Me.ListEstacionesSuma.BackColor = System.Drawing.SystemColors.Window
        Me.ListEstacionesSuma.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListEstacionesSuma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListEstacionesSuma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListEstacionesSuma.Location = New System.Drawing.Point(12, 118)
        Me.ListEstacionesSuma.Name = "ListEstacionesSuma"
        Me.ListEstacionesSuma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListEstacionesSuma.Size = New System.Drawing.Size(137, 186)
        Me.ListEstacionesSuma.TabIndex = 229
        '
        'ListCanalesSuma
        '
        Me.ListCanalesSuma.BackColor = System.Drawing.SystemColors.Window
        Me.ListCanalesSuma.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListCanalesSuma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCanalesSuma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListCanalesSuma.Location = New System.Drawing.Point(164, 118)
        Me.ListCanalesSuma.Name = "ListCanalesSuma"
        Me.ListCanalesSuma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListCanalesSuma.Size = New System.Drawing.Size(129, 186)
        Me.ListCanalesSuma.TabIndex = 230
        '
        'ListSuma
        '
        Me.ListSuma.BackColor = System.Drawing.SystemColors.Window
        Me.ListSuma.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListSuma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSuma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListSuma.Location = New System.Drawing.Point(324, 118)
        Me.ListSuma.Name = "ListSuma"
        Me.ListSuma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListSuma.Size = New System.Drawing.Size(193, 264)
        Me.ListSuma.TabIndex = 231
        '
        'SumaAddBut
        '
        Me.SumaAddBut.BackColor = System.Drawing.SystemColors.Control
        Me.SumaAddBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SumaAddBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SumaAddBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SumaAddBut.Location = New System.Drawing.Point(12, 310)
        Me.SumaAddBut.Name = "SumaAddBut"
        Me.SumaAddBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumaAddBut.Size = New System.Drawing.Size(281, 20)
        Me.SumaAddBut.TabIndex = 235
        Me.SumaAddBut.Text = "Añadir como suma ----->"
        Me.SumaAddBut.UseVisualStyleBackColor = False
        '
        'SumaNombre
        '
        Me.SumaNombre.AcceptsReturn = True
        Me.SumaNombre.BackColor = System.Drawing.SystemColors.Window
        Me.SumaNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumaNombre.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SumaNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SumaNombre.Location = New System.Drawing.Point(70, 29)
        Me.SumaNombre.MaxLength = 0
        Me.SumaNombre.Name = "SumaNombre"
        Me.SumaNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumaNombre.Size = New System.Drawing.Size(105, 21)
        Me.SumaNombre.TabIndex = 236
        '
        'SumaGrupo
        '
        Me.SumaGrupo.AcceptsReturn = True
        Me.SumaGrupo.BackColor = System.Drawing.SystemColors.Window
        Me.SumaGrupo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumaGrupo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SumaGrupo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SumaGrupo.Location = New System.Drawing.Point(70, 56)
        Me.SumaGrupo.MaxLength = 0
        Me.SumaGrupo.Name = "SumaGrupo"
        Me.SumaGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumaGrupo.Size = New System.Drawing.Size(105, 21)
        Me.SumaGrupo.TabIndex = 237
        '
        'SumaDelBut
        '
        Me.SumaDelBut.BackColor = System.Drawing.SystemColors.Control
        Me.SumaDelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SumaDelBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SumaDelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SumaDelBut.Location = New System.Drawing.Point(12, 361)
        Me.SumaDelBut.Name = "SumaDelBut"
        Me.SumaDelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumaDelBut.Size = New System.Drawing.Size(281, 20)
        Me.SumaDelBut.TabIndex = 240
        Me.SumaDelBut.Text = "<----- Eliminar"
        Me.SumaDelBut.UseVisualStyleBackColor = False
        '
        '_SSTab_TabPage2
        '
        Me._SSTab_TabPage2.Controls.Add(Me.LabelSelMap)
        Me._SSTab_TabPage2.Controls.Add(Me.AddChanelMapBut)
        Me._SSTab_TabPage2.Controls.Add(Me.DelChanelMapBut)
        Me._SSTab_TabPage2.Controls.Add(Me.CanalesSeleccionadosSMS)
        Me._SSTab_TabPage2.Controls.Add(Me.LabelDisponibles)
        Me._SSTab_TabPage2.Controls.Add(Me.LabelSeleccionados)
        Me._SSTab_TabPage2.Controls.Add(Me.LabelSelTitle)
        Me._SSTab_TabPage2.Controls.Add(Me.CanalesDisponiblesVista)
        Me._SSTab_TabPage2.Controls.Add(Me.CanalesSeleccionadosVista)
        Me._SSTab_TabPage2.Controls.Add(Me.AddChanelViewBut)
        Me._SSTab_TabPage2.Controls.Add(Me.DelChanelViewBut)
        Me._SSTab_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_TabPage2.Name = "_SSTab_TabPage2"
        Me._SSTab_TabPage2.Size = New System.Drawing.Size(547, 400)
        Me._SSTab_TabPage2.TabIndex = 2
        Me._SSTab_TabPage2.Text = "Vistas"
        Me._SSTab_TabPage2.UseVisualStyleBackColor = True
        '
        'LabelSelMap
        '
        Me.LabelSelMap.AutoSize = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
End Sub
#End Region
End Class
