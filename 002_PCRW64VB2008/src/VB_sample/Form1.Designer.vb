Namespace VB_sample
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        portflag = New Boolean(255) {}
        portcount = 0
        myWorker1 = New Worker("Worker1")
        myWorker2 = New Worker("Worker2")
        myWorker3 = New Worker("Worker3")
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents crxbcPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ComRXBufferClear As System.Windows.Forms.Button
    Public WithEvents FramecrwComRXBufferClear As System.Windows.Forms.GroupBox
    Public WithEvents RetMsg As System.Windows.Forms.TextBox
    Public WithEvents RetVal As System.Windows.Forms.TextBox
    Public WithEvents opParity As System.Windows.Forms.ComboBox
    Public WithEvents opDataBit As System.Windows.Forms.ComboBox
    Public WithEvents opBaudRate As System.Windows.Forms.ComboBox
    Public WithEvents opPortNo As System.Windows.Forms.ComboBox
    Public WithEvents OpenPort As System.Windows.Forms.Button
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents Frame15 As System.Windows.Forms.GroupBox
    Public WithEvents scrPortNo As System.Windows.Forms.ComboBox
    Public WithEvents scrCmdCode As System.Windows.Forms.ComboBox
    Public WithEvents SendCommandRR As System.Windows.Forms.Button
    Public WithEvents scrResDATA As System.Windows.Forms.TextBox
    Public WithEvents scrERRSEN As System.Windows.Forms.TextBox
    Public WithEvents scrCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents scrParamLen As System.Windows.Forms.TextBox
    Public WithEvents scrCmdParam As System.Windows.Forms.TextBox
    Public WithEvents scrDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents scrBusyTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scrTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scrRecMode As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _OpSendCommand_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendCommand_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendCommand_0 As System.Windows.Forms.RadioButton
    Public WithEvents scPortNo As System.Windows.Forms.ComboBox
    Public WithEvents scTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents scCmdParam As System.Windows.Forms.TextBox
    Public WithEvents scParamLen As System.Windows.Forms.TextBox
    Public WithEvents SendCommand As System.Windows.Forms.Button
    Public WithEvents scCmdCode As System.Windows.Forms.ComboBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents rrPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ReceiveResponse As System.Windows.Forms.Button
    Public WithEvents rrResDATA As System.Windows.Forms.TextBox
    Public WithEvents rrERRSEN As System.Windows.Forms.TextBox
    Public WithEvents rrCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents rrTimeOut As System.Windows.Forms.TextBox
    Public WithEvents rrRecMode As System.Windows.Forms.TextBox
    Public WithEvents rrDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents rdPortNo As System.Windows.Forms.ComboBox
    Public WithEvents rdDataLen As System.Windows.Forms.TextBox
    Public WithEvents rdResData As System.Windows.Forms.TextBox
    Public WithEvents rdDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents ReceiveData As System.Windows.Forms.Button
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTimeSendData As System.Windows.Forms.TextBox
    Public WithEvents _OpSendData_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendData_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendData_0 As System.Windows.Forms.RadioButton
    Public WithEvents sdPortNo As System.Windows.Forms.ComboBox
    Public WithEvents SendDataQR As System.Windows.Forms.Button
    Public WithEvents sdTimeOut As System.Windows.Forms.TextBox
    Public WithEvents sdDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents sdData As System.Windows.Forms.TextBox
    Public WithEvents sdDatalen As System.Windows.Forms.TextBox
    Public WithEvents SendDataWR As System.Windows.Forms.Button
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents rbdPortNo As System.Windows.Forms.ComboBox
    Public WithEvents rbdTimeOut As System.Windows.Forms.TextBox
    Public WithEvents rbdDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents rbdResData As System.Windows.Forms.TextBox
    Public WithEvents rbdResDataLen As System.Windows.Forms.TextBox
    Public WithEvents rbdDataLenRes As System.Windows.Forms.TextBox
    Public WithEvents ReceiveBinaryData As System.Windows.Forms.Button
    Public WithEvents Label75 As System.Windows.Forms.Label
    Public WithEvents Label70 As System.Windows.Forms.Label
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents _OpSendBinaryDataQR_2 As System.Windows.Forms.RadioButton
    Public WithEvents TxtTimeSendBinaryDataQR As System.Windows.Forms.TextBox
    Public WithEvents _OpSendBinaryDataQR_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendBinaryDataQR_0 As System.Windows.Forms.RadioButton
    Public WithEvents sbdqPortNo As System.Windows.Forms.ComboBox
    Public WithEvents SendBinaryDataQR As System.Windows.Forms.Button
End Class
End Namespace
