<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configurar_posicion_geografica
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
        Me.lati1 = New System.Windows.Forms.TextBox
        Me.longi1 = New System.Windows.Forms.TextBox
        Me.Guardar = New System.Windows.Forms.Button
        Me.Navegador = New System.Windows.Forms.WebBrowser
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lati1
        '
        Me.lati1.Location = New System.Drawing.Point(64, 537)
        Me.lati1.Name = "lati1"
        Me.lati1.Size = New System.Drawing.Size(129, 20)
        Me.lati1.TabIndex = 42
        '
        'longi1
        '
        Me.longi1.Location = New System.Drawing.Point(309, 537)
        Me.longi1.Name = "longi1"
        Me.longi1.Size = New System.Drawing.Size(129, 20)
        Me.longi1.TabIndex = 43
        '
        'Guardar
        '
        Me.Guardar.BackColor = System.Drawing.SystemColors.Control
        Me.Guardar.Cursor = System.Windows.Forms.Cursors.Default
        Me.Guardar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Guardar.Location = New System.Drawing.Point(492, 529)
        Me.Guardar.Name = "Guardar"
        Me.Guardar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Guardar.Size = New System.Drawing.Size(197, 33)
        Me.Guardar.TabIndex = 41
        Me.Guardar.Text = "Guardar"
        Me.Guardar.UseVisualStyleBackColor = False
        '
        'Navegador
        '
        Me.Navegador.IsWebBrowserContextMenuEnabled = False
        Me.Navegador.Location = New System.Drawing.Point(3, 8)
        Me.Navegador.Name = "Navegador"
        Me.Navegador.ScrollBarsEnabled = False
        Me.Navegador.Size = New System.Drawing.Size(702, 515)
        Me.Navegador.TabIndex = 38
        Me.Navegador.WebBrowserShortcutsEnabled = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(247, 540)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Longitud:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 540)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Latitud:"
        '
        'Configurar_posicion_geografica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 570)
        Me.Controls.Add(Me.lati1)
        Me.Controls.Add(Me.longi1)
        Me.Controls.Add(Me.Guardar)
        Me.Controls.Add(Me.Navegador)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Configurar_posicion_geografica"
        Me.Text = "Configurar posición geográfica"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lati1 As System.Windows.Forms.TextBox
    Friend WithEvents longi1 As System.Windows.Forms.TextBox
    Public WithEvents Guardar As System.Windows.Forms.Button
    Public WithEvents Navegador As System.Windows.Forms.WebBrowser
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
End Class
