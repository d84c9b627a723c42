' Stand-in for the hydraulic controller unit (a device) that HybridWin talks to over a serial
' port. This file holds what the three command families share: the reply type, number helpers,
' the signal generator, the measurement capture and the alarm history list.
Option Strict On
Option Explicit On

Imports System.Diagnostics

Namespace HybridWinUnit

    Friend Enum ReplyKind
        AckOnly     ' SUT: ACK alone
        Frame       ' SUT: ACK then STX data HH ETX; ECO/AKZ: STX data ETX HH
        Nak
    End Enum

    Friend Class Reply
        Public ReadOnly Kind As ReplyKind
        Public ReadOnly Data As String
        Public ReadOnly Note As String

        Private Sub New(kind As ReplyKind, data As String, note As String)
            Me.Kind = kind
            Me.Data = data
            Me.Note = note
        End Sub

        Public Shared Function Ack() As Reply
            Return New Reply(ReplyKind.AckOnly, "", "")
        End Function

        Public Shared Function Frame(data As String) As Reply
            Return New Reply(ReplyKind.Frame, data, "")
        End Function

        Public Shared Function Nak(why As String) As Reply
            Return New Reply(ReplyKind.Nak, "", why)
        End Function
    End Class

    ''' <summary>One command family: answers one command (the frame's text without framing).</summary>
    Friend MustInherit Class Family
        Protected ReadOnly U As UnitState

        Protected Sub New(unit As UnitState)
            U = unit
        End Sub

        ''' <summary>True for the SUT framing (STX cmd HH ETX), False for ECO/AKZ (STX cmd ETX HH).</summary>
        Public MustOverride ReadOnly Property SutFraming As Boolean
        Public MustOverride Function Answer(cmd As String) As Reply
        ''' <summary>--set N=V: a parameter (SUT, ECO) or EEPROM word (AKZ) before the start.</summary>
        Public MustOverride Sub SetWord(n As Integer, value As Integer)
        ''' <summary>--vlc KIND: one cycle of the frames the unit sends, Nothing for a kind it has not.</summary>
        Public Overridable Function VlcFrames(kind As String) As List(Of VlcFrame)
            Return Nothing
        End Function
    End Class

    ''' <summary>A parameter of the unit's own table: number, 4-letter label, range, default.</summary>
    Friend Class ParamDef
        Public ReadOnly Num As Integer
        Public ReadOnly Label As String
        Public ReadOnly Min As Integer
        Public ReadOnly Max As Integer
        Public ReadOnly Def As Integer

        Public Sub New(num As Integer, label As String, min As Integer, max As Integer, def As Integer)
            Me.Num = num
            Me.Label = label
            Me.Min = min
            Me.Max = max
            Me.Def = def
        End Sub
    End Class

    Friend Module Num
        ''' <summary>Upper-case hex of the low 4*digits bits, zero padded: H(-20, 4) = "FFEC".</summary>
        Public Function H(value As Long, digits As Integer) As String
            Dim mask As Long = (1L << (4 * digits)) - 1
            Return (value And mask).ToString("X" & digits)
        End Function

        ''' <summary>Decimal, zero padded; a negative value keeps its sign in front: D(-12, 3) = "-012".</summary>
        Public Function D(value As Long, digits As Integer) As String
            If value < 0 Then Return "-" & (-value).ToString(New String("0"c, digits))
            Return value.ToString(New String("0"c, digits))
        End Function

        ''' <summary>Hex text (either case) to a number; -1 when empty or not hex.</summary>
        Public Function Hx(s As String) As Integer
            If String.IsNullOrEmpty(s) Then Return -1
            Dim v As Integer
            If Integer.TryParse(s, Globalization.NumberStyles.AllowHexSpecifier, Nothing, v) Then Return v
            Return -1
        End Function

        ''' <summary>Decimal text (sign and spaces allowed) to a number; Integer.MinValue when not a number.</summary>
        Public Function Dc(s As String) As Integer
            Dim v As Integer
            If Integer.TryParse(s.Trim(), v) Then Return v
            Return Integer.MinValue
        End Function

        ''' <summary>A 16-bit word read back as signed: &amp;HFFEC gives -20.</summary>
        Public Function S16(value As Integer) As Integer
            value = value And &HFFFF
            If value >= &H8000 Then value -= &H10000
            Return value
        End Function
    End Module

    ''' <summary>
    ''' The unit's measured quantities, one per selection number (the number the program sends with
    ''' MO and the measurement definition file lists). Odd selections are sines around 100*sel with
    ''' amplitude 50*sel and a period of sel seconds; even selections are ramps from 0 up to 100*sel
    ''' that restart every sel seconds. Selection 0 (nothing) is 0. t is in ms since the unit started
    ''' (negative for moments before the start, as alarm records use).
    ''' </summary>
    Friend Module Signals
        Public Function Value(sel As Integer, tMs As Double) As Integer
            If sel <= 0 Then Return 0
            Dim period As Double = sel * 1000.0
            Dim phase As Double = (((tMs Mod period) + period) Mod period) / period
            Dim v As Double
            If sel Mod 2 = 1 Then
                v = 100.0 * sel + 50.0 * sel * Math.Sin(2 * Math.PI * phase)
            Else
                v = 100.0 * sel * phase
            End If
            Return CInt(Math.Max(-32768, Math.Min(32767, Math.Round(v))))
        End Function
    End Module

    ''' <summary>An alarm of the history: code, when it came (s since the unit's start, negative = before), counts.</summary>
    Friend Class AlarmEntry
        Public ReadOnly Code As Integer
        Public ReadOnly AtSeconds As Integer
        Public ReadOnly PowerOnCount As Integer
        Public ReadOnly RunSeconds As Integer

        Public Sub New(code As Integer, atSeconds As Integer, powerOnCount As Integer, runSeconds As Integer)
            Me.Code = code
            Me.AtSeconds = atSeconds
            Me.PowerOnCount = powerOnCount
            Me.RunSeconds = runSeconds
        End Sub

        ''' <summary>
        ''' Word k of the record: 0 the code, 1 the power-on count in hundreds, 2 the running time in
        ''' 5 s units, every further word the value of selection k at the moment of the alarm (16 bits);
        ''' but for the items that the family's records keep elsewhere: the power-on count in word 12
        ''' (sut) or 18 (akz), or its last three digits times 100 added to the code (eco), and the
        ''' running time in hours and minutes (high and low byte) in words 19, 21, 23 and 27, and in
        ''' minutes and seconds in word 25 (akz).
        ''' </summary>
        Public Function Word(k As Integer, family As String) As Integer
            If family = "sut" AndAlso k = 12 OrElse family = "akz" AndAlso k = 18 Then Return PowerOnCount And &HFFFF
            If family = "eco" AndAlso k = 0 Then Return Code + 100 * (PowerOnCount Mod 1000)
            If family = "akz" AndAlso (k = 19 OrElse k = 21 OrElse k = 23 OrElse k = 27) Then Return ((RunSeconds \ 3600) Mod 256) << 8 Or (RunSeconds Mod 3600) \ 60
            If family = "akz" AndAlso k = 25 Then Return ((RunSeconds \ 60) Mod 256) << 8 Or RunSeconds Mod 60
            Select Case k
                Case 0 : Return Code
                Case 1 : Return PowerOnCount \ 100
                Case 2 : Return (RunSeconds \ 5) And &HFFFF
                Case Else : Return Signals.Value(k, AtSeconds * 1000.0) And &HFFFF
            End Select
        End Function
    End Class

    ''' <summary>Identity and the state every family shares: clock, counters, the alarm history.</summary>
    Friend Class UnitState
        Public ReadOnly Rom As String           ' 8 characters, e.g. EY040001
        Public ReadOnly Rev As String           ' 4 characters, e.g. 4000
        Public ReadOnly Clock As Stopwatch = Stopwatch.StartNew()
        Public ReadOnly Alarms As New List(Of AlarmEntry)
        Public ReadOnly PowerOnCount As Integer = 1234
        Public ReadOnly RunSecondsAtStart As Integer = 144000   ' 40 h of running before the start

        Public Sub New(rom As String, rev As String, alarmCodes As Integer())
            Me.Rom = rom
            Me.Rev = rev
            ' Newest first: 1 h, 1 day and 1 week before the start.
            Dim ago As Integer() = {3600, 86400, 604800}
            For i As Integer = 0 To alarmCodes.Length - 1
                Alarms.Add(New AlarmEntry(alarmCodes(i), -ago(i), PowerOnCount - 10 * (i + 1), RunSecondsAtStart - ago(i) \ 10))
            Next
        End Sub

        Public ReadOnly Property Ms As Double
            Get
                Return Clock.Elapsed.TotalMilliseconds
            End Get
        End Property

        Public ReadOnly Property RunSeconds As Integer
            Get
                Return RunSecondsAtStart + CInt(Clock.Elapsed.TotalSeconds)
            End Get
        End Property

        ''' <summary>A check word of the ROM identity, reported as the ROM sum.</summary>
        Public Function RomSum() As Integer
            Dim s As Integer = 0
            For Each c As Char In Rom & Rev
                s = ((s << 5) Xor (s >> 27) Xor AscW(c)) And &H7FFFFFFF
            Next
            Return s
        End Function
    End Class

    ''' <summary>
    ''' Measurement of four channels (the selections sent with MO slots 4-7) at the sampling period
    ''' sent with SC. Trigger mode (MS0): the unit records samples from the first MS0 on; once
    ''' PreCount samples are in, it looks for the trigger (a channel with a level other than 0
    ''' crossing it in the set direction; OR or AND over those channels; no level set means it
    ''' triggers at once), then records until Size samples surround the trigger. Continuous mode
    ''' (MS9): samples go into 4 blocks of 64 per channel in turn, until MS1.
    ''' </summary>
    Friend Class Capture
        Public ReadOnly Sel(7) As Integer       ' MO slots: 0-3 monitor, 4-7 measurement channels
        Public ReadOnly Level(3) As Integer     ' trigger level per channel, 0 = no trigger
        Public ReadOnly Edge(3) As Integer      ' 0 both, 1 rising, 2 falling
        Public OrAnd As Integer                 ' 0 any channel, 1 all channels
        Public PreCount As Integer              ' samples before the trigger
        Public PeriodMs As Integer = 1
        Public ReadOnly Size As Integer         ' samples per channel in a trigger capture

        Private ReadOnly u As UnitState
        Private mode As Integer                 ' 0 idle, 1 trigger, 2 continuous
        Private t0 As Double                    ' time of sample 0 of the run
        Private trig As Integer = -1            ' sample index of the trigger, -1 while waiting
        Private searched As Integer             ' samples already searched for the trigger
        Private first As Integer                ' first sample of the finished capture
        Private continuousData As Boolean       ' the storage holds continuous blocks

        Public Sub New(unit As UnitState, size As Integer)
            u = unit
            Me.Size = size
        End Sub

        Public Function Sample(ch As Integer, k As Integer) As Integer
            Return Signals.Value(Sel(4 + ch), t0 + CDbl(k) * PeriodMs)
        End Function

        Public Function Monitor(slot As Integer) As Integer
            Return Signals.Value(Sel(slot), u.Ms)
        End Function

        Private Function Taken() As Integer
            Return CInt(Math.Floor((u.Ms - t0) / PeriodMs)) + 1
        End Function

        ''' <summary>MS0: starts a capture when none runs; returns 2 waiting for the trigger, 1 measuring, 0 finished.</summary>
        Public Function PollTrigger() As Integer
            If mode <> 1 Then
                mode = 1
                t0 = u.Ms
                trig = -1
                searched = 0
                continuousData = False
            End If
            Dim n As Integer = Taken()
            Dim pre As Integer = Math.Max(0, Math.Min(PreCount, Size - 1))
            If trig < 0 Then
                If Level.All(Function(l) l = 0) Then
                    If n > pre Then trig = pre
                Else
                    For k As Integer = Math.Max(Math.Max(searched, pre), 1) To n - 1
                        If Fires(k) Then trig = k : Exit For
                    Next
                    searched = n
                End If
            End If
            If trig < 0 Then Return 2
            If n < trig - pre + Size Then Return 1
            first = trig - pre
            mode = 0
            Return 0
        End Function

        Private Function Fires(k As Integer) As Boolean
            Dim any As Boolean = False, all As Boolean = True
            For ch As Integer = 0 To 3
                If Level(ch) <> 0 Then
                    Dim a As Integer = Sample(ch, k - 1), b As Integer = Sample(ch, k), l As Integer = Level(ch)
                    Dim up As Boolean = a < l AndAlso b >= l
                    Dim down As Boolean = a > l AndAlso b <= l
                    Dim hit As Boolean = If(Edge(ch) = 1, up, If(Edge(ch) = 2, down, up Or down))
                    any = any Or hit
                    all = all And hit
                End If
            Next
            Return If(OrAnd = 1, all, any)
        End Function

        ''' <summary>MS9: starts continuous recording when none runs; returns the block being written (0-3).</summary>
        Public Function PollContinuous() As Integer
            If mode <> 2 Then
                mode = 2
                t0 = u.Ms
                continuousData = True
            End If
            Return ((Taken() - 1) \ 64) Mod 4
        End Function

        ''' <summary>MS1.</summary>
        Public Sub [Stop]()
            mode = 0
        End Sub

        ''' <summary>
        ''' SUT storage word w (channel w \ Size, position w mod Size). A trigger capture is a ring:
        ''' sample k sits at position k mod Size. In continuous mode block b holds the latest complete
        ''' 64 samples written into it.
        ''' </summary>
        Public Function StorageWord(w As Integer) As Integer
            Dim ch As Integer = w \ Size, p As Integer = w Mod Size
            If ch > 3 Then Return 0
            If continuousData Then
                Dim gNow As Integer = (Taken() - 1) \ 64
                Dim g As Integer = gNow - 1 - (((gNow - 1 - p \ 64) Mod 4) + 4) Mod 4
                If g < 0 Then Return 0
                Return Sample(ch, g * 64 + p Mod 64)
            End If
            Return Sample(ch, first + ((p - first) Mod Size + Size) Mod Size)
        End Function

        ''' <summary>Ring position reported with the finished trigger state, so that the program's row (top + w) mod Size is in time order.</summary>
        Public ReadOnly Property Top As Integer
            Get
                Return (Size - first Mod Size) Mod Size
            End Get
        End Property

        ''' <summary>ECO: sample number row of the finished capture, in time order.</summary>
        Public Function Chronological(ch As Integer, row As Integer) As Integer
            Return Sample(ch, first + row)
        End Function
    End Class

End Namespace
