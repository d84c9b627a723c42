Partial Class frmMeaContinuous
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart17()
		Me._lblParaNo_311.TabIndex = 1273
		Me._lblParaNo_311.Text = "312"
		Me._lblParaNo_311.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_312.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_312.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_312.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_312.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_312.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_312.Location = New System.Drawing.Point(120, 225)
		Me._lblParaNo_312.Name = "_lblParaNo_312"
		Me._lblParaNo_312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_312.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_312.TabIndex = 1274
		Me._lblParaNo_312.Text = "313"
		Me._lblParaNo_312.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_313.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_313.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_313.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_313.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_313.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_313.Location = New System.Drawing.Point(120, 241)
		Me._lblParaNo_313.Name = "_lblParaNo_313"
		Me._lblParaNo_313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_313.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_313.TabIndex = 1275
		Me._lblParaNo_313.Text = "314"
		Me._lblParaNo_313.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_314.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_314.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_314.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_314.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_314.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_314.Location = New System.Drawing.Point(120, 257)
		Me._lblParaNo_314.Name = "_lblParaNo_314"
		Me._lblParaNo_314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_314.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_314.TabIndex = 1276
		Me._lblParaNo_314.Text = "315"
		Me._lblParaNo_314.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_315.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_315.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_315.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_315.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_315.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_315.Location = New System.Drawing.Point(120, 273)
		Me._lblParaNo_315.Name = "_lblParaNo_315"
		Me._lblParaNo_315.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_315.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_315.TabIndex = 1277
		Me._lblParaNo_315.Text = "316"
		Me._lblParaNo_315.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_316.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_316.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_316.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_316.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_316.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_316.Location = New System.Drawing.Point(120, 289)
		Me._lblParaNo_316.Name = "_lblParaNo_316"
		Me._lblParaNo_316.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_316.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_316.TabIndex = 1278
		Me._lblParaNo_316.Text = "317"
		Me._lblParaNo_316.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_317.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_317.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_317.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_317.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_317.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_317.Location = New System.Drawing.Point(120, 305)
		Me._lblParaNo_317.Name = "_lblParaNo_317"
		Me._lblParaNo_317.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_317.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_317.TabIndex = 1279
		Me._lblParaNo_317.Text = "318"
		Me._lblParaNo_317.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_318.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_318.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_318.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_318.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_318.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_318.Location = New System.Drawing.Point(120, 321)
		Me._lblParaNo_318.Name = "_lblParaNo_318"
		Me._lblParaNo_318.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_318.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_318.TabIndex = 1280
		Me._lblParaNo_318.Text = "319"
		Me._lblParaNo_318.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_319.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_319.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_319.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_319.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_319.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_319.Location = New System.Drawing.Point(120, 337)
		Me._lblParaNo_319.Name = "_lblParaNo_319"
		Me._lblParaNo_319.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_319.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_319.TabIndex = 1281
		Me._lblParaNo_319.Text = "320"
		Me._lblParaNo_319.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_310.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_310.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_310.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_310.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_310.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_310.Location = New System.Drawing.Point(152, 193)
		Me._lblParaName_310.Name = "_lblParaName_310"
		Me._lblParaName_310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_310.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_310.TabIndex = 1282
		Me._lblParaName_310.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_311.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_311.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_311.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_311.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_311.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_311.Location = New System.Drawing.Point(152, 209)
		Me._lblParaName_311.Name = "_lblParaName_311"
		Me._lblParaName_311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_311.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_311.TabIndex = 1283
		Me._lblParaName_311.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_312.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_312.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_312.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_312.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_312.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_312.Location = New System.Drawing.Point(152, 225)
		Me._lblParaName_312.Name = "_lblParaName_312"
		Me._lblParaName_312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_312.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_312.TabIndex = 1284
		Me._lblParaName_312.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_313.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_313.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_313.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_313.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_313.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_313.Location = New System.Drawing.Point(152, 241)
		Me._lblParaName_313.Name = "_lblParaName_313"
		Me._lblParaName_313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_313.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_313.TabIndex = 1285
		Me._lblParaName_313.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_314.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_314.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_314.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_314.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_314.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_314.Location = New System.Drawing.Point(152, 257)
		Me._lblParaName_314.Name = "_lblParaName_314"
		Me._lblParaName_314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_314.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_314.TabIndex = 1286
		Me._lblParaName_314.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_315.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_315.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_315.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_315.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_315.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_315.Location = New System.Drawing.Point(152, 273)
		Me._lblParaName_315.Name = "_lblParaName_315"
		Me._lblParaName_315.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_315.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_315.TabIndex = 1287
		Me._lblParaName_315.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_316.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_316.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_316.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_316.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_316.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_316.Location = New System.Drawing.Point(152, 289)
		Me._lblParaName_316.Name = "_lblParaName_316"
		Me._lblParaName_316.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_316.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_316.TabIndex = 1288
		Me._lblParaName_316.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_317.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_317.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_317.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_317.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_317.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_317.Location = New System.Drawing.Point(152, 305)
		Me._lblParaName_317.Name = "_lblParaName_317"
		Me._lblParaName_317.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_317.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_317.TabIndex = 1289
		Me._lblParaName_317.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_318.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_318.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_318.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_318.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_318.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_318.Location = New System.Drawing.Point(152, 321)
		Me._lblParaName_318.Name = "_lblParaName_318"
		Me._lblParaName_318.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_318.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_318.TabIndex = 1290
		Me._lblParaName_318.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_319.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_319.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_319.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_319.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_319.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_319.Location = New System.Drawing.Point(152, 337)
		Me._lblParaName_319.Name = "_lblParaName_319"
		Me._lblParaName_319.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_319.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_319.TabIndex = 1291
		Me._lblParaName_319.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_310.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_310.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_310.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_310.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_310.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_310.Location = New System.Drawing.Point(200, 193)
		Me._lblParaVal_310.Name = "_lblParaVal_310"
		Me._lblParaVal_310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_310.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_310.TabIndex = 1292
		Me._lblParaVal_310.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_311.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_311.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_311.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_311.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_311.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_311.Location = New System.Drawing.Point(200, 209)
		Me._lblParaVal_311.Name = "_lblParaVal_311"
		Me._lblParaVal_311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_311.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_311.TabIndex = 1293
		Me._lblParaVal_311.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_312.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_312.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_312.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_312.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_312.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_312.Location = New System.Drawing.Point(200, 225)
		Me._lblParaVal_312.Name = "_lblParaVal_312"
		Me._lblParaVal_312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_312.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_312.TabIndex = 1294
		Me._lblParaVal_312.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_313.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_313.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_313.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_313.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_313.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_313.Location = New System.Drawing.Point(200, 241)
		Me._lblParaVal_313.Name = "_lblParaVal_313"
		Me._lblParaVal_313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_313.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_313.TabIndex = 1295
		Me._lblParaVal_313.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_314.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_314.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_314.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_314.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_314.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_314.Location = New System.Drawing.Point(200, 257)
		Me._lblParaVal_314.Name = "_lblParaVal_314"
		Me._lblParaVal_314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_314.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_314.TabIndex = 1296
		Me._lblParaVal_314.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_315.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_315.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_315.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_315.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_315.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_315.Location = New System.Drawing.Point(200, 273)
		Me._lblParaVal_315.Name = "_lblParaVal_315"
		Me._lblParaVal_315.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_315.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_315.TabIndex = 1297
		Me._lblParaVal_315.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_316.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_316.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_316.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_316.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_316.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_316.Location = New System.Drawing.Point(200, 289)
		Me._lblParaVal_316.Name = "_lblParaVal_316"
		Me._lblParaVal_316.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_316.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_316.TabIndex = 1298
		Me._lblParaVal_316.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_317.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_317.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_317.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_317.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_317.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_317.Location = New System.Drawing.Point(200, 305)
		Me._lblParaVal_317.Name = "_lblParaVal_317"
		Me._lblParaVal_317.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_317.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_317.TabIndex = 1299
		Me._lblParaVal_317.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_318.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_318.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_318.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_318.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_318.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_318.Location = New System.Drawing.Point(200, 321)
		Me._lblParaVal_318.Name = "_lblParaVal_318"
		Me._lblParaVal_318.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_318.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_318.TabIndex = 1300
		Me._lblParaVal_318.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_319.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_319.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_319.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_319.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_319.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_319.Location = New System.Drawing.Point(200, 337)
		Me._lblParaVal_319.Name = "_lblParaVal_319"
		Me._lblParaVal_319.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_319.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_319.TabIndex = 1301
		Me._lblParaVal_319.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._SSTab4_TabPage6.BackColor = System.Drawing.SystemColors.Control
		Me._SSTab4_TabPage6.Controls.Add(_Label2_12)
		Me._SSTab4_TabPage6.Controls.Add(_Label1_13)
		Me._SSTab4_TabPage6.Controls.Add(_lblNo_12)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_254)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_253)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_252)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_251)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_250)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_254)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_253)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_252)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_251)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_250)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_254)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_253)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_252)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_251)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_250)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_249)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_248)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_247)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_246)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_245)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_244)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_243)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_242)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_241)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_240)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_249)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_248)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_247)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_246)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_245)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_244)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_243)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_242)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_241)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_240)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_249)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_248)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_247)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_246)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_245)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_244)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_243)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_242)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_241)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_240)
		Me._SSTab4_TabPage6.Controls.Add(_lblNo_13)
		Me._SSTab4_TabPage6.Controls.Add(_Label1_14)
		Me._SSTab4_TabPage6.Controls.Add(_Label2_13)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_255)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_255)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_255)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_256)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_257)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_258)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_259)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_256)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_257)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_258)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_259)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_256)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_257)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_258)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_259)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_260)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_261)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_262)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_263)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_264)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_265)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_266)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_267)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_268)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_269)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_260)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_261)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_262)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_263)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_264)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_265)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_266)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_267)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_268)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_269)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_260)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_261)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_262)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_263)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_264)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_265)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_266)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_267)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_268)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_269)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_270)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_271)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_272)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_273)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_274)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_275)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_276)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_277)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_278)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaNo_279)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_270)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_271)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_272)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_273)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_274)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_275)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_276)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_277)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_278)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaName_279)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_270)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_271)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_272)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_273)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_274)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_275)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_276)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_277)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_278)
		Me._SSTab4_TabPage6.Controls.Add(_lblParaVal_279)
		Me._SSTab4_TabPage6.Location = New System.Drawing.Point(34, 4)
		Me._SSTab4_TabPage6.Name = "_SSTab4_TabPage6"
		Me._SSTab4_TabPage6.Size = New System.Drawing.Size(235, 366)
		Me._SSTab4_TabPage6.TabIndex = 6
		Me._SSTab4_TabPage6.Text = "241～280"
		Me._Label2_12.BackColor = System.Drawing.SystemColors.Window
		Me._Label2_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label2_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label2_12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label2_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label2_12.Location = New System.Drawing.Point(200, 9)
		Me._Label2_12.Name = "_Label2_12"
		Me._Label2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label2_12.Size = New System.Drawing.Size(41, 17)
		Me._Label2_12.TabIndex = 1050
		Me._Label2_12.Text = "Val"
		Me._Label2_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._Label1_13.BackColor = System.Drawing.SystemColors.Window
		Me._Label1_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label1_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Label1_13.Location = New System.Drawing.Point(152, 9)
		Me._Label1_13.Name = "_Label1_13"
		Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_13.Size = New System.Drawing.Size(49, 17)
		Me._Label1_13.TabIndex = 1051
		Me._Label1_13.Text = "Name"
		Me._Label1_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblNo_12.BackColor = System.Drawing.SystemColors.Window
		Me._lblNo_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblNo_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNo_12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblNo_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblNo_12.Location = New System.Drawing.Point(120, 9)
		Me._lblNo_12.Name = "_lblNo_12"
		Me._lblNo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNo_12.Size = New System.Drawing.Size(33, 17)
		Me._lblNo_12.TabIndex = 1052
		Me._lblNo_12.Text = "No"
		Me._lblNo_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_254.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_254.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_254.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_254.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_254.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_254.Location = New System.Drawing.Point(200, 89)
		Me._lblParaVal_254.Name = "_lblParaVal_254"
		Me._lblParaVal_254.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_254.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_254.TabIndex = 1053
		Me._lblParaVal_254.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_253.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_253.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_253.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_253.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_253.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_253.Location = New System.Drawing.Point(200, 73)
		Me._lblParaVal_253.Name = "_lblParaVal_253"
		Me._lblParaVal_253.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_253.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_253.TabIndex = 1054
		Me._lblParaVal_253.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_252.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_252.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_252.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_252.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_252.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_252.Location = New System.Drawing.Point(200, 57)
		Me._lblParaVal_252.Name = "_lblParaVal_252"
		Me._lblParaVal_252.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_252.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_252.TabIndex = 1055
		Me._lblParaVal_252.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_251.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_251.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_251.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_251.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_251.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_251.Location = New System.Drawing.Point(200, 41)
		Me._lblParaVal_251.Name = "_lblParaVal_251"
		Me._lblParaVal_251.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_251.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_251.TabIndex = 1056
		Me._lblParaVal_251.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaVal_250.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaVal_250.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaVal_250.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaVal_250.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaVal_250.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaVal_250.Location = New System.Drawing.Point(200, 25)
		Me._lblParaVal_250.Name = "_lblParaVal_250"
		Me._lblParaVal_250.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaVal_250.Size = New System.Drawing.Size(41, 17)
		Me._lblParaVal_250.TabIndex = 1057
		Me._lblParaVal_250.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_254.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_254.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_254.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_254.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_254.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_254.Location = New System.Drawing.Point(152, 89)
		Me._lblParaName_254.Name = "_lblParaName_254"
		Me._lblParaName_254.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_254.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_254.TabIndex = 1058
		Me._lblParaName_254.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_253.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_253.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_253.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_253.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_253.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_253.Location = New System.Drawing.Point(152, 73)
		Me._lblParaName_253.Name = "_lblParaName_253"
		Me._lblParaName_253.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_253.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_253.TabIndex = 1059
		Me._lblParaName_253.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_252.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_252.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_252.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_252.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_252.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_252.Location = New System.Drawing.Point(152, 57)
		Me._lblParaName_252.Name = "_lblParaName_252"
		Me._lblParaName_252.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_252.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_252.TabIndex = 1060
		Me._lblParaName_252.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_251.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_251.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_251.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_251.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_251.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_251.Location = New System.Drawing.Point(152, 41)
		Me._lblParaName_251.Name = "_lblParaName_251"
		Me._lblParaName_251.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_251.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_251.TabIndex = 1061
		Me._lblParaName_251.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaName_250.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaName_250.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaName_250.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaName_250.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaName_250.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaName_250.Location = New System.Drawing.Point(152, 25)
		Me._lblParaName_250.Name = "_lblParaName_250"
		Me._lblParaName_250.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaName_250.Size = New System.Drawing.Size(49, 17)
		Me._lblParaName_250.TabIndex = 1062
		Me._lblParaName_250.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_254.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_254.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_254.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_254.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_254.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_254.Location = New System.Drawing.Point(120, 89)
		Me._lblParaNo_254.Name = "_lblParaNo_254"
		Me._lblParaNo_254.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_254.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_254.TabIndex = 1063
		Me._lblParaNo_254.Text = "255"
		Me._lblParaNo_254.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_253.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_253.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_253.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_253.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_253.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_253.Location = New System.Drawing.Point(120, 73)
		Me._lblParaNo_253.Name = "_lblParaNo_253"
		Me._lblParaNo_253.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_253.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_253.TabIndex = 1064
		Me._lblParaNo_253.Text = "254"
		Me._lblParaNo_253.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_252.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_252.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_252.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_252.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_252.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_252.Location = New System.Drawing.Point(120, 57)
		Me._lblParaNo_252.Name = "_lblParaNo_252"
		Me._lblParaNo_252.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_252.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_252.TabIndex = 1065
		Me._lblParaNo_252.Text = "253"
		Me._lblParaNo_252.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_251.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_251.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_251.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_251.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_251.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_251.Location = New System.Drawing.Point(120, 41)
		Me._lblParaNo_251.Name = "_lblParaNo_251"
		Me._lblParaNo_251.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_251.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_251.TabIndex = 1066
		Me._lblParaNo_251.Text = "252"
		Me._lblParaNo_251.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_250.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_250.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_250.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_250.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_250.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_250.Location = New System.Drawing.Point(120, 25)
		Me._lblParaNo_250.Name = "_lblParaNo_250"
		Me._lblParaNo_250.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_250.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_250.TabIndex = 1067
		Me._lblParaNo_250.Text = "251"
		Me._lblParaNo_250.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_249.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_249.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_249.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_249.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_249.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_249.Location = New System.Drawing.Point(0, 169)
		Me._lblParaNo_249.Name = "_lblParaNo_249"
		Me._lblParaNo_249.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_249.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_249.TabIndex = 1068
		Me._lblParaNo_249.Text = "250"
		Me._lblParaNo_249.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_248.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_248.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_248.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_248.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_248.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_248.Location = New System.Drawing.Point(0, 153)
		Me._lblParaNo_248.Name = "_lblParaNo_248"
		Me._lblParaNo_248.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_248.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_248.TabIndex = 1069
		Me._lblParaNo_248.Text = "249"
		Me._lblParaNo_248.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_247.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_247.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_247.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_247.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_247.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_247.Location = New System.Drawing.Point(0, 137)
		Me._lblParaNo_247.Name = "_lblParaNo_247"
		Me._lblParaNo_247.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_247.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_247.TabIndex = 1070
		Me._lblParaNo_247.Text = "248"
		Me._lblParaNo_247.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_246.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_246.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_246.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_246.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_246.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_246.Location = New System.Drawing.Point(0, 121)
		Me._lblParaNo_246.Name = "_lblParaNo_246"
		Me._lblParaNo_246.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_246.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_246.TabIndex = 1071
		Me._lblParaNo_246.Text = "247"
		Me._lblParaNo_246.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_245.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_245.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_245.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_245.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_245.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_245.Location = New System.Drawing.Point(0, 105)
		Me._lblParaNo_245.Name = "_lblParaNo_245"
		Me._lblParaNo_245.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_245.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_245.TabIndex = 1072
		Me._lblParaNo_245.Text = "246"
		Me._lblParaNo_245.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_244.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_244.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_244.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_244.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_244.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_244.Location = New System.Drawing.Point(0, 89)
		Me._lblParaNo_244.Name = "_lblParaNo_244"
		Me._lblParaNo_244.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_244.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_244.TabIndex = 1073
		Me._lblParaNo_244.Text = "245"
		Me._lblParaNo_244.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_243.BackColor = System.Drawing.SystemColors.Window
		Me._lblParaNo_243.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._lblParaNo_243.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblParaNo_243.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._lblParaNo_243.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblParaNo_243.Location = New System.Drawing.Point(0, 73)
		Me._lblParaNo_243.Name = "_lblParaNo_243"
		Me._lblParaNo_243.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblParaNo_243.Size = New System.Drawing.Size(33, 17)
		Me._lblParaNo_243.TabIndex = 1074
		Me._lblParaNo_243.Text = "244"
		Me._lblParaNo_243.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblParaNo_242.BackColor = System.Drawing.SystemColors.Window
	End Sub
#End Region 
End Class
