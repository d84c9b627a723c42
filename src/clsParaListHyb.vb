''' <summary>
''' Runs a DataGridView as a parameter table: row 0 is a frozen header and parameter n sits in row
''' n+1, so each method adds 1 to its index. Columns are group, ID, name, value, mark image, compare
''' value, min, max and unit. Initialize must come first to attach the grid, and SetSize must size
''' the rows before any items or values are written. Numbers are stored as text with a trailing
''' space. A blank cell and Integer.MinValue stand for each other in both directions. The Multi
''' variants scale by a factor for display and divide it out when read.
''' </summary>
Friend Class clsParaListHyb
    ''' <summary>
    ''' Set by Initialize and used by every other method, so it is Nothing until Initialize runs.
    ''' </summary>
    Private mGrid As DataGridView
    ''' <summary>
    ''' Parameter count last passed to SetSize.
    ''' </summary>
    Private mnPara As Short

    ''' <summary>
    ''' The grid must already have at least nine columns and one row. sFormat must split into at
    ''' least six words, which fill the headers of columns 2, 3, 5, 6, 7 and 8 in that order.
    ''' </summary>
    Function Initialize(ByRef grid As DataGridView, ByRef sFormat As String) As Short
        Dim nCol As Short
        Dim sHeader() As String

        mGrid = grid
        ' Splitting on single spaces means two spaces in a row produce an empty header and shift
        ' the later ones, so "Name Value Cmp Min Max Unit" is the expected shape.
        sHeader = Split(sFormat, " ")

        With mGrid
            'セルサイズ設定
            .Columns(0).Width = 32
            .Columns(1).Width = 32
            .Columns(2).Width = 350
            .Columns(3).Width = 40
            .Columns(4).Width = 26
            .Columns(5).Width = 45
            .Columns(6).Width = 45
            .Columns(7).Width = 45
            .Columns(8).Width = 78   'UPDATE 2007-04-26

            'ヘッダーに文字列を設定
            mGrid(0, 0).Value = "Para"
            mGrid(1, 0).Value = "ID"
            mGrid(2, 0).Value = sHeader(0)
            mGrid(3, 0).Value = sHeader(1)
            ' The mark column's header is an image from the shared image list, not text.
            mGrid(4, 0).Value = CommonLib.gImgList.Images(6)
            mGrid(5, 0).Value = sHeader(2)
            mGrid(6, 0).Value = sHeader(3)
            mGrid(7, 0).Value = sHeader(4)
            mGrid(8, 0).Value = sHeader(5)

            .Columns(0).DefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            .Columns(1).DefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            .Rows(0).DefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            ' Freezing the header row keeps it visible while the parameter rows scroll.
            .Rows(0).Frozen = True

            For nCol = 0 To 8
                '中央寄せの設定
                mGrid(nCol, 0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next
        End With

    End Function


    'パラメータ数設定
    Function SetSize(ByVal nPara As Short)
        Dim i As Short
        Dim j As Short

        ' One extra row is kept for the header, so 3 parameters give RowCount 4. Existing rows are
        ' blanked below, which clears any earlier data.
        mnPara = nPara
        With mGrid
            ' Layout stays suspended while every cell is reset, to avoid a relayout per cell.
            .SuspendLayout()

            '設定パラメータ数と一致するよう、行数設定
            .RowCount = nPara + 1

            'データのない部分の表示
            For i = 1 To nPara
                For j = 0 To 8
                    ' The mark column holds an image, so it is cleared to Nothing. The other cells
                    ' get an empty string, which the Get methods read as no value.
                    If j = 4 Then
                        mGrid(j, i).Value = Nothing
                    Else
                        mGrid(j, i).Value = ""
                    End If

                    ' Text columns are centred and numeric columns are right-aligned.
                    Select Case j
                        '中央寄せ
                        Case 0, 1, 4, 8
                            mGrid(j, i).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            '右寄せ
                        Case 3, 5, 6, 7
                            mGrid(j, i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select

                Next

                mGrid(4, i).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            .ResumeLayout()

        End With

    End Function

    'パラメータ設定(値なし)
    Function SetItem(ByVal nIndex As Short, ByVal sGrp As String, ByVal iNum As Short, ByRef sName As String, ByVal lMin As Integer, ByVal lMax As Integer, ByRef dMulti As Double, ByRef sUnit As String) As Short
        Dim iPos As Short

        ' Row is parameter index plus one, to skip the header.
        iPos = nIndex + 1

        With mGrid
            .Columns(0).Selected = True
            mGrid(0, iPos).Value = sGrp
            ' Pads the ID to three characters: 7 becomes 007, 42 becomes 042 and 123 stays 123.
            ' Numbers of four or more digits keep only their last three.
            mGrid(1, iPos).Value = Right("00" & CStr(iNum), 3)
            '名称は前にスペース
            mGrid(2, iPos).Value = " " & sName
            ' Min and max are shown already scaled, so lMin 100 with dMulti 0.1 shows "10 ". The
            ' trailing space matches the value cells. Columns 3 to 5 are left untouched.
            mGrid(6, iPos).Value = CStr(lMin * dMulti) & " "
            mGrid(7, iPos).Value = CStr(lMax * dMulti) & " "
            mGrid(8, iPos).Value = sUnit
        End With

    End Function

    'パラメータ設定(min、maxのみ除外:ステア・セットアップ対応)
    Function SetItemExceptMinMax(ByVal nIndex As Short, ByVal sGrp As String, ByVal iNum As Short, ByRef sName As String, ByRef dMulti As Double, ByRef sUnit As String) As Short
        Dim iPos As Short

        iPos = nIndex + 1

        With mGrid
            .Columns(1).Selected = True
            mGrid(0, iPos).Value = sGrp
            mGrid(1, iPos).Value = Right("00" & CStr(iNum), 3)
            '名称は前にスペース
            mGrid(2, iPos).Value = " " & sName
            ' Blank min and max cells are read back by GetMinMax as Integer.MinValue.
            mGrid(6, iPos).Value = ""
            mGrid(7, iPos).Value = ""
            mGrid(8, iPos).Value = sUnit
        End With

    End Function


    '値設定
    Function SetValue(ByVal nIndex As Short, ByVal lValue As Integer) As Short
        With mGrid
            ' Integer.MinValue means no value and is shown as a blank cell. Any other value gets a
            ' trailing space, which GetValue strips.
            If lValue = Integer.MinValue Then
                mGrid(3, nIndex + 1).Value = ""
            Else
                mGrid(3, nIndex + 1).Value = CStr(lValue) & " "
            End If
        End With

    End Function

    'Compare値設定
    Function SetCmpValue(ByVal nIndex As Short, ByVal lValue As Integer) As Short
        With mGrid
            If lValue = Integer.MinValue Then
                mGrid(5, nIndex + 1).Value = ""
            Else
                mGrid(5, nIndex + 1).Value = CStr(lValue) & " "
            End If
        End With

    End Function

    'データの取得
    Function GetValue(ByVal nIndex As Short) As Integer
        With mGrid
            ' A blank cell returns the same Integer.MinValue sentinel that SetValue blanks.
            If mGrid(3, nIndex + 1).Value = "" Then
                GetValue = Integer.MinValue
            Else
                ' Drops the last character before converting, so "25 " written by SetValue reads
                ' back as 25.
                GetValue = CInt(Left(CStr(mGrid(3, nIndex + 1).Value), Len(mGrid(3, nIndex + 1).Value) - 1)) '末尾にスペースが入っている為、1文字取る
            End If
        End With
    End Function

    'Compare値の取得
    Function GetCmpValue(ByVal nIndex As Short) As Integer
        With mGrid
            If mGrid(5, nIndex + 1).Value = "" Then
                GetCmpValue = Integer.MinValue
            Else
                GetCmpValue = CInt(Left(CStr(mGrid(5, nIndex + 1).Value), Len(mGrid(5, nIndex + 1).Value) - 1)) '末尾にスペースが入っている為、1文字取る
            End If
        End With
    End Function


    Function SetValueMulti(ByVal nIndex As Short, ByVal lValue As Integer, ByVal dMulti As Double) As Short
        With mGrid
            If lValue = Integer.MinValue Then
                mGrid(3, nIndex + 1).Value = ""
            Else
                ' The value is displayed scaled, so 1234 with dMulti 0.01 shows as 12.34 plus a
                ' trailing space.
                mGrid(3, nIndex + 1).Value = CStr(lValue * dMulti) & " "
            End If
        End With
    End Function

    Function SetCmpValueMulti(ByVal nIndex As Short, ByVal lValue As Integer, ByVal dMulti As Double) As Short
        With mGrid
            If lValue = Integer.MinValue Then
                mGrid(5, nIndex + 1).Value = ""
            Else
                mGrid(5, nIndex + 1).Value = CStr(lValue * dMulti) & " "
            End If
        End With
    End Function


    Function GetValueMulti(ByVal nIndex As Short, ByVal dMulti As Double) As Integer
        With mGrid
            Dim sTmp As Object
            Dim sData As String

            sTmp = mGrid(3, nIndex + 1).Value
            If sTmp = "" Then
                GetValueMulti = Integer.MinValue
            Else
                '末尾にスペースが入っている為、1文字取る
                sData = Left(CStr(sTmp), Len(sTmp) - 1)
                ' Dividing by dMulti undoes the display scaling. The quotient is rounded to the
                ' nearest integer when assigned, so a small floating error near 1234 still gives
                ' 1234. A zero dMulti gives an infinite quotient that cannot be converted.
                GetValueMulti = CDbl(sData) / dMulti
            End If
        End With
    End Function


    Function GetCmpValueMulti(ByVal nIndex As Short, ByVal dMulti As Double) As Integer
        With mGrid
            Dim sTmp As Object
            Dim sData As String
            sTmp = mGrid(5, nIndex + 1).Value
            If sTmp = "" Then
                GetCmpValueMulti = Integer.MinValue
            Else
                '末尾にスペースが入っている為、1文字取る
                sData = Left(CStr(sTmp), Len(sTmp) - 1)
                ' Works the same as GetValueMulti but reads the compare column, so the same dMulti
                ' used by SetCmpValueMulti must be passed.
                GetCmpValueMulti = CDbl(sData) / dMulti
            End If
        End With
    End Function


    'Min、maxの設定
    Function SetMinMaxMulti(ByVal nIndex As Short, ByVal lMin As Integer, ByVal lMax As Integer, ByVal dMulti As Double) As Short
        With mGrid
            ' Stores scaled Doubles without the trailing space, unlike SetItem. GetMinMax converts
            ' either form.
            mGrid(6, nIndex + 1).Value = lMin * dMulti
            mGrid(7, nIndex + 1).Value = lMax * dMulti
        End With
    End Function

    'マーク(ON、OFF)の設定
    Function SetMark(ByVal nIndex As Short, ByVal iIndex As Integer) As Short
        With mGrid
            ' Makes the mark cell current and then changes its value through CurrentCell.
            .CurrentCell = mGrid(4, nIndex + 1)
            ' A positive iIndex shows image iIndex-1 from the shared list, so 1 shows image 0.
            ' Zero or a negative value clears the mark.
            If iIndex > 0 Then
                If iIndex = 0 Then
                    .CurrentCell.Value = Nothing
                Else
                    .CurrentCell.Value = CommonLib.gImgList.Images(iIndex - 1)
                End If
            Else
                If Not IsNothing(.CurrentCell.Value) Then
                    .CurrentCell.Value = Nothing
                End If
            End If

        End With
    End Function


    'index項目の色を変える
    Function SelectItem(ByVal nIndex As Short, ByVal iState As Short) As Short
        Dim lColor As Integer
        Dim i As Short
        ' A non-zero iState highlights the row in yellow and zero restores white.
        If iState <> 0 Then
            lColor = ColorTranslator.ToOle(Color.Yellow)
        Else
            lColor = ColorTranslator.ToOle(Color.White)
        End If

        With mGrid
            .SuspendLayout()

            ' Only columns 2 to 8 are recoloured, so the group and ID columns keep the light grey
            ' set by Initialize. The current cell ends on column 8 of the row.
            For i = 2 To 8
                .CurrentCell = mGrid(i, nIndex + 1)
                .CurrentCell.Style.BackColor = ColorTranslator.FromOle(lColor)
                ' Setting the selection colours equal to the background keeps the highlight
                ' visible while a cell is selected.
                .CurrentCell.Style.SelectionBackColor = ColorTranslator.FromOle(lColor)
                .CurrentCell.Style.SelectionForeColor = Color.Black
            Next

            .ResumeLayout()
        End With
    End Function

    ''' <summary>
    ''' False suspends layout and True resumes it, so calls must come in pairs.
    ''' </summary>
    Function SetRedraw(ByRef b As Boolean) As Boolean
        If b = False Then
            mGrid.SuspendLayout()
        Else
            mGrid.ResumeLayout()
        End If
    End Function

    'パラメータ設定(本来はSetItemの中でSetValueMulti、SetMinMaxMultiを参照するようにしたかった。
    '              ただし、dMultiを1オリジンで引数返しがあるため、省略)
    Function SetItemAll(ByRef nIndex As Short, ByRef sGrp As String, ByRef iNum As Short, ByRef sName As String, ByRef lMin As Integer, ByRef lMax As Integer, ByRef dMulti As Double, ByRef iSpecial As Short, ByRef sUnit As String, ByRef lValue As Integer) As Short
        ' Order matters. The first call writes the labels and blanks min and max, then the value
        ' is written scaled, and only then are min and max filled. Moving the first call last
        ' would blank them again.
        SetItemExceptMinMax(nIndex, sGrp, iNum, sName, dMulti, sUnit)
        SetValueMulti(nIndex, lValue, dMulti)
        SetMinMaxMulti(nIndex, lMin, lMax, dMulti)
    End Function


    'MinMaxデータの取得
    Function GetMinMax(ByVal nIndex As Short, ByRef lMin As Integer, ByRef lMax As Integer) As Integer
        ' Returns the displayed values, already scaled by the factor used when they were set, not
        ' the raw lMin and lMax. A blank cell gives Integer.MinValue.
        If CStr(mGrid(6, nIndex + 1).Value) = "" Then
            lMin = Integer.MinValue
        Else
            lMin = CInt(mGrid(6, nIndex + 1).Value)
        End If
        If CStr(mGrid(7, nIndex + 1).Value) = "" Then
            lMax = Integer.MinValue
        Else
            lMax = CInt(mGrid(7, nIndex + 1).Value)
        End If
    End Function


    '行削除
    Function delRow(ByVal iRow As Integer) As Boolean
        Dim i As Integer
        'データ上、下から移動
        With mGrid
            ' iRow counts grid rows including the header, so parameter n is row n+1. With RowCount
            ' 5 and iRow 2, rows 3 and 4 move up to rows 2 and 3 and RowCount becomes 4.
            For i = iRow To .RowCount - 2
                .Item(0, i).Value = .Item(0, i + 1).Value
                .Item(1, i).Value = .Item(1, i + 1).Value
                .Item(2, i).Value = .Item(2, i + 1).Value
                .Item(3, i).Value = .Item(3, i + 1).Value
                .Item(4, i).Value = .Item(4, i + 1).Value
                .Item(5, i).Value = .Item(5, i + 1).Value
                .Item(6, i).Value = .Item(6, i + 1).Value
                .Item(7, i).Value = .Item(7, i + 1).Value
                .Item(8, i).Value = .Item(8, i + 1).Value
            Next
            .RowCount = .RowCount - 1
        End With
    End Function
    Public Sub setColWidthParaGrp()
        With mGrid
            ' The first three columns total 414 pixels here and in setColWidthPara, so only the
            ' split between group and name changes.
            .Columns(0).Width = 64 : .Columns(1).Width = 32 : .Columns(2).Width = 318
        End With
    End Sub
    Public Sub setColWidthPara()
        With mGrid
            ' Restores the widths that Initialize sets.
            .Columns(0).Width = 32 : .Columns(1).Width = 32 : .Columns(2).Width = 350
        End With
    End Sub
End Class
