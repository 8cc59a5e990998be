' Handles the buttons and check boxes of a serial-port test form that drives native crw library
' functions. Most action handlers follow the same order: clear the previous message with
' RetMsgInitialize, read parameters from text boxes with Val, disable their own button during the
' call, then re-enable it and pass the return code to DisplayResult. Binary data travels as hex
' text. SendBinaryDataQR_Click packs it into bytes, and ReceiveBinaryData_Click copies the reply
' out of an unmanaged buffer and shows it as hex again. The send handler can chain straight into
' the receive handler or into SetCommEventProc_Click. The three Set...EventProc handlers build a
' bit mask from check boxes and either register a delegate kept in a form field or pass Nothing to
' remove it, while Form1_Load fills defaults from the DLL version and the INI file.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices  'To Access COM Clculable Wrapper
Imports System.Text 'for byte() data convert string

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region " Draw Send Data "
    ''' <summary>
    ''' Clears the receive buffer of the port typed in crxbcPortNo. Only on a 0 return are the
    ''' response boxes of the send and receive pages emptied; a non-zero return leaves them as they
    ''' were.
    ''' </summary>
    Public Sub ComRXBufferClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComRXBufferClear.Click
        Dim PortNo As Short = CShort(Val(crxbcPortNo.Text))
        Dim RetVal As Short

        RetMsgInitialize()

        ComRXBufferClear.Enabled = False

        RetVal = crwComRXBufferClear(PortNo)

        ComRXBufferClear.Enabled = True

        If RetVal = 0 Then
            scrCOMSTS.Text = ""
            scrERRSEN.Text = ""
            scrResDATA.Text = ""

            rrCOMSTS.Text = ""
            rrERRSEN.Text = ""
            rrResDATA.Text = ""

            rdResData.Text = ""
            rbdResData.Text = ""
            sdrrResData.Text = ""
            rdbccResData.Text = ""

        End If
        ' Unlike the other handlers, the label passed to DisplayResult is the fixed function name
        ' rather than the button caption.
        DisplayResult(RetVal, "crwComRXBufferClear") 'Set Return Message on Form

    End Sub

    ''' <summary>
    ''' Turns the hex text in sbdqSendData into bytes and sends them. On a 0 return, option 1 waits
    ''' and then reads the reply through ReceiveBinaryData_Click, and option 2 arms the
    ''' communication-event callback through SetCommEventProc_Click. Nothing follows on a failed
    ''' send or with another option selected.
    ''' </summary>
    Private Sub SendBinaryDataQR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendBinaryDataQR.Click
        Dim RetValue As Object ' Short
        Dim charPos As Object
        Dim intData As Byte
        Dim sendLen As Short
        Dim SendDt() As Byte
        Dim i As Short

        RetMsgInitialize()

        SendFlag = 0 'Sending Data Select Radio Button is Current View Data
        ' Two hex digits make one byte, so text of odd length cannot be split and the handler
        ' stops before anything is sent.
        If Len(sbdqSendData.Text) Mod 2 <> 0 Then
            MsgBox("偶数ではありません")
            Exit Sub
        End If

        RetVal.Text = ""
        If sbdqSendData.Text <> "" Then
            ' Example: "0A1B" has length 4, so sendLen is 2. The loop reads positions 1 and 3,
            ' giving SendDt(0) = &H0A (10) and SendDt(1) = &H1B (27). A pair that is not valid hex
            ' makes CByte throw.
            sendLen = CShort(Len(sbdqSendData.Text) / 2)
            ReDim SendDt(sendLen)

            '                下限      上限      増分
            i = 0
            For charPos = 1 To Len(sbdqSendData.Text) Step 2
                intData = CByte("&H" + Mid(sbdqSendData.Text, charPos, 2))
                SendDt(i) = intData
                i = i + 1
            Next
        Else
            ' With empty text an array is still passed, but sendLen stays 0, so the call receives
            ' a length of zero.
            ReDim SendDt(1)
        End If

        SendBinaryDataQR.Enabled = False

        RetValue = crwSendBinaryDataQR(CShort(Val(sbdqPortNo.Text)), CInt(Val(sbdqTimeOut.Text)), CShort(Val(sbdqDSRCheck.Text)), CShort(Val(sbdqCTSCheck.Text)), SendDt, sendLen)

        SendBinaryDataQR.Enabled = True
        DisplayResult(RetValue, SendBinaryDataQR.Text) 'Set Return Message on Form

        If RetValue = 0 Then
            If OpSendBinaryDataQR(1).Checked = True Then
                ' The receive button stays disabled while the chained receive runs. The delay text
                ' is in milliseconds and is converted to seconds for Pause, e.g. 500 becomes 0.5.
                ReceiveBinaryData.Enabled = False
                'Wait Millisecond Send Data and Receiving Any Data
                If Val(TxtTimeSendBinaryDataQR.Text) <> 0 Then
                    PauseTimems = CSng(Val(TxtTimeSendBinaryDataQR.Text) / 1000)
                    Pause(PauseTimems)
                End If

                '*****Receiving Data and Result Display*****
                ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
                ReceiveBinaryData.Enabled = True

            ElseIf OpSendBinaryDataQR(2).Checked = True Then
                ' Switches to the event tab and prepares the communication-event page for the
                ' chained SetCommEventProc_Click. Unchecking the all box makes that handler build
                ' the mask from the individual boxes, and cepEntry selects registration rather
                ' than cancellation.
                SSTab1.SelectedIndex = 4
                SetCommEventProc.Enabled = False
                cepCheckAll.CheckState = CheckState.Unchecked
                cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked
                cepCheck(2).CheckState = System.Windows.Forms.CheckState.Checked
                cepCheck(3).CheckState = System.Windows.Forms.CheckState.Checked
                cepCheck(4).CheckState = System.Windows.Forms.CheckState.Checked
                cepCheck(6).CheckState = System.Windows.Forms.CheckState.Checked
                cepCheck(8).CheckState = System.Windows.Forms.CheckState.Checked

                cepEntry.Checked = True
                _OpEVT_RXCHAR_Return_3.Checked = True

                '*****CommEvent is Reciveiving Data and Result Display*****
                'Wait Millisecond Send Data and Receiving Any Data
                If Val(TxtTimeSendBinaryDataQR.Text) <> 0 Then
                    PauseTimems = CSng(Val(TxtTimeSendBinaryDataQR.Text) / 1000)
                    Pause(PauseTimems)
                End If
                SetCommEventProc_Click(SetCommEventProc, New System.EventArgs())
                SetCommEventProc.Enabled = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Decodes the bytes as UTF-16 little-endian, two bytes per character; for example &amp;H41,
    ''' &amp;H00 gives "A".
    ''' </summary>
    Public Function UnicodeBytesToString(ByVal bytes() As Byte) As String
        Return Encoding.Unicode.GetString(bytes)
    End Function

    ''' <summary>
    ''' Reads up to the length typed in rbdResDataLen into an unmanaged buffer. It then copies the
    ''' number of bytes reported back in lpDataLen into a managed array and shows them as hex,
    ''' together with that count.
    ''' </summary>
    Public Sub ReceiveBinaryData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveBinaryData.Click
        Dim tmpi As Short, RetVal As Short, lpDataLen As Short = 0
        Dim tmpstr As String = ""

        SendFlag = 0 'Sending Data Select Radio Button is Current View Data
        lpDataLen = 0
        rbdResData.Text = ""
        rbdDataLenRes.Text = ""

        Dim ResData() As Byte
        Dim lpStrBuff As String = ""

        RetMsgInitialize()


        ' CDbl needs numeric text here. This pre-sizing is replaced after the call by an array
        ' sized to the received count.
        If CDbl(rbdResDataLen.Text) <> 0 Then
            ReDim ResData(CShort(Val(rbdResDataLen.Text)))
        Else
            ReDim ResData(1)
        End If

        ReceiveBinaryData.Enabled = False

        Dim BufferPointer As IntPtr

        ' The buffer is never smaller than 4096 bytes: a requested length of 100 still allocates
        ' 4096, while 10000 allocates 10000.
        Try
            ' Alloocate unmanaged memory.
            BufferPointer = Marshal.AllocHGlobal(Math.Max(4096, CInt(Val(rbdResDataLen.Text)))) '4096bytes. 512!

            RetVal = crwReceiveBinaryData(CShort(Val(rbdPortNo.Text)), CInt(Val(rbdTimeOut.Text)), CShort(Val(rbdDSRCheck.Text)), BufferPointer, CShort(Val(rbdResDataLen.Text)), lpDataLen)

            ' Resizing to lpDataLen - 1 gives exactly lpDataLen elements, and Marshal.Copy moves
            ' just that many bytes. A count of 0 gives an empty array and copies nothing.
            ReDim ResData(CShort(lpDataLen - 1))
            Marshal.Copy(BufferPointer, ResData, 0, lpDataLen)

        Catch Ex As System.Exception
            ' Exceptions go to BaseLib.ExceptionCatch instead of propagating, so the button is
            ' still re-enabled and the result still displayed below.
            BaseLib.ExceptionCatch(Ex)
        Finally
            ' Runs even when the call throws; if AllocHGlobal itself failed, BufferPointer is still
            ' IntPtr.Zero and FreeHGlobal does nothing with it.
            Marshal.FreeHGlobal(BufferPointer)
        End Try

        ReceiveBinaryData.Enabled = True

        ' Each byte becomes two upper-case hex digits. Prefixing "0" and keeping the right two
        ' characters preserves leading zeros, so 10 shows as "0A" and 255 as "FF".
        For tmpi = 0 To lpDataLen - 1
            tmpstr = tmpstr & VB.Right("0" & Hex(ResData(tmpi)), 2)
        Next tmpi

        rbdResData.Text = tmpstr
        ToolTip1.SetToolTip(rbdResData, tmpstr)

        rbdDataLenRes.Text = CStr(lpDataLen)
        DisplayResult(RetVal, ReceiveBinaryData.Text) 'Set Return Message on Form

    End Sub

