''' <summary>
''' The shared readers the jobs rest on: the language tables, the profile (through the kernel32
''' stand-in) and the definition files.
''' </summary>
Public Class SharedRulesTests

    <Fact>
    Public Sub LanguageTablesAreReadBySection()
        ' Two tables from the same file: the empty section gives the main strings, "#StrCtrlTip"
        ' the tooltips.
        Dim main As New StrCtrl, tip As New StrCtrl
        main.Initialize("LangFile_English.txt", "")
        tip.Initialize("LangFile_English.txt", "#StrCtrlTip")
        Assert.Equal("Comm test: communication OK.", main.GetStrTbl("frmMainStr(1)"))
        ' The tooltip key is found in the tip table; MissingLanguageKeyEndsTheProgram shows it is
        ' not in the main table.
        Assert.False(String.IsNullOrEmpty(tip.GetStrTbl("frmMain.cmdCommTest.tooltiptext")))
    End Sub

    <Fact>
    Public Sub MissingLanguageKeyEndsTheProgram()
        ' A tooltip key is not in the main table: the fatal message names it and the process ends.
        Dim output As String = RunFatal("strkey", "LangFile_English.txt", "frmMain.cmdCommTest.tooltiptext")
        Assert.Contains("frmMain.cmdCommTest.tooltiptext:Multi Language String Not Found.", output)
        Assert.DoesNotContain("returned", output)
    End Sub

    <Fact>
    Public Sub ProfileWritesAndReadsKeysThroughTheIniCalls()
        Dim ini As String = UseProfile("iComPort=7")
        Dim prof As New Profile
        Assert.True(prof.SetFilePath(ExeDir & "\HybridWin.ini"))
        ' Section and key are matched regardless of case: "USER"/"icomport" reads the value, and
        ' "user" is written and read back.
        Assert.Equal("7", prof.ReadValue("USER", "icomport"))
        Assert.True(prof.WriteValue("user", "iComPort", "3"))
        Assert.True(prof.WriteValue("user", "sNewKey", "a b"))
        Assert.True(prof.WriteValue("NewSection", "k", "v"))
        Assert.Equal("3", prof.ReadValue("user", "iComPort"))
        Assert.Equal("a b", prof.ReadValue("user", "sNewKey"))
        Assert.Equal("v", prof.ReadValue("NewSection", "k"))
        ' A key that is not there reads as an empty string.
        Assert.Equal("", prof.ReadValue("user", "sMissing"))
        ' the other keys stay, and the new key belongs to [user]
        Dim lines As String() = File.ReadAllLines(ini)
        Assert.Contains("LanguageSetting=0", lines)
        ' The new key is placed before the [system] line, that is inside [user], and not at the
        ' end of the file.
        Assert.True(Array.IndexOf(lines, "sNewKey=a b") < Array.IndexOf(lines, "[system]"))
    End Sub

    <Fact>
    Public Sub ProfileOfAMissingFileIsRefused()
        File.Delete(UseProfile())
        ' SetFilePath refuses a profile file that does not exist.
        Assert.False(New Profile().SetFilePath(ExeDir & "\HybridWin.ini"))
    End Sub

    <Fact>
    Public Sub DefinitionFileIsReadAndItsErrorsAreReported()
        LoadMainStrings()
        Dim df As New clsDefFileHyb
        Dim dir As String = Path.Combine(ExeDir, "Parameter", "English")
        Assert.Equal(CShort(tERR.NO_ERR), df.ReadFile(Path.Combine(dir, "ParaEY040001.txt")))
        Assert.True(df.mnItem > 0)
        Dim sGrp As String = "", sName As String = "", sUnit As String = ""
        Dim iNum As Short, lMin As Integer, lMax As Integer, dMulti As Double, iSpecial As Short
        df.GetItem(0, sGrp, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit)
        Assert.True(iNum > 0 And lMax > lMin And dMulti > 0)

        Dim bad As String = Path.Combine(Path.GetTempPath(), "HybridWinBadDef.txt")
        ' A UTF-16 line with only group, number and name, and no range or step, is rejected as a
        ' format error.
        File.WriteAllText(bad, "G1" & vbTab & "1" & vbTab & "Name" & vbCrLf, Text.Encoding.Unicode)
        Assert.Equal(CShort(tERR.ERR_DEF_FILE_FORMAT), df.ReadFile(bad))
        ' A missing file gives its own error code, distinct from the format error.
        Assert.Equal(CShort(tERR.ERR_FILE_NOT_FOUND), df.ReadFile(bad & ".missing"))
    End Sub

End Class
