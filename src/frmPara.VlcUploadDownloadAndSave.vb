' Exchanges parameter sets between the form's list and a connected pump controller, and writes
' them to a text file. UploadParaVlc waits for a frame type from cVlc, reads the product or series
' details, then fills two parallel arrays (parameter numbers in iNums, values in lValues) until
' enough slots arrive, and copies each value onto the df definition item with the same number in
' the list pl. DownloadPara goes the other way: it converts each list value, sends it with
' CommSetParaData while special mode is on, then calls CommSaveAllPara2EEPROM and CommSetSumAll
' and switches special mode off. SaveAs checks for blank values before SaveDataFile writes header
' lines and one fixed-width line per item. The long operations share gWaitDlg: its progress bar
' shows how far they have got, and its miState flag is the cancel request they poll.
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class frmPara
    Inherits System.Windows.Forms.Form

    ' パラメータデータをポンプによりアップロードする処理
    ' 引数　：なし
    ' 戻り値：frmCommu.ComResult = コマンド実行結果
    Private Function UploadParaVlc() As frmCommu.comResult
        ' Parallel arrays: iNums(k) holds the parameter number received in slot k, or -1 while the
        ' slot is empty, and lValues(k) holds its value.
        Dim iNums(600) As Integer
        Dim lValues(600) As Integer
        Dim sGrp As String
        Dim itemNo As Short
        Dim lMin As Integer
        Dim lMax As Integer
        Dim sName As String
        Dim lValue As Integer
        Dim dMulti As Double
        Dim iNum As Short
        Dim buf() As moduleCommVlc.typVLCdata

        Dim iSetNum As Integer
        Dim lSetValue() As Integer
        Dim iSpecial As Short
        Dim sUnit As String

        Dim sAkzSeries As String

        Dim iRcvNum As Integer
        Dim lRcvValues() As Integer  'グループ名テーブル

        Dim i As Integer
        Dim iFtype As Integer
        Dim iCmpIdx As Integer
        Dim i2 As Short
        Dim sTmp1 As String
        Dim sTmp2 As String
        Dim sTmp3 As String
        Dim iTmp1 As Integer
        Dim iTmp2 As Integer
        Dim bytPh As Byte
        Dim bytPl As Byte
        Dim bMore As Boolean

        Dim n As Integer

        '表示をOFFに
        grdParaData.Visible = False
        grdParaData.CurrentCell = grdParaData.Item(4, 1)
        ' FAIL is set first, so every jump to L_EXIT returns FAIL. Only the full success path
        ' replaces it with rcvack.
        UploadParaVlc = frmCommu.comResult.FAIL
        ' -1 in iNums marks a slot not yet received. The completion checks below rely on that.
        cVlc.VlcCommAryClr(iNums)

        '待ち合わせ●
        gWaitDlg.Initialize(frmParaStr(20), 1)
        ' -1 means no frame type has arrived yet. The loop polls readFirstFtype until it returns
        ' another value or the user cancels.
        iFtype = -1
        Do While iFtype = -1
            iFtype = cVlc.readFirstFtype()

            '打ち切りチェック
            If gWaitDlg.miState Then GoTo L_EXIT
            ' Lets the wait dialog repaint and take the cancel click while polling.
            System.Windows.Forms.Application.DoEvents()
        Loop

        'データを読み込み
        Select Case iFtype
            Case clsCommVlc.F_TYPE.AKZ_PARAM 'AKZ200
                ' Polls readProduct until it returns True. Only the cancel flag can end this wait
                ' early.
                While cVlc.readProduct(iFtype) = False
                    '打ち切りチェック
                    If gWaitDlg.miState Then GoTo L_EXIT
                End While

                Dim sRcvBuf As String
                Do While True
                    ' buf is checked for Nothing, and only a filled buffer is decoded into the
                    ' slot arrays.
                    cVlc.readBuf(buf)
                    If IsNothing(buf) = False Then
                        VlcAkzData2Paras(iNums, lValues, buf)
                    End If
                    ' Slots 122 to 125 together carry the series text, so decoding waits until all
                    ' four have arrived. Each value packs two characters, high byte first. Masking
                    ' before dividing by 256 makes the division exact, e.g. &H1234 gives Chr(&H12)
                    ' then Chr(&H34). Slot 125 gives only its high byte, so the text is seven
                    ' characters long.
                    If (iNums(122) <> -1) And (iNums(123) <> -1) And (iNums(124) <> -1) And (iNums(125) <> -1) Then
                        sRcvBuf = Chr((lValues(122) And &HFF00) / 256)
                        sRcvBuf = sRcvBuf + Chr(lValues(122) And &HFF)
                        sRcvBuf = sRcvBuf + Chr((lValues(123) And &HFF00) / 256)
                        sRcvBuf = sRcvBuf + Chr(lValues(123) And &HFF)
                        sRcvBuf = sRcvBuf + Chr((lValues(124) And &HFF00) / 256)
                        sRcvBuf = sRcvBuf + Chr(lValues(124) And &HFF)
                        sRcvBuf = sRcvBuf + Chr((lValues(125) And &HFF00) / 256)
                        ' The decoded text goes to setAkzSeries together with the global ROM and
                        ' revision type strings.
                        setAkzSeries(sRcvBuf, gsCrRomType, gsCrRevType)
                        Exit Do
                    End If
                    '打ち切りチェック
                    If gWaitDlg.miState Then GoTo L_EXIT
                    System.Windows.Forms.Application.DoEvents()
                Loop
            Case clsCommVlc.F_TYPE.SUT_PARAM 'EX02ねじ
                While cVlc.readProduct(iFtype) = False
                    '打ち切りチェック
                    If gWaitDlg.miState Then GoTo L_EXIT
                End While
                ' The EX02 types read their info block through VlcReadCM_S instead of the slot-122
                ' series text, then set the matching communication type.
                VlcReadCM_S(iNums, lValues)
                CommSetCommType(COMM_TYPE_MC)  'EX2ねじタイプ
                SetAppTypeInfo()
            Case clsCommVlc.F_TYPE.ECO_PARAM 'EX02ビーン
                While cVlc.readProduct(iFtype) = False
                    '打ち切りチェック
                    If gWaitDlg.miState Then GoTo L_EXIT
                End While
                VlcReadCM_S(iNums, lValues)
                CommSetCommType(COMM_TYPE_NECO)  'EX2ビーンタイプ
                SetAppTypeInfo()
            Case Else
                ' Any other frame type shows a message and leaves with FAIL.
                MsgInfomation(frmParaStr(69))
                GoTo L_EXIT
        End Select

        ' The parameter info must be answered with ACK before values are collected. Otherwise the
        ' upload stops here.
        If UploadParaInfo() <> frmCommu.comResult.rcvack Then GoTo L_EXIT

        'アクティブにする
        grdParaData.Enabled = True

        ' The wait dialog is re-armed with the definition item count as its range. The loop below
        ' reports iRcvNum + 1 against it.
        gWaitDlg.Initialize(frmParaStr(20), df.mnItem)

        ' The EX02 types always expect 240 slots. Any other iFtype has already left through Case
        ' Else.
        Select Case iFtype
            Case clsCommVlc.F_TYPE.AKZ_PARAM
                ' For AKZ the expected slot count equals the number of definition items.
                n = df.mnItem
            Case clsCommVlc.F_TYPE.SUT_PARAM, clsCommVlc.F_TYPE.ECO_PARAM
                n = 240
        End Select

        ' ReDim discards the values from the product read. Slots 0 to n are reset to -1 so they
        ' count as not yet received.
        ReDim iNums(n)
        ReDim lValues(n)
        For iCmpIdx = 0 To n
            iNums(iCmpIdx) = -1
        Next

        Do While True
            'データを読み込み
            cVlc.readBuf(buf)

            '正しく受信出来た場合に応答をチェック
            If IsNothing(buf) = False Then
                ' Each frame type has its own decoder, but both fill the same slot arrays.
                Select Case iFtype
                    Case clsCommVlc.F_TYPE.AKZ_PARAM
                        VlcAkzData2Paras(iNums, lValues, buf)
                    Case clsCommVlc.F_TYPE.SUT_PARAM, clsCommVlc.F_TYPE.ECO_PARAM
                        VlcSutData2Paras(iNums, lValues, buf)
                End Select
            End If

            '終了判定
            iRcvNum = 0
            ' Only slots 0 to n - 1 are counted, although the arrays reach index n. For example,
            ' with n = 240 the loop ends once slots 0 to 239 all hold a number other than -1.
            For iCmpIdx = 0 To n - 1
                If iNums(iCmpIdx) <> -1 Then
                    iRcvNum = iRcvNum + 1
                End If
            Next
            If n <= iRcvNum Then Exit Do

            gWaitDlg.SetProgress(iRcvNum + 1)

            '打ち切りチェック
            If gWaitDlg.miState Then GoTo L_EXIT
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' n is no longer needed as a slot count, so it is reset and reused for the out-of-range
        ' tally.
        n = 0
        ' Redrawing is suspended while the list is filled. reDrawWithReSize is called on both the
        ' success and the exit path.
        pl.SetRedraw(False)

        ' Each received slot is matched to the first definition item with the same iNum. Slots
        ' with no matching item are skipped.
        For iCmpIdx = 0 To iNums.GetUpperBound(0)
            'グループ内の項目を検索
            For itemNo = 0 To df.mnItem - 1
                ' The GoTo leaves itemNo at the first matching item, and UpdateListValue and
                ' SetMark use that index.
                df.GetItem(itemNo, sGrp, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit)
                If iNums(iCmpIdx) = iNum Then GoTo L_ITEMIN
            Next itemNo
            ' Reached only when no definition item has this slot's number.
            Continue For
