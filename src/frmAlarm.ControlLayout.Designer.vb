Partial Class frmAlarm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows sends WM_SIZING while the user drags a window edge; the WMSZ_ values below say which
    ''' edge or corner is moving.
    ''' </summary>
    Dim WM_SIZING As Int32 = &H214
    Dim WMSZ_LEFT As Int32 = &H1
    Dim WMSZ_RIGHT As Int32 = &H2
    Dim WMSZ_TOP As Int32 = &H3
    Dim WMSZ_TOPLEFT As Int32 = &H4
    Dim WMSZ_TOPRIGHT As Int32 = &H5
    Dim WMSZ_BOTTOM As Int32 = &H6
    Dim WMSZ_BOTTOMLEFT As Int32 = &H7
    Dim WMSZ_BOTTOMRIGHT As Int32 = &H8
    ''' <summary>
    ''' WM_DISPLAYCHANGE (126, hex 7E) arrives after the screen resolution changes.
    ''' </summary>
    Dim WM_DISPLAYCHANGE As Integer = 126

    Dim cVlc As New clsCommVlc

    '''''''''''''''''''''''''''''''''2007/03
    Dim cMDI As New clsMeaDataInfo
    ''' <summary>
    ''' VB sizes arrays by upper bound, so (10) gives 11 slots, indexes 0 through 10.
    ''' </summary>
    Dim mlAlmCodeMain(10) As Long       'アラーム設定コード
    Dim mlAlmCodeSub(10) As Long        'アラーム設定コード

    Dim cAlarmDef As New clsAlarmDef
    Dim cUnitID As New clsUnitID
    Dim cExl As New clsWriteExcel
    Dim cFg As New clsFlexGrid
    Dim prof As New Profile
    Dim cTDI As New clsTroubleDataInfo

    ''' <summary>
    ''' Each of these four arrays holds 101 entries, indexes 0 through 100.
    ''' </summary>
    Dim frmAlarmStr(100) As String
    Dim frmAlarmStrAkz(100) As String
    Dim frmAlarmStrIMS(100) As String
    Dim frmAlarmStrDPSL(100) As String

    Dim mbFormVisible As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' A False Disposing means the call came from the finalizer, so the component container is
        ' left alone.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    Public WithEvents cmdAlarmClr As System.Windows.Forms.Button
    Public WithEvents frmPresentInfo As System.Windows.Forms.GroupBox
    Public WithEvents frmAlarmHistory As System.Windows.Forms.GroupBox
    Public WithEvents lblClick As System.Windows.Forms.Label
    Public WithEvents frmAlmName As System.Windows.Forms.GroupBox
    Public WithEvents cmdRead As System.Windows.Forms.Button
    Public WithEvents cmdCopyScreen As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAlarmClr = New System.Windows.Forms.Button
        Me.frmPresentInfo = New System.Windows.Forms.GroupBox
        Me.flxPresentInfo = New System.Windows.Forms.DataGridView
        Me.frmAlarmHistory = New System.Windows.Forms.GroupBox
        Me.flxAlarmInfo = New System.Windows.Forms.DataGridView
        Me.frmAlmName = New System.Windows.Forms.GroupBox
        Me.flxAlarmName = New System.Windows.Forms.DataGridView
        Me.lblClick = New System.Windows.Forms.Label
        Me.cmdRead = New System.Windows.Forms.Button
        Me.cmdCopyScreen = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.dlgSaveFileOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveFileSave = New System.Windows.Forms.SaveFileDialog
        Me.framMeaData = New System.Windows.Forms.GroupBox
        Me.cmdReadMeaData = New System.Windows.Forms.Button
        Me.cmdReadDriveInfo = New System.Windows.Forms.Button
        Me.frameFile = New System.Windows.Forms.GroupBox
        Me._optExcel_1 = New System.Windows.Forms.RadioButton
        Me._optExcel_0 = New System.Windows.Forms.RadioButton
        Me.dlgOpenFileSave = New System.Windows.Forms.OpenFileDialog
        Me.frmPresentInfo.SuspendLayout()
        CType(Me.flxPresentInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAlarmHistory.SuspendLayout()
        CType(Me.flxAlarmInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAlmName.SuspendLayout()
        CType(Me.flxAlarmName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.framMeaData.SuspendLayout()
        Me.frameFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAlarmClr
        '
        Me.cmdAlarmClr.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAlarmClr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlarmClr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAlarmClr.Location = New System.Drawing.Point(664, 72)
        Me.cmdAlarmClr.Name = "cmdAlarmClr"
        Me.cmdAlarmClr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlarmClr.Size = New System.Drawing.Size(129, 49)
        Me.cmdAlarmClr.TabIndex = 9
        Me.cmdAlarmClr.Text = "アラームクリア"
        Me.cmdAlarmClr.UseVisualStyleBackColor = False
        '
        'frmPresentInfo
        '
        Me.frmPresentInfo.BackColor = System.Drawing.SystemColors.Control
        Me.frmPresentInfo.Controls.Add(Me.flxPresentInfo)
        Me.frmPresentInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPresentInfo.Location = New System.Drawing.Point(336, 8)
        Me.frmPresentInfo.Name = "frmPresentInfo"
        Me.frmPresentInfo.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPresentInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPresentInfo.Size = New System.Drawing.Size(281, 225)
        Me.frmPresentInfo.TabIndex = 7
        Me.frmPresentInfo.TabStop = False
        Me.frmPresentInfo.Text = "３．現在情報"
        '
        'flxPresentInfo
        '
        Me.flxPresentInfo.AllowUserToAddRows = False
        Me.flxPresentInfo.AllowUserToDeleteRows = False
        Me.flxPresentInfo.AllowUserToResizeColumns = False
        Me.flxPresentInfo.AllowUserToResizeRows = False
        Me.flxPresentInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPresentInfo.ColumnHeadersVisible = False
        Me.flxPresentInfo.Location = New System.Drawing.Point(12, 16)
        Me.flxPresentInfo.Name = "flxPresentInfo"
        Me.flxPresentInfo.ReadOnly = True
        Me.flxPresentInfo.RowHeadersVisible = False
        Me.flxPresentInfo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxPresentInfo.RowTemplate.Height = 21
        Me.flxPresentInfo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.flxPresentInfo.Size = New System.Drawing.Size(257, 198)
        Me.flxPresentInfo.TabIndex = 0
        '
        'frmAlarmHistory
        '
        Me.frmAlarmHistory.BackColor = System.Drawing.SystemColors.Control
        Me.frmAlarmHistory.Controls.Add(Me.flxAlarmInfo)
        Me.frmAlarmHistory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmAlarmHistory.Location = New System.Drawing.Point(16, 248)
        Me.frmAlarmHistory.Name = "frmAlarmHistory"
        Me.frmAlarmHistory.Padding = New System.Windows.Forms.Padding(0)
        Me.frmAlarmHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmAlarmHistory.Size = New System.Drawing.Size(953, 553)
        Me.frmAlarmHistory.TabIndex = 5
        Me.frmAlarmHistory.TabStop = False
        Me.frmAlarmHistory.Text = "２．アラーム情報"
        '
        'flxAlarmInfo
        '
        Me.flxAlarmInfo.AllowUserToAddRows = False
        Me.flxAlarmInfo.AllowUserToDeleteRows = False
        Me.flxAlarmInfo.AllowUserToResizeColumns = False
        Me.flxAlarmInfo.AllowUserToResizeRows = False
        Me.flxAlarmInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxAlarmInfo.ColumnHeadersVisible = False
        Me.flxAlarmInfo.Location = New System.Drawing.Point(8, 17)
        Me.flxAlarmInfo.Name = "flxAlarmInfo"
        Me.flxAlarmInfo.ReadOnly = True
        Me.flxAlarmInfo.RowHeadersVisible = False
        Me.flxAlarmInfo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxAlarmInfo.RowTemplate.Height = 21
        Me.flxAlarmInfo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.flxAlarmInfo.Size = New System.Drawing.Size(942, 525)
        Me.flxAlarmInfo.TabIndex = 1
        '
        'frmAlmName
        '
        Me.frmAlmName.BackColor = System.Drawing.SystemColors.Control
        Me.frmAlmName.Controls.Add(Me.flxAlarmName)
        Me.frmAlmName.Controls.Add(Me.lblClick)
        Me.frmAlmName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmAlmName.Location = New System.Drawing.Point(16, 8)
        Me.frmAlmName.Name = "frmAlmName"
        Me.frmAlmName.Padding = New System.Windows.Forms.Padding(0)
        Me.frmAlmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmAlmName.Size = New System.Drawing.Size(281, 225)
        Me.frmAlmName.TabIndex = 2
        Me.frmAlmName.TabStop = False
        Me.frmAlmName.Text = "１．アラーム内容"
        '
        'flxAlarmName
        '
        Me.flxAlarmName.AllowUserToAddRows = False
        Me.flxAlarmName.AllowUserToDeleteRows = False
        Me.flxAlarmName.AllowUserToResizeColumns = False
        Me.flxAlarmName.AllowUserToResizeRows = False
        Me.flxAlarmName.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxAlarmName.ColumnHeadersVisible = False
        Me.flxAlarmName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.flxAlarmName.Location = New System.Drawing.Point(8, 16)
        Me.flxAlarmName.Name = "flxAlarmName"
        Me.flxAlarmName.ReadOnly = True
        Me.flxAlarmName.RowHeadersVisible = False
        Me.flxAlarmName.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxAlarmName.RowTemplate.Height = 21
        Me.flxAlarmName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.flxAlarmName.Size = New System.Drawing.Size(265, 178)
        Me.flxAlarmName.TabIndex = 11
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
        Me.lblClick.TabIndex = 10
        Me.lblClick.Text = "クリックすると原因と対策が表示されます"
        '
        'cmdRead
        '
        Me.cmdRead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRead.Location = New System.Drawing.Point(664, 16)
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRead.Size = New System.Drawing.Size(129, 49)
        Me.cmdRead.TabIndex = 0
        Me.cmdRead.Text = "アラーム履歴読出し"
        Me.cmdRead.UseVisualStyleBackColor = False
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
        Me.cmdCopyScreen.TabIndex = 1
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
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Excel出力"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'framMeaData
        '
        Me.framMeaData.BackColor = System.Drawing.SystemColors.Control
        Me.framMeaData.Controls.Add(Me.cmdReadMeaData)
        Me.framMeaData.Controls.Add(Me.cmdReadDriveInfo)
        Me.framMeaData.Controls.Add(Me.frameFile)
        Me.framMeaData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framMeaData.Location = New System.Drawing.Point(664, 136)
        Me.framMeaData.Name = "framMeaData"
        Me.framMeaData.Padding = New System.Windows.Forms.Padding(0)
        Me.framMeaData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framMeaData.Size = New System.Drawing.Size(281, 97)
        Me.framMeaData.TabIndex = 13
        Me.framMeaData.TabStop = False
        Me.framMeaData.Text = "計測データ"
        Me.framMeaData.Visible = False
        '
        'cmdReadMeaData
        '
        Me.cmdReadMeaData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReadMeaData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReadMeaData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReadMeaData.Location = New System.Drawing.Point(16, 15)
        Me.cmdReadMeaData.Name = "cmdReadMeaData"
        Me.cmdReadMeaData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReadMeaData.Size = New System.Drawing.Size(129, 39)
        Me.cmdReadMeaData.TabIndex = 17
        Me.cmdReadMeaData.Text = "計測データ読出し"
        Me.cmdReadMeaData.UseVisualStyleBackColor = False
        '
        'cmdReadDriveInfo
        '
        Me.cmdReadDriveInfo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReadDriveInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReadDriveInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReadDriveInfo.Location = New System.Drawing.Point(16, 53)
        Me.cmdReadDriveInfo.Name = "cmdReadDriveInfo"
        Me.cmdReadDriveInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReadDriveInfo.Size = New System.Drawing.Size(129, 39)
        Me.cmdReadDriveInfo.TabIndex = 15
        Me.cmdReadDriveInfo.Text = "運転情報読出し"
        Me.cmdReadDriveInfo.UseVisualStyleBackColor = False
        '
        'frameFile
        '
        Me.frameFile.Controls.Add(Me._optExcel_1)
        Me.frameFile.Controls.Add(Me._optExcel_0)
        Me.frameFile.Location = New System.Drawing.Point(162, 16)
        Me.frameFile.Name = "frameFile"
        Me.frameFile.Size = New System.Drawing.Size(105, 70)
        Me.frameFile.TabIndex = 16
        Me.frameFile.TabStop = False
        Me.frameFile.Text = "保存ファイル"
        '
        '_optExcel_1
        '
        Me._optExcel_1.BackColor = System.Drawing.SystemColors.Control
        Me._optExcel_1.Checked = True
        Me._optExcel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optExcel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optExcel_1.Location = New System.Drawing.Point(17, 18)
        Me._optExcel_1.Name = "_optExcel_1"
        Me._optExcel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optExcel_1.Size = New System.Drawing.Size(57, 17)
        Me._optExcel_1.TabIndex = 16
        Me._optExcel_1.TabStop = True
        Me._optExcel_1.Text = "Excel"
        Me._optExcel_1.UseVisualStyleBackColor = False
        '
        '_optExcel_0
        '
        Me._optExcel_0.BackColor = System.Drawing.SystemColors.Control
        Me._optExcel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optExcel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optExcel_0.Location = New System.Drawing.Point(17, 42)
        Me._optExcel_0.Name = "_optExcel_0"
        Me._optExcel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optExcel_0.Size = New System.Drawing.Size(49, 17)
        Me._optExcel_0.TabIndex = 15
        Me._optExcel_0.TabStop = True
        Me._optExcel_0.Text = "Csv"
        Me._optExcel_0.UseVisualStyleBackColor = False
        '
        'frmAlarm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(981, 809)
        Me.Controls.Add(Me.framMeaData)
        Me.Controls.Add(Me.cmdAlarmClr)
        Me.Controls.Add(Me.frmPresentInfo)
        Me.Controls.Add(Me.frmAlarmHistory)
        Me.Controls.Add(Me.frmAlmName)
        Me.Controls.Add(Me.cmdRead)
        Me.Controls.Add(Me.cmdCopyScreen)
        Me.Controls.Add(Me.cmdSave)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlarm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DORRITOR Hybrid-Win[Alarm]"
        Me.frmPresentInfo.ResumeLayout(False)
        CType(Me.flxPresentInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAlarmHistory.ResumeLayout(False)
        CType(Me.flxAlarmInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAlmName.ResumeLayout(False)
        CType(Me.flxAlarmName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.framMeaData.ResumeLayout(False)
        Me.frameFile.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents framMeaData As System.Windows.Forms.GroupBox
    Public WithEvents _optExcel_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optExcel_0 As System.Windows.Forms.RadioButton
    Public WithEvents cmdReadDriveInfo As System.Windows.Forms.Button
    Public WithEvents cmdReadMeaData As System.Windows.Forms.Button
    Public WithEvents dlgOpenFileSave As System.Windows.Forms.OpenFileDialog

    Private Function ReadTroubleDefFile()


        Dim buf As String

        Dim sKind As String
        ' Only the first four characters of the ROM type choose the definition file. A shorter
        ' value is used whole, so "AB" reads key "sTroDefFileAB".
        sKind = Strings.Left(CommonLib.gsCrRomType, 4)

        buf = prof.ReadValue("TroDefFile", "sTroDefFile" & sKind)
        frmTroubleShooting.ReadTroubleDefFile(buf, CommonLib.giSuperUser, sKind)
    End Function

End Class