#End Region

#Region " Draw Receive Message "
    ''' <summary>
    ''' Registers or removes the response-event callback for a port, passing a receive mode, a
    ''' timeout and a mask of events chosen with the check boxes. In cancel mode the same call gets
    ''' Nothing instead of the delegate. If neither repEntry nor repCancel is checked, no call is
    ''' made and RetVal keeps its default 0 for DisplayResult.
    ''' </summary>
    Private Sub SetResponseEventProc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetResponseEventProc.Click
        Dim RetVal As Short
        Dim CmdChkAllSw As Integer

        RetMsgInitialize()
        '*****Set Responce() Event Check Task *****
        If repCheckAll.CheckState = CheckState.Checked Then
            ' &HFFFFFFFF is -1 as an Integer, so the all box sets every bit. Otherwise each box
            ' adds its own bit, and because the values are distinct single bits, addition acts as
            ' OR; e.g. boxes 0 and 3 give &H1 + &H100 = &H101 (257).
            CmdChkAllSw = &HFFFFFFFF
        Else
            CmdChkAllSw = 0
            If _repCheck_0.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H1
            If _repCheck_1.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H2
            If _repCheck_2.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H4
            If _repCheck_3.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H100
            If _repCheck_4.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H200
            If _repCheck_5.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H400
            If _repCheck_6.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H800
            If _repCheck_7.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H1000
            If _repCheck_8.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H2000
            ' Box 9 maps to &H8, below the &H100 group, so bit order does not follow box order.
            If _repCheck_9.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H8
        End If


        If repEntry.Checked = True Then
            '*****Set ResponceEvent() CallBack Function(Ingle Pointer)*****
            SetResponseEventProc.Enabled = False
            ' The delegate is created once and kept in a form field. Repeated registrations
            ' therefore hand the native side the same instance, and it stays referenced after this
            ' handler returns, which a local variable would not ensure.
            If ResponseEventCallBack Is Nothing Then ResponseEventCallBack = New ResponseEventDelegate(AddressOf ResponseEvent)

            'Call crwSetResponseEventProc Library DLL Function
            RetVal = crwSetResponseEventProc( _
             CShort(Val(repPortNo.Text)), _
             CShort(Val(repRecMode.Text)), _
             CInt(Val(repTimeOut.Text)), _
             ResponseEventCallBack, _
             0, CmdChkAllSw)

            SetResponseEventProc.Enabled = True

        ElseIf repCancel.Checked = True Then
            '*****Delete ResponceEvent() CallBack Function(NULL Pointer)*****
            SetResponseEventProc.Enabled = False

            ' Call crwSetResponseEventProc Library DLL Function
            RetVal = crwSetResponseEventProc( _
             CShort(Val(repPortNo.Text)), _
             CShort(Val(repRecMode.Text)), _
             CInt(Val(repTimeOut.Text)), _
             Nothing, _
             0, CmdChkAllSw)

            SetResponseEventProc.Enabled = True
        End If

        DisplayResult(RetVal, SetResponseEventProc.Text)

    End Sub

    ''' <summary>
    ''' Same pattern for the BCC receive event, with bccACKRes in place of a receive mode. The entry
    ''' and cancel cases are tested in separate If blocks; if neither is checked, no call is made
    ''' and RetVal stays 0.
    ''' </summary>
    Private Sub SetReceiveDataBCCEventProc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetReceiveDataBCCEventProc.Click
        Dim RetVal As Short
        Dim CmdChkAllSw As Integer

        RetMsgInitialize()
        '*****Set BCC() Event Check Task *****
        If bccChkAll.CheckState = CheckState.Checked Then
            ' The mask values match those of the response handler except that there is no &H2 or
            ' &H4 bit, and box 7 maps to &H8.
            CmdChkAllSw = &HFFFFFFFF
        Else
            CmdChkAllSw = 0
            If bccChk_0.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H1
            If bccChk_1.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H100
            If bccChk_2.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H200
            If bccChk_3.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H400
            If bccChk_4.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H800
            If bccChk_5.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H1000
            If bccChk_6.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H2000
            If bccChk_7.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H8
        End If

        If bccEntry.Checked = True Then
            '*****Set SetReceiveDataBCCEventProc() CallBack Function(Ingle Pointer)*****
            SetReceiveDataBCCEventProc.Enabled = False
            ' Created once and reused for the same reason as the response-event delegate.
            If ReceiveBCCEventCallBack Is Nothing Then ReceiveBCCEventCallBack = New ReceiveBCCEventDelegate(AddressOf ReceiveBCCEvent)

            ' Call crwSetReceiveDataBCCEventProc Library DLL Function
            RetVal = crwSetReceiveDataBCCEventProc(CShort(Val(bccPortNo.Text)), _
            CShort(Val(bccACKRes.Text)), _
            CInt(Val(bccTimeOut.Text)), _
            ReceiveBCCEventCallBack, _
            0, CmdChkAllSw)

            SetReceiveDataBCCEventProc.Enabled = True
        End If

        If bccCancel.Checked = True Then
            '*****Delete SetReceiveDataBCCEventProc() CallBack Function(NULL Pointer)*****
            SetReceiveDataBCCEventProc.Enabled = False

            ' Call crwSetReceiveDataBCCEventProc Library DLL Function
            RetVal = crwSetReceiveDataBCCEventProc(CShort(Val(bccPortNo.Text)), _
            CShort(Val(bccACKRes.Text)), _
            CInt(Val(bccTimeOut.Text)), _
            Nothing, _
            0, CmdChkAllSw)

            SetReceiveDataBCCEventProc.Enabled = True
        End If

        DisplayResult(RetVal, SetReceiveDataBCCEventProc.Text) 'Set Return Message on Form

    End Sub


    ''' <summary>
    ''' Registers or removes the communication-event callback. This call takes only the port, the
    ''' delegate or Nothing, and the mask. SendBinaryDataQR_Click also runs it directly after
    ''' setting the boxes itself.
    ''' </summary>
    Private Sub SetCommEventProc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetCommEventProc.Click
        Dim RetVal As Short
        Dim CmdChkAllSw As Integer


        RetMsgInitialize()
        '*****Set Communication Event() Event Check Task *****
        If cepCheckAll.CheckState = CheckState.Checked Then
            ' Mask bits here run from &H1 to &H10000. Box 1 maps to &H4 and there is no &H800 bit,
            ' so box numbers and bit positions differ.
            CmdChkAllSw = &HFFFFFFFF
        Else
            CmdChkAllSw = 0
            If _cepCheck_0.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H1
            If _cepCheck_1.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H4
            If _cepCheck_2.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H100
            If _cepCheck_3.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H200
            If _cepCheck_4.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H400
            If _cepCheck_5.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H1000
            If _cepCheck_6.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H2000
            If _cepCheck_7.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H4000
            If _cepCheck_8.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H8000
            If _cepCheck_9.CheckState = CheckState.Checked Then CmdChkAllSw = CmdChkAllSw + &H10000
        End If
        '*****Set Communication Event() CallBack Function(Ingle Pointer)*****
        If cepEntry.Checked = True Then
            ' The delegate is kept in a field and built only on the first registration, as in the
            ' other two handlers.
            If CommEventCallBack Is Nothing Then CommEventCallBack = New CommEventDelegate(AddressOf CommEvent)

            SetCommEventProc.Enabled = False
            'Call crwSetCommEventProc Library DLL Function
            RetVal = crwSetCommEventProc( _
             CShort(Val(cepPortNo.Text)), _
             CommEventCallBack, _
             0, CmdChkAllSw)
            SetCommEventProc.Enabled = True

        ElseIf cepCancel.Checked = True Then
            '*****Delete Communication Event() CallBack Function(NULL Pointer)*****
            SetCommEventProc.Enabled = False
            'Call crwSetCommEventProc Library DLL Function
            RetVal = crwSetCommEventProc( _
             CShort(Val(cepPortNo.Text)), _
             Nothing, _
             0, CmdChkAllSw)
            SetCommEventProc.Enabled = True
        End If

        DisplayResult(RetVal, SetCommEventProc.Text) 'Set Return Message on Form

    End Sub
