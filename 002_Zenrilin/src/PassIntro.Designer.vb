<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PassIntro
#Region "Código generado por el Diseñador de Windows Forms "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'Llamada requerida por el Diseñador de Windows Forms.
		InitializeComponent()
	End Sub
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents TextPass As System.Windows.Forms.TextBox
	Public WithEvents OKBut As System.Windows.Forms.Button
	Public WithEvents CancelBut As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextPass = New System.Windows.Forms.TextBox
        Me.OKBut = New System.Windows.Forms.Button
        Me.CancelBut = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TextPass
        '
        Me.TextPass.AcceptsReturn = True
        Me.TextPass.BackColor = System.Drawing.SystemColors.Window
        Me.TextPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextPass.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextPass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextPass.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextPass.Location = New System.Drawing.Point(160, 28)
        Me.TextPass.MaxLength = 0
        Me.TextPass.Name = "TextPass"
        Me.TextPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextPass.Size = New System.Drawing.Size(81, 21)
        Me.TextPass.TabIndex = 11
        Me.TextPass.UseSystemPasswordChar = True
        '
        'OKBut
        '
        Me.OKBut.BackColor = System.Drawing.SystemColors.Control
        Me.OKBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKBut.Location = New System.Drawing.Point(48, 68)
        Me.OKBut.Name = "OKBut"
        Me.OKBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKBut.Size = New System.Drawing.Size(81, 25)
        Me.OKBut.TabIndex = 10
        Me.OKBut.Text = "Aceptar"
        Me.OKBut.UseVisualStyleBackColor = False
        '
        'CancelBut
        '
        Me.CancelBut.BackColor = System.Drawing.SystemColors.Control
        Me.CancelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelBut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelBut.Location = New System.Drawing.Point(168, 68)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelBut.Size = New System.Drawing.Size(81, 25)
        Me.CancelBut.TabIndex = 9
        Me.CancelBut.Text = "Cancelar"
        Me.CancelBut.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(65, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Contraseña:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PassIntro
        '
        Me.AcceptButton = Me.OKBut
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBut
        Me.ClientSize = New System.Drawing.Size(297, 121)
        Me.Controls.Add(Me.TextPass)
        Me.Controls.Add(Me.OKBut)
        Me.Controls.Add(Me.CancelBut)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PassIntro"
        Me.ShowIcon = False
        Me.Text = "Introduzca la contraseña"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
