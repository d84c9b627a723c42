Partial Class frmMeasure
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで必要です。"
    Public WithEvents _linSelTrigDout_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _linFlowSel_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _linFlowSel_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _linFlowSel_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _lblDataNum_3 As System.Windows.Forms.Label
    Public WithEvents _lblDataNum_2 As System.Windows.Forms.Label
    Public WithEvents _lblDataNum_1 As System.Windows.Forms.Label
    Public WithEvents _lblDataNum_0 As System.Windows.Forms.Label
    Public WithEvents _lblMeaDataUnit_0 As System.Windows.Forms.Label
    Public WithEvents _lblMeaDataUnit_1 As System.Windows.Forms.Label
    Public WithEvents _lblMeaDataUnit_2 As System.Windows.Forms.Label
    Public WithEvents _lblMeaDataUnit_3 As System.Windows.Forms.Label
    Public WithEvents _lblValue_0 As System.Windows.Forms.Label
    Public WithEvents _lblValue_1 As System.Windows.Forms.Label
    Public WithEvents _lblValue_2 As System.Windows.Forms.Label
    Public WithEvents _lblValue_3 As System.Windows.Forms.Label
    Public WithEvents frmMeaData As System.Windows.Forms.GroupBox
    Public WithEvents lblMeaTotalTime As System.Windows.Forms.Label
    Public WithEvents lblSampling As System.Windows.Forms.Label
    Public WithEvents _Label4_2 As System.Windows.Forms.Label
    Public WithEvents lblMaxTime As System.Windows.Forms.Label
    Public WithEvents frmMea As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
#End Region
End Class
