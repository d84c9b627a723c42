' Implements a framed serial command protocol over ComRs: a command goes out between STX and ETX
' with a two-character additive checksum, and the reply is parsed character by character until it
' gives a result code or a tick-driven countdown runs out. The plain frame (checksum before ETX,
' reply led by ACK or NAK) serves comPacket and SendCommand. The Eco and Akz frames (checksum
' after ETX, counting STX and ETX) serve comPacketEco and comPacketAkz. Each comPacket* function
' retries send-and-receive up to three times, and the receive loops share comTimer with
' tmrRs_Tick.
Imports System.IO.Ports

Friend Class frmCommu
    ''' <summary>
    ''' comTimer is the receive countdown: each receive routine loads it and tmrRs_Tick lowers it by
    ''' one per tick until it reaches zero.
    ''' </summary>
    Private comTimer, comTimer2 As Short

    Enum comCode
        STX = &H2
        ETX = &H3
        ACK = &H6
        NAK = &H15
    End Enum
    ''' <summary>
    ''' Set True for the whole of each comPacket* exchange and cleared on every exit path.
    ''' </summary>
    Private comBusy As Boolean
    Private sTest As String

    ''' <summary>
    ''' Default for iTimeOut in tmrRs ticks; with the Windows Forms timer's default 100 ms interval,
    ''' which the designer leaves unchanged, 10 ticks is about one second.
    ''' </summary>
    Const TIME_OUT_DEFAULT As Short = 10
    ''' <summary>
    ''' Countdown loaded by rcvPacketEco and rcvPacketAkz; it stays 0 until frmCommu_Load or
    ''' SetCommTimeOut sets it, and at 0 those routines skip their wait loop and return Timeout at
    ''' once.
    ''' </summary>
    Private iTimeOut As Short

    ''' <summary>
    ''' States of the reply parsers; a received character acts only when it fits the current state
    ''' and is otherwise dropped.
    ''' </summary>
    Enum comStat
        Idle
        WAIT_ACK_NAK
        WAIT_STX
        WAIT_ETX
        WAIT_BCC1
        WAIT_BCC2
    End Enum

    ''' <summary>
    ''' Callers of comOpen test its result as a Boolean (any nonzero value is a failure), so SUCCESS
    ''' must stay 0.
    ''' </summary>
    Enum comResult
        FAIL = -1
        SUCCESS = 0         'comOK?
        rcvack              'rcvack
        rcvNAK              'rcvNAK
        SUMERR = &H8        'SUMERR
        Timeout = &H9       'comTIMEOUT
        cmdErr = 100        'CmdError
        PortErr = 101
    End Enum
    ''' <summary>
    ''' Tells comPacket and rcvPacket what reply to expect: a lone ACK, an ACK followed by an
    ''' STX...ETX data frame, or nothing.
    ''' </summary>
    Enum comRcvType
        ACKonly
        ACKwithpacket
        NoResponce
    End Enum

    ''' <summary>
    ''' Link kinds tested by clsCommSut's CommGet* wrappers; no value is given in the code, so
    ''' they follow the order of the names.
    ''' </summary>
    Enum enCommType
        ethernet
        RS232
        usb
    End Enum

    ''' <summary>
    ''' Reopens ComRs only when it is closed or its number differs from port; the number comes from
    ''' stripping "COM" off PortName, so a port open as COM3 with port = 3 is left as is. Any
    ''' exception, including CInt failing on a name that is not COM plus digits, or Open failing,
    ''' gives FAIL.
    ''' </summary>
    Function comOpen(ByRef port As Short) As comResult
        On Error GoTo L1
        With ComRs
            Dim f As String
            f = .PortName
            f = f.Replace("COM", "")
            If Not .IsOpen Or Not CInt(f) = port Then
                If .IsOpen Then
                    ' SerialPort refuses a new PortName while open, so the port is closed and
                    ' Sleep(100) runs before the rename.
                    .Close()
                    Sleep(100)
                End If
                .PortName = "COM" & port
                .Open()
            End If
            ' Write and ReadExisting then convert text as ASCII, so a received byte above &H7F
            ' arrives as "?".
            .Encoding = System.Text.Encoding.ASCII
        End With
        comOpen = comResult.SUCCESS
