' Controls the sampling cycle and saves or loads the form's settings. Button, timer and combo
' handlers mostly set flags in gbFlg or change control state rather than talk to the device
' directly. SamplingProcessingIdle sends the data-setting, trigger and start packets in that
' order, and only when all three are acknowledged does it move giSamplingState to trigger-wait or
' run. SamplingProcessingRun handles a pending stop, limits the shown range to the shortest
' channel and redraws according to the sample mode. CommuStopProcessing and MeasureStopProcessing
' return the state to idle, and loadSettingFromFile and saveSettingToFile round-trip settings
' through a Profile with matching sections and keys.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmStrage
    Inherits System.Windows.Forms.Form

#Region "イベント処理"
    Private Sub SampleStop()

        '測定停止処理追加 ;2012/02/14
        gbFlg.SamplingStop = True
        ' SamplingStop is set here but cleared again inside CommuStopProcessing. Passing True as
        ' bMeasureFin skips the integrate-mode rollback of the unfinished run.
        gbFlg.bDrawTimer = False
        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, False)        '操作ボタン使用許可

        '通信中断（操作ボタンを使用)
        Call CommuStopProcessing(True)

        ' The slider and graph X position are resized to the newest data index after the stop.
        Call SetSldAxisXMax(tIdx.lDataNew)

        Call setGraphPositionX()

    End Sub

    '指定ドライブセットボタン
    '-------------------------------------------------------------------------------
    ' 機能      :指定ドライブセットボタン
    '
    ' 返り値    :なし
    '
    ' 機能説明  :フラグセット
    '
    ' 備考      :
    '
    ' 履歴      : 2014/07/09　ver2.4.0  SDカード対応　新規作成
    '-------------------------------------------------------------------------------
    Private Sub btnSetDrive_Click _
              (ByVal eventSender As System.Object, _
               ByVal eventArgs As System.EventArgs) _
                Handles btnSetDrive.Click

        ' Answering No returns before validation, so bSetPara is left unchanged.
        If MsgQuestion(frmStrageStr(33)) = MsgBoxResult.No Then
            '「いいえ」
            Exit Sub
        End If

        ' bSetPara is raised only when the entered value lies inside the selected drive's range.
        ' On failure check_txtValueEnb has already shown the range message and refocused the box.
        If check_txtValueEnb() = True Then
            gbFlg.bSetPara = True
        End If

    End Sub

    '画像フォルダ選択ボタン
    '-------------------------------------------------------------------------------
    ' 機能      :保存用フォルダ設定
    '
    ' 返り値    :なし
    '
    ' 機能説明  :
    '
    ' 備考      :
    '
    ' 履歴      : 2013/04/02 作成
    '-------------------------------------------------------------------------------
    Private Sub btnSetFolder_Click _
              (ByVal eventSender As System.Object, _
               ByVal eventArgs As System.EventArgs) _
            Handles btnSetFolder.Click

        Dim sFolder As String

        ' The form is disabled while the folder dialog is open so no other control reacts, then
        ' re-enabled and activated to take focus back.
        Me.Enabled = False

        sFolder = GetFolder(txtSaveFolder.Text, frmStrageStr(34))

        ' An empty result, as from a cancelled dialog, keeps the previous folder text.
        If sFolder <> "" Then
            txtSaveFolder.Text = sFolder
        End If

        Me.Enabled = True

        Me.Activate()

    End Sub
#End Region

