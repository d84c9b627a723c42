' Declares the state of a Windows Forms window that combines two DataGridView monitor grids, a
' status lamp and picture boxes with an off-screen bitmap graph of sampled measurement data. The
' numeric constants set the graph's point grid, zoom limits, cursor indexes, sampling modes and
' states, and the names and value ranges used when settings are written to or read from files.
' Each drawing surface is declared as a Bitmap with a Graphics, a size and two corner coordinates,
' and BitBlt is declared for copying pixel blocks between device contexts. Every dynamic array and
' object field starts as Nothing, so it must be created before first use.
Option Explicit On

Imports HybridWin.modComm
Imports HybridWin.modWinAPI
Imports HybridWin.modVlc_code

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmStrage
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The dialog fields are public, so any code holding the form can show or configure them
    ''' directly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgSaveFileOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSaveFileSave As System.Windows.Forms.SaveFileDialog
    Public dlgSaveFileFont As System.Windows.Forms.FontDialog
    Public dlgSaveFileColor As System.Windows.Forms.ColorDialog
    Public dlgSaveFilePrint As System.Windows.Forms.PrintDialog
    Public dlgOpenFileOpen As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' WithEvents lets methods attach to these grids and controls with Handles clauses; assigning a
    ''' new control to one of these fields moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents flxSpe As System.Windows.Forms.DataGridView
    Friend WithEvents flxMoni As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblVlcState As System.Windows.Forms.Label
    Friend WithEvents lblVlcStateLamp As System.Windows.Forms.Label
    Friend WithEvents picGraph_ctrl As System.Windows.Forms.PictureBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
#End Region

#Region "リサイズ"
    ''' <summary>
    ''' formWidth and formHeight are Double, so size ratios taken from them are not rounded to whole
    ''' pixels.
    ''' </summary>
    Private _form_resize As clsResize
    Dim formWidth As Double
    Dim formHeight As Double
#Region "ウィンドウメッセージ定数"
    ''' <summary>
    ''' WM_SIZING and the WMSZ edge values are instance fields, not constants, so each holds 0 until
    ''' it is assigned; comparing a window message against one before then matches only a message or
    ''' edge code of 0.
    ''' </summary>
    Dim WM_SIZING As Integer

    Dim WMSZ_LEFT As Integer
    Dim WMSZ_RIGHT As Integer
    Dim WMSZ_TOP As Integer
    Dim WMSZ_TOPLEFT As Integer
    Dim WMSZ_TOPRIGHT As Integer
    Dim WMSZ_BOTTOM As Integer
    Dim WMSZ_BOTTOMLEFT As Integer
    Dim WMSZ_BOTTOMRIGHT As Integer
#End Region
#End Region

    ''' <summary>
    ''' Same as the sizing values: 0 until assigned.
    ''' </summary>
    Dim WM_DISPLAYCHANGE As Integer

    Private cVlc As clsCommVlc
    Private miFtype As Integer
    ''' <summary>
    ''' VLC_MON_TOTAL and MONI_NUM are both 9 but are separate constants, so changing one does not
    ''' change the other.
    ''' </summary>
    Private Const VLC_MON_TOTAL As Integer = 9
    ''' <summary>
    ''' The three VLC states are 0, 1 and 2; a new Integer field defaults to 0, which is
    ''' VLC_STATE_INVALID.
    ''' </summary>
    Private Const VLC_STATE_INVALID As Integer = 0
    Private Const VLC_STATE_RECEIVE As Integer = 1
    Private Const VLC_STATE_STOP As Integer = 2

#Region "定数"
    ''' <summary>
    ''' A path beginning with ".\" resolves against the process's current directory, which is not
    ''' always the folder holding the executable; FILE_Dummy and FILE_NAME_INIT behave the same way.
    ''' </summary>
    Private Const INI_FILE_NAME As String = ".\HybridWin.ini"
#End Region

#Region "クラス定義"
    ''' <summary>
    ''' These object references start as Nothing and must be created before any member is called on
    ''' them.
    ''' </summary>
    Private cFg As clsFlexGrid
    Private cMDI As clsMeaDataInfo
    Private cAlarmDef As clsAlarmDef
#End Region

