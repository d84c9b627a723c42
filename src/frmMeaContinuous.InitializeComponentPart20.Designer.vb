Partial Class frmMeaContinuous
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart20()
        Me.LineB.X1 = 112
        Me.LineB.X2 = 128
        Me.LineB.Y1 = 23
        Me.LineB.Y2 = 23
        Me.LineA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LineA.BorderWidth = 3
        Me.LineA.Name = "LineA"
        Me.LineA.X1 = 176
        Me.LineA.X2 = 192
        Me.LineA.Y1 = 23
        Me.LineA.Y2 = 23
        Me.Shape2.BackColor = System.Drawing.Color.Red
        Me.Shape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.Shape2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Shape2.FillColor = System.Drawing.Color.Black
        Me.Shape2.Location = New System.Drawing.Point(148, 43)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.Size = New System.Drawing.Size(9, 9)
        Me.shpB.BackColor = System.Drawing.SystemColors.Window
        Me.shpB.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.shpB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.shpB.FillColor = System.Drawing.Color.Black
        Me.shpB.Location = New System.Drawing.Point(128, 19)
        Me.shpB.Name = "shpB"
        Me.shpB.Size = New System.Drawing.Size(9, 9)
        Me.shpA.BackColor = System.Drawing.Color.Red
        Me.shpA.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.shpA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.shpA.FillColor = System.Drawing.Color.White
        Me.shpA.Location = New System.Drawing.Point(168, 19)
        Me.shpA.Name = "shpA"
        Me.shpA.Size = New System.Drawing.Size(9, 9)
        Me.LineC.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LineC.BorderWidth = 3
        Me.LineC.Name = "LineC"
        Me.LineC.X1 = 152
        Me.LineC.X2 = 168
        Me.LineC.Y1 = 43
        Me.LineC.Y2 = 19
        Me._Line3_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line3_5.Name = "_Line3_5"
        Me._Line3_5.X1 = 120
        Me._Line3_5.X2 = 184
        Me._Line3_5.Y1 = 11
        Me._Line3_5.Y2 = 11
        Me.Line12.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line12.Name = "Line12"
        Me.Line12.X1 = 120
        Me.Line12.X2 = 120
        Me.Line12.Y1 = 11
        Me.Line12.Y2 = 59
        Me.Line18.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line18.Name = "Line18"
        Me.Line18.X1 = 120
        Me.Line18.X2 = 184
        Me.Line18.Y1 = 59
        Me.Line18.Y2 = 59
        Me.Line19.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line19.Name = "Line19"
        Me.Line19.X1 = 184
        Me.Line19.X2 = 184
        Me.Line19.Y1 = 11
        Me.Line19.Y2 = 59
        Me.Line20.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line20.BorderWidth = 3
        Me.Line20.Name = "Line20"
        Me.Line20.X1 = 152
        Me.Line20.X2 = 152
        Me.Line20.Y1 = 51
        Me.Line20.Y2 = 64
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.Label26)
        Me.Frame8.Controls.Add(Me._Label6_4)
        Me.Frame8.Controls.Add(Me._Label6_3)
        Me.Frame8.Controls.Add(Me._lblDI_7)
        Me.Frame8.Controls.Add(Me._lblDI_6)
        Me.Frame8.Controls.Add(Me._lblDI_5)
        Me.Frame8.Controls.Add(Me._lblDI_4)
        Me.Frame8.Controls.Add(Me._lblDI_3)
        Me.Frame8.Controls.Add(Me._Label6_2)
        Me.Frame8.Controls.Add(Me._Label6_1)
        Me.Frame8.Controls.Add(Me._Label6_6)
        Me.Frame8.Controls.Add(Me._lblDI_2)
        Me.Frame8.Controls.Add(Me._lblDI_1)
        Me.Frame8.Controls.Add(Me._lblDI_0)
        Me.Frame8.Controls.Add(Me.Label25)
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(18, 214)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(251, 49)
        Me.Frame8.TabIndex = 1024
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Digital input signal"
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(201, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(34, 16)
        Me.Label26.TabIndex = 1037
        Me.Label26.Text = "DI-7"
        Me._Label6_4.AutoSize = True
        Me._Label6_4.BackColor = System.Drawing.Color.Transparent
        Me._Label6_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_4.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_4.Location = New System.Drawing.Point(136, 16)
        Me._Label6_4.Name = "_Label6_4"
        Me._Label6_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_4.Size = New System.Drawing.Size(34, 16)
        Me._Label6_4.TabIndex = 1035
        Me._Label6_4.Text = "DI-5"
        Me._Label6_3.AutoSize = True
        Me._Label6_3.BackColor = System.Drawing.Color.Transparent
        Me._Label6_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_3.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_3.Location = New System.Drawing.Point(104, 16)
        Me._Label6_3.Name = "_Label6_3"
        Me._Label6_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_3.Size = New System.Drawing.Size(34, 16)
        Me._Label6_3.TabIndex = 1034
        Me._Label6_3.Text = "DI-4"
        Me._lblDI_7.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_7.Location = New System.Drawing.Point(238, 32)
        Me._lblDI_7.Name = "_lblDI_7"
        Me._lblDI_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_7.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_7.TabIndex = 1033
        Me._lblDI_6.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_6.Location = New System.Drawing.Point(213, 32)
        Me._lblDI_6.Name = "_lblDI_6"
        Me._lblDI_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_6.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_6.TabIndex = 1032
        Me._lblDI_5.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_5.Location = New System.Drawing.Point(179, 32)
        Me._lblDI_5.Name = "_lblDI_5"
        Me._lblDI_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_5.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_5.TabIndex = 1031
        Me._lblDI_4.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_4.Location = New System.Drawing.Point(144, 32)
        Me._lblDI_4.Name = "_lblDI_4"
        Me._lblDI_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_4.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_4.TabIndex = 1030
        Me._lblDI_3.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_3.Location = New System.Drawing.Point(112, 32)
        Me._lblDI_3.Name = "_lblDI_3"
        Me._lblDI_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_3.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_3.TabIndex = 1029
        Me._Label6_2.AutoSize = True
        Me._Label6_2.BackColor = System.Drawing.Color.Transparent
        Me._Label6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_2.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_2.Location = New System.Drawing.Point(72, 16)
        Me._Label6_2.Name = "_Label6_2"
        Me._Label6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_2.Size = New System.Drawing.Size(34, 16)
        Me._Label6_2.TabIndex = 1028
        Me._Label6_2.Text = "DI-3"
        Me._Label6_1.AutoSize = True
        Me._Label6_1.BackColor = System.Drawing.Color.Transparent
        Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_1.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_1.Location = New System.Drawing.Point(40, 16)
        Me._Label6_1.Name = "_Label6_1"
        Me._Label6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_1.Size = New System.Drawing.Size(34, 16)
        Me._Label6_1.TabIndex = 1027
        Me._Label6_1.Text = "DI-2"
        Me._Label6_6.AutoSize = True
        Me._Label6_6.BackColor = System.Drawing.Color.Transparent
        Me._Label6_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_6.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_6.Location = New System.Drawing.Point(8, 16)
        Me._Label6_6.Name = "_Label6_6"
        Me._Label6_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_6.Size = New System.Drawing.Size(34, 16)
        Me._Label6_6.TabIndex = 1026
        Me._Label6_6.Text = "DI-1"
        Me._lblDI_2.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_2.Location = New System.Drawing.Point(80, 32)
        Me._lblDI_2.Name = "_lblDI_2"
        Me._lblDI_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_2.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_2.TabIndex = 1025
        Me._lblDI_1.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_1.Location = New System.Drawing.Point(48, 32)
        Me._lblDI_1.Name = "_lblDI_1"
        Me._lblDI_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_1.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_1.TabIndex = 1024
        Me._lblDI_0.BackColor = System.Drawing.SystemColors.Window
        Me._lblDI_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDI_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDI_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDI_0.Location = New System.Drawing.Point(16, 32)
        Me._lblDI_0.Name = "_lblDI_0"
        Me._lblDI_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDI_0.Size = New System.Drawing.Size(9, 9)
        Me._lblDI_0.TabIndex = 1023
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(169, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(34, 16)
        Me.Label25.TabIndex = 1036
        Me.Label25.Text = "DI-6"
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.udcStatus)
        Me.Frame4.Controls.Add(Me.txtAlarm)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(16, 16)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(253, 60)
        Me.Frame4.TabIndex = 33
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "System"
        Me.udcStatus.Location = New System.Drawing.Point(231, 24)
        Me.udcStatus.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udcStatus.Name = "udcStatus"
        Me.udcStatus.Size = New System.Drawing.Size(19, 22)
        Me.udcStatus.TabIndex = 105
        Me.txtAlarm.AcceptsReturn = True
        Me.txtAlarm.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlarm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAlarm.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAlarm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAlarm.Location = New System.Drawing.Point(24, 24)
        Me.txtAlarm.MaxLength = 0
        Me.txtAlarm.Name = "txtAlarm"
        Me.txtAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAlarm.Size = New System.Drawing.Size(211, 23)
        Me.txtAlarm.TabIndex = 34
        Me.txtAlarm.TabStop = False
        Me._SSTab2_TabPage2.Controls.Add(Me.chkTrig2)
        Me._SSTab2_TabPage2.Controls.Add(Me.chkTrig1)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label29)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label28)
        Me._SSTab2_TabPage2.Controls.Add(Me.lblMaxTime)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label27)
        Me._SSTab2_TabPage2.Controls.Add(Me.Frame3)
        Me._SSTab2_TabPage2.Controls.Add(Me._udcTG_1)
        Me._SSTab2_TabPage2.Controls.Add(Me._udcTG_0)
        Me._SSTab2_TabPage2.Controls.Add(Me._cmbTDir_0)
        Me._SSTab2_TabPage2.Controls.Add(Me._cmbTDir_1)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label15)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label16)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label9)
        Me._SSTab2_TabPage2.Controls.Add(Me.cmdMeasure)
        Me._SSTab2_TabPage2.Location = New System.Drawing.Point(4, 43)
        Me._SSTab2_TabPage2.Name = "_SSTab2_TabPage2"
        Me._SSTab2_TabPage2.Size = New System.Drawing.Size(373, 354)
        Me._SSTab2_TabPage2.TabIndex = 2
        Me._SSTab2_TabPage2.Text = "Measure"
        Me.chkTrig2.AutoSize = True
        Me.chkTrig2.Location = New System.Drawing.Point(78, 63)
        Me.chkTrig2.Name = "chkTrig2"
        Me.chkTrig2.Size = New System.Drawing.Size(16, 14)
        Me.chkTrig2.TabIndex = 1346
        Me.chkTrig2.UseVisualStyleBackColor = True
        Me.chkTrig1.AutoSize = True
        Me.chkTrig1.Location = New System.Drawing.Point(78, 33)
        Me.chkTrig1.Name = "chkTrig1"
        Me.chkTrig1.Size = New System.Drawing.Size(16, 14)
        Me.chkTrig1.TabIndex = 1345
        Me.chkTrig1.UseVisualStyleBackColor = True
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(217, 148)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(41, 16)
        Me.Label29.TabIndex = 1344
        Me.Label29.Text = "msec"
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(217, 183)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(41, 16)
        Me.Label28.TabIndex = 1343
        Me.Label28.Text = "msec"
        Me.lblMaxTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMaxTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaxTime.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaxTime.Location = New System.Drawing.Point(239, 138)
        Me.lblMaxTime.Name = "lblMaxTime"
        Me.lblMaxTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaxTime.Size = New System.Drawing.Size(68, 16)
        Me.lblMaxTime.TabIndex = 1342
        Me.lblMaxTime.Text = "Time"
        Me.lblMaxTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(70, 148)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(68, 16)
        Me.Label27.TabIndex = 1341
        Me.Label27.Text = "Max Time"
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._optTrigType_1)
        Me.Frame3.Controls.Add(Me._optTrigType_0)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(92, 85)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(129, 44)
        Me.Frame3.TabIndex = 1340
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Trigger"
        Me._optTrigType_1.AutoSize = True
        Me._optTrigType_1.BackColor = System.Drawing.SystemColors.Control
        Me._optTrigType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTrigType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTrigType_1.Location = New System.Drawing.Point(66, 21)
        Me._optTrigType_1.Name = "_optTrigType_1"
        Me._optTrigType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTrigType_1.Size = New System.Drawing.Size(47, 16)
        Me._optTrigType_1.TabIndex = 199
        Me._optTrigType_1.TabStop = True
        Me._optTrigType_1.Text = "AND"
        Me._optTrigType_1.UseVisualStyleBackColor = False
        Me._optTrigType_0.AutoSize = True
        Me._optTrigType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optTrigType_0.Checked = True
        Me._optTrigType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTrigType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTrigType_0.Location = New System.Drawing.Point(16, 21)
        Me._optTrigType_0.Name = "_optTrigType_0"
        Me._optTrigType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTrigType_0.Size = New System.Drawing.Size(39, 16)
        Me._optTrigType_0.TabIndex = 198
        Me._optTrigType_0.TabStop = True
        Me._optTrigType_0.Text = "OR"
        Me._optTrigType_0.UseVisualStyleBackColor = False

        Me._udcTG_1.DecimalPlaces = 2
        Me._udcTG_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._udcTG_1.Increment = New System.Decimal(New Integer() {1, 0, 0, 131072})
        Me._udcTG_1.Location = New System.Drawing.Point(98, 61)
        Me._udcTG_1.Maximum = New System.Decimal(New Integer() {9999, 0, 0, 131072})
        Me._udcTG_1.Name = "_udcTG_1"
        Me._udcTG_1.Size = New System.Drawing.Size(57, 19)
        Me._udcTG_1.TabIndex = 1339
        Me._udcTG_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._udcTG_0.DecimalPlaces = 2
        Me._udcTG_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._udcTG_0.Increment = New System.Decimal(New Integer() {1, 0, 0, 131072})
        Me._udcTG_0.Location = New System.Drawing.Point(98, 31)
        Me._udcTG_0.Maximum = New System.Decimal(New Integer() {9999, 0, 0, 131072})
        Me._udcTG_0.Name = "_udcTG_0"
        Me._udcTG_0.Size = New System.Drawing.Size(57, 19)
        Me._udcTG_0.TabIndex = 1338
        Me._udcTG_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._cmbTDir_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTDir_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTDir_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTDir_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbTDir_0.Items.AddRange(New Object() {"Both", "Up", "Down"})
        Me._cmbTDir_0.Location = New System.Drawing.Point(171, 31)
        Me._cmbTDir_0.Name = "_cmbTDir_0"
        Me._cmbTDir_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTDir_0.Size = New System.Drawing.Size(49, 20)
        Me._cmbTDir_0.TabIndex = 1336
        Me._cmbTDir_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTDir_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTDir_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTDir_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbTDir_1.Items.AddRange(New Object() {"Both", "Up", "Down"})
        Me._cmbTDir_1.Location = New System.Drawing.Point(171, 63)
        Me._cmbTDir_1.Name = "_cmbTDir_1"
        Me._cmbTDir_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTDir_1.Size = New System.Drawing.Size(49, 20)
        Me._cmbTDir_1.TabIndex = 1337
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(90, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(72, 12)
        Me.Label15.TabIndex = 1334
        Me.Label15.Text = "Trigger value"
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(171, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(49, 12)
        Me.Label16.TabIndex = 1335
        Me.Label16.Text = "direction"
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(40, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(98, 16)
        Me.Label9.TabIndex = 1323
        Me.Label9.Text = "Sampling Time"
        Me.cmdMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeasure.Location = New System.Drawing.Point(17, 208)
        Me.cmdMeasure.Name = "cmdMeasure"
        Me.cmdMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeasure.Size = New System.Drawing.Size(144, 33)
        Me.cmdMeasure.TabIndex = 1318
        Me.cmdMeasure.Text = "Trigger measure"
        Me.cmdMeasure.UseVisualStyleBackColor = False
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.ComboBox4)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 43)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(373, 354)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Continue"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(55, 90)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(57, 12)
        Me.Label36.TabIndex = 180
        Me.Label36.Text = "データ倍率"
        Me.ComboBox4.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox4.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me.ComboBox4.Location = New System.Drawing.Point(62, 105)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox4.Size = New System.Drawing.Size(50, 20)
        Me.ComboBox4.TabIndex = 173
        Me.ComboBox4.TabStop = False
        Me.ComboBox3.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox3.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me.ComboBox3.Location = New System.Drawing.Point(62, 129)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox3.Size = New System.Drawing.Size(50, 20)
        Me.ComboBox3.TabIndex = 172
        Me.ComboBox3.TabStop = False
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox1.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me.ComboBox1.Location = New System.Drawing.Point(62, 177)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox1.Size = New System.Drawing.Size(50, 20)
        Me.ComboBox1.TabIndex = 170
        Me.ComboBox1.TabStop = False
        Me.ComboBox2.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox2.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me.ComboBox2.Location = New System.Drawing.Point(62, 153)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox2.Size = New System.Drawing.Size(50, 20)
        Me.ComboBox2.TabIndex = 171
        Me.ComboBox2.TabStop = False
        Me.TabPage3.Controls.Add(Me.SSTab5)
        Me.TabPage3.Controls.Add(Me.Frame1)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me._lblDName_0)
        Me.TabPage3.Controls.Add(Me._lblDName_1)
        Me.TabPage3.Controls.Add(Me._lblDName_2)
        Me.TabPage3.Controls.Add(Me._lblDName_3)
        Me.TabPage3.Controls.Add(Me._lblDVal2_1)
        Me.TabPage3.Controls.Add(Me._lblDVal2_2)
        Me.TabPage3.Controls.Add(Me._lblDVal2_3)
        Me.TabPage3.Controls.Add(Me._lblDVal2_0)
        Me.TabPage3.Controls.Add(Me.lblCtrlMode)
        Me.TabPage3.Location = New System.Drawing.Point(4, 43)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(373, 354)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.SSTab5.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.SSTab5.Controls.Add(Me._SSTab5_TabPage0)
        Me.SSTab5.Controls.Add(Me._SSTab5_TabPage1)
        Me.SSTab5.Controls.Add(Me._SSTab5_TabPage2)
        Me.SSTab5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SSTab5.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab5.Location = New System.Drawing.Point(18, 6)
        Me.SSTab5.Name = "SSTab5"
        Me.SSTab5.SelectedIndex = 2
        Me.SSTab5.Size = New System.Drawing.Size(271, 176)
        Me.SSTab5.TabIndex = 1305
        Me._SSTab5_TabPage0.Controls.Add(Me.Label39)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblMName_0)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblDVal1_0)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblDVal1_1)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblDVal1_3)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblDVal1_2)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblMName_1)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblMName_2)
        Me._SSTab5_TabPage0.Controls.Add(Me._lblMName_3)
        Me._SSTab5_TabPage0.Controls.Add(Me.Label40)
        Me._SSTab5_TabPage0.Controls.Add(Me.Label43)
        Me._SSTab5_TabPage0.Controls.Add(Me.Label21)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbselect_0)
        Me._SSTab5_TabPage0.Controls.Add(Me.cmdPQchng)
        Me._SSTab5_TabPage0.Controls.Add(Me.cmdPQclr)
        Me._SSTab5_TabPage0.Controls.Add(Me.cmdPQms)
        Me._SSTab5_TabPage0.Controls.Add(Me.txtAutoSave)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbselect_1)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbselect_2)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbselect_3)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbScale_0)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbScale_1)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbScale_2)
        Me._SSTab5_TabPage0.Controls.Add(Me._cmbScale_3)
        Me._SSTab5_TabPage0.Controls.Add(Me.txtTempMonTime)
        Me._SSTab5_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab5_TabPage0.Name = "_SSTab5_TabPage0"
        Me._SSTab5_TabPage0.Size = New System.Drawing.Size(263, 150)
        Me._SSTab5_TabPage0.TabIndex = 0
        Me._SSTab5_TabPage0.Text = "ＰＱ特性データ"
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(111, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(55, 11)
        Me.Label39.TabIndex = 89
        Me.Label39.Text = "モニタ内容"
        Me._lblMName_0.BackColor = System.Drawing.SystemColors.Window
        Me._lblMName_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblMName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMName_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblMName_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblMName_0.Location = New System.Drawing.Point(3, 18)
        Me._lblMName_0.Name = "_lblMName_0"
        Me._lblMName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMName_0.Size = New System.Drawing.Size(27, 17)
        Me._lblMName_0.TabIndex = 81
        Me._lblMName_0.Text = "M1"
        Me._lblMName_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblDVal1_0.BackColor = System.Drawing.SystemColors.Window
        Me._lblDVal1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDVal1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDVal1_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblDVal1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDVal1_0.Location = New System.Drawing.Point(31, 17)
        Me._lblDVal1_0.Name = "_lblDVal1_0"
        Me._lblDVal1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDVal1_0.Size = New System.Drawing.Size(54, 17)
        Me._lblDVal1_0.TabIndex = 82
        Me._lblDVal1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblDVal1_1.BackColor = System.Drawing.SystemColors.Window
        Me._lblDVal1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDVal1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDVal1_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblDVal1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDVal1_1.Location = New System.Drawing.Point(31, 35)
        Me._lblDVal1_1.Name = "_lblDVal1_1"
        Me._lblDVal1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDVal1_1.Size = New System.Drawing.Size(54, 17)
        Me._lblDVal1_1.TabIndex = 83
        Me._lblDVal1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblDVal1_3.BackColor = System.Drawing.SystemColors.Window
        Me._lblDVal1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDVal1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDVal1_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblDVal1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDVal1_3.Location = New System.Drawing.Point(31, 71)
        Me._lblDVal1_3.Name = "_lblDVal1_3"
        Me._lblDVal1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDVal1_3.Size = New System.Drawing.Size(54, 17)
        Me._lblDVal1_3.TabIndex = 84
        Me._lblDVal1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblDVal1_2.BackColor = System.Drawing.SystemColors.Window
        Me._lblDVal1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblDVal1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDVal1_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblDVal1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDVal1_2.Location = New System.Drawing.Point(31, 53)
        Me._lblDVal1_2.Name = "_lblDVal1_2"
        Me._lblDVal1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDVal1_2.Size = New System.Drawing.Size(54, 17)
        Me._lblDVal1_2.TabIndex = 85
        Me._lblDVal1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblMName_1.BackColor = System.Drawing.SystemColors.Window
        Me._lblMName_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblMName_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMName_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblMName_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblMName_1.Location = New System.Drawing.Point(3, 36)
        Me._lblMName_1.Name = "_lblMName_1"
        Me._lblMName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMName_1.Size = New System.Drawing.Size(27, 17)
        Me._lblMName_1.TabIndex = 86
        Me._lblMName_1.Text = "M2"
        Me._lblMName_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblMName_2.BackColor = System.Drawing.SystemColors.Window
        Me._lblMName_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblMName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMName_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblMName_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblMName_2.Location = New System.Drawing.Point(3, 54)
        Me._lblMName_2.Name = "_lblMName_2"
        Me._lblMName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMName_2.Size = New System.Drawing.Size(27, 17)
        Me._lblMName_2.TabIndex = 87
        Me._lblMName_2.Text = "M3"
        Me._lblMName_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblMName_3.BackColor = System.Drawing.SystemColors.Window
        Me._lblMName_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblMName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMName_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblMName_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblMName_3.Location = New System.Drawing.Point(3, 72)
        Me._lblMName_3.Name = "_lblMName_3"
        Me._lblMName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMName_3.Size = New System.Drawing.Size(27, 17)
        Me._lblMName_3.TabIndex = 88
        Me._lblMName_3.Text = "M4"
        Me._lblMName_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(199, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(49, 11)
        Me.Label40.TabIndex = 90
        Me.Label40.Text = "表示倍率"
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(24, 130)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(112, 11)
        Me.Label43.TabIndex = 96
        Me.Label43.Text = "オートセーブファイル名"
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(103, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(18, 11)
        Me.Label21.TabIndex = 1049
        Me.Label21.Text = "ms"
        Me.Label21.Visible = False
        Me._cmbselect_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cmbselect_0.ForeColor = System.Drawing.Color.Black
        Me._cmbselect_0.Location = New System.Drawing.Point(87, 16)
        Me._cmbselect_0.Name = "_cmbselect_0"
        Me._cmbselect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_0.Size = New System.Drawing.Size(125, 19)
        Me._cmbselect_0.TabIndex = 76
        Me._cmbselect_0.TabStop = False
        Me.cmdPQchng.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPQchng.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPQchng.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPQchng.Location = New System.Drawing.Point(199, 91)
        Me.cmdPQchng.Name = "cmdPQchng"
        Me.cmdPQchng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPQchng.Size = New System.Drawing.Size(65, 33)
        Me.cmdPQchng.TabIndex = 78
        Me.cmdPQchng.Text = "画面切換"
        Me.cmdPQchng.UseVisualStyleBackColor = False
        Me.cmdPQclr.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPQclr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPQclr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPQclr.Location = New System.Drawing.Point(127, 91)
        Me.cmdPQclr.Name = "cmdPQclr"
        Me.cmdPQclr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPQclr.Size = New System.Drawing.Size(65, 33)
        Me.cmdPQclr.TabIndex = 79
        Me.cmdPQclr.Text = "消去"
        Me.cmdPQclr.UseVisualStyleBackColor = False
        Me.cmdPQms.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPQms.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPQms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPQms.Location = New System.Drawing.Point(7, 91)
        Me.cmdPQms.Name = "cmdPQms"
        Me.cmdPQms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPQms.Size = New System.Drawing.Size(65, 33)
        Me.cmdPQms.TabIndex = 80
        Me.cmdPQms.Text = "記録"
        Me.cmdPQms.UseVisualStyleBackColor = False
        Me.txtAutoSave.AcceptsReturn = True
        Me.txtAutoSave.BackColor = System.Drawing.SystemColors.Window
        Me.txtAutoSave.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAutoSave.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAutoSave.Location = New System.Drawing.Point(151, 126)
        Me.txtAutoSave.MaxLength = 0
        Me.txtAutoSave.Name = "txtAutoSave"
        Me.txtAutoSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAutoSave.Size = New System.Drawing.Size(97, 18)
        Me.txtAutoSave.TabIndex = 97
        Me.txtAutoSave.Text = "data"
        Me._cmbselect_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbselect_1.Location = New System.Drawing.Point(87, 34)
        Me._cmbselect_1.Name = "_cmbselect_1"
        Me._cmbselect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_1.Size = New System.Drawing.Size(125, 19)
        Me._cmbselect_1.TabIndex = 75
        Me._cmbselect_1.TabStop = False
        Me._cmbselect_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbselect_2.Location = New System.Drawing.Point(87, 52)
        Me._cmbselect_2.Name = "_cmbselect_2"
        Me._cmbselect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_2.Size = New System.Drawing.Size(125, 19)
        Me._cmbselect_2.TabIndex = 74
        Me._cmbselect_2.TabStop = False
        Me._cmbselect_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbselect_3.Location = New System.Drawing.Point(87, 70)
        Me._cmbselect_3.Name = "_cmbselect_3"
        Me._cmbselect_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_3.Size = New System.Drawing.Size(125, 19)
        Me._cmbselect_3.TabIndex = 73
        Me._cmbselect_3.TabStop = False
        Me._cmbScale_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbScale_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbScale_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbScale_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbScale_0.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me._cmbScale_0.Location = New System.Drawing.Point(215, 16)
        Me._cmbScale_0.Name = "_cmbScale_0"
        Me._cmbScale_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbScale_0.Size = New System.Drawing.Size(46, 19)
        Me._cmbScale_0.TabIndex = 77
        Me._cmbScale_0.TabStop = False
        Me._cmbScale_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbScale_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbScale_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbScale_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbScale_1.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me._cmbScale_1.Location = New System.Drawing.Point(215, 34)
        Me._cmbScale_1.Name = "_cmbScale_1"
        Me._cmbScale_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbScale_1.Size = New System.Drawing.Size(46, 19)
        Me._cmbScale_1.TabIndex = 72
        Me._cmbScale_1.TabStop = False
        Me._cmbScale_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbScale_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbScale_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbScale_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbScale_2.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me._cmbScale_2.Location = New System.Drawing.Point(215, 52)
        Me._cmbScale_2.Name = "_cmbScale_2"
        Me._cmbScale_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbScale_2.Size = New System.Drawing.Size(46, 19)
        Me._cmbScale_2.TabIndex = 71
        Me._cmbScale_2.TabStop = False
        Me._cmbScale_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbScale_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbScale_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbScale_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbScale_3.Items.AddRange(New Object() {"x400", "x200", "x100", "x50", "x40", "x20", "x10", "x5", "x4", "x2", "x1", "/2", "/2.5", "/5", "/10", "/20", "/25", "/50", "/100", "/200"})
        Me._cmbScale_3.Location = New System.Drawing.Point(215, 70)
        Me._cmbScale_3.Name = "_cmbScale_3"
        Me._cmbScale_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbScale_3.Size = New System.Drawing.Size(46, 19)
        Me._cmbScale_3.TabIndex = 70
        Me._cmbScale_3.TabStop = False
        Me.txtTempMonTime.AcceptsReturn = True
        Me.txtTempMonTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempMonTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTempMonTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempMonTime.Location = New System.Drawing.Point(79, 91)
        Me.txtTempMonTime.MaxLength = 0
        Me.txtTempMonTime.Name = "txtTempMonTime"
        Me.txtTempMonTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTempMonTime.Size = New System.Drawing.Size(41, 18)
        Me.txtTempMonTime.TabIndex = 1048
        Me.txtTempMonTime.Text = "1000"
        Me.txtTempMonTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTempMonTime.Visible = False
        Me._SSTab5_TabPage1.Controls.Add(Me.cmdDispMax)
        Me._SSTab5_TabPage1.Controls.Add(Me._pgbCycleT_0)
        Me._SSTab5_TabPage1.Controls.Add(Me.cmdReMax)
        Me._SSTab5_TabPage1.Controls.Add(Me._pgbCycleT_1)
        Me._SSTab5_TabPage1.Controls.Add(Me._pgbCycleT_2)
        Me._SSTab5_TabPage1.Controls.Add(Me._pgbCycleT_3)
        Me._SSTab5_TabPage1.Controls.Add(Me._pgbCycleT_4)
        Me._SSTab5_TabPage1.Controls.Add(Me._Label45_1)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblTCycleName_0)
        Me._SSTab5_TabPage1.Controls.Add(Me._Label11_5)
        Me._SSTab5_TabPage1.Controls.Add(Me._Label11_4)
        Me._SSTab5_TabPage1.Controls.Add(Me._Label11_3)
        Me._SSTab5_TabPage1.Controls.Add(Me._Label11_2)
        Me._SSTab5_TabPage1.Controls.Add(Me._Label11_1)
        Me._SSTab5_TabPage1.Controls.Add(Me._Label11_0)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblTCycleName_1)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_9)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_8)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_7)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_6)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_5)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_4)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_3)
        Me._SSTab5_TabPage1.Controls.Add(Me._lblCycleTime_2)
    End Sub
#End Region
End Class
