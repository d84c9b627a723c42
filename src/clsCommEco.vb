' Wraps a line-based command protocol for an attached device. Each public function builds a short
' fixed-width request packet (a two-letter code followed by digits or spaces), passes it to
' CommHyb.CommRespPacket, and returns that call's comResult. A reply is parsed only when the
' result is rcvack. Monitor and measurement slot selections are remembered in flag arrays, so
' later reads can force slots set to "no item" to zero. Measurement capture needs an order of
' calls: setMeaDataSize fixes the row and channel counts, rcvMeaData then fills the shared buffers
' one request at a time while checking the stop flag set by CommRcvStop, and getMeaData copies the
' buffers out.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class clsCommEco
	
    ''' <summary>
    ''' Used only to size the iStat array that getMoniData returns.
    ''' </summary>
    Const MONI_NUM As Short = 7 'モニタデータ数
    'データのトリガエッジ
    Public MEA_TRIG_EDGE_UP_DOWN As Short
    ''' <summary>
    ''' These edge codes are instance fields rather than constants, so they hold 0 until the
    ''' constructor's initializer sets them to 0, 1 and 2.
    ''' </summary>
    Public MEA_TRIG_EDGE_UP As Short
    Public MEA_TRIG_EDGE_DOWN As Short
    'データトリガOR,AND設定用
    Const MEA_TRIG_FILTER_NOT_USE As Short = 0 '使わない
    Const MEA_TRIG_MODE_OR As String = "0"
    Const MEA_TRIG_MODE_AND As String = "1"
	
    '計測データ数
    Const MEA_TOTAL_DATA As Short = 3200 '計測データ最大数
	
    '計測開始停止
    Const MEA_CMD_START As Short = 0
    Const MEA_CMD_STOP As Short = 1
	
    '計測データセレクトにおける計測データ数
    Const MEA_DATA_NUM As Short = 4 '計測データ最大数
	
    'パラメータNoとコマンドNo補正数
    Const MEA_INDEX2COMM_SHIFT As Short = 4
	
    ''' <summary>
    ''' Parameter number that getPump reads, which produces the request "RP25    ".
    ''' </summary>
    Const PARA_PUMP As Short = 25
	
    Dim mystr As New QPString
    ''' <summary>
    ''' Per-channel item selection. The initializer sizes it to four entries, setMeaDataSize
    ''' replaces it with a copy of the caller's array, and setMeaData updates one entry after each
    ''' acknowledged send.
    ''' </summary>
    Dim giMeaChSel() As Short
    ''' <summary>
    ''' Rows of four channel values that rcvMeaData fills and getMeaData copies out. It holds
    ''' nothing until rcvMeaData has run.
    ''' </summary>
    Dim glDataBuf(,) As Integer '計測データ格納配列
    ''' <summary>
    ''' One column of sample times, one per row of glDataBuf, each being the row number times the
    ''' sampling time.
    ''' </summary>
    Dim glDataTime(,) As Integer 'タイム格納配列
    ''' <summary>
    ''' Number of RD requests that rcvMeaData sends. setMeaDataSize sets it to 1600, which is half
    ''' of MEA_TOTAL_DATA.
    ''' </summary>
    Dim glMeaDataMax As Integer '計測データ数
    ''' <summary>
    ''' Channels per row. rcvMeaData divides by this value, so setMeaDataSize must run first to set
    ''' it to 4.
    ''' </summary>
    Dim giMeaChEnbNum As Short '計測データ選択数
    Dim giMeaSamplingTime As Short '計測データサンプリング時間
    ''' <summary>
    ''' Set by setMeaStop and cleared by setMeaStart after an accepted start reply.
    ''' </summary>
    Dim bCmdMeaStop As Boolean 'True:計測中止コマンド発行,False:発行せず
    ''' <summary>
    ''' Set by CommRcvStop and tested by rcvMeaData before each request. setMeaStart clears it so
    ''' that a stale stop does not abort a new capture.
    ''' </summary>
    Dim bRcvStop As Boolean 'True:計測停止コマンド受信,False:停止コマンド発行せず
    ''' <summary>
    ''' Four no-item flags for monitor slots 0-3, written by setMoniData. An index above 3 throws.
    ''' </summary>
    Dim bNoData(3) As Boolean 'True:データNone
    ''' <summary>
    ''' Four per-channel flags written by setMeaData and read by rcvMeaData, which stores 0 for any
    ''' flagged channel.
    ''' </summary>
    Dim bNoMeaData(3) As Boolean 'True:計測データNone (setMeaData)
	
    ''' <summary>
    ''' Loads the string table entries and gives the public edge fields their codes. The constructor
    ''' calls it.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        StrInit() '文字列初期化
        ReDim giMeaChSel(MEA_DATA_NUM - 1)
        MEA_TRIG_EDGE_UP_DOWN = 0 ' 両エッジ
        MEA_TRIG_EDGE_UP = 1 ' 上昇エッジ
        MEA_TRIG_EDGE_DOWN = 2 ' 下降エッジ
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
	
    ''' <summary>
    ''' Sends RT, RR, RS and RC in that order and returns at the first result that is not rcvack, so
    ''' outputs for the later requests are left as they were. The ROM type is the RT reply from its
    ''' fifth character joined to the RR reply from its fifth character. The revision type is
    ''' characters 3-4 of the RR reply followed by characters 3-4 of the RS reply. The application
    ''' number is characters 3-4 of the ROM type, converted implicitly to Short.
    ''' </summary>
    Public Function getEcoProgID(ByRef sCrRomType As String, ByRef sCrSeries As String,
                                 ByRef sCrRevType As String, ByRef iCrAppNum As Short,
                                 ByRef sCrUnitType As String) As frmCommu.comResult
        Dim sComResp As String
        Dim sComPacket As String
        Dim shtUnit As Object
        getEcoProgID = frmCommu.comResult.FAIL
        'リクエストコマンド発行
        sComPacket = "RT      "
        getEcoProgID = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getEcoProgID <> frmCommu.comResult.rcvack Then Exit Function
        ' Skips the first four characters of the reply; the rest is the RT part of the ROM type.
        sCrRomType = Microsoft.VisualBasic.Mid(sComResp, 5)
        'シリーズの抜き出し(先頭2文字)
        sCrSeries = Microsoft.VisualBasic.Mid(sCrRomType, 1, 2)
        'リクエストコマンド発行
        sComPacket = "RR      "
        getEcoProgID = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getEcoProgID <> frmCommu.comResult.rcvack Then Exit Function
        sCrRomType = sCrRomType & Microsoft.VisualBasic.Mid(sComResp, 5)
        'リビジョンタイプの抜き出し
        sCrRevType = Microsoft.VisualBasic.Mid(sComResp, 3, 2)
        'リクエストコマンド発行
        sComPacket = "RS      "
        getEcoProgID = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getEcoProgID <> frmCommu.comResult.rcvack Then Exit Function
        sCrRevType = sCrRevType & Microsoft.VisualBasic.Mid(sComResp, 3, 2)
        'リクエストコマンド発行
        sComPacket = "RC      "
        getEcoProgID = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getEcoProgID <> frmCommu.comResult.rcvack Then Exit Function
        '単位の抜き出し
        sCrUnitType = Microsoft.VisualBasic.Mid(sComResp, 5)
        ' Val reads the leading number of the RC reply, and Format pads it to three digits. For
        ' example, "7" becomes 7, which becomes "007".
        shtUnit = Val(sCrUnitType)
        sCrUnitType = VB6.Format(shtUnit, "000")
        ' A negative value is negated after formatting. For example, "-5" is formatted as "-005",
        ' and multiplying by -1 leaves "5", without padding. Text that Val cannot read as a number
        ' becomes 0 and gives "000".
        If IsNumeric(sCrUnitType) Then
            If sCrUnitType < 0 Then
                sCrUnitType = sCrUnitType * -1
            End If
        Else
            sCrUnitType = "Unknown"
        End If
        'アプリケー態様の抜き出し(先頭2文字)
        iCrAppNum = Mid(sCrRomType, 3, 2)
    End Function

    ''' <summary>
    ''' Sends the same RS request used by getEcoProgID, and on rcvack returns the reply from its
    ''' fifth character onward.
    ''' </summary>
    Public Function getEcoProgSum(ByRef sCrRomSum As String) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComResp As String
        getEcoProgSum = frmCommu.comResult.FAIL
        'リクエストコマンド発行
        sComPacket = "RS      "
        getEcoProgSum = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getEcoProgSum <> frmCommu.comResult.rcvack Then Exit Function
        sCrRomSum = Microsoft.VisualBasic.Mid(sComResp, 5)
	End Function

    '25.REFERENCE_LEVEL(OFF_CONTROL_LEVEL)時のパラメータのカットオフレベルを決定するためのポンプ出力を取得する
    Public Function getPump(ByRef iPumpCapaL As Short) As frmCommu.comResult
        Dim lParaData As Integer

        ' The output is cleared first. If the read fails, lParaData keeps its default of 0, so the
        ' caller receives 0 together with the failing result.
        iPumpCapaL = 0

        getPump = getEcoParaData(PARA_PUMP, lParaData)
        iPumpCapaL = lParaData
        
	End Function


    ''' <summary>
    ''' Sends WE and returns the result without examining the reply.
    ''' </summary>
    Public Function saveAllPara2EEPROM() As frmCommu.comResult
        Dim sComResp As String
        Dim sComPacket As String = "WE      "
        saveAllPara2EEPROM = CommHyb.CommRespPacket(sComPacket, sComResp)
	End Function

    ''' <summary>
    ''' Formats the parameter number as two digits, so parameter 25 gives "RP25    ". On rcvack the
    ''' reply from its sixth character onward is converted implicitly to Integer. On any other
    ''' result lData is left unchanged.
    ''' </summary>
    Public Function getEcoParaData(ByRef iParaNum As Short,
                                   ByRef lData As Integer) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String
        sComPacket = "RP" & VB6.Format(iParaNum, "00") & "    "
        getEcoParaData = CommHyb.CommRespPacket(sComPacket, sComResp)

        If getEcoParaData <> frmCommu.comResult.rcvack Then Exit Function
        lData = Mid(sComResp, 6)
    End Function
    Public Function setEcoParaData(ByRef iParaNum As Short,
                                   ByRef lData As Integer) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String
        ' The value is sent after a "+" as at least three digits. For example, parameter 7 with
        ' value 12 gives "WP07+012".
        sComPacket = "WP" & VB6.Format(iParaNum, "00") & "+" & VB6.Format(lData, "000")
        setEcoParaData = CommHyb.CommRespPacket(sComPacket, sComResp)
        If setEcoParaData <> frmCommu.comResult.rcvack Then Exit Function
    End Function
    '１．パラメータ名称の取得(RN000～050) Call getParaLabel
    Public Function getEcoParaLabel(ByVal iParaNum As Short,
                                    ByRef sLabel As String) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String

        ' The device numbers labels from one, so the caller's index 0 is sent as "RN01    ". The
        ' parameter is ByVal, so the caller's variable is not changed.
        iParaNum = iParaNum + 1
        sComPacket = "RN" & VB6.Format(iParaNum, "00") & "    "
        getEcoParaLabel = CommHyb.CommRespPacket(sComPacket, sComResp)

        If getEcoParaLabel <> frmCommu.comResult.rcvack Then Exit Function
        ' The label is the reply from its fifth character onward.
        sLabel = Mid(sComResp, 5)
    End Function

    '30.パワーオンカウント取得(RA00000) Call getPowerOnCount
    Public Function getPowerOnCount(ByRef lCount As Integer) As frmCommu.comResult
        Dim sComPacket As String
        Dim sCode As String
        Dim sComResp As String
        ' Fixed request with parameter "00".
        sComPacket = "RA00    "
        getPowerOnCount = CommHyb.CommRespPacket(sComPacket, sComResp)

        If getPowerOnCount <> frmCommu.comResult.rcvack Then Exit Function
        sCode = Mid(sComResp, 1, 2)
        ' The count is taken only from an eight-character reply that starts with "RA", using the
        ' three characters that start at position 4. Any other acknowledged reply leaves lCount
        ' unchanged while the function still returns rcvack.
        If sCode = "RA" And Len(sComResp) = 8 Then
            '     パワーオンカウントのデータ部分を抽出
            lCount = Mid(sComResp, 4, 3)
        End If
    End Function
    'IN   None
    'OUT  sCount   #process ok
    '       RVxxxxx #no empty or pc but not process
    '     "PROC"    #process now busy
    '     "FAILXX " #mess(002)    Error code XX busy not process now?
    '36.リビジョンアップ及び電源ON計測時間の取得(GR) Call CommGetRevAndTimePowerOn
    Public Function getRevAndTimePowerOn(ByRef lSumRevPowerOn As Integer,
                                         ByRef lSumTimePowerOn As Integer) As frmCommu.comResult
        Dim sComPacket As String
        Dim sCode As String
        Dim sComResp As String
        'リクエストコマンド発行
        sComPacket = "GR      "
        ' Sends GR and then GT. GT is sent only if GR was acknowledged, and the returned result is
        ' that of the last request sent.
        getRevAndTimePowerOn = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getRevAndTimePowerOn <> frmCommu.comResult.rcvack Then Exit Function
        ' A reply whose first character is R, A, W, M, S or F is not treated as data. Any other
        ' reply is read with Val, which stops at the first character that is not numeric; for
        ' example, "00123   " gives 123.
        sCode = Mid(sComResp, 1, 1)
        If sCode <> "R" And
                sCode <> "A" And
                sCode <> "W" And
                sCode <> "M" And
                sCode <> "S" And
                sCode <> "F" Then
            lSumRevPowerOn = Val(Mid(sComResp, 1))
        End If
        'リクエストコマンド発行
        sComPacket = "GT      "
        getRevAndTimePowerOn = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getRevAndTimePowerOn <> frmCommu.comResult.rcvack Then Exit Function
        sCode = Mid(sComResp, 1, 1)
        If sCode <> "R" And
                sCode <> "A" And
                sCode <> "W" And
                sCode <> "M" And
                sCode <> "S" And
                sCode <> "F" Then
            lSumTimePowerOn = Val(Mid(sComResp, 1))
        End If
    End Function

    '31.異常ヒストリの取得(RA00～09) Call getAlarmHistory
    '    IN:
    '    Dim iAlmNum As Integer '異常ヒストリNo 0-9
    '    OUT:
    '    Dim iDataType As Integer '1:回数 2:時間
    '    Dim iData As Integer '異常ヒストリ;発生回数または発生時間
    Public Function getAlarmHistory(ByRef iAlmNum As Short,
                                    ByRef iDataType As Integer,
                                    ByRef lData As Integer) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String

        ' The number sent is the sum of the type and the history number, formatted as two digits.
        ' For example, type 1 with alarm 3 gives "RA04    ".
        sComPacket = "RA" & VB6.Format(CStr(iDataType + iAlmNum), "00") & "    "
        getAlarmHistory = CommHyb.CommRespPacket(sComPacket, sComResp)

        If getAlarmHistory <> frmCommu.comResult.rcvack Then Exit Function
        ' The value is read with Val from the third character of the reply onward.
        lData = Val(Mid(sComResp, 3))
    End Function

    '32.モニタメーターの設定(MO00000) Call setMoniData
    '    IN:
    '    Dim iMoniNo As Integer 'モニタメーターNo 0-7
    '    Dim iSelectNo As Integer 'モニタ項目 00-43
    '    Dim iScaleNo As Integer 'スケールNo 000-009
    Public Function setMoniData(ByRef iMoniNo As Short,
                                ByVal iSelectNo As Short,
                                ByRef iScaleNo As Short) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String

        ' The flag is written before sending, so it keeps the new state even if the send fails.
        ' Item 0 is flagged and sent as item 1. The parameter is ByVal, so the caller's value is
        ' not changed.
        If iSelectNo = 0 Then '項目なし
            bNoData(iMoniNo) = True
            iSelectNo = 1 '値を元に戻す
        Else
            bNoData(iMoniNo) = False
        End If
        ' The packet is meter digit, two-digit item and three-digit scale. For example, meter 2,
        ' item 15 and scale 3 give "MO215003".
        sComPacket = "MO" & VB6.Format(iMoniNo, "0") & VB6.Format(iSelectNo, "00") & VB6.Format(iScaleNo, "000")
        setMoniData = CommHyb.CommRespPacket(sComPacket, sComResp)
        If setMoniData <> frmCommu.comResult.rcvack Then Exit Function
    End Function
    '33.モニタメーターデータの取得(GI,GM) Call getMoniData
    '    OUT:
    '    Dim iStat(MONI_NUM - 1) As Integer
    '計測表示，積算値.現在位置
    Public Function getMoniData(ByRef iStat() As Short,
                                ByRef lMoniData() As Integer) As frmCommu.comResult
        Dim sComPacket As String
        Dim sCode As String
        Dim sComResp As String
        Dim qp As New QPUtility
        Dim lOffset As Short
        Dim i As Short
        ' ReDim replaces the caller's arrays with zeroed ones. iStat has MONI_NUM entries and
        ' lMoniData has four slots, and a slot stays 0 when its reply is rejected.
        ReDim iStat(MONI_NUM - 1)
        ReDim lMoniData(3)
        frmCommu.comOpen(gComPort)
        sComPacket = "GI      "
        getMoniData = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getMoniData <> frmCommu.comResult.rcvack Then
            Exit Function
        End If

        sCode = Mid(sComResp, 1, 1)
        ' A reply is accepted only if it is exactly eight characters long and does not start with
        ' R, A, W, M, S or F. Its first four characters give one slot and the rest give the next,
        ' each with 4000 subtracted. For example, "40123990" gives 12 and -10.
        If sCode <> "R" And
            sCode <> "A" And
            sCode <> "W" And
            sCode <> "M" And
            sCode <> "S" And
            sCode <> "F" And
            Len(sComResp) = 8 Then
            Dim lData0 As Short
            Dim lData1 As Short
            lData0 = Val(Mid(sComResp, 1, 4))
            lData1 = Val(Mid(sComResp, 5))

            lMoniData(0) = VB6.Format(lData0 - 4000, "0000")
            lMoniData(1) = VB6.Format(lData1 - 4000, "0000")
        End If
        ' GM fills slots 2 and 3 the same way that GI filled slots 0 and 1.
        sComPacket = "GM      "
        getMoniData = CommHyb.CommRespPacket(sComPacket, sComResp)
        If getMoniData <> frmCommu.comResult.rcvack Then Exit Function
        sCode = Mid(sComResp, 1, 1)
        If sCode <> "R" And
       sCode <> "A" And
       sCode <> "W" And
       sCode <> "M" And
       sCode <> "S" And
       sCode <> "F" And
       Len(sComResp) = 8 Then
            Dim lData0 As Short
            Dim lData1 As Short
            lData0 = Val(Mid(sComResp, 1, 4))
            lData1 = Val(Mid(sComResp, 5))
            lMoniData(2) = VB6.Format(lData0 - 4000, "0000")
            lMoniData(3) = VB6.Format(lData1 - 4000, "0000")
        End If
        ' Slots that setMoniData flagged as having no item are forced to 0. This step is reached
        ' only if both GI and GM were acknowledged.
        For i = 0 To 3 'モニタデータNoを進め
            If bNoData(i) Then
                lMoniData(i) = 0 'データがない場合0にする
            End If
        Next
    End Function

    '47.計測トリガレベルの設定(TS00000～04000) Call setMeaTrigLevel
    '    IN:
    '    Dim iIndex As Integer 'データ回数
    '    Dim iTrigLevel As Integer 'データトリガレベル -999999999 to 9999999999
    Public Function setMeaTrigLevel(ByRef iIndex As Short,
                                    ByRef iTrigLevel As Short) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String

        ' The level is offset by +4000 and sent as four digits after the index and the sub-code
        ' "0". For example, index 2 with level -12 gives "TS203988".
        sComPacket = "TS" & VB6.Format(iIndex, "0") & "0" & VB6.Format(iTrigLevel + 4000, "0000")
        setMeaTrigLevel = CommHyb.CommRespPacket(sComPacket, sComResp)

    End Function

    '48.計測トリガエッジの設定(TS00001～4002) Call setMeaTrigEdge
    '    IN:
    '    Dim iIndex As Integer 'データ回数
    '    Dim iEdgeType As Integer 'エッジタイプ；0:両方 1:上昇 2:下降
    Public Function setMeaTrigEdge(ByRef iIndex As Short,
                                   ByRef iEdgeType As Short) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String
        ' A negative index is rejected without sending anything.
        If iIndex < 0 Then
            setMeaTrigEdge = frmCommu.comResult.FAIL : Exit Function
        End If

        ' The packet is index, sub-code "1", edge code and "000". For example, index 1 with a
        ' falling edge (2) gives "TS112000".
        sComPacket = "TS" & VB6.Format(iIndex, "0") & "1" & iEdgeType & VB6.Format(MEA_TRIG_FILTER_NOT_USE, "000")
        setMeaTrigEdge = CommHyb.CommRespPacket(sComPacket, sComResp)

    End Function

    '55.計測サンプリング時間の設定(SC0000～3000) Call setMeaSamplingTime
    '    IN:
    '    Dim iTime As Integer '
    Public Function setMeaSamplingTime(ByRef iTime As Short) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String

        ' The stored time is cleared first and set only after an acknowledgement, so it stays 0
        ' when the device does not accept the value.
        giMeaSamplingTime = 0
        ' For example, a time of 100 gives "SC000100".
        sComPacket = "SC00" & VB6.Format(iTime, "0000")
        setMeaSamplingTime = CommHyb.CommRespPacket(sComPacket, sComResp)
        If setMeaSamplingTime <> frmCommu.comResult.rcvack Then Exit Function
        giMeaSamplingTime = iTime

    End Function

    'TRIGGER_OR_AND("TS4"),TRIGGER_PRE_TRIG("TS5")
    Public Function setMeaTrigPreTrig(ByRef iTrigOrAnd As Short,
                                      ByRef iPreTrigPer As Short,
                                      ByRef iMeaDataNum As Short) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComResp As String
        Dim iPreTrigPerData As Short
        ' The pre-trigger sample count is the data count times the percentage divided by 100. CInt
        ' keeps the product in Integer, because 1600 × 25 = 40000 would overflow Short. That case
        ' gives 400.
        iPreTrigPerData = CInt(iMeaDataNum) * iPreTrigPer / 100
        'スタティック&パワーオン計測Dynamic計測OR,AND (TRIGGER_OR_AND)
        sComPacket = "TS4" & iTrigOrAnd & VB6.Format(iPreTrigPerData, "0000")
        setMeaTrigPreTrig = CommHyb.CommRespPacket(sComPacket, sComResp)
    End Function
    '114.計測データの設定(MO20000) Call setMeaData
    '    IN:
    '    Dim iDataNum As Integer 'データNo 20-23
    '    Dim iSelectNo As Integer '計測項目 44-46
    '    Dim iScaleNo As Integer 'スケールNo 000-009
    Public Function setMeaData(ByRef iDataNum As Short,
                               ByVal iSelData As Short,
                               ByRef iScaleNo As Short) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String

        ' Item 0 is handled as in setMoniData, on its own flag array. Channel n is sent as meter
        ' n + 4, so channel 1 gives "MO5".
        If iSelData = 0 Then '項目なし
            bNoMeaData(iDataNum) = True
            iSelData = 1 '値を元に戻す
        Else
            bNoMeaData(iDataNum) = False
        End If
        sComPacket = "MO" & VB6.Format(iDataNum + MEA_INDEX2COMM_SHIFT, "0") & VB6.Format(iSelData, "00") & VB6.Format(iScaleNo, "000")
        setMeaData = CommHyb.CommRespPacket(sComPacket, sComResp)

        If setMeaData <> frmCommu.comResult.rcvack Then Exit Function
        ' The selection is recorded only after an acknowledgement. A requested item 0 is stored as
        ' 1 at this point, so setMeaDataSize counts that channel as selected even though
        ' bNoMeaData marks it empty.
        giMeaChSel(iDataNum) = iSelData
    End Function

    '99.計測開始停止コマンド(MS00～01) Call setMeaStart #MS000,#MS001
    '    IN:
    '    Dim iState As Integer  '0:START,1:STOP
    '	# for ready  => Line 03 Quick Panel Touch.
    '""   #rcv buff none.
    '#MS0xx/1 ""     #First code MS.
    'フラッシュ（静止）モード，パワーオンモード時の計測開始/中止
    Public Function setMeaStart(ByRef iState As Short,
                                ByRef iDataTopNo As Short) As frmCommu.comResult
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String
        Dim sCode As String
        ' The request is always "MS0     " whatever the inputs are. iState is overwritten from the
        ' reply.
        sComPacket = "MS0     "
        setMeaStart = CommHyb.CommRespPacket(sComPacket, sComResp)
        If setMeaStart <> frmCommu.comResult.rcvack Then Exit Function
        sCode = Mid(sComResp, 1, 1)
        ' An acknowledged reply counts as a start only if it begins with "M" and is eight
        ' characters long. The fourth character becomes iState. Any other reply turns the result
        ' into FAIL, and the stop flags are left as they were.
        If sCode = "M" And
            Len(sComResp) = 8 Then
            iState = Mid(sComResp, 4, 1)
        Else
            setMeaStart = frmCommu.comResult.FAIL
            Exit Function
        End If
        bCmdMeaStop = False 'コマンドによる計測停止フラグをリセット
        bRcvStop = False '計測停止コマンド受信フラグをリセット
    End Function

    'モニタ用
    Public Function setMeaStop() As frmCommu.comResult
        ' The flag is set before the stop request is sent, so it is recorded even if sending
        ' fails.
        bCmdMeaStop = True '計測停止コマンド発行フラグセット
        setMeaStop = CommMeaStop()
    End Function

    Private Function CommMeaStop() As frmCommu.comResult
        '99.計測開始停止コマンド(MS00～01) Call setMeaStart #MS000,#MS001
        '    IN:                        MeaStart(0) 'Start
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String

        ' Fixed stop request. Its result is returned without examining the reply.
        sComPacket = "MS1     "
        CommMeaStop = CommHyb.CommRespPacket(sComPacket, sComResp)

    End Function

    '計測停止コマンド受信処理(from clsGC770)
    Public Function CommRcvStop() As frmCommu.comResult
        ' Only raises the flag. rcvMeaData sees it at the start of its next request and returns
        ' FAIL.
        bRcvStop = True '計測停止コマンド受信フラグセット
    End Function

    '----->100525
    '計測中止時，ストレージ終了アドレスの取得
    Public Function getMeaStorageStop(ByRef sBufAddr As String,
                                      ByRef sBufSize As Integer) As frmCommu.comResult
        ' Returns rcvack without sending a request, and leaves both outputs unchanged.
        Return frmCommu.comResult.rcvack '     'Ready
    End Function
    '<-----100525

    '計測データの取得
    'InitPageRcvMeaData
    Public Sub setMeaDataSize(ByRef iSel() As Short,
                              ByRef iDataMax As Short)
        Dim z As Short
        Dim iSelNum As Short '計測データ選択数

        iSelNum = 0
        For z = 0 To MEA_DATA_NUM - 1 'モニタデータNoを進め
            If iSel(z) > 0 Then '選択あり(iSel(z)=00-46)
                '選択されたモニタデータ数を数える
                iSelNum = iSelNum + 1
            End If
        Next

        ' The total is fixed at 3200 values. Each RD reply carries two values, so 1600 requests
        ' are needed.
        iDataMax = MEA_TOTAL_DATA '計測データ最大数
        glMeaDataMax = iDataMax / 2 '原始計測データは時間と計測データが隔(byte)データのため/2
        If glMeaDataMax < 0 Then glMeaDataMax = 0
        ' The channel count is fixed at four, whatever the number of selections counted above.
        giMeaChEnbNum = MEA_DATA_NUM '計測データ選択数最大数
        ' Copies the caller's array, so later changes to iSel do not affect the stored selection.
        giMeaChSel = VB6.CopyArray(iSel)
    End Sub

    ''' <summary>
    ''' Copies the buffers filled by the last rcvMeaData call, which includes partly filled buffers
    ''' from a call that stopped early.
    ''' </summary>
    Public Sub getMeaData(ByRef lTimeBuf(,) As Integer,
                          ByRef lMeaData(,) As Integer)
        lTimeBuf = VB6.CopyArray(glDataTime)
        lMeaData = VB6.CopyArray(glDataBuf)
    End Sub

    ''' <summary>
    ''' Requires setMeaDataSize to have run first. With 1600 requests of two values each spread over
    ''' four channels, the buffers hold 800 rows.
    ''' </summary>
    Public Function rcvMeaData(ByRef iDataTopNo As Short,
                               ByRef iSamplingTime As Short) As frmCommu.comResult
        Dim iIndex As Short
        Dim z As Short
        Dim sComPacket As String
        Dim sComPack As String
        Dim sComResp As String
        Dim sCode As String
        Dim lData(1) As Short
        Dim bRet As Boolean
        Dim iPt As Short
        Dim iTime As Short
        Dim lTimeData() As Integer
        Dim lMeaData() As Integer
        Dim lTime As Integer
        Dim iChIdx As Short
        Dim iRowNo As Short

        iRowNo = 0 '計測データNo(0-1023)4byteに1回なので
        iChIdx = 0
        ' Sized as glMeaDataMax / 2 rows, which gives indexes 0-799 for 1600 requests.
        ReDim glDataTime(glMeaDataMax / 2 - 1, 0)
        ReDim glDataBuf(glMeaDataMax / 2 - 1, MEA_DATA_NUM - 1) '計測データ格納配列

        lTime = 0
        For iIndex = 0 To glMeaDataMax - 1
            If bRcvStop Then '計測停止コマンド受信
                rcvMeaData = frmCommu.comResult.FAIL : Exit Function
            End If
            'レスポンス待ち
            sComPacket = "RD" & VB6.Format(iIndex, "0000") & "  "
            rcvMeaData = CommHyb.CommRespPacket(sComPacket, sComResp)
            ' On a failed request the loop ends and the function returns that result, leaving the
            ' remaining rows at 0.
            If rcvMeaData <> frmCommu.comResult.rcvack Then Exit For

            ' Each reply holds two four-character values with an offset of 4000. For example,
            ' "40103995" gives 10 and -5.
            lData(0) = Val(Mid(sComResp, 1, 4)) - 4000
            lData(1) = Val(Mid(sComResp, 5)) - 4000

            ' Values go to channels in rotation. Request 0 fills channels 0 and 1 of row 0,
            ' request 1 fills channels 2 and 3, and request 2 starts row 1 with time 1 ×
            ' iSamplingTime. The row index (iIndex*2+z)\4 agrees with this; for request 3 and z=1
            ' it gives 7\4 = 1.
            For z = 0 To 1
                If iChIdx = 0 Then
                    ' CInt keeps the product in Integer, so 799 × 100 = 79900 does not overflow
                    ' Short.
                    glDataTime(iRowNo, 0) = CInt(iRowNo) * iSamplingTime
                    iRowNo = iRowNo + 1
                End If
                If bNoMeaData(iChIdx) Then '選択項目なし
                    glDataBuf(((iIndex * 2) + z) \ giMeaChEnbNum, iChIdx) = 0 'データは0にする
                Else
                    glDataBuf(((iIndex * 2) + z) \ giMeaChEnbNum, iChIdx) = lData(z) + 0 'データはモニタデータNoの順(取得順ではない)
                End If
                iChIdx = iChIdx + 1
                If iChIdx > (giMeaChEnbNum - 1) Then iChIdx = 0 'データ16ch単位ごとに新しい時間にする

            Next
            ' Reports progress after each request, passing the current index and the total request
            ' count.
            CommHyb.CommUpDateEcoRcvDataNum(iIndex, glMeaDataMax)
        Next iIndex
    End Function
    ''' <summary>
    ''' Fills entries 1 and 2 of CommEcoStr from the string table. The initializer calls it.
    ''' </summary>
    Private Function StrInit() As Short
        CommEcoStr(1) = GetStrTbl("CommSutStr(1)")
        CommEcoStr(2) = GetStrTbl("CommSutStr(2)")
    End Function

    ''' <summary>
    ''' Twenty-one slots (0-20). StrInit fills indexes 1 and 2.
    ''' </summary>
    Dim CommEcoStr(20) As String

End Class
