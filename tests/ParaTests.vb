Imports System.Reflection

''' <summary>
''' The parameter window (frmPara) as frmMain opens it: transfer with the unit stand-in, file edit
''' without a unit; and the rules its jobs rest on: the parameter file reader (clsParaFileHyb) and
''' the input dialog's check (frmDataInputDlg).
''' </summary>
Public Class ParaTests

    ''' <summary>Values typed into the input dialog, file names chosen in the file dialogs.</summary>
    Friend ReadOnly entries As New Queue(Of String)
    ''' <summary>
    ''' File names for the open and save dialogs frmPara shows, taken in order. A file dialog that
    ''' opens while the queue is empty sets failure and is closed unanswered.
    ''' </summary>
    Private ReadOnly files As New Queue(Of String)
    ''' <summary>
    ''' Set by the closer's callback once frmPara is shown. AnswerDialogs only looks for file
    ''' dialogs after that, because it reaches them through this window.
    ''' </summary>
    Private para As frmPara
    ''' <summary>An assertion or error in a step or dialog: the window is closed and the test fails with it.</summary>
    Private failure As Exception

    ''' <summary>
    ''' Opens frmPara with frmMain's button (Parameter transfer, else File edit), runs the steps on
    ''' it one by one as the user would, closes it and returns the texts of the message boxes.
    ''' </summary>
    Friend Function Run(transfer As Boolean, ParamArray steps() As Action(Of frmPara)) As List(Of String)
        ' Each time the closer hands over frmPara, at most one step runs. Once no step is left, or
        ' a step has failed, that call closes the window instead.
        Dim todo As New Queue(Of Action(Of frmPara))(steps)
        ' Two closers work side by side. The first drives frmPara through the steps and collects
        ' the message box texts. The second answers the input and file dialogs that a step opens.
        Using closer As New DialogCloser(
            Sub(f As Form)
                If TypeOf f IsNot frmPara Then Return
                para = CType(f, frmPara)
                Try
                    ' The Return after a step keeps the window open for the next call. The failure
                    ' check means that after the first error no further step runs and the window
                    ' is closed.
                    If todo.Count > 0 AndAlso failure Is Nothing Then todo.Dequeue()(para) : Return
                    f.Close()
                Catch ex As Exception
                    ' The exception is kept instead of thrown inside the window's callback. Run
                    ' rethrows it once frmMain's button click has come back.
                    failure = ex
                End Try
            End Sub), inner As New DialogCloser(AddressOf AnswerDialogs)
            Dim main As frmMain = FrmMainTests.StartMain()
            If transfer Then main.cmdParaTransfer.PerformClick() Else main.cmdParaFileEdit.PerformClick()
            ' ExceptionDispatchInfo rethrows the stored exception with its own stack trace, so the
            ' test fails at the assertion or error of the step, not here.
            If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
            ' frmMain must still be shown after frmPara has closed.
            Assert.True(main.Visible)
            FrmMainTests.CloseMain(main)
            ' Tests read these in order: ReadFillsTheGridFromTheUnit takes the first two as the
            ' read confirmation and the range check result.
            Return closer.Texts
        End Using
    End Function

    ''' <summary>
    ''' The dialogs a step opens, the input dialog and the file dialogs (a closer hands on only the
    ''' first open form, frmPara here, so they are looked for among all).
    ''' </summary>
    Private Sub AnswerDialogs(first As Form)
        ' These are private instance fields of FileDialog: "form", "fileNameComboBox" and
        ' "openSaveButton". Answering the dialogs works only where FileDialog has fields of those
        ' names.
        Dim fl As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' The visible forms are copied to a list first, because pressing Set or a dialog's
        ' open/save button closes a form and changes Application.OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
            If TypeOf f Is frmDataInputDlg Then
                Dim dlg As frmDataInputDlg = CType(f, frmDataInputDlg)
                ' With no entry left, the dialog is cancelled so the step can go on, and the
                ' recorded failure makes Run throw afterwards.
                If entries.Count = 0 Then failure = New InvalidOperationException("no entry left") : dlg.cmdCancel.PerformClick() : Continue For
                dlg.txtValue.Text = entries.Dequeue()
                dlg.cmdSet.PerformClick()
            ElseIf para IsNot Nothing Then
                ' A visible form is answered only if it is the form behind one of frmPara's two
                ' file dialogs. Other forms, such as message boxes, are left to the closers.
                For Each dlg As FileDialog In New FileDialog() {para.dlgOpenFileOpen, para.dlgOpenFileSave}
                    If GetType(FileDialog).GetField("form", fl).GetValue(dlg) Is f Then
                        If files.Count = 0 Then failure = New InvalidOperationException("no file name left") : f.Close() : Continue For
                        ' The name is typed into the dialog's name box and its open/save button is
                        ' pressed, as a user would.
                        CType(GetType(FileDialog).GetField("fileNameComboBox", fl).GetValue(dlg), ComboBox).Text = files.Dequeue()
                        CType(GetType(FileDialog).GetField("openSaveButton", fl).GetValue(dlg), Button).PerformClick()
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches column 2 from row 1 to the last row, so row 0 is never matched. Contains makes a
    ''' prefix enough: "[PSET]" finds "[PSET]Pressure setting". The first matching row wins, and a
    ''' name in no row throws.
    ''' </summary>
    Private Shared Function RowOf(p As frmPara, name As String) As Integer
        For r As Integer = 1 To p.grdParaData.RowCount - 1
            If CStr(p.grdParaData(2, r).Value).Contains(name) Then Return r
        Next
        Throw New ArgumentException(name & " is not in the grid")
    End Function

    ''' <summary>The text of a column (3 value, 5 compare, 6 min, 7 max) in the row of a parameter.</summary>
    Friend Shared Function Cell(p As frmPara, name As String, col As Integer) As String
        ' Trimmed because the grid pads its texts, as the "100 " in the exports shows. For
        ' example, after the edit test, Cell(p, "[PSET]", 3) gives "150.5".
        Return CStr(p.grdParaData(col, RowOf(p, name)).Value).Trim()
    End Function

    ''' <summary>The parameters whose mark column holds an image.</summary>
    Private Shared Function Marked(p As frmPara) As String()
        ' Covers the same rows as RowOf, 1 to RowCount - 1. A row counts as marked when column 4
        ' holds any value at all.
        Return Enumerable.Range(1, p.grdParaData.RowCount - 1).Where(Function(r) p.grdParaData(4, r).Value IsNot Nothing).
            Select(Function(r) CStr(p.grdParaData(2, r).Value).Trim()).ToArray()
    End Function

    ''' <summary>A click on the row of a parameter, which opens the input dialog.</summary>
    Friend Shared Sub ClickRow(p As frmPara, name As String)
        ' Setting CurrentCell to the value column of the row first makes the following OnClick act
        ' on that parameter. OnClick is protected, so it is called by reflection.
        p.grdParaData.CurrentCell = p.grdParaData(3, RowOf(p, name))
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.grdParaData, {EventArgs.Empty})
    End Sub

    Private Shared Function TempFile(name As String) As String
        ' The 8 hex digits of a new GUID keep the names of different tests apart. The name goes at
        ' the end, so "empty.txt" still ends in ".txt".
        Return Path.Combine(Path.GetTempPath(), "HybridWinPara" & Guid.NewGuid().ToString("N").Substring(0, 8) & name)
    End Function

    ''' <summary>A parameter file of the EY04 unit as the program writes it.</summary>
    Private Shared ReadOnly EyFile As String() = {
        "' 01/01/2025 10:00:00 Type=[EY040001-4000]", "'ROM:EY040001", "'REV:4000", "'SUM:61E8F3BC", "'PARA:012-A",
        "'UnitID:10", "'UnitName:Press 3", "'MFG:", "'Comment:", "'PumpL:4400", "'PumpH:2780", "'HYBRID-WIN:1.0.0",
        " G0   1     10      0     40 ' [UNID]Unit ID", " G0   5      0      0      1 ' [DI_A]Diagnosis mode",
        " G1  10   2100      0   2100 ' [PMAX]Max pressure", " G1  11   1000      0   1000 ' [QMAX]Max flow",
        " G1  12   1200      0   2100 ' [PSET]Pressure setting", " G1  13    500      0   1000 ' [QSET]Flow setting",
        " G2  20    100      0   9999 ' [ACCT]Acceleration time", " G2  21    100      0   9999 ' [DECT]Deceleration time",
        " G3  30    100      1    500 ' [PGAN]Pressure gain", " G3  31    100      1    500 ' [QGAN]Flow gain",
        " G3  40    -20   -500    500 ' [POFS]Pressure offset", " G4 197      0      0      7 ' [DM_S]Command source",
        " G4 198      1      0      1 ' [ET_E]Ethernet enable", " G4 205      0      0      1 ' [SMDE]SMD mode"}

    ''' <summary>
    ''' One row per unit family. The expected texts are those in the value, min and max columns (3,
    ''' 6, 7) after Read. The akz family has no [PSET], so a parameter of its own is used.
    ''' </summary>
    <Theory>
    <InlineData("sut", "[PSET]Pressure setting", "100", "0", "210")>
    <InlineData("eco", "[PSET]Pressure setting", "150", "0", "210")>
    <InlineData("akz", "Oil temperature set", "25", "10", "50")>
    Public Sub ReadFillsTheGridFromTheUnit(family As String, name As String, value As String, min As String, max As String)
        UseProfile()
        Using unit As New UnitLink("start", "--family " & family)
            Dim texts As List(Of String) = Run(True,
                Sub(p)
                    Assert.False(p.cmdWrite.Visible)
                    p.cmdRead.PerformClick()
                    Assert.Equal({value, min, max}, {Cell(p, name, 3), Cell(p, name, 6), Cell(p, name, 7)})
                    ' A fresh read from the unit leaves no row marked.
                    Assert.Empty(Marked(p))
                    Assert.True(p.cmdWrite.Visible And p.frmFileSave.Visible)
                    ' the compare with the unit's defaults needs its range table (not ECO or AKZ)
                    Assert.Equal(family = "sut", p.CmdCmpDefault.Visible)
                End Sub)
            Assert.Equal({"Read the parameters from the unit?", "All parameters are within range."}, texts.Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub EditedValueIsWrittenToTheUnitAndReadBack()
        UseProfile()
        entries.Enqueue("300") : entries.Enqueue("abc") : entries.Enqueue("150.5")
        Using unit As New UnitLink("start", "--family sut")
            Dim texts As List(Of String) = Run(True,
                Sub(p) p.cmdRead.PerformClick(),
                Sub(p)
                    Assert.Equal("-2", Cell(p, "[POFS]", 3))
                    ClickRow(p, "[PSET]")
                    Assert.Equal("150.5", Cell(p, "[PSET]", 3))
                    ' Only the edited row is marked until the values are written.
                    Assert.Equal({"[PSET]Pressure setting"}, Marked(p))
                    p.cmdWrite.PerformClick()
                    p.cmdRead.PerformClick()
                    Assert.Equal("150.5", Cell(p, "[PSET]", 3))
                    ' After the write and a new read, the unit holds 150.5 and the marks are gone.
                    Assert.Empty(Marked(p))
                End Sub)
            ' The double spaces come from the range labels, which end in a space ("0 ", "210 "),
            ' as lblMin and lblMax do in InputIsCheckedForNumberAndRange.
            Assert.Contains("The input data is out of range." & vbCrLf & "The setting range is 0  to 210 .", texts)
            Assert.Contains("The input data is invalid.", texts)
            Assert.Contains("The parameters were written to the unit.", texts)
            Dim journal As String() = unit.JournalLines()
            Assert.Contains(journal, Function(l) l.EndsWith("RX" & vbTab & "SUT ""WG0C05E10"""))
            Assert.Contains(journal, Function(l) l.EndsWith("RX" & vbTab & "SUT ""WEFFFF    """))
        End Using
    End Sub

    <Fact>
    Public Sub DifferencesFromTheDefaultsAndFromAFileAreMarked()
        UseProfile()
        Dim file As String = TempFile(".txt")
        ' The same name twice: Save As takes the first and the compare with a file takes the
        ' second.
        files.Enqueue(file) : files.Enqueue(file)
        ' Sets parameter 12, which is [PSET] in EyFile, to raw 1200 (shown as 120), so it differs
        ' from the default 100 that the compare puts in column 5.
        Using unit As New UnitLink("start", "--family sut", "--set 12=1200")
            Dim texts As List(Of String) = Run(True,
                Sub(p) p.cmdRead.PerformClick(),
                Sub(p)
                    p.CmdCmpDefault.PerformClick()
                    Assert.Equal("100", Cell(p, "[PSET]", 5))
                    Assert.Equal({"[PSET]Pressure setting"}, Marked(p))
                    p.cmdFileSaveAs.PerformClick()
                    ' The saved file's [QSET] (number 13) goes from raw 500 to 600. The file
                    ' compare then shows 120 for [PSET], which matches the unit, and 60 for [QSET]
                    ' against the unit's 50, so only [QSET] is marked.
                    IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace("  13    500", "  13    600"))
                    p.CmdCmpFile.PerformClick()
                    Assert.Equal({"120", "60"}, {Cell(p, "[PSET]", 5), Cell(p, "[QSET]", 5)})
                    Assert.Equal({"[QSET]Flow setting"}, Marked(p))
                End Sub)
            ' Both the default compare and the file compare report exactly one difference.
            Assert.Equal(2, texts.Where(Function(t) t = "1 parameters differ.").Count())
        End Using
    End Sub

    <Fact>
    Public Sub FileWrittenByTheProgramOpensWithItsValues()
        UseProfile()
        Dim file As String = TempFile(".txt"), empty As String = TempFile("empty.txt")
        IO.File.WriteAllText(empty, "")
        ' cmdFileSave writes to the name chosen by Save As without a dialog. The three names
        ' therefore go to Save As, the first File read and the second File read.
        files.Enqueue(file) : files.Enqueue(file) : files.Enqueue(empty)
        entries.Enqueue("150.5")
        Using unit As New UnitLink("start", "--family sut")
            Dim texts As List(Of String) = Run(True,
                Sub(p) p.cmdRead.PerformClick(),
                Sub(p)
                    p.txtUnitName.Text = "Press 3"
                    p.cmdFileSaveAs.PerformClick()
                    ClickRow(p, "[PSET]")
                    p.cmdFileSave.PerformClick()
                    p.cmdRead.PerformClick()
                    p.txtUnitName.Text = ""
                    ' A read from the unit gives 100 again, so the 150.5 is held only in the file.
                    Assert.Equal("100", Cell(p, "[PSET]", 3))
                    p.cmdFileRead.PerformClick()
                    Assert.Equal({"150.5", "-2"}, {Cell(p, "[PSET]", 3), Cell(p, "[POFS]", 3)})
                    Assert.Equal({file, "Press 3"}, {p.txtFileName.Text, p.txtUnitName.Text})
                    p.cmdFileRead.PerformClick()
                End Sub)
            ' The file keeps the raw value: 150.5 with a step of 0.1 is 1505.
            Assert.Contains(" G1  12   1505      0   2100 ' [PSET]Pressure setting", IO.File.ReadAllLines(file))
            Assert.Contains("The file format is invalid.", texts)
        End Using
    End Sub

    <Fact>
    Public Sub GridIsExportedToExcelAndToCsv()
        UseProfile()
        Dim csv As String = TempFile(".csv")
        files.Enqueue(csv)
        Dim since As Date = Date.Now
        Using unit As New UnitLink("start", "--family sut")
            Run(True,
                Sub(p) p.cmdRead.PerformClick(),
                Sub(p)
                    p.cmdExcelOutput.PerformClick()
                    ' the way the program goes where no Excel is installed
                    p.WriteFlexGrid2Csv()
                End Sub)
        End Using
        Dim sheet As String = New DirectoryInfo(Path.Combine(Path.GetTempPath(), "HybridWinExcel")).GetFiles("*_Parameter.tsv").
            Where(Function(fi) fi.LastWriteTime >= since.AddSeconds(-1)).Single().FullName
        Dim rows As String() = IO.File.ReadAllLines(sheet)
        Assert.StartsWith("ROM:EY040001 REV:4000 SUM:", rows(0))
        ' The value cell keeps the grid's padding: "100 ".
        Assert.Contains(rows, Function(r) r.StartsWith(vbTab & "G1" & vbTab & "012" & vbTab & " [PSET]Pressure setting" & vbTab & "100 " & vbTab))
        Dim lines As String() = IO.File.ReadAllLines(csv)
        Assert.Equal("PARA:012-A", lines(1))
        Assert.Contains("G1,012, [PSET]Pressure setting,100 ,,0,210,MPa", lines)
    End Sub

    <Fact>
    Public Sub FileIsEditedWithoutAUnit()
        UseProfile()
        Dim file As String = TempFile(".txt")
        IO.File.WriteAllLines(file, EyFile)
        files.Enqueue(file)
        entries.Enqueue("12")
        Run(False,
            Sub(p)
                ' Neither the transfer frame nor the file save frame is shown before a file has
                ' been read.
                Assert.False(p.frmTransfer.Visible Or p.frmFileSave.Visible)
                p.cmdFileRead.PerformClick()
                ' The raw 1200 of [PSET] in EyFile shows as 120, and the unit name comes from the
                ' file's header.
                Assert.Equal({"120", "Press 3"}, {Cell(p, "[PSET]", 3), p.txtUnitName.Text})
                Assert.True(p.frmFileSave.Visible And Not p.frmTransfer.Visible)
                ClickRow(p, "[UNID]")
                p.cmdFileSave.PerformClick()
            End Sub)
        Assert.Contains(" G0   1     12      0     40 ' [UNID]Unit ID", IO.File.ReadAllLines(file))
        ' Reading the file sets gsCrRomType from its "'ROM:" header line.
        Assert.Equal("EY040001", CommonLib.gsCrRomType)
    End Sub

    <Fact>
    Public Sub ParameterFileIsReadAndItsErrorsAreReported()
        LoadMainStrings()
        CommonLib.gWaitDlg = New frmWaiting
        Dim pf As New clsParaFileHyb, file As String = TempFile(".txt")
        IO.File.WriteAllLines(file, EyFile)
        Assert.Equal(0S, pf.ReadFile(file))
        ' EyFile has 14 parameter lines; the 12 header lines that start with a quote are not
        ' counted.
        Assert.Equal(14S, pf.mnItem)
        Dim sGrp As String = "", sLabel As String = "", iNum As Short, lValue As Integer, iMin As Short, iMax As Short
        ' Index 10 is the eleventh parameter line, [POFS], so the index is zero-based. The value
        ' comes back raw (-20, not -2), and the label without its brackets.
        pf.GetItem(10, sGrp, iNum, lValue, iMin, iMax, sLabel)
        Assert.Equal({"G3", "40", "-20", "-500", "500", "POFS"}, {sGrp, CStr(iNum), CStr(lValue), CStr(iMin), CStr(iMax), sLabel})
        ' the header: "'Key:value" lines with one colon whose key is known
        Dim info(3) As String
        ' Each known key gives the slot of info it fills. Slot 3 has no key and stays Nothing.
        Dim keys As New Dictionary(Of String, Integer) From {{"ROM:", 0}, {"UnitName:", 1}, {"HYBRID-WIN:", 2}}
        Assert.True(pf.SerchInfoDic(file, info, keys))
        Assert.Equal({"EY040001", "Press 3", "1.0.0", Nothing}, info)

        ' Catches the message boxes ReadFile shows for the two faulty files.
        Using closer As New DialogCloser()
            ' Result 1 for a file that does not exist.
            Assert.Equal(1S, pf.ReadFile(file & ".missing"))
            IO.File.WriteAllLines(file, EyFile.Concat({" G1  14    500"}))
            ' Result 2 for a parameter line with only a group and a number.
            Assert.Equal(2S, pf.ReadFile(file))
            ' an empty line stops the header search
            IO.File.WriteAllLines(file, EyFile.Take(3).Concat({""}))
            ' The result is False although "'ROM:" lies within the three lines before the empty
            ' line.
            Assert.False(pf.SerchInfoDic(file, info, keys))
        End Using
    End Sub

    <Fact>
    Public Sub InputIsCheckedForNumberAndRange()
        LoadMainStrings()
        Using closer As New DialogCloser(), dlg As New frmDataInputDlg
            dlg.StrInit()
            dlg.mlMin = -500 : dlg.mlMax = 500 : dlg.mdMulti = 0.1
            dlg.lblMin.Text = "-50 " : dlg.lblMax.Text = "50 "
            Dim check As Func(Of String, Integer) =
                Function(s As String)
                    dlg.txtValue.Text = s
                    Return dlg.CheckInputValue()
                End Function
            ' the entry is divided by the step and rounded to a whole raw value
            Assert.Equal(-205, check("-20.5"))
            ' 50.04 / 0.1 = 500.4, which rounds to 500, the maximum; 50.1 gives 501, which is
            ' above it, so the result is Integer.MinValue, the invalid mark.
            Assert.Equal(500, check("50.04"))
            Assert.Equal(Integer.MinValue, check("50.1"))
            Assert.Equal(Integer.MinValue, check("-50.1"))
            Assert.Equal(Integer.MinValue, check("abc"))
            ' a step of 0 overflows the division: an invalid entry too
            dlg.mdMulti = 0
            Assert.Equal(Integer.MinValue, check("1"))
            Dim range As String = "The input data is out of range." & vbCrLf & "The setting range is -50  to 50 ."
            ' Two range messages (50.1 and -50.1) and two invalid messages ("abc" and the step of
            ' 0), in the order of the checks.
            Assert.Equal({range, range, "The input data is invalid.", "The input data is invalid."}, closer.Texts)
        End Using
    End Sub

End Class
