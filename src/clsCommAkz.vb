' Talks to a connected controller by building ASCII commands (a two-letter code followed by
' address and value fields, mostly in hex) and sending each through CommHyb.CommRespPacket, whose
' comResult decides success and whose reply text is sliced into fields. getAkzProgID identifies
' the unit from the RV reply, then places its RE reads between setSpeModeOn and setSpeModeOff,
' which send LV with mode 2 and mode 0; getAkzProgSum and setAkzParaRAM also switch special mode
' on first. Parameter reads and writes feed setEESum, which keeps each block of parameters plus
' its sum word totalling zero modulo 65536, using address tables filled in the constructor.
' Measurement setup sends TS, SC and MS commands and records the sampling time and stop flags in
' fields. Several members only return a fixed result without sending anything.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Class clsCommAkz

    ''' <summary>
    ''' Supplies AKZ_SERIES, the divisor that getAlarmHistory and getWarnHistory use to split a
    ''' combined number into a series (the quotient) and an entry number (the remainder).
    ''' </summary>
    Private cAd As New clsAlarmDef

    '----- Moni_Data
    Const MONI_NUM As Short = 7      'Monitor時の送信データ数

    '----- Measurement_Data / Trigger_Data
    Public MEA_TRIG_EDGE_UP_DOWN As Short
    ''' <summary>
    ''' Edge codes set in the constructor; a caller passes one of these as iEdgeType to
    ''' setMeaTrigEdge, where it becomes a single digit of the TS command.
    ''' </summary>
    Public MEA_TRIG_EDGE_UP As Short
    Public MEA_TRIG_EDGE_DOWN As Short
    Const MEA_TRIG_FILTER_NOT_USE As Short = 0
    Const MEA_TRIG_MODE_OR As String = "0"
    Const MEA_TRIG_MODE_AND As String = "1"
    ''' <summary>
    ''' setMeaDataSize always reports this cap as the data count and stores half of it, 1600, in
    ''' glMeaDataMax.
    ''' </summary>
    Const MEA_TOTAL_DATA As Short = 3200             ' 測定データ数上限
    Const MEA_CMD_START As Short = 0
    Const MEA_CMD_STOP As Short = 1
    Const MEA_DATA_NUM As Short = 4 ' 測定ﾃﾞｰﾀ数に応じて変更
    Const MEA_INDEX2COMM_SHIFT As Short = 4 ' 現在地

    '----- AKZ-specific parameter
    Const PARA_PUMP As Short = 25

    '----- Access Special (SQ) Command
    Const AKZ8 As String = "SQ00"

    ''' <summary>
    ''' Revision gates for ROM types starting with SQ00: getAkzProgID reads the program revision
    ''' from memory only when the RV revision is at least 1700, or when the ROM type is exactly
    ''' SQ00xx01 and the revision is at least 1100; both sides are compared through
    ''' CommHyb.cnvRev2Num.
    ''' </summary>
    Const AKZ8REV_READ_ENB As String = "1700"
    Const AKZ8REV_READ_ENB_2_ROM As String = "SQ00xx01"
    Const AKZ8REV_READ_ENB_2_REV As String = "1100"
    ''' <summary>
    ''' Digits sent in the LV command by setSpeMode: setSpeModeOn sends 2 and setSpeModeOff sends 0.
    ''' </summary>
    Const SPE_MODE0 As Short = 0
    Const SPE_MODE1 As Short = 1
    Const SPE_MODE2 As Short = 2

    '----- Alarm History Data
    Const ALM_CODE_TOP As Short = 100       'T.B.D
    ''' <summary>
    ''' Base addresses for history reads: getAlarmHistory starts from ALM_CODE_TOP, or from
    ''' ALM_INFO_TOP minus one when a nonzero data type is added, and switches to the
    ''' series-specific bases below for series 9 and 10 to 12.
    ''' </summary>
    Const ALM_INFO_TOP As Short = 110       'T.B.D
    Const ALM_AKZ9_TOP As Short = 257       'T.B.D
    Const WARN_AKZ9_TOP As Short = 528       'T.B.D
    Const ALM_AKZ10_TOP As Short = 401       'T.B.D
    Const WARN_AKZ10_TOP As Short = 672       'T.B.D
    ''' <summary>
    ''' The four addresses 7A to 7D hex each return two characters of the unit name in getAkzProgID,
    ''' eight characters in all.
    ''' </summary>
    Const PARA_ID_TOP_ADDR As Short = &H7A   'T.B.D
    Const PARA_ID_END_ADDR As Short = &H7D   'T.B.D
    ''' <summary>
    ''' Fixed RE commands for addresses 7E and 7F hex, read by getAkzProgID for the parameter count
    ''' and the parameter revision.
    ''' </summary>
    Const PARA_NUM_CMD As String = "RE007E0000"       'T.B.D
    Const PARA_REV_CMD As String = "RE007F0000"       'T.B.D

    '----- AKZ-specific parameter
    Const ADR9_POWER_ON_COUNT As Short = &H3F9  '0x3F9=1017
    ''' <summary>
    ''' RD addresses used by getPowerOnCount (3F9 hex) and getTimePowerOn (3FE for the hours word,
    ''' 3FF for the day count).
    ''' </summary>
    Const ADR9_TIME_SINCE_PRODUCT As Short = &H3FE
    Const ADR9_DAY_SINCE_PRODUCT As Short = &H3FF
    '----- AKZ10
    '---- Add 2014/05/07
    Private ADDR_SUM As String = ""
    ''' <summary>
    ''' FW addresses for the program checksum; getAkzProgSum copies one into ADDR_SUM, choosing
    ''' ADDR_SUM_10 for application numbers 10 to 12 and ADDR_SUM_9 otherwise.
    ''' </summary>
    Const ADDR_SUM_9 As String = "FFFE000D"
    Const ADDR_SUM_10 As String = "FFFE000E"

    Private mystr As New QPString
    '----- measu
    Private giMeaChSel() As Short         ' データ選択(0:None 1:Use)
    ''' <summary>
    ''' Measurement state: getMeaData hands out copies of glDataTime and glDataBuf, setMeaDataSize
    ''' sets the count, channel number and selection, and the two flags record stop requests and are
    ''' cleared by a successful setMeaStart.
    ''' </summary>
    Private glDataBuf() As Integer        ' ﾃﾞｰﾀ格納場所(ﾊﾞｯﾌｧ)
    Private glDataTime() As Integer       ' TimeBased格納場所(ﾊﾞｯﾌｧ)
    Private glMeaDataMax As Integer       ' データ総数(変換後)
    Private giMeaChEnbNum As Short        ' 選択チャンネル数(=4) 4CH固定
    Private giMeaSamplingTime As Short    ' サンプリング時間
    Private bCmdMeaStop As Boolean        ' 測定中止　確認フラグ(測定を止める時)
    Private bRcvStop As Boolean           ' 測定中止　確認フラグ(受信を止める時)
    '----
    Const CNV_PARA2EE As Short = 300
    '----- for AKZ specific

    ' Sum Adr Check
    Private iArySumPara8(3) As Short    '8系 2,3,4
    ''' <summary>
    ''' Parameter numbers holding block checksums; each block runs from the entry after the previous
    ''' sum address up to the one before its own, with the first block starting at 0. getSumAdrAry
    ''' picks iArySumPara8 for application 0 and iArySumPara9 otherwise.
    ''' </summary>
    Private iArySumPara9(4) As Short    '9,10系 2,3,4,5 4-5 New 2014/07/30
    Private iArySumPara10(4) As Short   '9,10系 2,3,4,5 4-5 New 2014/07/30

    ' MODから読み込んだ全てのデータは、下記配列に再配列
    Dim CommAkzStr(20) As String
    '    0) "Slave Address",1) "Command ID" , 2) "Type"      , 3) "Code Adr 1",
    '    4) "Code Adr2"    , 5) "Action 1"  , 6) "Action 2"   , 7) "No. of steps",
    '    8) "String"       , 9) "Under Unit", 10 "Under", 11, 12 "Pre Unit" , 13 "Pre",
    '    14) "Reserved 1"  , 15) "Writing Level" , 16 "Display Unit", 17 Data adr,
    '    18 Level1 Channel  19 Level2 Channel 20 Level3 Channel

    Private Sub Class_Initialize_Renamed()

        Call StrInit()

        ' Four selection slots, one per measurement channel, indices 0 to 3.
        ReDim giMeaChSel(MEA_DATA_NUM - 1)

        '-----Trigger Edge Define
        MEA_TRIG_EDGE_UP_DOWN = 0
        MEA_TRIG_EDGE_UP = 1
        MEA_TRIG_EDGE_DOWN = 2
        ' setEESum relies on each table being in ascending order, so that the first entry not
        ' below a parameter number names the block containing it.
        iArySumPara8(0) = 39 : iArySumPara8(1) = 79 : iArySumPara8(2) = 89 : iArySumPara8(3) = 99
        iArySumPara9(0) = 39 : iArySumPara9(1) = 79 : iArySumPara9(2) = 89 : iArySumPara9(3) = 94 : iArySumPara9(4) = 99

    End Sub

    Public Sub New()

        ' Runs all field setup, so every instance has the edge codes and sum-address tables ready
        ' before any other call.
        Call Class_Initialize_Renamed()

    End Sub

    ' ＲＯＭ品番情報取得()
    Public Function getAkzProgID(ByRef sCrRomType As String, ByRef sCrSeries As String, ByRef sCrRevType As String, _
                                ByRef iCrAppNum As Short, ByRef sCrUnitType As String) As frmCommu.comResult

        ' Identifies the connected unit. The RV reply gives the ROM type, application number,
        ' series and a first revision; special mode is then switched on so memory and parameter
        ' reads can refine the revision and build the unit type. Every failed exchange exits with
        ' FAIL, so rcvack is returned only when all steps answered. Example: an RV reply starting
        ' SQ091234 gives ROM type SQ09xx34, application 9, series SQ and revision 1200.
        Dim iData(0) As Short
        Dim lData(0) As Integer
        Dim sData As String
        Dim sCmd As String
        Dim iRet As Short

        Dim iStart As Short

        getAkzProgID = frmCommu.comResult.FAIL

        ' Set Program Version Num('RV')
        sCmd = "RV00000000"
        If CommHyb.CommRespPacket(sCmd, sData) <> frmCommu.comResult.rcvack Then Exit Function
        sCrRomType = VB.Mid(sData, 1, 4)
        sCrRomType = sCrRomType & "xx"
        sCrRomType = sCrRomType & VB.Mid(sData, 7, 2)
        ' The application number is the two characters after the series read as hex, so SQ09 gives
        ' 9 and SQ00 gives 0; non-hex text there makes Convert.ToInt32 throw.
        iCrAppNum = Convert.ToInt32(VB.Mid(sCrRomType, 3, 2), 16)
        Call stdOilCon.InitOilconAdr(iCrAppNum)
        sCrSeries = VB.Mid(sCrRomType, 1, 2)
        ' Revision digits come from characters 5 and 6 padded with 00, so 12 becomes 1200.
        sCrRevType = VB.Mid(sData, 5, 2) & "00"
        '----- define unittype here！
        sCrUnitType = ""
        If setSpeModeOn() <> frmCommu.comResult.rcvack Then Exit Function

        ' 読込みアドレス変更(8系)
        '----- Special Mode(On) Program Version Num('Q0')
        If VB.Left(sCrRomType, 4) = AKZ8 Then
            ' 品番によっては、ADR_S_PROG_REV (0x4)しか取れない場合あり(要調整)
            If ((CommHyb.cnvRev2Num(sCrRevType) >= CommHyb.cnvRev2Num(AKZ8REV_READ_ENB)) Or _
                    (sCrRomType = AKZ8REV_READ_ENB_2_ROM And CommHyb.cnvRev2Num(sCrRevType) >= CommHyb.cnvRev2Num(AKZ8REV_READ_ENB_2_REV))) Then
                iData(0) = stdOilCon.ADR_S_PROG_REV
                If Not getMoniData(iData, lData) = frmCommu.comResult.rcvack Then Exit Function
                ' A nonzero memory value replaces the revision with its decimal digits padded or
                ' cut to four characters: 18 gives 1800, 12345 gives 1234; zero keeps the RV
                ' revision.
                If Not lData(0) = 0 Then sCrRevType = VB.Left(CStr(lData(0)) & "0000", 4)
            End If
        Else
            iData(0) = stdOilCon.ADR_S_PROG_REV
            If Not getMoniData(iData, lData) = frmCommu.comResult.rcvack Then Exit Function
            If Not lData(0) = 0 Then sCrRevType = VB.Left(CStr(lData(0)) & "0000", 4)
        End If

        '----- 9/12K Program Version Num('QM')
        For iStart = PARA_ID_TOP_ADDR To PARA_ID_END_ADDR
            ' Characters 5 to 8 of each reply are two hex bytes turned into characters, so the
            ' four reads build an eight-character name whose trailing spaces are then trimmed.
            sCmd = "RE" & VB.Right("0000" & Hex(iStart), 4) & "0000"
            If CommHyb.CommRespPacket(sCmd, sData) <> frmCommu.comResult.rcvack Then Exit Function
            sCrUnitType = sCrUnitType & Chr(Val("&H" & VB.Mid(sData, 5, 2)))
            sCrUnitType = sCrUnitType & Chr(Val("&H" & VB.Mid(sData, 7, 2)))
        Next iStart
        sCrUnitType = VB.RTrim(sCrUnitType)
        sCrUnitType = sCrUnitType & "-"
        '----- Parameter Num
        If CommHyb.CommRespPacket(PARA_NUM_CMD, sData) <> frmCommu.comResult.rcvack Then Exit Function
        ' The parameter count is characters 5 to 8 in hex, written as three decimal digits: 0064
        ' gives 100 and 000A gives 010. The finished text has the form name-count.revision, with a
        ' single revision character after the dot.
        sCrUnitType = sCrUnitType & VB6.Format(Val("&H" & VB.Mid(sData, 5, 4)), "000")
        '----- Parameter Revision
        sCrUnitType = sCrUnitType & "."
        If CommHyb.CommRespPacket(PARA_REV_CMD, sData) <> frmCommu.comResult.rcvack Then Exit Function
        sCrUnitType = sCrUnitType & Chr(Val("&H" & VB.Mid(sData, 7, 2)))

        ' Switching special mode off must also succeed for the call to report rcvack.
        If setSpeModeOff() <> frmCommu.comResult.rcvack Then Exit Function

        getAkzProgID = frmCommu.comResult.rcvack

    End Function

    ' ＲＯＭ品番情報取得(checksum)
    Public Function getAkzProgSum(ByRef sCrRomSum As String) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim iRet As Short

        ' The address depends on CommonLib.giCrAppNum rather than a parameter, so that global must
        ' already hold the application number. The return value is whatever the FW exchange
        ' produced, and the checksum text is characters 5 to 8 of the reply.
        getAkzProgSum = frmCommu.comResult.FAIL

        ' Set Special Mode(ON)
        If setSpeModeOn() <> frmCommu.comResult.rcvack Then Exit Function

        Select Case CommonLib.giCrAppNum

            Case 10 To 12
                ADDR_SUM = ADDR_SUM_10
            Case Else
                ADDR_SUM = ADDR_SUM_9

        End Select

        sCmd = "FW" & ADDR_SUM
        getAkzProgSum = CommHyb.CommRespPacket(sCmd, sData)
        If getAkzProgSum <> frmCommu.comResult.rcvack Then Exit Function
        sCrRomSum = sData.Substring(4, 4)

        ' Set Special Mode(Off)
        If setSpeModeOff() <> frmCommu.comResult.rcvack Then Exit Function

    End Function

    ' ポンプ容量取得
    Public Function getPump(ByRef iPumpCapaL As Short) As frmCommu.comResult

        'Init (set the iPumpCapaL to 0 and return)
        getPump = frmCommu.comResult.rcvack
        ' Always reports a capacity of 0 with rcvack, without talking to the unit.
        iPumpCapaL = 0

        ' no need to check the pumpsize as read from roms

    End Function

    ' 特殊モード設定
    Public Function setSpeMode(ByVal iSpeMode As Short) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim iRet As Short

        ' A nonzero return from comOpen exits before sending, leaving the result at its default
        ' value.
        iRet = frmCommu.comOpen(CommonLib.gComPort)
        If iRet Then Exit Function

        ' Only the last decimal digit is sent, keeping the command ten characters: 2 gives
        ' LV00000002, and 12 gives the same.
        iSpeMode = iSpeMode Mod 10
        sCmd = "LV0000000" & iSpeMode
        setSpeMode = CommHyb.CommRespPacket(sCmd, sData)

    End Function

    ' 特殊モード設定（入）
    Public Function setSpeModeOn() As frmCommu.comResult

        setSpeModeOn = setSpeMode(SPE_MODE2)

    End Function

    ' 特殊モード設定(Program Adjust Mode)
    Public Function setSpeModeOff() As frmCommu.comResult

        setSpeModeOff = setSpeMode(SPE_MODE0)

    End Function

    ' ＥＥＰＲＯＭへの全パラメータ値書込み要求
    Public Function saveAllPara2EEPROM() As frmCommu.comResult

        ' Reports success without sending anything.
        saveAllPara2EEPROM = frmCommu.comResult.rcvack

    End Function

    ' パラメータデータＥＥＰＲＯＭ読込み要求(06)
    Public Function getAkzParaData(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String

        ' データ取得
        sAdr = VB.Right("0000" & Hex(iParaNum), 4)
        sCmd = "RE" & sAdr & "0000"
        getAkzParaData = CommHyb.CommRespPacket(sCmd, sData)
        If getAkzParaData <> frmCommu.comResult.rcvack Then Exit Function
        lData = Val("&H" & VB.Mid(sData, 5))

    End Function

    ' パラメータデータＥＥＰＲＯＭ書込み要求(07)
    Public Function setAkzParaData(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String
        Dim sVal As String

        ' データ設定
        sAdr = VB.Right("0000" & Hex(iParaNum), 4)
        ' Only the low four hex digits of the value are sent, so a negative value goes out as its
        ' 16-bit two's complement: -1000 becomes FC18. This is how setEESum's negative sum reaches
        ' the unit.
        sVal = VB.Right("0000" & Hex(lData), 4)
        sCmd = "WE" & sAdr & sVal
        setAkzParaData = CommHyb.CommRespPacket(sCmd, sData)
        If setAkzParaData <> frmCommu.comResult.rcvack Then Exit Function

    End Function

    ' パラメータデータＲＡＭ書込み要求(05)
    Public Function setAkzParaRAM(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String
        Dim sVal As String

        ' 特殊モード操作
        If setSpeModeOn() <> frmCommu.comResult.rcvack Then Exit Function

        ' データ設定
        sAdr = VB.Right("0000" & Hex(iParaNum), 4)
        ' Same address and value encoding as setAkzParaData but sent as WD after special mode is
        ' on; a failed switch-on has already exited with the default result.
        sVal = VB.Right("0000" & Hex(lData), 4)
        sCmd = "WD" & sAdr & sVal
        setAkzParaRAM = CommHyb.CommRespPacket(sCmd, sData)
        If setAkzParaRAM <> frmCommu.comResult.rcvack Then Exit Function

    End Function

    ' パラメータラベル取得(04)
    Public Function getAkzParaLabel(ByVal iParaNum As Short, ByRef sLabel As String) As frmCommu.comResult

        ' "RV"応答のラベルで済ませている
        getAkzParaLabel = frmCommu.comResult.rcvack

    End Function

    ' 入電回数読込み要求
    Public Function getPowerOnCount(ByRef lCount As Integer) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String

        ' アドレス(0x03f9 = 1017)
        sAdr = VB.Right("0000" & Hex(ADR9_POWER_ON_COUNT), 4)
        ' Sends RD03F90000; the count is the last four reply characters read as hex, and lCount
        ' changes only on rcvack.
        sCmd = "RD" & sAdr & "0000"
        getPowerOnCount = CommHyb.CommRespPacket(sCmd, sData)
        If getPowerOnCount = frmCommu.comResult.rcvack Then lCount = Val("&H" & VB.Right(sData, 4))

    End Function

    Public Function getRevAndTimePowerOn(ByRef lSumRevPowerOn As Integer, ByRef lSumTimePowerOn As Integer) As frmCommu.comResult

        ' Returns rcvack and leaves both outputs as they were, without any request.
        getRevAndTimePowerOn = frmCommu.comResult.rcvack

    End Function

    Public Function getTimePowerOn(ByRef iCrAppNum As Short, ByRef sSumTimePowerOn As String) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String
        Dim iData As Integer

        Dim sAdrDay As String    '/// ADD 2005/01/18 4.01 for 9系-15系共通 仕様
        Dim sTmpHour As String   '/// ADD 2005/01/18 4.01 for 9系-15系共通 仕様

        ' アプリケーション番号により動作が変る
        If (iCrAppNum = 0) Then getTimePowerOn = frmCommu.comResult.rcvack : sSumTimePowerOn = "" : Exit Function

        ' Application number 0 has already returned rcvack with an empty string; from here any
        ' failed read returns FAIL.
        getTimePowerOn = frmCommu.comResult.FAIL
        ' アドレス(0x03fe = 1022)
        sTmpHour = VB.Right("0000" & Hex(ADR9_TIME_SINCE_PRODUCT), 4)
        sCmd = "RD" & sTmpHour & "0000"
        If Not CommHyb.CommRespPacket(sCmd, sData) = frmCommu.comResult.rcvack Then Exit Function
        iData = Val("&H" & VB.Right(sData, 4))
        ' The hours word from 3FE is converted by CommHyb.convData2hm and held until the day count
        ' has been read.
        sTmpHour = CommHyb.convData2hm(iData)

        '/// MOD 2005/01/18 4.01 for 9系-15系共通 仕様
        ' アドレス(0x03ff = 1023)
        sAdrDay = VB.Right("0000" & Hex(ADR9_DAY_SINCE_PRODUCT), 4)
        sCmd = "RD" & sAdrDay & "0000"
        If Not CommHyb.CommRespPacket(sCmd, sData) = frmCommu.comResult.rcvack Then Exit Function
        iData = Val("&H" & VB.Right(sData, 4))

        ' The text is the day count in decimal, a d, then the converted hours, so 12 days gives
        ' 12d followed by that text.
        sSumTimePowerOn = iData & "d" & sTmpHour

        getTimePowerOn = frmCommu.comResult.rcvack

    End Function

    ' アラームヒストリー取得(0x1c)
    Public Function getAlarmHistory(ByVal iAlmNum As Short, ByRef iDataType As Integer, ByRef lData As Integer) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String
        Dim iStatAdrStart As Short

        ' Worked address: number 3 with data type 0 reads 100+3 = 103, sent as RE00670000; with
        ' type 1 it reads 109+3+1 = 113, sent as RE00710000.
        iStatAdrStart = ALM_CODE_TOP
        If Not iDataType = 0 Then iStatAdrStart = ALM_INFO_TOP - 1

        ' 下1桁でalarm numberを抽出（もっと良い方法あり？）
        Select Case (iAlmNum \ cAd.AKZ_SERIES)
            ' When the number divided by cAd.AKZ_SERIES gives 9, or 10 to 12, the series base
            ' replaces the default and only the remainder is kept as the entry number; the data
            ' type is still added on top.
            Case 9
                iStatAdrStart = ALM_AKZ9_TOP
                iAlmNum = iAlmNum Mod cAd.AKZ_SERIES
            Case 10 To 12
                iStatAdrStart = ALM_AKZ10_TOP
                iAlmNum = iAlmNum Mod cAd.AKZ_SERIES
        End Select

        ' データ取得
        sAdr = VB.Right("0000" & Hex(iStatAdrStart + iAlmNum + iDataType), 4)
        sCmd = "RE" & sAdr & "0000"
        getAlarmHistory = CommHyb.CommRespPacket(sCmd, sData)
        ' lData is set from reply character 5 onward, read as hex, only on rcvack.
        If getAlarmHistory = frmCommu.comResult.rcvack Then lData = Val("&H" & VB.Mid(sData, 5))

    End Function

    ' ワーニングヒストリー取得
    Public Function getWarnHistory(ByVal iWarnNum As Short, ByRef iDataType As Integer, ByRef lData As Integer) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String
        Dim iStatAdrStart As Short

        ' 下1桁でwarning numberを抽出（もっと良い方法あり？）
        Select Case (iWarnNum \ cAd.AKZ_SERIES)
            ' Warnings have no default base: a number whose quotient is not 9 to 12 keeps base 0,
            ' so the address is just the number plus the data type.
            Case 9
                iStatAdrStart = WARN_AKZ9_TOP
                iWarnNum = iWarnNum Mod cAd.AKZ_SERIES
            Case 10 To 12
                iStatAdrStart = WARN_AKZ10_TOP
                iWarnNum = iWarnNum Mod cAd.AKZ_SERIES
        End Select

        ' データ取得
        sAdr = VB.Right("0000" & Hex(iStatAdrStart + iWarnNum + iDataType), 4)
        sCmd = "RE" & sAdr & "0000"
        getWarnHistory = CommHyb.CommRespPacket(sCmd, sData)
        If getWarnHistory = frmCommu.comResult.rcvack Then lData = Val("&H" & VB.Mid(sData, 5))

    End Function

    Public Function getAlarmIndex(ByVal iCrAppNum As Short, ByRef lAlarmIndex As Integer, ByRef lWarnIndex As Integer) As frmCommu.comResult
        ' Application 0 reports rcvack without reading; 9 uses the ADR9 history-number addresses
        ' and 10 to 12 the ADR10 ones. The alarm index is read first, and a failure there skips
        ' the warning read. Any other number returns the default result.
        Select Case iCrAppNum
            Case 0
                getAlarmIndex = frmCommu.comResult.rcvack
            Case 9
                getAlarmIndex = getAkzParaData(stdOilCon.ADR9_EE_ALARM_HISTORY_NO, lAlarmIndex)
                If getAlarmIndex <> frmCommu.comResult.rcvack Then Exit Function
                getAlarmIndex = getAkzParaData(stdOilCon.ADR9_EE_WARNING_HISTORY_NO, lWarnIndex)
            Case 10 To 12
                getAlarmIndex = getAkzParaData(stdOilCon.ADR10_EE_ALARM_HISTORY_NO, lAlarmIndex)
                If getAlarmIndex <> frmCommu.comResult.rcvack Then Exit Function
                getAlarmIndex = getAkzParaData(stdOilCon.ADR10_EE_WARNING_HISTORY_NO, lWarnIndex)
        End Select
    End Function

    ' メモリ値リードコマンド(0x32)
    Public Function getReadMem(ByVal iCrAppNum As Integer, ByVal iAddr As Integer, ByRef iData As Integer) As frmCommu.comResult

        Dim sCmd As String
        Dim sData As String
        Dim sAdr As String

        ' Only application numbers 9 to 12 send the request; 0 returns rcvack and anything else
        ' returns the default result.
        Select Case iCrAppNum
            Case 0
                getReadMem = frmCommu.comResult.rcvack
                Exit Function       '機種名未設定時、実行しない
            Case 9, 10, 11, 12
            Case Else
                Exit Function
        End Select

        sAdr = VB.Right("00000000" & Hex(iAddr), 8) '8桁目からの抽出文字列イメージ方法、要注意
        ' The address is padded to eight hex digits and sent low word first, so 12345678 hex gives
        ' FW56781234.
        sCmd = "FW" & VB.Right(sAdr, 4) & VB.Left(sAdr, 4)

        getReadMem = CommHyb.CommRespPacket(sCmd, sData)
        If getReadMem = frmCommu.comResult.rcvack Then iData = Val("&H" + sData.Substring(4, 4))

    End Function

    ' モニターデータの選択
    Public Function setMoniData(ByRef iMoniNo As Short, ByVal iSelectNo As Short, ByRef iScaleNo As Short) As frmCommu.comResult

        ' Always reports FAIL; no monitor selection is sent.
        setMoniData = frmCommu.comResult.FAIL

    End Function

    ' モニターデータを取得
    ' モニタ測定データ受信（バイナリ生データ）
    Public Function getMoniData(ByRef iStat() As Short, ByRef lMoniData() As Integer) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sAdr As String
        Dim iCount As Short  ' カウンタ
        Dim iRet As Short

        getMoniData = frmCommu.comResult.FAIL

        ' Reads one word per address in iStat with RD, so lMoniData needs at least as many slots.
        ' The first failure returns FAIL, with earlier slots already filled. For example, address
        ' 4 sends RD00040000 and stores the last four reply characters read as hex.
        For iCount = 0 To UBound(iStat) Step 1

            sAdr = VB.Right("0000" & Hex(iStat(iCount)), 4)
            sCmd = "RD" & sAdr & "0000"
            iRet = CommHyb.CommRespPacket(sCmd, sData)
            If iRet <> frmCommu.comResult.rcvack Then Exit Function
            lMoniData(iCount) = Val("&H" & VB.Right(sData, 4))

        Next

        getMoniData = frmCommu.comResult.rcvack

    End Function

    'タイプラインテストの機能と異なるため
    'データ設定
    Public Function setMeaTrigLevel(ByRef iIndex As Short, ByRef iTrigLevel As Short) As frmCommu.comResult

        Dim sCmd As String
        Dim sData As String

        ' The level is offset by 4000 and written as four digits, so index 1 with level -100 gives
        ' TS103900.
        sCmd = "TS" & VB6.Format(iIndex, "0") & "0" & VB6.Format(iTrigLevel + 4000, "0000")
        setMeaTrigLevel = CommHyb.CommRespPacket(sCmd, sData)

    End Function

    ' トリガエッジタイプ設定(0x05)
    Public Function setMeaTrigEdge(ByRef iIndex As Short, ByRef iEdgeType As Short) As frmCommu.comResult

        Dim sCmd As String
        Dim sData As String

        ' A negative index exits without sending. Otherwise index 2 with edge code 1 gives
        ' TS211000, the trailing 000 being the filter value MEA_TRIG_FILTER_NOT_USE.
        If iIndex < 0 Then Exit Function
        sCmd = "TS" & VB6.Format(iIndex, "0") & "1" & iEdgeType & VB6.Format(MEA_TRIG_FILTER_NOT_USE, "000")
        setMeaTrigEdge = CommHyb.CommRespPacket(sCmd, sData)

    End Function

    ' サンプリングタイム設定(0x11)
    Public Function setMeaSamplingTime(ByRef iTime As Short) As frmCommu.comResult

        Dim sCmd As String
        Dim sData As String

        ' Cleared first so a failed exchange leaves 0 recorded; a time of 10 is sent as SC000010
        ' and stored only on rcvack.
        giMeaSamplingTime = 0
        sCmd = "SC" & "00" & VB6.Format(iTime, "0000")
        setMeaSamplingTime = CommHyb.CommRespPacket(sCmd, sData)
        If setMeaSamplingTime <> frmCommu.comResult.rcvack Then Exit Function
        giMeaSamplingTime = iTime

    End Function

    ' プレトリガー設定(0x09)
    Public Function setMeaTrigPreTrig(ByRef iTrigOrAnd As Short, ByRef iPreTrigPer As Short, ByRef iMeaDataNum As Short) As frmCommu.comResult

        Dim sCmd As String
        Dim sData As String
        Dim iTrigCount As Short

        ' The pre-trigger count is a percentage of the data count: 3200 points at 25 percent gives
        ' 800, sent with OR/AND digit 0 as TS400800. The division is floating point, and the
        ' result is rounded when stored in the Short.
        iTrigCount = CInt(iMeaDataNum) * iPreTrigPer / 100
        sCmd = "TS4" & iTrigOrAnd & VB6.Format(iTrigCount, "0000")
        setMeaTrigPreTrig = CommHyb.CommRespPacket(sCmd, sData)

    End Function

    'set the which channel is need to get the data
    'データ測定用パラメータ設定
    '未実装
    Public Function setMeaData(ByRef iDataNum As Short, ByVal iSelData As Short, _
                                    ByRef iScaleNo As Short) As frmCommu.comResult

        ' Reports rcvack without sending; no channel selection is configured here.
        setMeaData = frmCommu.comResult.rcvack
        Exit Function

    End Function

    ' 測定開始（0x15）
    Public Function setMeaStart(ByRef iState As Short, ByRef iDataTopNo As Short) As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String
        Dim sTmp As String

        ' The start and stop commands are padded with spaces to eight characters.
        sCmd = "MS0     "  '起動コマンド
        setMeaStart = CommHyb.CommRespPacket(sCmd, sData)
        If setMeaStart <> frmCommu.comResult.rcvack Then Exit Function
        '測定状態取得処理
        sTmp = Mid(sData, 1, 1)         '最初がMならば
        ' A reply is accepted only if it is exactly eight characters long and begins with M;
        ' otherwise the result becomes FAIL.
        If sTmp = "M" And Len(sData) = 8 Then
            '測定状態判定処理
        Else
            setMeaStart = frmCommu.comResult.FAIL
            Exit Function
        End If
        ' The fourth reply character is the state, and a non-digit there makes CShort throw. Both
        ' stop flags are cleared only after a good reply.
        iState = CShort(Mid(sData, 4, 1))
        bCmdMeaStop = False
        bRcvStop = False

    End Function

    ' 強制中止（0x15）
    Public Function setMeaStop() As frmCommu.comResult

        ' The flag is set before the stop is sent, so it stays set even if the exchange fails; the
        ' result is CommMeaStop's.
        bCmdMeaStop = True
        setMeaStop = CommMeaStop()

    End Function

    '
    Private Function CommMeaStop() As frmCommu.comResult

        Dim sData As String
        Dim sCmd As String

        sCmd = "MS1     "  '中止コマンド
        ' Returns the exchange result as it is, with no check of the reply text.
        CommMeaStop = CommHyb.CommRespPacket(sCmd, sData)
        ' No Error check

    End Function

    ' シリアル受信停止 (Stop Only MS-DOS, KeyKeeper Read Request)
    Public Function CommRcvStop() As frmCommu.comResult

        ' Sets the flag only; nothing is sent.
        bRcvStop = True

    End Function

    ' データストレージクリアのコマンドを自動的に発行し、Giagaデータ領域アドレスの取得する
    Public Function getMeaStorageStop(ByRef sBufAddr As String, ByRef sBufSize As Integer) As frmCommu.comResult

        ' Reports rcvack and leaves both outputs unchanged.
        getMeaStorageStop = frmCommu.comResult.rcvack

    End Function

    ' 測定点数設定
    Public Sub setMeaDataSize(ByRef iSel() As Short, ByRef iDataMax As Short)

        Dim iMeaChEnbNum As Short      ' 選択チャンネル数(=4) 4CH固定
        Dim iCount As Short            ' カウンタ

        ' iSel must have at least four entries, since each of the MEA_DATA_NUM slots is read.
        iMeaChEnbNum = 0
        For iCount = 0 To MEA_DATA_NUM - 1
            If iSel(iCount) > 0 Then
                iMeaChEnbNum = iMeaChEnbNum + 1
            End If
        Next
        ' The data count is always set to the 3200 cap, halved to 1600 for glMeaDataMax, and the
        ' channel number is fixed at 4 whatever the selection.
        iDataMax = MEA_TOTAL_DATA          ' 測定データ数上限設定
        glMeaDataMax = iDataMax \ 2         ' データ総数(変換後)
        If glMeaDataMax < 0 Then glMeaDataMax = 0
        giMeaChEnbNum = MEA_DATA_NUM
        giMeaChSel = VB6.CopyArray(iSel)

        Exit Sub

    End Sub

    ' 測定データ取り出し（シリアルから）／上位で”データ読取り要求”コマンドを発行し処理する
    ' これをシミュレーション機能の起動モジュール
    Public Sub getMeaData(ByRef lTimeBuf(,) As Integer, ByRef lMeaData(,) As Integer)

        ' Callers get copies of the stored time and data buffers, so changes on their side do not
        ' reach this object.
        lTimeBuf = VB6.CopyArray(glDataTime)
        lMeaData = VB6.CopyArray(glDataBuf)

    End Sub

    ' 測定データ読込み要求(0x12)
    Public Function rcvMeaData(ByRef iDataTopNo As Short, ByRef iSamplingTime As Short) As frmCommu.comResult

        ' Reports rcvack without requesting data.
        rcvMeaData = frmCommu.comResult.rcvack

    End Function
    '-------------------------- 2003/09/01 -----------------------
    ' Eeprom Sum Auto Set
    Public Function SetEESumAll(ByRef iCrAppNum As Short) As frmCommu.comResult

        Dim iCount As Short
        Dim iSumAdr() As Short

        ' Recomputes every checksum block for the application number, since passing a sum address
        ' itself to setEESum selects that address's own block. For application 9 that is 39, 79,
        ' 89, 94 and 99 in turn. The first failure stops the loop and returns rcvNAK.
        iSumAdr = getSumAdrAry(iCrAppNum)

        SetEESumAll = frmCommu.comResult.rcvNAK
        For iCount = 0 To UBound(iSumAdr)
            If setEESum(iSumAdr(iCount), iCrAppNum) <> frmCommu.comResult.rcvack Then Exit Function
        Next

        SetEESumAll = frmCommu.comResult.rcvack

        Exit Function

    End Function
    '-------------------------------------------------------------

    Public Function setEESum(ByRef iParaNum As Short, ByRef iCrAppNum As Short) As frmCommu.comResult

        Dim iStartNum As Short
        Dim iEndNum As Short
        Dim iSumNum As Short
        Dim iCount As Short
        Dim lData As Integer
        Dim lTmpSum As Integer
        Dim iSumAdr() As Short

        iSumAdr = getSumAdrAry(iCrAppNum)

        setEESum = frmCommu.comResult.rcvNAK

        lTmpSum = 0
        ' Finds the first sum address not below iParaNum; its block runs from the entry after the
        ' previous sum address to the one before it. With application 9, parameter 85 selects sum
        ' address 89 and block 80 to 88, and parameter 10 selects 39 and block 0 to 38.
        iStartNum = -1
        For iCount = 0 To UBound(iSumAdr)
            If iParaNum <= iSumAdr(iCount) Then
                iSumNum = iSumAdr(iCount)
                iEndNum = iSumNum - 1
                If iCount = 0 Then
                    iStartNum = 0
                Else : iStartNum = iSumAdr(iCount - 1) + 1
                End If
                Exit For
            End If
        Next
        ' A parameter above the last sum address, 99 in both tables, belongs to no block and
        ' returns rcvack without writing.
        If iStartNum = -1 Then setEESum = frmCommu.comResult.rcvack : Exit Function


        For iCount = iStartNum To iEndNum
            If getAkzParaData(iCount, lData) <> frmCommu.comResult.rcvack Then Exit Function
            lTmpSum = lTmpSum + lData
        Next

        ' VB Mod keeps the sign of the dividend, so a block sum of 1000 gives -1000, which is
        ' written as FC18; the block plus its sum word then totals 0 modulo 65536. Any failed read
        ' or write before this returns rcvNAK.
        lTmpSum = (0 - lTmpSum) Mod 65536

        If setAkzParaData(iSumNum, lTmpSum) <> frmCommu.comResult.rcvack Then Exit Function

        setEESum = frmCommu.comResult.rcvack

    End Function

    Public Function getSumAdrAry(ByRef iCrAppNum As Short) As Short()

        Dim iSumPara() As Short

        Dim iCount As Short
        Dim iReturn() As Short

        ' Application 0 gets the four-entry table and every other number gets the five-entry one;
        ' the returned array is a copy, so callers cannot alter the stored tables.
        Select Case iCrAppNum

            Case 0
                iSumPara = VB6.CopyArray(iArySumPara8)       '2,3,4
            Case 9, 10
                iSumPara = VB6.CopyArray(iArySumPara9)     '2,3,4,5
            Case Else
                iSumPara = VB6.CopyArray(iArySumPara9)     '2,3,4,5

        End Select

        getSumAdrAry = VB6.CopyArray(iSumPara)


    End Function

    Private Function StrInit() As Short

        ' Only entries 1 and 2 of CommAkzStr are set here, from CommonLib's string table.
        CommAkzStr(1) = CommonLib.GetStrTbl("CommSutStr(1)")
        CommAkzStr(2) = CommonLib.GetStrTbl("CommSutStr(2)")

    End Function

End Class
