' Runs a spline wear check on a connected unit over the serial link and saves the result as CSV.
' btnStart_Click asks for confirmation and then checks the unit's ROM type, revision and amp. It
' starts the diagnostic mode with the ST01 settings, polls ST02 until the unit reports completion,
' and reads ten hex-coded measurements with ST03 into mMeaData. JudgeSplineWear then grades those
' measurements, and the verdict is shown in lblState. WriteCsv and WriteCsvSimu read the same
' mMeaData array, so they reflect the last run. Window size, save location and the three text
' fields are loaded from an INI profile at Load and written back at Closed.
Option Strict Off
Option Explicit On

Imports HybridWin.CommonLib
Imports HybridWin.CommHyb
Imports HybridWin.frmCommu
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Globalization

Public Class frmSpline

#Region "変数定義"

    ''' <summary>
    ''' One measurement point. width, angle1 and angle2 come from ST03 as hex values divided by 10.
    ''' MechaAngle, GapMea and GapCheck are filled only by JudgeSplineWear, and GapCheck can hold
    ''' one of the ERROR_* codes instead of a gap in mm.
    ''' </summary>
    Structure MEA_DATA
        Dim width As Double
        Dim angle1 As Double
        Dim angle2 As Double
        Dim Vphase As Double
        Dim MechaAngle As Double
        Dim GapMea As Double
        Dim GapCheck As Double
    End Structure

    ''' <summary>
    ''' Laid out as four Integers in left, top, right, bottom order, so Marshal can copy it to and
    ''' from the rectangle that WM_SIZING's LParam points at.
    ''' </summary>
    Structure RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure

    Private Const INI_FILE_NAME As String = "\HybridWin.ini"
    ''' <summary>
    ''' SplineCheck parses each entry with cnvUnitInfo. A unit qualifies when an entry has the
    ''' unit's ROM type and a revision not newer than the unit's.
    ''' </summary>
    Private ReadOnly SplineSupportSoft() As String = { _
                                                        "EY040001-4000", _
                                                        "EY040002-3800", _
                                                        "EY040003-3900", _
                                                        "EY040004-3900", _
                                                        "EY040005-4300", _
                                                        "EY040006-4800" _
                                                    }

    ''' <summary>
    ''' The current, electrical angle and speed settings are each sent as four hex digits in ST01.
    ''' The angle and speed are also written as fixed columns in every CSV row.
    ''' </summary>
    Private Const TEST_SET_CUR As Integer = 100
    Private Const TEST_SET_ELE_ANGLE As Integer = 20
    Private Const TEST_SET_SPD As Integer = 50
    Private Const POLES As Integer = 6
    ''' <summary>
    ''' JudgeSplineWear uses this to turn a mechanical angle into a gap along the pitch circle, in
    ''' mm.
    ''' </summary>
    Private Const PITCH_CIRCLE_DIAMETER As Double = 20.638
    ''' <summary>
    ''' A computed gap below INI_GAP_MIN is replaced by ERROR_LOWER_LIMIT. The largest GapCheck is
    ''' then graded against INI_GAP_MAX and INI_WEAR_MAX.
    ''' </summary>
    Private Const INI_GAP_MIN As Double = 0.316
    Private Const INI_GAP_MAX As Double = 0.421
    Private Const INI_WEAR_MAX As Double = 0.8

    Private Const paraNo_EY04_DI_A As String = "05"


    ''' <summary>
    ''' Sentinels written into GapCheck; 0 is also the sign threshold in JudgeGapSmaller. Because
    ''' all three are 0 or negative, they never exceed INI_GAP_MAX and cannot raise the graded
    ''' maximum.
    ''' </summary>
    Private Const ERROR_LOWER_LIMIT As Integer = 0
    Private Const ERROR_PUMP_ROTATE As Integer = -1
    Private Const ERROR_GAP_SMALLER As Integer = -2

    ''' <summary>
    ''' Ten points, indices 0 to 9. btnStart_Click fills them, JudgeSplineWear adds the derived gaps
    ''' in place, and the CSV writers read them.
    ''' </summary>
    Private mMeaData(9) As MEA_DATA

    ''' <summary>
    ''' getSaveFileCsv and saveOpenFile update these after each save, and the profile keeps them
    ''' between sessions.
    ''' </summary>
    Private msFileOpenCurFile As String = "" '画面開いたとき、最後に決まった保存する情報を用意
    Private msFileOpenCurDir As String = "" '同上
    ''' <summary>
    ''' Stays Nothing until Load creates it, which is why frmSpline_SizeChanged checks it before
    ''' resizing.
    ''' </summary>
    Dim _form_resize As clsResize               'フォームサイズ
    ''' <summary>
    ''' Captured in Load before ReadProfile applies a stored size, so WndProc and formLimit keep the
    ''' form's initial aspect ratio rather than the restored one.
    ''' </summary>
    Dim formWidth As Double
    Dim formHeight As Double
    Dim WM_SIZING As Integer = 532               'フォームサイズ変更中のWindows定数
    Dim WMSZ_LEFT As Integer = 1                'フォームの左側のWindows定数
    Dim WMSZ_RIGHT As Integer = 2                'フォームの右側のWindows定数
    Dim WMSZ_TOP As Integer = 3                 'フォームの上部のWindows定数
    Dim WMSZ_TOPLEFT As Integer = 4             'フォームの左上のWindows定数
    Dim WMSZ_TOPRIGHT As Integer = 5            'フォームの右上のWindows定数
    Dim WMSZ_BOTTOM As Integer = 6              'フォームの下部のWindows定数
    Dim WMSZ_BOTTOMLEFT As Integer = 7          'フォームの左下のWindows定数
    Dim WMSZ_BOTTOMRIGHT As Integer = 8          '  フォームの右下の Windows 定数
    Dim WM_DISPLAYCHANGE As Integer = 126

    '' 省エネプロファイル共通部品
    Dim prof As New Profile

    ''' <summary>
    ''' Localized strings that StrInit fills at indices 1 to 22; the other slots stay Nothing.
    ''' </summary>
    Dim frmSplineStr(100) As String

#End Region

#Region "初期処理"
	''' <summary>
	''' The order matters. Strings load first, the initial size is recorded before clsResize
	''' captures its base layout, and only then does ReadProfile apply a stored size. That change
	''' raises SizeChanged and so rescales the controls. The form is then shrunk to fit the working
	''' area and centred.
	''' </summary>
	Private Sub frmSpline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iMaxWidth As Integer
        Dim iMaxHeight As Integer

        StrInit()
        '最初のフォームサイズを保存
        formWidth = Me.Width
        formHeight = Me.Height

        _form_resize = New clsResize(Me)
        _form_resize._get_initial_size()

        gWaitDlg = New frmWaiting

        ReadProfile()

        '利用可能な画面の大きさを取得
        iMaxWidth = SystemInformation.WorkingArea.Width
        iMaxHeight = SystemInformation.WorkingArea.Height

        '解像度が現在のフォームサイズより小さい場合
        '(iMaxWidth < Me.Width) 横幅の方が小さい場合
        '(iMaxHeight < Me.Height) 縦幅の方が小さい場合
        'フォームサイズ調整
        If (iMaxWidth < Me.Width) Then
            Me.Width = iMaxWidth
        End If
        If (iMaxHeight < Me.Height) Then
            Me.Height = iMaxHeight
        End If

        '画面中央位置
        Me.Location = New Point((iMaxWidth - Me.Width) / 2, (iMaxHeight - Me.Height) / 2)

        _form_resize._resize()
	End Sub
#End Region


    Private Sub frmSpline_Closed(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MyBase.Closed
        '' 省エネプロファイル書き込み
        WriteProfile()
    End Sub

    'Read Profile
    Public Function ReadProfile() As Short
        ' The INI file sits next to the executable. Each size is applied only when its stored text
        ' is numeric, so a missing key leaves the initial size unchanged.
        Dim sFPath As String = My.Application.Info.DirectoryPath & INI_FILE_NAME
        Dim sWidth As String
        Dim sHeight As String

        ' Set INI file path
        If prof.SetFilePath(sFPath) = False Then
            MsgFatalError("System definition file is not found.")
        End If

        ' W
        sWidth = prof.ReadValue("user", "ifrmSplineWidth")
        ' H
        sHeight = prof.ReadValue("user", "ifrmSplineHeight")

        If IsNumeric(sWidth) Then
            Me.Width = CInt(sWidth)
        End If
        If IsNumeric(sHeight) Then
            Me.Height = CInt(sHeight)
        End If

        ' Read Current Directory
        Me.msFileOpenCurDir = prof.ReadValue("user", "frmSplineDir")

        ' Read Current File
        Me.msFileOpenCurFile = prof.ReadValue("user", "frmSplineFile")

        Me.txtUnitName.Text = prof.ReadValue("user", "frmSplineModel")
        Me.txtMFG.Text = prof.ReadValue("user", "frmSplineMFG")
        Me.txtComment.Text = prof.ReadValue("user", "frmSplineComment")
    End Function

    'Write Profile
    Public Function WriteProfile()
        ' Uses the same keys that ReadProfile reads, so the next Load restores the same size, save
        ' location and text fields.
        prof.WriteValue("user", "ifrmSplineWidth", CStr(Me.Width))
        prof.WriteValue("user", "ifrmSplineHeight", CStr(Me.Height))
        prof.WriteValue("user", "frmSplineDir", Me.msFileOpenCurDir)
        prof.WriteValue("user", "frmSplineFile", Me.msFileOpenCurFile)
        prof.WriteValue("user", "frmSplineModel", Me.txtUnitName.Text)
        prof.WriteValue("user", "frmSplineMFG", Me.txtMFG.Text)
        prof.WriteValue("user", "frmSplineComment", Me.txtComment.Text)
    End Function

    Private Sub frmSpline_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If IsNothing(_form_resize) Then
        Else
            _form_resize._resize()
        End If
    End Sub

    ''' <summary>
    ''' WM_SIZING and WM_DISPLAYCHANGE are handled here without calling the base WndProc. Every
    ''' other message goes to the base class.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'ウィンドウサイズ変更時処理
        Select Case m.Msg
            Case WM_SIZING
                ' Editing this copy and writing it back with StructureToPtr makes Windows use the
                ' adjusted drag rectangle.
                Dim rc As RECT = CType(Marshal.PtrToStructure(m.LParam, GetType(RECT)), RECT)
                Dim w As Integer = rc.right - rc.left
                Dim h As Integer = rc.bottom - rc.top

                '各幕変更時にアスペクト比を保存
                Select Case m.WParam.ToInt32
                    ' The dimension opposite the edge or corner being dragged is recomputed from
                    ' formWidth and formHeight. For example, if the form was 800 by 600 at load,
                    ' dragging the right edge to width 1000 sets bottom to top + 750.
                    Case WMSZ_LEFT, WMSZ_RIGHT
                        rc.bottom = CInt(rc.top + formHeight * w / formWidth)
                    Case WMSZ_TOP, WMSZ_BOTTOM
                        rc.right = CInt(rc.left + formWidth * h / formHeight)
                    Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
                        rc.left = CInt(rc.right - formWidth * h / formHeight)
                    Case WMSZ_TOPRIGHT
                        rc.top = CInt(rc.bottom - formHeight * w / formWidth)
                    Case WMSZ_BOTTOMRIGHT
                        rc.bottom = CInt(rc.top + formHeight * w / formWidth)
                End Select
                ' Clamping runs after the ratio adjustment so that the dragged size ends inside
                ' the primary screen's working area.
                formLimit(rc)
                Marshal.StructureToPtr(rc, m.LParam, False)

            Case WM_DISPLAYCHANGE
                ' On a display change the form is only shrunk to the new working area; the aspect
                ' ratio is not reapplied.
                If System.Windows.Forms.SystemInformation.WorkingArea.Width < Me.Width Then
                    Me.Width = System.Windows.Forms.SystemInformation.WorkingArea.Width
                End If
                If System.Windows.Forms.SystemInformation.WorkingArea.Height < Me.Height Then
                    Me.Height = System.Windows.Forms.SystemInformation.WorkingArea.Height
                End If
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    '入力例①-1左上の隅を固定する． 最小の Left＆Top 、2行
    Public Sub formLimit(ByRef rc As RECT)
        'Workign Area を取得する
        Dim h As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height  'タスクバーを除いた画面の高さ
        Dim w As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width   'タスクバーを除いた画面の幅
        ' Height is clamped first and the width is rescaled by the load-time ratio. Width is then
        ' clamped and the height rescaled, so both end within the working area with the ratio
        ' kept. Top and left never move.
        If h < rc.bottom - rc.top Then
            rc.bottom = h + rc.top
            rc.right = CInt(rc.left + formWidth * (rc.bottom - rc.top) / formHeight)
        End If
        If w < rc.right - rc.left Then
            rc.right = w + rc.left
            rc.bottom = CInt(rc.top + formHeight * (rc.right - rc.left) / formWidth)
        End If
    End Sub