L_ITEMIN:
            '項目を設定
            UpdateListValue(itemNo, lValues(iCmpIdx))

            'Rangeをチェック
            If mbParaRangeEnb Then
                ' During upload, lMin and lMax act as the item's lower and upper limits. n is
                ' reused here to count values that are out of range.
                If lValues(iCmpIdx) < lMin Or lValues(iCmpIdx) > lMax Then
                    ' Out-of-range items are marked in the list but still keep the received value.
                    pl.SetMark(itemNo, MARK_NORAN)
                    n += 1
                End If
            End If
        Next iCmpIdx

        ' The port is closed on success as well as on L_EXIT.
        cVlc.ClosePort()
        UploadParaVlc = frmCommu.comResult.rcvack

        reDrawWithReSize()
        gWaitDlg.CloseEx()

        ' The current cell is moved only when the grid has at least two rows, because Item(3, 1)
        ' needs row 1.
        If grdParaData.RowCount >= 2 Then grdParaData.CurrentCell = grdParaData.Item(3, 1)
        ' The message shows the out-of-range count, e.g. three marked items give a warning with 3.
        ' Zero gives the success notice.
        If n > 0 Then
            '範囲外のデータがあった時の処理
            MsgWarning(MakeStr(frmParaStr(STRCORE_NOTICE_DATA_OUTOFRNG), n, 0))
        Else
            '成功メッセージ表示
            MsgInfomation(frmParaStr(STRCORE_CONFER_NOPARAOVER))
        End If

        '表示をONに
        grdParaData.Visible = True
        Exit Function