#Region "処理"
    '通信中断
    Private Sub JudgeCommStop()

        '測定中は停止ボタンが押されても処理を行わない。
        If Not gbFlg.SamplingStart And giSamplingState = enmCommuState.SAMPLING_Idle Then
            ' The stop request is accepted only when no start is pending and the state is idle.
            gbFlg.CommuStop = True
        End If
    End Sub

    '描画フィニッシュ処理
    Private Sub DrawFinProcessing()

        ' The draw-finish position is reset in both the main index set and the X-range index set.
        tIdx.lDrawFin = 0
        tXRange.tIdx.lDrawFin = 0

    End Sub

    '計測終了処理（通信中断時）
    Private Sub CommuStopProcessing(ByRef bMeasureFin As Boolean)
        ' Every sampling flag and counter is reset and the state forced to idle, so the next start
        ' begins from a clean state.
        gbFlg.CommuStop = False
        gbFlg.SamplingStart = False
        gbFlg.SamplingStop = False
        bGetBufNothing = False
        iSmplingStopCount = 0
        giSamplingState = enmCommuState.SAMPLING_Idle
        lblSamplingStat.Text = slblSamplingStat(1)

        ' The data-range and graph updates below run only when a measurement was actually running.
        If bSamplingRun = True Then
            '測定終了処理を行っていない場合は行う。
            If (cmbSampleMode.SelectedIndex = 1 And itMeaNum >= 1) And bMeasureFin = False Then
                '積分モードで　まだ　測定中の場合
                tIdx.lDataNew = tOverWrite.lDataCountMin - 1
                ' In integrate mode (index 1) with at least one earlier run, an unfinished stop
                ' discards the partial run. For example, lDataCountMin 500 and itMeaNum 2 become
                ' lDataNew 499 and itMeaNum 1.
                itMeaNum -= 1
            End If

            'サムネイルへ表示
            Call SetSldAxisXMax(tIdx.lDataNew)

            '測定中軸最大幅設定
            Call setGraphPositionX()

            bSamplingRun = False
        End If

        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, False)        '操作ボタン使用許可  '真が使用不可
    End Sub
    '測定停止処理
    Private Sub MeasureStopProcessing()
        ' Unlike CommuStopProcessing, only SamplingStop is cleared. SamplingStart, the
        ' buffer-empty counter and bSamplingRun are left as they are.
        gbFlg.SamplingStop = False

        giSamplingState = enmCommuState.SAMPLING_Idle
        lblSamplingStat.Text = slblSamplingStat(1)

        '描画フィニッシュ設定
        Call DrawFinProcessing()

        '測定中軸最大幅設定
        Call setGraphPositionX()
        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, False)        '操作ボタン使用許可  '真が使用不可

    End Sub

    '計測処理（待機中）
    Private Function SamplingProcessingIdle() As Boolean
        ' Returns False when saving the conditions fails or any packet is not acknowledged. In
        ' both cases giSamplingState is left unchanged.
        SamplingProcessingIdle = True

        bGetBufNothing = False
        iSmplingStopCount = 0

        bTrigOn = False

        '計測データを保存する。
        If SaveMeasureCondition() = False Then
            SamplingProcessingIdle = False
            Exit Function
        End If

        '計測情報設定
        tMeaData(4).iID = GetItemData(cmbOptionData(0), cmbOptionData(0).SelectedIndex)
        ' Entries 4 and 5 take their IDs from the two option combos. All 20 entries, with their
        ' Mabiki precision, are then copied into cCmd.
        tMeaData(5).iID = GetItemData(cmbOptionData(1), cmbOptionData(1).SelectedIndex)
        Dim i As Short
        For i = 0 To 19
            cCmd.SetData(i, tMeaData(i).iID)
            cCmd.SetMabikiPrecision(i, tMeaData(i).iMabikiPrecision)
        Next i

        Call cCmd.AveragingOff(6, True)

        ' CShort raises on non-numeric text or values outside the Short range, so this box and
        ' txtPreTrig must hold valid numbers at this point.
        Call cCmd.SetSamplingInterval(CShort(txtSampleInterval.Text))

        'TrigJoukenB
        Call cCmd.SetSamplingStartJouken(Trig2CtrlValue(), CShort(txtPreTrig.Text))

        Call SetTrigJouken(0)   '元データ
        Call SetTrigJouken(1)   'Cmd

        Dim iRet As Short
        Dim sStr As String
        Dim sRcv As String
        sStr = cCmd.GetDataSettingStr()
        ' Each packet must return rcvack before the next is sent. A rejected data setting or
        ' trigger therefore never reaches the start command.
        iRet = frmCommu.comPacket(sStr, frmCommu.comRcvType.ACKwithpacket, sRcv)
        If iRet <> frmCommu.comResult.rcvack Then SamplingProcessingIdle = False : Exit Function

        sStr = cCmd.GetTrigStr()
        iRet = frmCommu.comPacket(sStr, frmCommu.comRcvType.ACKwithpacket, sRcv)
        If iRet <> frmCommu.comResult.rcvack Then SamplingProcessingIdle = False : Exit Function

        sStr = cCmd.GetSamplingStartStr()
        iRet = frmCommu.comPacket(sStr, frmCommu.comRcvType.ACKwithpacket, sRcv)
        If iRet <> frmCommu.comResult.rcvack Then SamplingProcessingIdle = False : Exit Function


        Call SetCtrlEnable(enumGraphCtrl.STATSamplingStart, False)        '操作ボタン使用不可
        gbFlg.SamplingStart = False

        ' Modes 0 to 2 wait for a trigger, while modes 3 and 4 run at once. Any other index leaves
        ' the state unchanged even though the start packet was sent.
        Select Case cmbSampleMode.SelectedIndex
            Case 0, 1, 2
                giSamplingState = enmCommuState.SAMPLING_WaitTrig
            Case 3, 4
                giSamplingState = enmCommuState.SAMPLING_Run
        End Select

    End Function

    '計測処理（実行中）
    Private Function SamplingProcessingRun(ByRef bMeasureFin As Boolean) As Boolean
        ' The result becomes False only through the err path. bMeasureFin tells the caller whether
        ' sampling finished during this call.
        SamplingProcessingRun = True
        bMeasureFin = False

        '計測（測定開始・測定中・測定終了共通処理）
        Dim iRet As Short
        Dim ch
        Dim sStr As String
        Dim sRcv As String
        Dim iDataCount As Short
        Dim iMeaNum As Short
        Dim i As Short

        '測定停止コマンドが入っている場合の処理
        If gbFlg.SamplingStop = True Then
            'IDLE状態にし　設定変更時の判定時　スルーする。
            Call MeasureStopProcessing()
            ' The state is already idle before the stop packet is sent, so a missing
            ' acknowledgment shows the warning but the state stays idle.
            iRet = frmCommu.comPacket(cCmd.GetSamplingStopStr(), frmCommu.comRcvType.ACKwithpacket, sRcv)
            If iRet <> frmCommu.comResult.rcvack Then GoTo err
            Exit Function
        End If

        'XYモードで測定開始ボタン実行後初めての場合は　クリアする。
        If cmbSampleMode.SelectedIndex = 3 Then
            ' An lPicPoint of 0 marks the first pass after start, so mode 3 clears the picture
            ' once per run.
            If tIdx.lPicPoint = 0 Then  '＝０の場合はまだボタン処理後　一度も処理実行前
                'XY測定でいきなりボタンのクリック
                Call ClearPicture()
            End If
        End If

        'データ数を取得
        iMeaNum = itMeaNum
        If iRet = enmGETBUF.GETBUF_CommErr Then GoTo err

        Select Case cmbSampleMode.SelectedIndex
            Case 0, 1, 2
                ' In modes 0 to 2 an empty buffer means the run is complete. The stop packet is
                ' sent and bMeasureFin set, so counting and drawing continue; otherwise the
                ' function returns without redrawing.
                If iRet = enmGETBUF.GETBUF_Nothing Then  'BUFNOTHING
                    iRet = frmCommu.comPacket(cCmd.GetSamplingStopStr(), frmCommu.comRcvType.ACKwithpacket, sRcv)
                    If iRet <> frmCommu.comResult.rcvack Then GoTo err
                    bMeasureFin = True  '計測中心
                End If
                If bMeasureFin = False Then
                    Exit Function
                End If
            Case 3, 4
                'XYモードの場合データがない場合がある。
                If iRet = enmGETBUF.GETBUF_Nothing Then
                    ' In modes 3 and 4 an empty buffer is tolerated until iSmplingStopCount
                    ' exceeds 2. At that point the flags reset, CommuStop is raised and a warning
                    ' is shown. Any buffer with data resets the count.
                    bGetBufNothing = True
                    If iSmplingStopCount > 2 Then
                        bGetBufNothing = False
                        iSmplingStopCount = 0
                        gbFlg.CommuStop = True
                        Call MsgWarning(frmStrageStr(11))
                    End If
                Else
                    bGetBufNothing = False
                    iSmplingStopCount = 0
                End If
        End Select

        'データ数を求める。
        iDataCount = tMea(0).ch(0).lDataCount
        For i = 0 To iMeaNum
            For ch = 0 To 19
                If tMea(i).ch(ch).lDataCount < iDataCount Then
                    iDataCount = tMea(i).ch(ch).lDataCount
                End If
            Next
        Next

        tIdx.lDataNew = iDataCount - 1
        ' With no data the index is clamped to 0 instead of -1.
        If tIdx.lDataNew < 0 Then tIdx.lDataNew = 0

        '２回目以降の場合　落ちても再度測定させる。（停止後に見れるように）
        If bContinuePicClr = True Then
            ' The flag is consumed once. The newest index and every channel count of the current
            ' run are zeroed so that run is measured again.
            bContinuePicClr = False

            tIdx.lDataNew = 0
            For ch = 0 To 19
                tMea(iMeaNum).ch(ch).lDataCount = 0
            Next
        End If


        If cmbSampleMode.SelectedIndex = 1 Then
            '積分モードの場合
            If iDataCount < tOverWrite.lDataCountMin Then
                ' Integrate mode keeps the smallest count seen. CommuStopProcessing uses it to
                ' roll back an unfinished run.
                tOverWrite.lDataCountMin = iDataCount
            End If
        End If

        'ステータス表示
        lblSamplingStat.Visible = True
        lblSamplingStat.Text = slblSamplingStat(5)

        ' Modes 0 and 2 pass True as the third DrawLineReDraw argument and mode 1 passes False.
        ' These modes recompute the blank time and show the trigger cursor. The XY modes hide the
        ' cursor, draw only run iMeaNum and shift the X view from lPicPoint.
        Select Case cmbSampleMode.SelectedIndex
            Case 0, 2
                tCursorTrigPos.bVisible = True
                'ブランク時間更新
                Call CalcBlankTime()
                Call DrawLineReDraw(0, False, True)

                Call DrawCursorTrig()
            Case 1
                tCursorTrigPos.bVisible = True
                'ブランク時間更新
                Call CalcBlankTime()
                Call DrawLineReDraw(0, False, False)

                Call DrawCursorTrig()
            Case 3, 4

                tCursorTrigPos.bVisible = False
                Call DrawGraphLine(iMeaNum, tGraph, tIdx, True)

                Call GraphShiftX(tIdx.lPicPoint, 1000, 100)
        End Select
        Exit Function
