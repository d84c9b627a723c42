' Runs the measurement window: it prepares the controls and window size at load, drives
' communication with the unit, and checks user input. Load wires up the control arrays, reads the
' profile and sets the size for continuous or trigger mode. cmdCommStart_Click opens the port and
' then loops while gtCmd.bMoniDataStart is True. Other handlers reach that loop only by setting
' flags in gtCmd (bMeaRun, bSetMoniData, bMoniTimer) or by clearing bMoniDataStart, and DoEvents
' in the loop lets them run. Any result other than rcvack jumps to COMM_ERR, which stops
' communication and closes the port.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmMeasure
    Inherits System.Windows.Forms.Form
#Region "定数定義"
#End Region

#Region "変数定義"

    'フォームサイズ保持用

    'プロファイルオブジェクト

    '外部接点同時計測選択ダイアログからのコンボボックス設定


    '計測データ情報

#End Region
    Private Sub frmMeasure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim WinWidth As Integer
        Dim WinHeight As Integer

        Dim sWinWidth As String
        Dim sWinHeight As String

        ' Several handlers below, such as optMeaMode_CheckedChanged and cmbMeaData_click, have no
        ' Handles clause. These setup calls come before any control value is set further down.
        EventSetArrayLabel()
        EventSetArrayNumericUpDown()
        EventSetArrayComboBox()
        EventSetArrayCheckBox()
        EventSetArrayRadioButton()

        StrInit()

        ' If the profile path cannot be set, a fatal message is shown and End terminates the whole
        ' application, not just this form.
        If Not prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) Then
            Call MsgFatalError(frmMeasureStr(6))
            End
        End If

        Call InitCtrlData()
        Call InitCmbContType(cmbContType, prof)
        Call InitCtrlEnb()
        Call SetCtrlEnb(STAT_COMM_STOP)
        Call EcoRcvDataHide()

        ' ReDim with upper bound 3 gives four elements, 0 to 3, matching the four channels that
        ' setMeasureSetting and MoniDataRead loop over.
        ReDim tMeaSet.iData(3)
        ReDim tMeaSet.tTrig(3)

        ' Continuous mode uses an 881x320 window with the trigger frame hidden, and trigger mode
        ' uses 881x517 with it shown. MinimumSize stops the user from shrinking the window below
        ' the mode's default.
        If giMeaType = MEA_TYPE_CONTINUE Then
            optMeaMode(MEA_MODE_CONTINUE).Checked = True
            Me.MinimumSize = New System.Drawing.Point(881, 320)
            Me.Width = 881
            Me.Height = 320
            Me.frmTrig.Visible = False
        Else
            optMeaMode(MEA_MODE_TRIG).Checked = True
            Me.MinimumSize = New System.Drawing.Point(881, 517)
            Me.Width = 881
            Me.Height = 517
            Me.frmTrig.Visible = True
        End If
        ' The main form stays hidden while this window is open; frmMeasure_FormClosed makes it
        ' visible again.
        frmMain.Visible = False


        ' The sampling-time handlers return at once while load_end is 0, so value changes made
        ' during load skip validation and CalcMeaMaxTime.
        load_end = 1
        msDelimiter = getDelimiter()

        'フォームサイズ保持用
        formWidth = Me.Width
        ' Records the mode's default size before any saved size from the profile replaces it.
        formHeight = Me.Height

        ' The resize helper is created and _get_initial_size is called while the form still has
        ' its mode default size. _resize is called at the end, after the saved size and screen
        ' clamping have been applied.
        _form_resize = New clsResize(Me)
        _form_resize._get_initial_size()

        ' Each mode has its own width and height keys in the "user" section, so each mode keeps
        ' its own saved size.
        If giMeaType = MEA_TYPE_CONTINUE Then
            sWinWidth = prof.ReadValue("user", "ifrmMeasureWidthContinue")
            sWinHeight = prof.ReadValue("user", "ifrmMeasureHeightContinue")
        Else
            sWinWidth = prof.ReadValue("user", "ifrmMeasureWidthTrigger")
            sWinHeight = prof.ReadValue("user", "ifrmMeasureHeightTrigger")
        End If


        'プロファイルから読み込んだ文字列が数値かを判定し、数値なら設定
        If IsNumeric(sWinWidth) Then
            ' Any numeric text is accepted and CInt rounds it, so "1000.6" becomes a width of
            ' 1001.
            Me.Width = CInt(sWinWidth)
        End If

        If IsNumeric(sWinHeight) Then
            Me.Height = CInt(sWinHeight)
        End If

        ' The working area excludes the taskbar. A saved size larger than the area is cut down to
        ' fit it.
        WinWidth = Windows.Forms.SystemInformation.WorkingArea.Width
        WinHeight = Windows.Forms.SystemInformation.WorkingArea.Height

        If WinWidth < Me.Width Then
            Me.Width = WinWidth
        End If

        If WinHeight < Me.Height Then
            Me.Height = WinHeight
        End If

        ' Centers the window in the working area. For example, a 1920x1040 area with an 881x517
        ' window gives CInt(519.5) = 520 and CInt(261.5) = 262.
        Me.Location = New System.Drawing.Point(CInt((WinWidth - Me.Width) / 2), CInt((WinHeight - Me.Height) / 2))

        _form_resize._resize()


    End Sub
    ''' <summary>
    ''' Splits the profile value sTypeOptionMea at each "|" into the shared msSelTypeArrey and adds
    ''' every piece as a combo item. Existing items are not cleared, so a second call appends the
    ''' same entries again.
    ''' </summary>
    Friend Shared Function InitCmbContType(ByVal cmbContType As ComboBox, ByVal prof As Profile) As Short
        Dim Index As Short

        msSelTypeArrey = Split(prof.ReadValue("system", "sTypeOptionMea"), "|")

        For Index = LBound(msSelTypeArrey) To UBound(msSelTypeArrey)
            cmbContType.Items.Add(msSelTypeArrey(Index))
        Next

    End Function
    ''' <summary>
    ''' Adds the same three edge-type strings to each trigger edge combo. The loop bound comes from
    ''' cmbMeaData, so both arrays must have the same upper bound.
    ''' </summary>
    Private Sub InitCtrlData()
        Dim iRow As Short

        For iRow = 0 To cmbMeaData.GetUpperBound(0)
            cmbtrigEdgetype(iRow).Items.Add(frmMeasureStr(7))
            cmbtrigEdgetype(iRow).Items.Add(frmMeasureStr(8))
            cmbtrigEdgetype(iRow).Items.Add(frmMeasureStr(9))
        Next
    End Sub

    ''' <summary>
    ''' Closes the port before anything else. After the profile is written, it clears gbCommSetUp
    ''' and shows the main form again.
    ''' </summary>
    Private Sub frmMeasure_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmCommu.comClose()

        ' The profile is written by a different routine depending on whether gbCommSetUp is
        ' still set.
        If gbCommSetUp Then
            Call WriteProfile()
        Else
            Call WriteProfileForm()
        End If

        ' The flag is cleared only after the profile write, so the choice above sees the value in
        ' effect when the window closed.
        gbCommSetUp = False

        frmMain.Visible = True
    End Sub

    Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub tmrMoniData_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrMoniData.Tick
        ' The timer only raises a flag. The actual read happens on the next pass of the loop in
        ' cmdCommStart_Click, so all port traffic stays inside that loop.
        gtCmd.bMoniTimer = True
    End Sub

    ''' <summary>
    ''' On any result other than rcvack it returns at once and leaves the labels unchanged.
    ''' Otherwise it converts the four values using each channel's selected item, and passes
    ''' lData(2) as the third argument for every channel.
    ''' </summary>
    Private Function MoniDataRead() As frmCommu.comResult
        Dim RtnResult As frmCommu.comResult
        Dim iData() As Short
        Dim lData() As Integer

        Dim Index As Short

        RtnResult = CommGetMoniData(iData, lData)
        MoniDataRead = RtnResult

        If RtnResult <> frmCommu.comResult.rcvack Then
            Exit Function
        End If

        For Index = 0 To 3
            lblValue(Index).Text = cnvData2Value(lData(Index), cmbMeaData(Index).SelectedIndex, lData(2))

        Next

    End Function

    Private Sub cmdCommStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommStart.Click
        Dim RtnResult As frmCommu.comResult

        Dim CommRes As Short

        ' The form stays disabled while getUnitInfo runs. It is enabled again only on success or
        ' in COMM_ERR.
        Me.Enabled = False

        RtnResult = getUnitInfo()

        If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR


        Me.Enabled = True

        Call SetCtrlEnb(STAT_COMM_RUN)
        Call EcoRcvDataHide()


        ' The ECO communication type cannot run continuous mode. A message is shown and the
        ' controls go back to the stopped state before the port is ever opened.
        If giCommType = COMM_TYPE_ECO And optMeaMode(MEA_MODE_CONTINUE).Checked = True Then
            Call MsgInfomation(frmMeasureStr(42))
            Call SetCtrlEnb(STAT_COMM_STOP)
            Exit Sub
        End If

        '通信ポートオープン
        CommRes = frmCommu.comOpen(gComPort)
        ' A nonzero result from comOpen is treated as failure.
        If CommRes Then
            GoTo COMM_ERR
        End If

        ' The monitor timer starts only after the port is open.
        tmrMoniData.Enabled = True


        '設定値を読み込んで表示
        If setCtrlData() = False Then GoTo COMM_ERR

        Call SetTrigDout()

        '監視データからの計測データ数を読み込んで設定
        RtnResult = MoniDataSet()
        If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

        ' Each pass either performs a requested measurement, or applies a pending monitor-data
        ' change and then a pending timer read. The loop ends when cmdCommStop_Click clears
        ' bMoniDataStart. While MeasureTrigger or MeasureContinue is running, monitoring stops.
        gtCmd.bMoniDataStart = True
        Do Until gtCmd.bMoniDataStart <> True
            ' bMeaRun is set by cmdMeasureStart_Click after its input checks pass.
            If gtCmd.bMeaRun = True Then
                Call SetCtrlEnb(STAT_MEASURE_RUN)

                RtnResult = setMeasureSetting()
                If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

                If tMeaSet.iType = MEA_MODE_TRIG Then
                    RtnResult = MeasureTrigger()
                    If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR
                Else
                    RtnResult = MeasureContinue()
                    If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR
                End If

                ' After a measurement, bMeaRun is cleared and the controls return to the
                ' communicating state, so the next pass goes back to monitoring.
                Call EcoRcvDataHide()
                Call SetCtrlEnb(STAT_COMM_RUN)
                gtCmd.bMeaRun = False

            Else
                ' bSetMoniData is set by cmbMeaData_click. It is handled before the timer read, so
                ' the next read already uses the new channel selection.
                If gtCmd.bSetMoniData = True Then
                    gtCmd.bSetMoniData = False

                    RtnResult = MoniDataSet()
                    If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR
                End If

                If gtCmd.bMoniTimer = True Then
                    gtCmd.bMoniTimer = False

                    RtnResult = MoniDataRead()
                    If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR
                End If
            End If
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' This is the normal exit, reached after a stop request. The port is closed here rather
        ' than in cmdCommStop_Click.
        gtCmd.bMeaRun = False

        '通信ポートクローズ
        Call frmCommu.comClose()
        Exit Sub

