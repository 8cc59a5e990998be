''' <summary>
''' Declares the callback signatures that the form's handlers match, for response, BCC-receive,
''' binary and communication events, and imports a kernel32 debug-output routine.
''' BinaryEventDelegate takes its data as Integer instead of IntPtr.
''' </summary>
Delegate Function ResponseEventDelegate(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal bpData As IntPtr, ByVal iDataLen As Short, ByVal pParam As Integer) As Short
Delegate Function ReceiveBCCEventDelegate(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal bpData As IntPtr, ByVal iDataLen As Short, ByVal pParam As Integer) As Short
'crwSetBCCRecieveEvent (BCCチェック付き受信処理)の戻り関数定義
Delegate Function BinaryEventDelegate(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As Integer, ByVal iDataLen As Short, ByVal pParam As Integer) As Short
'crwSetCallBackProc(通信イベント "共通処理"の戻り関数定義
'(CRWCALLBACK.INIを参照)
Delegate Function CommEventDelegate(ByVal iPortNo As Short, ByVal lBufferLen As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As Short
Module Module1
    ''' <summary>
    ''' Binds to the ANSI entry point, so the String is marshalled as ANSI text.
    ''' </summary>
    Public Declare Sub OutputDebugString Lib "kernel32" Alias "OutputDebugStringA" (ByVal lpOutputString As String)
End Module
