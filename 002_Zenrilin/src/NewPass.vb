''' <summary>
''' Dialog for changing the password kept in application settings. On accept, a stored non-empty
''' value forces the old entry to pass PassIntro.Coincide. The new value is saved only when both new
''' entries match.
''' </summary>
Friend Class NewPass

    Private Sub NewPass_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Icon = New System.Drawing.Icon(PICON)
        Me.Text = Lang.Translate("Nueva contraseña")
        LabelAntigua.Text = Lang.Translate("Contraseña antigua:")
        LabelNueva.Text = Lang.Translate("Contraseña nueva:")
        LabelRepetir.Text = Lang.Translate("Repita la nueva contraseña")
        OKBut.Text = Lang.Translate("Aceptar")
        CancelBut.Text = Lang.Translate("Cancelar")

    End Sub

    Private Sub OKBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKBut.Click
        Dim Pass As String

        Pass = GetSetting(MANUFACTURER, PNAME, "Pass", "")

        ' An empty stored value means no password is set, so the old-password check is skipped.
        If Pass <> "" Then
            If Not PassIntro.Coincide(TextAntigua.Text, Pass) Then
                MsgBox(Lang.Translate("La contraseña no es correcta"))
                Exit Sub
            End If
        End If

        If TextNueva.Text = TextRepetir.Text Then
            ' Stores the PassIntro.Resumen result rather than the typed text; a blank new password
            ' saves an empty value, which disables the check above next time.
            SaveSetting(MANUFACTURER, PNAME, "Pass", If(TextNueva.Text = "", "", PassIntro.Resumen(TextNueva.Text)))
        Else
            MsgBox(Lang.Translate("Introduzca de nuevo la contraseña"))
            ' On mismatch nothing is saved and the form stays open.
            TextNueva.Text = ""
            TextRepetir.Text = ""
            Exit Sub
        End If

        Me.Close()

    End Sub

    Private Sub CancelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelBut.Click

        Me.Close()

    End Sub
End Class
