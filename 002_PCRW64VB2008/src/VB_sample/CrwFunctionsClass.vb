Option Explicit On

Imports System.Runtime.InteropServices

Namespace VB_sample
''' <summary>
''' Wraps one native call as an object. The constructor copies the arguments into public fields,
''' DoCall makes the call and leaves the return value and outputs in those fields, and the callback
''' then reads them from the object.
''' </summary>
Public MustInherit Class CrwFunction
    ''' <summary>
    ''' The handler receives the wrapper itself and must cast it to the concrete class to reach its
    ''' fields.
    ''' </summary>
    Public Delegate Sub CrwFunctionResultHandler(ByVal crwFunction As CrwFunction)

    ''' <summary>
    ''' The handler is stored once by the base constructor and read only by CallFunk, which hands it
    ''' the wrapper after the native call. It is Protected, so derived classes could reach it, but
    ''' none of the classes here read it.
    ''' </summary>
    Protected CrwFunctionResult As CrwFunctionResultHandler

    ''' <summary>
    ''' Each derived constructor calls this as its first statement. That order is required by Visual
    ''' Basic and ensures the handler is set before any field is filled. A Nothing handler is
    ''' accepted here and only fails later, when CallFunk invokes it.
    ''' </summary>
    Protected Sub New(ByVal crwFunctionResultHandler As CrwFunctionResultHandler)
        CrwFunctionResult = crwFunctionResultHandler
    End Sub

    ''' <summary>
    ''' Each override makes exactly one native call and stores its return in _ret. DoCall may be
    ''' called directly to skip the handler, or called again on the same object. On a repeat call,
    ''' outputs left in the ByRef fields become the next call's inputs. For example, a second DoCall
    ''' on CrwReceiveDataFunction passes the first call's _iDataLength back to the library.
    ''' </summary>
    Public MustOverride Sub DoCall()

    ''' <summary>
    ''' The callback runs on the same thread right after DoCall returns. If DoCall throws, the
    ''' callback is skipped. If no handler was given, Invoke throws NullReferenceException after the
    ''' native call has already run.
    ''' </summary>
    Public Sub CallFunk()
        ' DoCall must come first so that _ret and every ByRef field already hold the library's
        ' outputs when the handler reads them.
        DoCall()
        ' Invoke passes Me, so the handler gets this same instance. Any field it changes is what a
        ' later DoCall on this object will pass to the library.
        CrwFunctionResult.Invoke(Me)
    End Sub
End Class

