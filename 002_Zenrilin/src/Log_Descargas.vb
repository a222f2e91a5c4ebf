Option Strict Off
Option Explicit On

''' <summary>
''' Enlarged view of the main window's download log.
''' </summary>
Friend Class Log_Descargas
    Inherits System.Windows.Forms.Form

    Public TextDescargas As New RichTextBox

    Public Sub New()
        Text = Lang.Translate("Descargas")
        ClientSize = New Size(640, 480)
        TextDescargas.Dock = DockStyle.Fill
        TextDescargas.ReadOnly = True
        Controls.Add(TextDescargas)
    End Sub

End Class
