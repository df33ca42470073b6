Partial Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		Me.Check9.SetIndex(_Check9_5, CType(5, Short))
		Me._Check9_5.Location = New System.Drawing.Point(4, 32)
		Me._Check9_5.Name = "_Check9_5"
		Me._Check9_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check9_5.Size = New System.Drawing.Size(69, 12)
		Me._Check9_5.TabIndex = 164
		Me._Check9_5.Text = "Y-Δ-30"
		Me._Check9_5.UseVisualStyleBackColor = False
		Me._Text3_11.AcceptsReturn = True
		Me._Text3_11.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_11, CType(11, Short))
		Me._Text3_11.Location = New System.Drawing.Point(664, 136)
		Me._Text3_11.MaxLength = 0
		Me._Text3_11.Name = "_Text3_11"
		Me._Text3_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_11.Size = New System.Drawing.Size(61, 19)
		Me._Text3_11.TabIndex = 154
		Me._Text3_11.Text = "1"
		Me._Text3_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_11.Visible = False
		Me._Text3_10.AcceptsReturn = True
		Me._Text3_10.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_10, CType(10, Short))
		Me._Text3_10.Location = New System.Drawing.Point(664, 96)
		Me._Text3_10.MaxLength = 0
		Me._Text3_10.Name = "_Text3_10"
		Me._Text3_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_10.Size = New System.Drawing.Size(61, 19)
		Me._Text3_10.TabIndex = 153
		Me._Text3_10.Text = "1"
		Me._Text3_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_10.Visible = False
		Me._Text7_5.AcceptsReturn = True
		Me._Text7_5.BackColor = System.Drawing.SystemColors.Window
		Me._Text7_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text7_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Text7_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(_Text7_5, CType(5, Short))
		Me._Text7_5.Location = New System.Drawing.Point(676, 116)
		Me._Text7_5.MaxLength = 0
		Me._Text7_5.Name = "_Text7_5"
		Me._Text7_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text7_5.Size = New System.Drawing.Size(45, 22)
		Me._Text7_5.TabIndex = 152
		Me._Text7_5.Text = "200"
		Me._Text7_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._Frame5_4.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Frame5_4.Controls.Add(Me._Check7_4)
		Me._Frame5_4.Controls.Add(Me._Check8_4)
		Me._Frame5_4.Controls.Add(Me._Check9_4)
		Me._Frame5_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Frame5_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(_Frame5_4, CType(4, Short))
		Me._Frame5_4.Location = New System.Drawing.Point(728, 76)
		Me._Frame5_4.Name = "_Frame5_4"
		Me._Frame5_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_4.Size = New System.Drawing.Size(73, 45)
		Me._Frame5_4.TabIndex = 148
		Me._Check7_4.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check7_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check7_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Check7_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check7.SetIndex(_Check7_4, CType(4, Short))
		Me._Check7_4.Location = New System.Drawing.Point(4, 0)
		Me._Check7_4.Name = "_Check7_4"
		Me._Check7_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check7_4.Size = New System.Drawing.Size(73, 17)
		Me._Check7_4.TabIndex = 151
		Me._Check7_4.Text = "極性反転"
		Me._Check7_4.UseVisualStyleBackColor = False
		Me._Check8_4.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check8_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check8_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check8.SetIndex(_Check8_4, CType(4, Short))
		Me._Check8_4.Location = New System.Drawing.Point(4, 16)
		Me._Check8_4.Name = "_Check8_4"
		Me._Check8_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check8_4.Size = New System.Drawing.Size(73, 17)
		Me._Check8_4.TabIndex = 150
		Me._Check8_4.Text = "Y-Δ+30"
		Me._Check8_4.UseVisualStyleBackColor = False
		Me._Check9_4.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check9_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check9_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check9.SetIndex(_Check9_4, CType(4, Short))
		Me._Check9_4.Location = New System.Drawing.Point(4, 32)
		Me._Check9_4.Name = "_Check9_4"
		Me._Check9_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check9_4.Size = New System.Drawing.Size(69, 12)
		Me._Check9_4.TabIndex = 149
		Me._Check9_4.Text = "Y-Δ-30"
		Me._Check9_4.UseVisualStyleBackColor = False
		Me.Check10.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.Check10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check10.Location = New System.Drawing.Point(668, 472)
		Me.Check10.Name = "Check10"
		Me.Check10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check10.Size = New System.Drawing.Size(69, 30)
		Me.Check10.TabIndex = 147
		Me.Check10.Text = "統計処理のみ出力"
		Me.Check10.UseVisualStyleBackColor = False
		Me._Frame5_3.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Frame5_3.Controls.Add(Me._Check9_3)
		Me._Frame5_3.Controls.Add(Me._Check8_3)
		Me._Frame5_3.Controls.Add(Me._Check7_3)
		Me._Frame5_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Frame5_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(_Frame5_3, CType(3, Short))
		Me._Frame5_3.Location = New System.Drawing.Point(728, 0)
		Me._Frame5_3.Name = "_Frame5_3"
		Me._Frame5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_3.Size = New System.Drawing.Size(73, 45)
		Me._Frame5_3.TabIndex = 143
		Me._Check9_3.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check9_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check9_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check9.SetIndex(_Check9_3, CType(3, Short))
		Me._Check9_3.Location = New System.Drawing.Point(4, 32)
		Me._Check9_3.Name = "_Check9_3"
		Me._Check9_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check9_3.Size = New System.Drawing.Size(69, 12)
		Me._Check9_3.TabIndex = 146
		Me._Check9_3.Text = "Y-Δ-30"
		Me._Check9_3.UseVisualStyleBackColor = False
		Me._Check8_3.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check8_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check8_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check8.SetIndex(_Check8_3, CType(3, Short))
		Me._Check8_3.Location = New System.Drawing.Point(4, 16)
		Me._Check8_3.Name = "_Check8_3"
		Me._Check8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check8_3.Size = New System.Drawing.Size(73, 17)
		Me._Check8_3.TabIndex = 145
		Me._Check8_3.Text = "Y-Δ+30"
		Me._Check8_3.UseVisualStyleBackColor = False
		Me._Check7_3.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check7_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check7_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Check7_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check7.SetIndex(_Check7_3, CType(3, Short))
		Me._Check7_3.Location = New System.Drawing.Point(4, 0)
		Me._Check7_3.Name = "_Check7_3"
		Me._Check7_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check7_3.Size = New System.Drawing.Size(73, 17)
		Me._Check7_3.TabIndex = 144
		Me._Check7_3.Text = "極性反転"
		Me._Check7_3.UseVisualStyleBackColor = False
		Me._Frame5_2.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Frame5_2.Controls.Add(Me._Check7_2)
		Me._Frame5_2.Controls.Add(Me._Check8_2)
		Me._Frame5_2.Controls.Add(Me._Check9_2)
		Me._Frame5_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Frame5_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(_Frame5_2, CType(2, Short))
		Me._Frame5_2.Location = New System.Drawing.Point(488, 218)
		Me._Frame5_2.Name = "_Frame5_2"
		Me._Frame5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_2.Size = New System.Drawing.Size(73, 45)
		Me._Frame5_2.TabIndex = 139
		Me._Check7_2.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check7_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check7_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Check7_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check7.SetIndex(_Check7_2, CType(2, Short))
		Me._Check7_2.Location = New System.Drawing.Point(4, 0)
		Me._Check7_2.Name = "_Check7_2"
		Me._Check7_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check7_2.Size = New System.Drawing.Size(73, 17)
		Me._Check7_2.TabIndex = 142
		Me._Check7_2.Text = "極性反転"
		Me._Check7_2.UseVisualStyleBackColor = False
		Me._Check8_2.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check8_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check8_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check8.SetIndex(_Check8_2, CType(2, Short))
		Me._Check8_2.Location = New System.Drawing.Point(4, 16)
		Me._Check8_2.Name = "_Check8_2"
		Me._Check8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check8_2.Size = New System.Drawing.Size(73, 17)
		Me._Check8_2.TabIndex = 141
		Me._Check8_2.Text = "Y-Δ+30"
		Me._Check8_2.UseVisualStyleBackColor = False
		Me._Check9_2.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check9_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check9_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check9.SetIndex(_Check9_2, CType(2, Short))
		Me._Check9_2.Location = New System.Drawing.Point(4, 32)
		Me._Check9_2.Name = "_Check9_2"
		Me._Check9_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check9_2.Size = New System.Drawing.Size(69, 12)
		Me._Check9_2.TabIndex = 140
		Me._Check9_2.Text = "Y-Δ-30"
		Me._Check9_2.UseVisualStyleBackColor = False
		Me._Frame5_1.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Frame5_1.Controls.Add(Me._Check7_1)
		Me._Frame5_1.Controls.Add(Me._Check8_1)
		Me._Frame5_1.Controls.Add(Me._Check9_1)
		Me._Frame5_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Frame5_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(_Frame5_1, CType(1, Short))
		Me._Frame5_1.Location = New System.Drawing.Point(488, 148)
		Me._Frame5_1.Name = "_Frame5_1"
		Me._Frame5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_1.Size = New System.Drawing.Size(73, 45)
		Me._Frame5_1.TabIndex = 135
		Me._Check7_1.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check7_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check7_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Check7_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check7.SetIndex(_Check7_1, CType(1, Short))
		Me._Check7_1.Location = New System.Drawing.Point(4, 0)
		Me._Check7_1.Name = "_Check7_1"
		Me._Check7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check7_1.Size = New System.Drawing.Size(69, 17)
		Me._Check7_1.TabIndex = 138
		Me._Check7_1.Text = "極性反転"
		Me._Check7_1.UseVisualStyleBackColor = False
		Me._Check8_1.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check8_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check8_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check8.SetIndex(_Check8_1, CType(1, Short))
		Me._Check8_1.Location = New System.Drawing.Point(4, 16)
		Me._Check8_1.Name = "_Check8_1"
		Me._Check8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check8_1.Size = New System.Drawing.Size(73, 17)
		Me._Check8_1.TabIndex = 137
		Me._Check8_1.Text = "Y-Δ+30"
		Me._Check8_1.UseVisualStyleBackColor = False
		Me._Check9_1.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check9_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check9_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check9.SetIndex(_Check9_1, CType(1, Short))
		Me._Check9_1.Location = New System.Drawing.Point(4, 32)
		Me._Check9_1.Name = "_Check9_1"
		Me._Check9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check9_1.Size = New System.Drawing.Size(65, 12)
		Me._Check9_1.TabIndex = 136
		Me._Check9_1.Text = "Y-Δ-30"
		Me._Check9_1.UseVisualStyleBackColor = False
		Me._Frame5_0.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Frame5_0.Controls.Add(Me._Check9_0)
		Me._Frame5_0.Controls.Add(Me._Check8_0)
		Me._Frame5_0.Controls.Add(Me._Check7_0)
		Me._Frame5_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Frame5_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(_Frame5_0, CType(0, Short))
		Me._Frame5_0.Location = New System.Drawing.Point(488, 76)
		Me._Frame5_0.Name = "_Frame5_0"
		Me._Frame5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_0.Size = New System.Drawing.Size(73, 49)
		Me._Frame5_0.TabIndex = 131
		Me._Check9_0.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check9_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check9_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check9.SetIndex(_Check9_0, CType(0, Short))
		Me._Check9_0.Location = New System.Drawing.Point(4, 32)
		Me._Check9_0.Name = "_Check9_0"
		Me._Check9_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check9_0.Size = New System.Drawing.Size(73, 12)
		Me._Check9_0.TabIndex = 134
		Me._Check9_0.Text = "Y-Δ-30"
		Me._Check9_0.UseVisualStyleBackColor = False
		Me._Check8_0.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check8_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check8_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check8.SetIndex(_Check8_0, CType(0, Short))
		Me._Check8_0.Location = New System.Drawing.Point(4, 16)
		Me._Check8_0.Name = "_Check8_0"
		Me._Check8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check8_0.Size = New System.Drawing.Size(65, 17)
		Me._Check8_0.TabIndex = 133
		Me._Check8_0.Text = "Y-Δ+30"
		Me._Check8_0.UseVisualStyleBackColor = False
		Me._Check7_0.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Check7_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check7_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Check7_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check7.SetIndex(_Check7_0, CType(0, Short))
		Me._Check7_0.Location = New System.Drawing.Point(4, 0)
		Me._Check7_0.Name = "_Check7_0"
		Me._Check7_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check7_0.Size = New System.Drawing.Size(69, 17)
		Me._Check7_0.TabIndex = 132
		Me._Check7_0.Text = "極性反転"
		Me._Check7_0.UseVisualStyleBackColor = False
		Me._Text7_4.AcceptsReturn = True
		Me._Text7_4.BackColor = System.Drawing.SystemColors.Window
		Me._Text7_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text7_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Text7_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(_Text7_4, CType(4, Short))
		Me._Text7_4.Location = New System.Drawing.Point(676, 40)
		Me._Text7_4.MaxLength = 0
		Me._Text7_4.Name = "_Text7_4"
		Me._Text7_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text7_4.Size = New System.Drawing.Size(45, 22)
		Me._Text7_4.TabIndex = 120
		Me._Text7_4.Text = "200"
		Me._Text7_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._Text3_8.AcceptsReturn = True
		Me._Text3_8.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_8, CType(8, Short))
		Me._Text3_8.Location = New System.Drawing.Point(664, 20)
		Me._Text3_8.MaxLength = 0
		Me._Text3_8.Name = "_Text3_8"
		Me._Text3_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_8.Size = New System.Drawing.Size(61, 19)
		Me._Text3_8.TabIndex = 119
		Me._Text3_8.Text = "1"
		Me._Text3_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_8.Visible = False
		Me._Text3_9.AcceptsReturn = True
		Me._Text3_9.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_9, CType(9, Short))
		Me._Text3_9.Location = New System.Drawing.Point(664, 60)
		Me._Text3_9.MaxLength = 0
		Me._Text3_9.Name = "_Text3_9"
		Me._Text3_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_9.Size = New System.Drawing.Size(61, 19)
		Me._Text3_9.TabIndex = 118
		Me._Text3_9.Text = "1"
		Me._Text3_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_9.Visible = False
		Me._Text3_7.AcceptsReturn = True
		Me._Text3_7.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_7, CType(7, Short))
		Me._Text3_7.Location = New System.Drawing.Point(424, 278)
		Me._Text3_7.MaxLength = 0
		Me._Text3_7.Name = "_Text3_7"
		Me._Text3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_7.Size = New System.Drawing.Size(61, 19)
		Me._Text3_7.TabIndex = 112
		Me._Text3_7.Text = "1"
		Me._Text3_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_7.Visible = False
		Me._Text3_6.AcceptsReturn = True
		Me._Text3_6.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_6, CType(6, Short))
		Me._Text3_6.Location = New System.Drawing.Point(424, 238)
		Me._Text3_6.MaxLength = 0
		Me._Text3_6.Name = "_Text3_6"
		Me._Text3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_6.Size = New System.Drawing.Size(61, 19)
		Me._Text3_6.TabIndex = 110
		Me._Text3_6.Text = "1"
		Me._Text3_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_6.Visible = False
		Me._Text3_5.AcceptsReturn = True
		Me._Text3_5.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_5, CType(5, Short))
		Me._Text3_5.Location = New System.Drawing.Point(424, 204)
		Me._Text3_5.MaxLength = 0
		Me._Text3_5.Name = "_Text3_5"
		Me._Text3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_5.Size = New System.Drawing.Size(61, 19)
		Me._Text3_5.TabIndex = 108
		Me._Text3_5.Text = "1"
		Me._Text3_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_5.Visible = False
		Me._Text3_4.AcceptsReturn = True
		Me._Text3_4.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_4, CType(4, Short))
		Me._Text3_4.Location = New System.Drawing.Point(424, 164)
		Me._Text3_4.MaxLength = 0
		Me._Text3_4.Name = "_Text3_4"
		Me._Text3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_4.Size = New System.Drawing.Size(61, 19)
		Me._Text3_4.TabIndex = 106
		Me._Text3_4.Text = "1"
		Me._Text3_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_4.Visible = False
		Me._Text3_3.AcceptsReturn = True
		Me._Text3_3.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_3, CType(3, Short))
		Me._Text3_3.Location = New System.Drawing.Point(424, 128)
		Me._Text3_3.MaxLength = 0
		Me._Text3_3.Name = "_Text3_3"
		Me._Text3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_3.Size = New System.Drawing.Size(61, 19)
		Me._Text3_3.TabIndex = 104
		Me._Text3_3.Text = "1"
		Me._Text3_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_3.Visible = False
		Me._Text3_2.AcceptsReturn = True
		Me._Text3_2.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_2, CType(2, Short))
		Me._Text3_2.Location = New System.Drawing.Point(424, 92)
		Me._Text3_2.MaxLength = 0
		Me._Text3_2.Name = "_Text3_2"
		Me._Text3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_2.Size = New System.Drawing.Size(61, 19)
		Me._Text3_2.TabIndex = 102
		Me._Text3_2.Text = "1"
		Me._Text3_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_2.Visible = False
		Me._Text3_1.AcceptsReturn = True
		Me._Text3_1.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_1, CType(1, Short))
		Me._Text3_1.Location = New System.Drawing.Point(424, 52)
		Me._Text3_1.MaxLength = 0
		Me._Text3_1.Name = "_Text3_1"
		Me._Text3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_1.Size = New System.Drawing.Size(61, 19)
		Me._Text3_1.TabIndex = 100
		Me._Text3_1.Text = "1"
		Me._Text3_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_1.Visible = False
		Me._Text3_0.AcceptsReturn = True
		Me._Text3_0.BackColor = System.Drawing.SystemColors.Window
		Me._Text3_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text3_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.SetIndex(_Text3_0, CType(0, Short))
		Me._Text3_0.Location = New System.Drawing.Point(424, 16)
		Me._Text3_0.MaxLength = 0
		Me._Text3_0.Name = "_Text3_0"
		Me._Text3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text3_0.Size = New System.Drawing.Size(61, 19)
		Me._Text3_0.TabIndex = 98
		Me._Text3_0.Text = "1"
		Me._Text3_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text3_0.Visible = False
		Me.Frame2.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.Frame2.Controls.Add(Me._Option2_3)
		Me.Frame2.Controls.Add(Me._Option2_2)
		Me.Frame2.Controls.Add(Me._Option2_1)
		Me.Frame2.Controls.Add(Me._Option2_0)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(200, 356)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(121, 72)
		Me.Frame2.TabIndex = 67
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "処理内容"
		Me._Option2_3.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Option2_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option2_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option2.SetIndex(_Option2_3, CType(3, Short))
		Me._Option2_3.Location = New System.Drawing.Point(8, 53)
		Me._Option2_3.Name = "_Option2_3"
		Me._Option2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option2_3.Size = New System.Drawing.Size(92, 14)
		Me._Option2_3.TabIndex = 96
		Me._Option2_3.TabStop = True
		Me._Option2_3.Text = "CHデータFFT"
		Me._Option2_3.UseVisualStyleBackColor = False
		Me._Option2_2.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Option2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option2.SetIndex(_Option2_2, CType(2, Short))
		Me._Option2_2.Location = New System.Drawing.Point(8, 39)
		Me._Option2_2.Name = "_Option2_2"
		Me._Option2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option2_2.Size = New System.Drawing.Size(94, 14)
		Me._Option2_2.TabIndex = 95
		Me._Option2_2.TabStop = True
		Me._Option2_2.Text = "PQデータFFT"
		Me._Option2_2.UseVisualStyleBackColor = False
		Me._Option2_1.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Option2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option2.SetIndex(_Option2_1, CType(1, Short))
		Me._Option2_1.Location = New System.Drawing.Point(8, 25)
		Me._Option2_1.Name = "_Option2_1"
		Me._Option2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option2_1.Size = New System.Drawing.Size(98, 15)
		Me._Option2_1.TabIndex = 69
		Me._Option2_1.TabStop = True
		Me._Option2_1.Text = "生データ出力"
		Me._Option2_1.UseVisualStyleBackColor = False
		Me._Option2_0.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Option2_0.Checked = True
		Me._Option2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option2.SetIndex(_Option2_0, CType(0, Short))
		Me._Option2_0.Location = New System.Drawing.Point(8, 11)
		Me._Option2_0.Name = "_Option2_0"
		Me._Option2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option2_0.Size = New System.Drawing.Size(92, 16)
		Me._Option2_0.TabIndex = 68
		Me._Option2_0.TabStop = True
		Me._Option2_0.Text = "実効値演算"
		Me._Option2_0.UseVisualStyleBackColor = False
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.Enabled = False
		Me.Command3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(668, 448)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(73, 21)
		Me.Command3.TabIndex = 62
		Me.Command3.Text = "全ﾌｧｲﾙ処理"
		Me.Command3.UseVisualStyleBackColor = False
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Enabled = False
		Me.Command2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(736, 424)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(69, 21)
		Me.Command2.TabIndex = 56
		Me.Command2.Text = "波形表示"
		Me.Command2.UseVisualStyleBackColor = False
		Me._Text7_3.AcceptsReturn = True
		Me._Text7_3.BackColor = System.Drawing.SystemColors.Window
		Me._Text7_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text7_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Text7_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(_Text7_3, CType(3, Short))
		Me._Text7_3.Location = New System.Drawing.Point(436, 258)
		Me._Text7_3.MaxLength = 0
		Me._Text7_3.Name = "_Text7_3"
		Me._Text7_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text7_3.Size = New System.Drawing.Size(45, 22)
		Me._Text7_3.TabIndex = 53
		Me._Text7_3.Text = "200"
		Me._Text7_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._Text7_2.AcceptsReturn = True
		Me._Text7_2.BackColor = System.Drawing.SystemColors.Window
		Me._Text7_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text7_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Text7_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(_Text7_2, CType(2, Short))
		Me._Text7_2.Location = New System.Drawing.Point(436, 188)
		Me._Text7_2.MaxLength = 0
		Me._Text7_2.Name = "_Text7_2"
		Me._Text7_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text7_2.Size = New System.Drawing.Size(45, 22)
		Me._Text7_2.TabIndex = 50
		Me._Text7_2.Text = "200"
		Me._Text7_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._Text7_1.AcceptsReturn = True
		Me._Text7_1.BackColor = System.Drawing.SystemColors.Window
		Me._Text7_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text7_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Text7_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(_Text7_1, CType(1, Short))
		Me._Text7_1.Location = New System.Drawing.Point(436, 116)
		Me._Text7_1.MaxLength = 0
		Me._Text7_1.Name = "_Text7_1"
		Me._Text7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text7_1.Size = New System.Drawing.Size(45, 22)
		Me._Text7_1.TabIndex = 32
		Me._Text7_1.Text = "200"
		Me._Text7_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._Text7_0.AcceptsReturn = True
		Me._Text7_0.BackColor = System.Drawing.SystemColors.Window
		Me._Text7_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text7_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Text7_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(_Text7_0, CType(0, Short))
		Me._Text7_0.Location = New System.Drawing.Point(444, 40)
		Me._Text7_0.MaxLength = 0
		Me._Text7_0.Name = "_Text7_0"
		Me._Text7_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text7_0.Size = New System.Drawing.Size(57, 22)
		Me._Text7_0.TabIndex = 22
		Me._Text7_0.Text = "60"
		Me._Text7_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Command10.BackColor = System.Drawing.SystemColors.Control
		Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command10.Location = New System.Drawing.Point(740, 472)
		Me.Command10.Name = "Command10"
		Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command10.Size = New System.Drawing.Size(69, 21)
		Me.Command10.TabIndex = 16
		Me.Command10.Text = "終了"
		Me.Command10.UseVisualStyleBackColor = False
		Me.Text5.AcceptsReturn = True
		Me.Text5.BackColor = System.Drawing.SystemColors.Window
		Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text5.Location = New System.Drawing.Point(4, 472)
		Me.Text5.MaxLength = 0
		Me.Text5.Multiline = True
		Me.Text5.Name = "Text5"
		Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text5.Size = New System.Drawing.Size(525, 23)
		Me.Text5.TabIndex = 15
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Enabled = False
		Me.Command1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(668, 424)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(73, 21)
		Me.Command1.TabIndex = 4
		Me.Command1.Text = "CSV変換"
		Me.Command1.UseVisualStyleBackColor = False
		Me._Frame6_0.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Frame6_0.Controls.Add(Me._Text9_1)
		Me._Frame6_0.Controls.Add(Me._Text9_0)
		Me._Frame6_0.Controls.Add(Me._Text8_0)
		Me._Frame6_0.Controls.Add(Me._Label35_1)
		Me._Frame6_0.Controls.Add(Me._Label35_0)
		Me._Frame6_0.Controls.Add(Me._Label34_1)
		Me._Frame6_0.Controls.Add(Me._Label34_0)
		Me._Frame6_0.Controls.Add(Me._Label33_0)
		Me._Frame6_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.SetIndex(_Frame6_0, CType(0, Short))
		Me._Frame6_0.Location = New System.Drawing.Point(672, 312)
		Me._Frame6_0.Name = "_Frame6_0"
		Me._Frame6_0.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame6_0.Size = New System.Drawing.Size(133, 105)
		Me._Frame6_0.TabIndex = 199
		Me._Frame6_0.TabStop = False
		Me._Frame6_0.Visible = False
		Me._Text9_1.AcceptsReturn = True
		Me._Text9_1.BackColor = System.Drawing.SystemColors.Window
		Me._Text9_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text9_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text9.SetIndex(_Text9_1, CType(1, Short))
		Me._Text9_1.Location = New System.Drawing.Point(72, 84)
		Me._Text9_1.MaxLength = 0
		Me._Text9_1.Name = "_Text9_1"
		Me._Text9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text9_1.Size = New System.Drawing.Size(53, 19)
		Me._Text9_1.TabIndex = 205
		Me._Text9_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text9_0.AcceptsReturn = True
		Me._Text9_0.BackColor = System.Drawing.SystemColors.Window
		Me._Text9_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text9_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text9.SetIndex(_Text9_0, CType(0, Short))
		Me._Text9_0.Location = New System.Drawing.Point(72, 48)
		Me._Text9_0.MaxLength = 0
		Me._Text9_0.Name = "_Text9_0"
		Me._Text9_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text9_0.Size = New System.Drawing.Size(53, 19)
		Me._Text9_0.TabIndex = 203
		Me._Text9_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text8_0.AcceptsReturn = True
		Me._Text8_0.BackColor = System.Drawing.SystemColors.Window
		Me._Text8_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text8_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text8.SetIndex(_Text8_0, CType(0, Short))
		Me._Text8_0.Location = New System.Drawing.Point(104, 16)
		Me._Text8_0.MaxLength = 0
		Me._Text8_0.Name = "_Text8_0"
		Me._Text8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text8_0.Size = New System.Drawing.Size(21, 19)
		Me._Text8_0.TabIndex = 201
		Me._Text8_0.Text = "1"
		Me._Text8_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Label35_1.AutoSize = True
		Me._Label35_1.BackColor = System.Drawing.Color.Transparent
		Me._Label35_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label35_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.SetIndex(_Label35_1, CType(1, Short))
		Me._Label35_1.Location = New System.Drawing.Point(20, 88)
		Me._Label35_1.Name = "_Label35_1"
		Me._Label35_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label35_1.Size = New System.Drawing.Size(53, 12)
		Me._Label35_1.TabIndex = 207
		Me._Label35_1.Text = "V+Q/kV×"
		Me._Label35_0.AutoSize = True
		Me._Label35_0.BackColor = System.Drawing.Color.Transparent
		Me._Label35_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label35_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.SetIndex(_Label35_0, CType(0, Short))
		Me._Label35_0.Location = New System.Drawing.Point(24, 52)
		Me._Label35_0.Name = "_Label35_0"
		Me._Label35_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label35_0.Size = New System.Drawing.Size(53, 12)
		Me._Label35_0.TabIndex = 206
		Me._Label35_0.Text = "V+P/kV×"
		Me._Label34_1.AutoSize = True
		Me._Label34_1.BackColor = System.Drawing.Color.Transparent
		Me._Label34_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label34_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.SetIndex(_Label34_1, CType(1, Short))
		Me._Label34_1.Location = New System.Drawing.Point(8, 72)
		Me._Label34_1.Name = "_Label34_1"
		Me._Label34_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label34_1.Size = New System.Drawing.Size(113, 12)
		Me._Label34_1.TabIndex = 204
		Me._Label34_1.Text = "Ｑ(kval)に対す定数"
		Me._Label34_0.AutoSize = True
		Me._Label34_0.BackColor = System.Drawing.Color.Transparent
		Me._Label34_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label34_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.SetIndex(_Label34_0, CType(0, Short))
		Me._Label34_0.Location = New System.Drawing.Point(4, 36)
		Me._Label34_0.Name = "_Label34_0"
		Me._Label34_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label34_0.Size = New System.Drawing.Size(101, 12)
		Me._Label34_0.TabIndex = 202
		Me._Label34_0.Text = "Ｐ(kW)に対す定数"
		Me._Label33_0.AutoSize = True
		Me._Label33_0.BackColor = System.Drawing.Color.Transparent
		Me._Label33_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label33_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.SetIndex(_Label33_0, CType(0, Short))
		Me._Label33_0.Location = New System.Drawing.Point(4, 20)
		Me._Label33_0.Name = "_Label33_0"
		Me._Label33_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label33_0.Size = New System.Drawing.Size(101, 12)
		Me._Label33_0.TabIndex = 200
		Me._Label33_0.Text = "計算対象フィーダ"
		Me._Frame6_1.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me._Frame6_1.Controls.Add(Me._Label35_3)
		Me._Frame6_1.Controls.Add(Me._Text8_1)
		Me._Frame6_1.Controls.Add(Me._Text9_3)
		Me._Frame6_1.Controls.Add(Me._Label33_1)
		Me._Frame6_1.Controls.Add(Me._Label34_3)
		Me._Frame6_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.SetIndex(_Frame6_1, CType(1, Short))
		Me._Frame6_1.Location = New System.Drawing.Point(532, 428)
		Me._Frame6_1.Name = "_Frame6_1"
		Me._Frame6_1.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame6_1.Size = New System.Drawing.Size(133, 74)
		Me._Frame6_1.TabIndex = 209
		Me._Frame6_1.TabStop = False
		Me._Frame6_1.Visible = False
		Me._Label35_3.AutoSize = True
		Me._Label35_3.BackColor = System.Drawing.Color.Transparent
		Me._Label35_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label35_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.SetIndex(_Label35_3, CType(3, Short))
		Me._Label35_3.Location = New System.Drawing.Point(31, 50)
		Me._Label35_3.Name = "_Label35_3"
		Me._Label35_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label35_3.Size = New System.Drawing.Size(41, 12)
		Me._Label35_3.TabIndex = 212
		Me._Label35_3.Text = "-Q-P×"
		Me._Text8_1.AcceptsReturn = True
		Me._Text8_1.BackColor = System.Drawing.SystemColors.Window
		Me._Text8_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text8_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text8.SetIndex(_Text8_1, CType(1, Short))
		Me._Text8_1.Location = New System.Drawing.Point(108, 16)
		Me._Text8_1.MaxLength = 0
		Me._Text8_1.Name = "_Text8_1"
		Me._Text8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text8_1.Size = New System.Drawing.Size(21, 19)
		Me._Text8_1.TabIndex = 211
		Me._Text8_1.Text = "1"
		Me._Text8_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text9_3.AcceptsReturn = True
		Me._Text9_3.BackColor = System.Drawing.SystemColors.Window
		Me._Text9_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text9_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text9.SetIndex(_Text9_3, CType(3, Short))
		Me._Text9_3.Location = New System.Drawing.Point(80, 44)
		Me._Text9_3.MaxLength = 0
		Me._Text9_3.Name = "_Text9_3"
		Me._Text9_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text9_3.Size = New System.Drawing.Size(49, 19)
		Me._Text9_3.TabIndex = 210
		Me._Text9_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Label33_1.AutoSize = True
		Me._Label33_1.BackColor = System.Drawing.Color.Transparent
		Me._Label33_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label33_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.SetIndex(_Label33_1, CType(1, Short))
		Me._Label33_1.Location = New System.Drawing.Point(8, 20)
		Me._Label33_1.Name = "_Label33_1"
		Me._Label33_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label33_1.Size = New System.Drawing.Size(101, 12)
		Me._Label33_1.TabIndex = 214
		Me._Label33_1.Text = "計算対象フィーダ"
		Me._Label34_3.AutoSize = True
		Me._Label34_3.BackColor = System.Drawing.Color.Transparent
		Me._Label34_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label34_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.SetIndex(_Label34_3, CType(3, Short))
		Me._Label34_3.Location = New System.Drawing.Point(4, 36)
		Me._Label34_3.Name = "_Label34_3"
		Me._Label34_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label34_3.Size = New System.Drawing.Size(71, 12)
		Me._Label34_3.TabIndex = 213
		Me._Label34_3.Text = "線路定数R/X"
		Me.Frame8.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.Frame8.Controls.Add(Me.Check14)
		Me.Frame8.Controls.Add(Me.Text12)
		Me.Frame8.Controls.Add(Me.Text11)
		Me.Frame8.Controls.Add(Me._Text10_2)
		Me.Frame8.Controls.Add(Me._Text10_1)
		Me.Frame8.Controls.Add(Me._Text10_0)
		Me.Frame8.Controls.Add(Me._Label37_6)
		Me.Frame8.Controls.Add(Me._Label38_1)
		Me.Frame8.Controls.Add(Me._Label37_5)
		Me.Frame8.Controls.Add(Me._Label37_4)
		Me.Frame8.Controls.Add(Me._Label36_2)
		Me.Frame8.Controls.Add(Me._Label37_3)
		Me.Frame8.Controls.Add(Me._Label38_0)
		Me.Frame8.Controls.Add(Me._Label36_1)
		Me.Frame8.Controls.Add(Me._Label37_1)
		Me.Frame8.Controls.Add(Me._Label37_0)
		Me.Frame8.Controls.Add(Me._Label36_0)
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(532, 348)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(133, 145)
		Me.Frame8.TabIndex = 219
		Me.Frame8.TabStop = False
		Me.Frame8.Visible = False
		Me.Check14.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.Check14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check14.Location = New System.Drawing.Point(8, 52)
		Me.Check14.Name = "Check14"
		Me.Check14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check14.Size = New System.Drawing.Size(57, 28)
		Me.Check14.TabIndex = 237
		Me.Check14.Text = "分割周期設定"
		Me.Check14.UseVisualStyleBackColor = False
		Me.Check14.Visible = False
		Me.Text12.AcceptsReturn = True
		Me.Text12.BackColor = System.Drawing.SystemColors.Window
		Me.Text12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text12.Location = New System.Drawing.Point(76, 124)
		Me.Text12.MaxLength = 0
		Me.Text12.Name = "Text12"
		Me.Text12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text12.Size = New System.Drawing.Size(37, 19)
		Me.Text12.TabIndex = 233
		Me.Text12.Text = "10"
		Me.Text12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Text11.AcceptsReturn = True
		Me.Text11.BackColor = System.Drawing.SystemColors.Window
		Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text11.Location = New System.Drawing.Point(84, 80)
		Me.Text11.MaxLength = 0
		Me.Text11.Name = "Text11"
		Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text11.Size = New System.Drawing.Size(25, 19)
		Me.Text11.TabIndex = 228
		Me.Text11.Text = "8"
		Me.Text11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text10_2.AcceptsReturn = True
		Me._Text10_2.BackColor = System.Drawing.SystemColors.Window
		Me._Text10_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text10_2.Enabled = False
		Me._Text10_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text10.SetIndex(_Text10_2, CType(2, Short))
		Me._Text10_2.Location = New System.Drawing.Point(68, 56)
		Me._Text10_2.MaxLength = 0
		Me._Text10_2.Name = "_Text10_2"
		Me._Text10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text10_2.Size = New System.Drawing.Size(37, 19)
		Me._Text10_2.TabIndex = 226
		Me._Text10_2.Text = "0.3"
		Me._Text10_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text10_1.AcceptsReturn = True
		Me._Text10_1.BackColor = System.Drawing.SystemColors.Window
		Me._Text10_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text10_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text10.SetIndex(_Text10_1, CType(1, Short))
		Me._Text10_1.Location = New System.Drawing.Point(64, 32)
		Me._Text10_1.MaxLength = 0
		Me._Text10_1.Name = "_Text10_1"
		Me._Text10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text10_1.Size = New System.Drawing.Size(37, 19)
		Me._Text10_1.TabIndex = 224
		Me._Text10_1.Text = "10"
		Me._Text10_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Text10_0.AcceptsReturn = True
		Me._Text10_0.BackColor = System.Drawing.SystemColors.Window
		Me._Text10_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text10_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text10.SetIndex(_Text10_0, CType(0, Short))
		Me._Text10_0.Location = New System.Drawing.Point(8, 32)
		Me._Text10_0.MaxLength = 0
		Me._Text10_0.Name = "_Text10_0"
		Me._Text10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text10_0.Size = New System.Drawing.Size(37, 19)
		Me._Text10_0.TabIndex = 222
		Me._Text10_0.Text = "0.05"
		Me._Text10_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Label37_6.AutoSize = True
		Me._Label37_6.BackColor = System.Drawing.Color.Transparent
		Me._Label37_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label37_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.SetIndex(_Label37_6, CType(6, Short))
		Me._Label37_6.Location = New System.Drawing.Point(104, 36)
		Me._Label37_6.Name = "_Label37_6"
		Me._Label37_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label37_6.Size = New System.Drawing.Size(23, 12)
		Me._Label37_6.TabIndex = 236
		Me._Label37_6.Text = "kHz"
		Me._Label38_1.AutoSize = True
		Me._Label38_1.BackColor = System.Drawing.Color.Cyan
		Me._Label38_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label38_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label38_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.SetIndex(_Label38_1, CType(1, Short))
		Me._Label38_1.Location = New System.Drawing.Point(24, 104)
		Me._Label38_1.Name = "_Label38_1"
		Me._Label38_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label38_1.Size = New System.Drawing.Size(25, 14)
		Me._Label38_1.TabIndex = 235
		Me._Label38_1.Text = "256"
		Me._Label38_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label37_5.AutoSize = True
		Me._Label37_5.BackColor = System.Drawing.Color.Transparent
		Me._Label37_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label37_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.SetIndex(_Label37_5, CType(5, Short))
		Me._Label37_5.Location = New System.Drawing.Point(48, 108)
		Me._Label37_5.Name = "_Label37_5"
		Me._Label37_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label37_5.Size = New System.Drawing.Size(17, 12)
		Me._Label37_5.TabIndex = 234
		Me._Label37_5.Text = "Dt"
		Me._Label37_4.AutoSize = True
		Me._Label37_4.BackColor = System.Drawing.Color.Transparent
		Me._Label37_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label37_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.SetIndex(_Label37_4, CType(4, Short))
		Me._Label37_4.Location = New System.Drawing.Point(116, 128)
		Me._Label37_4.Name = "_Label37_4"
		Me._Label37_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label37_4.Size = New System.Drawing.Size(17, 12)
		Me._Label37_4.TabIndex = 232
		Me._Label37_4.Text = "ms"
		Me._Label36_2.AutoSize = True
		Me._Label36_2.BackColor = System.Drawing.Color.Transparent
		Me._Label36_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label36_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.SetIndex(_Label36_2, CType(2, Short))
		Me._Label36_2.Location = New System.Drawing.Point(24, 128)
		Me._Label36_2.Name = "_Label36_2"
		Me._Label36_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label36_2.Size = New System.Drawing.Size(53, 12)
		Me._Label36_2.TabIndex = 231
		Me._Label36_2.Text = "移動間隔"
		Me._Label37_3.AutoSize = True
		Me._Label37_3.BackColor = System.Drawing.Color.Transparent
		Me._Label37_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label37_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.SetIndex(_Label37_3, CType(3, Short))
		Me._Label37_3.Location = New System.Drawing.Point(112, 108)
		Me._Label37_3.Name = "_Label37_3"
		Me._Label37_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label37_3.Size = New System.Drawing.Size(17, 12)
		Me._Label37_3.TabIndex = 230
		Me._Label37_3.Text = "ms"
		Me._Label38_0.AutoSize = True
		Me._Label38_0.BackColor = System.Drawing.Color.Cyan
		Me._Label38_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label38_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label38_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.SetIndex(_Label38_0, CType(0, Short))
		Me._Label38_0.Location = New System.Drawing.Point(100, 104)
		Me._Label38_0.Name = "_Label38_0"
		Me._Label38_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label38_0.Size = New System.Drawing.Size(13, 14)
		Me._Label38_0.TabIndex = 229
		Me._Label38_0.Text = "0"
		Me._Label38_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label36_1.AutoSize = True
		Me._Label36_1.BackColor = System.Drawing.Color.Transparent
		Me._Label36_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label36_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.SetIndex(_Label36_1, CType(1, Short))
		Me._Label36_1.Location = New System.Drawing.Point(4, 88)
		Me._Label36_1.Name = "_Label36_1"
		Me._Label36_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label36_1.Size = New System.Drawing.Size(83, 12)
		Me._Label36_1.TabIndex = 227
		Me._Label36_1.Text = "ｻﾝﾌﾟﾘﾝｸﾞ数=2^"
		Me._Label37_1.AutoSize = True
		Me._Label37_1.BackColor = System.Drawing.Color.Transparent
		Me._Label37_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label37_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.SetIndex(_Label37_1, CType(1, Short))
		Me._Label37_1.Location = New System.Drawing.Point(108, 60)
		Me._Label37_1.Name = "_Label37_1"
		Me._Label37_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label37_1.Size = New System.Drawing.Size(23, 12)
		Me._Label37_1.TabIndex = 225
		Me._Label37_1.Text = "kHz"
		Me._Label37_0.AutoSize = True
		Me._Label37_0.BackColor = System.Drawing.Color.Transparent
		Me._Label37_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label37_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.SetIndex(_Label37_0, CType(0, Short))
		Me._Label37_0.Location = New System.Drawing.Point(48, 36)
		Me._Label37_0.Name = "_Label37_0"
		Me._Label37_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label37_0.Size = New System.Drawing.Size(17, 12)
		Me._Label37_0.TabIndex = 223
		Me._Label37_0.Text = "～"
		Me._Label36_0.AutoSize = True
		Me._Label36_0.BackColor = System.Drawing.Color.Transparent
		Me._Label36_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label36_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.SetIndex(_Label36_0, CType(0, Short))
		Me._Label36_0.Location = New System.Drawing.Point(4, 16)
		Me._Label36_0.Name = "_Label36_0"
		Me._Label36_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label36_0.Size = New System.Drawing.Size(65, 12)
		Me._Label36_0.TabIndex = 221
		Me._Label36_0.Text = "出力周波数"
		Me.Frame1.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.Frame1.Controls.Add(Me.Check11)
		Me.Frame1.Controls.Add(Me._Option1_4)
		Me.Frame1.Controls.Add(Me.Text6)
		Me.Frame1.Controls.Add(Me._Option1_3)
		Me.Frame1.Controls.Add(Me._Option1_2)
	End Sub
#End Region 
End Class
