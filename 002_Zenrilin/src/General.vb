' Windows Forms window whose Dispose frees designer components before the base form, holding fixed
' column positions 0 to 4, a Date field and a window state that starts as Normal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class General
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are touched only when disposing is True and the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

	Const COL_FECHA As Short = 0
	Const COL_HORA As Short = 1
	Const COL_ESTACION As Short = 2
	Const COL_TEXTO As Short = 3
	Const COL_DATA As Short = 4

    Dim hora_borrado_registros_caducados As Date

    Private estado_ventana As FormWindowState = FormWindowState.Normal

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
