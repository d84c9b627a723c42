''' <summary>
''' The alarm-waveform form (frmAlarmMeasureOilcon) as frmMain opens it for a super user, with the
''' unit stand-in, and the decoding of the alarm measurement records it rests on.
''' </summary>
Public Class AlarmMeasureOilconTests

    ''' <summary>
    ''' Opens the form with frmMain's button (the unit is on COM1), checks that frmMain is hidden
    ''' meanwhile, runs job on it and closes it. Returns the texts of the message boxes.
    ''' </summary>
    Private Shared Function OnAlarmWaveform(job As Action(Of frmAlarmMeasureOilcon), ParamArray settings() As String) As List(Of String)
        UseProfile({"iSuperUser=1004"}.Concat(settings).ToArray())
        Return RunFromMain(Of frmAlarmMeasureOilcon)(Function(m) m.cmdAlarmMeasure,
                                                     Sub(f)
                                                         Assert.False(HybridWin.My.MyProject.Forms.frmMain.Visible)
                                                         job(f)
                                                     End Sub)
    End Function

    ''' <summary>The CSV file of record n (1-10) of a read into base.csv.</summary>
    Private Shared Function Record(base As String, n As Integer) As String()
        Return File.ReadAllLines(Path.Combine(Path.GetTempPath(), base & n & ".csv"))
    End Function

    ''' <summary>Reads the records to CSV files base1.csv ... base10.csv (the file dialog answered).</summary>
    Private Shared Sub ReadToCsv(f As frmAlarmMeasureOilcon, base As String)
        For n As Integer = 1 To 10
            File.Delete(Path.Combine(Path.GetTempPath(), base & n & ".csv"))
        Next
        f._optExcel_0.Checked = True
        AnswerFileDialog(Path.Combine(Path.GetTempPath(), base & ".csv"))
        f.cmdReadMeaData.PerformClick()
    End Sub

    <Fact>
    Public Sub OpensWithTheChannelsOfTheUnitsDefinitionFile()
        Dim channels As String() = Nothing
        Using unit As New UnitLink("start", "--family sut")
            OnAlarmWaveform(Sub(f) channels = f.lstChannel.Items.Cast(Of String)().ToArray())
        End Using
        Assert.Equal({"Rotation speed [min-1]", "Pressure command [0.1V]", "Flow command [0.1V]", "Current of q axis [0.1Apeak]",
                      "Pressure [0.1MPa]", "PQ number [-]", "Pump double [-]", "Alarm [-]"}, channels)
    End Sub

    <Fact>
    Public Sub ReadsEachAlarmAndPageToCsvAndToExcelThenStartsTheAlarmMeasurementAgain()
        Dim texts As List(Of String)
        Dim start As Date = Date.UtcNow
        Using unit As New UnitLink("start", "--family sut")
            texts = OnAlarmWaveform(Sub(f)
                                        ReadToCsv(f, "wave")
                                        f._optExcel_1.Checked = True
                                        f.cmdReadMeaData.PerformClick()
                                    End Sub)
            Dim sent As String() = unit.JournalLines().Where(Function(l) l.Contains("SUT ""AJ") Or l.Contains("SUT ""MA1")).ToArray()
            ' ten alarms of 16 pages for each read, each followed by the start of the alarm measurement
            Assert.Equal(2 * 161, sent.Length)
            Assert.EndsWith("SUT ""AJ0000""", sent(0))
            Assert.EndsWith("SUT ""AJ090F""", sent(159))
            Assert.EndsWith("SUT ""MA1""", sent(160))
        End Using
        Assert.Equal(2, texts.Where(Function(t) t.StartsWith("Reading is complete (errors: 0).")).Count())
        Dim lines As String() = Record("wave", 1)
        Assert.Equal("Alarm: E01 Overcurrent", lines(4))
        Assert.Equal("Time[ms],3:Rotation speed[min-1],1:Pressure command[0.1V],1:Flow command[0.1V],4:Current of q axis[0.1Apeak],2:Pressure[0.1MPa],2:PQ number,2:Pump double,2:Alarm", lines(11))
        Assert.Equal(12 + 250, lines.Length)
        Assert.True(File.Exists(Path.Combine(Path.GetTempPath(), "wave10.csv")))
        ' a sheet for each record
        Dim sheets As FileInfo() = New DirectoryInfo(Path.Combine(Path.GetTempPath(), "HybridWinExcel")).GetFiles("*..tsv")
        Assert.Equal(10, sheets.Count(Function(s) s.LastWriteTimeUtc >= start))
        Assert.Equal("Alarm: E01 Overcurrent", File.ReadAllLines(sheets.Where(Function(s) s.Name.EndsWith("_1..tsv")).OrderBy(Function(s) s.LastWriteTimeUtc).Last().FullName)(4).Trim())
    End Sub

    ''' <summary>
    ''' In VLC mode the unit sends its alarm measurement (frame type &amp;H36) while its send button is
    ''' held: once for its type when the form opens, once for the records.
    ''' </summary>
    <Fact>
    Public Sub ReadsTheRecordsOverVlc()
        Dim channels As Integer
        Dim texts As List(Of String)
        Using unit As New UnitLink("start", "--family sut", "--vlc alarm-mea")
            texts = OnAlarmWaveform(Sub(f)
                                        channels = f.lstChannel.Items.Count
                                        ReadToCsv(f, "vlc-wave")
                                    End Sub, "chkVlcEnb=1")
            Assert.DoesNotContain(unit.JournalLines(), Function(l) l.Contains(vbTab & "RX" & vbTab))
        End Using
        Assert.Equal(8, channels)
        Assert.Equal(3, texts.Count)
        Assert.All(texts.Take(2), Sub(t) Assert.StartsWith("Press the send button on the unit", t))
        Assert.StartsWith("Reading is complete (errors: 0).", texts(2))
        Dim lines As String() = Record("vlc-wave", 2)
        Assert.Equal("Alarm: E03 Undervoltage", lines(4))
        Assert.Equal("2490,2490,", lines.Last().Substring(0, 10))
    End Sub

    ''' <summary>
    ''' A unit whose alarm measurement the program does not read over the port (AKZ, the oil-con
    ''' units): no channels, nothing asked, and the read ends as read, with ten empty records.
    ''' </summary>
    <Fact>
    Public Sub AnOilconUnitHasNoChannelsAndItsReadGivesEmptyRecords()
        Dim channels As Integer = -1
        Dim texts As List(Of String)
        Using unit As New UnitLink("start", "--family akz")
            texts = OnAlarmWaveform(Sub(f)
                                        channels = f.lstChannel.Items.Count
                                        ReadToCsv(f, "oilcon")
                                    End Sub)
            Assert.DoesNotContain(unit.JournalLines(), Function(l) l.Contains("""AJ") Or l.Contains("""MA1"))
        End Using
        Assert.Equal(0, channels)
        Assert.StartsWith("Reading is complete (errors: 0).", texts.Single())
        Dim lines As String() = Record("oilcon", 10)
        Assert.Equal("SamplingTime[ms]: 0", lines(6))
        Assert.Equal(10 + 250, lines.Length)
        Assert.Equal("0,0,0,0,0,0,0,0", lines.Last())
    End Sub

    ''' <summary>
    ''' Over VLC an oil-con unit is known by its alarm-measure frames (types 6-15), but the read takes
    ''' only those of the SUT and ECO units: it says so and ends the read without writing records.
    ''' </summary>
    <Fact>
    Public Sub AnOilconUnitOverVlcIsKnownByItsAlarmMeasureFramesButNotRead()
        Dim texts As List(Of String)
        Using unit As New UnitLink("start", "--family akz", "--vlc alarm-mea")
            texts = OnAlarmWaveform(Sub(f)
                                        Assert.Equal({"SQ09VC00", "9", "2", "0"}, {CommonLib.gsCrRomType, CStr(CommonLib.giCrAppNum), CStr(CommonLib.giCommType), CStr(f.lstChannel.Items.Count)})
                                        ReadToCsv(f, "vlc-oilcon")
                                    End Sub, "chkVlcEnb=1")
        End Using
        Assert.Equal(3, texts.Count)
        Assert.All(texts.Take(2), Sub(t) Assert.StartsWith("Press the send button on the unit", t))
        Assert.Equal("This unit type is not supported.", texts(2))
        Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), "vlc-oilcon1.csv")))
    End Sub

    ''' <summary>
    ''' Each record of the unit holds its four series as a ring from word 1003 on (the second record's
    ''' ring starts in the second half, 324); the rows come out oldest first, with the flags of the
    ''' fourth series split as each ROM packs them (the stand-in's flags: sample number, and bit 13
    ''' from sample 240 on).
    ''' </summary>
    <Theory>
    <InlineData("EY040001", 5, 7, 10)>
    <InlineData("EY100001", 4, 6, 10)>
    <InlineData("EY060001", 4, 6, 4)>
    Public Sub RecordsComeOutOldestFirstWithTheFlagsOfTheirRom(rom As String, sampleColumn As Integer, shotColumn As Integer, shot As Integer)
        Using unit As New UnitLink("start", "--family sut --rom " & rom)
            OnAlarmWaveform(Sub(f) ReadToCsv(f, "ring"))
        End Using
        Dim lines As String() = Record("ring", 2)
        Dim rows As String()() = lines.Skip(Array.FindIndex(lines, Function(l) l.StartsWith("Time[ms]")) + 1).Select(Function(l) l.Split(","c)).ToArray()
        For r As Integer = 0 To 249
            Assert.Equal({CStr(10 * r), CStr(10 * r), CStr(r), CStr(If(r >= 240, shot, 0))},
                         {rows(r)(0), rows(r)(1), rows(r)(sampleColumn), rows(r)(shotColumn)})
        Next
    End Sub

End Class
