' Click handlers that drive a serial-port library through its crw* functions: opening and closing
' a port, sending commands, receiving responses, and sending or receiving data with or without
' BCC. Each handler resets the message display with RetMsgInitialize and reads its parameters from
' its own tab's controls with Val. It then disables its button around the synchronous library call
' and reports the return code through DisplayResult. Text comes back through ANSI BSTR pointers
' that are created empty before the call, then converted and freed afterwards; outgoing data goes
' through an HGlobal ANSI buffer that is freed once the call returns. When the call returns 0 and
' a follow-up option is checked, several send handlers chain directly into a receive or
' event-registration handler, and the shared SendFlag is set to 1 only by SendCommand_Click.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	Private Sub OpenPort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenPort.Click
		
		' The device-info handler runs first, called directly with a fresh EventArgs, so its
		' refresh finishes before the port is opened.
		Call GetComDevInfo_Click(GetComDevInfo, New System.EventArgs())
		
		Call RetMsgInitialize()
		
		Dim i As Short
		Dim portNo As Short
		Dim baud As Integer
		Dim rc As Short
		Dim data_bit As String
		Dim parity As String
		
		' Val reads only the leading numeric characters and returns 0 when there are none, so "3"
		' gives 3 and blank text gives port 0.
		portNo = Val(opPortNo.Text)
		
		baud = CInt(Val(opBaudRate.Text))
		
		data_bit = opDataBit.Text
		' Only the first character of the parity entry is passed; for example, an entry whose text
		' starts with "E" sends just "E".
		parity = Microsoft.VisualBasic.Left(opParity.Text, 1)
		
		' The button stays disabled only while the blocking call runs and is re-enabled whatever
		' rc is.
		OpenPort.Enabled = False
		rc = crwOpenPort(portNo, baud, data_bit, parity)
		OpenPort.Enabled = True
		Call DisplayResult(rc, OpenPort.Text)
		' On success every other tab's port combo is moved to the port just opened, so later
		' operations default to it without reselection.
		If rc = 0 Then
			' Each loop compares the numeric value of each item with the opened port, selects the
			' first match and stops; if no item matches, that combo keeps its current selection.
			For i = 0 To cpPortNo.Items.Count - 1
				If Val(VB6.GetItemString(cpPortNo, i)) = CDbl(opPortNo.Text) Then
					cpPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To scrPortNo.Items.Count - 1
				If Val(VB6.GetItemString(scrPortNo, i)) = CDbl(opPortNo.Text) Then
					scrPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To scPortNo.Items.Count - 1
				If Val(VB6.GetItemString(scPortNo, i)) = CDbl(opPortNo.Text) Then
					scPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To rrPortNo.Items.Count - 1
				If Val(VB6.GetItemString(rrPortNo, i)) = CDbl(opPortNo.Text) Then
					rrPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To sdPortNo.Items.Count - 1
				If Val(VB6.GetItemString(sdPortNo, i)) = CDbl(opPortNo.Text) Then
					sdPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To rdPortNo.Items.Count - 1
				If Val(VB6.GetItemString(rdPortNo, i)) = CDbl(opPortNo.Text) Then
					rdPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To sbdqPortNo.Items.Count - 1
				If Val(VB6.GetItemString(sbdqPortNo, i)) = CDbl(opPortNo.Text) Then
					sbdqPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To rbdPortNo.Items.Count - 1
				If Val(VB6.GetItemString(rbdPortNo, i)) = CDbl(opPortNo.Text) Then
					rbdPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To repPortNo.Items.Count - 1
				If Val(VB6.GetItemString(repPortNo, i)) = CDbl(opPortNo.Text) Then
					repPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To cepPortNo.Items.Count - 1
				If Val(VB6.GetItemString(cepPortNo, i)) = CDbl(opPortNo.Text) Then
					cepPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To sdrrPortNo.Items.Count - 1
				If Val(VB6.GetItemString(sdrrPortNo, i)) = CDbl(opPortNo.Text) Then
					sdrrPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To sdbccPortNo.Items.Count - 1
				If Val(VB6.GetItemString(sdbccPortNo, i)) = CDbl(opPortNo.Text) Then
					sdbccPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To rdbccPortNo.Items.Count - 1
				If Val(VB6.GetItemString(rdbccPortNo, i)) = CDbl(opPortNo.Text) Then
					rdbccPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To crxbcPortNo.Items.Count - 1
				If Val(VB6.GetItemString(crxbcPortNo, i)) = CDbl(opPortNo.Text) Then
					crxbcPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To ibbsPortNo.Items.Count - 1
				If Val(VB6.GetItemString(ibbsPortNo, i)) = CDbl(opPortNo.Text) Then
					ibbsPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To pidsPortNo.Items.Count - 1
				If Val(VB6.GetItemString(pidsPortNo, i)) = CDbl(opPortNo.Text) Then
					pidsPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
			For i = 0 To bccPortNo.Items.Count - 1
				If Val(VB6.GetItemString(bccPortNo, i)) = CDbl(opPortNo.Text) Then
					bccPortNo.SelectedIndex = i
					Exit For
				End If
			Next 
		End If
	End Sub
	
	Private Sub ClosePort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClosePort.Click
		Call RetMsgInitialize()
		
		Dim portNo As Short
		Dim rc As Short
		
		' cpPortNo is the combo that a successful OpenPort_Click sets to the last opened port, so
		' by default this closes that port.
		portNo = Val(cpPortNo.Text)
		'call crwClosePort() C Style Function
		
		ClosePort.Enabled = False
		rc = crwClosePort(portNo)
		ClosePort.Enabled = True
		Call DisplayResult(rc, ClosePort.Text)
	End Sub
	
	Private Sub SendCommandRR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendCommandRR.Click
		
		Dim comsts As String
		' Each output pointer starts as an empty ANSI BSTR so the library has a BSTR to return
		' text through; all three are read and released after the call.
		Dim pComsts As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim errsen As String
		Dim pErrsen As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim dsrChk As Short
		Dim paramLen As Short
		Dim portNo As Short
		Dim recMode As Short
		Dim busyTime As Integer
		Dim cmdCode As String
		Dim cmdParam As String
		Dim timeOut As Integer
		Dim resData As String
		Dim pResData As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim rc As Short
		
		' SendFlag is 0 for every handler here except SendCommand_Click, which sets it to 1.
		SendFlag = 0
		Me.scrCOMSTS.Text = ""
		Me.scrERRSEN.Text = ""
		Me.scrResDATA.Text = ""
		comsts = ""
		errsen = ""
		resData = ""
		
		Call RetMsgInitialize()
		
		portNo = Val(scrPortNo.Text)
		recMode = Val(scrRecMode.Text)
		timeOut = Val(scrTimeOut.Text)
		busyTime = Val(scrBusyTimeOut.Text)
		dsrChk = Val(scrDSRCheck.Text)
		cmdCode = scrCmdCode.Text
		cmdParam = scrCmdParam.Text
		' The parameter length comes from its own box rather than from cmdParam's length, so the
		' user must keep the two consistent.
		paramLen = Val(scrParamLen.Text)
		SendCommandRR.Enabled = False
		rc = crwSendCommandRR(portNo, recMode, timeOut, busyTime, dsrChk, cmdCode, cmdParam, paramLen, pComsts, pErrsen, pResData)
		SendCommandRR.Enabled = True
		
		' Each BSTR is converted to a .NET string before DeleteAnsiBSTR frees it; reversing the
		' order would read freed memory.
		comsts = ConvertAnsiBSTRToString(pComsts)
		Call DeleteAnsiBSTR(pComsts)
		errsen = ConvertAnsiBSTRToString(pErrsen)
		Call DeleteAnsiBSTR(pErrsen)
		resData = ConvertAnsiBSTRToString(pResData)
		Call DeleteAnsiBSTR(pResData)
		
		scrCOMSTS.Text = comsts
		scrERRSEN.Text = errsen
		scrResDATA.Text = resData
		
		' The tooltip shows the full response, which may be longer than the text box can display.
		ToolTip1.SetToolTip(scrResDATA, resData)
		
		Call DisplayResult(rc, SendCommandRR.Text)
	End Sub
	
	Private Sub SendCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendCommand.Click
		
		Dim rc As Short
		Dim dsrChk As Short
		Dim paramLen As Short
		Dim timeOut As Integer
		Dim portNo As Short
		Dim cmdCode As String
		Dim cmdParam As String
		
		' This is the only place SendFlag is set to 1, marking the last action as a command sent
		' without a paired receive.
		SendFlag = 1
		
		Call RetMsgInitialize()
		
		portNo = Val(scPortNo.Text)
		timeOut = Val(scTimeOut.Text)
		dsrChk = Val(scDSRCheck.Text)
		cmdCode = scCmdCode.Text
		cmdParam = scCmdParam.Text
		paramLen = Val(scParamLen.Text)
		
		SendCommand.Enabled = False
		rc = crwSendCommand(portNo, timeOut, dsrChk, cmdCode, cmdParam, paramLen)
		SendCommand.Enabled = True
		
		Call DisplayResult(rc, SendCommand.Text)
		
		' Follow-up actions run only after a successful send; on a nonzero rc the user sees only
		' the DisplayResult message.
		If rc = 0 Then
			' The first option receives the response at once, using whatever settings are in the
			' receive-response tab's controls.
			If _OpSendCommand_1.Checked Then
				Call ReceiveResponse_Click(ReceiveResponse, New System.EventArgs())
			ElseIf _OpSendCommand_2.Checked Then 
				' The second option switches to tab index 4, sets receive mode "1" and a fixed
				' pattern of response-event check boxes, then runs the registration handler as if
				' its button had been clicked.
				SSTab1.SelectedIndex = 4
				repRecMode.Text = "1"
				repCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked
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
				Call SetResponseEventProc_Click(SetResponseEventProc, New System.EventArgs())
			End If
		End If
	End Sub
	
	Private Sub ReceiveResponse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveResponse.Click
		
		Dim comsts As String
		' The same empty-BSTR, convert-then-free pattern as in SendCommandRR_Click, applied to the
		' receive-only call.
		Dim pComsts As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim errsen As String
		Dim pErrsen As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim dsrChk As Short
		Dim portNo As Short
		Dim recMode As Short
		Dim timeOut As Integer
		Dim resData As String
		Dim pResData As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim rc As Short
		
		' Clearing the result boxes and locals means a call that leaves the buffers empty shows
		' blank fields.
		SendFlag = 0
		Me.rrCOMSTS.Text = ""
		Me.rrERRSEN.Text = ""
		Me.rrResDATA.Text = ""
		comsts = ""
		errsen = ""
		resData = ""
		
		Call RetMsgInitialize()
		
		portNo = Val(rrPortNo.Text)
		recMode = Val(rrRecMode.Text)
		timeOut = Val(rrTimeOut.Text)
		dsrChk = Val(rrDSRCheck.Text)
		
		ReceiveResponse.Enabled = False
		rc = crwReceiveResponse(portNo, recMode, timeOut, dsrChk, pComsts, pErrsen, pResData)
		ReceiveResponse.Enabled = True
		
		comsts = ConvertAnsiBSTRToString(pComsts)
		Call DeleteAnsiBSTR(pComsts)
		errsen = ConvertAnsiBSTRToString(pErrsen)
		Call DeleteAnsiBSTR(pErrsen)
		resData = ConvertAnsiBSTRToString(pResData)
		Call DeleteAnsiBSTR(pResData)
		
		rrCOMSTS.Text = comsts
		rrERRSEN.Text = errsen
		rrResDATA.Text = resData
		
		ToolTip1.SetToolTip(rrResDATA, resData)
		
		Call DisplayResult(rc, ReceiveResponse.Text)
	End Sub
	
	''' <summary>
	''' Sends the text in sdData as an ANSI buffer, with the length taken from sdDatalen rather than
	''' from the text.
	''' </summary>
	Private Sub SendDataWR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataWR.Click
		Dim sendData As String
		Dim pSendData As IntPtr
		Dim rc As Short
		Dim dsrChk As Short
		Dim dataLen As Short
		Dim timeOut As Integer
		Dim portNo As Short
		
		SendFlag = 0
		
		Call RetMsgInitialize()
		portNo = Val(sdPortNo.Text)
		timeOut = Val(sdTimeOut.Text)
		dsrChk = Val(sdDSRCheck.Text)
		sendData = sdData.Text
		dataLen = Val(sdDatalen.Text)
		' StringToHGlobalAnsi allocates unmanaged memory holding the text converted to the system
		' ANSI code page; the allocation must live until the library call returns.
		pSendData = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(sendData)
		
		SendDataWR.Enabled = False
		rc = crwSendDataWR(portNo, timeOut, dsrChk, pSendData, dataLen)
		SendDataWR.Enabled = True
		' The buffer is freed straight after the call, before DisplayResult, so no path leaves it
		' allocated.
		System.Runtime.InteropServices.Marshal.FreeHGlobal(pSendData)
		Call DisplayResult(rc, SendDataWR.Text)
	End Sub
	
	''' <summary>
	''' Shares every input control with SendDataWR_Click; only the library function and the
	''' follow-up options differ.
	''' </summary>
	Private Sub SendDataQR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataQR.Click
		Dim sendData As String
		Dim pSendData As IntPtr
		Dim rc As Short
		Dim dsrChk As Short
		Dim dataLen As Short
		Dim timeOut As Integer
		Dim portNo As Short
		
		SendFlag = 0
		
		Call RetMsgInitialize()
		portNo = Val(sdPortNo.Text)
		timeOut = Val(sdTimeOut.Text)
		dsrChk = Val(sdDSRCheck.Text)
		sendData = sdData.Text
		dataLen = Val(sdDatalen.Text)
		pSendData = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(sendData)
		
		SendDataQR.Enabled = False
		rc = crwSendDataQR(portNo, timeOut, dsrChk, pSendData, dataLen)
		SendDataQR.Enabled = True
		System.Runtime.InteropServices.Marshal.FreeHGlobal(pSendData)
		Call DisplayResult(rc, SendDataQR.Text)
		
		If rc = 0 Then
			' OpSendData(1) chains into a text receive on this tab; OpSendData(2) switches to tab
			' index 3 and chains into the binary receive.
			If OpSendData(1).Checked Then
				' The receive button stays disabled across the optional pause and the nested
				' handler; that handler re-enables it itself, and the next line does so again.
				ReceiveData.Enabled = False
				If Val(TxtTimeSendData.Text) <> 0 Then
					' The box value is divided by 1000 before being passed to Pause; for example,
					' 500 becomes 0.5.
					PauseTimems = Val(TxtTimeSendData.Text) / 1000
					Call Pause(PauseTimems)
				End If
				Call ReceiveData_Click(ReceiveData, New System.EventArgs())
				ReceiveData.Enabled = True
			ElseIf OpSendData(2).Checked Then 
				SSTab1.SelectedIndex = 3
				ReceiveBinaryData.Enabled = False
				If Val(TxtTimeSendData.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendData.Text) / 1000
					Call Pause(PauseTimems)
				End If
				Call ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
				ReceiveBinaryData.Enabled = True
			End If
		End If
	End Sub
	
	''' <summary>
	''' Public, unlike the other handlers here, so it can also be called from outside this form.
	''' </summary>
	Public Sub ReceiveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveData.Click
		Dim dataLen As Short
		Dim dsrChk As Short
		Dim portNo As Short
		Dim resData As String
		' Only the response text uses a BSTR; dataLen is a plain Short passed alongside it.
		Dim pResData As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim rc As Short
		
		SendFlag = 0
		Me.rdResData.Text = ""
		Me.rdDataLen.Text = ""
		resData = ""
		
		Call RetMsgInitialize()
		
		portNo = Val(rdPortNo.Text)
		' The DSR check value comes from the DSRCheck control, not from a control with the rd
		' prefix used for the port.
		dsrChk = Val(DSRCheck.Text)
		
		ReceiveData.Enabled = False
		rc = crwReceiveData(portNo, dsrChk, pResData, dataLen)
		ReceiveData.Enabled = True
		
		resData = ConvertAnsiBSTRToString(pResData)
		Call DeleteAnsiBSTR(pResData)
		
		rdResData.Text = resData
		ToolTip1.SetToolTip(rdResData, resData)
		' dataLen starts at 0, so the box shows 0 unless the call writes a length into it.
		rdDataLen.Text = CStr(dataLen)
		Call DisplayResult(rc, ReceiveData.Text)
	End Sub
	
	''' <summary>
	''' Sends data and receives the reply in one library call, with a retry count; the outgoing text
	''' uses an HGlobal buffer and the reply uses a BSTR.
	''' </summary>
	Private Sub SendDataRR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendDataRR.Click
		
		Dim resData As String
		Dim dataLen As Short
		Dim dsrChk As Short
		Dim portNo As Short
		Dim retryCount As Short
		Dim sendData As String
		Dim timeOut As Integer
		Dim resDataLen As Short
		Dim pResData As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim pSendData As IntPtr
		Dim rc As Short
		
		SendFlag = 0
		Me.sdrrResData.Text = ""
		Me.sdrrResDataLen.Text = ""
		resData = ""
		
		Call RetMsgInitialize()
		portNo = Val(sdrrPortNo.Text)
		retryCount = Val(sdrrRetryCount.Text)
		timeOut = Val(sdrrTimeOut.Text)
		dsrChk = Val(sdrrDSRCheck.Text)
		sendData = sdrrSendData.Text
		dataLen = Val(sdrrSendDataLen.Text)
		' Send length and send text come from separate boxes, as in the other send handlers.
		pSendData = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(sendData)
		
		SendDataRR.Enabled = False
		rc = crwSendDataRR(portNo, retryCount, timeOut, dsrChk, pSendData, dataLen, pResData, resDataLen)
		SendDataRR.Enabled = True
		
		' The reply BSTR is read and freed first, then the send buffer is released; both happen
		' before any result is shown.
		resData = ConvertAnsiBSTRToString(pResData)
		Call DeleteAnsiBSTR(pResData)
		System.Runtime.InteropServices.Marshal.FreeHGlobal(pSendData)
		
		sdrrResData.Text = resData
		ToolTip1.SetToolTip(sdrrResData, resData)
		sdrrResDataLen.Text = CStr(resDataLen)
		
		Call DisplayResult(rc, SendDataRR.Text)
	End Sub
	
	''' <summary>
	''' Sends data with ACK and retry counts, then on success runs one of four follow-ups chosen by
	''' the _OpSendDataBCC option buttons, each using the TxtTimeSendDataBCC delay.
	''' </summary>
	Private Sub SendDataBCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendDataBCC.Click
		Dim sendData As String
		Dim pSendData As IntPtr
		Dim rc As Short
		Dim retryCount As Short
		Dim ackCount As Short
		Dim dsrChk As Short
		Dim timeOut As Integer
		Dim portNo As Short
		Dim dataLen As Short
		
		SendFlag = 0
		
		Call RetMsgInitialize()
		portNo = Val(sdbccPortNo.Text)
		ackCount = Val(sdbccACKCount.Text)
		retryCount = Val(sdbccRetryCount.Text)
		timeOut = Val(sdbccTimeOut.Text)
		dsrChk = Val(sdbccDSRCheck.Text)
		sendData = sdbccSendData.Text
		dataLen = Val(sdbccSendDataLen.Text)
		' The buffer must outlive crwSendDataBCC and is freed right after it returns.
		pSendData = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(sendData)
		
		SendDataBCC.Enabled = False
		rc = crwSendDataBCC(portNo, ackCount, retryCount, timeOut, dsrChk, pSendData, dataLen)
		SendDataBCC.Enabled = True
		System.Runtime.InteropServices.Marshal.FreeHGlobal(pSendData)
		
		Call DisplayResult(rc, SendDataBCC.Text)
		
		If rc = 0 Then
			' The first option waits the optional delay and then runs the BCC receive handler with
			' the settings in its own tab.
			If _OpSendDataBCC_1.Checked Then
				ReceiveDataBCC.Enabled = False
				If Val(TxtTimeSendDataBCC.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendDataBCC.Text) / 1000
					Call Pause(PauseTimems)
				End If
				Call ReceiveDataBCC_Click(ReceiveDataBCC, New System.EventArgs())
				ReceiveDataBCC.Enabled = True
			ElseIf _OpSendDataBCC_2.Checked Then
				' The second option switches to tab index 3 and runs the binary receive, as in
				' SendDataQR_Click.
				SSTab1.SelectedIndex = 3
				ReceiveBinaryData.Enabled = False
				If Val(TxtTimeSendDataBCC.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendDataBCC.Text) / 1000
					Call Pause(PauseTimems)
				End If
				Call ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
				ReceiveBinaryData.Enabled = True
			ElseIf _OpSendDataBCC_3.Checked Then
				' The third option switches to tab index 4, clears the select-all box, checks the
				' eight BCC event boxes and bccEntry, then waits and registers the event
				' procedure.
				SSTab1.SelectedIndex = 4
				SetReceiveDataBCCEventProc.Enabled = False
				bccChkAll.CheckState = System.Windows.Forms.CheckState.Unchecked
				bccChk_0.CheckState = System.Windows.Forms.CheckState.Checked
				bccChk_1.CheckState = System.Windows.Forms.CheckState.Checked
				bccChk_2.CheckState = System.Windows.Forms.CheckState.Checked
				bccChk_3.CheckState = System.Windows.Forms.CheckState.Checked
				bccChk_4.CheckState = System.Windows.Forms.CheckState.Checked
				bccChk_5.CheckState = System.Windows.Forms.CheckState.Checked
				bccChk_6.CheckState = System.Windows.Forms.CheckState.Checked
				bccChk_7.CheckState = System.Windows.Forms.CheckState.Checked
				bccEntry.Checked = True
				If Val(TxtTimeSendDataBCC.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendDataBCC.Text) / 1000
					Call Pause(PauseTimems)
				End If
				Call SetReceiveDataBCCEventProc_Click(SetCommEventProc, New System.EventArgs())
				SetReceiveDataBCCEventProc.Enabled = True
			ElseIf _OpSendDataBCC_4.Checked Then
				' The fourth option switches to tab index 4 and sets a fixed mix of checked and
				' unchecked comm-event boxes plus cepEntry before registering through
				' SetCommEventProc_Click.
				SSTab1.SelectedIndex = 4
				SetCommEventProc.Enabled = False
				cepCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked
				_cepCheck_0.CheckState = System.Windows.Forms.CheckState.Checked
				_cepCheck_1.CheckState = System.Windows.Forms.CheckState.Unchecked
				_cepCheck_2.CheckState = System.Windows.Forms.CheckState.Checked
				_cepCheck_3.CheckState = System.Windows.Forms.CheckState.Checked
				_cepCheck_4.CheckState = System.Windows.Forms.CheckState.Checked
				_cepCheck_5.CheckState = System.Windows.Forms.CheckState.Unchecked
				_cepCheck_6.CheckState = System.Windows.Forms.CheckState.Checked
				_cepCheck_7.CheckState = System.Windows.Forms.CheckState.Unchecked
				_cepCheck_8.CheckState = System.Windows.Forms.CheckState.Checked
				_cepCheck_9.CheckState = System.Windows.Forms.CheckState.Unchecked
				cepEntry.Checked = True
				If Val(TxtTimeSendDataBCC.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendDataBCC.Text) / 1000
					Call Pause(PauseTimems)
				End If
				' The SetCommEventProc button stays disabled through the pause and the
				' registration call, and is re-enabled after the handler returns.
				Call SetCommEventProc_Click(SetCommEventProc, New System.EventArgs())
				SetCommEventProc.Enabled = True
			End If
		End If
	End Sub
	
	''' <summary>
	''' Receives BCC data, with ackResponse read from its own box and passed to the library together
	''' with the timeout and DSR check.
	''' </summary>
	Private Sub ReceiveDataBCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiveDataBCC.Click
		
		Dim resData As String
		Dim ackResponse As Short
		Dim dsrChk As Short
		Dim portNo As Short
		Dim timeOut As Integer
		Dim resDataLen As Short
		Dim pResData As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		Dim rc As Short
		
		SendFlag = 0
		Me.rdbccResData.Text = ""
		Me.rdbccResDataLen.Text = ""
		resData = ""
		
		Call RetMsgInitialize()
		portNo = Val(rdbccPortNo.Text)
		ackResponse = Val(rdbccACKResponse.Text)
		timeOut = Val(rdbccTimeOut.Text)
		dsrChk = Val(rdbccDSRCheck.Text)
		
		ReceiveDataBCC.Enabled = False
		' resDataLen starts at 0 and is shown as the received length after the call, next to the
		' converted response text.
		rc = crwReceiveDataBCC(portNo, ackResponse, timeOut, dsrChk, pResData, resDataLen)
		ReceiveDataBCC.Enabled = True
		
		resData = ConvertAnsiBSTRToString(pResData)
		Call DeleteAnsiBSTR(pResData)
		
		rdbccResData.Text = resData
		' The tooltip repeats the full response in case it is longer than the text box can
		' display.
		ToolTip1.SetToolTip(rdbccResData, resData)
		rdbccResDataLen.Text = CStr(resDataLen)
		Call DisplayResult(rc, ReceiveDataBCC.Text)
	End Sub
End Class
