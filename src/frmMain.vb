' Main launcher window. At load it restores language, COM port, the VLC checkbox, the user level
' and the window size from the INI profile, lists the available COM ports, and writes the settings
' back when the form closes. Handlers that talk to the unit first call setPort, which parses the
' selected combo item into the shared gComPort, then show a modal form and dispose it. Changing
' the language re-initializes the seven StrCtrl tables, publishes them through global references,
' and reapplies captions. WndProc keeps manual resizing at the aspect ratio captured at load and
' inside the primary screen's working area.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices

Friend Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in Load before the profile size is applied, so that size change is already handled
    ''' by it; SizeChanged events raised before Load runs are skipped by the Nothing check.
    ''' </summary>
    Private _form_resize As clsResize
    ''' <summary>
    ''' Width and height captured at the start of Load, before ReadProfile applies the saved size;
    ''' WndProc and formLimit use the pair as the fixed aspect ratio.
    ''' </summary>
    Private formWidth As Double
    Private formHeight As Double

    ''' <summary>
    ''' sc is initialized with an empty section marker and becomes gStrCtrl; each of the other
    ''' tables loads the same language file starting at its own marker constant below.
    ''' </summary>
    Private sc As New StrCtrl
    Private scAlm As New StrCtrl
    Private scMea As New StrCtrl
    Private scTip As New StrCtrl
    Private scGra As New StrCtrl
    Private scSpl As New StrCtrl
    Private scMeaContinue As New StrCtrl
    Private prof As New Profile

    ''' <summary>
    ''' Highest port number listed or probed; the port list from clsCommPort is read at indexes 1
    ''' through this value.
    ''' </summary>
    Private Const COMM_NUM As Short = 32
    Private Const INI_FILE_NAME As String = "\HybridWin.ini"
    Private Const SC_ALM_START As String = "#StrCtrlAlm"
    Private Const SC_MEA_START As String = "#StrCtrlMea"
    Private Const SC_TIP_START As String = "#StrCtrlTip"
    Private Const SC_GRAPH_START As String = "#StrCtrlGraph"
    Private Const SC_MEA_CONTINUE_START As String = "#StrCtrlMeaContinue"
    Private Const SC_SPLINE_START As String = "#StrCtrlSpline"

    Private msLangFile As String
    ''' <summary>
    ''' Message texts filled by StrInit from the string table; indexes 1, 2 and 4 are shown by the
    ''' communication test and the port checks.
    ''' </summary>
    Private frmMainStr(100) As String
    Private LanguageSettingNow As String
    ''' <summary>
    ''' Stored in the profile under LanguageSetting and mapped to language combo index 0 and 1.
    ''' </summary>
    Private Const LANGUAGE_ENGLISH As String = "0"
    Private Const LANGUAGE_JAPANESE As String = "1"

	Private Sub cmbSelPort_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSelPort.SelectedIndexChanged
        ' Updating gComPort on every selection keeps the value saved on close in step with the
        ' combo.
        Call setPort()
    End Sub

	''' <summary>
	''' Sends a unit-info request over the selected port; only a rcvack result counts as success,
	''' and any other result shows the failure text.
	''' </summary>
	Private Sub cmdCommTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommTest.Click

        'COMチェック及びコマンドコントロールインスタンス生成
        If Not setPort() Then
            Exit Sub
        End If
        '通信確認
        If CommHyb.getUnitInfo = frmCommu.comResult.rcvack Then
            ' 「通信テスト 通信OKです」
            Call CommonLib.MsgInfomation(frmMainStr(1))
        Else
            ' 「通信テスト 通信できません」
            Call CommonLib.MsgInfomation(frmMainStr(2))
        End If
    End Sub

    ''' <summary>
    ''' Opens the storage dialog without a port check.
    ''' </summary>
    Private Sub cmdStrageOilcon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStrageOilcon.Click

        Me.Visible = False
        ' ShowDialog blocks until the dialog closes, so Dispose runs only afterwards; the next
        ' access to the default form instance creates a fresh one.
        frmStrage.ShowDialog(Me)
        frmStrage.Dispose()

    End Sub

	Private Sub cmdUserMode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserMode.Click

		Me.Visible = False
		Call frmUserMode.ShowDialog(Me)
		Call frmUserMode.Dispose()
		' Re-evaluates the user level once the dialog closes, so button visibility reflects any
		' change made there.
		Call setUserMode()
		
	End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim dw As Integer, dh As Integer
        Dim cCheckDef As clsCheckDef

        ' Shows Major.Minor.Build of the assembly version; the revision part is left out.
        lblVersion.Text = "Version : " & My.Application.Info.Version().Major & "." & My.Application.Info.Version().Minor & "." & My.Application.Info.Version().Build

        ' 初期サイズ取得
        formWidth = Me.Width
        ' Must run before ReadProfile so the ratio comes from the design size, not from a
        ' user-stretched saved size.
        formHeight = Me.Height
        _form_resize = New clsResize(Me)
        ' フォームの初期サイズ取得
        _form_resize._get_initial_size()

        'load時は、待機Dlg生成
        gWaitDlg = New frmWaiting
        'プロファイルの設定項目、前回終了時の項目を読む
        Call ReadProfile()
        '文字コントロールクラスの実態を設定
        gStrCtrl = sc
		' giSuperUser was already set by setUserMode inside ReadProfile. Setting the language
		' combo's index afterwards raises SelectedIndexChanged when the index changes, and that
		' handler is what loads the string tables and captions.
		If giSuperUser = 2 Then
			cmdAlarmMeasure.Visible = True
		End If
        ' 言語コンボボックスに格納時セット
        cmbLanguageSetting.SelectedIndex = CShort(LanguageSettingNow)
        'チェック定義のProfileデータ取得（フレームレートなど）
        cCheckDef = New clsCheckDef
        Call cCheckDef.ReadProfileAll()

        ' 使用可能なコムポート選択コンボボックスに表示
        Call setCommPort()

        ' Must follow setCommPort, because it searches the combo items that setCommPort just
        ' filled.
        Call selComPort2Cmb(gComPort)

        'start position.
        dw = System.Windows.Forms.SystemInformation.WorkingArea.Width
        ' The window is shrunk to fit the working area and then centred. Example: area 1920x1040,
        ' form 1000x1200 gives height 1040 and location (460, 0); an odd difference such as 461/2
        ' is converted to Integer by rounding half to even.
        dh = System.Windows.Forms.SystemInformation.WorkingArea.Height
        If dw < Me.Width Then
            Me.Width = dw
        End If
        If dh < Me.Height Then
            Me.Height = dh
        End If
        Me.Location = New System.Drawing.Point((dw - Me.Width) / 2, (dh - Me.Height) / 2)
        '自動処理
        Call _form_resize._resize()
    End Sub

    ' 選択コンボボックスに, iSelComPortで指定されたコムポートを表示
    '   iSelComPort  -  選択コムポート
    '   return       -  なし
    Private Sub selComPort2Cmb(ByVal iSelComPort As Short)
        ' Clears gComPort, then compares the saved port with the number parsed from each item,
        ' selecting the match and restoring gComPort. With no match but a non-empty list, item 0
        ' is selected while gComPort stays 0 until setPort parses it.
        Dim c As Short
        Dim sbufFromCmb As String
        Dim iCmbPortNo As Short

        'ローカルでセットアップメニューからの選択com無しとなる.
        gComPort = 0

        'コンボボックスのポートNo値を取得してセット
        For c = 0 To cmbSelPort.Items.Count() - 1
            'コンボボックスから選択項目データ取得:例"12：COMポート12"
            sbufFromCmb = Compatibility.VB6.GetItemString(cmbSelPort, c)
            '選択項目データ （"12：COMポート12"など）から数値データ部分のみ取得
            sbufFromCmb = VB.Right(sbufFromCmb, 3)
            ' Expects the port number to be the last one or two characters before a single
            ' trailing character. "Unknown Port(com12)" gives "12)", then "12"; "Unknown
            ' Port(com5)" gives "m5)", then "m5", and the non-digit first character reduces it to
            ' "5".
            sbufFromCmb = VB.Left(sbufFromCmb, 2)
            If Not IsNumeric(VB.Left(sbufFromCmb, 1)) Then
                sbufFromCmb = VB.Right(sbufFromCmb, 1)
            End If

            ' If the extracted text is not numeric, CShort raises an exception.
            iCmbPortNo = CShort(sbufFromCmb)
            'プロファイルから読んだiPro_Send/Recvの値をコンボにセット
            If iSelComPort = iCmbPortNo Then
                cmbSelPort.SelectedIndex = c    '通信_com番号
                gComPort = iSelComPort  '通信設定用情報(ローカル)
            End If
        Next c

        ' Falls back to the first port so the combo never shows an empty selection when ports
        ' exist.
        If gComPort = 0 And cmbSelPort.Items.Count() <> 0 Then
            cmbSelPort.SelectedIndex = 0
        End If

    End Sub

    ' 選択コンボボックスに, 使用可能なコムポートを表示
    Private Sub setCommPort()
        ' When findPortFlg is True, non-empty entries 1 through COMM_NUM are listed as returned.
        ' Otherwise each port is probed by opening it, and openable ones are labelled "Unknown
        ' Port(comN)", which the parsing in setPort and selComPort2Cmb accepts.
        Dim clsCommPort As clsCommPort
        Dim sPortList() As String
        Dim iList As Short
        Dim findPortFlg As Boolean

        clsCommPort = New clsCommPort

        sPortList = clsCommPort.GetEnbComPort(COMM_NUM, findPortFlg)

        ' Clearing first keeps repeated calls from adding duplicate entries.
        cmbSelPort.Items.Clear()

        If findPortFlg Then
            '検出した場合
            For iList = 1 To COMM_NUM
                If sPortList(iList) <> "" Then
                    ' コンボボックスに追加
                    cmbSelPort.Items.Add(sPortList(iList))
                End If
            Next

            ' Reports only when ports were flagged as found but every entry was empty; the probing
            ' branch shows no message, and setPort reports an empty list later.
            If cmbSelPort.Items.Count() = 0 Then
                'コムポートが見つかりません。
                Call CommonLib.MsgInfomation(frmMainStr(4))
            End If
        Else

            For iList = 1 To COMM_NUM
                If CommPortCheck(iList) Then
                    ' コンボボックスに追加
                    cmbSelPort.Items.Add("Unknown Port(com" & iList & ")")
                End If
            Next
        End If

    End Sub
    '
    Public Function CommPortCheck(ByVal iPort As Short) As Boolean
        ' A comOpen result of 0 means the port opened; it is closed again at once so the probe
        ' does not hold it. Any other result returns False without a close.
        Dim Work As Short

        Work = frmCommu.comOpen(iPort)
        If Work = 0 Then
            Call frmCommu.comClose()
            Return True
        End If
        Return False
    End Function
	
	Private Sub cmdParaTransfer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdParaTransfer.Click

        'COMチェック
        If Not setPort() Then
            Exit Sub
        End If

        '転送画面表示
        frmPara.SetTransferOnly(True)
        frmPara.ShowDialog(Me)
        frmPara.Dispose()
    End Sub
	
	''' <summary>
	''' File editing needs no port, so setPort is not called here.
	''' </summary>
	Private Sub cmdParaFileEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdParaFileEdit.Click
        '編集画面表示（通信不要）
        frmPara.SetFileEditOnly(True)
        frmPara.ShowDialog(Me)
        frmPara.Dispose()
    End Sub
	
	Private Sub cmdAlarm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlarm.Click

        'COMチェック
        If Not setPort() Then
            Exit Sub
        End If
        frmAlarm.ShowDialog(Me)
        frmAlarm.Dispose()
    End Sub
	
    Private Sub cmdMeaContinue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeaContinue.Click
        'COMチェック
        If Not setPort() Then
            Exit Sub
        End If
        '計測タイプ（連続／トリガ）
        giMeaType = MEA_TYPE_CONTINUE

        ' frmMeasure serves both measurement buttons; the trigger button opens it with
        ' MEA_TYPE_TRIG, so the global must be set before ShowDialog.
        frmMeasure.ShowDialog(Me)
        frmMeasure.Dispose()
    End Sub
    '
    Private Sub cmdMeaDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMeaDisp.Click
        'COMチェック
        If Not setPort() Then
            Exit Sub
        End If
        '計測タイプ（連続／トリガ）
        giMeaType = MEA_TYPE_CONTINUE

        ' Opens a separate continuous-display form, though giMeaType is set to the same continuous
        ' value as the Continue button.
        frmMeaContinuous.ShowDialog(Me)
        frmMeaContinuous.Dispose()

    End Sub
    '
    Private Sub cmdMeaTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeaTrig.Click
        'COMチェック
        If Not setPort() Then
            Exit Sub
        End If
        '計測タイプ（連続／トリガ）
        giMeaType = MEA_TYPE_TRIG

        frmMeasure.ShowDialog(Me)
        frmMeasure.Dispose()
    End Sub
    '
	Private Function setPort() As Boolean

        ' With an empty combo it shows the no-port message, zeroes gComPort and returns False.
        ' Otherwise it returns True and parses the selected item. Example: "Unknown Port(com3)"
        ' becomes "m3)", then "m3", then "3", so gComPort is 3.
        setPort = False

        ' コンボボックスに何も無し
        If cmbSelPort.Items.Count() = 0 Then

            'コムが一個もありません。
            Call CommonLib.MsgInfomation(frmMainStr(4))
            gComPort = 0
            Return False

        End If

        'ポートが選択されているので復帰値TRUE.
        setPort = True

        ' コンボボックスから選択項目データ取得:例"12：COMポート12"
        Dim stP As String
        stP = Compatibility.VB6.GetItemString(cmbSelPort, cmbSelPort.SelectedIndex)

        ' 選択項目データ （"12：COMポート12"など）から数値データ部分のみ取得
        stP = VB.Right(stP, 3)
        stP = VB.Left(stP, 2)
        If Not IsNumeric(VB.Left(stP, 1)) Then
            stP = VB.Right(stP, 1)
        End If

        gComPort = CShort(stP)

    End Function
	
	Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Saves the port, VLC flag, language and current window size for the next ReadProfile.
        Call WriteProfile()
    End Sub

    Public Function ReadProfile() As Short
        '【プロファイル(HybridWin.ini)の読み込み】
        Dim sUser As String
        Dim sKey As String
        Dim ifrmMainWidth As String
        Dim ifrmMainHeight As String

        'プロファイルのパス設定
        If prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) = False Then
            ' The path is joined as the application directory plus "\HybridWin.ini".
            Call MsgFatalError("System definition file is not found.")
        End If

        LanguageSettingNow = prof.ReadValue("user", "LanguageSetting")

        '言語設定（前回の情報：初期値）
        Select Case LanguageSettingNow
            Case LANGUAGE_ENGLISH
                msLangFile = "LangFile_English.txt"

            Case LANGUAGE_JAPANESE
                msLangFile = "LangFile_Japanese.txt"

            Case Else
                msLangFile = "LangFile_English.txt"

        End Select

        'コムポート
        gComPort = CShort(prof.ReadValue("user", "iComPort"))

        ' Only "1" checks the box. It must be loaded before setUserMode runs, because setUserMode
        ' copies the checkbox into gbVlcMode and clears it for non-super users.
        If prof.ReadValue("user", "chkVlcEnb") = "1" Then
            chkVlcEnb.Checked = True
        Else
            chkVlcEnb.Checked = False

        End If

        'パスワード
        setUserMode()

        sUser = "user"
        sKey = "ifrmMainWidth"
        ifrmMainWidth = prof.ReadValue(sUser, sKey)

        sKey = "ifrmMainHeight"
        ifrmMainHeight = prof.ReadValue(sUser, sKey)

        ' Missing or non-numeric sizes leave the design size. Setting Width and Height in code
        ' does not go through WM_SIZING, so the saved size is applied without the aspect
        ' correction.
        If IsNumeric(ifrmMainWidth) Then
            Me.Width = CInt(ifrmMainWidth)
        End If

        If IsNumeric(ifrmMainHeight) Then
            Me.Height = CInt(ifrmMainHeight)
        End If

    End Function

    ''' <summary>
    ''' A one-time password gives level 2 with maintenance functions, and myData then stays 0 so the
    ''' Select matches nothing. Otherwise the level is 1 and the profile's iSuperUser decides: 1004
    ''' gives level 2 plus maintenance, 2603 gives level 1 plus maintenance, and any other value
    ''' gives neither.
    ''' </summary>
    Public Sub setUserMode()
        '【パスワードのセット】
        Dim myData As Short

        'ワンタイムパスワード処理
        If gbOneTimePassword = True Then
            giSuperUser = 2
            gbMainteFuncDisp = True  'ワンタイムパスワードの場合、スプライン摩耗診断を表示するようにする
        Else
            giSuperUser = 1
            gbMainteFuncDisp = False  'ワンタイムパスワードの場合以外は、メンテナンス用機能を表示しない
            myData = CShort(prof.ReadValue("user", "iSuperUser"))
        End If

        Select Case myData
            Case 1004
                giSuperUser = 2
                gbMainteFuncDisp = True
            Case 2603
                giSuperUser = 1
                gbMainteFuncDisp = True
        End Select

        'パスワードがスーパーの時

        If giSuperUser = 2 Then
            ' Level 2 shows the alarm-measure button and the VLC group and lets gbVlcMode follow
            ' the checkbox. Lower levels hide them and uncheck the box; unchecking also raises
            ' CheckedChanged, which clears gbVlcMode as well.
            cmdSplineWear.Visible = True
            cmdAlarmMeasure.Visible = True
            grpVlc.Visible = True
            If chkVlcEnb.Checked Then
                gbVlcMode = True
            Else
                gbVlcMode = False
            End If
        Else
            cmdSplineWear.Visible = False
            cmdAlarmMeasure.Visible = False
            grpVlc.Visible = False
            chkVlcEnb.Checked = False
            gbVlcMode = False
        End If

        'メンテナンス用機能表示の場合
        If gbMainteFuncDisp Then
            cmdSplineWear.Visible = True
        Else
            cmdSplineWear.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The VLC flag is written as "1" or "0" to match the "1" test in ReadProfile.
    ''' </summary>
    Public Function WriteProfile()
        'プロファイル(HybridWin.ini)の書き込み
        ' 【 Profile部：User情報 】
        prof.WriteValue("user", "iComPort", CStr(gComPort))

        If chkVlcEnb.Checked Then
            prof.WriteValue("user", "chkVlcEnb", "1")
        Else
            prof.WriteValue("user", "chkVlcEnb", "0")

        End If

        '言語設定
        prof.WriteValue("user", "LanguageSetting", LanguageSettingNow)

        prof.WriteValue("user", "ifrmMainWidth", CStr(Me.Width))

        prof.WriteValue("user", "ifrmMainHeight", CStr(Me.Height))

    End Function

    ''' <summary>
    ''' Runs last in SetLanguageText, after every string table has been re-initialized. Captions use
    ''' "frmMain.&lt;control&gt;.Caption" keys and tooltips use "&lt;control&gt;.tooltiptext" keys;
    ''' the password frame reuses the user-mode button's caption key.
    ''' </summary>
    Private Function StrInit() As Short

        cmdParaTransfer.Text = CommonLib.GetStrTbl("frmMain.cmdParaTransfer.Caption")
        cmdParaFileEdit.Text = CommonLib.GetStrTbl("frmMain.cmdParaFileEdit.Caption")

        frmParameter.Text = CommonLib.GetStrTbl("frmMain.frmParameter.Caption")
        frmMainMeasure.Text = CommonLib.GetStrTbl("frmMain.frmMainMeasure.Caption")
        frmAlarmHistory.Text = CommonLib.GetStrTbl("frmMain.frmAlarmHistory.Caption")
        frmMea.Text = CommonLib.GetStrTbl("frmMain.frmMea.Caption")
        cmdAlarmMeasure.Text = CommonLib.GetStrTbl("frmMain.cmdAlarmMeasure.Caption")
        chkVlcEnb.Text = CommonLib.GetStrTbl("frmMain.chkVlcEnb.Caption")
        grpVlc.Text = CommonLib.GetStrTbl("frmMain.grpVlc.Caption")
        cmdMeaContinue.Text = CommonLib.GetStrTbl("frmMain.cmdMeaContinue.Caption")
		cmdMeaTrig.Text = CommonLib.GetStrTbl("frmMain.cmdMeaTrig.Caption")
		cmdAlarm.Text = CommonLib.GetStrTbl("frmMain.cmdAlarm.Caption")
		cmdCommTest.Text = CommonLib.GetStrTbl("frmMain.cmdCommTest.Caption")
        frmCommPort.Text = CommonLib.GetStrTbl("frmMain.frmCommPort.Caption")
        cmdStrageOilcon.Text = CommonLib.GetStrTbl("frmMain.cmdStrageOilcon.Caption")
		frmMeaOilcon.Text = CommonLib.GetStrTbl("frmMain.frmMeaOilcon.Caption")
        cmdUserMode.Text = CommonLib.GetStrTbl("frmMain.cmdUserMode.Caption")
        frmPassWord.Text = CommonLib.GetStrTbl("frmMain.cmdUserMode.Caption")
        cmdMeaDisp.Text = CommonLib.GetStrTbl("frmMain.cmdMeaDisp.Caption")
        cmdSplineWear.Text = CommonLib.GetStrTbl("frmMain.cmdSplineWear.Caption")
        grpBoxSut.Text = CommonLib.GetStrTbl("frmMain.grpBoxSut.Caption")
        'イーサ用にパラメータ追加
        frmIE.Text = CommonLib.GetStrTbl("frmMain.frmIE.Caption")
        cmdIEpara.Text = CommonLib.GetStrTbl("frmMain.cmdIEpara.Caption")
        ' 通信テスト中：表示
        frmMainStr(1) = CommonLib.GetStrTbl("frmMainStr(1)")
        ' 通信テストNG
        frmMainStr(2) = CommonLib.GetStrTbl("frmMainStr(2)")
        ' パスワードエラー
        frmMainStr(3) = CommonLib.GetStrTbl("frmMainStr(3)")
        frmMainStr(4) = CommonLib.GetStrTbl("frmMainStr(4)")

        ToolTip1.SetToolTip(cmdParaTransfer, CommonLib.GetStrTblTip("frmMain.cmdParaTransfer.tooltiptext"))
        ToolTip1.SetToolTip(cmdParaFileEdit, CommonLib.GetStrTblTip("frmMain.cmdParaFileEdit.tooltiptext"))
        ToolTip1.SetToolTip(cmdMeaContinue, CommonLib.GetStrTblTip("frmMain.cmdMeaContinue.tooltiptext"))
        ToolTip1.SetToolTip(cmdMeaTrig, CommonLib.GetStrTblTip("frmMain.cmdMeaTrig.tooltiptext"))
        ToolTip1.SetToolTip(cmdAlarm, CommonLib.GetStrTblTip("frmMain.cmdAlarm.tooltiptext"))
        ToolTip1.SetToolTip(cmbSelPort, CommonLib.GetStrTblTip("frmMain.cmbSelPort.tooltiptext"))
        ToolTip1.SetToolTip(cmdCommTest, CommonLib.GetStrTblTip("frmMain.cmdCommTest.tooltiptext"))
        ToolTip1.SetToolTip(cmdUserMode, CommonLib.GetStrTblTip("frmMain.cmdUserMode.tooltiptext"))
        ' Reuses the checkbox caption, so it must follow the caption assignment above.
        ToolTip1.SetToolTip(chkVlcEnb, chkVlcEnb.Text)
        'イーサ用にパラメータ追加
        ToolTip1.SetToolTip(cmdIEpara, CommonLib.GetStrTblTip("frmMain.cmdIEpara.tooltiptext"))
    End Function
	
    ''' <summary>
    ''' The button is visible only at level 2, as set by setUserMode.
    ''' </summary>
    Private Sub cmdAlarmMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarmMeasure.Click
        If Not setPort() Then
            Exit Sub
        End If
        frmAlarmMeasureOilcon.ShowDialog(Me)
        frmAlarmMeasureOilcon.Dispose()
    End Sub

    Private Sub chkVlcEnb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVlcEnb.CheckedChanged

        ' Keeps gbVlcMode equal to the checkbox, including when setUserMode unchecks it in code.
        If chkVlcEnb.Checked Then
            gbVlcMode = True
        Else
            gbVlcMode = False

        End If
    End Sub

    Private Sub cmbLanguageSetting_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLanguageSetting.SelectedIndexChanged
        ' Index 0 selects English, 1 selects Japanese, and any other index, such as -1, falls back
        ' to English.
        Select Case cmbLanguageSetting.SelectedIndex
            Case 0
                msLangFile = "LangFile_English.txt"
                LanguageSettingNow = LANGUAGE_ENGLISH

            Case 1
                msLangFile = "LangFile_Japanese.txt"
                LanguageSettingNow = LANGUAGE_JAPANESE

            Case Else
                msLangFile = "LangFile_English.txt"
                LanguageSettingNow = LANGUAGE_ENGLISH
        End Select

        Call SetLanguageText()
        ' The wait dialog is created in Load before the language index is set, so it exists
        ' whenever this handler runs.
        gWaitDlg.StrInit()
        ' Written at once, so the choice is kept even if WriteProfile never runs.
        prof.WriteValue("user", "LanguageSetting", LanguageSettingNow)

    End Sub

    Private Sub SetLanguageText()
        ' Each global is pointed at the same long-lived instance that is then re-initialized, so
        ' forms holding these globals see the new language without being reassigned.
        sc.Initialize(msLangFile, "")

        gStrCtrlMea = scMea
        Call scMea.Initialize(msLangFile, SC_MEA_START)

        gStrCtrlAlm = scAlm
        Call scAlm.Initialize(msLangFile, SC_ALM_START)

        gStrCtrlTip = scTip
        Call scTip.Initialize(msLangFile, SC_TIP_START)

        gStrCtrlGraph = scGra
        Call scGra.Initialize(msLangFile, SC_GRAPH_START)

        gStrCtrlMeaContinue = scMeaContinue
        Call scMeaContinue.Initialize(msLangFile, SC_MEA_CONTINUE_START)

        gStrCtrlSpline = scSpl
        Call scSpl.Initialize(msLangFile, SC_SPLINE_START)

        ' Library strings are refreshed before this form's captions.
        Call CommonLib.CommonLibStrInit()
        Call StrInit()

    End Sub
    ' フォーム変更時にリサイズイベントの自動実行にセットすると
    ' マイナス値を引数で渡された時にエラーとなるため条件指定し設定
    Private Sub frmMain_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        'フォーム縮尺に自動リサイズ
        If Not IsNothing(_form_resize) Then
            ' Rescales the controls to the new form size.
            _form_resize._resize()
        End If
    End Sub

    ''' <summary>
    ''' Field order and 32-bit width match the Win32 RECT layout that PtrToStructure and
    ''' StructureToPtr map onto the sizing rectangle.
    ''' </summary>
    Public Structure RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    ''' <summary>
    ''' Win32 message and edge codes compared in WndProc; wParam of WM_SIZING carries the edge being
    ''' dragged.
    ''' </summary>
    Private WM_SIZING As Integer = &H214
    Private WMSZ_LEFT As Integer = 1
    Private WMSZ_RIGHT As Integer = 2
    Private WMSZ_TOP As Integer = 3
    Private WMSZ_TOPLEFT As Integer = 4
    Private WMSZ_TOPRIGHT As Integer = 5
    Private WMSZ_BOTTOM As Integer = 6
    Private WMSZ_BOTTOMLEFT As Integer = 7
    Private WMSZ_BOTTOMRIGHT As Integer = 8
    Private WM_DISPLAYCHANGE As Integer = &H7E


    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case WM_SIZING
                ' lParam points to the drag rectangle in screen coordinates; changing it and
                ' writing it back changes the size Windows applies.
                Dim rc As RECT = DirectCast(System.Runtime.InteropServices.Marshal.PtrToStructure(m.LParam, _
                            GetType(RECT)), RECT)
                Dim rcWidth As Integer = rc.right - rc.left
                Dim rcHeight As Integer = rc.bottom - rc.top
                Select Case m.WParam.ToInt32()

                    Case WMSZ_LEFT, WMSZ_RIGHT
                        ' Side edges derive height from width. Example: design 800x600 dragged to
                        ' a width of 1000 gives bottom = top + 600*1000/800 = top + 750.
                        rc.bottom = CInt(rc.top + (formHeight * rcWidth / formWidth))

                    Case WMSZ_TOP, WMSZ_BOTTOM
                        ' Top and bottom edges derive width from height, keeping the left edge in
                        ' place.
                        rc.right = CInt(rc.left + (formWidth * rcHeight / formHeight))

                    Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
                        ' Left corners derive width from height and move the left edge so the
                        ' right edge stays put. Example: 800x600 at height 450 gives width
                        ' 800*450/600 = 600.
                        rc.left = CInt(rc.right - (formWidth * rcHeight / formHeight))
                    Case WMSZ_TOPRIGHT
                        ' The top-right corner keeps the bottom fixed and moves the top to match
                        ' the width.
                        rc.top = CInt(rc.bottom - (formHeight * rcWidth / formWidth))

                    Case WMSZ_BOTTOMRIGHT
                        rc.bottom = CInt(rc.top + (formHeight * rcWidth / formWidth))
                End Select
                ' Applied after the ratio step, and it rescales the other side itself, so the
                ' screen clamp keeps the ratio.
                formLimit(rc)
                ' RECT を構造体に書き込む。
                Marshal.StructureToPtr(rc, m.LParam, False)
                MyBase.WndProc(m)
                ' Returning 1 (TRUE) tells Windows the rectangle was processed.
                m.Result = New IntPtr(1)

            Case WM_DISPLAYCHANGE

                ' ディスプレイの解像度が変わったとき、
                ' フォームの大きさを動作モニタ解像度内に収まるよう調節する。
                If System.Windows.Forms.SystemInformation.WorkingArea.Width < Me.Width Then
                    ' Only shrinks to the new working area; the aspect ratio and position are not
                    ' recomputed, and the size change reaches _resize through SizeChanged.
                    Me.Width = System.Windows.Forms.SystemInformation.WorkingArea.Width
                End If
                If System.Windows.Forms.SystemInformation.WorkingArea.Height < Me.Height Then
                    Me.Height = System.Windows.Forms.SystemInformation.WorkingArea.Height
                End If
                MyBase.WndProc(m)
            Case Else

                MyBase.WndProc(m)
        End Select
    End Sub

    'リサイズ後を検出して調整
    Public Sub formLimit(ByRef rc As RECT)
        ' Height is clamped first and then width, each recomputing the other side from the design
        ' ratio. Example: working area 1920x1040, design 800x600, rectangle 1600x1200 gives height
        ' 1040 and width 800*1040/600 = 1386.67, stored as 1387, which fits. Uses the primary
        ' screen even when the window is on another monitor.
        Dim displayHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
        Dim displayWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width

        If displayHeight < (rc.bottom - rc.top) Then
            rc.bottom = displayHeight + rc.top
            rc.right = CInt(rc.left + (formWidth * (rc.bottom - rc.top)) / formHeight)
        End If
        If displayWidth < (rc.right - rc.left) Then
            rc.right = displayWidth + rc.left
            rc.bottom = CInt(rc.top + (formHeight * (rc.right - rc.left)) / formWidth)
        End If
    End Sub
    Private Sub cmdIEpara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIEpara.Click

        'COMチェック
        If Not setPort() Then
            Exit Sub
        End If

        ' Opens the Ethernet parameter form only after a port has been resolved.
        frmIEther.ShowDialog(Me)
        frmIEther.Dispose()

    End Sub

    ''' <summary>
    ''' The button is visible only when setUserMode enabled the maintenance functions.
    ''' </summary>
    Private Sub cmdSplineWear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSplineWear.Click
        'COMチェック
        If Not setPort() Then
            Exit Sub
        End If
        frmSpline.ShowDialog(Me)
        frmSpline.Dispose()
    End Sub
End Class
