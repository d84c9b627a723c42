Partial Class frmMeaContinuous
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
		Me._picPara_4.Controls.Add(_lblParaName_190)
		Me._picPara_4.Controls.Add(_lblParaNo_199)
		Me._picPara_4.Controls.Add(_lblParaNo_198)
		Me._picPara_4.Controls.Add(_lblParaNo_197)
		Me._picPara_4.Controls.Add(_lblParaNo_196)
		Me._picPara_4.Controls.Add(_lblParaNo_195)
		Me._picPara_4.Controls.Add(_lblParaNo_194)
		Me._picPara_4.Controls.Add(_lblParaNo_193)
		Me._picPara_4.Controls.Add(_lblParaNo_192)
		Me._picPara_4.Controls.Add(_lblParaNo_191)
		Me._picPara_4.Controls.Add(_lblParaNo_190)
		Me._picPara_4.Controls.Add(_lblParaVal_189)
		Me._picPara_4.Controls.Add(_lblParaVal_188)
		Me._picPara_4.Controls.Add(_lblParaVal_187)
		Me._picPara_4.Controls.Add(_lblParaVal_186)
		Me._picPara_4.Controls.Add(_lblParaVal_185)
		Me._picPara_4.Controls.Add(_lblParaVal_184)
		Me._picPara_4.Controls.Add(_lblParaVal_183)
		Me._picPara_4.Controls.Add(_lblParaVal_182)
		Me._picPara_4.Controls.Add(_lblParaVal_181)
		Me._picPara_4.Controls.Add(_lblParaVal_180)
		Me._picPara_4.Controls.Add(_lblParaName_189)
		Me._picPara_4.Controls.Add(_lblParaName_188)
		Me._picPara_4.Controls.Add(_lblParaName_187)
		Me._picPara_4.Controls.Add(_lblParaName_186)
		Me._picPara_4.Controls.Add(_lblParaName_185)
		Me._picPara_4.Controls.Add(_lblParaName_184)
		Me._picPara_4.Controls.Add(_lblParaName_183)
		Me._picPara_4.Controls.Add(_lblParaName_182)
		Me._picPara_4.Controls.Add(_lblParaName_181)
		Me._picPara_4.Controls.Add(_lblParaName_180)
		Me._picPara_4.Controls.Add(_lblParaNo_189)
		Me._picPara_4.Controls.Add(_lblParaNo_188)
		Me._picPara_4.Controls.Add(_lblParaNo_187)
		Me._picPara_4.Controls.Add(_lblParaNo_186)
		Me._picPara_4.Controls.Add(_lblParaNo_185)
		Me._picPara_4.Controls.Add(_lblParaNo_184)
		Me._picPara_4.Controls.Add(_lblParaNo_183)
		Me._picPara_4.Controls.Add(_lblParaNo_182)
		Me._picPara_4.Controls.Add(_lblParaNo_181)
		Me._picPara_4.Controls.Add(_lblParaNo_180)
		Me._picPara_4.Controls.Add(_Label2_9)
		Me._picPara_4.Controls.Add(_Label1_10)
		Me._picPara_4.Controls.Add(_lblNo_9)
		Me._picPara_4.Controls.Add(_lblParaVal_179)
		Me._picPara_4.Controls.Add(_lblParaVal_178)
		Me._picPara_4.Controls.Add(_lblParaVal_177)
		Me._picPara_4.Controls.Add(_lblParaVal_176)
		Me._picPara_4.Controls.Add(_lblParaVal_175)
		Me._picPara_4.Controls.Add(_lblParaVal_174)
		Me._picPara_4.Controls.Add(_lblParaVal_173)
		Me._picPara_4.Controls.Add(_lblParaVal_172)
		Me._picPara_4.Controls.Add(_lblParaVal_171)
		Me._picPara_4.Controls.Add(_lblParaVal_170)
		Me._picPara_4.Controls.Add(_lblParaName_179)
		Me._picPara_4.Controls.Add(_lblParaName_178)
		Me._picPara_4.Controls.Add(_lblParaName_177)
		Me._picPara_4.Controls.Add(_lblParaName_176)
		Me._picPara_4.Controls.Add(_lblParaName_175)
		Me._picPara_4.Controls.Add(_lblParaName_174)
		Me._picPara_4.Controls.Add(_lblParaName_173)
		Me._picPara_4.Controls.Add(_lblParaName_172)
		Me._picPara_4.Controls.Add(_lblParaName_171)
		Me._picPara_4.Controls.Add(_lblParaName_170)
		Me._picPara_4.Controls.Add(_lblParaNo_179)
		Me._picPara_4.Controls.Add(_lblParaNo_178)
		Me._picPara_4.Controls.Add(_lblParaNo_177)
		Me._picPara_4.Controls.Add(_lblParaNo_176)
		Me._picPara_4.Controls.Add(_lblParaNo_175)
		Me._picPara_4.Controls.Add(_lblParaNo_174)
		Me._picPara_4.Controls.Add(_lblParaNo_173)
		Me._picPara_4.Controls.Add(_lblParaNo_172)
		Me._picPara_4.Controls.Add(_lblParaNo_171)
		Me._picPara_4.Controls.Add(_lblParaNo_170)
		Me._picPara_4.Controls.Add(_lblParaNo_169)
		Me._picPara_4.Controls.Add(_lblParaNo_168)
		Me._picPara_4.Controls.Add(_lblParaNo_167)
		Me._picPara_4.Controls.Add(_lblParaNo_166)
		Me._picPara_4.Controls.Add(_lblParaNo_165)
		Me._picPara_4.Controls.Add(_lblParaNo_164)
		Me._picPara_4.Controls.Add(_lblParaNo_163)
		Me._picPara_4.Controls.Add(_lblParaNo_162)
		Me._picPara_4.Controls.Add(_lblParaNo_161)
		Me._picPara_4.Controls.Add(_lblParaNo_160)
		Me._picPara_4.Controls.Add(_lblParaName_169)
		Me._picPara_4.Controls.Add(_lblParaName_168)
		Me._picPara_4.Controls.Add(_lblParaName_167)
		Me._picPara_4.Controls.Add(_lblParaName_166)
		Me._picPara_4.Controls.Add(_lblParaName_165)
		Me._picPara_4.Controls.Add(_lblParaName_164)
		Me._picPara_4.Controls.Add(_lblParaName_163)
		Me._picPara_4.Controls.Add(_lblParaName_162)
		Me._picPara_4.Controls.Add(_lblParaName_161)
		Me._picPara_4.Controls.Add(_lblParaName_160)
		Me._picPara_4.Controls.Add(_lblParaVal_169)
		Me._picPara_4.Controls.Add(_lblParaVal_168)
		Me._picPara_4.Controls.Add(_lblParaVal_167)
		Me._picPara_4.Controls.Add(_lblParaVal_166)
		Me._picPara_4.Controls.Add(_lblParaVal_165)
		Me._picPara_4.Controls.Add(_lblParaVal_164)
		Me._picPara_4.Controls.Add(_lblParaVal_163)
		Me._picPara_4.Controls.Add(_lblParaVal_162)
		Me._picPara_4.Controls.Add(_lblParaVal_161)
		Me._picPara_4.Controls.Add(_lblParaVal_160)
		Me._picPara_4.Controls.Add(_lblNo_8)
		Me._picPara_4.Controls.Add(_Label1_9)
		Me._picPara_4.Controls.Add(_Label2_8)
		Me._picPara_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._picPara_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._picPara_4.Location = New System.Drawing.Point(0, 0)
		Me._picPara_4.Name = "_picPara_4"
		Me._picPara_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._picPara_4.Size = New System.Drawing.Size(241, 361)
		Me._picPara_4.TabIndex = 750
		Me._picPara_4.TabStop = True
		Me._lblParaVal_199.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_199.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_199.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_199.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_199.Location = New System.Drawing.Point(200, 336)
		Me._lblParaVal_199.Name = "_lblParaVal_199"
		Me._lblParaVal_199.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_199.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_199.TabIndex = 876
		Me._lblParaVal_199.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_198.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_198.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_198.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_198.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_198.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_198.Location = New System.Drawing.Point(200, 320)
		Me._lblParaVal_198.Name = "_lblParaVal_198"
		Me._lblParaVal_198.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_198.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_198.TabIndex = 875
		Me._lblParaVal_198.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_197.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_197.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_197.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_197.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_197.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_197.Location = New System.Drawing.Point(200, 304)
		Me._lblParaVal_197.Name = "_lblParaVal_197"
		Me._lblParaVal_197.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_197.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_197.TabIndex = 874
		Me._lblParaVal_197.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_196.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_196.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_196.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_196.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_196.Location = New System.Drawing.Point(200, 288)
		Me._lblParaVal_196.Name = "_lblParaVal_196"
		Me._lblParaVal_196.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_196.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_196.TabIndex = 873
		Me._lblParaVal_196.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_195.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_195.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_195.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_195.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_195.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_195.Location = New System.Drawing.Point(200, 272)
		Me._lblParaVal_195.Name = "_lblParaVal_195"
		Me._lblParaVal_195.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_195.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_195.TabIndex = 872
		Me._lblParaVal_195.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_194.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_194.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_194.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_194.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_194.Location = New System.Drawing.Point(200, 256)
		Me._lblParaVal_194.Name = "_lblParaVal_194"
		Me._lblParaVal_194.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_194.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_194.TabIndex = 871
		Me._lblParaVal_194.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_193.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_193.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_193.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_193.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_193.Location = New System.Drawing.Point(200, 240)
		Me._lblParaVal_193.Name = "_lblParaVal_193"
		Me._lblParaVal_193.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_193.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_193.TabIndex = 870
		Me._lblParaVal_193.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_192.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_192.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_192.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_192.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_192.Location = New System.Drawing.Point(200, 224)
		Me._lblParaVal_192.Name = "_lblParaVal_192"
		Me._lblParaVal_192.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_192.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_192.TabIndex = 869
		Me._lblParaVal_192.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_191.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_191.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_191.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_191.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_191.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_191.Location = New System.Drawing.Point(200, 208)
		Me._lblParaVal_191.Name = "_lblParaVal_191"
		Me._lblParaVal_191.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_191.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_191.TabIndex = 868
		Me._lblParaVal_191.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_190.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_190.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_190.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_190.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_190.Location = New System.Drawing.Point(200, 192)
		Me._lblParaVal_190.Name = "_lblParaVal_190"
		Me._lblParaVal_190.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_190.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_190.TabIndex = 867
		Me._lblParaVal_190.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_199.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_199.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_199.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_199.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_199.Location = New System.Drawing.Point(152, 336)
		Me._lblParaName_199.Name = "_lblParaName_199"
		Me._lblParaName_199.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_199.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_199.TabIndex = 866
		Me._lblParaName_199.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_198.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_198.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_198.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_198.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_198.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_198.Location = New System.Drawing.Point(152, 320)
		Me._lblParaName_198.Name = "_lblParaName_198"
		Me._lblParaName_198.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_198.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_198.TabIndex = 865
		Me._lblParaName_198.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_197.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_197.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_197.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_197.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_197.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_197.Location = New System.Drawing.Point(152, 304)
		Me._lblParaName_197.Name = "_lblParaName_197"
		Me._lblParaName_197.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_197.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_197.TabIndex = 864
		Me._lblParaName_197.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_196.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_196.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_196.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_196.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_196.Location = New System.Drawing.Point(152, 288)
		Me._lblParaName_196.Name = "_lblParaName_196"
		Me._lblParaName_196.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_196.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_196.TabIndex = 863
		Me._lblParaName_196.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_195.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_195.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_195.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_195.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_195.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_195.Location = New System.Drawing.Point(152, 272)
		Me._lblParaName_195.Name = "_lblParaName_195"
		Me._lblParaName_195.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_195.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_195.TabIndex = 862
		Me._lblParaName_195.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_194.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_194.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_194.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_194.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_194.Location = New System.Drawing.Point(152, 256)
		Me._lblParaName_194.Name = "_lblParaName_194"
		Me._lblParaName_194.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_194.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_194.TabIndex = 861
		Me._lblParaName_194.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_193.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_193.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_193.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_193.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_193.Location = New System.Drawing.Point(152, 240)
		Me._lblParaName_193.Name = "_lblParaName_193"
		Me._lblParaName_193.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_193.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_193.TabIndex = 860
		Me._lblParaName_193.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_192.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_192.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_192.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_192.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_192.Location = New System.Drawing.Point(152, 224)
		Me._lblParaName_192.Name = "_lblParaName_192"
		Me._lblParaName_192.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_192.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_192.TabIndex = 859
		Me._lblParaName_192.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_191.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_191.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_191.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_191.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_191.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_191.Location = New System.Drawing.Point(152, 208)
		Me._lblParaName_191.Name = "_lblParaName_191"
		Me._lblParaName_191.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_191.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_191.TabIndex = 858
		Me._lblParaName_191.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_190.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_190.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_190.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_190.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_190.Location = New System.Drawing.Point(152, 192)
		Me._lblParaName_190.Name = "_lblParaName_190"
		Me._lblParaName_190.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_190.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_190.TabIndex = 857
		Me._lblParaName_190.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_199.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_199.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_199.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_199.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_199.Location = New System.Drawing.Point(120, 336)
		Me._lblParaNo_199.Name = "_lblParaNo_199"
		Me._lblParaNo_199.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_199.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_199.TabIndex = 856
		Me._lblParaNo_199.Text = "200"
		Me._lblParaNo_199.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_198.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_198.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_198.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_198.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_198.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_198.Location = New System.Drawing.Point(120, 320)
		Me._lblParaNo_198.Name = "_lblParaNo_198"
		Me._lblParaNo_198.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_198.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_198.TabIndex = 855
		Me._lblParaNo_198.Text = "199"
		Me._lblParaNo_198.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_197.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_197.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_197.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_197.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_197.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_197.Location = New System.Drawing.Point(120, 304)
		Me._lblParaNo_197.Name = "_lblParaNo_197"
		Me._lblParaNo_197.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_197.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_197.TabIndex = 854
		Me._lblParaNo_197.Text = "198"
		Me._lblParaNo_197.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_196.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_196.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_196.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_196.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_196.Location = New System.Drawing.Point(120, 288)
		Me._lblParaNo_196.Name = "_lblParaNo_196"
		Me._lblParaNo_196.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_196.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_196.TabIndex = 853
		Me._lblParaNo_196.Text = "197"
		Me._lblParaNo_196.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_195.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_195.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_195.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_195.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_195.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_195.Location = New System.Drawing.Point(120, 272)
		Me._lblParaNo_195.Name = "_lblParaNo_195"
		Me._lblParaNo_195.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_195.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_195.TabIndex = 852
		Me._lblParaNo_195.Text = "196"
		Me._lblParaNo_195.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_194.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_194.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_194.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_194.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_194.Location = New System.Drawing.Point(120, 256)
		Me._lblParaNo_194.Name = "_lblParaNo_194"
		Me._lblParaNo_194.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_194.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_194.TabIndex = 851
		Me._lblParaNo_194.Text = "195"
		Me._lblParaNo_194.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_193.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_193.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_193.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_193.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_193.Location = New System.Drawing.Point(120, 240)
		Me._lblParaNo_193.Name = "_lblParaNo_193"
		Me._lblParaNo_193.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_193.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_193.TabIndex = 850
		Me._lblParaNo_193.Text = "194"
		Me._lblParaNo_193.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_192.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_192.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_192.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_192.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_192.Location = New System.Drawing.Point(120, 224)
		Me._lblParaNo_192.Name = "_lblParaNo_192"
		Me._lblParaNo_192.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_192.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_192.TabIndex = 849
		Me._lblParaNo_192.Text = "193"
		Me._lblParaNo_192.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_191.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_191.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_191.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_191.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_191.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_191.Location = New System.Drawing.Point(120, 208)
		Me._lblParaNo_191.Name = "_lblParaNo_191"
		Me._lblParaNo_191.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_191.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_191.TabIndex = 848
		Me._lblParaNo_191.Text = "192"
		Me._lblParaNo_191.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_190.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_190.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_190.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_190.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_190.Location = New System.Drawing.Point(120, 192)
		Me._lblParaNo_190.Name = "_lblParaNo_190"
		Me._lblParaNo_190.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_190.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_190.TabIndex = 847
		Me._lblParaNo_190.Text = "191"
		Me._lblParaNo_190.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_189.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_189.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_189.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_189.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_189.Location = New System.Drawing.Point(80, 336)
		Me._lblParaVal_189.Name = "_lblParaVal_189"
		Me._lblParaVal_189.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_189.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_189.TabIndex = 846
		Me._lblParaVal_189.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_188.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_188.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_188.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_188.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_188.Location = New System.Drawing.Point(80, 320)
		Me._lblParaVal_188.Name = "_lblParaVal_188"
		Me._lblParaVal_188.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_188.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_188.TabIndex = 845
		Me._lblParaVal_188.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_187.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_187.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_187.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_187.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_187.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_187.Location = New System.Drawing.Point(80, 304)
		Me._lblParaVal_187.Name = "_lblParaVal_187"
		Me._lblParaVal_187.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_187.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_187.TabIndex = 844
		Me._lblParaVal_187.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_186.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_186.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_186.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_186.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_186.Location = New System.Drawing.Point(80, 288)
		Me._lblParaVal_186.Name = "_lblParaVal_186"
		Me._lblParaVal_186.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_186.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_186.TabIndex = 843
		Me._lblParaVal_186.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_185.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_185.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_185.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_185.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_185.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_185.Location = New System.Drawing.Point(80, 272)
		Me._lblParaVal_185.Name = "_lblParaVal_185"
		Me._lblParaVal_185.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_185.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_185.TabIndex = 842
		Me._lblParaVal_185.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_184.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_184.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_184.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_184.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_184.Location = New System.Drawing.Point(80, 256)
		Me._lblParaVal_184.Name = "_lblParaVal_184"
		Me._lblParaVal_184.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_184.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_184.TabIndex = 841
		Me._lblParaVal_184.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_183.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_183.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_183.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_183.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_183.Location = New System.Drawing.Point(80, 240)
		Me._lblParaVal_183.Name = "_lblParaVal_183"
		Me._lblParaVal_183.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_183.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_183.TabIndex = 840
		Me._lblParaVal_183.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_182.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_182.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_182.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_182.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_182.Location = New System.Drawing.Point(80, 224)
		Me._lblParaVal_182.Name = "_lblParaVal_182"
		Me._lblParaVal_182.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_182.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_182.TabIndex = 839
		Me._lblParaVal_182.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_181.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_181.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_181.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_181.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_181.Location = New System.Drawing.Point(80, 208)
		Me._lblParaVal_181.Name = "_lblParaVal_181"
		Me._lblParaVal_181.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_181.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_181.TabIndex = 838
		Me._lblParaVal_181.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_180.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_180.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_180.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_180.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_180.Location = New System.Drawing.Point(80, 192)
		Me._lblParaVal_180.Name = "_lblParaVal_180"
		Me._lblParaVal_180.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_180.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_180.TabIndex = 837
		Me._lblParaVal_180.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_189.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_189.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_189.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_189.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_189.Location = New System.Drawing.Point(32, 336)
		Me._lblParaName_189.Name = "_lblParaName_189"
		Me._lblParaName_189.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_189.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_189.TabIndex = 836
		Me._lblParaName_189.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_188.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_188.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_188.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_188.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_188.Location = New System.Drawing.Point(32, 320)
		Me._lblParaName_188.Name = "_lblParaName_188"
		Me._lblParaName_188.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_188.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_188.TabIndex = 835
		Me._lblParaName_188.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_187.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_187.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_187.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_187.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_187.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_187.Location = New System.Drawing.Point(32, 304)
		Me._lblParaName_187.Name = "_lblParaName_187"
		Me._lblParaName_187.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_187.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_187.TabIndex = 834
		Me._lblParaName_187.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_186.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_186.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_186.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_186.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_186.Location = New System.Drawing.Point(32, 288)
		Me._lblParaName_186.Name = "_lblParaName_186"
		Me._lblParaName_186.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_186.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_186.TabIndex = 833
		Me._lblParaName_186.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_185.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_185.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_185.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_185.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_185.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_185.Location = New System.Drawing.Point(32, 272)
		Me._lblParaName_185.Name = "_lblParaName_185"
		Me._lblParaName_185.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_185.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_185.TabIndex = 832
		Me._lblParaName_185.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_184.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_184.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_184.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_184.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_184.Location = New System.Drawing.Point(32, 256)
		Me._lblParaName_184.Name = "_lblParaName_184"
		Me._lblParaName_184.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_184.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_184.TabIndex = 831
		Me._lblParaName_184.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_183.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_183.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_183.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_183.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_183.Location = New System.Drawing.Point(32, 240)
		Me._lblParaName_183.Name = "_lblParaName_183"
		Me._lblParaName_183.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_183.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_183.TabIndex = 830
		Me._lblParaName_183.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_182.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_182.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_182.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_182.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_182.Location = New System.Drawing.Point(32, 224)
		Me._lblParaName_182.Name = "_lblParaName_182"
		Me._lblParaName_182.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_182.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_182.TabIndex = 829
		Me._lblParaName_182.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_181.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_181.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_181.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_181.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_181.Location = New System.Drawing.Point(32, 208)
		Me._lblParaName_181.Name = "_lblParaName_181"
		Me._lblParaName_181.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_181.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_181.TabIndex = 828
		Me._lblParaName_181.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_180.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_180.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_180.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_180.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_180.Location = New System.Drawing.Point(32, 192)
		Me._lblParaName_180.Name = "_lblParaName_180"
		Me._lblParaName_180.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_180.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_180.TabIndex = 827
		Me._lblParaName_180.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_189.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_189.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_189.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_189.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_189.Location = New System.Drawing.Point(0, 336)
		Me._lblParaNo_189.Name = "_lblParaNo_189"
		Me._lblParaNo_189.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_189.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_189.TabIndex = 826
		Me._lblParaNo_189.Text = "190"
		Me._lblParaNo_189.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_188.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_188.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_188.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_188.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_188.Location = New System.Drawing.Point(0, 320)
		Me._lblParaNo_188.Name = "_lblParaNo_188"
		Me._lblParaNo_188.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_188.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_188.TabIndex = 825
		Me._lblParaNo_188.Text = "189"
		Me._lblParaNo_188.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_187.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_187.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_187.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_187.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_187.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_187.Location = New System.Drawing.Point(0, 304)
		Me._lblParaNo_187.Name = "_lblParaNo_187"
		Me._lblParaNo_187.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_187.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_187.TabIndex = 824
		Me._lblParaNo_187.Text = "188"
		Me._lblParaNo_187.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_186.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_186.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_186.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_186.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_186.Location = New System.Drawing.Point(0, 288)
		Me._lblParaNo_186.Name = "_lblParaNo_186"
		Me._lblParaNo_186.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_186.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_186.TabIndex = 823
		Me._lblParaNo_186.Text = "187"
		Me._lblParaNo_186.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_185.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_185.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_185.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_185.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_185.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_185.Location = New System.Drawing.Point(0, 272)
		Me._lblParaNo_185.Name = "_lblParaNo_185"
		Me._lblParaNo_185.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_185.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_185.TabIndex = 822
		Me._lblParaNo_185.Text = "186"
		Me._lblParaNo_185.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_184.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_184.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_184.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_184.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_184.Location = New System.Drawing.Point(0, 256)
		Me._lblParaNo_184.Name = "_lblParaNo_184"
		Me._lblParaNo_184.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_184.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_184.TabIndex = 821
	End Sub
#End Region 
End Class
