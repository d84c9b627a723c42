' Runs trigger and continuous measurements against the device through CommHyb, shows each stage in
' lblMeaState, and turns the form's controls into the shared settings in tMeaSet. In a trigger
' run, device status is polled until the run is finished, the data is received, channels with no
' data selection are zeroed, and the result goes to a CSV file or a new Excel sheet. A continuous
' run is started with a single command, and MeasureStop ends it. The state shared by these
' routines is gtCmd: MeasureStop clears gtCmd.bMeaRun, and the trigger loops check that flag on
' each pass. Other routines set monitor channels, clear trigger levels, work out and display the
' longest possible measurement time, and save the form's settings and window size to the profile.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMeasure
    Inherits System.Windows.Forms.Form

#Region "[Measure]"
    ''' <summary>
    ''' Result is rcvack when the run completes or a requested stop is acknowledged, and FAIL when
    ''' any exchange fails while gtCmd.bMeaRun is still True.
    ''' </summary>
    Private Function MeasureTriggerCsv() As frmCommu.comResult

        Dim iState As short
        Dim iDataTopNo As Short

        Dim lAryTime(,) As Integer
        Dim lAryData(,) As Integer

        Dim j As Short, k As Short
        Dim Max1 As Short

        iState = 2

        ' iState starts at 2 so the loop runs at least once. It ends only when CommSetMeaStart
        ' sets iState to 0. Any failed exchange leaves through the error label.
        Do While (iState <> MEA_STATE_FIN)
            If (CommHyb.CommSetMeaStart(iState, iDataTopNo) = frmCommu.comResult.rcvack) Then
                lblMeaState.Text = getMeaState(iState)
                ' MeasureStop clears bMeaRun. When this loop sees it, it sends its own stop
                ' command and returns success without receiving any data.
                If gtCmd.bMeaRun = False Then
                    lblMeaState.Text = getMeaState(MEA_STATE_STOP)
                    If CommHyb.CommSetMeaStop = frmCommu.comResult.rcvack Then
                        GoTo Measure_Is_Finished1
                    Else
                        GoTo Measure_ERROR
                    End If
                Else
                    ' bMoniTimer works as a one-shot request. It is cleared before the read, so
                    ' each time it is set it causes exactly one MoniDataRead, and a failed read
                    ' ends the run.
                    If gtCmd.bMoniTimer = True Then
                        gtCmd.bMoniTimer = False
                        If MoniDataRead = frmCommu.comResult.rcvack Then

                        Else
                            GoTo Measure_ERROR
                        End If
                    End If
                End If
            Else
                GoTo Measure_ERROR
            End If
        Loop

        lblMeaState.Text = getMeaState(MEA_STATE_RCV_DATA)
        ' iDataTopNo comes from the last CommSetMeaStart reply and sets how much data is received.
        If (CommHyb.CommRcvMeaData(iDataTopNo, tMeaSet.iSamplingTime) = frmCommu.comResult.rcvack) Then

            lblMeaState.Text = getMeaState(MEA_STATE_FILE_OUTPUT)
            ' The arrays are indexed as (sample, channel), as the zeroing loop below shows. UBound
            ' on dimension 1 is the last sample index.
            CommHyb.CommGetMeaData(lAryTime, lAryData)

            ' A channel whose data selection is 0 records nothing. Its data column is zeroed so
            ' it is written as zeros.
            For j = 0 To 3
                If tMeaSet.iData(j) = 0 Then
                    ' Max1 and k are Shorts, so the last sample index must fit in 32767.
                    Max1 = UBound(lAryData, 1)
                    For k = 0 To Max1
                        lAryData(k, j) = 0
                    Next k
                End If
            Next j

            Call WriteCsv(lAryTime, lAryData)
            ' After the loop, iState holds the final state that CommSetMeaStart reported, so this
            ' shows that state's text.
            lblMeaState.Text = getMeaState(iState)

            ' For the listed EY applications, alarm measurement is started again once the output
            ' is written. The Excel path checks only APP_EY01 and APP_EY04.
            If gsCrSeries = "EY" And (giCrAppNum = APP_EY01 Or giCrAppNum = APP_EY04 Or giCrAppNum = APP_EY10) Then
                CommHyb.CommSetAlarmMeaStart()
            End If
        Else
            GoTo Measure_ERROR
        End If

        GoTo Measure_Is_Finished1
