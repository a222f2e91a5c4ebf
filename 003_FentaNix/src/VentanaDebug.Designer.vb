<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class VentanaDebug
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Out As System.Windows.Forms.ListBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.Out = New System.Windows.Forms.ListBox
        Me.Timer = New System.Windows.Forms.Timer(components)
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(152, 648)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(193, 25)
        Me.Command1.TabIndex = 1
        Me.Command1.Text = "Clear"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Out
        '
        Me.Out.BackColor = System.Drawing.SystemColors.Window
        Me.Out.Cursor = System.Windows.Forms.Cursors.Default
        Me.Out.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Out.Location = New System.Drawing.Point(32, 24)
        Me.Out.Name = "Out"
        Me.Out.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Out.Size = New System.Drawing.Size(457, 615)
        Me.Out.TabIndex = 0
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'VentanaDebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(522, 674)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Out)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.Name = "VentanaDebug"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Debug window"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer As System.Windows.Forms.Timer
End Class
