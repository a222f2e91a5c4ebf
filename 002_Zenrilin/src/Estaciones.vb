' Part of a Windows Forms form class holding form-level state: two private fields and two public
' strings.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class Estaciones
	Inherits System.Windows.Forms.Form
	
	Dim Estacion As String
	Dim nueva_estacion As Boolean
    ''' <summary>
    ''' Public, so code outside this form can read or set these strings.
    ''' </summary>
    Public new_geo_lat As String
    Public new_geo_lng As String
	
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
#End Region 
End Class
