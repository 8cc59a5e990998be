Option Strict Off
Option Explicit On

Namespace VB_sample
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Me.rrPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.rrPortNo.Location = New System.Drawing.Point(198, 24)
        Me.rrPortNo.Name = "rrPortNo"
        Me.rrPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrPortNo.Size = New System.Drawing.Size(68, 22)
        Me.rrPortNo.TabIndex = 249
        Me.rrResDATA.AcceptsReturn = True
        Me.rrResDATA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rrResDATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrResDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrResDATA.Location = New System.Drawing.Point(156, 66)
        Me.rrResDATA.MaxLength = 0
        Me.rrResDATA.Name = "rrResDATA"
        Me.rrResDATA.ReadOnly = True
        Me.rrResDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrResDATA.Size = New System.Drawing.Size(424, 21)
        Me.rrResDATA.TabIndex = 31
        Me.rrERRSEN.AcceptsReturn = True
        Me.rrERRSEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rrERRSEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrERRSEN.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrERRSEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrERRSEN.Location = New System.Drawing.Point(87, 66)
        Me.rrERRSEN.MaxLength = 0
        Me.rrERRSEN.Name = "rrERRSEN"
        Me.rrERRSEN.ReadOnly = True
        Me.rrERRSEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrERRSEN.Size = New System.Drawing.Size(67, 21)
        Me.rrERRSEN.TabIndex = 30
        Me.rrCOMSTS.AcceptsReturn = True
        Me.rrCOMSTS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rrCOMSTS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrCOMSTS.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrCOMSTS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrCOMSTS.Location = New System.Drawing.Point(18, 66)
        Me.rrCOMSTS.MaxLength = 0
        Me.rrCOMSTS.Name = "rrCOMSTS"
        Me.rrCOMSTS.ReadOnly = True
        Me.rrCOMSTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrCOMSTS.Size = New System.Drawing.Size(67, 21)
        Me.rrCOMSTS.TabIndex = 29
        Me.rrTimeOut.AcceptsReturn = True
        Me.rrTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.rrTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrTimeOut.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrTimeOut.Location = New System.Drawing.Point(352, 23)
        Me.rrTimeOut.MaxLength = 0
        Me.rrTimeOut.Name = "rrTimeOut"
        Me.rrTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.rrTimeOut.TabIndex = 28
        Me.rrTimeOut.Text = "5000"
        Me.rrRecMode.AcceptsReturn = True
        Me.rrRecMode.BackColor = System.Drawing.SystemColors.Window
        Me.rrRecMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrRecMode.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrRecMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrRecMode.Location = New System.Drawing.Point(275, 23)
        Me.rrRecMode.MaxLength = 0
        Me.rrRecMode.Name = "rrRecMode"
        Me.rrRecMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrRecMode.Size = New System.Drawing.Size(67, 21)
        Me.rrRecMode.TabIndex = 27
        Me.rrRecMode.Text = "1"
        Me.rrDSRCheck.AcceptsReturn = True
        Me.rrDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rrDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrDSRCheck.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrDSRCheck.Location = New System.Drawing.Point(429, 23)
        Me.rrDSRCheck.MaxLength = 0
        Me.rrDSRCheck.Name = "rrDSRCheck"
        Me.rrDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rrDSRCheck.TabIndex = 26
        Me.rrDSRCheck.Text = "1"
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(18, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(193, 14)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "COM/STS         ERR/SEN        ResDATA"
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(198, 10)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(290, 14)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "PortNo                iRecMode         TimeOut             DSRCheck"
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame5)
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame4)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(632, 401)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Normal Func(2)"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.TxtrdResDataBin)
        Me.Frame5.Controls.Add(Me.rdPortNo)
        Me.Frame5.Controls.Add(Me.rdDataLen)
        Me.Frame5.Controls.Add(Me.rdResData)
        Me.Frame5.Controls.Add(Me.rdDSRCheck)
        Me.Frame5.Controls.Add(Me.ReceiveData)
        Me.Frame5.Controls.Add(Me.Label19)
        Me.Frame5.Controls.Add(Me.Label40)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(4, 218)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(625, 130)
        Me.Frame5.TabIndex = 44
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "crwReceiveData"
        Me.TxtrdResDataBin.BackColor = System.Drawing.Color.LightGray
        Me.TxtrdResDataBin.Location = New System.Drawing.Point(11, 91)
        Me.TxtrdResDataBin.Name = "TxtrdResDataBin"
        Me.TxtrdResDataBin.Size = New System.Drawing.Size(590, 21)
        Me.TxtrdResDataBin.TabIndex = 252
        Me.rdPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rdPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.rdPortNo.Location = New System.Drawing.Point(207, 32)
        Me.rdPortNo.Name = "rdPortNo"
        Me.rdPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdPortNo.Size = New System.Drawing.Size(68, 22)
        Me.rdPortNo.TabIndex = 251
        Me.rdResData.AcceptsReturn = True
        Me.rdResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rdResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdResData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdResData.Location = New System.Drawing.Point(207, 66)
        Me.rdResData.MaxLength = 0
        Me.rdResData.Name = "rdResData"
        Me.rdResData.ReadOnly = True
        Me.rdResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdResData.Size = New System.Drawing.Size(360, 21)
        Me.rdResData.TabIndex = 49
        Me.rdDSRCheck.AcceptsReturn = True
        Me.rdDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rdDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdDSRCheck.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdDSRCheck.Location = New System.Drawing.Point(284, 33)
        Me.rdDSRCheck.MaxLength = 0
        Me.rdDSRCheck.Name = "rdDSRCheck"
        Me.rdDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rdDSRCheck.TabIndex = 46
        Me.rdDSRCheck.Text = "1"
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(207, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(399, 14)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "ResData     　　                                                                                       ResDataLen"
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(207, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(138, 14)
        Me.Label40.TabIndex = 47
        Me.Label40.Text = "PortNo                DSRCheck"
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.TxtSdDataBin)
        Me.Frame4.Controls.Add(Me.ChksdDataBin)
        Me.Frame4.Controls.Add(Me.TxtTimeSendData)
        Me.Frame4.Controls.Add(Me._OpSendData_2)
        Me.Frame4.Controls.Add(Me._OpSendData_1)
        Me.Frame4.Controls.Add(Me._OpSendData_0)
        Me.Frame4.Controls.Add(Me.sdPortNo)
        Me.Frame4.Controls.Add(Me.SendDataQR)
        Me.Frame4.Controls.Add(Me.sdTimeOut)
        Me.Frame4.Controls.Add(Me.sdDSRCheck)
        Me.Frame4.Controls.Add(Me.sdData)
        Me.Frame4.Controls.Add(Me.sdDatalen)
        Me.Frame4.Controls.Add(Me.SendDataWR)
        Me.Frame4.Controls.Add(Me.Label35)
        Me.Frame4.Controls.Add(Me.Label29)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(2, 33)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(627, 179)
        Me.Frame4.TabIndex = 35
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "crwSendDataWR / crwSendDataQR"
        Me.TxtSdDataBin.Enabled = False
        Me.TxtSdDataBin.Location = New System.Drawing.Point(209, 114)
        Me.TxtSdDataBin.Name = "TxtSdDataBin"
        Me.TxtSdDataBin.Size = New System.Drawing.Size(388, 21)
        Me.TxtSdDataBin.TabIndex = 272
        Me.ChksdDataBin.AutoSize = True
        Me.ChksdDataBin.Location = New System.Drawing.Point(209, 94)
        Me.ChksdDataBin.Name = "ChksdDataBin"
        Me.ChksdDataBin.Size = New System.Drawing.Size(119, 19)
        Me.ChksdDataBin.TabIndex = 271
        Me.ChksdDataBin.Text = "Input Binary Data"
        Me.ChksdDataBin.UseVisualStyleBackColor = True
        Me.sdPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sdPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sdPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sdPortNo.Location = New System.Drawing.Point(209, 32)
        Me.sdPortNo.Name = "sdPortNo"
        Me.sdPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdPortNo.Size = New System.Drawing.Size(68, 22)
        Me.sdPortNo.TabIndex = 250
        Me.sdTimeOut.AcceptsReturn = True
        Me.sdTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sdTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdTimeOut.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdTimeOut.Location = New System.Drawing.Point(288, 33)
        Me.sdTimeOut.MaxLength = 0
        Me.sdTimeOut.Name = "sdTimeOut"
        Me.sdTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sdTimeOut.TabIndex = 40
        Me.sdTimeOut.Text = "5000"
        Me.sdDSRCheck.AcceptsReturn = True
        Me.sdDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sdDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdDSRCheck.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdDSRCheck.Location = New System.Drawing.Point(365, 33)
        Me.sdDSRCheck.MaxLength = 0
        Me.sdDSRCheck.Name = "sdDSRCheck"
        Me.sdDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sdDSRCheck.TabIndex = 39
        Me.sdDSRCheck.Text = "1"
        Me.sdData.AcceptsReturn = True
        Me.sdData.BackColor = System.Drawing.SystemColors.Window
        Me.sdData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdData.Location = New System.Drawing.Point(209, 66)
        Me.sdData.MaxLength = 0
        Me.sdData.Name = "sdData"
        Me.sdData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdData.Size = New System.Drawing.Size(349, 21)
        Me.sdData.TabIndex = 38
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(211, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(213, 14)
        Me.Label35.TabIndex = 42
        Me.Label35.Text = "PortNo               TimeOut             DSRCheck"
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(211, 53)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(384, 14)
        Me.Label29.TabIndex = 41
        Me.Label29.Text = "Data                                                                                                         DataLen"
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame20)
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame21)
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame22)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(632, 401)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "BCC Func(3)"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        Me.Frame20.BackColor = System.Drawing.SystemColors.Control
        Me.Frame20.Controls.Add(Me.sdrrPortNo)
        Me.Frame20.Controls.Add(Me.SendDataRR)
        Me.Frame20.Controls.Add(Me.sdrrResDataLen)
        Me.Frame20.Controls.Add(Me.sdrrResData)
        Me.Frame20.Controls.Add(Me.sdrrSendDataLen)
        Me.Frame20.Controls.Add(Me.sdrrSendData)
        Me.Frame20.Controls.Add(Me.sdrrDSRCheck)
        Me.Frame20.Controls.Add(Me.sdrrRetryCount)
        Me.Frame20.Controls.Add(Me.sdrrTimeOut)
        Me.Frame20.Controls.Add(Me.Label94)
        Me.Frame20.Controls.Add(Me.Label92)
        Me.Frame20.Controls.Add(Me.Label77)
        Me.Frame20.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame20.Location = New System.Drawing.Point(2, 8)
        Me.Frame20.Name = "Frame20"
        Me.Frame20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame20.Size = New System.Drawing.Size(627, 111)
        Me.Frame20.TabIndex = 192
        Me.Frame20.TabStop = False
        Me.Frame20.Text = "crwSendDataRR"
        Me.sdrrPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sdrrPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdrrPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sdrrPortNo.Location = New System.Drawing.Point(201, 20)
        Me.sdrrPortNo.Name = "sdrrPortNo"
        Me.sdrrPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrPortNo.Size = New System.Drawing.Size(63, 22)
        Me.sdrrPortNo.TabIndex = 246
        Me.sdrrResData.AcceptsReturn = True
        Me.sdrrResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sdrrResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrResData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrResData.Location = New System.Drawing.Point(12, 87)
        Me.sdrrResData.MaxLength = 0
        Me.sdrrResData.Name = "sdrrResData"
        Me.sdrrResData.ReadOnly = True
        Me.sdrrResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrResData.Size = New System.Drawing.Size(577, 21)
        Me.sdrrResData.TabIndex = 176
        Me.sdrrSendData.AcceptsReturn = True
        Me.sdrrSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrSendData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrSendData.Location = New System.Drawing.Point(202, 54)
        Me.sdrrSendData.MaxLength = 0
        Me.sdrrSendData.Name = "sdrrSendData"
        Me.sdrrSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrSendData.Size = New System.Drawing.Size(387, 21)
        Me.sdrrSendData.TabIndex = 174
        Me.sdrrDSRCheck.AcceptsReturn = True
        Me.sdrrDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrDSRCheck.Location = New System.Drawing.Point(429, 21)
        Me.sdrrDSRCheck.MaxLength = 1
        Me.sdrrDSRCheck.Name = "sdrrDSRCheck"
        Me.sdrrDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sdrrDSRCheck.TabIndex = 173
        Me.sdrrDSRCheck.Text = "1"
        Me.sdrrRetryCount.AcceptsReturn = True
        Me.sdrrRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrRetryCount.Location = New System.Drawing.Point(275, 21)
        Me.sdrrRetryCount.MaxLength = 0
        Me.sdrrRetryCount.Name = "sdrrRetryCount"
        Me.sdrrRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrRetryCount.Size = New System.Drawing.Size(67, 21)
        Me.sdrrRetryCount.TabIndex = 172
        Me.sdrrRetryCount.Text = "3"
        Me.sdrrTimeOut.AcceptsReturn = True
        Me.sdrrTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrTimeOut.Location = New System.Drawing.Point(352, 21)
        Me.sdrrTimeOut.MaxLength = 0
        Me.sdrrTimeOut.Name = "sdrrTimeOut"
        Me.sdrrTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sdrrTimeOut.TabIndex = 171
        Me.sdrrTimeOut.Text = "10000"
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.SystemColors.Control
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label94.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Location = New System.Drawing.Point(12, 74)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label94.Size = New System.Drawing.Size(611, 14)
        Me.Label94.TabIndex = 181
        Me.Label94.Text = "ResData                                                                                                                                                                        ResDataLen"
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.SystemColors.Control
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label92.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label92.Location = New System.Drawing.Point(202, 41)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(419, 14)
        Me.Label92.TabIndex = 180
        Me.Label92.Text = "SendData                                                                                                    SendDataLen"
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.SystemColors.Control
        Me.Label77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(199, 8)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label77.Size = New System.Drawing.Size(294, 14)
        Me.Label77.TabIndex = 179
        Me.Label77.Text = "PortNo               iRetryCount        lTimeOut            iDSRCheck"
        Me.Frame21.BackColor = System.Drawing.SystemColors.Control
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_4)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_3)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_2)
        Me.Frame21.Controls.Add(Me.sdbccPortNo)
        Me.Frame21.Controls.Add(Me.TxtTimeSendDataBCC)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_1)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_0)
        Me.Frame21.Controls.Add(Me.sdbccTimeOut)
        Me.Frame21.Controls.Add(Me.SendDataBCC)
        Me.Frame21.Controls.Add(Me.sdbccSendDataLen)
        Me.Frame21.Controls.Add(Me.sdbccSendData)
        Me.Frame21.Controls.Add(Me.sdbccDSRCheck)
        Me.Frame21.Controls.Add(Me.sdbccACKCount)
        Me.Frame21.Controls.Add(Me.sdbccRetryCount)
        Me.Frame21.Controls.Add(Me.Label99)
        Me.Frame21.Controls.Add(Me.Label76)
        Me.Frame21.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame21.Location = New System.Drawing.Point(2, 132)
        Me.Frame21.Name = "Frame21"
        Me.Frame21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame21.Size = New System.Drawing.Size(627, 125)
        Me.Frame21.TabIndex = 193
        Me.Frame21.TabStop = False
        Me.Frame21.Text = "crwSendDataBCC"
        Me.sdbccPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sdbccPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdbccPortNo.ForeColor = System.Drawing.SystemColors.WindowText
    End Sub
#End Region

End Class
End Namespace
