''' <summary>
''' VLC mode (frmMain's VLC box, shown to the super user): the forms as frmMain opens them read the
''' unit through clsCommVlc, the FTDI driver stand-in and the unit stand-in's VLC sender; and the
''' frame parsing beneath them.
''' </summary>
Public Class VlcTests

    Private Shared Sub UseVlcProfile()
        UseProfile("iSuperUser=1004", "chkVlcEnb=1")
    End Sub

    ''' <summary>What the unit received on its serial port (in VLC mode: nothing).</summary>
    Private Shared Function Received(unit As UnitLink) As String()
        Return unit.JournalLines().Where(Function(l) l.Contains(vbTab & "RX" & vbTab)).ToArray()
    End Function

    <Fact>
    Public Sub AkzAlarmHistoryComesItemByItemThroughItsDefinitionFile()
        UseVlcProfile()
        Using unit As New UnitLink("start", "--family akz", "--vlc alarm")
            Dim texts As List(Of String) = AlarmTests.OnAlarmScreen(
                Sub(f)
                    f.cmdRead.PerformClick()
                    Assert.True(f.frmAlarmHistory.Visible)
                    Assert.Equal({"22 Oil temperature high", "26 Inlet oil sensor error", "49 Fan motor error", "00 No alarm"}, AlarmTests.Column(f.flxAlarmName, 1).Take(4))
                    ' record 1: the code cut to 2 characters (CNR), the power-on count in hundreds
                    Assert.Equal({"22", "12"}, AlarmTests.Column(f.flxAlarmInfo, 3).Take(2))
                    Assert.False(f.frmPresentInfo.Visible)
                End Sub)
            Assert.StartsWith("Press the send button on the unit and keep it pressed.", Assert.Single(texts))
            Assert.Empty(Received(unit))
        End Using
    End Sub

    <Fact>
    Public Sub SutAlarmHistoryAndItsMeasurementDataComeByAddress()
        UseVlcProfile()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "vlc-alarm-mea.csv")
        Using unit As New UnitLink("start", "--family sut", "--vlc alarm")
            AlarmTests.OnAlarmScreen(
                Sub(f)
                    f.cmdRead.PerformClick()
                    Assert.Equal({"E01 Overcurrent", "E03 Undervoltage", "E19 Motor step-out", "E00 No alarm"}, AlarmTests.Column(f.flxAlarmName, 1).Take(4))
                    Assert.Equal("39h54m00s", AlarmTests.Column(f.flxAlarmInfo, 3)(13))
                    Assert.Equal("1234", f.flxPresentInfo(1, 1).Value)
                    ' the user turns the unit to the measurement data of its alarms
                    unit.SendVlc("alarm-mea")
                    f._optExcel_0.Checked = True
                    AnswerFileDialog(csv)
                    f.cmdReadMeaData.PerformClick()
                End Sub)
            Assert.Empty(Received(unit))
        End Using
        Dim lines As String() = File.ReadAllLines(Path.Combine(Path.GetTempPath(), "vlc-alarm-mea1.csv"))
        Assert.Equal("Alarm: E01 Overcurrent", lines(4))
        Assert.Equal(12 + 250, lines.Length)
        Assert.StartsWith("2490,", lines.Last())
    End Sub

    <Fact>
    Public Sub StorageMonitorShowsTheValuesTheUnitSends()
        UseVlcProfile()
        Using unit As New UnitLink("start", "--family akz", "--vlc monitor"), closer As New DialogCloser()
            Dim shown As String() = Nothing
            StrageTests.RunStrage(
                Function(f) StrageTests.Click(f.btnCommStart),
                Function(f)
                    If f.flxMoni.RowCount < 5 OrElse f.lblVlcState.Text <> "VLC receiving" Then Return False
                    shown = Enumerable.Range(1, 4).Select(Function(r) CStr(f.flxMoni(2, r).Value)).ToArray()
                    Return StrageTests.Click(f.btnCommStop)
                End Function,
                Function(f) f.btnCommStart.Enabled AndAlso StrageTests.Click(f.btnExit))
            ' RAM addresses 1-4 of the unit in 0.1 degC: sine 50..150, ramp 0..200, sine 150..450, ramp 0..400
            Dim range As Double(,) = {{5, 15}, {0, 20}, {15, 45}, {0, 40}}
            For i As Integer = 0 To 3
                Assert.InRange(CDbl(shown(i)), range(i, 0), range(i, 1))
            Next
            Assert.Equal({"Press the send button on the unit, then press OK."}, closer.Texts)
            Assert.Empty(Received(unit))
        End Using
    End Sub

    <Theory>
    <InlineData("sut", "Pressure setting", "150.5")>
    <InlineData("akz", "Oil temperature set", "30.5")>
    Public Sub ParametersWrittenToTheUnitAreReadOverVlc(family As String, name As String, value As String)
        ' written over the serial port (the VLC link only receives), read over VLC from the same memory
        UseProfile("iSuperUser=1004")
        Dim serial As New ParaTests()
        serial.entries.Enqueue(value)
        Using unit As New UnitLink("start", "--family " & family, "--vlc param")
            serial.Run(True,
                Sub(p) p.cmdRead.PerformClick(),
                Sub(p)
                    ParaTests.ClickRow(p, name)
                    p.cmdWrite.PerformClick()
                End Sub)
            UseVlcProfile()
            Dim serialLines As Integer = Received(unit).Length
            Dim texts As List(Of String) = New ParaTests().Run(True,
                Sub(p)
                    p.cmdRead.PerformClick()
                    Assert.Equal(value, ParaTests.Cell(p, name, 3))
                    Assert.False(p.cmdWrite.Visible)
                End Sub)
            Assert.Equal({"Press the send button on the unit, then press OK.", "Read the parameters from the unit?", "All parameters are within range."}, texts.Take(3))
            Assert.Equal(serialLines, Received(unit).Length)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutADeviceEachFormSaysSoAndStaysUsable()
        UseVlcProfile()
        Using unit As New UnitLink("nounit")
            Dim texts As List(Of String) = AlarmTests.OnAlarmScreen(
                Sub(f)
                    f.cmdRead.PerformClick()
                    Assert.True(f.Enabled And Not f.frmAlarmHistory.Visible)
                End Sub)
            Assert.Equal({"Communication failed."}, texts)
            Using closer As New DialogCloser()
                StrageTests.RunStrage(
                    Function(f) StrageTests.Click(f.btnCommStart),
                    Function(f) closer.Texts.Count > 0 AndAlso f.btnCommStart.Enabled AndAlso StrageTests.Click(f.btnExit))
                Assert.Equal({"Communication failed."}, closer.Texts)
            End Using
            Assert.Equal({"Communication failed.", "Close the parameter window?"}, New ParaTests().Run(True, Sub(p) p.cmdRead.PerformClick()))
        End Using
    End Sub

    ''' <summary>A frame as the unit sends it: SOF, code, type, eight words low byte first, CR, LF.</summary>
    Private Shared Function Frame(code As String, type As Integer, ParamArray words() As Integer) As Byte()
        Dim b As New List(Of Byte) From {&H7E}
        b.AddRange(Text.Encoding.ASCII.GetBytes(code))
        b.Add(CByte(type))
        For i As Integer = 0 To 7
            Dim w As Integer = If(i < words.Length, words(i), 0)
            b.AddRange({CByte(w And &HFF), CByte(w >> 8 And &HFF)})
        Next
        b.AddRange({CByte(&HD), CByte(&HA)})
        Return b.ToArray()
    End Function

    <Fact>
    Public Sub AFrameWithAnErrorCodeOrNoTypeIsNotTheUnitsType()
        ' the adapter hands on the bytes of a file as it would the light's
        Dim device As String = Path.GetTempFileName()
        File.WriteAllBytes(device, {CByte(&H41), CByte(&H7E)}.Concat(Frame("E004", 3, 1, 2)).Concat(Frame("    ", 0, 5)).Concat(Frame("    ", &H35, 7, &H4559, &HFFEC)).ToArray())
        Environment.SetEnvironmentVariable("FTD2XX_DEVICE", device)
        Try
            Dim vlc As New clsCommVlc
            Assert.True(vlc.OpenPort(1))
            Assert.Equal(&H35, vlc.readFirstFtype())
            vlc.ClosePort()

            vlc = New clsCommVlc
            vlc.OpenPort(1)
            Dim frames() As typVLCdata = Nothing
            Assert.True(vlc.readBuf(frames))
            vlc.ClosePort()
            ' past the stray bytes, the frames whatever their code and type, and an empty slot for the 24 bytes begun last
            Assert.Equal({"E004", "    ", "    ", Nothing}, frames.Select(Function(d) d.sEcode))
            Assert.Equal({3, 0, &H35, 0}, frames.Select(Function(d) CInt(d.bFtype)))
            ' words low byte first, above 32767 negative
            Assert.Equal({7, &H4559, -20}, frames(2).iWd.Take(3))
        Finally
            Environment.SetEnvironmentVariable("FTD2XX_DEVICE", Nothing)
        End Try
    End Sub

End Class
