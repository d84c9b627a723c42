' Stand-in for the hydraulic controller unit (a device): its visible-light (VLC) sender, as if
' the unit's send button were held. It sends, over and over, the frames of the kind named in a
' switch file (--vlc-switch FILE; unit-link.sh vlc KIND writes it; a kind the family has not, such
' as "off", sends nothing) on a pseudo-terminal of its own, linked at --vlc-device PATH, where the
' FTDI driver stand-in (stubs/ftd2xx) reads them for the program. Like light, a frame that nobody
' is there to take is lost: the unit drops what does not fit into the terminal's buffer, so a
' purge of the receiver leaves only fresh frames. A frame is 24 bytes: 0x7E, a 4-character code
' ("    " when fine), the frame type, eight 16-bit words (low byte first), CR, LF. The family
' builds the frames from the same state its serial commands read and write (Family.VlcFrames).
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Threading

Namespace HybridWinUnit

    ''' <summary>One VLC frame: type (clsCommVlc.F_TYPE of the program) and eight words.</summary>
    Friend Class VlcFrame
        Public ReadOnly Type As Integer
        Public ReadOnly Words(7) As Integer

        Public Sub New(type As Integer, words As IEnumerable(Of Integer))
            Me.Type = type
            Dim i As Integer = 0
            For Each w As Integer In words.Take(8)
                Me.Words(i) = w And &HFFFF
                i += 1
            Next
        End Sub

        Public Function Bytes() As Byte()
            Dim b(23) As Byte
            b(0) = &H7E
            For i As Integer = 1 To 4
                b(i) = AscW(" "c)
            Next
            b(5) = CByte(Type)
            For i As Integer = 0 To 7
                b(6 + 2 * i) = CByte(Words(i) And &HFF)
                b(7 + 2 * i) = CByte(Words(i) >> 8)
            Next
            b(22) = &HD
            b(23) = &HA
            Return b
        End Function

        ''' <summary>
        ''' Memory sent by address, as the SUT and ECO units send it: word 0 is the first address
        ''' (plus row * &amp;H1000 where the kind has rows), words 1-7 the values from that address on.
        ''' </summary>
        Public Shared Function ByAddress(type As Integer, row As Integer, first As Integer, last As Integer, value As Func(Of Integer, Integer)) As IEnumerable(Of VlcFrame)
            Return Enumerable.Range(0, (last - first) \ 7 + 1).Select(
                Function(i) New VlcFrame(type, {row << 12 Or (first + 7 * i)}.Concat(Enumerable.Range(first + 7 * i, 7).Select(value))))
        End Function
    End Class

    Friend Class VlcSender
        Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
        Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
        Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
        Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
        Private Declare Function symlink Lib "libc" (ByVal target As String, ByVal path As String) As Integer
        Private Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
        Private Const O_RDWR_NOCTTY_NONBLOCK As Integer = &H902
        Private Const FramesPer10Ms As Integer = 10    ' up to 24 000 bytes a second
        Private Const CycleMs As Integer = 50           ' and a cycle at most 20 times a second

        Private ReadOnly fam As Family
        Private ReadOnly switchFile As String
        Private ReadOnly master As Integer

        Public Sub New(device As String, switchFile As String, f As Family)
            fam = f
            Me.switchFile = switchFile
            master = posix_openpt(O_RDWR_NOCTTY_NONBLOCK)
            If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then Throw New IOException("no pseudo-terminal for VLC")
            File.Delete(device)
            If symlink(Runtime.InteropServices.Marshal.PtrToStringAnsi(ptsname(master)), device) <> 0 Then Throw New IOException("cannot link " & device)
            Dim t As New Thread(AddressOf Run) With {.IsBackground = True}
            t.Start()
        End Sub

        ''' <summary>The kind the switch file names now ("" when there is none).</summary>
        Public Function Kind() As String
            Try
                Return File.ReadAllText(switchFile).Trim()
            Catch ex As IOException
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Sends the kind's frames one cycle after another (a short cycle, such as the monitor
        ''' values, waits out CycleMs); a new kind starts a new cycle within 100 ms.
        ''' </summary>
        Private Sub Run()
            Dim sent As Long = 0
            Dim checkedAt As New Stopwatch()
            Do
                Dim k As String = Kind()
                checkedAt.Restart()
                Dim frames As List(Of VlcFrame)
                SyncLock fam
                    frames = fam.VlcFrames(k)
                End SyncLock
                If frames Is Nothing Then Thread.Sleep(100) : Continue Do
                For Each f As VlcFrame In frames
                    If checkedAt.ElapsedMilliseconds > 100 Then
                        If Kind() <> k Then Exit For
                        checkedAt.Restart()
                    End If
                    write(master, f.Bytes(), New IntPtr(24))
                    sent += 1
                    If sent Mod FramesPer10Ms = 0 Then Thread.Sleep(10)
                Next
                Thread.Sleep(CInt(Math.Max(0, CycleMs - checkedAt.ElapsedMilliseconds)))
            Loop
        End Sub
    End Class

End Namespace
