#Region " Windows フォーム デザイナで生成されたコード "            
Partial Friend Class frmMeaContinuous
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart23()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me._lblVal_0.TabIndex = 44
        Me._lblVal_0.Text = "4000"
        Me._lblVal_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDataCenter.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataCenter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDataCenter.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDataCenter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataCenter.Location = New System.Drawing.Point(1, 240)
        Me.lblDataCenter.Name = "lblDataCenter"
        Me.lblDataCenter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDataCenter.Size = New System.Drawing.Size(49, 17)
        Me.lblDataCenter.TabIndex = 43
        Me.lblDataCenter.Text = "2000"
        Me.lblDataCenter.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(400, 472)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(49, 17)
        Me._Label1_4.TabIndex = 42
        Me._Label1_4.Text = "unit(ms)"
        Me.tmrCom.Interval = 50
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me._udcSel_1)
        Me.Frame6.Controls.Add(Me._udcSel_0)
        Me.Frame6.Controls.Add(Me.txtSelVal)
        Me.Frame6.Controls.Add(Me.lblSelParaMean)
        Me.Frame6.Controls.Add(Me.lblSelNo)
        Me.Frame6.Controls.Add(Me.lblSelName)
        Me.Frame6.Controls.Add(Me.lblSelection)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(1471, 465)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(273, 81)
        Me.Frame6.TabIndex = 49
        Me.Frame6.TabStop = False
        Me._udcSel_1.Font = New System.Drawing.Font("MS UI Gothic", 20.0!)
        Me._udcSel_1.Location = New System.Drawing.Point(242, 26)
        Me._udcSel_1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._udcSel_1.Name = "_udcSel_1"
        Me._udcSel_1.Size = New System.Drawing.Size(20, 34)
        Me._udcSel_1.TabIndex = 209
        Me._udcSel_0.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me._udcSel_0.Location = New System.Drawing.Point(226, 30)
        Me._udcSel_0.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._udcSel_0.Name = "_udcSel_0"
        Me._udcSel_0.Size = New System.Drawing.Size(18, 27)
        Me._udcSel_0.TabIndex = 208
        Me.txtSelVal.AcceptsReturn = True
        Me.txtSelVal.BackColor = System.Drawing.SystemColors.Window
        Me.txtSelVal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSelVal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSelVal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSelVal.Location = New System.Drawing.Point(176, 32)
        Me.txtSelVal.MaxLength = 0
        Me.txtSelVal.Name = "txtSelVal"
        Me.txtSelVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSelVal.Size = New System.Drawing.Size(49, 23)
        Me.txtSelVal.TabIndex = 50
        Me.txtSelVal.TabStop = False
        Me.txtSelVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSelParaMean.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelParaMean.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelParaMean.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelParaMean.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelParaMean.Location = New System.Drawing.Point(8, 60)
        Me.lblSelParaMean.Name = "lblSelParaMean"
        Me.lblSelParaMean.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelParaMean.Size = New System.Drawing.Size(233, 17)
        Me.lblSelParaMean.TabIndex = 207
        Me.lblSelParaMean.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSelNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSelNo.Location = New System.Drawing.Point(48, 40)
        Me.lblSelNo.Name = "lblSelNo"
        Me.lblSelNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelNo.Size = New System.Drawing.Size(49, 25)
        Me.lblSelNo.TabIndex = 55
        Me.lblSelName.AutoSize = True
        Me.lblSelName.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSelName.Location = New System.Drawing.Point(120, 40)
        Me.lblSelName.Name = "lblSelName"
        Me.lblSelName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelName.Size = New System.Drawing.Size(0, 16)
        Me.lblSelName.TabIndex = 53
        Me.lblSelection.AutoSize = True
        Me.lblSelection.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelection.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelection.Location = New System.Drawing.Point(8, 16)
        Me.lblSelection.Name = "lblSelection"
        Me.lblSelection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelection.Size = New System.Drawing.Size(125, 16)
        Me.lblSelection.TabIndex = 54
        Me.lblSelection.Text = "Edit Parameter"
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(-1, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(1123, 612)
        Me.Label4.TabIndex = 4
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.tmrChartCDisp.Interval = 500
        Me.grpBoxZoom.BackColor = System.Drawing.SystemColors.Control
        Me.grpBoxZoom.Controls.Add(Me.chkZoomRangeSel)
        Me.grpBoxZoom.Controls.Add(Me.grpZoomV2)
        Me.grpBoxZoom.Controls.Add(Me.grpZoomV)
        Me.grpBoxZoom.Controls.Add(Me.grpZoomH)
        Me.grpBoxZoom.Location = New System.Drawing.Point(831, 437)
        Me.grpBoxZoom.Name = "grpBoxZoom"
        Me.grpBoxZoom.Size = New System.Drawing.Size(198, 109)
        Me.grpBoxZoom.TabIndex = 1366
        Me.grpBoxZoom.TabStop = False
        Me.grpBoxZoom.Text = "Zoom in / Zoom out"
        Me.chkZoomRangeSel.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkZoomRangeSel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkZoomRangeSel.Location = New System.Drawing.Point(112, 71)
        Me.chkZoomRangeSel.Name = "chkZoomRangeSel"
        Me.chkZoomRangeSel.Size = New System.Drawing.Size(68, 31)
        Me.chkZoomRangeSel.TabIndex = 1385
        Me.chkZoomRangeSel.Text = "Range select"
        Me.chkZoomRangeSel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkZoomRangeSel.UseVisualStyleBackColor = True
        Me.grpZoomV2.Controls.Add(Me.btnZoomOutV2)
        Me.grpZoomV2.Controls.Add(Me.btnZoomInV2)
        Me.grpZoomV2.Location = New System.Drawing.Point(104, 12)
        Me.grpZoomV2.Name = "grpZoomV2"
        Me.grpZoomV2.Size = New System.Drawing.Size(85, 45)
        Me.grpZoomV2.TabIndex = 14
        Me.grpZoomV2.TabStop = False
        Me.grpZoomV2.Text = "Vertical2"
        Me.btnZoomOutV2.Location = New System.Drawing.Point(41, 16)
        Me.btnZoomOutV2.Name = "btnZoomOutV2"
        Me.btnZoomOutV2.Size = New System.Drawing.Size(35, 23)
        Me.btnZoomOutV2.TabIndex = 9
        Me.btnZoomOutV2.Text = "-"
        Me.btnZoomOutV2.UseVisualStyleBackColor = True
        Me.btnZoomInV2.Location = New System.Drawing.Point(8, 16)
        Me.btnZoomInV2.Name = "btnZoomInV2"
        Me.btnZoomInV2.Size = New System.Drawing.Size(35, 23)
        Me.btnZoomInV2.TabIndex = 8
        Me.btnZoomInV2.Text = "+"
        Me.btnZoomInV2.UseVisualStyleBackColor = True
        Me.grpZoomV.Controls.Add(Me.btnZoomOutV)
        Me.grpZoomV.Controls.Add(Me.btnZoomInV)
        Me.grpZoomV.Location = New System.Drawing.Point(6, 12)
        Me.grpZoomV.Name = "grpZoomV"
        Me.grpZoomV.Size = New System.Drawing.Size(83, 45)
        Me.grpZoomV.TabIndex = 13
        Me.grpZoomV.TabStop = False
        Me.grpZoomV.Text = "Vertical"
        Me.btnZoomOutV.Location = New System.Drawing.Point(41, 16)
        Me.btnZoomOutV.Name = "btnZoomOutV"
        Me.btnZoomOutV.Size = New System.Drawing.Size(35, 23)
        Me.btnZoomOutV.TabIndex = 9
        Me.btnZoomOutV.Text = "-"
        Me.btnZoomOutV.UseVisualStyleBackColor = True
        Me.btnZoomInV.Location = New System.Drawing.Point(8, 16)
        Me.btnZoomInV.Name = "btnZoomInV"
        Me.btnZoomInV.Size = New System.Drawing.Size(35, 23)
        Me.btnZoomInV.TabIndex = 8
        Me.btnZoomInV.Text = "+"
        Me.btnZoomInV.UseVisualStyleBackColor = True
        Me.grpZoomH.Controls.Add(Me.btnZoomOutH)
        Me.grpZoomH.Controls.Add(Me.btnZoomInH)
        Me.grpZoomH.Location = New System.Drawing.Point(7, 60)
        Me.grpZoomH.Name = "grpZoomH"
        Me.grpZoomH.Size = New System.Drawing.Size(82, 45)
        Me.grpZoomH.TabIndex = 11
        Me.grpZoomH.TabStop = False
        Me.grpZoomH.Text = "Horizon"
        Me.btnZoomOutH.Location = New System.Drawing.Point(41, 16)
        Me.btnZoomOutH.Name = "btnZoomOutH"
        Me.btnZoomOutH.Size = New System.Drawing.Size(35, 23)
        Me.btnZoomOutH.TabIndex = 11
        Me.btnZoomOutH.Text = "-"
        Me.btnZoomOutH.UseVisualStyleBackColor = True
        Me.btnZoomInH.Location = New System.Drawing.Point(8, 16)
        Me.btnZoomInH.Name = "btnZoomInH"
        Me.btnZoomInH.Size = New System.Drawing.Size(35, 23)
        Me.btnZoomInH.TabIndex = 10
        Me.btnZoomInH.Text = "+"
        Me.btnZoomInH.UseVisualStyleBackColor = True
        Me.grpBoxMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.grpBoxMeasure.Controls.Add(Me.lblSampling)
        Me.grpBoxMeasure.Controls.Add(Me.Label50)
        Me.grpBoxMeasure.Controls.Add(Me.udcVal)
        Me.grpBoxMeasure.Location = New System.Drawing.Point(524, 437)
        Me.grpBoxMeasure.Name = "grpBoxMeasure"
        Me.grpBoxMeasure.Size = New System.Drawing.Size(301, 49)
        Me.grpBoxMeasure.TabIndex = 1369
        Me.grpBoxMeasure.TabStop = False
        Me.grpBoxMeasure.Text = "Setting"
        Me.lblSampling.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSampling.BackColor = System.Drawing.SystemColors.Control
        Me.lblSampling.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSampling.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSampling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSampling.Location = New System.Drawing.Point(2, 17)
        Me.lblSampling.Name = "lblSampling"
        Me.lblSampling.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSampling.Size = New System.Drawing.Size(112, 17)
        Me.lblSampling.TabIndex = 1311
        Me.lblSampling.Text = "Sampling Time"
        Me.lblSampling.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(189, 19)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(80, 12)
        Me.Label50.TabIndex = 1345
        Me.Label50.Text = "msec (10-100)"
        Me.grpBoxSave.BackColor = System.Drawing.SystemColors.Control
        Me.grpBoxSave.Controls.Add(Me._optSaveFileType_0)
        Me.grpBoxSave.Controls.Add(Me._optSaveFileType_1)
        Me.grpBoxSave.Controls.Add(Me.cmdSetFolder)
        Me.grpBoxSave.Controls.Add(Me.txtSaveFolder)
        Me.grpBoxSave.Controls.Add(Me.cmdDataSave)
        Me.grpBoxSave.Controls.Add(Me.txtAutoName)
        Me.grpBoxSave.Controls.Add(Me.lblFolder)
        Me.grpBoxSave.Controls.Add(Me.lblFile)
        Me.grpBoxSave.Location = New System.Drawing.Point(524, 491)
        Me.grpBoxSave.Name = "grpBoxSave"
        Me.grpBoxSave.Size = New System.Drawing.Size(301, 100)
        Me.grpBoxSave.TabIndex = 1368
        Me.grpBoxSave.TabStop = False
        Me.grpBoxSave.Text = "Save file "
        Me._optSaveFileType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSaveFileType_0.Checked = True
        Me._optSaveFileType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSaveFileType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSaveFileType_0.Location = New System.Drawing.Point(118, 67)
        Me._optSaveFileType_0.Name = "_optSaveFileType_0"
        Me._optSaveFileType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSaveFileType_0.Size = New System.Drawing.Size(65, 25)
        Me._optSaveFileType_0.TabIndex = 1356
        Me._optSaveFileType_0.TabStop = True
        Me._optSaveFileType_0.Text = "Excel"
        Me._optSaveFileType_0.UseVisualStyleBackColor = False
        Me._optSaveFileType_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSaveFileType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSaveFileType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSaveFileType_1.Location = New System.Drawing.Point(62, 67)
        Me._optSaveFileType_1.Name = "_optSaveFileType_1"
        Me._optSaveFileType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSaveFileType_1.Size = New System.Drawing.Size(50, 25)
        Me._optSaveFileType_1.TabIndex = 1357
        Me._optSaveFileType_1.TabStop = True
        Me._optSaveFileType_1.Text = "csv"
        Me._optSaveFileType_1.UseVisualStyleBackColor = False
        Me.grpBoxData.BackColor = System.Drawing.SystemColors.Control
        Me.grpBoxData.Controls.Add(Me._chk2Axis_3)
        Me.grpBoxData.Controls.Add(Me._chk2Axis_2)
        Me.grpBoxData.Controls.Add(Me._chk2Axis_1)
        Me.grpBoxData.Controls.Add(Me._chk2Axis_0)
        Me.grpBoxData.Controls.Add(Me.lbl2Axis)
        Me.grpBoxData.Controls.Add(Me._btnColor_3)
        Me.grpBoxData.Controls.Add(Me._btnColor_2)
        Me.grpBoxData.Controls.Add(Me._btnColor_1)
        Me.grpBoxData.Controls.Add(Me._btnColor_0)
        Me.grpBoxData.Controls.Add(Me._lblValue_7)
        Me.grpBoxData.Controls.Add(Me._lblValue_6)
        Me.grpBoxData.Controls.Add(Me._lblValue_5)
        Me.grpBoxData.Controls.Add(Me._lblValue_4)
        Me.grpBoxData.Controls.Add(Me.lblValue2)
        Me.grpBoxData.Controls.Add(Me.lblUnit)
        Me.grpBoxData.Controls.Add(Me._lblDataUnit_7)
        Me.grpBoxData.Controls.Add(Me._lblDataUnit_6)
        Me.grpBoxData.Controls.Add(Me._lblDataUnit_5)
        Me.grpBoxData.Controls.Add(Me._lblDataUnit_4)
        Me.grpBoxData.Controls.Add(Me._cmbselect_4)
        Me.grpBoxData.Controls.Add(Me._cmbselect_5)
        Me.grpBoxData.Controls.Add(Me._cmbselect_6)
        Me.grpBoxData.Controls.Add(Me._cmbselect_7)
        Me.grpBoxData.Controls.Add(Me.lblData)
        Me.grpBoxData.Controls.Add(Me._cmbScale_6)
        Me.grpBoxData.Controls.Add(Me._cmbScale_7)
        Me.grpBoxData.Controls.Add(Me._cmbScale_5)
        Me.grpBoxData.Controls.Add(Me._cmbScale_4)
        Me.grpBoxData.Controls.Add(Me._chkData_3)
        Me.grpBoxData.Controls.Add(Me._chkData_0)
        Me.grpBoxData.Controls.Add(Me._chkData_2)
        Me.grpBoxData.Controls.Add(Me._chkData_1)
        Me.grpBoxData.Controls.Add(Me.lblPower)
        Me.grpBoxData.Controls.Add(Me.lblColor)
        Me.grpBoxData.Location = New System.Drawing.Point(12, 435)
        Me.grpBoxData.Name = "grpBoxData"
        Me.grpBoxData.Size = New System.Drawing.Size(506, 133)
        Me.grpBoxData.TabIndex = 1367
        Me.grpBoxData.TabStop = False
        Me.grpBoxData.Text = "Data select"
        Me._chk2Axis_3.AutoSize = True
        Me._chk2Axis_3.Location = New System.Drawing.Point(78, 106)
        Me._chk2Axis_3.Name = "_chk2Axis_3"
        Me._chk2Axis_3.Size = New System.Drawing.Size(12, 14)
        Me._chk2Axis_3.TabIndex = 1381
        Me._chk2Axis_3.UseVisualStyleBackColor = True
        Me._chk2Axis_2.AutoSize = True
        Me._chk2Axis_2.Location = New System.Drawing.Point(78, 82)
        Me._chk2Axis_2.Name = "_chk2Axis_2"
        Me._chk2Axis_2.Size = New System.Drawing.Size(12, 14)
        Me._chk2Axis_2.TabIndex = 1380
        Me._chk2Axis_2.UseVisualStyleBackColor = True
        Me._chk2Axis_1.AutoSize = True
        Me._chk2Axis_1.Location = New System.Drawing.Point(78, 58)
        Me._chk2Axis_1.Name = "_chk2Axis_1"
        Me._chk2Axis_1.Size = New System.Drawing.Size(12, 14)
        Me._chk2Axis_1.TabIndex = 1379
        Me._chk2Axis_1.UseVisualStyleBackColor = True
        Me._chk2Axis_0.AutoSize = True
        Me._chk2Axis_0.Location = New System.Drawing.Point(78, 35)
        Me._chk2Axis_0.Name = "_chk2Axis_0"
        Me._chk2Axis_0.Size = New System.Drawing.Size(12, 14)
        Me._chk2Axis_0.TabIndex = 1378
        Me._chk2Axis_0.UseVisualStyleBackColor = True
        Me.lbl2Axis.BackColor = System.Drawing.SystemColors.Control
        Me.lbl2Axis.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl2Axis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl2Axis.Location = New System.Drawing.Point(64, 12)
        Me.lbl2Axis.Name = "lbl2Axis"
        Me.lbl2Axis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl2Axis.Size = New System.Drawing.Size(38, 12)
        Me.lbl2Axis.TabIndex = 1377
        Me.lbl2Axis.Text = "2 Axis"
        Me.lbl2Axis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._btnColor_3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._btnColor_3.ForeColor = System.Drawing.Color.Black
        Me._btnColor_3.Location = New System.Drawing.Point(110, 105)
        Me._btnColor_3.Name = "_btnColor_3"
        Me._btnColor_3.Size = New System.Drawing.Size(30, 18)
        Me._btnColor_3.TabIndex = 1375
        Me._btnColor_3.UseVisualStyleBackColor = False
        Me._btnColor_2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._btnColor_2.ForeColor = System.Drawing.Color.Black
        Me._btnColor_2.Location = New System.Drawing.Point(110, 81)
        Me._btnColor_2.Name = "_btnColor_2"
        Me._btnColor_2.Size = New System.Drawing.Size(30, 18)
        Me._btnColor_2.TabIndex = 1374
        Me._btnColor_2.UseVisualStyleBackColor = False
        Me._btnColor_1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._btnColor_1.ForeColor = System.Drawing.Color.Black
        Me._btnColor_1.Location = New System.Drawing.Point(110, 57)
        Me._btnColor_1.Name = "_btnColor_1"
        Me._btnColor_1.Size = New System.Drawing.Size(30, 18)
        Me._btnColor_1.TabIndex = 1373
        Me._btnColor_1.UseVisualStyleBackColor = False
        Me._btnColor_0.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._btnColor_0.ForeColor = System.Drawing.Color.Black
        Me._btnColor_0.Location = New System.Drawing.Point(110, 33)
        Me._btnColor_0.Name = "_btnColor_0"
        Me._btnColor_0.Size = New System.Drawing.Size(30, 18)
        Me._btnColor_0.TabIndex = 1372
        Me._btnColor_0.UseVisualStyleBackColor = False
        Me._lblValue_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_7.Location = New System.Drawing.Point(348, 106)
        Me._lblValue_7.Name = "_lblValue_7"
        Me._lblValue_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_7.Size = New System.Drawing.Size(40, 12)
        Me._lblValue_7.TabIndex = 1371
        Me._lblValue_7.Text = "-"
        Me._lblValue_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblValue_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_6.Location = New System.Drawing.Point(348, 82)
        Me._lblValue_6.Name = "_lblValue_6"
        Me._lblValue_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_6.Size = New System.Drawing.Size(40, 12)
        Me._lblValue_6.TabIndex = 1370
        Me._lblValue_6.Text = "-"
        Me._lblValue_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblValue_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_5.Location = New System.Drawing.Point(348, 58)
        Me._lblValue_5.Name = "_lblValue_5"
        Me._lblValue_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_5.Size = New System.Drawing.Size(40, 12)
        Me._lblValue_5.TabIndex = 1369
        Me._lblValue_5.Text = "-"
        Me._lblValue_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblValue_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._lblValue_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_4.Location = New System.Drawing.Point(348, 34)
        Me._lblValue_4.Name = "_lblValue_4"
        Me._lblValue_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_4.Size = New System.Drawing.Size(40, 12)
        Me._lblValue_4.TabIndex = 1368
        Me._lblValue_4.Text = "-"
        Me._lblValue_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValue2.BackColor = System.Drawing.SystemColors.Control
        Me.lblValue2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblValue2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValue2.Location = New System.Drawing.Point(348, 12)
        Me.lblValue2.Name = "lblValue2"
        Me.lblValue2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblValue2.Size = New System.Drawing.Size(34, 12)
        Me.lblValue2.TabIndex = 1367
        Me.lblValue2.Text = "Value"
        Me.lblValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUnit.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.Location = New System.Drawing.Point(398, 13)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnit.Size = New System.Drawing.Size(39, 16)
        Me.lblUnit.TabIndex = 1366
        Me.lblUnit.Text = "Unit"
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._lblDataUnit_7.Location = New System.Drawing.Point(394, 109)
        Me._lblDataUnit_7.Name = "_lblDataUnit_7"
        Me._lblDataUnit_7.Size = New System.Drawing.Size(45, 12)
        Me._lblDataUnit_7.TabIndex = 1365
        Me._lblDataUnit_7.Text = "[-]"
        Me._lblDataUnit_6.Location = New System.Drawing.Point(394, 85)
        Me._lblDataUnit_6.Name = "_lblDataUnit_6"
        Me._lblDataUnit_6.Size = New System.Drawing.Size(45, 12)
        Me._lblDataUnit_6.TabIndex = 1364
        Me._lblDataUnit_6.Text = "[-]"
        Me._lblDataUnit_5.Location = New System.Drawing.Point(394, 61)
        Me._lblDataUnit_5.Name = "_lblDataUnit_5"
        Me._lblDataUnit_5.Size = New System.Drawing.Size(45, 12)
        Me._lblDataUnit_5.TabIndex = 1363
        Me._lblDataUnit_5.Text = "[-]"
        Me._lblDataUnit_4.Location = New System.Drawing.Point(394, 37)
        Me._lblDataUnit_4.Name = "_lblDataUnit_4"
        Me._lblDataUnit_4.Size = New System.Drawing.Size(45, 12)
        Me._lblDataUnit_4.TabIndex = 1362
        Me._lblDataUnit_4.Text = "[-]"
        Me._cmbselect_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbselect_4.Location = New System.Drawing.Point(146, 32)
        Me._cmbselect_4.Name = "_cmbselect_4"
        Me._cmbselect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_4.Size = New System.Drawing.Size(187, 20)
        Me._cmbselect_4.TabIndex = 1361
        Me._cmbselect_4.TabStop = False
        Me._cmbselect_5.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbselect_5.Location = New System.Drawing.Point(146, 56)
        Me._cmbselect_5.Name = "_cmbselect_5"
        Me._cmbselect_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_5.Size = New System.Drawing.Size(187, 20)
        Me._cmbselect_5.TabIndex = 1360
        Me._cmbselect_5.TabStop = False
        Me._cmbselect_6.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbselect_6.Location = New System.Drawing.Point(146, 80)
        Me._cmbselect_6.Name = "_cmbselect_6"
        Me._cmbselect_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_6.Size = New System.Drawing.Size(187, 20)
        Me._cmbselect_6.TabIndex = 1359
        Me._cmbselect_6.TabStop = False
        Me._cmbselect_7.BackColor = System.Drawing.SystemColors.Window
        Me._cmbselect_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbselect_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbselect_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbselect_7.Location = New System.Drawing.Point(146, 104)
        Me._cmbselect_7.Name = "_cmbselect_7"
        Me._cmbselect_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbselect_7.Size = New System.Drawing.Size(187, 20)
        Me._cmbselect_7.TabIndex = 1358
        Me._cmbselect_7.TabStop = False
        Me.lblData.BackColor = System.Drawing.SystemColors.Control
        Me.lblData.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblData.Location = New System.Drawing.Point(197, 12)
        Me.lblData.Name = "lblData"
        Me.lblData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblData.Size = New System.Drawing.Size(56, 13)
        Me.lblData.TabIndex = 179
        Me.lblData.Text = "Data"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblColor.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.Location = New System.Drawing.Point(110, 12)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor.Size = New System.Drawing.Size(32, 12)
        Me.lblColor.TabIndex = 1376
        Me.lblColor.Text = "Color"
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.mnuSep2.Name = "mnuSep2"
        Me.mnuSep2.Size = New System.Drawing.Size(149, 6)
        Me.mnuSep3.Name = "mnuSep3"
        Me.mnuSep3.Size = New System.Drawing.Size(149, 6)
        Me.lblTimeUnit.AutoSize = True
        Me.lblTimeUnit.Location = New System.Drawing.Point(1047, 410)
        Me.lblTimeUnit.Name = "lblTimeUnit"
        Me.lblTimeUnit.Size = New System.Drawing.Size(28, 12)
        Me.lblTimeUnit.TabIndex = 1372
        Me.lblTimeUnit.Text = "[ms]"
        Me.lblTimeUnit.Visible = False
        Me.cmdMeasureContinue.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeasureContinue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeasureContinue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeasureContinue.Location = New System.Drawing.Point(834, 551)
        Me.cmdMeasureContinue.Name = "cmdMeasureContinue"
        Me.cmdMeasureContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeasureContinue.Size = New System.Drawing.Size(91, 36)
        Me.cmdMeasureContinue.TabIndex = 1375
        Me.cmdMeasureContinue.Text = "Measure start"
        Me.cmdMeasureContinue.UseVisualStyleBackColor = False
        ChartArea6.AxisX.LabelStyle.Format = "#,##0"
        ChartArea6.Name = "ChartArea1"
        Me.ChartC.ChartAreas.Add(ChartArea6)
        Legend6.Enabled = False
        Legend6.Name = "Legend1"
        Me.ChartC.Legends.Add(Legend6)
        Me.ChartC.Location = New System.Drawing.Point(12, 12)
        Me.ChartC.Name = "ChartC"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.IsVisibleInLegend = False
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.IsVisibleInLegend = False
        Series2.Legend = "Legend1"
        Series2.Name = "Series2"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.IsVisibleInLegend = False
        Series3.Legend = "Legend1"
        Series3.Name = "Series3"
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.IsVisibleInLegend = False
        Series4.Legend = "Legend1"
        Series4.Name = "Series4"
        Me.ChartC.Series.Add(Series1)
        Me.ChartC.Series.Add(Series2)
        Me.ChartC.Series.Add(Series3)
        Me.ChartC.Series.Add(Series4)
        Me.ChartC.Size = New System.Drawing.Size(1098, 419)
        Me.ChartC.TabIndex = 1376
        Me.ChartC.Text = "Chart1"
        Me.stbMain.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.stbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._stbMain_1, Me._stbMain_2, Me._stbMain_3, Me._stbMain_4})
        Me.stbMain.Location = New System.Drawing.Point(0, 615)
        Me.stbMain.Name = "stbMain"
        Me.stbMain.Size = New System.Drawing.Size(1122, 22)
        Me.stbMain.SizingGrip = False
        Me.stbMain.TabIndex = 1377
        Me._stbMain_1.AutoSize = False
        Me._stbMain_1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._stbMain_1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbMain_1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbMain_1.Margin = New System.Windows.Forms.Padding(0)
        Me._stbMain_1.Name = "_stbMain_1"
        Me._stbMain_1.Size = New System.Drawing.Size(70, 22)
        Me._stbMain_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._stbMain_2.AutoSize = False
        Me._stbMain_2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._stbMain_2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbMain_2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbMain_2.Margin = New System.Windows.Forms.Padding(0)
        Me._stbMain_2.Name = "_stbMain_2"
        Me._stbMain_2.Size = New System.Drawing.Size(400, 22)
        Me._stbMain_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._stbMain_3.AutoSize = False
        Me._stbMain_3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._stbMain_3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbMain_3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbMain_3.Margin = New System.Windows.Forms.Padding(0)
        Me._stbMain_3.Name = "_stbMain_3"
        Me._stbMain_3.Size = New System.Drawing.Size(70, 22)
        Me._stbMain_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._stbMain_4.AutoSize = False
        Me._stbMain_4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._stbMain_4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbMain_4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbMain_4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._stbMain_4.Margin = New System.Windows.Forms.Padding(0)
        Me._stbMain_4.Name = "_stbMain_4"
        Me._stbMain_4.Size = New System.Drawing.Size(300, 22)
        Me._stbMain_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmbContType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbContType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbContType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbContType.Location = New System.Drawing.Point(1664, 33)
        Me.cmbContType.Name = "cmbContType"
        Me.cmbContType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbContType.Size = New System.Drawing.Size(169, 20)
        Me.cmbContType.TabIndex = 1378
        Me.cmbContType.TabStop = False
        Me.cmbContType.Visible = False
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(1688, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(93, 17)
        Me.Label1.TabIndex = 1379
        Me.Label1.Text = "Controller Type"
        Me.Label1.Visible = False
        Me.btnScreenCopy.Location = New System.Drawing.Point(6, 17)
        Me.btnScreenCopy.Name = "btnScreenCopy"
        Me.btnScreenCopy.Size = New System.Drawing.Size(66, 24)
        Me.btnScreenCopy.TabIndex = 1382
        Me.btnScreenCopy.Text = "Copy"
        Me.btnScreenCopy.UseVisualStyleBackColor = True
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(1130, 548)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(79, 35)
        Me.PictureBox1.TabIndex = 1383
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        Me.grpCopy.BackColor = System.Drawing.SystemColors.Control
        Me.grpCopy.Controls.Add(Me.btnScreenCopy)
        Me.grpCopy.Location = New System.Drawing.Point(1037, 437)
        Me.grpCopy.Name = "grpCopy"
        Me.grpCopy.Size = New System.Drawing.Size(80, 50)
        Me.grpCopy.TabIndex = 1384
        Me.grpCopy.TabStop = False
        Me.grpCopy.Text = "Copy"
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Location = New System.Drawing.Point(1026, 552)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(93, 34)
        Me.cmdEnd.TabIndex = 1385
        Me.cmdEnd.Text = "End"
        Me.cmdEnd.UseVisualStyleBackColor = False
        Me.grpErrDisp.BackColor = System.Drawing.SystemColors.Control
        Me.grpErrDisp.Controls.Add(Me._optErrDisp_Num)
        Me.grpErrDisp.Controls.Add(Me._optErrDisp_Cont)
        Me.grpErrDisp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpErrDisp.Location = New System.Drawing.Point(1035, 495)
        Me.grpErrDisp.Name = "grpErrDisp"
        Me.grpErrDisp.Size = New System.Drawing.Size(82, 50)
        Me.grpErrDisp.TabIndex = 1386
        Me.grpErrDisp.TabStop = False
        Me.grpErrDisp.Text = "Error disp."
        Me._optErrDisp_Num.AutoSize = True
        Me._optErrDisp_Num.BackColor = System.Drawing.SystemColors.Control
        Me._optErrDisp_Num.Cursor = System.Windows.Forms.Cursors.Default
        Me._optErrDisp_Num.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optErrDisp_Num.Location = New System.Drawing.Point(5, 30)
        Me._optErrDisp_Num.Name = "_optErrDisp_Num"
        Me._optErrDisp_Num.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optErrDisp_Num.Size = New System.Drawing.Size(35, 16)
        Me._optErrDisp_Num.TabIndex = 1359
        Me._optErrDisp_Num.Text = "-1"
        Me._optErrDisp_Num.UseVisualStyleBackColor = False
        Me._optErrDisp_Cont.AutoSize = True
        Me._optErrDisp_Cont.BackColor = System.Drawing.SystemColors.Control
        Me._optErrDisp_Cont.Checked = True
        Me._optErrDisp_Cont.Cursor = System.Windows.Forms.Cursors.Default
        Me._optErrDisp_Cont.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optErrDisp_Cont.Location = New System.Drawing.Point(5, 14)
        Me._optErrDisp_Cont.Name = "_optErrDisp_Cont"
        Me._optErrDisp_Cont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optErrDisp_Cont.Size = New System.Drawing.Size(78, 16)
        Me._optErrDisp_Cont.TabIndex = 1358
        Me._optErrDisp_Cont.TabStop = True
        Me._optErrDisp_Cont.Text = "continuous"
        Me._optErrDisp_Cont.UseVisualStyleBackColor = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(1122, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpErrDisp)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.grpCopy)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmbContType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.stbMain)
        Me.Controls.Add(Me.lblTimeUnit)
        Me.Controls.Add(Me.ChartC)
        Me.Controls.Add(Me.cmdMeasureContinue)
        Me.Controls.Add(Me.grpBoxMeasure)
        Me.Controls.Add(Me.cmdRcvPara)
        Me.Controls.Add(Me.grpBoxSave)
        Me.Controls.Add(Me.grpBoxData)
        Me.Controls.Add(Me.grpBoxZoom)
        Me.Controls.Add(Me.SSTab2)
        Me.Controls.Add(Me.SSTab3)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Label4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Location = New System.Drawing.Point(10, 49)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1138, 653)
        Me.Name = "frmMeaContinuous"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DORRITOR Hybrid-Win[Display Measure EcoRich/SuperUnit]"
        Me.SSTab2.ResumeLayout(False)
        Me._SSTab2_TabPage0.ResumeLayout(False)
        Me.SSTab4.ResumeLayout(False)
        Me._SSTab4_TabPage5.ResumeLayout(False)
        Me._picPara_5.ResumeLayout(False)
        Me._SSTab4_TabPage4.ResumeLayout(False)
        Me._picPara_4.ResumeLayout(False)
        Me._SSTab4_TabPage3.ResumeLayout(False)
        Me._picPara_3.ResumeLayout(False)
        Me._SSTab4_TabPage2.ResumeLayout(False)
        Me._picPara_2.ResumeLayout(False)
        Me._SSTab4_TabPage1.ResumeLayout(False)
        Me._picPara_1.ResumeLayout(False)
        Me._SSTab4_TabPage0.ResumeLayout(False)
        Me._picPara_0.ResumeLayout(False)
        Me._SSTab4_TabPage7.ResumeLayout(False)
        Me._SSTab4_TabPage6.ResumeLayout(False)
        Me._SSTab2_TabPage1.ResumeLayout(False)
        Me._SSTab2_TabPage1.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.udcStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab2_TabPage2.ResumeLayout(False)
        Me._SSTab2_TabPage2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me._udcTG_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcTG_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.SSTab5.ResumeLayout(False)
        Me._SSTab5_TabPage0.ResumeLayout(False)
        Me._SSTab5_TabPage0.PerformLayout()
        Me._SSTab5_TabPage1.ResumeLayout(False)
        Me._SSTab5_TabPage1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me._txtAutoVal_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtAutoVal_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtAutoVal_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.udcPreTrig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me._txtTrigF_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtTrigF_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcTG_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtTrigF_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcTG_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtTrigF_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.udcVal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab3.ResumeLayout(False)
        Me._SSTab3_TabPage0.ResumeLayout(False)
        Me._SSTab3_TabPage0.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picG1_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab3_TabPage2.ResumeLayout(False)
        Me._SSTab3_TabPage2.PerformLayout()
        CType(Me.picData_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me._udcSel_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcSel_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxZoom.ResumeLayout(False)
        Me.grpZoomV2.ResumeLayout(False)
        Me.grpZoomV.ResumeLayout(False)
        Me.grpZoomH.ResumeLayout(False)
        Me.grpBoxMeasure.ResumeLayout(False)
        Me.grpBoxMeasure.PerformLayout()
        Me.grpBoxSave.ResumeLayout(False)
        Me.grpBoxSave.PerformLayout()
        Me.grpBoxData.ResumeLayout(False)
        Me.grpBoxData.PerformLayout()
        CType(Me.ChartC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stbMain.ResumeLayout(False)
        Me.stbMain.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCopy.ResumeLayout(False)
        Me.grpErrDisp.ResumeLayout(False)
        Me.grpErrDisp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
#End Region
