<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarn
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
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
	Public WithEvents lblClick As System.Windows.Forms.Label
	Public WithEvents frmWarnName As System.Windows.Forms.GroupBox
	Public WithEvents frmWarnHistory As System.Windows.Forms.GroupBox
	Public WithEvents cmdCopyScreen As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWarn))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.frmWarnName = New System.Windows.Forms.GroupBox
		Me.flxWarnName = New System.Windows.Forms.DataGridView
		Me.lblClick = New System.Windows.Forms.Label
		Me.frmWarnHistory = New System.Windows.Forms.GroupBox
		Me.flxWarnInfo = New System.Windows.Forms.DataGridView
		Me.cmdCopyScreen = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.frmWarnName.SuspendLayout()
		CType(Me.flxWarnName, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frmWarnHistory.SuspendLayout()
		CType(Me.flxWarnInfo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'frmWarnName
		'
		Me.frmWarnName.BackColor = System.Drawing.SystemColors.Control
		Me.frmWarnName.Controls.Add(Me.flxWarnName)
		Me.frmWarnName.Controls.Add(Me.lblClick)
		Me.frmWarnName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmWarnName.Location = New System.Drawing.Point(16, 8)
		Me.frmWarnName.Name = "frmWarnName"
		Me.frmWarnName.Padding = New System.Windows.Forms.Padding(0)
		Me.frmWarnName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmWarnName.Size = New System.Drawing.Size(281, 220)
		Me.frmWarnName.TabIndex = 4
		Me.frmWarnName.TabStop = False
		Me.frmWarnName.Text = "１．アラーム内容"
		'
		'flxWarnName
		'
		Me.flxWarnName.AllowUserToAddRows = False
		Me.flxWarnName.AllowUserToDeleteRows = False
		Me.flxWarnName.AllowUserToResizeColumns = False
		Me.flxWarnName.AllowUserToResizeRows = False
		Me.flxWarnName.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.flxWarnName.ColumnHeadersVisible = False
		Me.flxWarnName.Location = New System.Drawing.Point(8, 15)
		Me.flxWarnName.Name = "flxWarnName"
		Me.flxWarnName.ReadOnly = True
		Me.flxWarnName.RowHeadersVisible = False
		Me.flxWarnName.RowTemplate.Height = 21
		Me.flxWarnName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.flxWarnName.Size = New System.Drawing.Size(265, 179)
		Me.flxWarnName.TabIndex = 7
		'
		'lblClick
		'
		Me.lblClick.BackColor = System.Drawing.SystemColors.Window
		Me.lblClick.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblClick.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblClick.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblClick.Location = New System.Drawing.Point(8, 197)
		Me.lblClick.Name = "lblClick"
		Me.lblClick.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblClick.Size = New System.Drawing.Size(265, 17)
		Me.lblClick.TabIndex = 6
		Me.lblClick.Text = "クリックすると原因と対策が表示されます"
		'
		'frmWarnHistory
		'
		Me.frmWarnHistory.BackColor = System.Drawing.SystemColors.Control
		Me.frmWarnHistory.Controls.Add(Me.flxWarnInfo)
		Me.frmWarnHistory.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmWarnHistory.Location = New System.Drawing.Point(16, 232)
		Me.frmWarnHistory.Name = "frmWarnHistory"
		Me.frmWarnHistory.Padding = New System.Windows.Forms.Padding(0)
		Me.frmWarnHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmWarnHistory.Size = New System.Drawing.Size(953, 481)
		Me.frmWarnHistory.TabIndex = 2
		Me.frmWarnHistory.TabStop = False
		Me.frmWarnHistory.Text = "２．アラーム情報"
		'
		'flxWarnInfo
		'
		Me.flxWarnInfo.AllowUserToAddRows = False
		Me.flxWarnInfo.AllowUserToDeleteRows = False
		Me.flxWarnInfo.AllowUserToResizeColumns = False
		Me.flxWarnInfo.AllowUserToResizeRows = False
		Me.flxWarnInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.flxWarnInfo.ColumnHeadersVisible = False
		Me.flxWarnInfo.Location = New System.Drawing.Point(8, 15)
		Me.flxWarnInfo.Name = "flxWarnInfo"
		Me.flxWarnInfo.ReadOnly = True
		Me.flxWarnInfo.RowHeadersVisible = False
		Me.flxWarnInfo.RowTemplate.Height = 21
		Me.flxWarnInfo.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.flxWarnInfo.Size = New System.Drawing.Size(942, 462)
		Me.flxWarnInfo.TabIndex = 0
		'
		'cmdCopyScreen
		'
		Me.cmdCopyScreen.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCopyScreen.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCopyScreen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCopyScreen.Location = New System.Drawing.Point(816, 16)
		Me.cmdCopyScreen.Name = "cmdCopyScreen"
		Me.cmdCopyScreen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCopyScreen.Size = New System.Drawing.Size(129, 49)
		Me.cmdCopyScreen.TabIndex = 0
		Me.cmdCopyScreen.Text = "画面コピー"
		Me.cmdCopyScreen.UseVisualStyleBackColor = False
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(816, 72)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(129, 49)
		Me.cmdSave.TabIndex = 1
		Me.cmdSave.Text = "Excel出力"
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'frmWarn
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(978, 721)
		Me.Controls.Add(Me.frmWarnName)
		Me.Controls.Add(Me.frmWarnHistory)
		Me.Controls.Add(Me.cmdCopyScreen)
		Me.Controls.Add(Me.cmdSave)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmWarn"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "DORRITOR Hybrid-Win[Warning]"
		Me.frmWarnName.ResumeLayout(False)
		CType(Me.flxWarnName, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frmWarnHistory.ResumeLayout(False)
		CType(Me.flxWarnInfo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
	Friend WithEvents flxWarnName As System.Windows.Forms.DataGridView
	Friend WithEvents flxWarnInfo As System.Windows.Forms.DataGridView

End Class