err:
        ' Every communication failure in this function ends here with a warning and a False
        ' result.
        Call MsgWarning(frmStrageStr(17))
        SamplingProcessingRun = False
    End Function

    'サンプラーモード
    Private Sub cmbSampleMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSampleMode.SelectedIndexChanged
        ' Ignored during file reading, so loading a mode does not change trigger-control
        ' enablement partway through.
        If bFileReading = True Then Exit Sub

        Dim idx As Short
        Select Case cmbSampleMode.SelectedIndex
            Case 3, 4
                ' The XY modes disable every trigger control. Other modes rerun the
                ' trigger-channel handler for both channels, so enablement follows each channel's
                ' selection.
                For idx = 0 To optTrigJouken.UBound
                    optTrigJouken(idx).Enabled = False
                Next
                txtPreTrig.Enabled = False

                For idx = 0 To cmbTrigCH.UBound
                    cmbTrigCH(idx).Enabled = False
                    txtTrigValue(idx).Enabled = False
                    cmbTrigEdge(idx).Enabled = False
                Next

            Case Else
                For idx = 0 To 1
                    Call cmbTrigCH_SelectedIndexChanged(cmbTrigCH(idx), New System.EventArgs())
                Next
        End Select
    End Sub

    '-------------------------------------------------------------------------------
    ' 機能      :ドライブ選択コンボボックス
    '
    ' 返り値    :なし
    '
    ' 機能説明  :入力した値の範囲をドライブのレンジでもつ
    '
    ' 備考      :iSelectedItemData 値の範囲
    '           :1 ～ giSuperUser = "True"
    '           :0 ～ giSuperUser <> "True"
    '
    ' 履歴      : 2011/08/22 作成
    '           : 2014/07/09 SDカード対応  ver2.4.0
    '-------------------------------------------------------------------------------
    Private Sub cmbDrive_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDrive.SelectedIndexChanged

        ' The selected item's data indexes tDriveInfo. For example, unit "mm" with min 0 and max
        ' 100 shows "mm(0-100)".
        With tDriveInfo(GetItemData(cmbDrive, cmbDrive.SelectedIndex))

            lblDriveSetRange.Text = .sUnit & "(" & .sMin & "-" & .sMax & ")"

        End With
    End Sub
