' Keeps the alarm window at the width-to-height ratio of formWidth to formHeight and fits it to
' the screen. FormFlexible restores a saved size from the profile, clamps it to the working area,
' centres the window and then lets _form_resize lay out the controls. Later size changes run
' _resize again and spread each grid's height evenly over its rows. While a border is dragged,
' WndProc rewrites the proposed rectangle to keep the ratio and passes it through formLimit. The
' file also declares data structures made of parallel arrays.
Partial Friend Class frmAlarm
    Inherits System.Windows.Forms.Form

    '変数の定義空間
    '----- サイズ変更 -----

    '---- データの構造体 ------
    Private Structure TYPE_AlarmHis
        Dim lAryAlmInfo() As Integer
    End Structure

    Private Structure TYPE_MeaInfo
        Dim iNum() As Short                     '収録番号
        Dim sName() As String                   '収録名称
        Dim dMul() As Double                    '収録倍率
        Dim iSpe() As Short                     '補正方式
        Dim iGraphSave() As Short
        Dim iScale() As Short
        Dim sUnit() As String
        Dim iItems As Short
    End Structure
    '-----   プロジェクトファイル　-------

    Public Structure RECT
        ''' <summary>
        ''' The field order left, top, right, bottom matches the rectangle that WndProc marshals
        ''' from LParam and back into it.
        ''' </summary>
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure


    Private Sub frmAlarm_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Row layout is skipped until _form_resize exists and the alarm info grid is visible. The
        ' selections below are cleared in every case.
        If Not (IsNothing(_form_resize)) And flxAlarmInfo.Visible Then
            _form_resize._resize()
            Dim b As Integer
            Dim c As Integer
            With flxAlarmName
                If .RowCount <> 0 Then
                    ' Int truncates, so all rows get the same height and any remainder is left
                    ' unused. For example, a 205-pixel grid with 4 rows gets 51-pixel rows. The
                    ' RowCount check avoids dividing by zero when the grid is empty.
                    b = Int(.Height / .RowCount)
                    For c = 0 To .RowCount - 1
                        .Rows(c).Height = b
                    Next
                End If
            End With
            With flxPresentInfo
                If .RowCount <> 0 Then
                    b = Int(.Height / .RowCount)
                    For c = 0 To .RowCount - 1
                        .Rows(c).Height = b
                    Next
                End If
            End With
            With flxAlarmInfo
                If .RowCount <> 0 Then
                    b = Int(.Height / .RowCount)
                    For c = 0 To .RowCount - 1
                        .Rows(c).Height = b
                    Next
                End If
            End With
        End If
        flxAlarmName.ClearSelection()
        flxPresentInfo.ClearSelection()
        flxAlarmInfo.ClearSelection()
    End Sub

    Sub FormFlexible()
        If Not (IsNothing(_form_resize)) Then
            ' A stored width or height is applied only when it is numeric, so a missing or bad
            ' entry keeps the current size.
            Dim wd As String = prof.ReadValue("user", "ifrmAlarmWidth")
            Dim ht As String = prof.ReadValue("user", "ifrmAlarmHeight")
            Dim scrX As Integer
            Dim scrY As Integer
            If IsNumeric(wd) = True Then Me.Width = wd
            If IsNumeric(ht) = True Then Me.Height = ht
            scrX = System.Windows.Forms.SystemInformation.WorkingArea.Width
            scrY = System.Windows.Forms.SystemInformation.WorkingArea.Height
            ' Clamping before centring keeps the computed location from going negative.
            If scrX < Me.Width Then
                Me.Width = scrX
            End If
            If scrY < Me.Height Then
                Me.Height = scrY
            End If
            Me.Location = New Point((scrX - Me.Width) / 2, (scrY - Me.Height) / 2)
            _form_resize._resize()
        End If
    End Sub
    '  フォームのマウスドラッグイベント処理
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim pRect As RECT
        Dim nTyhei_width As Integer
        Dim nTyhei_height As Integer
        Dim nRectShori As Integer

        Select Case m.Msg
            'サイズ処理
            Case WM_SIZING
                ' LParam holds the rectangle the user is dragging to, and WParam tells which edge
                ' or corner is moving.
                pRect = System.Runtime.InteropServices.Marshal.PtrToStructure(m.LParam, GetType(RECT))
                nTyhei_width = pRect.right - pRect.left
                nTyhei_height = pRect.bottom - pRect.top
                nRectShori = m.WParam.ToInt32
                Select Case nRectShori
                    ' Each branch rebuilds the side that is not being dragged from
                    ' formWidth:formHeight. The division yields a Double, which is rounded when it
                    ' is stored in the Integer field. With a ratio of 800:600, dragging the right
                    ' edge to width 1000 sets bottom to top + 750.
                    Case WMSZ_LEFT, WMSZ_RIGHT
                        'フォームの左右幅の拡大、縮小処理
                        pRect.bottom = pRect.top + (formHeight * nTyhei_width / formWidth)

                    Case WMSZ_TOP, WMSZ_BOTTOM
                        'フォームの上下幅の拡大、縮小処理
                        pRect.right = pRect.left + (formWidth * nTyhei_height / formHeight)

                    Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
                        pRect.left = pRect.right - (formWidth * nTyhei_height / formHeight)

                    Case WMSZ_TOPRIGHT
                        pRect.top = pRect.bottom - (formHeight * nTyhei_width / formWidth)

                    Case WMSZ_BOTTOMRIGHT
                        pRect.bottom = pRect.top + (formHeight * nTyhei_width / formWidth)
                End Select

                ' The screen limit is applied after the ratio fix. The result is then written back
                ' into the same buffer, so the system sizes the window to it.
                formLimit(pRect)

                System.Runtime.InteropServices.Marshal.StructureToPtr(pRect, m.LParam, False)

            ' When the display settings change, the window only shrinks to fit the new working
            ' area, and the ratio is not restored.
            Case WM_DISPLAYCHANGE
                If System.Windows.Forms.SystemInformation.WorkingArea.Width < Me.Width Then
                    Me.Width = System.Windows.Forms.SystemInformation.WorkingArea.Width
                End If
                If System.Windows.Forms.SystemInformation.WorkingArea.Height < Me.Height Then
                    Me.Height = System.Windows.Forms.SystemInformation.WorkingArea.Height
                End If

            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub
    ''' <summary>
    ''' Clamps the height first and rescales the width to the ratio, then clamps the width and
    ''' rescales the height. For example, with a working height of 700 and a ratio of 800:600, a
    ''' rectangle 900 high becomes 700 high and 933 wide.
    ''' </summary>
    Sub formLimit(ByRef rc As RECT)
        Dim sHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height()
        Dim sWidth As Integer

        sWidth = Screen.PrimaryScreen.WorkingArea.Width()

        If sHeight < (rc.bottom - rc.top) Then
            rc.bottom = sHeight + rc.top
            rc.right = rc.left + (formWidth * (rc.bottom - rc.top) / formHeight)
        End If

        If sWidth < (rc.right - rc.left) Then
            rc.right = sWidth + rc.left
            rc.bottom = rc.top + (formHeight * (rc.right - rc.left) / formWidth)
        End If
    End Sub
End Class
