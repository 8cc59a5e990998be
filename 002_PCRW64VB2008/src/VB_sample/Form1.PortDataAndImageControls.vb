' Holds the field declarations for one part of a Windows Forms form: group boxes, labels, buttons,
' combo boxes, text boxes and radio buttons for device information, port listing and closing, and
' several send, receive and file-send panels. Each field is declared WithEvents, so any handler
' with a matching Handles clause attaches to whatever control the field currently references.
' Every field is Nothing until it is assigned a control. Controls that work together share a name
' prefix, such as sdrr, sdbcc, rdbcc, pids or ibbs, so that a panel's combo box and text boxes
' match its action button.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace VB_sample
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Because the field is WithEvents, assigning it a different control detaches Handles-based
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four labels are numbered 3 down to 0, and the numeric suffix is the only thing that
    ''' distinguishes them.
    ''' </summary>
    Public WithEvents LbComDevInfo_3 As System.Windows.Forms.Label
    Public WithEvents LbComDevInfo_2 As System.Windows.Forms.Label
    Public WithEvents LbComDevInfo_1 As System.Windows.Forms.Label
    Public WithEvents LbComDevInfo_0 As System.Windows.Forms.Label
    Public WithEvents GetComDevInfo As System.Windows.Forms.Button
    Public WithEvents Frame16 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This combo box shares the cp prefix and sits beside ClosePort, so it supplies the port for
    ''' that button.
    ''' </summary>
    Public WithEvents cpPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ClosePort As System.Windows.Forms.Button
    Public WithEvents Label90 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents NumOfPort As System.Windows.Forms.TextBox
    Public WithEvents PortNames As System.Windows.Forms.TextBox
    Public WithEvents GetPortNames As System.Windows.Forms.Button
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Frame20 As System.Windows.Forms.GroupBox
    Public WithEvents sdrrPortNo As System.Windows.Forms.ComboBox
    Public WithEvents SendDataRR As System.Windows.Forms.Button
    ''' <summary>
    ''' These text boxes expose strings, and Option Strict Off lets code convert them to numbers
    ''' implicitly, so non-numeric text raises InvalidCastException at run time instead of failing
    ''' at compile time.
    ''' </summary>
    Public WithEvents sdrrResDataLen As System.Windows.Forms.TextBox
    Public WithEvents sdrrResData As System.Windows.Forms.TextBox
    Public WithEvents sdrrSendDataLen As System.Windows.Forms.TextBox
    Public WithEvents sdrrSendData As System.Windows.Forms.TextBox
    Public WithEvents sdrrDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents sdrrRetryCount As System.Windows.Forms.TextBox
    Public WithEvents sdrrTimeOut As System.Windows.Forms.TextBox
    Public WithEvents Label94 As System.Windows.Forms.Label
    Public WithEvents Label92 As System.Windows.Forms.Label
    Public WithEvents Label77 As System.Windows.Forms.Label
    Public WithEvents Frame21 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Every field in this group carries the sdbcc prefix, which ties its port, data, length,
    ''' timeout and count boxes to the SendDataBCC button.
    ''' </summary>
    Public WithEvents sdbccPortNo As System.Windows.Forms.ComboBox
    Public WithEvents TxtTimeSendDataBCC As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The _OpSendDataBCC radio buttons take suffixes 0 to 3, but suffixes 2 and 3 are declared
    ''' further down, so all four positions must be checked when you change this set.
    ''' </summary>
    Public WithEvents _OpSendDataBCC_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendDataBCC_0 As System.Windows.Forms.RadioButton
    Public WithEvents sdbccTimeOut As System.Windows.Forms.TextBox
    Public WithEvents SendDataBCC As System.Windows.Forms.Button
    Public WithEvents sdbccSendDataLen As System.Windows.Forms.TextBox
    Public WithEvents sdbccSendData As System.Windows.Forms.TextBox
    Public WithEvents sdbccDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents sdbccACKCount As System.Windows.Forms.TextBox
    Public WithEvents sdbccRetryCount As System.Windows.Forms.TextBox
    Public WithEvents Label99 As System.Windows.Forms.Label
    Public WithEvents Label76 As System.Windows.Forms.Label
    Public WithEvents Frame22 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The rdbcc fields are the receiving counterpart of the sdbcc group and have their own port
    ''' combo box, timeout and response boxes.
    ''' </summary>
    Public WithEvents rdbccPortNo As System.Windows.Forms.ComboBox
    Public WithEvents rdbccACKResponse As System.Windows.Forms.TextBox
    Public WithEvents ReceiveDataBCC As System.Windows.Forms.Button
    Public WithEvents rdbccResDataLen As System.Windows.Forms.TextBox
    Public WithEvents rdbccResData As System.Windows.Forms.TextBox
    Public WithEvents rdbccDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents rdbccTimeOut As System.Windows.Forms.TextBox
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Its suffix 3 is the only member of the _OpEVT_RXCHAR_Return set declared among these fields.
    ''' </summary>
    Public WithEvents _OpEVT_RXCHAR_Return_3 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendDataBCC_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendDataBCC_3 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame_23 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The pids fields collect the start coordinates, size, buffer size, timeouts, checks, status
    ''' and file path that go with the PIDataSend button.
    ''' </summary>
    Public WithEvents pidsStartY As System.Windows.Forms.TextBox
    Public WithEvents pidsStartX As System.Windows.Forms.TextBox
    Public WithEvents pidsComBufferSize As System.Windows.Forms.TextBox
    Public WithEvents pidsTimeOut As System.Windows.Forms.TextBox
    Public WithEvents pidsHeith As System.Windows.Forms.TextBox
    Public WithEvents pidsWidth As System.Windows.Forms.TextBox
    Public WithEvents pidsCTSCheck As System.Windows.Forms.TextBox
    Public WithEvents pidsRetryCount As System.Windows.Forms.TextBox
    Public WithEvents pidsDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents pidsCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents pidsERRSEN As System.Windows.Forms.TextBox
    Public WithEvents pidsstrPathFileName As System.Windows.Forms.TextBox
    Public WithEvents PIDataSend As System.Windows.Forms.Button
    Public WithEvents pidsPortNo As System.Windows.Forms.ComboBox
    Public WithEvents _Label_50 As System.Windows.Forms.Label
    Public WithEvents _Label_49 As System.Windows.Forms.Label
    Public WithEvents _Frame_22 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The ibbs fields repeat several pids field names, such as start position, checks, retry
    ''' count, status and path, for the IBBinarySend button.
    ''' </summary>
    Public WithEvents ibbsStartY As System.Windows.Forms.TextBox
    Public WithEvents ibbsPortNo As System.Windows.Forms.ComboBox
    Public WithEvents IBBinarySend As System.Windows.Forms.Button
    Public WithEvents ibbsstrPathFileName As System.Windows.Forms.TextBox
    Public WithEvents ibbsERRSEN As System.Windows.Forms.TextBox
    Public WithEvents ibbsCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents ibbsDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents ibbsRetryCount As System.Windows.Forms.TextBox
    Public WithEvents ibbsCTSCheck As System.Windows.Forms.TextBox
    Public WithEvents ibbsWidth As System.Windows.Forms.TextBox
End Class
End Namespace