' Reached on cancel, on an unknown frame type, or when the info request fails. It undoes the
' display changes and closes the port and the wait dialog. The result stays FAIL.
L_EXIT:
        cVlc.ClosePort()
        gWaitDlg.CloseEx()
        reDrawWithReSize()
        grdParaData.Visible = True
    End Function

    ''' <summary>
    ''' Repeatedly reads buffers and merges them into the arrays through VlcSutData2Info, until
    ''' VlcSutSetInfo accepts the collected set for iParaMcSut_CM_S. This loop has no cancel check.
    ''' After that it turns the amplifier id reported by cVlc into the name kept in msAmpId.
    ''' </summary>
    Public Sub VlcReadCM_S(ByRef iNums() As Integer, ByRef lValues() As Integer)
        Dim iAmpId As Integer
        Dim bufP() As moduleCommVlc.typVLCdata

        Do
            cVlc.readBuf(bufP)
            '正しく受信出来た場合に応答をチェック
            If IsNothing(bufP) = False Then
                cVlc.VlcSutData2Info(iNums, lValues, bufP)
            End If

            If (cVlc.VlcSutSetInfo(iNums, lValues, iParaMcSut_CM_S)) Then Exit Do
        Loop

        iAmpId = cVlc.VlcGetAmpId()
        msAmpId = convAmpid2AmpName(iAmpId)
    End Sub

    ' パラメータデータをポンプへダウンロードする処理
    ' 引数　：なし
    ' 戻り値：frmCommu.ComResult = コマンド実行結果
    Function DownloadPara(ByRef bFactoryAjustParaEnb As Boolean) As Short
        ' DownloadPara uses i, which starts at 0, to count items that were not sent or were
        ' refused. The count feeds the final warning.
        Dim lMultiValue As Integer     'リストに表示しているアンマルチ値
        Dim sGrp As String
        Dim iNum As Short
        Dim sName As String
        Dim lMin As Integer
        Dim lMax As Integer
        Dim dMulti As Double    'パラメータのインターバル(スケール)
        Dim iSpecial As Short
        Dim sUnit As String
        Dim i As Short
        Dim c As Short
        Dim j As Integer
        Dim m As Integer
        Dim lPmcValue As Integer
        Dim iTmpId As Short
        Dim iMultiID As Integer
        Dim commResult As frmCommu.comResult
        Dim i4 As Integer
        Dim bChk35 As Boolean
        Dim iSetNum As Integer
        Dim lSetValue() As Integer
        Dim sPmcLabel(1000) As String

        '通信ポートオープン処理
        If frmCommu.comOpen(gComPort) Then
            '通信ポートオープンに失敗
            GoTo L_CLOSE
        End If

        ' sPmcLabel is indexed by iNum, so group numbers must stay within 0 to 1000.
        If UploadParaInfoLabel(sPmcLabel) <> frmCommu.comResult.rcvack Then GoTo L_CLOSE

        '2012/2/23 データ受信時のビットをONにする
        If CommSetSpeMode(True) <> frmCommu.comResult.rcvack Then
            ' Failures before any value is sent go straight to L_CLOSE. They skip ERROR_EXIT, so
            ' special mode is not switched off and no failure message appears.
            GoTo L_CLOSE
        End If

        '待合せ処理開始
        gWaitDlg.Initialize(frmParaStr(23), df.mnItem)
        ' Redrawing is off while the marks are reset and set item by item.
        pl.SetRedraw(False)

        'コントロールを更新する
        For c = 0 To df.mnItem - 1
            df.GetItem(c, sGrp, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit)
            '初期調整項目は読み飛ばし
            If bFactoryAjustParaEnb = False And iSpecial = SPE_FACTORY_ADJUST Then
                ' Skipped factory-adjust items keep their previous mark and are not added to the
                ' unsent count.
                Continue For
            End If
            '特殊項目の制御
            cnvSpecialPara(c, sGrp, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit, m)

            ' Each item's mark is cleared before sending. A later mark 5 then shows only results
            ' from this run.
            pl.SetMark(c, 0)
            'ポンプのラベルと一致する項目のみ送信する
            If sPmcLabel(iNum) = sLabel(iNum) Then
                ' Progress advances only for items whose label matches the pump's label.
                gWaitDlg.SetProgress(c + 1)

                ' A negative lower limit (lMin) marks a signed parameter, so values above &H8000
                ' are taken as 16-bit two's complement, e.g. &HFFFF (65535) becomes -1. Exactly
                ' &H8000 is left unchanged.
                j = pl.GetValueMulti(c, dMulti)
                If j > &H8000 Then
                    If lMin < 0 Then
                        j = j - &H10000
                    End If
                End If

                ' The result is preset to ACK, so the branches that send nothing count as success.
                commResult = frmCommu.comResult.rcvack
                If ParaFlow(iSpecial) Then
                    ' Flow-type values are converted from the scaled list value j * dMulti by
                    ' ParaCnvLmin2RpmPara before they are sent.
                    lPmcValue = ParaCnvLmin2RpmPara(j * dMulti, iSpecial, iNum)
                    ' When the converted value is 0 nothing is sent, and commResult stays ACK.
                    If lPmcValue <> 0 Then
                        commResult = CommSetParaData(iNum, lPmcValue)      'パラメータを送信
                    End If
                ElseIf iSpecial = SPE_500to0 Then '圧力パラメータの場合
                    '500を加算する
                    j = j + 500
                    ' The pressure value is sent with an offset of 500, e.g. a list value of -120
                    ' goes out as 380.
                    commResult = CommSetParaData(iNum, j)      'パラメータを送信
                Else
                    ' Nothing is sent for B_CN, and commResult stays ACK.
                    If sLabel(iNum) = "B_CN" Then
                        ' リレー先のグループは抜かせる
                    Else
                        ' Group number 0 is sent only when the communication type is
                        ' COMM_TYPE_AKZ. For other types it is treated as ACK without sending.
                        If iNum = 0 And giCommType <> COMM_TYPE_AKZ Then
                            commResult = frmCommu.comResult.rcvack
                        Else
                            commResult = CommSetParaData(iNum, j)      'パラメータを送信
                        End If
                    End If
                End If

                ' Any result other than ACK or NAK ends the download through ERROR_EXIT. A NAK
                ' lets the loop go on to the next item.
                If commResult <> frmCommu.comResult.rcvack And commResult <> frmCommu.comResult.rcvNAK Then
                    '処理が失敗した場合
                    GoTo ERROR_EXIT
                End If
                If commResult = frmCommu.comResult.rcvNAK Then
                    ' sName must be at least five characters here or Substring throws. A NAK on a
                    ' PH00/QH00 index whose limits are both 0 is not counted as an unsent item.
                    If (sName.Substring(1, 4) = "PH00" Or sName.Substring(1, 4) = "QH00") And lMin = 0 And lMax = 0 Then
                        ' Only a debug line is written, and the item keeps the mark cleared above.
                        Debug.Print("**ポンプへのエラーではなく、高精度圧力変換テーブルエラーと仮定する iGrpId=" & lMin & " iCmpId=" & lMax)
                    Else
                        ' A refused item gets mark 5 and adds one to the unsent count.
                        pl.SetMark(c, 5)
                        i += 1
                    End If
                End If
                ' The cancel flag is checked only after items whose label matched.
                If gWaitDlg.miState Then
                    GoTo ERROR_EXIT
                End If
            Else
                ' An item whose label differs from the pump's label is not sent. It gets mark 5
                ' and is counted as unsent.
                pl.SetMark(c, 5)
                i += 1
            End If
        Next

        ' Saving, the checksum update and switching special mode off all run only after the whole
        ' item loop. A non-ACK answer from any of them leads to ERROR_EXIT.
        If CommSaveAllPara2EEPROM() <> frmCommu.comResult.rcvack Then
            GoTo ERROR_EXIT
        End If

        If CommSetSumAll(giCrAppNum) <> frmCommu.comResult.rcvack Then
            GoTo ERROR_EXIT
        End If

        '2012/2/23 データ受信時のビットをOFFにする
        If CommSetSpeMode(False) <> frmCommu.comResult.rcvack Then
            GoTo ERROR_EXIT
        End If

        'アクティブにする
        reDrawWithReSize()

        gWaitDlg.CloseEx()

        ' The warning gives the number of unsent or refused items, e.g. 2 when two items got mark
        ' 5.
        If i > 0 Then
            '一部のデータを送らない時の処理
            MsgWarning(MakeStr(frmParaStr(63), i, 0))
        Else
            '成功メッセージ表示
            MsgInfomation(frmParaStr(24))
        End If

        '通信ポートクローズ処理
        frmCommu.comClose()
        ' The success path closes the port itself and returns before the error labels.
        Exit Function

' Switches special mode off again, then falls through into L_CLOSE, so the display, wait
' dialog and port are always restored.
ERROR_EXIT:
        ' The result of this switch-off call is not checked, so the failure message follows in
        ' every case.
        CommSetSpeMode(False)
        'パラメータのダウンロードに失敗しました。
        MsgWarning(frmParaStr(66))
L_CLOSE:
        reDrawWithReSize()
        gWaitDlg.CloseEx()
        '通信ポートクローズ処理
        frmCommu.comClose()
    End Function

    ''' <summary>
    ''' Refuses to save while any list value is blank. Otherwise it asks for a file name, writes the
    ''' file, and remembers the folder and file name for the next dialog.
    ''' </summary>
    Private Sub SaveAs()
        Dim nNumVal As Short
        Dim iPos As Short
        Dim sPathParts() As String

        ' Error 2 is ignored and the Sub ends. Any other error turns handling off and Resume
        ' retries the failing statement, so a repeated error reaches the caller.
        On Error GoTo NON_FILE_NAME

        ' The blank count is kept for the warning text, e.g. 4 blank values give a message with 4.
        nNumVal = GetValueSpaceCount()
        If GetValueSpaceCount() > 0 Then
            MsgWarning(MakeStr(frmParaStr(27), nNumVal, 0))
            Exit Sub
        End If

        'フォルダパスが存在しない場合、このプログラムの親フォルダのパスを使用する
        If ExistFolder(msFileOpenCurDir) = False Then
            ' When the remembered folder is missing, the last part of the program folder is
            ' removed, e.g. D:\Tools\Bin becomes D:\Tools.
            sPathParts = Strings.Split(My.Application.Info.DirectoryPath, "\")
            ReDim Preserve sPathParts(UBound(sPathParts) - 1)
            msFileOpenCurDir = Join(sPathParts, "\")
        End If
        With dlgOpenFileSave
            '初期のフォルダ位置
            '前回開いていたファイル名を用いる
            .InitialDirectory = msFileOpenCurDir
            .FileName = msFileOpenCurFile
            .DefaultExt = "txt"
            .Filter = frmParaStr(28)  'テキストファイル
            'ダイアログを表示する
            If .ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                'キャンセルされた時の処理
                Exit Sub
            End If
        End With

        If dlgOpenFileSave.FileName <> "" Then
            'テキストファイルに保存

            Me.Enabled = False   'ウィンドウのDisable

            ' SaveDataFile returns 0 on success and -1 on any error. The form stays disabled while
            ' it runs.
            iPos = SaveDataFile(dlgOpenFileSave.FileName)

            Me.Enabled = True   'ウィンドウのEnable化
            Call Me.Activate()
            ' After a failed save, the remembered folder and file name stay as they were.
            If iPos <> 0 Then Exit Sub
            ' The chosen path is split at its last backslash, e.g. D:\Data\a.txt gives the folder
            ' D:\Data and the file a.txt.
            iPos = InStrRev(dlgOpenFileSave.FileName, "\")
            If iPos = 0 Then
                msFileOpenCurFile = dlgOpenFileSave.FileName
            Else
                msFileOpenCurDir = VB.Left(dlgOpenFileSave.FileName, iPos - 1)
                msFileOpenCurFile = VB.Mid(dlgOpenFileSave.FileName, iPos + 1)
            End If
            txtFileName.Text = dlgOpenFileSave.FileName
        End If
        Exit Sub

NON_FILE_NAME:
        If Err.Number = 2 Then
            '無視しても良い
        Else
            On Error GoTo 0
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Writes header lines that start with an apostrophe, then one line per definition item. It
    ''' returns 0, or -1 after showing a warning. An open error goes to ERROR_IN_PROCESS. Write
    ''' errors go to ERROR_IN_PRINTLINE, which also closes the file.
    ''' </summary>
    Public Function SaveDataFile(ByRef sFilePath As String) As Short
        Dim iFH As Short
        Dim iLoop As Short
        Dim sGrp As String
        Dim iNum As Short
        Dim iValue As Integer
        Dim lMin As Integer
        Dim lMax As Integer
        Dim sName As String
        Dim dMulti As Double
        Dim iSpecial As Short
        Dim sUnit As String
        Dim sTemps As String
        Dim sUnitName As String
        Dim sFactoryName As String
        Dim sComment As String
        Dim sModel As String
        Dim sModifier As String
        Dim sOrder As String
        Dim sModifierDate As String

        On Error GoTo ERROR_IN_PROCESS

        iFH = FreeFile()
        FileOpen(iFH, sFilePath, OpenMode.Output)

        On Error GoTo ERROR_IN_PRINTLINE
        ' Line breaks are removed so that each header value stays on its own line.
        sUnitName = Replace(txtUnitName.Text, vbCrLf, "")
        sFactoryName = Replace(txtMFG.Text, vbCrLf, "")
        sComment = Replace(txtComment.Text, vbCrLf, "")
        sModel = Replace(txtModel.Text, vbCrLf, "")
        sModifier = Replace(txtModifier.Text, vbCrLf, "")
        sOrder = Replace(txtOrder.Text, vbCrLf, "")
        sModifierDate = Replace(txtModifierDate.Text, vbCrLf, "")
        ' The first line carries the current date, the time and the selected controller type.
        PrintLine(iFH, "' " & Today() & " " & TimeOfDay & " Type=[" & msSelType & "]")

        '独立： データフォーマット情報を埋め込む
        PrintLine(iFH, "'ROM:" + gsCrRomType)
        PrintLine(iFH, "'REV:" + gsCrRevType)
        PrintLine(iFH, "'SUM:" + gsCrRomSum)
        PrintLine(iFH, "'PARA:" + gsCrUnitType)
        PrintLine(iFH, "'UnitID:" & glUnitID)
        PrintLine(iFH, "'UnitName:" + sUnitName)
        PrintLine(iFH, "'MFG:" + sFactoryName)
        PrintLine(iFH, "'Comment:" + sComment)
        PrintLine(iFH, "'PumpL:" + CStr(giPumpCapaL))
        PrintLine(iFH, "'PumpH:" + CStr(giPumpCapaH))
        ' The SMD lines are written only while frmSMD is visible. The inner check then always sets
        ' 1, so SMDE is written as 1.
        If frmSMD.Visible Then
            Dim iTmp As Object = 0
            If frmSMD.Visible Then
                iTmp = 1
            End If
            PrintLine(iFH, "'SMDE:" + iTmp.ToString)  'SMD参照E=有効(常に1)　追加
            PrintLine(iFH, "'Model:" + sModel)
            PrintLine(iFH, "'Modifier:" + sModifier)
            PrintLine(iFH, "'Order number:" + sOrder)
            PrintLine(iFH, "'ModifierDate:" + sModifierDate)
        End If

        ' The program version is written as major.minor.build.
        PrintLine(iFH, "'HYBRID-WIN:" + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString)
        PrintLine(iFH, "'" + frmParaStr(73))
        PrintLine(iFH, "'" + frmParaStr(74))

        gWaitDlg.Initialize(frmParaStr(17), df.mnItem)
        ' The cancel button is hidden because the loop below never checks the cancel flag.
        gWaitDlg.cmdCancelVisible(False)

        For iLoop = 0 To df.mnItem - 1
            df.GetItem(iLoop, sGrp, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit)

            ' Flow and pressure values are converted the same way DownloadPara converts them
            ' before sending, so the file holds the values as the pump would receive them.
            If ParaFlow(iSpecial) Then
                iValue = pl.GetValueMulti(iLoop, dMulti)
                iValue = ParaCnvLmin2RpmPara(iValue * dMulti, iSpecial, iNum)
            Else
                If iSpecial = SPE_500to0 Then
                    '圧力パラメータの場合 500を加算した物を入れる
                    iValue = pl.GetValueMulti(iLoop, dMulti) + 500
                Else
                    '特殊項目の制御
                    cnvSpecialPara(iLoop, sGrp, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit, iValue)
                    ' The value placed in cnvSpecialPara's last argument is replaced here by the
                    ' list value.
                    iValue = pl.GetValueMulti(iLoop, dMulti)

                End If
            End If
            '2011/06/30 Labelの後に空白orNoneが1個挿入されていた
            PrintLine(iFH, Strings.Right("        " + sGrp, sGrp.Length + 1) + Strings.Right("    " + CStr(iNum), 4) + Strings.Right("       " + CStr(iValue), 7) + Strings.Right("       " + CStr(lMin), 7) + Strings.Right("       " + CStr(lMax), 7) + " ' " + sName)

            gWaitDlg.SetProgress(iLoop + 1)
        Next

        FileClose(iFH)
        gWaitDlg.CloseEx()
        SaveDataFile = 0
        Exit Function

