Partial Class frmMeaContinuous
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart15()
        Me._lblParaName_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_10.Location = New System.Drawing.Point(152, 24)
        Me._lblParaName_10.Name = "_lblParaName_10"
        Me._lblParaName_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_10.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_10.TabIndex = 265
        Me._lblParaName_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_11.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_11.Location = New System.Drawing.Point(152, 40)
        Me._lblParaName_11.Name = "_lblParaName_11"
        Me._lblParaName_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_11.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_11.TabIndex = 264
        Me._lblParaName_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_12.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_12.Location = New System.Drawing.Point(152, 56)
        Me._lblParaName_12.Name = "_lblParaName_12"
        Me._lblParaName_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_12.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_12.TabIndex = 263
        Me._lblParaName_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_13.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_13.Location = New System.Drawing.Point(152, 72)
        Me._lblParaName_13.Name = "_lblParaName_13"
        Me._lblParaName_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_13.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_13.TabIndex = 262
        Me._lblParaName_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_14.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_14.Location = New System.Drawing.Point(152, 88)
        Me._lblParaName_14.Name = "_lblParaName_14"
        Me._lblParaName_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_14.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_14.TabIndex = 261
        Me._lblParaName_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_15.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_15.Location = New System.Drawing.Point(152, 104)
        Me._lblParaName_15.Name = "_lblParaName_15"
        Me._lblParaName_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_15.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_15.TabIndex = 260
        Me._lblParaName_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_16.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_16.Location = New System.Drawing.Point(152, 120)
        Me._lblParaName_16.Name = "_lblParaName_16"
        Me._lblParaName_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_16.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_16.TabIndex = 259
        Me._lblParaName_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_17.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_17.Location = New System.Drawing.Point(152, 136)
        Me._lblParaName_17.Name = "_lblParaName_17"
        Me._lblParaName_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_17.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_17.TabIndex = 258
        Me._lblParaName_17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_18.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_18.Location = New System.Drawing.Point(152, 152)
        Me._lblParaName_18.Name = "_lblParaName_18"
        Me._lblParaName_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_18.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_18.TabIndex = 257
        Me._lblParaName_18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_19.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_19.Location = New System.Drawing.Point(152, 168)
        Me._lblParaName_19.Name = "_lblParaName_19"
        Me._lblParaName_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_19.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_19.TabIndex = 256
        Me._lblParaName_19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_10.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_10.Location = New System.Drawing.Point(200, 24)
        Me._lblParaVal_10.Name = "_lblParaVal_10"
        Me._lblParaVal_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_10.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_10.TabIndex = 255
        Me._lblParaVal_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_11.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_11.Location = New System.Drawing.Point(200, 40)
        Me._lblParaVal_11.Name = "_lblParaVal_11"
        Me._lblParaVal_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_11.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_11.TabIndex = 254
        Me._lblParaVal_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_12.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_12.Location = New System.Drawing.Point(200, 56)
        Me._lblParaVal_12.Name = "_lblParaVal_12"
        Me._lblParaVal_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_12.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_12.TabIndex = 253
        Me._lblParaVal_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_13.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_13.Location = New System.Drawing.Point(200, 72)
        Me._lblParaVal_13.Name = "_lblParaVal_13"
        Me._lblParaVal_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_13.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_13.TabIndex = 252
        Me._lblParaVal_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_14.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_14.Location = New System.Drawing.Point(200, 88)
        Me._lblParaVal_14.Name = "_lblParaVal_14"
        Me._lblParaVal_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_14.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_14.TabIndex = 251
        Me._lblParaVal_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_15.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_15.Location = New System.Drawing.Point(200, 104)
        Me._lblParaVal_15.Name = "_lblParaVal_15"
        Me._lblParaVal_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_15.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_15.TabIndex = 250
        Me._lblParaVal_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_16.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_16.Location = New System.Drawing.Point(200, 120)
        Me._lblParaVal_16.Name = "_lblParaVal_16"
        Me._lblParaVal_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_16.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_16.TabIndex = 249
        Me._lblParaVal_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_17.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_17.Location = New System.Drawing.Point(200, 136)
        Me._lblParaVal_17.Name = "_lblParaVal_17"
        Me._lblParaVal_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_17.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_17.TabIndex = 248
        Me._lblParaVal_17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_18.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_18.Location = New System.Drawing.Point(200, 152)
        Me._lblParaVal_18.Name = "_lblParaVal_18"
        Me._lblParaVal_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_18.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_18.TabIndex = 247
        Me._lblParaVal_18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_19.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_19.Location = New System.Drawing.Point(200, 168)
        Me._lblParaVal_19.Name = "_lblParaVal_19"
        Me._lblParaVal_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_19.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_19.TabIndex = 246
        Me._lblParaVal_19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblNo_1.BackColor = System.Drawing.SystemColors.Window
        Me._lblNo_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblNo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNo_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblNo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNo_1.Location = New System.Drawing.Point(120, 8)
        Me._lblNo_1.Name = "_lblNo_1"
        Me._lblNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNo_1.Size = New System.Drawing.Size(33, 17)
        Me._lblNo_1.TabIndex = 245
        Me._lblNo_1.Text = "No"
        Me._lblNo_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Window
        Me._Label1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_1.Location = New System.Drawing.Point(152, 8)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(49, 17)
        Me._Label1_1.TabIndex = 244
        Me._Label1_1.Text = "Name"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label2_1.BackColor = System.Drawing.SystemColors.Window
        Me._Label2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label2_1.Location = New System.Drawing.Point(200, 8)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(41, 17)
        Me._Label2_1.TabIndex = 243
        Me._Label2_1.Text = "Val"
        Me._Label2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._SSTab4_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab4_TabPage7.Controls.Add(_Label2_14)
        Me._SSTab4_TabPage7.Controls.Add(_Label1_15)
        Me._SSTab4_TabPage7.Controls.Add(_lblNo_14)
        Me._SSTab4_TabPage7.Controls.Add(_lblNo_15)
        Me._SSTab4_TabPage7.Controls.Add(_Label1_16)
        Me._SSTab4_TabPage7.Controls.Add(_Label2_15)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_280)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_281)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_282)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_283)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_284)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_285)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_286)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_287)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_288)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_289)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_280)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_281)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_282)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_283)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_284)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_285)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_286)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_287)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_288)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_289)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_280)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_281)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_282)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_283)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_284)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_285)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_286)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_287)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_288)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_289)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_290)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_291)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_292)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_293)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_294)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_295)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_296)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_297)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_298)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_299)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_290)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_291)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_292)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_293)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_294)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_295)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_296)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_297)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_298)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_299)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_290)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_291)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_292)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_293)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_294)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_295)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_296)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_297)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_298)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_299)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_300)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_301)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_302)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_303)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_304)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_305)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_306)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_307)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_308)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_309)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_300)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_301)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_302)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_303)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_304)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_305)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_306)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_307)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_308)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_309)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_300)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_301)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_302)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_303)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_304)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_305)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_306)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_307)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_308)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_309)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_310)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_311)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_312)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_313)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_314)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_315)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_316)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_317)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_318)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaNo_319)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_310)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_311)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_312)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_313)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_314)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_315)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_316)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_317)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_318)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaName_319)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_310)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_311)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_312)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_313)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_314)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_315)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_316)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_317)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_318)
        Me._SSTab4_TabPage7.Controls.Add(_lblParaVal_319)
        Me._SSTab4_TabPage7.Location = New System.Drawing.Point(34, 4)
        Me._SSTab4_TabPage7.Name = "_SSTab4_TabPage7"
        Me._SSTab4_TabPage7.Size = New System.Drawing.Size(235, 366)
        Me._SSTab4_TabPage7.TabIndex = 7
        Me._SSTab4_TabPage7.Text = "281～320"
        Me._Label2_14.BackColor = System.Drawing.SystemColors.Window
        Me._Label2_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label2_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label2_14.Location = New System.Drawing.Point(80, 9)
        Me._Label2_14.Name = "_Label2_14"
        Me._Label2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_14.Size = New System.Drawing.Size(41, 17)
        Me._Label2_14.TabIndex = 1176
        Me._Label2_14.Text = "Val"
        Me._Label2_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label1_15.BackColor = System.Drawing.SystemColors.Window
        Me._Label1_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label1_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_15.Location = New System.Drawing.Point(32, 9)
        Me._Label1_15.Name = "_Label1_15"
        Me._Label1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_15.Size = New System.Drawing.Size(49, 17)
        Me._Label1_15.TabIndex = 1177
        Me._Label1_15.Text = "Name"
        Me._Label1_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblNo_14.BackColor = System.Drawing.SystemColors.Window
        Me._lblNo_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblNo_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNo_14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblNo_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNo_14.Location = New System.Drawing.Point(0, 9)
        Me._lblNo_14.Name = "_lblNo_14"
        Me._lblNo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNo_14.Size = New System.Drawing.Size(33, 17)
        Me._lblNo_14.TabIndex = 1178
        Me._lblNo_14.Text = "No"
        Me._lblNo_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblNo_15.BackColor = System.Drawing.SystemColors.Window
        Me._lblNo_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblNo_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNo_15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblNo_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNo_15.Location = New System.Drawing.Point(120, 9)
        Me._lblNo_15.Name = "_lblNo_15"
        Me._lblNo_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNo_15.Size = New System.Drawing.Size(33, 17)
        Me._lblNo_15.TabIndex = 1179
        Me._lblNo_15.Text = "No"
        Me._lblNo_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label1_16.BackColor = System.Drawing.SystemColors.Window
        Me._Label1_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_16.Location = New System.Drawing.Point(152, 9)
        Me._Label1_16.Name = "_Label1_16"
        Me._Label1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_16.Size = New System.Drawing.Size(49, 17)
        Me._Label1_16.TabIndex = 1180
        Me._Label1_16.Text = "Name"
        Me._Label1_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._Label2_15.BackColor = System.Drawing.SystemColors.Window
        Me._Label2_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label2_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label2_15.Location = New System.Drawing.Point(200, 9)
        Me._Label2_15.Name = "_Label2_15"
        Me._Label2_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_15.Size = New System.Drawing.Size(41, 17)
        Me._Label2_15.TabIndex = 1181
        Me._Label2_15.Text = "Val"
        Me._Label2_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_280.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_280.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_280.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_280.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_280.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_280.Location = New System.Drawing.Point(0, 25)
        Me._lblParaNo_280.Name = "_lblParaNo_280"
        Me._lblParaNo_280.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_280.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_280.TabIndex = 1182
        Me._lblParaNo_280.Text = "281"
        Me._lblParaNo_280.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_281.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_281.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_281.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_281.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_281.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_281.Location = New System.Drawing.Point(0, 41)
        Me._lblParaNo_281.Name = "_lblParaNo_281"
        Me._lblParaNo_281.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_281.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_281.TabIndex = 1183
        Me._lblParaNo_281.Text = "282"
        Me._lblParaNo_281.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_282.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_282.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_282.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_282.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_282.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_282.Location = New System.Drawing.Point(0, 57)
        Me._lblParaNo_282.Name = "_lblParaNo_282"
        Me._lblParaNo_282.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_282.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_282.TabIndex = 1184
        Me._lblParaNo_282.Text = "283"
        Me._lblParaNo_282.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_283.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_283.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_283.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_283.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_283.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_283.Location = New System.Drawing.Point(0, 73)
        Me._lblParaNo_283.Name = "_lblParaNo_283"
        Me._lblParaNo_283.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_283.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_283.TabIndex = 1185
        Me._lblParaNo_283.Text = "284"
        Me._lblParaNo_283.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_284.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_284.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_284.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_284.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_284.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_284.Location = New System.Drawing.Point(0, 89)
        Me._lblParaNo_284.Name = "_lblParaNo_284"
        Me._lblParaNo_284.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_284.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_284.TabIndex = 1186
        Me._lblParaNo_284.Text = "285"
        Me._lblParaNo_284.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_285.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_285.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_285.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_285.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_285.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_285.Location = New System.Drawing.Point(0, 105)
        Me._lblParaNo_285.Name = "_lblParaNo_285"
        Me._lblParaNo_285.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_285.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_285.TabIndex = 1187
        Me._lblParaNo_285.Text = "286"
        Me._lblParaNo_285.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_286.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_286.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_286.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_286.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_286.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_286.Location = New System.Drawing.Point(0, 121)
        Me._lblParaNo_286.Name = "_lblParaNo_286"
        Me._lblParaNo_286.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_286.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_286.TabIndex = 1188
        Me._lblParaNo_286.Text = "287"
        Me._lblParaNo_286.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_287.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_287.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_287.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_287.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_287.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_287.Location = New System.Drawing.Point(0, 137)
        Me._lblParaNo_287.Name = "_lblParaNo_287"
        Me._lblParaNo_287.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_287.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_287.TabIndex = 1189
        Me._lblParaNo_287.Text = "288"
        Me._lblParaNo_287.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_288.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_288.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_288.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_288.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_288.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_288.Location = New System.Drawing.Point(0, 153)
        Me._lblParaNo_288.Name = "_lblParaNo_288"
        Me._lblParaNo_288.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_288.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_288.TabIndex = 1190
        Me._lblParaNo_288.Text = "289"
        Me._lblParaNo_288.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaNo_289.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaNo_289.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaNo_289.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaNo_289.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaNo_289.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaNo_289.Location = New System.Drawing.Point(0, 169)
        Me._lblParaNo_289.Name = "_lblParaNo_289"
        Me._lblParaNo_289.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaNo_289.Size = New System.Drawing.Size(33, 17)
        Me._lblParaNo_289.TabIndex = 1191
        Me._lblParaNo_289.Text = "290"
        Me._lblParaNo_289.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_280.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_280.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_280.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_280.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_280.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_280.Location = New System.Drawing.Point(32, 25)
        Me._lblParaName_280.Name = "_lblParaName_280"
        Me._lblParaName_280.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_280.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_280.TabIndex = 1192
        Me._lblParaName_280.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_281.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_281.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_281.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_281.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_281.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_281.Location = New System.Drawing.Point(32, 41)
        Me._lblParaName_281.Name = "_lblParaName_281"
        Me._lblParaName_281.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_281.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_281.TabIndex = 1193
        Me._lblParaName_281.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_282.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_282.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_282.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_282.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_282.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_282.Location = New System.Drawing.Point(32, 57)
        Me._lblParaName_282.Name = "_lblParaName_282"
        Me._lblParaName_282.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_282.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_282.TabIndex = 1194
        Me._lblParaName_282.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_283.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_283.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_283.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_283.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_283.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_283.Location = New System.Drawing.Point(32, 73)
        Me._lblParaName_283.Name = "_lblParaName_283"
        Me._lblParaName_283.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_283.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_283.TabIndex = 1195
        Me._lblParaName_283.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_284.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_284.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_284.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_284.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_284.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_284.Location = New System.Drawing.Point(32, 89)
        Me._lblParaName_284.Name = "_lblParaName_284"
        Me._lblParaName_284.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_284.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_284.TabIndex = 1196
        Me._lblParaName_284.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_285.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_285.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_285.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_285.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_285.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_285.Location = New System.Drawing.Point(32, 105)
        Me._lblParaName_285.Name = "_lblParaName_285"
        Me._lblParaName_285.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_285.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_285.TabIndex = 1197
        Me._lblParaName_285.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_286.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_286.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_286.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_286.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_286.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_286.Location = New System.Drawing.Point(32, 121)
        Me._lblParaName_286.Name = "_lblParaName_286"
        Me._lblParaName_286.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_286.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_286.TabIndex = 1198
        Me._lblParaName_286.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_287.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_287.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_287.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_287.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_287.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_287.Location = New System.Drawing.Point(32, 137)
        Me._lblParaName_287.Name = "_lblParaName_287"
        Me._lblParaName_287.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_287.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_287.TabIndex = 1199
        Me._lblParaName_287.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_288.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_288.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_288.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_288.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_288.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_288.Location = New System.Drawing.Point(32, 153)
        Me._lblParaName_288.Name = "_lblParaName_288"
        Me._lblParaName_288.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_288.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_288.TabIndex = 1200
        Me._lblParaName_288.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaName_289.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaName_289.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaName_289.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaName_289.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaName_289.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaName_289.Location = New System.Drawing.Point(32, 169)
        Me._lblParaName_289.Name = "_lblParaName_289"
        Me._lblParaName_289.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaName_289.Size = New System.Drawing.Size(49, 17)
        Me._lblParaName_289.TabIndex = 1201
        Me._lblParaName_289.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_280.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_280.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_280.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_280.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_280.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_280.Location = New System.Drawing.Point(80, 25)
        Me._lblParaVal_280.Name = "_lblParaVal_280"
        Me._lblParaVal_280.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_280.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_280.TabIndex = 1202
        Me._lblParaVal_280.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_281.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_281.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_281.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_281.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_281.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_281.Location = New System.Drawing.Point(80, 41)
        Me._lblParaVal_281.Name = "_lblParaVal_281"
        Me._lblParaVal_281.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_281.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_281.TabIndex = 1203
        Me._lblParaVal_281.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_282.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_282.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_282.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_282.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_282.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_282.Location = New System.Drawing.Point(80, 57)
        Me._lblParaVal_282.Name = "_lblParaVal_282"
        Me._lblParaVal_282.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_282.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_282.TabIndex = 1204
        Me._lblParaVal_282.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_283.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_283.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_283.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_283.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_283.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_283.Location = New System.Drawing.Point(80, 73)
        Me._lblParaVal_283.Name = "_lblParaVal_283"
        Me._lblParaVal_283.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_283.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_283.TabIndex = 1205
        Me._lblParaVal_283.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_284.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_284.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_284.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_284.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_284.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblParaVal_284.Location = New System.Drawing.Point(80, 89)
        Me._lblParaVal_284.Name = "_lblParaVal_284"
        Me._lblParaVal_284.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblParaVal_284.Size = New System.Drawing.Size(41, 17)
        Me._lblParaVal_284.TabIndex = 1206
        Me._lblParaVal_284.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblParaVal_285.BackColor = System.Drawing.SystemColors.Window
        Me._lblParaVal_285.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblParaVal_285.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblParaVal_285.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblParaVal_285.ForeColor = System.Drawing.SystemColors.WindowText
    End Sub
#End Region 
End Class
