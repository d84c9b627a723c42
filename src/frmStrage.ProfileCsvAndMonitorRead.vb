' Keeps the storage form's settings between sessions, buffers sampled rows into numbered CSV
' files, and refreshes the monitor and special grids from the device. ReadProfile and WriteProfile
' give each row of flxMoni and then flxSpe consecutive numbered keys, so both must walk the rows
' in the same order. WriteCsvStart prepares the tCsv and tCsvUser buffers with their titles.
' WriteCsvContinue then fills each buffer and passes a full one to OutPutFile, which names the
' file from its counter. MoniDataRead reads monitor, special and extra values in that order,
' copying the monitor values so that getTargetTemp can use them after the array is reused.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Class frmStrage
    Inherits System.Windows.Forms.Form


    'Informationに保持するとConsole画面に反映されない


#Region "Profile Names"


#End Region

#Region "Save Measure Condition at close form"
    ''' <summary>
    ''' Copies the current sampling, trigger and axis-scale controls into
    ''' stdGraphDef.sSaveDataMeasure, with numeric indexes converted to text implicitly; the result
    ''' is always True.
    ''' </summary>
    Private Function SaveMeasureCondition() As Boolean

        Dim bRtn As Boolean = True

        '収録条件の保存
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_SamplingMode) = cmbSampleMode.SelectedIndex
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_SamplingInterval) = txtSampleInterval.Text

        Dim i As Short
        ' If several options were checked, the last one wins; if none is checked, the trigger-type
        ' slot keeps its old value.
        For i = 0 To optTrigJouken.UBound
            If optTrigJouken(i).Checked = True Then
                stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigType) = CStr(i)
            End If
        Next i
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigPre) = txtPreTrig.Text
        ' Index 0 of the trigger control arrays feeds the A slots and index 1 the B slots.
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigA_Ch) = CStr(cmbTrigCH(0).SelectedIndex)
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigA_Value) = txtTrigValue(0).Text
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigA_Edge) = CStr(cmbTrigEdge(0).SelectedIndex)
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigB_Ch) = CStr(cmbTrigCH(1).SelectedIndex)
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigB_Value) = txtTrigValue(1).Text
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigB_Edge) = CStr(cmbTrigEdge(1).SelectedIndex)

        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_cmbRangeX) = cmbScaleAxsisX.SelectedIndex
        stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_cmbRangeY) = cmbScaleAxsisY.SelectedIndex

        Return bRtn

    End Function
#End Region

#Region "Profile"

    '**********************************************************************************
    '   ProfileRead.
    '       Private.
    '**********************************************************************************
    Private Function ReadProfile()

        ' An error on any statement skips only that statement, so the rest of the profile still
        ' loads and the affected control keeps its current value.
        On Error Resume Next

        txtSaveFileName.Text = prof.ReadValue(PROF_ADDR, "txtSaveFileName")
        txtSaveFolder.Text = prof.ReadValue(PROF_ADDR, "txtSaveFolder")
        txtSampleInterval.Text = prof.ReadValue(PROF_ADDR, "cmbSampleInterval")
        '収録間隔は最低1秒とする
        If check_txtSampleInterval(False) = False Then
            txtSampleInterval.Text = CStr(TXT_SAMPLING_MIN)
        End If

        'Moniter
        For i As Short = 1 To flxMoni.RowCount - 1
            ' Row 0 is skipped; monitor row i uses key PROF_KEY_DISP & i.
            Dim strKey As String = PROF_KEY_DISP & CStr(i)
            Dim iRet As Short = prof.ReadValue(PROF_ADDR, strKey)
            ' The Short flag and the Boolean are combined bitwise, with True acting as -1; for
            ' example 1 And -1 = 1 shows the picture, while a False colour test gives 0 and leaves
            ' column 5 alone.
            If iRet And CBool(cFg.getFlxCellColor(flxMoni, i, 4)) Then
                flxMoni.Item(5, i).Value = imgList.Images(0)
            End If
        Next

        'Special
        For i As Short = 1 To flxSpe.RowCount - 1

            ' Special rows continue the monitor numbering; if flxMoni.RowCount is 5, monitor keys
            ' run 1 to 4 and special row 1 uses key 5.
            Dim strKey As String = PROF_KEY_DISP & CStr(i + flxMoni.RowCount - 1)
            Dim iRet As Short = prof.ReadValue(PROF_ADDR, strKey)

            If iRet And CBool(cFg.getFlxCellColor(flxSpe, i, 4)) Then
                flxSpe.Item(5, i).Value = imgList.Images(0)
            End If
        Next

    End Function

    '**********************************************************************************
    '   ProfileWrite.
    '       Private.
    '**********************************************************************************
    Private Function WriteProfile()

        ' These key names must match the ones ReadProfile reads; the interval text is stored under
        ' "cmbSampleInterval".
        prof.WriteValue(PROF_ADDR, "txtSaveFileName", txtSaveFileName.Text)
        prof.WriteValue(PROF_ADDR, "txtSaveFolder", txtSaveFolder.Text)
        prof.WriteValue(PROF_ADDR, "cmbSampleInterval", txtSampleInterval.Text)
        prof.WriteValue(PROF_ADDR, "cmbScaleAxsisX", cmbScaleAxsisX.SelectedIndex)
        prof.WriteValue(PROF_ADDR, "cmbScaleAxsisY", cmbScaleAxsisY.SelectedIndex)


        For i As Short = 1 To flxMoni.RowCount - 1
            ' Stores 1 when column 5 holds a picture and 0 otherwise, which is the flag
            ' ReadProfile tests.
            Dim lngExistPic As Short = 0
            If cFg.existCellPicture(flxMoni, i, 5) Then
                lngExistPic = 1
            End If
            Dim strKey As String = PROF_KEY_DISP & CStr(i)
            prof.WriteValue(PROF_ADDR, strKey, lngExistPic)
        Next

        For i As Short = 1 To flxSpe.RowCount - 1
            Dim lngExistPic As Short = 0
            If cFg.existCellPicture(flxSpe, i, 5) Then
                lngExistPic = 1
            End If
            ' Uses the same offset as ReadProfile, so keys line up only if both grids have the
            ' same row counts when written and when read.
            Dim strKey As String = PROF_KEY_DISP & CStr(i + flxMoni.RowCount - 1)
            prof.WriteValue(PROF_ADDR, strKey, lngExistPic)
        Next

        ' Form size goes to the "user" section, not PROF_ADDR.
        WriteProfileForm()
    End Function

    '**********************************************************************************
    '   WriteProfileForm.
    '       Private. Write profile only form
    '**********************************************************************************
    Private Function WriteProfileForm()

        prof.WriteValue("user", "ifrmStrageWidth", CStr(Me.Width))

        prof.WriteValue("user", "ifrmStrageHeight", CStr(Me.Height))

    End Function

#End Region

#Region "CSV File Operation"

    '**********************************************************************************
    '   csv file write  (Start Measurement)
    '**********************************************************************************
    Public Function WriteCsvStart()
        ' Builds the base path, adding a backslash only when the folder lacks one; for example
        ' "data" and "log" give "data\log". OutPutFile later appends the three-digit file number
        ' and the extension.
        Dim strFileName As String = ""
        strFileName = txtSaveFolder.Text
        If Microsoft.VisualBasic.Right(txtSaveFolder.Text, 1) <> "\" Then
            strFileName = strFileName & "\"
        End If
        strFileName = strFileName & txtSaveFileName.Text

        glDataCount = 0

        'csv file write title use when file is exist
        With tCsv
            ' Zero counters make the first WriteCsvContinue call start a buffer without flushing a
            ' file.
            .lFileNum = 0
            .lDataNum = 0
            ' The tCsv title includes the special columns, while tCsvUser's title has only the
            ' monitor columns; the two buffers share the base name and differ by extension.
            .sTitleAry = getFlexColData2Str(1, True)
            .sTitleAry = addSaveDataTitle(.sTitleAry)
            .sFileName = strFileName
            .sFileExt = FILE_EXTENDED
        End With
        With tCsvUser
            .lFileNum = 0
            .lDataNum = 0
            .sTitleAry = getFlexColData2Str(1, False)
            .sTitleAry = addSaveDataTitle(.sTitleAry)
            .sFileName = strFileName
            .sFileExt = FILE_EXTENDED_USER
        End With
    End Function

    ''' <summary>
    ''' iCol 1 yields a header starting with "Date" and "Time", and iCol 2 yields today's date and
    ''' time; any other value has no prefix. Each monitor item, and each special item when bSpeMode
    ''' is set, is appended only when CmpBit(iGraphSave(i), 1) holds. Unset strMoni and strSpe
    ''' concatenate as empty strings.
    ''' </summary>
    Public Function getFlexColData2Str(ByRef iCol As Short, ByRef bSpeMode As Boolean) As String
        Dim strMoni As String
        Dim strSpe As String
        Dim i As Short

        Select Case iCol
            Case 1
                getFlexColData2Str = "Date" & msDelimiter & "Time" & msDelimiter
            Case 2
                getFlexColData2Str = Today & msDelimiter & TimeOfDay & msDelimiter
        End Select

        'モニタ
        For i = 1 To miMoni.iItems
            If CmpBit(miMoni.iGraphSave(i), 1) Then
                strMoni = strMoni & cFg.getRowAry2Str(flxMoni, iCol, i, i)
            End If
        Next i

        If bSpeMode Then
            For i = 1 To miSpe.iItems
                If CmpBit(miSpe.iGraphSave(i), 1) Then
                    strSpe = strSpe & cFg.getRowAry2Str(flxSpe, iCol, i, i)
                End If
            Next i
        End If

        getFlexColData2Str = getFlexColData2Str & strMoni & strSpe
    End Function
#End Region

    ''' <summary>
    ''' If the save folder is missing, sampling stops, a message is shown and nothing is written.
    ''' Otherwise the file name is sFileName plus lFileNum as three digits plus sFileExt, so
    ''' lFileNum 1 gives "log001" plus the extension. Rows already end in vbCrLf and are joined with
    ''' a space.
    ''' </summary>
    Private Function OutPutFile(ByRef ptCsv As typCsv)

        If Not ExistFolder(txtSaveFolder.Text) Then
            Call SampleStop()
            Call MsgInfomation(frmStrageStr(38))
        Else

            Dim iFileNum As Integer = FreeFile()
            Dim strFileName As String = ptCsv.sFileName & VB6.Format(ptCsv.lFileNum, "000") & ptCsv.sFileExt
            Dim strFileData As String = Join(ptCsv.sFileDatas, " ")

            Dim utf16Buf() As Byte

            ' An empty join produces a one-byte buffer instead of calling GetBytes.
            If strFileData = Nothing Then
                ReDim utf16Buf(0)
            Else
                utf16Buf = System.Text.Encoding.Unicode.GetBytes(strFileData)
            End If

            ' The FILE_EXTENDED file is deleted and rewritten as raw UTF-16 bytes in Binary mode.
            ' The user file is written as text in Output mode, where PrintLine adds one more line
            ' end.
            If ptCsv.sFileExt = FILE_EXTENDED Then

                System.IO.File.Delete(strFileName)
                FileOpen(iFileNum, strFileName, OpenMode.Binary)
                FilePut(iFileNum, utf16Buf, -1)
                FileClose(iFileNum)

            Else

                FileOpen(iFileNum, strFileName, OpenMode.Output)
                PrintLine(iFileNum, strFileData)
                FileClose(iFileNum)

            End If

        End If

    End Function
    ''' <summary>
    ''' Each buffer holds the title in slot 0 and then 6399 data rows. When lDataNum wraps to 0, the
    ''' next call writes out the full buffer as file lFileNum and starts a new one. For example, the
    ''' first call creates buffer 1 with its row. The call after row 6399 writes file "001" and
    ''' starts buffer 2 with row 6400.
    ''' </summary>
    Friend Function WriteCsvContinue(ByRef sValueAry As String, ByRef ptCsv As typCsv) As Boolean

        On Error GoTo ErrTrap

        ' A zero lDataNum means this is either the first call or the previous buffer just filled;
        ' lFileNum tells the two cases apart.
        If ptCsv.lDataNum = 0 Then
            '書き込み先が０にもどった時

            If ptCsv.lFileNum <> 0 Then
                '１ファイル目が作られていない場合はなにもしない

                Dim strFileData As String = Join(ptCsv.sFileDatas, " ")


                ' The flush must come before the ReDim below, which discards the filled rows.
                OutPutFile(ptCsv)


                'ここでファイルセーブする

            End If

            ptCsv.lDataNum = 0
            ' Slots 0 to 6400 are allocated, but lDataNum wraps at 6400, so slot 6400 is never
            ' filled.
            ReDim ptCsv.sFileDatas(6400)
            ptCsv.sFileDatas(ptCsv.lDataNum) = ptCsv.sTitleAry & vbCrLf

            ptCsv.lDataNum = ptCsv.lDataNum + 1
            ptCsv.lFileNum = ptCsv.lFileNum + 1

            ' When the counter reaches 1000, after file 999 has been flushed, the current row is
            ' dropped and sampling stops.
            If ptCsv.lFileNum < 1000 Then
                '128Mbyte超過で停止
            Else
                GoTo StopSample
            End If

        End If
        '書き込む
        ptCsv.sFileDatas(ptCsv.lDataNum) = sValueAry & vbCrLf
        ptCsv.lDataNum = ptCsv.lDataNum + 1


        If ptCsv.lDataNum = 6400 Then
            ptCsv.lDataNum = 0
        End If

        ' Returning here keeps a normal call from falling into the StopSample code.
        Return True

StopSample:
        WriteCsvContinue = True


        '収録を停止する
        Call SampleStop()

        Exit Function

ErrTrap:
        Dim FILE_NUM As Object

        ' Any runtime error in the buffering or flush makes the call return False.
        WriteCsvContinue = False
        If Not IsNothing(FILE_NUM) Then FILE_NUM.Close()
        Exit Function
    End Function


    ''' <summary>
    ''' Writes the string as UTF-16 bytes at the current position. Unlike OutPutFile, it does not
    ''' delete an existing file, and Binary mode does not truncate it.
    ''' </summary>
    Private Sub FileSaveTxt2Bin(ByRef sFileName As String, ByRef sStr As String)

        Dim utf16Buf() As Byte = System.Text.Encoding.Unicode.GetBytes(sStr)
        Dim iFileNum As Integer = FreeFile()


        FileOpen(iFileNum, sFileName, OpenMode.Binary)
        FilePut(iFileNum, utf16Buf, -1)
        FileClose(iFileNum)

    End Sub

#Region "Drive Data"

    ''' <summary>
    ''' Puts each device address at its MONI_E_* slot so that values read through giMoni come back
    ''' at those same indexes, which MoniDataRead relies on.
    ''' </summary>
    Private Sub setInitMoniElse()
        giMoni(MONI_E_ALM1) = ADR_ALM1
        giMoni(MONI_E_ALM2) = ADR_ALM2
        giMoni(MONI_E_DRIVE_MODE) = ADR_DRIVE_MODE
        giMoni(MONI_E_DRIVE_VALUE_FIX) = ADR_DRIVE_VALUE_FIX
        giMoni(MONI_E_DRIVE_VALUE_OFFSET) = ADR_DRIVE_VALUE_OFFSET
        giMoni(MONI_E_DRIVE_VALUE_PER) = ADR_DRIVE_VALUE_PER
        giMoni(MONI_E_DRIVE_MODE_MASK) = ADR_DRIVE_MODE_MASK
        giMoni(MONI_E_DRIVE_VALUE_WAIT) = ADR_DRIVE_VALUE_WAIT

    End Sub

#End Region

    Private Function getMoniElse(ByRef iMoni() As Short, ByRef lValue() As Integer) As frmCommu.comResult
        getMoniElse = CommGetMoniData(iMoni, lValue)
    End Function

    ''' <summary>
    ''' Reads the single ADR_TYPE_ZJ value; iAkzJ is assigned whatever the communication result was.
    ''' </summary>
    Private Function getCommAkzJ(ByRef iAkzJ As Object) As frmCommu.comResult
        Dim icArry(0) As Short
        Dim lcValue(0) As Integer

        icArry(0) = ADR_TYPE_ZJ

        getCommAkzJ = CommGetMoniData(icArry, lcValue)

        iAkzJ = lcValue(0)

    End Function

