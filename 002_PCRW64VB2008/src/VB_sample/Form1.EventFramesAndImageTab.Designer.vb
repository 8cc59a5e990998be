Namespace VB_sample
Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Me.bccPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.bccPortNo.Location = New System.Drawing.Point(125, 61)
        Me.bccPortNo.Name = "bccPortNo"
        Me.bccPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccPortNo.Size = New System.Drawing.Size(58, 22)
        Me.bccPortNo.TabIndex = 257
        Me.bccEventGBox.BackColor = System.Drawing.SystemColors.Control
        Me.bccEventGBox.Controls.Add(Me.bccChk_7)
        Me.bccEventGBox.Controls.Add(Me.bccChk_6)
        Me.bccEventGBox.Controls.Add(Me.bccChk_5)
        Me.bccEventGBox.Controls.Add(Me.bccChk_4)
        Me.bccEventGBox.Controls.Add(Me.bccChk_3)
        Me.bccEventGBox.Controls.Add(Me.bccChk_2)
        Me.bccEventGBox.Controls.Add(Me.bccChk_1)
        Me.bccEventGBox.Controls.Add(Me.bccChk_0)
        Me.bccEventGBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccEventGBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccEventGBox.Location = New System.Drawing.Point(268, 8)
        Me.bccEventGBox.Name = "bccEventGBox"
        Me.bccEventGBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccEventGBox.Size = New System.Drawing.Size(333, 87)
        Me.bccEventGBox.TabIndex = 146
        Me.bccEventGBox.TabStop = False
        Me.bccEventGBox.Text = "Event"
        Me.bccCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bccCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccCancel.Location = New System.Drawing.Point(21, 80)
        Me.bccCancel.Name = "bccCancel"
        Me.bccCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccCancel.Size = New System.Drawing.Size(78, 19)
        Me.bccCancel.TabIndex = 130
        Me.bccCancel.TabStop = True
        Me.bccCancel.Text = "登録解除"
        Me.bccCancel.UseVisualStyleBackColor = False
        Me.bccEntry.BackColor = System.Drawing.SystemColors.Control
        Me.bccEntry.Checked = True
        Me.bccEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccEntry.Location = New System.Drawing.Point(22, 55)
        Me.bccEntry.Name = "bccEntry"
        Me.bccEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccEntry.Size = New System.Drawing.Size(78, 19)
        Me.bccEntry.TabIndex = 129
        Me.bccEntry.TabStop = True
        Me.bccEntry.Text = "関数登録"
        Me.bccEntry.UseVisualStyleBackColor = False
        Me.bccTimeOut.AcceptsReturn = True
        Me.bccTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.bccTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bccTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bccTimeOut.Location = New System.Drawing.Point(201, 71)
        Me.bccTimeOut.MaxLength = 0
        Me.bccTimeOut.Name = "bccTimeOut"
        Me.bccTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccTimeOut.Size = New System.Drawing.Size(57, 21)
        Me.bccTimeOut.TabIndex = 118
        Me.bccTimeOut.Text = "5000"
        Me.bccACKRes.AcceptsReturn = True
        Me.bccACKRes.BackColor = System.Drawing.SystemColors.Window
        Me.bccACKRes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bccACKRes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccACKRes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bccACKRes.Location = New System.Drawing.Point(201, 39)
        Me.bccACKRes.MaxLength = 0
        Me.bccACKRes.Name = "bccACKRes"
        Me.bccACKRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccACKRes.Size = New System.Drawing.Size(57, 21)
        Me.bccACKRes.TabIndex = 108
        Me.bccACKRes.Text = "1"
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(201, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(46, 14)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "TimeOut"
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(201, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(78, 14)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "ACKResponse"
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(126, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(39, 14)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "PortNo"
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.cepPortNo)
        Me.Frame14.Controls.Add(Me.FrmEVT_RXCHAR_Return)
        Me.Frame14.Controls.Add(Me.cepCheckAll)
        Me.Frame14.Controls.Add(Me.Frame19)
        Me.Frame14.Controls.Add(Me.cepCancel)
        Me.Frame14.Controls.Add(Me.cepEntry)
        Me.Frame14.Controls.Add(Me.SetCommEventProc)
        Me.Frame14.Controls.Add(Me.Label82)
        Me.Frame14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(15, 238)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame14.Size = New System.Drawing.Size(608, 157)
        Me.Frame14.TabIndex = 115
        Me.Frame14.TabStop = False
        Me.Frame14.Text = "crwSetCommEventProc"
        Me.cepPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.cepPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cepPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cepPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cepPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.cepPortNo.Location = New System.Drawing.Point(196, 24)
        Me.cepPortNo.Name = "cepPortNo"
        Me.cepPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cepPortNo.Size = New System.Drawing.Size(58, 22)
        Me.cepPortNo.TabIndex = 259
        Me.FrmEVT_RXCHAR_Return.BackColor = System.Drawing.SystemColors.Control
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_2)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_1)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_0)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_3)
        Me.FrmEVT_RXCHAR_Return.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmEVT_RXCHAR_Return.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrmEVT_RXCHAR_Return.Location = New System.Drawing.Point(6, 50)
        Me.FrmEVT_RXCHAR_Return.Name = "FrmEVT_RXCHAR_Return"
        Me.FrmEVT_RXCHAR_Return.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrmEVT_RXCHAR_Return.Size = New System.Drawing.Size(216, 107)
        Me.FrmEVT_RXCHAR_Return.TabIndex = 231
        Me.FrmEVT_RXCHAR_Return.TabStop = False
        Me.FrmEVT_RXCHAR_Return.Text = "EVT_CRW_RXCHAR受信時のCall関数"
        Me._OpEVT_RXCHAR_Return_0.BackColor = System.Drawing.SystemColors.Control
        Me._OpEVT_RXCHAR_Return_0.Checked = True
        Me._OpEVT_RXCHAR_Return_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpEVT_RXCHAR_Return_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpEVT_RXCHAR_Return_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_0, CType(0, Short))
        Me._OpEVT_RXCHAR_Return_0.Location = New System.Drawing.Point(18, 19)
        Me._OpEVT_RXCHAR_Return_0.Name = "_OpEVT_RXCHAR_Return_0"
        Me._OpEVT_RXCHAR_Return_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpEVT_RXCHAR_Return_0.Size = New System.Drawing.Size(45, 16)
        Me._OpEVT_RXCHAR_Return_0.TabIndex = 232
        Me._OpEVT_RXCHAR_Return_0.TabStop = True
        Me._OpEVT_RXCHAR_Return_0.Text = "Non"
        Me._OpEVT_RXCHAR_Return_0.UseVisualStyleBackColor = False
        Me.Frame19.BackColor = System.Drawing.SystemColors.Control
        Me.Frame19.Controls.Add(Me._cepCheck_8)
        Me.Frame19.Controls.Add(Me._cepCheck_7)
        Me.Frame19.Controls.Add(Me._cepCheck_0)
        Me.Frame19.Controls.Add(Me._cepCheck_1)
        Me.Frame19.Controls.Add(Me._cepCheck_2)
        Me.Frame19.Controls.Add(Me._cepCheck_3)
        Me.Frame19.Controls.Add(Me._cepCheck_4)
        Me.Frame19.Controls.Add(Me._cepCheck_5)
        Me.Frame19.Controls.Add(Me._cepCheck_6)
        Me.Frame19.Controls.Add(Me._cepCheck_9)
        Me.Frame19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame19.Location = New System.Drawing.Point(268, 10)
        Me.Frame19.Name = "Frame19"
        Me.Frame19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame19.Size = New System.Drawing.Size(333, 109)
        Me.Frame19.TabIndex = 158
        Me.Frame19.TabStop = False
        Me.Frame19.Text = "Event"
        Me.cepCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cepCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cepCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cepCancel.Location = New System.Drawing.Point(357, 127)
        Me.cepCancel.Name = "cepCancel"
        Me.cepCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cepCancel.Size = New System.Drawing.Size(78, 21)
        Me.cepCancel.TabIndex = 134
        Me.cepCancel.TabStop = True
        Me.cepCancel.Text = "登録解除"
        Me.cepCancel.UseVisualStyleBackColor = False
        Me.cepEntry.BackColor = System.Drawing.SystemColors.Control
        Me.cepEntry.Checked = True
        Me.cepEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cepEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cepEntry.Location = New System.Drawing.Point(276, 127)
        Me.cepEntry.Name = "cepEntry"
        Me.cepEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cepEntry.Size = New System.Drawing.Size(78, 21)
        Me.cepEntry.TabIndex = 133
        Me.cepEntry.TabStop = True
        Me.cepEntry.Text = "関数登録"
        Me.cepEntry.UseVisualStyleBackColor = False
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.SystemColors.Control
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(198, 12)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(39, 14)
        Me.Label82.TabIndex = 117
        Me.Label82.Text = "PortNo"
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.repPortNo)
        Me.Frame12.Controls.Add(Me.repCheckAll)
        Me.Frame12.Controls.Add(Me.Frame18)
        Me.Frame12.Controls.Add(Me.repCancel)
        Me.Frame12.Controls.Add(Me.repEntry)
        Me.Frame12.Controls.Add(Me.repTimeOut)
        Me.Frame12.Controls.Add(Me.SetResponseEventProc)
        Me.Frame12.Controls.Add(Me.repRecMode)
        Me.Frame12.Controls.Add(Me.Label83)
        Me.Frame12.Controls.Add(Me.Label74)
        Me.Frame12.Controls.Add(Me.Label72)
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(15, 7)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(608, 115)
        Me.Frame12.TabIndex = 105
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "crwSetResponseEventProc"
        Me.repPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.repPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.repPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.repPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.repPortNo.Location = New System.Drawing.Point(198, 20)
        Me.repPortNo.Name = "repPortNo"
        Me.repPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repPortNo.Size = New System.Drawing.Size(58, 22)
        Me.repPortNo.TabIndex = 257
        Me.Frame18.BackColor = System.Drawing.SystemColors.Control
        Me.Frame18.Controls.Add(Me._repCheck_9)
        Me.Frame18.Controls.Add(Me._repCheck_8)
        Me.Frame18.Controls.Add(Me._repCheck_7)
        Me.Frame18.Controls.Add(Me._repCheck_6)
        Me.Frame18.Controls.Add(Me._repCheck_5)
        Me.Frame18.Controls.Add(Me._repCheck_4)
        Me.Frame18.Controls.Add(Me._repCheck_3)
        Me.Frame18.Controls.Add(Me._repCheck_2)
        Me.Frame18.Controls.Add(Me._repCheck_1)
        Me.Frame18.Controls.Add(Me._repCheck_0)
        Me.Frame18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame18.Location = New System.Drawing.Point(268, 8)
        Me.Frame18.Name = "Frame18"
        Me.Frame18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame18.Size = New System.Drawing.Size(333, 101)
        Me.Frame18.TabIndex = 146
        Me.Frame18.TabStop = False
        Me.Frame18.Text = "Event"
        Me.repCancel.BackColor = System.Drawing.SystemColors.Control
        Me.repCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.repCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCancel.Location = New System.Drawing.Point(99, 55)
        Me.repCancel.Name = "repCancel"
        Me.repCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repCancel.Size = New System.Drawing.Size(78, 19)
        Me.repCancel.TabIndex = 130
        Me.repCancel.TabStop = True
        Me.repCancel.Text = "登録解除"
        Me.repCancel.UseVisualStyleBackColor = False
        Me.repEntry.BackColor = System.Drawing.SystemColors.Control
        Me.repEntry.Checked = True
        Me.repEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.repEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repEntry.Location = New System.Drawing.Point(22, 55)
        Me.repEntry.Name = "repEntry"
        Me.repEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repEntry.Size = New System.Drawing.Size(78, 19)
        Me.repEntry.TabIndex = 129
        Me.repEntry.TabStop = True
        Me.repEntry.Text = "関数登録"
        Me.repEntry.UseVisualStyleBackColor = False
        Me.repTimeOut.AcceptsReturn = True
        Me.repTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.repTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.repTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.repTimeOut.Location = New System.Drawing.Point(198, 87)
        Me.repTimeOut.MaxLength = 0
        Me.repTimeOut.Name = "repTimeOut"
        Me.repTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repTimeOut.Size = New System.Drawing.Size(57, 21)
        Me.repTimeOut.TabIndex = 118
        Me.repTimeOut.Text = "5000"
        Me.repRecMode.AcceptsReturn = True
        Me.repRecMode.BackColor = System.Drawing.SystemColors.Window
        Me.repRecMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.repRecMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repRecMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.repRecMode.Location = New System.Drawing.Point(198, 55)
        Me.repRecMode.MaxLength = 0
        Me.repRecMode.Name = "repRecMode"
        Me.repRecMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repRecMode.Size = New System.Drawing.Size(57, 21)
        Me.repRecMode.TabIndex = 108
        Me.repRecMode.Text = "1"
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.SystemColors.Control
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label83.Location = New System.Drawing.Point(198, 74)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(46, 14)
        Me.Label83.TabIndex = 119
        Me.Label83.Text = "TimeOut"
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.SystemColors.Control
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(198, 42)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(52, 14)
        Me.Label74.TabIndex = 107
        Me.Label74.Text = "RecMode"
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.SystemColors.Control
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(198, 8)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(39, 14)
        Me.Label72.TabIndex = 106
        Me.Label72.Text = "PortNo"
        Me._SSTab1_TabPage5.Controls.Add(Me._Frame_23)
        Me._SSTab1_TabPage5.Controls.Add(Me._Frame_22)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(632, 401)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "Image Trance"
        Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
        Me._Frame_23.BackColor = System.Drawing.SystemColors.Control
        Me._Frame_23.Controls.Add(Me.pidsStartY)
        Me._Frame_23.Controls.Add(Me.pidsStartX)
        Me._Frame_23.Controls.Add(Me.pidsComBufferSize)
        Me._Frame_23.Controls.Add(Me.pidsTimeOut)
        Me._Frame_23.Controls.Add(Me.pidsHeith)
        Me._Frame_23.Controls.Add(Me.pidsWidth)
        Me._Frame_23.Controls.Add(Me.pidsCTSCheck)
        Me._Frame_23.Controls.Add(Me.pidsRetryCount)
        Me._Frame_23.Controls.Add(Me.pidsDSRCheck)
        Me._Frame_23.Controls.Add(Me.pidsCOMSTS)
        Me._Frame_23.Controls.Add(Me.pidsERRSEN)
        Me._Frame_23.Controls.Add(Me.pidsstrPathFileName)
        Me._Frame_23.Controls.Add(Me.PIDataSend)
        Me._Frame_23.Controls.Add(Me.pidsPortNo)
        Me._Frame_23.Controls.Add(Me._Label_50)
        Me._Frame_23.Controls.Add(Me._Label_49)
        Me._Frame_23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame_23.Location = New System.Drawing.Point(5, 39)
        Me._Frame_23.Name = "_Frame_23"
        Me._Frame_23.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_23.Size = New System.Drawing.Size(621, 141)
        Me._Frame_23.TabIndex = 334
        Me._Frame_23.TabStop = False
        Me._Frame_23.Text = "crwPIDataSend"
        Me.pidsStartY.AcceptsReturn = True
        Me.pidsStartY.BackColor = System.Drawing.SystemColors.Window
        Me.pidsStartY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsStartY.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsStartY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsStartY.Location = New System.Drawing.Point(416, 24)
        Me.pidsStartY.MaxLength = 0
        Me.pidsStartY.Name = "pidsStartY"
        Me.pidsStartY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsStartY.Size = New System.Drawing.Size(39, 21)
        Me.pidsStartY.TabIndex = 350
        Me.pidsStartY.Text = "0"
        Me.pidsStartX.AcceptsReturn = True
        Me.pidsStartX.BackColor = System.Drawing.SystemColors.Window
        Me.pidsStartX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsStartX.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsStartX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsStartX.Location = New System.Drawing.Point(371, 24)
        Me.pidsStartX.MaxLength = 0
        Me.pidsStartX.Name = "pidsStartX"
        Me.pidsStartX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsStartX.Size = New System.Drawing.Size(39, 21)
        Me.pidsStartX.TabIndex = 349
        Me.pidsStartX.Text = "0"
        Me.pidsComBufferSize.AcceptsReturn = True
        Me.pidsComBufferSize.BackColor = System.Drawing.SystemColors.Window
        Me.pidsComBufferSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsComBufferSize.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsComBufferSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsComBufferSize.Location = New System.Drawing.Point(528, 25)
        Me.pidsComBufferSize.MaxLength = 0
        Me.pidsComBufferSize.Name = "pidsComBufferSize"
        Me.pidsComBufferSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsComBufferSize.Size = New System.Drawing.Size(55, 21)
        Me.pidsComBufferSize.TabIndex = 332
        Me.pidsComBufferSize.Text = "1024"
        Me.pidsTimeOut.AcceptsReturn = True
        Me.pidsTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.pidsTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsTimeOut.Location = New System.Drawing.Point(464, 25)
        Me.pidsTimeOut.MaxLength = 0
        Me.pidsTimeOut.Name = "pidsTimeOut"
        Me.pidsTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsTimeOut.Size = New System.Drawing.Size(55, 21)
        Me.pidsTimeOut.TabIndex = 331
        Me.pidsTimeOut.Text = "5000"
        Me.pidsHeith.AcceptsReturn = True
        Me.pidsHeith.BackColor = System.Drawing.SystemColors.Window
        Me.pidsHeith.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsHeith.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsHeith.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsHeith.Location = New System.Drawing.Point(328, 24)
        Me.pidsHeith.MaxLength = 0
        Me.pidsHeith.Name = "pidsHeith"
        Me.pidsHeith.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsHeith.Size = New System.Drawing.Size(39, 21)
        Me.pidsHeith.TabIndex = 330
        Me.pidsHeith.Text = "459"
        Me.pidsWidth.AcceptsReturn = True
        Me.pidsWidth.BackColor = System.Drawing.SystemColors.Window
        Me.pidsWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsWidth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsWidth.Location = New System.Drawing.Point(284, 25)
        Me.pidsWidth.MaxLength = 0
        Me.pidsWidth.Name = "pidsWidth"
        Me.pidsWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsWidth.Size = New System.Drawing.Size(39, 21)
        Me.pidsWidth.TabIndex = 329
        Me.pidsWidth.Text = "319"
        Me.pidsCTSCheck.AcceptsReturn = True
        Me.pidsCTSCheck.BackColor = System.Drawing.SystemColors.Window
        Me.pidsCTSCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsCTSCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsCTSCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsCTSCheck.Location = New System.Drawing.Point(259, 25)
        Me.pidsCTSCheck.MaxLength = 0
        Me.pidsCTSCheck.Name = "pidsCTSCheck"
        Me.pidsCTSCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsCTSCheck.Size = New System.Drawing.Size(23, 21)
        Me.pidsCTSCheck.TabIndex = 326
        Me.pidsCTSCheck.Text = "1"
        Me.pidsRetryCount.AcceptsReturn = True
        Me.pidsRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.pidsRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsRetryCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsRetryCount.Location = New System.Drawing.Point(197, 25)
        Me.pidsRetryCount.MaxLength = 0
        Me.pidsRetryCount.Name = "pidsRetryCount"
        Me.pidsRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsRetryCount.Size = New System.Drawing.Size(29, 21)
        Me.pidsRetryCount.TabIndex = 325
        Me.pidsRetryCount.Text = "3"
        Me.pidsDSRCheck.AcceptsReturn = True
        Me.pidsDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.pidsDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsDSRCheck.Location = New System.Drawing.Point(232, 25)
        Me.pidsDSRCheck.MaxLength = 0
        Me.pidsDSRCheck.Name = "pidsDSRCheck"
        Me.pidsDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsDSRCheck.Size = New System.Drawing.Size(23, 21)
        Me.pidsDSRCheck.TabIndex = 324
        Me.pidsDSRCheck.Text = "1"
        Me.pidsCOMSTS.AcceptsReturn = True
        Me.pidsCOMSTS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pidsCOMSTS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsCOMSTS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsCOMSTS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsCOMSTS.Location = New System.Drawing.Point(18, 66)
        Me.pidsCOMSTS.MaxLength = 0
        Me.pidsCOMSTS.Name = "pidsCOMSTS"
        Me.pidsCOMSTS.ReadOnly = True
        Me.pidsCOMSTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsCOMSTS.Size = New System.Drawing.Size(67, 21)
        Me.pidsCOMSTS.TabIndex = 323
        Me.pidsERRSEN.AcceptsReturn = True
        Me.pidsERRSEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pidsERRSEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsERRSEN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsERRSEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsERRSEN.Location = New System.Drawing.Point(87, 66)
        Me.pidsERRSEN.MaxLength = 0
        Me.pidsERRSEN.Name = "pidsERRSEN"
        Me.pidsERRSEN.ReadOnly = True
        Me.pidsERRSEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsERRSEN.Size = New System.Drawing.Size(67, 21)
        Me.pidsERRSEN.TabIndex = 322
        Me.pidsstrPathFileName.AcceptsReturn = True
        Me.pidsstrPathFileName.BackColor = System.Drawing.Color.White
        Me.pidsstrPathFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pidsstrPathFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pidsstrPathFileName.Location = New System.Drawing.Point(156, 66)
        Me.pidsstrPathFileName.MaxLength = 0
        Me.pidsstrPathFileName.Name = "pidsstrPathFileName"
        Me.pidsstrPathFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsstrPathFileName.Size = New System.Drawing.Size(452, 21)
        Me.pidsstrPathFileName.TabIndex = 321
        Me.pidsstrPathFileName.Text = "KP41U_320x460.bmp"
        Me.pidsPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.pidsPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pidsPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pidsPortNo.ForeColor = System.Drawing.SystemColors.WindowText
    End Sub
#End Region
End Class
End Namespace
