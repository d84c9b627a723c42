' Reads alarm measurement data from a connected unit and saves it as ten numbered CSV files or as
' ten sheets of one Excel workbook. The click handler and ReadMeaData both lead to
' cmdReadMeaDataCsv or cmdReadMeaDataExcel, which share the same flow. In VLC mode, VclGetAlarmMea
' first collects every block into a 2-D array by polling frames and marking each stored word in a
' flag array, then sets mbVlcReadOk. Otherwise each block is fetched as 16 hex text packets
' through CommHyb. Each block passes through the shared iFlashBuf, is decoded by ROM type into
' lMeaData with times in lAryTime, and is then written out.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop

Partial Friend Class frmAlarm
    Inherits System.Windows.Forms.Form

#Region "フィールド"

    ''' <summary>
    ''' Cleared when VclGetAlarmMea starts and set True only after every expected word has arrived,
    ''' so a failed port open or a cancel leaves it False; both export routines test it right after
    ''' that call.
    ''' </summary>
    Private mbVlcReadOk As Boolean

#End Region

#Region "測定日時データファイル出力ボタン処理"

    ''
    ''測定日時データファイル出力処理
    ''
    Private Sub cmdReadMeaDataCsv()

        Dim i As String
        Dim j As Object
        Dim sName As String
        Dim iRet As Short
        Dim wk1 As String
        Dim ret As Short
        Dim iadr2 As Short
        Dim sBuf As New QPString
        Dim itmp As String              'Temporary
        Dim J2 As Short
        Dim J1 As Short
        Dim k As Short
        Dim m As Short
        Dim iFlagWord As Integer
        Dim iData As Integer
        Dim sWork As String
        Dim aWork() As String
        Dim iCntWk As Short
        Dim sUnitType As String
        ' Row 0 holds the words VclGetAlarmMea sends back as IDs, and rows 1 to 10 hold the ten
        ' measurement blocks copied out for J3 = 0 to 9.
        Dim iMeaData(11, 1024) As Integer

        '入力操作禁止
        Me.Enabled = False

        'ＣＳＶファイル出力フォルダ選択
        If getSaveFileCsv(wk1) = False Then
            ' When the save dialog returns False, the flow goes through the shared cleanup, which
            ' closes the dialog and the port and re-enables the form.
            MsgBox(frmAlarmStr(50), MsgBoxStyle.Information, "Information")

            GoTo userCncl
        End If

        ' VLC mode reads all blocks before the loop starts, while the other mode opens the port
        ' here and fetches each block inside the loop.
        If gbVlcMode = True Then

            '***** V850パワーＯＮ＆データ読み出し *****
            Call VclGetAlarmMea(iMeaData)

            '待機ダイアログ
            gWaitDlg.Initialize(frmAlarmStr(35), 100)

            ' The wait dialog is opened again before this check because VclGetAlarmMea closes its
            ' own dialog on both of its exits.
            If mbVlcReadOk = False Then GoTo userCncl
        Else
            '待機ダイアログ
            gWaitDlg.Initialize(frmAlarmStr(35), 100)

            '通信ポート接続
            If frmCommu.comOpen(gComPort) Then                                  'Error time
                ' A True result from comOpen is treated as an error, so the flow goes to
                ' comErrExit, shows the message and then falls into the cleanup.
                GoTo comErrExit
            End If

            '通信ユニット情報設定
            If getUnitInfo() <> frmCommu.comResult.rcvack Then
                GoTo comErrExit
            End If

        End If

        'ユニットタイプ情報取得
        sUnitType = Mid(gsCrRomType, 1, 4)

        'データ長設定
        Call setAryNum()

        'データフラッシュ受信
        Dim J3 As Short
        ' Each of the ten passes fills iFlashBuf with one block, decodes it and writes one output
        ' whose name carries J3 + 1.
        For J3 = 0 To 9
            If gbVlcMode = True Then
                ' Copies FLASH_SIZE_WD words from row J3 + 1 into column 0 of iFlashBuf, which the
                ' decoding below reads.
                For j = 0 To FLASH_SIZE_WD - 1
                    iFlashBuf(j, 0) = iMeaData(J3 + 1, j)
                Next

                'Progress Set
                gWaitDlg.SetProgress((J3 + 1) * 10)
            Else
                J2 = 0

                ' Sixteen packets of 64 words each make up one block of 1024 words.
                For J1 = 0 To 15

                    ' J1 / 15 is a floating division, so progress runs from J3 * 10 to J3 * 10 +
                    ' 10 within a block; for example, J3 = 2 and J1 = 3 gives 22.
                    gWaitDlg.SetProgress((J3 * 10) + (10 * (J1 / 15)))


                    iRet = CommHyb.CommGetAlarmMeaData(J3, J1, i)

                    ' Sequence or Command error or NG response ?
                    itmp = Strings.Left(i, 256)

                    If iRet = frmCommu.comResult.rcvack Then
                        ' Each word is four hex characters, so m = 1, 5, ..., 253 gives 64 words;
                        ' for example, J1 = 2 and m = 5 gives k = 1 + 128 = 129.
                        For m = 1 To 255 Step 4
                            k = m \ 4 + (J1 * 64)
                            iFlashBuf(k, 0) = Val("&H" & Mid(itmp, m, 4))
                        Next m
                    Else
                        'Error
                        GoTo comErrExit
                    End If
                Next J1
            End If

            'Timer値設定
            For J1 = 0 To 249
                ' The sample time is the index times the cycle word; for example, a cycle of 5
                ' gives 0, 5, ..., 1245.
                lAryTime(J1, 0) = J1 * iFlashBuf(AUTO_ADR_CYCLE, 0)
            Next

            '測定データ設定
            J2 = iFlashBuf(AUTO_ADR_MEA_DATA_TOP, 0)

            ' Cancel is checked once per block, after it has been fetched and before it is
            ' decoded.
            If gWaitDlg.miState <> 0 Then
                'キャンセル操作
                GoTo userCncl
            End If

            ' The top pointer is reduced by 250 at most twice; for example, 520 becomes 270 and
            ' then 20.
            If 250 <= J2 Then
                'Ring bufferオーバー対応
                J2 = J2 - 250

                If 250 <= J2 Then
                    J2 = J2 - 250
                End If
            End If

            ' Words 0 to 249, 250 to 499, 500 to 749 and 750 to 999 hold four parallel series.
            ' Entry j goes to row (top + j) mod 250; for example, with top 20, entry 0 lands in
            ' row 20 and entry 230 in row 0.
            Select Case Strings.Left(gsCrRomType, 4)
                Case "EY01", "EY10"

                    '測定データをコピー  "FN Rom" 

                    For j = 0 To 249
                        lMeaData(J2, 0) = iFlashBuf(j, 0)                               '測定時間
                        lMeaData(J2, 1) = iFlashBuf(j + 250, 0)                         '回転数（下１６ｂｉｔ）
                        lMeaData(J2, 2) = iFlashBuf(j + 500, 0)                         '噴射量 or 噴射期間
                        iFlagWord = iFlashBuf(j + 750, 0)
                        '測定フラグ（０～８ｂｉｔ）
                        lMeaData(J2, 3) = iFlagWord And &H1FFS
                        ' Bits 9 to 12 are shifted down by dividing by &H200; for example, a flag
                        ' word of &H0600 gives 3.
                        lMeaData(J2, 4) = CShort(iFlagWord And &H1E00S) / &H200       '回転数（上１ｂｉｔ）
                        ' Bit 13 becomes 0 or 10.
                        lMeaData(J2, 5) = CShort(iFlagWord And &H2000) / &H2000S * 10 'Active-Shot
                        ' Bit 14 becomes 0 or 10.
                        lMeaData(J2, 6) = CShort(iFlagWord And &H4000S) / &H4000S * 10  'S-Shot

                        J2 = J2 + 1
                        If 250 <= J2 Then J2 = 0
                    Next j

                ' This ROM type packs two byte values into one word and stores eight columns
                ' instead of seven.
                Case "EY04"

                    '測定データをコピー  "HD Rom" 

                    For j = 0 To 249
                        lMeaData(J2, 0) = iFlashBuf(j, 0)                               '測定時間
                        iData = iFlashBuf(j + 250, 0)
                        ' The high byte and the low byte are split apart; for example, &H1234
                        ' gives 18 here and 52 on the next line.
                        lMeaData(J2, 1) = CInt((iData And &HFF00) / 256)                '噴射量
                        lMeaData(J2, 2) = iData And &HFF                                '噴射時間
                        lMeaData(J2, 3) = iFlashBuf(j + 500, 0)                         '回転数（下１６ｂｉｔ）
                        iFlagWord = iFlashBuf(j + 750, 0)
                        '測定フラグ（０～８ｂｉｔ）
                        lMeaData(J2, 4) = iFlagWord And &H1FFS
                        lMeaData(J2, 5) = CShort(iFlagWord And &H1E00S) / &H200       '回転数（上１ｂｉｔ）
                        lMeaData(J2, 6) = CShort(iFlagWord And &H2000S) / &H2000S * 10  'Active-Shot
                        ' S-Shot is scaled to 0 or 100 for this type, where the other types use
                        ' 10.
                        lMeaData(J2, 7) = CShort(iFlagWord And &H4000S) / &H4000S * 100 'S-Shot

                        J2 = J2 + 1
                        If 250 <= J2 Then J2 = 0
                    Next j

                ' Here the flag word keeps the low 8 bits, bits 8 to 10 and bits 11 to 13; for
                ' example, &H2A05 gives 5, 2 and 5, and bit 14 gives 0 or 10.
                Case "EY06"
                    '測定データをコピー  "6A Rom" 

                    For j = 0 To 249
                        lMeaData(J2, 0) = iFlashBuf(j, 0)                               '測定時間
                        lMeaData(J2, 1) = iFlashBuf(j + 250, 0)                         '噴射量
                        lMeaData(J2, 2) = iFlashBuf(j + 500, 0)                         '回転数（下１６ｂｉｔ）
                        iFlagWord = iFlashBuf(j + 750, 0)
                        '測定フラグ（０～８ｂｉｔ）
                        lMeaData(J2, 3) = iFlagWord And &HFFS
                        lMeaData(J2, 4) = CShort(iFlagWord And &H700S) / &H100       '回転数（上１ｂｉｔ）
                        lMeaData(J2, 5) = CShort(iFlagWord And &H3800S) / &H800S   'Active-Shot
                        lMeaData(J2, 6) = CShort(iFlagWord And &H4000S) / &H4000S * 10   'S-Shot

                        J2 = J2 + 1
                        If 250 <= J2 Then J2 = 0
                    Next j

            End Select

            'データ設定
            setMeaInfo()

            'ファイル作成（※ファイル名を後ろから探した方が処理が早い）
            aWork = Split(wk1, ".")
            ' The block number goes before the last dot; for example, "log.csv" becomes "log1.csv"
            ' for the first block.
            aWork(UBound(aWork) - 1) += CType((J3 + 1), String)  'ファイル名末尾に値を加算
            sWork = Join(aWork, ".")

            'ＣＳＶファイル出力
            WriteCsv(sWork, 249)

            ' A cancel here keeps the files already written for earlier blocks.
            If gWaitDlg.miState <> 0 Then
                'キャンセル操作
                GoTo userCncl
            End If

        Next J3

        '待機ダイアログ終了
        gWaitDlg.CloseEx()

        '通信ポート切断
        frmCommu.comClose()

        'Information message 
        MsgInfomation(MakeStr(frmAlarmStr(51), "[" & cmdRead.Text & "],[" & cmdSave.Text & "]", "0"))

        '入力操作許可
        Me.Enabled = True

        ' The success path leaves before the labels, so the cleanup does not run twice.
        Me.Activate()
        Exit Sub

' After the message, control falls through into userCncl for the shared cleanup.
comErrExit:
        MsgBox("Communication err.", MsgBoxStyle.Information, "Information")
userCncl:
        ''待機ダイアログ終了
        gWaitDlg.CloseEx()

        '通信ポート切断
        frmCommu.comClose()

        '入力操作許可
        Me.Enabled = True

        Me.Activate()

    End Sub

    ''' <summary>
    ''' Opens the VLC port, asks the user to start the unit and waits for the first frame type. It
    ''' then merges incoming frames into iFlash until rows 0 to 10 are complete and sends back the
    ''' first 100 words of row 0. The array is a reference type, so the writes reach the caller's
    ''' array even though it is passed ByVal.
    ''' </summary>
    Private Sub VclGetAlarmMea(ByVal iFlash(,) As Integer)
        Dim tdata() As typVLCdata
        Dim iParaMcSutCmS As Integer
        Dim iCommCnt As Integer
        Dim i As Integer

        Dim sRcvAdrMax As String
        Dim iNums(11, 1024) As Integer
        Dim iSendIDFlag(100) As Integer
        Dim iSendIDBuf(100) As Integer


        ' Reset first, so any early exit reports failure to the caller.
        mbVlcReadOk = False

        'ポートオープン
        If cVlc.OpenPort(gComPort) = False Then GoTo userCncl

        'メッセージボックス
        'Please press a button of sytem
        'xxx rotation keeping operation. 
        'If complete operation,it will pushes [ OK ] button.
        'Then, a window at the time of reading is displayed. 
        MsgInfomation(frmAlarmStr(70))

        '待機ダイアログ表示
        gWaitDlg.Initialize(frmAlarmStr(1), 1024 * 11)

        ' Only a cancel from the dialog ends this wait early; otherwise it polls until
        ' readFirstFtype returns something other than -1.
        miFtype = -1
        Do While miFtype = -1
            If gWaitDlg.miState <> 0 Then GoTo userCncl
            miFtype = cVlc.readFirstFtype()

        Loop

        ' Only the frame types &H36 and &H46 continue; any other type shows a message and takes
        ' the cancel path.
        Select Case miFtype
            Case &H36, &H46

            Case Else
                MsgInfomation(frmAlarmStr(62))
                'キャンセル操作
                GoTo userCncl

        End Select

        cVlc.VlcSetCommType(miFtype)

        '各ROMタイプ毎のフラグリセット
        Call SetFlashInfoMaskAMea(iNums)

        ' On each pass, buffered frames are read, the label shows the last stored row and address
        ' with the first empty slot, and the frames are merged. iCommCnt is reset so that progress
        ' reflects the filled words, up to 11 * 1024, matching the dialog maximum.
        Do
            'カウンタリセット
            iCommCnt = 0

            cVlc.readBuf(tdata)

            gWaitDlg.lblMsg.Text = MakeStr(frmAlarmStr(66), sRcvAdrMax, getEmptyMax(iNums))

            '受信データをbuffing
            If Not IsNothing(tdata) Then
                VlcSutData2AMea(iNums, iFlash, tdata, sRcvAdrMax)
            End If

            'Check loop receive end?
            ' Ends once every word of rows 0..10 is flagged. Without a cancel, the loop keeps
            ' waiting for missing frames.
            If VclJudgeCommFin(iNums, iCommCnt, 10) Then Exit Do

            ' The progress is the number of flagged words found in this pass plus one.
            gWaitDlg.SetProgress(iCommCnt + 1)

            If gWaitDlg.miState <> 0 Then GoTo userCncl

            ' DoEvents lets the wait dialog process the cancel that sets miState.
            Application.DoEvents()
        Loop

        ' The first 100 words of row 0 are marked for sending; iParaMcSutCmS is not assigned in
        ' this method, so it is passed as 0.
        For i = 0 To 99
            iSendIDFlag(i) = 1
            iSendIDBuf(i) = iFlash(0, i)
        Next

        cVlc.VlcSutSetInfo(iSendIDFlag, iSendIDBuf, iParaMcSutCmS)

        'ＥＣＵ識別コード読み込み  ROM-RevNo.（８バイト）ユニット識別コード（１５バイト）-----
        gsUnitInfo(0, 0) = "ROM:" & gsCrRomType & " REV:" & gsCrRevType & " SUM:" & gsCrRomSum
        gsUnitInfo(1, 0) = "PARA:" & gsCrUnitType
        ' The third info line is stamped with the current date and time.
        gsUnitInfo(2, 0) = CStr(Today) & " " & CStr(TimeOfDay)

        mbVlcReadOk = True

' Reached on both success and cancel, so the port is always closed here and the form re-enabled.
userCncl:
        ''待機ダイアログ終了
        gWaitDlg.CloseEx()

        'ポートクローズ
        cVlc.ClosePort()

        '入力操作許可
        Me.Enabled = True
        Activate()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Pre-marks words 98 to 1023 of row 0 as received, so the completion check waits only for
    ''' words 0 to 97 of row 0 and for all of rows 1 to 10.
    ''' </summary>
    Public Function SetFlashInfoMaskAMea(ByRef iFlash(,) As Integer)
        Dim i As Integer

        'データFlash一覧構造体初期化
        For i = 98 To 1023
            iFlash(0, i) = 1 'Step 1
        Next

    End Function

    '格納されていない要素空きのルールをココで決める
    Private Function getEmptyMax(ByRef iNums(,) As Integer) As String
        ' Scans the rows and columns below each upper bound for unset flags, scores each one as 12
        ' * (row + 1) + column + 1 and keeps the lowest. For example, a single gap at row 1,
        ' column 5 gives "1-30", and with no gap the result is "0-65535".
        Dim i As Integer
        Dim j As Integer
        Dim iMinScore As Integer = &HFFFF
        Dim buf As Integer
        Dim iret As Integer

        For i = 0 To iNums.GetUpperBound(0) - 1
            For j = 0 To iNums.GetUpperBound(1) - 1

                If iNums(i, j) = 0 Then

                    buf = (iNums.GetUpperBound(0) + 1) * (i + 1) + j + 1

                    If (iMinScore > buf) And (buf <> 0) Then

                        iMinScore = buf
                        iret = i
                    End If
                End If
            Next j
        Next i
        getEmptyMax = CType(iret, String) & "-" & iMinScore
    End Function

    '構造体に値を代入（数を＋１している）
    Private Sub VlcSutData2AMea(ByVal iNums As Object, ByVal lValues As Object, ByVal tData As Object, ByRef piRcvAdrMax As Object)
        ' Only frames with a nonzero type and an sEcode of four spaces are used. The low 11 bits
        ' of word 0 give the start address and bits 12 to 15 give the row. For example, &H2100
        ' puts words 1 to 7 at row 2, addresses 256 to 262.
        Dim lIdx, i, j, iAdr As Integer
        Dim k As Long

        'Data set in Buffer area
        For lIdx = 0 To tData.GetUpperBound(0)
            If (tData(lIdx).bFtype <> &H0) And (tData(lIdx).sEcode = "    ") Then
                j = tData(lIdx).iWd(0) And &H7FF
                k = (tData(lIdx).iWd(0) >> 12) And &HF

                For i = 0 To 6
                    iAdr = j + i

                    '8dwはFlashAddressの最大値を超える
                    If iAdr < 1024 Then
                        iNums(k, iAdr) = 1
                        lValues(k, iAdr) = tData(lIdx).iWd(i + 1)

                        ' Records the last stored row and address for the wait label.
                        piRcvAdrMax = (CType(k, String) & "-" & iAdr)
                    End If
                Next i
            End If
        Next lIdx
    End Sub

    '全てのエラーが反映しているかを判断（判断は１Clock、つまり８ＥＣＵしか見ていない）
    Private Function VclJudgeCommFin(ByVal iNums As Object, ByRef piCount As Object, ByVal iTotal As Object) As Boolean
        Dim j As Integer
        Dim i As Integer

        ' The result starts True and turns False at any unset flag in rows 0 to iTotal, columns 0
        ' to 1023. Every set flag adds one to piCount, which the caller resets on each pass.
        VclJudgeCommFin = True

        For i = 0 To iTotal
            For j = 0 To 1023
                If iNums(i, j) = 0 Then
                    VclJudgeCommFin = False
                Else
                    piCount += 1
                End If
            Next j
        Next i

    End Function

    ''' <summary>
    ''' Follows the same flow as cmdReadMeaDataCsv, but creates a workbook first, adds one sheet per
    ''' block and finishes the workbook on every exit.
    ''' </summary>
    Private Sub cmdReadMeaDataExcel()
        Dim i As String
        Dim j As Object
        Dim sName As String
        Dim iRet As Short
        Dim ret As Short
        Dim iadr2 As Short
        Dim sBuf As New QPString
        Dim itmp As String          'Temporary
        Dim J2 As Short
        Dim J1 As Short
        Dim k As Short
        Dim m As Short
        Dim iFlagWord As Integer
        Dim iData As Integer
        Dim sFile As String
        Dim iCntWk As Short
        Dim iMeaData(10, 1024) As Integer

        Dim sPath As String
        Dim sWork() As String
        Dim iCntWk2 As Short

        Dim sUnitType As String

        Dim Sheet As Excel.Worksheet
        Dim Bk As Excel.Workbook

        '入力操作禁止
        Me.Enabled = False

        Bk = cExl.CreateBook2()

        If gbVlcMode = True Then

            '***** V850パワーＯＮ＆データ読み出し *****
            Call VclGetAlarmMea(iMeaData)

            '待機ダイアログ
            gWaitDlg.Initialize(frmAlarmStr(35), 100)

            If mbVlcReadOk = False Then GoTo userCncl
        Else
            '待機ダイアログ
            gWaitDlg.Initialize(frmAlarmStr(35), 100)

            '通信ポート接続
            If frmCommu.comOpen(gComPort) Then                                  'Error time
                GoTo comErrExit
            End If

            '通信ユニット情報設定
            If getUnitInfo() <> frmCommu.comResult.rcvack Then
                GoTo comErrExit
            End If

        End If

        'ユニットタイプ情報取得
        sUnitType = Mid(gsCrRomType, 1, 4)

        'データ長設定
        Call setAryNum()

        'データフラッシュ受信
        Dim J3 As Short
        For J3 = 0 To 9
            If gbVlcMode = True Then
                '受信データをコピー
                For j = 0 To FLASH_SIZE_WD - 1
                    iFlashBuf(j, 0) = iMeaData(J3 + 1, j)
                Next

                'Progress Set
                gWaitDlg.SetProgress((J3 + 1) * 10)
            Else
                J2 = 0

                For J1 = 0 To 15

                    gWaitDlg.SetProgress((J3 * 10) + (10 * (J1 / 15)))


                    iRet = CommHyb.CommGetAlarmMeaData(J3, J1, i)

                    ' Sequence or Command error or NG response ?
                    itmp = Strings.Left(i, 256)

                    If iRet = frmCommu.comResult.rcvack Then
                        For m = 1 To 255 Step 4
                            k = m \ 4 + (J1 * 64)
                            iFlashBuf(k, 0) = Val("&H" & Mid(itmp, m, 4))
                        Next m
                    Else
                        'Error
                        GoTo comErrExit
                    End If
                Next J1
            End If

            'Timer値設定
            For J1 = 0 To 249
                lAryTime(J1, 0) = J1 * iFlashBuf(AUTO_ADR_CYCLE, 0)
            Next

            '測定データ設定
            J2 = iFlashBuf(AUTO_ADR_MEA_DATA_TOP, 0)

            If gWaitDlg.miState <> 0 Then
                'キャンセル操作
                GoTo userCncl
            End If

            '下のＲＯＭだと必要ないコードだと思われるよ
            If 250 <= J2 Then
                'Ring bufferオーバー対応
                J2 = J2 - 250

                If 250 <= J2 Then
                    J2 = J2 - 250
                End If
            End If

            Select Case Strings.Left(gsCrRomType, 4)
                Case "EY01", "EY10"

                    '測定データをコピー  "FN Rom" 

                    For j = 0 To 249
                        lMeaData(J2, 0) = iFlashBuf(j, 0)                               '測定時間
                        lMeaData(J2, 1) = iFlashBuf(j + 250, 0)                         '回転数（下１６ｂｉｔ）
                        lMeaData(J2, 2) = iFlashBuf(j + 500, 0)                         '噴射量 or 噴射期間
                        iFlagWord = iFlashBuf(j + 750, 0)

                        '測定フラグ（０～８ｂｉｔ）
                        lMeaData(J2, 3) = iFlagWord And &H1FFS

                        lMeaData(J2, 4) = CShort(iFlagWord And &H1E00S) / &H200       '回転数（上１ｂｉｔ）
                        lMeaData(J2, 5) = CShort(iFlagWord And &H2000) / &H2000S * 10 'Active-Shot
                        lMeaData(J2, 6) = CShort(iFlagWord And &H4000S) / &H4000S * 10  'S-Shot

                        J2 = J2 + 1
                        If 250 <= J2 Then J2 = 0
                    Next j

                Case "EY04"
                    '測定データをコピー  "HD Rom" 

                    For j = 0 To 249
                        lMeaData(J2, 0) = iFlashBuf(j, 0)                               '測定時間
                        iData = iFlashBuf(j + 250, 0)
                        lMeaData(J2, 1) = CInt((iData And &HFF00) / &H100)              '噴射量
                        lMeaData(J2, 2) = iData And &HFFS                               '噴射時間
                        lMeaData(J2, 3) = iFlashBuf(j + 500, 0)                         '回転数（下１６ｂｉｔ）
                        iFlagWord = iFlashBuf(j + 750, 0)

                        '測定フラグ（０～８ｂｉｔ）
                        lMeaData(J2, 4) = iFlagWord And &H1FFS
                        lMeaData(J2, 5) = CShort(iFlagWord And &H1E00S) / &H200        '回転数（上１ｂｉｔ）
                        lMeaData(J2, 6) = CShort(iFlagWord And &H2000S) / &H2000S * 10 'Active-Shot
                        lMeaData(J2, 7) = CShort(iFlagWord And &H4000S) / &H4000S * 100 'S-Shot

                        J2 = J2 + 1
                        If 250 <= J2 Then J2 = 0
                    Next j
                Case "EY06"
                    '測定データをコピー  "6A Rom" 

                    For j = 0 To 249
                        lMeaData(J2, 0) = iFlashBuf(j, 0)                               '測定時間
                        lMeaData(J2, 1) = iFlashBuf(j + 250, 0)                         '噴射量
                        lMeaData(J2, 2) = iFlashBuf(j + 500, 0)                         '回転数（下１６ｂｉｔ）
                        iFlagWord = iFlashBuf(j + 750, 0)

                        '測定フラグ（０～８ｂｉｔ）
                        lMeaData(J2, 3) = iFlagWord And &HFFS
                        lMeaData(J2, 4) = CShort(iFlagWord And &H700S) / &H100        '回転数（上１ｂｉｔ）
                        lMeaData(J2, 5) = CShort(iFlagWord And &H3800S) / &H800S      'Active-Shot
                        lMeaData(J2, 6) = CShort(iFlagWord And &H4000S) / &H4000S * 10   'S-Shot


                        J2 = J2 + 1
                        If 250 <= J2 Then J2 = 0
                    Next j

            End Select

            'シート作成
            Sheet = Bk.Worksheets.Add

            'Sheet名設定
            If (gbVlcMode = True) And (giCommType = COMM_TYPE_VLC) Then
                ' A sheet name is the block number followed by a string, with "x" in front only
                ' when VLC mode and the VLC comm type are both set.
                Sheet.Name = "x" & CType(J3 + 1, String) & frmAlarmStr(7)
            Else
                Sheet.Name = CType(J3 + 1, String) & frmAlarmStr(7)
            End If

            ' Sets up the measurement info before the sheet header, data and graph are written
            ' from lAryTime and lMeaData.
            setMeaInfo()

            ''データ設定
            WriteExcelMeaDataInfo(Sheet)
            WriteExcelMeaData(Sheet, lAryTime, lMeaData)
            WriteExcelGraph(Sheet, MEA_DATA_NUM + 1, 251, "")

            If gWaitDlg.miState <> 0 Then
                'キャンセル操作
                GoTo userCncl
            End If

        Next J3

        'ファイル保存終了処理
        WriteExcelEnd()

        ' The success path finishes the workbook before releasing Bk and closing the dialog and
        ' the port.
        Bk = Nothing

        '待機ダイアログ終了
        gWaitDlg.CloseEx()

        '通信ポート切断
        frmCommu.comClose()

        ''Information message 
        '"Save 'FileName'"  Complete ?
        MsgInfomation(MakeStr(frmAlarmStr(51), "[" & cmdRead.Text & "],[" & cmdSave.Text & "]", "0"))

        '入力操作許可
        Me.Enabled = True
        Me.Activate()

        Exit Sub

comErrExit:
        MsgBox("Communication err.", MsgBoxStyle.Information, "Information")
' WriteExcelEnd also runs on cancel or a communication error, so sheets already added are still
' finished.
userCncl:
        ''ファイル保存終了処理
        WriteExcelEnd()

        Bk = Nothing

        ''待機ダイアログ終了
        gWaitDlg.CloseEx()

        '通信ポート切断
        frmCommu.comClose()

        '入力操作許可
        Me.Enabled = True
        Me.Activate()

    End Sub

    ''
    ''測定日時データファイル出力処理
    ''
    Private Sub cmdReadMeaData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReadMeaData.Click

        ' The Excel option selects the workbook export; otherwise the CSV export runs.
        If _optExcel_1.Checked = True Then
            cmdReadMeaDataExcel()
        Else
            cmdReadMeaDataCsv()
        End If

    End Sub

    ''' <summary>
    ''' The same read for frmAlarmMeasureOilcon, on a frmAlarm that is not shown: first what Load
    ''' gives it (profile, strings, list separator), and the save folder is kept as FormClosed keeps it.
    ''' </summary>
    Friend Sub ReadMeaData(ByVal bExcel As Boolean)
        ' The profile path is set first because ReadProfile loads settings from it, StrInit fills
        ' the message strings and the delimiter is used for CSV output.
        prof.SetFilePath(My.Application.Info.DirectoryPath + INI_FILE_NAME)
        ReadProfile()
        StrInit()
        msDelimiter = getDelimiter()
        If bExcel Then cmdReadMeaDataExcel() Else cmdReadMeaDataCsv()
        ' The folder used for saving is stored under "user" after the export returns.
        prof.WriteValue("user", "sAlarmFileOpenCurDir", msFileOpenCurDir)
    End Sub

#End Region

End Class