#Region "Writer"


    '2009/10/12
    Private Function WritePara() As frmCommu.comResult

        ' Performs three writes in order: mode, value at that mode's address, then CommSetSum. The
        ' first write that is not acknowledged returns FAIL, and earlier writes stay on the
        ' device. rcvack is returned only after all three succeed.
        WritePara = frmCommu.comResult.FAIL
        Dim iMode As Integer
        ' The mode comes from the selected entry's item data, not from its index.
        iMode = VB6.GetItemData(cmbDrive, cmbDrive.SelectedIndex)

        If CommSetParaData(ADR_EE_DRIVE_MODE, iMode) = frmCommu.comResult.rcvack Then
        Else
            Exit Function
        End If

        Dim lSet As Integer
        ' Converts the display value to device units; for example "12.5" with dFig 0.5 gives 25.
        ' CDbl throws on non-numeric text.
        lSet = CInt(CDbl(txtValue.Text) / tDriveInfo(iMode).dFig)

        If CommSetParaData(tDriveInfo(iMode).iAdrEE, lSet) = frmCommu.comResult.rcvack Then
        Else
            Exit Function
        End If

        If CommSetSum(ADR_EE_DRIVE_MODE, giCrAppNum) = frmCommu.comResult.rcvack Then
        Else
            Exit Function
        End If

        WritePara = frmCommu.comResult.rcvack

    End Function

