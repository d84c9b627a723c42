' A modal dialog for entering one integer parameter within a range, with optional display scaling.
' The caller invokes Initialize or InitializeMulti, which fill the labels and text box and then
' block in ShowDialog. When that returns, the caller reads miState (1 for Set, 2 for Cancel) and
' mlValue. Values are kept unscaled but shown multiplied by mdMulti, and CheckInputValue divides
' the typed number back before checking the range. Load runs StrInit, which supplies the captions
' and the warning texts that the check needs.
Option Strict Off
Option Explicit On
Friend Class frmDataInputDlg
    Inherits System.Windows.Forms.Form
    '=======================================================================
    '機能  :パラメータ入力
    '
    '引数  :iGrp     I  :グループ番号
    '      :iNum     I  :パラメータ番号
    '      :sName    I  :表示名称
    '      :iMin     I  :最小値
    '      :iMax     I  :最大値
    '      :dMulti   I  :倍数
    '      :sUnit    I  :単位
    '      :sHelp    I  :表示説明文
    '      :iValue   I  :表示デフォルト値
    '=======================================================================

    Public miState As Short      '盤面の状態
    ''' <summary>
    ''' Unscaled result of the last CheckInputValue. It is Integer.MinValue after a failed check,
    ''' even though miState is left unchanged then.
    ''' </summary>
    Public mlValue As Integer    '設定値
    Public mlMin As Integer      '下限
    Public mlMax As Integer      '上限

    ''' <summary>
    ''' Display scale: Initialize forces it to 1, while InitializeMulti takes the caller's factor.
    ''' </summary>
    Public mdMulti As Double     '表示倍数

    ''' <summary>
    ''' Only slots 1 (conversion warning) and 2 (range warning template) are used; StrInit fills
    ''' them.
    ''' </summary>
    Private frmDataInputDlgStr(100) As String




#Region "Dialogの表示"

#Region "DialogのInitialize"
    Public Function Initialize(ByVal iGrp As Short, ByVal iNum As Short, ByRef sName As String, ByVal iMin As Integer, ByVal iMax As Integer, ByRef dMulti As Double, ByRef sUnit As String, ByRef sHelp As String, ByVal iValue As Integer) As Integer
        mlMin = iMin
        mlMax = iMax
        ' The dMulti argument is ignored here, so the input is taken unscaled.
        mdMulti = 1

        '名称
        lblName.Text = sName

        'グループ番号、パラメータ番号の設定
        lblGrp.Text = "G" & Strings.Right("0" & iGrp, 2)
        ' Zero-pads to two digits: 5 gives "P05" and 12 gives "P12".
        lblNum.Text = "P" & Strings.Right("0" & iNum, 2)

        '最小・最大値の設定
        lblMin.Text = iMin & " "
        lblMax.Text = iMax & " "

        '単位の設定
        lblUnit.Text = sUnit

        '説明文の設定
        txtHelp.Text = sHelp

        'デフォルト値の設定
        txtValue.Text = iValue
        txtValue.SelectionStart = 0
        ' Selecting the whole default text makes the first keystroke replace it.
        txtValue.SelectionLength = Len(txtValue.Text)

        '表示
        Me.ShowDialog()
    End Function

    Public Function InitializeMulti(ByVal sGrp As String, ByVal iNum As Short, ByRef sName As String, ByVal iMin As Integer, ByVal iMax As Integer, ByRef dMulti As Double, ByRef sUnit As String, ByRef sHelp As String, ByVal iValue As Integer) As Integer
        mlMin = iMin
        mlMax = iMax
        mdMulti = dMulti

        '名称
        lblName.Text = sName

        'グループ番号、パラメータ番号の設定
        lblGrp.Text = sGrp
        lblNum.Text = Strings.Right("0" & iNum, 2)

        '最小・最大値の設定
        lblMin.Text = iMin * dMulti & " "
        ' Bounds are shown scaled: iMin 10 with dMulti 0.1 displays "1 ".
        lblMax.Text = iMax * dMulti & " "
        ' Shows the factor itself, which is the displayed size of one stored unit.
        lblInputMin.Text = dMulti & " "

        '単位の設定
        lblUnit.Text = sUnit

        '説明文の設定
        txtHelp.Text = sHelp

        'デフォルト値の設定
        txtValue.Text = CStr(iValue * dMulti)
        txtValue.SelectionStart = 0
        txtValue.SelectionLength = Len(txtValue.Text)

        '表示
        Me.ShowDialog()
    End Function
#End Region

#Region "Dialog上のボタンの動作"
    '設定ボタンの動作
    Private Sub cmdSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSet.Click
        ' The dialog closes only on a valid value; after a warning it stays open with miState
        ' untouched.
        txtValue.Focus()
        mlValue = CheckInputValue()
        If mlValue <> Integer.MinValue Then
            miState = 1
            Me.Close()
        End If

    End Sub

    'キャンセルボタンの動作
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        txtValue.Focus()
        ' Cancel marks state 2 and leaves mlValue as it was.
        miState = 2
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns the unscaled value, or Integer.MinValue after showing a warning. Non-numeric text
    ''' fails the late-bound conversion to Double and is caught by On Error at ErrorDef. A quotient
    ''' too large for Integer, including one from dividing by a zero scale, lands there too.
    ''' </summary>
    Function CheckInputValue() As Integer
        Dim dWkValue As Double
        Dim lWkValue As Integer
        Dim sStr As String

        On Error GoTo ErrorDef

        dWkValue = txtValue.Text

        ' Assigning the Double to Integer rounds half to even: with mdMulti 0.1, input "2.5" gives
        ' 25; with mdMulti 1, input "2.5" gives 2 and "3.5" gives 4. The range test uses this
        ' rounded, unscaled value.
        lWkValue = dWkValue / mdMulti
        '範囲チェック
        If lWkValue > mlMax Or lWkValue < mlMin Then
            GoTo RangeDef
        End If

        CheckInputValue = lWkValue
        Exit Function

