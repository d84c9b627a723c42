Imports System.Reflection

''' <summary>
''' What the tests share: the program's folder, its profile in a test folder, and the closing of
''' the message boxes and dialogs the program opens.
''' </summary>
Friend Module TestSupport

    ''' <summary>The program and its data files are copied beside the tests.</summary>
    Public ReadOnly ExeDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)

    ''' <summary>
    ''' Puts the shipped HybridWin.ini, with the given "key=value" lines replaced (or added to [user]),
    ''' where the program reads it: ApplicationData\HybridWin\HybridWin (XDG_CONFIG_HOME under Mono).
    ''' </summary>
    Public Function UseProfile(ParamArray settings() As String) As String
        Dim dir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "HybridWin", "HybridWin")
        Directory.CreateDirectory(dir)
        Dim lines As New List(Of String)(File.ReadAllLines(Path.Combine(ExeDir, "HybridWin.ini")))
        For Each s As String In settings
            Dim key As String = s.Substring(0, s.IndexOf("="c) + 1)
            Dim i As Integer = lines.FindIndex(Function(l) l.StartsWith(key))
            If i < 0 Then lines.Insert(1, s) Else lines(i) = s
        Next
        Dim ini As String = Path.Combine(dir, "HybridWin.ini")
        File.WriteAllLines(ini, lines)
        Return ini
    End Function

    ''' <summary>The value of a key in the profile file, as the program left it.</summary>
    Public Function ProfileValue(ini As String, key As String) As String
        For Each l As String In File.ReadAllLines(ini)
            If l.StartsWith(key & "=") Then Return l.Substring(key.Length + 1)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' While it lives, closes each message box the program shows (answering with the next of the
    ''' given results, else OK) and keeps its text; a handler may act on other forms that open.
    ''' </summary>
    Public Class DialogCloser
        Implements IDisposable

        Public ReadOnly Texts As New List(Of String)
        Private ReadOnly answers As Queue(Of DialogResult)
        Private ReadOnly onForm As Action(Of Form)
        Private ReadOnly seen As New HashSet(Of Form)
        Private inHandler As Boolean
        Private WithEvents tmr As New Timer With {.Interval = 100}

        Private ReadOnly echo As Boolean

        Public Sub New(Optional onForm As Action(Of Form) = Nothing, Optional answers() As DialogResult = Nothing, Optional echo As Boolean = False)
            Me.onForm = onForm
            Me.echo = echo
            Me.answers = New Queue(Of DialogResult)(If(answers, New DialogResult() {}))
            tmr.Start()
        End Sub

        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If f.GetType().Name = "MessageBoxForm" Then
                    If Not seen.Add(f) Then Continue For
                    Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    If echo Then Console.WriteLine(Texts.Last()) : Console.Out.Flush()
                    f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
                ElseIf onForm IsNot Nothing AndAlso f.Visible AndAlso Not inHandler Then
                    ' run outside the tick (a dialog the handler opens must see more ticks),
                    ' and meanwhile close only message boxes
                    inHandler = True
                    f.BeginInvoke(Sub()
                                      onForm(f)
                                      inHandler = False
                                  End Sub)
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Stop()
            tmr.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The serial link to the unit stand-in (stubs/unit-link.sh) as COM1 of the program: "start"
    ''' with the unit's options, or "nounit" (the port is there and nothing answers). The journal
    ''' holds what the unit received and answered. With --vlc KIND the unit also sends VLC frames,
    ''' which the FTDI driver stand-in finds through the variables the link names.
    ''' </summary>
    Public Class UnitLink
        Implements IDisposable

        Public ReadOnly Journal As String = Path.GetTempFileName()

        Public Sub New(mode As String, ParamArray unitOptions() As String)
            Dim args As String = mode & " """ & ExeDir & """ 1"
            If mode = "start" Then args &= " --journal " & Journal & " " & String.Join(" ", unitOptions)
            For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(Script(args), "(FTD2XX_\w+)=(""[^""]*""|\S+)")
                Environment.SetEnvironmentVariable(m.Groups(1).Value, m.Groups(2).Value.Trim(""""c))
            Next
        End Sub

        ''' <summary>What the unit sends from now on, as if its VLC send switch were turned.</summary>
        Public Sub SendVlc(kind As String)
            Script("vlc " & kind & " 1")
        End Sub

        Public Function JournalLines() As String()
            Return File.ReadAllLines(Journal)
        End Function

        Private Shared Function Script(args As String) As String
            Dim link As String = Path.Combine(ExeDir, "..", "..", "..", "..", "stubs", "unit-link.sh")
            Dim psi As New ProcessStartInfo("bash", """" & link & """ " & args) With {
                .UseShellExecute = False, .RedirectStandardOutput = True}
            Using p As Process = Process.Start(psi)
                Dim output As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException("unit-link.sh " & args & " failed")
                Return output
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Script("stop 1")
            For Each v As String In {"FTD2XX_DEVICE", "FTD2XX_SERIAL", "FTD2XX_DESCRIPTION"}
                Environment.SetEnvironmentVariable(v, Nothing)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Clicks the button of frmMain that opens form T (modal), runs the job on T once it shows and
    ''' takes input (Mono shows a form while its Load still waits on the unit), then
    ''' closes T (a message box asking on close gets the next answer, else OK). Returns the texts of
    ''' the message boxes; frmMain must be visible again afterwards.
    ''' </summary>
    Public Function RunFromMain(Of T As Form)(button As Func(Of frmMain, Button), job As Action(Of T), ParamArray answers() As DialogResult) As List(Of String)
        Dim ran As Boolean, failure As Exception = Nothing
        ' a timer of its own: the closer's handler would wait on frmMain, which a modal form blocks
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick,
            Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Enabled)
                If f Is Nothing Then Return
                tmr.Dispose()
                ran = True
                Try
                    job(f)
                Catch ex As Exception
                    failure = ex
                End Try
                If failure Is Nothing Then f.Close() Else f.Dispose()
            End Sub
        Using closer As New DialogCloser(answers:=answers)
            Dim main As frmMain = FrmMainTests.StartMain()
            tmr.Start()
            button(main).PerformClick()
            tmr.Dispose()
            Dim shown As Boolean = main.Visible
            main.Visible = True
            FrmMainTests.CloseMain(main)
            If failure IsNot Nothing Then Throw New Exception("the job failed", failure)
            Assert.True(ran And shown)
            Return closer.Texts
        End Using
    End Function

    ''' <summary>
    ''' Answers the next file dialog the program shows (Mono's dialog form) as if the path were typed
    ''' into its name box (Nothing: the name it shows is kept) and Open/Save pressed.
    ''' </summary>
    Public Sub AnswerFileDialog(path As String)
        Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                Dim form As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
                If form Is Nothing Then Return
                t.Dispose()
                Dim dlg As Object = form.GetType().GetField("owner", Hidden).GetValue(form)
                If path IsNot Nothing Then CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dlg), ComboBox).Text = path
                CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dlg), Button).PerformClick()
            End Sub
        t.Start()
    End Sub

    ''' <summary>Loads the main string table of the English language file, as frmMain does.</summary>
    Public Sub LoadMainStrings()
        Dim sc As New StrCtrl
        sc.Initialize("LangFile_English.txt", "")
        CommonLib.gStrCtrl = sc
    End Sub

    Private ReadOnly watched As New HashSet(Of Form)
    Private WithEvents watch As Timer

    ''' <summary>
    ''' Keeps an eye on the forms the program opens while the tests run. A dialog that is closed
    ''' and never disposed (Mono's message box, a ShowDialog form) stays owned by its window; when
    ''' the test domain unloads, its finalizer lays out that window after its font is gone and the
    ''' unload fails. Such forms are left to the GC without their finalizer.
    ''' </summary>
    Public Sub WatchForms()
        If watch IsNot Nothing Then Return
        watch = New Timer With {.Interval = 50}
        watch.Start()
    End Sub

    Private Sub watch_Tick(sender As Object, e As EventArgs) Handles watch.Tick
        Dim open As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        For Each f As Form In watched.Where(Function(x) Not open.Contains(x)).ToList()
            GC.SuppressFinalize(f)
            watched.Remove(f)
        Next
        watched.UnionWith(open)
    End Sub

    ''' <summary>Lets the forms' messages run for a while (timers, closing).</summary>
    Public Sub Pump(ms As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Runs one fatal path of the program in a child process (FatalHost) and returns what it
    ''' printed: the texts of the message boxes, then "exit".
    ''' </summary>
    Public Function RunFatal(caseName As String, ParamArray args() As String) As String
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(ExeDir, "HybridWin.Tests.exe") & """ " & caseName & " " & String.Join(" ", args)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = ExeDir}
        Using p As Process = Process.Start(psi)
            Dim output As String = p.StandardOutput.ReadToEnd()
            If Not p.WaitForExit(60000) Then p.Kill()
            Return output
        End Using
    End Function

End Module
