' Reads a drive log and saves it as a CSV file or as an Excel sheet with a chart. The log comes
' from the serial port, or from an array filled by VclGetDrive when gbVlcMode is set, and is
' decoded into the shared lAryTime and lMeaData arrays. Each record is four 16-bit words: time, a
' value for column 0, a word split into low and high bytes for columns 1 and 2, and a value for
' column 3. Flash records fill up to six blocks of 256 records, and the EEP records are appended
' right after the last flash record, so iLastRec ends up as the index of the final record.
' setAryNum and setMeaInfo size the arrays and build the header text for the model named by the
' first four characters of gsCrRomType, and they must agree on the bounds. Both read commands
' disable the form, use the shared gWaitDlg and frmCommu port, and on every exit close both and
' re-enable the form.
Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmAlarm
    Inherits System.Windows.Forms.Form



    '起動情報
    Dim q As String

    ''' <summary>
    ''' Sizes the shared arrays for the model. VB upper bounds are inclusive, so MEA_SETTING_MAX = 4
    ''' gives five setting rows, and MEA_DATA_NUM = 7 - 1 gives seven data columns, 0 to 6.
    ''' </summary>
    Private Sub setAryNum()
        Select Case VB.Left(gsCrRomType, 4)
            Case "EY01", "EY10"
                MEA_SETTING_MAX = 4
                MEA_DATA_NUM = 7 - 1
            Case "EY04"
                ' EY04 needs two more setting rows, indexes 5 and 6, which setMeaInfo fills with
                ' PMAX and QMAX. It also needs one more data column than the other models.
                MEA_SETTING_MAX = 6
                MEA_DATA_NUM = 8 - 1
            Case "EY06"
                MEA_SETTING_MAX = 4
                MEA_DATA_NUM = 7 - 1
            ' Unknown models fall back to the same sizes as EY01.
            Case Else
                MEA_SETTING_MAX = 4
                MEA_DATA_NUM = 7 - 1
        End Select

        ReDim sMeaSetting(MEA_SETTING_MAX, 0)
        ReDim lMeaData(250 - 1, MEA_DATA_NUM)
        ' There is one more name column than data columns because column 0 holds the time label
        ' and data column n is titled in column n + 1.
        ReDim sDataName(0, MEA_DATA_NUM + 1)
        ReDim iFlashBuf(FLASH_SIZE_WD - 1, 0)
        ReDim lAryTime(250 - 1, 0)
    End Sub

    ''' <summary>
    ''' Builds the header lines in sMeaSetting and the column titles in sDataName from words in
    ''' iFlashBuf. It relies on setAryNum having sized both arrays for the same gsCrRomType;
    ''' otherwise the EY04 setting rows 5 and 6 and name column 8 would fall outside the bounds.
    ''' </summary>
    Private Sub setMeaInfo()
        Dim iTemp As Integer
        iTemp = iFlashBuf(AUTO_ADR_ALARM_NAME, 0)
        ' The alarm word may be stored negative, and its magnitude is what CommGetAlarmName
        ' receives.
        If iFlashBuf(AUTO_ADR_ALARM_NAME, 0) < 0 Then
            iTemp = -iFlashBuf(AUTO_ADR_ALARM_NAME, 0)
        End If
        sMeaSetting(0, 0) = "Alarm: " + CommGetAlarmName(iTemp)
        sMeaSetting(1, 0) = frmAlarmStr(12) + ": " + CStr(iFlashBuf(AUTO_ADR_B_CN, 0))
        sMeaSetting(2, 0) = "SamplingTime[ms]: " + CStr(iFlashBuf(AUTO_ADR_CYCLE, 0))
        ' The word is masked to its low 16 bits and then multiplied by 100, so a stored 50 shows
        ' as 5000.
        sMeaSetting(3, 0) = frmAlarmStr(20) + ": " + CStr((iFlashBuf(AUTO_ADR_A_REV, 0) And &HFFFF&) * 100)
        Dim iTime As Integer
        ' The same 16-bit mask applies here, and the stored count is in 5-second units.
        iTime = iFlashBuf(AUTO_ADR_A_TIME, 0) And &HFFFF&      '5s
        iTime = iTime * 5                           '[s]
        ' Splits the seconds into hours, two-digit minutes and two-digit seconds. A count of 1000
        ' is 5000 s, which shows as 1h23m20s.
        sMeaSetting(4, 0) = frmAlarmStr(21) + ": " + CStr(iTime \ 3600) + "h" + VB6.Format((iTime Mod 3600) \ 60, "00") + "m" + VB6.Format(iTime Mod 60, "00") + "s"

        ' Each title is prefixed with the value of a flash name word, and several columns reuse
        ' the NAME4 or NAME2 word. Models outside these three cases get no column titles.
        Select Case VB.Left(gsCrRomType, 4)
            Case "EY01", "EY10"
                sDataName(0, 0) = "Time[ms]"
                sDataName(0, 1) = iFlashBuf(AUTO_ADR_DATA_NAME1, 0) & ":Rotation speed[min-1]"
                sDataName(0, 2) = iFlashBuf(AUTO_ADR_DATA_NAME2, 0) & ":Speed command to base[min-1]"
                sDataName(0, 3) = iFlashBuf(AUTO_ADR_DATA_NAME3, 0) & ":Current of q axis[0.1Apeak]"
                sDataName(0, 4) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Pressure[0.1MPa]"
                sDataName(0, 5) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":PQ number"
                sDataName(0, 6) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Pump double"
                sDataName(0, 7) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Alarm"

            Case "EY04"
                sMeaSetting(5, 0) = "PMAX: " + CStr(iFlashBuf(INJ_AUTO_ADR_PMAX, 0))
                sMeaSetting(6, 0) = "QMAX: " + CStr(iFlashBuf(INJ_AUTO_ADR_QMAX, 0))
                sDataName(0, 0) = "Time[ms]"

                sDataName(0, 1) = iFlashBuf(AUTO_ADR_DATA_NAME1, 0) & ":Rotation speed[min-1]"
                sDataName(0, 2) = iFlashBuf(AUTO_ADR_DATA_NAME2, 0) & ":Pressure command[0.1V]"
                sDataName(0, 3) = iFlashBuf(AUTO_ADR_DATA_NAME2, 0) & ":Flow command[0.1V]"
                sDataName(0, 4) = iFlashBuf(AUTO_ADR_DATA_NAME3, 0) & ":Current of q axis[0.1Apeak]"
                sDataName(0, 5) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Pressure[0.1MPa]"
                sDataName(0, 6) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":PQ number"
                sDataName(0, 7) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Pump double"
                sDataName(0, 8) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Alarm"

            Case "EY06"
                sDataName(0, 0) = "Time[ms]"

                sDataName(0, 1) = iFlashBuf(AUTO_ADR_DATA_NAME1, 0) & ":Rotation speed[min-1]"
                sDataName(0, 2) = iFlashBuf(AUTO_ADR_DATA_NAME2, 0) & ":DC voltage[V]"
                sDataName(0, 3) = iFlashBuf(AUTO_ADR_DATA_NAME3, 0) & ":current dq axis[0.01Arms]"
                sDataName(0, 4) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Pressure[0.1MPa]"
                sDataName(0, 5) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":step out FB"
                sDataName(0, 6) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":step out load angle"
                sDataName(0, 7) = iFlashBuf(AUTO_ADR_DATA_NAME4, 0) & ":Alarm"

        End Select
    End Sub

    ''' <summary>
    ''' Fills lAryTime and lMeaData from the array VclGetDrive fills, without using the serial port.
    ''' Row 0 of iFlashVlc is a header holding the last used page, the line count of that page, the
    ''' EEP record count and the EEP records. Rows 1 to 6 hold pages 0 to 5, four words per record.
    ''' On return, iTop is the first index after the flash records, which is where the EEP records
    ''' start. iEepNum is the EEP count minus one, so iTop + iEepNum is the last record index.
    ''' </summary>
    Private Sub VlcGetDriveData(ByRef iFlashVlc(,) As Integer, ByRef iTop As Integer, ByRef iEepNum As Integer)
        Dim iComBuf As Integer
        Dim iPage As Short
        Dim iLine As Short
        Dim iEnd As Short
        Dim iPageAll As Integer
        Dim iLineEep As Integer

        VclGetDrive(iFlashVlc)
        gWaitDlg.Initialize(frmAlarmStr(35), 100)

        iPageAll = iFlashVlc(0, VLC_FLASH_DRIVE_BLOCK)
        iLineEep = iFlashVlc(0, VLC_FLASH_DRIVE_PAGE)

        setAryNumDriveInfo()

        ' Pages before iPageAll are full at 256 records, page iPageAll holds iLineEep lines of 16
        ' records, and later pages are skipped. For example, iPageAll = 1 and iLineEep = 3 give
        ' records 0 to 255 and 256 to 303.
        For iPage = 0 To 5

            iLine = 0
            If iPage = iPageAll Then
                iTop = iPage * 256
                iEnd = CType(iTop + (iLineEep * 16) - 1, Short)
            Else
                If iPage > iPageAll Then
                    Exit For
                End If

                iTop = iPage * 256
                iEnd = CType(iTop + 256 - 1, Short)
            End If

            ' Using iTop as the loop counter leaves it one past iEnd when the loop ends. That
            ' value becomes the slot where the EEP records start, and stays iPage * 256 when the
            ' last page has no lines.
            For iTop = iTop To iEnd
                lAryTime(iTop, 0) = iFlashVlc(iPage + 1, iLine)
                lMeaData(iTop, 0) = iFlashVlc(iPage + 1, iLine + 1)
                iComBuf = iFlashVlc(iPage + 1, iLine + 2)
                ' Word 2 packs two bytes: the low byte goes to column 1 and the high byte to
                ' column 2, so 0x1234 gives 0x34 and 0x12.
                lMeaData(iTop, 1) = iComBuf And &HFFS
                lMeaData(iTop, 2) = iComBuf And &HFF00
                ' The high byte is masked and then divided by 256, which is exact because the low
                ' eight bits are zero.
                lMeaData(iTop, 2) = CInt((iComBuf And &HFF00) / 256)
                lMeaData(iTop, 3) = iFlashVlc(iPage + 1, iLine + 3)

                iLine = iLine + 4
            Next
            ' Progress rises by 10 per page, reaching at most 60 of the 100 set above.
            gWaitDlg.SetProgress((iPage + 1) * 10)

        Next iPage

        ' The EEP records sit in header row 0 from VLC_FLASH_DRIVE_EEP_TOP, four words each.
        ' Record i starts at word offset i * 4 and is stored at iTop + i, and a count of zero
        ' skips the loop.
        iEepNum = iFlashVlc(0, VLC_FLASH_DRIVE_EEP) - 1
        Dim i As Object
        Dim iPoint As Integer
        For i = 0 To iEepNum
            iPoint = i * 4
            lAryTime(iTop + i, 0) = iFlashVlc(0, VLC_FLASH_DRIVE_EEP_TOP + iPoint)
            lMeaData(iTop + i, 0) = iFlashVlc(0, VLC_FLASH_DRIVE_EEP_TOP + iPoint + 1) And &HFFFF&

            iComBuf = iFlashVlc(0, VLC_FLASH_DRIVE_EEP_TOP + iPoint + 2)
            lMeaData(iTop + i, 1) = iComBuf And &HFFS
            lMeaData(iTop + i, 2) = CInt((iComBuf And &HFF00) / 256)
            lMeaData(iTop + i, 3) = iFlashVlc(0, VLC_FLASH_DRIVE_EEP_TOP + iPoint + 3) And &HFFFF&
        Next

    End Sub

    ''' <summary>
    ''' Reads the drive log and writes it to a CSV file the user picks, and cancelling the file
    ''' dialog only shows a message. An error jumps to PRG_ABORT, which shows a failure message and
    ''' falls through to PRG_TIMEOUT. A cancel seen through gWaitDlg.miState jumps straight to
    ''' PRG_TIMEOUT without a message.
    ''' </summary>
    Private Sub cmdReadDriveInfoCsv()
        Dim sData As String
        Dim i As Short
        Dim iAdr As Short, iBuf As Short
        Dim iLine As Short, iLastRec As Integer
        Dim sCsvFile As String
        Dim sCmd As String
        Dim sBuf As String
        Dim sFlash As String
        Dim iEepNfor As Object
        Dim sFlashEep As String
        Dim iPageAll As Integer
        Dim iEepNum As Integer
        Dim iTimeTemp As Integer
        Dim iTemp As Integer
        Dim iPoint As Short
        Dim iEepRadTop As Short
        Dim iEepRadEnd As Short
        Dim sFlashDrive As String
        Dim iTop As Integer
        Dim iComBuf As Integer
        Dim ii As Short
        Dim iSendData As String
        Dim iSendDataSum As Integer
        Dim sData1 As String
        Dim iAdrSum As Integer
        Dim iEepEvDriveBlock As Integer
        Dim iEepEvDrivePage As Integer
        Dim iFlashVlc(7, 1024) As Integer
        Dim iRet As Short
        Dim iEndAdr As Short
        Dim sZeroLine As String = New String("0"c, 256)


        'データ格納配列用
        Dim q As New QPString

        ' Blocks input on the form until the read ends, and every exit path sets it back.
        Enabled = False

        If getSaveFileCsv(sCsvFile) = False Then
            MsgBox(frmAlarmStr(50), MsgBoxStyle.Information, "Information")

        Else

            '4. データを読み取る
            If gbVlcMode = True Then
                VlcGetDriveData(iFlashVlc, iPoint, iEepNum)

            Else
                gWaitDlg.Initialize(frmAlarmStr(35), 60)

                '4.1 機種確認
                If getUnitInfo() <> frmCommu.comResult.rcvack Then
                    GoTo PRG_ABORT

                End If

                Dim sRomType As String
                sRomType = Mid(gsCrRomType, 1, 4)

                setAryNumDriveInfo()

                If frmCommu.comOpen(gComPort) <> 0 Then
                    GoTo PRG_ABORT
                End If

                ' EY10 keeps its last-block and page counters at different EEP addresses from the
                ' other models.
                iEepEvDriveBlock = SUT_EEP_DRIVE_BLOCK
                iEepEvDrivePage = SUT_EEP_DRIVE_PAGE

                If VB.Left(gsCrRomType, 4) = "EY10" Then
                    iEepEvDriveBlock = EHUR_EEP_DRIVE_BLOCK
                    iEepEvDrivePage = EHUR_EEP_DRIVE_PAGE
                End If

                ' The read command is "RE" plus the address as four hex digits, so an address of
                ' 26 would send RE001A. The first four hex digits of the reply are the value.
                sCmd = "RE" & Microsoft.VisualBasic.Right("0000" & Hex(iEepEvDriveBlock), 4)
                If CommRespPacket(sCmd, sData) <> frmCommu.comResult.rcvack Then
                    GoTo PRG_ABORT
                End If
                iEepNum = CInt(Val("&H" & sData.Substring(0, 4)))
                ' Here iEepNum is the index of the last flash block written. When bit 0x1000 is
                ' set, the last block is taken as 5, the highest block the loop reads; otherwise
                ' the low 12 bits give the index.
                If (iEepNum And &H1000) Then
                    iEepNum = 5

                Else
                    iEepNum = iEepNum And &HFFF

                End If

                '測定(EV)のページを取得
                sCmd = "RE" & Microsoft.VisualBasic.Right("0000" & Hex(iEepEvDrivePage), 4)
                If CommRespPacket(sCmd, sData) <> frmCommu.comResult.rcvack Then
                    GoTo PRG_ABORT
                End If

                'ページ数を取得
                iPageAll = CInt(Val("&H" & sData.Substring(0, 4)))


                ' A line holds 64 words, which is 16 records, and a block holds 16 lines, which is
                ' 1024 words, so block i starts at word i * 1024 in iFlashBuf. Reading stops at
                ' line iPageAll of block iEepNum, or at the first reply that is an end marker.
                For i = 0 To 5

                    iLine = 0
                    iTop = i * 256 * 4

                    For iLine = 0 To 15

                        ' In the last written block only iPageAll lines are valid, and iLine keeps
                        ' that count for the decode below.
                        If i = iEepNum And iLine = iPageAll Then
                            Exit For
                        End If

                        gWaitDlg.SetProgress(CInt(i * 10 + 10 * iLine / 15))

                        iRet = CommGetFlashData(i, iLine, sFlashDrive)        'Flash情報取得

                        ' A reply that begins with "Z0" or is 256 '0' characters ends the log, and
                        ' iLine then counts the lines already stored. This check runs before iRet
                        ' is tested.
                        If VB.Left(sFlashDrive, 2) = "Z0" _
                                Or sFlashDrive = sZeroLine Then
                            Exit For
                        End If

                        sFlash = VB.Left(sFlashDrive, 256)

                        If iRet = frmCommu.comResult.rcvack Then
                            ' Word k of line L in block i goes to iFlashBuf(i * 1024 + L * 64 +
                            ' k); for example, i = 1, L = 2 and iAdr = 5 (k = 1) give 1153. ii
                            ' keeps the last index written.
                            For iAdr = 1 To 255 Step 4
                                ii = CType(iAdr \ 4 + (iLine * 64) + iTop, Short)
                                iFlashBuf(ii, 0) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlash, iAdr, 4)) And &HFFFF&)

                            Next iAdr
                        Else
                            GoTo PRG_ABORT

                        End If

                    Next iLine


                    ' Cancellation is checked once per block, after its lines are fetched.
                    If gWaitDlg.miState <> 0 Then
                        GoTo PRG_TIMEOUT
                    End If

                    iPoint = CShort(i * 256)
                    iEndAdr = CShort(iPoint + (iLine * 16) - 1)
                    For iPoint = iPoint To iEndAdr
                        iBuf = CShort(iPoint * 4)
                        lAryTime(iPoint, 0) = iFlashBuf(iBuf, 0)            'Time[ms]
                        lMeaData(iPoint, 0) = iFlashBuf(iBuf + 1, 0)        'Rotation speed[min-1]
                        iComBuf = iFlashBuf(iBuf + 2, 0)
                        lMeaData(iPoint, 1) = iComBuf And &HFFS
                        lMeaData(iPoint, 2) = iComBuf And &HFF00
                        lMeaData(iPoint, 2) = CInt((iComBuf And &HFF00) / 256)
                        lMeaData(iPoint, 3) = iFlashBuf(iBuf + 3, 0)
                    Next iPoint

                    ' After an end marker, no later block is read.
                    If _
                        VB.Left(sFlashDrive, 2) = "Z0" _
                        Or sFlashDrive = sZeroLine Then
                        Exit For
                    End If

                Next i

                'EEP情報読み込み
                CommGetFlashEepData(sFlashEep)

                '設定項目数を取得
                iEepNum = CInt(Val("&H" & VB.Left(sFlashEep, 4))) - 1
                ' Drops the four-digit count so that record n starts at character n * 16 + 1.
                sFlashEep = Microsoft.VisualBasic.Mid(sFlashEep, 5)

                ' Once a line has been stored, ii + 1 is the number of flash words and a multiple
                ' of 64, so this yields the first free record index. For example, ii = 1151 gives
                ' 288, which is block 0 plus two lines of block 1.
                iPoint = CShort((ii + 1) / 4)
                ' Each EEP record has the same four-word layout as a flash record and is appended
                ' after the flash records. A count of zero makes iEepNum -1 and skips the loop.
                For iEepNfor = 0 To iEepNum
                    '最大５レコード
                    iTemp = iEepNfor * 4 * 4 + 1

                    ' Record 2, for example, starts at character 33 and holds time, column 0, the
                    ' packed byte word and column 3, four hex digits each.
                    lAryTime(iPoint + iEepNfor, 0) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp, 4)) And &HFFFF&)
                    lMeaData(iPoint + iEepNfor, 0) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp + 4, 4)) And &HFFFF&)
                    iComBuf = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp + 8, 4)))
                    lMeaData(iPoint + iEepNfor, 1) = iComBuf And &HFFS
                    lMeaData(iPoint + iEepNfor, 2) = CInt((iComBuf And &HFF00) / 256)
                    lMeaData(iPoint + iEepNfor, 3) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp + 12, 4)) And &HFFFF&)

                Next iEepNfor

            End If      '.gbVlcMode

            ' Catches a cancel raised during the EEP read or in VLC mode.
            If gWaitDlg.miState <> 0 Then
                GoTo PRG_TIMEOUT
            End If

            ' iPoint is the first EEP slot and iEepNum is the EEP count minus one, so with five
            ' EEP records after 288 flash records this gives 292.
            iLastRec = iPoint + iEepNum

            setDriveInfo()

            'Excel 書き込み(CSV)
            WriteCsv(sCsvFile, iLastRec)

            gWaitDlg.CloseEx()
            frmCommu.comClose()
            MsgInfomation(MakeStr(frmAlarmStr(51), "[" & cmdRead.Text & "],[" & cmdSave.Text & "]", CStr(0)))

