Namespace VB_sample
Partial Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ComRXBufferClear = New System.Windows.Forms.Button()
		Me.OpenPort = New System.Windows.Forms.Button()
		Me.SendCommandRR = New System.Windows.Forms.Button()
		Me.scrParamLen = New System.Windows.Forms.TextBox()
		Me._OpSendCommand_2 = New System.Windows.Forms.RadioButton()
		Me._OpSendCommand_1 = New System.Windows.Forms.RadioButton()
		Me._OpSendCommand_0 = New System.Windows.Forms.RadioButton()
		Me.scParamLen = New System.Windows.Forms.TextBox()
		Me.SendCommand = New System.Windows.Forms.Button()
		Me.ReceiveResponse = New System.Windows.Forms.Button()
		Me.rdDataLen = New System.Windows.Forms.TextBox()
		Me.ReceiveData = New System.Windows.Forms.Button()
		Me.TxtTimeSendData = New System.Windows.Forms.TextBox()
		Me._OpSendData_2 = New System.Windows.Forms.RadioButton()
		Me._OpSendData_1 = New System.Windows.Forms.RadioButton()
		Me._OpSendData_0 = New System.Windows.Forms.RadioButton()
		Me.SendDataQR = New System.Windows.Forms.Button()
		Me.sdDatalen = New System.Windows.Forms.TextBox()
		Me.SendDataWR = New System.Windows.Forms.Button()
		Me.rbdResDataLen = New System.Windows.Forms.TextBox()
		Me.ReceiveBinaryData = New System.Windows.Forms.Button()
		Me._OpSendBinaryDataQR_2 = New System.Windows.Forms.RadioButton()
		Me.TxtTimeSendBinaryDataQR = New System.Windows.Forms.TextBox()
		Me.SendBinaryDataQR = New System.Windows.Forms.Button()
		Me.sbdqSendDataLen = New System.Windows.Forms.TextBox()
		Me._OpEVT_RXCHAR_Return_2 = New System.Windows.Forms.RadioButton()
		Me._OpEVT_RXCHAR_Return_1 = New System.Windows.Forms.RadioButton()
		Me.cepCheckAll = New System.Windows.Forms.CheckBox()
		Me._cepCheck_8 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_7 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_0 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_1 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_2 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_3 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_4 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_5 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_6 = New System.Windows.Forms.CheckBox()
		Me._cepCheck_9 = New System.Windows.Forms.CheckBox()
		Me.SetCommEventProc = New System.Windows.Forms.Button()
		Me.repCheckAll = New System.Windows.Forms.CheckBox()
		Me._repCheck_8 = New System.Windows.Forms.CheckBox()
		Me._repCheck_7 = New System.Windows.Forms.CheckBox()
		Me._repCheck_6 = New System.Windows.Forms.CheckBox()
		Me._repCheck_5 = New System.Windows.Forms.CheckBox()
		Me._repCheck_4 = New System.Windows.Forms.CheckBox()
		Me._repCheck_3 = New System.Windows.Forms.CheckBox()
		Me._repCheck_2 = New System.Windows.Forms.CheckBox()
		Me._repCheck_1 = New System.Windows.Forms.CheckBox()
		Me._repCheck_0 = New System.Windows.Forms.CheckBox()
		Me.SetResponseEventProc = New System.Windows.Forms.Button()
		Me.LbComDevInfo_0 = New System.Windows.Forms.Label()
		Me.GetComDevInfo = New System.Windows.Forms.Button()
		Me.ClosePort = New System.Windows.Forms.Button()
		Me.GetPortNames = New System.Windows.Forms.Button()
		Me.opThreadWorker3 = New System.Windows.Forms.RadioButton()
		Me.opThreadWorker2 = New System.Windows.Forms.RadioButton()
		Me.opThreadWorker1 = New System.Windows.Forms.RadioButton()
		Me.opThreadMain = New System.Windows.Forms.RadioButton()
		Me.SendDataRR = New System.Windows.Forms.Button()
		Me.sdrrResDataLen = New System.Windows.Forms.TextBox()
		Me.sdrrSendDataLen = New System.Windows.Forms.TextBox()
		Me.TxtTimeSendDataBCC = New System.Windows.Forms.TextBox()
		Me._OpSendDataBCC_1 = New System.Windows.Forms.RadioButton()
		Me._OpSendDataBCC_0 = New System.Windows.Forms.RadioButton()
		Me.SendDataBCC = New System.Windows.Forms.Button()
		Me.ReceiveDataBCC = New System.Windows.Forms.Button()
		Me.rdbccResDataLen = New System.Windows.Forms.TextBox()
		Me._OpEVT_RXCHAR_Return_3 = New System.Windows.Forms.RadioButton()
		Me._OpSendDataBCC_2 = New System.Windows.Forms.RadioButton()
		Me._OpSendDataBCC_3 = New System.Windows.Forms.RadioButton()
		Me.PIDataSend = New System.Windows.Forms.Button()
		Me.IBBinarySend = New System.Windows.Forms.Button()
		Me.bccChkAll = New System.Windows.Forms.CheckBox()
		Me.bccChk_6 = New System.Windows.Forms.CheckBox()
		Me.bccChk_5 = New System.Windows.Forms.CheckBox()
		Me.bccChk_4 = New System.Windows.Forms.CheckBox()
		Me.bccChk_3 = New System.Windows.Forms.CheckBox()
		Me.bccChk_2 = New System.Windows.Forms.CheckBox()
		Me.bccChk_1 = New System.Windows.Forms.CheckBox()
		Me.bccChk_0 = New System.Windows.Forms.CheckBox()
		Me.SetReceiveDataBCCEventProc = New System.Windows.Forms.Button()
		Me._repCheck_9 = New System.Windows.Forms.CheckBox()
		Me.bccChk_7 = New System.Windows.Forms.CheckBox()
		Me._OpSendDataBCC_4 = New System.Windows.Forms.RadioButton()
		Me.FramecrwComRXBufferClear = New System.Windows.Forms.GroupBox()
		Me.crxbcPortNo = New System.Windows.Forms.ComboBox()
		Me.RetMsg = New System.Windows.Forms.TextBox()
		Me.RetVal = New System.Windows.Forms.TextBox()
		Me.Frame15 = New System.Windows.Forms.GroupBox()
		Me.CmbLog = New System.Windows.Forms.ComboBox()
		Me.Frame7 = New System.Windows.Forms.GroupBox()
		Me.NumOfPort = New System.Windows.Forms.TextBox()
		Me.PortNames = New System.Windows.Forms.TextBox()
		Me.Label45 = New System.Windows.Forms.Label()
		Me.Frame16 = New System.Windows.Forms.GroupBox()
		Me.cpPortNo = New System.Windows.Forms.ComboBox()
		Me.Label90 = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.LbComDevInfo_3 = New System.Windows.Forms.Label()
		Me.LbComDevInfo_2 = New System.Windows.Forms.Label()
		Me.LbComDevInfo_1 = New System.Windows.Forms.Label()
		Me.opParity = New System.Windows.Forms.ComboBox()
		Me.opDataBit = New System.Windows.Forms.ComboBox()
		Me.opBaudRate = New System.Windows.Forms.ComboBox()
		Me.opPortNo = New System.Windows.Forms.ComboBox()
		Me.Label81 = New System.Windows.Forms.Label()
		Me.SSTab1 = New System.Windows.Forms.TabControl()
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.scrPortNo = New System.Windows.Forms.ComboBox()
		Me.scrCmdCode = New System.Windows.Forms.ComboBox()
		Me.scrResDATA = New System.Windows.Forms.TextBox()
		Me.scrERRSEN = New System.Windows.Forms.TextBox()
		Me.scrCOMSTS = New System.Windows.Forms.TextBox()
		Me.scrCmdParam = New System.Windows.Forms.TextBox()
		Me.scrDSRCheck = New System.Windows.Forms.TextBox()
		Me.scrBusyTimeOut = New System.Windows.Forms.TextBox()
		Me.scrTimeOut = New System.Windows.Forms.TextBox()
		Me.scrRecMode = New System.Windows.Forms.TextBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.scPortNo = New System.Windows.Forms.ComboBox()
		Me.scTimeOut = New System.Windows.Forms.TextBox()
		Me.scDSRCheck = New System.Windows.Forms.TextBox()
		Me.scCmdParam = New System.Windows.Forms.TextBox()
		Me.scCmdCode = New System.Windows.Forms.ComboBox()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.rrPortNo = New System.Windows.Forms.ComboBox()
		Me.rrResDATA = New System.Windows.Forms.TextBox()
		Me.rrERRSEN = New System.Windows.Forms.TextBox()
		Me.rrCOMSTS = New System.Windows.Forms.TextBox()
		Me.rrTimeOut = New System.Windows.Forms.TextBox()
		Me.rrRecMode = New System.Windows.Forms.TextBox()
		Me.rrDSRCheck = New System.Windows.Forms.TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label28 = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.TxtrdResDataBin = New System.Windows.Forms.TextBox()
		Me.rdPortNo = New System.Windows.Forms.ComboBox()
		Me.rdResData = New System.Windows.Forms.TextBox()
		Me.rdDSRCheck = New System.Windows.Forms.TextBox()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label40 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.TxtSdDataBin = New System.Windows.Forms.TextBox()
		Me.ChksdDataBin = New System.Windows.Forms.CheckBox()
		Me.sdPortNo = New System.Windows.Forms.ComboBox()
		Me.sdTimeOut = New System.Windows.Forms.TextBox()
		Me.sdDSRCheck = New System.Windows.Forms.TextBox()
		Me.sdData = New System.Windows.Forms.TextBox()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.Label29 = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
		Me.Frame20 = New System.Windows.Forms.GroupBox()
		Me.sdrrPortNo = New System.Windows.Forms.ComboBox()
		Me.sdrrResData = New System.Windows.Forms.TextBox()
		Me.sdrrSendData = New System.Windows.Forms.TextBox()
		Me.sdrrDSRCheck = New System.Windows.Forms.TextBox()
		Me.sdrrRetryCount = New System.Windows.Forms.TextBox()
		Me.sdrrTimeOut = New System.Windows.Forms.TextBox()
		Me.Label94 = New System.Windows.Forms.Label()
		Me.Label92 = New System.Windows.Forms.Label()
		Me.Label77 = New System.Windows.Forms.Label()
		Me.Frame21 = New System.Windows.Forms.GroupBox()
		Me.sdbccPortNo = New System.Windows.Forms.ComboBox()
		Me.sdbccTimeOut = New System.Windows.Forms.TextBox()
		Me.sdbccSendDataLen = New System.Windows.Forms.TextBox()
		Me.sdbccSendData = New System.Windows.Forms.TextBox()
		Me.sdbccDSRCheck = New System.Windows.Forms.TextBox()
		Me.sdbccACKCount = New System.Windows.Forms.TextBox()
		Me.sdbccRetryCount = New System.Windows.Forms.TextBox()
		Me.Label99 = New System.Windows.Forms.Label()
		Me.Label76 = New System.Windows.Forms.Label()
		Me.Frame22 = New System.Windows.Forms.GroupBox()
		Me.rdbccPortNo = New System.Windows.Forms.ComboBox()
		Me.rdbccACKResponse = New System.Windows.Forms.TextBox()
		Me.rdbccResData = New System.Windows.Forms.TextBox()
		Me.rdbccDSRCheck = New System.Windows.Forms.TextBox()
		Me.rdbccTimeOut = New System.Windows.Forms.TextBox()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
		Me.Frame11 = New System.Windows.Forms.GroupBox()
		Me.rbdPortNo = New System.Windows.Forms.ComboBox()
		Me.rbdTimeOut = New System.Windows.Forms.TextBox()
		Me.rbdDSRCheck = New System.Windows.Forms.TextBox()
		Me.rbdResData = New System.Windows.Forms.TextBox()
		Me.rbdDataLenRes = New System.Windows.Forms.TextBox()
		Me.Label75 = New System.Windows.Forms.Label()
		Me.Label70 = New System.Windows.Forms.Label()
		Me.Frame10 = New System.Windows.Forms.GroupBox()
		Me._OpSendBinaryDataQR_1 = New System.Windows.Forms.RadioButton()
		Me._OpSendBinaryDataQR_0 = New System.Windows.Forms.RadioButton()
		Me.sbdqPortNo = New System.Windows.Forms.ComboBox()
		Me.sbdqSendData = New System.Windows.Forms.TextBox()
		Me.sbdqDSRCheck = New System.Windows.Forms.TextBox()
		Me.sbdqCTSCheck = New System.Windows.Forms.TextBox()
		Me.sbdqTimeOut = New System.Windows.Forms.TextBox()
		Me.Label68 = New System.Windows.Forms.Label()
		Me.Label60 = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.bccPortNo = New System.Windows.Forms.ComboBox()
		Me.bccEventGBox = New System.Windows.Forms.GroupBox()
		Me.bccCancel = New System.Windows.Forms.RadioButton()
		Me.bccEntry = New System.Windows.Forms.RadioButton()
		Me.bccTimeOut = New System.Windows.Forms.TextBox()
		Me.bccACKRes = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Frame14 = New System.Windows.Forms.GroupBox()
		Me.cepPortNo = New System.Windows.Forms.ComboBox()
		Me.FrmEVT_RXCHAR_Return = New System.Windows.Forms.GroupBox()
		Me._OpEVT_RXCHAR_Return_0 = New System.Windows.Forms.RadioButton()
		Me.Frame19 = New System.Windows.Forms.GroupBox()
		Me.cepCancel = New System.Windows.Forms.RadioButton()
		Me.cepEntry = New System.Windows.Forms.RadioButton()
		Me.Label82 = New System.Windows.Forms.Label()
		Me.Frame12 = New System.Windows.Forms.GroupBox()
		Me.repPortNo = New System.Windows.Forms.ComboBox()
		Me.Frame18 = New System.Windows.Forms.GroupBox()
		Me.repCancel = New System.Windows.Forms.RadioButton()
		Me.repEntry = New System.Windows.Forms.RadioButton()
		Me.repTimeOut = New System.Windows.Forms.TextBox()
		Me.repRecMode = New System.Windows.Forms.TextBox()
		Me.Label83 = New System.Windows.Forms.Label()
		Me.Label74 = New System.Windows.Forms.Label()
		Me.Label72 = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
		Me._Frame_23 = New System.Windows.Forms.GroupBox()
		Me.pidsStartY = New System.Windows.Forms.TextBox()
		Me.pidsStartX = New System.Windows.Forms.TextBox()
		Me.pidsComBufferSize = New System.Windows.Forms.TextBox()
		Me.pidsTimeOut = New System.Windows.Forms.TextBox()
		Me.pidsHeith = New System.Windows.Forms.TextBox()
		Me.pidsWidth = New System.Windows.Forms.TextBox()
		Me.pidsCTSCheck = New System.Windows.Forms.TextBox()
		Me.pidsRetryCount = New System.Windows.Forms.TextBox()
		Me.pidsDSRCheck = New System.Windows.Forms.TextBox()
		Me.pidsCOMSTS = New System.Windows.Forms.TextBox()
		Me.pidsERRSEN = New System.Windows.Forms.TextBox()
		Me.pidsstrPathFileName = New System.Windows.Forms.TextBox()
		Me.pidsPortNo = New System.Windows.Forms.ComboBox()
		Me._Label_50 = New System.Windows.Forms.Label()
		Me._Label_49 = New System.Windows.Forms.Label()
		Me._Frame_22 = New System.Windows.Forms.GroupBox()
		Me.ibbsStartY = New System.Windows.Forms.TextBox()
		Me.ibbsPortNo = New System.Windows.Forms.ComboBox()
		Me.ibbsstrPathFileName = New System.Windows.Forms.TextBox()
		Me.ibbsERRSEN = New System.Windows.Forms.TextBox()
		Me.ibbsCOMSTS = New System.Windows.Forms.TextBox()
		Me.ibbsDSRCheck = New System.Windows.Forms.TextBox()
		Me.ibbsRetryCount = New System.Windows.Forms.TextBox()
		Me.ibbsCTSCheck = New System.Windows.Forms.TextBox()
		Me.ibbsWidth = New System.Windows.Forms.TextBox()
		Me.ibbsHeith = New System.Windows.Forms.TextBox()
		Me.ibbsTimeOut = New System.Windows.Forms.TextBox()
		Me.ibbsComBufferSize = New System.Windows.Forms.TextBox()
		Me._Label_52 = New System.Windows.Forms.Label()
		Me._Label_51 = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage()
		Me._Frame_30 = New System.Windows.Forms.GroupBox()
		Me._cahcQConvStr_1 = New System.Windows.Forms.TextBox()
		Me._cahcQConvStr_0 = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.cahcConvMode = New System.Windows.Forms.ComboBox()
		Me.CharCodeConv = New System.Windows.Forms.Button()
		Me._cahcLabel_2 = New System.Windows.Forms.Label()
		Me._Frame_31 = New System.Windows.Forms.GroupBox()
		Me._JSJQConvStr_1 = New System.Windows.Forms.TextBox()
		Me._JSJQConvStr_0 = New System.Windows.Forms.TextBox()
		Me.JSJConvMode = New System.Windows.Forms.ComboBox()
		Me.JISconvSJIS = New System.Windows.Forms.Button()
		Me._JSJLabel_2 = New System.Windows.Forms.Label()
		Me._JSJLabel_1 = New System.Windows.Forms.Label()
		Me._JSJLabel_0 = New System.Windows.Forms.Label()
		Me.LbRetValue = New System.Windows.Forms.Label()
		Me.OpEVT_RXCHAR_Return = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OpSendBinaryData = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OpSendBinaryDataQR = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OpSendCommand = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OpSendData = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OpSendDataBCC = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.cepCheck = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.rbepCheck = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.repCheck = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.label = New System.Windows.Forms.Label()
		Me.Runningthread = New System.Windows.Forms.TextBox()
		Me.FramecrwComRXBufferClear.SuspendLayout()
		Me.Frame15.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame16.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.Frame20.SuspendLayout()
		Me.Frame21.SuspendLayout()
		Me.Frame22.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.bccEventGBox.SuspendLayout()
		Me.Frame14.SuspendLayout()
		Me.FrmEVT_RXCHAR_Return.SuspendLayout()
		Me.Frame19.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.Frame18.SuspendLayout()
		Me._SSTab1_TabPage5.SuspendLayout()
		Me._Frame_23.SuspendLayout()
		Me._Frame_22.SuspendLayout()
		Me._SSTab1_TabPage6.SuspendLayout()
		Me._Frame_30.SuspendLayout()
		Me._Frame_31.SuspendLayout()
		CType(Me.OpEVT_RXCHAR_Return, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OpSendBinaryData, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OpSendBinaryDataQR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OpSendCommand, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OpSendData, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OpSendDataBCC, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cepCheck, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.rbepCheck, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.repCheck, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ComRXBufferClear
		'
		Me.ComRXBufferClear.BackColor = System.Drawing.SystemColors.Control
		Me.ComRXBufferClear.Cursor = System.Windows.Forms.Cursors.Default
		Me.ComRXBufferClear.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ComRXBufferClear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ComRXBufferClear.Location = New System.Drawing.Point(60, 16)
		Me.ComRXBufferClear.Name = "ComRXBufferClear"
		Me.ComRXBufferClear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ComRXBufferClear.Size = New System.Drawing.Size(147, 25)
		Me.ComRXBufferClear.TabIndex = 244
		Me.ComRXBufferClear.Text = "crwComRXBufferClear"
		Me.ToolTip1.SetToolTip(Me.ComRXBufferClear, "COM受信バッファークリア関数 （シリアルポート受信バッファに格納されているす" & _
				"べてのデータを初期化（破棄）します。）")
		Me.ComRXBufferClear.UseVisualStyleBackColor = False
		'
		'OpenPort
		'
		Me.OpenPort.BackColor = System.Drawing.SystemColors.Control
		Me.OpenPort.Cursor = System.Windows.Forms.Cursors.Default
		Me.OpenPort.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpenPort.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpenPort.Location = New System.Drawing.Point(11, 20)
		Me.OpenPort.Name = "OpenPort"
		Me.OpenPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OpenPort.Size = New System.Drawing.Size(89, 23)
		Me.OpenPort.TabIndex = 122
		Me.OpenPort.Text = "crwOpenPort"
		Me.ToolTip1.SetToolTip(Me.OpenPort, "シリアルポートをオープンします。")
		Me.OpenPort.UseVisualStyleBackColor = False
		'
		'SendCommandRR
		'
		Me.SendCommandRR.BackColor = System.Drawing.SystemColors.Control
		Me.SendCommandRR.Cursor = System.Windows.Forms.Cursors.Default
		Me.SendCommandRR.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SendCommandRR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SendCommandRR.Location = New System.Drawing.Point(11, 22)
		Me.SendCommandRR.Name = "SendCommandRR"
		Me.SendCommandRR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SendCommandRR.Size = New System.Drawing.Size(177, 23)
		Me.SendCommandRR.TabIndex = 14
		Me.SendCommandRR.Text = "crwSendCommandRR"
		Me.ToolTip1.SetToolTip(Me.SendCommandRR, "Polling コマンド送受信関数  ")
		Me.SendCommandRR.UseVisualStyleBackColor = False
		'
		'scrParamLen
		'
		Me.scrParamLen.AcceptsReturn = True
		Me.scrParamLen.BackColor = System.Drawing.SystemColors.Window
		Me.scrParamLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrParamLen.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrParamLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrParamLen.Location = New System.Drawing.Point(550, 62)
		Me.scrParamLen.MaxLength = 0
		Me.scrParamLen.Name = "scrParamLen"
		Me.scrParamLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrParamLen.Size = New System.Drawing.Size(34, 21)
		Me.scrParamLen.TabIndex = 10
		Me.scrParamLen.Text = "0"
		Me.ToolTip1.SetToolTip(Me.scrParamLen, "ParamLen")
		'
		'_OpSendCommand_2
		'
		Me._OpSendCommand_2.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendCommand_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendCommand_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendCommand_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendCommand.SetIndex(Me._OpSendCommand_2, CType(2, Short))
		Me._OpSendCommand_2.Location = New System.Drawing.Point(198, 92)
		Me._OpSendCommand_2.Name = "_OpSendCommand_2"
		Me._OpSendCommand_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendCommand_2.Size = New System.Drawing.Size(155, 15)
		Me._OpSendCommand_2.TabIndex = 266
		Me._OpSendCommand_2.TabStop = True
		Me._OpSendCommand_2.Text = "crwSetResponseEventProc"
		Me.ToolTip1.SetToolTip(Me._OpSendCommand_2, "crwSendCommand関数の後にcrwSetResponseEventProc(コールバック)関数を実行します")
		Me._OpSendCommand_2.UseVisualStyleBackColor = False
		'
		'_OpSendCommand_1
		'
		Me._OpSendCommand_1.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendCommand_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendCommand_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendCommand_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendCommand.SetIndex(Me._OpSendCommand_1, CType(1, Short))
		Me._OpSendCommand_1.Location = New System.Drawing.Point(60, 92)
		Me._OpSendCommand_1.Name = "_OpSendCommand_1"
		Me._OpSendCommand_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendCommand_1.Size = New System.Drawing.Size(139, 15)
		Me._OpSendCommand_1.TabIndex = 265
		Me._OpSendCommand_1.TabStop = True
		Me._OpSendCommand_1.Text = "crwReceiveResponse"
		Me.ToolTip1.SetToolTip(Me._OpSendCommand_1, "crwSendCommand関数の後にcrwReceiveResponse関数を実行します")
		Me._OpSendCommand_1.UseVisualStyleBackColor = False
		'
		'_OpSendCommand_0
		'
		Me._OpSendCommand_0.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendCommand_0.Checked = True
		Me._OpSendCommand_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendCommand_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendCommand_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendCommand.SetIndex(Me._OpSendCommand_0, CType(0, Short))
		Me._OpSendCommand_0.Location = New System.Drawing.Point(12, 92)
		Me._OpSendCommand_0.Name = "_OpSendCommand_0"
		Me._OpSendCommand_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendCommand_0.Size = New System.Drawing.Size(39, 15)
		Me._OpSendCommand_0.TabIndex = 264
		Me._OpSendCommand_0.TabStop = True
		Me._OpSendCommand_0.Text = "Non"
		Me.ToolTip1.SetToolTip(Me._OpSendCommand_0, "Response関数を指定しません。")
		Me._OpSendCommand_0.UseVisualStyleBackColor = False
		'
		'scParamLen
		'
		Me.scParamLen.AcceptsReturn = True
		Me.scParamLen.BackColor = System.Drawing.SystemColors.Window
		Me.scParamLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scParamLen.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scParamLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scParamLen.Location = New System.Drawing.Point(550, 60)
		Me.scParamLen.MaxLength = 0
		Me.scParamLen.Name = "scParamLen"
		Me.scParamLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scParamLen.Size = New System.Drawing.Size(31, 21)
		Me.scParamLen.TabIndex = 19
		Me.scParamLen.Text = "0"
		Me.ToolTip1.SetToolTip(Me.scParamLen, "ParamLen")
		'
		'SendCommand
		'
		Me.SendCommand.BackColor = System.Drawing.SystemColors.Control
		Me.SendCommand.Cursor = System.Windows.Forms.Cursors.Default
		Me.SendCommand.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SendCommand.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SendCommand.Location = New System.Drawing.Point(11, 17)
		Me.SendCommand.Name = "SendCommand"
		Me.SendCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SendCommand.Size = New System.Drawing.Size(177, 23)
		Me.SendCommand.TabIndex = 18
		Me.SendCommand.Text = "crwSendCommand"
		Me.ToolTip1.SetToolTip(Me.SendCommand, "Pollingコマンド送信関数")
		Me.SendCommand.UseVisualStyleBackColor = False
		'
		'ReceiveResponse
		'
		Me.ReceiveResponse.BackColor = System.Drawing.SystemColors.Control
		Me.ReceiveResponse.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReceiveResponse.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ReceiveResponse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReceiveResponse.Location = New System.Drawing.Point(11, 22)
		Me.ReceiveResponse.Name = "ReceiveResponse"
		Me.ReceiveResponse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReceiveResponse.Size = New System.Drawing.Size(177, 23)
		Me.ReceiveResponse.TabIndex = 32
		Me.ReceiveResponse.Text = "crwReceiveResponse"
		Me.ToolTip1.SetToolTip(Me.ReceiveResponse, "Pollingコマンド受信関数")
		Me.ReceiveResponse.UseVisualStyleBackColor = False
		'
		'rdDataLen
		'
		Me.rdDataLen.AcceptsReturn = True
		Me.rdDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.rdDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdDataLen.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rdDataLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdDataLen.Location = New System.Drawing.Point(569, 66)
		Me.rdDataLen.MaxLength = 0
		Me.rdDataLen.Name = "rdDataLen"
		Me.rdDataLen.ReadOnly = True
		Me.rdDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdDataLen.Size = New System.Drawing.Size(32, 21)
		Me.rdDataLen.TabIndex = 50
		Me.rdDataLen.Text = "0"
		Me.ToolTip1.SetToolTip(Me.rdDataLen, "ParamLen")
		'
		'ReceiveData
		'
		Me.ReceiveData.BackColor = System.Drawing.SystemColors.Control
		Me.ReceiveData.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReceiveData.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ReceiveData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReceiveData.Location = New System.Drawing.Point(11, 22)
		Me.ReceiveData.Name = "ReceiveData"
		Me.ReceiveData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReceiveData.Size = New System.Drawing.Size(177, 23)
		Me.ReceiveData.TabIndex = 45
		Me.ReceiveData.Text = "crwReceiveData"
		Me.ToolTip1.SetToolTip(Me.ReceiveData, "シリアルポート受信バッファに格納されているデータを読み込みます。")
		Me.ReceiveData.UseVisualStyleBackColor = False
		'
		'TxtTimeSendData
		'
		Me.TxtTimeSendData.AcceptsReturn = True
		Me.TxtTimeSendData.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTimeSendData.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtTimeSendData.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtTimeSendData.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTimeSendData.Location = New System.Drawing.Point(16, 108)
		Me.TxtTimeSendData.MaxLength = 0
		Me.TxtTimeSendData.Name = "TxtTimeSendData"
		Me.TxtTimeSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtTimeSendData.Size = New System.Drawing.Size(33, 18)
		Me.TxtTimeSendData.TabIndex = 270
		Me.TxtTimeSendData.Text = "0"
		Me.TxtTimeSendData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolTip1.SetToolTip(Me.TxtTimeSendData, "レスポンスを取得するまでのWait Time ""ms""で指定してください。例:[0.5s→500ms]")
		'
		'_OpSendData_2
		'
		Me._OpSendData_2.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendData_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendData_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendData_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendData.SetIndex(Me._OpSendData_2, CType(2, Short))
		Me._OpSendData_2.Location = New System.Drawing.Point(54, 108)
		Me._OpSendData_2.Name = "_OpSendData_2"
		Me._OpSendData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendData_2.Size = New System.Drawing.Size(144, 18)
		Me._OpSendData_2.TabIndex = 269
		Me._OpSendData_2.TabStop = True
		Me._OpSendData_2.Text = "crwReceiveBinaryData"
		Me.ToolTip1.SetToolTip(Me._OpSendData_2, "crwSendDataWR/QR関数の後にcrwReceiveData関数を実行します")
		Me._OpSendData_2.UseVisualStyleBackColor = False
		'
		'_OpSendData_1
		'
		Me._OpSendData_1.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendData_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendData_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendData_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendData.SetIndex(Me._OpSendData_1, CType(1, Short))
		Me._OpSendData_1.Location = New System.Drawing.Point(54, 90)
		Me._OpSendData_1.Name = "_OpSendData_1"
		Me._OpSendData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendData_1.Size = New System.Drawing.Size(133, 18)
		Me._OpSendData_1.TabIndex = 268
		Me._OpSendData_1.TabStop = True
		Me._OpSendData_1.Text = "crwReceiveData"
		Me.ToolTip1.SetToolTip(Me._OpSendData_1, "crwSendDataWR/QR関数の後にcrwReceiveData関数を実行します")
		Me._OpSendData_1.UseVisualStyleBackColor = False
		'
		'_OpSendData_0
		'
		Me._OpSendData_0.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendData_0.Checked = True
		Me._OpSendData_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendData_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendData_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendData.SetIndex(Me._OpSendData_0, CType(0, Short))
		Me._OpSendData_0.Location = New System.Drawing.Point(16, 90)
		Me._OpSendData_0.Name = "_OpSendData_0"
		Me._OpSendData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendData_0.Size = New System.Drawing.Size(41, 16)
		Me._OpSendData_0.TabIndex = 267
		Me._OpSendData_0.TabStop = True
		Me._OpSendData_0.Text = "Non"
		Me.ToolTip1.SetToolTip(Me._OpSendData_0, "Receive関数を指定しません。")
		Me._OpSendData_0.UseVisualStyleBackColor = False
		'
		'SendDataQR
		'
		Me.SendDataQR.BackColor = System.Drawing.SystemColors.Control
		Me.SendDataQR.Cursor = System.Windows.Forms.Cursors.Default
		Me.SendDataQR.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SendDataQR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SendDataQR.Location = New System.Drawing.Point(11, 61)
		Me.SendDataQR.Name = "SendDataQR"
		Me.SendDataQR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SendDataQR.Size = New System.Drawing.Size(177, 23)
		Me.SendDataQR.TabIndex = 43
		Me.SendDataQR.Text = "crwSendDataQR"
		Me.ToolTip1.SetToolTip(Me.SendDataQR, "渡された文字列データを加工せずにシリアルポートへ出力します。ACK/NAK応答" & _
				"は待ちません。")
		Me.SendDataQR.UseVisualStyleBackColor = False
		'
		'sdDatalen
		'
		Me.sdDatalen.AcceptsReturn = True
		Me.sdDatalen.BackColor = System.Drawing.SystemColors.Window
		Me.sdDatalen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.sdDatalen.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.sdDatalen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.sdDatalen.Location = New System.Drawing.Point(563, 66)
		Me.sdDatalen.MaxLength = 0
		Me.sdDatalen.Name = "sdDatalen"
		Me.sdDatalen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.sdDatalen.Size = New System.Drawing.Size(34, 21)
		Me.sdDatalen.TabIndex = 37
		Me.sdDatalen.Text = "0"
		Me.ToolTip1.SetToolTip(Me.sdDatalen, "DataLen")
		'
		'SendDataWR
		'
		Me.SendDataWR.BackColor = System.Drawing.SystemColors.Control
		Me.SendDataWR.Cursor = System.Windows.Forms.Cursors.Default
		Me.SendDataWR.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SendDataWR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SendDataWR.Location = New System.Drawing.Point(10, 30)
		Me.SendDataWR.Name = "SendDataWR"
		Me.SendDataWR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SendDataWR.Size = New System.Drawing.Size(177, 23)
		Me.SendDataWR.TabIndex = 36
		Me.SendDataWR.Text = "crwSendDataWR"
		Me.ToolTip1.SetToolTip(Me.SendDataWR, "渡された文字列データを加工せずにシリアルポートへ出力し、機器からの応答(ACK)を" & _
				"受信します")
		Me.SendDataWR.UseVisualStyleBackColor = False
		'
		'rbdResDataLen
		'
		Me.rbdResDataLen.AcceptsReturn = True
		Me.rbdResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.rbdResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rbdResDataLen.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbdResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rbdResDataLen.Location = New System.Drawing.Point(556, 75)
		Me.rbdResDataLen.MaxLength = 0
		Me.rbdResDataLen.Name = "rbdResDataLen"
		Me.rbdResDataLen.ReadOnly = True
		Me.rbdResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbdResDataLen.Size = New System.Drawing.Size(34, 21)
		Me.rbdResDataLen.TabIndex = 99
		Me.rbdResDataLen.Text = "1024"
		Me.ToolTip1.SetToolTip(Me.rbdResDataLen, "ResDataLen")
		'
		'ReceiveBinaryData
		'
		Me.ReceiveBinaryData.BackColor = System.Drawing.SystemColors.Control
		Me.ReceiveBinaryData.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReceiveBinaryData.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ReceiveBinaryData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReceiveBinaryData.Location = New System.Drawing.Point(11, 22)
		Me.ReceiveBinaryData.Name = "ReceiveBinaryData"
		Me.ReceiveBinaryData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReceiveBinaryData.Size = New System.Drawing.Size(177, 23)
		Me.ReceiveBinaryData.TabIndex = 97
		Me.ReceiveBinaryData.Text = "crwReceiveBinaryData"
		Me.ToolTip1.SetToolTip(Me.ReceiveBinaryData, "バイナリデータ受信関数（シリアルポート受信バッファに格納されているデータをバイナ" & _
				"リ形式で読み込みます。）")
		Me.ReceiveBinaryData.UseVisualStyleBackColor = False
		'
		'_OpSendBinaryDataQR_2
		'
		Me._OpSendBinaryDataQR_2.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendBinaryDataQR_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendBinaryDataQR_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendBinaryDataQR_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendBinaryDataQR.SetIndex(Me._OpSendBinaryDataQR_2, CType(2, Short))
		Me._OpSendBinaryDataQR_2.Location = New System.Drawing.Point(54, 74)
		Me._OpSendBinaryDataQR_2.Name = "_OpSendBinaryDataQR_2"
		Me._OpSendBinaryDataQR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendBinaryDataQR_2.Size = New System.Drawing.Size(145, 15)
		Me._OpSendBinaryDataQR_2.TabIndex = 278
		Me._OpSendBinaryDataQR_2.TabStop = True
		Me._OpSendBinaryDataQR_2.Text = "crwSetCommEventProc"
		Me.ToolTip1.SetToolTip(Me._OpSendBinaryDataQR_2, "コールバック関数で通信イベントにてレスポンスを取得します（コールバック関数を事前に" & _
				"設定しといてください）")
		Me._OpSendBinaryDataQR_2.UseVisualStyleBackColor = False
		'
		'TxtTimeSendBinaryDataQR
		'
		Me.TxtTimeSendBinaryDataQR.AcceptsReturn = True
		Me.TxtTimeSendBinaryDataQR.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTimeSendBinaryDataQR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtTimeSendBinaryDataQR.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtTimeSendBinaryDataQR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTimeSendBinaryDataQR.Location = New System.Drawing.Point(14, 66)
		Me.TxtTimeSendBinaryDataQR.MaxLength = 0
		Me.TxtTimeSendBinaryDataQR.Name = "TxtTimeSendBinaryDataQR"
		Me.TxtTimeSendBinaryDataQR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtTimeSendBinaryDataQR.Size = New System.Drawing.Size(33, 18)
		Me.TxtTimeSendBinaryDataQR.TabIndex = 277
		Me.TxtTimeSendBinaryDataQR.Text = "0"
		Me.TxtTimeSendBinaryDataQR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolTip1.SetToolTip(Me.TxtTimeSendBinaryDataQR, "レスポンスを取得するまでのWait Time ""ms""で指定してください。例:[0.5s→500ms]")
		'
		'SendBinaryDataQR
		'
		Me.SendBinaryDataQR.BackColor = System.Drawing.SystemColors.Control
		Me.SendBinaryDataQR.Cursor = System.Windows.Forms.Cursors.Default
		Me.SendBinaryDataQR.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SendBinaryDataQR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SendBinaryDataQR.Location = New System.Drawing.Point(10, 23)
		Me.SendBinaryDataQR.Name = "SendBinaryDataQR"
		Me.SendBinaryDataQR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SendBinaryDataQR.Size = New System.Drawing.Size(177, 23)
		Me.SendBinaryDataQR.TabIndex = 93
		Me.SendBinaryDataQR.Text = "crwSendBinaryDataQR"
		Me.ToolTip1.SetToolTip(Me.SendBinaryDataQR, "バイナリデータ送信関数QR（渡されたバイナリデータを一切加工せずシリアルポートへ出" & _
				"力します。（ACK/NAK応答は待たない。））")
		Me.SendBinaryDataQR.UseVisualStyleBackColor = False
		'
		'sbdqSendDataLen
		'
		Me.sbdqSendDataLen.AcceptsReturn = True
		Me.sbdqSendDataLen.BackColor = System.Drawing.SystemColors.Window
		Me.sbdqSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.sbdqSendDataLen.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.sbdqSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.sbdqSendDataLen.Location = New System.Drawing.Point(555, 66)
		Me.sbdqSendDataLen.MaxLength = 0
		Me.sbdqSendDataLen.Name = "sbdqSendDataLen"
		Me.sbdqSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.sbdqSendDataLen.Size = New System.Drawing.Size(34, 21)
		Me.sbdqSendDataLen.TabIndex = 92
		Me.sbdqSendDataLen.Text = "95"
		Me.ToolTip1.SetToolTip(Me.sbdqSendDataLen, "SendDataLen")
		'
		'_OpEVT_RXCHAR_Return_2
		'
		Me._OpEVT_RXCHAR_Return_2.BackColor = System.Drawing.SystemColors.Control
		Me._OpEVT_RXCHAR_Return_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpEVT_RXCHAR_Return_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpEVT_RXCHAR_Return_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_2, CType(4, Short))
		Me._OpEVT_RXCHAR_Return_2.Location = New System.Drawing.Point(18, 55)
		Me._OpEVT_RXCHAR_Return_2.Name = "_OpEVT_RXCHAR_Return_2"
		Me._OpEVT_RXCHAR_Return_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpEVT_RXCHAR_Return_2.Size = New System.Drawing.Size(143, 18)
		Me._OpEVT_RXCHAR_Return_2.TabIndex = 236
		Me._OpEVT_RXCHAR_Return_2.TabStop = True
		Me._OpEVT_RXCHAR_Return_2.Text = "crwReceiveDataBCC"
		Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_2, "crwReceiveDataBCC(電文データ受信関数)")
		Me._OpEVT_RXCHAR_Return_2.UseVisualStyleBackColor = False
		'
		'_OpEVT_RXCHAR_Return_1
		'
		Me._OpEVT_RXCHAR_Return_1.BackColor = System.Drawing.SystemColors.Control
		Me._OpEVT_RXCHAR_Return_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpEVT_RXCHAR_Return_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpEVT_RXCHAR_Return_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_1, CType(1, Short))
		Me._OpEVT_RXCHAR_Return_1.Location = New System.Drawing.Point(18, 36)
		Me._OpEVT_RXCHAR_Return_1.Name = "_OpEVT_RXCHAR_Return_1"
		Me._OpEVT_RXCHAR_Return_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpEVT_RXCHAR_Return_1.Size = New System.Drawing.Size(143, 18)
		Me._OpEVT_RXCHAR_Return_1.TabIndex = 233
		Me._OpEVT_RXCHAR_Return_1.TabStop = True
		Me._OpEVT_RXCHAR_Return_1.Text = "crwReceiveData"
		Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_1, "crwReceiveData(データ受信関数)")
		Me._OpEVT_RXCHAR_Return_1.UseVisualStyleBackColor = False
		'
		'cepCheckAll
		'
		Me.cepCheckAll.BackColor = System.Drawing.SystemColors.Control
		Me.cepCheckAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cepCheckAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cepCheckAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheckAll.Location = New System.Drawing.Point(519, 10)
		Me.cepCheckAll.Name = "cepCheckAll"
		Me.cepCheckAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cepCheckAll.Size = New System.Drawing.Size(76, 18)
		Me.cepCheckAll.TabIndex = 169
		Me.cepCheckAll.Text = "All Events"
		Me.ToolTip1.SetToolTip(Me.cepCheckAll, "ALLイベント[0xFFFFFFFF]")
		Me.cepCheckAll.UseVisualStyleBackColor = False
		'
		'_cepCheck_8
		'
		Me._cepCheck_8.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_8.Checked = True
		Me._cepCheck_8.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_8, CType(8, Short))
		Me._cepCheck_8.Location = New System.Drawing.Point(175, 68)
		Me._cepCheck_8.Name = "_cepCheck_8"
		Me._cepCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_8.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_8.TabIndex = 168
		Me._cepCheck_8.Text = "EVT_CRW_BREAK"
		Me.ToolTip1.SetToolTip(Me._cepCheck_8, "Break信号を検出した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00008000]")
		Me._cepCheck_8.UseVisualStyleBackColor = False
		'
		'_cepCheck_7
		'
		Me._cepCheck_7.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_7, CType(7, Short))
		Me._cepCheck_7.Location = New System.Drawing.Point(175, 52)
		Me._cepCheck_7.Name = "_cepCheck_7"
		Me._cepCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_7.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_7.TabIndex = 167
		Me._cepCheck_7.Text = "EVT_CRW_RLSD"
		Me.ToolTip1.SetToolTip(Me._cepCheck_7, "RLSD (受信線信号検出)信号の状態が 変わった。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00004000]")
		Me._cepCheck_7.UseVisualStyleBackColor = False
		'
		'_cepCheck_0
		'
		Me._cepCheck_0.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_0.Checked = True
		Me._cepCheck_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_0, CType(0, Short))
		Me._cepCheck_0.Location = New System.Drawing.Point(8, 22)
		Me._cepCheck_0.Name = "_cepCheck_0"
		Me._cepCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_0.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_0.TabIndex = 166
		Me._cepCheck_0.Text = "EVT_CRW_RXCHAR"
		Me.ToolTip1.SetToolTip(Me._cepCheck_0, "入力バッファにデータを受信した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00000001]")
		Me._cepCheck_0.UseVisualStyleBackColor = False
		'
		'_cepCheck_1
		'
		Me._cepCheck_1.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_1, CType(1, Short))
		Me._cepCheck_1.Location = New System.Drawing.Point(8, 38)
		Me._cepCheck_1.Name = "_cepCheck_1"
		Me._cepCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_1.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_1.TabIndex = 165
		Me._cepCheck_1.Text = "EVT_CRW_TXEMPTY"
		Me.ToolTip1.SetToolTip(Me._cepCheck_1, "出力バッファの最後の文字を送信した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00000004]")
		Me._cepCheck_1.UseVisualStyleBackColor = False
		'
		'_cepCheck_2
		'
		Me._cepCheck_2.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_2.Checked = True
		Me._cepCheck_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_2, CType(2, Short))
		Me._cepCheck_2.Location = New System.Drawing.Point(8, 54)
		Me._cepCheck_2.Name = "_cepCheck_2"
		Me._cepCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_2.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_2.TabIndex = 164
		Me._cepCheck_2.Text = "EVT_CRW_ERR_FRAME"
		Me.ToolTip1.SetToolTip(Me._cepCheck_2, "フレーミングエラーが発生した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00000100]")
		Me._cepCheck_2.UseVisualStyleBackColor = False
		'
		'_cepCheck_3
		'
		Me._cepCheck_3.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_3.Checked = True
		Me._cepCheck_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_3, CType(3, Short))
		Me._cepCheck_3.Location = New System.Drawing.Point(8, 70)
		Me._cepCheck_3.Name = "_cepCheck_3"
		Me._cepCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_3.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_3.TabIndex = 163
		Me._cepCheck_3.Text = "EVT_CRW_ERR_OVERRUN"
		Me.ToolTip1.SetToolTip(Me._cepCheck_3, "オーバーランエラーが発生した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00000200]")
		Me._cepCheck_3.UseVisualStyleBackColor = False
		'
		'_cepCheck_4
		'
		Me._cepCheck_4.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_4.Checked = True
		Me._cepCheck_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_4, CType(4, Short))
		Me._cepCheck_4.Location = New System.Drawing.Point(8, 86)
		Me._cepCheck_4.Name = "_cepCheck_4"
		Me._cepCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_4.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_4.TabIndex = 162
		Me._cepCheck_4.Text = "EVT_CRW_ERR_PARITY"
		Me.ToolTip1.SetToolTip(Me._cepCheck_4, "パリティエラーが発生した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00000400]")
		Me._cepCheck_4.UseVisualStyleBackColor = False
		'
		'_cepCheck_5
		'
		Me._cepCheck_5.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_5, CType(5, Short))
		Me._cepCheck_5.Location = New System.Drawing.Point(175, 20)
		Me._cepCheck_5.Name = "_cepCheck_5"
		Me._cepCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_5.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_5.TabIndex = 161
		Me._cepCheck_5.Text = "EVT_CRW_CTS"
		Me.ToolTip1.SetToolTip(Me._cepCheck_5, "CTS (送信可) 信号の状態が変わった。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00001000]")
		Me._cepCheck_5.UseVisualStyleBackColor = False
		'
		'_cepCheck_6
		'
		Me._cepCheck_6.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_6.Checked = True
		Me._cepCheck_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_6, CType(6, Short))
		Me._cepCheck_6.Location = New System.Drawing.Point(175, 36)
		Me._cepCheck_6.Name = "_cepCheck_6"
		Me._cepCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_6.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_6.TabIndex = 160
		Me._cepCheck_6.Text = "EVT_CRW_DSR"
		Me.ToolTip1.SetToolTip(Me._cepCheck_6, "DSR (データセットレディ) 信号の状態が変わった。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00002000]")
		Me._cepCheck_6.UseVisualStyleBackColor = False
		'
		'_cepCheck_9
		'
		Me._cepCheck_9.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_9, CType(9, Short))
		Me._cepCheck_9.Location = New System.Drawing.Point(175, 84)
		Me._cepCheck_9.Name = "_cepCheck_9"
		Me._cepCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_9.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_9.TabIndex = 159
		Me._cepCheck_9.Text = "EVT_CRW_RING"
		Me.ToolTip1.SetToolTip(Me._cepCheck_9, "呼び出し信号を検出した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[0x00010000]")
		Me._cepCheck_9.UseVisualStyleBackColor = False
		'
		'SetCommEventProc
		'
		Me.SetCommEventProc.BackColor = System.Drawing.SystemColors.Control
		Me.SetCommEventProc.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetCommEventProc.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SetCommEventProc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetCommEventProc.Location = New System.Drawing.Point(3, 20)
		Me.SetCommEventProc.Name = "SetCommEventProc"
		Me.SetCommEventProc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SetCommEventProc.Size = New System.Drawing.Size(183, 23)
		Me.SetCommEventProc.TabIndex = 116
		Me.SetCommEventProc.Text = "crwSetCommEventProc"
		Me.ToolTip1.SetToolTip(Me.SetCommEventProc, "通信イベントハンドラ登録関数（通信イベント用のコールバック関数を登録します。）")
		Me.SetCommEventProc.UseVisualStyleBackColor = False
		'
		'repCheckAll
		'
		Me.repCheckAll.BackColor = System.Drawing.SystemColors.Control
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
		InitializeComponentPart6()
		InitializeComponentPart7()
	End Sub
#End Region
End Class
End Namespace
