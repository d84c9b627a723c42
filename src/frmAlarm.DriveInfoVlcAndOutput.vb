' Reads drive information from a unit over the serial link held in cVlc, writes measurement tables
' to CSV or Excel, and maps ROM and alarm codes to names. VclGetDrive opens the port and waits for
' an accepted frame type. It then polls readBuf, and VlcSutData2Drive folds each batch into a
' received-flag grid and a value grid until VclJudgeCommFin ends the loop; afterwards the first
' 100 row-0 values are passed on and gsUnitInfo is stamped. setAryNumDriveInfo and setDriveInfo
' size and label the shared arrays sMeaSetting, sDataName, lMeaData and lAryTime, which WriteCsv
' and the WriteExcel methods read. In the sheet, unit info starts at A1, settings at A5, column
' names at A13 and data at A14, so the data sits directly under its header row.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Partial Friend Class frmAlarm
    Inherits System.Windows.Forms.Form

    ' アラーム履歴取得
    '=============================================

    ' =============================================
    ' 定数の定義

    '変数
    ' =============================================

    ' ドライブ情報取得
    ' =============================================
    Private Sub VclGetDrive(ByVal iFlash(,) As Integer)

        ' iFlash is filled in place: arrays are references, so values VlcSutData2Drive stores
        ' through lValues land in the caller's array even though it is passed ByVal. A port
        ' failure, a cancel, an unsupported type and a normal finish all leave through SUB_EXIT.
        Dim lRcd As Integer

        Dim tData() As moduleCommVlc.typVLCdata
        ' Received-address flags, rows 0 to 6 by addresses 0 to 1024, where 1 marks a filled cell.
        ' The flash mask puts 1 into row 0 at addresses 98–262 and 333–1023 before reading, so
        ' those start flagged like received ones.
        Dim iNums(6, 1024) As Integer

        ' Text of the last row-address pair stored, such as "2-106", shown in the wait dialog.
        Dim piRcvAdrMax As String

        Dim iRcvNums As Integer
        Dim iRcvValues(100) As Integer

        Dim iFlag(100) As Integer

        If cVlc.OpenPort(gComPort) = False Then GoTo SUB_EXIT

        MsgInfomation(frmAlarmStr(71))

        ' 7168 equals 7 × 1024, the row and address span of iNums, and is the progress range;
        ' SetProgress later receives lRcd + 1.
        gWaitDlg.Initialize(frmAlarmStr(1), 7168)

        miFtype = -1
        ' Polls until readFirstFtype returns something other than -1; the only way out before a
        ' type arrives is cancelling the wait dialog (miState nonzero).
        Do While miFtype = -1
            If gWaitDlg.miState <> 0 Then GoTo SUB_EXIT
            miFtype = cVlc.readFirstFtype()
        Loop

        Select Case miFtype
            ' Only frame types 56 and 72 continue; any other shows an error message and ends the
            ' read.
            Case 56, 72
                'OK
            Case Else
                MsgInfomation(frmAlarmStr(62))
                GoTo SUB_EXIT
        End Select

        ' The accepted type is set on the link before any data is read.
        cVlc.VlcSetCommType(miFtype)

        '==============================================================================================
        ' アドレスの設定
        '==============================================================================================
        ' Flashの有効アドレス設定
        Call SetFlashInfoMaskDrive(iNums)

        '==============================================================================================
        '   カスタムアドレスの読込
        '==============================================================================================
        Do
            'アドレス数
            lRcd = 0

            ' Each pass resets lRcd, reads whatever batch is waiting and skips decoding when tData
            ' comes back as Nothing, so an empty poll only refreshes the dialog text.
            cVlc.readBuf(tData)
            gWaitDlg.lblMsg.Text = MakeStr(frmAlarmStr(66), piRcvAdrMax, getEmptyMax(iNums))

            If Not VB.IsNothing(tData) Then
                Call VlcSutData2Drive(iNums, iFlash, tData, piRcvAdrMax)
            End If

            ' VclJudgeCommFin decides completion from the flag grid; lRcd is handed to it first
            ' and then drives the progress bar.
            If VclJudgeCommFin(iNums, lRcd, 6) = True Then Exit Do

            gWaitDlg.SetProgress(lRcd + 1)
            ' The DoEvents below keeps the dialog responsive between polls, so a cancel can be
            ' seen here.
            If gWaitDlg.miState <> 0 Then GoTo SUB_EXIT

            '画面を再描画
            System.Windows.Forms.Application.DoEvents()
        Loop

        '==============================================================================================
        '==============================================================================================
        For lRcd = 0 To 99
            ' All 100 flags are set and the values are row 0, addresses 0–99, of iFlash.
            iFlag(lRcd) = 1
            iRcvValues(lRcd) = (iFlash(0, lRcd))
        Next lRcd

        cVlc.VlcSutSetInfo(iFlag, iRcvValues, iRcvNums)

        ' These three lines (ROM, parameter type, read time) appear at A1 in Excel and as the
        ' first CSV lines.
        gsUnitInfo(0, 0) = "ROM:" & gsCrRomType & " REV:" & gsCrRevType & " SUM:" & gsCrRomSum
        gsUnitInfo(1, 0) = "PARA:" & gsCrUnitType
        gsUnitInfo(2, 0) = Today & " " & TimeOfDay

