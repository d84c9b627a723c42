<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTroubleShooting
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _txtNumber_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtNumber_3 As System.Windows.Forms.TextBox
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents cmdDec As System.Windows.Forms.Button
	Public WithEvents _txtNumber_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtNumber_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNumber_0 As System.Windows.Forms.TextBox
	Public WithEvents _rTxtStep_0 As System.Windows.Forms.RichTextBox
	Public WithEvents rtxtDetect As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtCause_0 As System.Windows.Forms.RichTextBox
	Public WithEvents txtTitle As System.Windows.Forms.TextBox
	Public WithEvents _rTxtCause_1 As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtCause_2 As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtStep_1 As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtStep_2 As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtCause_3 As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtStep_3 As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtCause_4 As System.Windows.Forms.RichTextBox
	Public WithEvents _rTxtStep_4 As System.Windows.Forms.RichTextBox
	Public WithEvents lblNum As System.Windows.Forms.Label
	Public WithEvents lblStep As System.Windows.Forms.Label
	Public WithEvents lblCause As System.Windows.Forms.Label
	Public WithEvents lblDetect As System.Windows.Forms.Label
	Public WithEvents lblName As System.Windows.Forms.Label
    Public WithEvents txtNumber As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTroubleShooting))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._txtNumber_4 = New System.Windows.Forms.TextBox
        Me._txtNumber_3 = New System.Windows.Forms.TextBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdDec = New System.Windows.Forms.Button
        Me._txtNumber_2 = New System.Windows.Forms.TextBox
        Me._txtNumber_1 = New System.Windows.Forms.TextBox
        Me._txtNumber_0 = New System.Windows.Forms.TextBox
        Me._rTxtStep_0 = New System.Windows.Forms.RichTextBox
        Me.rtxtDetect = New System.Windows.Forms.RichTextBox
        Me._rTxtCause_0 = New System.Windows.Forms.RichTextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me._rTxtCause_1 = New System.Windows.Forms.RichTextBox
        Me._rTxtCause_2 = New System.Windows.Forms.RichTextBox
        Me._rTxtStep_1 = New System.Windows.Forms.RichTextBox
        Me._rTxtStep_2 = New System.Windows.Forms.RichTextBox
        Me._rTxtCause_3 = New System.Windows.Forms.RichTextBox
        Me._rTxtStep_3 = New System.Windows.Forms.RichTextBox
        Me._rTxtCause_4 = New System.Windows.Forms.RichTextBox
        Me._rTxtStep_4 = New System.Windows.Forms.RichTextBox
        Me.lblNum = New System.Windows.Forms.Label
        Me.lblStep = New System.Windows.Forms.Label
        Me.lblCause = New System.Windows.Forms.Label
        Me.lblDetect = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.txtNumber = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_txtNumber_4
        '
        Me._txtNumber_4.AcceptsReturn = True
        Me._txtNumber_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtNumber_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNumber_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber.SetIndex(Me._txtNumber_4, CType(4, Short))
        Me._txtNumber_4.Location = New System.Drawing.Point(240, 536)
        Me._txtNumber_4.MaxLength = 0
        Me._txtNumber_4.Name = "_txtNumber_4"
        Me._txtNumber_4.ReadOnly = True
        Me._txtNumber_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNumber_4.Size = New System.Drawing.Size(25, 19)
        Me._txtNumber_4.TabIndex = 21
        Me._txtNumber_4.Text = "No."
        Me._txtNumber_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtNumber_3
        '
        Me._txtNumber_3.AcceptsReturn = True
        Me._txtNumber_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtNumber_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNumber_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber.SetIndex(Me._txtNumber_3, CType(3, Short))
        Me._txtNumber_3.Location = New System.Drawing.Point(240, 424)
        Me._txtNumber_3.MaxLength = 0
        Me._txtNumber_3.Name = "_txtNumber_3"
        Me._txtNumber_3.ReadOnly = True
        Me._txtNumber_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNumber_3.Size = New System.Drawing.Size(25, 19)
        Me._txtNumber_3.TabIndex = 18
        Me._txtNumber_3.Text = "No."
        Me._txtNumber_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(672, 64)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(65, 25)
        Me.cmdAdd.TabIndex = 17
        Me.cmdAdd.Text = ">"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmdDec
        '
        Me.cmdDec.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDec.Location = New System.Drawing.Point(608, 64)
        Me.cmdDec.Name = "cmdDec"
        Me.cmdDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDec.Size = New System.Drawing.Size(65, 25)
        Me.cmdDec.TabIndex = 16
        Me.cmdDec.Text = "<"
        Me.cmdDec.UseVisualStyleBackColor = False
        '
        '_txtNumber_2
        '
        Me._txtNumber_2.AcceptsReturn = True
        Me._txtNumber_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtNumber_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNumber_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber.SetIndex(Me._txtNumber_2, CType(2, Short))
        Me._txtNumber_2.Location = New System.Drawing.Point(240, 312)
        Me._txtNumber_2.MaxLength = 0
        Me._txtNumber_2.Name = "_txtNumber_2"
        Me._txtNumber_2.ReadOnly = True
        Me._txtNumber_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNumber_2.Size = New System.Drawing.Size(25, 19)
        Me._txtNumber_2.TabIndex = 14
        Me._txtNumber_2.Text = "No."
        Me._txtNumber_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtNumber_1
        '
        Me._txtNumber_1.AcceptsReturn = True
        Me._txtNumber_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtNumber_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNumber_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber.SetIndex(Me._txtNumber_1, CType(1, Short))
        Me._txtNumber_1.Location = New System.Drawing.Point(240, 200)
        Me._txtNumber_1.MaxLength = 0
        Me._txtNumber_1.Name = "_txtNumber_1"
        Me._txtNumber_1.ReadOnly = True
        Me._txtNumber_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNumber_1.Size = New System.Drawing.Size(25, 19)
        Me._txtNumber_1.TabIndex = 13
        Me._txtNumber_1.Text = "No."
        Me._txtNumber_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtNumber_0
        '
        Me._txtNumber_0.AcceptsReturn = True
        Me._txtNumber_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtNumber_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNumber_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber.SetIndex(Me._txtNumber_0, CType(0, Short))
        Me._txtNumber_0.Location = New System.Drawing.Point(240, 88)
        Me._txtNumber_0.MaxLength = 0
        Me._txtNumber_0.Name = "_txtNumber_0"
        Me._txtNumber_0.ReadOnly = True
        Me._txtNumber_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNumber_0.Size = New System.Drawing.Size(25, 19)
        Me._txtNumber_0.TabIndex = 12
        Me._txtNumber_0.Text = "No."
        Me._txtNumber_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_rTxtStep_0
        '
        Me._rTxtStep_0.BackColor = System.Drawing.Color.White
        Me._rTxtStep_0.Location = New System.Drawing.Point(472, 88)
        Me._rTxtStep_0.Name = "_rTxtStep_0"
        Me._rTxtStep_0.ReadOnly = True
        Me._rTxtStep_0.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtStep_0.Size = New System.Drawing.Size(265, 105)
        Me._rTxtStep_0.TabIndex = 8
        Me._rTxtStep_0.Text = "rTxtStep"
        '
        'rtxtDetect
        '
        Me.rtxtDetect.BackColor = System.Drawing.Color.White
        Me.rtxtDetect.Location = New System.Drawing.Point(16, 88)
        Me.rtxtDetect.Name = "rtxtDetect"
        Me.rtxtDetect.ReadOnly = True
        Me.rtxtDetect.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxtDetect.Size = New System.Drawing.Size(217, 553)
        Me.rtxtDetect.TabIndex = 2
        Me.rtxtDetect.Text = "detect"
        '
        '_rTxtCause_0
        '
        Me._rTxtCause_0.BackColor = System.Drawing.Color.White
        Me._rTxtCause_0.Location = New System.Drawing.Point(272, 88)
        Me._rTxtCause_0.Name = "_rTxtCause_0"
        Me._rTxtCause_0.ReadOnly = True
        Me._rTxtCause_0.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtCause_0.Size = New System.Drawing.Size(193, 105)
        Me._rTxtCause_0.TabIndex = 1
        Me._rTxtCause_0.Text = "Cause"
        '
        'txtTitle
        '
        Me.txtTitle.AcceptsReturn = True
        Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitle.Location = New System.Drawing.Point(16, 24)
        Me.txtTitle.MaxLength = 0
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ReadOnly = True
        Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitle.Size = New System.Drawing.Size(449, 19)
        Me.txtTitle.TabIndex = 0
        Me.txtTitle.Text = "Text1"
        '
        '_rTxtCause_1
        '
        Me._rTxtCause_1.BackColor = System.Drawing.Color.White
        Me._rTxtCause_1.Location = New System.Drawing.Point(272, 200)
        Me._rTxtCause_1.Name = "_rTxtCause_1"
        Me._rTxtCause_1.ReadOnly = True
        Me._rTxtCause_1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtCause_1.Size = New System.Drawing.Size(193, 105)
        Me._rTxtCause_1.TabIndex = 6
        Me._rTxtCause_1.Text = "Cause"
        '
        '_rTxtCause_2
        '
        Me._rTxtCause_2.BackColor = System.Drawing.Color.White
        Me._rTxtCause_2.Location = New System.Drawing.Point(272, 312)
        Me._rTxtCause_2.Name = "_rTxtCause_2"
        Me._rTxtCause_2.ReadOnly = True
        Me._rTxtCause_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtCause_2.Size = New System.Drawing.Size(193, 105)
        Me._rTxtCause_2.TabIndex = 7
        Me._rTxtCause_2.Text = "Cause"
        '
        '_rTxtStep_1
        '
        Me._rTxtStep_1.BackColor = System.Drawing.Color.White
        Me._rTxtStep_1.Location = New System.Drawing.Point(472, 200)
        Me._rTxtStep_1.Name = "_rTxtStep_1"
        Me._rTxtStep_1.ReadOnly = True
        Me._rTxtStep_1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtStep_1.Size = New System.Drawing.Size(265, 105)
        Me._rTxtStep_1.TabIndex = 9
        Me._rTxtStep_1.Text = "rTxtStep"
        '
        '_rTxtStep_2
        '
        Me._rTxtStep_2.BackColor = System.Drawing.Color.White
        Me._rTxtStep_2.Location = New System.Drawing.Point(472, 312)
        Me._rTxtStep_2.Name = "_rTxtStep_2"
        Me._rTxtStep_2.ReadOnly = True
        Me._rTxtStep_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtStep_2.Size = New System.Drawing.Size(265, 105)
        Me._rTxtStep_2.TabIndex = 10
        Me._rTxtStep_2.Text = "rTxtStep"
        '
        '_rTxtCause_3
        '
        Me._rTxtCause_3.BackColor = System.Drawing.Color.White
        Me._rTxtCause_3.Location = New System.Drawing.Point(272, 424)
        Me._rTxtCause_3.Name = "_rTxtCause_3"
        Me._rTxtCause_3.ReadOnly = True
        Me._rTxtCause_3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtCause_3.Size = New System.Drawing.Size(193, 105)
        Me._rTxtCause_3.TabIndex = 19
        Me._rTxtCause_3.Text = "Cause"
        '
        '_rTxtStep_3
        '
        Me._rTxtStep_3.BackColor = System.Drawing.Color.White
        Me._rTxtStep_3.Location = New System.Drawing.Point(472, 424)
        Me._rTxtStep_3.Name = "_rTxtStep_3"
        Me._rTxtStep_3.ReadOnly = True
        Me._rTxtStep_3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtStep_3.Size = New System.Drawing.Size(265, 105)
        Me._rTxtStep_3.TabIndex = 20
        Me._rTxtStep_3.Text = "rTxtStep"
        '
        '_rTxtCause_4
        '
        Me._rTxtCause_4.BackColor = System.Drawing.Color.White
        Me._rTxtCause_4.Location = New System.Drawing.Point(272, 536)
        Me._rTxtCause_4.Name = "_rTxtCause_4"
        Me._rTxtCause_4.ReadOnly = True
        Me._rTxtCause_4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtCause_4.Size = New System.Drawing.Size(193, 105)
        Me._rTxtCause_4.TabIndex = 22
        Me._rTxtCause_4.Text = "Cause"
        '
        '_rTxtStep_4
        '
        Me._rTxtStep_4.BackColor = System.Drawing.Color.White
        Me._rTxtStep_4.Location = New System.Drawing.Point(472, 536)
        Me._rTxtStep_4.Name = "_rTxtStep_4"
        Me._rTxtStep_4.ReadOnly = True
        Me._rTxtStep_4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me._rTxtStep_4.Size = New System.Drawing.Size(265, 105)
        Me._rTxtStep_4.TabIndex = 23
        Me._rTxtStep_4.Text = "rTxtStep"
        '
        'lblNum
        '
        Me.lblNum.AutoSize = True
        Me.lblNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNum.Location = New System.Drawing.Point(240, 72)
        Me.lblNum.Name = "lblNum"
        Me.lblNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNum.Size = New System.Drawing.Size(29, 12)
        Me.lblNum.TabIndex = 15
        Me.lblNum.Text = "[No.]"
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.BackColor = System.Drawing.SystemColors.Control
        Me.lblStep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStep.Location = New System.Drawing.Point(473, 72)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStep.Size = New System.Drawing.Size(28, 12)
        Me.lblStep.TabIndex = 11
        Me.lblStep.Text = "Step"
        '
        'lblCause
        '
        Me.lblCause.AutoSize = True
        Me.lblCause.BackColor = System.Drawing.SystemColors.Control
        Me.lblCause.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCause.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCause.Location = New System.Drawing.Point(272, 72)
        Me.lblCause.Name = "lblCause"
        Me.lblCause.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCause.Size = New System.Drawing.Size(37, 12)
        Me.lblCause.TabIndex = 5
        Me.lblCause.Text = "Cause"
        '
        'lblDetect
        '
        Me.lblDetect.AutoSize = True
        Me.lblDetect.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetect.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetect.Location = New System.Drawing.Point(16, 72)
        Me.lblDetect.Name = "lblDetect"
        Me.lblDetect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetect.Size = New System.Drawing.Size(39, 12)
        Me.lblDetect.TabIndex = 4
        Me.lblDetect.Text = "Detect"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(16, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(34, 12)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "Name"
        '
        'frmTroubleShooting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(754, 658)
        Me.Controls.Add(Me._txtNumber_4)
        Me.Controls.Add(Me._txtNumber_3)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdDec)
        Me.Controls.Add(Me._txtNumber_2)
        Me.Controls.Add(Me._txtNumber_1)
        Me.Controls.Add(Me._txtNumber_0)
        Me.Controls.Add(Me._rTxtStep_0)
        Me.Controls.Add(Me.rtxtDetect)
        Me.Controls.Add(Me._rTxtCause_0)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me._rTxtCause_1)
        Me.Controls.Add(Me._rTxtCause_2)
        Me.Controls.Add(Me._rTxtStep_1)
        Me.Controls.Add(Me._rTxtStep_2)
        Me.Controls.Add(Me._rTxtCause_3)
        Me.Controls.Add(Me._rTxtStep_3)
        Me.Controls.Add(Me._rTxtCause_4)
        Me.Controls.Add(Me._rTxtStep_4)
        Me.Controls.Add(Me.lblNum)
        Me.Controls.Add(Me.lblStep)
        Me.Controls.Add(Me.lblCause)
        Me.Controls.Add(Me.lblDetect)
        Me.Controls.Add(Me.lblName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(770, 697)
        Me.Name = "frmTroubleShooting"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DORRITOR Hybrid-Win[TroubleShooting]"
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
