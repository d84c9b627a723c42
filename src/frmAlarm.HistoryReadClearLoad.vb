' Reads a unit's present information and ten alarm records into three grids, and clears those
' records from the unit's EE. cmdRead_Click reads either over the serial port or over
' visible-light communication (VLC), and picks the grid layout and record length from giCommType.
' The VLC paths poll buffered frames in loops and set a 1 in iNums for each word or item received
' until all have arrived. VLC_ALM_HIS_TOTAL and VLC_ALM_ITEM_TOTAL must be set by ReadAlarmVlcAkz
' before getReadAlarmCount runs, and field p carries the record index from one frame to the next.
' Each button handler disables this form and frmWarn, then re-enables both at its ExitHandler
' label.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmAlarm
    Inherits System.Windows.Forms.Form

    'iniファイル
    Private p As Integer

    ''' <summary>
    ''' Clears only AKZ units: after confirmation, it switches the unit to SPE mode, writes 0 to
    ''' every address from adrst to adred inclusive, writes a checksum in standard mode only, then
    ''' leaves SPE mode.
    ''' </summary>
    Private Sub cmdAlarmClr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlarmClr.Click
        Dim adrst As Short          'EEのスタートアドレス
        Dim adred As Short          'EEのエンドアドレス
        Dim i As Short              'ループインデックス
        Dim s As String             '警告メッセージ

        '消去の警告
        If MsgQuestion(frmAlarmStr(44)) = MsgBoxResult.No Then Exit Sub

        ' Disabling both forms keeps their buttons from starting a second exchange while the
        ' dialogs and port are busy.
        Me.Enabled = False     'コマンドボタンイベントの禁止
        frmWarn.Enabled = False

        '単位情報要求(ポートは閉じて戻る)
        If CommHyb.getUnitInfo() = frmCommu.comResult.rcvack Then

            '選択領域の判定
            If giCommType <> COMM_TYPE_AKZ Then

                '比較再生モデルより選択してください
                s = MakeStr(frmAlarmStr(43), "Type:" + gsCrRomType + "-" + gsCrRevType, 0)
                ' Other unit types only get this message, and control falls through to ExitHandler
                ' without any write.
                MsgInfomation(s)

            Else
                '通信ポートＯＰＥＮ
                If frmCommu.comOpen(gComPort) <> 0 Then GoTo ExitHandler
                'モード設定(SPEモード)
                If CommHyb.CommSetSpeMode(True) = frmCommu.comResult.rcvack Then
                    'データ読込
                    Select Case giCrAppNum
                        ' The address range depends on the brand mode: standard, CNR, or the
                        ' LNDS/tank-pressure group, which shares one range.
                        Case BRAND_MODE.MODE_STD ' 標準モード
                            adrst = stdOilCon.ADR_EE_ALARM_CODE0
                            adred = stdOilCon.ADR_EE_ALARM_COMP_T
                        Case BRAND_MODE.MODE_CNR  ' CNR20/508
                            adrst = stdOilCon.ADR9_EE_ALARM_HISTORY_NO
                            adred = stdOilCon.ADR9_EE_ERRREC_END

                        Case BRAND_MODE.MODE_LNDS, BRAND_MODE.MODE_NRP1, BRAND_MODE.MODE_NRP2 'LNDSモード, タンク内圧モード
                            adrst = stdOilCon.ADR10_EE_ALARM_HISTORY_NO
                            adred = stdOilCon.ADR10_EE_ERRREC_END


                    End Select

                    ' The bar's maximum is adred - adrst, while the loop writes adred - adrst + 1
                    ' addresses. For example, 100 to 150 gives 51 writes with progress 0 to 50, so
                    ' the bar fills exactly on the last write.
                    gWaitDlg.Initialize(frmAlarmStr(38), adred - adrst)
                    gWaitDlg.cmdCancelVisible(False)
                    gWaitDlg.Show()
                    For i = adrst To adred
                        ' Any write without an ack stops the clear at ExitHandler, and the
                        ' completion message is not shown.
                        If CommHyb.CommSetParaData(i, 0) <> frmCommu.comResult.rcvack Then GoTo ExitHandler
                        gWaitDlg.SetProgress(i - adrst)
                    Next
                    'チェックサム
                    If giCrAppNum = BRAND_MODE.MODE_STD Then
                        ' The checksum is rewritten from adrst, and only for the standard mode's
                        ' range.
                        If CommHyb.CommSetSum(adrst, giCrAppNum) <> frmCommu.comResult.rcvack Then GoTo ExitHandler
                    End If
                    '有効化
                    If CommHyb.CommSetSpeMode(False) <> frmCommu.comResult.rcvack Then GoTo ExitHandler

                    MsgInfomation(frmAlarmStr(37))        '消去完了
                End If
            End If

        End If

' Every path, success or failure, ends here, so the dialog and port are closed and both forms are
' enabled again.
ExitHandler:
        gWaitDlg.CloseEx() : frmCommu.comClose()
        Me.Enabled = True      'コマンド可能
        frmWarn.Enabled = True
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Reads the present information and the ten alarm records of the unit into the grids, and for
    ''' the AKZ units 9 to 12 the ten warning records into frmWarn, then shows the result controls.
    ''' In VLC mode the unit sends its history while its send button is held: the AKZ units their
    ''' alarm or warning records item by item (ReadAlarmVlcAkz), the others the records by address
    ''' (ReadAlarmVlcSut), which then take the serial path's conversions.
    ''' </summary>
    Private Sub cmdRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRead.Click
        Dim i As Short              'ループインデックス
        Dim r As Short              '表示項目
        Dim ANo As Short            '通信定数
        Dim lData() As Integer      '通信データ
        Dim sData() As String       '表示文字列
        Dim lValues() As Integer    '可視光通信の警報履歴データ

        Me.Enabled = False     'コマンドボタンイベントの禁止
        frmWarn.Enabled = False

        ' In VLC mode the port is opened and the loop below waits for a product frame. That frame
        ' sets miFtype, which later chooses the VLC read path.
        If gbVlcMode Then
            '製品情報(可視光通信)
            If cVlc.OpenPort(gComPort) = False Then GoTo ExitHandler
            MsgInfomation(frmAlarmStr(70))
            gWaitDlg.Initialize(frmAlarmStr(1), 10)
            ' DoEvents keeps the wait dialog responsive, so its cancel can set miState to a
            ' nonzero value and end the wait.
            Do Until cVlc.readProductForAlarmHistory(miFtype)
                If gWaitDlg.miState <> 0 Then GoTo ExitHandler
                Application.DoEvents()
            Loop
            cVlc.VlcSetCommType(miFtype)
        Else
            '単位情報要求(ポートは閉じて戻る)
            If CommHyb.getUnitInfo() <> frmCommu.comResult.rcvack Then GoTo ExitHandler
            ' The port is opened again here because getUnitInfo closes it.
            If frmCommu.comOpen(gComPort) <> 0 Then GoTo ExitHandler
        End If

        '機種ごとの表示項目と警報履歴データ数
        Call setInitFlexGrid()
        ' iCommDataTotal is the highest word index of one record, because each record is handled
        ' as iCommDataTotal + 1 words.
        Select Case giCommType
            Case COMM_TYPE_SUT
                iCommDataTotal = COMM_DATA_TOTAL_SUT
            Case COMM_TYPE_ECO
                iCommDataTotal = COMM_DATA_TOTAL_ECO
                ' Revisions are compared as numbers through cnvRev2Num, so ECO units at or above
                ' ECO_REV_HISTORY2 get the longer record.
                If CommHyb.cnvRev2Num(gsCrRevType) >= CommHyb.cnvRev2Num(CStr(ECO_REV_HISTORY2)) Then iCommDataTotal = COMM_DATA_TOTAL_ECO2
            Case COMM_TYPE_AKZ
                Call setInitAkzFlexGrid()
                Select Case giCrAppNum
                    Case BRAND_MODE.MODE_CNR
                        iCommDataTotal = COMM_DATA_TOTAL_AKZ9
                    Case BRAND_MODE.MODE_LNDS, BRAND_MODE.MODE_NRP1, BRAND_MODE.MODE_NRP2
                        iCommDataTotal = COMM_DATA_TOTAL_AKZ10
                    Case Else
                        iCommDataTotal = COMM_DATA_TOTAL_AKZ
                End Select
            Case COMM_TYPE_IMS
                Call setInitImsFlexGrid()
                iCommDataTotal = COMM_DATA_TOTAL_IMS
            Case COMM_TYPE_MC
                iCommDataTotal = COMM_DATA_TOTAL_MC_SUT
            Case COMM_TYPE_NECO
                If GetEHUType() = EHU_R40 Then Call setInitNEcoRFlexGrid() Else Call setInitNEcoFlexGrid()
                iCommDataTotal = COMM_DATA_TOTAL_NECO
            Case COMM_TYPE_DPSL
                Call setInitDpslFlexGrid()
                iCommDataTotal = COMM_DATA_TOTAL_DPSL
        End Select

        ' The AKZ VLC path fills the grids itself and jumps to ShowResult, skipping the present
        ' information, the per-record loop and the pump capacity. The SUT/ECO path only fills
        ' lValues and then goes through the serial path's conversions.
        If gbVlcMode Then
            '警報履歴(可視光通信)
            Select Case miFtype
                Case clsCommVlc.F_TYPE.AKZ_ALARM_HIS, clsCommVlc.F_TYPE.AKZ_WARN_HIS
                    If ReadAlarmVlcAkz() = False Then GoTo ExitHandler
                    GoTo ShowResult
                Case clsCommVlc.F_TYPE.SUT_ALARM_HIS, clsCommVlc.F_TYPE.ECO_ALARM_HIS
                    If ReadAlarmVlcSut(lValues) = False Then GoTo ExitHandler
                Case Else
                    MsgInfomation(frmAlarmStr(62))
                    GoTo ExitHandler
            End Select
        End If

        gWaitDlg.Initialize(frmAlarmStr(1), 10)
        gWaitDlg.cmdCancelVisible(False)
        gWaitDlg.Show()

        '現在情報
        If gbVlcMode Then
            ' In VLC mode the present information is a three-element array, so the COMM_PRE_
            ' indices read below must lie within 0 to 2.
            lData = New Integer() {CInt(cVlc.VlcGetTRevMade()), CInt(cVlc.VlcGetTTimeMade()), CInt(cVlc.VlcGetBcnt())}
        ElseIf ReadAlarm(0, lData) <> 1 Then
            GoTo ExitHandler
        End If
        flxPresentInfo(COL_PRE_DATA, PRE_POWER_ON_COUNT).Value = CStr(lData(COMM_PRE_POWER_ON_COUNT))
        flxPresentInfo(COL_PRE_DATA, PRE_SUM_REV_MADE).Value = CStr(lData(COMM_PRE_SUM_REV_POWER_ON))
        flxPresentInfo(COL_PRE_DATA, PRE_SUM_TIME_MADE).Value = CStr(lData(COMM_PRE_SUM_TIME_POWER_ON))
        flxPresentInfo(COL_PRE_DATA, PRE_PROGRAM_ID).Value = gsCrRomType
        flxPresentInfo(COL_PRE_DATA, PRE_PROGRAM_VERSION).Value = gsCrRevType
        flxPresentInfo(COL_PRE_DATA, PRE_CHECK_SUM).Value = gsCrRomSum
        flxPresentInfo(COL_PRE_DATA, PRE_PARAMETER_NUMBER).Value = gsCrUnitType
        flxPresentInfo(COL_PRE_DATA, PRE_DATE).Value = CStr(Today)
        flxPresentInfo(COL_PRE_DATA, PRE_TIME).Value = CStr(TimeOfDay)

        '警報画面(AKZ9-12)
        If SaveWarnEnb() Then
            frmWarn.Show()
            frmWarn.ClearFlxWarnInfo()
        End If

        '警報履歴 10件
        For i = 0 To 9
            If gbVlcMode Then
                ReDim lData(iCommDataTotal)
                ' Each VLC record is a slice of lValues. For example, with iCommDataTotal = 20 the
                ' record i = 3 is words 63 to 83, copied into lData(0..20).
                Array.Copy(lValues, i * (iCommDataTotal + 1), lData, 0, iCommDataTotal + 1)
            ElseIf giCommType = COMM_TYPE_AKZ Then
                ' AKZ record numbers start at giCrAppNum * AKZ_SERIES and run with the 0-based i,
                ' while other units use 1 to 10. ANo is reused for the warning read below.
                ANo = giCrAppNum * cAlarmDef.AKZ_SERIES + i
                If ReadAlarmAkz(ANo, lData) <> 1 Then GoTo ExitHandler
            Else
                ANo = i + 1
                If ReadAlarm(ANo, lData) <> 1 Then GoTo ExitHandler
            End If
            sData = convAlarmInfo(lData, i)
            flxAlarmName(COL_AN_NAME, i + 1).Value = CommGetAlarmName(lData(0))
            ' A record without an alarm code shows "Normal", as frmWarn shows an empty warning.
            For r = 1 To ALM_INFO_TOTAL
                ' sData(0) holds the alarm code. With code 0, row 1 shows the normal text and
                ' every other row shows the no-data text.
                If CShort(sData(0)) = 0 Then
                    flxAlarmInfo(COL_ALM_FIX_DATA + i, r).Value = IIf(r = 1, STR_SYSTEM_NORMAL, STR_NO_DATA)
                ElseIf sData(r) = "" Then
                    flxAlarmInfo(COL_ALM_FIX_DATA + i, r).Value = STR_NO_DATA
                Else
                    flxAlarmInfo(COL_ALM_FIX_DATA + i, r).Value = sData(r)
                End If
            Next r

            If SaveWarnEnb() Then
                ' The warning record uses the same number as the alarm record just read, and it
                ' overwrites lData and sData.
                If ReadWarnAkz(ANo, lData) <> 1 Then GoTo ExitHandler
                sData = convWarnInfoAKZ9(lData, i)
                frmWarn.setFlxWarnName(i, cAlarmDef.getTypeWarnAkz(giCrAppNum, gsCrRevType, lData(0)))
                frmWarn.setFlxWarnInfo(i, sData)
            End If
            gWaitDlg.SetProgress(i + 1)
        Next i

        'ポンプ容量 [0.01cc/rev] → [cc/rev]
        mdPumpCapaL = giPumpCapaL / 100
        mdPumpCapaH = giPumpCapaH / 100

