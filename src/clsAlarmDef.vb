''' <summary>
''' Turns a unit type and an alarm number into alarm text by reading one of three string tables that
''' the constructor fills once from GetStrTblAlm, each keyed by a string such as "TypeAlarm(4,20)".
''' TypeAlarm serves the SUT, MC, NEco, IMS and DPSL lookups, TypeAlarmEco serves the Eco lookup,
''' and TypeAlarmAkz serves the two Akz lookups. Each getter picks a row, usually from the unit type
''' but for NEco from the first four characters of gsCrRomType. It then reads the cell for the alarm
''' number and, in most paths, replaces an empty cell with " -  Undefined alarm No." plus the
''' number. The tables are private and are filled only in Class_Initialize_Renamed, which New calls,
''' so every getter depends on that load having finished.
''' </summary>
Friend Class clsAlarmDef
    ''' <summary>
    ''' Rows 0..10 by columns 0..100. Rows 0..5, 7 and 8 are loaded, with filled columns grouped low
    ''' (up to 31) and from 51 up to at most 77. For example, row 4 holds 0..26, 29..31 and 51..69.
    ''' Some unit types are sent to a row with a different number, such as unit 1 to row 8.
    ''' </summary>
    Private TypeAlarm(10, 100) As String
    ''' <summary>
    ''' Same shape as TypeAlarm, but only row 0 is loaded (columns 0..15 and 19..22);
    ''' getTypeAlarmEco reads it with the unit type as the row.
    ''' </summary>
    Private TypeAlarmEco(10, 100) As String
    ''' <summary>
    ''' Rows 0..12 by columns 0..299. Rows 0 and 9 are loaded from the "TypeAlarmAkz(0,n)" keys, and
    ''' rows 10, 11 and 12 all from the "TypeAlarmAkz(10,n)" keys. The highest filled column is 255,
    ''' so a low byte taken from an alarm number in getTypeAlarmAkz always indexes inside the array.
    ''' </summary>
    Private TypeAlarmAkz(12, 299) As String

    Private Const ALARM_TYPE_NUM As Integer = 4
    ''' <summary>
    ''' Row of TypeAlarm that getTypeAlarmNEco reads when gsCrRomType starts with "EY06".
    ''' </summary>
    Private Const ALARM_TYPE_NECO_NUM As Integer = 5
    ''' <summary>
    ''' Row of TypeAlarm that getTypeAlarmNEco reads when gsCrRomType starts with "EY10".
    ''' </summary>
    Private Const ALARM_TYPE_EHUR40 As Integer = 7
    ''' <summary>
    ''' Row read by getTypeAlarmSUT and getTypeAlarmSUT_MC for unit type 1, so unit 1 gets row 8's
    ''' text.
    ''' </summary>
    Private Const ALARM_TYPE_EY01 As Integer = 8
    ''' <summary>
    ''' Row read for unit type 3; it equals the unit number, so unit 3 gets the same row it would
    ''' get through a direct row lookup.
    ''' </summary>
    Private Const ALARM_TYPE_EX03 As Integer = 3

    ''' <summary>
    ''' Looks up TypeAlarm text for a unit type and alarm number. For unit 0 whose revision,
    ''' converted by cnvRev2Num, is below that of "1F00", numbers 21 and up are first raised by 30,
    ''' so alarms 21..29 land on the row-0 entries 51..59. Because iNum is ByRef, the caller's
    ''' variable keeps the raised number afterwards. VB's And does not short-circuit, so cnvRev2Num
    ''' runs on sRev whatever the unit type.
    ''' </summary>
    Public Function getTypeAlarmSUT(ByRef iTypeUnit As Short, ByRef sRev As String, ByRef iNum As Short) As String
        ' This empty string is what the caller gets whenever an early Exit Function is taken.
        getTypeAlarmSUT = ""
        If (iTypeUnit < 0) And (10 < iTypeUnit) Then Exit Function
        If (iNum < 0) And (100 < iNum) Then Exit Function

        ' make num
        If iTypeUnit = 0 And cnvRev2Num(sRev) < cnvRev2Num("1F00") And iNum >= 21 Then iNum += 30

        ' The bound check runs after the revision shift, so it sees the shifted number. For
        ' example, unit 0 on an old revision with alarm 75 becomes 105 and yields "-", while the
        ' same alarm on a newer revision reads column 75. Negative numbers also yield "-".
        If (iNum < TypeAlarm.GetLowerBound(1)) Or (TypeAlarm.GetUpperBound(1) < iNum) Then
            getTypeAlarmSUT = "-"
            Exit Function
        End If
        ' Units 1 and 3 go to the rows named by the constants, unit 4 reads row 4, and every other
        ' unit reads the row equal to its own number.
        Select Case iTypeUnit
            Case 1
                ' Example: unit 1 with alarm 30 reads TypeAlarm(8, 30), which is a loaded cell.
                getTypeAlarmSUT = TypeAlarm(ALARM_TYPE_EY01, iNum)
            Case 4
                getTypeAlarmSUT = TypeAlarm(4, iNum)
            Case 3
                ' Here and in the default branch unit 3 would reach the same row; the constant
                ' only names it.
                getTypeAlarmSUT = TypeAlarm(ALARM_TYPE_EX03, iNum)
            Case Else
                ' Unit 0 reaches this branch and reads row 0, which holds 0..20 and 51..59; unit 2
                ' reads row 2, unit 5 reads row 5, and so on.
                getTypeAlarmSUT = TypeAlarm(iTypeUnit, iNum)
        End Select

        ' The number shown is the possibly shifted one. For example, unit 0 on an old revision
        ' with alarm 35 reads column 65, which row 0 leaves empty, and returns " -  Undefined
        ' alarm No.65".
        If "" = getTypeAlarmSUT Then getTypeAlarmSUT = " -  Undefined alarm No." & CStr(iNum)
    End Function

    ''' <summary>
    ''' Same row mapping as getTypeAlarmSUT for units 1, 3 and 4, but with no revision shift and no
    ''' "-" range check. Any other unit type falls through to the undefined text. A number outside
    ''' 0..100 gives the empty string.
    ''' </summary>
    Public Function getTypeAlarmSUT_MC(ByVal iTypeUnit As Integer, ByVal sRev As String, ByVal iNum As Integer) As String
        ' Stays the result when the number falls outside 0..100, so this variant gives "" where
        ' getTypeAlarmSUT would give "-".
        getTypeAlarmSUT_MC = ""
        If (iTypeUnit < 0) And (10 < iTypeUnit) Then Exit Function
        If (iNum < 0) Or (100 < iNum) Then Exit Function
        ' make num
        Select Case iTypeUnit
            Case 1
                ' The number is never shifted here, so unit 1 with alarm 21 reads column 21 of row
                ' 8 whatever sRev holds.
                getTypeAlarmSUT_MC = TypeAlarm(ALARM_TYPE_EY01, iNum)
            Case 4
                getTypeAlarmSUT_MC = TypeAlarm(4, iNum)
            Case 3
                getTypeAlarmSUT_MC = TypeAlarm(ALARM_TYPE_EX03, iNum)
        End Select
        ' Unlike getTypeAlarmSUT, the number shown is always the caller's unchanged value.
        If "" = getTypeAlarmSUT_MC Then getTypeAlarmSUT_MC = " -  Undefined alarm No." & CStr(iNum)
    End Function

    ''' <summary>
    ''' Looks up TypeAlarm text with the row chosen from the ROM type string gsCrRomType rather than
    ''' from iTypeUnit: "EY06" reads row 5 and "EY10" reads row 7. A number outside 0..100 gives "-"
    ''' before the ROM type is consulted.
    ''' </summary>
    Public Function getTypeAlarmNEco(ByVal iTypeUnit As Integer, ByVal sRev As String, ByVal iNum As Integer) As String
        ' The bounds come from TypeAlarm's second dimension, 0..100, so the later row lookups
        ' cannot leave the array on the column side.
        If (iNum < TypeAlarm.GetLowerBound(1)) Or (TypeAlarm.GetUpperBound(1) < iNum) Then
            getTypeAlarmNEco = "-"
        Else
            ' Only the first four characters are compared, so "EY10" followed by any suffix still
            ' selects row 7.
            Select Case Mid(gsCrRomType, 1, 4)
                Case "EY06"
                    ' Example: with "EY06", alarm 25 reads TypeAlarm(5, 25). That cell is skipped
                    ' when row 5 is loaded, so the result is the undefined text with No.25.
                    getTypeAlarmNEco = TypeAlarm(ALARM_TYPE_NECO_NUM, iNum)
                Case "EY10"
                    getTypeAlarmNEco = TypeAlarm(ALARM_TYPE_EHUR40, iNum)
                ' Any other prefix assigns nothing, so the result is still Nothing. VB's = treats
                ' Nothing as equal to "", so the check below turns it into the undefined text.
                Case Else
            End Select
        End If

        ' Example: with prefix "EY10", alarm 0 reads TypeAlarm(7, 0). That cell is never loaded,
        ' because row 7 starts at column 1, so the call returns " -  Undefined alarm No.0".
        If "" = getTypeAlarmNEco Then getTypeAlarmNEco = " -  Undefined alarm No." & CStr(iNum)
    End Function

    ''' <summary>
    ''' Always reads row 4 whatever the unit type. A number outside 0..100 gives the empty string.
    ''' </summary>
    Public Function getTypeAlarmIMS(ByVal iTypeUnit As Integer, ByVal sRev As String, ByVal iNum As Integer) As String
        ' Returned as is when the number falls outside 0..100.
        getTypeAlarmIMS = ""
        If (iTypeUnit < 0) And (10 < iTypeUnit) Then Exit Function
        If (iNum < 0) Or (100 < iNum) Then Exit Function
        ' make num
        getTypeAlarmIMS = TypeAlarm(4, iNum)
        ' Row 4 holds 0..26, 29..31 and 51..69, so alarm 27, for example, comes back as the
        ' undefined text with No.27.
        If "" = getTypeAlarmIMS Then getTypeAlarmIMS = " -  Undefined alarm No." & CStr(iNum)
    End Function

    ''' <summary>
    ''' Always reads row 6 whatever the unit type. A number outside 0..100 gives the empty string.
    ''' </summary>
    Public Function getTypeAlarmDPSL(ByRef iTypeUnit As Short, ByRef sRev As String, ByRef iNum As Short) As String
        ' Returned as is when the number falls outside 0..100.
        getTypeAlarmDPSL = ""
        If (iTypeUnit < 0) And (10 < iTypeUnit) Then Exit Function

        ' Rejecting numbers outside 0..100 before indexing keeps TypeAlarm(6, iNum) inside the
        ' array's columns.
        If (iNum < 0) Or (100 < iNum) Then Exit Function

        ' make num
        getTypeAlarmDPSL = TypeAlarm(6, iNum)
        ' An empty cell turns into the undefined text carrying the caller's number.
        If "" = getTypeAlarmDPSL Then getTypeAlarmDPSL = " -  Undefined alarm No." & CStr(iNum)
    End Function

    ''' <summary>
    ''' Uses the unit type as the row of TypeAlarmEco. Only row 0 is filled (numbers 0..15 and
    ''' 19..22), so every other row or number gives the undefined text. A unit type outside 0..10 or
    ''' a number outside 0..100 gives the empty string.
    ''' </summary>
    Public Function getTypeAlarmEco(ByRef iTypeUnit As Short, ByRef sRev As String, ByRef iNum As Short) As String
        ' Returned as is when either the unit type or the number is out of range.
        getTypeAlarmEco = ""
        ' Both ends are checked with Or, so the unit type is known to be 0..10 before it indexes
        ' the row directly.
        If (iTypeUnit < 0) Or (10 < iTypeUnit) Then Exit Function

        If (iNum < 0) Or (100 < iNum) Then Exit Function

        ' make num
        getTypeAlarmEco = TypeAlarmEco(iTypeUnit, iNum)
        ' Example: unit 0 with alarm 17 falls in the gap between 15 and 19 and returns " -
        ' Undefined alarm No.17".
        If "" = getTypeAlarmEco Then getTypeAlarmEco = " -  Undefined alarm No." & CStr(iNum)
    End Function

    ''' <summary>
    ''' Rows 9 and 0..8 are looked up with iNum as the column; there a number outside 0..299 gives
    ''' the empty string. Rows 10..12 decode iNum as two bytes instead. That decoding is why those rows only need entries
    ''' up to column 255.
    ''' </summary>
    Public Function getTypeAlarmAkz(ByRef iTypeUnit As Short, ByRef sRev As String, ByRef iNum As Short) As String
        ' Holds the alarm number as exactly four hex digits, high byte first.
        Dim wk As String
        ' Both variables are Integer. wH is the high byte, printed as a two-digit suffix, and wL
        ' is the low byte, used as the column.
        Dim wH, wL As Integer

        ' Returned as is when the range check below exits.
        getTypeAlarmAkz = ""
        If (iTypeUnit < 0) And (10 < iTypeUnit) Then Exit Function

        ' Units 10..12 skip the number range check because their number is split into bytes rather
        ' than used as a column. Any other unit must have a number within 0..299.
        If ((iTypeUnit < 10) Or (12 < iTypeUnit)) And ((iNum < 0) Or (TypeAlarmAkz.GetUpperBound(1) < iNum)) Then Exit Function

        ' make num
        Select Case iTypeUnit
            ' Row 9 holds every row-0 text plus six more columns (21, 64, 86, 100, 109 and 115).
            Case 9
                getTypeAlarmAkz = TypeAlarmAkz(iTypeUnit, iNum)
            ' Rows 10..12 treat iNum as two bytes: the low byte selects the text and the high byte
            ' is inserted into it.
            Case 10 To 12
                ' Prefixing zeros and then keeping the right four characters pads the value to
                ' four hex digits. Hex of a Short never exceeds four digits, and a negative value
                ' gives its two's-complement form; for example, -1 gives "FFFF", so wH and wL are
                ' both 255.
                wk = "0000" + Hex(iNum)
                wk = Right(wk, 4)
                ' Assigning a string that starts with "&H" to an Integer converts it as hex, so
                ' "&H03" gives 3.
                wH = "&H" & Left(wk, 2)
                ' The low byte is 0..255, which always stays within the array's columns 0..299.
                wL = "&H" & Right(wk, 2)
                Select Case iNum
                    ' Only the number 0 reads cell 0 whole. A non-zero number whose low byte is 0,
                    ' such as 256 (hex 0100), goes to the split branch and reads cell 0 with "01"
                    ' inserted.
                    Case 0
                        getTypeAlarmAkz = TypeAlarmAkz(iTypeUnit, iNum)
                    Case Else
                        ' Worked example: unit 10 with iNum 790 is hex 0316, so wH is 3 and wL is
                        ' 22. The result is the first two characters of TypeAlarmAkz(10, 22), then
                        ' ".03 ", then the rest of that text from its third character on. If that
                        ' cell is empty, the result is still ".03 ", which is not empty, so the
                        ' undefined fallback below does not apply on this path.
                        getTypeAlarmAkz = Left(TypeAlarmAkz(iTypeUnit, wL), 2) & "." _
                                        & wH.ToString("D2") & " " _
                                        & Mid(TypeAlarmAkz(iTypeUnit, wL), 3)
                End Select
            ' Rows 0..8 use the number directly as the column. Of these rows, only row 0 is
            ' loaded.
            Case Else
                ' Example: unit 0 with alarm 22 reads TypeAlarmAkz(0, 22), a loaded cell, while
                ' unit 0 with alarm 21 reads an unloaded cell.
                getTypeAlarmAkz = TypeAlarmAkz(iTypeUnit, iNum)
        End Select

        ' Fires for an empty cell from row 9, from the whole-cell read of number 0, or from the
        ' default branch. The number shown is iNum itself, not the low byte.
        If "" = getTypeAlarmAkz Then getTypeAlarmAkz = " -  Undefined alarm No." & CStr(iNum)

    End Function

    ''' <summary>
    ''' No byte split here, even for rows 10..12. A unit type outside 0..12 or a number outside
    ''' 0..299 gives the empty string.
    ''' </summary>
    Public Function getTypeWarnAkz(ByRef iTypeUnit As Short, ByRef sRev As String, ByRef iNum As Short) As String
        ' Returned as is when either the unit type or the number is out of range.
        getTypeWarnAkz = ""
        ' The bound comes from the array itself (12 for the row dimension), so the check follows
        ' any change to TypeAlarmAkz's size.
        If (iTypeUnit < 0) Or (TypeAlarmAkz.GetUpperBound(0) < iTypeUnit) Then Exit Function

        ' The column range is 0..299 for every row, including rows 10..12, so this check differs
        ' from the one in getTypeAlarmAkz.
        If (iNum < 0) Or (TypeAlarmAkz.GetUpperBound(1) < iNum) Then Exit Function

        ' make num
        getTypeWarnAkz = TypeAlarmAkz(iTypeUnit, iNum)
        ' Unlike getTypeAlarmAkz, this uses a unit 10..12 number directly as a column. For
        ' example, 790 is above 299, so the check above has already returned "", while 22 reads
        ' TypeAlarmAkz(10, 22) whole.
        If "" = getTypeWarnAkz Then getTypeWarnAkz = " -  Undefined alarm No." & CStr(iNum)
    End Function

    ''' <summary>
    ''' Set to 1000 every time an instance is built.
    ''' </summary>
    Public AKZ_SERIES As Short
    ''' <summary>
    ''' Fills the three tables, taking each cell from GetStrTblAlm with a key spelled like the cell
    ''' itself. The exceptions are row 9 of TypeAlarmAkz, which reuses the row-0 keys, and rows 11
    ''' and 12, which reuse the row-10 keys. Cells not assigned here stay Nothing, which the
    ''' getters' "" = comparison treats as empty. Each cell is assigned once, so the order of the
    ''' assignments within a row does not matter.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        AKZ_SERIES = 1000
        ' TypeAlarmEco row 0 is loaded with columns 0..15 here and 19..22 after the gap; columns
        ' 16..18 stay empty.
        TypeAlarmEco(0, 0) = GetStrTblAlm("TypeAlarmEco(0,0)")
        TypeAlarmEco(0, 1) = GetStrTblAlm("TypeAlarmEco(0,1)")
        TypeAlarmEco(0, 2) = GetStrTblAlm("TypeAlarmEco(0,2)")
        TypeAlarmEco(0, 3) = GetStrTblAlm("TypeAlarmEco(0,3)")
        TypeAlarmEco(0, 4) = GetStrTblAlm("TypeAlarmEco(0,4)")
        TypeAlarmEco(0, 5) = GetStrTblAlm("TypeAlarmEco(0,5)")
        TypeAlarmEco(0, 6) = GetStrTblAlm("TypeAlarmEco(0,6)")
        TypeAlarmEco(0, 7) = GetStrTblAlm("TypeAlarmEco(0,7)")
        TypeAlarmEco(0, 8) = GetStrTblAlm("TypeAlarmEco(0,8)")
        TypeAlarmEco(0, 9) = GetStrTblAlm("TypeAlarmEco(0,9)")
        TypeAlarmEco(0, 10) = GetStrTblAlm("TypeAlarmEco(0,10)")
        TypeAlarmEco(0, 11) = GetStrTblAlm("TypeAlarmEco(0,11)")
        TypeAlarmEco(0, 12) = GetStrTblAlm("TypeAlarmEco(0,12)")
        TypeAlarmEco(0, 13) = GetStrTblAlm("TypeAlarmEco(0,13)")
        TypeAlarmEco(0, 14) = GetStrTblAlm("TypeAlarmEco(0,14)")
        TypeAlarmEco(0, 15) = GetStrTblAlm("TypeAlarmEco(0,15)")
        'alarm 19-22 added 2010/01/12
        TypeAlarmEco(0, 19) = GetStrTblAlm("TypeAlarmEco(0,19)")
        TypeAlarmEco(0, 20) = GetStrTblAlm("TypeAlarmEco(0,20)")
        TypeAlarmEco(0, 21) = GetStrTblAlm("TypeAlarmEco(0,21)")
        TypeAlarmEco(0, 22) = GetStrTblAlm("TypeAlarmEco(0,22)")

        ' TypeAlarmAkz row 0 is sparse: only the listed columns are loaded, the highest being 255.
        ' getTypeAlarmAkz and getTypeWarnAkz read it with the number as the column.
        TypeAlarmAkz(0, 0) = GetStrTblAlm("TypeAlarmAkz(0,0)") 'not detect error 
        TypeAlarmAkz(0, 22) = GetStrTblAlm("TypeAlarmAkz(0,22)")
        TypeAlarmAkz(0, 26) = GetStrTblAlm("TypeAlarmAkz(0,26)")
        TypeAlarmAkz(0, 49) = GetStrTblAlm("TypeAlarmAkz(0,49)")
        TypeAlarmAkz(0, 51) = GetStrTblAlm("TypeAlarmAkz(0,51)")
        TypeAlarmAkz(0, 53) = GetStrTblAlm("TypeAlarmAkz(0,53)")
        TypeAlarmAkz(0, 54) = GetStrTblAlm("TypeAlarmAkz(0,54)")
        TypeAlarmAkz(0, 57) = GetStrTblAlm("TypeAlarmAkz(0,57)")
        TypeAlarmAkz(0, 59) = GetStrTblAlm("TypeAlarmAkz(0,59)")
        TypeAlarmAkz(0, 61) = GetStrTblAlm("TypeAlarmAkz(0,61)")
        TypeAlarmAkz(0, 65) = GetStrTblAlm("TypeAlarmAkz(0,65)")
        TypeAlarmAkz(0, 91) = GetStrTblAlm("TypeAlarmAkz(0,91)")
        TypeAlarmAkz(0, 107) = GetStrTblAlm("TypeAlarmAkz(0,107)")
        TypeAlarmAkz(0, 112) = GetStrTblAlm("TypeAlarmAkz(0,112)")
        TypeAlarmAkz(0, 116) = GetStrTblAlm("TypeAlarmAkz(0,116)")
        TypeAlarmAkz(0, 117) = GetStrTblAlm("TypeAlarmAkz(0,117)")
        TypeAlarmAkz(0, 120) = GetStrTblAlm("TypeAlarmAkz(0,120)")
        TypeAlarmAkz(0, 121) = GetStrTblAlm("TypeAlarmAkz(0,121)")
        TypeAlarmAkz(0, 122) = GetStrTblAlm("TypeAlarmAkz(0,122)") '2008.12.25 22ĚÓžݲÁšÓ
        TypeAlarmAkz(0, 124) = GetStrTblAlm("TypeAlarmAkz(0,124)")
        TypeAlarmAkz(0, 131) = GetStrTblAlm("TypeAlarmAkz(0,131)")
        TypeAlarmAkz(0, 132) = GetStrTblAlm("TypeAlarmAkz(0,132)")
        TypeAlarmAkz(0, 145) = GetStrTblAlm("TypeAlarmAkz(0,145)")
        TypeAlarmAkz(0, 146) = GetStrTblAlm("TypeAlarmAkz(0,146)")
        TypeAlarmAkz(0, 153) = GetStrTblAlm("TypeAlarmAkz(0,153)")
        TypeAlarmAkz(0, 155) = GetStrTblAlm("TypeAlarmAkz(0,155)") '2013.04.09 155ĚÓžݲÁšÓ
        TypeAlarmAkz(0, 157) = GetStrTblAlm("TypeAlarmAkz(0,157)") '2014.08.29 add 157

        'EHKS
        TypeAlarmAkz(0, 144) = GetStrTblAlm("TypeAlarmAkz(0,144)")  '2012.05.29  144ĚËň°ĚłŮ˛ ŐŮ˝ÔąŁIаÁšÓ
        TypeAlarmAkz(0, 99) = GetStrTblAlm("TypeAlarmAkz(0,99)")   'EHKS No2Paket YXSdcĚÓžݲÁšÓ
        TypeAlarmAkz(0, 101) = GetStrTblAlm("TypeAlarmAkz(0,101)") 'EHKS No2Paket YXSdcĚÓžݲÁšÓ
        TypeAlarmAkz(0, 102) = GetStrTblAlm("TypeAlarmAkz(0,102)") 'EHKS No2Paket YXSdcĚÓžݲÁšÓ
        TypeAlarmAkz(0, 94) = GetStrTblAlm("TypeAlarmAkz(0,94)")  'EHKS with AL204 ŐŮ˝ÔóŮľЉ»ŇÓˇČಀҋ☉¸§ĚłDŇKiyąŁĚŤÁĚÓžݲÁšÓ  20110705 AL204ușOFFĚč
        TypeAlarmAkz(0, 110) = GetStrTblAlm("TypeAlarmAkz(0,110)")  'EHKS with AL205 ŐŮ˝ÔóŮľЉ»ŇÓˇČąŁĚŤöijĎžĹŁ˛Âͬ˛Ľ˛Řı㝖Iˆłtˇ˙§

        TypeAlarmAkz(0, 25) = GetStrTblAlm("TypeAlarmAkz(0,25)") 'alarm 25 in EX03
        '---- 2004/10/01
        'Akz1000Ş®ĎÝ (TackType=9, MonD=0)
        TypeAlarmAkz(0, 255) = GetStrTblAlm("TypeAlarmAkz(0,255)")
        ' Row 9 repeats row 0 column for column from the same "(0,n)" keys, and then gains six
        ' more columns further down.
        TypeAlarmAkz(9, 0) = GetStrTblAlm("TypeAlarmAkz(0,0)") 'not detect error 
        TypeAlarmAkz(9, 22) = GetStrTblAlm("TypeAlarmAkz(0,22)")
        TypeAlarmAkz(9, 26) = GetStrTblAlm("TypeAlarmAkz(0,26)")
        TypeAlarmAkz(9, 49) = GetStrTblAlm("TypeAlarmAkz(0,49)")
        TypeAlarmAkz(9, 51) = GetStrTblAlm("TypeAlarmAkz(0,51)")
        TypeAlarmAkz(9, 53) = GetStrTblAlm("TypeAlarmAkz(0,53)")
        TypeAlarmAkz(9, 54) = GetStrTblAlm("TypeAlarmAkz(0,54)")
        TypeAlarmAkz(9, 57) = GetStrTblAlm("TypeAlarmAkz(0,57)")
        TypeAlarmAkz(9, 59) = GetStrTblAlm("TypeAlarmAkz(0,59)")
        TypeAlarmAkz(9, 61) = GetStrTblAlm("TypeAlarmAkz(0,61)")
        TypeAlarmAkz(9, 65) = GetStrTblAlm("TypeAlarmAkz(0,65)")
        TypeAlarmAkz(9, 91) = GetStrTblAlm("TypeAlarmAkz(0,91)")
        TypeAlarmAkz(9, 107) = GetStrTblAlm("TypeAlarmAkz(0,107)")
        TypeAlarmAkz(9, 112) = GetStrTblAlm("TypeAlarmAkz(0,112)")
        TypeAlarmAkz(9, 116) = GetStrTblAlm("TypeAlarmAkz(0,116)")
        TypeAlarmAkz(9, 117) = GetStrTblAlm("TypeAlarmAkz(0,117)")
        TypeAlarmAkz(9, 120) = GetStrTblAlm("TypeAlarmAkz(0,120)")
        TypeAlarmAkz(9, 121) = GetStrTblAlm("TypeAlarmAkz(0,121)")
        TypeAlarmAkz(9, 122) = GetStrTblAlm("TypeAlarmAkz(0,122)") '2011.07.06 no122 to 1000 series
        TypeAlarmAkz(9, 124) = GetStrTblAlm("TypeAlarmAkz(0,124)")
        TypeAlarmAkz(9, 131) = GetStrTblAlm("TypeAlarmAkz(0,131)")
        TypeAlarmAkz(9, 132) = GetStrTblAlm("TypeAlarmAkz(0,132)")
        TypeAlarmAkz(9, 145) = GetStrTblAlm("TypeAlarmAkz(0,145)")
        TypeAlarmAkz(9, 146) = GetStrTblAlm("TypeAlarmAkz(0,146)")
        TypeAlarmAkz(9, 153) = GetStrTblAlm("TypeAlarmAkz(0,153)")
        TypeAlarmAkz(9, 155) = GetStrTblAlm("TypeAlarmAkz(0,155)") '2013.04.09 ĚÓžݲÁšÓ
        TypeAlarmAkz(9, 157) = GetStrTblAlm("TypeAlarmAkz(0,157)") '2014.08.29 add 157
        'EHKS
        TypeAlarmAkz(9, 144) = GetStrTblAlm("TypeAlarmAkz(0,144)")  '2012.05.29  144ĚËň°ĚłŮ˛ ЩáŐÝ˝ŮźÝŐÝžŮŮ˝ĆЄ¨‰ÚݎšŢ˛Âͬ˛Ľ˛Řı㝖Iаšáűń˝üĚüíˇĎ§ˇ
        TypeAlarmAkz(9, 99) = GetStrTblAlm("TypeAlarmAkz(0,99)")     'No2Paket úţ÷Í óŮľЉ»āąŁĚŤĎžł
        '20101022 YX satudŁ Ě
        TypeAlarmAkz(9, 101) = GetStrTblAlm("TypeAlarmAkz(0,101)")     'No2Paket úţ÷Í óŮľЉ»āąŁĚŤĎžł
        '20101022 YX satudŁ Ě
        TypeAlarmAkz(9, 102) = GetStrTblAlm("TypeAlarmAkz(0,102)")     'No2Paket úţ÷Í óŮľЉ»āąŁĚŤĎžł
        '20101022 YX satudŁ Ě
        TypeAlarmAkz(9, 94) = GetStrTblAlm("TypeAlarmAkz(0,94)")  'EHKS with AL204 ŐŮ˝ÔóŮľЉ»ŇÓˇČಀҋ☉¸§ĚłDŇKiyąŁĚŤÁĚÓžݲÁšÓ  20110705 AL204ʼŇOFFĚč
        TypeAlarmAkz(9, 110) = GetStrTblAlm("TypeAlarmAkz(0,110)")  'EHKS with AL205 ŐŮ˝ÔóŮľЉ»ŇÓˇČąŁĚŤöijĎžĹŁ˛Âͬ˛Ľ˛Řı㝖Iˆłtˇ˙§
        TypeAlarmAkz(9, 25) = GetStrTblAlm("TypeAlarmAkz(0,25)")  'alarm 25 in EX03
        TypeAlarmAkz(9, 255) = GetStrTblAlm("TypeAlarmAkz(0,255)")

        '   Ş®ĎÝ (TackType=10-12, MonD=0)
        '---- 2004/10/01
        'Akz2000,3000,4000 ЊÔ˝Ý
        TypeAlarmAkz(9, 100) = GetStrTblAlm("TypeAlarmAkz(0,100)")       'köİсØŇѵӕɲ¸§°Ć
        TypeAlarmAkz(9, 64) = GetStrTblAlm("TypeAlarmAkz(0,64)")       'UST
        TypeAlarmAkz(9, 109) = GetStrTblAlm("TypeAlarmAkz(0,109)")       '2006.11.7 IKK AKZ 
        'AKZ 1-7, Hauptserie 1000
        TypeAlarmAkz(9, 21) = GetStrTblAlm("TypeAlarmAkz(0,21)")       'Tue
        TypeAlarmAkz(9, 86) = GetStrTblAlm("TypeAlarmAkz(0,86)")       'Tue
        TypeAlarmAkz(9, 115) = GetStrTblAlm("TypeAlarmAkz(0,115)")

        ' Row 10 is read by getTypeAlarmAkz through the low byte of the alarm number. Unlike row
        ' 0, it has columns 20, 23, 81..85, 123 and 137, and it lacks 25, 110, 112 and 255.
        TypeAlarmAkz(10, 0) = GetStrTblAlm("TypeAlarmAkz(10,0)")       'not detect error 
        TypeAlarmAkz(10, 26) = GetStrTblAlm("TypeAlarmAkz(10,26)")
        TypeAlarmAkz(10, 22) = GetStrTblAlm("TypeAlarmAkz(10,22)")
        TypeAlarmAkz(10, 49) = GetStrTblAlm("TypeAlarmAkz(10,49)")
        TypeAlarmAkz(10, 51) = GetStrTblAlm("TypeAlarmAkz(10,51)")
        TypeAlarmAkz(10, 53) = GetStrTblAlm("TypeAlarmAkz(10,53)")
        TypeAlarmAkz(10, 54) = GetStrTblAlm("TypeAlarmAkz(10,54)")
        TypeAlarmAkz(10, 57) = GetStrTblAlm("TypeAlarmAkz(10,57)")
        TypeAlarmAkz(10, 59) = GetStrTblAlm("TypeAlarmAkz(10,59)")
        TypeAlarmAkz(10, 61) = GetStrTblAlm("TypeAlarmAkz(10,61)")
        '2005.3.7 under  canceled
        TypeAlarmAkz(10, 81) = GetStrTblAlm("TypeAlarmAkz(10,81)")
        TypeAlarmAkz(10, 82) = GetStrTblAlm("TypeAlarmAkz(10,82)")
        TypeAlarmAkz(10, 83) = GetStrTblAlm("TypeAlarmAkz(10,83)")
        TypeAlarmAkz(10, 84) = GetStrTblAlm("TypeAlarmAkz(10,84)")
        TypeAlarmAkz(10, 85) = GetStrTblAlm("TypeAlarmAkz(10,85)")
        TypeAlarmAkz(10, 94) = GetStrTblAlm("TypeAlarmAkz(10,94)")

        TypeAlarmAkz(10, 91) = GetStrTblAlm("TypeAlarmAkz(10,91)")
        TypeAlarmAkz(10, 64) = GetStrTblAlm("TypeAlarmAkz(10,64)")
        TypeAlarmAkz(10, 65) = GetStrTblAlm("TypeAlarmAkz(10,65)")
        TypeAlarmAkz(10, 107) = GetStrTblAlm("TypeAlarmAkz(10,107)")
        TypeAlarmAkz(10, 109) = GetStrTblAlm("TypeAlarmAkz(10,109)")
        TypeAlarmAkz(10, 116) = GetStrTblAlm("TypeAlarmAkz(10,116)")
        TypeAlarmAkz(10, 117) = GetStrTblAlm("TypeAlarmAkz(10,117)")
        TypeAlarmAkz(10, 120) = GetStrTblAlm("TypeAlarmAkz(10,120)")
        TypeAlarmAkz(10, 121) = GetStrTblAlm("TypeAlarmAkz(10,121)")
        TypeAlarmAkz(10, 122) = GetStrTblAlm("TypeAlarmAkz(10,122)") '2008.12.25 22ĚÓžݲÁšÓ
        TypeAlarmAkz(10, 124) = GetStrTblAlm("TypeAlarmAkz(10,124)")
        TypeAlarmAkz(10, 144) = GetStrTblAlm("TypeAlarmAkz(10,144)")
        TypeAlarmAkz(10, 145) = GetStrTblAlm("TypeAlarmAkz(10,145)")
        TypeAlarmAkz(10, 146) = GetStrTblAlm("TypeAlarmAkz(10,146)")
        TypeAlarmAkz(10, 153) = GetStrTblAlm("TypeAlarmAkz(10,153)")
        TypeAlarmAkz(10, 155) = GetStrTblAlm("TypeAlarmAkz(10,155)")
        TypeAlarmAkz(10, 157) = GetStrTblAlm("TypeAlarmAkz(10,157)") '2013.04.09 155ĚÓžݲÁšÓ
        TypeAlarmAkz(10, 99) = GetStrTblAlm("TypeAlarmAkz(10,99)")
        TypeAlarmAkz(10, 100) = GetStrTblAlm("TypeAlarmAkz(10,100)")
        TypeAlarmAkz(10, 101) = GetStrTblAlm("TypeAlarmAkz(10,101)")
        TypeAlarmAkz(10, 102) = GetStrTblAlm("TypeAlarmAkz(10,102)")
        TypeAlarmAkz(10, 86) = GetStrTblAlm("TypeAlarmAkz(10,86)")
        TypeAlarmAkz(10, 131) = GetStrTblAlm("TypeAlarmAkz(10,131)")
        TypeAlarmAkz(10, 132) = GetStrTblAlm("TypeAlarmAkz(10,132)")
        TypeAlarmAkz(10, 21) = GetStrTblAlm("TypeAlarmAkz(10,21)")
        TypeAlarmAkz(10, 115) = GetStrTblAlm("TypeAlarmAkz(10,115)")
        TypeAlarmAkz(10, 137) = GetStrTblAlm("TypeAlarmAkz(10,137)")
        TypeAlarmAkz(10, 20) = GetStrTblAlm("TypeAlarmAkz(10,20)")

        TypeAlarmAkz(10, 23) = GetStrTblAlm("TypeAlarmAkz(10,23)")
        TypeAlarmAkz(10, 123) = GetStrTblAlm("TypeAlarmAkz(10,123)")

        ' Row 11 takes the same "(10,n)" keys as row 10, column for column, so the two rows are
        ' filled from identical sources.
        TypeAlarmAkz(11, 0) = GetStrTblAlm("TypeAlarmAkz(10,0)")       'not detect error 
        TypeAlarmAkz(11, 26) = GetStrTblAlm("TypeAlarmAkz(10,26)")
        TypeAlarmAkz(11, 22) = GetStrTblAlm("TypeAlarmAkz(10,22)")
        TypeAlarmAkz(11, 49) = GetStrTblAlm("TypeAlarmAkz(10,49)")
        TypeAlarmAkz(11, 51) = GetStrTblAlm("TypeAlarmAkz(10,51)")
        TypeAlarmAkz(11, 53) = GetStrTblAlm("TypeAlarmAkz(10,53)")
        TypeAlarmAkz(11, 54) = GetStrTblAlm("TypeAlarmAkz(10,54)")
        TypeAlarmAkz(11, 57) = GetStrTblAlm("TypeAlarmAkz(10,57)")
        TypeAlarmAkz(11, 59) = GetStrTblAlm("TypeAlarmAkz(10,59)")
        TypeAlarmAkz(11, 61) = GetStrTblAlm("TypeAlarmAkz(10,61)")
        '2005.3.7 under  canceled
        TypeAlarmAkz(11, 81) = GetStrTblAlm("TypeAlarmAkz(10,81)")
        TypeAlarmAkz(11, 82) = GetStrTblAlm("TypeAlarmAkz(10,82)")
        TypeAlarmAkz(11, 83) = GetStrTblAlm("TypeAlarmAkz(10,83)")
        TypeAlarmAkz(11, 84) = GetStrTblAlm("TypeAlarmAkz(10,84)")
        TypeAlarmAkz(11, 85) = GetStrTblAlm("TypeAlarmAkz(10,85)")
        TypeAlarmAkz(11, 94) = GetStrTblAlm("TypeAlarmAkz(10,94)")

        TypeAlarmAkz(11, 91) = GetStrTblAlm("TypeAlarmAkz(10,91)")
        TypeAlarmAkz(11, 64) = GetStrTblAlm("TypeAlarmAkz(10,64)")
        TypeAlarmAkz(11, 65) = GetStrTblAlm("TypeAlarmAkz(10,65)")
        TypeAlarmAkz(11, 107) = GetStrTblAlm("TypeAlarmAkz(10,107)")
        TypeAlarmAkz(11, 109) = GetStrTblAlm("TypeAlarmAkz(10,109)")
        TypeAlarmAkz(11, 116) = GetStrTblAlm("TypeAlarmAkz(10,116)")
        TypeAlarmAkz(11, 117) = GetStrTblAlm("TypeAlarmAkz(10,117)")
        TypeAlarmAkz(11, 120) = GetStrTblAlm("TypeAlarmAkz(10,120)")
        TypeAlarmAkz(11, 121) = GetStrTblAlm("TypeAlarmAkz(10,121)")
        TypeAlarmAkz(11, 122) = GetStrTblAlm("TypeAlarmAkz(10,122)") '2008.12.25 22ĚÓžݲÁšÓ
        TypeAlarmAkz(11, 124) = GetStrTblAlm("TypeAlarmAkz(10,124)")
        TypeAlarmAkz(11, 144) = GetStrTblAlm("TypeAlarmAkz(10,144)")
        TypeAlarmAkz(11, 145) = GetStrTblAlm("TypeAlarmAkz(10,145)")
        TypeAlarmAkz(11, 146) = GetStrTblAlm("TypeAlarmAkz(10,146)")
        TypeAlarmAkz(11, 153) = GetStrTblAlm("TypeAlarmAkz(10,153)")
        TypeAlarmAkz(11, 155) = GetStrTblAlm("TypeAlarmAkz(10,155)")
        TypeAlarmAkz(11, 157) = GetStrTblAlm("TypeAlarmAkz(10,157)") '2013.04.09 155ĚÓžݲÁšÓ
        TypeAlarmAkz(11, 99) = GetStrTblAlm("TypeAlarmAkz(10,99)")
        TypeAlarmAkz(11, 100) = GetStrTblAlm("TypeAlarmAkz(10,100)")
        TypeAlarmAkz(11, 101) = GetStrTblAlm("TypeAlarmAkz(10,101)")
        TypeAlarmAkz(11, 102) = GetStrTblAlm("TypeAlarmAkz(10,102)")
        TypeAlarmAkz(11, 86) = GetStrTblAlm("TypeAlarmAkz(10,86)")
        TypeAlarmAkz(11, 131) = GetStrTblAlm("TypeAlarmAkz(10,131)")
        TypeAlarmAkz(11, 132) = GetStrTblAlm("TypeAlarmAkz(10,132)")
        TypeAlarmAkz(11, 21) = GetStrTblAlm("TypeAlarmAkz(10,21)")
        TypeAlarmAkz(11, 115) = GetStrTblAlm("TypeAlarmAkz(10,115)")
        TypeAlarmAkz(11, 137) = GetStrTblAlm("TypeAlarmAkz(10,137)")
        TypeAlarmAkz(11, 20) = GetStrTblAlm("TypeAlarmAkz(10,20)")

        TypeAlarmAkz(11, 23) = GetStrTblAlm("TypeAlarmAkz(10,23)")
        TypeAlarmAkz(11, 123) = GetStrTblAlm("TypeAlarmAkz(10,123)")

        '2005.2.7 new alarm added
        TypeAlarmAkz(12, 0) = GetStrTblAlm("TypeAlarmAkz(10,0)")       'not detect error 
        ' Row 12 likewise reuses the "(10,n)" keys and covers the same columns as rows 10 and 11,
        ' although they are listed in a different order.
        TypeAlarmAkz(12, 26) = GetStrTblAlm("TypeAlarmAkz(10,26)")
        TypeAlarmAkz(12, 22) = GetStrTblAlm("TypeAlarmAkz(10,22)")
        TypeAlarmAkz(12, 49) = GetStrTblAlm("TypeAlarmAkz(10,49)")
        TypeAlarmAkz(12, 51) = GetStrTblAlm("TypeAlarmAkz(10,51)")
        TypeAlarmAkz(12, 53) = GetStrTblAlm("TypeAlarmAkz(10,53)")
        TypeAlarmAkz(12, 54) = GetStrTblAlm("TypeAlarmAkz(10,54)")
        TypeAlarmAkz(12, 57) = GetStrTblAlm("TypeAlarmAkz(10,57)")
        TypeAlarmAkz(12, 59) = GetStrTblAlm("TypeAlarmAkz(10,59)")
        TypeAlarmAkz(12, 61) = GetStrTblAlm("TypeAlarmAkz(10,61)")
        '2005.3.7 under  canceled
        TypeAlarmAkz(12, 81) = GetStrTblAlm("TypeAlarmAkz(10,81)")
        TypeAlarmAkz(12, 82) = GetStrTblAlm("TypeAlarmAkz(10,82)")
        TypeAlarmAkz(12, 83) = GetStrTblAlm("TypeAlarmAkz(10,83)")
        TypeAlarmAkz(12, 84) = GetStrTblAlm("TypeAlarmAkz(10,84)")
        TypeAlarmAkz(12, 85) = GetStrTblAlm("TypeAlarmAkz(10,85)")
        TypeAlarmAkz(12, 94) = GetStrTblAlm("TypeAlarmAkz(10,94)")

        TypeAlarmAkz(12, 91) = GetStrTblAlm("TypeAlarmAkz(10,91)")
        TypeAlarmAkz(12, 64) = GetStrTblAlm("TypeAlarmAkz(10,64)")
        TypeAlarmAkz(12, 65) = GetStrTblAlm("TypeAlarmAkz(10,65)")
        TypeAlarmAkz(12, 107) = GetStrTblAlm("TypeAlarmAkz(10,107)")
        TypeAlarmAkz(12, 109) = GetStrTblAlm("TypeAlarmAkz(10,109)")
        TypeAlarmAkz(12, 116) = GetStrTblAlm("TypeAlarmAkz(10,116)")
        TypeAlarmAkz(12, 117) = GetStrTblAlm("TypeAlarmAkz(10,117)")
        TypeAlarmAkz(12, 120) = GetStrTblAlm("TypeAlarmAkz(10,120)")
        TypeAlarmAkz(12, 121) = GetStrTblAlm("TypeAlarmAkz(10,121)")
        TypeAlarmAkz(12, 122) = GetStrTblAlm("TypeAlarmAkz(10,122)") '2008.12.25 22ĚÓžݲÁšÓ
        TypeAlarmAkz(12, 124) = GetStrTblAlm("TypeAlarmAkz(10,124)")
        TypeAlarmAkz(12, 144) = GetStrTblAlm("TypeAlarmAkz(10,144)")
        TypeAlarmAkz(12, 145) = GetStrTblAlm("TypeAlarmAkz(10,145)")
        TypeAlarmAkz(12, 146) = GetStrTblAlm("TypeAlarmAkz(10,146)")
        'AKZ 1-7, Hauptserie 1000

        TypeAlarmAkz(12, 153) = GetStrTblAlm("TypeAlarmAkz(10,153)")
        TypeAlarmAkz(12, 155) = GetStrTblAlm("TypeAlarmAkz(10,155)")
        TypeAlarmAkz(12, 157) = GetStrTblAlm("TypeAlarmAkz(10,157)") '2013.04.09 155ĚÓžݲÁšÓ

        TypeAlarmAkz(12, 99) = GetStrTblAlm("TypeAlarmAkz(10,99)")
        TypeAlarmAkz(12, 100) = GetStrTblAlm("TypeAlarmAkz(10,100)")
        TypeAlarmAkz(12, 101) = GetStrTblAlm("TypeAlarmAkz(10,101)")
        TypeAlarmAkz(12, 102) = GetStrTblAlm("TypeAlarmAkz(10,102)")

        TypeAlarmAkz(12, 86) = GetStrTblAlm("TypeAlarmAkz(10,86)")

        TypeAlarmAkz(12, 131) = GetStrTblAlm("TypeAlarmAkz(10,131)")
        TypeAlarmAkz(12, 132) = GetStrTblAlm("TypeAlarmAkz(10,132)")
        TypeAlarmAkz(12, 21) = GetStrTblAlm("TypeAlarmAkz(10,21)")
        TypeAlarmAkz(12, 115) = GetStrTblAlm("TypeAlarmAkz(10,115)")
        TypeAlarmAkz(12, 137) = GetStrTblAlm("TypeAlarmAkz(10,137)")
        TypeAlarmAkz(12, 20) = GetStrTblAlm("TypeAlarmAkz(10,20)")

        TypeAlarmAkz(12, 23) = GetStrTblAlm("TypeAlarmAkz(10,23)")
        TypeAlarmAkz(12, 123) = GetStrTblAlm("TypeAlarmAkz(10,123)")

        ' TypeAlarm row 0 is used for unit 0 in getTypeAlarmSUT. It holds 0..20 and then 51..59,
        ' the target of the old-revision shift of alarms 21..29.
        TypeAlarm(0, 0) = GetStrTblAlm("TypeAlarm(0,0)")
        TypeAlarm(0, 1) = GetStrTblAlm("TypeAlarm(0,1)")
        TypeAlarm(0, 2) = GetStrTblAlm("TypeAlarm(0,2)")
        TypeAlarm(0, 3) = GetStrTblAlm("TypeAlarm(0,3)")
        TypeAlarm(0, 4) = GetStrTblAlm("TypeAlarm(0,4)")
        TypeAlarm(0, 5) = GetStrTblAlm("TypeAlarm(0,5)")
        TypeAlarm(0, 6) = GetStrTblAlm("TypeAlarm(0,6)")
        TypeAlarm(0, 7) = GetStrTblAlm("TypeAlarm(0,7)")
        TypeAlarm(0, 8) = GetStrTblAlm("TypeAlarm(0,8)")
        TypeAlarm(0, 9) = GetStrTblAlm("TypeAlarm(0,9)")
        TypeAlarm(0, 10) = GetStrTblAlm("TypeAlarm(0,10)")
        TypeAlarm(0, 11) = GetStrTblAlm("TypeAlarm(0,11)")
        TypeAlarm(0, 12) = GetStrTblAlm("TypeAlarm(0,12)")
        TypeAlarm(0, 13) = GetStrTblAlm("TypeAlarm(0,13)")
        TypeAlarm(0, 14) = GetStrTblAlm("TypeAlarm(0,14)")
        TypeAlarm(0, 15) = GetStrTblAlm("TypeAlarm(0,15)")
        TypeAlarm(0, 16) = GetStrTblAlm("TypeAlarm(0,16)")
        TypeAlarm(0, 17) = GetStrTblAlm("TypeAlarm(0,17)")
        TypeAlarm(0, 18) = GetStrTblAlm("TypeAlarm(0,18)")
        TypeAlarm(0, 19) = GetStrTblAlm("TypeAlarm(0,19)")
        TypeAlarm(0, 20) = GetStrTblAlm("TypeAlarm(0,20)") ' OverHeat by HUB 'not use SUT-Alam No.21
        'ADD below 2004.06.01 (may be guessed alarm is increased)
        TypeAlarm(0, 51) = GetStrTblAlm("TypeAlarm(0,51)")
        TypeAlarm(0, 52) = GetStrTblAlm("TypeAlarm(0,52)")
        TypeAlarm(0, 53) = GetStrTblAlm("TypeAlarm(0,53)")
        TypeAlarm(0, 54) = GetStrTblAlm("TypeAlarm(0,54)")
        TypeAlarm(0, 55) = GetStrTblAlm("TypeAlarm(0,55)")
        TypeAlarm(0, 56) = GetStrTblAlm("TypeAlarm(0,56)")
        TypeAlarm(0, 57) = GetStrTblAlm("TypeAlarm(0,57)")
        TypeAlarm(0, 58) = GetStrTblAlm("TypeAlarm(0,58)")
        TypeAlarm(0, 59) = GetStrTblAlm("TypeAlarm(0,59)")

        ' Row 1 is filled with columns 0..28 and has no second block from 51.
        TypeAlarm(1, 0) = GetStrTblAlm("TypeAlarm(1,0)")
        TypeAlarm(1, 1) = GetStrTblAlm("TypeAlarm(1,1)")
        TypeAlarm(1, 2) = GetStrTblAlm("TypeAlarm(1,2)")
        TypeAlarm(1, 3) = GetStrTblAlm("TypeAlarm(1,3)")
        TypeAlarm(1, 4) = GetStrTblAlm("TypeAlarm(1,4)")
        TypeAlarm(1, 5) = GetStrTblAlm("TypeAlarm(1,5)")
        TypeAlarm(1, 6) = GetStrTblAlm("TypeAlarm(1,6)")
        TypeAlarm(1, 7) = GetStrTblAlm("TypeAlarm(1,7)")
        TypeAlarm(1, 8) = GetStrTblAlm("TypeAlarm(1,8)")
        TypeAlarm(1, 9) = GetStrTblAlm("TypeAlarm(1,9)")
        TypeAlarm(1, 10) = GetStrTblAlm("TypeAlarm(1,10)")
        TypeAlarm(1, 11) = GetStrTblAlm("TypeAlarm(1,11)")
        TypeAlarm(1, 12) = GetStrTblAlm("TypeAlarm(1,12)")
        TypeAlarm(1, 13) = GetStrTblAlm("TypeAlarm(1,13)")
        TypeAlarm(1, 14) = GetStrTblAlm("TypeAlarm(1,14)")
        TypeAlarm(1, 15) = GetStrTblAlm("TypeAlarm(1,15)")
        TypeAlarm(1, 16) = GetStrTblAlm("TypeAlarm(1,16)")
        TypeAlarm(1, 17) = GetStrTblAlm("TypeAlarm(1,17)")
        TypeAlarm(1, 18) = GetStrTblAlm("TypeAlarm(1,18)")
        TypeAlarm(1, 19) = GetStrTblAlm("TypeAlarm(1,19)")
        TypeAlarm(1, 20) = GetStrTblAlm("TypeAlarm(1,20)")
        TypeAlarm(1, 21) = GetStrTblAlm("TypeAlarm(1,21)")
        TypeAlarm(1, 22) = GetStrTblAlm("TypeAlarm(1,22)")
        TypeAlarm(1, 23) = GetStrTblAlm("TypeAlarm(1,23)")
        TypeAlarm(1, 24) = GetStrTblAlm("TypeAlarm(1,24)")
        TypeAlarm(1, 25) = GetStrTblAlm("TypeAlarm(1,25)")
        TypeAlarm(1, 26) = GetStrTblAlm("TypeAlarm(1,26)")
        TypeAlarm(1, 27) = GetStrTblAlm("TypeAlarm(1,27)")
        TypeAlarm(1, 28) = GetStrTblAlm("TypeAlarm(1,28)")

        ' Row 2 holds 0..25 and 51..63, and unit 2 reaches it through getTypeAlarmSUT's default
        ' branch.
        TypeAlarm(2, 0) = GetStrTblAlm("TypeAlarm(2,0)")
        TypeAlarm(2, 1) = GetStrTblAlm("TypeAlarm(2,1)")
        TypeAlarm(2, 2) = GetStrTblAlm("TypeAlarm(2,2)")
        TypeAlarm(2, 3) = GetStrTblAlm("TypeAlarm(2,3)")
        TypeAlarm(2, 4) = GetStrTblAlm("TypeAlarm(2,4)")
        TypeAlarm(2, 5) = GetStrTblAlm("TypeAlarm(2,5)")
        TypeAlarm(2, 6) = GetStrTblAlm("TypeAlarm(2,6)")
        TypeAlarm(2, 7) = GetStrTblAlm("TypeAlarm(2,7)")
        TypeAlarm(2, 8) = GetStrTblAlm("TypeAlarm(2,8)")
        TypeAlarm(2, 9) = GetStrTblAlm("TypeAlarm(2,9)")
        TypeAlarm(2, 10) = GetStrTblAlm("TypeAlarm(2,10)")
        TypeAlarm(2, 11) = GetStrTblAlm("TypeAlarm(2,11)")
        TypeAlarm(2, 12) = GetStrTblAlm("TypeAlarm(2,12)")
        TypeAlarm(2, 13) = GetStrTblAlm("TypeAlarm(2,13)")
        TypeAlarm(2, 14) = GetStrTblAlm("TypeAlarm(2,14)")
        TypeAlarm(2, 15) = GetStrTblAlm("TypeAlarm(2,15)")
        TypeAlarm(2, 16) = GetStrTblAlm("TypeAlarm(2,16)")
        TypeAlarm(2, 17) = GetStrTblAlm("TypeAlarm(2,17)")
        TypeAlarm(2, 18) = GetStrTblAlm("TypeAlarm(2,18)")
        TypeAlarm(2, 19) = GetStrTblAlm("TypeAlarm(2,19)")
        TypeAlarm(2, 20) = GetStrTblAlm("TypeAlarm(2,20)")
        TypeAlarm(2, 21) = GetStrTblAlm("TypeAlarm(2,21)")
        TypeAlarm(2, 22) = GetStrTblAlm("TypeAlarm(2,22)")
        TypeAlarm(2, 23) = GetStrTblAlm("TypeAlarm(2,23)")
        TypeAlarm(2, 24) = GetStrTblAlm("TypeAlarm(2,24)")
        TypeAlarm(2, 25) = GetStrTblAlm("TypeAlarm(2,25)")
        TypeAlarm(2, 51) = GetStrTblAlm("TypeAlarm(2,51)")
        TypeAlarm(2, 52) = GetStrTblAlm("TypeAlarm(2,52)")
        TypeAlarm(2, 53) = GetStrTblAlm("TypeAlarm(2,53)")
        TypeAlarm(2, 54) = GetStrTblAlm("TypeAlarm(2,54)")
        TypeAlarm(2, 55) = GetStrTblAlm("TypeAlarm(2,55)")
        TypeAlarm(2, 56) = GetStrTblAlm("TypeAlarm(2,56)")
        TypeAlarm(2, 57) = GetStrTblAlm("TypeAlarm(2,57)")
        TypeAlarm(2, 58) = GetStrTblAlm("TypeAlarm(2,58)")
        TypeAlarm(2, 59) = GetStrTblAlm("TypeAlarm(2,59)")
        TypeAlarm(2, 60) = GetStrTblAlm("TypeAlarm(2,60)")
        TypeAlarm(2, 61) = GetStrTblAlm("TypeAlarm(2,61)")
        TypeAlarm(2, 62) = GetStrTblAlm("TypeAlarm(2,62)")
        TypeAlarm(2, 63) = GetStrTblAlm("TypeAlarm(2,63)")


        '
        ' alarm type name:AL030 or AL040
        TypeAlarm(3, 0) = GetStrTblAlm("TypeAlarm(3,0)")
        ' Row 3 (ALARM_TYPE_EX03) holds 0..26 and 51..62, and columns 27..50 stay empty.
        TypeAlarm(3, 1) = GetStrTblAlm("TypeAlarm(3,1)")
        TypeAlarm(3, 2) = GetStrTblAlm("TypeAlarm(3,2)")
        TypeAlarm(3, 3) = GetStrTblAlm("TypeAlarm(3,3)")
        TypeAlarm(3, 4) = GetStrTblAlm("TypeAlarm(3,4)")
        TypeAlarm(3, 5) = GetStrTblAlm("TypeAlarm(3,5)")
        TypeAlarm(3, 6) = GetStrTblAlm("TypeAlarm(3,6)")
        TypeAlarm(3, 7) = GetStrTblAlm("TypeAlarm(3,7)")
        TypeAlarm(3, 8) = GetStrTblAlm("TypeAlarm(3,8)")
        TypeAlarm(3, 9) = GetStrTblAlm("TypeAlarm(3,9)")
        TypeAlarm(3, 10) = GetStrTblAlm("TypeAlarm(3,10)")
        TypeAlarm(3, 11) = GetStrTblAlm("TypeAlarm(3,11)")
        TypeAlarm(3, 12) = GetStrTblAlm("TypeAlarm(3,12)")
        TypeAlarm(3, 13) = GetStrTblAlm("TypeAlarm(3,13)")
        TypeAlarm(3, 14) = GetStrTblAlm("TypeAlarm(3,14)")
        TypeAlarm(3, 15) = GetStrTblAlm("TypeAlarm(3,15)")
        TypeAlarm(3, 16) = GetStrTblAlm("TypeAlarm(3,16)")
        TypeAlarm(3, 17) = GetStrTblAlm("TypeAlarm(3,17)")
        TypeAlarm(3, 18) = GetStrTblAlm("TypeAlarm(3,18)")
        TypeAlarm(3, 19) = GetStrTblAlm("TypeAlarm(3,19)")
        TypeAlarm(3, 20) = GetStrTblAlm("TypeAlarm(3,20)")
        TypeAlarm(3, 21) = GetStrTblAlm("TypeAlarm(3,21)")
        TypeAlarm(3, 22) = GetStrTblAlm("TypeAlarm(3,22)")
        TypeAlarm(3, 23) = GetStrTblAlm("TypeAlarm(3,23)")
        TypeAlarm(3, 24) = GetStrTblAlm("TypeAlarm(3,24)")
        TypeAlarm(3, 25) = GetStrTblAlm("TypeAlarm(3,25)")
        TypeAlarm(3, 26) = GetStrTblAlm("TypeAlarm(3,26)")
        TypeAlarm(3, 51) = GetStrTblAlm("TypeAlarm(3,51)")
        TypeAlarm(3, 52) = GetStrTblAlm("TypeAlarm(3,52)")
        TypeAlarm(3, 53) = GetStrTblAlm("TypeAlarm(3,53)")
        TypeAlarm(3, 54) = GetStrTblAlm("TypeAlarm(3,54)")
        TypeAlarm(3, 55) = GetStrTblAlm("TypeAlarm(3,55)")
        TypeAlarm(3, 56) = GetStrTblAlm("TypeAlarm(3,56)")
        TypeAlarm(3, 57) = GetStrTblAlm("TypeAlarm(3,57)")
        TypeAlarm(3, 58) = GetStrTblAlm("TypeAlarm(3,58)")
        TypeAlarm(3, 59) = GetStrTblAlm("TypeAlarm(3,59)")
        TypeAlarm(3, 60) = GetStrTblAlm("TypeAlarm(3,60)")
        TypeAlarm(3, 61) = GetStrTblAlm("TypeAlarm(3,61)")
        TypeAlarm(3, 62) = GetStrTblAlm("TypeAlarm(3,62)")


        ' 030/040ĚÓžݲÁšÓ
        TypeAlarm(4, 0) = GetStrTblAlm("TypeAlarm(4,0)")
        ' Row 4 holds 0..26, 29..31 and 51..69. getTypeAlarmSUT and getTypeAlarmSUT_MC read it for
        ' unit 4, and getTypeAlarmIMS reads it for any unit.
        TypeAlarm(4, 1) = GetStrTblAlm("TypeAlarm(4,1)")
        TypeAlarm(4, 2) = GetStrTblAlm("TypeAlarm(4,2)")
        TypeAlarm(4, 3) = GetStrTblAlm("TypeAlarm(4,3)")
        TypeAlarm(4, 4) = GetStrTblAlm("TypeAlarm(4,4)")
        TypeAlarm(4, 5) = GetStrTblAlm("TypeAlarm(4,5)")
        TypeAlarm(4, 6) = GetStrTblAlm("TypeAlarm(4,6)")
        TypeAlarm(4, 7) = GetStrTblAlm("TypeAlarm(4,7)")
        TypeAlarm(4, 8) = GetStrTblAlm("TypeAlarm(4,8)")
        TypeAlarm(4, 9) = GetStrTblAlm("TypeAlarm(4,9)")
        TypeAlarm(4, 10) = GetStrTblAlm("TypeAlarm(4,10)")
        TypeAlarm(4, 11) = GetStrTblAlm("TypeAlarm(4,11)")
        TypeAlarm(4, 12) = GetStrTblAlm("TypeAlarm(4,12)")
        TypeAlarm(4, 13) = GetStrTblAlm("TypeAlarm(4,13)")
        TypeAlarm(4, 14) = GetStrTblAlm("TypeAlarm(4,14)")
        TypeAlarm(4, 15) = GetStrTblAlm("TypeAlarm(4,15)")
        TypeAlarm(4, 16) = GetStrTblAlm("TypeAlarm(4,16)")
        TypeAlarm(4, 17) = GetStrTblAlm("TypeAlarm(4,17)")
        TypeAlarm(4, 18) = GetStrTblAlm("TypeAlarm(4,18)")
        TypeAlarm(4, 19) = GetStrTblAlm("TypeAlarm(4,19)") ' No19 overHeat at hub (Overheat at Burner) 
        TypeAlarm(4, 20) = GetStrTblAlm("TypeAlarm(4,20)") ' No20:SUT Overload at Burner 2006.12.2
        TypeAlarm(4, 21) = GetStrTblAlm("TypeAlarm(4,21)")
        TypeAlarm(4, 22) = GetStrTblAlm("TypeAlarm(4,22)")
        TypeAlarm(4, 23) = GetStrTblAlm("TypeAlarm(4,23)")
        TypeAlarm(4, 24) = GetStrTblAlm("TypeAlarm(4,24)")
        TypeAlarm(4, 25) = GetStrTblAlm("TypeAlarm(4,25)")
        TypeAlarm(4, 26) = GetStrTblAlm("TypeAlarm(4,26)")
        TypeAlarm(4, 29) = GetStrTblAlm("TypeAlarm(4,29)") ' added 2008/11/5
        TypeAlarm(4, 30) = GetStrTblAlm("TypeAlarm(4,30)") ' added 2008/11/5
        TypeAlarm(4, 31) = GetStrTblAlm("TypeAlarm(4,31)") 'current burner overload
        TypeAlarm(4, 51) = GetStrTblAlm("TypeAlarm(4,51)")
        TypeAlarm(4, 52) = GetStrTblAlm("TypeAlarm(4,52)")
        TypeAlarm(4, 53) = GetStrTblAlm("TypeAlarm(4,53)")
        TypeAlarm(4, 54) = GetStrTblAlm("TypeAlarm(4,54)")
        TypeAlarm(4, 55) = GetStrTblAlm("TypeAlarm(4,55)")
        TypeAlarm(4, 56) = GetStrTblAlm("TypeAlarm(4,56)")
        '2006.8.4 Add 2 alarm (57. Burner-Bypass  58. Boiler startup)
        TypeAlarm(4, 57) = GetStrTblAlm("TypeAlarm(4,57)")
        TypeAlarm(4, 58) = GetStrTblAlm("TypeAlarm(4,58)")
        'Add 2007.7.25
        TypeAlarm(4, 59) = GetStrTblAlm("TypeAlarm(4,59)")
        TypeAlarm(4, 60) = GetStrTblAlm("TypeAlarm(4,60)")
        TypeAlarm(4, 61) = GetStrTblAlm("TypeAlarm(4,61)")
        'Add 2014.2.13
        TypeAlarm(4, 62) = GetStrTblAlm("TypeAlarm(4,62)")
        'Add 2013.3.19
        TypeAlarm(4, 63) = GetStrTblAlm("TypeAlarm(4,63)")
        TypeAlarm(4, 64) = GetStrTblAlm("TypeAlarm(4,64)")
        TypeAlarm(4, 65) = GetStrTblAlm("TypeAlarm(4,65)")
        TypeAlarm(4, 66) = GetStrTblAlm("TypeAlarm(4,66)")
        TypeAlarm(4, 67) = GetStrTblAlm("TypeAlarm(4,67)")
        TypeAlarm(4, 68) = GetStrTblAlm("TypeAlarm(4,68)")
        TypeAlarm(4, 69) = GetStrTblAlm("TypeAlarm(4,69)")

        ' alarm type name:AL035
        TypeAlarm(5, 0) = GetStrTblAlm("TypeAlarm(5,0)")
        ' Row 5 (ALARM_TYPE_NECO_NUM) holds 0..24, 26..31, 51..56 and 59..73, so columns 25, 57
        ' and 58 read as undefined.
        TypeAlarm(5, 1) = GetStrTblAlm("TypeAlarm(5,1)")
        TypeAlarm(5, 2) = GetStrTblAlm("TypeAlarm(5,2)")
        TypeAlarm(5, 3) = GetStrTblAlm("TypeAlarm(5,3)")
        TypeAlarm(5, 4) = GetStrTblAlm("TypeAlarm(5,4)")
        TypeAlarm(5, 5) = GetStrTblAlm("TypeAlarm(5,5)")
        TypeAlarm(5, 6) = GetStrTblAlm("TypeAlarm(5,6)")
        TypeAlarm(5, 7) = GetStrTblAlm("TypeAlarm(5,7)")
        TypeAlarm(5, 8) = GetStrTblAlm("TypeAlarm(5,8)")
        TypeAlarm(5, 9) = GetStrTblAlm("TypeAlarm(5,9)")
        TypeAlarm(5, 10) = GetStrTblAlm("TypeAlarm(5,10)")
        TypeAlarm(5, 11) = GetStrTblAlm("TypeAlarm(5,11)")
        TypeAlarm(5, 12) = GetStrTblAlm("TypeAlarm(5,12)")
        TypeAlarm(5, 13) = GetStrTblAlm("TypeAlarm(5,13)")
        TypeAlarm(5, 14) = GetStrTblAlm("TypeAlarm(5,14)")
        TypeAlarm(5, 15) = GetStrTblAlm("TypeAlarm(5,15)")
        TypeAlarm(5, 16) = GetStrTblAlm("TypeAlarm(5,16)")
        TypeAlarm(5, 17) = GetStrTblAlm("TypeAlarm(5,17)")
        TypeAlarm(5, 18) = GetStrTblAlm("TypeAlarm(5,18)")
        TypeAlarm(5, 19) = GetStrTblAlm("TypeAlarm(5,19)")
        TypeAlarm(5, 20) = GetStrTblAlm("TypeAlarm(5,20)")
        TypeAlarm(5, 21) = GetStrTblAlm("TypeAlarm(5,21)")
        TypeAlarm(5, 22) = GetStrTblAlm("TypeAlarm(5,22)")
        TypeAlarm(5, 23) = GetStrTblAlm("TypeAlarm(5,23)")
        TypeAlarm(5, 24) = GetStrTblAlm("TypeAlarm(5,24)")
        TypeAlarm(5, 26) = GetStrTblAlm("TypeAlarm(5,26)")
        TypeAlarm(5, 27) = GetStrTblAlm("TypeAlarm(5,27)")
        TypeAlarm(5, 28) = GetStrTblAlm("TypeAlarm(5,28)")
        TypeAlarm(5, 29) = GetStrTblAlm("TypeAlarm(5,29)")
        TypeAlarm(5, 30) = GetStrTblAlm("TypeAlarm(5,30)")
        TypeAlarm(5, 31) = GetStrTblAlm("TypeAlarm(5,31)")
        TypeAlarm(5, 51) = GetStrTblAlm("TypeAlarm(5,51)")
        TypeAlarm(5, 52) = GetStrTblAlm("TypeAlarm(5,52)")
        TypeAlarm(5, 53) = GetStrTblAlm("TypeAlarm(5,53)")
        TypeAlarm(5, 54) = GetStrTblAlm("TypeAlarm(5,54)")
        TypeAlarm(5, 55) = GetStrTblAlm("TypeAlarm(5,55)")
        TypeAlarm(5, 56) = GetStrTblAlm("TypeAlarm(5,56)")
        TypeAlarm(5, 59) = GetStrTblAlm("TypeAlarm(5,59)")
        TypeAlarm(5, 60) = GetStrTblAlm("TypeAlarm(5,60)")
        TypeAlarm(5, 61) = GetStrTblAlm("TypeAlarm(5,61)")
        TypeAlarm(5, 62) = GetStrTblAlm("TypeAlarm(5,62)")
        TypeAlarm(5, 63) = GetStrTblAlm("TypeAlarm(5,63)")
        TypeAlarm(5, 64) = GetStrTblAlm("TypeAlarm(5,64)")
        TypeAlarm(5, 65) = GetStrTblAlm("TypeAlarm(5,65)")
        TypeAlarm(5, 66) = GetStrTblAlm("TypeAlarm(5,66)")
        TypeAlarm(5, 67) = GetStrTblAlm("TypeAlarm(5,67)")
        TypeAlarm(5, 68) = GetStrTblAlm("TypeAlarm(5,68)")
        TypeAlarm(5, 69) = GetStrTblAlm("TypeAlarm(5,69)")
        TypeAlarm(5, 70) = GetStrTblAlm("TypeAlarm(5,70)")
        TypeAlarm(5, 71) = GetStrTblAlm("TypeAlarm(5,71)")
        TypeAlarm(5, 72) = GetStrTblAlm("TypeAlarm(5,72)")
        TypeAlarm(5, 73) = GetStrTblAlm("TypeAlarm(5,73)")

        'Ěönow bet051
        TypeAlarm(7, 1) = GetStrTblAlm("TypeAlarm(7,1)")
        ' Row 7 (ALARM_TYPE_EHUR40) starts at column 1 and holds 1..31, 51..56 and 59..77, so
        ' alarm 0 on an "EY10" ROM gives the undefined text.
        TypeAlarm(7, 2) = GetStrTblAlm("TypeAlarm(7,2)")
        TypeAlarm(7, 3) = GetStrTblAlm("TypeAlarm(7,3)")
        TypeAlarm(7, 4) = GetStrTblAlm("TypeAlarm(7,4)")
        TypeAlarm(7, 5) = GetStrTblAlm("TypeAlarm(7,5)")
        TypeAlarm(7, 6) = GetStrTblAlm("TypeAlarm(7,6)")
        TypeAlarm(7, 7) = GetStrTblAlm("TypeAlarm(7,7)")
        TypeAlarm(7, 8) = GetStrTblAlm("TypeAlarm(7,8)")
        TypeAlarm(7, 9) = GetStrTblAlm("TypeAlarm(7,9)")
        TypeAlarm(7, 10) = GetStrTblAlm("TypeAlarm(7,10)")
        TypeAlarm(7, 11) = GetStrTblAlm("TypeAlarm(7,11)")
        TypeAlarm(7, 12) = GetStrTblAlm("TypeAlarm(7,12)")
        TypeAlarm(7, 13) = GetStrTblAlm("TypeAlarm(7,13)")
        TypeAlarm(7, 14) = GetStrTblAlm("TypeAlarm(7,14)")
        TypeAlarm(7, 15) = GetStrTblAlm("TypeAlarm(7,15)")
        TypeAlarm(7, 16) = GetStrTblAlm("TypeAlarm(7,16)")
        TypeAlarm(7, 17) = GetStrTblAlm("TypeAlarm(7,17)")
        TypeAlarm(7, 18) = GetStrTblAlm("TypeAlarm(7,18)")
        TypeAlarm(7, 19) = GetStrTblAlm("TypeAlarm(7,19)")
        TypeAlarm(7, 20) = GetStrTblAlm("TypeAlarm(7,20)")
        TypeAlarm(7, 21) = GetStrTblAlm("TypeAlarm(7,21)")
        TypeAlarm(7, 22) = GetStrTblAlm("TypeAlarm(7,22)")
        TypeAlarm(7, 23) = GetStrTblAlm("TypeAlarm(7,23)")
        TypeAlarm(7, 24) = GetStrTblAlm("TypeAlarm(7,24)")
        TypeAlarm(7, 25) = GetStrTblAlm("TypeAlarm(7,25)")
        TypeAlarm(7, 26) = GetStrTblAlm("TypeAlarm(7,26)")
        TypeAlarm(7, 27) = GetStrTblAlm("TypeAlarm(7,27)")
        TypeAlarm(7, 28) = GetStrTblAlm("TypeAlarm(7,28)")
        TypeAlarm(7, 29) = GetStrTblAlm("TypeAlarm(7,29)")
        TypeAlarm(7, 30) = GetStrTblAlm("TypeAlarm(7,30)")
        TypeAlarm(7, 31) = GetStrTblAlm("TypeAlarm(7,31)")
        TypeAlarm(7, 51) = GetStrTblAlm("TypeAlarm(7,51)")
        TypeAlarm(7, 52) = GetStrTblAlm("TypeAlarm(7,52)")
        TypeAlarm(7, 53) = GetStrTblAlm("TypeAlarm(7,53)")
        TypeAlarm(7, 54) = GetStrTblAlm("TypeAlarm(7,54)")
        TypeAlarm(7, 55) = GetStrTblAlm("TypeAlarm(7,55)")
        TypeAlarm(7, 56) = GetStrTblAlm("TypeAlarm(7,56)")
        TypeAlarm(7, 59) = GetStrTblAlm("TypeAlarm(7,59)")
        TypeAlarm(7, 60) = GetStrTblAlm("TypeAlarm(7,60)")
        TypeAlarm(7, 61) = GetStrTblAlm("TypeAlarm(7,61)")
        TypeAlarm(7, 62) = GetStrTblAlm("TypeAlarm(7,62)")
        TypeAlarm(7, 63) = GetStrTblAlm("TypeAlarm(7,63)")
        TypeAlarm(7, 64) = GetStrTblAlm("TypeAlarm(7,64)")
        TypeAlarm(7, 65) = GetStrTblAlm("TypeAlarm(7,65)")
        TypeAlarm(7, 66) = GetStrTblAlm("TypeAlarm(7,66)")
        TypeAlarm(7, 67) = GetStrTblAlm("TypeAlarm(7,67)")
        TypeAlarm(7, 68) = GetStrTblAlm("TypeAlarm(7,68)")
        TypeAlarm(7, 69) = GetStrTblAlm("TypeAlarm(7,69)")
        TypeAlarm(7, 70) = GetStrTblAlm("TypeAlarm(7,70)")
        TypeAlarm(7, 71) = GetStrTblAlm("TypeAlarm(7,71)") '2013.03.15 ĚËň°URS EHUR 093Ěönow " Threeway valve failure   ( changeover water tank - system ) "
        TypeAlarm(7, 72) = GetStrTblAlm("TypeAlarm(7,72)")
        TypeAlarm(7, 73) = GetStrTblAlm("TypeAlarm(7,73)")
        TypeAlarm(7, 74) = GetStrTblAlm("TypeAlarm(7,74)")
        TypeAlarm(7, 75) = GetStrTblAlm("TypeAlarm(7,75)")
        TypeAlarm(7, 76) = GetStrTblAlm("TypeAlarm(7,76)")
        TypeAlarm(7, 77) = GetStrTblAlm("TypeAlarm(7,77)")

        'Ěż058
        TypeAlarm(8, 0) = GetStrTblAlm("TypeAlarm(8,0)")
        ' Row 8 (ALARM_TYPE_EY01) holds 0..26, 29..31 and 51..68, and it is what unit 1 reads in
        ' the SUT lookups.
        TypeAlarm(8, 1) = GetStrTblAlm("TypeAlarm(8,1)")
        TypeAlarm(8, 2) = GetStrTblAlm("TypeAlarm(8,2)")
        TypeAlarm(8, 3) = GetStrTblAlm("TypeAlarm(8,3)")
        TypeAlarm(8, 4) = GetStrTblAlm("TypeAlarm(8,4)")
        TypeAlarm(8, 5) = GetStrTblAlm("TypeAlarm(8,5)")
        TypeAlarm(8, 6) = GetStrTblAlm("TypeAlarm(8,6)")
        TypeAlarm(8, 7) = GetStrTblAlm("TypeAlarm(8,7)")
        TypeAlarm(8, 8) = GetStrTblAlm("TypeAlarm(8,8)")
        TypeAlarm(8, 9) = GetStrTblAlm("TypeAlarm(8,9)")
        TypeAlarm(8, 10) = GetStrTblAlm("TypeAlarm(8,10)")
        TypeAlarm(8, 11) = GetStrTblAlm("TypeAlarm(8,11)")
        TypeAlarm(8, 12) = GetStrTblAlm("TypeAlarm(8,12)")
        TypeAlarm(8, 13) = GetStrTblAlm("TypeAlarm(8,13)")
        TypeAlarm(8, 14) = GetStrTblAlm("TypeAlarm(8,14)")
        TypeAlarm(8, 15) = GetStrTblAlm("TypeAlarm(8,15)")
        TypeAlarm(8, 16) = GetStrTblAlm("TypeAlarm(8,16)")
        TypeAlarm(8, 17) = GetStrTblAlm("TypeAlarm(8,17)")
        TypeAlarm(8, 18) = GetStrTblAlm("TypeAlarm(8,18)")
        TypeAlarm(8, 19) = GetStrTblAlm("TypeAlarm(8,19)")
        TypeAlarm(8, 20) = GetStrTblAlm("TypeAlarm(8,20)")
        TypeAlarm(8, 21) = GetStrTblAlm("TypeAlarm(8,21)")
        TypeAlarm(8, 22) = GetStrTblAlm("TypeAlarm(8,22)")
        TypeAlarm(8, 23) = GetStrTblAlm("TypeAlarm(8,23)")
        TypeAlarm(8, 24) = GetStrTblAlm("TypeAlarm(8,24)")
        TypeAlarm(8, 25) = GetStrTblAlm("TypeAlarm(8,25)")
        TypeAlarm(8, 26) = GetStrTblAlm("TypeAlarm(8,26)")
        TypeAlarm(8, 29) = GetStrTblAlm("TypeAlarm(8,29)")
        TypeAlarm(8, 30) = GetStrTblAlm("TypeAlarm(8,30)")
        TypeAlarm(8, 31) = GetStrTblAlm("TypeAlarm(8,31)")
        TypeAlarm(8, 51) = GetStrTblAlm("TypeAlarm(8,51)")
        TypeAlarm(8, 52) = GetStrTblAlm("TypeAlarm(8,52)")
        TypeAlarm(8, 53) = GetStrTblAlm("TypeAlarm(8,53)")
        TypeAlarm(8, 54) = GetStrTblAlm("TypeAlarm(8,54)")
        TypeAlarm(8, 55) = GetStrTblAlm("TypeAlarm(8,55)")
        TypeAlarm(8, 56) = GetStrTblAlm("TypeAlarm(8,56)")
        TypeAlarm(8, 57) = GetStrTblAlm("TypeAlarm(8,57)")
        TypeAlarm(8, 58) = GetStrTblAlm("TypeAlarm(8,58)")
        TypeAlarm(8, 59) = GetStrTblAlm("TypeAlarm(8,59)")
        TypeAlarm(8, 60) = GetStrTblAlm("TypeAlarm(8,60)")
        TypeAlarm(8, 61) = GetStrTblAlm("TypeAlarm(8,61)")
        TypeAlarm(8, 62) = GetStrTblAlm("TypeAlarm(8,62)")
        TypeAlarm(8, 63) = GetStrTblAlm("TypeAlarm(8,63)")
        TypeAlarm(8, 64) = GetStrTblAlm("TypeAlarm(8,64)")
        TypeAlarm(8, 65) = GetStrTblAlm("TypeAlarm(8,65)")
        TypeAlarm(8, 66) = GetStrTblAlm("TypeAlarm(8,66)")
        TypeAlarm(8, 67) = GetStrTblAlm("TypeAlarm(8,67)")
        TypeAlarm(8, 68) = GetStrTblAlm("TypeAlarm(8,68)")

    End Sub

    ''' <summary>
    ''' Loads every table during construction, so any getter can be called as soon as New returns.
    ''' Each instance loads and holds its own copy of the tables.
    ''' </summary>
    Public Sub New()
        Call Class_Initialize_Renamed()
    End Sub
End Class