SUB_EXIT:
        gWaitDlg.CloseEx()
        cVlc.ClosePort()
        ' The form is re-enabled whichever path reached SUB_EXIT.
        Me.Enabled = True

        Me.Activate()

    End Sub

    ''' <summary>
    ''' Sets row 0 to 1 for addresses 98–262 and 333–1023, leaving 0–97 and 263–332 untouched; the
    ''' function has no return type and returns Nothing.
    ''' </summary>
    Public Function SetFlashInfoMaskDrive(ByRef iFlash(,) As Integer)

        Dim i As Integer

        ' 計器ステータス関連
        For i = 98 To 262
            iFlash(0, i) = 1
        Next i
        ' パラメータ情報関連
        For i = 333 To 1023
            iFlash(0, i) = 1
        Next i

    End Function

    ' %%%%%%%%%%%%%%%%%%%%%%%%
    ' データ設定
    ' %%%%%%%%%%%%%%%%%%%%%%%%
    Private Sub VlcSutData2Drive(ByVal iNums As Object, ByVal lValues As Object, ByVal tData As Object, ByRef piRcvAdrMax As Object)

        ' Only entries with a nonzero bFtype and an sEcode of four spaces are decoded. Word 0
        ' carries the start address in its low 11 bits and the row in bits 12–15; words 1 to 7 are
        ' the values of seven consecutive addresses.
        Dim lIdx As Integer
        Dim iCnt As Integer
        Dim iAddr As Integer
        Dim lRow As Long
        Dim iAdr As Integer
        Const MASK_ADDR As Integer = 2047S

        For lIdx = 0 To tData.GetUpperBound(0)

            ' 応答データがアドレス指定受領の場合
            If (tData(lIdx).bFtype <> 0) And (tData(lIdx).sEcode = "    ") Then
                ' 0.1h毎のドライブ数のアドレス
                iAddr = ((tData(lIdx).iWd(0)) And MASK_ADDR)

                ' Example: word 0 = &H2064 gives address &H064 = 100 and row 2, so words 1–7 go to
                ' row 2, addresses 100–106, and piRcvAdrMax ends as "2-106".
                lRow = ((tData(lIdx).iWd(0)) >> 12) And &HF

                For iCnt = 0 To 6
                    iAdr = iAddr + iCnt
                    ' Addresses past 1023 are dropped: a batch starting at 1020 stores only
                    ' 1020–1023.
                    If (iAdr < 1024) Then

                        ' Flag and value are written together, so each cell flagged here holds the
                        ' value just received.
                        iNums(lRow, iAdr) = 1
                        lValues(lRow, iAdr) = tData(lIdx).iWd(iCnt + 1)

                        piRcvAdrMax = CStr(lRow) & "-" & iAdr

                    End If

                Next iCnt

            End If

        Next lIdx

    End Sub

    Private Sub cmdReadDriveInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReadDriveInfo.Click


        ' The Excel option picks the workbook export; otherwise CSV is written.
        If _optExcel_1.Checked Then
            Call cmdReadDriveInfoExcel()
        Else
            Call cmdReadDriveInfoCsv()
        End If

    End Sub

    ''' <summary>
    ''' Returns False when the file name comes back empty (it is cleared before the dialog opens, so
    ''' a cancel leaves it blank) or on any error; otherwise the chosen path goes to sStr.
    ''' </summary>
    Private Function getSaveFileCsv(ByRef sStr As String) As Boolean

        On Error GoTo ErrorHandler

        Dim fIsOK As Boolean

        Dim sPhyDiskPath As String
        Dim aPhyDiskPathH() As String

        With dlgSaveFileSave
            .InitialDirectory = msFileOpenCurDir
            .FileName = ""
            .DefaultExt = "csv"
            .Filter = " csv file(*.csv)| *.csv"
            .OverwritePrompt = True
            .ShowDialog()

            fIsOK = True
            If .FileName = "" Then
                fIsOK = False
            End If

        End With

        If dlgSaveFileSave.FileName <> "" Then
            sStr = dlgSaveFileSave.FileName
            sPhyDiskPath = dlgSaveFileSave.FileName
            ' Mono's "/" is split as "\", as in ReadProfile.
            aPhyDiskPathH = Split(sPhyDiskPath.Replace("/", "\"), "\")

            ' Slashes become backslashes before splitting, and dropping the last piece removes the
            ' file name, so "C:\data\out.csv" leaves "C:\data" as the next start folder.
            ReDim Preserve aPhyDiskPathH(aPhyDiskPathH.GetUpperBound(0) - 1)
            msFileOpenCurDir = Join(aPhyDiskPathH, "\")

        End If

        getSaveFileCsv = fIsOK

        Exit Function

ErrorHandler:

        getSaveFileCsv = False

    End Function
    ' 配列の初期化
    Private Sub setAryNumDriveInfo()
        ' Five setting rows are cleared to "", lMeaData gets 4 columns so WriteCsv takes its
        ' four-column branch, and the time and flash buffers are sized by the DRIVE_INFO
        ' constants.
        Dim lIdx As Integer

        MEA_SETTING_MAX = 4
        MEA_DATA_NUM = 5

        ReDim sMeaSetting(MEA_SETTING_MAX, 0)

        For lIdx = 0 To sMeaSetting.GetUpperBound(0)
            sMeaSetting(lIdx, 0) = ""
        Next lIdx

        ReDim lMeaData(DRIVE_INFO_DATA_TOTAL - 1, 3)
        ' This seven-column name row is replaced when setDriveInfo runs.
        ReDim sDataName(0 To 0, 0 To MEA_DATA_NUM + 1)

        ReDim iFlashBuf(DRIVE_INFO_FLASH_SIZE_WD - 1, 0)

        ReDim lAryTime(DRIVE_INFO_DATA_TOTAL - 1, 0)
    End Sub

    Private Sub setDriveInfo()

        ' ReDim without Preserve drops earlier names, leaving five: the time header and four data
        ' names, matching the four-column CSV branch that reads sDataName(0,0) to (0,4). Running
        ' setAryNumDriveInfo afterwards would wipe them.
        ReDim sDataName(0, 4)

        sDataName(0, 0) = "Drive time[h]"
        sDataName(0, 1) = "Average speed[min-1]"
        sDataName(0, 2) = "Motor thermo temp.[deg.]"
        sDataName(0, 3) = "Fin thermo temp.[deg.]"
        sDataName(0, 4) = "Power number[times]"

    End Sub

    ''' <summary>
    ''' Times go in column A and measurement columns from column B, both from row 14, one row below
    ''' the names at A13.
    ''' </summary>
    Private Sub WriteExcelMeaData(ByRef exl As Excel.Worksheet, ByRef lAryTime(,) As Integer, ByRef lAryData(,) As Integer)

        '時間
        cExl.writeRangeLng(exl, lAryTime, "A14")

        '計測データ
        cExl.writeRangeLng(exl, lAryData, "B14")

    End Sub

    Private Sub WriteExcelEnd()
        cExl.VisibleEnb()
        cExl.EndApp()
    End Sub

    ''' <summary>
    ''' Passes the block anchored at A13 (name row plus data), its size lRows by lCols, sTimeLabel
    ''' and a "time[ms]" label to writeGraph2, then sets a colour and weight for each of the first
    ''' MEA_DATA_NUM lines.
    ''' </summary>
    Private Sub WriteExcelGraph(ByRef exl As Excel.Worksheet, ByRef lRows As Integer, ByRef lCols As Integer, ByVal sTimeLabel As String)
        Dim graph
        Dim iGrpRow As Short

        Dim iColor(20) As Integer
        Dim lGraphLineColor() As Integer
        Dim lGraphLineWeight() As Integer

        'データシートのデータに基づきグラフを作成する。
        graph = cExl.writeGraph2(exl, "A13", lRows, lCols, sTimeLabel, "time[ms]")

        ReDim lGraphLineColor(MEA_DATA_NUM - 1)
        ReDim lGraphLineWeight(MEA_DATA_NUM - 1)

        ' Colours are Excel BGR values, which is why &HFF0000 is blue and &HFF red; with
        ' MEA_DATA_NUM at 5 only the first five are used.
        iColor(0) = &HFF0000 '青
        iColor(1) = &HFF '赤
        iColor(2) = &HFF00 '緑
        iColor(3) = &H80000012
        iColor(4) = &HFF00FF
        iColor(5) = &HC0C000
        iColor(6) = &H4080

        For iGrpRow = 0 To MEA_DATA_NUM - 1
            lGraphLineColor(iGrpRow) = iColor(iGrpRow)
        Next iGrpRow

        ' Every line gets the same weight value.
        For iGrpRow = 0 To MEA_DATA_NUM - 1
            lGraphLineWeight(iGrpRow) = -4138
        Next iGrpRow

        '''''''''''''''''''''''''''''''''''''''''
        'グラフラインのカラー＆スタイル設定
        '''''''''''''''''''''''''''''''''''''''''
        cExl.writeGraphLineSet(graph, lGraphLineColor, lGraphLineWeight)

    End Sub

    ''' <summary>
    ''' Unit info goes at A1, the settings at A5 (five rows after setAryNumDriveInfo, so A5–A9) and
    ''' the column names at A13.
    ''' </summary>
    Private Sub WriteExcelMeaDataInfo(ByRef exl As Excel.Worksheet)

        Dim sStr(3, 0) As String

        cExl.writeRangeStr(exl, gsUnitInfo, "A1")
        ' 計測条件の設定
        cExl.writeRangeStr(exl, sMeaSetting, "A5")
        cExl.writeRangeStr(exl, sDataName, "A13")

    End Sub

    ''' <summary>
    ''' Rows 0 to iDataNum inclusive are written, so iDataNum is the last index, not a count. Output
    ''' mode replaces an existing file; on any error a message is shown, the file closed and False
    ''' returned.
    ''' </summary>
    Public Function WriteCsv(ByVal sFileName As String, ByVal iDataNum As Short) As Boolean

        On Error GoTo ErrorHandler

        Dim iFileNum As Short
        Dim iCnt As Short

        iFileNum = FreeFile()

        'ファイルオープン
        FileOpen(iFileNum, sFileName, OpenMode.Output)

        For iCnt = 0 To gsUnitInfo.GetUpperBound(0)
            '計測条件の設定
            PrintLine(iFileNum, gsUnitInfo(iCnt, 0))
        Next iCnt

        For iCnt = 0 To sMeaSetting.GetUpperBound(0)
            '計測条件の設定
            PrintLine(iFileNum, sMeaSetting(iCnt, 0))
        Next iCnt

        ' 計測データ 
        Select Case lMeaData.GetUpperBound(1) + 1

            ' The branch follows the column count N of lMeaData: each row has N + 1 fields, the
            ' time from lAryTime then N values, under sDataName(0,0) to (0,N). After
            ' setAryNumDriveInfo N is 4, giving five fields; counts outside 3 to 8 write no header
            ' or data.
            Case 3
                PrintLine(iFileNum, sDataName(0, 0) & msDelimiter & sDataName(0, 1) & msDelimiter & sDataName(0, 2) & msDelimiter & sDataName(0, 3))
                For iCnt = 0 To iDataNum
                    PrintLine(iFileNum, lAryTime(iCnt, 0) & msDelimiter & lMeaData(iCnt, 0) & msDelimiter & lMeaData(iCnt, 1) & msDelimiter & lMeaData(iCnt, 2))
                Next

            Case 4
                PrintLine(iFileNum, sDataName(0, 0) & msDelimiter & sDataName(0, 1) & msDelimiter & sDataName(0, 2) & msDelimiter & sDataName(0, 3) & msDelimiter & sDataName(0, 4))
                For iCnt = 0 To iDataNum
                    PrintLine(iFileNum, lAryTime(iCnt, 0) & msDelimiter & lMeaData(iCnt, 0) & msDelimiter & lMeaData(iCnt, 1) & msDelimiter & lMeaData(iCnt, 2) & msDelimiter & lMeaData(iCnt, 3))
                Next

            Case 5

                PrintLine(iFileNum, sDataName(0, 0) & msDelimiter & sDataName(0, 1) & msDelimiter & sDataName(0, 2) & msDelimiter & sDataName(0, 3) & msDelimiter & sDataName(0, 4) & msDelimiter & sDataName(0, 5))

                For iCnt = 0 To iDataNum
                    PrintLine(iFileNum, lAryTime(iCnt, 0) & msDelimiter & lMeaData(iCnt, 0) & msDelimiter & lMeaData(iCnt, 1) & msDelimiter & lMeaData(iCnt, 2) & msDelimiter & lMeaData(iCnt, 3) & msDelimiter & lMeaData(iCnt, 4))
                Next

            Case 6

                PrintLine(iFileNum, sDataName(0, 0) & msDelimiter & sDataName(0, 1) & msDelimiter & sDataName(0, 2) & msDelimiter & sDataName(0, 3) & msDelimiter & sDataName(0, 4) & msDelimiter & sDataName(0, 5) & msDelimiter & sDataName(0, 6))

                For iCnt = 0 To iDataNum
                    PrintLine(iFileNum, lAryTime(iCnt, 0) & msDelimiter & lMeaData(iCnt, 0) & msDelimiter & lMeaData(iCnt, 1) & msDelimiter & lMeaData(iCnt, 2) & msDelimiter & lMeaData(iCnt, 3) & msDelimiter & lMeaData(iCnt, 4) & msDelimiter & lMeaData(iCnt, 5))
                Next

            Case 7

                PrintLine(iFileNum, sDataName(0, 0) & msDelimiter & sDataName(0, 1) & msDelimiter & sDataName(0, 2) & msDelimiter & sDataName(0, 3) & msDelimiter & sDataName(0, 4) & msDelimiter & sDataName(0, 5) & msDelimiter & sDataName(0, 6) & msDelimiter & sDataName(0, 7))

                For iCnt = 0 To iDataNum
                    PrintLine(iFileNum, lAryTime(iCnt, 0) & msDelimiter & lMeaData(iCnt, 0) & msDelimiter & lMeaData(iCnt, 1) & msDelimiter & lMeaData(iCnt, 2) & msDelimiter & lMeaData(iCnt, 3) & msDelimiter & lMeaData(iCnt, 4) & msDelimiter & lMeaData(iCnt, 5) & msDelimiter & lMeaData(iCnt, 6))
                Next

            Case 8

                PrintLine(iFileNum, sDataName(0, 0) & msDelimiter & sDataName(0, 1) & msDelimiter & sDataName(0, 2) & msDelimiter & sDataName(0, 3) & msDelimiter & sDataName(0, 4) & msDelimiter & sDataName(0, 5) & msDelimiter & sDataName(0, 6) & msDelimiter & sDataName(0, 7) & msDelimiter & sDataName(0, 8))

                For iCnt = 0 To iDataNum
                    PrintLine(iFileNum, lAryTime(iCnt, 0) & msDelimiter & lMeaData(iCnt, 0) & msDelimiter & lMeaData(iCnt, 1) & msDelimiter & lMeaData(iCnt, 2) & msDelimiter & lMeaData(iCnt, 3) & msDelimiter & lMeaData(iCnt, 4) & msDelimiter & lMeaData(iCnt, 5) & msDelimiter & lMeaData(iCnt, 6) & msDelimiter & lMeaData(iCnt, 7))
                Next

        End Select

        FileClose(iFileNum)
        FreeFile()

        Return True

ErrorHandler:
        MsgBox("File error", MsgBoxStyle.Exclamation, "File error message")
        WriteCsv = False

        FileClose(iFileNum)
        FreeFile()

    End Function

    ''' <summary>
    ''' Uses the same response filter as VlcSutData2Drive, but takes all of word 0 as the address
    ''' and stores into one-dimensional arrays offset by 100: for a batch at 98, addresses 98 and 99
    ''' map to -2 and -1 and are skipped, and 100 lands at index 0.
    ''' </summary>
    Private Sub VlcSutData2AHis(ByVal iNums As Object, ByVal lValues As Object, ByVal tData As Object)

        Dim lIdx As Integer
        Dim iCnt As Integer
        Dim iAddr As Integer

        Dim iArryNo As Integer
        Dim iIdx As Integer
        Const MASK_ADDR As Integer = &H7FF

        For lIdx = 0 To tData.GetUpperBound(0)

            ' 応答データがアドレス指定受領の場合
            If (tData(lIdx).bFtype <> 0) And (tData(lIdx).sEcode = "    ") Then
                ' 0.1h毎のドライブ数のアドレス
                iAddr = ((tData(lIdx).iWd(0)))

                For iCnt = 0 To 6
                    iArryNo = iAddr + iCnt
                    iIdx = iArryNo - 100

                    ' The bound check uses iNums only, so lValues must be at least as long; iNums
                    ' records the index itself rather than a flag.
                    If (0 <= iIdx) And (iIdx <= iNums.GetUpperBound(0)) Then
                        iNums(iIdx) = iIdx
                        lValues(iIdx) = tData(lIdx).iWd(iCnt + 1)
                    End If

                Next iCnt

            End If

        Next lIdx

    End Sub

    Private Function GetEHUType() As Short

        ' Characters 3 and 4 of gsCrRomType select the type; any other pair leaves the result at
        ' 0, the default for Short.
        Select Case Mid(gsCrRomType, 3, 2)
            Case "06"
                GetEHUType = EHU_40
            Case "10"
                GetEHUType = EHU_R40
        End Select

    End Function

    Public Function CommGetAlarmName(ByRef lAlmNum As Integer) As String
        Dim sAlarmName As String

        ' ECO, SUT, MC and NECO look up only the last two decimal digits (1234 becomes 34); IMS,
        ' AKZ and DPSL use the whole number. An unmatched type returns Nothing.
        Select Case giCommType
            Case COMM_TYPE_ECO
                sAlarmName = cAlarmDef.getTypeAlarmEco(giCrAppNum, gsCrRevType, CType(Val(CStr(lAlmNum Mod 100)), Short))

            Case COMM_TYPE_SUT

                sAlarmName = cAlarmDef.getTypeAlarmSUT(giCrAppNum, gsCrRevType, CType(Val(CStr(lAlmNum Mod 100)), Short))

            Case COMM_TYPE_MC

                ' For MC, app numbers 4 and 1 pass through and every other value uses 3, all
                ' through the SUT lookup.
                If giCrAppNum = 4 Then
                    sAlarmName = cAlarmDef.getTypeAlarmSUT(4, gsCrRevType, CType(Val(CStr(lAlmNum Mod 100)), Short))
                ElseIf giCrAppNum = 1 Then
                    sAlarmName = cAlarmDef.getTypeAlarmSUT(1, gsCrRevType, CType(Val(CStr(lAlmNum Mod 100)), Short))
                Else
                    sAlarmName = cAlarmDef.getTypeAlarmSUT(3, gsCrRevType, CType(Val(CStr(lAlmNum Mod 100)), Short))
                End If


            Case COMM_TYPE_NECO
                ' NECO passes 0 as the app number instead of giCrAppNum.
                sAlarmName = cAlarmDef.getTypeAlarmNEco(0, gsCrRevType, CType(Val(CStr(lAlmNum Mod 100)), Short))

            Case COMM_TYPE_IMS
                sAlarmName = (cAlarmDef.getTypeAlarmIMS(giCrAppNum, gsCrRevType, CType(Val(CStr(lAlmNum)), Short)))

            Case COMM_TYPE_AKZ
                sAlarmName = cAlarmDef.getTypeAlarmAkz(giCrAppNum, gsCrRevType, CType(Val(CStr(lAlmNum)), Short))

            Case COMM_TYPE_DPSL
                sAlarmName = cAlarmDef.getTypeAlarmDPSL(giCrAppNum, gsCrRevType, CType(Val(CStr(lAlmNum)), Short))
        End Select

        CommGetAlarmName = sAlarmName

    End Function

End Class
