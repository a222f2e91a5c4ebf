<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Anadir_canal_ajeno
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Anadir_canal_ajeno))
        Me.LabelEstaciones = New System.Windows.Forms.Label()
        Me.LabelCanales = New System.Windows.Forms.Label()
        Me.ListEstaciones = New System.Windows.Forms.ListBox()
        Me.ListCanales = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelEstaciones
        '
        Me.LabelEstaciones.AutoSize = True
        Me.LabelEstaciones.BackColor = System.Drawing.SystemColors.Control
        Me.LabelEstaciones.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelEstaciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEstaciones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelEstaciones.Location = New System.Drawing.Point(13, 9)
        Me.LabelEstaciones.Name = "LabelEstaciones"
        Me.LabelEstaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelEstaciones.Size = New System.Drawing.Size(72, 13)
        Me.LabelEstaciones.TabIndex = 236
        Me.LabelEstaciones.Text = "Estaciones:"
        Me.LabelEstaciones.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCanales
        '
        Me.LabelCanales.AutoSize = True
        Me.LabelCanales.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCanales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCanales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCanales.Location = New System.Drawing.Point(165, 8)
        Me.LabelCanales.Name = "LabelCanales"
        Me.LabelCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCanales.Size = New System.Drawing.Size(58, 13)
        Me.LabelCanales.TabIndex = 237
        Me.LabelCanales.Text = "Canales:"
        Me.LabelCanales.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListEstaciones
        '
        Me.ListEstaciones.BackColor = System.Drawing.SystemColors.Window
        Me.ListEstaciones.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListEstaciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListEstaciones.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListEstaciones.Location = New System.Drawing.Point(16, 24)
        Me.ListEstaciones.Name = "ListEstaciones"
        Me.ListEstaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListEstaciones.Size = New System.Drawing.Size(137, 186)
        Me.ListEstaciones.TabIndex = 234
        '
        'ListCanales
        '
        Me.ListCanales.BackColor = System.Drawing.SystemColors.Window
        Me.ListCanales.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListCanales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCanales.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListCanales.Location = New System.Drawing.Point(168, 24)
        Me.ListCanales.Name = "ListCanales"
        Me.ListCanales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListCanales.Size = New System.Drawing.Size(129, 186)
        Me.ListCanales.TabIndex = 235
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(83, 225)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(162, 41)
        Me.Button1.TabIndex = 238
        Me.Button1.Text = "Añadir Canal"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Anadir_canal_ajeno
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 288)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelEstaciones)
        Me.Controls.Add(Me.LabelCanales)
        Me.Controls.Add(Me.ListEstaciones)
        Me.Controls.Add(Me.ListCanales)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Anadir_canal_ajeno"
        Me.Text = "Añadir canal de otra estación"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents LabelEstaciones As System.Windows.Forms.Label
    Public WithEvents LabelCanales As System.Windows.Forms.Label
    Public WithEvents ListEstaciones As System.Windows.Forms.ListBox
    Public WithEvents ListCanales As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
