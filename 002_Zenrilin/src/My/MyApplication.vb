' Restores the General form's window when a later launch reaches the already running
' single-instance application.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' Normal undoes both the minimized and the maximized state.
            My.Forms.General.WindowState = FormWindowState.Normal
        End Sub

    End Class

End Namespace
