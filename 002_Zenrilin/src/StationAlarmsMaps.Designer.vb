<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StationAlarmsMaps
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StationAlarmsMaps))
        Me.LabelNew = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextAlarma = New System.Windows.Forms.RichTextBox
        Me.GridNew = New System.Windows.Forms.DataGridView
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Alarma = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelNew
        '
        Me.LabelNew.AutoSize = True
        Me.LabelNew.BackColor = System.Drawing.SystemColors.Control
        Me.LabelNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNew.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNew.ForeColor = System.Drawing.Color.Navy
        Me.LabelNew.Image = CType(resources.GetObject("LabelNew.Image"), System.Drawing.Image)
        Me.LabelNew.Location = New System.Drawing.Point(17, 9)
        Me.LabelNew.Name = "LabelNew"
        Me.LabelNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNew.Size = New System.Drawing.Size(99, 17)
        Me.LabelNew.TabIndex = 57
        Me.LabelNew.Text = "Alarmas de "
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(353, 23)
        Me.PictureBox1.TabIndex = 58
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(422, 241)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 25)
        Me.Button1.TabIndex = 56
        Me.Button1.Text = "Cerrar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextAlarma
        '
        Me.TextAlarma.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAlarma.Location = New System.Drawing.Point(379, 7)
        Me.TextAlarma.Name = "TextAlarma"
        Me.TextAlarma.ReadOnly = True
        Me.TextAlarma.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextAlarma.Size = New System.Drawing.Size(217, 220)
        Me.TextAlarma.TabIndex = 54
        Me.TextAlarma.Text = ""
        '
        'GridNew
        '
        Me.GridNew.AllowUserToAddRows = False
        Me.GridNew.AllowUserToDeleteRows = False
        Me.GridNew.AllowUserToResizeColumns = False
        Me.GridNew.AllowUserToResizeRows = False
        Me.GridNew.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridNew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridNew.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridNew.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fecha, Me.Hora, Me.Alarma, Me.Data})
        Me.GridNew.Location = New System.Drawing.Point(11, 28)
        Me.GridNew.MultiSelect = False
        Me.GridNew.Name = "GridNew"
        Me.GridNew.ReadOnly = True
        Me.GridNew.RowHeadersVisible = False
        Me.GridNew.RowHeadersWidth = 4
        Me.GridNew.RowTemplate.Height = 15
        Me.GridNew.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridNew.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridNew.Size = New System.Drawing.Size(353, 237)
        Me.GridNew.TabIndex = 55
        '
        'Fecha
        '
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Fecha.Width = 68
        '
        'Hora
        '
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        Me.Hora.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hora.Width = 60
        '
        'Alarma
        '
        Me.Alarma.HeaderText = "Alarma"
        Me.Alarma.Name = "Alarma"
        Me.Alarma.ReadOnly = True
        Me.Alarma.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Alarma.Width = 223
        '
        'Data
        '
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Data.Visible = False
        '
        'StationAlarmsMaps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 272)
        Me.Controls.Add(Me.LabelNew)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextAlarma)
        Me.Controls.Add(Me.GridNew)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "StationAlarmsMaps"
        Me.ShowIcon = False
        Me.Text = "Alarmas"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents LabelNew As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents TextAlarma As System.Windows.Forms.RichTextBox
    Friend WithEvents GridNew As System.Windows.Forms.DataGridView
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alarma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
