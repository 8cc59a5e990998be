<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives a program's Form1 from its controls as a user does, and closes the message boxes it raises.
Public MustInherit Class FormDriver
    Implements IDisposable

    ' Where Form1_Load puts the INI file: beside the running program.
    Protected Shared ReadOnly IniPath As String = IO.Path.Combine(Application.StartupPath, "PCardRW64.ini")
    Private ReadOnly window As Form
    Private ReadOnly label As Control
    Private ReadOnly retVal As Control
    Private ReadOnly boxes As New List(Of String)
    Private ReadOnly closer As Threading.Thread
    Private closing As Boolean
    ' The boxes stay referenced for the whole run: a collected box's finalizer would act on the
    ' window it belonged to from the finalizer thread.
    Private Shared ReadOnly seen As New List(Of Form)

    Protected Sub New(ByVal form As Form)
        window = form
        label = form.Controls.Find("LbRetValue", True)(0)
        retVal = form.Controls.Find("RetVal", True)(0)
        form.Show()
        Application.DoEvents()
        closer = New Threading.Thread(AddressOf CloseMessageBoxes)
        closer.IsBackground = True
        closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A message box shown from another thread disables the window, and Mono then ignores Close:
        ' it is sent again until the window is gone, so a late close can't shut the next test's port.
        Await(Function()
                  If window.Enabled AndAlso Not window.IsDisposed Then window.Close()
                  Return window.IsDisposed
              End Function)
        closing = True
        closer.Join()
    End Sub

    ' Reads and closes every message box as soon as it shows, whichever thread opened it.
    Private Sub CloseMessageBoxes()
        Do Until closing
            Dim forms As Form() = {}
            Try
                forms = Application.OpenForms.Cast(Of Form).ToArray()
            Catch ex As InvalidOperationException
                ' Another thread opened or closed a form while the list was read: read it again.
            End Try
            For Each f As Form In forms
                If f.GetType().Name = "MessageBoxForm" AndAlso Not seen.Contains(f) AndAlso f.IsHandleCreated Then
                    seen.Add(f)
                    SyncLock boxes
                        boxes.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    End SyncLock
                    f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                End If
            Next
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ' Pumps the form's messages until the condition holds. The condition is read only while no box
    ' of another thread is open: a closing box re-enables the window from its own thread and
    ' repaints it, so the window is already enabled before that box is done with it.
    Protected Sub Await(ByVal condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(10)
        Do
            Dim calm As Boolean = Quiet()
            If (calm AndAlso condition()) OrElse Now > until Then Exit Do
            If calm Then Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(condition(), "timed out")
    End Sub

    ' A message box of another thread disables every window when it opens and enables them when it
    ' closes, from its own thread; Mono can corrupt memory and crash if this thread paints
    ' meanwhile, so the messages wait until the box has gone.
    Private Function Quiet() As Boolean
        Try
            If window.Enabled AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.InvokeRequired) Then Return True
        Catch ex As InvalidOperationException
        End Try
        Threading.Thread.Sleep(100)
        Return False
    End Function

    ' Clicks a button on its tab page, as a user can only click what is shown.
    Protected Sub Press(ByVal button As Button)
        Dim page As Control = button
        Do Until page Is Nothing OrElse TypeOf page Is TabPage
            page = page.Parent
        Loop
        If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
        ' A message box of another thread disables the window until it closes, and a disabled
        ' button ignores the click.
        Await(Function() window.Enabled)
        button.PerformClick()
    End Sub

    ' Clicks a button and waits for the return value of its call.
    Protected Function Click(ByVal button As Button) As String
        Press(button)
        Await(Function() label.Text.Contains(button.Text) AndAlso retVal.Text <> "")
        Return retVal.Text
    End Function

    ' Waits for a message box whose text holds the given part.
    Protected Function Box(ByVal part As String) As String
        Dim found As String = Nothing
        Await(Function()
                  SyncLock boxes
                      found = boxes.FirstOrDefault(Function(b) b.Contains(part))
                  End SyncLock
                  Return found IsNot Nothing
              End Function)
        Return found
    End Function

    Protected Sub OpenPort(ByVal port As Integer)
        window.Controls.Find("opPortNo", True)(0).Text = CStr(port)
        Assert.Equal("0", Click(DirectCast(window.Controls.Find("OpenPort", True)(0), Button)))
    End Sub
End Class
