Namespace VB_sample
Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
        'オブジェクト エディタを使用して変更できます。
        '注意: このプロシージャを修正するには、コード エディタを使用しないでください。
        Me.repCheckAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.repCheckAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repCheckAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheckAll.Location = New System.Drawing.Point(519, 7)
        Me.repCheckAll.Name = "repCheckAll"
        Me.repCheckAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repCheckAll.Size = New System.Drawing.Size(75, 16)
        Me.repCheckAll.TabIndex = 148
        Me.repCheckAll.Text = "All Events"
        Me.ToolTip1.SetToolTip(Me.repCheckAll, "ALLイベント[0xFFFFFFFF]")
        Me.repCheckAll.UseVisualStyleBackColor = False
        Me._repCheck_8.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_8.Checked = True
        Me._repCheck_8.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_8.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_8, CType(8, Short))
        Me._repCheck_8.Location = New System.Drawing.Point(173, 68)
        Me._repCheck_8.Name = "_repCheck_8"
        Me._repCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_8.Size = New System.Drawing.Size(161, 14)
        Me._repCheck_8.TabIndex = 156
        Me._repCheck_8.Text = "EVT_RSP_CRW_ERR_COMM_READ"
        Me.ToolTip1.SetToolTip(Me._repCheck_8, "受信時のWIN32APIエラー発生" & vbCrLf & "[0x00002000]")
        Me._repCheck_8.UseVisualStyleBackColor = False
        Me._repCheck_7.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_7.Checked = True
        Me._repCheck_7.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_7.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_7, CType(7, Short))
        Me._repCheck_7.Location = New System.Drawing.Point(173, 52)
        Me._repCheck_7.Name = "_repCheck_7"
        Me._repCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_7.Size = New System.Drawing.Size(166, 14)
        Me._repCheck_7.TabIndex = 155
        Me._repCheck_7.Text = "EVT_RSP_CRW_ERR_COMM_WRITE"
        Me.ToolTip1.SetToolTip(Me._repCheck_7, "送信時のWIN32APIエラー発生" & vbCrLf & "[0x00001000]")
        Me._repCheck_7.UseVisualStyleBackColor = False
        Me._repCheck_6.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_6.Checked = True
        Me._repCheck_6.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_6.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_6, CType(6, Short))
        Me._repCheck_6.Location = New System.Drawing.Point(173, 36)
        Me._repCheck_6.Name = "_repCheck_6"
        Me._repCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_6.Size = New System.Drawing.Size(161, 14)
        Me._repCheck_6.TabIndex = 154
        Me._repCheck_6.Text = "EVT_RSP_CRW_ERR_BCC_RETRY"
        Me.ToolTip1.SetToolTip(Me._repCheck_6, "BCCエラーリトライオーバー" & vbCrLf & "[0x00000800]")
        Me._repCheck_6.UseVisualStyleBackColor = False
        Me._repCheck_5.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_5.Checked = True
        Me._repCheck_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_5.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_5, CType(5, Short))
        Me._repCheck_5.Location = New System.Drawing.Point(173, 20)
        Me._repCheck_5.Name = "_repCheck_5"
        Me._repCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_5.Size = New System.Drawing.Size(147, 14)
        Me._repCheck_5.TabIndex = 153
        Me._repCheck_5.Text = "EVT_RSP_CRW_ERR_DSR"
        Me.ToolTip1.SetToolTip(Me._repCheck_5, "DSRオフエラー（端末未接続／電源オフ）" & vbCrLf & "[0x00000400]")
        Me._repCheck_5.UseVisualStyleBackColor = False
        Me._repCheck_4.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_4.Checked = True
        Me._repCheck_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_4.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_4, CType(4, Short))
        Me._repCheck_4.Location = New System.Drawing.Point(8, 84)
        Me._repCheck_4.Name = "_repCheck_4"
        Me._repCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_4.Size = New System.Drawing.Size(164, 14)
        Me._repCheck_4.TabIndex = 152
        Me._repCheck_4.Text = "EVT_RSP_CRW_ERR_CTS_TIMEOUT"
        Me.ToolTip1.SetToolTip(Me._repCheck_4, "CTSオン待ちタイムアウト" & vbCrLf & "[0x00000200]")
        Me._repCheck_4.UseVisualStyleBackColor = False
        Me._repCheck_3.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_3.Checked = True
        Me._repCheck_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_3.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_3, CType(3, Short))
        Me._repCheck_3.Location = New System.Drawing.Point(8, 68)
        Me._repCheck_3.Name = "_repCheck_3"
        Me._repCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_3.Size = New System.Drawing.Size(164, 14)
        Me._repCheck_3.TabIndex = 151
        Me._repCheck_3.Text = "EVT_RSP_CRW_ERR_RES_TIMEOUT"
        Me.ToolTip1.SetToolTip(Me._repCheck_3, "デバイスからの応答待ちタイムアウト" & vbCrLf & "[0x00000100]")
        Me._repCheck_3.UseVisualStyleBackColor = False
        Me._repCheck_2.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_2.Checked = True
        Me._repCheck_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_2.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_2, CType(2, Short))
        Me._repCheck_2.Location = New System.Drawing.Point(8, 52)
        Me._repCheck_2.Name = "_repCheck_2"
        Me._repCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_2.Size = New System.Drawing.Size(147, 14)
        Me._repCheck_2.TabIndex = 150
        Me._repCheck_2.Text = "EVT_RSP_CRW_BUSY"
        Me.ToolTip1.SetToolTip(Me._repCheck_2, "レスポンスデータ(")
        Me._repCheck_2.UseVisualStyleBackColor = False
        Me._repCheck_1.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_1.Checked = True
        Me._repCheck_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_1.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_1, CType(1, Short))
        Me._repCheck_1.Location = New System.Drawing.Point(8, 36)
        Me._repCheck_1.Name = "_repCheck_1"
        Me._repCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_1.Size = New System.Drawing.Size(147, 14)
        Me._repCheck_1.TabIndex = 149
        Me._repCheck_1.Text = "EVT_RSP_CRW_READY"
        Me.ToolTip1.SetToolTip(Me._repCheck_1, "レスポンスデータ(")
        Me._repCheck_1.UseVisualStyleBackColor = False
        Me._repCheck_0.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_0.Checked = True
        Me._repCheck_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_0.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repCheck.SetIndex(Me._repCheck_0, CType(0, Short))
        Me._repCheck_0.Location = New System.Drawing.Point(8, 20)
        Me._repCheck_0.Name = "_repCheck_0"
        Me._repCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_0.Size = New System.Drawing.Size(147, 14)
        Me._repCheck_0.TabIndex = 147
        Me._repCheck_0.Text = "EVT_RSP_CRW_RESPONSE"
        Me.ToolTip1.SetToolTip(Me._repCheck_0, "レスポンスデータ(")
        Me._repCheck_0.UseVisualStyleBackColor = False
        Me.SetResponseEventProc.BackColor = System.Drawing.SystemColors.Control
        Me.SetResponseEventProc.Cursor = System.Windows.Forms.Cursors.Default
        Me.SetResponseEventProc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SetResponseEventProc.Location = New System.Drawing.Point(5, 20)
        Me.SetResponseEventProc.Name = "SetResponseEventProc"
        Me.SetResponseEventProc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SetResponseEventProc.Size = New System.Drawing.Size(187, 23)
        Me.SetResponseEventProc.TabIndex = 109
        Me.SetResponseEventProc.Text = "crwSetResponseEventProc"
        Me.ToolTip1.SetToolTip(Me.SetResponseEventProc, "レスポンス受信イベントハンドラ登録関数（ポーリングレスポンス受信イベント用のコールバック関数を登録します。）")
        Me.SetResponseEventProc.UseVisualStyleBackColor = False
        Me.LbComDevInfo_0.AutoSize = True
        Me.LbComDevInfo_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LbComDevInfo_0.Location = New System.Drawing.Point(6, 27)
        Me.LbComDevInfo_0.Name = "LbComDevInfo_0"
        Me.LbComDevInfo_0.Size = New System.Drawing.Size(59, 11)
        Me.LbComDevInfo_0.TabIndex = 1
        Me.LbComDevInfo_0.Text = "Desc    :"
        Me.ToolTip1.SetToolTip(Me.LbComDevInfo_0, "11")
        Me.GetComDevInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.GetComDevInfo.Location = New System.Drawing.Point(0, 8)
        Me.GetComDevInfo.Name = "GetComDevInfo"
        Me.GetComDevInfo.Size = New System.Drawing.Size(116, 19)
        Me.GetComDevInfo.TabIndex = 0
        Me.GetComDevInfo.Text = "crwGetComDevInfo"
        Me.ToolTip1.SetToolTip(Me.GetComDevInfo, "COMポートドライバー情報を取得します")
        Me.GetComDevInfo.UseVisualStyleBackColor = True
        Me.ClosePort.BackColor = System.Drawing.SystemColors.Control
        Me.ClosePort.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClosePort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClosePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ClosePort.Location = New System.Drawing.Point(6, 21)
        Me.ClosePort.Name = "ClosePort"
        Me.ClosePort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClosePort.Size = New System.Drawing.Size(89, 23)
        Me.ClosePort.TabIndex = 124
        Me.ClosePort.Text = "crwClosePort"
        Me.ToolTip1.SetToolTip(Me.ClosePort, "シリアルポートをクローズします。")
        Me.ClosePort.UseVisualStyleBackColor = False
        Me.GetPortNames.BackColor = System.Drawing.SystemColors.Control
        Me.GetPortNames.Cursor = System.Windows.Forms.Cursors.Default
        Me.GetPortNames.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetPortNames.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GetPortNames.Location = New System.Drawing.Point(3, 18)
        Me.GetPortNames.Name = "GetPortNames"
        Me.GetPortNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetPortNames.Size = New System.Drawing.Size(117, 23)
        Me.GetPortNames.TabIndex = 223
        Me.GetPortNames.Text = "crwGetPortNames"
        Me.ToolTip1.SetToolTip(Me.GetPortNames, "利用可能なシリアルポート名をレジストリから取得し、CSV形式で返します。")
        Me.GetPortNames.UseVisualStyleBackColor = False
        Me.opThreadWorker3.AutoSize = True
        Me.opThreadWorker3.Location = New System.Drawing.Point(432, 51)
        Me.opThreadWorker3.Name = "opThreadWorker3"
        Me.opThreadWorker3.Size = New System.Drawing.Size(41, 19)
        Me.opThreadWorker3.TabIndex = 251
        Me.opThreadWorker3.TabStop = True
        Me.opThreadWorker3.Text = "w3"
        Me.ToolTip1.SetToolTip(Me.opThreadWorker3, "Worker thread 3")
        Me.opThreadWorker3.UseVisualStyleBackColor = True
        Me.opThreadWorker2.AutoSize = True
        Me.opThreadWorker2.Location = New System.Drawing.Point(383, 51)
        Me.opThreadWorker2.Name = "opThreadWorker2"
        Me.opThreadWorker2.Size = New System.Drawing.Size(41, 19)
        Me.opThreadWorker2.TabIndex = 250
        Me.opThreadWorker2.TabStop = True
        Me.opThreadWorker2.Text = "w2"
        Me.ToolTip1.SetToolTip(Me.opThreadWorker2, "Worker thread 2")
        Me.opThreadWorker2.UseVisualStyleBackColor = True
        Me.opThreadWorker1.AutoSize = True
        Me.opThreadWorker1.Location = New System.Drawing.Point(335, 50)
        Me.opThreadWorker1.Name = "opThreadWorker1"
        Me.opThreadWorker1.Size = New System.Drawing.Size(41, 19)
        Me.opThreadWorker1.TabIndex = 249
        Me.opThreadWorker1.TabStop = True
        Me.opThreadWorker1.Text = "w1"
        Me.ToolTip1.SetToolTip(Me.opThreadWorker1, "Worker thread 1")
        Me.opThreadWorker1.UseVisualStyleBackColor = True
        Me.opThreadMain.AutoSize = True
        Me.opThreadMain.Checked = True
        Me.opThreadMain.Location = New System.Drawing.Point(274, 50)
        Me.opThreadMain.Name = "opThreadMain"
        Me.opThreadMain.Size = New System.Drawing.Size(53, 19)
        Me.opThreadMain.TabIndex = 248
        Me.opThreadMain.TabStop = True
        Me.opThreadMain.Text = "main"
        Me.ToolTip1.SetToolTip(Me.opThreadMain, "Main thread")
        Me.opThreadMain.UseVisualStyleBackColor = True
        Me.SendDataRR.BackColor = System.Drawing.SystemColors.Control
        Me.SendDataRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendDataRR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendDataRR.Location = New System.Drawing.Point(7, 21)
        Me.SendDataRR.Name = "SendDataRR"
        Me.SendDataRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataRR.Size = New System.Drawing.Size(177, 23)
        Me.SendDataRR.TabIndex = 178
        Me.SendDataRR.Text = "crwSendDataRR"
        Me.ToolTip1.SetToolTip(Me.SendDataRR, "渡されたデータにSTX･ETXを付加し算出したBCCデータを付加し、シリアルポートに出力後、レスポンスデータの受信を行う。")
        Me.SendDataRR.UseVisualStyleBackColor = False
        Me.sdrrResDataLen.AcceptsReturn = True
        Me.sdrrResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sdrrResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrResDataLen.Location = New System.Drawing.Point(590, 87)
        Me.sdrrResDataLen.MaxLength = 0
        Me.sdrrResDataLen.Name = "sdrrResDataLen"
        Me.sdrrResDataLen.ReadOnly = True
        Me.sdrrResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrResDataLen.Size = New System.Drawing.Size(34, 21)
        Me.sdrrResDataLen.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.sdrrResDataLen, "ResDataLen")
        Me.sdrrSendDataLen.AcceptsReturn = True
        Me.sdrrSendDataLen.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrSendDataLen.Location = New System.Drawing.Point(591, 54)
        Me.sdrrSendDataLen.MaxLength = 0
        Me.sdrrSendDataLen.Name = "sdrrSendDataLen"
        Me.sdrrSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrSendDataLen.Size = New System.Drawing.Size(34, 21)
        Me.sdrrSendDataLen.TabIndex = 175
        Me.sdrrSendDataLen.Text = "0"
        Me.ToolTip1.SetToolTip(Me.sdrrSendDataLen, "SendDataLen")
        Me.TxtTimeSendDataBCC.AcceptsReturn = True
        Me.TxtTimeSendDataBCC.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTimeSendDataBCC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTimeSendDataBCC.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTimeSendDataBCC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTimeSendDataBCC.Location = New System.Drawing.Point(5, 66)
        Me.TxtTimeSendDataBCC.MaxLength = 0
        Me.TxtTimeSendDataBCC.Name = "TxtTimeSendDataBCC"
        Me.TxtTimeSendDataBCC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTimeSendDataBCC.Size = New System.Drawing.Size(33, 18)
        Me.TxtTimeSendDataBCC.TabIndex = 230
        Me.TxtTimeSendDataBCC.Text = "0"
        Me.TxtTimeSendDataBCC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtTimeSendDataBCC, "レスポンスを取得するまでのWait Time ""ms""で指定してください。例:[0.5s→""500""ms]")
        Me._OpSendDataBCC_1.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendDataBCC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendDataBCC_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendDataBCC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OpSendDataBCC_1.Location = New System.Drawing.Point(48, 46)
        Me._OpSendDataBCC_1.Name = "_OpSendDataBCC_1"
        Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_1, CType(1, Short))
        Me._OpSendDataBCC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendDataBCC_1.Size = New System.Drawing.Size(135, 15)
        Me._OpSendDataBCC_1.TabIndex = 228
        Me._OpSendDataBCC_1.TabStop = True
        Me._OpSendDataBCC_1.Text = "crwReceiveDataBCC"
        Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_1, "crwSendDataBCC関数の後、crwReceiveDataBCCをCallします。")
        Me._OpSendDataBCC_1.UseVisualStyleBackColor = False
        Me._OpSendDataBCC_0.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendDataBCC_0.Checked = True
        Me._OpSendDataBCC_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendDataBCC_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendDataBCC_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OpSendDataBCC_0.Location = New System.Drawing.Point(7, 46)
        Me._OpSendDataBCC_0.Name = "_OpSendDataBCC_0"
        Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_0, CType(0, Short))
        Me._OpSendDataBCC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendDataBCC_0.Size = New System.Drawing.Size(41, 14)
        Me._OpSendDataBCC_0.TabIndex = 227
        Me._OpSendDataBCC_0.TabStop = True
        Me._OpSendDataBCC_0.Text = "Non"
        Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_0, "レスポンス関数を実行するかどうか選択します。")
        Me._OpSendDataBCC_0.UseVisualStyleBackColor = False
        Me.SendDataBCC.BackColor = System.Drawing.SystemColors.Control
        Me.SendDataBCC.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendDataBCC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataBCC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendDataBCC.Location = New System.Drawing.Point(5, 16)
        Me.SendDataBCC.Name = "SendDataBCC"
        Me.SendDataBCC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataBCC.Size = New System.Drawing.Size(177, 23)
        Me.SendDataBCC.TabIndex = 188
        Me.SendDataBCC.Text = "crwSendDataBCC"
        Me.ToolTip1.SetToolTip(Me.SendDataBCC, "渡されたデータにSTX･ETXを付加し算出したBCCデータを付加し、シリアルポートへ出力しACK/NAKを待ちます。")
        Me.SendDataBCC.UseVisualStyleBackColor = False
        Me.ReceiveDataBCC.BackColor = System.Drawing.SystemColors.Control
        Me.ReceiveDataBCC.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReceiveDataBCC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveDataBCC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReceiveDataBCC.Location = New System.Drawing.Point(5, 14)
        Me.ReceiveDataBCC.Name = "ReceiveDataBCC"
        Me.ReceiveDataBCC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReceiveDataBCC.Size = New System.Drawing.Size(177, 23)
        Me.ReceiveDataBCC.TabIndex = 196
        Me.ReceiveDataBCC.Text = "crwReceiveDataBCC"
        Me.ToolTip1.SetToolTip(Me.ReceiveDataBCC, "シリアルポート受信バッファに格納されているデータ(STX～ETX+BCCの電文)を読み込みACK/NAKを返却します。")
        Me.ReceiveDataBCC.UseVisualStyleBackColor = False
        Me.rdbccResDataLen.AcceptsReturn = True
        Me.rdbccResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rdbccResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdbccResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdbccResDataLen.Location = New System.Drawing.Point(589, 75)
        Me.rdbccResDataLen.MaxLength = 0
        Me.rdbccResDataLen.Name = "rdbccResDataLen"
        Me.rdbccResDataLen.ReadOnly = True
        Me.rdbccResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdbccResDataLen.Size = New System.Drawing.Size(34, 21)
        Me.rdbccResDataLen.TabIndex = 195
        Me.ToolTip1.SetToolTip(Me.rdbccResDataLen, "ResDataLen")
        Me._OpEVT_RXCHAR_Return_3.BackColor = System.Drawing.SystemColors.Control
        Me._OpEVT_RXCHAR_Return_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpEVT_RXCHAR_Return_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpEVT_RXCHAR_Return_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OpEVT_RXCHAR_Return_3.Location = New System.Drawing.Point(18, 74)
        Me._OpEVT_RXCHAR_Return_3.Name = "_OpEVT_RXCHAR_Return_3"
        Me._OpEVT_RXCHAR_Return_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpEVT_RXCHAR_Return_3.Size = New System.Drawing.Size(143, 20)
        Me._OpEVT_RXCHAR_Return_3.TabIndex = 237
        Me._OpEVT_RXCHAR_Return_3.TabStop = True
        Me._OpEVT_RXCHAR_Return_3.Text = "crwReceiveBinaryData"
        Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_3, "crwReceiveBinaryData(バイナリデータ受信関数)")
        Me._OpEVT_RXCHAR_Return_3.UseVisualStyleBackColor = False
        Me._OpSendDataBCC_2.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendDataBCC_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendDataBCC_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendDataBCC_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OpSendDataBCC_2.Location = New System.Drawing.Point(48, 64)
        Me._OpSendDataBCC_2.Name = "_OpSendDataBCC_2"
        Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_2, CType(2, Short))
        Me._OpSendDataBCC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendDataBCC_2.Size = New System.Drawing.Size(135, 15)
        Me._OpSendDataBCC_2.TabIndex = 261
        Me._OpSendDataBCC_2.TabStop = True
        Me._OpSendDataBCC_2.Text = "crwReceiveBinaryData"
        Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_2, "crwSendDataBCC関数の後、crwReceiveBinaryDataをCallします。")
        Me._OpSendDataBCC_2.UseVisualStyleBackColor = False
        Me._OpSendDataBCC_3.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendDataBCC_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendDataBCC_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendDataBCC_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OpSendDataBCC_3.Location = New System.Drawing.Point(48, 82)
        Me._OpSendDataBCC_3.Name = "_OpSendDataBCC_3"
        Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_3, CType(3, Short))
        Me._OpSendDataBCC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendDataBCC_3.Size = New System.Drawing.Size(153, 15)
        Me._OpSendDataBCC_3.TabIndex = 281
        Me._OpSendDataBCC_3.TabStop = True
        Me._OpSendDataBCC_3.Text = "crwSetReceiveDataBCCEventProc"
        Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_3, "電文データ受信イベントハンドラ登録関数にてレスポンスを取得します（コールバック関数のパラメータを事前に設定しといてください）")
        Me._OpSendDataBCC_3.UseVisualStyleBackColor = False
        Me.PIDataSend.BackColor = System.Drawing.SystemColors.Control
        Me.PIDataSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.PIDataSend.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PIDataSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PIDataSend.Location = New System.Drawing.Point(11, 22)
        Me.PIDataSend.Name = "PIDataSend"
        Me.PIDataSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PIDataSend.Size = New System.Drawing.Size(108, 23)
        Me.PIDataSend.TabIndex = 320
        Me.PIDataSend.Text = "crwPIDataSend"
        Me.ToolTip1.SetToolTip(Me.PIDataSend, "Pollingコマンド受信関数")
        Me.PIDataSend.UseVisualStyleBackColor = False
        Me.IBBinarySend.BackColor = System.Drawing.SystemColors.Control
        Me.IBBinarySend.Cursor = System.Windows.Forms.Cursors.Default
        Me.IBBinarySend.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IBBinarySend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IBBinarySend.Location = New System.Drawing.Point(11, 22)
        Me.IBBinarySend.Name = "IBBinarySend"
        Me.IBBinarySend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IBBinarySend.Size = New System.Drawing.Size(133, 23)
        Me.IBBinarySend.TabIndex = 344
        Me.IBBinarySend.Text = "crwIBBinarySend"
        Me.ToolTip1.SetToolTip(Me.IBBinarySend, "Pollingコマンド受信関数")
        Me.IBBinarySend.UseVisualStyleBackColor = False
        Me.bccChkAll.BackColor = System.Drawing.SystemColors.Control
        Me.bccChkAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChkAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChkAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChkAll.Location = New System.Drawing.Point(519, 7)
        Me.bccChkAll.Name = "bccChkAll"
        Me.bccChkAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChkAll.Size = New System.Drawing.Size(75, 16)
        Me.bccChkAll.TabIndex = 148
        Me.bccChkAll.Text = "All Events"
        Me.ToolTip1.SetToolTip(Me.bccChkAll, "ALLイベント[0xFFFFFFFF]")
        Me.bccChkAll.UseVisualStyleBackColor = False
        Me.bccChk_6.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_6.Checked = True
        Me.bccChk_6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_6.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_6.Location = New System.Drawing.Point(172, 53)
        Me.bccChk_6.Name = "bccChk_6"
        Me.bccChk_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_6.Size = New System.Drawing.Size(161, 14)
        Me.bccChk_6.TabIndex = 154
        Me.bccChk_6.Text = "EVT_BCC_CRW_ERR_COMM_READ"
        Me.ToolTip1.SetToolTip(Me.bccChk_6, "受信時のWIN64APIエラー発生[0x00002000]")
        Me.bccChk_6.UseVisualStyleBackColor = False
        Me.bccChk_5.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_5.Checked = True
        Me.bccChk_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_5.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_5.Location = New System.Drawing.Point(172, 36)
        Me.bccChk_5.Name = "bccChk_5"
        Me.bccChk_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_5.Size = New System.Drawing.Size(167, 16)
        Me.bccChk_5.TabIndex = 153
        Me.bccChk_5.Text = "EVT_BCC_CRW_ERR_COMM_WRITE"
        Me.ToolTip1.SetToolTip(Me.bccChk_5, "送信時のWI64APIエラー発生[0x00001000]")
        Me.bccChk_5.UseVisualStyleBackColor = False
        Me.bccChk_4.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_4.Checked = True
        Me.bccChk_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_4.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_4.Location = New System.Drawing.Point(172, 20)
        Me.bccChk_4.Name = "bccChk_4"
        Me.bccChk_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_4.Size = New System.Drawing.Size(161, 14)
        Me.bccChk_4.TabIndex = 152
        Me.bccChk_4.Text = "EVT_BCC_CRW_ERR_BCC_RETRY"
        Me.ToolTip1.SetToolTip(Me.bccChk_4, "BCCエラーリトライオーバー[0x00001000]")
        Me.bccChk_4.UseVisualStyleBackColor = False
        Me.bccChk_3.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_3.Checked = True
        Me.bccChk_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_3.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_3.Location = New System.Drawing.Point(8, 68)
        Me.bccChk_3.Name = "bccChk_3"
        Me.bccChk_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_3.Size = New System.Drawing.Size(163, 14)
        Me.bccChk_3.TabIndex = 151
        Me.bccChk_3.Text = "EVT_BCC_CRW_ERR_DSR"
        Me.ToolTip1.SetToolTip(Me.bccChk_3, "デバイスからの応答待ちタイムアウト" & vbCrLf & "[0x00000400]")
        Me.bccChk_3.UseVisualStyleBackColor = False
        Me.bccChk_2.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_2.Checked = True
        Me.bccChk_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_2.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_2.Location = New System.Drawing.Point(8, 52)
        Me.bccChk_2.Name = "bccChk_2"
        Me.bccChk_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_2.Size = New System.Drawing.Size(180, 16)
        Me.bccChk_2.TabIndex = 150
        Me.bccChk_2.Text = "EVT_BCC_CRW_ERR_CTS_TIMEOUT"
        Me.ToolTip1.SetToolTip(Me.bccChk_2, "CTSオン待ちタイムアウト[0x00000200]")
        Me.bccChk_2.UseVisualStyleBackColor = False
        Me.bccChk_1.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_1.Checked = True
        Me.bccChk_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_1.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_1.Location = New System.Drawing.Point(8, 36)
        Me.bccChk_1.Name = "bccChk_1"
        Me.bccChk_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_1.Size = New System.Drawing.Size(180, 14)
        Me.bccChk_1.TabIndex = 149
        Me.bccChk_1.Text = "EVT_BCC_CRW_ERR_RES_TIMEOUT"
        Me.ToolTip1.SetToolTip(Me.bccChk_1, "デバイスからの受信待ちタイムアウト[0x00000100]")
        Me.bccChk_1.UseVisualStyleBackColor = False
        Me.bccChk_0.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_0.Checked = True
        Me.bccChk_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_0.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_0.Location = New System.Drawing.Point(8, 20)
        Me.bccChk_0.Name = "bccChk_0"
        Me.bccChk_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_0.Size = New System.Drawing.Size(147, 14)
        Me.bccChk_0.TabIndex = 147
        Me.bccChk_0.Text = "EVT_BCC_CRW_RESPONSE"
        Me.ToolTip1.SetToolTip(Me.bccChk_0, "レスポンスデータ受信[0x00000001]")
        Me.bccChk_0.UseVisualStyleBackColor = False
        Me.SetReceiveDataBCCEventProc.BackColor = System.Drawing.SystemColors.Control
        Me.SetReceiveDataBCCEventProc.Cursor = System.Windows.Forms.Cursors.Default
        Me.SetReceiveDataBCCEventProc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SetReceiveDataBCCEventProc.Location = New System.Drawing.Point(5, 20)
        Me.SetReceiveDataBCCEventProc.Name = "SetReceiveDataBCCEventProc"
        Me.SetReceiveDataBCCEventProc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SetReceiveDataBCCEventProc.Size = New System.Drawing.Size(187, 23)
        Me.SetReceiveDataBCCEventProc.TabIndex = 109
        Me.SetReceiveDataBCCEventProc.Text = "crwSetReceiveDataBCCEventProc"
        Me.ToolTip1.SetToolTip(Me.SetReceiveDataBCCEventProc, "レスポンス受信イベントハンドラ登録関数（ポーリングレスポンス受信イベント用のコールバック関数を登録します。）")
        Me.SetReceiveDataBCCEventProc.UseVisualStyleBackColor = False
        Me._repCheck_9.BackColor = System.Drawing.SystemColors.Control
        Me._repCheck_9.Checked = True
        Me._repCheck_9.CheckState = System.Windows.Forms.CheckState.Checked
        Me._repCheck_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._repCheck_9.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._repCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._repCheck_9.Location = New System.Drawing.Point(173, 84)
        Me._repCheck_9.Name = "_repCheck_9"
        Me._repCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._repCheck_9.Size = New System.Drawing.Size(147, 14)
        Me._repCheck_9.TabIndex = 159
        Me._repCheck_9.Text = "EVT_RSP_CRW_CANCELED"
        Me.ToolTip1.SetToolTip(Me._repCheck_9, "ポーリング再送停止メソッドによりポーリング中止" & vbCrLf & "[0x00000008]")
        Me._repCheck_9.UseVisualStyleBackColor = False
        Me.bccChk_7.BackColor = System.Drawing.SystemColors.Control
        Me.bccChk_7.Checked = True
        Me.bccChk_7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bccChk_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.bccChk_7.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bccChk_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bccChk_7.Location = New System.Drawing.Point(172, 68)
        Me.bccChk_7.Name = "bccChk_7"
        Me.bccChk_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bccChk_7.Size = New System.Drawing.Size(161, 14)
        Me.bccChk_7.TabIndex = 157
        Me.bccChk_7.Text = "EVT_BCC_CRW_CANCELED"
        Me.ToolTip1.SetToolTip(Me.bccChk_7, "登録解除によるキャンセル[0x00000008]")
        Me.bccChk_7.UseVisualStyleBackColor = False
        Me._OpSendDataBCC_4.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendDataBCC_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendDataBCC_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendDataBCC_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OpSendDataBCC_4.Location = New System.Drawing.Point(48, 103)
        Me._OpSendDataBCC_4.Name = "_OpSendDataBCC_4"
        Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_4, CType(4, Short))
        Me._OpSendDataBCC_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendDataBCC_4.Size = New System.Drawing.Size(147, 15)
        Me._OpSendDataBCC_4.TabIndex = 282
        Me._OpSendDataBCC_4.TabStop = True
        Me._OpSendDataBCC_4.Text = "crwSetCommEventProc"
        Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_4, "コールバック関数で通信イベントにてレスポンスを取得します（コールバック関数を事前に設定しといてください）")
        Me._OpSendDataBCC_4.UseVisualStyleBackColor = False
        Me.FramecrwComRXBufferClear.BackColor = System.Drawing.SystemColors.Control
        Me.FramecrwComRXBufferClear.Controls.Add(Me.crxbcPortNo)
        Me.FramecrwComRXBufferClear.Controls.Add(Me.ComRXBufferClear)
        Me.FramecrwComRXBufferClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FramecrwComRXBufferClear.Location = New System.Drawing.Point(20, 559)
        Me.FramecrwComRXBufferClear.Name = "FramecrwComRXBufferClear"
        Me.FramecrwComRXBufferClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FramecrwComRXBufferClear.Size = New System.Drawing.Size(211, 48)
        Me.FramecrwComRXBufferClear.TabIndex = 243
        Me.FramecrwComRXBufferClear.TabStop = False
        Me.FramecrwComRXBufferClear.Text = "crwComRXBufferClear"
        Me.crxbcPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.crxbcPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.crxbcPortNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.crxbcPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crxbcPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.crxbcPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.crxbcPortNo.Location = New System.Drawing.Point(8, 18)
        Me.crxbcPortNo.Name = "crxbcPortNo"
        Me.crxbcPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.crxbcPortNo.Size = New System.Drawing.Size(50, 22)
        Me.crxbcPortNo.TabIndex = 263
        Me.RetMsg.AcceptsReturn = True
        Me.RetMsg.BackColor = System.Drawing.Color.White
        Me.RetMsg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RetMsg.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RetMsg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RetMsg.Location = New System.Drawing.Point(316, 579)
        Me.RetMsg.MaxLength = 0
        Me.RetMsg.Name = "RetMsg"
        Me.RetMsg.ReadOnly = True
        Me.RetMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RetMsg.Size = New System.Drawing.Size(257, 23)
        Me.RetMsg.TabIndex = 128
        Me.RetVal.AcceptsReturn = True
        Me.RetVal.BackColor = System.Drawing.SystemColors.Window
        Me.RetVal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RetVal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RetVal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RetVal.Location = New System.Drawing.Point(235, 579)
        Me.RetVal.MaxLength = 0
        Me.RetVal.Name = "RetVal"
        Me.RetVal.ReadOnly = True
        Me.RetVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RetVal.Size = New System.Drawing.Size(78, 23)
        Me.RetVal.TabIndex = 127
        Me.Frame15.BackColor = System.Drawing.SystemColors.Control
        Me.Frame15.Controls.Add(Me.CmbLog)
        Me.Frame15.Controls.Add(Me.opThreadWorker3)
        Me.Frame15.Controls.Add(Me.opThreadWorker2)
        Me.Frame15.Controls.Add(Me.opThreadWorker1)
        Me.Frame15.Controls.Add(Me.opThreadMain)
        Me.Frame15.Controls.Add(Me.Frame7)
        Me.Frame15.Controls.Add(Me.Frame16)
        Me.Frame15.Controls.Add(Me.GroupBox2)
        Me.Frame15.Controls.Add(Me.opParity)
        Me.Frame15.Controls.Add(Me.opDataBit)
        Me.Frame15.Controls.Add(Me.opBaudRate)
        Me.Frame15.Controls.Add(Me.opPortNo)
        Me.Frame15.Controls.Add(Me.OpenPort)
        Me.Frame15.Controls.Add(Me.Label81)
        Me.Frame15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame15.Location = New System.Drawing.Point(20, 0)
        Me.Frame15.Name = "Frame15"
        Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame15.Size = New System.Drawing.Size(637, 125)
        Me.Frame15.TabIndex = 120
        Me.Frame15.TabStop = False
        Me.Frame15.Text = "crwOpenPort"
        Me.CmbLog.FormattingEnabled = True
        Me.CmbLog.Items.AddRange(New Object() {"-1:ﾛｸﾞを出力しない。", " 0:ﾛｸﾞﾌｧｲﾙを出力する。(ｴﾗｰと各情報)", " 1:ﾛｸﾞﾌｧｲﾙを出力する。(ｴﾗｰのみ)", " 2:ﾛｸﾞをﾒﾓﾘに出力する。(ｴﾗｰと各情報)", " 3:ﾛｸﾞをﾒﾓﾘに出力する。(ｴﾗｰのみ)"})
        Me.CmbLog.Location = New System.Drawing.Point(344, 22)
        Me.CmbLog.Name = "CmbLog"
        Me.CmbLog.Size = New System.Drawing.Size(130, 23)
        Me.CmbLog.TabIndex = 252
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NumOfPort)
        Me.Frame7.Controls.Add(Me.PortNames)
        Me.Frame7.Controls.Add(Me.GetPortNames)
        Me.Frame7.Controls.Add(Me.Label45)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(228, 72)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(408, 52)
        Me.Frame7.TabIndex = 247
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "crwGetPortNames"
        Me.NumOfPort.AcceptsReturn = True
        Me.NumOfPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.NumOfPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NumOfPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumOfPort.Location = New System.Drawing.Point(370, 20)
        Me.NumOfPort.MaxLength = 0
        Me.NumOfPort.Name = "NumOfPort"
        Me.NumOfPort.ReadOnly = True
        Me.NumOfPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumOfPort.Size = New System.Drawing.Size(34, 21)
        Me.NumOfPort.TabIndex = 225
        Me.PortNames.AcceptsReturn = True
        Me.PortNames.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PortNames.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PortNames.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PortNames.Location = New System.Drawing.Point(120, 20)
        Me.PortNames.MaxLength = 0
        Me.PortNames.Name = "PortNames"
        Me.PortNames.ReadOnly = True
        Me.PortNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PortNames.Size = New System.Drawing.Size(249, 21)
        Me.PortNames.TabIndex = 224
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(119, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(281, 14)
        Me.Label45.TabIndex = 226
        Me.Label45.Text = "PortNames                                                  Number of Port"
        Me.Frame16.BackColor = System.Drawing.SystemColors.Control
        Me.Frame16.Controls.Add(Me.cpPortNo)
        Me.Frame16.Controls.Add(Me.ClosePort)
        Me.Frame16.Controls.Add(Me.Label90)
        Me.Frame16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame16.Location = New System.Drawing.Point(480, 8)
        Me.Frame16.Name = "Frame16"
        Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame16.Size = New System.Drawing.Size(156, 71)
        Me.Frame16.TabIndex = 246
    End Sub
#End Region
End Class
End Namespace