COMM_ERR:
        ' Calls the stop handler directly to clear the flags, stop the timer and write the
        ' profile. It then marks the measurement as stopped, closes the port and enables the form,
        ' which may still be disabled if getUnitInfo failed.
        cmdCommStop_Click(cmdCommStop, New System.EventArgs())
        lblMeaState.Text = getMeaState(MEA_STATE_STOP)
        gtCmd.bMeaRun = False
        '通信ポートクローズ
        Call frmCommu.comClose()
        EcoRcvDataHide()
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Does not close the port itself. Clearing bMoniDataStart makes the running loop exit at its
    ''' next check, and the loop then closes the port.
    ''' </summary>
    Private Sub cmdCommStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommStop.Click
        gbCommSetUp = False
        Call SetCtrlEnb(STAT_COMM_STOP)
        gtCmd.bMoniDataStart = False
        tmrMoniData.Enabled = False
        WriteProfile()
    End Sub


    Private Sub cmdMeasureStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasureStart.Click
        Dim sTmpList As String()

        ' In continuous mode, a sampling time below SAMPLING_TIME_LIMIT_CONTINUE blocks the start.
        If optMeaMode(MEA_MODE_CONTINUE).Checked = True And CShort(txtSamplingTime.Text) < SAMPLING_TIME_LIMIT_CONTINUE Then
            Call MsgInfomation(frmMeasureStr(10))
            Exit Sub
        End If
        If optSaveFileType(FILE_CSV).Checked = True Then
            Dim FileName As String

            If ExistFolder(txtSaveFolder.Text) = False Then
                Call MsgInfomation(frmMeasureStr(32))
                Exit Sub
            End If

            If txtSaveFileName.Text = "" Then
                Call MsgInfomation(frmMeasureStr(33))
                Exit Sub
            End If

            ' Only continuous mode checks for an existing first file. For example, folder
            ' "C:\data" and name "run" give "C:\data\run001.csv". Answering No cancels the start.
            If optMeaMode(MEA_MODE_CONTINUE).Checked = True Then
                FileName = txtSaveFolder.Text
                If Microsoft.VisualBasic.Right(txtSaveFolder.Text, 1) <> "\" Then
                    FileName = FileName & "\"
                End If

                FileName = FileName & txtSaveFileName.Text & "001.csv"

                If ExistFile(FileName) Then
                    If MsgQuestion(frmMeasureStr(41)) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

        End If

        ' Starting only sets the flag; the communication loop carries out the measurement.
        ' gsUnitInfo(2, 0) records the current date and time as text.
        gtCmd.bMeaRun = True
        gsUnitInfo(2, 0) = Today & " " & TimeOfDay

    End Sub


    ''' <summary>
    ''' Clears bMeaRun and marks the state as stopped. Stop commands are sent to the unit only in
    ''' continuous mode and, separately, for the ECO communication type.
    ''' </summary>
    Private Sub cmdMeasureStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasureStop.Click

        Me.Enabled = False
        gtCmd.bMeaRun = False

        lblMeaState.Text = getMeaState(MEA_STATE_STOP)
        If optMeaMode(MEA_MODE_CONTINUE).Checked = True Then
            Call CommSetMeaStop()
        End If
        If giCommType = COMM_TYPE_ECO Then
            Call CommRcvStop()
        End If
        Me.Enabled = True
    End Sub
    Private Sub optMeaMode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short

        ' Both option buttons raise this event, and only the newly checked one acts. Reading
        ' eventSender.Checked is late bound, which depends on Option Strict Off.
        If eventSender.Checked Then
            If optMeaMode(MEA_MODE_TRIG).Checked = True Then
                Index = MEA_MODE_TRIG
            Else
                Index = MEA_MODE_CONTINUE
            End If

            ' If the sampling time is below the continuous-mode limit, it is raised to the limit.
            ' In that case neither CalcMeaMaxTime nor the height change runs in this call.
            If Index = MEA_MODE_CONTINUE And CShort(txtSamplingTime.Text) < SAMPLING_TIME_LIMIT_CONTINUE Then
                txtSamplingTime.Text = SAMPLING_TIME_LIMIT_CONTINUE
            Else
                CalcMeaMaxTime()

                Select Case Index
                    Case MEA_MODE_TRIG
                        ' At 96 DPI (15 twips per pixel), 8000 and 4800 twips are about 533 and
                        ' 320 pixels.
                        Me.Height = VB6.TwipsToPixelsY(8000)
                    Case MEA_MODE_CONTINUE
                        Me.Height = VB6.TwipsToPixelsY(4800)
                End Select

            End If
        End If
    End Sub

    Private Sub cmbMeaData_click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        ' Static storage persists across calls and holds one previous selection per channel,
        ' starting at 0. It is used to detect whether the selection really changed.
        Static iPrevMeaDataIdx(3) As Short

        Dim Index As Short
        Dim cb_idx As Short

        For Index = cmbMeaData.GetLowerBound(0) To cmbMeaData.GetUpperBound(0)
            If cmbMeaData(Index) Is eventSender Then Exit For
        Next Index

        If cmbMeaData(Index).SelectedIndex < 0 Then
            cmbMeaData(Index).SelectedIndex = 0
        End If

        cb_idx = cmbMeaData(Index).SelectedIndex

        ' While gbCommSetUp is True, items with iSpe 2 or 3 are accepted only when set through
        ' cmdSelFlow/cmdSelTrigDout, which raise the Enb flags around the assignment. Otherwise
        ' the selection reverts to item 0.
        If gbCommSetUp Then
            ' While gbCommSetUp is set, choosing one of these special items directly is refused
            ' with a message and the channel falls back to item 0.
            If mi.iSpe(cb_idx) = SPE_RPM2LminDPump And Not gbSelCmbFlowEnb Then
                Call MsgInfomation(frmMeasureStr(36))
                cmbMeaData(Index).SelectedIndex = 0
            ElseIf mi.iSpe(cb_idx) = SPE_TRIG_DOUT And Not gbSelCmbTrigDoutEnb Then
                Call MsgInfomation(frmMeasureStr(37))
                cmbMeaData(Index).SelectedIndex = 0
            End If
        Else
            ' Outside the setup state, choosing a special item sets the cancel flag. The next
            ' cmdSelFlow or cmdSelTrigDout click then clears the channel instead of asking.
            If mi.iSpe(cb_idx) = SPE_RPM2LminDPump Then
                gbSelFlowCansel = True
                Call SetcmdSelFlowDisp(gbSelFlowCansel)
            ElseIf mi.iSpe(cb_idx) = SPE_TRIG_DOUT Then
                gbSelDoutCansel = True
                Call SetcmdSelDoutDisp(gbSelDoutCansel)
            End If

        End If

        If gbCommSetUp Then
            ' The trigger level box is rebuilt only when the selection changed. Its step is dMul
            ' of the new item, and the decimals follow the step. For example, a step of 0.01 gives
            ' 2 decimals and a range of 0.01 to 99.99. Any other step, such as 1 or 0.5, gives 0
            ' decimals.
            If iPrevMeaDataIdx(Index) <> cmbMeaData(Index).SelectedIndex Then
                udcTrigLebel(Index).Increment = mi.dMul(cmbMeaData(Index).SelectedIndex)
                Select Case udcTrigLebel(Index).Increment
                    Case 0.1D
                        udcTrigLebel(Index).DecimalPlaces = 1
                    Case 0.01D
                        udcTrigLebel(Index).DecimalPlaces = 2
                    Case 0.001D
                        udcTrigLebel(Index).DecimalPlaces = 3
                    Case Else
                        udcTrigLebel(Index).DecimalPlaces = 0
                End Select

                udcTrigLebel(Index).Minimum = mi.dMul(cmbMeaData(Index).SelectedIndex)
                udcTrigLebel(Index).Maximum = 9999 * mi.dMul(cmbMeaData(Index).SelectedIndex)
                udcTrigLebel(Index).Text = mi.dMul(cmbMeaData(Index).SelectedIndex)
                lblTrigUnit(Index).Text = mi.sUnit(cmbMeaData(Index).SelectedIndex)
                chkTrigEnb(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
                If cmbMeaData(Index).SelectedIndex = 0 Then
                    chkTrigEnb(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            End If
        End If

        ' The previous index is updated whether or not gbCommSetUp is set.
        iPrevMeaDataIdx(Index) = cmbMeaData(Index).SelectedIndex

        Call CalcMeaMaxTime()

        '計測データ
        lblMeaDataUnit(Index).Text = mi.sUnit(cmbMeaData(Index).SelectedIndex)
        '計測データ名称
        lblTrigName(Index).Text = cmbMeaData(Index).Text
        '監視データ変更
        gtCmd.bSetMoniData = True
    End Sub

    Private Sub txtSamplingTime_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSamplingTime.LostFocus
        Dim dData As Double

        ' Does nothing until load has finished.
        If load_end = 0 Then Return

        If txtSamplingTime.Text = "" Then
            txtSamplingTime.Text = 1
        End If

        ' Accepts the value only if the first character is a digit, the whole text is numeric and
        ' it lies within Minimum and Maximum. So "-5", " 5" and ".5" are all rejected.
        If IsNumeric(Microsoft.VisualBasic.Left(txtSamplingTime.Text, 1)) And IsNumeric(txtSamplingTime.Text) Then

            dData = CDbl(txtSamplingTime.Text)
            If txtSamplingTime.Minimum <= dData And dData <= txtSamplingTime.Maximum Then
                Exit Sub
            End If

        End If

        ' A rejected value is reset to Minimum, the allowed range is shown and focus returns to
        ' the box. Accepted values exit above without calling CalcMeaMaxTime here.
        txtSamplingTime.Text = txtSamplingTime.Minimum
        Call MsgInfomation(MakeStr(frmMeasureStr(43), CStr(txtSamplingTime.Minimum), CStr(txtSamplingTime.Maximum)))
        txtSamplingTime.Focus()

        Call CalcMeaMaxTime()

    End Sub


    Private Sub txtSamplingTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSamplingTime.ValueChanged
        If load_end = 0 Then Return

        If txtSamplingTime.Text = "" Then
            txtSamplingTime.Text = 1
        End If

        Call CalcMeaMaxTime()


    End Sub


    ''' <summary>
    ''' Works out which channel's box lost focus by comparing the sender with each array element.
    ''' </summary>
    Private Sub udcTrigLebel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim Index As Short
        Dim dData As Double
        Dim dDataMin As Double
        Dim dDataMax As Double

        For Index = udcTrigLebel.GetLowerBound(0) To udcTrigLebel.GetUpperBound(0)
            If udcTrigLebel(Index) Is eventSender Then Exit For
        Next Index

        ' The limits are raw values 1 and 9999 converted for the channel's selected item. This is
        ' the same raw span as the Minimum and Maximum set in cmbMeaData_click.
        dDataMin = cnvData2Value(1, cmbMeaData(Index).SelectedIndex, 0)
        dDataMax = cnvData2Value(9999, cmbMeaData(Index).SelectedIndex, 0)

        If IsNumeric(Microsoft.VisualBasic.Left(udcTrigLebel(Index).Text, 1)) And IsNumeric(udcTrigLebel(Index).Text) Then

            dData = CDbl(udcTrigLebel(Index).Text)
            If dDataMin <= dData And dData <= dDataMax Then
                Exit Sub
            End If

        End If

        Call MsgInfomation(MakeStr(frmMeasureStr(11), CStr(dDataMin), CStr(dDataMax)))
        ' An invalid value is replaced by the lower limit, and focus returns to the box.
        udcTrigLebel(Index).Text = dDataMin
        udcTrigLebel(Index).Focus()

    End Sub


    Private Sub udcTrigLebel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim Index As Short
        For Index = udcTrigLebel.GetLowerBound(0) To udcTrigLebel.GetUpperBound(0)
            If udcTrigLebel(Index) Is eventSender Then Exit For
        Next Index

        ' Blank text is refilled with Minimum, so the box never stays empty.
        If udcTrigLebel(Index).Text = "" Then
            udcTrigLebel(Index).Text = udcTrigLebel(Index).Minimum
        End If

    End Sub


    Private Sub txtPreTrigPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPreTrigPer.LostFocus
        Dim iData As Integer
        Dim dData As Double

        If txtPreTrigPer.Text = "" Then
            txtPreTrigPer.Text = txtPreTrigPer.Minimum
        End If

        If IsNumeric(Microsoft.VisualBasic.Left(txtPreTrigPer.Text, 1)) And IsNumeric(txtPreTrigPer.Text) Then

            dData = CDbl(txtPreTrigPer.Text)

            ' Uses the same first-digit and range test as the sampling time. Unlike that check, an
            ' out-of-range value is left in place; only the message and the refocus happen.
            If txtPreTrigPer.Minimum <= dData And dData <= txtPreTrigPer.Maximum Then
                Exit Sub
            End If
        End If

        Call MsgInfomation(MakeStr(frmMeasureStr(12), CStr(txtPreTrigPer.Minimum), CStr(txtPreTrigPer.Maximum)))
        txtPreTrigPer.Focus()

    End Sub


    Private Sub txtPreTrigPer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPreTrigPer.ValueChanged
        If txtPreTrigPer.Text = "" Then
            txtPreTrigPer.Text = txtPreTrigPer.Minimum
        End If
    End Sub

    Private Sub cmdSelFlow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelFlow.Click
        Dim index As Short

        ' The button toggles. When no selection is active, it asks for confirmation and puts the
        ' flow item on CMB_FLOW_CH and its related item on CMB_FLOW_CH_SUB. When a selection is
        ' active, both channels reset to item 0.
        If gbSelFlowCansel = False Then

            If MsgQuestion(frmMeasureStr(13)) = vbYes Then

                index = MDISpe2Index(SPE_RPM2LminDPump)

                If index >= 0 Then
                    ' Raising gbSelCmbFlowEnb around the assignments lets cmbMeaData_click accept
                    ' the special item while gbCommSetUp is set.
                    gbSelCmbFlowEnb = True
                    cmbMeaData(CMB_FLOW_CH).SelectedIndex = index
                    cmbMeaData(CMB_FLOW_CH_SUB).SelectedIndex = MDIDataNum2Index(mi.iNumRelate(index))
                    gbSelCmbFlowEnb = False
                Else
                    Call MsgInfomation(frmMeasureStr(14))
                    Exit Sub
                End If
            Else
                ' Answering No, or finding no matching item, exits without flipping the toggle
                ' state.
                Exit Sub
            End If
        Else
            cmbMeaData(CMB_FLOW_CH).SelectedIndex = 0
            cmbMeaData(CMB_FLOW_CH_SUB).SelectedIndex = 0

        End If

        gbSelFlowCansel = Not gbSelFlowCansel
        Call SetcmdSelFlowDisp(gbSelFlowCansel)

    End Sub

    Private Sub cmdSelTrigDout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelTrigDout.Click
        Dim index As Short

        ' Uses the same toggle pattern as cmdSelFlow_Click, applied to CMB_TRIG_DOUT_CH.
        ' Cancelling also sets that channel's trigger level text to 0.
        If gbSelDoutCansel = False Then

            If MsgQuestion(frmMeasureStr(15)) = vbYes Then
                index = MDISpe2Index(SPE_TRIG_DOUT)

                If index >= 0 Then
                    gbSelCmbTrigDoutEnb = True
                    cmbMeaData(CMB_TRIG_DOUT_CH).SelectedIndex = index
                    gbSelCmbTrigDoutEnb = False
                    Call SetTrigDout()
                Else
                    Call MsgInfomation(frmMeasureStr(16))
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Else
            cmbMeaData(CMB_TRIG_DOUT_CH).SelectedIndex = 0
            udcTrigLebel(CMB_TRIG_DOUT_CH).Text = 0
        End If

        gbSelDoutCansel = Not gbSelDoutCansel
        Call SetcmdSelDoutDisp(gbSelDoutCansel)

    End Sub

    Private Sub cmdSetFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetFolder.Click
        Dim RtFolder As String

        Me.Enabled = False
        RtFolder = GetFolder(txtSaveFolder.Text, frmMeasureStr(17))

        ' An empty result from GetFolder is treated as cancel and leaves the folder unchanged.
        Select Case RtFolder
            Case ""
            Case Else
                txtSaveFolder.Text = RtFolder

        End Select

        Me.Enabled = True


    End Sub

    Private Sub lblMeaDataUnit_Change(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Integer

        For Index = lblMeaDataUnit.GetLowerBound(0) To lblMeaDataUnit.GetUpperBound(0)
            If lblMeaDataUnit(Index) Is sender Then Exit For
        Next Index

        ' Copies the unit label to the trigger unit label of the same channel.
        lblTrigUnit(Index).Text = lblMeaDataUnit(Index).Text

    End Sub

    Private Sub cmbContType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbContType.SelectedIndexChanged
        Dim sDefFileName As String

        ' The selected type name builds the profile key; type "A", for example, reads
        ' "sMeaDefFileA" from the MeaDefFile section before calling ReadDefFile.
        msSelType = VB6.GetItemString(cmbContType, cmbContType.SelectedIndex)

        sDefFileName = prof.ReadValue("MeaDefFile", "sMeaDefFile" & msSelType)
        Call ReadDefFile(sDefFileName, prof, cMDI, msSelType, frmMeasureStr)
    End Sub

    Private Sub optSaveFileType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short

        ' Only the newly checked file-type button triggers a recalculation of the maximum
        ' measurement time.
        If eventSender.Checked Then
            For Index = optSaveFileType.GetLowerBound(0) To optSaveFileType.GetUpperBound(0)
                If optSaveFileType(Index) Is eventSender Then Exit For
            Next Index

            Call CalcMeaMaxTime()

        End If
    End Sub

    Private Sub cmbTrigEdgeType_click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)

        Dim Index As Short

        For Index = cmbtrigEdgetype.GetLowerBound(0) To cmbtrigEdgetype.GetUpperBound(0)
            If cmbtrigEdgetype(Index) Is eventSender Then Exit For
        Next Index

        ' If no edge type is selected, item 0 is chosen so a selection always exists.
        If cmbtrigEdgetype(Index).SelectedIndex < 0 Then
            cmbtrigEdgetype(Index).SelectedIndex = 0
        End If

    End Sub

    Private Function setMeasureSetting() As frmCommu.comResult
        Dim Index As Short

        Dim RtnResult As frmCommu.comResult

        Dim tTrig() As MEA_TRIGGER_SET

        ' MeaSetting fills tMeaSet before anything else runs. The trigger array is then copied so
        ' the loop below reads a stable copy.
        Call MeaSetting()

        tTrig = VB6.CopyArray(tMeaSet.tTrig)

        ' If the data count is zero, a message is shown and FAIL is returned without sending any
        ' command.
        If setMeaDataCount() = 0 Then
            Call MsgInfomation(frmMeasureStr(34))
            GoTo FUNC_ERR
        End If

        ' The unit's triggers are cleared first. Then channels 0 to 3 each get their data number
        ' and scale, edge and level, followed by the sampling time and the pre-trigger settings.
        RtnResult = setTrigClear()
        If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

        '計測データ設定
        Index = 0
        Do
            RtnResult = CommSetMeaData(Index, mi.iNum(tMeaSet.iData(Index)), mi.iScale(tMeaSet.iData(Index)))
            ' The first command without rcvack returns FAIL at once. Commands already sent stay
            ' applied on the unit.
            If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

            RtnResult = CommSetMeaTrigEdge(Index, tTrig(Index).iEdge)
            If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

            RtnResult = CommSetMeaTrigLevel(Index, tTrig(Index).iLevel)
            If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

            Index = Index + 1
        Loop Until Index > 3

        RtnResult = CommSetMeaSamplingTime(tMeaSet.iSamplingTime)
        If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

        ' setMeaDataCount is called again here to pass the count to the unit.
        RtnResult = CommSetMeaTrigPreTrig(tMeaSet.iOrAnd, tMeaSet.iPreTime, setMeaDataCount)
        If RtnResult <> frmCommu.comResult.rcvack Then GoTo COMM_ERR

        Return frmCommu.comResult.rcvack

COMM_ERR:
FUNC_ERR:
        ' Both labels return the same FAIL, so the caller cannot tell an input problem from a
        ' communication failure.
        Return frmCommu.comResult.FAIL

    End Function

End Class
