Option Strict Off
Option Explicit On

Friend Class PassIntro
	Inherits System.Windows.Forms.Form
	
	Dim Pass As String
	
	Private Sub PassIntro_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Icon = New System.Drawing.Icon(PICON)
	End Sub
	
	Public Function CheckPass() As Boolean
        Dim ps As String

        CheckPass = True

        ps = GetSetting(MANUFACTURER, PNAME, "Pass", "")
        If ps <> "" Then
            If ps = Pass Then
                CheckPass = True
            Else
                CheckPass = False
                MsgBox(Lang.Translate("La contraseña no es correcta"))
            End If
        End If
        Me.Close()
    End Function


    Private Sub OKBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKBut.Click
        Pass = TextPass.Text
        Me.Close()
    End Sub

	Private Sub CancelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelBut.Click
		Pass = ""
		Me.Close()
	End Sub


End Class