#End Region

#Region "グリッドclick処理"
    Private Sub flxMoni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxMoni.Click
        Call flxSetDisp(flxMoni)
        ' CurrentCell is cleared after the toggle so no cell stays selected.
        flxMoni.CurrentCell = Nothing
    End Sub
    Private Sub flxSpe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxSpe.Click
        Call flxSetDisp(flxSpe)
        flxSpe.CurrentCell = Nothing
    End Sub
    ''' <summary>
    ''' Clicks on the header row (row 0) are ignored. A row whose column 4 colour reads 0 shows a
    ''' message instead of toggling. Otherwise column 5 switches between empty and the first imgList
    ''' image; setDispData reads that picture as the display flag.
    ''' </summary>
    Private Sub flxSetDisp(ByRef flex As System.Windows.Forms.DataGridView)
        If IsNothing(flex.CurrentCell) Then Exit Sub
        If flex.CurrentCell.RowIndex = 0 Then Exit Sub

        If cFg.getFlxCellColor(flex, flex.CurrentCell.RowIndex, 4) = 0 Then
            Call MsgInfomation(frmStrageStr(31))
            Exit Sub
        End If

        If cFg.existCellPicture(flex, flex.CurrentCell.RowIndex, 5) Then
            flex.Item(5, flex.CurrentCell.RowIndex).Value = Nothing
        Else
            flex.Item(5, flex.CurrentCell.RowIndex).Value = imgList.Images(0)
        End If

    End Sub
    ''' <summary>
    ''' Any error, such as a bad grid number, an out-of-range cell or a non-numeric value, makes the
    ''' result 0.
    ''' </summary>
    Private Function getDataFlex(ByRef iFlex As Short, ByRef iRow As Short, ByRef iCol As Short) As Single
        Dim flx As System.Windows.Forms.DataGridView
        On Error GoTo err
        flx = num2Flex(iFlex)
        getDataFlex = CSng(flx.Item(iCol, iRow).Value)
        Exit Function
err:
        getDataFlex = 0
    End Function

    ''' <summary>
    ''' Only 0 and 1 map to a grid. Any other value returns Nothing.
    ''' </summary>
    Private Function num2Flex(ByRef iFlex As Short) As System.Windows.Forms.DataGridView
        Select Case iFlex
            Case 0
                num2Flex = flxMoni
            Case 1
                num2Flex = flxSpe
        End Select
    End Function


    ''' <summary>
    ''' Each channel's bDisp is rebuilt from the picture in column 5 of its grid row. Row 0 is never
    ''' shown, and when giSuperUser is 1, channels on grid 1 are forced hidden.
    ''' </summary>
    Private Sub setDispData()
        Dim ch As Short
        Dim flx As System.Windows.Forms.DataGridView
        For ch = 1 To 20
            ' Loop value ch maps to tMea(0).ch(ch - 1), so channels 0 to 19 are set here.
            With tMea(0).ch(ch - 1)
                flx = num2Flex(.iFlex)
                .bDisp = False
                If giSuperUser = 1 And .iFlex = 1 Then
                    .bDisp = False
                Else
                    If cFg.existCellPicture(flx, .iFlexRow, 5) And .iFlexRow <> 0 Then
                        .bDisp = True
                    End If
                End If
            End With
        Next
    End Sub
