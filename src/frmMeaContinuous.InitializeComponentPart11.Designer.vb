Partial Class frmMeaContinuous
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart11()
		Me._lblParaName_115.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_115.Location = New System.Drawing.Point(152, 272)
		Me._lblParaName_115.Name = "_lblParaName_115"
		Me._lblParaName_115.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_115.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_115.TabIndex = 511
		Me._lblParaName_115.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_116.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_116.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_116.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_116.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_116.Location = New System.Drawing.Point(152, 288)
		Me._lblParaName_116.Name = "_lblParaName_116"
		Me._lblParaName_116.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_116.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_116.TabIndex = 510
		Me._lblParaName_116.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_117.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_117.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_117.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_117.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_117.Location = New System.Drawing.Point(152, 304)
		Me._lblParaName_117.Name = "_lblParaName_117"
		Me._lblParaName_117.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_117.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_117.TabIndex = 509
		Me._lblParaName_117.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_118.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_118.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_118.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_118.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_118.Location = New System.Drawing.Point(152, 320)
		Me._lblParaName_118.Name = "_lblParaName_118"
		Me._lblParaName_118.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_118.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_118.TabIndex = 508
		Me._lblParaName_118.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_119.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_119.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_119.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_119.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_119.Location = New System.Drawing.Point(152, 336)
		Me._lblParaName_119.Name = "_lblParaName_119"
		Me._lblParaName_119.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_119.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_119.TabIndex = 507
		Me._lblParaName_119.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_110.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_110.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_110.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_110.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_110.Location = New System.Drawing.Point(200, 192)
		Me._lblParaVal_110.Name = "_lblParaVal_110"
		Me._lblParaVal_110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_110.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_110.TabIndex = 506
		Me._lblParaVal_110.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_111.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_111.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_111.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_111.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_111.Location = New System.Drawing.Point(200, 208)
		Me._lblParaVal_111.Name = "_lblParaVal_111"
		Me._lblParaVal_111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_111.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_111.TabIndex = 505
		Me._lblParaVal_111.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_112.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_112.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_112.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_112.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_112.Location = New System.Drawing.Point(200, 224)
		Me._lblParaVal_112.Name = "_lblParaVal_112"
		Me._lblParaVal_112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_112.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_112.TabIndex = 504
		Me._lblParaVal_112.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_113.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_113.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_113.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_113.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_113.Location = New System.Drawing.Point(200, 240)
		Me._lblParaVal_113.Name = "_lblParaVal_113"
		Me._lblParaVal_113.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_113.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_113.TabIndex = 503
		Me._lblParaVal_113.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_114.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_114.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_114.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_114.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_114.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_114.Location = New System.Drawing.Point(200, 256)
		Me._lblParaVal_114.Name = "_lblParaVal_114"
		Me._lblParaVal_114.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_114.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_114.TabIndex = 502
		Me._lblParaVal_114.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_115.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_115.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_115.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_115.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_115.Location = New System.Drawing.Point(200, 272)
		Me._lblParaVal_115.Name = "_lblParaVal_115"
		Me._lblParaVal_115.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_115.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_115.TabIndex = 501
		Me._lblParaVal_115.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_116.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_116.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_116.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_116.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_116.Location = New System.Drawing.Point(200, 288)
		Me._lblParaVal_116.Name = "_lblParaVal_116"
		Me._lblParaVal_116.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_116.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_116.TabIndex = 500
		Me._lblParaVal_116.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_117.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_117.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_117.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_117.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_117.Location = New System.Drawing.Point(200, 304)
		Me._lblParaVal_117.Name = "_lblParaVal_117"
		Me._lblParaVal_117.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_117.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_117.TabIndex = 499
		Me._lblParaVal_117.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_118.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_118.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_118.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_118.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_118.Location = New System.Drawing.Point(200, 320)
		Me._lblParaVal_118.Name = "_lblParaVal_118"
		Me._lblParaVal_118.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_118.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_118.TabIndex = 498
		Me._lblParaVal_118.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_119.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_119.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_119.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_119.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_119.Location = New System.Drawing.Point(200, 336)
		Me._lblParaVal_119.Name = "_lblParaVal_119"
		Me._lblParaVal_119.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_119.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_119.TabIndex = 497
		Me._lblParaVal_119.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._SSTab4_TabPage1.Controls.Add(_picPara_1)
		Me._SSTab4_TabPage1.Location = New System.Drawing.Point(34, 4)
		Me._SSTab4_TabPage1.Name = "_SSTab4_TabPage1"
		Me._SSTab4_TabPage1.Size = New System.Drawing.Size(235, 366)
		Me._SSTab4_TabPage1.TabIndex = 1
		Me._SSTab4_TabPage1.Text = "41～80"
		Me._SSTab4_TabPage1.UseVisualStyleBackColor = True
		Me._picPara_1.BackColor = System.Drawing.SystemColors.Control
		Me._picPara_1.Controls.Add(_Label2_2)
		Me._picPara_1.Controls.Add(_Label1_2)
		Me._picPara_1.Controls.Add(_lblNo_2)
		Me._picPara_1.Controls.Add(_lblParaVal_59)
		Me._picPara_1.Controls.Add(_lblParaVal_58)
		Me._picPara_1.Controls.Add(_lblParaVal_57)
		Me._picPara_1.Controls.Add(_lblParaVal_56)
		Me._picPara_1.Controls.Add(_lblParaVal_55)
		Me._picPara_1.Controls.Add(_lblParaVal_54)
		Me._picPara_1.Controls.Add(_lblParaVal_53)
		Me._picPara_1.Controls.Add(_lblParaVal_52)
		Me._picPara_1.Controls.Add(_lblParaVal_51)
		Me._picPara_1.Controls.Add(_lblParaVal_50)
		Me._picPara_1.Controls.Add(_lblParaName_59)
		Me._picPara_1.Controls.Add(_lblParaName_58)
		Me._picPara_1.Controls.Add(_lblParaName_57)
		Me._picPara_1.Controls.Add(_lblParaName_56)
		Me._picPara_1.Controls.Add(_lblParaName_55)
		Me._picPara_1.Controls.Add(_lblParaName_54)
		Me._picPara_1.Controls.Add(_lblParaName_53)
		Me._picPara_1.Controls.Add(_lblParaName_52)
		Me._picPara_1.Controls.Add(_lblParaName_51)
		Me._picPara_1.Controls.Add(_lblParaName_50)
		Me._picPara_1.Controls.Add(_lblParaNo_59)
		Me._picPara_1.Controls.Add(_lblParaNo_58)
		Me._picPara_1.Controls.Add(_lblParaNo_57)
		Me._picPara_1.Controls.Add(_lblParaNo_56)
		Me._picPara_1.Controls.Add(_lblParaNo_55)
		Me._picPara_1.Controls.Add(_lblParaNo_54)
		Me._picPara_1.Controls.Add(_lblParaNo_53)
		Me._picPara_1.Controls.Add(_lblParaNo_52)
		Me._picPara_1.Controls.Add(_lblParaNo_51)
		Me._picPara_1.Controls.Add(_lblParaNo_50)
		Me._picPara_1.Controls.Add(_Label2_3)
		Me._picPara_1.Controls.Add(_Label1_3)
		Me._picPara_1.Controls.Add(_lblNo_3)
		Me._picPara_1.Controls.Add(_lblParaVal_49)
		Me._picPara_1.Controls.Add(_lblParaVal_48)
		Me._picPara_1.Controls.Add(_lblParaVal_47)
		Me._picPara_1.Controls.Add(_lblParaVal_46)
		Me._picPara_1.Controls.Add(_lblParaVal_45)
		Me._picPara_1.Controls.Add(_lblParaVal_44)
		Me._picPara_1.Controls.Add(_lblParaVal_43)
		Me._picPara_1.Controls.Add(_lblParaVal_42)
		Me._picPara_1.Controls.Add(_lblParaVal_41)
		Me._picPara_1.Controls.Add(_lblParaVal_40)
		Me._picPara_1.Controls.Add(_lblParaName_49)
		Me._picPara_1.Controls.Add(_lblParaName_48)
		Me._picPara_1.Controls.Add(_lblParaName_47)
		Me._picPara_1.Controls.Add(_lblParaName_46)
		Me._picPara_1.Controls.Add(_lblParaName_45)
		Me._picPara_1.Controls.Add(_lblParaName_44)
		Me._picPara_1.Controls.Add(_lblParaName_43)
		Me._picPara_1.Controls.Add(_lblParaName_42)
		Me._picPara_1.Controls.Add(_lblParaName_41)
		Me._picPara_1.Controls.Add(_lblParaName_40)
		Me._picPara_1.Controls.Add(_lblParaNo_49)
		Me._picPara_1.Controls.Add(_lblParaNo_48)
		Me._picPara_1.Controls.Add(_lblParaNo_47)
		Me._picPara_1.Controls.Add(_lblParaNo_46)
		Me._picPara_1.Controls.Add(_lblParaNo_45)
		Me._picPara_1.Controls.Add(_lblParaNo_44)
		Me._picPara_1.Controls.Add(_lblParaNo_43)
		Me._picPara_1.Controls.Add(_lblParaNo_42)
		Me._picPara_1.Controls.Add(_lblParaNo_41)
		Me._picPara_1.Controls.Add(_lblParaNo_40)
		Me._picPara_1.Controls.Add(_lblParaVal_79)
		Me._picPara_1.Controls.Add(_lblParaVal_78)
		Me._picPara_1.Controls.Add(_lblParaVal_77)
		Me._picPara_1.Controls.Add(_lblParaVal_76)
		Me._picPara_1.Controls.Add(_lblParaVal_75)
		Me._picPara_1.Controls.Add(_lblParaVal_74)
		Me._picPara_1.Controls.Add(_lblParaVal_73)
		Me._picPara_1.Controls.Add(_lblParaVal_72)
		Me._picPara_1.Controls.Add(_lblParaVal_71)
		Me._picPara_1.Controls.Add(_lblParaVal_70)
		Me._picPara_1.Controls.Add(_lblParaName_79)
		Me._picPara_1.Controls.Add(_lblParaName_78)
		Me._picPara_1.Controls.Add(_lblParaName_77)
		Me._picPara_1.Controls.Add(_lblParaName_76)
		Me._picPara_1.Controls.Add(_lblParaName_75)
		Me._picPara_1.Controls.Add(_lblParaName_74)
		Me._picPara_1.Controls.Add(_lblParaName_73)
		Me._picPara_1.Controls.Add(_lblParaName_72)
		Me._picPara_1.Controls.Add(_lblParaName_71)
		Me._picPara_1.Controls.Add(_lblParaName_70)
		Me._picPara_1.Controls.Add(_lblParaNo_79)
		Me._picPara_1.Controls.Add(_lblParaNo_78)
		Me._picPara_1.Controls.Add(_lblParaNo_77)
		Me._picPara_1.Controls.Add(_lblParaNo_76)
		Me._picPara_1.Controls.Add(_lblParaNo_75)
		Me._picPara_1.Controls.Add(_lblParaNo_74)
		Me._picPara_1.Controls.Add(_lblParaNo_73)
		Me._picPara_1.Controls.Add(_lblParaNo_72)
		Me._picPara_1.Controls.Add(_lblParaNo_71)
		Me._picPara_1.Controls.Add(_lblParaNo_70)
		Me._picPara_1.Controls.Add(_lblParaVal_69)
		Me._picPara_1.Controls.Add(_lblParaVal_68)
		Me._picPara_1.Controls.Add(_lblParaVal_67)
		Me._picPara_1.Controls.Add(_lblParaVal_66)
		Me._picPara_1.Controls.Add(_lblParaVal_65)
		Me._picPara_1.Controls.Add(_lblParaVal_64)
		Me._picPara_1.Controls.Add(_lblParaVal_63)
		Me._picPara_1.Controls.Add(_lblParaVal_62)
		Me._picPara_1.Controls.Add(_lblParaVal_61)
		Me._picPara_1.Controls.Add(_lblParaVal_60)
		Me._picPara_1.Controls.Add(_lblParaName_69)
		Me._picPara_1.Controls.Add(_lblParaName_68)
		Me._picPara_1.Controls.Add(_lblParaName_67)
		Me._picPara_1.Controls.Add(_lblParaName_66)
		Me._picPara_1.Controls.Add(_lblParaName_65)
		Me._picPara_1.Controls.Add(_lblParaName_64)
		Me._picPara_1.Controls.Add(_lblParaName_63)
		Me._picPara_1.Controls.Add(_lblParaName_62)
		Me._picPara_1.Controls.Add(_lblParaName_61)
		Me._picPara_1.Controls.Add(_lblParaName_60)
		Me._picPara_1.Controls.Add(_lblParaNo_69)
		Me._picPara_1.Controls.Add(_lblParaNo_68)
		Me._picPara_1.Controls.Add(_lblParaNo_67)
		Me._picPara_1.Controls.Add(_lblParaNo_66)
		Me._picPara_1.Controls.Add(_lblParaNo_65)
		Me._picPara_1.Controls.Add(_lblParaNo_64)
		Me._picPara_1.Controls.Add(_lblParaNo_63)
		Me._picPara_1.Controls.Add(_lblParaNo_62)
		Me._picPara_1.Controls.Add(_lblParaNo_61)
		Me._picPara_1.Controls.Add(_lblParaNo_60)
		Me._picPara_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._picPara_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._picPara_1.Location = New System.Drawing.Point(0, 0)
		Me._picPara_1.Name = "_picPara_1"
		Me._picPara_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._picPara_1.Size = New System.Drawing.Size(241, 361)
		Me._picPara_1.TabIndex = 369
		Me._picPara_1.TabStop = True
		Me._Label2_2.BackColor = System.Drawing.SystemColors.Window
		Me._Label2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label2_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label2_2.Location = New System.Drawing.Point(200, 8)
		Me._Label2_2.Name = "_Label2_2"
		Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label2_2.Size = New System.Drawing.Size(41, 17)
		Me._Label2_2.TabIndex = 495
		Me._Label2_2.Text = "Val"
		Me._Label2_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label1_2.BackColor = System.Drawing.SystemColors.Window
		Me._Label1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label1_2.Location = New System.Drawing.Point(152, 8)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(49, 17)
		Me._Label1_2.TabIndex = 494
		Me._Label1_2.Text = "Name"
		Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblNo_2.BackColor = System.Drawing.SystemColors.Window
		Me._lblNo_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblNo_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNo_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblNo_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblNo_2.Location = New System.Drawing.Point(120, 8)
		Me._lblNo_2.Name = "_lblNo_2"
		Me._lblNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNo_2.Size = New System.Drawing.Size(33, 17)
		Me._lblNo_2.TabIndex = 493
		Me._lblNo_2.Text = "No"
		Me._lblNo_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_59.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_59.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_59.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_59.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_59.Location = New System.Drawing.Point(200, 168)
		Me._lblParaVal_59.Name = "_lblParaVal_59"
		Me._lblParaVal_59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_59.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_59.TabIndex = 492
		Me._lblParaVal_59.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_58.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_58.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_58.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_58.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_58.Location = New System.Drawing.Point(200, 152)
		Me._lblParaVal_58.Name = "_lblParaVal_58"
		Me._lblParaVal_58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_58.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_58.TabIndex = 491
		Me._lblParaVal_58.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_57.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_57.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_57.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_57.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_57.Location = New System.Drawing.Point(200, 136)
		Me._lblParaVal_57.Name = "_lblParaVal_57"
		Me._lblParaVal_57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_57.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_57.TabIndex = 490
		Me._lblParaVal_57.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_56.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_56.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_56.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_56.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_56.Location = New System.Drawing.Point(200, 120)
		Me._lblParaVal_56.Name = "_lblParaVal_56"
		Me._lblParaVal_56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_56.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_56.TabIndex = 489
		Me._lblParaVal_56.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_55.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_55.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_55.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_55.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_55.Location = New System.Drawing.Point(200, 104)
		Me._lblParaVal_55.Name = "_lblParaVal_55"
		Me._lblParaVal_55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_55.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_55.TabIndex = 488
		Me._lblParaVal_55.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_54.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_54.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_54.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_54.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_54.Location = New System.Drawing.Point(200, 88)
		Me._lblParaVal_54.Name = "_lblParaVal_54"
		Me._lblParaVal_54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_54.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_54.TabIndex = 487
		Me._lblParaVal_54.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_53.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_53.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_53.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_53.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_53.Location = New System.Drawing.Point(200, 72)
		Me._lblParaVal_53.Name = "_lblParaVal_53"
		Me._lblParaVal_53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_53.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_53.TabIndex = 486
		Me._lblParaVal_53.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_52.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_52.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_52.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_52.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_52.Location = New System.Drawing.Point(200, 56)
		Me._lblParaVal_52.Name = "_lblParaVal_52"
		Me._lblParaVal_52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_52.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_52.TabIndex = 485
		Me._lblParaVal_52.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_51.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_51.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_51.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_51.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_51.Location = New System.Drawing.Point(200, 40)
		Me._lblParaVal_51.Name = "_lblParaVal_51"
		Me._lblParaVal_51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_51.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_51.TabIndex = 484
		Me._lblParaVal_51.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_50.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_50.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_50.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_50.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_50.Location = New System.Drawing.Point(200, 24)
		Me._lblParaVal_50.Name = "_lblParaVal_50"
		Me._lblParaVal_50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_50.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_50.TabIndex = 483
		Me._lblParaVal_50.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_59.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_59.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_59.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_59.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_59.Location = New System.Drawing.Point(152, 168)
		Me._lblParaName_59.Name = "_lblParaName_59"
		Me._lblParaName_59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_59.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_59.TabIndex = 482
		Me._lblParaName_59.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_58.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_58.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_58.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_58.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_58.Location = New System.Drawing.Point(152, 152)
		Me._lblParaName_58.Name = "_lblParaName_58"
		Me._lblParaName_58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_58.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_58.TabIndex = 481
		Me._lblParaName_58.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_57.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_57.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_57.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_57.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_57.Location = New System.Drawing.Point(152, 136)
		Me._lblParaName_57.Name = "_lblParaName_57"
		Me._lblParaName_57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_57.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_57.TabIndex = 480
		Me._lblParaName_57.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_56.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_56.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_56.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_56.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_56.Location = New System.Drawing.Point(152, 120)
		Me._lblParaName_56.Name = "_lblParaName_56"
		Me._lblParaName_56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_56.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_56.TabIndex = 479
		Me._lblParaName_56.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_55.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_55.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_55.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_55.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_55.Location = New System.Drawing.Point(152, 104)
		Me._lblParaName_55.Name = "_lblParaName_55"
		Me._lblParaName_55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_55.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_55.TabIndex = 478
		Me._lblParaName_55.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_54.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_54.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_54.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_54.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_54.Location = New System.Drawing.Point(152, 88)
		Me._lblParaName_54.Name = "_lblParaName_54"
		Me._lblParaName_54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_54.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_54.TabIndex = 477
		Me._lblParaName_54.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_53.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_53.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_53.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_53.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_53.Location = New System.Drawing.Point(152, 72)
		Me._lblParaName_53.Name = "_lblParaName_53"
		Me._lblParaName_53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_53.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_53.TabIndex = 476
		Me._lblParaName_53.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_52.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_52.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_52.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_52.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_52.Location = New System.Drawing.Point(152, 56)
		Me._lblParaName_52.Name = "_lblParaName_52"
		Me._lblParaName_52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_52.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_52.TabIndex = 475
		Me._lblParaName_52.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_51.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_51.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_51.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_51.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_51.Location = New System.Drawing.Point(152, 40)
		Me._lblParaName_51.Name = "_lblParaName_51"
		Me._lblParaName_51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_51.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_51.TabIndex = 474
		Me._lblParaName_51.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_50.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_50.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_50.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_50.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_50.Location = New System.Drawing.Point(152, 24)
		Me._lblParaName_50.Name = "_lblParaName_50"
		Me._lblParaName_50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_50.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_50.TabIndex = 473
		Me._lblParaName_50.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_59.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_59.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_59.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_59.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_59.Location = New System.Drawing.Point(120, 168)
		Me._lblParaNo_59.Name = "_lblParaNo_59"
		Me._lblParaNo_59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_59.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_59.TabIndex = 472
		Me._lblParaNo_59.Text = "60"
		Me._lblParaNo_59.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_58.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_58.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_58.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_58.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_58.Location = New System.Drawing.Point(120, 152)
		Me._lblParaNo_58.Name = "_lblParaNo_58"
		Me._lblParaNo_58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_58.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_58.TabIndex = 471
		Me._lblParaNo_58.Text = "59"
		Me._lblParaNo_58.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_57.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_57.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_57.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_57.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_57.Location = New System.Drawing.Point(120, 136)
		Me._lblParaNo_57.Name = "_lblParaNo_57"
		Me._lblParaNo_57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_57.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_57.TabIndex = 470
		Me._lblParaNo_57.Text = "58"
		Me._lblParaNo_57.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_56.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_56.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_56.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_56.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_56.Location = New System.Drawing.Point(120, 120)
		Me._lblParaNo_56.Name = "_lblParaNo_56"
		Me._lblParaNo_56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_56.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_56.TabIndex = 469
		Me._lblParaNo_56.Text = "57"
		Me._lblParaNo_56.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_55.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_55.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_55.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_55.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_55.Location = New System.Drawing.Point(120, 104)
		Me._lblParaNo_55.Name = "_lblParaNo_55"
		Me._lblParaNo_55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_55.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_55.TabIndex = 468
		Me._lblParaNo_55.Text = "56"
		Me._lblParaNo_55.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_54.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_54.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_54.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_54.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_54.Location = New System.Drawing.Point(120, 88)
		Me._lblParaNo_54.Name = "_lblParaNo_54"
		Me._lblParaNo_54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_54.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_54.TabIndex = 467
		Me._lblParaNo_54.Text = "55"
		Me._lblParaNo_54.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_53.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_53.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_53.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_53.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_53.Location = New System.Drawing.Point(120, 72)
		Me._lblParaNo_53.Name = "_lblParaNo_53"
		Me._lblParaNo_53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_53.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_53.TabIndex = 466
		Me._lblParaNo_53.Text = "54"
		Me._lblParaNo_53.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_52.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_52.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_52.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_52.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_52.Location = New System.Drawing.Point(120, 56)
		Me._lblParaNo_52.Name = "_lblParaNo_52"
		Me._lblParaNo_52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_52.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_52.TabIndex = 465
		Me._lblParaNo_52.Text = "53"
		Me._lblParaNo_52.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_51.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_51.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_51.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_51.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_51.Location = New System.Drawing.Point(120, 40)
		Me._lblParaNo_51.Name = "_lblParaNo_51"
		Me._lblParaNo_51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_51.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_51.TabIndex = 464
		Me._lblParaNo_51.Text = "52"
		Me._lblParaNo_51.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_50.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_50.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_50.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_50.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_50.Location = New System.Drawing.Point(120, 24)
		Me._lblParaNo_50.Name = "_lblParaNo_50"
		Me._lblParaNo_50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_50.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_50.TabIndex = 463
		Me._lblParaNo_50.Text = "51"
		Me._lblParaNo_50.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label2_3.BackColor = System.Drawing.SystemColors.Window
		Me._Label2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label2_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label2_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label2_3.Location = New System.Drawing.Point(80, 8)
		Me._Label2_3.Name = "_Label2_3"
		Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label2_3.Size = New System.Drawing.Size(41, 17)
		Me._Label2_3.TabIndex = 462
		Me._Label2_3.Text = "Val"
		Me._Label2_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label1_3.BackColor = System.Drawing.SystemColors.Window
		Me._Label1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label1_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label1_3.Location = New System.Drawing.Point(32, 8)
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.Size = New System.Drawing.Size(49, 17)
		Me._Label1_3.TabIndex = 461
		Me._Label1_3.Text = "Name"
		Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblNo_3.BackColor = System.Drawing.SystemColors.Window
		Me._lblNo_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblNo_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNo_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblNo_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblNo_3.Location = New System.Drawing.Point(0, 8)
		Me._lblNo_3.Name = "_lblNo_3"
		Me._lblNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNo_3.Size = New System.Drawing.Size(33, 17)
		Me._lblNo_3.TabIndex = 460
		Me._lblNo_3.Text = "No"
		Me._lblNo_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_49.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_49.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_49.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_49.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_49.Location = New System.Drawing.Point(80, 168)
		Me._lblParaVal_49.Name = "_lblParaVal_49"
		Me._lblParaVal_49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_49.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_49.TabIndex = 459
		Me._lblParaVal_49.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_48.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_48.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_48.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_48.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_48.Location = New System.Drawing.Point(80, 152)
		Me._lblParaVal_48.Name = "_lblParaVal_48"
		Me._lblParaVal_48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_48.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_48.TabIndex = 458
		Me._lblParaVal_48.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_47.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_47.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_47.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_47.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_47.Location = New System.Drawing.Point(80, 136)
		Me._lblParaVal_47.Name = "_lblParaVal_47"
		Me._lblParaVal_47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_47.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_47.TabIndex = 457
		Me._lblParaVal_47.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_46.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_46.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_46.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_46.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_46.Location = New System.Drawing.Point(80, 120)
		Me._lblParaVal_46.Name = "_lblParaVal_46"
		Me._lblParaVal_46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_46.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_46.TabIndex = 456
		Me._lblParaVal_46.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_45.BackColor = System.Drawing.SystemColors.Window
	End Sub
#End Region 
End Class
