' Trace lines are queued by PrintTrace and only moved into the Out list when the timer ticks,
' which auto-scrolls to the newest line.
Option Strict Off
Option Explicit On

Friend Class VentanaDebug
    Inherits System.Windows.Forms.Form

#Region "Var"
    Public TextQ As New Queue(Of String)
#End Region
    Public Sub PrintTrace(ByRef Texto As String)
        TextQ.Enqueue(Texto)
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Out.Items.Clear()
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        While TextQ.Count > 0
            Out.Items.Add(TextQ.Dequeue)
            Out.SelectedIndex = Out.Items.Count - 1
            ' Keeps the list at 1000 lines by dropping the oldest after each add.
            If Out.Items.Count > 1000 Then Out.Items.RemoveAt(0)
        End While
    End Sub

End Class
