Option Strict Off
Option Explicit On

''' <summary>
''' Alarm waveform of the oil-con units (frmMain.cmdAlarmMeasure, super user only).
''' </summary>
Friend Class frmAlarmMeasureOilcon
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.Name = "frmAlarmMeasureOilcon"
        Me.Text = CommonLib.GetStrTbl("frmMain.cmdAlarmMeasure.Caption")
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

End Class
