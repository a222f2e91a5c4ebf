<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class T_Real
#Region "Código generado por el Diseñador de Windows Forms "
    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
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
    Public WithEvents Title As System.Windows.Forms.Label
    Public WithEvents StopBut As System.Windows.Forms.Button
    Public WithEvents StartBut As System.Windows.Forms.Button
    Public WithEvents Tree As System.Windows.Forms.TreeView
    Public WithEvents _StatusBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents opciones As System.Windows.Forms.GroupBox
    Friend WithEvents ListaSinopticos As System.Windows.Forms.ComboBox
    Public WithEvents OptionLocal As System.Windows.Forms.RadioButton
    Public WithEvents OptionRemota As System.Windows.Forms.RadioButton
    Friend WithEvents representacion_en_sinoptico As System.Windows.Forms.Label
    Friend WithEvents conexion As System.Windows.Forms.Label
    'No se puede modificar utilizando el Diseñador de Windows Forms.
    'Se puede modificar utilizando el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(T_Real))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Title = New System.Windows.Forms.Label
        Me.StopBut = New System.Windows.Forms.Button
        Me.StartBut = New System.Windows.Forms.Button
        Me.Tree = New System.Windows.Forms.TreeView
        Me._StatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.opciones = New System.Windows.Forms.GroupBox
        Me.representacion_en_sinoptico = New System.Windows.Forms.Label
        Me.conexion = New System.Windows.Forms.Label
        Me.ListaSinopticos = New System.Windows.Forms.ComboBox
        Me.OptionLocal = New System.Windows.Forms.RadioButton
        Me.OptionRemota = New System.Windows.Forms.RadioButton
        Me.StatusBar.SuspendLayout()
        Me.opciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.BackColor = System.Drawing.SystemColors.Control
        Me.Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.Title.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Title.Location = New System.Drawing.Point(159, -1)
        Me.Title.Name = "Title"
        Me.Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Title.Size = New System.Drawing.Size(75, 16)
        Me.Title.TabIndex = 22
        Me.Title.Text = "Estacion:"
        '
        'StopBut
        '
        Me.StopBut.BackColor = System.Drawing.SystemColors.Control
        Me.StopBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.StopBut.Enabled = False
        Me.StopBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StopBut.Image = CType(resources.GetObject("StopBut.Image"), System.Drawing.Image)
        Me.StopBut.Location = New System.Drawing.Point(393, 251)
        Me.StopBut.Name = "StopBut"
        Me.StopBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StopBut.Size = New System.Drawing.Size(201, 36)
        Me.StopBut.TabIndex = 18
        Me.StopBut.Text = "Terminar comunicacion"
        Me.StopBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.StopBut.UseVisualStyleBackColor = False
        '
        'StartBut
        '
        Me.StartBut.BackColor = System.Drawing.SystemColors.Control
        Me.StartBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.StartBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartBut.Image = CType(resources.GetObject("StartBut.Image"), System.Drawing.Image)
        Me.StartBut.Location = New System.Drawing.Point(181, 251)
        Me.StartBut.Name = "StartBut"
        Me.StartBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartBut.Size = New System.Drawing.Size(206, 36)
        Me.StartBut.TabIndex = 17
        Me.StartBut.Text = "Iniciar comunicacion"
        Me.StartBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.StartBut.UseVisualStyleBackColor = False
        '
        'Tree
        '
        Me.Tree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree.HideSelection = False
        Me.Tree.Location = New System.Drawing.Point(0, -1)
        Me.Tree.Name = "Tree"
        Me.Tree.ShowRootLines = False
        Me.Tree.Size = New System.Drawing.Size(153, 433)
        Me.Tree.TabIndex = 16
        '
        '_StatusBar_Panel1
        '
        Me._StatusBar_Panel1.AutoSize = False
        Me._StatusBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel1.Name = "_StatusBar_Panel1"
        Me._StatusBar_Panel1.Size = New System.Drawing.Size(350, 22)
        Me._StatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar_Panel1})
        Me.StatusBar.Location = New System.Drawing.Point(0, 434)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(630, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 12
        '
        'opciones
        '
        Me.opciones.Controls.Add(Me.representacion_en_sinoptico)
        Me.opciones.Controls.Add(Me.conexion)
        Me.opciones.Controls.Add(Me.ListaSinopticos)
        Me.opciones.Controls.Add(Me.OptionLocal)
        Me.opciones.Controls.Add(Me.OptionRemota)
        Me.opciones.Location = New System.Drawing.Point(181, 96)
        Me.opciones.Name = "opciones"
        Me.opciones.Size = New System.Drawing.Size(413, 126)
        Me.opciones.TabIndex = 25
        Me.opciones.TabStop = False
        Me.opciones.Text = "Opciones"
        '
        'representacion_en_sinoptico
        '
        Me.representacion_en_sinoptico.AutoSize = True
        Me.representacion_en_sinoptico.Location = New System.Drawing.Point(28, 68)
        Me.representacion_en_sinoptico.Name = "representacion_en_sinoptico"
        Me.representacion_en_sinoptico.Size = New System.Drawing.Size(147, 13)
        Me.representacion_en_sinoptico.TabIndex = 29
        Me.representacion_en_sinoptico.Text = "Representación en Sinóptico:"
        '
        'conexion
        '
        Me.conexion.AutoSize = True
        Me.conexion.Location = New System.Drawing.Point(28, 29)
        Me.conexion.Name = "conexion"
        Me.conexion.Size = New System.Drawing.Size(54, 13)
        Me.conexion.TabIndex = 28
        Me.conexion.Text = "Conexión:"
        '
        'ListaSinopticos
        '
        Me.ListaSinopticos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListaSinopticos.FormattingEnabled = True
        Me.ListaSinopticos.Location = New System.Drawing.Point(24, 84)
        Me.ListaSinopticos.Name = "ListaSinopticos"
        Me.ListaSinopticos.Size = New System.Drawing.Size(365, 21)
        Me.ListaSinopticos.TabIndex = 27
        '
        'OptionLocal
        '
        Me.OptionLocal.BackColor = System.Drawing.SystemColors.Control
        Me.OptionLocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionLocal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionLocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionLocal.Location = New System.Drawing.Point(173, 29)
        Me.OptionLocal.Name = "OptionLocal"
        Me.OptionLocal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionLocal.Size = New System.Drawing.Size(65, 16)
        Me.OptionLocal.TabIndex = 26
        Me.OptionLocal.TabStop = True
        Me.OptionLocal.Text = "Local"
        Me.OptionLocal.UseVisualStyleBackColor = False
        '
        'OptionRemota
        '
        Me.OptionRemota.BackColor = System.Drawing.SystemColors.Control
        Me.OptionRemota.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionRemota.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionRemota.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionRemota.Location = New System.Drawing.Point(98, 29)
        Me.OptionRemota.Name = "OptionRemota"
        Me.OptionRemota.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionRemota.Size = New System.Drawing.Size(69, 15)
        Me.OptionRemota.TabIndex = 25
        Me.OptionRemota.TabStop = True
        Me.OptionRemota.Text = "Remota"
        Me.OptionRemota.UseVisualStyleBackColor = False
        '
        'T_Real
        '
        Me.AcceptButton = Me.StartBut
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 456)
        Me.Controls.Add(Me.opciones)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.StopBut)
        Me.Controls.Add(Me.StartBut)
        Me.Controls.Add(Me.Tree)
        Me.Controls.Add(Me.StatusBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "T_Real"
        Me.Text = "T.Real"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.opciones.ResumeLayout(False)
        Me.opciones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
