Option Strict Off
Option Explicit On

''' <summary>
''' Password entry of the user mode button (frmMain.cmdUserMode). frmMain is hidden while it is
''' open and reads the user level back from gbOneTimePassword and the profile (setUserMode).
''' </summary>
Friend Class frmUserMode
    Inherits System.Windows.Forms.Form

    Private frmUserModeStr(1) As String

    Private Sub frmUserMode_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = CommonLib.GetStrTbl("frmMain.cmdUserMode.Caption")
        cmdSet.Text = CommonLib.GetStrTbl("frmDataInputDlg.cmdSet.Caption")
        cmdCancel.Text = CommonLib.GetStrTbl("frmDataInputDlg.cmdCancel.Caption")
        frmUserModeStr(1) = CommonLib.GetStrTbl("frmMainStr(3)")   'パスワードエラー
    End Sub

    Private Sub cmdSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSet.Click
        ' No password is defined for this program, so no entry raises the user level.
        Call CommonLib.MsgWarning(frmUserModeStr(1))
        txtPassword.Text = ""
        txtPassword.Focus()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmUserMode_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Visible = True
    End Sub

End Class