L0:
        On Error GoTo 0
        Exit Function
L1:
        comOpen = comResult.FAIL
        Resume L0
    End Function

    Sub comClose()
    On Error GoTo L1
        ComRs.Close()
L0:
        On Error GoTo 0
        Exit Sub
L1:
        Resume L0
    End Sub

    ''' <summary>
    ''' Runs comPacket and reports failures only when comErrMsg is -1 (True as a Short); for ACKonly
    ''' anything but rcvack is reported along with the command, for ACKwithpacket a NAK is not
    ''' reported, and for NoResponce any nonzero result, that is FAIL from sendPacket, is reported.
    ''' The result is returned unchanged.
    ''' </summary>
    Function SendCommand(ByRef sCmd As String, ByRef RcvType As comRcvType, ByRef retPacket As String, ByRef comErrMsg As Short) As comResult
        SendCommand = comPacket(sCmd, RcvType, retPacket)
        '2008/12/17 errcode3
        If comErrMsg = -1 Then
            'エラーメッセージ表示
            Select Case RcvType
                Case comRcvType.ACKonly
                    If Not SendCommand = comResult.rcvack Then
                        ShowErrorMsg(SendCommand)
                        MsgInfomation(sCmd)
                    End If
                Case comRcvType.ACKwithpacket
                    If Not SendCommand = comResult.rcvack Then
                        If Not SendCommand = comResult.rcvNAK Then
                            ShowErrorMsg(SendCommand)
                        End If
                    End If
                Case comRcvType.NoResponce
                    If SendCommand Then
                        ShowErrorMsg(SendCommand)
                    End If
            End Select
        Else
            'エラーメッセージ未表示
        End If
    End Function

    ''' <summary>
    ''' Up to three attempts: a failed send returns at once, and NoResponce returns the send result
    ''' after the first write without reading. Otherwise rcvack ends the loop, while rcvNAK, SUMERR
    ''' or Timeout causes a resend; after the third the last result is returned, so NAK, NAK,
    ''' Timeout yields Timeout.
    ''' </summary>
    Function comPacket(ByRef cmd As String, ByRef RcvType As comRcvType, ByRef retPacket As String) As comResult
        comBusy = True
        Dim rtn As comResult
        Dim cnt As Short

        For cnt = 0 To 2
            rtn = sendPacket(cmd)
            If Not rtn = comResult.SUCCESS Then
                comPacket = rtn
                comBusy = False
                Exit Function
            End If
            'no responce happen? ack not wait
            'DXI UPdate fails.
            If RcvType = comRcvType.NoResponce Then
                comPacket = rtn
                comBusy = False
                Exit Function
            End If
            rtn = rcvPacket(RcvType, retPacket)
            If rtn = comResult.rcvack Then
                comBusy = False
                Return rtn
            End If
        Next
        comBusy = False
        Return rtn
    End Function

    ''' <summary>
    ''' Same three-attempt loop with the Eco frame; there is no no-response mode, so every attempt
    ''' waits for a reply.
    ''' </summary>
    Function comPacketEco(ByRef cmd As String, ByRef retPacket As String) As comResult
        comBusy = True
        Dim rtn As comResult
        Dim cnt As Short

        For cnt = 0 To 2
            rtn = sendPacketEco(cmd)
            If Not rtn = comResult.SUCCESS Then
                comPacketEco = rtn
                comBusy = False
                Exit Function
            End If

            rtn = rcvPacketEco(retPacket)
            If rtn = comResult.rcvack Then
                comBusy = False
                Return rtn
            End If
        Next
        comBusy = False
        Return rtn
    End Function

    ''' <summary>
    ''' Same loop with the Akz frame; cmdErr is not rcvack, so it triggers a resend and is returned
    ''' only as the third attempt's result.
    ''' </summary>
    Function comPacketAkz(ByRef cmd As String, ByRef retPacket As String) As comResult
        comBusy = True
        Dim rtn As comResult
        Dim cnt As Short

        For cnt = 0 To 2
            rtn = sendPacketAkz(cmd)
            If Not rtn = comResult.SUCCESS Then
                comPacketAkz = rtn
                comBusy = False
                Exit Function
            End If

            rtn = rcvPacketAkz(retPacket)
            If rtn = comResult.rcvack Then
                comBusy = False
                Return rtn
            End If
        Next
        comBusy = False
        Return rtn
    End Function
    ''' <summary>
    ''' Builds STX + cmd + checksum + ETX, the checksum being the low byte of the sum of cmd's Asc
    ''' values passed through NumToBase with &amp;H10 and &amp;H2: for "AB", 65 + 66 = 131
    ''' (&amp;H83). rcvPacket reads replies in the same layout.
    ''' </summary>
    Function sendPacket(ByRef cmd As String) As comResult
        Dim sndPacket As String, cnt As Long, sum As Integer, i As Short
        Dim temp As New QPString
        cnt = Len(cmd)
        For i = 1 To cnt
            sum += Asc(Mid$(cmd, i, 1))
        Next
        sum = sum And &HFF&
        sndPacket = Chr(comCode.STX) + cmd + temp.NumToBase(sum, &H10, &H2) + Chr(comCode.ETX)

        With ComRs
            ' A closed port is opened here; an exception from Open is not caught and reaches the
            ' caller.
            If Not .IsOpen Then
                .Open()
            End If
            If .IsOpen Then
                .Write(sndPacket)
            Else
                sendPacket = comResult.FAIL
                Exit Function
            End If
            ' Pumps messages until the output buffer is empty, so the reply wait in rcvPacket
            ' starts only after the whole frame has left it.
            While .BytesToWrite > 0
                System.Windows.Forms.Application.DoEvents()
            End While
        End With
        Return comResult.SUCCESS
    End Function

    ''' <summary>
    ''' Eco frame: STX + cmd + ETX + checksum, with STX (2) and ETX (3) added into the sum, so "AB"
    ''' gives 131 + 5 = 136 (&amp;H88). Unlike sendPacket it neither opens the port nor waits for
    ''' the write to drain.
    ''' </summary>
    Function sendPacketEco(ByRef cmd As String) As comResult
        Dim sndPacket As String, cnt As Long, sum As Integer, i As Short
        Dim temp As New QPString
        cnt = Len(cmd)
        For i = 1 To cnt
            sum += Asc(Mid$(cmd, i, 1))
        Next
        sum = (sum + comCode.STX + comCode.ETX) And &HFF&
        sndPacket = Chr(comCode.STX) + cmd + Chr(comCode.ETX) + temp.NumToBase(sum, &H10, &H2)
        If ComRs.IsOpen Then
            ComRs.Write(sndPacket)
        Else
            Return comResult.FAIL
        End If
        Return comResult.SUCCESS
    End Function

    Function sendPacketAkz(ByRef cmd As String) As comResult
        Dim sndPacket As String, cnt As Long, sum As Integer, i As Short
        Dim temp As New QPString
        cnt = Len(cmd)
        For i = 1 To cnt
            sum += Asc(Mid$(cmd, i, 1))
        Next
        sum = (sum + comCode.STX + comCode.ETX) And &HFF&
        sndPacket = Chr(comCode.STX) + cmd + Chr(comCode.ETX) + temp.NumToBase(sum, &H10, &H2)
        If ComRs.IsOpen Then
            ComRs.Write(sndPacket)
        Else
            Return comResult.FAIL
        End If
        Return comResult.SUCCESS
    End Function

    ''' <summary>
    ''' Parses a reply in the sendPacket layout within 5 ticks counted from the start of the call
    ''' and not renewed as data arrives. ACK or NAK must come first: NAK, or ACK under ACKonly, ends
    ''' the call, and otherwise characters between STX and ETX are collected, a later STX restarting
    ''' the payload. Characters left in rcvBuf after a return are lost, since ReadExisting already
    ''' took them, and a closed port ends the wait with Timeout.
    ''' </summary>
    Function rcvPacket(ByRef RcvType As comRcvType, ByRef retPacket As String) As comResult
        Dim sum As Integer
        Dim lenx As Short
        Dim i As Short, j As Short
        Dim rcvChar As String
        Dim comStat As comStat
        Dim temp As New QPString
        Dim len2 As Short

        retPacket = ""
        comTimer = 5
        tmrRs.Enabled = True
        comStat = comStat.WAIT_ACK_NAK
        While comTimer > 0
            Dim rcvBuf As String
            If ComRs.IsOpen Then
                ' An empty read just loops again, with DoEvents letting tmrRs_Tick run so comTimer
                ' can reach zero.
                rcvBuf = If(ComRs.BytesToRead > 0, ComRs.ReadExisting, "")
            Else
                Exit While
            End If
            lenx = Len(rcvBuf)
            For i = 1 To lenx
                rcvChar = Mid(rcvBuf, i, 1)
                If Not rcvChar = vbNullString Then
                    Select Case Asc(rcvChar)
                        Case comCode.ACK
                            If comStat = comStat.WAIT_ACK_NAK Then
                                If RcvType = comRcvType.ACKonly Then
                                    Return comResult.rcvack
                                Else
                                    comStat = comStat.WAIT_STX
                                End If
                            End If
                        Case comCode.NAK
                            If comStat = comStat.WAIT_ACK_NAK Then
                                Return comResult.rcvNAK
                            End If
                        Case comCode.STX
                            If comStat = comStat.WAIT_STX Or comStat = comStat.WAIT_ETX Then
                                retPacket = ""
                                comStat = comStat.WAIT_ETX
                            End If
                        Case comCode.ETX
                            If comStat = comStat.WAIT_ETX Then
                                sum = 0
                                len2 = Len(retPacket)
                                ' The last two payload characters are the checksum and are left
                                ' out of the sum. A payload shorter than two characters is
                                ' reported as SUMERR.
                                If len2 < 2 Then
                                    Return comResult.SUMERR
                                End If
                                ' Sums all payload characters but the trailing checksum pair; a
                                ' "?" among them returns rcvack at once without the checksum test.
                                ' On success retPacket still ends with its two checksum
                                ' characters; payload "AB83" sums to 131 (&H83) and is checked
                                ' against BaseToNum("83", &H10).
                                For j = 1 To len2 - 2   '余分にエンコードした文字を除いて計算
                                    Dim tt As Integer = (Asc(Mid$(retPacket, j, 1)))
                                    If Mid$(retPacket, j, 1) = "?" Then
                                        Return comResult.rcvack
                                    End If
                                    ' A negative Asc value is taken as a 16-bit code whose high
                                    ' and low bytes are added separately: -32448 becomes 33088
                                    ' (&H8140), adding &H81 + &H40 = 193.
                                    If tt < 0 Then
                                        tt = tt + &H10000
                                        sum += tt \ &H100 + tt Mod &H100
                                    Else
                                        sum += tt
                                    End If
                                Next
                                sum = sum And &HFF&
                                If temp.BaseToNum(Mid$(retPacket, len2 - 1, 2), &H10) = sum Then
                                    Return comResult.rcvack
                                Else
                                    Return comResult.SUMERR
                                End If
                            End If
                        ' Ordinary characters count only inside a frame; ACK and NAK bytes inside
                        ' a frame are neither acted on nor stored.
                        Case Else
                            If comStat = comStat.WAIT_ETX Then retPacket &= rcvChar
                    End Select
                    System.Windows.Forms.Application.DoEvents()
                End If
                System.Windows.Forms.Application.DoEvents()
            Next
            System.Windows.Forms.Application.DoEvents()
        End While
        Return comResult.Timeout
    End Function

    '受信チェック(エコーバック型)
    Function rcvPacketEco(ByRef retPacket As String) As comResult
        ' Kept between calls but cleared at each ETX, so an earlier value never reaches the
        ' comparison.
        Static sBcc As String
        Dim sum As Integer
        Dim lenx As Short
        Dim i As Short, j As Short
        Dim rcvChar As String
        Dim comStat As comStat
        Dim temp As New QPString
        Dim len2 As Short

        retPacket = ""
        comTimer = iTimeOut
        tmrRs.Enabled = True
        comStat = comStat.WAIT_STX
        While comTimer > 0
            Dim rcvBuf As String
            If ComRs.IsOpen Then
                rcvBuf = If(ComRs.BytesToRead > 0, ComRs.ReadExisting, "")
            Else
                Exit While
            End If
            lenx = Len(rcvBuf)
            For i = 1 To lenx
                rcvChar = Mid$(rcvBuf, i, 1)
                If Not rcvChar = vbNullString Then
                    Select Case Asc(rcvChar)
                        Case comCode.ACK
                        Case comCode.NAK
                            Return comResult.rcvNAK
                        Case comCode.STX
                            If comStat = comStat.WAIT_STX Or comStat = comStat.WAIT_ETX Then
                                retPacket = ""
                                comStat = comStat.WAIT_ETX
                            End If
                        Case comCode.ETX
                            If comStat = comStat.WAIT_ETX Then
                                sBcc = ""
                                comStat = comStat.WAIT_BCC1
                            End If
                        Case Else
                            If comStat = comStat.WAIT_ETX Then
                                retPacket &= rcvChar
                            ElseIf comStat = comStat.WAIT_BCC1 Then
                                sBcc = rcvChar
                                comStat = comStat.WAIT_BCC2
                            ElseIf comStat = comStat.WAIT_BCC2 Then
                                sBcc += rcvChar
                                sum = 0
                                len2 = Len(retPacket)
                                For j = 1 To len2
                                    sum += Asc(Mid$(retPacket, j, 1))
                                Next
                                sum = (sum + comCode.STX + comCode.ETX) And &HFF&
                                If temp.BaseToNum(sBcc, &H10) = sum Then
                                    Return comResult.rcvack
                                Else
                                    Return comResult.SUMERR
                                End If
                            End If
                    End Select
                    System.Windows.Forms.Application.DoEvents()
                End If
                System.Windows.Forms.Application.DoEvents()
            Next
            System.Windows.Forms.Application.DoEvents()
        End While
        Return comResult.Timeout
    End Function

    '受信チェック(エコーバック型)
    Function rcvPacketAkz(ByRef retPacket As String) As comResult
        Static sBcc As String
        Dim sum As Integer
        Dim lenx As Short
        Dim i As Short, j As Short
        Dim rcvChar As String
        Dim comStat As comStat
        Dim temp As New QPString
        Dim len2 As Short

        retPacket = ""
        comTimer = iTimeOut
        tmrRs.Enabled = True
        comStat = comStat.WAIT_STX
        While comTimer > 0
            Dim rcvBuf As String
            If ComRs.IsOpen Then
                rcvBuf = If(ComRs.BytesToRead > 0, ComRs.ReadExisting, "")
            Else
                Exit While
            End If
            lenx = Len(rcvBuf)
            For i = 1 To lenx
                rcvChar = Mid$(rcvBuf, i, 1)
                If Not rcvChar = vbNullString Then
                    Select Case Asc(rcvChar)
                        Case comCode.ACK
                        Case comCode.NAK
                            Return comResult.rcvNAK
                        Case comCode.STX
                            If comStat = comStat.WAIT_STX Or comStat = comStat.WAIT_ETX Then
                                retPacket = ""
                                comStat = comStat.WAIT_ETX
                            End If
                        Case comCode.ETX
                            If comStat = comStat.WAIT_ETX Then
                                sBcc = ""
                                comStat = comStat.WAIT_BCC1
                            End If
                        Case Else
                            If comStat = comStat.WAIT_ETX Then
                                retPacket &= rcvChar
                            ElseIf comStat = comStat.WAIT_BCC1 Then
                                sBcc = rcvChar
                                comStat = comStat.WAIT_BCC2
                            ElseIf comStat = comStat.WAIT_BCC2 Then
                                sBcc += rcvChar
                                sum = 0
                                len2 = Len(retPacket)
                                For j = 1 To len2
                                    sum += Asc(Mid$(retPacket, j, 1))
                                Next
                                sum = (sum + comCode.STX + comCode.ETX) And &HFF&
                                If temp.BaseToNum(sBcc, &H10) = sum Then
                                    ' A payload starting "F+" returns cmdErr; any other loses its
                                    ' first two characters, so "00DATA" comes back as "DATA".
                                    If Strings.Left(retPacket, 2) = "F+" Then
                                        Return comResult.cmdErr
                                    Else
                                        retPacket = Mid$(retPacket, 3)
                                        Return comResult.rcvack
                                    End If
                                Else
                                    Return comResult.SUMERR
                                End If
                            End If
                    End Select
                    System.Windows.Forms.Application.DoEvents()
                End If
                System.Windows.Forms.Application.DoEvents()
            Next
            System.Windows.Forms.Application.DoEvents()
        End While
        Return comResult.Timeout
    End Function

    ''' <summary>
    ''' Gives the Eco and Akz waits a nonzero window once the form has loaded.
    ''' </summary>
    Private Sub frmCommu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetCommTimeOutDefault()
    End Sub

    ''' <summary>
    ''' Counts comTimer down to zero and no further; it runs only when messages are pumped, which
    ''' the receive loops allow through DoEvents.
    ''' </summary>
    Private Sub tmrRs_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrRs.Tick
        If comTimer > 0 Then comTimer -= 1
    End Sub

    Private Sub tmrRs2_Timer()
        If comTimer2 > 0 Then comTimer2 -= 1
    End Sub

    Sub SetCommTimeOutDefault()
        iTimeOut = TIME_OUT_DEFAULT
    End Sub

    ''' <summary>
    ''' Sets the Eco and Akz receive window in tmrRs ticks; 0 or a negative value makes those
    ''' receives return Timeout without waiting.
    ''' </summary>
    Sub SetCommTimeOut(ByRef iTime100ms As Short)
        iTimeOut = iTime100ms
    End Sub

    ''' <summary>
    ''' CInt converts lBaud, so a value that is not numeric throws to the caller.
    ''' </summary>
    Function SetBaud(ByRef lBaud As Object) As Boolean
        ComRs.BaudRate = CInt(lBaud)
    End Function

    ''' <summary>
    ''' Expects "baud,parity,databits,stopbits", for example "19200,n,8,1"; parity must be
    ''' lower-case n, e or o, any other letter leaving Parity unchanged. The stop-bit digit is cast
    ''' straight to the StopBits enum, so 1 is One and 2 is Two, and fewer than four fields throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Function Setting(ByRef sSetting As String) As Boolean
        Dim aSetting() As String
        With ComRs
            aSetting = Split(sSetting, ",")
            .BaudRate = CLng(aSetting(0))
            .DataBits = CInt(aSetting(2))
            .StopBits = CInt(aSetting(3))
            Select Case aSetting(1)
                Case "n"
                    .Parity = Parity.None
                Case "e"
                    .Parity = Parity.Even
                Case "o"
                    .Parity = Parity.Odd
            End Select
        End With
    End Function
End Class
