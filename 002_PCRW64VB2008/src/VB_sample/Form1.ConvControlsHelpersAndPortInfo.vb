' Holds part of a Windows Forms test form that drives a card reader/writer library: it converts
' strings and byte arrays to and from unmanaged ANSI BSTRs and global-heap buffers, reads and
' writes INI entries, and handles the port-list, device-info and open-port buttons. Each button
' handler builds a Crw function object and passes it to CallCrwFunction together with an invoker
' callback. The invoker copies the function object's result fields and posts them with BeginInvoke
' to a result method. That result method converts the returned BSTRs, frees them and fills in the
' form's labels.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Namespace VB_sample
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	Public WithEvents ibbsHeith As System.Windows.Forms.TextBox
	Public WithEvents ibbsTimeOut As System.Windows.Forms.TextBox
	Public WithEvents ibbsComBufferSize As System.Windows.Forms.TextBox
	Public WithEvents _Label_52 As System.Windows.Forms.Label
	Public WithEvents _Label_51 As System.Windows.Forms.Label
	Public WithEvents _Frame_30 As System.Windows.Forms.GroupBox
	Public WithEvents cahcConvMode As System.Windows.Forms.ComboBox
	Public WithEvents CharCodeConv As System.Windows.Forms.Button
    Public WithEvents _cahcLabel_2 As System.Windows.Forms.Label
	Public WithEvents _Frame_31 As System.Windows.Forms.GroupBox
	Public WithEvents _JSJQConvStr_1 As System.Windows.Forms.TextBox
	Public WithEvents _JSJQConvStr_0 As System.Windows.Forms.TextBox
	Public WithEvents JSJConvMode As System.Windows.Forms.ComboBox
	Public WithEvents JISconvSJIS As System.Windows.Forms.Button
	Public WithEvents _JSJLabel_2 As System.Windows.Forms.Label
	Public WithEvents _JSJLabel_1 As System.Windows.Forms.Label
	Public WithEvents _JSJLabel_0 As System.Windows.Forms.Label
	Public WithEvents _cahcQConvStr_1 As System.Windows.Forms.TextBox
	Public WithEvents _cahcQConvStr_0 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents bccPortNo As System.Windows.Forms.ComboBox
	Public WithEvents bccChkAll As System.Windows.Forms.CheckBox
	Public WithEvents bccEventGBox As System.Windows.Forms.GroupBox
	Public WithEvents bccChk_6 As System.Windows.Forms.CheckBox
	Public WithEvents bccChk_5 As System.Windows.Forms.CheckBox
	Public WithEvents bccChk_4 As System.Windows.Forms.CheckBox
	Public WithEvents bccChk_3 As System.Windows.Forms.CheckBox
	Public WithEvents bccChk_2 As System.Windows.Forms.CheckBox
	Public WithEvents bccChk_1 As System.Windows.Forms.CheckBox
	Public WithEvents bccChk_0 As System.Windows.Forms.CheckBox
	Public WithEvents bccCancel As System.Windows.Forms.RadioButton
	Public WithEvents bccEntry As System.Windows.Forms.RadioButton
	Public WithEvents bccTimeOut As System.Windows.Forms.TextBox
    Public WithEvents SetReceiveDataBCCEventProc As System.Windows.Forms.Button
	Public WithEvents bccACKRes As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents bccChk_7 As System.Windows.Forms.CheckBox
	Public WithEvents _repCheck_9 As System.Windows.Forms.CheckBox
	Public WithEvents _OpSendDataBCC_4 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' INI file path used by CreateINI for every entry it writes; it starts empty and must be set
    ''' before CreateINI runs.
    ''' </summary>
    Shared INIFName As String = String.Empty
    ''' <summary>
    ''' Major version text that CreateINI checks; only "1" and "2" map to a Logging value.
    ''' </summary>
    Shared DLLMajor As String = String.Empty
    ''' <summary>
    ''' Treats Nothing as an empty string and allocates a BSTR whose byte length comes from
    ''' lstrlenA, so the length counts ANSI bytes rather than UTF-16 characters.
    ''' </summary>
    Private Shared Function ConvertStringToAnsiBSTR(ByVal str As String) As IntPtr

        If (str Is Nothing) Then
            str = String.Empty
        End If

        Return SysAllocStringByteLen(str, lstrlenA(str))
    End Function

    ''' <summary>
    ''' A zero pointer gives an empty string; otherwise exactly SysStringByteLen bytes are read as
    ''' ANSI text, so the result does not depend on finding a terminating null.
    ''' </summary>
    Private Shared Function ConvertAnsiBSTRToString(ByVal bstr As IntPtr) As String

        If (bstr = IntPtr.Zero) Then
            Return String.Empty
        End If

        Return Runtime.InteropServices.Marshal.PtrToStringAnsi(bstr, SysStringByteLen(bstr))
    End Function

    ''' <summary>
    ''' Returns True when SysFreeString's result is zero or greater; callers in this file ignore the
    ''' result.
    ''' </summary>
    Public Shared Function DeleteAnsiBSTR(ByVal bstr As IntPtr) As Boolean
        Return (0 <= SysFreeString(bstr))
    End Function

    ''' <summary>
    ''' Copies the array into an AllocHGlobal block one byte longer than the array and writes a zero
    ''' in that extra byte. For example, 3 bytes give a 4-byte block whose offset 3 holds 0. A
    ''' Nothing array returns IntPtr.Zero, and the caller owns the block until FreeHGlobal.
    ''' </summary>
    Private Shared Function ByteArrayToUnmanagedBuffer(ByVal value() As Byte) As IntPtr

        If (value Is Nothing) Then
            Return IntPtr.Zero
        End If

        Dim pBuf As IntPtr

        pBuf = Runtime.InteropServices.Marshal.AllocHGlobal(value.Length + 1)

        RtlMoveMemory(pBuf, value, value.Length)

        Dim newEOD(0) As Byte
        ' Moves the pointer arithmetically to the byte just past the copied data, then copies the
        ' single zero byte from newEOD there.
        RtlMoveMemory(pBuf.ToInt64 + value.Length, newEOD, 1)

        Return pBuf
    End Function

    ''' <summary>
    ''' Overload that always frees the unmanaged buffer after copying it.
    ''' </summary>
    Private Shared Function UnmanagedBufferToByteArray(ByRef value As IntPtr, ByVal Length As UInt32) As Byte()
        Return UnmanagedBufferToByteArray(value, Length, True)
    End Function

    ''' <summary>
    ''' Copies Length bytes into a new managed array. A zero pointer returns Nothing. When
    ''' Deallocate is True, the block is released with FreeHGlobal and the caller's ByRef pointer is
    ''' zeroed so it cannot be freed twice.
    ''' </summary>
    Private Shared Function UnmanagedBufferToByteArray(ByRef value As IntPtr, ByVal Length As UInt32, ByVal Deallocate As Boolean) As Byte()

        If (value = IntPtr.Zero) Then
            Return Nothing
        End If

        Dim val(Length - 1) As Byte

        RtlMoveMemory(val, value, Length)


        If (Deallocate) Then
            Runtime.InteropServices.Marshal.FreeHGlobal(value)
            value = IntPtr.Zero
        End If

        Return val
    End Function

    ''INIファイル読込み
    Private Shared Function ReadINI(ByVal Section As String, ByVal Entry As String, ByVal FileID As String) As String

        Dim reVal As Integer

        Dim sb As New System.Text.StringBuilder()

        sb.Capacity = 256

        reVal = GetPrivateProfileString(Section, Entry, "", sb, sb.Capacity, FileID)
        ReadINI = sb.ToString()

        Return ReadINI

    End Function
    ''INIファイル書込み
    Private Shared Sub WriteINI(ByVal Section As String, ByVal Entry As String, ByVal EntryData As String, ByVal fileID As String)
        Dim reVal As Integer
        reVal = WritePrivateProfileString(Section, Entry, EntryData, fileID)
    End Sub

    '' INIファイル作成
    Private Shared Sub CreateINI()
        Dim sLOGVal As String = String.Empty

        If DLLMajor = "2" Then
            sLOGVal = "-1"
        ElseIf DLLMajor = "1" Then
            sLOGVal = "0"
        End If

        WriteINI("Application", "Name", "PCardRW64DLL INI File", INIFName)
        WriteINI("Log", "Logging", sLOGVal, INIFName)
        WriteINI("Log", "LogFileName", ".\\PCardRW64_%03d.log", INIFName)
        WriteINI("Delay", "Delay", "0", INIFName)
        WriteINI("TimeOut", "WriteFileTimeOut", "5000", INIFName)
    End Sub
    ''' <summary>
    ''' Clears the previous outputs and resets SendFlag, then disables the button while
    ''' CallCrwFunction runs. The results arrive through crwGetPortNamesResultInvoker rather than
    ''' through a return value here.
    ''' </summary>
    Private Sub GetPortNames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetPortNames.Click
        Dim sPortNames As IntPtr = ConvertStringToAnsiBSTR(String.Empty)

        Me.RetMsgInitialize()

        SendFlag = 0

        PortNames.Text = ""
        NumOfPort.Text = ""

        Dim piNumOfPort As Int16

        Dim PortNames0 As IntPtr = System.IntPtr.Zero
        GetPortNames.Enabled = False
        CallCrwFunction(New CrwGetPortNamesFunction(PortNames0, piNumOfPort, AddressOf Me.crwGetPortNamesResultInvoker))
        GetPortNames.Enabled = True
        GetPortNames.Select()

    End Sub
    ''戻り値は関数の結果を返します。
    ''関数のパラメータはクラスメンバから取得します。
    Public Sub crwGetPortNamesResult(ByVal ret As Boolean, ByVal bpPortNames As IntPtr, ByVal piNumOfPort As Short)
        ' The "ReturnValue" label shows the button's caption, which names the library call just
        ' made.
        LbRetValue.Text = "ReturnValue: """ & GetPortNames.Text & """"

        If (ret = True) Then
            ' The port list and count are displayed only on success; the tooltip repeats the list
            ' so a long value can be read in full.
            PortNames.Text = ConvertAnsiBSTRToString(bpPortNames)

            ToolTip1.setToolTip(PortNames, PortNames.Text)

            NumOfPort.Text = piNumOfPort.ToString()
            RetVal.Text = "TRUE"
        Else
            RetVal.Text = "FALSE"
        End If
        ' Frees the returned BSTR on both the success and failure paths.
        Marshal.FreeBSTR(bpPortNames)
    End Sub
    '' 結果コールバック関数のDelegate
    '' 実行結果（関数の戻り値、及びパラメータ）は各fucntionクラスのメンバに保存されています。
    Public Sub crwGetPortNamesResultInvoker(ByVal crwFunction As CrwFunction)
        ' With Option Strict Off, this narrowing happens implicitly; it throws
        ' InvalidCastException if a different CrwFunction subtype is passed in.
        Dim derivedCrwFunction As CrwGetPortNamesFunction = crwFunction
        ' Posts the stored return value, port-name pointer and count to crwGetPortNamesResult on
        ' the form's UI thread; BeginInvoke queues the call and returns without waiting.
        Me.BeginInvoke(New CrwGetPortNamesResultHandler(AddressOf Me.crwGetPortNamesResult), New Object() {derivedCrwFunction._ret, derivedCrwFunction._bpPortNames, derivedCrwFunction._piNumOfPort})
    End Sub
    Private Sub GetComDevInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetComDevInfo.Click
        ' Allocates four empty ANSI BSTRs that act as the output slots for the device-information
        ' call.
        Dim ldriveDesc As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim lproviderName As IntPtr = ConvertStringToAnsiBSTR(String.Empty)

        Dim ldriverDate As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim ldriverVersion As IntPtr = ConvertStringToAnsiBSTR(String.Empty)

        Me.RetMsgInitialize()

        Dim liPortNo As Short

        ' Val parses leading digits, so "3" or "3x" gives 3 and non-numeric text gives 0, which is
        ' then narrowed to Short.
        liPortNo = Val(opPortNo.Text)

        ''DLLの呼び出し 

        GetComDevInfo.Enabled = False
        CallCrwFunction(New CrwGetComDevInfoFunction(liPortNo, ldriveDesc, lproviderName, ldriverDate, ldriverVersion, AddressOf Me.crwGetComDevInfoResultInvoker))
        GetComDevInfo.Enabled = True
        GetComDevInfo.Select()
    End Sub
    ''戻り値は関数の結果を返します。
    ''パラメータのptyepが参照型（レファレンスポインタ、アウト引数）の場合は、 
    ''関数の実行結果を公開するプロパティの値を返します。
    Public Sub crwGetComDevInfoResult(ByVal ret As Boolean, ByRef bpDriverDescBSTR As IntPtr, ByRef bpProviderNameBSTR As IntPtr, ByRef bpDriverDateBSTR As IntPtr, ByRef bpDriverVersionBSTR As IntPtr)

        ' The port number is read again from opPortNo.Text when the result arrives, so the
        ' displayed COM number is whatever the box holds at that moment.
        Dim liPortNo As Short

        Dim DriverDesc As String
        Dim ProviderName As String
        Dim FileDate As String
        Dim FileVersion As String

        liPortNo = Val(opPortNo.Text)

        ' Each BSTR is converted before it is released, so each pointer is used exactly once and
        ' then freed.
        DriverDesc = ConvertAnsiBSTRToString(bpDriverDescBSTR)
        DeleteAnsiBSTR(bpDriverDescBSTR)

        ProviderName = ConvertAnsiBSTRToString(bpProviderNameBSTR)
        DeleteAnsiBSTR(bpProviderNameBSTR)

        FileDate = ConvertAnsiBSTRToString(bpDriverDateBSTR)
        DeleteAnsiBSTR(bpDriverDateBSTR)

        FileVersion = ConvertAnsiBSTRToString(bpDriverVersionBSTR)
        DeleteAnsiBSTR(bpDriverVersionBSTR)

        ''デバイスドライバ情報の表示
        If (DriverDesc <> "") Then
            LbComDevInfo_0.Text = "Desc    :" & DriverDesc & "(COM" & CInt(liPortNo) & ")"
            ToolTip1.setToolTip(LbComDevInfo_0, (DriverDesc & "(COM" & CInt(liPortNo) & ")"))

            LbComDevInfo_1.Text = "Provider:" & ProviderName
            ToolTip1.setToolTip(LbComDevInfo_1, ProviderName)

            LbComDevInfo_2.Text = "Date    :" & FileDate
            ToolTip1.setToolTip(LbComDevInfo_2, FileDate)

            LbComDevInfo_3.Text = "Version :" & FileVersion
            ToolTip1.setToolTip(LbComDevInfo_3, FileVersion)
        End If

        ''戻り値の表示
        LbRetValue.Text = "ReturnValue: """ & GetComDevInfo.Text & """"

        ' The return value is shown whether or not any device information was found.
        If (ret = True) Then
            RetVal.Text = "TRUE"
        Else
            RetVal.Text = "FALSE"
        End If

    End Sub

    '' 結果コールバック関数のDelegate
    '' 実行結果（関数の戻り値、及びパラメータ）は各fucntionクラスのメンバに保存されています。
    Public Sub crwGetComDevInfoResultInvoker(ByVal crwFunction As CrwFunction)
        Dim derivedCrwFunction As CrwGetComDevInfoFunction = crwFunction
        ' Posts the stored return value and the four BSTR pointers to crwGetComDevInfoResult on
        ' the UI thread, which also frees them.
        Me.BeginInvoke(New CrwGetComDevInfoResultHandler(AddressOf Me.crwGetComDevInfoResult), New Object() {derivedCrwFunction._ret, derivedCrwFunction._bpDriveDesc, derivedCrwFunction._bpProviderName, derivedCrwFunction._bpDriverDate, derivedCrwFunction._bpDriverVersion})
    End Sub
    Private Sub OpenPort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenPort.Click
        ' Requests the device information for the selected port before opening it, so the
        ' information labels match the port being opened.
        Call GetComDevInfo_Click(GetComDevInfo, New System.EventArgs())

        ' Called again so that the return message area is reset for the open-port call.
        Me.RetMsgInitialize()

        Dim liPortNo As Short

        liPortNo = Val(opPortNo.Text)

        Dim liBaudRate As Integer

        liBaudRate = Val(opBaudRate.Text)

        Dim lcDataBit As String

        lcDataBit = opDataBit.Text

        Dim lcParity As String

        ' Only the first character of the parity text is passed, for example "Even" becomes "E".
        lcParity = Strings.Left(opParity.Text, 1)

        '' DLLの呼び出し 

        OpenPort.Enabled = False
        ' The button stays disabled until CallCrwFunction returns; the outcome is reported through
        ' crwOpenPortResultInvoker.
        CallCrwFunction(New CrwOpenPortFunction(liPortNo, liBaudRate, lcDataBit, lcParity, AddressOf Me.crwOpenPortResultInvoker))
        OpenPort.Enabled = True
        OpenPort.Select()
    End Sub
End Class
End Namespace
