Imports System.Reflection

''' <summary>
''' Waveform measurement 2 (frmStrage, the Oilcon logger) as frmMain's cmdStrageOilcon opens it,
''' with the AKZ unit stand-in, and the rules beneath its jobs.
''' </summary>
Public Class StrageTests

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Opens frmStrage from frmMain and runs the steps one after another on a timer while the
    ''' form's own loops run; a step that returns False is tried again on the next tick. The last
    ''' step leaves the form. A step that fails or a run over a minute ends the form with Exit.
    ''' </summary>
    Friend Shared Sub RunStrage(ParamArray steps() As Func(Of frmStrage, Boolean))
        Dim todo As New Queue(Of Func(Of frmStrage, Boolean))(steps)
        Dim failure As Exception = Nothing
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick,
                Sub()
                    Dim f As frmStrage = Application.OpenForms.OfType(Of frmStrage)().FirstOrDefault()
                    If f Is Nothing OrElse todo.Count = 0 Then Return
                    tmr.Stop()
                    Try
                        If sw.ElapsedMilliseconds > 60000 Then Throw New TimeoutException("step " & (steps.Length - todo.Count + 1) & " never came true")
                        If todo.Peek()(f) Then todo.Dequeue() : sw.Restart()
                    Catch ex As Exception
                        failure = ex
                        todo.Clear()
                        GetType(frmStrage).GetMethod("btnExit_Click", Flags).Invoke(f, {f.btnExit, EventArgs.Empty})
                    End Try
                    tmr.Start()
                End Sub
            tmr.Start()
            Dim main As frmMain = FrmMainTests.StartMain()
            main.cmdStrageOilcon.PerformClick()
            Assert.True(main.Visible)
            FrmMainTests.CloseMain(main)
        End Using
        If failure IsNot Nothing Then Throw New Exception("frmStrage step failed", failure)
    End Sub

    ''' <summary>Clicks a button after the current step, so that a loop or dialog it starts runs beside the steps.</summary>
    Friend Shared Function Click(b As Button) As Boolean
        b.BeginInvoke(Sub() b.PerformClick())
        Return True
    End Function

    ''' <summary>Raises a control's event as the user's mouse or keyboard would (OnClick, OnMouseDown ...).</summary>
    Private Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        GetType(Control).GetMethod(onEvent, Flags).Invoke(c, {e})
    End Sub

    ''' <summary>Types the path into the program's open or save dialog and presses its button, once the dialog shows.</summary>
    Private Shared Function AnswerFileDialog(dlg As FileDialog, path As String) As Boolean
        Dim form As Form = CType(GetType(CommonDialog).GetField("form", Flags).GetValue(dlg), Form)
        If form Is Nothing OrElse Not form.Visible Then Return False
        CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(dlg), ComboBox).Text = path
        CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(dlg), Button).PerformClick()
        Return True
    End Function

    ''' <summary>Steps that start communication and show monitor rows 1-4 in the graph.</summary>
    Private Shared Function Connect() As Func(Of frmStrage, Boolean)()
        Return {
            Function(f) Click(f.btnCommStart),
            Function(f)
                If f.flxMoni.RowCount < 6 OrElse CStr(f.flxMoni(2, 1).Value) = "" Then Return False
                For row As Integer = 1 To 4
                    f.flxMoni.CurrentCell = f.flxMoni(5, row)
                    Raise(f.flxMoni, "OnClick", EventArgs.Empty)
                Next
                Return True
            End Function}
    End Function

    ''' <summary>Steps that log at 1 s into folder\run until three rows are in, then stop.</summary>
    Private Shared Function LogThreeRows(folder As String) As Func(Of frmStrage, Boolean)()
        Return {
            Function(f)
                f.txtSaveFolder.Text = folder
                f.txtSaveFileName.Text = "run"
                Return Click(f.btnSampleStart)
            End Function,
            Function(f) CInt(f.lblCount.Text) >= 3 AndAlso Click(f.btnSampleStop),
            Function(f) f.btnSampleStart.Enabled}
    End Function

    ''' <summary>Steps that stop communication and leave with Exit (Stop once a file action has enabled it again).</summary>
    Private Shared Function Leave() As Func(Of frmStrage, Boolean)()
        Return {
            Function(f) f.btnCommStop.Enabled AndAlso Click(f.btnCommStop),
            Function(f) f.btnCommStart.Enabled AndAlso Click(f.btnExit)}
    End Function

    Private Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "strage-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' The last two values the unit sent for a RAM address (RDaaaavvvv), as signed words times 0.1
    ''' (the read that the stop cuts short may not reach the grid).
    ''' </summary>
    Private Shared Function LastRam(unit As UnitLink, address As String) As String()
        Return unit.JournalLines().Where(Function(l) l.Contains("TX" & vbTab & """RD" & address)).Reverse().Take(2).
            Select(Function(tx) CStr(CShort(Val("&H" & tx.Substring(tx.Length - 5, 4))) * 0.1)).ToArray()
    End Function

    <Fact>
    Public Sub CommunicationShowsTheUnitsMonitorValuesDriveAndAlarm()
        UseProfile()
        Using unit As New UnitLink("start", "--family akz --set 90=3 --set 92=15"), closer As New DialogCloser()
            Dim shown As New List(Of String)
            RunStrage(Connect().Concat(Leave().Take(1)).Concat({
                Function(f)
                    If Not f.btnCommStart.Enabled Then Return False
                    For row As Integer = 1 To 5
                        shown.Add(f.flxMoni(1, row).Value & "=" & f.flxMoni(2, row).Value)
                    Next
                    shown.AddRange({f.lblDrive.Text, f.lblValueNow.Text, f.lblAlarm.Text})
                    Return Click(f.btnExit)
                End Function}).ToArray())
            Dim names As String() = {"Oil temperature", "Inlet oil temperature", "Room temperature", "Machine temperature"}
            For row As Integer = 0 To 3
                Assert.Contains(shown(row), LastRam(unit, "000" & (row + 1)).Select(Function(v) names(row) & "=" & v))
            Next
            Assert.Equal({"Alarm=00", "3-Sync room temp (outlet)", "1.5", "00 No alarm"}, shown.Skip(4).ToArray())
            ' the special mode is on while communicating, and off again at the stop
            Dim lines As String() = unit.JournalLines()
            Dim modeOn As Integer = Array.FindIndex(lines, Function(l) l.EndsWith("RX" & vbTab & "ECO/AKZ ""LV00000002"""))
            Assert.True(modeOn > 0 AndAlso Array.FindLastIndex(lines, Function(l) l.Contains("""RD0001")) < Array.FindLastIndex(lines, Function(l) l.Contains("""LV00000000")))
            Assert.Empty(closer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub LoggingDrawsTheValuesAndWritesBothFilesAfterAskingToOverwrite()
        UseProfile()
        Dim dir As String = NewFolder()
        ' an older log, longer than the new one, which replaces it whole
        File.WriteAllText(Path.Combine(dir, "run001.bin"), New String("o"c, 100000))
        Using unit As New UnitLink("start", "--family akz"), closer As New DialogCloser(answers:={DialogResult.No, DialogResult.Yes})
            Dim count As Integer, drawn As Integer
            RunStrage(Connect().Concat({
                Function(f)
                    f.txtSaveFolder.Text = dir
                    f.txtSaveFileName.Text = "run"
                    Return Click(f.btnSampleStart)
                End Function,
                Function(f) closer.Texts.Count = 1 AndAlso Not f.btnSampleStop.Enabled AndAlso Click(f.btnSampleStart)}).Concat(LogThreeRows(dir).Skip(1)).Concat({
                Function(f)
                    count = CInt(f.lblCount.Text)
                    ' the lines at the start of the graph, in the channels' colours (not the white ground or the cyan grid)
                    Dim bmp As Bitmap = CType(f.picGraph_ctrl.Image, Bitmap)
                    For x As Integer = 0 To 40
                        For y As Integer = 0 To bmp.Height - 1 Step 2
                            If Not {Color.White.ToArgb(), Color.Cyan.ToArgb()}.Contains(bmp.GetPixel(x, y).ToArgb()) Then drawn += 1
                        Next
                    Next
                    Return True
                End Function}).Concat(Leave()).ToArray())
            Assert.Equal({"The file already exists. Overwrite it?", "The file already exists. Overwrite it?"}, closer.Texts.ToArray())
            Assert.True(drawn > 0)
            Dim csv As String() = File.ReadAllLines(Path.Combine(dir, "run001.csv"))
            Assert.StartsWith("Date,Time,Oil temperature,Inlet oil temperature,Room temperature,Machine temperature,Alarm,", csv(0))
            ' every logged row is in the file, each with the date, time, 5 monitor values, drive and target
            Dim rows As String() = csv.Skip(1).Where(Function(l) l.Trim() <> "").ToArray()
            Assert.Equal(count, rows.Length)
            Assert.All(rows, Sub(r) Assert.Equal(9, r.Split(","c).Length))
            Dim bin As String = Text.Encoding.Unicode.GetString(File.ReadAllBytes(Path.Combine(dir, "run001.bin")))
            Assert.Equal(File.ReadAllText(Path.Combine(dir, "run001.csv")), bin & vbCrLf)
        End Using
    End Sub

    <Fact>
    Public Sub SetDriveWritesTheUnitAndRefusesAValueOutOfRange()
        UseProfile()
        Using unit As New UnitLink("start", "--family akz --set 91=250"), closer As New DialogCloser(answers:={DialogResult.Yes, DialogResult.Yes})
            Dim readBack As String = Nothing
            RunStrage(Connect().Concat({
                Function(f)
                    f.cmbDrive.SelectedIndex = 0
                    f.txtValue.Text = "30"
                    Return Click(f.btnSetDrive)
                End Function,
                Function(f)
                    If f.lblValueNow.Text <> "30" Then Return False
                    readBack = f.lblValueNow.Text
                    f.txtValue.Text = "60"
                    Return Click(f.btnSetDrive)
                End Function,
                Function(f)
                    If closer.Texts.Count < 3 Then Return False
                    f.txtValue.Text = "30"
                    Return True
                End Function}).Concat(Leave()).ToArray())
            Assert.Equal("30", readBack)
            Assert.Equal({"Set the drive mode in the unit?", "Set the drive mode in the unit?", "Enter a value from 5 to 50."}, closer.Texts.Take(3).ToArray())
            ' mode 0 and its value 30.0 go to the EEPROM, then the block's sum word (90-93 and 94 add to 0)
            Dim sent As String() = unit.JournalLines().Where(Function(l) l.Contains("RX" & vbTab & "ECO/AKZ ""WE")).ToArray()
            Assert.Equal(3, sent.Length)
            Assert.EndsWith("""WE005A0000""", sent(0))
            Assert.EndsWith("""WE005B012C""", sent(1))
            Assert.EndsWith("""WE005EFED4""", sent(2))
        End Using
    End Sub

    <Fact>
    Public Sub GraphZoomsScrollsMovesCursorsCopiesAndClears()
        UseProfile()
        Dim dir As String = NewFolder()
        Using unit As New UnitLink("start", "--family akz"), closer As New DialogCloser()
            Dim seen As New List(Of String)
            RunStrage(Connect().Concat(LogThreeRows(dir)).Concat({
                Function(f)
                    f.btnRedraw.PerformClick()
                    f.btnZoomX.PerformClick()
                    seen.Add(f.cmbScaleAxsisX.Text)
                    ' a thousand points of the Y slider move the graph by one view
                    Dim top As Integer = f.picGraph_ctrl.Top
                    f.sldAxisY.Value = 4000
                    seen.Add(CStr(f.picGraph_ctrl.Top - top = f.Picture1.Height))
                    f.btnResetZoom.PerformClick()
                    f.sldAxisY.Value = 5000
                    seen.Add(f.cmbScaleAxsisX.Text)
                    ' vertical cursors at 300 and 600 s; A dragged to 400 s, then one step right
                    Dim w As Integer = f.picGraph_ctrl.Width, y As Integer = 100 - f.picGraph_ctrl.Top
                    f.optCursorKind(1).Checked = True
                    f.btnCursorVisible.PerformClick()
                    seen.Add(f.lblCursorA.Text & " " & f.lblCursorB.Text & " " & (f.lineCursor(0).X1 = CInt(300 * w / 10001)) & " " & f.lineCursor(0).Visible)
                    Raise(f.picGraph_ctrl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, f.lineCursor(0).X1, y, 0))
                    Raise(f.picGraph_ctrl, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, CInt(400 * w / 10001), y, 0))
                    Raise(f.picGraph_ctrl, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(400 * w / 10001), y, 0))
                    Raise(f.picGraph_ctrl, "OnKeyDown", New KeyEventArgs(Keys.Right))
                    seen.Add(f.lblCursorA.Text & " " & f.lblCursorB_A.Text & " " & (f.lineCursor(0).X1 = CInt(401 * w / 10001)))
                    ' the copy is the part of the graph in view (Mono's clipboard keeps images but gives none back)
                    f.btnCopy.PerformClick()
                    Dim shot As Bitmap = CType(f.picTemp_ctrl.Image, Bitmap), graph As Bitmap = CType(f.picGraph_ctrl.Image, Bitmap)
                    seen.Add(Clipboard.ContainsImage() & " " & shot.Width & "x" & shot.Height & " " &
                             Enumerable.Range(0, 525).All(Function(x) shot.GetPixel(x, 135).ToArgb() = graph.GetPixel(x - f.picGraph_ctrl.Left, 135 - f.picGraph_ctrl.Top).ToArgb()))
                    f.btnGraphClr.PerformClick()
                    seen.Add(f.lblCursorA.Text & " " & f.lineCursor(0).Visible)
                    Return Click(f.btnFileSave)
                End Function}).Concat(Leave()).ToArray())
            Assert.Equal({"50", "True", "100", "300000 600000 True True", "401000 199000 True", "True 525x270 True", "0 False"}, seen.ToArray())
            Assert.Equal({"There is no data to save."}, closer.Texts.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SavedMeasurementReadsBackWithItsSettingsAndSamples()
        UseProfile()
        Dim dir As String = NewFolder()
        Dim first As String = Path.Combine(dir, "first.csv"), second As String = Path.Combine(dir, "second.csv"), wide As String = Path.Combine(dir, "wide.csv")
        Using unit As New UnitLink("start", "--family akz"), closer As New DialogCloser()
            Dim count As Integer
            Dim readName As String = Nothing, scrolled As String = Nothing
            RunStrage(Connect().Concat(LogThreeRows(dir)).Concat({
                Function(f)
                    count = CInt(f.lblCount.Text)
                    f.optCursorKind(0).Checked = True
                    Return Click(f.btnFileSave)
                End Function,
                Function(f) AnswerFileDialog(f.dlgSaveFileSave, first),
                Function(f)
                    If Not File.Exists(first) OrElse Not f.btnGraphClr.Enabled Then Return False
                    f.btnGraphClr.PerformClick()
                    f.optCursorKind(1).Checked = True
                    Return Click(f.btnFileRead)
                End Function,
                Function(f) AnswerFileDialog(f.dlgOpenFileOpen, first),
                Function(f)
                    If f.txtReadFile.Text = "" OrElse Not f.btnFileSave.Enabled Then Return False
                    readName = f.txtReadFile.Text & " " & f.optCursorKind(0).Checked
                    Return Click(f.btnFileSave)
                End Function,
                Function(f) AnswerFileDialog(f.dlgSaveFileSave, second),
                Function(f)
                    If Not File.Exists(second) OrElse Not f.btnFileSave.Enabled Then Return False
                    ' a file of 1200 samples is wider than the view: the X slider scrolls it
                    Dim saved As String() = File.ReadAllLines(first)
                    saved(Array.FindIndex(saved, Function(l) l.StartsWith("DataNum="))) = "DataNum=1199"
                    File.WriteAllLines(wide, saved.Take(52).Concat(Enumerable.Repeat(saved(52), 1200)))
                    Return Click(f.btnFileRead)
                End Function,
                Function(f) AnswerFileDialog(f.dlgOpenFileOpen, wide),
                Function(f)
                    If f.txtReadFile.Text <> wide OrElse Not f.sldAxisX.Enabled Then Return False
                    f.sldAxisX.Value = 100
                    ' 100 of the 1000 points in view move the graph and its scale by a tenth of the view
                    scrolled = (f.picGraph_ctrl.Left + f.Picture1.Width \ 10) & " " & f.picScaleX_ctrl.Left - f.picGraph_ctrl.Left
                    Return True
                End Function}).Concat(Leave()).ToArray())
            Assert.Equal(first & " True", readName)
            Assert.Equal("0 0", scrolled)
            Dim lines As String() = File.ReadAllLines(first)
            Assert.Equal("[MeaData]", lines(50))
            Assert.StartsWith(",#1,", lines(51))
            Assert.Equal(count, lines.Length - 52)
            Assert.Contains("Kind=0", lines.Take(50))
            ' the data rows: time, 20 channels (the 4 monitor values, then 0), 9 bit columns
            Assert.Equal(30, lines(52).Split(","c).Length)
            Assert.Equal(lines, File.ReadAllLines(second))
            Assert.Empty(closer.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettingsThatTheNextOpeningReads()
        Dim ini As String = UseProfile()
        Dim strage As String = Path.Combine(Path.GetDirectoryName(ini), "Strage.ini")
        File.Delete(strage)
        Dim restored As String = Nothing
        Dim width As Integer
        RunStrage(Function(f)
                      f.optCursorKind(0).Checked = True
                      f.txtPreTrig.Text = "120"
                      width = f.Width
                      Return Click(f.btnExit)
                  End Function)
        Assert.Contains("Kind=0", File.ReadAllLines(strage))
        Assert.Contains("PreTrig=120", File.ReadAllLines(strage))
        Assert.Equal(CStr(width), ProfileValue(ini, "ifrmStrageWidth"))
        RunStrage(Function(f)
                      restored = f.optCursorKind(0).Checked & " " & f.txtPreTrig.Text
                      Return Click(f.btnExit)
                  End Function)
        Assert.Equal("True 120", restored)
    End Sub

    <Fact>
    Public Sub PercentCursorsReadTheYScaleAndFollowTheMouseAndKeys()
        UseProfile()
        Using unit As New UnitLink("start", "--family akz"), closer As New DialogCloser()
            Dim seen As New List(Of String)
            RunStrage(Connect().Concat({
                Function(f)
                    ' scale 5 per division: 300 and 600 of the 1000 points in view are 15.0 and 30.0
                    f.optCursorKind(0).Checked = True
                    f.btnCursorVisible.PerformClick()
                    seen.Add(f.lblCursorA.Text & " " & f.lblCursorB.Text & " " & f.lblCursorB_A.Text)
                    Dim y As Integer = f.lineCursorY(0).Y1
                    Raise(f.picGraph_ctrl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, y, 0))
                    Raise(f.picGraph_ctrl, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 100, y - 27, 0))
                    Raise(f.picGraph_ctrl, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 100, y - 27, 0))
                    seen.Add(f.lblCursorA.Text & " " & (y - f.lineCursorY(0).Y1))
                    Raise(f.picGraph_ctrl, "OnKeyDown", New KeyEventArgs(Keys.Down))
                    Raise(f.picGraph_ctrl, "OnKeyDown", New KeyEventArgs(Keys.Down))
                    seen.Add(f.lblCursorA.Text)
                    ' outside the view the cursor keeps to its edge
                    Raise(f.picGraph_ctrl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, y - 27, 0))
                    Raise(f.picGraph_ctrl, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 100, y + 2000, 0))
                    seen.Add(f.lblCursorA.Text)
                    Return True
                End Function}).Concat(Leave()).ToArray())
            Assert.Equal({"15.0 30.0 15.0", "20.0 27", "19.9", "0.0"}, seen.ToArray())
        End Using
    End Sub

    ''' <summary>The middle row of the graph image where a line is drawn (not the white ground or the cyan grid).</summary>
    Private Shared Function LineRow(f As frmStrage) As Integer
        Dim bmp As Bitmap = CType(f.picGraph_ctrl.Image, Bitmap)
        Dim rows As Integer() = Enumerable.Range(0, bmp.Height).Where(Function(y) Enumerable.Range(0, 20).Any(
            Function(x) Not {Color.White.ToArgb(), Color.Cyan.ToArgb()}.Contains(bmp.GetPixel(x, y).ToArgb()))).ToArray()
        Return (rows.Min() + rows.Max()) \ 2
    End Function

    <Fact>
    Public Sub PercentZoomKeepsTheLineInViewWhereTheScaleReadsIt()
        UseProfile()
        Dim dir As String = NewFolder()
        Using unit As New UnitLink("start", "--family akz"), closer As New DialogCloser()
            Dim seen As New List(Of String)
            RunStrage(New Func(Of frmStrage, Boolean)() {
                Function(f) Click(f.btnCommStart),
                Function(f)
                    If f.flxMoni.RowCount < 6 OrElse CStr(f.flxMoni(2, 1).Value) = "" Then Return False
                    ' the oil temperature alone, a sine between 5.0 and 15.0
                    f.flxMoni.CurrentCell = f.flxMoni(5, 1)
                    Raise(f.flxMoni, "OnClick", EventArgs.Empty)
                    Return True
                End Function}.Concat(LogThreeRows(dir)).Concat({
                Function(f)
                    ' the line in the middle of the view, then a step of Percent zoom
                    f.sldAxisY.Value = LineRow(f) * 1000 \ f.Picture1.Height - 500
                    f.btnZoomY.PerformClick()
                    Dim y As Integer = LineRow(f)
                    seen.Add(f.cmbScaleAxsisY.Text & " " & (y + f.picGraph_ctrl.Top >= 0 AndAlso y + f.picGraph_ctrl.Top < f.Picture1.Height))
                    ' a Percent cursor moved onto the line reads its value from the scale
                    f.optCursorKind(0).Checked = True
                    f.btnCursorVisible.PerformClick()
                    Raise(f.picGraph_ctrl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, f.lineCursorY(0).Y1, 0))
                    Raise(f.picGraph_ctrl, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 100, y, 0))
                    Raise(f.picGraph_ctrl, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 100, y, 0))
                    seen.Add(f.lblCursorA.Text)
                    Return True
                End Function}).Concat(Leave()).ToArray())
            Assert.Equal("2 True", seen(0))
            ' a row of the view spans about 0.1 on this scale, so the line at 15.0 can read 15.1
            Assert.InRange(CSng(seen(1)), 4.9!, 15.1!)
        End Using
    End Sub

    <Fact>
    Public Sub LogFilesTakeTheTitleAnd6399RowsThenGoOnInTheNextNumber()
        Dim dir As String = NewFolder()
        Using f As New frmStrage
            f.txtSaveFolder.Text = dir
            Dim csv As New typCsv With {.sTitleAry = "title", .sFileName = dir & "\log", .sFileExt = ".csv"}
            For row As Integer = 1 To 6400
                Assert.True(f.WriteCsvContinue(CStr(row), csv))
            Next
            ' row 6400 starts file 002 after its title; file 001 is complete
            Assert.Equal(2, csv.lFileNum)
            Assert.Equal({"title" & vbCrLf, "6400" & vbCrLf}, csv.sFileDatas.Take(2).ToArray())
            Dim lines As String() = File.ReadAllLines(Path.Combine(dir, "log001.csv"))
            Assert.Equal("title", lines(0))
            Assert.Equal(Enumerable.Range(1, 6399).Select(Function(i) " " & i), lines.Skip(1).Take(6399))
            Assert.False(File.Exists(Path.Combine(dir, "log002.csv")))
        End Using
    End Sub

End Class
