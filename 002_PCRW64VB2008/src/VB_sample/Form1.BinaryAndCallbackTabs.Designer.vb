Namespace VB_sample
Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Me.sdbccPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sdbccPortNo.Location = New System.Drawing.Point(201, 20)
        Me.sdbccPortNo.Name = "sdbccPortNo"
        Me.sdbccPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccPortNo.Size = New System.Drawing.Size(65, 22)
        Me.sdbccPortNo.TabIndex = 260
        '
        'sdbccTimeOut
        '
        Me.sdbccTimeOut.AcceptsReturn = True
        Me.sdbccTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccTimeOut.Location = New System.Drawing.Point(420, 21)
        Me.sdbccTimeOut.MaxLength = 0
        Me.sdbccTimeOut.Name = "sdbccTimeOut"
        Me.sdbccTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sdbccTimeOut.TabIndex = 200
        Me.sdbccTimeOut.Text = "5000"
        '
        'sdbccSendDataLen
        '
        Me.sdbccSendDataLen.AcceptsReturn = True
        Me.sdbccSendDataLen.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccSendDataLen.Location = New System.Drawing.Point(587, 58)
        Me.sdbccSendDataLen.MaxLength = 0
        Me.sdbccSendDataLen.Name = "sdbccSendDataLen"
        Me.sdbccSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccSendDataLen.Size = New System.Drawing.Size(34, 21)
        Me.sdbccSendDataLen.TabIndex = 187
        Me.sdbccSendDataLen.Text = "0"
        '
        'sdbccSendData
        '
        Me.sdbccSendData.AcceptsReturn = True
        Me.sdbccSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccSendData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccSendData.Location = New System.Drawing.Point(202, 58)
        Me.sdbccSendData.MaxLength = 0
        Me.sdbccSendData.Name = "sdbccSendData"
        Me.sdbccSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccSendData.Size = New System.Drawing.Size(383, 21)
        Me.sdbccSendData.TabIndex = 186
        '
        'sdbccDSRCheck
        '
        Me.sdbccDSRCheck.AcceptsReturn = True
        Me.sdbccDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccDSRCheck.Location = New System.Drawing.Point(489, 21)
        Me.sdbccDSRCheck.MaxLength = 1
        Me.sdbccDSRCheck.Name = "sdbccDSRCheck"
        Me.sdbccDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sdbccDSRCheck.TabIndex = 185
        Me.sdbccDSRCheck.Text = "1"
        '
        'sdbccACKCount
        '
        Me.sdbccACKCount.AcceptsReturn = True
        Me.sdbccACKCount.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccACKCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccACKCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccACKCount.Location = New System.Drawing.Point(275, 21)
        Me.sdbccACKCount.MaxLength = 1
        Me.sdbccACKCount.Name = "sdbccACKCount"
        Me.sdbccACKCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccACKCount.Size = New System.Drawing.Size(67, 21)
        Me.sdbccACKCount.TabIndex = 184
        Me.sdbccACKCount.Text = "1"
        '
        'sdbccRetryCount
        '
        Me.sdbccRetryCount.AcceptsReturn = True
        Me.sdbccRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccRetryCount.Location = New System.Drawing.Point(352, 21)
        Me.sdbccRetryCount.MaxLength = 0
        Me.sdbccRetryCount.Name = "sdbccRetryCount"
        Me.sdbccRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccRetryCount.Size = New System.Drawing.Size(67, 21)
        Me.sdbccRetryCount.TabIndex = 183
        Me.sdbccRetryCount.Text = "3"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.SystemColors.Control
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label99.Location = New System.Drawing.Point(203, 45)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(413, 14)
        Me.Label99.TabIndex = 190
        Me.Label99.Text = "SendData                                                                                                  SendDataLen"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.SystemColors.Control
        Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Location = New System.Drawing.Point(198, 8)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label76.Size = New System.Drawing.Size(354, 14)
        Me.Label76.TabIndex = 189
        Me.Label76.Text = "PortNo                iACKCheck       iRetryCount     lTimeOut         iDSRCheck"
        '
        'Frame22
        '
        Me.Frame22.BackColor = System.Drawing.SystemColors.Control
        Me.Frame22.Controls.Add(Me.rdbccPortNo)
        Me.Frame22.Controls.Add(Me.rdbccACKResponse)
        Me.Frame22.Controls.Add(Me.ReceiveDataBCC)
        Me.Frame22.Controls.Add(Me.rdbccResDataLen)
        Me.Frame22.Controls.Add(Me.rdbccResData)
        Me.Frame22.Controls.Add(Me.rdbccDSRCheck)
        Me.Frame22.Controls.Add(Me.rdbccTimeOut)
        Me.Frame22.Controls.Add(Me.Label25)
        Me.Frame22.Controls.Add(Me.Label8)
        Me.Frame22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame22.Location = New System.Drawing.Point(3, 263)
        Me.Frame22.Name = "Frame22"
        Me.Frame22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame22.Size = New System.Drawing.Size(627, 107)
        Me.Frame22.TabIndex = 194
        Me.Frame22.TabStop = False
        Me.Frame22.Text = "crwReceiveDataBCC"
        '
        'rdbccPortNo
        '
        Me.rdbccPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rdbccPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdbccPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbccPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdbccPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.rdbccPortNo.Location = New System.Drawing.Point(201, 20)
        Me.rdbccPortNo.Name = "rdbccPortNo"
        Me.rdbccPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdbccPortNo.Size = New System.Drawing.Size(65, 22)
        Me.rdbccPortNo.TabIndex = 261
        '
        'rdbccACKResponse
        '
        Me.rdbccACKResponse.AcceptsReturn = True
        Me.rdbccACKResponse.BackColor = System.Drawing.SystemColors.Window
        Me.rdbccACKResponse.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdbccACKResponse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdbccACKResponse.Location = New System.Drawing.Point(276, 22)
        Me.rdbccACKResponse.MaxLength = 1
        Me.rdbccACKResponse.Name = "rdbccACKResponse"
        Me.rdbccACKResponse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdbccACKResponse.Size = New System.Drawing.Size(67, 21)
        Me.rdbccACKResponse.TabIndex = 199
        Me.rdbccACKResponse.Text = "1"
        '
        'rdbccResData
        '
        Me.rdbccResData.AcceptsReturn = True
        Me.rdbccResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rdbccResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdbccResData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdbccResData.Location = New System.Drawing.Point(10, 75)
        Me.rdbccResData.MaxLength = 0
        Me.rdbccResData.Name = "rdbccResData"
        Me.rdbccResData.ReadOnly = True
        Me.rdbccResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdbccResData.Size = New System.Drawing.Size(578, 21)
        Me.rdbccResData.TabIndex = 194
        '
        'rdbccDSRCheck
        '
        Me.rdbccDSRCheck.AcceptsReturn = True
        Me.rdbccDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rdbccDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdbccDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdbccDSRCheck.Location = New System.Drawing.Point(450, 21)
        Me.rdbccDSRCheck.MaxLength = 0
        Me.rdbccDSRCheck.Name = "rdbccDSRCheck"
        Me.rdbccDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdbccDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rdbccDSRCheck.TabIndex = 193
        Me.rdbccDSRCheck.Text = "1"
        '
        'rdbccTimeOut
        '
        Me.rdbccTimeOut.AcceptsReturn = True
        Me.rdbccTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.rdbccTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdbccTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdbccTimeOut.Location = New System.Drawing.Point(373, 21)
        Me.rdbccTimeOut.MaxLength = 0
        Me.rdbccTimeOut.Name = "rdbccTimeOut"
        Me.rdbccTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdbccTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.rdbccTimeOut.TabIndex = 192
        Me.rdbccTimeOut.Text = "5000"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(14, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(608, 14)
        Me.Label25.TabIndex = 198
        Me.Label25.Text = "ResData                                                                                                                                                                       ResDataLen"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(198, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(314, 14)
        Me.Label8.TabIndex = 197
        Me.Label8.Text = "PortNo               iACKResponse         lTimeOut            iDSRCheck"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.Frame11)
        Me._SSTab1_TabPage3.Controls.Add(Me.Frame10)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(632, 401)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Binary Func"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.rbdPortNo)
        Me.Frame11.Controls.Add(Me.rbdTimeOut)
        Me.Frame11.Controls.Add(Me.rbdDSRCheck)
        Me.Frame11.Controls.Add(Me.rbdResData)
        Me.Frame11.Controls.Add(Me.rbdResDataLen)
        Me.Frame11.Controls.Add(Me.rbdDataLenRes)
        Me.Frame11.Controls.Add(Me.ReceiveBinaryData)
        Me.Frame11.Controls.Add(Me.Label75)
        Me.Frame11.Controls.Add(Me.Label70)
        Me.Frame11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(4, 154)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(625, 102)
        Me.Frame11.TabIndex = 96
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "crwReceiveBinaryData"
        '
        'rbdPortNo
        '
        Me.rbdPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rbdPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbdPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.rbdPortNo.Location = New System.Drawing.Point(205, 37)
        Me.rbdPortNo.Name = "rbdPortNo"
        Me.rbdPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdPortNo.Size = New System.Drawing.Size(68, 22)
        Me.rbdPortNo.TabIndex = 256
        '
        'rbdTimeOut
        '
        Me.rbdTimeOut.AcceptsReturn = True
        Me.rbdTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.rbdTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdTimeOut.Location = New System.Drawing.Point(282, 38)
        Me.rbdTimeOut.MaxLength = 0
        Me.rbdTimeOut.Name = "rbdTimeOut"
        Me.rbdTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.rbdTimeOut.TabIndex = 102
        Me.rbdTimeOut.Text = "5000"
        '
        'rbdDSRCheck
        '
        Me.rbdDSRCheck.AcceptsReturn = True
        Me.rbdDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rbdDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdDSRCheck.Location = New System.Drawing.Point(359, 38)
        Me.rbdDSRCheck.MaxLength = 0
        Me.rbdDSRCheck.Name = "rbdDSRCheck"
        Me.rbdDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rbdDSRCheck.TabIndex = 101
        Me.rbdDSRCheck.Text = "1"
        '
        'rbdResData
        '
        Me.rbdResData.AcceptsReturn = True
        Me.rbdResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbdResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdResData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdResData.Location = New System.Drawing.Point(204, 75)
        Me.rbdResData.MaxLength = 0
        Me.rbdResData.Name = "rbdResData"
        Me.rbdResData.ReadOnly = True
        Me.rbdResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdResData.Size = New System.Drawing.Size(349, 21)
        Me.rbdResData.TabIndex = 100
        '
        'rbdDataLenRes
        '
        Me.rbdDataLenRes.AcceptsReturn = True
        Me.rbdDataLenRes.BackColor = System.Drawing.SystemColors.Window
        Me.rbdDataLenRes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdDataLenRes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdDataLenRes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdDataLenRes.Location = New System.Drawing.Point(556, 36)
        Me.rbdDataLenRes.MaxLength = 0
        Me.rbdDataLenRes.Name = "rbdDataLenRes"
        Me.rbdDataLenRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdDataLenRes.Size = New System.Drawing.Size(34, 21)
        Me.rbdDataLenRes.TabIndex = 98
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.SystemColors.Control
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(205, 24)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(383, 14)
        Me.Label75.TabIndex = 104
        Me.Label75.Text = "PortNo               TimeOut             DSRCheck                                     DataLenRes"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.SystemColors.Control
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(204, 60)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(386, 14)
        Me.Label70.TabIndex = 103
        Me.Label70.Text = "ResData                                                                                             ResDataLen"
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me._OpSendBinaryDataQR_2)
        Me.Frame10.Controls.Add(Me.TxtTimeSendBinaryDataQR)
        Me.Frame10.Controls.Add(Me._OpSendBinaryDataQR_1)
        Me.Frame10.Controls.Add(Me._OpSendBinaryDataQR_0)
        Me.Frame10.Controls.Add(Me.sbdqPortNo)
        Me.Frame10.Controls.Add(Me.SendBinaryDataQR)
        Me.Frame10.Controls.Add(Me.sbdqSendDataLen)
        Me.Frame10.Controls.Add(Me.sbdqSendData)
        Me.Frame10.Controls.Add(Me.sbdqDSRCheck)
        Me.Frame10.Controls.Add(Me.sbdqCTSCheck)
        Me.Frame10.Controls.Add(Me.sbdqTimeOut)
        Me.Frame10.Controls.Add(Me.Label68)
        Me.Frame10.Controls.Add(Me.Label60)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(4, 33)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(625, 100)
        Me.Frame10.TabIndex = 87
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "crwSendBinaryDataQR"
        '
        '_OpSendBinaryDataQR_1
        '
        Me._OpSendBinaryDataQR_1.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendBinaryDataQR_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryDataQR_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryDataQR_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendBinaryDataQR.SetIndex(Me._OpSendBinaryDataQR_1, CType(1, Short))
        Me._OpSendBinaryDataQR_1.Location = New System.Drawing.Point(54, 53)
        Me._OpSendBinaryDataQR_1.Name = "_OpSendBinaryDataQR_1"
        Me._OpSendBinaryDataQR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryDataQR_1.Size = New System.Drawing.Size(145, 24)
        Me._OpSendBinaryDataQR_1.TabIndex = 276
        Me._OpSendBinaryDataQR_1.TabStop = True
        Me._OpSendBinaryDataQR_1.Text = "crwReceiveBinaryData"
        Me._OpSendBinaryDataQR_1.UseVisualStyleBackColor = False
        '
        '_OpSendBinaryDataQR_0
        '
        Me._OpSendBinaryDataQR_0.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendBinaryDataQR_0.Checked = True
        Me._OpSendBinaryDataQR_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryDataQR_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryDataQR_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendBinaryDataQR.SetIndex(Me._OpSendBinaryDataQR_0, CType(0, Short))
        Me._OpSendBinaryDataQR_0.Location = New System.Drawing.Point(14, 52)
        Me._OpSendBinaryDataQR_0.Name = "_OpSendBinaryDataQR_0"
        Me._OpSendBinaryDataQR_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryDataQR_0.Size = New System.Drawing.Size(43, 15)
        Me._OpSendBinaryDataQR_0.TabIndex = 275
        Me._OpSendBinaryDataQR_0.TabStop = True
        Me._OpSendBinaryDataQR_0.Text = "Non"
        Me._OpSendBinaryDataQR_0.UseVisualStyleBackColor = False
        '
        'sbdqPortNo
        '
        Me.sbdqPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sbdqPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sbdqPortNo.Location = New System.Drawing.Point(204, 33)
        Me.sbdqPortNo.Name = "sbdqPortNo"
        Me.sbdqPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqPortNo.Size = New System.Drawing.Size(68, 22)
        Me.sbdqPortNo.TabIndex = 255
        '
        'sbdqSendData
        '
        Me.sbdqSendData.AcceptsReturn = True
        Me.sbdqSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqSendData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqSendData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqSendData.Location = New System.Drawing.Point(204, 67)
        Me.sbdqSendData.MaxLength = 0
        Me.sbdqSendData.Name = "sbdqSendData"
        Me.sbdqSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqSendData.Size = New System.Drawing.Size(347, 20)
        Me.sbdqSendData.TabIndex = 91
        Me.sbdqSendData.Text = "0405"
        '
        'sbdqDSRCheck
        '
        Me.sbdqDSRCheck.AcceptsReturn = True
        Me.sbdqDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqDSRCheck.Location = New System.Drawing.Point(358, 34)
        Me.sbdqDSRCheck.MaxLength = 0
        Me.sbdqDSRCheck.Name = "sbdqDSRCheck"
        Me.sbdqDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbdqDSRCheck.TabIndex = 90
        Me.sbdqDSRCheck.Text = "1"
        '
        'sbdqCTSCheck
        '
        Me.sbdqCTSCheck.AcceptsReturn = True
        Me.sbdqCTSCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqCTSCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqCTSCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqCTSCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqCTSCheck.Location = New System.Drawing.Point(435, 34)
        Me.sbdqCTSCheck.MaxLength = 0
        Me.sbdqCTSCheck.Name = "sbdqCTSCheck"
        Me.sbdqCTSCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqCTSCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbdqCTSCheck.TabIndex = 89
        Me.sbdqCTSCheck.Text = "1"
        '
        'sbdqTimeOut
        '
        Me.sbdqTimeOut.AcceptsReturn = True
        Me.sbdqTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqTimeOut.Location = New System.Drawing.Point(281, 34)
        Me.sbdqTimeOut.MaxLength = 0
        Me.sbdqTimeOut.Name = "sbdqTimeOut"
        Me.sbdqTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sbdqTimeOut.TabIndex = 88
        Me.sbdqTimeOut.Text = "5000"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.SystemColors.Control
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(204, 53)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(383, 14)
        Me.Label68.TabIndex = 95
        Me.Label68.Text = "SendData                                                                                        SendDataLen"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(206, 21)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(290, 14)
        Me.Label60.TabIndex = 94
        Me.Label60.Text = "PortNo              TimeOut              DSRCheck         CTSCheck"
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.Controls.Add(Me.GroupBox1)
        Me._SSTab1_TabPage4.Controls.Add(Me.Frame14)
        Me._SSTab1_TabPage4.Controls.Add(Me.Frame12)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(632, 401)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Callback Func"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.bccPortNo)
        Me.GroupBox1.Controls.Add(Me.bccChkAll)
        Me.GroupBox1.Controls.Add(Me.bccEventGBox)
        Me.GroupBox1.Controls.Add(Me.bccCancel)
        Me.GroupBox1.Controls.Add(Me.bccEntry)
        Me.GroupBox1.Controls.Add(Me.bccTimeOut)
        Me.GroupBox1.Controls.Add(Me.SetReceiveDataBCCEventProc)
        Me.GroupBox1.Controls.Add(Me.bccACKRes)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(16, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(608, 107)
        Me.GroupBox1.TabIndex = 117
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "crwSetReceiveDataBCCEventProc"
        '
        'bccPortNo
        '
        Me.bccPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.bccPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccPortNo.ForeColor = System.Drawing.SystemColors.WindowText
    End Sub
#End Region
End Class
End Namespace
