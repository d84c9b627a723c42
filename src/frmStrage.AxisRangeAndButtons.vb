' Handles the form's axis-range combo boxes, the window and slider arithmetic for the horizontal
' axis, the vertical graph offset, and the file, redraw, clear, save, exit, communication and
' sampling buttons. Changing an X or Y range combo disables the controls, recomputes the zoom
' window or vertical scale, redraws, then re-enables the controls and records the selected index.
' A one-shot flag per axis lets one change skip the recompute. The X window is built in a fixed
' order: midpoint from the slider, width from the combo, edges clamped to the data, then slider
' position and redraw. The communication button polls with Application.DoEvents until
' gbFlg.CommuRunning is cleared, and while sampling it appends rows to two CSV targets.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks

Partial Friend Class frmStrage
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the graph picture vertically and keeps the Y scale and Y info pictures at the same Top
    ''' so they stay aligned. None of the ByRef arguments is modified. Example: lTopIdx 500, iShift
    ''' 100, iTotal 200 gives lShift 600 and lDiff 400, so the third branch sets Top to
    ''' TwipsToPixelsY(-400 * fTmp).
    ''' </summary>
    Private Sub GraphShiftY(ByRef lTopIdx As Integer, ByRef iTotal As Short, ByRef iShift As Short)

        ' Declared Object, so under Option Strict Off the comparison below is late-bound.
        Dim lDiff As Object
        Dim lShift As Integer
        Dim fTmp As Single

        lShift = lTopIdx + iShift

        lDiff = lShift - iTotal

        ' Twips per step: the visible Y width divided into 1000 parts, used to turn index
        ' differences into a twip offset.
        fTmp = CSng(lGraphVisibleWidthY / 1000)

        ' A position more than 1000 below the total pins the graph at Top 0. A shifted index above
        ' 6000 is clamped to the 6000 offset. Any other position scrolls by -lDiff steps.
        If lDiff < -1000 Then
            picGraph_ctrl.Top = 0
        ElseIf 6000 < lShift Then
            picGraph_ctrl.Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(-(6000 - iTotal) * fTmp)
        Else
            picGraph_ctrl.Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(-lDiff * fTmp)
        End If

        picScaleY_ctrl.Top = picGraph_ctrl.Top
        picInfoY_ctrl.Top = picGraph_ctrl.Top
    End Sub

    ''' <summary>
    ''' Computes the new top value of the Y scale after a zoom, working from the pre-zoom state in
    ''' tZoomY and the current Y slider. It first finds the intercept value on the pre-zoom scale,
    ''' takes that intercept's fractional distance below sPrePerTop, then applies that fraction to
    ''' the post-zoom span. Example: combo item "5" and sPreZoomSpan 1 give fTmpGraph 350. With the
    ''' slider at 0, fTmpValue is sPrePerTop - 25; iFixedPos 0 adds (5 / 1 * 10) / 2 = 25, so
    ''' fTmpSld is 0 and the result equals sPrePerTop.
    ''' </summary>
    Private Function CalcTopPer() As Single

        Dim fTmpGraph As Single
        Dim iZoom As Short
        Dim fTmpSld As Single
        Dim Ret As Single
        Dim fTmpValue As Object
        Dim fTmpPos As Single
        Dim fOffset As Single

        With tZoomY

            'ｸﾞﾗﾌﾞ切片を回答
            fOffset = 0.85714287!
            fTmpGraph = GetTotalPer(.sPreZoomSpan, tZoomY.iPreCmbListIndex)

            ' The slider fraction is Value over the highest reachable value (Maximum - LargeChange
            ' + 1), so the intercept moves from 0 up to fTmpGraph * fOffset as the slider travels.
            fTmpPos = fTmpGraph * fOffset * (sldAxisY.Value / (sldAxisY.Maximum - sldAxisY.LargeChange + 1))

            '切片部をピクチャーエリア上座標で算出
            fTmpValue = .sPrePerTop - fTmpPos - (fTmpGraph / 14)

            ' iFixedPos 0 raises the intercept and 2 lowers it, each by half of the combo value
            ' over sPreZoomSpan times 10. Any other value leaves it unchanged.
            Select Case .iFixedPos
                Case 0 '0段目固定
                    '切片の座標は上に行くほどﾌﾞﾗｽ
                    fTmpValue = fTmpValue + ((CDbl(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbScaleAxsisY, tZoomY.iPreCmbListIndex)) / .sPreZoomSpan) * 10) / 2
                Case 2
                    '切片の座標は上に行くほどﾌﾞﾗｽ
                    fTmpValue = fTmpValue - ((CDbl(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbScaleAxsisY, tZoomY.iPreCmbListIndex)) / .sPreZoomSpan) * 10) / 2
            End Select

            'ﾌﾟﾚｽﾞｰﾑレベル目盛り上端の値[個/TOPPER] 前段ｽｹｰﾙののH頂点はI個
            fTmpSld = (.sPrePerTop - fTmpValue) / fTmpGraph

            'ズームレベル目盛上端の値[個/TOPPER]
            iZoom = GetTotalPer(.sZoomSpan, tZoomY.iPreCmbListIndex)

            'ズーム後の切片タイム
            fTmpPos = fTmpSld * iZoom

            ' Intercept plus the same proportional distance measured on the post-zoom span. iZoom
            ' is a Short, so the post-zoom span is already rounded to a whole number.
            Ret = fTmpValue + fTmpPos
        End With

        CalcTopPer = Ret

    End Function '正常 2004.10.15

    ''' <summary>
    ''' Returns combo item * 70 / sScale, rounded to a Short with banker's rounding. Example: item
    ''' "2" with scale 3 gives 140 / 3 = 46.67, which becomes 47. A result above 32767 raises an
    ''' OverflowException, and a non-numeric combo item fails in CDbl.
    ''' </summary>
    Private Function GetTotalPer(ByRef sScale As Single, ByRef iCmbIdx As Short) As Short
        '***************************************************************
        '　機能　：　グラフの切片値を計算する。
        '　返り値：　計算されたグラフの切片値[PER]
        '　機能説明：　現在のコンボボックス内の値とグラフのスケールの値からグラフの切片値を計算する。
        '　備考　：
        '****************************************************************
        '更新履歴　2004.08.04
        '***************************************************************'

        GetTotalPer = CDbl(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbScaleAxsisY, iCmbIdx)) * 10 * 7 / sScale

    End Function '正常 2004.10.15

    ''' <summary>
    ''' Y range combo handler. It does nothing but re-enable the controls while gbFlgInit is False,
    ''' as during file loading. The same happens when bChangeCmbAxsisYOnly is set, and that flag is
    ''' cleared here so the skip applies to one change only.
    ''' </summary>
    Private Sub cmbScaleAxsisY_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbScaleAxsisY.SelectedIndexChanged
        ' *****************************************************************
        '　機能　：　コンボボックスの値を変更した時に実行される関数
        '　返り値：　なし
        '　機能説明：　
        '　備考　：　・GRAPH:99~160で実装
        '********************************************************************

        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)

        If gbFlgInit Then
            If Not bChangeCmbAxsisYOnly Then

                ' Invalid input jumps straight to re-enabling the controls, with no zoom or
                ' redraw.
                If Not JudgeInputData() Then GoTo Fin_Change

                ' A False result from the zoom step leaves no valid drawing, so the picture is
                ' cleared instead of keeping stale lines.
                If Not ZoomYBtnProcessing(True, True) Then
                    ClearPicture()
                End If

                DrawCursorTrig()
            End If
            bChangeCmbAxsisYOnly = False
        End If

