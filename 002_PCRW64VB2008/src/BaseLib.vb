''' <summary>
''' Shared helpers for exception filtering, caller-location log strings and reading a DLL's version
''' resource. Logging walks the current stack trace, and each convenience overload passes a frame
''' index that skips its own frames, so the reported method is the one that called into the helper.
''' </summary>
Public MustInherit Class BaseLib
    Public Shared Function Ternary(Of T)(ByVal Expression As Boolean, ByRef TruePart As T, ByRef FalsePart As T) As T
        If Expression = True Then Return TruePart
        Return FalsePart
    End Function

    Public Shared Sub ExceptionCatch(ByVal ex As Exception)
        ExceptionCatch(ex, BaseLib.GetDebugLogString(3))
    End Sub

    Public Shared Sub ExceptionCatch(ByVal ex As Exception, ByVal Explain As String)
        ' Only these three runtime-fatal types are rethrown; any other exception, and the Explain
        ' text, is ignored and the caller carries on.
        If TypeOf ex Is System.ExecutionEngineException OrElse _
                TypeOf ex Is System.StackOverflowException OrElse _
                TypeOf ex Is System.OutOfMemoryException Then
            Throw ex
        End If
    End Sub

    Public Shared Function GetDebugLogString() As String
        ' Index 3 skips this method and the two overloads it chains through, landing on whoever
        ' called GetDebugLogString().
        Return BaseLib.GetDebugLogString(3)
    End Function

    Public Shared Function GetDebugLogString(ByVal Explain As String) As String
        Return GetDebugLogString(2, Explain)
    End Function

    Public Shared Function GetDebugLogString(ByVal FramePosition As Integer) As String
        Return GetDebugLogString(FramePosition, Nothing)
    End Function

    Public Shared Function GetDebugLogString(ByVal FramePosition As Integer, ByVal Explain As String) As String
        'traceスタックを作る
        Dim stTrace As System.Diagnostics.StackTrace = New System.Diagnostics.StackTrace()
        'メソッド情報を得る
        Dim mi As System.Reflection.MethodBase = stTrace.GetFrame(FramePosition).GetMethod()

        'メソッドが定義されているクラスを表示
        Dim sClassName As String = mi.DeclaringType.ToString()

        Dim sParam As New System.Text.StringBuilder()
        'メソッド名を表示
        sParam.Append(mi.Name & "(")

        '引数の情報を表示する
        Dim i As Integer
        Dim pi As System.Reflection.ParameterInfo
        For i = 0 To mi.GetParameters().Length - 1
            pi = mi.GetParameters()(i)
            If i <> 0 Then
                sParam.Append(", ")
            End If
            '引数の型
            sParam.Append(pi.ParameterType.ToString() & " " & pi.Name)
        Next i
        sParam.Append(")")

        ' Result is timestamp, tab, Namespace.Class.Method(System.String name, ...) with Explain
        ' appended directly; when Explain is Nothing nothing is appended.
        Return Format(Now, "yyyy/MM/dd_HH:mm:ss.fff") & vbTab _
                        & sClassName & "." & sParam.ToString & Ternary(Explain IsNot Nothing, Explain, Nothing)

    End Function

    Private Declare Function LoadLibraryA Lib "kernel32.dll" (ByVal lpFileName As String) As IntPtr
    Private Declare Function FreeLibrary Lib "kernel32.dll" (ByVal hModule As IntPtr) As Integer
    Private Declare Function GetModuleFileNameA Lib "kernel32.dll" (ByVal hModule As IntPtr, _
        ByVal lpFileName As System.Text.StringBuilder, ByVal nSize As Integer) As Integer

    Public Shared Function GetFileVersion(ByVal FileName As String) As System.Diagnostics.FileVersionInfo
        Dim hModule As IntPtr
        ' Capacity 255 bounds the resolved path length GetModuleFileNameA may write.
        Dim buf As New System.Text.StringBuilder(255)
        Try
            hModule = LoadLibraryA(FileName)
            ' A library that did not load leaves the path empty, so GetVersionInfo throws.
            Dim n As Integer = If(hModule = IntPtr.Zero, 0, GetModuleFileNameA(hModule, buf, buf.Capacity))
        Catch ex As Exception
            BaseLib.ExceptionCatch(ex)
        Finally
            FreeLibrary(hModule)
        End Try

        Return System.Diagnostics.FileVersionInfo.GetVersionInfo(buf.ToString())
    End Function
End Class
