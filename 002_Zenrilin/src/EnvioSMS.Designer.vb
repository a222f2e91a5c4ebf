<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EnvioSMS
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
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
    Public WithEvents menuBotones As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnvioSMS))
        Me.menuBotones = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrameTexto = New System.Windows.Forms.GroupBox
        Me.EnviarBut = New System.Windows.Forms.Button
        Me.TextFree = New System.Windows.Forms.TextBox
        Me.FrameEstado = New System.Windows.Forms.GroupBox
        Me.LabelStat = New System.Windows.Forms.Label
        Me.Tree = New System.Windows.Forms.TreeView
        Me._SMSBut_7 = New System.Windows.Forms.Button
        Me._SMSBut_6 = New System.Windows.Forms.Button
        Me._SMSBut_5 = New System.Windows.Forms.Button
        Me._SMSBut_4 = New System.Windows.Forms.Button
        Me._SMSBut_3 = New System.Windows.Forms.Button
        Me._SMSBut_2 = New System.Windows.Forms.Button
        Me._SMSBut_1 = New System.Windows.Forms.Button
        Me._SMSBut_0 = New System.Windows.Forms.Button
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.InfoBut = New System.Windows.Forms.Button
        Me.menuBotones.SuspendLayout()
        Me.FrameTexto.SuspendLayout()
        Me.FrameEstado.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuBotones
        '
        Me.menuBotones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarToolStripMenuItem, Me.CancelarToolStripMenuItem})
        Me.menuBotones.Name = "ContextMenuStrip1"
        Me.menuBotones.Size = New System.Drawing.Size(128, 48)
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'CancelarToolStripMenuItem
        '
        Me.CancelarToolStripMenuItem.Name = "CancelarToolStripMenuItem"
        Me.CancelarToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.CancelarToolStripMenuItem.Text = "Cancelar"
        '
        'FrameTexto
        '
        Me.FrameTexto.BackColor = System.Drawing.SystemColors.Control
        Me.FrameTexto.Controls.Add(Me.EnviarBut)
        Me.FrameTexto.Controls.Add(Me.TextFree)
        Me.FrameTexto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameTexto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameTexto.Location = New System.Drawing.Point(171, 23)
        Me.FrameTexto.Name = "FrameTexto"
        Me.FrameTexto.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameTexto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameTexto.Size = New System.Drawing.Size(177, 91)
        Me.FrameTexto.TabIndex = 34
        Me.FrameTexto.TabStop = False
        Me.FrameTexto.Text = "Texto libre"
        '
        'EnviarBut
        '
        Me.EnviarBut.BackColor = System.Drawing.SystemColors.Control
        Me.EnviarBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnviarBut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnviarBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnviarBut.Image = CType(resources.GetObject("EnviarBut.Image"), System.Drawing.Image)
        Me.EnviarBut.Location = New System.Drawing.Point(16, 43)
        Me.EnviarBut.Name = "EnviarBut"
        Me.EnviarBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EnviarBut.Size = New System.Drawing.Size(145, 38)
        Me.EnviarBut.TabIndex = 11
        Me.EnviarBut.Text = "Enviar"
        Me.EnviarBut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EnviarBut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EnviarBut.UseVisualStyleBackColor = False
        '
        'TextFree
        '
        Me.TextFree.AcceptsReturn = True
        Me.TextFree.BackColor = System.Drawing.SystemColors.Window
        Me.TextFree.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextFree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextFree.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextFree.Location = New System.Drawing.Point(8, 16)
        Me.TextFree.MaxLength = 160
        Me.TextFree.Name = "TextFree"
        Me.TextFree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextFree.Size = New System.Drawing.Size(161, 21)
        Me.TextFree.TabIndex = 10
        '
        'FrameEstado
        '
        Me.FrameEstado.BackColor = System.Drawing.SystemColors.Control
        Me.FrameEstado.Controls.Add(Me.LabelStat)
        Me.FrameEstado.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameEstado.Location = New System.Drawing.Point(171, 120)
        Me.FrameEstado.Name = "FrameEstado"
        Me.FrameEstado.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameEstado.Size = New System.Drawing.Size(177, 145)
        Me.FrameEstado.TabIndex = 35
        Me.FrameEstado.TabStop = False
        Me.FrameEstado.Text = "Estado"
        '
        'LabelStat
        '
        Me.LabelStat.BackColor = System.Drawing.SystemColors.Control
        Me.LabelStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelStat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelStat.Location = New System.Drawing.Point(8, 16)
        Me.LabelStat.Name = "LabelStat"
        Me.LabelStat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelStat.Size = New System.Drawing.Size(161, 121)
        Me.LabelStat.TabIndex = 13
        Me.LabelStat.Text = "Preparado"
        '
        'Tree
        '
        Me.Tree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree.HideSelection = False
        Me.Tree.Location = New System.Drawing.Point(0, 0)
        Me.Tree.Name = "Tree"
        Me.Tree.ShowRootLines = False
        Me.Tree.Size = New System.Drawing.Size(153, 588)
        Me.Tree.TabIndex = 25
        '
        '_SMSBut_7
        '
        Me._SMSBut_7.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_7.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_7.Location = New System.Drawing.Point(171, 543)
        Me._SMSBut_7.Name = "_SMSBut_7"
        Me._SMSBut_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_7.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_7.TabIndex = 33
        Me._SMSBut_7.Text = "Boton configurable"
        Me._SMSBut_7.UseVisualStyleBackColor = False
        '
        '_SMSBut_6
        '
        Me._SMSBut_6.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_6.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_6.Location = New System.Drawing.Point(171, 511)
        Me._SMSBut_6.Name = "_SMSBut_6"
        Me._SMSBut_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_6.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_6.TabIndex = 32
        Me._SMSBut_6.Text = "Boton configurable"
        Me._SMSBut_6.UseVisualStyleBackColor = False
        '
        '_SMSBut_5
        '
        Me._SMSBut_5.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_5.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_5.Location = New System.Drawing.Point(171, 479)
        Me._SMSBut_5.Name = "_SMSBut_5"
        Me._SMSBut_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_5.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_5.TabIndex = 31
        Me._SMSBut_5.Text = "Boton configurable"
        Me._SMSBut_5.UseVisualStyleBackColor = False
        '
        '_SMSBut_4
        '
        Me._SMSBut_4.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_4.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_4.Location = New System.Drawing.Point(171, 447)
        Me._SMSBut_4.Name = "_SMSBut_4"
        Me._SMSBut_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_4.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_4.TabIndex = 30
        Me._SMSBut_4.Text = "Boton configurable"
        Me._SMSBut_4.UseVisualStyleBackColor = False
        '
        '_SMSBut_3
        '
        Me._SMSBut_3.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_3.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_3.Location = New System.Drawing.Point(171, 415)
        Me._SMSBut_3.Name = "_SMSBut_3"
        Me._SMSBut_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_3.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_3.TabIndex = 29
        Me._SMSBut_3.Text = "Boton configurable"
        Me._SMSBut_3.UseVisualStyleBackColor = False
        '
        '_SMSBut_2
        '
        Me._SMSBut_2.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_2.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_2.Location = New System.Drawing.Point(171, 383)
        Me._SMSBut_2.Name = "_SMSBut_2"
        Me._SMSBut_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_2.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_2.TabIndex = 28
        Me._SMSBut_2.Text = "Boton configurable"
        Me._SMSBut_2.UseVisualStyleBackColor = False
        '
        '_SMSBut_1
        '
        Me._SMSBut_1.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_1.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_1.Location = New System.Drawing.Point(171, 351)
        Me._SMSBut_1.Name = "_SMSBut_1"
        Me._SMSBut_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_1.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_1.TabIndex = 27
        Me._SMSBut_1.Text = "Boton configurable"
        Me._SMSBut_1.UseVisualStyleBackColor = False
        '
        '_SMSBut_0
        '
        Me._SMSBut_0.BackColor = System.Drawing.SystemColors.Control
        Me._SMSBut_0.ContextMenuStrip = Me.menuBotones
        Me._SMSBut_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._SMSBut_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SMSBut_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SMSBut_0.Location = New System.Drawing.Point(171, 319)
        Me._SMSBut_0.Name = "_SMSBut_0"
        Me._SMSBut_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SMSBut_0.Size = New System.Drawing.Size(177, 25)
        Me._SMSBut_0.TabIndex = 26
        Me._SMSBut_0.Text = "Boton configurable"
        Me._SMSBut_0.UseVisualStyleBackColor = False
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'InfoBut
        '
        Me.InfoBut.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoBut.Location = New System.Drawing.Point(171, 276)
        Me.InfoBut.Name = "InfoBut"
        Me.InfoBut.Size = New System.Drawing.Size(177, 37)
        Me.InfoBut.TabIndex = 36
        Me.InfoBut.Text = "INFO"
        Me.InfoBut.UseVisualStyleBackColor = True
        '
        'EnvioSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 588)
        Me.Controls.Add(Me.InfoBut)
        Me.Controls.Add(Me.FrameTexto)
        Me.Controls.Add(Me.Tree)
        Me.Controls.Add(Me.FrameEstado)
        Me.Controls.Add(Me._SMSBut_7)
        Me.Controls.Add(Me._SMSBut_6)
        Me.Controls.Add(Me._SMSBut_5)
        Me.Controls.Add(Me._SMSBut_4)
        Me.Controls.Add(Me._SMSBut_3)
        Me.Controls.Add(Me._SMSBut_2)
        Me.Controls.Add(Me._SMSBut_1)
        Me.Controls.Add(Me._SMSBut_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EnvioSMS"
        Me.Text = "SMS"
        Me.menuBotones.ResumeLayout(False)
        Me.FrameTexto.ResumeLayout(False)
        Me.FrameTexto.PerformLayout()
        Me.FrameEstado.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents FrameTexto As System.Windows.Forms.GroupBox
    Public WithEvents EnviarBut As System.Windows.Forms.Button
    Public WithEvents TextFree As System.Windows.Forms.TextBox
    Public WithEvents FrameEstado As System.Windows.Forms.GroupBox
    Public WithEvents Tree As System.Windows.Forms.TreeView
    Public WithEvents _SMSBut_7 As System.Windows.Forms.Button
    Public WithEvents _SMSBut_6 As System.Windows.Forms.Button
    Public WithEvents _SMSBut_5 As System.Windows.Forms.Button
    Public WithEvents _SMSBut_4 As System.Windows.Forms.Button
    Public WithEvents _SMSBut_3 As System.Windows.Forms.Button
    Public WithEvents _SMSBut_2 As System.Windows.Forms.Button
    Public WithEvents _SMSBut_1 As System.Windows.Forms.Button
    Public WithEvents _SMSBut_0 As System.Windows.Forms.Button
    Public WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents LabelStat As System.Windows.Forms.Label
    Friend WithEvents InfoBut As System.Windows.Forms.Button
#End Region
End Class
