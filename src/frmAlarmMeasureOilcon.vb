Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Alarm waveform (frmMain.cmdAlarmMeasure, super user only). On opening it reads the unit's type
''' (over VLC from the alarm-measure frames the unit sends, else the unit information over the
''' port) and lists the channels that the alarm-measure definition file of that type names. The
''' records are read and saved by frmAlarm's alarm measurement data read (CSV or Excel). frmMain is
''' hidden while it is open.
''' </summary>
Partial Friend Class frmAlarmMeasureOilcon
    Inherits System.Windows.Forms.Form

    Private Const INI_FILE_NAME As String = ".\HybridWin.ini"

    Dim prof As New Profile
    Dim cVlc As New clsCommVlc
    Dim cMDI As New clsMeaDataInfo

    Private Sub frmAlarmMeasureOilcon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        If prof.SetFilePath(My.Application.Info.DirectoryPath + INI_FILE_NAME) = False Then
            MsgFatalError(GetStrTbl("frmAlarmStr(41)"))
        End If

        Call StrInit()

        frmMain.Visible = False

        'Excelがない時はCSVのみ
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then
            _optExcel_0.Checked = True
            _optExcel_1.Enabled = False
        End If

        Me.Enabled = False     'ユニット読込み中は操作禁止
        Call ReadUnitType()
        Call ReadDefFile(prof.ReadValue("VlcAlarmMeaDefFile", "sVlcAlarmMeaDefFile" & VB.Left(gsCrRomType, 4)))
        Me.Enabled = True

    End Sub

    Private Sub frmAlarmMeasureOilcon_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Visible = True
    End Sub

    Private Sub StrInit()
        Me.Text = GetStrTbl("frmMain.cmdAlarmMeasure.Caption")
        Me.frmChannel.Text = GetStrTbl("frmAlarmMeasureOilcon.frmChannel.Caption")
        Me.framMeaData.Text = GetStrTbl("frmAlarm.framMeaData.Text")
        Me.cmdReadMeaData.Text = GetStrTbl("frmAlarm.cmdReadMeaData.Caption")
        Me.frameFile.Text = GetStrTbl("frmAlarm.frameFile.Text")
    End Sub

    ''' <summary>
    ''' The unit's type: in VLC mode from the frames the unit sends while its send button is held
    ''' (readProductForAlarmMeasure: the AKZ units by their alarm-measure frames 6-15, the others by
    ''' their identification words), else from the unit information over the port.
    ''' </summary>
    Private Sub ReadUnitType()
        Dim iFtype As Integer

        If gbVlcMode Then
            If cVlc.OpenPort(gComPort) = False Then Exit Sub
            MsgInfomation(GetStrTbl("frmAlarmStr(70)"))
            gWaitDlg.Initialize(GetStrTbl("frmAlarmStr(1)"), 10)
            Do Until cVlc.readProductForAlarmMeasure(iFtype)
                If gWaitDlg.miState <> 0 Then Exit Do
                Application.DoEvents()
            Loop
            cVlc.VlcSetCommType(iFtype)
            gWaitDlg.CloseEx()
            cVlc.ClosePort()
        Else
            CommHyb.getUnitInfo()
        End If
    End Sub

    ''' <summary>
    ''' Lists the channels of the alarm-measure definition file (VLC\AlarmMeasure\language, read as
    ''' the start-up check reads it). A type that the profile names no file for has no channels.
    ''' </summary>
    Private Sub ReadDefFile(ByVal sFileName As String)
        Dim iNum() As Short, sName() As String, dMul() As Double, iSpe() As Short
        Dim iNumRelate() As Short, iScale() As Short, sUnit() As String, iItems As Short
        Dim sLang As String
        Dim i As Integer

        If prof.ReadValue("user", "LanguageSetting") = "1" Then sLang = "Japanese" Else sLang = "English"
        cMDI.ReadFileScaleDirect(My.Application.Info.DirectoryPath & "\VLC\AlarmMeasure\" & sLang & "\" & sFileName, giSuperUser)
        cMDI.getMeaDataInfo(iNum, sName, dMul, iSpe, iNumRelate, iScale, sUnit, iItems)

        lstChannel.Items.Clear()
        For i = 0 To iItems - 1
            lstChannel.Items.Add(sName(i) & " [" & sUnit(i) & "]")
        Next
    End Sub

    ''' <summary>
    ''' frmAlarm's alarm measurement data read, to one Excel sheet or one CSV file per record. Over
    ''' the port the unit's alarm measurement is then started again (MA1), as after a measurement of
    ''' frmMeasure.
    ''' </summary>
    Private Sub cmdReadMeaData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReadMeaData.Click
        Me.Enabled = False

        Using cAlarm As New frmAlarm
            cAlarm.ReadMeaData(_optExcel_1.Checked)
        End Using

        If Not gbVlcMode Then
            CommHyb.CommSetAlarmMeaStart()
            frmCommu.comClose()
        End If

        Me.Enabled = True
        Me.Activate()
    End Sub

End Class
