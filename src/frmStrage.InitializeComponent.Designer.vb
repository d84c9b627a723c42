Partial Class frmStrage
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStrage))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbScaleAxsisY = New System.Windows.Forms.ComboBox()
        Me.tmrGraphDraw = New System.Windows.Forms.Timer(Me.components)
        Me.framDriveSetting = New System.Windows.Forms.GroupBox()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.btnSetDrive = New System.Windows.Forms.Button()
        Me.cmbDrive = New System.Windows.Forms.ComboBox()
        Me.lblDriveSetRange = New System.Windows.Forms.Label()
        Me.lblTargetTemp = New System.Windows.Forms.Label()
        Me.lblSetDrive = New System.Windows.Forms.Label()
        Me.framDrive = New System.Windows.Forms.GroupBox()
        Me.lblValueNow = New System.Windows.Forms.Label()
        Me.lblAlarm = New System.Windows.Forms.Label()
        Me.lblDrive = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblTargetAbsValue = New System.Windows.Forms.Label()
        Me.lblTargetAbsUnit = New System.Windows.Forms.Label()
        Me.lblTargetAbs = New System.Windows.Forms.Label()
        Me.lblDriveUnitNow = New System.Windows.Forms.Label()
        Me.lblTargetTempNow = New System.Windows.Forms.Label()
        Me.lblAlarmName = New System.Windows.Forms.Label()
        Me.lblDriveName = New System.Windows.Forms.Label()
        Me.lblTargetAbs2 = New System.Windows.Forms.Label()
        Me.framSpe = New System.Windows.Forms.GroupBox()
        Me.flxSpe = New System.Windows.Forms.DataGridView()
        Me.framMoni = New System.Windows.Forms.GroupBox()
        Me.flxMoni = New System.Windows.Forms.DataGridView()
        Me.frmSaveFile = New System.Windows.Forms.GroupBox()
        Me.txtSaveFileName = New System.Windows.Forms.TextBox()
        Me.txtSaveFolder = New System.Windows.Forms.TextBox()
        Me.btnSetFolder = New System.Windows.Forms.Button()
        Me.lblSaveFileFolder = New System.Windows.Forms.Label()
        Me.lblSaveFileName = New System.Windows.Forms.Label()
        Me.framSampleInterval = New System.Windows.Forms.GroupBox()
        Me.txtSampleInterval = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbSampleMode = New System.Windows.Forms.ComboBox()
        Me.cmbContType = New System.Windows.Forms.ComboBox()
        Me.tmrMoniData = New System.Windows.Forms.Timer(Me.components)
        Me.sldAxisY = New System.Windows.Forms.VScrollBar()
        Me.framGraph = New System.Windows.Forms.GroupBox()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnRedraw = New System.Windows.Forms.Button()
        Me.btnGraphClr = New System.Windows.Forms.Button()
        Me.btnResetZoom = New System.Windows.Forms.Button()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.PicInfo_ctrl = New System.Windows.Forms.PictureBox()
        Me.FramZoom = New System.Windows.Forms.GroupBox()
        Me.btnReduceY = New System.Windows.Forms.Button()
        Me.btnReduceX = New System.Windows.Forms.Button()
        Me.btnZoomY = New System.Windows.Forms.Button()
        Me.btnZoomX = New System.Windows.Forms.Button()
        Me.lblZoomX = New System.Windows.Forms.Label()
        Me.lblZoomY = New System.Windows.Forms.Label()
        Me.framCursor = New System.Windows.Forms.GroupBox()
        Me._optCursorKind_1 = New System.Windows.Forms.RadioButton()
        Me._optCursorKind_0 = New System.Windows.Forms.RadioButton()
        Me.btnCursorVisible = New System.Windows.Forms.Button()
        Me.btnCursorInvisible = New System.Windows.Forms.Button()
        Me._lblCursorUnit_2 = New System.Windows.Forms.Label()
        Me._lblCursorUnit_1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblCursorA = New System.Windows.Forms.Label()
        Me.lblCursorB = New System.Windows.Forms.Label()
        Me.lblCursorB_A = New System.Windows.Forms.Label()
        Me._lblCursorUnit_0 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.picScaleY_ctrl = New System.Windows.Forms.PictureBox()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.picScaleX_ctrl = New System.Windows.Forms.PictureBox()
        Me.framMeasure = New System.Windows.Forms.GroupBox()
        Me.btnCommStart = New System.Windows.Forms.Button()
        Me.btnCommStop = New System.Windows.Forms.Button()
        Me.btnSampleStop = New System.Windows.Forms.Button()
        Me.btnSampleStart = New System.Windows.Forms.Button()
        Me.cmbScaleAxsisX = New System.Windows.Forms.ComboBox()
        Me.sldAxisX = New System.Windows.Forms.HScrollBar()
        Me.frameTrig = New System.Windows.Forms.GroupBox()
        Me.txtPreTrig = New System.Windows.Forms.TextBox()
        Me._optTrigJouken_2 = New System.Windows.Forms.RadioButton()
        Me._optTrigJouken_1 = New System.Windows.Forms.RadioButton()
        Me._optTrigJouken_0 = New System.Windows.Forms.RadioButton()
        Me._cmbTrigEdge_1 = New System.Windows.Forms.ComboBox()
        Me._txtTrigValue_1 = New System.Windows.Forms.TextBox()
        Me._cmbTrigCH_1 = New System.Windows.Forms.ComboBox()
        Me._cmbTrigCH_0 = New System.Windows.Forms.ComboBox()
        Me._txtTrigValue_0 = New System.Windows.Forms.TextBox()
        Me._cmbTrigEdge_0 = New System.Windows.Forms.ComboBox()
        Me._lblTrig_1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._lblTrig_0 = New System.Windows.Forms.Label()
        Me.lblTrigType = New System.Windows.Forms.Label()
        Me.lblTrigCH = New System.Windows.Forms.Label()
        Me.lblTrigValue = New System.Windows.Forms.Label()
        Me.lblPreTrig = New System.Windows.Forms.Label()
        Me.lblTrigCondition = New System.Windows.Forms.Label()
        Me.frameFile = New System.Windows.Forms.GroupBox()
        Me.txtReadFile = New System.Windows.Forms.TextBox()
        Me.txtFileInfo = New System.Windows.Forms.TextBox()
        Me.btnFileSave = New System.Windows.Forms.Button()
        Me.btnFileRead = New System.Windows.Forms.Button()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.lblFileInfo = New System.Windows.Forms.Label()
        Me.frameSamplie = New System.Windows.Forms.GroupBox()
        Me.dlgSaveFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgSaveFileFont = New System.Windows.Forms.FontDialog()
        Me.dlgSaveFileColor = New System.Windows.Forms.ColorDialog()
        Me.dlgSaveFilePrint = New System.Windows.Forms.PrintDialog()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.dlgOpenFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Picture5 = New System.Windows.Forms.Panel()
        Me.picInfoY_ctrl = New System.Windows.Forms.PictureBox()
        Me.picTemp_ctrl = New System.Windows.Forms.PictureBox()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblCountName = New System.Windows.Forms.Label()
        Me.lblTimeGraphName = New System.Windows.Forms.Label()
        Me.lblTimeGraphTotal = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblOverWriteCount = New System.Windows.Forms.Label()
        Me.lblSamplingStat = New System.Windows.Forms.Label()
        Me.lbl = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSampleMode = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblPmax = New System.Windows.Forms.Label()
        Me.lblVmax = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbTrigCH = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbTrigEdge = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblCursorUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTrig = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lineCursor = New LineShapeArray(Me.components)
        Me.lineCursorY = New LineShapeArray(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._lineCursor_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._lineCursor_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._lineCursorY_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._lineCursorY_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.optCursorKind = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optTrigJouken = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtTrigValue = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picGraph_ctrl = New System.Windows.Forms.PictureBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.lblVlcState = New System.Windows.Forms.Label()
        Me.lblVlcStateLamp = New System.Windows.Forms.Label()
        Me.lblVlc = New System.Windows.Forms.Label()
        Me.framDriveSetting.SuspendLayout()
        Me.framDrive.SuspendLayout()
        Me.framSpe.SuspendLayout()
        CType(Me.flxSpe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.framMoni.SuspendLayout()
        CType(Me.flxMoni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSaveFile.SuspendLayout()
        Me.framSampleInterval.SuspendLayout()
        Me.framGraph.SuspendLayout()
        Me.Picture4.SuspendLayout()
        CType(Me.PicInfo_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FramZoom.SuspendLayout()
        Me.framCursor.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.picScaleY_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture2.SuspendLayout()
        CType(Me.picScaleX_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.framMeasure.SuspendLayout()
        Me.frameTrig.SuspendLayout()
        Me.frameFile.SuspendLayout()
        Me.Picture5.SuspendLayout()
        CType(Me.picInfoY_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTemp_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTrigCH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTrigEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCursorUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTrig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lineCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lineCursorY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCursorKind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTrigJouken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrigValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picGraph_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbScaleAxsisY
        '
        Me.cmbScaleAxsisY.BackColor = System.Drawing.SystemColors.Window
        Me.cmbScaleAxsisY.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbScaleAxsisY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScaleAxsisY.Enabled = False
        Me.cmbScaleAxsisY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbScaleAxsisY.Location = New System.Drawing.Point(600, 584)
        Me.cmbScaleAxsisY.Name = "cmbScaleAxsisY"
        Me.cmbScaleAxsisY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbScaleAxsisY.Size = New System.Drawing.Size(41, 20)
        Me.cmbScaleAxsisY.TabIndex = 14
        Me.cmbScaleAxsisY.Visible = False
        '
        'tmrGraphDraw
        '
        Me.tmrGraphDraw.Interval = 1
        '
        'framDriveSetting
        '
        Me.framDriveSetting.BackColor = System.Drawing.SystemColors.Control
        Me.framDriveSetting.Controls.Add(Me.txtValue)
        Me.framDriveSetting.Controls.Add(Me.btnSetDrive)
        Me.framDriveSetting.Controls.Add(Me.cmbDrive)
        Me.framDriveSetting.Controls.Add(Me.lblDriveSetRange)
        Me.framDriveSetting.Controls.Add(Me.lblTargetTemp)
        Me.framDriveSetting.Controls.Add(Me.lblSetDrive)
        Me.framDriveSetting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framDriveSetting.Location = New System.Drawing.Point(296, 8)
        Me.framDriveSetting.Name = "framDriveSetting"
        Me.framDriveSetting.Padding = New System.Windows.Forms.Padding(0)
        Me.framDriveSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framDriveSetting.Size = New System.Drawing.Size(297, 97)
        Me.framDriveSetting.TabIndex = 109
        Me.framDriveSetting.TabStop = False
        Me.framDriveSetting.Text = "運転モード設定"
        '
        'txtValue
        '
        Me.txtValue.AcceptsReturn = True
        Me.txtValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValue.Location = New System.Drawing.Point(88, 45)
        Me.txtValue.MaxLength = 4
        Me.txtValue.Name = "txtValue"
        Me.txtValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValue.Size = New System.Drawing.Size(49, 19)
        Me.txtValue.TabIndex = 112
        '
        'btnSetDrive
        '
        Me.btnSetDrive.BackColor = System.Drawing.SystemColors.Control
        Me.btnSetDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSetDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSetDrive.Location = New System.Drawing.Point(224, 64)
        Me.btnSetDrive.Name = "btnSetDrive"
        Me.btnSetDrive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSetDrive.Size = New System.Drawing.Size(65, 25)
        Me.btnSetDrive.TabIndex = 111
        Me.btnSetDrive.Text = "設定"
        Me.btnSetDrive.UseVisualStyleBackColor = False
        '
        'cmbDrive
        '
        Me.cmbDrive.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDrive.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDrive.Location = New System.Drawing.Point(88, 20)
        Me.cmbDrive.Name = "cmbDrive"
        Me.cmbDrive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDrive.Size = New System.Drawing.Size(201, 20)
        Me.cmbDrive.TabIndex = 110
        '
        'lblDriveSetRange
        '
        Me.lblDriveSetRange.AutoSize = True
        Me.lblDriveSetRange.BackColor = System.Drawing.SystemColors.Control
        Me.lblDriveSetRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDriveSetRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDriveSetRange.Location = New System.Drawing.Point(144, 48)
        Me.lblDriveSetRange.Name = "lblDriveSetRange"
        Me.lblDriveSetRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDriveSetRange.Size = New System.Drawing.Size(37, 12)
        Me.lblDriveSetRange.TabIndex = 118
        Me.lblDriveSetRange.Text = "Range"
        '
        'lblTargetTemp
        '
        Me.lblTargetTemp.BackColor = System.Drawing.SystemColors.Control
        Me.lblTargetTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTargetTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTargetTemp.Location = New System.Drawing.Point(8, 49)
        Me.lblTargetTemp.Name = "lblTargetTemp"
        Me.lblTargetTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTargetTemp.Size = New System.Drawing.Size(79, 16)
        Me.lblTargetTemp.TabIndex = 114
        Me.lblTargetTemp.Text = "目標温度"
        Me.lblTargetTemp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSetDrive
        '
        Me.lblSetDrive.BackColor = System.Drawing.SystemColors.Control
        Me.lblSetDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSetDrive.Location = New System.Drawing.Point(6, 24)
        Me.lblSetDrive.Name = "lblSetDrive"
        Me.lblSetDrive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetDrive.Size = New System.Drawing.Size(81, 12)
        Me.lblSetDrive.TabIndex = 113
        Me.lblSetDrive.Text = "運転モード"
        Me.lblSetDrive.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'framDrive
        '
        Me.framDrive.BackColor = System.Drawing.SystemColors.Control
        Me.framDrive.Controls.Add(Me.lblValueNow)
        Me.framDrive.Controls.Add(Me.lblAlarm)
        Me.framDrive.Controls.Add(Me.lblDrive)
        Me.framDrive.Controls.Add(Me.Label11)
        Me.framDrive.Controls.Add(Me.lblTargetAbsValue)
        Me.framDrive.Controls.Add(Me.lblTargetAbsUnit)
        Me.framDrive.Controls.Add(Me.lblTargetAbs)
        Me.framDrive.Controls.Add(Me.lblDriveUnitNow)
        Me.framDrive.Controls.Add(Me.lblTargetTempNow)
        Me.framDrive.Controls.Add(Me.lblAlarmName)
        Me.framDrive.Controls.Add(Me.lblDriveName)
        Me.framDrive.Controls.Add(Me.lblTargetAbs2)
        Me.framDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framDrive.Location = New System.Drawing.Point(8, 8)
        Me.framDrive.Name = "framDrive"
        Me.framDrive.Padding = New System.Windows.Forms.Padding(0)
        Me.framDrive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framDrive.Size = New System.Drawing.Size(281, 97)
        Me.framDrive.TabIndex = 93
        Me.framDrive.TabStop = False
        Me.framDrive.Text = "現在状態"
        '
        'lblValueNow
        '
        Me.lblValueNow.BackColor = System.Drawing.SystemColors.Control
        Me.lblValueNow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValueNow.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblValueNow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValueNow.Location = New System.Drawing.Point(72, 48)
        Me.lblValueNow.Name = "lblValueNow"
        Me.lblValueNow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblValueNow.Size = New System.Drawing.Size(49, 17)
        Me.lblValueNow.TabIndex = 135
        '
        'lblAlarm
        '
        Me.lblAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.lblAlarm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlarm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlarm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlarm.Location = New System.Drawing.Point(72, 72)
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarm.Size = New System.Drawing.Size(201, 20)
        Me.lblAlarm.TabIndex = 134
        '
        'lblDrive
        '
        Me.lblDrive.BackColor = System.Drawing.SystemColors.Control
        Me.lblDrive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDrive.Location = New System.Drawing.Point(72, 22)
        Me.lblDrive.Name = "lblDrive"
        Me.lblDrive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrive.Size = New System.Drawing.Size(201, 17)
        Me.lblDrive.TabIndex = 133
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(162, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(9, 12)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = "("
        '
        'lblTargetAbsValue
        '
        Me.lblTargetAbsValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTargetAbsValue.AutoSize = True
        Me.lblTargetAbsValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblTargetAbsValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTargetAbsValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTargetAbsValue.Location = New System.Drawing.Point(215, 50)
        Me.lblTargetAbsValue.Name = "lblTargetAbsValue"
        Me.lblTargetAbsValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTargetAbsValue.Size = New System.Drawing.Size(0, 12)
        Me.lblTargetAbsValue.TabIndex = 130
        Me.lblTargetAbsValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTargetAbsUnit
        '
        Me.lblTargetAbsUnit.AutoSize = True
        Me.lblTargetAbsUnit.BackColor = System.Drawing.SystemColors.Control
        Me.lblTargetAbsUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTargetAbsUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTargetAbsUnit.Location = New System.Drawing.Point(239, 50)
        Me.lblTargetAbsUnit.Name = "lblTargetAbsUnit"
        Me.lblTargetAbsUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTargetAbsUnit.Size = New System.Drawing.Size(0, 12)
        Me.lblTargetAbsUnit.TabIndex = 129
        '
        'lblTargetAbs
        '
        Me.lblTargetAbs.AutoSize = True
        Me.lblTargetAbs.BackColor = System.Drawing.SystemColors.Control
        Me.lblTargetAbs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTargetAbs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTargetAbs.Location = New System.Drawing.Point(169, 50)
        Me.lblTargetAbs.Name = "lblTargetAbs"
        Me.lblTargetAbs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTargetAbs.Size = New System.Drawing.Size(47, 12)
        Me.lblTargetAbs.TabIndex = 128
        Me.lblTargetAbs.Text = "絶対値："
        '
        'lblDriveUnitNow
        '
        Me.lblDriveUnitNow.AutoSize = True
        Me.lblDriveUnitNow.BackColor = System.Drawing.SystemColors.Control
        Me.lblDriveUnitNow.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDriveUnitNow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDriveUnitNow.Location = New System.Drawing.Point(128, 50)
        Me.lblDriveUnitNow.Name = "lblDriveUnitNow"
        Me.lblDriveUnitNow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDriveUnitNow.Size = New System.Drawing.Size(0, 12)
        Me.lblDriveUnitNow.TabIndex = 121
        '
        'lblTargetTempNow
        '
        Me.lblTargetTempNow.BackColor = System.Drawing.SystemColors.Control
        Me.lblTargetTempNow.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTargetTempNow.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTargetTempNow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTargetTempNow.Location = New System.Drawing.Point(5, 46)
        Me.lblTargetTempNow.Name = "lblTargetTempNow"
        Me.lblTargetTempNow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTargetTempNow.Size = New System.Drawing.Size(65, 20)
        Me.lblTargetTempNow.TabIndex = 119
        Me.lblTargetTempNow.Text = "目標"
        Me.lblTargetTempNow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlarmName
        '
        Me.lblAlarmName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAlarmName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlarmName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlarmName.Location = New System.Drawing.Point(5, 76)
        Me.lblAlarmName.Name = "lblAlarmName"
        Me.lblAlarmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarmName.Size = New System.Drawing.Size(65, 12)
        Me.lblAlarmName.TabIndex = 116
        Me.lblAlarmName.Text = "運転状態"
        Me.lblAlarmName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDriveName
        '
        Me.lblDriveName.BackColor = System.Drawing.SystemColors.Control
        Me.lblDriveName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDriveName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDriveName.Location = New System.Drawing.Point(5, 24)
        Me.lblDriveName.Name = "lblDriveName"
        Me.lblDriveName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDriveName.Size = New System.Drawing.Size(65, 12)
        Me.lblDriveName.TabIndex = 108
        Me.lblDriveName.Text = "運転モード"
        Me.lblDriveName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTargetAbs2
        '
        Me.lblTargetAbs2.AutoSize = True
        Me.lblTargetAbs2.BackColor = System.Drawing.SystemColors.Control
        Me.lblTargetAbs2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTargetAbs2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTargetAbs2.Location = New System.Drawing.Point(269, 50)
        Me.lblTargetAbs2.Name = "lblTargetAbs2"
        Me.lblTargetAbs2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTargetAbs2.Size = New System.Drawing.Size(9, 12)
        Me.lblTargetAbs2.TabIndex = 131
        Me.lblTargetAbs2.Text = ")"
        '
        'framSpe
        '
        Me.framSpe.BackColor = System.Drawing.SystemColors.Control
        Me.framSpe.Controls.Add(Me.flxSpe)
        Me.framSpe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framSpe.Location = New System.Drawing.Point(616, 251)
        Me.framSpe.Name = "framSpe"
        Me.framSpe.Padding = New System.Windows.Forms.Padding(0)
        Me.framSpe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framSpe.Size = New System.Drawing.Size(353, 313)
        Me.framSpe.TabIndex = 105
        Me.framSpe.TabStop = False
        Me.framSpe.Text = "特殊モニタデータ"
        '
        'flxSpe
        '
        Me.flxSpe.AllowUserToAddRows = False
        Me.flxSpe.AllowUserToDeleteRows = False
        Me.flxSpe.AllowUserToResizeColumns = False
        Me.flxSpe.AllowUserToResizeRows = False
        Me.flxSpe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxSpe.ColumnHeadersVisible = False
        Me.flxSpe.Location = New System.Drawing.Point(12, 16)
        Me.flxSpe.Name = "flxSpe"
        Me.flxSpe.ReadOnly = True
        Me.flxSpe.RowHeadersVisible = False
        Me.flxSpe.RowTemplate.Height = 21
        Me.flxSpe.Size = New System.Drawing.Size(313, 283)
        Me.flxSpe.TabIndex = 107
        '
        'framMoni
        '
        Me.framMoni.BackColor = System.Drawing.SystemColors.Control
        Me.framMoni.Controls.Add(Me.flxMoni)
        Me.framMoni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framMoni.Location = New System.Drawing.Point(616, 8)
        Me.framMoni.Name = "framMoni"
        Me.framMoni.Padding = New System.Windows.Forms.Padding(0)
        Me.framMoni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framMoni.Size = New System.Drawing.Size(353, 200)
        Me.framMoni.TabIndex = 103
        Me.framMoni.TabStop = False
        Me.framMoni.Text = "モニタデータ"
        '
        'flxMoni
        '
        Me.flxMoni.AllowUserToAddRows = False
        Me.flxMoni.AllowUserToDeleteRows = False
        Me.flxMoni.AllowUserToResizeColumns = False
        Me.flxMoni.AllowUserToResizeRows = False
        Me.flxMoni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxMoni.ColumnHeadersVisible = False
        Me.flxMoni.Location = New System.Drawing.Point(12, 15)
        Me.flxMoni.Name = "flxMoni"
        Me.flxMoni.ReadOnly = True
        Me.flxMoni.RowHeadersVisible = False
        Me.flxMoni.RowTemplate.Height = 21
        Me.flxMoni.Size = New System.Drawing.Size(313, 173)
        Me.flxMoni.TabIndex = 105
        '
        'frmSaveFile
        '
        Me.frmSaveFile.BackColor = System.Drawing.SystemColors.Control
        Me.frmSaveFile.Controls.Add(Me.txtSaveFileName)
        Me.frmSaveFile.Controls.Add(Me.txtSaveFolder)
        Me.frmSaveFile.Controls.Add(Me.btnSetFolder)
        Me.frmSaveFile.Controls.Add(Me.lblSaveFileFolder)
        Me.frmSaveFile.Controls.Add(Me.lblSaveFileName)
        Me.frmSaveFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSaveFile.Location = New System.Drawing.Point(8, 112)
        Me.frmSaveFile.Name = "frmSaveFile"
        Me.frmSaveFile.Padding = New System.Windows.Forms.Padding(0)
        Me.frmSaveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSaveFile.Size = New System.Drawing.Size(585, 49)
        Me.frmSaveFile.TabIndex = 95
        Me.frmSaveFile.TabStop = False
        Me.frmSaveFile.Text = "保存ファイル"
        '
        'txtSaveFileName
        '
        Me.txtSaveFileName.AcceptsReturn = True
        Me.txtSaveFileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSaveFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSaveFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSaveFileName.Location = New System.Drawing.Point(64, 16)
        Me.txtSaveFileName.MaxLength = 0
        Me.txtSaveFileName.Name = "txtSaveFileName"
        Me.txtSaveFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSaveFileName.Size = New System.Drawing.Size(161, 19)
        Me.txtSaveFileName.TabIndex = 98
        '
        'txtSaveFolder
        '
        Me.txtSaveFolder.AcceptsReturn = True
        Me.txtSaveFolder.BackColor = System.Drawing.SystemColors.Window
        Me.txtSaveFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSaveFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSaveFolder.Location = New System.Drawing.Point(288, 16)
        Me.txtSaveFolder.MaxLength = 0
        Me.txtSaveFolder.Name = "txtSaveFolder"
        Me.txtSaveFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSaveFolder.Size = New System.Drawing.Size(233, 19)
        Me.txtSaveFolder.TabIndex = 97
        '
        'btnSetFolder
        '
        Me.btnSetFolder.BackColor = System.Drawing.SystemColors.Control
        Me.btnSetFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSetFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSetFolder.Location = New System.Drawing.Point(520, 13)
        Me.btnSetFolder.Name = "btnSetFolder"
        Me.btnSetFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSetFolder.Size = New System.Drawing.Size(49, 25)
        Me.btnSetFolder.TabIndex = 96
        Me.btnSetFolder.Text = "参照"
        Me.btnSetFolder.UseVisualStyleBackColor = False
        '
        'lblSaveFileFolder
        '
        Me.lblSaveFileFolder.AutoSize = True
        Me.lblSaveFileFolder.BackColor = System.Drawing.SystemColors.Control
        Me.lblSaveFileFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveFileFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveFileFolder.Location = New System.Drawing.Point(240, 19)
        Me.lblSaveFileFolder.Name = "lblSaveFileFolder"
        Me.lblSaveFileFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveFileFolder.Size = New System.Drawing.Size(40, 12)
        Me.lblSaveFileFolder.TabIndex = 100
        Me.lblSaveFileFolder.Text = "フォルダ"
        '
        'lblSaveFileName
        '
        Me.lblSaveFileName.AutoSize = True
        Me.lblSaveFileName.BackColor = System.Drawing.SystemColors.Control
        Me.lblSaveFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaveFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaveFileName.Location = New System.Drawing.Point(6, 19)
        Me.lblSaveFileName.Name = "lblSaveFileName"
        Me.lblSaveFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaveFileName.Size = New System.Drawing.Size(51, 12)
        Me.lblSaveFileName.TabIndex = 99
        Me.lblSaveFileName.Text = "ファイル名"
        '
        'framSampleInterval
        '
        Me.framSampleInterval.BackColor = System.Drawing.SystemColors.Control
        Me.framSampleInterval.Controls.Add(Me.txtSampleInterval)
        Me.framSampleInterval.Controls.Add(Me.Label15)
        Me.framSampleInterval.Controls.Add(Me.Label7)
        Me.framSampleInterval.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framSampleInterval.Location = New System.Drawing.Point(8, 168)
        Me.framSampleInterval.Name = "framSampleInterval"
        Me.framSampleInterval.Padding = New System.Windows.Forms.Padding(0)
        Me.framSampleInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framSampleInterval.Size = New System.Drawing.Size(130, 57)
        Me.framSampleInterval.TabIndex = 94
        Me.framSampleInterval.TabStop = False
        Me.framSampleInterval.Text = "測定条件"
        '
        'txtSampleInterval
        '
        Me.txtSampleInterval.AcceptsReturn = True
        Me.txtSampleInterval.BackColor = System.Drawing.SystemColors.Window
        Me.txtSampleInterval.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSampleInterval.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSampleInterval.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtSampleInterval.Location = New System.Drawing.Point(14, 24)
        Me.txtSampleInterval.MaxLength = 3
        Me.txtSampleInterval.Name = "txtSampleInterval"
        Me.txtSampleInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSampleInterval.Size = New System.Drawing.Size(41, 19)
        Me.txtSampleInterval.TabIndex = 133
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(85, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(37, 12)
        Me.Label15.TabIndex = 134
        Me.Label15.Text = "(1-60)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(63, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(27, 12)
        Me.Label7.TabIndex = 117
        Me.Label7.Text = "sec "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbSampleMode
        '
        Me.cmbSampleMode.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSampleMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSampleMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSampleMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSampleMode.Location = New System.Drawing.Point(664, 688)
        Me.cmbSampleMode.Name = "cmbSampleMode"
        Me.cmbSampleMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSampleMode.Size = New System.Drawing.Size(121, 20)
        Me.cmbSampleMode.TabIndex = 85
        Me.cmbSampleMode.Visible = False
        '
        'cmbContType
        '
        Me.cmbContType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbContType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbContType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbContType.Location = New System.Drawing.Point(752, 440)
        Me.cmbContType.Name = "cmbContType"
        Me.cmbContType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbContType.Size = New System.Drawing.Size(169, 20)
        Me.cmbContType.TabIndex = 83
        Me.cmbContType.TabStop = False
        Me.cmbContType.Visible = False
        '
        'tmrMoniData
        '
        Me.tmrMoniData.Interval = 1000
        '
        'sldAxisY
        '
        Me.sldAxisY.Cursor = System.Windows.Forms.Cursors.Default
        Me.sldAxisY.LargeChange = 50
        Me.sldAxisY.Location = New System.Drawing.Point(586, 256)
        Me.sldAxisY.Maximum = 1000
        Me.sldAxisY.Name = "sldAxisY"
        Me.sldAxisY.Size = New System.Drawing.Size(17, 273)
        Me.sldAxisY.SmallChange = 5
        Me.sldAxisY.TabIndex = 12
        Me.sldAxisY.TabStop = True
        '
        'framGraph
        '
        Me.framGraph.BackColor = System.Drawing.SystemColors.Control
        Me.framGraph.Controls.Add(Me.btnCopy)
        Me.framGraph.Controls.Add(Me.btnRedraw)
        Me.framGraph.Controls.Add(Me.btnGraphClr)
        Me.framGraph.Controls.Add(Me.btnResetZoom)
        Me.framGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framGraph.Location = New System.Drawing.Point(616, 248)
        Me.framGraph.Name = "framGraph"
        Me.framGraph.Padding = New System.Windows.Forms.Padding(0)
        Me.framGraph.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framGraph.Size = New System.Drawing.Size(161, 81)
        Me.framGraph.TabIndex = 78
        Me.framGraph.TabStop = False
        Me.framGraph.Text = "グラフ"
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.SystemColors.Control
        Me.btnCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCopy.Location = New System.Drawing.Point(80, 48)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCopy.Size = New System.Drawing.Size(65, 25)
        Me.btnCopy.TabIndex = 124
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'btnRedraw
        '
        Me.btnRedraw.BackColor = System.Drawing.SystemColors.Control
        Me.btnRedraw.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRedraw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRedraw.Location = New System.Drawing.Point(16, 16)
        Me.btnRedraw.Name = "btnRedraw"
        Me.btnRedraw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRedraw.Size = New System.Drawing.Size(65, 25)
        Me.btnRedraw.TabIndex = 81
        Me.btnRedraw.Text = "再描画"
        Me.btnRedraw.UseVisualStyleBackColor = False
        '
        'btnGraphClr
        '
        Me.btnGraphClr.BackColor = System.Drawing.SystemColors.Control
        Me.btnGraphClr.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnGraphClr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGraphClr.Location = New System.Drawing.Point(80, 16)
        Me.btnGraphClr.Name = "btnGraphClr"
        Me.btnGraphClr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnGraphClr.Size = New System.Drawing.Size(65, 25)
        Me.btnGraphClr.TabIndex = 80
        Me.btnGraphClr.Text = "クリア"
        Me.btnGraphClr.UseVisualStyleBackColor = False
        '
        'btnResetZoom
        '
        Me.btnResetZoom.BackColor = System.Drawing.SystemColors.Control
        Me.btnResetZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnResetZoom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnResetZoom.Location = New System.Drawing.Point(16, 48)
        Me.btnResetZoom.Name = "btnResetZoom"
        Me.btnResetZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnResetZoom.Size = New System.Drawing.Size(65, 25)
        Me.btnResetZoom.TabIndex = 79
        Me.btnResetZoom.Text = "Scale Init"
        Me.btnResetZoom.UseVisualStyleBackColor = False
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.SystemColors.Control
        Me.Picture4.Controls.Add(Me.PicInfo_ctrl)
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture4.Location = New System.Drawing.Point(43, 243)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(534, 16)
        Me.Picture4.TabIndex = 40
        Me.Picture4.TabStop = True
        '
        'PicInfo_ctrl
        '
        Me.PicInfo_ctrl.BackColor = System.Drawing.SystemColors.Control
        Me.PicInfo_ctrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicInfo_ctrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicInfo_ctrl.Location = New System.Drawing.Point(0, 0)
        Me.PicInfo_ctrl.Name = "PicInfo_ctrl"
        Me.PicInfo_ctrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicInfo_ctrl.Size = New System.Drawing.Size(537, 16)
        Me.PicInfo_ctrl.TabIndex = 41
        Me.PicInfo_ctrl.TabStop = False
        '
        'FramZoom
        '
        Me.FramZoom.BackColor = System.Drawing.SystemColors.Control
        Me.FramZoom.Controls.Add(Me.btnReduceY)
        Me.FramZoom.Controls.Add(Me.btnReduceX)
        Me.FramZoom.Controls.Add(Me.btnZoomY)
        Me.FramZoom.Controls.Add(Me.btnZoomX)
        Me.FramZoom.Controls.Add(Me.lblZoomX)
        Me.FramZoom.Controls.Add(Me.lblZoomY)
        Me.FramZoom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FramZoom.Location = New System.Drawing.Point(784, 248)
        Me.FramZoom.Name = "FramZoom"
        Me.FramZoom.Padding = New System.Windows.Forms.Padding(0)
        Me.FramZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FramZoom.Size = New System.Drawing.Size(169, 81)
        Me.FramZoom.TabIndex = 57
        Me.FramZoom.TabStop = False
        Me.FramZoom.Text = "Zoom"
        '
        'btnReduceY
        '
        Me.btnReduceY.BackColor = System.Drawing.SystemColors.Control
        Me.btnReduceY.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnReduceY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnReduceY.Location = New System.Drawing.Point(112, 48)
        Me.btnReduceY.Name = "btnReduceY"
        Me.btnReduceY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnReduceY.Size = New System.Drawing.Size(49, 25)
        Me.btnReduceY.TabIndex = 61
        Me.btnReduceY.Text = "-"
        Me.btnReduceY.UseVisualStyleBackColor = False
        '
        'btnReduceX
        '
        Me.btnReduceX.BackColor = System.Drawing.SystemColors.Control
        Me.btnReduceX.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnReduceX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnReduceX.Location = New System.Drawing.Point(112, 16)
        Me.btnReduceX.Name = "btnReduceX"
        Me.btnReduceX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnReduceX.Size = New System.Drawing.Size(49, 25)
        Me.btnReduceX.TabIndex = 60
        Me.btnReduceX.Text = "-"
        Me.btnReduceX.UseVisualStyleBackColor = False
        '
        'btnZoomY
        '
        Me.btnZoomY.BackColor = System.Drawing.SystemColors.Control
        Me.btnZoomY.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnZoomY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZoomY.Location = New System.Drawing.Point(64, 48)
        Me.btnZoomY.Name = "btnZoomY"
        Me.btnZoomY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnZoomY.Size = New System.Drawing.Size(49, 25)
        Me.btnZoomY.TabIndex = 59
        Me.btnZoomY.Text = "+"
        Me.btnZoomY.UseVisualStyleBackColor = False
        '
        'btnZoomX
        '
        Me.btnZoomX.BackColor = System.Drawing.SystemColors.Control
        Me.btnZoomX.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnZoomX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZoomX.Location = New System.Drawing.Point(64, 16)
        Me.btnZoomX.Name = "btnZoomX"
        Me.btnZoomX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnZoomX.Size = New System.Drawing.Size(49, 25)
        Me.btnZoomX.TabIndex = 58
        Me.btnZoomX.Text = "+"
        Me.btnZoomX.UseVisualStyleBackColor = False
        '
        'lblZoomX
        '
        Me.lblZoomX.AutoSize = True
        Me.lblZoomX.BackColor = System.Drawing.SystemColors.Control
        Me.lblZoomX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZoomX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZoomX.Location = New System.Drawing.Point(8, 24)
        Me.lblZoomX.Name = "lblZoomX"
        Me.lblZoomX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZoomX.Size = New System.Drawing.Size(39, 12)
        Me.lblZoomX.TabIndex = 63
        Me.lblZoomX.Text = "X Axis"
        '
        'lblZoomY
        '
        Me.lblZoomY.AutoSize = True
        Me.lblZoomY.BackColor = System.Drawing.SystemColors.Control
        Me.lblZoomY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZoomY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZoomY.Location = New System.Drawing.Point(8, 56)
        Me.lblZoomY.Name = "lblZoomY"
        Me.lblZoomY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZoomY.Size = New System.Drawing.Size(52, 12)
        Me.lblZoomY.TabIndex = 62
        Me.lblZoomY.Text = "パーセント"
        '
        'framCursor
        '
        Me.framCursor.BackColor = System.Drawing.SystemColors.Control
        Me.framCursor.Controls.Add(Me._optCursorKind_1)
        Me.framCursor.Controls.Add(Me._optCursorKind_0)
        Me.framCursor.Controls.Add(Me.btnCursorVisible)
        Me.framCursor.Controls.Add(Me.btnCursorInvisible)
        Me.framCursor.Controls.Add(Me._lblCursorUnit_2)
        Me.framCursor.Controls.Add(Me._lblCursorUnit_1)
        Me.framCursor.Controls.Add(Me.Label12)
        Me.framCursor.Controls.Add(Me.Label17)
        Me.framCursor.Controls.Add(Me.Label18)
        Me.framCursor.Controls.Add(Me.lblCursorA)
        Me.framCursor.Controls.Add(Me.lblCursorB)
        Me.framCursor.Controls.Add(Me.lblCursorB_A)
        Me.framCursor.Controls.Add(Me._lblCursorUnit_0)
        Me.framCursor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framCursor.Location = New System.Drawing.Point(616, 333)
        Me.framCursor.Name = "framCursor"
        Me.framCursor.Padding = New System.Windows.Forms.Padding(0)
        Me.framCursor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framCursor.Size = New System.Drawing.Size(233, 81)
        Me.framCursor.TabIndex = 45
        Me.framCursor.TabStop = False
        Me.framCursor.Text = "カーソル"
        '
        '_optCursorKind_1
        '
        Me._optCursorKind_1.BackColor = System.Drawing.SystemColors.Control
        Me._optCursorKind_1.Checked = True
        Me._optCursorKind_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCursorKind_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCursorKind.SetIndex(Me._optCursorKind_1, CType(1, Short))
        Me._optCursorKind_1.Location = New System.Drawing.Point(8, 24)
        Me._optCursorKind_1.Name = "_optCursorKind_1"
        Me._optCursorKind_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCursorKind_1.Size = New System.Drawing.Size(73, 17)
        Me._optCursorKind_1.TabIndex = 73
        Me._optCursorKind_1.TabStop = True
        Me._optCursorKind_1.Text = "Vertical"
        Me._optCursorKind_1.UseVisualStyleBackColor = False
        '
        '_optCursorKind_0
        '
        Me._optCursorKind_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCursorKind_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCursorKind_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCursorKind.SetIndex(Me._optCursorKind_0, CType(0, Short))
        Me._optCursorKind_0.Location = New System.Drawing.Point(8, 47)
        Me._optCursorKind_0.Name = "_optCursorKind_0"
        Me._optCursorKind_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCursorKind_0.Size = New System.Drawing.Size(73, 17)
        Me._optCursorKind_0.TabIndex = 72
        Me._optCursorKind_0.TabStop = True
        Me._optCursorKind_0.Text = "パーセント"
        Me._optCursorKind_0.UseVisualStyleBackColor = False
        '
        'btnCursorVisible
        '
        Me.btnCursorVisible.BackColor = System.Drawing.SystemColors.Control
        Me.btnCursorVisible.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCursorVisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCursorVisible.Location = New System.Drawing.Point(84, 16)
        Me.btnCursorVisible.Name = "btnCursorVisible"
        Me.btnCursorVisible.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCursorVisible.Size = New System.Drawing.Size(41, 25)
        Me.btnCursorVisible.TabIndex = 47
        Me.btnCursorVisible.Text = "ON"
        Me.btnCursorVisible.UseVisualStyleBackColor = False
        '
        'btnCursorInvisible
        '
        Me.btnCursorInvisible.BackColor = System.Drawing.SystemColors.Control
        Me.btnCursorInvisible.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCursorInvisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCursorInvisible.Location = New System.Drawing.Point(84, 48)
        Me.btnCursorInvisible.Name = "btnCursorInvisible"
        Me.btnCursorInvisible.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCursorInvisible.Size = New System.Drawing.Size(41, 25)
        Me.btnCursorInvisible.TabIndex = 46
        Me.btnCursorInvisible.Text = "OFF"
        Me.btnCursorInvisible.UseVisualStyleBackColor = False
        '
        '_lblCursorUnit_2
        '
        Me._lblCursorUnit_2.AutoSize = True
        Me._lblCursorUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblCursorUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCursorUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCursorUnit.SetIndex(Me._lblCursorUnit_2, CType(2, Short))
        Me._lblCursorUnit_2.Location = New System.Drawing.Point(208, 57)
        Me._lblCursorUnit_2.Name = "_lblCursorUnit_2"
        Me._lblCursorUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCursorUnit_2.Size = New System.Drawing.Size(20, 12)
        Me._lblCursorUnit_2.TabIndex = 75
        Me._lblCursorUnit_2.Text = CURSORUnitX
        '
        '_lblCursorUnit_1
        '
        Me._lblCursorUnit_1.AutoSize = True
        Me._lblCursorUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblCursorUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCursorUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCursorUnit.SetIndex(Me._lblCursorUnit_1, CType(1, Short))
        Me._lblCursorUnit_1.Location = New System.Drawing.Point(208, 39)
        Me._lblCursorUnit_1.Name = "_lblCursorUnit_1"
        Me._lblCursorUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCursorUnit_1.Size = New System.Drawing.Size(20, 12)
        Me._lblCursorUnit_1.TabIndex = 74
        Me._lblCursorUnit_1.Text = CURSORUnitX
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(139, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(13, 12)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "B"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(139, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(13, 12)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "A"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(131, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(27, 12)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "B-A"
        '
        'lblCursorA
        '
        Me.lblCursorA.BackColor = System.Drawing.SystemColors.Control
        Me.lblCursorA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCursorA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCursorA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCursorA.Location = New System.Drawing.Point(160, 18)
        Me.lblCursorA.Name = "lblCursorA"
        Me.lblCursorA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCursorA.Size = New System.Drawing.Size(44, 17)
        Me.lblCursorA.TabIndex = 51
        Me.lblCursorA.Text = "100000"
        Me.lblCursorA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCursorB
        '
        Me.lblCursorB.BackColor = System.Drawing.SystemColors.Control
        Me.lblCursorB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCursorB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCursorB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCursorB.Location = New System.Drawing.Point(160, 36)
        Me.lblCursorB.Name = "lblCursorB"
        Me.lblCursorB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCursorB.Size = New System.Drawing.Size(44, 17)
        Me.lblCursorB.TabIndex = 50
        Me.lblCursorB.Text = "0"
        Me.lblCursorB.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCursorB_A
        '
        Me.lblCursorB_A.BackColor = System.Drawing.SystemColors.Control
        Me.lblCursorB_A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCursorB_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCursorB_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCursorB_A.Location = New System.Drawing.Point(160, 54)
        Me.lblCursorB_A.Name = "lblCursorB_A"
        Me.lblCursorB_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCursorB_A.Size = New System.Drawing.Size(44, 17)
        Me.lblCursorB_A.TabIndex = 49
        Me.lblCursorB_A.Text = "0"
        Me.lblCursorB_A.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblCursorUnit_0
        '
        Me._lblCursorUnit_0.AutoSize = True
        Me._lblCursorUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblCursorUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCursorUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCursorUnit.SetIndex(Me._lblCursorUnit_0, CType(0, Short))
        Me._lblCursorUnit_0.Location = New System.Drawing.Point(208, 21)
        Me._lblCursorUnit_0.Name = "_lblCursorUnit_0"
        Me._lblCursorUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCursorUnit_0.Size = New System.Drawing.Size(20, 12)
        Me._lblCursorUnit_0.TabIndex = 48
        Me._lblCursorUnit_0.Text = CURSORUnitX
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Control
        Me.Picture3.Controls.Add(Me.picScaleY_ctrl)
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture3.Location = New System.Drawing.Point(6, 256)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(PICSCALE_Y_WIDTH, 281)
        Me.Picture3.TabIndex = 38
        Me.Picture3.TabStop = True
        '
        'picScaleY_ctrl
        '
        Me.picScaleY_ctrl.BackColor = System.Drawing.SystemColors.Control
        Me.picScaleY_ctrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.picScaleY_ctrl.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picScaleY_ctrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picScaleY_ctrl.Location = New System.Drawing.Point(0, 0)
        Me.picScaleY_ctrl.Name = "picScaleY_ctrl"
        Me.picScaleY_ctrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picScaleY_ctrl.Size = New System.Drawing.Size(PICSCALE_Y_WIDTH, 273)
        Me.picScaleY_ctrl.TabIndex = 39
        Me.picScaleY_ctrl.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Control
        Me.Picture2.Controls.Add(Me.picScaleX_ctrl)
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture2.Location = New System.Drawing.Point(43, 530)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(537, PICSCALE_X_HEIGHT)
        Me.Picture2.TabIndex = 36
        Me.Picture2.TabStop = True
        '
        'picScaleX_ctrl
        '
        Me.picScaleX_ctrl.BackColor = System.Drawing.SystemColors.Control
        Me.picScaleX_ctrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.picScaleX_ctrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picScaleX_ctrl.Location = New System.Drawing.Point(0, 0)
        Me.picScaleX_ctrl.Name = "picScaleX_ctrl"
        Me.picScaleX_ctrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picScaleX_ctrl.Size = New System.Drawing.Size(569, PICSCALE_X_HEIGHT)
        Me.picScaleX_ctrl.TabIndex = 37
        Me.picScaleX_ctrl.TabStop = False
        '
        'framMeasure
        '
        Me.framMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.framMeasure.Controls.Add(Me.btnCommStart)
        Me.framMeasure.Controls.Add(Me.btnCommStop)
        Me.framMeasure.Controls.Add(Me.btnSampleStop)
        Me.framMeasure.Controls.Add(Me.btnSampleStart)
        Me.framMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framMeasure.Location = New System.Drawing.Point(143, 168)
        Me.framMeasure.Name = "framMeasure"
        Me.framMeasure.Padding = New System.Windows.Forms.Padding(0)
        Me.framMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framMeasure.Size = New System.Drawing.Size(382, 57)
        Me.framMeasure.TabIndex = 29
        Me.framMeasure.TabStop = False
        Me.framMeasure.Text = "測定"
        '
        'btnCommStart
        '
        Me.btnCommStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnCommStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCommStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCommStart.Location = New System.Drawing.Point(6, 15)
        Me.btnCommStart.Name = "btnCommStart"
        Me.btnCommStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCommStart.Size = New System.Drawing.Size(93, 38)
        Me.btnCommStart.TabIndex = 92
        Me.btnCommStart.Text = "通信開始"
        Me.btnCommStart.UseVisualStyleBackColor = False
        '
        'btnCommStop
        '
        Me.btnCommStop.BackColor = System.Drawing.SystemColors.Control
        Me.btnCommStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCommStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCommStop.Location = New System.Drawing.Point(98, 15)
        Me.btnCommStop.Name = "btnCommStop"
        Me.btnCommStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCommStop.Size = New System.Drawing.Size(97, 38)
        Me.btnCommStop.TabIndex = 91
        Me.btnCommStop.Text = "通信停止"
        Me.btnCommStop.UseVisualStyleBackColor = False
        '
        'btnSampleStop
        '
        Me.btnSampleStop.BackColor = System.Drawing.SystemColors.Control
        Me.btnSampleStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSampleStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSampleStop.Location = New System.Drawing.Point(288, 15)
        Me.btnSampleStop.Name = "btnSampleStop"
        Me.btnSampleStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSampleStop.Size = New System.Drawing.Size(89, 38)
        Me.btnSampleStop.TabIndex = 31
        Me.btnSampleStop.Text = "計測停止"
        Me.btnSampleStop.UseVisualStyleBackColor = False
        '
        'btnSampleStart
        '
        Me.btnSampleStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnSampleStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSampleStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSampleStart.Location = New System.Drawing.Point(200, 15)
        Me.btnSampleStart.Name = "btnSampleStart"
        Me.btnSampleStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSampleStart.Size = New System.Drawing.Size(89, 38)
        Me.btnSampleStart.TabIndex = 30
        Me.btnSampleStart.Text = "計測開始"
        Me.btnSampleStart.UseVisualStyleBackColor = False
        '
        'cmbScaleAxsisX
        '
        Me.cmbScaleAxsisX.BackColor = System.Drawing.SystemColors.Window
        Me.cmbScaleAxsisX.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbScaleAxsisX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScaleAxsisX.Enabled = False
        Me.cmbScaleAxsisX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbScaleAxsisX.Location = New System.Drawing.Point(680, 576)
        Me.cmbScaleAxsisX.Name = "cmbScaleAxsisX"
        Me.cmbScaleAxsisX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbScaleAxsisX.Size = New System.Drawing.Size(57, 20)
        Me.cmbScaleAxsisX.TabIndex = 13
        Me.cmbScaleAxsisX.Visible = False
        '
        'sldAxisX
        '
        Me.sldAxisX.Cursor = System.Windows.Forms.Cursors.Default
        Me.sldAxisX.LargeChange = 50
        Me.sldAxisX.Location = New System.Drawing.Point(40, 547)
        Me.sldAxisX.Maximum = 1000
        Me.sldAxisX.Name = "sldAxisX"
        Me.sldAxisX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sldAxisX.Size = New System.Drawing.Size(457, 17)
        Me.sldAxisX.SmallChange = 5
        Me.sldAxisX.TabIndex = 11
        Me.sldAxisX.TabStop = True
        '
        'frameTrig
        '
        Me.frameTrig.BackColor = System.Drawing.SystemColors.Control
        Me.frameTrig.Controls.Add(Me.txtPreTrig)
        Me.frameTrig.Controls.Add(Me._optTrigJouken_2)
        Me.frameTrig.Controls.Add(Me._optTrigJouken_1)
        Me.frameTrig.Controls.Add(Me._optTrigJouken_0)
        Me.frameTrig.Controls.Add(Me._cmbTrigEdge_1)
        Me.frameTrig.Controls.Add(Me._txtTrigValue_1)
        Me.frameTrig.Controls.Add(Me._cmbTrigCH_1)
        Me.frameTrig.Controls.Add(Me._cmbTrigCH_0)
        Me.frameTrig.Controls.Add(Me._txtTrigValue_0)
        Me.frameTrig.Controls.Add(Me._cmbTrigEdge_0)
        Me.frameTrig.Controls.Add(Me._lblTrig_1)
        Me.frameTrig.Controls.Add(Me.Label2)
        Me.frameTrig.Controls.Add(Me.Label1)
        Me.frameTrig.Controls.Add(Me.Label4)
        Me.frameTrig.Controls.Add(Me._lblTrig_0)
        Me.frameTrig.Controls.Add(Me.lblTrigType)
        Me.frameTrig.Controls.Add(Me.lblTrigCH)
        Me.frameTrig.Controls.Add(Me.lblTrigValue)
        Me.frameTrig.Controls.Add(Me.lblPreTrig)
        Me.frameTrig.Controls.Add(Me.lblTrigCondition)
        Me.frameTrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameTrig.Location = New System.Drawing.Point(0, 600)
        Me.frameTrig.Name = "frameTrig"
        Me.frameTrig.Padding = New System.Windows.Forms.Padding(0)
        Me.frameTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameTrig.Size = New System.Drawing.Size(297, 145)
        Me.frameTrig.TabIndex = 4
        Me.frameTrig.TabStop = False
        Me.frameTrig.Text = "トリガ条件"
        '
        'txtPreTrig
        '
        Me.txtPreTrig.AcceptsReturn = True
        Me.txtPreTrig.BackColor = System.Drawing.SystemColors.Window
        Me.txtPreTrig.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPreTrig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPreTrig.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPreTrig.Location = New System.Drawing.Point(88, 40)
        Me.txtPreTrig.MaxLength = 5
        Me.txtPreTrig.Name = "txtPreTrig"
        Me.txtPreTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPreTrig.Size = New System.Drawing.Size(57, 19)
        Me.txtPreTrig.TabIndex = 34
        Me.txtPreTrig.Text = "Text1"
        Me.txtPreTrig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_optTrigJouken_2
        '
        Me._optTrigJouken_2.BackColor = System.Drawing.SystemColors.Control
        Me._optTrigJouken_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTrigJouken_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTrigJouken.SetIndex(Me._optTrigJouken_2, CType(2, Short))
        Me._optTrigJouken_2.Location = New System.Drawing.Point(192, 16)
        Me._optTrigJouken_2.Name = "_optTrigJouken_2"
        Me._optTrigJouken_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTrigJouken_2.Size = New System.Drawing.Size(49, 17)
        Me._optTrigJouken_2.TabIndex = 20
        Me._optTrigJouken_2.TabStop = True
        Me._optTrigJouken_2.Text = "Or"
        Me._optTrigJouken_2.UseVisualStyleBackColor = False
        '
        '_optTrigJouken_1
        '
        Me._optTrigJouken_1.BackColor = System.Drawing.SystemColors.Control
        Me._optTrigJouken_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTrigJouken_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTrigJouken.SetIndex(Me._optTrigJouken_1, CType(1, Short))
        Me._optTrigJouken_1.Location = New System.Drawing.Point(144, 16)
        Me._optTrigJouken_1.Name = "_optTrigJouken_1"
        Me._optTrigJouken_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTrigJouken_1.Size = New System.Drawing.Size(49, 17)
        Me._optTrigJouken_1.TabIndex = 19
        Me._optTrigJouken_1.TabStop = True
        Me._optTrigJouken_1.Text = "And"
        Me._optTrigJouken_1.UseVisualStyleBackColor = False
        '
        '_optTrigJouken_0
        '
        Me._optTrigJouken_0.BackColor = System.Drawing.SystemColors.Control
        Me._optTrigJouken_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTrigJouken_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTrigJouken.SetIndex(Me._optTrigJouken_0, CType(0, Short))
        Me._optTrigJouken_0.Location = New System.Drawing.Point(88, 16)
        Me._optTrigJouken_0.Name = "_optTrigJouken_0"
        Me._optTrigJouken_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTrigJouken_0.Size = New System.Drawing.Size(57, 17)
        Me._optTrigJouken_0.TabIndex = 18
        Me._optTrigJouken_0.TabStop = True
        Me._optTrigJouken_0.Text = "Single"
        Me._optTrigJouken_0.UseVisualStyleBackColor = False
        '
        '_cmbTrigEdge_1
        '
        Me._cmbTrigEdge_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigEdge_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigEdge_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigEdge_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTrigEdge.SetIndex(Me._cmbTrigEdge_1, CType(1, Short))
        Me._cmbTrigEdge_1.Location = New System.Drawing.Point(192, 116)
        Me._cmbTrigEdge_1.Name = "_cmbTrigEdge_1"
        Me._cmbTrigEdge_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigEdge_1.Size = New System.Drawing.Size(89, 20)
        Me._cmbTrigEdge_1.TabIndex = 17
        '
        '_txtTrigValue_1
        '
        Me._txtTrigValue_1.AcceptsReturn = True
        Me._txtTrigValue_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrigValue_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrigValue_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrigValue_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTrigValue.SetIndex(Me._txtTrigValue_1, CType(1, Short))
        Me._txtTrigValue_1.Location = New System.Drawing.Point(128, 117)
        Me._txtTrigValue_1.MaxLength = 0
        Me._txtTrigValue_1.Name = "_txtTrigValue_1"
        Me._txtTrigValue_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrigValue_1.Size = New System.Drawing.Size(39, 19)
        Me._txtTrigValue_1.TabIndex = 16
        Me._txtTrigValue_1.Text = "1000"
        Me._txtTrigValue_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmbTrigCH_1
        '
        Me._cmbTrigCH_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigCH_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigCH_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigCH_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTrigCH.SetIndex(Me._cmbTrigCH_1, CType(1, Short))
        Me._cmbTrigCH_1.Location = New System.Drawing.Point(64, 116)
        Me._cmbTrigCH_1.Name = "_cmbTrigCH_1"
        Me._cmbTrigCH_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigCH_1.Size = New System.Drawing.Size(57, 20)
        Me._cmbTrigCH_1.TabIndex = 15
        '
        '_cmbTrigCH_0
        '
        Me._cmbTrigCH_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigCH_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigCH_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigCH_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTrigCH.SetIndex(Me._cmbTrigCH_0, CType(0, Short))
        Me._cmbTrigCH_0.Location = New System.Drawing.Point(64, 92)
        Me._cmbTrigCH_0.Name = "_cmbTrigCH_0"
        Me._cmbTrigCH_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigCH_0.Size = New System.Drawing.Size(57, 20)
        Me._cmbTrigCH_0.TabIndex = 10
        '
        '_txtTrigValue_0
        '
        Me._txtTrigValue_0.AcceptsReturn = True
        Me._txtTrigValue_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrigValue_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrigValue_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrigValue_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTrigValue.SetIndex(Me._txtTrigValue_0, CType(0, Short))
        Me._txtTrigValue_0.Location = New System.Drawing.Point(128, 93)
        Me._txtTrigValue_0.MaxLength = 0
        Me._txtTrigValue_0.Name = "_txtTrigValue_0"
        Me._txtTrigValue_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrigValue_0.Size = New System.Drawing.Size(39, 19)
        Me._txtTrigValue_0.TabIndex = 8
        Me._txtTrigValue_0.Text = "1000"
        Me._txtTrigValue_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmbTrigEdge_0
        '
        Me._cmbTrigEdge_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTrigEdge_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTrigEdge_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTrigEdge_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTrigEdge.SetIndex(Me._cmbTrigEdge_0, CType(0, Short))
        Me._cmbTrigEdge_0.Location = New System.Drawing.Point(192, 92)
        Me._cmbTrigEdge_0.Name = "_cmbTrigEdge_0"
        Me._cmbTrigEdge_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTrigEdge_0.Size = New System.Drawing.Size(89, 20)
        Me._cmbTrigEdge_0.TabIndex = 5
        '
        '_lblTrig_1
        '
        Me._lblTrig_1.AutoSize = True
        Me._lblTrig_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrig_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrig_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrig.SetIndex(Me._lblTrig_1, CType(1, Short))
        Me._lblTrig_1.Location = New System.Drawing.Point(16, 120)
        Me._lblTrig_1.Name = "_lblTrig_1"
        Me._lblTrig_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrig_1.Size = New System.Drawing.Size(37, 12)
        Me._lblTrig_1.TabIndex = 82
        Me._lblTrig_1.Text = "Trig B"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(172, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(19, 12)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "[%]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(172, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(19, 12)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "[%]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(152, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(74, 12)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "ms (0-10000)"
        '
        '_lblTrig_0
        '
        Me._lblTrig_0.AutoSize = True
        Me._lblTrig_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrig_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrig_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrig.SetIndex(Me._lblTrig_0, CType(0, Short))
        Me._lblTrig_0.Location = New System.Drawing.Point(16, 96)
        Me._lblTrig_0.Name = "_lblTrig_0"
        Me._lblTrig_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrig_0.Size = New System.Drawing.Size(37, 12)
        Me._lblTrig_0.TabIndex = 23
        Me._lblTrig_0.Text = "Trig A"
        '
        'lblTrigType
        '
        Me.lblTrigType.AutoSize = True
        Me.lblTrigType.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrigType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrigType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrigType.Location = New System.Drawing.Point(32, 18)
        Me.lblTrigType.Name = "lblTrigType"
        Me.lblTrigType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrigType.Size = New System.Drawing.Size(31, 12)
        Me.lblTrigType.TabIndex = 22
        Me.lblTrigType.Text = "タイプ"
        Me.lblTrigType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTrigCH
        '
        Me.lblTrigCH.AutoSize = True
        Me.lblTrigCH.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrigCH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrigCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrigCH.Location = New System.Drawing.Point(64, 75)
        Me.lblTrigCH.Name = "lblTrigCH"
        Me.lblTrigCH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrigCH.Size = New System.Drawing.Size(51, 12)
        Me.lblTrigCH.TabIndex = 21
        Me.lblTrigCH.Text = "チャンネル"
        Me.lblTrigCH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTrigValue
        '
        Me.lblTrigValue.AutoSize = True
        Me.lblTrigValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrigValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrigValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrigValue.Location = New System.Drawing.Point(127, 75)
        Me.lblTrigValue.Name = "lblTrigValue"
        Me.lblTrigValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrigValue.Size = New System.Drawing.Size(45, 12)
        Me.lblTrigValue.TabIndex = 9
        Me.lblTrigValue.Text = "設定値 "
        Me.lblTrigValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPreTrig
        '
        Me.lblPreTrig.AutoSize = True
        Me.lblPreTrig.BackColor = System.Drawing.SystemColors.Control
        Me.lblPreTrig.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPreTrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPreTrig.Location = New System.Drawing.Point(24, 43)
        Me.lblPreTrig.Name = "lblPreTrig"
        Me.lblPreTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPreTrig.Size = New System.Drawing.Size(50, 12)
        Me.lblPreTrig.TabIndex = 7
        Me.lblPreTrig.Text = "プリトリガ "
        Me.lblPreTrig.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTrigCondition
        '
        Me.lblTrigCondition.AutoSize = True
        Me.lblTrigCondition.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrigCondition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrigCondition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrigCondition.Location = New System.Drawing.Point(224, 75)
        Me.lblTrigCondition.Name = "lblTrigCondition"
        Me.lblTrigCondition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrigCondition.Size = New System.Drawing.Size(29, 12)
        Me.lblTrigCondition.TabIndex = 6
        Me.lblTrigCondition.Text = "条件"
        Me.lblTrigCondition.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frameFile
        '
        Me.frameFile.BackColor = System.Drawing.SystemColors.Control
        Me.frameFile.Controls.Add(Me.txtReadFile)
        Me.frameFile.Controls.Add(Me.txtFileInfo)
        Me.frameFile.Controls.Add(Me.btnFileSave)
        Me.frameFile.Controls.Add(Me.btnFileRead)
        Me.frameFile.Controls.Add(Me.lblFileName)
        Me.frameFile.Controls.Add(Me.lblFileInfo)
        Me.frameFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameFile.Location = New System.Drawing.Point(608, 420)
        Me.frameFile.Name = "frameFile"
        Me.frameFile.Padding = New System.Windows.Forms.Padding(0)
        Me.frameFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameFile.Size = New System.Drawing.Size(361, 73)
        Me.frameFile.TabIndex = 2
        Me.frameFile.TabStop = False
        Me.frameFile.Text = "データ処理"
        '
        'txtReadFile
        '
        Me.txtReadFile.AcceptsReturn = True
        Me.txtReadFile.BackColor = System.Drawing.SystemColors.Control
        Me.txtReadFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReadFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReadFile.Location = New System.Drawing.Point(128, 16)
        Me.txtReadFile.MaxLength = 0
        Me.txtReadFile.Name = "txtReadFile"
        Me.txtReadFile.ReadOnly = True
        Me.txtReadFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReadFile.Size = New System.Drawing.Size(217, 19)
        Me.txtReadFile.TabIndex = 55
        '
        'txtFileInfo
        '
        Me.txtFileInfo.AcceptsReturn = True
        Me.txtFileInfo.BackColor = System.Drawing.SystemColors.Control
        Me.txtFileInfo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFileInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFileInfo.Location = New System.Drawing.Point(128, 40)
        Me.txtFileInfo.MaxLength = 0
        Me.txtFileInfo.Name = "txtFileInfo"
        Me.txtFileInfo.ReadOnly = True
        Me.txtFileInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileInfo.Size = New System.Drawing.Size(217, 19)
        Me.txtFileInfo.TabIndex = 27
        '
        'btnFileSave
        '
        Me.btnFileSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnFileSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFileSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileSave.Location = New System.Drawing.Point(8, 16)
        Me.btnFileSave.Name = "btnFileSave"
        Me.btnFileSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFileSave.Size = New System.Drawing.Size(65, 25)
        Me.btnFileSave.TabIndex = 24
        Me.btnFileSave.Text = "保存"
        Me.btnFileSave.UseVisualStyleBackColor = False
        '
        'btnFileRead
        '
        Me.btnFileRead.BackColor = System.Drawing.SystemColors.Control
        Me.btnFileRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFileRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileRead.Location = New System.Drawing.Point(8, 40)
        Me.btnFileRead.Name = "btnFileRead"
        Me.btnFileRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFileRead.Size = New System.Drawing.Size(65, 25)
        Me.btnFileRead.TabIndex = 3
        Me.btnFileRead.Text = "読出し"
        Me.btnFileRead.UseVisualStyleBackColor = False
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.BackColor = System.Drawing.SystemColors.Control
        Me.lblFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileName.Location = New System.Drawing.Point(88, 19)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileName.Size = New System.Drawing.Size(34, 12)
        Me.lblFileName.TabIndex = 56
        Me.lblFileName.Text = "Name"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFileInfo
        '
        Me.lblFileInfo.AutoSize = True
        Me.lblFileInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblFileInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileInfo.Location = New System.Drawing.Point(96, 43)
        Me.lblFileInfo.Name = "lblFileInfo"
        Me.lblFileInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileInfo.Size = New System.Drawing.Size(26, 12)
        Me.lblFileInfo.TabIndex = 28
        Me.lblFileInfo.Text = "Info."
        Me.lblFileInfo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frameSamplie
        '
        Me.frameSamplie.BackColor = System.Drawing.SystemColors.Control
        Me.frameSamplie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameSamplie.Location = New System.Drawing.Point(760, 592)
        Me.frameSamplie.Name = "frameSamplie"
        Me.frameSamplie.Padding = New System.Windows.Forms.Padding(0)
        Me.frameSamplie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameSamplie.Size = New System.Drawing.Size(209, 17)
        Me.frameSamplie.TabIndex = 1
        Me.frameSamplie.TabStop = False
        Me.frameSamplie.Text = "サンプリング"
        '
        'dlgSaveFileOpen
        '
        Me.dlgSaveFileOpen.DefaultExt = "csv"
        Me.dlgSaveFileOpen.Title = "ﾃﾞｰﾀ保存"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.Control
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExit.Location = New System.Drawing.Point(530, 184)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExit.Size = New System.Drawing.Size(73, 33)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "終了"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'Picture5
        '
        Me.Picture5.BackColor = System.Drawing.SystemColors.Control
        Me.Picture5.Controls.Add(Me.picInfoY_ctrl)
        Me.Picture5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture5.Location = New System.Drawing.Point(569, 256)
        Me.Picture5.Name = "Picture5"
        Me.Picture5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture5.Size = New System.Drawing.Size(25, 272)
        Me.Picture5.TabIndex = 76
        Me.Picture5.TabStop = True
        '
        'picInfoY_ctrl
        '
        Me.picInfoY_ctrl.BackColor = System.Drawing.SystemColors.Control
        Me.picInfoY_ctrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.picInfoY_ctrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picInfoY_ctrl.Location = New System.Drawing.Point(0, 0)
        Me.picInfoY_ctrl.Name = "picInfoY_ctrl"
        Me.picInfoY_ctrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picInfoY_ctrl.Size = New System.Drawing.Size(PICINFO_Y_WIDTH, 271)
        Me.picInfoY_ctrl.TabIndex = 77
        Me.picInfoY_ctrl.TabStop = False
        '
        'picTemp_ctrl
        '
        Me.picTemp_ctrl.BackColor = System.Drawing.SystemColors.Control
        Me.picTemp_ctrl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTemp_ctrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.picTemp_ctrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTemp_ctrl.Location = New System.Drawing.Point(-584, 248)
        Me.picTemp_ctrl.Name = "picTemp_ctrl"
        Me.picTemp_ctrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picTemp_ctrl.Size = New System.Drawing.Size(610, 353)
        Me.picTemp_ctrl.TabIndex = 71
        Me.picTemp_ctrl.TabStop = False
        Me.picTemp_ctrl.Visible = False
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgList.Images.SetKeyName(0, "check.BMP")
        Me.imgList.Images.SetKeyName(1, "D.bmp")
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCount.Location = New System.Drawing.Point(896, 225)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(11, 12)
        Me.lblCount.TabIndex = 126
        Me.lblCount.Text = "0"
        '
        'lblCountName
        '
        Me.lblCountName.AutoSize = True
        Me.lblCountName.BackColor = System.Drawing.SystemColors.Control
        Me.lblCountName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCountName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCountName.Location = New System.Drawing.Point(816, 225)
        Me.lblCountName.Name = "lblCountName"
        Me.lblCountName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCountName.Size = New System.Drawing.Size(75, 12)
        Me.lblCountName.TabIndex = 125
        Me.lblCountName.Text = "測定データ数："
        Me.lblCountName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTimeGraphName
        '
        Me.lblTimeGraphName.AutoSize = True
        Me.lblTimeGraphName.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeGraphName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeGraphName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeGraphName.Location = New System.Drawing.Point(472, 576)
        Me.lblTimeGraphName.Name = "lblTimeGraphName"
        Me.lblTimeGraphName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeGraphName.Size = New System.Drawing.Size(54, 12)
        Me.lblTimeGraphName.TabIndex = 123
        Me.lblTimeGraphName.Text = "グラフ表示"
        Me.lblTimeGraphName.Visible = False
        '
        'lblTimeGraphTotal
        '
        Me.lblTimeGraphTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeGraphTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTimeGraphTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeGraphTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeGraphTotal.Location = New System.Drawing.Point(536, 576)
        Me.lblTimeGraphTotal.Name = "lblTimeGraphTotal"
        Me.lblTimeGraphTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeGraphTotal.Size = New System.Drawing.Size(63, 16)
        Me.lblTimeGraphTotal.TabIndex = 122
        Me.lblTimeGraphTotal.Text = "12h00m00s"
        Me.lblTimeGraphTotal.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(648, 588)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(32, 12)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "%/div"
        Me.Label10.Visible = False
        '
        'lblOverWriteCount
        '
        Me.lblOverWriteCount.AutoSize = True
        Me.lblOverWriteCount.BackColor = System.Drawing.Color.Transparent
        Me.lblOverWriteCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOverWriteCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOverWriteCount.Location = New System.Drawing.Point(928, 640)
        Me.lblOverWriteCount.Name = "lblOverWriteCount"
        Me.lblOverWriteCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOverWriteCount.Size = New System.Drawing.Size(0, 12)
        Me.lblOverWriteCount.TabIndex = 102
        Me.lblOverWriteCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamplingStat
        '
        Me.lblSamplingStat.AutoSize = True
        Me.lblSamplingStat.BackColor = System.Drawing.Color.Transparent
        Me.lblSamplingStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSamplingStat.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSamplingStat.ForeColor = System.Drawing.Color.Red
        Me.lblSamplingStat.Location = New System.Drawing.Point(824, 624)
        Me.lblSamplingStat.Name = "lblSamplingStat"
        Me.lblSamplingStat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSamplingStat.Size = New System.Drawing.Size(0, 12)
        Me.lblSamplingStat.TabIndex = 101
        Me.lblSamplingStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl
        '
        Me.lbl.BackColor = System.Drawing.SystemColors.Control
        Me.lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.ForeColor = System.Drawing.Color.Red
        Me.lbl.Location = New System.Drawing.Point(760, 616)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.Size = New System.Drawing.Size(133, 24)
        Me.lbl.TabIndex = 90
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.SystemColors.Control
        Me.lblState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblState.Location = New System.Drawing.Point(704, 624)
        Me.lblState.Name = "lblState"
        Me.lblState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblState.Size = New System.Drawing.Size(53, 12)
        Me.lblState.TabIndex = 89
        Me.lblState.Text = "測定状態"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblState.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(896, 616)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(78, 12)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "Overlap Count"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label3.UseMnemonic = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(912, 632)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(41, 24)
        Me.Label8.TabIndex = 87
        '
        'lblSampleMode
        '
        Me.lblSampleMode.AutoSize = True
        Me.lblSampleMode.BackColor = System.Drawing.SystemColors.Control
        Me.lblSampleMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSampleMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSampleMode.Location = New System.Drawing.Point(680, 672)
        Me.lblSampleMode.Name = "lblSampleMode"
        Me.lblSampleMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSampleMode.Size = New System.Drawing.Size(61, 12)
        Me.lblSampleMode.TabIndex = 86
        Me.lblSampleMode.Text = "測定モード "
        Me.lblSampleMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSampleMode.UseMnemonic = False
        Me.lblSampleMode.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(752, 424)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Controller Type"
        Me.Label6.Visible = False
        '
        'lblPmax
        '
        Me.lblPmax.AutoSize = True
        Me.lblPmax.BackColor = System.Drawing.SystemColors.Control
        Me.lblPmax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPmax.Location = New System.Drawing.Point(838, 641)
        Me.lblPmax.Name = "lblPmax"
        Me.lblPmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPmax.Size = New System.Drawing.Size(25, 12)
        Me.lblPmax.TabIndex = 67
        Me.lblPmax.Text = "50.5"
        Me.lblPmax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVmax
        '
        Me.lblVmax.AutoSize = True
        Me.lblVmax.BackColor = System.Drawing.SystemColors.Control
        Me.lblVmax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVmax.Location = New System.Drawing.Point(719, 641)
        Me.lblVmax.Name = "lblVmax"
        Me.lblVmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVmax.Size = New System.Drawing.Size(23, 12)
        Me.lblVmax.TabIndex = 66
        Me.lblVmax.Text = "130"
        Me.lblVmax.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(760, 657)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(65, 12)
        Me.lblDate.TabIndex = 70
        Me.lblDate.Text = "2005/10/13"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(800, 641)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(43, 12)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "Pmax : "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(688, 641)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(44, 12)
        Me.Label14.TabIndex = 68
        Me.Label14.Text = "Vmax : "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(744, 641)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(43, 12)
        Me.Label16.TabIndex = 65
        Me.Label16.Text = "[mm/s]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(864, 641)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(35, 12)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "[MPa]"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTime.Location = New System.Drawing.Point(832, 657)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTime.Size = New System.Drawing.Size(31, 12)
        Me.lblTime.TabIndex = 44
        Me.lblTime.Text = "20:50"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(544, 552)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(44, 12)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "sec/div"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(808, 217)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(161, 25)
        Me.Label9.TabIndex = 127
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.picGraph_ctrl)
        Me.Panel1.Controls.Add(Me.Picture1)
        Me.Panel1.Location = New System.Drawing.Point(43, 259)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(PICGRAPH_WIDTH, PICGRAPH_HEIGHT)
        Me.Panel1.TabIndex = 132
        '
        'picGraph_ctrl
        '
        Me.picGraph_ctrl.Controls.Add(Me.ShapeContainer1)
        Me.picGraph_ctrl.BackColor = System.Drawing.SystemColors.Control
        Me.picGraph_ctrl.Location = New System.Drawing.Point(0, 0)
        Me.picGraph_ctrl.Name = "picGraph_ctrl"
        Me.picGraph_ctrl.Size = New System.Drawing.Size(PICGRAPH_WIDTH, PICGRAPH_HEIGHT)
        Me.picGraph_ctrl.TabIndex = 130
        Me.picGraph_ctrl.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._lineCursor_0, Me._lineCursor_1, Me._lineCursorY_0, Me._lineCursorY_1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(PICGRAPH_WIDTH_TOTAL, PICGRAPH_HEIGHT_TOTAL)
        Me.ShapeContainer1.TabStop = False
        '
        '_lineCursor_0
        '
        Me._lineCursor_0.Name = "_lineCursor_0"
        Me._lineCursor_0.Visible = False
        Me._lineCursor_0.Y2 = PICGRAPH_HEIGHT_TOTAL
        Me.lineCursor.SetIndex(Me._lineCursor_0, CType(0, Short))
        '
        '_lineCursor_1
        '
        Me._lineCursor_1.Name = "_lineCursor_1"
        Me._lineCursor_1.Visible = False
        Me._lineCursor_1.Y2 = PICGRAPH_HEIGHT_TOTAL
        Me.lineCursor.SetIndex(Me._lineCursor_1, CType(1, Short))
        '
        '_lineCursorY_0
        '
        Me._lineCursorY_0.Name = "_lineCursorY_0"
        Me._lineCursorY_0.Visible = False
        Me._lineCursorY_0.X2 = PICGRAPH_WIDTH_TOTAL
        Me.lineCursorY.SetIndex(Me._lineCursorY_0, CType(0, Short))
        '
        '_lineCursorY_1
        '
        Me._lineCursorY_1.Name = "_lineCursorY_1"
        Me._lineCursorY_1.Visible = False
        Me._lineCursorY_1.X2 = PICGRAPH_WIDTH_TOTAL
        Me.lineCursorY.SetIndex(Me._lineCursorY_1, CType(1, Short))
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(0, 17)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(PICGRAPH_WIDTH, PICGRAPH_HEIGHT)
        Me.Picture1.TabIndex = 129
        Me.Picture1.TabStop = False
        '
        'lblVlcState
        '
        Me.lblVlcState.AutoSize = True
        Me.lblVlcState.Location = New System.Drawing.Point(705, 225)
        Me.lblVlcState.Name = "lblVlcState"
        Me.lblVlcState.Size = New System.Drawing.Size(63, 12)
        Me.lblVlcState.TabIndex = 133
        Me.lblVlcState.Text = "VLC通信中"
        Me.lblVlcState.Visible = False
        '
        'lblVlcStateLamp
        '
        Me.lblVlcStateLamp.AutoSize = True
        Me.lblVlcStateLamp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVlcStateLamp.Location = New System.Drawing.Point(684, 225)
        Me.lblVlcStateLamp.Name = "lblVlcStateLamp"
        Me.lblVlcStateLamp.Size = New System.Drawing.Size(15, 14)
        Me.lblVlcStateLamp.TabIndex = 134
        Me.lblVlcStateLamp.Text = "　"
        Me.lblVlcStateLamp.Visible = False
        '
        'lblVlc
        '
        Me.lblVlc.BackColor = System.Drawing.SystemColors.Control
        Me.lblVlc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVlc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVlc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVlc.Location = New System.Drawing.Point(680, 217)
        Me.lblVlc.Name = "lblVlc"
        Me.lblVlc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVlc.Size = New System.Drawing.Size(121, 25)
        Me.lblVlc.TabIndex = 135
        Me.lblVlc.Visible = False
        '
        'frmStrage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(975, 568)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVlcStateLamp)
        Me.Controls.Add(Me.lblVlcState)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmbScaleAxsisY)
        Me.Controls.Add(Me.framDriveSetting)
        Me.Controls.Add(Me.framDrive)
        Me.Controls.Add(Me.framSpe)
        Me.Controls.Add(Me.framMoni)
        Me.Controls.Add(Me.frmSaveFile)
        Me.Controls.Add(Me.framSampleInterval)
        Me.Controls.Add(Me.cmbSampleMode)
        Me.Controls.Add(Me.cmbContType)
        Me.Controls.Add(Me.sldAxisY)
        Me.Controls.Add(Me.framGraph)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.FramZoom)
        Me.Controls.Add(Me.framCursor)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.framMeasure)
        Me.Controls.Add(Me.cmbScaleAxsisX)
        Me.Controls.Add(Me.sldAxisX)
        Me.Controls.Add(Me.frameTrig)
        Me.Controls.Add(Me.frameFile)
        Me.Controls.Add(Me.frameSamplie)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Picture5)
        Me.Controls.Add(Me.picTemp_ctrl)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblCountName)
        Me.Controls.Add(Me.lblTimeGraphName)
        Me.Controls.Add(Me.lblTimeGraphTotal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblOverWriteCount)
        Me.Controls.Add(Me.lblSamplingStat)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblSampleMode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblPmax)
        Me.Controls.Add(Me.lblVmax)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblVlc)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(991, 607)
        Me.Name = "frmStrage"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DORRITOR Hybrid-Win[Measure Oilcon]"
        Me.framDriveSetting.ResumeLayout(False)
        Me.framDriveSetting.PerformLayout()
        Me.framDrive.ResumeLayout(False)
        Me.framDrive.PerformLayout()
        Me.framSpe.ResumeLayout(False)
        CType(Me.flxSpe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.framMoni.ResumeLayout(False)
        CType(Me.flxMoni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSaveFile.ResumeLayout(False)
        Me.frmSaveFile.PerformLayout()
        Me.framSampleInterval.ResumeLayout(False)
        Me.framSampleInterval.PerformLayout()
        Me.framGraph.ResumeLayout(False)
        Me.Picture4.ResumeLayout(False)
        CType(Me.PicInfo_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FramZoom.ResumeLayout(False)
        Me.FramZoom.PerformLayout()
        Me.framCursor.ResumeLayout(False)
        Me.framCursor.PerformLayout()
        Me.Picture3.ResumeLayout(False)
        CType(Me.picScaleY_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture2.ResumeLayout(False)
        CType(Me.picScaleX_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.framMeasure.ResumeLayout(False)
        Me.frameTrig.ResumeLayout(False)
        Me.frameTrig.PerformLayout()
        Me.frameFile.ResumeLayout(False)
        Me.frameFile.PerformLayout()
        Me.Picture5.ResumeLayout(False)
        CType(Me.picInfoY_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTemp_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTrigCH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTrigEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCursorUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTrig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lineCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lineCursorY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCursorKind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optTrigJouken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrigValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picGraph_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