Fin_Change:
        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)
        ' Recorded on every path, including the skipped and failed ones, so it always holds the
        ' combo's last index.
        tZoomY.iPreRangeCmb = CShort(cmbScaleAxsisY.SelectedIndex)
    End Sub

    ''' <summary>
    ''' X range combo handler. It mirrors the Y handler, but runs the zoom step and the full window
    ''' recalculation without checking the zoom result. It always clears bZoomXTrue.
    ''' </summary>
    Private Sub cmbScaleAxsisX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbScaleAxsisX.SelectedIndexChanged
        ' *****************************************************************
        '　機能　：　コンボボックスの値を変更した時に実行される関数
        '　返り値：　なし
        '　機能説明：　・横軸のレンジコンボをいじった時に実行される関数
        '　備考　：
        '********************************************************************
        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)

        If gbFlgInit Then
            If Not bChangeCmbAxsisXOnly Then

                ZoomXBtnProcessing(True, True)
                AxsisXChangeProcessing()

            End If

            bChangeCmbAxsisXOnly = False

        End If

        bZoomXTrue = False

        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)
        tZoomX.iPreRangeCmb = CShort(cmbScaleAxsisX.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Rebuilds the horizontal window after an X range change, in dependent order. The midpoint is
    ''' taken from the slider and the old window start. The width comes from the combo, and the
    ''' edges are clamped around the midpoint. The slider and the drawing then follow the new start.
    ''' sAxisXInitValue is nonzero only between CalcAxisXTopValue and ClrAxisXTopValue, so only the
    ''' redraw in between sees the offset.
    ''' </summary>
    Private Sub AxsisXChangeProcessing()

        If Not JudgeInputData() Then '正常
            Exit Sub
        End If

        ' This is the form-level tIdx, not tXRange.tIdx. The midpoint below still reads the old
        ' window start from tXRange.tIdx.
        tIdx.lDrawFin = 0

        CalcDataNumScrMid() '丸い

        CalctGraph(True)

        ClearPicture()

        CalcIndicateDataWidth() '正常

        CalcDataNumEdge()

        CalcAxisXTopValue()

        ' The slider range is the window length: window end minus window start in tXRange.tIdx.
        SetSldAxisXMax(tXRange.tIdx.lDataNew - tXRange.tIdx.lDrawFin) '正常 2004.10.07
        Point2Slider(CShort(CalcSldr()), 0) '正常
        DrawLineReDraw(tXRange.tIdx.lDrawFin, True, True)

        DrawCursorTrig()

        ClrAxisXTopValue()
    End Sub

    ''' <summary>
    ''' Slider position (Object result, converted to Short by its caller) that places the window
    ''' start 500 points before the midpoint: point of the midpoint + 500 - point of the window
    ''' start.
    ''' </summary>
    Private Function CalcSldr()

        Dim iPointTop As Integer
        Dim iPointMid As Integer

        With tXRange
            iPointTop = DataNum2Point(.tIdx.lDrawFin)
            iPointMid = DataNum2Point(.iDataNumMid)
            CalcSldr = iPointMid + 1000 / 2 - iPointTop
        End With

    End Function

    ''' <summary>
    ''' Horizontal value at the window start: the start index times the sampling interval in tGraph.
    ''' </summary>
    Private Sub CalcAxisXTopValue()

        sAxisXInitValue = tXRange.tIdx.lDrawFin * tGraph.iInterval '正常

    End Sub

    Private Sub ClrAxisXTopValue()
        '***************************************************************
        '　機能　：　グラフの描画基準の値を０にする
        '　返り値：　なし
        '　機能説明：　１の関数を定義
        '　備考　：　
        '****************************************************************
        '更新履歴　2004.08.30
        '***************************************************************'

        sAxisXInitValue = 0

    End Sub '正常 2004.09.30

    ''' <summary>
    ''' Finds the data index at the slider centre (slider value + 500 points) relative to the
    ''' current window start. It also stores, in data units, how far the point-rounded centre sits
    ''' from the slider position. Example: slider 300, sTimeInterval 1, sPointInterval 2, start 100.
    ''' lTmpPosi is 800, so iDataNumMid = 800 * 1 / 2 + 100 = 500. lPtCenter is 1000 and
    ''' lPtFromDrawTop is 1600, so the stored shift is (1000 - 1600) * 1 / 2 = -300.
    ''' </summary>
    Private Sub CalcDataNumScrMid()

        Dim lTmpPosi As Integer
        Dim lPtCenter As Integer
        Dim lPtFromDrawTop As Integer

        With tGraph
            lTmpPosi = 0
            ' When the slider has no travel (highest reachable value 0), lTmpPosi stays 0 and the
            ' midpoint equals the window start.
            If sldAxisX.Maximum - sldAxisX.LargeChange + 1 <> 0 Then
                lTmpPosi = CInt(sldAxisX.Value + 1000 / 2)
            End If

            'ﾄﾞﾛ開始位置[ﾄﾞｯﾄ]+900/2[ﾄﾞｯﾄ]をﾃﾞｰﾀNoに変換してデータ数繰り上り NoMidle[個]
            tXRange.iDataNumMid = CShort((lTmpPosi * .sTimeInterval / .sPointInterval) + tXRange.tIdx.lDrawFin)

            '新しい仮想ZERO[個]をドットに変換する[ﾄﾞｯﾄ]
            lPtCenter = CInt(tXRange.iDataNumMid * .sPointInterval / .sTimeInterval)

            'McCenter(O.P.B系) - McSldr(ｽﾗｲﾀﾞｰ上表示ﾄﾞﾛ)[ﾄﾞｯﾄ]
            lPtFromDrawTop = CInt(lTmpPosi * .sPointInterval / .sTimeInterval)

            ' Converted back from points to data units.
            tXRange.lPointShiftFromDataNumMid = CInt(((lPtCenter - lPtFromDrawTop) * .sTimeInterval) / .sPointInterval)
        End With

    End Sub

    ''' <summary>
    ''' Window width in data points: combo value * 100 divided by the sampling interval, rounded by
    ''' CInt. Example: "5" with iInterval 10 gives 500 / 10 = 50.
    ''' </summary>
    Private Sub CalcIndicateDataWidth()

        Dim lTmpWidth As Integer

        lTmpWidth = CDbl(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbScaleAxsisX, cmbScaleAxsisX.SelectedIndex)) * 10 * 10 '正常 2004.09.29

        tXRange.lDataWidth = CInt(lTmpWidth / tGraph.iInterval)

    End Sub

    ''' <summary>
    ''' Places a window of lDataWidth around iDataNumMid inside 0 .. tIdx.lDataNew. The form-level
    ''' tIdx.lDataNew is the data total, while .tIdx.lDataNew is the window end. Example: midpoint
    ''' 20, width 50, total 1000. The left edge -5 gives lShiftLeft 5 and start 0. The right edge is
    ''' 45 with no right shift, so the end is pushed to 45 + 5 = 50 and the width is kept. Midpoint
    ''' 990 instead gives end 1000 and start 965 - 15 = 950.
    ''' </summary>
    Private Sub CalcDataNumEdge()

        Dim lTmpVal As Integer

        With tXRange
            lTmpVal = CInt(.iDataNumMid - (.lDataWidth / 2))

            .lShiftLeft = 0
            If lTmpVal < 0 Then
                .lShiftLeft = 0 - lTmpVal
                lTmpVal = 0
            End If
            .tIdx.lDrawFin = lTmpVal

            lTmpVal = CInt(.iDataNumMid + (.lDataWidth / 2))
            .lShiftRight = 0
            If lTmpVal > tIdx.lDataNew Then
                .lShiftRight = lTmpVal - tIdx.lDataNew
                lTmpVal = tIdx.lDataNew
            End If
            .tIdx.lDataNew = lTmpVal

            ' The lost width is moved to the other side only when one side was clipped. When both
            ' sides are clipped the window is simply the whole data range, and when neither is,
            ' both shifts are 0.
            If (.lShiftLeft = 0) Or (.lShiftRight = 0) Then
                .tIdx.lDrawFin = .tIdx.lDrawFin - .lShiftRight
                .tIdx.lDataNew = .tIdx.lDataNew + .lShiftLeft
            End If

            ' The final clamps keep both edges within the data even after the push.
            If .tIdx.lDrawFin < 0 Then .tIdx.lDrawFin = 0 '念の為

            If .tIdx.lDataNew > tIdx.lDataNew Then
                .tIdx.lDataNew = tIdx.lDataNew '念の為
            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns the data index the redraw starts from. This is 0 unless the X zoom is on; then it is
    ''' the window start, and the scale strings are redrawn with the window's horizontal offset
    ''' applied only for that call.
    ''' </summary>
    Private Function CalcDrawIdxDataNum() As Integer
        '***************************************************************
        '　機能　：　ズーム状態を見て、時間軸基準のデータ数を算出し、関数内でセットした値を返す。
        '　返り値：　画面表示時間軸基準のデータ番号　Nou-Zoom　OR  乗数のあるデータNO
        '　機能説明：　ボタンズームON状態　or ZoomOFF状態　で関数を定義
        '　備考　：　
        '****************************************************************
        '更新履歴　2004.09.31
        'GRAPH0:18　雛形下部
        '***************************************************************'

        CalcDrawIdxDataNum = 0

        If tZoomX.bEnable Then
            CalcDrawIdxDataNum = tXRange.tIdx.lDrawFin
            CalcAxisXTopValue()
            DrawScaleStr()
            ClrAxisXTopValue()
        End If

    End Function '正常 2004.09.31

    ''' <summary>
    ''' Sample modes 0-2 scroll the X slider to the left end. Modes 3 and 4 scroll it so that
    ''' tIdx.lPicPoint shows, and CType raises an OverflowException above 32767.
    ''' </summary>
    Private Sub setGraphPositionX()
        Select Case cmbSampleMode.SelectedIndex
            Case 0, 1, 2
                sldAxisX.Value = 0
            Case 3, 4
                Point2Slider(CType(tIdx.lPicPoint, Short), 0)
        End Select
    End Sub
    ''' <summary>
    ''' Sets the X slider so that iPoint lies 1000 points in from the left, plus iGap. A point under
    ''' 1000 gives 0. When fewer than iGap points remain before XPOINTtotal, the slider goes to
    ''' XPOINTtotal - 1000. The result is then capped at the slider's highest reachable value.
    ''' Example: iPoint 1500, iGap 0, XPOINTtotal 5000 gives 500.
    ''' </summary>
    Private Sub Point2Slider(ByRef iPoint As Short, ByRef iGap As Short)
        Dim iTop As Short

        iTop = iPoint - 1000
        If iTop < 0 Then
            iTop = 0
        ElseIf (XPOINTtotal - iPoint) < iGap Then
            iTop = XPOINTtotal - 1000
        Else
            iTop = CShort(iTop + iGap)
        End If

        If sldAxisX.Maximum - sldAxisX.LargeChange + 1 <= iTop Then
            iTop = sldAxisX.Maximum - sldAxisX.LargeChange + 1
        End If

        sldAxisX.Value = iTop

    End Sub

	''' <summary>
	''' Loads a CSV chosen by the user. Settings are read from a copy of the file at
	''' profData.msPath, which is deleted again on both the empty-data and the success path. Then
	''' the axis handlers are replayed, the graph data is loaded from the original file, and the
	''' views are reset. bCtrlEnableFixed and bFileReading are set for the whole run and cleared at
	''' Fin_Loop on every exit path.
	''' </summary>
	Private Sub btnFileRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFileRead.Click
        '*****************************************************************
        '　機能　：　ファイル読込ボタンを押した時に実行される関数
        '　返り値：　なし
        '　機能説明：　ファイルの存在を判定して読込む
        '　備考　：
        '********************************************************************

        bFileReading = True

        Dim strPath As String
        Dim bWaitIdxEnable As Boolean
        Dim iSaveDataNew As Short
        Dim iSearchIdx As Short
        Const CTRL_HARD_DISABLE As Short = 3

        'ボタンを無効化
        SetCtrlEnable(CTRL_HARD_DISABLE, False) 'INVALID
        bCtrlEnableFixed = True

        'ディレクトリーパス読込（ユーザー設定用）
        strPath = prof.ReadValue("user", "SaveFilePath")

        ' The error trap covers only the dialog. It is switched off right after, so later failures
        ' are not reported through err_Popen.
        On Error GoTo err_Popen 'ERR判定(ファイルが見つからない場合)

        With dlgOpenFileOpen

            .InitialDirectory = strPath

            '読込　専用パスにしない(何番目かのファイル以降を選択)
            .ShowReadOnly = False

            .Filter = "CSV File (*.CSV)|*.CSV"
            ' Cancel leaves through Fin_Loop, which re-enables the controls.
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then GoTo Fin_Loop

        End With

        On Error GoTo 0
        ' The wait dialog's timer state and cancel button are saved here and restored on both
        ' later exit paths.
        bWaitIdxEnable = gWaitDlg.Timer1.Enabled
        gWaitDlg.cmdCancel.Visible = False '気持ち悪いので消してしまおう

        '読込開始を通知
        gWaitDlg.Initialize(frmStrageStr(18), 100)

        AddtMea(tMea, True) '必ずやっとく

        ' With gbFlgInit False, the combo handlers skip their recalculation while the settings
        ' load.
        gbFlgInit = False

        ClearPicture()

        ResetZoomBtnProcessing(False, False)

        ' The profile reads the copy from its own folder.
        profData.SetFilePath(FILE_Dummy)
        SetDummyFile(dlgOpenFileOpen.FileName, profData.msPath)

        gWaitDlg.SetProgress(20)

        loadSettingFromFile(FILE_Dummy)

        gWaitDlg.SetProgress(80)

        gbFlgInit = True
        ' No data: warn, restore the wait dialog, delete the copy and stop before any drawing.
        If tIdx.lDataNew = 0 Then
            MsgWarning(frmStrageStr(20))
            gWaitDlg.CloseEx()
            gWaitDlg.Timer1.Enabled = bWaitIdxEnable
            gWaitDlg.cmdCancel.Visible = True
            Kill(profData.msPath)
            GoTo Fin_Loop
        End If

        ' The text box shows only the name after the last backslash, or the whole string if there
        ' is none.
        iSearchIdx = InStrRev(dlgOpenFileOpen.FileName, "\")

        If iSearchIdx = 0 Then
            txtReadFile.Text = dlgOpenFileOpen.FileName
        Else
            txtReadFile.Text = Mid(dlgOpenFileOpen.FileName, iSearchIdx + 1)
        End If

        Kill(profData.msPath)

        SaveMeasureCondition()

        gWaitDlg.SetProgress(100)

        '初期処理を装っているだけなので

        iSaveDataNew = CShort(tIdx.lDataNew)

        ' The data total is zero while both combo handlers run, so the window calculations clamp
        ' the window end to 0. The saved total is restored right after.
        tIdx.lDataNew = 0
        cmbScaleAxsisX_SelectedIndexChanged(cmbScaleAxsisX, New System.EventArgs())
        cmbScaleAxsisY_SelectedIndexChanged(cmbScaleAxsisY, New System.EventArgs())

        tIdx.lDataNew = iSaveDataNew

        gWaitDlg.CloseEx()
        gWaitDlg.Timer1.Enabled = bWaitIdxEnable
        gWaitDlg.cmdCancel.Visible = True

        SetSldAxisXMax(tIdx.lDataNew)
        sldAxisX.Value = 0
        sldAxisY.Value = YSLDRInitPoint

        loadGraphData(dlgOpenFileOpen.FileName)

        ' Draws from index 0 before the zoom window start is reset and the zoom reset button is
        ' replayed.
        DrawLineReDraw(0, True, False)

        'ズームエリア初期化
        tXRange.tIdx.lDrawFin = 0

        ' Sample mode 1 shows itMeaNum + 1 as the overwrite count. Every other mode shows 0.
        If cmbSampleMode.SelectedIndex = 1 Then
            lblOverWriteCount.Text = CStr(itMeaNum + 1)
        Else
            lblOverWriteCount.Text = CStr(0)
        End If

        tOverWrite.iMeaCount = itMeaNum
        btnResetZoom_Click(btnResetZoom, New System.EventArgs()) '確定

        Select Case cmbSampleMode.SelectedIndex
            Case 0, 1, 2
                tCursorTrigPos.bVisible = True
                DrawCursorTrig()
        End Select

        DrawFinProcessing()
        GoTo Fin_Loop

err_Popen:
        ' Error number 2 is passed over silently. Other errors show a warning and clear the trap.
        If Err.Number <> 2 Then
            MsgWarning(frmStrageStr(1))
            On Error GoTo 0
        End If

Fin_Loop:
        bCtrlEnableFixed = False
        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)

        '終了
        bFileReading = False

    End Sub


    ''' <summary>
    ''' Redraws the current data. The cursor visibility is read before ClearPicture so the cursor
    ''' can be drawn again afterwards. The start index comes from CalcDrawIdxDataNum, and the second
    ''' redraw argument is True only when the saved sampling mode is 1.
    ''' </summary>
    Private Sub btnRedraw_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRedraw.Click
        Dim iTmpDrawIdx As Integer
        Dim bCursorVisible As Boolean
        'ボタンを無効化
        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)

        bCursorVisible = tCursor(0).bVisible

        '初期チェック（未入力アラーム出力）
        If Not JudgeInputData() Then GoTo Fin_Redraw

        ClearPicture()

        iTmpDrawIdx = CalcDrawIdxDataNum()

        If stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_SamplingMode) = 1 Then
            DrawLineReDraw(iTmpDrawIdx, True, False)
        Else
            DrawLineReDraw(iTmpDrawIdx, False, False)
        End If

        '指示線の再描画
        DrawCursorTrig()
        If bCursorVisible Then
            CursorReDraw()
        End If

