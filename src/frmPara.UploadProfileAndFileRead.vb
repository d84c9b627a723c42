' Reads parameter data from a connected unit or from a saved data file into the parameter list
' `pl`, and keeps the form's settings in an INI profile. `UploadPara` calls `UploadParaInfo`
' first, which loads ranges and defaults (`UploadParaInfoRangeDefault` or
' `UploadParaInfoRangeSMD`) and labels, then selects the definition file. After that it reads each
' value and passes it to `UpdateListValue`. `ReadDefFile` fills `pl` from the definition object
' `df`, and `ReadDataFile` loads or compares a file against it. `iMin`, `iMax`, `iDefault`,
' `iType`, `sLabel`, `PARA_SIZE` and the `gsCr*` unit globals are shared by these steps, so the
' range and label uploads must run before the definition file is selected.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class frmPara
    Inherits System.Windows.Forms.Form

#Region "declare"

    '   Reading para files information

#End Region
#Region "Communication Control"
    ''' <summary>
    ''' Prepares ranges and labels for an upload and returns `rcvack` only when the definition file
    ''' for the current ROM and revision type is found. For USB, HID and VLC mode the range/default
    ''' read over the port is skipped, and the labels are still requested.
    ''' </summary>
    Private Function UploadParaInfo() As frmCommu.comResult
        UploadParaInfo = frmCommu.comResult.FAIL
        If giCommType = COMM_TYPE_USB Or giCommType = COMM_TYPE_HID Or gbVlcMode Then
        Else
            If UploadParaInfoRangeDefault() <> frmCommu.comResult.rcvack Then Exit Function
        End If

        If UploadParaInfoLabel(sLabel) <> frmCommu.comResult.rcvack Then Exit Function
        mbParaRangeEnb = True
        ' Uploaded ranges are applied to `df` only on the remaining connection types. VLC mode
        ' also turns off range display through `mbParaRangeEnb`.
        If SelectDefFile(gsCrRomType, gsCrRevType, glUnitID) = True Then
            '2015/11/5, Not display range when USB Type
            '2019/11/06 Not display range when VLC
            If giCommType = COMM_TYPE_USB Or giCommType = COMM_TYPE_HID Then
            ElseIf gbVlcMode = True Then
                mbParaRangeEnb = False
            Else
                df.SetMinMax(iMin, iMax)
            End If
            UploadParaInfo = frmCommu.comResult.rcvack
        Else
            ' With no matching definition file, the ROM and revision globals are cleared after the
            ' message.
            MsgInfomation(MakeStr(frmParaStr(59), "Type:" & gsCrRomType & "-" & gsCrRevType, "0"))
            gsCrRomType = ""
            gsCrRevType = ""
        End If
    End Function

    ''' <summary>
    ''' Fills `psLabel` with the unit's parameter labels. Labels are stored from index 1
    ''' (`psLabel(iLoop + 1)`), so the array needs an upper bound of at least `PARA_NUM`.
    ''' </summary>
    Private Function UploadParaInfoLabel(ByRef psLabel() As String) As frmCommu.comResult
        Dim iLoop As Short
        ' HID and VLC mode use no labels: every entry is blanked and success is returned without
        ' opening the port.
        If giCommType = COMM_TYPE_HID Or gbVlcMode Then
            For iLoop = 0 To UBound(psLabel)
                psLabel(iLoop) = ""
            Next iLoop
            UploadParaInfoLabel = frmCommu.comResult.rcvack
            Exit Function
        End If
        UploadParaInfoLabel = frmCommu.comResult.FAIL
        Dim com_result As frmCommu.comResult
        With frmCommu
            ' A True result from `comOpen` ends the function with the FAIL value set above.
            If .comOpen(gComPort) Then
                Exit Function
            End If
            gWaitDlg.Initialize(frmParaStr(57), tApp.PARA_NUM)
            For iLoop = 0 To tApp.PARA_NUM - 1
                com_result = CommGetParaLabel(iLoop, psLabel(iLoop + 1))
                If com_result <> frmCommu.comResult.rcvack Then Exit For
                gWaitDlg.SetProgress(iLoop)
                ' A nonzero `miState` on the wait dialog is read as a cancel and turns the result
                ' into FAIL.
                If gWaitDlg.miState <> 0 Then
                    com_result = frmCommu.comResult.FAIL
                    Exit For
                End If
            Next iLoop
        End With
        UploadParaInfoLabel = com_result
        gWaitDlg.CloseEx()
    End Function

    ''' <summary>
    ''' Reads the range table from flash as consecutive blocks and splits it into the `iMin`,
    ''' `iMax`, `iDefault` and `iType` arrays. The SMD mode takes a separate per-parameter path
    ''' instead.
    ''' </summary>
    Private Function UploadParaInfoRangeDefault() As frmCommu.comResult
        Dim iLoop As Short
        Dim com_result As frmCommu.comResult
        Dim sData As String
        Dim sCurData As Object
        Dim lFaddrPara As Long
        Dim iBlockSize As Integer

        UploadParaInfoRangeDefault = frmCommu.comResult.FAIL

        If mlCommSmde = DEF_SMDE_SMD Then
            com_result = UploadParaInfoRangeSMD()
        Else
            ' The connection type sets the flash start address, the block count and `PARA_SIZE`.
            ' For example, VLC/BLE reads 32 blocks starting at `&H8000`.
            Select Case giCommType
                Case COMM_TYPE_SUT
                    lFaddrPara = PARA_TOP
                    iBlockSize = READ_BLOCK_NUM '2012/01/23
                    PARA_SIZE = PARA_SIZE_SUT
                Case COMM_TYPE_IMS, COMM_TYPE_DPSL
                    lFaddrPara = IMS_PARA_TOP
                    iBlockSize = 41
                    PARA_SIZE = IMS_PARA_SIZE
                Case COMM_TYPE_VLC, COMM_TYPE_BLE
                    lFaddrPara = &H8000
                    iBlockSize = 32
                    PARA_SIZE = SUT_RX_PARA_SIZE
            End Select

            With frmCommu
                If .comOpen(gComPort) Then
                    Exit Function
                End If
                gWaitDlg.Initialize(frmParaStr(57), 25)

                For iLoop = 0 To iBlockSize - 1
                    ' Block `n` is read from `lFaddrPara + n * BLOCK_SIZE`, and the text of each
                    ' block is appended to `sData` in order.
                    com_result = CommReadFlashBlock(lFaddrPara + iLoop * BLOCK_SIZE, BLOCK_SIZE, sCurData, 0, False, False)
                    If com_result <> frmCommu.comResult.rcvack Then
                        GoTo Exit_Here
                    Else
                        sData = sData & sCurData
                    End If
                    gWaitDlg.SetProgress(iLoop)
                    If gWaitDlg.miState <> 0 Then
                        com_result = frmCommu.comResult.FAIL
                        GoTo Exit_Here
                    End If
                Next iLoop
                ' `PARA_SIZE / 16` gives the entry count, so each parameter takes 16 bytes of the
                ' range table. This call runs only after every block was read; a failure or cancel
                ' jumps past it, leaving the arrays as they were.
                CommFlashBuf2Ary(sData, PARA_SIZE / 16, iMin, iMax, iDefault, iType)
