Partial Class frmPara
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPara))
		Me.imgList = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.dlgOpenFileSave = New System.Windows.Forms.SaveFileDialog
		Me.statusBar1 = New System.Windows.Forms.StatusStrip
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
		Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
		Me.dlgOpenFileOpen = New System.Windows.Forms.OpenFileDialog
		Me.grdParaData = New System.Windows.Forms.DataGridView
		Me.frmExcel = New System.Windows.Forms.GroupBox
		Me.cmdExcelOutput = New System.Windows.Forms.Button
		Me.frmFileSave = New System.Windows.Forms.GroupBox
		Me.cmdFileSave = New System.Windows.Forms.Button
		Me.cmdFileSaveAs = New System.Windows.Forms.Button
		Me.frmFileInfo = New System.Windows.Forms.GroupBox
		Me.txtFileName = New System.Windows.Forms.TextBox
		Me.txtUnitName = New System.Windows.Forms.TextBox
		Me.txtMFG = New System.Windows.Forms.TextBox
		Me.txtComment = New System.Windows.Forms.TextBox
		Me.lblUnitName = New System.Windows.Forms.Label
		Me.lblMFG = New System.Windows.Forms.Label
		Me.lblComment = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.frmFileOpen = New System.Windows.Forms.GroupBox
		Me.cmdFileRead = New System.Windows.Forms.Button
		Me.frmCmpData = New System.Windows.Forms.GroupBox
		Me.CmdCmpFile = New System.Windows.Forms.Button
		Me.CmdCmpDefault = New System.Windows.Forms.Button
		Me.frmTransfer = New System.Windows.Forms.GroupBox
		Me.cmdRead = New System.Windows.Forms.Button
		Me.cmdWrite = New System.Windows.Forms.Button
		Me.cmbContType = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.frmSMD = New System.Windows.Forms.GroupBox
		Me.label5 = New System.Windows.Forms.Label
		Me.label4 = New System.Windows.Forms.Label
		Me.txtOrder = New System.Windows.Forms.TextBox
		Me.txtPumpCapaL = New System.Windows.Forms.TextBox
		Me.txtModel = New System.Windows.Forms.TextBox
		Me.txtPumpCapaH = New System.Windows.Forms.TextBox
		Me.txtModifier = New System.Windows.Forms.TextBox
		Me.txtModifierDate = New System.Windows.Forms.TextBox
		Me.lblModifier = New System.Windows.Forms.Label
		Me.lblModel = New System.Windows.Forms.Label
		Me.lblCombined = New System.Windows.Forms.Label
		Me.lblModifiedDate = New System.Windows.Forms.Label
		Me.lblSingle = New System.Windows.Forms.Label
		Me.lblOrderNum = New System.Windows.Forms.Label
		Me.statusBar1.SuspendLayout()
		CType(Me.grdParaData, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frmExcel.SuspendLayout()
		Me.frmFileSave.SuspendLayout()
		Me.frmFileInfo.SuspendLayout()
		Me.frmFileOpen.SuspendLayout()
		Me.frmCmpData.SuspendLayout()
		Me.frmTransfer.SuspendLayout()
		Me.frmSMD.SuspendLayout()
		Me.SuspendLayout()
		'
		'imgList
		'
		Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imgList.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.imgList.Images.SetKeyName(0, "")
		Me.imgList.Images.SetKeyName(1, "")
		Me.imgList.Images.SetKeyName(2, "")
		Me.imgList.Images.SetKeyName(3, "")
		Me.imgList.Images.SetKeyName(4, "")
		Me.imgList.Images.SetKeyName(5, "")
		Me.imgList.Images.SetKeyName(6, "i.bmp")
		'
		'statusBar1
		'
		Me.statusBar1.AllowMerge = False
		Me.statusBar1.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.statusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
		Me.statusBar1.Location = New System.Drawing.Point(0, 518)
		Me.statusBar1.Name = "statusBar1"
		Me.statusBar1.Size = New System.Drawing.Size(888, 27)
		Me.statusBar1.TabIndex = 32
		Me.statusBar1.Text = "StatusStrip1"
		'
		'ToolStripStatusLabel1
		'
		Me.ToolStripStatusLabel1.AutoSize = False
		Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
		Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(70, 22)
		'
		'ToolStripStatusLabel2
		'
		Me.ToolStripStatusLabel2.AutoSize = False
		Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
		Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(80, 22)
		'
		'ToolStripStatusLabel3
		'
		Me.ToolStripStatusLabel3.AutoSize = False
		Me.ToolStripStatusLabel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
		Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(70, 22)
		'
		'ToolStripStatusLabel4
		'
		Me.ToolStripStatusLabel4.AutoSize = False
		Me.ToolStripStatusLabel4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
		Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(300, 22)
		Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'grdParaData
		'
		Me.grdParaData.AllowUserToAddRows = False
		Me.grdParaData.AllowUserToDeleteRows = False
		Me.grdParaData.AllowUserToResizeColumns = False
		Me.grdParaData.AllowUserToResizeRows = False
		Me.grdParaData.ColumnHeadersHeight = 29
		Me.grdParaData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.grdParaData.ColumnHeadersVisible = False
		Me.grdParaData.Location = New System.Drawing.Point(3, 140)
		Me.grdParaData.MultiSelect = False
		Me.grdParaData.Name = "grdParaData"
		Me.grdParaData.ReadOnly = True
		Me.grdParaData.RowHeadersVisible = False
		Me.grdParaData.RowHeadersWidth = 51
		Me.grdParaData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.grdParaData.RowTemplate.Height = 21
		Me.grdParaData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.grdParaData.Size = New System.Drawing.Size(714, 366)
		Me.grdParaData.TabIndex = 41
		'
		'frmExcel
		'
		Me.frmExcel.BackColor = System.Drawing.SystemColors.Control
		Me.frmExcel.Controls.Add(Me.cmdExcelOutput)
		Me.frmExcel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmExcel.Location = New System.Drawing.Point(752, 8)
		Me.frmExcel.Name = "frmExcel"
		Me.frmExcel.Padding = New System.Windows.Forms.Padding(0)
		Me.frmExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmExcel.Size = New System.Drawing.Size(129, 121)
		Me.frmExcel.TabIndex = 40
		Me.frmExcel.TabStop = False
		Me.frmExcel.Text = "ファイル"
		'
		'cmdExcelOutput
		'
		Me.cmdExcelOutput.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExcelOutput.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExcelOutput.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExcelOutput.Location = New System.Drawing.Point(8, 16)
		Me.cmdExcelOutput.Name = "cmdExcelOutput"
		Me.cmdExcelOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExcelOutput.Size = New System.Drawing.Size(113, 41)
		Me.cmdExcelOutput.TabIndex = 8
		Me.cmdExcelOutput.Text = "Excel出力"
		Me.cmdExcelOutput.UseVisualStyleBackColor = False
		'
		'frmFileSave
		'
		Me.frmFileSave.BackColor = System.Drawing.SystemColors.Control
		Me.frmFileSave.Controls.Add(Me.cmdFileSave)
		Me.frmFileSave.Controls.Add(Me.cmdFileSaveAs)
		Me.frmFileSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFileSave.Location = New System.Drawing.Point(615, 8)
		Me.frmFileSave.Name = "frmFileSave"
		Me.frmFileSave.Padding = New System.Windows.Forms.Padding(0)
		Me.frmFileSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmFileSave.Size = New System.Drawing.Size(129, 121)
		Me.frmFileSave.TabIndex = 39
		Me.frmFileSave.TabStop = False
		Me.frmFileSave.Text = "FileSave"
		'
		'cmdFileSave
		'
		Me.cmdFileSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFileSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFileSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFileSave.Location = New System.Drawing.Point(8, 16)
		Me.cmdFileSave.Name = "cmdFileSave"
		Me.cmdFileSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFileSave.Size = New System.Drawing.Size(113, 41)
		Me.cmdFileSave.TabIndex = 6
		Me.cmdFileSave.Text = "上書き保存"
		Me.cmdFileSave.UseVisualStyleBackColor = False
		'
		'cmdFileSaveAs
		'
		Me.cmdFileSaveAs.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFileSaveAs.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFileSaveAs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFileSaveAs.Location = New System.Drawing.Point(8, 64)
		Me.cmdFileSaveAs.Name = "cmdFileSaveAs"
		Me.cmdFileSaveAs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFileSaveAs.Size = New System.Drawing.Size(113, 41)
		Me.cmdFileSaveAs.TabIndex = 7
		Me.cmdFileSaveAs.Text = "名前を付けて保存"
		Me.cmdFileSaveAs.UseVisualStyleBackColor = False
		'
		'frmFileInfo
		'
		Me.frmFileInfo.BackColor = System.Drawing.SystemColors.Control
		Me.frmFileInfo.Controls.Add(Me.txtFileName)
		Me.frmFileInfo.Controls.Add(Me.txtUnitName)
		Me.frmFileInfo.Controls.Add(Me.txtMFG)
		Me.frmFileInfo.Controls.Add(Me.txtComment)
		Me.frmFileInfo.Controls.Add(Me.lblUnitName)
		Me.frmFileInfo.Controls.Add(Me.lblMFG)
		Me.frmFileInfo.Controls.Add(Me.lblComment)
		Me.frmFileInfo.Controls.Add(Me.Label2)
		Me.frmFileInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFileInfo.Location = New System.Drawing.Point(3, 4)
		Me.frmFileInfo.Name = "frmFileInfo"
		Me.frmFileInfo.Padding = New System.Windows.Forms.Padding(0)
		Me.frmFileInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmFileInfo.Size = New System.Drawing.Size(465, 121)
		Me.frmFileInfo.TabIndex = 38
		Me.frmFileInfo.TabStop = False
		Me.frmFileInfo.Text = "ファイル情報"
		'
		'txtFileName
		'
		Me.txtFileName.AcceptsReturn = True
		Me.txtFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.txtFileName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFileName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFileName.Location = New System.Drawing.Point(88, 16)
		Me.txtFileName.MaxLength = 0
		Me.txtFileName.Name = "txtFileName"
		Me.txtFileName.ReadOnly = True
		Me.txtFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFileName.Size = New System.Drawing.Size(361, 19)
		Me.txtFileName.TabIndex = 26
		'
		'txtUnitName
		'
		Me.txtUnitName.AcceptsReturn = True
		Me.txtUnitName.BackColor = System.Drawing.SystemColors.Window
		Me.txtUnitName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUnitName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUnitName.Location = New System.Drawing.Point(88, 40)
		Me.txtUnitName.MaxLength = 0
		Me.txtUnitName.Name = "txtUnitName"
		Me.txtUnitName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUnitName.Size = New System.Drawing.Size(185, 19)
		Me.txtUnitName.TabIndex = 9
		'
		'txtMFG
		'
		Me.txtMFG.AcceptsReturn = True
		Me.txtMFG.BackColor = System.Drawing.SystemColors.Window
		Me.txtMFG.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMFG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMFG.Location = New System.Drawing.Point(88, 64)
		Me.txtMFG.MaxLength = 0
		Me.txtMFG.Name = "txtMFG"
		Me.txtMFG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMFG.Size = New System.Drawing.Size(153, 19)
		Me.txtMFG.TabIndex = 10
		'
		'txtComment
		'
		Me.txtComment.AcceptsReturn = True
		Me.txtComment.BackColor = System.Drawing.SystemColors.Window
		Me.txtComment.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtComment.Location = New System.Drawing.Point(88, 88)
		Me.txtComment.MaxLength = 0
		Me.txtComment.Name = "txtComment"
		Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtComment.Size = New System.Drawing.Size(361, 19)
		Me.txtComment.TabIndex = 11
		'
		'lblUnitName
		'
		Me.lblUnitName.BackColor = System.Drawing.SystemColors.Control
		Me.lblUnitName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUnitName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUnitName.Location = New System.Drawing.Point(3, 43)
		Me.lblUnitName.Name = "lblUnitName"
		Me.lblUnitName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUnitName.Size = New System.Drawing.Size(84, 14)
		Me.lblUnitName.TabIndex = 23
		Me.lblUnitName.Text = "形式記号"
		Me.lblUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMFG
		'
		Me.lblMFG.BackColor = System.Drawing.SystemColors.Control
		Me.lblMFG.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMFG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMFG.Location = New System.Drawing.Point(3, 65)
		Me.lblMFG.Name = "lblMFG"
		Me.lblMFG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMFG.Size = New System.Drawing.Size(84, 16)
		Me.lblMFG.TabIndex = 22
		Me.lblMFG.Text = "MFG番号"
		Me.lblMFG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblComment
		'
		Me.lblComment.BackColor = System.Drawing.SystemColors.Control
		Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblComment.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblComment.Location = New System.Drawing.Point(3, 89)
		Me.lblComment.Name = "lblComment"
		Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblComment.Size = New System.Drawing.Size(84, 16)
		Me.lblComment.TabIndex = 21
		Me.lblComment.Text = "コメント"
		Me.lblComment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(5, 17)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(82, 18)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "File Name"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'frmFileOpen
		'
		Me.frmFileOpen.BackColor = System.Drawing.SystemColors.Control
		Me.frmFileOpen.Controls.Add(Me.cmdFileRead)
		Me.frmFileOpen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFileOpen.Location = New System.Drawing.Point(480, 8)
		Me.frmFileOpen.Name = "frmFileOpen"
		Me.frmFileOpen.Padding = New System.Windows.Forms.Padding(0)
		Me.frmFileOpen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmFileOpen.Size = New System.Drawing.Size(129, 121)
		Me.frmFileOpen.TabIndex = 37
		Me.frmFileOpen.TabStop = False
		Me.frmFileOpen.Text = "ファイル"
		'
		'cmdFileRead
		'
		Me.cmdFileRead.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFileRead.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFileRead.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFileRead.Location = New System.Drawing.Point(8, 16)
		Me.cmdFileRead.Name = "cmdFileRead"
		Me.cmdFileRead.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFileRead.Size = New System.Drawing.Size(113, 41)
		Me.cmdFileRead.TabIndex = 5
		Me.cmdFileRead.Text = "ファイル読込み"
		Me.cmdFileRead.UseVisualStyleBackColor = False
		'
		'frmCmpData
		'
		Me.frmCmpData.BackColor = System.Drawing.SystemColors.Control
		Me.frmCmpData.Controls.Add(Me.CmdCmpFile)
		Me.frmCmpData.Controls.Add(Me.CmdCmpDefault)
		Me.frmCmpData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmCmpData.Location = New System.Drawing.Point(730, 284)
		Me.frmCmpData.Name = "frmCmpData"
		Me.frmCmpData.Padding = New System.Windows.Forms.Padding(0)
		Me.frmCmpData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmCmpData.Size = New System.Drawing.Size(145, 129)
		Me.frmCmpData.TabIndex = 36
		Me.frmCmpData.TabStop = False
		Me.frmCmpData.Text = "データ比較"
		'
		'CmdCmpFile
		'
		Me.CmdCmpFile.BackColor = System.Drawing.SystemColors.Control
		Me.CmdCmpFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdCmpFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdCmpFile.Location = New System.Drawing.Point(16, 72)
		Me.CmdCmpFile.Name = "CmdCmpFile"
		Me.CmdCmpFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdCmpFile.Size = New System.Drawing.Size(113, 41)
		Me.CmdCmpFile.TabIndex = 4
		Me.CmdCmpFile.Text = "ファイルと比較"
		Me.CmdCmpFile.UseVisualStyleBackColor = False
		'
		'CmdCmpDefault
		'
		Me.CmdCmpDefault.BackColor = System.Drawing.SystemColors.Control
		Me.CmdCmpDefault.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdCmpDefault.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdCmpDefault.Location = New System.Drawing.Point(16, 24)
		Me.CmdCmpDefault.Name = "CmdCmpDefault"
		Me.CmdCmpDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdCmpDefault.Size = New System.Drawing.Size(113, 41)
		Me.CmdCmpDefault.TabIndex = 3
		Me.CmdCmpDefault.Text = "初期値と比較"
		Me.CmdCmpDefault.UseVisualStyleBackColor = False
		'
		'frmTransfer
		'
		Me.frmTransfer.BackColor = System.Drawing.SystemColors.Control
		Me.frmTransfer.Controls.Add(Me.cmdRead)
		Me.frmTransfer.Controls.Add(Me.cmdWrite)
		Me.frmTransfer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmTransfer.Location = New System.Drawing.Point(730, 140)
		Me.frmTransfer.Name = "frmTransfer"
		Me.frmTransfer.Padding = New System.Windows.Forms.Padding(0)
		Me.frmTransfer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmTransfer.Size = New System.Drawing.Size(145, 129)
		Me.frmTransfer.TabIndex = 35
		Me.frmTransfer.TabStop = False
		Me.frmTransfer.Text = "パラメータ転送"
		'
		'cmdRead
		'
		Me.cmdRead.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRead.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRead.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRead.Location = New System.Drawing.Point(16, 72)
		Me.cmdRead.Name = "cmdRead"
		Me.cmdRead.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRead.Size = New System.Drawing.Size(113, 41)
		Me.cmdRead.TabIndex = 1
		Me.cmdRead.Text = "ユニット⇒PC"
		Me.cmdRead.UseVisualStyleBackColor = False
		'
		'cmdWrite
		'
		Me.cmdWrite.BackColor = System.Drawing.SystemColors.Control
		Me.cmdWrite.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdWrite.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdWrite.Location = New System.Drawing.Point(16, 24)
		Me.cmdWrite.Name = "cmdWrite"
		Me.cmdWrite.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdWrite.Size = New System.Drawing.Size(113, 41)
		Me.cmdWrite.TabIndex = 2
		Me.cmdWrite.Text = "PC⇒ユニット"
		Me.cmdWrite.UseVisualStyleBackColor = False
		'
		'cmbContType
		'
		Me.cmbContType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbContType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbContType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbContType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbContType.Location = New System.Drawing.Point(728, 456)
		Me.cmbContType.Name = "cmbContType"
		Me.cmbContType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbContType.Size = New System.Drawing.Size(129, 20)
		Me.cmbContType.TabIndex = 33
		Me.cmbContType.TabStop = False
		Me.cmbContType.Visible = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(744, 436)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(93, 17)
		Me.Label1.TabIndex = 34
		Me.Label1.Text = "Controller Type"
		Me.Label1.Visible = False
		'
		'frmSMD
		'
		Me.frmSMD.BackColor = System.Drawing.SystemColors.Control
		Me.frmSMD.Controls.Add(Me.label5)
		Me.frmSMD.Controls.Add(Me.label4)
		Me.frmSMD.Controls.Add(Me.txtOrder)
		Me.frmSMD.Controls.Add(Me.txtPumpCapaL)
		Me.frmSMD.Controls.Add(Me.txtModel)
		Me.frmSMD.Controls.Add(Me.txtPumpCapaH)
		Me.frmSMD.Controls.Add(Me.txtModifier)
		Me.frmSMD.Controls.Add(Me.txtModifierDate)
		Me.frmSMD.Controls.Add(Me.lblModifier)
		Me.frmSMD.Controls.Add(Me.lblModel)
		Me.frmSMD.Controls.Add(Me.lblCombined)
		Me.frmSMD.Controls.Add(Me.lblModifiedDate)
		Me.frmSMD.Controls.Add(Me.lblSingle)
		Me.frmSMD.Controls.Add(Me.lblOrderNum)
		Me.frmSMD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmSMD.Location = New System.Drawing.Point(3, 512)
		Me.frmSMD.Name = "frmSMD"
		Me.frmSMD.Padding = New System.Windows.Forms.Padding(0)
		Me.frmSMD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmSMD.Size = New System.Drawing.Size(672, 68)
		Me.frmSMD.TabIndex = 42
		Me.frmSMD.TabStop = False
		Me.frmSMD.Text = "SMD information(Read only)"
		Me.frmSMD.Visible = False
		'
		'label5
		'
		Me.label5.AutoSize = True
		Me.label5.BackColor = System.Drawing.Color.Transparent
		Me.label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.label5.Location = New System.Drawing.Point(282, 44)
		Me.label5.Name = "label5"
		Me.label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label5.Size = New System.Drawing.Size(47, 12)
		Me.label5.TabIndex = 54
		Me.label5.Text = "[cc/rev]"
		Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label4
		'
		Me.label4.AutoSize = True
		Me.label4.BackColor = System.Drawing.Color.Transparent
		Me.label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.label4.Location = New System.Drawing.Point(151, 44)
		Me.label4.Name = "label4"
		Me.label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label4.Size = New System.Drawing.Size(47, 12)
		Me.label4.TabIndex = 53
		Me.label4.Text = "[cc/rev]"
		Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtOrder
		'
		Me.txtOrder.AcceptsReturn = True
		Me.txtOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.txtOrder.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOrder.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOrder.Location = New System.Drawing.Point(563, 41)
		Me.txtOrder.MaxLength = 0
		Me.txtOrder.Name = "txtOrder"
		Me.txtOrder.ReadOnly = True
		Me.txtOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOrder.Size = New System.Drawing.Size(103, 19)
		Me.txtOrder.TabIndex = 32
		'
		'txtPumpCapaL
		'
		Me.txtPumpCapaL.AcceptsReturn = True
		Me.txtPumpCapaL.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.txtPumpCapaL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPumpCapaL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPumpCapaL.Location = New System.Drawing.Point(110, 41)
		Me.txtPumpCapaL.MaxLength = 0
		Me.txtPumpCapaL.Name = "txtPumpCapaL"
		Me.txtPumpCapaL.ReadOnly = True
		Me.txtPumpCapaL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPumpCapaL.Size = New System.Drawing.Size(40, 19)
		Me.txtPumpCapaL.TabIndex = 28
		'
		'txtModel
		'
		Me.txtModel.AcceptsReturn = True
		Me.txtModel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.txtModel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtModel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtModel.Location = New System.Drawing.Point(53, 18)
		Me.txtModel.MaxLength = 0
		Me.txtModel.Name = "txtModel"
		Me.txtModel.ReadOnly = True
		Me.txtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtModel.Size = New System.Drawing.Size(255, 19)
		Me.txtModel.TabIndex = 26
		'
		'txtPumpCapaH
		'
		Me.txtPumpCapaH.AcceptsReturn = True
		Me.txtPumpCapaH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.txtPumpCapaH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPumpCapaH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPumpCapaH.Location = New System.Drawing.Point(243, 41)
		Me.txtPumpCapaH.MaxLength = 0
		Me.txtPumpCapaH.Name = "txtPumpCapaH"
		Me.txtPumpCapaH.ReadOnly = True
		Me.txtPumpCapaH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPumpCapaH.Size = New System.Drawing.Size(40, 19)
		Me.txtPumpCapaH.TabIndex = 27
		'
		'txtModifier
		'
		Me.txtModifier.AcceptsReturn = True
		Me.txtModifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.txtModifier.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtModifier.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtModifier.Location = New System.Drawing.Point(364, 18)
		Me.txtModifier.MaxLength = 0
		Me.txtModifier.Name = "txtModifier"
		Me.txtModifier.ReadOnly = True
		Me.txtModifier.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtModifier.Size = New System.Drawing.Size(103, 19)
		Me.txtModifier.TabIndex = 9
		'
		'txtModifierDate
		'
		Me.txtModifierDate.AcceptsReturn = True
		Me.txtModifierDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.txtModifierDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtModifierDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtModifierDate.Location = New System.Drawing.Point(563, 18)
		Me.txtModifierDate.MaxLength = 0
		Me.txtModifierDate.Name = "txtModifierDate"
		Me.txtModifierDate.ReadOnly = True
		Me.txtModifierDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtModifierDate.Size = New System.Drawing.Size(90, 19)
		Me.txtModifierDate.TabIndex = 10
		'
		'lblModifier
		'
		Me.lblModifier.BackColor = System.Drawing.SystemColors.Control
		Me.lblModifier.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModifier.Location = New System.Drawing.Point(310, 19)
		Me.lblModifier.Name = "lblModifier"
		Me.lblModifier.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModifier.Size = New System.Drawing.Size(53, 16)
		Me.lblModifier.TabIndex = 23
		Me.lblModifier.Text = "Modifier"
		Me.lblModifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblModel
		'
		Me.lblModel.BackColor = System.Drawing.SystemColors.Control
		Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModel.Location = New System.Drawing.Point(4, 18)
		Me.lblModel.Name = "lblModel"
		Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModel.Size = New System.Drawing.Size(47, 18)
		Me.lblModel.TabIndex = 20
		Me.lblModel.Text = "Model"
		Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblCombined
		'
		Me.lblCombined.BackColor = System.Drawing.Color.Transparent
		Me.lblCombined.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCombined.Location = New System.Drawing.Point(9, 38)
		Me.lblCombined.Name = "lblCombined"
		Me.lblCombined.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCombined.Size = New System.Drawing.Size(94, 25)
		Me.lblCombined.TabIndex = 29
		Me.lblCombined.Text = "Pump Combined"
		Me.lblCombined.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblModifiedDate
		'
		Me.lblModifiedDate.BackColor = System.Drawing.SystemColors.Control
		Me.lblModifiedDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModifiedDate.Location = New System.Drawing.Point(406, 18)
		Me.lblModifiedDate.Name = "lblModifiedDate"
		Me.lblModifiedDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModifiedDate.Size = New System.Drawing.Size(153, 18)
		Me.lblModifiedDate.TabIndex = 22
		Me.lblModifiedDate.Text = "Modified Date"
		Me.lblModifiedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblSingle
		'
		Me.lblSingle.BackColor = System.Drawing.Color.Transparent
		Me.lblSingle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSingle.Location = New System.Drawing.Point(189, 38)
		Me.lblSingle.Name = "lblSingle"
		Me.lblSingle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSingle.Size = New System.Drawing.Size(54, 25)
		Me.lblSingle.TabIndex = 30
		Me.lblSingle.Text = "Single"
		Me.lblSingle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblOrderNum
		'
		Me.lblOrderNum.BackColor = System.Drawing.Color.Transparent
		Me.lblOrderNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOrderNum.Location = New System.Drawing.Point(479, 41)
		Me.lblOrderNum.Name = "lblOrderNum"
		Me.lblOrderNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOrderNum.Size = New System.Drawing.Size(80, 19)
		Me.lblOrderNum.TabIndex = 33
		Me.lblOrderNum.Text = "Order number"
		Me.lblOrderNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'frmPara
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(888, 545)
		Me.Controls.Add(Me.frmSMD)
		Me.Controls.Add(Me.grdParaData)
		Me.Controls.Add(Me.frmExcel)
		Me.Controls.Add(Me.frmFileSave)
		Me.Controls.Add(Me.frmFileInfo)
		Me.Controls.Add(Me.frmFileOpen)
		Me.Controls.Add(Me.frmCmpData)
		Me.Controls.Add(Me.frmTransfer)
		Me.Controls.Add(Me.cmbContType)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.statusBar1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(57, 93)
		Me.MaximizeBox = False
		Me.MinimumSize = New System.Drawing.Size(904, 584)
		Me.Name = "frmPara"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "DORRITOR Hybrid-Win[Parameter]"
		Me.statusBar1.ResumeLayout(False)
		Me.statusBar1.PerformLayout()
		CType(Me.grdParaData, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frmExcel.ResumeLayout(False)
		Me.frmFileSave.ResumeLayout(False)
		Me.frmFileInfo.ResumeLayout(False)
		Me.frmFileInfo.PerformLayout()
		Me.frmFileOpen.ResumeLayout(False)
		Me.frmCmpData.ResumeLayout(False)
		Me.frmTransfer.ResumeLayout(False)
		Me.frmSMD.ResumeLayout(False)
		Me.frmSMD.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

#End Region 
End Class
