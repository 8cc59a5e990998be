' Declares, as part of Form1, the WithEvents control fields behind several pages of a tab control:
' text boxes, combo boxes, check boxes, radio buttons, group boxes and labels, plus
' VB6-compatibility radio-button and check-box arrays. Because each field is WithEvents, event
' handlers declared with Handles clauses in other parts of the partial class are attached to
' whatever control is currently assigned, and reassigning a field moves them to the new control.
' The array fields let a single handler serve a whole set of indexed controls. Option Strict Off
' allows implicit narrowing conversions and late binding in this class part.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic.Compatibility
Namespace VB_sample
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' These text boxes hold their values as strings, so code that uses them as numbers converts
	''' them at the point of use, which Option Strict Off permits without explicit casts.
	''' </summary>
	Public WithEvents sbdqSendDataLen As System.Windows.Forms.TextBox
	Public WithEvents sbdqSendData As System.Windows.Forms.TextBox
	Public WithEvents sbdqDSRCheck As System.Windows.Forms.TextBox
	Public WithEvents sbdqCTSCheck As System.Windows.Forms.TextBox
	Public WithEvents sbdqTimeOut As System.Windows.Forms.TextBox
	Public WithEvents Label68 As System.Windows.Forms.Label
	Public WithEvents Label60 As System.Windows.Forms.Label
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	''' <summary>
	''' Port selector for one group: a check-all box, ten check boxes numbered 0 to 9, and an
	''' entry/cancel pair of radio buttons, applied through the SetCommEventProc button.
	''' </summary>
	Public WithEvents cepPortNo As System.Windows.Forms.ComboBox
	''' <summary>
	''' The numeric suffixes 0 to 2 mirror the index positions used by the OpEVT_RXCHAR_Return
	''' radio-button array declared below.
	''' </summary>
	Public WithEvents _OpEVT_RXCHAR_Return_2 As System.Windows.Forms.RadioButton
	Public WithEvents _OpEVT_RXCHAR_Return_1 As System.Windows.Forms.RadioButton
	Public WithEvents _OpEVT_RXCHAR_Return_0 As System.Windows.Forms.RadioButton
	Public WithEvents FrmEVT_RXCHAR_Return As System.Windows.Forms.GroupBox
	Public WithEvents cepCheckAll As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_8 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_7 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_0 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_1 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_2 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_3 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_4 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_5 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_6 As System.Windows.Forms.CheckBox
	Public WithEvents _cepCheck_9 As System.Windows.Forms.CheckBox
	Public WithEvents Frame19 As System.Windows.Forms.GroupBox
	Public WithEvents cepCancel As System.Windows.Forms.RadioButton
	Public WithEvents cepEntry As System.Windows.Forms.RadioButton
	Public WithEvents SetCommEventProc As System.Windows.Forms.Button
	Public WithEvents Label82 As System.Windows.Forms.Label
	Public WithEvents Frame14 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Parallel group to the cep controls, but with nine numbered check boxes (0 to 8), plus
	''' time-out and receive-mode text boxes, applied through SetResponseEventProc.
	''' </summary>
	Public WithEvents repPortNo As System.Windows.Forms.ComboBox
	Public WithEvents repCheckAll As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_8 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_7 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_6 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_5 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_4 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_3 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_2 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_1 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_0 As System.Windows.Forms.CheckBox
	Public WithEvents Frame18 As System.Windows.Forms.GroupBox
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
	''' <summary>
	''' The TabPage fields declared above are the pages that hold these groups.
	''' </summary>
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents LbRetValue As System.Windows.Forms.Label
	''' <summary>
	''' Compatibility control arrays raise one event for all their members; a handler finds which
	''' control fired by calling the array's GetIndex with the sender.
	''' </summary>
	Public WithEvents OpEVT_RXCHAR_Return As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendBinaryData As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendBinaryDataQR As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendCommand As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendData As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendDataBCC As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents cepCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents rbepCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents repCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
End Class
End Namespace