' Both the success path and the `GoTo` exits pass through here, so the port is closed in every
' case after a successful open.
Exit_Here:
                .comClose()
            End With
        End If

        UploadParaInfoRangeDefault = com_result
        gWaitDlg.CloseEx()
    End Function

    ''' <summary>
    ''' SMD variant: asks the unit for the range of each parameter one at a time through
    ''' `clsCommSut.ReadRange`.
    ''' </summary>
    Private Function UploadParaInfoRangeSMD() As frmCommu.comResult
        UploadParaInfoRangeSMD = frmCommu.comResult.FAIL
        Dim com_result As frmCommu.comResult
        Dim objCommSut As clsCommSut
        com_result = frmCommu.comResult.FAIL
        UploadParaInfoRangeSMD = frmCommu.comResult.FAIL
        objCommSut = New clsCommSut
        Select Case giCommType
            Case COMM_TYPE_VLC, COMM_TYPE_BLE
                PARA_SIZE = SUT_RX_PARA_SIZE
        End Select

        If frmCommu.comOpen(gComPort) Then
            Exit Function
        End If
        ' Worked example: a `PARA_SIZE` of 160 gives `lLoopTo` = 10. The arrays are then
        ' redimensioned to 0..11 and filled at 1..10, leaving index 0 unused.
        Dim lLoopTo As Integer = CInt(PARA_SIZE / 16)
        ReDim iMin(lLoopTo + 1)
        ReDim iMax(lLoopTo + 1)
        ReDim iDefault(lLoopTo + 1)
        ReDim iType(lLoopTo + 1)

        gWaitDlg.Initialize(frmParaStr(57), lLoopTo - 1)
        ' The parameter number passed to `ReadRange` is 1-based and matches the array index it
        ' fills.
        For lLoop As Integer = 1 To lLoopTo
            com_result = objCommSut.ReadRange(lLoop, False, iMin(lLoop), iMax(lLoop), iDefault(lLoop), iType(lLoop))
            If com_result <> frmCommu.comResult.rcvack Then Exit For
            gWaitDlg.SetProgress(lLoop)
            If gWaitDlg.miState <> 0 Then
                com_result = frmCommu.comResult.FAIL
                Exit For
            End If
            ' `DoEvents` lets the wait dialog process clicks, so a cancel can set `miState` during
            ' the loop.
            Application.DoEvents()
        Next lLoop
        frmCommu.comClose()

        UploadParaInfoRangeSMD = com_result
        gWaitDlg.CloseEx()
    End Function

    ''' <summary>
    ''' Full upload: loads ranges and labels, switches the unit into special mode, and reads every
    ''' definition item's value by its flash address. Each value is shown through `UpdateListValue`
    ''' and out-of-range values are counted, then special mode is left. The grid stays hidden until
    ''' the end so it is not repainted row by row.
    ''' </summary>
    Private Function UploadPara() As frmCommu.comResult
        '2008/2/15  Extend Address**************************************
        Dim sEcode As String
        Dim iFaddr As Short
        Dim lValue As Integer
        Dim lMin As Integer
        Dim lMax As Integer
        Dim sParaID As String
        '****************************************************(End)
        Dim sComment As String
        Dim dNum As Double
        Dim iBase As Short

        grdParaData.Visible = False
        grdParaData.CurrentCell = grdParaData.Item(4, 1)

        Dim iLoop, iLoopX As Short
        UploadPara = frmCommu.comResult.FAIL
        If UploadParaInfo() <> frmCommu.comResult.rcvack Then
            GoTo Err_Lbl
        End If
        grdParaData.Enabled = True
        gWaitDlg.Initialize(frmParaStr(20), df.mnItem)

        Dim lNoRange As Short
        Dim bData As Boolean
        ' After this point, errors go to `Err_Lbl`, which closes the port and the wait dialog.
        If frmCommu.comOpen(gComPort) Then
            GoTo Err_Lbl
        End If
        lNoRange = 0
        Call pl.SetRedraw(False)
        ' `bData` is set True before the mode switch so that `Err_Lbl` also tries to switch the
        ' mode back off when enabling it fails. A failure before this point leaves `bData` False,
        ' and no mode reset is sent.
        bData = True

        If CommSetSpeMode(bData) <> frmCommu.comResult.rcvack Then GoTo Err_Lbl

        For iLoop = 0 To df.mnItem - 1
            df.GetItem(iLoop, sEcode, iFaddr, sParaID, lMin, lMax, dNum, iBase, sComment)
            gWaitDlg.SetProgress(iLoop + 1)
            If CommGetParaData(iFaddr, lValue) <> frmCommu.comResult.rcvack Then GoTo Err_Lbl
            ' Raw values are 16-bit. When the item allows negatives, values above `&H7FFF` are
            ' sign-extended; for example, `&HFFFE` (65534) becomes -2.
            If lValue > &H7FFF& And lMin < 0 Then lValue -= &H10000
            'replace in /12/28, to support negative value
            If gWaitDlg.miState <> 0 Then
                GoTo Err_Lbl
            End If
            UpdateListValue(iLoop, lValue)
            ' Range is checked on the raw value, before the conversion `UpdateListValue` applies.
            ' `MARK_NORAN` flags each row outside `lMin..lMax`.
            If lValue < lMin Or lValue > lMax Then
                'MODIFY 20070802 - [ADD
                'SET MARK
                pl.SetMark(iLoop, MARK_NORAN)
                'MODIFY 20070802 - ADD]
                lNoRange = lNoRange + 1
            End If
        Next iLoop

        ' Special mode must be turned off before success is reported; a failure here still takes
        ' the error path.
        bData = False
        If CommSetSpeMode(bData) <> frmCommu.comResult.rcvack Then GoTo Err_Lbl
        UploadPara = frmCommu.comResult.rcvack
        reDrawWithReSize()
        frmCommu.comClose()
        gWaitDlg.CloseEx()

        '2009/02/02 Add
        If grdParaData.RowCount >= 2 Then
            grdParaData.CurrentCell = grdParaData.Item(3, 1)
        End If
        If lNoRange > 0 Then
            MsgWarning(MakeStr(frmParaStr(STRCORE_NOTICE_DATA_OUTOFRNG), lNoRange, "0"))
        Else
            MsgInfomation(frmParaStr(STRCORE_CONFER_NOPARAOVER))
        End If
        grdParaData.Visible = True
        Exit Function