ERROR_IN_PROCESS:
        gWaitDlg.CloseEx()
        MsgWarning(frmParaStr(18))
        SaveDataFile = -1
        Exit Function

ERROR_IN_PRINTLINE:
        gWaitDlg.CloseEx()
        'ファイルへの書き込みに失敗しました
        MsgWarning(frmParaStr(19))
        FileClose(iFH)
        SaveDataFile = -1
        Exit Function
    End Function

    ''' <summary>
    ''' Adds every entry of msSelTypeArrey to the controller type combo box, in array order.
    ''' </summary>
    Public Function InitCmbContType() As Short
        Dim i As Short
        For i = LBound(msSelTypeArrey) To UBound(msSelTypeArrey)
            cmbContType.Items.Add(msSelTypeArrey(i))
        Next
    End Function

    ''' <summary>
    ''' Returns the index of the first pf item whose number equals iCmpNum, or -1. lValue receives
    ''' each scanned item's value, so after a match it holds that item's value, and after no match
    ''' it holds the last item's value.
    ''' </summary>
    Public Function GetDataIndex(ByRef iCmpNum As Short, ByRef lValue As Integer) As Short
        Dim i As Short
        Dim sGrp As String
        Dim iNum As Short
        Dim sIdxNo As String
        Dim iFileMin As Short
        Dim iFileMax As Short
        Dim sFileLabel As String
        For i = 0 To pf.mnItem - 1
            pf.GetItem(i, sGrp, iNum, lValue, iFileMin, iFileMax, sFileLabel)
            If iCmpNum = iNum Then
                GetDataIndex = i
                Exit Function
            End If
        Next
        GetDataIndex = -1
        Exit Function
    End Function

    ''' <summary>
    ''' Counts the items whose list value comes back as Integer.MinValue, the value treated here as
    ''' blank. SaveAs refuses to save when the count is above zero.
    ''' </summary>
    Public Function GetValueSpaceCount() As Short
        Dim iSpaceCount As Short
        Dim itemNo As Short
        Dim value As Integer
        Dim sGrp As String
        Dim iNum As Short
        Dim lBeforeValue As Integer
        Dim sName As String
        Dim lMin As Integer
        Dim lMax As Integer
        Dim dMulti As Double
        Dim iSpecial As Short
        Dim sUnit As String

        GetValueSpaceCount = 0
        For itemNo = 0 To df.mnItem - 1
            df.GetItem(itemNo, sGrp, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit)
            value = pl.GetValueMulti(itemNo, dMulti)
            If value = Integer.MinValue Then
                iSpaceCount += 1
            End If
        Next
        GetValueSpaceCount = iSpaceCount
    End Function

    ''' <summary>
    ''' Builds a warning from two message templates: the group formatted with "000", the number with
    ''' "00" (e.g. 5 becomes 05) and the value with "00".
    ''' </summary>
    Public Function PmcCommParamError(ByVal sGrp As String, ByVal iNum As Short, ByVal lValue As Integer)
        Dim sTmp As String
        sTmp = MakeStr(frmParaStr(25), VB6.Format(sGrp, "000"), VB6.Format(iNum, "00"))
        sTmp = sTmp & MakeStr(frmParaStr(26), VB6.Format(lValue, "00"), 0)
        MsgWarning(sTmp)
    End Function

    'ステータスバーの表示を制御
    Private Sub RefreshStatusBar()
        ' Panel 0 shows the port, e.g. com3. A negative slave id shows as blank in panel 2, and
        ' otherwise it is padded to two digits, e.g. ID=07.
        statusBar1.Items(0).Text = "com" & gComPort

        If miSlaveID >= 0 Then
            statusBar1.Items(2).Text = "ID=" & VB6.Format(miSlaveID, "00")
        Else
            statusBar1.Items(2).Text = "ID=  "
        End If
    End Sub

    Public Function SetVerToStatusBar(ByRef sDispStr As String)
        ' Panel 3 holds the version text passed in.
        statusBar1.Items(3).Text = sDispStr
    End Function

    ''' <summary>
    ''' Among combo entries with the same ROM type, keeps the last whose revision is at or below the
    ''' current one. It stops at the first entry at or above the current revision once a candidate
    ''' exists. For example, current 5 and entries 3, 4, 7 select the 7 entry, entries 3, 5 select
    ''' the 5 entry, and a lone 7 selects nothing.
    ''' </summary>
    Public Function SelectDefFile(ByRef sCrRomType As String, ByRef sCrRevType As String, ByRef lUnitID As Integer) As Boolean
        Dim iIndex As Short
        Dim i As Short
        Dim sTmp As String
        Dim lComp As Integer
        Dim iContIndex As Short
        Dim iContType As Integer
        Dim sRomType As String
        Dim sPumpCapaL As String
        Dim iPumpCapaH As Short
        Dim sRevType As String

        iContIndex = -1

        iContType = cnvRev2Num(sCrRevType)
        For i = 0 To cmbContType.Items.Count - 1
            sTmp = VB6.GetItemString(cmbContType, i)
            If cnvUnitInfo(sTmp, sRomType, sPumpCapaL, sRevType, iPumpCapaH) Then
                lComp = cnvRev2Num(sRevType)
                If sRomType = sCrRomType Then
                    If iContType >= lComp Then
                        iContIndex = i
                    End If
                    If (iContIndex >= 0) And (iContType <= lComp) Then
                        iContIndex = i
                        Exit For
                    End If
                End If
            End If

        Next

        ' True only when an entry was found and the unit is not a three-axis speed control unit.
        ' The selection is applied in either case.
        SelectDefFile = False
        If iContIndex >= 0 Then
            If Judge3AxisSpeedCtrl(sCrRomType, lUnitID) = False Then
                SelectDefFile = True
            End If
            ' Setting SelectedIndex to its current value raises no change event, so the handler is
            ' called directly to reload the definitions.
            If cmbContType.SelectedIndex = iContIndex Then
                cmbContType_SelectedIndexChanged(cmbContType, New System.EventArgs())
            Else
                cmbContType.SelectedIndex = iContIndex
            End If
        End If
    End Function

    Public Function Judge3AxisSpeedCtrl(ByRef sCrRomType As String, ByRef lUnitID As Integer) As Boolean
        Judge3AxisSpeedCtrl = False
        ' True only for ROM types starting with EX02 whose unit id is 3, 4, 5 or 10.
        If VB.Left(sCrRomType, 4) = "EX02" Then
            Select Case lUnitID
                Case 3, 4, 5, 10
                    Judge3AxisSpeedCtrl = True
            End Select
        End If
    End Function

    Private Function ReadInformation() As frmCommu.comResult
        Dim sRcvData As String
        Dim iPumpCapaL As Short
        Dim iPumpCapaH As Short
        Dim lGrpId As Integer
        Dim iCmpId As Integer
        Dim sIdxNo As String
        Dim lValue As Integer
        Dim dMulti As Double
        Dim iCmpNo As Short
        Dim sRcvLabel As String


        Dim iSetNum As Integer
        Dim lSetValue() As Integer
        Dim sCmd As String
        Dim sDefCmd As String

        Dim sVersion As String

        Dim i As Integer

        Dim iRcvNum As Integer  'グループ名テーブル
        Dim lRcvValues() As Short  'グループ名テーブル

        sRcvData = ""
        iPumpCapaL = 0
        iPumpCapaH = 0
        lValue = 0

        Call clearInfo()

        ' The pump capacities come back in hundredths and are shown with one decimal, e.g. 1234 is
        ' shown as 12.3.
        If CommGetPump(CrAppNumReadInfo, 998, iPumpCapaL, iPumpCapaH) <> frmCommu.comResult.rcvack Then
            GoTo ERROR_EXIT
        End If

        txtPumpCapaL.Text = Math.Round(iPumpCapaL / 100, 1).ToString
        txtPumpCapaH.Text = Math.Round(iPumpCapaH / 100, 1).ToString

        ' The CTR reply is a tab-separated record that setInfo puts into the info text boxes.
        If CommRespPacket("CTR", sRcvData) <> frmCommu.comResult.rcvack Then GoTo ERROR_EXIT

        Call setInfo(sRcvData)

        ReadInformation = frmCommu.comResult.rcvack
        Exit Function