''' <summary>
''' Wraps crwGetPortNames. The pointer and the count both start from the constructor's arguments and
''' are then replaced by whatever the library writes back.
''' </summary>
Public Class CrwGetPortNamesFunction
    Inherits CrwFunction

    ''' <summary>
    ''' A Boolean return is marshalled from a 4-byte Win32 BOOL by default. Each ByRef argument
    ''' passes the address of the field, so the library writes its outputs into it.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwGetPortNames")> _
    Private Shared Function crwGetPortNames(ByRef bpPortNames As IntPtr, ByRef piNumOfPort As Short) _
As Boolean
    End Function

    ''' <summary>
    ''' Starts as False and stays False until DoCall runs, so False alone does not show whether the
    ''' native call was ever made.
    ''' </summary>
    Public _ret As Boolean = False '戻り値
    '引数一覧
    Public _bpPortNames As IntPtr
    ''' <summary>
    ''' The count is a 16-bit Short. Because it is passed ByRef, the value held here before DoCall
    ''' is also what the library first sees at that address.
    ''' </summary>
    Public _piNumOfPort As Short

    ''' <summary>
    ''' The ByRef arguments are only copied here; the caller's variables are not updated by the
    ''' call, so outputs must be read from the fields.
    ''' </summary>
    Public Sub New(ByRef bpPortNames As IntPtr, ByRef piNumOfPort As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        ' The handler is set by the base class before the two fields are copied, so the object is
        ' complete once the constructor returns.
        MyBase.New(crwFunctionResultHandler)
        _bpPortNames = bpPortNames
        _piNumOfPort = piNumOfPort
    End Sub

    ''' <summary>
    ''' The signature matches the base MustOverride method, so CallFunk on a CrwFunction reference
    ''' dispatches here.
    ''' </summary>
    Public Overloads Overrides Sub DoCall()
        ' Passing the fields ByRef makes the library's outputs land directly in _bpPortNames and
        ' _piNumOfPort.
        _ret = crwGetPortNames(_bpPortNames, _piNumOfPort)
    End Sub
End Class

''' <summary>
''' Wraps crwGetComDevInfo. One port number goes in by value and four pointers come back in the
''' fields, with a Boolean result.
''' </summary>
Public Class CrwGetComDevInfoFunction
    Inherits CrwFunction

    ''' <summary>
    ''' Like crwGetPortNames, the Boolean result comes from a 4-byte BOOL. iPortNo is passed ByVal,
    ''' so _iPortNo is never changed by the call.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwGetComDevInfo")> _
    Private Shared Function crwGetComDevInfo(ByVal iPortNo As Short, ByRef bpDriveDesc As IntPtr, ByRef bpProviderName As IntPtr, ByRef bpDriverDate As IntPtr, _
ByRef bpDriverVersion As IntPtr) _
As Boolean
    End Function

    ''' <summary>
    ''' Stays False until DoCall has run, exactly as in CrwGetPortNamesFunction.
    ''' </summary>
    Public _ret As Boolean = False '戻り値
    '引数一覧
    Public _iPortNo As Short
    ''' <summary>
    ''' The four IntPtr fields are passed in this order. Swapping two of them in DoCall would still
    ''' compile, but each field would receive another output.
    ''' </summary>
    Public _bpDriveDesc As IntPtr
    Public _bpProviderName As IntPtr
    Public _bpDriverDate As IntPtr
    Public _bpDriverVersion As IntPtr

    ''' <summary>
    ''' Only iPortNo is ByVal; the four pointers are ByRef in the signature but, as in the other
    ''' wrappers, are merely copied into fields.
    ''' </summary>
    Public Sub New(ByVal iPortNo As Short, _
                   ByRef bpDriveDesc As IntPtr, ByRef bpProviderName As IntPtr, _
                   ByRef bpDriverDate As IntPtr, ByRef bpDriverVersion As IntPtr, _
                   ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _bpDriveDesc = bpDriveDesc
        _bpProviderName = bpProviderName
        _bpDriverDate = bpDriverDate
        _bpDriverVersion = bpDriverVersion
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' The four pointer fields are overwritten in place with whatever the library writes back.
        _ret = crwGetComDevInfo(_iPortNo, _bpDriveDesc, _bpProviderName, _bpDriverDate, _bpDriverVersion)
    End Sub
End Class

''' <summary>
''' Wraps crwOpenPort. It passes a port number, a baud rate, and the data bit and parity as single
''' characters, and returns a Short code.
''' </summary>
Public Class CrwOpenPortFunction
    Inherits CrwFunction

    ''' <summary>
    ''' With the default ANSI character set, each ByRef Char is passed as the address of a single
    ''' ANSI byte. Only a character that fits in one such byte passes unchanged.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwOpenPort")> _
    Private Shared Function crwOpenPort(ByVal iPortNo As Short, ByVal lBaudRate As Integer, ByRef lpDataBit As Char, ByRef lpParity As Char) _