' Both the AKZ VLC path and the full serial/SUT path reach the display setup here.
ShowResult:
        Call ReadTroubleDefFile()
        Call setCtrlDisp(True)
        Call FormFlexible()    '大きくなった画面を作業領域の中央へ

ExitHandler:
        gWaitDlg.CloseEx() : frmCommu.comClose()
        ' The VLC port is closed separately from the serial port.
        If gbVlcMode Then cVlc.ClosePort()
        Me.Enabled = True      'コマンド可能
        frmWarn.Enabled = True
        Me.Activate()
    End Sub

    ''' <summary>
    ''' VLC, AKZ units: the ten alarm (frame type 3) or warning (4) records, each item a word as the
    ''' definition file of the ROM type places it, into the grids and the names; False on cancel.
    ''' </summary>
    Private Function ReadAlarmVlcAkz() As Boolean
        Dim tData() As typVLCdata
        Dim sAlarmName(VLC_ALM_AKZ_HIS_TOTAL - 1) As String
        Dim n As Integer

        ' The frame type selects the alarm or warning definition file. The ini key ends with the
        ' first four characters of gsCrRomType.
        If miFtype = EnumFtypeLorvirioAkz.piCapa Then
            ReadDefFile(prof.ReadValue("VlcAlarmDefFile", "sVlcAlarmDefFile" & VB.Left(gsCrRomType, 4)))
        Else
            ReadDefFile(prof.ReadValue("VlcWarningDefFile", "sVlcWarningDefFile" & VB.Left(gsCrRomType, 4)))
        End If
        ' mi receives the item layout used by Vlc2DataSingle and cnvData2Str; mi.iItems sets the
        ' width of iNums.
        cMDI.getMeaDataInfo(mi.iNum, mi.sName, mi.dMul, mi.iSpe, mi.iGraphSave, mi.iScale, mi.sUnit, mi.iItems)
        ' These totals must be set before getReadAlarmCount runs, because it loops over them.
        VLC_ALM_HIS_TOTAL = VLC_ALM_AKZ_HIS_TOTAL
        VLC_ALM_ITEM_TOTAL = mi.iItems
        Dim iNums(VLC_ALM_HIS_TOTAL - 1, VLC_ALM_ITEM_TOTAL - 1) As Integer
        Call setInitVlcAkzFlexGrid()

        ' The bar counts received items, for example 10 records × 8 items = 80.
        gWaitDlg.Initialize(frmAlarmStr(1), VLC_ALM_HIS_TOTAL * VLC_ALM_ITEM_TOTAL)
        Do
            ' tData can be Nothing when no frame has arrived; the loop then only updates progress
            ' and polls again.
            cVlc.readBuf(tData)
            If IsNothing(tData) = False Then VlcAkzData2AlarmHis(iNums, sAlarmName, tData)
            n = getReadAlarmCount(iNums)
            ' The read ends only when every record-item cell of iNums is 1. Until then only cancel
            ' leaves the loop, returning False.
            If n >= VLC_ALM_HIS_TOTAL * VLC_ALM_ITEM_TOTAL Then Exit Do
            gWaitDlg.SetProgress(n)
            If gWaitDlg.miState <> 0 Then Return False
            Application.DoEvents()
        Loop
        For n = 0 To VLC_ALM_HIS_TOTAL - 1
            flxAlarmName(COL_AN_NAME, n + 1).Value = sAlarmName(n)
        Next
        Return True
    End Function

    ''' <summary>
    ''' VLC, SUT and ECO units: the ten records by address from clsCommVlc.VLC_ADR_NEXT on,
    ''' iCommDataTotal + 1 words each in the order ReadAlarm reads them; False on cancel.
    ''' </summary>
    Private Function ReadAlarmVlcSut(ByRef lValues() As Integer) As Boolean
        Dim tData() As typVLCdata
        ' iNums has one flag per word. For example, 10 records with iCommDataTotal = 20 gives
        ' indices 0 to 209, and lValues is given the same size.
        Dim iNums(VLC_ALM_SUT_HIS_TOTAL * (iCommDataTotal + 1) - 1) As Integer
        Dim n As Integer

        ReDim lValues(iNums.GetUpperBound(0))
        cVlc.VlcCommAryClr(iNums)
        gWaitDlg.Initialize(frmAlarmStr(1), iNums.Length)
        Do
            cVlc.readBuf(tData)
            If IsNothing(tData) = False Then VlcSutData2AHis(iNums, lValues, tData)
            ' A result of -1 means every word has arrived; any other value is shown as progress.
            n = cVlc.VlcJudgeCommFin(iNums, iNums.Length)
            If n = -1 Then Return True
            gWaitDlg.SetProgress(n)
            If gWaitDlg.miState <> 0 Then Return False
            Application.DoEvents()
        Loop
    End Function

    ''' <summary>
    ''' Sets the grid styles and sizes and loads the ini file, ending the application if its path
    ''' can't be set. It also hides frmMain until FormClosed and fixes the export option when Excel
    ''' is not registered.
    ''' </summary>
    Private Sub frmAlarm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'デフォルト色変更
        Me.flxAlarmName.DefaultCellStyle.SelectionBackColor = Color.Transparent
        Me.flxAlarmName.DefaultCellStyle.SelectionForeColor = Color.Black
        Me.flxPresentInfo.DefaultCellStyle.SelectionBackColor = Color.Transparent
        Me.flxPresentInfo.DefaultCellStyle.SelectionForeColor = Color.Black
        Me.flxAlarmInfo.DefaultCellStyle.SelectionBackColor = Color.Transparent
        Me.flxAlarmInfo.DefaultCellStyle.SelectionForeColor = Color.Black
        ' Mono draws no text in a cell lower than the font's line (the rows here are 15 pixels);
        ' Windows takes no negative padding and keeps 0.
        Me.flxAlarmName.DefaultCellStyle.Padding = New Padding(0, -2, 0, -2)
        Me.flxPresentInfo.DefaultCellStyle.Padding = New Padding(0, -2, 0, -2)
        Me.flxAlarmInfo.DefaultCellStyle.Padding = New Padding(0, -2, 0, -2)


        ' 現在アラーム情報 
        Me.flxPresentInfo.ColumnCount = 2
        Me.flxPresentInfo.RowCount = 10
        ' アラーム項目 
        Me.flxAlarmName.ColumnCount = 2
        ' Records are written at rows i + 1, so rows up to 10 are used.
        Me.flxAlarmName.RowCount = 11
        ' アラーム情報 

        Me.flxAlarmInfo.ColumnCount = 13
        Me.flxAlarmInfo.RowCount = 28

        'iniファイル処理

        If prof.SetFilePath(My.Application.Info.DirectoryPath + INI_FILE_NAME) = False Then
            MsgFatalError(frmAlarmStr(41))
            End  'iniファイルが正しくリードできない時は終了させる
        End If

        ReadProfile()

        '画面内容の表示
        'ファイル処理使用可能か検査
        Call setCtrlDisp(False)

        Call StrInit()

        Call setInitFlexGrid()

        frmMain.Visible = False

        ' Clearing the current cell leaves no cell shown as selected.
        flxAlarmName.CurrentCell = Nothing
        flxPresentInfo.CurrentCell = Nothing
        flxAlarmInfo.CurrentCell = Nothing

        'Excletインストールされてない?
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then

            ' Without an Excel ProgID, option 0 is forced and option 1 can't be chosen.
            _optExcel_0.Checked = True
            _optExcel_1.Checked = False
            _optExcel_1.Enabled = False

        End If

        msDelimiter = getDelimiter()

    End Sub

    ''' <summary>
    ''' Shows the main form again, closes the warning form and saves the settings with WriteProfile.
    ''' </summary>
    Private Sub frmAlarm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Visible = True
        frmWarn.Close()
        WriteProfile()
    End Sub

    Private Function ReadDefFile(ByRef sFileName As String) As Object

        Dim sLang As String

        sLang = prof.ReadValue("user", "LanguageSetting")


        ' Language setting "0" or any unknown value selects the English folder, and "1" selects
        ' the Japanese folder. The working directory stays changed after this call.
        If sLang = "0" Then

            ChDir(My.Application.Info.DirectoryPath + "\VLC\AlarmHistory\English")

        ElseIf sLang = "1" Then

            ChDir(My.Application.Info.DirectoryPath + "\VLC\AlarmHistory\Japanese")
        Else

            ' English
            ChDir(My.Application.Info.DirectoryPath + "\VLC\AlarmHistory\English")

        End If

        ' The drive is switched to the application's drive letter so the relative sFileName
        ' resolves inside the chosen folder.
        ChDrive(VB.Left(My.Application.Info.DirectoryPath, 1))

        'デフォルト項目をファイルより取得

        If gbVlcMode Then

            ' The file is read only in VLC mode, and results 1 and 2 show the same fatal message
            ' with the ROM type.
            Select Case (cMDI.ReadFileScaleDirect(sFileName, giSuperUser))
                Case 1
                    MsgFatalError(MakeStr(frmAlarmStr(63), gsCrRomType, 0))
                Case 2
                    MsgFatalError(MakeStr(frmAlarmStr(63), gsCrRomType, 0))
            End Select
        End If

    End Function

    '測定データの表示

    Private Function cnvData2Str(ByRef lData() As Integer, ByRef pmi As TYPE_MeaInfo) As String()

        Dim i As Short
        Dim dBuf As Double
        Dim sData(100) As String

        ' Items run from 1 to iItems, leaving index 0 empty, so iItems must not exceed 100. Items
        ' with iSpe 3 become the first three characters of the alarm type name; others are the
        ' value times its multiplier, for example 125 × 0.1 gives "12.5".
        For i = 1 To pmi.iItems
            Select Case pmi.iSpe(i)
                Case 3
                    sData(i) = Microsoft.VisualBasic.Left(cAlarmDef.getTypeAlarmAkz(giCrAppNum, gsCrRevType, CShort(lData(i))), 3)
                Case Else
                    dBuf = lData(i) * pmi.dMul(i)
                    sData(i) = CStr(dBuf)
            End Select
        Next

        Return CType(VB6.CopyArray(sData), String())
    End Function

    ''' <summary>
    ''' Only frames of the current type whose sEcode is four spaces are used. Status 0 marks the
    ''' frame carrying the record number in lData(0), which becomes p. Each status value from 1 to 7
    ''' names an updated item, which is written to the grid and flagged in iNums.
    ''' </summary>
    Private Sub VlcAkzData2AlarmHis(ByRef iNums(,) As Integer, ByRef sAlarmName() As String, ByVal tData() As typVLCdata)
        Dim i, j, iResult As Integer
        Dim lData(100) As Integer       'データ入れ
        Dim sData() As String
        Dim cn As Integer
        Dim iAlmStatData(8) As Integer  'アラームステータス
        '全アラーム分

        For i = 0 To tData.GetUpperBound(0)

            '未使用の測定タイプを破棄
            If tData(i).bFtype = miFtype And tData(i).sEcode = "    " Then

                'PLC情報をデータに変換
                cVlc.Vlc2DataSingle(tData(i), mi.iNum, mi.iScale, mi.iSpe, lData, iAlmStatData)

                'データを文字列に変換
                sData = cnvData2Str(lData, mi)

                ' p keeps its value across frames, so frames without status 0 write into the
                ' record named last.
                If iAlmStatData(0) = 0 Then
                    p = lData(0)
                    iNums(p, 0) = 1
                End If

                For j = 1 To 7
                    '情報は更新されている ?
                    If iAlmStatData(j) = 1 Or iAlmStatData(j) = 32 Then

                        'アラームコードの上位を取得
                        '現在データとアラームヒストリと異なります)
                        If iAlmStatData(j) = 1 Then
                            ' Status 1 gives the low part of the code. Status 32 gives the high
                            ' part, and only in frames of type 3.
                            mlAlmCodeMain(p) = lData(1)      '最新コード
                        ElseIf (iAlmStatData(j) = 32) And (tData(i).bFtype = 3) Then
                            mlAlmCodeSub(p) = lData(32)      '履歴コード
                        End If

                        'コード型的には０であるかも知れないので、フラグにて行う

                        lData(1) = CInt((mlAlmCodeSub(p) * 256 + mlAlmCodeMain(p)))
                        sData(1) = CommGetAlarmName(lData(1))
                        '文字制限
                        sAlarmName(p) = sData(1)

                        Select Case lData(1)
                            Case 0
                                ' A code of 0 in a type 3 frame puts the name into the item's own
                                ' slot, which is then written below if it is in range.
                                If (tData(i).bFtype = 3) Then
                                    'アラームは初期設定されていないが履歴と記録されています。
                                    sData(iAlmStatData(j)) = sData(1)
                                End If
                            Case Else
                                ' Names are cut to 2 characters for CNR and to 5 characters for
                                ' LNDS and higher modes.
                                If giCrAppNum = BRAND_MODE.MODE_CNR Then
                                    '2文字に制限
                                    If (sData(1).Length >= 2) Then
                                        sData(1) = sData(1).Substring(0, 2)
                                    End If
                                ElseIf giCrAppNum >= BRAND_MODE.MODE_LNDS Then
                                    If (sData(1).Length >= 5) Then
                                        sData(1) = sData(1).Substring(0, 5)
                                    End If
                                End If
                        End Select

                        'アラーム表示内容フォーマット
                        flxAlarmInfo.Item(COL_ALM_FIX_DATA + p, 1).Value = sData(1)

                    End If

                    ' Only item indices within the width of iNums are written and counted, so
                    ' out-of-range statuses never complete a record.
                    If iAlmStatData(j) > 0 And iAlmStatData(j) <= iNums.GetUpperBound(1) Then
                        '内容フォーマット
                        flxAlarmInfo.Item(COL_ALM_FIX_DATA + p, iAlmStatData(j)).Value = sData(iAlmStatData(j))
                        iNums(p, iAlmStatData(j)) = 1
                    End If
                Next

            End If   ' 未使われる測定単位タイプを破棄する
        Next

    End Sub

    ''' <summary>
    ''' Counts the received cells over the totals set by ReadAlarmVlcAkz; it reaches their product
    ''' only when every item of every record has arrived.
    ''' </summary>
    Private Function getReadAlarmCount(ByRef iNums(,) As Integer) As Integer
        Dim ik As Integer
        Dim ij As Integer
        Dim iResult As Integer = 0

        For ik = 0 To VLC_ALM_HIS_TOTAL - 1
            For ij = 0 To VLC_ALM_ITEM_TOTAL - 1
                If iNums(ik, ij) = 1 Then iResult = iResult + 1
            Next
        Next
        Return iResult
    End Function
End Class
