' Holds the state of a measurement form: limits and codes for trigger and continuous measurement,
' flags for communication setup and channel selection, handles for Excel and CSV output, and
' arrays that group on-screen controls. Block sizes, per-file and total data limits, mode,
' trigger, file-type and state codes are fixed constants. Measurement settings and info sit in
' Shared fields, so every instance of the form reads and writes one copy. Option Strict Off allows
' late binding and implicit narrowing conversions throughout the class.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMeasure
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgSaveFileOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSaveFileSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Declared WithEvents, so Handles clauses follow whichever control is assigned to each field.
    ''' The indices 0 to 3 span the same count as MEA_DATA_NUM.
    ''' </summary>
    Friend WithEvents _udcTrigLebel_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents _udcTrigLebel_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents _udcTrigLebel_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents _udcTrigLebel_0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSamplingTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPreTrigPer As System.Windows.Forms.NumericUpDown

    Private _form_resize As clsResize

    Private formWidth As Double
    Private formHeight As Double
    ''' <summary>
    ''' These are Integer fields, not constants, so each is 0 until code assigns it.
    ''' </summary>
    Private WM_SIZING, WMSZ_LEFT, WMSZ_RIGHT, WMSZ_TOP, WMSZ_TOPLEFT, WMSZ_TOPRIGHT, WMSZ_BOTTOM, WMSZ_BOTTOMLEFT, WMSZ_BOTTOMRIGHT As Integer
    Private WM_DISPLAYCHANGE As Integer

    Private load_end As Short

    Private cExl As clsWriteExcel
    Private cMDI As clsMeaDataInfo

    Private prof As Profile
    Private cUnitID As clsUnitID

    'comm function
    Private cCommSut As clsCommSut


    Private Const MEA_DATA_NUM As Short = 4
    ''' <summary>
    ''' The leading ".\" makes the path relative to the process's current directory, not to the
    ''' executable's folder.
    ''' </summary>
    Private Const INI_FILE_NAME As String = ".\HybridWin.ini"
    Private Const EXCEL_SHEET_GRAPH As String = "Graph"
    Private Const SHIFT_DATA2COL As Short = 14
    Private Const BLOCK_DATA_NUM As Short = 64
    ''' <summary>
    ''' One file holds 100 blocks of BLOCK_DATA_NUM entries.
    ''' </summary>
    Private Const CONTINUE_FILE_DATA_MAX As Short = 6400     '64 * 100
    ''' <summary>
    ''' This is 500 blocks of 64. The Short type caps it at 32767, so 512 blocks (64 * 512 = 32768)
    ''' would not compile as a Short constant.
    ''' </summary>
    Private Const CONTINUE_DATA_MAX As Short = 32000         '64 * 500
    Private Const SAMPLING_TIME_LIMIT_CONTINUE As Short = 10 '10msec
    Private Const FILE_CSV_MAX As Short = 1000
    Private Const MEA_MODE_TRIG As Short = 0
    Private Const MEA_MODE_CONTINUE As Short = 1
    Private Const TRIG_OR As Short = 0
    Private Const TRIG_AND As Short = 1
    Private Const FILE_EXCEL As Short = 0
    Private Const FILE_CSV As Short = 1

    Private Const CMB_FLOW_CH As Short = 1
    Private Const CMB_FLOW_CH_SUB As Short = 2
    Private Const CMB_TRIG_DOUT_CH As Short = 3


    ''' <summary>
    ''' RUN is the only positive state and FIN is zero. Receiving, file output and stop are
    ''' negative, so a sign test separates a running measurement from the others.
    ''' </summary>
    Private Const MEA_STATE_RCV_DATA As Short = -3
    Private Const MEA_STATE_FILE_OUTPUT As Short = -2
    Private Const MEA_STATE_STOP As Short = -1
    Private Const MEA_STATE_FIN As Short = 0
    Private Const MEA_STATE_RUN As Short = 1

    Private Const SPE_CURRENT As Short = 1
    Private Const SPE_RPM2LminDPump As Short = 2
    Private Const SPE_TRIG_DOUT As Short = 3
    Private Const SPE_VDC_digit As Short = 4
    Private Const SPE_RPM2LminSPump As Short = 5
    Private Const SPE_RPM2LminEco As Short = 6
    Private Const SPE_CURRENT_ALARM As Short = 7
    Private Const SPE_TRIG_ALM_BIT As Short = 8


    Private Const ForAppending As Integer = 8
    Private Const ForWriting As Integer = 2
    Private Const ForReading As Integer = 1
    Private Const TristateFalse As Integer = 0


    ''' <summary>
    ''' Holds the command used when a measurement starts.
    ''' </summary>
    Private gtCmd As TYPE_COMMAND 'for start measure

    Private gbCommSetUp As Boolean
    Private gbSelFlowCansel As Boolean
    Private gbSelDoutCansel As Boolean

    'MeaRun 変数
    ' Shared with frmMeaContinuous (only one of the two is open): the settings of the running
    ' measurement and the items of the definition file, which the conversions and saves read.
    Friend Shared tMeaSet As MEA_SET

    ''' <summary>
    ''' At class level, Dim declares Private fields, one set per form instance.
    ''' </summary>
    Dim glDataCol As Integer
    Dim glBlockNum As Integer
    Dim glFileNum As Integer
    Dim glFileCsvMax As Integer

    'Moni
    Private Ctrl As TYPE_CTRL_ENB

    'Excel and CSV output of continuous measurement
    Private mwExcelBook As Microsoft.Office.Interop.Excel.Workbook
    Private mwExcelSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private mlXlBlock As Integer
    Private miCsvBlock As Integer
    Private msCsvFilePath As String

    ''' <summary>
    ''' This code set is separate from MEA_STATE_*. STAT_COMM_RUN and MEA_STATE_RUN both equal 1, so
    ''' the two must not be compared across sets.
    ''' </summary>
    Private Const STAT_COMM_STOP As Short = 0
    Private Const STAT_COMM_RUN As Short = 1
    Private Const STAT_MEASURE_RUN As Short = 2

    ''' <summary>
    ''' Shared, so all frmMeasure instances see a single value. Friend lets any class in the
    ''' assembly reach it.
    ''' </summary>
    Friend Shared mi As TYPE_MeaInfo

    ''' <summary>
    ''' Also Shared, so a selection list filled by one instance is the one every instance reads.
    ''' </summary>
    Private Shared msSelTypeArrey() As String

    Dim msSelType As String

    Dim frmMeasureStr() As String

    Dim gbExistDataFlow As Boolean
    Dim gbExistDataTrigDout As Boolean
    Dim gbSelCmbFlowEnb As Boolean
    Dim gbSelCmbTrigDoutEnb As Boolean

    Dim msDelimiter As String
    Dim iEncode As Integer

    ''' <summary>
    ''' Declared without bounds, these arrays stay Nothing until assigned. Indexing one before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim hsbScale() As System.Windows.Forms.HScrollBar
    Dim hsbTimeData() As System.Windows.Forms.HScrollBar
    Dim vsbDataFS() As System.Windows.Forms.VScrollBar
    Dim vsbScale() As System.Windows.Forms.VScrollBar
    Dim lblParaNo() As System.Windows.Forms.Label
    Public lblParaName() As System.Windows.Forms.Label
    Public lblParaVal() As System.Windows.Forms.Label
    Private lblDVal1() As System.Windows.Forms.Label
    Private lblDVal2() As System.Windows.Forms.Label
    Private lblNo() As System.Windows.Forms.Label
    Private Label1() As System.Windows.Forms.Label
    Private Label2() As System.Windows.Forms.Label
    Private lblDI() As System.Windows.Forms.Label
    Private lblDO() As System.Windows.Forms.Label
    Private lblHome() As System.Windows.Forms.Label
    Private lblCycleTime() As System.Windows.Forms.Label
    Private lblValue() As System.Windows.Forms.Label
    Private lblTrigName() As System.Windows.Forms.Label
    Private lblTrigUnit() As System.Windows.Forms.Label
    Private lblMeaDataUnit() As System.Windows.Forms.Label
    Private lblTrgDataNum() As System.Windows.Forms.Label

    Private lblDataNum() As System.Windows.Forms.Label

    Private lblScale() As System.Windows.Forms.Label

    Private lblTCycleName() As System.Windows.Forms.Label
    Private lblTimeData() As System.Windows.Forms.Label

    Private udcTrigLebel() As System.Windows.Forms.NumericUpDown
    Private udcSel() As System.Windows.Forms.NumericUpDown
    Private txtAutoVal() As System.Windows.Forms.NumericUpDown
    Public txtTrig() As System.Windows.Forms.NumericUpDown
    Public txtTrigF() As System.Windows.Forms.NumericUpDown
    Public cmbData() As System.Windows.Forms.ComboBox
    Public cmbScale() As System.Windows.Forms.ComboBox
    Public cmbselect() As System.Windows.Forms.ComboBox
    Public cmbTDir() As System.Windows.Forms.ComboBox
    Public cmbMeaData() As System.Windows.Forms.ComboBox
    Public cmbtrigEdgetype() As System.Windows.Forms.ComboBox

    Public chkData() As System.Windows.Forms.CheckBox
    Public chkTrigEnb() As System.Windows.Forms.CheckBox
    Public optY() As System.Windows.Forms.RadioButton
    Public optTrigMode() As System.Windows.Forms.RadioButton
    Public optMeaMode() As System.Windows.Forms.RadioButton
    Public optSaveFileType() As System.Windows.Forms.RadioButton
    Public optTrigType() As System.Windows.Forms.RadioButton

End Class
