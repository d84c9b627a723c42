Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMeaContinuous
    Inherits System.Windows.Forms.Form

    ' Height of the scale labels and row step of the trigger and scale panels (designer).
    Private Const SCALE_V_NUM As Integer = 16
    ' Width of the spare text boxes and step of the time and full-scale scroll bars (designer).
    Private Const CHART_X_EMPTY_BUNBO As Integer = 100

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdRCV As System.Windows.Forms.Button
    Public WithEvents _lblParaNo_20 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_21 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_22 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_23 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_24 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_25 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_26 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_27 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_28 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_29 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_20 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_21 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_22 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_23 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_24 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_25 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_26 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_27 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_28 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_29 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_20 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_21 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_22 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_23 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_24 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_25 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_26 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_27 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_28 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_29 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_30 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_31 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_32 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_33 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_34 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_35 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_36 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_37 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_38 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_39 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_30 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_31 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_32 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_33 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_34 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_35 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_36 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_37 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_38 As System.Windows.Forms.Label
    Public WithEvents _lblParaName_39 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_30 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_31 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_32 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_33 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_34 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_35 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_36 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_37 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_38 As System.Windows.Forms.Label
    Public WithEvents _lblParaVal_39 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_0 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_1 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_2 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_3 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_4 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_5 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_6 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_7 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_8 As System.Windows.Forms.Label
    Public WithEvents _lblParaNo_9 As System.Windows.Forms.Label
    Public WithEvents chkZoomRangeSel As System.Windows.Forms.CheckBox
    Public WithEvents grpZoomV2 As System.Windows.Forms.GroupBox
    Public WithEvents btnZoomOutV2 As System.Windows.Forms.Button
    Public WithEvents btnZoomInV2 As System.Windows.Forms.Button
    Public WithEvents btnScreenCopy As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents grpCopy As System.Windows.Forms.GroupBox
    Public WithEvents cmdEnd As System.Windows.Forms.Button
    Public WithEvents grpErrDisp As System.Windows.Forms.GroupBox
    Public WithEvents _optErrDisp_Num As System.Windows.Forms.RadioButton
    Public WithEvents _optErrDisp_Cont As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