#End Region

    '***PI Data Send***
    Private Sub PIDataSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIDataSend.Click
        ' Sends the file named in pidsstrPathFileName with the size, start position, retry,
        ' handshake, timeout and buffer settings from the form. It then shows the two status
        ' strings that come back through ANSI BSTR pointers.
        Dim RetVal As Short
        Dim COMSTS As String = ""
        Dim ERRSEN As String = ""
        ' Both status pointers start as ANSI BSTRs of an empty string. After the call, each is
        ' read with ConvertAnsiBSTRToString before being passed to DeleteAnsiBSTR.
        Dim lpCOMSTS As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim lpERRSEN As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim PortNo, RetryCount, DSRCheck, CTSCheck, Width, Heith, StartX, StartY As Short
        Dim TimeOut, ComBufferSize As Integer

        SendFlag = 0 'Sending Data Select Radio Button is Current View Data
        pidsCOMSTS.Text = ""
        pidsERRSEN.Text = ""

        COMSTS = ""
        ERRSEN = ""

        Call RetMsgInitialize()

        PortNo = CShort(Val(pidsPortNo.Text))
        RetryCount = CShort(Val(pidsRetryCount.Text))
        DSRCheck = CShort(Val(pidsDSRCheck.Text))
        CTSCheck = CShort(Val(pidsCTSCheck.Text))
        Width = CShort(Val(pidsWidth.Text))
        Heith = CShort(Val(pidsHeith.Text))
        StartX = CShort(Val(pidsStartX.Text))
        StartY = CShort(Val(pidsStartY.Text))
        ' TimeOut and ComBufferSize use Integer.Parse, so unlike the Val-based fields they throw
        ' on empty or non-numeric text, before the button is disabled or the call is made.
        TimeOut = Integer.Parse(pidsTimeOut.Text)
        ComBufferSize = Integer.Parse(pidsComBufferSize.Text)

        PIDataSend.Enabled = False
        RetVal = crwPIDataSend(PortNo, RetryCount, DSRCheck, CTSCheck, Width, Heith, _
        StartX, StartY, TimeOut, ComBufferSize, pidsstrPathFileName.Text, lpCOMSTS, lpERRSEN)

        COMSTS = ConvertAnsiBSTRToString(lpCOMSTS)
        DeleteAnsiBSTR(lpCOMSTS)
        ERRSEN = ConvertAnsiBSTRToString(lpERRSEN)
        DeleteAnsiBSTR(lpERRSEN)

        PIDataSend.Select()
        PIDataSend.Enabled = True

        pidsCOMSTS.Text = COMSTS
        pidsERRSEN.Text = ERRSEN

        DisplayResult(RetVal, PIDataSend.Text) 'Set Return Message on Form

    End Sub


    '***IB Binary Send***
    Private Sub IBBinarySend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IBBinarySend.Click
        ' Same flow as PIDataSend_Click for the IB binary send, without a start X value. CInt on
        ' the timeout and buffer size throws on non-numeric text, as Integer.Parse does.
        Dim RetVal As Short
        Dim COMSTS As String
        Dim lpCOMSTS As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim ERRSEN As String
        Dim lpERRSEN As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim PortNo, RetryCount, DSRCheck, CTSCheck, Width, _
        Heith, StartY As Short
        Dim TimeOut, ComBufferSize As Integer

        SendFlag = 0 'Sending Data Select Radio Button is Current View Data
        ibbsCOMSTS.Text = ""
        ibbsERRSEN.Text = ""

        COMSTS = ""
        ERRSEN = ""

        Call RetMsgInitialize()

        PortNo = CShort(Val(ibbsPortNo.Text))
        RetryCount = CShort(Val(ibbsRetryCount.Text))
        DSRCheck = CShort(Val(ibbsDSRCheck.Text))
        CTSCheck = CShort(Val(ibbsCTSCheck.Text))
        Width = CShort(Val(ibbsWidth.Text))
        Heith = CShort(Val(ibbsHeith.Text))
        StartY = CShort(Val(ibbsStartY.Text))
        TimeOut = CInt(ibbsTimeOut.Text)
        ComBufferSize = CInt(ibbsComBufferSize.Text)

        IBBinarySend.Enabled = False
        RetVal = crwIBBinarySend(PortNo, RetryCount, DSRCheck, CTSCheck, Width, Heith, _
        StartY, TimeOut, ComBufferSize, ibbsstrPathFileName.Text, lpCOMSTS, lpERRSEN)

        COMSTS = ConvertAnsiBSTRToString(lpCOMSTS)
        DeleteAnsiBSTR(lpCOMSTS)
        ERRSEN = ConvertAnsiBSTRToString(lpERRSEN)
        DeleteAnsiBSTR(lpERRSEN)

        IBBinarySend.Select()

        IBBinarySend.Enabled = True

        IBBinarySend.Select()
        ibbsCOMSTS.Text = COMSTS
        ibbsERRSEN.Text = ERRSEN

        DisplayResult(RetVal, IBBinarySend.Text) 'Set Return Message on Form

    End Sub

    ''' <summary>
    ''' Converts the text in _cahcQConvStr_0 with crwCharCodeConv and shows the returned ANSI BSTR
    ''' as a string. Empty input does nothing, and no return code goes through DisplayResult here.
    ''' </summary>
    Private Sub CharCodeConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CharCodeConv.Click
        Dim strQRConvMode As Short
        Dim strQSendData As String

        If _cahcQConvStr_0.Text = "" Then Exit Sub

        _cahcQConvStr_1.Text = ""
        Call RetMsgInitialize()

        CharCodeConv.Enabled = False

        ' The mode is the first character of the combo text, so an entry starting with "2" selects
        ' mode 2. A non-digit first character makes CShort throw.
        strQRConvMode = CShort(VB.Left(cahcConvMode.Text, 1))
        strQSendData = _cahcQConvStr_0.Text

        _cahcQConvStr_1.Text = ConvertAnsiBSTRToString(crwCharCodeConv( _
        strQRConvMode, _
        strQSendData))
        CharCodeConv.Select()
        CharCodeConv.Enabled = True
        CharCodeConv.Select()

    End Sub

    ''' <summary>
    ''' Same flow as CharCodeConv_Click, using crwJISconvSJIS and the JSJ controls.
    ''' </summary>
    Private Sub JISconvSJIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JISconvSJIS.Click
        Dim strQRConvMode As Short
        Dim strQSendData As String

        If _JSJQConvStr_0.Text = "" Then Exit Sub

        _JSJQConvStr_1.Text = ""
        Call RetMsgInitialize()

        JISconvSJIS.Enabled = False

        strQRConvMode = CShort(VB.Left(JSJConvMode.Text, 1))
        strQSendData = _JSJQConvStr_0.Text

        _JSJQConvStr_1.Text = ConvertAnsiBSTRToString(crwJISconvSJIS( _
        strQRConvMode, _
        strQSendData))
        JISconvSJIS.Select()
        JISconvSJIS.Enabled = True
        JISconvSJIS.Select()

    End Sub

    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim crwVer As FileVersionInfo
        Dim AppVer As String = String.Empty, DLLFVer As String = String.Empty, LogFlg_INI As String = String.Empty

        ToolTip1 = New ToolTip
        ToolTip1.AutomaticDelay = 10000 '10000ms = 10sec
        ToolTip1.ShowAlways = False

        ' LoadFlag stays True until the last line of this handler, while the defaults below change
        ' control selections.
        LoadFlag = True

        '------- Getting DLL's Version Infomation code ------
        crwVer = FileVersionInfo.GetVersionInfo(".\PCardRW64.dll")

        '*****Initialize DLL INI File*****
        INIFName = Application.StartupPath + "\PCardRW64.ini"

        '*****DLL INI File Version*****
        AppVer = Application.ProductVersion
        ' The DLL version comes from ".\PCardRW64.dll", resolved against the current directory,
        ' while the INI path uses Application.StartupPath. GetVersionInfo throws if the file is
        ' not found at that location.
        DLLFVer += crwVer.FileVersion
        DLLMajor += CStr(crwVer.ProductMajorPart)

        Me.Text = "PCardRW64.Dll 関数Test Program VB2005 Ver:" & AppVer & " [ DLL Ver:" & _
        DLLFVer & " ]" 'Set ReadMe Label & Version

        ' The INI file is rebuilt by CreateINI whenever its Application/Name entry does not read
        ' exactly the expected text.
        If ReadINI("Application", "Name", INIFName) <> "PCardRW64DLL INI File" Then
            Call CreateINI()
        End If

        '*****Logging YES or NO*****
        LogFlg_INI = ReadINI("Log", "Logging", INIFName)
        ' The log setting maps to a list index one higher than its value: -1→0, 0→1, 1→2, 2→3. Any
        ' other text leaves the selection unchanged.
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
        ToolTip1.SetToolTip(CmbLog, CmbLog.Text)

        ' Default serial settings are chosen by list position, so their meaning depends on the
        ' order of the combo items.
        opPortNo.SelectedIndex = 0
        opBaudRate.SelectedIndex = 3
        opDataBit.SelectedIndex = 1
        opParity.SelectedIndex = 1
        ' The default send data is the two control characters &H04 and &H05.
        sdData.Text = Chr(&H4) & Chr(&H5)

        'SELECT CASE Sel Send Data -crwSendQR, cSendBCCQR
        SendFlag = 0 'Sending Data Select Radio Button is Current View Data
        repCheckAll.CheckState = CheckState.Unchecked
        cepCheckAll.CheckState = CheckState.Unchecked

        ' Every port selector starts at its first entry, so all pages target the same port by
        ' default.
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


        LoadFlag = False

    End Sub

    ''' <summary>
    ''' Closes the port selected on the open-port page when the form closes. The return code is
    ''' ignored and the close is never cancelled.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '*****Normal Shut Down Mode*****
        Call crwClosePort(CShort((Val(Me.cpPortNo.Text))))


    End Sub
    ''' <summary>
    ''' The RXCHAR return options are usable only while box 0, the &amp;H1 bit, is checked.
    ''' </summary>
    Private Sub _cepCheck_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cepCheck_0.CheckedChanged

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

    ''' <summary>
    ''' With the all box checked, every bit is sent, including &amp;H1. The return options are
    ''' therefore enabled and the individual boxes locked. Unchecking restores the boxes and makes
    ''' the return options follow box 0 again.
    ''' </summary>
    Private Sub cepCheckAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cepCheckAll.CheckedChanged
        If cepCheckAll.CheckState() = System.Windows.Forms.CheckState.Checked Then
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

            If _cepCheck_0.CheckState() = System.Windows.Forms.CheckState.Checked Then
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

    ''' <summary>
    ''' Runs for both the radio losing the check and the one gaining it, and only the newly checked
    ''' one acts; eventSender.Checked is late-bound under Option Strict Off. Option 1 sets the ACK
    ''' count to 1. Option 3 warns that the response callback must be set first, opens the event tab
    ''' and preselects return option 2.
    ''' </summary>
    Private Sub OpSendDataBCC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpSendDataBCC.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = OpSendDataBCC.GetIndex(eventSender)
            If _OpSendDataBCC_1.Checked Then
                sdbccACKCount.Text = CStr(1)
            ElseIf OpSendDataBCC(3).Checked Then
                MsgBox("事前にコールバック関数のレスポンス関数を指定してください", MsgBoxStyle.OkOnly, "コールバック関数設定警告")
                SSTab1.SelectedIndex = 4
                _OpEVT_RXCHAR_Return_2.Checked = True
                _OpEVT_RXCHAR_Return_2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Locks every CheckBox placed directly in repEventGBox while the all box is checked, and
    ''' unlocks them otherwise. GetType.Equals matches only the exact CheckBox type, so derived
    ''' controls and nested ones are left alone.
    ''' </summary>
    Private Sub repCheckAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles repCheckAll.CheckStateChanged
        Dim ctl As Control
        If repCheckAll.CheckState() = System.Windows.Forms.CheckState.Checked Then

            For Each ctl In Me.repEventGBox.Controls
                If ctl.GetType.Equals(GetType(CheckBox)) Then
                    CType(ctl, CheckBox).Enabled = False
                End If
            Next
        Else
            For Each ctl In Me.repEventGBox.Controls
                If ctl.GetType.Equals(GetType(CheckBox)) Then
                    CType(ctl, CheckBox).Enabled = True
                End If
            Next
        End If

    End Sub

End Class
