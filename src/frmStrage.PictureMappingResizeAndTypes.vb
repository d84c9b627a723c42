' Handles this form's trigger-control enabling, blinking status text, CSV export of measurements,
' and mapping of value coordinates onto the bitmaps behind the graph, info and scale picture
' controls. Each surface's SetRange method stores a value rectangle, and its V2P functions divide
' by that stored width and height, so the range must be set before any conversion or drawing. The
' DrawLine and DrawString helpers convert coordinates, draw on the shared bitmap and assign it
' back to the control. WndProc keeps manual resizing at the formWidth:formHeight ratio and within
' the screen, and SizeChanged then runs FormReSize, which resizes grid rows and rebuilds stretched
' bitmap copies.
Imports System.Runtime.InteropServices
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmStrage
    Inherits System.Windows.Forms.Form

    ' ‰æ–Ê
    '@@@012

    '------------------------------------------------------------------------------------------
    '   –Ê—p‚Ì’è”
    '------------------------------------------------------------------------------------------


    '------------------------------------------------------------------------------------------'
    '   –Ê‚Ì’è’è”
    '------------------------------------------------------------------------------------------'

    '-------------------'
    '   picGraph'
    '-------------------'
    '- Žžˆä’Êƒf[ƒ^ƒ‚ƒjŽž‚ÌÝ’è'


    '-------------------'
    '   picInfo'
    '-------------------'
    '- Žžˆä’Êƒf[ƒ^ƒ‚ƒjŽž‚ÌÝ’è'

    '- Žžˆä’Êƒf[ƒ^ƒ‚ƒjŽž‚ÌÝ’è'

    '----------------------'
    '   picScale X'
    '----------------------'
    '- Žžˆä’Êƒf[ƒ^ƒ‚ƒjŽž‚ÌÝ’è'

    '----------------------------'
    '   picScale Y Time_i–hñ‘É’ljˆ—'
    '----------------------------'
    '- Žžˆä’Êƒf[ƒ^ƒ‚ƒjŽž‚ÌÝ’è'


    ' value graph


    'è‚Å•Ï‚¦‚½‚©‚Á‚½‚Ì                                   ŠJŽnˆÊ’u                ˆê—p‰»‚Ì‚½‚ß 2013.12.13

    Private Sub SetEnableTrig()
        ' Enables every trigger-condition option and the first trigger row. The second row
        ' (channel, value, edge) is enabled only when option 0 is not checked. An enabled row's
        ' value box is then greyed when its channel index is above 19; for example, picking index
        ' 20 in cmbTrigCH(0) disables txtTrigValue(0).
        Dim bEnable As Boolean
        Dim iIdx As Short

        For iIdx = 0 To optTrigJouken.UBound()
            optTrigJouken(iIdx).Enabled = True
        Next
        txtPreTrig.Enabled = True
        cmbTrigCH(0).Enabled = True
        txtTrigValue(0).Enabled = True
        cmbTrigEdge(0).Enabled = True

        bEnable = True
        If optTrigJouken(0).Checked Then bEnable = False
        cmbTrigCH(1).Enabled = bEnable
        txtTrigValue(1).Enabled = bEnable
        cmbTrigEdge(1).Enabled = bEnable

        ' Resets the first value box to enabled so that only the channel-index check that follows
        ' decides its state.
        txtTrigValue(0).Enabled = True
        If cmbTrigCH(0).SelectedIndex > 19 Then txtTrigValue(0).Enabled = False
        If bEnable Then
            txtTrigValue(1).Enabled = True
            If cmbTrigCH(1).SelectedIndex > 19 Then txtTrigValue(1).Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the file that btnFileRead reads: the settings as profile lines, padded to
    ''' FILESettingColNum lines, then FILEData_MeaData, a line with each measurement's number and
    ''' blank time, and one Join2Data row per sample.
    ''' </summary>
    Private Sub saveFile()
        Dim iFile As Short
        Dim i As Integer
        Dim sSetting() As String
        ' VB upper bounds are inclusive, so this holds (itMeaNum+1)*NUM_SaveData+1 slots. Only
        ' slots NUM_SaveData*i+1 and +2 are filled and the rest join as empty fields. For
        ' itMeaNum=1 these are slots 1, 2, NUM_SaveData+1 and NUM_SaveData+2.
        Dim sHead((itMeaNum + 1) * NUM_SaveData) As String

        With dlgSaveFileSave
            .InitialDirectory = prof.ReadValue("user", "SaveFilePath")
            .Filter = "CSV File (*.CSV)|*.CSV"
            ' Cancelling the dialog returns before any file is touched.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
        End With

        ' The settings go to a temporary profile file through saveSettingToFile, are read back as
        ' plain lines, and the file is deleted. An existing file at that path is removed first, so
        ' the read-back starts from a freshly written file.
        profData.SetFilePath(FILE_Dummy)
        If ExistFile(profData.msPath) Then Kill(profData.msPath)
        saveSettingToFile(profData)
        sSetting = System.IO.File.ReadAllLines(profData.msPath)
        Kill(profData.msPath)
        ' Truncates or pads the settings to exactly FILESettingColNum lines. Padded entries are
        ' Nothing and print as empty lines, which keeps the data section at a fixed line offset in
        ' the file.
        ReDim Preserve sSetting(FILESettingColNum - 1)

        For i = 0 To itMeaNum
            sHead(NUM_SaveData * i + 1) = SIGNDataNum & (i + 1)
            sHead(NUM_SaveData * i + 2) = CStr(tMea(i).iBlankTime)
        Next

        ' FreeFile returns an unused file number, and Output mode creates the chosen file or
        ' overwrites it.
        iFile = FreeFile()
        FileOpen(iFile, dlgSaveFileSave.FileName, OpenMode.Output)
        For i = 0 To FILESettingColNum - 1
            PrintLine(iFile, sSetting(i))
        Next
        PrintLine(iFile, FILEData_MeaData)
        PrintLine(iFile, Join(sHead, STREnd))
        ' The loop includes tIdx.lDataNew, so that field is the index of the last sample, not a
        ' count.
        For i = 0 To tIdx.lDataNew
            PrintLine(iFile, Join2Data(tMea, 0, itMeaNum, i))
        Next
        FileClose(iFile)
    End Sub

    ''' <summary>
    ''' Builds one CSV row for sample lDataIdx across measurements iStart to iEnd. Slot 0 is the
    ''' elapsed time. Each measurement owns NUM_SaveData slots starting at
    ''' (iMea-iStart)*NUM_SaveData+1: 20 channel values, then 9 bit columns taken from channel 6.
    ''' For iStart=0 and iMea=1, channels fill NUM_SaveData+1 to +20 and bits fill +21 to +29. Every
    ''' field is right-aligned to SAVE_DataLength by prefixing SAVE_DataSpace and keeping the
    ''' rightmost characters.
    ''' </summary>
    Private Function Join2Data(ByRef tpMea() As typMeasureData, ByRef iStart As Short, ByRef iEnd As Short, ByRef lDataIdx As Integer) As String
        Dim sData((iEnd - iStart + 1) * NUM_SaveData) As String
        Dim iCh, iMea, iIdx As Object
        Dim iPos, iBit As Short

        For iMea = iStart To iEnd
            ' Time is the sampling interval times the sample index; an interval of "0.5" at index
            ' 4 gives "2". The value is the same on every pass of the outer loop.
            sData(0) = CStr(CDbl(stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_SamplingInterval)) * lDataIdx)
            iPos = (iMea - iStart) * NUM_SaveData
            For iCh = 0 To 19
                iIdx = iPos + iCh + 1
                sData(iIdx) = Microsoft.VisualBasic.Right(SAVE_DataSpace & tpMea(iMea).ch(iCh).iData(lDataIdx), SAVE_DataLength)
            Next
            iPos = iPos + 20
            ' Channel 6's Single sample is converted to Short and read as a bit pattern. Each of
            ' bit positions 0 to 8 becomes a "1" or "0" column.
            iBit = tpMea(iMea).ch(6).iData(lDataIdx)
            For iCh = 0 To 8
                iIdx = iPos + iCh + 1
                sData(iIdx) = Microsoft.VisualBasic.Right(SAVE_DataSpace & dorveLix.CmpBitReturnStr(iBit, iCh, "1", "0"), SAVE_DataLength)
            Next
        Next
        Return Join(sData, ",")
    End Function

    Private Sub DrawCursorTrig()
        ' Nothing is drawn when there is only the first measurement and only sample 0.
        If itMeaNum = 0 And tIdx.lDataNew = 0 Then Exit Sub
        If tCursorTrigPos.bVisible Then
            Dim lPos As Integer
            Select Case stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_SamplingMode)
                Case CStr(0), CStr(1), CStr(2)
                    ' The cursor offset is the pre-trigger value minus sAxisXTop, stored in an
                    ' Integer. It is then scaled by the selected X-scale item divided by
                    ' AXISXUnit. For example, pre-trigger 100 and sAxisXTop 40 give 60; scale "20"
                    ' with AXISXUnit 10 gives 60/2 = 30.
                    lPos = CDbl(stdGraphDef.sSaveDataMeasure(enmSaveMesure.SAVE_TrigPre)) - sAxisXTop
                    ' A negative offset places the trigger left of the visible range, so no cursor
                    ' is drawn. Sampling modes other than "0" to "2" also skip drawing.
                    If lPos >= 0 Then
                        tCursorTrigPos.iPos = CSng(lPos) / (CDbl(VB6.GetItemString(cmbScaleAxsisX, cmbScaleAxsisX.SelectedIndex)) / AXISXUnit)
                        DrawCursorOnPicture(tCursorTrigPos)
                    End If
            End Select
        End If
    End Sub

    Private Sub DrawCursorOnPicture(ByRef tpCursor As typCursor)
        Dim myPen As New Pen(Color.Black)
        myPen.Color = ColorTranslator.FromOle(tpCursor.lColor)
        ' Draws a vertical line at iPos in graph value units. The Y span of -1000 to 6000 is wide
        ' so the line covers the graph's range, and pGraphY_V2P clamps the upper end to the top
        ' pixel row. The info pane is redrawn after the line.
        picGraph_DrawLine(myPen, tpCursor.iPos, -1000, tpCursor.iPos, 6000)
        PicInfoDraw()
    End Sub

    ''' <summary>
    ''' iTrigState is ByRef: after showing the finished text once, the caller's state goes back to
    ''' Wait.
    ''' </summary>
    Private Sub ShowState(ByRef iTrigState As Short, ByRef iSamplingState As Short)
        ' Idle has priority, and in that case iTrigState is left unchanged. Next comes any trigger
        ' state other than Wait, then the sampling state. TRIGState_TimeOut and SAMPLING_DataTran
        ' have no case here, so the label keeps its previous text.
        If iSamplingState = enmCommuState.SAMPLING_Idle Then
            lblSamplingStat.Text = slblSamplingStat(1)
        ElseIf iTrigState <> enmTrigState.TRIGState_Wait Then
            Select Case iTrigState
                Case enmTrigState.TRIGState_GettingData
                    lblSamplingStat.Text = slblSamplingStat(2)
                Case enmTrigState.TRIGState_Fin
                    lblSamplingStat.Text = slblSamplingStat(3)
                    iTrigState = enmTrigState.TRIGState_Wait
            End Select
        Else
            Select Case iSamplingState
                Case enmCommuState.SAMPLING_WaitTrig
                    lblSamplingStat.Text = slblSamplingStat(4)
                Case enmCommuState.SAMPLING_Run
                    lblSamplingStat.Text = slblSamplingStat(3)
            End Select
        End If
    End Sub

    Private Sub txtPreTrig_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPreTrig.LostFocus
        ' Validates the pre-trigger box against PRETRIG_Min and PRETRIG_Max. The label passed in
        ' is built as "frame caption : label caption".
        dorveLix.CheckTextBox(txtPreTrig, PRETRIG_Min, PRETRIG_Max, frameTrig.Text & " : " & lblPreTrig.Text)
    End Sub

    Private Sub txtTrigValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrigValue.LostFocus
        Dim Index As Short = txtTrigValue.GetIndex(sender)
        ' The control-array index identifies which trigger row lost focus. A result of -1 from
        ' CheckTextBox stops here, so JudgeTrigValue runs only for values it did not reject.
        If dorveLix.CheckTextBox(txtTrigValue(Index), TRIGValue_Min, TRIGValue_Max, frameTrig.Text & " : " & lblTrigValue.Text) = -1 Then Exit Sub
        JudgeTrigValue()
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Both Static locals keep their values across ticks. Each tick first toggles visibility
        ' and then updates the label text, which makes the label blink at the timer interval.
        Static bVisible As Boolean
        Static iTrigState As Short
        StateBlink(bVisible)
        ShowState(iTrigState, giSamplingState)
    End Sub

    Private Sub StateBlink(ByRef bVisible As Boolean)
        ' Idle forces the label visible. WaitTrig, Run and DataTran flip it each call, giving one
        ' tick on and one tick off. Any other state leaves bVisible unchanged.
        Select Case giSamplingState
            Case enmCommuState.SAMPLING_Idle
                bVisible = True
            Case enmCommuState.SAMPLING_WaitTrig
                bVisible = Not bVisible
            Case enmCommuState.SAMPLING_Run
                bVisible = Not bVisible
            Case enmCommuState.SAMPLING_DataTran
                bVisible = Not bVisible
        End Select
        If bVisible Then
            lblSamplingStat.Visible = True
        Else
            lblSamplingStat.Visible = False
        End If
    End Sub

    Private Sub sldAxisY_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles sldAxisY.Scroll
        ' ThumbTrack passes the live value while the thumb is dragged, and EndScroll runs the full
        ' ValueChanged handler once on release. Other scroll types are ignored.
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.ThumbTrack
                sldAxisY_Scroll_Renamed(eventArgs.NewValue)
            Case System.Windows.Forms.ScrollEventType.EndScroll
                sldAxisY_ValueChanged(eventSender, eventArgs)
        End Select
    End Sub

    Private Sub sldAxisX_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles sldAxisX.Scroll
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.ThumbTrack
                sldAxisX_Scroll_Renamed(eventArgs.NewValue)
            Case System.Windows.Forms.ScrollEventType.EndScroll
                sldAxisX_ValueChanged(eventSender, eventArgs)
        End Select
    End Sub

    ''' <summary>
    ''' Stores the value-space rectangle for the graph. The cached width and height are the divisors
    ''' in pGraphX_V2P and pGraphY_V2P, so equal X1 and X2, or equal Y1 and Y2, leave a zero
    ''' divisor.
    ''' </summary>
    Public Sub picGraphSetRange(ByVal lX1 As Long, ByVal lY1 As Long, ByVal lX2 As Long, ByVal lY2 As Long)
        lpicGraph_lX1 = lX1
        lpicGraph_lY1 = lY1
        lpicGraph_lX2 = lX2
        lpicGraph_lY2 = lY2
        lpicGraph_Height = lY2 - lY1
        lpicGraph_Width = lX2 - lX1
    End Sub

    Public Sub picGraph_DrawLine(ByVal mypen As Pen, ByVal x1 As Long, ByVal y1 As Long, ByVal x2 As Long, ByVal y2 As Long)
        Dim sX1 As Single = pGraphX_V2P(x1)
        Dim sX2 As Single = pGraphX_V2P(x2)
        Dim sY1 As Single = pGraphY_V2P(y1)
        Dim sY2 As Single = pGraphY_V2P(y2)
        picGraph.DrawLine(mypen, sX1, sY1, sX2, sY2)
        picGraph_ctrl.Image = Bit_picGraph
    End Sub

    ''' <summary>
    ''' Maps a value onto PICGRAPH_WIDTH*10 pixels, ten widths to match the 10x-wide graph bitmap.
    ''' For lX1=0, width 1000 and PICGRAPH_WIDTH 500, value 100 gives 100*5000/1000 = 500. Results
    ''' are clamped only at the right edge, so values below lX1 give negative positions.
    ''' </summary>
    Public Function pGraphX_V2P(ByVal lXvalue As Long) As Single
        lXvalue = lXvalue - lpicGraph_lX1
        Dim sPos As Single = lXvalue * PICGRAPH_WIDTH * 10 / lpicGraph_Width
        If sPos > PICGRAPH_WIDTH_TOTAL - 1 Then sPos = PICGRAPH_WIDTH_TOTAL - 1
        Return sPos
    End Function

    ''' <summary>
    ''' Flips Y so lY1 lands on the bottom edge (sHeight) and larger values move up. The clamp
    ''' leaves the highest values at pixel 1. With a range height of 7000 and sHeight 700, value
    ''' 3500 gives 350.
    ''' </summary>
    Public Function pGraphY_V2P(ByVal lYvalue As Long) As Single
        Dim sPos As Single
        Dim sHeight As Single = PICGRAPH_HEIGHT_TOTAL
        lYvalue = lYvalue - lpicGraph_lY1
        sPos = lYvalue * sHeight / lpicGraph_Height
        If sPos > sHeight - 1 Then sPos = sHeight - 1
        sPos = -sPos + sHeight
        Return sPos
    End Function

    Public Sub PicInfoSetRange(ByVal lX1 As Long, ByVal lY1 As Long, ByVal lX2 As Long, ByVal lY2 As Long)
        lpicInfo_lX1 = lX1
        lpicInfo_lY1 = lY1
        lpicInfo_lX2 = lX2
        lpicInfo_lY2 = lY2
        lpicInfo_Height = lY2 - lY1
        lpicInfo_Width = lX2 - lX1
    End Sub

    Public Sub picInfoYSetRange(ByVal lX1 As Long, ByVal lY1 As Long, ByVal lX2 As Long, ByVal lY2 As Long)
        lpicInfoY_lX1 = lX1
        lpicInfoY_lY1 = lY1
        lpicInfoY_lX2 = lX2
        lpicInfoY_lY2 = lY2
        lpicInfoY_Height = lY2 - lY1
        lpicInfoY_Width = lX2 - lX1
    End Sub

    Public Sub picScaleXSetRange(ByVal lX1 As Long, ByVal lY1 As Long, ByVal lX2 As Long, ByVal lY2 As Long)
        lpicScaleX_lX1 = lX1
        lpicScaleX_lY1 = lY1
        lpicScaleX_lX2 = lX2
        lpicScaleX_lY2 = lY2
        lpicScaleX_Height = lY2 - lY1
        lpicScaleX_Width = lX2 - lX1
    End Sub

    Public Sub picScaleYSetRange(ByVal lX1 As Long, ByVal lY1 As Long, ByVal lX2 As Long, ByVal lY2 As Long)
        lpicScaleY_lX1 = lX1
        lpicScaleY_lY1 = lY1
        lpicScaleY_lX2 = lX2
        lpicScaleY_lY2 = lY2
        lpicScaleY_Height = lY2 - lY1
        lpicScaleY_Width = lX2 - lX1
    End Sub

    ''' <summary>
    ''' Scale-Y strip X mapping, using the same offset, scale and right-edge clamp as the graph.
    ''' </summary>
    Public Function picScaleY_X_V2P(ByVal lXvalue As Long) As Single
        lXvalue = lXvalue - lpicScaleY_lX1
        Dim sPos As Single = lXvalue * PICSCALE_Y_WIDTH / lpicScaleY_Width
        If sPos > PICSCALE_Y_WIDTH - 1 Then sPos = PICSCALE_Y_WIDTH - 1
        Return sPos
    End Function

    ''' <summary>
    ''' Flipped like pGraphY_V2P, but over the PICSCALE_Y_HEIGHT strip.
    ''' </summary>
    Public Function picScaleY_Y_V2P(ByVal lYvalue As Long) As Single
        lYvalue = lYvalue - lpicScaleY_lY1
        Dim sPos As Single = lYvalue * PICSCALE_Y_HEIGHT / lpicScaleY_Height
        If sPos > PICSCALE_Y_HEIGHT - 1 Then sPos = PICSCALE_Y_HEIGHT - 1
        sPos = -sPos + PICSCALE_Y_HEIGHT
        Return sPos
    End Function

    ''' <summary>
    ''' Takes a Single, so fractional positions pass through to text placement.
    ''' </summary>
    Public Function picScaleX_X_V2P(ByVal lXvalue As Single) As Single
        lXvalue = lXvalue - lpicScaleX_lX1
        Dim sPos As Single = lXvalue * PICSCALE_X_WIDTH / lpicScaleX_Width
        If sPos > PICSCALE_X_WIDTH - 1 Then sPos = PICSCALE_X_WIDTH - 1
        Return sPos
    End Function

    Public Function picScaleX_Y_V2P(ByVal lYvalue As Long) As Single
        lYvalue = lYvalue - lpicScaleX_lY1
        Dim sPos As Single = lYvalue * PICSCALE_X_HEIGHT / lpicScaleX_Height
        If sPos > PICSCALE_X_HEIGHT - 1 Then sPos = PICSCALE_X_HEIGHT - 1
        ' The result is flipped around 17 twips converted to pixels rather than around the strip
        ' height.
        sPos = -sPos + VB6.TwipsToPixelsY(17)
        Return sPos
    End Function

    Public Function picInfoY_X_V2P(ByVal lXvalue As Long) As Single
        lXvalue = lXvalue - lpicInfoY_lX1
        Dim sPos As Single = lXvalue * PICINFO_Y_WIDTH / lpicInfoY_Width
        If sPos > PICINFO_Y_WIDTH - 1 Then sPos = PICINFO_Y_WIDTH - 1
        Return sPos
    End Function

    ''' <summary>
    ''' Returns Long, so the Single position is rounded to a whole pixel on return.
    ''' </summary>
    Public Function picInfoY_Y_V2P(ByVal lYvalue As Long) As Long
        lYvalue = lYvalue - lpicInfoY_lY1
        Dim sPos As Single = lYvalue * PICINFO_Y_HEIGHT / lpicInfoY_Height
        If sPos > PICINFO_Y_HEIGHT - 1 Then sPos = PICINFO_Y_HEIGHT - 1
        sPos = -sPos + PICINFO_Y_HEIGHT
        Return sPos
    End Function

    Public Function picInfo_X_V2P(ByVal lXvalue As Long) As Single
        lXvalue = lXvalue - lpicInfo_lX1
        Dim sPos As Single = lXvalue * PICINFO_WIDTH / lpicInfo_Width
        If sPos > PICINFO_WIDTH - 1 Then sPos = PICINFO_WIDTH - 1
        Return sPos
    End Function

    Public Function picInfo_Y_V2P(ByVal lYvalue As Long) As Single
        lYvalue = lYvalue - lpicInfo_lY1
        Dim sPos As Single = lYvalue * PICINFO_HEIGHT / lpicInfo_Height
        If sPos > PICINFO_HEIGHT - 1 Then sPos = PICINFO_HEIGHT - 1
        sPos = -sPos + PICINFO_HEIGHT
        Return sPos
    End Function

    Public Sub picScaleX_DrawString(ByVal sStr As String, ByVal fnt As System.Drawing.Font, ByVal myBrushes As Brush, ByVal x1 As Single, ByVal y1 As Single)
        Dim sX As Single = picScaleX_X_V2P(x1)
        ' The y1 argument is ignored, and text always starts at the top of the X-scale strip.
        Dim sY As Single = 0
        picScaleX.DrawString(sStr, fnt, myBrushes, sX, sY)
        picScaleX_ctrl.Image = Bit_picScaleX
    End Sub

    Public Sub picScaleY_DrawString(ByVal sStr As String, ByVal fnt As System.Drawing.Font, ByVal myBrushes As Brush, ByVal x1 As Long, ByVal y1 As Long)
        Dim sX As Single = picScaleY_X_V2P(x1)
        Dim sY As Single = picScaleY_Y_V2P(y1)
        picScaleY.DrawString(sStr, fnt, myBrushes, sX, sY)
        picScaleY_ctrl.Image = Bit_picScaleY
    End Sub

    Public Sub picInfo_DrawString(ByVal sStr As String, ByVal fnt As System.Drawing.Font, ByVal myBrushes As Brush, ByVal x1 As Long, ByVal y1 As Long)
        Dim sX As Single = picInfo_X_V2P(x1)
        Dim sY As Single = picInfo_Y_V2P(y1)
        picInfo.DrawString(sStr, fnt, myBrushes, sX, sY)
        PicInfo_ctrl.Image = Bit_picInfo
    End Sub

    Public Sub VlcStateDisp(ByVal iState As Integer)
        ' 0 hides the three VLC labels. 1 shows them with text 42 and a red lamp. 2 shows them
        ' with text 43 and a white lamp. Other values change nothing.
        Select Case iState
            Case 0
                lblVlcState.Visible = False
                lblVlcStateLamp.Visible = False
                lblVlc.Visible = False
                lblVlcState.BackColor = Color.White
            Case 1
                lblVlcState.Visible = True
                lblVlcStateLamp.Visible = True
                lblVlc.Visible = True
                lblVlcState.Text = frmStrageStr(42)
                lblVlcStateLamp.BackColor = Color.Red
            Case 2
                lblVlcState.Visible = True
                lblVlcStateLamp.Visible = True
                lblVlc.Visible = True
                lblVlcState.Text = frmStrageStr(43)
                lblVlcStateLamp.BackColor = Color.White
        End Select
    End Sub

    Private Sub frmStrage_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Runs only once the resize helper exists and while mbSizeChangeEventEnb is set. The
        ' border-style methods clear that flag so their own size change does not trigger a second
        ' resize.
        If Not IsNothing(_form_resize) And mbSizeChangeEventEnb Then FormReSize()
    End Sub

    Private Sub FormReSize()
        ' The helper's resize runs first, so the grid and picture sizes read below are the new
        ' ones.
        _form_resize._resize()

        Dim iRowHeight, iRow As Integer
        Dim gScaleY As Graphics
        Dim bmpScaleY As Bitmap
        Dim iScaleYHeight As Integer
        Dim gScaleX As Graphics
        Dim bmpScaleX As Bitmap
        Dim iScaleXWidth As Integer

        If flxMoni.RowCount <> 0 Then
            ' Row height is the grid height divided by the wanted row count, truncated; 300 pixels
            ' for 10 rows gives 30.
            iRowHeight = Int(flxMoni.Height / miDispRowsflxMoni)
            For iRow = 0 To flxMoni.RowCount - 1
                flxMoni.Rows(iRow).Height = iRowHeight
            Next
        End If

        If flxSpe.RowCount <> 0 Then
            iRow = flxSpe.DisplayedRowCount(True)
            iRowHeight = Int(flxSpe.Height / miDispRowsflxSpe)
            For iRow = 0 To flxSpe.RowCount - 1
                flxSpe.Rows(iRow).Height = iRowHeight
            Next
        End If

        ' Graph, scale-Y and scale-X bitmaps are rebuilt as stretched copies of the base bitmaps.
        ' The graph is 10x Picture1 wide and 7x tall, scale Y is 7x tall, and scale X is 10x wide,
        ' so the strips line up with the graph.
        SetPicGraph_ctrl()

        iScaleYHeight = Picture1.Height * 7.0
        bmpScaleY = New Bitmap(Picture3.Width, iScaleYHeight)
        gScaleY = Graphics.FromImage(bmpScaleY)
        gScaleY.DrawImage(Bit_picScaleY, 0, 0, bmpScaleY.Width, bmpScaleY.Height)
        picScaleY_ctrl.Image = bmpScaleY
        ' The visible graph size is kept in twips for scroll and scale code.
        lGraphVisibleWidthY = VB6.PixelsToTwipsX(Picture1.Height)

        iScaleXWidth = Picture1.Width * 10
        bmpScaleX = New Bitmap(iScaleXWidth, Picture2.Height)
        gScaleX = Graphics.FromImage(bmpScaleX)
        gScaleX.DrawImage(Bit_picScaleX, 0, 0, bmpScaleX.Width, bmpScaleX.Height)
        picScaleX_ctrl.Image = bmpScaleX
        lGraphVisibleWidthX = VB6.PixelsToTwipsX(Picture1.Width)
    End Sub

    ''' <summary>
    ''' Bit_picGraph stays the drawing source, and the control shows a new stretched copy.
    ''' picGraph_DrawLine later assigns Bit_picGraph itself back to the control.
    ''' </summary>
    Public Sub SetPicGraph_ctrl()
        Dim gGraph As Graphics
        Dim bmpGraph As Bitmap
        Dim iWidth As Integer = Picture1.Width * 10
        Dim iHeight As Integer = Picture1.Height * 7.0
        bmpGraph = New Bitmap(iWidth, iHeight)
        gGraph = Graphics.FromImage(bmpGraph)
        gGraph.DrawImage(Bit_picGraph, 0, 0, bmpGraph.Width, bmpGraph.Height)
        picGraph_ctrl.Image = bmpGraph
    End Sub

    Public Sub FormBorderSizable()
        ' The form is hidden and SizeChanged handling is suspended while the border style changes.
        ' FormReSize is then called directly once, and handling is turned back on before the form
        ' is shown again.
        Me.Visible = False
        mbSizeChangeEventEnb = False
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        SizeGripStyle = System.Windows.Forms.SizeGripStyle.Auto
        If Not IsNothing(_form_resize) Then FormReSize()
        mbSizeChangeEventEnb = True
        Me.Visible = True
    End Sub

    Public Sub FormBorderFixed()
        ' Same sequence as FormBorderSizable, with a fixed dialog border and no size grip.
        Me.Visible = False
        mbSizeChangeEventEnb = False
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        If Not IsNothing(_form_resize) Then FormReSize()
        mbSizeChangeEventEnb = True
        Me.Visible = True
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case WM_SIZING
                ' Reads the proposed drag rectangle and moves one edge so width:height stays
                ' formWidth:formHeight. Which edge moves depends on the side or corner dragged.
                ' With an 800x600 base, dragging the right edge to width 1000 sets the height to
                ' 600*1000/800 = 750.
                Dim rc As RECT = CType(Marshal.PtrToStructure(m.LParam, GetType(RECT)), RECT)
                Dim iWidth As Integer = rc.right - rc.left
                Dim iHeight As Integer = rc.bottom - rc.top
                Select Case m.WParam.ToInt32()
                    Case WMSZ_LEFT, WMSZ_RIGHT
                        rc.bottom = rc.top + formHeight * iWidth / formWidth
                    Case WMSZ_TOP, WMSZ_BOTTOM
                        rc.right = rc.left + formWidth * iHeight / formHeight
                    Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
                        rc.left = rc.right - formWidth * iHeight / formHeight
                    Case WMSZ_TOPRIGHT
                        rc.top = rc.bottom - formHeight * iWidth / formWidth
                    Case WMSZ_BOTTOMRIGHT
                        rc.bottom = rc.top + formHeight * iWidth / formWidth
                End Select
                formLimit(rc)
                ' The adjusted rectangle is written back into the message. WM_SIZING and
                ' WM_DISPLAYCHANGE are handled here and are not passed to MyBase.WndProc.
                Marshal.StructureToPtr(rc, m.LParam, False)
            Case WM_DISPLAYCHANGE
                ' After a display change, the form is shrunk to fit the working area.
                If SystemInformation.WorkingArea.Width < Me.Width Then Me.Width = SystemInformation.WorkingArea.Width
                If SystemInformation.WorkingArea.Height < Me.Height Then Me.Height = SystemInformation.WorkingArea.Height
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Clamps the height to the primary screen's working area and recomputes the width by ratio,
    ''' then does the same for the width. For a 4:3 base on a 1200x700 area, 1600x1200 becomes 700
    ''' tall and 933 wide, which already fits the width.
    ''' </summary>
    Public Sub formLimit(ByRef rc As RECT)
        Dim iScreenHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
        Dim iScreenWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width

        If iScreenHeight < rc.bottom - rc.top Then
            rc.bottom = iScreenHeight + rc.top
            rc.right = rc.left + formWidth * (rc.bottom - rc.top) / formHeight
        End If
        If iScreenWidth < rc.right - rc.left Then
            rc.right = iScreenWidth + rc.left
            rc.bottom = rc.top + formHeight * (rc.right - rc.left) / formWidth
        End If
    End Sub

    ''' <summary>
    ''' Twenty channels, matching slots 0 to 19 in typMeasureData and Join2Data.
    ''' </summary>
    Private Const CH_NUM_MAX As Short = 20
    ''' <summary>
    ''' One measurement's 20 channel buffers plus the blank time that saveFile writes in its header
    ''' line. Initialize must run before ch is indexed, because structure arrays start as Nothing.
    ''' </summary>
    Private Structure typMeasureData
        <VBFixedArray(19)> Dim ch() As typGraphData
        Dim iBlankTime As Short

        Public Sub Initialize()
            ReDim ch(19)
        End Sub
    End Structure

    ''' <summary>
    ''' Holds two entries per field, one per trigger row. Initialize allocates all three arrays.
    ''' </summary>
    Private Structure typCalcBlankTime
        <VBFixedArray(1)> Dim lTrigDiff() As Integer
        <VBFixedArray(1)> Dim bInit() As Boolean
        <VBFixedArray(1)> Dim iCh() As Short

        Public Sub Initialize()
            ReDim lTrigDiff(1)
            ReDim bInit(1)
            ReDim iCh(1)
        End Sub
    End Structure

    ''' <summary>
    ''' The field order and the Integer type match the Win32 RECT layout. Marshal.PtrToStructure and
    ''' Marshal.StructureToPtr in WndProc depend on this.
    ''' </summary>
    Public Structure RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure

    Private Structure TYPE_MeaInfo
        Dim iNum() As Short
        Dim sName() As String
        Dim dMul() As Double
        Dim iSpe() As Short
        Dim iGraphSave() As Short
        Dim iScale() As Short
        Dim sUnit() As String
        Dim iItems As Short
    End Structure

    ''' <summary>
    ''' Read by StateBlink and ShowState; DataTran only makes the label blink.
    ''' </summary>
    Private Enum enmCommuState
        SAMPLING_Idle = 0
        SAMPLING_WaitTrig = 1
        SAMPLING_Run = 2
        SAMPLING_DataTran = 3
    End Enum

    Private Enum enmFixedY
        FIXED_SCRTop = 0
        FIXED_SCRMid = 1
        FIXED_SCRBottom = 2
    End Enum

    Private Enum enmGETBUF
        GETBUF_OK = 0
        GETBUF_CommErr = 1
        GETBUF_Nothing = 2
    End Enum

    Private Enum enmOptionData
        OPTION_ChA = 5
        OPTION_ChB = 6
    End Enum

    Private Enum enmTrigCalc
        TRIGCalc_Value = 0
        TRIGCalc_And = 1
        TRIGCalc_or = 2
    End Enum

    Private Enum enmTrigCtrlValue
        TRIGCtrlValue_Invalid = 0
        TRIGCtrlValue_Auto = 1
        TRIGCtrlValue_Ch1 = 2
        TRIGCtrlValue_Ch2 = 3
        TRIGCtrlValue_Or = 4
        TRIGCtrlValue_And = 5
    End Enum

    ''' <summary>
    ''' TRIGEdge_DIO has the same value as TRIGEdge_H, so the two cannot be told apart by value.
    ''' </summary>
    Private Enum enmTrigEdge
        TRIGEdge_Up = 0
        TRIGEdge_Down = 1
        TRIGEdge_H = 2
        TRIGEdge_L = 3
        TRIGEdge_DIO = 2
    End Enum

    ''' <summary>
    ''' ShowState sets TRIGState_Fin back to Wait after showing it once.
    ''' </summary>
    Private Enum enmTrigState
        TRIGState_Wait = 0
        TRIGState_GettingData = 1
        TRIGState_Fin = 2
        TRIGState_TimeOut = 3
    End Enum

    Private Structure typCommFlg
        Dim SamplingStart As Boolean
        Dim SamplingStop As Boolean
        Dim CommuRunning As Boolean
        Dim CommuStop As Boolean
        Dim MeaRepeat As Boolean
        Dim bMoniTimer As Boolean
        Dim bDrawTimer As Boolean
        Dim bSetPara As Boolean
        Dim bCommFin As Boolean
    End Structure

    '
    '   ƒJ[ƒ\ƒ‹@âœ
    '
    Private Structure typCursor

        '
        '   Š—LƒXƒe[ƒ^ƒX
        '
        Dim lColor As Integer           ' ‰æ–Ê‚É•\Ž¦‚·‚é•¶Žš—ñF
        Dim sStr As String              ' ‰æ–Ê‚É•\Ž¦‚·‚é•¶Žš—ñ
        ''' <summary>
        ''' Checked by DrawCursorTrig before any trigger cursor is drawn.
        ''' </summary>
        Dim bVisible As Boolean
        Dim iSelWidth As Short          ' »Ý‚ÌƒJ[ƒ\ƒ‹‚Ì‘–ˆÊ’u‚Æ‚Ì·
        ''' <summary>
        ''' The X position in graph value units passed to picGraph_DrawLine. It is Short, so the
        ''' Single computed in DrawCursorTrig is rounded when stored.
        ''' </summary>
        Dim iPos As Short               ' offset‹t‚©‚çŒvŽZ‚·‚éƒ|ƒCƒ“ƒg•ª

        '
        '   Š—LƒXƒe[ƒ^ƒX ‚Ü‚è‚Ü‚é
        '
        Dim iNum As Short                ' ƒf[ƒ^”Ô†
        Dim bXAxis As Boolean           ' X²‚Ü‚½‚ÍY²
    End Structure

    Private Structure typCursorRedraw
        Dim iMeaSpan() As Short
        Dim iMeaOffset() As Short
        Dim iMeaVisible() As Short
        Dim iDioSpan() As Short
        Dim iDioOffset() As Short
        Dim iDioVisible() As Short
    End Structure

    Private Structure typDriveInfo
        Dim sMin As String
        Dim sMax As String
        Dim iAdrEE As Short
        Dim iAdrRAM As Short
        Dim sUnit As String
        Dim iMoniNum As Short
        Dim dFig As Double
    End Structure

    Private Structure typFlag
        Dim bCommStop As Boolean
        Dim bSampling As Boolean
        Dim bCommStart As Boolean
    End Structure

    Private Structure typGraphData
        ''' <summary>
        ''' Values indexed by sample number; saveFile reads indices 0 to tIdx.lDataNew inclusive.
        ''' </summary>
        Dim iData() As Single
        Dim lDataCount As Integer
        Dim lColor As Integer
        Dim iFlex As Short
        Dim iFlexRow As Short
        Dim bDisp As Boolean
    End Structure

    Private Structure typGraphDisp
        Dim sTimeInterval As Single
        Dim sPointInterval As Single
        Dim iInterval As Integer
        Dim sXRange As Single
    End Structure

    '
    '   Index
    '
    Private Structure typIdx

        Dim lPicPoint As Integer
        Dim lDataPre As Integer
        ''' <summary>
        ''' Index of the newest sample. It is used inclusively in saveFile, and 0 here together with
        ''' itMeaNum 0 stops DrawCursorTrig.
        ''' </summary>
        Dim lDataNew As Integer
        Dim lDrawFin As Integer

    End Structure

    Private Structure typLineColor
        Dim lNew As Integer
        Dim lOld As Integer
    End Structure

    Private Structure typMeaData
        Dim iID As Short
        Dim iMabikiPrecision As Short
    End Structure

    Private Structure typOverWrite
        Dim iMeaCount As Short
        Dim lDataCountMin As Integer
    End Structure

    Private Structure typScale
        Dim sSpan As Single
        Dim iOffset As Short
    End Structure

    Private Structure typZoomAxis
        Dim tIdx As typIdx
        Dim iDataNumMid As Short
        Dim lDataWidth As Integer
        Dim lPointShiftFromDataNumMid As Integer
        Dim lShiftLeft As Integer
        Dim lShiftRight As Integer
    End Structure

    Private Structure typZoomX
        Dim tSaveIdx As typIdx
        Dim bEnable As Boolean
        Dim lFirstDataNum As Integer
        Dim iPreTimeInterval As Short
        Dim iPrePointInterval As Short
        Dim sSpan As Single
        Dim iPreRangeCmb As Short
        Dim iSaveCmb As Short
        Dim iSlider As Short
    End Structure

    Private Structure typZoomY
        Dim bEnable As Boolean
        Dim iPerFixed As Short
        Dim iPerOffset As Short
        Dim sZoomSpan As Single
        Dim sPreZoomSpan As Single
        Dim sPrePerTop As Single
        Dim iPreCmbListIndex As Short
        Dim iFixedPos As Short
        Dim l2MidOffset As Integer
        Dim sPicMidPer As Single
        Dim sPicTopPer As Single
        Dim iPreRangeCmb As Short
        Dim iSaveCmb As Short
        Dim iSlider As Short
    End Structure

End Class