ErrorDef:   'キャストエラーが生じた場合
        Call CommonLib.MsgWarning(frmDataInputDlgStr(1))
        CheckInputValue = Integer.MinValue
        Exit Function

RangeDef:   '設定範囲から外れている場合
        ' Fills the range template with the scaled bound texts the user sees, so the message
        ' matches the dialog.
        sStr = CommonLib.MakeStr(frmDataInputDlgStr(2), lblMin.Text, lblMax.Text)
        Call CommonLib.MsgWarning(sStr)
        CheckInputValue = Integer.MinValue
        Exit Function
    End Function
#End Region

#Region "Windowイベント"
    Private Sub frmDataInputDlg_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
#End Region

#Region "設定後Enterキーダウンによる実行"
    Private Sub txtValue_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtValue.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter in the text box runs the same validation and close path as the Set button.
        If KeyCode = System.Windows.Forms.Keys.Enter Then cmdSet_Click(cmdSet, New System.EventArgs())
    End Sub
#End Region

    ''' <summary>
    ''' Looks up every caption and tooltip from the string table by key. It must run before
    ''' CheckInputValue can warn, because the warning texts are empty until it does.
    ''' </summary>
    Public Function StrInit() As Short
        Me.Text = CommonLib.GetStrTbl("frmDataInputDlg.Caption")
        cmdCancel.Text = CommonLib.GetStrTbl("frmDataInputDlg.cmdCancel.Caption")
        cmdSet.Text = CommonLib.GetStrTbl("frmDataInputDlg.cmdSet.Caption")
        Frame1.Text = CommonLib.GetStrTbl("frmDataInputDlg.Frame1.Caption")
        Label1.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label1.Caption")
        Label9.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label9.Caption")
        Label7.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label7.Caption")
        Label4.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label4.Caption")
        Label5.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label5.Caption")
        Label3.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label3.Caption")
        Label6.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label6.Caption")
        Label10.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label10.Caption")
        Label2.Text = CommonLib.GetStrTbl("frmDataInputDlg.Label2.Caption")

        frmDataInputDlgStr(1) = CommonLib.GetStrTbl("frmDataInputDlgStr(1)")
        frmDataInputDlgStr(2) = CommonLib.GetStrTbl("frmDataInputDlgStr(2)")
        ToolTip1.SetToolTip(cmdCancel, CommonLib.GetStrTblTip("frmDataInputDlg.cmdCancel.tooltiptext"))
        ToolTip1.SetToolTip(cmdSet, CommonLib.GetStrTblTip("frmDataInputDlg.cmdSet.tooltiptext"))
        ToolTip1.SetToolTip(lblGrp, CommonLib.GetStrTblTip("frmDataInputDlg.lblGrp.tooltiptext"))
        ToolTip1.SetToolTip(lblNum, CommonLib.GetStrTblTip("frmDataInputDlg.lblNum.tooltiptext"))
        ToolTip1.SetToolTip(lblInputMin, CommonLib.GetStrTblTip("frmDataInputDlg.lblInputMin.tooltiptext"))
        ToolTip1.SetToolTip(lblMin, CommonLib.GetStrTblTip("frmDataInputDlg.lblMin.tooltiptext"))
        ToolTip1.SetToolTip(lblMax, CommonLib.GetStrTblTip("frmDataInputDlg.lblMax.tooltiptext"))
        ToolTip1.SetToolTip(lblUnit, CommonLib.GetStrTblTip("frmDataInputDlg.lblUnit.tooltiptext"))
        ToolTip1.SetToolTip(lblName, CommonLib.GetStrTblTip("frmDataInputDlg.lblName.tooltiptext"))
        ToolTip1.SetToolTip(txtValue, CommonLib.GetStrTblTip("frmDataInputDlg.txtValue.tooltiptext"))
    End Function

    ''' <summary>
    ''' Load fires inside ShowDialog, after Initialize has filled the value labels; StrInit only
    ''' sets static captions, so those values survive.
    ''' </summary>
    Private Sub frmDataInputDlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'テキスト設定
        Call StrInit()
    End Sub
#End Region

End Class
