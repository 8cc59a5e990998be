Partial Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	Public WithEvents _repCheck_6 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_5 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_4 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_3 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_2 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_1 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_0 As System.Windows.Forms.CheckBox
	Public WithEvents repEventGBox As System.Windows.Forms.GroupBox
	Public WithEvents repCancel As System.Windows.Forms.RadioButton
	Public WithEvents repEntry As System.Windows.Forms.RadioButton
	Public WithEvents repTimeOut As System.Windows.Forms.TextBox
	Public WithEvents SetResponseEventProc As System.Windows.Forms.Button
	Public WithEvents repRecMode As System.Windows.Forms.TextBox
	Public WithEvents Label83 As System.Windows.Forms.Label
	Public WithEvents Label74 As System.Windows.Forms.Label
	Public WithEvents Label72 As System.Windows.Forms.Label
	Public WithEvents Frame12 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents LbRetValue As System.Windows.Forms.Label
	Public WithEvents OpEVT_RXCHAR_Return As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendBinaryDataQR As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendCommand As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendData As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendDataBCC As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents cepCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents rbepCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents repCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
#End Region
End Class
