Imports System.Reflection

''' <summary>
''' frmMeasure as frmMain opens it (continuous or trigger measurement), with the unit stand-in:
''' communication and monitor, continuous and trigger measurement to CSV and Excel, the save
''' settings, and the rules under them.
''' </summary>
Public Class MeasureTests

    ''' <summary>
    ''' Opens frmMeasure with frmMain's button (trigger or continuous) and, once it shows, runs act
    ''' on it and then its End button; returns the texts of the message boxes.
    ''' </summary>
    Friend Shared Function RunMeasure(family As String, trigger As Boolean, act As Action(Of frmMeasure, UnitLink)) As List(Of String)
        ' Set by the closer callback once it has handled the first frmMeasure, so later frmMeasure
        ' windows are left alone; read after the button click to prove the form was reached.
        Dim done As Boolean
        ' StepError is shared by all tests, so it is cleared first; otherwise a failure left by an
        ' earlier test would fail this one.
        StepError = Nothing
        ' The closer is set up before frmMain's button is clicked, so its callback is already in
        ' place when frmMeasure shows; closer.Texts collects the message box texts that the test
        ' returns.
        Using unit As New UnitLink("start", "--family " & family),
              closer As New DialogCloser(Sub(f As Form)
                                             ' The callback is called for forms being shown; any
                                             ' form other than frmMeasure, such as a message box
                                             ' or file dialog, is ignored here.
                                             If done OrElse Not TypeOf f Is frmMeasure Then Return
                                             done = True
                                             Dim m As frmMeasure = CType(f, frmMeasure)
                                             Try
                                                 ' act starts the steps and clicks Comm Start, so the
                                                 ' form's loops and the queued steps all run inside
                                                 ' this call.
                                                 act(m, unit)
                                             Catch ex As Exception
                                                 ' The error is kept rather than thrown, so the form
                                                 ' is still closed below and the button click on
                                                 ' frmMain can return.
                                                 StepError = ex
                                             End Try
                                             ' End is disabled while a measurement runs, as a failed one can leave it
                                             If m.cmdEnd.Enabled Then m.cmdEnd.PerformClick() Else m.Close()
                                         End Sub)
            ' StartMain and CloseMain come from FrmMainTests, so the form is opened and closed the
            ' same way as in those tests.
            Dim main As frmMain = FrmMainTests.StartMain()
            ' The checks after this click expect frmMeasure to have been handled and closed by the
            ' time it returns.
            If trigger Then main.cmdMeaTrig.PerformClick() Else main.cmdMeaContinue.PerformClick()
            ' A failure from act or from a timer step is rethrown as the inner exception, so the
            ' test reports the real cause rather than a later assertion.
            If StepError IsNot Nothing Then Throw New InvalidOperationException("a step failed", StepError)
            Assert.True(done)
            ' frmMain has to be visible again after frmMeasure closes.
            Assert.True(main.Visible)
            FrmMainTests.CloseMain(main)
            Return closer.Texts
        End Using
    End Function

    ''' <summary>The first failure of a step or of the actions on the form.</summary>
    Friend Shared StepError As Exception

    ''' <summary>
    ''' Runs the steps one after the other from a timer while the form's loops run: each step is
    ''' asked every 100 ms and returns True when it has done its part. A step that fails is kept
    ''' in StepError, and abort ends the form's loops. Returns whether all steps are done.
    ''' </summary>
    Friend Shared Function Steps(abort As Action, ParamArray stepList() As Func(Of Boolean)) As Func(Of Boolean)
        ' The queue holds the remaining steps in order; only the front step is asked, so a step
        ' never runs before the one ahead of it reports True.
        Dim queue As New Queue(Of Func(Of Boolean))(stepList)
        ' A Windows Forms timer ticks on the UI thread, so the steps can use the form's controls
        ' while its loops pump messages.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' The timer is stopped for the whole tick, so a step that pumps
                                 ' messages or opens a dialog is not entered again by the next
                                 ' tick.
                                 tmr.Stop()
                                 Try
                                     ' The front step is only removed once it returns True; while
                                     ' it returns False it is asked again at the next tick, 100 ms
                                     ' later.
                                     If queue.Peek()() Then queue.Dequeue()
                                 Catch ex As Exception
                                     StepError = ex
                                     ' After a failure the remaining steps are dropped and abort
                                     ' ends the form's loops. The returned function then also
                                     ' reports True, so StepError, not that result, shows whether
                                     ' the steps succeeded.
                                     queue.Clear()
                                     abort()
                                 End Try
                                 ' The timer restarts only while steps remain; after the last one
                                 ' it is disposed, so no tick runs after the test's form is gone.
                                 If queue.Count > 0 Then tmr.Start() Else tmr.Dispose()
                             End Sub
        tmr.Start()
        ' The result is polled: it reports True once the queue is empty.
        Return Function() queue.Count = 0
    End Function

    ''' <summary>Ends a measurement and the communication loop of the form.</summary>
    Private Shared Function Abort(m As frmMeasure) As Action
        ' The measurement is stopped before the communication loop, so a running measurement is
        ' ended before the link it uses.
        Return Sub()
                   m.cmdMeasureStop.PerformClick()
                   m.cmdCommStop.PerformClick()
               End Sub
    End Function

    ''' <summary>A step: once communication runs (the measure button is enabled), does set-up.</summary>
    Private Shared Function WhenConnected(m As frmMeasure, setUp As Action) As Func(Of Boolean)
        Return Function()
                   ' An enabled measure button is taken as the sign that communication is running;
                   ' until then the step is asked again at the next tick.
                   If Not m.cmdMeasureStart.Enabled Then Return False
                   setUp()
                   Return True
               End Function
    End Function

    ''' <summary>The last step: once no measurement runs, stops communication.</summary>
    Private Shared Function CommStopWhenIdle(m As frmMeasure) As Func(Of Boolean)
        Return Function()
                   ' The measure button is enabled again once a measurement has ended, so
                   ' communication is only stopped after any capture and its saving are over.
                   If Not m.cmdMeasureStart.Enabled Then Return False
                   m.cmdCommStop.PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Presses Save (or Open) on the program's file dialog; False while there is none.</summary>
    Friend Shared Function AcceptFileDialog() As Boolean
        ' The dialog is recognised by its type name, DialogForm. If it has neither a Save nor an
        ' Open button, First throws and Steps records the exception as the step's failure.
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "DialogForm" Then
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>Chooses the folder in the program's folder dialog and presses OK; False while there is none.</summary>
    Friend Shared Function ChooseFolder(folder As String) As Boolean
        For Each f As Form In Application.OpenForms
            ' Each open form's private field owner is read by reflection. The null-conditional
            ' skips forms that have no such field, and TryCast gives Nothing when the field holds
            ' anything other than a FolderBrowserDialog.
            Dim dlg As FolderBrowserDialog = TryCast(f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f), FolderBrowserDialog)
            If dlg IsNot Nothing Then
                ' The path is set on the dialog object before OK is pressed.
                dlg.SelectedPath = folder
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Each call makes a new empty folder under the temp path named mea plus a 32-hex-digit GUID,
    ''' so tests never find each other's files.
    ''' </summary>
    Friend Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mea" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>The rows of a CSV or TSV file below its title line, as numbers.</summary>
    Friend Shared Function Rows(lines As IEnumerable(Of String), title As String, sep As Char) As Double()()
        ' Lines up to the one starting with title are skipped, then the title itself is skipped;
        ' rows run until a line that is empty or does not start with a digit, such as a #chart
        ' line. Only the first five cells (time and four channels) are kept, so trailing text like
        ' Date: or Block: is dropped. Parsing uses the invariant culture, so 12.5 reads the same
        ' on any system.
        Return lines.SkipWhile(Function(l) Not l.StartsWith(title)).Skip(1).TakeWhile(Function(l) l.Length > 0 AndAlso Char.IsDigit(l(0))) _
            .Select(Function(l) l.Split(sep).Take(5).Select(Function(c) Double.Parse(c, Globalization.CultureInfo.InvariantCulture)).ToArray()).ToArray()
    End Function

    Private Shared Function Sent(unit As UnitLink, command As String) As Integer
        ' Only journal lines that end with the command received in quotes count, so checking for
        ' TS100080 does not also match TS1000801. The count is an Integer, so a test can wait for
        ' several more polls to have arrived.
        Return unit.JournalLines().Count(Function(l) l.EndsWith("RX" & vbTab & "SUT """ & command & """"))
    End Function

    ''' <summary>The workbook sheet the Excel stand-in wrote last with a measurement title row.</summary>
    Private Shared Function ExcelSheet() As String()
        ' The sheets are the .tsv files in the HybridWinExcel folder under the temp path.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "HybridWinExcel")
        ' Files are read from newest to oldest and the first sheet with a Time[ms] line is
        ' returned. First throws if there is none, which fails the test.
        Return Directory.GetFiles(dir, "*.tsv").OrderByDescending(Function(f) File.GetLastWriteTimeUtc(f)).
            Select(Function(f) File.ReadAllLines(f)).First(Function(l) l.Any(Function(x) x.StartsWith("Time[ms]")))
    End Function

    ''' <summary>Times step by the sampling time; pressure (a sine 10 ± 5 MPa) and flow (a ramp of 1 L/min in 100 ms) as the unit makes them.</summary>
    Private Shared Sub AssertPressureAndFlow(rows As Double()(), samplingMs As Integer)
        ' The loop starts at 1 because each row is compared with the one before it; a single row
        ' checks nothing.
        For i As Integer = 1 To rows.Length - 1
            Assert.Equal(rows(i - 1)(0) + samplingMs, rows(i)(0))
            Assert.InRange(rows(i)(1), 5.0, 15.0)
            ' The step is rounded to one decimal so floating-point noise does not fail the
            ' comparison: at 20 ms, 0.2 is expected.
            Dim flowStep As Double = Math.Round(rows(i)(2) - rows(i - 1)(2), 1)
            ' A step of samplingMs/100 is the ramp going on, e.g. 0.1 at 10 ms. Otherwise the flow
            ' must be below samplingMs/50 (0.2 at 10 ms), which allows the row where the ramp
            ' starts again near 0.
            Assert.True(flowStep = samplingMs / 100 OrElse rows(i)(2) < samplingMs / 50, "flow step " & flowStep)
        Next
    End Sub

    <Fact>
    Public Sub CommStartShowsTheMonitorValuesUntilCommStop()
        ' UseProfile sets up the profile the program reads, so this test starts from known
        ' settings.
        UseProfile()
        Dim pressure, speed As Double, polls, pollsAfter, before As Integer, stillEnabled As Boolean
        Dim samplingAtOpen As String = Nothing
        RunMeasure("sut", False,
            Sub(m As frmMeasure, unit As UnitLink)
                samplingAtOpen = m.txtSamplingTime.Text
                ' Steps and timers are set up before Comm Start is clicked below, because the
                ' click runs the communication loop and does not return until it ends.
                Steps(Abort(m), WhenConnected(m, Sub()
                                           m._cmbMeaData_0.SelectedIndex = 1
                                           m._cmbMeaData_1.SelectedIndex = 3
                                           ' The poll count at the moment of the change is kept,
                                           ' so the next step can wait for polls made after it.
                                           before = Sent(unit, "CM")
                                       End Sub),
                      Function()
                          ' the new choice is sent (MO slot 1, item 3, scale code 10) before the next reads
                          If Sent(unit, "MO10310") = 0 OrElse Sent(unit, "CM") < before + 3 Then Return False
                          ' The label values are read only once the MO command and three further
                          ' CM polls are in the journal, so they reflect the new choice.
                          pressure = CDbl(m._lblValue_0.Text)
                          speed = CDbl(m._lblValue_1.Text)
                          m.cmdCommStop.PerformClick()
                          ' The CM count is taken right after Stop, and compared below with the
                          ' count taken after 500 ms of pumping.
                          polls = Sent(unit, "CM")
                          Return True
                      End Function)
                m.cmdCommStart.PerformClick()
                ' Messages are pumped for 500 ms after the loop ends; any poll still made in that
                ' time would raise pollsAfter above polls.
                Pump(500)
                stillEnabled = m.cmdCommStart.Enabled
                pollsAfter = Sent(unit, "CM")
            End Sub)
        Assert.InRange(pressure, 5.0, 15.0)
        Assert.InRange(speed, 150.0, 450.0)
        Assert.True(stillEnabled)
        ' Equal counts show that no CM poll reached the unit after Comm Stop.
        Assert.Equal(polls, pollsAfter)
        ' continuous measurement starts from its 10 ms minimum
        Assert.Equal("10", samplingAtOpen)
    End Sub

    <Fact>
    Public Sub ContinuousMeasurementIsSavedToNumberedCsvFiles()
        UseProfile()
        Dim dir As String = NewFolder()
        ' Files are numbered from 001 after the name given in the save settings.
        Dim file1 As String = Path.Combine(dir, "run001.csv")
        RunMeasure("sut", False,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           ' _optSaveFileType_1 selects CSV, and _0 selects Excel
                                           ' in the tests below.
                                           m._optSaveFileType_1.Checked = True
                                           m.txtSaveFolder.Text = dir
                                           m.txtSaveFileName.Text = "run"
                                           m.txtSamplingTime.Text = "20"
                                           m._cmbMeaData_0.SelectedIndex = 1
                                           m._cmbMeaData_1.SelectedIndex = 2
                                           m.cmdMeasureStart.PerformClick()
                                       End Sub),
                      Function()
                          ' 129 lines are the title line plus 128 rows, i.e. at least two blocks
                          ' of 64 rows at 20 ms.
                          If Not File.Exists(file1) OrElse File.ReadAllLines(file1).Length < 129 Then Return False
                          m.cmdMeasureStop.PerformClick()
                          Return True
                      End Function,
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        Dim lines As String() = File.ReadAllLines(file1)
        ' Only the two chosen channels are named; the other two are 00:None.
        Assert.StartsWith("TIME,01:Pressure,02:Flow,00:None,00:None,HYBRID-WIN:", lines(0))
        Dim data As Double()() = Rows(lines, "TIME", ","c)
        ' The first row's time is 0, so times count from the start of the measurement.
        Assert.Equal(0.0, data(0)(0))
        AssertPressureAndFlow(data, 20)
        ' Columns 3 and 4 belong to the unused channels and hold 0 in every row.
        Assert.True(data.All(Function(r) r(3) = 0 AndAlso r(4) = 0))
        ' Rows are written in whole blocks of 64, so the file's length is a multiple of 64.
        Assert.Equal(0, data.Length Mod 64)
        ' A second file is only started after 100 blocks, see the test of numbered files below;
        ' this short run stays in one file.
        Assert.False(File.Exists(Path.Combine(dir, "run002.csv")))
    End Sub

    <Fact>
    Public Sub ContinuousMeasurementIsSavedToExcel()
        UseProfile()
        RunMeasure("sut", False,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           ' Excel is chosen and no folder or file name is set, so
                                           ' the output is looked for in the Excel sheet.
                                           m._optSaveFileType_0.Checked = True
                                           m.txtSamplingTime.Text = "10"
                                           m._cmbMeaData_0.SelectedIndex = 1
                                           m._cmbMeaData_1.SelectedIndex = 2
                                           m.cmdMeasureStart.PerformClick()
                                       End Sub),
                      Function()
                          ' two blocks of the two channels read
                          If unit.JournalLines().Count(Function(l) l.Contains("SUT ""RM")) < 4 Then Return False
                          m.cmdMeasureStop.PerformClick()
                          Return True
                      End Function,
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        Dim sheet As String() = ExcelSheet()
        ' The title row is sheet(12), i.e. row 13 of the sheet; trailing tabs from empty cells are
        ' trimmed before comparing.
        Assert.Equal("Time[ms]" & vbTab & "01:Pressure[MPa]" & vbTab & "02:Flow[L/min]" & vbTab & "00:None[-]" & vbTab & "00:None[-]", sheet(12).TrimEnd(ControlChars.Tab))
        Dim data As Double()() = Rows(sheet, "Time[ms]", ControlChars.Tab)
        Assert.True(data.Length >= 128 AndAlso data.Length Mod 64 = 0)
        AssertPressureAndFlow(data, 10)
        ' The chart's source starts at A13, the title row, and ends at row 13 plus the number of
        ' data rows, e.g. 128 rows give E141.
        Assert.Contains(sheet, Function(l) l.StartsWith("#chart" & vbTab & "title=Graph" & vbTab & "type=73" & vbTab & "source=A13:E" & (13 + data.Length) & vbTab))
        ' Four lines start with #series, one for each data column after the time column.
        Assert.Equal(4, sheet.Count(Function(l) l.StartsWith("#series")))
    End Sub

    <Fact>
    Public Sub TriggerCaptureIsSavedToCsv()
        UseProfile()
        Dim dir As String = NewFolder()
        RunMeasure("sut", True,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           m._optSaveFileType_1.Checked = True
                                           m.txtSaveFolder.Text = dir
                                           m.txtSaveFileName.Text = "trig"
                                           m.txtSamplingTime.Text = "10"
                                           m._cmbMeaData_0.SelectedIndex = 1
                                           ' The trigger is enabled on channel 0 with edge choice
                                           ' 1 and a level of 12, and 25 % is given as the
                                           ' pre-trigger share.
                                           m._chkTrigEnb_0.Checked = True
                                           m._cmbTrigEdgeType_0.SelectedIndex = 1
                                           m._udcTrigLebel_0.Text = "12"
                                           m.txtPreTrigPer.Text = "25"
                                           m.cmdMeasureStart.PerformClick()
                                       End Sub),
                      AddressOf AcceptFileDialog,
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        Dim lines As String() = File.ReadAllLines(Path.Combine(dir, "trig.csv"))
        Assert.Equal("ROM:EY040001 REV:4000 SUM:61E8F3BC", lines(0))
        ' The trigger levels are written in the order of the channels; only channel 0 has a level.
        Assert.Contains("TriggerLevel:12,0,0,0", lines)
        Dim data As Double()() = Rows(lines, "Time[ms],01:Pressure[MPa],00:None[-]", ","c)
        ' The capture is 256 rows, so 25 % pre-trigger is 64 rows before the crossing.
        Assert.Equal(256, data.Length)
        ' 25 % of the capture lies before the rising crossing of 12 MPa
        Assert.True(data(63)(1) < 12.0 AndAlso data(64)(1) >= 12.0, data(63)(1) & " " & data(64)(1))
        ' Row 64 at 10 ms per row lies at 64 × 10 = 640 ms.
        Assert.Equal(640.0, data(64)(0))
    End Sub

    ''' <summary>
    ''' An ECO unit captures 3200 values, 800 rows of four channels: the pre-trigger count and the
    ''' rows' times go past the Short range (25 % of 3200, 799 rows of 50 ms).
    ''' </summary>
    <Fact>
    Public Sub EcoTriggerCaptureCountsItsPreTriggerAndTimesPastTheShortRange()
        UseProfile()
        Dim dir As String = NewFolder()
        Dim preTrigger As Boolean
        ' The eco family is opened for trigger measurement.
        RunMeasure("eco", True,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           m._optSaveFileType_1.Checked = True
                                           m.txtSaveFolder.Text = dir
                                           m.txtSaveFileName.Text = "eco"
                                           m.txtSamplingTime.Text = "50"
                                           m._cmbMeaData_0.SelectedIndex = 1
                                           m._chkTrigEnb_0.Checked = True
                                           m._cmbTrigEdgeType_0.SelectedIndex = 1
                                           m._udcTrigLebel_0.Text = "12"
                                           m.txtPreTrigPer.Text = "25"
                                           m.cmdMeasureStart.PerformClick()
                                       End Sub),
                      AddressOf AcceptFileDialog,
                      Function()
                          ' Only once the capture has ended is the journal checked for the
                          ' pre-trigger command the unit received.
                          If Not m.cmdMeasureStart.Enabled Then Return False
                          preTrigger = unit.JournalLines().Any(Function(l) l.EndsWith("ECO/AKZ ""TS410800"""))
                          Return True
                      End Function,
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        Assert.True(preTrigger)
        Dim data As Double()() = Rows(File.ReadAllLines(Path.Combine(dir, "eco.csv")), "Time[ms]", ","c)
        Assert.Equal(800, data.Length)
        ' The last of 800 rows at 50 ms is 799 × 50 = 39950 ms.
        Assert.Equal(39950.0, data(799)(0))
    End Sub

    <Fact>
    Public Sub TriggerCaptureIsSavedToExcelWithItsChart()
        UseProfile()
        RunMeasure("sut", True,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           m._optSaveFileType_0.Checked = True
                                           m.txtSamplingTime.Text = "10"
                                           m._cmbMeaData_0.SelectedIndex = 1
                                           m._cmbMeaData_1.SelectedIndex = 2
                                           m._chkTrigEnb_1.Checked = True
                                           ' Trigger on channel 1 with edge choice 2; the sheet
                                           ' below shows this as the Down edge.
                                           m._cmbTrigEdgeType_1.SelectedIndex = 2
                                           m._udcTrigLebel_1.Text = "10"
                                           ' 50 % pre-trigger puts the crossing at row 128 of the
                                           ' 256 rows.
                                           m.txtPreTrigPer.Text = "50"
                                           m.cmdMeasureStart.PerformClick()
                                       End Sub),
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        Dim sheet As String() = ExcelSheet()
        ' Lines are trimmed of trailing tabs before the edge line is looked for; only channel 1
        ' has edge 2.
        Assert.Contains("TriggerEdge(0-UpDown,1-Up,2-Down):0,2,0,0", sheet.Select(Function(l) l.TrimEnd(ControlChars.Tab)))
        Dim data As Double()() = Rows(sheet, "Time[ms]", ControlChars.Tab)
        Assert.Equal(256, data.Length)
        ' the flow ramp falls through 10 L/min only where it starts again at 0
        Assert.True(data(128)(2) <= 10.0 AndAlso data(127)(2) > 10.0, data(127)(2) & " " & data(128)(2))
        ' 256 rows after the title row at 13 give the source A13:E269.
        Assert.Contains(sheet, Function(l) l.StartsWith("#chart" & vbTab & "title=Graph" & vbTab & "type=73" & vbTab & "source=A13:E269" & vbTab))
        Assert.Equal(4, sheet.Count(Function(l) l.StartsWith("#series")))
    End Sub

    <Fact>
    Public Sub SaveFolderAndNameAreCheckedSavedAndReadBack()
        ' The profile's path is kept so the saved settings can be read back from it after the run.
        Dim ini As String = UseProfile()
        Dim dir As String = NewFolder()
        Dim texts As List(Of String) = RunMeasure("sut", False,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           m._optSaveFileType_1.Checked = True
                                           m._cmbMeaData_0.SelectedIndex = 2
                                           m.txtSamplingTime.Text = "30"
                                           ' A folder that does not exist: starting should refuse
                                           ' with the first message box.
                                           m.txtSaveFolder.Text = Path.Combine(dir, "missing")
                                           m.txtSaveFileName.Text = "keep"
                                           m.cmdMeasureStart.PerformClick()
                                           ' BeginInvoke posts the folder button click, so the
                                           ' folder dialog opens from the message loop after this
                                           ' step returns, and the next step can find it on a
                                           ' later tick.
                                           m.BeginInvoke(Sub() m.cmdSetFolder.PerformClick())
                                       End Sub),
                      Function() ChooseFolder(dir),
                      Function()
                          ' Waits until the chosen folder has been written into the folder box.
                          If m.txtSaveFolder.Text <> dir Then Return False
                          m.txtSaveFileName.Text = ""
                          ' A start with an empty name should give the second message box; the
                          ' name is then set back so it is what gets saved.
                          m.cmdMeasureStart.PerformClick()
                          m.txtSaveFileName.Text = "keep"
                          Return True
                      End Function,
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        ' Exactly these two messages and in this order: no other start attempt raised a message.
        Assert.Equal(New String() {"The save folder does not exist.", "Enter a file name."}, texts.ToArray())
        Assert.Equal(dir, ProfileValue(ini, "SaveFolder"))
        Assert.Equal("keep", ProfileValue(ini, "SaveFile"))
        ' The sampling time is kept under its own key for continuous measurement.
        Assert.Equal("30", ProfileValue(ini, "SamplingTimeContinue"))

        Dim back As String = Nothing
        RunMeasure("sut", False,
            Sub(m As frmMeasure, unit As UnitLink)
                ' The second run only reads the form once communication runs, showing what it
                ' loaded from the profile.
                Steps(Abort(m), WhenConnected(m, Sub() back = String.Join("|", m.txtSaveFolder.Text, m.txtSaveFileName.Text, m.txtSamplingTime.Text, m._cmbMeaData_0.Text, m._optSaveFileType_1.Checked)),
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        ' Folder, name, sampling time, data choice and the CSV option all come back as set in the
        ' first run.
        Assert.Equal(String.Join("|", dir, "keep", "30", "02:Flow", True), back)
    End Sub

    <Fact>
    Public Sub TriggerLevelsGoOnlyToCheckedChannelsAndStopReachesTheUnit()
        UseProfile()
        ' first a continuous run that the user stops: the later capture's stop must still be sent
        RunMeasure("sut", False,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                                     m._optSaveFileType_0.Checked = True
                                                     m._cmbMeaData_0.SelectedIndex = 1
                                                     m.cmdMeasureStart.PerformClick()
                                                 End Sub),
                      Function()
                          If Not unit.JournalLines().Any(Function(l) l.Contains("SUT ""RM")) Then Return False
                          m.cmdMeasureStop.PerformClick()
                          Return True
                      End Function,
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        ' then one whose block read the unit refuses, which ends the communication
        RunMeasure("sut --nak RM", False,
            Sub(m As frmMeasure, unit As UnitLink)
                ' The block read is refused, so Comm Start becoming enabled again marks the end of
                ' communication.
                Steps(Abort(m), WhenConnected(m, Sub()
                                                     m._optSaveFileType_1.Checked = True
                                                     m.txtSaveFolder.Text = NewFolder()
                                                     m.txtSaveFileName.Text = "refused"
                                                     m._cmbMeaData_0.SelectedIndex = 1
                                                     m.cmdMeasureStart.PerformClick()
                                                 End Sub),
                      Function() m.cmdCommStart.Enabled)
                m.cmdCommStart.PerformClick()
            End Sub)
        Dim sentSettings, refused As Boolean, state As String = Nothing, emptyLevel As String = Nothing
        Dim texts As List(Of String) = RunMeasure("sut", True,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           m._optSaveFileType_0.Checked = True
                                           m.txtSamplingTime.Text = "10"
                                           m._cmbMeaData_0.SelectedIndex = 1
                                           m._chkTrigEnb_0.Checked = True
                                           m._cmbTrigEdgeType_0.SelectedIndex = 1
                                           m._udcTrigLebel_0.Text = "20"
                                           m._cmbMeaData_1.SelectedIndex = 2
                                           m._cmbTrigEdgeType_1.SelectedIndex = 2
                                           m._udcTrigLebel_1.Text = "8"
                                           m._optTrigType_1.Checked = True
                                           m.txtPreTrigPer.Text = "25"
                                           m._udcTrigLebel_3.Text = ""
                                           ' Read right after the box was cleared, to check the
                                           ' value the control then shows.
                                           emptyLevel = m._udcTrigLebel_3.Text
                                           ' a user's click on the trigger box of a channel that measures nothing
                                           GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m._chkTrigEnb_2, {EventArgs.Empty})
                                           m.cmdMeasureStart.PerformClick()
                                       End Sub),
                      Function()
                          ' 20 MPa is never reached: stop while the unit waits for the trigger
                          If m.lblMeaState.Text <> "Waiting for trigger" Then Return False
                          ' Stopping here checks that the stop reaches the unit while it waits,
                          ' after the earlier runs that were stopped or refused.
                          m.cmdMeasureStop.PerformClick()
                          Return True
                      End Function,
                      Function()
                          If Not m.cmdMeasureStart.Enabled Then Return False
                          ' The state label is read once the measure button is enabled again.
                          state = m.lblMeaState.Text
                          ' channel 1 keeps level 0 (its box is not checked), its edge is sent
                          sentSettings = {"TS000200", "TS011000", "TS112000", "TS410064", "MS1"}.All(Function(c) Sent(unit, c) > 0) AndAlso Sent(unit, "TS100080") = 0
                          Return True
                      End Function,
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
                ' Read after the communication loop has ended, so any unchecking done by the form
                ' has already happened.
                refused = Not m._chkTrigEnb_2.Checked
            End Sub)
        Assert.Equal(New String() {"Select the measurement data before enabling the trigger."}, texts.ToArray())
        Assert.True(refused, "trigger box of data 3 checked")
        Assert.True(sentSettings, "trigger settings")
        Assert.Equal("Stopped", state)
        ' A cleared level box shows 1.
        Assert.Equal("1", emptyLevel)
    End Sub

    <Fact>
    Public Sub ContinuousBlocksStartANewNumberedFileEvery100Blocks()
        UseProfile()
        Dim dir As String = NewFolder()
        RunMeasure("sut", False,
            Sub(m As frmMeasure, unit As UnitLink)
                Steps(Abort(m), WhenConnected(m, Sub()
                                           m._optSaveFileType_0.Checked = True
                                           ' Both options are set in turn, ending on CSV.
                                           m._optSaveFileType_1.Checked = True
                                           m.txtSaveFolder.Text = dir
                                           m.txtSaveFileName.Text = "blk"
                                           ' 101 blocks are fed in: blocks 0 to 99 fill the first
                                           ' file, and block 100 starts a second one.
                                           For b As Integer = 0 To 100
                                               Dim time(63, 0), data(63, 3) As Integer
                                               For r As Integer = 0 To 63
                                                   ' Block b, row r lies at (b × 64 + r) × 10 ms, e.g.
                                                   ' block 100 row 0 is 64000; the first data column
                                                   ' holds the row's running number.
                                                   time(r, 0) = (b * 64 + r) * 10
                                                   data(r, 0) = b * 64 + r
                                               Next
                                               ' The blocks are passed directly to the form's data
                                               ' handler with block numbers 1 to 101, without a
                                               ' measurement being started.
                                               CommHyb.CommUpDateMeaData(time, data, CShort(b + 1))
                                           Next
                                       End Sub),
                      CommStopWhenIdle(m))
                m.cmdCommStart.PerformClick()
            End Sub)
        Dim first As String() = File.ReadAllLines(Path.Combine(dir, "blk001.csv"))
        Dim second As String() = File.ReadAllLines(Path.Combine(dir, "blk002.csv"))
        Assert.False(File.Exists(Path.Combine(dir, "blk003.csv")))
        ' The first file is its title line plus 100 × 64 rows.
        Assert.Equal(1 + 6400, first.Length)
        Assert.Equal(1 + 64, second.Length)
        ' No channel was chosen, so the title names 00:None.
        Assert.StartsWith("TIME,00:None,", second(0))
        Assert.StartsWith("0,0,0,0,0,Date: ", first(1))
        ' The second row carries the block range text after its values.
        Assert.Equal("10,1,0,0,0,Block:  from 0 to 1", first(2))
        Assert.Equal("20,2,0,0,0", first(3))
        ' The second file starts at block 100: 100 × 64 = 6400, at 64000 ms.
        Assert.StartsWith("64000,6400,0,0,0,Date: ", second(1))
        Assert.Equal("64010,6401,0,0,0,Block:  from 100 to 101", second(2))
        ' The last row of block 100 is 6400 + 63 = 6463, at 64630 ms.
        Assert.Equal("64630,6463,0,0,0", second(64))
    End Sub

    <Fact>
    Public Sub ValuesAreScaledAsTheDefinitionFileSays()
        ' the same file in both language folders (the start checks both)
        Dim defFiles As String() = {"English", "Japanese"}.Select(Function(l) Path.Combine(ExeDir, "Measure", l, "MeaScaleTest.txt")).ToArray()
        For Each defFile As String In defFiles
            ' Each line's spaces become tabs, and the file is written as UTF-16 little-endian
            ' without a byte order mark.
            File.WriteAllText(defFile, String.Join(vbCrLf, {
                "0 ""None"" 1 0 0 1 - 0",
                "2 ""Raw"" 1 0 0 1 - 0",
                "2 ""Half"" 0.5 0 0 10 - 0",
                "2 ""Vdc"" 1 4 0 1 V 0",
                "2 ""Current"" 1 1 0 1 A 0"}.Select(Function(l) l.Replace(" ", vbTab))) & vbCrLf, New Text.UnicodeEncoding(False, False))
        Next
        ' The profile entry maps the unit's type to the test definition file.
        UseProfile("sMeaDefFileEY040001-4000=MeaScaleTest.txt")
        Dim dir As String = NewFolder()
        Dim scaleCodes As Boolean
        ' Try/Finally deletes both definition files even when the run fails, so they do not affect
        ' other tests.
        Try
            RunMeasure("sut", True,
                Sub(m As frmMeasure, unit As UnitLink)
                    Steps(Abort(m), WhenConnected(m, Sub()
                                               m._optSaveFileType_1.Checked = True
                                               m.txtSaveFolder.Text = dir
                                               m.txtSaveFileName.Text = "scale"
                                               m.txtSamplingTime.Text = "10"
                                               m._cmbMeaData_0.SelectedIndex = 1
                                               m._cmbMeaData_1.SelectedIndex = 2
                                               m._cmbMeaData_2.SelectedIndex = 3
                                               m._cmbMeaData_3.SelectedIndex = 4
                                               m.cmdMeasureStart.PerformClick()
                                           End Sub),
                          AddressOf AcceptFileDialog,
                          Function()
                              If Not m.cmdMeasureStart.Enabled Then Return False
                              ' Checks that the MO commands for channels 2 and 3 reached the unit.
                              scaleCodes = Sent(unit, "MO40210") > 0 AndAlso Sent(unit, "MO50206") > 0
                              Return True
                          End Function,
                          CommStopWhenIdle(m))
                    m.cmdCommStart.PerformClick()
                End Sub)
        Finally
            Array.ForEach(defFiles, AddressOf File.Delete)
        End Try
        Assert.True(scaleCodes)
        Dim data As Double()() = Rows(File.ReadAllLines(Path.Combine(dir, "scale.csv")), "Time[ms]", ","c)
        Assert.Equal(256, data.Length)
        For Each r As Double() In data
            ' Each scaled channel is compared with the raw value in column 1, row by row; Half is
            ' 0.5 times the raw value.
            Assert.Equal(r(1) * 0.5, r(2))
            ' The Vdc entry gives 0.9765625 per count.
            Assert.Equal(r(1) * 0.9765625, r(3))
            ' current: the unit's CT gain 53920 / 100 / 1024 per count, one decimal
            Assert.Equal(Math.Round(r(1) * 53920 / 100 / 1024, 1), r(4))
        Next
    End Sub

    <Theory>
    <InlineData("eco", "Continuous measurement is not available for this unit.")>
    <InlineData("akz", "No measurement definition for this unit." & vbCrLf & "Type:SQ09xx03-1200")>
    Public Sub OtherFamiliesAreRefusedWithTheProgramsMessage(family As String, message As String)
        UseProfile()
        ' The only action is Comm Start; each family should give exactly one message box with the
        ' program's text.
        Dim texts As List(Of String) = RunMeasure(family, False, Sub(m As frmMeasure, unit As UnitLink) m.cmdCommStart.PerformClick())
        Assert.Equal(New String() {message}, texts.ToArray())
    End Sub

End Class
