' Form event handlers that drive the card reader/writer DLL: each send or registration button
' reads its parameters from text boxes and check boxes, wraps them in a Crw…Function object and
' passes that object to CallCrwFunction together with an invoker. When the invoker is called with
' the finished function object, it copies that object's result fields into a BeginInvoke call, so
' the matching …Result method runs on the UI thread. There it shows the return code and frees any
' BSTR buffers. The two character-code conversions call the DLL directly and free the returned
' BSTR at once. RetMsgInitialize clears the shared result area before a call and DisplayResult
' writes the code afterwards. Load reads the DLL version and the INI file, and closing shuts the
' open ports and stops three workers.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices
Namespace VB_sample
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	Private Sub SetCommEventProc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetCommEventProc.Click
        Dim EVTMask As Integer

        RetMsgInitialize()


        ' When the "all" box is checked, the ten individual boxes are ignored and EVT_CRW_ALL is
        ' sent as the mask.
        If cepCheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then
            EVTMask = EVT_CRW_ALL
        Else

            ' Each checked box adds its own constant once, so the mask is the sum of the selected
            ' events; for example, only boxes 0 and 1 checked gives EVT_CRW_RXCHAR +
            ' EVT_CRW_TXEMPTY, and no box checked gives 0.
            EVTMask = 0

            If cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_RXCHAR
            End If

            If cepCheck(1).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_TXEMPTY
            End If

            If cepCheck(2).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_ERR_FRAME
            End If

            If cepCheck(3).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_ERR_OVERRUN
            End If

            If cepCheck(4).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_ERR_PARITY
            End If

            If cepCheck(5).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_CTS
            End If

            If cepCheck(6).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_DSR
            End If

            If cepCheck(7).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_RLSD
            End If

            If cepCheck(8).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_BREAK
            End If

            If cepCheck(9).CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_CRW_RING
            End If

        End If


        Dim ret As Short
        If cepEntry.Checked Then

            ' The delegate is stored in form fields rather than a local variable, so it stays
            ' reachable for as long as the form exists.
            CommEventCallBack = New CommEventDelegate(AddressOf CommEvent)
            ' myCallBack3 is assigned only on the first registration; later registrations reuse
            ' that same delegate instance.
            If myCallBack3 Is Nothing Then myCallBack3 = AddressOf CommEvent

            ' The button is disabled while the request is submitted, so a second click cannot
            ' start another request; it is enabled again once CallCrwFunction returns.
            SetCommEventProc.Enabled = False
            CallCrwFunction(New CrwSetCommEventProcFunction(Val(cepPortNo.Text), myCallBack3, 0, EVTMask, AddressOf crwSetCommEventProcResultInvoker))
            SetCommEventProc.Enabled = True

        ElseIf cepCancel.Checked Then
            SetCommEventProc.Enabled = False
            ' Passing Nothing in place of the callback is the only difference from the
            ' registration branch; the port number and the computed mask are still sent.
            CallCrwFunction(New CrwSetCommEventProcFunction(Val(cepPortNo.Text), Nothing, 0, EVTMask, AddressOf crwSetCommEventProcResultInvoker))
            SetCommEventProc.Enabled = True
            SetCommEventProc.Select()
        End If


        ' crwSetCommEventProcResult runs later through BeginInvoke and calls DisplayResult again
        ' with the code reported in the function object.
        DisplayResult(ret, SetCommEventProc.Text)

	End Sub
    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke and writes the operation name and return code into
    ''' the shared result labels.
    ''' </summary>
    Public Sub crwSetCommEventProcResult(ByVal ret As Short, ByVal iPortNo As Short, ByVal pCommEventProc As CallBack3)
        LbRetValue.Text = "ReturnValue: """ & SetCommEventProc.Text & """"
        DisplayResult(ret, SetCommEventProc.Text)
        SetCommEventProc.Select()
    End Sub

    ''' <summary>
    ''' Can be called from whatever thread finishes the call. The implicit cast from CrwFunction
    ''' needs Option Strict Off and throws InvalidCastException if the object is of another type.
    ''' BeginInvoke hands the field values to the UI thread.
    ''' </summary>
    Public Sub crwSetCommEventProcResultInvoker(ByVal crwFunction As CrwFunction)
        Dim asyncFunction As CrwSetCommEventProcFunction
        asyncFunction = crwFunction
        Me.BeginInvoke(New CrwSetCommEventProcResultHandler(AddressOf crwSetCommEventProcResult), asyncFunction._ret, asyncFunction._iPortNo, asyncFunction._pCommEventProc)
    End Sub

	Private Sub IBBinarySend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IBBinarySend.Click
        Dim Temp_COMSTS As String 'BSTR
        Dim tbpCOMSTS As IntPtr  'BSTR
        Dim Temp_ERRSEN As String 'BSTR
        Dim tbpERRSEN As IntPtr  'BSTR
        ' Two empty ANSI BSTRs are created as the status and error-text buffers for the call; they
        ' travel inside the function object and are released in crwIBBinarySendResult.
        tbpCOMSTS = ConvertStringToAnsiBSTR(String.Empty)
        tbpERRSEN = ConvertStringToAnsiBSTR(String.Empty)

        SendFlag = 0
        ibbsCOMSTS.Text = ""
        ibbsERRSEN.Text = ""
        Temp_COMSTS = ""
        Temp_ERRSEN = ""
		
		RetMsgInitialize()
		
        Dim iPortNo As Short
        Dim iRetryCount As Short
        Dim iDSRCheck As Short
        Dim iCTSCheck As Short
        Dim iWidth As Short
        Dim iHeith As Short
        Dim iStartY As Short
        Dim lTimeOut As Integer
        Dim iComBufferSize As Integer
        Dim ipathFileName As String
        ' Val reads the leading numeric part of the text ("12abc" gives 12, "" gives 0); the
        ' Double result is narrowed to Short implicitly, so a value above 32767 throws
        ' OverflowException.
        iPortNo = Val(ibbsPortNo.Text)
        iRetryCount = Val(ibbsRetryCount.Text)
        iDSRCheck = Val(ibbsDSRCheck.Text)
        iCTSCheck = Val(ibbsCTSCheck.Text)
        iWidth = Val(ibbsWidth.Text)
        iHeith = Val(ibbsHeith.Text)
        iStartY = Val(ibbsStartY.Text)
        ' Integer.Parse, unlike Val, throws FormatException on empty or non-numeric text, which
        ' ends the handler before CallCrwFunction is reached.
        lTimeOut = Integer.Parse(ibbsTimeOut.Text)
        iComBufferSize = Integer.Parse(ibbsComBufferSize.Text)

        ' The path is trimmed of surrounding spaces here; the PIDataSend handler passes its path
        ' as typed.
        ipathFileName = Trim(ibbsstrPathFileName.Text)

        IBBinarySend.Enabled = False
        CallCrwFunction(New CrwIBBinarySendFunction(iPortNo, iRetryCount, iDSRCheck, _
                                                    iCTSCheck, iWidth, iHeith, iStartY, lTimeOut, _
                                                    iComBufferSize, ipathFileName, tbpCOMSTS, _
                                                    tbpERRSEN, AddressOf crwIBBinarySendResultInvoker))

        ' Select is called both before and after re-enabling, so the button ends up focused once
        ' it can take input again.
        IBBinarySend.Select()
        IBBinarySend.Enabled = True
        IBBinarySend.Select()

	End Sub
    Public Sub crwIBBinarySendResult(ByVal ret As Short, _
                                    ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr)

        LbRetValue.Text = "ReturnValue: """ & IBBinarySend.Text & """"
        ' The status and error text are read only when the DLL returns 0; on any other code the
        ' two boxes keep the empty text set by the click handler.
        If ret = 0 Then
            ibbsCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS)
            ibbsERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN)
        End If

        RetVal.Text = ret.ToString()

        ' Both BSTR handles are freed whether or not the call succeeded, so nothing may read them
        ' after this point.
        Marshal.FreeBSTR(bpCOMSTS)
        Marshal.FreeBSTR(bpERRSEN)

        DisplayResult(ret, IBBinarySend.Text)
        IBBinarySend.Select()
    End Sub

    ''' <summary>
    ''' Same hand-off as the other invokers; only the return code and the two BSTR handles are
    ''' copied to the UI thread.
    ''' </summary>
    Public Sub crwIBBinarySendResultInvoker(ByVal crwFunction As CrwFunction)
        Dim asyncFunction As CrwIBBinarySendFunction
        asyncFunction = crwFunction
        Me.BeginInvoke(New CrwIBBinarySendResultHandler(AddressOf crwIBBinarySendResult), asyncFunction._ret, asyncFunction._bpCOMSTS, asyncFunction._bpERRSEN)
    End Sub

	''' <summary>
	''' Same flow as IBBinarySend_Click, with an extra start-X coordinate; the two BSTR buffers are
	''' again freed in the result method.
	''' </summary>
	Private Sub PIDataSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PIDataSend.Click

        Dim Temp_COMSTS As String = ""
        Dim tbpCOMSTS As IntPtr  'BSTR
        Dim Temp_ERRSEN As String = ""
        Dim tbpERRSEN As IntPtr  'BSTR
        tbpCOMSTS = ConvertStringToAnsiBSTR(String.Empty)
        tbpERRSEN = ConvertStringToAnsiBSTR(String.Empty)

        SendFlag = 0
        pidsCOMSTS.Text = ""
        pidsERRSEN.Text = ""
        Temp_COMSTS = ""
        Temp_ERRSEN = ""
		
		RetMsgInitialize()
		
        Dim iPortNo As Short
        Dim iRetryCount As Short
        Dim iDSRCheck As Short
        Dim iCTSCheck As Short
        Dim iWidth As Short
        Dim iHeith As Short
        Dim iStartX As Short
        Dim iStartY As Short
        Dim lTimeOut As Integer
        Dim iComBufferSize As Integer
        Dim ipathFileName As String
        iPortNo = Val(pidsPortNo.Text)
        iRetryCount = Val(pidsRetryCount.Text)
        iDSRCheck = Val(pidsDSRCheck.Text)
        iCTSCheck = Val(pidsCTSCheck.Text)
        iWidth = Val(pidsWidth.Text)
        iHeith = Val(pidsHeith.Text)
        iStartX = Val(pidsStartX.Text)
        iStartY = Val(pidsStartY.Text)
        ' Parse throws on blank timeout or buffer-size fields, while the Short fields above fall
        ' back to 0 through Val.
        lTimeOut = Integer.Parse(pidsTimeOut.Text)
        iComBufferSize = Integer.Parse(pidsComBufferSize.Text)

        ipathFileName = pidsstrPathFileName.Text

        PIDataSend.Enabled = False
        CallCrwFunction(New crwPIDataSendFunction(iPortNo, iRetryCount, iDSRCheck, _
                                                   iCTSCheck, iWidth, iHeith, iStartX, iStartY, lTimeOut, _
                                                   iComBufferSize, ipathFileName, tbpCOMSTS, tbpERRSEN, AddressOf crwPIDataSendResultInvoker))

        PIDataSend.Select()
        PIDataSend.Enabled = True
        PIDataSend.Select()

	End Sub
    Public Sub crwPIDataSendResult(ByVal ret As Short, _
                                    ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr)

        LbRetValue.Text = "ReturnValue: """ & PIDataSend.Text & """"
        ' The buffers are shown only on a zero return code and are freed on every path below.
        If ret = 0 Then
            pidsCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS)
            pidsERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN)
        End If

        RetVal.Text = ret.ToString()

        Marshal.FreeBSTR(bpCOMSTS)
        Marshal.FreeBSTR(bpERRSEN)

        DisplayResult(ret, PIDataSend.Text)
        PIDataSend.Select()
    End Sub

    ''' <summary>
    ''' Copies _ret and the two BSTR handles from the finished function object onto the UI thread.
    ''' </summary>
    Public Sub crwPIDataSendResultInvoker(ByVal crwFunction As CrwFunction)
        Dim asyncFunction As crwPIDataSendFunction
        asyncFunction = crwFunction
        Me.BeginInvoke(New CrwPIDataSendResultHandler(AddressOf crwPIDataSendResult), asyncFunction._ret, asyncFunction._bpCOMSTS, asyncFunction._bpERRSEN)
    End Sub

	Private Sub CharCodeConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CharCodeConv.Click

        ' With an empty input the handler returns before clearing the output box or resetting the
        ' result display.
        If _cahcQConvStr_0.Text = "" Then
            Exit Sub
        End If

        _cahcQConvStr_1.Text = ""
		
		RetMsgInitialize()
		
        Dim iConvMode As Short
        Dim iCharCodeStr As String
		
		CharCodeConv.Enabled = False
		
        ' The mode is the first character of the combo text, for example "2…" gives 2. CShort
        ' throws InvalidCastException when that character is not a digit.
        iConvMode = CShort(Strings.Left(cahcConvMode.Text, 1))
        iCharCodeStr = _cahcQConvStr_0.Text

        ' This conversion runs synchronously on the UI thread. The returned BSTR is copied into
        ' the output box and then freed right away.
        Dim bpConvStr As IntPtr = crwCharCodeConv(iConvMode, iCharCodeStr)
        _cahcQConvStr_1.Text = ConvertAnsiBSTRToString(bpConvStr)
        Marshal.FreeBSTR(bpConvStr)

		CharCodeConv.Select()
		CharCodeConv.Enabled = True
		CharCodeConv.Select()
	End Sub

	
	Private Sub JISconvSJIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JISconvSJIS.Click
		Dim ConvMode As Short
		Dim JISSJIS As String
		
		If _JSJQConvStr_0.Text = "" Then
			Exit Sub
		End If
		
		_JSJQConvStr_1.Text = ""
		
		RetMsgInitialize()
		
		JISconvSJIS.Enabled = False
		
		' As in CharCodeConv, the leading character of the mode text chooses the conversion and
		' must be a digit.
		ConvMode = CShort(Strings.Left(JSJConvMode.Text, 1))
		JISSJIS = _JSJQConvStr_0.Text

        ' Synchronous call; the form frees the returned BSTR straight after copying its text.
        Dim bpConvStr As IntPtr = crwJISconvSJIS(ConvMode, JISSJIS)
        _JSJQConvStr_1.Text = ConvertAnsiBSTRToString(bpConvStr)
        Marshal.FreeBSTR(bpConvStr)

		JISconvSJIS.Select()
		JISconvSJIS.Enabled = True
		JISconvSJIS.Select()
	End Sub
	
	Private Sub SetReceiveDataBCCEventProc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetReceiveDataBCCEventProc.Click
        Dim EVTMask As Integer
		
		RetMsgInitialize()

        ' Same mask scheme as SetCommEventProc_Click: "all" overrides the eight individual boxes,
        ' otherwise the selected constants are summed.
        If bccChkAll.CheckState = System.Windows.Forms.CheckState.Checked Then
            EVTMask = EVT_BCC_CRW_ALL
        Else

            EVTMask = 0

            If bccChk_0.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_RESPONSE
            End If

            If bccChk_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_ERR_RES_TIMEOUT
            End If

            If bccChk_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_ERR_CTS_TIMEOUT
            End If

            If bccChk_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_ERR_DSR
            End If

            If bccChk_4.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_ERR_BCC_RETRY
            End If

            If bccChk_5.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_ERR_COMM_WRITE
            End If

            If bccChk_6.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_ERR_COMM_READ
            End If

            If bccChk_7.CheckState = System.Windows.Forms.CheckState.Checked Then
                EVTMask = EVTMask + EVT_BCC_CRW_CANCELED
            End If
        End If

        If bccEntry.Checked Then

            SetReceiveDataBCCEventProc.Enabled = False
            ' myCallBack4 is set only once, and the delegate is held in form fields so the
            ' registration keeps a live reference.
            If myCallBack4 Is Nothing Then myCallBack4 = AddressOf ReceiveDataBCCEvent
            ReceiveDataBCCEventCallBack = New ReceiveDataBCCEventDelegate(AddressOf ReceiveDataBCCEvent)
            ' Port number, ACK response and timeout all go through Val, so blank fields are sent
            ' as 0.
            CallCrwFunction(New CrwSetReceiveDataBCCEventProcFunction(Val(bccPortNo.Text), _
                                    Val(bccACKRes.Text), Val(bccTimeOut.Text), _
                                    myCallBack4, 0, EVTMask, _
                                    AddressOf crwSetReceiveDataBCCEventProcResultInvoker))
            SetReceiveDataBCCEventProc.Enabled = True

        ElseIf bccCancel.Checked Then
            SetReceiveDataBCCEventProc.Enabled = False
            ' Cancelling sends the same port, ACK, timeout and mask values with Nothing as the
            ' procedure.
            CallCrwFunction(New CrwSetReceiveDataBCCEventProcFunction(Val(bccPortNo.Text), _
                                    Val(bccACKRes.Text), Val(bccTimeOut.Text), Nothing, 0, _
                                    EVTMask, AddressOf crwSetReceiveDataBCCEventProcResultInvoker))
            SetReceiveDataBCCEventProc.Enabled = True
            SetReceiveDataBCCEventProc.Select()
        End If

	End Sub
    Public Sub crwSetReceiveDataBCCEventProcResult(ByVal ret As Short)
        LbRetValue.Text = "ReturnValue: """ & SetReceiveDataBCCEventProc.Text & """"
        DisplayResult(ret, SetReceiveDataBCCEventProc.Text)
        SetReceiveDataBCCEventProc.Select()
    End Sub
    ''' <summary>
    ''' Only _ret is passed back, because crwSetReceiveDataBCCEventProcResult takes just the return
    ''' code.
    ''' </summary>
    Public Sub crwSetReceiveDataBCCEventProcResultInvoker(ByVal crwFunction As CrwFunction)
        Dim asyncFunction As CrwSetReceiveDataBCCEventProcFunction
        asyncFunction = crwFunction
        Me.BeginInvoke(New CrwSetReceiveDataBCCEventProcResultHandler(AddressOf crwSetReceiveDataBCCEventProcResult), asyncFunction._ret)
    End Sub
	''' <summary>
	''' Formats the port, event code, data text and length into one string and shows it in a modal
	''' message box, so the calling thread waits until the box is closed; it always returns 0.
	''' </summary>
	Public Function crwReceiveDataBCCEventProc(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As String, ByVal iDataLength As Short, ByVal pParam As Integer) As Short
		Dim dumpStr As String
		dumpStr = "iPortNo = " & iPortNo.ToString() & " lEvent = " & lEvent.ToString() & " lpData = " & lpData & " iDataLength = " & iDataLength.ToString()
		MessageBox.Show(dumpStr, "CallBack結果")
		Return 0
	End Function
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ver As String = String.Empty
        Dim fVer As String = String.Empty
        Dim LogFlg_INI As String = String.Empty
        ' LoadFlag is True only for the duration of Load and is cleared on its last line.
        LoadFlag = True
        ' The relative path resolves against the current working directory, not
        ' Application.StartupPath as the INI path does; GetVersionInfo throws
        ' FileNotFoundException if the DLL is absent there.
        Dim Info As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(".\PCardRW64.dll")
        INIFName = Application.StartupPath & "\PCardRW64.ini"

        Ver = Application.ProductVersion
        fVer += Info.FileVersion
        ' &= concatenates the DLL's product major number, as text, onto the existing value of
        ' DLLMajor.
        DLLMajor &= Info.ProductMajorPart

        Me.Text = "PCardRW64.Dll 関数Test Program VB2008 Ver:" & Ver & " [ DLL Ver:" & fVer & " ]"

        ' If the Application/Name key does not hold the expected marker text, the INI file is
        ' treated as missing and CreateINI is called.
        If ReadINI("Application", "Name", INIFName) <> "PCardRW64DLL INI File" Then
            CreateINI()
        End If

        LogFlg_INI = ReadINI("Log", "Logging", INIFName)

        ' INI logging values map to list positions: "-1" to 0, "0" to 1, "1" to 2 and "2" to 3;
        ' any other value leaves the combo selection unchanged.
        Select Case LogFlg_INI
            Case "-1"
                CmbLog.SelectedIndex = 0
            Case "0"
                CmbLog.SelectedIndex = 1
            Case "1"
                CmbLog.SelectedIndex = 2
            Case "2"
                CmbLog.SelectedIndex = 3
        End Select
        ' The tooltip repeats the selected text, so a long entry can still be read.
        ToolTip1.SetToolTip(CmbLog, CmbLog.Text)

        ' Default selections are set by index, so they depend on the order of each combo's item
        ' list.
        opPortNo.SelectedIndex = 0
        opBaudRate.SelectedIndex = 2
        opDataBit.SelectedIndex = 1
        opParity.SelectedIndex = 1

        sdData.Text = ""
        TxtSdDataBin.Text = "0405"

        ' Both "all" boxes start unchecked, which also sets up the enabled state of the individual
        ' boxes through their change handlers.
        SendFlag = 0
        repCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked
        cepCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked

        cpPortNo.SelectedIndex = 0
        scrPortNo.SelectedIndex = 0
        scPortNo.SelectedIndex = 0
        rrPortNo.SelectedIndex = 0
        sdPortNo.SelectedIndex = 0
        rdPortNo.SelectedIndex = 0

        sbdqPortNo.SelectedIndex = 0
        rbdPortNo.SelectedIndex = 0

        repPortNo.SelectedIndex = 0
        cepPortNo.SelectedIndex = 0

        sdrrPortNo.SelectedIndex = 0
        sdbccPortNo.SelectedIndex = 0
        rdbccPortNo.SelectedIndex = 0
        crxbcPortNo.SelectedIndex = 0

        pidsPortNo.SelectedIndex = 0
        ibbsPortNo.SelectedIndex = 0
        LoadFlag = False
    End Sub
	Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim i As Short


        ' portflag is indexed from 0 while port numbers run from 1, so port i is closed when
        ' portflag(i - 1) is True; the loop needs at least 256 entries in portflag.
        If portcount > 0 Then
            For i = 1 To 256
                If portflag(i - 1) = True Then
                    Call crwClosePort(i)
                End If
            Next i
        End If
        ' The worker threads are stopped only after every open port has been closed.
        myWorker1.TerminateThread()
        myWorker2.TerminateThread()
        myWorker3.TerminateThread()
	End Sub

	Private Sub _cepCheck_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _cepCheck_0.CheckedChanged
		
        ' The four RXCHAR return options and their frame are usable only while the RXCHAR event
        ' box is checked.
        If _cepCheck_0.CheckState = System.Windows.Forms.CheckState.Checked Then
            FrmEVT_RXCHAR_Return.Enabled = True
            _OpEVT_RXCHAR_Return_0.Enabled = True
            _OpEVT_RXCHAR_Return_1.Enabled = True
            _OpEVT_RXCHAR_Return_2.Enabled = True
            _OpEVT_RXCHAR_Return_3.Enabled = True
        Else
            FrmEVT_RXCHAR_Return.Enabled = False
            _OpEVT_RXCHAR_Return_0.Enabled = False
            _OpEVT_RXCHAR_Return_1.Enabled = False
            _OpEVT_RXCHAR_Return_2.Enabled = False
            _OpEVT_RXCHAR_Return_3.Enabled = False
        End If

    End Sub

	Private Sub cepCheckAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cepCheckAll.CheckedChanged

		
		' With "all" checked, the individual boxes are locked and the RXCHAR options are enabled
		' because every event is requested. Their checked states are left as they are.
		If cepCheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then
            _cepCheck_0.Enabled = False
            _cepCheck_1.Enabled = False
            _cepCheck_2.Enabled = False
            _cepCheck_3.Enabled = False
            _cepCheck_4.Enabled = False
            _cepCheck_5.Enabled = False
            _cepCheck_6.Enabled = False
            _cepCheck_7.Enabled = False
            _cepCheck_8.Enabled = False
            _cepCheck_9.Enabled = False
            FrmEVT_RXCHAR_Return.Enabled = True
            _OpEVT_RXCHAR_Return_0.Enabled = True
            _OpEVT_RXCHAR_Return_1.Enabled = True
            _OpEVT_RXCHAR_Return_2.Enabled = True
            _OpEVT_RXCHAR_Return_3.Enabled = True
		Else
            _cepCheck_0.Enabled = True
            _cepCheck_1.Enabled = True
            _cepCheck_2.Enabled = True
            _cepCheck_3.Enabled = True
            _cepCheck_4.Enabled = True
            _cepCheck_5.Enabled = True
            _cepCheck_6.Enabled = True
            _cepCheck_7.Enabled = True
            _cepCheck_8.Enabled = True
            _cepCheck_9.Enabled = True
            ' When "all" is unchecked, the RXCHAR options again follow the state of the first
            ' individual box.
            If cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked Then
                FrmEVT_RXCHAR_Return.Enabled = True
                _OpEVT_RXCHAR_Return_0.Enabled = True
                _OpEVT_RXCHAR_Return_1.Enabled = True
                _OpEVT_RXCHAR_Return_2.Enabled = True
                _OpEVT_RXCHAR_Return_3.Enabled = True
            Else
                FrmEVT_RXCHAR_Return.Enabled = False
                _OpEVT_RXCHAR_Return_0.Enabled = False
                _OpEVT_RXCHAR_Return_1.Enabled = False
                _OpEVT_RXCHAR_Return_2.Enabled = False
                _OpEVT_RXCHAR_Return_3.Enabled = False
            End If
		End If
		
	End Sub

	Private Sub OpSendDataBCC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpSendDataBCC.CheckedChanged

        ' The handler fires for the button being unchecked as well as the one being checked; the
        ' Checked test lets only the newly checked one act, through late binding under Option
        ' Strict Off.
        If eventSender.Checked Then
            Dim Index As Short = OpSendDataBCC.GetIndex(eventSender)
            ' Selecting the second option forces the ACK count box to 1.
            If OpSendDataBCC.Item(1).Checked Then
                sdbccACKCount.Text = 1
            End If
        End If
    End Sub

	Private Sub repCheckAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles repCheckAll.CheckStateChanged
		
		
		' Only the Enabled state changes; the individual boxes keep their checked states for when
		' "all" is cleared.
		If repCheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then
            _repCheck_0.Enabled = False
            _repCheck_1.Enabled = False
            _repCheck_2.Enabled = False
            _repCheck_3.Enabled = False
            _repCheck_4.Enabled = False
            _repCheck_5.Enabled = False
            _repCheck_6.Enabled = False
            _repCheck_7.Enabled = False
            _repCheck_8.Enabled = False
            _repCheck_9.Enabled = False
		Else
            _repCheck_0.Enabled = True
            _repCheck_1.Enabled = True
            _repCheck_2.Enabled = True
            _repCheck_3.Enabled = True
            _repCheck_4.Enabled = True
            _repCheck_5.Enabled = True
            _repCheck_6.Enabled = True
            _repCheck_7.Enabled = True
            _repCheck_8.Enabled = True
            _repCheck_9.Enabled = True
		End If
		
	End Sub

	Private Sub sbdqSendData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sbdqSendData.TextChanged
        ' Shows half the character count; for example "0405" gives 2 and an odd length such as
        ' "040" gives 1.5.
        sbdqSendDataLen.Text = Len(sbdqSendData.Text) / 2
        ToolTip1.SetToolTip(sbdqSendData, sbdqSendData.Text)
	End Sub


	Private Sub scCmdParam_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles scCmdParam.TextChanged
		' CShort throws OverflowException if the text exceeds 32767 characters.
		scParamLen.Text = CStr(CShort(Len(scCmdParam.Text)))
        ToolTip1.SetToolTip(scCmdParam, scCmdParam.Text)
	End Sub

	Private Sub scrCmdParam_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles scrCmdParam.TextChanged
        scrParamLen.Text = CStr(CShort(Len(scrCmdParam.Text)))
        ToolTip1.SetToolTip(scrCmdParam, scrCmdParam.Text)
	End Sub

	Private Sub sdbccSendData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sdbccSendData.TextChanged
        ' Shows the plain character count, not half of it as for sbdqSendData.
        sdbccSendDataLen.Text = CStr(Len(sdbccSendData.Text))
        ToolTip1.SetToolTip(sdbccSendData, sdbccSendData.Text)
	End Sub


	Private Sub sdData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sdData.TextChanged
		
		sdDatalen.Text = CStr(Len(sdData.Text))
        ToolTip1.SetToolTip(sdData, sdData.Text)
	End Sub

	Private Sub sdrrSendData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sdrrSendData.TextChanged
        sdrrSendDataLen.Text = Len(sdrrSendData.Text)
        ToolTip1.SetToolTip(sdrrSendData, sdrrSendData.Text)
	End Sub


    Public Sub RetMsgInitialize()
        ' &HFFFFFF in OLE color order is white, so both result boxes are reset to a white
        ' background.
        RetMsg.BackColor = ColorTranslator.FromOle(&HFFFFFF)
        RetVal.BackColor = ColorTranslator.FromOle(&HFFFFFF)
        LbRetValue.Text = "ReturnValue:"
        RetMsg.Text = ""
        RetVal.Text = ""
    End Sub

    ''' <summary>
    ''' FuncName is only read even though it is ByRef. A name such as "PIDataSend" gives the label
    ''' ReturnValue: "PIDataSend". RetMsg is not changed here.
    ''' </summary>
    Public Sub DisplayResult(ByVal ret As Short, Optional ByRef FuncName As String = "")
        Dim Msg As String
        If FuncName <> "" Then
            Msg = " """ & FuncName & """"
            LbRetValue.Text = "ReturnValue:" & Msg
        Else
            LbRetValue.Text = "ReturnValue:"
        End If
        RetVal.Text = CStr(ret)
    End Sub
End Class
End Namespace