#Region "検査開始"
    ''' <summary>
    ''' Runs one complete inspection. Every failure jumps to errOut. On success the save group is
    ''' shown so WriteCsv can export the new mMeaData.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim lResult As Long
        Dim sRcvDummy As String = ""
        Dim sRcvData As String = ""
        Dim sRcvDataMea As String = ""

        ' Kept disabled for the whole run so a second click cannot start overlapping commands.
        ' Both exit paths enable it again.
        btnStart.Enabled = False
        grpFileSave.Visible = False

        If MsgQuestion(frmSplineStr(17)) = vbNo Then
            GoTo errOut
        End If

        Dim rc As comResult
        lblState.Text = frmSplineStr(13)
        rc = getUnitInfo()
        If rc <> frmCommu.comResult.rcvack Then
            GoTo errOut
        End If

        rc = CommGetInvCtrlVariable2(2, &H6, lResult)
        If rc <> frmCommu.comResult.rcvack Then
            GoTo errOut
        End If
        ' The amp id sits in the upper 16 bits. "\" truncates, so &H00030000 and &H00038001
        ' both give 3.
        lResult = lResult \ 65536
        Dim sAmpName As String = convAmpid2AmpName(CInt(lResult))
        Dim sNotEligibleAmp As String = "RN3"
        Dim sMsgStr As String
        ' An RN3 amp, or a ROM type and revision that SplineCheck rejects, is refused before any
        ' mode command is sent. The message names the ROM type, revision and amp.
        If sAmpName = sNotEligibleAmp Or SplineCheck(gsCrRomType, gsCrRevType) = False Then
            sMsgStr = MakeStr(frmSplineStr(1), gsCrRomType + "-" + gsCrRevType + " (" + sAmpName + ")", "")
            MsgInfomation(sMsgStr)
            GoTo errOut
        End If
        lblState.Text = frmSplineStr(14)

        '異常診断モードに移行する

        '電気角 20 deg
        'サーボ 50Hz

        rc = frmCommu.SendCommand("WG0500000", frmCommu.comRcvType.ACKonly, sRcvDummy, -1)
        If rc <> frmCommu.comResult.rcvack Then
            GoTo errOut
        End If

        System.Threading.Thread.Sleep(1000)

        ' Each value becomes four uppercase hex digits, giving 0064, 0014 and 0032, so the command
        ' sent is ST01006400140032.
        Dim sCurrent As String = TEST_SET_CUR.ToString("X4")
        Dim sElectAngle As String = TEST_SET_ELE_ANGLE.ToString("X4")
        Dim sSpeed As String = TEST_SET_SPD.ToString("X4")
        Dim sParameter As String = sCurrent + sElectAngle + sSpeed

        rc = frmCommu.SendCommand("ST01" & sParameter, frmCommu.comRcvType.ACKwithpacket, sRcvDummy, -1)
        If rc <> frmCommu.comResult.rcvack Then
            MsgInfomation(frmSplineStr(20))
            GoTo errOut
        End If

        '異常診断サーボON
        rc = frmCommu.SendCommand("WG0500010", frmCommu.comRcvType.ACKonly, sRcvDummy, -1)
        If rc <> frmCommu.comResult.rcvack Then
            GoTo errOut
        End If

        '計測ステータスチェック

        Dim waitDlgFirstFlg = False
        Dim iPer As Integer = 0
        ' The wait dialog has 10 steps and its cancel button is hidden. The loop below ends only
        ' on a 0000 or FFFF status or a failed send.
        gWaitDlg.Initialize(frmSplineStr(22), 10)
        gWaitDlg.cmdCancelVisible(False)

        Do
            System.Threading.Thread.Sleep(1000)

            rc = frmCommu.SendCommand("ST02000000000000", frmCommu.comRcvType.ACKwithpacket, sRcvData, -1)
            If rc <> frmCommu.comResult.rcvack Then
                frmCommu.SendCommand("WG0500000", frmCommu.comRcvType.ACKonly, sRcvDummy, -1)
                GoTo errOut
            End If

            ' The first four characters of the ST02 reply are the status. Progress advances only
            ' when 0005 follows some other status, because other statuses set waitDlgFirstFlg and
            ' 0005 clears it. iPer is held at 9, so the bar reaches 10 only after ST03 succeeds.
            Select Case Mid(sRcvData, 1, 4)
                Case "0000"
                    Exit Do
                Case "FFFF"
                    MsgInfomation(frmSplineStr(8))
                    lblState.Text = frmSplineStr(15)
                    frmCommu.SendCommand("WG0500000", frmCommu.comRcvType.ACKonly, sRcvDummy, -1)
                    GoTo errOut
                Case "0005"
                    If waitDlgFirstFlg = True Then
                        waitDlgFirstFlg = False
                        iPer = iPer + 1
                        If 10 <= iPer Then
                            iPer = 9
                        End If
                    End If
                Case Else
                    waitDlgFirstFlg = True
                    gWaitDlg.SetProgress(iPer)
            End Select
        Loop

        '計測結果読込
        rc = frmCommu.SendCommand("ST03000000000000", frmCommu.comRcvType.ACKwithpacket, sRcvDataMea, -1)
        If rc <> frmCommu.comResult.rcvack Then
            GoTo errOut
        End If

        ' The ST03 reply holds ten 12-character records, each with three 4-digit hex fields scaled
        ' by 0.1. For cnt 1 the fields start at characters 13, 17 and 21, and a field of 003C
        ' becomes 6.0. Vphase is parsed from characters 17 to 20 of the last ST02 reply, so every
        ' point gets the same value.
        For cnt As Integer = 0 To 9
            ' ノギス幅
            mMeaData(cnt).width = Int32.Parse(Mid(sRcvDataMea, (cnt * 3 * 4) + 1, 4), NumberStyles.HexNumber) / 10
            ' ノギス1
            mMeaData(cnt).angle1 = Int32.Parse(Mid(sRcvDataMea, (cnt * 3 * 4) + 5, 4), NumberStyles.HexNumber) / 10
            ' ノギス2
            mMeaData(cnt).angle2 = Int32.Parse(Mid(sRcvDataMea, (cnt * 3 * 4) + 9, 4), NumberStyles.HexNumber) / 10
            ' V相
            mMeaData(cnt).Vphase = Int32.Parse(Mid(sRcvData, 17, 4), NumberStyles.HexNumber) / 10
        Next

        ' WG0500000 is sent again here and when the status poll fails; errOut itself closes the
        ' port without sending it.
        rc = frmCommu.SendCommand("WG0500000", frmCommu.comRcvType.ACKonly, sRcvDummy, -1)
        If rc <> frmCommu.comResult.rcvack Then
            GoTo errOut
        End If

        gWaitDlg.SetProgress(10)
        gWaitDlg.CloseEx()

        ' 診断結果
        Dim sJudgRes As String

        Dim sNoJudgeAmp As String = "RN407"
        Dim sNoJudgeAmpN7 As String = "RN7"
        ' For the RN407 and RN7 amps no grade is computed. The gap fields in mMeaData keep their
        ' previous contents, which WriteCsv then writes.
        If sAmpName = sNoJudgeAmp Or sAmpName = sNoJudgeAmpN7 Then
            MsgInfomation(frmSplineStr(7))
            lblState.Text = frmSplineStr(16)
        Else
            sJudgRes = JudgeSplineWear(mMeaData)
            lblState.Text = sJudgRes
        End If

        MsgInfomation(frmSplineStr(18))
        btnStart.Enabled = True
        grpFileSave.Visible = True

        If frmCommu.ComRs.IsOpen Then frmCommu.ComRs.Close()
        Exit Sub


' Shared failure exit. The save group stays hidden, so the save button cannot be reached after a
' failed run, and the port is closed if it is still open.
errOut:
        gWaitDlg.CloseEx()
        MsgInfomation(frmSplineStr(21))
        btnStart.Enabled = True
        grpFileSave.Visible = False
        If frmCommu.ComRs.IsOpen Then frmCommu.ComRs.Close()
        Exit Sub

    End Sub


#End Region

#Region "診断ロジック"

    ''' <summary>
    ''' Derives the gaps from the widths and grades the largest GapCheck. MEA_DATA is a structure
    ''' stored in an array, so assigning to mea(cnt) changes the caller's array. Passing mMeaData
    ''' therefore rewrites its MechaAngle, GapMea and GapCheck fields.
    ''' </summary>
    Public Function JudgeSplineWear(ByVal mea() As MEA_DATA) As String
        Dim cnt As Integer
        Dim maxGap As Double = 0


        '機械角＝width/3
        '円周 [mm]   20.638  * pi
        '隙間 [mm]   円周/360*機械角

        For cnt = 0 To 9

            mea(cnt).MechaAngle = mea(cnt).width / 3

            ' Example: width 6.0 gives a mechanical angle of 2.0 and a gap of 20.638 × π × 2 / 360
            ' ≈ 0.360 mm, which is kept. Width 4.0 gives about 0.240 mm, so GapCheck becomes 0
            ' while GapMea keeps 0.240.
            mea(cnt).GapCheck = PITCH_CIRCLE_DIAMETER * Math.PI * mea(cnt).MechaAngle / 360
            mea(cnt).GapMea = mea(cnt).GapCheck

            ''' ①計測データフィルタ処理
            ''' ＜状態①　隙間が狭い状態＞
            ''' 　計測隙間が初期隙間規格値より小さい場合、0mmとする。
            JudgeLimitMin(mea(cnt).GapMea, mea(cnt).GapCheck)

            ''' ②計測データリミット処理
            ''' ＜状態②　モータが回ってしまっている場合＞
            ''' 　一つ前の隙間ポイントとの隙間の差が0.5mm以上の場合、
            ''' 　隙間値を-1とする。
            If 0 < cnt Then
                ' The jump is measured on GapMea, the unfiltered values, so a point zeroed by
                ' JudgeLimitMin still counts with its real gap. A rise of 0.5 mm or more from the
                ' previous point marks this point -1.
                JudgePumpRotate(mea(cnt).GapMea - mea(cnt - 1).GapMea, mea(cnt).GapCheck)
            End If

            ''' 　隙間が小さくなっている場合（２点目から）
            If 1 < cnt Then
                ' Compares the two previous GapCheck values, not the current one. If point cnt-1
                ' is below point cnt-2 (for example, because it was set to 0 or -1), this point
                ' and every later one become -2 and the loop stops. Later points keep whatever
                ' MechaAngle and GapMea they already had.
                If JudgeGapSmaller(mea(cnt - 1).GapCheck - mea(cnt - 2).GapCheck, mea(cnt).GapCheck) = False Then
                    'エラー以降のデータはエラーと同じデータにする
                    Dim cnt2 As Integer
                    For cnt2 = cnt To 9
                        mea(cnt2).GapCheck = mea(cnt).GapCheck
                    Next
                    Exit For
                End If
            End If
        Next

        ' A maximum up to 0.421 mm returns frmSplineStr(10), up to 0.8 mm returns
        ' frmSplineStr(11), and anything larger returns frmSplineStr(12). If all ten points hold
        ' error codes, the first grade is returned.
        maxGap = mea.Max(Function(x) x.GapCheck)

        If maxGap <= INI_GAP_MAX Then
            Return (frmSplineStr(10))
        ElseIf maxGap <= INI_WEAR_MAX Then
            Return (frmSplineStr(11))
        Else
            Return (frmSplineStr(12))
        End If

    End Function

    ''' <summary>
    ''' MeaGap is passed by value, so only CheckGap can change. A gap exactly equal to 0.316 is
    ''' kept.
    ''' </summary>
    Public Sub JudgeLimitMin(ByVal MeaGap As Double, ByRef CheckGap As Double)
        If MeaGap < INI_GAP_MIN Then
            CheckGap = ERROR_LOWER_LIMIT
        End If
    End Sub

    ''' <summary>
    ''' A rise of exactly 0.5 counts. A drop of any size does not.
    ''' </summary>
    Public Sub JudgePumpRotate(ByVal MeaDiffGap As Double, ByRef CheckGap As Double)
        If 0.5 <= MeaDiffGap Then
            CheckGap = ERROR_PUMP_ROTATE
        End If
    End Sub

    ''' <summary>
    ''' Writes -2 and returns False only for a strictly negative difference; equal neighbours pass.
    ''' </summary>
    Public Function JudgeGapSmaller(ByVal CheckGapDiff As Double, ByRef CheckGap As Double) As Boolean
        JudgeGapSmaller = True
        If CheckGapDiff < ERROR_LOWER_LIMIT Then
            CheckGap = ERROR_GAP_SMALLER
            JudgeGapSmaller = False
        End If
    End Function

    ''' <summary>
    ''' Considers only entries whose parsed ROM type equals sCrRomType and for which cnvUnitInfo
    ''' returns True. The result depends only on whether an index was recorded. It is True when any
    ''' matching entry's revision is at or below the unit's revision.
    ''' </summary>
    Public Function SplineCheck(ByRef sCrRomType As String, ByRef sCrRevType As String) As Boolean
        Dim sTmpCrRomType As String
        Dim sTmpCrSeries As String
        Dim iTmpCrAppNum As Short
        Dim i As Short
        Dim iSupportRevNo As Integer
        Dim sTmpSupportRevNo As String
        Dim iTmpSupportRevNo As Integer
        Dim iSplineSupportSoftNo As Integer = -1

        ' Revisions are compared as numbers from cnvRev2Num, not as strings.
        iSupportRevNo = cnvRev2Num(sCrRevType)

        ' check CrRomType
        For i = 0 To (SplineSupportSoft.GetUpperBound(0))
            If cnvUnitInfo(SplineSupportSoft(i), sTmpCrRomType, sTmpCrSeries, sTmpSupportRevNo, iTmpCrAppNum) = True Then
                ' Rev-No conversion
                iTmpSupportRevNo = cnvRev2Num(sTmpSupportRevNo)
                If sTmpCrRomType = sCrRomType Then
                    If iSupportRevNo >= iTmpSupportRevNo Then

                        iSplineSupportSoftNo = i
                    End If
                    If iSplineSupportSoftNo >= 0 And iSupportRevNo <= iTmpSupportRevNo Then
                        iSplineSupportSoftNo = i
                        Exit For
                    End If
                End If
            End If
        Next
        SplineCheck = False
        If 0 <= iSplineSupportSoftNo Then
            SplineCheck = True
        End If
    End Function

#End Region

#Region "ファイル出力関連"
    Private Sub btnFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileSave.Click
        WriteCsv()
    End Sub

    ''' <summary>
    ''' Writes the unit information, the three text fields, the verdict line and ten data rows from
    ''' mMeaData. If the dialog is cancelled, it shows frmSplineStr(19) and writes nothing. The form
    ''' is re-enabled on every path.
    ''' </summary>
    Public Sub WriteCsv()
        Dim sFileName As String = ""

        If getSaveFileCsv(sFileName) = False Then
            MessageBox.Show(frmSplineStr(19), "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            ' メインウインドウをアクティブにする
            Activate()
            Exit Sub
        End If

        ' The chosen path is stored before writing, so the next dialog remembers it even if the
        ' write fails.
        Call saveOpenFile(sFileName, Me.msFileOpenCurDir, Me.msFileOpenCurFile)

        Try
            ' The outer Try catches a failure to open the file and the inner one a failure while
            ' writing. Both report frmSplineStr(5), and after an inner failure the writer is still
            ' closed.
            Dim sw As StreamWriter = New StreamWriter(sFileName, False, System.Text.Encoding.UTF8)
            Try
                Dim cnt As Integer
                Dim i As Integer
                Dim data As String

                Me.Enabled = False

                ' Only column 0 of each gsUnitInfo row is written, one per line.
                For i = 0 To gsUnitInfo.GetUpperBound(0)
                    sw.WriteLine(gsUnitInfo(i, 0))
                Next
                sw.WriteLine("")

                ' CR-LF pairs are removed so that each field stays on one line; a lone CR or LF is
                ' kept.
                sw.WriteLine("UnitName:" & Replace(txtUnitName.Text, vbCrLf, ""))
                sw.WriteLine("MFG:" & Replace(txtMFG.Text, vbCrLf, ""))
                sw.WriteLine("Comment:" & Replace(txtComment.Text, vbCrLf, ""))
                sw.WriteLine("")

                sw.WriteLine(lbl1.Text & ":" & lblState.Text)

                sw.WriteLine("No.,電流,電気角,速度,width,deg1,deg2,電圧位相,計測隙間,診断隙間")

                ' data output
                For cnt = 0 To 9
                    data = ""
                    ' Option Strict Off lets the number be assigned to the string. The current
                    ' column is 10 × the row number: 10 for row 1, up to 100 for row 10.
                    data = cnt + 1
                    data = data & "," & (10 * (cnt + 1))
                    data = data & "," & TEST_SET_ELE_ANGLE
                    data = data & "," & TEST_SET_SPD
                    data = data & "," & mMeaData(cnt).width
                    data = data & "," & mMeaData(cnt).angle1
                    data = data & "," & mMeaData(cnt).angle2
                    data = data & "," & mMeaData(cnt).Vphase
                    data = data & "," & mMeaData(cnt).GapMea
                    data = data & "," & mMeaData(cnt).GapCheck
                    sw.WriteLine(data)
                Next
            Catch ex As Exception
                MsgInfomation(frmSplineStr(5))
            End Try
            '後処理（StreamWriterを閉じる）
            If Not (sw Is Nothing) Then
                sw.Close()
            End If
        Catch ex As Exception
            MsgInfomation(frmSplineStr(5))
        End Try

        Me.Enabled = True
        ' メインウインドウをアクティブにする
        Activate()

    End Sub

    ''' <summary>
    ''' Opens the save dialog at the remembered folder and name. Errors from an unusable stored path
    ''' are swallowed, so the dialog still opens. On OK with a name, the full path goes to sStr and
    ''' the folder part to msFileOpenCurDir.
    ''' </summary>
    Private Function getSaveFileCsv(ByRef sStr As String) As Boolean
        Dim result As Boolean = False
        Dim sSplitString() As String = New String() {}

        ' 初期ディレクトリの設定
        Try
            Me.dlgSaveFileSave.InitialDirectory = msFileOpenCurDir
            Me.dlgSaveFileSave.FileName = msFileOpenCurFile
        Catch
        End Try

        Me.dlgSaveFileSave.DefaultExt = "csv"
        Me.dlgSaveFileSave.Filter = "csv file (*.csv)|*.csv"
        Me.dlgSaveFileSave.OverwritePrompt = True

        Dim rc As DialogResult = Me.dlgSaveFileSave.ShowDialog

        If rc = DialogResult.OK Then
            If String.IsNullOrEmpty(Me.dlgSaveFileSave.FileName) = False Then
                ' ファイル名の設定
                sStr = Me.dlgSaveFileSave.FileName
                ' Example: D:\logs\run.csv splits into D:, logs and run.csv. Dropping the last
                ' piece and joining gives D:\logs. A name with no backslash is stored whole as the
                ' folder.
                sSplitString = dlgSaveFileSave.FileName.Split("\"c)
                If sSplitString.GetUpperBound(0) > 0 Then
                    ' ディレクトリ部は「\」で連結する
                    ReDim Preserve sSplitString(sSplitString.GetUpperBound(0) - 1)
                    msFileOpenCurDir = String.Join("\", sSplitString)
                Else
                    msFileOpenCurDir = dlgSaveFileSave.FileName
                End If

                result = True
            End If
        End If
        getSaveFileCsv = result
    End Function

    ''' <summary>
    ''' Splits at the last backslash, so D:\logs\run.csv gives sDir D:\logs and sFile run.csv. With
    ''' no backslash only sFile changes, and an empty or Nothing name changes neither.
    ''' </summary>
    Private Sub saveOpenFile(ByVal FileName As String, _
                             ByRef sDir As String, _
                             ByRef sFile As String)

        Dim lastSlash As Integer
        ' ファイル名の設定
        If String.IsNullOrEmpty(FileName) = False Then
            lastSlash = FileName.LastIndexOf("\"c)
            If lastSlash = -1 Then
                ' -1の場合はフォルダ指定なし
                sFile = FileName
            Else
                ' フォルダ
                sDir = FileName.Substring(0, lastSlash)
                ' ファイル名
                sFile = FileName.Substring(lastSlash + 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads every caption and message through GetStrSpline. Load calls it first, so every
    ''' frmSplineStr entry is set before it is shown.
    ''' </summary>
    Private Function StrInit() As Short

        Me.Text = GetStrSpline("frmSpline.Text")
        btnStart.Text = GetStrSpline("frmSpline.text")
        rtxtMemo.Text = GetStrSpline("frmSpline.rtxtMemo.text")
        frmFileInfo.Text = GetStrSpline("frmSpline.frmFileInfo.Caption")
        lblUnitName.Text = GetStrSpline("frmSpline.lblUnitName.Caption")
        lblMFG.Text = GetStrSpline("frmSpline.lblMFG.Caption")
        lblComment.Text = GetStrSpline("frmSpline.lblComment.Caption")
        ' ＜スプライン検査＞
        grpSplineDiagnosis.Text = GetStrSpline("frmSpline.grpSplineDiagnosis.Caption")
        ' ■結果表示
        lbl1.Text = GetStrSpline("frmSpline.lbl1.Caption")
        ' 検査開始待ち
        lblState.Text = GetStrSpline("frmSplineStr(13)")
        grpFileSave.Text = GetStrSpline("frmSpline.grpFileSave.Caption")

        frmSplineStr(1) = GetStrSpline("frmSplineStr(1)")
        frmSplineStr(2) = GetStrSpline("frmSplineStr(2)")
        frmSplineStr(3) = GetStrSpline("frmSplineStr(3)")
        frmSplineStr(4) = GetStrSpline("frmSplineStr(4)")
        frmSplineStr(5) = GetStrSpline("frmSplineStr(5)")
        frmSplineStr(6) = GetStrSpline("frmSplineStr(6)")
        frmSplineStr(7) = GetStrSpline("frmSplineStr(7)")
        frmSplineStr(8) = GetStrSpline("frmSplineStr(8)")
        frmSplineStr(9) = GetStrSpline("frmSplineStr(9)")
        ' -スプラインは摩耗していません-
        frmSplineStr(10) = GetStrSpline("frmSplineStr(10)")
        ' -スプラインが摩耗始めています-
        frmSplineStr(11) = GetStrSpline("frmSplineStr(11)")
        ' -要スプラインのメンテナンスとスプラインの再計測-
        frmSplineStr(12) = GetStrSpline("frmSplineStr(12)")
        ' -検査開始待ち-
        frmSplineStr(13) = GetStrSpline("frmSplineStr(13)")
        ' -検査中-
        frmSplineStr(14) = GetStrSpline("frmSplineStr(14)")

        frmSplineStr(15) = GetStrSpline("frmSplineStr(15)")
        frmSplineStr(16) = GetStrSpline("frmSplineStr(16)")
        frmSplineStr(17) = GetStrSpline("frmSplineStr(17)")
        frmSplineStr(18) = GetStrSpline("frmSplineStr(18)")
        frmSplineStr(19) = GetStrSpline("frmSplineStr(19)")
        frmSplineStr(20) = GetStrSpline("frmSplineStr(20)")
        frmSplineStr(21) = GetStrSpline("frmSplineStr(21)")
        frmSplineStr(22) = GetStrSpline("frmSplineStr(22)")

    End Function

    ''' <summary>
    ''' Writes a single line that starts with a comma: ten widths, ten GapMea values, ten GapCheck
    ''' values, the largest GapCheck, then a verdict. The maximum comes from the stored values.
    ''' JudgeSplineWear then recomputes the gaps from the widths and rewrites mMeaData after those
    ''' values were appended.
    ''' </summary>
    Public Sub WriteCsvSimu()
        Dim sFileName As String = ""

        If getSaveFileCsv(sFileName) = False Then
            MessageBox.Show(frmSplineStr(19), "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            ' メインウインドウをアクティブにする
            Activate()
            Exit Sub
        End If

        Call saveOpenFile(sFileName, Me.msFileOpenCurDir, Me.msFileOpenCurFile)

        Try
            Dim sw As StreamWriter = New StreamWriter(sFileName, False, System.Text.Encoding.UTF8)
            Try
                Dim i As Integer
                Dim data As String

                Me.Enabled = False

                ' data output
                data = ""
                For i = 0 To 9
                    data = data & "," & mMeaData(i).width
                Next
                For i = 0 To 9
                    data = data & "," & mMeaData(i).GapMea
                Next
                For i = 0 To 9
                    data = data & "," & mMeaData(i).GapCheck
                Next

                Dim maxGap As Double

                maxGap = mMeaData.Max(Function(x) x.GapCheck)
                data = data & "," & maxGap

                data = data & "," & JudgeSplineWear(mMeaData)

                sw.WriteLine(data)
            Catch ex As Exception
                MsgInfomation(frmSplineStr(5))
            End Try
            '後処理（StreamWriterを閉じる）
            If Not (sw Is Nothing) Then
                sw.Close()
            End If
        Catch ex As Exception
            MsgInfomation(frmSplineStr(5))
        End Try

        Me.Enabled = True
        ' メインウインドウをアクティブにする
        Activate()

    End Sub

#End Region

End Class
