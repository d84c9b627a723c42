''' <summary>
''' The main window as the program starts it (the default frmMain instance) and its own jobs.
''' </summary>
Public Class FrmMainTests

    ''' <summary>Starts the main window as the program does and lets its Load run.</summary>
    Friend Shared Function StartMain() As frmMain
        WatchForms()
        ' The My.Forms default instance is the window the program's own code reaches through
        ' frmMain, so the test and the program share it.
        Dim f As frmMain = HybridWin.My.MyProject.Forms.frmMain
        f.Show()
        ' Pumping messages for 300 ms lets Load and its startup work run before the test looks at
        ' the window.
        Pump(300)
        Return f
    End Function

    Friend Shared Sub CloseMain(f As frmMain)
        f.Close()
        ' Lets the close finish, including the profile writes the closing tests read afterwards.
        Pump(100)
        ' the fonts of the forms closed are finalized now, while no window is drawn (libgdiplus and
        ' fontconfig crash when the finalizer thread frees fonts while the forms use them)
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    <Fact>
    Public Sub StartsWithEnglishCaptionsAndWithoutAPort()
        UseProfile()
        Using closer As New DialogCloser()
            Dim f As frmMain = StartMain()
            Assert.Equal("Comm test", f.cmdCommTest.Text)
            ' With the default profile no port is listed.
            Assert.Equal(0, f.cmbSelPort.Items.Count)
            ' every job that needs the port says that there is none
            f.cmdCommTest.PerformClick()
            Pump(300)
            CloseMain(f)
            ' Exactly one message, the missing-port notice.
            Assert.Equal(New String() {"No COM port found."}, closer.Texts.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub StartsInJapaneseWhenTheProfileSaysSo()
        ' LanguageSetting=1 makes the program load its Japanese strings.
        UseProfile("LanguageSetting=1")
        Dim f As frmMain = StartMain()
        Assert.Equal("通信テスト", f.cmdCommTest.Text)
        CloseMain(f)
    End Sub

    <Fact>
    Public Sub ClosingSavesTheProfileThatTheNextStartReads()
        Dim ini As String = UseProfile("LanguageSetting=1")
        Dim f As frmMain = StartMain()
        ' Enlarged by 40 × 30 so that the saved size differs from the size that was loaded.
        f.Size = New Size(f.Width + 40, f.Height + 30)
        Dim saved As Size = f.Size
        CloseMain(f)
        Assert.Equal(CStr(saved.Width), ProfileValue(ini, "ifrmMainWidth"))
        Assert.Equal(CStr(saved.Height), ProfileValue(ini, "ifrmMainHeight"))
        Assert.Equal("1", ProfileValue(ini, "LanguageSetting"))

        ' The second start reads the profile the first close wrote.
        f = StartMain()
        Assert.Equal(saved, f.Size)
        Assert.Equal("通信テスト", f.cmdCommTest.Text)
        CloseMain(f)
    End Sub

    <Fact>
    Public Sub VlcChoiceIsShownToASuperUserOnly()
        UseProfile("iSuperUser=1004", "chkVlcEnb=1")
        Dim f As frmMain = StartMain()
        Assert.True(f.grpVlc.Visible And f.cmdAlarmMeasure.Visible And f.cmdSplineWear.Visible)
        Assert.True(f.chkVlcEnb.Checked And CommonLib.gbVlcMode)
        ' Unchecking changes gbVlcMode at once, without closing.
        f.chkVlcEnb.Checked = False
        Assert.False(CommonLib.gbVlcMode)
        CloseMain(f)

        ' Without the super-user setting, the saved chkVlcEnb=1 is ignored and the close writes 0
        ' back.
        Dim ini As String = UseProfile("chkVlcEnb=1")
        f = StartMain()
        Assert.False(f.grpVlc.Visible Or f.cmdAlarmMeasure.Visible Or f.cmdSplineWear.Visible)
        Assert.False(f.chkVlcEnb.Checked Or CommonLib.gbVlcMode)
        CloseMain(f)
        Assert.Equal("0", ProfileValue(ini, "chkVlcEnb"))
    End Sub

    <Fact>
    Public Sub UserModeRefusesEveryPasswordAndShowsTheMainWindowAgain()
        UseProfile()
        ' The first two password prompts get "" and "1004"; a third prompt would be cancelled.
        Dim entries As New Queue(Of String)({"", "1004"})
        Dim shown As Boolean
        Using closer As New DialogCloser(
            Sub(dlg As Form)
                ' The callback sees every dialog, but only the password form is answered here.
                If TypeOf dlg Is frmUserMode Then
                    Dim um As frmUserMode = CType(dlg, frmUserMode)
                    shown = True
                    If entries.Count > 0 Then
                        um.txtPassword.Text = entries.Dequeue()
                        um.cmdSet.PerformClick()
                    Else
                        um.cmdCancel.PerformClick()
                    End If
                End If
            End Sub)
            Dim f As frmMain = StartMain()
            f.cmdUserMode.PerformClick()
            Pump(200)
            Assert.True(shown)
            Assert.True(f.Visible)
            ' Each entered password is refused with its own message box.
            Assert.Equal(New String() {"Password error", "Password error"}, closer.Texts.ToArray())
            ' The user level stays 1 after both tries, so the extra buttons stay hidden.
            Assert.Equal(CShort(1), CommonLib.giSuperUser)
            Assert.False(f.cmdAlarmMeasure.Visible)
            CloseMain(f)
        End Using
    End Sub

    <Theory>
    <InlineData("sTypeOptionTrouble=EY04|XX99")>
    <InlineData("sVlcWarningDefFile=SQ09|XX99")>
    Public Sub MissingDefinitionFileEndsTheStart(typeList As String)
        ' RunFatal runs the checkdef path in a child process, since the fatal error ends the
        ' process.
        Dim output As String = RunFatal("checkdef", typeList)
        Assert.Contains("Def file error.", output)
        ' "returned" is printed only when ReadProfileAll comes back, so its absence shows that the
        ' start was ended.
        Assert.DoesNotContain("returned", output)
    End Sub

End Class
