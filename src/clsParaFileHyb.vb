' Loads a parameter file line by line into a fixed table of 1001 records while driving the shared
' wait dialog's progress bar. Each record holds a group, number, value, min, max, the line's
' comment and a label cut from that comment. The tokenizer in lf splits each line, and only lines
' it reports as five fields become records; GetItem then hands one record back by index, with
' mnItem holding the count loaded. Two lookup helpers read other text files directly, filling a
' string array from separator-split or "key:value" lines. The constructor loads the two dialog
' captions before any read.
Option Strict Off
Option Explicit On

Imports VBCompat = Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Friend Class clsParaFileHyb
	Private Structure ParaItem
		Dim sGrp As String
		Dim iNum As Short
		Dim lValue As Integer
		Dim iMin As Short
		Dim iMax As Short
		Dim sCommant As String
		Dim sLabel As String
	End Structure
	
	Private lf As New clsLineFieldHyb
	
	''' <summary>
	''' Wait dialog captions; StrInit fills only entries 1 and 2.
	''' </summary>
	Private ParaFileStr(100) As String
	Private ParaList(1000) As ParaItem
	
	Private Const SIGN_PARA_LABEL As String = "["
	
	Private Const ITEM_NUM As Short = 5
	
	Public mnItem As Short
	
	Private Sub Class_Initialize_Renamed()
        StrInit()
		
		Call lf.Initialize(180, 10, " " & vbTab, """", "//,#,!,'")
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
	
	''' <summary>
	''' Skips iStratCol - 1 lines, so reading starts at 1-based line iStratCol. For each of the next
	''' iNum lines it keeps the text between the first and second sEnd: "A,B,C" with "," gives "B".
	''' A line without sEnd or too few lines goes to the handler and returns False.
	''' </summary>
	Public Function SerchInfo(ByRef sFileName As String, ByRef sInfo() As String, ByRef iStratCol As Short, ByRef iNum As Short, ByRef sEnd As String) As Boolean
		Dim nFileNo2 As Short
		Dim sBuf As String
		Dim jLoop As Short
		Dim sBuf2() As String
		
		On Error GoTo LABEL_RAISEERROR
		
		nFileNo2 = FreeFile
		
		FileOpen(nFileNo2, sFileName, OpenMode.Input)
		
		For jLoop = 1 To iStratCol - 1
			sBuf = FileSystem.LineInput(nFileNo2)
		Next jLoop
		
		For jLoop = 0 To iNum - 1
			sBuf = FileSystem.LineInput(nFileNo2)
			sBuf2 = Split(sBuf, sEnd)
			sInfo(jLoop) = sBuf2(1)
		Next jLoop
		
		FileClose(nFileNo2)
		SerchInfo = True
		
		Exit Function
		
LABEL_RAISEERROR: 
		FileClose(nFileNo2)
		SerchInfo = False
		
	End Function
	
	Public Function SerchInfoDic(ByRef sFileName As String, ByRef sInfo() As String, ByVal dic As System.Collections.Generic.Dictionary(Of String, Integer)) As Boolean
        Dim nFileNo2 As Short
        Dim jLoop As Short

        Dim sBuf As String

        Dim inx As Short
        Dim sBuf2() As String

        On Error GoTo LABEL_RAISEERROR

        ' Keys that never appear in the file leave their slots cleared.
        System.Array.Clear(sInfo, 0, sInfo.Length)

        nFileNo2 = FreeFile()

        FileOpen(nFileNo2, sFileName, OpenMode.Input) 'Open file.
        While Not EOF(nFileNo2) ' Loop until end of file.
            sBuf = LineInput(nFileNo2)
            ' Only lines starting with an apostrophe are considered; an empty line makes Substring
            ' throw, which reaches the handler and returns False.
            If sBuf.Substring(0, 1) = "'" Then
                sBuf = sBuf.Replace("'", "")
                ' Every apostrophe is removed and exactly one colon is required; the colon is put
                ' back on the key, so dictionary keys must end in ":". For example, "'Model:X1"
                ' stores "X1" at dic("Model:").
                sBuf2 = Split(sBuf, ":")
                If sBuf2.GetUpperBound(0) = 1 Then
                    sBuf2(0) = sBuf2(0) & ":"
                    If dic.ContainsKey(sBuf2(0)) = True Then
                        inx = dic.Item(sBuf2(0))
                        sInfo(inx) = sBuf2(1)
                    End If
                End If
            End If
        End While

        FileClose(nFileNo2) 'ファイルを閉じる。

        SerchInfoDic = True

        Exit Function
