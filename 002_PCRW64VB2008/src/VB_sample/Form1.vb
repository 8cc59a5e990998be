'*****************************************************************
'*                         PC interface 
'*					  Driver Sample program 
'* 			       for Visual Basic Version 6.0、2008、2010
'*****************************************************************

Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Runtime.InteropServices

Namespace VB_sample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ToolTip1 is declared Public, so code outside the form can reach it; the controls below are
    ''' Friend and visible only within this assembly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls' events with Handles clauses, and
    ''' rebinds them whenever a field is assigned a new control.
    ''' </summary>
    Friend WithEvents _SSTab1_TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents opThreadMain As System.Windows.Forms.RadioButton
    Friend WithEvents opThreadWorker3 As System.Windows.Forms.RadioButton
    Friend WithEvents opThreadWorker2 As System.Windows.Forms.RadioButton
    Friend WithEvents opThreadWorker1 As System.Windows.Forms.RadioButton
    Friend WithEvents label As System.Windows.Forms.Label
    Friend WithEvents Runningthread As System.Windows.Forms.TextBox
    Friend WithEvents ChksdDataBin As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSdDataBin As System.Windows.Forms.TextBox
    Friend WithEvents TxtrdResDataBin As System.Windows.Forms.TextBox
    Friend WithEvents CmbLog As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The native event-registration calls below take delegates, so each delegate handed to native
    ''' code must stay referenced for as long as the DLL may call it. Holding it in a form field
    ''' keeps it from being garbage-collected while the form lives.
    ''' </summary>
    Dim CommEventCallBack As CommEventDelegate
    ''' <summary>
    ''' This has the same type as the pResponseEventProc parameter of crwSetResponseEventProc. The
    ''' field is Public, while CommEventCallBack above is private to the class.
    ''' </summary>
    Public ResponseEventCallBack As ResponseEventDelegate
    ''' <summary>
    ''' This has the same type as the pReceiveBCCEventProc parameter of
    ''' crwSetReceiveDataBCCEventProc.
    ''' </summary>
    Public ReceiveDataBCCEventCallBack As ReceiveDataBCCEventDelegate
    Public myCallBack As CallBack
    Public myCallBack3 As CallBack3
    Public myCallBack4 As CallBack4

    Private SendFlag As Short                                   '送信重複チェックフラグ
    Private PauseTimems As Single

    Dim LoadFlag As Boolean
    ''' <summary>
    ''' This is declared without a size, so it is Nothing until some code allocates it with ReDim or
    ''' New.
    ''' </summary>
    Dim portflag As Boolean()
    Dim portcount As Integer

    Dim myWorker1 As Worker
    Dim myWorker2 As Worker
    Dim myWorker3 As Worker


    ''' <summary>
    ''' This copies Length bytes from the Source address to the Destination address, with both
    ''' addresses passed as plain Integer values. The IntPtr and Byte() overloads of RtlMoveMemory
    ''' further down reach the same kernel32 entry point.
    ''' </summary>
    Declare Sub MoveMemory Lib "kernel32" Alias "RtlMoveMemory" (ByVal Destination As Integer, ByVal Source As Integer, ByVal Length As Integer)

#Region "all DLL declarations"
    ' 基本API
    <DllImport("PCardRW64.dll", EntryPoint:="crwGetPortNames")>
    Private Shared Function crwGetPortNames(ByRef bpPortNames As IntPtr, ByRef piNumOfPort As Short) As Boolean
    End Function
    ''' <summary>
    ''' Each ByRef IntPtr passes the address of a pointer variable, so the DLL writes a pointer
    ''' back. The caller must then read the text from that pointer itself. A Boolean return is
    ''' marshaled as a 4-byte Win32 BOOL by default.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwGetComDevInfo")>
    Private Shared Function crwGetComDevInfo(ByVal iPortNo As Short, ByRef bpDriveDesc As IntPtr, ByRef bpProviderName As IntPtr, ByRef bpDriveDate As IntPtr, ByRef bpDriverVersion As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' With no CharSet given, VB DllImport marshals the String arguments as null-terminated ANSI
    ''' strings. The Short return is the DLL's status code.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwOpenPort")>
    Private Shared Function crwOpenPort(ByVal iPortNo As Short, ByVal lBaudRate As Integer, ByVal lpDataBit As String, ByVal lpParity As String) As Short
    End Function
    <DllImport("PCardRW64.dll", EntryPoint:="crwClosePort")>
    Private Shared Function crwClosePort(ByVal iPortNo As Short) As Short
    End Function

    ' 通信制御コマンドAPI
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendCommandRR")>
    Private Shared Function crwSendCommandRR(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal lBusyTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr) As Short
    End Function
    ''' <summary>
    ''' crwSendCommand and crwReceiveResponse split the parameters of crwSendCommandRR between them.
    ''' The first only sends the command and parameter; the second takes the receive mode and
    ''' returns the three response pointers.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendCommand")>
    Private Shared Function crwSendCommand(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal DSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short) As Short
    End Function
    ''' <summary>
    ''' bpCOMSTS, bpERRSEN and bpResDATA come back as native pointers written by the DLL, not as
    ''' managed strings.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveResponse")>
    Private Shared Function crwReceiveResponse(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr) As Short
    End Function

    ' データ転送コマンドAPI
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataWR")>
    Private Shared Function crwSendDataWR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
    End Function
    ''' <summary>
    ''' This has the same signature as crwSendDataWR. lpData is a caller-owned unmanaged buffer of
    ''' at least iDataLength bytes, and it can be filled with the RtlMoveMemory(IntPtr, Byte(),
    ''' Length) overload.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataQR")>
    Private Shared Function crwSendDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
    End Function
    ''' <summary>
    ''' The DLL returns both a data pointer and its length through the ByRef arguments, so the
    ''' length bounds how many bytes may be copied out.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveData")>
    Private Shared Function crwReceiveData(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
    End Function
    ''' <summary>
    ''' This combines a send with a retry count and returns received data through the same ByRef
    ''' pointer-and-length pair as crwReceiveData.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataRR")>
    Private Shared Function crwSendDataRR(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
    End Function
    ''' <summary>
    ''' Unlike crwSendDataQR, this takes iACKCheck and iRetryCount before the timeout.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataBCC")>
    Private Shared Function crwSendDataBCC(ByVal iPortNo As Short, ByVal iACKCheck As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
    End Function
    ''' <summary>
    ''' iACKResponse is the receive-side counterpart of iACKCheck in crwSendDataBCC.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveDataBCC")>
    Private Shared Function crwReceiveDataBCC(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
    End Function

    ''' <summary>
    ''' The Boolean is marshaled as a 4-byte BOOL, so any nonzero native value reads as True.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwComRXBufferClear")>
    Private Shared Function crwComRXBufferClear(ByVal iPortNo As Short) As Boolean
    End Function

    '2016/08/07 addstr
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendBinaryCommandRR")>
    Private Shared Function crwSendBinaryCommandRR(ByVal iPortNo As Short, ByVal lTimeout As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpSendData() As Byte, ByVal iSendDataLength As Integer, ByVal pTimeOut As Integer, ByVal lpReceiveData As IntPtr, ByVal iReceiveDataLength As Short, ByRef piDataLengthReceived As Short) As Short
    End Function
    ''' <summary>
    ''' A managed Byte() is marshaled as a pointer to its first element for the duration of the
    ''' call, so no unmanaged buffer is needed. Because the length is a Short, at most 32767 bytes
    ''' can be described.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendBinaryDataQR")>
    Private Shared Function crwSendBinaryDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData() As Byte, ByVal iDataLength As Short) As Short
    End Function
    ''' <summary>
    ''' lpData is a caller-supplied buffer of iDataLength bytes, while piDataLength receives the
    ''' count actually written. Both are needed to copy the result out safely.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveBinaryData")>
    Private Shared Function crwReceiveBinaryData(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef piDataLength As Short) As Short
    End Function
    ''' <summary>
    ''' The delegate passed here must be the field ResponseEventCallBack or another long-lived
    ''' reference, never a temporary.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSetResponseEventProc")>
    Private Shared Function crwSetResponseEventProc(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal pResponseEventProc As ResponseEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
    End Function

    '2019/02/25 add str
    <DllImport("PCardRW64.dll", EntryPoint:="crwSetReceiveDataBCCEventProc")>
    Private Shared Function crwSetReceiveDataBCCEventProc(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal pReceiveBCCEventProc As ReceiveDataBCCEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
    End Function
    '2019/02/25 add end
    <DllImport("PCardRW64.dll", EntryPoint:="crwSetCommEventProc")>
    Private Shared Function crwSetCommEventProc(ByVal iPortNo As Short, ByVal pCommEventProc As CommEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
    End Function
    ''' <summary>
    ''' This sets the DSR and CTS check switches for a port without sending anything.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwComDSRCTSsw")>
    Private Shared Function crwComDSRCTSsw(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short) As Short
    End Function

    ''' <summary>
    ''' strPathFileName is an ANSI path string. COMSTS and ERRSEN come back as native pointers, just
    ''' as in crwSendCommandRR.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwIBBinarySend")>
    Private Shared Function crwIBBinarySend(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, ByVal strPathFileName As String, ByRef COMSTS As IntPtr, ByRef ERRSEN As IntPtr) As Short
    End Function

    '2015/10/29 add 
    <DllImport("PCardRW64.dll", EntryPoint:="crwPIDataSend")>
    Private Shared Function crwPIDataSend(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal iStartY As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, ByVal strPathFileName As String, ByRef COMSTS As IntPtr, ByRef ERRSEN As IntPtr) As Short
    End Function

    ''' <summary>
    ''' This returns a raw pointer, not a String, so the caller must convert it and release it as
    ''' the DLL requires. SysStringByteLen and SysFreeString below work on BSTR pointers.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwCharCodeConv")>
    Private Shared Function crwCharCodeConv(ByVal lConvMode As Short, ByVal csQConvStr As String) As IntPtr
    End Function
    ''' <summary>
    ''' This has the same calling shape as crwCharCodeConv: a mode Short and an ANSI input string,
    ''' with a pointer returned.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwJISconvSJIS")>
    Private Shared Function crwJISconvSJIS(ByVal iJConvMode As Short, ByVal csQConvStr As String) As IntPtr
    End Function
    'unicode - ANSI API宣言 
    <DllImport("OleAut32.dll", EntryPoint:="SysAllocStringByteLen", ExactSpelling:=True, CharSet:=CharSet.Ansi)>
    Private Shared Function SysAllocStringByteLen(ByVal sz As String, ByVal len As Integer) As IntPtr
    End Function
    ''' <summary>
    ''' This returns the byte length stored in a BSTR, excluding its terminating null. That length
    ''' is what allows embedded nulls in binary data to be kept.
    ''' </summary>
    <DllImport("OleAut32.dll", EntryPoint:="SysStringByteLen", ExactSpelling:=True, CharSet:=CharSet.Ansi)>
    Private Shared Function SysStringByteLen(ByVal bstr As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' This releases a BSTR. A pointer must not be read or freed again after this call.
    ''' </summary>
    <DllImport("OleAut32.dll", EntryPoint:="SysFreeString", ExactSpelling:=True, CharSet:=CharSet.Ansi)>
    Private Shared Function SysFreeString(ByVal bstr As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' With CharSet.Ansi the String is first converted to the system ANSI code page, so the result
    ''' counts bytes, not characters. For example, under a Shift-JIS code page "アA" gives 3.
    ''' </summary>
    <DllImport("Kernel32.dll", EntryPoint:="lstrlenA", ExactSpelling:=True, CharSet:=CharSet.Ansi)>
    Private Shared Function lstrlenA(ByVal sz As String) As Integer
    End Function

    ''' <summary>
    ''' RtlMoveMemory copies exactly Length bytes with no bounds checking, and it allows the source
    ''' and destination to overlap. Length must never exceed either buffer.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Sub RtlMoveMemory(ByVal Destination As IntPtr, ByVal Source As IntPtr, ByVal Length As UInteger)
    End Sub
    ''' <summary>
    ''' Byte() arguments are passed as pointers to their first element. With this overload both
    ''' sides are managed arrays.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Sub RtlMoveMemory(ByVal Destination As Byte(), ByVal Source As Byte(), ByVal Length As UInteger)
    End Sub
    ''' <summary>
    ''' This copies from a managed array into unmanaged memory, for example to fill the lpData
    ''' buffers of the crwSendData functions.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Sub RtlMoveMemory(ByVal Destination As IntPtr, ByVal Source As Byte(), ByVal Length As UInteger)
    End Sub
    ''' <summary>
    ''' This copies from unmanaged memory, such as the pointers the DLL returns, into a managed
    ''' array.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)>
    Private Shared Sub RtlMoveMemory(ByVal Destination As Byte(), ByVal Source As IntPtr, ByVal Length As UInteger)
    End Sub
#End Region

#Region "all menu content shared variables"
    ''' <summary>
    ''' CharSet.Auto resolves to the Unicode entry point on Windows NT-based systems. nSize must not
    ''' exceed the StringBuilder's capacity. The return value is the number of characters copied
    ''' without the null, and lpDefault is copied instead when the key is missing.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="GetPrivateProfileString", CharSet:=CharSet.Auto)>
    Private Shared Function GetPrivateProfileString(
    ByVal lpAppName As String,
    ByVal lpKeyName As String,
    ByVal lpDefault As String,
    ByVal lpReturnedString As System.Text.StringBuilder,
    ByVal nSize As Integer,
    ByVal lpFileName As String
    ) As Integer
    End Function

    ''' <summary>
    ''' With no CharSet this binds to the ANSI variant. A Nothing lpString deletes the key, and a
    ''' Nothing lpKeyName deletes the whole section. A zero return means failure.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="WritePrivateProfileString")>
    Private Shared Function WritePrivateProfileString(
         ByVal lpAppName As String,
         ByVal lpKeyName As String,
         ByVal lpString As String,
         ByVal lpFileName As String
    ) As Integer
    End Function

    ''' <summary>
    ''' This returns nDefault when the key is absent, and otherwise converts the key's leading
    ''' digits to an integer.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="GetPrivateProfileInt", CharSet:=CharSet.Auto)>
    Private Shared Function GetPrivateProfileInt(
    ByVal lpAppName As String,
    ByVal lpKeyName As String,
    ByVal nDefault As Integer,
    ByVal lpFileName As String
    ) As Integer
    End Function

#End Region
End Class
End Namespace
