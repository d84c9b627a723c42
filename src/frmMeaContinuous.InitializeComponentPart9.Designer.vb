Partial Class frmMeaContinuous
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Me._lblParaVal_126.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_126.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_126.Location = New System.Drawing.Point(80, 120)
        Me._lblParaVal_126.Name = "_lblParaVal_126"
        Me._lblParaVal_126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_126.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_126.TabIndex = 633
        Me._lblParaVal_126.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_125.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_125.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_125.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_125.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_125.Location = New System.Drawing.Point(80, 104)
        Me._lblParaVal_125.Name = "_lblParaVal_125"
        Me._lblParaVal_125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_125.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_125.TabIndex = 632
        Me._lblParaVal_125.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_124.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_124.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_124.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_124.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_124.Location = New System.Drawing.Point(80, 88)
        Me._lblParaVal_124.Name = "_lblParaVal_124"
        Me._lblParaVal_124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_124.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_124.TabIndex = 631
        Me._lblParaVal_124.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_123.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_123.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_123.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_123.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_123.Location = New System.Drawing.Point(80, 72)
        Me._lblParaVal_123.Name = "_lblParaVal_123"
        Me._lblParaVal_123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_123.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_123.TabIndex = 630
        Me._lblParaVal_123.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_122.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_122.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_122.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_122.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_122.Location = New System.Drawing.Point(80, 56)
        Me._lblParaVal_122.Name = "_lblParaVal_122"
        Me._lblParaVal_122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_122.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_122.TabIndex = 629
        Me._lblParaVal_122.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_121.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_121.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_121.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_121.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_121.Location = New System.Drawing.Point(80, 40)
        Me._lblParaVal_121.Name = "_lblParaVal_121"
        Me._lblParaVal_121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_121.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_121.TabIndex = 628
        Me._lblParaVal_121.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_120.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_120.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_120.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_120.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_120.Location = New System.Drawing.Point(80, 24)
        Me._lblParaVal_120.Name = "_lblParaVal_120"
        Me._lblParaVal_120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_120.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_120.TabIndex = 627
        Me._lblParaVal_120.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblNo_6.BackColor = System.Drawing.SystemColors.Window
        Me._lblNo_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblNo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNo_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblNo_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNo_6.Location = New System.Drawing.Point(0, 8)
        Me._lblNo_6.Name = "_lblNo_6"
        Me._lblNo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNo_6.Size = New System.Drawing.Size(33, 17)
        Me._lblNo_6.TabIndex = 626
        Me._lblNo_6.Text = "No"
        Me._lblNo_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Window
        Me._Label1_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_7.Location = New System.Drawing.Point(32, 8)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(49, 17)
        Me._Label1_7.TabIndex = 625
        Me._Label1_7.Text = "Name"
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label2_6.BackColor = System.Drawing.SystemColors.Window
        Me._Label2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label2_6.Location = New System.Drawing.Point(80, 8)
        Me._Label2_6.Name = "_Label2_6"
        Me._Label2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_6.Size = New System.Drawing.Size(41, 17)
        Me._Label2_6.TabIndex = 624
        Me._Label2_6.Text = "Val"
        Me._Label2_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._SSTab4_TabPage2.Controls.Add(Me._picPara_2)
        Me._SSTab4_TabPage2.Location = New System.Drawing.Point(34, 4)
        Me._SSTab4_TabPage2.Name = "_SSTab4_TabPage2"
        Me._SSTab4_TabPage2.Size = New System.Drawing.Size(235, 366)
        Me._SSTab4_TabPage2.TabIndex = 2
        Me._SSTab4_TabPage2.Text = "81～120"
        Me._SSTab4_TabPage2.UseVisualStyleBackColor = True
        Me._picPara_2.BackColor = System.Drawing.SystemColors.Control
        Me._picPara_2.Controls.Add(Me._Label2_5)
        Me._picPara_2.Controls.Add(Me._Label1_5)
        Me._picPara_2.Controls.Add(Me._lblNo_4)
        Me._picPara_2.Controls.Add(Me._lblParaVal_80)
        Me._picPara_2.Controls.Add(Me._lblParaVal_81)
        Me._picPara_2.Controls.Add(Me._lblParaVal_82)
        Me._picPara_2.Controls.Add(Me._lblParaVal_83)
        Me._picPara_2.Controls.Add(Me._lblParaVal_84)
        Me._picPara_2.Controls.Add(Me._lblParaVal_85)
        Me._picPara_2.Controls.Add(Me._lblParaVal_86)
        Me._picPara_2.Controls.Add(Me._lblParaVal_87)
        Me._picPara_2.Controls.Add(Me._lblParaVal_88)
        Me._picPara_2.Controls.Add(Me._lblParaVal_89)
        Me._picPara_2.Controls.Add(Me._lblParaName_80)
        Me._picPara_2.Controls.Add(Me._lblParaName_81)
        Me._picPara_2.Controls.Add(Me._lblParaName_82)
        Me._picPara_2.Controls.Add(Me._lblParaName_83)
        Me._picPara_2.Controls.Add(Me._lblParaName_84)
        Me._picPara_2.Controls.Add(Me._lblParaName_85)
        Me._picPara_2.Controls.Add(Me._lblParaName_86)
        Me._picPara_2.Controls.Add(Me._lblParaName_87)
        Me._picPara_2.Controls.Add(Me._lblParaName_88)
        Me._picPara_2.Controls.Add(Me._lblParaName_89)
        Me._picPara_2.Controls.Add(Me._lblParaNo_80)
        Me._picPara_2.Controls.Add(Me._lblParaNo_81)
        Me._picPara_2.Controls.Add(Me._lblParaNo_82)
        Me._picPara_2.Controls.Add(Me._lblParaNo_83)
        Me._picPara_2.Controls.Add(Me._lblParaNo_84)
        Me._picPara_2.Controls.Add(Me._lblParaNo_85)
        Me._picPara_2.Controls.Add(Me._lblParaNo_86)
        Me._picPara_2.Controls.Add(Me._lblParaNo_87)
        Me._picPara_2.Controls.Add(Me._lblParaNo_88)
        Me._picPara_2.Controls.Add(Me._lblParaNo_89)
        Me._picPara_2.Controls.Add(Me._lblParaNo_90)
        Me._picPara_2.Controls.Add(Me._lblParaNo_91)
        Me._picPara_2.Controls.Add(Me._lblParaNo_92)
        Me._picPara_2.Controls.Add(Me._lblParaNo_93)
        Me._picPara_2.Controls.Add(Me._lblParaNo_94)
        Me._picPara_2.Controls.Add(Me._lblParaNo_95)
        Me._picPara_2.Controls.Add(Me._lblParaNo_96)
        Me._picPara_2.Controls.Add(Me._lblParaNo_97)
        Me._picPara_2.Controls.Add(Me._lblParaNo_98)
        Me._picPara_2.Controls.Add(Me._lblParaNo_99)
        Me._picPara_2.Controls.Add(Me._lblParaName_90)
        Me._picPara_2.Controls.Add(Me._lblParaName_91)
        Me._picPara_2.Controls.Add(Me._lblParaName_92)
        Me._picPara_2.Controls.Add(Me._lblParaName_93)
        Me._picPara_2.Controls.Add(Me._lblParaName_94)
        Me._picPara_2.Controls.Add(Me._lblParaName_95)
        Me._picPara_2.Controls.Add(Me._lblParaName_96)
        Me._picPara_2.Controls.Add(Me._lblParaName_97)
        Me._picPara_2.Controls.Add(Me._lblParaName_98)
        Me._picPara_2.Controls.Add(Me._lblParaName_99)
        Me._picPara_2.Controls.Add(Me._lblParaVal_90)
        Me._picPara_2.Controls.Add(Me._lblParaVal_91)
        Me._picPara_2.Controls.Add(Me._lblParaVal_92)
        Me._picPara_2.Controls.Add(Me._lblParaVal_93)
        Me._picPara_2.Controls.Add(Me._lblParaVal_94)
        Me._picPara_2.Controls.Add(Me._lblParaVal_95)
        Me._picPara_2.Controls.Add(Me._lblParaVal_96)
        Me._picPara_2.Controls.Add(Me._lblParaVal_97)
        Me._picPara_2.Controls.Add(Me._lblParaVal_98)
        Me._picPara_2.Controls.Add(Me._lblParaVal_99)
        Me._picPara_2.Controls.Add(Me._lblNo_5)
        Me._picPara_2.Controls.Add(Me._Label1_6)
        Me._picPara_2.Controls.Add(Me._Label2_4)
        Me._picPara_2.Controls.Add(Me._lblParaNo_100)
        Me._picPara_2.Controls.Add(Me._lblParaNo_101)
        Me._picPara_2.Controls.Add(Me._lblParaNo_102)
        Me._picPara_2.Controls.Add(Me._lblParaNo_103)
        Me._picPara_2.Controls.Add(Me._lblParaNo_104)
        Me._picPara_2.Controls.Add(Me._lblParaNo_105)
        Me._picPara_2.Controls.Add(Me._lblParaNo_106)
        Me._picPara_2.Controls.Add(Me._lblParaNo_107)
        Me._picPara_2.Controls.Add(Me._lblParaNo_108)
        Me._picPara_2.Controls.Add(Me._lblParaNo_109)
        Me._picPara_2.Controls.Add(Me._lblParaName_100)
        Me._picPara_2.Controls.Add(Me._lblParaName_101)
        Me._picPara_2.Controls.Add(Me._lblParaName_102)
        Me._picPara_2.Controls.Add(Me._lblParaName_103)
        Me._picPara_2.Controls.Add(Me._lblParaName_104)
        Me._picPara_2.Controls.Add(Me._lblParaName_105)
        Me._picPara_2.Controls.Add(Me._lblParaName_106)
        Me._picPara_2.Controls.Add(Me._lblParaName_107)
        Me._picPara_2.Controls.Add(Me._lblParaName_108)
        Me._picPara_2.Controls.Add(Me._lblParaName_109)
        Me._picPara_2.Controls.Add(Me._lblParaVal_100)
        Me._picPara_2.Controls.Add(Me._lblParaVal_101)
        Me._picPara_2.Controls.Add(Me._lblParaVal_102)
        Me._picPara_2.Controls.Add(Me._lblParaVal_103)
        Me._picPara_2.Controls.Add(Me._lblParaVal_104)
        Me._picPara_2.Controls.Add(Me._lblParaVal_105)
        Me._picPara_2.Controls.Add(Me._lblParaVal_106)
        Me._picPara_2.Controls.Add(Me._lblParaVal_107)
        Me._picPara_2.Controls.Add(Me._lblParaVal_108)
        Me._picPara_2.Controls.Add(Me._lblParaVal_109)
        Me._picPara_2.Controls.Add(Me._lblParaNo_110)
        Me._picPara_2.Controls.Add(Me._lblParaNo_111)
        Me._picPara_2.Controls.Add(Me._lblParaNo_112)
        Me._picPara_2.Controls.Add(Me._lblParaNo_113)
        Me._picPara_2.Controls.Add(Me._lblParaNo_114)
        Me._picPara_2.Controls.Add(Me._lblParaNo_115)
        Me._picPara_2.Controls.Add(Me._lblParaNo_116)
        Me._picPara_2.Controls.Add(Me._lblParaNo_117)
        Me._picPara_2.Controls.Add(Me._lblParaNo_118)
        Me._picPara_2.Controls.Add(Me._lblParaNo_119)
        Me._picPara_2.Controls.Add(Me._lblParaName_110)
        Me._picPara_2.Controls.Add(Me._lblParaName_111)
        Me._picPara_2.Controls.Add(Me._lblParaName_112)
        Me._picPara_2.Controls.Add(Me._lblParaName_113)
        Me._picPara_2.Controls.Add(Me._lblParaName_114)
        Me._picPara_2.Controls.Add(Me._lblParaName_115)
        Me._picPara_2.Controls.Add(Me._lblParaName_116)
        Me._picPara_2.Controls.Add(Me._lblParaName_117)
        Me._picPara_2.Controls.Add(Me._lblParaName_118)
        Me._picPara_2.Controls.Add(Me._lblParaName_119)
        Me._picPara_2.Controls.Add(Me._lblParaVal_110)
        Me._picPara_2.Controls.Add(Me._lblParaVal_111)
        Me._picPara_2.Controls.Add(Me._lblParaVal_112)
        Me._picPara_2.Controls.Add(Me._lblParaVal_113)
        Me._picPara_2.Controls.Add(Me._lblParaVal_114)
        Me._picPara_2.Controls.Add(Me._lblParaVal_115)
        Me._picPara_2.Controls.Add(Me._lblParaVal_116)
        Me._picPara_2.Controls.Add(Me._lblParaVal_117)
        Me._picPara_2.Controls.Add(Me._lblParaVal_118)
        Me._picPara_2.Controls.Add(Me._lblParaVal_119)
        Me._picPara_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._picPara_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._picPara_2.Location = New System.Drawing.Point(0, 0)
        Me._picPara_2.Name = "_picPara_2"
        Me._picPara_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picPara_2.Size = New System.Drawing.Size(241, 361)
        Me._picPara_2.TabIndex = 496
        Me._picPara_2.TabStop = True
        Me._Label2_5.BackColor = System.Drawing.SystemColors.Window
        Me._Label2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label2_5.Location = New System.Drawing.Point(80, 8)
        Me._Label2_5.Name = "_Label2_5"
        Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_5.Size = New System.Drawing.Size(41, 17)
        Me._Label2_5.TabIndex = 622
        Me._Label2_5.Text = "Val"
        Me._Label2_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Window
        Me._Label1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_5.Location = New System.Drawing.Point(32, 8)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(49, 17)
        Me._Label1_5.TabIndex = 621
        Me._Label1_5.Text = "Name"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblNo_4.BackColor = System.Drawing.SystemColors.Window
        Me._lblNo_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblNo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNo_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblNo_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNo_4.Location = New System.Drawing.Point(0, 8)
        Me._lblNo_4.Name = "_lblNo_4"
        Me._lblNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNo_4.Size = New System.Drawing.Size(33, 17)
        Me._lblNo_4.TabIndex = 620
        Me._lblNo_4.Text = "No"
        Me._lblNo_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_80.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_80.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_80.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_80.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_80.Location = New System.Drawing.Point(80, 24)
        Me._lblParaVal_80.Name = "_lblParaVal_80"
        Me._lblParaVal_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_80.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_80.TabIndex = 619
        Me._lblParaVal_80.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_81.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_81.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_81.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_81.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_81.Location = New System.Drawing.Point(80, 40)
        Me._lblParaVal_81.Name = "_lblParaVal_81"
        Me._lblParaVal_81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_81.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_81.TabIndex = 618
        Me._lblParaVal_81.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_82.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_82.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_82.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_82.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_82.Location = New System.Drawing.Point(80, 56)
        Me._lblParaVal_82.Name = "_lblParaVal_82"
        Me._lblParaVal_82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_82.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_82.TabIndex = 617
        Me._lblParaVal_82.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_83.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_83.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_83.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_83.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_83.Location = New System.Drawing.Point(80, 72)
        Me._lblParaVal_83.Name = "_lblParaVal_83"
        Me._lblParaVal_83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_83.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_83.TabIndex = 616
        Me._lblParaVal_83.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_84.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_84.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_84.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_84.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_84.Location = New System.Drawing.Point(80, 88)
        Me._lblParaVal_84.Name = "_lblParaVal_84"
        Me._lblParaVal_84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_84.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_84.TabIndex = 615
        Me._lblParaVal_84.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_85.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_85.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_85.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_85.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_85.Location = New System.Drawing.Point(80, 104)
        Me._lblParaVal_85.Name = "_lblParaVal_85"
        Me._lblParaVal_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_85.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_85.TabIndex = 614
        Me._lblParaVal_85.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_86.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_86.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_86.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_86.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_86.Location = New System.Drawing.Point(80, 120)
        Me._lblParaVal_86.Name = "_lblParaVal_86"
        Me._lblParaVal_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_86.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_86.TabIndex = 613
        Me._lblParaVal_86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_87.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_87.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_87.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_87.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_87.Location = New System.Drawing.Point(80, 136)
        Me._lblParaVal_87.Name = "_lblParaVal_87"
        Me._lblParaVal_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_87.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_87.TabIndex = 612
        Me._lblParaVal_87.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_88.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_88.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_88.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_88.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_88.Location = New System.Drawing.Point(80, 152)
        Me._lblParaVal_88.Name = "_lblParaVal_88"
        Me._lblParaVal_88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_88.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_88.TabIndex = 611
        Me._lblParaVal_88.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_89.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_89.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_89.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_89.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_89.Location = New System.Drawing.Point(80, 168)
        Me._lblParaVal_89.Name = "_lblParaVal_89"
        Me._lblParaVal_89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_89.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_89.TabIndex = 610
        Me._lblParaVal_89.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_80.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_80.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_80.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_80.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_80.Location = New System.Drawing.Point(32, 24)
        Me._lblParaName_80.Name = "_lblParaName_80"
        Me._lblParaName_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_80.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_80.TabIndex = 609
        Me._lblParaName_80.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_81.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_81.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_81.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_81.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_81.Location = New System.Drawing.Point(32, 40)
        Me._lblParaName_81.Name = "_lblParaName_81"
        Me._lblParaName_81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_81.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_81.TabIndex = 608
        Me._lblParaName_81.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_82.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_82.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_82.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_82.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_82.Location = New System.Drawing.Point(32, 56)
        Me._lblParaName_82.Name = "_lblParaName_82"
        Me._lblParaName_82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_82.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_82.TabIndex = 607
        Me._lblParaName_82.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_83.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_83.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_83.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_83.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_83.Location = New System.Drawing.Point(32, 72)
        Me._lblParaName_83.Name = "_lblParaName_83"
        Me._lblParaName_83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_83.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_83.TabIndex = 606
        Me._lblParaName_83.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_84.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_84.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_84.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_84.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_84.Location = New System.Drawing.Point(32, 88)
        Me._lblParaName_84.Name = "_lblParaName_84"
        Me._lblParaName_84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_84.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_84.TabIndex = 605
        Me._lblParaName_84.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_85.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_85.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_85.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_85.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_85.Location = New System.Drawing.Point(32, 104)
        Me._lblParaName_85.Name = "_lblParaName_85"
        Me._lblParaName_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_85.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_85.TabIndex = 604
        Me._lblParaName_85.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_86.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_86.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_86.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_86.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_86.Location = New System.Drawing.Point(32, 120)
        Me._lblParaName_86.Name = "_lblParaName_86"
        Me._lblParaName_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_86.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_86.TabIndex = 603
        Me._lblParaName_86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_87.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_87.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_87.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_87.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_87.Location = New System.Drawing.Point(32, 136)
        Me._lblParaName_87.Name = "_lblParaName_87"
        Me._lblParaName_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_87.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_87.TabIndex = 602
        Me._lblParaName_87.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_88.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_88.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_88.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_88.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_88.Location = New System.Drawing.Point(32, 152)
        Me._lblParaName_88.Name = "_lblParaName_88"
        Me._lblParaName_88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_88.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_88.TabIndex = 601
        Me._lblParaName_88.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_89.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_89.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_89.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_89.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_89.Location = New System.Drawing.Point(32, 168)
        Me._lblParaName_89.Name = "_lblParaName_89"
        Me._lblParaName_89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_89.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_89.TabIndex = 600
        Me._lblParaName_89.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_80.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_80.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_80.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_80.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_80.Location = New System.Drawing.Point(0, 24)
        Me._lblParaNo_80.Name = "_lblParaNo_80"
        Me._lblParaNo_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_80.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_80.TabIndex = 599
        Me._lblParaNo_80.Text = "81"
        Me._lblParaNo_80.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_81.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_81.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_81.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_81.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_81.Location = New System.Drawing.Point(0, 40)
        Me._lblParaNo_81.Name = "_lblParaNo_81"
        Me._lblParaNo_81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_81.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_81.TabIndex = 598
        Me._lblParaNo_81.Text = "82"
        Me._lblParaNo_81.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_82.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_82.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_82.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_82.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_82.Location = New System.Drawing.Point(0, 56)
        Me._lblParaNo_82.Name = "_lblParaNo_82"
        Me._lblParaNo_82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_82.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_82.TabIndex = 597
        Me._lblParaNo_82.Text = "83"
        Me._lblParaNo_82.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_83.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_83.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_83.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_83.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_83.Location = New System.Drawing.Point(0, 72)
        Me._lblParaNo_83.Name = "_lblParaNo_83"
        Me._lblParaNo_83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_83.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_83.TabIndex = 596
        Me._lblParaNo_83.Text = "84"
        Me._lblParaNo_83.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_84.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_84.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_84.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_84.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_84.Location = New System.Drawing.Point(0, 88)
        Me._lblParaNo_84.Name = "_lblParaNo_84"
        Me._lblParaNo_84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_84.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_84.TabIndex = 595
        Me._lblParaNo_84.Text = "85"
        Me._lblParaNo_84.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_85.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_85.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_85.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_85.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_85.Location = New System.Drawing.Point(0, 104)
        Me._lblParaNo_85.Name = "_lblParaNo_85"
        Me._lblParaNo_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_85.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_85.TabIndex = 594
        Me._lblParaNo_85.Text = "86"
        Me._lblParaNo_85.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_86.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_86.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_86.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_86.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_86.Location = New System.Drawing.Point(0, 120)
        Me._lblParaNo_86.Name = "_lblParaNo_86"
        Me._lblParaNo_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_86.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_86.TabIndex = 593
        Me._lblParaNo_86.Text = "87"
        Me._lblParaNo_86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_87.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_87.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_87.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_87.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_87.Location = New System.Drawing.Point(0, 136)
        Me._lblParaNo_87.Name = "_lblParaNo_87"
        Me._lblParaNo_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_87.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_87.TabIndex = 592
        Me._lblParaNo_87.Text = "88"
        Me._lblParaNo_87.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_88.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_88.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_88.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_88.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_88.Location = New System.Drawing.Point(0, 152)
        Me._lblParaNo_88.Name = "_lblParaNo_88"
        Me._lblParaNo_88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_88.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_88.TabIndex = 591
        Me._lblParaNo_88.Text = "89"
        Me._lblParaNo_88.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_89.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_89.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_89.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_89.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_89.Location = New System.Drawing.Point(0, 168)
        Me._lblParaNo_89.Name = "_lblParaNo_89"
        Me._lblParaNo_89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_89.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_89.TabIndex = 590
        Me._lblParaNo_89.Text = "90"
        Me._lblParaNo_89.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_90.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_90.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_90.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_90.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_90.Location = New System.Drawing.Point(120, 24)
        Me._lblParaNo_90.Name = "_lblParaNo_90"
        Me._lblParaNo_90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_90.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_90.TabIndex = 589
        Me._lblParaNo_90.Text = "91"
        Me._lblParaNo_90.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_91.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_91.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_91.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_91.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_91.Location = New System.Drawing.Point(120, 40)
        Me._lblParaNo_91.Name = "_lblParaNo_91"
        Me._lblParaNo_91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_91.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_91.TabIndex = 588
        Me._lblParaNo_91.Text = "92"
        Me._lblParaNo_91.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_92.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_92.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_92.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_92.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_92.Location = New System.Drawing.Point(120, 56)
        Me._lblParaNo_92.Name = "_lblParaNo_92"
        Me._lblParaNo_92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_92.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_92.TabIndex = 587
        Me._lblParaNo_92.Text = "93"
        Me._lblParaNo_92.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_93.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_93.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_93.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_93.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_93.Location = New System.Drawing.Point(120, 72)
        Me._lblParaNo_93.Name = "_lblParaNo_93"
        Me._lblParaNo_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_93.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_93.TabIndex = 586
        Me._lblParaNo_93.Text = "94"
        Me._lblParaNo_93.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_94.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_94.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_94.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_94.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_94.Location = New System.Drawing.Point(120, 88)
        Me._lblParaNo_94.Name = "_lblParaNo_94"
        Me._lblParaNo_94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_94.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_94.TabIndex = 585
        Me._lblParaNo_94.Text = "95"
        Me._lblParaNo_94.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_95.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_95.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_95.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_95.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_95.Location = New System.Drawing.Point(120, 104)
        Me._lblParaNo_95.Name = "_lblParaNo_95"
        Me._lblParaNo_95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_95.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_95.TabIndex = 584
        Me._lblParaNo_95.Text = "96"
        Me._lblParaNo_95.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_96.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_96.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_96.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_96.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_96.Location = New System.Drawing.Point(120, 120)
        Me._lblParaNo_96.Name = "_lblParaNo_96"
        Me._lblParaNo_96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_96.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_96.TabIndex = 583
        Me._lblParaNo_96.Text = "97"
        Me._lblParaNo_96.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_97.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_97.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_97.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_97.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_97.Location = New System.Drawing.Point(120, 136)
        Me._lblParaNo_97.Name = "_lblParaNo_97"
        Me._lblParaNo_97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_97.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_97.TabIndex = 582
        Me._lblParaNo_97.Text = "98"
        Me._lblParaNo_97.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_98.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_98.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_98.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_98.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_98.Location = New System.Drawing.Point(120, 152)
        Me._lblParaNo_98.Name = "_lblParaNo_98"
        Me._lblParaNo_98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_98.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_98.TabIndex = 581
        Me._lblParaNo_98.Text = "99"
        Me._lblParaNo_98.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_99.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_99.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_99.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_99.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_99.Location = New System.Drawing.Point(120, 168)
        Me._lblParaNo_99.Name = "_lblParaNo_99"
        Me._lblParaNo_99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_99.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_99.TabIndex = 580
        Me._lblParaNo_99.Text = "100"
        Me._lblParaNo_99.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_90.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_90.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_90.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_90.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_90.Location = New System.Drawing.Point(152, 24)
        Me._lblParaName_90.Name = "_lblParaName_90"
        Me._lblParaName_90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_90.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_90.TabIndex = 579
        Me._lblParaName_90.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_91.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_91.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_91.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_91.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_91.Location = New System.Drawing.Point(152, 40)
        Me._lblParaName_91.Name = "_lblParaName_91"
    End Sub
#End Region
End Class
