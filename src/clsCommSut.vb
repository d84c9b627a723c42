Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' Command/response layer for the pump controller. Each method builds an ASCII command, sends it
''' through CommHyb and reads fixed-width hex fields from the reply. It also holds the measurement
''' buffers and channel layout shared between the trace methods.
''' </summary>
Friend Class clsCommSut
    '-----------------------------------------
    ' Methods of Sequre Response
    '-----------------------------------------
    '----- Constant for this class module
    Private Const MONI_CTRL_STAT As Short = 0
    Private Const MONI_PUMP_STAT As Short = 1
    Private Const MONI_PQ_NO As Short = 2
    Private Const MONI_PI As Short = 3
    Private Const MONI_QI As Short = 4
    Private Const MONI_PF As Short = 5
    Private Const MONI_QF As Short = 6
    Private Const MONI_NUM As Short = 7

    Private Const UNIT_ID_PARA_NUM_EX00 As Short = 8
    Private Const UNIT_ID_PARA_NUM_EX02 As Short = 9
    Private Const UNIT_ID_PARA_NUM_EX03 As Short = 9
    Private Const UNIT_ID_PARA_NUM_EX04 As Short = 1

    Public MEA_TRIG_EDGE_UP_DOWN As Short
    Public MEA_TRIG_EDGE_UP As Short
    Public MEA_TRIG_EDGE_DOWN As Short
    Public TRIG_EX00_DOUT_LEVEL As Short
    Public TRIG_STD_DOUT_LEVEL As Short
    Public APP_EX00 As Short
    Public APP_EX02 As Short
    Public APP_EX03 As Short
    Public APP_EX04 As Short
    Private Const MEA_TRIG_FILTER_NOT_USE As Short = 0
    Private Const MEA_TRIG_MODE_OR As String = "0"
    Private Const MEA_TRIG_MODE_AND As String = "1"
    Private Const MEA_TOTAL_DATA As Short = 1024
    Private Const MEA_CMD_START As Short = 0
    Private Const MEA_CMD_STOP As Short = 1
    ''' <summary>
    ''' One block is 128 bytes, which is 64 words of four hex digits each.
    ''' </summary>
    Private Const DATA_BLOCK_SIZE As Short = 128 '(bytes)
    Private Const MEA_DATA_NUM As Short = 4 '(variables)
    Private Const MEA_INDEX2COMM_SHIFT As Short = 4 '1byte=2digit --> 1 word=4digits
    ''' <summary>
    ''' The continuous-mode buffer keeps one block per channel: rows 0-63.
    ''' </summary>
    Private Const CONTINUE_DATA_BUF_MAX As Short = 63 '(block)
    Private mystr As New QPString
    Private giMSDataSize(MEA_DATA_NUM - 1) As Short
    Private giMeaChSel() As Short
    Private glDataBuf(,) As Integer
    Private glDataTime(,) As Integer
    Private glMeaDataMax As Integer
    Private giMeaChEnbNum As Short
    Private giMeaSamplingTime As Short
    Private bCmdMeaStop As Boolean
    Private bStatMeaContinue As Boolean
    Private bNoData(MEA_DATA_NUM - 1) As Boolean
    Private CommSutStr(20) As String


    Private Sub Class_Initialize_Renamed()
        Call StrInit()
        ' Sized for four channels so setMeaData can record selections before setMeaDataSize runs.
        ReDim giMeaChSel(MEA_DATA_NUM - 1)

        MEA_TRIG_EDGE_UP_DOWN = 0
        MEA_TRIG_EDGE_UP = 1
        MEA_TRIG_EDGE_DOWN = 2
        TRIG_EX00_DOUT_LEVEL = 4  ' "04"
        TRIG_STD_DOUT_LEVEL = 256 '&h100
    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    '-----------------------------------------
    ' Methods
    '-----------------------------------------
    ' Program ID
    '**********************************************************************
    'Function    : VB Program Common parameter : I/F Unit ---> Panel[RV0]
    '
    '    <Argments>
    '        iCrAppNum : Application nuber
    '        sCrREV    : Program Revision nu. : REV.(Blank)
    '        sCrMDL    : Program number of sut
    '        sCrMDLver : ROM Version
    '    Return :
    '
    'Date        :  2003.01.xx
    'Modify Date :  2018.05.xx
    '**********************************************************************
    Public Function getSutProgID(ByRef sCrRomType As String, ByRef sCrSeries As String, ByRef sCrRevType As String, ByRef iCrAppNum As Short, ByRef sCrUnitType As String) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        sComm = "RV0"

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            ' sCrRomType = 8 bytes
            ' result. string for return value to caller module. and data is string
            sCrRomType = Mid$(sRcvStr, 1, 8)
            ' The series is the first two characters of the ROM type.
            sCrSeries = Mid$(sRcvStr, 1, 2)
            ' Character 9 is skipped. The revision is characters 10-13.
            sCrRevType = Mid$(sRcvStr, 10, 2) & Mid$(sRcvStr, 12, 2)
            sCrUnitType = Mid$(sRcvStr, 14, 3)

            If Not IsNumeric(sCrUnitType) Then
                sCrUnitType = "Unknown"
            ElseIf sCrUnitType < 0 Then
                sCrUnitType = sCrUnitType * -1
                ' Tests the global gsCrSeries, not sCrSeries parsed above. The "EY" suffix
                ' therefore depends on a series stored earlier.
                If gsCrSeries = "EY" Then
                    sCrUnitType = sCrUnitType & "-" + Mid$(sRcvStr, 17, 1)
                End If
            Else
                If gsCrSeries = "EY" Then
                    sCrUnitType = sCrUnitType & "-" + Mid$(sRcvStr, 17, 1)
                End If
            End If

            ' Characters 3-4 of the ROM type, converted implicitly. For example, "02" gives 2. A
            ' non-numeric pair throws.
            iCrAppNum = Mid$(sCrRomType, 3, 2)

        End If


        getSutProgID = iRtn
    End Function


    '**********************************************************************
    'Function    : VB Program Common parameter : I/F Unit ---> Panel[RV1]
    ' IN        : None
    ' OUT       : sCrRomSum = Program ROM Check sum
    '
    ' Remark    : VB Function Return value must be string
    '             Devided string if necessary
    'Date        :  2003.01.xx
    'Modify Date :  2018.05.xx
    '**********************************************************************
    Public Function getSutProgSum(ByRef sCrRomSum As String) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        sComm = "RV1"

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            ' sCrRomSum = result. string for return value to caller module. and data is string
            sCrRomSum = Mid$(sRcvStr, 1, 8)

        End If

        getSutProgSum = iRtn
    End Function


    '**********************************************************************
    'Function    : VB Get Sut Parameter No = xxx : I/F unit ---> panel[RGxx]
    ' IN        : iParaNum = Parameter No.
    ' OUT       : lData    = Data ( 4LONG )
    ' Remark    : VB Function Return value must be string
    '             Devided string if necessary
    'Modify Date :  2006.02.17
    '**********************************************************************
    Public Function getSutUnitID(ByRef iCrAppNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim iRtn As frmCommu.comResult
        Dim iCrParaNum As Short
        iRtn = frmCommu.comResult.FAIL
        ' Any application number other than 0, 2, 3 or 4 leaves iCrParaNum at 0, so parameter 0 is
        ' read.
        Select Case iCrAppNum
            Case CommonLib.APP_EX00
                iCrParaNum = UNIT_ID_PARA_NUM_EX00
            Case CommonLib.APP_EX02
                iCrParaNum = UNIT_ID_PARA_NUM_EX02
            Case CommonLib.APP_EX03
                iCrParaNum = UNIT_ID_PARA_NUM_EX03
            Case CommonLib.APP_EX04
                iCrParaNum = UNIT_ID_PARA_NUM_EX04
        End Select
        If getSutParaData(iCrParaNum, lData) = frmCommu.comResult.rcvack Then
            iRtn = frmCommu.comResult.rcvack
        End If
        getSutUnitID = iRtn
    End Function


    '**********************************************************************
    'Function : VB Save All parameter to EEPROM
    '        : WEFFFF---> RAck OR Rnak
    ' Date        :  2000.08.22
    ' Modify Date :  2003.01.06
    '**********************************************************************
    Public Function saveAllPara2EEPROM() As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        sComm = "WEFFFF    "

        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        saveAllPara2EEPROM = iRtn
    End Function


    '**********************************************************************
    'Function    : VB Get Sut Parameter No = xxx : I/F unit ---> panel[RGxx]
    ' IN        : iParaNum = Parameter No.
    ' OUT       : lData    = Data ( 4LONG )
    ' Remark    : VB Function Return value must be string
    '             Devided string if necessary
    'Modify Date :  2008.07.10
    '**********************************************************************
    Public Function getSutParaData(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------
        If iParaNum > 255 Then
            sComm = "RG" & mystr.NumToBase(iParaNum, 16, 4)
        Else
            sComm = "RG" & mystr.NumToBase(iParaNum, 16, 2)
        End If

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            lData = mystr.BaseToNum(Mid$(sRcvStr, 1, 4), 16)
            iRtn = frmCommu.comResult.rcvack
        End If

        '----- Set Return value  ------
        getSutParaData = iRtn
    End Function

    '**********************************************************************
    'Function : VB Set & Save Sut Parameter to EEPROM 1Pata WGxx => Ack or Nak
    ' IN      : iParaNum = Parameter No.
    '           lData = Data ( 4bytes )
    ' OUT     :
    ' Date        :  2000.08.22
    ' Modify Date :  2008.07.10
    '**********************************************************************
    Public Function setSutParaData(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------
        If iParaNum > 255 Then
            ' The value is sent as four hex digits followed by "0". For example, parameter 10 with
            ' value 100 gives "WG0A00640".
            sComm = "WG" & mystr.NumToBase(iParaNum, 16, 4) & mystr.NumToBase(lData, 16, 4) & "0"
        Else
            sComm = "WG" & mystr.NumToBase(iParaNum, 16, 2) & mystr.NumToBase(lData, 16, 4) & "0"
        End If

        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        '----- Set Return value  ------
        setSutParaData = iRtn
    End Function


    '**********************************************************************
    'Function : VB Set & Save Sut Parameter to EEPROM (for Ethernet) 1Pata WGxx => Ack or Nak
    ' IN      : iParaNum = Parameter No.
    '           lData = Data ( 4bytes )
    ' OUT     :
    ' Modify Date :  2018.07.03
    ' Change Reason :New Create
    '**********************************************************************
    Public Function setSutParaEEPforEthernet(ByRef iParaNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------
        If iParaNum > 255 Then
            ' Same layout as setSutParaData, but the trailing digit is "1".
            sComm = "WG" & mystr.NumToBase(iParaNum, 16, 4) & mystr.NumToBase(lData, 16, 4) & "1"
        Else
            sComm = "WG" & mystr.NumToBase(iParaNum, 16, 2) & mystr.NumToBase(lData, 16, 4) & "1"
        End If

        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        '----- Set Return value  ------
        setSutParaEEPforEthernet = iRtn
    End Function


    '**********************************************************************
    'Function : VB Get Sut Parameter Label = xxx : I/F unit ---> panel[RLxx]
    ' IN        :
    ' OUT       : sLabel = Sing ( 4bytes )
    '             iData  = SIGN
    '**********************************************************************
    Public Function getSutParaLabelData(ByRef iParaNum As Short, ByRef sLabel As String, ByRef iData As Short) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------
        If iParaNum > 254 Then
            sComm = "RL" & mystr.NumToBase(iParaNum + 1, 16, 4)
        Else
            sComm = "RL" & mystr.NumToBase(iParaNum + 1, 16, 2)
        End If

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            '****  "01IO" = > "IOT1 01" Bug fix ****
            sLabel = Mid$(sRcvStr, 1, 4)
            ' The sign field is characters 5-8 in hex. The "0000" format is converted back to a
            ' number on assignment.
            iData = VB6.Format(mystr.BaseToNum(Mid$(sRcvStr, 5, 4), 16), "0000")
        End If

        '----- Set Return value  ------
        getSutParaLabelData = iRtn
    End Function

    '**********************************************************************
    'Function    : VB Get Sut Parameter Label = xxx : I/F unit ---> panel[RNxx]
    'Get Sut Parameter Topic 1Para  RNxx => '----- ' -----
    ' IN        :
    ' OUT       :  sLabel=
    ' Date        :  2000.08.22
    ' Modify Date :  2018.07.03
    ' Change Reason :Uppercase Changed
    '**********************************************************************
    Public Function getSutParaLabel(ByRef iParaNum As Short, ByRef sLabel As String) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------
        If iParaNum > 254 Then
            sComm = "RN" & mystr.NumToBase(iParaNum + 1, 16, 4)
        Else
            sComm = "RN" & mystr.NumToBase(iParaNum + 1, 16, 2)
        End If

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            '****  "01IO" = > "IOT1 01" Bug fix ****
            sLabel = Mid$(sRcvStr, 1, 4)
        End If

        '----- Set Return value  ------
        getSutParaLabel = iRtn
    End Function


    '**********************************************************************
    'Function    : VB Get Sut App Variable : I/F unit ---> panel[RB0]
    ' IN        :
    ' OUT       : sLavel  = Sign, Data ( 10bytes )
    '             iScaleNo= Scale
    ' Remark    : VB Function Return value must be string
    '             Devided string if necessary
    'Date        :  2000.08.22
    'Modify Date :  2014.04.25
    '**********************************************************************
    Public Function getAppVariable(ByRef iReqNo As Short, ByRef iNum As Short) As Short
        Dim sComm As String
        Dim iRtn As Short
        Dim mystr As New QPString
        Dim sAppV As String
        Dim lData As Short

        ' The request number is appended in decimal. iNum picks a four-character field, so iNum 2
        ' reads characters 9-12.
        sComm = "RB0" & iReqNo

        iRtn = CommHyb.CommRespPacket(sComm, sAppV)
        If iRtn = frmCommu.comResult.rcvack Then
            lData = mystr.BaseToNum(Mid$(sAppV, iNum * 4 + 1, 4), 16)
        End If


        ' Returns the value itself, or 0 when the request fails. The communication result is not
        ' passed on.
        getAppVariable = lData

    End Function

    '************************************************************************************
    ' VB Function    : Get Pump Condition
    ' Ope method     : Get Value
    ' Application    : Pump Operation Panel
    ' Command        : Get Pump Status = PU = >> xxxxyyyy
    '                  (xxxx-> PumpL yyyy -> PumpH)
    '
    ' Date           : 2003.10.xx
    ' move to Module   : 2018.07.03
    '
    '************************************************************************************
    Public Function getPump(ByRef iPumpL As Integer, ByRef iPumpH As Integer) As Integer
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As Integer

        sComm = "PU"

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            iPumpL = mystr.BaseToNum(Mid$(sRcvStr, 1, 4), 16)
            iPumpH = mystr.BaseToNum(Mid$(sRcvStr, 5, 4), 16)
        Else
            ' Unlike the other readers, a failed request zeroes both outputs.
            iPumpL = 0
            iPumpH = 0
        End If

        getPump = iRtn

    End Function


    '************************************************************************************
    'Function :VB Sub routin Get Sut Variable     : RAxx
    ' Date        :2018/07/02
    '************************************************************************************
    Public Function getPowerOnCount(ByRef lCount As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        ' EX units use AR00 and other series use ARCA.
        If gsCrSeries = "EX" Then
            sComm = "AR00"
            iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        Else
            sComm = "ARCA"
            iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        End If

        If iRtn = frmCommu.comResult.rcvack Then
            lCount = mystr.BaseToNum(Mid$(sRcvStr, 1, 4), 16)

            If gsCrSeries = "EX" Then
                ' EX counts are divided by 100 with integer division. For example, 1234 gives 12.
                lCount = Str$(lCount \ 100)
            End If
        End If


        getPowerOnCount = iRtn
    End Function


    '************************************************************************************
    'Function :VB Sub routin Get Rev & Time Power on     : RU
    ' Date        :2018/07/02
    '************************************************************************************
    Public Function getRevAndTimePowerOn(ByRef lSumRevPowerOn As Integer, ByRef lSumTimePowerOn As Integer) _
        As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult


        sComm = "RU"

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            ' Two eight-hex-digit fields: revolutions in characters 1-8 and time in 9-16.
            lSumRevPowerOn = mystr.BaseToNum(Mid$(sRcvStr, 1, 8), 16)
            lSumTimePowerOn = Val(CStr(mystr.BaseToNum(Mid$(sRcvStr, 9, 8), 16)))
        End If

        getRevAndTimePowerOn = iRtn
    End Function


    '**********************************************************************
    'Function : VB Get Alarm History     : RACE ---> RA12
    ' Date        :2018/07/02
    '**********************************************************************
    Public Function getAlarmHistory(ByRef iAlmNum As Short, ByVal iDataType As Integer, ByRef lData As Integer) _
        As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult
        ' Offsets of &H100 and above use a letter for the upper digit, starting at "G" for
        ' &H100-&H10F, plus the low hex digit from Convert.ToString. For example, &H123 gives
        ' "ARI3".
        If iDataType + iAlmNum >= &H100 Then
            Dim intReadData As Integer = iDataType + iAlmNum
            Dim intFirstReadData As Integer = intReadData - &H100
            Dim intSecondReadData As Integer = intFirstReadData \ &H10

            sComm = "AR" + Chr(&H47 + (intReadData - &H100) \ &H10) + (System.Convert.ToString(intReadData Mod &H10, 16))

        Else
            ' Offsets below &H100 with iDataType 250 or more are answered locally. lData is set to
            ' 0 and rcvack is returned without sending anything.
            If iDataType >= 250 Then
                lData = 0

                iRtn = frmCommu.comResult.rcvack
                getAlarmHistory = iRtn
                Exit Function
            End If

            ' For example, offset &H12 gives "AR12".
            sComm = "AR" & mystr.NumToBase(iDataType + iAlmNum, 16, 2)
        End If

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)

        If iRtn = frmCommu.comResult.rcvack Then
            lData = Val("&H" & Mid$(sRcvStr, 1, 4))
        End If

        getAlarmHistory = iRtn
    End Function

    '************************************************************************************
    ' Function : VB Get Sut Variable 2 : I/F Unit --> Panel [RH0x]
    ' IN       : iReqNo = Request No ( 1 Byte ) = > 0 - 7
    ' OUT      : lData = Data ( 8 Byte )
    ' Remark   :
    ' Date        :  2018/07/03 (YYYY/MM/DD)
    ' Change Reason :First Create
    '************************************************************************************
    Public Function getInvCtrlVariable2(ByRef iReqNo As Short, ByRef iNum As Short, ByRef lData As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        sComm = "RH0" & iReqNo

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            ' iNum picks an eight-character field, so iNum 1 reads characters 9-16.
            lData = mystr.BaseToNum(Mid$(sRcvStr, iNum * 8 + 1, 8), 16)
        End If

        getInvCtrlVariable2 = iRtn
    End Function


    '************************************************************************************
    'Function : VB Set Monitor Data : I/F Unit --> Panel [MOxxyyzz]
    ' IN      : iMoniNo = Moni No. (1 Byte ) => 0 - 3
    '           iSelectNo = Select data No.( 1 Byte ) => 00 - 7F
    '           iScaleNo = Scale No. ( 1 Byte ) => 00 - 7F
    ' OUT     :
    ' Date        :  2004.01.xx
    ' Modify Date :  2018.07.03
    ' Change Reason :Uppercase Changed
    '************************************************************************************
    Public Function setMoniData(ByRef iMoniNo As Short, ByVal iSelectNo As Short, ByRef iScaleNo As Short) _
        As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        ' Selection 0 means no data. The unit is sent selection 1 instead, and getMoniData reports
        ' the channel as 0. iMoniNo must be 0-3 to index bNoData.
        If iSelectNo = 0 Then
            bNoData(iMoniNo) = True
            iSelectNo = 1
        Else
            bNoData(iMoniNo) = False
        End If

        ' All fields are formatted in decimal. For example, monitor 1, selection 12, scale 3 gives
        ' "MO11203".
        sComm = "MO" & VB6.Format(iMoniNo, "0") & VB6.Format(iSelectNo, "00") & VB6.Format(iScaleNo, "00")

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)

        setMoniData = iRtn
    End Function

    '************************************************************************************
    'Function : VB Get Monitor Data : I/F Unit --> Panel [CM]
    ' In       :
    ' OUT      :iStat   (0-3):  運転、Run/Stop                  0:Reverse 1:Forward
    ' Remark   :
    ' Date:2018/07/02
    ' BUG:BUG00000423
    ' Modify Date :2018/07/05
    '************************************************************************************
    Public Function getMoniData(ByRef iStat() As Short, ByRef lMoniData() As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult
        Dim i As Short
        Dim iStatBuf As Short
        Dim qp As New QPUtility

        ReDim iStat(6)
        ReDim lMoniData(MEA_DATA_NUM - 1)

        frmCommu.comOpen(gComPort)

        sComm = "CM"
        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then

            ' A leading "+" means the three status digits are sent as characters 2-4. Otherwise
            ' the first word is a signed number whose digits are split out.
            If Mid$(sRcvStr, 1, 1) = "+" Then
                iStat(0) = Val(Mid$(sRcvStr, 2, 1))
                ' iStat(2) = INV status
                iStat(1) = Val(Mid$(sRcvStr, 3, 1))
                iStat(2) = Val(Mid$(sRcvStr, 4, 1))
            Else
                ' iStat(2) = INV status
                iStatBuf = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 1, 4), 16))
                ' For example, 1203 gives iStat(0) = 1, iStat(1) = 2 and iStat(2) = 3. iStat(2)
                ' takes the last two digits.
                iStat(0) = iStatBuf \ 1000
                iStat(1) = iStatBuf \ 100 Mod 10
                iStat(2) = iStatBuf Mod 100
            End If

            iStat(3) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 5, 4), 16))
            iStat(4) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 9, 4), 16))
            iStat(5) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 13, 4), 16))
            iStat(6) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 17, 4), 16))

            lMoniData(0) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 21, 4), 16))
            lMoniData(1) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 25, 4), 16))
            lMoniData(2) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 29, 4), 16))
            lMoniData(3) = qp.signed(mystr.BaseToNum(Mid$(sRcvStr, 33, 4), 16))

            ' bNoData is shared by setMoniData and setMeaData, so whichever ran last for a channel
            ' decides whether it reads as 0.
            For i = 0 To MEA_DATA_NUM - 1
                If bNoData(i) Then
                    lMoniData(i) = 0
                End If
            Next i

            qp = Nothing
        End If

        getMoniData = iRtn

    End Function


    '************************************************************************************
    'Function : VB Set Measure Trigger Level : I/F Unit --> Panel[TSxx0ZZZZ]
    ' IN      : iIndex( 1byte ) => 0 - 1 Index No.
    '           iTrigLevel ( 2Byte ) Level
    ' OUT     :
    ' Date        :  2000.08.22
    ' Modify Date :  2018.07.03
    ' Change Reason :Uppercase Changed
    '************************************************************************************
    Public Function setMeaTrigLevel(ByRef iIndex As Short, ByRef iTrigLevel As Short) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        ' The level is sent as four decimal digits after sub-command "0".
        sComm = "TS" & VB6.Format(iIndex, "0") & "0" & VB6.Format(iTrigLevel, "0000")

        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        setMeaTrigLevel = iRtn
    End Function


    '************************************************************************************
    'Function : VB Set Measure Trigger Edge#### : I/F Unit --> Panel[TSxx1ABC] or [TSxx3ABC]
    ' IN      : iIndex ( 1Byte ) Index No. = > 0-1,3
    '           iEdgeType ( 1Byte )-
    '           0- > ↑↓
    '           1- > ↑
    '           2- > ↓
    ' OUT     :
    ' Modify Date :  2018.07.03
    ' Change Reason :Uppercase Changed
    '************************************************************************************
    Public Function setMeaTrigEdge(ByRef iIndex As Short, ByRef iEdgeType As Short) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        If iIndex < 0 Then
            setMeaTrigEdge = frmCommu.comResult.FAIL
            Exit Function
        End If

        ' A negative index is refused before sending. The edge type is appended as is, followed by
        ' "000" for no filter.
        sComm = "TS" & VB6.Format(iIndex, "0") & "1" & iEdgeType & VB6.Format(MEA_TRIG_FILTER_NOT_USE, "000")

        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        setMeaTrigEdge = iRtn
    End Function


    '************************************************************************************
    'Function : VB Set Measure Sampling Time : I/F Unit --> Panel [SC0xxxx]
    ' IN      : iTime ( 2 Byte ) => 0 - FFFF ( ms )
    ' OUT     :
    ' Modify Date :  2018.07.03
    ' Change Reason :Uppercase Changed
    '************************************************************************************
    Public Function setMeaSamplingTime(ByRef iTime As Short) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        ' Cleared before sending, so a refused or failed request leaves the sampling time at 0
        ' rather than the old value.
        giMeaSamplingTime = 0
        ' The time is sent as four decimal digits. For example, 10 gives "SC00010".
        sComm = "SC0" & VB6.Format(iTime, "0000")

        '----- MEASURE SAMPLING TIME --------
        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            '    ' New SamplingTime to Global
            giMeaSamplingTime = iTime
        End If

        setMeaSamplingTime = iRtn
    End Function


    '************************************************************************************
    'Function : VB Measure Pre Trigger Percent : I/F Unit --> Panel [TS4xxxx]
    '         : AND/OOXX 1st Paraeter : 0 - OR
    ' IN      : 1 - AND
    '           iPreTrigPer
    '           iMeaDataNum
    ' OUT     :
    ' Date        :2005.09.29
    ' Modify Date :  2018.07.03
    ' Change Reason :Uppercase Changed
    '************************************************************************************
    Public Function setMeaTrigPreTrig(ByRef iTrigOrAnd As Short, ByRef iPreTrigPer As Short, _
                                       ByRef iMeaDataNum As Short) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult
        Dim iTrigPer As Short

        ' The pre-trigger is sent as a sample count. For example, 256 samples at 25% gives 64 and
        ' the command "TS4" & mode & "0064".
        iTrigPer = iMeaDataNum * iPreTrigPer / 100

        sComm = "TS4" & iTrigOrAnd & VB6.Format(iTrigPer, "0000")

        '----- MEASURE TRI-PER --------
        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        setMeaTrigPreTrig = iRtn
    End Function


    '************************************************************************************
    'Function : VB Measure Mode ****
    ' Get Measure Panel Display Data
    ' Set Data Selection : I/F Unit --> Panel[MOxxyyzz]
    ' IN      : iSelData Select Data No. => 0E - 27
    '           iScaleNo Scale No.
    ' OUT     :
    ' Date        :  2000.08.22
    ' Modify Date :  2018.07.04
    ' Change Reason :Uppercase Changed
    '************************************************************************************
    Public Function setMeaData(ByRef iDataNum As Short, ByVal iSelData As Short, ByRef iScaleNo As Short) _
        As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult
        ' Same no-data rule as setMoniData, on the same bNoData flags.
        If iSelData = 0 Then
            bNoData(iDataNum) = True
            iSelData = 1
        Else
            bNoData(iDataNum) = False
        End If

        ' Measure channels 0-3 are sent as monitor slots 4-7. For example, channel 2, selection
        ' 15, scale 1 gives "MO61501".
        sComm = "MO" & VB6.Format(iDataNum + MEA_DATA_NUM, "0") _
        & VB6.Format(iSelData, "00") & VB6.Format(iScaleNo, "00")

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            ' The selection is recorded only when the unit acknowledges, so giMeaChSel reflects
            ' the last accepted setting.
            giMeaChSel(iDataNum) = iSelData
        End If

        setMeaData = iRtn
    End Function


    '************************************************************************************
    'Function : VB  Measure Start	: I/F Unit --> Panel [MS0]
    ' IN      :
    ' OUT     : iDataTopNo = The data top number at the measure start timing.
    '           iState = TRUE (It is possible to once more turn on trigger signal)
    'Date        :  2000.08.22
    'Modify Date :  2014.04.25
    '************************************************************************************
    Public Function setMeaStart(ByRef iState As Short, ByRef iDataTopNo As Short) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim cRtn As Short
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------
        sComm = "MS0"

        '----- xxxxx = DDDD => NNNN 16
        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            cRtn = mystr.BaseToNum(Mid$(sRcvStr, 1, 4), 16)
            ' The reply is four hex digits, and the resulting number is split in decimal. For
            ' example, 10512 gives iState 1 and iDataTopNo 512.
            iState = cRtn \ 10000
            iDataTopNo = cRtn Mod 10000

            ' A new start clears any pending stop request, so an earlier setMeaStop does not end
            ' the next continuous run.
            bCmdMeaStop = False
        End If

        '----- Set Return value  ------
        setMeaStart = iRtn
    End Function


    '************************************************************************************
    'Function : VB Measure Start/Stop Continuous : I/F Unit --> Panel[MS9]
    ' IN      :
    ' OUT     : iState    ( 1Byte ) The data set for the supplied measure memory
    '           iDataBlk  ( 2Byte ) Block number of the measurement data which arris
    'Date        :  2000.08.22
    'Modify Date :  2014.04.25
    ' Description:
    '         iState -> The data set for the supplied measure memory.
    '          0 : The data set are completed and measure stop
    '          1 : The data is successively set and measure is continue
    '          2 : The measurement data did not occur and, therefore, data is not set
    '          3 : The measurement data does not arrive though measure continue.
    '         iDataBlk ー> Block number of the measurement data which arrive.
    '          0 - $400
    '************************************************************************************
    Public Function setMeaContinue(ByRef iState As Short, ByRef iDataBlk As Short) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim cRtn As Short
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------
        sComm = "MS9"

        '----- xxxxyyyy = State & Data Block No ------
        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            cRtn = mystr.BaseToNum(Mid$(sRcvStr, 1, 4), 16)
            ' Same decimal split as setMeaStart. For example, 10003 gives state 1 and block 3.
            iState = cRtn \ 10000
            iDataBlk = cRtn Mod 10000
        End If
        '----- Set Return value  ------
        setMeaContinue = iRtn
    End Function


    '************************************************************************************
    'Function : VB Measure Storage Stop : I/F Unit --> Panel [MS1]
    ' IN      :
    ' OUT     :
    ' Date        :  2017.10.03
    ' Change Reason : STOP
    '*************************************************************************************
    Public Function setMeaStop() As frmCommu.comResult
        Dim iRtn As frmCommu.comResult

        bCmdMeaStop = True

        ' While setMeaContinueStart is looping, MS1 is left to the loop and iRtn keeps its default
        ' value. Otherwise MS1 is sent here.
        If bStatMeaContinue = False Then
            iRtn = CommMeaStop()

        End If

        setMeaStop = iRtn
    End Function

    '************************************************************************************
    'Function : VB Measure Storage Stop : I/F Unit --> Panel [MS1]
    ' IN      :
    ' OUT     :
    ' Date        :  2017.10.03
    ' Change Reason : STOP
    '************************************************************************************
    Private Function CommMeaStop() As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        sComm = "MS1"
        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)

        CommMeaStop = iRtn

    End Function

    '************************************************************************************
    'Function : VB Get Measure Storage Address and Size : I/F Unit --> Panel [RDFF]
    ' IN      :
    ' OUT     : sBufAddr = Storage address (8 chars)
    '           sBufSize = Storage size
    'Date        :  2014.04.25
    'Modify Date :  2018.07.02
    ' BUG:BUG00000501
    ' Change Reason : BUG
    '************************************************************************************
    Public Function getMeaStorageStop(ByRef sBufAddr As String, ByRef sBufSize As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult
        sComm = "RDFF"
        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            ' The address is kept as text. Callers take the block number from characters 1-4 and
            ' the word offset from 5-8. The size is characters 9-16 in hex.
            sBufAddr = Mid$(sRcvStr, 1, 8)
            sBufSize = mystr.BaseToNum(Mid$(sRcvStr, 9, 8), 16)
        End If

        getMeaStorageStop = iRtn
    End Function


    '************************************************************************************
    '
    ' VB Function    :  SetScopeMeaDataSize
    ' Ope method     :  Class Set Value
    ' Application    :  Measure
    ' Remark         :  Measure Data Size Set.
    '
    ' Date init      :  2018.05.30
    ' BUG:BUG00001184
    ' Modify Date    :  2018.06.19
    '************************************************************************************
    Public Sub setMeaDataSize(ByRef iSel() As Short, ByRef iDataMax As Short)
        Dim i As Short
        Dim iChNum As Short
        Dim iSize1CH As Short

        iChNum = 0
        For i = 0 To (MEA_DATA_NUM - 1)
            If iSel(i) > 0 Then
                iChNum = iChNum + 1
            End If
        Next i

        ' CalcBlockUnit ignores the channel count, so every channel gets four 64-word blocks. This
        ' gives iDataMax = 4 * 64 - 1 = 255.
        iSize1CH = CalcBlockUnit(iChNum)
        If iSize1CH > 0 Then
            iDataMax = iSize1CH * 64 - 1
        Else
            iDataMax = 0
        End If
        If glMeaDataMax < 0 Then
            glMeaDataMax = 0
        End If

        glMeaDataMax = iDataMax

        ' Set to the full channel count regardless of how many channels are selected. The
        ' continuous-mode timing check uses this value.
        giMeaChEnbNum = MEA_DATA_NUM
        giMeaChSel = VB6.CopyArray(iSel)

        giMSDataSize(0) = iSize1CH
        ' Builds running totals per channel (4, 8, 12, 16), which rcvMeaData uses to map block
        ' numbers to channels.
        For i = 1 To (MEA_DATA_NUM - 1)
            giMSDataSize(i) = giMSDataSize(i - 1)
            giMSDataSize(i) = giMSDataSize(i) + iSize1CH
        Next i

    End Sub

    '************************************************************************************
    '
    'Class procedure : Calculatuon data block size(64Word+1E)
    'Process id      :
    'Process outline :
    '
    'Startup Class   :
    '
    ' Date init      :  2018.06.05
    ' Modify Date    :  2018.06.05
    '************************************************************************************
    Private Function CalcBlockUnit(ByRef iChNum As Short) As Short
        CalcBlockUnit = MEA_DATA_NUM
    End Function

    '************************************************************************************
    'Subroutine Name: getMeaData
    '   Inputs      : none
    '   Outputs     : none
    'Ope method     : method
    'Application    : Measure and Record
    'Parameter      : none
    'Returns
    '   None        :
    ' Modify Date    :  2018.06.05
    '*************************************************************************************
    Public Sub getMeaData(ByRef lTimeBuf(,) As Integer, ByRef lMeaData(,) As Integer)
        ' Hands out copies, so later downloads do not change arrays the caller already holds.
        lTimeBuf = VB6.CopyArray(glDataTime)
        lMeaData = VB6.CopyArray(glDataBuf)
    End Sub

    ''' <summary>
    ''' Downloads a finished triggered trace into glDataBuf and glDataTime. iDataTopNo is the ring
    ''' position reported by setMeaStart. Stops at the first failed request and returns its result,
    ''' leaving the buffers partly filled.
    ''' </summary>
    Public Function rcvMeaData(ByRef iDataTopNo As Short, ByRef iSamplingTime As Short) As frmCommu.comResult
        '----- Make command strings ------
        Dim iRtn As frmCommu.comResult
        Dim Dst_Addr As String
        Dim Dst_Data_Size As Integer
        Dim Data_Block_Num As Integer
        Dim Skip_Data_Num As Long
        Dim Rcv_Data As String
        Dim Send_Data As String
        Dim Rcv_Data_Word As String
        Dim i As Integer
        Dim j As Integer
        Dim Address As Short
        Dim retData As Integer
        Dim retDataLong As Long
        Dim qp As New QPUtility

        Dim ChannelNoCounter As Integer

        '----- Make command strings ------
        iRtn = getMeaStorageStop(Dst_Addr, Dst_Data_Size)

        If iRtn <> frmCommu.comResult.rcvack Then
            rcvMeaData = iRtn
            Exit Function
        End If

        ' Buffers have glMeaDataMax + 1 rows, one time column and four data columns. glMeaDataMax
        ' must be set by setMeaDataSize before this runs.
        ReDim glDataTime(glMeaDataMax, 0)
        ReDim glDataBuf(glMeaDataMax, 3)


        ' One RM request per 128-byte block of the stored trace. For example, a storage size of
        ' 2048 gives 16 requests, four per channel.
        For i = 0 To (Dst_Data_Size \ DATA_BLOCK_SIZE) - 1
            Skip_Data_Num = mystr.BaseToNum(Mid$(Dst_Addr, 5), 16)
            Data_Block_Num = mystr.BaseToNum(Mid$(Dst_Addr, 1, 4), 16)

            ' The offset advances 128 bytes per block from the word offset in the last four
            ' characters of the storage address. The block number comes from the first four
            ' characters.
            Send_Data = "RM" & mystr.NumToBase(Data_Block_Num, 16, 4) _
            & mystr.NumToBase(Skip_Data_Num + (i * DATA_BLOCK_SIZE), 16, 4) _
            & mystr.NumToBase(DATA_BLOCK_SIZE, 16, 2)
            iRtn = CommHyb.CommRespPacket(Send_Data, Rcv_Data)
            If iRtn <> frmCommu.comResult.rcvack Then
                rcvMeaData = iRtn
                Exit Function
            End If
            Rcv_Data_Word = convShortPacket2Data(Rcv_Data)

            ' With Resume Next, a statement whose Address falls outside the buffers fails silently
            ' and is skipped, so the download carries on. The block keeps going to the next
            ' channel.
            On Error Resume Next
            ' giMSDataSize holds running block totals per channel (4, 8, 12, 16 with four blocks
            ' each). Block i therefore belongs to the first channel whose total exceeds i.
            If i < giMSDataSize(0) Then
                ChannelNoCounter = 0
                For j = 0 To DATA_BLOCK_SIZE / 2 - 1
                    ' Sample position inside the ring is the start position plus 64 words per
                    ' block already read for this channel, wrapped once past glMeaDataMax. For
                    ' example, with glMeaDataMax 255, iDataTopNo 200, block 1 and j 10 the
                    ' position is 274, which becomes 18.
                    Address = iDataTopNo + i * 64 + j
                    If glMeaDataMax < Address Then
                        Address = Address - glMeaDataMax - 1
                    End If

                    If bNoData(0) Then
                        glDataBuf(Address, ChannelNoCounter) = 0
                    Else
                        retData = mystr.BaseToNum(Mid$(Rcv_Data_Word, j * 4 + 1, 4), 16)
                        retData = qp.signed(retData)
                        glDataBuf(Address, ChannelNoCounter) = retData
                    End If

                    glDataTime(Address, ChannelNoCounter) = Address * iSamplingTime
                Next j
            ElseIf i < giMSDataSize(1) Then
                ChannelNoCounter = 1
                For j = 0 To DATA_BLOCK_SIZE / 2 - 1
                    Address = iDataTopNo + (i - giMSDataSize(0)) * 64 + j
                    If glMeaDataMax < Address Then
                        Address = Address - glMeaDataMax - 1
                    End If

                    If bNoData(1) Then
                        glDataBuf(Address, ChannelNoCounter) = 0
                    Else
                        retData = mystr.BaseToNum(Mid$(Rcv_Data_Word, j * 4 + 1, 4), 16)
                        retData = qp.signed(retData)
                        glDataBuf(Address, ChannelNoCounter) = retData
                    End If
                Next j
            ElseIf i < giMSDataSize(2) Then
                ChannelNoCounter = 2
                For j = 0 To DATA_BLOCK_SIZE / 2 - 1
                    Address = iDataTopNo + (i - giMSDataSize(1)) * 64 + j
                    If glMeaDataMax < Address Then
                        Address = Address - glMeaDataMax - 1
                    End If
                    If bNoData(2) Then
                        glDataBuf(Address, ChannelNoCounter) = 0
                    Else
                        retData = mystr.BaseToNum(Mid$(Rcv_Data_Word, j * 4 + 1, 4), 16)
                        retData = qp.signed(retData)
                        glDataBuf(Address, ChannelNoCounter) = retData
                    End If
                Next j
            Else
                ChannelNoCounter = 3
                For j = 0 To DATA_BLOCK_SIZE / 2 - 1
                    Address = iDataTopNo + (i - giMSDataSize(2)) * 64 + j
                    If glMeaDataMax < Address Then
                        Address = Address - glMeaDataMax - 1
                    End If
                    If bNoData(3) Then
                        glDataBuf(Address, ChannelNoCounter) = 0
                    Else
                        retData = mystr.BaseToNum(Mid$(Rcv_Data_Word, j * 4 + 1, 4), 16)
                        retData = qp.signed(retData)
                        glDataBuf(Address, ChannelNoCounter) = retData
                    End If
                Next j
            End If
            On Error GoTo 0
        Next i
        qp = Nothing

        ' Rebuilds the time axis as index times sampling time for every row (10 ms sampling gives
        ' 0, 10, 20, ...). Any time value written in the channel loops above is replaced here.
        For i = 0 To glMeaDataMax
            glDataTime(i, 0) = i * iSamplingTime
        Next i

        rcvMeaData = iRtn

    End Function
    ' Conv. 'EX00-01 R400'
    ' SEND
    ' RCV    '0xxxABxxxxxxxx3333............................'

    Private Function convShortPacket2Data(ByRef retPacket As String) As String
        ' A "Z0" or "ZF" reply stands for a block filled with that digit and is expanded to 256
        ' repeated characters, as any other reply is cut to 256 characters, which is 64 words of
        ' four hex digits.
        Select Case Left(retPacket, 2)
            Case "Z0"
                convShortPacket2Data = New String("0"c, 256)
                Exit Function
            Case "ZF"
                convShortPacket2Data = New String("F"c, 256)
                Exit Function
            Case Else
        End Select
        convShortPacket2Data = Left(retPacket, 256)
    End Function

    '----------------------------------------
    ' Common
    '----------------------------------------
    Public Function setMeaContinueStart() As frmCommu.comResult
        Dim i As Object
        Dim j As Short
        Dim sStartAddr As String
        Dim sSendData As String
        Dim sRcvData As String
        Dim sDataWord As String
        Dim lBufSize As Integer
        Dim lDataWord As Integer
        Dim lDataBlockNo As Long
        Dim Ret As frmCommu.comResult
        Dim iLastDataNum As Short
        Dim iDataBlkNum As Short
        Dim iDataState As Short
        Dim iDataBlk As Short
        Dim iDataBufNo As Integer
        Dim iRetData As Integer
        Dim ContinueStartTime As Short
        Dim qp As New QPUtility

        ' In continuous mode the buffers hold only one 64-word block per channel (rows 0 to
        ' CONTINUE_DATA_BUF_MAX).
        ReDim glDataTime(CONTINUE_DATA_BUF_MAX, 0)
        ReDim glDataBuf(CONTINUE_DATA_BUF_MAX, MEA_DATA_NUM - 1)

        Ret = frmCommu.comResult.FAIL

        iLastDataNum = 0
        ' Two units per enabled channel must stay below the sampling time. With four channels this
        ' gives 8, so a sampling time of 8 or less is refused with a message quoting that value.
        ContinueStartTime = giMeaChEnbNum * 2   'Comm (HEX)

        ' A failed setMeaSamplingTime leaves giMeaSamplingTime at 0, so this check then always
        ' refuses to start.
        If ContinueStartTime >= giMeaSamplingTime Then
            Dim sinfo As String
            sinfo = MakeStr(CommSutStr(1), ContinueStartTime, 0)
            MsgInfomation(sinfo)
            setMeaContinueStart = Ret
            Exit Function
        End If

        If getMeaStorageStop(sStartAddr, lBufSize) = frmCommu.comResult.rcvack Then

            lDataWord = mystr.BaseToNum(Mid$(sStartAddr, 5), 16)
            lDataBlockNo = mystr.BaseToNum(Mid$(sStartAddr, 1, 4), 16)

            '----- Initialize status -------
            iDataBlkNum = CalcBlockUnit(giMeaChEnbNum)

            If iDataBlkNum = 0 Then
                MsgWarning(CommSutStr(2))
                setMeaContinueStart = Ret
                Exit Function
            End If

            bCmdMeaStop = False
            bStatMeaContinue = True
            ' State 2 only serves to enter the loop. The loop ends when MS9 reports state 0.
            iDataState = 2 '2:Continue
            '--- Measure Loop ---
            Do While iDataState <> 0
                '----- Measurement is stopped when the STOP command is pressed. -----
                If bCmdMeaStop = True Then
                    bCmdMeaStop = False
                    bStatMeaContinue = False
                    CommMeaStop()
                    Ret = frmCommu.comResult.rcvack
                    setMeaContinueStart = Ret
                    Exit Function
                End If
                '停止コマンド確認

                '----- Measure read and set data -----
                Ret = setMeaContinue(iDataState, iDataBlk)
                If Ret = frmCommu.comResult.rcvack Then
                    '----- Captured measure data -----
                    If iDataState = 1 Then
                        ' A new block number means the previous block is complete. That block is
                        ' fetched for each selected channel.
                        If iDataBlk <> iLastDataNum Then
                            For i = 0 To MEA_DATA_NUM - 1
                                If giMeaChSel(i) <> 0 Then
                                    ' Channel i's area starts iDataBlkNum blocks after channel
                                    ' i-1. For example, with word offset 0, last block 2 and
                                    ' channel 1, the offset is (2 + 4) * 128 = 768.
                                    sSendData = "RM" & mystr.NumToBase(lDataBlockNo, 16, 4) _
                                    & mystr.NumToBase(lDataWord + (iLastDataNum + iDataBlkNum * i) * DATA_BLOCK_SIZE, 16, 4) _
                                    & mystr.NumToBase(DATA_BLOCK_SIZE, 16, 2)
                                    Ret = CommHyb.CommRespPacket(sSendData, sRcvData)
                                    If Ret <> frmCommu.comResult.rcvack Then
                                        bStatMeaContinue = False
                                        setMeaContinueStart = Ret
                                        Exit Function
                                    End If
                                    sDataWord = convShortPacket2Data(sRcvData)

                                    If bNoData(i) Then
                                        For j = 0 To 63
                                            glDataBuf(j, i) = 0
                                            ' The 64 rows are reused for every block, but the time
                                            ' axis keeps running. Row j of the n-th block read
                                            ' gets time (n * 64 + j) times the sampling time.
                                            glDataTime(j, 0) = (iDataBufNo * 64 + j) * giMeaSamplingTime
                                        Next j
                                    Else
                                        For j = 0 To 63
                                            iRetData = mystr.BaseToNum(Mid$(sDataWord, j * 4 + 1, 4), 16)
                                            glDataBuf(j, i) = qp.signed(iRetData)
                                            glDataTime(j, 0) = (iDataBufNo * 64 + j) * giMeaSamplingTime
                                        Next j
                                    End If
                                End If

                            Next i
                            iDataBufNo = iDataBufNo + 1

                            ' Overwrites glMeaDataMax with the number of samples delivered so far.
                            ' rcvMeaData sizes and wraps its buffers with this value.
                            glMeaDataMax = iDataBufNo * 64

                            ' Hands the 64-row window to the display after all selected channels
                            ' are filled. Unselected channels keep the zeros left by ReDim.
                            Call CommHyb.CommUpDateMeaData(glDataTime, glDataBuf, iDataBlk)
                        End If

                        iLastDataNum = iDataBlk
                    End If
                Else
                    bStatMeaContinue = False
                    setMeaContinueStart = Ret
                    Exit Function
                End If
            Loop

            '---- Return value (False -> Comunication error)---
            bStatMeaContinue = False

        End If
        setMeaContinueStart = Ret
    End Function

    Public Function ReadFlashBlock(ByVal topAddr As Integer, ByVal lReadSize As Integer,
                                    ByRef dstBuf As Object, ByVal iDataType As Short, ByVal blnReqComOpen As Boolean, ByVal blnReqComClose As Boolean) _
         As frmCommu.comResult
        Dim r As frmCommu.comResult
        Dim Rcv_Data As String
        Dim sComm As String
        Dim i As Short
        Dim qpStr As New QPString
        Dim iRtnData As Short
        Dim sRtnData As String
        Dim cRtn(127) As Byte
        Dim iResult As Short

        With frmCommu

            If blnReqComOpen = True Then
                iResult = .comOpen(gComPort)
            Else
                iResult = 0
            End If
            ' A port that fails to open skips the read, and r keeps its default value.
            If iResult = 0 Then
                '----- Make command strings ------
                sComm = "RM" & qpStr.NumToBase(topAddr, 16, 8) & qpStr.NumToBase(DATA_BLOCK_SIZE, 16, 2)
                r = CommHyb.CommRespPacket(sComm, Rcv_Data)
                If r <> frmCommu.comResult.rcvack Then
                    ReadFlashBlock = r
                    Exit Function
                End If
                Rcv_Data = convShortPacket2Data(Rcv_Data)

                ' A data type other than 0 or 1 leaves dstBuf unchanged.
                Select Case iDataType
                    Case FlashDataTypeString 'DataType.ASCII
                        For i = 0 To lReadSize - 1
                            ' Each byte is two hex characters of the expanded reply.
                            iRtnData = qpStr.BaseToNum(Mid$(Rcv_Data, i * 2 + 1, 2), 16)
                            sRtnData = sRtnData & Chr(iRtnData) '
                        Next i
                        dstBuf = sRtnData
                    Case FlashDataTypeByte 'DataType.Bynary
                        For i = 0 To lReadSize - 1
                            iRtnData = qpStr.BaseToNum(Mid$(Rcv_Data, i * 2 + 1, 2), 16)
                            cRtn(i) = iRtnData
                        Next i
                        dstBuf = VB6.CopyArray(cRtn)
                End Select
            End If
        End With

        qpStr = Nothing
        ReadFlashBlock = r

    End Function


    Public Function getContinueDataMax() As Integer
        Dim iContinueDataMax As Short
        getContinueDataMax = iContinueDataMax
    End Function

    Public Function AlarmMeaStart()
        Dim sRcvStr As String

        With frmCommu
            ' Uses a short timeout with error messages switched off, and restores the default
            ' timeout afterwards. Always returns rcvack whatever the reply.
            .SetCommTimeOut(2)
            gbErrMsgOff = True
            CommHyb.CommRespPacket("MA1", sRcvStr)
        End With
        gbErrMsgOff = True
        frmCommu.SetCommTimeOutDefault()
        AlarmMeaStart = frmCommu.comResult.rcvack

    End Function

    Public Function CommGetAlarmMeaData(ByVal iAlarmIndex As Integer, ByVal iPage As Integer, ByRef sStr As String) _
         As frmCommu.comResult

        ' Only serial links (and comm type 3) with a ROM type starting "EY" are read. All other
        ' links report rcvack without reading, and sStr is left unchanged.
        Select Case giCommType
            Case frmCommu.enCommType.ethernet
                CommGetAlarmMeaData = frmCommu.comResult.rcvack 'not support
            Case frmCommu.enCommType.RS232, 3
                If Strings.Left(gsCrRomType, 2) = "EY" Then
                    CommGetAlarmMeaData = CommHyb.cCommSut.getAlarmMeaData(iAlarmIndex, iPage, sStr)
                Else
                    CommGetAlarmMeaData = frmCommu.comResult.rcvack 'not support
                End If
            Case frmCommu.enCommType.usb
                CommGetAlarmMeaData = frmCommu.comResult.rcvack 'not support
        End Select

    End Function

    Public Function CommGetFlashData(ByVal iBlockIndex As Integer, ByVal iPage As Integer, ByRef sStr As String) As frmCommu.comResult

        Select Case giCommType
            Case frmCommu.enCommType.ethernet
                CommGetFlashData = frmCommu.comResult.rcvack 'not support
            Case frmCommu.enCommType.RS232, 3  'Comm Unit = RS232
                If Strings.Left(gsCrRomType, 2) = "EY" Then
                    CommGetFlashData = CommHyb.cCommSut.getFlashData(iBlockIndex, iPage, sStr)
                Else
                    CommGetFlashData = frmCommu.comResult.rcvack 'not support
                End If
            Case frmCommu.enCommType.usb    'Comm Unit = USB
                CommGetFlashData = frmCommu.comResult.rcvack 'not support
        End Select

    End Function

    Public Function CommGetFlashEepData(ByRef sStr As String) _
         As frmCommu.comResult

        Select Case giCommType
            Case frmCommu.enCommType.ethernet
                CommGetFlashEepData = frmCommu.comResult.rcvack  'not suupoort
            Case frmCommu.enCommType.RS232, 3    'Comm Unit = RS232
                If Strings.Left(gsCrRomType, 2) = "EY" Then
                    CommGetFlashEepData = CommHyb.cCommSut.getFlashEepData(sStr)
                Else
                    CommGetFlashEepData = frmCommu.comResult.rcvack  'not suupoort
                End If
            Case frmCommu.enCommType.usb 'Comm Unit = USB
                CommGetFlashEepData = frmCommu.comResult.rcvack  'not suupoort
        End Select

    End Function

    Public Function getAlarmMeaData(ByVal iAlarmIndex As Integer, ByVal iPage As Integer, ByRef sStr As String) _
         As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim mystr As New QPString
        With frmCommu
            Dim iRtn As frmCommu.comResult = .comOpen(gComPort)
            If iRtn <> frmCommu.comResult.SUCCESS Then
                getAlarmMeaData = frmCommu.comResult.FAIL
                Exit Function
            End If

            '----- AJxxyy
            '        xx = Alarm No. (00~06)
            '        yy -> Page (0 ~ 1F)
            sComm = "AJ" & mystr.NumToBase(iAlarmIndex, 16, 2) & mystr.NumToBase(iPage, 16, 2)

            getAlarmMeaData = .SendCommand(sComm, frmCommu.comRcvType.ACKwithpacket, sRcvStr, -1)

            sStr = Strings.Left(sRcvStr, 256)


        End With
    End Function

    Public Function getFlashData(ByVal iBlockIndex As Integer, ByVal iPage As Integer, ByRef sStr As String) _
         As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim mystr As New QPString

        With frmCommu
            Dim iRtn As frmCommu.comResult = .comOpen(gComPort)
            If iRtn <> frmCommu.comResult.SUCCESS Then
                getFlashData = frmCommu.comResult.FAIL
                Exit Function
            End If
        End With

        sComm = "DJ" & mystr.NumToBase(iBlockIndex, 16, 2) & mystr.NumToBase(iPage, 16, 2)

        getFlashData = frmCommu.SendCommand(sComm, frmCommu.comRcvType.ACKwithpacket, sRcvStr, -1)

        ' A two-character reply is passed on as is. convShortPacket2Data is not applied on this
        ' path.
        If sRcvStr.Length = 2 Then
            sStr = sRcvStr
        Else
            sStr = Strings.Left(sRcvStr, 256)
        End If

    End Function

    Public Function getFlashEepData(ByRef sStr As String) _
         As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim mystr As New QPString

        With frmCommu
            Dim iRtn As frmCommu.comResult = .comOpen(gComPort)
            If iRtn <> frmCommu.comResult.SUCCESS Then
                getFlashEepData = frmCommu.comResult.FAIL
                Exit Function
            End If
        End With

        sComm = "EJ"

        getFlashEepData = frmCommu.SendCommand(sComm, frmCommu.comRcvType.ACKwithpacket, sRcvStr, -1)

        ' Keeps the first 260 characters of the EJ reply.
        sStr = Strings.Left(sRcvStr, 260)

    End Function


    Public Function ReadRange(ByVal iNum As Integer,
                                        ByVal blnReqComOpen As Boolean,
                                        ByRef min As Short,
                                        ByRef max As Short,
                                        ByRef def As Short,
                                        ByRef level As Short) As frmCommu.comResult


        Dim iRtn As frmCommu.comResult = frmCommu.comResult.FAIL
        Dim iResult As frmCommu.comResult = frmCommu.comResult.SUCCESS
        Dim sRcvStr As String = ""

        If blnReqComOpen = True Then
            iResult = frmCommu.comOpen(gComPort)
        Else
            ' Without an open request the port is taken as ready. If opening fails, the outputs
            ' are left unchanged and FAIL is returned.
            iResult = frmCommu.comResult.SUCCESS    'ポートオープンしない場合、正常と判定
        End If

        If iResult = frmCommu.comResult.SUCCESS Then

            ' The parameter number is sent as two uppercase hex digits.
            iRtn = CommHyb.CommRespPacket("RGP" & iNum.ToString("X2"), sRcvStr)
            If iRtn <> frmCommu.comResult.rcvack Then
                min = -1
                max = -1
                def = -1
                level = -1
            Else
                ' Each field is a signed 16-bit hex value, so "FFFF" reads as -1. The return
                ' value, not -1, is the reliable sign of failure.
                min = Convert.ToInt16(sRcvStr.Substring(0, 4), 16)
                max = Convert.ToInt16(sRcvStr.Substring(4, 4), 16)
                def = Convert.ToInt16(sRcvStr.Substring(8, 4), 16)
                level = Convert.ToInt16(sRcvStr.Substring(12, 4), 16)
            End If
        End If
        ReadRange = iRtn
    End Function
    Public Function getSutParaExtB(ByRef iParaNum As Integer, ByRef lData As Integer) As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        '----- Make command strings ------

        sComm = "SLVRG" & mystr.NumToBase(iParaNum, 16, 2)


        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            lData = mystr.BaseToNum(Mid$(sRcvStr, 1, 4), 16)
        End If

        '----- Set Return value  ------
        getSutParaExtB = iRtn
    End Function

    Public Function setSutParaEepExtB(ByVal iParaNum As Integer, ByRef lData As Integer) _
         As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        ' The value is sent as four hex digits, always with trailing digit "1".
        sComm = "SLVWG" & mystr.NumToBase(iParaNum, 16, 2) & mystr.NumToBase(lData, 16, 4) & "1"

        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        setSutParaEepExtB = iRtn
    End Function

    Public Function setSutParaEepSaveAllExtB() As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        sComm = "SLVWGF000001"

        iRtn = CommHyb.CommRespAck(sComm, sRcvStr)

        setSutParaEepSaveAllExtB = iRtn
    End Function


    Public Function getSutInfoExtB(ByRef iParaNum As Integer, ByRef sData As String) _
        As frmCommu.comResult
        Dim sComm As String
        Dim sRcvStr As String
        Dim iRtn As frmCommu.comResult

        sComm = "SLVRY" & mystr.NumToBase(iParaNum, 16, 2)

        iRtn = CommHyb.CommRespPacket(sComm, sRcvStr)
        If iRtn = frmCommu.comResult.rcvack Then
            ' Drops the last two characters of the reply. A reply shorter than two characters
            ' throws.
            sData = sRcvStr.Substring(0, sRcvStr.Length - 2)
        End If

        getSutInfoExtB = iRtn
    End Function
    Private Function StrInit() As Short

        ' Messages used by setMeaContinueStart. Only entries 1 and 2 of CommSutStr are loaded.
        CommSutStr(1) = GetStrTbl("CommSutStr(1)")

        CommSutStr(2) = GetStrTbl("CommSutStr(2)")

    End Function

End Class
