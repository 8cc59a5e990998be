' Declares the native entry points that a Windows form uses to drive a serial-port device through
' PCardRW64.dll, along with helpers from OleAut32 and Kernel32 for BSTRs, raw memory copies and
' INI files. Port functions take the port number returned or chosen by the caller, and most
' commands come in two forms: a combined call and a separate send/receive pair. Results usually
' come back as native pointers through ByRef IntPtr parameters, which the form copies into managed
' memory with the RtlMoveMemory overloads. Delegate fields hold the callbacks handed to the native
' event registration functions.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Text
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'This call is required by the Windows Form Designer.
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Tooltip provider shared by the form's controls.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses on form methods bind to this tab page's events.
	''' </summary>
	Friend WithEvents _SSTab1_TabPage6 As System.Windows.Forms.TabPage
#End Region

    ''' <summary>
    ''' Once native code receives a delegate, only a managed reference keeps it from garbage
    ''' collection. These fields hold that reference for the form's lifetime, so callbacks
    ''' registered through the crwSet...EventProc functions still have a valid target when the
    ''' library fires them.
    ''' </summary>
    Private CommEventCallBack As CommEventDelegate
    Public BinaryEventCallBack As BinaryEventDelegate
	Public ResponseEventCallBack As ResponseEventDelegate
	Public ReceiveBCCEventCallBack As ReceiveBCCEventDelegate
	Private SendFlag As Short
	Private PauseTimems As Single
	Private LoadFlag As Boolean

    ''' <summary>
    ''' Declare-style alias of RtlMoveMemory that passes source and destination addresses as Integer
    ''' values rather than IntPtr.
    ''' </summary>
    Public Declare Ansi Sub MoveMemory Lib "kernel32" Alias "RtlMoveMemory" (ByVal Destination As Integer, ByVal Source As Integer, ByVal Length As Integer)

	''' <summary>
	''' On success, bpPortNames receives a pointer to native memory holding the port names, and
	''' piNumOfPort receives how many there are.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwGetPortNames(ByRef bpPortNames As System.IntPtr, ByRef piNumOfPort As Short) As Boolean
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwGetComDevInfo(ByVal iPortNo As Short, ByRef bpDriveDesc As System.IntPtr, ByRef bpProviderName As System.IntPtr, ByRef bpDriveDate As System.IntPtr, ByRef bpDriverVersion As System.IntPtr) As Boolean
	End Function
	''' <summary>
	''' Strings without an explicit CharSet are marshalled as ANSI, so lpDataBit and lpParity reach
	''' the library as null-terminated byte strings.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwOpenPort(ByVal iPortNo As Short, ByVal lBaudRate As Integer, ByVal lpDataBit As String, ByVal lpParity As String) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwClosePort(ByVal iPortNo As Short) As Short
	End Function
	''' <summary>
	''' Its parameters combine those of crwSendCommand and crwReceiveResponse, doing in one call
	''' what that pair does in two. Status, error detail and response data come back as native
	''' pointers through the three ByRef IntPtr outputs.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendCommandRR(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal lBusyTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short, ByRef bpCOMSTS As System.IntPtr, ByRef bpERRSEN As System.IntPtr, ByRef bpResDATA As System.IntPtr) As Short
	End Function
	''' <summary>
	''' Has no outputs beyond its Short status, so any response must be read afterwards with
	''' crwReceiveResponse on the same port.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendCommand(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal DSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwReceiveResponse(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpCOMSTS As System.IntPtr, ByRef bpERRSEN As System.IntPtr, ByRef bpResDATA As System.IntPtr) As Short
	End Function
	''' <summary>
	''' lpData is a raw pointer, so the caller must first place iDataLength bytes in native memory,
	''' for example with the IntPtr/Byte() overload of RtlMoveMemory. A Short length caps a single
	''' send at 32767 bytes.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendDataWR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As System.IntPtr, ByVal iDataLength As Short) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As System.IntPtr, ByVal iDataLength As Short) As Short
	End Function
	''' <summary>
	''' piDataLength reports how many bytes sit behind the returned bpResDATA pointer, which sets
	''' the Length for the copy out.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwReceiveData(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByRef bpResDATA As System.IntPtr, ByRef piDataLength As Short) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendDataRR(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As System.IntPtr, ByVal iDataLength As Short, ByRef bpResDATA As System.IntPtr, ByRef piDataLength As Short) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendDataBCC(ByVal iPortNo As Short, ByVal iACKCheck As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As System.IntPtr, ByVal iDataLength As Short) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwReceiveDataBCC(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpResDATA As System.IntPtr, ByRef piDataLength As Short) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwComRXBufferClear(ByVal iPortNo As Short) As Boolean
	End Function
	''' <summary>
	''' The caller provides the receive buffer and its capacity in iReceiveDataLength, and the byte
	''' count actually written comes back in piDataLengthReceived. The send length here is Integer,
	''' while the receive side is Short.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendBinaryCommandRR(ByVal iPortNo As Short, ByVal lTimeout As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpSendData() As Byte, ByVal iSendDataLength As Integer, ByVal pTimeOut As Integer, ByVal lpReceiveData As System.IntPtr, ByVal iReceiveDataLength As Short, ByRef piDataLengthReceived As Short) As Short
	End Function
	''' <summary>
	''' A managed Byte() of a blittable type is pinned and passed directly for the call, so no
	''' manual copy is needed on the send side.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSendBinaryDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData() As Byte, ByVal iDataLength As Short) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwReceiveBinaryData(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As System.IntPtr, ByVal iDataLength As Short, ByRef piDataLength As Short) As Short
	End Function
	''' <summary>
	''' The ResponseEventDelegate passed here is turned into a native function pointer. It must be
	''' the instance held in ResponseEventCallBack, or it may be collected while still registered.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSetResponseEventProc(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal pResponseEventProc As ResponseEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSetReceiveDataBCCEventProc(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal pReceiveBCCEventProc As ReceiveBCCEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwSetCommEventProc(ByVal iPortNo As Short, ByVal pCommEventProc As CommEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwComDSRCTSsw(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short) As Short
	End Function
	''' <summary>
	''' The library reads the image from strPathFileName itself. Only status and error detail
	''' pointers come back.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwIBBinarySend(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, ByVal strPathFileName As String, ByRef COMSTS As System.IntPtr, ByRef ERRSEN As System.IntPtr) As Short
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwPIDataSend(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal iStartY As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, ByVal strPathFileName As String, ByRef COMSTS As System.IntPtr, ByRef ERRSEN As System.IntPtr) As Short
	End Function
	''' <summary>
	''' Returns a pointer to the converted string in native memory, so the result has to be read
	''' with a copy or Marshal call rather than used as a String.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwCharCodeConv(ByVal lConvMode As Short, ByVal csQConvStr As String) As System.IntPtr
	End Function
	<System.Runtime.InteropServices.DllImport("PCardRW64.dll")> Private Shared Function crwJISconvSJIS(ByVal iJConvMode As Short, ByVal csQConvStr As String) As System.IntPtr
	End Function

	''' <summary>
	''' Allocates a BSTR and copies len bytes from the ANSI-marshalled string with no character
	''' conversion. The result must be released with SysFreeString.
	''' </summary>
	<DllImport("OleAut32.dll", ExactSpelling:=True, CharSet:=CharSet.Ansi)> Private Shared Function SysAllocStringByteLen(ByVal sz As String, ByVal len As Integer) As System.IntPtr
	End Function
	''' <summary>
	''' Returns the BSTR's length in bytes, not characters, which suits byte-oriented data such as
	''' multibyte ANSI text.
	''' </summary>
	<DllImport("OleAut32.dll", ExactSpelling:=True, CharSet:=CharSet.Ansi)> Private Shared Function SysStringByteLen(ByVal bstr As System.IntPtr) As Integer
	End Function
	<DllImport("OleAut32.dll", ExactSpelling:=True, CharSet:=CharSet.Ansi)> Private Shared Function SysFreeString(ByVal bstr As System.IntPtr) As Integer
	End Function

	''' <summary>
	''' Counts bytes of the ANSI form of the string. With double-byte code pages this can exceed
	''' String.Length, which matters when filling byte-length parameters such as iParameterLength.
	''' </summary>
	<DllImport("Kernel32.dll", ExactSpelling:=True, CharSet:=CharSet.Ansi)> Private Shared Function lstrlenA(ByVal sz As String) As Integer
	End Function

	''' <summary>
	''' Four overloads cover every direction between native pointers and managed byte arrays. Length
	''' is in bytes, and both regions must be at least that long, because nothing checks bounds.
	''' </summary>
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Private Shared Sub RtlMoveMemory(ByVal Destination As IntPtr, ByVal Source As IntPtr, ByVal Length As UInt32)
	End Sub
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Private Shared Sub RtlMoveMemory(ByVal Destination As Byte(), ByVal Source As Byte(), ByVal Length As UInt32)
	End Sub
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Private Shared Sub RtlMoveMemory(ByVal Destination As IntPtr, ByVal Source As Byte(), ByVal Length As UInt32)
	End Sub
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Private Shared Sub RtlMoveMemory(ByVal Destination As Byte(), ByVal Source As IntPtr, ByVal Length As UInt32)
	End Sub

	''' <summary>
	''' Copies at most nSize-1 characters into the StringBuilder, whose capacity must be at least
	''' nSize. It returns the character count without the terminator, and returns lpDefault's text
	''' when the key or file is absent.
	''' </summary>
	<DllImport("KERNEL32.DLL", CharSet:=CharSet.Auto)> Private Shared Function GetPrivateProfileString( _
	 ByVal lpAppName As String, _
	 ByVal lpKeyName As String, _
	 ByVal lpDefault As String, _
	 ByVal lpReturnedString As System.Text.StringBuilder, _
	 ByVal nSize As Integer, _
	 ByVal lpFileName As String) As Integer
	End Function

	''' <summary>
	''' Uses the default ANSI marshalling, unlike the two readers. A Nothing key deletes the whole
	''' section, and a nonzero return means success.
	''' </summary>
	<DllImport("KERNEL32.DLL")> Private Shared Function WritePrivateProfileString( _
	 ByVal lpAppName As String, _
	 ByVal lpKeyName As String, _
	 ByVal lpString As String, _
	 ByVal lpFileName As String) As Integer
	End Function

	''' <summary>
	''' Returns nDefault when the key is missing. Otherwise it parses the leading digits of the
	''' stored value.
	''' </summary>
	<DllImport("KERNEL32.DLL", CharSet:=CharSet.Auto)> Private Shared Function GetPrivateProfileInt( _
	 ByVal lpAppName As String, _
	 ByVal lpKeyName As String, _
	 ByVal nDefault As Integer, _
	 ByVal lpFileName As String) As Integer
	End Function

End Class
