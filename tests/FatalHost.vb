''' <summary>
''' Child-process host for the program's fatal paths: MsgFatalError shows its message and then
''' ends the process, so a test runs the path here and reads the message from the output.
''' </summary>
Friend Module FatalHost

    Public Sub Main(args() As String)
        Dim closer As New DialogCloser(echo:=True)
        Select Case args(0)
            Case "strkey"       ' a key the language file lacks
                Dim sc As New StrCtrl
                sc.Initialize(args(1), "")
                sc.GetStrTbl(args(2))
            Case "checkdef"     ' the start's check of the definition files
                UseProfile(args.Skip(1).ToArray())
                Dim sc As New StrCtrl
                sc.Initialize("LangFile_English.txt", "")
                CommonLib.gStrCtrl = sc
                Call New clsCheckDef().ReadProfileAll()
        End Select
        Console.WriteLine("returned")
    End Sub

End Module
