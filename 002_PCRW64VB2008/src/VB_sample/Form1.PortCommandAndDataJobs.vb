' Handles the form's port, command and data buttons and the results that come back for them. Each
' click handler reads its tab's input controls, builds a Crw...Function object that carries a
' matching ...ResultInvoker delegate, and passes it to CallCrwFunction. The invoker casts the
' generic CrwFunction back to its concrete type and uses BeginInvoke to queue the matching
' ...Result method on the form's thread, passing the return code and any output pointers. Result
' methods update the return-value labels and release the unmanaged strings or buffers allocated
' for the call. On success some of them go on to run another click handler. Opening and closing a
' port keep PortFlag and PortCount in step.
Imports System
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Namespace VB_sample
Partial Class Form1
	Inherits System.Windows.Forms.Form
	'------------------------------------------------------------
	' Call Back Functions for Thread safe
	'------------------------------------------------------------
	Public Sub crwOpenPortResult( _
		ByVal ret As Short, _
		ByVal iPortNo As Short)

		' Runs on the form's thread through crwOpenPortResultInvoker. When ret is 0, it selects in
		' each tab's port combo box the first item whose numeric value equals the port typed in
		' opPortNo. For example, opPortNo "3" selects item "3". A combo box with no matching item
		' keeps its current selection, and CDbl throws if opPortNo.Text is not numeric.
		Dim i As Short
		' The label shows the button caption in quotes, e.g. a caption Open gives ReturnValue:
		' "Open".
		LbRetValue.Text = "ReturnValue: " & Chr(34) & OpenPort.Text & Chr(34)
		If ret = 0 Then
			' Val reads only the leading number of the item text, so item "3" compares equal to
			' 3.0. The same search is repeated for every tab's port list below.
			For i = 0 To cpPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(cpPortNo, i)) = CDbl(opPortNo.Text) Then
					cpPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To scrPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(scrPortNo, i)) = CDbl(opPortNo.Text) Then
					scrPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To scPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(scPortNo, i)) = CDbl(opPortNo.Text) Then
					scPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To rrPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(rrPortNo, i)) = CDbl(opPortNo.Text) Then
					rrPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To sdPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(sdPortNo, i)) = CDbl(opPortNo.Text) Then
					sdPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To rdPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(rdPortNo, i)) = CDbl(opPortNo.Text) Then
					rdPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To sbdqPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(sbdqPortNo, i)) = CDbl(opPortNo.Text) Then
					sbdqPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To rbdPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(rbdPortNo, i)) = CDbl(opPortNo.Text) Then
					rbdPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To repPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(repPortNo, i)) = CDbl(opPortNo.Text) Then
					repPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To cepPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(cepPortNo, i)) = CDbl(opPortNo.Text) Then
					cepPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To sdrrPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(sdrrPortNo, i)) = CDbl(opPortNo.Text) Then
					sdrrPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To sdbccPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(sdbccPortNo, i)) = CDbl(opPortNo.Text) Then
					sdbccPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To rdbccPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(rdbccPortNo, i)) = CDbl(opPortNo.Text) Then
					rdbccPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To bccPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(bccPortNo, i)) = CDbl(opPortNo.Text) Then
					bccPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To crxbcPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(crxbcPortNo, i)) = CDbl(opPortNo.Text) Then
					crxbcPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To ibbsPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(ibbsPortNo, i)) = CDbl(opPortNo.Text) Then
					ibbsPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			For i = 0 To pidsPortNo.Items.Count - 1
				If Val(Compatibility.VB6.GetItemString(pidsPortNo, i)) = CDbl(opPortNo.Text) Then
					pidsPortNo.SelectedIndex = i
					Exit For
				End If
			Next i
			' PortFlag is zero-based, so port 1 sets PortFlag(0). The flag and PortCount use the
			' port number returned with the result, while the combo matching above uses
			' opPortNo.Text.
			PortFlag(iPortNo - 1) = True
			PortCount = PortCount + 1
		End If
		' RetVal shows the raw return code for every outcome, failures included.
		RetVal.Text = ret.ToString()
	End Sub

	Public Sub crwOpenPortResultInvoker(ByVal crwFunction As CrwFunction)

		' The implicit narrowing conversion requires the object to be a CrwOpenPortFunction; any
		' other CrwFunction raises InvalidCastException.
		Dim param As CrwOpenPortFunction = crwFunction

		' BeginInvoke queues crwOpenPortResult on the thread that owns the form's handle and
		' returns without waiting, so the controls are only touched from that thread whichever
		' thread calls the invoker. The boxed arguments must match the handler's parameters in
		' order and type.
		BeginInvoke(New CrwOpenPortResultHandler(AddressOf Me.crwOpenPortResult), New Object(){ _
			param._ret, _
			param._iPortNo})

	End Sub

	'------------------------------------------------------------
	'ClosePort
	'------------------------------------------------------------
	Private Sub ClosePort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClosePort.Click

		Dim PortNo As Short
		'--------------------------------------------------
		'ReturnInitialize
		'--------------------------------------------------
		RetMsgInitialize()
		' cpPortNo is preselected by crwOpenPortResult after a successful open. Val gives 0 for
		' blank or non-numeric text, and a value outside the Short range throws OverflowException
		' on assignment.
		PortNo = Val(cpPortNo.Text)
		RetMsgInitialize()
		' The button is disabled only while CallCrwFunction runs; the outcome is reported through
		' crwClosePortResultInvoker rather than returned here.
		ClosePort.Enabled = False
		CallCrwFunction(New CrwClosePortFunction(PortNo, AddressOf crwClosePortResultInvoker))
		ClosePort.Enabled = True
		ClosePort.Select()
	End Sub

	Public Sub crwClosePortResult( _
		ByVal ret As Short, _
		ByVal iPortNo As Short)

		' Only a zero return clears the port's flag and decrements PortCount, mirroring the
		' increment in crwOpenPortResult. A failed close leaves both unchanged.
		If ret = 0 Then
			PortFlag(iPortNo - 1) = False
			PortCount = PortCount - 1
		End If
		DisplayResult(ret, ClosePort.Text)
	End Sub

	Public Sub crwClosePortResultInvoker(ByVal crwFunction As CrwFunction)

		Dim param As CrwClosePortFunction = crwFunction

		BeginInvoke(New CrwClosePortResultHandler(AddressOf Me.crwClosePortResult), New Object(){ _
			param._ret, _
			param._iPortNo})

	End Sub

	Private Sub SendCommandRR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendCommandRR.Click

		Dim bpCOMSTS As String
		' Empty ANSI BSTRs are allocated as output slots for status, error sense and response
		' data. The call object carries them, and crwSendCommandRRResult frees them with
		' Marshal.FreeBSTR.
		Dim lpCOMSTS As System.IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim bpERRSEN As String
		Dim lpERRSEN As System.IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim iDSRCheck, iParamLen, iPortNo, iRecMode As Short
		Dim iBusyTimeOut As Integer
		Dim CmdCode, CmdParam As String
		Dim iTimeOut As Integer
		Dim bpResDATA As String
		Dim lpResDATA As System.IntPtr = ConvertStringToAnsiBSTR(String.Empty)

		' SendCommand_Click sets SendFlag to 1; the other handlers in this file that set it use 0.
		SendFlag = 0

		scrCOMSTS.Text = ""
		scrERRSEN.Text = ""
		scrResDATA.Text = ""

		bpCOMSTS = ""
		bpERRSEN = ""
		bpResDATA = ""

		'--------------------------------------------------
		'ReturnInitialize
		'--------------------------------------------------
		RetMsgInitialize()

		'Data Get
		iPortNo = Val(scrPortNo.Text)
		' Fields read with Val fall back to 0 on blank or non-numeric text. The timeouts use
		' Integer.Parse, which throws FormatException on such input before anything is sent.
		iRecMode = Val(scrRecMode.Text)
		iTimeOut = Integer.Parse(scrTimeOut.Text)
		iBusyTimeOut = Integer.Parse(scrBusyTimeOut.Text)
		iDSRCheck = Val(scrDSRCheck.Text)
		CmdCode = scrCmdCode.Text
		CmdParam = scrCmdParam.Text
		iParamLen = Val(scrParamLen.Text)

		SendCommandRR.Enabled = False
		' The parameter length is passed as typed in scrParamLen, not derived from the length of
		' CmdParam.
		CallCrwFunction(New CrwSendCommandRRFunction(iPortNo, iRecMode, iTimeOut, iBusyTimeOut, iDSRCheck, CmdCode, CmdParam, iParamLen, lpCOMSTS, lpERRSEN, lpResDATA, AddressOf crwSendCommandRRResultInvoker))
		SendCommandRR.Select()
		SendCommandRR.Enabled = True
		SendCommandRR.Select()

	End Sub

	Public Sub crwSendCommandRRResult( _
		ByVal ret As Short, _
		ByVal bpCOMSTS As System.IntPtr, _
		ByVal bpERRSEN As System.IntPtr, _
		ByVal bpResDATA As System.IntPtr)

		LbRetValue.Text = "ReturnValue: " & Chr(34) & SendCommandRR.Text & Chr(34)

		' The outputs are shown only on success, but all three buffers are freed below for every
		' return code, so each BSTR is released once per call.
		If ret = 0 Then
			scrCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS)
			scrERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN)
			scrResDATA.Text = ConvertAnsiBSTRToString(bpResDATA)
			' The tooltip repeats the response text, so long data can be read in full on hover.
			ToolTip1.SetToolTip(scrResDATA, scrResDATA.Text)
		End If

		RetVal.Text = ret.ToString()
		Marshal.FreeBSTR(bpCOMSTS)
		Marshal.FreeBSTR(bpERRSEN)
		Marshal.FreeBSTR(bpResDATA)

		DisplayResult(ret, SendCommandRR.Text)
		SendCommandRR.Select()
	End Sub

	Public Sub crwSendCommandRRResultInvoker(ByVal crwFunction As CrwFunction)

		Dim param As CrwSendCommandRRFunction = crwFunction

		' The output pointers are forwarded as IntPtr values, and crwSendCommandRRResult takes
		' responsibility for freeing them.
		BeginInvoke(New CrwSendCommandRRResultHandler(AddressOf Me.crwSendCommandRRResult), New Object(){ _
			param._ret, _
			param._bpCOMSTS, _
			param._bpERRSEN, _
			param._bpResDATA})

	End Sub

	Private Sub SendCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendCommand.Click

		Dim iPortNo As Short
		Dim iTimeOut As Integer
		Dim iDSRCheck, iParamLen As Short
		Dim CmdCode, CmdParam As String

		SendFlag = 1

		'--------------------------------------------------
		'ReturnInitialize
		'--------------------------------------------------
		RetMsgInitialize()

		'Data Get
		iPortNo = Val(scPortNo.Text)
		iTimeOut = Integer.Parse(scTimeOut.Text)
		iDSRCheck = Val(scDSRCheck.Text)
		CmdCode = scCmdCode.Text
		CmdParam = scCmdParam.Text
		iParamLen = Val(scParamLen.Text)
		' SendCommand passes no output buffers. A response is fetched separately, by
		' ReceiveResponse or by the response-event setup that crwSendCommandResult can chain to.
		SendCommand.Enabled = False

		'------------------------------------------------------------

		CallCrwFunction(New CrwSendCommandFunction(iPortNo, iTimeOut, iDSRCheck, CmdCode, CmdParam, iParamLen, AddressOf crwSendCommandResultInvoker))
		SendCommand.Enabled = True

		SendCommand.Select()

	End Sub

	Public Sub crwSendCommandResult(ByVal ret As Short)

		LbRetValue.Text = "ReturnValue: " & Chr(34) & SendCommand.Text & Chr(34)

		If ret = 0 Then
			ToolTip1.SetToolTip(scrResDATA, scrResDATA.Text)
		End If

		RetVal.Text = ret.ToString()

		DisplayResult(ret, SendCommand.Text)

		' On success the option buttons choose a follow-up. _OpSendCommand_1 runs
		' ReceiveResponse_Click directly, and _OpSendCommand_2 switches to tab index 4 and
		' configures that tab before running SetResponseEventProc_Click. With neither checked,
		' nothing follows.
		If ret = 0 Then
			If _OpSendCommand_1.Checked = True Then
				ReceiveResponse_Click(ReceiveResponse, New System.EventArgs())
			ElseIf _OpSendCommand_2.Checked = True Then
				SSTab1.SelectedIndex = 4
				repRecMode.Text = "1"
				repCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked

				' The tab is set up before SetResponseEventProc_Click is called, so these values
				' are in place when it runs. _repCheck_0 and _repCheck_3 through _repCheck_9 are
				' checked, _repCheck_1 and _repCheck_2 are cleared, CheckAll is cleared and the
				' receive mode is "1".
				_repCheck_0.CheckState = System.Windows.Forms.CheckState.Checked
				_repCheck_1.CheckState = System.Windows.Forms.CheckState.Unchecked
				_repCheck_2.CheckState = System.Windows.Forms.CheckState.Unchecked

				_repCheck_3.CheckState = System.Windows.Forms.CheckState.Checked
				_repCheck_4.CheckState = System.Windows.Forms.CheckState.Checked
				_repCheck_5.CheckState = System.Windows.Forms.CheckState.Checked
				_repCheck_6.CheckState = System.Windows.Forms.CheckState.Checked
				_repCheck_7.CheckState = System.Windows.Forms.CheckState.Checked
				_repCheck_8.CheckState = System.Windows.Forms.CheckState.Checked
				_repCheck_9.CheckState = System.Windows.Forms.CheckState.Checked

				SetResponseEventProc_Click(SetResponseEventProc, New System.EventArgs())
			End If
		End If

	End Sub

	Public Sub crwSendCommandResultInvoker(ByVal crwFunction As CrwFunction)

		Dim param As CrwSendCommandFunction = crwFunction

		BeginInvoke(New CrwSendCommandResultHandler(AddressOf Me.crwSendCommandResult), New Object(){ _
			param._ret})

	End Sub

	'------------------------------------------------------------
	Private Sub ReceiveResponse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveResponse.Click

		' Three empty ANSI BSTRs go out as output slots; crwReceiveResponseResult converts each
		' one and releases it with DeleteAnsiBSTR.
		Dim lpCOMSTS As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim lpERRSEN As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim lpResDATA As IntPtr = ConvertStringToAnsiBSTR(String.Empty)

		SendFlag = 0

		rrCOMSTS.Text = ""
		rrERRSEN.Text = ""
		rrResDATA.Text = ""

		'--------------------------------------------------
		'ReturnInitialize
		'--------------------------------------------------
		RetMsgInitialize()

		'Data Get
		Dim iPortNo As Short
		Dim iRecMode As Short
		Dim iTimeOut As Integer
		Dim iDSRCheck As Short
		iPortNo = Val(rrPortNo.Text)
		iRecMode = Val(rrRecMode.Text)
		iTimeOut = Integer.Parse(rrTimeOut.Text)
		iDSRCheck = Val(rrDSRCheck.Text)

		ReceiveResponse.Enabled = False
		CallCrwFunction(New CrwReceiveResponseFunction(iPortNo, iRecMode, iTimeOut, iDSRCheck, lpCOMSTS, lpERRSEN, lpResDATA, AddressOf crwReceiveResponseResultInvoker))
		ReceiveResponse.Enabled = True

		ReceiveResponse.Select()


	End Sub

	Public Sub crwReceiveResponseResult( _
		ByVal ret As Short, _
		ByVal bpCOMSTS As System.IntPtr, _
		ByVal bpERRSEN As System.IntPtr, _
		ByVal bpResDATA As System.IntPtr)

		Dim sCOMSTS, sERRSEN, sResDATA As String

		sCOMSTS = ""
		sERRSEN = ""
		sResDATA = ""

		LbRetValue.Text = "ReturnValue: " & Chr(34) & ReceiveResponse.Text & Chr(34)

		' Unlike crwSendCommandRRResult, the outputs are converted and shown whatever ret is. Each
		' pointer is converted before it is deleted, so its text is copied into a managed string
		' first.
		sCOMSTS = ConvertAnsiBSTRToString(bpCOMSTS)
		DeleteAnsiBSTR(bpCOMSTS)

		sERRSEN = ConvertAnsiBSTRToString(bpERRSEN)
		DeleteAnsiBSTR(bpERRSEN)

		sResDATA = ConvertAnsiBSTRToString(bpResDATA)
		DeleteAnsiBSTR(bpResDATA)

		rrCOMSTS.Text = sCOMSTS
		rrERRSEN.Text = sERRSEN
		rrResDATA.Text = sResDATA
		ToolTip1.SetToolTip(rrResDATA, sResDATA)


		DisplayResult(ret, ReceiveResponse.Text)
	End Sub

	Public Sub crwReceiveResponseResultInvoker(ByVal crwFunction As CrwFunction)

		Dim param As CrwReceiveResponseFunction = crwFunction

		BeginInvoke(New CrwReceiveResponseResultHandler(AddressOf Me.crwReceiveResponseResult), New Object(){ _
			param._ret, _
			param._bpCOMSTS, _
			param._bpERRSEN, _
			param._bpResDATA})

	End Sub

	Private Sub SendDataWR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataWR.Click

		Dim iPortNo As Short
		Dim sData As String
		Dim iDatalen As Short
		Dim iTimeOut As Integer
		Dim iDSRCheck As Short
		Dim TmpSdData As IntPtr

		SendFlag = 0

		'--------------------------------------------------
		'ReturnInitialize
		'--------------------------------------------------
		RetMsgInitialize()

		' The WR and QR handlers read the same sd* input controls.
		iPortNo = Val(sdPortNo.Text)
		iTimeOut = Integer.Parse(sdTimeOut.Text)
		iDSRCheck = Val(sdDSRCheck.Text)

		' Setting if sending binary Data is checked
		If ChksdDataBin.Checked Then

			' Send Data Length is Even or Not 
			If Len(TxtSdDataBin.Text) Mod 2 <> 0 Then
				' Hex text of odd length is rejected with a message box before anything is
				' allocated or sent.
				MsgBox("データが偶数ではありません")
				Exit Sub
			End If

			Dim i As Short = 1
			Dim TmpHex, TmpChr As String
			TmpChr = ""
			' Each pair of hex digits becomes one character. For "4142", Mid gives "41" and
			' Chr(&h41) is "A", then "42" gives "B", so sdData becomes "AB". A pair that is not
			' hex makes CInt throw.
			For i = 1 To Len(TxtSdDataBin.Text) Step 2
				TmpHex = Mid(TxtSdDataBin.Text, i, 2)
				TmpChr = TmpChr & Chr(CInt("&h" & TmpHex))
			Next i
			sdData.Text = TmpChr
		End If

		sData = sdData.Text
		' The length sent is the number typed in sdDatalen, not the length of sData or of the
		' decoded binary text.
		iDatalen = Val(sdDatalen.Text)

		' StringToHGlobalAnsi copies sData into unmanaged memory using the system ANSI code page.
		' The pointer travels in the call object, and crwSendDataWRResult releases it with
		' FreeHGlobal.
		TmpSdData = Marshal.StringToHGlobalAnsi(sData)
		SendDataWR.Enabled = False
		CallCrwFunction(New CrwSendDataWRFunction(iPortNo, iTimeOut, iDSRCheck, TmpSdData, iDatalen, AddressOf crwSendDataWRResultInvoker))
		SendDataWR.Enabled = True
		SendDataWR.Select()

	End Sub

	Public Sub crwSendDataWRResult(ByVal ret As Short, ByVal UnmanagedBuff As System.IntPtr)

		LbRetValue.Text = "ReturnValue: " & Chr(34) & SendDataWR.Text & Chr(34)
		' Frees the buffer allocated in SendDataWR_Click for every return code, so each send
		' releases its own allocation once.
		Marshal.FreeHGlobal(UnmanagedBuff)

		DisplayResult(ret, SendDataWR.Text)
	End Sub

	Public Sub crwSendDataWRResultInvoker(ByVal crwFunction As CrwFunction)

		Dim param As CrwSendDataWRFunction = crwFunction

		' _lpData holds the pointer allocated in the click handler, which lets the result handler
		' free it.
		BeginInvoke(New CrwSendDataWRResultHandler(AddressOf Me.crwSendDataWRResult), New Object(){ _
			param._ret, _
			param._lpData})

	End Sub

	Private Sub SendDataQR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataQR.Click

		Dim iPortNo As Short
		Dim sData As String
		Dim iDatalen As Short
		Dim iTimeOut As Integer
		Dim iDSRCheck As Short
		Dim TmpSdData As IntPtr

		SendFlag = 0

		'--------------------------------------------------
		'ReturnInitialize
		'--------------------------------------------------
		RetMsgInitialize()

		iPortNo = Val(sdPortNo.Text)
		iTimeOut = Integer.Parse(sdTimeOut.Text)
		iDSRCheck = Val(sdDSRCheck.Text)

		' Setting if sending binary Data is checked
		If ChksdDataBin.Checked Then

			' Up to now, only even binary data can be allowed.
			If Len(TxtSdDataBin.Text) Mod 2 <> 0 Then
				MsgBox("データが偶数ではありません")
				Exit Sub
			End If

			Dim i As Short = 1
			Dim TmpHex, TmpChr As String
			TmpChr = ""
			For i = 1 To Len(TxtSdDataBin.Text) Step 2
				TmpHex = Mid(TxtSdDataBin.Text, i, 2)
				TmpChr = TmpChr & Chr(CInt("&h" & TmpHex))
			Next i
			sdData.Text = TmpChr
		End If

		sData = sdData.Text
		iDatalen = Val(sdDatalen.Text)

		' The ownership rule matches the WR path: crwSendDataQRResult frees this buffer.
		TmpSdData = Marshal.StringToHGlobalAnsi(sData)

		SendDataQR.Enabled = False
		CallCrwFunction(New CrwSendDataQRFunction(iPortNo, iTimeOut, iDSRCheck, TmpSdData, iDatalen, AddressOf crwSendDataQRResultInvoker))
		SendDataQR.Enabled = True
		SendDataQR.Select()

	End Sub

	Public Sub crwSendDataQRResult(ByVal ret As Short, ByVal UnmanagedBuff As System.IntPtr)

		LbRetValue.Text = "ReturnValue: " & Chr(34) & SendDataQR.Text & Chr(34)
		If ret = 0 Then
			ToolTip1.SetToolTip(scrResDATA, scrResDATA.Text)
		End If
		'インスタンス解放
		Marshal.FreeHGlobal(UnmanagedBuff)
		RetVal.Text = ret.ToString()

		DisplayResult(ret, SendDataQR.Text)
		' On success, OpSendData(1) chains to ReceiveData_Click, and OpSendData(2) switches to tab
		' index 3 and chains to ReceiveBinaryData_Click. The target button stays disabled through
		' the optional pause and the chained call.
		If ret = 0 Then
			If OpSendData(1).Checked = True Then
				ReceiveData.Enabled = False
				If Val(TxtTimeSendData.Text) <> 0 Then
					'Wait Time Out 
					PauseTimems = Val(TxtTimeSendData.Text) / 1000
					Call Pause(PauseTimems)
				End If
				ReceiveData_Click(ReceiveData, New System.EventArgs())
				ReceiveData.Enabled = True
			ElseIf OpSendData(2).Checked = True Then
				SSTab1.SelectedIndex = 3
				ReceiveBinaryData.Enabled = False
				If Val(TxtTimeSendData.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendData.Text) / 1000
					Call Pause(PauseTimems)
				End If
				ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
				ReceiveBinaryData.Enabled = True
			End If
		End If

	End Sub

	Public Sub crwSendDataQRResultInvoker(ByVal crwFunction As CrwFunction)

		Dim param As CrwSendDataQRFunction = crwFunction

		BeginInvoke(New CrwSendDataQRResultHandler(AddressOf Me.crwSendDataQRResult), New Object(){ _
			param._ret, _
			param._lpData})

	End Sub

	'------------------------------------------------------------
	Public Sub ReceiveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveData.Click

		' One empty ANSI BSTR is allocated as the response-data output slot for the call.
		Dim lpResData As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		SendFlag = 0

		Dim iPortNo As Short
		Dim iDSRCheck As Short
		Dim iDatalen As Short
		Dim sData As String
		sData = ""

		' The receive fields are cleared first, so data from an earlier receive is not left on
		' screen if this call fails.
		rdResData.Text = ""
		rdDataLen.Text = ""
		TxtrdResDataBin.Text = ""

		'--------------------------------------------------
		'ReturnInitialize
		'--------------------------------------------------
		RetMsgInitialize()

		iPortNo = Val(rdPortNo.Text)

		iDSRCheck = Val(rdDSRCheck.Text)

		ReceiveData.Enabled = False
		' crwSendDataQRResult also calls this handler directly after a successful send when
		' OpSendData(1) is checked.
		CallCrwFunction(New CrwReceiveDataFunction(iPortNo, iDSRCheck, lpResData, iDatalen, AddressOf crwReceiveDataResultInvoker))
		ReceiveData.Enabled = True
		ReceiveData.Select()

	End Sub

End Class
End Namespace