#End Region

#Region "カレンダー　check処理"
    'カレンダー入力系の処理
    Private Sub txtValue_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue.Leave
        Call check_txtValueEnb()
    End Sub

    ''' <summary>
    ''' The bounds come from the selected drive. The result is True only for numeric text within the
    ''' inclusive range; otherwise a message is shown, focus moves back and the result is False.
    ''' </summary>
    Private Function check_txtValueEnb() As Boolean
        check_txtValueEnb = True

        Dim vMin As Double          'モータ駆動範囲
        Dim vMax As Double
        Dim vInput As Double        '入力値

        vMin = tDriveInfo(GetItemData(cmbDrive, cmbDrive.SelectedIndex)).sMin
        vMax = tDriveInfo(GetItemData(cmbDrive, cmbDrive.SelectedIndex)).sMax

        If IsNumeric(txtValue.Text) Then
            ' The text is converted implicitly under Option Strict Off, which is safe here because
            ' IsNumeric was checked first.
            vInput = txtValue.Text
            If vMin <= vInput And vInput <= vMax Then
                Exit Function

            End If

        End If

        Call MsgInfomation(MakeStr(frmStrageStr(32), vMin, vMax))
        txtValue.Focus()

        check_txtValueEnb = False

    End Function

    Private Sub txtSampleInterval_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSampleInterval.Leave
        Call check_txtSampleInterval(True)
    End Sub

    ''' <summary>
    ''' Follows the same pattern as check_txtValueEnb with the TXT_SAMPLING_MIN and TXT_SAMPLING_MAX
    ''' bounds. bMsgOn controls only the message; on failure focus always moves back to the box.
    ''' </summary>
    Private Function check_txtSampleInterval(ByRef bMsgOn As Boolean) As Boolean
        check_txtSampleInterval = True

        If IsNumeric(txtSampleInterval.Text) Then
            Dim iVal As Integer = txtSampleInterval.Text
            If TXT_SAMPLING_MIN <= iVal And iVal <= TXT_SAMPLING_MAX Then
                Exit Function
            End If
        End If

        If bMsgOn = True Then
            Call MsgInfomation(MakeStr(frmStrageStr(39), TXT_SAMPLING_MIN, TXT_SAMPLING_MAX))
        End If

        txtSampleInterval.Focus()

        check_txtSampleInterval = False
    End Function
