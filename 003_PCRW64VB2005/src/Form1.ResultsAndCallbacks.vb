' Shows the return codes of the communication library's calls and handles the callbacks it raises.
' DisplayResult writes a code into RetVal, and RetVal's TextChanged handler turns that code into a
' message and a colour. RetMsgInitialize resets both boxes to empty white. CommEvent,
' ResponseEvent and ReceiveBCCEvent turn event codes into message boxes. CommEvent first moves
' itself onto the window's thread, and once a send completes while SendFlag is 1 it registers
' ResponseEvent to handle the reply. The remaining handlers keep length labels and tooltips in
' step with their text boxes, save the logging choice to an INI file and enable or disable the BCC
' event check boxes.
Imports System.Runtime.InteropServices

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form


    Public Sub RetMsgInitialize()
        ' Emptying RetVal fires its TextChanged handler, which for empty text only blanks RetMsg,
        ' so the two colour lines below are what bring the boxes back to white.
        RetVal.Text = ""
        RetMsg.Text = ""
        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF) '白
        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF) '白
    End Sub
    ''' <summary>
    ''' The label names the function only when FuncName is not empty; for example FuncName "Open"
    ''' gives ReturnValue: "Open", and an empty name leaves plain ReturnValue:.
    ''' </summary>
    Public Sub DisplayResult(ByVal ret As Short, Optional ByRef FuncName As String = "")
        Dim sFuncName As String = ""

        If Not FuncName = "" Then
            sFuncName = " """ & FuncName & """"
            LbRetValue.Text = "ReturnValue:" & sFuncName
        Else
            LbRetValue.Text = "ReturnValue:"
        End If
        ' Setting the text is what fires RetVal_TextChanged, which picks the message and colour;
        ' for example ret 110 becomes "110" and shows RES TIMEOUT in red.
        RetVal.Text = CStr(ret)
    End Sub
    Private Sub RetVal_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RetVal.TextChanged
        ' TRUE, FALSE and empty text are not treated as codes: they only blank RetMsg and leave
        ' the current colours as they are.
        If (RetVal.Text <> "TRUE") And (RetVal.Text <> "FALSE") And (RetVal.Text <> "") Then
            ' Val reads the leading numeric part of the text, so "120" gives 120 and BCC ERR, and
            ' text that does not start with a number is read as 0.
            Select Case Val(RetVal.Text)
                Case 0
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HC000) '緑
                    RetMsg.Text = "OK/ACK/RESPONSE"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HC000) '緑
                Case 1
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HC000) '緑
                    RetMsg.Text = "FAILURE/NAK/READY"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HC000) '緑
                Case 2, &H2
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF80FF) '桃
                    RetMsg.Text = "BUSY/NAK_BINARY"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF80FF) '桃
                Case 100
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "PARAM ERR"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 101
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "PORT ERR"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 110
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "RES TIMEOUT"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 111
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "CTS TIMEOUT"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 112
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "DSR ERR"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 120
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "BCC ERR"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 200
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "COMM WRITE ERR"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 201
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "COMM READ ERR"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                Case 140
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "非同期処理実行中！"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                ' Any code not listed above, including negative ones, shows OTHER ERR in red.
                Case Else
                    RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤
                    RetMsg.Text = "OTHER ERR"
                    RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF) '赤

            End Select
        Else
            RetMsg.Text = ""
        End If
        ' Lets the new text and colours paint before any message box or long call that follows in
        ' the same handler.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Waits NumSecs seconds while still pumping window messages, by polling Timer, which counts
    ''' seconds since midnight, until it reaches the target i.
    ''' </summary>
    Private Sub Pause(ByRef NumSecs As Single)
        Dim i As Single
        Dim StartTime As Single
        StartTime = Microsoft.VisualBasic.DateAndTime.Timer
        i = StartTime + NumSecs
        Do
            Application.DoEvents()
            ' Timer drops below StartTime only after midnight, so i is moved back by one day of
            ' seconds. For example, start 86399.5 with 1 second gives i 86400.5, and after
            ' midnight i becomes 0.5. After that StartTime is greater than i, so the shift happens
            ' only once.
            If StartTime > Microsoft.VisualBasic.DateAndTime.Timer And StartTime <= i Then
                i = i - 86400
            End If
        Loop Until Microsoft.VisualBasic.DateAndTime.Timer >= i
    End Sub
    ''' <summary>
    ''' Callback for a reply to a send, shown as one message box per event code. It has no Return
    ''' statement, so it always gives back 0.
    ''' </summary>
    Public Function ResponseEvent(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal bpData As IntPtr, ByVal iDataLen As Short, ByVal pParam As Integer) As Short
        ' The data pointer is read as a BSTR, and iDataLen is shown just as the caller passes it.
        Dim data_str As String = Marshal.PtrToStringBSTR(bpData)

        ' From here on, any runtime error moves on to the next statement instead of leaving the
        ' callback.
        On Error Resume Next

        ' Codes are matched exactly, so a value that combines two of these flags falls through to
        ' Case Else.
        Select Case lEvent

            Case 1
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "[Answer Data]  = " & data_str & vbCrLf & "Receive Length = " & CStr(iDataLen), MsgBoxStyle.Information, "[ReceiveResponseEvent]")
            Case 2
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "[Ready Status] = " & data_str & vbCrLf & "Receive Length = " & CStr(iDataLen), MsgBoxStyle.Information, "[ReceiveResponseEvent]")
            Case 4
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "[Busy Status]  = " & data_str & vbCrLf & "Receive Length = " & CStr(iDataLen), MsgBoxStyle.Information, "[ReceiveResponseEvent]")

            Case 8
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "登録解除による受信待ち中止！", MsgBoxStyle.Information, "[ReceiveResponseEvent]")
            Case 256
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "受信待ちタイムアウト!", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")
            Case 512
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "CTS ON 待ちタイムアウト！", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")
            Case 1024
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "端末がOFFです！", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")
            Case 2048
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "BCCエラーリトライOVER！", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")
            Case 4096
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "COM Write Error!", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")
            Case 8192
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "COM Read Error!", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")
            ' Unknown codes are shown in decimal here, while ReceiveBCCEvent shows them in hex.
            Case Else
                MsgBox("Events : " & CStr(lEvent) & " ?????", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")
        End Select

    End Function

    '*************************************************************************************************************

    Function ReceiveBCCEvent(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal bpData As IntPtr, ByVal iDataLen As Short, ByVal pParam As Integer) As Short
        ' Same pattern as ResponseEvent, for replies received with a BCC check, and it also
        ' returns 0. The message texts name each event code, and Case Else shows the code through
        ' Hex, so 768 appears as 300.
        Dim data_str As String = Marshal.PtrToStringBSTR(bpData)

        On Error Resume Next

        Select Case lEvent

            Case 1
                MsgBox("正常電文受信 [EVT_BCC_CRW_RESPONSE]" & vbCrLf & "Port No." & CStr(iPortNo) & vbCrLf & "Answer Data  = " & data_str & vbCrLf & "Receive Length = " & CStr(iDataLen), MsgBoxStyle.Information, "[ReceiveBCCEvent]")
            Case 8
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "登録解除による受信待ち中止！ [EVT_BCC_CRW_CANCELED]", MsgBoxStyle.Information, "[ReceiveBCCEvent]")
            Case 256
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "受信待ちタイムアウト! [EVT_BCC_CRW_ERR_RES_TIMEOUT]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")
            Case 512
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "CTS ON 待ちタイムアウト！ [EVT_BCC_CRW_ERR_CTS_TIMEOUT]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")
            Case 1024
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "端末がOFFです！ [EVT_BCC_CRW_ERR_DSR]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")
            Case 2048
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "BCCエラーリトライOVER！ [EVT_BCC_CRW_ERR_BCC_RETRY]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")
            Case 4096
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "COM Write Error! [EVT_BCC_CRW_ERR_COMM_WRITE]", MsgBoxStyle.Critical, "[ReceiveBCCeEvent]")
            Case 8192
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "COM Read Error! [EVT_BCC_CRW_ERR_COMM_READ]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")
            Case Else
                MsgBox("Events : " & Hex(lEvent) & " ?????", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")
        End Select

    End Function

    '*************************************************************************************************************


    '(説明)通信イベント（CRWCALLBACK) 
    Public Function CommEvent(ByVal iPortNo As Short, ByVal lBufferLen As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As Short
        ' Every path returns 0: either the early Return or the default Short value at the end.
        ' iRet only feeds DisplayResult and the close check.
        Dim iRet As Short = 0
        Dim answer As Short
        On Error Resume Next
        ' The library raises this on its own thread; the controls are handled on the window's thread.
        If InvokeRequired Then
            ' BeginInvoke posts the call without waiting, so the library's thread gets 0 back at
            ' once, and the value returned by the run on the window's thread is discarded.
            BeginInvoke(New CommEventDelegate(AddressOf CommEvent), iPortNo, lBufferLen, lEvent, pParam)
            Return 0
        End If
        Select Case lEvent
            Case 1
                With Me
                    ' When the frame is enabled and option 0 is off, options 1, 2 or 3 switch to
                    ' their tab and run that receive button's handler. If the frame is enabled,
                    ' option 0 is off and none of 1 to 3 is checked, nothing happens. In every
                    ' other case a message box appears.
                    If Me.FrmEVT_RXCHAR_Return.Enabled And Not _OpEVT_RXCHAR_Return_0.Checked Then

                        If _OpEVT_RXCHAR_Return_1.Checked Then
                            SSTab1.SelectedIndex = 1
                            ReceiveData_Click(Nothing, Nothing)
                        ElseIf _OpEVT_RXCHAR_Return_2.Checked Then
                            SSTab1.SelectedIndex = 2
                            ReceiveDataBCC_Click(Nothing, Nothing)
                        ElseIf _OpEVT_RXCHAR_Return_3.Checked Then
                            SSTab1.SelectedIndex = 3
                            ReceiveBinaryData_Click(Nothing, Nothing)

                        End If
                    Else
                        MsgBox("入力バッファにデータを受信しました。", MsgBoxStyle.Information, "[COMEvent]")
                    End If
                End With

            Case 4
                ' SendFlag 1 means a reply is expected, so a response handler is registered for
                ' the port; otherwise only the send completion is reported.
                If SendFlag = 1 Then
                    ' Clearing first ensures RetVal_TextChanged runs again even when the new code
                    ' equals the one already shown.
                    RetVal.Text = ""
                    ' The delegate is created only on first use and kept in the field, so later
                    ' registrations pass the same instance.
                    If ResponseEventCallBack Is Nothing Then ResponseEventCallBack = AddressOf ResponseEvent
                    iRet = crwSetResponseEventProc(iPortNo, 0, 5000, ResponseEventCallBack, 0, -1)
                    DisplayResult(iRet)
                Else
                    MsgBox("Port No." & CStr(iPortNo) & " 送信完了!")
                End If
            Case 8
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "受信待ち中止！", MsgBoxStyle.Information, "[COMEvent]")
            Case 256
                MsgBox("フレミングエラー！", MsgBoxStyle.Critical, "[COMEvent]")
            Case 512
                MsgBox("オーバーランエラー！", MsgBoxStyle.Critical, "[COMEvent]")
            Case 1024
                MsgBox("パリティエラー！", MsgBoxStyle.Critical, "[COMEvent]")
            Case 4096
                MsgBox("CTS Line Change!", MsgBoxStyle.Critical, "[COMEvent]")
            Case 8192
                ' The answer is a MsgBoxResult held in a Short, and it is compared with Yes below.
                answer = MsgBox("DSR が OFF になりました！" & vbCrLf & vbCrLf & "ポートをクローズしますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "[COMEvent]")
                If answer = MsgBoxResult.Yes Then
                    ' The success message appears only when crwClosePort returns 0.
                    iRet = crwClosePort(iPortNo)
                    If iRet = 0 Then MsgBox("ポートをクローズしました！", MsgBoxStyle.Information, "[COMEvent]")
                End If
            Case 16384
                MsgBox("RLSD Change!", MsgBoxStyle.Critical, "[COMEvent]")
            Case 32768
                ' On this event the port is closed without asking, and the message is shown
                ' whatever crwClosePort returns.
                iRet = crwClosePort(iPortNo)
                MsgBox("Port No." & CStr(iPortNo) & vbCrLf & "Break信号検出!" & vbCrLf & "Port:" & CStr(iPortNo) & " Close!!", MsgBoxStyle.Critical, "[COMEvent]")

            Case 65536
                MsgBox("RING!", MsgBoxStyle.Critical, "[COMEvent]")
            Case Else
                MsgBox("Events : " & lEvent & " ?????", MsgBoxStyle.Critical, "[COMEvent]")
        End Select

    End Function

    '*****************************************************************************************************
    '（機能）右側から、指定された長さの文字列を取り出す関数（Right6と言う関数名はVB6.0の時の名残）
    '********************************************************************************************************
    '（入力）  :stTarget 対象文字列
    '  :iLength 文字数指定
    '*******************************************************************************************************
    '（出力）右から指定文字数の文字列
    '
    Public Shared Function Right6(ByVal stTarget As String, ByVal iLength As Integer) As String
        ' Returns the last iLength characters, or the whole string when it is shorter; for example
        ' "ABCDEF" with 2 gives "EF", and "AB" with 5 gives "AB".
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(stTarget.Length - iLength)
        Else
            Return stTarget
        End If
    End Function
    '*****************************************************************************************************
    '（機能）文字列のバイト数を返す関数
    '********************************************************************************************************
    '（入力）  :stTarget 対象文字列
    '*******************************************************************************************************
    '（出力）バイト数
    '
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        ' Counts bytes in Shift_JIS, where ASCII characters take one byte and full-width Japanese
        ' characters take two; for example "AB" followed by two kanji gives 6.
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    '*****************************************************************************************************

    Private Sub CmbLog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLog.SelectedIndexChanged
        Dim answer As Short

        Dim LogFlg_INI As String = String.Empty
        ' The old value must be read before the write below, because the comparison needs the
        ' setting as it was.
        LogFlg_INI = Trim(ReadINI("Log", "Logging", INIFName))

        WriteINI("Log", "Logging", Trim(Microsoft.VisualBasic.Left(CmbLog.Text, 2)), INIFName)
        ' Only the first two characters of the selection, trimmed, are stored and compared; so "1
        ' xxx" stores "1", and selecting the same leading code again asks nothing.
        If Not LogFlg_INI = Trim(Microsoft.VisualBasic.Left(CmbLog.Text, 2)) Then
            answer = MsgBox("LOG設定の設定が変更になっており、反映させるには一度アプリケーションを再起動させる必要があります。" & vbCrLf & "終了させる場合は[はい]を、しない場合は[いいえ]をクリックして下さい", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, Nothing)
            If answer = MsgBoxResult.Yes Then
                Application.Exit()
            End If

        End If
        ' A new ToolTip replaces the shared ToolTip1 field that the TextChanged handlers below
        ' also use.
        ToolTip1 = New ToolTip()

        ToolTip1.SetToolTip(Me.CmbLog, Me.CmbLog.Text)
    End Sub

    Private Sub bccChkAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bccChkAll.CheckStateChanged
        Dim con As Control


        If bccChkAll.CheckState = CheckState.Checked Then

            For Each con In Me.bccEventGBox.Controls
                ' GetType().Equals matches the exact CheckBox type only, so controls of a class
                ' derived from CheckBox are left unchanged.
                If con.GetType().Equals(GetType(System.Windows.Forms.CheckBox)) Then
                    CType(con, System.Windows.Forms.CheckBox).Enabled = False
                End If
            Next
        Else

            For Each con In Me.bccEventGBox.Controls
                If con.GetType().Equals(GetType(System.Windows.Forms.CheckBox)) Then
                    CType(con, System.Windows.Forms.CheckBox).Enabled = True
                End If
            Next
        End If

    End Sub
    Private Sub sbdqSendData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sbdqSendData.TextChanged
        ' Shows half the character count, so 8 characters show 4 and 7 characters show a
        ' fractional value such as 3.5.
        sbdqSendDataLen.Text = Len(sbdqSendData.Text) / 2

        ToolTip1.SetToolTip(Me.sbdqSendData, Me.sbdqSendData.Text)
    End Sub


    Private Sub scCmdParam_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles scCmdParam.TextChanged
        ' Len counts characters, not Shift_JIS bytes as LenB does, so a full-width character adds
        ' 1 here.
        scParamLen.Text = CShort(Len(scCmdParam.Text))

        ToolTip1.SetToolTip(Me.scCmdParam, Me.scCmdParam.Text)
    End Sub

    Private Sub scrCmdParam_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles scrCmdParam.TextChanged
        scrParamLen.Text = CShort(Len(scrCmdParam.Text))

        ToolTip1.SetToolTip(Me.scrCmdParam, Me.scrCmdParam.Text)
    End Sub


    Private Sub sdbccSendData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sdbccSendData.TextChanged
        ' Character count again; LenB would give the byte count instead.
        sdbccSendDataLen.Text = Len(sdbccSendData.Text)

        ToolTip1.SetToolTip(Me.sdbccSendData, Me.sdbccSendData.Text)
    End Sub


    Private Sub sdData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sdData.TextChanged
        sdDatalen.Text = Len(sdData.Text)

        ToolTip1.SetToolTip(Me.sdData, Me.sdData.Text)
    End Sub



    Private Sub sdrrSendData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sdrrSendData.TextChanged
        sdrrSendDataLen.Text = Len(sdrrSendData.Text)

        ToolTip1.SetToolTip(Me.sdrrSendData, Me.sdrrSendData.Text)
    End Sub
End Class
