' Declares, as part of the Sinoptico form, public WithEvents fields for its controls: three
' picture boxes, a tab control with one declared tab page, a panel, two group boxes and forty
' labels, with no logic of its own.
Partial Public Class Sinoptico
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Because these fields are WithEvents, any handler in the class that names one in a Handles
	''' clause is detached and re-attached automatically whenever the field is assigned a new
	''' control.
	''' </summary>
	Public WithEvents LED_Parpadeando As System.Windows.Forms.PictureBox
	Public WithEvents LED_Encendido As System.Windows.Forms.PictureBox
	Public WithEvents LED_Apagado As System.Windows.Forms.PictureBox
	''' <summary>
	''' Being Public, each of these fields can be read or replaced by code outside the form, not
	''' just by the class itself.
	''' </summary>
	Public WithEvents SSTab As System.Windows.Forms.TabControl
	Public WithEvents _SSTab_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Nemos_Container As System.Windows.Forms.Panel
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Sixteen labels, suffixed 0 through 15 without gaps, are declared as separate fields rather
	''' than an array, so each must be referenced by its own name.
	''' </summary>
	Public WithEvents _Label4_0 As System.Windows.Forms.Label
	Public WithEvents _Label4_1 As System.Windows.Forms.Label
	Public WithEvents _Label4_2 As System.Windows.Forms.Label
	Public WithEvents _Label4_3 As System.Windows.Forms.Label
	Public WithEvents _Label4_4 As System.Windows.Forms.Label
	Public WithEvents _Label4_5 As System.Windows.Forms.Label
	Public WithEvents _Label4_6 As System.Windows.Forms.Label
	Public WithEvents _Label4_7 As System.Windows.Forms.Label
	Public WithEvents _Label4_8 As System.Windows.Forms.Label
	Public WithEvents _Label4_9 As System.Windows.Forms.Label
	Public WithEvents _Label4_10 As System.Windows.Forms.Label
	Public WithEvents _Label4_11 As System.Windows.Forms.Label
	Public WithEvents _Label4_12 As System.Windows.Forms.Label
	Public WithEvents _Label4_13 As System.Windows.Forms.Label
	Public WithEvents _Label4_14 As System.Windows.Forms.Label
	Public WithEvents _Label4_15 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Eight CNT name labels, suffixed 0 through 7, match the eight FL name labels below in count
	''' and suffix range.
	''' </summary>
	Public WithEvents _Label_CNT_Name_0 As System.Windows.Forms.Label
	Public WithEvents _Label_CNT_Name_1 As System.Windows.Forms.Label
	Public WithEvents _Label_CNT_Name_2 As System.Windows.Forms.Label
	Public WithEvents _Label_CNT_Name_3 As System.Windows.Forms.Label
	Public WithEvents _Label_CNT_Name_4 As System.Windows.Forms.Label
	Public WithEvents _Label_CNT_Name_5 As System.Windows.Forms.Label
	Public WithEvents _Label_CNT_Name_6 As System.Windows.Forms.Label
	Public WithEvents _Label_CNT_Name_7 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_0 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_1 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_2 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_3 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_4 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_5 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_6 As System.Windows.Forms.Label
	Public WithEvents _Label_FL_Name_7 As System.Windows.Forms.Label
#End Region
End Class
