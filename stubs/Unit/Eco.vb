' Stand-in for the hydraulic controller unit (a device): the ECO command family (EH ROMs; frames
' STX cmd ETX HH, replies STX data ETX HH). Commands and replies are 8 characters of decimal text.
Option Strict On
Option Explicit On

Namespace HybridWinUnit

    Friend Class EcoFamily
        Inherits Family

        ''' <summary>The unit's parameters (RP/WP/RN): number, label, default. Parameter 25 is the pump capacity.</summary>
        Public Shared ReadOnly Table As ParamDef() = {
            New ParamDef(1, "PMAX", 0, 999, 210),
            New ParamDef(2, "QMAX", 0, 999, 100),
            New ParamDef(3, "PSET", 0, 999, 150),
            New ParamDef(4, "QSET", 0, 999, 80),
            New ParamDef(10, "ACCT", 0, 999, 50),
            New ParamDef(25, "PUMP", 0, 9999, 913)}

        Private Const UnitType As Integer = 12          ' RC

        Private ReadOnly para As New Dictionary(Of Integer, Integer)
        Private ReadOnly cap As Capture

        Public Sub New(unit As UnitState)
            MyBase.New(unit)
            cap = New Capture(unit, 800)
            For Each p As ParamDef In Table
                para(p.Num) = p.Def
            Next
        End Sub

        Public Overrides ReadOnly Property SutFraming As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Sub SetWord(n As Integer, value As Integer)
            para(n) = value
        End Sub

        Private Function Param(n As Integer) As Integer
            Dim v As Integer
            If para.TryGetValue(n, v) Then Return v
            Return 0
        End Function

        ''' <summary>Value v with 4000 added, as 4 digits (the form of GI, GM and RD).</summary>
        Private Shared Function Off4(v As Integer) As String
            Return D(Math.Max(0, Math.Min(9999, v + 4000)), 4)
        End Function

        Public Overrides Function Answer(cmd As String) As Reply
            Dim r As String = Payload(cmd)
            If r Is Nothing Then Return Reply.Nak("unknown command")
            Return Reply.Frame(r)
        End Function

        Private Function Payload(cmd As String) As String
            Select Case cmd
                Case "RT      " : Return "RT  " & Left(U.Rom, 4)
                Case "RR      " : Return "RR" & Left(U.Rev, 2) & Mid(U.Rom, 5, 4)
                Case "RS      " : Return "RS" & Mid(U.Rev, 3, 2) & H(U.RomSum(), 4)
                Case "RC      " : Return "RC  " & D(UnitType, 4)
                Case "WE      " : Return cmd
                Case "RA00    " : Return "RA0" & D(U.PowerOnCount Mod 1000, 3) & "  "
                Case "GR      " : Return D((CLng(U.RunSeconds) * 25) Mod 100000000, 8)
                Case "GT      " : Return D(U.RunSeconds \ 3600, 8)
                Case "GI      " : Return Off4(cap.Monitor(0)) & Off4(cap.Monitor(1))
                Case "GM      " : Return Off4(cap.Monitor(2)) & Off4(cap.Monitor(3))
                Case "MS0     " : Return "MS0" & cap.PollTrigger() & "    "
                Case "MS1     " : cap.Stop() : Return cmd
            End Select
            Dim n As Integer = Dc(Mid(cmd, 3, 2))
            Select Case Left(cmd, 2)
                Case "RP"           ' RPnn: "RPnn" + sign + 3 digits
                    If n < 0 Then Return Nothing
                    Dim v As Integer = Param(n)
                    Return "RP" & D(n, 2) & If(v < 0, "-", "+") & D(Math.Abs(v), 3)
                Case "WP"           ' WPnn+vvv
                    Dim v As Integer = Dc(Mid(cmd, 6))
                    If n < 0 OrElse Mid(cmd, 5, 1) <> "+" OrElse v = Integer.MinValue Then Return Nothing
                    para(n) = v
                    Return cmd
                Case "RN"           ' RNnn: "RNnn" + the 4-letter label, " -  " where there is none
                    If n < 0 Then Return Nothing
                    Dim p As ParamDef = Table.FirstOrDefault(Function(x) x.Num = n)
                    Return "RN" & D(n, 2) & If(p Is Nothing, " -  ", p.Label)
                Case "RA"           ' RAnn: word (nn - rec) / 10 of alarm record rec = (nn - 1) mod 10 + 1
                    If n <= 0 Then Return Nothing
                    Dim rec As Integer = (n - 1) Mod 10 + 1
                    Dim v As Integer = If(rec <= U.Alarms.Count, U.Alarms(rec - 1).Word((n - rec) \ 10, "eco"), 0)
                    Return "RA" & D(v, 6)
                Case "MO"           ' MOsddccc: selection dd for monitor slot s (0-3) or channel s-4
                    Dim slot As Integer = Dc(Mid(cmd, 3, 1)), sel As Integer = Dc(Mid(cmd, 4, 2))
                    If cmd.Length <> 8 OrElse slot < 0 OrElse slot > 7 OrElse sel < 0 Then Return Nothing
                    cap.Sel(slot) = sel
                    Return cmd
                Case "SC"           ' SC00tttt: sampling period in ms
                    Dim t As Integer = Dc(Mid(cmd, 5))
                    If Mid(cmd, 3, 2) <> "00" OrElse t < 0 Then Return Nothing
                    cap.PeriodMs = Math.Max(1, t)
                    Return cmd
                Case "TS"           ' TSc0llll (level + 4000), TSc1e000 (edge), TS4onnnn (values before the trigger)
                    Dim v As Integer = Dc(Mid(cmd, 5))
                    If Mid(cmd, 3, 1) = "4" Then
                        cap.OrAnd = Dc(Mid(cmd, 4, 1))
                        cap.PreCount = Math.Max(0, v) \ 4
                        Return cmd
                    End If
                    Dim ch As Integer = Dc(Mid(cmd, 3, 1))
                    If ch < 0 OrElse ch > 3 Then Return Nothing
                    If Mid(cmd, 4, 1) = "0" AndAlso v <> Integer.MinValue Then cap.Level(ch) = v - 4000 : Return cmd
                    If Mid(cmd, 4, 1) = "1" Then cap.Edge(ch) = Dc(Mid(cmd, 5, 1)) : Return cmd
                    Return Nothing
                Case "RD"           ' RDiiii: values 2i and 2i+1 of the capture (4 channels a row), + 4000
                    Dim i As Integer = Dc(Mid(cmd, 3, 4))
                    If i < 0 OrElse i >= 2 * cap.Size Then Return Nothing
                    Return Off4(cap.Chronological((2 * i) Mod 4, (2 * i) \ 4)) & Off4(cap.Chronological((2 * i + 1) Mod 4, (2 * i + 1) \ 4))
            End Select
            Return Nothing
        End Function
    End Class

End Namespace
