' Builds the monitor and special-item grids from measurement-item definitions, links the
' graph-saved rows to measurement channels, and switches form controls by communication state.
' setCtrlData is the entry point. It loads the definition file, fetches item info through cMDI,
' splits it into miMoni and miSpe with MDIcnvNum2Monitype, then lays out both grids with
' setInitFlexGrid and maps channels with setDataInfo. Both setInitFlexGrid's line colors and
' setDataInfo's channel numbers advance only on rows where CmpBit(iGraphSave, 2) is true, walking
' Moni rows and then Spe rows, so color n and channel n refer to the same row.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmStrage
	Inherits System.Windows.Forms.Form
    '************************************************************************************************
    '	Name			: setInitFlexGrid
    '	Function		: initialize FlexGrid
    '	parameter		: ByRef iMaxMoni As Short, ByRef iMaxSpe As Short
    '	return			: none
    '************************************************************************************************
    Private Sub setInitFlexGrid(ByRef iMaxMoni As Short, ByRef iMaxSpe As Short)
        ' iColoredRow is not reset between the two grids, so Spe colors carry on from where Moni
        ' stopped.
        Dim i, iColoredRow As Short
        Dim imgColumnMoni As New DataGridViewImageColumn
        Dim imgColumnSpe As New DataGridViewImageColumn
        Dim Moni As DataGridView = flxMoni
        ' Row 0 is the header row, so items sit in rows 1..iMaxMoni, matching miMoni arrays that
        ' setMi fills from index 1.
        Moni.RowCount = iMaxMoni + 1
        Moni.ColumnCount = 5
        ' ColumnCount = 5 creates text columns 0 to 4, so the added image column becomes column 5.
        Moni.Columns.Add(imgColumnMoni)
        ' With NullValue cleared, empty image cells draw nothing instead of the DataGridView
        ' default placeholder image.
        Moni.Columns(5).DefaultCellStyle.NullValue = Nothing
        ' Selection colors are pinned so selected cells are drawn in white and black instead of
        ' the system highlight.
        Moni.DefaultCellStyle.SelectionBackColor = Color.White
        Moni.DefaultCellStyle.SelectionForeColor = Color.Black
        ' Widths are given in twips and converted to pixels for the current screen; column 1 is
        ' the widest.
        Moni.Columns(0).Width = VB6.TwipsToPixelsX(330)
        Moni.Columns(4).Width = VB6.TwipsToPixelsX(270)
        Moni.Columns(5).Width = VB6.TwipsToPixelsX(250)
        Moni.Columns(1).Width = VB6.TwipsToPixelsX(2600)
        Moni.Columns(2).Width = VB6.TwipsToPixelsX(700)
        Moni.Columns(3).Width = VB6.TwipsToPixelsX(600)
        For i = 0 To Moni.RowCount - 1
            Moni.Rows(i).Height = 16
        Next
        Moni.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Moni.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Moni.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Moni.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Moni.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Moni.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Moni.Height = cFg.CalcHeight(flxMoni)
        Moni.Width = cFg.CalcWidth(flxMoni)

        ' The indexer is (column, row), so these calls fill header row 0; column 5's header shows
        ' an image instead of text.
        flxMoni(0, 0).Value = frmStrageStr(25)
        flxMoni(1, 0).Value = frmStrageStr(26)
        flxMoni(2, 0).Value = frmStrageStr(27)
        flxMoni(3, 0).Value = frmStrageStr(28)
        flxMoni(5, 0).Value = imgList.Images.Item(1)
        flxMoni(4, 0).Value = frmStrageStr(30)

        'initialize Moni color
        iColoredRow = 0
        For i = 1 To iMaxMoni
            ' Each flagged item's column-4 cell takes the next line color; for example, if items 1
            ' and 3 are flagged, rows 1 and 3 get lLineColor(0) and lLineColor(1), converted from
            ' OLE color values.
            If CmpBit(miMoni.iGraphSave(i), 2) Then
                flxMoni(4, i).Style.BackColor = ColorTranslator.FromOle(lLineColor(iColoredRow).lNew)
                iColoredRow = iColoredRow + 1
            End If
        Next
        For i = 1 To iMaxMoni
            ' Column 0 shows the zero-based index in hex: row 1 gives "0", row 11 gives "A", row
            ' 17 gives "10".
            flxMoni(0, i).Value = Hex(i - 1)
        Next
        ' This only clears the local alias; flxMoni keeps all the settings made above.
        Moni = Nothing

        Dim Spe As DataGridView = flxSpe
        Spe.RowCount = iMaxSpe + 1
        Spe.ColumnCount = 5
        Spe.Columns.Add(imgColumnSpe)
        Spe.Columns(5).DefaultCellStyle.NullValue = Nothing
        Spe.DefaultCellStyle.SelectionBackColor = Color.White
        Spe.DefaultCellStyle.SelectionForeColor = Color.Black
        ' The Spe header row stays on screen while the grid scrolls; the Moni grid does not freeze
        ' its header.
        Spe.Rows(0).Frozen = True

        Spe.Columns(0).Width = VB6.TwipsToPixelsX(330)
        Spe.Columns(4).Width = VB6.TwipsToPixelsX(270)
        Spe.Columns(5).Width = VB6.TwipsToPixelsX(250)
        Spe.Columns(1).Width = VB6.TwipsToPixelsX(2600)
        Spe.Columns(2).Width = VB6.TwipsToPixelsX(700)
        Spe.Columns(3).Width = VB6.TwipsToPixelsX(600)
        For i = 0 To Spe.RowCount - 1
            Spe.Rows(i).Height = 17
        Next

        Spe.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Spe.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Spe.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Spe.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Spe.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Spe.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Spe gets a fixed pixel height, while Moni's height is calculated; its width is padded by
        ' a further 250 twips.
        Spe.Height = 283
        Spe.Width = cFg.CalcWidth(flxSpe) + VB6.TwipsToPixelsX(250)
        If giSuperUser = 1 Then
            ' When giSuperUser is 1, the grid is narrowed by the widths of columns 4 and 5 plus 10
            ' twips, which pushes those columns out of the visible width.
            Spe.Width = Spe.Width - Spe.Columns(4).Width - Spe.Columns(5).Width - VB6.TwipsToPixelsX(10)
        End If
        flxSpe(0, 0).Value = frmStrageStr(25)
        flxSpe(1, 0).Value = frmStrageStr(26)
        flxSpe(2, 0).Value = frmStrageStr(27)
        flxSpe(3, 0).Value = frmStrageStr(28)
        flxSpe(5, 0).Value = imgList.Images.Item(1)
        flxSpe(4, 0).Value = frmStrageStr(30)

        'initialize Spe color
        For i = 1 To iMaxSpe
            If CmpBit(miSpe.iGraphSave(i), 2) Then
                ' Because the counter carries on from Moni, three flagged Moni rows make the first
                ' flagged Spe row use lLineColor(3).
                flxSpe(4, i).Style.BackColor = ColorTranslator.FromOle(lLineColor(iColoredRow).lNew)
                iColoredRow = iColoredRow + 1
            End If
        Next

        'initialize Spe coloum header
        For i = 1 To iMaxSpe
            ' Rows are labeled 0 to 9 in decimal, and all rows are labeled in decimal when
            ' giCrAppNum is 9; otherwise row 11 gets Chr(65) = "A", row 12 gets "B", and so on.
            If giCrAppNum = 9 Or _
                i <= 10 Then
                flxSpe(0, i).Value = i - 1
            Else
                flxSpe(0, i).Value = Chr(65 + i - 1 - 10)
            End If
        Next
        Spe = Nothing
    End Sub
    '************************************************************************************************
    '	Name			: ExtendDataNum
    '	Function		: extend data num
    '	parameter		: typMeasureData, idx
    '	return			: 
    '************************************************************************************************
    Private Sub ExtendDataNum(ByRef tpMea() As typMeasureData, ByRef iStart As Short, ByRef iEnd As Short, ByRef iMemField As Short)
        ' Grows each channel's iData in measurements iStart..iEnd so that the new upper bound is
        ' the old one plus iMemField - 1. For example, an upper bound of 10001 with iMemField 100
        ' becomes 10100. Preserve keeps the existing samples.
        Dim i As Short
        Dim iSize As Integer
        Dim j As Integer
        ' On an error, the handler sets iSize to 0 and resumes at the statement after the failing
        ' one. If UBound fails, the following ReDim Preserve then gives an upper bound of
        ' iMemField - 1.
        On Error GoTo err_ExtendDataNum
        For i = iStart To iEnd
            For j = 0 To CH_NUM_MAX - 1
                iSize = UBound(tpMea(i).ch(j).iData)
                ReDim Preserve tpMea(i).ch(j).iData(iSize + iMemField - 1)
            Next
        Next i
        Exit Sub
