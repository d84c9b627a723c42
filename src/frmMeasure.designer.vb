Partial Class frmMeasure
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
        cExl = New clsWriteExcel()
        cMDI = New clsMeaDataInfo()
        prof = New Profile()
        cUnitID = New clsUnitID()
        cCommSut = New clsCommSut()
        frmMeasureStr = New String(100) {}
        hsbScale = New System.Windows.Forms.HScrollBar(1) {}
        hsbTimeData = New System.Windows.Forms.HScrollBar(1) {}
        vsbDataFS = New System.Windows.Forms.VScrollBar(1) {}
        vsbScale = New System.Windows.Forms.VScrollBar(1) {}
        lblParaNo = New System.Windows.Forms.Label(319) {}
        lblParaName = New System.Windows.Forms.Label(319) {}
        lblParaVal = New System.Windows.Forms.Label(319) {}
        lblDVal1 = New System.Windows.Forms.Label(3) {}
        lblDVal2 = New System.Windows.Forms.Label(3) {}
        lblNo = New System.Windows.Forms.Label(15) {}
        Label1 = New System.Windows.Forms.Label(1) {}
        Label2 = New System.Windows.Forms.Label(15) {}
        lblDI = New System.Windows.Forms.Label(7) {}
        lblDO = New System.Windows.Forms.Label(6) {}
        lblHome = New System.Windows.Forms.Label(19) {}
        lblCycleTime = New System.Windows.Forms.Label(9) {}
        lblValue = New System.Windows.Forms.Label(3) {}
        lblTrigName = New System.Windows.Forms.Label(3) {}
        lblTrigUnit = New System.Windows.Forms.Label(3) {}
        lblMeaDataUnit = New System.Windows.Forms.Label(3) {}
        lblTrgDataNum = New System.Windows.Forms.Label(3) {}
        lblDataNum = New System.Windows.Forms.Label(3) {}
        lblScale = New System.Windows.Forms.Label(3) {}
        lblTCycleName = New System.Windows.Forms.Label(1) {}
        lblTimeData = New System.Windows.Forms.Label(1) {}
        udcTrigLebel = New System.Windows.Forms.NumericUpDown(3) {}
        udcSel = New System.Windows.Forms.NumericUpDown(1) {}
        txtAutoVal = New System.Windows.Forms.NumericUpDown(2) {}
        txtTrig = New System.Windows.Forms.NumericUpDown(3) {}
        txtTrigF = New System.Windows.Forms.NumericUpDown(3) {}
        cmbData = New System.Windows.Forms.ComboBox(1) {}
        cmbScale = New System.Windows.Forms.ComboBox(7) {}
        cmbselect = New System.Windows.Forms.ComboBox(7) {}
        cmbTDir = New System.Windows.Forms.ComboBox(3) {}
        cmbMeaData = New System.Windows.Forms.ComboBox(3) {}
        cmbtrigEdgetype = New System.Windows.Forms.ComboBox(3) {}
        chkData = New System.Windows.Forms.CheckBox(3) {}
        chkTrigEnb = New System.Windows.Forms.CheckBox(3) {}
        optY = New System.Windows.Forms.RadioButton(1) {}
        optTrigMode = New System.Windows.Forms.RadioButton(1) {}
        optMeaMode = New System.Windows.Forms.RadioButton(1) {}
        optSaveFileType = New System.Windows.Forms.RadioButton(1) {}
        optTrigType = New System.Windows.Forms.RadioButton(1) {}
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents cmdEnd As System.Windows.Forms.Button
    Public WithEvents cmbContType As System.Windows.Forms.ComboBox
    Public WithEvents cmdMeasureStart As System.Windows.Forms.Button
    Public WithEvents cmdCommStart As System.Windows.Forms.Button
    Public WithEvents cmdCommStop As System.Windows.Forms.Button
    Public WithEvents cmdMeasureStop As System.Windows.Forms.Button
    Public WithEvents lblRcvNum As System.Windows.Forms.Label
    Public WithEvents lblState As System.Windows.Forms.Label
    Public WithEvents lblMeaState As System.Windows.Forms.Label
    Public WithEvents frmMeaOperate As System.Windows.Forms.GroupBox
    Public WithEvents cmdSetFolder As System.Windows.Forms.Button
    Public WithEvents txtSaveFolder As System.Windows.Forms.TextBox
    Public WithEvents txtSaveFileName As System.Windows.Forms.TextBox
    Public WithEvents lblSaveFileName As System.Windows.Forms.Label
    Public WithEvents lblSaveFileFolder As System.Windows.Forms.Label
    Public WithEvents frmSaveFile As System.Windows.Forms.GroupBox
    Public WithEvents _chkTrigEnb_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkTrigEnb_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkTrigEnb_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkTrigEnb_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbTrigEdgeType_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigEdgeType_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigEdgeType_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigEdgeType_3 As System.Windows.Forms.ComboBox
    Public WithEvents _optTrigType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optTrigType_0 As System.Windows.Forms.RadioButton
    Public WithEvents frmTrigAndOr As System.Windows.Forms.GroupBox
    Public WithEvents lblTrigEnb As System.Windows.Forms.Label
    Public WithEvents lblTrigData As System.Windows.Forms.Label
    Public WithEvents _lblTrigName_3 As System.Windows.Forms.Label
    Public WithEvents _lblTrigName_2 As System.Windows.Forms.Label
    Public WithEvents _lblTrigName_1 As System.Windows.Forms.Label
    Public WithEvents _lblTrigName_0 As System.Windows.Forms.Label
    Public WithEvents lblTrig As System.Windows.Forms.Label
    Public WithEvents lblEdge As System.Windows.Forms.Label
    Public WithEvents _lblTrgDataNum_0 As System.Windows.Forms.Label
    Public WithEvents _lblTrgDataNum_1 As System.Windows.Forms.Label
    Public WithEvents _lblTrgDataNum_2 As System.Windows.Forms.Label
    Public WithEvents _lblTrgDataNum_3 As System.Windows.Forms.Label
    Public WithEvents _lblTrigUnit_1 As System.Windows.Forms.Label
    Public WithEvents _lblTrigUnit_0 As System.Windows.Forms.Label
    Public WithEvents _lblTrigUnit_2 As System.Windows.Forms.Label
    Public WithEvents _lblTrigUnit_3 As System.Windows.Forms.Label
    Public WithEvents lblPretrig As System.Windows.Forms.Label
    Public WithEvents _lblTrigUnit_4 As System.Windows.Forms.Label
    Public WithEvents frmTrig As System.Windows.Forms.GroupBox
    Public WithEvents _optSaveFileType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optSaveFileType_0 As System.Windows.Forms.RadioButton
    Public WithEvents frmSaveFileType As System.Windows.Forms.GroupBox
    Public WithEvents tmrMoniData As System.Windows.Forms.Timer
    Public WithEvents _optMeaMode_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optMeaMode_0 As System.Windows.Forms.RadioButton
    Public WithEvents frmMeaType As System.Windows.Forms.GroupBox
    Public WithEvents cmdSelTrigDout As System.Windows.Forms.Button
    Public WithEvents cmdSelFlow As System.Windows.Forms.Button
    Public WithEvents _cmbMeaData_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbMeaData_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbMeaData_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbMeaData_0 As System.Windows.Forms.ComboBox
    Public WithEvents _linSelTrigDout_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _linSelTrigDout_2 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
