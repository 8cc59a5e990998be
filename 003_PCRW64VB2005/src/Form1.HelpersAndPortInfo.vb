' Native memory helpers, INI file access and two button handlers that query a native library for
' port and COM device information. Each handler allocates empty ANSI BSTRs, passes them to
' crwGetPortNames or crwGetComDevInfo to be filled, converts them back to managed strings, frees
' them, and then shows the text and a TRUE/FALSE indicator. The byte buffer helpers come as a
' pair: a block from ByteArrayToUnmanagedBuffer is released with FreeHGlobal, which
' UnmanagedBufferToByteArray does by default. The INI helpers share the INIFName field, which
' CreateINI uses as its target file.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' CreateINI passes this path to every WriteINI call, so it must hold the INI file path before
    ''' CreateINI runs.
    ''' </summary>
    Private Shared INIFName As String = String.Empty
    Private Shared DLLMajor As String = String.Empty

    'ANSI　BSTR用メモリ確保、ヌルストリング削除
    ' ===============================================================================
    '   機能： 文字変換（ユニコードをアンシ）
    '   仮数：str  ：変更前ユニコード文字列
    ' ===============================================================================
    Private Shared Function ConvertStringToAnsiBSTR(ByVal [str] As String) As IntPtr
        ' Nothing is replaced so that lstrlenA and the allocation always get a real string, and
        ' the result is a zero-length BSTR rather than a null pointer.
        If [str] Is Nothing Then
            [str] = String.Empty
        End If
        ' lstrlenA gives the ANSI byte count and SysAllocStringByteLen copies that many bytes into
        ' a new BSTR with a terminator; the caller owns it and must release it with
        ' DeleteAnsiBSTR.
        Return SysAllocStringByteLen([str], lstrlenA([str]))
    End Function

    ' ===============================================================================
    '   機能： 文字変換（アンシをユニコード）
    '   仮数：bstr  ：変更前アンシ文字列
    ' ===============================================================================
    Private Shared Function ConvertAnsiBSTRToString(ByVal bstr As IntPtr) As String
        ' A null pointer, for example one the native call left unset, maps to an empty string
        ' instead of being read.
        If bstr = IntPtr.Zero Then
            Return String.Empty
        End If
        ' The length comes from the BSTR's byte-length prefix rather than a scan for a terminator,
        ' so the full stored byte count is decoded as ANSI text.
        Return Runtime.InteropServices.Marshal.PtrToStringAnsi(bstr, SysStringByteLen(bstr))
    End Function

    ' ===============================================================================
    '   機能： メモリ開放
    '   仮数：bstr  ：メモリアドレス
    ' ===============================================================================
    Public Shared Function DeleteAnsiBSTR(ByVal bstr As IntPtr) As Boolean
        ' Releases a BSTR made by ConvertStringToAnsiBSTR or returned through one of the native
        ' calls.
        Return SysFreeString(bstr) >= 0
    End Function

    ' ===============================================================================
    '   機能： バイト配列からネイティブメモリーへコピーする
    '   仮数：Value  ：バイト配列
    ' ===============================================================================
    Private Shared Function ByteArrayToUnmanagedBuffer(ByVal value() As Byte) As IntPtr
        If value Is Nothing Then
            Return IntPtr.Zero
        End If

        Dim destination As IntPtr

        ' One extra byte is allocated for a trailing zero: a 5-byte array gets a 6-byte block. The
        ' caller owns the block and must free it with FreeHGlobal.
        destination = Runtime.InteropServices.Marshal.AllocHGlobal(value.Length + 1)
        RtlMoveMemory(destination, value, CType(value.Length, UInt32))
        ' Writes the single zero byte at offset value.Length, just past the copied data, so native
        ' code can treat the block as a terminated string.
        RtlMoveMemory(CType(destination.ToInt64 + value.Length, IntPtr), _
            New Byte(0) {}, 1)
        Return destination
    End Function

    ' ===============================================================================
    '   機能： ネイティブメモリーをバイト配列へコピーする
    '   仮数：Value  ：メモリーアドレス
    ' ===============================================================================
    Private Shared Function UnmanagedBufferToByteArray(ByRef value As IntPtr, ByVal Length As UInt32) As Byte()
        ' This overload always frees the block and clears the caller's pointer after copying.
        Return UnmanagedBufferToByteArray(value, Length, True)
    End Function

    ' ===============================================================================
    '   機能： ネイティブメモリーをバイト配列へコピーする
    '   仮数：Value         ：メモリーアドレス
    '         Deallocate   ：パラメータValueで指定されたメモリーアドレスを開放する場合、「True」
    ' ===============================================================================
    Private Shared Function UnmanagedBufferToByteArray(ByRef value As IntPtr, ByVal Length As UInt32, ByVal Deallocate As Boolean) As Byte()
        Dim retValue() As Byte

        ' A null pointer returns Nothing and nothing is freed.
        If value = IntPtr.Zero Then Return Nothing

        ' ReDim takes the upper bound, so Length bytes need Length - 1; Length 0 gives an empty
        ' array. A Length above Int32's range makes CInt throw.
        ReDim retValue(CInt(Length) - 1)
        ' Copies exactly Length bytes, so Length must not exceed the size of the native block.
        RtlMoveMemory(retValue, value, Length)

        'free memory
        If Deallocate Then
            System.Runtime.InteropServices.Marshal.FreeHGlobal(value)
            ' Clearing the ByRef pointer leaves the caller without a dangling address, and a
            ' repeated call then returns Nothing instead of freeing twice.
            value = IntPtr.Zero
        End If
        Return retValue
    End Function

    'INIファイルIO用 
    Private Shared Function ReadINI(ByVal [Section] As String, ByVal Entry As String, ByVal FileID As String) As String
        Dim str As String
        Dim ret As Integer
        Dim buf As Text.StringBuilder
        buf = New Text.StringBuilder
        ' GetPrivateProfileString writes at most this many characters, so longer values come back
        ' cut short.
        buf.Capacity = 256
        ' A missing section or entry yields the empty default. The API result is not checked, so a
        ' read failure also looks like an empty value.
        ret = GetPrivateProfileString([Section], Entry, "", buf, buf.Capacity, FileID)
        str = buf.ToString
        Return str
    End Function

    Private Shared Sub WriteINI(ByVal [Section] As String, ByVal Entry As String, ByVal EntryData As String, ByVal fileID As String)
        Dim ret As Integer
        ' The write result is not checked, so a failed write goes unnoticed.
        ret = WritePrivateProfileString([Section], Entry, EntryData, fileID)
    End Sub

    Private Shared Sub CreateINI()
        Dim ret As String = String.Empty

        ' The Logging entry is written as the text "-1".
        ret = "-1"
        WriteINI("Application", "Name", "PCardRW64DLL INI File", INIFName)
        WriteINI("Log", "Logging", ret, INIFName)
        WriteINI("Log", "LogFileName", ".\\PCardRW64_%03d.log", INIFName)
        WriteINI("Delay", "Delay", "0", INIFName)
        WriteINI("TimeOut", "WriteFileTimeOut", "5000", INIFName)
    End Sub

    '=====================================================================================
    ' Function：    Private Sub GetPortNames_Click(eventSender As System.Object, 
    '                                               eventArgs As System.EventArgs) 
    '               Handles GetPortNames.Click
    ' Parameter：   None
    ' Return：      None
    ' Description： Get Port name used in PCRW64.dll
    '=====================================================================================
    Private Sub GetPortNames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetPortNames.Click
        Dim pstrPortNames As IntPtr
        Dim pnNumOfPort As Short
        Dim strTemp As String
        Dim boolRet As Boolean

        ' An empty BSTR is allocated before the call and released after conversion, whatever
        ' crwGetPortNames returns.
        pstrPortNames = ConvertStringToAnsiBSTR(String.Empty)
        RetMsgInitialize()

        SendFlag = 0

        'Initialize
        PortNames.Text = ""
        NumOfPort.Text = ""
        strTemp = ""

        'Already used PortNames
        GetPortNames.Enabled = False

        ' The button is disabled around the blocking call so it cannot be clicked again until the
        ' call has returned.
        boolRet = crwGetPortNames(pstrPortNames, pnNumOfPort)

        'Return (Enable)
        GetPortNames.Enabled = True

        ' デフォルト設定ではMultiByteCharSet
        ' MultiCharSet を有効に変更された場合、文字コードをACSII→Unicodeに変換(必要な場合)
        strTemp = ConvertAnsiBSTRToString(pstrPortNames)

        'Release Memory of pstrPortNames
        DeleteAnsiBSTR(pstrPortNames)

        'Enable to use PortNames
        PortNames.Text = strTemp
        ' The tooltip repeats the full port list, which may be wider than the text box.
        ToolTip1.SetToolTip(PortNames, strTemp)

        ' The port count is shown as returned, even when the call fails.
        NumOfPort.Text = CStr(pnNumOfPort)

        ' The quoted text is the button's caption, which names the function that was called, not
        ' the returned data.
        LbRetValue.Text = "ReturnValue: " & Chr(34) & GetPortNames.Text & Chr(34)

        ' 値表示処理
        If boolRet = True Then
            RetVal.Text = "TRUE"
            ' OLE colours are BGR, so &HC000 is green for success and &HFF is red for failure.
            RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HC000)
        Else
            RetVal.Text = "FALSE"
            RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

    End Sub

    '=====================================================================================
    ' Function：    Private Sub GetComDevInfo_Click(sender As System.Object, 
    '                                               e As System.EventArgs) 
    '               Handles GetComDevInfo.Click
    ' Parameter：   None
    ' Return：      None
    '=====================================================================================
    Private Sub GetComDevInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetComDevInfo.Click
        Dim pstrDevDescription As IntPtr
        Dim pstrDevProvider As IntPtr
        Dim pstrVerInfoDate As IntPtr
        Dim pstrVerInfoFile As IntPtr

        Dim strDevDescription As String
        Dim strDevProvider As String
        Dim strVerInfoDate As String
        Dim strVerInfoFile As String
        Dim iCOMNo As Short
        Dim boolRet As Boolean

        pstrDevDescription = ConvertStringToAnsiBSTR(String.Empty)
        pstrDevProvider = ConvertStringToAnsiBSTR(String.Empty)
        pstrVerInfoDate = ConvertStringToAnsiBSTR(String.Empty)
        pstrVerInfoFile = ConvertStringToAnsiBSTR(String.Empty)

        RetMsgInitialize()

        ' Val reads the leading number of the text, giving 0 for non-numeric input. CShort throws
        ' if the value is outside the Short range.
        iCOMNo = CShort(Val(opPortNo.Text)) 'ポート番号取得

        'Already used GetComDevInfo
        GetComDevInfo.Enabled = False

        ' All four BSTRs are passed for the native call to fill, then converted and freed in the
        ' same order.
        boolRet = crwGetComDevInfo(iCOMNo, pstrDevDescription, pstrDevProvider, _
                                   pstrVerInfoDate, pstrVerInfoFile)

        'return (Enable)
        GetComDevInfo.Enabled = True

        strDevDescription = ConvertAnsiBSTRToString(pstrDevDescription)
        strDevProvider = ConvertAnsiBSTRToString(pstrDevProvider)
        strVerInfoDate = ConvertAnsiBSTRToString(pstrVerInfoDate)
        strVerInfoFile = ConvertAnsiBSTRToString(pstrVerInfoFile)

        DeleteAnsiBSTR(pstrDevDescription)
        DeleteAnsiBSTR(pstrDevProvider)
        DeleteAnsiBSTR(pstrVerInfoDate)
        DeleteAnsiBSTR(pstrVerInfoFile)

        ' The labels change only when a description came back, so after a failed lookup the
        ' previous device's details stay on screen.
        If strDevDescription <> "" Then
            LbComDevInfo_0.Text = "Desc    :" & strDevDescription & "(COM" & CStr(iCOMNo) & ")"
            ToolTip1.SetToolTip(LbComDevInfo_0, strDevDescription & "(COM" & CStr(iCOMNo) & ")")
            LbComDevInfo_1.Text = "Provider:" & strDevProvider
            ToolTip1.SetToolTip(LbComDevInfo_1, strDevProvider)
            LbComDevInfo_2.Text = "Date    :" & strVerInfoDate
            ToolTip1.SetToolTip(LbComDevInfo_2, strVerInfoDate)
            LbComDevInfo_3.Text = "Version :" & strVerInfoFile
            ToolTip1.SetToolTip(LbComDevInfo_3, strVerInfoFile)
        End If

        ' As with port names, the caption of the button that was pressed is shown, not the
        ' returned values.
        LbRetValue.Text = "ReturnValue: " & Chr(34) & GetComDevInfo.Text & Chr(34)

        ' 値表示処理
        If boolRet = True Then
            RetVal.Text = "TRUE"
            RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HC000)
        Else
            RetVal.Text = "FALSE"
            RetVal.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

    End Sub

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses in this class can bind to
    ''' their events.
    ''' </summary>
    Public WithEvents ibbsCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents ibbsDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents ibbsRetryCount As System.Windows.Forms.TextBox
    Public WithEvents ibbsCTSCheck As System.Windows.Forms.TextBox
    Public WithEvents ibbsWidth As System.Windows.Forms.TextBox
    Public WithEvents ibbsHeith As System.Windows.Forms.TextBox
    Public WithEvents ibbsTimeOut As System.Windows.Forms.TextBox
    Public WithEvents ibbsComBufferSize As System.Windows.Forms.TextBox
    Public WithEvents _Label_52 As System.Windows.Forms.Label
    Public WithEvents _Label_51 As System.Windows.Forms.Label
