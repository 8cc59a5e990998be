' Drives the serial communication calls for text send/receive, send-with-response, BCC
' send/receive, binary send/receive, receive-buffer clearing and response-event registration from
' one form. Each click handler reads its parameters from text boxes, builds a Crw function object
' that carries those parameters and a result handler, passes it to CallCrwFunction, and disables
' its own button only for the length of that call. Each matching Invoker casts the finished object
' back to its concrete type and uses BeginInvoke to queue the Result method on the form's thread
' with the object's fields as arguments. Unmanaged buffers allocated in a click handler are
' released in the matching Result method. On success, the send Results can start a follow-up
' receive or event registration chosen by option buttons.
Option Strict Off
Option Explicit On

Imports System
Imports System.Runtime.InteropServices
Namespace VB_sample
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region "通信(コールバック)関数"

    ''' <summary>
    ''' Shows the result of a text receive: the response text, a hex dump of it, the reported length
    ''' and the return code.
    ''' </summary>
    Public Sub crwReceiveDataResult(ByVal ret As Short, ByRef bpResDATA As IntPtr, ByRef iDataLength As Short)

        LbRetValue.Text = "ReturnValue: " & """" & ReceiveData.Text & """"

        Dim strResultData As String
        Dim strResultData_Bin As String
        Dim str_i As String
        Dim str_d As String
        Dim i As Short
        Dim k As Integer

        ' The string must be copied out before DeleteAnsiBSTR releases the buffer; after that the
        ' pointer must not be read again.
        strResultData = ConvertAnsiBSTRToString(bpResDATA)
        DeleteAnsiBSTR(bpResDATA)


        rdResData.Text = strResultData
        i = 1
        strResultData_Bin = ""
        k = 1

        ' Mid is 1-based, so the loop runs from 1 to Len; an empty response skips it and leaves
        ' the hex box blank.
        For i = k To CShort(Len(strResultData))

            ' Each character becomes its Asc code as a string, which Hex converts back to a number
            ' under Option Strict Off, e.g. "A" gives "65", then Hex gives "41", and the box gets
            ' "41 ".
            str_i = CStr(Asc(Mid(strResultData, i, 1)))
            ' Prefixing "0" and keeping the right two characters pads single digits, so code 5
            ' shows as "05"; only the last two hex digits survive.
            str_d = Microsoft.VisualBasic.Right("0" & Hex(str_i), 2)
            strResultData_Bin = strResultData_Bin & str_d & " "
        Next

        TxtrdResDataBin.Text = strResultData_Bin
        Me.ToolTip1.SetToolTip(rdResData, strResultData)

        ' The length shown is the value reported by the call, not one computed from the decoded
        ' string.
        rdDataLen.Text = CStr(iDataLength)

        Me.DisplayResult(CShort(ret), ReceiveData.Text)

    End Sub

    ''' <summary>
    ''' Runs when the function object finishes; BeginInvoke posts the result method to the form's
    ''' thread so it can update controls from whatever thread calls this.
    ''' </summary>
    Public Sub crwReceiveDataResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwReceiveDataFunction
        funcInstance = DirectCast(crwFunction, CrwReceiveDataFunction)
        ' The length field is converted with CType so the argument matches the handler's Short
        ' parameter.
        Me.BeginInvoke(New CrwReceiveDataResultHandler(AddressOf crwReceiveDataResult), New Object() {funcInstance._ret, funcInstance._bpResDATA, CType(funcInstance._iDataLength, Short)})
    End Sub

    ''' <summary>
    ''' Sends text and waits for a response using the port, retry count, timeout, DSR check and
    ''' length typed into the send-with-response tab.
    ''' </summary>
    Private Sub SendDataRR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendDataRR.Click

        'crwSendDataRR         1.0.0.2

        ' ---------------------------------------------------------------------
        '  引数          機能                    [引数構造体]    I/O  型        バイト数
        '  iPortNo       通信ﾎﾟｰﾄ番号              SD_DR_PNO      In   INTEGER  2 Byte = Short
        '  iRtyCnt       リトライ回数            SD_DR_RCNT     In   INTEGER  2 Byte = Short
        '  lTimeOut      タイムアウト設定時間    SD_DR_TOT      In   INTEGER  4 Byte = Long
        '  iDSRCheck     DSRチェック             SD_DR_DSRCHK   In   INTEGER  2 Byte = Short
        '   lpData       送信データのポインタ    SD_DR_DATA     In   STRING   2 +ｵｰﾅｰ Byte = Long
        '  iDataLength   送信するデータ長        SD_DR_DLEN     In   INTEGER  2 Byte = Short
        '  bpResDATA     応答電文が格納されている領域のアドレス
        '                                        SD_DR_RDATA    In   ANSI_BSTR 2 +ｵｰﾅｰ Byte = Long
        '  piDataLength  受信データ長のポインタ  SD_DR_DLENR    Out  INTEGER  2 Byte = Short

        Dim SendData_tmp As String
        Dim iPortNo As Short
        Dim iRtyCnt As Short
        Dim lTimeOut As Integer
        Dim iDSRCheck As Short
        Dim SendData As String
        Dim iDataLength As Short
        Dim tmpDataLen As Short
        Dim strMsg As String
        Dim lpData As IntPtr
        ' An empty ANSI BSTR is passed as the response area; crwSendDataRRResult converts and
        ' deletes it, so that method owns its release.
        Dim bpResDATA As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim piDataLength As Short
        ' SendFlag is set to 0 by every send and receive handler before starting a call.
        SendFlag = 0


        sdrrResData.Text = ""
        sdrrResDataLen.Text = ""

        SendData_tmp = ""

        RetMsgInitialize()

        iPortNo = CShort(Val(sdrrPortNo.Text))
        iRtyCnt = CShort(Val(sdrrRetryCount.Text))
        ' Integer.Parse throws on an empty or non-numeric timeout, while the other fields use Val,
        ' which yields 0 for such text.
        lTimeOut = Integer.Parse(sdrrTimeOut.Text)
        iDSRCheck = CShort(Val(sdrrDSRCheck.Text))
        SendData = sdrrSendData.Text
        ' The send length comes from its own text box and is not checked against the length of the
        ' send text.
        iDataLength = CShort(Val(sdrrSendDataLen.Text))

        ' The ANSI copy of the text stays allocated until crwSendDataRRResult frees it through the
        ' function object's _lpData field.
        lpData = Marshal.StringToHGlobalAnsi(SendData)

        Me.SendDataRR.Enabled = False
        Me.CallCrwFunction(New CrwSendDataRRFunction(iPortNo, iRtyCnt, lTimeOut, iDSRCheck, lpData, iDataLength, bpResDATA, piDataLength, New CrwFunction.CrwFunctionResultHandler(AddressOf crwSendDataRRResultInvoker)))

        Me.SendDataRR.Enabled = True
        Me.SendDataRR.Select()

    End Sub

    ''' <summary>
    ''' UnmanagedBuff is the send buffer from SendDataRR_Click and bpResDATA the response BSTR; both
    ''' are released here, so this method must run once per call.
    ''' </summary>
    Public Sub crwSendDataRRResult(ByVal ret As Short, ByRef UnmanagedBuff As IntPtr, ByVal bpResDATA As IntPtr, ByVal piDataLength As Short)
        LbRetValue.Text = "ReturnValue: " & """" & Me.SendCommandRR.Text & """"

        Dim strResultData As String

        ' The response is copied to a managed string before DeleteAnsiBSTR releases it.
        strResultData = ConvertAnsiBSTRToString(bpResDATA)
        DeleteAnsiBSTR(bpResDATA)

        sdrrResData.Text = strResultData
        Me.ToolTip1.SetToolTip(sdrrResData, strResultData)

        sdrrResDataLen.Text = CStr(piDataLength)

        'Pointerの解放
        Marshal.FreeHGlobal(UnmanagedBuff)

        Me.DisplayResult(ret, Me.SendDataRR.Text)

    End Sub

    Public Sub crwSendDataRRResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwSendDataRRFunction
        funcInstance = DirectCast(crwFunction, CrwSendDataRRFunction)
        Me.BeginInvoke(New CrwSendDataRRResultHandler(AddressOf crwSendDataRRResult), New Object() {funcInstance._ret, funcInstance._lpData, funcInstance._bpResDATA, funcInstance._piDataLength})
    End Sub

    ''' <summary>
    ''' Sends text with BCC using the ACK count, retry count, timeout and DSR check from the BCC
    ''' send tab; no response buffer is passed.
    ''' </summary>
    Private Sub SendDataBCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendDataBCC.Click

        'crwSendDataBCC        1.0.0.2

        ' ---------------------------------------------------------------------
        '  引数          機能                  [引数構造体]    I/O  型     バイト数
        '  iPortNo       通信ﾎﾟｰﾄ番号          SD_DB_PNO      In   INTEGER  2 Byte = Short
        '  iAckCnt       ACK確認回数           SD_DB_ACNT     In   INTEGER  2 Byte = Short
        '  iRtyCnt       リトライ回数          SD_DB_RCNT     In   INTEGER  2 Byte = Short
        '  lTimeOut      タイムアウト設定時間  SD_DB_TOT      In   INTEGER  4 Byte = Long
        '  iDSRCheck     DSRチェック           SD_DB_DSRCHK   In   INTEGER  2 Byte = Short
        '  lpData        送信データのポインタ  SD_DB_DATA     In   STRING   2 +ｵｰﾅｰ Byte = Long
        '  iDataLength   送信データ長          SD_DB_DLEN     In   INTEGER  2 Byte = Short

        SendFlag = 0

        Dim iPortNo As Short
        Dim iACKCount As Short
        Dim iRtyCnt As Short
        Dim lTimeOut As Integer
        Dim iDSRCheck As Short
        Dim SendData As String
        Dim iDataLength As Short
        Dim lpDataStr As String
        Dim tmpDataLen As Short
        Dim strMsg As String
        Dim lpData As IntPtr

        RetMsgInitialize()

        iPortNo = CShort(Val(sdbccPortNo.Text))
        iACKCount = CShort(Val(sdbccACKCount.Text))
        iRtyCnt = CShort(Val(sdbccRetryCount.Text))
        lTimeOut = Integer.Parse(sdbccTimeOut.Text)
        iDSRCheck = CShort(Val(sdbccDSRCheck.Text))
        SendData = sdbccSendData.Text
        iDataLength = CShort(Val(sdbccSendDataLen.Text))

        ' Freed by crwSendDataBCCResult, which receives this pointer back as UnmanagedBuff.
        lpData = Marshal.StringToHGlobalAnsi(SendData)

        Me.SendDataBCC.Enabled = False
        Me.CallCrwFunction(New CrwSendDataBCCFunction(iPortNo, iACKCount, iRtyCnt, lTimeOut, iDSRCheck, lpData, iDataLength, New CrwFunction.CrwFunctionResultHandler(AddressOf crwSendDataBCCResultInvoker)))
        Me.SendDataBCC.Enabled = True


    End Sub

    ''' <summary>
    ''' Reports the BCC send, frees the send buffer, and on a zero return code starts the follow-up
    ''' step picked by the four option buttons; with no option checked or a nonzero code nothing
    ''' more happens.
    ''' </summary>
    Public Sub crwSendDataBCCResult(ByVal ret As Short, ByRef UnmanagedBuff As IntPtr, ByRef lpDataLength As Short)
        LbRetValue.Text = "ReturnValue: " & """" & Me.SendDataBCC.Text & """"
        Me.DisplayResult(CShort(ret), Me.SendDataBCC.Text)
        Marshal.FreeHGlobal(UnmanagedBuff)

        ' Only a successful send chains to a receive or event registration.
        If ret = 0 Then

            If _OpSendDataBCC_1.Checked = True Then

                ' Each branch disables the follow-up button, optionally waits, calls that button's
                ' click handler directly, then enables the button again.
                ReceiveDataBCC.Enabled = False

                If Val(Me.TxtTimeSendDataBCC.Text) <> 0 Then

                    ' The delay box is divided by 1000 before Pause, so "500" passes 0.5; a zero
                    ' or non-numeric value skips the wait.
                    PauseTimems = Val(Me.TxtTimeSendDataBCC.Text) / 1000

                    Pause(PauseTimems)

                End If

                Me.ReceiveDataBCC_Click(ReceiveDataBCC, New System.EventArgs())
                Me.ReceiveDataBCC.Enabled = True

            ElseIf _OpSendDataBCC_2.Checked = True Then

                ' Tab index 3 is selected before the binary receive so its result boxes are on
                ' screen.
                Me.SSTab1.SelectedIndex = 3
                ReceiveBinaryData.Enabled = False

                If Val(Me.TxtTimeSendDataBCC.Text) <> 0 Then

                    PauseTimems = Val(Me.TxtTimeSendDataBCC.Text) / 1000

                    Pause(PauseTimems)

                End If

                Me.ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
                Me.ReceiveBinaryData.Enabled = True

            ElseIf _OpSendDataBCC_3.Checked = True Then

                Me.SSTab1.SelectedIndex = 4
                SetReceiveDataBCCEventProc.Enabled = False

                ' The event check boxes are set before the registration handler is called, so it
                ' reads this fixed selection instead of whatever the user had ticked.
                bccChkAll.CheckState = CheckState.Unchecked
                bccChk_0.CheckState = CheckState.Checked
                bccChk_1.CheckState = CheckState.Checked
                bccChk_2.CheckState = CheckState.Checked
                bccChk_3.CheckState = CheckState.Checked
                bccChk_4.CheckState = CheckState.Checked
                bccChk_5.CheckState = CheckState.Checked
                bccChk_6.CheckState = CheckState.Checked
                bccChk_7.CheckState = CheckState.Checked
                bccEntry.Checked = True

                If Val(Me.TxtTimeSendDataBCC.Text) <> 0 Then

                    PauseTimems = Val(Me.TxtTimeSendDataBCC.Text) / 1000

                    Pause(PauseTimems)
                End If

                Me.SetReceiveDataBCCEventProc_Click(SetCommEventProc, New System.EventArgs())
                SetReceiveDataBCCEventProc.Enabled = True

            ElseIf _OpSendDataBCC_4.Checked = True Then

                Me.SSTab1.SelectedIndex = 4

                SetCommEventProc.Enabled = False

                ' Boxes 0, 2, 3, 4, 6 and 8 are ticked and the others left as they were; the entry
                ' option makes the handler register rather than cancel.
                cepCheckAll.CheckState = CheckState.Unchecked
                _cepCheck_0.CheckState = CheckState.Checked
                _cepCheck_2.CheckState = CheckState.Checked
                _cepCheck_3.CheckState = CheckState.Checked
                _cepCheck_4.CheckState = CheckState.Checked
                _cepCheck_6.CheckState = CheckState.Checked
                _cepCheck_8.CheckState = CheckState.Checked
                cepEntry.Checked = True

                If Val(Me.TxtTimeSendDataBCC.Text) <> 0 Then
                    PauseTimems = Val(Me.TxtTimeSendDataBCC.Text) / 1000

                    Pause(PauseTimems)
                End If

                Me.SetCommEventProc_Click(SetCommEventProc, New System.EventArgs())
                SetCommEventProc.Enabled = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Passes the return code, the send buffer pointer and the length to crwSendDataBCCResult on
    ''' the form's thread.
    ''' </summary>
    Public Sub crwSendDataBCCResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwSendDataBCCFunction
        funcInstance = DirectCast(crwFunction, CrwSendDataBCCFunction)
        Me.BeginInvoke(New CrwSendDataBCCResultHandler(AddressOf crwSendDataBCCResult), New Object() {funcInstance._ret, funcInstance._lpData, funcInstance._iDataLength})
    End Sub

    ''' <summary>
    ''' Receives a BCC message with the ACK response flag, timeout and DSR check from the BCC
    ''' receive tab; also called directly after a successful BCC send.
    ''' </summary>
    Private Sub ReceiveDataBCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiveDataBCC.Click
        'crwReceiveDataBCC     1.0.0.2

        ' ---------------------------------------------------------------------
        '  引数          機能                [引数構造体]     I/O  型       バイト数
        '  iPortNo       通信ﾎﾟｰﾄ番号        RD_DB_PNO       In   INTEGER  2 Byte = Short
        '  iACKResponse  ACK応答要求         RD_DB_ACKRES    In   INTEGER  2 Byte = Short
        '  lTimeOut      タイムアウト設定時間  RD_DB_TOT    In   INTEGER  4 Byte = Long
        '  iDSRCheck     DSRチェック         RD_DB_DSRCHK    In   INTEGER  2 Byte = Short
        '  bpResDATA     応答電文が格納されている領域のアドレス
        '                                      RD_DB_DATA     Out  STRING   ？？？
        '  piDataLength  受信データ長のポインタ  RD_DB_DLEN   Out  INTEGER  2 Byte = Short

        Dim iPortNo As Short
        Dim iAckRes As Short
        Dim iTimeOut As Integer
        Dim iDSRCheck As Short
        ' Empty ANSI BSTR given as the response area; crwReceiveDataBCCResult converts it and
        ' deletes it.
        Dim bpResDATA As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim piDataLength As Short
        Dim strMsg As String

        SendFlag = 0

        rdbccResData.Text = ""
        rdbccResDataLen.Text = ""

        ' 変数の初期化
        strMsg = ""

        RetMsgInitialize()

        iPortNo = CShort(Val(rdbccPortNo.Text))
        iAckRes = CShort(Val(rdbccACKResponse.Text))
        ' Unlike the send handlers, the timeout here goes through Val, so an empty box gives 0
        ' instead of an exception.
        iTimeOut = CInt(Val(rdbccTimeOut.Text))
        iDSRCheck = CShort(Val(rdbccDSRCheck.Text))

        Me.ReceiveDataBCC.Enabled = False
        Me.CallCrwFunction(New CrwReceiveDataBCCFunction(iPortNo, iAckRes, iTimeOut, iDSRCheck, bpResDATA, piDataLength, New CrwFunction.CrwFunctionResultHandler(AddressOf crwReceiveDataBCCResultInvoker)))
        Me.ReceiveDataBCC.Enabled = True
        Me.ReceiveDataBCC.Select()

    End Sub

    ''' <summary>
    ''' Copies the BCC response to a string, deletes the BSTR, then shows the text, the reported
    ''' length and the return code.
    ''' </summary>
    Public Sub crwReceiveDataBCCResult(ByVal ret As Short, ByVal bpResData As IntPtr, ByVal piDataLength As Short)
        LbRetValue.Text = "ReturnValue: " & """" & Me.ReceiveDataBCC.Text & """"

        Dim strResultData As String

        strResultData = ConvertAnsiBSTRToString(bpResData)
        DeleteAnsiBSTR(bpResData)

        rdbccResData.Text = strResultData
        Me.ToolTip1.SetToolTip(rdbccResData, strResultData)

        rdbccResDataLen.Text = CStr(piDataLength)

        Me.DisplayResult(ret, Me.ReceiveDataBCC.Text)

    End Sub

    Public Sub crwReceiveDataBCCResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwReceiveDataBCCFunction
        funcInstance = DirectCast(crwFunction, CrwReceiveDataBCCFunction)
        Me.BeginInvoke(New CrwReceiveDataBCCResultHandler(AddressOf crwReceiveDataBCCResult), New Object() {funcInstance._ret, funcInstance._bpResDATA, funcInstance._piDataLength})
    End Sub

    ''' <summary>
    ''' Clears the receive buffer of the port typed in the clear tab.
    ''' </summary>
    Sub ComRXBufferClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComRXBufferClear.Click

        ' crwComRXBufferClear

        '  引数          機能                [引数構造体]    I/O  型       バイト数
        '  iPortNo       通信ﾎﾟｰﾄ番号         PRG_NO         In   INTEGER  2 Byte = Short

        Dim iPortNo As Short

        iPortNo = CShort(Val(crxbcPortNo.Text))

        RetMsgInitialize()

        Me.ComRXBufferClear.Enabled = False
        Me.CallCrwFunction(New CrwComRXBufferClearFunction(iPortNo, New CrwFunction.CrwFunctionResultHandler(AddressOf crwComRXBufferClearResultInvoker)))
        Me.ComRXBufferClear.Enabled = True
        Me.ComRXBufferClear.Select()

    End Sub

    Public Sub crwComRXBufferClearResult(ByVal ret As Short)
        LbRetValue.Text = "ReturnValue: " & """" & Me.ComRXBufferClear.Text & """"

        ' Only on success are the response and status boxes of the other tabs emptied; the data
        ' length boxes keep their values.
        If ret = 0 Then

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
        ' The caption passed here is a fixed function name rather than the button text used
        ' elsewhere.
        Me.DisplayResult(ret, "crwComRXBufferClear")

    End Sub

    Public Sub crwComRXBufferClearResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwComRXBufferClearFunction
        funcInstance = DirectCast(crwFunction, CrwComRXBufferClearFunction)
        Me.BeginInvoke(New CrwComRXBufferClearResultHandler(AddressOf crwComRXBufferClearResult), New Object() {funcInstance._ret})
    End Sub

