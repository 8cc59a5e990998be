Option Strict Off
Option Explicit On
Namespace VB_sample
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart3()
		Me.Frame16.TabStop = False
		Me.Frame16.Text = "crwClosePort"
		Me.cpPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.cpPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cpPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cpPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cpPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.cpPortNo.Location = New System.Drawing.Point(97, 21)
		Me.cpPortNo.Name = "cpPortNo"
		Me.cpPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cpPortNo.Size = New System.Drawing.Size(54, 22)
		Me.cpPortNo.TabIndex = 245
		Me.Label90.AutoSize = True
		Me.Label90.BackColor = System.Drawing.SystemColors.Control
		Me.Label90.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label90.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label90.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label90.Location = New System.Drawing.Point(99, 9)
		Me.Label90.Name = "Label90"
		Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label90.Size = New System.Drawing.Size(39, 14)
		Me.Label90.TabIndex = 125
		Me.Label90.Text = "PortNo"
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_3)
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_2)
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_1)
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_0)
		Me.GroupBox2.Controls.Add(Me.GetComDevInfo)
		Me.GroupBox2.Location = New System.Drawing.Point(1, 45)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(224, 79)
		Me.GroupBox2.TabIndex = 245
		Me.GroupBox2.TabStop = False
		Me.LbComDevInfo_3.AutoSize = True
		Me.LbComDevInfo_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LbComDevInfo_3.Location = New System.Drawing.Point(6, 65)
		Me.LbComDevInfo_3.Name = "LbComDevInfo_3"
		Me.LbComDevInfo_3.Size = New System.Drawing.Size(59, 11)
		Me.LbComDevInfo_3.TabIndex = 4
		Me.LbComDevInfo_3.Text = "Version :"
		Me.LbComDevInfo_2.AutoSize = True
		Me.LbComDevInfo_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LbComDevInfo_2.Location = New System.Drawing.Point(6, 53)
		Me.LbComDevInfo_2.Name = "LbComDevInfo_2"
		Me.LbComDevInfo_2.Size = New System.Drawing.Size(59, 11)
		Me.LbComDevInfo_2.TabIndex = 3
		Me.LbComDevInfo_2.Text = "Date    :"
		Me.LbComDevInfo_1.AutoSize = True
		Me.LbComDevInfo_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LbComDevInfo_1.Location = New System.Drawing.Point(6, 40)
		Me.LbComDevInfo_1.Name = "LbComDevInfo_1"
		Me.LbComDevInfo_1.Size = New System.Drawing.Size(59, 11)
		Me.LbComDevInfo_1.TabIndex = 2
		Me.LbComDevInfo_1.Text = "Provider:"
		Me.opParity.BackColor = System.Drawing.SystemColors.Window
		Me.opParity.Cursor = System.Windows.Forms.Cursors.Default
		Me.opParity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opParity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opParity.Items.AddRange(New Object(){"N：ﾊﾟﾘﾃｨなし", "E：偶数", "O：奇数"})
		Me.opParity.Location = New System.Drawing.Point(258, 22)
		Me.opParity.Name = "opParity"
		Me.opParity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opParity.Size = New System.Drawing.Size(80, 22)
		Me.opParity.TabIndex = 241
		Me.opDataBit.BackColor = System.Drawing.SystemColors.Window
		Me.opDataBit.Cursor = System.Windows.Forms.Cursors.Default
		Me.opDataBit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opDataBit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opDataBit.Items.AddRange(New Object(){"7", "8"})
		Me.opDataBit.Location = New System.Drawing.Point(224, 22)
		Me.opDataBit.Name = "opDataBit"
		Me.opDataBit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opDataBit.Size = New System.Drawing.Size(32, 22)
		Me.opDataBit.TabIndex = 240
		Me.opBaudRate.BackColor = System.Drawing.SystemColors.Window
		Me.opBaudRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.opBaudRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opBaudRate.Items.AddRange(New Object(){"2400", "4800", "9600", "19200", "38400", "57600", "115200"})
		Me.opBaudRate.Location = New System.Drawing.Point(160, 22)
		Me.opBaudRate.Name = "opBaudRate"
		Me.opBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opBaudRate.Size = New System.Drawing.Size(62, 22)
		Me.opBaudRate.TabIndex = 239
		Me.opPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.opPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.opPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.opPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.opPortNo.Location = New System.Drawing.Point(104, 22)
		Me.opPortNo.Name = "opPortNo"
		Me.opPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opPortNo.Size = New System.Drawing.Size(54, 22)
		Me.opPortNo.TabIndex = 238
		Me.Label81.AutoSize = True
		Me.Label81.BackColor = System.Drawing.SystemColors.Control
		Me.Label81.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label81.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label81.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label81.Location = New System.Drawing.Point(106, 10)
		Me.Label81.Name = "Label81"
		Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label81.Size = New System.Drawing.Size(278, 14)
		Me.Label81.TabIndex = 121
		Me.Label81.Text = "PortNo       BaudRate     DataBit   Parity                 GetLog"
		Me.SSTab1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(20, 131)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.Padding = New System.Drawing.Point(5, 3)
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(640, 427)
		Me.SSTab1.TabIndex = 0
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame2)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame3)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(632, 401)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Polling Func(1)"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.scrPortNo)
		Me.Frame1.Controls.Add(Me.scrCmdCode)
		Me.Frame1.Controls.Add(Me.SendCommandRR)
		Me.Frame1.Controls.Add(Me.scrResDATA)
		Me.Frame1.Controls.Add(Me.scrERRSEN)
		Me.Frame1.Controls.Add(Me.scrCOMSTS)
		Me.Frame1.Controls.Add(Me.scrParamLen)
		Me.Frame1.Controls.Add(Me.scrCmdParam)
		Me.Frame1.Controls.Add(Me.scrDSRCheck)
		Me.Frame1.Controls.Add(Me.scrBusyTimeOut)
		Me.Frame1.Controls.Add(Me.scrTimeOut)
		Me.Frame1.Controls.Add(Me.scrRecMode)
		Me.Frame1.Controls.Add(Me.Label9)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(2, 13)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(630, 128)
		Me.Frame1.TabIndex = 1
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "crwSendCommandRR"
		Me.scrPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.scrPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.scrPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.scrPortNo.Location = New System.Drawing.Point(197, 23)
		Me.scrPortNo.Name = "scrPortNo"
		Me.scrPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrPortNo.Size = New System.Drawing.Size(68, 22)
		Me.scrPortNo.TabIndex = 247
		Me.scrCmdCode.BackColor = System.Drawing.SystemColors.Window
		Me.scrCmdCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.scrCmdCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrCmdCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrCmdCode.Items.AddRange(New Object(){"PA", "RS", "VS", "CI", "PC", "PR", "EP", "PO", "CO", "CL", "ST", "MS", "MR", "CT", "BZ", "LD", "IF"})
		Me.scrCmdCode.Location = New System.Drawing.Point(16, 61)
		Me.scrCmdCode.Name = "scrCmdCode"
		Me.scrCmdCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrCmdCode.Size = New System.Drawing.Size(67, 22)
		Me.scrCmdCode.TabIndex = 15
		Me.scrCmdCode.Text = "PA"
		Me.scrResDATA.AcceptsReturn = True
		Me.scrResDATA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.scrResDATA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrResDATA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrResDATA.Location = New System.Drawing.Point(159, 96)
		Me.scrResDATA.MaxLength = 0
		Me.scrResDATA.Name = "scrResDATA"
		Me.scrResDATA.ReadOnly = True
		Me.scrResDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrResDATA.Size = New System.Drawing.Size(426, 21)
		Me.scrResDATA.TabIndex = 13
		Me.scrERRSEN.AcceptsReturn = True
		Me.scrERRSEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.scrERRSEN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrERRSEN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrERRSEN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrERRSEN.Location = New System.Drawing.Point(85, 96)
		Me.scrERRSEN.MaxLength = 0
		Me.scrERRSEN.Name = "scrERRSEN"
		Me.scrERRSEN.ReadOnly = True
		Me.scrERRSEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrERRSEN.Size = New System.Drawing.Size(68, 21)
		Me.scrERRSEN.TabIndex = 12
		Me.scrCOMSTS.AcceptsReturn = True
		Me.scrCOMSTS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.scrCOMSTS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrCOMSTS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrCOMSTS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrCOMSTS.Location = New System.Drawing.Point(16, 96)
		Me.scrCOMSTS.MaxLength = 0
		Me.scrCOMSTS.Name = "scrCOMSTS"
		Me.scrCOMSTS.ReadOnly = True
		Me.scrCOMSTS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrCOMSTS.Size = New System.Drawing.Size(67, 21)
		Me.scrCOMSTS.TabIndex = 11
		Me.scrCmdParam.AcceptsReturn = True
		Me.scrCmdParam.BackColor = System.Drawing.SystemColors.Window
		Me.scrCmdParam.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrCmdParam.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrCmdParam.Location = New System.Drawing.Point(85, 62)
		Me.scrCmdParam.MaxLength = 0
		Me.scrCmdParam.Name = "scrCmdParam"
		Me.scrCmdParam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrCmdParam.Size = New System.Drawing.Size(462, 21)
		Me.scrCmdParam.TabIndex = 9
		Me.scrDSRCheck.AcceptsReturn = True
		Me.scrDSRCheck.BackColor = System.Drawing.SystemColors.Window
		Me.scrDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrDSRCheck.Location = New System.Drawing.Point(505, 23)
		Me.scrDSRCheck.MaxLength = 0
		Me.scrDSRCheck.Name = "scrDSRCheck"
		Me.scrDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrDSRCheck.Size = New System.Drawing.Size(67, 21)
		Me.scrDSRCheck.TabIndex = 8
		Me.scrDSRCheck.Text = "1"
		Me.scrBusyTimeOut.AcceptsReturn = True
		Me.scrBusyTimeOut.BackColor = System.Drawing.SystemColors.Window
		Me.scrBusyTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrBusyTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrBusyTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrBusyTimeOut.Location = New System.Drawing.Point(429, 23)
		Me.scrBusyTimeOut.MaxLength = 0
		Me.scrBusyTimeOut.Name = "scrBusyTimeOut"
		Me.scrBusyTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrBusyTimeOut.Size = New System.Drawing.Size(67, 21)
		Me.scrBusyTimeOut.TabIndex = 7
		Me.scrBusyTimeOut.Text = "30000"
		Me.scrTimeOut.AcceptsReturn = True
		Me.scrTimeOut.BackColor = System.Drawing.SystemColors.Window
		Me.scrTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrTimeOut.Location = New System.Drawing.Point(352, 23)
		Me.scrTimeOut.MaxLength = 0
		Me.scrTimeOut.Name = "scrTimeOut"
		Me.scrTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrTimeOut.Size = New System.Drawing.Size(67, 21)
		Me.scrTimeOut.TabIndex = 6
		Me.scrTimeOut.Text = "5000"
		Me.scrRecMode.AcceptsReturn = True
		Me.scrRecMode.BackColor = System.Drawing.SystemColors.Window
		Me.scrRecMode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scrRecMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scrRecMode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scrRecMode.Location = New System.Drawing.Point(275, 23)
		Me.scrRecMode.MaxLength = 0
		Me.scrRecMode.Name = "scrRecMode"
		Me.scrRecMode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scrRecMode.Size = New System.Drawing.Size(67, 21)
		Me.scrRecMode.TabIndex = 5
		Me.scrRecMode.Text = "1"
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(20, 84)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(193, 14)
		Me.Label9.TabIndex = 4
		Me.Label9.Text = "COM/STS        ERR/SEN         ResDATA"
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(18, 47)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(569, 14)
		Me.Label6.TabIndex = 3
		Me.Label6.Text = "CmdCode        CmdParam                                                                                                                            CmdParamLen"
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(198, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(366, 14)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "PortNo                iRecMode         TimeOut             BusyTimeOut    DSRCheck"
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me._OpSendCommand_2)
		Me.Frame2.Controls.Add(Me._OpSendCommand_1)
		Me.Frame2.Controls.Add(Me._OpSendCommand_0)
		Me.Frame2.Controls.Add(Me.scPortNo)
		Me.Frame2.Controls.Add(Me.scTimeOut)
		Me.Frame2.Controls.Add(Me.scDSRCheck)
		Me.Frame2.Controls.Add(Me.scCmdParam)
		Me.Frame2.Controls.Add(Me.scParamLen)
		Me.Frame2.Controls.Add(Me.SendCommand)
		Me.Frame2.Controls.Add(Me.scCmdCode)
		Me.Frame2.Controls.Add(Me.Label22)
		Me.Frame2.Controls.Add(Me.Label17)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(2, 139)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(630, 116)
		Me.Frame2.TabIndex = 16
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "crwSendCommand"
		Me.scPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.scPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.scPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.scPortNo.Location = New System.Drawing.Point(196, 21)
		Me.scPortNo.Name = "scPortNo"
		Me.scPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scPortNo.Size = New System.Drawing.Size(68, 22)
		Me.scPortNo.TabIndex = 248
		Me.scTimeOut.AcceptsReturn = True
		Me.scTimeOut.BackColor = System.Drawing.SystemColors.Window
		Me.scTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scTimeOut.Location = New System.Drawing.Point(275, 22)
		Me.scTimeOut.MaxLength = 0
		Me.scTimeOut.Name = "scTimeOut"
		Me.scTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scTimeOut.Size = New System.Drawing.Size(67, 21)
		Me.scTimeOut.TabIndex = 22
		Me.scTimeOut.Text = "5000"
		Me.scDSRCheck.AcceptsReturn = True
		Me.scDSRCheck.BackColor = System.Drawing.SystemColors.Window
		Me.scDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scDSRCheck.Location = New System.Drawing.Point(352, 22)
		Me.scDSRCheck.MaxLength = 0
		Me.scDSRCheck.Name = "scDSRCheck"
		Me.scDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scDSRCheck.Size = New System.Drawing.Size(67, 21)
		Me.scDSRCheck.TabIndex = 21
		Me.scDSRCheck.Text = "1"
		Me.scCmdParam.AcceptsReturn = True
		Me.scCmdParam.BackColor = System.Drawing.SystemColors.Window
		Me.scCmdParam.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.scCmdParam.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scCmdParam.Location = New System.Drawing.Point(85, 60)
		Me.scCmdParam.MaxLength = 0
		Me.scCmdParam.Name = "scCmdParam"
		Me.scCmdParam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scCmdParam.Size = New System.Drawing.Size(462, 21)
		Me.scCmdParam.TabIndex = 20
		Me.scCmdCode.BackColor = System.Drawing.SystemColors.Window
		Me.scCmdCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.scCmdCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.scCmdCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.scCmdCode.Items.AddRange(New Object(){"PA", "RS", "VS", "CI", "PC", "PR", "EP", "PO", "CO", "CL", "ST", "MS", "MR", "CT", "BZ", "LD", "IF"})
		Me.scCmdCode.Location = New System.Drawing.Point(16, 60)
		Me.scCmdCode.Name = "scCmdCode"
		Me.scCmdCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.scCmdCode.Size = New System.Drawing.Size(67, 22)
		Me.scCmdCode.TabIndex = 17
		Me.scCmdCode.Text = "PA"
		Me.Label22.AutoSize = True
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(198, 8)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(213, 14)
		Me.Label22.TabIndex = 24
		Me.Label22.Text = "PortNo               TimeOut             DSRCheck"
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(18, 47)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(566, 14)
		Me.Label17.TabIndex = 23
		Me.Label17.Text = "CmdCode        CmdParam                                                                                                                           CmdParamLen"
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.rrPortNo)
		Me.Frame3.Controls.Add(Me.ReceiveResponse)
		Me.Frame3.Controls.Add(Me.rrResDATA)
		Me.Frame3.Controls.Add(Me.rrERRSEN)
		Me.Frame3.Controls.Add(Me.rrCOMSTS)
		Me.Frame3.Controls.Add(Me.rrTimeOut)
		Me.Frame3.Controls.Add(Me.rrRecMode)
		Me.Frame3.Controls.Add(Me.rrDSRCheck)
		Me.Frame3.Controls.Add(Me.Label14)
		Me.Frame3.Controls.Add(Me.Label28)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(2, 258)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(630, 104)
		Me.Frame3.TabIndex = 25
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "crwReceiveResponse"
		Me.rrPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.rrPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.rrPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rrPortNo.ForeColor = System.Drawing.SystemColors.WindowText
	End Sub
End Class
End Namespace
