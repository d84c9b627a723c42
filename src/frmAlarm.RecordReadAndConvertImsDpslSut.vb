' Reads alarm, trip and warning history records from the connected unit through CommHyb, and turns
' a record's raw integer words into display strings for the alarm form. The three Read functions
' each fill a local buffer item by item. Each one gives up with -1 on the first reply that is not
' rcvack, and only on success returns 1 and hands the buffer back through lData. convAlarmInfo
' then picks one converter by the global giCommType. The IMS, DPSL, SUT and MC converters mask the
' 16-bit words they treat as unsigned, scale or split words into slots of an ALM_INFO_TOTAL-sized
' string array, and look up the alarm type text from the code in slot 0.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmAlarm
	Inherits System.Windows.Forms.Form
	'現在選択している警報定義
	'警報履歴データ数
	'''''''''''''''''''''''''''''''''''''
	'警報履歴（データ）読込み処理
	'>>IN:  ANo       =通信定数
	'   OUT: lData()  =通信データ
	'<<RET: -1:NG, 1:OK
	'''''''''''''''''''''''''''''''
	Public Function ReadAlarm(ByRef ANo As Short, ByRef lData() As Integer) As Short
		Dim iItem As Short
		Dim lBuf() As Integer
		' Starts at -1 so every early Exit Function reports failure and leaves lData untouched.
		ReadAlarm = -1
		
		'警報履歴読込み
		If ANo >= 1 And ANo <= 10 Then
			' ANo 1 to 10 reads a full record of iCommDataTotal+1 words; any other ANo, including
			' 0, reads three power-on words instead.
			ReDim lBuf(iCommDataTotal)
			For iItem = 0 To iCommDataTotal
				If iItem >= 22 Then
					' From iItem 22 on, addresses run from 260 upward, so 120, 190, 200 and 250 are
					' never read, e.g. iItem 22 reads 260.
					If CommHyb.CommGetAlarmHistory(ANo, ((iItem + 1 + 2 + 1) * 10), lBuf(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
				ElseIf iItem >= 18 Then
					' iItem 18 to 21 read addresses 210 to 240.
					If CommHyb.CommGetAlarmHistory(ANo, ((iItem + 1 + 2) * 10), lBuf(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
				ElseIf iItem >= 12 Then
					' iItem 12 to 17 read addresses 130 to 180, so iItem 12 reads 130.
					If CommHyb.CommGetAlarmHistory(ANo, ((iItem + 1) * 10), lBuf(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
				Else
					' iItem 0 to 11 read addresses 0 to 110 directly.
					If CommHyb.CommGetAlarmHistory(ANo, (iItem * 10), lBuf(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
				End If
			Next iItem
		Else
			' Slots 0 and 1 come from one call and slot 2 from a second, so lData gets three
			' entries on this path.
			ReDim lBuf(2)
			If CommHyb.CommGetRevAndTimePowerOn(lBuf(0), lBuf(1)) <> frmCommu.comResult.rcvack Then Exit Function
			If CommHyb.CommGetPowerOnCount(lBuf(2)) <> frmCommu.comResult.rcvack Then Exit Function
		End If
		
		' Reached only after every read in the chosen path answered rcvack.
		ReadAlarm = 1
		lData = VB6.CopyArray(lBuf)
	End Function
	
	'a102 add Start
	'''''''''''''''''''''''''''''''''''''
	'警報（トリップ）履歴（データ）読込み処理
	'>>IN:  ANo       =通信定数
	'   OUT: lData()  =通信データ
	'<<RET: -1:NG, 1:OK
	'''''''''''''''''''''''''''''''
	Public Function ReadAlarmAkz(ByRef ANo As Short, ByRef lData() As Integer) As Short
		Dim iItem As Short
		Dim iAkzSeries As Short
		Dim iStartAdd As Short
		ReadAlarmAkz = -1
		
		' Sized like ReadAlarm's full record; slots that are not read stay 0.
		Dim lBuf1(iCommDataTotal) As Integer
		
		' ANo below AKZ_SERIES is the 0 series: ANo 0 reads every item at its own index, while any
		' other ANo in that range reads item 0 only and leaves the rest 0.
		If ANo \ cAlarmDef.AKZ_SERIES = 0 Then
			'０系列の場合は直接読み込み
			If ANo = 0 Then
				For iItem = 0 To iCommDataTotal
					If CommHyb.CommGetAlarmHistory(ANo, iItem, lBuf1(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
				Next 
			Else
				If CommHyb.CommGetAlarmHistory(ANo, 0, lBuf1(0)) <> frmCommu.comResult.rcvack Then Exit Function
			End If
			
		Else
			' iStartAdd does not depend on iItem, so it comes out the same on every pass.
			For iItem = 0 To iCommDataTotal
				'さらにCPU系列の番号を設定
				iAkzSeries = cAlarmDef.AKZ_SERIES
				' Each record in a series starts iCommDataTotal+1 addresses after the one before
				' it, e.g. ANo = 2*iAkzSeries+3 gives 2*iAkzSeries + 3*(iCommDataTotal+1).
				iStartAdd = (ANo \ iAkzSeries) * iAkzSeries + (ANo Mod iAkzSeries) * (iCommDataTotal + 1)
				' The computed start address goes in the first argument, where the 0 series passes
				' ANo itself.
				If CommHyb.CommGetAlarmHistory(iStartAdd, iItem, lBuf1(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
			Next 
		End If
		
		ReadAlarmAkz = 1
		lData = VB6.CopyArray(lBuf1)
	End Function
	'a102 End
	
	'a101 add
	'''''''''''''''''''''''''''''''''''''
	'警報履歴（データ）読込み処理
	'>>IN:  ANo       =通信定数
	'   OUT: lData()  =通信データ
	'<<RET: -1:NG, 1:OK
	'''''''''''''''''''''''''''''''
	Public Function ReadWarnAkz(ByRef ANo As Short, ByRef lData() As Integer) As Short
		Dim iItem As Short
		Dim iAkzSeries As Short
		Dim iStartAdd As Short
		Dim lBuf1() As Integer
		ReadWarnAkz = -1
		
		Dim iDataMount As Short
		iDataMount = COMM_DATA_TOTAL_AKZ9_WARN
		' Pre-sizing to the AKZ9 count means an ANo whose series matches no Case still returns 1
		' with an all-zero buffer of that size.
		ReDim lBuf1(iDataMount)
		
		' The series number ANo \ AKZ_SERIES is matched against BRAND_MODE values to choose how
		' many warning words to read.
		Select Case ANo \ cAlarmDef.AKZ_SERIES
			Case BRAND_MODE.MODE_CNR
				iDataMount = COMM_DATA_TOTAL_AKZ9_WARN
				ReDim lBuf1(iDataMount)
				'警報履歴読込み
				For iItem = 0 To iDataMount
					'さらにCPU系列の番号を設定
					iAkzSeries = cAlarmDef.AKZ_SERIES
					' Warning records are 29 addresses apart, e.g. ANo = k*AKZ_SERIES+2 starts at
					' k*AKZ_SERIES+58.
					iStartAdd = (ANo \ iAkzSeries) * iAkzSeries + (ANo Mod iAkzSeries) * 29S
					If CommHyb.CommGetWarnHistory(iStartAdd, iItem, lBuf1(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
				Next 
			Case BRAND_MODE.MODE_LNDS, BRAND_MODE.MODE_NRP1, BRAND_MODE.MODE_NRP2
				' These three modes read the AKZ10 count but keep the same 29-address stride.
				iDataMount = COMM_DATA_TOTAL_AKZ10_WARN
				ReDim lBuf1(iDataMount)
				'警報履歴読込み
				For iItem = 0 To iDataMount
					'さらにCPU系列の番号を設定
					iAkzSeries = cAlarmDef.AKZ_SERIES
					iStartAdd = (ANo \ iAkzSeries) * iAkzSeries + (ANo Mod iAkzSeries) * 29S
					If CommHyb.CommGetWarnHistory(iStartAdd, iItem, lBuf1(iItem)) <> frmCommu.comResult.rcvack Then Exit Function
				Next 
		End Select
		
		ReadWarnAkz = 1
		lData = VB6.CopyArray(lBuf1)
	End Function
	
	'''''''''''''''''''''''''''''''''''''
	'警報内容により、文字列を設定
	'>>   lData()   =警報内容
	'   I/O: iAlmNo  =警報コード
	'<<RET:    警報内容
	'''''''''''''''''''''''''''''''
	Public Function convAlarmInfo(ByRef lData() As Integer, ByRef iAlmNo As Short) As String()
		
		' iAlmNo is passed on only for AKZ; a giCommType that matches no Case leaves the result
		' Nothing.
		Select Case giCommType
			Case COMM_TYPE_ECO
				convAlarmInfo = convAlarmInfoECO(lData)
			Case COMM_TYPE_SUT
				convAlarmInfo = convAlarmInfoSUT(lData)
			Case COMM_TYPE_MC
				convAlarmInfo = convAlarmInfoMC_SUT(lData)
			Case COMM_TYPE_NECO
				convAlarmInfo = convAlarmInfoNEco(lData)
			Case COMM_TYPE_AKZ
				convAlarmInfo = convAlarmInfoAKZ(lData, iAlmNo)
			Case COMM_TYPE_IMS
				convAlarmInfo = convAlarmInfoIMS(lData)
			Case COMM_TYPE_DPSL
				convAlarmInfo = convAlarmInfoDPSL(lData)
		End Select
	End Function
	
	''' <summary>
	''' Although lData is ByVal, an array is a reference type, so the masking below also changes the
	''' caller's array.
	''' </summary>
	Function convAlarmInfoIMS(ByVal lData() As Integer) As String()
		Dim sAll() As String
		Dim QPS As New QPString
		Dim util As New QPUtility
		
		ReDim sAll(ALM_INFO_TOTAL)
		
		'不要なbit削除
		lData(1) = lData(1) And &HFFFF
		lData(2) = lData(2) And &HFFFF
		lData(3) = lData(3) And &HFFFF
		lData(4) = lData(4) And &HFFFF
		
		sAll(0) = CStr(lData(0))
		' Keeps the first three characters of the type text for the code in slot 0, so that code
		' must fit in a Short.
		sAll(1) = Strings.Left(cAlarmDef.getTypeAlarmIMS(giCrAppNum, gsCrRevType, CShort(sAll(0))), 3)
		sAll(4) = VB6.Format(util.signed(lData(9)) / 1000, "0.0")
		sAll(5) = CStr(util.signed(lData(10)))
		' The masked integer is turned into text on assignment under Option Strict Off.
		sAll(3) = lData(12) And &HFFFF
		sAll(6) = VB6.Format(lData(6) / 10, "0.0")
		
		sAll(7) = CStr(lData(1) * 100)
		
		' Format of time[hr:min:sec]
		Dim lTime As Long
		' Each count is taken as 10 seconds, e.g. 400 gives 4000 s, shown as 1h06m40s.
		lTime = lData(2) * 10
		sAll(8) = CStr(lTime \ 3600) & "h" & VB6.Format((lTime Mod 3600) \ 60, "00") & "m" & VB6.Format(lTime Mod 60, "00") & "s"
		
		' The low digit counts 65000-unit blocks and the rest counts tens, then four zeros are
		' appended before grouping, e.g. 123 gives 195120, shown as 1,951,200,000.
		lTime = (lData(3) Mod 10) * 65000 + (lData(3) \ 10) * 10
		sAll(9) = VB6.Format(CStr(lTime) & "0000", "#,###,###,##0")
		' Same split with 650000 and 100, read as minutes, e.g. 57 gives 4550500, shown as
		' 75841h40m.
		lTime = (lData(4) Mod 10) * 650000 + (lData(4) \ 10) * 100
		sAll(10) = CStr(lTime \ 60) & "h" & VB6.Format(lTime Mod 60, "00") & "m"
		
		sAll(11) = CStr(lData(8))
		sAll(12) = CStr(lData(13) / 100)
		sAll(13) = CStr(lData(14) / 100)
		sAll(14) = CStr(lData(15) / 10)
		sAll(15) = CStr(lData(16) / 10)
		sAll(16) = CStr(lData(17) / 10)
		
		'警報データ
		sAll(2) = CStr(lData(18))
		' Slot order differs from word order: words 18 to 20 fill slots 2, 17 and 18.
		sAll(17) = CStr(lData(19))
		sAll(18) = CStr(lData(20))
		
		convAlarmInfoIMS = VB6.CopyArray(sAll)
	End Function
	
	Function convAlarmInfoDPSL(ByVal lData() As Integer) As String()
		Dim sAll(ALM_INFO_TOTAL) As String
		Dim lTime As Long
		
		'不要なbit削除
		lData(2) = lData(2) And &HFFFF
		lData(3) = lData(3) And &HFFFF
		lData(4) = lData(4) And &HFFFF
		lData(5) = lData(5) And &HFFFF
		lData(1) = lData(1) And &HFFFF
		
		sAll(0) = CStr(lData(0))
		sAll(1) = Strings.Left(cAlarmDef.getTypeAlarmDPSL(giCrAppNum, gsCrRevType, CShort(sAll(0))), 3)
		sAll(2) = CStr(lData(1))
		sAll(3) = CStr(lData(2))
		' Format of time[hr:min:sec]
		lTime = lData(3)
		' Unlike IMS, word 3 is used as seconds without scaling.
		sAll(4) = CStr(lTime \ 3600) & "h" & VB6.Format((lTime Mod 3600) \ 60, "00") & "m" & VB6.Format(lTime Mod 60, "00") & "s"
		
		' Format of Energy
		lTime = (lData(4) Mod 10) * 65000 * 400 + (lData(4) \ 10) * 4000
		' Low digit times 26,000,000 plus the rest times 4000, computed as Integer; a masked
		' 16-bit word keeps the total under the Integer limit.
		sAll(5) = VB6.Format(lTime, "#,###,###,##0")
		
		'Formar of hour
		lTime = (lData(5) Mod 10) * 65000 * 360 + (lData(5) \ 10) * 3600
		' Dividing by 3600 cancels the scaling, so hours equal low digit times 6500 plus the rest,
		' e.g. 57 gives 45505h.
		sAll(6) = CStr(lTime \ 3600) & "h"
		
		' Words 6 to 9 are in hundredths and words 10, 11 and 13 in tenths, each shown with one
		' decimal.
		sAll(7) = VB6.Format(lData(6) / 100, "0.0")
		sAll(8) = VB6.Format(lData(7) / 100, "0.0")
		sAll(9) = VB6.Format(lData(8) / 100, "0.0")
		sAll(10) = VB6.Format(lData(9) / 100, "0.0")
		sAll(11) = VB6.Format(lData(10) / 10, "0.0")
		sAll(12) = VB6.Format(lData(11) / 10, "0.0")
		
		sAll(13) = CStr(lData(12))
		'警報データ
		sAll(14) = VB6.Format(lData(13) / 10, "0.0")
		sAll(15) = CStr(lData(14))
		
		convAlarmInfoDPSL = VB6.CopyArray(sAll)
	End Function
	
	'''''''''''''''''''''''''''''''''''''
	'警報内容により、文字列を設定
	'<<RET:    警報内容
	'''''''''''''''''''''''''''''''
	Function convAlarmInfoSUT(ByRef lData() As Integer) As String()
		Dim sAll() As String
		Dim i As Object
		Dim m As Single
		Dim sTime As Integer
		Dim QPS As New QPString
		Dim util As New QPUtility
		
		ReDim sAll(ALM_INFO_TOTAL)
		
		'不要なbit削除
		lData(0) = lData(0) And &HFFFF
		lData(1) = lData(1) And &HFFFF
		lData(2) = lData(2) And &HFFFF
		lData(3) = lData(3) And &HFFFF
		lData(4) = lData(4) And &HFFFF
		
		' Word 0 packs two values: the last two digits are the alarm code and the rest goes to
		' slot 2, e.g. 1234 gives code 34 and 12.
		sAll(0) = CStr(Val(CStr(lData(0) Mod 100)))
		sAll(1) = Strings.Left(cAlarmDef.getTypeAlarmSUT(giCrAppNum, gsCrRevType, CShort(sAll(0))), 3)
		sAll(4) = VB6.Format(lData(9) / 1000, "0.0")
		sAll(3) = CStr(util.signed(lData(10)))
		sAll(5) = VB6.Format(lData(5) / 10, "0.0")
		sAll(2) = CStr(lData(0) \ 100)
		sAll(6) = VB6.Format(lData(6) / 10, "0.0")
		sAll(7) = VB6.Format(util.signed(lData(11)) / 10, "0.0")
		' Slot 8 divides by 16 after cnvData2Current, while slots 9, 11 and 12 divide before it.
		sAll(8) = VB6.Format(CommHyb.cnvData2Current(lData(11)) / 16, "0.0")
		sAll(9) = VB6.Format(CommHyb.cnvData2Current((lData(6) / 16)), "0.0")
		i = CommHyb.cnvData2Current(lData(9) / 16)
		m = CommHyb.cnvData2Current(lData(5) / 16)
		sAll(11) = VB6.Format(i, "0.0")
		sAll(12) = VB6.Format(m, "0.0")
		' Slot 10 is the negated sum of the values behind slots 11 and 12.
		sAll(10) = VB6.Format(-1 * (i + m), "0.0")
		
		sAll(13) = CStr(lData(1) * 100)
		' Seconds per count depend on the ROM type: 10 when gsCrRomType starts with ES, otherwise
		' 5.
		If Strings.Left(gsCrRomType, 2) = "ES" Then
			sTime = lData(2) * 10
		Else
			sTime = lData(2) * 5
		End If
' Format of time[hr:min:sec]
		sAll(14) = CStr(sTime \ 3600) & "h" & VB6.Format((sTime Mod 3600) \ 60, "00") & "m" & VB6.Format(sTime Mod 60, "00") & "s"
		
		' Same energy and hour splitting as convAlarmInfoIMS; the masked words keep both results
		' within the Integer range of sTime.
		sTime = (lData(3) Mod 10) * 65000 + (lData(3) \ 10) * 10
		sAll(15) = VB6.Format(CStr(sTime) & "0000", "#,###,###,##0")
		sTime = (lData(4) Mod 10) * 650000 + (lData(4) \ 10) * 100
		sAll(16) = CStr(sTime \ 60) & "h" & VB6.Format(sTime Mod 60, "00") & "m"
		
		'警報データ
		sAll(17) = CStr(lData(7) / 10)
		sAll(18) = CStr(lData(8) / 10)
		
		convAlarmInfoSUT = VB6.CopyArray(sAll)
		
	End Function
	'''''''''''''''''''''''''''''''''''''
	'警報内容により、文字列を設定
	'<<RET:    警報内容
	'''''''''''''''''''''''''''''''
	Function convAlarmInfoMC_SUT(ByRef lData() As Integer) As String()
		Dim sAll() As String
		Dim QPS As New QPString
		Dim util As New QPUtility
		
		ReDim sAll(ALM_INFO_TOTAL)
		
		'不要なbit削除
		lData(1) = lData(1) And &HFFFF
		lData(2) = lData(2) And &HFFFF
		lData(3) = lData(3) And &HFFFF
		lData(4) = lData(4) And &HFFFF
		
		sAll(0) = CStr(Val(lData(0)))
		sAll(1) = Strings.Left(cAlarmDef.getTypeAlarmSUT_MC(giCrAppNum, gsCrRevType, CInt(sAll(0))), 3)
		sAll(4) = VB6.Format((lData(9) And &HFFFF) / 1000, "0.0")
		sAll(3) = CStr(util.signed(lData(10)))
		' Words 5, 6 and 11 are shown unscaled with one decimal.
		sAll(5) = VB6.Format(lData(5), "0.0")
		sAll(6) = VB6.Format(lData(6), "0.0")
		sAll(7) = VB6.Format(lData(11), "0.0")
		sAll(2) = CStr(lData(12))
		
		sAll(8) = VB6.Format(lData(16) / 10, "0.0")
		sAll(9) = VB6.Format(lData(18) / 10, "0.0")
		sAll(10) = VB6.Format(lData(19) / 10, "0.0")
		sAll(11) = VB6.Format(lData(20) / 10, "0.0")
		' Negated sum of words 19 and 20 in tenths, e.g. 15 and 25 give -4.0.
		sAll(12) = VB6.Format((lData(19) + lData(20)) * -1 / 10, "0.0")
		
		sAll(19) = VB6.Format(lData(15) / 10, "0.0")
		sAll(20) = CStr(lData(13))
		' CInt rounds a half to the even neighbour, so 25 gives 2 and 35 gives 4.
		sAll(21) = CStr(CInt(lData(14) / 10))
		
		sAll(22) = VB6.Format(lData(17) / 10, "0.0")
		' Word 21 packs two values: the last three digits go to slot 23 and the rest to slot 24,
		' e.g. 12345 gives 345 and 12.
		sAll(23) = CStr(lData(21) Mod 1000)
		
		sAll(24) = CStr(lData(21) \ 1000)
		
		sAll(ALM_MAINCIRCUIT_CAPACITOR_DEDUCE) = CStr(lData(22))
		sAll(26) = CStr(lData(23) / 100)
		
		sAll(13) = CStr(lData(1) * 100)
		
		' Format of time
		Dim lTime As Long
		
		' Fixed at 5 seconds per count, with no ROM-type check as in convAlarmInfoSUT.
		lTime = lData(2) * 5
		sAll(14) = CStr(lTime \ 3600) & "h" & VB6.Format((lTime Mod 3600) \ 60, "00") & "m" & VB6.Format(lTime Mod 60, "00") & "s"
		
		
		' Format of electric energy
		lTime = (lData(3) Mod 10) * 65000 + (lData(3) \ 10) * 10
		sAll(15) = VB6.Format(CStr(lTime) & "0000", "#,###,###,##0")
		
		' Format of time
		lTime = (lData(4) Mod 10) * 650000 + (lData(4) \ 10) * 100
		sAll(16) = CStr(lTime \ 60) & "h" & VB6.Format(lTime Mod 60, "00") & "m"
		
		sAll(17) = CStr(lData(7))
		sAll(18) = CStr(lData(8))
		
		convAlarmInfoMC_SUT = sAll
	End Function
	
End Class