LABEL_RAISEERROR:
        FileClose(nFileNo2)
        SerchInfoDic = False
        Exit Function

    End Function
	
	''' <summary>
	''' Returns 0 when done or cancelled, 1 for a size or read failure, 2 for a line with a positive
	''' field count other than five, and 3 for a failure before the size check.
	''' </summary>
	Public Function ReadFile(ByRef sFileName As String) As Short
		Dim sInfo As String
		Dim sRet As String
		Dim iItem As Short
		Dim iLen As Integer
		Dim iLinesAll As Integer
		
		Dim nFileNo As Short
		
		On Error GoTo LABEL_RAISEERROR2
		
		iItem = 0
		
		nFileNo = FreeFile
		mnItem = 0
		
		gWaitDlg.Initialize(ParaFileStr(1), 100)
		gWaitDlg.SetProgress((0))
		
		iLen = GetFileSize(sFileName)
		
		If iLen < 0 Then
			GoTo LABEL_RAISEERROR1
		End If
		
        iLinesAll = 0

        ' From here on, errors report code 1 instead of 3.
        On Error GoTo LABEL_RAISEERROR1

		gWaitDlg.Initialize(ParaFileStr(2), iLen)

		Debug.Print(VB.Compatibility.VB6.TabLayout(">>", iLen))
		
        ClrParaList()
        FileOpen(nFileNo, sFileName, OpenMode.Input)
		iItem = 0
		While Not (EOF((nFileNo)))
			sInfo = LineInput(nFileNo)
			
			
			
			'読んだ長さ(改行）
			iLinesAll = iLinesAll + GetLenOnFile(sInfo) + 2
			
			'デバッグプログレスバートラッカー
			Debug.Print(iLinesAll)
			
			' Progress adds each line's length plus 2 for the line break, so it climbs toward
			' iLen, the dialog maximum.
			gWaitDlg.SetProgress((iLinesAll))
			
			sRet = lf.Analize(sInfo)
			' Zero fields means a blank or comment-only line and is skipped.
			If CDbl(sRet) = 5 Then
				
				'字句解析実行
				
				With ParaList(iItem)
					.sGrp = lf.GetField(1)
					.iNum = lf.GetField(2)
					.lValue = lf.GetField(3)
					.iMin = lf.GetField(4)
					.iMax = lf.GetField(5)
					
					.sCommant = lf.GetComment
					
					Dim sRet2() As String
					' The label is the first four characters after the first "[" in the comment:
					' "speed [SPD1]" gives "SPD1". With no "[", the label is empty.
					sRet2 = Split(.sCommant, SIGN_PARA_LABEL)
					If UBound(sRet2) = 0 Then
						.sLabel = ""
					Else
						.sLabel = VB.Left(sRet2(1), 4)
					End If
					
				End With
				iItem = iItem + 1
			Else
                If CDbl(sRet) > 0 Then
                    '構文エラー
                    GoTo LABEL_RAISEERROR
                End If
			End If '5 = Nの時
			
			' A nonzero dialog state stops the read early, keeping the records loaded so far in
			' mnItem.
			If gWaitDlg.miState <> 0 Then
				FileClose(nFileNo)
				gWaitDlg.CloseEx()
				mnItem = iItem
				Exit Function
			End If
		End While
		FileClose(nFileNo)
		
		gWaitDlg.CloseEx()
		
		mnItem = iItem
		
		'UPGRADE_WARNING: Couldn't resolve default property of object ReadFile. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        ReadFile = 0
        Exit Function

LABEL_RAISEERROR:
        FileClose(nFileNo)
        'UPGRADE_WARNING: Couldn't resolve default property of object ReadFile. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        ReadFile = 2

        gWaitDlg.CloseEx()

        Exit Function

LABEL_RAISEERROR1:
        FileClose(nFileNo)
        'UPGRADE_WARNING: Couldn't resolve default property of object ReadFile. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        ReadFile = 1

        gWaitDlg.CloseEx()

        Exit Function

LABEL_RAISEERROR2:
        ReadFile = 3

        gWaitDlg.CloseEx()

    End Function
	
	''' <summary>
	''' Copies every stored field of one record except the comment; nIndex should be below mnItem.
	''' </summary>
	Public Function GetItem(ByVal nIndex As Short, ByRef sGrp As String, ByRef iNum As Short, ByRef lValue As Integer, ByRef iMin As Short, ByRef iMax As Short, ByRef sLabel As String) As Short
		
		With ParaList(nIndex)
			sGrp = .sGrp
			iNum = .iNum
			lValue = .lValue
			iMin = .iMin
			iMax = .iMax
			sLabel = .sLabel
		End With
		
	End Function
	
    Public Function StrInit() As Short
        ParaFileStr(1) = GetStrTbl("ParaFileStr(1)")
        ParaFileStr(2) = GetStrTbl("ParaFileStr(2)")

    End Function

    ''' <summary>
    ''' Resets all 1001 slots so records from an earlier, longer file do not remain.
    ''' </summary>
    Public Sub ClrParaList()

        Dim i As Short


        For i = 0 To UBound(ParaList)
            With ParaList(i)
                .sGrp = ""

                .iNum = 0
                .lValue = 0
                .iMin = 0
                .iMax = 0

                .sCommant = ""
                .sLabel = ""
            End With
        Next i


    End Sub
End Class
