Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me._Label28_0.Text = "時間"
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(228, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(83, 12)
        Me.Label27.TabIndex = 90
        Me.Label27.Text = "ﾃﾞｰﾀ数 (/DIV)"
        Me.Label26.BackColor = System.Drawing.Color.Cyan
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(257, 336)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(40, 14)
        Me.Label26.TabIndex = 88
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label25_1.AutoSize = True
        Me._Label25_1.BackColor = System.Drawing.Color.Transparent
        Me._Label25_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label25_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.SetIndex(Me._Label25_1, CType(1, Short))
        Me._Label25_1.Location = New System.Drawing.Point(300, 340)
        Me._Label25_1.Name = "_Label25_1"
        Me._Label25_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label25_1.Size = New System.Drawing.Size(17, 12)
        Me._Label25_1.TabIndex = 87
        Me._Label25_1.Text = "％"
        Me._Label25_0.AutoSize = True
        Me._Label25_0.BackColor = System.Drawing.Color.Transparent
        Me._Label25_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label25_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.SetIndex(Me._Label25_0, CType(0, Short))
        Me._Label25_0.Location = New System.Drawing.Point(204, 336)
        Me._Label25_0.Name = "_Label25_0"
        Me._Label25_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label25_0.Size = New System.Drawing.Size(47, 12)
        Me._Label25_0.TabIndex = 86
        Me._Label25_0.Text = "ﾌﾟﾘﾄﾘｶﾞ"
        Me.Label21.BackColor = System.Drawing.Color.Cyan
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(250, 284)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(50, 14)
        Me.Label21.TabIndex = 61
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(304, 282)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(17, 13)
        Me.Label20.TabIndex = 60
        Me.Label20.Text = "Hz"
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(200, 269)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(77, 12)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "ｻﾝﾌﾟﾘﾝｸﾞ周期"
        Me._Label12_7.AutoSize = True
        Me._Label12_7.BackColor = System.Drawing.Color.Transparent
        Me._Label12_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_7, CType(7, Short))
        Me._Label12_7.Location = New System.Drawing.Point(328, 261)
        Me._Label12_7.Name = "_Label12_7"
        Me._Label12_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_7.Size = New System.Drawing.Size(63, 16)
        Me._Label12_7.TabIndex = 58
        Me._Label12_7.Text = "ch8ﾚﾝｼﾞ"
        Me._Label14_7.BackColor = System.Drawing.Color.Cyan
        Me._Label14_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_7, CType(7, Short))
        Me._Label14_7.Location = New System.Drawing.Point(324, 282)
        Me._Label14_7.Name = "_Label14_7"
        Me._Label14_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_7.Size = New System.Drawing.Size(89, 17)
        Me._Label14_7.TabIndex = 57
        Me._Label14_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label13_3.BackColor = System.Drawing.Color.Transparent
        Me._Label13_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label13_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.SetIndex(Me._Label13_3, CType(3, Short))
        Me._Label13_3.Location = New System.Drawing.Point(432, 234)
        Me._Label13_3.Name = "_Label13_3"
        Me._Label13_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label13_3.Size = New System.Drawing.Size(85, 15)
        Me._Label13_3.TabIndex = 55
        Me._Label13_3.Text = "電流ｸﾗﾝﾌﾟ"
        Me._Label16_3.AutoSize = True
        Me._Label16_3.BackColor = System.Drawing.Color.Transparent
        Me._Label16_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label16_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.SetIndex(Me._Label16_3, CType(3, Short))
        Me._Label16_3.Location = New System.Drawing.Point(484, 266)
        Me._Label16_3.Name = "_Label16_3"
        Me._Label16_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_3.Size = New System.Drawing.Size(75, 12)
        Me._Label16_3.TabIndex = 54
        Me._Label16_3.Text = "A/fs(0.2V)"
        Me._Label13_2.BackColor = System.Drawing.Color.Transparent
        Me._Label13_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label13_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.SetIndex(Me._Label13_2, CType(2, Short))
        Me._Label13_2.Location = New System.Drawing.Point(432, 168)
        Me._Label13_2.Name = "_Label13_2"
        Me._Label13_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label13_2.Size = New System.Drawing.Size(77, 15)
        Me._Label13_2.TabIndex = 52
        Me._Label13_2.Text = "電流ｸﾗﾝﾌﾟ"
        Me._Label16_2.AutoSize = True
        Me._Label16_2.BackColor = System.Drawing.Color.Transparent
        Me._Label16_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label16_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.SetIndex(Me._Label16_2, CType(2, Short))
        Me._Label16_2.Location = New System.Drawing.Point(484, 192)
        Me._Label16_2.Name = "_Label16_2"
        Me._Label16_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_2.Size = New System.Drawing.Size(75, 12)
        Me._Label16_2.TabIndex = 51
        Me._Label16_2.Text = "A/fs(0.2V)"
        Me._Label14_6.BackColor = System.Drawing.Color.Cyan
        Me._Label14_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_6, CType(6, Short))
        Me._Label14_6.Location = New System.Drawing.Point(324, 244)
        Me._Label14_6.Name = "_Label14_6"
        Me._Label14_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_6.Size = New System.Drawing.Size(89, 17)
        Me._Label14_6.TabIndex = 49
        Me._Label14_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label12_6.AutoSize = True
        Me._Label12_6.BackColor = System.Drawing.Color.Transparent
        Me._Label12_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_6, CType(6, Short))
        Me._Label12_6.Location = New System.Drawing.Point(328, 226)
        Me._Label12_6.Name = "_Label12_6"
        Me._Label12_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_6.Size = New System.Drawing.Size(79, 19)
        Me._Label12_6.TabIndex = 48
        Me._Label12_6.Text = "ch7ﾚﾝｼﾞ"
        Me._Label14_5.BackColor = System.Drawing.Color.Cyan
        Me._Label14_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_5, CType(5, Short))
        Me._Label14_5.Location = New System.Drawing.Point(324, 206)
        Me._Label14_5.Name = "_Label14_5"
        Me._Label14_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_5.Size = New System.Drawing.Size(89, 17)
        Me._Label14_5.TabIndex = 47
        Me._Label14_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label12_5.BackColor = System.Drawing.Color.Transparent
        Me._Label12_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_5, CType(5, Short))
        Me._Label12_5.Location = New System.Drawing.Point(324, 188)
        Me._Label12_5.Name = "_Label12_5"
        Me._Label12_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_5.Size = New System.Drawing.Size(73, 17)
        Me._Label12_5.TabIndex = 46
        Me._Label12_5.Text = "ch6ﾚﾝｼﾞ"
        Me._Label14_4.BackColor = System.Drawing.Color.Cyan
        Me._Label14_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_4, CType(4, Short))
        Me._Label14_4.Location = New System.Drawing.Point(324, 168)
        Me._Label14_4.Name = "_Label14_4"
        Me._Label14_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_4.Size = New System.Drawing.Size(89, 17)
        Me._Label14_4.TabIndex = 45
        Me._Label14_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label12_4.BackColor = System.Drawing.Color.Transparent
        Me._Label12_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_4, CType(4, Short))
        Me._Label12_4.Location = New System.Drawing.Point(328, 152)
        Me._Label12_4.Name = "_Label12_4"
        Me._Label12_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_4.Size = New System.Drawing.Size(77, 17)
        Me._Label12_4.TabIndex = 44
        Me._Label12_4.Text = "ch5ﾚﾝｼﾞ"
        Me.LabASn.BackColor = System.Drawing.Color.Cyan
        Me.LabASn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabASn.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabASn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabASn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabASn.Location = New System.Drawing.Point(255, 252)
        Me.LabASn.Name = "LabASn"
        Me.LabASn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabASn.Size = New System.Drawing.Size(50, 14)
        Me.LabASn.TabIndex = 43
        Me.LabASn.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelAN.AutoSize = True
        Me.LabelAN.BackColor = System.Drawing.Color.Transparent
        Me.LabelAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAN.Location = New System.Drawing.Point(197, 252)
        Me.LabelAN.Name = "LabelAN"
        Me.LabelAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelAN.Size = New System.Drawing.Size(59, 12)
        Me.LabelAN.TabIndex = 42
        Me.LabelAN.Text = "全ｻﾝﾌﾟﾙ数"
        Me._Label17_2.AutoSize = True
        Me._Label17_2.BackColor = System.Drawing.Color.Transparent
        Me._Label17_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.SetIndex(Me._Label17_2, CType(2, Short))
        Me._Label17_2.Location = New System.Drawing.Point(304, 254)
        Me._Label17_2.Name = "_Label17_2"
        Me._Label17_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_2.Size = New System.Drawing.Size(17, 12)
        Me._Label17_2.TabIndex = 41
        Me._Label17_2.Text = "回"
        Me._Label17_1.AutoSize = True
        Me._Label17_1.BackColor = System.Drawing.Color.Transparent
        Me._Label17_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.SetIndex(Me._Label17_1, CType(1, Short))
        Me._Label17_1.Location = New System.Drawing.Point(300, 320)
        Me._Label17_1.Name = "_Label17_1"
        Me._Label17_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_1.Size = New System.Drawing.Size(17, 12)
        Me._Label17_1.TabIndex = 40
        Me._Label17_1.Text = "回"
        Me._Label17_0.AutoSize = True
        Me._Label17_0.BackColor = System.Drawing.Color.Transparent
        Me._Label17_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.SetIndex(Me._Label17_0, CType(0, Short))
        Me._Label17_0.Location = New System.Drawing.Point(308, 232)
        Me._Label17_0.Name = "_Label17_0"
        Me._Label17_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_0.Size = New System.Drawing.Size(17, 12)
        Me._Label17_0.TabIndex = 39
        Me._Label17_0.Text = "秒"
        Me.LabelN.AutoSize = True
        Me.LabelN.BackColor = System.Drawing.Color.Transparent
        Me.LabelN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelN.Location = New System.Drawing.Point(200, 301)
        Me.LabelN.Name = "LabelN"
        Me.LabelN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelN.Size = New System.Drawing.Size(77, 12)
        Me.LabelN.TabIndex = 38
        Me.LabelN.Text = "1出力ｻﾝﾌﾟﾙ数"
        Me.Lab1OutN.BackColor = System.Drawing.Color.Cyan
        Me.Lab1OutN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lab1OutN.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lab1OutN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lab1OutN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lab1OutN.Location = New System.Drawing.Point(254, 316)
        Me.Lab1OutN.Name = "Lab1OutN"
        Me.Lab1OutN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lab1OutN.Size = New System.Drawing.Size(40, 14)
        Me.Lab1OutN.TabIndex = 37
        Me.Lab1OutN.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelT.AutoSize = True
        Me.LabelT.BackColor = System.Drawing.Color.Transparent
        Me.LabelT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelT.Location = New System.Drawing.Point(200, 232)
        Me.LabelT.Name = "LabelT"
        Me.LabelT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelT.Size = New System.Drawing.Size(53, 12)
        Me.LabelT.TabIndex = 36
        Me.LabelT.Text = "測定時間"
        Me.LabSTim.BackColor = System.Drawing.Color.Cyan
        Me.LabSTim.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabSTim.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabSTim.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabSTim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabSTim.Location = New System.Drawing.Point(268, 228)
        Me.LabSTim.Name = "LabSTim"
        Me.LabSTim.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabSTim.Size = New System.Drawing.Size(40, 14)
        Me.LabSTim.TabIndex = 35
        Me.LabSTim.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label16_1.AutoSize = True
        Me._Label16_1.BackColor = System.Drawing.Color.Transparent
        Me._Label16_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label16_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.SetIndex(Me._Label16_1, CType(1, Short))
        Me._Label16_1.Location = New System.Drawing.Point(488, 124)
        Me._Label16_1.Name = "_Label16_1"
        Me._Label16_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_1.Size = New System.Drawing.Size(75, 12)
        Me._Label16_1.TabIndex = 34
        Me._Label16_1.Text = "A/fs(0.2V)"
        Me._Label13_1.BackColor = System.Drawing.Color.Transparent
        Me._Label13_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label13_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.SetIndex(Me._Label13_1, CType(1, Short))
        Me._Label13_1.Location = New System.Drawing.Point(436, 96)
        Me._Label13_1.Name = "_Label13_1"
        Me._Label13_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label13_1.Size = New System.Drawing.Size(65, 15)
        Me._Label13_1.TabIndex = 33
        Me._Label13_1.Text = "電流ｸﾗﾝﾌﾟ"
        Me._Label16_0.AutoSize = True
        Me._Label16_0.BackColor = System.Drawing.Color.Transparent
        Me._Label16_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label16_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.SetIndex(Me._Label16_0, CType(0, Short))
        Me._Label16_0.Location = New System.Drawing.Point(508, 48)
        Me._Label16_0.Name = "_Label16_0"
        Me._Label16_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_0.Size = New System.Drawing.Size(18, 12)
        Me._Label16_0.TabIndex = 31
        Me._Label16_0.Text = "倍"
        Me._Label15_3.BackColor = System.Drawing.Color.Cyan
        Me._Label15_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label15_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label15_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.SetIndex(Me._Label15_3, CType(3, Short))
        Me._Label15_3.Location = New System.Drawing.Point(232, 116)
        Me._Label15_3.Name = "_Label15_3"
        Me._Label15_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_3.Size = New System.Drawing.Size(77, 17)
        Me._Label15_3.TabIndex = 30
        Me._Label15_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label15_2.BackColor = System.Drawing.Color.Cyan
        Me._Label15_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label15_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label15_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.SetIndex(Me._Label15_2, CType(2, Short))
        Me._Label15_2.Location = New System.Drawing.Point(232, 84)
        Me._Label15_2.Name = "_Label15_2"
        Me._Label15_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_2.Size = New System.Drawing.Size(77, 17)
        Me._Label15_2.TabIndex = 29
        Me._Label15_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label15_1.BackColor = System.Drawing.Color.Cyan
        Me._Label15_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label15_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label15_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.SetIndex(Me._Label15_1, CType(1, Short))
        Me._Label15_1.Location = New System.Drawing.Point(232, 52)
        Me._Label15_1.Name = "_Label15_1"
        Me._Label15_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_1.Size = New System.Drawing.Size(77, 17)
        Me._Label15_1.TabIndex = 28
        Me._Label15_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label15_0.BackColor = System.Drawing.Color.Cyan
        Me._Label15_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label15_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label15_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.SetIndex(Me._Label15_0, CType(0, Short))
        Me._Label15_0.Location = New System.Drawing.Point(232, 16)
        Me._Label15_0.Name = "_Label15_0"
        Me._Label15_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_0.Size = New System.Drawing.Size(77, 21)
        Me._Label15_0.TabIndex = 27
        Me._Label15_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label14_3.BackColor = System.Drawing.Color.Cyan
        Me._Label14_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_3, CType(3, Short))
        Me._Label14_3.Location = New System.Drawing.Point(324, 132)
        Me._Label14_3.Name = "_Label14_3"
        Me._Label14_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_3.Size = New System.Drawing.Size(89, 15)
        Me._Label14_3.TabIndex = 26
        Me._Label14_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label14_2.BackColor = System.Drawing.Color.Cyan
        Me._Label14_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_2, CType(2, Short))
        Me._Label14_2.Location = New System.Drawing.Point(324, 96)
        Me._Label14_2.Name = "_Label14_2"
        Me._Label14_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_2.Size = New System.Drawing.Size(89, 17)
        Me._Label14_2.TabIndex = 25
        Me._Label14_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label14_1.BackColor = System.Drawing.Color.Cyan
        Me._Label14_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_1, CType(1, Short))
        Me._Label14_1.Location = New System.Drawing.Point(324, 56)
        Me._Label14_1.Name = "_Label14_1"
        Me._Label14_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_1.Size = New System.Drawing.Size(89, 17)
        Me._Label14_1.TabIndex = 24
        Me._Label14_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label14_0.BackColor = System.Drawing.Color.Cyan
        Me._Label14_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label14_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label14_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label14_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.SetIndex(Me._Label14_0, CType(0, Short))
        Me._Label14_0.Location = New System.Drawing.Point(324, 18)
        Me._Label14_0.Name = "_Label14_0"
        Me._Label14_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label14_0.Size = New System.Drawing.Size(89, 17)
        Me._Label14_0.TabIndex = 23
        Me._Label14_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label13_0.BackColor = System.Drawing.Color.Transparent
        Me._Label13_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label13_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.SetIndex(Me._Label13_0, CType(0, Short))
        Me._Label13_0.Location = New System.Drawing.Point(440, 24)
        Me._Label13_0.Name = "_Label13_0"
        Me._Label13_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label13_0.Size = New System.Drawing.Size(57, 25)
        Me._Label13_0.TabIndex = 21
        Me._Label13_0.Text = "ＰＴ比"
        Me._Label12_3.BackColor = System.Drawing.Color.Transparent
        Me._Label12_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_3, CType(3, Short))
        Me._Label12_3.Location = New System.Drawing.Point(328, 112)
        Me._Label12_3.Name = "_Label12_3"
        Me._Label12_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_3.Size = New System.Drawing.Size(89, 17)
        Me._Label12_3.TabIndex = 20
        Me._Label12_3.Text = "ch4ﾚﾝｼﾞ"
        Me._Label12_2.BackColor = System.Drawing.Color.Transparent
        Me._Label12_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_2, CType(2, Short))
        Me._Label12_2.Location = New System.Drawing.Point(328, 80)
        Me._Label12_2.Name = "_Label12_2"
        Me._Label12_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_2.Size = New System.Drawing.Size(81, 17)
        Me._Label12_2.TabIndex = 19
        Me._Label12_2.Text = "ch3ﾚﾝｼﾞ"
        Me._Label12_1.BackColor = System.Drawing.Color.Transparent
        Me._Label12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me._Label12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_1, CType(1, Short))
        Me._Label12_1.Location = New System.Drawing.Point(324, 40)
        Me._Label12_1.Name = "_Label12_1"
        Me._Label12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_1.Size = New System.Drawing.Size(81, 17)
        Me._Label12_1.TabIndex = 18
        Me._Label12_1.Text = "ch2ﾚﾝｼﾞ"
        Me._Label12_0.BackColor = System.Drawing.Color.Transparent
        Me._Label12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.SetIndex(Me._Label12_0, CType(0, Short))
        Me._Label12_0.Location = New System.Drawing.Point(324, 0)
        Me._Label12_0.Name = "_Label12_0"
        Me._Label12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_0.Size = New System.Drawing.Size(73, 17)
        Me._Label12_0.TabIndex = 17
        Me._Label12_0.Text = "ch1ﾚﾝｼﾞ"
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(4, 452)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "出力ファイル名"
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(232, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "時間軸"
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(232, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "記録長  DIV"
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(232, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(77, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "測定開始時間"
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(228, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "測定開始年月日"
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(4, 408)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "選択ファイル名"
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(-2, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "ファイル"
        Me.Label1.BackColor = System.Drawing.Color.Cyan
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 428)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(525, 21)
        Me.Label1.TabIndex = 3
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(222, 36)
        Me.Label2.TabIndex = 279
        Me.Button2.AutoSize = True
        Me.Button2.Location = New System.Drawing.Point(6, -1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(207, 22)
        Me.Button2.TabIndex = 278
        Me.Button2.Text = "入力ファイル(ディレクトリー)指定"
        Me.Button2.UseVisualStyleBackColor = True
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(3, 93)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(191, 304)
        Me.ListBox1.TabIndex = 280
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(200, 452)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(189, 29)
        Me.Label41.TabIndex = 281
        Me.Label41.Text = "データロード中"
        Me.Label41.Visible = False
        Me.GroupBox1.Location = New System.Drawing.Point(418, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(14, 51)
        Me.GroupBox1.TabIndex = 282
        Me.GroupBox1.TabStop = False
        Me.GroupBox2.Location = New System.Drawing.Point(416, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(14, 65)
        Me.GroupBox2.TabIndex = 283
        Me.GroupBox2.TabStop = False
        Me.GroupBox3.Location = New System.Drawing.Point(416, 164)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(16, 55)
        Me.GroupBox3.TabIndex = 284
        Me.GroupBox3.TabStop = False
        Me.GroupBox4.Location = New System.Drawing.Point(416, 238)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(14, 60)
        Me.GroupBox4.TabIndex = 285
        Me.GroupBox4.TabStop = False
        Me.GroupBox5.Location = New System.Drawing.Point(655, 238)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(14, 60)
        Me.GroupBox5.TabIndex = 289
        Me.GroupBox5.TabStop = False
        Me.GroupBox6.Location = New System.Drawing.Point(655, 164)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(16, 55)
        Me.GroupBox6.TabIndex = 288
        Me.GroupBox6.TabStop = False
        Me.GroupBox7.Location = New System.Drawing.Point(655, 81)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(14, 65)
        Me.GroupBox7.TabIndex = 287
        Me.GroupBox7.TabStop = False
        Me.GroupBox8.Location = New System.Drawing.Point(657, 19)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(14, 51)
        Me.GroupBox8.TabIndex = 286
        Me.GroupBox8.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(819, 505)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me._Label14_13)
        Me.Controls.Add(Me._Check17_15)
        Me.Controls.Add(Me._Check17_14)
        Me.Controls.Add(Me._Check17_13)
        Me.Controls.Add(Me._Check17_12)
        Me.Controls.Add(Me._Check17_11)
        Me.Controls.Add(Me._Check17_10)
        Me.Controls.Add(Me._Check17_9)
        Me.Controls.Add(Me._Check17_8)
        Me.Controls.Add(Me._Check17_7)
        Me.Controls.Add(Me._Check17_6)
        Me.Controls.Add(Me._Check17_5)
        Me.Controls.Add(Me._Check17_4)
        Me.Controls.Add(Me._Check17_3)
        Me.Controls.Add(Me._Check17_2)
        Me.Controls.Add(Me._Check17_1)
        Me.Controls.Add(Me._Check17_0)
        Me.Controls.Add(Me._Combo1_15)
        Me.Controls.Add(Me._Combo1_14)
        Me.Controls.Add(Me._Combo1_13)
        Me.Controls.Add(Me._Combo1_12)
        Me.Controls.Add(Me._Combo1_11)
        Me.Controls.Add(Me._Combo1_10)
        Me.Controls.Add(Me._Combo1_9)
        Me.Controls.Add(Me._Combo1_6)
        Me.Controls.Add(Me._Combo1_5)
        Me.Controls.Add(Me._Combo1_4)
        Me.Controls.Add(Me._Combo1_3)
        Me.Controls.Add(Me._Combo1_2)
        Me.Controls.Add(Me._Combo1_1)
        Me.Controls.Add(Me._Combo1_0)
        Me.Controls.Add(Me.Check16)
        Me.Controls.Add(Me.Check4)
        Me.Controls.Add(Me._Check12_1)
        Me.Controls.Add(Me._Check12_0)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me._Text3_15)
        Me.Controls.Add(Me._Text3_14)
        Me.Controls.Add(Me._Text7_7)
        Me.Controls.Add(Me._Frame5_6)
        Me.Controls.Add(Me._Text3_13)
        Me.Controls.Add(Me._Text3_12)
        Me.Controls.Add(Me._Text7_6)
        Me.Controls.Add(Me._Frame5_5)
        Me.Controls.Add(Me._Text3_11)
        Me.Controls.Add(Me._Text3_10)
        Me.Controls.Add(Me._Text7_5)
        Me.Controls.Add(Me._Frame5_4)
        Me.Controls.Add(Me.Check10)
        Me.Controls.Add(Me._Frame5_3)
        Me.Controls.Add(Me._Frame5_2)
        Me.Controls.Add(Me._Frame5_1)
        Me.Controls.Add(Me._Frame5_0)
        Me.Controls.Add(Me._Text7_4)
        Me.Controls.Add(Me._Text3_8)
        Me.Controls.Add(Me._Text3_9)
        Me.Controls.Add(Me._Text3_7)
        Me.Controls.Add(Me._Text3_6)
        Me.Controls.Add(Me._Text3_5)
        Me.Controls.Add(Me._Text3_4)
        Me.Controls.Add(Me._Text3_3)
        Me.Controls.Add(Me._Text3_2)
        Me.Controls.Add(Me._Text3_1)
        Me.Controls.Add(Me._Text3_0)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me._Text7_3)
        Me.Controls.Add(Me._Text7_2)
        Me.Controls.Add(Me._Text7_1)
        Me.Controls.Add(Me._Text7_0)
        Me.Controls.Add(Me.Command10)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me._Frame6_0)
        Me.Controls.Add(Me._Frame6_1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me._Label15_4)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me._Label30_15)
        Me.Controls.Add(Me._Label30_14)
        Me.Controls.Add(Me._Label12_15)
        Me.Controls.Add(Me._Label14_15)
        Me.Controls.Add(Me._Label13_7)
        Me.Controls.Add(Me._Label16_7)
        Me.Controls.Add(Me._Label14_14)
        Me.Controls.Add(Me._Label12_14)
        Me.Controls.Add(Me._Label30_13)
        Me.Controls.Add(Me._Label30_12)
        Me.Controls.Add(Me._Label12_13)
        Me.Controls.Add(Me._Label13_6)
        Me.Controls.Add(Me._Label16_6)
        Me.Controls.Add(Me._Label14_12)
        Me.Controls.Add(Me._Label12_12)
        Me.Controls.Add(Me._Label30_11)
        Me.Controls.Add(Me._Label30_10)
        Me.Controls.Add(Me._Label12_11)
        Me.Controls.Add(Me._Label14_11)
        Me.Controls.Add(Me._Label13_5)
        Me.Controls.Add(Me._Label16_5)
        Me.Controls.Add(Me._Label14_10)
        Me.Controls.Add(Me._Label12_10)
        Me.Controls.Add(Me._Label12_8)
        Me.Controls.Add(Me._Label14_8)
        Me.Controls.Add(Me._Label16_4)
        Me.Controls.Add(Me._Label13_4)
        Me.Controls.Add(Me._Label14_9)
        Me.Controls.Add(Me._Label12_9)
        Me.Controls.Add(Me._Label30_8)
        Me.Controls.Add(Me._Label30_9)
        Me.Controls.Add(Me._Label30_7)
        Me.Controls.Add(Me._Label30_6)
        Me.Controls.Add(Me._Label30_5)
        Me.Controls.Add(Me._Label30_4)
        Me.Controls.Add(Me._Label30_3)
        Me.Controls.Add(Me._Label30_2)
        Me.Controls.Add(Me._Label30_1)
        Me.Controls.Add(Me._Label30_0)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me._Label28_1)
        Me.Controls.Add(Me.V_Div)
        Me.Controls.Add(Me.T_Div)
        Me.Controls.Add(Me._Label28_0)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me._Label25_1)
        Me.Controls.Add(Me._Label25_0)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me._Label12_7)
        Me.Controls.Add(Me._Label14_7)
        Me.Controls.Add(Me._Label13_3)
        Me.Controls.Add(Me._Label16_3)
        Me.Controls.Add(Me._Label13_2)
        Me.Controls.Add(Me._Label16_2)
        Me.Controls.Add(Me._Label14_6)
        Me.Controls.Add(Me._Label12_6)
        Me.Controls.Add(Me._Label14_5)
        Me.Controls.Add(Me._Label12_5)
        Me.Controls.Add(Me._Label14_4)
        Me.Controls.Add(Me._Label12_4)
        Me.Controls.Add(Me.LabASn)
        Me.Controls.Add(Me.LabelAN)
        Me.Controls.Add(Me._Label17_2)
        Me.Controls.Add(Me._Label17_1)
        Me.Controls.Add(Me._Label17_0)
        Me.Controls.Add(Me.LabelN)
        Me.Controls.Add(Me.Lab1OutN)
        Me.Controls.Add(Me.LabelT)
        Me.Controls.Add(Me.LabSTim)
        Me.Controls.Add(Me._Label16_1)
        Me.Controls.Add(Me._Label13_1)
        Me.Controls.Add(Me._Label16_0)
        Me.Controls.Add(Me._Label15_3)
        Me.Controls.Add(Me._Label15_2)
        Me.Controls.Add(Me._Label15_1)
        Me.Controls.Add(Me._Label15_0)
        Me.Controls.Add(Me._Label14_3)
        Me.Controls.Add(Me._Label14_2)
        Me.Controls.Add(Me._Label14_1)
        Me.Controls.Add(Me._Label14_0)
        Me.Controls.Add(Me._Label13_0)
        Me.Controls.Add(Me._Label12_3)
        Me.Controls.Add(Me._Label12_2)
        Me.Controls.Add(Me._Label12_1)
        Me.Controls.Add(Me._Label12_0)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._Combo1_7)
        Me.Controls.Add(Me._Combo1_8)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 32)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "8808-35-40-41-47-61-80用 有効・無効電力および電圧・電流変動解析ソフト(2028/10/0" &
    "7)  XXBit  By.K.Tanaka"
        Me._Frame5_6.ResumeLayout(False)
        Me._Frame5_5.ResumeLayout(False)
        Me._Frame5_4.ResumeLayout(False)
        Me._Frame5_3.ResumeLayout(False)
        Me._Frame5_2.ResumeLayout(False)
        Me._Frame5_1.ResumeLayout(False)
        Me._Frame5_0.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me._Frame6_0.ResumeLayout(False)
        Me._Frame6_0.PerformLayout()
        Me._Frame6_1.ResumeLayout(False)
        Me._Frame6_1.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        CType(Me.Check12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Check17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Check7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Check8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Check9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