' Error and cancel exit: closes the dialog, leaves special mode if it was entered, closes the port
' and makes the grid visible again, returning FAIL.
Err_Lbl:
        gWaitDlg.CloseEx()
        If bData Then
            bData = False
            CommSetSpeMode(bData)
        End If
        frmCommu.comClose()
        reDrawWithReSize()
        grdParaData.Visible = True
    End Function

    ''' <summary>
    ''' Spreads VLC records into parameter arrays. Each record with a nonzero `bFtype` and an
    ''' `sEcode` of four spaces holds a start number in `iWd(0)` and seven values in `iWd(1..7)`.
    ''' For example, a start of 14 fills entries 14..20, and numbers beyond the array's upper bound
    ''' are dropped.
    ''' </summary>
    Private Sub VlcAkzData2Paras(ByRef iNums() As Integer, ByRef lValues() As Integer, ByVal tData() As moduleCommVlc.typVLCdata)
        Dim iLoop As Integer
        Dim iCnt As Integer
        Dim iStart As Integer
        Dim iNum As Integer
        For iLoop = 0 To tData.GetUpperBound(0)
            If tData(iLoop).bFtype <> 0 And tData(iLoop).sEcode = "    " Then
                iStart = tData(iLoop).iWd(0)
                For iCnt = 0 To 6
                    iNum = iStart + iCnt
                    If iNum <= iNums.GetUpperBound(0) Then
                        iNums(iNum) = iNum
                        lValues(iNum) = tData(iLoop).iWd(iCnt + 1)
                    End If
                Next iCnt
            End If
        Next iLoop
    End Sub

    ''' <summary>
    ''' Same as `VlcAkzData2Paras`, but parameter numbers are offset by 100. Start 100 fills indexes
    ''' 0..6 with numbers 1..7, and numbers below 100 or past the array end are skipped.
    ''' </summary>
    Private Sub VlcSutData2Paras(ByRef iNums() As Integer, ByRef lValues() As Integer, ByVal tData() As moduleCommVlc.typVLCdata)
        Dim iLoop As Integer
        Dim iCnt As Integer
        Dim iStart As Integer
        Dim iNum As Integer
        Dim iIdx As Integer
        For iLoop = 0 To tData.GetUpperBound(0)
            If tData(iLoop).bFtype <> 0 And tData(iLoop).sEcode = "    " Then
                iStart = tData(iLoop).iWd(0)
                For iCnt = 0 To 6
                    iNum = iStart + iCnt
                    iIdx = iNum - 100
                    If 0 <= iIdx And iIdx <= iNums.GetUpperBound(0) Then
                        iNums(iIdx) = iIdx + 1
                        lValues(iIdx) = tData(iLoop).iWd(iCnt + 1)
                    End If
                Next iCnt
            End If
        Next iLoop
    End Sub

    ''' <summary>
    ''' Chooses product ID and revision from the ID prefixes, taking the first branch that matches
    ''' and falling back to `SQ09VC00`. Every branch sets revision `"1000"`. `Substring` throws when
    ''' `psProdId` has fewer than 2 characters or the last `sParaID` test reaches a string shorter
    ''' than 4.
    ''' </summary>
    Public Function setAkzSeries(ByVal sParaID As String, ByRef psProdId As String, ByRef psRev As String) As String
        If psProdId.Substring(0, 2) = "HP" Or sParaID = "SE04587" Then
            psProdId = "SM00VC00"
            psRev = "1000"
        ElseIf psProdId.Substring(0, 2) = "SE" Or sParaID = "PE00070" Or sParaID = "PE00071" Then
            psProdId = "SQ00VC00"
            psRev = "1000"
        ElseIf sParaID = "PE00776" Or sParaID = "PE00777" Or sParaID = "PE00778" Or sParaID = "PE00780" Then
            psProdId = "SQ09VC00"
            psRev = "1000"
        ElseIf sParaID.Substring(0, 4) = "SQ0A" Then
            psProdId = "SQ0AVC00"
            psRev = "1000"
        Else
            psProdId = "SQ09VC00"
            psRev = "1000"
        End If
    End Function