#End Region

#Region "Moni Reader"

    ''' <summary>
    ''' モニター
    ''' </summary>
    Private Function MoniDataReadVlc() As frmCommu.comResult

        ' Reads buffered records through cVlc.readBuf, and the code treats -1 as success. Any
        ' record whose bFtype differs from miFtype turns the read into a failure, and the grids
        ' are then filled with zeros. The result is rcvack in every case.
        Dim lValue(100) As Integer
        Dim sstr() As String
        Dim udtVlc() As typVLCdata
        Dim wStatus(100) As Integer

        On Error Resume Next

        Dim Ret As Integer = cVlc.readBuf(udtVlc)

        ' A Nothing buffer skips the type check and leaves Ret as returned.
        If Not IsNothing(udtVlc) Then

            For i As Short = 0 To udtVlc.GetUpperBound(0)
                If Not udtVlc(i).bFtype = miFtype Then
                    Ret = 0
                    Exit For
                End If
            Next
        End If

        If Ret = -1 Then
            VlcStateDisp(1)
            With miMoni
                ' lValue is reused for the special set, so the monitor values are overwritten
                ' after they are shown.
                cVlc.Vlc2Data(udtVlc, .iNum, .iScale, .iSpe, lValue)
            End With
            sstr = cnvData2Str(lValue, miMoni)


            'とりあえず、手抜き
            cFg.strAry2Flex(flxMoni, sstr, 2, 1, miMoni.iItems)


            With miSpe
                cVlc.Vlc2Data(udtVlc, .iNum, .iScale, .iSpe, lValue)
            End With
            sstr = cnvData2Str(lValue, miSpe)

            cFg.strAry2Flex(flxSpe, sstr, 2, 1, miSpe.iItems)

        Else
            VlcStateDisp(2)

            ' Zeros are stored through implicit conversion to "0"; the array holds iItems + 1
            ' entries.
            ReDim sstr(miMoni.iItems)

            For iT As Short = 0 To miMoni.iItems
                sstr(iT) = 0
            Next

            cFg.strAry2Flex(flxMoni, sstr, 2, 1, miMoni.iItems)

            ReDim sstr(miSpe.iItems)
            For iT As Short = 0 To miSpe.iItems
                sstr(iT) = 0
            Next

            cFg.strAry2Flex(flxSpe, sstr, 2, 1, miSpe.iItems)
        End If

        Return frmCommu.comResult.rcvack

    End Function

    ''' <summary>
    ''' モニター
    ''' </summary>
    Private Function MoniDataRead() As frmCommu.comResult
        ' Reads monitor, special and extra values in sequence. A failed read jumps to ErrTrap and
        ' returns FAIL, leaving any grids already updated as they are.
        Dim lValue(100) As Integer

        On Error Resume Next
        Dim Ret As Short

        Dim sstr() As String
        Dim iDriveMode As Short
        Dim wStatus As Short
        Ret = CommGetMoniData(miMoni.iNum, lValue)
        If Ret = frmCommu.comResult.rcvack Then
        Else
            GoTo ErrTrap
        End If

        sstr = cnvData2Str(lValue, miMoni)


        'とりあえず、手抜き
        cFg.strAry2Flex(flxMoni, sstr, 2, 1, miMoni.iItems)

        Dim lMoni() As Integer

        ' The monitor values are copied before lValue is reused, for getTargetTemp below.
        lMoni = VB6.CopyArray(lValue)

        Ret = CommGetMoniData(miSpe.iNum, lValue)
        If Ret = frmCommu.comResult.rcvack Then
        Else
            GoTo ErrTrap
        End If

        sstr = cnvData2Str(lValue, miSpe)


        cFg.strAry2Flex(flxSpe, sstr, 2, 1, miSpe.iItems)

        ' giMoni uses the layout from setInitMoniElse, so lValue is indexed with the MONI_E_*
        ' constants.
        Ret = getMoniElse(giMoni, lValue)

        If Ret = frmCommu.comResult.rcvack Then
        Else
            GoTo ErrTrap
        End If
        lblDrive.Text = sDriveMode(lValue(MONI_E_DRIVE_MODE))
        ' The tDriveInfo index is the first character of the mode label; a label starting with "3"
        ' selects tDriveInfo(3).
        iDriveMode = CShort(Microsoft.VisualBasic.Left(sDriveMode(lValue(MONI_E_DRIVE_MODE)), 1))
        With tDriveInfo(iDriveMode)
            lblValueNow.Text = lValue(.iMoniNum) * .dFig
            lblDriveUnitNow.Text = .sUnit
            dTargetTemp = getTargetTemp(lValue(MONI_E_DRIVE_MODE), lValue(.iMoniNum), lMoni, .dFig)
            lblTargetAbsValue.Text = dTargetTemp
            lblTargetAbsUnit.Text = lblDriveUnitNow.Text
        End With


        ' A nonzero ALM1 takes precedence over ALM2.
        wStatus = CShort(lValue(MONI_E_ALM2))
        If lValue(MONI_E_ALM1) <> 0 Then
            wStatus = CShort(lValue(MONI_E_ALM1))
        End If

        lblAlarm.Text = cAlarmDef.getTypeAlarmAkz(giCrAppNum, gsCrRevType, wStatus)
        ' For app numbers 10 to 12, a 10-character text keeps characters 0 to 1 and 5 to 8. App 9
        ' and all other apps are left unchanged.
        Select Case giCrAppNum
            Case 9
            Case 10 To 12
                'CTRLとHEATの文字数に差異があるため
                lblAlarm.Text = lblAlarm.Text.Substring(0, 2) & lblAlarm.Text.Substring(5, lblAlarm.Text.Length - 1 - 5)
        End Select


        ' At this point Ret holds the acknowledged result of the third read.
        Return Ret