#End Region

    ''' <summary>
    ''' Parses the hex text as byte pairs and sends them as binary data with the port, timeout, DSR
    ''' and CTS settings from the tab.
    ''' </summary>
    Private Sub SendBinaryDataQR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendBinaryDataQR.Click

        Dim charPos As Object
        Dim strInputValue As String
        Dim shtCountNum As Short
        Dim bytBuff() As Byte
        Dim intbytBuff As Short

        RetMsgInitialize()
        SendFlag = 0

        ' An odd number of hex digits cannot form whole bytes, so the user is told and nothing is
        ' sent.
        If Len(sbdqSendData.Text) Mod 2 = 1 Then
            MsgBox("偶数ではありません")
        Else
            RetVal.Text = ""
            If sbdqSendData.Text <> "" Then
                ' Even length makes the division exact, e.g. "0A1B" has 4 characters and gives a
                ' count of 2.
                shtCountNum = CShort(Len(sbdqSendData.Text) / 2)
                ' ReDim takes an upper bound, so a count of 2 allocates indices 0 to 2; the extra
                ' byte stays 0 and the call receives the count, not the array size.
                ReDim bytBuff(shtCountNum)

                intbytBuff = 0

                ' Each pass takes two characters and CByte reads them as hex through the "&H"
                ' prefix; a pair that is not hex throws.
                For charPos = 1 To Len(sbdqSendData.Text) Step 2
                    strInputValue = Mid(sbdqSendData.Text, charPos, 2)

                    bytBuff(intbytBuff) = CByte("&H" & strInputValue)
                    intbytBuff = CShort(intbytBuff + 1)
                Next
            Else
                ' Empty input sends a two-byte zero array with a count of 0.
                ReDim bytBuff(0 To 1)
            End If

            SendBinaryDataQR.Enabled = False
            SendBinaryDataQR.Select()
            Me.CallCrwFunction(New CrwSendBinaryDataQRFunction(CShort(Val(sbdqPortNo.Text)), CInt(Val(sbdqTimeOut.Text)), CShort(Val(sbdqDSRCheck.Text)), CShort(Val(sbdqCTSCheck.Text)), bytBuff, shtCountNum, New CrwFunction.CrwFunctionResultHandler(AddressOf crwSendBinaryDataQRResultInvoker)))
            SendBinaryDataQR.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Shows the binary send result and, on a zero return code, runs the follow-up picked by the
    ''' option buttons; the port number parameter is not read here.
    ''' </summary>
    Public Sub crwSendBinaryDataQRResult(ByVal ret As Short, ByVal iPortNo As Short)

        LbRetValue.Text = "ReturnValue: " & """" & Me.SendBinaryDataQR.Text & """"
        Me.DisplayResult(ret, Me.SendBinaryDataQR.Text)

        Me.DisplayResult(ret, Me.SendBinaryDataQR.Text)

        If ret = 0 Then

            ' Option 1 starts a binary receive after the optional delay from the binary-send delay
            ' box.
            If OpSendBinaryDataQR(1).Checked = True Then
                ReceiveBinaryData.Enabled = False

                If Val(Me.TxtTimeSendBinaryDataQR.Text) <> 0 Then
                    PauseTimems = Val(Me.TxtTimeSendBinaryDataQR.Text) / 1000
                    Pause(PauseTimems)

                End If

                Me.ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
                Me.ReceiveBinaryData.Enabled = True

            ElseIf OpSendBinaryDataQR(2).Checked = True Then

                ' Option 2 registers comm events with boxes 0, 2, 3, 4, 6 and 8 ticked and the
                ' RXCHAR return option 3 selected before calling the handler.
                Me.SSTab1.SelectedIndex = 4

                SetCommEventProc.Enabled = False

                cepCheckAll.CheckState = CheckState.Unchecked
                cepCheck(0).CheckState = CheckState.Checked
                cepCheck(2).CheckState = CheckState.Checked
                cepCheck(3).CheckState = CheckState.Checked
                cepCheck(4).CheckState = CheckState.Checked
                cepCheck(6).CheckState = CheckState.Checked
                cepCheck(8).CheckState = CheckState.Checked
                cepEntry.Checked = True
                _OpEVT_RXCHAR_Return_3.Checked = True

                If Val(Me.TxtTimeSendBinaryDataQR.Text) <> 0 Then

                    PauseTimems = Val(Me.TxtTimeSendBinaryDataQR.Text) / 1000
                    Pause(PauseTimems)

                End If
                Me.SetCommEventProc_Click(SetCommEventProc, New System.EventArgs())
                SetCommEventProc.Enabled = True

            End If

        End If


    End Sub


    ''' <summary>
    ''' Passes the return code and port number to crwSendBinaryDataQRResult on the form's thread.
    ''' </summary>
    Public Sub crwSendBinaryDataQRResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwSendBinaryDataQRFunction
        funcInstance = DirectCast(crwFunction, CrwSendBinaryDataQRFunction)
        Me.BeginInvoke(New CrwSendBinaryDataQRResultHandler(AddressOf crwSendBinaryDataQRResult), New Object() {funcInstance._ret, funcInstance._iPortNo})
    End Sub

    ''' <summary>
    ''' Receives binary data into a buffer sized from the expected-length box; called from the
    ''' button and from the send results.
    ''' </summary>
    Public Sub ReceiveBinaryData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveBinaryData.Click

        Dim iDataLength As Short
        Dim bytBuff() As Byte

        SendFlag = 0

        rbdResData.Text = ""
        rbdDataLenRes.Text = ""

        ' The text is compared with 0 as a number under Option Strict Off; a length of 10 gives
        ' ReDim bytBuff(10), eleven bytes.
        If rbdResDataLen.Text <> 0 Then
            ReDim bytBuff(CInt(Val(rbdResDataLen.Text)))
        Else
            ' Without an expected length a two-byte buffer is passed.
            ReDim bytBuff(1)
        End If

        RetMsgInitialize()

        ' 実行する関数毎に
        ReceiveBinaryData.Enabled = False
        ' The expected length is passed alongside the buffer, and iDataLength starts at 0 for the
        ' call to fill.
        Me.CallCrwFunction(New CrwReceiveBinaryDataFunction(CShort(Val(rbdPortNo.Text)), CInt(Val(rbdTimeOut.Text)), CShort(Val(rbdDSRCheck.Text)), bytBuff, CShort(Val(rbdResDataLen.Text)), iDataLength, New CrwFunction.CrwFunctionResultHandler(AddressOf crwReceiveBinaryDataResultInvoker)))
        ReceiveBinaryData.Enabled = True
        Me.ReceiveBinaryData.Select()

    End Sub

    ''' <summary>
    ''' Renders the received bytes as hex and shows the count reported by the call.
    ''' </summary>
    Public Sub crwReceiveBinaryDataResult(ByVal ret As Short, ByVal lpData() As Byte, ByRef piDataLength As Short)
        LbRetValue.Text = "ReturnValue: " & """" & Me.ReceiveBinaryData.Text & """"

        Dim iDataLength As Short
        Dim strResultData_Bin As String
        Dim intbytBuff As Integer
        strResultData_Bin = ""

        Dim bytBuff() As Byte
        If rbdResDataLen.Text <> 0 Then
            ReDim bytBuff(CShort(Val(rbdResDataLen.Text)))
        Else
            ReDim bytBuff(1)
        End If

        intbytBuff = 0


        ' Only the first piDataLength bytes are shown; piDataLength must not exceed lpData's
        ' length or indexing throws, and 0 shows nothing.
        For iDataLength = intbytBuff To piDataLength - 1
            ' Bytes are joined without spaces, unlike the text receive dump, so bytes 0x0A and
            ' 0xFF show as "0AFF".
            strResultData_Bin = strResultData_Bin & Microsoft.VisualBasic.Right("0" & Hex(lpData(iDataLength)), 2)
        Next

        rbdResData.Text = strResultData_Bin
        Me.ToolTip1.SetToolTip(rbdResData, strResultData_Bin)

        rbdDataLenRes.Text = CStr(piDataLength)

        Me.DisplayResult(ret, Me.ReceiveBinaryData.Text)

    End Sub

    Public Sub crwReceiveBinaryDataResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwReceiveBinaryDataFunction
        funcInstance = DirectCast(crwFunction, CrwReceiveBinaryDataFunction)
        Me.BeginInvoke(New CrwReceiveBinaryDataResultHandler(AddressOf crwReceiveBinaryDataResult), New Object() {funcInstance._ret, funcInstance._lpData, funcInstance._piDataLength})
    End Sub

    ''' <summary>
    ''' Registers or cancels a response event callback for the port, receive mode and timeout in the
    ''' response tab, with an event mask built from the check boxes.
    ''' </summary>
    Private Sub SetResponseEventProc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetResponseEventProc.Click
        ' echo 有り通信

        'crwSetResponseEventProc	1.0.0.2

        'データ受信イベント（レスポンスモード設定処理）

        '---------------------------------------------------------------------
        ' 引数          機能                    [引数構造体]    I/O  型        バイト数
        ' iPortNo       通信ﾎﾟｰﾄ番号              RSP_PNO        In   INTEGER  2 Byte = Short
        ' iRcvMode      受信データ形式            RSP_RMD        In   INTEGER  2 Byte = Short
        ' lTimeOut      タイムアウト設定時間      RSP_TOT        In   INTEGER  4 Byte = Long
        ' lpProc        コールバック関数のポインタ
        '                                        RSP_PROC       In  LPROC     4 Byte = Long
        ' lEventMask    イベントマスク            RSP_EMSK       In   INTEGER  2 Byte = Short

        Dim lEventMask As Integer

        RetMsgInitialize()

        ' The "all" box overrides the individual boxes and uses EVT_RSP_CRW_ALL as the mask.
        If repCheckAll.CheckState = CheckState.Checked Then
            lEventMask = EVT_RSP_CRW_ALL
        Else
            ' Otherwise each ticked box adds its constant once, starting from an empty mask.
            lEventMask = 0
            If _repCheck_0.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_RESPONSE
            End If
            If _repCheck_1.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_READY
            End If
            If _repCheck_2.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_BUSY
            End If
            If _repCheck_3.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_ERR_RES_TIMEOUT
            End If
            If _repCheck_4.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_ERR_CTS_TIMEOUT
            End If
            If _repCheck_5.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_ERR_DSR
            End If
            If _repCheck_6.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_ERR_BCC_RETRY
            End If
            If _repCheck_7.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_ERR_COMM_WRITE
            End If
            If _repCheck_8.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_ERR_COMM_READ
            End If
            If _repCheck_9.CheckState = CheckState.Checked Then
                lEventMask = lEventMask + EVT_RSP_CRW_CANCELED
            End If
        End If

        ' 実行する関数毎に
        If repEntry.Checked = True Then

            SetResponseEventProc.Enabled = False

            ' Both delegates are created once and kept in form fields, so later registrations
            ' reuse the same instances and they stay referenced after this method returns.
            If myCallBack Is Nothing Then myCallBack = New CallBack(AddressOf ResponseEvent)
            If ResponseEventCallBack Is Nothing Then ResponseEventCallBack = New ResponseEventDelegate(AddressOf crwResponseEventProc)
            ' CShort throws if the summed mask is above 32767; with neither entry nor cancel
            ' selected, no call is made.
            Me.CallCrwFunction(New CrwSetResponseEventProcFunction(CShort(Val(repPortNo.Text)), CShort(Val(repRecMode.Text)), CInt(Val(repTimeOut.Text)), myCallBack, 0, CShort(lEventMask), New CrwFunction.CrwFunctionResultHandler(AddressOf crwSetResponseEventProcResultInvoker)))
            SetResponseEventProc.Enabled = True

        ElseIf repCancel.Checked = True Then
            SetResponseEventProc.Enabled = False
            ' Cancelling passes Nothing as the callback while keeping the same port, mode, timeout
            ' and mask arguments.
            Me.CallCrwFunction(New CrwSetResponseEventProcFunction(CShort(Val(repPortNo.Text)), CShort(Val(repRecMode.Text)), CInt(Val(repTimeOut.Text)), Nothing, 0, CShort(lEventMask), New CrwFunction.CrwFunctionResultHandler(AddressOf crwSetResponseEventProcResultInvoker)))

            SetResponseEventProc.Enabled = True
            Me.SetResponseEventProc.Select()

        End If

    End Sub

    ''' <summary>
    ''' Shows the registration or cancellation result and puts focus back on the button.
    ''' </summary>
    Public Sub crwSetResponseEventProcResult(ByVal ret As Short)
        LbRetValue.Text = "ReturnValue: " & """" & Me.SetResponseEventProc.Text & """"
        Me.DisplayResult(ret, Me.SetResponseEventProc.Text)
        Me.SetResponseEventProc.Select()
    End Sub

    ''' <summary>
    ''' Passes only the return code to crwSendDataBCC-style result display on the form's thread via
    ''' BeginInvoke.
    ''' </summary>
    Public Sub crwSetResponseEventProcResultInvoker(ByVal crwFunction As CrwFunction)
        Dim funcInstance As CrwSetResponseEventProcFunction
        funcInstance = DirectCast(crwFunction, CrwSetResponseEventProcFunction)
        Me.BeginInvoke(New CrwSetResponseEventProcResultHandler(AddressOf crwSetResponseEventProcResult), New Object() {funcInstance._ret})
    End Sub

    ''' <summary>
    ''' Target of ResponseEventCallBack; shows each event's port, event code, data and length in a
    ''' message box and returns 0.
    ''' </summary>
    Public Function crwResponseEventProc(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As String, ByVal iDataLength As Short, ByVal pParam As Integer) As Short
        Dim resultData As String

        ' pParam is not included in the message.
        resultData = "iPortNo = " & iPortNo.ToString() & " lEvent = " & lEvent.ToString() & " lpData = " & lpData & " iDataLength = " & iDataLength.ToString()

        System.Windows.Forms.MessageBox.Show(resultData, "CallBack結果")

        Return 0
    End Function



End Class
End Namespace
