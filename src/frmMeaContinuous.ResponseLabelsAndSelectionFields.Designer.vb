Partial Class frmMeaContinuous
    Inherits System.Windows.Forms.Form

    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _lblTimeData_1 As System.Windows.Forms.Label
    Public WithEvents _lblVal_1 As System.Windows.Forms.Label
    Public WithEvents _lblTimeData_0 As System.Windows.Forms.Label
    Public WithEvents lblTimeTop As System.Windows.Forms.Label
    Public WithEvents _lblVal_0 As System.Windows.Forms.Label
    Public WithEvents lblDataCenter As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _SSTab3_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab3 As System.Windows.Forms.TabControl
    Public WithEvents tmrCom As System.Windows.Forms.Timer
    Public WithEvents _stbMain_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _stbMain_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _stbMain_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _stbMain_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents txtSelVal As System.Windows.Forms.TextBox
    Public WithEvents lblSelParaMean As System.Windows.Forms.Label
    Public WithEvents lblSelNo As System.Windows.Forms.Label
    Public WithEvents lblSelName As System.Windows.Forms.Label
    Public WithEvents lblSelection As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
