' Stand-in for the hydraulic controller unit (a device) that HybridWin talks to over a serial
' port. This file is the program: options, the serial end (a pseudo-terminal opened as a file),
' the framing state machine, fault injection and the journal.
'
'   mono HybridWinUnit.exe DEVICE [--family sut|akz|eco] [--rom ROM8] [--rev REV4]
'        [--journal FILE] [--set N=V]... [--nak PREFIX]... [--badsum PREFIX]...
'        [--vlc-device VLCDEVICE --vlc-switch FILE]
'
' Every frame gets exactly one reply: the answer, or NAK (0x15) for an unknown command, a frame of
' the other framing or a bad checksum. --nak answers NAK to commands starting with PREFIX, except
' 2-character commands (PU, CM, RU, EJ) and RGP, which the program cannot take a NAK for;
' --badsum sends their reply with a wrong checksum (an ACK alone has none). --set sets a parameter
' (SUT: RG number; ECO: RP number; AKZ: EEPROM address) before the start, all numbers decimal.
' --vlc-device sends the VLC frames of the kind that FILE names (Vlc.vb; akz: monitor, param,
' alarm, warning; sut: param, alarm, alarm-mea) on a pseudo-terminal linked at VLCDEVICE.
Option Strict On
Option Explicit On

Imports System.Collections.Concurrent
Imports System.IO
Imports System.Text
Imports System.Threading

