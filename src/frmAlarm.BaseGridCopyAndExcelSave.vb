' Sets up the alarm form's three grids with their layout, header labels and unit strings, and
' exports them. setInitFlexGrid builds the default layout and labels. setInitVlcAkzFlexGrid then
' relabels the name and unit columns of the alarm-history grid for the type held in miFtype; run
' before setInitFlexGrid, its labels would be overwritten, and it needs the 35 rows that method
' creates. The Copy button puts an image of the form's client area on the clipboard. The Save
' button writes all three grids as they currently stand to an Excel sheet, or to CSV when the
' Excel ProgID lookup finds nothing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Partial Friend Class frmAlarm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Relabels the history grid for the alternate type. The DataGridView indexer is (column, row),
    ''' so i fixes the name or unit column and the second index walks the rows.
    ''' </summary>
    Private Sub setInitVlcAkzFlexGrid()
        Dim i As Short
        Dim j As Short

        i = COL_ALM_FIX_NAME
        ' The piCapa type and the other type use different title strings for the name grid's
        ' header and for row 1.
        If miFtype = EnumFtypeLorvirioAkz.piCapa Then
            flxAlarmName(COL_AN_NAME, 0).Value = frmAlarmStr(4)
            flxAlarmInfo(i, 1).Value = frmAlarmStr(8)
        Else
            flxAlarmName(COL_AN_NAME, 0).Value = frmAlarmStr(42)
            flxAlarmInfo(i, 1).Value = frmAlarmStr(39)
        End If

        flxAlarmInfo(i, 2).Value = frmAlarmStrAkz(1)
        flxAlarmInfo(i, 3).Value = frmAlarmStrAkz(2)
        flxAlarmInfo(i, 4).Value = frmAlarmStrAkz(3)
        flxAlarmInfo(i, 5).Value = frmAlarmStrAkz(4)
        flxAlarmInfo(i, 6).Value = "Th5"
        flxAlarmInfo(i, 7).Value = frmAlarmStrAkz(5)
        flxAlarmInfo(i, 8).Value = frmAlarmStrAkz(6)
        flxAlarmInfo(i, 9).Value = frmAlarmStrAkz(7)

        flxAlarmInfo(i, 10).Value = frmAlarmStrAkz(13) 'NOVM
        flxAlarmInfo(i, 11).Value = frmAlarmStrAkz(14) 'NOCVM
        flxAlarmInfo(i, 12).Value = frmAlarmStrAkz(8)
        flxAlarmInfo(i, 13).Value = frmAlarmStrAkz(9)

        flxAlarmInfo(i, 14).Value = frmAlarmStrAkz(15) 'Hz
        flxAlarmInfo(i, 15).Value = frmAlarmStrAkz(16) 'rpm
        flxAlarmInfo(i, 16).Value = frmAlarmStrAkz(10) 'V
        flxAlarmInfo(i, 17).Value = frmAlarmStrAkz(11) 'A
        If miFtype = EnumFtypeLorvirioAkz.piCapa Then
            flxAlarmInfo(i, 18).Value = frmAlarmStrAkz(17)
        Else
            flxAlarmInfo(i, 18).Value = frmAlarmStrAkz(24)
        End If
        flxAlarmInfo(i, 19).Value = frmAlarmStrAkz(18)

        ' Rows 20 to 31 come in groups of three that share one label string, told apart only by
        ' the unit column set below; for example rows 23, 24 and 25 read "m", "h" and "day".
        flxAlarmInfo(i, 20).Value = frmAlarmStrAkz(19)
        flxAlarmInfo(i, 21).Value = frmAlarmStrAkz(19)
        flxAlarmInfo(i, 22).Value = frmAlarmStrAkz(19)
        flxAlarmInfo(i, 23).Value = frmAlarmStrAkz(20)
        flxAlarmInfo(i, 24).Value = frmAlarmStrAkz(20)
        flxAlarmInfo(i, 25).Value = frmAlarmStrAkz(20)
        flxAlarmInfo(i, 26).Value = frmAlarmStrAkz(21)
        flxAlarmInfo(i, 27).Value = frmAlarmStrAkz(21)
        flxAlarmInfo(i, 28).Value = frmAlarmStrAkz(21)
        flxAlarmInfo(i, 29).Value = frmAlarmStrAkz(22)
        flxAlarmInfo(i, 30).Value = frmAlarmStrAkz(22)
        flxAlarmInfo(i, 31).Value = frmAlarmStrAkz(22)
        flxAlarmInfo(i, 32).Value = frmAlarmStrAkz(25)

        ' Row 32 ends up as label 25 for piCapa and label 23 otherwise. For piCapa every row from
        ' 33 to ALM_INFO_TOTAL becomes STR_NO_DATA, while the other type gives rows 32 to 34 one
        ' shared label.
        If miFtype = EnumFtypeLorvirioAkz.piCapa Then
            flxAlarmInfo(i, 32).Value = frmAlarmStrAkz(25)  '2009/3/31 add for check error
            For j = 33 To ALM_INFO_TOTAL
                flxAlarmInfo(i, j).Value = STR_NO_DATA
            Next j
        Else
            flxAlarmInfo(i, 32).Value = frmAlarmStrAkz(23)
            flxAlarmInfo(i, 33).Value = frmAlarmStrAkz(23)
            flxAlarmInfo(i, 34).Value = frmAlarmStrAkz(23)
        End If

        ' The unit column is written for rows 2 to 34 whatever the type, so the grid must have at
        ' least 35 rows.
        i = COL_ALM_FIX_UNIT
        flxAlarmInfo(i, 2).Value = frmAlarmStr(36)
        flxAlarmInfo(i, 3).Value = frmAlarmStr(36)
        flxAlarmInfo(i, 4).Value = frmAlarmStr(36)
        flxAlarmInfo(i, 5).Value = frmAlarmStr(36)
        flxAlarmInfo(i, 6).Value = frmAlarmStr(36)
        flxAlarmInfo(i, 7).Value = frmAlarmStr(36)
        flxAlarmInfo(i, 8).Value = frmAlarmStr(36)
        flxAlarmInfo(i, 9).Value = frmAlarmStr(36)

        flxAlarmInfo(i, 10).Value = frmAlarmStr(36)  '2009/3/31 add for check error
        flxAlarmInfo(i, 11).Value = frmAlarmStr(36)  '2009/3/31 add for check error
        flxAlarmInfo(i, 12).Value = "rps"
        flxAlarmInfo(i, 13).Value = "pulse"
        flxAlarmInfo(i, 14).Value = "pulse"
        flxAlarmInfo(i, 15).Value = "min-1"
        flxAlarmInfo(i, 16).Value = "V"
        flxAlarmInfo(i, 17).Value = "A"
        flxAlarmInfo(i, 18).Value = frmAlarmStr(26)  '2009/3/31 add for check error
        flxAlarmInfo(i, 19).Value = frmAlarmStr(26)  '2009/3/31 add for check error
        flxAlarmInfo(i, 20).Value = "m(s:#8)"
        flxAlarmInfo(i, 21).Value = "h(m:#8)"
        flxAlarmInfo(i, 22).Value = "day"
        flxAlarmInfo(i, 23).Value = "m"
        flxAlarmInfo(i, 24).Value = "h"
        flxAlarmInfo(i, 25).Value = "day"
        flxAlarmInfo(i, 26).Value = "m"
        flxAlarmInfo(i, 27).Value = "h"
        flxAlarmInfo(i, 28).Value = "day"
        flxAlarmInfo(i, 29).Value = "s"
        flxAlarmInfo(i, 30).Value = "m"
        flxAlarmInfo(i, 31).Value = "h"
        flxAlarmInfo(i, 32).Value = "m"  '2009/3/31 add for check error
        flxAlarmInfo(i, 33).Value = "h"  '2009/3/31 add for check error
        flxAlarmInfo(i, 34).Value = "day"  '2009/3/31 add for check error

        ' For piCapa, every unit from row 32 on is replaced with "-", including rows 32 to 34 set
        ' just above.
        If miFtype = EnumFtypeLorvirioAkz.piCapa Then
            For j = 32 To ALM_INFO_TOTAL
                flxAlarmInfo(i, j).Value = "-"
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Builds the default layout of the three grids, then fills their headers, row labels and
    ''' units.
    ''' </summary>
    Private Sub setInitFlexGrid()
        Dim mcClsFlxGrid2 As clsFlexGrid
        Dim r As Short
        Dim c As Short
        mcClsFlxGrid2 = New clsFlexGrid

        '// Name
        flxAlarmName.RowCount = 11
        flxAlarmName.ColumnCount = 2
        flxAlarmName.ColumnHeadersVisible = False
        flxAlarmName.Columns(0).DefaultCellStyle.BackColor = Color.LightGray
        flxAlarmName.Rows(0).DefaultCellStyle.BackColor = Color.LightGray
        flxAlarmName.Columns(0).Width = 50
        flxAlarmName.Columns(1).Width = 210
        ' The loop variable c walks rows here: all 11 rows of the name grid are set to 15 pixels
        ' high.
        For c = 0 To (flxAlarmName.RowCount - 1)
            flxAlarmName.Rows(c).Height = 15
        Next c
        ' The sizing calls come after every row height and column width is set, so they see the
        ' final values.
        flxAlarmName.Height = mcClsFlxGrid2.CalcHeight(flxAlarmName)
        flxAlarmName.Width = mcClsFlxGrid2.CalcWidth(flxAlarmName)
        flxAlarmName.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        flxAlarmName.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        flxAlarmName(0, 0).Value = frmAlarmStr(2)
        ' Row labels read as the number followed by frmAlarmStr(3); row 3, for example, shows "3"
        ' then that string.
        For c = 1 To 10
            flxAlarmName(0, c).Value = CStr(c) & frmAlarmStr(3)
        Next c
        flxAlarmName(COL_AN_NAME, 0).Value = frmAlarmStr(4)


        '// AlarmList
        flxAlarmInfo.RowCount = 35
        ' Column 0 holds row numbers, and columns 3 to 12 hold ten history entries, as the header
        ' loop below shows: entry 1 is column 3 and entry 10 is column 12.
        flxAlarmInfo.ColumnCount = 13
        flxAlarmInfo.Columns(0).DefaultCellStyle.BackColor = Color.LightGray
        flxAlarmInfo.Rows(0).DefaultCellStyle.BackColor = Color.LightGray
        ' Every column is first set to 72 pixels and then columns 0 to 2 are narrowed or widened,
        ' giving 25 + 141 + 45 + 10 × 72 = 931 pixels of column width.
        For c = 0 To (flxAlarmInfo.ColumnCount - 1)
            flxAlarmInfo.Columns(c).Width = 72
        Next c
        For r = 0 To (flxAlarmInfo.RowCount - 1)
            flxAlarmInfo.Rows(r).Height = 15
        Next r
        flxAlarmInfo.Columns(0).Width = 25
        flxAlarmInfo.Columns(1).Width = 141
        flxAlarmInfo.Columns(2).Width = 45
        flxAlarmInfo.Height = mcClsFlxGrid2.CalcHeight(flxAlarmInfo)
        flxAlarmInfo.Width = mcClsFlxGrid2.CalcWidth(flxAlarmInfo)
        ' The group box is 25 pixels taller than the grid.
        frmAlarmHistory.Height = flxAlarmInfo.Height + 25
        For c = 0 To (flxAlarmInfo.ColumnCount - 1)
            flxAlarmInfo.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next c
        flxAlarmInfo.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        flxAlarmInfo(0, 0).Value = "No"
        flxAlarmInfo(COL_ALM_FIX_NAME, 0).Value = frmAlarmStr(5)
        flxAlarmInfo(COL_ALM_FIX_UNIT, 0).Value = frmAlarmStr(6)
        For r = 1 To 10
            flxAlarmInfo(r + 2, 0).Value = r & frmAlarmStr(7)
        Next r
        ' Column 0 numbers each data row from 1 to ALM_INFO_TOTAL.
        For r = 1 To ALM_INFO_TOTAL
            flxAlarmInfo(0, r).Value = r
        Next r
        Dim l As Short
        l = COL_ALM_FIX_NAME
        ' Rows are labelled out of order. Strings 12, 22 and 23 are also reused as labels in the
        ' present-information grid below.
        flxAlarmInfo(l, 1).Value = frmAlarmStr(8)
        flxAlarmInfo(l, 4).Value = frmAlarmStr(9)
        flxAlarmInfo(l, 3).Value = frmAlarmStr(10)
        flxAlarmInfo(l, 5).Value = frmAlarmStr(11)
        flxAlarmInfo(l, 2).Value = frmAlarmStr(12)
        flxAlarmInfo(l, 6).Value = frmAlarmStr(13)
        flxAlarmInfo(l, 7).Value = frmAlarmStr(14)
        flxAlarmInfo(l, 8).Value = frmAlarmStr(15)
        flxAlarmInfo(l, 9).Value = frmAlarmStr(16)
        flxAlarmInfo(l, 10).Value = frmAlarmStr(17)
        flxAlarmInfo(l, 11).Value = frmAlarmStr(18)
        flxAlarmInfo(l, 12).Value = frmAlarmStr(19)
        flxAlarmInfo(l, 13).Value = frmAlarmStr(20)
        flxAlarmInfo(l, 14).Value = frmAlarmStr(21)
        flxAlarmInfo(l, 15).Value = frmAlarmStr(22)
        flxAlarmInfo(l, 16).Value = frmAlarmStr(23)
        flxAlarmInfo(l, 17).Value = frmAlarmStr(24)
        flxAlarmInfo(l, 18).Value = frmAlarmStr(25)
        flxAlarmInfo(l, 19).Value = frmAlarmStr(40)
        ' Rows from 20 on default to STR_NO_DATA. Only a ROM type whose first two characters are
        ' "EY" gets real labels for rows 20 to 26; VB.Left returns a shorter string whole, so it
        ' cannot match.
        For c = 20 To ALM_INFO_TOTAL
            flxAlarmInfo(l, c).Value = STR_NO_DATA
        Next c
        If VB.Left(gsCrRomType, 2) = "EY" Then
            flxAlarmInfo(l, 20).Value = frmAlarmStr(45)
            flxAlarmInfo(l, 21).Value = frmAlarmStr(46)
            flxAlarmInfo(l, 22).Value = frmAlarmStr(47)
            flxAlarmInfo(l, 23).Value = frmAlarmStr(48)
            flxAlarmInfo(l, 24).Value = frmAlarmStr(49)
            flxAlarmInfo(l, 25).Value = frmAlarmStr(75) '2009/3/31 add for check error
            flxAlarmInfo(l, 26).Value = frmAlarmStr(76) '2009/3/31 add for check error
        End If

        l = COL_ALM_FIX_UNIT
        flxAlarmInfo(l, 1).Value = "-"
        flxAlarmInfo(l, 4).Value = "MPa"
        flxAlarmInfo(l, 3).Value = "min-1"
        flxAlarmInfo(l, 5).Value = "%"
        flxAlarmInfo(l, 2).Value = frmAlarmStr(26)
        flxAlarmInfo(l, 6).Value = "Arms"
        flxAlarmInfo(l, 7).Value = "%"
        flxAlarmInfo(l, 8).Value = "Apeak"
        flxAlarmInfo(l, 9).Value = "Apeak"
        flxAlarmInfo(l, 10).Value = "Apeak"
        flxAlarmInfo(l, 11).Value = "Apeak"
        flxAlarmInfo(l, 12).Value = "Apeak"
        flxAlarmInfo(l, 13).Value = "rev"
        flxAlarmInfo(l, 14).Value = "hms"
        flxAlarmInfo(l, 15).Value = "rev"
        flxAlarmInfo(l, 16).Value = "hm"
        flxAlarmInfo(l, 17).Value = frmAlarmStr(36)
        flxAlarmInfo(l, 18).Value = frmAlarmStr(36)
        flxAlarmInfo(l, 19).Value = "deg."
        ' The units mirror the name column: "-" by default, with real units for rows 20 to 26 only
        ' on an "EY" ROM type.
        For c = 20 To ALM_INFO_TOTAL
            flxAlarmInfo(l, c).Value = "-"
        Next c
        If VB.Left(gsCrRomType, 2) = "EY" Then
            flxAlarmInfo(l, 20).Value = "min-1"     '2011-03-14
            flxAlarmInfo(l, 21).Value = "Vdc"       '2011-03-14
            flxAlarmInfo(l, 22).Value = "Apeak"     '2011-03-14
            flxAlarmInfo(l, 23).Value = "-"         '2011-03-14
            flxAlarmInfo(l, 24).Value = "0:H,1:L"   '2011-03-14
            flxAlarmInfo(l, 25).Value = "uF"      '2011-03-14
            flxAlarmInfo(l, 26).Value = "ohm"       '2011-03-14
        End If

        '// Now Information
        flxPresentInfo.RowCount = 10
        ' The column count is not set here; the widths below need at least two columns to exist
        ' already.
        flxPresentInfo.Columns(0).Width = 145
        flxPresentInfo.Columns(1).Width = 115
        flxPresentInfo.Columns(0).DefaultCellStyle.BackColor = Color.LightGray
        flxPresentInfo.Rows(0).DefaultCellStyle.BackColor = Color.LightGray
        For r = 0 To (flxPresentInfo.RowCount - 1)
            flxPresentInfo.Rows(r).Height = 15
        Next r
        flxPresentInfo.Height = mcClsFlxGrid2.CalcHeight(flxPresentInfo)
        flxPresentInfo.Width = mcClsFlxGrid2.CalcWidth(flxPresentInfo)

        flxPresentInfo.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Row 0 holds the column headers. Label rows are addressed through the PRE_ constants
        ' rather than fixed numbers.
        flxPresentInfo(COL_PRE_NAME, 0).Value = frmAlarmStr(27)
        flxPresentInfo(COL_PRE_DATA, 0).Value = frmAlarmStr(28)
        flxPresentInfo(COL_PRE_NAME, PRE_POWER_ON_COUNT).Value = frmAlarmStr(12)
        flxPresentInfo(COL_PRE_NAME, PRE_SUM_REV_MADE).Value = frmAlarmStr(22)
        flxPresentInfo(COL_PRE_NAME, PRE_SUM_TIME_MADE).Value = frmAlarmStr(23)
        flxPresentInfo(COL_PRE_NAME, PRE_PROGRAM_ID).Value = frmAlarmStr(29)
        flxPresentInfo(COL_PRE_NAME, PRE_PROGRAM_VERSION).Value = frmAlarmStr(30)
        flxPresentInfo(COL_PRE_NAME, PRE_CHECK_SUM).Value = frmAlarmStr(31)
        flxPresentInfo(COL_PRE_NAME, PRE_PARAMETER_NUMBER).Value = frmAlarmStr(32)
        flxPresentInfo(COL_PRE_NAME, PRE_DATE).Value = frmAlarmStr(33)
        flxPresentInfo(COL_PRE_NAME, PRE_TIME).Value = frmAlarmStr(34)
    End Sub

    Private Sub cmdCopyScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyScreen.Click
        ' The bitmap is sized to the client area only, so the title bar and borders are left out.
        Dim bitmap As New System.Drawing.Bitmap(Me.ClientSize.Width, Me.ClientSize.Height)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bitmap)
            ' CopyFromScreen reads pixels from the screen, so any window overlapping the form at
            ' that moment is captured too. PointToScreen turns the client origin into the screen
            ' position to copy from.
            g.CopyFromScreen(Me.PointToScreen(New System.Drawing.Point(0, 0)), _
                        New System.Drawing.Point(0, 0), _
                        Me.ClientSize)
        End Using
        ' Set the image to the clipboard
        Clipboard.SetImage(bitmap)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' When the Excel.Application ProgID lookup returns Nothing, the data is written as CSV
        ' instead of through Excel.
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then
            WriteFlexGrid2Csv()
        Else
            WriteFlexGrid2Excel()
        End If
    End Sub

    ''' <summary>
    ''' Writes each grid at its own anchor cell, then adds the version text and optional pump data,
    ''' and finishes the sheet. gExl is shared with the cExl helper calls, so the sheet must be
    ''' created before any write.
    ''' </summary>
    Public Sub WriteFlexGrid2Excel()
        '******************************
        'write flex grid information to excel file
        'since ver 2.3.4
        '******************************
        Dim str(0, 0) As String
        Dim sPumpCapa(1, 1) As String

        ' Disabling the form stops a second Save while the export runs. The Finally block
        ' re-enables it and closes the wait dialog, even if a step throws. With no Catch, the
        ' error still reaches the caller.
        Me.Enabled = False
        Try
        '// Create excel sheet ///
        gExl = ExcelSheetCreate()

        '// Create dialog for waiting ///
        gWaitDlg.Initialize(frmAlarmStr(35), 6)
        gWaitDlg.cmdCancelVisible(False)
        gWaitDlg.Show()

        '/// Write data to flex grid ///
        cExl.WriteFlexGrid2Excel(gExl, flxAlarmName, "B2")
        gWaitDlg.SetProgress(1)
        cExl.WriteFlexGrid2Line(gExl, flxAlarmName, "B2")
        gWaitDlg.SetProgress(2)
        cExl.WriteFlexGrid2Excel(gExl, flxAlarmInfo, "B14")
        gWaitDlg.SetProgress(3)
        cExl.WriteFlexGrid2Line(gExl, flxAlarmInfo, "B14")
        gWaitDlg.SetProgress(4)
        cExl.WriteFlexGrid2Excel(gExl, flxPresentInfo, "E2")
        gWaitDlg.SetProgress(5)
        cExl.WriteFlexGrid2Line(gExl, flxPresentInfo, "E2")


        gWaitDlg.SetProgress(6)
        '// Set Application type and system information ///
        str(0, 0) = "HYBRID-WIN:" & My.Application.Info.Version.Major & "." & _
                                My.Application.Info.Version.Minor & "." & _
                                My.Application.Info.Version.Build
        ' The text has the form HYBRID-WIN:major.minor.build, with the revision part left out. It
        ' is written from a one-cell array at H2.
        cExl.writeRangeStr(gExl, str, "H2")

        ' The pump block is written at H4 only when the low value is nonzero; the high value is
        ' then written even if it is zero. Index 0 pairs the low label with its value and index 1
        ' does the same for the high one, so a low value of 12.5 is shown as "12.5 [cc/rev]".
        If mdPumpCapaL <> 0 Then
            sPumpCapa(0, 0) = frmAlarmStr(77)
            sPumpCapa(1, 0) = frmAlarmStr(78)

            sPumpCapa(0, 1) = mdPumpCapaL.ToString() & " [cc/rev]"
            sPumpCapa(1, 1) = mdPumpCapaH.ToString() & " [cc/rev]"
            cExl.writeRangeStr(gExl, sPumpCapa, "H4")
        End If


        ' These finishing calls come after every write, so they act on the completed sheet.
        cExl.FitCols(gExl)

        cExl.VisibleEnb()

        cExl.EndApp()

        Finally
        gWaitDlg.CloseEx()
        Me.Enabled = True
        End Try
    End Sub
End Class
