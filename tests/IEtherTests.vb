Imports System.Reflection

''' <summary>
''' The Ethernet option parameters (frmIEther) as frmMain opens them, with the EY04 unit stand-in:
''' Reload, the editing, Write, the settings file and Close.
''' </summary>
Public Class IEtherTests

    Private Shared Function Open(job As Action(Of frmIEther), ParamArray answers() As DialogResult) As List(Of String)
        Return RunFromMain(Of frmIEther)(Function(m) m.cmdIEpara, job, answers)
    End Function

    ''' <summary>A click on a row of a grid, as the mouse gives it (the row becomes the checked one).</summary>
    Private Shared Sub ClickRow(dgv As DataGridView, row As Integer)
        ' The current cell is moved first because a real mouse click moves it before the click
        ' event fires. OnCellMouseClick is protected, so it is reached through reflection, at
        ' column 1 of the row. Column 1 is the check column that the assertions read.
        dgv.CurrentCell = dgv(1, row)
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv,
            {New DataGridViewCellMouseEventArgs(1, row, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
    End Sub

    ''' <summary>
    ''' Reads the text of column 3 in every row, top to bottom. CStr turns an empty cell into an
    ''' empty string, so the array length always equals RowCount.
    ''' </summary>
    Private Shared Function Column3(dgv As DataGridView) As String()
        Return Enumerable.Range(0, dgv.RowCount).Select(Function(r) CStr(dgv(3, r).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ReloadReadsTheUnitIntoTheScreen()
        ' UseProfile runs before each form opens. The tests that check saved settings keep its
        ' return value and pass it to ProfileValue.
        UseProfile()
        ' The "sut" family starts with parameter 197 set to 5. The radio buttons and the protocol
        ' list below are checked against that value.
        Using unit As New UnitLink("start", "--family sut --set 197=5")
            Dim texts As List(Of String) = Open(
                Sub(f)
                    ' Before any Reload, the write button and the file group are both disabled.
                    ' Nothing can be written or saved until values have come from the unit.
                    Assert.False(f.btnParaSet.Enabled Or f.grpFile.Enabled)
                    f.btnReLoad.PerformClick()
                    Assert.True(f.btnParaSet.Enabled And f.grpFile.Enabled And f.GrpInput.Enabled)
                    Assert.Equal("192 . 168 . 1 . 10", f.txtAddrIP.Text)
                    Assert.Equal("255 . 255 . 255 . 0", f.txtAddrSubnet.Text)
                    Assert.Equal("192 . 168 . 1 . 1", f.txtAddrGateway.Text)
                    Assert.False(f.chkDHCP.Checked)
                    Assert.True(f.chkEternetEnb.Checked)
                    ' parameter 197 = 5: command value and DI1-7 by communication, run/stop by hardware
                    Assert.True(f.rdoValue_Comm.Checked And f.rdoDI0_HW.Checked And f.rdoDI1to7_Comm.Checked)
                    ' protocol mask 5: EtherNet/IP and ModbusTCP
                    Assert.Equal({"0:EtherNet/IP", "2:ModbusTCP"}, f.cmbSelProtocol.Items.Cast(Of String)())
                    Assert.Equal("0:EtherNet/IP", f.cmbSelProtocol.Text)
                    ' udcVal holds the device ID, and the unit reports 1 here.
                    Assert.Equal(1D, f.udcVal.Value)
                    Assert.Equal("1.02", f.txtFirmwareVer.Text)
                    Assert.Equal("00-80-F0-A1-B2-C3", f.txtAddrMac.Text)
                    Assert.Equal("HYB-EY04", f.txtDeviceName.Text)
                    Assert.Equal({"Monitor", "Parameter", "PQ Parameter"}, f.treeInput.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
                    Assert.Equal({"Parameter", "PQ Parameter"}, f.treeOutput.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
                    ' The Monitor root holds 18 items. Its fifth child is the one the edit test
                    ' later assigns as item 5.
                    Assert.Equal(18, f.treeInput.Nodes(0).Nodes.Count)
                    Assert.Equal({"(3)  Pressure monitor ", "(0)  No data"}, Column3(f.dgvInput).Take(2))
                    ' The input grid always has 16 rows. Only the first two are compared, the rest
                    ' are only counted.
                    Assert.Equal(16, f.dgvInput.RowCount)
                    Assert.Equal("(301)  P41: PQ0:High pressure side pressure setting", f.dgvOutput(3, 0).Value)
                End Sub, DialogResult.Yes)
            ' Only the first line of each message box is compared. Splitting on LF leaves a
            ' trailing CR, which Trim removes; for example "The parameter is read from the
            ' unit.\r" becomes the text above.
            Assert.Equal({"The parameter is read from the unit.", "The data being edited is erased."}, texts.Select(Function(t) t.Split(ChrW(10))(0).Trim()))
        End Using
    End Sub

    <Fact>
    Public Sub EditSetsAndDeletesAssignmentsAndSwitchesDhcp()
        UseProfile()
        Using unit As New UnitLink("start", "--family sut")
            Open(Sub(f)
                     f.btnReLoad.PerformClick()
                     ' a monitor value into input row 5
                     ClickRow(f.dgvInput, 5)
                     ' After the click, exactly one of the 16 rows is checked, namely row 5. Set
                     ' and Delete act on this checked row.
                     Assert.Equal({5}, Enumerable.Range(0, 16).Where(Function(r) CBool(f.dgvInput(1, r).Value)))
                     f.treeInput.SelectedNode = f.treeInput.Nodes(0).Nodes(4)
                     f.btnSetInput.PerformClick()
                     Assert.Equal("(5)  Actual rotation speed", f.dgvInput(3, 5).Value)
                     f.btnDeleteInput.PerformClick()
                     ' Delete writes "(0) No data" with one space. Reload shows the same entry
                     ' with two spaces, so the exact spacing matters to these assertions.
                     Assert.Equal("(0) No data", f.dgvInput(3, 5).Value)
                     ' a root node chooses nothing; a parameter goes into output row 0
                     f.treeOutput.SelectedNode = f.treeOutput.Nodes(0)
                     ' With a root node selected, Set leaves output row 0 as Reload filled it.
                     f.btnSetOutput.PerformClick()
                     Assert.Equal("(301)  P41: PQ0:High pressure side pressure setting", f.dgvOutput(3, 0).Value)
                     f.treeOutput.SelectedNode = f.treeOutput.Nodes(0).Nodes(0)
                     f.btnSetOutput.PerformClick()
                     Assert.Equal("(201)  P00: Start/stop signal switching", f.dgvOutput(3, 0).Value)
                     f.btnAllDeleteOutput.PerformClick()
                     ' All Delete clears every output row, not only the checked one.
                     Assert.All(Column3(f.dgvOutput), Sub(v) Assert.Equal("(0) No data", v))
                     f.chkDHCP.Checked = True
                     ' Turning DHCP on disables all three address boxes, and turning it off
                     ' enables them again.
                     Assert.False(f.txtAddrIP.Enabled Or f.txtAddrSubnet.Enabled Or f.txtAddrGateway.Enabled)
                     f.chkDHCP.Checked = False
                     Assert.True(f.txtAddrIP.Enabled And f.txtAddrSubnet.Enabled And f.txtAddrGateway.Enabled)
                     ' the device ID typed in the numeric box
                     f.udcVal.Text = "12"
                     ' OnLostFocus is protected, so reflection calls it. The typed text only
                     ' becomes Value when the box loses focus; before that Value still holds the
                     ' old ID.
                     GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.udcVal, {EventArgs.Empty})
                     Assert.Equal(12D, f.udcVal.Value)
                     Assert.Equal("12", f.udcVal.Text)
                 End Sub, DialogResult.Yes, DialogResult.Yes)
        End Using
    End Sub

    <Fact>
    Public Sub AddressBoxesKeepTheLastTextOfFourOctetsFrom0To255()
        UseProfile()
        Using unit As New UnitLink("nounit")
            Open(Sub(f)
                     ' Accepted text keeps the spaced form that Reload shows.
                     f.txtAddrIP.Text = "10 . 0 . 0 . 1"
                     ' Each text breaks one rule: three octets, five octets, 256, a negative
                     ' number, a letter, an empty octet, four digits, or an empty string. In each
                     ' case the box keeps its previous text.
                     For Each refused As String In {"10.0.0", "10.0.0.1.2", "10.0.0.256", "10.0.0.-1", "10.0.x.1", "10.0..1", "10.0.0.0001", ""}
                         f.txtAddrIP.Text = refused
                         Assert.Equal("10 . 0 . 0 . 1", f.txtAddrIP.Text)
                     Next
                     ' The plain dotted form is also accepted, and it stays exactly as typed.
                     f.txtAddrIP.Text = "192.168.0.255"
                     Assert.Equal("192.168.0.255", f.txtAddrIP.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WriteRefusesABadMaskThenSendsTheScreenToTheUnit()
        UseProfile()
        Using unit As New UnitLink("start", "--family sut")
            Dim texts As List(Of String) = Open(
                Sub(f)
                    f.btnReLoad.PerformClick()
                    ' None of these masks is a run of ones followed by zeros. Each write attempt
                    ' is refused with a message box and sends nothing.
                    For Each mask As String In {"255.0.255.0", "0.255.255.255", "255.255.255.1"}
                        f.txtAddrSubnet.Text = mask
                        f.btnParaSet.PerformClick()
                    Next
                    ' Neither write command that the end of the test looks for has reached the
                    ' journal yet.
                    Assert.DoesNotContain(unit.JournalLines(), Function(l) l.Contains("""WG") Or l.Contains("SLVWG"))
                    f.txtAddrSubnet.Text = "255.255.252.0"
                    f.txtAddrIP.Text = "10.1.2.3"
                    f.txtAddrGateway.Text = "10.1.0.1"
                    f.chkDHCP.Checked = True
                    f.chkEternetEnb.Checked = False
                    f.rdoDI0_Comm.Checked = True
                    f.cmbSelProtocol.SelectedIndex = 1
                    f.udcVal.Value = 7
                    ' The check goes to row 2. Moving the current cell to row 1 afterwards does
                    ' not move the check, so Set fills row 2 with the fourth Monitor item.
                    ClickRow(f.dgvInput, 2)
                    ' the arrow keys move the current row, the check stays on row 2
                    f.dgvInput.CurrentCell = f.dgvInput(3, 1)
                    f.treeInput.SelectedNode = f.treeInput.Nodes(0).Nodes(3)
                    f.btnSetInput.PerformClick()
                    ' This write is accepted with mask 255.255.252.0.
                    f.btnParaSet.PerformClick()
                    ' other values on the screen, then the unit's come back
                    f.txtAddrIP.Text = "1.1.1.1"
                    f.chkDHCP.Checked = False
                    f.cmbSelProtocol.SelectedIndex = 0
                    f.btnAllDeleteInput.PerformClick()
                    f.btnReLoad.PerformClick()
                    Assert.Equal("10 . 1 . 2 . 3", f.txtAddrIP.Text)
                    Assert.Equal("255 . 255 . 252 . 0", f.txtAddrSubnet.Text)
                    Assert.Equal("10 . 1 . 0 . 1", f.txtAddrGateway.Text)
                    Assert.True(f.chkDHCP.Checked And f.rdoDI0_Comm.Checked And f.rdoValue_HW.Checked)
                    Assert.False(f.chkEternetEnb.Checked)
                    ' Combo index 1 was written, and it reads back as "2:ModbusTCP".
                    Assert.Equal("2:ModbusTCP", f.cmbSelProtocol.Text)
                    Assert.Equal(7D, f.udcVal.Value)
                    Assert.Equal({"(3)  Pressure monitor ", "(0)  No data", "(4)  Actual flow rate"}, Column3(f.dgvInput).Take(3))
                End Sub, DialogResult.Yes, DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK,
                   DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.Yes)
            ' Each of the three bad masks gives one refusal.
            Assert.Equal(3, texts.Where(Function(t) t.StartsWith("You entered an invalid subnet mask.")).Count())
            ' The ninth message box reports the completed write.
            Assert.Equal("Writing completed.", texts(8))
            Dim sent As String() = unit.JournalLines()
            Assert.Contains(sent, Function(l) l.EndsWith("""WGC500021"""))
            Assert.Contains(sent, Function(l) l.EndsWith("""SLVWG0000021"""))
        End Using
    End Sub

    <Fact>
    Public Sub SavedFileReadsBackWithItsProtocolIntoTheSameModelOnly()
        Dim ini As String = UseProfile()
        ' Each run uses fresh GUID names in the temp folder, so earlier runs leave no file that
        ' could be read by mistake.
        Dim saved As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Dim other As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Using unit As New UnitLink("start", "--family sut")
            Dim texts As List(Of String) = Open(
                Sub(f)
                    f.btnReLoad.PerformClick()
                    f.cmbSelProtocol.SelectedIndex = 1
                    f.txtAddrIP.Text = "10.1.2.3"
                    f.chkDHCP.Checked = True
                    f.rdoDI1to7_Comm.Checked = True
                    f.udcVal.Value = 9
                    f.btnAllDeleteOutput.PerformClick()
                    ' A file path is supplied before each click that opens a file dialog.
                    AnswerFileDialog(saved)
                    f.btnFileSave.PerformClick()
                    ' The protocol is saved by the number in its list text, not by its combo
                    ' index. Index 1 is "2:ModbusTCP", so the file line carries 2.
                    Assert.Contains("Selected Protocol :" & vbTab & "2", File.ReadAllLines(saved))
                    ' the unit's values again, then the file's
                    f.btnReLoad.PerformClick()
                    Assert.Equal("0:EtherNet/IP", f.cmbSelProtocol.Text)
                    AnswerFileDialog(saved)
                    f.btnFileRead.PerformClick()
                    Assert.Equal("2:ModbusTCP", f.cmbSelProtocol.Text)
                    Assert.Equal("10 . 1 . 2 . 3", f.txtAddrIP.Text)
                    Assert.True(f.chkDHCP.Checked And f.rdoDI1to7_Comm.Checked)
                    Assert.Equal(9D, f.udcVal.Value)
                    ' The output grid was cleared before saving, so the file brings back the
                    ' cleared text with two spaces.
                    Assert.Equal("(0)  No data", f.dgvOutput(3, 0).Value)
                    ' a file of another model changes nothing
                    File.WriteAllLines(other, File.ReadAllLines(saved).Select(Function(l) If(l.StartsWith("ROM :"), "ROM :" & vbTab & "EH020001", l)))
                    f.txtAddrIP.Text = "10.9.9.9"
                    AnswerFileDialog(other)
                    f.btnFileRead.PerformClick()
                    Assert.Equal("10.9.9.9", f.txtAddrIP.Text)
                End Sub, DialogResult.Yes, DialogResult.Yes, DialogResult.Yes)
            ' The fourth message box is the refusal of the file from the other model.
            Assert.StartsWith("The controller type is different.", texts(3))
        End Using
        ' The profile keeps the path of the file that was saved, even though another file was read
        ' afterwards.
        Assert.Equal(saved, ProfileValue(ini, "sIEtherSaveFile"))
    End Sub

    <Fact>
    Public Sub CloseAsksFirstAndKeepsTheSizeForTheNextOpen()
        Dim ini As String = UseProfile()
        Dim size As Size
        Using unit As New UnitLink("nounit")
            Open(Sub(f)
                     ' The form is shrunk so that the size checked later differs from its default
                     ' size.
                     f.Size = New Size(f.Width - 100, f.Height - 60)
                     size = f.Size
                     ' Answering Cancel to the close question keeps the form open.
                     f.Close()
                     Assert.True(f.Visible)
                 End Sub, DialogResult.Cancel)
            ' By now the form has gone, and the profile holds the width and height it had while it
            ' was open.
            Assert.Equal(CStr(size.Width), ProfileValue(ini, "ifrmIEtherWidth"))
            Assert.Equal(CStr(size.Height), ProfileValue(ini, "ifrmIEtherHeight"))
            ' A second Open restores the form at the saved size.
            Open(Sub(f) Assert.Equal(size, f.Size))
        End Using
    End Sub

End Class
