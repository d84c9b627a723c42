' Sets up the storage graph form on load, saves its settings on close, and loads measurement
' definition files for the controller type picked in cmbContType. The Load handler runs a fixed
' sequence: delimiter and INI path, default spans and offsets, combo contents, runtime data,
' settings from the init file, graph surfaces, then cCmd.Initialize. gbFlgInit stays False across
' those steps. The saved window size is then applied, clamped to the screen working area and
' centred. Choosing a controller type, by hand or through SelectDefFile, looks up that type's
' definition file name in the INI and passes it to ReadDefFile.
Option Strict Off
Option Explicit On
Imports HybridWin.stdOilCon.calcGraphTime
Imports HybridWin.DspStrings
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Partial Friend Class frmStrage
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "
    Public WithEvents lblVlc As System.Windows.Forms.Label
    Public WithEvents lblDrive As System.Windows.Forms.Label
    Public WithEvents lblAlarm As System.Windows.Forms.Label
    Public WithEvents lblValueNow As System.Windows.Forms.Label
    Public WithEvents picScaleY_ctrl As System.Windows.Forms.PictureBox
    Public WithEvents picScaleX_ctrl As System.Windows.Forms.PictureBox
#End Region

    ''' <summary>
    ''' Formats a second count as hours, minutes and seconds into lblTimeGraphTotal; e.g. 3725 gives
    ''' 3725\3600 = 1, (3725\60) Mod 60 = 62 Mod 60 = 2 and 3725 Mod 60 = 5, so "1h2m5s". A Short
    ''' caps the input at 32767, which is "9h6m7s".
    ''' </summary>
    Private Sub CalcGraphXMax(ByRef iSec As Short)
        Dim h, m, s As Object
        h = iSec \ 3600
        m = (iSec \ 60) Mod 60
        s = iSec Mod 60
        lblTimeGraphTotal.Text = h & "h" & m & "m" & s & "s"
    End Sub

    Private Sub frmStrage_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim iScreenW, iScreenH As Integer
        Dim getW, getH As String
        msDelimiter = getDelimiter() '//DLL連携
        cFg.setDelimiter(msDelimiter)
        ' If the INI path cannot be set, a fatal message is shown and End stops the application at
        ' once, so no later step runs without a profile.
        If prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) = False Then
            MsgFatalError(frmStrageStr(10))
            End
        End If
        ' All 20 measurement channels default to span 10 and offset 0, and every DIO channel
        ' defaults to span 1, offset 0 and hidden.
        For i = 0 To 19
            txtMeasureSpan(i) = 10
            txtMeasureOffset(i) = 0
        Next
        For i = 0 To UBound(txtDioSpan)
            txtDioSpan(i) = 1
            txtDioOffset(i) = 0
            chkDioVisible(i) = 0
        Next
        ' Both branches give the same height, and a numeric height saved in the profile replaces
        ' it further down.
        If giSuperUser = 2 Then
            Me.Height = 607
        Else
            Me.Height = 607
        End If
        txtValue.Text = "5"
        lblDriveSetRange.Text = ""
        framMoni.Visible = False
        framSpe.Visible = False
        InitCmbContType()
        gbFlgInit = False '06/09/22 起動時のイベントでは、コマンドは、発行しない
        ' XPOINTtotal (10001) is the X extent passed to the range calls in Initialize_Graph, so it
        ' has to be set before that call.
        XPOINTtotal = 10000! + 1
        StrInit()
        Initialize_Cmb()
        Initialize_Data()
        SetCtrlEnable(enumGraphCtrl.STATCommStop, False)
        ' The init file is read only after the combos are filled and InitDefaultControl has set
        ' defaults, so the loaded values take effect over those defaults.
        loadSettingFromFile(My.Application.Info.DirectoryPath & FILE_NAME_INIT)
        SaveMeasureCondition()
        Initialize_Graph()
        cCmd.Initialize()
        gbFlgInit = True '06/09/22 起動時のイベントが終わったので、コマンドは、発行する

        IdxClear()

        ' These indexes override the ones InitDefaultControl chose; with the items added in
        ' Initialize_Cmb, index 1 of the Y combo is "5" and index 2 of the X combo is "100".
        sldAxisX.Value = 0
        sldAxisY.Value = YSLDRInitPoint
        tZoomY.iSlider = sldAxisY.Value
        cmbScaleAxsisY.SelectedIndex = 1 '初期表示2列
        cmbScaleAxsisX.SelectedIndex = 2 '初期表示 100
        If gbVlcMode Then
            framDriveSetting.Visible = False
            framDrive.Visible = False
        End If
        ' The current size and the clsResize baseline are captured before the saved size is
        ' applied.
        formWidth = Width
        formHeight = Height
        _form_resize = New clsResize(Me)
        Call _form_resize._get_initial_size()
        'フォームの初期サイズ＝記録されているサイズの処理を追加
        getW = prof.ReadValue("user", "ifrmStrageWidth")
        getH = prof.ReadValue("user", "ifrmStrageHeight")
        If IsNumeric(getW) = True Then
            Me.Width = CInt(getW)
        End If
        If IsNumeric(getH) = True Then
            Me.Height = CInt(getH)
        End If
        iScreenW = SystemInformation.WorkingArea.Width
        iScreenH = SystemInformation.WorkingArea.Height
        ' The size is clamped to the working area and then centred; e.g. a 1040-high area and a
        ' 607-high form give (1040 - 607) / 2 = 216.5, which the implicit Integer conversion
        ' rounds to 216.
        If iScreenW < Width Then Width = iScreenW
        If iScreenH < Height Then Height = iScreenH
        Me.Location = New System.Drawing.Point((iScreenW - Width) / 2, (iScreenH - Height) / 2)
        FormReSize() 'フォームサイズに合わせてコントロールをリサイズ
    End Sub


    ''' <summary>
    ''' On close, the form profile is written and the settings go to the init file through profData,
    ''' then communications are closed, bCommFin is cleared and the main form is shown again.
    ''' </summary>
    Private Sub frmStrage_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteProfileForm()
        profData.SetFilePath(My.Application.Info.DirectoryPath & FILE_NAME_INIT)
        saveSettingToFile(profData)
        frmCommu.comClose()
        gbFlg.bCommFin = False
        frmMain.Visible = True
    End Sub


    ''' <summary>
    ''' Each trigger combo gets CH1 to CH6, then at i = 7 the entries Din1 to Din7, Dout2, Dout3 and
    ''' Alarm in place of CH7, then CH8 to CH20, which is 29 items per combo.
    ''' </summary>
    Private Sub Initialize_Cmb()
        Dim i, j As Short
        For j = 0 To cmbTrigCH.UBound
            For i = 1 To 20
                If i = 7 Then
                    Dim k As Short
                    For k = 1 To 7
                        cmbTrigCH.Item(j).Items.Add("Din" & k)
                    Next
                    cmbTrigCH.Item(j).Items.Add("Dout2")
                    cmbTrigCH.Item(j).Items.Add("Dout3")
                    cmbTrigCH.Item(j).Items.Add("Alarm")
                Else
                    cmbTrigCH.Item(j).Items.Add("CH" & i)
                End If
            Next i
        Next j
        ' The selection handler is called directly for the first two trigger combos, whatever
        ' cmbTrigCH.UBound is.
        For i = 0 To 1
            cmbTrigCH_SelectedIndexChanged(cmbTrigCH.Item(i), New System.EventArgs())
        Next i

        ' Each sample mode's item data equals its index.
        For i = 0 To UBound(sSampleMode)
            cmbSampleMode.Items.Add(sSampleMode(i))
            VB6.SetItemData(cmbSampleMode, i, i)
        Next i
        With cmbScaleAxsisX
            .Items.Add("10")
            ' The X scale items carry numeric item data 10, 50 and 100, the first through
            ' SetItemData on the last index and the others as ListBoxItem; the Y scale items "2"
            ' and "5" get none.
            VB6.SetItemData(cmbScaleAxsisX, cmbScaleAxsisX.Items.Count - 1, 10)
            .Items.Add(New VB6.ListBoxItem("50", 50))
            .Items.Add(New VB6.ListBoxItem("100", 100))

        End With
        With cmbScaleAxsisY
            .Items.Add("2")
            .Items.Add("5")
        End With
    End Sub

    ''' <summary>
    ''' Resets cursors, zoom, graph intervals, redraw arrays and control enable state to starting
    ''' values before the init file is loaded.
    ''' </summary>
    Private Sub Initialize_Data()
        Dim iPenNo As Short
        SetPVMax()
        tIdx.lDataPre = -1
        For iPenNo = 0 To 1
            With tCursor(iPenNo)
                .bVisible = False
                .lColor = System.Drawing.ColorTranslator.ToOle(CURSOR_ColorOff)
                .iSelWidth = CURSORSelWidth
                .iPos = 0
            End With
        Next
        tCursor(0).sStr = "A"
        tCursor(1).sStr = "B"
        iCursorMove = CURSORMoveStop
        With tZoomY
            .sZoomSpan = 1!
            .sPreZoomSpan = 1!
        End With
        tZoomX.sSpan = 1
        With tCursorTrigPos
            .bVisible = False
            .lColor = System.Drawing.ColorTranslator.ToOle(CURSOR_ColorOff)
            .iSelWidth = CURSORSelWidth
            .iPos = 0
            .sStr = "T"
        End With
        With tGraph
            .sPointInterval = 1!
            .sTimeInterval = 1!
        End With
        With tCursorRedraw
            ' ReDim(20) gives 21 elements, indexes 0 to 20, and the DIO arrays are sized from the
            ' UBound of the matching controls.
            ReDim .iMeaSpan(20)
            ReDim .iMeaOffset(20)
            ReDim .iMeaVisible(20)
            ReDim .iDioSpan(UBound(txtDioSpan))
            ReDim .iDioOffset(UBound(txtDioOffset))
            ReDim .iDioVisible(UBound(chkDioVisible))
        End With
        tZoomX.iSaveCmb = -1
        tZoomY.iSaveCmb = -1
        With sldAxisX
            ' In WinForms the largest value a user can reach is Maximum - LargeChange + 1, so this
            ' maximum keeps the slider at 0.
            .Maximum = 0 + .LargeChange - 1
        End With
        glSliderMax_X = 4001 + 5000
        lblSamplingStat.Text = slblSamplingStat(1)
        lblOverWriteCount.Text = 0
        Dim k As Short
        ' Every control enable entry is reset before InitControlEnable, and InitDefaultControl
        ' then applies the default selections.
        For k = 0 To stdGraphDef.tCtrlEnb.GetUpperBound(0)
            stdGraphDef.tCtrlEnb(k).Initialize()
        Next
        stdGraphDef.InitControlEnable()
        InitDefaultControl()
        Dim l As Short
        ' lMaskTbl holds single-bit masks 1, 2, 4 up to 32768 for bits 0 to 15.
        For l = 0 To 15
            lMaskTbl(l) = 2 ^ l
        Next l

    End Sub
    ''' <summary>
    ''' Fills ptDrive with range strings, RAM and EE addresses, unit, monitor number and step for
    ''' drive mode i. Modes 0 to 2 share the FIX entries, 3 to 8 the OFFSET entries (-9.9 to 9.9),
    ''' and 9 to 12 the PER entries (0 to 100, step 1). Any other i leaves ptDrive unchanged.
    ''' </summary>
    Private Sub setDriveModeInfo(ByRef ptDrive As typDriveInfo, ByRef i As Short)
        Select Case i
            Case 0 To 2
                ptDrive.sMin = "5.0"
                ptDrive.sMax = "50.0"
                ptDrive.iAdrRAM = ADR_DRIVE_VALUE_FIX
                ptDrive.iAdrEE = ADR_EE_DRIVE_VALUE_FIX
                ptDrive.sUnit = "[deg.]"
                ptDrive.iMoniNum = MONI_E_DRIVE_VALUE_FIX
                ptDrive.dFig = 0.1
                ' Mode 0 with a ROM that JudgeSpeRom accepts keeps the 5.0 to 50.0 range but
                ' switches to the WAIT addresses and monitor number; And does not short-circuit,
                ' so JudgeSpeRom also runs for modes 1 and 2.
                If i = 0 And JudgeSpeRom(gsCrRomType) Then 'スペシャルROM
                    ptDrive.iAdrRAM = ADR_DRIVE_VALUE_WAIT
                    ptDrive.iAdrEE = ADR_EE_DRIVE_VALUE_WAIT
                    ptDrive.iMoniNum = MONI_E_DRIVE_VALUE_WAIT 'VB_TO_CPP
                End If
            Case 3 To 8
                ptDrive.sMin = "-9.9"
                ptDrive.sMax = "9.9"
                ptDrive.iAdrRAM = ADR_DRIVE_VALUE_OFFSET
                ptDrive.iAdrEE = ADR_EE_DRIVE_VALUE_OFFSET
                ptDrive.sUnit = "[deg.]"
                ptDrive.iMoniNum = MONI_E_DRIVE_VALUE_OFFSET
                ptDrive.dFig = 0.1
            Case 9
                ptDrive.sMin = "0"
                ptDrive.sMax = "100"
                ptDrive.iAdrRAM = ADR_DRIVE_VALUE_PER
                ptDrive.iAdrEE = ADR_EE_DRIVE_VALUE_PER
                ptDrive.sUnit = "[%]"
                ptDrive.iMoniNum = MONI_E_DRIVE_VALUE_PER
                ptDrive.dFig = 1
            Case 10, 11, 12
                ptDrive.sMin = "0"
                ptDrive.sMax = "100"
                ptDrive.iAdrRAM = ADR_DRIVE_VALUE_PER
                ptDrive.iAdrEE = ADR_EE_DRIVE_VALUE_PER
                ptDrive.sUnit = "[%]"
                ptDrive.iMoniNum = MONI_E_DRIVE_VALUE_PER
                ptDrive.dFig = 1
        End Select
    End Sub
    ''' <summary>
    ''' The graph picture is made 10 times its visible width and 7 times its visible height,
    ''' computed in twips. The info and scale boxes are then sized to match it, with X ranges of 0
    ''' to XPOINTtotal and Y ranges of -1000 to 6000.
    ''' </summary>
    Private Sub Initialize_Graph()
        Dim i As Short
        Dim sizeIn As New System.Drawing.SizeF
        lGraphVisibleWidthX = VB6.PixelsToTwipsX(picGraph_ctrl.Width)
        picGraph_ctrl.Width = VB6.TwipsToPixelsX(lGraphVisibleWidthX * 10)
        lGraphVisibleWidthY = VB6.PixelsToTwipsX(picGraph_ctrl.Height)
        picGraph_ctrl.Height = VB6.TwipsToPixelsY(lGraphVisibleWidthY * 7)
        picGraphSetRange(0, (-1000), XPOINTtotal, 6000)
        PicInfo_ctrl.Width = picGraph_ctrl.Width
        PicInfoSetRange(0, 0, XPOINTtotal, 1000 * PicInfo_ctrl.Height)
        picInfoY_ctrl.Height = picGraph_ctrl.Height
        picInfoYSetRange(0, (-1000), 1000 * VB6.FromPixelsUserWidth(picInfoY_ctrl.Width, 375, 25) \ VB6.PixelsToTwipsX(Picture1.Width), 6000)
        picScaleX_ctrl.Width = picGraph_ctrl.Width
        picScaleXSetRange(0, 0, XPOINTtotal, fnt.Height)
        ' The X scale box gets 500 more twips of width and the Y scale box 200 more twips of
        ' height after their ranges are set.
        picScaleX_ctrl.Width = picScaleX_ctrl.Width + VB6.TwipsToPixelsX(500)
        picScaleY_ctrl.Height = picGraph_ctrl.Height
        picScaleYSetRange(0, (-1000), fnt.Size * Len("-100"), 6000)
        picScaleY_ctrl.Height = picScaleY_ctrl.Height + VB6.TwipsToPixelsY(200)
        ' Pen colours are OLE colour integers for indexes 0 to 17, and every lOld up to UBound
        ' starts equal to its lNew.
        lLineColor(0).lNew = 16711680
        lLineColor(1).lNew = 12632064
        lLineColor(2).lNew = 255
        lLineColor(3).lNew = 33023
        lLineColor(4).lNew = 49344
        lLineColor(5).lNew = 49152
        lLineColor(6).lNew = 16711935
        lLineColor(7).lNew = 4210752
        lLineColor(8).lNew = 8388736
        lLineColor(9).lNew = 32768
        lLineColor(10).lNew = 65535
        lLineColor(11).lNew = 16776960
        lLineColor(12).lNew = 8421631
        lLineColor(13).lNew = 8438015
        lLineColor(14).lNew = 65280
        lLineColor(15).lNew = 16744576
        lLineColor(16).lNew = 8421504
        lLineColor(17).lNew = 16761087
        For i = 0 To UBound(lLineColor)
            lLineColor(i).lOld = lLineColor(i).lNew
        Next
        ClearPicture()
    End Sub

    ''' <summary>
    ''' Sets the first trigger condition, first channel and edge, trigger value 0, pre-trigger 0,
    ''' sampling interval 1 and the first scale entries. iMabikiPrecision is 2 for tMeaData 0 to 5
    ''' and 0 for tMeaData 6.
    ''' </summary>
    Private Sub InitDefaultControl()
        Dim i As Short
        optTrigJouken(0).Checked = True
        For i = 0 To 1
            cmbTrigCH(i).SelectedIndex = 0
            txtTrigValue(i).Text = "0"
            cmbTrigEdge(i).SelectedIndex = 0
        Next
        txtPreTrig.Text = "0"
        cmbSampleMode.SelectedIndex = 0
        txtSampleInterval.Text = "1"
        cmbScaleAxsisX.SelectedIndex = 0
        cmbScaleAxsisY.SelectedIndex = 0
        tMeaData(0).iMabikiPrecision = 2
        tMeaData(1).iMabikiPrecision = 2
        tMeaData(2).iMabikiPrecision = 2
        tMeaData(3).iMabikiPrecision = 2
        tMeaData(4).iMabikiPrecision = 2
        tMeaData(5).iMabikiPrecision = 2
        tMeaData(6).iMabikiPrecision = 0
    End Sub
    ''' <summary>
    ''' Adds one combo item for each "|"-separated piece of the system/sTypeOptionGraph INI value.
    ''' </summary>
    Private Function InitCmbContType() As Short
        msSelTypeArrey = Split(prof.ReadValue("system", "sTypeOptionGraph"), "|", , CompareMethod.Binary)
        Dim i As Object
        For i = LBound(msSelTypeArrey) To UBound(msSelTypeArrey)
            cmbContType.Items.Add(msSelTypeArrey(i))
        Next
    End Function

    ''' <summary>
    ''' The selected text is appended to the key name; e.g. type "X" reads
    ''' GraphDefFile/sGraphDefFileX, and that value is passed to ReadDefFile.
    ''' </summary>
    Private Sub cmbContType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbContType.SelectedIndexChanged
        msSelType = VB6.GetItemString(cmbContType, cmbContType.SelectedIndex)
        Call ReadDefFile(prof.ReadValue("GraphDefFile", "sGraphDefFile" & msSelType))
    End Sub

    ''' <summary>
    ''' Takes each entry that cnvUnitInfo parses and keeps it when its ROM type equals sCrRomType
    ''' and the current revision number is at least the entry's. A later match overwrites an earlier
    ''' one, so the last match in list order wins. Setting SelectedIndex raises the change handler,
    ''' which loads the definition file when the index changes. Returns False and leaves the
    ''' selection alone when nothing matches.
    ''' </summary>
    Public Function SelectDefFile(ByRef sCrRomType As String, ByRef sCrRevType As String) As Boolean
        Dim i As Short
        Dim sRomType, sContType, sRevType As String
        Dim uMabikiMax As Short
        SelectDefFile = False
        Dim m, t As Integer
        Dim idx As Short = -1
        t = CommHyb.cnvRev2Num(sCrRevType)
        For i = 0 To cmbContType.Items.Count - 1 Step 1
            If CommHyb.cnvUnitInfo(VB6.GetItemString(cmbContType, i), sRomType, sContType, sRevType, uMabikiMax) Then
                m = CommHyb.cnvRev2Num(sRevType)
                If sRomType = sCrRomType And t >= m Then
                    idx = i
                End If
            End If
        Next
        If idx >= 0 Then
            SelectDefFile = True
            cmbContType.SelectedIndex = idx
        End If
    End Function
    ''' <summary>
    ''' LanguageSetting "1" selects the Japanese folder and anything else the English one; the
    ''' directory change, together with ChDrive to the application's drive letter, makes a relative
    ''' sFileName resolve in that folder. gbVlcMode chooses between ReadFile and
    ''' ReadFileScaleDirect. Result 1 or 2 shows message 22 or 23 filled with msSelType, and any
    ''' other result returns silently.
    ''' </summary>
    Private Function ReadDefFile(ByRef sFileName As String)
        '----------------------------------------------------------------------------------------
        '         Definition file read module
        '      sFileName  In      : definition file name
        '----------------------------------------------------------------------------------------
        Select Case prof.ReadValue("user", "LanguageSetting")
            Case "0"
                ChDir(My.Application.Info.DirectoryPath & "\Measure\English") 'パスを修正
            Case "1"
                ChDir(My.Application.Info.DirectoryPath & "\Measure\Japanese") 'パスを修正
            Case Else
                ChDir(My.Application.Info.DirectoryPath & "\Measure\English") 'パスを修正
        End Select
        ChDrive(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 1))
        Dim getStr As String = ""
        If gbVlcMode = False Then
            Select Case cMDI.ReadFile(sFileName, giSuperUser)
                Case 1
                    getStr = MakeStr(frmStrageStr(22), msSelType, 0)
                    MsgFatalError(getStr)
                Case 2
                    getStr = MakeStr(frmStrageStr(23), msSelType, 0)
                    MsgFatalError(getStr)
            End Select
        Else
            Select Case cMDI.ReadFileScaleDirect(sFileName, giSuperUser)
                Case 1
                    getStr = MakeStr(frmStrageStr(22), msSelType, 0)
                    MsgFatalError(getStr)
                Case 2
                    getStr = MakeStr(frmStrageStr(23), msSelType, 0)
                    MsgFatalError(getStr)
            End Select
        End If
    End Function



End Class