PRG_END:
            Enabled = True
            Activate()
            Exit Sub

' Falls through into PRG_TIMEOUT so that the shared cleanup after End If runs.
PRG_ABORT:
            MsgInfomation(frmAlarmStr(52))

PRG_TIMEOUT:

        End If

        ' Reached after a cancelled file dialog, an abort or a timeout, and the port is closed
        ' even when it was never opened.
        gWaitDlg.CloseEx()
        frmCommu.comClose()
        Enabled = True
        Activate()
    End Sub

    ''' <summary>
    ''' Does the same read as cmdReadDriveInfoCsv, but writes the records to a new worksheet named
    ''' after the cmdReadDriveInfo button text, with a chart, and shows no file dialog. The EEP
    ''' count is kept in iEepRecordNum, so iEepNum stays the last block index. PRG_ABORT shows the
    ''' failure message and falls through to PRG_TIMEOUT, which ends the Excel output without the
    ''' data and does the same cleanup.
    ''' </summary>
    Private Sub cmdReadDriveInfoExcel()
        Dim sData As String
        Dim i As Short
        Dim iAdr As Short, iBuf As Short
        Dim iLine As Short, iLastRec As Integer
        Dim sCsvFile As String
        Dim sCmd As String
        Dim sBuf As String
        Dim sFlash As String
        Dim iEepNum As Integer
        Dim iEepNfor As Object
        Dim sFlashEep As String
        Dim iPageAll As Integer
        Dim iEepRecordNum As Integer
        Dim iTimeTemp As Integer
        Dim iTemp As Integer
        Dim iPoint As Short
        Dim iEepRadTop As Short
        Dim iEepRadEnd As Short
        Dim sFlashDrive As String
        Dim iTop As Integer
        Dim iComBuf As Integer
        Dim ii As Short
        Dim iSendData As String
        Dim iSendDataSum As Integer
        Dim sData1 As String
        Dim iAdrSum As Integer
        Dim iEepEvDriveBlock As Integer
        Dim iEepEvDrivePage As Integer
        Dim iFlashVlc(7, 1024) As Integer
        Dim iRet As Short
        Dim iEndAdr As Short
        Dim iLineCheck As Integer
        Dim sZeroLine As String = New String("0"c, 256)

        'Excel 出力準備
        Dim xlsBook As Excel.Workbook = cExl.CreateBook2
        Dim sheetData As Excel.Worksheet
        'データ格納配列用
        Dim q As New QPString

        Enabled = False

        xlsBook = cExl.CreateBook2
        sheetData = CType(xlsBook.Worksheets.Add, Excel.Worksheet)
        sheetData.Name = cmdReadDriveInfo.Text

        '4. データを読み取る
        If gbVlcMode = True Then
            VlcGetDriveData(iFlashVlc, iPoint, iEepRecordNum)

        Else
            gWaitDlg.Initialize(frmAlarmStr(35), 60)

            '4.1 機種確認
            If getUnitInfo() <> frmCommu.comResult.rcvack Then
                GoTo PRG_ABORT

            End If

            Dim sRomType As String
            sRomType = Mid(gsCrRomType, 1, 4)
            ' The port is opened before setAryNumDriveInfo here, the reverse of the CSV path.
            If frmCommu.comOpen(gComPort) <> 0 Then
                GoTo PRG_ABORT
            End If

            setAryNumDriveInfo()

            iEepEvDriveBlock = SUT_EEP_DRIVE_BLOCK
            iEepEvDrivePage = SUT_EEP_DRIVE_PAGE

            If VB.Left(gsCrRomType, 4) = "EY10" Then
                iEepEvDriveBlock = EHUR_EEP_DRIVE_BLOCK
                iEepEvDrivePage = EHUR_EEP_DRIVE_PAGE
            End If

            sCmd = "RE" & Microsoft.VisualBasic.Right("0000" & Hex(iEepEvDriveBlock), 4)
            If CommRespPacket(sCmd, sData) <> frmCommu.comResult.rcvack Then
                GoTo PRG_ABORT
            End If
            iEepNum = CInt(Val("&H" & sData.Substring(0, 4)))
            ' Bit 0x1000 means the last block is 5; otherwise the low 12 bits give the last block
            ' index.
            If (iEepNum And &H1000) Then
                iEepNum = 5

            Else
                iEepNum = iEepNum And &HFFF

            End If

            '測定(EV)のページを取得
            sCmd = "RE" & Microsoft.VisualBasic.Right("0000" & Hex(iEepEvDrivePage), 4)
            If CommRespPacket(sCmd, sData) <> frmCommu.comResult.rcvack Then
                GoTo PRG_ABORT
            End If

            'ページ数を取得
            iPageAll = CInt(Val("&H" & sData.Substring(0, 4)))

            ' This is the same block and line walk as the CSV path: 64 words per line and 1024
            ' words per block, stopping at line iPageAll of block iEepNum or at an end marker.
            For i = 0 To 5

                iLine = 0
                iTop = i * 256 * 4

                For iLine = 0 To 15

                    If i = iEepNum And iLine = iPageAll Then
                        Exit For
                    End If

                    gWaitDlg.SetProgress(CInt(i * 10 + 10 * iLine / 15))

                    iRet = CommGetFlashData(i, iLine, sFlashDrive)        'Flash情報取得

                    If VB.Left(sFlashDrive, 2) = "Z0" _
                            Or sFlashDrive = sZeroLine Then
                        Exit For
                    End If

                    sFlash = VB.Left(sFlashDrive, 256)

                    If iRet = frmCommu.comResult.rcvack Then
                        For iAdr = 1 To 255 Step 4
                            ii = CType(iAdr \ 4 + (iLine * 64) + iTop, Short)
                            iFlashBuf(ii, 0) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlash, iAdr, 4)) And &HFFFF&)

                        Next iAdr
                    Else
                        GoTo PRG_ABORT

                    End If

                Next iLine


                If gWaitDlg.miState <> 0 Then
                    GoTo PRG_TIMEOUT
                End If

                ' Decodes iLine * 16 records of this block, starting at record i * 256.
                iPoint = CShort(i * 256)
                iEndAdr = CShort(iPoint + (iLine * 16) - 1)
                For iPoint = iPoint To iEndAdr
                    iBuf = CShort(iPoint * 4)
                    lAryTime(iPoint, 0) = iFlashBuf(iBuf, 0)            'Time[ms]
                    lMeaData(iPoint, 0) = iFlashBuf(iBuf + 1, 0)        'Rotation speed[min-1]
                    iComBuf = iFlashBuf(iBuf + 2, 0)
                    lMeaData(iPoint, 1) = iComBuf And &HFFS
                    lMeaData(iPoint, 2) = iComBuf And &HFF00
                    lMeaData(iPoint, 2) = CInt((iComBuf And &HFF00) / 256)
                    lMeaData(iPoint, 3) = iFlashBuf(iBuf + 3, 0)
                Next iPoint

                If _
                    VB.Left(sFlashDrive, 2) = "Z0" _
                    Or sFlashDrive = sZeroLine Then
                    Exit For
                End If

            Next i

            'EEP情報読み込み
            CommGetFlashEepData(sFlashEep)

            '設定項目数を取得
            iEepRecordNum = CInt(Val("&H" & VB.Left(sFlashEep, 4))) - 1
            sFlashEep = Microsoft.VisualBasic.Mid(sFlashEep, 5)

            ' This is the first free record index after the flash data, and the EEP records are
            ' placed from there.
            iPoint = CShort((ii + 1) / 4)
            For iEepNfor = 0 To iEepRecordNum
                '最大５レコード
                iTemp = iEepNfor * 4 * 4 + 1

                lAryTime(iPoint + iEepNfor, 0) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp, 4)) And &HFFFF&)
                lMeaData(iPoint + iEepNfor, 0) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp + 4, 4)) And &HFFFF&)
                iComBuf = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp + 8, 4)))
                lMeaData(iPoint + iEepNfor, 1) = iComBuf And &HFFS
                lMeaData(iPoint + iEepNfor, 2) = CInt((iComBuf And &HFF00) / 256)
                lMeaData(iPoint + iEepNfor, 3) = CInt(Val("&H" & Microsoft.VisualBasic.Mid(sFlashEep, iTemp + 12, 4)) And &HFFFF&)

            Next iEepNfor

        End If      '.gbVlcMode

        If gWaitDlg.miState <> 0 Then
            GoTo PRG_TIMEOUT
        End If

        ' This is the last record index: the first EEP slot plus the EEP count minus one.
        iLastRec = iPoint + iEepRecordNum

        setDriveInfo()

        'Excel 表示
        WriteExcelMeaDataInfo(sheetData)
        WriteExcelMeaData(sheetData, lAryTime, lMeaData)
        ' The chart uses rows starting at 4 as drawn by WriteExcelMeaData, covering iLastRec + 1
        ' records.
        WriteExcelGraph(sheetData, 4, iLastRec + 1, "time[h]")

PRG_END:
        ' Finishes the Excel output once the sheet and chart are written; the abort and timeout
        ' path also calls it, without data.
        WriteExcelEnd()
        xlsBook = Nothing
        gWaitDlg.CloseEx()
        frmCommu.comClose()
        MsgInfomation(MakeStr(frmAlarmStr(51), "[" & cmdRead.Text & "],[" & cmdSave.Text & "]", CStr(0)))

        Enabled = True
        Activate()
        Exit Sub

' Falls through to PRG_TIMEOUT for the Excel, dialog and port cleanup.
PRG_ABORT:
        MsgInfomation(frmAlarmStr(52))

PRG_TIMEOUT:
        WriteExcelEnd()
        xlsBook = Nothing
        gWaitDlg.CloseEx()
        frmCommu.comClose()
        Enabled = True
        Activate()

    End Sub
End Class