ErrTrap:
        Return frmCommu.comResult.FAIL

    End Function
    ''' <summary>
    ''' The setpoint is scaled by dFig. Modes 3, 5 and 8 add monitor value 3, modes 4 and 6 add
    ''' value 1, and mode 7 adds value 4. For example, mode 4 with setpoint 50, lMoniValue(1) 200
    ''' and dFig 0.1 gives 5 + 20 = 25. Modes 0 to 8 are then clamped to TEMP_ABS_MIN..TEMP_ABS_MAX,
    ''' mode 9 is not clamped, and other modes return 0.
    ''' </summary>
    Private Function getTargetTemp(ByRef lMode As Integer, ByRef lSetTemp As Integer, ByRef lMoniValue() As Integer, ByRef dFig As Double) As Double
        Dim dTemp As Double = lSetTemp * dFig

        Select Case lMode
            Case 0 To 2
                getTargetTemp = dTemp
            Case 3
                getTargetTemp = dTemp + lMoniValue(3) * dFig
            Case 4
                getTargetTemp = dTemp + lMoniValue(1) * dFig
            Case 5
                getTargetTemp = dTemp + lMoniValue(3) * dFig
            Case 6
                getTargetTemp = dTemp + lMoniValue(1) * dFig
            Case 7
                getTargetTemp = dTemp + lMoniValue(4) * dFig
            Case 8
                getTargetTemp = dTemp + lMoniValue(3) * dFig
            Case 9
                getTargetTemp = dTemp

        End Select

        Select Case lMode
            Case 0 To 8
                If getTargetTemp < TEMP_ABS_MIN Then
                    getTargetTemp = TEMP_ABS_MIN
                End If
                If TEMP_ABS_MAX < getTargetTemp Then
                    getTargetTemp = TEMP_ABS_MAX
                End If
        End Select

    End Function

    ''' <summary>
    ''' Formats items 1 to iItems by their iSpe code, leaving index 0 empty; iItems must stay at or
    ''' below 100. Code 1 gives two decimals, so 1234 becomes "12.34", or the revision prefix when
    ''' giCrAppNum is 0. Code 2 gives hex, so 255 becomes "FF". Any other code gives the value times
    ''' dMul.
    ''' </summary>
    Private Function cnvData2Str(ByRef lData() As Integer, ByRef pmi As TYPE_MeaInfo) As String()
        Dim strWork(100) As String
        Dim dTemp As Double
        For i As Short = 1 To pmi.iItems

            Select Case pmi.iSpe(i)
                Case 1
                    If giCrAppNum = 0 Then
                        strWork(i) = Microsoft.VisualBasic.Left(gsCrRevType, 2)
                    Else
                        strWork(i) = CStr(lData(i) \ 100) & "." & Microsoft.VisualBasic.Right("00" & CStr(lData(i) Mod 100), 2)
                    End If
                Case 2
                    strWork(i) = Hex(lData(i))
                Case 3  'Alarm
                    strWork(i) = cAlarmDef.getTypeAlarmAkz(giCrAppNum, gsCrRevType, CShort(lData(i))).Substring(0, 2)  '2010/11/24 第２アラームの比較でOFF/LCのみ返す様に変更
                Case 4
                    strWork(i) = convData2hm(lData(i))
                Case 5
                    strWork(i) = convData2ms(lData(i))
                Case Else
                    dTemp = lData(i) * pmi.dMul(i)
                    strWork(i) = CStr(dTemp)
            End Select
        Next i

        Return VB6.CopyArray(strWork)
    End Function