#Region "定数定義"
    Const MONI_TYPE_FIG As Short = 10000                                        ' モニタタイプ小数点位置図定数
    Const FILE_CSV_MAX As Short = 1000                                          ' CSV用タイプ小数点位置図定数
    Const FLEX_MONI As Short = 0                                                ' フレックスモニタRow
    Const FLEX_SPE As Short = 1                                                 ' フレックス入出力設定Row
    Const CSV_FILE_DATA_MAX As Short = 6400
#End Region

    ''' <summary>
    ''' The array fields below are declared without bounds, so each is Nothing until ReDim gives it
    ''' a size.
    ''' </summary>
    Private tCsv As typCsv
    Private tCsvUser As typCsv
    Private sDriveModeAkz() As String
    Private sDriveModeAkzJ() As String
    Private sDriveMode() As String
    Private tDriveInfo() As typDriveInfo

    ' Type defines DriveMode(Only type "," is available)   
    Private msDelimiter As String
    Private giAkzType As Short                                                  ' Akz TypeValue
    Private giDriveModeMask As Short
    Private Const TYPE_AKZ As Short = 0
    Private Const TYPE_AKZJ As Short = 1
    Private Const ADR_TYPE_ZJ As Short = 343 ' 2005.02.24 Akz/Drive Type　はD-5343 (2進法で指定)
    ' Commoner
    ' File Extended
    Private Const FILE_EXTENDED As String = ".bin"
    Private Const FILE_EXTENDED_USER As String = ".csv"

    '---------------------------------------------------------------------------------------------
    ' Monitor
    ' Enum definition (Main Monitor)
    Private Const MONI_E_ALM1 As Short = 0
    Private Const MONI_E_ALM2 As Short = 1
    Private Const MONI_E_DRIVE_MODE As Short = 2
    Private Const MONI_E_DRIVE_VALUE_FIX As Short = 3
    Private Const MONI_E_DRIVE_VALUE_OFFSET As Short = 4
    Private Const MONI_E_DRIVE_VALUE_PER As Short = 5
    Private Const MONI_E_DRIVE_MODE_MASK As Short = 6                           ' Value to be managed driving
    Private Const MONI_E_DRIVE_VALUE_WAIT As Short = 7
    ''' <summary>
    ''' MONI_E_MAX_NUM is the last index, not a count: indexes 0 to 7 give 8 entries, so an array
    ''' sized for the monitor values needs an upper bound of MONI_E_MAX_NUM.
    ''' </summary>
    Private Const MONI_E_MAX_NUM As Short = 7
    ''' <summary>
    ''' Nothing until ReDim; indexing it before that raises a NullReferenceException.
    ''' </summary>
    Private giMoni() As Short

    '   Value
    Private Const COL_NAME As Short = 1
    ''' <summary>
    ''' The COL column numbers start at 1, not 0, for columns 1 to 5.
    ''' </summary>
    Private Const COL_VALUE As Short = 2
    Private Const COL_UNIT As Short = 3
    Private Const COL_COLOR As Short = 4
    Private Const COL_DISP As Short = 5
    ' Value
    Private Const SPE_Revision As Short = 1     ' Revision
    ''' <summary>
    ''' The SPE values 1 to 5 share the numbers of the COL constants, so a value must be read in the
    ''' context it belongs to.
    ''' </summary>
    Private Const SPE_HEX As Short = 2            ' HEX
    Private Const SPE_ALARM As Short = 3        ' Alarm
    Private Const SPE_Time_hm As Short = 4        ' Time(h:m)
    Private Const SPE_Time_ms As Short = 5        ' Time(m:s)

    '------------------------------------------------------------------
    ' Used flag
    '-----------------------------------------------------------
    Private KillProcessingFlag As Boolean

    Private mi As TYPE_MeaInfo                                                  ' TYPE of MarkInfo
    Private miMoni As TYPE_MeaInfo
    Private miSpe As TYPE_MeaInfo
    ''' <summary>
    ''' MI_SAVE and MI_GRAPH are 1 and 2 while MONI_NORMAL and MONI_SPE are 0 and 1, so the two sets
    ''' use different base values.
    ''' </summary>
    Private Const MI_SAVE As Short = 1                                          ' SaveInfo Type Const "MI_SAVE"
    Private Const MI_GRAPH As Short = 2                                             ' Graph Draw Const : "MI_GRAPH"
    Private Const MONI_NORMAL As Short = 0
    Private Const MONI_SPE As Short = 1
    Private msSelTypeArrey() As String                                              ' Select Type Array.
    Private msSelType As String                                                     ' "Monitor" Or "SpecialMode"
    '---------------------------------------------------------------------------------------------
    Dim cCmd As Sampling2Cmd
    '=============================================================================================
    '   Sampling Data
    '=============================================================================================
    '   Point
    Private Const TOTALDataContinue As Short = 10001                              ' Sampling Data NUM
    ''' <summary>
    ''' TOTALDataContinue equals XPOINTVisible times XScrNum plus one: 1000 × 10 + 1 = 10001, enough
    ''' slots for indexes 0 through 10000.
    ''' </summary>
    Private Const TOTALDataOverlap As Short = 6000
    Private Const MEMORYFieldAdd As Short = 10001
    Private Const XPOINTVisible As Short = 1000                             ' 可視ポイント数
    Private Const YPOINTVisible As Short = 1000                             ' 可視ポイント数
    Private Const XScrNum As Short = 10                                         ' 縦スクロール座標ポイント
    ''' <summary>
    ''' YPOINTtotal is the span between the limits: 6000 − (−1000) = 7000.
    ''' </summary>
    Private Const YPOINTtotalH As Short = 6000
    Private Const YPOINTtotalL As Short = -1000                                 ' Y Min Total
    Private Const YPOINTtotal As Short = 7000
    Private Const YScrNum As Double = 7                                         ' 横スクロール座標ポイント
    Private Const XDIVTotal As Short = 10                                       ' デバイスタテ点数
    Private Const YDIVTotal As Short = 10                                       ' デバイスタテ点数
    Private Const XSCALEDiv As Short = 5                                        ' スケール等分数
    Private Const YSCALEDiv As Short = 2                                        ' スケール等分数
    Private Const YSLDRInitPoint As Integer = 5000
    ' Color
    Private COLORScale As System.Drawing.Color
    Private COLORGraphBack As System.Drawing.Color
    Private CURSOR_ColorOff As System.Drawing.Color
    ''' <summary>
    ''' These two colours are Integers in the 0x00BBGGRR layout, not System.Drawing.Color, so they
    ''' must be converted, for example with ColorTranslator.FromOle, before being compared or drawn
    ''' with the Color fields.
    ''' </summary>
    Private Const CURSOR_ColorMouseOn As Integer = 65280 'vbGreen
    Private Const CURSOR_ColorMove As Integer = 255 'vbRed
    ' Unit
    Private Const SPANUnit As Short = 1
    ''' <summary>
    ''' YSPANUnit, YCnvPer2Point and Per2Point are all 10 but independent, so they change
    ''' separately.
    ''' </summary>
    Private Const YSPANUnit As Short = 10   ' 2005.02.04 
    Private Const YCnvPer2Point As Short = 10    ' 2005.02.04
    ' Data
    Private Const XPOINTContinueGap As Short = 100                              ' 連続データ表示
    ' Grid
    Private Const AXISXUnit As Double = 0.1
    Private Const Per2Point As Short = 10
    ' Cursor
    Private Const CURSORStrGapU As Short = -4                                                 ' Cursor表示ﾃｷｽﾄY軸
    ''' <summary>
    ''' Defined from TOTALDataContinue, so it follows any change to that constant.
    ''' </summary>
    Private Const CURSORStrGapD As Short = TOTALDataContinue

    '   設定サンプリング用
    ' Lang
    Private Const OPTIONDataNum As Short = 2
    Private Const FILE_Dummy As String = ".\temp05783371.txt"
    '-----------------------------------------------------------------------
    '   ファイルに纏わる設定
    '-----------------------------------------------------------------------
    Private Const FILESettingColNum As Short = 50                               ' ファイルの設定値の数

    Private prof As Profile
    Private profData As Profile
    ''' <summary>
    ''' CHANNEL_NUM and VARIABLE_NUM are both 20; CAHNNEL_DIO is 7.
    ''' </summary>
    Private Const CHANNEL_NUM As Short = 20
    Private Const VARIABLE_NUM As Short = 20
    Private Const CAHNNEL_DIO As Short = 7 ' CN1-Cn7

    Private Const FILE_NAME_INIT As String = ".\Strage.ini"

    Private Const TRIG_CH_NUM As Short = 2

    Private Const NUM_DIO As Short = 9

    Private Const NUM_GAIN As Short = 3

    Private Const NUM_SaveData As Integer = 29

    Private Const STREnd As String = ","                                 ' End of String
    Private Const SIGNDataNum As String = "#"                                   ' # Data Num is after
    ''' <summary>
    ''' The spacer is five spaces, matching SAVE_DataLength of 5; changing one without the other
    ''' changes the width of saved fields.
    ''' </summary>
    Private Const SAVE_DataSpace As String = _
                "     "
    Private Const SAVE_DataLength As Short = 5                                  ' Length ot Save Data
    Private Const FILEData_Data As String = "Data"
    Private Const FILEData_Trigger As String = "Trigger"
    Private Const FILEData_Sampling As String = "Sampling"
    Private Const FILEData_DataSave As String = "DataSave"
    Private Const FILEData_GraphRange As String = "GraphRange"
    Private Const FILEData_Gain As String = "Gain"
    ''' <summary>
    ''' Only this FILEData name includes the surrounding square brackets; the others are bare words.
    ''' </summary>
    Private Const FILEData_MeaData As String = "[MeaData]"
    Private Const SAVEDataUnit As Short = 10                                    ' Save Unit

    ' Range
    Private Const SPAN_Max As Short = 300 ' 2005.02.04 Original Value is 200
    Private Const SPAN_Min As Short = 1

    Private Const OFFSET_Max As Short = 100
    Private Const OFFSET_Min As Short = -100
    Private Const PRETRIG_Max As Short = 10000
    Private Const PRETRIG_Min As Short = 0
    Private Const TRIGValue_Max As Short = 200
    Private Const TRIGValue_Min As Short = -100
    ' Mode 
    Private Const MODE_Single As Short = 0                                      ' Once Stock
    Private Const MODE_OverWrite As Short = 1                               ' Once Run and Stock OverWrite
    Private Const MODE_Refresh As Short = 2                              ' Repeat Stock Run
    Private Const MODE_Continue As Short = 3                                ' Continue [SampleInterval]Run
    Private Const MDOE_SingleInterval As Short = 4                              ' Repeat Once[SampleInterval] and Stock 
    ''' <summary>
    ''' MODE_Max is the number of modes, 0 through 4, so a valid mode is any value below it.
    ''' </summary>
    Private Const MODE_Max As Short = 5                                         ' Value Max



    ' tempreture
    Private Const TEMP_SYNC As Short = 1                                        ' Sync Tempreture
    Private Const TEMP_ROOM As Short = 3
    Private Const TEMP_IN As Short = 4
    ' Setting Tempreture
    Private Const TEMP_ABS_MIN As Short = 5
    ''' <summary>
    ''' Temperature setting bounds are 5 to 50 inclusive.
    ''' </summary>
    Private Const TEMP_ABS_MAX As Short = 50

    ' Min and Max of Text Box for Sampling-Range
    '-----------------------------------------------------------------------
    ' Sampling Interval Time Range
    '-----------------------------------------------------------------------
    ' Second
    Private Const TXT_SAMPLING_MIN As Short = 1
    Private Const TXT_SAMPLING_MAX As Short = 60
    ' Sec to MS
    Private Const UNIT_MS2SEC As Short = 1000                                   ' Sec To Msec
    '-----------------------------------------------------------------------
    ' Data
    '-----------------------------------------------------------------------

    '---------------------------------------------------------------------------------------------------------------------
    ' PicGraph
    Private Const PICGRAPH_WIDTH As Integer = 525                                  ' PicGraph Width
    Private Const PICGRAPH_HEIGHT As Integer = 270                         ' PicGraph Height
    ''' <summary>
    ''' The totals are multiples of the visible size: 525 × 10 = 5250 wide and 270 × 7 = 1890 high;
    ''' PICINFO_WIDTH and PICSCALE_X_WIDTH share the 5250 width and PICSCALE_Y_HEIGHT the 1890
    ''' height, so the info and scale strips line up with the full graph.
    ''' </summary>
    Private Const PICGRAPH_WIDTH_TOTAL As Integer = 5250
    Private Const PICGRAPH_HEIGHT_TOTAL As Integer = 1890
    ''' <summary>
    ''' Each drawing surface keeps its width, height and two corner points; these fields are Long
    ''' (64-bit) while the BitBlt coordinates are Integer, so values passed to it need narrowing.
    ''' </summary>
    Private lpicGraph_Width As Long
    Private lpicGraph_Height As Long
    Private lpicGraph_lX1 As Long
    Private lpicGraph_lX2 As Long
    Private lpicGraph_lY1 As Long
    Private lpicGraph_lY2 As Long
    ''' <summary>
    ''' The graph keeps two bitmap and Graphics pairs, one for the graph and one temporary, so one
    ''' image can be built while the other is shown or copied.
    ''' </summary>
    Private Bit_picGraph As Bitmap
    Private picGraph As Graphics
    Private Bit_picTemp As Bitmap
    Private picTemp As Graphics
    ' PicInfo
    Private Const PICINFO_WIDTH As Integer = 5250
    Private Const PICINFO_HEIGHT As Integer = 16
    Private lpicInfo_Width As Long
    Private lpicInfo_Height As Long
    Private lpicInfo_lX1 As Long
    Private lpicInfo_lX2 As Long
    Private lpicInfo_lY1 As Long
    Private lpicInfo_lY2 As Long
    Private Bit_picInfo As Bitmap
    Private picInfo As Graphics


    ' PicInfoY
    Private Const PICINFO_Y_WIDTH As Integer = 33
    ''' <summary>
    ''' 2700 is ten times PICGRAPH_HEIGHT of 270.
    ''' </summary>
    Private Const PICINFO_Y_HEIGHT As Integer = 2700
    Private lpicInfoY_Width As Long
    Private lpicInfoY_Height As Long
    Private lpicInfoY_lX1 As Long
    Private lpicInfoY_lX2 As Long
    Private lpicInfoY_lY1 As Long
    Private lpicInfoY_lY2 As Long
    Private Bit_picInfoY As Bitmap
    Private picInfoY As Graphics
    ' PicScale
    Private Const PICSCALE_X_WIDTH As Integer = 5250
    Private Const PICSCALE_X_HEIGHT As Integer = 17
    Private lpicScaleX_Width As Long
    Private lpicScaleX_Height As Long
    Private lpicScaleX_lX1 As Long
    Private lpicScaleX_lX2 As Long
    Private lpicScaleX_lY1 As Long
    Private lpicScaleX_lY2 As Long
    Private Bit_picScaleX As Bitmap
    Private picScaleX As Graphics
    ' PicScaleY
    Private Const PICSCALE_Y_WIDTH As Integer = 37

    Private Const PICSCALE_Y_HEIGHT As Integer = 1890
    Private lpicScaleY_Width As Long
    Private lpicScaleY_Height As Long
    Private lpicScaleY_lX1 As Long
    Private lpicScaleY_lX2 As Long
    Private lpicScaleY_lY1 As Long
    Private lpicScaleY_lY2 As Long
    Private Bit_picScaleY As Bitmap
    Private picScaleY As Graphics

    Private fnt As System.Drawing.Font
    ''' <summary>
    ''' SRCCOPY is the standard GDI raster operation that copies source pixels to the destination
    ''' unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' Copies an nWidth by nHeight block from the source device context at xSrc, ySrc to the
    ''' destination at X, Y, combining pixels by dwRop; a return of zero means the copy failed.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32" ( _
            ByVal hDestDC As Integer, _
            ByVal X As Integer, _
            ByVal Y As Integer, _
            ByVal nWidth As Integer, _
            ByVal nHeight As Integer, _
            ByVal hSrcDC As Integer, _
            ByVal xSrc As Integer, _
            ByVal ySrc As Integer, _
            ByVal dwRop As Integer) As Integer


    ''' <summary>
    ''' Number of grid rows shown for each DataGridView.
    ''' </summary>
    Private miDispRowsflxMoni As Integer
    Private miDispRowsflxSpe As Integer
    ' Trig
    Private Const TRIGType_Single As Short = 0
    ''' <summary>
    ''' Trigger types 0, 1 and 2 choose one trigger channel alone or two channels combined by And or
    ''' Or; TRIG_CH_NUM is 2.
    ''' </summary>
    Private Const TRIGType_And As Short = 1                                     ' And
    Private Const TRIGType_Or As Short = 2                                      ' Or

    '---------------------------------------------------------------------------------------------------------------------
    '   Sampling Data 
    '-------------------------------------------------------
    Private tMea() As typMeasureData
    ''' <summary>
    ''' Structure fields are value types, so assigning one to another variable copies the whole
    ''' record.
    ''' </summary>
    Private tGraph As typGraphDisp
    Private tIdx As typIdx
    Private tCursorIdx As typIdx
    Private tScale As typScale
    Private itMeaNum As Short
    Private lLineColor() As typLineColor


    '---------------------------------------------------------------------------------------------------------------------
    ' Zoom Section
    ' Total
    Private Const ZOOMSpanMax As Short = 8
    '   Span
    Private Const ZOOM_OutMaxY As Double = 0.125
    ''' <summary>
    ''' ZOOM_OutMaxY is the reciprocal of ZOOM_InMaxY: 1 / 8 = 0.125, so Y zoom runs from one eighth
    ''' to eight times.
    ''' </summary>
    Private Const ZOOM_InMaxY As Short = 8
    ''' <summary>
    ''' Zoom percent bounds are −900 to 1000 inclusive.
    ''' </summary>
    Private Const ZOOM_PercentMax As Short = 1000
    Private Const ZOOM_PercentMin As Short = -900
    '---------------------------------------------------------------------------------------------------------------------
    'Other varibles
    '---------------------------------------------------------------------------------------------------------------------
    Private iPointIntervalMax As Short 'I2
    Private iTimeIntervalMax As Short 'I2
    Private tZoomX As typZoomX
    Private tZoomY As typZoomY

    Private sSampleMode() As String
    Private lGraphVisibleWidthX As Integer
    Private lGraphVisibleWidthY As Integer
    Private XPOINTtotal As Integer

    ' Control By Cursor by Mouse
    Private Const CURSORMoveStop As Short = -1 ' 2004.03.12 1 -> -1
    ''' <summary>
    ''' The move values for A and B equal CURSOR_A and CURSOR_B, so a move value other than
    ''' CURSORMoveStop can index the cursor array directly; −1 cannot, so it must be checked first.
    ''' </summary>
    Private Const CURSORMoveA As Short = 0 ' 2004.03.12 1 -> 0
    Private Const CURSORMoveB As Short = 1 ' 2004.03.12 2 -> 1
    Private Const CURSOR_A As Short = 0
    Private Const CURSOR_B As Short = 1
    ''' <summary>
    ''' CURSORNum of 2 covers indexes CURSOR_A and CURSOR_B.
    ''' </summary>
    Private Const CURSORNum As Short = 2 '2003.12.11 変更 (Before 3)
    Private Const CURSOR_HORIZONTAL As Short = 0
    Private Const CURSOR_VERTICAL As Short = 1
    ''' <summary>
    ''' CURSORSelWidth is the selection tolerance; CURSORInitPos is the starting position.
    ''' </summary>
    Private Const CURSORSelWidth As Short = 5
    Private Const CURSORInitPos As Short = 300
    Private Const CURSORStrYGap As Short = 0
    '---------------------------------------------------------------------------------------------------------------------
    ' Type <typCursor> is in the ModGlobalStruct
    Private Const CURSORMoveUpDown As Short = 0
    Private Const CURSORMoveLeftRight As Short = 1
    Private Const CURSORUnitX As String = "ms"
    Private Const CURSORUnitY As String = "%"
    ''' <summary>
    ''' Lowest position allowed for a cursor along the vertical axis.
    ''' </summary>
    Private Const CURSOROPosYLimitMin As Short = -998
    '---------------------------------------------------------------------------------------------------------------------
    Private tCursorTrigPos As typCursor
    Private tCursor() As typCursor
    Private iCursorMove As Short
    Private iCursorKeyActive As Short
    '   Option
    Private Const OPTION_StartNum As Short = 6
    '---------------------------------------------------------------------------------------------------------------------
    Private tMeaData() As typMeaData                                                ' Measurement Data

    ' Scale
    '---------------------------------------------------------------------------
    Private iXScalePointInterval As Short
    Private iYScalePointInterval As Short
    '---------------------------------------------------------------------------

    Private giState As Short
    Private gbFlg As typCommFlg                                                         ' Communication Flag

    ' Moni
    Private gbFlgInit As Boolean                                                    ' Initial   Data
    Private tOverWrite As typOverWrite
    Private tXRange As typZoomAxis ' X Scale Range

    ' Sampling
    Private giSamplingState As Short

    ''' <summary>
    ''' Sampling states run 0 to 5; SAMPLINGState_Num of 6 is their count, so an array of state
    ''' labels needs 6 entries with indexes 0 to 5.
    ''' </summary>
    Private Const SAMPLINGState_CommErr As Short = 0
    Private Const SAMPLINGState_Stop As Short = 1
    Private Const SAMPLINGState_Mesure As Short = 2
    Private Const SAMPLINGState_Rcv As Short = 3
    Private Const SAMPLINGState_WaitTrig As Short = 4
    Private Const SAMPLINGState_Drawing As Short = 5
    Private Const SAMPLINGState_Num As Short = 6
    ' Zoom Time
    Private Const OVERWRITEMax As Short = 1
    ''' <summary>
    ''' The tab index constants form separate sets whose values overlap: TABIDX_MSR and
    ''' TABIDX_VEL_GAIN are both 0.
    ''' </summary>
    Private Const TABIDX_DIO As Short = 1
    Private Const TABIDX_MSR As Short = 0
    Private Const TABIDX_VEL_GAIN As Short = 0
    Private Const TABIDX_PRS_GAIN As Short = 1
    Private Const TABIDX_BP_GAIN As Short = 2
    ''' <summary>
    ''' SAMPLINGStopCount is the limit compared with the iSmplingStopCount counter.
    ''' </summary>
    Private Const SAMPLINGStopCount As Short = 2
    Private frmStrageStr() As String

    '   for Label of Index List Sampling, Overwrite and Continue
    Private slblSamplingStat() As String
    Private sDataOption() As String
    '   End for

    Private giSaveMeaDataNum As Short
    Private glSliderMax_X As Integer
    ''' <summary>
    ''' Starts at 0 like any Short field.
    ''' </summary>
    Private iSmplingStopCount As Short

    Private bGetBufNothing As Boolean
    Private sAxisXInitValue As Single
    Private sAxisYInitValue As Single
    Private sAxisXTop As Single
    Private sAxisYTop As Single


    Private tCursorRedraw As typCursorRedraw
    Private tCalcBlank As typCalcBlankTime
    Private bDrawCursor As Boolean                                                  ' Displaying Cursor
    ''' <summary>
    ''' Nothing until ReDim, like the other array fields.
    ''' </summary>
    Private bReadReq() As Boolean


    Private bZoomXTrue As Boolean
    Private bTrigOn As Boolean
    Private bChangeCmbAxsisYOnly As Boolean
    Private bChangeCmbAxsisXOnly As Boolean
    Private bContinuePicClr As Boolean                                          ' Continue Sampling
    Private bCtrlEnableFixed As Boolean
    Private lRedrawScaleLeft As Integer
    Private lRedrawScaleRight As Integer
    Private bFileReading As Boolean
    Private miFocus As Short
    Private lMaskTbl() As Integer
    Private iResetCursorAction As Integer
    Private bSamplingRun As Boolean

    ' reset action
    Private Const RESET_CursorActionKeep As Short = 0
    ''' <summary>
    ''' Reset actions 0 and 1: keep the cursor action, or return it to its original position.
    ''' </summary>
    Private Const RESET_CursorActionOrg As Short = 1

    Private Const AD_CHECK_Min As Short = 0
    ''' <summary>
    ''' Inclusive bounds 0 to 1023, giving 1024 allowed values.
    ''' </summary>
    Private Const AD_CHECK_Max As Short = 1023
    '2005.02.04 Change Line Color in Graph ------->
    Private txtMeasureSpan() As String
    Private txtMeasureOffset() As String
    Private txtDioSpan() As String
    Private txtDioOffset() As String
    Private chkDioVisible() As Short
    Private lblCH() As String
    Private lblDio() As String
    'Option Data Contenants Span  and OffSet
    Private shpColor() As Microsoft.VisualBasic.PowerPacks.Shape
    Private shpDioColor() As Microsoft.VisualBasic.PowerPacks.Shape
    Private cmbOptionData() As System.Windows.Forms.ComboBox
    '------------------------------------------------------------------
    ' Cnt Data
    Private glDataCount As Integer
    ''' <summary>
    ''' Section and key names used with the Profile fields.
    ''' </summary>
    Private Const PROF_ADDR As String = "STRAGE"
    Private Const PROF_KEY_DISP As String = "DISP"
    ' Count Data of this program
    Private lMeaCount As Integer
    Private Const MONI_NUM As Short = 9 ' Monitor Data Num

    Private dTargetTemp As Double

    ''' <summary>
    ''' Starts False, so size-change handling stays off until this flag is set to True.
    ''' </summary>
    Private mbSizeChangeEventEnb As Boolean

End Class
