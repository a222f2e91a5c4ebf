<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewPass
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewPass))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CancelBut = New System.Windows.Forms.Button
        Me.OKBut = New System.Windows.Forms.Button
        Me.TextRepetir = New System.Windows.Forms.TextBox
        Me.TextNueva = New System.Windows.Forms.TextBox
        Me.TextAntigua = New System.Windows.Forms.TextBox
        Me.LabelRepetir = New System.Windows.Forms.Label
        Me.LabelNueva = New System.Windows.Forms.Label
        Me.LabelAntigua = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CancelBut
        '
        Me.CancelBut.BackColor = System.Drawing.SystemColors.Control
        Me.CancelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelBut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelBut.Location = New System.Drawing.Point(176, 116)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelBut.Size = New System.Drawing.Size(81, 25)
        Me.CancelBut.TabIndex = 23
        Me.CancelBut.Text = "Cancelar"
        Me.CancelBut.UseVisualStyleBackColor = False
        '
        'OKBut
        '
        Me.OKBut.BackColor = System.Drawing.SystemColors.Control
        Me.OKBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKBut.Location = New System.Drawing.Point(56, 116)
        Me.OKBut.Name = "OKBut"
        Me.OKBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKBut.Size = New System.Drawing.Size(81, 25)
        Me.OKBut.TabIndex = 22
        Me.OKBut.Text = "Aceptar"
        Me.OKBut.UseVisualStyleBackColor = False
        '
        'TextRepetir
        '
        Me.TextRepetir.AcceptsReturn = True
        Me.TextRepetir.BackColor = System.Drawing.SystemColors.Window
        Me.TextRepetir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextRepetir.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextRepetir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextRepetir.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextRepetir.Location = New System.Drawing.Point(200, 76)
        Me.TextRepetir.MaxLength = 0
        Me.TextRepetir.Name = "TextRepetir"
        Me.TextRepetir.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextRepetir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextRepetir.Size = New System.Drawing.Size(81, 21)
        Me.TextRepetir.TabIndex = 21
        '
        'TextNueva
        '
        Me.TextNueva.AcceptsReturn = True
        Me.TextNueva.BackColor = System.Drawing.SystemColors.Window
        Me.TextNueva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextNueva.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextNueva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextNueva.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextNueva.Location = New System.Drawing.Point(200, 52)
        Me.TextNueva.MaxLength = 0
        Me.TextNueva.Name = "TextNueva"
        Me.TextNueva.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextNueva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextNueva.Size = New System.Drawing.Size(81, 21)
        Me.TextNueva.TabIndex = 19
        '
        'TextAntigua
        '
        Me.TextAntigua.AcceptsReturn = True
        Me.TextAntigua.BackColor = System.Drawing.SystemColors.Window
        Me.TextAntigua.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextAntigua.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAntigua.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextAntigua.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextAntigua.Location = New System.Drawing.Point(200, 28)
        Me.TextAntigua.MaxLength = 0
        Me.TextAntigua.Name = "TextAntigua"
        Me.TextAntigua.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextAntigua.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextAntigua.Size = New System.Drawing.Size(81, 21)
        Me.TextAntigua.TabIndex = 18
        '
        'LabelRepetir
        '
        Me.LabelRepetir.AutoSize = True
        Me.LabelRepetir.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRepetir.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRepetir.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRepetir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRepetir.Location = New System.Drawing.Point(32, 79)
        Me.LabelRepetir.Name = "LabelRepetir"
        Me.LabelRepetir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRepetir.Size = New System.Drawing.Size(168, 13)
        Me.LabelRepetir.TabIndex = 20
        Me.LabelRepetir.Text = "Repita la nueva contraseña:"
        '
        'LabelNueva
        '
        Me.LabelNueva.AutoSize = True
        Me.LabelNueva.BackColor = System.Drawing.SystemColors.Control
        Me.LabelNueva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNueva.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNueva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNueva.Location = New System.Drawing.Point(32, 55)
        Me.LabelNueva.Name = "LabelNueva"
        Me.LabelNueva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNueva.Size = New System.Drawing.Size(117, 13)
        Me.LabelNueva.TabIndex = 17
        Me.LabelNueva.Text = "Contraseña nueva:"
        '
        'LabelAntigua
        '
        Me.LabelAntigua.AutoSize = True
        Me.LabelAntigua.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAntigua.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAntigua.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAntigua.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAntigua.Location = New System.Drawing.Point(32, 31)
        Me.LabelAntigua.Name = "LabelAntigua"
        Me.LabelAntigua.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelAntigua.Size = New System.Drawing.Size(124, 13)
        Me.LabelAntigua.TabIndex = 16
        Me.LabelAntigua.Text = "Contraseña antigua:"
        '
        'NewPass
        '
        Me.AcceptButton = Me.OKBut
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBut
        Me.ClientSize = New System.Drawing.Size(312, 169)
        Me.Controls.Add(Me.CancelBut)
        Me.Controls.Add(Me.OKBut)
        Me.Controls.Add(Me.TextRepetir)
        Me.Controls.Add(Me.TextNueva)
        Me.Controls.Add(Me.TextAntigua)
        Me.Controls.Add(Me.LabelRepetir)
        Me.Controls.Add(Me.LabelNueva)
        Me.Controls.Add(Me.LabelAntigua)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "NewPass"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nueva contraseña"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CancelBut As System.Windows.Forms.Button
    Public WithEvents OKBut As System.Windows.Forms.Button
    Public WithEvents TextRepetir As System.Windows.Forms.TextBox
    Public WithEvents TextNueva As System.Windows.Forms.TextBox
    Public WithEvents TextAntigua As System.Windows.Forms.TextBox
    Public WithEvents LabelRepetir As System.Windows.Forms.Label
    Public WithEvents LabelNueva As System.Windows.Forms.Label
    Public WithEvents LabelAntigua As System.Windows.Forms.Label
End Class
