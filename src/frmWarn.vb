' Shows warning details for up to ten alarms in two grids. The top grid, flxWarnName, has a header
' row and ten numbered rows, one per alarm name. The bottom grid, flxWarnInfo, has 29 item rows by
' 13 columns: number, item, unit, and one data column per alarm. On load, StrInit fills the
' caption and label arrays, and only then can setInitAkzFlexGrid lay out both grids from them.
' Outside code fills cells through setFlxWarnName and setFlxWarnInfo using the same 0-based alarm
' index, and resets with ClearFlxWarnInfo. Clicking a name opens frmTroubleShooting, and the two
' buttons copy the screen or export both grids to an Excel sheet.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmWarn
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Win32 call that synthesizes a keystroke; cmdCopyScreen_Click uses it with VK_SNAPSHOT to
	''' press the PrintScreen key, which puts a screen image on the clipboard.
	''' </summary>
	Private Declare Sub keybd_event Lib "user32" ( _
	ByVal bVk As Byte, _
	ByVal bScan As Byte, _
	ByVal dwFlags As Integer, _
	ByVal dwExtraInfo As Integer _
	)
	Const VK_SNAPSHOT As Integer = &H2C

	Dim cAlarmDef As New clsAlarmDef
	Dim cUnitID As New clsUnitID
	''' <summary>
	''' Excel helper used by cmdSave_Click to create the workbook, write both grids, fit columns and
	''' hand the workbook to the user, and by ExcelSheetCreate.
	''' </summary>
	Dim cExl As New clsWriteExcel
	Dim cFg As New clsFlexGrid
	Dim prof As New Profile

	'------------------------------------------------------------------------------------------------------------------------------
	'２．FlexグリッドのColumnのindex
	Const COL_WN_NAME As Short = 1
	''' <summary>
	''' Fixed columns of flxWarnInfo: 0 holds the row number, 1 the item label, 2 the unit, and data
	''' starts at 3. An alarm index n writes to column 3 + n, so alarm 0 goes to column 3 and alarm
	''' 9 to column 12, the last of the 13 columns.
	''' </summary>
	Const COL_WARN_FIX_NAME As Short = 1
	Const COL_WARN_FIX_UNIT As Short = 2
	Const COL_WARN_FIX_DATA As Short = 3
	'AKZ9
    Const WARN_AKZ9_NUM As Short = 0
    ''' <summary>
    ''' These constants are grid row numbers for flxWarnInfo. The chain runs from 1 to 29 and must
    ''' end at WARN_INFO_TOTAL. Adding a row means raising that total and the RowCount of 30 in
    ''' setInitAkzFlexGrid.
    ''' </summary>
    Const WARN_AKZ9_NAME As Short = 1
    Const WARN_AKZ9_TH_SYNC As Short = WARN_AKZ9_NAME + 1
    Const WARN_AKZ9_TH_OUT As Short = WARN_AKZ9_TH_SYNC + 1
    Const WARN_AKZ9_TH_ROOM As Short = WARN_AKZ9_TH_OUT + 1
    Const WARN_AKZ9_TH_IN As Short = WARN_AKZ9_TH_ROOM + 1
    Const WARN_AKZ9_TH_RSV As Short = WARN_AKZ9_TH_IN + 1
    Const WARN_AKZ9_TH_TSH As Short = WARN_AKZ9_TH_RSV + 1
    Const WARN_AKZ9_TH_GYO As Short = WARN_AKZ9_TH_TSH + 1
    Const WARN_AKZ9_TH_EV As Short = WARN_AKZ9_TH_GYO + 1
    Const WARN_AKZ9_TH_FIN As Short = WARN_AKZ9_TH_EV + 1
    Const WARN_AKZ9_TH_BOX As Short = WARN_AKZ9_TH_FIN + 1
    Const WARN_AKZ9_FREQ As Short = WARN_AKZ9_TH_BOX + 1
    Const WARN_AKZ9_EV As Short = WARN_AKZ9_FREQ + 1
    Const WARN_AKZ9_HGB As Short = WARN_AKZ9_EV + 1
    Const WARN_AKZ9_FAN As Short = WARN_AKZ9_HGB + 1
    Const WARN_AKZ9_VDC As Short = WARN_AKZ9_FAN + 1
    Const WARN_AKZ9_IDC As Short = WARN_AKZ9_VDC + 1
    Const WARN_AKZ9_WARN_TCOUNT As Short = WARN_AKZ9_IDC + 1
    Const WARN_AKZ9_POWER_ON_TCOUNT As Short = WARN_AKZ9_WARN_TCOUNT + 1
    ''' <summary>
    ''' Each total-time reading takes two rows, _L then _H. Both rows get the same label, and only
    ''' the unit column tells them apart ("h:m" versus "day", or "m:s" versus "h" for the power-on
    ''' time).
    ''' </summary>
    Const WARN_AKZ9_COMP_ON_TTIME_L As Short = WARN_AKZ9_POWER_ON_TCOUNT + 1
    Const WARN_AKZ9_COMP_ON_TTIME_H As Short = WARN_AKZ9_COMP_ON_TTIME_L + 1
    Const WARN_AKZ9_PUMP_ON_TTIME_L As Short = WARN_AKZ9_COMP_ON_TTIME_H + 1
    Const WARN_AKZ9_PUMP_ON_TTIME_H As Short = WARN_AKZ9_PUMP_ON_TTIME_L + 1
    Const WARN_AKZ9_POWER_ON_TTIME_L As Short = WARN_AKZ9_PUMP_ON_TTIME_H + 1
    Const WARN_AKZ9_POWER_ON_TTIME_H As Short = WARN_AKZ9_POWER_ON_TTIME_L + 1
    Const WARN_AKZ9_POWER_ON_TIME_L As Short = WARN_AKZ9_POWER_ON_TTIME_H + 1
    Const WARN_AKZ9_POWER_ON_TIME_H As Short = WARN_AKZ9_POWER_ON_TIME_L + 1
    Const WARN_AKZ9_WARNING_TTIME_L As Short = WARN_AKZ9_POWER_ON_TIME_H + 1
    Const WARN_AKZ9_WARNING_TTIME_H As Short = WARN_AKZ9_WARNING_TTIME_L + 1
    '------------------------------------------------------------------------------------------------------------------------------


    '------------------------------------------------------------------------------------------------------------------------------
    ' 表示用文字列
    '------------------------------------------------------------------------------------------------------------------------------
    Const STR_NO_DATA As String = "No Data"
    ''' <summary>
    ''' Cell texts written by setFlxWarnInfo: "No Data" replaces an empty value, and "Normal" goes
    ''' in the name row when the alarm carries no warning data.
    ''' </summary>
    Const STR_SYSTEM_NORMAL As String = "Normal"
    '------------------------------------------------------------------------------------------------------------------------------

    Const WARN_INFO_TOTAL As Short = 29

    ''' <summary>
    ''' Sheet name passed to cExl.CreateSheet by ExcelSheetCreate.
    ''' </summary>
    Const EXCEL_SHEET_ALARM As String = "Warning"
	''' <summary>
	''' Worksheet of the current export; cmdSave_Click replaces it on each run with a sheet added to
	''' a new workbook.
	''' </summary>
	Dim gExl As Excel.Worksheet
	'Alarm
	Dim frmAlarmStr(100) As String
	''' <summary>
	''' Localized label tables, filled by StrInit from keys such as "frmAlarmStr(5)". Only the
	''' indices StrInit assigns hold text; the rest stay Nothing, so setInitAkzFlexGrid must only
	''' read filled indices and must run after StrInit.
	''' </summary>
	Dim frmAlarmStrAkz(100) As String

	''' <summary>
	''' Writes one alarm's data into column COL_WARN_FIX_DATA + iAlmNo; for example, iAlmNo 2 writes
	''' column 5. sWarns(0) is a flag and sWarns(1..29) map one-to-one onto rows 1..29. When the
	''' flag is set, sWarns needs at least 30 elements, and sWarns(0) must convert to Short or
	''' CShort throws.
	''' </summary>
	Public Sub setFlxWarnInfo(ByRef iAlmNo As Short, ByRef sWarns() As String)

		Dim i As Short
        Dim iColNo As Short
		With flxWarnInfo

            iColNo = COL_WARN_FIX_DATA + iAlmNo
            '-------------------------------------------------
            '警報情報データが存在する場合
            '-------------------------------------------------
            If CShort(sWarns(0)) Then
                For i = 1 To WARN_INFO_TOTAL
                    ' An empty entry shows as "No Data" rather than a blank cell.
                    If (sWarns(i) = "") Then
                        flxWarnInfo.Item(iColNo, i).Value = STR_NO_DATA
                    Else
                        flxWarnInfo.Item(iColNo, i).Value = sWarns(i)
                    End If
                Next
            Else
                '-------------------------------------------------
                '警報情報データが存在しない場合(正常の場合)
                '全てNo Dataに上書き
                '-------------------------------------------------
                flxWarnInfo.Item(iColNo, WARN_AKZ9_NAME).Value = STR_SYSTEM_NORMAL
                ' Starts at TH_SYNC (row 2) because row 1, the name row, already holds "Normal".
                For i = WARN_AKZ9_TH_SYNC To WARN_INFO_TOTAL
                    flxWarnInfo.Item(iColNo, i).Value = STR_NO_DATA
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' Row 0 is the header, so alarm index 0..9 lands on rows 1..10, the same index that selects
    ''' the data column in setFlxWarnInfo.
    ''' </summary>
    Public Sub setFlxWarnName(ByRef iAlmNo As Short, ByRef sWarnName As String)
        flxWarnName.Item(COL_WN_NAME, iAlmNo + 1).Value = sWarnName
    End Sub

    ''' <summary>
    ''' Shrinking RowCount to 1 drops every data row, and growing it back adds empty rows, which
    ''' clears all alarm values in both grids. The header row survives. setInitAkzFlexGrid then
    ''' restores the row heights, headers and item labels that the new rows lack.
    ''' </summary>
    Public Sub ClearFlxWarnInfo()
        Dim iRowCnt As Integer
        '１行に初期化
        iRowCnt = flxWarnInfo.RowCount
        flxWarnInfo.RowCount = 1
        'データ行数に拡張
        flxWarnInfo.RowCount = iRowCnt

        iRowCnt = flxWarnName.RowCount
        flxWarnName.RowCount = 1
        flxWarnName.RowCount = iRowCnt

        ' Must follow the RowCount reset, since the new rows carry no labels or heights yet.
        setInitAkzFlexGrid()
    End Sub


    '******************************************************************************
    '       機能: cFlxInfo,cFlxName用のFlexグリッドの初期設定
    '******************************************************************************
    Private Sub setInitAkzFlexGrid()

        Dim iRow As Object
        Dim iCol As Short
        Dim obj As New clsFlexGrid

        '警報表示画面の上半分
        With flxWarnName
            '行数、列数設定
            .RowCount = 11
            ' Eleven rows are the header plus ten alarm slots, matching setFlxWarnName's iAlmNo +
            ' 1. Column 0 numbers the slots and column 1 (COL_WN_NAME) holds the name that
            ' flxWarnName_Click reads.
            .ColumnCount = 2

            '行列の幅設定
            .Columns(0).DefaultCellStyle.BackColor = Color.LightGray
            .Rows(0).DefaultCellStyle.BackColor = Color.LightGray
            .Columns(0).Width = 50
            .Columns(1).Width = 210

            '各行の高さ設定
            For iRow = 0 To .RowCount - 1
                .Rows(iRow).Height = 15
            Next

            'grid size adjust
            flxWarnName.Height = obj.CalcHeight(flxWarnName)
            flxWarnName.Width = obj.CalcWidth(flxWarnName)

            '各列のデフォルトセルスタイル設定
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(COL_WN_NAME).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            '文字列設定
            .Item(WARN_AKZ9_NUM, 0).Value = frmAlarmStr(2) '区分
            ' Slot labels are the row number followed by the loaded suffix, so row 3 shows "3"
            ' plus frmAlarmStr(3).
            For iRow = 1 To 10
                .Item(WARN_AKZ9_NUM, iRow).Value = iRow & frmAlarmStr(3)
            Next

            .Item(COL_WARN_FIX_NAME, 0).Value = frmAlarmStr(42) '警報名
        End With

        '警報情報の下半分
        With flxWarnInfo
            ' Thirty rows are the header plus WARN_INFO_TOTAL (29) item rows. Thirteen columns are
            ' the three fixed columns plus ten data columns for alarm indices 0..9.
            .RowCount = 30
            .ColumnCount = 13

            '行列の幅設定
            .Columns(0).DefaultCellStyle.BackColor = Color.LightGray
            .Rows(0).DefaultCellStyle.BackColor = Color.LightGray
            For iRow = 0 To (.ColumnCount - 1)
                .Columns(iRow).Width = 72
            Next

            '各行の高さ設定
            For iRow = 0 To .RowCount - 1
                .Rows(iRow).Height = 15
            Next
            ' Overrides the uniform 72 width set above for the number, item and unit columns; the
            ' data columns keep 72.
            flxWarnInfo.Columns(0).Width = 21
            flxWarnInfo.Columns(1).Width = 141 '問診項目
            flxWarnInfo.Columns(2).Width = 45 '単位

            'grid size adjust
            flxWarnInfo.Height = obj.CalcHeight(flxWarnInfo)
            flxWarnInfo.Width = obj.CalcWidth(flxWarnInfo)

            '各列のデフォルトセルスタイル設定
            For iRow = 0 To (.ColumnCount - 1)
                .Columns(iRow).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next
            ' Only the item-name column is left-aligned; every other column stays centered from
            ' the loop above.
            flxWarnInfo.Columns(COL_WARN_FIX_NAME).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            '文字列設定
            flxWarnInfo.Item(0, 0).Value = "No"
            'AKZ9 Header
            flxWarnInfo.Item(COL_WARN_FIX_NAME, 0).Value = frmAlarmStr(5) '問診項目
            flxWarnInfo.Item(COL_WARN_FIX_UNIT, 0).Value = frmAlarmStr(6) '単位
            ' Data column headers: iRow 1..10 goes to column iRow + 2, so alarm index 0 (column 3)
            ' is headed "1" plus frmAlarmStr(7).
            For iRow = 1 To 10
                flxWarnInfo.Item(iRow + 2, 0).Value = iRow & frmAlarmStr(7)
            Next

            For iRow = 1 To WARN_INFO_TOTAL
                flxWarnInfo.Item(0, iRow).Value = iRow
            Next
            'AKZ9用情報表示項目名設定
            If (giCrAppNum >= BRAND_MODE.MODE_CNR And giCrAppNum <= BRAND_MODE.MODE_NRP2) Then

                ' Item names and units are filled only when giCrAppNum lies between
                ' BRAND_MODE.MODE_CNR and MODE_NRP2. In any other mode, rows 1..29 show only their
                ' numbers in column 0.
                With flxWarnInfo
                    For iRow = 1 To WARN_INFO_TOTAL
                        flxWarnInfo.Item(0, iRow).Value = iRow
                    Next
                    iCol = COL_WARN_FIX_NAME
                    ' frmAlarmStrAkz indices do not follow row order; for example, TH_FIN uses 13
                    ' while FREQ uses 8. The TH_RSV row is labeled with the "No Data" text rather
                    ' than a loaded string.
                    .Item(iCol, WARN_AKZ9_NAME).Value = frmAlarmStr(39) '表示項目    'name
                    .Item(iCol, WARN_AKZ9_TH_SYNC).Value = frmAlarmStrAkz(1)
                    .Item(iCol, WARN_AKZ9_TH_OUT).Value = frmAlarmStrAkz(2)
                    .Item(iCol, WARN_AKZ9_TH_ROOM).Value = frmAlarmStrAkz(3)
                    .Item(iCol, WARN_AKZ9_TH_IN).Value = frmAlarmStrAkz(4)
                    .Item(iCol, WARN_AKZ9_TH_RSV).Value = STR_NO_DATA
                    .Item(iCol, WARN_AKZ9_TH_TSH).Value = frmAlarmStrAkz(5)
                    .Item(iCol, WARN_AKZ9_TH_GYO).Value = frmAlarmStrAkz(6)
                    .Item(iCol, WARN_AKZ9_TH_EV).Value = frmAlarmStrAkz(7)
                    .Item(iCol, WARN_AKZ9_TH_FIN).Value = frmAlarmStrAkz(13)
                    .Item(iCol, WARN_AKZ9_TH_BOX).Value = frmAlarmStrAkz(14)
                    .Item(iCol, WARN_AKZ9_FREQ).Value = frmAlarmStrAkz(8)
                    .Item(iCol, WARN_AKZ9_EV).Value = frmAlarmStrAkz(9)
                    .Item(iCol, WARN_AKZ9_HGB).Value = frmAlarmStrAkz(15)
                    .Item(iCol, WARN_AKZ9_FAN).Value = frmAlarmStrAkz(16)
                    .Item(iCol, WARN_AKZ9_VDC).Value = frmAlarmStrAkz(10)
                    .Item(iCol, WARN_AKZ9_IDC).Value = frmAlarmStrAkz(11)
                    .Item(iCol, WARN_AKZ9_WARN_TCOUNT).Value = frmAlarmStrAkz(24) 'Warning
                    .Item(iCol, WARN_AKZ9_POWER_ON_TCOUNT).Value = frmAlarmStrAkz(18) '通電回数
                    .Item(iCol, WARN_AKZ9_COMP_ON_TTIME_L).Value = frmAlarmStrAkz(19) 'CMP通電時間
                    .Item(iCol, WARN_AKZ9_COMP_ON_TTIME_H).Value = frmAlarmStrAkz(19) 'CMP通電時間
                    .Item(iCol, WARN_AKZ9_PUMP_ON_TTIME_L).Value = frmAlarmStrAkz(20) 'ポンプ通電時間
                    .Item(iCol, WARN_AKZ9_PUMP_ON_TTIME_H).Value = frmAlarmStrAkz(20) 'ポンプ通電時間
                    .Item(iCol, WARN_AKZ9_POWER_ON_TTIME_L).Value = frmAlarmStrAkz(21) '系統通電時間
                    .Item(iCol, WARN_AKZ9_POWER_ON_TTIME_H).Value = frmAlarmStrAkz(21) '系統通電時間
                    .Item(iCol, WARN_AKZ9_POWER_ON_TIME_L).Value = frmAlarmStrAkz(22) '通電時間
                    .Item(iCol, WARN_AKZ9_POWER_ON_TIME_H).Value = frmAlarmStrAkz(22) '通電時間
                    .Item(iCol, WARN_AKZ9_WARNING_TTIME_L).Value = frmAlarmStrAkz(23) '警報表示累積時間
                    .Item(iCol, WARN_AKZ9_WARNING_TTIME_H).Value = frmAlarmStrAkz(23) '警報表示累積時間

                    iCol = COL_WARN_FIX_UNIT
                    .Item(iCol, WARN_AKZ9_NAME).Value = "-"
                    ' Every TH_ row takes its unit from frmAlarmStr(36), the loaded temperature
                    ' unit; the rows below use fixed unit literals.
                    .Item(iCol, WARN_AKZ9_TH_SYNC).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_OUT).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_ROOM).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_IN).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_RSV).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_TSH).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_GYO).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_EV).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_FIN).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_TH_BOX).Value = frmAlarmStr(36)
                    .Item(iCol, WARN_AKZ9_FREQ).Value = "rps"
                    .Item(iCol, WARN_AKZ9_EV).Value = "pulse"
                    .Item(iCol, WARN_AKZ9_HGB).Value = "pulse"
                    .Item(iCol, WARN_AKZ9_FAN).Value = "min-1"
                    .Item(iCol, WARN_AKZ9_VDC).Value = "V"
                    .Item(iCol, WARN_AKZ9_IDC).Value = "A"
                    .Item(iCol, WARN_AKZ9_WARN_TCOUNT).Value = frmAlarmStr(26) '回数
                    .Item(iCol, WARN_AKZ9_POWER_ON_TCOUNT).Value = frmAlarmStr(26) '回数
                    ' The _L row shows the hours-and-minutes part and the _H row the day count of
                    ' the same total.
                    .Item(iCol, WARN_AKZ9_COMP_ON_TTIME_L).Value = "h:m"
                    .Item(iCol, WARN_AKZ9_COMP_ON_TTIME_H).Value = "day"
                    .Item(iCol, WARN_AKZ9_PUMP_ON_TTIME_L).Value = "h:m"
                    .Item(iCol, WARN_AKZ9_PUMP_ON_TTIME_H).Value = "day"
                    .Item(iCol, WARN_AKZ9_POWER_ON_TTIME_L).Value = "h:m"
                    .Item(iCol, WARN_AKZ9_POWER_ON_TTIME_H).Value = "day"
                    .Item(iCol, WARN_AKZ9_POWER_ON_TIME_L).Value = "m:s"
                    .Item(iCol, WARN_AKZ9_POWER_ON_TIME_H).Value = "h"
                    .Item(iCol, WARN_AKZ9_WARNING_TTIME_L).Value = "h:m"
                    .Item(iCol, WARN_AKZ9_WARNING_TTIME_H).Value = "day"

                End With  '警報表示部データ

            End If
        End With
    End Sub

    '*******************************************************************************
    '　機能：全ラベルの表示文字セット
    '　戻値：なし
    '*******************************************************************************
    Private Function StrInit() As Short

        ' Loads every caption and both label tables through CommonLib.GetStrTbl, keyed by literal
        ' names. setInitAkzFlexGrid reads frmAlarmStr 2, 3, 5, 6, 7, 26, 36, 39 and 42 and most
        ' frmAlarmStrAkz entries, so this must run first. frmAlarmStr 40 and 41 are never
        ' assigned.
        frmWarnHistory.Text = CommonLib.GetStrTbl("frmWarn.frmWarnHistory.Caption") '警報情報
        frmWarnName.Text = CommonLib.GetStrTbl("frmWarn.frmWarnName.Caption") 'アラーム内容
        cmdCopyScreen.Text = CommonLib.GetStrTbl("frmAlarm.cmdCopyScreen.Caption") '画面コピー
        cmdSave.Text = CommonLib.GetStrTbl("frmAlarm.cmdSave.Caption") 'Excel出力

        lblClick.Text = CommonLib.GetStrTbl("frmWarn.lblClick.Caption")

        'Alarm
        frmAlarmStr(1) = CommonLib.GetStrTbl("frmAlarmStr(1)") '参考サイト
        frmAlarmStr(2) = CommonLib.GetStrTbl("frmAlarmStr(2)") '区分
        frmAlarmStr(3) = CommonLib.GetStrTbl("frmAlarmStr(3)") '個
        frmAlarmStr(4) = CommonLib.GetStrTbl("frmAlarmStr(4)") '警報情報
        frmAlarmStr(5) = CommonLib.GetStrTbl("frmAlarmStr(5)") '問診項目
        frmAlarmStr(6) = CommonLib.GetStrTbl("frmAlarmStr(6)") '単位
        frmAlarmStr(7) = CommonLib.GetStrTbl("frmAlarmStr(7)") '台目
        frmAlarmStr(8) = CommonLib.GetStrTbl("frmAlarmStr(8)") '室内機警報情報
        frmAlarmStr(9) = CommonLib.GetStrTbl("frmAlarmStr(9)") '警報系統
        frmAlarmStr(10) = CommonLib.GetStrTbl("frmAlarmStr(10)") '警報台数
        frmAlarmStr(11) = CommonLib.GetStrTbl("frmAlarmStr(11)") '系統異常状態台数
        frmAlarmStr(12) = CommonLib.GetStrTbl("frmAlarmStr(12)") '冷房台数
        frmAlarmStr(13) = CommonLib.GetStrTbl("frmAlarmStr(13)") '暖房台数
        frmAlarmStr(14) = CommonLib.GetStrTbl("frmAlarmStr(14)") '送風台数
        frmAlarmStr(15) = CommonLib.GetStrTbl("frmAlarmStr(15)") '停止台数
        frmAlarmStr(16) = CommonLib.GetStrTbl("frmAlarmStr(16)") '同時発生数
        frmAlarmStr(17) = CommonLib.GetStrTbl("frmAlarmStr(17)") 'CoolingMini
        frmAlarmStr(18) = CommonLib.GetStrTbl("frmAlarmStr(18)")
        frmAlarmStr(19) = CommonLib.GetStrTbl("frmAlarmStr(19)") 'セット人
        frmAlarmStr(20) = CommonLib.GetStrTbl("frmAlarmStr(20)") '人台
        frmAlarmStr(21) = CommonLib.GetStrTbl("frmAlarmStr(21)") '警報室内機
        frmAlarmStr(22) = CommonLib.GetStrTbl("frmAlarmStr(22)") '室内機
        frmAlarmStr(23) = CommonLib.GetStrTbl("frmAlarmStr(23)") '台（人）
        frmAlarmStr(24) = CommonLib.GetStrTbl("frmAlarmStr(24)") '警報発生台数
        frmAlarmStr(25) = CommonLib.GetStrTbl("frmAlarmStr(25)") '現在警報発生台数
        frmAlarmStr(26) = CommonLib.GetStrTbl("frmAlarmStr(26)") '回数
        frmAlarmStr(27) = CommonLib.GetStrTbl("frmAlarmStr(27)") '曜日
        frmAlarmStr(28) = CommonLib.GetStrTbl("frmAlarmStr(28)") '日発生回数
        frmAlarmStr(29) = CommonLib.GetStrTbl("frmAlarmStr(29)") '月曜
        frmAlarmStr(30) = CommonLib.GetStrTbl("frmAlarmStr(30)") '火曜
        frmAlarmStr(31) = CommonLib.GetStrTbl("frmAlarmStr(31)") '水曜
        frmAlarmStr(32) = CommonLib.GetStrTbl("frmAlarmStr(32)") '木曜
        frmAlarmStr(33) = CommonLib.GetStrTbl("frmAlarmStr(33)") '金曜
        frmAlarmStr(34) = CommonLib.GetStrTbl("frmAlarmStr(34)") '土曜
        frmAlarmStr(35) = CommonLib.GetStrTbl("frmAlarmStr(35)") '日曜
        frmAlarmStr(36) = CommonLib.GetStrTbl("frmAlarmStr(36)") '温度
        frmAlarmStr(37) = CommonLib.GetStrTbl("frmAlarmStr(37)") '室外機制御情報
        frmAlarmStr(38) = CommonLib.GetStrTbl("frmAlarmStr(38)") '1P(3相3台)合計電流値
        frmAlarmStr(39) = CommonLib.GetStrTbl("frmAlarmStr(39)") '表示項目
        frmAlarmStr(42) = CommonLib.GetStrTbl("frmAlarmStr(42)") '警報名
 
        'AKZ9文字設定
        frmAlarmStrAkz(1) = CommonLib.GetStrTbl("frmAlarmStrAkz(1)")
        frmAlarmStrAkz(2) = CommonLib.GetStrTbl("frmAlarmStrAkz(2)")
        frmAlarmStrAkz(3) = CommonLib.GetStrTbl("frmAlarmStrAkz(3)")
        frmAlarmStrAkz(4) = CommonLib.GetStrTbl("frmAlarmStrAkz(4)")
        frmAlarmStrAkz(5) = CommonLib.GetStrTbl("frmAlarmStrAkz(5)")
        frmAlarmStrAkz(6) = CommonLib.GetStrTbl("frmAlarmStrAkz(6)")
        frmAlarmStrAkz(7) = CommonLib.GetStrTbl("frmAlarmStrAkz(7)")
        frmAlarmStrAkz(8) = CommonLib.GetStrTbl("frmAlarmStrAkz(8)")
        frmAlarmStrAkz(9) = CommonLib.GetStrTbl("frmAlarmStrAkz(9)")
        frmAlarmStrAkz(10) = CommonLib.GetStrTbl("frmAlarmStrAkz(10)")
        frmAlarmStrAkz(11) = CommonLib.GetStrTbl("frmAlarmStrAkz(11)")
        frmAlarmStrAkz(12) = CommonLib.GetStrTbl("frmAlarmStrAkz(12)")
        frmAlarmStrAkz(13) = CommonLib.GetStrTbl("frmAlarmStrAkz(13)")
        frmAlarmStrAkz(14) = CommonLib.GetStrTbl("frmAlarmStrAkz(14)")
        frmAlarmStrAkz(15) = CommonLib.GetStrTbl("frmAlarmStrAkz(15)")
        frmAlarmStrAkz(16) = CommonLib.GetStrTbl("frmAlarmStrAkz(16)")
        frmAlarmStrAkz(17) = CommonLib.GetStrTbl("frmAlarmStrAkz(17)")
        frmAlarmStrAkz(18) = CommonLib.GetStrTbl("frmAlarmStrAkz(18)")
        frmAlarmStrAkz(19) = CommonLib.GetStrTbl("frmAlarmStrAkz(19)")
        frmAlarmStrAkz(20) = CommonLib.GetStrTbl("frmAlarmStrAkz(20)")
        frmAlarmStrAkz(21) = CommonLib.GetStrTbl("frmAlarmStrAkz(21)")
        frmAlarmStrAkz(22) = CommonLib.GetStrTbl("frmAlarmStrAkz(22)")
        frmAlarmStrAkz(23) = CommonLib.GetStrTbl("frmAlarmStrAkz(23)")
        frmAlarmStrAkz(24) = CommonLib.GetStrTbl("frmAlarmStrAkz(24)")

    End Function

    ''' <summary>
    ''' Sends a PrintScreen key event, so the screen image ends up on the system clipboard and not
    ''' in a file.
    ''' </summary>
    Private Sub cmdCopyScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyScreen.Click
        keybd_event(VK_SNAPSHOT, 1, 0, 0)
    End Sub

    ''' <summary>
    ''' Exports both grids to a new workbook. The form is disabled for the duration, and the Finally
    ''' block closes the wait dialog and re-enables the form even when an Excel call throws. With no
    ''' Catch, the exception still reaches the caller.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim wb As Excel.Workbook
        Me.Enabled = False
        Try

        wb = cExl.CreateBook2

        ' The grids go onto a freshly added sheet of the new workbook, which is also kept in gExl.
        gExl = wb.Worksheets.Add()

        'Wait図
        gWaitDlg.Initialize(frmAlarmStr(35), 4)
        ' With the cancel button hidden, the four-step export runs to completion or fails;
        ' SetProgress 1..4 below matches the maximum of 4 given to Initialize.
        gWaitDlg.cmdCancelVisible(False)

        gWaitDlg.Show()

        'Headder Part flxInfoName
        cExl.WriteFlexGrid2Excel(gExl, flxWarnName, "B2")
        gWaitDlg.SetProgress(1)

        cExl.WriteFlexGrid2Line(gExl, flxWarnName, "B2")
        gWaitDlg.SetProgress(2)

        ' cFlxInfo
        cExl.WriteFlexGrid2Excel(gExl, flxWarnInfo, "B14")
        gWaitDlg.SetProgress(3)

        cExl.WriteFlexGrid2Line(gExl, flxWarnInfo, "B14")
        gWaitDlg.SetProgress(4)

        ' After the columns are fitted, the workbook is made visible and the helper's EndApp is
        ' called.
        cExl.FitCols(gExl)
        cExl.VisibleEnb()
        cExl.EndApp()

        Finally
        gWaitDlg.CloseEx()

        Me.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Returns a sheet named by EXCEL_SHEET_ALARM ("Warning") from cExl.CreateSheet.
    ''' </summary>
    Private Function ExcelSheetCreate() As Excel.Worksheet
        Return cExl.CreateSheet(EXCEL_SHEET_ALARM)
    End Function


	''' <summary>
	''' Passes the text in the name column of the clicked row to frmTroubleShooting as its error
	''' code, then shows that form modally. A click on the header row passes the header caption, and
	''' an empty slot passes Nothing.
	''' </summary>
	Private Sub flxWarnName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxWarnName.Click
		Dim row As Short

		row = flxWarnName.CurrentCell.RowIndex


        Dim Errcode As String = flxWarnName(COL_WN_NAME, row).Value
        With frmTroubleShooting
            .SetData(Errcode)
            .SetDisp()
            frmTroubleShooting.ShowDialog()
        End With

    End Sub

	''' <summary>
	''' StrInit must come before setInitAkzFlexGrid, because the grid setup reads the label arrays
	''' that StrInit fills.
	''' </summary>
	Private Sub frmWarn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		StrInit()
		setInitAkzFlexGrid()
		' Mono draws no text in the 15-pixel rows without this (as in frmAlarm).
		flxWarnName.DefaultCellStyle.Padding = New Padding(0, -2, 0, -2)
		flxWarnInfo.DefaultCellStyle.Padding = New Padding(0, -2, 0, -2)
	End Sub


End Class
