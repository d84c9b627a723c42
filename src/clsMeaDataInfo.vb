Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBCompat = Microsoft.VisualBasic.Compatibility
Imports System.Text
Imports System.IO
''' <summary>
''' Holds up to 101 measurement items in slots 0 to 100. Only the first mnItem slots belong to the
''' last successful read. Later slots keep whatever an earlier read left there.
''' </summary>
Friend Class clsMeaDataInfo
	Private lf As New clsLineFieldHyb
    Private prof As New Profile
    Private Const STR_END As String = ","

    ''' <summary>
    ''' These are the codes that cnvScaleMul2Comm stores in iScale for multipliers 100, 10, 1, 0.1
    ''' and 0.01.
    ''' </summary>
    Private Const SCALE_100 As Short = 2
    Private Const SCALE_10 As Short = 6
    Private Const SCALE_1 As Short = 10
    Private Const SCALE_0_1 As Short = 14
    Private Const SCALE_0_01 As Short = 18

	Public APP_EX00 As Short
	Public APP_EX02 As Short
	Public APP_EX03 As Short
	Public APP_EX04 As Short
    'パフォーマンスアップのため利用
    Private bDecimalComma As Boolean = False

	Private Structure TYPE_MeaInfo
		'UPGRADE_WARNING: Option Base has been changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0648ED7D-05D1-47A9-B1B9-0F2302062940"'
		<VBFixedArray(100)> Dim iNum() As Short
		'UPGRADE_WARNING: Option Base has been changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0648ED7D-05D1-47A9-B1B9-0F2302062940"'
		<VBFixedArray(100)> Dim sName() As String
		'UPGRADE_WARNING: Option Base has been changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0648ED7D-05D1-47A9-B1B9-0F2302062940"'
		<VBFixedArray(100)> Dim dMul() As Double
		'UPGRADE_WARNING: Option Base has been changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0648ED7D-05D1-47A9-B1B9-0F2302062940"'
		<VBFixedArray(100)> Dim iSpe() As Short
		'UPGRADE_WARNING: Option Base has been changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0648ED7D-05D1-47A9-B1B9-0F2302062940"'
		<VBFixedArray(100)> Dim iNumRelate() As Short
		'UPGRADE_WARNING: Option Base has been changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0648ED7D-05D1-47A9-B1B9-0F2302062940"'
		<VBFixedArray(100)> Dim iScale() As Short
		'UPGRADE_WARNING: Option Base has been changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0648ED7D-05D1-47A9-B1B9-0F2302062940"'
		<VBFixedArray(100)> Dim sUnit() As String
		Public Sub Initialize()
			'UPGRADE_WARNING: Lower bound of array iNum was changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-D0E5-4BBE-9760-BDC8C939C755"'
			ReDim iNum(100)
			'UPGRADE_WARNING: Lower bound of array sName was changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-D0E5-4BBE-9760-BDC8C939C755"'
			ReDim sName(100)
			'UPGRADE_WARNING: Lower bound of array dMul was changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-D0E5-4BBE-9760-BDC8C939C755"'
			ReDim dMul(100)
			'UPGRADE_WARNING: Lower bound of array iSpe was changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-D0E5-4BBE-9760-BDC8C939C755"'
			ReDim iSpe(100)
			'UPGRADE_WARNING: Lower bound of array iNumRelate was changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-D0E5-4BBE-9760-BDC8C939C755"'
			ReDim iNumRelate(100)
			'UPGRADE_WARNING: Lower bound of array iScale was changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-D0E5-4BBE-9760-BDC8C939C755"'
			ReDim iScale(100)
			'UPGRADE_WARNING: Lower bound of array sUnit was changed from 1 to 0 Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-D0E5-4BBE-9760-BDC8C939C755"'
			ReDim sUnit(100)
		End Sub
	End Structure
	
	Private mi As TYPE_MeaInfo
    Public mnItem As Short
	
	Private Const TOTAL_DATA As Short = 100
	
	Private Const INI_FILE_NAME As String = "\HybridWin.ini"
	
	Private Sub Class_Initialize_Renamed()
		
		bDecimalComma = getDecimalComma()
		
		Call lf.Initialize(180, 10, " " & vbTab, """", "//,#,!,'")
		
		APP_EX00 = 0
		APP_EX02 = 2
		APP_EX03 = 3
		APP_EX04 = 4
		
		ReDim mi.iNum(100)
		ReDim mi.sName(100)
		ReDim mi.dMul(100)
		ReDim mi.iSpe(100)
		ReDim mi.iNumRelate(100)
		ReDim mi.iScale(100)
		ReDim mi.sUnit(100)
		
	End Sub

	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
	
	''' <summary>
	''' Hands out all 101 slots. Callers must stop at iItems, because slots beyond it can hold rows
	''' from an earlier read or rows that ReadFile2 dropped.
	''' </summary>
	Public Sub getMeaDataInfo(ByRef iNum() As Short, ByRef sName() As String, ByRef dMul() As Double, ByRef iSpe() As Short, ByRef iNumRelate() As Short, ByRef iScale() As Short, ByRef sUnit() As String, ByRef iItems As Short)
		
		iNum = VBCompat.VB6.CopyArray(mi.iNum)
		sName = VBCompat.VB6.CopyArray(mi.sName)
		dMul = VBCompat.VB6.CopyArray(mi.dMul)
		iSpe = VBCompat.VB6.CopyArray(mi.iSpe)
		iNumRelate = VBCompat.VB6.CopyArray(mi.iNumRelate)
		iScale = VBCompat.VB6.CopyArray(mi.iScale)
		sUnit = VBCompat.VB6.CopyArray(mi.sUnit)
		iItems = mnItem
		
	End Sub
	
	''' <summary>
	''' Maps a multiplier text to a scale code. A value that parses to none of the five listed keeps
	''' SCALE_1.
	''' </summary>
	Private Function cnvScaleMul2Comm(ByRef sStr As String) As Short
		Dim iRet As Short
		
		iRet = SCALE_1
		
		On Error Resume Next
		
		Select Case CDbl(sStr)
            Case 100 : iRet = SCALE_100
            Case 10 : iRet = SCALE_10
            Case 1 : iRet = SCALE_1
            Case 0.1 : iRet = SCALE_0_1
            Case 0.01 : iRet = SCALE_0_01
        End Select

		cnvScaleMul2Comm = iRet
		
	End Function
	
	''' <summary>
	''' Returns 0 on success, 2 when Analize reports a positive field count other than 8, and 1 on
	''' any other runtime error. On 1 or 2, mnItem stays 0 even though mi may already hold some new
	''' rows.
	''' </summary>
	Public Function ReadFile(ByRef sFileName As String, ByRef iMode As Short) As Short
        Dim nFileNo2 As Short
        Dim sFld As String
        Dim nItem As Short
        Dim nItem2 As Short
        Dim iLoop As Short
        'firts : 1st Item (=Counter)
        Dim nItemCnt As Short = 0
        Dim unicodeBuf() As Byte

        On Error GoTo LABEL_FILEERROR

        nFileNo2 = FreeFile()
        mnItem = 0

        'True Length : FileLen() - 1
        'UPGRADE_WARNING: Couldn't resolve default property of object FileLen(sFileName). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'

        Dim nfn As Integer
        nfn = FreeFile()

        'ファイル読み込み時のカレントディレクトリ変更処理後日談加
        Dim sIniPath As String
        sIniPath = My.Application.Info.DirectoryPath & INI_FILE_NAME
        If prof.SetFilePath(sIniPath) = False Then
            Const msg As String = "System definition file is not found."
            Call MsgFatalError(msg)

        End If
        ' LanguageSetting 1 selects the Japanese folder and any other value selects English. ChDir
        ' changes the process current directory and leaves it changed after return, so later
        ' relative paths, including those in the other read methods, resolve against the language
        ' folder.
        Select Case prof.ReadValue("user", "LanguageSetting")
            Case "0"
                ChDir(My.Application.Info.DirectoryPath & "\Measure\English")
            Case "1"
                ChDir(My.Application.Info.DirectoryPath & "\Measure\Japanese")
            Case Else
                ChDir(My.Application.Info.DirectoryPath & "\Measure\English")
        End Select
        ReDim unicodeBuf(FileLen(sFileName) - 1)
        FileOpen(nfn, sFileName, OpenMode.Binary, OpenAccess.Read)
        FileGet(nfn, unicodeBuf)
        FileClose(nfn)

        Dim unicodeStr As String
        ' Decodes the file as UTF-16 little-endian. A byte order mark, if present, stays as U+FEFF
        ' at the start of the first line.
        unicodeStr = Encoding.Unicode.GetString(unicodeBuf)

        Dim sBuf() As String
        ' Only CRLF splits lines, so a file with bare LF line ends reads as a single line.
        sBuf = Split(unicodeStr, vbNewLine)

        nItem2 = UBound(sBuf)
        For iLoop = 0 To nItem2
            ' Every period in the line becomes a comma, including periods in names and units, so
            ' numeric fields parse under a decimal-comma setting.
            If bDecimalComma = True Then
                sBuf(iLoop) = sBuf(iLoop).Replace(".", ",")
            End If

            sFld = lf.Analize(sBuf(iLoop))
            ' An Analize result of 8 marks a record. A result of 0, from a blank or comment line,
            ' is skipped. Any other positive count is a syntax error.
            If CDbl(sFld) = 8 Then
                ' Field 8 is the mode. A record is kept only when its mode is not above iMode.
                If CShort(lf.GetField(8)) <= iMode Then

                    'iNum
                    mi.iNum(nItemCnt) = lf.GetField(1)

                    'sName
                    mi.sName(nItemCnt) = lf.GetField(2)

                    'dMul
                    mi.dMul(nItemCnt) = lf.GetField(3)

                    'iSpe
                    mi.iSpe(nItemCnt) = lf.GetField(4)

                    'iNumRelate
                    mi.iNumRelate(nItemCnt) = lf.GetField(5)

                    'iScale
                    mi.iScale(nItemCnt) = cnvScaleMul2Comm(lf.GetField(6))
                    'sUnit
                    mi.sUnit(nItemCnt) = lf.GetField(7)

                    ' There is no bound check, so a 102nd kept record raises an index error that
                    ' ends in LABEL_FILEERROR and returns 1.
                    nItemCnt = nItemCnt + 1
                End If 'if(lf.GetField(計測モード/iMode以下)の時)
            Else
                If CDbl(sFld) > 0 Then
                    '構文エラー
                    GoTo LABEL_RAISEERROR
                End If
            End If '8 = Nの時
        Next iLoop

        FileClose(nFileNo2)

        mnItem = nItemCnt

        ReadFile = False
        Exit Function

LABEL_RAISEERROR:
        ReadFile = 2
        Exit Function

LABEL_FILEERROR:
        ReadFile = 1

    End Function
    ''' <summary>
    ''' Works like ReadFile but does not change directory. Field 6 is stored as the scale code
    ''' itself instead of going through cnvScaleMul2Comm.
    ''' </summary>
    Function ReadFileScaleDirect(ByRef sFileName As String, ByRef iMode As Short) As Short
        Dim nFileNo2 As Short
        Dim sFld As String
        Dim nItem As Short
        Dim nItem2 As Short
        Dim iLoop As Short
        'firts : 1st Item (=Counter)
        Dim nItemCnt As Short = 0
        Dim ivalue As Integer
        Dim unicodeBuf() As Byte

        On Error GoTo LABEL_FILEERROR

        nFileNo2 = FreeFile()
        mnItem = 0

        ReDim unicodeBuf(FileLen(sFileName) - 1)

        Dim nfn As Integer
        nfn = FreeFile()

        FileOpen(nfn, sFileName, OpenMode.Binary, OpenAccess.Read)
        FileGet(nfn, unicodeBuf)
        FileClose(nfn)

        Dim unicodeStr As String
        unicodeStr = Encoding.Unicode.GetString(unicodeBuf)

        Dim sBuf() As String
        sBuf = Split(unicodeStr, vbNewLine)

        nItem2 = UBound(sBuf)

        For iLoop = 0 To nItem2
            If bDecimalComma = True Then
                sBuf(iLoop) = sBuf(iLoop).Replace(".", ",")
            End If

            sFld = lf.Analize(sBuf(iLoop))
            If CDbl(sFld) = 8 Then
                If CShort(lf.GetField(8)) <= iMode Then


                    'iNum
                    ivalue = lf.GetField(1)
                    ' Item numbers 32768 to 65535 do not fit Short, so they are reread as signed
                    ' 16-bit hex. For example, 65535 becomes &HFFFF, which Val turns into -1, and
                    ' 32768 gives -32768.
                    If ivalue >= 32768 Then
                        mi.iNum(nItemCnt) = Val("&H" & Hex(ivalue))
                    Else
                        mi.iNum(nItemCnt) = ivalue
                    End If

                    'sName
                    mi.sName(nItemCnt) = lf.GetField(2)

                    'dMul
                    mi.dMul(nItemCnt) = lf.GetField(3)

                    'iSpe
                    mi.iSpe(nItemCnt) = lf.GetField(4)

                    'iNumRelate
                    mi.iNumRelate(nItemCnt) = lf.GetField(5)

                    'iScale
                    mi.iScale(nItemCnt) = lf.GetField(6)
                    'sUnit
                    mi.sUnit(nItemCnt) = lf.GetField(7)

                    nItemCnt = nItemCnt + 1
                End If 'if(lf.GetField(計測モード/iMode以下)の時)
            Else
                If CDbl(sFld) > 0 Then
                    '構文エラー
                    GoTo LABEL_RAISEERROR
                End If
            End If '8 = Nの時
        Next iLoop

        FileClose(nFileNo2)

        mnItem = nItemCnt

        ReadFileScaleDirect = False
        Exit Function

LABEL_RAISEERROR:
        ReadFileScaleDirect = 2
        Exit Function

LABEL_FILEERROR:
        ReadFileScaleDirect = 1

    End Function
	
	''' <summary>
	''' Works like ReadFile without the directory change, except that records with iSpe 2 are
	''' dropped.
	''' </summary>
	Function ReadFile2(ByRef sFileName As String, ByRef iMode As Short) As Short
		Dim nFileNo2 As Short
        Dim sFld As String
        Dim nItem As Short
        Dim nItem2 As Short
        Dim iLoop As Short
        'firts : 1st Item (=Counter)
        Dim nItemCnt As Short = 0
        Dim unicodeBuf() As Byte
		
		On Error GoTo LABEL_FILEERROR
		
		nFileNo2 = FreeFile
		mnItem = 0
		
		'True Length : FileLen() - 1
		'UPGRADE_WARNING: Couldn't resolve default property of object FileLen(sFileName). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		ReDim unicodeBuf(FileLen(sFileName) - 1)

        Dim ioFileNumber As Integer
        ioFileNumber = FreeFile()

        FileOpen(ioFileNumber, sFileName, OpenMode.Binary, OpenAccess.Read)
        FileGet(ioFileNumber, unicodeBuf)
        FileClose(ioFileNumber)

		Dim unicodeStr As String
		unicodeStr = Encoding.Unicode.GetString(unicodeBuf)
		
		Dim sBuf() As String
		sBuf = Split(unicodeStr, vbNewLine)
		
		'UPGRADE_WARNING: Couldn't resolve default property of object sBuf. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		nItem2 = UBound(sBuf)
		'UPGRADE_WARNING: Couldn't resolve default property of object nItem2. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		For iLoop = 0 To nItem2
			If bDecimalComma = True Then
				'UPGRADE_WARNING: Couldn't resolve default property of object sBuf(iLoop). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				sBuf(iLoop) = sBuf(iLoop).Replace(".", ",")
			End If
			'UPGRADE_WARNING: Couldn't resolve default property of object sBuf(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sFld = lf.Analize(sBuf(iLoop))
			If CDbl(sFld) = 8 Then 'Nの時
				' When iSpe is 2 the row is still written but nItemCnt does not advance, so the next
				' kept record overwrites that slot.
				If CShort(lf.GetField(8)) <= iMode Then 
					
					'iNum
					mi.iNum(nItemCnt) = lf.GetField(1)
					
					'sName
					mi.sName(nItemCnt) = lf.GetField(2)
					
					'dMul
					mi.dMul(nItemCnt) = lf.GetField(3)
					
					'iSpe
					mi.iSpe(nItemCnt) = lf.GetField(4)
					
					'iNumRelate
					mi.iNumRelate(nItemCnt) = lf.GetField(5)
					
					'iScale
					mi.iScale(nItemCnt) = cnvScaleMul2Comm(lf.GetField(6))
					'sUnit
					mi.sUnit(nItemCnt) = lf.GetField(7)
					
					'UPGRADE_WARNING: Couldn't resolve default property of object nItemCnt. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					If mi.iSpe(nItemCnt) <> 2 Then
						
						'UPGRADE_WARNING: Couldn't resolve default property of object nItemCnt. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
						nItemCnt = nItemCnt + 1
						
					End If
				End If 'if(lf.GetField(計測モード/iMode以下)の時)
			Else 
				If CDbl(sFld) > 0 Then 
					'構文エラー
					GoTo LABEL_RAISEERROR
				End If
			End If '8 = Nの時

		Next iLoop

        FileClose(nFileNo2)
		
		mnItem = nItemCnt
		
		ReadFile2 = False
		Exit Function
		
LABEL_RAISEERROR: 
        ReadFile2 = 2
        Exit Function

LABEL_FILEERROR:
        ReadFile2 = 1
		
	End Function
End Class
