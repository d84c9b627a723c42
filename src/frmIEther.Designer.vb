<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIEther
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIEther))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.grpBasicConfig = New System.Windows.Forms.GroupBox()
        Me.lblMacAddress = New System.Windows.Forms.Label()
        Me.txtAddrMac = New System.Windows.Forms.TextBox()
        Me.txtDeviceName = New System.Windows.Forms.TextBox()
        Me.lblDeviceName = New System.Windows.Forms.Label()
        Me.txtFirmwareVer = New System.Windows.Forms.TextBox()
        Me.lblFirmwareVer = New System.Windows.Forms.Label()
        Me.lblSlaveID = New System.Windows.Forms.Label()
        Me.udcVal = New System.Windows.Forms.NumericUpDown()
        Me.cmbSelProtocol = New System.Windows.Forms.ComboBox()
        Me.lblSelProtocol = New System.Windows.Forms.Label()
        Me.grpCommandSelect = New System.Windows.Forms.GroupBox()
        Me.grpValue = New System.Windows.Forms.GroupBox()
        Me.rdoValue_Comm = New System.Windows.Forms.RadioButton()
        Me.rdoValue_HW = New System.Windows.Forms.RadioButton()
        Me.grpRunStop = New System.Windows.Forms.GroupBox()
        Me.rdoDI0_Comm = New System.Windows.Forms.RadioButton()
        Me.rdoDI0_HW = New System.Windows.Forms.RadioButton()
        Me.grpDIFunction = New System.Windows.Forms.GroupBox()
        Me.rdoDI1to7_Comm = New System.Windows.Forms.RadioButton()
        Me.rdoDI1to7_HW = New System.Windows.Forms.RadioButton()
        Me.grpIPaddress = New System.Windows.Forms.GroupBox()
        Me.lblDHCP = New System.Windows.Forms.Label()
        Me.txtAddrSubnet = New System.Windows.Forms.TextBox()
        Me.lblDefaultGateway = New System.Windows.Forms.Label()
        Me.chkDHCP = New System.Windows.Forms.CheckBox()
        Me.txtAddrGateway = New System.Windows.Forms.TextBox()
        Me.lblSubnetMask = New System.Windows.Forms.Label()
        Me.lblIPaddress = New System.Windows.Forms.Label()
        Me.txtAddrIP = New System.Windows.Forms.TextBox()
        Me.GrpInput = New System.Windows.Forms.GroupBox()
        Me.lblInput = New System.Windows.Forms.Label()
        Me.btnAllDeleteInput = New System.Windows.Forms.Button()
        Me.btnDeleteInput = New System.Windows.Forms.Button()
        Me.btnSetInput = New System.Windows.Forms.Button()
        Me.dgvInput = New System.Windows.Forms.DataGridView()
        Me.ColIn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColIn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.treeInput = New System.Windows.Forms.TreeView()
        Me.btnReLoad = New System.Windows.Forms.Button()
        Me.btnParaSet = New System.Windows.Forms.Button()
        Me.lblCaution = New System.Windows.Forms.Label()
        Me.GrpIO = New System.Windows.Forms.GroupBox()
        Me.GrpOutput = New System.Windows.Forms.GroupBox()
        Me.lblOutput = New System.Windows.Forms.Label()
        Me.btnAllDeleteOutput = New System.Windows.Forms.Button()
        Me.btnDeleteOutput = New System.Windows.Forms.Button()
        Me.treeOutput = New System.Windows.Forms.TreeView()
        Me.btnSetOutput = New System.Windows.Forms.Button()
        Me.dgvOutput = New System.Windows.Forms.DataGridView()
        Me.ColOut1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColOut2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOut3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpFile = New System.Windows.Forms.GroupBox()
        Me.btnFileRead = New System.Windows.Forms.Button()
        Me.btnFileSave = New System.Windows.Forms.Button()
        Me.dlgOpenFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgOpenFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.grpEternetEnb = New System.Windows.Forms.GroupBox()
        Me.chkEternetEnb = New System.Windows.Forms.CheckBox()
        Me.grpBasicConfig.SuspendLayout()
        CType(Me.udcVal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCommandSelect.SuspendLayout()
        Me.grpValue.SuspendLayout()
        Me.grpRunStop.SuspendLayout()
        Me.grpDIFunction.SuspendLayout()
        Me.grpIPaddress.SuspendLayout()
        Me.GrpInput.SuspendLayout()
        CType(Me.dgvInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpIO.SuspendLayout()
        Me.GrpOutput.SuspendLayout()
        CType(Me.dgvOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFile.SuspendLayout()
        Me.grpEternetEnb.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FolderClosed_16x.png")
        Me.ImageList1.Images.SetKeyName(1, "FolderOpened_16x.png")
        Me.ImageList1.Images.SetKeyName(2, "BreakpointDisabled_16x.png")
        Me.ImageList1.Images.SetKeyName(3, "RecordDot_16x.png")
        Me.ImageList1.Images.SetKeyName(4, "BreakpointEnabled_16x.png")
        Me.ImageList1.Images.SetKeyName(5, "CurrentInstructionPointer_16x.png")
        Me.ImageList1.Images.SetKeyName(6, "Input_purple_16x.png")
        Me.ImageList1.Images.SetKeyName(7, "Output_16x.png")
        Me.ImageList1.Images.SetKeyName(8, "StatusUpdate_16x.png")
        '
        'grpBasicConfig
        '
        Me.grpBasicConfig.Controls.Add(Me.lblMacAddress)
        Me.grpBasicConfig.Controls.Add(Me.txtAddrMac)
        Me.grpBasicConfig.Controls.Add(Me.txtDeviceName)
        Me.grpBasicConfig.Controls.Add(Me.lblDeviceName)
        Me.grpBasicConfig.Controls.Add(Me.txtFirmwareVer)
        Me.grpBasicConfig.Controls.Add(Me.lblFirmwareVer)
        Me.grpBasicConfig.Controls.Add(Me.lblSlaveID)
        Me.grpBasicConfig.Controls.Add(Me.udcVal)
        Me.grpBasicConfig.Controls.Add(Me.cmbSelProtocol)
        Me.grpBasicConfig.Controls.Add(Me.lblSelProtocol)
        Me.grpBasicConfig.Enabled = False
        Me.grpBasicConfig.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.grpBasicConfig.Location = New System.Drawing.Point(921, 391)
        Me.grpBasicConfig.Name = "grpBasicConfig"
        Me.grpBasicConfig.Size = New System.Drawing.Size(328, 196)
        Me.grpBasicConfig.TabIndex = 1345
        Me.grpBasicConfig.TabStop = False
        Me.grpBasicConfig.Text = "Basic configuration"
        '
        'lblMacAddress
        '
        Me.lblMacAddress.Location = New System.Drawing.Point(55, 135)
        Me.lblMacAddress.Name = "lblMacAddress"
        Me.lblMacAddress.Size = New System.Drawing.Size(110, 20)
        Me.lblMacAddress.TabIndex = 1364
        Me.lblMacAddress.Text = "Mac Address："
        Me.lblMacAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddrMac
        '
        Me.txtAddrMac.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddrMac.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAddrMac.Location = New System.Drawing.Point(167, 135)
        Me.txtAddrMac.Name = "txtAddrMac"
        Me.txtAddrMac.ReadOnly = True
        Me.txtAddrMac.Size = New System.Drawing.Size(149, 21)
        Me.txtAddrMac.TabIndex = 1363
        '
        'txtDeviceName
        '
        Me.txtDeviceName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeviceName.Location = New System.Drawing.Point(167, 110)
        Me.txtDeviceName.Name = "txtDeviceName"
        Me.txtDeviceName.ReadOnly = True
        Me.txtDeviceName.Size = New System.Drawing.Size(150, 21)
        Me.txtDeviceName.TabIndex = 1362
        '
        'lblDeviceName
        '
        Me.lblDeviceName.Location = New System.Drawing.Point(22, 110)
        Me.lblDeviceName.Name = "lblDeviceName"
        Me.lblDeviceName.Size = New System.Drawing.Size(143, 20)
        Me.lblDeviceName.TabIndex = 1361
        Me.lblDeviceName.Text = "Device name ："
        Me.lblDeviceName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirmwareVer
        '
        Me.txtFirmwareVer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirmwareVer.Location = New System.Drawing.Point(166, 85)
        Me.txtFirmwareVer.Name = "txtFirmwareVer"
        Me.txtFirmwareVer.ReadOnly = True
        Me.txtFirmwareVer.Size = New System.Drawing.Size(150, 21)
        Me.txtFirmwareVer.TabIndex = 1358
        '
        'lblFirmwareVer
        '
        Me.lblFirmwareVer.Location = New System.Drawing.Point(19, 84)
        Me.lblFirmwareVer.Name = "lblFirmwareVer"
        Me.lblFirmwareVer.Size = New System.Drawing.Size(146, 23)
        Me.lblFirmwareVer.TabIndex = 1357
        Me.lblFirmwareVer.Text = "Firmware version ："
        Me.lblFirmwareVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSlaveID
        '
        Me.lblSlaveID.Location = New System.Drawing.Point(6, 46)
        Me.lblSlaveID.Name = "lblSlaveID"
        Me.lblSlaveID.Size = New System.Drawing.Size(159, 18)
        Me.lblSlaveID.TabIndex = 1341
        Me.lblSlaveID.Text = "EtherCAT device ID ："
        Me.lblSlaveID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'udcVal
        '
        Me.udcVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.udcVal.CausesValidation = False
        Me.udcVal.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.udcVal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.udcVal.Location = New System.Drawing.Point(166, 46)
        Me.udcVal.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.udcVal.Name = "udcVal"
        Me.udcVal.Size = New System.Drawing.Size(68, 21)
        Me.udcVal.TabIndex = 1340
        Me.udcVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.udcVal.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmbSelProtocol
        '
        Me.cmbSelProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelProtocol.FormattingEnabled = True
        Me.cmbSelProtocol.Items.AddRange(New Object() {"0: EtherNet/IP"})
        Me.cmbSelProtocol.Location = New System.Drawing.Point(166, 20)
        Me.cmbSelProtocol.Name = "cmbSelProtocol"
        Me.cmbSelProtocol.Size = New System.Drawing.Size(132, 21)
        Me.cmbSelProtocol.TabIndex = 1339
        '
        'lblSelProtocol
        '
        Me.lblSelProtocol.Location = New System.Drawing.Point(7, 17)
        Me.lblSelProtocol.Name = "lblSelProtocol"
        Me.lblSelProtocol.Size = New System.Drawing.Size(158, 26)
        Me.lblSelProtocol.TabIndex = 1338
        Me.lblSelProtocol.Text = "Selected Protocol ："
        Me.lblSelProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpCommandSelect
        '
        Me.grpCommandSelect.Controls.Add(Me.grpValue)
        Me.grpCommandSelect.Controls.Add(Me.grpRunStop)
        Me.grpCommandSelect.Controls.Add(Me.grpDIFunction)
        Me.grpCommandSelect.Enabled = False
        Me.grpCommandSelect.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.grpCommandSelect.Location = New System.Drawing.Point(920, 181)
        Me.grpCommandSelect.Name = "grpCommandSelect"
        Me.grpCommandSelect.Size = New System.Drawing.Size(329, 200)
        Me.grpCommandSelect.TabIndex = 1344
        Me.grpCommandSelect.TabStop = False
        Me.grpCommandSelect.Text = "Command input destination selection"
        '
        'grpValue
        '
        Me.grpValue.Controls.Add(Me.rdoValue_Comm)
        Me.grpValue.Controls.Add(Me.rdoValue_HW)
        Me.grpValue.Location = New System.Drawing.Point(8, 141)
        Me.grpValue.Name = "grpValue"
        Me.grpValue.Size = New System.Drawing.Size(309, 51)
        Me.grpValue.TabIndex = 16
        Me.grpValue.TabStop = False
        Me.grpValue.Text = "Value"
        '
        'rdoValue_Comm
        '
        Me.rdoValue_Comm.AutoSize = True
        Me.rdoValue_Comm.Location = New System.Drawing.Point(148, 24)
        Me.rdoValue_Comm.Name = "rdoValue_Comm"
        Me.rdoValue_Comm.Size = New System.Drawing.Size(114, 18)
        Me.rdoValue_Comm.TabIndex = 1
        Me.rdoValue_Comm.TabStop = True
        Me.rdoValue_Comm.Text = "Communication"
        Me.rdoValue_Comm.UseVisualStyleBackColor = True
        '
        'rdoValue_HW
        '
        Me.rdoValue_HW.AutoSize = True
        Me.rdoValue_HW.Location = New System.Drawing.Point(20, 24)
        Me.rdoValue_HW.Name = "rdoValue_HW"
        Me.rdoValue_HW.Size = New System.Drawing.Size(81, 18)
        Me.rdoValue_HW.TabIndex = 0
        Me.rdoValue_HW.TabStop = True
        Me.rdoValue_HW.Text = "Hardware"
        Me.rdoValue_HW.UseVisualStyleBackColor = True
        '
        'grpRunStop
        '
        Me.grpRunStop.Controls.Add(Me.rdoDI0_Comm)
        Me.grpRunStop.Controls.Add(Me.rdoDI0_HW)
        Me.grpRunStop.Location = New System.Drawing.Point(8, 83)
        Me.grpRunStop.Name = "grpRunStop"
        Me.grpRunStop.Size = New System.Drawing.Size(309, 52)
        Me.grpRunStop.TabIndex = 15
        Me.grpRunStop.TabStop = False
        Me.grpRunStop.Text = "Run/Stop"
        '
        'rdoDI0_Comm
        '
        Me.rdoDI0_Comm.AutoSize = True
        Me.rdoDI0_Comm.Location = New System.Drawing.Point(148, 24)
        Me.rdoDI0_Comm.Name = "rdoDI0_Comm"
        Me.rdoDI0_Comm.Size = New System.Drawing.Size(114, 18)
        Me.rdoDI0_Comm.TabIndex = 1
        Me.rdoDI0_Comm.TabStop = True
        Me.rdoDI0_Comm.Text = "Communication"
        Me.rdoDI0_Comm.UseVisualStyleBackColor = True
        '
        'rdoDI0_HW
        '
        Me.rdoDI0_HW.AutoSize = True
        Me.rdoDI0_HW.Location = New System.Drawing.Point(20, 24)
        Me.rdoDI0_HW.Name = "rdoDI0_HW"
        Me.rdoDI0_HW.Size = New System.Drawing.Size(81, 18)
        Me.rdoDI0_HW.TabIndex = 0
        Me.rdoDI0_HW.TabStop = True
        Me.rdoDI0_HW.Text = "Hardware"
        Me.rdoDI0_HW.UseVisualStyleBackColor = True
        '
        'grpDIFunction
        '
        Me.grpDIFunction.Controls.Add(Me.rdoDI1to7_Comm)
        Me.grpDIFunction.Controls.Add(Me.rdoDI1to7_HW)
        Me.grpDIFunction.Location = New System.Drawing.Point(8, 22)
        Me.grpDIFunction.Name = "grpDIFunction"
        Me.grpDIFunction.Size = New System.Drawing.Size(309, 53)
        Me.grpDIFunction.TabIndex = 14
        Me.grpDIFunction.TabStop = False
        Me.grpDIFunction.Text = "Digital input function"
        '
        'rdoDI1to7_Comm
        '
        Me.rdoDI1to7_Comm.AutoSize = True
        Me.rdoDI1to7_Comm.Location = New System.Drawing.Point(148, 24)
        Me.rdoDI1to7_Comm.Name = "rdoDI1to7_Comm"
        Me.rdoDI1to7_Comm.Size = New System.Drawing.Size(114, 18)
        Me.rdoDI1to7_Comm.TabIndex = 1
        Me.rdoDI1to7_Comm.TabStop = True
        Me.rdoDI1to7_Comm.Text = "Communication"
        Me.rdoDI1to7_Comm.UseVisualStyleBackColor = True
        '
        'rdoDI1to7_HW
        '
        Me.rdoDI1to7_HW.AutoSize = True
        Me.rdoDI1to7_HW.Location = New System.Drawing.Point(20, 24)
        Me.rdoDI1to7_HW.Name = "rdoDI1to7_HW"
        Me.rdoDI1to7_HW.Size = New System.Drawing.Size(81, 18)
        Me.rdoDI1to7_HW.TabIndex = 0
        Me.rdoDI1to7_HW.TabStop = True
        Me.rdoDI1to7_HW.Text = "Hardware"
        Me.rdoDI1to7_HW.UseVisualStyleBackColor = True
        '
        'grpIPaddress
        '
        Me.grpIPaddress.Controls.Add(Me.lblDHCP)
        Me.grpIPaddress.Controls.Add(Me.txtAddrSubnet)
        Me.grpIPaddress.Controls.Add(Me.lblDefaultGateway)
        Me.grpIPaddress.Controls.Add(Me.chkDHCP)
        Me.grpIPaddress.Controls.Add(Me.txtAddrGateway)
        Me.grpIPaddress.Controls.Add(Me.lblSubnetMask)
        Me.grpIPaddress.Controls.Add(Me.lblIPaddress)
        Me.grpIPaddress.Controls.Add(Me.txtAddrIP)
        Me.grpIPaddress.Enabled = False
        Me.grpIPaddress.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.grpIPaddress.Location = New System.Drawing.Point(921, 55)
        Me.grpIPaddress.Name = "grpIPaddress"
        Me.grpIPaddress.Size = New System.Drawing.Size(329, 120)
        Me.grpIPaddress.TabIndex = 1343
        Me.grpIPaddress.TabStop = False
        Me.grpIPaddress.Text = "IP Address"
        '
        'lblDHCP
        '
        Me.lblDHCP.Location = New System.Drawing.Point(6, 94)
        Me.lblDHCP.Name = "lblDHCP"
        Me.lblDHCP.Size = New System.Drawing.Size(170, 20)
        Me.lblDHCP.TabIndex = 18
        Me.lblDHCP.Text = "DHCP Enabled ："
        Me.lblDHCP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddrSubnet
        '
        Me.txtAddrSubnet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddrSubnet.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAddrSubnet.Location = New System.Drawing.Point(178, 43)
        Me.txtAddrSubnet.Name = "txtAddrSubnet"
        Me.txtAddrSubnet.Size = New System.Drawing.Size(138, 21)
        Me.txtAddrSubnet.TabIndex = 16
        Me.txtAddrSubnet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDefaultGateway
        '
        Me.lblDefaultGateway.Location = New System.Drawing.Point(6, 69)
        Me.lblDefaultGateway.Name = "lblDefaultGateway"
        Me.lblDefaultGateway.Size = New System.Drawing.Size(170, 20)
        Me.lblDefaultGateway.TabIndex = 15
        Me.lblDefaultGateway.Text = "Default Gateway ："
        Me.lblDefaultGateway.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDHCP
        '
        Me.chkDHCP.AutoSize = True
        Me.chkDHCP.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDHCP.Location = New System.Drawing.Point(178, 98)
        Me.chkDHCP.Name = "chkDHCP"
        Me.chkDHCP.Size = New System.Drawing.Size(15, 14)
        Me.chkDHCP.TabIndex = 17
        Me.chkDHCP.UseVisualStyleBackColor = True
        '
        'txtAddrGateway
        '
        Me.txtAddrGateway.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddrGateway.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAddrGateway.Location = New System.Drawing.Point(178, 69)
        Me.txtAddrGateway.Name = "txtAddrGateway"
        Me.txtAddrGateway.Size = New System.Drawing.Size(138, 21)
        Me.txtAddrGateway.TabIndex = 14
        Me.txtAddrGateway.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.Location = New System.Drawing.Point(6, 43)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(170, 20)
        Me.lblSubnetMask.TabIndex = 13
        Me.lblSubnetMask.Text = "Subnet Mask ："
        Me.lblSubnetMask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIPaddress
        '
        Me.lblIPaddress.Location = New System.Drawing.Point(6, 18)
        Me.lblIPaddress.Name = "lblIPaddress"
        Me.lblIPaddress.Size = New System.Drawing.Size(170, 20)
        Me.lblIPaddress.TabIndex = 12
        Me.lblIPaddress.Text = "IP Address ："
        Me.lblIPaddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddrIP
        '
        Me.txtAddrIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddrIP.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAddrIP.Location = New System.Drawing.Point(178, 18)
        Me.txtAddrIP.Name = "txtAddrIP"
        Me.txtAddrIP.Size = New System.Drawing.Size(138, 21)
        Me.txtAddrIP.TabIndex = 10
        Me.txtAddrIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GrpInput
        '
        Me.GrpInput.Controls.Add(Me.lblInput)
        Me.GrpInput.Controls.Add(Me.btnAllDeleteInput)
        Me.GrpInput.Controls.Add(Me.btnDeleteInput)
        Me.GrpInput.Controls.Add(Me.btnSetInput)
        Me.GrpInput.Controls.Add(Me.dgvInput)
        Me.GrpInput.Controls.Add(Me.treeInput)
        Me.GrpInput.Enabled = False
        Me.GrpInput.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpInput.ForeColor = System.Drawing.Color.Black
        Me.GrpInput.Location = New System.Drawing.Point(10, 18)
        Me.GrpInput.Name = "GrpInput"
        Me.GrpInput.Size = New System.Drawing.Size(879, 365)
        Me.GrpInput.TabIndex = 1350
        Me.GrpInput.TabStop = False
        '
        'lblInput
        '
        Me.lblInput.AutoSize = True
        Me.lblInput.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInput.ForeColor = System.Drawing.Color.Blue
        Me.lblInput.Location = New System.Drawing.Point(15, 1)
        Me.lblInput.Name = "lblInput"
        Me.lblInput.Size = New System.Drawing.Size(60, 14)
        Me.lblInput.TabIndex = 24
        Me.lblInput.Text = "I/O Input"
        '
        'btnAllDeleteInput
        '
        Me.btnAllDeleteInput.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAllDeleteInput.ForeColor = System.Drawing.Color.Black
        Me.btnAllDeleteInput.Image = CType(resources.GetObject("btnAllDeleteInput.Image"), System.Drawing.Image)
        Me.btnAllDeleteInput.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAllDeleteInput.Location = New System.Drawing.Point(408, 320)
        Me.btnAllDeleteInput.Name = "btnAllDeleteInput"
        Me.btnAllDeleteInput.Size = New System.Drawing.Size(75, 40)
        Me.btnAllDeleteInput.TabIndex = 23
        Me.btnAllDeleteInput.Text = "全消去"
        Me.btnAllDeleteInput.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAllDeleteInput.UseVisualStyleBackColor = True
        '
        'btnDeleteInput
        '
        Me.btnDeleteInput.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeleteInput.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteInput.Image = CType(resources.GetObject("btnDeleteInput.Image"), System.Drawing.Image)
        Me.btnDeleteInput.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteInput.Location = New System.Drawing.Point(408, 140)
        Me.btnDeleteInput.Name = "btnDeleteInput"
        Me.btnDeleteInput.Size = New System.Drawing.Size(75, 28)
        Me.btnDeleteInput.TabIndex = 22
        Me.btnDeleteInput.Text = "消去"
        Me.btnDeleteInput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteInput.UseVisualStyleBackColor = True
        '
        'btnSetInput
        '
        Me.btnSetInput.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetInput.ForeColor = System.Drawing.Color.Black
        Me.btnSetInput.Image = CType(resources.GetObject("btnSetInput.Image"), System.Drawing.Image)
        Me.btnSetInput.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetInput.Location = New System.Drawing.Point(408, 84)
        Me.btnSetInput.Name = "btnSetInput"
        Me.btnSetInput.Size = New System.Drawing.Size(75, 37)
        Me.btnSetInput.TabIndex = 21
        Me.btnSetInput.Text = "選択"
        Me.btnSetInput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetInput.UseVisualStyleBackColor = True
        '
        'dgvInput
        '
        Me.dgvInput.AllowUserToAddRows = False
        Me.dgvInput.AllowUserToDeleteRows = False
        Me.dgvInput.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvInput.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvInput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIn1, Me.ColumnSel, Me.ColIn2, Me.ColIn3})
        Me.dgvInput.Location = New System.Drawing.Point(4, 18)
        Me.dgvInput.Name = "dgvInput"
        Me.dgvInput.ReadOnly = True
        Me.dgvInput.RowHeadersWidth = 51
        Me.dgvInput.RowTemplate.Height = 21
        Me.dgvInput.Size = New System.Drawing.Size(398, 342)
        Me.dgvInput.TabIndex = 20
        '
        'ColIn1
        '
        Me.ColIn1.HeaderText = ""
        Me.ColIn1.MinimumWidth = 6
        Me.ColIn1.Name = "ColIn1"
        Me.ColIn1.ReadOnly = True
        Me.ColIn1.Width = 125
        '
        'ColumnSel
        '
        Me.ColumnSel.HeaderText = ""
        Me.ColumnSel.MinimumWidth = 6
        Me.ColumnSel.Name = "ColumnSel"
        Me.ColumnSel.ReadOnly = True
        Me.ColumnSel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnSel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnSel.Width = 20
        '
        'ColIn2
        '
        Me.ColIn2.HeaderText = ""
        Me.ColIn2.MinimumWidth = 6
        Me.ColIn2.Name = "ColIn2"
        Me.ColIn2.ReadOnly = True
        Me.ColIn2.Width = 125
        '
        'ColIn3
        '
        Me.ColIn3.HeaderText = ""
        Me.ColIn3.MinimumWidth = 6
        Me.ColIn3.Name = "ColIn3"
        Me.ColIn3.ReadOnly = True
        Me.ColIn3.Width = 125
        '
        'treeInput
        '
        Me.treeInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.treeInput.Indent = 19
        Me.treeInput.LineColor = System.Drawing.Color.MediumBlue
        Me.treeInput.Location = New System.Drawing.Point(489, 18)
        Me.treeInput.Name = "treeInput"
        Me.treeInput.ShowRootLines = False
        Me.treeInput.Size = New System.Drawing.Size(382, 342)
        Me.treeInput.TabIndex = 19
        '
        'btnReLoad
        '
        Me.btnReLoad.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReLoad.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnReLoad.Image = CType(resources.GetObject("btnReLoad.Image"), System.Drawing.Image)
        Me.btnReLoad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReLoad.Location = New System.Drawing.Point(946, 675)
        Me.btnReLoad.Name = "btnReLoad"
        Me.btnReLoad.Size = New System.Drawing.Size(125, 37)
        Me.btnReLoad.TabIndex = 1
        Me.btnReLoad.Text = "読込"
        Me.btnReLoad.UseVisualStyleBackColor = True
        '
        'btnParaSet
        '
        Me.btnParaSet.Enabled = False
        Me.btnParaSet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnParaSet.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnParaSet.Image = CType(resources.GetObject("btnParaSet.Image"), System.Drawing.Image)
        Me.btnParaSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnParaSet.Location = New System.Drawing.Point(1102, 675)
        Me.btnParaSet.Name = "btnParaSet"
        Me.btnParaSet.Size = New System.Drawing.Size(125, 37)
        Me.btnParaSet.TabIndex = 1342
        Me.btnParaSet.Text = "Set"
        Me.btnParaSet.UseVisualStyleBackColor = True
        '
        'lblCaution
        '
        Me.lblCaution.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.lblCaution.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCaution.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaution.Location = New System.Drawing.Point(913, 715)
        Me.lblCaution.Name = "lblCaution"
        Me.lblCaution.Size = New System.Drawing.Size(336, 51)
        Me.lblCaution.TabIndex = 1354
        Me.lblCaution.Text = "書込み後、電源再投入で変更が有効となります。"
        Me.lblCaution.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GrpIO
        '
        Me.GrpIO.Controls.Add(Me.GrpInput)
        Me.GrpIO.Controls.Add(Me.GrpOutput)
        Me.GrpIO.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.GrpIO.Location = New System.Drawing.Point(8, 5)
        Me.GrpIO.Name = "GrpIO"
        Me.GrpIO.Size = New System.Drawing.Size(904, 761)
        Me.GrpIO.TabIndex = 1355
        Me.GrpIO.TabStop = False
        Me.GrpIO.Text = "Selection of cycle communication data (user selection)"
        '
        'GrpOutput
        '
        Me.GrpOutput.Controls.Add(Me.lblOutput)
        Me.GrpOutput.Controls.Add(Me.btnAllDeleteOutput)
        Me.GrpOutput.Controls.Add(Me.btnDeleteOutput)
        Me.GrpOutput.Controls.Add(Me.treeOutput)
        Me.GrpOutput.Controls.Add(Me.btnSetOutput)
        Me.GrpOutput.Controls.Add(Me.dgvOutput)
        Me.GrpOutput.Enabled = False
        Me.GrpOutput.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpOutput.ForeColor = System.Drawing.Color.Black
        Me.GrpOutput.Location = New System.Drawing.Point(10, 390)
        Me.GrpOutput.Name = "GrpOutput"
        Me.GrpOutput.Size = New System.Drawing.Size(879, 366)
        Me.GrpOutput.TabIndex = 1351
        Me.GrpOutput.TabStop = False
        '
        'lblOutput
        '
        Me.lblOutput.AutoSize = True
        Me.lblOutput.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOutput.ForeColor = System.Drawing.Color.Red
        Me.lblOutput.Location = New System.Drawing.Point(15, 0)
        Me.lblOutput.Name = "lblOutput"
        Me.lblOutput.Size = New System.Drawing.Size(72, 14)
        Me.lblOutput.TabIndex = 25
        Me.lblOutput.Text = "I/O Output"
        '
        'btnAllDeleteOutput
        '
        Me.btnAllDeleteOutput.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAllDeleteOutput.ForeColor = System.Drawing.Color.Black
        Me.btnAllDeleteOutput.Image = CType(resources.GetObject("btnAllDeleteOutput.Image"), System.Drawing.Image)
        Me.btnAllDeleteOutput.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAllDeleteOutput.Location = New System.Drawing.Point(408, 320)
        Me.btnAllDeleteOutput.Name = "btnAllDeleteOutput"
        Me.btnAllDeleteOutput.Size = New System.Drawing.Size(75, 40)
        Me.btnAllDeleteOutput.TabIndex = 28
        Me.btnAllDeleteOutput.Text = "全消去"
        Me.btnAllDeleteOutput.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAllDeleteOutput.UseVisualStyleBackColor = True
        '
        'btnDeleteOutput
        '
        Me.btnDeleteOutput.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeleteOutput.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteOutput.Image = CType(resources.GetObject("btnDeleteOutput.Image"), System.Drawing.Image)
        Me.btnDeleteOutput.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteOutput.Location = New System.Drawing.Point(408, 138)
        Me.btnDeleteOutput.Name = "btnDeleteOutput"
        Me.btnDeleteOutput.Size = New System.Drawing.Size(75, 28)
        Me.btnDeleteOutput.TabIndex = 27
        Me.btnDeleteOutput.Text = "消去"
        Me.btnDeleteOutput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteOutput.UseVisualStyleBackColor = True
        '
        'treeOutput
        '
        Me.treeOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.treeOutput.Indent = 19
        Me.treeOutput.LineColor = System.Drawing.Color.MediumBlue
        Me.treeOutput.Location = New System.Drawing.Point(489, 17)
        Me.treeOutput.Name = "treeOutput"
        Me.treeOutput.ShowRootLines = False
        Me.treeOutput.Size = New System.Drawing.Size(382, 342)
        Me.treeOutput.TabIndex = 26
        '
        'btnSetOutput
        '
        Me.btnSetOutput.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetOutput.ForeColor = System.Drawing.Color.Black
        Me.btnSetOutput.Image = CType(resources.GetObject("btnSetOutput.Image"), System.Drawing.Image)
        Me.btnSetOutput.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetOutput.Location = New System.Drawing.Point(408, 81)
        Me.btnSetOutput.Name = "btnSetOutput"
        Me.btnSetOutput.Size = New System.Drawing.Size(75, 37)
        Me.btnSetOutput.TabIndex = 25
        Me.btnSetOutput.Text = "選択"
        Me.btnSetOutput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetOutput.UseVisualStyleBackColor = True
        '
        'dgvOutput
        '
        Me.dgvOutput.AllowUserToAddRows = False
        Me.dgvOutput.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOutput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvOutput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOutput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColOut1, Me.DataGridViewTextBoxColumn1, Me.ColOut2, Me.ColOut3})
        Me.dgvOutput.Location = New System.Drawing.Point(4, 18)
        Me.dgvOutput.Name = "dgvOutput"
        Me.dgvOutput.ReadOnly = True
        Me.dgvOutput.RowHeadersWidth = 51
        Me.dgvOutput.RowTemplate.Height = 21
        Me.dgvOutput.Size = New System.Drawing.Size(398, 342)
        Me.dgvOutput.TabIndex = 24
        '
        'ColOut1
        '
        Me.ColOut1.HeaderText = ""
        Me.ColOut1.MinimumWidth = 6
        Me.ColOut1.Name = "ColOut1"
        Me.ColOut1.ReadOnly = True
        Me.ColOut1.Width = 125
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = ""
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn1.Width = 20
        '
        'ColOut2
        '
        Me.ColOut2.HeaderText = ""
        Me.ColOut2.MinimumWidth = 6
        Me.ColOut2.Name = "ColOut2"
        Me.ColOut2.ReadOnly = True
        Me.ColOut2.Width = 125
        '
        'ColOut3
        '
        Me.ColOut3.HeaderText = ""
        Me.ColOut3.MinimumWidth = 6
        Me.ColOut3.Name = "ColOut3"
        Me.ColOut3.ReadOnly = True
        Me.ColOut3.Width = 125
        '
        'grpFile
        '
        Me.grpFile.Controls.Add(Me.btnFileRead)
        Me.grpFile.Controls.Add(Me.btnFileSave)
        Me.grpFile.Enabled = False
        Me.grpFile.Location = New System.Drawing.Point(921, 593)
        Me.grpFile.Name = "grpFile"
        Me.grpFile.Size = New System.Drawing.Size(328, 64)
        Me.grpFile.TabIndex = 1356
        Me.grpFile.TabStop = False
        Me.grpFile.Text = "設定"
        '
        'btnFileRead
        '
        Me.btnFileRead.BackColor = System.Drawing.Color.White
        Me.btnFileRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFileRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileRead.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnFileRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileRead.Location = New System.Drawing.Point(31, 17)
        Me.btnFileRead.Name = "btnFileRead"
        Me.btnFileRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFileRead.Size = New System.Drawing.Size(113, 35)
        Me.btnFileRead.TabIndex = 9
        Me.btnFileRead.Text = "ファイル読込み"
        Me.btnFileRead.UseVisualStyleBackColor = False
        '
        'btnFileSave
        '
        Me.btnFileSave.BackColor = System.Drawing.Color.White
        Me.btnFileSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFileSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileSave.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnFileSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileSave.Location = New System.Drawing.Point(185, 17)
        Me.btnFileSave.Name = "btnFileSave"
        Me.btnFileSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFileSave.Size = New System.Drawing.Size(113, 35)
        Me.btnFileSave.TabIndex = 8
        Me.btnFileSave.Text = "ファイル保存"
        Me.btnFileSave.UseVisualStyleBackColor = False
        '
        'dlgOpenFileSave
        '
        '
        'dlgOpenFileOpen
        '
        '
        'grpEternetEnb
        '
        Me.grpEternetEnb.Controls.Add(Me.chkEternetEnb)
        Me.grpEternetEnb.Enabled = False
        Me.grpEternetEnb.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.grpEternetEnb.Location = New System.Drawing.Point(921, 5)
        Me.grpEternetEnb.Name = "grpEternetEnb"
        Me.grpEternetEnb.Size = New System.Drawing.Size(328, 44)
        Me.grpEternetEnb.TabIndex = 17
        Me.grpEternetEnb.TabStop = False
        Me.grpEternetEnb.Text = "Ethernet Function Enabled"
        '
        'chkEternetEnb
        '
        Me.chkEternetEnb.AutoSize = True
        Me.chkEternetEnb.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.chkEternetEnb.Location = New System.Drawing.Point(20, 18)
        Me.chkEternetEnb.Name = "chkEternetEnb"
        Me.chkEternetEnb.Size = New System.Drawing.Size(226, 18)
        Me.chkEternetEnb.TabIndex = 0
        Me.chkEternetEnb.Text = "Ethernet function enable selection"
        Me.chkEternetEnb.UseVisualStyleBackColor = True
        '
        'frmIEther
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1265, 769)
        Me.Controls.Add(Me.grpEternetEnb)
        Me.Controls.Add(Me.grpFile)
        Me.Controls.Add(Me.GrpIO)
        Me.Controls.Add(Me.btnReLoad)
        Me.Controls.Add(Me.lblCaution)
        Me.Controls.Add(Me.grpBasicConfig)
        Me.Controls.Add(Me.grpCommandSelect)
        Me.Controls.Add(Me.grpIPaddress)
        Me.Controls.Add(Me.btnParaSet)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1281, 808)
        Me.Name = "frmIEther"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ethernet configuration"
        Me.grpBasicConfig.ResumeLayout(False)
        Me.grpBasicConfig.PerformLayout()
        CType(Me.udcVal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCommandSelect.ResumeLayout(False)
        Me.grpValue.ResumeLayout(False)
        Me.grpValue.PerformLayout()
        Me.grpRunStop.ResumeLayout(False)
        Me.grpRunStop.PerformLayout()
        Me.grpDIFunction.ResumeLayout(False)
        Me.grpDIFunction.PerformLayout()
        Me.grpIPaddress.ResumeLayout(False)
        Me.grpIPaddress.PerformLayout()
        Me.GrpInput.ResumeLayout(False)
        Me.GrpInput.PerformLayout()
        CType(Me.dgvInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpIO.ResumeLayout(False)
        Me.GrpOutput.ResumeLayout(False)
        Me.GrpOutput.PerformLayout()
        CType(Me.dgvOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFile.ResumeLayout(False)
        Me.grpEternetEnb.ResumeLayout(False)
        Me.grpEternetEnb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents grpBasicConfig As System.Windows.Forms.GroupBox
    Friend WithEvents lblSlaveID As System.Windows.Forms.Label
    Friend WithEvents udcVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbSelProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelProtocol As System.Windows.Forms.Label
    Friend WithEvents grpCommandSelect As System.Windows.Forms.GroupBox
    Friend WithEvents grpValue As System.Windows.Forms.GroupBox
    Friend WithEvents rdoValue_Comm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoValue_HW As System.Windows.Forms.RadioButton
    Friend WithEvents grpRunStop As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDI0_Comm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDI0_HW As System.Windows.Forms.RadioButton
    Friend WithEvents grpDIFunction As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDI1to7_Comm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDI1to7_HW As System.Windows.Forms.RadioButton
    Friend WithEvents grpIPaddress As System.Windows.Forms.GroupBox
    Friend WithEvents chkDHCP As System.Windows.Forms.CheckBox
    Friend WithEvents txtAddrSubnet As System.Windows.Forms.TextBox
    Friend WithEvents lblDefaultGateway As System.Windows.Forms.Label
    Friend WithEvents txtAddrGateway As System.Windows.Forms.TextBox
    Friend WithEvents lblSubnetMask As System.Windows.Forms.Label
    Friend WithEvents lblIPaddress As System.Windows.Forms.Label
    Friend WithEvents txtAddrIP As System.Windows.Forms.TextBox
    Friend WithEvents GrpInput As System.Windows.Forms.GroupBox
    Friend WithEvents btnReLoad As System.Windows.Forms.Button
    Friend WithEvents btnDeleteInput As System.Windows.Forms.Button
    Friend WithEvents btnSetInput As System.Windows.Forms.Button
    Friend WithEvents dgvInput As System.Windows.Forms.DataGridView
    Friend WithEvents treeInput As System.Windows.Forms.TreeView
    Friend WithEvents btnParaSet As System.Windows.Forms.Button
    Friend WithEvents lblCaution As System.Windows.Forms.Label
    Friend WithEvents btnAllDeleteInput As System.Windows.Forms.Button
    Friend WithEvents txtDeviceName As System.Windows.Forms.TextBox
    Friend WithEvents lblDeviceName As System.Windows.Forms.Label
    Friend WithEvents txtFirmwareVer As System.Windows.Forms.TextBox
    Friend WithEvents lblFirmwareVer As System.Windows.Forms.Label
    Friend WithEvents GrpIO As System.Windows.Forms.GroupBox
    Friend WithEvents grpFile As System.Windows.Forms.GroupBox
    Public WithEvents btnFileSave As System.Windows.Forms.Button
    Public WithEvents btnFileRead As System.Windows.Forms.Button
    Public WithEvents dlgOpenFileSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents dlgOpenFileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblInput As System.Windows.Forms.Label
    Friend WithEvents lblMacAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddrMac As System.Windows.Forms.TextBox
    Friend WithEvents grpEternetEnb As System.Windows.Forms.GroupBox
    Friend WithEvents chkEternetEnb As System.Windows.Forms.CheckBox
    Friend WithEvents lblDHCP As System.Windows.Forms.Label
    Friend WithEvents ColIn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColIn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrpOutput As System.Windows.Forms.GroupBox
    Friend WithEvents lblOutput As System.Windows.Forms.Label
    Friend WithEvents btnAllDeleteOutput As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOutput As System.Windows.Forms.Button
    Friend WithEvents treeOutput As System.Windows.Forms.TreeView
    Friend WithEvents btnSetOutput As System.Windows.Forms.Button
    Friend WithEvents dgvOutput As System.Windows.Forms.DataGridView
    Friend WithEvents ColOut1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColOut2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOut3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
