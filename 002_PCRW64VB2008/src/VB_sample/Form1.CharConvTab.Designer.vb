Namespace VB_sample
Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Me.pidsPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.pidsPortNo.Location = New System.Drawing.Point(128, 24)
        Me.pidsPortNo.Name = "pidsPortNo"
        Me.pidsPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pidsPortNo.Size = New System.Drawing.Size(68, 22)
        Me.pidsPortNo.TabIndex = 319
        Me._Label_50.AutoSize = True
        Me._Label_50.BackColor = System.Drawing.SystemColors.Control
        Me._Label_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_50.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_50.Location = New System.Drawing.Point(128, 12)
        Me._Label_50.Name = "_Label_50"
        Me._Label_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_50.Size = New System.Drawing.Size(473, 14)
        Me._Label_50.TabIndex = 328
        Me._Label_50.Text = "PortNo        tryCount   DSR/iCTS    iWidth       iHeth   StartX  " & _
        "  StartY    lTimeOut      iComBufferSize"
        '
        '_Label_49
        '
        Me._Label_49.AutoSize = True
        Me._Label_49.BackColor = System.Drawing.SystemColors.Control
        Me._Label_49.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_49.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_49.Location = New System.Drawing.Point(18, 55)
        Me._Label_49.Name = "_Label_49"
        Me._Label_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_49.Size = New System.Drawing.Size(224, 14)
        Me._Label_49.TabIndex = 327
        Me._Label_49.Text = "COM/STS         ERR/SEN        strPathFileName"
        '
        '_Frame_22
        '
        Me._Frame_22.BackColor = System.Drawing.SystemColors.Control
        Me._Frame_22.Controls.Add(Me.ibbsStartY)
        Me._Frame_22.Controls.Add(Me.ibbsPortNo)
        Me._Frame_22.Controls.Add(Me.IBBinarySend)
        Me._Frame_22.Controls.Add(Me.ibbsstrPathFileName)
        Me._Frame_22.Controls.Add(Me.ibbsERRSEN)
        Me._Frame_22.Controls.Add(Me.ibbsCOMSTS)
        Me._Frame_22.Controls.Add(Me.ibbsDSRCheck)
        Me._Frame_22.Controls.Add(Me.ibbsRetryCount)
        Me._Frame_22.Controls.Add(Me.ibbsCTSCheck)
        Me._Frame_22.Controls.Add(Me.ibbsWidth)
        Me._Frame_22.Controls.Add(Me.ibbsHeith)
        Me._Frame_22.Controls.Add(Me.ibbsTimeOut)
        Me._Frame_22.Controls.Add(Me.ibbsComBufferSize)
        Me._Frame_22.Controls.Add(Me._Label_52)
        Me._Frame_22.Controls.Add(Me._Label_51)
        Me._Frame_22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame_22.Location = New System.Drawing.Point(4, 202)
        Me._Frame_22.Name = "_Frame_22"
        Me._Frame_22.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_22.Size = New System.Drawing.Size(623, 133)
        Me._Frame_22.TabIndex = 335
        Me._Frame_22.TabStop = False
        Me._Frame_22.Tag = "n"
        Me._Frame_22.Text = "crwIBBinarySend"
        '
        'ibbsStartY
        '
        Me.ibbsStartY.AcceptsReturn = True
        Me.ibbsStartY.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsStartY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsStartY.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsStartY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsStartY.Location = New System.Drawing.Point(419, 24)
        Me.ibbsStartY.MaxLength = 0
        Me.ibbsStartY.Name = "ibbsStartY"
        Me.ibbsStartY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsStartY.Size = New System.Drawing.Size(39, 21)
        Me.ibbsStartY.TabIndex = 348
        Me.ibbsStartY.Text = "0"
        '
        'ibbsPortNo
        '
        Me.ibbsPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ibbsPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.ibbsPortNo.Location = New System.Drawing.Point(152, 24)
        Me.ibbsPortNo.Name = "ibbsPortNo"
        Me.ibbsPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsPortNo.Size = New System.Drawing.Size(68, 22)
        Me.ibbsPortNo.TabIndex = 345
        '
        'ibbsstrPathFileName
        '
        Me.ibbsstrPathFileName.AcceptsReturn = True
        Me.ibbsstrPathFileName.BackColor = System.Drawing.Color.White
        Me.ibbsstrPathFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsstrPathFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsstrPathFileName.Location = New System.Drawing.Point(156, 66)
        Me.ibbsstrPathFileName.MaxLength = 0
        Me.ibbsstrPathFileName.Name = "ibbsstrPathFileName"
        Me.ibbsstrPathFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsstrPathFileName.Size = New System.Drawing.Size(456, 21)
        Me.ibbsstrPathFileName.TabIndex = 343
        Me.ibbsstrPathFileName.Text = "KP41U_320x460.bmp"
        '
        'ibbsERRSEN
        '
        Me.ibbsERRSEN.AcceptsReturn = True
        Me.ibbsERRSEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ibbsERRSEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsERRSEN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsERRSEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsERRSEN.Location = New System.Drawing.Point(87, 66)
        Me.ibbsERRSEN.MaxLength = 0
        Me.ibbsERRSEN.Name = "ibbsERRSEN"
        Me.ibbsERRSEN.ReadOnly = True
        Me.ibbsERRSEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsERRSEN.Size = New System.Drawing.Size(67, 21)
        Me.ibbsERRSEN.TabIndex = 342
        '
        'ibbsCOMSTS
        '
        Me.ibbsCOMSTS.AcceptsReturn = True
        Me.ibbsCOMSTS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ibbsCOMSTS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsCOMSTS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsCOMSTS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsCOMSTS.Location = New System.Drawing.Point(18, 66)
        Me.ibbsCOMSTS.MaxLength = 0
        Me.ibbsCOMSTS.Name = "ibbsCOMSTS"
        Me.ibbsCOMSTS.ReadOnly = True
        Me.ibbsCOMSTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsCOMSTS.Size = New System.Drawing.Size(67, 21)
        Me.ibbsCOMSTS.TabIndex = 341
        '
        'ibbsDSRCheck
        '
        Me.ibbsDSRCheck.AcceptsReturn = True
        Me.ibbsDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsDSRCheck.Location = New System.Drawing.Point(280, 25)
        Me.ibbsDSRCheck.MaxLength = 0
        Me.ibbsDSRCheck.Name = "ibbsDSRCheck"
        Me.ibbsDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsDSRCheck.Size = New System.Drawing.Size(23, 21)
        Me.ibbsDSRCheck.TabIndex = 340
        Me.ibbsDSRCheck.Text = "1"
        '
        'ibbsRetryCount
        '
        Me.ibbsRetryCount.AcceptsReturn = True
        Me.ibbsRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsRetryCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsRetryCount.Location = New System.Drawing.Point(229, 25)
        Me.ibbsRetryCount.MaxLength = 0
        Me.ibbsRetryCount.Name = "ibbsRetryCount"
        Me.ibbsRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsRetryCount.Size = New System.Drawing.Size(29, 21)
        Me.ibbsRetryCount.TabIndex = 339
        Me.ibbsRetryCount.Text = "3"
        '
        'ibbsCTSCheck
        '
        Me.ibbsCTSCheck.AcceptsReturn = True
        Me.ibbsCTSCheck.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsCTSCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsCTSCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsCTSCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsCTSCheck.Location = New System.Drawing.Point(307, 25)
        Me.ibbsCTSCheck.MaxLength = 0
        Me.ibbsCTSCheck.Name = "ibbsCTSCheck"
        Me.ibbsCTSCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsCTSCheck.Size = New System.Drawing.Size(23, 21)
        Me.ibbsCTSCheck.TabIndex = 338
        Me.ibbsCTSCheck.Text = "1"
        '
        'ibbsWidth
        '
        Me.ibbsWidth.AcceptsReturn = True
        Me.ibbsWidth.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsWidth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsWidth.Location = New System.Drawing.Point(332, 25)
        Me.ibbsWidth.MaxLength = 0
        Me.ibbsWidth.Name = "ibbsWidth"
        Me.ibbsWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsWidth.Size = New System.Drawing.Size(39, 21)
        Me.ibbsWidth.TabIndex = 337
        Me.ibbsWidth.Text = "319"
        '
        'ibbsHeith
        '
        Me.ibbsHeith.AcceptsReturn = True
        Me.ibbsHeith.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsHeith.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsHeith.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsHeith.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsHeith.Location = New System.Drawing.Point(376, 24)
        Me.ibbsHeith.MaxLength = 0
        Me.ibbsHeith.Name = "ibbsHeith"
        Me.ibbsHeith.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsHeith.Size = New System.Drawing.Size(39, 21)
        Me.ibbsHeith.TabIndex = 336
        Me.ibbsHeith.Text = "459"
        '
        'ibbsTimeOut
        '
        Me.ibbsTimeOut.AcceptsReturn = True
        Me.ibbsTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsTimeOut.Location = New System.Drawing.Point(464, 25)
        Me.ibbsTimeOut.MaxLength = 0
        Me.ibbsTimeOut.Name = "ibbsTimeOut"
        Me.ibbsTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsTimeOut.Size = New System.Drawing.Size(55, 21)
        Me.ibbsTimeOut.TabIndex = 335
        Me.ibbsTimeOut.Text = "5000"
        '
        'ibbsComBufferSize
        '
        Me.ibbsComBufferSize.AcceptsReturn = True
        Me.ibbsComBufferSize.BackColor = System.Drawing.SystemColors.Window
        Me.ibbsComBufferSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ibbsComBufferSize.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ibbsComBufferSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibbsComBufferSize.Location = New System.Drawing.Point(528, 25)
        Me.ibbsComBufferSize.MaxLength = 0
        Me.ibbsComBufferSize.Name = "ibbsComBufferSize"
        Me.ibbsComBufferSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ibbsComBufferSize.Size = New System.Drawing.Size(55, 21)
        Me.ibbsComBufferSize.TabIndex = 334
        Me.ibbsComBufferSize.Text = "1024"
        '
        '_Label_52
        '
        Me._Label_52.AutoSize = True
        Me._Label_52.BackColor = System.Drawing.SystemColors.Control
        Me._Label_52.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_52.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_52.Location = New System.Drawing.Point(18, 55)
        Me._Label_52.Name = "_Label_52"
        Me._Label_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_52.Size = New System.Drawing.Size(224, 14)
        Me._Label_52.TabIndex = 347
        Me._Label_52.Text = "COM/STS         ERR/SEN        strPathFileName"
        '
        '_Label_51
        '
        Me._Label_51.AutoSize = True
        Me._Label_51.BackColor = System.Drawing.SystemColors.Control
        Me._Label_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_51.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_51.Location = New System.Drawing.Point(152, 12)
        Me._Label_51.Name = "_Label_51"
        Me._Label_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_51.Size = New System.Drawing.Size(447, 14)
        Me._Label_51.TabIndex = 346
        Me._Label_51.Text = "PortNo           iRetryCount   DSR/iCTS  iWidth    iHigh  　 StartY       l" & _
        "TimeOut   iComBufferSize"
        '
        '_SSTab1_TabPage6
        '
        Me._SSTab1_TabPage6.Controls.Add(Me._Frame_30)
        Me._SSTab1_TabPage6.Controls.Add(Me._Frame_31)
        Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(632, 401)
        Me._SSTab1_TabPage6.TabIndex = 6
        Me._SSTab1_TabPage6.Text = "CharConv"
        Me._SSTab1_TabPage6.UseVisualStyleBackColor = True
        '
        '_Frame_30
        '
        Me._Frame_30.BackColor = System.Drawing.SystemColors.Control
        Me._Frame_30.Controls.Add(Me._cahcQConvStr_1)
        Me._Frame_30.Controls.Add(Me._cahcQConvStr_0)
        Me._Frame_30.Controls.Add(Me.Label2)
        Me._Frame_30.Controls.Add(Me.Label3)
        Me._Frame_30.Controls.Add(Me.cahcConvMode)
        Me._Frame_30.Controls.Add(Me.CharCodeConv)
        Me._Frame_30.Controls.Add(Me._cahcLabel_2)
        Me._Frame_30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame_30.Location = New System.Drawing.Point(11, 24)
        Me._Frame_30.Name = "_Frame_30"
        Me._Frame_30.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_30.Size = New System.Drawing.Size(616, 117)
        Me._Frame_30.TabIndex = 368
        Me._Frame_30.TabStop = False
        Me._Frame_30.Text = "crwCharAsciiConv"
        '
        '_cahcQConvStr_1
        '
        Me._cahcQConvStr_1.AcceptsReturn = True
        Me._cahcQConvStr_1.BackColor = System.Drawing.SystemColors.Control
        Me._cahcQConvStr_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._cahcQConvStr_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._cahcQConvStr_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cahcQConvStr_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cahcQConvStr_1.Location = New System.Drawing.Point(51, 91)
        Me._cahcQConvStr_1.MaxLength = 0
        Me._cahcQConvStr_1.Name = "_cahcQConvStr_1"
        Me._cahcQConvStr_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cahcQConvStr_1.Size = New System.Drawing.Size(562, 23)
        Me._cahcQConvStr_1.TabIndex = 380
        '
        '_cahcQConvStr_0
        '
        Me._cahcQConvStr_0.AcceptsReturn = True
        Me._cahcQConvStr_0.BackColor = System.Drawing.SystemColors.Window
        Me._cahcQConvStr_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._cahcQConvStr_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cahcQConvStr_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cahcQConvStr_0.Location = New System.Drawing.Point(51, 59)
        Me._cahcQConvStr_0.MaxLength = 0
        Me._cahcQConvStr_0.Name = "_cahcQConvStr_0"
        Me._cahcQConvStr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cahcQConvStr_0.Size = New System.Drawing.Size(562, 23)
        Me._cahcQConvStr_0.TabIndex = 379
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(47, 17)
        Me.Label2.TabIndex = 378
        Me.Label2.Text = "Input:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(3, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 377
        Me.Label3.Text = "Output:"
        '
        'cahcConvMode
        '
        Me.cahcConvMode.BackColor = System.Drawing.SystemColors.Window
        Me.cahcConvMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cahcConvMode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cahcConvMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cahcConvMode.Items.AddRange(New Object() {"0 :char     -> ASCII  (""0"" -> ""30"")  ", "1 :ASCII   -> char   (""30"" -> ""0"")", "2 :char     -> UTF-16 (""A"" -> ""0041"")", "3 :UTF-16 -> char   (""0041"" -> ""A"")"})
        Me.cahcConvMode.Location = New System.Drawing.Point(262, 20)
        Me.cahcConvMode.Name = "cahcConvMode"
        Me.cahcConvMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cahcConvMode.Size = New System.Drawing.Size(341, 25)
        Me.cahcConvMode.TabIndex = 354
        Me.cahcConvMode.Text = "0 :char   -> ASCII  (""0"" -> ""30"")  "
        '
        'CharCodeConv
        '
        Me.CharCodeConv.BackColor = System.Drawing.SystemColors.Control
        Me.CharCodeConv.Cursor = System.Windows.Forms.Cursors.Default
        Me.CharCodeConv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CharCodeConv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CharCodeConv.Location = New System.Drawing.Point(10, 20)
        Me.CharCodeConv.Name = "CharCodeConv"
        Me.CharCodeConv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CharCodeConv.Size = New System.Drawing.Size(165, 27)
        Me.CharCodeConv.TabIndex = 353
        Me.CharCodeConv.Text = "crwCharCodeConv"
        Me.CharCodeConv.UseVisualStyleBackColor = False
        '
        '_cahcLabel_2
        '
        Me._cahcLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._cahcLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cahcLabel_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cahcLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cahcLabel_2.Location = New System.Drawing.Point(190, 24)
        Me._cahcLabel_2.Name = "_cahcLabel_2"
        Me._cahcLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cahcLabel_2.Size = New System.Drawing.Size(73, 17)
        Me._cahcLabel_2.TabIndex = 357
        Me._cahcLabel_2.Text = "iConvMode:"
        '
        '_Frame_31
        '
        Me._Frame_31.BackColor = System.Drawing.SystemColors.Control
        Me._Frame_31.Controls.Add(Me._JSJQConvStr_1)
        Me._Frame_31.Controls.Add(Me._JSJQConvStr_0)
        Me._Frame_31.Controls.Add(Me.JSJConvMode)
        Me._Frame_31.Controls.Add(Me.JISconvSJIS)
        Me._Frame_31.Controls.Add(Me._JSJLabel_2)
        Me._Frame_31.Controls.Add(Me._JSJLabel_1)
        Me._Frame_31.Controls.Add(Me._JSJLabel_0)
        Me._Frame_31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame_31.Location = New System.Drawing.Point(7, 204)
        Me._Frame_31.Name = "_Frame_31"
        Me._Frame_31.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_31.Size = New System.Drawing.Size(617, 117)
        Me._Frame_31.TabIndex = 369
        Me._Frame_31.TabStop = False
        Me._Frame_31.Text = "crwJISconvSJIS"
        '
        '_JSJQConvStr_1
        '
        Me._JSJQConvStr_1.AcceptsReturn = True
        Me._JSJQConvStr_1.BackColor = System.Drawing.SystemColors.Control
        Me._JSJQConvStr_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._JSJQConvStr_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._JSJQConvStr_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._JSJQConvStr_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._JSJQConvStr_1.Location = New System.Drawing.Point(52, 86)
        Me._JSJQConvStr_1.MaxLength = 0
        Me._JSJQConvStr_1.Name = "_JSJQConvStr_1"
        Me._JSJQConvStr_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._JSJQConvStr_1.Size = New System.Drawing.Size(562, 23)
        Me._JSJQConvStr_1.TabIndex = 361
        '
        '_JSJQConvStr_0
        '
        Me._JSJQConvStr_0.AcceptsReturn = True
        Me._JSJQConvStr_0.BackColor = System.Drawing.SystemColors.Window
        Me._JSJQConvStr_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._JSJQConvStr_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._JSJQConvStr_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._JSJQConvStr_0.Location = New System.Drawing.Point(52, 54)
        Me._JSJQConvStr_0.MaxLength = 0
        Me._JSJQConvStr_0.Name = "_JSJQConvStr_0"
        Me._JSJQConvStr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._JSJQConvStr_0.Size = New System.Drawing.Size(562, 23)
        Me._JSJQConvStr_0.TabIndex = 360
        '
        'JSJConvMode
        '
        Me.JSJConvMode.BackColor = System.Drawing.SystemColors.Window
        Me.JSJConvMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.JSJConvMode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JSJConvMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.JSJConvMode.Items.AddRange(New Object() {"0 :JIS >> Shift-JIS", "1 :Shift-JIS >> JIS"})
        Me.JSJConvMode.Location = New System.Drawing.Point(260, 22)
        Me.JSJConvMode.Name = "JSJConvMode"
        Me.JSJConvMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.JSJConvMode.Size = New System.Drawing.Size(203, 25)
        Me.JSJConvMode.TabIndex = 359
        Me.JSJConvMode.Text = "0 :JIS >> Shift-JIS"
        '
        'JISconvSJIS
        '
        Me.JISconvSJIS.BackColor = System.Drawing.SystemColors.Control
        Me.JISconvSJIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.JISconvSJIS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JISconvSJIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.JISconvSJIS.Location = New System.Drawing.Point(6, 22)
        Me.JISconvSJIS.Name = "JISconvSJIS"
        Me.JISconvSJIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.JISconvSJIS.Size = New System.Drawing.Size(165, 27)
        Me.JISconvSJIS.TabIndex = 358
        Me.JISconvSJIS.Text = "crwJISconvSJIS"
        Me.JISconvSJIS.UseVisualStyleBackColor = False
        '
        '_JSJLabel_2
        '
        Me._JSJLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._JSJLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._JSJLabel_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._JSJLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._JSJLabel_2.Location = New System.Drawing.Point(186, 26)
        Me._JSJLabel_2.Name = "_JSJLabel_2"
        Me._JSJLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._JSJLabel_2.Size = New System.Drawing.Size(73, 17)
        Me._JSJLabel_2.TabIndex = 364
        Me._JSJLabel_2.Text = "iConvMode:"
        '
        '_JSJLabel_1
        '
        Me._JSJLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._JSJLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._JSJLabel_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._JSJLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._JSJLabel_1.Location = New System.Drawing.Point(4, 88)
        Me._JSJLabel_1.Name = "_JSJLabel_1"
        Me._JSJLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._JSJLabel_1.Size = New System.Drawing.Size(61, 17)
        Me._JSJLabel_1.TabIndex = 363
        Me._JSJLabel_1.Text = "Output:"
        '
        '_JSJLabel_0
        '
        Me._JSJLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._JSJLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._JSJLabel_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._JSJLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._JSJLabel_0.Location = New System.Drawing.Point(14, 56)
        Me._JSJLabel_0.Name = "_JSJLabel_0"
        Me._JSJLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._JSJLabel_0.Size = New System.Drawing.Size(43, 17)
        Me._JSJLabel_0.TabIndex = 362
        Me._JSJLabel_0.Text = "Input:"
        '
        'LbRetValue
        '
        Me.LbRetValue.AutoSize = True
        Me.LbRetValue.BackColor = System.Drawing.SystemColors.Control
        Me.LbRetValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbRetValue.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbRetValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbRetValue.Location = New System.Drawing.Point(235, 561)
        Me.LbRetValue.Name = "LbRetValue"
        Me.LbRetValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LbRetValue.Size = New System.Drawing.Size(91, 17)
        Me.LbRetValue.TabIndex = 126
        Me.LbRetValue.Text = "ReturnValue:"
        '
        'label
        '
        Me.label.AutoSize = True
        Me.label.Location = New System.Drawing.Point(575, 566)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(81, 12)
        Me.label.TabIndex = 244
        Me.label.Text = "RunningThread"
        '
        'Runningthread
        '
        Me.Runningthread.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!)
        Me.Runningthread.Location = New System.Drawing.Point(577, 579)
        Me.Runningthread.Name = "Runningthread"
        Me.Runningthread.Size = New System.Drawing.Size(75, 23)
        Me.Runningthread.TabIndex = 245
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(672, 620)
        Me.Controls.Add(Me.Runningthread)
        Me.Controls.Add(Me.label)
        Me.Controls.Add(Me.FramecrwComRXBufferClear)
        Me.Controls.Add(Me.RetMsg)
        Me.Controls.Add(Me.RetVal)
        Me.Controls.Add(Me.Frame15)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.LbRetValue)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(95, 110)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCardRW64.Dll 関数Test Program VB2008 Verx.x.x.x [ DLL Verx. x. x. x ]"
        Me.FramecrwComRXBufferClear.ResumeLayout(False)
        Me.Frame15.ResumeLayout(False)
        Me.Frame15.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame16.ResumeLayout(False)
        Me.Frame16.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me.Frame20.ResumeLayout(False)
        Me.Frame20.PerformLayout()
        Me.Frame21.ResumeLayout(False)
        Me.Frame21.PerformLayout()
        Me.Frame22.ResumeLayout(False)
        Me.Frame22.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.bccEventGBox.ResumeLayout(False)
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        Me.FrmEVT_RXCHAR_Return.ResumeLayout(False)
        Me.Frame19.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        Me.Frame18.ResumeLayout(False)
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._Frame_23.ResumeLayout(False)
        Me._Frame_23.PerformLayout()
        Me._Frame_22.ResumeLayout(False)
        Me._Frame_22.PerformLayout()
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me._Frame_30.ResumeLayout(False)
        Me._Frame_30.PerformLayout()
        Me._Frame_31.ResumeLayout(False)
        Me._Frame_31.PerformLayout()
        CType(Me.OpEVT_RXCHAR_Return, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendBinaryData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendBinaryDataQR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendCommand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendDataBCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cepCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbepCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
