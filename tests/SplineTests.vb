''' <summary>
''' The spline wear diagnosis (frmSpline) as frmMain opens it for a maintenance user (iSuperUser
''' 2603 in the test's profile), with the EY04 unit stand-in: Start, the CSV file, Close, and the
''' judgement of the ten points.
''' </summary>
Public Class SplineTests

    ''' <summary>
    ''' The window is opened through frmMain's cmdSplineWear button. The answers go on with the job
    ''' to RunFromMain.
    ''' </summary>
    Private Shared Function Open(job As Action(Of frmSpline), ParamArray answers() As DialogResult) As List(Of String)
        Return RunFromMain(Of frmSpline)(Function(m) m.cmdSplineWear, job, answers)
    End Function

    ''' <summary>The commands the unit received, one line each and repeated ones once.</summary>
    Private Shared Function Received(unit As UnitLink) As String()
        ' The command of a received line is the text between its first pair of double quotes.
        Dim cmds As String() = unit.JournalLines().Where(Function(l) l.Contains("RX" & vbTab & "SUT")).Select(Function(l) l.Split(""""c)(1)).ToArray()
        ' Only consecutive repeats are dropped: {"A", "A", "B", "A"} becomes {"A", "B", "A"}. A
        ' command polled many times in a row appears once, and repeats separated by another
        ' command stay.
        Return cmds.Where(Function(c, i) i = 0 OrElse c <> cmds(i - 1)).ToArray()
    End Function

    <Fact>
    Public Sub StartJudgesTheTenPointsTheUnitMeasured()
        UseProfile("iSuperUser=2603")
        Using unit As New UnitLink("start", "--family sut")
            Dim texts As List(Of String) = Open(
                Sub(f)
                    ' the Start button takes the window title's language key
                    Assert.Equal("Spline wear diagnosis", f.Text)
                    Assert.Equal(f.Text, f.btnStart.Text)
                    f.btnStart.PerformClick()
                    Assert.Equal("-The spline is not worn-", f.lblState.Text)
                    Assert.True(f.grpFileSave.Visible And f.btnStart.Enabled)
                End Sub, DialogResult.Yes)
            Assert.Equal("The check is complete.", texts(1))
            Dim cmds As String() = Received(unit)
            ' The sequence is compared from the first RH02 on, so commands sent before it do not
            ' matter.
            Assert.Equal({"RH02", "WG0500000", "ST01006400140032", "WG0500010", "ST02000000000000", "ST03000000000000", "WG0500000"},
                         cmds.Skip(Array.IndexOf(cmds, "RH02")))
        End Using
    End Sub

    <Fact>
    Public Sub StartRefusesAnUnsupportedRevisionInJapanese()
        UseProfile("iSuperUser=2603", "LanguageSetting=1")
        Using unit As New UnitLink("start", "--family sut --rev 3999")
            Dim texts As List(Of String) = Open(
                Sub(f)
                    Assert.Equal("スプライン摩耗診断", f.Text)
                    Assert.Equal(f.Text, f.btnStart.Text)
                    f.btnStart.PerformClick()
                    Assert.False(f.grpFileSave.Visible)
                    Assert.True(f.btnStart.Enabled)
                End Sub, DialogResult.Yes)
            Assert.EndsWith("EY040001-3999 (RN4)", texts(1))
            Assert.Equal("検査を中止しました。", texts(2))
            Assert.DoesNotContain(Received(unit), Function(c) c.StartsWith("ST") Or c.StartsWith("WG"))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheResultWithTheUnitAndTheTextsWhereTheProfileSays()
        ' The temporary folder, without a trailing "/", is both the profile's save folder and
        ' where the test looks for the file.
        Dim folder As String = Path.GetTempPath().TrimEnd("/"c)
        Dim csv As String = Path.Combine(folder, "spline.csv")
        File.Delete(csv)
        Dim ini As String = UseProfile("iSuperUser=2603", "frmSplineDir=" & folder, "frmSplineFile=spline.csv")
        Using unit As New UnitLink("start", "--family sut")
            Open(Sub(f)
                     f.btnStart.PerformClick()
                     f.txtUnitName.Text = "HY-100"
                     f.txtMFG.Text = "M123"
                     f.txtComment.Text = "first check"
                     AnswerFileDialog(Nothing)
                     f.btnFileSave.PerformClick()
                 End Sub, DialogResult.Yes)
        End Using
        Dim lines As String() = File.ReadAllLines(csv)
        Assert.StartsWith("ROM:EY040001 REV:4000 SUM:", lines(0))
        Assert.Equal({"UnitName:HY-100", "MFG:M123", "Comment:first check", "", "Result:-The spline is not worn-"}, lines.Skip(5).Take(5))
        Assert.Equal("No.,電流,電気角,速度,width,deg1,deg2,電圧位相,計測隙間,診断隙間", lines(10))
        ' Width 6 gives a gap of 20.638 × π × 2 / 360 ≈ 0.36 mm. deg2 is deg1 plus the width (0 +
        ' 6 = 6).
        Assert.StartsWith("1,10,20,50,6,0,6,12.3,0.36", lines(11))
        ' Width 6.9 gives 20.638 × π × 2.3 / 360 ≈ 0.41 mm, and 324 + 6.9 = 330.9.
        Assert.StartsWith("10,100,20,50,6.9,324,330.9,12.3,0.41", lines(20))
        Assert.EndsWith("spline.csv", ProfileValue(ini, "frmSplineFile"))
    End Sub

    <Fact>
    Public Sub CloseKeepsSizeFolderAndTextsForTheNextOpen()
        Dim ini As String = UseProfile("iSuperUser=2603", "frmSplineDir=/data/spline")
        Dim size As Size
        ' No unit answers; the window is only opened, changed and closed.
        Using unit As New UnitLink("nounit")
            Open(Sub(f)
                     ' The window is resized before closing, so the width it saves differs from
                     ' the one it opened with.
                     f.Size = New Size(f.Width + 40, f.Height + 30)
                     size = f.Size
                     f.txtUnitName.Text = "HY-100"
                     f.txtMFG.Text = "M123"
                     f.txtComment.Text = "after repair"
                 End Sub)
            Assert.Equal(CStr(size.Width), ProfileValue(ini, "ifrmSplineWidth"))
            ' The folder is only kept, not checked for existence.
            Assert.Equal("/data/spline", ProfileValue(ini, "frmSplineDir"))
            Assert.Equal("after repair", ProfileValue(ini, "frmSplineComment"))
            Open(Sub(f)
                     ' The second opening restores the saved size and the three texts.
                     Assert.Equal(size, f.Size)
                     Assert.Equal({"HY-100", "M123", "after repair"}, {f.txtUnitName.Text, f.txtMFG.Text, f.txtComment.Text})
                 End Sub)
        End Using
    End Sub

    ''' <summary>Ten points of the given widths (degrees); gap = 20.638 π (width / 3) / 360 mm.</summary>
    Private Shared Function Points(ParamArray widths() As Double) As frmSpline.MEA_DATA()
        ' Ten points; widths needs at least ten values, and only the first ten are used.
        Dim mea(9) As frmSpline.MEA_DATA
        For i As Integer = 0 To 9
            mea(i).width = widths(i)
        Next
        Return mea
    End Function

    <Fact>
    Public Sub JudgementTakesTheLargestCheckedGap()
        UseProfile("iSuperUser=2603")
        Using unit As New UnitLink("nounit")
            Open(Sub(f)
                     Const NotWorn As String = "-The spline is not worn-", Wearing As String = "-The spline has started to wear-"
                     ' up to 0.421 mm, up to 0.8 mm, above
                     Assert.Equal(NotWorn, f.JudgeSplineWear(Points(6, 6.1, 6.2, 6.3, 6.4, 6.5, 6.6, 6.7, 6.8, 7)))
                     Assert.Equal(Wearing, f.JudgeSplineWear(Points(6, 6, 6, 6, 6, 6, 6, 6, 6, 7.1)))
                     Assert.Equal("-Spline maintenance and re-measurement needed-", f.JudgeSplineWear(Points(6, 6, 6, 6, 6, 6, 6, 6, 6, 13.4)))
                     ' a gap below 0.316 mm counts as 0
                     Dim small As frmSpline.MEA_DATA() = Points(5, 5, 5, 5, 5, 5, 5, 5, 5, 5)
                     ' Width 5 gives 20.638 × π × (5/3) / 360 ≈ 0.300 mm: GapMea holds it, but
                     ' GapCheck is 0.
                     Assert.Equal(NotWorn, f.JudgeSplineWear(small))
                     Assert.Equal(0, small(0).GapCheck)
                     Assert.Equal(0.3, small(0).GapMea, 3)
                     ' a rise of 0.5 mm or more is the pump turning (-1); every point after a fall is -2
                     Dim turned As frmSpline.MEA_DATA() = Points(6, 6, 6, 15, 15, 15, 15, 15, 15, 15)
                     ' The jump from 0.36 to width 15 (≈ 0.90 mm) is a rise of 0.54, so that point
                     ' is -1 and all later ones are -2. The largest checked gap left is 0.36.
                     Assert.Equal(NotWorn, f.JudgeSplineWear(turned))
                     Assert.Equal({0.36, 0.36, 0.36, -1, -2, -2, -2, -2, -2, -2}, turned.Select(Function(p) Math.Round(p.GapCheck, 2)))
                     Dim fell As frmSpline.MEA_DATA() = Points(8, 8, 7, 8, 9, 10, 11, 12, 13, 14)
                     ' 0.48 falls to 0.42 at the third point, so every later point is -2, even the
                     ' width of 14 (≈ 0.84 mm). The largest checked gap, 0.48, means wearing
                     ' rather than maintenance.
                     Assert.Equal(Wearing, f.JudgeSplineWear(fell))
                     Assert.Equal({0.48, 0.48, 0.42, -2, -2, -2, -2, -2, -2, -2}, fell.Select(Function(p) Math.Round(p.GapCheck, 2)))
                 End Sub)
        End Using
    End Sub

End Class
