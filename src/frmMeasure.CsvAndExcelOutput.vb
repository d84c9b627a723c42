' Saves measurement results to CSV or to an Excel worksheet, either once after a measurement or
' block by block while a continuous measurement runs. A one-shot CSV save goes from WriteCsv
' through the save dialog to getMeasureInfo and then WriteCsvFile. Continuous runs call
' WriteDataContinue once per block, which routes to WriteExcelMeaDataContinue or WriteCsvContinue
' depending on the option buttons. Every numeric output passes through cnvAryData2Disp, which
' turns raw integer samples into display values. The continuous writers keep their position in
' form-level counters between calls, and either one can end the run by invoking
' cmdMeasureStop_Click.
Imports Microsoft.VisualBasic.Compatibility
Imports HybridWin.CommonLib
Imports HybridWin.ApiDeclare

Partial Friend Class frmMeasure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control gets three flags, one per column of Ctrl's state table, coded as the trailing
    ''' comments say; for example, mcmdCommStart keeps its state in the first column and is disabled
    ''' in the other two.
    ''' </summary>
    Private Sub InitCtrlEnb()
        Ctrl.mcmdCommStart = Split("-1,0,0", ",")           '1:enb,0:dis,-1:no change
        Ctrl.mcmdCommStop = Split("0,-1,0", ",")             '1:enb,0:dis,-1:no change
        Ctrl.mcmdMeasureStart = Split("0,-1,0", ",")         '1:enb,0:dis,-1:no change
        Ctrl.mcmdMeasureStop = Split("0,0,-1", ",")         '1:enb,0:dis,-1:no change
        Ctrl.mfrmSaveFileType = Split("0,-1,0", ",")        '1:enb,0:dis,-1:no change
        Ctrl.mfrmMeaType = Split("0,-1,0", ",")              '1:enb,0:dis,-1:no change
        Ctrl.mfrmMea = Split("0,-1,0", ",")              '1:enb,0:dis,-1:no change
        Ctrl.mfrmTrig = Split("0,-1,0", ",")              '1:enb,0:dis,-1:no change
        Ctrl.mfrmSaveFile = Split("0,-1,0", ",")             '1:enb,0:dis,-1:no change
        Ctrl.mcmbMeaData = Split("0,-1,0", ",")             '1:enb,0:dis,-1:no change
        Ctrl.mcmdSelFlow = Split("0,-1,0", ",")              '1:enb,0:dis,-1:no change
        Ctrl.mcmdSelTrigDout = Split("0,-1,0", ",")          '1:enb,0:dis,-1:no change
        Ctrl.mcmdEnd = Split("-1,0,0", ",")                  '1:enb,0:dis,-1:no change
    End Sub


    '----------------------------------------------------------------------
    '機能  ：ファイル書き込み処理
    '引数  ：lAryTime:書き出すデータの時間データ lAryData:書き出すデータライブラリ
    '戻り値：なし
    '機能説明：CSVファイルに書き込み
    '備考　：
    '----------------------------------------------------------------------
    Private Sub WriteCsv(ByRef lAryTime(,) As Integer, ByRef lAryData(,) As Integer)
        Dim sInitDir As String
        Dim sDataName(,) As String
        Dim sMeaSetting(,) As String
        Dim sAryFilePath() As String
        Dim sFileName() As String

        ' Any error while checking the folder or showing the dialog abandons the save without a
        ' message.
        On Error GoTo L_END
        sInitDir = txtSaveFolder.Text
        ' When the remembered folder no longer exists, the dialog starts one level above the
        ' application directory; for example, "C:\App\bin" becomes "C:\App".
        If ExistFolder(txtSaveFolder.Text) = False Then
            Dim sCD() As String
            sCD = Split(My.Application.Info.DirectoryPath, "\")
            ReDim Preserve sCD(UBound(sCD) - 1)
            sInitDir = Join(sCD, "\")
        End If

        With dlgSaveFileSave
            .InitialDirectory = sInitDir
            .FileName = txtSaveFileName.Text
            .DefaultExt = "csv"
            .CheckPathExists = True
            .CheckPathExists = True
            .Filter = "csv File (*.csv)|*.csv"
            .OverwritePrompt = True
            .CheckPathExists = True
            .CheckPathExists = True
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End With

        ' The chosen path is split to remember the name and the folder for later saves;
        ' "C:\data\run1.csv" gives the name "run1" and the folder "C:\data". Only the text before
        ' the first dot is kept, so "a.b.csv" gives "a".
        sAryFilePath = Split(dlgSaveFileSave.FileName, "\")
        sFileName = Split(sAryFilePath(UBound(sAryFilePath)), ".")

        txtSaveFileName.Text = sFileName(0)
        ReDim Preserve sAryFilePath(UBound(sAryFilePath) - 1)
        txtSaveFolder.Text = Join(sAryFilePath, "\")
        ' For a file at a drive root such as "C:\run1.csv", only "C:" is left, so the backslash is
        ' restored to give "C:\".
        If UBound(sAryFilePath) = 0 Then
            txtSaveFolder.Text = txtSaveFolder.Text & "\"
        End If


        ' From here on, errors are no longer swallowed; WriteCsvFile handles its own file errors.
        On Error GoTo 0     '=================================以降通常処理

        Call getMeasureInfo(sDataName, sMeaSetting)
        ' Writes to the dialog's full path rather than a path rebuilt from the text boxes.
        Call WriteCsvFile(dlgSaveFileSave.FileName, lAryTime, lAryData, sDataName, sMeaSetting, msDelimiter, frmMeasureStr)
        Exit Sub

L_END:
        Exit Sub
    End Sub

    '----------------------------------------------------------------------
    '機能  ：CSVファイル書き込み (frmMeaContinuousからも)
    '引数  ：sFile:ファイル名 lAryTime:時間データ lAryData:データ sDataName:項目名 sMeaSetting:計測設定
    '----------------------------------------------------------------------
    Friend Shared Sub WriteCsvFile(ByVal sFile As String, ByRef lAryTime(,) As Integer, ByRef lAryData(,) As Integer, ByRef sDataName(,) As String, ByRef sMeaSetting(,) As String, ByVal msDelimiter As String, ByVal frmMeasureStr() As String)
        ' Shared so that another form can pass its own delimiter and message strings. The file is
        ' laid out as column 0 of gsUnitInfo, then column 0 of the setting lines, then a five-name
        ' header, then one row per sample with the time followed by four display values.
        Dim i As Integer
        Dim dAryDisp(,) As Double
        Dim iFileFreeNum As Integer

        '-----ファイルオープン
        On Error GoTo L_FILE_OPEN_ERR
        iFileFreeNum = FreeFile() 'ファイルディスクリプタを求めてオープン
        ' Output truncates the file. WriteCsv's dialog has already asked before overwriting.
        FileOpen(iFileFreeNum, sFile, OpenMode.Output)

        On Error GoTo L_FILE_WRITE_ERR
        ' UBound on a two-dimensional array gives the upper bound of the first dimension, so this
        ' loops over the rows.
        For i = 0 To UBound(gsUnitInfo) Step 1
            PrintLine(iFileFreeNum, gsUnitInfo(i, 0))
        Next

        For i = 0 To UBound(sMeaSetting)
            'シートの出力
            PrintLine(iFileFreeNum, sMeaSetting(i, 0))
        Next

        'タイトル出力
        PrintLine(iFileFreeNum, sDataName(0, 0) & msDelimiter & sDataName(0, 1) & msDelimiter & sDataName(0, 2) & msDelimiter & sDataName(0, 3) & msDelimiter & sDataName(0, 4))
        'データ書き込み
        dAryDisp = cnvAryData2Disp(lAryData)
        ' The row count is taken from the converted data, so lAryTime must have at least as many
        ' rows as lAryData.
        For i = 0 To UBound(dAryDisp)
            PrintLine(iFileFreeNum, lAryTime(i, 0) & msDelimiter & dAryDisp(i, 0) & msDelimiter & dAryDisp(i, 1) & msDelimiter & dAryDisp(i, 2) & msDelimiter & dAryDisp(i, 3))
        Next
        FileClose(iFileFreeNum)
        Exit Sub

' Nothing was opened, so the handler only shows the message.
L_FILE_OPEN_ERR:
        Call MsgWarning(frmMeasureStr(2))
        Exit Sub
' The file was opened successfully, so it is closed after the message to free the handle.
L_FILE_WRITE_ERR:
        Call MsgWarning(frmMeasureStr(3))
        FileClose(iFileFreeNum)
        Exit Sub
    End Sub

    '----------------------------------------------------------------------
    '機能  ：計測情報文字列出力
    '引数  ：sDataName:データ名の格納場所
    '                   sMeaSetting:計測設定文字列格納場所(mi.xxをそのまま表示)
    '戻り値：なし
    '機能説明：計測情報をわかる形で文字列として出力
    '備考　：
    '----------------------------------------------------------------------
    Private Function getMeasureInfo(ByRef sDataName(,) As String, ByRef sMeaSetting(,) As String)
        ' Fills a 1×5 header with "Time[ms]" in column 0 and one "name[unit]" per data combo. Each
        ' name is taken at the index stored in tMeaSet.iData, not at the combo's current
        ' selection. cmbMeaData may hold at most four combos to fit columns 1 to 4.
        Dim i As Integer
        Dim sName As String

        '----項目設定
        ReDim sDataName(0, 4)       '0～3:データ，4:時間
        sDataName(0, 0) = "Time[ms]"

        For i = 0 To cmbMeaData.GetUpperBound(0)
            Dim iItem As Integer
            iItem = tMeaSet.iData(i)
            sDataName(0, i + 1) = VB6.GetItemString(cmbMeaData(i), iItem) & "[" & mi.sUnit(iItem) & "]"
        Next i

        ' The caller receives its own copy of the settings array built by MeaSetting2Str.
        sMeaSetting = VB6.CopyArray(MeaSetting2Str())

    End Function


    '----------------------------------------------------------------------
    '機能  ：Excelシート作成
    '引数  ：なし
    '戻り値：エクセルシート
    '機能説明：グラフ用sheet作成
    '備考　：
    '----------------------------------------------------------------------
    Private Function ExcelSheetCreate() As Microsoft.Office.Interop.Excel.Worksheet
        ' Creates the worksheet that will hold the graph, using the graph sheet name constant.
        ExcelSheetCreate = cExl.CreateSheet(EXCEL_SHEET_GRAPH)
    End Function

    '----------------------------------------------------------------------
    '機能  ：EXCLE出力　(計測条件情報)
    '引数  ：exl:対象エクセルシート
    '戻り値：なし
    '機能説明：計測の条件を文字列として表示
    '備考　：
    '----------------------------------------------------------------------
    Private Sub WriteExcelMeaDataInfo(ByRef exl As Microsoft.Office.Interop.Excel.Worksheet)
        ' Lays out the sheet header: unit info from A1, settings from A5, and the column names on
        ' row 13. The data writers start at row 14 so that the values sit directly under these
        ' names.
        Dim sDataName(,) As String
        Dim sMeaSetting(,) As String
        Call getMeasureInfo(sDataName, sMeaSetting)      '--- データ取得設定の書き込み

        '-データ名書き込み
        cExl.writeRangeStr(exl, gsUnitInfo, "A1")
        cExl.writeRangeStr(exl, sMeaSetting, "A5")
        cExl.writeRangeStr(exl, sDataName, "A13")
    End Sub

    '----------------------------------------------------------------------
    '機能  ：Excel データ書き込み
    '引数  ：lAryTime:時間
    '                  lAryData:データ数値
    '戻り値：なし
    '機能説明：sheet選択後データの書き込み
    '備考　：
    '----------------------------------------------------------------------
    Private Sub WriteExcelMeaData(ByRef exl As Microsoft.Office.Interop.Excel.Worksheet, ByRef lAryTime(,) As Integer, ByRef lAryData(,) As Integer)
        ' Times go in column A and the converted values from column B, both from row 14, so each
        ' sample row lines up under the header.
        Dim dAryDisp(,) As Double
        '-時刻
        cExl.writeRangeLng(exl, lAryTime, "A14")
        dAryDisp = cnvAryData2Disp(lAryData)

        '-データ書き込み
        cExl.writeRangeDbl(exl, dAryDisp, "B14")

    End Sub

    '----------------------------------------------------------------------
    '機能  ：計測中のExcelデータ書き込み
    '引数  ：lDataTime:時刻データ，lDataBuf:計測データ，iBlkNow:現在のブロック位置
    '                  bFin:終了時True
    '戻り値：なし
    '機能説明：計測中にExcelシートへデータ書き込み，終了時にグラフ作成
    '備考　：
    '----------------------------------------------------------------------
    Public Sub WriteExcelMeaDataContinue(ByRef lDataTime(,) As Integer, ByRef lDataBuf(,) As Integer, ByRef iBlkNow As Short, ByVal bFin As Boolean)
        ' A final call with bFin set draws the graph and releases Excel. Any other call appends
        ' one block below the previous ones. Position is kept in glDataCol, the number of data
        ' rows written so far, and mlXlBlock, the block number where the last write ended.
        Dim lRow As Integer
        Dim dAryDisp(,) As Double
        ' Two rows by one column, so the timestamp and the block range land in column F on rows
        ' lRow and lRow+1.
        Dim sInfo(1, 0) As String

        If bFin Then
            '-グラフ作成と終了処理
            WriteExcelGraph(mwExcelSheet, 4, glDataCol)
            WriteExcelEnd()
        Else
            '-最初のデータでブック作成
            If lDataTime(0, 0) = 0 Then
                mwExcelBook = cExl.CreateBook2()
                mwExcelSheet = mwExcelBook.Worksheets.Add()
                WriteExcelMeaDataInfo(mwExcelSheet)
            End If
            If glDataCol = 0 Then mlXlBlock = 0
            ' For example, the first block is written at row 14; after it, glDataCol grows by
            ' BLOCK_DATA_NUM, and the next block starts that many rows lower.
            lRow = glDataCol + 14
            '-時刻
            cExl.writeRangeLng(mwExcelSheet, lDataTime, "A" & lRow)
            dAryDisp = cnvAryData2Disp(lDataBuf)
            '-データ書き込み
            cExl.writeRangeDbl(mwExcelSheet, dAryDisp, "B" & lRow)
            sInfo(0, 0) = MakeStr(frmMeasureStr(4), Today & " " & TimeOfDay, CStr(0))
            sInfo(1, 0) = MakeStr(frmMeasureStr(5), mlXlBlock & " to " & iBlkNow, CStr(0))
            cExl.writeRangeStr(mwExcelSheet, sInfo, "F" & lRow)
            glDataCol = glDataCol + BLOCK_DATA_NUM
            ' The row count is capped near the worksheet limit by clamping it to CONTINUE_DATA_MAX
            ' and stopping the measurement.
            If glDataCol >= 31999 Then
                glDataCol = CONTINUE_DATA_MAX
                Call cmdMeasureStop_Click(cmdMeasureStop, New System.EventArgs())
            End If
            ' The next block's range label starts from this block number.
            mlXlBlock = iBlkNow
        End If
    End Sub

    '----------------------------------------------------------------------
    '機能  ：計測データの表示値変換
    '引数  ：lAryData:計測データ
    '戻り値：表示値の配列
    '機能説明：計測データを表示用の数値に変換
    '備考　：
    '----------------------------------------------------------------------
    Friend Shared Function cnvAryData2Disp(ByRef lAryData(,) As Integer) As Double(,)
        ' Produces an array of the same shape as the input. Each cell is converted by
        ' cnvData2Value, using the setting index for its column from tMeaSet.iData and, as the
        ' third argument, the same row's column 2 value. The caller receives a copy of the result.
        Dim j As Object
        Dim i As Object
        Dim lRowMax As Object = UBound(lAryData, 1)
        Dim iColMax As Short = UBound(lAryData, 2)
        Dim dAryDisp(lRowMax, iColMax) As Double

        For i = 0 To lRowMax
            For j = 0 To iColMax
                dAryDisp(i, j) = cnvData2Value(lAryData(i, j), tMeaSet.iData(j), lAryData(i, 2))
            Next j
        Next i
        cnvAryData2Disp = VB6.CopyArray(dAryDisp)
    End Function

    '----------------------------------------------------------------------
    '機能  ：グラフ書き込み
    '引数  ：exl:対象シート
    '                  lRows:書き込むデータ列数
    '                   lCols:書き込むデータ数
    '戻り値：なし
    '機能説明：データをエクセルに記録
    '備考　：
    '----------------------------------------------------------------------
    Private Sub WriteExcelGraph(ByRef exl As Microsoft.Office.Interop.Excel.Worksheet, ByRef lRows As Integer, ByRef lCols As Integer)
        Dim gosChart As Object
        Dim i As Short
        Dim lngColor() As Integer
        Dim lWeight() As Integer

        '-データ書き込みチャート作成
        gosChart = cExl.writeGraph2(exl, "A13", lRows, lCols, "", "time[ms]")

        ReDim lngColor(lblDataNum.GetUpperBound(0))
        ReDim lWeight(lblDataNum.GetUpperBound(0))
        ' The series colors are taken from the on-screen value labels, converted to OLE colors, so
        ' the chart matches the display. Every series gets the same fixed weight constant.
        For i = 0 To (lblDataNum.GetUpperBound(0))
            '--**********色設定変更
            lngColor(i) = System.Drawing.ColorTranslator.ToOle(lblDataNum(i).ForeColor)
            lWeight(i) = -4138
        Next i
        cExl.writeGraphLineSet(gosChart, lngColor, lWeight)

    End Sub

    '----------------------------------------------------------------------
    '機能  ：Excel　最後の処理
    '引数  ：なし
    '戻り値：なし
    '機能説明：可視化とタスク終了
    '備考　：計測終了時にのみ使用
    '----------------------------------------------------------------------
    Private Sub WriteExcelEnd()
        ' Excel is made visible before EndApp, so the finished workbook stays open for the user.
        cExl.VisibleEnb()
        cExl.EndApp()
    End Sub

    '----------------------------------------------------------------------
    '機能  ：計測中データの書き込み
    '引数  ：lDataTime:時刻データ，lDataBuf:計測データ，iBlkNow:現在のブロック位置
    '戻り値：なし
    '機能説明：計測中にファイル，データ書き込み
    '備考　：
    '----------------------------------------------------------------------
    Public Sub WriteDataContinue(ByRef lDataTime(,) As Integer, ByRef lDataBuf(,) As Integer, ByRef iBlkNow As Short)
        Dim i As Short
        Dim iBlk As Short

        '-保存中チェック
        If (optMeaMode(MEA_MODE_CONTINUE).Checked) Then
            If optSaveFileType(FILE_EXCEL).Checked Then 'EXCEL
                WriteExcelMeaDataContinue(lDataTime, lDataBuf, iBlkNow, False)
            Else
                'CSV(memo)
                ' False comes only from a write error in WriteCsvContinue.
                If WriteCsvContinue(lDataTime, lDataBuf, iBlkNow) = False Then     'ファイル保存容量オーバー
                    ' A CSV write error stops the run first and then tells the user.
                    Call cmdMeasureStop_Click(cmdMeasureStop, New System.EventArgs())
                    Call MsgInfomation(frmMeasureStr(40))
                End If
            End If
            '-最終値をラベル表示
            iBlk = UBound(lDataBuf)
            For i = 0 To 3
                lblValue(i).Text = cnvData2Value(lDataBuf(iBlk, i), cmbMeaData(i).SelectedIndex, lDataBuf(iBlk, 2))
            Next
        End If

    End Sub

    '----------------------------------------------------------------------
    '機能  ：計測中CSVファイル書き込み
    '引数  ：lDataTime:時刻データ，lDataBuf:計測データ，iBlkNow:現在のブロック位置
    '戻り値：True:正常 False:書き込みエラー
    '機能説明：100ブロック毎に新しいCSVファイルを作成してデータ書き込み
    '備考　：ファイル数が上限に達したら計測停止
    '----------------------------------------------------------------------
    Public Function WriteCsvContinue(ByRef lDataTime(,) As Integer, ByRef lDataBuf(,) As Integer, ByRef iBlkNow As Short) As Boolean
        ' Each call writes one 64-row block, rows 0 to 63, and starts a new numbered file every
        ' 100 blocks. The file is closed after each block and reopened in Append mode next time,
        ' so msCsvFilePath must persist between calls. The function returns True both on success
        ' and when the file limit is reached.
        On Error GoTo L_WRITE_ERR
        Dim iRow As Short
        Dim dAryDisp(,) As Double
        Dim oFile As Object
        Dim iFileNum As Integer

        ' If the file limit has already been reached, control drops through to L_FILE_MAX and
        ' stops the measurement again.
        If glFileNum < glFileCsvMax Then
            iFileNum = FreeFile()
            ' glBlockNum counts the blocks written, so new files begin at blocks 0, 100, 200 and
            ' so on.
            If glBlockNum Mod 100 = 0 Then
                '-新しいファイル作成
                If glFileNum = 0 Then
                    miCsvBlock = 0
                End If
                glFileNum = glFileNum + 1
                ' The counter is checked after it is incremented, so the file numbered
                ' glFileCsvMax is never created; with a limit of 3, only files 001 and 002 are
                ' written.
                If glFileNum >= glFileCsvMax Then
                    GoTo L_FILE_MAX
                End If
                msCsvFilePath = txtSaveFolder.Text
                If Strings.Right(txtSaveFolder.Text, 1) <> "\" Then
                    msCsvFilePath = msCsvFilePath & "\"
                End If
                msCsvFilePath = msCsvFilePath & txtSaveFileName.Text
                ' For example, folder "D:\log", name "run" and file number 2 give
                ' "D:\log\run002.csv".
                msCsvFilePath = msCsvFilePath & VB6.Format(glFileNum, "000") & ".csv"
                ' An existing file is truncated, and a missing one is created by Append.
                If ExistFile(msCsvFilePath) Then
                    FileOpen(iFileNum, msCsvFilePath, OpenMode.Output)
                Else
                    FileOpen(iFileNum, msCsvFilePath, OpenMode.Append)
                End If
                ' Records that a file is open, so the error handler closes it only when it has
                ' actually been opened.
                oFile = iFileNum
                'タイトル出力
                PrintLine(iFileNum, "TIME" & msDelimiter & cmbMeaData(0).Text & msDelimiter & cmbMeaData(1).Text & msDelimiter & cmbMeaData(2).Text & msDelimiter & cmbMeaData(3).Text & msDelimiter & "HYBRID-WIN:" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build)
            Else
                FileOpen(iFileNum, msCsvFilePath, OpenMode.Append)
                oFile = iFileNum
            End If
            'データ書き込み
            dAryDisp = cnvAryData2Disp(lDataBuf)
            ' Rows 0 and 1 carry an extra column with the timestamp and the block range from
            ' miCsvBlock to iBlkNow.
            PrintLine(iFileNum, lDataTime(0, 0) & msDelimiter & dAryDisp(0, 0) & msDelimiter & dAryDisp(0, 1) & msDelimiter & dAryDisp(0, 2) & msDelimiter & dAryDisp(0, 3) & msDelimiter & MakeStr(frmMeasureStr(4), Today & " " & TimeOfDay, CStr(0)))
            PrintLine(iFileNum, lDataTime(1, 0) & msDelimiter & dAryDisp(1, 0) & msDelimiter & dAryDisp(1, 1) & msDelimiter & dAryDisp(1, 2) & msDelimiter & dAryDisp(1, 3) & msDelimiter & MakeStr(frmMeasureStr(5), " from " & miCsvBlock & " to " & iBlkNow, CStr(0)))
            PrintLine(iFileNum, lDataTime(2, 0) & msDelimiter & dAryDisp(2, 0) & msDelimiter & dAryDisp(2, 1) & msDelimiter & dAryDisp(2, 2) & msDelimiter & dAryDisp(2, 3))
            ' The row range is fixed, so lDataTime and lDataBuf must have at least 64 rows.
            For iRow = 3 To 63
                PrintLine(iFileNum, lDataTime(iRow, 0) & msDelimiter & dAryDisp(iRow, 0) & msDelimiter & dAryDisp(iRow, 1) & msDelimiter & dAryDisp(iRow, 2) & msDelimiter & dAryDisp(iRow, 3))
            Next iRow
            ' The next block's range starts where this one ended.
            miCsvBlock = iBlkNow
            glBlockNum = glBlockNum + 1
            WriteCsvContinue = True
            FileClose(iFileNum)
            Exit Function
        End If

L_FILE_MAX:
        '-ファイル数上限で計測停止
        WriteCsvContinue = True
        Call cmdMeasureStop_Click(cmdMeasureStop, New System.EventArgs())
        Exit Function

L_WRITE_ERR:
        WriteCsvContinue = False
        ' If the error came before FileOpen, oFile is still Nothing and no file is closed.
        If Not IsNothing(oFile) Then
            FileClose(iFileNum)
        End If
    End Function
End Class
