' Binds the form's indexed control arrays to designer-made controls found by name, wires their
' shared event handlers, and keeps the window's proportions and size within the screen. Each
' EventSetArray routine fills its arrays through the name-building lookup functions and getObj, so
' it must run before any code indexes those arrays or expects their handlers. getAryObjIndex maps
' an event sender back to its slot in such an array. WndProc catches drag-resizing, rescales the
' dragged rectangle to the formWidth:formHeight ratio, clamps it with formLimit and writes it back
' into the message.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices
Partial Friend Class frmMeasure
	Inherits System.Windows.Forms.Form


	''マウス・ドラッグによるフォームのサイズ変更の検出・制限用

	''解像度の変更の検出用

	''マウス・ドラッグによるフォームのサイズを変更する時に使う座標を表す構造体
	<StructLayout(LayoutKind.Sequential)>
	Public Structure RECT
		''' <summary>
		''' Fields are declared in left, top, right, bottom order with sequential layout so that
		''' Marshal copies match the native rectangle that a sizing message points to.
		''' </summary>
		Dim left As Integer
		Dim top As Integer
		Dim right As Integer
		Dim bottom As Integer
	End Structure
	
	'計測データの設定
	Friend Structure MEA_SET
		''' <summary>
		''' VBFixedArray(3) gives bounds 0 to 3, i.e. four elements, but these arrays are Nothing
		''' until Initialize runs.
		''' </summary>
		<VBFixedArray(3)> Dim iData() As Short
		Dim iSamplingTime As Short '1data定周期(sampling time)
		Dim iType As Short '0:normal 1:auto
		Dim iOrAnd As Short '0:or 1:and
		Dim iPreTime As Short ''計測開始前の待ち時間
		<VBFixedArray(3)> Dim tTrig() As MEA_TRIGGER_SET
		''' <summary>
		''' Must be called before iData or tTrig is indexed; both ReDims create four default-valued
		''' elements.
		''' </summary>
		Public Sub Initialize()
			ReDim iData(3)
			ReDim tTrig(3)
		End Sub
	End Structure

	''' <summary>
	''' One entry per trigger slot of MEA_SET.tTrig.
	''' </summary>
	Friend Structure MEA_TRIGGER_SET
		Dim iLevel As Short
		Dim iEdge As Short
		Dim dLevelInput As Double
	End Structure

	''' <summary>
	''' Each loop fills slot i with the control returned by the matching lookup function, so every
	''' array must already be sized; only lblMeaDataUnit also gets a handler.
	''' </summary>
	Private Sub EventSetArrayLabel()
		Dim i As Integer
		For i = 0 To lblTrigName.GetUpperBound(0)
			lblTrigName(i) = _lblTrigName_(i)
		Next
	
		For i = 0 To lblMeaDataUnit.GetUpperBound(0)
			lblMeaDataUnit(i) = _lblMeaDataUnit_(i)
			AddHandler lblMeaDataUnit(i).TextChanged, AddressOf lblMeaDataUnit_Change
		Next i
	
		For i = 0 To lblTrigUnit.GetUpperBound(0)
			lblTrigUnit(i) = _lblTrigUnit_(i)
		Next
	
		For i = 0 To lblDataNum.GetUpperBound(0)
			lblDataNum(i) = _lblDataNum_(i)
		Next
	
		For i = 0 To lblTrgDataNum.GetUpperBound(0)
			lblTrgDataNum(i) = _lblTrgDataNum_(i)
		Next

		For i = 0 To lblValue.GetUpperBound(0)
			lblValue(i) = _lblValue_(i)
		Next
	End Sub


	''' <summary>
	''' Builds the control name from a prefix plus the decimal index, e.g. index 2 gives
	''' "_udcTrigLebel_2"; Option Strict Off lets getObj's Object result convert to NumericUpDown at
	''' run time.
	''' </summary>
	Private Function _udcTrigLebel_(ByVal index As Integer) As NumericUpDown
		Return getObj("_udcTrigLebel_" & index.ToString())
	End Function
	''' <summary>
	''' The prefix has no underscores, so index 0 looks up "txtAutoVal0".
	''' </summary>
	Private Function _txtAutoVal_(ByVal index As Integer) As NumericUpDown
		Return getObj("txtAutoVal" & index.ToString())
	End Function
	''' <summary>
	''' Looks up controls named "_udcTG_" plus the index, not "_txtTrig_".
	''' </summary>
	Private Function _txtTrig_(ByVal index As Integer) As NumericUpDown
		Return getObj("_udcTG_" & index.ToString())
	End Function
	Private Function _txtTrigF_(ByVal index As Integer) As NumericUpDown
		Return getObj("_txtTrigF_" & index.ToString())
	End Function
	Private Sub EventSetArrayNumericUpDown()
        Dim i As Integer
		For i = 0 To udcTrigLebel.GetUpperBound(0)
			udcTrigLebel(i) = _udcTrigLebel_(i)
			' LostFocus and TextChanged go to two separate handlers for every element.
			AddHandler udcTrigLebel(i).LostFocus, AddressOf udcTrigLebel_Leave
			AddHandler udcTrigLebel(i).TextChanged, AddressOf udcTrigLebel_TextChanged
		Next
	End Sub

	Private Function _cmbMeaData_(ByVal index As Integer) As ComboBox
		Return getObj("_cmbMeaData_" & index.ToString())
	End Function
	Private Function _cmbtrigEdgetype_(ByVal index As Integer) As ComboBox
		Return getObj("_cmbtrigEdgetype_" & index.ToString())
	End Function
	Private Function _cmbData_(ByVal index As Integer) As ComboBox
		Return getObj("_cmbData_" & index.ToString())
	End Function
	Private Function _cmbScale_(ByVal index As Integer) As ComboBox
		Return getObj("_cmbScale_" & index.ToString())
	End Function
	Private Function _cmbselect_(ByVal index As Integer) As ComboBox
		Return getObj("_cmbselect_" & index.ToString())
	End Function
	Private Function _cmbTDir_(ByVal index As Integer) As ComboBox
		Return getObj("_cmbTDir_" & index.ToString())
	End Function
	Private Sub EventSetArrayComboBox()
        Dim i As Integer
		For i = 0 To cmbMeaData.GetUpperBound(0)
			cmbMeaData(i) = _cmbMeaData_(i)
			' cmbMeaData_click is attached to both Click and SelectedIndexChanged, so it runs on
			' either event; edge-type boxes react only to Click.
			AddHandler cmbMeaData(i).Click, AddressOf cmbMeaData_click
			AddHandler cmbMeaData(i).SelectedIndexChanged, AddressOf cmbMeaData_click
		Next
	
		For i = 0 To cmbtrigEdgetype.GetUpperBound(0)
			cmbtrigEdgetype(i) = _cmbtrigEdgetype_(i)
			AddHandler cmbtrigEdgetype(i).Click, AddressOf cmbTrigEdgeType_click
		Next

	End Sub
	Private Function _chkTrigEnb_(ByVal index As Integer) As CheckBox
		Return getObj("_chkTrigEnb_" & index.ToString())
	End Function
	Private Function _chkData_(ByVal index As Integer) As CheckBox
		Return getObj("_chkData_" & index.ToString())
	End Function

	Private Sub EventSetArrayCheckBox()
        Dim i As Integer
		For i = 0 To chkTrigEnb.GetUpperBound(0)
			chkTrigEnb(i) = _chkTrigEnb_(i)
			AddHandler chkTrigEnb(i).Click, AddressOf chkTrigEnb_click
		Next
	End Sub

	Private Function _optY_(ByVal index As Integer) As RadioButton
		Return getObj("_optY_" & index.ToString())
	End Function
	Private Function _optSaveFileType_(ByVal index As Integer) As RadioButton
		Return getObj("_optSaveFileType_" & index.ToString())
	End Function
	Private Function _optTrigMode_(ByVal index As Integer) As RadioButton
		Return getObj("_optTrigMode_" & index.ToString())
	End Function
	Private Function _optTrigType_(ByVal index As Integer) As RadioButton
		Return getObj("_optTrigType_" & index.ToString())
	End Function
	Private Function _optMeaMode_(ByVal index As Integer) As RadioButton
		Return getObj("_optMeaMode_" & index.ToString())
	End Function
    ''' <summary>
    ''' optTrigType is filled but gets no handler here; CheckedChanged fires both for the button
    ''' being cleared and for the one being set.
    ''' </summary>
    Private Sub EventSetArrayRadioButton()
        Dim i As Integer
        For i = 0 To optSaveFileType.GetUpperBound(0)
            optSaveFileType(i) = _optSaveFileType_(i)
            AddHandler optSaveFileType(i).CheckedChanged, AddressOf optSaveFileType_CheckedChanged
        Next
        For i = 0 To optTrigType.GetUpperBound(0)
            optTrigType(i) = _optTrigType_(i)
        Next
        For i = 0 To optMeaMode.GetUpperBound(0)
            optMeaMode(i) = _optMeaMode_(i)
            AddHandler optMeaMode(i).CheckedChanged, AddressOf optMeaMode_CheckedChanged
        Next
    End Sub

	''' <summary>
	''' Reads Minimum, Maximum and Value late-bound; returns 0 or 1 for a 0..1 control and -1 plus a
	''' message box otherwise; the non-short-circuit And evaluates both bounds.
	''' </summary>
	Private Function NumericUpDownGetUpDown(ByVal obj As Object) As Integer
		Dim ret As Integer '戻り値用
		'NumericUpDownが0-1型かという判定
		If obj.minimum = 0 And obj.maximum = 1 Then
			If (obj.value = 0) Then
				ret = 0 '0-1型の時、上矢印を押されたら0が返される
			Else
				ret = 1 '上以外なら1が返される
			End If
		Else
			ret = -1 'その型じゃない時用のエラーコード
			MsgBox("NumericUpDown min/max except 0/1 error.")
		End If
		Return ret
	End Function

	''' <summary>
	''' Linear scan by reference identity (Is), returning the first matching index; e.g. a sender
	''' that is the third element of a zero-based array gives 2, and a sender not in the array gives
	''' -1.
	''' </summary>
	Public Function getAryObjIndex(ByVal AryObj As Object, ByVal eventSender As Object) As Integer
		Dim ix As Short
		Dim minIndex As Short = AryObj.GetLowerBound(0)
		Dim maxIndex As Short = AryObj.GetUpperBound(0)
		For ix = minIndex To maxIndex
			If AryObj(ix) Is eventSender Then
				Return ix
			End If
		Next ix
		Return -1
	End Function

	Private Function getObj(ByVal sStr As String) As Object
		Dim objs As Object
		' searchAllChildren True also searches nested containers; with no match the empty result
		' makes objs(0) throw.
		objs = Me.Controls.Find(sStr, True)
		Return objs(0)
	End Function


	''フォームのサイズを変更した時に発生する
	Private Sub frmMeasure_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
		If (Not IsNothing(_form_resize)) Then
			_form_resize._resize()
		End If
	End Sub


	''WndProc メソッドのオーバーライドで、フォームのサイズ変更を検出する検出し、制限する
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		Select Case m.Msg
			Case WM_SIZING
				''ドラッグされた座標を取得
				Dim win_rc_ptr As Object = Marshal.PtrToStructure(m.LParam, GetType(RECT))
				Dim win_rc As RECT = If(win_rc_ptr Is Nothing, New RECT(), CType(win_rc_ptr, RECT))

				Dim w As Integer = win_rc.right - win_rc.left
				Dim h As Integer = win_rc.bottom - win_rc.top
				' WParam names the dragged edge. For a side drag, height follows width: with
				' formWidth 800, formHeight 600 and w 1000, bottom becomes top+750. For a top or
				' bottom drag, width follows height. The left corners move left, the top-right
				' corner moves top, and the bottom-right corner moves bottom. Other values leave
				' the rectangle unchanged.
				Select Case m.WParam.ToInt32
					Case WMSZ_LEFT, WMSZ_RIGHT
						win_rc.bottom = CInt(win_rc.top + ((formHeight * w) / formWidth))
					Case WMSZ_TOP, WMSZ_BOTTOM
						win_rc.right = CInt(win_rc.left + ((formWidth * h) / formHeight))
					Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
						win_rc.left = CInt(win_rc.right - ((formWidth * h) / formHeight))
					Case WMSZ_TOPRIGHT
						win_rc.top = CInt(win_rc.bottom - ((formHeight * w) / formWidth))
					Case WMSZ_BOTTOMRIGHT
						win_rc.bottom = CInt(win_rc.top + ((formHeight * w) / formWidth))
					Case Else
				End Select
				' Clamping comes after the ratio step so the limited rectangle keeps the same
				' proportions.
				formLimit(win_rc)
				Marshal.StructureToPtr(win_rc, m.LParam, False) '戻り値を通知
			Case WM_DISPLAYCHANGE
				''解像度が変わった時に画面が収まるようにする
				If (SystemInformation.WorkingArea.Width < Me.Width) Then
					Me.Width = SystemInformation.WorkingArea.Width
				End If
				If (SystemInformation.WorkingArea.Height < Me.Height) Then
					Me.Height = SystemInformation.WorkingArea.Height
				End If
			Case Else
				MyBase.WndProc(m)
		End Select
	End Sub

	''フォームの最大と最小を制限する
	Public Sub formLimit(ByRef rc As RECT)
		' Always uses the primary screen's working area, whichever monitor holds the form.
		Dim scrHeight As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
		Dim scrWidth As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
		' Height is checked before width, and each correction recomputes the other side from the
		' ratio. Example: screen 1000x1280, rect height 1200, ratio 800:600. Height is cut to
		' 1000, so width becomes 1333. That exceeds 1280, so width becomes 1280 and height 960,
		' which fits both limits.
		If (scrHeight < rc.bottom - rc.top) Then
			rc.bottom = scrHeight + rc.top
			rc.right = CInt(rc.left + ((formWidth * (rc.bottom - rc.top)) / formHeight))
		End If
		If (scrWidth < rc.right - rc.left) Then
			rc.right = scrWidth + rc.left
			rc.bottom = CInt(rc.top + ((formHeight * (rc.right - rc.left)) / formWidth))
		End If
	End Sub

	''' <summary>
	''' Parallel per-item arrays with no Initialize; they stay Nothing until ReDim'd.
	''' </summary>
	Friend Structure TYPE_MeaInfo
		Dim iNum() As Short 'チャンネル番号
		Dim sName() As String 'チャンネル名称
		Dim dMul() As Double '乗数
		Dim iSpe() As Short '測定分解能
		Dim iNumRelate() As Short '関連チャンネル番号
		Dim iScale() As Short '測定レンジ
		Dim sUnit() As String '単位
		Dim iDispMode() As Short '表示モード 1:通常測定表示　　2:カレント表示
		Dim iItems As Short '項目数
	End Structure

	Private Structure TYPE_COMMAND
		Dim bMeaRun As Boolean
		Dim bMoniTimer As Boolean
		Dim bSetMoniData As Boolean
		Dim bMoniDataStart As Boolean
	End Structure
	Private Structure TYPE_CTRL_ENB
		''' <summary>
		''' Every member is a string array; the trailing comments show some hold two entries.
		''' </summary>
		Dim mcmdCommStart() As String  '"PORT OPEN", "PORT OPEN"
		Dim mcmdCommStop() As String   '"PORT CLOSE", "PORT CLOSE"
		Dim mcmdMeasureStart() As String  '"SYSTEM RUN", "START"
		Dim mcmdMeasureStop() As String   '"CONVERSION STOP"
		Dim mfrmSaveFileType() As String
		Dim mfrmMeaType() As String
		Dim mfrmMea() As String
		Dim mfrmTrig() As String
		Dim mfrmSaveFile() As String
		Dim mcmbMeaData() As String
		Dim mcmdSelFlow() As String
		Dim mcmdSelTrigDout() As String
		Dim mcmdEnd() As String
	End Structure

End Class
