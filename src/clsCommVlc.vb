' Talks to a device through a USB serial adapter using the FT_ driver calls. It opens and
' configures the port, drains received bytes, cuts them into fixed 24-byte frames and decodes each
' frame's type, four-character status code and eight 16-bit words. Received chunks build up in
' mbTempByte across readBuf calls, so a frame split between two reads is completed on the next
' call, and any leftover tail is moved to the front of the buffer. The readProduct functions
' identify the connected unit from the first valid frame type. One band of types sets fixed
' globals directly, while the other two bands are polled until addresses 0 to 97 have all arrived,
' after which VlcSutSetInfo decodes them into globals and class fields. OpenPort must succeed
' first, since every read uses the handle it stores.
Option Explicit On

Class clsCommVlc

    ''' <summary>
    ''' Frame type codes carried in byte 5 of each frame, in three bands: 1 to &amp;H30, &amp;H31 to
    ''' &amp;H39 and &amp;H41 to &amp;H49. Each *_TOP equals the first member of its band, so TOP
    ''' and LAST act as range bounds in VlcSetCommType and in the readProduct functions.
    ''' </summary>
    Enum F_TYPE
        AKZ_TOP = &H1
        AKZ_MEA_USER = &H1
        AKZ_MEA_SERVICE = &H2
        AKZ_ALARM_HIS = &H3
        AKZ_WARN_HIS = &H4
        AKZ_PARAM = &H5
        AKZ_ALARM_MEA1 = &H6
        AKZ_ALARM_MEA2 = &H7
        AKZ_ALARM_MEA3 = &H8
        AKZ_ALARM_MEA4 = &H9
        AKZ_ALARM_MEA5 = &HA
        AKZ_ALARM_MEA6 = &HB
        AKZ_ALARM_MEA7 = &HC
        AKZ_ALARM_MEA8 = &HD
        AKZ_ALARM_MEA9 = &HE
        AKZ_ALARM_MEA10 = &HF
        AKZ_LAST = &H30
        SUT_TOP = &H31
        SUT_MEA_STD = &H31
        SUT_MEA_HIGH = &H32
        SUT_ALARM_HIS = &H33
        SUT_WARN_HIS = &H34
        SUT_PARAM = &H35
        SUT_ALARM_MEA = &H36
        SUT_RESERVE1 = &H37
        SUT_DRIVE = &H38
        SUT_LAST = &H39
        ECO_TOP = &H41
        ECO_MEA_STD = &H41
        ECO_MEA_HIGH = &H42
        ECO_ALARM_HIS = &H43
        ECO_WARN_HIS = &H44
        ECO_PARAM = &H45
        ECO_ALARM_MEA = &H46
        ECO_RESERVE1 = &H47
        ECO_DRIVE = &H48
        ECO_LAST = &H49
    End Enum

    ''' <summary>
    ''' Frame layout: byte 0 is CHAR_SOF, bytes 1 to 4 the status code, byte 5 the frame type, bytes
    ''' 6 to 21 eight little-endian 16-bit words, byte 22 CHAR_EOF2 (&amp;HD) and byte 23 CHAR_EOF1
    ''' (&amp;HA), 24 bytes in all.
    ''' </summary>
    Private Const PKT_TOTAL_BYTE As Integer = 24
    Private Const PKT_ECODE_TOTAL_BYTE As Integer = 4
    Private Const PKT_ECODE As Integer = 1
    Private Const PKT_FTYPE As Integer = 5
    Private Const PKT_DATA As Integer = 6
    Private Const CHAR_SOF As Byte = &H7E
    Private Const CHAR_EOF1 As Byte = &HA
    Private Const CHAR_EOF2 As Byte = &HD

    Public Const MC_SUT_PARA_NUM As Integer = 240
    ''' <summary>
    ''' Reassembly buffer shared by successive readBuf calls; it holds 10001 bytes, and incoming
    ''' chunks are cut to the free space, so bytes beyond that are dropped.
    ''' </summary>
    Private mbTempByte(10000) As Byte
    ''' <summary>
    ''' Count of valid bytes at the front of mbTempByte; readBuf resets it to 0 after a full parse
    ''' or a failed resync.
    ''' </summary>
    Private miTempByteNum As Integer

    ''' <summary>
    ''' Filled from addresses 4 and 5 by VlcSutSetInfo and read back through VlcGetBcnt and
    ''' VlcGetAmpId.
    ''' </summary>
    Private miBcnt As Long
    Private miAmpId As Long
    ''' <summary>
    ''' Totals built by VlcSutSetInfo from two 16-bit words each, addresses 21 and 22 for
    ''' revolutions, 23 and 24 for time.
    ''' </summary>
    Public ulTRev100rpmMade As Long
    Public ulTTimeMinMade As Long

    'デバック用
    Private Const DEBUG As Integer = 200
    ''' <summary>
    ''' Next write index into the debug ring mbDebugBuf, wrapped in readBufAll.
    ''' </summary>
    Private miDebugNum As Long
    Private miDebugNum2 As Long
    ''' <summary>
    ''' DEBUG is the upper bound, so the ring keeps the last 201 received bytes, overwriting the
    ''' oldest.
    ''' </summary>
    Private mbDebugBuf(DEBUG) As Long

    ''' <summary>
    ''' Four spaces, matching the four status bytes of a frame that reports no error.
    ''' </summary>
    Public Const ECODE_OK As String = "    "
    ''' <summary>
    ''' Indexes into the address table filled by VlcSutData2Info; VLC_ADR_END (98) is also the
    ''' number of addresses that must all arrive before the identity is complete.
    ''' </summary>
    Private Const VLC_ADR_PRODUCT As Integer = 0
    Private Const VLC_ADR_SOFT_H As Integer = 7
    Private Const VLC_ADR_SOFT_L As Integer = 14
    Private Const VLC_ADR_SOFT_VER As Integer = 21
    Private Const VLC_ADR_PARA As Integer = 28
    Private Const VLC_ADR_END As Integer = 98
    Public Const VLC_ADR_NEXT As Integer = 100

    ''' <summary>
    ''' Incremented on each readBuf call that received bytes.
    ''' </summary>
    Private miReadBufCount As Integer

    ''' <summary>
    ''' Opens and configures the USB serial device, leaving its handle in FT_Handle for all later
    ''' reads; returns True on success, otherwise shows an error message.
    ''' </summary>
    Public Function OpenPort(ByVal iPort As Integer) As Boolean
        ' Errors raised before the handler is switched below go to L0 and report a port error;
        ' later ones go to L2.
        On Error GoTo L0
        OpenPort = False

        'USBデバイスの数を得ます。 
        Dim numdevs As Integer
        Dim Buffer As String
        Buffer = ControlChars.NullChar

        FT_Status = FT_GetNumberOfDevices(numdevs, Buffer, &H80000000)
        ' A failing status jumps to L2 directly, so it reports FAIL and closes the port although
        ' the error handler still points to L0.
        If FT_Status <> FT_OK Then GoTo L2

        Dim a As Integer
        On Error GoTo L2
        Dim sTemp As String

        ' Each pass overwrites FT_Serial_Number and FT_Description, so the open below uses the
        ' serial number of the last device listed; with zero devices the loop is skipped and
        ' whatever FT_Serial_Number already held is used.
        For a = 0 To (numdevs - 1)

            'シリアルナンバーを表示します。
            sTemp = Space(16)
            FT_Status = FT_GetDeviceString(a, sTemp, &H40000000 Or FT_OPEN_BY_SERIAL_NUMBER)
            If FT_Status <> FT_OK Then GoTo L2
            ' Keeps the text before the first null in the space-padded buffer; if no null is
            ' present InStr returns 0, Left gets -1 and the raised error goes to L2.
            FT_Serial_Number = Left(sTemp, InStr(1, sTemp, ControlChars.NullChar) - 1)
            'デバイスの記述を表示します。
            sTemp = Space(64)
            FT_Status = FT_GetDeviceString(a, sTemp, &H40000000 Or FT_OPEN_BY_DESCRIPTION)
            If FT_Status <> FT_OK Then GoTo L2
            FT_Description = Left(sTemp, InStr(1, sTemp, ControlChars.NullChar) - 1)

        Next a

        '第1ポートを開きます。 
        FT_Status = FT_OpenBySerialNumber(FT_Serial_Number, 1, FT_Handle)

        If FT_Status <> FT_OK Then GoTo L2

        'ポートをリセットします。 
        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then GoTo L2

        'ドライバー入出力バッファをパージします。 
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_TX Or FT_PURGE_RX)
        If FT_Status <> FT_OK Then GoTo L2

        FT_Status = FT_SetBaudRate(FT_Handle, CType(19200, UInteger))
        If FT_Status <> FT_OK Then GoTo L2

        'データ特性。 
        '・1 ストップビット
        '・パリティなし 
        '・8ビットのデータワード長
        FT_Status = FT_SetDataCharacteristics(FT_Handle, FT_DATA_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE)
        If FT_Status <> FT_OK Then GoTo L2

        'フロー制御をハードウェアハンドシェークに設定します。 
        FT_Status = FT_SetFlowControl(FT_Handle, FT_FLOW_RTS_CTS, CType(0, Byte), CType(0, Byte))
        If FT_Status <> FT_OK Then GoTo L2

        ' RTSピンを強制的にオンの状態にします。 
        FT_Status = FT_SetRts(FT_Handle)
        If FT_Status <> FT_OK Then GoTo L2

        ' DTRピンを強制的にオンの状態にします。 
        FT_Status = FT_SetDtr(FT_Handle)
        If FT_Status <> FT_OK Then GoTo L2

        ' Waits 100 ms after raising RTS and DTR before reporting the port ready.
        Call Sleep(100)

        OpenPort = True
        Exit Function

L0:
        OpenPort = False
        ShowErrorMsg(frmCommu.comResult.PortErr)
        Exit Function

' Reached on any failed status or error after enumeration began; closes the handle through
' ClosePort, whose own errors are suppressed.
L2:
        OpenPort = False
        ShowErrorMsg(frmCommu.comResult.FAIL)

        ClosePort()

    End Function

    ''' <summary>
    ''' Closes FT_Handle; the returned status is not acted on and errors are suppressed by On Error
    ''' Resume Next.
    ''' </summary>
    Public Sub ClosePort()
        On Error Resume Next
        FT_Status = FT_Close(FT_Handle)
        If FT_Status <> FT_OK Then
        Else
        End If
    End Sub

    ''' <summary>
    ''' Moves the driver's receive queue into bytRcv. Returns True only when at least one byte was
    ''' queued; if the queue query fails it returns False and leaves bytRcv as it was.
    ''' </summary>
    Public Function readBufAll(ByRef bytRcv As Byte()) As Boolean
        FT_Status = FT_GetQueueStatus(FT_Handle, FT_RxQ_Bytes)
        If FT_Status <> FT_OK Then
        Else

            ' Passes the count just reported by the queue query; getReadDataBytes then hands back
            ' that many bytes.
            Read_Data_Bytes(FT_RxQ_Bytes)


            If FT_RxQ_Bytes > 0 Then
                bytRcv = getReadDataBytes(FT_RxQ_Bytes)
                readBufAll = True
            Else
                readBufAll = False
            End If
            'データバッファ内の文字を表示し、データバッファに追加します。

            If FT_RxQ_Bytes > 0 Then
                ' Copies every received byte into the debug ring, wrapping the index to 0 once it
                ' passes the ring's upper bound.
                Dim a As Integer
                For a = 0 To bytRcv.GetUpperBound(0)
                    If miDebugNum > mbDebugBuf.GetUpperBound(0) Then
                        miDebugNum = 0
                    End If
                    mbDebugBuf(miDebugNum) = bytRcv(a)
                    miDebugNum += 1
                Next a
            End If

        End If
    End Function

    ''' <summary>
    ''' Feeds new bytes into the reassembly buffer and decodes every complete frame into tData, one
    ''' entry per 24-byte slot. Returns False when nothing arrived or fewer than 24 bytes are
    ''' buffered; tData is then left untouched, so callers may still see an earlier batch.
    ''' </summary>
    Public Function readBuf(ByRef tData() As typVLCdata) As Boolean
        Dim bytRcv() As Byte
        Dim iEPoint As Integer
        iEPoint = 0
        readBuf = readBufAll(bytRcv)
        'tDataの形は
        '       tdata(pkt).bFtype   F_TYPE
        '       tdata(pkt).sEcode   ECODE_OK
        '                       　　ECODE_NOCOMM
        '                       　　ECODE_CHECKSUM
        '                       　　ECODE_OTHER
        '                       　　ECODE_PWM_SEL_NOT_SET_YET
        '                       　　ECODE_INV
        '                       　　ECODE_NO_VLC
        '                       　　ECODE_SUT_ILV_FAULT
        '       tdata(pkt).iWd(i) idx=0...7
        If readBuf = False Then Exit Function
        Dim k As Integer, j As Integer
        Dim jAddrSt As Integer

        ' A frame start at index 0 means bytes held from the previous call are waiting, so the new
        ' chunk is appended, cut to the free space. Index 0 is not cleared when the count is
        ' reset, so a start byte stored there earlier also takes this path.
        If mbTempByte(0) = CHAR_SOF Then
            Dim iTemp As Integer
            iTemp = bytRcv.GetUpperBound(0) + 1
            If mbTempByte.Length - miTempByteNum < iTemp Then iTemp = mbTempByte.Length - miTempByteNum
            If iTemp > 0 Then
                Array.Copy(bytRcv, 0, mbTempByte, miTempByteNum, iTemp)
                miTempByteNum += iTemp
            End If
        Else
            ' Otherwise resynchronise: drop what was held and copy the new chunk from its first
            ' CHAR_SOF; with no start byte in the chunk the buffer stays empty.
            miTempByteNum = 0
            iEPoint = checkPacketPOF(bytRcv, iEPoint)
            If iEPoint <> -1 Then
                Dim iLen As Integer
                iLen = bytRcv.GetUpperBound(0) + 1 - iEPoint
                If mbTempByte.Length - miTempByteNum < iLen Then iLen = mbTempByte.Length - miTempByteNum
                Array.Copy(bytRcv, iEPoint, mbTempByte, miTempByteNum, iLen)
                miTempByteNum += iLen
            End If
        End If
        miReadBufCount += 1

        readBuf = False
        '1パケット(24バイト)に満たなければ棄てる
        If miTempByteNum < PKT_TOTAL_BYTE Then Exit Function
        readBuf = True
        Dim iPktNum As Integer
        ' Number of 24-byte slots rounded up, minus one, giving the upper bound of tData. Example:
        ' 50 bytes give (50 + 23) \ 24 - 1 = 2, three entries with the third for the 2-byte tail;
        ' 48 bytes give 1, two entries.
        iPktNum = (miTempByteNum + PKT_TOTAL_BYTE - 1) \ PKT_TOTAL_BYTE - 1

        ' Every entry is initialised first, because decoding can stop early and leave later
        ' entries undecoded.
        ReDim tData(iPktNum)
        For k = 0 To iPktNum
            tData(k).Initialize()
        Next

        jAddrSt = 0
        For k = 0 To iPktNum
            ' A slot is decoded only if its full 24 bytes are buffered; checkPacket searches to
            ' the end of the whole array, so a match reaching past the valid count is rejected
            ' too.
            If (k + 1) * PKT_TOTAL_BYTE <= miTempByteNum Then
                jAddrSt = checkPacket(mbTempByte, jAddrSt)
                If jAddrSt + PKT_TOTAL_BYTE > miTempByteNum Then jAddrSt = -1
            Else
                jAddrSt = -1
            End If

            '最後は最初のデータに戻る
            If jAddrSt = -1 Then
                ' When a slot cannot be decoded, a frame start is searched from the beginning of
                ' the last slot and everything from it is moved to the front for the next call;
                ' the function returns True with the entries decoded so far. Example: 50 bytes
                ' with a start byte at 48 move two bytes and leave a count of 2. A start byte past
                ' the valid count is stale, so the buffer is emptied.
                j = checkPacketPOF(mbTempByte, iPktNum * PKT_TOTAL_BYTE)
                If j > miTempByteNum Then j = -1
                If j = -1 Then
                    miTempByteNum = 0
                Else
                    Array.Copy(mbTempByte, j, mbTempByte, 0, miTempByteNum - j)
                    miTempByteNum = miTempByteNum - j
                End If
                Exit Function
            End If

            With tData(k)
                'tdata(pkt).bFtype   F_TYPE
                .bFtype = mbTempByte(jAddrSt + PKT_FTYPE)

                '       tdata(pkt).sEcode   ECODE_OK
                '                       　　ECODE_NOCOMM
                '                       　　ECODE_CHECKSUM
                '                       　　ECODE_OTHER
                '                       　　ECODE_PWM_SEL_NOT_SET_YET
                '                       　　ECODE_INV
                '                       　　ECODE_NO_VLC
                .sEcode = ""
                For j = 0 To PKT_ECODE_TOTAL_BYTE - 1
                    ' The four status bytes become a four-character string that callers compare
                    ' with ECODE_OK.
                    .sEcode = .sEcode & Convert.ToChar(mbTempByte(jAddrSt + PKT_ECODE + j))
                Next

                '       tdata(pkt).iWd(i) idx=0...7
                For j = 0 To 7
                    Dim jAddr As Integer
                    jAddr = jAddrSt + PKT_DATA + j * 2
                    ' Low byte first: bytes &H34 then &H12 give &H1234.
                    .iWd(j) = mbTempByte(jAddr + 1) * &H100 + mbTempByte(jAddr)
                    ' Values above 32767 take their signed 16-bit reading, since Val on a
                    ' four-digit "&H" string yields a 16-bit Integer: &HFFFF becomes -1, &H8000
                    ' becomes -32768.
                    If .iWd(j) > 32767 Then .iWd(j) = CInt(Val("&H" & Hex(.iWd(j))))
                Next
            End With
            ' Frames are taken as back to back: the next search starts 24 bytes after the frame
            ' just decoded.
            jAddrSt = jAddrSt + PKT_TOTAL_BYTE
        Next
        ' Every slot was decoded, so nothing is carried over.
        miTempByteNum = 0
    End Function

    ''' <summary>
    ''' Returns the first index at or after iTop holding CHAR_SOF with CR at offset 22 and LF at
    ''' offset 23, or -1. The scan stops once a 24-byte window would pass the array end, but it does
    ''' not know how much of the array holds valid data.
    ''' </summary>
    Public Function checkPacket(ByRef bBuf() As Byte, ByVal iTop As Integer) As Integer
        checkPacket = -1
        Dim i As Integer
        For i = iTop To bBuf.GetUpperBound(0)
            If i + PKT_TOTAL_BYTE - 1 > bBuf.GetUpperBound(0) Then Exit Function
            If bBuf(i) = CHAR_SOF Then
                If bBuf(i + PKT_TOTAL_BYTE - 2) = CHAR_EOF2 And bBuf(i + PKT_TOTAL_BYTE - 1) = CHAR_EOF1 Then
                    checkPacket = i
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the first index of CHAR_SOF at or after iTop, or -1 if there is none or iTop is past
    ''' the array end.
    ''' </summary>
    Public Function checkPacketPOF(ByRef bBuf() As Byte, ByVal iTop As Integer) As Integer
        checkPacketPOF = -1
        Dim i As Integer
        For i = iTop To bBuf.GetUpperBound(0)
            If bBuf(i) = CHAR_SOF Then
                checkPacketPOF = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Identifies the connected unit from the first valid frame type and sets the current-device
    ''' globals. Returns False when no type is read or it is outside all handled ranges; for the
    ''' measurement types listed below it returns True with iFtype set to -1.
    ''' </summary>
    Public Function readProduct(ByRef iFtype As Integer) As Boolean
        System.Windows.Forms.Application.DoEvents()
        readProduct = False

        ' readFirstFtype returns 0 when its purge fails; that value falls to Case Else and yields
        ' False.
        iFtype = readFirstFtype()
        If iFtype = -1 Then
            Exit Function
        End If
        Dim tData() As typVLCdata
        Dim iPtrMC_SUT_CM_S As Integer

        readProduct = True

        Select Case iFtype
            ' Types 1 to 47 fix the identity without further reads.
            Case 1 To 47
                gsCrRomType = "SQ09VC00"
                gsCrRevType = "1000"
                glUnitID = 0
                giCommType = COMM_TYPE_AKZ
                giCrAppNum = 9
            Case F_TYPE.SUT_MEA_HIGH, F_TYPE.SUT_MEA_STD, F_TYPE.ECO_MEA_HIGH, F_TYPE.ECO_MEA_STD
                iFtype = -1
                Exit Function
            Case F_TYPE.SUT_TOP To F_TYPE.SUT_LAST, F_TYPE.ECO_TOP To F_TYPE.ECO_LAST
                ' Address table: iNums marks received addresses, -1 meaning missing, and lValues
                ' holds their values; indexes 0 to 97 must all be filled.
                Dim iNums(100) As Integer
                Dim lValues(100) As Integer
                VlcCommAryClr(iNums)

                ' Polls every 100 ms, merging each batch into the table; the loop ends only when
                ' VlcSutSetInfo has decoded a complete table.
                Do
                    Call ApiDeclare.Sleep(100)
                    readBuf(tData)
                    If IsNothing(tData) = False Then
                        VlcSutData2Info(iNums, lValues, tData)
                    End If
                    If VlcSutSetInfo(iNums, lValues, iPtrMC_SUT_CM_S) = True Then
                        Exit Do
                    End If
                Loop

            Case Else
                readProduct = False
        End Select
    End Function


    ''' <summary>
    ''' 眇瑚イ荳崎憾縺ｧ縺ｯ蛻､蛹ｯ縺ｧ縺阪↑縺・リ繝溘・逋ｺ逕滉ｸ榊庶縺ｯ蜑企勁蜃ｦ逅・・縺溘ａ縺ｮ蛻､蛹ｯ譁ｹ豕・
    ''' </summary>
    Public Function readProductForAlarmHistory(ByRef iFtype As Integer) As Boolean
        System.Windows.Forms.Application.DoEvents()
        readProductForAlarmHistory = False

        iFtype = readFirstFtype()
        If iFtype = -1 Then
            Exit Function
        End If
        Dim tData() As typVLCdata
        Dim iPtrMC_SUT_CM_S As Integer

        readProductForAlarmHistory = True

        Select Case iFtype
            Case 1 To 47
                ' Polls every 1.5 s until one batch holds more than 30 frames, or until the wait
                ' dialog is cancelled.
                While True
                    Call ApiDeclare.Sleep(1500)

                    ' If readBuf decodes no full frame, tData keeps the batch from an earlier
                    ' pass.
                    readBuf(tData)
                    If IsNothing(tData) = False AndAlso tData.Length > 30 Then
                        Exit While
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If gWaitDlg.miState <> 0 Then Return False
                End While

                ' The warning-history type picks the variant with application number 10 directly.
                If iFtype = F_TYPE.AKZ_WARN_HIS Then
                    gsCrRomType = "SQ0AVC00"
                    gsCrRevType = "1000"
                    giCrAppNum = 10
                    glUnitID = 0
                    giCommType = COMM_TYPE_AKZ
                    Exit Select
                End If

                '----- Verno, GasSensor蛻､譁ｭ縺ｮ縺溘ａ Frame 3 縺ｮ蜿門ｾ・-----
                Dim iGasSensorFlag As Integer = 0
                Dim i As Integer

                ' readFirstFtype purges and reads a fresh batch only to get its type; the scan
                ' below still uses tData from the loop above.
                If readFirstFtype() = F_TYPE.AKZ_ALARM_HIS Then

                    ' Finds the first entry whose word 0 differs from the one before and tests
                    ' word 4 of that earlier entry; nonzero sets the flag. Example: word 0 values
                    ' 5, 5, 6 stop at index 2 and test entry 1. If word 0 never changes the flag
                    ' stays 0.
                    For i = 1 To (tData.GetUpperBound(0))
                        '----- Code 縺碁｡ｺ逡ｪ縺ｫ騾∽ｿ｡縺輔ｌ縺ｦ縺上ｋ縺薙→繧貞茜逕ｨ -----
                        If tData(i).iWd(0) <> tData(i - 1).iWd(0) Then 'Code縺悟､峨ｏ繧九→縺阪°繧牙､・桁逋ｺ逕溘・繝・・繧ｿ騾∽ｿ｡
                            If tData(i - 1).iWd(4) <> 0 Then '&H1000蛟区焚
                                iGasSensorFlag = 1
                            End If
                            Exit For
                        End If
                    Next i

                End If

                ' Flag 0 selects ROM type SQ09VC00 with application number 9, flag 1 selects
                ' SQ0AVC00 with application number 10.
                Select Case iGasSensorFlag
                    Case 0
                        gsCrRomType = "SQ09VC00"
                        gsCrRevType = "1000"
                        giCrAppNum = 9
                        glUnitID = 0
                        giCommType = COMM_TYPE_AKZ
                    Case 1
                        gsCrRomType = "SQ0AVC00"
                        gsCrRevType = "1000"
                        giCrAppNum = 10
                        glUnitID = 0 '&H1000譛牙ｰ攻畑譎ゅ・ 驟榊､画焚蠕悟濠蛻も・逋ｺ逕滉ｸ崎ｭ伜挨蜃ｦ逅・ｒ蜉ｹ縺九○縺・
                        giCommType = COMM_TYPE_AKZ
                    Case Else
                End Select

            ' As in readProduct, measurement types return True with iFtype set to -1.
            Case F_TYPE.SUT_MEA_HIGH, F_TYPE.SUT_MEA_STD, F_TYPE.ECO_MEA_HIGH, F_TYPE.ECO_MEA_STD
                iFtype = -1
                Exit Function
            Case F_TYPE.SUT_TOP To F_TYPE.SUT_LAST, F_TYPE.ECO_TOP To F_TYPE.ECO_LAST
                Dim iNums(100) As Integer
                Dim lValues(100) As Integer
                VlcCommAryClr(iNums)

                Do
                    Call ApiDeclare.Sleep(100)
                    readBuf(tData)
                    If IsNothing(tData) = False Then
                        VlcSutData2Info(iNums, lValues, tData)
                    End If
                    If VlcSutSetInfo(iNums, lValues, iPtrMC_SUT_CM_S) = True Then
                        Exit Do
                    End If
                    ' Lets the wait dialog process input, so that cancelling it changes its state
                    ' and ends the wait with False.
                    System.Windows.Forms.Application.DoEvents()
                    If gWaitDlg.miState <> 0 Then Return False
                Loop
            Case Else
                readProductForAlarmHistory = False
        End Select
    End Function

    ''' <summary>
    ''' 眇瑚イ荳崎憾縺ｧ縺ｯ蛻､蛹ｯ縺ｧ縺阪↑縺・リ繝溘・逋ｺ逕滉ｸ榊庶縺ｯ蜑企勁蜃ｦ逅・・縺溘ａ縺ｮ蛻､蛹ｯ譁ｹ豕・
    ''' </summary>
    Public Function readProductForAlarmMeasure(ByRef iFtype As Integer) As Boolean
        System.Windows.Forms.Application.DoEvents()
        readProductForAlarmMeasure = False

        iFtype = readFirstFtype()
        If iFtype = -1 Then
            Exit Function
        End If
        Dim tData() As typVLCdata
        Dim iPtrMC_SUT_CM_S As Integer

        readProductForAlarmMeasure = True

        Select Case iFtype
            Case 1 To 47
                While True
                    Call ApiDeclare.Sleep(1500)

                    readBuf(tData)
                    If IsNothing(tData) = False AndAlso tData.Length > 30 Then
                        Exit While
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If gWaitDlg.miState <> 0 Then Return False
                End While

                '----- Verno, GasSensor蛻､譁ｭ縺ｮ縺溘ａ Frame 10-15 縺ｮ蜿門ｾ・-----
                Dim iGasSensorFlag As Integer = 0
                Dim i As Integer

                ' readFirstFtype purges and reads again, so one fresh frame type is tested
                ' against both bounds. 6-15 is AKZ_ALARM_MEA1 to AKZ_ALARM_MEA10.
                Dim iFirstFtype As Integer = readFirstFtype()
                If F_TYPE.AKZ_ALARM_MEA1 <= iFirstFtype And iFirstFtype <= F_TYPE.AKZ_ALARM_MEA10 Then
                    ' Same scan as for alarm history: the entry just before the first change in
                    ' word 0 is tested, here on word 5.
                    For i = 1 To (tData.GetUpperBound(0))
                        '----- Code 縺碁｡ｺ逡ｪ縺ｫ騾∽ｿ｡縺輔ｌ縺ｦ縺上ｋ縺薙→繧貞茜逕ｨ -----
                        If tData(i).iWd(0) <> tData(i - 1).iWd(0) Then 'Code縺悟､峨ｏ繧九→縺阪°繧牙､・桁逋ｺ逕溘・繝・・繧ｿ騾∽ｿ｡
                            If tData(i - 1).iWd(5) <> 0 Then 'L10蛟区焚
                                iGasSensorFlag = 1
                            End If
                            Exit For
                        End If
                    Next i
                End If

                Select Case iGasSensorFlag
                    Case 0
                        gsCrRomType = "SQ09VC00"
                        gsCrRevType = "1000"
                        giCrAppNum = 9
                        glUnitID = 0
                        giCommType = COMM_TYPE_AKZ
                    Case 1
                        gsCrRomType = "SQ0AVC00"
                        gsCrRevType = "1000"
                        giCrAppNum = 10
                        glUnitID = 0 '&H1000譛牙ｰ攻畑譎ゅ・ 驟榊､画焚蠕悟濠蛻も・逋ｺ逕滉ｸ崎ｭ伜挨蜃ｦ逅・ｒ蜉ｹ縺九○縺・
                        giCommType = COMM_TYPE_AKZ
                    Case Else
                End Select

            Case F_TYPE.SUT_MEA_HIGH, F_TYPE.SUT_MEA_STD, F_TYPE.ECO_MEA_HIGH, F_TYPE.ECO_MEA_STD
                iFtype = -1
                Exit Function
            Case F_TYPE.SUT_TOP To F_TYPE.SUT_LAST, F_TYPE.ECO_TOP To F_TYPE.ECO_LAST
                Dim iNums(100) As Integer
                Dim lValues(100) As Integer
                VlcCommAryClr(iNums)

                Do
                    Call ApiDeclare.Sleep(100)
                    readBuf(tData)
                    If IsNothing(tData) = False Then
                        VlcSutData2Info(iNums, lValues, tData)
                    End If
                    If VlcSutSetInfo(iNums, lValues, iPtrMC_SUT_CM_S) = True Then
                        Exit Do
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If gWaitDlg.miState <> 0 Then Return False
                Loop
            Case Else
                readProductForAlarmMeasure = False
        End Select
    End Function

    ''' <summary>
    ''' Purges both driver queues, waits 100 ms, reads one batch and returns the type of its first
    ''' entry with status ECODE_OK and a nonzero type. Returns -1 when nothing qualifies and 0 when
    ''' the purge fails. Bytes already held in mbTempByte are not purged and join the next decode.
    ''' </summary>
    Public Function readFirstFtype() As Integer
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_TX Or FT_PURGE_RX)
        If FT_Status <> FT_OK Then
            Exit Function
        End If
        Dim tData() As typVLCdata
        Call Sleep(100)
        readBuf(tData)

        readFirstFtype = -1
        If IsNothing(tData) Then Exit Function
        Dim i As Integer
        For i = 0 To tData.GetUpperBound(0)
            If tData(i).sEcode = ECODE_OK And tData(i).bFtype <> 0 Then
                readFirstFtype = tData(i).bFtype
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' For each word of every packet, finds the first item i from 1 upward whose range iNum(i) to
    ''' iNum(i)+iWidth(i)-1 holds the word and stores word minus base minus iOffs(i) in lValue(i);
    ''' later matches overwrite earlier ones. Example: base &amp;H1000, width 16, offset 0 and word
    ''' &amp;H1005 store 5.
    ''' </summary>
    Public Function Vlc2Data(ByRef tData() As typVLCdata, ByRef iNum() As Short, ByRef iWidth() As Short, ByRef iOffs() As Short, ByRef lValue() As Integer) As Integer
        Dim pkt As Short
        Dim idx As Short, i As Short
        Dim data As Long, data0 As Long
        For pkt = 0 To (tData.GetUpperBound(0))
            For idx = 0 To 7
                ' Masking with &HFFFF& undoes the signed reading from readBuf, so -1 is compared
                ' as 65535.
                data = tData(pkt).iWd(idx) And &HFFFF&
                For i = 1 To iNum.GetUpperBound(0)
                    data0 = iNum(i) And &HFFFF&
                    If data0 <= data And data < data0 + iWidth(i) Then
                        ' Because i starts at 1, a zero word is never stored.
                        If data = 0 Then
                            If i = 0 Then
                                lValue(i) = CInt(data - data0 - iOffs(i))
                                Exit For
                            End If
                        Else
                            lValue(i) = CInt(data - data0 - iOffs(i))
                            Exit For
                        End If
                    End If
                Next
            Next
        Next
    End Function

    ''' <summary>
    ''' One-packet form that starts at item 0 and also records in iItemNo(idx) which item each word
    ''' position matched. A zero word counts only at position 0; elsewhere it sets iItemNo to 0 and
    ''' scanning continues. Unmatched positions leave iItemNo unchanged, and iItemNo needs at least
    ''' eight entries.
    ''' </summary>
    Public Function Vlc2DataSingle(ByRef tData As typVLCdata, ByRef iNum() As Short, ByRef iWidth() As Short, ByRef iOffs() As Short, ByRef lValue() As Integer, ByRef iItemNo() As Integer) As Integer
        Dim idx As Short, i As Short
        Dim data As Long, data0 As Long
        For idx = 0 To 7
            data = tData.iWd(idx) And &HFFFF&
            For i = 0 To iNum.GetUpperBound(0)
                data0 = iNum(i) And &HFFFF&
                If data0 <= data And data < data0 + iWidth(i) Then
                    If data = 0 Then
                        If idx = 0 Then
                            lValue(i) = CInt(data - data0 - iOffs(i))
                            iItemNo(idx) = i
                            Exit For
                        Else
                            iItemNo(idx) = 0
                        End If
                    Else
                        lValue(i) = CInt(data - data0 - iOffs(i))
                        iItemNo(idx) = i
                        Exit For
                    End If
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Turns the low 16 bits of a value into two characters, high byte first: &amp;H4142 gives
    ''' "AB". Values are masked first, so -1 gives two characters of code 255.
    ''' </summary>
    Public Function Value2Asc(ByVal lValue As Long) As String
        Dim l As Long
        l = lValue And &HFF&
        Value2Asc = Chr(CInt(l))

        l = lValue And &HFF00&
        l = l / &H100&
        Value2Asc = Chr(CInt(l)) & Value2Asc
    End Function

    ''' <summary>
    ''' Merges a batch into the address table: for each frame with a nonzero type and status
    ''' ECODE_OK, word 0 is a start address from 0 to 97 and words 1 to 7 fill seven consecutive
    ''' addresses. Example: word 0 = 14 fills addresses 14 to 20. Addresses past the end of iNums
    ''' are skipped, and repeats overwrite.
    ''' </summary>
    Sub VlcSutData2Info(ByRef iNums() As Integer, ByRef lValues() As Integer, ByVal tData() As typVLCdata)
        Dim k As Integer, i As Integer, j As Integer, iAddr As Integer
        For k = 0 To tData.GetUpperBound(0)
            If tData(k).bFtype <> 0 And tData(k).sEcode = ECODE_OK Then
                iAddr = tData(k).iWd(0)
                If 0 <= iAddr And iAddr < VLC_ADR_END Then
                    For j = 0 To 6
                        i = iAddr + j
                        If i <= iNums.GetUpperBound(0) Then
                            ' Any value other than -1 marks the address as received for
                            ' VlcJudgeCommFin.
                            iNums(i) = i + 1
                            lValues(i) = tData(k).iWd(j + 1)
                        End If
                    Next
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Once addresses 0 to 97 are all marked, decodes the identity into globals and class fields
    ''' and returns True; otherwise changes nothing and returns False, so it can be called after
    ''' every batch.
    ''' </summary>
    Public Function VlcSutSetInfo(ByRef iNums() As Integer, ByRef lValues() As Integer, ByRef iParaMcSut_CM_S As Integer) As Boolean

        VlcSutSetInfo = False
        If VlcJudgeCommFin(iNums, VLC_ADR_END) = -1 Then
            iParaMcSut_CM_S = lValues(1)
            giPumpCapaH = CType(lValues(2), Short)
            giPumpCapaL = CType(lValues(3), Short)
            miBcnt = lValues(4)
            miAmpId = lValues(5)
            ' Addresses 7 to 10 give eight ROM-type characters; the first two form the series, and
            ' characters 3 and 4 are parsed as the application number, where CInt raises if they
            ' are not numeric.
            gsCrRomType = Value2Asc(lValues(7)) & Value2Asc(lValues(8)) & Value2Asc(lValues(9)) & Value2Asc(lValues(10))
            gsCrSeries = gsCrRomType.Substring(0, 2)
            gsCrRevType = Value2Asc(lValues(11)) & Value2Asc(lValues(12))
            giCrAppNum = CInt(gsCrRomType.Substring(2, 2))
            ' Addresses 14 and 15 give four unit-type characters, rewritten below as three
            ' characters, a hyphen and the fourth: "ABCD" becomes "ABC-D".
            gsCrUnitType = Value2Asc(lValues(VLC_ADR_SOFT_L)) & Value2Asc(lValues(15))
            gsCrRomSum = Value2Asc(lValues(16)) & Value2Asc(lValues(17)) & Value2Asc(lValues(18)) & Value2Asc(lValues(19))
            gsCrUnitType = gsCrUnitType.Substring(0, 3) & "-" & gsCrUnitType.Substring(3, 1)

            Dim ulTemp As Long
            ' Address 21 is the high word and 22 the low word of a 32-bit total; masking restores
            ' unsigned words. Example: 1 and -1 give &H10000 + &HFFFF = 131071.
            ulTRev100rpmMade = (lValues(VLC_ADR_SOFT_VER) And &HFFFF&) * &H10000
            ulTemp = lValues(22) And &HFFFF&
            ulTRev100rpmMade = ulTRev100rpmMade + ulTemp

            ' Same combination for addresses 23 (high) and 24 (low).
            ulTTimeMinMade = (lValues(23) And &HFFFF&) * &H10000
            ulTemp = lValues(24) And &HFFFF&
            ulTTimeMinMade = ulTTimeMinMade + ulTemp

            VlcSutSetInfo = True
        End If

    End Function

    ''' <summary>
    ''' Sets giCommType from the band the frame type falls in; types outside all three bands leave
    ''' it unchanged.
    ''' </summary>
    Public Function VlcSetCommType(ByVal iFtype As Integer) As Object
        Select Case iFtype
            Case F_TYPE.AKZ_TOP To F_TYPE.AKZ_LAST
                giCommType = COMM_TYPE_AKZ
            Case F_TYPE.SUT_TOP To F_TYPE.SUT_LAST
                giCommType = COMM_TYPE_MC
            Case F_TYPE.ECO_TOP To F_TYPE.ECO_LAST
                giCommType = COMM_TYPE_NECO
        End Select
    End Function

    ''' <summary>
    ''' Counts entries 0 to iMax-1 that are not -1 and returns -1 when all are present, otherwise
    ''' the count; iNums must have at least iMax entries.
    ''' </summary>
    Public Function VlcJudgeCommFin(ByVal iNums() As Integer, ByVal iMax As Integer) As Integer
        Dim i As Integer
        Dim iNums1 As Integer
        iNums1 = 0
        For i = 0 To iMax - 1
            If iNums(i) <> -1 Then
                iNums1 = iNums1 + 1
            End If
        Next
        If iMax <= iNums1 Then
            VlcJudgeCommFin = -1
        Else
            VlcJudgeCommFin = iNums1
        End If
    End Function

    ''' <summary>
    ''' Marks every entry missing with -1; passing the array ByVal still passes its reference, so
    ''' the caller's array is cleared.
    ''' </summary>
    Public Sub VlcCommAryClr(ByVal iNums() As Integer)
        Dim i As Integer
        For i = 0 To iNums.GetUpperBound(0)
            iNums(i) = -1
        Next
    End Sub


#Region "Public Functions"

    ''' <summary>
    ''' Accessors for the values VlcSutSetInfo decoded into class fields.
    ''' </summary>
    Public Function VlcGetTRevMade() As Long
        Return ulTRev100rpmMade
    End Function
    Public Function VlcGetTTimeMade() As Long
        Return ulTTimeMinMade
    End Function
    Function VlcGetBcnt() As Long
        Return miBcnt
    End Function
    ''' <summary>
    ''' miAmpId came from a 32-bit Integer in lValues, so CInt cannot overflow here.
    ''' </summary>
    Function VlcGetAmpId() As Integer
        Return CInt(miAmpId)
    End Function

#End Region

End Class
