' Runs a form for sending SMS commands to stations picked in a tree, through eight preset buttons,
' a free-text box or an info button, and shows the results in a status label. A tree click sets
' Estacion, which every send handler passes to SendSMS; SendSMS looks up the station's phone and
' model, may add a msgid header, and records what it sent. Outside callers report back through
' SMSCallBack, ACKCallBack and NonFormatedSMSRx. SMSCallBack's texts wait in LabelQ until Timer
' shows them, one per tick. Preset titles and messages are read from settings on load, and
' EditarCallBack saves them back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Friend Class EnvioSMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Event codes that ACKCallBack compares with EventId; a code not listed here leaves the status
    ''' label unchanged.
    ''' </summary>
    Private Const EVENT_PARSE_ACK As Short = 101
    Private Const EVENT_PARSE_ERROR As Short = 102
    Private Const EVENT_PARSE_ARG_ERROR As Short = 103
    Private Const EVENT_PARSE_BAD_MOD As Short = 104
    Private Const EVENT_PARSE_ARG_TOO_LARGE As Short = 105
    Private Const EVENT_PARSE_NOT_REQ_ARG As Short = 106
    Private Const EVENT_PARSE_NOT_FOUND As Short = 107
    Private Const EVENT_PARSE_OUT_OF_RANGE As Short = 108
    Private Const EVENT_PARSE_MACRO_FULL As Short = 109
    Private Const EVENT_PARSE_LOW_PRIV As Short = 110
    Private Const EVENT_PARSE_EXE_ERROR As Short = 111
    Private Const EVENT_SYNC_OK As Short = 112

    ''' <summary>
    ''' Botones is declared with this as its upper bound, so it has nine slots, of which Load and
    ''' CargarBotones use only 0 to 7.
    ''' </summary>
    Private Const MAX_BOTONES As Short = 8

    Private Structure TPBotones
        Dim Titulo As String
        Dim Mensaje As String
    End Structure

    Private Botones(MAX_BOTONES) As TPBotones
    ''' <summary>
    ''' Stays 0 until a non-left press, so Editar used before any such press edits button 0.
    ''' </summary>
    Private BotonIndex As Short
    ''' <summary>
    ''' Empty means no station is selected; SendSMS then only shows a prompt.
    ''' </summary>
    Private Estacion As String
    ''' <summary>
    ''' Texts from SMSCallBack wait here until Timer_Tick moves them to LabelStat.
    ''' </summary>
    Private LabelQ As New Queue(Of String)()


    Private Sub EnvioSMS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short


        Estacion = ""

        For i = 0 To MAX_BOTONES - 1
            ' Keys run TBOT0..TBOT7 and MBOT0..MBOT7. An unconfigured button shows "?" and carries
            ' an empty message, which a left click does not send.
            Botones(i).Titulo = GetSetting(MANUFACTURER, PNAME, "TBOT" & i, "?")
            Botones(i).Mensaje = GetSetting(MANUFACTURER, PNAME, "MBOT" & i, "")
        Next

        Call MakeTree()
        Call CargarBotones()

        LabelStat.Text = Lang.Translate("Preparado")
        EnviarBut.Text = Lang.Translate("Enviar")
        FrameEstado.Text = Lang.Translate("Estado")
        FrameTexto.Text = Lang.Translate("Texto libre")
    End Sub

    Private Sub CargarBotones()
        ' Runs on load and again after each edit, copying titles from Botones to the eight
        ' buttons.
        _SMSBut_0.Text = Botones(0).Titulo
        _SMSBut_1.Text = Botones(1).Titulo
        _SMSBut_2.Text = Botones(2).Titulo
        _SMSBut_3.Text = Botones(3).Titulo
        _SMSBut_4.Text = Botones(4).Titulo
        _SMSBut_5.Text = Botones(5).Titulo
        _SMSBut_6.Text = Botones(6).Titulo
        _SMSBut_7.Text = Botones(7).Titulo
    End Sub

    Private Sub MakeTree()
        Dim i As Short

        ' If an error is raised, execution goes on at the next statement, so one failing station
        ' does not stop the rest of the tree.
        On Error Resume Next

        Tree.Nodes.Clear()

        Tree.Nodes.Add("Root", Lang.Translate("ESTACIONES"))

        ' Each of the Num_Est entries in Nemos is added under the path Group\Name.
        For i = 0 To Zenrilin.Num_Est - 1
            AddToTree(Nemos(i).Group & "\" & Nemos(i).Name, Tree)
        Next


        Tree.Nodes.Item(0).Expand()
    End Sub

    Private Sub InfoBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoBut.Click
        ' With no station selected, SendSMS shows the "Seleccione la estación" prompt and sends
        ' nothing.
        Call SendSMS(MakeZReadMsg(Estacion), Estacion)
    End Sub

    ''' <summary>
    ''' Any mouse button fires this. A left press sends the button's message at once, if it has
    ''' one; any other press only records BotonIndex, which the Editar menu item and
    ''' EditarCallBack then use.
    ''' </summary>
    Private Sub SMSBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles _SMSBut_7.MouseDown, _SMSBut_6.MouseDown, _SMSBut_5.MouseDown, _SMSBut_4.MouseDown, _SMSBut_3.MouseDown, _SMSBut_2.MouseDown, _SMSBut_1.MouseDown, _SMSBut_0.MouseDown
        Dim VB6NewIndex As Short
        ' eventSender is typed Object, so this name lookup is late-bound, which Option Strict Off
        ' allows.
        Select Case eventSender.name
            Case "_SMSBut_0"
                VB6NewIndex = 0
            Case "_SMSBut_1"
                VB6NewIndex = 1
            Case "_SMSBut_2"
                VB6NewIndex = 2
            Case "_SMSBut_3"
                VB6NewIndex = 3
            Case "_SMSBut_4"
                VB6NewIndex = 4
            Case "_SMSBut_5"
                VB6NewIndex = 5
            Case "_SMSBut_6"
                VB6NewIndex = 6
            Case "_SMSBut_7"
                VB6NewIndex = 7
        End Select
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Left Then
            If Botones(VB6NewIndex).Mensaje <> "" Then
                Call SendSMS(Botones(VB6NewIndex).Mensaje, Estacion)
            End If
        Else
            BotonIndex = VB6NewIndex
        End If
    End Sub

    Private Sub EnviarBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EnviarBut.Click
        ' An empty text box sends nothing.
        If TextFree.Text <> "" Then
            Call SendSMS(TextFree.Text, Estacion)
        End If
    End Sub

    Public Sub SendSMS(ByRef Text As String, ByRef EstacionIn As String)
        Dim TextStr As String
        Dim Est As Short
        Dim MsgId As Integer
        Dim Header As String
        Dim Telf As String

        If EstacionIn <> "" Then
            ' The tree click handler sets Estacion only to names for which SearchNemos returned 0
            ' or more.
            Est = SearchNemos(EstacionIn)
            Telf = Nemos(Est).Phone_Num
            If ModelIs2G(Nemos(Est).Model) Then
                ' Rnd() is below 1, so the product is below 10000 and Mod 65535 does not change
                ' it; for example 0.12345 gives 1234.5, and storing it in an Integer rounds it to
                ' 1234.
                MsgId = Rnd() * 10000 Mod 65535
                ' Str adds a leading space to a non-negative number, so the header reads like
                ' "msgid= 1234;".
                Header = "msgid=" & Str(MsgId) & ";"
                TextStr = Header & Text
            Else
                ' Models that are not 2G get the text with no header, and MsgId stays 0.
                TextStr = Text
            End If
            ' Only return codes 1 to 3 update the label; any other code leaves the previous status
            ' on screen.
            Select Case Comms.Raltefen.SendSMS(TextStr, Telf)
                Case 1
                    ' The stored copy is the text without the header, together with the phone and
                    ' MsgId; ACKCallBack later finds the station with that MsgId through
                    ' SearchSMSSent.
                    Call AddSMSSent(Text, Telf, MsgId)
                    LabelStat.Text = Lang.Translate("Enviando SMS...")
                Case 2
                    LabelStat.Text = Lang.Translate("Error, GSM no registrado")
                Case 3
                    LabelStat.Text = Lang.Translate("Error, GSM ocupado")
            End Select
        Else
            MsgBox(Lang.Translate("Seleccione la estación"))
        End If
    End Sub

    Public Sub SMSCallBack(ByRef Succes As Boolean)
        If Succes = True Then
            ' The text is queued rather than set on the label directly, so it appears at the next
            ' Timer tick.
            LabelQ.Enqueue(Lang.Translate("SMS enviado con éxito"))
        Else
            LabelQ.Enqueue(Lang.Translate("Error, el SMS no se pudo enviar"))
        End If
    End Sub

    Public Sub ACKCallBack(ByRef MsgId As Integer, ByRef EventId As Short)
        ' This local hides the form's Estacion field, so an acknowledgement never changes the
        ' selected station.
        Dim Estacion As String

        Estacion = SearchSMSSent(MsgId)
        ' Val turns the code into a Double, which is then compared with the Short constants above.
        Select Case Val(CStr(EventId))
            Case EVENT_PARSE_ACK
                LabelStat.Text = Estacion & ": " & Lang.Translate("Ejecutado con éxito")
            Case EVENT_PARSE_ERROR
                LabelStat.Text = Estacion & ": " & Lang.Translate("Comando erroneo")
            Case EVENT_PARSE_ARG_ERROR
                LabelStat.Text = Estacion & ": " & Lang.Translate("Argumento erroneo")
            Case EVENT_PARSE_BAD_MOD
                LabelStat.Text = Estacion & ": " & Lang.Translate("Modificador erroneo")
            Case EVENT_PARSE_ARG_TOO_LARGE
                LabelStat.Text = Estacion & ": " & Lang.Translate("Argumento demasiado grande")
            Case EVENT_PARSE_NOT_REQ_ARG
                LabelStat.Text = Estacion & ": " & Lang.Translate("Falta el argumento requerido")
            Case EVENT_PARSE_NOT_FOUND
                LabelStat.Text = Estacion & ": " & Lang.Translate("No encontrado")
            Case EVENT_PARSE_OUT_OF_RANGE
                LabelStat.Text = Estacion & ": " & Lang.Translate("Fuera de rango")
            Case EVENT_PARSE_MACRO_FULL
                LabelStat.Text = Estacion & ": " & Lang.Translate("Lista de macros llena")
            Case EVENT_PARSE_LOW_PRIV
                LabelStat.Text = Estacion & ": " & Lang.Translate("Nivel de privilegio insuficiente")
            Case EVENT_PARSE_EXE_ERROR
                LabelStat.Text = Estacion & ": " & Lang.Translate("Error al ejecutar el comando")
            Case EVENT_SYNC_OK
                LabelStat.Text = Estacion & ": " & Lang.Translate("Sincronizacion ejecutada con éxito")

        End Select

    End Sub

    Public Sub NonFormatedSMSRx(ByRef Text As String, ByRef Phone As String)
        LabelStat.Text = Lang.Translate("Recepción de SMS sin formato: ") & Text
    End Sub

    Private Sub EditarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarToolStripMenuItem.Click
        ' Loads the slot chosen by the last non-left press into the editor and shows the editor as
        ' a modal dialog.
        EditarBoton.SetCurrent(Botones(BotonIndex).Titulo, Botones(BotonIndex).Mensaje)
        EditarBoton.ShowDialog()
    End Sub

    Public Sub EditarCallBack(ByRef Titulo As String, ByRef Comando As String)
        ' Writes into the same BotonIndex slot that the Editar menu item opened.
        Botones(BotonIndex).Mensaje = Comando
        Botones(BotonIndex).Titulo = Titulo
        Call CargarBotones()
        ' Uses the TBOTn and MBOTn keys that Load reads, so edits are still there after a restart.
        SaveSetting(MANUFACTURER, PNAME, "TBOT" & BotonIndex, Titulo)
        SaveSetting(MANUFACTURER, PNAME, "MBOT" & BotonIndex, Comando)
    End Sub

    Private Sub Tree_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tree.NodeMouseClick
        Dim Node As System.Windows.Forms.TreeNode = eventArgs.Node
        ' A click on the root or on a group node that SearchNemos does not find clears the
        ' selection.
        If SearchNemos(Node.Text) >= 0 Then
            Estacion = Node.Text
        Else
            Estacion = ""
        End If
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' Only one queued text is shown per tick, so each text stays visible for at least one
        ' interval before the next replaces it.
        If LabelQ.Count > 0 Then
            LabelStat.Text = LabelQ.Dequeue()
        End If
    End Sub
End Class
