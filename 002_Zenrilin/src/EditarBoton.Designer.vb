<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EditarBoton
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditarBoton))
        Me.Timer1 = New System.Windows.Forms.Timer(components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.CommandCancel = New System.Windows.Forms.Button
        Me.CommandOk = New System.Windows.Forms.Button
        Me.TextComando = New System.Windows.Forms.TextBox
        Me.TextNombre = New System.Windows.Forms.TextBox
        Me.SMSBut = New System.Windows.Forms.Button
        Me.LabelMensaje = New System.Windows.Forms.Label
        Me.LabelNombre = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(147, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Ejemplo:"
        '
        'CommandCancel
        '
        Me.CommandCancel.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CommandCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCancel.Image = CType(resources.GetObject("CommandCancel.Image"), System.Drawing.Image)
        Me.CommandCancel.Location = New System.Drawing.Point(163, 85)
        Me.CommandCancel.Name = "CommandCancel"
        Me.CommandCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCancel.Size = New System.Drawing.Size(106, 50)
        Me.CommandCancel.TabIndex = 21
        Me.CommandCancel.Text = "Cancelar"
        Me.CommandCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CommandCancel.UseVisualStyleBackColor = False
        '
        'CommandOk
        '
        Me.CommandOk.BackColor = System.Drawing.SystemColors.Control
        Me.CommandOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandOk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandOk.Image = CType(resources.GetObject("CommandOk.Image"), System.Drawing.Image)
        Me.CommandOk.Location = New System.Drawing.Point(50, 85)
        Me.CommandOk.Name = "CommandOk"
        Me.CommandOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandOk.Size = New System.Drawing.Size(107, 50)
        Me.CommandOk.TabIndex = 20
        Me.CommandOk.Text = "Aceptar"
        Me.CommandOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CommandOk.UseVisualStyleBackColor = False
        '
        'TextComando
        '
        Me.TextComando.AcceptsReturn = True
        Me.TextComando.BackColor = System.Drawing.SystemColors.Window
        Me.TextComando.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextComando.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextComando.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextComando.Location = New System.Drawing.Point(95, 50)
        Me.TextComando.MaxLength = 0
        Me.TextComando.Name = "TextComando"
        Me.TextComando.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextComando.Size = New System.Drawing.Size(193, 21)
        Me.TextComando.TabIndex = 19
        '
        'TextNombre
        '
        Me.TextNombre.AcceptsReturn = True
        Me.TextNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TextNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextNombre.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextNombre.Location = New System.Drawing.Point(95, 26)
        Me.TextNombre.MaxLength = 0
        Me.TextNombre.Name = "TextNombre"
        Me.TextNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextNombre.Size = New System.Drawing.Size(193, 21)
        Me.TextNombre.TabIndex = 18
        '
        'SMSBut
        '
        Me.SMSBut.BackColor = System.Drawing.SystemColors.Control
        Me.SMSBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SMSBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SMSBut.Location = New System.Drawing.Point(77, 167)
        Me.SMSBut.Name = "SMSBut"
        Me.SMSBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SMSBut.Size = New System.Drawing.Size(177, 25)
        Me.SMSBut.TabIndex = 15
        Me.SMSBut.Text = "Boton configurable"
        Me.SMSBut.UseVisualStyleBackColor = False
        '
        'LabelMensaje
        '
        Me.LabelMensaje.AutoSize = True
        Me.LabelMensaje.BackColor = System.Drawing.SystemColors.Control
        Me.LabelMensaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMensaje.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMensaje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMensaje.Location = New System.Drawing.Point(23, 50)
        Me.LabelMensaje.Name = "LabelMensaje"
        Me.LabelMensaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMensaje.Size = New System.Drawing.Size(67, 13)
        Me.LabelMensaje.TabIndex = 17
        Me.LabelMensaje.Text = "Comando:"
        '
        'LabelNombre
        '
        Me.LabelNombre.AutoSize = True
        Me.LabelNombre.BackColor = System.Drawing.SystemColors.Control
        Me.LabelNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNombre.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNombre.Location = New System.Drawing.Point(31, 26)
        Me.LabelNombre.Name = "LabelNombre"
        Me.LabelNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNombre.Size = New System.Drawing.Size(57, 13)
        Me.LabelNombre.TabIndex = 16
        Me.LabelNombre.Text = "Nombre:"
        '
        'EditarBoton
        '
        Me.AcceptButton = Me.CommandOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CommandCancel
        Me.ClientSize = New System.Drawing.Size(310, 204)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CommandCancel)
        Me.Controls.Add(Me.CommandOk)
        Me.Controls.Add(Me.TextComando)
        Me.Controls.Add(Me.TextNombre)
        Me.Controls.Add(Me.SMSBut)
        Me.Controls.Add(Me.LabelMensaje)
        Me.Controls.Add(Me.LabelNombre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EditarBoton"
        Me.ShowIcon = False
        Me.Text = "Editar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents CommandCancel As System.Windows.Forms.Button
    Public WithEvents CommandOk As System.Windows.Forms.Button
    Public WithEvents TextComando As System.Windows.Forms.TextBox
    Public WithEvents TextNombre As System.Windows.Forms.TextBox
    Public WithEvents SMSBut As System.Windows.Forms.Button
    Public WithEvents LabelMensaje As System.Windows.Forms.Label
    Public WithEvents LabelNombre As System.Windows.Forms.Label
End Class
