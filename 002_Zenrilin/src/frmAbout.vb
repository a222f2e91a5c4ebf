Partial Friend Class frmAbout
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Class style bit that CreateParams adds to the window class; Windows reads it only when the
	''' form's handle is created.
	''' </summary>
	Private Const CS_DROPSHADOW As Int32 = &H20000

	Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
		Get
			' Starting from the base parameters keeps every other window setting and changes only
			' the class style.
			CreateParams = MyBase.CreateParams
			' This gives the borderless window a drop shadow.
			CreateParams.ClassStyle = CreateParams.ClassStyle Or CS_DROPSHADOW
		End Get
	End Property


	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The translated label and the program name are joined with no separator added here.
		Me.Text = Lang.Translate("Acerca de") & Globales.PNAME
        Me.Icon = New Icon(Globales.PICON)
        Me.cmdOK.Text = Lang.Translate("Aceptar")
        ' Only Major.Minor.Build is shown, for example "2.3.15". The revision number is left out.
        Me.lblVersion.Text = Lang.Translate("Versión") & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
		Me.lblTitle.Text = Globales.PNAME
	End Sub

	''' <summary>
	''' Clicking OK simply closes the form.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub

End Class
