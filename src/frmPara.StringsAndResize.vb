' Loads the form's localized captions, message strings and tooltips, and keeps the window's
' width-to-height ratio while the user drags its border. StrInit reads every visible text from the
' string table through GetStrTbl and GetStrTblTip and caches the numbered messages in frmParaStr.
' WndProc rewrites each WM_SIZING drag rectangle to the formWidth:formHeight proportion and clamps
' it with formLimit. The resulting SizeChanged event then runs FormReSize, which calls the shared
' _form_resize helper and stretches the grid rows to fill grdParaData.
Imports System.Runtime.InteropServices

Partial Public Class frmPara
    Inherits System.Windows.Forms.Form


    ' 윤곽 이동을 위한 Rect 구조체 추가(윈도우 생성 단계) 
    Structure RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure


    ''' <summary>
    ''' Sets every caption and tooltip from the string table. The value returned is never assigned,
    ''' so callers always receive 0.
    ''' </summary>
    Public Function StrInit() As Short

        Label2.Text = GetStrTbl("frmPara.Label2.Caption")
        Label1.Text = GetStrTbl("frmPara.Label1.Caption")
        frmTransfer.Text = GetStrTbl("frmPara.frmTransfer.Caption")
        cmdWrite.Text = GetStrTbl("frmPara.cmdWrite.Caption")
        cmdRead.Text = GetStrTbl("frmPara.cmdRead.Caption")
        frmCmpData.Text = GetStrTbl("frmPara.frmCmpData.Caption")
        CmdCmpDefault.Text = GetStrTbl("frmPara.CmdCmpDefault.Caption")
        CmdCmpFile.Text = GetStrTbl("frmPara.CmdCmpFile.Caption")
        frmCmpData.Text = GetStrTbl("frmPara.frmCmpData.Caption")
        frmFileOpen.Text = GetStrTbl("frmPara.frmFileOpen.Caption")
        frmFileSave.Text = GetStrTbl("frmPara.frmFileSave.Caption")
        cmdFileRead.Text = GetStrTbl("frmPara.cmdFileRead.Caption")
        cmdFileSave.Text = GetStrTbl("frmPara.cmdFileSave.Caption")
        cmdFileSaveAs.Text = GetStrTbl("frmPara.cmdFileSaveAs.Caption")
        lblUnitName.Text = GetStrTbl("frmPara.lblUnitName.Caption")
        lblMFG.Text = GetStrTbl("frmPara.lblMFG.Caption")
        lblComment.Text = GetStrTbl("frmPara.lblComment.Caption")
        frmFileInfo.Text = GetStrTbl("frmPara.frmFileInfo.Caption")
        frmExcel.Text = GetStrTbl("frmPara.frmExcel.Caption")
        cmdExcelOutput.Text = GetStrTbl("frmPara.cmdExcelOutPut.Caption")
        frmSMD.Text = GetStrTbl("frmPara.frmSMD.Caption")
        lblModel.Text = GetStrTbl("frmPara.lblModel.Caption")
        lblModifier.Text = GetStrTbl("frmPara.lblModifier.Caption")
        lblModifiedDate.Text = GetStrTbl("frmPara.lblModifiedDate.Caption")
        lblCombined.Text = GetStrTbl("frmPara.lblCombined.Caption")
        lblSingle.Text = GetStrTbl("frmPara.lblSingle.Caption")
        lblOrderNum.Text = GetStrTbl("frmPara.lblOrderNum.Caption")

        ' Only indices 1 through 74 are filled, and index 0 is left as it was. The frmParaStr
        ' array must therefore have an upper bound of at least 74.
        frmParaStr(1) = GetStrTbl("frmParaStr(1)")
        frmParaStr(2) = GetStrTbl("frmParaStr(2)")
        frmParaStr(3) = GetStrTbl("frmParaStr(3)")
        frmParaStr(4) = GetStrTbl("frmParaStr(4)")
        frmParaStr(5) = GetStrTbl("frmParaStr(5)")
        frmParaStr(6) = GetStrTbl("frmParaStr(6)")
        frmParaStr(7) = GetStrTbl("frmParaStr(7)")
        frmParaStr(8) = GetStrTbl("frmParaStr(8)")
        frmParaStr(9) = GetStrTbl("frmParaStr(9)")
        frmParaStr(10) = GetStrTbl("frmParaStr(10)")
        frmParaStr(11) = GetStrTbl("frmParaStr(11)")
        frmParaStr(12) = GetStrTbl("frmParaStr(12)")
        frmParaStr(13) = GetStrTbl("frmParaStr(13)")
        frmParaStr(14) = GetStrTbl("frmParaStr(14)")
        frmParaStr(15) = GetStrTbl("frmParaStr(15)")
        frmParaStr(16) = GetStrTbl("frmParaStr(16)")
        frmParaStr(17) = GetStrTbl("frmParaStr(17)")
        frmParaStr(18) = GetStrTbl("frmParaStr(18)")
        frmParaStr(19) = GetStrTbl("frmParaStr(19)")
        frmParaStr(20) = GetStrTbl("frmParaStr(20)")
        frmParaStr(21) = GetStrTbl("frmParaStr(21)")
        frmParaStr(22) = GetStrTbl("frmParaStr(22)")
        frmParaStr(23) = GetStrTbl("frmParaStr(23)")
        frmParaStr(24) = GetStrTbl("frmParaStr(24)")
        frmParaStr(25) = GetStrTbl("frmParaStr(25)")
        frmParaStr(26) = GetStrTbl("frmParaStr(26)")
        frmParaStr(27) = GetStrTbl("frmParaStr(27)")
        frmParaStr(28) = GetStrTbl("frmParaStr(28)")
        frmParaStr(29) = GetStrTbl("frmParaStr(29)")
        frmParaStr(30) = GetStrTbl("frmParaStr(30)")
        frmParaStr(31) = GetStrTbl("frmParaStr(31)")
        frmParaStr(32) = GetStrTbl("frmParaStr(32)")
        frmParaStr(33) = GetStrTbl("frmParaStr(33)")
        frmParaStr(34) = GetStrTbl("frmParaStr(34)")
        frmParaStr(35) = GetStrTbl("frmParaStr(35)")
        frmParaStr(36) = GetStrTbl("frmParaStr(36)")
        frmParaStr(37) = GetStrTbl("frmParaStr(37)")
        frmParaStr(38) = GetStrTbl("frmParaStr(38)")
        frmParaStr(39) = GetStrTbl("frmParaStr(39)")
        frmParaStr(40) = GetStrTbl("frmParaStr(40)")
        frmParaStr(41) = GetStrTbl("frmParaStr(41)")
        frmParaStr(42) = GetStrTbl("frmParaStr(42)")
        frmParaStr(43) = GetStrTbl("frmParaStr(43)")
        frmParaStr(44) = GetStrTbl("frmParaStr(44)")
        frmParaStr(45) = GetStrTbl("frmParaStr(45)")
        frmParaStr(46) = GetStrTbl("frmParaStr(46)")
        frmParaStr(47) = GetStrTbl("frmParaStr(47)")
        frmParaStr(48) = GetStrTbl("frmParaStr(48)")
        frmParaStr(49) = GetStrTbl("frmParaStr(49)")
        frmParaStr(50) = GetStrTbl("frmParaStr(50)")
        frmParaStr(51) = GetStrTbl("frmParaStr(51)")
        frmParaStr(52) = GetStrTbl("frmParaStr(52)")
        frmParaStr(53) = GetStrTbl("frmParaStr(53)")
        frmParaStr(54) = GetStrTbl("frmParaStr(54)")
        frmParaStr(55) = GetStrTbl("frmParaStr(55)")
        frmParaStr(56) = GetStrTbl("frmParaStr(56)")
        frmParaStr(57) = GetStrTbl("frmParaStr(57)")
        frmParaStr(58) = GetStrTbl("frmParaStr(58)")
        frmParaStr(59) = GetStrTbl("frmParaStr(59)")
        frmParaStr(60) = GetStrTbl("frmParaStr(60)")
        frmParaStr(61) = GetStrTbl("frmParaStr(61)")
        frmParaStr(62) = GetStrTbl("frmParaStr(62)")
        frmParaStr(63) = GetStrTbl("frmParaStr(63)")
        frmParaStr(64) = GetStrTbl("frmParaStr(64)")
        frmParaStr(65) = GetStrTbl("frmParaStr(65)")
        frmParaStr(66) = GetStrTbl("frmParaStr(66)")
        frmParaStr(67) = GetStrTbl("frmParaStr(67)")
        frmParaStr(68) = GetStrTbl("frmParaStr(68)")
        frmParaStr(69) = GetStrTbl("frmParaStr(69)")
        frmParaStr(70) = GetStrTbl("frmParaStr(70)")
        frmParaStr(71) = GetStrTbl("frmParaStr(71)")
        frmParaStr(72) = GetStrTbl("frmParaStr(72)")
        frmParaStr(73) = GetStrTbl("frmParaStr(73)")
        frmParaStr(74) = GetStrTbl("frmParaStr(74)")


        ' Type.GetTypeFromProgID returns Nothing when no COM class is registered for the
        ' Excel.Application ProgID. In that case the button shows table entry frmParaStr(72)
        ' instead of its usual caption.
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then
            cmdExcelOutput.Text = GetStrTbl("frmParaStr(72)")
        Else
            cmdExcelOutput.Text = GetStrTbl("frmPara.cmdExcelOutPut.Caption")
        End If


        ' Tooltip text comes from GetStrTblTip, a separate lookup from the one used for captions.
        ToolTip1.SetToolTip(txtFileName, GetStrTblTip("frmPara.txtFileName.tooltiptext"))
        ToolTip1.SetToolTip(txtUnitName, GetStrTblTip("frmPara.txtUnitName.tooltiptext"))
        ToolTip1.SetToolTip(txtMFG, GetStrTblTip("frmPara.txtMFG.tooltiptext"))
        ToolTip1.SetToolTip(txtComment, GetStrTblTip("frmPara.txtComment.tooltiptext"))

        ToolTip1.SetToolTip(cmdWrite, GetStrTblTip("frmPara.cmdWrite.tooltiptext"))
        ToolTip1.SetToolTip(cmdRead, GetStrTblTip("frmPara.cmdRead.tooltiptext"))
        ToolTip1.SetToolTip(CmdCmpDefault, GetStrTblTip("frmPara.cmdCmpDefault.tooltiptext"))
        ToolTip1.SetToolTip(CmdCmpFile, GetStrTblTip("frmPara.cmdCmpFile.tooltiptext"))
        ToolTip1.SetToolTip(cmdFileRead, GetStrTblTip("frmPara.cmdFileRead.tooltiptext"))
        ToolTip1.SetToolTip(cmdFileSave, GetStrTblTip("frmPara.cmdFileSave.tooltiptext"))
        ToolTip1.SetToolTip(cmdFileSaveAs, GetStrTblTip("frmPara.cmdFileSaveAs.tooltiptext"))

        ToolTip1.SetToolTip(cmdExcelOutput, GetStrTblTip("frmPara.cmdExcelOutput.tooltiptext"))


    End Function

    ''' <summary>
    ''' Relayout is skipped until _form_resize has been assigned. Before that, a size change only
    ''' moves the window.
    ''' </summary>
    Private Sub frmPara_SizeChanged(sender As Object, _
    e As System.EventArgs) Handles Me.SizeChanged
        ' 리사이즈 기능
        If Not IsNothing(_form_resize) Then
            FormReSize()
        End If
    End Sub


    ''' <summary>
    ''' Runs the shared _form_resize relayout first, so grdParaData already has its new height when
    ''' the row heights are worked out from it.
    ''' </summary>
    Private Sub FormReSize()
        _form_resize._resize()

        '- grid내 rows 높이 설정
        If grdParaData.RowCount <> 0 Then
            Dim rowHeight As Integer
            Dim i As Integer

            ' The division is floating-point and Int drops the fraction. For example, a grid
            ' height of 300 with 7 display rows gives 42.857, so each row is 42 pixels high and a
            ' few pixels are left at the bottom.
            rowHeight = Int(grdParaData.Height / miDispRowsgrdParaData)
            For i = 0 To grdParaData.RowCount - 1
                grdParaData.Rows(i).Height = rowHeight
            Next
        End If
    End Sub

    ''' <summary>
    ''' Calls SetRedraw(True) on pl before relaying out, so the new layout is painted.
    ''' </summary>
    Private Sub reDrawWithReSize()
        pl.SetRedraw(True)
        FormReSize()
    End Sub

    ''' <summary>
    ''' WM_SIZING and WM_DISPLAYCHANGE are handled here and not passed to MyBase.WndProc. Only other
    ''' messages get default handling.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case WM_SIZING
                ' For WM_SIZING, LParam points to the proposed window rectangle in screen
                ' coordinates. The rectangle is copied, adjusted, then written back so that
                ' Windows uses the adjusted size.
                Dim rc As RECT = CType(Marshal.PtrToStructure(m.LParam, GetType(RECT)), RECT)
                Dim nWidth As Integer = rc.right - rc.left
                Dim nHeight As Integer = rc.bottom - rc.top

                ' WParam names the edge or corner being dragged. The dimension the user changes is
                ' kept, and the other one is derived from formWidth:formHeight.
                Select Case m.WParam.ToInt32()
                    Case WMSZ_LEFT, WMSZ_RIGHT
                        ' Dragging a side edge sets the height from the width. With formWidth 800
                        ' and formHeight 600, a drag to 1000 wide gives bottom = top +
                        ' 600*1000/800 = top + 750. CInt rounds any fraction.
                        rc.bottom = CInt(rc.top + formHeight * nWidth / formWidth)
                    Case WMSZ_TOP, WMSZ_BOTTOM
                        rc.right = CInt(rc.left + formWidth * nHeight / formHeight)
                    Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
                        ' Left-hand corners move the left edge, with the width derived from the
                        ' current height, so the right edge stays anchored.
                        rc.left = CInt(rc.right - formWidth * nHeight / formHeight)
                    Case WMSZ_TOPRIGHT
                        ' The top-right corner moves the top edge, with the height derived from
                        ' the width, so the bottom edge stays anchored.
                        rc.top = CInt(rc.bottom - formHeight * nWidth / formWidth)
                    Case WMSZ_BOTTOMRIGHT
                        rc.bottom = CInt(rc.top + formHeight * nWidth / formWidth)
                End Select

                ' The clamp runs after the ratio is applied, so a proportional rectangle that
                ' would overflow the screen is shrunk again, still in proportion.
                formLimit(rc)
                Marshal.StructureToPtr(rc, m.LParam, False)
            ' After a display change, each dimension that exceeds the working area is cut to fit.
            ' Width and height are cut independently here, so the form's ratio is not kept.
            Case WM_DISPLAYCHANGE
                If SystemInformation.WorkingArea.Width < Me.Width Then
                    Me.Width = SystemInformation.WorkingArea.Width
                End If
                If SystemInformation.WorkingArea.Height < Me.Height Then
                    Me.Height = SystemInformation.WorkingArea.Height
                End If
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Shrinks rc to fit the primary screen's working area. It only moves the right and bottom
    ''' edges, so the top-left corner stays fixed.
    ''' </summary>
    Public Sub formLimit(ByRef rc As RECT)
        Dim scrHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
        Dim scrWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width

        ' Height is checked first, and the width is then rescaled from the clamped height. For
        ' example, a 1600x1200 rectangle on a 1920x1040 area with an 800:600 ratio becomes 1040
        ' high and 800*1040/600 = 1386.67, which rounds to 1387 wide. That fits, so the width
        ' check does nothing.
        If scrHeight < rc.bottom - rc.top Then
            rc.bottom = scrHeight + rc.top
            rc.right = CInt(rc.left + formWidth * (rc.bottom - rc.top) / formHeight)
        End If
        ' If the width still exceeds the screen, the width is clamped and the height is rescaled
        ' from it. Lowering the width only lowers the height, so the result fits both limits.
        If scrWidth < rc.right - rc.left Then
            rc.right = scrWidth + rc.left
            rc.bottom = CInt(rc.top + formHeight * (rc.right - rc.left) / formWidth)
        End If
    End Sub




End Class
