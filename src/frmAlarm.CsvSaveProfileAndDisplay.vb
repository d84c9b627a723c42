' Lets the alarm form save its grid contents to a delimited text file or a UTF-16 binary file,
' load and store user profile settings, switch the form between a compact and a full layout, and
' open a troubleshooting dialog for a clicked alarm. The msFileOpenCurDir field links these parts.
' ReadProfile loads it, or falls back to the application's parent folder. The save dialogs start
' there, and each successful save moves it to the chosen file's folder. WriteProfile stores it
' back with the Excel choice and the form size, and setCtrlDisp reads that size again when it
' shows the full layout.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmAlarm
	Inherits System.Windows.Forms.Form
	
	'＊＊＊定数定義
	
	' clsCalcEY06用

#Region "Windows フォーム デザイナーで生成されたコード "

#End Region 


	''' <summary>
	''' Writes these blocks in order, each followed by a blank line: the alarm name grid, the
	''' present info grid when visible, the pump capacity lines, then the alarm info grid.
	''' </summary>
	Public Sub WriteFlexGrid2Csv()
		Dim iFile As Short
		Dim sFileName As String
		
		On Error GoTo ErrSection
		' When getSaveFileCsv returns False, a message is shown; when it returns True with an
		' empty name, nothing happens.
		If getSaveFileCsv(sFileName) = False Then
			MsgBox(frmAlarmStr(50), MsgBoxStyle.Information, "Information")
		Else
			If sFileName <> "" Then
				' The form stays disabled while the file is written, and the error handler enables
				' it again.
				Me.Enabled = False
				iFile = FreeFile
				FileOpen(iFile, sFileName, OpenMode.Output)
				
				cFg.WriteFlexGrid2Csv(iFile, flxAlarmName)
				PrintLine(iFile, "")
				
				If flxPresentInfo.Visible = True Then
					cFg.WriteFlexGrid2Csv(iFile, flxPresentInfo)
					PrintLine(iFile, "")
				End If
				
				' Both capacity lines are written only when the low capacity is nonzero, whatever
				' the high value is.
				If mdPumpCapaL <> 0 Then
					' With a comma delimiter, WriteLine quotes each field and separates fields
					' with commas. For any other delimiter the line is built by hand, so a tab
					' delimiter gives the label, a tab, then the value and " [cc/rev]" with no
					' quotes.
					If msDelimiter = "," Then
						WriteLine(iFile, frmAlarmStr(77), mdPumpCapaL.ToString & " [cc/rev]")
						WriteLine(iFile, frmAlarmStr(78), mdPumpCapaH.ToString & " [cc/rev]")
					Else
						PrintLine(iFile, frmAlarmStr(77) & msDelimiter & mdPumpCapaL.ToString & " [cc/rev]")
						PrintLine(iFile, frmAlarmStr(78) & msDelimiter & mdPumpCapaH.ToString & " [cc/rev]")
						
					End If
				End If
				
				cFg.WriteFlexGrid2Csv(iFile, flxAlarmInfo)
				PrintLine(iFile, "")
				
				Me.Enabled = True
				FileClose(iFile)
				FreeFile()

				Me.Activate()
				
				' Remembers the saved file's folder, so "C:\data\a.csv" gives "C:\data"; with no
				' backslash iPos is 0 and the folder is kept.
				Dim iPos As Integer = InStrRev(sFileName, "\")
				If iPos Then
					msFileOpenCurDir = Microsoft.VisualBasic.Left(sFileName, iPos - 1)
				End If

			End If
		End If
		
		Exit Sub
ErrSection: 
		Call CommonLib.MsgInfomation(frmAlarmStr(68))
		Me.Enabled = True
		Me.Activate()
		FileClose(iFile)
		FreeFile()
		
	End Sub
	
	''' <summary>アラーム情報 書き込みシートを作成する</summary>
	Private Function ExcelSheetCreate() As Microsoft.Office.Interop.Excel.Worksheet
		
		Return cExl.CreateSheet(EXCEL_SHEET_ALARM)
		
	End Function
	
	
	''' <summary>プロファイルの読込み</summary>
	Function ReadProfile() As Short
		Dim sFileOpenLastDir() As String 'UPGRADE_WARNING: 配列宣言は初期化されていません。
		
		' A failed profile read is skipped and leaves the current value in place.
		On Error Resume Next
		
		msFileOpenCurDir = prof.ReadValue("user", "sAlarmFileOpenCurDir")
		
		' A stored 1 selects the first Excel option; any other value, including a missing one,
		' selects the second.
		If (prof.ReadValue("user", "Excel") = 1) Then
			_optExcel_0.Checked = True
			_optExcel_1.Checked = False
		Else
			_optExcel_0.Checked = False
			_optExcel_1.Checked = True
		End If
		_optExcel_0.AutoCheck = True
		_optExcel_1.AutoCheck = True
		
		' Falls back to the parent of the application folder, so "C:\App\bin" splits into three
		' parts and dropping the last gives "C:\App".
		If ApiDeclare.ExistFolder(msFileOpenCurDir) = False Then
			' Mono's folder has "/" separators; split as "\" (MONO_IOMAP reads it back), or the result
			' is Nothing, which the profile write cannot pass.
			sFileOpenLastDir = Split(My.Application.Info.DirectoryPath.Replace("/", "\"), "\")
			ReDim Preserve sFileOpenLastDir(UBound(sFileOpenLastDir) - 1)
			msFileOpenCurDir = Join(sFileOpenLastDir, "\")
		End If
		
	End Function
	
    ''' <summary>
    ''' Saves the folder, the Excel choice as "1" or "0", and the form size; setCtrlDisp reads the
    ''' size back.
    ''' </summary>
    Function WriteProfile()
		
		prof.WriteValue("user", "sAlarmFileOpenCurDir", msFileOpenCurDir)
		
		If _optExcel_0.Checked = True Then
			prof.WriteValue("user", "Excel", "1")
		Else
			prof.WriteValue("user", "Excel", "0")
		End If
		
		prof.WriteValue("user", "ifrmAlarmWidth", CStr(Me.Width))
		prof.WriteValue("user", "ifrmAlarmHeight", CStr(Me.Height))
		
	End Function
	
	''' <summary>
	''' バイナリファイルにアラーム情報を書き込む
	''' </summary>
	Private Function WriteAlarmData2File()
		
		Dim sFile As String
		Dim binData() As Byte
		Dim iFile As Integer
		Dim sPresentInfo() As String
		Dim sAlarmInfo() As String
		Dim sPresentStrs As String
		Dim sAlarmStrs As String
		Dim sWriteStrs As String
		
		sFile = getSaveFile
		If sFile = "" Then
		Else
			sPresentInfo = cFg.getFlex2Strs(flxPresentInfo)
			sAlarmInfo = cFg.getFlex2Strs(flxAlarmInfo)
			sPresentStrs = Join(sPresentInfo, " ")
			sAlarmStrs = Join(sAlarmInfo, " ")
			
			' The text is the space-joined present info, the "HYBRID-WIN" marker, the delimiter,
			' the major.minor.build version, two CRLFs, then the space-joined alarm info.
			sWriteStrs = sPresentStrs & "HYBRID-WIN" & msDelimiter & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & vbCrLf & vbCrLf & sAlarmStrs
			If SaveWarnEnb() Then
				Dim sWarn() As String
				
				sWarn = cFg.getFlex2Strs(frmWarn.flxWarnInfo)
				sWriteStrs = sWriteStrs & vbCrLf & Join(sWarn, " ")
			End If
			' Encoding.Unicode gives UTF-16 little-endian bytes, two per character, and GetBytes
			' adds no byte order mark.
			binData = System.Text.Encoding.Unicode.GetBytes(sWriteStrs)
			iFile = FreeFile()
			' The old file is deleted first because a binary open would otherwise keep the tail of
			' a longer earlier file.
			System.IO.File.Delete(sFile)
			FileOpen(iFile, sFile, OpenMode.Binary)
			FilePut(iFile, binData)
			FileClose(iFile)
		End If
		
	End Function
	
	''' <summary>
	''' Returns the chosen .bin path, or an empty string on cancel. An error jumps to the end and
	''' returns whatever was assigned before it.
	''' </summary>
	Private Function getSaveFile() As String
		Dim sWK() As String
		
		On Error GoTo ErrSection
		With dlgSaveFileSave 'CMDialog1要素の指定
			.InitialDirectory = msFileOpenCurDir 'ターゲットディレクトリの指定
			.FileName = ""
			.DefaultExt = "bin" 'デフォルト拡張子の指定
			.Filter = "Bin File(*.bin)|*.bin" 'File Type(種類)の指定
			.OverwritePrompt = True
			.ShowDialog()
		End With
		getSaveFile = dlgSaveFileSave.FileName
		If getSaveFile <> "" Then
			sWK = Split(getSaveFile, "\")
			' Dropping the last split element removes the file name and leaves its folder.
			ReDim Preserve sWK(sWK.GetUpperBound(0) - 1)
			msFileOpenCurDir = Join(sWK, "\")
		End If
		
ErrSection: 
		
	End Function
	
	Private Function FileSaveOnly() As Boolean
		' Returns True only for super user level 1 on AKZ communication when VLC mode is off.
		FileSaveOnly = False
        If gbVlcMode = True Then
            FileSaveOnly = False
        ElseIf giSuperUser = 1 And giCommType = COMM_TYPE_AKZ Then
            FileSaveOnly = True
        End If
		
	End Function
	
	''' <summary>
	''' The warning history (frmWarn) exists for the AKZ units 9 to 12 only, as frmWarn lays it out.
	''' </summary>
	Private Function SaveWarnEnb() As Boolean
		' And on Booleans evaluates both sides, and the brand range check includes both ends.
		SaveWarnEnb = (giCommType = COMM_TYPE_AKZ And giCrAppNum >= BRAND_MODE.MODE_CNR And giCrAppNum <= BRAND_MODE.MODE_NRP2)
	End Function
	
	Private Sub setCtrlDisp(ByRef bVisible As Boolean)
		
		cmdCopyScreen.Visible = bVisible
		cmdSave.Visible = bVisible
		mbFormVisible = bVisible
		
        ' The clear button shows only for AKZ, and VLC mode hides it again below.
        If giCommType <> COMM_TYPE_AKZ Then
            cmdAlarmClr.Visible = False
        Else
            cmdAlarmClr.Visible = bVisible
        End If
		Me.frmPresentInfo.Visible = bVisible
		If gbVlcMode = True Then
			'アラーム履歴クリアボタン制御
			cmdAlarmClr.Visible = False
			' RS232の時は情報そのものを表示しない。
			If giCommType = COMM_TYPE_AKZ Then
				Me.frmPresentInfo.Visible = False
			End If
		End If
		frmAlmName.Visible = bVisible
		frmAlarmHistory.Visible = bVisible
		framMeaData.Visible = bVisible
		
		Dim sWidth As String
		Dim sHeight As String
		
		' The full layout is sizable, and clsResize records its size before the stored profile
		' size is applied; a stored value that is not numeric keeps the current size.
		If bVisible = True Then 
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
			Me.MinimumSize = New System.Drawing.Size(VB6.TwipsToPixelsX(14960), VB6.TwipsToPixelsY(12700))
			formWidth = Me.Width
			formHeight = Me.Height
			_form_resize = New clsResize(Me)
			_form_resize._get_initial_size()
			sWidth = prof.ReadValue("user", "ifrmAlarmWidth")
			sHeight = prof.ReadValue("user", "ifrmAlarmHeight")
			If IsNumeric(sWidth) Then
				Me.Width = CType(sWidth, Integer)
			End If
			If IsNumeric(sHeight) Then
				Me.Height = CType(sHeight, Integer)
			End If
		Else
			Me.Height = VB6.TwipsToPixelsY(1895)
			Me.Width = VB6.TwipsToPixelsX(12335)
		End If
		
		'クリアティオの時は測定データを表示する。
		Select Case Mid(gsCrRomType, 1, 4)
			Case "EY01" ' FMS-Ⅰ
				If giSuperUser = 2 Then
					If CommHyb.cnvRev2Num(gsCrRevType) >= CommHyb.cnvRev2Num("3300") Then
						framMeaData.Visible = True
						cmdReadDriveInfo.Visible = True
						cmdReadMeaData.Visible = True
						
					ElseIf CommHyb.cnvRev2Num(gsCrRevType) >= CommHyb.cnvRev2Num("3200") Then 
						framMeaData.Visible = True
						cmdReadDriveInfo.Visible = False
						cmdReadMeaData.Visible = True
					Else
						framMeaData.Visible = False
					End If
					
				Else 
					If CommHyb.cnvRev2Num(gsCrRevType) >= CommHyb.cnvRev2Num("3300") Then
						framMeaData.Visible = True
						cmdReadDriveInfo.Visible = True
						cmdReadMeaData.Visible = True
					Else
						framMeaData.Visible = True
						cmdReadDriveInfo.Visible = False
						cmdReadMeaData.Visible = True
					End If
				End If
				
			Case "EY04" ' FMS-Ⅱ
				If giSuperUser = 2 Then
					framMeaData.Visible = True
					cmdReadMeaData.Visible = True
				Else
					framMeaData.Visible = True
					cmdReadMeaData.Visible = True
				End If
				
				If CommHyb.cnvRev2Num(gsCrRevType) >= CommHyb.cnvRev2Num("3300") Then
					cmdReadDriveInfo.Visible = True
				Else
					cmdReadDriveInfo.Visible = False
				End If
			Case "EY06" ' E-Static
				framMeaData.Visible = True
				cmdReadMeaData.Visible = True
				cmdReadDriveInfo.Visible = True
				
			Case "EY10"
				framMeaData.Visible = True
				cmdReadMeaData.Visible = True
				cmdReadDriveInfo.Visible = True
				
			' Unknown ROM types hide the frame and the measurement button but leave
			' cmdReadDriveInfo unchanged.
			Case Else
				framMeaData.Visible = False
				cmdReadMeaData.Visible = False
		End Select
		
	End Sub
	
	'=========== フレックスグリット部の処理 ==========
	'* FlexGrid1 -->Alarm.Alarm状態一覧
	'* FlexGrid2 -->Alarm.Alarm発生状態の表示
	'* FlexGrid3 -->Alarm.Alarm発生履歴の表示
	'* FlexGrid4 -->Alarm.試運転状況表示
	
	Private Sub flxAlarmName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxAlarmName.Click
		Dim iRow As Short
		Dim sAlarmName As String
		
		' 選択中の行を取得
		iRow = flxAlarmName.CurrentCell.RowIndex
		' アラーム名称 取得
		sAlarmName = CStr(flxAlarmName(COL_AN_NAME, iRow).Value)
		
		With frmTroubleShooting
			' 設定
			.SetData(sAlarmName)
			.SetDisp()
			
			' 対策ダイアログの表示
			Call frmTroubleShooting.ShowDialog()
			
		End With
		
	End Sub
End Class
