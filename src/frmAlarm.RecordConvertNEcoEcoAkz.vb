' Converts raw integer alarm records into arrays of display strings, with one converter for each
' record family (NEco, ECO, AKZ) and a warning variant that extends an alarm conversion with two
' more fields. Each converter reads fixed positions of lData and scales, splits or reformats them
' into an array sized by ALM_INFO_TOTAL. Slots that no branch fills stay Nothing. Some input words
' are masked to 16 bits in place, and that change reaches the caller's array. The alarm type text
' comes from cAlarmDef using the giCrAppNum and gsCrRevType globals, so both must be set before
' any call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Partial Friend Class frmAlarm
	Inherits System.Windows.Forms.Form

	Public Function convAlarmInfoNEco(ByRef lData() As Integer) As String()

		Dim strData(ALM_INFO_TOTAL) As String
		Dim cQPString As New QPString
		Dim cQPUtility As New QPUtility
        
		Dim lWk As Integer
		Dim lHour As Integer
		Dim lMin As Integer
		Dim lSec As Integer
        
		' Masking keeps only the low 16 bits, so a word read back as negative becomes its unsigned
		' value; for example, -1 becomes 65535.
		lData(1) = lData(1) And 65535
		lData(2) = lData(2) And 65535
		lData(3) = lData(3) And 65535
		lData(4) = lData(4) And 65535

		strData(0) = CStr(Val(lData(0)))
        
		strData(1) = VB.Left(cAlarmDef.getTypeAlarmNEco(giCrAppNum, gsCrRevType, strData(0)), 3)
        
		' Thousandths are shown with one decimal, so 12345 becomes "12.3".
		strData(4) = VB6.Format(lData(9) / 1000, "0.0")
        
		strData(3) = cQPUtility.signed(lData(10))
		strData(5) = VB6.Format(lData(5), "0.0")
		strData(6) = VB6.Format(lData(6), "0.0")
        
		strData(7) = VB6.Format(lData(11), "0.0")
        
		strData(2) = CStr(lData(12))
		strData(8) = VB6.Format(lData(16) / 10, "0.0")
		strData(9) = VB6.Format(lData(18) / 10, "0.0")
		strData(10) = VB6.Format(lData(19) / 10, "0.0")
		strData(11) = VB6.Format(lData(20) / 10, "0.0")
		' The sum of slots 19 and 20 is negated, so 15 and 25 give "-4.0".
		strData(12) = VB6.Format(-1 * (lData(19) + lData(20)) / 10, "0.0")
		strData(19) = VB6.Format(lData(15) / 10, "0.0")
		strData(20) = CStr(lData(13))
		' CInt rounds halves to even, so 125 gives 12, not 13.
		strData(21) = CStr(CInt(lData(14) / 10))
		strData(22) = VB6.Format(lData(17) / 10, "0.0")
		' One word packs two fields: 12345 gives "345" here and "12" in slot 24.
		strData(23) = CStr(lData(21) Mod 1000)
		strData(24) = CStr(lData(21) \ 1000)

		strData(25) = VB6.Format(lData(22) / 10, "0.0")
		strData(26) = VB6.Format(lData(23) / 10, "0.0")
        
		strData(27) = VB6.Format(lData(24) / 100, "0.00")
        
		' EHU_40 splits each word into high and low bytes, so 4660 (0x1234) gives 18 and 52.
		' EHU_R40 stores plain values and leaves slot 31 empty. Any other type leaves slots 28 to
		' 31 empty.
		Select Case GetEHUType()
			Case EHU_40
				strData(28) = CStr((lData(25) And 65535) \ 256)
				strData(29) = CStr((lData(25) And 65535) Mod 256)

				strData(30) = CStr((lData(26) And 65535) \ 256)
				strData(31) = CStr((lData(26) And 65535) Mod 256)
			Case EHU_R40
				strData(28) = CStr(lData(25))
				strData(29) = CStr(lData(26))
				' Plain CStr has no fixed decimals, so 250 gives "2.5" and 300 gives "3".
				strData(30) = CStr(lData(27) / 100)
		End Select

		strData(13) = CStr(lData(1) * 100)
        
		Dim lSecTmp As Integer
		' The word counts 5-second units, so 1000 gives 5000 s, which is shown as "1h23m20s".
		lSecTmp = lData(2) * 5
        
		lHour = lSecTmp \ 3600
		lMin = (lSecTmp Mod 3600) \ 60
		lSec = lSecTmp Mod 60
        
		strData(14) = CStr(lHour) & "h" & VB6.Format(lMin, "00") & "m" & VB6.Format(lSec, "00") & "s"
        
		lWk = ((lData(3) Mod 10) * 65000 + (lData(3) \ 10) * 10)
        
		strData(15) = VB6.Format((CStr(lWk) & "0000"), "#,###,###,##0")
        
		' The same digit split uses 650000 and 100 and yields minutes. For 123 this gives 1951200
		' minutes, shown as "32520h00m".
		lSecTmp = ((lData(4) Mod 10) * 650000 + (lData(4) \ 10) * 100)
        
		lHour = lSecTmp \ 60
		lMin = lSecTmp Mod 60
        
		strData(16) = CStr(lHour) & "h" & VB6.Format(lMin, "00") & "m"
        
		strData(17) = VB6.Format(lData(7) / 10, "0.0")
		strData(18) = VB6.Format(lData(8) / 10, "0.0")

		convAlarmInfoNEco = strData
        
	End Function

	Public Function convAlarmInfoECO(ByRef lData() As Integer) As String()
        
		Dim ret(ALM_INFO_TOTAL) As String
        
		Dim lHour As Integer
		Dim lMin As Integer
		Dim lSec As Integer
        
		lData(0) = lData(0) And 65535
		lData(1) = lData(1) And 65535
		lData(2) = lData(2) And 65535

		ret(0) = CStr(Val(CStr(lData(0) Mod 100)))
        
		ret(1) = VB.Left(cAlarmDef.getTypeAlarmEco(giCrAppNum, gsCrRevType, CShort(ret(0))), 3)
        
		ret(2) = CStr(lData(0) \ 100)
        
		ret(13) = CStr(lData(1) * 100)
        
		Dim lSecTmp As Integer
		lSecTmp = lData(2) * 5
        
		lHour = lSecTmp \ 3600
		lMin = (lSecTmp Mod 3600) \ 60
		lSec = (lSecTmp Mod 60)
		ret(14) = CStr(lHour) & "h" & VB6.Format(lMin, "00") & "m" & VB6.Format(lSec, "00") & "s"
        
		' Revision strings pass through cnvRev2Num twice on each side. For revisions older than
		' ECO_REV_HISTORY2, slots 3 and 16 to 19 stay empty.
		If Not (CommHyb.cnvRev2Num(CommHyb.cnvRev2Num(gsCrRevType)) < CommHyb.cnvRev2Num(CommHyb.cnvRev2Num(ECO_REV_HISTORY2))) Then
            
			lData(3) = lData(3) And 65535
			lData(4) = lData(4) And 65535
			lData(6) = lData(6) And 65535

			Dim lblk1 As Integer
			Dim lblk2 As Integer
			' Counts above 50000 are weighted by three, so 60000 gives 50000 + 10000*3 = 80000.
			' 30000 passes through unchanged.
			lblk1 = lData(3) - 50000
			If lblk1 < 0 Then
				lblk1 = 0
				lblk2 = lData(3)
			Else
				lblk2 = 50000
			End If
			ret(16) = CStr(Val(CStr(lblk2 + lblk1 * 3)))
            
			' High byte here and low byte in slot 18, so 4660 gives 18 and 52.
			ret(17) = CStr(Val(CStr(lData(4) \ 256)))
            
			ret(18) = CStr(Val(CStr((lData(4) Mod 256))))
			ret(3) = CStr(Val(CStr(lData(5))))
			ret(19) = CStr(Val(CStr(lData(6))))

		End If

		convAlarmInfoECO = VB6.CopyArray(ret)

	End Function

	''' <summary>
	''' There are three layouts. Standard mode with iAlmNum 0 fills slots 2 to 13. CNR mode and
	''' every other case fill slots 2 to 27 the same way, and differ only in taking 2 or 5
	''' characters of type text. Standard mode with a nonzero iAlmNum falls to the last branch.
	''' </summary>
	Public Function convAlarmInfoAKZ(ByRef lData() As Integer, ByRef iAlmNum As Object) As String()
        
		Dim strData(ALM_INFO_TOTAL) As String
        
		Dim cQPUtility As New QPUtility
        
		strData(0) = CStr(lData(0))
        
		strData(1) = VB.Left(cAlarmDef.getTypeAlarmAkz(giCrAppNum, gsCrRevType, CShort(strData(0))), 2)
        
		' iAlmNum is an Object, so this comparison is late-bound under Option Strict Off.
		If giCrAppNum = BRAND_MODE.MODE_STD And iAlmNum = 0 Then
            
			strData(2) = VB6.Format(cQPUtility.signed(lData(1)) / 10, "0.0")
			strData(3) = VB6.Format(cQPUtility.signed(lData(2)) / 10, "0.0")
			strData(4) = VB6.Format(cQPUtility.signed(lData(3)) / 10, "0.0")
			strData(5) = VB6.Format(cQPUtility.signed(lData(4)) / 10, "0.0")
			strData(6) = VB6.Format(cQPUtility.signed(lData(5)) / 10, "0.0")
			strData(7) = VB6.Format(cQPUtility.signed(lData(6)) / 10, "0.0")
			strData(8) = VB6.Format(cQPUtility.signed(lData(7)) / 10, "0.0")
            
			strData(9) = CStr(lData(8))

			strData(10) = CStr(lData(9))
            
			strData(11) = VB6.Format(cQPUtility.signed(lData(10)) / 10, "0.0")
            
			strData(12) = VB6.Format(cQPUtility.signed(lData(11)) / 10, "0.0")
            
			' Integer division turns the value into whole hours, so 150 gives "2".
			strData(13) = CStr(lData(12) \ 60)
            
        ElseIf (giCrAppNum = BRAND_MODE.MODE_CNR) Then

            strData(2) = VB6.Format(cQPUtility.signed(lData(1)) / 10, "0.0")
            strData(3) = VB6.Format(cQPUtility.signed(lData(2)) / 10, "0.0")
            strData(4) = VB6.Format(cQPUtility.signed(lData(3)) / 10, "0.0")
            strData(5) = VB6.Format(cQPUtility.signed(lData(4)) / 10, "0.0")
            strData(6) = VB6.Format(cQPUtility.signed(lData(5)) / 10, "0.0")
            strData(7) = VB6.Format(cQPUtility.signed(lData(6)) / 10, "0.0")
            strData(8) = VB6.Format(cQPUtility.signed(lData(7)) / 10, "0.0")
            strData(9) = VB6.Format(cQPUtility.signed(lData(8)) / 10, "0.0")

            strData(10) = VB6.Format(cQPUtility.signed(lData(9)) / 10, "0.0")
            strData(11) = VB6.Format(cQPUtility.signed(lData(10)) / 10, "0.0")
            strData(12) = CStr(lData(11))

            strData(13) = CStr(lData(12))
            strData(14) = CStr(lData(13))
            strData(15) = CStr(lData(14))

            strData(16) = VB6.Format(cQPUtility.signed(lData(15)) / 10, "0.0")

            strData(17) = VB6.Format(cQPUtility.signed(lData(16)) / 10, "0.0")

            strData(18) = CStr(lData(17))

            strData(19) = CStr(lData(18))
            strData(20) = CommHyb.convData2hm(lData(19))
            strData(21) = CStr(lData(20))
            strData(22) = CommHyb.convData2hm(lData(21))
            strData(23) = CStr(lData(22))
            strData(24) = CommHyb.convData2hm(lData(23))
            strData(25) = CStr(lData(24))
            strData(26) = CommHyb.convData2ms(lData(25))
            strData(27) = CStr(lData(26))

        Else
			strData(1) = VB.Left(cAlarmDef.getTypeAlarmAkz(giCrAppNum, gsCrRevType, CShort(strData(0))), 5)
            
			strData(2) = VB6.Format(cQPUtility.signed(lData(1)) / 10, "0.0")
			strData(3) = VB6.Format(cQPUtility.signed(lData(2)) / 10, "0.0")
			strData(4) = VB6.Format(cQPUtility.signed(lData(3)) / 10, "0.0")
			strData(5) = VB6.Format(cQPUtility.signed(lData(4)) / 10, "0.0")
			strData(6) = VB6.Format(cQPUtility.signed(lData(5)) / 10, "0.0")
			strData(7) = VB6.Format(cQPUtility.signed(lData(6)) / 10, "0.0")
			strData(8) = VB6.Format(cQPUtility.signed(lData(7)) / 10, "0.0")
            
			strData(9) = VB6.Format(cQPUtility.signed(lData(8)) / 10, "0.0")
            
			strData(10) = VB6.Format(cQPUtility.signed(lData(9)) / 10, "0.0")
            
			strData(11) = VB6.Format(cQPUtility.signed(lData(10)) / 10, "0.0")
            
			strData(12) = CStr(lData(11))
            
			strData(13) = CStr(lData(12))
            
			strData(14) = CStr(lData(13))
			strData(15) = CStr(lData(14))
			strData(16) = VB6.Format(cQPUtility.signed(lData(15)) / 10, "0.0")
			strData(17) = VB6.Format(cQPUtility.signed(lData(16)) / 10, "0.0")
			strData(18) = CStr(lData(17))
			strData(19) = CStr(lData(18))
			strData(20) = CommHyb.convData2hm(lData(19))
			strData(21) = CStr(lData(20))
			strData(22) = CommHyb.convData2hm(lData(21))
			strData(23) = CStr(lData(22))
			strData(24) = CommHyb.convData2hm(lData(23))
			strData(25) = CStr(lData(24))
			strData(26) = CommHyb.convData2ms(lData(25))
			strData(27) = CStr(lData(26))

		End If

		convAlarmInfoAKZ = VB6.CopyArray(strData)

	End Function

	''' <summary>
	''' Builds the alarm string array first. ReDim Preserve keeps its slots and grows it to
	''' WARN_TOTAL_AKZ9 so the two warning-time fields can be added after them.
	''' </summary>
	Public Function convWarnInfoAKZ9(ByRef lData() As Integer, ByRef iAlmNum As Short) As String()
        
		Dim strData() As String
        
		strData = convAlarmInfo(lData, iAlmNum)
		ReDim Preserve strData(WARN_TOTAL_AKZ9)
		strData(WARN_AKZ9_WARNING_TTIME_L) = CommHyb.convData2hm(lData(COMM9_WARN_TIME_L))
		strData(WARN_AKZ9_WARNING_TTIME_H) = CStr(lData(COMM9_WARN_TIME_H))
        
		convWarnInfoAKZ9 = VB6.CopyArray(strData)
        
	End Function
    
	''' <summary>
	''' Masks the value to 16 bits, which also changes the caller's variable because lData is ByRef.
	''' It then keeps the rightmost iLen hex digits and parses them back. For example, -2 becomes
	''' FFFE, and iLen 2 leaves FE, which is 254.
	''' </summary>
	Private Function DecHexMinus2Plus(ByRef lData As Integer, ByRef iLen As Short) As Integer

		Dim strTmp As String
        
		lData = lData And 65535
		strTmp = Hex(lData)
		strTmp = VB.Right(strTmp, iLen)
		strTmp = CStr(CLng("&H" & strTmp) And 65535L)
        
		DecHexMinus2Plus = Val(strTmp)
        
	End Function
    
End Class
