Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMeaContinuous
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdRCV As System.Windows.Forms.Button
    Public WithEvents _lblParaNo_20 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_21 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_22 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_23 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_24 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_25 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_26 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_27 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_28 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_29 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_20 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_21 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_22 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_23 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_24 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_25 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_26 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_27 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_28 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_29 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_20 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_21 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_22 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_23 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_24 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_25 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_26 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_27 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_28 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_29 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_30 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_31 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_32 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_33 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_34 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_35 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_36 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_37 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_38 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_39 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_30 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_31 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_32 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_33 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_34 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_35 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_36 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_37 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_38 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_39 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_30 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_31 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_32 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_33 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_34 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_35 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_36 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_37 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_38 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_39 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_0 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_1 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_2 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_3 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_4 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_5 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_6 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_7 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_8 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_9 As System.Windows.Forms.Label
    Public WithEvents chkZoomRangeSel As System.Windows.Forms.CheckBox
    Public WithEvents grpZoomV2 As System.Windows.Forms.GroupBox
    Public WithEvents btnZoomOutV2 As System.Windows.Forms.Button
    Public WithEvents btnZoomInV2 As System.Windows.Forms.Button
    Public WithEvents btnScreenCopy As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents grpCopy As System.Windows.Forms.GroupBox
    Public WithEvents cmdEnd As System.Windows.Forms.Button
    Public WithEvents grpErrDisp As System.Windows.Forms.GroupBox
    Public WithEvents _optErrDisp_Num As System.Windows.Forms.RadioButton
    Public WithEvents _optErrDisp_Cont As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    ' Measurement channels 0 to 3 are the Data select rows (controls _4 to _7, the unit's slots 4-7).
    Private Const MEA_DATA_NUM As Short = 4
    ''' <summary>
    ''' The leading backslash joins this name onto the application directory path in the Load
    ''' handler, giving the settings file that is read at load and written at close.
    ''' </summary>
    Private Const INI_FILE_NAME As String = "\HybridWin.ini"
    ' Rows kept of a continuous measurement (500 blocks of 64, as frmMeasure's Excel output).
    Private Const CONTINUE_DATA_MAX As Integer = 32000

    ''' <summary>
    ''' Settings store: its "MeaSetting" section supplies the save folder, file name, file type,
    ''' sampling time, rom type and channel choices, and FormClosed writes them back.
    ''' </summary>
    Private prof As New Profile
    ''' <summary>
    ''' Filled by getMeaDataInfo when parameters are received; its mnItem is the item count that
    ''' fills each Data select list and bounds a restored selection.
    ''' </summary>
    Private cMDI As New clsMeaDataInfo
    Private cExl As New clsWriteExcel
    ''' <summary>
    ''' Text of the selected controller type, appended to "sMeaDefFile" to form the key of the
    ''' definition file path.
    ''' </summary>
    Private msSelType As String
    ' The measurement messages, frmMeasure's (#StrCtrlMea).
    Private frmMeasureStr(43) As String
    ''' <summary>
    ''' Read once at load and passed to WriteCsvFile as the CSV field separator.
    ''' </summary>
    Private msDelimiter As String

    ''' <summary>
    ''' Set as the last step of Load, so value-changed events raised while the designer and Load
    ''' fill the controls are ignored.
    ''' </summary>
    Private mbLoadEnd As Boolean
    ''' <summary>
    ''' True only after a successful parameter receive; it gates the trigger capture and makes
    ''' FormClosed save the rom type and channel choices.
    ''' </summary>
    Private mbCommRun As Boolean
    ' A measurement runs inside the click that started it; the stop request comes from the
    ' second click, which runs within it.
    Private mbMeaRun As Boolean
    ''' <summary>
    ''' Raised by a second measure click, polled by the trigger capture loop, and cleared again by
    ''' every SetMeasureRun call.
    ''' </summary>
    Private mbStopReq As Boolean
    ''' <summary>
    ''' Pre-trigger time, taken from udcPreTrig only when it is clicked, and sent only when a
    ''' trigger channel is checked.
    ''' </summary>
    Private miPreTrig As Short

    ''' <summary>
    ''' Index 0 to 3 of each array is one channel; chkData holds controls _0 to _3, and the other
    ''' arrays hold controls _4 to _7.
    ''' </summary>
    Private chkData() As CheckBox
    Private cmbselect() As ComboBox
    Private cmbScale() As ComboBox
    Private lblValue() As Label
    Private lblDataUnit() As Label

    ' The measured rows: time [ms] and the raw values of the four channels.
    Private mlTime As New List(Of Integer)
    ''' <summary>
    ''' One four-value array per row, at the same index as its time in mlTime.
    ''' </summary>
    Private mlData As New List(Of Integer())
    ' Rows already on the chart, and the range of the values drawn.
    Private miDrawn As Integer
    ''' <summary>
    ''' They start at Double.MaxValue and Double.MinValue, so the first plotted value sets both, and
    ''' mdYMax &lt; mdYMin means no point has been plotted yet.
    ''' </summary>
    Private mdYMin, mdYMax As Double
    ' Start of a range selected with the mouse.
    Private mbDragging As Boolean
    ''' <summary>
    ''' X-axis value, in ms, under the cursor when the left button went down.
    ''' </summary>
    Private mdDragX As Double

    Private Sub frmMeaContinuous_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        ' The control arrays are built first, because every later handler indexes them by channel.
        chkData = New CheckBox() {_chkData_0, _chkData_1, _chkData_2, _chkData_3}
        cmbselect = New ComboBox() {_cmbselect_4, _cmbselect_5, _cmbselect_6, _cmbselect_7}
        cmbScale = New ComboBox() {_cmbScale_4, _cmbScale_5, _cmbScale_6, _cmbScale_7}
        lblValue = New Label() {_lblValue_4, _lblValue_5, _lblValue_6, _lblValue_7}
        lblDataUnit = New Label() {_lblDataUnit_4, _lblDataUnit_5, _lblDataUnit_6, _lblDataUnit_7}

        ' Only entries 1 to 43 are loaded, so index 0 of frmMeasureStr stays Nothing.
        For i = 1 To 43
            frmMeasureStr(i) = GetStrTblMea("frmMeasureStr(" & i & ")")
        Next

        ' If the settings file path cannot be set, a fatal message is shown and End stops the
        ' whole application.
        If Not prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) Then
            Call MsgFatalError(frmMeasureStr(6))
            End
        End If

        Call frmMeasure.InitCmbContType(cmbContType, prof)
        msDelimiter = getDelimiter()

        For i = 0 To MEA_DATA_NUM - 1
            ' Index 3 gives a factor of 10^(3-3) = 1 in the chart tick, where the value is
            ' multiplied by 10^(3 - index).
            cmbScale(i).SelectedIndex = 3       'x1
        Next
        ' The save settings and the sampling time are frmMeasure's (continuous measurement).
        With prof
            txtSaveFolder.Text = .ReadValue("MeaSetting", "SaveFolder")
            txtAutoName.Text = .ReadValue("MeaSetting", "SaveFile")
            ' FileType holds CStr of the Excel option's Checked state, so only the text "True"
            ' selects Excel, and any other text, including an empty one, selects CSV.
            _optSaveFileType_1.Checked = (.ReadValue("MeaSetting", "FileType") <> CStr(True))
            udcVal.Text = .ReadValue("MeaSetting", "SamplingTimeContinue")
        End With
        ' With no Excel ProgID registered, CSV is forced and the Excel option is disabled,
        ' whatever the settings said.
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then
            _optSaveFileType_1.Checked = True
            _optSaveFileType_0.Enabled = False
        End If

        rBtnScale1.Checked = True
        ' The measure and save buttons wait for a parameter receive; frmMain stays hidden until
        ' FormClosed shows it again.
        cmdMeasureContinue.Enabled = False
        cmdMeasure.Enabled = False
        cmdDataSave.Enabled = False
        frmMain.Visible = False
        mbLoadEnd = True
    End Sub

    Private Sub frmMeaContinuous_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A running measurement is stopped first; the form closes with End afterwards.
        If mbMeaRun Then
            ' The close is cancelled; calling the click handler while running only raises the stop
            ' request, so the blocked measurement click can return.
            e.Cancel = True
            Call cmdMeasureContinue_Click(cmdMeasureContinue, New System.EventArgs())
        End If
    End Sub

    Private Sub frmMeaContinuous_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim i As Short

        ' The timer is stopped before the port is closed, so no drawing tick runs during teardown.
        tmrChartCDisp.Enabled = False
        frmCommu.comClose()
        With prof
            .WriteValue("MeaSetting", "SaveFolder", txtSaveFolder.Text)
            .WriteValue("MeaSetting", "SaveFile", txtAutoName.Text)
            .WriteValue("MeaSetting", "FileType", CStr(_optSaveFileType_0.Checked))
            .WriteValue("MeaSetting", "SamplingTimeContinue", udcVal.Text)
            ' Channel choices are saved with the rom type only after a receive; the receive
            ' handler restores them only when SameRomTypeController accepts the saved rom type.
            If mbCommRun Then
                .WriteValue("MeaSetting", "RomType", gsCrRomType)
                For i = 0 To MEA_DATA_NUM - 1
                    .WriteValue("MeaSetting", "Data" & i, CStr(cmbselect(i).SelectedIndex))
                Next
            End If
        End With
        frmMain.Visible = True
    End Sub

    Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    '----------------------------------------------------------------------
    '機能  ：通信開始
    '機能説明：ユニット情報を読み込み、計測定義ファイルのデータをData selectに表示
    '----------------------------------------------------------------------
    Private Sub cmdRcvPara_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRcvPara.Click
        Dim RtnResult As frmCommu.comResult
        Dim i, iCmbIdx As Short
        Dim sData As String

        ' The form is disabled during the unit query, so no other button can start traffic on the
        ' port meanwhile.
        Me.Enabled = False
        RtnResult = getUnitInfo()
        Me.Enabled = True
        If RtnResult <> frmCommu.comResult.rcvack Then
            Call ShowErrorMsg(RtnResult)
            Exit Sub
        End If

        ' Continuous measurement is refused for comm type 1, as in frmMeasure.
        If giCommType = COMM_TYPE_ECO Then
            Call MsgInfomation(frmMeasureStr(42))
            Exit Sub
        End If

        ' A failed match of the rom and revision types to a definition file is reported with
        ' "Type:" followed by the rom type, a dash and the revision type.
        If Not frmMeasure.SelectDefFile(cmbContType, gsCrRomType, gsCrRevType) Then
            Call MsgInfomation(MakeStr(frmMeasureStr(39), "Type:" & gsCrRomType & "-" & gsCrRevType, 0))
            Exit Sub
        End If

        ' A True result from comOpen is reported as a failure and ends the receive.
        If frmCommu.comOpen(gComPort) Then
            Call ShowErrorMsg(frmCommu.comResult.FAIL)
            Exit Sub
        End If

        Call cMDI.getMeaDataInfo(frmMeasure.mi.iNum, frmMeasure.mi.sName, frmMeasure.mi.dMul, frmMeasure.mi.iSpe, frmMeasure.mi.iNumRelate, frmMeasure.mi.iScale, frmMeasure.mi.sUnit, frmMeasure.mi.iItems)

        ' The channels chosen last time come back for the same controller type.
        For i = 0 To MEA_DATA_NUM - 1
            ' Each list shows the items as "NN:name", for example "05:" followed by the name of
            ' item 5; the saved index is used only when the rom type matches, the text is numeric
            ' and the index is below mnItem, and otherwise item 0 stays selected.
            cmbselect(i).Items.Clear()
            For iCmbIdx = 0 To cMDI.mnItem - 1
                cmbselect(i).Items.Add(VB6.Format(iCmbIdx, "00") & ":" & frmMeasure.mi.sName(iCmbIdx))
            Next
            cmbselect(i).SelectedIndex = 0
            sData = prof.ReadValue("MeaSetting", "Data" & i)
            If SameRomTypeController(prof.ReadValue("MeaSetting", "RomType")) And IsNumeric(sData) Then
                If CInt(sData) < cMDI.mnItem Then cmbselect(i).SelectedIndex = CInt(sData)
            End If
            ' The unit label follows whatever index was finally selected.
            lblDataUnit(i).Text = "[" & frmMeasure.mi.sUnit(cmbselect(i).SelectedIndex) & "]"
        Next

        mbCommRun = True
        ' The receive button is disabled, so parameters are received once per opening of the form.
        cmdRcvPara.Enabled = False
        cmdMeasureContinue.Enabled = True
        cmdMeasure.Enabled = True
        _stbMain_2.Text = gsUnitInfo(0, 0)
    End Sub

    Private Sub cmbContType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbContType.SelectedIndexChanged
        msSelType = VB6.GetItemString(cmbContType, cmbContType.SelectedIndex)
        ' For an item text of "A", for example, the path comes from key "sMeaDefFileA" in
        ' "MeaDefFile".
        Call frmMeasure.ReadDefFile(prof.ReadValue("MeaDefFile", "sMeaDefFile" & msSelType), prof, cMDI, msSelType, frmMeasureStr)
    End Sub

    '----------------------------------------------------------------------
    '機能  ：計測設定
    '引数  ：bTrig:トリガ計測(Measureタブのトリガ1,2をData1,2に)  False:連続計測
    '機能説明：設定をfrmMeasureのtMeaSetに入れ、frmMeasureと同じ順でユニットに送る
    '----------------------------------------------------------------------
    Private Function setMeasureSetting(ByVal bTrig As Boolean) As frmCommu.comResult
        ' Fills frmMeasure.tMeaSet, then sends it in a fixed order: trigger clear, then data, edge
        ' and level for each channel, then sampling time, then pre-trigger. The first reply that
        ' is not rcvack ends the function with FAIL, and rcvack is returned only when every send
        ' was acknowledged.
        Dim Index As Short
        Dim iDataMax As Short
        ' Only channels 0 and 1 have trigger controls.
        Dim chkTrig() As CheckBox = {chkTrig1, chkTrig2}
        Dim udcTG() As NumericUpDown = {_udcTG_0, _udcTG_1}
        Dim cmbTDir() As ComboBox = {_cmbTDir_0, _cmbTDir_1}

        setMeasureSetting = frmCommu.comResult.FAIL
        With frmMeasure.tMeaSet
            .Initialize()
            ' iType is 0 for a trigger capture and 1 for continuous; the stop click reads it to
            ' decide who sends the stop.
            .iType = IIf(bTrig, 0, 1)
            .iSamplingTime = udcVal.Value
            .iOrAnd = IIf(_optTrigType_1.Checked, 1, 0)
            .iPreTime = 0
            For Index = 0 To MEA_DATA_NUM - 1
                .iData(Index) = cmbselect(Index).SelectedIndex
                If bTrig And Index < 2 Then
                    If chkTrig(Index).Checked Then
                        ' Math.Max turns an unselected direction (index -1) into edge 0.
                        .tTrig(Index).iEdge = Math.Max(0, cmbTDir(Index).SelectedIndex)
                        .tTrig(Index).dLevelInput = udcTG(Index).Value
                        ' The level entered in display units is converted back to the channel's
                        ' raw value, passing 0 as the third argument.
                        .tTrig(Index).iLevel = frmMeasure.cnvValue2Data(.tTrig(Index).dLevelInput, .iData(Index), 0)
                        .iPreTime = miPreTrig
                    End If
                End If
            Next

            ' iDataMax is computed from the selected items; 0 means that no data is selected, and
            ' the message is shown before anything is sent.
            CommSetMeaDataSize(.iData, iDataMax)
            If iDataMax = 0 Then
                Call MsgInfomation(frmMeasureStr(34))
                Exit Function
            End If
            If frmMeasure.setTrigClear() <> frmCommu.comResult.rcvack Then Exit Function
            For Index = 0 To MEA_DATA_NUM - 1
                ' All four channels are sent, including those left at item 0.
                If CommSetMeaData(Index, frmMeasure.mi.iNum(.iData(Index)), frmMeasure.mi.iScale(.iData(Index))) <> frmCommu.comResult.rcvack Then Exit Function
                If CommSetMeaTrigEdge(Index, .tTrig(Index).iEdge) <> frmCommu.comResult.rcvack Then Exit Function
                If CommSetMeaTrigLevel(Index, .tTrig(Index).iLevel) <> frmCommu.comResult.rcvack Then Exit Function
            Next
            If CommSetMeaSamplingTime(.iSamplingTime) <> frmCommu.comResult.rcvack Then Exit Function
            If CommSetMeaTrigPreTrig(.iOrAnd, .iPreTime, iDataMax) <> frmCommu.comResult.rcvack Then Exit Function
        End With
        setMeasureSetting = frmCommu.comResult.rcvack
    End Function

    ' A new measurement: no rows, empty series, the whole range shown.
    Private Sub ClearData()
        mlTime.Clear()
        mlData.Clear()
        miDrawn = 0
        ' Inverted limits, so that the first plotted value becomes both the minimum and the
        ' maximum.
        mdYMin = Double.MaxValue
        mdYMax = Double.MinValue
        For Each s As Series In ChartC.Series
            s.Points.Clear()
        Next
        With ChartC.ChartAreas(0)
            ' NaN returns every axis limit to automatic scaling, undoing any zoom, full-scale or
            ' range-select limits.
            .AxisX.Minimum = Double.NaN
            .AxisX.Maximum = Double.NaN
            .AxisY.Minimum = Double.NaN
            .AxisY.Maximum = Double.NaN
        End With
        ' This timestamp is part of the gsUnitInfo block that the Excel save writes at A1.
        gsUnitInfo(2, 0) = Today & " " & TimeOfDay
    End Sub

    ' While a measurement runs the measure button stops it, and the settings stay as they are.
    Private Sub SetMeasureRun(ByVal bRun As Boolean)
        Dim i As Short
        mbMeaRun = bRun
        mbStopReq = False
        If bRun Then
            ' The original caption is kept in Tag so that it can be restored when the run ends.
            cmdMeasureContinue.Tag = cmdMeasureContinue.Text
            cmdMeasureContinue.Text = GetStrTblMea("frmMeasure.cmdMeasureStop.Caption")
        Else
            cmdMeasureContinue.Text = cmdMeasureContinue.Tag
        End If
        For i = 0 To MEA_DATA_NUM - 1
            cmbselect(i).Enabled = Not bRun
        Next
        grpBoxMeasure.Enabled = Not bRun
        cmdMeasure.Enabled = Not bRun
        ' Saving is possible only while idle and only once at least one row exists.
        cmdDataSave.Enabled = Not bRun And mlTime.Count > 0
        ' End is disabled while running; closing by the window goes through FormClosing, which
        ' requests the stop.
        cmdEnd.Enabled = Not bRun
    End Sub

    '----------------------------------------------------------------------
    '機能  ：連続計測 開始／停止
    '機能説明：計測中はCommSetMeaContinueStartから戻らない。データはWriteDataContinueに届き、
    '          tmrChartCDispでグラフに描く。2回目のクリック(計測中に実行)で停止
    '----------------------------------------------------------------------
    Private Sub cmdMeasureContinue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasureContinue.Click
        ' This branch runs when the button is clicked again while the first click is still inside
        ' CommSetMeaContinueStart.
        If mbMeaRun Then
            mbStopReq = True
            ' The continuous loop sends the stop itself; a trigger capture stops in its own loop.
            If frmMeasure.tMeaSet.iType = 1 Then Call CommSetMeaStop()
            Exit Sub
        End If

        ' The settings are sent before anything is cleared, so a failed send leaves the previous
        ' data and chart untouched.
        If setMeasureSetting(False) <> frmCommu.comResult.rcvack Then Exit Sub

        Call ClearData()
        Call SetMeasureRun(True)
        ' The timer runs only while CommSetMeaContinueStart is in progress; the direct tick
        ' afterwards draws the rows that arrived after the last timer tick.
        tmrChartCDisp.Enabled = True
        Call CommSetMeaContinueStart()
        tmrChartCDisp.Enabled = False
        Call tmrChartCDisp_Tick(tmrChartCDisp, New System.EventArgs())

        ' Only series "EY" with APP_EY01 or APP_EY04 gets CommSetAlarmMeaStart after a continuous
        ' run.
        If gsCrSeries = "EY" And (giCrAppNum = APP_EY01 Or giCrAppNum = APP_EY04) Then
            CommHyb.CommSetAlarmMeaStart()
        End If
        Call SetMeasureRun(False)
    End Sub

    '----------------------------------------------------------------------
    '機能  ：計測中データの受け取り (CommUpDateMeaDataから)
    '引数  ：lDataTime:時刻データ，lDataBuf:計測データ，iBlkNow:現在のブロック位置
    '----------------------------------------------------------------------
    Public Sub WriteDataContinue(ByRef lDataTime(,) As Integer, ByRef lDataBuf(,) As Integer, ByRef iBlkNow As Short)
        Dim iRow As Integer

        ' One row per first-dimension index of lDataBuf; column 0 of lDataTime is the time, and
        ' columns 0 to 3 of lDataBuf are the four channels.
        For iRow = 0 To UBound(lDataBuf)
            mlTime.Add(lDataTime(iRow, 0))
            mlData.Add(New Integer() {lDataBuf(iRow, 0), lDataBuf(iRow, 1), lDataBuf(iRow, 2), lDataBuf(iRow, 3)})
        Next
        ' The stop is sent once the count reaches the limit, but the whole block is kept, so the
        ' count can pass it, for example 31990 + 64 = 32054.
        If mlTime.Count >= CONTINUE_DATA_MAX Then
            Call CommSetMeaStop()
        End If
    End Sub

    '----------------------------------------------------------------------
    '機能  ：トリガ計測 (Measureタブ)
    '機能説明：frmMeasureのトリガ計測と同じく、計測終了(状態0)を待ってデータを受信し、グラフに描く
    '----------------------------------------------------------------------
    Private Sub cmdMeasure_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdMeasure.MouseUp
        Dim iState As Short
        Dim iTop As Short
        Dim lTime(,) As Integer
        Dim lData(,) As Integer
        Dim iRow, ch As Integer

        ' Only a left-button release acts, and only after a receive and while no measurement runs.
        If e.Button <> MouseButtons.Left Or mbMeaRun Or Not mbCommRun Then Exit Sub
        If setMeasureSetting(True) <> frmCommu.comResult.rcvack Then Exit Sub

        Call ClearData()
        Call SetMeasureRun(True)
        ' iState starts at 2 so the loop is entered; each CommSetMeaStart call updates iState and
        ' iTop until the state is 0, a stop is requested or a reply is not rcvack.
        iState = 2
        Do While iState <> 0 And Not mbStopReq
            If CommSetMeaStart(iState, iTop) <> frmCommu.comResult.rcvack Then Exit Do
        Loop

        If mbStopReq Then
            Call CommSetMeaStop()
        ElseIf iState = 0 Then
            If CommRcvMeaData(iTop, frmMeasure.tMeaSet.iSamplingTime) = frmCommu.comResult.rcvack Then
                CommGetMeaData(lTime, lData)
                ' A channel without data selection records nothing.
                For iRow = 0 To UBound(lData)
                    mlTime.Add(lTime(iRow, 0))
                    ' Each row starts as zeros, and only channels whose item index is not 0 take
                    ' the received value.
                    mlData.Add(New Integer() {0, 0, 0, 0})
                    For ch = 0 To MEA_DATA_NUM - 1
                        If frmMeasure.tMeaSet.iData(ch) <> 0 Then mlData(iRow)(ch) = lData(iRow, ch)
                    Next
                Next
                ' The tick draws all captured rows at once, because miDrawn was reset by
                ' ClearData.
                Call tmrChartCDisp_Tick(tmrChartCDisp, New System.EventArgs())
                If gsCrSeries = "EY" And (giCrAppNum = APP_EY01 Or giCrAppNum = APP_EY04 Or giCrAppNum = APP_EY10) Then
                    CommHyb.CommSetAlarmMeaStart()
                End If
            End If
        End If
        Call SetMeasureRun(False)
    End Sub

    '----------------------------------------------------------------------
    '機能  ：グラフ描画
    '機能説明：前回からの計測データを表示値(単位)に変換し、スケール倍率をかけてグラフに追加
    '----------------------------------------------------------------------
    Private Sub tmrChartCDisp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrChartCDisp.Tick
        ' Draws the rows from miDrawn to the end, so each row is handled once; ClearData resets
        ' miDrawn to 0 for a new measurement.
        Dim iRow, ch As Integer
        Dim iSel As Short
        Dim dValue As Double

        For ch = 0 To MEA_DATA_NUM - 1
            iSel = frmMeasure.tMeaSet.iData(ch)
            ' A channel on item 0 is skipped, and its value and unit labels keep their old text.
            If iSel > 0 Then
                For iRow = miDrawn To mlTime.Count - 1
                    ' Each value is converted with channel 3's raw value of the same row, as frmMeasure does.
                    dValue = frmMeasure.cnvData2Value(CInt(mlData(iRow)(ch)), iSel, mlData(iRow)(2))
                    ' The value label ends with the unscaled value of the newest row.
                    lblValue(ch).Text = CStr(dValue)
                    If chkData(ch).Checked Then
                        ' Index 3 multiplies by 1, index 1 by 100 and index 5 by 0.01.
                        dValue = dValue * 10 ^ (3 - cmbScale(ch).SelectedIndex)
                        ChartC.Series(ch).Points.AddXY(mlTime(iRow), dValue)
                        ' Min and max track only the plotted, scaled values; vertical zoom uses
                        ' them as its bounds.
                        mdYMin = Math.Min(mdYMin, dValue)
                        mdYMax = Math.Max(mdYMax, dValue)
                    End If
                Next
                lblDataUnit(ch).Text = "[" & frmMeasure.mi.sUnit(iSel) & "]"
            End If
        Next
        ' Rows of a channel that was unchecked while they were drawn are skipped for good;
        ' checking it later plots only newer rows.
        miDrawn = mlTime.Count
        _stbMain_3.Text = CStr(miDrawn)
        ChartC.Invalidate()
    End Sub

    '----------------------------------------------------------------------
    '機能  ：ズーム
    '機能説明：表示範囲を中心で半分(+)または2倍(-)に。計測範囲の中に収め、全体ならば自動
    '----------------------------------------------------------------------
    Private Sub btnZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomInH.Click, btnZoomOutH.Click, btnZoomInV.Click, btnZoomOutV.Click
        ' Zooms around the centre of the current range. Zooming in uses a quarter of the span as
        ' the half-width, halving the span; zooming out uses the whole span, doubling it. For
        ' example, 0 to 1000 zooms in to 250 to 750, and zooming out gives -500 to 1500, which is
        ' clipped to 0 to 1000 and so returns to automatic.
        Dim ax As Axis
        Dim dAllMin, dAllMax, dMin, dMax, dHalf As Double

        ' Nothing is done before any row is drawn, or when no value is plotted (min still above
        ' max).
        If miDrawn = 0 Or mdYMax < mdYMin Then Exit Sub
        If sender Is btnZoomInH Or sender Is btnZoomOutH Then
            ax = ChartC.ChartAreas(0).AxisX
            ' The horizontal bounds are the first and the last drawn times.
            dAllMin = mlTime(0)
            dAllMax = mlTime(miDrawn - 1)
        Else
            ax = ChartC.ChartAreas(0).AxisY
            dAllMin = mdYMin
            dAllMax = mdYMax
        End If
        ' A NaN limit means automatic, so the full data range is taken as the current one.
        dMin = IIf(Double.IsNaN(ax.Minimum), dAllMin, ax.Minimum)
        dMax = IIf(Double.IsNaN(ax.Maximum), dAllMax, ax.Maximum)
        dHalf = (dMax - dMin) / IIf(sender Is btnZoomInH Or sender Is btnZoomInV, 4, 1)
        Call SetAxisRange(ax, (dMin + dMax) / 2 - dHalf, (dMin + dMax) / 2 + dHalf, dAllMin, dAllMax)
    End Sub

    ''' <summary>
    ''' Clamps the range to dAllMin..dAllMax; an empty or inverted result is ignored. A range that
    ''' covers all the data becomes automatic (NaN), otherwise the limits are fixed. For example,
    ''' 200..5000 with data 0..1000 becomes 200..1000.
    ''' </summary>
    Private Sub SetAxisRange(ByVal ax As Axis, ByVal dMin As Double, ByVal dMax As Double, ByVal dAllMin As Double, ByVal dAllMax As Double)
        dMin = Math.Max(dMin, dAllMin)
        dMax = Math.Min(dMax, dAllMax)
        If dMax <= dMin Then Exit Sub
        If dMin <= dAllMin And dMax >= dAllMax Then
            ax.Minimum = Double.NaN
            ax.Maximum = Double.NaN
        Else
            ax.Minimum = dMin
            ax.Maximum = dMax
        End If
        ChartC.Invalidate()
    End Sub

    ' Range select: with "Range select" down, the time range dragged over with the left button.
    Private Sub ChartC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChartC.MouseDown
        ' A drag starts only while range select is checked, with the left button, and once rows
        ' are drawn.
        If chkZoomRangeSel.Checked And e.Button = MouseButtons.Left And miDrawn > 0 Then
            mdDragX = ChartC.ChartAreas(0).AxisX.PixelPositionToValue(e.X)
            mbDragging = True
        End If
    End Sub

    Private Sub ChartC_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChartC.MouseUp
        Dim dX As Double

        If Not mbDragging Then Exit Sub
        mbDragging = False
        dX = ChartC.ChartAreas(0).AxisX.PixelPositionToValue(e.X)
        ' The two ends may come in either order; a click without movement gives an empty range,
        ' which SetAxisRange ignores.
        Call SetAxisRange(ChartC.ChartAreas(0).AxisX, Math.Min(mdDragX, dX), Math.Max(mdDragX, dX), mlTime(0), mlTime(miDrawn - 1))
        ' Range select is unchecked after each drag, so every new selection needs it checked
        ' again.
        chkZoomRangeSel.Checked = False
    End Sub

    ' Full scale of the data axis: the bar's top gives the largest; the labels show it, its half
    ' and a tenth a division, and the chart's data axis spans 0 to it.
    Private Sub _vsbDataFS_0_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _vsbDataFS_0.ValueChanged
        Dim lFS As Integer

        ' The designer's set-up moves the bar before the chart has its area.
        If Not mbLoadEnd Then Exit Sub
        ' The bar is inverted; with Minimum 0 and Maximum 1000, a value of 200 gives a full scale
        ' of 800.
        lFS = _vsbDataFS_0.Minimum + _vsbDataFS_0.Maximum - _vsbDataFS_0.Value
        _lblVal_0.Text = CStr(lFS)
        ' The division yields a Double, so an odd full scale shows a half, for example 801 shows
        ' 400.5.
        lblDataCenter.Text = CStr(lFS / 2)
        lblAxisSep.Text = CStr(lFS / 10)
        ' This fixes the data axis to 0..full scale, replacing automatic scaling until a zoom or a
        ' new measurement changes it.
        ChartC.ChartAreas(0).AxisY.Minimum = 0
        ChartC.ChartAreas(0).AxisY.Maximum = lFS
        ChartC.Invalidate()
    End Sub

    ' Scale of the PQ monitor, 5 V or 10 V: the end labels and the ticks at fifths of it.
    Private Sub rBtnScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rBtnScale1.CheckedChanged, rBtnScale2.CheckedChanged
        Dim k As Integer
        Dim dScale As Double

        ' Both radio buttons raise the event on each change; only the newly checked one acts.
        If Not sender.Checked Then Exit Sub
        dScale = IIf(sender Is rBtnScale1, 5, 10)
        Label30.Text = CStr(dScale)
        Label31.Text = CStr(dScale)
        For k = 0 To 4
            ' Labels _lblHome_0 to _lblHome_8 and _lblHome_10 to _lblHome_18 (even numbers) get
            ' fifths of the scale: 0, 1, 2, 3, 4 for 5, and 0, 2, 4, 6, 8 for 10.
            Controls.Find("_lblHome_" & (2 * k), True)(0).Text = CStr(k * dScale / 5)
            Controls.Find("_lblHome_" & (10 + 2 * k), True)(0).Text = CStr(k * dScale / 5)
        Next
    End Sub

    Private Sub udcVal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles udcVal.Click, udcVal.ValueChanged
        Dim iSel(MEA_DATA_NUM - 1) As Short
        Dim iDataMax As Short
        Dim i As Short

        ' Ignored during load and during a measurement.
        If Not mbLoadEnd Or mbMeaRun Then Exit Sub
        If udcVal.Text = "" Then
            udcVal.Text = udcVal.Minimum
        End If
        ' Time a trigger capture spans at this sampling time.
        For i = 0 To MEA_DATA_NUM - 1
            iSel(i) = cmbselect(i).SelectedIndex
        Next
        CommSetMeaDataSize(iSel, iDataMax)
        ' The capture time is computed from the Data select lists as they stand now; for example,
        ' an iDataMax of 999 at 10 gives 10000.
        lblMaxTime.Text = CStr((iDataMax + 1) * udcVal.Value)
    End Sub

    Private Sub udcVal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles udcVal.LostFocus
        Dim dData As Double

        If Not mbLoadEnd Then Exit Sub
        If IsNumeric(udcVal.Text) Then
            dData = CDbl(udcVal.Text)
            ' An in-range number is kept as typed.
            If udcVal.Minimum <= dData And dData <= udcVal.Maximum Then Exit Sub
        End If
        ' Out-of-range or non-numeric input falls back to the minimum.
        udcVal.Text = udcVal.Minimum
        Call MsgInfomation(MakeStr(frmMeasureStr(43), CStr(udcVal.Minimum), CStr(udcVal.Maximum)))
        udcVal.Focus()
    End Sub

    Private Sub udcPreTrig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles udcPreTrig.Click
        If udcPreTrig.Text = "" Then
            udcPreTrig.Text = udcPreTrig.Minimum
        End If
        ' The pre-trigger is taken only on a click, so setMeasureSetting uses the value from the
        ' last click.
        miPreTrig = udcPreTrig.Value
    End Sub

    Private Sub cmdSetFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetFolder.Click
        Dim RtFolder As String

        Me.Enabled = False
        RtFolder = GetFolder(txtSaveFolder.Text, frmMeasureStr(17))
        ' An empty result leaves the previous folder in place.
        If RtFolder <> "" Then
            txtSaveFolder.Text = RtFolder
        End If
        Me.Enabled = True
    End Sub

    '----------------------------------------------------------------------
    '機能  ：データ保存
    '機能説明：計測したデータを<フォルダ>\<ファイル名>.csv またはExcelに、frmMeasureと同じ形式で出力
    '----------------------------------------------------------------------
    Private Sub cmdDataSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDataSave.Click
        Dim sFile As String
        ' The arrays are sized by the row count; the save button is enabled only when rows exist.
        Dim lTime(mlTime.Count - 1, 0) As Integer
        Dim lData(mlTime.Count - 1, MEA_DATA_NUM - 1) As Integer
        Dim dAryDisp(,) As Double
        ' One header row with five columns: time, then one for each channel.
        Dim sDataName(0, MEA_DATA_NUM) As String
        Dim iSel As Short
        Dim i, ch As Integer

        If ExistFolder(txtSaveFolder.Text) = False Then
            Call MsgInfomation(frmMeasureStr(32))
            Exit Sub
        End If
        If txtAutoName.Text = "" Then
            Call MsgInfomation(frmMeasureStr(33))
            Exit Sub
        End If

        For i = 0 To mlTime.Count - 1
            lTime(i, 0) = mlTime(i)
            For ch = 0 To MEA_DATA_NUM - 1
                lData(i, ch) = mlData(i)(ch)
            Next
        Next
        sDataName(0, 0) = "Time[ms]"
        For ch = 0 To MEA_DATA_NUM - 1
            iSel = frmMeasure.tMeaSet.iData(ch)
            ' Column names use the items of the last sent setting, not the current list selection,
            ' together with that item's unit.
            sDataName(0, ch + 1) = VB6.GetItemString(cmbselect(ch), iSel) & "[" & frmMeasure.mi.sUnit(iSel) & "]"
        Next

        sFile = txtSaveFolder.Text
        ' A backslash is added only when the folder text lacks one.
        If Microsoft.VisualBasic.Right(sFile, 1) <> "\" Then sFile = sFile & "\"
        sFile = sFile & txtAutoName.Text

        If _optSaveFileType_1.Checked Then
            sFile = sFile & ".csv"
            ' Answering No to the overwrite question leaves the existing CSV file as it is.
            If ExistFile(sFile) Then
                If MsgQuestion(frmMeasureStr(41)) = MsgBoxResult.No Then Exit Sub
            End If
            Call frmMeasure.WriteCsvFile(sFile, lTime, lData, sDataName, frmMeasure.MeaSetting2Str(), msDelimiter, frmMeasureStr)
        Else
            ' Excel gets display values from cnvAryData2Disp, laid out as unit info at A1,
            ' settings at A5, header at A13, times from A14 and values from B14; the graph is
            ' drawn from the header at A13 over the four channels and all rows.
            dAryDisp = frmMeasure.cnvAryData2Disp(lData)
            Dim wst As Microsoft.Office.Interop.Excel.Worksheet = cExl.CreateBook2().Worksheets.Add()
            cExl.writeRangeStr(wst, gsUnitInfo, "A1")
            cExl.writeRangeStr(wst, frmMeasure.MeaSetting2Str(), "A5")
            cExl.writeRangeStr(wst, sDataName, "A13")
            cExl.writeRangeLng(wst, lTime, "A14")
            cExl.writeRangeDbl(wst, dAryDisp, "B14")
            cExl.writeGraph2(wst, "A13", MEA_DATA_NUM, mlTime.Count, "", "time[ms]")
            cExl.VisibleEnb()
            cExl.EndApp()
        End If
    End Sub

End Class