Measure_ERROR:

        ' If the user had already asked to stop, a failed exchange is reported as rcvack and not
        ' as FAIL.
        If gtCmd.bMeaRun = False Then
            GoTo Measure_Is_Finished1
        End If

        MeasureTriggerCsv = frmCommu.comResult.FAIL
        Exit Function

Measure_Is_Finished1:

        MeasureTriggerCsv = frmCommu.comResult.rcvack
    End Function
    ''' <summary>
    ''' Same polling, receive and zeroing steps as MeasureTriggerCsv. The data then goes to a new
    ''' worksheet in three phases: settings, data, graph.
    ''' </summary>
    Private Function MeasureTriggerExcel() As frmCommu.comResult

        Dim iState As short
        Dim iDataTopNo As Short

        Dim lAryTime(,) As Integer
        Dim lAryData(,) As Integer

        Dim j As Short, k As Short
        Dim Max1 As Short

        Dim wb As Microsoft.Office.Interop.Excel.Workbook
        Dim wst As Microsoft.Office.Interop.Excel.Worksheet

        iState = 2

        Do While (iState <> MEA_STATE_FIN)
            If (CommHyb.CommSetMeaStart(iState, iDataTopNo) = frmCommu.comResult.rcvack) Then
                lblMeaState.Text = getMeaState(iState)

                If gtCmd.bMeaRun = False Then
                    lblMeaState.Text = getMeaState(MEA_STATE_STOP)
                    If CommHyb.CommSetMeaStop = frmCommu.comResult.rcvack Then
                        GoTo Measure_Is_Finished3
                    Else
                        GoTo Measure_ERROR1
                    End If
                Else
                    If gtCmd.bMoniTimer = True Then
                        gtCmd.bMoniTimer = False
                        If MoniDataRead = frmCommu.comResult.rcvack Then

                        Else
                            GoTo Measure_ERROR1
                        End If
                    End If
                End If
            Else
                GoTo Measure_ERROR1
            End If
        Loop

        lblMeaState.Text = getMeaState(MEA_STATE_RCV_DATA)
        If (CommHyb.CommRcvMeaData(iDataTopNo, tMeaSet.iSamplingTime) = frmCommu.comResult.rcvack) Then

            lblMeaState.Text = getMeaState(MEA_STATE_FILE_OUTPUT)
            CommHyb.CommGetMeaData(lAryTime, lAryData)

            For j = 0 To 3
                If tMeaSet.iData(j) = 0 Then
                    Max1 = UBound(lAryData, 1)
                    For k = 0 To Max1
                        lAryData(k, j) = 0
                    Next k
                End If
            Next j

            ' The dialog is set up for 3 steps with its cancel button hidden. SetProgress then
            ' moves to 1, 2 and 3 after each phase.
            gWaitDlg.Initialize(frmMeasureStr(18), 3)
            gWaitDlg.cmdCancelVisible(False)
            gWaitDlg.Show()

            wb = cExl.CreateBook2()
            ' Under Option Strict Off this is a late-bound call to the Excel Worksheets.Add, which
            ' returns the newly added sheet.
            wst = wb.Worksheets.Add

            'シートに測定条件情報を書き込む
            Call WriteExcelMeaDataInfo(wst)

            gWaitDlg.SetProgress(1)

            'シートに測定データを書き込む
            Call WriteExcelMeaData(wst, lAryTime, lAryData)

            gWaitDlg.SetProgress(2)

            'シートにグラフを書く書き込む
            Call WriteExcelGraph(wst, UBound(lAryData, 2) + 1, UBound(lAryData, 1) + 1)

            gWaitDlg.SetProgress(3)

            Call WriteExcelEnd()

            gWaitDlg.CloseEx()

            lblMeaState.Text = getMeaState(iState)
            If gsCrSeries = "EY" And (giCrAppNum = APP_EY01 Or giCrAppNum = APP_EY04) Then
                CommHyb.CommSetAlarmMeaStart()
            End If
        Else
            GoTo Measure_ERROR1
        End If

        GoTo Measure_Is_Finished3
Measure_ERROR1:

        If gtCmd.bMeaRun = False Then
            GoTo Measure_Is_Finished3
        End If

        MeasureTriggerExcel = frmCommu.comResult.FAIL
        Exit Function