#End Region
#Region "Profile"
    ''' <summary>
    ''' Loads the system type options and the user's last paths, serial settings, language and form
    ''' size from the INI file in the application folder.
    ''' </summary>
    Public Function ReadProfile() As Short
        Dim sWidth As String
        Dim sHeight As String

        If Not prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) Then
            MsgFatalError("System definition file is not found.")
        End If
        ' `sTypeOption` is a `"|"`-separated list, so `"A|B"` yields two entries.
        msSelTypeArrey = Split(prof.ReadValue("system", "sTypeOption"), "|")
        msFileOpenCurDir = prof.ReadValue("user", "sFileOpenCurDir")
        msFileOpenCurFile = prof.ReadValue("user", "sFileOpenCurFile")
        msProgCurDir = prof.ReadValue("user", "sProgCurDir")
        msProgCurFile = prof.ReadValue("user", "sProgCurFile")
        ' `CInt` and `CShort` throw on blank or non-numeric text, so these keys must hold numbers.
        ' Width and height alone are checked with `IsNumeric` and left unchanged when not numeric.
        mlBaud = CInt(prof.ReadValue("user", "lBaud"))
        miBitLen = CShort(prof.ReadValue("user", "iBitLen"))
        miParity = CShort(prof.ReadValue("user", "iParity"))
        miStopBit = CShort(prof.ReadValue("user", "iStopBit"))
        miLoopback = CShort(prof.ReadValue("user", "iLoopback"))
        miFormat = CShort(prof.ReadValue("user", "iFormat"))
        miSlaveID = CShort(prof.ReadValue("user", "iSlaveID"))
        LanguageSettingNow = prof.ReadValue("user", "LanguageSetting")
        sWidth = prof.ReadValue("user", "ifrmParaWidth")
        sHeight = prof.ReadValue("user", "ifrmParaHeight")
        If IsNumeric(sWidth) Then
            Me.Width = CInt(sWidth)
        End If
        If IsNumeric(sHeight) Then
            Me.Height = CInt(sHeight)
        End If
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Saves the user keys that `ReadProfile` reads back, other than `LanguageSetting`. The system
    ''' type options are not written.
    ''' </summary>
    Public Function WriteProfile() As Object
        ' Under Mono a "/" path split at "\" leaves the folder Nothing, which the INI call cannot take.
        prof.WriteValue("user", "sFileOpenCurDir", msFileOpenCurDir & "")
        prof.WriteValue("user", "sFileOpenCurFile", msFileOpenCurFile)
        prof.WriteValue("user", "sProgCurDir", msProgCurDir)
        prof.WriteValue("user", "sProgCurFile", msProgCurFile)
        prof.WriteValue("user", "lBaud", CStr(mlBaud))
        prof.WriteValue("user", "iBitLen", CStr(miBitLen))
        prof.WriteValue("user", "iParity", CStr(miParity))
        prof.WriteValue("user", "iStopBit", CStr(miStopBit))
        prof.WriteValue("user", "iLoopback", CStr(miLoopback))
        prof.WriteValue("user", "iFormat", CStr(miFormat))
        prof.WriteValue("user", "iSlaveID", CStr(miSlaveID))
        prof.WriteValue("user", "ifrmParaWidth", CStr(Me.Width))
        prof.WriteValue("user", "ifrmParaHeight", CStr(Me.Height))
    End Function
