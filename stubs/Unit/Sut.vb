' Stand-in for the hydraulic controller unit (a device): the SUT command family (EX, ES, EY, EP
' ROMs; frames STX cmd HH ETX, replies ACK or ACK STX data HH ETX). Only the commands the program
' sends are known; any other gets NAK.
Option Strict On
Option Explicit On

Namespace HybridWinUnit

    Friend Class SutFamily
        Inherits Family

        ''' <summary>
        ''' The unit's parameters: number (RG/WG/RN/RGP, flash range line), label, range, default.
        ''' Level (the 4th range field) is 1 for all.
        ''' </summary>
        Public Shared ReadOnly Table As ParamDef() = {
            New ParamDef(1, "UNID", 0, 40, 10),
            New ParamDef(5, "DI_A", 0, 1, 0),
            New ParamDef(10, "PMAX", 0, 2100, 2100),
            New ParamDef(11, "QMAX", 0, 1000, 1000),
            New ParamDef(12, "PSET", 0, 2100, 1000),
            New ParamDef(13, "QSET", 0, 1000, 500),
            New ParamDef(20, "ACCT", 0, 9999, 100),
            New ParamDef(21, "DECT", 0, 9999, 100),
            New ParamDef(30, "PGAN", 1, 500, 100),
            New ParamDef(31, "QGAN", 1, 500, 100),
            New ParamDef(40, "POFS", -500, 500, -20),
            New ParamDef(197, "DM_S", 0, 7, 0),
            New ParamDef(198, "ET_E", 0, 1, 1),
            New ParamDef(205, "SMDE", 0, 1, 0)}

        Private Const UnitType As String = "012A"      ' RV0 characters 14-17
        Private Const PumpL As Integer = 4400           ' PU, RB00: pump capacities (0.01 cc/rev)
        Private Const PumpH As Integer = 2780
        Private Const CtGain As Integer = 53920         ' RH01 field 0
        Private Const AmpId As Integer = 114            ' RH02 field 6, bits 31..16 (RN4)
        Private Const StoreBlock As Integer = &H10      ' RDFF: block of the measurement storage
        Private Const DriveLastBlock As Integer = 1     ' RE0290: last flash block of the drive log
        Private Const DrivePages As Integer = 4         ' RE0291: lines written in that block
        Private Const DriveEepRecords As Integer = 3    ' EJ
        Private Const AlarmSampleMs As Integer = 10     ' AJ word 1000

        Private ReadOnly para As New Dictionary(Of Integer, Integer)
        Private ReadOnly slv(63) As Integer
        Private ReadOnly cap As Capture
        Private splineArmed As Boolean
        Private splineStart As Double = -1
        Private splineSet As String = "000000000000"

        Public Sub New(unit As UnitState)
            MyBase.New(unit)
            cap = New Capture(unit, 256)
            For Each p As ParamDef In Table
                para(p.Num) = p.Def And &HFFFF
            Next
            ' Ethernet: protocol 0, fixed address, slave ID 1, 192.168.1.10/255.255.255.0, gateway .1
            Dim init As Integer() = {0, 0, 1, 192, 168, 1, 10, 255, 255, 255, 0, 192, 168, 1, 1}
            Array.Copy(init, slv, init.Length)
            slv(30) = 3     ' input data 1: pressure monitor; output data 1: PQ0 high pressure setting
            slv(46) = 301
        End Sub

        Public Overrides ReadOnly Property SutFraming As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides Sub SetWord(n As Integer, value As Integer)
            para(n) = value And &HFFFF
        End Sub

        Private Function Param(n As Integer) As Integer
            Dim v As Integer
            If para.TryGetValue(n, v) Then Return v
            Return 0
        End Function

        Private Shared Function Def(n As Integer) As ParamDef
            Return Table.FirstOrDefault(Function(p) p.Num = n)
        End Function

        Public Overrides Function Answer(cmd As String) As Reply
            ' CTR (SMD information): model, modifier, date, order number, TAB-separated; the closing
            ' TAB keeps the two checksum characters the program leaves on a reply out of the 4th field.
            Select Case cmd
                Case "RV0" : Return Reply.Frame(U.Rom & "-" & U.Rev & UnitType)
                Case "RV1" : Return Reply.Frame(H(U.RomSum(), 8))
                Case "WEFFFF    " : Return Reply.Ack()
                Case "PU" : Return Reply.Frame(H(PumpL, 4) & H(PumpH, 4))
                Case "CM" : Return Monitor()
                Case "RU" : Return Reply.Frame(H(CLng(U.RunSeconds) * 25, 8) & H(U.RunSeconds, 8))
                Case "EJ" : Return DriveEep()
                Case "CTR" : Return Reply.Frame("EY04-SMD" & vbTab & "HYBRIDWIN" & vbTab & "20240401" & vbTab & "A0001" & vbTab)
                Case "RDFF" : Return Reply.Frame(H(StoreBlock, 4) & H(0, 4) & H(4 * cap.Size * 2, 8))
                Case "MA1" : Return Reply.Frame("")
                Case "AR00", "ARCA" : Return Reply.Frame(H(U.PowerOnCount, 4))
            End Select
            If cmd.StartsWith("SLV") Then Return Ethernet(cmd)
            If cmd.StartsWith("RGP") Then Return Range(cmd)
            If cmd.StartsWith("ST0") Then Return Spline(cmd)
            Dim arg As String = cmd.Substring(Math.Min(2, cmd.Length))
            Select Case Left(cmd, 2)
                Case "RG" : Return ReadParam(arg)
                Case "WG" : Return WriteParam(arg)
                Case "RN" : Return Label(arg)
                Case "RM" : Return Memory(arg)
                Case "RB" : Return AppVariable(arg)
                Case "RH" : Return CtrlVariable(arg)
                Case "AR" : Return AlarmHistory(arg)
                Case "MO" : Return SelectData(arg)
                Case "TS" : Return Trigger(arg)
                Case "SC" : Return Sampling(arg)
                Case "MS" : Return Measure(arg)
                Case "AJ" : Return AlarmMeasure(arg)
                Case "RE" : Return Eep(arg)
                Case "DJ" : Return DriveFlash(arg)
            End Select
            Return Reply.Nak("unknown command")
        End Function

        ' RGxx / RGxxxx: the value as 4 hex; a number never written reads 0.
        Private Function ReadParam(arg As String) As Reply
            Dim n As Integer = Hx(arg)
            If n < 0 OrElse (arg.Length <> 2 AndAlso arg.Length <> 4) Then Return Reply.Nak("bad parameter number")
            Return Reply.Frame(H(Param(n), 4))
        End Function

        ' WG nn vvvv f / WG nnnn vvvv f (f: 0 = RAM and EEPROM, 1 = EEPROM): only parameters of the
        ' table within their range are taken; the unit NAKs the rest.
        Private Function WriteParam(arg As String) As Reply
            If arg.Length <> 7 AndAlso arg.Length <> 9 Then Return Reply.Nak("bad length")
            Dim nLen As Integer = arg.Length - 5
            Dim n As Integer = Hx(arg.Substring(0, nLen)), v As Integer = Hx(arg.Substring(nLen, 4))
            Dim p As ParamDef = Def(n)
            If p Is Nothing OrElse v < 0 Then Return Reply.Nak("no such parameter")
            Dim value As Integer = If(p.Min < 0, S16(v), v)
            If value < p.Min OrElse value > p.Max Then Return Reply.Nak("out of range")
            para(n) = v
            If n = 5 AndAlso value = 1 AndAlso splineArmed AndAlso splineStart < 0 Then splineStart = U.Ms
            Return Reply.Ack()
        End Function

        ' RNxx: the 4-letter label of parameter xx, " -  " where the unit has none.
        Private Function Label(arg As String) As Reply
            Dim p As ParamDef = Def(Hx(arg))
            Return Reply.Frame(If(p Is Nothing, " -  ", p.Label))
        End Function

        ' RGPxx: min, max, default, level as signed 16-bit hex. Never NAKed.
        Private Function Range(cmd As String) As Reply
            Dim p As ParamDef = Def(Hx(cmd.Substring(3)))
            If p Is Nothing Then Return Reply.Frame(New String("0"c, 16))
            Return Reply.Frame(H(p.Min, 4) & H(p.Max, 4) & H(p.Def, 4) & H(1, 4))
        End Function

        ' RM aaaaaaaa ll: ll bytes from address a as hex. Block StoreBlock is the measurement
        ' storage (16-bit words, high byte first); otherwise the flash range table, which lies at
        ' 0x6000 (EX), 0xE000 (ES, EP) and 0x8000 (EY); anything else reads as erased flash.
        Private Function Memory(arg As String) As Reply
            If arg.Length <> 10 Then Return Reply.Nak("bad length")
            Dim hi As Integer = Hx(arg.Substring(0, 4)), lo As Integer = Hx(arg.Substring(4, 4))
            Dim count As Integer = Hx(arg.Substring(8, 2))
            If hi < 0 OrElse lo < 0 OrElse count <= 0 OrElse count > &H80 Then Return Reply.Nak("bad address")
            Dim addr As Long = CLng(hi) << 16 Or lo
            Dim sb As New Text.StringBuilder()
            If addr >> 16 = StoreBlock Then
                Dim w0 As Integer = CInt(addr And &HFFFF) \ 2
                For i As Integer = 0 To count \ 2 - 1
                    sb.Append(H(cap.StorageWord(w0 + i), 4))
                Next
            Else
                For i As Integer = 0 To count - 1
                    sb.Append(H(FlashByte(addr + i), 2))
                Next
            End If
            Return Reply.Frame(sb.ToString())
        End Function

        ' The range table: 16-byte text lines "min,max,def,level"; line n is parameter n, line 0 a title.
        Private Function FlashByte(addr As Long) As Integer
            For Each b As Integer In {&H6000, &H8000, &HE000}
                If addr >= b AndAlso addr < b + &H1480 Then
                    Dim line As Integer = CInt(addr - b) \ 16
                    Dim p As ParamDef = Def(line)
                    Dim text As String = If(line = 0, "RANGE TABLE", If(p Is Nothing, "", p.Min & "," & p.Max & "," & p.Def & ",1"))
                    Return AscW(text.PadRight(16)(CInt(addr - b) Mod 16))
                End If
            Next
            Return &HFF
        End Function

        ' RB0n: eight 4-hex fields; RB00 holds app number, unit ID, pump L, pump H.
        Private Function AppVariable(arg As String) As Reply
            If arg.Length <> 2 OrElse arg(0) <> "0"c OrElse Not Char.IsDigit(arg(1)) Then Return Reply.Nak("bad request number")
            Dim f(7) As Integer
            If arg = "00" Then
                f(0) = Math.Max(0, Dc(Mid(U.Rom, 3, 2)))
                f(1) = Param(1)
                f(2) = PumpL
                f(3) = PumpH
            End If
            Return Reply.Frame(String.Concat(f.Select(Function(x) H(x, 4))))
        End Function

        ' RH0n: eight 8-hex fields; RH01 field 0 is the CT gain, RH02 field 6 the amp ID << 16.
        Private Function CtrlVariable(arg As String) As Reply
            If arg.Length <> 2 OrElse arg(0) <> "0"c OrElse arg(1) < "0"c OrElse arg(1) > "7"c Then Return Reply.Nak("bad request number")
            Dim f(7) As Long
            If arg = "01" Then f(0) = CtGain
            If arg = "02" Then f(6) = CLng(AmpId) << 16
            Return Reply.Frame(String.Concat(f.Select(Function(x) H(x, 8))))
        End Function

        ' ARxx (a < 0x100) or AR + letter from G + lower-case hex digit (a >= 0x100). a = offset of
        ' the item + record number 1..10; item offsets are 10k (k < 12), 10(k+1) (k < 18), 10(k+3)
        ' (k < 22), 10(k+4). Records past the history read 0.
        Private Function AlarmHistory(arg As String) As Reply
            If arg.Length <> 2 Then Return Reply.Nak("bad address")
            Dim a As Integer
            If arg(0) >= "G"c AndAlso arg(0) <= "Z"c Then
                a = &H100 + (AscW(arg(0)) - AscW("G"c)) * 16 + Hx(arg.Substring(1))
            Else
                a = Hx(arg)
            End If
            If a <= 0 Then Return Reply.Nak("bad address")
            Dim rec As Integer = (a - 1) Mod 10 + 1, m As Integer = (a - rec) \ 10, k As Integer = -1
            If m < 12 Then
                k = m
            ElseIf m >= 13 AndAlso m <= 18 Then
                k = m - 1
            ElseIf m >= 21 AndAlso m <= 24 Then
                k = m - 3
            ElseIf m >= 26 Then
                k = m - 4
            End If
            Dim v As Integer = 0
            If k >= 0 AndAlso rec <= U.Alarms.Count Then v = U.Alarms(rec - 1).Word(k, "sut")
            Return Reply.Frame(H(v, 4))
        End Function

        ' MO s dd cc: selection dd for monitor slot s (0-3) or measurement channel s-4 (4-7).
        Private Function SelectData(arg As String) As Reply
            Dim slot As Integer = Dc(Left(arg, 1)), sel As Integer = Dc(Mid(arg, 2, 2))
            If arg.Length <> 5 OrElse slot < 0 OrElse slot > 7 OrElse sel < 0 Then Return Reply.Nak("bad selection")
            cap.Sel(slot) = sel
            Return Reply.Frame("")
        End Function

        ' CM: status 1100 (running, forward, no inverter alarm), four channel states 0, then the
        ' four monitor slots' values now.
        Private Function Monitor() As Reply
            Dim s As String = H(1100, 4) & New String("0"c, 16)
            For slot As Integer = 0 To 3
                s &= H(cap.Monitor(slot), 4)
            Next
            Return Reply.Frame(s)
        End Function

        ' TS c 0 llll (level), TS c 1 e 000 (edge), TS4 o nnnn (OR/AND, samples before the trigger).
        Private Function Trigger(arg As String) As Reply
            If arg.Length < 3 Then Return Reply.Nak("bad trigger")
            If arg(0) = "4"c Then
                cap.OrAnd = Dc(arg.Substring(1, 1))
                cap.PreCount = Dc(arg.Substring(2))
                Return Reply.Ack()
            End If
            Dim ch As Integer = Dc(arg.Substring(0, 1))
            If ch < 0 OrElse ch > 3 Then Return Reply.Nak("bad channel")
            If arg(1) = "0"c Then
                Dim l As Integer = Dc(arg.Substring(2))
                If l = Integer.MinValue Then Return Reply.Nak("bad level")
                cap.Level(ch) = l
            ElseIf arg(1) = "1"c Then
                cap.Edge(ch) = Dc(arg.Substring(2, 1))
            Else
                Return Reply.Nak("bad trigger")
            End If
            Return Reply.Ack()
        End Function

        ' SC0 tttt: sampling period in ms.
        Private Function Sampling(arg As String) As Reply
            Dim t As Integer = Dc(Mid(arg, 2))
            If Left(arg, 1) <> "0" OrElse t = Integer.MinValue Then Return Reply.Nak("bad sampling time")
            cap.PeriodMs = Math.Max(1, t)
            Return Reply.Ack()
        End Function

        ' MS0: state * 10000 + ring top (when finished); MS9: 10000 + block being written; MS1: stop.
        Private Function Measure(arg As String) As Reply
            Select Case arg
                Case "0"
                    Dim state As Integer = cap.PollTrigger()
                    Return Reply.Frame(H(state * 10000 + If(state = 0, cap.Top, 0), 4))
                Case "9"
                    Return Reply.Frame(H(10000 + cap.PollContinuous(), 4))
                Case "1"
                    cap.Stop()
                    Return Reply.Frame("")
            End Select
            Return Reply.Nak("unknown command")
        End Function

        ' AJ rr pp: page pp (64 words) of alarm-measurement record rr; a record per alarm of the
        ' history: four series of 250 samples (time, packed pressure/flow command, speed, flags),
        ' then sampling ms, code, count, ring start, power-on count/100, time/5 s, selections, PMAX, QMAX.
        Private Function AlarmMeasure(arg As String) As Reply
            Dim rec As Integer = Hx(Left(arg, 2)), page As Integer = Hx(Mid(arg, 3))
            If arg.Length <> 4 OrElse rec < 0 OrElse rec > 9 OrElse page < 0 OrElse page > 15 Then Return Reply.Nak("bad record")
            Dim sb As New Text.StringBuilder()
            For w As Integer = page * 64 To page * 64 + 63
                sb.Append(H(If(rec < U.Alarms.Count, AlarmMeasureWord(U.Alarms(rec), rec, w), 0), 4))
            Next
            Return Reply.Frame(sb.ToString())
        End Function

        Private Function AlarmMeasureWord(e As AlarmEntry, rec As Integer, w As Integer) As Integer
            Dim start As Integer = (37 * (rec + 1)) Mod 250 + 250 * (rec Mod 2)   ' 0..499, as the unit counts
            If w < 1000 Then
                Dim c As Integer = ((w Mod 250) + start) Mod 250                   ' oldest sample is c = 0
                Dim t As Double = e.AtSeconds * 1000.0 - (249 - c) * AlarmSampleMs
                Select Case w \ 250
                    Case 0 : Return c * AlarmSampleMs
                    Case 1 : Return (Signals.Value(1, t) And &HFF) << 8 Or (Signals.Value(2, t) And &HFF)
                    Case 2 : Return Signals.Value(3, t) And &HFFFF
                    Case Else : Return (c And &H1FF) Or If(c >= 240, &H2000, 0)
                End Select
            End If
            Select Case w
                Case 1000 : Return AlarmSampleMs
                Case 1001 : Return e.Code
                Case 1002 : Return 1
                Case 1003 : Return start
                Case 1004 : Return e.PowerOnCount \ 100
                Case 1005 : Return (e.RunSeconds \ 5) And &HFFFF
                Case 1008 : Return 3
                Case 1009 : Return 1
                Case 1010 : Return 4
                Case 1011 : Return 2
                Case 1012 : Return Param(10)
                Case 1013 : Return Param(11)
            End Select
            Return 0
        End Function

        ''' <summary>
        ''' VLC frames, the memory by address (VlcFrame.ByAddress): addresses 0-97 the product
        ''' identification (VlcInfo), then "param" (type &amp;H35) parameter n at 99 + n (n 1-240),
        ''' "alarm" (type &amp;H33) word k of record r at 100 + 24 r + k (k 0-23, as AR reads them);
        ''' "alarm-mea" (type &amp;H36) row 0 the identification, row r (1-10) the 1024 words of record
        ''' r - 1 as AJ reads them.
        ''' </summary>
        Public Overrides Function VlcFrames(kind As String) As List(Of VlcFrame)
            Select Case kind
                Case "param"
                    Return VlcFrame.ByAddress(&H35, 0, 0, 97, AddressOf VlcInfo).Concat(VlcFrame.ByAddress(&H35, 0, 100, 339, Function(a) Param(a - 99))).ToList()
                Case "alarm"
                    Return VlcFrame.ByAddress(&H33, 0, 0, 97, AddressOf VlcInfo).Concat(VlcFrame.ByAddress(&H33, 0, 100, 339,
                        Function(a) If((a - 100) \ 24 < U.Alarms.Count, U.Alarms((a - 100) \ 24).Word((a - 100) Mod 24, "sut"), 0))).ToList()
                Case "alarm-mea"
                    Dim frames As List(Of VlcFrame) = VlcFrame.ByAddress(&H36, 0, 0, 97, AddressOf VlcInfo).ToList()
                    For r As Integer = 0 To 9
                        Dim rec As Integer = r
                        frames.AddRange(VlcFrame.ByAddress(&H36, r + 1, 0, 1023, Function(w) If(rec < U.Alarms.Count AndAlso w < 1024, AlarmMeasureWord(U.Alarms(rec), rec, w), 0)))
                    Next
                    Return frames
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' Identification words: 1 parameter 51, 2-3 pump capacities H and L, 4 power-on count, 5 amp
        ''' ID, 7-12 ROM and revision, 14-15 unit type, 16-19 ROM sum (two characters a word, the
        ''' first in the high byte), 21-22 and 23-24 revolutions and time as RU reads them (high word first).
        ''' </summary>
        Private Function VlcInfo(a As Integer) As Integer
            Dim chars As Func(Of String, Integer, Integer) = Function(s, i) AscW(s(2 * i)) << 8 Or AscW(s(2 * i + 1))
            Select Case a
                Case 1 : Return Param(51)
                Case 2 : Return PumpH
                Case 3 : Return PumpL
                Case 4 : Return U.PowerOnCount
                Case 5 : Return AmpId
                Case 7 To 12 : Return chars(U.Rom & U.Rev, a - 7)
                Case 14, 15 : Return chars(UnitType, a - 14)
                Case 16 To 19 : Return chars(H(U.RomSum(), 8), a - 16)
                Case 21, 22 : Return CInt((CLng(U.RunSeconds) * 25 >> If(a = 21, 16, 0)) And &HFFFF)
                Case 23, 24 : Return (U.RunSeconds >> If(a = 23, 16, 0)) And &HFFFF
            End Select
            Return 0
        End Function

        ' REaaaa: EEPROM word; 0x290/0x291 (0x326/0x327 on EY10) are the drive log's last block and
        ' page count, every other address reads 0.
        Private Function Eep(arg As String) As Reply
            Dim a As Integer = Hx(arg)
            If arg.Length <> 4 OrElse a < 0 Then Return Reply.Nak("bad address")
            Dim v As Integer = 0
            If a = &H290 OrElse a = &H326 Then v = DriveLastBlock
            If a = &H291 OrElse a = &H327 Then v = DrivePages
            Return Reply.Frame(H(v, 4))
        End Function

        ' Drive log record r (4 words): hours, average speed, fin/motor temperature bytes, power-on count.
        Private Function DriveRecord(r As Integer) As String
            Dim motor As Integer = 40 + r Mod 25, fin As Integer = 35 + (r * 3) Mod 20
            Return H(r + 1, 4) & H(1200 + (r * 37) Mod 600, 4) & H(fin << 8 Or motor, 4) & H(1 + r \ 24, 4)
        End Function

        ' DJ bb ll: line ll (16 records) of flash block bb; "Z0" past the recorded lines.
        Private Function DriveFlash(arg As String) As Reply
            Dim blk As Integer = Hx(Left(arg, 2)), line As Integer = Hx(Mid(arg, 3))
            If arg.Length <> 4 OrElse blk < 0 OrElse line < 0 OrElse line > 15 Then Return Reply.Nak("bad line")
            If blk > DriveLastBlock OrElse (blk = DriveLastBlock AndAlso line >= DrivePages) Then Return Reply.Frame("Z0")
            Dim sb As New Text.StringBuilder()
            For i As Integer = 0 To 15
                sb.Append(DriveRecord(blk * 256 + line * 16 + i))
            Next
            Return Reply.Frame(sb.ToString())
        End Function

        ' EJ: count, then the records kept in EEPROM after the flash ones.
        Private Function DriveEep() As Reply
            Dim first As Integer = DriveLastBlock * 256 + DrivePages * 16
            Dim s As String = H(DriveEepRecords, 4)
            For r As Integer = first To first + DriveEepRecords - 1
                s &= DriveRecord(r)
            Next
            Return Reply.Frame(s)
        End Function

        ' SLVRGnn (read), SLVWGnnvvvv1 (write), SLVRYkk (0 MAC, 1 firmware, 2 name, 3 protocol mask).
        Private Function Ethernet(cmd As String) As Reply
            Dim n As Integer = Hx(Mid(cmd, 6, 2))
            Select Case Left(cmd, 5)
                Case "SLVRG"
                    If cmd.Length = 7 AndAlso n >= 0 AndAlso n <= 63 Then Return Reply.Frame(H(slv(n), 4))
                Case "SLVWG"
                    Dim v As Integer = Hx(Mid(cmd, 8, 4))
                    If cmd.Length = 12 AndAlso n >= 0 AndAlso n <= 61 AndAlso v >= 0 AndAlso cmd.EndsWith("1") Then
                        slv(n) = v
                        Return Reply.Ack()
                    End If
                Case "SLVRY"
                    Dim info As String() = {"0080F0A1B2C3", "1.02", "HYB-EY04", "5"}
                    If cmd.Length = 7 AndAlso n >= 0 AndAlso n <= 3 Then Return Reply.Frame(info(n))
            End Select
            Return Reply.Nak("bad Ethernet command")
        End Function

        ' ST01 cccc aaaa ssss arms the spline test; it runs 3 s from the servo-on (parameter 5 = 1).
        ' ST02: status (FFFF not armed, 0001 waiting for servo-on, 0005 running, 0000 done), the
        ' settings and the V phase (0.1 deg). ST03: 10 points of width, angle 1, angle 2 (0.1 deg).
        Private Function Spline(cmd As String) As Reply
            If cmd.Length <> 16 OrElse Not cmd.Substring(4).All(AddressOf Uri.IsHexDigit) Then Return Reply.Nak("bad spline command")
            Dim done As Boolean = splineStart >= 0 AndAlso U.Ms - splineStart >= 3000
            Select Case cmd.Substring(0, 4)
                Case "ST01"
                    splineArmed = True
                    splineSet = cmd.Substring(4)
                    splineStart = If(Param(5) = 1, U.Ms, -1)
                    Return Reply.Frame("")
                Case "ST02"
                    Dim status As String = If(Not splineArmed, "FFFF", If(splineStart < 0, "0001", If(done, "0000", "0005")))
                    Return Reply.Frame(status & splineSet & H(123, 4))
                Case "ST03"
                    Dim sb As New Text.StringBuilder()
                    For k As Integer = 0 To 9
                        Dim width As Integer = If(done, 60 + k, 0), a1 As Integer = If(done, 360 * k, 0)
                        sb.Append(H(width, 4) & H(a1, 4) & H(a1 + width, 4))
                    Next
                    Return Reply.Frame(sb.ToString())
            End Select
            Return Reply.Nak("unknown command")
        End Function
    End Class

End Namespace
