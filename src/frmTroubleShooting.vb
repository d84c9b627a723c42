' Shows troubleshooting text for one alarm: a detection note and a list of causes and steps, five
' rows per page. Callers run ReadTroubleDefFile to load the definition file into cTDI and fix the
' alarm-code length, then SetData to pull that alarm's data into mt, then SetDisp to fill the rows
' for iPage. cmdDec and cmdAdd move iPage and redraw. Window size is read from the INI file on
' Load and written back on close. WndProc keeps the design-time aspect ratio
' (formWidth/formHeight) while the user drags, and clsResize rescales the controls on SizeChanged.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Friend Class frmTroubleShooting
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' SizeChanged tests this for Nothing because the event can be raised before Load creates it.
    ''' </summary>
    Private _form_resize As clsResize  'フォームリサイズ用

    '=== Constant ==============================================================
    Private Const PAGE_MAX As Short = 3 'ページ
    ''' <summary>
    ''' SetDisp reads indexes up to DISP_MAX * PAGE_MAX - 1, which is 14.
    ''' </summary>
    Private Const DISP_MAX As Short = 5 '表示順
    ''' <summary>
    ''' Selected when the first two characters of sSelType equal TYPE_AKZ. Example: with sSelType
    ''' "SQ1", SetData("E123") looks up "E1".
    ''' </summary>
    Private Const ALM_CODE_LENGTH_AKZ As Short = 2   'AKZ  アラームコード長(A00～Z99→頭2文字)
    ''' <summary>
    ''' Default length. SetData("E123") looks up "E12".
    ''' </summary>
    Private Const ALM_CODE_LENGTH_SUT As Short = 3   'SUT  アラームコード長(A10～Z99→頭3文字)
    Private Const TYPE_AKZ As String = "SQ"
    ''' <summary>
    ''' The leading backslash is needed because DirectoryPath has no trailing separator.
    ''' </summary>
    Private Const INI_FILE_NAME As String = "\HybridWin.ini"

    '=== Structure =============================================================
    Private Structure TYPE_SelData
        Dim sAlarmCode As String
        Dim sDetect As String
        ''' <summary>
        ''' SetDisp indexes these arrays up to 14, so they need at least 15 entries.
        ''' </summary>
        Dim sCauses() As String
        Dim sSteps() As String
    End Structure
    '=== Variable ==============================================================
    Private cTDI As New clsTroubleDataInfo 'データ抽出クラス
    Private prof As New Profile  'Profile
    Private mt As TYPE_SelData 'データ抽出用構造体

    ''' <summary>
    ''' Entries 1 and 2 hold the message templates for ReadFile results 1 and 2.
    ''' </summary>
    Private frmTroubleStr(100) As String 'フォーム文字列
    ''' <summary>
    ''' Kept in 0 to PAGE_MAX - 1 by the page buttons.
    ''' </summary>
    Private iPage As Short
    ''' <summary>
    ''' Stays 0 until ReadTroubleDefFile runs. Until then SetData's Left returns an empty code.
    ''' </summary>
    Private iAlmCodeLength As Short

    '2010/02/16 Mod Start 1145対応
    Private rTxtCause(DISP_MAX - 1) As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' Filled by EventSetArrayRTxt, which looks up the named rich text boxes.
    ''' </summary>
    Private rTxtStep(DISP_MAX - 1) As System.Windows.Forms.RichTextBox
    '2010/02/16 Mod End

    'ウインドウリサイズ対応
    Dim formWidth As Double
    ''' <summary>
    ''' Taken in Load before the INI size is applied. Used as the aspect-ratio reference in WndProc
    ''' and formLimit, and restored in FormClosed.
    ''' </summary>
    Dim formHeight As Double
    Const WM_SIZING As Integer = &H214
    ''' <summary>
    ''' WMSZ values arrive in wParam of WM_SIZING and name the edge or corner being dragged.
    ''' </summary>
    Const WMSZ_LEFT As Integer = 1
    Const WMSZ_RIGHT As Integer = 2
    Const WMSZ_TOP As Integer = 3
    Const WMSZ_TOPLEFT As Integer = 4
    Const WMSZ_TOPRIGHT As Integer = 5
    Const WMSZ_BOTTOM As Integer = 6
    Const WMSZ_BOTTOMLEFT As Integer = 7
    Const WMSZ_BOTTOMRIGHT As Integer = 8
    ''' <summary>
    ''' Decimal 126 is hexadecimal 7E.
    ''' </summary>
    Const WM_DISPLAYCHANGE As Integer = 126
    ''' <summary>
    ''' Sequential layout lets PtrToStructure and StructureToPtr map this to the native rectangle
    ''' that lParam points to.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure
    'ウインドウリサイズ対応ここまで

    Private Sub frmTroubleShooting_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim sFormWidth As String
        Dim sFormHeight As String
        Dim scrW, scrH As Integer  'スクリーンサイズ



        Call StrInit()
        iPage = 0

        'ウインドウリサイズ対応
        formWidth = Me.Width
        ' Captured before the INI size is applied, so the ratio and the close-time reset refer to
        ' the designer size.
        formHeight = Me.Height
        '初期化
        _form_resize = New clsResize(Me)
        'フォームの拡大、縮小
        _form_resize._get_initial_size()
        'ウインドウリサイズ対応ここまで

        '***** INI ファイル パス取得 *****
        If prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) = False Then
            CommonLib.MsgFatalError("System definition file is not found.")
        End If
        sFormWidth = prof.ReadValue("user", "ifrmTroubleShootingWidth")
        sFormHeight = prof.ReadValue("user", "ifrmTroubleShootingHeight")
        ' A missing or non-numeric value leaves the design size unchanged.
        If IsNumeric(sFormWidth) = True Then
            Me.Width = CInt(sFormWidth)
        End If
        If IsNumeric(sFormHeight) = True Then
            Me.Height = CInt(sFormHeight)
        End If
        '***** スクリーンサイズ取得 *****
        scrW = Windows.Forms.SystemInformation.WorkingArea.Width
        scrH = Windows.Forms.SystemInformation.WorkingArea.Height
        '***** ウインドウサイズ絶対値補正 *****
        If scrW < Me.Width Then Me.Width = scrW
        If scrH < Me.Height Then Me.Height = scrH
        '***** ウインドウ位置 *****
        Me.Location = New System.Drawing.Point((scrW - Me.Width) / 2, (scrH - Me.Height) / 2)
        'ウインドウリサイズ対応
        'フォームの拡大、縮小
        _form_resize._resize()
    End Sub

    Public Function ReadTroubleDefFile(ByRef sFileName As String, ByRef iSuperUser As Short, ByRef sSelType As String)
        '---< フォームファイルの取得 >---
        If prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) = False Then
            CommonLib.MsgFatalError("System definition file is not found.")
        End If

        ' "1" selects Japanese. "0" and any other value select English.
        Select Case prof.ReadValue("user", "LanguageSetting")
            Case "0"
                ChDir(My.Application.Info.DirectoryPath & "\Trouble\English")
            Case "1"
                ChDir(My.Application.Info.DirectoryPath & "\Trouble\Japanese")
            Case Else
                ChDir(My.Application.Info.DirectoryPath & "\Trouble\English")
        End Select
        ' ChDir does not switch the current drive, so ChDrive uses the application path's first
        ' character to make the language folder fully current.
        ChDrive(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 1))

        ' Clears data from any earlier read before the new file is loaded.
        cTDI.ReleaseInfo()
        ' Only results 1 and 2 raise a message. Any other value falls through as success.
        Select Case cTDI.ReadFile(sFileName, giSuperUser, sSelType)
            Case 1
                CommonLib.MsgFatalError(MakeStr(frmTroubleStr(1), sSelType, 0))
            Case 2
                CommonLib.MsgFatalError(MakeStr(frmTroubleStr(2), sSelType, 0))
        End Select
        'アラームコード長の設定(2文字 or 3文字)
        iAlmCodeLength = ALM_CODE_LENGTH_SUT
        If Microsoft.VisualBasic.Left(sSelType, 2) = TYPE_AKZ Then
            iAlmCodeLength = ALM_CODE_LENGTH_AKZ
        End If

    End Function

    '--------------------------------------------------------
    '       システムデータをセットする
    '--------------------------------------------------------
    Public Sub SetData(ByRef sAlarm As String)
        ' The full alarm text goes to the title. Only its first iAlmCodeLength characters are used
        ' as the lookup key.
        txtTitle.Text = sAlarm
        mt.sAlarmCode = Microsoft.VisualBasic.Left(sAlarm, iAlmCodeLength)

        ' The mt fields passed here are the ones SetDisp reads back.
        cTDI.getMeaDataInfo(mt.sAlarmCode, giSuperUser, mt.sDetect, mt.sCauses, mt.sSteps)

    End Sub

    ''' <summary>
    ''' Requires SetData first, because mt.sCauses and mt.sSteps are indexed without a check.
    ''' </summary>
    Public Sub SetDisp()
        Dim lNo As Short
        Dim lLoop As Short

        rtxtDetect.Text = mt.sDetect

        ' Looks the boxes up again on every redraw, before they are written.
        Call EventSetArrayRTxt()

        For lLoop = 0 To DISP_MAX - 1
            ' Example: iPage 1 and lLoop 2 give lNo 7, and the row number shows 8.
            lNo = DISP_MAX * iPage + lLoop
            txtNumber(lLoop Mod DISP_MAX).Text = lNo + 1

            '###### Cause ###########################################################
            If mt.sCauses(lNo) <> vbNullString Then
                '2010/02/16 Mod Start 1145対応
                rTxtCause(lLoop Mod DISP_MAX).Text = mt.sCauses(lNo)
                '2010/02/16 Mod End
            Else
                '2010/02/16 Mod Start 1145対応
                rTxtCause(lLoop Mod DISP_MAX).Text = ""
                '2010/02/16 Mod End
            End If
            '###### Step ###########################################################
            If mt.sSteps(lNo) <> vbNullString Then
                '2010/02/16 Mod Start 1145対応
                rTxtStep(lLoop Mod DISP_MAX).Text = mt.sSteps(lNo)
                '2010/02/16 Mod End
            Else
                '2010/02/16 Mod Start 1145対応
                rTxtStep(lLoop Mod DISP_MAX).Text = ""
                '2010/02/16 Mod End
            End If
        Next
    End Sub

    Private Function getObj(ByVal sStr As String) As Object
        ' searchAllChildren True also finds controls nested inside containers. If there is no
        ' match, oFound(0) throws.
        Dim oFound As Object = Me.Controls.Find(sStr, True)
        getObj = oFound(0)
    End Function
    '2010/02/16 Mod Start 1145対応
    Private Function _rTxtCause_(ByVal index As Integer) As System.Windows.Forms.RichTextBox
        ' Resolves names _rTxtCause_0 through _rTxtCause_4.
        _rTxtCause_ = getObj("_rTxtCause_" & index.ToString)
    End Function

    Private Function _rTxtStep_(ByVal index As Integer) As System.Windows.Forms.RichTextBox
        _rTxtStep_ = getObj("_rTxtStep_" & index.ToString)
    End Function

    Private Sub EventSetArrayRTxt()
        Dim lLoop As Integer

        ' The upper bound is DISP_MAX - 1, so this covers exactly the five displayed rows.
        For lLoop = 0 To rTxtCause.GetUpperBound(0)
            rTxtCause(lLoop) = _rTxtCause_(lLoop)
        Next lLoop
        For lLoop = 0 To rTxtStep.GetUpperBound(0)
            rTxtStep(lLoop) = _rTxtStep_(lLoop)
        Next lLoop
    End Sub
    '2010/02/16 Mod End
    Private Sub cmdDec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDec.Click
        iPage = iPage - 1
        ' At page 0 the click still redraws the same page.
        If iPage < 0 Then iPage = 0
        Call SetDisp()
    End Sub
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        iPage = iPage + 1
        ' The last reachable page is PAGE_MAX - 1, which is 2.
        If iPage > PAGE_MAX - 1 Then iPage = PAGE_MAX - 1
        Call SetDisp()
    End Sub

    'ウインドウリサイズ対応
    Protected Overrides Sub WndProc(ByRef m As Windows.Forms.Message)
        Select Case m.Msg
            Case WM_SIZING
                ' The rectangle is copied out, adjusted, then written back at the end so Windows
                ' uses the corrected bounds.
                Dim rc As RECT = CType(Marshal.PtrToStructure(m.LParam, GetType(RECT)), RECT)
                Dim newWidth As Integer = rc.right - rc.left
                Dim newHeight As Integer = rc.bottom - rc.top
                Select Case m.WParam.ToInt32
                    Case WMSZ_LEFT, WMSZ_RIGHT
                        ' Dragging a side edge derives height from width. Example: a 800x600
                        ' design dragged to width 1000 sets height 600*1000/800 = 750.
                        rc.bottom = rc.top + formHeight * newWidth / formWidth
                        Exit Select
                    Case WMSZ_TOP, WMSZ_BOTTOM
                        ' Dragging the top or bottom edge derives width from height and keeps the
                        ' left edge fixed.
                        rc.right = rc.left + formWidth * newHeight / formHeight
                        Exit Select
                    Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
                        ' For left-side corners, height drives the size and the left edge moves,
                        ' so the right edge stays put.
                        rc.left = rc.right - formWidth * newHeight / formHeight
                        Exit Select
                    Case WMSZ_TOPRIGHT
                        ' For the top-right corner, width drives the size and the top edge moves.
                        rc.top = rc.bottom - formHeight * newWidth / formWidth
                        Exit Select
                    Case WMSZ_BOTTOMRIGHT
                        rc.bottom = rc.top + formHeight * newWidth / formWidth
                        Exit Select
                End Select
                'ウインドウサイズ上下限制御
                formLimit(rc)
                ' fDeleteOld is False because RECT holds only integers.
                Marshal.StructureToPtr(rc, m.LParam, False)

            Case WM_DISPLAYCHANGE
                ' After a display change the form is only shrunk into the working area, without
                ' keeping the aspect ratio.
                If Windows.Forms.SystemInformation.WorkingArea.Width < Me.Width Then
                    Me.Width = Windows.Forms.SystemInformation.WorkingArea.Width
                End If
                If Windows.Forms.SystemInformation.WorkingArea.Height < Me.Height Then
                    Me.Height = Windows.Forms.SystemInformation.WorkingArea.Height
                End If
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Height is clamped first, then width, and each step recomputes the other side from the design
    ''' ratio. Example: 800x600 design, working height 1000, dragged height 1200: bottom becomes
    ''' top+1000 and width 800*1000/600 = 1333.
    ''' </summary>
    Public Sub formLimit(ByRef rc As RECT)
        Dim scrH As Integer
        Dim scrW As Integer
        scrH = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
        scrW = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
        'ウインドウ上下限制御
        If scrH < rc.bottom - rc.top Then
            rc.bottom = scrH + rc.top
            rc.right = rc.left + formWidth * (rc.bottom - rc.top) / formHeight
        End If
        ' Runs after the height check, so a width enlarged by that step is clamped again.
        If scrW < rc.right - rc.left Then
            rc.right = scrW + rc.left
            rc.bottom = rc.top + formHeight * (rc.right - rc.left) / formWidth
        End If
    End Sub

    '---------------------------------------------------------------
    '   文字列を表示する
    '---------------------------------------------------------------
    Private Function StrInit() As Short
        '****** 文字列設定 ***********************************************
        frmTroubleStr(1) = GetStrTbl("frmTroubleStr(1)")
        ' These two templates are formatted with sSelType by MakeStr in ReadTroubleDefFile.
        frmTroubleStr(2) = GetStrTbl("frmTroubleStr(2)")
        lblStep.Text = GetStrTbl("frmTroubleShooting.lblStep")
        lblDetect.Text = GetStrTbl("frmTroubleShooting.lblDetect")
        lblCause.Text = GetStrTbl("frmTroubleShooting.lblCause")
        lblName.Text = GetStrTbl("frmTroubleShooting.lblName")
    End Function

    Private Sub frmTroubleShooting_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If IsNothing(_form_resize) = False Then
            'フォームの拡大、縮小
            _form_resize._resize()
        End If
    End Sub

    Private Sub frmTroubleShooting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'INIファイルへウィンドウサイズを保存
        prof.WriteValue("user", "ifrmTroubleShootingWidth", Me.Width)
        ' Sizes are saved before the reset below, so the INI file keeps the user's size.
        prof.WriteValue("user", "ifrmTroubleShootingHeight", Me.Height)
        '狂い幅を打ち消す
        Me.Width = formWidth
        ' Returns the instance to the design size captured in Load.
        Me.Height = formHeight
    End Sub
    'ウインドウリサイズ対応ここまで
End Class
