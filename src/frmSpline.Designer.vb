<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpline
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "	'再定義(実機用)

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	
	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	Friend WithEvents btnStart As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpline))
        Me.btnStart = New System.Windows.Forms.Button()
        Me.frmFileInfo = New System.Windows.Forms.GroupBox()
        Me.txtUnitName = New System.Windows.Forms.TextBox()
        Me.txtMFG = New System.Windows.Forms.TextBox()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblUnitName = New System.Windows.Forms.Label()
        Me.lblMFG = New System.Windows.Forms.Label()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.btnFileSave = New System.Windows.Forms.Button()
        Me.grpFileSave = New System.Windows.Forms.GroupBox()
        Me.dlgSaveFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.grpSplineDiagnosis = New System.Windows.Forms.GroupBox()
        Me.rtxtMemo = New System.Windows.Forms.RichTextBox()
        Me.frmFileInfo.SuspendLayout()
        Me.grpFileSave.SuspendLayout()
        Me.grpSplineDiagnosis.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(21, 68)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(405, 34)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = "検査開始"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'frmFileInfo
        '
        Me.frmFileInfo.BackColor = System.Drawing.SystemColors.Control
        Me.frmFileInfo.Controls.Add(Me.txtUnitName)
        Me.frmFileInfo.Controls.Add(Me.txtMFG)
        Me.frmFileInfo.Controls.Add(Me.txtComment)
        Me.frmFileInfo.Controls.Add(Me.lblUnitName)
        Me.frmFileInfo.Controls.Add(Me.lblMFG)
        Me.frmFileInfo.Controls.Add(Me.lblComment)
        Me.frmFileInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmFileInfo.Location = New System.Drawing.Point(15, 76)
        Me.frmFileInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.frmFileInfo.Name = "frmFileInfo"
        Me.frmFileInfo.Padding = New System.Windows.Forms.Padding(0)
        Me.frmFileInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmFileInfo.Size = New System.Drawing.Size(410, 97)
        Me.frmFileInfo.TabIndex = 76
        Me.frmFileInfo.TabStop = False
        Me.frmFileInfo.Text = "ファイルに保存する機種情報"
        '
        'txtUnitName
        '
        Me.txtUnitName.AcceptsReturn = True
        Me.txtUnitName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUnitName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnitName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUnitName.Location = New System.Drawing.Point(72, 20)
        Me.txtUnitName.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUnitName.MaxLength = 0
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUnitName.Size = New System.Drawing.Size(140, 19)
        Me.txtUnitName.TabIndex = 9
        '
        'txtMFG
        '
        Me.txtMFG.AcceptsReturn = True
        Me.txtMFG.BackColor = System.Drawing.SystemColors.Window
        Me.txtMFG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMFG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMFG.Location = New System.Drawing.Point(72, 44)
        Me.txtMFG.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMFG.MaxLength = 0
        Me.txtMFG.Name = "txtMFG"
        Me.txtMFG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMFG.Size = New System.Drawing.Size(116, 19)
        Me.txtMFG.TabIndex = 10
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment.Location = New System.Drawing.Point(72, 68)
        Me.txtComment.Margin = New System.Windows.Forms.Padding(2)
        Me.txtComment.MaxLength = 0
        Me.txtComment.Name = "txtComment"
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.Size = New System.Drawing.Size(272, 19)
        Me.txtComment.TabIndex = 11
        '
        'lblUnitName
        '
        Me.lblUnitName.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnitName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnitName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitName.Location = New System.Drawing.Point(9, 22)
        Me.lblUnitName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblUnitName.Name = "lblUnitName"
        Me.lblUnitName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnitName.Size = New System.Drawing.Size(63, 15)
        Me.lblUnitName.TabIndex = 23
        Me.lblUnitName.Text = "形式記号"
        Me.lblUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMFG
        '
        Me.lblMFG.BackColor = System.Drawing.SystemColors.Control
        Me.lblMFG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMFG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMFG.Location = New System.Drawing.Point(9, 46)
        Me.lblMFG.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMFG.Name = "lblMFG"
        Me.lblMFG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMFG.Size = New System.Drawing.Size(63, 15)
        Me.lblMFG.TabIndex = 22
        Me.lblMFG.Text = "MFG番号"
        Me.lblMFG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.SystemColors.Control
        Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblComment.Location = New System.Drawing.Point(9, 70)
        Me.lblComment.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblComment.Size = New System.Drawing.Size(63, 15)
        Me.lblComment.TabIndex = 21
        Me.lblComment.Text = "コメント"
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblState.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblState.Location = New System.Drawing.Point(132, 115)
        Me.lblState.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(250, 23)
        Me.lblState.TabIndex = 77
        Me.lblState.Text = "検査開始待ち"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl1.Location = New System.Drawing.Point(5, 115)
        Me.lbl1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(120, 23)
        Me.lbl1.TabIndex = 78
        Me.lbl1.Text = "検査結果"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFileSave
        '
        Me.btnFileSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnFileSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFileSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileSave.Location = New System.Drawing.Point(15, 27)
        Me.btnFileSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFileSave.Name = "btnFileSave"
        Me.btnFileSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFileSave.Size = New System.Drawing.Size(419, 34)
        Me.btnFileSave.TabIndex = 77
        Me.btnFileSave.Text = "ファイル保存"
        Me.btnFileSave.UseVisualStyleBackColor = False
        '
        'grpFileSave
        '
        Me.grpFileSave.Controls.Add(Me.btnFileSave)
        Me.grpFileSave.Controls.Add(Me.frmFileInfo)
        Me.grpFileSave.Location = New System.Drawing.Point(24, 193)
        Me.grpFileSave.Name = "grpFileSave"
        Me.grpFileSave.Size = New System.Drawing.Size(455, 185)
        Me.grpFileSave.TabIndex = 79
        Me.grpFileSave.TabStop = False
        Me.grpFileSave.Text = "検査結果のファイル保存"
        Me.grpFileSave.Visible = False
        '
        'grpSplineDiagnosis
        '
        Me.grpSplineDiagnosis.Controls.Add(Me.rtxtMemo)
        Me.grpSplineDiagnosis.Controls.Add(Me.btnStart)
        Me.grpSplineDiagnosis.Controls.Add(Me.lblState)
        Me.grpSplineDiagnosis.Controls.Add(Me.lbl1)
        Me.grpSplineDiagnosis.Location = New System.Drawing.Point(24, 15)
        Me.grpSplineDiagnosis.Name = "grpSplineDiagnosis"
        Me.grpSplineDiagnosis.Size = New System.Drawing.Size(455, 156)
        Me.grpSplineDiagnosis.TabIndex = 80
        Me.grpSplineDiagnosis.TabStop = False
        Me.grpSplineDiagnosis.Text = "スプライン摩耗検査"
        '
        'rtxtMemo
        '
        Me.rtxtMemo.Location = New System.Drawing.Point(21, 20)
        Me.rtxtMemo.Name = "rtxtMemo"
        Me.rtxtMemo.ReadOnly = True
        Me.rtxtMemo.Size = New System.Drawing.Size(404, 40)
        Me.rtxtMemo.TabIndex = 81
        Me.rtxtMemo.Text = "Applicable models:" & Global.Microsoft.VisualBasic.ChrW(10) & "  Precision SUT 11 kW or higher (200" &
    "/400 V)"
        '
        'frmSpline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 395)
        Me.Controls.Add(Me.grpSplineDiagnosis)
        Me.Controls.Add(Me.grpFileSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(525, 434)
        Me.Name = "frmSpline"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スプライン摩耗診断"
        Me.frmFileInfo.ResumeLayout(False)
        Me.frmFileInfo.PerformLayout()
        Me.grpFileSave.ResumeLayout(False)
        Me.grpSplineDiagnosis.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents frmFileInfo As System.Windows.Forms.GroupBox
	Public WithEvents txtUnitName As System.Windows.Forms.TextBox
	Public WithEvents txtMFG As System.Windows.Forms.TextBox
	Public WithEvents txtComment As System.Windows.Forms.TextBox
    Public WithEvents lblUnitName As System.Windows.Forms.Label
    Public WithEvents lblMFG As System.Windows.Forms.Label
    Public WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Public WithEvents btnFileSave As System.Windows.Forms.Button
    Friend WithEvents grpFileSave As System.Windows.Forms.GroupBox
    Private WithEvents dlgSaveFileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents grpSplineDiagnosis As System.Windows.Forms.GroupBox
    Friend WithEvents rtxtMemo As System.Windows.Forms.RichTextBox
#End Region
End Class
