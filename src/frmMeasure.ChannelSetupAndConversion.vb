' Builds and maintains the measurement form's four channel selectors, restores their saved
' settings, and converts values between raw counts and display units. setCtrlData drives set-up:
' SelectDefFile picks the controller-type entry, cMDI.getMeaDataInfo fills the parallel item
' arrays in mi, the combos are refilled from those arrays, and ReadProfile then restores saved
' choices on top. The conversion functions, the index lookups and the flow and Dout button logic
' all read those same arrays by combo index, so they are only meaningful after setCtrlData has
' run. SetCtrlEnb applies the per-state enable tables in Ctrl and then lets the flow and Dout
' logic lock individual channels through shared global flags.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmMeasure
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "
#End Region

    'プロファイル読み込み処理
    '********************************************************************************
    Private Function ReadProfile()
        ' Any failing read or assignment below, such as a missing key or an out-of-range index, is
        ' skipped and leaves that control as it was; the loops at the end repair any combo left
        ' with no selection.
        On Error Resume Next

        Dim RomType As String

        With prof

            RomType = .ReadValue("MeaSetting", "RomType")

            ' Saved channel selections, trigger levels and trigger enables are restored only when
            ' the stored RomType matches the current controller; otherwise all four channels reset
            ' to item 0, level 0 and trigger off.
            If SameRomTypeController(RomType) = True Then

                cmbMeaData(0).SelectedIndex = .ReadValue("MeaSetting", "Data0")
                cmbMeaData(1).SelectedIndex = .ReadValue("MeaSetting", "Data1")
                cmbMeaData(2).SelectedIndex = .ReadValue("MeaSetting", "Data2")
                cmbMeaData(3).SelectedIndex = .ReadValue("MeaSetting", "Data3")

                udcTrigLebel(0).Text = .ReadValue("MeaSetting", "TrigLevel0")
                udcTrigLebel(1).Text = .ReadValue("MeaSetting", "TrigLevel1")
                udcTrigLebel(2).Text = .ReadValue("MeaSetting", "TrigLevel2")
                udcTrigLebel(3).Text = .ReadValue("MeaSetting", "TrigLevel3")

                chkTrigEnb(0).CheckState = .ReadValue("MeaSetting", "chkTrigEnb0")
                chkTrigEnb(1).CheckState = .ReadValue("MeaSetting", "chkTrigEnb1")
                chkTrigEnb(2).CheckState = .ReadValue("MeaSetting", "chkTrigEnb2")
                chkTrigEnb(3).CheckState = .ReadValue("MeaSetting", "chkTrigEnb3")
            Else
                chkTrigEnb(0).CheckState = CheckState.Unchecked
                chkTrigEnb(1).CheckState = CheckState.Unchecked
                chkTrigEnb(2).CheckState = CheckState.Unchecked
                chkTrigEnb(3).CheckState = CheckState.Unchecked

                cmbMeaData(0).SelectedIndex = 0
                cmbMeaData(1).SelectedIndex = 0
                cmbMeaData(2).SelectedIndex = 0
                cmbMeaData(3).SelectedIndex = 0


                udcTrigLebel(0).Text = 0
                udcTrigLebel(1).Text = 0
                udcTrigLebel(2).Text = 0
                udcTrigLebel(3).Text = 0
            End If

            ' CSV is checked first so it remains the choice unless the stored FileType value turns
            ' the Excel option on.
            optSaveFileType(FILE_CSV).Checked = True
            optSaveFileType(FILE_EXCEL).Checked = .ReadValue("MeaSetting", "FileType")

            ' The sampling-time key depends on the mode option already checked, so the measurement
            ' mode must be set before this runs.
            If optMeaMode(MEA_MODE_TRIG).Checked = True Then
                txtSamplingTime.Text = .ReadValue("MeaSetting", "SamplingTimeTrig")
            Else
                txtSamplingTime.Text = .ReadValue("MeaSetting", "SamplingTimeContinue")
            End If

            cmbtrigEdgetype(0).SelectedIndex = .ReadValue("MeaSetting", "TrigEdge0")
            cmbtrigEdgetype(1).SelectedIndex = .ReadValue("MeaSetting", "TrigEdge1")
            cmbtrigEdgetype(2).SelectedIndex = .ReadValue("MeaSetting", "TrigEdge2")
            cmbtrigEdgetype(3).SelectedIndex = .ReadValue("MeaSetting", "TrigEdge3")

            txtPreTrigPer.Text = .ReadValue("MeaSetting", "TrigPreTime")

            ' AND is checked first so it remains the choice unless the stored AndOr value turns OR
            ' on.
            optTrigType(TRIG_AND).Checked = True
            optTrigType(TRIG_OR).Checked = .ReadValue("MeaSetting", "AndOr")

            txtSaveFolder.Text = .ReadValue("MeaSetting", "SaveFolder")
            txtSaveFileName.Text = .ReadValue("MeaSetting", "SaveFile")

        End With

        Dim i As Short
        ' Clamps any combo still at -1, for example after an ignored read error, back to item 0 so
        ' later lookups by SelectedIndex stay in range.
        For i = 0 To cmbMeaData.GetUpperBound(0)
            If cmbMeaData(i).SelectedIndex < 0 Then cmbMeaData(i).SelectedIndex = 0
        Next

        For i = 0 To cmbtrigEdgetype.GetUpperBound(0)
            If cmbtrigEdgetype(i).SelectedIndex < 0 Then cmbtrigEdgetype(i).SelectedIndex = 0
        Next

    End Function

    'カウント値→計測計測器の単位に変換
    '********************************************************************************
    Friend Shared Function cnvData2Value(ByRef lData As Integer, ByRef iIndex As Short, ByRef lPumpLPres As Integer) As Double
        Dim dWork As Double
        Dim iPumpCapa As Short

        dWork = mi.dMul(iIndex)

        ' The conversion is chosen by the item's mi.iSpe code; the current and flow cases round to
        ' one decimal with Math.Round's default to-even rule, e.g. 2.25 becomes 2.2, while the
        ' digit and default cases are not rounded.
        Select Case mi.iSpe(iIndex)
            Case SPE_CURRENT
                cnvData2Value = cnvData2Current(lData)
                cnvData2Value = Math.Round(cnvData2Value, 1)
            Case SPE_CURRENT_ALARM
                cnvData2Value = cnvData2Current(lData / 16)
                cnvData2Value = Math.Round(cnvData2Value, 1)

            Case SPE_RPM2LminDPump
                iPumpCapa = giPumpCapaH
                ' lPumpLPres = 1 selects the low capacity giPumpCapaL; any other value keeps the
                ' high capacity.
                If lPumpLPres = 1 Then iPumpCapa = giPumpCapaL
                cnvData2Value = cnvRpm2Lmin(lData, iPumpCapa, True)
                cnvData2Value = Math.Round(cnvData2Value, 1)

            Case SPE_RPM2LminSPump
                iPumpCapa = giPumpCapaL
                cnvData2Value = cnvRpm2Lmin(lData, iPumpCapa, True)
                cnvData2Value = Math.Round(cnvData2Value, 1)

            Case SPE_VDC_digit
                ' A plain scale, e.g. 1024 counts gives 1000.0.
                cnvData2Value = lData * 0.9765625

            Case SPE_RPM2LminEco
                iPumpCapa = giPumpCapaL

                ' lData is ByRef, so the caller's variable is overwritten: 50 becomes 500, 1500
                ' becomes 9999 and -1200 becomes -9999 before the flow conversion.
                If lData > 999 Then
                    lData = 9999
                ElseIf lData < -999 Then
                    lData = -9999
                Else
                    lData = lData * 10
                End If

                cnvData2Value = cnvRpm2Lmin(lData, iPumpCapa, True)
                cnvData2Value = Math.Round(cnvData2Value, 1)
            Case Else
                ' Generic items are linear: 250 counts with an mi.dMul of 0.1 gives 25.
                cnvData2Value = lData * dWork

        End Select
    End Function

    'value→CTLUnitのカウント値に変換
    '********************************************************************************
    Friend Shared Function cnvValue2Data(ByRef dData As Double, ByRef iIndex As Short, ByRef lPumpLPres As Integer) As Short
        ' Mirrors cnvData2Value case by case. The Short result is converted from Double with
        ' to-even rounding, and a value outside -32768 to 32767 raises an overflow error because
        ' this function has no error handler.
        Dim dWork As Double
        Dim iPumpCapa As Short

        dWork = mi.dMul(iIndex)
        Select Case mi.iSpe(iIndex)
            Case SPE_CURRENT
                cnvValue2Data = cnvCurrent2Data(dData)
            Case SPE_CURRENT_ALARM
                cnvValue2Data = cnvCurrent2Data(dData * 16)
            Case SPE_RPM2LminDPump
                iPumpCapa = giPumpCapaH
                If lPumpLPres = 1 Then iPumpCapa = giPumpCapaL
                cnvValue2Data = cnvLmin2Rpm(dData, iPumpCapa, True)
            Case SPE_RPM2LminSPump
                iPumpCapa = giPumpCapaL
                cnvValue2Data = cnvLmin2Rpm(dData, iPumpCapa, True)
            Case SPE_VDC_digit
                cnvValue2Data = dData / 0.9765625
            Case SPE_RPM2LminEco
                iPumpCapa = giPumpCapaL
                cnvValue2Data = cnvLmin2Rpm(dData, iPumpCapa, True)
                ' Reverses the times-ten step of the counts-to-value path, but without its ±999
                ' clamp; e.g. 9999 becomes 999.9, which is stored as 1000.
                cnvValue2Data = cnvValue2Data / 10
            Case Else
                ' Generic inverse: 25 with an mi.dMul of 0.1 gives 250.
                cnvValue2Data = dData / dWork

        End Select
    End Function

    '関連データの番号からチャンネル位置を逆算する
    '********************************************************************************
    Private Function SerchRelDataCH(ByRef iRelIndex As Short, ByRef iRelCH As Short) As Boolean

        ' Index 0 means there is no related item; it returns True with channel 0.
        iRelCH = 0

        If iRelIndex = 0 Then
            SerchRelDataCH = True
        Else
            SerchRelDataCH = False
            Dim i As Object
            ' All four channels are checked without stopping early, so if several channels select
            ' the related item, the highest channel number is returned.
            For i = 0 To 3
                If mi.iNum(cmbMeaData(i).SelectedIndex) = iRelIndex Then
                    iRelCH = i
                    SerchRelDataCH = True
                End If
            Next
        End If

    End Function

    '計測Dataコンボボックスの選択によってコントロールを禁止・許可する
    '********************************************************************************
    Private Sub SetCtrlEnb(ByRef iStat As Short)

        ' Each Ctrl table is indexed by the form state, and one table entry can drive several
        ' controls, e.g. mfrmTrig gates every trigger control and the sampling time.
        cmdCommStart.Enabled = Ctrl.mcmdCommStart(iStat)
        cmdCommStop.Enabled = Ctrl.mcmdCommStop(iStat)
        cmdMeasureStart.Enabled = Ctrl.mcmdMeasureStart(iStat)
        cmdMeasureStop.Enabled = Ctrl.mcmdMeasureStop(iStat)

        frmMeaType.Enabled = Ctrl.mfrmMeaType(iStat)

        optTrigType(TRIG_OR).Enabled = Ctrl.mfrmTrig(iStat)
        optTrigType(TRIG_AND).Enabled = Ctrl.mfrmTrig(iStat)
        txtPreTrigPer.Enabled = Ctrl.mfrmTrig(iStat)

        For i As Short = 0 To 3
            chkTrigEnb(i).Enabled = Ctrl.mfrmTrig(iStat)
            udcTrigLebel(i).Enabled = Ctrl.mfrmTrig(iStat)
            udcTrigLebel(i).Enabled = Ctrl.mfrmTrig(iStat)
            cmbtrigEdgetype(i).Enabled = Ctrl.mfrmTrig(iStat)
        Next
        txtSamplingTime.Enabled = Ctrl.mfrmTrig(iStat)

        optSaveFileType(FILE_EXCEL).Enabled = Ctrl.mfrmSaveFileType(iStat)
        optSaveFileType(FILE_CSV).Enabled = Ctrl.mfrmSaveFileType(iStat)

        ' When no Excel.Application ProgID is registered, option 1 is forced on and option 0 is
        ' unchecked and disabled, overriding the table value just set.
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then
            _optSaveFileType_1.Checked = True
            _optSaveFileType_0.Checked = False
            _optSaveFileType_0.Enabled = False
        End If

        txtSaveFolder.Enabled = Ctrl.mfrmSaveFile(iStat)
        txtSaveFileName.Enabled = Ctrl.mfrmSaveFile(iStat)
        cmdSetFolder.Enabled = Ctrl.mfrmSaveFile(iStat)

        For i As Short = 0 To 3
            cmbMeaData(i).Enabled = Ctrl.mcmbMeaData(iStat)
        Next

        cmdSelFlow.Enabled = Ctrl.mcmdSelFlow(iStat)
        cmdSelTrigDout.Enabled = Ctrl.mcmdSelTrigDout(iStat)

        cmdEnd.Enabled = Ctrl.mcmdEnd(iStat)

        ' While communication is set up, the flow and Dout button logic runs last and overrides the
        ' channel 1, 2 and 3 enables set above.
        If gbCommSetUp = True Then
            If Ctrl.mcmbMeaData(iStat) Then
                Call cmdSelFlowSelect()
                Call cmdSelDoutSelect()
            Else
                cmdSelFlow.Enabled = False
                cmdSelTrigDout.Enabled = False
            End If
        End If

        ' The window can be resized only in the STAT_COMM_STOP state; every other state fixes the
        ' border and hides the grip.
        If iStat = STAT_COMM_STOP Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.SizeGripStyle = SizeGripStyle.Auto
        Else
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.SizeGripStyle = SizeGripStyle.Hide
        End If
    End Sub

    'コントロール設定関数(トリガ)
    '********************************************************************************
    Private Sub SetCtrlTrigEnb(ByRef iIndex As Short, ByRef bCtrlEnb As Boolean)
        ' The same flag drives the channel's data combo as well as its trigger controls, so a
        ' locked channel cannot change its data selection.
        cmbMeaData(iIndex).Enabled = bCtrlEnb
        udcTrigLebel(iIndex).Enabled = bCtrlEnb
        udcTrigLebel(iIndex).Enabled = bCtrlEnb
        cmbtrigEdgetype(iIndex).Enabled = bCtrlEnb
        chkTrigEnb(iIndex).Enabled = bCtrlEnb
    End Sub

    ''' <summary>
    ''' Returns the first item index whose mi.iSpe equals iSpe among cMDI.mnItem items, or -1 when
    ''' none matches.
    ''' </summary>
    Private Function MDISpe2Index(ByRef iSpe As Short) As Short
        MDISpe2Index = -1
        Dim i As Short

        For i = 0 To cMDI.mnItem - 1
            If mi.iSpe(i) = iSpe Then
                MDISpe2Index = i
                Exit For
            End If
        Next i
    End Function

    ''' <summary>
    ''' Same scan as MDISpe2Index, but matches on the data number in mi.iNum.
    ''' </summary>
    Private Function MDIDataNum2Index(ByRef iDataNum As Short) As Short
        MDIDataNum2Index = -1
        Dim i As Short

        For i = 0 To cMDI.mnItem - 1
            If mi.iNum(i) = iDataNum Then
                MDIDataNum2Index = i
                Exit For
            End If
        Next i
    End Function

    ''' <summary>
    ''' Sets the shared flag gbSelFlowCansel to True only when the flow channel currently shows an
    ''' SPE_RPM2LminDPump item, then updates the button and locks or unlocks that channel to match.
    ''' </summary>
    Private Sub cmdSelFlowSelect()
        gbSelFlowCansel = False
        If mi.iSpe(cmbMeaData(CMB_FLOW_CH).SelectedIndex) = SPE_RPM2LminDPump Then gbSelFlowCansel = True
        Call SetcmdSelFlowDisp(gbSelFlowCansel)
    End Sub
    ''' <summary>
    ''' Sets the shared flag gbSelDoutCansel to True only when the Dout channel currently shows an
    ''' SPE_TRIG_DOUT item, then updates the button and the channel lock.
    ''' </summary>
    Private Sub cmdSelDoutSelect()
        gbSelDoutCansel = False
        If mi.iSpe(cmbMeaData(CMB_TRIG_DOUT_CH).SelectedIndex) = SPE_TRIG_DOUT Then gbSelDoutCansel = True
        Call SetcmdSelDoutDisp(gbSelDoutCansel)
    End Sub
    ''' <summary>
    ''' When the flag is set, the flow channel's trigger level is zeroed and both that channel and
    ''' the CMB_FLOW_CH_SUB data combo are disabled; when it is cleared, both are enabled again.
    ''' </summary>
    Private Sub SetcmdSelFlowDisp(ByRef bSelFlowCansel As Boolean)
        Dim bEnb As Boolean

        If bSelFlowCansel = False Then
            cmdSelFlow.Text = frmMeasureStr(26)
            bEnb = True
        Else
            cmdSelFlow.Text = frmMeasureStr(27)
            bEnb = False
            udcTrigLebel(CMB_FLOW_CH).Text = 0
        End If
        SetCtrlTrigEnb(CMB_FLOW_CH, bEnb)
        cmbMeaData(CMB_FLOW_CH_SUB).Enabled = bEnb
    End Sub
    Private Sub SetcmdSelDoutDisp(ByRef bSelDoutCansel As Boolean)
        Dim bEnb As Boolean

        If bSelDoutCansel = False Then
            cmdSelTrigDout.Text = frmMeasureStr(28)
            bEnb = True
        Else
            cmdSelTrigDout.Text = frmMeasureStr(29)
            bEnb = False
        End If
        SetCtrlTrigEnb(CMB_TRIG_DOUT_CH, bEnb)
    End Sub

    ''' <summary>
    ''' Acts only when the Dout channel shows the first SPE_TRIG_DOUT item and the communication
    ''' type is COMM_TYPE_SUT; otherwise the channel's settings are left as they are.
    ''' </summary>
    Private Sub SetTrigDout()
        Dim iTrigLevel As Short
        If cmbMeaData(CMB_TRIG_DOUT_CH).SelectedIndex <> MDISpe2Index(SPE_TRIG_DOUT) Then
            Exit Sub
        End If
        If giCommType <> COMM_TYPE_SUT Then
            Exit Sub
        End If

        iTrigLevel = cCommSut.TRIG_STD_DOUT_LEVEL
        ' The APP_EX00 application uses its own Dout level, and every other application uses the
        ' standard level.
        If giCrAppNum = cCommSut.APP_EX00 Then
            iTrigLevel = cCommSut.TRIG_EX00_DOUT_LEVEL
        End If
        udcTrigLebel(CMB_TRIG_DOUT_CH).Text = CStr(iTrigLevel)
        cmbtrigEdgetype(CMB_TRIG_DOUT_CH).SelectedIndex = cCommSut.MEA_TRIG_EDGE_DOWN
        chkTrigEnb(CMB_TRIG_DOUT_CH).CheckState = CheckState.Checked
        SetCtrlTrigEnb(CMB_TRIG_DOUT_CH, False)            'CH3コントロールを禁止

    End Sub

    '機種依存コンボボックスをセット
    '********************************************************************************
    Private Function setCtrlData() As Boolean
        Dim i As Object
        Dim iCmbIdx As Short
        setCtrlData = False
        ' If no controller-type entry fits the current ROM and revision, an information message is
        ' shown and False is returned before any combo or item array is touched.
        If Not SelectDefFile(cmbContType, gsCrRomType, gsCrRevType) Then
            Call MsgInfomation(MakeStr(frmMeasureStr(39), "Type:" & gsCrRomType & "-" & gsCrRevType, 0))
            Exit Function
        End If
        Call cMDI.getMeaDataInfo(mi.iNum, mi.sName, mi.dMul, mi.iSpe, mi.iNumRelate, mi.iScale, mi.sUnit, mi.iItems)

        gbExistDataFlow = False
        gbExistDataTrigDout = False

        'Dataコンボボックスにデータを挿入
        gbCommSetUp = True
        ' Every channel combo is rebuilt from the item names with a two-digit index prefix, e.g.
        ' item 3 named X becomes "03:X", and starts at item 0.
        For i = 0 To cmbMeaData.GetUpperBound(0)
            cmbMeaData(i).Items.Clear()
            For iCmbIdx = 0 To cMDI.mnItem - 1
                cmbMeaData(i).Items.Add(VB6.Format(iCmbIdx, "00") & ":" & mi.sName(iCmbIdx))
            Next

            cmbMeaData(i).SelectedIndex = 0
        Next

        ' The flow and Dout selector buttons, with their guide lines, are shown only if at least
        ' one item of the matching kind exists in the loaded data.
        For iCmbIdx = 0 To cMDI.mnItem - 1
            If mi.iSpe(iCmbIdx) = SPE_RPM2LminDPump Then
                gbExistDataFlow = True
            ElseIf mi.iSpe(iCmbIdx) = SPE_TRIG_DOUT Then
                gbExistDataTrigDout = True
            End If
        Next
        If gbExistDataFlow = True Then
            _linFlowSel_0.Visible = True
            _linFlowSel_1.Visible = True
            _linFlowSel_2.Visible = True
            cmdSelFlow.Visible = True
        Else
            _linFlowSel_0.Visible = False
            _linFlowSel_1.Visible = False
            _linFlowSel_2.Visible = False
            cmdSelFlow.Visible = False
        End If

        If gbExistDataTrigDout = False Then
            _linSelTrigDout_0.Visible = False
            _linSelTrigDout_1.Visible = False
            _linSelTrigDout_2.Visible = False
            cmdSelTrigDout.Visible = False
        Else
            _linSelTrigDout_0.Visible = True
            _linSelTrigDout_1.Visible = True
            _linSelTrigDout_2.Visible = True
            cmdSelTrigDout.Visible = True
        End If

        ' ReadProfile runs last so saved selections overwrite the item-0 defaults, and only after
        ' the combos are filled so the restored indexes fall within the new item lists.
        Call ReadProfile()
        setCtrlData = True

    End Function

    '計測-制御装置タイプを選択
    '********************************************************************************
    Friend Shared Function SelectDefFile(ByVal cmbContType As ComboBox, ByRef sCrRomType As String, ByRef sCrRevType As String) As Boolean
        Dim i As Short
        Dim lRet As Boolean
        Dim sMsg As String
        Dim iCmbIdx As Short = -1
        Dim sRevType As String
        Dim lCrRevNum As Integer
        Dim rRevNum As Integer

        Dim sRomType As String
        Dim sSeries As String
        Dim iAppNum As Short

        lCrRevNum = cnvRev2Num(sCrRevType)
        Dim sText As String
        ' Entries that cnvUnitInfo cannot parse are skipped. An entry matches when its ROM type
        ' equals the current one and its revision number is not above the current revision; the
        ' loop does not stop, so the last matching entry in list order is selected.
        For i = 0 To cmbContType.Items.Count - 1
            sText = VB6.GetItemString(cmbContType, i)
            lRet = cnvUnitInfo(sText, sRomType, sSeries, sRevType, iAppNum)
            If lRet = True Then
                rRevNum = cnvRev2Num(sRevType)
                If sRomType = sCrRomType And lCrRevNum >= rRevNum Then '#1.15 2004.02.23
                    iCmbIdx = i
                End If
            End If
        Next
        SelectDefFile = False

        ' With no match, the combo's existing selection is left unchanged and False is returned.
        If iCmbIdx >= 0 Then
            SelectDefFile = True
            cmbContType.SelectedIndex = iCmbIdx
        End If

    End Function

    '定義ファイル読み込み処理
    '********************************************************************************
    Friend Shared Function ReadDefFile(ByRef sFileName As String, ByVal prof As Profile, ByVal cMDI As clsMeaDataInfo, ByVal msSelType As String, ByVal frmMeasureStr() As String) As Object
        '-----------------------------------
        '地域設定に対応
        '-----------------------------------
        Dim sLocal As String
        With prof
            sLocal = .ReadValue("user", "LanguageSetting")
        End With
        ' LanguageSetting "1" selects the Japanese folder; "0" or any other value, including a
        ' missing setting, selects English.
        Select Case sLocal
            Case "0"
                ChDir(My.Application.Info.DirectoryPath & "\Measure\English")
            Case "1"
                ChDir(My.Application.Info.DirectoryPath & "\Measure\Japanese")
            Case Else
                ChDir(My.Application.Info.DirectoryPath & "\Measure\English")
        End Select

        ' The drive is also switched to the application's drive letter, so a relative sFileName
        ' resolves inside the chosen language folder; this changes the process-wide current
        ' directory for all later relative paths.
        ChDrive(VB.Left(My.Application.Info.DirectoryPath, 1))

        Dim lRet As Integer

        lRet = cMDI.ReadFile(sFileName, giSuperUser)
        ' Only the not-found and format errors produce a fatal message, naming msSelType; any
        ' other result returns silently.
        Select Case lRet
            Case tERR.ERR_FILE_NOT_FOUND
                Call MsgFatalError(MakeStr(frmMeasureStr(30), msSelType, 0))
            Case tERR.ERR_DEF_FILE_FORMAT
                Call MsgFatalError(MakeStr(frmMeasureStr(31), msSelType, 0))
        End Select
    End Function

    Function SetFormContinue()
        ' This does nothing until load_end is non-zero. The continuous mode uses the shorter form
        ' height of 4750 twips, converted to pixels.
        If load_end = 0 Then Exit Function
        optMeaMode(MEA_MODE_CONTINUE).Checked = True
        Me.Height = VB6.TwipsToPixelsY(4750)
    End Function

    Function SetFormTrig()
        ' Unlike SetFormContinue, this has no load_end guard, and it sets the taller 7650-twip
        ' height so the trigger controls fit.
        optMeaMode(MEA_MODE_TRIG).Checked = True
        Me.Height = VB6.TwipsToPixelsY(7650)
    End Function

    Function EcoRcvDataNum(ByRef iNum As Short, ByRef lMax As Integer)
        lblRcvNum.Visible = True
        ' Shows progress as a percentage of the zero-based counter iNum: iNum 49 with lMax 200
        ' gives 50 × 100 / 200 = 25, which displays as "25.0%".
        lblRcvNum.Text = VB6.Format(((iNum + 1) * 100) / lMax, "##.0") & "%"
    End Function

    Function EcoRcvDataHide()
        lblRcvNum.Visible = False
        ' The text is reset to "0" along with hiding the label, so the next EcoRcvDataNum call
        ' starts from a clean label.
        lblRcvNum.Text = 0
    End Function
End Class
