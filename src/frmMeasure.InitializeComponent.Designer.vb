Partial Class frmMeasure
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMeasure))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._linSelTrigDout_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._linSelTrigDout_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._linSelTrigDout_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._linFlowSel_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._linFlowSel_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._linFlowSel_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmbContType = New System.Windows.Forms.ComboBox()
        Me.frmMeaOperate = New System.Windows.Forms.GroupBox()
        Me.cmdMeasureStart = New System.Windows.Forms.Button()
        Me.cmdCommStart = New System.Windows.Forms.Button()
        Me.cmdCommStop = New System.Windows.Forms.Button()
        Me.cmdMeasureStop = New System.Windows.Forms.Button()
        Me.lblRcvNum = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblMeaState = New System.Windows.Forms.Label()
        Me.frmSaveFile = New System.Windows.Forms.GroupBox()
        Me.cmdSetFolder = New System.Windows.Forms.Button()
        Me.txtSaveFolder = New System.Windows.Forms.TextBox()
        Me.txtSaveFileName = New System.Windows.Forms.TextBox()
        Me.lblSaveFileName = New System.Windows.Forms.Label()
        Me.lblSaveFileFolder = New System.Windows.Forms.Label()
        Me.frmTrig = New System.Windows.Forms.GroupBox()
        Me.txtPreTrigPer = New System.Windows.Forms.NumericUpDown()
        Me._udcTrigLebel_3 = New System.Windows.Forms.NumericUpDown()
        Me._udcTrigLebel_2 = New System.Windows.Forms.NumericUpDown()
        Me._udcTrigLebel_1 = New System.Windows.Forms.NumericUpDown()
        Me._udcTrigLebel_0 = New System.Windows.Forms.NumericUpDown()
        Me._chkTrigEnb_3 = New System.Windows.Forms.CheckBox()
        Me._chkTrigEnb_2 = New System.Windows.Forms.CheckBox()
        Me._chkTrigEnb_1 = New System.Windows.Forms.CheckBox()
        Me._chkTrigEnb_0 = New System.Windows.Forms.CheckBox()
        Me._cmbTrigEdgeType_1 = New System.Windows.Forms.ComboBox()
        Me._cmbTrigEdgeType_0 = New System.Windows.Forms.ComboBox()
        Me._cmbTrigEdgeType_2 = New System.Windows.Forms.ComboBox()
        Me._cmbTrigEdgeType_3 = New System.Windows.Forms.ComboBox()
        Me.frmTrigAndOr = New System.Windows.Forms.GroupBox()
        Me._optTrigType_1 = New System.Windows.Forms.RadioButton()
        Me._optTrigType_0 = New System.Windows.Forms.RadioButton()
        Me.lblTrigEnb = New System.Windows.Forms.Label()
        Me.lblTrigData = New System.Windows.Forms.Label()
        Me._lblTrigName_3 = New System.Windows.Forms.Label()
        Me._lblTrigName_2 = New System.Windows.Forms.Label()
        Me._lblTrigName_1 = New System.Windows.Forms.Label()
        Me._lblTrigName_0 = New System.Windows.Forms.Label()
        Me.lblTrig = New System.Windows.Forms.Label()
        Me.lblEdge = New System.Windows.Forms.Label()
        Me._lblTrgDataNum_0 = New System.Windows.Forms.Label()
        Me._lblTrgDataNum_1 = New System.Windows.Forms.Label()
        Me._lblTrgDataNum_2 = New System.Windows.Forms.Label()
        Me._lblTrgDataNum_3 = New System.Windows.Forms.Label()
        Me._lblTrigUnit_1 = New System.Windows.Forms.Label()
        Me._lblTrigUnit_0 = New System.Windows.Forms.Label()
        Me._lblTrigUnit_2 = New System.Windows.Forms.Label()
        Me._lblTrigUnit_3 = New System.Windows.Forms.Label()
        Me.lblPretrig = New System.Windows.Forms.Label()
        Me._lblTrigUnit_4 = New System.Windows.Forms.Label()
        Me.dlgSaveFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.frmSaveFileType = New System.Windows.Forms.GroupBox()
        Me._optSaveFileType_1 = New System.Windows.Forms.RadioButton()
        Me._optSaveFileType_0 = New System.Windows.Forms.RadioButton()
        Me.tmrMoniData = New System.Windows.Forms.Timer(Me.components)
        Me.frmMeaType = New System.Windows.Forms.GroupBox()
        Me._optMeaMode_1 = New System.Windows.Forms.RadioButton()
        Me._optMeaMode_0 = New System.Windows.Forms.RadioButton()
        Me.frmMeaData = New System.Windows.Forms.GroupBox()
        Me.cmdSelTrigDout = New System.Windows.Forms.Button()
        Me.cmdSelFlow = New System.Windows.Forms.Button()
        Me._cmbMeaData_3 = New System.Windows.Forms.ComboBox()
        Me._cmbMeaData_2 = New System.Windows.Forms.ComboBox()
        Me._cmbMeaData_1 = New System.Windows.Forms.ComboBox()
        Me._cmbMeaData_0 = New System.Windows.Forms.ComboBox()
        Me._lblDataNum_3 = New System.Windows.Forms.Label()
        Me._lblDataNum_2 = New System.Windows.Forms.Label()
        Me._lblDataNum_1 = New System.Windows.Forms.Label()
        Me._lblDataNum_0 = New System.Windows.Forms.Label()
        Me._lblMeaDataUnit_0 = New System.Windows.Forms.Label()
        Me._lblMeaDataUnit_1 = New System.Windows.Forms.Label()
        Me._lblMeaDataUnit_2 = New System.Windows.Forms.Label()
        Me._lblMeaDataUnit_3 = New System.Windows.Forms.Label()
        Me._lblValue_0 = New System.Windows.Forms.Label()
        Me._lblValue_1 = New System.Windows.Forms.Label()
        Me._lblValue_2 = New System.Windows.Forms.Label()
        Me._lblValue_3 = New System.Windows.Forms.Label()
        Me.frmMea = New System.Windows.Forms.GroupBox()
        Me.txtSamplingTime = New System.Windows.Forms.NumericUpDown()
        Me.lblMeaTotalTime = New System.Windows.Forms.Label()
        Me.lblSampling = New System.Windows.Forms.Label()
        Me._Label4_2 = New System.Windows.Forms.Label()
        Me.lblMaxTime = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.frmMeaOperate.SuspendLayout()
        Me.frmSaveFile.SuspendLayout()
        Me.frmTrig.SuspendLayout()
        CType(Me.txtPreTrigPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcTrigLebel_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcTrigLebel_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcTrigLebel_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcTrigLebel_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmTrigAndOr.SuspendLayout()
        Me.frmSaveFileType.SuspendLayout()
        Me.frmMeaType.SuspendLayout()
        Me.frmMeaData.SuspendLayout()
        Me.frmMea.SuspendLayout()
        CType(Me.txtSamplingTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 12)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._linSelTrigDout_0, Me._linSelTrigDout_2, Me._linSelTrigDout_1, Me._linFlowSel_2, Me._linFlowSel_1, Me._linFlowSel_0})
        Me.ShapeContainer1.Size = New System.Drawing.Size(449, 157)
        Me.ShapeContainer1.TabIndex = 54
        Me.ShapeContainer1.TabStop = False
        '
        '_linSelTrigDout_0
        '
        Me._linSelTrigDout_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._linSelTrigDout_0.Name = "_linSelTrigDout_0"
        Me._linSelTrigDout_0.Visible = False
        Me._linSelTrigDout_0.X1 = 328
        Me._linSelTrigDout_0.X2 = 336
        Me._linSelTrigDout_0.Y1 = 107
        Me._linSelTrigDout_0.Y2 = 107
        '
        '_linSelTrigDout_2
        '
        Me._linSelTrigDout_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me._linSelTrigDout_2.Name = "_linSelTrigDout_2"
        Me._linSelTrigDout_2.Visible = False
        Me._linSelTrigDout_2.X1 = 328
        Me._linSelTrigDout_2.X2 = 336
        Me._linSelTrigDout_2.Y1 = 131
        Me._linSelTrigDout_2.Y2 = 131
        '
        '_linSelTrigDout_1
        '
        Me._linSelTrigDout_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me._linSelTrigDout_1.Name = "_linSelTrigDout_1"
        Me._linSelTrigDout_1.Visible = False
        Me._linSelTrigDout_1.X1 = 336
        Me._linSelTrigDout_1.X2 = 336
        Me._linSelTrigDout_1.Y1 = 107
        Me._linSelTrigDout_1.Y2 = 131
        '
        '_linFlowSel_2
        '
        Me._linFlowSel_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me._linFlowSel_2.Name = "_linFlowSel_2"
        Me._linFlowSel_2.Visible = False
        Me._linFlowSel_2.X1 = 328
        Me._linFlowSel_2.X2 = 336
        Me._linFlowSel_2.Y1 = 99
        Me._linFlowSel_2.Y2 = 99
        '
        '_linFlowSel_1
        '
        Me._linFlowSel_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me._linFlowSel_1.Name = "_linFlowSel_1"
        Me._linFlowSel_1.Visible = False
        Me._linFlowSel_1.X1 = 336
        Me._linFlowSel_1.X2 = 336
        Me._linFlowSel_1.Y1 = 43
        Me._linFlowSel_1.Y2 = 99
        '
        '_linFlowSel_0
        '
        Me._linFlowSel_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._linFlowSel_0.Name = "_linFlowSel_0"
        Me._linFlowSel_0.Visible = False
        Me._linFlowSel_0.X1 = 328
        Me._linFlowSel_0.X2 = 336
        Me._linFlowSel_0.Y1 = 43
        Me._linFlowSel_0.Y2 = 43
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnd.Location = New System.Drawing.Point(760, 232)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(89, 41)
        Me.cmdEnd.TabIndex = 5
        Me.cmdEnd.Text = "終了"
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'cmbContType
        '
        Me.cmbContType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbContType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbContType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbContType.Location = New System.Drawing.Point(664, 432)
        Me.cmbContType.Name = "cmbContType"
        Me.cmbContType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbContType.Size = New System.Drawing.Size(169, 20)
        Me.cmbContType.TabIndex = 85
        Me.cmbContType.TabStop = False
        Me.cmbContType.Visible = False
        '
        'frmMeaOperate
        '
        Me.frmMeaOperate.BackColor = System.Drawing.SystemColors.Control
        Me.frmMeaOperate.Controls.Add(Me.cmdMeasureStart)
        Me.frmMeaOperate.Controls.Add(Me.cmdCommStart)
        Me.frmMeaOperate.Controls.Add(Me.cmdCommStop)
        Me.frmMeaOperate.Controls.Add(Me.cmdMeasureStop)
        Me.frmMeaOperate.Controls.Add(Me.lblRcvNum)
        Me.frmMeaOperate.Controls.Add(Me.lblState)
        Me.frmMeaOperate.Controls.Add(Me.lblMeaState)
        Me.frmMeaOperate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMeaOperate.Location = New System.Drawing.Point(464, 112)
        Me.frmMeaOperate.Name = "frmMeaOperate"
        Me.frmMeaOperate.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMeaOperate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMeaOperate.Size = New System.Drawing.Size(393, 113)
        Me.frmMeaOperate.TabIndex = 77
        Me.frmMeaOperate.TabStop = False
        Me.frmMeaOperate.Text = "計測"
        '
        'cmdMeasureStart
        '
        Me.cmdMeasureStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeasureStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeasureStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeasureStart.Location = New System.Drawing.Point(207, 56)
        Me.cmdMeasureStart.Name = "cmdMeasureStart"
        Me.cmdMeasureStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeasureStart.Size = New System.Drawing.Size(89, 41)
        Me.cmdMeasureStart.TabIndex = 3
        Me.cmdMeasureStart.Text = "計測開始"
        Me.cmdMeasureStart.UseVisualStyleBackColor = False
        '
        'cmdCommStart
        '
        Me.cmdCommStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCommStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCommStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCommStart.Location = New System.Drawing.Point(8, 57)
        Me.cmdCommStart.Name = "cmdCommStart"
        Me.cmdCommStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCommStart.Size = New System.Drawing.Size(95, 41)
        Me.cmdCommStart.TabIndex = 1
        Me.cmdCommStart.Text = "通信開始"
        Me.cmdCommStart.UseVisualStyleBackColor = False
        '
        'cmdCommStop
        '
        Me.cmdCommStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCommStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCommStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCommStop.Location = New System.Drawing.Point(102, 57)
        Me.cmdCommStop.Name = "cmdCommStop"
        Me.cmdCommStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCommStop.Size = New System.Drawing.Size(96, 41)
        Me.cmdCommStop.TabIndex = 2
        Me.cmdCommStop.Text = "通信停止"
        Me.cmdCommStop.UseVisualStyleBackColor = False
        '
        'cmdMeasureStop
        '
        Me.cmdMeasureStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeasureStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeasureStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeasureStop.Location = New System.Drawing.Point(295, 56)
        Me.cmdMeasureStop.Name = "cmdMeasureStop"
        Me.cmdMeasureStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeasureStop.Size = New System.Drawing.Size(89, 41)
        Me.cmdMeasureStop.TabIndex = 4
        Me.cmdMeasureStop.Text = "計測停止"
        Me.cmdMeasureStop.UseVisualStyleBackColor = False
        '
        'lblRcvNum
        '
        Me.lblRcvNum.AutoSize = True
        Me.lblRcvNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblRcvNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRcvNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRcvNum.Location = New System.Drawing.Point(337, 22)
        Me.lblRcvNum.Name = "lblRcvNum"
        Me.lblRcvNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRcvNum.Size = New System.Drawing.Size(17, 12)
        Me.lblRcvNum.TabIndex = 88
        Me.lblRcvNum.Text = "1%"
        Me.lblRcvNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblState
        '
        Me.lblState.BackColor = System.Drawing.SystemColors.Control
        Me.lblState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblState.Location = New System.Drawing.Point(5, 23)
        Me.lblState.Name = "lblState"
        Me.lblState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblState.Size = New System.Drawing.Size(80, 16)
        Me.lblState.TabIndex = 79
        Me.lblState.Text = "Measurement"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblState.UseMnemonic = False
        '
        'lblMeaState
        '
        Me.lblMeaState.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeaState.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeaState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeaState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeaState.Location = New System.Drawing.Point(90, 16)
        Me.lblMeaState.Name = "lblMeaState"
        Me.lblMeaState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeaState.Size = New System.Drawing.Size(217, 25)
        Me.lblMeaState.TabIndex = 78
        '
        'frmSaveFile
        '
        Me.frmSaveFile.BackColor = System.Drawing.SystemColors.Control
        Me.frmSaveFile.Controls.Add(Me.cmdSetFolder)
        Me.frmSaveFile.Controls.Add(Me.txtSaveFolder)
        Me.frmSaveFile.Controls.Add(Me.txtSaveFileName)
        Me.frmSaveFile.Controls.Add(Me.lblSaveFileName)
        Me.frmSaveFile.Controls.Add(Me.lblSaveFileFolder)
        Me.frmSaveFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSaveFile.Location = New System.Drawing.Point(464, 16)
        Me.frmSaveFile.Name = "frmSaveFile"
        Me.frmSaveFile.Padding = New System.Windows.Forms.Padding(0)
        Me.frmSaveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSaveFile.Size = New System.Drawing.Size(393, 89)
        Me.frmSaveFile.TabIndex = 74
        Me.frmSaveFile.TabStop = False
        Me.frmSaveFile.Text = "連続計測時の保存ファイル"
        '
        'cmdSetFolder
        '
        Me.cmdSetFolder.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetFolder.Location = New System.Drawing.Point(336, 21)
        Me.cmdSetFolder.Name = "cmdSetFolder"
        Me.cmdSetFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetFolder.Size = New System.Drawing.Size(49, 25)
        Me.cmdSetFolder.TabIndex = 31
        Me.cmdSetFolder.Text = "参照"
        Me.cmdSetFolder.UseVisualStyleBackColor = False
        '
        'txtSaveFolder
        '
        Me.txtSaveFolder.AcceptsReturn = True
        Me.txtSaveFolder.BackColor = System.Drawing.SystemColors.Window
        Me.txtSaveFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSaveFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSaveFolder.Location = New System.Drawing.Point(72, 24)
        Me.txtSaveFolder.MaxLength = 0
        Me.txtSaveFolder.Name = "txtSaveFolder"
        Me.txtSaveFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSaveFolder.Size = New System.Drawing.Size(265, 19)
        Me.txtSaveFolder.TabIndex = 30
        '
        'txtSaveFileName
        '
        Me.txtSaveFileName.AcceptsReturn = True
        Me.txtSaveFileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSaveFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSaveFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSaveFileName.Location = New System.Drawing.Point(72, 56)
        Me.txtSaveFileName.MaxLength = 0
        Me.txtSaveFileName.Name = "txtSaveFileName"
        Me.txtSaveFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSaveFileName.Size = New System.Drawing.Size(129, 19)
        Me.txtSaveFileName.TabIndex = 32
        '
        'lblSaveFileName
        '
        Me.lblSaveFileName.BackColor = System.Drawing.SystemColors.Control
        Me.lblSaveFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveFileName.Location = New System.Drawing.Point(7, 59)
        Me.lblSaveFileName.Name = "lblSaveFileName"
        Me.lblSaveFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveFileName.Size = New System.Drawing.Size(64, 16)
        Me.lblSaveFileName.TabIndex = 76
        Me.lblSaveFileName.Text = "ファイル名"
        Me.lblSaveFileName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaveFileFolder
        '
        Me.lblSaveFileFolder.BackColor = System.Drawing.SystemColors.Control
        Me.lblSaveFileFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveFileFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveFileFolder.Location = New System.Drawing.Point(7, 27)
        Me.lblSaveFileFolder.Name = "lblSaveFileFolder"
        Me.lblSaveFileFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveFileFolder.Size = New System.Drawing.Size(63, 16)
        Me.lblSaveFileFolder.TabIndex = 75
        Me.lblSaveFileFolder.Text = "フォルダ"
        Me.lblSaveFileFolder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmTrig
        '
        Me.frmTrig.BackColor = System.Drawing.SystemColors.Control
        Me.frmTrig.Controls.Add(Me.txtPreTrigPer)
        Me.frmTrig.Controls.Add(Me._udcTrigLebel_3)
        Me.frmTrig.Controls.Add(Me._udcTrigLebel_2)
        Me.frmTrig.Controls.Add(Me._udcTrigLebel_1)
        Me.frmTrig.Controls.Add(Me._udcTrigLebel_0)
        Me.frmTrig.Controls.Add(Me._chkTrigEnb_3)
        Me.frmTrig.Controls.Add(Me._chkTrigEnb_2)
        Me.frmTrig.Controls.Add(Me._chkTrigEnb_1)
        Me.frmTrig.Controls.Add(Me._chkTrigEnb_0)
        Me.frmTrig.Controls.Add(Me._cmbTrigEdgeType_1)
        Me.frmTrig.Controls.Add(Me._cmbTrigEdgeType_0)
        Me.frmTrig.Controls.Add(Me._cmbTrigEdgeType_2)
        Me.frmTrig.Controls.Add(Me._cmbTrigEdgeType_3)
        Me.frmTrig.Controls.Add(Me.frmTrigAndOr)
        Me.frmTrig.Controls.Add(Me.lblTrigEnb)
        Me.frmTrig.Controls.Add(Me.lblTrigData)
        Me.frmTrig.Controls.Add(Me._lblTrigName_3)
        Me.frmTrig.Controls.Add(Me._lblTrigName_2)
        Me.frmTrig.Controls.Add(Me._lblTrigName_1)
        Me.frmTrig.Controls.Add(Me._lblTrigName_0)
        Me.frmTrig.Controls.Add(Me.lblTrig)
        Me.frmTrig.Controls.Add(Me.lblEdge)
        Me.frmTrig.Controls.Add(Me._lblTrgDataNum_0)
        Me.frmTrig.Controls.Add(Me._lblTrgDataNum_1)
        Me.frmTrig.Controls.Add(Me._lblTrgDataNum_2)
        Me.frmTrig.Controls.Add(Me._lblTrgDataNum_3)
        Me.frmTrig.Controls.Add(Me._lblTrigUnit_1)
        Me.frmTrig.Controls.Add(Me._lblTrigUnit_0)
        Me.frmTrig.Controls.Add(Me._lblTrigUnit_2)
        Me.frmTrig.Controls.Add(Me._lblTrigUnit_3)
        Me.frmTrig.Controls.Add(Me.lblPretrig)
        Me.frmTrig.Controls.Add(Me._lblTrigUnit_4)
        Me.frmTrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTrig.Location = New System.Drawing.Point(8, 296)
        Me.frmTrig.Name = "frmTrig"
        Me.frmTrig.Padding = New System.Windows.Forms.Padding(0)
        Me.frmTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTrig.Size = New System.Drawing.Size(638, 177)
        Me.frmTrig.TabIndex = 55
        Me.frmTrig.TabStop = False
        Me.frmTrig.Text = "トリガ条件設定"
        '
        'txtPreTrigPer
        '
        Me.txtPreTrigPer.Location = New System.Drawing.Point(532, 40)
        Me.txtPreTrigPer.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtPreTrigPer.Name = "txtPreTrigPer"
        Me.txtPreTrigPer.Size = New System.Drawing.Size(53, 19)
        Me.txtPreTrigPer.TabIndex = 96
        Me.txtPreTrigPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_udcTrigLebel_3
        '
        Me._udcTrigLebel_3.Location = New System.Drawing.Point(264, 139)
        Me._udcTrigLebel_3.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me._udcTrigLebel_3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._udcTrigLebel_3.Name = "_udcTrigLebel_3"
        Me._udcTrigLebel_3.Size = New System.Drawing.Size(57, 19)
        Me._udcTrigLebel_3.TabIndex = 91
        Me._udcTrigLebel_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._udcTrigLebel_3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_udcTrigLebel_2
        '
        Me._udcTrigLebel_2.Location = New System.Drawing.Point(264, 104)
        Me._udcTrigLebel_2.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me._udcTrigLebel_2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._udcTrigLebel_2.Name = "_udcTrigLebel_2"
        Me._udcTrigLebel_2.Size = New System.Drawing.Size(56, 19)
        Me._udcTrigLebel_2.TabIndex = 90
        Me._udcTrigLebel_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._udcTrigLebel_2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_udcTrigLebel_1
        '
        Me._udcTrigLebel_1.Location = New System.Drawing.Point(264, 74)
        Me._udcTrigLebel_1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me._udcTrigLebel_1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._udcTrigLebel_1.Name = "_udcTrigLebel_1"
        Me._udcTrigLebel_1.Size = New System.Drawing.Size(57, 19)
        Me._udcTrigLebel_1.TabIndex = 89
        Me._udcTrigLebel_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._udcTrigLebel_1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_udcTrigLebel_0
        '
        Me._udcTrigLebel_0.Location = New System.Drawing.Point(264, 39)
        Me._udcTrigLebel_0.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me._udcTrigLebel_0.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._udcTrigLebel_0.Name = "_udcTrigLebel_0"
        Me._udcTrigLebel_0.Size = New System.Drawing.Size(56, 19)
        Me._udcTrigLebel_0.TabIndex = 88
        Me._udcTrigLebel_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._udcTrigLebel_0.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_chkTrigEnb_3
        '
        Me._chkTrigEnb_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkTrigEnb_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkTrigEnb_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkTrigEnb_3.Location = New System.Drawing.Point(64, 140)
        Me._chkTrigEnb_3.Name = "_chkTrigEnb_3"
        Me._chkTrigEnb_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkTrigEnb_3.Size = New System.Drawing.Size(17, 17)
        Me._chkTrigEnb_3.TabIndex = 16
        Me._chkTrigEnb_3.UseVisualStyleBackColor = False
        '
        '_chkTrigEnb_2
        '
        Me._chkTrigEnb_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkTrigEnb_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkTrigEnb_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkTrigEnb_2.Location = New System.Drawing.Point(64, 107)
        Me._chkTrigEnb_2.Name = "_chkTrigEnb_2"
        Me._chkTrigEnb_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkTrigEnb_2.Size = New System.Drawing.Size(17, 17)
        Me._chkTrigEnb_2.TabIndex = 15
        Me._chkTrigEnb_2.UseVisualStyleBackColor = False
        '
        '_chkTrigEnb_1
        '
        Me._chkTrigEnb_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkTrigEnb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkTrigEnb_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkTrigEnb_1.Location = New System.Drawing.Point(64, 74)
        Me._chkTrigEnb_1.Name = "_chkTrigEnb_1"
        Me._chkTrigEnb_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkTrigEnb_1.Size = New System.Drawing.Size(17, 17)
        Me._chkTrigEnb_1.TabIndex = 14
        Me._chkTrigEnb_1.UseVisualStyleBackColor = False
        '
        '_chkTrigEnb_0
        '
        Me._chkTrigEnb_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkTrigEnb_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkTrigEnb_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkTrigEnb_0.Location = New System.Drawing.Point(64, 41)
        Me._chkTrigEnb_0.Name = "_chkTrigEnb_0"
        Me._chkTrigEnb_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkTrigEnb_0.Size = New System.Drawing.Size(17, 17)
        Me._chkTrigEnb_0.TabIndex = 13
        Me._chkTrigEnb_0.UseVisualStyleBackColor = False
        '
        '_cmbTrigEdgeType_1
        '
        Me._cmbTrigEdgeType_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigEdgeType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigEdgeType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigEdgeType_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbTrigEdgeType_1.Location = New System.Drawing.Point(368, 73)
        Me._cmbTrigEdgeType_1.Name = "_cmbTrigEdgeType_1"
        Me._cmbTrigEdgeType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigEdgeType_1.Size = New System.Drawing.Size(137, 20)
        Me._cmbTrigEdgeType_1.TabIndex = 22
        '
        '_cmbTrigEdgeType_0
        '
        Me._cmbTrigEdgeType_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigEdgeType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigEdgeType_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigEdgeType_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbTrigEdgeType_0.Location = New System.Drawing.Point(368, 40)
        Me._cmbTrigEdgeType_0.Name = "_cmbTrigEdgeType_0"
        Me._cmbTrigEdgeType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigEdgeType_0.Size = New System.Drawing.Size(137, 20)
        Me._cmbTrigEdgeType_0.TabIndex = 21
        '
        '_cmbTrigEdgeType_2
        '
        Me._cmbTrigEdgeType_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigEdgeType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigEdgeType_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigEdgeType_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbTrigEdgeType_2.Location = New System.Drawing.Point(368, 105)
        Me._cmbTrigEdgeType_2.Name = "_cmbTrigEdgeType_2"
        Me._cmbTrigEdgeType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigEdgeType_2.Size = New System.Drawing.Size(137, 20)
        Me._cmbTrigEdgeType_2.TabIndex = 23
        '
        '_cmbTrigEdgeType_3
        '
        Me._cmbTrigEdgeType_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigEdgeType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigEdgeType_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigEdgeType_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbTrigEdgeType_3.Location = New System.Drawing.Point(368, 138)
        Me._cmbTrigEdgeType_3.Name = "_cmbTrigEdgeType_3"
        Me._cmbTrigEdgeType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigEdgeType_3.Size = New System.Drawing.Size(137, 20)
        Me._cmbTrigEdgeType_3.TabIndex = 24
        '
        'frmTrigAndOr
        '
        Me.frmTrigAndOr.BackColor = System.Drawing.SystemColors.Control
        Me.frmTrigAndOr.Controls.Add(Me._optTrigType_1)
        Me.frmTrigAndOr.Controls.Add(Me._optTrigType_0)
        Me.frmTrigAndOr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTrigAndOr.Location = New System.Drawing.Point(520, 80)
        Me.frmTrigAndOr.Name = "frmTrigAndOr"
        Me.frmTrigAndOr.Padding = New System.Windows.Forms.Padding(0)
        Me.frmTrigAndOr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTrigAndOr.Size = New System.Drawing.Size(110, 65)
        Me.frmTrigAndOr.TabIndex = 56
        Me.frmTrigAndOr.TabStop = False
        Me.frmTrigAndOr.Text = "トリガ条件"
        '
        '_optTrigType_1
        '
        Me._optTrigType_1.BackColor = System.Drawing.SystemColors.Control
        Me._optTrigType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTrigType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTrigType_1.Location = New System.Drawing.Point(16, 40)
        Me._optTrigType_1.Name = "_optTrigType_1"
        Me._optTrigType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTrigType_1.Size = New System.Drawing.Size(49, 22)
        Me._optTrigType_1.TabIndex = 27
        Me._optTrigType_1.TabStop = True
        Me._optTrigType_1.Text = "AND"
        Me._optTrigType_1.UseVisualStyleBackColor = False
        '
        '_optTrigType_0
        '
        Me._optTrigType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optTrigType_0.Checked = True
        Me._optTrigType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTrigType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTrigType_0.Location = New System.Drawing.Point(16, 16)
        Me._optTrigType_0.Name = "_optTrigType_0"
        Me._optTrigType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTrigType_0.Size = New System.Drawing.Size(49, 18)
        Me._optTrigType_0.TabIndex = 26
        Me._optTrigType_0.TabStop = True
        Me._optTrigType_0.Text = "OR"
        Me._optTrigType_0.UseVisualStyleBackColor = False
        '
        'lblTrigEnb
        '
        Me.lblTrigEnb.AutoSize = True
        Me.lblTrigEnb.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrigEnb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrigEnb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrigEnb.Location = New System.Drawing.Point(61, 24)
        Me.lblTrigEnb.Name = "lblTrigEnb"
        Me.lblTrigEnb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrigEnb.Size = New System.Drawing.Size(29, 12)
        Me.lblTrigEnb.TabIndex = 87
        Me.lblTrigEnb.Text = "有効"
        Me.lblTrigEnb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTrigData
        '
        Me.lblTrigData.AutoSize = True
        Me.lblTrigData.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrigData.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrigData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrigData.Location = New System.Drawing.Point(120, 24)
        Me.lblTrigData.Name = "lblTrigData"
        Me.lblTrigData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrigData.Size = New System.Drawing.Size(57, 12)
        Me.lblTrigData.TabIndex = 84
        Me.lblTrigData.Text = "測定データ"
        Me.lblTrigData.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrigName_3
        '
        Me._lblTrigName_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigName_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblTrigName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigName_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigName_3.Location = New System.Drawing.Point(88, 140)
        Me._lblTrigName_3.Name = "_lblTrigName_3"
        Me._lblTrigName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigName_3.Size = New System.Drawing.Size(165, 17)
        Me._lblTrigName_3.TabIndex = 83
        '
        '_lblTrigName_2
        '
        Me._lblTrigName_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigName_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblTrigName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigName_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigName_2.Location = New System.Drawing.Point(88, 107)
        Me._lblTrigName_2.Name = "_lblTrigName_2"
        Me._lblTrigName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigName_2.Size = New System.Drawing.Size(165, 17)
        Me._lblTrigName_2.TabIndex = 82
        '
        '_lblTrigName_1
        '
        Me._lblTrigName_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigName_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblTrigName_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigName_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigName_1.Location = New System.Drawing.Point(88, 75)
        Me._lblTrigName_1.Name = "_lblTrigName_1"
        Me._lblTrigName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigName_1.Size = New System.Drawing.Size(165, 17)
        Me._lblTrigName_1.TabIndex = 81
        '
        '_lblTrigName_0
        '
        Me._lblTrigName_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigName_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblTrigName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigName_0.Location = New System.Drawing.Point(88, 41)
        Me._lblTrigName_0.Name = "_lblTrigName_0"
        Me._lblTrigName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigName_0.Size = New System.Drawing.Size(165, 17)
        Me._lblTrigName_0.TabIndex = 80
        '
        'lblTrig
        '
        Me.lblTrig.AutoSize = True
        Me.lblTrig.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrig.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrig.Location = New System.Drawing.Point(240, 24)
        Me.lblTrig.Name = "lblTrig"
        Me.lblTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrig.Size = New System.Drawing.Size(59, 12)
        Me.lblTrig.TabIndex = 73
        Me.lblTrig.Text = "トリガレベル"
        Me.lblTrig.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEdge
        '
        Me.lblEdge.AutoSize = True
        Me.lblEdge.BackColor = System.Drawing.SystemColors.Control
        Me.lblEdge.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEdge.Location = New System.Drawing.Point(400, 24)
        Me.lblEdge.Name = "lblEdge"
        Me.lblEdge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdge.Size = New System.Drawing.Size(57, 12)
        Me.lblEdge.TabIndex = 72
        Me.lblEdge.Text = "エッジタイプ"
        Me.lblEdge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblTrgDataNum_0
        '
        Me._lblTrgDataNum_0.AutoSize = True
        Me._lblTrgDataNum_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrgDataNum_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrgDataNum_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrgDataNum_0.Location = New System.Drawing.Point(16, 43)
        Me._lblTrgDataNum_0.Name = "_lblTrgDataNum_0"
        Me._lblTrgDataNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrgDataNum_0.Size = New System.Drawing.Size(41, 12)
        Me._lblTrgDataNum_0.TabIndex = 71
        Me._lblTrgDataNum_0.Text = "データ１"
        '
        '_lblTrgDataNum_1
        '
        Me._lblTrgDataNum_1.AutoSize = True
        Me._lblTrgDataNum_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrgDataNum_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrgDataNum_1.ForeColor = System.Drawing.Color.Red
        Me._lblTrgDataNum_1.Location = New System.Drawing.Point(16, 77)
        Me._lblTrgDataNum_1.Name = "_lblTrgDataNum_1"
        Me._lblTrgDataNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrgDataNum_1.Size = New System.Drawing.Size(41, 12)
        Me._lblTrgDataNum_1.TabIndex = 70
        Me._lblTrgDataNum_1.Text = "データ２"
        '
        '_lblTrgDataNum_2
        '
        Me._lblTrgDataNum_2.AutoSize = True
        Me._lblTrgDataNum_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrgDataNum_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrgDataNum_2.ForeColor = System.Drawing.Color.Blue
        Me._lblTrgDataNum_2.Location = New System.Drawing.Point(16, 109)
        Me._lblTrgDataNum_2.Name = "_lblTrgDataNum_2"
        Me._lblTrgDataNum_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrgDataNum_2.Size = New System.Drawing.Size(41, 12)
        Me._lblTrgDataNum_2.TabIndex = 69
        Me._lblTrgDataNum_2.Text = "データ３"
        '
        '_lblTrgDataNum_3
        '
        Me._lblTrgDataNum_3.AutoSize = True
        Me._lblTrgDataNum_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrgDataNum_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrgDataNum_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._lblTrgDataNum_3.Location = New System.Drawing.Point(16, 142)
        Me._lblTrgDataNum_3.Name = "_lblTrgDataNum_3"
        Me._lblTrgDataNum_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrgDataNum_3.Size = New System.Drawing.Size(41, 12)
        Me._lblTrgDataNum_3.TabIndex = 68
        Me._lblTrgDataNum_3.Text = "データ４"
        '
        '_lblTrigUnit_1
        '
        Me._lblTrigUnit_1.AutoSize = True
        Me._lblTrigUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigUnit_1.Location = New System.Drawing.Point(326, 76)
        Me._lblTrigUnit_1.Name = "_lblTrigUnit_1"
        Me._lblTrigUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigUnit_1.Size = New System.Drawing.Size(11, 12)
        Me._lblTrigUnit_1.TabIndex = 67
        Me._lblTrigUnit_1.Text = "%"
        '
        '_lblTrigUnit_0
        '
        Me._lblTrigUnit_0.AutoSize = True
        Me._lblTrigUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigUnit_0.Location = New System.Drawing.Point(326, 43)
        Me._lblTrigUnit_0.Name = "_lblTrigUnit_0"
        Me._lblTrigUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigUnit_0.Size = New System.Drawing.Size(11, 12)
        Me._lblTrigUnit_0.TabIndex = 66
        Me._lblTrigUnit_0.Text = "%"
        '
        '_lblTrigUnit_2
        '
        Me._lblTrigUnit_2.AutoSize = True
        Me._lblTrigUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigUnit_2.Location = New System.Drawing.Point(326, 108)
        Me._lblTrigUnit_2.Name = "_lblTrigUnit_2"
        Me._lblTrigUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigUnit_2.Size = New System.Drawing.Size(11, 12)
        Me._lblTrigUnit_2.TabIndex = 65
        Me._lblTrigUnit_2.Text = "%"
        '
        '_lblTrigUnit_3
        '
        Me._lblTrigUnit_3.AutoSize = True
        Me._lblTrigUnit_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigUnit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigUnit_3.Location = New System.Drawing.Point(326, 141)
        Me._lblTrigUnit_3.Name = "_lblTrigUnit_3"
        Me._lblTrigUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigUnit_3.Size = New System.Drawing.Size(11, 12)
        Me._lblTrigUnit_3.TabIndex = 64
        Me._lblTrigUnit_3.Text = "%"
        '
        'lblPretrig
        '
        Me.lblPretrig.AutoSize = True
        Me.lblPretrig.BackColor = System.Drawing.SystemColors.Control
        Me.lblPretrig.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPretrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPretrig.Location = New System.Drawing.Point(528, 24)
        Me.lblPretrig.Name = "lblPretrig"
        Me.lblPretrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPretrig.Size = New System.Drawing.Size(46, 12)
        Me.lblPretrig.TabIndex = 63
        Me.lblPretrig.Text = "プリトリガ"
        Me.lblPretrig.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblTrigUnit_4
        '
        Me._lblTrigUnit_4.AutoSize = True
        Me._lblTrigUnit_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrigUnit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrigUnit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrigUnit_4.Location = New System.Drawing.Point(592, 43)
        Me._lblTrigUnit_4.Name = "_lblTrigUnit_4"
        Me._lblTrigUnit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrigUnit_4.Size = New System.Drawing.Size(11, 12)
        Me._lblTrigUnit_4.TabIndex = 62
        Me._lblTrigUnit_4.Text = "%"
        Me._lblTrigUnit_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSaveFileType
        '
        Me.frmSaveFileType.BackColor = System.Drawing.SystemColors.Control
        Me.frmSaveFileType.Controls.Add(Me._optSaveFileType_1)
        Me.frmSaveFileType.Controls.Add(Me._optSaveFileType_0)
        Me.frmSaveFileType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSaveFileType.Location = New System.Drawing.Point(320, 16)
        Me.frmSaveFileType.Name = "frmSaveFileType"
        Me.frmSaveFileType.Padding = New System.Windows.Forms.Padding(0)
        Me.frmSaveFileType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSaveFileType.Size = New System.Drawing.Size(137, 89)
        Me.frmSaveFileType.TabIndex = 54
        Me.frmSaveFileType.TabStop = False
        Me.frmSaveFileType.Text = "保存ファイル形式"
        '
        '_optSaveFileType_1
        '
        Me._optSaveFileType_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSaveFileType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSaveFileType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSaveFileType_1.Location = New System.Drawing.Point(16, 24)
        Me._optSaveFileType_1.Name = "_optSaveFileType_1"
        Me._optSaveFileType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSaveFileType_1.Size = New System.Drawing.Size(65, 17)
        Me._optSaveFileType_1.TabIndex = 28
        Me._optSaveFileType_1.TabStop = True
        Me._optSaveFileType_1.Text = "csv"
        Me._optSaveFileType_1.UseVisualStyleBackColor = False
        '
        '_optSaveFileType_0
        '
        Me._optSaveFileType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSaveFileType_0.Checked = True
        Me._optSaveFileType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSaveFileType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSaveFileType_0.Location = New System.Drawing.Point(16, 56)
        Me._optSaveFileType_0.Name = "_optSaveFileType_0"
        Me._optSaveFileType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSaveFileType_0.Size = New System.Drawing.Size(73, 17)
        Me._optSaveFileType_0.TabIndex = 29
        Me._optSaveFileType_0.TabStop = True
        Me._optSaveFileType_0.Text = "Excel"
        Me._optSaveFileType_0.UseVisualStyleBackColor = False
        '
        'tmrMoniData
        '
        Me.tmrMoniData.Interval = 200
        '
        'frmMeaType
        '
        Me.frmMeaType.BackColor = System.Drawing.SystemColors.Control
        Me.frmMeaType.Controls.Add(Me._optMeaMode_1)
        Me.frmMeaType.Controls.Add(Me._optMeaMode_0)
        Me.frmMeaType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMeaType.Location = New System.Drawing.Point(712, 304)
        Me.frmMeaType.Name = "frmMeaType"
        Me.frmMeaType.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMeaType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMeaType.Size = New System.Drawing.Size(129, 89)
        Me.frmMeaType.TabIndex = 46
        Me.frmMeaType.TabStop = False
        Me.frmMeaType.Text = "計測タイプ"
        Me.frmMeaType.Visible = False
        '
        '_optMeaMode_1
        '
        Me._optMeaMode_1.BackColor = System.Drawing.SystemColors.Control
        Me._optMeaMode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMeaMode_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optMeaMode_1.Location = New System.Drawing.Point(16, 56)
        Me._optMeaMode_1.Name = "_optMeaMode_1"
        Me._optMeaMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optMeaMode_1.Size = New System.Drawing.Size(89, 17)
        Me._optMeaMode_1.TabIndex = 48
        Me._optMeaMode_1.TabStop = True
        Me._optMeaMode_1.Text = "連続計測"
        Me._optMeaMode_1.UseVisualStyleBackColor = False
        '
        '_optMeaMode_0
        '
        Me._optMeaMode_0.BackColor = System.Drawing.SystemColors.Control
        Me._optMeaMode_0.Checked = True
        Me._optMeaMode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMeaMode_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optMeaMode_0.Location = New System.Drawing.Point(16, 24)
        Me._optMeaMode_0.Name = "_optMeaMode_0"
        Me._optMeaMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optMeaMode_0.Size = New System.Drawing.Size(89, 17)
        Me._optMeaMode_0.TabIndex = 47
        Me._optMeaMode_0.TabStop = True
        Me._optMeaMode_0.Text = "トリガ計測"
        Me._optMeaMode_0.UseVisualStyleBackColor = False
        '
        'frmMeaData
        '
        Me.frmMeaData.BackColor = System.Drawing.SystemColors.Control
        Me.frmMeaData.Controls.Add(Me.cmdSelTrigDout)
        Me.frmMeaData.Controls.Add(Me.cmdSelFlow)
        Me.frmMeaData.Controls.Add(Me._cmbMeaData_3)
        Me.frmMeaData.Controls.Add(Me._cmbMeaData_2)
        Me.frmMeaData.Controls.Add(Me._cmbMeaData_1)
        Me.frmMeaData.Controls.Add(Me._cmbMeaData_0)
        Me.frmMeaData.Controls.Add(Me._lblDataNum_3)
        Me.frmMeaData.Controls.Add(Me._lblDataNum_2)
        Me.frmMeaData.Controls.Add(Me._lblDataNum_1)
        Me.frmMeaData.Controls.Add(Me._lblDataNum_0)
        Me.frmMeaData.Controls.Add(Me._lblMeaDataUnit_0)
        Me.frmMeaData.Controls.Add(Me._lblMeaDataUnit_1)
        Me.frmMeaData.Controls.Add(Me._lblMeaDataUnit_2)
        Me.frmMeaData.Controls.Add(Me._lblMeaDataUnit_3)
        Me.frmMeaData.Controls.Add(Me._lblValue_0)
        Me.frmMeaData.Controls.Add(Me._lblValue_1)
        Me.frmMeaData.Controls.Add(Me._lblValue_2)
        Me.frmMeaData.Controls.Add(Me._lblValue_3)
        Me.frmMeaData.Controls.Add(Me.ShapeContainer1)
        Me.frmMeaData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMeaData.Location = New System.Drawing.Point(8, 112)
        Me.frmMeaData.Name = "frmMeaData"
        Me.frmMeaData.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMeaData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMeaData.Size = New System.Drawing.Size(449, 169)
        Me.frmMeaData.TabIndex = 34
        Me.frmMeaData.TabStop = False
        Me.frmMeaData.Text = "測定データ"
        '
        'cmdSelTrigDout
        '
        Me.cmdSelTrigDout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTrigDout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelTrigDout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTrigDout.Location = New System.Drawing.Point(344, 117)
        Me.cmdSelTrigDout.Name = "cmdSelTrigDout"
        Me.cmdSelTrigDout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelTrigDout.Size = New System.Drawing.Size(97, 33)
        Me.cmdSelTrigDout.TabIndex = 12
        Me.cmdSelTrigDout.Text = "出力信号選択"
        Me.cmdSelTrigDout.UseVisualStyleBackColor = False
        Me.cmdSelTrigDout.Visible = False
        '
        'cmdSelFlow
        '
        Me.cmdSelFlow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelFlow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelFlow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelFlow.Location = New System.Drawing.Point(344, 72)
        Me.cmdSelFlow.Name = "cmdSelFlow"
        Me.cmdSelFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelFlow.Size = New System.Drawing.Size(97, 25)
        Me.cmdSelFlow.TabIndex = 11
        Me.cmdSelFlow.Text = "流量選択"
        Me.cmdSelFlow.UseVisualStyleBackColor = False
        Me.cmdSelFlow.Visible = False
        '
        '_cmbMeaData_3
        '
        Me._cmbMeaData_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbMeaData_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbMeaData_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbMeaData_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbMeaData_3.Location = New System.Drawing.Point(72, 122)
        Me._cmbMeaData_3.Name = "_cmbMeaData_3"
        Me._cmbMeaData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbMeaData_3.Size = New System.Drawing.Size(164, 20)
        Me._cmbMeaData_3.TabIndex = 10
        '
        '_cmbMeaData_2
        '
        Me._cmbMeaData_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbMeaData_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbMeaData_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbMeaData_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbMeaData_2.Location = New System.Drawing.Point(72, 89)
        Me._cmbMeaData_2.Name = "_cmbMeaData_2"
        Me._cmbMeaData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbMeaData_2.Size = New System.Drawing.Size(164, 20)
        Me._cmbMeaData_2.TabIndex = 9
        '
        '_cmbMeaData_1
        '
        Me._cmbMeaData_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbMeaData_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbMeaData_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbMeaData_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbMeaData_1.Location = New System.Drawing.Point(72, 57)
        Me._cmbMeaData_1.Name = "_cmbMeaData_1"
        Me._cmbMeaData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbMeaData_1.Size = New System.Drawing.Size(164, 20)
        Me._cmbMeaData_1.TabIndex = 8
        '
        '_cmbMeaData_0
        '
        Me._cmbMeaData_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbMeaData_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbMeaData_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbMeaData_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbMeaData_0.Location = New System.Drawing.Point(72, 24)
        Me._cmbMeaData_0.Name = "_cmbMeaData_0"
        Me._cmbMeaData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbMeaData_0.Size = New System.Drawing.Size(164, 20)
        Me._cmbMeaData_0.TabIndex = 7
        '
        '_lblDataNum_3
        '
        Me._lblDataNum_3.AutoSize = True
        Me._lblDataNum_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblDataNum_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDataNum_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._lblDataNum_3.Location = New System.Drawing.Point(16, 126)
        Me._lblDataNum_3.Name = "_lblDataNum_3"
        Me._lblDataNum_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDataNum_3.Size = New System.Drawing.Size(41, 12)
        Me._lblDataNum_3.TabIndex = 53
        Me._lblDataNum_3.Text = "データ４"
        '
        '_lblDataNum_2
        '
        Me._lblDataNum_2.AutoSize = True
        Me._lblDataNum_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblDataNum_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDataNum_2.ForeColor = System.Drawing.Color.Blue
        Me._lblDataNum_2.Location = New System.Drawing.Point(16, 93)
        Me._lblDataNum_2.Name = "_lblDataNum_2"
        Me._lblDataNum_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDataNum_2.Size = New System.Drawing.Size(41, 12)
        Me._lblDataNum_2.TabIndex = 52
        Me._lblDataNum_2.Text = "データ３"
        '
        '_lblDataNum_1
        '
        Me._lblDataNum_1.AutoSize = True
        Me._lblDataNum_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblDataNum_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDataNum_1.ForeColor = System.Drawing.Color.Red
        Me._lblDataNum_1.Location = New System.Drawing.Point(16, 61)
        Me._lblDataNum_1.Name = "_lblDataNum_1"
        Me._lblDataNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDataNum_1.Size = New System.Drawing.Size(41, 12)
        Me._lblDataNum_1.TabIndex = 51
        Me._lblDataNum_1.Text = "データ２"
        '
        '_lblDataNum_0
        '
        Me._lblDataNum_0.AutoSize = True
        Me._lblDataNum_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblDataNum_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDataNum_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDataNum_0.Location = New System.Drawing.Point(16, 28)
        Me._lblDataNum_0.Name = "_lblDataNum_0"
        Me._lblDataNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDataNum_0.Size = New System.Drawing.Size(41, 12)
        Me._lblDataNum_0.TabIndex = 50
        Me._lblDataNum_0.Text = "データ１"
        '
        '_lblMeaDataUnit_0
        '
        Me._lblMeaDataUnit_0.AutoSize = True
        Me._lblMeaDataUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblMeaDataUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMeaDataUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMeaDataUnit_0.Location = New System.Drawing.Point(296, 28)
        Me._lblMeaDataUnit_0.Name = "_lblMeaDataUnit_0"
        Me._lblMeaDataUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMeaDataUnit_0.Size = New System.Drawing.Size(9, 12)
        Me._lblMeaDataUnit_0.TabIndex = 42
        Me._lblMeaDataUnit_0.Text = "_"
        '
        '_lblMeaDataUnit_1
        '
        Me._lblMeaDataUnit_1.AutoSize = True
        Me._lblMeaDataUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblMeaDataUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMeaDataUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMeaDataUnit_1.Location = New System.Drawing.Point(296, 61)
        Me._lblMeaDataUnit_1.Name = "_lblMeaDataUnit_1"
        Me._lblMeaDataUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMeaDataUnit_1.Size = New System.Drawing.Size(9, 12)
        Me._lblMeaDataUnit_1.TabIndex = 41
        Me._lblMeaDataUnit_1.Text = "_"
        '
        '_lblMeaDataUnit_2
        '
        Me._lblMeaDataUnit_2.AutoSize = True
        Me._lblMeaDataUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblMeaDataUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMeaDataUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMeaDataUnit_2.Location = New System.Drawing.Point(296, 93)
        Me._lblMeaDataUnit_2.Name = "_lblMeaDataUnit_2"
        Me._lblMeaDataUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMeaDataUnit_2.Size = New System.Drawing.Size(9, 12)
        Me._lblMeaDataUnit_2.TabIndex = 40
        Me._lblMeaDataUnit_2.Text = "_"
        '
        '_lblMeaDataUnit_3
        '
        Me._lblMeaDataUnit_3.AutoSize = True
        Me._lblMeaDataUnit_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblMeaDataUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMeaDataUnit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMeaDataUnit_3.Location = New System.Drawing.Point(296, 126)
        Me._lblMeaDataUnit_3.Name = "_lblMeaDataUnit_3"
        Me._lblMeaDataUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMeaDataUnit_3.Size = New System.Drawing.Size(9, 12)
        Me._lblMeaDataUnit_3.TabIndex = 39
        Me._lblMeaDataUnit_3.Text = "_"
        '
        '_lblValue_0
        '
        Me._lblValue_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_0.Location = New System.Drawing.Point(242, 26)
        Me._lblValue_0.Name = "_lblValue_0"
        Me._lblValue_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_0.Size = New System.Drawing.Size(45, 17)
        Me._lblValue_0.TabIndex = 38
        Me._lblValue_0.Text = "0"
        Me._lblValue_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblValue_1
        '
        Me._lblValue_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_1.Location = New System.Drawing.Point(242, 59)
        Me._lblValue_1.Name = "_lblValue_1"
        Me._lblValue_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_1.Size = New System.Drawing.Size(45, 17)
        Me._lblValue_1.TabIndex = 37
        Me._lblValue_1.Text = "0"
        Me._lblValue_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblValue_2
        '
        Me._lblValue_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_2.Location = New System.Drawing.Point(242, 91)
        Me._lblValue_2.Name = "_lblValue_2"
        Me._lblValue_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_2.Size = New System.Drawing.Size(45, 17)
        Me._lblValue_2.TabIndex = 36
        Me._lblValue_2.Text = "0"
        Me._lblValue_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblValue_3
        '
        Me._lblValue_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblValue_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblValue_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblValue_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblValue_3.Location = New System.Drawing.Point(242, 124)
        Me._lblValue_3.Name = "_lblValue_3"
        Me._lblValue_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblValue_3.Size = New System.Drawing.Size(45, 17)
        Me._lblValue_3.TabIndex = 35
        Me._lblValue_3.Text = "0"
        Me._lblValue_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmMea
        '
        Me.frmMea.BackColor = System.Drawing.SystemColors.Control
        Me.frmMea.Controls.Add(Me.txtSamplingTime)
        Me.frmMea.Controls.Add(Me.lblMeaTotalTime)
        Me.frmMea.Controls.Add(Me.lblSampling)
        Me.frmMea.Controls.Add(Me._Label4_2)
        Me.frmMea.Controls.Add(Me.lblMaxTime)
        Me.frmMea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMea.Location = New System.Drawing.Point(8, 16)
        Me.frmMea.Name = "frmMea"
        Me.frmMea.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMea.Size = New System.Drawing.Size(305, 89)
        Me.frmMea.TabIndex = 0
        Me.frmMea.TabStop = False
        Me.frmMea.Text = "計測時間"
        '
        'txtSamplingTime
        '
        Me.txtSamplingTime.Location = New System.Drawing.Point(138, 21)
        Me.txtSamplingTime.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtSamplingTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSamplingTime.Name = "txtSamplingTime"
        Me.txtSamplingTime.Size = New System.Drawing.Size(82, 19)
        Me.txtSamplingTime.TabIndex = 50
        Me.txtSamplingTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSamplingTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMeaTotalTime
        '
        Me.lblMeaTotalTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeaTotalTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeaTotalTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMeaTotalTime.Location = New System.Drawing.Point(8, 58)
        Me.lblMeaTotalTime.Name = "lblMeaTotalTime"
        Me.lblMeaTotalTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeaTotalTime.Size = New System.Drawing.Size(123, 17)
        Me.lblMeaTotalTime.TabIndex = 45
        Me.lblMeaTotalTime.Text = "計測時間"
        Me.lblMeaTotalTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSampling
        '
        Me.lblSampling.BackColor = System.Drawing.SystemColors.Control
        Me.lblSampling.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSampling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSampling.Location = New System.Drawing.Point(8, 24)
        Me.lblSampling.Name = "lblSampling"
        Me.lblSampling.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSampling.Size = New System.Drawing.Size(123, 17)
        Me.lblSampling.TabIndex = 44
        Me.lblSampling.Text = "サンプリング時間"
        Me.lblSampling.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label4_2
        '
        Me._Label4_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_2.Location = New System.Drawing.Point(226, 24)
        Me._Label4_2.Name = "_Label4_2"
        Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_2.Size = New System.Drawing.Size(43, 17)
        Me._Label4_2.TabIndex = 43
        Me._Label4_2.Text = "msec"
        '
        'lblMaxTime
        '
        Me.lblMaxTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMaxTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaxTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaxTime.Location = New System.Drawing.Point(138, 56)
        Me.lblMaxTime.Name = "lblMaxTime"
        Me.lblMaxTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaxTime.Size = New System.Drawing.Size(119, 20)
        Me.lblMaxTime.TabIndex = 33
        Me.lblMaxTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(688, 408)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(93, 17)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Controller Type"
        Me.Label3.Visible = False
        '
        'frmMeasure
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(865, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmbContType)
        Me.Controls.Add(Me.frmMeaOperate)
        Me.Controls.Add(Me.frmSaveFile)
        Me.Controls.Add(Me.frmTrig)
        Me.Controls.Add(Me.frmSaveFileType)
        Me.Controls.Add(Me.frmMeaType)
        Me.Controls.Add(Me.frmMeaData)
        Me.Controls.Add(Me.frmMea)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(94, 88)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(881, 517)
        Me.Name = "frmMeasure"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DORRITOR Hybrid-Win[Measure EcoRich/SuperUnit]"
        Me.frmMeaOperate.ResumeLayout(False)
        Me.frmMeaOperate.PerformLayout()
        Me.frmSaveFile.ResumeLayout(False)
        Me.frmSaveFile.PerformLayout()
        Me.frmTrig.ResumeLayout(False)
        Me.frmTrig.PerformLayout()
        CType(Me.txtPreTrigPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcTrigLebel_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcTrigLebel_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcTrigLebel_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._udcTrigLebel_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmTrigAndOr.ResumeLayout(False)
        Me.frmSaveFileType.ResumeLayout(False)
        Me.frmMeaType.ResumeLayout(False)
        Me.frmMeaData.ResumeLayout(False)
        Me.frmMeaData.PerformLayout()
        Me.frmMea.ResumeLayout(False)
        CType(Me.txtSamplingTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
