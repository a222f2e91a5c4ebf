' Station configuration form: on load it translates every caption, fills the channel, sum-station,
' model and week lists, rebuilds the station tree and calls EditStations(False). Clicking a tree
' node that names a station sets the shared Estacion and loads that station's record from Nemos
' into the form. Importing a .hcf file goes through ImportHCF, then AddBut_Click, LoadFormWith and
' SaveBut_Click, in that order. The Sumas tab builds ListSuma from "station,channel,sign" entries,
' capped at 32.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Estaciones
	Inherits System.Windows.Forms.Form
	
    Private Sub Estaciones_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' With Resume Next, a failing translation or control call is skipped and loading carries
        ' on with the next statement, so a single bad caption does not stop the form from opening.
        On Error Resume Next

        Dim N As Short

        ExitBut.Text = Lang.Translate("Salir")

        ImportBut.Text = Lang.Translate("Importar")
        SaveBut.Text = Lang.Translate("Guardar")
        AddBut.Text = Lang.Translate("Nueva")
        DelBut.Text = Lang.Translate("Borrar")
        EditBut.Text = Lang.Translate("Editar")

        FrameDescargas.Text = Lang.Translate("Descargas automáticas")
        LabelLunes.Text = Lang.Translate("Lun")
        LabelMartes.Text = Lang.Translate("Mar")
        LabelMiercoles.Text = Lang.Translate("Mie")
        LabelJueves.Text = Lang.Translate("Jue")
        LabelViernes.Text = Lang.Translate("Vie")
        LabelSabado.Text = Lang.Translate("Sa")
        LabelDomingo.Text = Lang.Translate("Do")

        LabelGrupo.Text = Lang.Translate("Grupo:")
        LabelHora.Text = Lang.Translate("Hora:")
        LabelModelo.Text = Lang.Translate("Modelo:")
        LabelName.Text = Lang.Translate("Nombre:")
        LabelPass.Text = Lang.Translate("Contraseña:")
        LabelPhone.Text = Lang.Translate("Teléfono:")
        RP_Auto.Text = Lang.Translate("Generar informes automáticos de máximos y mínimos diariamente")

        Me.Text = Lang.Translate("Estaciones")
        Label1.Text = Lang.Translate("cada")
        configure_geo_position.Text = Lang.Translate("Configurar coordenadas geográficas")

        LabelSelTitle.Text = Lang.Translate("Seleccion de canales para la vista por defecto:")
        LabelDisponibles.Text = Lang.Translate("Canales disponibles:")
        LabelSeleccionados.Text = Lang.Translate("Graficas/Históricos:")
        LabelSelMap.Text = Lang.Translate("Seleccionados mapa:")
        AddChanelViewBut.Text = Lang.Translate("Añadir") & " --->"
        DelChanelViewBut.Text = "<----- " & Lang.Translate("Eliminar")
        AddChanelMapBut.Text = Lang.Translate("Añadir") & " --->"
        DelChanelMapBut.Text = "<----- " & Lang.Translate("Eliminar")

        LabelSumaName.Text = Lang.Translate("Nombre:")
        LabelSumaGrupo.Text = Lang.Translate("Grupo:")
        LabelSumaEstaciones.Text = Lang.Translate("Estaciones:")
        LabelSumaCanales.Text = Lang.Translate("Canales:")
        LabelSumaSuma.Text = Lang.Translate("Suma")
        SumaAddBut.Text = Lang.Translate("Añadir como suma") & " ----->"
        RestaAddBut.Text = Lang.Translate("Añadir como resta") & " ----->"
        SumaDelBut.Text = "<----- " & Lang.Translate("Eliminar")
        GeneracionInformesSuma.Text = Lang.Translate("Generación de Informes")
        SumaMinimos.Text = Lang.Translate("Suma de Mínimos")
        MinimosSuma.Text = Lang.Translate("Mínimos de la Suma")

        LoadStations()
        MakeTree()

        ' Offers ids from CHANEL_AI0 up to 112, leaving out CHANEL_NONE and the whole range 61 to
        ' 84 (two adjacent excluded blocks, 61–76 and 77–84). For example, 60 and 85 are listed
        ' but 70 is not. Each item starts with the id, followed by the name ChanelIdToName gives
        ' for the current Estacion.
        For Ch As ChanelId = ChanelId.CHANEL_AI0 To 112
            If Ch <> ChanelId.CHANEL_NONE And (Ch < 61 Or Ch > 76) And (Ch < 77 Or Ch > 84) Then CanalesDisponiblesVista.Items.Add(CStr(Ch) & " - " & ChanelIdToName(Estacion, Ch))
        Next Ch
        ' Uses the same filter as the view list, so the sum channel list shows the same ids.
        For Ch As ChanelId = ChanelId.CHANEL_AI0 To 112
            If Ch <> ChanelId.CHANEL_NONE And (Ch < 61 Or Ch > 76) And (Ch < 77 Or Ch > 84) Then ListCanalesSuma.Items.Add(CStr(Ch) & " - " & ChanelIdToName(Estacion, Ch))
        Next Ch

        ' Stations whose model is "Sumas" are left out, so a sum can only be built from non-sum
        ' stations.
        For N = 0 To Num_Est - 1
            If Nemos(N).Model <> "Sumas" Then
                ListEstacionesSuma.Items.Add(Nemos(N).Name)
            End If
        Next N

        ' A model alias is offered only when it is non-empty; the translated "Sumas" entry is
        ' always appended last.
        If Len(NEMOS_ALIAS) > 0 Then ComboModelo.Items.Add(NEMOS_ALIAS)
        If Len(NEMOS_LQ_ALIAS) > 0 Then ComboModelo.Items.Add(NEMOS_LQ_ALIAS)
        If Len(TCR200_ALIAS) > 0 Then ComboModelo.Items.Add(TCR200_ALIAS)
        If Len(HERMES_LC2_ALIAS) > 0 Then ComboModelo.Items.Add(HERMES_LC2_ALIAS)
        If Len(HERMES_LC1_ALIAS) > 0 Then ComboModelo.Items.Add(HERMES_LC1_ALIAS)
        If Len(TCR120_ALIAS) > 0 Then ComboModelo.Items.Add(TCR120_ALIAS)
        ComboModelo.Items.Add(Lang.Translate("Sumas"))

        ComboSemanas.Items.Add(Lang.Translate("semana"))
        ComboSemanas.Items.Add("2 " & Lang.Translate("semanas"))
        ComboSemanas.Items.Add("3 " & Lang.Translate("semanas"))
        ComboSemanas.Items.Add("4 " & Lang.Translate("semanas"))
        ' Index 0 is the single-week entry, so the period starts at one week.
        ComboSemanas.SelectedIndex = 0

        SSTab.TabPages.Item(0).Text = Lang.Translate("Principal")
        SSTab.TabPages.Item(1).Text = Lang.Translate("E.Digitales")
        SSTab.TabPages.Item(2).Text = Lang.Translate("E.Analogicas")
        SSTab.TabPages.Item(3).Text = "MODBUS"
        SSTab.TabPages.Item(4).Text = Lang.Translate("Vistas")
        SSTab.TabPages.Item(5).Text = Lang.Translate("Sumas")

        ' Page Names are fixed, untranslated identifiers, unlike the Text captions set above.
        SSTab.TabPages.Item(0).Name = "Principal"
        SSTab.TabPages.Item(1).Name = "E_Digitales"
        SSTab.TabPages.Item(2).Name = "E_Analogicas"
        SSTab.TabPages.Item(3).Name = "MODBUS"
        SSTab.TabPages.Item(4).Name = "Vistas"
        SSTab.TabPages.Item(5).Name = "Sumas"

        EditStations(False)

    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch: clears every node, adds a "Root" node, then adds each
    ''' station from Nemos as a "Group\Name" path through AddToTree and expands the first node.
    ''' </summary>
    Private Sub MakeTree()
        Dim N As Short

        On Error Resume Next

        Tree.Nodes.Clear()
        Tree.Nodes.Add("Root", Lang.Translate("ESTACIONES"))

        For N = 0 To Num_Est - 1
            AddToTree(Nemos(N).Group & "\" & Nemos(N).Name, Tree)
        Next N

        Tree.Nodes.Item(0).Expand()

    End Sub

    ''' <summary>
    ''' Cancelling the dialog exits before the wait cursor is set; any runtime error jumps to
    ''' ErrorHandler, which ends the routine without a message.
    ''' </summary>
    Private Sub ImportBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImportBut.Click

        Dim my_nm As TPNemos

        On Error GoTo ErrorHandler

        CommonDialogOpen.Filter = Lang.Translate("Archivo de configuración de Hermes (*.hcf)|*.hcf|Todos los ficheros (*.*)|*.*")
        CommonDialogOpen.FilterIndex = 1
        If CommonDialogOpen.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        my_nm = ImportHCF((CommonDialogOpen.FileName))
        ' AddBut_Click runs first to set up a new station, LoadFormWith then fills the form from
        ' the imported record, and SaveBut_Click stores it; LoadFormWith must follow AddBut_Click
        ' so its values are the ones that get saved.
        AddBut_Click(Nothing, Nothing)
        LoadFormWith(my_nm)

        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

        SaveBut_Click(Nothing, Nothing)

        Exit Sub
ErrorHandler:
    End Sub

    Private Sub SumaAddBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumaAddBut.Click
        ' Nothing happens unless both a station and a channel are selected.
        If ListEstacionesSuma.SelectedIndex <> -1 And ListCanalesSuma.SelectedIndex <> -1 Then
            ' Allows at most 32 entries: with 31 entries a 32nd is added, and with 32 the message
            ' is shown instead.
            If ListSuma.Items.Count < 32 Then
                With ListSuma
                    ' Entries look like "station,id - channel name,+"; the trailing sign marks the
                    ' channel as added to the sum.
                    .Items.Add(ListEstacionesSuma.SelectedItem.ToString & "," & ListCanalesSuma.SelectedItem.ToString & "," & "+")
                End With
                ' Only the channel selection is cleared, so further channels from the same station
                ' can be added without reselecting the station.
                ListCanalesSuma.SelectedIndex = -1
            Else
                MsgBox(Lang.Translate("No se pueden añadir mas de") & Str(CType(32, Short)) & Lang.Translate(" canales"))
            End If
        End If
    End Sub

    Private Sub RestaAddBut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestaAddBut.Click
        ' Same checks and 32-entry cap as SumaAddBut_Click, but the entry ends in "-" so the
        ' channel is subtracted.
        If ListEstacionesSuma.SelectedIndex <> -1 And ListCanalesSuma.SelectedIndex <> -1 Then
            If ListSuma.Items.Count < 32 Then
                With ListSuma
                    .Items.Add(ListEstacionesSuma.SelectedItem.ToString & "," & ListCanalesSuma.SelectedItem.ToString & "," & "-")
                End With
                ListCanalesSuma.SelectedIndex = -1
            Else
                MsgBox(Lang.Translate("No se pueden añadir mas de") & Str(CType(32, Short)) & Lang.Translate(" canales"))
            End If
        End If
    End Sub

    Private Sub SumaDelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumaDelBut.Click
        ' Removes only the selected entry; with no selection the user is prompted instead.
        If ListSuma.SelectedIndex <> -1 Then
            ListSuma.Items.RemoveAt(ListSuma.SelectedIndex)
        Else
            MsgBox(Lang.Translate("Seleccione el canal a eliminar"))
        End If
    End Sub

    Private Sub Tree_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tree.NodeMouseClick

        Dim Select_node As System.Windows.Forms.TreeNode

        Select_node = eventArgs.Node

        ' Only nodes whose text matches a station in Nemos load a record; the root and group nodes
        ' clear Estacion and the model selection.
        If SearchNemos(Select_node.Text) >= 0 Then

            ' Estacion is shared form state that other code reads as the station being edited.
            Estacion = Select_node.Text

            Dim N As Short = SearchNemos(Estacion)
            If N >= 0 Then
                ' The record is loaded into the form before EditStations(False) runs.
                LoadFormWith(Nemos(N))
                EditStations(False)
            Else
                ClearForm()
                Estacion = ""
            End If
        Else
            Estacion = ""
            ComboModelo.SelectedIndex = -1
        End If

    End Sub

End Class