As Short
    End Function

    Public _ret As Short = 0                                                          '戻り値
    '引数一覧
    Public _iPortNo As Short                                                          'チャンネル番号
    ''' <summary>
    ''' Passed by value as a 32-bit Integer, so a rate such as 9600 reaches the library exactly as
    ''' given.
    ''' </summary>
    Public _lBaudRate As Integer                                                      '設定するボーレート
    ''' <summary>
    ''' This holds the character "8"c, not the number 8, since the field is a Char and the library
    ''' receives a character.
    ''' </summary>
    Public _lpDataBit As Char                                                         '設定するデータビット("8"固定)
    Public _lpParity As Char                                                          '設定するパリティー

    ''' <summary>
    ''' iPortNo and lBaudRate are ByVal; the two Char arguments are ByRef in the signature but only
    ''' copied here.
    ''' </summary>
    Public Sub New(ByVal iPortNo As Short, ByVal lBaudRate As Integer, ByRef lpDataBit As Char, ByRef lpParity As Char, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _lBaudRate = lBaudRate
        _lpDataBit = lpDataBit
        _lpParity = lpParity
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' Because the two Char fields are passed ByRef, their values after the call are whatever
        ' the library left in them.
        _ret = crwOpenPort(_iPortNo, _lBaudRate, _lpDataBit, _lpParity)
    End Sub

End Class

''' <summary>
''' Wraps crwClosePort. Its single argument is the port number; per the field comment below, it is
''' the channel opened earlier, e.g. through CrwOpenPortFunction.
''' </summary>
Public Class CrwClosePortFunction
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwClosePort")> _
    Private Shared Function crwClosePort(ByVal iPortNo As Short) _
As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs. Per the comment on crwComRXBufferClear, 0 is read as success, so
    ''' _ret should only be read after DoCall.
    ''' </summary>
    Public _ret As Short = 0                       '戻り値
    '引数一覧
    Public _iPortNo As Short                       'オープンしているチャンネル番号

    Public Sub New(ByVal iPortNo As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
    End Sub

    ''' <summary>
    ''' The only output is the return code; _iPortNo is passed by value and is left unchanged.
    ''' </summary>
    Public Overloads Overrides Sub DoCall()
        _ret = crwClosePort(_iPortNo)
    End Sub
End Class

''' <summary>
''' Wraps crwSendCommandRR. It sends a command code and a parameter, then hands back status, error
''' and response pointers in the fields, with a Short return code.
''' </summary>
Public Class CrwSendCommandRRFunction
    ' 送信 Read Response
    Inherits CrwFunction

    ''' <summary>
    ''' Each String is passed by value as a null-terminated ANSI copy; the parameter length travels
    ''' separately in iParameterLength.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendCommandRR")> _
    Private Shared Function crwSendCommandRR(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, _
 ByVal lBusyTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, _
 ByVal lpCommandParameter As String, ByVal iParameterLength As Short, _
 ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr) _
As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs, so it should be read only after the call.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iRecMode As Short                       '受信方法識別フラグ
    Public _lTimeOut As Integer                     'レスポンスのタイムアウト値
    Public _lBusyTimeOut As Integer                 'ビジータイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    ''' <summary>
    ''' A Nothing string is marshalled as a null pointer rather than as an empty string.
    ''' </summary>
    Public _lpCommandCode As String                 '(1)コマンドコード
    Public _lpCommandParameter As String            '(2)コマンドパラメータ
    ''' <summary>
    ''' Set separately and never checked against _lpCommandParameter. For "ABCDE" the value would be
    ''' 5. String.Length counts UTF-16 characters, while the library receives ANSI bytes, so the two
    ''' agree only when every character converts to one byte.
    ''' </summary>
    Public _iParameterLength As Short               '設定するコマンドパラメータの長さ
    Public _bpCOMSTS As IntPtr                      'レスポンス受信を伝えるステータス
    Public _bpERRSEN As IntPtr                      'レスポンス受信を伝えるステータス
    Public _bpResDATA As IntPtr                     'レスポンス(2)

    ''' <summary>
    ''' Seven inputs are ByVal and three pointers are ByRef; all are copied into fields in the same
    ''' order they are passed to the library.
    ''' </summary>
    Public Sub New(ByVal iPortNo As Short, _
                ByVal iRecMode As Short, ByVal lTimeOut As Integer, _
                ByVal lBusyTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, _
                ByVal lpCommandParameter As String, ByVal iParameterLength As Short, _
                ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr, _
                ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iRecMode = iRecMode
        _lTimeOut = lTimeOut
        _lBusyTimeOut = lBusyTimeOut
        _iDSRCheck = iDSRCheck
        _lpCommandCode = lpCommandCode
        _lpCommandParameter = lpCommandParameter
        _iParameterLength = iParameterLength
        _bpCOMSTS = bpCOMSTS
        _bpERRSEN = bpERRSEN
        _bpResDATA = bpResDATA
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' The status, error and response pointers are written back into their three fields by this
        ' call.
        _ret = crwSendCommandRR(_iPortNo, _iRecMode, _lTimeOut, _lBusyTimeOut, _
                                        _iDSRCheck, _lpCommandCode, _lpCommandParameter, _iParameterLength, _
                                        _bpCOMSTS, _bpERRSEN, _bpResDATA)
    End Sub
End Class

''' <summary>
''' Wraps crwSendCommand. Its arguments are those of crwSendCommandRR without the receive mode, busy
''' timeout and the three output pointers.
''' </summary>
Public Class CrwSendCommandFunction
    '送信のみ
    Inherits CrwFunction

    ''' <summary>
    ''' No output pointers are passed here; only the return code comes back.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendCommand")> _
    Private Shared Function crwSendCommand(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short) _
As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _lTimeOut As Integer                     'レスポンスのタイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _lpCommandCode As String                 '(1)コマンドコード
    Public _lpCommandParameter As String            '(2)コマンドパラメータ
    ''' <summary>
    ''' As in CrwSendCommandRRFunction, this length is set separately and not checked against the
    ''' parameter string.
    ''' </summary>
    Public _iParameterLength As Short               '設定するコマンドパラメータの長さ

    ''' <summary>
    ''' Every argument except the handler is ByVal, so nothing flows back to the caller except
    ''' through the fields.
    ''' </summary>
    Public Sub New(ByVal iPortNo As Short, _
    ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, _
    ByVal lpCommandParameter As String, ByVal iParameterLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _lpCommandCode = lpCommandCode
        _lpCommandParameter = lpCommandParameter
        _iParameterLength = iParameterLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' Only _ret changes; every other field keeps its constructor value.
        _ret = crwSendCommand(_iPortNo, _lTimeOut, _iDSRCheck, _
                                        _lpCommandCode, _lpCommandParameter, _iParameterLength)
    End Sub

End Class

''' <summary>
''' Wraps crwReceiveResponse. It returns the same three outputs as crwSendCommandRR, but the call
''' itself sends nothing.
''' </summary>
Public Class CrwReceiveResponseFunction
    'レスポンス受信
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveResponse")> _
    Private Shared Function crwReceiveResponse(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, _
    ByVal iDSRCheck As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, _
    ByRef bpResDATA As IntPtr) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iRecMode As Short                       '受信方法識別フラグ
    Public _lTimeOut As Integer                     'レスポンスのタイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _bpCOMSTS As IntPtr                      '(1)レスポンス受信を伝えるステータス
    Public _bpERRSEN As IntPtr                      '(2)レスポンス受信を伝えるメジャーコード
    Public _bpResDATA As IntPtr                     '(3)受信したレスポンス

    ''' <summary>
    ''' The three pointers are ByRef in the signature but only copied; their final values must be
    ''' read from the fields after DoCall.
    ''' </summary>
    Public Sub New(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, _
    ByVal iDSRCheck As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, _
    ByRef bpResDATA As IntPtr, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iRecMode = iRecMode
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _bpCOMSTS = bpCOMSTS
        _bpERRSEN = bpERRSEN
        _bpResDATA = bpResDATA
    End Sub


    Public Overloads Overrides Sub DoCall()
        ' As with crwSendCommandRR, the three pointer fields are passed ByRef and hold the
        ' library's outputs after this call.
        _ret = crwReceiveResponse(_iPortNo, _iRecMode, _lTimeOut, _iDSRCheck, _
                                        _bpCOMSTS, _bpERRSEN, _bpResDATA)
    End Sub
End Class

''' <summary>
''' Wraps crwSendDataWR, which sends data from an unmanaged address supplied by the caller.
''' </summary>
Public Class CrwSendDataWRFunction
    'データ送信 WriteRead
    Inherits CrwFunction

    ''' <summary>
    ''' Only the address is passed, so the memory behind lpData must stay valid and unmoved until
    ''' DoCall returns; iDataLength gives the length of that data.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataWR")> _
    Private Shared Function crwSendDataWR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    ByVal lpData As IntPtr, ByVal iDataLength As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                    '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _lTimeOut As Integer                     'レスポンスのタイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    ''' <summary>
    ''' This class neither allocates nor frees the memory at this address; whoever created it keeps
    ''' ownership.
    ''' </summary>
    Public _lpData As IntPtr                            '(1)送信データ     
    ''' <summary>
    ''' The library is told the data has this length; it should not exceed the memory at _lpData.
    ''' </summary>
    Public _iDataLength As Short                    '(2)送信データの長さ

    ''' <summary>
    ''' All arguments except the handler are ByVal, so this wrapper has no outputs beyond _ret.
    ''' </summary>
    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _lpData = lpData
        _iDataLength = iDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' Passed ByVal, so _lpData and _iDataLength are unchanged after the call.
        _ret = crwSendDataWR(_iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwSendDataQR. Its signature matches crwSendDataWR; only the entry point differs, so the
''' class chosen decides which library function runs.
''' </summary>
Public Class CrwSendDataQRFunction
    'データ送信 QueueRead
    Inherits CrwFunction

    ''' <summary>
    ''' Marshalled exactly like crwSendDataWR, so the same rules for the memory at lpData apply.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataQR")> _
    Private Shared Function crwSendDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    ByVal lpData As IntPtr, ByVal iDataLength As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                     '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _lTimeOut As Integer                     'レスポンスのタイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    ''' <summary>
    ''' As in CrwSendDataWRFunction, this class neither allocates nor frees this memory.
    ''' </summary>
    Public _lpData As IntPtr                            '(1)送信データ
    Public _iDataLength As Short                     '(2)送信データの長さ

    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, _
    ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _lpData = lpData
        _iDataLength = iDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        _ret = crwSendDataQR(_iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwReceiveData. A port number and DSR flag go in; a data pointer and its length come back.
''' </summary>
Public Class CrwReceiveDataFunction
    'データ受信
    Inherits CrwFunction

    ''' <summary>
    ''' Both outputs are ByRef, so their values before the call are also passed to the library.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveData")> _
    Private Shared Function crwReceiveData(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef iDataLength As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0            '戻り値
    '引数一覧
    Public _iPortNo As Short            'チャンネル番号
    Public _iDSRCheck As Short          'DSRのチェック方法指定フラグ
    Public _bpResDATA As IntPtr         '(1)受信したデータ
    ''' <summary>
    ''' As a 16-bit Short, this length can hold at most 32767.
    ''' </summary>
    Public _iDataLength As Short        '(2)受信したデータの長さ

    Public Sub New(ByVal iPortNo As Short, ByVal iDSRCheck As Short, _
    ByRef bpResDATA As IntPtr, ByRef iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iDSRCheck = iDSRCheck
        _bpResDATA = bpResDATA
        _iDataLength = iDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' After this call, _bpResDATA and _iDataLength hold what the library wrote.
        _ret = crwReceiveData(_iPortNo, _iDSRCheck, _bpResDATA, _iDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwSendDataRR. Sent data goes in through _lpData and _iDataLength; received data comes
''' back through _bpResDATA and _piDataLength.
''' </summary>
Public Class CrwSendDataRRFunction
    'データ送信 ReadResponse
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataRR")> _
    Private Shared Function crwSendDataRR(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iRetryCount As Short                    'リトライ回数
    Public _lTimeOut As Integer                     'タイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _lpData As IntPtr                        '(1)送信データ
    ''' <summary>
    ''' Passed ByVal, so the send length is kept intact while the received length lands in
    ''' _piDataLength.
    ''' </summary>
    Public _iDataLength As Short                    '(2)送信データの長さ
    Public _bpResDATA As IntPtr                     '(3)受信したデータ
    Public _piDataLength As Short                   '(4)受信したデータの長さ

    Public Sub New(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iRetryCount = iRetryCount
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _lpData = lpData
        _iDataLength = iDataLength
        _bpResDATA = bpResDATA
        _piDataLength = piDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' Only _bpResDATA, _piDataLength and _ret can change; the send buffer address and the
        ' other inputs stay as constructed.
        _ret = crwSendDataRR(_iPortNo, _iRetryCount, _lTimeOut, _iDSRCheck, _lpData, _iDataLength, _bpResDATA, _piDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwSendDataBCC. It sends data with an ACK check count and a retry count, and returns only
''' a code.
''' </summary>
Public Class CrwSendDataBCCFunction
    'BCC付きデータ送信
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwSendDataBCC")> _
    Private Shared Function crwSendDataBCC(ByVal iPortNo As Short, ByVal iACKCheck As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, _
    ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iACKCheck As Short                      'ACK確認回数
    Public _iRetryCount As Short                    'リトライ回数
    Public _lTimeOut As Integer                     'タイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    ''' <summary>
    ''' As with the other send wrappers, this class does not own or free the memory at this address.
    ''' </summary>
    Public _lpData As IntPtr                        '(1)送信データ
    Public _iDataLength As Short                    '(2)送信データの長さ

    Public Sub New(ByVal iPortNo As Short, ByVal iACKCheck As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, _
    ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iACKCheck = iACKCheck
        _iRetryCount = iRetryCount
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _lpData = lpData
        _iDataLength = iDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        _ret = crwSendDataBCC(_iPortNo, _iACKCheck, _iRetryCount, _lTimeOut, _iDSRCheck, _lpData, _iDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwReceiveDataBCC. A received-data pointer and its length come back through the two ByRef
''' fields.
''' </summary>
Public Class CrwReceiveDataBCCFunction
    'BCC付きデータ受信
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveDataBCC")> _
    Private Shared Function crwReceiveDataBCC(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iACKResponse As Short                   'ACK応答要求
    Public _lTimeOut As Integer                     'タイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _bpResDATA As IntPtr                     '(1)受信したデータ
    Public _piDataLength As Short                   '(2)受信したデータの長さ

    Public Sub New(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    ByRef bpResDATA As IntPtr, ByRef piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iACKResponse = iACKResponse
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _bpResDATA = bpResDATA
        _piDataLength = piDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' After the call, _bpResDATA and _piDataLength hold what the library wrote; the other
        ' fields are unchanged.
        _ret = crwReceiveDataBCC(_iPortNo, _iACKResponse, _lTimeOut, _iDSRCheck, _bpResDATA, _piDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwComRXBufferClear, which takes a port number and returns a code.
''' </summary>
Public Class CrwComRXBufferClearFunction
    '受信バッファクリア
    Inherits CrwFunction

    ' The handlers read the result as a Short code with 0 for success, so it is taken as Short.
    <DllImport("PCardRW64.dll", EntryPoint:="crwComRXBufferClear")> _
    Private Shared Function crwComRXBufferClear(ByVal iPortNo As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Int16 is the same type as Short, so the native return value is stored without conversion.
    ''' </summary>
    Public _ret As Int16 = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号

    Public Sub New(ByVal iPortNo As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
    End Sub

    Public Overloads Overrides Sub DoCall()
        _ret = crwComRXBufferClear(_iPortNo)
    End Sub
End Class

''' <summary>
''' Wraps crwSendBinaryDataQR. Unlike the IntPtr senders, it takes a managed byte array.
''' </summary>
Public Class CrwSendBinaryDataQRFunction
    'バイナリデータ送信 QueueRead
    Inherits CrwFunction

    ''' <summary>
    ''' For a ByVal Byte() the marshaller passes the address of the first element and pins the array
    ''' for the call, so the caller need not pin it. A Nothing array is passed as a null pointer.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSendBinaryDataQR")> _
    Private Shared Function crwSendBinaryDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, _
    ByVal lpData() As Byte, ByVal iDataLength As Short) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _lTimeOut As Integer                     'タイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _iCTSCheck As Short                      'CTSのチェック方法指定フラグ
    ''' <summary>
    ''' This field holds the caller's array, not a copy, so any change to the array before DoCall
    ''' changes what is sent.
    ''' </summary>
    Public _lpData() As Byte                        '(1)送信データ
    ''' <summary>
    ''' Not derived from the array. For a 10-byte array the library is told whatever this field
    ''' says, so it should not exceed _lpData.Length.
    ''' </summary>
    Public _iDataLength As Short                    '(2)送信データの長さ

    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, _
    ByVal lpData() As Byte, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _iCTSCheck = iCTSCheck
        _lpData = lpData
        _iDataLength = iDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' Each call passes the array as it is at that moment, so repeated DoCall calls send its
        ' current contents.
        _ret = crwSendBinaryDataQR(_iPortNo, _lTimeOut, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwReceiveBinaryData. The library writes into a byte array supplied by the caller.
''' </summary>
Public Class CrwReceiveBinaryDataFunction
    'バイナリデータ受信
    Inherits CrwFunction

    ''' <summary>
    ''' With In and Out, the library's writes into the array are visible in the same array object
    ''' after the call, including through the caller's own reference.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwReceiveBinaryData")> _
    Private Shared Function crwReceiveBinaryData(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    <[In](), Out()> ByVal lpData() As Byte, ByVal iDataLength As Short, ByRef piDataLength As Short) _
    As Short
    End Function

    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _lTimeOut As Integer                     'タイムアウト値
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _lpData() As Byte                        '(1)受信したデータ
    ''' <summary>
    ''' The library is told the buffer has this many bytes, so it must not exceed _lpData.Length.
    ''' With a 256-byte array, 256 is the largest safe value.
    ''' </summary>
    Public _iDataLength As Short                    '(2)受信バッファの長さ
    ''' <summary>
    ''' Passed ByRef, so its value before the call is also passed in; after the call, it holds the
    ''' library's output.
    ''' </summary>
    Public _piDataLength As Short                   '(3)受信したデータの長さ

    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, _
    ByVal lpData() As Byte, ByVal iDataLength As Short, ByRef piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _lTimeOut = lTimeOut
        _iDSRCheck = iDSRCheck
        _lpData = lpData
        _iDataLength = iDataLength
        _piDataLength = piDataLength
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' _lpData and _piDataLength can both change; _iDataLength is passed ByVal and stays as
        ' constructed.
        _ret = crwReceiveBinaryData(_iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength, _piDataLength)
    End Sub
End Class

''' <summary>
''' Wraps crwSetResponseEventProc. It passes a CallBack delegate to the library along with a
''' parameter and an event mask.
''' </summary>
Public Class CrwSetResponseEventProcFunction
    'レスポンスイベント通知関数設定
    Inherits CrwFunction

    ''' <summary>
    ''' A delegate passed to native code is marshalled as a function pointer to a thunk that calls
    ''' back into managed code.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwSetResponseEventProc")> _
    Private Shared Function crwSetResponseEventProc(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, _
    ByVal pResponseEventProc As CallBack, ByVal pParam As Integer, ByVal lEvent As Integer) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iRecMode As Short                       '受信方法識別フラグ
    Public _lTimeOut As Integer                     'タイムアウト値
    ''' <summary>
    ''' This field keeps the delegate reachable only while this wrapper is reachable. If the library
    ''' keeps the pointer after the call, the caller must keep the delegate alive for as long as it
    ''' is registered.
    ''' </summary>
    Public _pResponseEventProc As CallBack          'コールバック関数
    ''' <summary>
    ''' Passed through by value as a 32-bit Integer and never read by this class.
    ''' </summary>
    Public _pParam As Integer
    Public _lEvent As Integer                       'イベントマスク

    Public Sub New(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, _
    ByVal pResponseEventProc As CallBack, ByVal pParam As Integer, ByVal lEvent As Integer, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iRecMode = iRecMode
        _lTimeOut = lTimeOut
        _pResponseEventProc = pResponseEventProc
        _pParam = pParam
        _lEvent = lEvent
    End Sub

    Public Overloads Overrides Sub DoCall()
        _ret = crwSetResponseEventProc(_iPortNo, _iRecMode, _lTimeOut, _pResponseEventProc, _pParam, _lEvent)
    End Sub
End Class

''' <summary>
''' Wraps crwSetReceiveDataBCCEventProc. It passes a CallBack4 delegate with an ACK response flag, a
''' timeout, a parameter and an event mask.
''' </summary>
Public Class CrwSetReceiveDataBCCEventProcFunction
    'BCC受信イベント通知関数設定
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwSetReceiveDataBCCEventProc")> _
    Private Shared Function crwSetReceiveDataBCCEventProc(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, _
    ByVal pReceiveBCCEventProc As CallBack4, ByVal pParam As Integer, ByVal lEvent As Integer) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iACKResponse As Short                   'ACK応答要求
    Public _lTimeOut As Integer                     'タイムアウト値
    ''' <summary>
    ''' The same lifetime rule as _pResponseEventProc applies: the delegate must stay reachable
    ''' while the library may call it.
    ''' </summary>
    Public _pReceiveBCCEventProc As CallBack4       'コールバック関数
    Public _pParam As Integer
    Public _lEvent As Integer                       'イベントマスク

    Public Sub New(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, _
    ByVal pReceiveBCCEventProc As CallBack4, ByVal pParam As Integer, ByVal lEvent As Integer, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iACKResponse = iACKResponse
        _lTimeOut = lTimeOut
        _pReceiveBCCEventProc = pReceiveBCCEventProc
        _pParam = pParam
        _lEvent = lEvent
    End Sub

    Public Overloads Overrides Sub DoCall()
        _ret = crwSetReceiveDataBCCEventProc(_iPortNo, _iACKResponse, _lTimeOut, _pReceiveBCCEventProc, _pParam, _lEvent)
    End Sub
End Class

''' <summary>
''' Wraps crwSetCommEventProc. It passes a CallBack3 delegate, a parameter and an event mask for a
''' port.
''' </summary>
Public Class CrwSetCommEventProcFunction
    '通信ポートイベント設定
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwSetCommEventProc")> _
    Private Shared Function crwSetCommEventProc(ByVal iPortNo As Short, ByVal pCommEventProc As CallBack3, ByVal pParam As Integer, ByVal lEvent As Integer) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    ''' <summary>
    ''' The same lifetime rule applies: keep this delegate reachable for as long as the library may
    ''' still call it.
    ''' </summary>
    Public _pCommEventProc As CallBack3             'コールバック関数
    Public _pParam As Integer
    Public _lEvent As Integer                       'イベントマスク

    Public Sub New(ByVal iPortNo As Short, ByVal pCommEventProc As CallBack3, ByVal pParam As Integer, ByVal lEvent As Integer, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _pCommEventProc = pCommEventProc
        _pParam = pParam
        _lEvent = lEvent
    End Sub

    Public Overloads Overrides Sub DoCall()
        _ret = crwSetCommEventProc(_iPortNo, _pCommEventProc, _pParam, _lEvent)
    End Sub
End Class

''' <summary>
''' Wraps crwIBBinarySend. It sends the file named by a path together with _iWidth, _iHeith and
''' _iStartX, and returns status and error-sense pointers.
''' </summary>
Public Class CrwIBBinarySendFunction
    'バイナリファイル送信
    Inherits CrwFunction

    ''' <summary>
    ''' The path travels as an ANSI string, so characters outside the ANSI code page may not survive
    ''' the conversion.
    ''' </summary>
    <DllImport("PCardRW64.dll", EntryPoint:="crwIBBinarySend")> _
    Private Shared Function crwIBBinarySend(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, _
    ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, _
    ByVal strPathFileName As String, ByRef COMSTS As IntPtr, ByRef ERRSEN As IntPtr) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iRetryCount As Short                    'リトライ回数
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _iCTSCheck As Short                      'CTSのチェック方法指定フラグ
    ''' <summary>
    ''' _iWidth, _iHeith and _iStartX are 16-bit and ByVal, passed in that order after _iCTSCheck.
    ''' </summary>
    Public _iWidth As Short
    Public _iHeith As Short
    Public _iStartX As Short
    Public _lTimeOut As Integer                     'タイムアウト値
    ''' <summary>
    ''' Passed by value as a 32-bit Integer.
    ''' </summary>
    Public _lComBufferSize As Integer               '送信バッファサイズ
    Public _strPathFileName As String               '送信ファイル
    Public _bpCOMSTS As IntPtr                      '(1)ステータス
    Public _bpERRSEN As IntPtr                      '(2)エラーセンス

    Public Sub New(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, _
    ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, _
    ByVal strPathFileName As String, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iRetryCount = iRetryCount
        _iDSRCheck = iDSRCheck
        _iCTSCheck = iCTSCheck
        _iWidth = iWidth
        _iHeith = iHeith
        _iStartX = iStartX
        _lTimeOut = lTimeOut
        _lComBufferSize = lComBufferSize
        _strPathFileName = strPathFileName
        _bpCOMSTS = bpCOMSTS
        _bpERRSEN = bpERRSEN
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' Only _bpCOMSTS, _bpERRSEN and _ret can change; all other fields, including the path,
        ' stay as constructed.
        _ret = crwIBBinarySend(_iPortNo, _iRetryCount, _iDSRCheck, _iCTSCheck, _iWidth, _iHeith, _iStartX, _lTimeOut, _lComBufferSize, _strPathFileName, _bpCOMSTS, _bpERRSEN)
    End Sub
End Class

''' <summary>
''' Wraps crwPIDataSend. Its arguments match crwIBBinarySend, plus an _iStartY placed right after
''' _iStartX.
''' </summary>
Public Class CrwPIDataSendFunction
    'PIデータ送信
    Inherits CrwFunction

    <DllImport("PCardRW64.dll", EntryPoint:="crwPIDataSend")> _
    Private Shared Function crwPIDataSend(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, _
    ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal iStartY As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, _
    ByVal strPathFileName As String, ByRef COMSTS As IntPtr, ByRef ERRSEN As IntPtr) _
    As Short
    End Function

    ''' <summary>
    ''' Stays 0 until DoCall runs.
    ''' </summary>
    Public _ret As Short = 0                        '戻り値
    '引数一覧
    Public _iPortNo As Short                        'チャンネル番号
    Public _iRetryCount As Short                    'リトライ回数
    Public _iDSRCheck As Short                      'DSRのチェック方法指定フラグ
    Public _iCTSCheck As Short                      'CTSのチェック方法指定フラグ
    Public _iWidth As Short
    Public _iHeith As Short
    Public _iStartX As Short
    ''' <summary>
    ''' Position matters: _iStartY sits between _iStartX and _lTimeOut in the native argument list,
    ''' so the order in DoCall must stay the same.
    ''' </summary>
    Public _iStartY As Short
    Public _lTimeOut As Integer                     'タイムアウト値
    Public _lComBufferSize As Integer               '送信バッファサイズ
    ''' <summary>
    ''' Converted to ANSI on each call, like _strPathFileName in CrwIBBinarySendFunction.
    ''' </summary>
    Public _strPathFileName As String               '送信ファイル
    Public _bpCOMSTS As IntPtr                      '(1)ステータス
    Public _bpERRSEN As IntPtr                      '(2)エラーセンス

    Public Sub New(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, _
    ByVal iWidth As Short, ByVal iHeith As Short, ByVal iStartX As Short, ByVal iStartY As Short, ByVal lTimeOut As Integer, ByVal lComBufferSize As Integer, _
    ByVal strPathFileName As String, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _iRetryCount = iRetryCount
        _iDSRCheck = iDSRCheck
        _iCTSCheck = iCTSCheck
        _iWidth = iWidth
        _iHeith = iHeith
        _iStartX = iStartX
        _iStartY = iStartY
        _lTimeOut = lTimeOut
        _lComBufferSize = lComBufferSize
        _strPathFileName = strPathFileName
        _bpCOMSTS = bpCOMSTS
        _bpERRSEN = bpERRSEN
    End Sub

    Public Overloads Overrides Sub DoCall()
        ' After the call, the two pointer fields hold the library's status and error-sense
        ' outputs.
        _ret = crwPIDataSend(_iPortNo, _iRetryCount, _iDSRCheck, _iCTSCheck, _iWidth, _iHeith, _iStartX, _iStartY, _lTimeOut, _lComBufferSize, _strPathFileName, _bpCOMSTS, _bpERRSEN)
    End Sub
End Class
End Namespace
