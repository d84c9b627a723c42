<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmMeasureOilcon
#Region "Windows フォーム デザイナでサポートされているコード"
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.frmChannel = New System.Windows.Forms.GroupBox()
        Me.lstChannel = New System.Windows.Forms.ListBox()
        Me.framMeaData = New System.Windows.Forms.GroupBox()
        Me.cmdReadMeaData = New System.Windows.Forms.Button()
        Me.frameFile = New System.Windows.Forms.GroupBox()
        Me._optExcel_1 = New System.Windows.Forms.RadioButton()
        Me._optExcel_0 = New System.Windows.Forms.RadioButton()
        Me.frmChannel.SuspendLayout()
        Me.framMeaData.SuspendLayout()
        Me.frameFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmChannel
        '
        Me.frmChannel.Controls.Add(Me.lstChannel)
        Me.frmChannel.Location = New System.Drawing.Point(8, 8)
        Me.frmChannel.Name = "frmChannel"
        Me.frmChannel.Size = New System.Drawing.Size(264, 232)
        Me.frmChannel.TabIndex = 0
        Me.frmChannel.TabStop = False
        Me.frmChannel.Text = "チャンネル"
        '
        'lstChannel
        '
        Me.lstChannel.Location = New System.Drawing.Point(8, 18)
        Me.lstChannel.Name = "lstChannel"
        Me.lstChannel.Size = New System.Drawing.Size(248, 204)
        Me.lstChannel.TabIndex = 1
        '
        'framMeaData
        '
        Me.framMeaData.Controls.Add(Me.cmdReadMeaData)
        Me.framMeaData.Controls.Add(Me.frameFile)
        Me.framMeaData.Location = New System.Drawing.Point(280, 8)
        Me.framMeaData.Name = "framMeaData"
        Me.framMeaData.Size = New System.Drawing.Size(145, 144)
        Me.framMeaData.TabIndex = 2
        Me.framMeaData.TabStop = False
        Me.framMeaData.Text = "計測データ"
        '
        'cmdReadMeaData
        '
        Me.cmdReadMeaData.Location = New System.Drawing.Point(8, 18)
        Me.cmdReadMeaData.Name = "cmdReadMeaData"
        Me.cmdReadMeaData.Size = New System.Drawing.Size(129, 39)
        Me.cmdReadMeaData.TabIndex = 3
        Me.cmdReadMeaData.Text = "計測データ読出し"
        '
        'frameFile
        '
        Me.frameFile.Controls.Add(Me._optExcel_1)
        Me.frameFile.Controls.Add(Me._optExcel_0)
        Me.frameFile.Location = New System.Drawing.Point(8, 64)
        Me.frameFile.Name = "frameFile"
        Me.frameFile.Size = New System.Drawing.Size(129, 70)
        Me.frameFile.TabIndex = 4
        Me.frameFile.TabStop = False
        Me.frameFile.Text = "保存ファイル"
        '
        '_optExcel_1
        '
        Me._optExcel_1.Checked = True
        Me._optExcel_1.Location = New System.Drawing.Point(17, 18)
        Me._optExcel_1.Name = "_optExcel_1"
        Me._optExcel_1.Size = New System.Drawing.Size(57, 17)
        Me._optExcel_1.TabIndex = 5
        Me._optExcel_1.TabStop = True
        Me._optExcel_1.Text = "Excel"
        '
        '_optExcel_0
        '
        Me._optExcel_0.Location = New System.Drawing.Point(17, 42)
        Me._optExcel_0.Name = "_optExcel_0"
        Me._optExcel_0.Size = New System.Drawing.Size(49, 17)
        Me._optExcel_0.TabIndex = 6
        Me._optExcel_0.Text = "Csv"
        '
        'frmAlarmMeasureOilcon
        '
        Me.ClientSize = New System.Drawing.Size(433, 248)
        Me.Controls.Add(Me.framMeaData)
        Me.Controls.Add(Me.frmChannel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlarmMeasureOilcon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "アラーム波形"
        Me.frmChannel.ResumeLayout(False)
        Me.framMeaData.ResumeLayout(False)
        Me.frameFile.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents frmChannel As System.Windows.Forms.GroupBox
    Public WithEvents lstChannel As System.Windows.Forms.ListBox
    Public WithEvents framMeaData As System.Windows.Forms.GroupBox
    Public WithEvents cmdReadMeaData As System.Windows.Forms.Button
    Public WithEvents frameFile As System.Windows.Forms.GroupBox
    Public WithEvents _optExcel_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optExcel_0 As System.Windows.Forms.RadioButton
#End Region
End Class
