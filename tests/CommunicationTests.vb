''' <summary>
''' The communication test and the unit information, through the program's own frmCommu, CommHyb
''' and clsComm* code, with the unit stand-in on the serial link.
''' </summary>
Public Class CommunicationTests

    <Fact>
    Public Sub CommTestFindsTheUnitOnTheListedPort()
        UseProfile()
        Using unit As New UnitLink("start", "--family sut"), closer As New DialogCloser()
            Dim f As frmMain = FrmMainTests.StartMain()
            Assert.Equal("Unknown Port(com1)", f.cmbSelPort.Text)
            f.cmdCommTest.PerformClick()
            ' Lets the comm test and its unit-information read finish before the window closes.
            Pump(200)
            FrmMainTests.CloseMain(f)
            ' A single message: the test succeeded without further prompts.
            Assert.Equal(New String() {"Comm test: communication OK."}, closer.Texts.ToArray())
            Assert.Equal("ROM:EY040001 REV:4000 SUM:61E8F3BC", CommonLib.gsUnitInfo(0, 0))
            Assert.Equal("PARA:012-A", CommonLib.gsUnitInfo(1, 0))
            Assert.Equal("EY", CommonLib.gsCrSeries)
            Assert.Equal(10, CommonLib.glUnitID)
            Assert.Equal(CShort(4400), CommonLib.giPumpCapaL)
            Assert.Contains(unit.JournalLines(), Function(l) l.EndsWith("RX" & vbTab & "SUT ""RV0"""))
        End Using
    End Sub

    <Fact>
    Public Sub CommTestSaysSoWhenNoUnitAnswers()
        UseProfile()
        Using unit As New UnitLink("nounit"), closer As New DialogCloser()
            Dim f As frmMain = FrmMainTests.StartMain()
            Assert.Equal("Unknown Port(com1)", f.cmbSelPort.Text)
            f.cmdCommTest.PerformClick()
            Pump(200)
            FrmMainTests.CloseMain(f)
            ' Only the last message is checked.
            Assert.Equal("Comm test: cannot communicate.", closer.Texts.Last())
        End Using
    End Sub

    <Theory>
    <InlineData("akz", 2S, "SQ", "SQ09xx03", "1200", "AKZ9CNR-100.A")>
    <InlineData("eco", 1S, "EH", "EH020001", "4900", "012")>
    Public Sub UnitInfoIsReadForEachFamily(family As String, commType As Short, series As String, rom As String, rev As String, unitType As String)
        LoadMainStrings()
        Using unit As New UnitLink("start", "--family " & family), closer As New DialogCloser()
            ' Set directly, because this test calls getUnitInfo without the main window that would
            ' choose the port.
            CommonLib.gComPort = 1
            Assert.Equal(frmCommu.comResult.rcvack, CommHyb.getUnitInfo())
            Assert.Equal(commType, CommonLib.giCommType)
            Assert.Equal(series, CommonLib.gsCrSeries)
            ' The checksum part is compared with the value the read stored, not with a fixed one.
            Assert.Equal("ROM:" & rom & " REV:" & rev & " SUM:" & CommonLib.gsCrRomSum, CommonLib.gsUnitInfo(0, 0))
            Assert.Equal("PARA:" & unitType, CommonLib.gsUnitInfo(1, 0))
        End Using
    End Sub

    <Fact>
    Public Sub BadChecksumAndNakAreRetriedThreeTimes()
        LoadMainStrings()
        Using unit As New UnitLink("start", "--family sut --badsum RV1 --nak RG05")
            Dim reply As String = ""
            Dim commu As frmCommu = HybridWin.My.MyProject.Forms.frmCommu
            Assert.Equal(frmCommu.comResult.SUCCESS, commu.comOpen(1))
            Assert.Equal(frmCommu.comResult.rcvack, commu.comPacket("RV0", frmCommu.comRcvType.ACKwithpacket, reply))
            ' the checksum characters stay at the end of the reply
            Assert.Equal("EY040001-4000012A88", reply)
            ' When every try of RV1 fails, the checksum error is returned.
            Assert.Equal(frmCommu.comResult.SUMERR, commu.comPacket("RV1", frmCommu.comRcvType.ACKwithpacket, reply))
            Assert.Equal(frmCommu.comResult.rcvNAK, commu.comPacket("RG05", frmCommu.comRcvType.ACKwithpacket, reply))
            commu.comClose()
            Dim lines As String() = unit.JournalLines()
            Assert.Equal(3, lines.Count(Function(l) l.EndsWith("RX" & vbTab & "SUT ""RV1""")))
            Assert.Equal(3, lines.Count(Function(l) l.EndsWith("RX" & vbTab & "SUT ""RG05""")))
        End Using
    End Sub

End Class
