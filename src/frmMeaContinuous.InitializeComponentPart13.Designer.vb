Partial Class frmMeaContinuous
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナにより生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
		Me._lblParaName_68.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_68.Location = New System.Drawing.Point(32, 320)
		Me._lblParaName_68.Name = "_lblParaName_68"
		Me._lblParaName_68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_68.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_68.TabIndex = 388
		Me._lblParaName_68.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_67.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_67.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_67.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_67.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_67.Location = New System.Drawing.Point(32, 304)
		Me._lblParaName_67.Name = "_lblParaName_67"
		Me._lblParaName_67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_67.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_67.TabIndex = 387
		Me._lblParaName_67.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_66.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_66.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_66.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_66.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_66.Location = New System.Drawing.Point(32, 288)
		Me._lblParaName_66.Name = "_lblParaName_66"
		Me._lblParaName_66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_66.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_66.TabIndex = 386
		Me._lblParaName_66.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_65.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_65.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_65.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_65.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_65.Location = New System.Drawing.Point(32, 272)
		Me._lblParaName_65.Name = "_lblParaName_65"
		Me._lblParaName_65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_65.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_65.TabIndex = 385
		Me._lblParaName_65.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_64.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_64.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_64.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_64.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_64.Location = New System.Drawing.Point(32, 256)
		Me._lblParaName_64.Name = "_lblParaName_64"
		Me._lblParaName_64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_64.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_64.TabIndex = 384
		Me._lblParaName_64.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_63.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_63.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_63.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_63.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_63.Location = New System.Drawing.Point(32, 240)
		Me._lblParaName_63.Name = "_lblParaName_63"
		Me._lblParaName_63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_63.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_63.TabIndex = 383
		Me._lblParaName_63.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_62.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_62.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_62.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_62.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_62.Location = New System.Drawing.Point(32, 224)
		Me._lblParaName_62.Name = "_lblParaName_62"
		Me._lblParaName_62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_62.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_62.TabIndex = 382
		Me._lblParaName_62.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_61.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_61.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_61.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_61.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_61.Location = New System.Drawing.Point(32, 208)
		Me._lblParaName_61.Name = "_lblParaName_61"
		Me._lblParaName_61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_61.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_61.TabIndex = 381
		Me._lblParaName_61.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_60.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_60.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_60.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_60.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_60.Location = New System.Drawing.Point(32, 192)
		Me._lblParaName_60.Name = "_lblParaName_60"
		Me._lblParaName_60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_60.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_60.TabIndex = 380
		Me._lblParaName_60.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_69.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_69.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_69.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_69.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_69.Location = New System.Drawing.Point(0, 336)
		Me._lblParaNo_69.Name = "_lblParaNo_69"
		Me._lblParaNo_69.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_69.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_69.TabIndex = 379
		Me._lblParaNo_69.Text = "70"
		Me._lblParaNo_69.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_68.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_68.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_68.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_68.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_68.Location = New System.Drawing.Point(0, 320)
		Me._lblParaNo_68.Name = "_lblParaNo_68"
		Me._lblParaNo_68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_68.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_68.TabIndex = 378
		Me._lblParaNo_68.Text = "69"
		Me._lblParaNo_68.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_67.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_67.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_67.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_67.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_67.Location = New System.Drawing.Point(0, 304)
		Me._lblParaNo_67.Name = "_lblParaNo_67"
		Me._lblParaNo_67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_67.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_67.TabIndex = 377
		Me._lblParaNo_67.Text = "68"
		Me._lblParaNo_67.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_66.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_66.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_66.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_66.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_66.Location = New System.Drawing.Point(0, 288)
		Me._lblParaNo_66.Name = "_lblParaNo_66"
		Me._lblParaNo_66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_66.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_66.TabIndex = 376
		Me._lblParaNo_66.Text = "67"
		Me._lblParaNo_66.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_65.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_65.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_65.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_65.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_65.Location = New System.Drawing.Point(0, 272)
		Me._lblParaNo_65.Name = "_lblParaNo_65"
		Me._lblParaNo_65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_65.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_65.TabIndex = 375
		Me._lblParaNo_65.Text = "66"
		Me._lblParaNo_65.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_64.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_64.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_64.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_64.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_64.Location = New System.Drawing.Point(0, 256)
		Me._lblParaNo_64.Name = "_lblParaNo_64"
		Me._lblParaNo_64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_64.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_64.TabIndex = 374
		Me._lblParaNo_64.Text = "65"
		Me._lblParaNo_64.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_63.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_63.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_63.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_63.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_63.Location = New System.Drawing.Point(0, 240)
		Me._lblParaNo_63.Name = "_lblParaNo_63"
		Me._lblParaNo_63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_63.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_63.TabIndex = 373
		Me._lblParaNo_63.Text = "64"
		Me._lblParaNo_63.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_62.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_62.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_62.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_62.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_62.Location = New System.Drawing.Point(0, 224)
		Me._lblParaNo_62.Name = "_lblParaNo_62"
		Me._lblParaNo_62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_62.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_62.TabIndex = 372
		Me._lblParaNo_62.Text = "63"
		Me._lblParaNo_62.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_61.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_61.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_61.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_61.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_61.Location = New System.Drawing.Point(0, 208)
		Me._lblParaNo_61.Name = "_lblParaNo_61"
		Me._lblParaNo_61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_61.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_61.TabIndex = 371
		Me._lblParaNo_61.Text = "62"
		Me._lblParaNo_61.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_60.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_60.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_60.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_60.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_60.Location = New System.Drawing.Point(0, 192)
		Me._lblParaNo_60.Name = "_lblParaNo_60"
		Me._lblParaNo_60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_60.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_60.TabIndex = 370
		Me._lblParaNo_60.Text = "61"
		Me._lblParaNo_60.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._SSTab4_TabPage0.Controls.Add(_picPara_0)
		Me._SSTab4_TabPage0.Location = New System.Drawing.Point(34, 4)
		Me._SSTab4_TabPage0.Name = "_SSTab4_TabPage0"
		Me._SSTab4_TabPage0.Size = New System.Drawing.Size(235, 366)
		Me._SSTab4_TabPage0.TabIndex = 0
		Me._SSTab4_TabPage0.Text = "01～40"
		Me._SSTab4_TabPage0.UseVisualStyleBackColor = True
		Me._picPara_0.BackColor = System.Drawing.SystemColors.Control
		Me._picPara_0.Controls.Add(_lblParaNo_20)
		Me._picPara_0.Controls.Add(_lblParaNo_21)
		Me._picPara_0.Controls.Add(_lblParaNo_22)
		Me._picPara_0.Controls.Add(_lblParaNo_23)
		Me._picPara_0.Controls.Add(_lblParaNo_24)
		Me._picPara_0.Controls.Add(_lblParaNo_25)
		Me._picPara_0.Controls.Add(_lblParaNo_26)
		Me._picPara_0.Controls.Add(_lblParaNo_27)
		Me._picPara_0.Controls.Add(_lblParaNo_28)
		Me._picPara_0.Controls.Add(_lblParaNo_29)
		Me._picPara_0.Controls.Add(_lblParaName_20)
		Me._picPara_0.Controls.Add(_lblParaName_21)
		Me._picPara_0.Controls.Add(_lblParaName_22)
		Me._picPara_0.Controls.Add(_lblParaName_23)
		Me._picPara_0.Controls.Add(_lblParaName_24)
		Me._picPara_0.Controls.Add(_lblParaName_25)
		Me._picPara_0.Controls.Add(_lblParaName_26)
		Me._picPara_0.Controls.Add(_lblParaName_27)
		Me._picPara_0.Controls.Add(_lblParaName_28)
		Me._picPara_0.Controls.Add(_lblParaName_29)
		Me._picPara_0.Controls.Add(_lblParaVal_20)
		Me._picPara_0.Controls.Add(_lblParaVal_21)
		Me._picPara_0.Controls.Add(_lblParaVal_22)
		Me._picPara_0.Controls.Add(_lblParaVal_23)
		Me._picPara_0.Controls.Add(_lblParaVal_24)
		Me._picPara_0.Controls.Add(_lblParaVal_25)
		Me._picPara_0.Controls.Add(_lblParaVal_26)
		Me._picPara_0.Controls.Add(_lblParaVal_27)
		Me._picPara_0.Controls.Add(_lblParaVal_28)
		Me._picPara_0.Controls.Add(_lblParaVal_29)
		Me._picPara_0.Controls.Add(_lblParaNo_30)
		Me._picPara_0.Controls.Add(_lblParaNo_31)
		Me._picPara_0.Controls.Add(_lblParaNo_32)
		Me._picPara_0.Controls.Add(_lblParaNo_33)
		Me._picPara_0.Controls.Add(_lblParaNo_34)
		Me._picPara_0.Controls.Add(_lblParaNo_35)
		Me._picPara_0.Controls.Add(_lblParaNo_36)
		Me._picPara_0.Controls.Add(_lblParaNo_37)
		Me._picPara_0.Controls.Add(_lblParaNo_38)
		Me._picPara_0.Controls.Add(_lblParaNo_39)
		Me._picPara_0.Controls.Add(_lblParaName_30)
		Me._picPara_0.Controls.Add(_lblParaName_31)
		Me._picPara_0.Controls.Add(_lblParaName_32)
		Me._picPara_0.Controls.Add(_lblParaName_33)
		Me._picPara_0.Controls.Add(_lblParaName_34)
		Me._picPara_0.Controls.Add(_lblParaName_35)
		Me._picPara_0.Controls.Add(_lblParaName_36)
		Me._picPara_0.Controls.Add(_lblParaName_37)
		Me._picPara_0.Controls.Add(_lblParaName_38)
		Me._picPara_0.Controls.Add(_lblParaName_39)
		Me._picPara_0.Controls.Add(_lblParaVal_30)
		Me._picPara_0.Controls.Add(_lblParaVal_31)
		Me._picPara_0.Controls.Add(_lblParaVal_32)
		Me._picPara_0.Controls.Add(_lblParaVal_33)
		Me._picPara_0.Controls.Add(_lblParaVal_34)
		Me._picPara_0.Controls.Add(_lblParaVal_35)
		Me._picPara_0.Controls.Add(_lblParaVal_36)
		Me._picPara_0.Controls.Add(_lblParaVal_37)
		Me._picPara_0.Controls.Add(_lblParaVal_38)
		Me._picPara_0.Controls.Add(_lblParaVal_39)
		Me._picPara_0.Controls.Add(_lblParaNo_0)
		Me._picPara_0.Controls.Add(_lblParaNo_1)
		Me._picPara_0.Controls.Add(_lblParaNo_2)
		Me._picPara_0.Controls.Add(_lblParaNo_3)
		Me._picPara_0.Controls.Add(_lblParaNo_4)
		Me._picPara_0.Controls.Add(_lblParaNo_5)
		Me._picPara_0.Controls.Add(_lblParaNo_6)
		Me._picPara_0.Controls.Add(_lblParaNo_7)
		Me._picPara_0.Controls.Add(_lblParaNo_8)
		Me._picPara_0.Controls.Add(_lblParaNo_9)
		Me._picPara_0.Controls.Add(_lblParaName_0)
		Me._picPara_0.Controls.Add(_lblParaName_1)
		Me._picPara_0.Controls.Add(_lblParaName_2)
		Me._picPara_0.Controls.Add(_lblParaName_3)
		Me._picPara_0.Controls.Add(_lblParaName_4)
		Me._picPara_0.Controls.Add(_lblParaName_5)
		Me._picPara_0.Controls.Add(_lblParaName_6)
		Me._picPara_0.Controls.Add(_lblParaName_7)
		Me._picPara_0.Controls.Add(_lblParaName_8)
		Me._picPara_0.Controls.Add(_lblParaName_9)
		Me._picPara_0.Controls.Add(_lblParaVal_0)
		Me._picPara_0.Controls.Add(_lblParaVal_1)
		Me._picPara_0.Controls.Add(_lblParaVal_2)
		Me._picPara_0.Controls.Add(_lblParaVal_3)
		Me._picPara_0.Controls.Add(_lblParaVal_4)
		Me._picPara_0.Controls.Add(_lblParaVal_5)
		Me._picPara_0.Controls.Add(_lblParaVal_6)
		Me._picPara_0.Controls.Add(_lblParaVal_7)
		Me._picPara_0.Controls.Add(_lblParaVal_8)
		Me._picPara_0.Controls.Add(_lblParaVal_9)
		Me._picPara_0.Controls.Add(_lblNo_0)
		Me._picPara_0.Controls.Add(_Label1_0)
		Me._picPara_0.Controls.Add(_Label2_0)
		Me._picPara_0.Controls.Add(_lblParaNo_10)
		Me._picPara_0.Controls.Add(_lblParaNo_11)
		Me._picPara_0.Controls.Add(_lblParaNo_12)
		Me._picPara_0.Controls.Add(_lblParaNo_13)
		Me._picPara_0.Controls.Add(_lblParaNo_14)
		Me._picPara_0.Controls.Add(_lblParaNo_15)
		Me._picPara_0.Controls.Add(_lblParaNo_16)
		Me._picPara_0.Controls.Add(_lblParaNo_17)
		Me._picPara_0.Controls.Add(_lblParaNo_18)
		Me._picPara_0.Controls.Add(_lblParaNo_19)
		Me._picPara_0.Controls.Add(_lblParaName_10)
		Me._picPara_0.Controls.Add(_lblParaName_11)
		Me._picPara_0.Controls.Add(_lblParaName_12)
		Me._picPara_0.Controls.Add(_lblParaName_13)
		Me._picPara_0.Controls.Add(_lblParaName_14)
		Me._picPara_0.Controls.Add(_lblParaName_15)
		Me._picPara_0.Controls.Add(_lblParaName_16)
		Me._picPara_0.Controls.Add(_lblParaName_17)
		Me._picPara_0.Controls.Add(_lblParaName_18)
		Me._picPara_0.Controls.Add(_lblParaName_19)
		Me._picPara_0.Controls.Add(_lblParaVal_10)
		Me._picPara_0.Controls.Add(_lblParaVal_11)
		Me._picPara_0.Controls.Add(_lblParaVal_12)
		Me._picPara_0.Controls.Add(_lblParaVal_13)
		Me._picPara_0.Controls.Add(_lblParaVal_14)
		Me._picPara_0.Controls.Add(_lblParaVal_15)
		Me._picPara_0.Controls.Add(_lblParaVal_16)
		Me._picPara_0.Controls.Add(_lblParaVal_17)
		Me._picPara_0.Controls.Add(_lblParaVal_18)
		Me._picPara_0.Controls.Add(_lblParaVal_19)
		Me._picPara_0.Controls.Add(_lblNo_1)
		Me._picPara_0.Controls.Add(_Label1_1)
		Me._picPara_0.Controls.Add(_Label2_1)
		Me._picPara_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._picPara_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._picPara_0.Location = New System.Drawing.Point(0, 0)
		Me._picPara_0.Name = "_picPara_0"
		Me._picPara_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._picPara_0.Size = New System.Drawing.Size(241, 361)
		Me._picPara_0.TabIndex = 242
		Me._picPara_0.TabStop = True
		Me._lblParaNo_20.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_20.Location = New System.Drawing.Point(0, 192)
		Me._lblParaNo_20.Name = "_lblParaNo_20"
		Me._lblParaNo_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_20.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_20.TabIndex = 368
		Me._lblParaNo_20.Text = "21"
		Me._lblParaNo_20.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_21.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_21.Location = New System.Drawing.Point(0, 208)
		Me._lblParaNo_21.Name = "_lblParaNo_21"
		Me._lblParaNo_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_21.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_21.TabIndex = 367
		Me._lblParaNo_21.Text = "22"
		Me._lblParaNo_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_22.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_22.Location = New System.Drawing.Point(0, 224)
		Me._lblParaNo_22.Name = "_lblParaNo_22"
		Me._lblParaNo_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_22.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_22.TabIndex = 366
		Me._lblParaNo_22.Text = "23"
		Me._lblParaNo_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_23.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_23.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_23.Location = New System.Drawing.Point(0, 240)
		Me._lblParaNo_23.Name = "_lblParaNo_23"
		Me._lblParaNo_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_23.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_23.TabIndex = 365
		Me._lblParaNo_23.Text = "24"
		Me._lblParaNo_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_24.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_24.Location = New System.Drawing.Point(0, 256)
		Me._lblParaNo_24.Name = "_lblParaNo_24"
		Me._lblParaNo_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_24.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_24.TabIndex = 364
		Me._lblParaNo_24.Text = "25"
		Me._lblParaNo_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_25.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_25.Location = New System.Drawing.Point(0, 272)
		Me._lblParaNo_25.Name = "_lblParaNo_25"
		Me._lblParaNo_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_25.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_25.TabIndex = 363
		Me._lblParaNo_25.Text = "26"
		Me._lblParaNo_25.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_26.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_26.Location = New System.Drawing.Point(0, 288)
		Me._lblParaNo_26.Name = "_lblParaNo_26"
		Me._lblParaNo_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_26.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_26.TabIndex = 362
		Me._lblParaNo_26.Text = "27"
		Me._lblParaNo_26.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_27.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_27.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_27.Location = New System.Drawing.Point(0, 304)
		Me._lblParaNo_27.Name = "_lblParaNo_27"
		Me._lblParaNo_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_27.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_27.TabIndex = 361
		Me._lblParaNo_27.Text = "28"
		Me._lblParaNo_27.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_28.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_28.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_28.Location = New System.Drawing.Point(0, 320)
		Me._lblParaNo_28.Name = "_lblParaNo_28"
		Me._lblParaNo_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_28.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_28.TabIndex = 360
		Me._lblParaNo_28.Text = "29"
		Me._lblParaNo_28.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_29.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_29.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_29.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_29.Location = New System.Drawing.Point(0, 336)
		Me._lblParaNo_29.Name = "_lblParaNo_29"
		Me._lblParaNo_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_29.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_29.TabIndex = 359
		Me._lblParaNo_29.Text = "30"
		Me._lblParaNo_29.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_20.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_20.Location = New System.Drawing.Point(32, 192)
		Me._lblParaName_20.Name = "_lblParaName_20"
		Me._lblParaName_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_20.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_20.TabIndex = 358
		Me._lblParaName_20.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_21.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_21.Location = New System.Drawing.Point(32, 208)
		Me._lblParaName_21.Name = "_lblParaName_21"
		Me._lblParaName_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_21.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_21.TabIndex = 357
		Me._lblParaName_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_22.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_22.Location = New System.Drawing.Point(32, 224)
		Me._lblParaName_22.Name = "_lblParaName_22"
		Me._lblParaName_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_22.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_22.TabIndex = 356
		Me._lblParaName_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_23.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_23.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_23.Location = New System.Drawing.Point(32, 240)
		Me._lblParaName_23.Name = "_lblParaName_23"
		Me._lblParaName_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_23.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_23.TabIndex = 355
		Me._lblParaName_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_24.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_24.Location = New System.Drawing.Point(32, 256)
		Me._lblParaName_24.Name = "_lblParaName_24"
		Me._lblParaName_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_24.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_24.TabIndex = 354
		Me._lblParaName_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_25.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_25.Location = New System.Drawing.Point(32, 272)
		Me._lblParaName_25.Name = "_lblParaName_25"
		Me._lblParaName_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_25.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_25.TabIndex = 353
		Me._lblParaName_25.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_26.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_26.Location = New System.Drawing.Point(32, 288)
		Me._lblParaName_26.Name = "_lblParaName_26"
		Me._lblParaName_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_26.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_26.TabIndex = 352
		Me._lblParaName_26.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_27.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_27.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_27.Location = New System.Drawing.Point(32, 304)
		Me._lblParaName_27.Name = "_lblParaName_27"
		Me._lblParaName_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_27.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_27.TabIndex = 351
		Me._lblParaName_27.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_28.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_28.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_28.Location = New System.Drawing.Point(32, 320)
		Me._lblParaName_28.Name = "_lblParaName_28"
		Me._lblParaName_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_28.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_28.TabIndex = 350
		Me._lblParaName_28.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_29.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_29.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_29.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_29.Location = New System.Drawing.Point(32, 336)
		Me._lblParaName_29.Name = "_lblParaName_29"
		Me._lblParaName_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_29.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_29.TabIndex = 349
		Me._lblParaName_29.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_20.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_20.Location = New System.Drawing.Point(80, 192)
		Me._lblParaVal_20.Name = "_lblParaVal_20"
		Me._lblParaVal_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_20.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_20.TabIndex = 348
		Me._lblParaVal_20.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_21.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_21.Location = New System.Drawing.Point(80, 208)
		Me._lblParaVal_21.Name = "_lblParaVal_21"
		Me._lblParaVal_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_21.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_21.TabIndex = 347
		Me._lblParaVal_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_22.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_22.Location = New System.Drawing.Point(80, 224)
		Me._lblParaVal_22.Name = "_lblParaVal_22"
		Me._lblParaVal_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_22.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_22.TabIndex = 346
		Me._lblParaVal_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_23.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_23.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_23.Location = New System.Drawing.Point(80, 240)
		Me._lblParaVal_23.Name = "_lblParaVal_23"
		Me._lblParaVal_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_23.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_23.TabIndex = 345
		Me._lblParaVal_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_24.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_24.Location = New System.Drawing.Point(80, 256)
		Me._lblParaVal_24.Name = "_lblParaVal_24"
		Me._lblParaVal_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_24.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_24.TabIndex = 344
		Me._lblParaVal_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_25.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_25.Location = New System.Drawing.Point(80, 272)
		Me._lblParaVal_25.Name = "_lblParaVal_25"
		Me._lblParaVal_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_25.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_25.TabIndex = 343
		Me._lblParaVal_25.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_26.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_26.Location = New System.Drawing.Point(80, 288)
		Me._lblParaVal_26.Name = "_lblParaVal_26"
		Me._lblParaVal_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_26.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_26.TabIndex = 342
		Me._lblParaVal_26.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_27.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_27.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_27.Location = New System.Drawing.Point(80, 304)
		Me._lblParaVal_27.Name = "_lblParaVal_27"
		Me._lblParaVal_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_27.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_27.TabIndex = 341
		Me._lblParaVal_27.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_28.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_28.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_28.Location = New System.Drawing.Point(80, 320)
		Me._lblParaVal_28.Name = "_lblParaVal_28"
		Me._lblParaVal_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_28.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_28.TabIndex = 340
		Me._lblParaVal_28.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_29.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_29.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_29.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_29.Location = New System.Drawing.Point(80, 336)
		Me._lblParaVal_29.Name = "_lblParaVal_29"
		Me._lblParaVal_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_29.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_29.TabIndex = 339
		Me._lblParaVal_29.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_30.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_30.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_30.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_30.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_30.Location = New System.Drawing.Point(120, 192)
		Me._lblParaNo_30.Name = "_lblParaNo_30"
		Me._lblParaNo_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_30.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_30.TabIndex = 338
		Me._lblParaNo_30.Text = "31"
		Me._lblParaNo_30.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_31.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_31.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_31.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_31.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_31.Location = New System.Drawing.Point(120, 208)
		Me._lblParaNo_31.Name = "_lblParaNo_31"
		Me._lblParaNo_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_31.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_31.TabIndex = 337
		Me._lblParaNo_31.Text = "32"
		Me._lblParaNo_31.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_32.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_32.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_32.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_32.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_32.Location = New System.Drawing.Point(120, 224)
		Me._lblParaNo_32.Name = "_lblParaNo_32"
		Me._lblParaNo_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_32.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_32.TabIndex = 336
		Me._lblParaNo_32.Text = "33"
		Me._lblParaNo_32.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_33.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_33.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_33.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_33.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_33.Location = New System.Drawing.Point(120, 240)
		Me._lblParaNo_33.Name = "_lblParaNo_33"
		Me._lblParaNo_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_33.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_33.TabIndex = 335
		Me._lblParaNo_33.Text = "34"
		Me._lblParaNo_33.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_34.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_34.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_34.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_34.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_34.Location = New System.Drawing.Point(120, 256)
		Me._lblParaNo_34.Name = "_lblParaNo_34"
		Me._lblParaNo_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_34.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_34.TabIndex = 334
		Me._lblParaNo_34.Text = "35"
		Me._lblParaNo_34.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_35.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_35.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_35.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_35.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_35.Location = New System.Drawing.Point(120, 272)
	End Sub
#End Region 
End Class
