Imports PCRW64_VB2008.VB_sample

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormTests
    ' Where Form1_Load puts the INI file: beside the running program.
    Private Shared ReadOnly IniPath As String = IO.Path.Combine(Application.StartupPath, "PCardRW64.ini")

    ' Creates and shows Form1 as the program does, so its Load runs.
    Private Shared Function Start() As Form1
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub StartWritesIniAndReadsLogSetting()
        IO.File.Delete(IniPath)
        Dim form As Form1 = Start()
        Try
            Dim ini As String = IO.File.ReadAllText(IniPath)
            Assert.Contains("[Application]" & vbCrLf & "Name=PCardRW64DLL INI File", ini)
            Assert.Contains("[Log]" & vbCrLf & "Logging=" & Trim(Left(form.CmbLog.Text, 2)) & vbCrLf, ini)
            Assert.StartsWith("PCardRW64.Dll 関数Test Program VB2008 Ver:", form.Text)
        Finally
            form.Close()
        End Try

        IO.File.WriteAllText(IniPath, IO.File.ReadAllText(IniPath).Replace("Logging=", "Logging=1"))
        form = Start()
        Try
            Assert.Equal(2, form.CmbLog.SelectedIndex)
        Finally
            form.Close()
        End Try
    End Sub
End Class
