' Routes every request to a connected controller through one of three protocol objects, chosen by
' the global giCommType, and holds the unit conversions used around those requests. getUnitInfo
' runs detection in a fixed order. It opens the port, lets CommCheckSeries probe the unit at
' several protocol and baud settings to set giCommType, then reads program ID, ROM sum, unit ID,
' pump capacity and CT gain, and SetAppTypeInfo fills the tApp limits. Most other Comm* functions
' are a Select Case on giCommType that forwards to cCommEco, cCommSut or cCommAkz, or return a
' fixed result without I/O where a family lacks the feature, so detection must run first.
' gbErrMsgOff is raised around probes and fallback reads to hold back error messages, and lowered
' again afterwards.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module CommHyb

    Const APP_PSLD As Integer = 2
    '共通変数定義
    Public cCommSut As New clsCommSut
    Public cCommEco As New clsCommEco
    Public cCommAkz As New clsCommAkz
    ' ##########################       共通のIDがあるらしい       #################################
    Dim cUnitID As New clsUnitID
    Dim cAlarmDef As New clsAlarmDef

    ''' <summary>
    ''' Packs the character codes of the first four characters into one Integer, two decimal places
    ''' per character, so revision strings can be compared as numbers. Example: "A1B2" gives 65,
    ''' then 6549, then 654966, then 65496650. A string shorter than four characters leaves through
    ''' Exit Function and returns 0. Codes above 99 carry into the next pair, so the numeric order
    ''' follows the character order only while every code stays below 100. Even four codes of 255
    ''' stay far below the Integer limit.
    ''' </summary>
    Function cnvRev2Num(ByRef sRev As String) As Integer
        Dim i As Short
        Dim iNum As Integer

        If Len(sRev) < 4 Then Exit Function
        For i = 1 To 4

            ' Shift the running value two decimal places to make room for the next character code.
            iNum = iNum * 100
            iNum = iNum + Asc(Mid(sRev, i, 1))
        Next
        cnvRev2Num = iNum

    End Function


    ''' <summary>
    ''' Scales a raw reading by the global CT gain: data × glCTGain / 100 / 1024. With glCTGain at
    ''' 100, a reading of 1024 gives 1.0 and 512 gives 0.5. glCTGain is read as it stands, so a gain
    ''' of 0 turns every reading into 0. The value is widened to Double before multiplying, so large
    ''' readings do not overflow.
    ''' </summary>
    Function cnvData2Current(ByRef lData As Integer) As Double

        cnvData2Current = (CDbl(lData) * glCTGain) / 100 / 1024

    End Function

    ''' <summary>
    ''' Inverse of cnvData2Current: current × 1024 × 100 / glCTGain, converted to Short. With a gain
    ''' of 100, 1.0 gives 1024. A zero gain is replaced by 1 in the global itself before dividing,
    ''' so this call changes glCTGain for every later conversion in both directions. CShort throws
    ''' OverflowException once the result passes 32767; at a gain of 100 that happens at 32.0.
    ''' </summary>
    Function cnvCurrent2Data(ByRef dData As Double) As Short

        If glCTGain = 0 Then glCTGain = 1
        cnvCurrent2Data = CShort((dData * 1024 * 100) / glCTGain)

    End Function
    '   pump変換
    Function cnvRpm2Lmin(ByVal iRpm As Short, ByRef iPumpCapa As Short, ByRef bRound As Boolean) As Double

        Dim dLmin As Double

        ' Widening iRpm to Integer first keeps the product out of Short arithmetic; 1234 × 150 =
        ' 185100 would not fit a Short.
        dLmin = (CInt(iRpm) * iPumpCapa) / 100 / 1000
        If bRound Then
            dLmin = System.Math.Round(dLmin, 1)
        Else
            ' Cut to one decimal: 1.851 becomes 18.51, then 18, then 1.8. Int floors toward
            ' negative infinity, so -1.851 gives -1.9 rather than -1.8.
            dLmin = dLmin * 10
            dLmin = Int(dLmin)
            dLmin = dLmin / 10
        End If

        cnvRpm2Lmin = VB6.Format(dLmin, "###.0")
    End Function

    ''' <summary>
    ''' Inverse of cnvRpm2Lmin: L/min × 1000 × 100 / capacity. For 1.8 L/min at capacity 150 that is
    ''' 180000 / 150 = 1200 rpm. A capacity of 0 returns 0 instead of dividing by zero. When bRound
    ''' is False, CShort still rounds any fractional part. Either way, CShort throws
    ''' OverflowException once the speed exceeds 32767.
    ''' </summary>
    Function cnvLmin2Rpm(ByRef dLmin As Double, ByRef iPumpCapa As Short, ByRef bRound As Boolean) As Short
        Dim dRpm As Double

        If iPumpCapa = 0 Then
            cnvLmin2Rpm = 0
            Exit Function
        End If

        dRpm = dLmin * 1000 * 100 / iPumpCapa
        If bRound Then dRpm = System.Math.Round(dRpm)
        cnvLmin2Rpm = CShort(dRpm)

    End Function

    ''' <summary>
    ''' Stores the protocol family in giCommType and sets the matching baud rate on frmCommu. The
    ''' 9600 bps variant only picks a different baud rate. giCommType is then overwritten with
    ''' COMM_TYPE_AKZ, so every dispatcher treats that unit as the ordinary AKZ family. A value with
    ''' no case still lands in giCommType but leaves the baud rate as it was.
    ''' </summary>
    Public Sub CommSetCommType(ByRef iCommType As Short)

        giCommType = iCommType

        Select Case giCommType
            Case COMM_TYPE_ECO
                frmCommu.SetBaud(COMM_BAUD_ECO)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                frmCommu.SetBaud(COMM_BAUD_SUT)
            Case COMM_TYPE_AKZ
                frmCommu.SetBaud(COMM_BAUD_AKZ)
            Case COMM_TYPE_AKZ_9600bps
                frmCommu.SetBaud(COMM_BAUD_AKZ_9600bps)
                giCommType = COMM_TYPE_AKZ
        End Select

    End Sub

    ''' <summary>
    ''' Picks the protocol family from the first two characters of a ROM type string. For "EY" the
    ''' next two characters decide: "06" or "10" select NECO, for example "EY10…", and anything else
    ''' selects MC. That Substring throws if the string is shorter than four characters. An unknown
    ''' prefix leaves giCommType unchanged. Unlike CommSetCommType, no baud rate is set here.
    ''' </summary>
    Public Sub sCrRomTypeSetCommType(ByRef sRomType As String)

        Select Case Microsoft.VisualBasic.Left(sRomType, 2)
            Case "EH"
                giCommType = COMM_TYPE_ECO
            Case "EX"
                giCommType = COMM_TYPE_SUT
            Case "EY"
                'VS044
                If sRomType.Substring(2, 2) = "06" Or sRomType.Substring(2, 2) = "10" Then
                    giCommType = COMM_TYPE_NECO
                Else
                    giCommType = COMM_TYPE_MC
                End If
            Case "ES"
                giCommType = COMM_TYPE_IMS
            Case "EP"
                giCommType = COMM_TYPE_DPSL
            Case "SQ"
                giCommType = COMM_TYPE_AKZ
        End Select

    End Sub

    ''' <summary>
    ''' Returns True only when the current ROM type starts with "EY04". gsCrRomType must already
    ''' hold at least four characters, as it does after getUnitInfo, or Substring throws.
    ''' </summary>
    Function readSMDenb() As Boolean

        Dim bDenb As Boolean

        If gsCrRomType.Substring(0, 4) = "EY04" Then
            bDenb = True
        Else
            bDenb = False
        End If

        readSMDenb = bDenb

    End Function

    ''' <summary>
    ''' Sends a raw command and returns the reply through retPacket, using the framing of the
    ''' current family. An ECO reply starting with "ER" is turned into rcvNAK even if the exchange
    ''' itself succeeded. For SUT-style families, a NAK to a command whose third character is G
    ''' through N becomes success with the eight-character reply "00000000" and no message, so the
    ''' caller reads it as a zero value. Other failures call ShowErrorMsg unless gbErrMsgOff is set.
    ''' The possibly adjusted result is returned.
    ''' </summary>
    Public Function CommRespPacket(ByRef cmd As String, ByRef retPacket As String) As frmCommu.comResult
        Dim iRes As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                iRes = frmCommu.comPacketEco(cmd, retPacket)
                If Left(retPacket, 2) = "ER" Then
                    iRes = frmCommu.comResult.rcvNAK
                End If
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                ' SUT-style families expect an ACK followed by a data packet.
                iRes = frmCommu.comPacket(cmd, frmCommu.comRcvType.ACKwithpacket, retPacket)
            Case COMM_TYPE_AKZ
                iRes = frmCommu.comPacketAkz(cmd, retPacket)
        End Select
        If iRes <> frmCommu.comResult.rcvack And gbErrMsgOff = False Then
            If iRes = frmCommu.comResult.rcvNAK Then
                Select Case giCommType
                    Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                        Dim str As String
                        ' cmd must have at least three characters here, or Substring throws.
                        str = cmd.Substring(2, 1)
                        Select Case str
                            Case "G", "H", "I", "J", "K", "L", "M", "N"
                                iRes = frmCommu.comResult.rcvack
                                retPacket = "00000000"
                            Case Else
                                ShowErrorMsg(CShort(iRes))
                        End Select
                    Case Else
                        ShowErrorMsg(CShort(iRes))
                End Select
            Else
                ShowErrorMsg(CShort(iRes))
            End If
        End If
        CommRespPacket = iRes

    End Function

    ''' <summary>
    ''' Opens gComPort and sends a command that expects only an acknowledgement. It always goes
    ''' through frmCommu.comPacket, whatever family is selected. The port is left open afterwards,
    ''' and failures show a message unless gbErrMsgOff is set.
    ''' </summary>
    Public Function CommRespAck(ByRef cmd As String, ByRef retPacket As String) As frmCommu.comResult
        Dim iRes As frmCommu.comResult

        frmCommu.comOpen(gComPort)
        iRes = frmCommu.comPacket(cmd, frmCommu.comRcvType.ACKonly, retPacket)

        If iRes <> frmCommu.comResult.rcvack And gbErrMsgOff = False Then
            ShowErrorMsg(CShort(iRes))
        End If
        CommRespAck = iRes

    End Function

    '######################################################################
    '   概要    通信によるProgramIDとUnitIDの読込み処理
    '   引数    なし
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '######################################################################
    Public Function getUnitInfo() As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' The port stays open for the whole sequence and is closed at getUnitInfo_Close on every
        ' path, success or failure.
        frmCommu.comOpen(gComPort)

        ' Preset to FAIL, so every jump to the close label reports FAIL whatever specific code the
        ' failing step returned. Only a run through every step reaches the rcvack assignment.
        getUnitInfo = frmCommu.comResult.FAIL

        'VS004 start
        ' ################# 追加 ################################
        '   IN:----     OUT:Series
        If CommCheckSeries() <> frmCommu.comResult.rcvack Then GoTo getUnitInfo_Close
        ' ######################################################

        'PSC
        ' ################# 追加 ################################
        '   IN:----     OUT:RomType,Series,RevType
        r = CommGetProgID(gsCrRomType, gsCrSeries, gsCrRevType, giCrAppNum, gsCrUnitType)
        ' Order matters here. CommCheckSeries has just set giCommType, which every following
        ' dispatcher reads. The program ID read fills giCrAppNum, which the unit ID, pump and CT
        ' gain reads then take as input.
        If r <> frmCommu.comResult.rcvack Then GoTo getUnitInfo_Close
        r = CommGetProgSum(gsCrRomSum)
        If r <> frmCommu.comResult.rcvack Then GoTo getUnitInfo_Close

        ' The unit ID comes back in glUnitID and is passed with giCrAppNum to the pump and CT gain
        ' lookups.
        r = CommGetUnitID(giCrAppNum, glUnitID)
        If r <> frmCommu.comResult.rcvack Then GoTo getUnitInfo_Close

        r = CommGetPump(giCrAppNum, glUnitID, giPumpCapaL, giPumpCapaH)
        If r <> frmCommu.comResult.rcvack Then GoTo getUnitInfo_Close
        ' glCTGain is passed ByRef, so a gain read from the controller inside setCTgain lands
        ' straight in the global. The returned result is not checked, so a failed gain read does
        ' not stop detection.
        setCTgain(giCrAppNum, glUnitID, glCTGain)

        ' Four summary lines are stored in column 0: ROM type, revision and sum; unit type; the
        ' local date and time of this read; and this application's version from its assembly info.
        gsUnitInfo(0, 0) = "ROM:" & gsCrRomType & " REV:" & gsCrRevType & " SUM:" & gsCrRomSum
        gsUnitInfo(1, 0) = "PARA:" & gsCrUnitType
        gsUnitInfo(2, 0) = CStr(Today) & " " & CStr(TimeOfDay)
        gsUnitInfo(3, 0) = "HYBRID-WIN:" & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & "." & CStr(My.Application.Info.Version.Build)

        ' ################# 追加 ################################
        '/##アプリの動作制限用アプリタイプ情報を設定する
        '/##Sets the application type information for application limits
        SetAppTypeInfo()

        ' Reached only when every read succeeded, after tApp has been filled for the detected
        ' family.
        getUnitInfo = frmCommu.comResult.rcvack

        'VS004 end

getUnitInfo_Close:
        frmCommu.comClose()

    End Function

    ''' <summary>
    ''' Returns pump capacities in iPumpCapaL and iPumpCapaH. ECO and AKZ read one capacity and
    ''' force H to 0. SUT-style families look the unit up in the cUnitID table and always report
    ''' rcvack. Only when both capacities come back 0 do they ask the controller, with messages held
    ''' back. A failed fallback therefore still counts as success and leaves whatever values those
    ''' reads produced.
    ''' </summary>
    Function CommGetPump(ByRef iCrAppNum As Short, ByRef lUnitID As Integer, ByRef iPumpCapaL As Short, ByRef iPumpCapaH As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getPump(iPumpCapaL)
                iPumpCapaH = 0
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
                cUnitID.getPump(iCrAppNum, lUnitID, iPumpCapaL, iPumpCapaH)
                If iPumpCapaL = 0 And iPumpCapaH = 0 Then
                    ' EY units running application EY01, EY06 or EY10 use a dedicated pump read.
                    ' Every other unit takes the capacities from application variables (0, 2) and
                    ' (0, 3).
                    If gsCrSeries = "EY" And (iCrAppNum = APP_EY01 Or iCrAppNum = APP_EY06 Or iCrAppNum = APP_EY10) Then
                        ' gbErrMsgOff is raised only around the fallback read and cleared right
                        ' after, so later failures elsewhere are reported again.
                        gbErrMsgOff = True
                        cCommSut.getPump(iPumpCapaL, iPumpCapaH)
                        gbErrMsgOff = False
                    Else
                        gbErrMsgOff = True
                        iPumpCapaL = cCommSut.getAppVariable(0, 2)
                        iPumpCapaH = cCommSut.getAppVariable(0, 3)
                        gbErrMsgOff = False
                    End If
                End If

            Case COMM_TYPE_AKZ
                r = cCommAkz.getPump(iPumpCapaL)
                iPumpCapaH = 0
        End Select
        CommGetPump = r
    End Function
    '======================================================================================
    Function cnvUnitInfo(ByRef sSoftInfo As String, ByRef sRomType As String, _
                         ByRef sSeries As String, ByRef sRevType As String, _
                         ByRef iAppNum As Short) As Boolean

        ' Splits a software info string by fixed positions. Characters 1–8 are the ROM type, 1–2
        ' the series, 3–4 the application number in hexadecimal, and 10–13 the revision. For
        ' "EX1A0000-0105" that gives "EX1A0000", "EX", 26 and "0105". Mid returns shorter or empty
        ' pieces for a short string. A hex field that cannot be parsed jumps to the handler, which
        ' returns False after the ROM type and series have already been written.
        On Error GoTo Err_cnvUnitInfo

        Dim i As Integer

        cnvUnitInfo = False

        sRomType = Mid(sSoftInfo, 1, 8)
        sSeries = Mid(sSoftInfo, 1, 2)
        iAppNum = Convert.ToInt32(Mid(sSoftInfo, 3, 2), 16)
        sRevType = Mid(sSoftInfo, 10, 4)

        cnvUnitInfo = True
        Exit Function

Err_cnvUnitInfo:

        cnvUnitInfo = False

    End Function

    ''' <summary>
    ''' Returns True when the first eight characters of the given info string equal the ROM type
    ''' read from the connected unit. A string whose hex field cannot be parsed returns False.
    ''' </summary>
    Function SameRomTypeController(ByRef sCmpRomType As String) As Boolean

        Dim sCrRomType As String
        Dim sCrSeries As String
        Dim sCrRevType As String
        Dim iCrAppNum As Short

        SameRomTypeController = False

        If cnvUnitInfo(sCmpRomType, sCrRomType, sCrSeries, sCrRevType, iCrAppNum) Then
            If sCrRomType = gsCrRomType Then
                SameRomTypeController = True
            End If
        End If

    End Function

    '######################################################################
    '   概要    アプリの動作制限用アプリタイプ情報を設定する
    '   引数    なし
    '   戻り値  なし
    '   備考
    '######################################################################
    Public Function SetAppTypeInfo()

        ' Fills the tApp limits from the detected family and, for SUT and MC, from the application
        ' number. Combinations with no case here, including AKZ and any application not listed,
        ' leave tApp with the values it already held. Only some branches set AMIX, L_TI, H_TI and
        ' SW_L, so those fields can keep earlier values when a later detection selects a branch
        ' that skips them.
        Select Case giCommType
            Case COMM_TYPE_ECO
                'デフォルト設定は、以下の機種
                tApp.RPM_UNIT = 100
                tApp.PARA_NUM = 45

                If cnvRev2Num(cnvRev2Num(gsCrRevType)) >= cnvRev2Num(cnvRev2Num(4900)) Then
                    tApp.PARA_NUM = 50
                End If
            Case COMM_TYPE_SUT
                ' Every listed application sets RPM_UNIT and PARA_NUM. APP_EX04 leaves the other
                ' four limits as they were.
                Select Case giCrAppNum
                    Case APP_EX00
                        tApp.AMIX = 109
                        tApp.L_TI = 2
                        tApp.H_TI = 34
                        tApp.SW_L = 15
                        tApp.RPM_UNIT = 100
                        tApp.PARA_NUM = 120

                    Case APP_EX02
                        tApp.AMIX = 27
                        tApp.L_TI = 2
                        tApp.H_TI = 48
                        tApp.SW_L = 11
                        tApp.RPM_UNIT = 1
                        tApp.PARA_NUM = 120

                    Case APP_EX03
                        tApp.AMIX = 27
                        tApp.L_TI = 2
                        tApp.H_TI = 48
                        tApp.SW_L = 11
                        tApp.RPM_UNIT = 1
                        tApp.PARA_NUM = 220

                    Case APP_EX04
                        tApp.RPM_UNIT = 1
                        tApp.PARA_NUM = 120
                End Select
            Case COMM_TYPE_MC
                ' Only EY01 and EY04 are handled for MC. Other MC applications leave tApp as it
                ' was.
                Select Case giCrAppNum
                    Case APP_EY01
                        tApp.AMIX = 27
                        tApp.L_TI = 2
                        tApp.H_TI = 48
                        tApp.SW_L = 11
                        tApp.RPM_UNIT = 1
                        tApp.PARA_NUM = 240
                    Case APP_EY04
                        tApp.RPM_UNIT = 1
                        tApp.PARA_NUM = 240
                End Select
            Case COMM_TYPE_NECO
                tApp.AMIX = 27
                tApp.L_TI = 2
                tApp.H_TI = 48
                tApp.SW_L = 9999
                tApp.RPM_UNIT = 1
                tApp.PARA_NUM = 240
            Case COMM_TYPE_IMS
                tApp.RPM_UNIT = 1
                tApp.PARA_NUM = 320
            Case COMM_TYPE_DPSL
                tApp.RPM_UNIT = 1
                tApp.PARA_NUM = 320
            Case COMM_TYPE_AKZ
        End Select

    End Function
    '######################################################################
    '   概要        通信によるSeriesの読込み処理
    '   引数    なし
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '######################################################################
    Function CommCheckSeries() As frmCommu.comResult
        'VS008start
        Dim sCrRomType As String
        Dim sCrSeries As String
        Dim sCrRevType As String
        Dim iCrAppNum As Short
        Dim sCrUnitType As String

        Dim iCommTypeBak As Short
        Dim iRes As frmCommu.comResult

        ' Probes the unit in a fixed order and stops at the first that answers: SUT framing, then
        ' AKZ, then AKZ at 9600 bps, then ECO. giCommType is saved first so it can be put back
        ' when nothing answers.
        iCommTypeBak = giCommType
        ' Messages are held back during the SUT and AKZ probes, because a failure there just moves
        ' on to the next protocol. The final ECO probe runs with gbErrMsgOff False.
        gbErrMsgOff = True
        ' TIME_OUT_UNIT_CHECK applies to all four attempts. SetCommTimeOutDefault at the end
        ' restores the normal timeout on every path.
        frmCommu.SetCommTimeOut(TIME_OUT_UNIT_CHECK)
        CommSetCommType(COMM_TYPE_SUT)
        iRes = cCommSut.getSutProgID(sCrRomType, sCrSeries, sCrRevType, iCrAppNum, sCrUnitType)
        gbErrMsgOff = False

        If iRes = frmCommu.comResult.rcvack Then
            ' gsCrSeries receives a numeric code per family: 0 for EX, 3 for ES, 6 for EP, 4 or 5
            ' for EY, 2 for either AKZ rate, and 1 for ECO. A series not listed here keeps its
            ' previous gsCrSeries.
            Select Case sCrSeries
                Case "EX"
                    gsCrSeries = 0
                Case "ES"
                    gsCrSeries = 3
                Case "EP"
                    gsCrSeries = 6
                Case "EY"
                    ' The EY split looks at the global gsCrRomType, which holds a ROM type stored
                    ' by an earlier read, not at sCrRomType just received. When the global is
                    ' empty the code is 4.
                    If gsCrRomType <> "" Then
                        'VS044
                        If gsCrRomType.Substring(2, 2) = "06" Or gsCrRomType.Substring(2, 2) = "10" Then
                            gsCrSeries = 5
                        Else
                            gsCrSeries = 4
                        End If
                    Else
                        gsCrSeries = 4
                    End If
            End Select
            ' Refines giCommType from the ROM prefix just read, for example "ES…" to IMS or
            ' "EY06…" to NECO. The baud rate stays at the SUT rate set above.
            sCrRomTypeSetCommType(sCrRomType)
        Else        'VS0122
            gbErrMsgOff = True
            CommSetCommType(COMM_TYPE_AKZ)
            ' AKZ probe at its standard rate. If it fails, the same request is retried at 9600 bps
            ' below.
            iRes = cCommAkz.getAkzProgID(sCrRomType, sCrSeries, sCrRevType, iCrAppNum, sCrUnitType)
            gbErrMsgOff = False
            If iRes = frmCommu.comResult.rcvack Then
                gsCrSeries = 2
            Else        'VS007
                gbErrMsgOff = True
                ' CommSetCommType stores COMM_TYPE_AKZ for this variant, so success here leaves
                ' the ordinary AKZ family selected, running at 9600 bps.
                CommSetCommType(COMM_TYPE_AKZ_9600bps)
                iRes = cCommAkz.getAkzProgID(sCrRomType, sCrSeries, sCrRevType, iCrAppNum, sCrUnitType)     'VS0163
                gbErrMsgOff = False
                If iRes = frmCommu.comResult.rcvack Then
                    gsCrSeries = 2
                Else
                    'VS009
                    CommSetCommType(COMM_TYPE_ECO)
                    iRes = cCommEco.getEcoProgID(sCrRomType, sCrSeries, sCrRevType, iCrAppNum, sCrUnitType)
                    If iRes = frmCommu.comResult.rcvack Then
                        gsCrSeries = 1
                    Else
                        ' Nothing answered. The previous family and its baud rate are restored,
                        ' and the ECO failure code is what gets returned.
                        CommSetCommType(iCommTypeBak)
                    End If
                End If
            End If
        End If

        frmCommu.SetCommTimeOutDefault()
        CommCheckSeries = iRes

    End Function
    '======================================================================
    Function convData2hm(ByVal lData As Integer) As String
        Dim lHour As Object
        Dim iMin As String

        lData = lData And &HFFFF
        lHour = lData \ 256
        iMin = lData Mod 256
        convData2hm = lHour & "h" & iMin & "m"

    End Function

    ''' <summary>
    ''' Uses the same byte split as convData2hm, read as minutes and seconds: &amp;H0205 gives
    ''' "2m5s". A minute byte above 59 is shown as it is, for example &amp;H0A46 gives "10m70s".
    ''' </summary>
    Function convData2ms(ByVal lData As Integer) As String
        Dim lMin As String
        Dim iSec As Object

        lData = lData And &HFFFF
        lMin = lData \ 256
        iSec = lData Mod 256
        convData2ms = lMin & "m" & iSec & "s"
    End Function

    '######################################################################
    '   概要    通信によるProgramIDの読込み処理
    '   引数    なし
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '######################################################################
    Public Function CommGetProgID(ByRef sCrRomType As String, ByRef sCrSeries As String, _
                ByRef sCrRevType As String, ByRef iCrAppNum As Short, ByRef sCrUnitType As String) As frmCommu.comResult
        ' Reads ROM type, series, revision, application number and unit type through the family in
        ' giCommType. For a family not listed, the outputs stay untouched and no request is sent.
        Dim r As frmCommu.comResult

        '   IN:     なし                    OUT:RomType,Series,RevType
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getEcoProgID(sCrRomType, sCrSeries, sCrRevType, iCrAppNum, sCrUnitType)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getSutProgID(sCrRomType, sCrSeries, sCrRevType, iCrAppNum, sCrUnitType)
            Case COMM_TYPE_AKZ
                r = cCommAkz.getAkzProgID(sCrRomType, sCrSeries, sCrRevType, iCrAppNum, sCrUnitType)
        End Select
        CommGetProgID = r
    End Function

    Public Function CommGetProgSum(ByRef sCrRomSum As String) As frmCommu.comResult
        ' An AKZ unit with application number 0 reports an empty sum and success without any
        ' request. This test reads the global giCrAppNum, so CommGetProgID must have run first.
        Dim r As frmCommu.comResult

        '   IN:     なし        OUT:RomSum
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getEcoProgSum(sCrRomSum)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getSutProgSum(sCrRomSum)
            Case COMM_TYPE_AKZ
                If giCrAppNum <> 0 Then
                    r = cCommAkz.getAkzProgSum(sCrRomSum)
                Else
                    sCrRomSum = ""
                    r = frmCommu.comResult.rcvack
                End If
        End Select


        CommGetProgSum = r

    End Function


    ''' <summary>
    ''' ECO and AKZ leave lData as passed in and report success. DPSL always reports unit ID 999
    ''' without a request. SUT, MC, NECO and IMS read the ID from the unit.
    ''' </summary>
    Public Function CommGetUnitID(ByRef iCrAppNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult


        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_MC, COMM_TYPE_NECO
                r = cCommSut.getSutUnitID(iCrAppNum, lData)
            Case COMM_TYPE_IMS '20160128
                r = cCommSut.getSutUnitID(iCrAppNum, lData) 'VS083
            Case COMM_TYPE_DPSL
                lData = 999
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select
        CommGetUnitID = r
    End Function
    '======================================================================================
    'CT gain CT1 code start    2018-03-05
    Function setCTgain(ByRef iCrAppNum As Short, ByRef lUnitID As Integer, ByRef lCTGain As Integer) As frmCommu.comResult
        ' Sets glCTGain for SUT-style families. The cUnitID table is tried first. A table value of
        ' 0 leads to CommGetInvCtrlVariable2(1, 0), which reads the gain into lCTGain. getUnitInfo
        ' passes glCTGain itself as lCTGain, so that read ends up in the global. ECO and AKZ keep
        ' the existing gain and report rcvack.
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
                glCTGain = 0

                glCTGain = cUnitID.getCTgain(iCrAppNum, lUnitID)
                If glCTGain = 0 Then
                    r = CommGetInvCtrlVariable2(1, 0, lCTGain)
                    ' Exit Select only skips ahead to the return, carrying the failed result out
                    ' to the caller.
                    If r <> frmCommu.comResult.rcvack Then Exit Select
                End If
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select
        setCTgain = r
    End Function
    'CT gain CT1 code end      2018-03-05

    '######################################################################
    '   概要    ＥＥＰＲＯＭへの保存処理
    '   引数    なし
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考    
    '######################################################################
    Public Function CommSaveAllPara2EEPROM() As frmCommu.comResult

        Dim r As frmCommu.comResult
        ' The save runs with TIME_OUT_SAVE_PARA in place of the usual timeout. The default is
        ' restored afterwards, even for a family with no case, which sends nothing.
        frmCommu.SetCommTimeOut(TIME_OUT_SAVE_PARA)

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.saveAllPara2EEPROM
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.saveAllPara2EEPROM
            Case COMM_TYPE_AKZ
                r = cCommAkz.saveAllPara2EEPROM
        End Select

        frmCommu.SetCommTimeOutDefault()
        CommSaveAllPara2EEPROM = r
    End Function


    ''' <summary>
    ''' A negative parameter number sends nothing and returns rcvack. Every other number is
    ''' forwarded unchanged to the protocol object for the current family.
    ''' </summary>
    Public Function CommSetParaData(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        If iParaNum < 0 Then
            r = frmCommu.comResult.rcvack
        Else
            Select Case giCommType
                Case COMM_TYPE_ECO
                    r = cCommEco.setEcoParaData(iParaNum, lData)
                Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                    r = cCommSut.setSutParaData(iParaNum, lData)
                Case COMM_TYPE_AKZ
                    r = cCommAkz.setAkzParaData(iParaNum, lData)
            End Select
        End If

        CommSetParaData = r

    End Function

    ''' <summary>
    ''' Only SUT, MC and NECO support this write. ECO, AKZ, IMS, DPSL and unknown families get
    ''' rcvNAK without a request. A negative parameter number returns rcvack before the family is
    ''' even checked.
    ''' </summary>
    Function CommSetParaEEPforEthernet(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult
        If iParaNum < 0 Then
            CommSetParaEEPforEthernet = frmCommu.comResult.rcvack
        Else
            Select Case giCommType
                Case COMM_TYPE_ECO
                    CommSetParaEEPforEthernet = frmCommu.comResult.rcvNAK
                Case COMM_TYPE_SUT, COMM_TYPE_MC, COMM_TYPE_NECO
                    CommSetParaEEPforEthernet = cCommSut.setSutParaEEPforEthernet(iParaNum, lData)
                Case COMM_TYPE_AKZ
                    CommSetParaEEPforEthernet = frmCommu.comResult.rcvNAK
                Case Else
                    CommSetParaEEPforEthernet = frmCommu.comResult.rcvNAK
            End Select
        End If

    End Function


    ''' <summary>
    ''' For every family except AKZ, parameter numbers of 0 or below read as 0 with success and no
    ''' request. For AKZ only negative numbers are skipped, so parameter 0 is actually requested
    ''' from the unit.
    ''' </summary>
    Public Function CommGetParaData(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        If iParaNum <= 0 And giCommType <> COMM_TYPE_AKZ Then
            r = frmCommu.comResult.rcvack
            lData = 0
        Else
            Select Case giCommType
                Case COMM_TYPE_ECO
                    r = cCommEco.getEcoParaData(iParaNum, lData)
                Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                    r = cCommSut.getSutParaData(iParaNum, lData)
                Case COMM_TYPE_AKZ
                    If iParaNum < 0 Then
                        r = frmCommu.comResult.rcvack
                        lData = 0
                    Else
                        r = cCommAkz.getAkzParaData(iParaNum, lData)
                    End If
            End Select
        End If

        CommGetParaData = r

    End Function

    '######################################################################
    '   概要    パラメータラベルの読込み処理(ECO)
    '   引数    iParaNum    :   パラメータ番号
    '           sLabel      :   パラメータラベル
    '           iData       :   ０：12Ｖ基準運転 1(DIGIT):12V
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '######################################################################
    Public Function CommGetParaLabelData(ByRef iParaNum As Short, ByRef sLabel As String, _
                                        ByRef iData As Short) As frmCommu.comResult
        ' Only the SUT-style families fill sLabel and iData. ECO and AKZ return rcvack and leave
        ' both outputs as passed in.
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getSutParaLabelData(iParaNum, sLabel, iData)
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select

        CommGetParaLabelData = r

    End Function
    ''' <summary>
    ''' Unlike CommGetParaLabelData, all three protocol objects answer here, so ECO and AKZ units
    ''' return real labels.
    ''' </summary>
    Public Function CommGetParaLabel(ByRef iParaNum As Short, ByRef sLabel As String) As frmCommu.comResult
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getEcoParaLabel(iParaNum, sLabel)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getSutParaLabel(iParaNum, sLabel)
            Case COMM_TYPE_AKZ
                r = cCommAkz.getAkzParaLabel(iParaNum, sLabel)
        End Select

        CommGetParaLabel = r

    End Function

    ''' <summary>
    ''' The count comes from whichever protocol object matches giCommType. An unknown family leaves
    ''' lCount as passed in.
    ''' </summary>
    Public Function CommGetPowerOnCount(ByRef lCount As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getPowerOnCount(lCount)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getPowerOnCount(lCount)
            Case COMM_TYPE_AKZ
                r = cCommAkz.getPowerOnCount(lCount)
        End Select

        CommGetPowerOnCount = r

    End Function

    ''' <summary>
    ''' Both outputs are filled by one request to the matching protocol object.
    ''' </summary>
    Public Function CommGetRevAndTimePowerOn(ByRef lSumRevPowerOn As Integer, ByRef lSumTimePowerOn As Integer) As frmCommu.comResult

        Dim r As frmCommu.comResult

        ' IN:       なし        OUT:SumRevPowerOn,SumTimePowerOn
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getRevAndTimePowerOn(lSumRevPowerOn, lSumTimePowerOn)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getRevAndTimePowerOn(lSumRevPowerOn, lSumTimePowerOn)
            Case COMM_TYPE_AKZ
                r = cCommAkz.getRevAndTimePowerOn(lSumRevPowerOn, lSumTimePowerOn)
        End Select

        CommGetRevAndTimePowerOn = r

    End Function

    ''' <summary>
    ''' Only AKZ supports this, and it passes the global giCrAppNum. ECO and SUT-style families
    ''' report FAIL, unlike most unsupported features in this module, which report rcvack.
    ''' </summary>
    Public Function CommGetTimeMade(ByRef sSumTimePowerOn As String) As frmCommu.comResult
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.FAIL
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.FAIL
            Case COMM_TYPE_AKZ
                r = cCommAkz.getTimePowerOn(giCrAppNum, sSumTimePowerOn)
        End Select

        CommGetTimeMade = r

    End Function

    ''' <summary>
    ''' iAlmNum picks the history entry and iDataType the field within it. All three families
    ''' answer.
    ''' </summary>
    Public Function CommGetAlarmHistory(ByRef iAlmNum As Short, ByRef iDataType As Integer, ByRef lData As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getAlarmHistory(iAlmNum, iDataType, lData)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getAlarmHistory(iAlmNum, iDataType, lData)
            Case COMM_TYPE_AKZ
                r = cCommAkz.getAlarmHistory(iAlmNum, iDataType, lData)
        End Select

        CommGetAlarmHistory = r

    End Function

    ''' <summary>
    ''' Warning history exists only for AKZ. Other families return rcvack and leave lData unchanged.
    ''' </summary>
    Public Function CommGetWarnHistory(ByRef iWarnNum As Short, ByRef iDataType As Integer, ByRef lData As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_AKZ
                r = cCommAkz.getWarnHistory(iWarnNum, iDataType, lData)
        End Select

        CommGetWarnHistory = r

    End Function

    ''' <summary>
    ''' Only SUT-style families read the variable. ECO and AKZ return rcvack and leave lData
    ''' unchanged. setCTgain uses this function for its fallback gain read.
    ''' </summary>
    Public Function CommGetInvCtrlVariable2(ByRef iReqNo As Short, ByRef iNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getInvCtrlVariable2(iReqNo, iNum, lData)
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select

        CommGetInvCtrlVariable2 = r

    End Function

    '######################################################################
    '   概要        通信によるアラームログアドレスの読込み処理
    '   引数    アラームインデックス値
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考     
    '######################################################################
    Public Function CommGetAlarmIndex(ByRef lAlarmIndex As Integer, ByRef lWarnIndex As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' Both indexes are cleared first, so ECO and SUT-style families, which make no request,
        ' return 0 rather than values the caller passed in.
        lAlarmIndex = 0
        lWarnIndex = 0

        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_AKZ
                r = cCommAkz.getAlarmIndex(giCrAppNum, lAlarmIndex, lWarnIndex)
        End Select

        CommGetAlarmIndex = r

    End Function
    '######################################################################
    '   概要    モニタ設定（項目の選択）
    '   引数    iMoniNo     0-3     :   モニタ表示モニタNo.（左⇒右）
    '           iSelectNo               選択モニタNo
    '           iScaleNo    :1-10
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '######################################################################
    Public Function CommSetMoniData(ByRef iMoniNo As Short, ByRef iSelectNo As Short, ByRef iScaleNo As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   IN:     モニタ(0-3)、選択No,スケールNo:          OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMoniData(iMoniNo, iSelectNo, iScaleNo)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMoniData(iMoniNo, iSelectNo, iScaleNo)
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMoniData(iMoniNo, iSelectNo, iScaleNo)
        End Select
        CommSetMoniData = r

    End Function

    '######################################################################
    '   概要    モニタデータの取得
    '   引数    int iStat()    0-3 :   ０：正常／０以外：異常
    '           int lMoniData()     :   モニタデータ
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '           iStat(n)<>0 : モニタデータ異常(断線、etc）
    '   備考        
    '######################################################################
    Public Function CommGetMoniData(ByRef iStat() As Short, ByRef lMoniData() As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' The arrays are passed by reference into the protocol object for the current family.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getMoniData(iStat, lMoniData)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getMoniData(iStat, lMoniData)
            Case COMM_TYPE_AKZ
                r = cCommAkz.getMoniData(iStat, lMoniData)
        End Select

        CommGetMoniData = r

    End Function

    '######################################################################
    '   概要        測定トリガ条件（レベル）設定処理
    '   引数    iIndex : 1-4データ１－４まで
    '           iTrigLevel : 0:none 1-7（-3to3div．2div．step）A
    '                                   8-9            B
    '                                   10-13       C
    '                   14-his,15-Max 0-7(-3.5to3.5div.1div.step)
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '######################################################################
    Public Function CommSetMeaTrigLevel(ByRef iIndex As Short, ByRef iTrigLevel As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   IN:     インデックス(1-4),レベル(0-9)              OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMeaTrigLevel(iIndex, iTrigLevel)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaTrigLevel(iIndex, iTrigLevel)
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMeaTrigLevel(iIndex, iTrigLevel)

        End Select
        CommSetMeaTrigLevel = r

    End Function

    '######################################################################
    '   概要        測定トリガ条件(立ち上がり／立ち下がり）設定処理
    '   引数    iIndex : 1-4データ１－４まで  iEdgeType : 0:立ち上がり／１：立ち下がり
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '######################################################################
    Public Function CommSetMeaTrigEdge(ByRef iIndex As Short, ByRef iEdgeType As Short) As frmCommu.comResult

        Dim r As frmCommu.comResult

        ' Edge type is forwarded unchanged for all three families.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMeaTrigEdge(iIndex, iEdgeType)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaTrigEdge(iIndex, iEdgeType)
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMeaTrigEdge(iIndex, iEdgeType)
        End Select
        CommSetMeaTrigEdge = r

    End Function
    '######################################################################
    '   概要        測定サンプリング時間設定
    '   引数        iTime : 0-19 0.5,1,2,5,10,20,30,60,120,300,600,1200,mS,2,5,10,20,30mi,60mi,120min    
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '######################################################################
    Public Function CommSetMeaSamplingTime(ByRef iTime As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   IN:     測定サンプリング時間                  OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMeaSamplingTime(iTime)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaSamplingTime(iTime)
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMeaSamplingTime(iTime)
        End Select
        CommSetMeaSamplingTime = r

    End Function
    '######################################################################
    '   概要    測定トリガ条件ＯＲ／ＡＮＤ処理
    '   引数        iTrigOrAnd : 0:OR条件  1:AND条件
    '             iPreTrigPer         0-9    0,5,10,20,30,40,50,60,70,80,90%
    '             iMeaDataNum: 10-2570
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '######################################################################
    Public Function CommSetMeaTrigPreTrig(ByRef iTrigOrAnd As Short, ByRef iPreTrigPer As Short, ByRef iMeaDataNum As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   IN:     ＯＲ／ＡＮＤ,プレトリガ,データ数        OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMeaTrigPreTrig(iTrigOrAnd, iPreTrigPer, iMeaDataNum)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaTrigPreTrig(iTrigOrAnd, iPreTrigPer, iMeaDataNum)
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMeaTrigPreTrig(iTrigOrAnd, iPreTrigPer, iMeaDataNum)
        End Select
        CommSetMeaTrigPreTrig = r

    End Function

    '######################################################################
    '   概要        測定データの選択
    '   引数    iDataNum    : データNo0-3データ１－４まで
    '           iSelData    : データテーブル 0:None 1-12
    '           iScaleNo    : SM_SCL 0-9
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '######################################################################
    Public Function CommSetMeaData(ByRef iDataNum As Short, ByRef iSelData As Short, ByRef iScaleNo As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   IN:     データNo    選択データ,スケール        OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMeaData(iDataNum, iSelData, iScaleNo)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaData(iDataNum, iSelData, iScaleNo)
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMeaData(iDataNum, iSelData, iScaleNo)
        End Select
        CommSetMeaData = r

    End Function

    '######################################################################
    '   概要        測定開始設定
    '   引数    iState      :  0:Start 1:Stop 2:Storage Stop
    '           iDataTopNo  :  StorageStop以外；0
    '               StorageStop     0-1023  (0-10239)
    '   戻り値      OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '           StorageStop Max 2655からMax10239に変更。（2004.12.15)
    '######################################################################
    Public Function CommSetMeaStart(ByRef iState As Short, ByRef iDataTopNo As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   IN:     状態,データNo        OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMeaStart(iState, iDataTopNo)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaStart(iState, iDataTopNo)
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMeaStart(iState, iDataTopNo)
        End Select
        CommSetMeaStart = r


    End Function

    '######################################################################
    '   概要    測定開始設定
    '   引数    iState      :  0:Start  2:1st  3:2nd
    '           iDataBlk    : 0:1st 1:2nd
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考
    '######################################################################
    Public Function CommSetMeaContinue(ByRef iState As Short, ByRef iDataBlk As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult
        '   IN:     状態,ブロック番号        OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaContinue(iState, iDataBlk)
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select
        CommSetMeaContinue = r
    End Function


    '######################################################################
    '   概要    測定停止設定
    '   引数    なし
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考
    '######################################################################
    Public Function CommSetMeaStop() As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   IN:     なし                    OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.setMeaStop
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaStop
            Case COMM_TYPE_AKZ
                r = cCommAkz.setMeaStop()
        End Select
        CommSetMeaStop = r

    End Function
    '######################################################################
    '   概要    測定データの取得
    '   引数    なし                    :   なし
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '######################################################################
    Public Function CommGetMeaStorageStop(ByRef sBufAddr As String, ByRef sBufSize As Integer) As frmCommu.comResult

        Dim r As frmCommu.comResult

        '   IN:     なし                    OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.getMeaStorageStop(sBufAddr, sBufSize)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.getMeaStorageStop(sBufAddr, sBufSize)
            Case COMM_TYPE_AKZ
                r = cCommAkz.getMeaStorageStop(sBufAddr, sBufSize)
        End Select
        CommGetMeaStorageStop = r

    End Function
    '######################################################################
    '   概要    測定データサイズの設定
    '   引数    iDataNum    :       測定個数（自動認識）   1-4データ
    '           int iSel()             選択データ(CrData_Typeの値を記録)
    '           iDataMax    :[out]  １データの測定サイズ
    '   戻り値  なし
    '   備考        
    '######################################################################
    Public Sub CommSetMeaDataSize(ByRef iSel() As Short, ByRef iDataMax As Short)

        ' This is a Sub, so the caller gets no status. An unknown family leaves iDataMax
        ' unchanged.
        Select Case giCommType
            Case COMM_TYPE_ECO
                cCommEco.setMeaDataSize(iSel, iDataMax)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                cCommSut.setMeaDataSize(iSel, iDataMax)
            Case COMM_TYPE_AKZ
                cCommAkz.setMeaDataSize(iSel, iDataMax)

        End Select

    End Sub

    '######################################################################
    '   概要        測定モードのデータ取得
    '               iDataNum  :Arg1:int            測定個数（自動認識）   [in]
    '                                                         ４
    '               iDataMax :Arg2:int       ･･･　１データの測定サイズ[i/o]
    '               iTriger :Arg3:int           測定トリガナンバー
    '                                                         1
    '               インデックス     内　容                        備　考
    '               0                     データテーブルメモリポインタ
    '               1                     測定データの開始ナンバー    20460
    '               2                     測定データの終了ナンバー    473
    '               3                     測定トリガの位置                       10
    '               4                     測定データテーブルナンバー : 1
    '               5                     測定トリガナンバー            :1
    '               *.1                  *.0 データテーブルメモリポインター
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考        
    '######################################################################
    Public Sub CommGetMeaData(ByRef lTimeBuf(,) As Integer, ByRef lMeaData(,) As Integer)
        ' No status comes back. Both arrays are handed ByRef to the protocol object, and an
        ' unknown family leaves them untouched.
        Select Case giCommType
            Case COMM_TYPE_ECO
                cCommEco.getMeaData(lTimeBuf, lMeaData)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                cCommSut.getMeaData(lTimeBuf, lMeaData)
            Case COMM_TYPE_AKZ
                cCommAkz.getMeaData(lTimeBuf, lMeaData)
        End Select
    End Sub

    '######################################################################
    '   概要        測定モードのデータの収集
    '               iDataTopNo Arg1:int        0-1023  (0-10239) データトップナンバー
    '               iSamplingTime :Arg2:int  測定サンプリング時間
    '   戻り値  OK/NG(無応答、チェックサムエラーの場合Fail)
    '   備考            
    '######################################################################
    Public Function CommRcvMeaData(ByRef iDataTopNo As Short, ByRef iSamplingTime As Short) As frmCommu.comResult
        Dim r As frmCommu.comResult

        '   StorageStart
        '   IN:     DataTopNo，SamplingTime              OUT:なし
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = cCommEco.rcvMeaData(iDataTopNo, iSamplingTime)
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.rcvMeaData(iDataTopNo, iSamplingTime)
            Case COMM_TYPE_AKZ
                r = cCommAkz.rcvMeaData(iDataTopNo, iSamplingTime)
        End Select
        CommRcvMeaData = r

    End Function
    '#######################################################################
    Public Function CommSetMeaContinueStart() As frmCommu.comResult
        Dim r As frmCommu.comResult
        ' ECO and AKZ have no continuous start and return rcvack.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.setMeaContinueStart()
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select
        CommSetMeaContinueStart = r
    End Function
    '#######################################################################
    Public Function CommGetContinueDataMax() As Integer
        Dim iContinueDataMax As Integer

        ' ECO, AKZ and unknown families return 0, because only SUT-style families ask their
        ' protocol object for a maximum.
        Select Case giCommType
            Case COMM_TYPE_ECO
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                iContinueDataMax = cCommSut.getContinueDataMax()
            Case COMM_TYPE_AKZ
        End Select
        CommGetContinueDataMax = iContinueDataMax
    End Function
    '#######################################################################
    Public Function CommSetAlarmMeaStart() As frmCommu.comResult

        Dim r As frmCommu.comResult

        ' Only MC and NECO start an alarm measurement. SUT, IMS, DPSL, ECO and AKZ return rcvack
        ' without a request.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                r = cCommSut.AlarmMeaStart
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select
        CommSetAlarmMeaStart = r

    End Function

    '######################################################################
    '   概要    Flash読込み処理
    '   引数    開始アドレス，取得データ数，取得データ
    '   戻り値  
    '   備考    Capa初期設定時の共通読込み処理
    '   20161108VS0114
    '######################################################################
    Public Function CommReadFlashBlock(ByVal topAddr As Integer, ByVal lReadSize As Integer, ByRef dstBuf As Object, ByVal iDataType As Short, ByVal blnReqComOpen As Boolean, ByVal blnReqComClose As Boolean) As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' Only SUT-style families read flash. The open and close flags are passed on unchanged.
        ' ECO, AKZ and unknown families send nothing and return r as declared.
        Select Case giCommType
            Case COMM_TYPE_ECO
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = cCommSut.ReadFlashBlock(topAddr, lReadSize, dstBuf, iDataType, blnReqComOpen, blnReqComClose)
            Case COMM_TYPE_AKZ
        End Select

        CommReadFlashBlock = r

    End Function

    '######################################################################
    '   概要    FlashデータバッファからSMのMIN,MAXの配列への生成
    '   引数    dimFlash : in
    '           "00,    00,    2384,  0000,  null"           iMin()    :[0]
    '           "01,    01,    2384,  0000,  null"           iMax()    :[1]
    '           "02,    02,    2384,  0000,  null"           iDefault():[2]
    '           "03,    16,    XXXX,  XXXX,  null"           iType()   :[3]
    ' 
    '   戻り値    なし
    '   備考      
    '######################################################################
    Public Function CommFlashBuf2Ary(ByRef DataBuf As String, ByRef lLineNum As Integer, _
                           ByRef iMin() As Short, ByRef iMax() As Short, _
                           ByRef iDefault() As Short, ByRef iType() As Short)
        ' ReDim on ByRef arrays replaces the caller's arrays with lLineNum + 1 zeroed elements
        ' each, discarding earlier contents.
        ReDim iMin(lLineNum)
        ReDim iMax(lLineNum)
        ReDim iDefault(lLineNum)
        ReDim iType(lLineNum)

        Dim iCount As Integer

        Dim sCount As String
        Dim sData As String
        Dim sWk() As String

        ' Records are 16 characters each. Passes 0 and 1 do nothing. From pass 2 on, the record
        ' starting at character (iCount - 1) × 16 + 1 fills index iCount - 1. With lLineNum 4,
        ' passes 2 and 3 read characters 17–32 and 33–48 into indexes 1 and 2. Indexes 0, 3 and 4
        ' stay 0, and the first 16 characters are never read.
        For iCount = 0 To lLineNum - 1
            If iCount = 0 Then
                '       備考（単位）
            ElseIf iCount = 1 Then
                '       備考（比率Max)
            Else
                sCount = Format(iCount - 1, "000")
                sData = Mid(DataBuf, (iCount - 1) * 16 + 1, 16)

                '####  エラー発生の場合の対応　2005.12.13
                sWk = Split(sData, ",")

                ' A record is used only if it splits into exactly four comma-separated fields; any
                ' other shape leaves that index at 0. CShort throws on a field that is not a
                ' number within Short range.
                If UBound(sWk) = 3 Then
                    iMin(iCount - 1) = CShort(sWk(0))
                    iMax(iCount - 1) = CShort(sWk(1))
                    iDefault(iCount - 1) = CShort(sWk(2))
                    iType(iCount - 1) = CShort(sWk(3))
                End If
            End If
        Next iCount
        Exit Function

Err_CommFlashBuf2Ary:
        Resume Next

    End Function

    '######################################################################
    '   概要    FlashADCdataをfrmMeasureテーブルApendする。
    '   引数    lDataTime():Flashの時間データ
    '           lDataBuf()：Flashのデータ（LET-ERRORのSMAR,SMVA）
    '           iBlkNow    :ブロック管理（0-1024Now/1025-2048td0/2049-3048td1）
    '   戻り値      
    '   備考
    '######################################################################
    Public Sub CommUpDateMeaData(ByRef lDataTime(,) As Integer, ByRef lDataBuf(,) As Integer, ByRef iBlkNow As Short)

        ' The blocks go to the form that started the measurement (only one of them is open).
        If Application.OpenForms("frmMeaContinuous") Is Nothing Then
            frmMeasure.WriteDataContinue(lDataTime, lDataBuf, iBlkNow)
        Else
            frmMeaContinuous.WriteDataContinue(lDataTime, lDataBuf, iBlkNow)
        End If

    End Sub

    ''' <summary>
    ''' Only ECO gets a value from its protocol object. Every other family returns 0.
    ''' </summary>
    Public Function CommRcvStop() As Integer

        Dim lReturn As Integer

        Select Case giCommType
            Case COMM_TYPE_ECO
                lReturn = cCommEco.CommRcvStop
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
            Case COMM_TYPE_AKZ
        End Select
        CommRcvStop = lReturn

    End Function

    Public Sub CommUpDateEcoRcvDataNum(ByRef iNum As Short, ByRef lMax As Integer)

        ' Passes the count and maximum straight to frmMeasure.EcoRcvDataNum, without checking
        ' giCommType.
        frmMeasure.EcoRcvDataNum(iNum, lMax)

    End Sub

    Public Function CommSetSpeMode(ByRef bSpeSet As Boolean) As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' Only AKZ makes a request: True calls setSpeModeOn and False calls setSpeModeOff. Every
        ' other family returns rcvack and ignores bSpeSet.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_AKZ
                If bSpeSet = True Then
                    r = cCommAkz.setSpeModeOn

                Else
                    r = cCommAkz.setSpeModeOff

                End If
        End Select

        CommSetSpeMode = r

    End Function


    Public Function CommSetSumAll(ByRef iCrAppNum As Short) As frmCommu.comResult

        Dim r As frmCommu.comResult

        ' Only AKZ makes a request, passing the application number. Every other family returns
        ' rcvack.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_AKZ
                r = cCommAkz.SetEESumAll(iCrAppNum)

        End Select

        CommSetSumAll = r


    End Function

    Public Function CommSetSum(ByRef iPara As Short, ByRef iCrAppNum As Short) As frmCommu.comResult

        Dim r As frmCommu.comResult

        ' Per-parameter counterpart of CommSetSumAll, again sent only for AKZ.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_MC, COMM_TYPE_NECO, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_AKZ
                r = cCommAkz.setEESum(iPara, iCrAppNum)

        End Select

        CommSetSum = r


    End Function
    '#############################################################################################################################
    '                                      AlarmHisDataID 20160504                                                            ###
    '                                                                                                                         ###
    Public Function CommGetAlarmMeaData(ByVal iAlarmIndex As Integer, ByVal iPage As Integer, ByRef sStr As String) As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' Page retrieval exists only for MC and NECO. Other families return rcvack and leave sStr
        ' unchanged.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                r = cCommSut.getAlarmMeaData(iAlarmIndex, iPage, sStr)
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select

        CommGetAlarmMeaData = r

    End Function
    '#############################################################################################################################
    '                                     GetFlashData                                                                      ###
    '                                                                                                                         ###
    '############################################################################################################################
    Public Function CommGetFlashData(ByVal iBlockIndex As Integer, ByVal iPage As Integer, ByRef sStr As String) As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' Same family split as CommGetAlarmMeaData: only MC and NECO fill sStr.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                r = cCommSut.getFlashData(iBlockIndex, iPage, sStr)
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select

        CommGetFlashData = r

    End Function
    '#############################################################################################################################
    '                                     GetEepData                                                                        ###
    '                                                                                                                         ###
    '############################################################################################################################
    Public Function CommGetFlashEepData(ByRef sStr As String) As frmCommu.comResult
        Dim r As frmCommu.comResult

        ' Only MC and NECO fill sStr. Every other family reports rcvack without a request.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                r = cCommSut.getFlashEepData(sStr)
            Case COMM_TYPE_AKZ
                r = frmCommu.comResult.rcvack
        End Select

        CommGetFlashEepData = r

    End Function
    '#############################################################################################################################
    '                                     Sq Gn 20160902                                                                    ###
    '############################################################################################################################
    Public Function CommGetMem(ByVal iCrAppNum As Integer, ByVal iAddr As Integer, ByRef iData As Integer) As frmCommu.comResult
        Dim r As frmCommu.comResult
        ' Memory reads exist only for AKZ. Every other family returns rcvack and leaves iData
        ' unchanged.
        Select Case giCommType
            Case COMM_TYPE_ECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                r = frmCommu.comResult.rcvack
            Case COMM_TYPE_AKZ
                r = cCommAkz.getReadMem(iCrAppNum, iAddr, iData)
        End Select

        CommGetMem = r
    End Function

    Public Function CommGetParaExtB(ByVal iParaNum As Integer, ByRef lData As Integer) As frmCommu.comResult
        ' Here and in the three functions below, only MC and NECO make a request. Every other
        ' family, including unknown values through Case Else, returns rcvack. The result alone
        ' therefore cannot tell an unsupported unit from a successful read.
        Select Case giCommType
            Case COMM_TYPE_ECO
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                Return cCommSut.getSutParaExtB(iParaNum, lData)
            Case COMM_TYPE_AKZ
                Return frmCommu.comResult.rcvack
            Case Else
                Return frmCommu.comResult.rcvack
        End Select
    End Function
    '#############################################################################################################################
    '                                     Eth test     20160923                                                             ###
    '############################################################################################################################
    Public Function CommSetParaEepExtB(ByRef iParaNum As Integer, ByRef lData As Integer) As frmCommu.comResult
        ' The write is sent only for MC and NECO. Elsewhere lData is ignored and rcvack returned.
        Select Case giCommType
            Case COMM_TYPE_ECO
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                Return cCommSut.setSutParaEepExtB(iParaNum, lData)
            Case COMM_TYPE_AKZ
                Return frmCommu.comResult.rcvack
            Case Else
                Return frmCommu.comResult.rcvack
        End Select

    End Function
    Public Function CommSetEthernetParaSaveAll() As frmCommu.comResult
        ' The save-all request is sent only to MC and NECO units.
        Select Case giCommType
            Case COMM_TYPE_ECO
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                Return cCommSut.setSutParaEepSaveAllExtB()
            Case COMM_TYPE_AKZ
                Return frmCommu.comResult.rcvack
            Case Else
                Return frmCommu.comResult.rcvack
        End Select

    End Function

    Public Function CommGetEthernetInfo(ByVal iParaNum As Integer, ByRef sData As String) As frmCommu.comResult
        ' sData is filled only for MC and NECO. Elsewhere it keeps the caller's value.
        Select Case giCommType
            Case COMM_TYPE_ECO
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_SUT, COMM_TYPE_IMS, COMM_TYPE_DPSL
                Return frmCommu.comResult.rcvack
            Case COMM_TYPE_MC, COMM_TYPE_NECO
                Return cCommSut.getSutInfoExtB(iParaNum, sData)
            Case COMM_TYPE_AKZ
                Return frmCommu.comResult.rcvack
            Case Else
                Return frmCommu.comResult.rcvack
        End Select
    End Function

    '############################################################################################################################
    '#############################################################################################################################
    '                                     アンプID－＞アンプ名　変換                                                          ###
    '############################################################################################################################
    Public Function convAmpid2AmpName(ByRef id As Integer) As String

        ' Maps an amplifier ID to its display name by exact match. Some names repeat: 300–304 and
        ' 350–354 give the same five names, and both 800 and 910 give "HS0". IDs inside the ranges
        ' named in the comments but not listed, such as 106 or 4111, fall through to "???".
        ' &HFFFF, which is 65535, gives "Unsupported".
        Select Case id
                ' QN  #1: 100-199
                ' VS #3: 200-299
                ' RN  #2: 110-119,125,126 ,2110, ＝HN・RN・VS・Q
                ' RE  #5: 300-399， 4110-4129
                ' RQ #7: 6000=RQ0,6001=RQ2,6002=RQ2E,6003=RQ4,6004=RQ9,6005=RQ4E
                ' HS #4: 800
                ' HC #8: 900-999
            Case 100
                convAmpid2AmpName = "HN0"
            Case 101
                convAmpid2AmpName = "HN1"
            Case 102
                convAmpid2AmpName = "HN2"
            Case 103
                convAmpid2AmpName = "HN3"
            Case 104
                convAmpid2AmpName = "HN4"
            Case 105
                convAmpid2AmpName = "HN5"

            Case 200
                convAmpid2AmpName = "VS0"
            Case 201
                convAmpid2AmpName = "VS1"

            Case 110
                convAmpid2AmpName = "RN0"
            Case 111
                convAmpid2AmpName = "RN1"
            Case 112
                convAmpid2AmpName = "RN2"
            Case 113
                convAmpid2AmpName = "RN3"
            Case 114
                convAmpid2AmpName = "RN4"
            Case 1141
                convAmpid2AmpName = "RN41"   'eco-adenc add 2018
            Case 115
                convAmpid2AmpName = "RN5"
            Case 116 'VS059,061,067,068
                convAmpid2AmpName = "RN6"   'eco-RE=RN6 add 2017
            Case 117
                convAmpid2AmpName = "RN7"
            Case 125
                convAmpid2AmpName = "RN215"
            Case 126    'RR
                convAmpid2AmpName = "RN216"

            Case 300
                convAmpid2AmpName = "RE0"
            Case 301
                convAmpid2AmpName = "RE1"
            Case 302
                convAmpid2AmpName = "RE2"
            Case 303
                convAmpid2AmpName = "RE42"   'sr29=RE42        change2.09
            Case 304
                convAmpid2AmpName = "RE41"   'sr13=RE41

            Case 350
                convAmpid2AmpName = "RE0"
            Case 351
                convAmpid2AmpName = "RE1"
            Case 352
                convAmpid2AmpName = "RE2"
            Case 353
                convAmpid2AmpName = "RE42"
            Case 354
                convAmpid2AmpName = "RE41"

            Case 2110
                convAmpid2AmpName = "RN200"

                'R8****************************************************************************************************************
            Case 4110
                convAmpid2AmpName = "RN400"

            Case 4113
                convAmpid2AmpName = "RN403"
            Case 4114
                convAmpid2AmpName = "RN404"
            Case 4115
                convAmpid2AmpName = "RN405"
            Case 4116
                convAmpid2AmpName = "RN406"
            Case 4117
                convAmpid2AmpName = "RN407"
            Case 4118
                convAmpid2AmpName = "RN408"
            Case 4124
                convAmpid2AmpName = "RN414"
            Case 4125
                convAmpid2AmpName = "RN415"
            Case 4126
                convAmpid2AmpName = "RN416"

                'H8********************************************************************************************************************
            Case 4104
                convAmpid2AmpName = "HN404"
            Case 4105
                convAmpid2AmpName = "HN405"
            Case 4106
                convAmpid2AmpName = "HN406"

                ' Variable Speed external device address 6000 - 6999
            Case 6000
                convAmpid2AmpName = "RQ0"
            Case 6001
                convAmpid2AmpName = "RQ2"
            Case 6002
                convAmpid2AmpName = "RQ2E"
            Case 6003
                convAmpid2AmpName = "RQ4"
            Case 6004
                convAmpid2AmpName = "RQ9"
            Case 6005
                convAmpid2AmpName = "RQ4E"

            Case 800
                convAmpid2AmpName = "HS0"
            Case 900
                convAmpid2AmpName = "HC00"
            Case 901
                convAmpid2AmpName = "HC01"
            Case 902
                convAmpid2AmpName = "HC02"
            Case 910
                convAmpid2AmpName = "HS0"
            Case &HFFFF
                convAmpid2AmpName = "Unsupported"   'Ver1.1.1
            Case Else
                convAmpid2AmpName = "???"
        End Select

    End Function

End Module
