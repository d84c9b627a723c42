' Loads the form's localized captions and string tables, and manages the two graph cursors, the
' option-data selection and copying the graph to the clipboard. Cursor state lives in the shared
' tCursor array. The show and hide handlers change it and CursorReDraw repaints it. All three go
' through DrawCursor, which maps a cursor's user-scale position to pixels on a line shape. Cursor
' handlers disable the controls first and re-enable them at the end. After drawing, they refresh
' the readouts through CursorPosCalc. The option-data handler only acts once gbFlgInit is True,
' and it stores the measurement IDs before the trigger value is judged.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math

Partial Friend Class frmStrage
    Inherits System.Windows.Forms.Form

    '文字列の設定
    Private Sub StrInit()

        ' Each caption comes from GetStrGraph using a key built from the form and control name,
        ' mostly with a ".Caption" suffix.
        optTrigJouken(0).Text = GetStrGraph("frmStrage.optTrigJouken(0).Caption")
        optTrigJouken(1).Text = GetStrGraph("frmStrage.optTrigJouken(1).Caption")
        optTrigJouken(2).Text = GetStrGraph("frmStrage.optTrigJouken(2).Caption")

        lblTrigType.Text = GetStrGraph("frmStrage.lblTrigType.Caption")

        btnResetZoom.Text = GetStrGraph("frmStrage.btnResetZoom.Caption")
        btnFileRead.Text = GetStrGraph("frmStrage.btnFileRead.Caption")
        btnFileSave.Text = GetStrGraph("frmStrage.btnFileSave.Caption")
        frameTrig.Text = GetStrGraph("frmStrage.frameTrig.Caption")

        lblTrigCH.Text = GetStrGraph("frmStrage.lblTrigCH.Caption")
        lblTrigValue.Text = GetStrGraph("frmStrage.lblTrigValue.Caption")
        lblTrigCondition.Text = GetStrGraph("frmStrage.lblTrigCondition.Caption")
        lblPreTrig.Text = GetStrGraph("frmStrage.lblPreTrig.Caption")
        frameSamplie.Text = GetStrGraph("frmStrage.frameSamplie.Caption")
        lblSampleMode.Text = GetStrGraph("frmStrage.lblSampleMode.Caption")
        framSampleInterval.Text = GetStrGraph("frmStrage.framSampleInterval.Caption")
        btnSampleStart.Text = GetStrGraph("frmStrage.btnSampleStart.Caption")
        btnSampleStop.Text = GetStrGraph("frmStrage.btnSampleStop.Caption")
        lblState.Text = GetStrGraph("frmStrage.lblState.Caption")
        btnExit.Text = GetStrGraph("frmStrage.btnExit.Caption")
        btnCommStart.Text = GetStrGraph("frmStrage.btnCommStart.Caption")
        btnCommStop.Text = GetStrGraph("frmStrage.btnCommStop.Caption")

        lblTargetTempNow.Text = GetStrGraph("frmStrage.lblTargetTempNow.Caption")
        lblTargetAbs.Text = GetStrGraph("frmStrage.lblTargetAbs.Caption")

        ' These are tables rather than controls: the entries are filled here so that other code
        ' can pick a text by index.
        sSampleMode(0) = GetStrGraph("sSampleMode(0)")
        sSampleMode(1) = GetStrGraph("sSampleMode(1)")
        sSampleMode(2) = GetStrGraph("sSampleMode(2)")
        sSampleMode(3) = GetStrGraph("sSampleMode(3)")
        sSampleMode(4) = GetStrGraph("sSampleMode(4)")

        btnGraphClr.Text = GetStrGraph("frmStrage.btnGraphClr.Caption")
        framCursor.Text = GetStrGraph("frmStrage.framCursor.Caption")
        lblFileInfo.Text = GetStrGraph("frmStrage.lblFileInfo")
        lblZoomX.Text = GetStrGraph("frmStrage.lblZoomX")
        lblZoomY.Text = GetStrGraph("frmStrage.lblZoomY")

        slblSamplingStat(0) = GetStrGraph("slblSamplingStat(0)")
        slblSamplingStat(1) = GetStrGraph("slblSamplingStat(1)")
        slblSamplingStat(2) = GetStrGraph("slblSamplingStat(2)")
        slblSamplingStat(3) = GetStrGraph("slblSamplingStat(3)")
        slblSamplingStat(4) = GetStrGraph("slblSamplingStat(4)")
        slblSamplingStat(5) = GetStrGraph("slblSamplingStat(5)")

        btnSetFolder.Text = GetStrGraph("frmStrage.btnSetFolder.Caption")
        lblSaveFileName.Text = GetStrGraph("frmStrage.lblSaveFileName.Caption")
        lblSaveFileFolder.Text = GetStrGraph("frmStrage.lblSaveFileFolder.Caption")
        framDriveSetting.Text = GetStrGraph("frmStrage.framDriveSetting.Caption")
        framMeasure.Text = GetStrGraph("frmStrage.framMeasure")

        ' frmStrageStr is filled from index 1 through 45, and index 0 is never assigned here.
        frmStrageStr(1) = GetStrGraph("frmStrageStr(1)")
        frmStrageStr(2) = GetStrGraph("frmStrageStr(2)")
        frmStrageStr(3) = GetStrGraph("frmStrageStr(3)")
        frmStrageStr(4) = GetStrGraph("frmStrageStr(4)")
        frmStrageStr(5) = GetStrGraph("frmStrageStr(5)")
        frmStrageStr(6) = GetStrGraph("frmStrageStr(6)")
        frmStrageStr(7) = GetStrGraph("frmStrageStr(7)")
        frmStrageStr(8) = GetStrGraph("frmStrageStr(8)")
        frmStrageStr(9) = GetStrGraph("frmStrageStr(9)")
        frmStrageStr(10) = GetStrGraph("frmStrageStr(10)")

        frmStrageStr(11) = GetStrGraph("frmStrageStr(11)")
        frmStrageStr(12) = GetStrGraph("frmStrageStr(12)")
        frmStrageStr(13) = GetStrGraph("frmStrageStr(13)")
        frmStrageStr(14) = GetStrGraph("frmStrageStr(14)")
        frmStrageStr(15) = GetStrGraph("frmStrageStr(15)")
        frmStrageStr(16) = GetStrGraph("frmStrageStr(16)")
        frmStrageStr(17) = GetStrGraph("frmStrageStr(17)")
        frmStrageStr(18) = GetStrGraph("frmStrageStr(18)")
        frmStrageStr(19) = GetStrGraph("frmStrageStr(19)")
        frmStrageStr(20) = GetStrGraph("frmStrageStr(20)")
        frmStrageStr(21) = GetStrGraph("frmStrageStr(21)")
        frmStrageStr(22) = GetStrGraph("frmStrageStr(22)")
        frmStrageStr(23) = GetStrGraph("frmStrageStr(23)")
        frmStrageStr(24) = GetStrGraph("frmStrageStr(24)")
        frmStrageStr(25) = GetStrGraph("frmStrageStr(25)")

        frmStrageStr(26) = GetStrGraph("frmStrageStr(26)")
        frmStrageStr(27) = GetStrGraph("frmStrageStr(27)")
        frmStrageStr(28) = GetStrGraph("frmStrageStr(28)")
        frmStrageStr(29) = GetStrGraph("frmStrageStr(29)")
        frmStrageStr(30) = GetStrGraph("frmStrageStr(30)")
        frmStrageStr(31) = GetStrGraph("frmStrageStr(31)")
        frmStrageStr(32) = GetStrGraph("frmStrageStr(32)")
        frmStrageStr(33) = GetStrGraph("frmStrageStr(33)")
        frmStrageStr(34) = GetStrGraph("frmStrageStr(34)")
        frmStrageStr(35) = GetStrGraph("frmStrageStr(35)")
        frmStrageStr(36) = GetStrGraph("frmStrageStr(36)")
        frmStrageStr(37) = GetStrGraph("frmStrageStr(37)")
        frmStrageStr(38) = GetStrGraph("frmStrageStr(38)")
        frmStrageStr(39) = GetStrGraph("frmStrageStr(39)")
        frmStrageStr(40) = GetStrGraph("frmStrageStr(40)")
        frmStrageStr(41) = GetStrGraph("frmStrageStr(41)")
        frmStrageStr(42) = GetStrGraph("frmStrageStr(42)")
        frmStrageStr(43) = GetStrGraph("frmStrageStr(43)")
        frmStrageStr(44) = GetStrGraph("frmStrageStr(44)")
        frmStrageStr(45) = GetStrGraph("frmStrageStr(45)")

        sDriveModeAkz(0) = GetStrGraph("sDriveModeAkz(0)")
        sDriveModeAkz(1) = GetStrGraph("sDriveModeAkz(1)")
        sDriveModeAkz(2) = GetStrGraph("sDriveModeAkz(2)")
        sDriveModeAkz(3) = GetStrGraph("sDriveModeAkz(3)")
        sDriveModeAkz(4) = GetStrGraph("sDriveModeAkz(4)")
        sDriveModeAkz(5) = GetStrGraph("sDriveModeAkz(5)")
        sDriveModeAkz(6) = GetStrGraph("sDriveModeAkz(6)")
        sDriveModeAkz(7) = GetStrGraph("sDriveModeAkz(7)")
        sDriveModeAkz(8) = GetStrGraph("sDriveModeAkz(8)")
        sDriveModeAkz(9) = GetStrGraph("sDriveModeAkz(9)")

        ' Indexes 100 to 109 reuse the keys of indexes 0 to 9, so a mode number with 100 added
        ' shows the same text as the base mode.
        sDriveModeAkz(100) = GetStrGraph("sDriveModeAkz(0)")
        sDriveModeAkz(101) = GetStrGraph("sDriveModeAkz(1)")
        sDriveModeAkz(102) = GetStrGraph("sDriveModeAkz(2)")
        sDriveModeAkz(103) = GetStrGraph("sDriveModeAkz(3)")
        sDriveModeAkz(104) = GetStrGraph("sDriveModeAkz(4)")
        sDriveModeAkz(105) = GetStrGraph("sDriveModeAkz(5)")
        sDriveModeAkz(106) = GetStrGraph("sDriveModeAkz(6)")
        sDriveModeAkz(107) = GetStrGraph("sDriveModeAkz(7)")
        sDriveModeAkz(108) = GetStrGraph("sDriveModeAkz(8)")
        sDriveModeAkz(109) = GetStrGraph("sDriveModeAkz(9)")

        sDriveModeAkzJ(0) = GetStrGraph("sDriveModeAkzj(0)")
        sDriveModeAkzJ(1) = GetStrGraph("sDriveModeAkzj(1)")
        sDriveModeAkzJ(2) = GetStrGraph("sDriveModeAkzj(2)")
        sDriveModeAkzJ(3) = GetStrGraph("sDriveModeAkzj(3)")
        sDriveModeAkzJ(4) = GetStrGraph("sDriveModeAkzj(4)")
        sDriveModeAkzJ(5) = GetStrGraph("sDriveModeAkzj(5)")
        sDriveModeAkzJ(6) = GetStrGraph("sDriveModeAkzj(6)")
        sDriveModeAkzJ(7) = GetStrGraph("sDriveModeAkzj(7)")
        sDriveModeAkzJ(8) = GetStrGraph("sDriveModeAkzj(8)")
        sDriveModeAkzJ(9) = GetStrGraph("sDriveModeAkzj(9)")

        ' Same offset-by-100 mirroring as sDriveModeAkz, using the lowercase "j" keys.
        sDriveModeAkzJ(100) = GetStrGraph("sDriveModeAkzj(0)")
        sDriveModeAkzJ(101) = GetStrGraph("sDriveModeAkzj(1)")
        sDriveModeAkzJ(102) = GetStrGraph("sDriveModeAkzj(2)")
        sDriveModeAkzJ(103) = GetStrGraph("sDriveModeAkzj(3)")
        sDriveModeAkzJ(104) = GetStrGraph("sDriveModeAkzj(4)")
        sDriveModeAkzJ(105) = GetStrGraph("sDriveModeAkzj(5)")
        sDriveModeAkzJ(106) = GetStrGraph("sDriveModeAkzj(6)")
        sDriveModeAkzJ(107) = GetStrGraph("sDriveModeAkzj(7)")
        sDriveModeAkzJ(108) = GetStrGraph("sDriveModeAkzj(8)")
        sDriveModeAkzJ(109) = GetStrGraph("sDriveModeAkzj(9)")

        btnCopy.Text = GetStrGraph("frmStrage.btnCopy.Caption")
        optCursorKind(0).Text = GetStrGraph("frmStrage.optCursorKind(0).Caption")
        optCursorKind(1).Text = GetStrGraph("frmStrage.optCursorKind(1).Caption")

        framGraph.Text = GetStrGraph("frmStrage.framGraph.Caption")
        frameFile.Text = GetStrGraph("frmStrage.frameFile")
        btnRedraw.Text = GetStrGraph("frmStrage.btnRedraw.Caption")
        framDrive.Text = GetStrGraph("frmStrage.framDrive.Caption")
        framMoni.Text = GetStrGraph("frmStrage.framMoni.Caption")
        framSpe.Text = GetStrGraph("frmStrage.framSpe.Caption")
        lblTargetTemp.Text = GetStrGraph("frmStrage.lblTargetTemp.Caption")
        btnSetDrive.Text = GetStrGraph("frmStrage.btnSetDrive.Caption")
        lblDriveName.Text = GetStrGraph("frmStrage.lblDriveName.Caption")
        lblAlarmName.Text = GetStrGraph("frmStrage.lblAlarmName.Caption")
        lblSetDrive.Text = GetStrGraph("frmStrage.lblSetDrive.Caption")
        frmSaveFile.Text = GetStrGraph("frmStrage.frmSaveFile.Caption")
        lblCountName.Text = GetStrGraph("frmStrage.lblCountName.Caption")

    End Sub

    Public Sub SetPVMax()


    End Sub

    Private Sub btnCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCopy.Click
        Dim sRate As Single
        Dim sTemp As Single
        Dim iWidth As Short
        With picTemp_ctrl
            ' The part of the graph that Panel1 shows.
            picTemp.DrawImage(picGraph_ctrl.Image, picGraph_ctrl.Left, picGraph_ctrl.Top)
            ' The composed bitmap is shown in picTemp_ctrl and then put on the clipboard,
            ' replacing its previous contents.
            .Image = Bit_picTemp
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(.Image)
        End With
    End Sub
    ''' <summary>
    ''' Index is not used; both combos are read again whatever raised the event. Before gbFlgInit is
    ''' True the call does nothing, so combo changes made while the form is being set up are
    ''' ignored.
    ''' </summary>
    Private Sub cmbOptionData_Click(ByRef Index As Short)
        If gbFlgInit = True Then
            ' The IDs must be stored before JudgeTrigValue runs, so that it sees the newly
            ' selected data.
            SetOptionDataID()
            JudgeTrigValue()
        End If
    End Sub

    Private Sub SetOptionDataID()

        ' The ID is the item data of the selected entry, so it comes from the value attached to
        ' each combo item rather than from its position. Combo 0 feeds tMeaData(4) and combo 1
        ' feeds tMeaData(5).
        tMeaData(4).iID = VB6.GetItemData(cmbOptionData(0), cmbOptionData(0).SelectedIndex)
        tMeaData(5).iID = VB6.GetItemData(cmbOptionData(1), cmbOptionData(1).SelectedIndex)

    End Sub

    Private Sub btnCursorInvisible_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCursorInvisible.Click
        ' Controls are disabled with 3 before the cursors are erased and re-enabled with 0
        ' afterwards, the same order used when showing cursors.
        ' カーソル線を消去
        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)
        ' The third argument picks the cursor, so both cursor 0 and cursor 1 are erased.
        CursorClr(tCursor, True, 0)
        CursorClr(tCursor, True, 1)
        ' The A, B and B-A readouts are reset to 0 so that no stale values stay on screen after
        ' the cursors are gone.
        lblCursorA.Text = CStr(0)
        lblCursorB.Text = CStr(0)
        lblCursorB_A.Text = CStr(0)
        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)
        ' Focus goes back to the graph control rather than staying on the button.
        picGraph_ctrl.Focus()
    End Sub

    Private Sub btnCursorVisible_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCursorVisible.Click
        Dim i As Object
        Dim j As Short
        Dim sUnit As String

        ' カーソルの座標軸が変更されることを考慮
        SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, False)


        ' optCursorKind(0) stands for the Y axis and optCursorKind(1) for the X axis, as the loop
        ' below shows. The cursor is cleared when the chosen kind differs from the axis it is
        ' currently on, because the loop only places cursors whose bVisible is False.
        If (optCursorKind(0).Checked And tCursor(i).bXAxis) Or (optCursorKind(1).Checked And (tCursor(i).bXAxis = False)) Then
            CursorClr(tCursor, True, 0)
        End If

        ' Cursors that are already visible keep their axis and position. Only hidden ones are
        ' placed again.
        For i = 0 To 1
            If tCursor(i).bVisible = False Then
                tCursor(i).bXAxis = False
                If optCursorKind(1).Checked Then
                    tCursor(i).bXAxis = True
                End If

                ' Every unit label gets the same unit, so when both cursors are placed, the unit
                ' of the last one processed is shown.
                sUnit = CURSORUnitY
                If tCursor(i).bXAxis Then sUnit = CURSORUnitX
                For j = 0 To lblCursorUnit.UBound()
                    lblCursorUnit(j).Text = sUnit
                Next

                ' iNum picks which lineCursor or lineCursorY shape DrawCursor uses, so cursor i
                ' always owns shape i.
                tCursor(i).iNum = i
                tCursor(i).bVisible = True
                If tCursor(i).bXAxis Then
                    ' Cursors are spaced one and two CURSORInitPos steps past the X slider's
                    ' value, so they appear inside the scrolled view. CShort raises an overflow
                    ' error if the sum goes past 32767.
                    tCursor(i).iPos = CShort((CURSORInitPos * (i + 1)) + sldAxisX.Value)
                Else
                    ' Example: with sldAxisY at YSLDRInitPoint, cursors go to 300 and 600; 200
                    ' above it they go to 100 and 400.
                    tCursor(i).iPos = CShort((CURSORInitPos * (i + 1)) - (sldAxisY.Value - YSLDRInitPoint))
                End If

                DrawCursor(tCursor(i))
            End If
        Next

        ' CursorPosCalc runs once after both cursors are drawn, so the readouts reflect the final
        ' positions.
        CursorPosCalc()

        SetCtrlEnable(enumGraphCtrl.STATCommStart, True)
        picGraph_ctrl.Focus()
    End Sub

    ''' <summary>
    ''' Forces both cursors visible and redraws them at their stored axis and iPos without resetting
    ''' them. It suits a repaint after the graph has been redrawn.
    ''' </summary>
    Private Sub CursorReDraw()
        Dim i As Short

        For i = 0 To 1
            tCursor(i).bVisible = True
            DrawCursor(tCursor(i))
        Next

        CursorPosCalc()
    End Sub

    ''' <summary>
    ''' Cursors on the X axis are drawn as vertical lines (X1 = X2), and the others as horizontal
    ''' lines (Y1 = Y2). The shape comes from lineCursor or lineCursorY at index iNum, and the
    ''' colour is the cursor's OLE colour.
    ''' </summary>
    Private Sub DrawCursor(ByRef tpCursor As typCursor)
        Dim iTmp As Short
        With tpCursor
            If .bXAxis Then
                With lineCursor(.iNum)
                    .BorderColor = System.Drawing.ColorTranslator.FromOle(tpCursor.lColor)
                    .Visible = True
                    ' ToPixelsUserX maps the position from the user scale, which starts at
                    ' lpicGraph_lX1 and spans lpicGraph_Width, onto the control's pixel width.
                    .X1 = VB6.ToPixelsUserX(tpCursor.iPos, lpicGraph_lX1, lpicGraph_Width, picGraph_ctrl.Width)
                    .X2 = .X1
                End With
            Else
                With lineCursorY(.iNum)
                    .BorderColor = System.Drawing.ColorTranslator.FromOle(tpCursor.lColor)
                    .Visible = True
                    iTmp = tpCursor.iPos
                    ' The clamp only limits the drawn line; the stored iPos keeps any value below
                    ' CURSOROPosYLimitMin. Only the lower bound is enforced.
                    If iTmp < CURSOROPosYLimitMin Then iTmp = CURSOROPosYLimitMin
                    ' With lpicGraph_lY2 as the top and a negative height, the Y scale is flipped
                    ' so that larger values sit higher. For example, with lY2 = 1000, a height of
                    ' 1000 and a 500-pixel control, a value of 800 maps to (1000 - 800) * 500 /
                    ' 1000 = 100 pixels from the top.
                    .Y1 = VB6.ToPixelsUserY(iTmp, lpicGraph_lY2, -lpicGraph_Height, picGraph_ctrl.Height)
                    .Y2 = .Y1
                End With
            End If
            ' The information display is redrawn after each cursor, so placing two cursors redraws
            ' it twice.
            PicInfoDraw()
        End With
    End Sub
End Class
