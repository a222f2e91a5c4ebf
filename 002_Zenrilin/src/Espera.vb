Option Strict Off
Option Explicit On

''' <summary>
''' Wait box shown while a long task runs. It does not block: the caller goes on behind it.
''' </summary>
Friend Class Espera
    Inherits System.Windows.Forms.Form

    Private Mensaje As New Label

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        ShowInTaskbar = False
        TopMost = True
        ClientSize = New Size(340, 80)
        Mensaje.Dock = DockStyle.Fill
        Mensaje.TextAlign = ContentAlignment.MiddleCenter
        Controls.Add(Mensaje)
    End Sub

    Public Sub mostrar_mensaje_espera(ByVal Texto As String)
        Text = PNAME
        Mensaje.Text = Texto
        Show()
        Refresh()
    End Sub

    Public Sub cerrar_mensaje_espera()
        Close()
    End Sub

End Class
