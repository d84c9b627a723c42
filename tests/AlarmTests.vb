Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' The alarm history screen as frmMain opens it (frmAlarm, with frmWarn and frmTroubleShooting)
''' with the unit stand-in, and the conversions of the alarm records.
''' </summary>
Public Class AlarmTests

    ''' <summary>
    ''' Public and non-public, instance and static members, so reflection also finds protected
    ''' members such as Control.OnClick and static fields such as the one read from the X11 driver
    ''' below.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    ''' <summary>
    ''' Runs action once on the first visible form of type T (and of that class name, if given),
    ''' from a timer, so inside the modal loop that shows it; an exception goes to failures.
    ''' </summary>
    Private Shared Sub WhenShown(Of T As Form)(action As Action(Of T), Optional className As String = Nothing, Optional failures As List(Of Exception) = Nothing)
        ' A Windows Forms timer ticks on the UI thread, also while a modal ShowDialog loop runs,
        ' so polling every 100 ms reaches a form whose opening call has not yet returned.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick,
            Sub()
                ' With className the match is on the simple type name. With no visible match the
                ' tick just returns and polling goes on, so a form that never shows leaves the
                ' timer running.
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (className Is Nothing OrElse x.GetType().Name = className))
                If f Is Nothing Then Return
                ' The timer is disposed before the action runs. Otherwise a message loop the
                ' action enters, such as a click that opens another dialog, could tick it again
                ' and run the action a second time.
                tmr.Dispose()
                Try
                    action(f)
                Catch ex As Exception When failures IsNot Nothing
                    failures.Add(ex)
                End Try
            End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Opens the alarm screen with frmMain's button (the unit stand-in is on COM1), runs job on it
    ''' and closes it. Returns the texts of the message boxes (answered with answers, else OK).
    ''' </summary>
    Friend Shared Function OnAlarmScreen(job As Action(Of frmAlarm), ParamArray answers() As DialogResult) As List(Of String)
        ' Exceptions from the job are raised inside the alarm form's message loop. They are
        ' collected here and rethrown after the main window has been closed, so a failing job
        ' still cleans up.
        Dim failures As New List(Of Exception)
        Dim ran As Boolean
        ' The closer answers each message box with the next of answers, OK once they run out, and
        ' records its text.
        Using closer As New DialogCloser(answers:=answers)
            Dim main As frmMain = FrmMainTests.StartMain()
            ' Registered before the click, so the handler is already polling when cmdAlarm opens
            ' the alarm screen, and the job runs inside that screen's loop.
            WhenShown(Of frmAlarm)(Sub(f)
                                       ran = True
                                       Try
                                           job(f)
                                       Finally
                                           ' Closing in Finally ends the alarm screen even when
                                           ' the job throws, so PerformClick returns and the test
                                           ' cannot hang there.
                                           f.Close()
                                       End Try
                                   End Sub, failures:=failures)
            main.cmdAlarm.PerformClick()
            ' Read before CloseMain: the main window must be visible again once the alarm screen
            ' has closed.
            Dim shown As Boolean = main.Visible
            FrmMainTests.CloseMain(main)
            ' Only the first collected failure is rethrown, as the inner exception.
            If failures.Count > 0 Then Throw New Exception("the job failed", failures(0))
            ' ran is False when the alarm screen never became visible, and shown is False when the
            ' main window did not come back.
            Assert.True(ran And shown)
            Return closer.Texts
        End Using
    End Function

    ''' <summary>The values of one column of a grid, as text, from row 1 on.</summary>
    Friend Shared Function Column(grid As DataGridView, col As Integer) As String()
        ' Row 0 is skipped, so a grid of 5 rows gives the values of rows 1 to 4. With no rows at
        ' all the count is -1 and Enumerable.Range throws.
        Return Enumerable.Range(1, grid.RowCount - 1).Select(Function(r) CStr(grid(col, r).Value)).ToArray()
    End Function

    ''' <summary>The lines of the newest sheet file the Excel stand-in wrote whose name ends so.</summary>
    Private Shared Function ExcelSheet(nameEnd As String) As String()
        Dim dir As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "HybridWinExcel"))
        ' The file with the latest write time is taken, so sheets left by earlier runs in the same
        ' folder do not count; Last throws when no file matches the pattern.
        Return File.ReadAllLines(dir.GetFiles("*" & nameEnd).OrderBy(Function(f) f.LastWriteTimeUtc).Last().FullName)
    End Function

    <Theory>
    <InlineData("--family sut", "E01 Overcurrent|E03 Undervoltage|E19 Motor step-out|E00 No alarm", "E01", "1234", "1224", "")>
    <InlineData("--family eco --rom EH000001", "E01 Overcurrent|E03 Undervoltage|E05 Motor overheat|E00 No alarm", "E01", "234", "224", "")>
    <InlineData("--family akz", "22 Oil temperature high|26 Inlet oil sensor error|49 Fan motor error|00 No alarm", "22", "1234", "1224", "F5 Condensation warning|C4 Filter clogged|00 No alarm")>
    Public Sub ReadShowsTheHistoryWithNamesFromTheDefinitions(unitOptions As String, names As String, firstCode As String, powerOnCount As String, recordCount As String, warnings As String)
        UseProfile()
        Using unit As New UnitLink("start", unitOptions)
            OnAlarmScreen(Sub(f)
                              ' The history area stays hidden until a read has filled it.
                              Assert.False(f.frmAlarmHistory.Visible)
                              f.cmdRead.PerformClick()
                              Assert.True(f.frmAlarmHistory.Visible And f.frmAlmName.Visible And f.cmdSave.Visible)
                              Assert.Equal(names.Split("|"c), Column(f.flxAlarmName, 1).Take(4))
                              ' record 1: code, power-on count and running time (40 h of running, 1 h before the start)
                              Dim record1 As String() = Column(f.flxAlarmInfo, 3)
                              Assert.Equal(firstCode, record1(0))
                              ' Without warnings the count and the running time are at rows 1 and
                              ' 13 of record 1. The layout with warnings puts them at rows 18 and
                              ' 19 and shows the time without seconds.
                              If warnings = "" Then Assert.Equal({recordCount, "39h54m00s"}, {record1(1), record1(13)})
                              If warnings <> "" Then Assert.Equal({recordCount, "39h54m"}, {record1(18), record1(19)})
                              ' record 4 holds no alarm
                              Assert.Equal({"Normal", "No Data"}, Column(f.flxAlarmInfo, 6).Take(2))
                              ' The grid indexer takes the column first and then the row: column 1
                              ' of row 1.
                              Assert.Equal(powerOnCount, f.flxPresentInfo(1, 1).Value)
                              Dim warn As frmWarn = Application.OpenForms.OfType(Of frmWarn)().FirstOrDefault(Function(w) w.Visible)
                              ' The warning window is open after the read exactly when the data
                              ' row lists warnings.
                              Assert.Equal(warnings <> "", warn IsNot Nothing)
                              If warn Is Nothing Then Return
                              Assert.Equal(warnings.Split("|"c), Column(warn.flxWarnName, 1).Take(3))
                              ' Rows 1 to 3 of column 3 of the warning information grid, the first
                              ' warning record.
                              Assert.Equal({"F5", "1.2", "2876.4"}, Column(warn.flxWarnInfo, 3).Take(3))
                              Assert.Equal("Normal", warn.flxWarnInfo(5, 1).Value)
                          End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ReadWithoutAnswerLeavesTheScreenUsable()
        UseProfile()
        ' In "nounit" mode nothing answers on the port, so the read ends in a time-out.
        Using unit As New UnitLink("nounit")
            Dim texts As List(Of String) = OnAlarmScreen(Sub(f)
                                                             f.cmdRead.PerformClick()
                                                             Assert.True(f.Enabled)
                                                             Assert.False(f.frmAlarmHistory.Visible Or f.cmdSave.Visible)
                                                         End Sub)
            ' Exactly one message box, so the failed read reports once and asks nothing more.
            Assert.Equal({"Communication timeout."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub AlarmNameOpensTroubleShootingWithItsPages()
        UseProfile()
        ' Filled inside the troubleshooting window's loop and checked after every window has
        ' closed.
        Dim pages As New List(Of String)
        Using unit As New UnitLink("start", "--family sut")
            OnAlarmScreen(Sub(f)
                              f.cmdRead.PerformClick()
                              ' Registered before the click on the name grid, so the handler is
                              ' polling when the troubleshooting window opens.
                              WhenShown(Of frmTroubleShooting)(
                                  Sub(t)
                                      ' The first entry holds the title and detection text. The
                                      ' next three record the page number and texts on the first
                                      ' page, after cmdAdd and after cmdDec.
                                      pages.Add(t.txtTitle.Text & "|" & t.rtxtDetect.Text)
                                      pages.Add(t._txtNumber_0.Text & "|" & t._rTxtCause_0.Text & "|" & t._rTxtStep_0.Text & "|" & t._rTxtCause_1.Text)
                                      t.cmdAdd.PerformClick()
                                      pages.Add(t._txtNumber_0.Text & "|" & t._rTxtCause_0.Text & "|" & t._rTxtStep_0.Text & "|" & t._rTxtCause_1.Text)
                                      t.cmdDec.PerformClick()
                                      pages.Add(t._txtNumber_0.Text & "|" & t._rTxtCause_0.Text)
                                      ' Closing here hands control back to the alarm screen, whose
                                      ' job then ends and closes it.
                                      t.Close()
                                  End Sub)
                              ' The click handler is given row 1 of the name column as the current
                              ' cell before the click is raised.
                              f.flxAlarmName.CurrentCell = f.flxAlarmName(1, 1)
                              ' DataGridView has no PerformClick and OnClick is protected, so
                              ' OnClick is invoked through reflection with the Hidden flags to
                              ' raise Click.
                              GetType(Control).GetMethod("OnClick", Hidden).Invoke(f.flxAlarmName, {EventArgs.Empty})
                          End Sub)
        End Using
        ' After cmdAdd the number box shows 6 and the second cause box is empty; cmdDec brings
        ' back page 1.
        Assert.Equal({"E01 Overcurrent|Motor current above the limit",
                      "1|Motor or wiring short|Check the motor wiring|Motor cable damaged",
                      "6|Pump seized|Check the pump|",
                      "1|Motor or wiring short"}, pages)
    End Sub

    <Fact>
    Public Sub HistoryIsSavedToExcelAndToCsv()
        UseProfile()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "alarm-history.csv")
        ' Deleting first makes the reads below see only what this run wrote; File.Delete does
        ' nothing when the file is absent.
        File.Delete(csv)
        Using unit As New UnitLink("start", "--family sut")
            OnAlarmScreen(Sub(f)
                              f.cmdRead.PerformClick()
                              f.cmdSave.PerformClick()
                              ' what cmdSave runs where Excel is not installed
                              AnswerFileDialog(csv)
                              f.WriteFlexGrid2Csv()
                          End Sub)
        End Using
        ' the name grid at B2, the present information at E2, the version at H2, the pump capacities at H4
        Dim sheet As String() = ExcelSheet("_Alarm.tsv")
        ' Lines are rows and tab-separated fields are columns, both counted from zero. So sheet(1)
        ' is row 2, field 0 is the empty column A and field 1 is column B.
        Assert.Equal({"", "No.", "Alarm name", "", "Item", "Value", "", "HYBRID-WIN:1.0.0"}, sheet(1).Split(CChar(vbTab)).Take(8))
        Assert.Equal({"", "1.", "E01 Overcurrent", "", "Power-on count", "1234"}, sheet(2).Split(CChar(vbTab)).Take(6))
        Assert.Contains("Pump capacity (L)" & vbTab & "44 [cc/rev]", sheet(3))
        Assert.Contains("Pump capacity (H)" & vbTab & "27.8 [cc/rev]", sheet(4))
        ' sheet(14) is row 15, where the record table starts with the record number, the kind, "-"
        ' and the codes of the records.
        Assert.StartsWith(vbTab & "1" & vbTab & "Alarm" & vbTab & "-" & vbTab & "E01" & vbTab & "E03", sheet(14))
        Dim lines As String() = File.ReadAllLines(csv)
        ' In the CSV, texts are quoted and joined by commas, while the record number below stays
        ' unquoted.
        Assert.Contains("""1."",""E01 Overcurrent""", lines)
        Assert.Contains("""Pump capacity (L)"",""44 [cc/rev]""", lines)
        Assert.Contains(lines, Function(l) l.StartsWith("1,""Alarm"",""-"",""E01"",""E03"",""E19"",""Normal"""))
    End Sub

    <Fact>
    Public Sub AlarmClearEmptiesTheHistoryOfAnAkzUnit()
        UseProfile()
        Using unit As New UnitLink("start", "--family akz")
            Dim texts As List(Of String) = OnAlarmScreen(
                Sub(f)
                    f.cmdRead.PerformClick()
                    ' The AKZ family is offered the clear button after a read.
                    Assert.True(f.cmdAlarmClr.Visible)
                    Assert.Equal("22 Oil temperature high", f.flxAlarmName(1, 1).Value)
                    ' The Yes answer passed to OnAlarmScreen confirms the erase question; the
                    ' second message box reports the result.
                    f.cmdAlarmClr.PerformClick()
                    f.cmdRead.PerformClick()
                    ' Reading again shows that the unit itself was emptied, not only the grids.
                    Assert.All(Column(f.flxAlarmName, 1), Sub(n) Assert.Equal("00 No alarm", n))
                    ' Range(3, 10) gives columns 3 to 12 of row 1.
                    Assert.All(Enumerable.Range(3, 10), Sub(c) Assert.Equal("Normal", f.flxAlarmInfo(c, 1).Value))
                    ' Single also proves that the second read reused the one warning window rather
                    ' than opening another.
                    Assert.Equal("Normal", Application.OpenForms.OfType(Of frmWarn)().Single().flxWarnInfo(3, 1).Value)
                End Sub, DialogResult.Yes)
            Assert.Equal({"Erase the alarm history in the unit?", "The alarm history was erased."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub AlarmMeasurementDataIsSavedToCsvAndToExcelWithCharts()
        UseProfile()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "alarm-mea.csv")
        Using unit As New UnitLink("start", "--family sut")
            OnAlarmScreen(Sub(f)
                              f.cmdRead.PerformClick()
                              ' _optExcel_0 selects the CSV output and _optExcel_1 the Excel
                              ' output, as the files checked below show.
                              f._optExcel_0.Checked = True
                              ' Each record's number goes before the extension of the chosen name,
                              ' so alarm-mea.csv becomes alarm-mea1.csv up to alarm-mea10.csv.
                              AnswerFileDialog(csv)
                              f.cmdReadMeaData.PerformClick()
                              f._optExcel_1.Checked = True
                              f.cmdReadMeaData.PerformClick()
                          End Sub)
        End Using
        ' one file per record: unit information, the record's settings, then 250 samples
        Dim lines As String() = File.ReadAllLines(Path.Combine(Path.GetTempPath(), "alarm-mea1.csv"))
        Assert.Equal("Alarm: E01 Overcurrent", lines(4))
        Assert.Equal("SamplingTime[ms]: 10", lines(6))
        Assert.StartsWith("Time[ms],3:Rotation speed[min-1]", lines(11))
        ' Twelve lines end with the column header at index 11, followed by the 250 samples.
        Assert.Equal(12 + 250, lines.Length)
        ' With the samples 10 ms apart starting at 0, sample 250 is at 249 × 10 = 2490 ms.
        Assert.StartsWith("2490,", lines.Last())
        ' Ten records give ten files; the last one only has to exist.
        Assert.True(File.Exists(Path.Combine(Path.GetTempPath(), "alarm-mea10.csv")))
        ' one sheet per record, its data from A13 and a chart of the eight series
        Dim sheet As String() = ExcelSheet("_1..tsv")
        Assert.Equal("Alarm: E01 Overcurrent", sheet(4).Trim())
        Assert.StartsWith("#chart" & vbTab & "title=Graph", sheet.First(Function(l) l.StartsWith("#chart")))
        ' One #series line per plotted series, eight in all.
        Assert.Equal(8, sheet.Count(Function(l) l.StartsWith("#series")))
    End Sub

    ''' <summary>
    ''' Two models whose drive information is read with different block and page commands.
    ''' </summary>
    <Theory>
    <InlineData("EY040001", "RE0290", "RE0291")>
    <InlineData("EY100001", "RE0326", "RE0327")>
    Public Sub DriveInformationIsReadFromTheModelsAddressesToCsvAndToExcel(rom As String, blockCommand As String, pageCommand As String)
        UseProfile()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "drive-" & rom & ".csv")
        File.Delete(csv)
        Using unit As New UnitLink("start", "--family sut --rom " & rom)
            OnAlarmScreen(Sub(f)
                              f.cmdRead.PerformClick()
                              f._optExcel_0.Checked = True
                              AnswerFileDialog(csv)
                              f.cmdReadDriveInfo.PerformClick()
                              f._optExcel_1.Checked = True
                              f.cmdReadDriveInfo.PerformClick()
                          End Sub)
            Dim journal As String() = unit.JournalLines()
            ' The CSV read and the Excel read together sent four of these requests, counting
            ' either command.
            Assert.Equal(4, journal.Count(Function(l) l.EndsWith("SUT """ & blockCommand & """") Or l.EndsWith("SUT """ & pageCommand & """")))
        End Using
        ' 4 lines of unit information, 5 empty setting lines, the names, then 16 x 16 + 4 x 16 flash
        ' records and 3 EEPROM records: hours, speed, motor and fin temperature, power count
        Dim lines As String() = File.ReadAllLines(csv)
        ' Index 9 comes after 4 lines of unit information and 5 empty setting lines.
        Assert.Equal("Drive time[h],Average speed[min-1],Motor thermo temp.[deg.],Fin thermo temp.[deg.],Power number[times]", lines(9))
        Assert.Equal({"1,1200,40,35,1", "2,1237,41,38,1"}, lines.Skip(10).Take(2))
        ' 256 + 64 flash records and 3 EEPROM records give 323 data lines after the 10 header
        ' lines.
        Assert.Equal(10 + 323, lines.Length)
        ' Records are numbered from 1, so the last line starts with 323.
        Assert.StartsWith("323,", lines.Last())
        Dim sheet As String() = ExcelSheet("_Read drive information.tsv")
        ' Row 14 of the sheet holds record 1.
        Assert.Equal("1" & vbTab & "1200" & vbTab & "40" & vbTab & "35" & vbTab & "1", sheet(13))
        ' The axis line titled time[h] shows that the sheet carries a chart.
        Assert.Contains(sheet, Function(l) l.StartsWith("#axis" & vbTab & "type=1" & vbTab & "group=1" & vbTab & "title=time[h]"))
    End Sub

    ''' <summary>
    ''' Declare binds these to Xlib, so the tests using them need an X display. XOpenDisplay with
    ''' IntPtr.Zero connects to the display named by DISPLAY.
    ''' </summary>
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (d As IntPtr) As IntPtr
    Private Declare Function XCreateSimpleWindow Lib "libX11.so.6" (d As IntPtr, parent As IntPtr, x As Integer, y As Integer, w As Integer, h As Integer, border As Integer, borderColor As IntPtr, background As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11.so.6" (d As IntPtr, name As String, onlyIfExists As Integer) As IntPtr
    Private Declare Function XConvertSelection Lib "libX11.so.6" (d As IntPtr, selection As IntPtr, target As IntPtr, prop As IntPtr, requestor As IntPtr, time As IntPtr) As Integer
    Private Declare Function XCheckTypedWindowEvent Lib "libX11.so.6" (d As IntPtr, w As IntPtr, type As Integer, ev As IntPtr) As Integer
    Private Declare Function XGetWindowProperty Lib "libX11.so.6" (d As IntPtr, w As IntPtr, prop As IntPtr, offset As IntPtr, length As IntPtr, delete As Integer, type As IntPtr, ByRef actualType As IntPtr, ByRef format As Integer, ByRef items As IntPtr, ByRef after As IntPtr, ByRef data As IntPtr) As Integer
    Private Declare Function XWarpPointer Lib "libX11.so.6" (d As IntPtr, src As IntPtr, dest As IntPtr, srcX As Integer, srcY As Integer, srcW As Integer, srcH As Integer, x As Integer, y As Integer) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (d As IntPtr) As Integer

    ''' <summary>Puts the X pointer at a point of the screen.</summary>
    Private Shared Sub MovePointer(p As Point)
        Dim d As IntPtr = XOpenDisplay(IntPtr.Zero)
        ' With a source window of None and the root as destination, the pointer moves to p in
        ' absolute screen coordinates.
        XWarpPointer(d, IntPtr.Zero, XDefaultRootWindow(d), 0, 0, 0, 0, p.X, p.Y)
        ' Closing the connection also flushes the warp request to the server.
        XCloseDisplay(d)
    End Sub

    ''' <summary>The image another X program pastes (CLIPBOARD as image/png), Nothing when there is none.</summary>
    Private Shared Function XClipboardImage() As Bitmap
        Dim d As IntPtr = XOpenDisplay(IntPtr.Zero)
        ' A 1×1 unmapped window is the requestor; the selection owner writes the converted data to
        ' its PASTED property.
        Dim w As IntPtr = XCreateSimpleWindow(d, XDefaultRootWindow(d), 0, 0, 1, 1, 0, IntPtr.Zero, IntPtr.Zero)
        Dim prop As IntPtr = XInternAtom(d, "PASTED", 0)
        ' Buffer for the event record that XCheckTypedWindowEvent fills; its contents are not
        ' read.
        Dim ev As IntPtr = Marshal.AllocHGlobal(192)
        Try
            ' The CLIPBOARD owner is asked for image/png data, with a time of 0 (CurrentTime).
            XConvertSelection(d, XInternAtom(d, "CLIPBOARD", 0), XInternAtom(d, "image/png", 0), prop, w, IntPtr.Zero)
            Dim sw As Stopwatch = Stopwatch.StartNew()
            ' A non-blocking check, polled every 10 ms. After 5 seconds without a reply the
            ' function returns Nothing.
            While XCheckTypedWindowEvent(d, w, 31, ev) = 0      ' SelectionNotify
                If sw.ElapsedMilliseconds > 5000 Then Return Nothing
                Threading.Thread.Sleep(10)
            End While
            Dim type, items, after, data As IntPtr, format As Integer
            ' A delete flag of 1 removes the property after reading, and type 0 (AnyPropertyType)
            ' accepts any stored type. A length of 1 << 24 in 32-bit units asks for up to 64 MiB
            ' at once.
            XGetWindowProperty(d, w, prop, IntPtr.Zero, New IntPtr(1 << 24), 1, IntPtr.Zero, type, format, items, after, data)
            ' No items means the owner stored nothing, for example when it refused the conversion.
            If items = IntPtr.Zero Then Return Nothing
            ' items is used as a byte count, which holds for data of 8-bit format such as PNG
            ' bytes.
            Dim bytes(items.ToInt32() - 1) As Byte
            Marshal.Copy(data, bytes, 0, bytes.Length)
            Return New Bitmap(New MemoryStream(bytes))
        Finally
            ' Runs on every exit, the time-out return included.
            Marshal.FreeHGlobal(ev)
            XCloseDisplay(d)
        End Try
    End Function

    <Fact>
    Public Sub ScreenCopyPutsTheWindowImageOnTheClipboard()
        UseProfile()
        Using unit As New UnitLink("start", "--family sut")
            OnAlarmScreen(Sub(f)
                              f.cmdRead.PerformClick()
                              ' Clearing first keeps an older clipboard image from passing the
                              ' checks.
                              Clipboard.Clear()
                              f.cmdCopyScreen.PerformClick()
                              ' Mono keeps the image (and cannot hand it to other X programs)
                              Dim data As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Clipboard", Hidden).GetValue(Nothing)
                              Dim image As Bitmap = CType(data.GetType().GetMethod("GetImage", Hidden).Invoke(data, Nothing), Bitmap)
                              ' The copy covers the client area only, so its size equals
                              ' ClientSize.
                              Assert.Equal(f.ClientSize, image.Size)
                              ' the name grid's first name cell is white, the form around it is not
                              Dim cell As Point = f.PointToClient(f.flxAlarmName.PointToScreen(New Point(240, 22)))
                              Assert.Equal(Color.White.ToArgb(), image.GetPixel(cell.X, cell.Y).ToArgb())
                              ' Pixel 5,5 lies on the form's background outside the grid.
                              Assert.NotEqual(Color.White.ToArgb(), image.GetPixel(5, 5).ToArgb())
                          End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WarningWindowIsSavedAndCopiedForOtherPrograms()
        UseProfile()
        Dim copy As Bitmap = Nothing
        Dim size As Size
        Using unit As New UnitLink("start", "--family akz")
            OnAlarmScreen(Sub(f)
                              f.cmdRead.PerformClick()
                              Dim warn As frmWarn = Application.OpenForms.OfType(Of frmWarn)().Single()
                              warn.cmdSave.PerformClick()
                              ' Print Screen takes the active window: the one under the pointer
                              MovePointer(warn.cmdCopyScreen.PointToScreen(New Point(5, 5)))
                              ' Gives the window system time to move the pointer before the copy.
                              Pump(200)
                              warn.cmdCopyScreen.PerformClick()
                              copy = XClipboardImage()
                              size = warn.ClientSize
                          End Sub)
        End Using
        ' The image read from the X clipboard has the warning window's client size.
        Assert.Equal(size, copy.Size)
        Dim sheet As String() = ExcelSheet("_Sheet2.tsv")
        Assert.Equal({"", "No.", "Warning name"}, sheet(1).Split(CChar(vbTab)).Take(3))
        Assert.Equal({"", "1.", "F5 Condensation warning"}, sheet(2).Split(CChar(vbTab)).Take(3))
        ' Row 15 starts the warning record table, like the alarm sheet's.
        Assert.StartsWith(vbTab & "1" & vbTab & "Warning" & vbTab & "-" & vbTab & "F5" & vbTab & "C4" & vbTab & "Normal", sheet(14))
    End Sub

    ''' <summary>
    ''' Each row holds the comm type and app number, the ROM and revision, the reply values
    ''' separated by bars and the expected texts as index=text pairs.
    ''' </summary>
    <Theory>
    <InlineData(0S, 0S, "EX000001", "1F00", "04B3|000C|03E8|007B|0019|0000|0000|00C8|015E|07D0|FFEC|0000", "0=3|1=E03|2=12|4=2.0|3=-20|13=1200|14=1h23m20s|15=1,951,200,000|16=54170h00m|17=20|18=35")>
    <InlineData(4S, 4S, "EY040001", "4000", "0013|000C|03E8|007B|0019|0000|0000|0000|0000|0000|0000|0000|0005|0000|0019|0000|0000|0000|0000|0000|0000|3039|0000|0000", "0=19|1=E19|2=5|13=1200|14=1h23m20s|15=1,951,200,000|21=2|23=345|24=12")>
    <InlineData(5S, 6S, "EY060001", "4000", "0003|000C|03E8|007B|0019|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|1234|0A1E|0000", "0=3|1=E03|28=18|29=52|30=10|31=30")>
    <InlineData(5S, 6S, "EY060001", "4000", "0003|000C|03E8|007B|0019|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|3138|0000|0000|0000|12F0|0A9E|0000", "23=600|24=12|28=18|29=240|30=10|31=158")>
    <InlineData(1S, 0S, "EH000001", "4900", "1203|12|1000|52000|1234|7|9", "0=3|1=E03|2=12|13=1200|14=1h23m20s|16=56000|17=4|18=210|3=7|19=9")>
    <InlineData(1S, 0S, "EH000001", "1200", "1203|12|1000", "0=3|2=12|14=1h23m20s|16=")>
    <InlineData(3S, 0S, "EX000001", "1F00", "0003|000C|03E8|007B|0019|0000|0000|0000|0000|9C40|FFEC|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000", "0=3|4=-25.5|5=-20")>
    <InlineData(2S, 9S, "SQ09xx03", "1200", "0016|FFEC|00C8|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0000|0A1E|0000|0000|0000|0000|0000|0205|0000", "0=22|1=22|2=-2.0|3=20.0|20=10h30m|26=2m5s")>
    Public Sub RecordsAreTurnedIntoTheTextsOfEachFamily(commType As Short, app As Short, rom As String, rev As String, replies As String, expected As String)
        ' The conversion runs with these globals, so they are set before frmAlarm is created.
        LoadMainStrings()
        CommonLib.giCommType = commType
        CommonLib.giCrAppNum = app
        CommonLib.gsCrRomType = rom
        CommonLib.gsCrRevType = rev
        ' the value each reader keeps of a reply: hex words (SUT AR, AKZ RE), decimal (ECO RA)
        Dim words As Integer() = replies.Split("|"c).Select(Function(r) CInt(If(commType = 1, Val(r), Val("&H" & r)))).ToArray()
        Using f As New frmAlarm()
            Dim texts As String() = f.convAlarmInfo(words, 0S)
            For Each pair As String In expected.Split("|"c)
                Dim i As Integer = CInt(pair.Split("="c)(0))
                ' A text of Nothing counts as "", so "16=" requires text 16 to be empty or absent.
                ' The expected value is everything after the first "=", so it may hold commas.
                Assert.Equal(pair.Substring(pair.IndexOf("="c) + 1), If(texts(i), ""))
            Next
        End Using
    End Sub

End Class
