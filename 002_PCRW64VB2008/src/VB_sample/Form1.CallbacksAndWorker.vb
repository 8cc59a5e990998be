' Shows the results of library calls and the events the crw library raises. Any change to RetVal's
' text recolours RetVal and RetMsg. The response, BCC-receive and port-event callbacks report
' events in message boxes or re-run the receive handlers. The port-event handler first re-posts
' itself onto the window thread before it touches any control. Each command is wrapped in a
' CrwFunction and runs either directly on the form's thread or is handed to one of three Worker
' objects, each owning a background thread that waits for a posted function and runs it. String
' helpers, handlers for logging and checkbox settings, and the delegate types used by the
' callbacks and asynchronous results make up the rest.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports PCRW64_VB2008.PCRW64_VB2008
Imports PCRW64_VB2008.PCRW64_VB2008.FileIo

Namespace VB_sample
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	'Return値表示用(この変数はResponceEventにより値が変わるとTextChangedイベントが発生する。それをトリガーに、フォームに結果を反映させる。)

    Private Sub RetVal_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RetVal.TextChanged

        ' RetVal's text is the result channel. "TRUE" and "FALSE" come from Boolean results, an
        ' empty text is left uncoloured, and any other text is read as a numeric return code.
        Select Case RetVal.Text
            Case "TRUE"
                RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 192, 0))
                RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                RetMsg.Text = ""
            Case "FALSE"
                RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                RetMsg.Text = ""
            Case ""
            Case Else

                ' Val takes the leading number of the text and gives 0 when there is none, so the
                ' text is compared to the RET_CRW_ constants as a number, not as a string.
                Select Case Val(RetVal.Text)

                    Case RET_CRW_SUCCESS
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 192, 0))
                        RetMsg.Text = "OK/ACK/RESPONSE"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 192, 0))
                    Case RET_CRW_FAILURE
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "FAILURE/NAK/READY"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    ' These two codes share one pink colour and one message, so the display cannot
                    ' tell them apart.
                    Case RET_CRW_BUSY, RET_CRW_NAK_BINARY
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 255))
                        RetMsg.Text = "BUSY/NAK_BINARY"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 128, 255))
                    Case RET_CRW_ERR_PARAM
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "PARAM ERR"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_PORT
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "PORT ERR"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_RES_TIMEOUT
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "RES TIMEOUT"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_CTS_TIMEOUT
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "CTS TIMEOUT"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_DSR
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "DSR ERR"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_BCC_RETRY
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "BCC ERR"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_COMM_WRITE
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "COMM WRITE ERR"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_COMM_READ
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "COMM READ ERR"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    Case RET_CRW_ERR_BUSY    '非同期処理実行もしくはスレッド実行中
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "非同期処理実行中！"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    ' Any code not listed here ends as a red "OTHER ERR", so a new library return
                    ' code still gets a visible result.
                    Case Else
                        RetMsg.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        RetMsg.Text = "OTHER ERR"
                        RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                End Select

        End Select
        ' Pumping messages here repaints the new colours at once, even when the change happens
        ' inside a busy loop such as Pause.
        System.Windows.Forms.Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Waits NumSecs seconds in a busy loop that keeps pumping window messages, so the form stays
    ''' responsive. Timer counts seconds since midnight.
    ''' </summary>
    Private Sub Pause(ByRef NumSecs As Single)

        Dim StartTime As Single
        Dim MidTime As Single
        StartTime = Microsoft.VisualBasic.DateAndTime.Timer

        ' MidTime is the Timer value to reach; for example, a start of 100.0 with NumSecs 2.5
        ' gives 102.5.
        MidTime = StartTime + NumSecs

        Do

            System.Windows.Forms.Application.DoEvents()

            ' Check if it has gone past midnight.
            If (StartTime > Microsoft.VisualBasic.DateAndTime.Timer) And (StartTime <= MidTime) Then
                ' Trace: a start of 86399.0 with NumSecs 2 gives MidTime 86401. Just after
                ' midnight Timer reads about 0.5, below StartTime, so MidTime drops to 1.0. The
                ' StartTime <= MidTime test then fails, so the subtraction happens only once.
                MidTime = MidTime - 86400 ' 24 * 60 * 60 seconds in a day.
            End If
        Loop Until Microsoft.VisualBasic.DateAndTime.Timer >= MidTime

    End Sub

    ''' <summary>
    ''' Has the shape of CallBack and CallBack4. It turns the BSTR pointer the library passes into a
    ''' string and shows one message per EVT_RSP_CRW_ event code.
    ''' </summary>
    Public Function ResponseEvent(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal bpData As IntPtr, ByVal iDataLen As Short, ByVal pParam As Integer) As Short

        Dim retstr As String

        'EventHandlerはマネージコードになり、CrwSetResponseEventProcによりvb関数テーブルに登録されれば問題なく動作する。

        retstr = System.Runtime.InteropServices.Marshal.PtrToStringBSTR(bpData)

        ' The BSTR conversion above runs before this line, so an exception there is not
        ' suppressed. Errors from the message boxes below are ignored, and control still returns
        ' to the library.
        On Error Resume Next

        ' The received data and its length appear only for the response, ready and busy events.
        ' The other codes show a fixed text.
        Select Case lEvent

            Case EVT_RSP_CRW_RESPONSE
                MsgBox("Port No." & iPortNo & vbCrLf & "[Answer Data]  = " & retstr & vbCrLf & "Receive Length = " & iDataLen, MsgBoxStyle.Information, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_READY
                MsgBox("Port No." & iPortNo & vbCrLf & "[Ready Status] = " & retstr & vbCrLf & "Receive Length = " & iDataLen, MsgBoxStyle.Information, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_BUSY
                MsgBox("Port No." & iPortNo & vbCrLf & "[Busy Status]  = " & retstr & vbCrLf & "Receive Length = " & iDataLen, MsgBoxStyle.Information, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_CANCELED
                MsgBox("Port No." & iPortNo & vbCrLf & "受信待ち中止！", MsgBoxStyle.Information, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_ERR_RES_TIMEOUT
                MsgBox("Port No." & iPortNo & vbCrLf & "受信待ちタイムアウト!", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_ERR_CTS_TIMEOUT
                MsgBox("Port No." & iPortNo & vbCrLf & "CTS ON 待ちタイムアウト！", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_ERR_DSR
                MsgBox("Port No." & iPortNo & vbCrLf & "端末がOFFです！", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_ERR_BCC_RETRY
                MsgBox("Port No." & iPortNo & vbCrLf & "BCCエラーリトライOVER！", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_ERR_COMM_WRITE
                MsgBox("Port No." & iPortNo & vbCrLf & "COM Write Error!", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")

            Case EVT_RSP_CRW_ERR_COMM_READ
                MsgBox("Port No." & iPortNo & vbCrLf & "COM Read Error!", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")

            Case Else
                ' An unknown event code is shown in decimal here, while the BCC handler shows it
                ' in hex.
                MsgBox("Events : " & lEvent & " ?????", MsgBoxStyle.Critical, "[ReceiveResponseEvent]")

        End Select

    End Function


	''' <summary>
	''' Follows the same pattern as ResponseEvent, but for the EVT_BCC_CRW_ codes. Each message also
	''' carries the constant's name, so the user can see which event fired.
	''' </summary>
	Public Function ReceiveDataBCCEvent(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal bpData As IntPtr, ByVal iDataLen As Short, ByVal pParam As Integer) As Short

		Dim retstr As String

		'EventHandlerはマネージコードになり、CrwSetResponseEventProcによりvb関数テーブルに登録されれば問題なく動作する。

		retstr = System.Runtime.InteropServices.Marshal.PtrToStringBSTR(bpData)

		On Error Resume Next
		Select Case lEvent

			Case EVT_BCC_CRW_RESPONSE
                MsgBox("正常電文受信 [EVT_BCC_CRW_RESPONSE]" & vbCrLf & "Port No." & iPortNo & vbCrLf & "Answer Data  = " & retstr & vbCrLf & "Receive Length = " & iDataLen, MsgBoxStyle.Information, "[ReceiveBCCEvent]")

			Case EVT_BCC_CRW_CANCELED
                MsgBox("Port No." & iPortNo & vbCrLf & "受信待ち中止！ [EVT_BCC_CRW_CANCELED]", MsgBoxStyle.Information, "[ReceiveBCCEvent]")

			Case EVT_BCC_CRW_ERR_RES_TIMEOUT
                MsgBox("Port No." & iPortNo & vbCrLf & "受信待ちタイムアウト! [EVT_BCC_CRW_ERR_RES_TIMEOUT]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")

			Case EVT_BCC_CRW_ERR_CTS_TIMEOUT
                MsgBox("Port No." & iPortNo & vbCrLf & "CTS ON 待ちタイムアウト！ [EVT_BCC_CRW_ERR_CTS_TIMEOUT]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")

			Case EVT_BCC_CRW_ERR_DSR
				MsgBox("Port No." & iPortNo & vbCrLf & "端末がOFFです！ [EVT_BCC_CRW_ERR_DSR]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")

			Case EVT_BCC_CRW_ERR_BCC_RETRY
                MsgBox("Port No." & iPortNo & vbCrLf & "BCCエラーリトライOVER！ [EVT_BCC_CRW_ERR_BCC_RETRY]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")

			Case EVT_BCC_CRW_ERR_COMM_WRITE
                MsgBox("Port No." & iPortNo & vbCrLf & "COM Write Error! [EVT_BCC_CRW_ERR_COMM_WRITE]", MsgBoxStyle.Critical, "[ReceiveBCCeEvent]")

			Case EVT_BCC_CRW_ERR_COMM_READ
                MsgBox("Port No." & iPortNo & vbCrLf & "COM Read Error! [EVT_BCC_CRW_ERR_COMM_READ]", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")

			Case Else
				' Hex prints the unknown code in hexadecimal, unlike the decimal output of the
				' other two handlers.
				MsgBox("Events : " & Hex(lEvent) & " ?????", MsgBoxStyle.Critical, "[ReceiveBCCEvent]")

		End Select

	End Function

    'ResponseEvent用

    Public Overloads Function CommEvent(ByVal iPortNo As Short, ByVal lBufferLen As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As System.Int16

        ' The port-event handler, with the shape of CallBack3. sts is set but not read in the
        ' shown code.
        Dim ret As Short
        Dim sts As Object
        sts = 0

        ' With errors ignored, a failing control access or message box cannot throw back into the
        ' library's thread.
        On Error Resume Next
        ' The library raises this on its own thread; the controls are handled on the window's thread.
        If InvokeRequired Then
            ' The same arguments are queued to the window thread, and the library gets 0 at once
            ' without waiting. The queued call runs later with InvokeRequired False and falls
            ' through to the Select.
            BeginInvoke(New CallBack3(AddressOf CommEvent), iPortNo, lBufferLen, lEvent, pParam)
            Return 0
        End If
        Select Case lEvent

            Case EVT_CRW_RXCHAR
                With Me
                    ' When the RXCHAR frame is enabled and option 0 is not selected, the chosen
                    ' option switches to its tab and runs that tab's receive button handler with
                    ' Nothing arguments, so the arriving data is read automatically. Otherwise
                    ' only a notice is shown.
                    If FrmEVT_RXCHAR_Return.Enabled And OpEVT_RXCHAR_Return(0).Checked = False Then
                        If _OpEVT_RXCHAR_Return_1.Checked Then
                            SSTab1.SelectedIndex = 1
                            Call ReceiveData_Click(Nothing, Nothing)
                        ElseIf _OpEVT_RXCHAR_Return_2.Checked Then
                            SSTab1.SelectedIndex = 2
                            Call ReceiveDataBCC_Click(Nothing, Nothing)
                        ElseIf _OpEVT_RXCHAR_Return_3.Checked Then
                            SSTab1.SelectedIndex = 3
                            Call ReceiveBinaryData_Click(Nothing, Nothing)
                        End If

                    Else
                        MsgBox("入力バッファにデータを受信しました。", MsgBoxStyle.Information, "[COMEvent]")
                    End If
                End With

            Case EVT_CRW_TXEMPTY
                ' SendFlag 1 marks an asynchronous command that expects a reply. Once its transmit
                ' buffer is empty, a response callback is registered for every EVT_RSP_CRW_ event.
                If SendFlag = 1 Then
                    ' Clearing the text gives the empty case in RetVal_TextChanged, so nothing is
                    ' coloured until a new result arrives.
                    RetVal.Text = "" '非同期コマンドの正常終了時に空白になるまで監視する。
                    ' The delegate is created once and kept in a field. The same instance is
                    ' reused on each registration and stays referenced, so the garbage collector
                    ' does not reclaim it while the library holds it.
                    If ResponseEventCallBack Is Nothing Then ResponseEventCallBack = AddressOf crwResponseEventProc
                    ret = crwSetResponseEventProc(iPortNo, 0, 5000, ResponseEventCallBack, 0, EVT_RSP_CRW_ALL)
                    'retCode取得
                    DisplayResult(ret)
                Else
                    MsgBox("Port No." & iPortNo & " 送信完了!")
                End If

            Case EVT_CRW_CANCELED
                MsgBox("Port No." & iPortNo & vbCrLf & "受信待ち中止！", MsgBoxStyle.Information, "[COMEvent]")

            Case EVT_CRW_ERR_FRAME
                MsgBox("フレミングエラー！", MsgBoxStyle.Critical, "[COMEvent]")

            Case EVT_CRW_ERR_OVERRUN
                MsgBox("オーバーランエラー！", MsgBoxStyle.Critical, "[COMEvent]")

            Case EVT_CRW_ERR_PARITY
                MsgBox("パリティエラー！", MsgBoxStyle.Critical, "[COMEvent]")

            Case EVT_CRW_CTS
                MsgBox("CTS Line Change!", MsgBoxStyle.Critical, "[COMEvent]")

            Case EVT_CRW_DSR
                ' The port is closed only when the user answers Yes. Answering No leaves it open.
                If MsgBox("DSR が OFF になりました！" & vbCrLf & vbCrLf & "ポートをクローズしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "[COMEvent]") = MsgBoxResult.Yes Then

                    'ポートをクローズする
                    ret = crwClosePort(iPortNo)
                    ' A confirmation appears only when crwClosePort returns 0. Other return codes
                    ' pass silently.
                    If ret = 0 Then
                        MsgBox("ポートをクローズしました！", MsgBoxStyle.Information, "[COMEvent]")
                    End If
                End If

            Case EVT_CRW_RLSD
                MsgBox("RLSD Change!", MsgBoxStyle.Critical, "[COMEvent]")

            ' A break closes the port without asking, and the notice appears whatever the close
            ' call returned.
            Case EVT_CRW_BREAK
                'ポートをクローズする
                ret = crwClosePort(iPortNo)
                MsgBox("Port No." & iPortNo & vbCrLf & "Break信号検出!" & vbCrLf & "Port:" & iPortNo & " Close!!", MsgBoxStyle.Critical, "[COMEvent]")

            Case EVT_CRW_RING
                MsgBox("RING!", MsgBoxStyle.Critical, "[COMEvent]")

            Case Else
                MsgBox("Events : " & lEvent & " ?????", MsgBoxStyle.Critical, "[COMEvent]")

        End Select

    End Function

	''' <summary>
	''' Returns the last iLength characters. For example, ("ABCDEFG", 3) gives "EFG", while ("AB",
	''' 5) returns "AB" unchanged because the length check fails.
	''' </summary>
	Public Shared Function Right6(ByVal stTarget As String, ByVal iLength As Integer) As String
		'
		' 文字列右からの長さ指定取得
		'
		' 説明
		'
		' stTarget : 取得対象の文字列
		' iLength  : 取得する長さを指定
		' 文字数が不足している場合は元の文字列をそっくり返します
		'
		Dim retString As String
		If iLength <= stTarget.Length Then
			' The start index is Length - iLength. For "ABCDEFG" and 3 that is 7 - 3 = 4, which
			' points at "E".
			retString = stTarget.Substring(stTarget.Length - iLength)
		Else
			retString = stTarget
		End If
		Return retString
	End Function
	''' <summary>
	''' Counts Shift_JIS bytes, so half-width characters count 1 and full-width characters count 2.
	''' For example, "AB" gives 2 and "あA" gives 3.
	''' </summary>
	Public Shared Function LenB(ByVal stTarget As String) As Integer
		'
		' 文字列の長さ（半角換算）取得
		'
		' 説明
		'
		' stTarget : 取得対象の文字列
		'
		Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
	End Function

    '****************************************************************************
    '*                    非同期コマンド実行関連
    '****************************************************************************

#Region "CallBack Event処理用"
    ''' <summary>
    ''' Signatures for the handlers that receive the results of asynchronous library calls. The
    ''' ByRef IntPtr parameters let a handler see a pointer the call updated.
    ''' </summary>
    Public Delegate Sub CrwClosePortResultHandler(ByVal ret As Int16, ByVal iPortNo As Int16)
    Public Delegate Sub CrwSendDataQRResultHandler(ByVal ret As Int16, ByVal UnmanagedBuff As IntPtr)
    Public Delegate Sub CrwReceiveDataResultHandler(ByVal ret As Int16, ByRef bpResDATA As IntPtr, ByRef iDataLength As Int16)
    Public Delegate Sub CrwSendCommandResultHandler(ByVal ret As Int16)
    Public Delegate Sub CrwOpenPortResultHandler(ByVal ret As Int16, ByVal iPortNo As Int16)
    Public Delegate Sub CrwSendCommandRRResultHandler(ByVal ret As Int16, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr, ByVal bpResDATA As IntPtr)
    Public Delegate Sub CrwSendBinaryDataQRResultHandler(ByVal ret As Int16, ByVal iPortNo As Int16)
    Public Delegate Sub CrwIBBinarySendResultHandler(ByVal ret As Int16, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr)
    Public Delegate Sub CrwPIDataSendResultHandler(ByVal ret As Int16, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr)
    Public Delegate Sub CrwSendDataRRResultHandler(ByVal ret As Int16, ByRef UnmanagedBuff As IntPtr, ByVal bpResDATA As IntPtr, ByVal piDataLength As Int16)
    Public Delegate Sub CrwSendDataWRResultHandler(ByVal ret As Int16, ByVal UnmanagedBuff As IntPtr)
    Public Delegate Sub CrwSetCommEventProcResultHandler(ByVal ret As Int16, ByVal iPortNo As Int16, ByVal pCommEventProc As CallBack3)
    Public Delegate Sub CrwSendDataBCCResultHandler(ByVal ret As Int16, ByRef UnmanagedBuff As IntPtr, ByRef lpDataLength As Int16)
    Public Delegate Sub CrwGetPortNamesResultHandler(ByVal ret As Boolean, ByVal bpPortNames As IntPtr, ByVal piNumOfPort As Int16)
    Public Delegate Sub CrwGetComDevInfoResultHandler(ByVal ret As Boolean, ByRef bpDriverDescBSTR As IntPtr, ByRef bpProviderNameBSTR As IntPtr, ByRef bpDriverDateBSTR As IntPtr, ByRef bpDriverVersionBSTR As IntPtr)
    Public Delegate Sub CrwComRXBufferClearResultHandler(ByVal ret As Int16)
    Public Delegate Sub CrwSetReceiveDataBCCEventProcResultHandler(ByVal ret As Int16)
    Public Delegate Sub CrwSetResponseEventProcResultHandler(ByVal ret As Int16)
    Public Delegate Sub CrwReceiveBinaryDataResultHandler(ByVal ret As Int16, ByVal lpData As Byte(), ByRef piDataLength As Int16)
    Public Delegate Sub CrwReceiveDataBCCResultHandler(ByVal ret As Int16, ByVal bpResData As IntPtr, ByVal piDataLength As Int16)
    Public Delegate Sub CrwReceiveResponseResultHandler(ByVal ret As Int16, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr, ByVal bpResDATA As IntPtr)
#End Region

    '受信待ち用コールバックデリゲートの格納用アドレス

    'スレッド作成 (4種類)
    '                ┌[Worker1]
    '   [MainThread]┼[Worker2]
    '                ├[Worker3]
    '                └[                                   ]

#Region "スレッド(別スレッドでクラスを作成し呼び出す)"
#End Region

    ''' <summary>
    ''' Routes one wrapped command to the thread chosen by the option buttons.
    ''' </summary>
    Private Sub CallCrwFunction(ByVal crwFunction As CrwFunction)
        Dim myWorker As Worker = GetSelectedThread(crwFunction)
    End Sub


    ''' <summary>
    ''' Each option button is tested separately. "Main" runs CallFunk synchronously and blocks the
    ''' form until it returns. A Worker option only posts the function and returns at once, and
    ''' Runningthread shows which thread took it.
    ''' </summary>
    Private Function GetSelectedThread(ByVal crwFunction As CrwFunction) As Worker

        If opThreadMain.Checked = True Then
            Runningthread.Text = "Main"
            crwFunction.CallFunk()
        End If

        If opThreadWorker1.Checked = True Then
            Runningthread.Text = myWorker1.getName()
            myWorker1.CallCrwFunction(crwFunction)
        End If

        If opThreadWorker2.Checked = True Then
            Runningthread.Text = myWorker2.getName()
            myWorker2.CallCrwFunction(crwFunction)
        End If

        If opThreadWorker3.Checked = True Then
            Runningthread.Text = myWorker3.getName()
            myWorker3.CallCrwFunction(crwFunction)
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' The enabled state of TxtSdDataBin follows the checkbox after each click.
    ''' </summary>
    Private Sub ChksdDataBin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChksdDataBin.Click
        If ChksdDataBin.Checked = False Then
            ChksdDataBin.Checked = False
            TxtSdDataBin.Enabled = False
        Else
            ChksdDataBin.Checked = True
            TxtSdDataBin.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The old Logging value is read from the INI before the new one is written, so the two can be
    ''' compared.
    ''' </summary>
    Private Sub CmbLog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLog.SelectedIndexChanged


        Dim LogFlg_INI As String
        Dim retCode As Short


        LogFlg_INI = Trim(ReadINI("Log", "Logging", INIFName))

        ' The first two characters of the selected item, trimmed, are stored. An item that begins
        ' with "1 " stores "1".
        Call WriteINI("Log", "Logging", Trim(Microsoft.VisualBasic.Left(Me.CmbLog.Text, 2)), INIFName)

        '変更がある場合はメッセージボックスを表示して確認をとる
        If LogFlg_INI <> Trim(Microsoft.VisualBasic.Left(Me.CmbLog.Text, 2)) Then

            retCode = MsgBox("LOG設定の設定が変更になっており、反映させるには一度アプリケーションを再起動させる必要があります。" & vbCrLf & "終了させる場合は[はい]を、しない場合は[いいえ]をクリックして下さい", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question)
            If retCode = MsgBoxResult.Yes Then
                System.Windows.Forms.Application.Exit()
            End If
        End If

        'マウスオーバー時にコンボボックスの値を表示（ステータスバーに表示）
        Me.ToolTip1 = New ToolTip
        ' The tooltip shows the full item text, which the combo box may cut off.
        Me.ToolTip1.SetToolTip(CmbLog, CmbLog.Text)

    End Sub

    ''' <summary>
    ''' While "all" is checked, the eight single-bit checkboxes are disabled but keep their checked
    ''' state. Unchecking "all" enables them again.
    ''' </summary>
    Private Sub bccChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bccChkAll.CheckedChanged
        If bccChkAll.CheckState = CheckState.Checked Then
            bccChk_0.Enabled = False
            bccChk_1.Enabled = False
            bccChk_2.Enabled = False
            bccChk_3.Enabled = False
            bccChk_4.Enabled = False
            bccChk_5.Enabled = False
            bccChk_6.Enabled = False
            bccChk_7.Enabled = False
        Else
            bccChk_0.Enabled = True
            bccChk_1.Enabled = True
            bccChk_2.Enabled = True
            bccChk_3.Enabled = True
            bccChk_4.Enabled = True
            bccChk_5.Enabled = True
            bccChk_6.Enabled = True
            bccChk_7.Enabled = True
        End If

    End Sub

End Class

''' <summary>
''' Owns one thread, started in the constructor, that runs posted CrwFunction objects one at a time.
''' Two events drive it: one signals "run the stored function" and the other signals "exit".
''' </summary>
Public Class Worker
    Private _crwFunctionEvent As EventWaitHandle
    Private _exitThreadEvent As EventWaitHandle
    Private _Thread As Thread
    Private _crwFunction As CrwFunction
    Public _threadname As String

    Public Sub New(ByVal threadname As String)
        ' An AutoResetEvent resets itself after releasing one wait, so each Set wakes the thread
        ' for exactly one CallFunk.
        _crwFunctionEvent = New AutoResetEvent(False)
        _exitThreadEvent = New AutoResetEvent(False)
        ' The thread is created as a foreground thread by default, so it keeps the process alive
        ' until TerminateThread signals it.
        _Thread = New Thread(New ThreadStart(AddressOf ThreadRun))
        _Thread.Start()
        _threadname = threadname
    End Sub

    Public Function CallCrwFunction(ByVal crwFunction As CrwFunction) As String
        ' The function is stored before the event is set, so the thread reads the new value when
        ' it wakes. If two calls arrive before it wakes, the event is signalled only once and only
        ' the later function runs.
        _crwFunction = crwFunction
        _crwFunctionEvent.Set()
        Return _threadname
    End Function

    ''' <summary>
    ''' Blocks the caller until the thread ends. If a CallFunk is running, Join waits for it to
    ''' finish first.
    ''' </summary>
    Public Sub TerminateThread()
        _exitThreadEvent.Set()
        _Thread.Join()
    End Sub

    Private Sub ThreadRun()
        Dim waitEvents As WaitHandle()
        waitEvents = New WaitHandle() {_crwFunctionEvent, _exitThreadEvent}
        ' WaitAny returns 0 for the run event and 1 for the exit event, so jobs run until exit is
        ' signalled. When both are set, the lower index wins, so a pending job runs before the
        ' thread stops.
        Do While 1 <> WaitHandle.WaitAny(waitEvents)
            _crwFunction.CallFunk()
        Loop
    End Sub

    Public Function getName() As String
        Return _threadname
    End Function
End Class

''' <summary>
''' CallBack and CallBack4 share one signature, the shape of ResponseEvent and ReceiveDataBCCEvent.
''' CallBack3 matches CommEvent and is the type used when CommEvent re-posts itself with
''' BeginInvoke.
''' </summary>
Public Delegate Function CallBack(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByVal pParem As Integer) As Short
Public Delegate Function CallBack3(ByVal iPortNo As Short, ByVal lBufferLength As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As Short
Public Delegate Function CallBack4(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByVal pParem As Integer) As Short

#Region "×フォームに作ったもの"
''' <summary>
''' These take the data as a String. In ResponseEventDelegate the BStr attribute makes the
''' marshaller convert it, while the form's handlers take an IntPtr and call PtrToStringBSTR
''' themselves.
''' </summary>
Friend Delegate Function CommEventDelegate(ByVal iPortNo As Short, ByVal lBufferLen As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As Short
Friend Delegate Function ReceiveDataBCCEventDelegate(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As String, ByVal iDataLen As Short, ByVal pParam As Integer) As Short
Friend Delegate Function ResponseEventDelegate(ByVal iPortNo As Short, ByVal lEvent As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> ByVal lpData As String, ByVal iDataLen As Short, ByVal pParam As Integer) As Short
#End Region
End Namespace
