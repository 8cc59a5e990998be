Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' InitializeComponent must run before any control field is read. Until then every WithEvents
    ''' field below is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when the call comes from the finalizer. Other managed objects may
        ' already be finalized then, so the component list is only touched on an explicit Dispose.
        If Disposing Then
            ' This guard covers the case where components was never assigned.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether Disposing is True or False, so the form's own resources are
        ' still released on the finalizer path.
        MyBase.Dispose(Disposing)
    End Sub
    ''' <summary>
    ''' WithEvents lets handlers bind to these controls with Handles clauses. Renaming a field
    ''' breaks those clauses and the designer's assignments together. Because the fields are Public,
    ''' other code may also reach the controls directly.
    ''' </summary>
    Public WithEvents crxbcPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ComRXBufferClear As System.Windows.Forms.Button
    Public WithEvents FramecrwComRXBufferClear As System.Windows.Forms.GroupBox
    Public WithEvents RetMsg As System.Windows.Forms.TextBox
    Public WithEvents RetVal As System.Windows.Forms.TextBox
    Public WithEvents cpPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ClosePort As System.Windows.Forms.Button
    Public WithEvents Label90 As System.Windows.Forms.Label
    Public WithEvents Frame16 As System.Windows.Forms.GroupBox
    Public WithEvents opParity As System.Windows.Forms.ComboBox
    Public WithEvents opDataBit As System.Windows.Forms.ComboBox
    Public WithEvents opBaudRate As System.Windows.Forms.ComboBox
    Public WithEvents opPortNo As System.Windows.Forms.ComboBox
    Public WithEvents NumOfPort As System.Windows.Forms.TextBox
    Public WithEvents PortNames As System.Windows.Forms.TextBox
    Public WithEvents GetPortNames As System.Windows.Forms.Button
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents OpenPort As System.Windows.Forms.Button
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents Frame15 As System.Windows.Forms.GroupBox
    Public WithEvents scrPortNo As System.Windows.Forms.ComboBox
    Public WithEvents scrCmdCode As System.Windows.Forms.ComboBox
    Public WithEvents SendCommandRR As System.Windows.Forms.Button
    Public WithEvents scrResDATA As System.Windows.Forms.TextBox
    Public WithEvents scrERRSEN As System.Windows.Forms.TextBox
    Public WithEvents scrCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents scrParamLen As System.Windows.Forms.TextBox
    Public WithEvents scrCmdParam As System.Windows.Forms.TextBox
    Public WithEvents scrDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents scrBusyTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scrTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scrRecMode As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These three radio buttons are separate fields, not a control array. Code that picks among
    ''' them has to test each one by name.
    ''' </summary>
    Public WithEvents _OpSendCommand_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendCommand_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendCommand_0 As System.Windows.Forms.RadioButton
    Public WithEvents scPortNo As System.Windows.Forms.ComboBox
    Public WithEvents scTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents scCmdParam As System.Windows.Forms.TextBox
    Public WithEvents scParamLen As System.Windows.Forms.TextBox
    Public WithEvents SendCommand As System.Windows.Forms.Button
    Public WithEvents scCmdCode As System.Windows.Forms.ComboBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents rrPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ReceiveResponse As System.Windows.Forms.Button
    Public WithEvents rrResDATA As System.Windows.Forms.TextBox
    Public WithEvents rrERRSEN As System.Windows.Forms.TextBox
    Public WithEvents rrCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents rrTimeOut As System.Windows.Forms.TextBox
    Public WithEvents rrRecMode As System.Windows.Forms.TextBox
    Public WithEvents rrDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents rdPortNo As System.Windows.Forms.ComboBox
    Public WithEvents rdDataLen As System.Windows.Forms.TextBox
    Public WithEvents rdResData As System.Windows.Forms.TextBox
    Public WithEvents DSRCheck As System.Windows.Forms.TextBox
    Public WithEvents ReceiveData As System.Windows.Forms.Button
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
#End Region 
End Class
