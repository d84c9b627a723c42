Partial Class frmStrage
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        WM_SIZING = 532
        WMSZ_LEFT = 1
        WMSZ_RIGHT = 2
        WMSZ_TOP = 3
        WMSZ_TOPLEFT = 4
        WMSZ_TOPRIGHT = 5
        WMSZ_BOTTOM = 6
        WMSZ_BOTTOMLEFT = 7
        WMSZ_BOTTOMRIGHT = 8
        WM_DISPLAYCHANGE = 126
        cVlc = New clsCommVlc()
        cFg = New clsFlexGrid()
        cMDI = New clsMeaDataInfo()
        cAlarmDef = New clsAlarmDef()
        sDriveModeAkz = New String(109) {}
        sDriveModeAkzJ = New String(109) {}
        tDriveInfo = New typDriveInfo(9) {}
        giMoni = New Short(MONI_E_MAX_NUM) {}
        KillProcessingFlag = False
        cCmd = New Sampling2Cmd()
        COLORScale = System.Drawing.Color.Cyan
        COLORGraphBack = System.Drawing.Color.White
        CURSOR_ColorOff = System.Drawing.Color.Black
        prof = New Profile()
        profData = New Profile()
        Bit_picGraph = New System.Drawing.Bitmap(PICGRAPH_WIDTH_TOTAL, PICGRAPH_HEIGHT_TOTAL)
        picGraph = System.Drawing.Graphics.FromImage(Bit_picGraph)
        Bit_picTemp = New System.Drawing.Bitmap(PICGRAPH_WIDTH, PICGRAPH_HEIGHT)
        picTemp = System.Drawing.Graphics.FromImage(Bit_picTemp)
        Bit_picInfo = New System.Drawing.Bitmap(PICINFO_WIDTH, PICINFO_HEIGHT)
        picInfo = System.Drawing.Graphics.FromImage(Bit_picInfo)
        Bit_picInfoY = New System.Drawing.Bitmap(PICINFO_Y_WIDTH, PICINFO_Y_HEIGHT)
        picInfoY = System.Drawing.Graphics.FromImage(Bit_picInfoY)
        Bit_picScaleX = New System.Drawing.Bitmap(PICSCALE_X_WIDTH, PICSCALE_X_HEIGHT)
        picScaleX = System.Drawing.Graphics.FromImage(Bit_picScaleX)
        Bit_picScaleY = New System.Drawing.Bitmap(PICSCALE_Y_WIDTH, PICSCALE_Y_HEIGHT)
        picScaleY = System.Drawing.Graphics.FromImage(Bit_picScaleY)
        fnt = New System.Drawing.Font("MS UI Gothic", 9.0F)
        lLineColor = New typLineColor(19) {}
        sSampleMode = New String(4) {}
        tCursor = New typCursor(1) {}
        tMeaData = New typMeaData(19) {}
        frmStrageStr = New String(50) {}
        slblSamplingStat = New String(5) {}
        sDataOption = New String(2) {}
        lMaskTbl = New Integer(15) {}
        txtMeasureSpan = New String(20) {}
        txtMeasureOffset = New String(20) {}
        txtDioSpan = New String(9) {}
        txtDioOffset = New String(9) {}
        chkDioVisible = New Short(9) {}
        lblCH = New String(5) {}
        lblDio = New String(9) {}
        shpColor = New Microsoft.VisualBasic.PowerPacks.Shape(5) {}
        shpDioColor = New Microsoft.VisualBasic.PowerPacks.Shape(9) {}
        cmbOptionData = New System.Windows.Forms.ComboBox(1) {}
        mbSizeChangeEventEnb = True
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents cmbScaleAxsisY As System.Windows.Forms.ComboBox
    Public WithEvents tmrGraphDraw As System.Windows.Forms.Timer
    Public WithEvents txtValue As System.Windows.Forms.TextBox
    Public WithEvents btnSetDrive As System.Windows.Forms.Button
    Public WithEvents cmbDrive As System.Windows.Forms.ComboBox
    Public WithEvents lblDriveSetRange As System.Windows.Forms.Label
    Public WithEvents lblTargetTemp As System.Windows.Forms.Label
    Public WithEvents lblSetDrive As System.Windows.Forms.Label
    Public WithEvents framDriveSetting As System.Windows.Forms.GroupBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lblTargetAbs2 As System.Windows.Forms.Label
    Public WithEvents lblTargetAbsValue As System.Windows.Forms.Label
    Public WithEvents lblTargetAbsUnit As System.Windows.Forms.Label
    Public WithEvents lblTargetAbs As System.Windows.Forms.Label
    Public WithEvents lblDriveUnitNow As System.Windows.Forms.Label
    Public WithEvents lblTargetTempNow As System.Windows.Forms.Label
    Public WithEvents lblAlarmName As System.Windows.Forms.Label
    Public WithEvents lblDriveName As System.Windows.Forms.Label
    Public WithEvents framDrive As System.Windows.Forms.GroupBox
    Public WithEvents framSpe As System.Windows.Forms.GroupBox
    Public WithEvents framMoni As System.Windows.Forms.GroupBox
    Public WithEvents txtSaveFileName As System.Windows.Forms.TextBox
    Public WithEvents txtSaveFolder As System.Windows.Forms.TextBox
    Public WithEvents btnSetFolder As System.Windows.Forms.Button
    Public WithEvents lblSaveFileFolder As System.Windows.Forms.Label
    Public WithEvents lblSaveFileName As System.Windows.Forms.Label
    Public WithEvents frmSaveFile As System.Windows.Forms.GroupBox
    Public WithEvents txtSampleInterval As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents framSampleInterval As System.Windows.Forms.GroupBox
    Public WithEvents cmbSampleMode As System.Windows.Forms.ComboBox
    Public WithEvents cmbContType As System.Windows.Forms.ComboBox
    Public WithEvents tmrMoniData As System.Windows.Forms.Timer
    Public WithEvents sldAxisY As System.Windows.Forms.VScrollBar
    Public WithEvents btnCopy As System.Windows.Forms.Button
    Public WithEvents btnRedraw As System.Windows.Forms.Button
    Public WithEvents btnGraphClr As System.Windows.Forms.Button
    Public WithEvents btnResetZoom As System.Windows.Forms.Button
    Public WithEvents framGraph As System.Windows.Forms.GroupBox
    Public WithEvents PicInfo_ctrl As System.Windows.Forms.PictureBox
    Public WithEvents Picture4 As System.Windows.Forms.Panel
    Public WithEvents btnReduceY As System.Windows.Forms.Button
    Public WithEvents btnReduceX As System.Windows.Forms.Button
    Public WithEvents btnZoomY As System.Windows.Forms.Button
    Public WithEvents btnZoomX As System.Windows.Forms.Button
    Public WithEvents lblZoomX As System.Windows.Forms.Label
    Public WithEvents lblZoomY As System.Windows.Forms.Label
    Public WithEvents FramZoom As System.Windows.Forms.GroupBox
    Public WithEvents _optCursorKind_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optCursorKind_0 As System.Windows.Forms.RadioButton
    Public WithEvents btnCursorVisible As System.Windows.Forms.Button
    Public WithEvents btnCursorInvisible As System.Windows.Forms.Button
    Public WithEvents _lblCursorUnit_2 As System.Windows.Forms.Label
End Class
