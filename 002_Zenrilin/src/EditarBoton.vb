''' <summary>
''' Dialog for editing a button's name and command. SetCurrent fills both text boxes, OK passes them
''' to EnvioSMS.EditarCallBack and closes, and Cancel closes without calling back. Meanwhile a timer
''' keeps SMSBut's caption in step with the name box as it is typed.
''' </summary>
Friend Class EditarBoton
    Inherits System.Windows.Forms.Form

    Private Sub EditarBoton_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LabelNombre.Text = Lang.Translate("Nombre:")
        LabelMensaje.Text = Lang.Translate("Comando:")
        CommandOk.Text = Lang.Translate("Aceptar")
        CommandCancel.Text = Lang.Translate("Cancelar")
        Text = Lang.Translate("Editar")
        Icon = New Icon(Globales.PICON)
    End Sub

    Public Sub SetCurrent(ByRef Titulo As String, ByRef Comando As String)
        TextNombre.Text = Titulo
        TextComando.Text = Comando
    End Sub
    Private Sub CommandOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandOk.Click
        ' Edits leave the form only through this call, so closing any other way discards them.
        EnvioSMS.EditarCallBack(TextNombre.Text, TextComando.Text)
        Close()
    End Sub

    Private Sub CommandCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCancel.Click
        Close()
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        SMSBut.Text = TextNombre.Text
    End Sub
End Class
