' Stand-in for the hydraulic controller unit (a device): the AKZ command family (SQ ROMs; frames
' STX cmd ETX HH, replies STX xx data ETX HH, where xx repeats the command's two letters). The
' unit is a word-addressed EEPROM (RE/WE: parameters, name, alarm and warning history) and RAM (RD).
Option Strict On
Option Explicit On

Namespace HybridWinUnit

    Friend Class AkzFamily
        Inherits Family

        ''' <summary>EEPROM parameters (address, value); the rest of 0..99 reads 0.</summary>
        Public Shared ReadOnly Params As Integer(,) = {{1, 250}, {2, 50}, {3, 400}, {4, 100}, {10, 1}}
        Private Shared ReadOnly SumAddr As Integer() = {39, 79, 89, 94, 99}
        Private Const UnitName As String = "AKZ9CNR "   ' 0x7A-0x7D, two characters a word
        Private Const ParamCount As Integer = 100       ' 0x7E
        Private Const ParamRev As Char = "A"c           ' 0x7F
        Private Const AlarmIndex As Integer = &H100     ' alarm count, then records of 27 words
        Private Const AlarmWords As Integer = 27
        Private Const WarnIndex As Integer = &H20F      ' warning count, then records of 29 words
        Private Const WarnWords As Integer = 29

        Private ReadOnly ee(1023) As Integer
        Private ReadOnly cap As Capture
        Private specialMode As Integer

        Public Sub New(unit As UnitState)
            MyBase.New(unit)
            cap = New Capture(unit, 800)
            For i As Integer = 0 To Params.GetUpperBound(0)
                ee(Params(i, 0)) = Params(i, 1)
            Next
            For i As Integer = 0 To 3
                ee(&H7A + i) = AscW(UnitName(2 * i)) << 8 Or AscW(UnitName(2 * i + 1))
            Next
            ee(&H7E) = ParamCount
            ee(&H7F) = AscW(ParamRev)
            ee(AlarmIndex) = U.Alarms.Count
            For r As Integer = 0 To U.Alarms.Count - 1
                For k As Integer = 0 To AlarmWords - 1
                    ee(AlarmIndex + 1 + r * AlarmWords + k) = U.Alarms(r).Word(k, "akz")
                Next
            Next
            ' Two warnings (F5 condensation, C4 filter clogged), 30 min and 2 h before the start.
            Dim warns As AlarmEntry() = {New AlarmEntry(155, -1800, U.PowerOnCount - 2, U.RunSecondsAtStart - 180),
                                         New AlarmEntry(124, -7200, U.PowerOnCount - 5, U.RunSecondsAtStart - 720)}
            ee(WarnIndex) = warns.Length
            For r As Integer = 0 To warns.Length - 1
                For k As Integer = 0 To WarnWords - 1
                    ee(WarnIndex + 1 + r * WarnWords + k) = warns(r).Word(k, "akz")
                Next
            Next
            UpdateSums()
        End Sub

        ''' <summary>Each block of parameters ends in a word that makes the block sum 0 (mod 65536).</summary>
        Private Sub UpdateSums()
            Dim start As Integer = 0
            For Each a As Integer In SumAddr
                Dim s As Integer = 0
                For i As Integer = start To a - 1
                    s += ee(i)
                Next
                ee(a) = (&H10000 - (s And &HFFFF)) And &HFFFF
                start = a + 1
            Next
        End Sub

        Public Overrides ReadOnly Property SutFraming As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Sub SetWord(n As Integer, value As Integer)
            ee(n) = value And &HFFFF
            UpdateSums()
        End Sub

        Public Overrides Function Answer(cmd As String) As Reply
            Dim r As String = Payload(cmd)
            If r Is Nothing Then Return Reply.Nak("unknown command")
            Return Reply.Frame(Left(cmd, 2) & r)
        End Function

        Private Function Payload(cmd As String) As String
            If cmd = "RV00000000" Then Return Left(U.Rom, 4) & Left(U.Rev, 2) & Right(U.Rom, 2)
            If cmd = "MS0     " Then Return "MS0" & cap.PollTrigger() & "    "
            If cmd = "MS1     " Then cap.Stop() : Return cmd
            If cmd.Length = 8 AndAlso cmd.StartsWith("SC00") AndAlso Dc(cmd.Substring(4)) >= 0 Then
                cap.PeriodMs = Math.Max(1, Dc(cmd.Substring(4)))
                Return cmd
            End If
            If cmd.Length = 8 AndAlso cmd.StartsWith("TS") Then Return If(Trigger(cmd.Substring(2)), cmd, Nothing)
            If cmd.Length <> 10 Then Return Nothing
            Dim a As Integer = Hx(cmd.Substring(2, 4)), v As Integer = Hx(cmd.Substring(6, 4))
            If a < 0 OrElse v < 0 Then Return Nothing
            Select Case Left(cmd, 2)
                Case "LV"           ' LV0000000m: special mode m (2 on, 0 off)
                    specialMode = v
                    Return cmd.Substring(2)
                Case "RE"           ' REaaaa0000: EEPROM word
                    If a > ee.GetUpperBound(0) Then Return Nothing
                    Return cmd.Substring(2, 4) & H(ee(a), 4)
                Case "WE"           ' WEaaaavvvv
                    If a > ee.GetUpperBound(0) Then Return Nothing
                    ee(a) = v
                    Return cmd.Substring(2)
                Case "RD"           ' RDaaaa0000: RAM word
                    Return cmd.Substring(2, 4) & H(Ram(a), 4)
                Case "FW"           ' FWllllhhhh: flash word at hhhhllll; the ROM sum at 0x000DFFFE/0x000EFFFE
                    Dim addr As Long = CLng(v) << 16 Or a
                    Return cmd.Substring(2, 4) & H(If(addr = &HDFFFE OrElse addr = &HEFFFE, U.RomSum() And &HFFFF, &HFFFF), 4)
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' RAM: the program revision (0xED, 0xF4: "1200" reads 12), power-on count (0x3F9), time since
        ''' production (0x3FE hours:minutes, 0x3FF days), the measured values 1-99 (generator selection =
        ''' address), the drive modes offered (0x158: modes 0-9) and the drive mode and values in force
        ''' (388, 390-393: the EEPROM settings 88, 90-93). Alarms (0x65, 0x66) read 0: none.
        ''' </summary>
        Private Function Ram(a As Integer) As Integer
            Dim t As Integer = U.RunSeconds
            Select Case a
                Case &HED, &HF4 : Return If(U.Rev.TrimEnd("0"c) = "", 0, Math.Max(0, Dc(U.Rev.TrimEnd("0"c))))
                Case &H3F9 : Return U.PowerOnCount
                Case &H3FE : Return ((t Mod 86400) \ 3600) << 8 Or (t Mod 3600) \ 60
                Case &H3FF : Return t \ 86400
                Case 1 To 99 : Return Signals.Value(a, U.Ms)
                Case &H158 : Return &H3FF
                Case 388, 390 To 393 : Return ee(a - 300)
            End Select
            Return 0
        End Function

        ''' <summary>
        ''' VLC frames: "monitor" (type 1) the measured values 1-8 (RAM addresses 1-8) as
        ''' s * &amp;H1000 + value; "param" (type 5) the EEPROM words 0-&amp;H7F by address (word 0 the first
        ''' address); "alarm" (type 3) and "warning" (type 4) the ten records of the EEPROM history,
        ''' each in frames with word 0 = record number and, in the other words, item k (1-34) as
        ''' k * 1024 + value (0-1023): item 1 the code's low byte, item 32 its high byte, item k the
        ''' record's word k - 1. The last two frames of a record leave words 4-7 at 0, which the
        ''' program takes for a unit without the gas sensor. "alarm-mea" (types 6-15, one a record)
        ''' ten samples, word 0 the sample, words 1-4 the measured values 1-4 as "monitor" sends them
        ''' and words 5-7 at 0, which the program takes for a unit without the L10 values (SQ09).
        ''' </summary>
        Public Overrides Function VlcFrames(kind As String) As List(Of VlcFrame)
            Select Case kind
                Case "monitor"
                    Return {New VlcFrame(1, Enumerable.Range(1, 8).Select(Function(s) s << 12 Or Math.Max(0, Math.Min(&HFFF, Ram(s)))))}.ToList()
                Case "param"
                    Return VlcFrame.ByAddress(5, 0, 0, &H7F, Function(a) If(a <= &H7F, ee(a), 0)).ToList()
                Case "alarm", "warning"
                    Dim type As Integer = If(kind = "alarm", 3, 4)
                    Dim words As Integer = If(type = 3, AlarmWords, WarnWords)
                    Dim frames As New List(Of VlcFrame)
                    For p As Integer = 0 To 9
                        Dim rec As Integer = If(type = 3, AlarmIndex, WarnIndex) + 1 + p * words
                        Dim item As Func(Of Integer, Integer) =
                            Function(k) k * 1024 + (If(k = 1, ee(rec) And &HFF, If(k = 32, ee(rec) >> 8, If(k <= words, ee(rec + k - 1), 0))) And &H3FF)
                        For Each g As Integer() In {({1, 7}), ({8, 7}), ({15, 7}), ({22, 7}), ({29, 3}), ({32, 3})}
                            frames.Add(New VlcFrame(type, {p}.Concat(Enumerable.Range(g(0), g(1)).Select(item))))
                        Next
                    Next
                    Return frames
                Case "alarm-mea"
                    Return Enumerable.Range(6, 10).SelectMany(Function(type) Enumerable.Range(0, 10).Select(
                        Function(n) New VlcFrame(type, {n}.Concat(Enumerable.Range(1, 4).Select(Function(s) s << 12 Or Math.Max(0, Math.Min(&HFFF, Ram(s)))))))).ToList()
            End Select
            Return Nothing
        End Function

        ' c0llll: level + 4000, c1e000: edge, 4onnnn: OR/AND and samples before the trigger.
        Private Function Trigger(arg As String) As Boolean
            Dim n As Integer = Dc(arg.Substring(2))
            If arg(0) = "4"c Then
                cap.OrAnd = Dc(arg.Substring(1, 1))
                cap.PreCount = n \ 4
                Return n >= 0
            End If
            Dim ch As Integer = Dc(arg.Substring(0, 1))
            If ch < 0 OrElse ch > 3 Then Return False
            If arg(1) = "0"c AndAlso n <> Integer.MinValue Then cap.Level(ch) = n - 4000 : Return True
            If arg(1) = "1"c Then cap.Edge(ch) = Dc(arg.Substring(2, 1)) : Return True
            Return False
        End Function
    End Class

End Namespace