Measure_Is_Finished3:

        MeasureTriggerExcel = frmCommu.comResult.rcvack
    End Function
    ''' <summary>
    ''' The save-file-type option selects the output format. Anything other than Excel goes to CSV.
    ''' </summary>
    Private Function MeasureTrigger() As frmCommu.comResult

        If optSaveFileType(FILE_EXCEL).Checked = True Then
            MeasureTrigger = MeasureTriggerExcel()
        Else
            MeasureTrigger = MeasureTriggerCsv()
        End If
    End Function

    ''' <summary>
    ''' The function returns whatever CommSetMeaContinueStart returns, which replaces the FAIL set
    ''' first. The alarm start is sent whether or not that start succeeded.
    ''' </summary>
    Private Function MeasureContinueCsv() As frmCommu.comResult

        MeasureContinueCsv = frmCommu.comResult.FAIL

        'csvファイル自動保存用、最大ブロック数
        glFileNum = 0
        glBlockNum = 0

        lblMeaState.Text = getMeaState(MEA_STATE_RUN)
        MeasureContinueCsv = CommHyb.CommSetMeaContinueStart()

        If gsCrSeries = "EY" And (giCrAppNum = APP_EY01 Or giCrAppNum = APP_EY04) Then
            CommHyb.CommSetAlarmMeaStart()
        End If
    End Function
    ''' <summary>
    ''' glDataCol is reset before the start. WriteExcelMeaDataContinue then gets a 6x6 array of
    ''' zeros, passed twice, a count of 0 and True. The label shows file output during that call and
    ''' stop after it returns.
    ''' </summary>
    Private Function MeasureContinueExcel() As frmCommu.comResult

        Dim lpData2(5, 5) As Integer
        Dim lDataNum As Integer

        MeasureContinueExcel = frmCommu.comResult.FAIL
        glDataCol = 0

        lblMeaState.Text = getMeaState(MEA_STATE_RUN)

        MeasureContinueExcel = CommHyb.CommSetMeaContinueStart()

        If gsCrSeries = "EY" And (giCrAppNum = APP_EY01 Or giCrAppNum = APP_EY04) Then
            CommHyb.CommSetAlarmMeaStart()
        End If

        lblMeaState.Text = getMeaState(MEA_STATE_FILE_OUTPUT)
        Call WriteExcelMeaDataContinue(lpData2, lpData2, lDataNum, True)
        lblMeaState.Text = getMeaState(MEA_STATE_STOP)
    End Function
    ''' <summary>
    ''' The same save-type choice as MeasureTrigger.
    ''' </summary>
    Private Function MeasureContinue() As frmCommu.comResult

        If optSaveFileType(FILE_EXCEL).Checked = True Then
            MeasureContinue = MeasureContinueExcel()
        Else
            MeasureContinue = MeasureContinueCsv()
        End If
    End Function
    ''' <summary>
    ''' In trigger mode no command is sent here: clearing bMeaRun makes the running trigger loop
    ''' send the stop. In continuous mode the stop command is sent directly and its result is
    ''' returned.
    ''' </summary>
    Private Function MeasureStop() As frmCommu.comResult

        lblMeaState.Text = getMeaState(MEA_STATE_STOP)
        gtCmd.bMeaRun = False
        If (optMeaMode(MEA_MODE_CONTINUE).Checked = True) Then
            MeasureStop = CommHyb.CommSetMeaStop()
        Else
            MeasureStop = frmCommu.comResult.rcvack
        End If
    End Function

