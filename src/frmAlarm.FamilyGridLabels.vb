' Fills the fixed name and unit columns of the flxAlarmInfo grid with row labels for one of
' several controller layouts, so that each alarm-info row shows what its value means and in which
' unit. Each setInit method writes column COL_ALM_FIX_NAME first and then COL_ALM_FIX_UNIT, and
' addresses cells as (column, row) with rows running up to ALM_INFO_TOTAL. Labels come from string
' arrays filled elsewhere (frmAlarmStr and the layout-specific IMS, DPSL and Akz arrays), while
' most units are literal text. All five methods share the one grid and write only the rows they
' list, so for any written row the method that ran last decides what it shows.
Partial Class frmAlarm
    Inherits System.Windows.Forms.Form

#Region "Fields"
    ' MainForm 의 StringDictionary 에서 해당 화면에서 쓰는 String 만을 모아놓은 것
#End Region

#Region "FlexGrid 설정 Methods"
    ''' <summary>
    ''' Labels the NEco layout. Rows 1 to 31 get a name and a unit, rows 33 up to ALM_INFO_TOTAL get
    ''' padding, and row 32 is not written by this method. Compared with setInitNEcoRFlexGrid, rows
    ''' 8 to 12, 19 and 22 carry the literal "(Reserve)" name instead of a string from frmAlarmStr,
    ''' and rows 28 to 31 use other strings and units.
    ''' </summary>
    Private Sub setInitNEcoFlexGrid()
        'NecoF Alarm 초기화
        Dim i As Integer
        With flxAlarmInfo
            Dim iColNum As Integer = COL_ALM_FIX_NAME
            ' Grid rows do not follow string index order here. Indexes 8 to 12 land on rows 1, 4,
            ' 3, 5 and 2, so row 2 gets frmAlarmStr(12) and row 4 gets frmAlarmStr(9). The unit
            ' pass below uses the same row numbers, so a name and its unit must be moved together.
            .Item(iColNum, 1).Value = frmAlarmStr(8) '  "Hyd. Press."
            .Item(iColNum, 4).Value = frmAlarmStr(9)
            .Item(iColNum, 3).Value = frmAlarmStr(10)  '"Gov. Speed"
            .Item(iColNum, 5).Value = frmAlarmStr(11)
            .Item(iColNum, 2).Value = frmAlarmStr(12) '  "Gov. Spd Error"
            .Item(iColNum, 6).Value = frmAlarmStr(13)  '"RMS Current"
            .Item(iColNum, 7).Value = frmAlarmStr(14) '  "Load Limit"
            ' The "(Reserve)" rows still receive a unit in the second pass (Apeak for rows 8 to 12
            ' and 22, deg. for row 19), so only the name column sets them apart.
            .Item(iColNum, 8).Value = "(Reserve)"
            .Item(iColNum, 9).Value = "(Reserve)"
            .Item(iColNum, 10).Value = "(Reserve)"
            .Item(iColNum, 11).Value = "(Reserve)"
            .Item(iColNum, 12).Value = "(Reserve)"
            .Item(iColNum, 13).Value = frmAlarmStr(20) '  "Load Run Time"
            .Item(iColNum, 14).Value = frmAlarmStr(21) '  "Total Run"
            .Item(iColNum, 15).Value = frmAlarmStr(22) ' "Engine Starts"
            .Item(iColNum, 16).Value = frmAlarmStr(23) '  "Hour Meter"
            .Item(iColNum, 17).Value = frmAlarmStr(24) ' "Governor Speed(%)"
            .Item(iColNum, 18).Value = frmAlarmStr(25) ' "Synchro. Speed(%)"
            .Item(iColNum, 19).Value = "(Reserve)"
            .Item(iColNum, 20).Value = frmAlarmStr(45) '  "Generator Speed"
            .Item(iColNum, 21).Value = frmAlarmStr(46) '  "Gen. Cap Volt"
            .Item(iColNum, 22).Value = "(Reserve)"
            .Item(iColNum, 23).Value = frmAlarmStr(48) '  "Gen Vdc Set Point"
            .Item(iColNum, 24).Value = frmAlarmStr(49) '  "R-Load [ON/OFF]"
            ' Row 25 takes index 59 while rows 26 to 31 continue from 53 to 58, so string indexes
            ' are not contiguous across these rows.
            .Item(iColNum, 25).Value = frmAlarmStr(59) '  "R-Load Pulse Width"
            .Item(iColNum, 26).Value = frmAlarmStr(53) '  "Coolant Temp 1~4"
            .Item(iColNum, 27).Value = frmAlarmStr(54) '  "Lube-Oil Temp 1~4"
            .Item(iColNum, 28).Value = frmAlarmStr(55)
            .Item(iColNum, 29).Value = frmAlarmStr(56) '  "Volt Unbalance rms"
            .Item(iColNum, 30).Value = frmAlarmStr(57) '  "Supply Curr rms"
            .Item(iColNum, 31).Value = frmAlarmStr(58) '  "Supply Speed"
            ' When ALM_INFO_TOTAL is below 33 this loop body never runs. Otherwise each remaining
            ' row gets STR_NO_DATA as its name.
            For i = 33 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = STR_NO_DATA
            Next
            ' Second pass over the same rows, now in the unit column. Row 2 takes its unit from
            ' frmAlarmStr(26), and rows 17, 18, 25 and 26 take theirs from frmAlarmStr(36). All
            ' other units are literal text.
            iColNum = COL_ALM_FIX_UNIT
            .Item(iColNum, 1).Value = "-"
            .Item(iColNum, 4).Value = "MPa"
            .Item(iColNum, 3).Value = "min-1"
            .Item(iColNum, 5).Value = "%"
            .Item(iColNum, 2).Value = frmAlarmStr(26)
            .Item(iColNum, 6).Value = "Arms"
            .Item(iColNum, 7).Value = "%"
            .Item(iColNum, 8).Value = "Apeak"
            .Item(iColNum, 9).Value = "Apeak"
            .Item(iColNum, 10).Value = "Apeak"
            .Item(iColNum, 11).Value = "Apeak"
            .Item(iColNum, 12).Value = "Apeak"
            .Item(iColNum, 13).Value = "rev"
            .Item(iColNum, 14).Value = "hms"
            .Item(iColNum, 15).Value = "rev"
            .Item(iColNum, 16).Value = "hm"
            .Item(iColNum, 17).Value = frmAlarmStr(36)
            .Item(iColNum, 18).Value = frmAlarmStr(36)
            .Item(iColNum, 19).Value = "deg."
            .Item(iColNum, 20).Value = "min-1"
            .Item(iColNum, 21).Value = "Vdc"
            .Item(iColNum, 22).Value = "Apeak"
            .Item(iColNum, 23).Value = "-"
            .Item(iColNum, 24).Value = "0:H,1:L"
            .Item(iColNum, 25).Value = frmAlarmStr(36)
            .Item(iColNum, 26).Value = frmAlarmStr(36)
            .Item(iColNum, 27).Value = "kW"
            .Item(iColNum, 28).Value = "%"
            .Item(iColNum, 29).Value = "%"
            .Item(iColNum, 30).Value = "-"
            .Item(iColNum, 31).Value = "-"
            ' Padding rows get a dash as their unit. The IMS and DPSL methods put STR_NO_DATA in
            ' both columns instead.
            For i = 33 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = "-"
            Next
        End With
    End Sub
    ''' <summary>
    ''' Same row numbering as setInitNEcoFlexGrid for rows 1 to 27, but every row from 1 to 30 gets
    ''' a string name. Rows 31 and 32 are not written by this method, and rows 33 and up are padded
    ''' as in the NEco layout.
    ''' </summary>
    Private Sub setInitNEcoRFlexGrid()
        'NecoRF Alarm 초기화
        Dim i As Integer
        With flxAlarmInfo
            Dim iColNum As Integer = COL_ALM_FIX_NAME
            .Item(iColNum, 1).Value = frmAlarmStr(8) '  "Hyd. Press."
            .Item(iColNum, 4).Value = frmAlarmStr(9)
            .Item(iColNum, 3).Value = frmAlarmStr(10)
            .Item(iColNum, 5).Value = frmAlarmStr(11)
            .Item(iColNum, 2).Value = frmAlarmStr(12) '  "Gov. Spd Error"
            .Item(iColNum, 6).Value = frmAlarmStr(13)  '"RMS Current"
            .Item(iColNum, 7).Value = frmAlarmStr(14) '  "Load Limit"
            ' Rows 8 to 12 take the consecutive strings 15 to 19, and rows 19 and 22 later take
            ' strings 40 and 47. The NEco layout leaves all of these rows as "(Reserve)".
            .Item(iColNum, 8).Value = frmAlarmStr(15)  '  "LLSV 1"
            .Item(iColNum, 9).Value = frmAlarmStr(16) '  "LLSV 2"
            .Item(iColNum, 10).Value = frmAlarmStr(17)  '  "LLSV Average"
            .Item(iColNum, 11).Value = frmAlarmStr(18) '  "CurOffset 1"
            .Item(iColNum, 12).Value = frmAlarmStr(19) '  "CurOffset 2"
            .Item(iColNum, 13).Value = frmAlarmStr(20) '  "Load Run Time"
            .Item(iColNum, 14).Value = frmAlarmStr(21) '  "Total Run"
            .Item(iColNum, 15).Value = frmAlarmStr(22) ' "Engine Starts"
            .Item(iColNum, 16).Value = frmAlarmStr(23) '  "Hour Meter"
            .Item(iColNum, 17).Value = frmAlarmStr(24) ' "Governor Speed(%)"
            .Item(iColNum, 18).Value = frmAlarmStr(25) ' "Synchro. Speed(%)"
            .Item(iColNum, 19).Value = frmAlarmStr(40) ' "Actual Gen. Angle"
            .Item(iColNum, 20).Value = frmAlarmStr(45) '  "Generator Speed"
            .Item(iColNum, 21).Value = frmAlarmStr(46) '  "Gen. Cap Volt"
            .Item(iColNum, 22).Value = frmAlarmStr(47) '  "Exciter i"
            .Item(iColNum, 23).Value = frmAlarmStr(48) '  "Gen Vdc Set Point"
            .Item(iColNum, 24).Value = frmAlarmStr(49) '  "R-Load [ON/OFF]"
            .Item(iColNum, 25).Value = frmAlarmStr(59) '  "R-Load Pulse Width"
            .Item(iColNum, 26).Value = frmAlarmStr(53) '  "Coolant Temp 1~4"
            .Item(iColNum, 27).Value = frmAlarmStr(54) '  "Lube-Oil Temp 1~4"
            ' Rows 28 to 30 are where this layout differs from NEco in both columns. Here the
            ' names come from strings 73, 75 and 76, and the unit pass gives them ms, uF and ohm.
            .Item(iColNum, 28).Value = frmAlarmStr(73)
            .Item(iColNum, 29).Value = frmAlarmStr(75) '  "CapOhmic"
            .Item(iColNum, 30).Value = frmAlarmStr(76) '  "DC-Link Res"
            For i = 33 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = STR_NO_DATA
            Next
            ' Units for rows 1 to 27 match the NEco unit pass line for line, so only rows 28 to 30
            ' need checking when the two layouts are compared.
            iColNum = COL_ALM_FIX_UNIT
            .Item(iColNum, 1).Value = "-"
            .Item(iColNum, 4).Value = "MPa"
            .Item(iColNum, 3).Value = "min-1"
            .Item(iColNum, 5).Value = "%"
            .Item(iColNum, 2).Value = frmAlarmStr(26)
            .Item(iColNum, 6).Value = "Arms"
            .Item(iColNum, 7).Value = "%"
            .Item(iColNum, 8).Value = "Apeak"
            .Item(iColNum, 9).Value = "Apeak"
            .Item(iColNum, 10).Value = "Apeak"
            .Item(iColNum, 11).Value = "Apeak"
            .Item(iColNum, 12).Value = "Apeak"
            .Item(iColNum, 13).Value = "rev"
            .Item(iColNum, 14).Value = "hms"
            .Item(iColNum, 15).Value = "rev"
            .Item(iColNum, 16).Value = "hm"
            .Item(iColNum, 17).Value = frmAlarmStr(36)
            .Item(iColNum, 18).Value = frmAlarmStr(36)
            .Item(iColNum, 19).Value = "deg."
            .Item(iColNum, 20).Value = "min-1"
            .Item(iColNum, 21).Value = "Vdc"
            .Item(iColNum, 22).Value = "Apeak"
            .Item(iColNum, 23).Value = "-"
            .Item(iColNum, 24).Value = "0:H,1:L"
            .Item(iColNum, 25).Value = frmAlarmStr(36)
            .Item(iColNum, 26).Value = frmAlarmStr(36)
            .Item(iColNum, 27).Value = "kW"
            .Item(iColNum, 28).Value = "ms"
            .Item(iColNum, 29).Value = "uF"
            .Item(iColNum, 30).Value = "ohm"
            For i = 33 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = "-"
            Next
        End With
    End Sub
    ''' <summary>
    ''' Rows 1 to 18 map one to one onto frmAlarmStrIMS(1) to frmAlarmStrIMS(18), so row n shows
    ''' string n. From row 19 on, both columns get STR_NO_DATA.
    ''' </summary>
    Private Sub setInitImsFlexGrid()
        Dim i As Integer
        With flxAlarmInfo
            Dim iColNum As Integer = COL_ALM_FIX_NAME
            .Item(iColNum, 1).Value = frmAlarmStrIMS(1)
            .Item(iColNum, 2).Value = frmAlarmStrIMS(2)
            .Item(iColNum, 3).Value = frmAlarmStrIMS(3)
            .Item(iColNum, 4).Value = frmAlarmStrIMS(4)
            .Item(iColNum, 5).Value = frmAlarmStrIMS(5)
            .Item(iColNum, 6).Value = frmAlarmStrIMS(6)
            .Item(iColNum, 7).Value = frmAlarmStrIMS(7)
            .Item(iColNum, 8).Value = frmAlarmStrIMS(8)
            .Item(iColNum, 9).Value = frmAlarmStrIMS(9)
            .Item(iColNum, 10).Value = frmAlarmStrIMS(10)
            .Item(iColNum, 11).Value = frmAlarmStrIMS(11)
            .Item(iColNum, 12).Value = frmAlarmStrIMS(12)
            .Item(iColNum, 13).Value = frmAlarmStrIMS(13)
            .Item(iColNum, 14).Value = frmAlarmStrIMS(14)
            .Item(iColNum, 15).Value = frmAlarmStrIMS(15)
            .Item(iColNum, 16).Value = frmAlarmStrIMS(16)
            .Item(iColNum, 17).Value = frmAlarmStrIMS(17)
            .Item(iColNum, 18).Value = frmAlarmStrIMS(18)
            For i = 19 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = STR_NO_DATA
            Next
            iColNum = COL_ALM_FIX_UNIT
            .Item(iColNum, 1).Value = "-"
            .Item(iColNum, 2).Value = "-"
            ' Row 3 is the only IMS unit drawn from frmAlarmStr, using index 26. Every other unit
            ' in this layout is a literal.
            .Item(iColNum, 3).Value = frmAlarmStr(26)
            .Item(iColNum, 4).Value = "MPa"
            .Item(iColNum, 5).Value = "min-1"
            .Item(iColNum, 6).Value = "Apeak"
            .Item(iColNum, 7).Value = "rev"
            .Item(iColNum, 8).Value = "hms"
            .Item(iColNum, 9).Value = "rev"
            .Item(iColNum, 10).Value = "hm"
            .Item(iColNum, 11).Value = "deg."
            .Item(iColNum, 12).Value = "Hz"
            .Item(iColNum, 13).Value = "Hz"
            .Item(iColNum, 14).Value = "V"
            .Item(iColNum, 15).Value = "kW"
            .Item(iColNum, 16).Value = "Vdc"
            .Item(iColNum, 17).Value = "deg."
            .Item(iColNum, 18).Value = "%"
            ' Unused unit cells get STR_NO_DATA rather than the dash used by the NEco layouts.
            For i = 19 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = STR_NO_DATA
            Next
        End With
    End Sub
    ''' <summary>
    ''' Rows 1 to 15 take frmAlarmStrDPSL(1) to frmAlarmStrDPSL(15) in order. Rows 16 up to
    ''' ALM_INFO_TOTAL get STR_NO_DATA in both the name and the unit column. Every DPSL unit is
    ''' literal text.
    ''' </summary>
    Private Sub setInitDpslFlexGrid()
        Dim i As Integer
        With flxAlarmInfo
            Dim iColNum As Integer = COL_ALM_FIX_NAME
            .Item(iColNum, 1).Value = frmAlarmStrDPSL(1)
            .Item(iColNum, 2).Value = frmAlarmStrDPSL(2)
            .Item(iColNum, 3).Value = frmAlarmStrDPSL(3)
            .Item(iColNum, 4).Value = frmAlarmStrDPSL(4)
            .Item(iColNum, 5).Value = frmAlarmStrDPSL(5)
            .Item(iColNum, 6).Value = frmAlarmStrDPSL(6)
            .Item(iColNum, 7).Value = frmAlarmStrDPSL(7)
            .Item(iColNum, 8).Value = frmAlarmStrDPSL(8)
            .Item(iColNum, 9).Value = frmAlarmStrDPSL(9)
            .Item(iColNum, 10).Value = frmAlarmStrDPSL(10)
            .Item(iColNum, 11).Value = frmAlarmStrDPSL(11)
            .Item(iColNum, 12).Value = frmAlarmStrDPSL(12)
            .Item(iColNum, 13).Value = frmAlarmStrDPSL(13)
            .Item(iColNum, 14).Value = frmAlarmStrDPSL(14)
            .Item(iColNum, 15).Value = frmAlarmStrDPSL(15)
            For i = 16 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = STR_NO_DATA
            Next
            iColNum = COL_ALM_FIX_UNIT
            .Item(iColNum, 1).Value = "-"
            .Item(iColNum, 2).Value = "-"
            .Item(iColNum, 3).Value = "-"
            .Item(iColNum, 4).Value = "hms"
            .Item(iColNum, 5).Value = "-"
            .Item(iColNum, 6).Value = "hm"
            .Item(iColNum, 7).Value = "A"
            .Item(iColNum, 8).Value = "A"
            .Item(iColNum, 9).Value = "A"
            .Item(iColNum, 10).Value = "A"
            .Item(iColNum, 11).Value = "V"
            .Item(iColNum, 12).Value = "V"
            .Item(iColNum, 13).Value = "-"
            .Item(iColNum, 14).Value = "-"
            .Item(iColNum, 15).Value = "-"
            For i = 16 To ALM_INFO_TOTAL
                .Item(iColNum, i).Value = STR_NO_DATA
            Next
        End With
    End Sub
    ''' <summary>
    ''' Chooses between two layouts by comparing CommonLib.giCrAppNum with BRAND_MODE.MODE_STD. The
    ''' MODE_STD layout fills rows 2 to 13 and pads the rest, while the other layout fills rows 2 to
    ''' 27 and has no padding loop. Neither branch writes row 1. Cells are set through the grid's
    ''' own indexer rather than through .Item as in the other methods.
    ''' </summary>
    Private Sub setInitAkzFlexGrid()

        ' Generic Alarm 초기화 
        Dim j As Object
        ' In this method i holds a column number, not a row. j is the row counter of the padding
        ' loops, and because it is declared As Object those loops run with an Object counter.
        Dim i As Short
        If CommonLib.giCrAppNum = BRAND_MODE.MODE_STD Then       ' ADEC
            i = COL_ALM_FIX_NAME
            ' In this branch row n takes frmAlarmStrAkz(n - 1). For example, row 2 gets index 1
            ' and row 13 gets index 12.
            flxAlarmInfo(i, 2).Value = frmAlarmStrAkz(1) '  "Start Mode"
            flxAlarmInfo(i, 3).Value = frmAlarmStrAkz(2) '  "State-Name"
            flxAlarmInfo(i, 4).Value = frmAlarmStrAkz(3) '  "State-Code"
            flxAlarmInfo(i, 5).Value = frmAlarmStrAkz(4) '  "Alarm-Code"
            flxAlarmInfo(i, 6).Value = frmAlarmStrAkz(5) '  "Shdn-Code"
            flxAlarmInfo(i, 7).Value = frmAlarmStrAkz(6)  '  "Status Bit 1"
            flxAlarmInfo(i, 8).Value = frmAlarmStrAkz(7)  '  "Status Bit 2"
            flxAlarmInfo(i, 9).Value = frmAlarmStrAkz(8) '  "Status Bit 3"
            flxAlarmInfo(i, 10).Value = frmAlarmStrAkz(9)  '  "Status Bit 4"
            flxAlarmInfo(i, 11).Value = frmAlarmStrAkz(10)  '  "Status Bit 5"
            flxAlarmInfo(i, 12).Value = frmAlarmStrAkz(11)  '  "Status Bit 6"
            flxAlarmInfo(i, 13).Value = frmAlarmStrAkz(12) '  "Ext.Shutdown"

            For j = 14 To ALM_INFO_TOTAL
                flxAlarmInfo(i, j).Value = STR_NO_DATA
            Next
            i = COL_ALM_FIX_UNIT
            ' Rows 2 to 8 all share the unit string frmAlarmStr(36), and rows 9 to 13 have literal
            ' units.
            flxAlarmInfo(i, 2).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 3).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 4).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 5).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 6).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 7).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 8).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 9).Value = "rps"
            flxAlarmInfo(i, 10).Value = "pulse"
            flxAlarmInfo(i, 11).Value = "V"
            flxAlarmInfo(i, 12).Value = "A"
            flxAlarmInfo(i, 13).Value = "min"
            For j = 14 To ALM_INFO_TOTAL
                flxAlarmInfo(i, j).Value = "-"
            Next
        Else          ' UNIC,IncontActrics
            ' Names here do not follow index order. Row 6 gets STR_NO_DATA, rows 7 to 9 take
            ' indexes 5 to 7, rows 10 and 11 take 13 and 14, and rows 12 and 13 go back to 8 and
            ' 9.
            i = COL_ALM_FIX_NAME
            flxAlarmInfo(i, 2).Value = frmAlarmStrAkz(1)
            flxAlarmInfo(i, 3).Value = frmAlarmStrAkz(2)
            flxAlarmInfo(i, 4).Value = frmAlarmStrAkz(3)
            flxAlarmInfo(i, 5).Value = frmAlarmStrAkz(4)
            ' Row 6 shows no name but still receives the frmAlarmStr(36) unit in the unit pass
            ' below.
            flxAlarmInfo(i, 6).Value = STR_NO_DATA
            flxAlarmInfo(i, 7).Value = frmAlarmStrAkz(5)
            flxAlarmInfo(i, 8).Value = frmAlarmStrAkz(6)
            flxAlarmInfo(i, 9).Value = frmAlarmStrAkz(7)
            flxAlarmInfo(i, 10).Value = frmAlarmStrAkz(13)
            flxAlarmInfo(i, 11).Value = frmAlarmStrAkz(14)
            flxAlarmInfo(i, 12).Value = frmAlarmStrAkz(8)
            flxAlarmInfo(i, 13).Value = frmAlarmStrAkz(9)
            flxAlarmInfo(i, 14).Value = frmAlarmStrAkz(15)
            flxAlarmInfo(i, 15).Value = frmAlarmStrAkz(16)
            flxAlarmInfo(i, 16).Value = frmAlarmStrAkz(10)
            flxAlarmInfo(i, 17).Value = frmAlarmStrAkz(11)
            flxAlarmInfo(i, 18).Value = frmAlarmStrAkz(17)
            flxAlarmInfo(i, 19).Value = frmAlarmStrAkz(18)
            ' From row 20 on, each name index is used for two adjacent rows: 19 for rows 20 and
            ' 21, 20 for rows 22 and 23, and so on up to 22 for rows 26 and 27. The unit pass
            ' pairs these rows as h:m with day three times, then m:s with h, so the two rows of a
            ' pair differ only in unit.
            flxAlarmInfo(i, 20).Value = frmAlarmStrAkz(19)
            flxAlarmInfo(i, 21).Value = frmAlarmStrAkz(19)
            flxAlarmInfo(i, 22).Value = frmAlarmStrAkz(20)
            flxAlarmInfo(i, 23).Value = frmAlarmStrAkz(20)
            flxAlarmInfo(i, 24).Value = frmAlarmStrAkz(21)
            flxAlarmInfo(i, 25).Value = frmAlarmStrAkz(21)
            flxAlarmInfo(i, 26).Value = frmAlarmStrAkz(22)
            flxAlarmInfo(i, 27).Value = frmAlarmStrAkz(22)

            ' Rows 2 to 11 share frmAlarmStr(36) as their unit. Rows 18 and 19 take
            ' frmAlarmStr(26), and the remaining rows use literals.
            i = COL_ALM_FIX_UNIT
            flxAlarmInfo(i, 2).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 3).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 4).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 5).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 6).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 7).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 8).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 9).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 10).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 11).Value = frmAlarmStr(36)
            flxAlarmInfo(i, 12).Value = "rps"
            flxAlarmInfo(i, 13).Value = "pulse"
            flxAlarmInfo(i, 14).Value = "pulse"
            flxAlarmInfo(i, 15).Value = "min-1"
            flxAlarmInfo(i, 16).Value = "V"
            flxAlarmInfo(i, 17).Value = "A"
            'CHP 부분부하에서 Run Hour, Start Count Data Invalid 증상 해결.
            flxAlarmInfo(i, 18).Value = frmAlarmStr(26)
            flxAlarmInfo(i, 19).Value = frmAlarmStr(26)
            flxAlarmInfo(i, 20).Value = "h:m"
            flxAlarmInfo(i, 21).Value = "day"
            'CHP 마이컴 부분부하 적산치 Invalid 문제 해결을 위해 Source Update
            flxAlarmInfo(i, 22).Value = "h:m"
            flxAlarmInfo(i, 23).Value = "day"
            flxAlarmInfo(i, 24).Value = "h:m"
            flxAlarmInfo(i, 25).Value = "day"
            flxAlarmInfo(i, 26).Value = "m:s"
            ' This branch ends at row 27 and has no padding loop, so rows after 27 are not written
            ' by it.
            flxAlarmInfo(i, 27).Value = "h"
        End If
    End Sub
#End Region

End Class
