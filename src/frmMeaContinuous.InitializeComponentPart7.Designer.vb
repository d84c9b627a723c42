Partial Class frmMeaContinuous
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Me._lblParaVal_160.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_160.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_160.Location = New System.Drawing.Point(80, 24)
		Me._lblParaVal_160.Name = "_lblParaVal_160"
		Me._lblParaVal_160.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_160.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_160.TabIndex = 754
		Me._lblParaVal_160.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblNo_8.BackColor = System.Drawing.SystemColors.Window
		Me._lblNo_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblNo_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNo_8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblNo_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblNo_8.Location = New System.Drawing.Point(0, 8)
		Me._lblNo_8.Name = "_lblNo_8"
		Me._lblNo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNo_8.Size = New System.Drawing.Size(33, 17)
		Me._lblNo_8.TabIndex = 753
		Me._lblNo_8.Text = "No"
		Me._lblNo_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label1_9.BackColor = System.Drawing.SystemColors.Window
		Me._Label1_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label1_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label1_9.Location = New System.Drawing.Point(32, 8)
		Me._Label1_9.Name = "_Label1_9"
		Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_9.Size = New System.Drawing.Size(49, 17)
		Me._Label1_9.TabIndex = 752
		Me._Label1_9.Text = "Name"
		Me._Label1_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label2_8.BackColor = System.Drawing.SystemColors.Window
		Me._Label2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label2_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label2_8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label2_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label2_8.Location = New System.Drawing.Point(80, 8)
		Me._Label2_8.Name = "_Label2_8"
		Me._Label2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label2_8.Size = New System.Drawing.Size(41, 17)
		Me._Label2_8.TabIndex = 751
		Me._Label2_8.Text = "Val"
		Me._Label2_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._SSTab4_TabPage3.Controls.Add(_picPara_3)
		Me._SSTab4_TabPage3.Location = New System.Drawing.Point(34, 4)
		Me._SSTab4_TabPage3.Name = "_SSTab4_TabPage3"
		Me._SSTab4_TabPage3.Size = New System.Drawing.Size(235, 366)
		Me._SSTab4_TabPage3.TabIndex = 3
		Me._SSTab4_TabPage3.Text = "121～160"
		Me._SSTab4_TabPage3.UseVisualStyleBackColor = True
		Me._picPara_3.BackColor = System.Drawing.SystemColors.Control
		Me._picPara_3.Controls.Add(_lblParaVal_159)
		Me._picPara_3.Controls.Add(_lblParaVal_158)
		Me._picPara_3.Controls.Add(_lblParaVal_157)
		Me._picPara_3.Controls.Add(_lblParaVal_156)
		Me._picPara_3.Controls.Add(_lblParaVal_155)
		Me._picPara_3.Controls.Add(_lblParaVal_154)
		Me._picPara_3.Controls.Add(_lblParaVal_153)
		Me._picPara_3.Controls.Add(_lblParaVal_152)
		Me._picPara_3.Controls.Add(_lblParaVal_151)
		Me._picPara_3.Controls.Add(_lblParaVal_150)
		Me._picPara_3.Controls.Add(_lblParaName_159)
		Me._picPara_3.Controls.Add(_lblParaName_158)
		Me._picPara_3.Controls.Add(_lblParaName_157)
		Me._picPara_3.Controls.Add(_lblParaName_156)
		Me._picPara_3.Controls.Add(_lblParaName_155)
		Me._picPara_3.Controls.Add(_lblParaName_154)
		Me._picPara_3.Controls.Add(_lblParaName_153)
		Me._picPara_3.Controls.Add(_lblParaName_152)
		Me._picPara_3.Controls.Add(_lblParaName_151)
		Me._picPara_3.Controls.Add(_lblParaName_150)
		Me._picPara_3.Controls.Add(_lblParaNo_159)
		Me._picPara_3.Controls.Add(_lblParaNo_158)
		Me._picPara_3.Controls.Add(_lblParaNo_157)
		Me._picPara_3.Controls.Add(_lblParaNo_156)
		Me._picPara_3.Controls.Add(_lblParaNo_155)
		Me._picPara_3.Controls.Add(_lblParaNo_154)
		Me._picPara_3.Controls.Add(_lblParaNo_153)
		Me._picPara_3.Controls.Add(_lblParaNo_152)
		Me._picPara_3.Controls.Add(_lblParaNo_151)
		Me._picPara_3.Controls.Add(_lblParaNo_150)
		Me._picPara_3.Controls.Add(_lblParaVal_149)
		Me._picPara_3.Controls.Add(_lblParaVal_148)
		Me._picPara_3.Controls.Add(_lblParaVal_147)
		Me._picPara_3.Controls.Add(_lblParaVal_146)
		Me._picPara_3.Controls.Add(_lblParaVal_145)
		Me._picPara_3.Controls.Add(_lblParaVal_144)
		Me._picPara_3.Controls.Add(_lblParaVal_143)
		Me._picPara_3.Controls.Add(_lblParaVal_142)
		Me._picPara_3.Controls.Add(_lblParaVal_141)
		Me._picPara_3.Controls.Add(_lblParaVal_140)
		Me._picPara_3.Controls.Add(_lblParaName_149)
		Me._picPara_3.Controls.Add(_lblParaName_148)
		Me._picPara_3.Controls.Add(_lblParaName_147)
		Me._picPara_3.Controls.Add(_lblParaName_146)
		Me._picPara_3.Controls.Add(_lblParaName_145)
		Me._picPara_3.Controls.Add(_lblParaName_144)
		Me._picPara_3.Controls.Add(_lblParaName_143)
		Me._picPara_3.Controls.Add(_lblParaName_142)
		Me._picPara_3.Controls.Add(_lblParaName_141)
		Me._picPara_3.Controls.Add(_lblParaName_140)
		Me._picPara_3.Controls.Add(_lblParaNo_149)
		Me._picPara_3.Controls.Add(_lblParaNo_148)
		Me._picPara_3.Controls.Add(_lblParaNo_147)
		Me._picPara_3.Controls.Add(_lblParaNo_146)
		Me._picPara_3.Controls.Add(_lblParaNo_145)
		Me._picPara_3.Controls.Add(_lblParaNo_144)
		Me._picPara_3.Controls.Add(_lblParaNo_143)
		Me._picPara_3.Controls.Add(_lblParaNo_142)
		Me._picPara_3.Controls.Add(_lblParaNo_141)
		Me._picPara_3.Controls.Add(_lblParaNo_140)
		Me._picPara_3.Controls.Add(_Label2_7)
		Me._picPara_3.Controls.Add(_Label1_8)
		Me._picPara_3.Controls.Add(_lblNo_7)
		Me._picPara_3.Controls.Add(_lblParaVal_139)
		Me._picPara_3.Controls.Add(_lblParaVal_138)
		Me._picPara_3.Controls.Add(_lblParaVal_137)
		Me._picPara_3.Controls.Add(_lblParaVal_136)
		Me._picPara_3.Controls.Add(_lblParaVal_135)
		Me._picPara_3.Controls.Add(_lblParaVal_134)
		Me._picPara_3.Controls.Add(_lblParaVal_133)
		Me._picPara_3.Controls.Add(_lblParaVal_132)
		Me._picPara_3.Controls.Add(_lblParaVal_131)
		Me._picPara_3.Controls.Add(_lblParaVal_130)
		Me._picPara_3.Controls.Add(_lblParaName_139)
		Me._picPara_3.Controls.Add(_lblParaName_138)
		Me._picPara_3.Controls.Add(_lblParaName_137)
		Me._picPara_3.Controls.Add(_lblParaName_136)
		Me._picPara_3.Controls.Add(_lblParaName_135)
		Me._picPara_3.Controls.Add(_lblParaName_134)
		Me._picPara_3.Controls.Add(_lblParaName_133)
		Me._picPara_3.Controls.Add(_lblParaName_132)
		Me._picPara_3.Controls.Add(_lblParaName_131)
		Me._picPara_3.Controls.Add(_lblParaName_130)
		Me._picPara_3.Controls.Add(_lblParaNo_139)
		Me._picPara_3.Controls.Add(_lblParaNo_138)
		Me._picPara_3.Controls.Add(_lblParaNo_137)
		Me._picPara_3.Controls.Add(_lblParaNo_136)
		Me._picPara_3.Controls.Add(_lblParaNo_135)
		Me._picPara_3.Controls.Add(_lblParaNo_134)
		Me._picPara_3.Controls.Add(_lblParaNo_133)
		Me._picPara_3.Controls.Add(_lblParaNo_132)
		Me._picPara_3.Controls.Add(_lblParaNo_131)
		Me._picPara_3.Controls.Add(_lblParaNo_130)
		Me._picPara_3.Controls.Add(_lblParaNo_129)
		Me._picPara_3.Controls.Add(_lblParaNo_128)
		Me._picPara_3.Controls.Add(_lblParaNo_127)
		Me._picPara_3.Controls.Add(_lblParaNo_126)
		Me._picPara_3.Controls.Add(_lblParaNo_125)
		Me._picPara_3.Controls.Add(_lblParaNo_124)
		Me._picPara_3.Controls.Add(_lblParaNo_123)
		Me._picPara_3.Controls.Add(_lblParaNo_122)
		Me._picPara_3.Controls.Add(_lblParaNo_121)
		Me._picPara_3.Controls.Add(_lblParaNo_120)
		Me._picPara_3.Controls.Add(_lblParaName_129)
		Me._picPara_3.Controls.Add(_lblParaName_128)
		Me._picPara_3.Controls.Add(_lblParaName_127)
		Me._picPara_3.Controls.Add(_lblParaName_126)
		Me._picPara_3.Controls.Add(_lblParaName_125)
		Me._picPara_3.Controls.Add(_lblParaName_124)
		Me._picPara_3.Controls.Add(_lblParaName_123)
		Me._picPara_3.Controls.Add(_lblParaName_122)
		Me._picPara_3.Controls.Add(_lblParaName_121)
		Me._picPara_3.Controls.Add(_lblParaName_120)
		Me._picPara_3.Controls.Add(_lblParaVal_129)
		Me._picPara_3.Controls.Add(_lblParaVal_128)
		Me._picPara_3.Controls.Add(_lblParaVal_127)
		Me._picPara_3.Controls.Add(_lblParaVal_126)
		Me._picPara_3.Controls.Add(_lblParaVal_125)
		Me._picPara_3.Controls.Add(_lblParaVal_124)
		Me._picPara_3.Controls.Add(_lblParaVal_123)
		Me._picPara_3.Controls.Add(_lblParaVal_122)
		Me._picPara_3.Controls.Add(_lblParaVal_121)
		Me._picPara_3.Controls.Add(_lblParaVal_120)
		Me._picPara_3.Controls.Add(_lblNo_6)
		Me._picPara_3.Controls.Add(_Label1_7)
		Me._picPara_3.Controls.Add(_Label2_6)
		Me._picPara_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._picPara_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._picPara_3.Location = New System.Drawing.Point(0, 0)
		Me._picPara_3.Name = "_picPara_3"
		Me._picPara_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._picPara_3.Size = New System.Drawing.Size(241, 361)
		Me._picPara_3.TabIndex = 623
		Me._picPara_3.TabStop = True
		Me._lblParaVal_159.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_159.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_159.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_159.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_159.Location = New System.Drawing.Point(200, 336)
		Me._lblParaVal_159.Name = "_lblParaVal_159"
		Me._lblParaVal_159.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_159.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_159.TabIndex = 749
		Me._lblParaVal_159.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_158.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_158.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_158.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_158.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_158.Location = New System.Drawing.Point(200, 320)
		Me._lblParaVal_158.Name = "_lblParaVal_158"
		Me._lblParaVal_158.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_158.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_158.TabIndex = 748
		Me._lblParaVal_158.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_157.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_157.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_157.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_157.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_157.Location = New System.Drawing.Point(200, 304)
		Me._lblParaVal_157.Name = "_lblParaVal_157"
		Me._lblParaVal_157.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_157.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_157.TabIndex = 747
		Me._lblParaVal_157.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_156.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_156.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_156.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_156.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_156.Location = New System.Drawing.Point(200, 288)
		Me._lblParaVal_156.Name = "_lblParaVal_156"
		Me._lblParaVal_156.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_156.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_156.TabIndex = 746
		Me._lblParaVal_156.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_155.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_155.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_155.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_155.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_155.Location = New System.Drawing.Point(200, 272)
		Me._lblParaVal_155.Name = "_lblParaVal_155"
		Me._lblParaVal_155.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_155.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_155.TabIndex = 745
		Me._lblParaVal_155.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_154.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_154.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_154.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_154.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_154.Location = New System.Drawing.Point(200, 256)
		Me._lblParaVal_154.Name = "_lblParaVal_154"
		Me._lblParaVal_154.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_154.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_154.TabIndex = 744
		Me._lblParaVal_154.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_153.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_153.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_153.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_153.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_153.Location = New System.Drawing.Point(200, 240)
		Me._lblParaVal_153.Name = "_lblParaVal_153"
		Me._lblParaVal_153.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_153.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_153.TabIndex = 743
		Me._lblParaVal_153.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_152.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_152.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_152.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_152.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_152.Location = New System.Drawing.Point(200, 224)
		Me._lblParaVal_152.Name = "_lblParaVal_152"
		Me._lblParaVal_152.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_152.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_152.TabIndex = 742
		Me._lblParaVal_152.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_151.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_151.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_151.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_151.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_151.Location = New System.Drawing.Point(200, 208)
		Me._lblParaVal_151.Name = "_lblParaVal_151"
		Me._lblParaVal_151.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_151.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_151.TabIndex = 741
		Me._lblParaVal_151.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_150.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_150.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_150.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_150.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_150.Location = New System.Drawing.Point(200, 192)
		Me._lblParaVal_150.Name = "_lblParaVal_150"
		Me._lblParaVal_150.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_150.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_150.TabIndex = 740
		Me._lblParaVal_150.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_159.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_159.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_159.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_159.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_159.Location = New System.Drawing.Point(152, 336)
		Me._lblParaName_159.Name = "_lblParaName_159"
		Me._lblParaName_159.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_159.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_159.TabIndex = 739
		Me._lblParaName_159.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_158.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_158.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_158.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_158.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_158.Location = New System.Drawing.Point(152, 320)
		Me._lblParaName_158.Name = "_lblParaName_158"
		Me._lblParaName_158.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_158.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_158.TabIndex = 738
		Me._lblParaName_158.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_157.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_157.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_157.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_157.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_157.Location = New System.Drawing.Point(152, 304)
		Me._lblParaName_157.Name = "_lblParaName_157"
		Me._lblParaName_157.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_157.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_157.TabIndex = 737
		Me._lblParaName_157.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_156.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_156.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_156.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_156.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_156.Location = New System.Drawing.Point(152, 288)
		Me._lblParaName_156.Name = "_lblParaName_156"
		Me._lblParaName_156.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_156.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_156.TabIndex = 736
		Me._lblParaName_156.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_155.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_155.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_155.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_155.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_155.Location = New System.Drawing.Point(152, 272)
		Me._lblParaName_155.Name = "_lblParaName_155"
		Me._lblParaName_155.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_155.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_155.TabIndex = 735
		Me._lblParaName_155.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_154.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_154.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_154.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_154.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_154.Location = New System.Drawing.Point(152, 256)
		Me._lblParaName_154.Name = "_lblParaName_154"
		Me._lblParaName_154.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_154.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_154.TabIndex = 734
		Me._lblParaName_154.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_153.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_153.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_153.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_153.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_153.Location = New System.Drawing.Point(152, 240)
		Me._lblParaName_153.Name = "_lblParaName_153"
		Me._lblParaName_153.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_153.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_153.TabIndex = 733
		Me._lblParaName_153.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_152.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_152.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_152.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_152.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_152.Location = New System.Drawing.Point(152, 224)
		Me._lblParaName_152.Name = "_lblParaName_152"
		Me._lblParaName_152.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_152.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_152.TabIndex = 732
		Me._lblParaName_152.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_151.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_151.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_151.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_151.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_151.Location = New System.Drawing.Point(152, 208)
		Me._lblParaName_151.Name = "_lblParaName_151"
		Me._lblParaName_151.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_151.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_151.TabIndex = 731
		Me._lblParaName_151.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_150.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_150.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_150.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_150.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_150.Location = New System.Drawing.Point(152, 192)
		Me._lblParaName_150.Name = "_lblParaName_150"
		Me._lblParaName_150.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_150.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_150.TabIndex = 730
		Me._lblParaName_150.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_159.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_159.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_159.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_159.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_159.Location = New System.Drawing.Point(120, 336)
		Me._lblParaNo_159.Name = "_lblParaNo_159"
		Me._lblParaNo_159.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_159.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_159.TabIndex = 729
		Me._lblParaNo_159.Text = "160"
		Me._lblParaNo_159.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_158.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_158.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_158.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_158.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_158.Location = New System.Drawing.Point(120, 320)
		Me._lblParaNo_158.Name = "_lblParaNo_158"
		Me._lblParaNo_158.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_158.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_158.TabIndex = 728
		Me._lblParaNo_158.Text = "159"
		Me._lblParaNo_158.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_157.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_157.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_157.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_157.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_157.Location = New System.Drawing.Point(120, 304)
		Me._lblParaNo_157.Name = "_lblParaNo_157"
		Me._lblParaNo_157.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_157.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_157.TabIndex = 727
		Me._lblParaNo_157.Text = "158"
		Me._lblParaNo_157.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_156.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_156.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_156.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_156.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_156.Location = New System.Drawing.Point(120, 288)
		Me._lblParaNo_156.Name = "_lblParaNo_156"
		Me._lblParaNo_156.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_156.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_156.TabIndex = 726
		Me._lblParaNo_156.Text = "157"
		Me._lblParaNo_156.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_155.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_155.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_155.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_155.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_155.Location = New System.Drawing.Point(120, 272)
		Me._lblParaNo_155.Name = "_lblParaNo_155"
		Me._lblParaNo_155.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_155.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_155.TabIndex = 725
		Me._lblParaNo_155.Text = "156"
		Me._lblParaNo_155.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_154.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_154.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_154.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_154.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_154.Location = New System.Drawing.Point(120, 256)
		Me._lblParaNo_154.Name = "_lblParaNo_154"
		Me._lblParaNo_154.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_154.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_154.TabIndex = 724
		Me._lblParaNo_154.Text = "155"
		Me._lblParaNo_154.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_153.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_153.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_153.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_153.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_153.Location = New System.Drawing.Point(120, 240)
		Me._lblParaNo_153.Name = "_lblParaNo_153"
		Me._lblParaNo_153.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_153.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_153.TabIndex = 723
		Me._lblParaNo_153.Text = "154"
		Me._lblParaNo_153.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_152.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_152.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_152.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_152.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_152.Location = New System.Drawing.Point(120, 224)
		Me._lblParaNo_152.Name = "_lblParaNo_152"
		Me._lblParaNo_152.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_152.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_152.TabIndex = 722
		Me._lblParaNo_152.Text = "153"
		Me._lblParaNo_152.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_151.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_151.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_151.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_151.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_151.Location = New System.Drawing.Point(120, 208)
		Me._lblParaNo_151.Name = "_lblParaNo_151"
		Me._lblParaNo_151.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_151.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_151.TabIndex = 721
		Me._lblParaNo_151.Text = "152"
		Me._lblParaNo_151.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_150.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_150.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_150.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_150.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_150.Location = New System.Drawing.Point(120, 192)
		Me._lblParaNo_150.Name = "_lblParaNo_150"
		Me._lblParaNo_150.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_150.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_150.TabIndex = 720
		Me._lblParaNo_150.Text = "151"
		Me._lblParaNo_150.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_149.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_149.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_149.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_149.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_149.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_149.Location = New System.Drawing.Point(80, 336)
		Me._lblParaVal_149.Name = "_lblParaVal_149"
		Me._lblParaVal_149.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_149.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_149.TabIndex = 719
		Me._lblParaVal_149.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_148.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_148.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_148.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_148.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_148.Location = New System.Drawing.Point(80, 320)
		Me._lblParaVal_148.Name = "_lblParaVal_148"
		Me._lblParaVal_148.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_148.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_148.TabIndex = 718
		Me._lblParaVal_148.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_147.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_147.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_147.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_147.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_147.Location = New System.Drawing.Point(80, 304)
		Me._lblParaVal_147.Name = "_lblParaVal_147"
		Me._lblParaVal_147.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_147.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_147.TabIndex = 717
		Me._lblParaVal_147.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_146.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_146.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_146.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_146.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_146.Location = New System.Drawing.Point(80, 288)
		Me._lblParaVal_146.Name = "_lblParaVal_146"
		Me._lblParaVal_146.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_146.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_146.TabIndex = 716
		Me._lblParaVal_146.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_145.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_145.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_145.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_145.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_145.Location = New System.Drawing.Point(80, 272)
		Me._lblParaVal_145.Name = "_lblParaVal_145"
		Me._lblParaVal_145.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_145.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_145.TabIndex = 715
		Me._lblParaVal_145.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_144.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_144.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_144.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_144.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_144.Location = New System.Drawing.Point(80, 256)
		Me._lblParaVal_144.Name = "_lblParaVal_144"
		Me._lblParaVal_144.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_144.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_144.TabIndex = 714
		Me._lblParaVal_144.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_143.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_143.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_143.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_143.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_143.Location = New System.Drawing.Point(80, 240)
		Me._lblParaVal_143.Name = "_lblParaVal_143"
		Me._lblParaVal_143.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_143.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_143.TabIndex = 713
		Me._lblParaVal_143.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_142.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_142.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_142.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_142.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_142.Location = New System.Drawing.Point(80, 224)
		Me._lblParaVal_142.Name = "_lblParaVal_142"
		Me._lblParaVal_142.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_142.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_142.TabIndex = 712
		Me._lblParaVal_142.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_141.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_141.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_141.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_141.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_141.Location = New System.Drawing.Point(80, 208)
		Me._lblParaVal_141.Name = "_lblParaVal_141"
		Me._lblParaVal_141.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_141.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_141.TabIndex = 711
		Me._lblParaVal_141.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_140.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_140.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_140.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_140.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_140.Location = New System.Drawing.Point(80, 192)
		Me._lblParaVal_140.Name = "_lblParaVal_140"
		Me._lblParaVal_140.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_140.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_140.TabIndex = 710
		Me._lblParaVal_140.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_149.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_149.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_149.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_149.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_149.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_149.Location = New System.Drawing.Point(32, 336)
		Me._lblParaName_149.Name = "_lblParaName_149"
		Me._lblParaName_149.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_149.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_149.TabIndex = 709
		Me._lblParaName_149.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_148.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_148.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_148.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_148.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_148.Location = New System.Drawing.Point(32, 320)
		Me._lblParaName_148.Name = "_lblParaName_148"
		Me._lblParaName_148.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_148.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_148.TabIndex = 708
		Me._lblParaName_148.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_147.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_147.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_147.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_147.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_147.Location = New System.Drawing.Point(32, 304)
		Me._lblParaName_147.Name = "_lblParaName_147"
		Me._lblParaName_147.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_147.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_147.TabIndex = 707
		Me._lblParaName_147.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_146.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_146.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_146.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_146.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_146.Location = New System.Drawing.Point(32, 288)
		Me._lblParaName_146.Name = "_lblParaName_146"
		Me._lblParaName_146.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_146.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_146.TabIndex = 706
		Me._lblParaName_146.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_145.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_145.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_145.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_145.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_145.Location = New System.Drawing.Point(32, 272)
		Me._lblParaName_145.Name = "_lblParaName_145"
		Me._lblParaName_145.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_145.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_145.TabIndex = 705
		Me._lblParaName_145.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_144.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_144.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_144.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_144.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_144.Location = New System.Drawing.Point(32, 256)
		Me._lblParaName_144.Name = "_lblParaName_144"
		Me._lblParaName_144.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_144.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_144.TabIndex = 704
		Me._lblParaName_144.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_143.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_143.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_143.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_143.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_143.Location = New System.Drawing.Point(32, 240)
		Me._lblParaName_143.Name = "_lblParaName_143"
		Me._lblParaName_143.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_143.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_143.TabIndex = 703
		Me._lblParaName_143.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_142.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_142.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_142.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_142.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_142.Location = New System.Drawing.Point(32, 224)
		Me._lblParaName_142.Name = "_lblParaName_142"
		Me._lblParaName_142.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_142.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_142.TabIndex = 702
		Me._lblParaName_142.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_141.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_141.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_141.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_141.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_141.Location = New System.Drawing.Point(32, 208)
		Me._lblParaName_141.Name = "_lblParaName_141"
		Me._lblParaName_141.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_141.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_141.TabIndex = 701
		Me._lblParaName_141.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_140.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_140.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_140.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_140.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_140.Location = New System.Drawing.Point(32, 192)
		Me._lblParaName_140.Name = "_lblParaName_140"
		Me._lblParaName_140.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_140.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_140.TabIndex = 700
		Me._lblParaName_140.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_149.BackColor = System.Drawing.SystemColors.Window
	End Sub
#End Region 
End Class