Fin_Redraw:
        'ボタンを元に戻す
        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)

    End Sub

    ''' <summary>
    ''' Setting KillProcessingFlag and clearing CommuRunning makes the polling loops in
    ''' btnCommStart_Click exit on their next DoEvents pass.
    ''' </summary>
    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        '*****************************************************************
        '　機能　：　終了ボタンを押した時に実行される関数
        '　返り値：　なし
        '　機能説明：　アプリケーションを終了する
        '　備考　：
        '********************************************************************

        'アプリケーションを終了

        KillProcessingFlag = True
        gbFlg.CommuRunning = False
        Close()

    End Sub

    ''' <summary>
    ''' Saving is refused with a warning when both itMeaNum and the data total are 0. Otherwise
    ''' saveFile runs; bCtrlEnableFixed is held meanwhile and released before the controls are
    ''' re-enabled.
    ''' </summary>
    Private Sub btnFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFileSave.Click
        '*****************************************************************
        '　機能　：　ファイル保存ボタンを押した時に実行される関数
        '　返り値：　なし
        '　機能説明：　ファイル保存ダイアログボックスを表示
        '　備考　：
        '********************************************************************

        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)
        bCtrlEnableFixed = True

        btnFileSave.Enabled = False 'ボタンを無効にする

        If itMeaNum = 0 And tIdx.lDataNew = 0 Then

            MsgWarning(frmStrageStr(13))

        Else
            'ファイル保存ダイアログボックスを表示
            saveFile()

        End If

        'ボタンを元に戻す
        bCtrlEnableFixed = False
        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)
    End Sub

    ''' <summary>
    ''' Clears the graph and all state tied to it: measurement buffers, cursor and trigger line, the
    ''' saved zoom index, file texts, slider range, zoom and overwrite count.
    ''' </summary>
    Private Sub btnGraphClr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnGraphClr.Click
        '*****************************************************************
        '　機能　：　クリアボタンを押した時に実行される関数
        '　返り値：　なし
        '　機能説明：　描画されているグラフをクリア
        '　備考　：
        '********************************************************************

        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)

        AddtMea(tMea, True)

        tCursorTrigPos.bVisible = False '指示線　弱起変数リセット

        tZoomX.tSaveIdx.lDataNew = 0

        txtReadFile.Text = ""
        txtFileInfo.Text = ""

        btnCursorInvisible_Click(btnCursorInvisible, New System.EventArgs())


        ClearPicture() '描画Rect配列の情報を削除して上書き無効にする→ﾋｽﾄでチェック
        SetSldAxisXMax(0)

        ResetZoomBtnProcessing(False, False)
        lblOverWriteCount.Text = CStr(0) '上書き回数をクリア

        SetPVMax()

        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)
    End Sub


    ''' <summary>
    ''' Starts communication in one of two modes, each ending in a loop that spins on
    ''' Application.DoEvents while gbFlg.CommuRunning is True. Each pass reads monitor data when
    ''' bMoniTimer is set, and in the non-VLC branch writes parameters when bSetPara is set. While
    ''' sampling, each bDrawTimer tick stores a sample and appends a row to tCsv and tCsvUser. A
    ''' normal exit closes the port and writes the profile if bCommFin is set. Failures jump to QUIT
    ''' or QUIT_HYB, which flush the CSVs when sampling and run the stop handler.
    ''' </summary>
    Private Sub btnCommStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCommStart.Click
        '*****************************************************************
        '　機能　：　通信スタートボタンを押した時に実行される関数
        '　返り値：　なし
        '　機能説明：　フレームクラスの通信メソッドを呼び出す
        '　備考　：
        '********************************************************************
        If gbVlcMode Then
            If Not cVlc.OpenPort(gComPort) Then
                GoTo QUIT
            End If

            MsgInfomation(frmStrageStr(45))

            gbFlg.CommuRunning = True

            'ボタンを無効化
            SetCtrlEnable(enumGraphCtrl.STATCommStart, False)

            InitOilconAdr(giCrAppNum)

            '監視項目名および監視データのクリア
            setInitMoniElse()

            Dim iRet As Integer = -1
            ' Polls until readFirstFtype stops returning -1. Only 1 and 2 are accepted below, and
            ' 1 hides the flxSpe grid.
            Do While iRet = -1
                iRet = cVlc.readFirstFtype()
                Application.DoEvents()
                If KillProcessingFlag Then
                    Exit Sub
                End If
            Loop

            If iRet = 1 Then
                flxSpe.Visible = False
            Else
                flxSpe.Visible = True
            End If

            Select Case iRet
                Case 1, 2
                Case Else
                    MsgInfomation(frmStrageStr(44))
                    GoTo QUIT
            End Select

            Dim bRet As Boolean
            ' Polls the product read until it succeeds. A stop request jumps to QUIT; an exit
            ' request leaves at once.
            Do Until cVlc.readProduct(iRet)
                If Not gbFlg.CommuRunning Then
                    GoTo QUIT
                End If
                If KillProcessingFlag Then
                    Exit Sub
                End If
            Loop

            ' The first 7 characters of the ROM type are kept and the accepted type number is
            ' appended.
            gsCrRomType = gsCrRomType.Substring(0, 7) + iRet.ToString

            miFtype = iRet

            'INIファイル読み込み
            bRet = setCtrlData()
            If bRet = False Then GoTo QUIT
            'SW_METER初期化(Max,min等)

            tmrMoniData.Enabled = True
            FormBorderFixed()
            gbFlg.bCommFin = True

            Dim bResult As Boolean
            Dim strMeter As String

            Do While gbFlg.CommuRunning
                If gbFlg.bMoniTimer Then
                    gbFlg.bMoniTimer = False
                    If MoniDataReadVlc() <> frmCommu.comResult.rcvack Then
                        'ERR
                        GoTo QUIT
                    End If
                End If

                If gbFlg.SamplingStart Then

                    If gbFlg.SamplingStop Then
                        gbFlg.SamplingStart = False
                        gbFlg.SamplingStop = False
                        tmrGraphDraw.Enabled = False
                    Else
                        If gbFlg.bDrawTimer Then
                            ' SetData returns False once the buffer is full. The sampling step is
                            ' then skipped, but the CSV rows are still written and counted.
                            If SetData() Then
                                If Not SamplingProcessingRun(bResult) Then
                                    GoTo QUIT
                                End If
                            End If

                            '書き込みコード     '１秒毎のﾃﾞｰﾀを保存する
                            strMeter = addSaveData(getFlexColData2Str(2, True))

                            WriteCsvContinue(strMeter, tCsv)

                            strMeter = addSaveData(getFlexColData2Str(2, False))

                            WriteCsvContinue(strMeter, tCsvUser)

                            glDataCount = glDataCount + 1
                            lblCount.Text = CStr(glDataCount)

                            gbFlg.bDrawTimer = False
                        End If
                    End If

                End If
                Application.DoEvents()
            Loop

            'ボタンを無効化解除
            SetCtrlEnable(enumGraphCtrl.STATCommStop, False)

            gbFlg.SamplingStart = False
            gbFlg.SamplingStop = False

            VlcStateDisp(2)

            gbFlg.bSetPara = False
            cVlc.ClosePort()
            If gbFlg.bCommFin Then
                WriteProfile()
            End If
            FormBorderSizable()

            Exit Sub

QUIT:
            If gbFlg.SamplingStart Then

                OutPutFile(tCsv)
                OutPutFile(tCsvUser)
            End If

            ' The stop handler clears CommuRunning and both timers before the controls are
            ' switched to the stopped state.
            btnCommStop_Click(btnCommStop, New System.EventArgs())

            SetCtrlEnable(enumGraphCtrl.STATCommStop, False)

            gbFlg.SamplingStart = False

            gbFlg.bSetPara = False

            cVlc.ClosePort()
            If gbFlg.bCommFin Then
                WriteProfile()
            End If

            Me.Enabled = True
        Else

            ' The form stays disabled until the unit information has been read, and is re-enabled
            ' once communication is marked running.
            Me.Enabled = False

            If getUnitInfo() <> frmCommu.comResult.rcvack Then

                GoTo QUIT_HYB
            End If

            'ok No.002[参/2011021604132736]通信開始前の把握はﾀｲﾄﾙﾊﾞｰ
            gbFlg.CommuRunning = True

            Me.Enabled = True 'モーダレスにする

            'ボタンを無効化
            SetCtrlEnable(enumGraphCtrl.STATCommStart, False)

            InitOilconAdr(giCrAppNum)

            '監視項目名および監視データのクリア
            Dim iIdx As Short
            setInitMoniElse()

            '最新のdrive情報を把握
            For iIdx = 0 To UBound(tDriveInfo)
                setDriveModeInfo(tDriveInfo(iIdx), iIdx) 'ok No.003[参/2011021604132736]
            Next

            If frmCommu.comOpen(gComPort) <> frmCommu.comResult.SUCCESS Then
                GoTo QUIT_HYB
            End If

            'ok No.001[参/2011021604132736]通信準備完了後通信モードを[VLC]に変更してmode変更
            If CommSetSpeMode(True) <> frmCommu.comResult.rcvack Then
                GoTo QUIT_HYB
            End If

            flxMoni.Visible = False
            flxSpe.Visible = False

            'INIファイル読み込み
            If setCtrlData() = False Then
                flxMoni.Visible = True
                flxSpe.Visible = True
                GoTo QUIT_HYB
            End If
            flxMoni.Visible = True
            flxSpe.Visible = True

            'SW_METER初期化(Max,min等)
            If JudgeSpeRom(gsCrRomType) Then
                SetSpePara(gsCrRomType)
            End If

            tmrMoniData.Enabled = True

            FormBorderFixed()
            gbFlg.bCommFin = True

            Dim bResult As Boolean
            Dim strMeter As String
            Dim lResult As frmCommu.comResult

            Do While gbFlg.CommuRunning
                If gbFlg.bMoniTimer Then
                    gbFlg.bMoniTimer = False
                    If MoniDataRead() <> frmCommu.comResult.rcvack Then
                        GoTo QUIT_HYB
                    End If
                End If
                If gbFlg.bSetPara Then

                    lResult = WritePara()
                    If lResult <> frmCommu.comResult.rcvack Then
                        GoTo QUIT_HYB
                    End If
                    gbFlg.bSetPara = False
                End If

                If gbFlg.SamplingStart Then

                    If gbFlg.SamplingStop Then
                        gbFlg.SamplingStart = False
                        gbFlg.SamplingStop = False
                        tmrGraphDraw.Enabled = False
                    Else
                        If gbFlg.bDrawTimer Then
                            If SetData() Then
                                If Not SamplingProcessingRun(bResult) Then
                                    GoTo QUIT_HYB
                                End If
                            End If

                            '書き込みコード     '１秒毎のﾃﾞｰﾀを保存する
                            strMeter = addSaveData(getFlexColData2Str(2, True))

                            WriteCsvContinue(strMeter, tCsv)

                            strMeter = addSaveData(getFlexColData2Str(2, False))

                            WriteCsvContinue(strMeter, tCsvUser)

                            glDataCount = glDataCount + 1
                            lblCount.Text = CStr(glDataCount)

                            gbFlg.bDrawTimer = False
                        End If
                    End If

                End If
                Application.DoEvents()
            Loop
            'mode H00 　通信解除
            If CommSetSpeMode(False) <> frmCommu.comResult.rcvack Then
                GoTo QUIT_HYB
            End If

            'ボタンを無効化解除
            SetCtrlEnable(enumGraphCtrl.STATCommStop, False)

            gbFlg.SamplingStart = False
            gbFlg.SamplingStop = False
            gbFlg.bSetPara = False

            frmCommu.comClose() 'close

            If gbFlg.bCommFin Then
                WriteProfile()
            End If

            FormBorderSizable()

            Exit Sub

QUIT_HYB:
            If gbFlg.SamplingStart Then

                OutPutFile(tCsv)
                OutPutFile(tCsvUser)
            End If

            btnCommStop_Click(btnCommStop, New System.EventArgs())

            SetCtrlEnable(enumGraphCtrl.STATCommStop, False)

            gbFlg.SamplingStart = False

            gbFlg.bSetPara = False

            frmCommu.comClose()
            If gbFlg.bCommFin Then
                WriteProfile()
            End If

            Me.Enabled = True
        End If
        FormBorderSizable()


    End Sub
    ''' <summary>
    ''' Appends one sample to each of channels 0-19 of tMea(0) at the current lDataCount and
    ''' increments each count. Only channel 0's count is checked, so nothing is stored once it
    ''' reaches 10000, and False is returned.
    ''' </summary>
    Private Function SetData() As Boolean

        Dim bRet As Boolean
        Dim iIdx As Short


        bRet = False

        'Edit ﾃﾞｰﾀ個数確認。ﾃﾞｰﾀ個数配列要素以下の場合、ﾃﾞｰﾀセット
        With tMea(0)

            If .ch(0).lDataCount < 10000 Then

                'Edit ﾃﾞｰﾀｾｯﾄ
                For iIdx = 0 To 19
                    With .ch(iIdx)
                        .iData(.lDataCount) = getDataFlex(.iFlex, .iFlexRow, 2)
                        .lDataCount = .lDataCount + 1
                    End With

                Next iIdx

                bRet = True

            End If

        End With

        SetData = bRet

    End Function
    ''' <summary>
    ''' Sets the drive-mode monitor entry and the labels for drive modes 0 and 1.
    ''' </summary>
    Private Function SetSpePara(ByRef sRom As String) As Boolean

        giMoni(MONI_E_DRIVE_MODE) = SPE_U_UNTEN_MODE
        sDriveMode(0) = "0-Standby"
        sDriveMode(1) = "1-Press"

    End Function
    ''' <summary>
    ''' Builds a CSV title line by appending fields to sStr, ending with the application's
    ''' major.minor.build version. The non-VLC branch also adds the drive name and the current
    ''' target temperature.
    ''' </summary>
    Private Function addSaveDataTitle(ByRef sStr As String) As String

        'ok No.005[参/2011021604132736]


        If Not gbVlcMode Then
            addSaveDataTitle = sStr & _
                                lblDriveName.Text & msDelimiter & _
                                lblTargetTempNow.Text & msDelimiter & _
                                "HYBRID-WIN:" & My.Application.Info.Version.Major & "." & _
                                            My.Application.Info.Version.Minor & "." & _
                                            My.Application.Info.Version.Build

        Else
            addSaveDataTitle = sStr & msDelimiter & _
                                "HYBRID-WIN:" & My.Application.Info.Version.Major & "." & _
                                            My.Application.Info.Version.Minor & "." & _
                                            My.Application.Info.Version.Build

        End If


    End Function
    ''' <summary>
    ''' Appends to sStr the first character of the drive label, a delimiter and the target absolute
    ''' value, forming one CSV data row.
    ''' </summary>
    Private Function addSaveData(ByRef sStr As String) As String

        addSaveData = sStr & Microsoft.VisualBasic.Left(lblDrive.Text, 1) & msDelimiter & _
                          lblTargetAbsValue.Text

    End Function

    ''' <summary>
    ''' Only requests the stop: the loop in btnCommStart_Click notices that CommuRunning is False
    ''' and does the teardown.
    ''' </summary>
    Private Sub btnCommStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCommStop.Click

        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)

        gbFlg.CommuRunning = False

        tmrMoniData.Enabled = False
        tmrGraphDraw.Enabled = False

    End Sub


    ''' <summary>
    ''' Starts sampling after these checks: in VLC mode communication must have finished setup, and
    ''' the save folder and file name must pass existFileName. Later it checks the trigger values
    ''' and the input. It then resets the buffers, zoom, cursor and picture, and arms tmrGraphDraw
    ''' at the interval from txtSampleInterval.
    ''' </summary>
    Private Sub btnSampleStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSampleStart.Click

        '自動サンプリングスタートボタンを押した時に実行される
        '机上でVLCチェック仕様はここ

        'VLCONLYｻﾝﾌﾟﾙｽﾀｰﾄをおすとどうなるか？
        If gbVlcMode Then
            If Not gbFlg.bCommFin Then
                MsgInfomation(frmStrageStr(41))
                Exit Sub
            End If
        End If

        '保存先フォルダー有無チェック
        If Not existFileName() Then
            Exit Sub
        End If

        WriteCsvStart()

        ' Forces sample mode 4 before the trigger check.
        cmbSampleMode.SelectedIndex = 4
        giSamplingState = enmCommuState.SAMPLING_Run

        '初期チェック　TRIG値最大数割り込みスレッド
        If Not JudgeTrigValue() Then
            Exit Sub
        End If

        'ボタンを無効化
        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)
        bCtrlEnableFixed = True

        If Not JudgeInputData() Then '正常
            bCtrlEnableFixed = False
            SetCtrlEnable(enumGraphCtrl.STATCommStart, True)
            Exit Sub
        End If

        AddtMea(tMea, True)

        CalctGraph(False) 'サンプリング中

        'ﾌﾟﾚｽﾞﾝ配列にTRIG値、etc...をｾｯﾄ SmpleCmbの確定＋その他+通信後データセット
        setDispData()

        If tZoomX.bEnable Or tZoomY.bEnable Then
            ResetZoomBtnProcessing(False, False)
        End If '正常

        '指示線配置：指示線の初期化
        tCursorTrigPos.bVisible = False

        btnCursorInvisible_Click(btnCursorInvisible, New System.EventArgs())


        ClearPicture()

        IdxClear()

        If Not IsNothing(_form_resize) Then
            FormReSize()
        End If

        ' Zoom is reset a second time, after IdxClear and the optional resize.
        If tZoomX.bEnable Or tZoomY.bEnable Then
            ResetZoomBtnProcessing(False, False)
        End If

        gbFlg.SamplingStart = True

        ' TIMER1追加（秒単位処理用タイマー）
        tmrGraphDraw.Enabled = True
        gbFlg.bDrawTimer = False

        'START、STOPトグルボタン変更、その他トグル
        tmrGraphDraw.Interval = CInt(txtSampleInterval.Text) * UNIT_MS2SEC

        tOverWrite.iMeaCount = 0

        lblOverWriteCount.Text = CStr(0)

        ' Starts one above the 10000-sample limit in SetData.
        tOverWrite.lDataCountMin = 10001
        txtReadFile.Text = ""
        txtFileInfo.Text = ""

        ' Sample modes 1 and 2 repeat the measurement; every other mode does not.
        If cmbSampleMode.SelectedIndex = 1 Or cmbSampleMode.SelectedIndex = 2 Then '修正（トグル）
            gbFlg.MeaRepeat = True
        Else
            gbFlg.MeaRepeat = False
        End If

        bCtrlEnableFixed = False
        'ボタンを無効化
        SetCtrlEnable(enumGraphCtrl.STATSamplingStart, False)

        SetPVMax()

    End Sub
    ''' <summary>
    ''' Returns True when the folder exists, a name is given, and either the first output file does
    ''' not exist or the user agrees to overwrite it. Example: folder "out" and name "run" check
    ''' "out\run001.bin"; a folder that already ends in a backslash gets no second one.
    ''' </summary>
    Private Function existFileName() As Boolean

        '保存先フォルダー有無チェック
        Dim strFileName As String

        existFileName = False
        If Not ExistFolder(txtSaveFolder.Text) Then
            MsgInfomation(frmStrageStr(35))
            Exit Function
        End If

        If txtSaveFileName.Text = "" Then
            MsgInfomation(frmStrageStr(36))
            Exit Function
        End If

        strFileName = txtSaveFolder.Text
        If Microsoft.VisualBasic.Right(txtSaveFolder.Text, 1) <> "\" Then
            strFileName = strFileName & "\"
        End If
        strFileName = strFileName & txtSaveFileName.Text & "001.bin"

        If ExistFile(strFileName) Then
            If MsgQuestion(frmStrageStr(37)) = MsgBoxResult.No Then
                Exit Function
            End If
        End If

        existFileName = True

    End Function

    ''' <summary>
    ''' Both CSV targets are written before SampleStop runs.
    ''' </summary>
    Private Sub btnSampleStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSampleStop.Click
        '*****************************************************************
        '　機能　：　自動サンプリングストップボタンを押した時に実行される関数
        '　返り値：　なし
        '　機能説明：　自動サンプリングスタートを停止アプリケーションを終了する
        '　備考　：
        '********************************************************************

        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)

        OutPutFile(tCsv)
        OutPutFile(tCsvUser)

        SampleStop()

    End Sub

End Class
