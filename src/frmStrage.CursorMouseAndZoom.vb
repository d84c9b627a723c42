' Manages two measurement cursors on the graph picture, its scale grid and its X/Y zoom buttons,
' and also reads saved samples back from a file. The mouse handlers share iCursorMove: MouseDown
' grabs a visible cursor near the pointer, MouseMove drags it within the visible slider window and
' refreshes the A, B and B-A labels through CursorPosCalc and CalcCursorPos, and MouseUp or
' leaving the plot area (PicCursorColorInit) ends the drag. KeyDown steps the cursor last grabbed
' (iCursorKeyActive) and scrolls the sliders to keep it in view. Each zoom button disables the
' controls, runs ZoomXBtnProcessing or ZoomYBtnProcessing and then re-enables them. On the first
' zoom those routines save the scale combo index and slider, and ResetZoomBtnProcessing later
' restores them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmStrage
    Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------------
    '   機能:カーソルクリア処理
    '   引数:typCursor,bAllClr(すべてクリア),iNum(クリアするカーソル番号)
    '   備考:上記以外の場合は、終端に戻す処理を行う
    '---------------------------------------------------------------------------------
    Private Sub CursorClr(ByRef tpCursor() As typCursor, ByRef bAllClr As Boolean, ByRef iNum As Short)
        Dim iLoop As Short

        ' bDrawCursor stays True through the whole clear and the DrawCursorTrig redraw below, and
        ' is set back to False at the end.
        bDrawCursor = True
        picGraph_ctrl.ForeColor = COLORGraphBack


        If bAllClr = True Then
            For iLoop = 0 To UBound(tpCursor)
                If tpCursor(iLoop).bVisible = True Then
                    tpCursor(iLoop).bVisible = False
                    PicInfoClr()
                    ' A cursor sitting exactly on the right edge is pulled one unit inside, so
                    ' with a client width of 500 it moves from 500 to 499.
                    If tpCursor(iLoop).iPos = picGraph_ctrl.ClientRectangle.Width Then
                        tpCursor(iLoop).iPos = picGraph_ctrl.ClientRectangle.Width - 1
                    End If

                    ' X-axis cursors are shown by lineCursor and Y-axis cursors by lineCursorY,
                    ' using the same index as the cursor array.
                    If tpCursor(iLoop).bXAxis Then
                        lineCursor(iLoop).Visible = False
                    Else
                        lineCursorY(iLoop).Visible = False
                    End If


                End If
            Next
        Else
            ' Single-cursor branch: iNum must be a valid index into the cursor arrays.
            If tCursor(iNum).bVisible = True Then
                tpCursor(iNum).bVisible = False
                PicInfoClr()
                If tpCursor(iNum).iPos = picGraph_ctrl.ClientRectangle.Width Then
                    tpCursor(iNum).iPos = picGraph_ctrl.ClientRectangle.Width - 1
                End If

                If tpCursor(iNum).bXAxis Then
                    lineCursor(iNum).Visible = False
                Else
                    lineCursorY(iNum).Visible = False
                End If


            End If
        End If

        ' The triggering cursors are redrawn after any hide, even when nothing was visible.
        DrawCursorTrig()

        bDrawCursor = False

    End Sub

    ''' <summary>
    ''' When lPointTop lies inside the redraw range, a vertical line is drawn at the last multiple
    ''' of iXScalePointInterval not past lRedrawScaleRight, from -1000 to 6000. For example, an
    ''' interval of 100 and a right edge of 1234 give x = 1200.
    ''' </summary>
    Private Sub DrawScale(ByRef lPointTop As Integer, ByRef iWidth As Short)

        Dim pinColor As Pen
        pinColor = New Pen(Color.Black)
        pinColor.Width = 1
        pinColor.Color = COLORScale

        If lRedrawScaleLeft <= lPointTop And lPointTop <= lRedrawScaleRight Then
            Call Me.picGraph_DrawLine(pinColor, iXScalePointInterval * (lRedrawScaleRight \ iXScalePointInterval), -1000, iXScalePointInterval * (lRedrawScaleRight \ iXScalePointInterval), 6000)
        End If


        '横線描画
        For iLoopY As Integer = 1 To 69
            ' Sixty-nine horizontal lines are drawn across the redraw range at -1000 + k *
            ' interval for k = 1..69, so an interval of 100 places them from -900 to 5900.
            Dim lY1 As Integer = (iYScalePointInterval * iLoopY) + (-1000)

            Call Me.picGraph_DrawLine(pinColor, lRedrawScaleLeft, lY1, lRedrawScaleRight, lY1)
        Next
        pinColor.Dispose()


    End Sub

    ''' <summary>
    ''' Returns a Boolean boxed as Object that is True when the cursor lies within iWidth of the
    ''' mouse on either side, bounds included. A mouse at 200 with width 5 therefore matches cursors
    ''' from 195 to 205.
    ''' </summary>
    Private Function CursorWidthOn(ByRef sMousePos As Single, ByRef iCursorPos As Short, ByRef iWidth As Short) As Object

        CursorWidthOn = False

        If sMousePos - iWidth <= iCursorPos And iCursorPos <= sMousePos + iWidth Then
            CursorWidthOn = True
        End If

    End Function


    Private Sub picGraph_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picGraph_ctrl.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        ' Pixels are turned into graph user coordinates. Y uses a negative height, so it grows
        ' upward from lpicGraph_lY2.
        Dim X As Single = VB6.FromPixelsUserX(eventArgs.X, lpicGraph_lX1, lpicGraph_Width, picGraph_ctrl.Width)
        Dim Y As Single = VB6.FromPixelsUserY(eventArgs.Y, lpicGraph_lY2, -lpicGraph_Height, picGraph_ctrl.Height)
        Dim iLoop As Short
        Dim lColorRGB As Integer
        Dim sMousePos As Single

        ' Hover highlight: each visible cursor near the pointer gets CURSOR_ColorMouseOn and the
        ' others get the off colour. A cursor is redrawn only when its colour actually changes,
        ' and never while it is the one being dragged.
        For iLoop = 0 To 1
            With tCursor(iLoop)
                If .bVisible = True Then
                    lColorRGB = ColorTranslator.ToOle(CURSOR_ColorOff)
                    sMousePos = Y
                    If .bXAxis Then sMousePos = X
                    If CursorWidthOn(sMousePos, .iPos, .iSelWidth) = True Then
                        lColorRGB = CURSOR_ColorMouseOn
                    End If
                    If .lColor <> lColorRGB And iCursorMove <> iLoop Then
                        .lColor = lColorRGB
                        DrawCursor(tCursor(iLoop))
                    End If
                End If
            End With


        Next

        '--Y軸がフォーカスを持っている場合は、カーソルの移動をYにする
        If Not iCursorMove = CURSORMoveStop Then
            Dim iPos As Short
            If tCursor(iCursorMove).bXAxis Then

                ' An X cursor is held inside the visible window, from the slider value to 1000
                ' past it. A slider at 300 therefore limits it to 300..1300.
                iPos = LimitLong(CInt(X), sldAxisX.Value, sldAxisX.Value + 1000)


            Else
                ' Slider 4400 limits the cursor to 600..1600.
                iPos = LimitLong(CInt(Y), YSLDRInitPoint - sldAxisY.Value, YSLDRInitPoint + 1000 - sldAxisY.Value)

            End If
            ' The dragged cursor takes the move colour. Both cursors are then redrawn, and the
            ' labels are refreshed on every move.
            tCursor(iCursorMove).lColor = CURSOR_ColorMove
            tCursor(iCursorMove).iPos = iPos
            For iLoop = 0 To 1
                Call DrawCursor(tCursor(iLoop))
            Next

            Call CursorPosCalc()
        End If


        ' If the pointer leaves the X band from lX1 + slider to lX1 + width/10 + slider, or the Y
        ' band from lY2 - 1000 - slider to lY2 - slider, highlights are cleared and any drag ends.
        If (X < lpicGraph_lX1 + sldAxisX.Value Or _
            lpicGraph_lX1 + lpicGraph_Width / 10# + sldAxisX.Value < X) Then
            Call PicCursorColorInit()
        ElseIf (Y < lpicGraph_lY2 - 1000 - sldAxisY.Value Or _
           lpicGraph_lY2 - sldAxisY.Value < Y) Then
            Call PicCursorColorInit()
        End If
    End Sub


    ''' <summary>
    ''' Index 0 is tested first and Exit For stops at the first hit, so cursor 0 wins when both are
    ''' within reach. The grabbed cursor also becomes the target for the arrow keys.
    ''' </summary>
    Private Sub picGraph_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picGraph_ctrl.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.FromPixelsUserX(eventArgs.X, lpicGraph_lX1, lpicGraph_Width, picGraph_ctrl.Width)
        Dim Y As Single = VB6.FromPixelsUserY(eventArgs.Y, lpicGraph_lY2, -lpicGraph_Height, picGraph_ctrl.Height)
        Dim iLoop As Short
        Dim sMousePos As Single

        For iLoop = 0 To 1
            With tCursor(iLoop)
                If .bVisible = True Then
                    sMousePos = Y
                    If .bXAxis Then sMousePos = X
                    If CursorWidthOn(sMousePos, .iPos, .iSelWidth) = True Then
                        iCursorMove = iLoop
                        iCursorKeyActive = iLoop
                        .lColor = CURSOR_ColorMove
                        Exit For
                    End If

                End If
            End With
        Next

    End Sub



    Private Sub picGraph_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picGraph_ctrl.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        ' The cursor is redrawn with its current move colour before the drag flag is cleared. The
        ' next MouseMove then recolours it, because it is no longer excluded as the dragged
        ' cursor.
        If iCursorMove <> CURSORMoveStop Then
            Call DrawCursor(tCursor(iCursorMove))
            iCursorMove = CURSORMoveStop
        End If

    End Sub


    ''' <summary>
    ''' Cursor 0's axis decides the format of all three labels: whole numbers for X and one decimal
    ''' for Y.
    ''' </summary>
    Private Sub CursorPosCalc()
        If tCursor(0).bXAxis = True Then
            lblCursorA.Text = VB6.Format(CalcCursorPos(tCursor(0)), "###0")
            lblCursorB.Text = VB6.Format(CalcCursorPos(tCursor(1)), "###0")
            ' B-A is taken from the already formatted label texts, so rounding carries into it.
            ' For example, A = 12.34 shown as 12.3 and B = 15.06 shown as 15.1 give 2.8, not 2.7.
            lblCursorB_A.Text = VB6.Format(CSng(lblCursorB.Text) - CSng(lblCursorA.Text), "###0")
        Else
            lblCursorA.Text = VB6.Format(CalcCursorPos(tCursor(0)), "###0.0")
            lblCursorB.Text = VB6.Format(CalcCursorPos(tCursor(1)), "###0.0")
            lblCursorB_A.Text = VB6.Format(CSng(lblCursorB.Text) - CSng(lblCursorA.Text), "###0.0")
        End If

    End Sub


    ''' <summary>
    ''' The result is built as a formatted string and converted back to Single on return, so X
    ''' values come back whole and Y values rounded to one decimal.
    ''' </summary>
    Private Function CalcCursorPos(ByRef tpCursor As typCursor) As Single
        Dim sResult As Single
        Dim iPosFromTop As Short
        If tpCursor.bXAxis = True Then
            ' For X, the position is scaled by the selected combo value over AXISXUnit, divided by
            ' the zoom span, and offset by sAxisXTop. CInt then rounds the result.
            sResult = CInt(tpCursor.iPos * (CDbl(VB6.GetItemString(cmbScaleAxsisX, cmbScaleAxsisX.SelectedIndex)) / AXISXUnit) / tZoomX.sSpan + sAxisXTop)
            Return VB6.Format(sResult, "###0")

        Else
            ' For Y, the position is measured from 6000, divided by 10, multiplied by the combo
            ' value over 10 and divided by the zoom span. With iPos 5000, scale 20 and span 1,
            ' this gives -200 + sAxisYTop.
            iPosFromTop = tpCursor.iPos - 6000
            sResult = (CSng(iPosFromTop) / 10 * (VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex) / 10) / tZoomY.sZoomSpan + sAxisYTop)
            Return VB6.Format(sResult, "###0.0")

        End If
    End Function


    Private Sub picGraph_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles picGraph_ctrl.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim iPos As Short
        Dim iDir As Short

        ' Keys act on the cursor last grabbed by the mouse, and a hidden cursor ignores them.
        With tCursor(iCursorKeyActive)
            If .bVisible = False Then
                Exit Sub
            End If

            Select Case KeyCode
                ' The Left and Right keys move only an X cursor.
                Case Keys.Left, Keys.Right
                    If .bXAxis = True Then
                        iDir = .iPos + 1
                        If KeyCode = Keys.Left Then iDir = .iPos - 1
                        ' The upper limit is the slider's largest reachable value (Maximum -
                        ' LargeChange + 1) plus the 1000-wide window.
                        iPos = LimitLong(iDir, 0, sldAxisX.Maximum - sldAxisX.LargeChange + 1 + 1000)
                        ' The slider scrolls just enough to keep the cursor within
                        ' Value..Value+1000. With Value 200, a cursor moved to 1201 sets Value to
                        ' 201.
                        If iPos > sldAxisX.Value + 1000 Then
                            sldAxisX.Value = iPos - 1000
                        ElseIf iPos < sldAxisX.Value Then
                            sldAxisX.Value = iPos
                        End If

                        .iPos = iPos
                        ' A cursor moved by keyboard is drawn in the off colour rather than the
                        ' move colour.
                        .lColor = ColorTranslator.ToOle(CURSOR_ColorOff)
                        Call DrawCursor(tCursor(iCursorKeyActive))

                        Call CursorPosCalc()
                    End If
                ' Up adds one and Down subtracts one; Y positions stay within
                ' -1000..6000.
                Case Keys.Up, Keys.Down
                    If .bXAxis = False Then
                        iDir = .iPos + 1
                        If KeyCode = Keys.Down Then iDir = .iPos - 1
                        iPos = LimitLong(iDir, -1000, 6000)
                        ' The visible Y window is 6000 - Value - 1000 .. 6000 - Value. With Value
                        ' 1000 it is 4000..5000, and a cursor stepped to 5001 sets Value to 999.
                        If iPos > 6000 - sldAxisY.Value Then
                            sldAxisY.Value = 6000 - iPos
                        ElseIf iPos < 6000 - sldAxisY.Value - 1000 Then

                            sldAxisY.Value = YSLDRInitPoint - iPos
                        End If

                        .iPos = iPos
                        .lColor = ColorTranslator.ToOle(CURSOR_ColorOff)
                        Call DrawCursor(tCursor(iCursorKeyActive))

                        Call CursorPosCalc()
                    End If
            End Select


        End With
    End Sub

    ''' <summary>
    ''' Moving over the X scale strip clears cursor highlights and cancels any drag.
    ''' </summary>
    Private Sub picScaleX_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picScaleX_ctrl.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = eventArgs.Y

        Call PicCursorColorInit()


    End Sub

    ''' <summary>
    ''' Moving over the Y info picture likewise clears cursor highlights and ends a drag.
    ''' </summary>
    Private Sub picInfoY_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picInfoY_ctrl.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.FromPixelsUserX(eventArgs.X, 0, 33, PICINFO_Y_WIDTH)
        Dim Y As Single = VB6.FromPixelsUserY(eventArgs.Y, 0, 267, 271)


        Call PicCursorColorInit()



    End Sub


    Private Sub picScaleY_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picScaleY_ctrl.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = eventArgs.Y


        Call PicCursorColorInit()
    End Sub

    Private Sub PicInfo_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles PicInfo_ctrl.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = eventArgs.Y

        Call PicCursorColorInit()
    End Sub



    ''' <summary>
    ''' Every visible cursor returns to the off colour and is redrawn, then the drag state is
    ''' cleared. The other pictures' MouseMove handlers and the leave-area test in
    ''' picGraph_MouseMove all end up here.
    ''' </summary>
    Private Sub PicCursorColorInit()
        Dim iLoop As Short
        For iLoop = 0 To 1
            If tCursor(iLoop).bVisible = True Then
                tCursor(iLoop).lColor = ColorTranslator.ToOle(CURSOR_ColorOff)
                DrawCursor(tCursor(iLoop))
            End If
        Next
        iCursorMove = CURSORMoveStop

    End Sub

    Private Sub btnResetZoom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnResetZoom.Click

        ' All controls stay disabled and bCtrlEnableFixed stays True while the reset runs. The
        ' controls are re-enabled with STATCommStart afterwards, which is the same wrapping the
        ' zoom buttons use.
        Call SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, 0)
        bCtrlEnableFixed = True
        ' Nothing is reset unless at least one axis is currently zoomed.
        If tZoomX.bEnable = True Or tZoomY.bEnable = True Then
            Call ResetZoomBtnProcessing(True, True)
        End If
        bCtrlEnableFixed = False
        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, 1)

    End Sub

    Private Sub ResetZoomBtnProcessing(ByRef bReDraw As Boolean, ByRef bScaleIni As Boolean)

        '-----------------------
        '   軸のズーム倍率をリセット
        '-----------------------

        '-----------------------
        '   Xのズームをリセット
        '-----------------------
        If bScaleIni Then
            ' The scale combo is set back to the index saved on the first zoom, with
            ' bChangeCmbAxsisXOnly held True during the change. An iSaveCmb of -1 means nothing
            ' was saved.
            bChangeCmbAxsisXOnly = True
            If Not tZoomX.iSaveCmb = -1 Then
                cmbScaleAxsisX.SelectedIndex = tZoomX.iSaveCmb
            End If
        End If

        ' The flag is cleared whether or not the combo was restored.
        bChangeCmbAxsisXOnly = False
        ' ResetZoomXBtnProcessing clears iSaveCmb, so the saved index has to be read before this
        ' call.
        Call ResetZoomXBtnProcessing()

        If bScaleIni Then
            bChangeCmbAxsisYOnly = True
            If Not tZoomY.iSaveCmb = -1 Then
                cmbScaleAxsisY.SelectedIndex = tZoomY.iSaveCmb
            End If
        End If
        bChangeCmbAxsisYOnly = False
        Call ResetZoomYBtnProcessing()


        '-----------------------
        '   グラフのデータは復元をチェック
        '-----------------------
        If bReDraw = True Then

            Call CalctGraph(True)

            ' When there is neither a measurement count nor any data, clearing the picture and
            ' setting the sliders are skipped, but the redraw below still runs.
            If Not (itMeaNum = 0 And tIdx.lDataNew = 0) Then
                Call ClearPicture()
                Call SetSldAxisXMax(tIdx.lDataNew)

                If bReDraw = True Then
                    ' With iResetCursorAction set to 1, the sliders return to their start
                    ' positions. Otherwise they go back to the values saved when zooming began.
                    If iResetCursorAction = 1 Then
                        Me.sldAxisX.Value = 0
                        Me.sldAxisY.Value = YSLDRInitPoint
                    Else
                        Me.sldAxisX.Value = tZoomX.iSlider
                        Me.sldAxisY.Value = tZoomY.iSlider
                    End If
                End If

            End If

            ' Full redraw starting from data index 0.
            Call DrawLineReDraw(0, True, True)

        End If

    End Sub

    Private Sub ResetZoomXBtnProcessing()

        ' iSaveCmb is always set to -1, so the next zoom saves the combo index again.
        tZoomX.iSaveCmb = -1
        If tZoomX.bEnable = True Then
            tZoomX.bEnable = False
            tZoomX.lFirstDataNum = 0
            ' Restores the data count saved at the first X zoom, resets the span to 1 and zeroes
            ' both draw-finished counters.
            tIdx.lDataNew = tZoomX.tSaveIdx.lDataNew
            tIdx.lDrawFin = 0
            tZoomX.sSpan = 1
            tXRange.tIdx.lDrawFin = 0
        End If

    End Sub

    Private Sub ResetZoomYBtnProcessing()

        ' Clears the saved Y combo index and, if Y was zoomed, returns every Y zoom factor and
        ' offset to its unzoomed value.
        tZoomY.iSaveCmb = -1
        With tZoomY
            If .bEnable = True Then
                .bEnable = False
                .sZoomSpan = 1
                .sPreZoomSpan = 1
                .iPerFixed = 0
                .iPerOffset = 0
                .l2MidOffset = 0
            End If
        End With

    End Sub

    ''' <summary>
    ''' Zoom in on X, using the same disable, fix, run and re-enable sequence as the reset button.
    ''' </summary>
    Private Sub btnZoomX_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnZoomX.Click
        Call SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, 0)
        bCtrlEnableFixed = True
        Call ZoomXBtnProcessing(True, False)
        bCtrlEnableFixed = False
        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, 1)
    End Sub

    ''' <summary>
    ''' Zoom out on X with the same wrapping.
    ''' </summary>
    Private Sub btnReduceX_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnReduceX.Click
        Call SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, 0)
        bCtrlEnableFixed = True
        Call ZoomXBtnProcessing(False, False)
        bCtrlEnableFixed = False
        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, 1)
    End Sub

    Private Sub ZoomXBtnProcessing(ByRef bZoomX As Boolean, ByRef bCmb As Boolean)
        Dim iTargetCmb As Integer
        Dim iNowCmb As Short

        ' Without a measurement count and without data there is nothing to zoom.
        If itMeaNum = 0 And tIdx.lDataNew = 0 Then
            Exit Sub
        End If

        bZoomXTrue = True

        With cmbScaleAxsisX

            '------------------------
            '   初めてのボタン押下の場合は初期化
            '------------------------
            If tZoomX.bEnable = False Then
                ' The first press saves the combo index (iPreRangeCmb unless one is already
                ' saved), the data count and the X slider, so the reset can restore them.
                tZoomX.bEnable = True

                If tZoomX.iSaveCmb = -1 Then tZoomX.iSaveCmb = tZoomX.iPreRangeCmb

                tZoomX.tSaveIdx.lDataNew = tIdx.lDataNew

                tZoomX.lFirstDataNum = 0
                tZoomX.sSpan = 1
                tZoomX.iSlider = sldAxisX.Value
                tIdx.lDrawFin = 0
            End If
            ' When bCmb is True, only the first-zoom setup is done and the combo is not stepped.
            If bCmb Then Exit Sub

            iNowCmb = .SelectedIndex
            '------------------------
            '   処理を行うコンボ番号を算出
            '------------------------
            If bZoomX = False Then
                ' Reducing selects the next combo entry, and zooming in selects the previous one.
                iTargetCmb = .SelectedIndex + 1
            End If
            If bZoomX = True Then
                iTargetCmb = .SelectedIndex - 1
            End If

            ' At either end of the list, the clamped target equals the current index, so nothing
            ' else happens. Zooming in at index 0, for example, gives -1, which clamps back to 0.
            iTargetCmb = LimitLong(iTargetCmb, 0, .Items.Count - 1)

            '------------------------
            '   コンボを設定してイベントを呼ぶ
            '------------------------
            If Not iTargetCmb = iNowCmb Then
                ' bChangeCmbAxsisXOnly is raised before the index changes, and
                ' AxsisXChangeProcessing is then called directly.
                bChangeCmbAxsisXOnly = True
                .SelectedIndex = LimitLong(iTargetCmb, 0, .Items.Count - 1)
                Call AxsisXChangeProcessing()
            End If

        End With



    End Sub
    ''' <summary>
    ''' Results come back through the ByRef arguments. If iVal1 is 1, iVal2 doubles; otherwise iVal1
    ''' halves, and VB rounds halves to even, so 3 becomes 2 and 5 becomes 2. Whenever iVal2 exceeds
    ''' iMax it is capped and False is returned, so (1, 4, 6) ends with iVal2 = 6.
    ''' </summary>
    Private Function CalcZoomXValue(ByRef iVal1 As Short, ByRef iVal2 As Short, ByRef iMax As Short) As Boolean
        If iVal1 = 1 Then
            iVal2 = iVal2 * 2
        Else
            iVal1 = iVal1 / 2
        End If

        CalcZoomXValue = True
        If iMax < iVal2 Then

            iVal2 = iMax
            CalcZoomXValue = False
        End If

    End Function


    Private Function Point2DataNum(ByRef lPointNum As Integer) As Integer
        ' Converts a point count into a data count. For example, 100 points with sTimeInterval 2
        ' and sPointInterval 4 give 50, rounded by CInt.
        Return CInt((lPointNum * tGraph.sTimeInterval) / tGraph.sPointInterval)

    End Function

    ''' <summary>
    ''' Zoom in on Y inside the same control-disable wrapper.
    ''' </summary>
    Private Sub btnZoomY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnZoomY.Click

        Call SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, 0)
        bCtrlEnableFixed = True
        Call ZoomYBtnProcessing(True, False)
        bCtrlEnableFixed = False
        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, 1)

    End Sub
    ''' <summary>
    ''' Zoom out on Y inside the same wrapper.
    ''' </summary>
    Private Sub btnReduceY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnReduceY.Click

        Call SetCtrlEnable(enumGraphCtrl.STATDisEnableAll, 0)
        bCtrlEnableFixed = True
        Call ZoomYBtnProcessing(False, False)
        bCtrlEnableFixed = False
        Call SetCtrlEnable(enumGraphCtrl.STATCommStart, 1)
    End Sub

    Private Function ZoomYBtnProcessing(ByRef bZoomIn As Boolean, ByRef bCmb As Boolean) As Boolean
        Dim fPerPerTwoMid As Single
        Dim iZoomOldIdx As Object
        Dim iTargetCmb As Short
        Dim sOldMidPer As Single
        Dim sSliderValue As Integer
        Dim bHit As Boolean
        Dim tZoomRevFine As Short
        Dim lDrawLineDataNum As Integer

        ' Returns True in every case except when there is no data. That includes the early exit
        ' when the combo cannot move further.
        ZoomYBtnProcessing = True

        '------------------------------------------
        '   目盛りがない場合は処理を行わない
        '------------------------------------------
        If itMeaNum = 0 And tIdx.lDataNew = 0 Then
            ZoomYBtnProcessing = False
            Exit Function
        End If
        With tZoomY

            '------------------------
            '   初めてのボタン押下の場合は初期化
            '------------------------
            If .bEnable = False Then
                ' The first press saves the Y slider and the combo index so the reset can restore
                ' them.
                .bEnable = True
                .iSlider = sldAxisY.Value
                .sZoomSpan = 1
                If .iSaveCmb = -1 Then .iSaveCmb = .iPreRangeCmb
            End If

            ' The midpoint is derived from the previous top percentage and the previous scale
            ' entry, before the combo changes.
            Me.tZoomY.sPicMidPer = tZoomY.sPrePerTop - CDbl(VB6.GetItemString(cmbScaleAxsisY, .iPreRangeCmb)) * 5
            tZoomRevFine = 6   '補正値
            ' The slider's share of its reachable range (Maximum - LargeChange + 1) pulls the
            ' midpoint down by up to the previous scale times 60. A slider at 0 leaves the
            ' midpoint unchanged.
            fPerPerTwoMid = Me.tZoomY.sPicMidPer - (CSng(sldAxisY.Value) / (sldAxisY.Maximum - sldAxisY.LargeChange + 1)) * CDbl(VB6.GetItemString(cmbScaleAxsisY, .iPreRangeCmb)) * tZoomRevFine * 10 'プラス補正値
            '-------------------
            '   倍率のコンボボックス操作
            '-------------------

            iZoomOldIdx = .iPreRangeCmb

            ' With bCmb the user's own combo choice is used. Otherwise the index steps by one, and
            ' if the clamped target matches the old index the function exits before anything is
            ' redrawn.
            If bCmb = True Then
                iTargetCmb = cmbScaleAxsisY.SelectedIndex
            Else
                If bZoomIn = True Then
                    iTargetCmb = LimitLong(cmbScaleAxsisY.SelectedIndex - 1, 0, cmbScaleAxsisY.Items.Count - 1)
                Else
                    iTargetCmb = LimitLong(cmbScaleAxsisY.SelectedIndex + 1, 0, cmbScaleAxsisY.Items.Count - 1)
                End If

                If iZoomOldIdx = iTargetCmb Then
                    Exit Function
                End If
            End If
            Me.bChangeCmbAxsisYOnly = True
            Me.cmbScaleAxsisY.SelectedIndex = iTargetCmb

            fPerPerTwoMid = fPerPerTwoMid
            ' sOldMidPer keeps the unclamped midpoint so it can later be placed inside a clamped
            ' window.
            sOldMidPer = fPerPerTwoMid

            ' Half the display height sGraphSpanPer (scale * 70) above the midpoint; scale 20 puts
            ' the top 700 above it.
            Me.tZoomY.sPicTopPer = CDbl(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex)) * 10 * 7 / 2 + fPerPerTwoMid
            ' The scale puts the midpoint at 2500, the middle of the graph's -1000..6000; slider 3000
            ' shows it in the middle of the view.
            sSliderValue = 3000
            ' bHit records that the window was clamped, which triggers the warning after the
            ' redraw.
            bHit = False
            ' s1 is one tenth of the window height sGraphSpanPer.
            Dim s1 As Object = CDbl(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex)) * 10

            '調整
            Dim sGraphSpanPer As Single = s1 * 7   '表示領域
            ' start is the bottom edge of the new window.
            Dim start As Object = tZoomY.sPicTopPer - sGraphSpanPer
            If tZoomY.sPicTopPer > ZOOM_PercentMax Or start < ZOOM_PercentMin Then
                '超える場合のみ補正
                If tZoomY.sPicTopPer > ZOOM_PercentMax Then tZoomY.sPicTopPer = ZOOM_PercentMax
                ' The bottom limit is applied after the top one, so when sGraphSpanPer exceeds 1900
                ' the window starts at -900 and its top lies above 1000; scale 50 gives
                ' sGraphSpanPer 3500 and sPicTopPer 2600.
                If start < ZOOM_PercentMin Then tZoomY.sPicTopPer = ZOOM_PercentMin + sGraphSpanPer
                '最終位置と表示高さを再計算
                start = tZoomY.sPicTopPer - sGraphSpanPer
                ' After clamping, the midpoint is recomputed from the clamped top.
                fPerPerTwoMid = tZoomY.sPicTopPer - s1 * 7 / 2
                Dim fPercentAll As Single
                ' The divisor is always sGraphSpanPer - s1, six times s1, so the old midpoint
                ' sOldMidPer becomes a fraction of the clamped window, then clamped to 0..1.
                fPercentAll = (sOldMidPer - (start + s1 / 2)) / ((tZoomY.sPicTopPer - s1 / 2) - (start + s1 / 2))
                If fPercentAll < 0 Then
                    fPercentAll = 0
                ElseIf 1 < fPercentAll Then
                    fPercentAll = 1
                End If
                ' The fraction maps inversely onto the slider: 0 gives its largest reachable value
                ' and 1 gives 0. With a reachable maximum of 5000, a fraction of 0.25 gives 3750.
                sSliderValue = sldAxisY.Maximum - sldAxisY.LargeChange + 1 - ((sldAxisY.Maximum - sldAxisY.LargeChange + 1) * fPercentAll)
                bHit = True
            End If

            '描画
            tZoomRevFine = fPerPerTwoMid * 10 * (10 / CDbl(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex)))

            ' The lines put the midpoint at 2500 too.
            tZoomRevFine = tZoomRevFine - 2500
            ' The offset is the midpoint times 10 times 10 over the scale, minus 2500, stored in a
            ' Short. A midpoint of 250 at scale 20 gives 1250 - 2500 = -1250.
            Me.tZoomY.l2MidOffset = tZoomRevFine
            ' The picture is cleared before the slider moves. The scale text, data lines and
            ' cursors are then drawn in that order, from the index CalcDrawIdxDataNum returns.
            Call ClearPicture()
            Me.sldAxisY.Value = sSliderValue
            Call DrawScaleStr()

            lDrawLineDataNum = CalcDrawIdxDataNum()
            Call DrawLineReDraw(lDrawLineDataNum, True, False)
            Call DrawCursorTrig()
            ' The warning is shown only after the graph has been redrawn at the clamped position.
            If bHit = True Then
                MsgWarning(MakeStr(frmStrageStr(19), CStr(ZOOM_PercentMin), CStr(ZOOM_PercentMax))) '表示データがグラフの上端、下端に達しました。表示範囲は-900から1000です。
            End If

        End With
    End Function

    Public Function GrGetBuf(ByRef iDataNum As Short) As Short

    End Function


    Private Function SetTrigJouken(ByRef iIdx As Short)

    End Function

    Private Function ConvTrig(ByVal iID As Short, ByRef iData As Short, ByRef iEdge As Short)

    End Function
    Private Function Trig2CtrlValue() As Short

        ' Sample modes 0-2 map trigger option 0 to 2, option 1 to 5 and option 2 to 4, with 0 when
        ' none is checked. Modes 3 and 4 return 1, and any other index, such as -1, falls through
        ' and returns 0.
        Select Case cmbSampleMode.SelectedIndex
            Case 0, 1, 2
                If optTrigJouken(0).Checked = True Then
                    Return 2
                ElseIf optTrigJouken(1).Checked = True Then
                    Return 5
                ElseIf optTrigJouken(2).Checked = True Then
                    Return 4
                Else
                    Return 0
                End If
            Case 3, 4
                Return 1
        End Select

    End Function

    ''' <summary>
    ''' Reads the samples of a file that saveFile wrote: the line after FILEData_MeaData gives the
    ''' measurements (GetBlankTime), each further line one sample of each of their 20 channels.
    ''' </summary>
    Private Sub loadGraphData(ByRef sFileName As String)
        Dim iFile As Short
        Dim sData() As String
        Dim iStart, iEnd, iMea, iCh As Short
        Dim lIdx As Integer

        ' FreeFile supplies an unused file number for this read.
        iFile = FreeFile()
        FileOpen(iFile, sFileName, OpenMode.Input)
        ' Lines are skipped up to the FILEData_MeaData marker. If the marker is missing, LineInput
        ' reads past the end and raises an error.
        Do
        Loop Until LineInput(iFile) = FILEData_MeaData
        ' GetBlankTime fills iStart and iEnd from the line that follows the marker.
        GetBlankTime(tMea, LineInput(iFile), iStart, iEnd)
        ' Reading stops at end of file or once samples 0..lDataNew have been read, so at most
        ' lDataNew + 1 rows are stored.
        Do Until EOF(iFile) Or lIdx > tIdx.lDataNew
            sData = Split(LineInput(iFile), STREnd)
            For iMea = iStart To iEnd
                For iCh = 0 To 19
                    With tMea(iMea).ch(iCh)
                        ' Each measurement occupies NUM_SaveData columns after one leading field.
                        ' Channel 0 of measurement iStart + 1 is therefore column NUM_SaveData +
                        ' 1.
                        .iData(lIdx) = CSng(sData(NUM_SaveData * (iMea - iStart) + iCh + 1))
                        ' lDataCount tracks the number of samples stored so far for that channel.
                        .lDataCount = lIdx + 1
                    End With
                Next
            Next
            lIdx = lIdx + 1
        Loop
        FileClose(iFile)
        ' The file is closed before the display is refreshed from the loaded data.
        setDispData()
    End Sub

    Private Sub optTrigJouken_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTrigJouken.CheckedChanged
        ' CheckedChanged fires for both the option losing its check and the one gaining it, and
        ' only the newly checked option is handled. Trigger enabling is left alone while a file is
        ' being read.
        If eventSender.Checked Then
            Dim Index As Short = optTrigJouken.GetIndex(eventSender)
            If bFileReading = False Then
                Call SetEnableTrig()
            End If

        End If
    End Sub


    Private Sub cmbTrigCH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTrigCH.SelectedIndexChanged
        Dim Index As Short = cmbTrigCH.GetIndex(eventSender)
        Dim iSaveIdx As Short

        ' The edge selection is saved by index because the list is cleared and rebuilt.
        iSaveIdx = cmbTrigEdge(Index).SelectedIndex

        cmbTrigEdge(Index).Items.Clear()


        ' Channels below index 6 offer slope edges, and the rest offer H/L levels.
        If cmbTrigCH(Index).SelectedIndex < 6 Then
            cmbTrigEdge(Index).Items.Add(CObj("Slope Up"))
            cmbTrigEdge(Index).Items.Add(CObj("Slope Down"))

        Else
            cmbTrigEdge(Index).Items.Add(CObj("H"))
            cmbTrigEdge(Index).Items.Add(CObj("L"))

        End If


        ' The saved index is reapplied to the new list, so the same position carries over; for
        ' example, Slope Up at index 0 becomes H.
        cmbTrigEdge(Index).SelectedIndex = iSaveIdx
        Call SetEnableTrig()
        ' Once initialisation has finished, the trigger value is checked again through its
        ' LostFocus handler.
        If gbFlgInit = True Then Call txtTrigValue_LostFocus(txtTrigValue(Index), New System.EventArgs())

    End Sub

End Class
