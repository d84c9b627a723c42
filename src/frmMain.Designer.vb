<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
	'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdMeaTrig As System.Windows.Forms.Button
	Public WithEvents cmdMeaContinue As System.Windows.Forms.Button
	Public WithEvents frmMainMeasure As System.Windows.Forms.GroupBox
	Public WithEvents cmdStrageOilcon As System.Windows.Forms.Button
	Public WithEvents frmMeaOilcon As System.Windows.Forms.GroupBox
    Public WithEvents frmMea As System.Windows.Forms.GroupBox
	Public WithEvents cmdUserMode As System.Windows.Forms.Button
	Public WithEvents frmPassWord As System.Windows.Forms.GroupBox
	Public WithEvents cmdAlarm As System.Windows.Forms.Button
	Public WithEvents frmAlarmHistory As System.Windows.Forms.GroupBox
	Public WithEvents cmdParaFileEdit As System.Windows.Forms.Button
	Public WithEvents cmdParaTransfer As System.Windows.Forms.Button
    Public WithEvents frmParameter As System.Windows.Forms.GroupBox
	Public WithEvents cmdCommTest As System.Windows.Forms.Button
	Public WithEvents cmbSelPort As System.Windows.Forms.ComboBox
    Public WithEvents frmCommPort As System.Windows.Forms.GroupBox
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.frmMea = New System.Windows.Forms.GroupBox
        Me.grpBoxSut = New System.Windows.Forms.GroupBox
        Me.cmdSplineWear = New System.Windows.Forms.Button
        Me.cmdMeaDisp = New System.Windows.Forms.Button
        Me.frmMainMeasure = New System.Windows.Forms.GroupBox
        Me.cmdMeaTrig = New System.Windows.Forms.Button
        Me.cmdMeaContinue = New System.Windows.Forms.Button
        Me.frmMeaOilcon = New System.Windows.Forms.GroupBox
        Me.cmdAlarmMeasure = New System.Windows.Forms.Button
        Me.cmdStrageOilcon = New System.Windows.Forms.Button
        Me.frmPassWord = New System.Windows.Forms.GroupBox
        Me.cmdUserMode = New System.Windows.Forms.Button
        Me.frmAlarmHistory = New System.Windows.Forms.GroupBox
        Me.cmdAlarm = New System.Windows.Forms.Button
        Me.frmParameter = New System.Windows.Forms.GroupBox
        Me.cmdParaFileEdit = New System.Windows.Forms.Button
        Me.cmdParaTransfer = New System.Windows.Forms.Button
        Me.frmCommPort = New System.Windows.Forms.GroupBox
        Me.cmdCommTest = New System.Windows.Forms.Button
        Me.cmbSelPort = New System.Windows.Forms.ComboBox
        Me._Label3_0 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.grpVlc = New System.Windows.Forms.GroupBox
        Me.chkVlcEnb = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbLanguageSetting = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.frmIE = New System.Windows.Forms.GroupBox
        Me.cmdIEpara = New System.Windows.Forms.Button
        Me.frmMea.SuspendLayout()
        Me.grpBoxSut.SuspendLayout()
        Me.frmMainMeasure.SuspendLayout()
        Me.frmMeaOilcon.SuspendLayout()
        Me.frmPassWord.SuspendLayout()
        Me.frmAlarmHistory.SuspendLayout()
        Me.frmParameter.SuspendLayout()
        Me.frmCommPort.SuspendLayout()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVlc.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.frmIE.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(545, 457)
        Me.ShapeContainer1.TabIndex = 15
        Me.ShapeContainer1.TabStop = False
        '
        'frmMea
        '
        Me.frmMea.BackColor = System.Drawing.SystemColors.Control
        Me.frmMea.Controls.Add(Me.grpBoxSut)
        Me.frmMea.Controls.Add(Me.frmMainMeasure)
        Me.frmMea.Controls.Add(Me.frmMeaOilcon)
        Me.frmMea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMea.Location = New System.Drawing.Point(144, 128)
        Me.frmMea.Name = "frmMea"
        Me.frmMea.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMea.Size = New System.Drawing.Size(257, 237)
        Me.frmMea.TabIndex = 14
        Me.frmMea.TabStop = False
        Me.frmMea.Text = "波形測定"
        '
        'grpBoxSut
        '
        Me.grpBoxSut.Controls.Add(Me.cmdSplineWear)
        Me.grpBoxSut.Controls.Add(Me.cmdMeaDisp)
        Me.grpBoxSut.Location = New System.Drawing.Point(16, 93)
        Me.grpBoxSut.Name = "grpBoxSut"
        Me.grpBoxSut.Size = New System.Drawing.Size(225, 64)
        Me.grpBoxSut.TabIndex = 21
        Me.grpBoxSut.TabStop = False
        Me.grpBoxSut.Text = "スーパーユニット"
        '
        'cmdSplineWear
        '
        Me.cmdSplineWear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSplineWear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSplineWear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSplineWear.Location = New System.Drawing.Point(121, 17)
        Me.cmdSplineWear.Name = "cmdSplineWear"
        Me.cmdSplineWear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSplineWear.Size = New System.Drawing.Size(89, 41)
        Me.cmdSplineWear.TabIndex = 21
        Me.cmdSplineWear.Text = "スプライン摩耗診断"
        Me.cmdSplineWear.UseVisualStyleBackColor = False
        '
        'cmdMeaDisp
        '
        Me.cmdMeaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeaDisp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeaDisp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeaDisp.Location = New System.Drawing.Point(16, 18)
        Me.cmdMeaDisp.Name = "cmdMeaDisp"
        Me.cmdMeaDisp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeaDisp.Size = New System.Drawing.Size(89, 41)
        Me.cmdMeaDisp.TabIndex = 20
        Me.cmdMeaDisp.Text = "波形表示"
        Me.cmdMeaDisp.UseVisualStyleBackColor = False
        '
        'frmMainMeasure
        '
        Me.frmMainMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.frmMainMeasure.Controls.Add(Me.cmdMeaTrig)
        Me.frmMainMeasure.Controls.Add(Me.cmdMeaContinue)
        Me.frmMainMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMainMeasure.Location = New System.Drawing.Point(16, 16)
        Me.frmMainMeasure.Name = "frmMainMeasure"
        Me.frmMainMeasure.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMainMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMainMeasure.Size = New System.Drawing.Size(225, 71)
        Me.frmMainMeasure.TabIndex = 17
        Me.frmMainMeasure.TabStop = False
        Me.frmMainMeasure.Text = "エコリッチ/スーパーユニット"
        '
        'cmdMeaTrig
        '
        Me.cmdMeaTrig.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeaTrig.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeaTrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeaTrig.Location = New System.Drawing.Point(120, 24)
        Me.cmdMeaTrig.Name = "cmdMeaTrig"
        Me.cmdMeaTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeaTrig.Size = New System.Drawing.Size(89, 41)
        Me.cmdMeaTrig.TabIndex = 19
        Me.cmdMeaTrig.Text = "トリガ計測"
        Me.cmdMeaTrig.UseVisualStyleBackColor = False
        '
        'cmdMeaContinue
        '
        Me.cmdMeaContinue.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMeaContinue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMeaContinue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMeaContinue.Location = New System.Drawing.Point(16, 24)
        Me.cmdMeaContinue.Name = "cmdMeaContinue"
        Me.cmdMeaContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMeaContinue.Size = New System.Drawing.Size(89, 41)
        Me.cmdMeaContinue.TabIndex = 18
        Me.cmdMeaContinue.Text = "波形計測"
        Me.cmdMeaContinue.UseVisualStyleBackColor = False
        '
        'frmMeaOilcon
        '
        Me.frmMeaOilcon.BackColor = System.Drawing.SystemColors.Control
        Me.frmMeaOilcon.Controls.Add(Me.cmdAlarmMeasure)
        Me.frmMeaOilcon.Controls.Add(Me.cmdStrageOilcon)
        Me.frmMeaOilcon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMeaOilcon.Location = New System.Drawing.Point(16, 163)
        Me.frmMeaOilcon.Name = "frmMeaOilcon"
        Me.frmMeaOilcon.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMeaOilcon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMeaOilcon.Size = New System.Drawing.Size(225, 63)
        Me.frmMeaOilcon.TabIndex = 15
        Me.frmMeaOilcon.TabStop = False
        Me.frmMeaOilcon.Text = "オイルコン"
        '
        'cmdAlarmMeasure
        '
        Me.cmdAlarmMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAlarmMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlarmMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAlarmMeasure.Location = New System.Drawing.Point(120, 15)
        Me.cmdAlarmMeasure.Name = "cmdAlarmMeasure"
        Me.cmdAlarmMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlarmMeasure.Size = New System.Drawing.Size(89, 41)
        Me.cmdAlarmMeasure.TabIndex = 17
        Me.cmdAlarmMeasure.Text = "アラーム波形"
        Me.cmdAlarmMeasure.UseVisualStyleBackColor = False
        Me.cmdAlarmMeasure.Visible = False
        '
        'cmdStrageOilcon
        '
        Me.cmdStrageOilcon.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStrageOilcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStrageOilcon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrageOilcon.Location = New System.Drawing.Point(16, 15)
        Me.cmdStrageOilcon.Name = "cmdStrageOilcon"
        Me.cmdStrageOilcon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStrageOilcon.Size = New System.Drawing.Size(89, 41)
        Me.cmdStrageOilcon.TabIndex = 16
        Me.cmdStrageOilcon.Text = "波形計測2"
        Me.cmdStrageOilcon.UseVisualStyleBackColor = False
        '
        'frmPassWord
        '
        Me.frmPassWord.BackColor = System.Drawing.SystemColors.Control
        Me.frmPassWord.Controls.Add(Me.cmdUserMode)
        Me.frmPassWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPassWord.Location = New System.Drawing.Point(281, 374)
        Me.frmPassWord.Name = "frmPassWord"
        Me.frmPassWord.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPassWord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPassWord.Size = New System.Drawing.Size(121, 73)
        Me.frmPassWord.TabIndex = 12
        Me.frmPassWord.TabStop = False
        Me.frmPassWord.Text = "パスワード"
        '
        'cmdUserMode
        '
        Me.cmdUserMode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserMode.Location = New System.Drawing.Point(16, 24)
        Me.cmdUserMode.Name = "cmdUserMode"
        Me.cmdUserMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserMode.Size = New System.Drawing.Size(89, 25)
        Me.cmdUserMode.TabIndex = 13
        Me.cmdUserMode.Text = "パスワード"
        Me.cmdUserMode.UseVisualStyleBackColor = False
        '
        'frmAlarmHistory
        '
        Me.frmAlarmHistory.BackColor = System.Drawing.SystemColors.Control
        Me.frmAlarmHistory.Controls.Add(Me.cmdAlarm)
        Me.frmAlarmHistory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmAlarmHistory.Location = New System.Drawing.Point(408, 128)
        Me.frmAlarmHistory.Name = "frmAlarmHistory"
        Me.frmAlarmHistory.Padding = New System.Windows.Forms.Padding(0)
        Me.frmAlarmHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmAlarmHistory.Size = New System.Drawing.Size(121, 152)
        Me.frmAlarmHistory.TabIndex = 6
        Me.frmAlarmHistory.TabStop = False
        Me.frmAlarmHistory.Text = "アラーム履歴"
        '
        'cmdAlarm
        '
        Me.cmdAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAlarm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlarm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAlarm.Location = New System.Drawing.Point(16, 24)
        Me.cmdAlarm.Name = "cmdAlarm"
        Me.cmdAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlarm.Size = New System.Drawing.Size(89, 41)
        Me.cmdAlarm.TabIndex = 7
        Me.cmdAlarm.Text = "アラーム履歴"
        Me.cmdAlarm.UseVisualStyleBackColor = False
        '
        'frmParameter
        '
        Me.frmParameter.BackColor = System.Drawing.SystemColors.Control
        Me.frmParameter.Controls.Add(Me.cmdParaFileEdit)
        Me.frmParameter.Controls.Add(Me.cmdParaTransfer)
        Me.frmParameter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmParameter.Location = New System.Drawing.Point(16, 128)
        Me.frmParameter.Name = "frmParameter"
        Me.frmParameter.Padding = New System.Windows.Forms.Padding(0)
        Me.frmParameter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmParameter.Size = New System.Drawing.Size(121, 237)
        Me.frmParameter.TabIndex = 3
        Me.frmParameter.TabStop = False
        Me.frmParameter.Text = "パラメータ"
        '
        'cmdParaFileEdit
        '
        Me.cmdParaFileEdit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdParaFileEdit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdParaFileEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdParaFileEdit.Location = New System.Drawing.Point(16, 72)
        Me.cmdParaFileEdit.Name = "cmdParaFileEdit"
        Me.cmdParaFileEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdParaFileEdit.Size = New System.Drawing.Size(89, 41)
        Me.cmdParaFileEdit.TabIndex = 5
        Me.cmdParaFileEdit.Text = "ファイル編集"
        Me.cmdParaFileEdit.UseVisualStyleBackColor = False
        '
        'cmdParaTransfer
        '
        Me.cmdParaTransfer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdParaTransfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdParaTransfer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdParaTransfer.Location = New System.Drawing.Point(16, 24)
        Me.cmdParaTransfer.Name = "cmdParaTransfer"
        Me.cmdParaTransfer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdParaTransfer.Size = New System.Drawing.Size(89, 41)
        Me.cmdParaTransfer.TabIndex = 4
        Me.cmdParaTransfer.Text = "パラメータ転送"
        Me.cmdParaTransfer.UseVisualStyleBackColor = False
        '
        'frmCommPort
        '
        Me.frmCommPort.BackColor = System.Drawing.SystemColors.Control
        Me.frmCommPort.Controls.Add(Me.cmdCommTest)
        Me.frmCommPort.Controls.Add(Me.cmbSelPort)
        Me.frmCommPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCommPort.Location = New System.Drawing.Point(16, 374)
        Me.frmCommPort.Name = "frmCommPort"
        Me.frmCommPort.Padding = New System.Windows.Forms.Padding(0)
        Me.frmCommPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmCommPort.Size = New System.Drawing.Size(257, 73)
        Me.frmCommPort.TabIndex = 0
        Me.frmCommPort.TabStop = False
        Me.frmCommPort.Text = "通信ポート設定"
        '
        'cmdCommTest
        '
        Me.cmdCommTest.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCommTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCommTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCommTest.Location = New System.Drawing.Point(48, 40)
        Me.cmdCommTest.Name = "cmdCommTest"
        Me.cmdCommTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCommTest.Size = New System.Drawing.Size(135, 25)
        Me.cmdCommTest.TabIndex = 2
        Me.cmdCommTest.Text = "通信テスト"
        Me.cmdCommTest.UseVisualStyleBackColor = False
        '
        'cmbSelPort
        '
        Me.cmbSelPort.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSelPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSelPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSelPort.Location = New System.Drawing.Point(16, 16)
        Me.cmbSelPort.Name = "cmbSelPort"
        Me.cmbSelPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSelPort.Size = New System.Drawing.Size(225, 20)
        Me.cmbSelPort.TabIndex = 1
        '
        '_Label3_0
        '
        Me._Label3_0.AutoSize = True
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("Century", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
        Me._Label3_0.Location = New System.Drawing.Point(200, 88)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(341, 18)
        Me._Label3_0.TabIndex = 10
        Me._Label3_0.Text = "Copyright(C) 2010 DORRITOR INDUSTRIES,LTD."
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Century", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(372, 44)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(169, 25)
        Me.lblVersion.TabIndex = 9
        Me.lblVersion.Text = "Version :1.1.0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Century", 32.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(48, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(269, 50)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Hybrid-Win"
        '
        'grpVlc
        '
        Me.grpVlc.Controls.Add(Me.chkVlcEnb)
        Me.grpVlc.Location = New System.Drawing.Point(409, 374)
        Me.grpVlc.Name = "grpVlc"
        Me.grpVlc.Size = New System.Drawing.Size(133, 73)
        Me.grpVlc.TabIndex = 16
        Me.grpVlc.TabStop = False
        Me.grpVlc.Text = "可視光通信"
        '
        'chkVlcEnb
        '
        Me.chkVlcEnb.AutoSize = True
        Me.chkVlcEnb.Location = New System.Drawing.Point(6, 24)
        Me.chkVlcEnb.Name = "chkVlcEnb"
        Me.chkVlcEnb.Size = New System.Drawing.Size(108, 16)
        Me.chkVlcEnb.TabIndex = 21
        Me.chkVlcEnb.Text = "可視光通信選択"
        Me.chkVlcEnb.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbLanguageSetting)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 462)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(247, 73)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Language"
        Me.GroupBox1.Visible = False
        '
        'cmbLanguageSetting
        '
        Me.cmbLanguageSetting.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLanguageSetting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguageSetting.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbLanguageSetting.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLanguageSetting.ItemHeight = 16
        Me.cmbLanguageSetting.Items.AddRange(New Object() {"English", "Japanese"})
        Me.cmbLanguageSetting.Location = New System.Drawing.Point(11, 27)
        Me.cmbLanguageSetting.MaxDropDownItems = 2
        Me.cmbLanguageSetting.Name = "cmbLanguageSetting"
        Me.cmbLanguageSetting.Size = New System.Drawing.Size(215, 24)
        Me.cmbLanguageSetting.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(27, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(339, 66)
        Me.Label2.TabIndex = 18
        '
        'frmIE
        '
        Me.frmIE.Controls.Add(Me.cmdIEpara)
        Me.frmIE.Location = New System.Drawing.Point(409, 291)
        Me.frmIE.Name = "frmIE"
        Me.frmIE.Size = New System.Drawing.Size(120, 74)
        Me.frmIE.TabIndex = 21
        Me.frmIE.TabStop = False
        Me.frmIE.Text = "Ethernet opt."
        '
        'cmdIEpara
        '
        Me.cmdIEpara.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIEpara.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIEpara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIEpara.Location = New System.Drawing.Point(15, 15)
        Me.cmdIEpara.Name = "cmdIEpara"
        Me.cmdIEpara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIEpara.Size = New System.Drawing.Size(89, 41)
        Me.cmdIEpara.TabIndex = 19
        Me.cmdIEpara.Text = "イーサネット用 パラメータ"
        Me.cmdIEpara.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(545, 457)
        Me.Controls.Add(Me.frmIE)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpVlc)
        Me.Controls.Add(Me.frmMea)
        Me.Controls.Add(Me.frmPassWord)
        Me.Controls.Add(Me.frmAlarmHistory)
        Me.Controls.Add(Me.frmParameter)
        Me.Controls.Add(Me.frmCommPort)
        Me.Controls.Add(Me._Label3_0)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(276, 168)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(561, 496)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DORRITOR Hybrid-Win"
        Me.frmMea.ResumeLayout(False)
        Me.grpBoxSut.ResumeLayout(False)
        Me.frmMainMeasure.ResumeLayout(False)
        Me.frmMeaOilcon.ResumeLayout(False)
        Me.frmPassWord.ResumeLayout(False)
        Me.frmAlarmHistory.ResumeLayout(False)
        Me.frmParameter.ResumeLayout(False)
        Me.frmCommPort.ResumeLayout(False)
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVlc.ResumeLayout(False)
        Me.grpVlc.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.frmIE.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdMeaDisp As System.Windows.Forms.Button
    Friend WithEvents grpBoxSut As System.Windows.Forms.GroupBox
    Public WithEvents cmdAlarmMeasure As System.Windows.Forms.Button
    Friend WithEvents grpVlc As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLanguageSetting As System.Windows.Forms.ComboBox
    Public WithEvents chkVlcEnb As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents frmIE As System.Windows.Forms.GroupBox
    Public WithEvents cmdIEpara As System.Windows.Forms.Button
    Public WithEvents cmdSplineWear As System.Windows.Forms.Button
#End Region
End Class