err_ExtendDataNum:
        iSize = 0
        Resume Next
    End Sub
    '******************************************************************
    '	Name			: AddtMea
    '	Function		: add tMea
    '	parameter		: ByRef tpMea() As typMeasureData, ByRef bInit As Boolean
    '	return			: none
    '******************************************************************
    Private Sub AddtMea(ByRef tpMea() As typMeasureData, ByRef bInit As Boolean)
        Dim i As Object
        Dim iCH As Object
        Dim iMax As Short
        Dim iMeaNum As Object
        Dim j As Object
        ' The draw indexes are cleared on both paths, so drawing always restarts from the
        ' beginning.
        IdxClear()
        If bInit = True Then   'initialize
            iMeaNum = itMeaNum + 1
            ' The range to clear is itMeaNum + 1, clamped to the last element of tpMea.
            If iMeaNum > UBound(tpMea) Then
                iMeaNum = UBound(tpMea)
            End If

            For iCH = 0 To iMeaNum
                tpMea(iCH).iBlankTime = 0
                ' channel 0's upper bound is used for all 20 channels, so every channel is
                ' expected to be at least that long.
                iMax = UBound(tpMea(iCH).ch(0).iData)
                For i = 0 To 19
                    tpMea(iCH).ch(i).lDataCount = 0
                    For j = 0 To iMax
                        tpMea(iCH).ch(i).iData(j) = 0
                    Next
                Next
            Next
            ' After clearing, the counter is reset to 0; the other path only advances it and
            ' leaves the data untouched.
            itMeaNum = 0
            IdxClear()
        Else
            itMeaNum = itMeaNum + 1    'increment
        End If
    End Sub
    '************************************************************************************************
    '	Name			: IdxClear
    '	Function		: IdxClear
    '	parameter		: none
    '	return			: none
    '************************************************************************************************
    Private Sub IdxClear()
        ' Both index sets, the main one and the one inside tXRange, go back to zero so drawing and
        ' paging start over.
        With tIdx
            .lDataNew = 0
            .lDataPre = 0
            .lDrawFin = 0
            .lPicPoint = 0
        End With
        With tXRange.tIdx
            .lDataNew = 0
            .lDataPre = 0
            .lDrawFin = 0
            .lPicPoint = 0
        End With
    End Sub
    '************************************************************************************************
    '	Name			: SetCtrlEnable
    '	Function		: Set control status
    '	parameter		: ByRef iCommStat As Short, ByRef bReturnLastTime As Boolean
    '	return			: none
    '************************************************************************************************
    Private miLastCommStat As Short
    ''' <summary>
    ''' Applies the enable flags from the stdGraphDef.tCtrlEnb row for iCommStat to each control,
    ''' with one flag per control group. When bCtrlEnableFixed is set, nothing changes. When
    ''' bReturnLastTime is True, the remembered state is used, and it is written back into the
    ''' caller's ByRef variable. STATDisEnableAll is never remembered, so after a temporary
    ''' disable-all, a call with bReturnLastTime True restores the state that came before it.
    ''' </summary>
    Private Sub SetCtrlEnable(ByRef iCommStat As Short, ByRef bReturnLastTime As Boolean)
        Dim i As Short
        Dim iMax As Short

        If bCtrlEnableFixed Then
            Exit Sub
        End If

        If bReturnLastTime = True Then
            iCommStat = miLastCommStat
        End If
        If iCommStat <> enumGraphCtrl.STATDisEnableAll Then
            miLastCommStat = iCommStat
        End If

        ' For example, all five zoom buttons follow CTRL_grpGraphOpearte together, and the cursor
        ' buttons and options follow CTRL_grpCursor.
        With stdGraphDef.tCtrlEnb(iCommStat)
            btnZoomX.Enabled = .obj(enmGraphCtrl.CTRL_grpGraphOpearte)
            btnZoomY.Enabled = .obj(enmGraphCtrl.CTRL_grpGraphOpearte)
            btnReduceX.Enabled = .obj(enmGraphCtrl.CTRL_grpGraphOpearte)
            btnReduceY.Enabled = .obj(enmGraphCtrl.CTRL_grpGraphOpearte)
            btnResetZoom.Enabled = .obj(enmGraphCtrl.CTRL_grpGraphOpearte)
            btnCursorVisible.Enabled = .obj(enmGraphCtrl.CTRL_grpCursor)
            btnCursorInvisible.Enabled = .obj(enmGraphCtrl.CTRL_grpCursor)
            optCursorKind(0).Enabled = .obj(enmGraphCtrl.CTRL_grpCursor)
            optCursorKind(1).Enabled = .obj(enmGraphCtrl.CTRL_grpCursor)

            btnCommStart.Enabled = .obj(enmGraphCtrl.CTRL_btnCommStart)
            btnCommStop.Enabled = .obj(enmGraphCtrl.CTRL_btnCommStop)
            btnSampleStart.Enabled = .obj(enmGraphCtrl.CTRL_btnSamplingStart)
            btnSampleStop.Enabled = .obj(enmGraphCtrl.CTRL_btnSamplingStop)

            ' The loop is bounded by cmbTrigCH, so txtTrigValue and cmbTrigEdge must have at least
            ' as many elements.
            iMax = cmbTrigCH.UBound
            For i = 0 To iMax
                cmbTrigCH(i).Enabled = .obj(enmGraphCtrl.CTRL_grpTrigJoken)
                txtTrigValue(i).Enabled = .obj(enmGraphCtrl.CTRL_grpTrigJoken)
                cmbTrigEdge(i).Enabled = .obj(enmGraphCtrl.CTRL_grpTrigJoken)
            Next
            For i = 0 To optTrigJouken.UBound
                optTrigJouken(i).Enabled = .obj(enmGraphCtrl.CTRL_grpTrigJoken)
            Next
            txtPreTrig.Enabled = .obj(enmGraphCtrl.CTRL_grpTrigJoken)

            cmbSampleMode.Enabled = .obj(enmGraphCtrl.CTRL_grpSampleSet)
            txtSampleInterval.Enabled = .obj(enmGraphCtrl.CTRL_grpSampleSet)

            btnFileRead.Enabled = .obj(enmGraphCtrl.CTRL_grpbtnFile)
            btnFileSave.Enabled = .obj(enmGraphCtrl.CTRL_grpbtnFile)

            ' Lnh@ROM WTable@WfOtHg\gpŃRgX[B
            cmbScaleAxsisX.Enabled = .obj(enmGraphCtrl.CTRL_cmbScaleX)
            cmbScaleAxsisY.Enabled = .obj(enmGraphCtrl.CTRL_cmbScaleY)
            sldAxisX.Enabled = .obj(enmGraphCtrl.CTRL_sldAxisX)
            sldAxisY.Enabled = .obj(enmGraphCtrl.CTRL_sldAxisY)

            btnExit.Enabled = .obj(enmGraphCtrl.CTRL_btnEnd)
            btnGraphClr.Enabled = .obj(enmGraphCtrl.CTRL_btnGraph)
            btnRedraw.Enabled = .obj(enmGraphCtrl.CTRL_btnGraph)
            btnGraphClr.Enabled = .obj(enmGraphCtrl.CTRL_btnGraph)
            btnCopy.Enabled = .obj(enmGraphCtrl.CTRL_btnGraph)
            flxMoni.Enabled = .obj(enmGraphCtrl.CTRL_flxMoni)
            flxSpe.Enabled = .obj(enmGraphCtrl.CTRL_flxSpe)

            cmbDrive.Enabled = .obj(enmGraphCtrl.CTRL_cmbDrive)
            txtValue.Enabled = .obj(enmGraphCtrl.CTRL_txtValue)
            btnSetDrive.Enabled = .obj(enmGraphCtrl.CTRL_btnSetDrive)
            txtSaveFileName.Enabled = .obj(enmGraphCtrl.CTRL_txtSaveFileName)
            txtSaveFolder.Enabled = .obj(enmGraphCtrl.CTRL_txtSaveFolder)
            txtSampleInterval.Enabled = .obj(enmGraphCtrl.CTRL_cmbSampleInterval)
            btnSetFolder.Enabled = .obj(enmGraphCtrl.CTRL_btnSetFolder)
            ' The drive-setting frame changes visibility only when a ROM type is set and
            ' giCommType is 2; it is hidden for ROMs that JudgeSpeRom accepts. In every other case
            ' it keeps its current visibility.
            If gsCrRomType <> "" And giCommType = 2 Then
                If JudgeSpeRom(gsCrRomType) Then
                    framDriveSetting.Visible = False
                Else
                    framDriveSetting.Visible = True
                End If
            End If

        End With
        If cmbSampleMode.Enabled Then
            ' The handler is called directly so that it runs again after the table settings above,
            ' just as it would after a user change.
            cmbSampleMode_SelectedIndexChanged(cmbSampleMode, New System.EventArgs())
        End If

        ' VLC mode hides both drive frames last, which overrides the visibility set above.
        If gbVlcMode = True Then
            framDriveSetting.Visible = False    'hide drive setting
            framDrive.Visible = False    'hide current direction
        End If
    End Sub
    ''' <summary>
    ''' Splits mi into miMoni and miSpe. Outside VLC mode, the ten-thousands part of iNum picks the
    ''' table: 0 for Moni, 1 for Spe, and other values drop the item. For example, 10023 goes to Spe
    ''' as 23. Because setCtrlData passes mi itself, the shortened number is the one setMi copies.
    ''' Afterwards, tMea is reset to a single measurement.
    ''' </summary>
    Private Function MDIcnvNum2Monitype(ByRef pmi As TYPE_MeaInfo)
        Dim iIv As Short
        Dim i As Short
        Dim iCh As Object
        Dim iIvNo As Short
        ' The counts are reset so that setMi appends from index 1 again.
        miMoni.iItems = 0
        miSpe.iItems = 0
        For i = 0 To pmi.iItems - 1
            If gbVlcMode = False Then
                iIv = pmi.iNum(i) \ 10000
                pmi.iNum(i) = pmi.iNum(i) Mod 10000
                Select Case iIv
                    Case 0
                        setMi(miMoni, i)
                    Case 1
                        setMi(miSpe, i)
                End Select
            Else
                ' In VLC mode the split is by position: items 0 to 9 go to Moni and the rest go to
                ' Spe.
                If i <= 9 Then      'vlc
                    setMi(miMoni, i)
                Else
                    setMi(miSpe, i)
                End If
            End If
        Next i
        ' Trims each array to an upper bound of iItems; index 0 stays unused.
        setMiAryNum(miMoni, miMoni.iItems)
        setMiAryNum(miSpe, miSpe.iItems)

        itMeaNum = 0
        ' tMea is reduced to one measurement, and each of its 20 channels gets 10002 samples
        ' (upper bound 10001).
        ReDim tMea(0)
        For i = 0 To tMea.GetUpperBound(0)
            tMea(i).Initialize() 'typMeasureData
        Next
        For iCh = 0 To 19
            ReDim tMea(0).ch(iCh).iData(10001)
        Next
        For iIvNo = 1 To 0
            For iCh = 0 To 19
                ReDim tMea(iIvNo).ch(iCh).iData(6000)    'Speed data ***** 
            Next
        Next
    End Function
    ''' <summary>
    ''' Appends item iIndex of mi to pmi. iItems is incremented first, so the first item lands at
    ''' index 1, the same index as its grid row. pmi's arrays must already be large enough.
    ''' </summary>
    Private Sub setMi(ByRef pmi As TYPE_MeaInfo, ByRef iIndex As Short)
        pmi.iItems = pmi.iItems + 1
        pmi.dMul(pmi.iItems) = mi.dMul(iIndex)
        pmi.iNum(pmi.iItems) = mi.iNum(iIndex)
        pmi.iGraphSave(pmi.iItems) = mi.iGraphSave(iIndex)
        pmi.iScale(pmi.iItems) = mi.iScale(iIndex)
        pmi.iSpe(pmi.iItems) = mi.iSpe(iIndex)
        pmi.sName(pmi.iItems) = mi.sName(iIndex)
        pmi.sUnit(pmi.iItems) = mi.sUnit(iIndex)
    End Sub
    ''' <summary>
    ''' dMul is sized by iIndex and the other arrays by pmi.iItems; callers pass iItems, so all the
    ''' arrays end up with the same bound.
    ''' </summary>
    Private Sub setMiAryNum(ByRef pmi As TYPE_MeaInfo, ByRef iIndex As Short)
        ReDim Preserve pmi.dMul(iIndex)
        ReDim Preserve pmi.iNum(pmi.iItems)
        ReDim Preserve pmi.iGraphSave(pmi.iItems)
        ReDim Preserve pmi.iScale(pmi.iItems)
        ReDim Preserve pmi.iSpe(pmi.iItems)
        ReDim Preserve pmi.sName(pmi.iItems)
        ReDim Preserve pmi.sUnit(pmi.iItems)
    End Sub
    '************************************************************************************************
    '	Name			: setCtrlData, setInitFlexGrid, setDataInfo
    '	Function		: set ctrl data 
    '	parameter		: none
    '	return			: none
    '************************************************************************************************
    Private Function setCtrlData() As Boolean
        ' Returns True only after setup reaches the drive combo. setDataInfo must follow
        ' setInitFlexGrid because it reads the column-4 colors set there. Names and units go into
        ' columns 1 and 3 starting at row 1.
        Dim i As Object
        Dim j As Short
        Dim comRet As frmCommu.comResult
        Dim iVar() As Short = New Short(1) {}
        Dim iVal() As Integer = New Integer(1) {}

        setCtrlData = False
        ' If no definition file matches the ROM and revision type, a message naming them is shown
        ' and the function returns False.
        If SelectDefFile(gsCrRomType, gsCrRevType) = False Then
            MsgInfomation(MakeStr(frmStrageStr(24), "Type:" & gsCrRomType & "-" & gsCrRevType, "0"))
            Exit Function
        End If
        ' All three structures receive the same list, so miMoni and miSpe start with mi's arrays
        ' before MDIcnvNum2Monitype resets their counts and refills them.
        cMDI.getMeaDataInfo(mi.iNum, mi.sName, mi.dMul, mi.iSpe, mi.iGraphSave, mi.iScale, mi.sUnit, mi.iItems)
        cMDI.getMeaDataInfo(miMoni.iNum, miMoni.sName, miMoni.dMul, miMoni.iSpe, miMoni.iGraphSave, miMoni.iScale, miMoni.sUnit, miMoni.iItems)
        cMDI.getMeaDataInfo(miSpe.iNum, miSpe.sName, miSpe.dMul, miSpe.iSpe, miSpe.iGraphSave, miSpe.iScale, miSpe.sUnit, miSpe.iItems)
        MDIcnvNum2Monitype(mi)

        setInitFlexGrid(miMoni.iItems, miSpe.iItems)
        setDataInfo()
        'initialize flxmoni header
        cFg.strAry2Flex(flxMoni, miMoni.sName, 1, 1, miMoni.iItems)
        cFg.strAry2Flex(flxMoni, miMoni.sUnit, 3, 1, miMoni.iItems)
        'initialize flxSpe header
        cFg.strAry2Flex(flxSpe, miSpe.sName, 1, 1, miSpe.iItems)
        cFg.strAry2Flex(flxSpe, miSpe.sUnit, 3, 1, miSpe.iItems)

        'read akz data
        If gbVlcMode = False Then
            'get aonotype by GetMoniData
            comRet = getAkzInfo()
            ' A communication failure skips the drive combo, the frames and the profile, and the
            ' function returns False.
            If comRet <> frmCommu.comResult.rcvack Then
                GoTo err_setCtrlData
            End If
        Else    'vlc hybrid no akz
            giAkzType = TYPE_AKZ
            giDriveModeMask = 1 'vlc
        End If
        ' The drive-mode texts come from the AKZ list, or from the AKZJ list when giAkzType is
        ' TYPE_AKZJ.
        sDriveMode = VB6.CopyArray(sDriveModeAkz)
        If giAkzType = TYPE_AKZJ Then
            sDriveMode = VB6.CopyArray(sDriveModeAkzJ)
        End If
        'setting drive mode of drive combo box
        cmbDrive.Items.Clear()
        With cmbDrive
            For i = 0 To 9
                ' Bit i + 1 of the mask decides whether entry i is offered. Each item's data is
                ' the leading character of its text converted to Short, so "3..." stores 3; that
                ' character must be a digit.
                If CmpBit(giDriveModeMask, (i + 1)) Then
                    .Items.Add(sDriveMode(i))
                    VB6.SetItemData(cmbDrive, (.Items.Count - 1), CShort(Strings.Left(sDriveMode(i), 1)))
                End If
            Next
        End With
        ' At least one entry must have been added for index 0 to exist.
        cmbDrive.SelectedIndex = 0

        setCtrlData = True
        'show sampling data on left screen
        framMoni.Visible = True
        ' The Spe frame is shown only when giSuperUser is 2; the Moni frame is always shown.
        If giSuperUser = 2 Then
            framSpe.Visible = True
        End If

        ' The visible row counts are captured after the frames are made visible.
        miDispRowsflxMoni = flxMoni.DisplayedRowCount(True)
        miDispRowsflxSpe = flxSpe.DisplayedRowCount(True)

        'load profile at first file setting
        ReadProfile()
        Exit Function
err_setCtrlData:


    End Function

    '************************************************************************************************
    '	Name			: getAkzInfo
    '	Function		: get akz type and drive mode mask
    '	parameter		: none
    '	return			: communication result
    '************************************************************************************************
    Private Function getAkzInfo() As frmCommu.comResult
        ' Reads both values with a single monitor request; the globals are updated only on rcvack,
        ' and on failure they keep their previous values.
        Dim iVar(1) As Short
        Dim iVal(1) As Integer

        iVar(0) = ADR_TYPE_ZJ
        iVar(1) = ADR_DRIVE_MODE_MASK
        getAkzInfo = CommHyb.CommGetMoniData(iVar, iVal)
        If getAkzInfo <> frmCommu.comResult.rcvack Then

        Else
            giAkzType = iVal(0)
            giDriveModeMask = iVal(1)
        End If
    End Function
    '************************************************************************************************
    '	Name			: setDataInfo
    '	Function		: set DataInfo 
    '	parameter		: none
    '	return			: none
    '************************************************************************************************
    Private Sub setDataInfo()
        ' Fills consecutive tMea(0) channels with the flagged rows in the same order the colors
        ' were given: iFlex marks the grid (0 for Moni, 1 for Spe), and the row and its column-4
        ' color are recorded. For example, flagged Moni rows 2 and 5 and Spe row 1 become ch(0),
        ' ch(1) and ch(2).
        Dim i As Short
        Dim iCnt As Short
        iCnt = 0
        For i = 1 To flxMoni.RowCount - 1
            If CmpBit(miMoni.iGraphSave(i), 2) Then
                With tMea(0).ch(iCnt)
                    .iFlex = 0
                    .iFlexRow = i
                    .lColor = cFg.getFlxCellColor(flxMoni, i, 4)
                End With
                iCnt = iCnt + 1
            End If
        Next

        For i = 1 To flxSpe.RowCount - 1
            If CmpBit(miSpe.iGraphSave(i), 2) Then
                With tMea(0).ch(iCnt)
                    .iFlex = 1
                    .iFlexRow = i
                    .lColor = cFg.getFlxCellColor(flxSpe, i, 4)
                End With
                iCnt = iCnt + 1    '2010-09-06 add
            End If
        Next
    End Sub
    '************************************************************************************************
    '	Name			: ClearPicture
    '	Function		: clear picture
    '	parameter		: none
    '	return			: none
    '************************************************************************************************
    Private Sub ClearPicture()
        ' Clears the graph bitmap to white, reattaches it to the picture control, clears both
        ' cursors and their labels, then redraws the scale lines, the scale text and the Y slider
        ' maximum.
        Dim i As Short
        picGraph.Clear(Color.White)
        picGraph_ctrl.Image = Bit_picGraph
        CursorClr(tCursor, True, 0)
        lblCursorA.Text = 0
        lblCursorB.Text = 0
        lblCursorB_A.Text = 0
        PicInfoClr()
        DrawScaleLine()
        DrawScaleStr()
        SetSldAxisYMax()
    End Sub
End Class
