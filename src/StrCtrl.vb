''' <summary>
''' Loads a string table from a file in the application's Language folder into a Collection, then
''' serves lookups by key. Initialize must run before GetStrTbl; it skips to an optional start line
''' and stores field 2 of each parsed line under field 1 until a line begins with "#".
''' </summary>
Friend Class StrCtrl
    Private strTbl As New Collection
    Private lf As New clsLineFieldHyb
    Public Function Initialize(ByRef sFileName As String, ByRef sStart As String) As Short
        Dim sRead As String

        strTbl.Clear()
        lf.Initialize(180, 10, " " & vbTab, """", "//,!,'")
        On Error GoTo error_handler0
        Dim iSize As Integer = GetFileSize(sFileName)
        Dim FileNum As Short = FreeFile()
        On Error GoTo error_handler1
        ' Changing the current folder and drive lets the relative sFileName open from the Language
        ' subfolder.
        ChDir(My.Application.Info.DirectoryPath & "\Language")
        ChDrive(Left(My.Application.Info.DirectoryPath, 1))
        FileOpen(FileNum, sFileName, OpenMode.Input)
        ' StrComp mode 0 is a binary, case-sensitive match; if sStart never matches, the loop
        ' reaches EOF and nothing is loaded.
        If sStart <> "" Then
            Do While Not EOF(FileNum)
                sRead = LineInput(FileNum)
                If StrComp(sRead, sStart, 0) = 0 Then
                    Exit Do
                End If
            Loop
        End If

        Do While Not EOF(FileNum)
            sRead = LineInput(FileNum)
            If Left(sRead, 1) = "#" Then
                Exit Do
            End If
            Dim iRet As String = lf.Analize(sRead)
            If iRet > 0 Then
                If iRet < 2 Then
                    GoTo error_handler3
                End If
                ' A duplicate key makes Collection.Add raise, which lands in error_handler1.
                strTbl.Add(lf.GetField(2), lf.GetField(1))
            End If
        Loop
        FileClose(FileNum)
        Exit Function
error_handler3:
        FileClose(FileNum)
        sRead = "Multi Language String Table Format Error."
        MsgFatalError(sRead)
        Exit Function
error_handler1:
        FileClose(FileNum)
        sRead = "Multi Language String Table File Open Error."
        MsgFatalError(sRead)
        Exit Function
error_handler0:
        sRead = "Multi Language String Table File Not Exist."
        MsgFatalError(sRead)
        Exit Function
    End Function
    Public Function GetStrTbl(ByRef str_Renamed As String) As String
        On Error GoTo error_handler
        Return strTbl.Item(str_Renamed)
error_handler:
        MsgFatalError(str_Renamed & ":Multi Language String Not Found.")
    End Function
End Class