Namespace HybridWinUnit

    Module Program
        Function Main(args As String()) As Integer
            Dim device As String = Nothing, family As String = "sut", rom As String = Nothing, rev As String = Nothing
            Dim journal As String = Nothing, vlcDevice As String = Nothing, vlcSwitch As String = Nothing
            Dim sets As New List(Of String), naks As New List(Of String), badsums As New List(Of String)
            Dim i As Integer = 0
            While i < args.Length
                Dim a As String = args(i)
                Dim v As String = If(i + 1 < args.Length, args(i + 1), Nothing)
                Select Case a
                    Case "--family" : family = v : i += 1
                    Case "--rom" : rom = v : i += 1
                    Case "--rev" : rev = v : i += 1
                    Case "--journal" : journal = v : i += 1
                    Case "--set" : sets.Add(v) : i += 1
                    Case "--nak" : naks.Add(v) : i += 1
                    Case "--badsum" : badsums.Add(v) : i += 1
                    Case "--vlc-device" : vlcDevice = v : i += 1
                    Case "--vlc-switch" : vlcSwitch = v : i += 1
                    Case Else
                        If a.StartsWith("--") OrElse device IsNot Nothing Then Return Usage("unknown argument " & a)
                        device = a
                End Select
                If a.StartsWith("--") AndAlso v Is Nothing Then Return Usage(a & " needs a value")
                i += 1
            End While
            If device Is Nothing Then Return Usage("no device")

            ' Default identity and the alarm codes of the history (newest first) per family.
            Dim codes As Integer()
            Select Case family
                Case "sut" : rom = If(rom, "EY040001") : rev = If(rev, "4000") : codes = {1, 3, 19}
                Case "akz" : rom = If(rom, "SQ09xx03") : rev = If(rev, "1200") : codes = {22, 26, 49}
                Case "eco" : rom = If(rom, "EH020001") : rev = If(rev, "4900") : codes = {1, 3, 5}
                Case Else : Return Usage("unknown family " & family)
            End Select
            If rom.Length <> 8 OrElse rev.Length <> 4 Then Return Usage("--rom needs 8 characters, --rev 4")
            Dim unit As New UnitState(rom, rev, codes)
            Dim f As Family
            Select Case family
                Case "sut" : f = New SutFamily(unit)
                Case "akz" : f = New AkzFamily(unit)
                Case Else : f = New EcoFamily(unit)
            End Select
            For Each s As String In sets
                Dim kv As String() = s.Split("="c)
                If kv.Length <> 2 OrElse Dc(kv(0)) < 0 OrElse Dc(kv(1)) = Integer.MinValue Then Return Usage("bad --set " & s)
                f.SetWord(Dc(kv(0)), Dc(kv(1)))
            Next

            Dim vlc As VlcSender = Nothing
            If vlcDevice IsNot Nothing Then
                vlc = New VlcSender(vlcDevice, If(vlcSwitch, ""), f)
                If f.VlcFrames(vlc.Kind()) Is Nothing Then Return Usage("family " & family & " sends no VLC frames of kind '" & vlc.Kind() & "'")
            End If

            Dim link As New Link(device, f, journal, naks, badsums)
            link.Log("#", "unit family=" & family & " rom=" & rom & " rev=" & rev & " device=" & device)
            If vlc IsNot Nothing Then link.Log("#", "VLC " & vlc.Kind() & " at " & vlcDevice)
            Console.WriteLine("ready " & device)
            link.Run()
            Return 0
        End Function

        Private Function Usage(msg As String) As Integer
            Console.Error.WriteLine("HybridWinUnit: " & msg)
            Console.Error.WriteLine("usage: HybridWinUnit.exe DEVICE [--family sut|akz|eco] [--rom ROM8] [--rev REV4] [--journal FILE] [--set N=V]... [--nak PREFIX]... [--badsum PREFIX]... [--vlc-device VLCDEVICE --vlc-switch FILE]")
            Return 2
        End Function
    End Module

    Friend Class Link
        Private Const STX As Integer = &H2, ETX As Integer = &H3, ACK As Integer = &H6, NAK As Integer = &H15

        Private ReadOnly fam As Family
        Private ReadOnly naks, badsums As List(Of String)
        Private ReadOnly input As FileStream
        Private ReadOnly output As FileStream
        Private ReadOnly journal As TextWriter
        Private ReadOnly bytes As New BlockingCollection(Of Integer)
        Private pushedBack As Integer = -1

        Public Sub New(device As String, f As Family, journalPath As String, naks As List(Of String), badsums As List(Of String))
            fam = f
            Me.naks = naks
            Me.badsums = badsums
            input = New FileStream(device, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
            output = New FileStream(device, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            If journalPath IsNot Nothing Then journal = New StreamWriter(journalPath, False, Encoding.ASCII) With {.AutoFlush = True}
            Dim reader As New Thread(AddressOf ReadLoop) With {.IsBackground = True}
            reader.Start()
        End Sub

        ''' <summary>Moves received bytes to the queue; the unit ends when the pseudo-terminal goes away.</summary>
        Private Sub ReadLoop()
            Dim buf(255) As Byte
            Try
                Do
                    Dim n As Integer = input.Read(buf, 0, buf.Length)
                    If n <= 0 Then Thread.Sleep(50) : Continue Do
                    For i As Integer = 0 To n - 1
                        bytes.Add(buf(i))
                    Next
                Loop
            Catch ex As IOException
                Log("#", "link closed: " & ex.Message)
                Environment.Exit(1)
            End Try
        End Sub

        ''' <summary>Next received byte, or -1 when none comes within timeoutMs (-1 waits for ever).</summary>
        Private Function NextByte(timeoutMs As Integer) As Integer
            If pushedBack >= 0 Then
                Dim b As Integer = pushedBack
                pushedBack = -1
                Return b
            End If
            Dim v As Integer
            If bytes.TryTake(v, timeoutMs) Then Return v
            Return -1
        End Function

        Public Sub Log(dir As String, text As String)
            If journal Is Nothing Then Return
            SyncLock journal
                journal.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & vbTab & dir & vbTab & text)
            End SyncLock
        End Sub

        Private Shared Function SutSum(s As String) As Integer
            Dim sum As Integer = 0
            For Each c As Char In s
                sum += AscW(c)
            Next
            Return sum And &HFF
        End Function

        Private Shared Function EcoSum(s As String) As Integer
            Return (SutSum(s) + STX + ETX) And &HFF
        End Function

        ''' <summary>A payload that ends in the SUT checksum of the characters before it.</summary>
        Private Shared Function IsSutFrame(text As String) As Boolean
            Return text.Length >= 2 AndAlso Hx(text.Substring(text.Length - 2)) = SutSum(text.Substring(0, text.Length - 2))
        End Function

        ''' <summary>
        ''' Collects STX .. ETX and decides by the family's framing. SUT: the two characters before
        ''' ETX must be the checksum. ECO/AKZ: two checksum characters follow ETX; a frame that ends in
        ''' a valid SUT checksum and is followed by nothing is the program's SUT probe and gets NAK.
        ''' Bytes outside a frame (such as the checksum after a NAKed foreign frame) are dropped.
        ''' </summary>
        Public Sub Run()
            Dim payload As StringBuilder = Nothing
            Do
                Dim b As Integer = NextByte(-1)
                If b = STX Then
                    payload = New StringBuilder()
                ElseIf payload Is Nothing Then
                    ' outside a frame
                ElseIf b <> ETX Then
                    payload.Append(ChrW(b))
                Else
                    Dim text As String = payload.ToString()
                    payload = Nothing
                    If fam.SutFraming Then
                        If IsSutFrame(text) Then
                            Handle(text.Substring(0, text.Length - 2), "SUT")
                        Else
                            Dim bcc As String = Trailer(50)
                            Dim foreign As Boolean = bcc.Length = 2 AndAlso Hx(bcc) = EcoSum(text)
                            Refuse(text & If(foreign, "", bcc), If(foreign, "ECO/AKZ frame, not SUT", "bad checksum"))
                        End If
                    Else
                        Dim bcc As String = Trailer(If(IsSutFrame(text), 100, 1000))
                        If bcc.Length = 2 AndAlso Hx(bcc) = EcoSum(text) Then
                            Handle(text, "ECO/AKZ")
                        ElseIf bcc.Length = 0 AndAlso IsSutFrame(text) Then
                            Refuse(text.Substring(0, text.Length - 2), "SUT frame, not ECO/AKZ")
                        Else
                            Refuse(text, "bad checksum " & bcc)
                        End If
                    End If
                End If
            Loop
        End Sub

        ''' <summary>Up to two characters that follow at once (an STX is left for the next frame).</summary>
        Private Function Trailer(timeoutMs As Integer) As String
            Dim s As String = ""
            While s.Length < 2
                Dim b As Integer = NextByte(timeoutMs)
                If b < 0 Then Exit While
                If b = STX Then pushedBack = b : Exit While
                s &= ChrW(b)
            End While
            Return s
        End Function

        Private Sub Refuse(text As String, why As String)
            Log("RX", """" & text & """ " & why)
            Send({CByte(NAK)})
            Log("TX", "NAK " & why)
        End Sub

        Private Shared Function Matches(list As List(Of String), cmd As String) As Boolean
            Return list.Any(Function(p) cmd.StartsWith(p))
        End Function

        Private Sub Handle(cmd As String, framing As String)
            Log("RX", framing & " """ & cmd & """")
            Dim r As Reply
            If Matches(naks, cmd) AndAlso cmd.Length > 2 AndAlso Not cmd.StartsWith("RGP") Then
                r = Reply.Nak("(--nak)")
            Else
                Try
                    SyncLock fam
                        r = fam.Answer(cmd)
                    End SyncLock
                Catch ex As Exception
                    r = Reply.Nak("error " & ex.Message)
                End Try
            End If
            Dim bad As Boolean = Matches(badsums, cmd)
            Dim sum As Integer = If(fam.SutFraming, SutSum(r.Data), EcoSum(r.Data))
            If bad Then sum = (sum + 1) And &HFF
            Dim hh As String = H(sum, 2)
            Select Case r.Kind
                Case ReplyKind.Nak
                    Send({CByte(NAK)})
                    Log("TX", "NAK " & r.Note)
                    Return
                Case ReplyKind.AckOnly
                    Send({CByte(ACK)})
                Case ReplyKind.Frame
                    If fam.SutFraming Then
                        Send(Encoding.ASCII.GetBytes(ChrW(ACK) & ChrW(STX) & r.Data & hh & ChrW(ETX)))
                    Else
                        Send(Encoding.ASCII.GetBytes(ChrW(STX) & r.Data & ChrW(ETX) & hh))
                    End If
            End Select
            Dim shown As String = If(r.Kind = ReplyKind.AckOnly, "ACK", If(fam.SutFraming, "ACK ", "") & """" & r.Data & """")
            If bad AndAlso r.Kind = ReplyKind.Frame Then shown &= " (--badsum " & hh & ")"
            Log("TX", shown)
        End Sub

        Private Sub Send(data As Byte())
            output.Write(data, 0, data.Length)
            output.Flush()
        End Sub
    End Class

End Namespace
