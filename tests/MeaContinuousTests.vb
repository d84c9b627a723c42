Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' frmMeaContinuous (waveform display) as frmMain's "Waveform display" opens it, with the unit
''' stand-in: communication start, the measurement drawn on the chart, the view controls, the
''' trigger capture, saving, End, and the rules under them.
''' </summary>
Public Class MeaContinuousTests

    ''' <summary>
    ''' Opens frmMeaContinuous from frmMain and, once it shows, runs the steps that build gives
    ''' (each asked every 100 ms until it returns True, also while a measurement runs), then End;
    ''' returns the texts of the message boxes.
    ''' </summary>
    Private Shared Function RunDisplay(unitMode As String, family As String, build As Func(Of frmMeaContinuous, UnitLink, Func(Of Boolean)())) As List(Of String)
        ' done lets only the first frmMeaContinuous shown run the steps. Later forms, and other
        ' dialogs passed to the callback, are ignored.
        Dim done As Boolean
        ' StepError is reset so that an error left over from an earlier test cannot fail this one.
        MeasureTests.StepError = Nothing
        ' Without a family, no arguments are given for the unit.
        Using unit As New UnitLink(unitMode, If(family Is Nothing, New String() {}, {"--family " & family})),
              closer As New DialogCloser(Sub(f As Form)
                                             If done OrElse Not TypeOf f Is frmMeaContinuous Then Return
                                             done = True
                                             Dim m As frmMeaContinuous = CType(f, frmMeaContinuous)
                                             Try
                                                 ' a failed step stops a running measurement
                                                 Dim finished As Func(Of Boolean) = MeasureTests.Steps(Sub() If Not m.cmdEnd.Enabled Then m.cmdMeasureContinue.PerformClick(), build(m, unit))
                                                 Dim sw As Stopwatch = Stopwatch.StartNew()
                                                 ' The steps are polled every 50 ms of message
                                                 ' pumping, for at most 60 seconds. finished is
                                                 ' called once more after the loop, to tell a timeout
                                                 ' apart from the last step completing.
                                                 Do Until finished() OrElse sw.ElapsedMilliseconds > 60000
                                                     Pump(50)
                                                 Loop
                                                 If Not finished() Then Throw New TimeoutException("steps not done")
                                             Catch ex As Exception
                                                 MeasureTests.StepError = ex
                                             End Try
                                             ' End is clicked even after a failure, so the display
                                             ' closes and control returns to frmMain.
                                             m.cmdEnd.PerformClick()
                                         End Sub)
            Dim main As frmMain = FrmMainTests.StartMain()
            ' The click returns only after the display has ended. Because of that, done and
            ' StepError already hold their final values on the next lines.
            main.cmdMeaDisp.PerformClick()
            If MeasureTests.StepError IsNot Nothing Then Throw New InvalidOperationException("a step failed", MeasureTests.StepError)
            Assert.True(done)
            ' After End, the main window is visible again.
            Assert.True(main.Visible)
            FrmMainTests.CloseMain(main)
            Return closer.Texts
        End Using
    End Function

    ''' <summary>A step that does something once and is done.</summary>
    Private Shared Function Act(action As Action) As Func(Of Boolean)
        ' The action runs on the first call, and the step is then done.
        Return Function()
                   action()
                   Return True
               End Function
    End Function

    ''' <summary>Steps: communication start, then the channels 1 and 2 shown with these items.</summary>
    Private Shared Function Connect(f As frmMeaContinuous, item0 As Integer, item1 As Integer) As Func(Of Boolean)
        ' Communication start comes before the channels are chosen, because the item lists are
        ' read only after it. Item indexes follow the list
        ' "00:None|01:Pressure|02:Flow|03:Speed|04:Current".
        Return Act(Sub()
                       f.cmdRcvPara.PerformClick()
                       f._chkData_0.Checked = True
                       f._chkData_1.Checked = True
                       f._cmbselect_4.SelectedIndex = item0
                       f._cmbselect_5.SelectedIndex = item1
                   End Sub)
    End Function

    ''' <summary>Steps: a measurement started with the button (it runs inside the click), stopped with the second click once rows rows are drawn.</summary>
    Private Shared Function Measure(f As frmMeaContinuous, rows As Integer) As Func(Of Boolean)()
        ' BeginInvoke lets this step return while the measurement runs inside the click. A direct
        ' PerformClick would hold the polling loop until the measurement ended.
        Return {Act(Sub() f.BeginInvoke(Sub() f.cmdMeasureContinue.PerformClick())),
                Function()
                    ' _stbMain_3 shows the number of rows drawn and is empty before the first rows
                    ' arrive. The second click is made only once at least rows rows are drawn.
                    If f._stbMain_3.Text = "" OrElse CInt(f._stbMain_3.Text) < rows Then Return False
                    f.cmdMeasureContinue.PerformClick()
                    Return True
                End Function,
                Function() f.cmdEnd.Enabled}
    End Function

    ''' <summary>The points of a chart series (the stand-in keeps them in X and Y).</summary>
    Private Shared Function Points(f As frmMeaContinuous, n As Integer) As (X As List(Of Double), Y As List(Of Double))
        Dim pts As Object = f.ChartC.Series(n).Points
        ' Non-public instance fields named X and Y are read by reflection from the series' point
        ' collection object.
        Dim field As Func(Of String, List(Of Double)) = Function(name) CType(pts.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(pts), List(Of Double))
        Return (field("X"), field("Y"))
    End Function

    Private Shared Sub Raise(control As Control, method As String, e As EventArgs)
        ' The overload is chosen by the exact runtime type of e. A MouseEventArgs therefore
        ' reaches the MouseEventArgs version of the handler.
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    <Fact>
    Public Sub CommStartListsTheChannelsOfTheUnitsDefinition()
        ' With this RomType, Data1=2 brings item 2 back on the second channel, while the first
        ' channel shows None.
        File.AppendAllLines(UseProfile(), {"RomType=EY040001", "Data1=2"})
        Dim items As String = Nothing, chosen As String = Nothing, units As String = Nothing, canMeasure As Boolean
        RunDisplay("start", "sut", Function(f, unit) {
            Act(Sub()
                    ' Measuring is disabled before communication starts. After the start it is
                    ' enabled, and the start button is disabled. All three facts must hold for
                    ' canMeasure to end up True.
                    canMeasure = f.cmdMeasureContinue.Enabled
                    f.cmdRcvPara.PerformClick()
                    items = String.Join("|", f._cmbselect_4.Items.Cast(Of String)())
                    chosen = f._cmbselect_4.Text & "|" & f._cmbselect_5.Text
                    units = f._lblDataUnit_4.Text & f._lblDataUnit_5.Text
                    canMeasure = Not canMeasure And f.cmdMeasureContinue.Enabled And Not f.cmdRcvPara.Enabled
                End Sub)})
        Assert.Equal("00:None|01:Pressure|02:Flow|03:Speed|04:Current", items)
        ' the channel chosen last time on this controller type comes back
        Assert.Equal("00:None|02:Flow", chosen)
        ' Each label shows the unit of its item: "[-]" for None and "[L/min]" for Flow.
        Assert.Equal("[-][L/min]", units)
        Assert.True(canMeasure)
    End Sub

    <Fact>
    Public Sub MeasurementIsDrawnUntilTheSecondClick()
        UseProfile()
        Dim pressure, flow As (X As List(Of Double), Y As List(Of Double)), rows As Integer, value As String = Nothing
        pressure = (Nothing, Nothing) : flow = pressure
        Dim journal As String() = Nothing
        ' Pressure goes on channel 1 and Flow on channel 2. At least 128 rows are measured, and
        ' then the results are captured.
        RunDisplay("start", "sut", Function(f, unit) New Func(Of Boolean)() {Connect(f, 1, 2)}.Concat(Measure(f, 128)).Concat({
            Act(Sub()
                    pressure = Points(f, 0)
                    flow = Points(f, 1)
                    rows = CInt(f._stbMain_3.Text)
                    value = f._lblValue_4.Text
                    journal = unit.JournalLines()
                End Sub)}).ToArray())
        ' Rows arrive in blocks of 64, so a stop after at least 128 rows gives 128, 192 and so on.
        Assert.True(rows >= 128 AndAlso rows Mod 64 = 0, "rows " & rows)
        Assert.Equal(rows, pressure.X.Count)
        Assert.Equal(rows, flow.X.Count)
        For i As Integer = 1 To rows - 1
            ' Time grows by 10 per row, the 10 ms sampling time. For example, 128 rows end at
            ' 1270.
            Assert.Equal(pressure.X(i - 1) + 10, pressure.X(i))
            Assert.InRange(pressure.Y(i), 5.0, 15.0)
            ' Flow rises by 0.1 each row unless it has just started again from below 0.2.
            Assert.True(Math.Round(flow.Y(i) - flow.Y(i - 1), 1) = 0.1 OrElse flow.Y(i) < 0.2)
        Next
        ' The value label shows the last drawn pressure point in its CStr form.
        Assert.Equal(CStr(pressure.Y(rows - 1)), value)
        ' the stop went to the unit, and the blocks came to this form
        Assert.Contains(journal, Function(l) l.EndsWith("SUT ""MS1"""))
        Assert.Contains(journal, Function(l) l.EndsWith("SUT ""SC00010"""))
    End Sub

    <Fact>
    Public Sub ZoomRangeSelectAndFullScaleChangeTheView()
        UseProfile()
        Dim views As New List(Of String)
        ' An axis minimum or maximum of NaN is the chart's automatic range. The assertions use NaN
        ' to mean "not zoomed".
        Dim view As Func(Of frmMeaContinuous, String) = Function(f)
                                                            Dim a As ChartArea = f.ChartC.ChartAreas(0)
                                                            Return String.Join(" ", a.AxisX.Minimum, a.AxisX.Maximum, a.AxisY.Minimum, a.AxisY.Maximum)
                                                        End Function
        Dim last, yMin, yMax As Double, fullScale As String = Nothing, plotWidth As Integer
        RunDisplay("start", "sut", Function(f, unit) New Func(Of Boolean)() {Connect(f, 2, 0)}.Concat(Measure(f, 128)).Concat({
            Act(Sub()
                    last = Points(f, 0).X.Last()
                    yMin = Points(f, 0).Y.Min()
                    yMax = Points(f, 0).Y.Max()
                    ' Horizontal zoom in halves the range around its centre. With last = 1270,
                    ' this gives 317.5 to 952.5.
                    f.btnZoomInH.PerformClick()
                    views.Add(view(f))
                    ' The first zoom out only undoes the zoom in. The second would go past the
                    ' measured range, so both ends go back to automatic.
                    f.btnZoomOutH.PerformClick()
                    f.btnZoomOutH.PerformClick()
                    views.Add(view(f))
                    ' Vertical zoom in keeps the centre c = (min + max) / 2 and a half height of
                    ' (max - min) / 4.
                    f.btnZoomInV.PerformClick()
                    views.Add(view(f))
                    f.btnZoomOutV.PerformClick()
                    ' range select: from a quarter to the middle of the plot area (60 to width - 20 px)
                    f.chkZoomRangeSel.Checked = True
                    ' The plot area runs from x = 60 to Width - 20, so it is Width - 80 pixels
                    ' wide.
                    plotWidth = f.ChartC.Width - 80
                    ' The drag goes from a quarter to half of the plot width. The mouse up ends
                    ' the range selection.
                    Raise(f.ChartC, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 60 + plotWidth \ 4, 100, 0))
                    Raise(f.ChartC, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 60 + plotWidth \ 2, 100, 0))
                    views.Add(view(f) & " " & f.chkZoomRangeSel.Checked)
                    f._vsbDataFS_0.Value = 31000
                    fullScale = String.Join(" ", f._lblVal_0.Text, f.lblDataCenter.Text, f.lblAxisSep.Text, view(f))
                End Sub)}).ToArray())
        Dim q As Double = last / 4
        Assert.Equal(String.Join(" ", q, 3 * q, Double.NaN, Double.NaN), views(0))
        ' zooming out past the measured range gives the automatic range again
        Assert.Equal(String.Join(" ", Double.NaN, Double.NaN, Double.NaN, Double.NaN), views(1))
        Dim c As Double = (yMin + yMax) / 2, h As Double = (yMax - yMin) / 4
        Assert.Equal(String.Join(" ", Double.NaN, Double.NaN, c - h, c + h), views(2))
        Dim sel As String() = views(3).Split(" "c)
        ' A pixel offset p maps to last * p / plotWidth. Integer division gives p, as it does for
        ' the mouse positions.
        Assert.Equal(last * (plotWidth \ 4) / plotWidth, CDbl(sel(0)), 6)
        Assert.Equal(last * (plotWidth \ 2) / plotWidth, CDbl(sel(1)), 6)
        ' Range select turns itself off after one selection.
        Assert.Equal("False", sel(4))
        ' full scale: bar at 31000 of 100 to 32000 gives 1100, half and a tenth a division, axis 0 to it
        Assert.Equal("1100 550 110 " & sel(0) & " " & sel(1) & " 0 1100", fullScale)
    End Sub

    <Fact>
    Public Sub ZoomStaysInTheMeasuredRange()
        UseProfile()
        Dim views As New List(Of String)
        Dim last As Double
        RunDisplay("start", "sut", Function(f, unit) New Func(Of Boolean)() {Connect(f, 2, 0)}.Concat(Measure(f, 64)).Concat({
            Act(Sub()
                    Dim x As Axis = f.ChartC.ChartAreas(0).AxisX
                    last = Points(f, 0).X.Last()
                    ' zooming out of the whole range keeps it automatic
                    f.btnZoomOutH.PerformClick()
                    views.Add(x.Minimum & " " & x.Maximum)
                    ' a range dragged past the end ends at the last time
                    f.chkZoomRangeSel.Checked = True
                    ' The drag starts just inside the right edge of the plot and ends far outside
                    ' the chart.
                    Raise(f.ChartC, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, f.ChartC.Width - 21, 100, 0))
                    Raise(f.ChartC, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, f.ChartC.Width + 200, 100, 0))
                    Dim dragStart As Double = x.Minimum
                    ' The end of the selection is clamped to the last measured time.
                    views.Add(CStr(x.Maximum))
                    ' zooming out around it: the start moves out, the end stays at the last time
                    f.btnZoomOutH.PerformClick()
                    ' Zooming out widens the start only, because the end is already at the last
                    ' measured time.
                    views.Add(CStr(x.Minimum < dragStart And x.Maximum = last))
                End Sub)}).ToArray())
        Assert.Equal(Double.NaN & " " & Double.NaN, views(0))
        Assert.Equal(CStr(last), views(1))
        Assert.Equal("True", views(2))
    End Sub

    <Fact>
    Public Sub ScaleButtonsRelabelThePQMonitor()
        UseProfile()
        Dim labels As New List(Of String)
        ' Each label is found by name anywhere in the form, and the first match is used.
        Dim text As Func(Of frmMeaContinuous, String) = Function(f) String.Join(",", {"Label30", "Label31", "_lblHome_0", "_lblHome_2", "_lblHome_8", "_lblHome_10", "_lblHome_18"}.Select(Function(n) f.Controls.Find(n, True)(0).Text))
        RunDisplay("nounit", Nothing, Function(f, unit) {
            Act(Sub()
                    labels.Add(text(f))
                    f.rBtnScale2.Checked = True
                    labels.Add(text(f))
                    f.rBtnScale1.Checked = True
                    labels.Add(text(f))
                End Sub)})
        ' Scale 2 doubles each nonzero label (5 to 10, 1 to 2, 4 to 8), zeros stay, and Scale 1
        ' brings back the first texts.
        Assert.Equal({"5,5,0,1,4,0,4", "10,10,0,2,8,0,8", "5,5,0,1,4,0,4"}, labels.ToArray())
    End Sub

    <Fact>
    Public Sub SamplingTimePreTriggerAndTriggerCapture()
        UseProfile()
        Dim pressure As (X As List(Of Double), Y As List(Of Double)) = (Nothing, Nothing), journal As String() = Nothing, sampling As String = Nothing
        Dim texts As List(Of String) = RunDisplay("start", "sut", Function(f, unit) {
            Connect(f, 1, 0),
            Act(Sub()
                    f.udcVal.Text = "500"
                    ' On losing focus, 500 is refused with the only message box of this test, and
                    ' the box shows 10.
                    Raise(f.udcVal, "OnLostFocus", EventArgs.Empty)
                    sampling = f.udcVal.Text
                    f.chkTrig1.Checked = True
                    f._udcTG_0.Value = 12D
                    f._cmbTDir_0.SelectedIndex = 1
                    ' Trigger 1 is set at 12 with direction index 1 and 25 percent before the
                    ' trigger.
                    f.udcPreTrig.Value = 25D
                    ' OnClick is raised on the pre-trigger box as well, so the typed value has
                    ' been taken in before the capture starts.
                    Raise(f.udcPreTrig, "OnClick", EventArgs.Empty)
                    ' The capture starts from the mouse up of cmdMeasure. It is posted with
                    ' BeginInvoke so that the step returns while the capture runs.
                    f.BeginInvoke(Sub() Raise(f.cmdMeasure, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
                End Sub),
            Function() f._stbMain_3.Text = "256" AndAlso f.cmdEnd.Enabled,
            Act(Sub()
                    pressure = Points(f, 0)
                    journal = unit.JournalLines()
                End Sub)})
        Assert.Equal(New String() {"Set the sampling time from 10 to 100 ms."}, texts.ToArray())
        Assert.Equal("10", sampling)
        ' rising through 12 MPa (level 120) with a quarter of the capture before it
        Assert.True(pressure.Y(63) < 12.0 AndAlso pressure.Y(64) >= 12.0, pressure.Y(63) & " " & pressure.Y(64))
        ' Row 64 at 10 ms a row gives 640.
        Assert.Equal(640.0, pressure.X(64))
        For Each c As String In {"TS000120", "TS011000", "TS400064", "SC00010", "MS0"}
            Assert.Contains(journal, Function(l) l.EndsWith("SUT """ & c & """"))
        Next
    End Sub

    <Fact>
    Public Sub MeasuredRowsAreSavedToCsvAndExcel()
        UseProfile()
        ' A fresh folder means that only this run's files are read.
        Dim dir As String = MeasureTests.NewFolder()
        Dim rows As Integer
        Dim texts As List(Of String) = RunDisplay("start", "sut", Function(f, unit) New Func(Of Boolean)() {Connect(f, 1, 2)}.Concat(Measure(f, 64)).Concat({
            Act(Sub()
                    rows = CInt(f._stbMain_3.Text)
                    f._optSaveFileType_1.Checked = True
                    ' The save folder does not exist, so the first save gives the first message.
                    f.txtSaveFolder.Text = Path.Combine(dir, "missing")
                    f.txtAutoName.Text = "wave"
                    f.cmdDataSave.PerformClick()
                    ' The folder button is posted because it opens a folder dialog. The next step
                    ' answers that dialog with dir.
                    f.BeginInvoke(Sub() f.cmdSetFolder.PerformClick())
                End Sub),
            Function() MeasureTests.ChooseFolder(dir),
            Act(Sub()
                    ' An empty name gives the second message. After that, the save with "wave"
                    ' writes the sheet and the CSV option writes wave.csv.
                    f.txtAutoName.Text = ""
                    f.cmdDataSave.PerformClick()
                    f.txtAutoName.Text = "wave"
                    f.cmdDataSave.PerformClick()
                    f._optSaveFileType_0.Checked = True
                    f.cmdDataSave.PerformClick()
                End Sub)}).ToArray())
        Assert.Equal(New String() {"The save folder does not exist.", "Enter a file name."}, texts.ToArray())
        Dim lines As String() = File.ReadAllLines(Path.Combine(dir, "wave.csv"))
        Assert.Equal("ROM:EY040001 REV:4000 SUM:61E8F3BC", lines(0))
        Assert.Contains("Type(0-Trig,1-Continue):1", lines)
        ' Rows parses the lines after this header with the given separator. Each row is the time
        ' followed by four channel values.
        Dim data As Double()() = MeasureTests.Rows(lines, "Time[ms],01:Pressure[MPa],02:Flow[L/min],00:None[-],00:None[-]", ","c)
        Assert.Equal(rows, data.Length)
        ' Pressure stays within 5 to 15, and the unused third channel is always 0.
        Assert.True(data.All(Function(r) r(1) >= 5 AndAlso r(1) <= 15 AndAlso r(3) = 0))
        ' The newest .tsv written under the temp folder HybridWinExcel that contains a time header
        ' is read as the sheet.
        Dim sheet As String() = Directory.GetFiles(Path.Combine(Path.GetTempPath(), "HybridWinExcel"), "*.tsv").OrderByDescending(Function(p) File.GetLastWriteTimeUtc(p)).
            Select(Function(p) File.ReadAllLines(p)).First(Function(l) l.Any(Function(x) x.StartsWith("Time[ms]")))
        Assert.Equal(data.Select(Function(r) r(1)), MeasureTests.Rows(sheet, "Time[ms]", ControlChars.Tab).Select(Function(r) r(1)))
        ' The chart source starts at A13 and ends 13 + rows down, so 64 rows give A13:E77.
        Assert.Contains(sheet, Function(l) l.StartsWith("#chart" & vbTab & "title=Graph" & vbTab & "type=73" & vbTab & "source=A13:E" & (13 + rows) & vbTab))
    End Sub

    <Fact>
    Public Sub EndShowsTheMainWindowAndTheSettingsComeBack()
        Dim ini As String = UseProfile()
        Dim back As String = Nothing
        RunDisplay("start", "sut", Function(f, unit) {
            Connect(f, 3, 0),
            Act(Sub()
                    f.txtSaveFolder.Text = "/tmp"
                    f.txtAutoName.Text = "keep"
                    f._optSaveFileType_1.Checked = True
                    f.udcVal.Value = 50D
                End Sub)})
        Assert.Equal("/tmp", ProfileValue(ini, "SaveFolder"))
        Assert.Equal("keep", ProfileValue(ini, "SaveFile"))
        ' FileType reads "False" while _optSaveFileType_1 is checked, and in the next run it comes
        ' back as that option checked.
        Assert.Equal("False", ProfileValue(ini, "FileType"))
        Assert.Equal("50", ProfileValue(ini, "SamplingTimeContinue"))
        ' The second display reads the saved settings back. Channel 1 gets item 3 (Speed), the one
        ' chosen in the first run.
        RunDisplay("start", "sut", Function(f, unit) {
            Act(Sub()
                    f.cmdRcvPara.PerformClick()
                    back = String.Join("|", f.txtSaveFolder.Text, f.txtAutoName.Text, f._optSaveFileType_1.Checked, f.udcVal.Value, f._cmbselect_4.Text)
                End Sub)})
        Assert.Equal("/tmp|keep|True|50|03:Speed", back)
    End Sub

    <Fact>
    Public Sub EachChannelIsConvertedWithItsItemAndScale()
        UseProfile()
        Dim raw, times10, speed As (X As List(Of Double), Y As List(Of Double)), values As String = Nothing
        raw = (Nothing, Nothing) : times10 = raw : speed = raw
        RunDisplay("start", "sut", Function(f, unit) New Func(Of Boolean)() {
            Connect(f, 1, 1),
            Act(Sub()
                    ' The third channel shows Speed. The second channel shows pressure at scale
                    ' index 2, which multiplies its values by ten.
                    f._chkData_2.Checked = True
                    f._cmbselect_6.SelectedIndex = 3
                    f._cmbScale_5.SelectedIndex = 2       ' x10
                End Sub)}.Concat(Measure(f, 64)).Concat({
            Act(Sub()
                    raw = Points(f, 0)
                    times10 = Points(f, 1)
                    speed = Points(f, 2)
                    values = f._lblValue_4.Text & " " & f._lblValue_5.Text & " " & f._lblDataUnit_6.Text
                End Sub)}).ToArray())
        For i As Integer = 0 To raw.Y.Count - 1
            ' pressure 0.1 MPa a count, shown ten times on the second channel; speed 1 min-1 a count
            Assert.Equal(Math.Round(raw.Y(i) * 10, 6), Math.Round(times10.Y(i), 6))
            Assert.InRange(speed.Y(i), 150.0, 450.0)
        Next
        Dim v As String() = values.Split(" "c)
        ' Both value labels show the same text even though the second channel is scaled, so the
        ' labels do not show the ten-fold value.
        Assert.Equal(v(0), v(1))
        Assert.Equal("[min-1]", v(2))
    End Sub

    <Theory>
    <InlineData("eco", "Continuous measurement is not available for this unit.")>
    <InlineData("akz", "No measurement definition for this unit." & vbCrLf & "Type:SQ09xx03-1200")>
    Public Sub OtherFamiliesAreRefusedWithTheProgramsMessage(family As String, message As String)
        UseProfile()
        Dim canMeasure As Boolean = True
        Dim texts As List(Of String) = RunDisplay("start", family, Function(f, unit) {
            Act(Sub()
                    f.cmdRcvPara.PerformClick()
                    canMeasure = f.cmdMeasureContinue.Enabled
                End Sub)})
        ' Each refused family gives exactly one message box, with the text given for that family.
        Assert.Equal(New String() {message}, texts.ToArray())
        ' After the refusal, the measure button stays disabled.
        Assert.False(canMeasure)
    End Sub

End Class
