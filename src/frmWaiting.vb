Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Friend Class frmWaiting
	Inherits System.Windows.Forms.Form
	'データ処理中 フォーム

    Public miState As Short
    Public mlRate As Integer
    Public comTimer As Short
    Dim frmWaitingStr(100) As String

    '---------------------------------------------------------------------------
    'メルマガ達：データ処理中画面初期化
    '---------------------------------------------------------------------------
    Public Function Initialize(ByRef sMsg As String, ByVal lRate As Integer) As Integer

        '状態初期化
        miState = 0
        'プログレスバー初期化
        Me.prgBar.Value = 0
        'プログレスレートセット
        mlRate = lRate
        '描画
        Me.Show()
        '表示文字列
        Me.lblMsg.Text = sMsg
        '進捗率初期化
        Me.lblParcent.Text = "0%"
        '外部からのキャンセルボタン取得　０は停止
        Me.Timer1.Enabled = True
        'VBのイベント処理（再描画など）


        System.Windows.Forms.Application.DoEvents()

    End Function

    '---------------------------------------------------------------------------
    'メルマガ達：プログレスバーセット
    '---------------------------------------------------------------------------
    Public Function SetProgress(ByVal lValue As Integer) As Short
        ' lValue must not be negative and mlRate must not be zero. "/" divides as Double and
        ' rounds to even, so 3 of 8 gives 37.5, shown as 38%.
        Dim iPar As Integer

        '進捗実数　処理数/レート*100
        iPar = (100 * lValue) / mlRate
        'ＭＡＸを超えたら100に
        If iPar > 100 Then iPar = 100
        'プログレスバー値セット
        Me.prgBar.Value = iPar
        '進捗率セット
        Me.lblParcent.Text = prgBar.Value & "%"
        'VBのイベント処理（再描画など）
        System.Windows.Forms.Application.DoEvents()


    End Function

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Cancel does not close the form; the caller must watch for state 1 while SetProgress
        ' pumps events.
        miState = 1
        Call MsgWarning(frmWaitingStr(1))

    End Sub

    Private Sub frmWaiting_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The form has no close box; a close by the user (Alt+F4) acts like the cancel button and
        ' keeps the form, which is shown again for the next wait.
        If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            eventArgs.Cancel = True
            If miState = 0 Then
                miState = 1
                Call MsgWarning(frmWaitingStr(1))
            End If
        End If

    End Sub

    ''' <summary>
    ''' A close by the user is turned into a cancel in FormClosing, and CloseEx only hides the form
    ''' (miState stays 2), so this handler runs only when the program itself closes the form.
    ''' </summary>
    Private Sub frmWaiting_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        '外部からのキャンセルボタン
        Me.Timer1.Enabled = False
        ' A state of 0 means neither cancel nor CloseEx happened, so the completion message is
        ' shown; otherwise the state is reset to 0.
        If miState = 0 Then
            '処理完了
            Call MsgWarning(MakeStr(frmWaitingStr(2), 0, 0))
        Else
            '中断にて処理停止    
            miState = 0
        End If

    End Sub

    '---------------------------------------------------------------------------
    'メルマガ達：独自クローズメソッド
    '---------------------------------------------------------------------------
    Public Function CloseEx() As Short
        'タイマー停止
        Me.Timer1.Enabled = False
        '終了状態にする
        miState = 2
        'キャンセルボタン可視
        Me.cmdCancel.Visible = True

        ' Hide keeps the form for reuse, which is why the cancel button is made visible again.
        Me.Hide()
    End Function

    '---------------------------------------------------------------------------
    'メルマガ達：待機用タイマー　秒単位
    '---------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        ' The count stops at zero and never goes negative.
        If comTimer > 0 Then
            comTimer = comTimer - 1
        End If
    End Sub

    '---------------------------------------------------------------------------
    'メルマガ達：文字列初期化
    '---------------------------------------------------------------------------
    Public Function StrInit() As Short

        Me.Text = GetStrTbl("frmWaiting.Caption")
        Me.cmdCancel.Text = GetStrTbl("frmWaiting.cmdCancel.Caption")
        frmWaitingStr(1) = GetStrTbl("frmWaitingStr(1)")
        frmWaitingStr(2) = GetStrTbl("frmWaitingStr(2)")


    End Function

    '---------------------------------------------------------------------------
    'メルマガ達：初期ロードイベント
    '---------------------------------------------------------------------------
    Private Sub frmWaiting_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Localized captions replace the designer texts before the first display.
        Call StrInit()

    End Sub

    '---------------------------------------------------------------------------
    'メルマガ達：中断ボタン表示
    '---------------------------------------------------------------------------
    Public Sub cmdCancelVisible(ByRef bVisible As Boolean)

        Me.cmdCancel.Visible = bVisible

    End Sub
End Class