#End Region
#Region "ReadDefFile"
    ''' <summary>
    ''' Loads the definition file for the current type into `df` and copies each item into the list
    ''' `pl`, applying `cnvSpecialDef` first.
    ''' </summary>
    Private Function ReadDefFile(ByRef sFileName As String)
        Dim sNumX As String
        Dim iFaddrX As Short
        Dim sParaIDX As String
        Dim iMinX As Integer
        Dim iMaxX As Integer
        Dim dDefaultX1 As Double
        Dim iBasePointX As Short
        Dim sCommentX As String
        Dim iLoop As Short
        Dim iLoopTo As Integer
        Dim com_result As Short

        ' Makes the application folder the current directory and drive, with the drive taken from
        ' its first character, so relative paths resolve there.
        ChDir(My.Application.Info.DirectoryPath)
        ChDrive(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 1))

        Dim sNothin As String
        sNothin = LABEL_PARA_NOTHING
        ' HID and VLC mode use the definition object's own "no label" text when matching labels.
        If giCommType = COMM_TYPE_HID Or gbVlcMode Then
            sNothin = df.getStrLabelNon()
        End If
        com_result = df.ReadFileSelItem(sFileName, sLabel, sNothin, iType)
        If com_result = tERR.ERR_FILE_NOT_FOUND Then
            MsgFatalError(MakeStr(frmParaStr(STRCORE_ERROR_DEFFILE_NOTFND), msSelType, "0"))
        ElseIf com_result = tERR.ERR_DEF_FILE_FORMAT Then
            MsgFatalError(MakeStr(frmParaStr(STRCORE_ERROR_DEFFILE_INVLD), msSelType, "0"))
        End If

        ' ROM types starting with `"EY01"` get the column conversion in `MC_EY01_cnvSpecial`
        ' before the items are copied.
        If Microsoft.VisualBasic.Left(gsCrRomType, 4) = "EY01" Then
            MC_EY01_cnvSpecial()
        End If

        'ReColor Show Property
        Dim byLenTitle As Integer
        Dim iLtiCount As Integer = 0

        ' A `Do` loop is used because `iLoopTo` and `iLoop` change when rows are deleted.
        pl.SetSize(df.mnItem)
        iLoopTo = df.mnItem - 1
        Do Until iLoop > iLoopTo
            df.GetItem(iLoop, sNumX, iFaddrX, sParaIDX, iMinX, iMaxX, dDefaultX1, iBasePointX, sCommentX)
            Call cnvSpecialDef(iLoop, sNumX, iFaddrX, sParaIDX, iMinX, iMaxX, dDefaultX1, iBasePointX, sCommentX)

            '2014/10/07  Check L&TI 2.0 format def file
            If Mid(sParaIDX, 2, 4) = "L_TI" Then
                iLtiCount += 1
                If iLtiCount >= 2 Then
                    pl.delRow(iLoop + 2)
                    df.delItem(iLoop)
                    iLoopTo = iLoopTo - 1
                    iLoop = iLoop - 1
                End If
            Else
                pl.SetItemExceptMinMax(iLoop, sNumX, iFaddrX, sParaIDX, dDefaultX1, sCommentX)
                pl.SetMinMaxMulti(iLoop, iMinX, iMaxX, dDefaultX1)
            End If
            iLoop = iLoop + 1

            'ReColor Show Property
            If byLenTitle < sNumX.Length Then byLenTitle = sNumX.Length
        Loop
    End Function