#End Region

    ''' <summary>
    ''' Raises the slider whose TabIndex equals miFocus by LargeChange, capped at Maximum -
    ''' LargeChange + 1. With Maximum 100 and LargeChange 10, the cap is 91, so 85 becomes 91.
    ''' </summary>
    Public Function Form_WheelUp()
        With sldAxisX
            If miFocus = .TabIndex Then
                If .Value + .LargeChange > .Maximum - .LargeChange + 1 Then
                    .Value = .Maximum - .LargeChange + 1
                Else
                    .Value = .Value + .LargeChange
                End If
            End If
        End With
        With sldAxisY
            If miFocus = .TabIndex Then
                If .Value + .LargeChange > .Maximum - .LargeChange + 1 Then
                    .Value = .Maximum - .LargeChange + 1
                Else
                    .Value = .Value + .LargeChange
                End If
            End If
        End With
        Debug.Print("Strage Wheel Up")
    End Function

    ''' <summary>
    ''' Lowers the focused slider by LargeChange, clamped at Minimum; 5 with LargeChange 10 and
    ''' Minimum 0 becomes 0.
    ''' </summary>
    Public Function Form_WheelDown()
        With sldAxisX
            If miFocus = .TabIndex Then
                If .Value - .LargeChange < .Minimum Then
                    .Value = .Minimum
                Else
                    .Value = .Value - .LargeChange
                End If
            End If
        End With
        With sldAxisY
            If miFocus = .TabIndex Then
                If .Value - .LargeChange < .Minimum Then
                    .Value = .Minimum
                Else
                    .Value = .Value - .LargeChange
                End If
            End If
        End With
        Debug.Print("Strage Wheel Down")
    End Function

End Class
