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
            If Coincide(Pass, ps) Then
                CheckPass = True
            Else
                CheckPass = False
                MsgBox(Lang.Translate("La contraseña no es correcta"))
            End If
        End If
        Me.Close()
    End Function

    ''' <summary>
    ''' The settings keep the password as "salt:hash" in base64, the hash being PBKDF2 (SHA-1,
    ''' 10000 rounds) of the password with a random salt. "" still means no password.
    ''' </summary>
    Friend Shared Function Resumen(ByVal Clave As String) As String
        Dim Sal(15) As Byte
        Security.Cryptography.RandomNumberGenerator.Create().GetBytes(Sal)
        Return Resumen(Clave, Sal)
    End Function

    Private Shared Function Resumen(ByVal Clave As String, ByVal Sal() As Byte) As String
        Using Derivada As New Security.Cryptography.Rfc2898DeriveBytes(If(Clave, ""), Sal, 10000)
            Return Convert.ToBase64String(Sal) & ":" & Convert.ToBase64String(Derivada.GetBytes(32))
        End Using
    End Function

    ''' <summary>
    ''' Whether Clave is the stored password. A value saved before in plain text is compared as it
    ''' is, until a new password is set.
    ''' </summary>
    Friend Shared Function Coincide(ByVal Clave As String, ByVal Guardada As String) As Boolean
        Dim Partes() As String = Guardada.Split(":"c)
        Try
            Dim Sal() As Byte = Convert.FromBase64String(Partes(0))
            If Partes.Length = 2 And Sal.Length = 16 Then Return Resumen(Clave, Sal) = Guardada
        Catch ex As FormatException
        End Try
        Return Clave = Guardada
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