#End Region

    ''' <summary>
    ''' Tells `df.cnvSpecial` which columns to convert: 5 and 6 as others, plus 7 and 8 as sub
    ''' columns for amp ID `"RN1"`, otherwise 3 and 4.
    ''' </summary>
    Private Function MC_EY01_cnvSpecial()
        Dim iColOthr() As Integer
        Dim iColSub(1) As Integer
        ReDim iColOthr(1)
        iColOthr(0) = 5
        iColOthr(1) = 6
        If msAmpId = "RN1" Then
            iColSub(0) = 7 'Amp. ID(0-main/1-sub)
            iColSub(1) = 8 'Amp. ID(0-main/1-sub)
        Else
            iColSub(0) = 3 'Amp. ID(0-main/1-sub)
            iColSub(1) = 4 'Amp. ID(0-main/1-sub)
        End If
        df.cnvSpecial(iColOthr, iColSub)
    End Function

#Region "ReadDataFile"
    ''' <summary>
    ''' Reads a data file. With `iMode` 0 it loads the values into the list; with `iMode` 1 it
    ''' stores them as compare values and marks differences. Returns 1 when the file cannot be read
    ''' or matched to a definition.
    ''' </summary>
    Private Function ReadDataFile(ByRef sFilePath As String, ByVal iMode As Short) As Short
        Dim iLoop As Short
        Dim iIdx As Short
        Dim sEcode As String
        Dim iFaddr As Short
        Dim lValue As Integer
        Dim lMin As Integer
        Dim lMax As Integer
        Dim cntVioData As Short
        Dim sParaID As String
        Dim sComment As String
        Dim dNum As Double
        Dim iBase As Short
        Dim cntVioRange As Short
        Dim iResult As Short
        Dim iDiff As Short
        Dim sFileLabel As String
        Dim iFileMin As Short
        Dim iFileMax As Short
        Dim sInfo(14) As String
        Dim sLabelFile(1000) As String
        Dim iMinFile(1000) As Short
        Dim iMaxFile(1000) As Short

        Me.Enabled = False
        ' The form is disabled during the read so it takes no input. Result codes 1-3 each have
        ' their own warning, and any nonzero code aborts.
        iResult = pf.ReadFile(sFilePath)
        Me.Enabled = True
        Activate()
        Select Case iResult
            Case 1
                MsgWarning(frmParaStr(7))
            Case 2
                MsgWarning(frmParaStr(8))
            Case 3
                MsgWarning(frmParaStr(9))
        End Select
        If iResult <> 0 Then
            ReadDataFile = 1
            Exit Function
        End If

        ' `SerchInfoDic` fills `sInfo` with the file's unit header; failing to find it is treated
        ' like a format error.
        If pf.SerchInfoDic(sFilePath, sInfo, dicFile) = False Then
            MsgWarning(frmParaStr(8))
            ReadDataFile = 1
            Exit Function
        End If

        ' Builds lookups of label, minimum and maximum indexed by flash address, so each address
        ' in the file must lie in 0..1000.
        For iLoop = 0 To 1000
            pf.GetItem(iLoop, sEcode, iFaddr, lValue, iFileMin, iFileMax, sFileLabel)
            sLabelFile(iFaddr) = sFileLabel
            iMinFile(iFaddr) = iFileMin
            iMaxFile(iFaddr) = iFileMax
        Next iLoop

        ' Offline, the unit identity, ranges and labels come from the file header instead of a
        ' connected unit. The app number is the hex value of ROM-type characters 3-4; for example,
        ' `"1F"` gives 31.
        If gbOffLine Then
            gsCrRomType = sInfo(FILE_UNIT_INFO_ROM)
            gsCrRevType = sInfo(FILE_UNIT_INFO_REV)
            gsCrRomSum = sInfo(FILE_UNIT_INFO_SUM)
            gsCrUnitType = sInfo(FILE_UNIT_INFO_PARA)
            glUnitID = CInt(sInfo(FILE_UNIT_INFO_UnitID))
            giCrAppNum = Convert.ToInt32(Mid(sInfo(FILE_UNIT_INFO_ROM), 3, 2), 16)
            giPumpCapaL = CShort(sInfo(FILE_UNIT_INFO_PUMP_L))
            giPumpCapaH = CShort(sInfo(FILE_UNIT_INFO_PUMP_H))
            iMin = VB6.CopyArray(iMinFile)
            iMax = VB6.CopyArray(iMaxFile)
            sLabel = VB6.CopyArray(sLabelFile)
            SetAppTypeInfo()
            ' Without a matching definition file, reading stops and 1 is returned.
            If SelectDefFile(sInfo(FILE_UNIT_INFO_ROM), sInfo(FILE_UNIT_INFO_REV), glUnitID) = False Then
                MsgInfomation(MakeStr(frmParaStr(60), "Type:" & sInfo(FILE_UNIT_INFO_ROM) & "-" & sInfo(FILE_UNIT_INFO_REV), "0"))
                ReadDataFile = 1
                Exit Function
            End If
            df.SetMinMax(iMin, iMax)
        End If

        txtUnitName.Text = sInfo(FILE_UNIT_INFO_UnitName)
        txtMFG.Text = sInfo(FILE_UNIT_INFO_MFG)
        txtComment.Text = sInfo(FILE_UNIT_INFO_Comment)
        txtModel.Text = sInfo(FILE_UNIT_INFO_MODEL)
        txtModifier.Text = sInfo(FILE_UNIT_INFO_MODIFIER)
        txtOrder.Text = sInfo(FILE_UNIT_INFO_ORDER_NUM)
        txtModifierDate.Text = sInfo(FILE_UNIT_INFO_MODIFIER_DATE)
        ' Pump capacities are stored in hundredths; for example, 1250 is shown as 12.5.
        txtPumpCapaL.Text = CStr(giPumpCapaL / 100)
        txtPumpCapaH.Text = CStr(giPumpCapaH / 100)

        cntVioData = 0
        cntVioRange = 0
        iDiff = 0
        Call pl.SetRedraw(False)
        ' In load mode every value is first cleared to `Integer.MinValue`, so items the file lacks
        ' stay empty.
        If iMode = 0 Then
            For iLoop = 0 To df.mnItem - 1
                pl.SetValue(iLoop, Integer.MinValue)
            Next iLoop
        End If

        For iLoop = 0 To df.mnItem - 1
            df.GetItem(iLoop, sEcode, iFaddr, sParaID, lMin, lMax, dNum, iBase, sComment)
            ' An address whose label in the file differs from the current label is treated as
            ' missing (mark 5) instead of reading its value.
            If sLabelFile(iFaddr) <> sLabel(iFaddr) Then
                iIdx = -1
            Else
                iIdx = GetDataIndex(iFaddr, lValue)
            End If
            If iMode = 0 Then
                If iIdx < 0 Then
                    pl.SetValueMulti(iLoop, Integer.MinValue, dNum)
                    pl.SetMark(iLoop, 5)
                    cntVioData = cntVioData + 1
                Else
                    ' A nonzero return from `UpdateListValue` means the new value differs from a
                    ' loaded compare value.
                    If UpdateListValue(iLoop, lValue) <> 0 Then iDiff = iDiff + 1
                    If lValue < lMin Or lValue > lMax Then
                        pl.SetMark(iLoop, MARK_NORAN)
                        cntVioRange = cntVioRange + 1
                    End If
                End If
            Else
                If iIdx < 0 Then
                    pl.SetValueMulti(iLoop, Integer.MinValue, dNum)
                    pl.SetMark(iLoop, 5)
                    cntVioData = cntVioData + 1
                Else
                    ' Compare mode converts the file value the same way `UpdateListValue` does,
                    ' then marks 4 where it differs from the current value and clears the mark
                    ' where it matches.
                    lValue = CInt(cnvSpecialPara(iLoop, sEcode, iFaddr, sParaID, lMin, lMax, dNum, iBase, sComment, lValue))
                    If iIdx < 0 Then
                        pl.SetCmpValueMulti(iLoop, Integer.MinValue, dNum)
                        pl.SetMark(iLoop, 5)
                        cntVioData = cntVioData + 1
                    Else
                        pl.SetCmpValueMulti(iLoop, lValue, dNum)
                        If pl.GetValueMulti(iLoop, dNum) <> lValue Then
                            pl.SetMark(iLoop, 4)
                            iDiff = iDiff + 1
                        Else
                            pl.SetMark(iLoop, 0)
                        End If
                    End If
                End If
            End If
        Next iLoop

        reDrawWithReSize()
        If cntVioData > 0 Then
            MsgWarning(MakeStr(frmParaStr(10), cntVioData, "0"))
        End If
        If cntVioRange > 0 Then
            MsgWarning(MakeStr(frmParaStr(11), cntVioRange, "0"))
        End If
        If iDiff > 0 Then
            MsgInfomation(MakeStr(frmParaStr(12), iDiff, "0"))
        End If
        ' In compare mode a clean result with no differences also gets a message, so the user
        ' knows the comparison ran.
        If iMode = 1 And cntVioData = 0 And cntVioRange = 0 And iDiff = 0 Then
            MsgInfomation(frmParaStr(68))
        End If
    End Function

    ''' <summary>
    ''' Converts a raw value through `cnvSpecialPara`, writes the whole item with its value and
    ''' range into `pl`, then checks the row against its compare value. Returns 1 only when a
    ''' compare value exists and differs.
    ''' </summary>
    Private Function UpdateListValue(ByVal iIndex As Short, ByVal lValue As Integer) As Short
        Dim lCmpValue As Integer
        Dim sEcode As String
        Dim iFaddr As Short
        Dim sParaID As String
        Dim lMin As Integer
        Dim lMax As Integer
        Dim dNum As Double
        Dim iBase As Short
        Dim sComment As String

        UpdateListValue = 0
        df.GetItem(iIndex, sEcode, iFaddr, sParaID, lMin, lMax, dNum, iBase, sComment)
        lValue = CInt(cnvSpecialPara(iIndex, sEcode, iFaddr, sParaID, lMin, lMax, dNum, iBase, sComment, lValue))
        pl.SetItemAll(iIndex, sEcode, iFaddr, sParaID, lMin, lMax, dNum, iBase, sComment, lValue)
        pl.SetValueMulti(iIndex, lValue, dNum)
        pl.SetMinMaxMulti(iIndex, lMin, lMax, dNum)
        cnvSpecialParaAfter(lValue, iBase)
        lCmpValue = pl.GetCmpValueMulti(iIndex, dNum)
        ' `Integer.MinValue` means no compare value has been loaded, so the row is left unmarked.
        If lCmpValue = Integer.MinValue Then
            pl.SetMark(iIndex, 0)
        ElseIf lCmpValue <> lValue Then
            pl.SetMark(iIndex, 4)
            UpdateListValue = 1
        Else
            pl.SetMark(iIndex, 0)
        End If
    End Function
#End Region
End Class