#Region " Char_Code Conversion "
    ''' <summary>
    ''' Controls for the character code conversion group.
    ''' </summary>
    Public WithEvents _Frame_30 As System.Windows.Forms.GroupBox
    Public WithEvents _cahcQConvStr_1 As System.Windows.Forms.TextBox
    Public WithEvents _cahcQConvStr_0 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents cahcConvMode As System.Windows.Forms.ComboBox
    Public WithEvents CharCodeConv As System.Windows.Forms.Button
    Public WithEvents _cahcLabel_2 As System.Windows.Forms.Label
#End Region
#Region " JIS⇔SJIS変換 "
    ''' <summary>
    ''' Controls for the JIS and SJIS conversion group.
    ''' </summary>
    Public WithEvents _Frame_31 As System.Windows.Forms.GroupBox
    Public WithEvents _JSJQConvStr_1 As System.Windows.Forms.TextBox
    Public WithEvents _JSJQConvStr_0 As System.Windows.Forms.TextBox
    Public WithEvents JSJConvMode As System.Windows.Forms.ComboBox
    Public WithEvents JISconvSJIS As System.Windows.Forms.Button
    Public WithEvents _JSJLabel_2 As System.Windows.Forms.Label
    Public WithEvents _JSJLabel_1 As System.Windows.Forms.Label
    Public WithEvents _JSJLabel_0 As System.Windows.Forms.Label
#End Region
    ''' <summary>
    ''' Controls for the receive-data BCC event settings, with one check box for each event.
    ''' </summary>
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
    Public WithEvents _OpSendDataBCC_4 As System.Windows.Forms.RadioButton
    Public WithEvents _repCheck_9 As System.Windows.Forms.CheckBox
    Public WithEvents bccChk_7 As System.Windows.Forms.CheckBox
End Class