#End Region

    ''' <summary>
    ''' Each of the four channels is sent mi.iNum and mi.iScale at that channel's selected index.
    ''' The first reply that is not an ack returns FAIL, and the remaining channels are not sent.
    ''' </summary>
    Private Function MoniDataSet() As frmCommu.comResult
        Dim sc As Short
        Dim idata As Short

        MoniDataSet = frmCommu.comResult.FAIL
        For sc = 0 To 3
            idata = cmbMeaData(sc).SelectedIndex

            If CommHyb.CommSetMoniData(sc, mi.iNum(idata), mi.iScale(idata)) <> frmCommu.comResult.rcvack Then Exit Function
        Next sc
        MoniDataSet = frmCommu.comResult.rcvack

    End Function

    Private Sub chkTrigEnb_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short
        ' Finds the sender's index in the chkTrigEnb control array. If the sender is not found,
        ' Index ends one past the upper bound.
        For Index = chkTrigEnb.GetLowerBound(0) To chkTrigEnb.GetUpperBound(0)
            If chkTrigEnb(Index) Is eventSender Then Exit For
        Next

        ' A trigger cannot be enabled on a channel whose data selection is 0. The box is
        ' unchecked, with a message, only while gbCommSetUp is True.
        If cmbMeaData(Index).SelectedIndex = 0 And chkTrigEnb(Index).CheckState = System.Windows.Forms.CheckState.Checked Then
            If gbCommSetUp = True Then
                Call MsgInfomation(frmMeasureStr(35))
                chkTrigEnb(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            Exit Sub
        End If

    End Sub

    '*******************************************************************
    'cmbMeaData.selected each number
    '
    '*******************************************************************
    Private Function setMeaDataCount() As Short
        ' Collects every channel's selected index and passes them to CommSetMeaDataSize. The value
        ' returned is j as that call leaves it, and j starts at 0.
        Dim Data(cmbMeaData.GetUpperBound(0)) As Short
        Dim sc As Short
        Dim j As Short

        For sc = 0 To cmbMeaData.GetUpperBound(0)
            Data(sc) = cmbMeaData(sc).SelectedIndex
        Next

        CommHyb.CommSetMeaDataSize(Data, j)
        Return j
    End Function

    ''' <summary>
    ''' Returns the longest measurement time in ms and shows it as h/m/s/ms. For example, 3723456
    ''' gives 3723 s, which is 1 h, 62 \ 60 remainder 2 m, 3 s and 456 ms, so the label reads
    ''' "1h2m3s456ms".
    ''' </summary>
    Private Function CalcMeaMaxTime() As Integer
        Dim iSample As Short
        Dim lMeaTime As Integer
        Dim ms_time, sec_time, min_time, hour_time As Integer

        If optMeaMode(MEA_MODE_TRIG).Checked = True Then
            iSample = setMeaDataCount()

            If giCommType = COMM_TYPE_ECO Then
                '計測データの最大値はタイマ割込みによるコマンド実行タイミングに依存する
                '(ex)I2Cの場合、1データ取得するのに192μs必要。Usbではタイマ割込み間隔5msなので26データ取得できる
                '    →最大4ch計測時は最大5msecのデータが取得できる
                iSample = setMeaDataCount() / 4
            End If
        Else
            iSample = 32000        '連続計測遷移時に切り替わるため、次のサンプリングタイミングの少し前のデータを返せば良い
        End If

        If optMeaMode(MEA_MODE_CONTINUE).Checked = True And optSaveFileType(FILE_CSV).Checked = True Then
            Call CalcContinueFileAndTime(glFileCsvMax, lMeaTime)
        Else
            ' The product is in Integer ms. For example, 10 ms × 32000 samples gives 320000, shown
            ' as "0h5m20s0ms". Text that is not numeric makes CInt throw.
            lMeaTime = CInt(txtSamplingTime.Text) * iSample
        End If

        ms_time = lMeaTime Mod 1000
        sec_time = lMeaTime \ 1000
        min_time = (sec_time \ 60) Mod 60
        hour_time = sec_time \ 3600
        sec_time = sec_time Mod 60

        lblMaxTime.Text = hour_time & "h" & min_time & "m" & sec_time & "s" & ms_time & "ms"

        Return lMeaTime
    End Function

    ''' <summary>
    ''' Both results come back through the ByRef arguments: the number of CSV files and the total
    ''' time in ms.
    ''' </summary>
    Private Function CalcContinueFileAndTime(ByRef lFileMax As Integer, ByRef lMeaTime As Integer) As Integer
        Dim limit As Integer
        Dim lDataNum As Integer

        limit = CInt(txtSamplingTime.Text) * CONTINUE_FILE_DATA_MAX

        ' Integer division keeps lFileMax × limit within Integer.MaxValue, so the product below
        ' cannot overflow. For example, a limit of 1000000 allows 2147 files before the
        ' FILE_CSV_MAX cap. A sampling time of 0 makes this divide by zero.
        lFileMax = Integer.MaxValue \ limit
        If lFileMax >= FILE_CSV_MAX Then lFileMax = FILE_CSV_MAX

        lMeaTime = lFileMax * CONTINUE_FILE_DATA_MAX * CInt(txtSamplingTime.Text)

        Return lDataNum
    End Function

    ''' <summary>
    ''' Shared, so it can be called without a form instance. It sets the trigger level to 0 on
    ''' channels 0 to MEA_DATA_NUM-1 and stops with FAIL at the first reply that is not an ack.
    ''' </summary>
    Friend Shared Function setTrigClear() As frmCommu.comResult
        Dim sc As Short

        setTrigClear = frmCommu.comResult.FAIL
        For sc = 0 To MEA_DATA_NUM - 1

            If CommHyb.CommSetMeaTrigLevel(sc, 0) <> frmCommu.comResult.rcvack Then Exit Function
        Next sc
        setTrigClear = frmCommu.comResult.rcvack
    End Function

    ''' <summary>
    ''' Maps a state code to its display text. Case 2 is the starting value of the trigger polling
    ''' loops. A code with no matching case returns Nothing.
    ''' </summary>
    Private Function getMeaState(ByRef iState As Short) As String

        Select Case iState
            Case MEA_STATE_FIN
                getMeaState = frmMeasureStr(20)
            Case MEA_STATE_RUN
                getMeaState = frmMeasureStr(21)
            Case 2
                getMeaState = frmMeasureStr(22)
            Case MEA_STATE_STOP
                getMeaState = frmMeasureStr(23)
            Case MEA_STATE_RCV_DATA
                getMeaState = frmMeasureStr(24)
            Case MEA_STATE_FILE_OUTPUT
                getMeaState = frmMeasureStr(25)
        End Select
    End Function

    ''' <summary>
    ''' Copies the form's controls into tMeaSet. MeasureTriggerCsv/Excel and MeaSetting2Str read
    ''' these values later. CShort and CDbl throw on text that is not numeric.
    ''' </summary>
    Private Sub MeaSetting()
        Dim sc As Short
        Dim ch1 As Integer
        Dim bUnUse As Boolean

        If optMeaMode(MEA_MODE_TRIG).Checked = True Then
            tMeaSet.iType = MEA_MODE_TRIG
        Else
            tMeaSet.iType = MEA_MODE_CONTINUE
        End If
        tMeaSet.iSamplingTime = CShort(txtSamplingTime.Text)

        For sc = 0 To cmbMeaData.GetUpperBound(0)
            tMeaSet.iData(sc) = cmbMeaData(sc).SelectedIndex
            tMeaSet.tTrig(sc).iEdge = cmbtrigEdgetype(sc).SelectedIndex

            If (chkTrigEnb(sc).CheckState = CheckState.Checked) And (optMeaMode(MEA_MODE_TRIG).Checked = True) Then
                ' The typed level is converted to device units using the channel's selected data
                ' index. The typed value itself is kept in dLevelInput for display.
                tMeaSet.tTrig(sc).iLevel = cnvValue2Data(CDbl(udcTrigLebel(sc).Text), cmbMeaData(sc).SelectedIndex, ch1)
                tMeaSet.tTrig(sc).dLevelInput = CDbl(udcTrigLebel(sc).Text)
            Else
                tMeaSet.tTrig(sc).iLevel = 0
                tMeaSet.tTrig(sc).dLevelInput = 0
            End If
        Next

        tMeaSet.iOrAnd = TRIG_OR
        If optTrigType(TRIG_AND).Checked = True Then
            tMeaSet.iOrAnd = TRIG_AND
        End If

        ' The pre-trigger percentage is read only if some trigger box is checked. That check
        ' ignores the measurement mode, so a checked box in continuous mode still reads it.
        bUnUse = True
        For sc = 0 To cmbMeaData.GetUpperBound(0)
            If (chkTrigEnb(sc).CheckState = CheckState.Checked) Then
                bUnUse = False
            End If
        Next

        tMeaSet.iPreTime = 0
        If Not bUnUse Then
            tMeaSet.iPreTime = CShort(txtPreTrigPer.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds a 6-row, 1-column table of labelled settings from the most recent MeaSetting, and
    ''' returns it as a copy made with VB6.CopyArray.
    ''' </summary>
    Friend Shared Function MeaSetting2Str() As String(,)
        Dim sMeaSetting(5, 0) As String

        sMeaSetting(0, 0) = "Type(0-Trig,1-Continue):" & tMeaSet.iType
        sMeaSetting(1, 0) = "SamplingTime[ms]:" & tMeaSet.iSamplingTime
        sMeaSetting(2, 0) = "TriggerDataNo(0-Nothing):" & tMeaSet.iData(0) & "," & tMeaSet.iData(1) & "," & tMeaSet.iData(2) & "," & tMeaSet.iData(3)
        sMeaSetting(3, 0) = "TriggerEdge(0-UpDown,1-Up,2-Down):" & tMeaSet.tTrig(0).iEdge & "," & tMeaSet.tTrig(1).iEdge & "," & tMeaSet.tTrig(2).iEdge & "," & tMeaSet.tTrig(3).iEdge
        sMeaSetting(4, 0) = "TriggerLevel:" & tMeaSet.tTrig(0).dLevelInput & "," & tMeaSet.tTrig(1).dLevelInput & "," & tMeaSet.tTrig(2).dLevelInput & "," & tMeaSet.tTrig(3).dLevelInput
        sMeaSetting(5, 0) = "TriggerPreTrig[%]:" & tMeaSet.iPreTime

        MeaSetting2Str = VB6.CopyArray(sMeaSetting)
    End Function

    ''' <summary>
    ''' Saves the controls under "MeaSetting". The sampling time is stored under a separate key for
    ''' each mode, so each mode keeps its own value. FileType and AndOr store a Boolean as text, and
    ''' chkTrigEnb stores the numeric CheckState.
    ''' </summary>
    Private Function WriteProfile()
        With prof
            .WriteValue("MeaSetting", "RomType", gsCrRomType)
            .WriteValue("MeaSetting", "Data0", CStr(cmbMeaData(0).SelectedIndex))
            .WriteValue("MeaSetting", "Data1", CStr(cmbMeaData(1).SelectedIndex))
            .WriteValue("MeaSetting", "Data2", CStr(cmbMeaData(2).SelectedIndex))
            .WriteValue("MeaSetting", "Data3", CStr(cmbMeaData(3).SelectedIndex))
            .WriteValue("MeaSetting", "FileType", CStr(optSaveFileType(FILE_EXCEL).Checked))
            If optMeaMode(MEA_MODE_TRIG).Checked Then
                .WriteValue("MeaSetting", "SamplingTimeTrig", txtSamplingTime.Text)
            Else
                .WriteValue("MeaSetting", "SamplingTimeContinue", txtSamplingTime.Text)
            End If
            .WriteValue("MeaSetting", "TrigEdge0", CStr(cmbtrigEdgetype(0).SelectedIndex))
            .WriteValue("MeaSetting", "TrigEdge1", CStr(cmbtrigEdgetype(1).SelectedIndex))
            .WriteValue("MeaSetting", "TrigEdge2", CStr(cmbtrigEdgetype(2).SelectedIndex))
            .WriteValue("MeaSetting", "TrigEdge3", CStr(cmbtrigEdgetype(3).SelectedIndex))
            With udcTrigLebel(0)
                prof.WriteValue("MeaSetting", "TrigLevel0", .Text)
            End With
            With udcTrigLebel(1)
                prof.WriteValue("MeaSetting", "TrigLevel1", .Text)
            End With
            With udcTrigLebel(2)
                prof.WriteValue("MeaSetting", "TrigLevel2", .Text)
            End With
            With udcTrigLebel(3)
                prof.WriteValue("MeaSetting", "TrigLevel3", .Text)
            End With
            .WriteValue("MeaSetting", "TrigPreTime", txtPreTrigPer.Text)
            .WriteValue("MeaSetting", "AndOr", CStr(optTrigType(TRIG_OR).Checked))
            .WriteValue("MeaSetting", "chkTrigEnb0", CStr(chkTrigEnb(0).CheckState))
            .WriteValue("MeaSetting", "chkTrigEnb1", CStr(chkTrigEnb(1).CheckState))
            .WriteValue("MeaSetting", "chkTrigEnb2", CStr(chkTrigEnb(2).CheckState))
            .WriteValue("MeaSetting", "chkTrigEnb3", CStr(chkTrigEnb(3).CheckState))
            .WriteValue("MeaSetting", "SaveFolder", txtSaveFolder.Text)
            .WriteValue("MeaSetting", "SaveFile", txtSaveFileName.Text)
        End With
        Call WriteProfileForm()
    End Function

    ''' <summary>
    ''' The window size is stored under separate keys for continuous and trigger mode, chosen by
    ''' giMeaType.
    ''' </summary>
    Private Function WriteProfileForm()
        If giMeaType = MEA_TYPE_CONTINUE Then
            prof.WriteValue("user", "ifrmMeasureWidthContinue", CStr(Me.Width))
            prof.WriteValue("user", "ifrmMeasureHeightContinue", CStr(Me.Height))
        Else
            prof.WriteValue("user", "ifrmMeasureWidthTrigger", CStr(Me.Width))
            prof.WriteValue("user", "ifrmMeasureHeightTrigger", CStr(Me.Height))
        End If
    End Function

End Class