ERROR_EXIT:
        ' On failure the port is closed here. On success it is left open for the caller.
        frmCommu.comClose()
        ReadInformation = frmCommu.comResult.FAIL
    End Function

    Public Sub setInfo(ByVal str As String)
        On Error GoTo L_EXIT

        ' Fields: 0 model, 1 modifier, 2 date as year, month and day digits, 3 order number.
        Dim ary() As String = str.Split(vbTab) 'タブ区切りで配列化
        Dim idx As Short = ary.GetUpperBound(0)

        'モデル
        txtModel.Text = ary(0)

        '変更者
        If 1 <= idx Then
            txtModifier.Text = ary(1)
        Else
            txtModifier.Text = ""
        End If

        '注文番号
        If 3 <= idx Then
            txtOrder.Text = ary(3)
        Else
            txtOrder.Text = ""
        End If

        '変更日
        Dim dt As DateTime = DateTime.Now
        Dim sDate As String
        ' Slashes go after the sixth and then the fourth digit. Inserting at 6 first keeps index 4
        ' valid. With fewer than three fields, or a date shorter than six characters, this throws
        ' and the handler jumps to L_EXIT, leaving the date box as it was.
        sDate = ary(2).Insert(6, "/")
        sDate = sDate.Insert(4, "/")
        ' TryParse leaves dt at DateTime.MinValue when parsing fails, so the initial Now is not
        ' kept.
        DateTime.TryParse(sDate, dt)
        If 2 <= idx Then
            ' The date is shown with en-US month abbreviations whatever the system culture is.
            txtModifierDate.Text = dt.ToString("dd/MMM/yyyy", (New System.Globalization.CultureInfo("en-US")))
        Else
            txtModifierDate.Text = ""
        End If
L_EXIT:
    End Sub

    Public Sub clearInfo()
        ' txtOrder is not cleared here. setInfo sets it itself.
        txtModel.Text = ""
        txtModifier.Text = ""
        txtModifierDate.Text = ""
    End Sub

End Class