#End Region

    Private Sub tmrGraphDraw_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrGraphDraw.Tick
        ' The timers only raise flags and do no drawing or polling themselves.
        gbFlg.bDrawTimer = True
    End Sub

    Private Sub tmrMoniData_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrMoniData.Tick
        ' Only raises the monitor flag.
        gbFlg.bMoniTimer = True
    End Sub

#Region "preference"
    ''' <summary>
    ''' Copies exactly the first 50 lines. If the source has fewer, LineInput raises and the handler
    ''' closes the file before the output is opened, so nothing is written.
    ''' </summary>
    Private Function SetDummyFile(ByRef fReadName As String, ByRef fWriteName As String)
        Dim iFile As Short '検索を行うファイルナンバー
        Dim i As Short
        Dim str(50) As String

        On Error GoTo ErrReadFromPreference

        iFile = FreeFile()
        FileOpen(iFile, fReadName, OpenMode.Input)

        For i = 0 To 49
            str(i) = LineInput(iFile)
        Next

        FileClose(iFile)

        FileOpen(iFile, fWriteName, OpenMode.Output)

        For i = 0 To 49
            PrintLine(iFile, str(i))
        Next
        FileClose(iFile)
        Exit Function

ErrReadFromPreference:
        FileClose(iFile)
    End Function
    Private Function loadSettingFromFile(ByRef fname As String)
        Dim str As String
        Dim Indication() As String
        Dim Span() As String
        Dim Offset() As String
        Dim DIOIndication() As String
        Dim DIOSpan() As String
        Dim DIOOffset() As String
        Dim iFile As Short '検索を行うファイルナンバー
        Dim i As Short
        Dim prof As New Profile
        ' With Resume Next, a missing key or bad value skips only that statement, and the control
        ' or field keeps its previous value.
        On Error Resume Next
        prof.SetFilePath(fname)
        Indication = Split(prof.ReadValue(FILEData_Data, "Indication"), ",")
        Span = Split(prof.ReadValue(FILEData_Data, FILEData_Data), ",")
        Offset = Split(prof.ReadValue(FILEData_Data, "Span"), ",")
        Offset = Split(prof.ReadValue(FILEData_Data, "Offset"), ",")

        DIOIndication = Split(prof.ReadValue(FILEData_Data, "DIOIndication"), ",")
        DIOSpan = Split(prof.ReadValue(FILEData_Data, "DIOSpan"), ",")
        DIOOffset = Split(prof.ReadValue(FILEData_Data, "DIOOffset"), ",")

        Indication = Split(prof.ReadValue(FILEData_Trigger, "CH"), ",")
        Span = Split(prof.ReadValue(FILEData_Trigger, "CH7Sel"), ",")
        Offset = Split(prof.ReadValue(FILEData_Trigger, "Value"), ",")
        Offset = Split(prof.ReadValue(FILEData_Trigger, "Condition"), ",")
        optTrigJouken(prof.ReadValue(FILEData_Trigger, "Type")).Checked = True

        For i = 0 To 1
            ' Channels come from the trigger "CH" list. Edges come from the "Condition" list,
            ' which is the last value assigned to Offset. Both lists are read at indexes 0 and 1.
            cmbTrigCH(i).SelectedIndex = Indication(i)
            txtTrigValue(i).Text = 0
            cmbTrigEdge(i).SelectedIndex = Offset(i)
        Next

        str = prof.ReadValue(FILEData_Trigger, "PreTrig")
        If IsNumeric(str) Then txtPreTrig.Text = CShort(prof.ReadValue(FILEData_Trigger, "PreTrig"))
        txtFileInfo.Text = prof.ReadValue("user", "Comment")

        ' Setting the mode fires cmbSampleMode_SelectedIndexChanged, which returns at once while
        ' bFileReading is True.
        cmbSampleMode.SelectedIndex = prof.ReadValue(FILEData_Sampling, "Mode")
        cmbScaleAxsisX.SelectedIndex = prof.ReadValue(FILEData_GraphRange, "RangeX")
        cmbScaleAxsisY.SelectedIndex = prof.ReadValue(FILEData_GraphRange, "RangeY")

        Indication = Split(prof.ReadValue("Mabiki", "Precision"), ",")
        For i = 0 To 19
            tMeaData(i).iMabikiPrecision = Indication(i)
        Next

        i = prof.ReadValue("Cursor", "Kind")
        optCursorKind(i).Checked = True

        ' lDataNew is zeroed while the axis handlers run and only then set from DataNum.
        tIdx.lDataNew = 0
        cmbScaleAxsisX_SelectedIndexChanged(cmbScaleAxsisX, New System.EventArgs())
        cmbScaleAxsisY_SelectedIndexChanged(cmbScaleAxsisY, New System.EventArgs())

        tIdx.lDataNew = prof.ReadValue(FILEData_DataSave, "DataNum")

        If bFileReading = True Then
            'for old file.
            lblVmax.Text = prof.ReadValue(FILEData_DataSave, "Vmax")
            ' Vmax and Pmax are restored only while bFileReading is True.
            lblPmax.Text = prof.ReadValue(FILEData_DataSave, "Pmax")
        End If
        If cmbSampleMode.SelectedIndex = 1 Then
            ' In integrate mode the loaded index becomes the rollback threshold that
            ' CommuStopProcessing uses.
            tOverWrite.lDataCountMin = tIdx.lDataNew
        End If

        giSaveMeaDataNum = prof.ReadValue(FILEData_DataSave, "DataMeaNum")
        iResetCursorAction = prof.ReadValue("User", "ResetCursorAction")
        prof = Nothing

    End Function
    ''' <summary>
    ''' Writes what loadSettingFromFile reads back.
    ''' </summary>
    Private Function saveSettingToFile(ByRef prof As Profile)
        ' The caller supplies the Profile and its path. Values go to the sections and keys
        ' loadSettingFromFile reads; for example, the 20 Mabiki precisions are joined into one
        ' comma-separated value.
        Dim i As Short
        Dim sPrecision(19) As String

        prof.WriteValue(FILEData_Trigger, "CH", cmbTrigCH(0).SelectedIndex & "," & cmbTrigCH(1).SelectedIndex)
        prof.WriteValue(FILEData_Trigger, "Condition", cmbTrigEdge(0).SelectedIndex & "," & cmbTrigEdge(1).SelectedIndex)
        For i = 0 To optTrigJouken.UBound
            If optTrigJouken(i).Checked Then prof.WriteValue(FILEData_Trigger, "Type", CStr(i))
        Next
        prof.WriteValue(FILEData_Trigger, "PreTrig", txtPreTrig.Text)
        prof.WriteValue("user", "Comment", txtFileInfo.Text)
        prof.WriteValue(FILEData_Sampling, "Mode", CStr(cmbSampleMode.SelectedIndex))
        prof.WriteValue(FILEData_GraphRange, "RangeX", CStr(cmbScaleAxsisX.SelectedIndex))
        prof.WriteValue(FILEData_GraphRange, "RangeY", CStr(cmbScaleAxsisY.SelectedIndex))
        For i = 0 To 19
            sPrecision(i) = CStr(tMeaData(i).iMabikiPrecision)
        Next
        prof.WriteValue("Mabiki", "Precision", Join(sPrecision, ","))
        ' Cursor kind is saved as 1 only when the second option is checked, otherwise as 0.
        prof.WriteValue("Cursor", "Kind", If(optCursorKind(1).Checked, "1", "0"))
        prof.WriteValue(FILEData_DataSave, "DataNum", CStr(tIdx.lDataNew))
        prof.WriteValue(FILEData_DataSave, "DataMeaNum", CStr(itMeaNum))
        prof.WriteValue("User", "ResetCursorAction", CStr(iResetCursorAction))
    End Function
#End Region

#Region "cmd response"
    ''' <summary>
    ''' Only responses whose second character is "#" are parsed. Fields are grouped NUM_SaveData per
    ''' run. For example, with 6 fields, NUM_SaveData 3 and a run field "x2", iStart is 1 and iEnd
    ''' is 2, and itMeaNum becomes 2.
    ''' </summary>
    Private Sub GetBlankTime(ByRef tpMea() As typMeasureData, ByRef sStr As String, ByRef iStart As Short, ByRef iEnd As Short)
        Dim sData() As String
        Dim iUB As Object
        Dim i As Object
        Dim iOffset As Short
        If Mid(sStr, 2, 1) = "#" Then
            sData = Split(sStr, ",")
            iUB = UBound(sData)

            iStart = CShort(Mid(sData(1), 2)) - 1
            iEnd = iStart + (iUB + 1) \ NUM_SaveData - 1

            itMeaNum = iEnd

            For i = iStart To iEnd
                iOffset = NUM_SaveData * (i - iStart)
                ' Each run's blank time is the third field of its group.
                tMea(i).iBlankTime = CShort(sData(2 + iOffset))
            Next
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The XY modes mark both inits True. Other modes mark only the second, and only when
    ''' optTrigJouken(0) is checked.
    ''' </summary>
    Private Sub InitCalcBlankTime()
        With tCalcBlank
            Select Case cmbSampleMode.SelectedIndex
                Case 3, 4
                    .bInit(0) = True
                    .bInit(1) = True
                Case Else
                    .bInit(0) = False
                    .bInit(1) = False
                    If optTrigJouken(0).Checked = True Then
                        .bInit(1) = True
                    End If
            End Select

            .lTrigDiff(0) = 0
            .lTrigDiff(1) = 0
            .iCh(0) = 7 'none
            ' A selection below 20 is stored one-based. Anything else is stored as 7.
            If cmbTrigCH(0).SelectedIndex < 20 Then
                .iCh(0) = cmbTrigCH(0).SelectedIndex + 1
            End If
            .iCh(1) = 7 'none
            If cmbTrigCH(1).SelectedIndex < 20 Then
                .iCh(1) = cmbTrigCH(1).SelectedIndex + 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' The current run's blank time is the pre-trigger count plus the smaller of the two trigger
    ''' differences, clamped at 0. For example, PreTrig 100 with differences -30 and 20 gives 70.
    ''' The XY modes leave it unchanged.
    ''' </summary>
    Private Sub CalcBlankTime()
        Dim iVal
        Dim iCurrentPoint As Integer
        With tCalcBlank
            Select Case cmbSampleMode.SelectedIndex
                Case 0, 1, 2
                    iVal = .lTrigDiff(0)
                    If .lTrigDiff(0) > .lTrigDiff(1) Then
                        iVal = .lTrigDiff(1)
                    End If

                    iCurrentPoint = CInt(txtPreTrig.Text) + iVal

                    If iCurrentPoint < 0 Then
                        iCurrentPoint = 0  'ゼロ
                    End If
                    tMea(itMeaNum).iBlankTime = iCurrentPoint
            End Select
        End With
    End Sub

    Private Function JudgeInputData() As Boolean
        ' Returns True unconditionally, so callers always pass this check.
        Return True

    End Function
    'トリガー条件
    Private Function JudgeTrigValue() As Boolean
        ' Returns True unconditionally as well.
        Return True
    End Function
End Class
